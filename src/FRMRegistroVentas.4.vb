Imports System.Text
Imports System.Globalization
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports Microsoft.Reporting.WinForms
Imports System.Text.Json
Imports System.Text.Json.Serialization
Imports System.Drawing.Imaging
Imports System.Net.Http

Partial Public Class FRMRegistroVentas
    Inherits System.Windows.Forms.Form


    Private Sub btnfacturarNubefact_Click(sender As Object, e As EventArgs) Handles btnfacturarNubefact.Click
        Dim dataserie As String
        Dim xid As Long
        Dim xid2 As Long
        btnguardar_Click(sender, e)
        ' The save handler above has already run. A sale whose status reads Facturado is not
        ' renumbered or sent again.
        If UCase(cboestnombre.Text) = "FACTURADO" Then
            MsgBox("EL DOCUMENTO YA FUE FACTURADO", MsgBoxStyle.Information, "mensaje")
            Exit Sub
        End If
        If UCase(cbodocnombre.Text) = "FACTURAELECTRONICA" Then
            ' Casting ven_numdoc to int makes the maximum numeric, not textual. A series with no
            ' sales yields 0, so its first number is 1.
            dataserie = "select Isnull(max(cast(ven_numdoc as int)),0) From Ventas Where ven_serie='" & Replace(FESerie, "'", "''") & "'"

            txtserie.Text = FESerie
            Dim i2 As Object
            i2 = ctrl.buscarid("SELECT Doc_id From Documentos Where doc_nombre='FacturaElectronica'")
            ' Concatenation binds looser than +, so the number is incremented before padding. A
            ' highest number of 41 gives "00000042". Keeping the rightmost 8 characters makes it 8
            ' digits wide.
            txtnumdoc.Text = Strings.Right("00000000" & ctrl.buscarDATO(dataserie) + 1, 8)
            xid = CLng(txtnumdoc.Text)
            xid2 = CLng(txtven_id.Text)
            ' Arguments go to sp_NuevaFE_Update as sale id, quoted series, then the unpadded
            ' number.
            dataserie = xid2 & ",'" & Replace(FESerie, "'", "''") & "'," & xid
            ctrl.actualizaDatos("sp_NuevaFE_Update " & dataserie)
            xnew = 0
            FacturarNubefact("False", "False")
            ' Status and document type are set only after FacturarNubefact returns without
            ' throwing.
            cboestnombre.Text = "Facturado"
            cboDocnombre.Text = "FacturaElectronica"

        ElseIf UCase(cbodocnombre.Text) = "BOLETAELECTRONICA" Then
            dataserie = "select Isnull(max(cast(ven_numdoc as int)),0) From Ventas Where ven_serie='" & Replace(BESerie, "'", "''") & "'"

            txtserie.Text = BESerie
            Dim i2 As Object
            i2 = ctrl.buscarid("SELECT Doc_id From Documentos Where doc_nombre='BoletaElectronica'")
            txtnumdoc.Text = Strings.Right("00000000" & ctrl.buscarDATO(dataserie) + 1, 8)
            xid = CLng(txtnumdoc.Text)
            xid2 = CLng(txtven_id.Text)
            dataserie = xid2 & ",'" & Replace(BESerie, "'", "''") & "'," & xid
            ctrl.actualizaDatos("sp_NuevaFE_Update " & dataserie)
            xnew = 0
            FacturarNubefact("False", "False")
            cboestnombre.Text = "Facturado"
            cboDocnombre.Text = "BoletaElectronica"
        Else
            MsgBox("Algunos datos no se cumplen: Consultar con el area de sistemas")
        End If
    End Sub

    ''' <summary>
    ''' Posts the file to ruta with the token header. It returns the response body on success. On a
    ''' WebException it returns the error body, or the message when there is none. Other exceptions
    ''' propagate.
    ''' </summary>
    Public Function sendTxt(rutafile As String) As String
        Dim endpoint As String
        Dim request = New WebClient()
        Try
            Dim streamText As New StreamReader(rutafile)
            Dim data As String = streamText.ReadToEnd
            Dim bytes As Byte() = System.Text.Encoding.Default.GetBytes(data)
            Dim utf8String As String = System.Text.Encoding.UTF8.GetString(bytes)
            streamText.Dispose()              ' cierro el archivo y lo libero

            Dim content As String = utf8String
            Try
                request.Headers.Add(HttpRequestHeader.ContentType, "text/plain")
                request.Headers.Add(HttpRequestHeader.Authorization, "Token token=" & token)
                Dim result As Object
                result = request.UploadString(ruta, "POST", content)
                Return result
            Catch ex As WebException
                ' Response is Nothing when no server reply arrived, for example on a connection
                ' failure.
                If ex.Response IsNot Nothing Then
                    endpoint = (New StreamReader(ex.Response.GetResponseStream())).ReadToEnd()
                Else
                    endpoint = ex.Message
                End If
            End Try
        Finally
            If request IsNot Nothing Then
                DirectCast(request, IDisposable).Dispose()
            End If
        End Try
        Return endpoint
    End Function
    Public Sub generaqr(cadenaqr As String)

    End Sub


    Private Sub cboepagnombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboepagnombre.SelectedIndexChanged

    End Sub

    Private Sub optcreditoN_CheckedChanged(sender As Object, e As EventArgs) Handles optcreditoN.CheckedChanged
        ' A single installment carries the full amount. The <br> tags separate lines in the
        ' comment.
        txtcomentario.Text = "FORMA DE PAGO  : CREDITO <br> NRO CUOTA :0001 <br> MONTO DE CUOTA : " & txtvenmonto.Text & "<br> VENCIMIENTO  : " & Format(dtfechavcto.Value, "yyyy-MM-dd")
    End Sub

    Private Sub optcreditoCR_CheckedChanged(sender As Object, e As EventArgs) Handles optcreditoCR.CheckedChanged
        Dim monto As Double
        Dim monto2 As Double
        Dim monto_retencion As Double

        If txtvenmonto.Text = "" Then
            monto2 = 0
            txtcomentario.Text = ""
        Else
            ' Current culture applies, and thousands separators are accepted. Non-numeric text
            ' throws FormatException.
            monto2 = Double.Parse(txtvenmonto.Text, NumberStyles.Number)
            monto_retencion = monto2 * 0.03
            ' Net is computed from the unrounded withholding, so 1000 gives withholding 30.00 and
            ' net 970.00.
            monto = Math.Round(monto2 - monto_retencion, 2)
            monto_retencion = Math.Round(monto_retencion, 2)
            txtcomentario.Text = "FORMA DE PAGO  : CREDITO <br> RETENCION ..(3%) S/.: " & monto_retencion & "<br> MONTO NETO : S/. " & monto & "<br> NRO CUOTA :0001 <br> MONTO DE CUOTA : S/. " & monto & "<br> VENCIMIENTO  : " & Format(dtfechavcto.Value, "yyyy-MM-dd")
        End If


    End Sub

    Private Sub optCreditoCD_CheckedChanged(sender As Object, e As EventArgs) Handles optCreditoCD.CheckedChanged
        Dim monto As Double
        Dim monto2 As Double
        Dim monto_detraccion As Double
        If txtvenmonto.Text = "" Then
            monto2 = 0
            txtcomentario.Text = ""
        Else
            monto2 = Double.Parse(txtvenmonto.Text, NumberStyles.Number)
            monto_detraccion = monto2 * 0.15
            ' 1000 gives deduction 150.00 and net 850.00. That net is also the single installment
            ' amount.
            monto = Math.Round(monto2 - monto_detraccion, 2)
            monto_detraccion = Math.Round(monto_detraccion, 2)
            txtcomentario.Text = "FORMA DE PAGO  : CREDITO <br> DETRACCION ..(15%) S/.: " & monto_detraccion & "<br> MONTO NETO : S/. " & monto & "<br> NRO CUOTA :0001 <br> MONTO DE CUOTA : S/. " & monto & "<br> VENCIMIENTO  : " & Format(dtfechavcto.Value, "yyyy-MM-dd")
        End If
    End Sub

    Private Sub txtvensubmonto_TextChanged(sender As Object, e As EventArgs) Handles txtvensubmonto.TextChanged
        ' Only cash sales clear the comment, so credit terms already written survive subtotal
        ' edits.
        If cbocpagnombre.Text = "Contado" Then
            txtcomentario.Text = ""
        End If
    End Sub

    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

End Class
