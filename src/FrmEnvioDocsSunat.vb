Imports System.Data.SqlClient
Imports System.Net

''' <summary>
''' Resends to the PSE a factura/boleta left in TXT or error state (FrmControlfacturasvb), the way
''' FrmventaElectronica.FacturaNubefact sends it: the sale's NUBEFACT rows as "campo|valor|" text, with
''' the series and number shown here, and the answer stored in Cobranza.cob_estadoFact.
''' </summary>
Public Class FrmEnvioDocsSunat
    ''' <summary>
    ''' Both values are read from the settings once, when the form is created. A settings change
    ''' therefore applies only to a new instance of the form.
    ''' </summary>
    Dim ruta As String = My.Settings.PseRuta
    Dim token As String = My.Settings.PseToken

    Private Sub btnenviar_Click(sender As Object, e As EventArgs) Handles btnenviar.Click
        ' Val gives 0 for empty or non-numeric text, so such input is sent on as sale 0.
        Dim ven_id As Long = Val(txtNroventa.Text)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The procedure runs first so that the NUBEFACT tables hold rows for this sale,
            ' matched on their Estado column. Its result table is ignored.
            Consulta("EXEC spGeneraFactElectronicaNubeFact @ven_id", ven_id)
            Dim cab As DataTable = Consulta("Select operacion,tipo_de_comprobante,serie,numero,sunat_transaction,cliente_tipo_de_documento,cliente_numero_de_documento,cliente_denominacion,cliente_direccion,cliente_email,cliente_email_1,cliente_email_2,fecha_de_emision,fecha_de_vencimiento,moneda,tipo_de_cambio,porcentaje_de_igv,descuento_global,total_descuento,total_anticipo,total_gravada,total_inafecta,total_exonerada,total_igv,total_gratuita,total_otros_cargos,total,percepcion_tipo,percepcion_base_imponible,total_percepcion,total_incluido_percepcion,detraccion,observaciones,documento_que_se_modifica_tipo,documento_que_se_modifica_serie,documento_que_se_modifica_numero,tipo_de_nota_de_credito,tipo_de_nota_de_debito,enviar_automaticamente_a_la_sunat,enviar_automaticamente_al_cliente,codigo_unico,condiciones_de_pago,medio_de_pago,placa_vehiculo,orden_compra_servicio,formato_de_pdf From NUBEFACT Where Estado=@ven_id", ven_id)
            Dim det As DataTable = Consulta("select item,unidad_medida,codigo_interno,descripcion_producto,cantidad,valor_unitario,precio_unitario,descuento_antesdimpuesto,subtotal,tipo_igv,total_igv,total_linea,anticipo,serie_anticipo,numero_anticipo,codigo_sunat from NUBEFACT_ITEMS Where Estado=@ven_id", ven_id)
            ' Only the header is checked. A sale with no item rows still sends a text made of
            ' header lines alone.
            If cab.Rows.Count = 0 Then
                lblmensaje.Text = "No hay datos de facturacion para la venta " & ven_id
                Exit Sub
            End If

            Dim cadena As New System.Text.StringBuilder
            ' Each header column becomes one "name|value|" line, in the Select's column order.
            ' Serie and numero come from the text boxes, so txtserie "F001" gives "serie|F001|"
            ' whatever is stored.
            For Each col As DataColumn In cab.Columns
                ' Only the first header row is used. A DBNull value prints as an empty string,
                ' giving "name||".
                Dim valor As String = cab.Rows(0)(col).ToString
                If col.ColumnName = "serie" Then valor = txtserie.Text
                If col.ColumnName = "numero" Then valor = txtNumero.Text
                cadena.Append(col.ColumnName & "|" & valor & "|" & Environment.NewLine)
            Next
            ' Item lines carry only values, in the Select's column order, each followed by "|",
            ' with one line per item row.
            For Each fila As DataRow In det.Rows
                For Each valor As Object In fila.ItemArray
                    cadena.Append(valor.ToString & "|")
                Next
                cadena.Append(Environment.NewLine)
            Next

            Dim respuesta As String
            Using wc As New WebClient()
                wc.Encoding = System.Text.Encoding.UTF8
                wc.Headers.Add(HttpRequestHeader.ContentType, "text/plain")
                wc.Headers.Add(HttpRequestHeader.Authorization, "Token token=" & token)
                Try
                    respuesta = wc.UploadString(ruta, "POST", cadena.ToString)
                Catch ex As WebException
                    If ex.Response Is Nothing Then
                        respuesta = "ERROR " & ex.Message
                    Else
                        respuesta = New IO.StreamReader(ex.Response.GetResponseStream()).ReadToEnd()
                    End If
                End Try
            End Using
            ' LF-only answers are turned into CRLF so the TextBox shows separate lines. For
            ' example, "a" LF "b" becomes "a" CRLF "b".
            txtrespuesta.Text = respuesta.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)

            ' As in FacturaNubefact: an answer that starts with "error" is stored as it came; otherwise
            ' the QR text (the value of cadena_para_codigo_qr) is stored.
            Dim estado As String = respuesta.Replace(vbCr, "").Replace(vbLf, " ").Trim
            ' ToUpper makes the "error" test case-insensitive, and the "ERROR " text set in the
            ' Catch above also takes this branch.
            If Not respuesta.ToUpper.StartsWith("ERROR") Then
                For Each linea As String In respuesta.Replace(vbCr, "").Split(ChrW(10))
                    ' This drops the 22-character prefix and the final "|". For example,
                    ' "cadena_para_codigo_qr|ABC|" has 26 characters and gives Substring(22, 3),
                    ' which is "ABC". When several lines match, the last one wins.
                    If linea.StartsWith("cadena_para_codigo_qr|") Then estado = linea.Substring(22, linea.Length - 23)
                Next
                lblmensaje.Text = "ENVIADO"
            Else
                lblmensaje.Text = "OCURRIO PROBLEMAS DE ENVIO A OSE"
            End If
            ' The update runs on both branches, so an error answer also overwrites cob_estadoFact.
            Consulta("Update Cobranza Set cob_estadoFact=@estado Where cob_ven_id=@ven_id", ven_id, estado)
        Catch ex As Exception
            ' Any failure, including a failed update, is shown in lblmensaje, and Finally restores
            ' the cursor.
            lblmensaje.Text = ex.Message
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Function Consulta(sql As String, ven_id As Long, Optional estado As String = "") As DataTable
        Dim da As New SqlDataAdapter(sql, cadenasql)
        da.SelectCommand.Parameters.AddWithValue("@ven_id", ven_id)
        If sql.Contains("@estado") Then da.SelectCommand.Parameters.AddWithValue("@estado", estado)
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub
End Class
