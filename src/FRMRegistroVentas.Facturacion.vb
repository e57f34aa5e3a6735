' Turns a saved sale into an electronic invoice or receipt and prepares the credit-payment text
' that goes with it. btnfacturarNubefact_Click saves the sale, takes the next number in the
' electronic series and stores it through sp_NuevaFE_Update, then calls FacturarNubefact.
' FacturarNubefact writes the prepared header and item rows to a pipe-delimited text file, posts
' it through sendTxt, and records the returned QR text or error in Cobranza. FacturarSunat is a
' second route that joins TSunat rows and posts the file base64-encoded inside JSON. Both senders
' build the file name from txtserie, txtnumdoc and txtven_id, so these must be set first; the OBS
' and detraction buttons set xOBS or xDET only while btnfacturar_Click runs.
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


    ''' <summary>
    ''' Saving comes first so txtven_id holds the stored sale; the status check runs after the save.
    ''' The number must be assigned and stored before FacturarNubefact, which reads txtserie and
    ''' txtnumdoc to name the file.
    ''' </summary>
    Private Sub btnfacturarNubefact_Click(sender As Object, e As EventArgs) Handles btnfacturarNubefact.Click
        Dim dataserie As String
        Dim xid As Long
        Dim xid2 As Long
        btnguardar_Click(sender, e)
        If UCase(cboestnombre.Text) = "FACTURADO" Then
            MsgBox("EL DOCUMENTO YA FUE FACTURADO", MsgBoxStyle.Information, "mensaje")
            Exit Sub
        End If
        If UCase(cbodocnombre.Text) = "FACTURAELECTRONICA" Then
            ' Next number is the highest numeric ven_numdoc in the series plus one; Isnull turns
            ' an empty series into 0, so the first document gets 1. Apostrophes in the series are
            ' doubled for the SQL literal.
            dataserie = "select Isnull(max(cast(ven_numdoc as int)),0) From Ventas Where ven_serie='" & Replace(FESerie, "'", "''") & "'"

            txtserie.Text = FESerie
            Dim i2 As Object
            i2 = ctrl.buscarid("SELECT Doc_id From Documentos Where doc_nombre='FacturaElectronica'")
            ' In VB "+" binds tighter than "&", so 1 is added before padding: a maximum of 41
            ' gives "00000000" & 42, and Right(…, 8) yields "00000042".
            txtnumdoc.Text = Strings.Right("00000000" & ctrl.buscarDATO(dataserie) + 1, 8)
            ' CLng drops the padding again ("00000042" becomes 42), so the number goes to the
            ' procedure unquoted.
            xid = CLng(txtnumdoc.Text)
            xid2 = CLng(txtven_id.Text)
            ' The argument list is the sale id, the quoted series and the number, in that order.
            dataserie = xid2 & ",'" & Replace(FESerie, "'", "''") & "'," & xid
            ctrl.actualizaDatos("sp_NuevaFE_Update " & dataserie)
            xnew = 0
            ' With both flags "False", observaciones and detraccion are sent as the NUBEFACT row
            ' holds them.
            FacturarNubefact("False", "False")
            ' FacturarNubefact catches its own exceptions, so these combos are set whatever the
            ' send returned.
            cboestnombre.Text = "Facturado"
            cboDocnombre.Text = "FacturaElectronica"

        ElseIf UCase(cbodocnombre.Text) = "BOLETAELECTRONICA" Then
            ' Same steps as the factura branch, using the BESerie series.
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
            ' Any other document type stops here; nothing is numbered or sent.
            MsgBox("Algunos datos no se cumplen: Consultar con el area de sistemas")
        End If
    End Sub

    ''' <summary>
    ''' Reads the whole file, posts it as text/plain to ruta with the token header and returns the
    ''' response body. A WebException yields the error body or message instead; other exceptions,
    ''' such as a missing file, propagate because the outer Try has only Finally.
    ''' </summary>
    Public Function sendTxt(rutafile As String) As String
        Dim endpoint As String
        Dim request = New WebClient()
        Try
            Dim streamText As New StreamReader(rutafile)
            Dim data As String = streamText.ReadToEnd
            ' Encoding to UTF-8 and decoding again gives back the same text for well-formed
            ' strings.
            Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(data)
            Dim utf8String As String = System.Text.Encoding.UTF8.GetString(bytes)
            streamText.Dispose()              ' cierro el archivo y lo libero

            Dim content As String = utf8String
            Try
                ' A new WebClient per call means these headers are added once per request.
                request.Headers.Add(HttpRequestHeader.ContentType, "text/plain")
                request.Headers.Add(HttpRequestHeader.Authorization, "Token token=" & token)
                Dim result As Object
                result = request.UploadString(ruta, "POST", content)
                Return result
            Catch ex As WebException
                ' An HTTP error status can still carry a body; reading it returns the server's
                ' explanation rather than only the status text.
                If ex.Response IsNot Nothing Then
                    Using errorResponse As WebResponse = ex.Response, errorReader As New StreamReader(errorResponse.GetResponseStream())
                        endpoint = errorReader.ReadToEnd()
                    End Using
                Else
                    endpoint = ex.Message
                End If
            End Try
        Finally
            If request IsNot Nothing Then
                DirectCast(request, IDisposable).Dispose()
            End If
        End Try
        ' Reached only when the upload failed; a successful post returns inside the inner Try.
        Return endpoint
    End Function

    ''' <summary>
    ''' Sends the invoiced sale to the PSE as FrmventaElectronica.FacturaNubefact does: the NUBEFACT and
    ''' NUBEFACT_ITEMS rows that spGeneraFactElectronicaNubeFact prepares become "campo|valor|" lines,
    ''' written to the Facturador file and posted by sendTxt. FactElectOBS "True" (retención) puts the
    ''' credit text of txtcomentario in observaciones; factElectDETRAC "True" marks the detracción.
    ''' </summary>
    Public Sub FacturarNubefact(FactElectOBS As String, factElectDETRAC As String)
        ' Val gives 0 for empty or non-numeric text instead of throwing.
        Dim ven_id As Long = Val(txtven_id.Text)
        ' Series starting with F get "-01-", any other "-03-"; series "F001" with number "42"
        ' gives "20000000001-01-F001-00000042", which also names the file.
        Dim codigoDoc As String = "20000000001" & If(UCase(Strings.Left(txtserie.Text, 1)) = "F", "-01-", "-03-") & txtserie.Text & "-" & Strings.Right("00000000" & txtnumdoc.Text, 8)
        Dim RutaFile As String = "D:\Sistema\Facturador\" & codigoDoc & ".txt"
        Dim cadena As String = ""
        Try
            ctrl.GuardarDatos("spGeneraFactElectronicaNubeFact " & ven_id)
            ' Rows are matched on Estado, compared as text with the sale id.
            ctrl.LLenarGridview(dgsunat, "Select  operacion,tipo_de_comprobante,serie,numero,sunat_transaction,cliente_tipo_de_documento,cliente_numero_de_documento,cliente_denominacion,cliente_direccion,cliente_email,cliente_email_1,cliente_email_2,fecha_de_emision,fecha_de_vencimiento,moneda,	tipo_de_cambio,	porcentaje_de_igv,descuento_global,total_descuento,total_anticipo,total_gravada,total_inafecta,	total_exonerada,total_igv,total_gratuita,total_otros_cargos,total,percepcion_tipo,percepcion_base_imponible,total_percepcion,total_incluido_percepcion,detraccion,observaciones,documento_que_se_modifica_tipo,documento_que_se_modifica_serie,documento_que_se_modifica_numero,tipo_de_nota_de_credito,tipo_de_nota_de_debito,enviar_automaticamente_a_la_sunat,enviar_automaticamente_al_cliente,codigo_unico,condiciones_de_pago,medio_de_pago,placa_vehiculo,orden_compra_servicio,formato_de_pdf From NUBEFACT Where Estado='" & ven_id & "'")
            ctrl.LLenarGridview(dgsunatitems, "select item,unidad_medida,codigo_interno,descripcion_producto,cantidad,valor_unitario,precio_unitario,descuento_antesdimpuesto,subtotal,tipo_igv,total_igv,total_linea,anticipo,serie_anticipo,numero_anticipo,codigo_sunat from NUBEFACT_ITEMS  Where Estado='" & ven_id & "'")

            ' Each header cell becomes a "field|value|" line named by its column header; the loop
            ' leaves the row at formato_de_pdf, the last column selected.
            For Each row As DataGridViewRow In dgsunat.Rows
                If row.IsNewRow Then Continue For
                For Each c As DataGridViewCell In row.Cells
                    Dim campo As String = dgsunat.Columns(c.ColumnIndex).HeaderText
                    Dim valor As String = c.Value.ToString
                    ' The override replaces only the named field's value; every other field is
                    ' written unchanged.
                    If campo = "observaciones" AndAlso FactElectOBS = "True" Then valor = txtcomentario.Text
                    If campo = "detraccion" AndAlso factElectDETRAC = "True" Then valor = "true"
                    cadena &= campo & "|" & valor & "|" & Environment.NewLine
                    If campo = "formato_de_pdf" Then Exit For
                Next
            Next
            ' Item lines hold values only, each followed by "|", in the column order of the select
            ' above; their position after the header lines marks them as items.
            For Each row As DataGridViewRow In dgsunatitems.Rows
                If row.IsNewRow Then Continue For
                For Each c As DataGridViewCell In row.Cells
                    cadena &= c.Value.ToString & "|"
                Next
                cadena &= Environment.NewLine
            Next
            File.WriteAllText(RutaFile, cadena)
            ' The TXT mark is written once the file exists and before the send; the branches below
            ' overwrite it with the QR text or the error.
            ctrl.actualizaDato("Update Cobranza Set cob_estadoFact='TXT' Where cob_ven_id=" & ven_id)

            Dim respuesta As String = sendTxt(RutaFile)
            lblmensaje.Text = respuesta
            ' Line breaks, quotes, parentheses and apostrophes are removed so the markers below
            ' match as plain text and the text can sit inside the quoted SQL literal.
            respuesta = respuesta.Replace(vbCrLf, "").Replace("""", "").Replace("(", "").Replace(")", "").Replace("'", "")
            ' Success means the first five characters, in any case, are not "ERROR".
            If respuesta.Substring(0, 5).ToUpper <> "ERROR" Then
                ' The QR text lies between "cadena_para_codigo_qr|" and the "|" before codigo_hash.
                Dim aa As Integer = InStr(respuesta, "cadena_para_codigo_qr|") + Len("cadena_para_codigo_qr|")
                ' Mid is 1-based and includes both ends, hence the length bb - aa + 1.
                Dim bb As Integer = InStr(respuesta, "codigo_hash") - 3
                ctrl.actualizaDato("Update Cobranza Set cob_estadoFact='" & Mid(respuesta, aa, bb - aa + 1) & "' Where cob_ven_id=" & ven_id)
            Else
                MsgBox("OCURRRIO PROBLEMAS DE ENVIO A OSE")
                ' On failure the error text takes the place of the QR text in cob_estadoFact.
                ctrl.actualizaDato("Update Cobranza Set cob_estadoFact='" & respuesta & "' Where cob_ven_id=" & ven_id)
            End If
        Catch ex As Exception
            ' Any failure in the database, file, send or parsing ends here and shows only in
            ' lblmensaje; Cobranza keeps whatever state it had reached.
            lblmensaje.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Sends the invoiced sale to the OSE as FrmventaElectronica.FacturarSunat does: spGeneraFactElectronica
    ''' fills TSunat, whose rows are joined with "|" up to the "FIN" cell, written to the Facturador file
    ''' and posted in base64 to the OSE parser. FactElectOBS (retención) and factElectDETRAC (detracción)
    ''' are the procedure's two flags ('0' from FrmventaElectronica). Returns "OK" or the OSE's message.
    ''' </summary>
    Public Function FacturarSunat(FactElectOBS As String, factElectDETRAC As String) As String
        Dim ven_id As Long = Val(txtven_id.Text)
        ' Type 1 for series starting with F, else 2; the "-01-" or "-03-" code follows this value.
        Dim tipoComprobante As Integer = If(UCase(Strings.Left(txtserie.Text, 1)) = "F", 1, 2)
        Dim serieDoc As String = txtserie.Text & "-" & Strings.Right("00000000" & txtnumdoc.Text, 8)
        Dim codigoDoc As String = "20000000001" & If(tipoComprobante = 1, "-01-", "-03-") & serieDoc
        Dim RutaFile As String = "D:\Sistema\Facturador\" & codigoDoc & ".txt"
        ' Contado sales send 19000101 as the due date; all others send the picker's date as
        ' yyyyMMdd.
        Dim fechaVcto As String = If(UCase(cbocpagnombre.Text) = "CONTADO", "19000101", Format(dtfechavcto.Value, "yyyyMMdd"))
        Dim cadena As String = ""
        Dim respuesta As String
        Try
            ' Procedure arguments are the sale, type, series-number, today's date, client
            ' document, amount in words, both flags and the due date, with apostrophes in text
            ' doubled.
            ctrl.GuardarDatos("spGeneraFactElectronica " & ven_id & "," & tipoComprobante & ",'" & Replace(serieDoc, "'", "''") & "','" & Format(Now, "yyyy-MM-dd") & "','" & Replace(txtclidoc.Text, "'", "''") & "','" & Replace(txtvenmontoletras.Text, "'", "''") & "','" & FactElectOBS & "','" & factElectDETRAC & "','" & fechaVcto & "'")
            ctrl.LLenarGridview(dgsunat, "Select C0,C1,C2,C3,C4,C5,C6,C7,C8,C9,C10,C11,C12,C13,C14,C15,C16,C17,C18,C19,C20,C21,C22,C23,C24,C25,C26,C27,C28,C29 From TSunat Where Estado='" & ven_id & "'")
            ' Each TSunat row becomes one line of cell values joined by "|", stopping before the
            ' first "FIN" cell; cells A, B, FIN give "A|B", and a row without FIN keeps all thirty
            ' columns.
            For Each row As DataGridViewRow In dgsunat.Rows
                If row.IsNewRow Then Continue For
                Dim celdas As New List(Of String)
                For Each c As DataGridViewCell In row.Cells
                    If c.Value.ToString = "FIN" Then Exit For
                    celdas.Add(c.Value.ToString)
                Next
                cadena &= String.Join("|", celdas) & Environment.NewLine
            Next
            File.WriteAllText(RutaFile, cadena)

            ' The file just written is read back from disk and sent base64-encoded, named
            ' codigoDoc plus ".json".
            Dim envio As New Newtonsoft.Json.Linq.JObject(
                New Newtonsoft.Json.Linq.JProperty("customer", New Newtonsoft.Json.Linq.JObject(
                    New Newtonsoft.Json.Linq.JProperty("username", "<USUARIO_OSE>"),
                    New Newtonsoft.Json.Linq.JProperty("password", "<CLAVE_OSE>"))),
                New Newtonsoft.Json.Linq.JProperty("fileName", codigoDoc & ".json"),
                New Newtonsoft.Json.Linq.JProperty("fileContent", Convert.ToBase64String(File.ReadAllBytes(RutaFile))))
            Using client As New WebClient()
                client.Headers.Add(HttpRequestHeader.ContentType, "application/json")
                Dim r As Newtonsoft.Json.Linq.JObject = Newtonsoft.Json.Linq.JObject.Parse(client.UploadString(My.Settings.OseParserRuta, "POST", envio.ToString()))
                ' Response code "0" is reported as "OK"; any other code returns responseContent.
                respuesta = If(r("responseCode").ToString() = "0", "OK", r("responseContent").ToString())
            End Using
        Catch ex As Exception
            ' Errors come back as the returned text rather than being thrown, so callers compare
            ' against "OK".
            respuesta = ex.Message
        End Try
        lblmensaje.Text = respuesta
        Return respuesta
    End Function
    Public Sub generaqr(cadenaqr As String)

    End Sub


    Private Sub cboepagnombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboepagnombre.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Single-installment credit text for the full sale amount; "&lt;br&gt;" separates its lines.
    ''' CheckedChanged fires on both checking and unchecking, so either rewrites the comment.
    ''' </summary>
    Private Sub optcreditoN_CheckedChanged(sender As Object, e As EventArgs) Handles optcreditoN.CheckedChanged
        txtcomentario.Text = "FORMA DE PAGO  : CREDITO <br> NRO CUOTA :0001 <br> MONTO DE CUOTA : " & txtvenmonto.Text & "<br> VENCIMIENTO  : " & Format(dtfechavcto.Value, "yyyy-MM-dd")
    End Sub

    ''' <summary>
    ''' Retention text: 1000.00 gives a retention of 30 and a net and installment of 970. The net
    ''' uses the unrounded retention, and each is rounded to 2 decimals.
    ''' </summary>
    Private Sub optcreditoCR_CheckedChanged(sender As Object, e As EventArgs) Handles optcreditoCR.CheckedChanged
        Dim monto As Double
        Dim monto2 As Double
        Dim monto_retencion As Double

        ' Empty amount clears the comment; non-numeric text makes Double.Parse throw.
        If txtvenmonto.Text = "" Then
            monto2 = 0
            txtcomentario.Text = ""
        Else
            monto2 = Double.Parse(txtvenmonto.Text, NumberStyles.Number)
            monto_retencion = monto2 * 0.03
            monto = Math.Round(monto2 - monto_retencion, 2)
            monto_retencion = Math.Round(monto_retencion, 2)
            txtcomentario.Text = "FORMA DE PAGO  : CREDITO <br> RETENCION ..(3%) S/.: " & monto_retencion & "<br> MONTO NETO : S/. " & monto & "<br> NRO CUOTA :0001 <br> MONTO DE CUOTA : S/. " & monto & "<br> VENCIMIENTO  : " & Format(dtfechavcto.Value, "yyyy-MM-dd")
        End If


    End Sub

    ''' <summary>
    ''' Same as the retention text at 15%: 1000.00 gives a detraction of 150 and a net and
    ''' installment of 850.
    ''' </summary>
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
            monto = Math.Round(monto2 - monto_detraccion, 2)
            monto_detraccion = Math.Round(monto_detraccion, 2)
            txtcomentario.Text = "FORMA DE PAGO  : CREDITO <br> DETRACCION ..(15%) S/.: " & monto_detraccion & "<br> MONTO NETO : S/. " & monto & "<br> NRO CUOTA :0001 <br> MONTO DE CUOTA : S/. " & monto & "<br> VENCIMIENTO  : " & Format(dtfechavcto.Value, "yyyy-MM-dd")
        End If
    End Sub

    Private Sub txtvensubmonto_TextChanged(sender As Object, e As EventArgs) Handles txtvensubmonto.TextChanged
        ' The match is exact and case-sensitive, so only "Contado" clears the credit text when the
        ' subtotal changes.
        If cbocpagnombre.Text = "Contado" Then
            txtcomentario.Text = ""
        End If
    End Sub

    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub txtart_id_TextChanged(sender As Object, e As EventArgs) Handles txtart_id.TextChanged

    End Sub

    Private Sub txtartnombre_TextChanged(sender As Object, e As EventArgs) Handles txtartnombre.TextChanged

    End Sub

    ''' <summary>Facturar with the retención flag: txtcomentario's credit text goes in the observations.</summary>
    Private Sub btnFacturarOBS_Click(sender As Object, e As EventArgs) Handles btnFacturarOBS.Click
        ' The flag is reset after the call, so later plain invoicing runs without it.
        xOBS = "True"
        btnfacturar_Click(sender, e)
        xOBS = "False"
    End Sub

    ''' <summary>Facturar with the detracción flag.</summary>
    Private Sub btnfacturaDet_Click(sender As Object, e As EventArgs) Handles btnfacturaDet.Click
        ' Same pattern as the OBS button, for xDET.
        xDET = "True"
        btnfacturar_Click(sender, e)
        xDET = "False"
    End Sub

    ''' <summary>The dispatch guide of this sale, opened as frmcontrolVentas opens it.</summary>
    Private Sub btngenerarguia_Click(sender As Object, e As EventArgs) Handles btngenerarguia.Click
        ' The sale id reaches the dispatch guide form through its text box before ShowDialog;
        ' disposing the default instance afterwards makes the next access create a new form.
        FRMGuiaDeRemision.txtguia_ven_id.Text = Val(txtven_id.Text)
        FRMGuiaDeRemision.ShowDialog()
        FRMGuiaDeRemision.Dispose()
    End Sub

    ''' <summary>Opens the invoice's PDF link, asked of the OSE back end as FrmventaElectronica asks it.</summary>
    Private Sub btn_Click(sender As Object, e As EventArgs) Handles btn.Click
        ' The document type follows the series' first letter, as in the senders.
        Dim tipo_comprobante As String = If(UCase(Strings.Left(txtserie.Text, 1)) = "F", "01", "03")
        ' The returned link is kept in lblmensaje and then opened from there; Val drops the
        ' number's zero padding.
        lblmensaje.Text = ctrl.urlPDF("<USUARIO_OSE>", "<CLAVE_OSE>", My.Settings.OseBackendRuta & "getPdfURL", tipo_comprobante, txtserie.Text, Val(txtnumdoc.Text))
        ' Mono hands only an existing file to the desktop's opener, so a link goes to xdg-open itself.
        If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", lblmensaje.Text) Else Process.Start(lblmensaje.Text)
    End Sub

End Class
