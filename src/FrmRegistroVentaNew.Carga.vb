' Code-behind for a sales-entry form. It loads a sale's header and detail lines from stored
' procedures into controls and a grid, writes edits back inside one transaction through the shared
' `cls` data helper, and enables buttons from the sale's status text. Price fields feed each other
' through TextChanged handlers: the retail or wholesale price goes into txtPreciov, adding 18%
' when IGV is not included, and that price times the quantity gives Txtimporte, which in turn
' enables the add button. The client name typed by the user is matched against ListaClientes,
' filled by CargarClientes. Two functions post text to the web endpoint held in `ruta` with a
' token header and return the raw response.
Imports PrineRa.modgen

Partial Public Class FrmRegistroVentaNew
    Inherits Form

    ''' <summary>
    ''' Exits before any transaction is opened when ValidarVenta fails, so nothing is written; on
    ''' success the form drops back to the read-only Consulta state.
    ''' </summary>
    Private Sub ActualizarVenta()

        ' The header is written first. Then all detail lines are deleted and the whole grid is
        ' inserted again, so the detail is replaced, not merged. All of it is one transaction.
        If Not ValidarVenta() Then Exit Sub

        Try
            Dim Ven_id As Integer = CInt(txtVentaID.Text)
            cls.IniciarTransaccion()

            ' Actualizar cabecera
            ActualizarCabecera()

            ' Actualizar detalle
            EliminarDetalle(Ven_id)

            ' A False from GuardarDetalle rolls back the header update and the delete too, so the
            ' previously stored detail survives.
            If Not GuardarDetalle(Ven_id) Then
                cls.TerminarTransaccion(False)
                MessageBox.Show("No fue posible actualizar el detalle.", "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Commits only after the header update, the delete and the full reinsert have all
            ' completed without error.
            cls.TerminarTransaccion(True)

            MessageBox.Show("La venta fue actualizada correctamente.", "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            EstadoActual = EstadoFormulario.Consulta
            ActualizarEstadoFormulario()

        Catch ex As Exception
            ' Any exception raised by the conversions or the helper calls inside the Try lands
            ' here and rolls back.
            cls.TerminarTransaccion(False)
            MessageBox.Show(ex.Message, "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Conversion errors from CInt and CDec (empty or non-numeric text) propagate to
    ''' ActualizarVenta's Catch, which rolls back.
    ''' </summary>
    Private Sub ActualizarCabecera()

        Dim ListaParam As New List(Of SqlClient.SqlParameter)

        ListaParam.Add(New SqlClient.SqlParameter("@ven_id", CInt(txtVentaID.Text)))
        ListaParam.Add(New SqlClient.SqlParameter("@ven_fecha", dtFecha.Value.Date))
        ListaParam.Add(New SqlClient.SqlParameter("@ven_oc", txtoc.Text.Trim()))
        ' Val returns 0 for empty or non-numeric text instead of throwing, so a sale without a
        ' quotation is sent with 0.
        ListaParam.Add(New SqlClient.SqlParameter("@ven_coti_id", Val(txtCotiID.Text)))
        ListaParam.Add(New SqlClient.SqlParameter("@ven_cli_id", CInt(TxtClienteID.Text)))
        ListaParam.Add(New SqlClient.SqlParameter("@ven_monto", CDec(TxtTotal.Text)))
        ListaParam.Add(New SqlClient.SqlParameter("@ven_us_id", xus_id))
        ListaParam.Add(New SqlClient.SqlParameter("@ven_loc_id", CInt(CboAlmacen.SelectedValue)))
        ListaParam.Add(New SqlClient.SqlParameter("@ven_cpago_id", CInt(CboCondicionPago.SelectedValue)))
        ListaParam.Add(New SqlClient.SqlParameter("@ven_incigv", chkIncluyeIGV.Checked))
        ListaParam.Add(New SqlClient.SqlParameter("@ven_NroGuia", txtGuia.Text.Trim()))
        ' Condition id 1 stores a null due date and every other id stores dtVencimiento's date;
        ' the SelectedIndexChanged handler gates on the text "CONTADO" instead, and the two checks
        ' are independent.
        If CInt(CboCondicionPago.SelectedValue) = 1 Then
            ListaParam.Add(New SqlClient.SqlParameter("@ven_FechaVcto", DBNull.Value))
        Else
            ListaParam.Add(New SqlClient.SqlParameter("@ven_FechaVcto", dtVencimiento.Value.Date))
        End If

        cls.EjecutarSP("spVentas_Update", ListaParam)
    End Sub

    ''' <summary>
    ''' Removes every detail row of the sale; ActualizarVenta calls it inside its transaction right
    ''' before GuardarDetalle reinserts the grid.
    ''' </summary>
    Private Sub EliminarDetalle(Ven_id As Integer)
        Dim ListaParam As New List(Of SqlClient.SqlParameter)
        ListaParam.Add(New SqlClient.SqlParameter("@ven_id", Ven_id))

        cls.EjecutarSP("spDTVentas_Delete", ListaParam)
    End Sub

    ''' <summary>
    ''' Compares the uppercased status: REGISTRADO allows edit, confirm and save; CONFIRMADO allows
    ''' invoicing and relabels delete as void; FACTURADO relabels it as credit note; ANULADO
    ''' disables them. Any other text, such as BORRADOR from InicializarFormulario, leaves the
    ''' buttons as they were.
    ''' </summary>
    Private Sub ConfigurarBotonesSegunEstado()
        Select Case UCase(TxtEstadoVenta.Text)
            Case "REGISTRADO"
                btnmodificar.Enabled = True
                btneliminar.Enabled = True
                btneliminar.Text = "Eliminar"
                btnconfirmar.Enabled = True
                btnFacturar.Enabled = False
                btnguardar.Enabled = True
            Case "CONFIRMADO"
                btnmodificar.Enabled = False
                btneliminar.Enabled = True
                btneliminar.Text = "Anular"
                btnconfirmar.Enabled = False
                btnFacturar.Enabled = True
            Case "FACTURADO"
                btnmodificar.Enabled = False
                btneliminar.Enabled = True
                btneliminar.Text = "Nota Crédito"
                btnconfirmar.Enabled = False
                btnFacturar.Enabled = False
            Case "ANULADO"
                btnmodificar.Enabled = False
                btneliminar.Enabled = False
                btnconfirmar.Enabled = False
                btnFacturar.Enabled = False
            Case Else

        End Select
    End Sub

    Private Sub cbodocnombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CboTipoDocumento.KeyPress
        ' Enter (character 13) moves focus to the quotation field instead of being typed into the
        ' combo.
        If e.KeyChar = Chr(13) Then
            txtCotiID.Focus()
        End If
    End Sub

    Private Sub cbocpagnombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CboCondicionPago.KeyPress
        ' Enter moves focus to the currency combo.
        If e.KeyChar = Chr(13) Then
            CboMoneda.Focus()
        End If
    End Sub

    Private Sub cbocpagnombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboCondicionPago.SelectedIndexChanged
        ' Ignored until FormularioCargado is set, so selection changes raised while the form is
        ' being prepared neither query the database nor touch the due date.
        If Not FormularioCargado Then Exit Sub

        ' Looks up the condition's day count by its display name; doubling single quotes keeps a
        ' name with an apostrophe a valid SQL literal.
        Dim sql As String = "Select cpag_dias From CondicionPago Where cpag_nombre='" & Replace(CboCondicionPago.Text, "'", "''") & "'"
        Dim n As Integer = cls.buscarDATO(sql)
        ' Due date is the sale date plus those days, e.g. 1 March with 30 days gives 31 March.
        dtVencimiento.Value = dtFecha.Value.AddDays(n)

        ' UCase makes the match case-insensitive; cash sales disable the extras panel and blank
        ' the observation before GenerarObservacionesVenta rebuilds it.
        If UCase(CboCondicionPago.Text) = "CONTADO" Then
            PanelAdiciones.Enabled = False
            TxtObservacion.Text = ""
        Else
            PanelAdiciones.Enabled = True
        End If

        GenerarObservacionesVenta()

    End Sub

    ''' <summary>
    ''' Each Clear raises the matching TextChanged handler; clearing Txtimporte makes Val return 0
    ''' and so disables btnagregar.
    ''' </summary>
    Public Sub limpiarCaptura()
        txtart_id.Clear()
        txtartnombre.Clear()
        txtartprecioventa.Clear()
        txtartprecioventamayor.Clear()
        txtartstock.Clear()
        TxtCantidad.Clear()
        Txtimporte.Clear()
        txtcosto.Clear()

        chbartprecioventamayor.Checked = False
    End Sub

    Private Sub txtven_coti_id_DoubleClick(sender As Object, e As EventArgs) Handles txtCotiID.DoubleClick
        ' Shows the quotation picker modally and disposes it; the default form instance is
        ' recreated on its next use.
        frmJalarcoti.ShowDialog()
        frmJalarcoti.Dispose()
    End Sub

    Private Sub btnbuscar_Click(sender As Object, e As EventArgs) Handles btnbuscar.Click
        MsgBox("Función en desarrollo, por favor use el buscador de ventas.", MsgBoxStyle.Information, "MELDETRO")
    End Sub

    Public Sub CargarVenta(Ven_id As Integer, Optional Modo As EstadoFormulario = -1)
        ' The Finally block restores the cursor even when loading throws.
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Cargar cabecera y detalle
            CargarCabecera(Ven_id)
            CargarDetalle(Ven_id)
            ' Replaces the Edicion state that CargarCabecera set, so a freshly loaded sale opens
            ' in Consulta mode.
            EstadoActual = EstadoFormulario.Consulta
            ActualizarEstadoFormulario()
            ConfigurarBotonesSegunEstado()
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    Private Sub CargarCabecera(Ven_id As Integer)

        ' Ven_id is an Integer, so the concatenated command can only carry a number.
        Dim dt As DataTable = cls.LlenarDT("EXEC spVentas_Obtener " & Ven_id)

        ' With no matching row the controls are left as they were.
        If dt.Rows.Count = 0 Then
            MessageBox.Show("No se encontró la venta.", "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim r As DataRow = dt.Rows(0)

        txtVentaID.Text = r("ven_id").ToString()
        dtFecha.Value = r("ven_fecha")
        txtoc.Text = r("ven_oc").ToString
        txtCotiID.Text = r("ven_coti_id").ToString
        TxtClienteID.Text = r("ven_cli_id").ToString
        TxtCliente.Text = r("cli_nombre").ToString
        TxtRuc_dni.Text = r("cli_doc").ToString
        TxtDireccion.Text = r("cli_direccion").ToString
        CboTipoDocumento.SelectedValue = r("ven_doc_id")
        txtserie.Text = r("ven_serie").ToString
        txtnumdoc.Text = r("ven_numdoc").ToString
        CboAlmacen.SelectedValue = r("ven_loc_id")
        ' Selecting the payment condition fires its SelectedIndexChanged handler, which recomputes
        ' dtVencimiento; the stored due date assigned below must come after this line to win.
        CboCondicionPago.SelectedValue = r("ven_cpago_id")
        chkIncluyeIGV.Checked = r("ven_incigv")
        txtGuia.Text = r("ven_NroGuia").ToString

        If IsDBNull(r("ven_FechaVcto")) Then
            ' A null due date is shown as 01/01/1900, the same value InicializarFormulario uses;
            ' the string reads the same in day-first and month-first cultures.
            dtVencimiento.Value = "01/01/1900"
        Else
            dtVencimiento.Value = r("ven_FechaVcto")
        End If

        ' Stored uppercased because ConfigurarBotonesSegunEstado compares uppercase names; the
        ' colour match below uses the raw casing, and unmatched names get black.
        TxtEstadoVenta.Text = UCase(r("est_nombre").ToString)

        Select Case r("est_nombre").ToString
            Case "Registrado" : TxtEstadoVenta.ForeColor = Color.Blue
            Case "Confirmado" : TxtEstadoVenta.ForeColor = Color.DarkGreen
            Case "Facturado" : TxtEstadoVenta.ForeColor = Color.Green
            Case "Anulado" : TxtEstadoVenta.ForeColor = Color.Red
            Case Else : TxtEstadoVenta.ForeColor = Color.Black
        End Select

        TxtEstadopago.Text = UCase(r("epago_nombre").ToString)

        ' Two fixed decimals, e.g. 1234.5 becomes "1234.50".
        TxtTotal.Text = Format(CDec(r("ven_monto")), "0.00")

        EstadoActual = EstadoFormulario.Edicion
        ActualizarEstadoFormulario()
        ConfigurarBotonesSegunEstado()

    End Sub

    ''' <summary>
    ''' Values are added positionally, so their order must match the grid's columns; the fifth
    ''' column is always written empty. Clearing first makes a reload replace rows instead of
    ''' appending.
    ''' </summary>
    Private Sub CargarDetalle(Ven_id As Integer)

        Dim dt As DataTable = cls.LlenarDT("EXEC spDTVentas_Listar " & Ven_id)
        dgvDetalle.Rows.Clear()
        For Each r As DataRow In dt.Rows
            dgvDetalle.Rows.Add(r("dtven_item"), r("dtven_art_id"), r("art_codigo"), r("art_nombre"), "",
                                CDec(r("dtven_cantidad")), CDec(r("dtven_precio")),
                                CDec(r("dtven_total")), CDec(r("dtven_valorunitario")), CDec(r("dtven_subtotal")),
                                CDec(r("dtven_igv")), CDec(r("dtven_factor")), CDec(r("dtven_costounitario")))
        Next
        ' Totals are recomputed from the grid rows, not taken from the header's stored amount.
        CalcularTotales()

        ' IGV: editable solo si el detalle está vacío
        chkIncluyeIGV.Enabled = dgvDetalle.Rows.Count = 0
    End Sub

    ''' <summary>
    ''' Rewrites only the stored total of the sale in txtVentaID, outside ActualizarVenta's
    ''' transaction; Val of the new-sale text "00000" is 0.
    ''' </summary>
    Sub actualizarmonto(montofact As Double)
        Dim ven_id As Long = Val(txtVentaID.Text)
        Dim sql As String = "update Ventas set Ven_monto=" & montofact & " where Ven_id=" & Val(txtVentaID.Text)
        cls.actualizaDatos(sql)
    End Sub

    Private Sub txtvenimporte_TextChanged(sender As Object, e As EventArgs) Handles Txtimporte.TextChanged
        ' Val reads the leading number, so "abc" or an empty box counts as 0 and keeps the add
        ' button off.
        If Val(Txtimporte.Text) = 0 Then
            btnagregar.Enabled = False
        Else
            btnagregar.Enabled = True
        End If
    End Sub

    Private Sub txtartprecioventa_TextChanged(sender As Object, e As EventArgs) Handles txtartprecioventa.TextChanged
        ' While the wholesale box is checked, retail price edits are ignored; the wholesale
        ' handler drives txtPreciov instead.
        If chbartprecioventamayor.Checked = True Then Exit Sub '---> SI ES 1 SALE SIN HACER NADA

        If chkIncluyeIGV.Checked Then
            txtPreciov.Text = Val(txtartprecioventa.Text)
        Else
            ' Without IGV included, 18% is added and not rounded here, e.g. 10.55 becomes 12.449.
            txtPreciov.Text = Val(txtartprecioventa.Text) + Val(txtartprecioventa.Text) * 0.18
        End If
    End Sub

    Private Sub txtartprecioventamayor_TextChanged(sender As Object, e As EventArgs) Handles txtartprecioventamayor.TextChanged
        ' Mirror of the retail handler, active only while the wholesale box is checked.
        If chbartprecioventamayor.Checked = False Then Exit Sub '---> SI ES FALSE EL CHECK BOX SALE SIN HACER NADA

        If chkIncluyeIGV.Checked Then
            txtPreciov.Text = Val(txtartprecioventamayor.Text)
        Else
            txtPreciov.Text = Val(txtartprecioventamayor.Text) + Val(txtartprecioventamayor.Text) * 0.18
        End If
    End Sub

    Private Sub txtPreciov_TextChanged(sender As Object, e As EventArgs) Handles txtPreciov.TextChanged
        Dim v01 As String = TxtCantidad.Text
        Try
            ' Amount is price times quantity rounded to two places, e.g. 12.449 × 3 = 37.347 gives
            ' 37.35; Math.Round rounds midpoints to even, so 0.125 gives 0.12. Quantity edits do
            ' not pass through this handler.
            Dim v02 As String = Math.Round(Val(txtPreciov.Text) * Val(v01), 2)
            Txtimporte.Text = v02
        Catch ex As Exception
            MsgBox(" ")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes txtPreciov from whichever price the wholesale box selects, using the same 18%
    ''' rule as the TextChanged handlers.
    ''' </summary>
    Private Sub optconigv_CheckedChanged(sender As Object, e As EventArgs)
        If chbartprecioventamayor.Checked = True Then
            If chkIncluyeIGV.Checked Then
                txtPreciov.Text = Val(txtartprecioventamayor.Text)
            Else
                txtPreciov.Text = Val(txtartprecioventamayor.Text) + Val(txtartprecioventamayor.Text) * 0.18
            End If
        Else
            If chkIncluyeIGV.Checked Then
                txtPreciov.Text = Val(txtartprecioventa.Text)
            Else
                txtPreciov.Text = Val(txtartprecioventa.Text) + Val(txtartprecioventa.Text) * 0.18
            End If
        End If

        ' This second write rounds to two places and fires txtPreciov_TextChanged again, so the
        ' amount is recalculated from the rounded price.
        txtPreciov.Text = Math.Round(Val(txtPreciov.Text), 2)

    End Sub

    Sub FacturarNubefact(Optional FactElectOBS As String = "False", Optional factElectDETRAC As String = "False")
    End Sub

    ''' <summary>
    ''' Asks the endpoint for a voucher by type, series and number, opens the link found in the
    ''' reply, and returns the raw reply, or the error body or message on failure.
    ''' </summary>
    Function ConsultaPDF() As String
        Using CLIENT As New System.Net.WebClient

            Dim serie = txtserie.Text
            Dim numero = txtnumdoc.Text
            Dim tipo_comprobante

            ' Type code comes from the series prefix: "FA…" gives "3", any other "F…" gives "1",
            ' everything else gives "2", e.g. "F001" → "1", "B001" → "2".
            If Microsoft.VisualBasic.Left(serie, 2) = "FA" Then
                tipo_comprobante = "3"
            ElseIf Microsoft.VisualBasic.Left(serie, 1) = "F" Then
                tipo_comprobante = "1"
            Else
                tipo_comprobante = "2"
            End If

            'DATOS DE ENVIO
            Dim ArmarDatosaEmpaquetar As String =
                    "operacion" & "|" & "consultar_comprobante" & "|" & vbCrLf &
                    "tipo_de_comprobante" & "|" & tipo_comprobante & "|" & vbCrLf &
                    "serie" & "|" & serie & "|" & vbCrLf &
                    "numero" & "|" & numero & "|"

            'CONVERTO A BIT
            Dim EmpaquetarDatos() As Byte = System.Text.Encoding.Default.GetBytes(ArmarDatosaEmpaquetar)

            'CODIFICAO EN UTF8
            Dim r = System.Text.Encoding.UTF8.GetString(EmpaquetarDatos)

            'DEVUELVO LOS DATOS
            Dim rutaJsondefinitivo = r

            ' ************ ENVIO DE JSON Y DESCARGA DE PDF  ******************
            Try
                CLIENT.Headers.Add(System.Net.HttpRequestHeader.ContentType, "text/plain") ''NUEVO PARA EL REENVIO
                CLIENT.Headers.Add(System.Net.HttpRequestHeader.Authorization, "Token token=" & token) ''ORIGINAL PARA EL REENVIO

                ' UploadString blocks until the reply arrives; an HTTP error status raises the
                ' WebException handled below.
                Dim rpta As Object = CLIENT.UploadString(ruta, "POST", rutaJsondefinitivo)

                Dim res As String = rpta.ToString()

                ' Stripping line breaks, quotes and parentheses leaves the link text directly
                ' after its key.
                Dim cadena As String = res.Replace(vbCrLf, "").Replace("""", "").Replace("(", "").Replace(")", "").Replace("'", "")
                Dim posEnlace As Integer = cadena.IndexOf("enlace")
                Dim posAceptada As Integer = cadena.IndexOf("aceptada")
                ' Takes the text from 7 characters past "enlace" up to 1 character before
                ' "aceptada"; for "enlace:X,aceptada" that is start 7, length 9-0-8 = 1, giving
                ' "X". If either key is missing or out of order, the link is empty.
                If posEnlace >= 0 AndAlso posAceptada - posEnlace - 8 >= 0 Then
                    cadena = cadena.Substring(posEnlace + 7, posAceptada - posEnlace - 8)
                Else
                    cadena = ""
                End If

                ''''''Descarga PDF Cliente
                Dim enlace As Uri = Nothing
                ' Only absolute http or https links are opened with the default handler; anything
                ' else is silently skipped.
                If Uri.TryCreate(cadena.Trim(), UriKind.Absolute, enlace) AndAlso
                   (enlace.Scheme = Uri.UriSchemeHttps OrElse enlace.Scheme = Uri.UriSchemeHttp) Then
                    Process.Start(enlace.AbsoluteUri)
                End If

                ' Returns the whole reply, not the extracted link.
                Return rpta

            Catch ex As Net.WebException
                ' Without a response (e.g. a connection failure) the exception message is
                ' returned; otherwise the error body. Either way callers get a string, while other
                ' exception types propagate.
                If ex.Response Is Nothing Then Return ex.Message
                Dim resd = New System.IO.StreamReader(ex.Response.GetResponseStream()).ReadToEnd()
                Return resd
            End Try
        End Using
    End Function

    Private Sub btngenerarguia_Click(sender As Object, e As EventArgs) Handles btngenerarguia.Click
        FRMGuiaDeRemision.ShowDialog()
        FRMGuiaDeRemision.Dispose()
        Exit Sub

    End Sub

    Private Sub btnfacturarNubefact_Click(sender As Object, e As EventArgs) Handles btnfacturarNubefact.Click
        MsgBox("Esta opción se encuentra en desarrollo, por favor contacte al área de sistemas para más información.", MsgBoxStyle.Information, "Información")
    End Sub

    ''' <summary>
    ''' Posts the entire file content unchanged to the same endpoint and returns the reply, or the
    ''' error text as in ConsultaPDF.
    ''' </summary>
    Function sendTxt(rutafile As String) As String
        Using CLIENT As New System.Net.WebClient
            Dim fil As New IO.StreamReader(rutafile)
            ' Leer Json actualizado
            'CONVERTIR A BIT
            Dim Reader1 As String
            Reader1 = fil.ReadToEnd
            ' Converting to and from the system default code page returns the same text for
            ' characters that code page can represent.
            Dim EmpaquetarDatos() As Byte = System.Text.Encoding.Default.GetBytes(Reader1)
            Dim r = System.Text.Encoding.Default.GetString(EmpaquetarDatos)
            fil.Dispose()
            Dim rutaJsondefinitivo = r

            ' ************ ENVIO DE JSON Y DESCARGA DE PDF  ***************
            Try
                CLIENT.Headers.Add(System.Net.HttpRequestHeader.ContentType, "text/plain") ''NUEVO PARA EL REENDVBIO
                CLIENT.Headers.Add(System.Net.HttpRequestHeader.Authorization, "Token token=" & token) ''ORIGINAL PARA EL REENVIO

                Dim rpta As Object = CLIENT.UploadString(ruta, "POST", rutaJsondefinitivo)

                Dim res As String = rpta.ToString()

                Dim cadena As String = res.Replace(vbCrLf, "").Replace("""", "").Replace("(", "").Replace(")", "").Replace("'", "")

                Return rpta

            Catch ex As Net.WebException
                If ex.Response Is Nothing Then Return ex.Message
                Dim resd = New IO.StreamReader(ex.Response.GetResponseStream()).ReadToEnd()
                Return resd
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Shared by three radio buttons; CheckedChanged fires on the one being unchecked too, so
    ''' filtering on Checked runs GenerarObservacionesVenta once per switch.
    ''' </summary>
    Private Sub optcreditoN_CheckedChanged(sender As Object, e As EventArgs) Handles optCreditoCD.CheckedChanged, optcreditoCR.CheckedChanged, optcreditoN.CheckedChanged
        Dim rb = CType(sender, RadioButton)
        If rb.Checked Then
            GenerarObservacionesVenta()
        End If
    End Sub

    Private Sub NuevaVenta()
        ' The state is set before clearing so handlers fired by the resets see Nuevo; defaults are
        ' applied after clearing, then panels are enabled.
        EstadoActual = EstadoFormulario.Nuevo
        PanelCaptura.Enabled = True
        LimpiarFormulario()
        InicializarFormulario()
        HabilitarFormulario()
        CboTipoDocumento.Focus()
    End Sub

    Private Sub LimpiarFormulario()
        ' "00000" marks an unsaved sale; CInt and Val both read it as 0.
        txtVentaID.Text = "00000"
        TxtCliente.Clear()
        TxtClienteID.Clear()
        TxtRuc_dni.Clear()
        TxtDireccion.Clear()
        TxtObservacion.Clear()
        TxtSubtotal.Text = "0.00"
        TxtIgv.Text = "0.00"
        TxtTotal.Text = "0.00"
        dgvDetalle.Rows.Clear()
    End Sub

    Private Sub InicializarFormulario()
        dtFecha.Value = Today
        dtVencimiento.Value = "01/01/1900"

        chkIncluyeIGV.Checked = True
        chkIncluyeIGV.Enabled = True

        TxtEstadoVenta.Text = "BORRADOR"
        TxtEstadopago.Text = "PENDIENTE"

        ' Selects the currency only if the combo's items contain that exact string.
        CboMoneda.SelectedItem = "PEN"

        TxtCantidad.Text = ""
        dtFecha.Value = Today.Date

        txtnumdoc.Clear()
        txtnumdoc.ReadOnly = False

        CboTipoDocumento.Enabled = True
        dgsunat.Enabled = True
        dgsunat.Visible = True
    End Sub

    Private Sub HabilitarFormulario()
        PanelDocumento.Enabled = True
        PanelCliente.Enabled = True
        btnguardar.Enabled = True
        btnmodificar.Enabled = False
        btneliminar.Enabled = False
    End Sub

    ''' <summary>
    ''' ValueMember and DisplayMember must name columns that each procedure returns, and they are
    ''' what the SelectedValue reads and writes elsewhere rely on.
    ''' </summary>
    Private Sub LlenarCombos()
        cls.LlenarCBO2(CboAlmacen, "spAlmacenes")
        CboAlmacen.ValueMember = "AlmacenID"
        CboAlmacen.DisplayMember = "Almacen"

        cls.LlenarCBO2(CboCondicionPago, "spCondicionPago")
        CboCondicionPago.ValueMember = "CondPagoID"
        CboCondicionPago.DisplayMember = "CondicionPago"

        cls.LlenarCBO2(CboTipoDocumento, "spTipoDocumento")
        CboTipoDocumento.ValueMember = "DocumentoID"
        CboTipoDocumento.DisplayMember = "Documento"
    End Sub

    ''' <summary>
    ''' The autocomplete list holds names only, so ListaClientes is kept in parallel to map a chosen
    ''' name back to its id, document and address.
    ''' </summary>
    Private Sub CargarClientes()
        Dim dt As DataTable = cls.LlenarDT("EXEC spClientes_ListarAuto")
        ListaClientes.Clear()
        Dim autoCompleteCusTextBox As New AutoCompleteStringCollection()

        For Each r As DataRow In dt.Rows

            Dim cliente As New ClsCliente
            cliente.ClienteId = CInt(r("ClienteID"))
            cliente.Nombre = r("Cliente").ToString()
            cliente.RUC_DNI = r("Ruc_Dni").ToString()
            cliente.Direccion = r("Direccion").ToString
            cliente.Telefono = r("Telefono").ToString

            ListaClientes.Add(cliente)
            autoCompleteCusTextBox.Add(cliente.Nombre)

        Next

        TxtCliente.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        TxtCliente.AutoCompleteSource = AutoCompleteSource.CustomSource
        TxtCliente.AutoCompleteCustomSource = autoCompleteCusTextBox
    End Sub

    Private Sub TxtCliente_Validated(sender As Object, e As EventArgs) Handles TxtCliente.Validated

        ' An empty name clears the dependent client fields.
        If Trim(TxtCliente.Text) = "" Then
            TxtClienteID.Clear()
            TxtRuc_dni.Clear()
            TxtDireccion.Clear()
        Else
            ' First case-insensitive name match wins, so duplicate client names resolve to the
            ' first one loaded.
            Dim cliente = ListaClientes.FirstOrDefault(Function(x) x.Nombre.Equals(TxtCliente.Text, StringComparison.OrdinalIgnoreCase))

            ' An unknown name clears the id, so a later CInt of TxtClienteID fails until a valid
            ' client is chosen; focus returns to the name box.
            If cliente Is Nothing Then
                TxtClienteID.Clear()
                TxtRuc_dni.Clear()
                TxtDireccion.Clear()
                MessageBox.Show("El cliente no existe.", "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtCliente.Focus()
            Else
                TxtClienteID.Text = cliente.ClienteId.ToString
                TxtRuc_dni.Text = cliente.RUC_DNI
                TxtDireccion.Text = cliente.Direccion
            End If

        End If

    End Sub

End Class
