''' <summary>
''' Spells a numeric string as Spanish words for a money amount in soles, such as "doscientos cinco
''' CON 50/100 SOLES", and also holds two shared public variables. Letras works in one pass over the
''' text. It removes a leading minus sign and any leading zeros, then splits the digits at the
''' decimal point. It spells the integer digits from the highest place down, then appends the first
''' two decimal digits as a fraction of 100. One flag string is reused: first it marks the switch
''' from integer to decimal digits, then it tells each units digit whether its tens word already
''' named it.
''' </summary>
Module ClaseGen2
    Public ven_idd As Object
    ''' <summary>
    ''' The declared upper bounds give this array 4 rows (0 to 3) by 3 columns (0 to 2). Because it
    ''' is a Public member of a Module, the whole project shares one copy.
    ''' </summary>
    Public parametro(3, 2) As Object

    ''' <summary>
    ''' Expects plain digits with an optional leading "-" and a "." separator. Any later "." is
    ''' skipped, but the digits after it are still added to the decimal part. For integer values up
    ''' to 999999999, every path ends the text with a "CON nn/100 SOLES" suffix.
    ''' </summary>
    Public Function Letras(numero As String) As String
        Dim Num_letr As String
        Dim Num_Ent_letra As String = ""
        Dim Num_Dec_letra As String = ""
        Dim Num_Ent_Aux As String = ""
        ' Holds "N" or "S". While splitting, "S" means the decimal point has been passed. While
        ' spelling, "S" means the tens word already covers the units digit.
        Dim Num_Disparador As String = "N"
        '--------------------------------------------
        'Declaracion de variables de trabajo
        '--------------------------------------------
        Dim Puntero, Cont_3, Cont_1, Cont_2 As Integer
        'Verificamos si la Cantidad que nos mandan
        'traer letras es  Negativo introducimos la letra menos
        If Mid(numero, 1, 1) = "-" Then
            ' Keeps everything after the sign. "menos " is stored first so that the integer words
            ' are appended after it.
            numero = Mid(numero, 2, (numero.ToString().Length - 1)).ToString()
            Num_Ent_letra = "menos "
        End If
        'Eliminamos los ceros de la izquierda
        For Cont_3 = 1 To numero.ToString().Length()
            ' The loop bound is the original length, so it can run enough times to strip every
            ' zero, removing one leading "0" per pass until another character appears. "007.5"
            ' becomes "7.5". If only zeros were given, numero becomes empty and "menos " is
            ' cleared, so "-000" ends as the plain zero text.
            If Mid(numero, 1, 1) = "0" Then
                numero = Trim(Mid(numero, 2, numero.ToString.Length()).ToString())
                If Trim(numero.ToString().Length) = 0 Then
                    Num_Ent_letra = ""
                End If
            Else
                Exit For
            End If
        Next
        'Separamos la parte entera y la parte decimal
        For Cont_2 = 1 To Len(numero)
            ' For "12.345", Num_Ent_Aux ends as "12" and Num_Dec_letra as "345". The "." itself is
            ' never copied.
            If Mid(numero, Cont_2, 1) = "." Then
                'Cantidades Despues del punto decimal
                Num_Disparador = "S"
            Else
                If Num_Disparador = "N" Then
                    'Enteros
                    Num_Ent_Aux = Num_Ent_Aux + Mid(numero, Cont_2, 1)
                Else
                    'Decimales
                    Num_Dec_letra = Num_Dec_letra + Mid(numero, Cont_2, 1)
                End If
            End If
        Next

        ' A single decimal digit means tenths, so "7.5" becomes 50 hundredths rather than 05.
        If Len(Num_Dec_letra) = 1 Then
            Num_Dec_letra = Num_Dec_letra + "0"
        End If
        'Proceso de conversion de los enteros
        Num_Disparador = "N"
        ' The flag is reset just above because a decimal point leaves it at "S", which would
        ' silence a units digit with no tens digit before it, such as the 5 in "5.20". Val reads
        ' the leading numeric part of the string, and words are built only up to nine integer
        ' digits.
        If Val(numero) <= 999999999 Then
            ' Cont_1 is the place counted from the right (1 units, 4 thousands, 7 millions), while
            ' Puntero is the same digit's position from the left. For "4567", Cont_1 = 4 gives
            ' Puntero 1 and Cont_1 = 1 gives Puntero 4.
            For Cont_1 = Len(Num_Ent_Aux) To 1 Step -1
                Puntero = Len(Num_Ent_Aux) - (Cont_1 - 1)
                Select Case Cont_1
                    ' A "0" hundreds digit matches no case, so nothing is written for it.
                    Case 3, 6, 9
                        '--------------------------
                        'Asignamos las centenas
                        '--------------------------
                        Select Case Mid(Num_Ent_Aux, Puntero, 1)
                            Case "1"
                                ' "cien" is used only when both following digits are "0". "100"
                                ' gives "cien " and "105" gives "ciento cinco ". In the thousands
                                ' group, 100000 gives "cien mil ".
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "0" And Mid(Num_Ent_Aux, Puntero + 2, 1) = "0" Then
                                    Num_Ent_letra = Num_Ent_letra + "cien "
                                Else
                                    Num_Ent_letra = Num_Ent_letra + "ciento "
                                End If
                            Case "2"
                                Num_Ent_letra = Num_Ent_letra + "doscientos "
                            Case "3"
                                Num_Ent_letra = Num_Ent_letra + "trescientos "
                            Case "4"
                                Num_Ent_letra = Num_Ent_letra + "cuatrocientos "
                            Case "5"
                                Num_Ent_letra = Num_Ent_letra + "quinientos "
                            Case "6"
                                Num_Ent_letra = Num_Ent_letra + "seiscientos "
                            Case "7"
                                Num_Ent_letra = Num_Ent_letra + "setecientos "
                            Case "8"
                                Num_Ent_letra = Num_Ent_letra + "ochocientos "
                            Case "9"
                                Num_Ent_letra = Num_Ent_letra + "novecientos "
                        End Select
                    Case 2, 5, 8
                        '-----------------------
                        'Asignamos las Decenas
                        '-----------------------
                        Select Case Mid(Num_Ent_Aux, Puntero, 1)
                            ' Every tens digit writes the flag, including "0" here. The units
                            ' digit that follows therefore reads the flag of its own group and
                            ' never a value left by a higher group.
                            Case "0"
                                Num_Disparador = "N"
                            Case "1"
                                ' Ten to fifteen have their own words, and they set "S" so the
                                ' units digit is not spelled again.
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "0" Then
                                    Num_Disparador = "S"
                                    Num_Ent_letra = Num_Ent_letra + "diez "
                                End If
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "1" Then
                                    Num_Disparador = "S"
                                    Num_Ent_letra = Num_Ent_letra + "once "
                                End If
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "2" Then
                                    Num_Disparador = "S"
                                    Num_Ent_letra = Num_Ent_letra + "doce "
                                End If
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "3" Then
                                    Num_Disparador = "S"
                                    Num_Ent_letra = Num_Ent_letra + "trece "
                                End If
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "4" Then
                                    Num_Disparador = "S"
                                    Num_Ent_letra = Num_Ent_letra + "catorce "
                                End If
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "5" Then
                                    Num_Disparador = "S"
                                    Num_Ent_letra = Num_Ent_letra + "quince "
                                End If
                                ' A one-character string comparison, so "6" to "9" land here.
                                ' "dieci" has no trailing space and the flag stays "N", so the
                                ' units word is glued on: 16 gives "dieciseis ".
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) > "5" Then
                                    Num_Disparador = "N"
                                    Num_Ent_letra = Num_Ent_letra + "dieci"
                                End If
                            Case "2"
                                ' A round ten ends the word and sets "S". Otherwise " y " is added
                                ' and the units word follows, so 47 gives "cuarenta y siete ".
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "0" Then
                                    Num_Ent_letra = Num_Ent_letra + "veinte "
                                    Num_Disparador = "S"
                                Else
                                    Num_Ent_letra = Num_Ent_letra + "veinte y "
                                    Num_Disparador = "N"
                                End If
                            Case "3"
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "0" Then
                                    Num_Ent_letra = Num_Ent_letra + "treinta "
                                    Num_Disparador = "S"
                                Else
                                    Num_Ent_letra = Num_Ent_letra + "treinta y "
                                    Num_Disparador = "N"
                                End If
                            Case "4"
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "0" Then
                                    Num_Ent_letra = Num_Ent_letra + "cuarenta "
                                    Num_Disparador = "S"
                                Else
                                    Num_Ent_letra = Num_Ent_letra + "cuarenta y "
                                    Num_Disparador = "N"
                                End If
                            Case "5"
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "0" Then
                                    Num_Ent_letra = Num_Ent_letra + "cincuenta "
                                    Num_Disparador = "S"
                                Else
                                    Num_Ent_letra = Num_Ent_letra + "cincuenta y "
                                    Num_Disparador = "N"
                                End If
                            Case "6"
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "0" Then
                                    Num_Ent_letra = Num_Ent_letra + "sesenta "
                                    Num_Disparador = "S"
                                Else
                                    Num_Ent_letra = Num_Ent_letra + "sesenta y "
                                    Num_Disparador = "N"
                                End If
                            Case "7"
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "0" Then
                                    Num_Ent_letra = Num_Ent_letra + "setenta "
                                    Num_Disparador = "S"
                                Else
                                    Num_Ent_letra = Num_Ent_letra + "setenta y "
                                    Num_Disparador = "N"
                                End If
                            Case "8"
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "0" Then
                                    Num_Ent_letra = Num_Ent_letra + "ochenta "
                                    Num_Disparador = "S"
                                Else
                                    Num_Ent_letra = Num_Ent_letra + "ochenta y "
                                    Num_Disparador = "N"
                                End If
                            Case "9"
                                If Mid(Num_Ent_Aux, Puntero + 1, 1) = "0" Then
                                    Num_Ent_letra = Num_Ent_letra + "noventa "
                                    Num_Disparador = "S"
                                Else
                                    Num_Ent_letra = Num_Ent_letra + "noventa y "
                                    Num_Disparador = "N"
                                End If
                        End Select
                    Case 1, 4, 7
                        '-----------------------
                        'Asignamos las Unidades
                        '-----------------------
                        Select Case Mid(Num_Ent_Aux, Puntero, 1)
                            ' A units digit of "0" matches no case and writes nothing, and every
                            ' other digit is written only while the flag is "N".
                            Case "1"
                                If Num_Disparador = "N" Then
                                    ' "uno" is used only for the last digit. In the thousands or
                                    ' millions place the word is "un", so 21001 gives "veinte y un
                                    ' mil uno ".
                                    If Cont_1 = 1 Then
                                        Num_Ent_letra = Num_Ent_letra + "uno "
                                    Else
                                        Num_Ent_letra = Num_Ent_letra + "un "
                                    End If
                                End If
                            Case "2"
                                If Num_Disparador = "N" Then
                                    Num_Ent_letra = Num_Ent_letra + "dos "
                                End If
                            Case "3"
                                If Num_Disparador = "N" Then
                                    Num_Ent_letra = Num_Ent_letra + "tres "
                                End If
                            Case "4"
                                If Num_Disparador = "N" Then
                                    Num_Ent_letra = Num_Ent_letra + "cuatro "
                                End If
                            Case "5"
                                If Num_Disparador = "N" Then
                                    Num_Ent_letra = Num_Ent_letra + "cinco "
                                End If
                            Case "6"
                                If Num_Disparador = "N" Then
                                    Num_Ent_letra = Num_Ent_letra + "seis "
                                End If
                            Case "7"
                                If Num_Disparador = "N" Then
                                    Num_Ent_letra = Num_Ent_letra + "siete "
                                End If
                            Case "8"
                                If Num_Disparador = "N" Then
                                    Num_Ent_letra = Num_Ent_letra + "ocho "
                                End If
                            Case "9"
                                If Num_Disparador = "N" Then
                                    Num_Ent_letra = Num_Ent_letra + "nueve "
                                End If
                        End Select
                End Select
                '-----------------------------------------
                'Evaluamos las Centenas de Mil o Millones
                '-----------------------------------------
                If Cont_1 = 4 Then
                    ' For 4 to 6 digit numbers "mil" is always added. For longer ones it is added
                    ' only if the thousands group is not all "0".
                    If Len(Num_Ent_Aux) <= 6 OrElse Mid(Num_Ent_Aux, Len(Num_Ent_Aux) - 5, 3) <> "000" Then
                        ' The slice starts at the first digit of the thousands group. For
                        ' "5000000" it starts at 2 and reads "000", giving "cinco millones " with
                        ' no "mil". For "5003000" it reads "003", giving "cinco millones tres mil
                        ' ".
                        Num_Ent_letra = Num_Ent_letra + "mil "
                    End If
                End If
                If Cont_1 = 7 Then
                    ' The singular form is used only for seven-digit numbers that start with 1, so
                    ' 1000000 gives "un millón ". Longer numbers always take the plural, for
                    ' example 21000000 gives "veinte y un millones ".
                    If Len(Num_Ent_Aux) = 7 And Mid(Num_Ent_Aux, 1, 1) = "1" Then
                        Num_Ent_letra = Num_Ent_letra + "millón "
                    Else
                        Num_Ent_letra = Num_Ent_letra + "millones "
                    End If
                End If
            Next
            ' -------------------------------
            'Concatenamos con los decimales
            ' -------------------------------
            If Not Num_Dec_letra = "" Then
                ' The integer words are empty when the integer part was zero or absent. "0.5"
                ' loses its leading zero, becomes ".5", and ends as "CERO CON 50/100 SOLES".
                If Num_Ent_letra = "" Then
                    Num_Ent_letra = "CERO"
                End If
                ' Extra decimals are cut, not rounded, so "3.456" gives "tres  CON 45/100 SOLES".
                ' Each word piece ends in a space, so the join leaves two spaces before CON.
                If Num_Dec_letra.Length > 2 Then
                    Dim converTochar = Mid(Num_Dec_letra, 1, 2)
                    Num_letr = String.Concat(Num_Ent_letra, " CON ", converTochar, "/100 SOLES")
                Else
                    Num_letr = String.Concat(Num_Ent_letra, " CON ", Num_Dec_letra, "/100 SOLES")
                End If
            Else
                ' With no decimals, an empty integer part such as from "0" or "000" gives the
                ' fixed zero text. "12" gives "doce  CON 00/100 SOLES".
                If Num_Ent_letra = "" Then
                    Num_letr = "CERO CON 00/100 SOLES"
                Else
                    Num_letr = String.Concat(Num_Ent_letra, " CON 00/100 SOLES")
                End If
            End If
        End If
        Return Num_letr
    End Function
End Module
