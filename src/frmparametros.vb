' Lets the user pick a printer and series for each of four document types and then save the
' choice. Checking a document type's box fills its combo box from the database. Choosing a combo
' entry splits its text at the first "|": the part before goes into that type's series text box,
' and the part after is taken as the printer when saving. Saving copies these values into
' variables held outside this form, creates the settings file, and closes the form.
Imports System.IO

Public Class Frmparametros
    Dim classDatos As New clsBd
    ''' <summary>
    ''' Joined with archivo to build the full file path C:\SYSTEMA\Settings.txt.
    ''' </summary>
    Dim ruta As String = "C:\SYSTEMA\"
    Dim archivo As String = "Settings.txt"
    Private Sub chkfactura_CheckedChanged(sender As Object, e As EventArgs) Handles chkfactura.CheckedChanged
        If chkfactura.Checked Then
            With cboimpFact
                ' The stored procedure gets the store name and the document type; its "impresora"
                ' column is both the value and the displayed text. Unchecking the box leaves the
                ' loaded list in place.
                .DataSource = classDatos.cargaDatos("spImpresoraSerie 'AlmacenCentral','Factura de Venta'").tables(0).defaultview
                .ValueMember = "impresora"
                .DisplayMember = "impresora"
            End With
        Else

        End If
    End Sub

    Private Sub chkboleta_CheckedChanged(sender As Object, e As EventArgs) Handles chkboleta.CheckedChanged
        If chkboleta.Checked Then
            With cboimpBoleta
                .DataSource = classDatos.cargaDatos("spImpresoraSerie 'AlmacenCentral','Boleta de Venta'").tables(0).defaultview
                .ValueMember = "impresora"
                .DisplayMember = "impresora"
            End With
        Else

        End If
    End Sub

    Private Sub chkguia_CheckedChanged(sender As Object, e As EventArgs) Handles chkguia.CheckedChanged
        If chkguia.Checked Then
            With cboimpguia
                .DataSource = classDatos.cargaDatos("spImpresoraSerie 'AlmacenCentral','Guia de Remision'").tables(0).defaultview
                .ValueMember = "impresora"
                .DisplayMember = "impresora"
            End With
        Else

        End If
    End Sub

    Private Sub chkproforma_CheckedChanged(sender As Object, e As EventArgs) Handles chkproforma.CheckedChanged
        If chkproforma.Checked Then
            With cboimpprof
                .DataSource = classDatos.cargaDatos("spImpresoraSerie 'AlmacenCentral','Proforma'").tables(0).defaultview
                .ValueMember = "impresora"
                .DisplayMember = "impresora"
            End With
        Else

        End If
    End Sub

    Private Sub cboimpFact_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboimpFact.SelectedIndexChanged
        If cboimpFact.Items.Count < 0 Then Exit Sub
        Try
            ' For "F001|HP", InStr returns 5 and Left takes 4 characters, giving "F001". With no
            ' "|", Left gets -1 and throws; the empty Catch then leaves the text box unchanged.
            txtfact.Text = Microsoft.VisualBasic.Left(cboimpFact.Text, InStr(1, cboimpFact.Text, "|") - 1)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cboimpBoleta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboimpBoleta.SelectedIndexChanged
        ' Skips the split when there is no text, such as before any list has been loaded.
        If cboimpBoleta.Text = "" Then Exit Sub
        Try
            txtbol.Text = Microsoft.VisualBasic.Left(cboimpBoleta.Text, InStr(1, cboimpBoleta.Text, "|") - 1)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cboimpguia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboimpguia.SelectedIndexChanged
        If cboimpguia.Text = "" Then Exit Sub
        Try
            txtguia.Text = Microsoft.VisualBasic.Left(cboimpguia.Text, InStr(1, cboimpguia.Text, "|") - 1)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cboimpprof_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboimpprof.SelectedIndexChanged
        If cboimpprof.Text = "" Then Exit Sub
        Try
            txtprof.Text = Microsoft.VisualBasic.Left(cboimpprof.Text, InStr(1, cboimpprof.Text, "|") - 1)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdguardar_Click(sender As Object, e As EventArgs) Handles cmdguardar.Click
        Try

            ' Series are read from the text boxes, not the combos, so a series the user edited by
            ' hand is the one stored.
            seriefact = txtfact.Text
            seriebol = txtbol.Text
            serieguia = txtguia.Text
            serieprof = txtprof.Text

            ' Takes the text after the first "|": for "F001|HP", InStr gives 5 and Mid starts at
            ' 6, giving "HP". With no "|", InStr gives 0, so Mid starts at 1 and returns the whole
            ' text.
            impFac = Microsoft.VisualBasic.Mid(cboimpFact.Text, InStr(1, cboimpFact.Text, "|") + 1)
            impBol = Microsoft.VisualBasic.Mid(cboimpBoleta.Text, InStr(1, cboimpBoleta.Text, "|") + 1)
            impGuia = Microsoft.VisualBasic.Mid(cboimpguia.Text, InStr(1, cboimpguia.Text, "|") + 1)
            impProf = Microsoft.VisualBasic.Mid(cboimpprof.Text, InStr(1, cboimpprof.Text, "|") + 1)

            Try
                If Directory.Exists(ruta) Then
                    Dim archivoSalida As FileStream
                    ' File.Create replaces any existing file with an empty one, and Close releases
                    ' it; nothing is written, so the selections live only in the variables set
                    ' above.
                    archivoSalida = File.Create(ruta & archivo)
                    archivoSalida.Close()
                    MsgBox("Archivo creado correctamente", vbInformation, ":::Aprendamos de Programación:::")

                Else
                    'crea el directorio y en seguida el archivo,aqui no se necesita el if
                    'porque el objeto File de vb.net tiene ese comportamiento inmerso
                    Directory.CreateDirectory(ruta)
                    Dim archivoSalida As FileStream
                    archivoSalida = File.Create(ruta & archivo)
                    archivoSalida.Close()
                End If
            Catch ex As Exception
                ' A failure is reported, but execution still reaches Me.Close, so the form closes
                ' anyway.
                MsgBox("Se presento un problema al momento de crear el archivo: " & ex.Message, vbCritical, ":::Aprendamos de Programación:::")
            End Try

            ' Any error raised earlier in this method is swallowed by the outer empty Catch, so
            ' that case shows no message.
            Me.Close()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdcancelar_Click(sender As Object, e As EventArgs) Handles cmdcancelar.Click
        ' Closes without assigning any of the series or printer variables.
        Me.Close()
    End Sub
End Class
