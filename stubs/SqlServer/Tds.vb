' Stands in for SQL Server's side of the wire protocol (TDS 7.4): packets, reply tokens and data types,
' as Mono's System.Data.SqlClient sends and reads them.
Imports System.IO
Imports System.Numerics
Imports System.Text

' Reads client messages (several packets joined) from one connection.
Class Canal
    Public ReadOnly Flujo As Stream
    Public TamPaquete As Integer = 4096

    Sub New(flujo As Stream)
        Me.Flujo = flujo
    End Sub

    ' Returns Nothing when the client has gone.
    Function LeerMensaje(ByRef tipo As Byte, ByRef estado As Byte) As Byte()
        Dim ms As New MemoryStream
        Dim primero = True
        Do
            Dim h = LeerExacto(8)
            If h Is Nothing Then Return Nothing
            If primero Then tipo = h(0) : estado = h(1) : primero = False
            Dim cuerpo = LeerExacto(((CInt(h(2)) << 8) Or h(3)) - 8)
            If cuerpo Is Nothing Then Return Nothing
            ms.Write(cuerpo, 0, cuerpo.Length)
            If (h(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Function LeerExacto(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Dim pos = 0
        While pos < n
            Dim r = Flujo.Read(b, pos, n - pos)
            If r <= 0 Then Return Nothing
            pos += r
        End While
        Return b
    End Function
End Class

' Reads fields of a client message.
Class Lector
    Public ReadOnly D As Byte()
    Public Pos As Integer

    Sub New(d As Byte(), Optional pos As Integer = 0)
        Me.D = d : Me.Pos = pos
    End Sub
    Function B() As Byte
        Pos += 1 : Return D(Pos - 1)
    End Function
    Function U16() As Integer
        Pos += 2 : Return BitConverter.ToUInt16(D, Pos - 2)
    End Function
    Function I32() As Integer
        Pos += 4 : Return BitConverter.ToInt32(D, Pos - 4)
    End Function
    Function I64() As Long
        Pos += 8 : Return BitConverter.ToInt64(D, Pos - 8)
    End Function
    Function Bytes(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(D, Pos, r, 0, n) : Pos += n : Return r
    End Function
    Function Ucs(caracteres As Integer) As String
        Pos += caracteres * 2 : Return Encoding.Unicode.GetString(D, Pos - caracteres * 2, caracteres * 2)
    End Function
    ' Skips ALL_HEADERS, which starts every batch, RPC and transaction request.
    Sub SaltarCabeceras()
        Pos += BitConverter.ToInt32(D, Pos)
    End Sub
End Class

' A reply message: tokens are written into a buffer and sent in packets of the negotiated size.
Class Respuesta
    Private ReadOnly C As Canal
    Private ReadOnly Buf As New MemoryStream
    Private IdPaquete As Integer = 1

    Sub New(c As Canal)
        Me.C = c
    End Sub

    Sub B(v As Integer)
        Buf.WriteByte(CByte(v And &HFF))
    End Sub
    Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub
    Sub I32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Sub I64(v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Sub Bytes(v As Byte())
        Buf.Write(v, 0, v.Length)
    End Sub
    Sub BVarchar(s As String)
        If s.Length > 255 Then s = s.Substring(0, 255)
        B(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Sub UsVarchar(s As String)
        U16(s.Length) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    ' Sends every full packet; with final=True also the rest, marked end of message.
    Sub Enviar(final As Boolean)
        Dim datos = Buf.ToArray()
        Dim maximo = C.TamPaquete - 8
        Dim pos = 0
        While datos.Length - pos > maximo OrElse (final AndAlso (pos < datos.Length OrElse pos = 0))
            Dim n = Math.Min(maximo, datos.Length - pos)
            Dim ultimo = final AndAlso pos + n = datos.Length
            ' The SPID bytes are always 51, whereas SQL Server puts the session's own id in every
            ' packet header.
            Dim h As Byte() = {4, CByte(If(ultimo, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 51, CByte(IdPaquete And &HFF), 0}
            C.Flujo.Write(h, 0, 8)
            C.Flujo.Write(datos, pos, n)
            IdPaquete += 1
            pos += n
            If ultimo Then Exit While
        End While
        Buf.SetLength(0)
        Buf.Write(datos, pos, datos.Length - pos)
        C.Flujo.Flush()
    End Sub

    ' DONE (FD), DONEPROC (FE), DONEINPROC (FF). Status: 1 more, 2 error, 16 count, 32 attention.
    Sub Done(token As Integer, estado As Integer, cmd As Integer, filas As Long)
        B(token) : U16(estado) : U16(cmd) : I64(filas)
    End Sub

    Sub EnvChange(tipo As Integer, nuevo As Byte(), viejo As Byte())
        B(&HE3) : U16(3 + nuevo.Length + viejo.Length) : B(tipo)
        B(nuevo.Length) : Bytes(nuevo) : B(viejo.Length) : Bytes(viejo)
    End Sub
    Sub EnvChangeTexto(tipo As Integer, nuevo As String, viejo As String)
        B(&HE3) : U16(3 + 2 * (nuevo.Length + viejo.Length)) : B(tipo) : BVarchar(nuevo) : BVarchar(viejo)
    End Sub

    Sub LoginAck()
        Dim prog = "Microsoft SQL Server"
        B(&HAD) : U16(1 + 4 + 1 + prog.Length * 2 + 4) : B(1)
        Bytes({&H74, 0, 0, 4}) : BVarchar(prog) : Bytes({15, 0, 7, &HD0})
    End Sub

    ' ERROR (AA) token; clase 16 for a failed statement.
    Sub ErrorTds(numero As Integer, clase As Integer, mensaje As String, proc As String)
        If mensaje.Length > 4000 Then mensaje = mensaje.Substring(0, 4000)
        Dim servidor = "STANDIN"
        B(&HAA) : U16(4 + 1 + 1 + 2 + mensaje.Length * 2 + 1 + servidor.Length * 2 + 1 + proc.Length * 2 + 4)
        ' State and line are always 1 and the server name is fixed. SQL Server reports the real
        ' state, line number and instance name.
        I32(numero) : B(1) : B(clase) : UsVarchar(mensaje) : BVarchar(servidor) : BVarchar(proc) : I32(1)
    End Sub

    Sub ColMetadata(tipos As List(Of TipoTds), nombres As List(Of String))
        B(&H81) : U16(tipos.Count)
        For i = 0 To tipos.Count - 1
            ' Every column is declared nullable with user type 0, whatever the MariaDB column is.
            ' SQL Server sends each column's real nullability.
            I32(0) : U16(1) ' user type, flags: nullable
            tipos(i).Escribir(Me)
            BVarchar(If(nombres(i).Length > 128, nombres(i).Substring(0, 128), nombres(i)))
        Next
    End Sub

    Sub ReturnValue(ordinal As Integer, nombre As String, tipo As TipoTds, valor As Object)
        B(&HAC) : U16(ordinal) : BVarchar(nombre) : B(1) : I32(0) : U16(1)
        tipo.Escribir(Me) : tipo.EscribirValor(Me, valor)
    End Sub
End Class

' A TDS data type (TYPE_INFO) and how its values are read and written.
Class TipoTds
    Public Shared ReadOnly ColacionPorDefecto As Byte() = {9, 4, &HD0, 0, &H34} ' SQL_Latin1_General_CP1_CI_AS
    Public Codigo As Byte
    Public Largo As Integer
    Public Precision As Byte
    Public Escala As Byte
    Public Colacion As Byte() = ColacionPorDefecto

    Private Shared ReadOnly Base1900 As New DateTime(1900, 1, 1)

    Sub New(codigo As Byte, largo As Integer, Optional precision As Byte = 0, Optional escala As Byte = 0)
        Me.Codigo = codigo : Me.Largo = largo : Me.Precision = precision : Me.Escala = escala
    End Sub

    Public Shared Function Texto(Optional largo As Integer = 8000) As TipoTds
        Return New TipoTds(&HE7, largo)
    End Function

    ReadOnly Property EsPlp As Boolean
        Get
            Return Largo = &HFFFF AndAlso (Codigo = &HE7 OrElse Codigo = &HA7 OrElse Codigo = &HA5 OrElse Codigo = &HEF OrElse Codigo = &HAF OrElse Codigo = &HAD)
        End Get
    End Property

    Private Shared Function LargoFijo(codigo As Byte) As Integer
        Select Case codigo
            Case &H30, &H32 : Return 1
            Case &H34 : Return 2
            Case &H38, &H3B, &H3A, &H7A : Return 4
            Case &H7F, &H3E, &H3D, &H3C : Return 8
            Case &H1F : Return 0
        End Select
        Return -1
    End Function

    Public Shared Function Leer(r As Lector) As TipoTds
        Dim c = r.B()
        Dim t As New TipoTds(c, LargoFijo(c))
        Select Case c
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 : t.Largo = r.B()
            Case &H6A, &H6C : t.Largo = r.B() : t.Precision = r.B() : t.Escala = r.B()
            Case &H28 : t.Largo = 3
            Case &H29, &H2A, &H2B : t.Escala = r.B()
            Case &HA7, &HAF, &HE7, &HEF : t.Largo = r.U16() : t.Colacion = r.Bytes(5)
            Case &HA5, &HAD : t.Largo = r.U16()
            Case &H23, &H63 : t.Largo = r.I32() : t.Colacion = r.Bytes(5)
            Case &H22 : t.Largo = r.I32()
            Case Else
                ' Types outside this list, such as XML, sql_variant, table-valued and CLR types,
                ' are refused here, though SQL Server accepts them as parameters.
                If t.Largo < 0 Then Throw New NotSupportedException($"TDS type 0x{c:X2} is not supported by the stand-in")
        End Select
        Return t
    End Function

    Function LeerValor(r As Lector) As Object
        Dim n As Integer
        Select Case Codigo
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD
                Dim datos As Byte()
                If EsPlp Then
                    If r.I64() = -1 Then Return DBNull.Value
                    Dim ms As New MemoryStream
                    Do
                        Dim trozo = r.I32()
                        If trozo = 0 Then Exit Do
                        ms.Write(r.Bytes(trozo), 0, trozo)
                    Loop
                    datos = ms.ToArray()
                Else
                    n = r.U16()
                    If n = &HFFFF Then Return DBNull.Value
                    datos = r.Bytes(n)
                End If
                If Codigo = &HE7 OrElse Codigo = &HEF Then Return Encoding.Unicode.GetString(datos)
                If Codigo = &HA7 OrElse Codigo = &HAF Then Return Encoding.GetEncoding(1252).GetString(datos)
                Return datos
            Case &H23, &H63, &H22
                n = r.I32()
                If n = -1 Then Return DBNull.Value
                Dim d = r.Bytes(n)
                If Codigo = &H63 Then Return Encoding.Unicode.GetString(d)
                If Codigo = &H23 Then Return Encoding.GetEncoding(1252).GetString(d)
                Return d
        End Select
        n = LargoFijo(Codigo)
        If n < 0 Then n = r.B()
        If n = 0 Then Return DBNull.Value
        Dim b = r.Bytes(n)
        Select Case Codigo
            Case &H30, &H32, &H34, &H38, &H7F, &H26
                Select Case n
                    Case 1 : Return If(Codigo = &H32, CObj(b(0) <> 0), CObj(b(0)))
                    Case 2 : Return BitConverter.ToInt16(b, 0)
                    Case 4 : Return BitConverter.ToInt32(b, 0)
                    Case Else : Return BitConverter.ToInt64(b, 0)
                End Select
            Case &H68 : Return b(0) <> 0
            Case &H3B, &H3E, &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
            Case &H3C, &H7A, &H6E
                Dim v = If(n = 4, CLng(BitConverter.ToInt32(b, 0)), (CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4))
                Return v / 10000D
            Case &H3D, &H3A, &H6F
                If n = 4 Then Return Base1900.AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                Return Base1900.AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) / 0.3))
            Case &H6A, &H6C
                Dim digitos = New BigInteger(b.Skip(1).Concat({CByte(0)}).ToArray()).ToString().PadLeft(Escala + 1, "0"c)
                Dim v = Decimal.Parse(digitos.Insert(digitos.Length - Escala, "."), Globalization.CultureInfo.InvariantCulture)
                Return If(b(0) = 1, v, -v)
            Case &H28 : Return Fecha(b, 0)
            Case &H29 : Return Hora(b, 0, n)
            Case &H2A, &H2B
                Dim largoHora = If(Codigo = &H2B, n - 5, n - 3)
                Return Fecha(b, largoHora).Add(Hora(b, 0, largoHora))
            Case &H24 : Return New Guid(b)
        End Select
        Throw New NotSupportedException($"TDS type 0x{Codigo:X2} is not supported by the stand-in")
    End Function

    Private Shared Function Fecha(b As Byte(), i As Integer) As DateTime
        Return New DateTime(1, 1, 1).AddDays(b(i) Or (CInt(b(i + 1)) << 8) Or (CInt(b(i + 2)) << 16))
    End Function
    Private Function Hora(b As Byte(), i As Integer, n As Integer) As TimeSpan
        Dim v As Long = 0
        For k = n - 1 To 0 Step -1
            v = (v << 8) Or b(i + k)
        Next
        Return TimeSpan.FromTicks(CLng(v * Math.Pow(10, 7 - Escala)))
    End Function

    ' The type written back for an output parameter: the nullable form of what the client sent.
    Function ParaSalida() As TipoTds
        Select Case Codigo
            Case &H30, &H34, &H38, &H7F : Return New TipoTds(&H26, LargoFijo(Codigo))
            Case &H32 : Return New TipoTds(&H68, 1)
            Case &H3B, &H3E : Return New TipoTds(&H6D, LargoFijo(Codigo))
            Case &H3D, &H3A, &H2A, &H2B : Return New TipoTds(&H6F, 8)
            Case &H3C, &H7A : Return New TipoTds(&H6E, 8)
            Case &H26, &H68, &H6D, &H6E, &H6F, &H6A, &H6C, &H28, &HA7, &HAF, &HE7, &HEF, &HA5, &HAD : Return Me
        End Select
        Return Texto()
    End Function

    Sub Escribir(w As Respuesta)
        w.B(Codigo)
        Select Case Codigo
            Case &H26, &H68, &H6D, &H6E, &H6F : w.B(Largo)
            Case &H6A, &H6C : w.B(Largo) : w.B(Precision) : w.B(Escala)
            Case &HA7, &HAF, &HE7, &HEF : w.U16(Largo) : w.Bytes(Colacion)
            Case &HA5, &HAD : w.U16(Largo)
        End Select
    End Sub

    Sub EscribirValor(w As Respuesta, v As Object)
        Dim inv = Globalization.CultureInfo.InvariantCulture
        Dim nulo = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case Codigo
            Case &HA7, &HAF, &HE7, &HEF, &HA5, &HAD
                Dim datos As Byte() = Nothing
                If Not nulo Then
                    If Codigo = &HA5 OrElse Codigo = &HAD Then
                        datos = If(TypeOf v Is Byte(), DirectCast(v, Byte()), Encoding.UTF8.GetBytes(Convert.ToString(v, inv)))
                    Else
                        Dim s = If(TypeOf v Is DateTime, DirectCast(v, DateTime).ToString("yyyy-MM-dd HH:mm:ss", inv), Convert.ToString(v, inv))
                        datos = If(Codigo = &HE7 OrElse Codigo = &HEF, Encoding.Unicode.GetBytes(s), Encoding.GetEncoding(1252).GetBytes(s))
                    End If
                End If
                If EsPlp Then
                    If nulo Then w.I64(-1) : Return
                    w.I64(datos.Length)
                    Dim pos = 0
                    While pos < datos.Length
                        Dim n = Math.Min(8000, datos.Length - pos)
                        w.I32(n) : w.Bytes(datos.Skip(pos).Take(n).ToArray()) : pos += n
                    End While
                    w.I32(0)
                Else
                    If nulo Then w.U16(&HFFFF) : Return
                    If datos.Length > Largo Then Array.Resize(datos, Largo)
                    w.U16(datos.Length) : w.Bytes(datos)
                End If
                Return
        End Select
        If nulo Then w.B(0) : Return
        Select Case Codigo
            Case &H26
                Dim x = If(TypeOf v Is Boolean, If(CBool(v), 1L, 0L), If(TypeOf v Is ULong, CLng(CULng(v) And &H7FFFFFFFFFFFFFFFUL), Convert.ToInt64(v, inv)))
                w.B(Largo)
                Dim b = BitConverter.GetBytes(x)
                w.Bytes(b.Take(Largo).ToArray())
            Case &H68
                w.B(1) : w.B(If(Convert.ToDecimal(v, inv) <> 0, 1, 0))
            Case &H6D
                Dim d = Convert.ToDouble(v, inv)
                w.B(Largo)
                If Largo = 4 Then w.Bytes(BitConverter.GetBytes(CSng(d))) Else w.Bytes(BitConverter.GetBytes(d))
            Case &H6E
                Dim x = CLng(Math.Round(Convert.ToDecimal(v, inv) * 10000D))
                w.B(Largo)
                If Largo = 4 Then w.I32(CInt(x)) Else w.I32(CInt(x >> 32)) : w.I32(CInt(x And &HFFFFFFFFL))
            Case &H6F
                Dim f = AFecha(v)
                ' Dates before 1753-01-01, which a SQL Server datetime cannot hold, are sent as
                ' that date instead.
                If f < New DateTime(1753, 1, 1) Then f = New DateTime(1753, 1, 1)
                Dim dias = CInt((f.Date - Base1900).TotalDays)
                Dim tics = CLng(Math.Round(f.TimeOfDay.TotalMilliseconds * 0.3))
                If tics >= 25920000 Then dias += 1 : tics = 0
                w.B(Largo)
                If Largo = 4 Then
                    w.U16(dias) : w.U16(CInt(f.TimeOfDay.TotalMinutes))
                Else
                    w.I32(dias) : w.I32(CInt(tics))
                End If
            Case &H28
                Dim dias = CInt((AFecha(v).Date - New DateTime(1, 1, 1)).TotalDays)
                w.B(3) : w.B(dias) : w.B(dias >> 8) : w.B(dias >> 16)
            Case &H6A, &H6C
                Dim d = Convert.ToDecimal(v, inv)
                Dim partes = Decimal.GetBits(d)
                Dim escalaValor = (partes(3) >> 16) And &HFF
                Dim m As New BigInteger(BitConverter.GetBytes(partes(0)).Concat(BitConverter.GetBytes(partes(1))).Concat(BitConverter.GetBytes(partes(2))).Concat({CByte(0)}).ToArray())
                If Escala >= escalaValor Then
                    m *= BigInteger.Pow(10, Escala - escalaValor)
                Else
                    Dim divisor = BigInteger.Pow(10, escalaValor - Escala)
                    m = (m + divisor / 2) / divisor
                End If
                Dim b = m.ToByteArray()
                Array.Resize(b, Largo - 1)
                w.B(Largo) : w.B(If(d < 0, 0, 1)) : w.Bytes(b)
            Case Else
                Throw New NotSupportedException($"writing TDS type 0x{Codigo:X2}")
        End Select
    End Sub

    Private Shared Function AFecha(v As Object) As DateTime
        If TypeOf v Is DateTime Then Return DirectCast(v, DateTime)
        If TypeOf v Is DateTimeOffset Then Return DirectCast(v, DateTimeOffset).DateTime
        If TypeOf v Is DateOnly Then Return DirectCast(v, DateOnly).ToDateTime(TimeOnly.MinValue)
        Return Convert.ToDateTime(v, Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
