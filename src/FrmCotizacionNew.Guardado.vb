' Edits and saves a quotation: the detail grid holds one row per article with its computed unit
' value, subtotal, IGV and total, and CalcularTotales sums those rows into the header text boxes.
' GuardarCotizacion validates, then uses EstadoActual to choose a path: insert a new header
' through a stored procedure and then each grid row, or update the header, delete the stored
' detail and reinsert the grid rows inside a transaction on cls. CotiId is the shared key; it is
' set from the insert result or from the search dialog, and later updates use it. After each save
' or load, ActualizarEstadoFormulario first sets panels and buttons by form mode (EstadoActual),
' then overrides them by document status (EstadoDoc).
Partial Public Class FrmCotizacionNew
    Inherits Form

#Region "Eventos y Metodos"

    ''' <summary>
    ''' Writes the capture fields back into the grid row at FilaEditar, which must already hold a
    ''' valid row index. CDec throws on empty or non-numeric quantity, price or cost text. Line
    ''' amounts come from ClsCalculos.CalcularLineaVenta using the IGV-included flag. Cost total is
    ''' cost times quantity, e.g. 3 × 12.50 = 37.50.
    ''' </summary>
    Private Sub ActualizarArticulo()
        Dim cantidad As Decimal = CDec(txtcantidad.Text)
        Dim precio As Decimal = CDec(TxtPreciov.Text)
        Dim costoUnitario As Decimal = CDec(TxtCostoUnitario.Text)
        Dim r As ClsCalculoVenta = ClsCalculos.CalcularLineaVenta(cantidad, precio, chkIncluyeIGV.Checked)

        Dim Row = dgvDetalle.Rows(FilaEditar)

        Row.Cells("Cantidad").Value = cantidad
        Row.Cells("Precio").Value = precio
        Row.Cells("Importe").Value = r.Total
        Row.Cells("ValorUnitario").Value = r.ValorUnitario
        Row.Cells("SubTotal").Value = r.SubTotal
        Row.Cells("IGV").Value = r.IGV
        Row.Cells("CostoUnitario").Value = costoUnitario
        Row.Cells("CostoTotal").Value = costoUnitario * cantidad
        Row.Cells("ObservacionDet").Value = txtObservacionDet.Text

        ' Totals are recomputed from the grid so the header reflects the edited row before the
        ' capture fields are cleared.
        CalcularTotales()
        limpiarCaptura()

        ' Returns to add mode: FilaEditar = -1 means no row is being edited, and the button
        ' caption goes back to Agregar.
        EstadoDetalle = ModoDetalle.Nuevo
        FilaEditar = -1

        btnagregar.Text = "Agregar"

        txtart_id.Focus()
    End Sub

    Private Sub QuitarArticulo()
        If dgvDetalle.CurrentRow Is Nothing Then Exit Sub
        ' Names the current row's article in the prompt; answering No leaves the grid unchanged.
        If MsgBox("¿Desea quitar el artículo '" &
                  dgvDetalle.CurrentRow.Cells("Articulo").Value.ToString() &
                  "' de la venta?",
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo,
                  "MELDETRO") = MsgBoxResult.No Then

            Exit Sub

        End If

        dgvDetalle.Rows.Remove(dgvDetalle.CurrentRow)
        ' Renumbers Item as 1..n so the numbers stay contiguous, and GuardarDetalle sends these as
        ' dtcoti_item. Removing item 2 of 3 turns 1, 3 into 1, 2.
        For i As Integer = 0 To dgvDetalle.Rows.Count - 1
            dgvDetalle.Rows(i).Cells("Item").Value = i + 1
        Next

        CalcularTotales()

        ' The IGV-included checkbox is enabled here only once the grid has no rows left.
        If dgvDetalle.Rows.Count = 0 Then
            chkIncluyeIGV.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Sums SubTotal, IGV and Importe over every row except the grid's blank new-entry row.
    ''' </summary>
    Private Sub CalcularTotales()

        Dim subtotal As Decimal = 0
        Dim igv As Decimal = 0
        Dim total As Decimal = 0

        For Each Row As DataGridViewRow In dgvDetalle.Rows
            If Row.IsNewRow Then Continue For

            subtotal += CDec(Row.Cells("SubTotal").Value)
            igv += CDec(Row.Cells("IGV").Value)
            total += CDec(Row.Cells("Importe").Value)
        Next

        ' The displayed total is subtotal plus IGV, formatted N2, e.g. 100.00 + 18.00 shows
        ' 118.00. GuardarCabecera and ActualizarCabecera later parse these formatted strings back
        ' with CDec.
        TxtSubtotal.Text = Format(subtotal, "N2")
        TxtIgv.Text = Format(igv, "N2")
        TxtTotal.Text = Format(subtotal + igv, "N2")

    End Sub

    ''' <summary>
    ''' Clears the article, price, quantity and importe boxes; the unit cost, sale price and line
    ''' observation boxes are left as they are.
    ''' </summary>
    Sub limpiarCaptura()

        txtart_id.Clear()
        txtArticulo.Clear()
        TxtPrecioN.Clear()
        TxtPrecioM.Clear()
        TxtPrecioD.Clear()
        txtcantidad.Clear()
        TxtImporte.Clear()

    End Sub

    Private Sub txtart_id_TextChanged(sender As Object, e As EventArgs) Handles txtart_id.TextChanged

    End Sub

    Private Sub DtFechaVencimiento_ValueChanged(sender As Object, e As EventArgs) Handles DtFechaVencimiento.ValueChanged
        ' Validity in whole days between the due date and the document date, e.g. from the 1st to
        ' the 31st gives 30; an earlier due date gives a negative count. The save methods later
        ' read this box with CInt as the validity value.
        Txtdias.Text = DtFechaVencimiento.Value.Subtract(Dtfecha.Value).Days.ToString()
    End Sub

    Private Sub TxtPreciov_TextChanged(sender As Object, e As EventArgs) Handles TxtPreciov.TextChanged

        ' Val reads only the leading number and gives 0 for text such as "" or "abc", so partial
        ' typing previews 0 instead of throwing.
        Dim cantidad As Decimal = Val(txtcantidad.Text)
        Dim precio As Decimal = Val(TxtPreciov.Text)

        ' Decimal.Round uses banker's rounding: 2.5 × 10.333 = 25.8325 gives 25.83, and 0.125
        ' gives 0.12.
        Dim total As Decimal = Decimal.Round(cantidad * precio, 2)

        TxtImporte.Text = total

    End Sub

    Private Sub txtcantidad_TextChanged(sender As Object, e As EventArgs) Handles txtcantidad.TextChanged

        ' Same preview as the price handler, so the importe box follows whichever of the two
        ' fields changes.
        Dim cantidad As Decimal = Val(txtcantidad.Text)
        Dim precio As Decimal = Val(TxtPreciov.Text)

        Dim total As Decimal = Decimal.Round(cantidad * precio, 2)

        TxtImporte.Text = total

    End Sub

    Private Sub txtcantidad_KeyDown(sender As Object, e As KeyEventArgs) Handles txtcantidad.KeyDown

        ' Enter moves focus to the add button so a line can be entered from the keyboard.
        If e.KeyCode = Keys.Return Then
            btnagregar.Focus()
        End If

    End Sub

    Private Sub BtnQuitar_Click(sender As Object, e As EventArgs) Handles BtnQuitar.Click

        QuitarArticulo()

    End Sub


    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        GuardarCotizacion()
    End Sub


    ''' <summary>
    ''' True means only that validation passed. The insert and update paths show their own errors
    ''' and don't report them back.
    ''' </summary>
    Private Function GuardarCotizacion() As Boolean

        If Not ValidarCotizacion() Then
            Return False
        End If

        If EstadoActual = EstadoFormulario.Nuevo Then
            GuardarNuevaCotizacion()
        Else
            ActualizarCotizacion()
        End If

        Return True

    End Function

    Private Sub GuardarNuevaCotizacion()

        Dim coti_id As Integer
        Dim coti_numero As String

        ' Validation also runs here, so this method checks the form when it is called directly.
        If Not ValidarCotizacion() Then Return

        Try

            ' The header is inserted first so its generated coti_id and coti_numero exist before
            ' any detail row refers to them.
            Dim dtInsert As DataTable = GuardarCabecera()

            ' An empty result from the insert procedure is treated as a failed insert.
            If dtInsert.Rows.Count = 0 Then
                MessageBox.Show("No fue posible registrar la cotización.", "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            coti_id = CInt(dtInsert.Rows(0)("coti_id"))
            coti_numero = CStr(dtInsert.Rows(0)("coti_numero"))

            CotiId = coti_id

            ' The header is stored from here on, so a later save must update it, not insert again.
            EstadoActual = EstadoFormulario.Edicion

            ' If the detail fails, the header remains stored and the form is already in Edicion
            ' mode, so the next Guardar goes through ActualizarCotizacion. That path deletes and
            ' reinserts the detail.
            If Not GuardarDetalle(coti_id) Then
                MessageBox.Show("No fue posible registrar el detalle de la cotización.", "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            txtCotiID.Text = coti_id.ToString()
            txtNumero.Text = coti_numero

            EstadoActual = EstadoFormulario.Edicion
            ' EstadoDoc is set before the refresh so the Cotizacion status block enables editing
            ' and sets the status label.
            EstadoDoc = EstadoCotizacion.Cotizacion

            ActualizarEstadoFormulario()

            MessageBox.Show("La cotización fue registrada correctamente.", "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure, showing a warning and
    ''' focusing the field concerned.
    ''' </summary>
    Private Function ValidarCotizacion() As Boolean

        ' Val returns 0 for non-numeric text, so a blank, zero or non-numeric client id is
        ' rejected.
        If TxtcliID.Text.Trim() = "" OrElse Val(TxtcliID.Text) = 0 Then
            MessageBox.Show("Seleccione un cliente.", "MELDETRO",
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtRUC.Focus()
            Return False
        End If

        If CboSucursal.SelectedIndex = -1 Then
            MessageBox.Show("Seleccione una sede del cliente.", "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CboSucursal.Focus()
            Return False
        End If

        If CboVendedor.SelectedIndex = -1 Then
            MessageBox.Show("Seleccione un vendedor.", "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CboVendedor.Focus()
            Return False
        End If

        If CboCondicionPago.SelectedIndex = -1 Then
            MessageBox.Show("Seleccione la condición de pago.", "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CboCondicionPago.Focus()
            Return False
        End If

        If CboMoneda.SelectedIndex = -1 Then
            MessageBox.Show("Seleccione la moneda.", "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CboMoneda.Focus()
            Return False
        End If

        If dgvDetalle.Rows.Count = 0 Then
            MessageBox.Show("Debe agregar al menos un artículo.", "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            btnagregar.Focus()
            Return False
        End If

        ' Val reads only the leading digits, so "1,234.50" counts as 1. This check only separates
        ' zero or negative from positive.
        If Val(TxtTotal.Text) <= 0 Then
            MessageBox.Show("El importe total debe ser mayor a cero.", "MELDETRO",
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtTotal.Focus()
            Return False
        End If

        ' For payment condition 1 no due date is checked, matching the null due date the save
        ' methods send for that condition.
        If CInt(CboCondicionPago.SelectedValue) <> 1 Then
            If DtFechaVencimiento.Value.Date < Dtfecha.Value.Date Then
                MessageBox.Show("La fecha de vencimiento no puede ser menor a la fecha de la cotización.", "MELDETRO",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                DtFechaVencimiento.Focus()
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Builds the header insert parameters from the form controls. CInt and CDec throw on empty or
    ''' unparsable validity or total text. The DataTable returned by spCotizar_Insert is read for
    ''' coti_id and coti_numero in its first row.
    ''' </summary>
    Private Function GuardarCabecera() As DataTable

        Dim _lista As New List(Of SqlClient.SqlParameter)

        _lista.Add(New SqlClient.SqlParameter("@coti_fecha", Dtfecha.Value.Date))
        _lista.Add(New SqlClient.SqlParameter("@coti_cli_id", CInt(TxtcliID.Text)))
        _lista.Add(New SqlClient.SqlParameter("@coti_clisede_id", CInt(CboSucursal.SelectedValue)))
        _lista.Add(New SqlClient.SqlParameter("@coti_ven_id", CInt(CboVendedor.SelectedValue)))
        _lista.Add(New SqlClient.SqlParameter("@coti_cpago_id", CInt(CboCondicionPago.SelectedValue)))
        _lista.Add(New SqlClient.SqlParameter("@coti_moneda", CboMoneda.Text))
        _lista.Add(New SqlClient.SqlParameter("@coti_incigv", chkIncluyeIGV.Checked))
        _lista.Add(New SqlClient.SqlParameter("@coti_validez", CInt(Txtdias.Text)))

        ' Payment condition 1 stores a null due date; any other condition stores the picker's
        ' date.
        If CInt(CboCondicionPago.SelectedValue) = 1 Then
            _lista.Add(New SqlClient.SqlParameter("@coti_fechavcto", DBNull.Value))
        Else
            _lista.Add(New SqlClient.SqlParameter("@coti_fechavcto", DtFechaVencimiento.Value.Date))
        End If

        _lista.Add(New SqlClient.SqlParameter("@coti_condiciones", txtCondiciones.Text.Trim()))
        _lista.Add(New SqlClient.SqlParameter("@coti_observa", TxtObservaciones.Text.Trim()))
        _lista.Add(New SqlClient.SqlParameter("@coti_subtotal", CDec(TxtSubtotal.Text)))
        _lista.Add(New SqlClient.SqlParameter("@coti_igv", CDec(TxtIgv.Text)))
        _lista.Add(New SqlClient.SqlParameter("@coti_total", CDec(TxtTotal.Text)))
        _lista.Add(New SqlClient.SqlParameter("@coti_us_id", xus_id))

        Return cls.LlenarDT2("spCotizar_Insert", _lista)

    End Function

    ''' <summary>
    ''' Makes one spDTCotizar_Insert call per grid row, skipping the blank new-entry row. The first
    ''' exception stops the loop, shows the message and returns False. Rows sent before the failure
    ''' remain unless the caller's transaction is rolled back.
    ''' </summary>
    Private Function GuardarDetalle(coti_id As Integer) As Boolean

        Try
            For Each Row As DataGridViewRow In dgvDetalle.Rows

                If Row.IsNewRow Then Continue For

                Dim _lista As New List(Of SqlClient.SqlParameter)

                _lista.Add(New SqlClient.SqlParameter("@dtcoti_coti_id", coti_id))
                _lista.Add(New SqlClient.SqlParameter("@dtcoti_item", CInt(Row.Cells("Item").Value)))
                _lista.Add(New SqlClient.SqlParameter("@dtcoti_art_id", CInt(Row.Cells("Art_id").Value)))
                _lista.Add(New SqlClient.SqlParameter("@dtcoti_cantidad", CDec(Row.Cells("Cantidad").Value)))
                _lista.Add(New SqlClient.SqlParameter("@dtcoti_precio", CDec(Row.Cells("Precio").Value)))
                _lista.Add(New SqlClient.SqlParameter("@dtcoti_descuento", CDec(Row.Cells("Descuento").Value)))
                _lista.Add(New SqlClient.SqlParameter("@dtcoti_valorunitario", CDec(Row.Cells("ValorUnitario").Value)))
                _lista.Add(New SqlClient.SqlParameter("@dtcoti_subtotal", CDec(Row.Cells("SubTotal").Value)))
                _lista.Add(New SqlClient.SqlParameter("@dtcoti_igv", CDec(Row.Cells("IGV").Value)))
                _lista.Add(New SqlClient.SqlParameter("@dtcoti_total", CDec(Row.Cells("Importe").Value)))
                _lista.Add(New SqlClient.SqlParameter("@dtcoti_observa", Row.Cells("ObservacionDet").Value.ToString()))
                _lista.Add(New SqlClient.SqlParameter("@dtcoti_factor", CDec(Row.Cells("Factor").Value)))
                _lista.Add(New SqlClient.SqlParameter("@dtcoti_costounitario", CDec(Row.Cells("CostoUnitario").Value)))
                _lista.Add(New SqlClient.SqlParameter("@dtcoti_costototal", CDec(Row.Cells("CostoTotal").Value)))

                cls.EjecutarSP("spDTCotizar_Insert", _lista)

            Next

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Works in two stages. The mode switch sets a baseline, then the status blocks below override
    ''' parts of it, so for any control the later assignment wins.
    ''' </summary>
    Private Sub ActualizarEstadoFormulario()

        Select Case EstadoActual

            Case EstadoFormulario.Consulta
                PanelDocumento.Enabled = False
                PanelCliente.Enabled = False
                PanelDetalle.Enabled = False

                btnguardar.Enabled = False
                btnbuscar.Enabled = True
                btnAprobar.Enabled = True
                btnRechazar.Enabled = False
                btnAnular.Enabled = False
                btnGenerarVenta.Enabled = False
                btnImprimir.Enabled = True
                btnPDF.Enabled = False

            Case EstadoFormulario.Nuevo
                PanelDocumento.Enabled = True
                PanelCliente.Enabled = True
                PanelDetalle.Enabled = True

                btnguardar.Enabled = True
                btnbuscar.Enabled = True
                btnAprobar.Enabled = False
                btnRechazar.Enabled = False
                btnAnular.Enabled = False
                btnGenerarVenta.Enabled = False
                btnImprimir.Enabled = False
                btnPDF.Enabled = False

                txtCliente.Focus()

            Case EstadoFormulario.Edicion
                PanelDocumento.Enabled = True
                PanelCliente.Enabled = True
                PanelDetalle.Enabled = True

                btnguardar.Enabled = True
                btnbuscar.Enabled = False
                btnAprobar.Enabled = True
                btnRechazar.Enabled = True
                btnAnular.Enabled = True
                btnguardar.Enabled = True
                btnGenerarVenta.Enabled = False
                btnImprimir.Enabled = True
                btnPDF.Enabled = True

        End Select

        ' An approved document is locked. The approve button becomes an undo action with a
        ' different caption, icon and color.
        If EstadoDoc = EstadoCotizacion.Aprobada Then

            PanelDocumento.Enabled = False
            PanelCliente.Enabled = False
            PanelDetalle.Enabled = False

            btnguardar.Enabled = False
            btnAprobar.Text = "Desaprobar"
            btnAprobar.IconChar = FontAwesome.Sharp.IconChar.RotateLeft
            btnAprobar.BackColor = Color.DarkOrange

            btnAprobar.Enabled = True
            btnRechazar.Enabled = Not True
            btnGenerarVenta.Enabled = True
            btnImprimir.Enabled = True
            btnPDF.Enabled = True

        End If

        ' A rejected document only loses save, approve and generate; the panels keep whatever the
        ' mode switch set.
        If EstadoDoc = EstadoCotizacion.Rechazada Then

            btnguardar.Enabled = False
            btnAprobar.Enabled = False
            btnGenerarVenta.Enabled = False

        End If

        If EstadoDoc = EstadoCotizacion.VentaRegistrada Then

            PanelDocumento.Enabled = False
            PanelCliente.Enabled = False
            PanelDetalle.Enabled = False

            btnguardar.Enabled = False
            btnAprobar.Enabled = False
            btnRechazar.Enabled = False
            btnGenerarVenta.Enabled = False
            btnImprimir.Enabled = True
            btnPDF.Enabled = True

        End If

        ' Because this block runs after the mode switch, a document in this status ends with its
        ' panels and save enabled even in Consulta mode.
        If EstadoDoc = EstadoCotizacion.Cotizacion Then

            PanelDocumento.Enabled = True
            PanelCliente.Enabled = True
            PanelDetalle.Enabled = True

            btnguardar.Enabled = True
            btnAprobar.Enabled = True
            btnRechazar.Enabled = True
            btnGenerarVenta.Enabled = False
            LbEstado.Text = "COTIZACIÓN"
            btnImprimir.Enabled = True
            btnPDF.Enabled = True

        End If

        If EstadoDoc = EstadoCotizacion.Anulada Then

            PanelDocumento.Enabled = False
            PanelCliente.Enabled = False
            PanelDetalle.Enabled = False

            btnguardar.Enabled = False
            btnAprobar.Enabled = False
            btnRechazar.Enabled = False
            btnGenerarVenta.Enabled = False
            btnImprimir.Enabled = False
            btnPDF.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' The detail is replaced wholesale: the header is updated, every stored line is deleted, and
    ''' the current grid rows are reinserted with their on-screen Item numbers, in one transaction.
    ''' </summary>
    Private Sub ActualizarCotizacion()

        If Not ValidarCotizacion() Then Return

        Try

            ' The transaction opens before the header update.
            cls.IniciarTransaccion()
            ActualizarCabecera()

            EliminarDetalle(CotiId)

            ' GuardarDetalle catches its own exceptions and returns False, so the rollback has to
            ' be done here. The Catch below covers exceptions from the header update and the
            ' delete.
            If Not GuardarDetalle(CotiId) Then
                cls.TerminarTransaccion(False)
                MessageBox.Show("No fue posible actualizar el detalle.", "MELDETRO",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            cls.TerminarTransaccion(True)

            ' After the commit the form returns to Consulta mode. The status blocks in
            ' ActualizarEstadoFormulario may still re-enable editing.
            EstadoActual = EstadoFormulario.Consulta
            ActualizarEstadoFormulario()

            MessageBox.Show("La cotización fue actualizada correctamente.", "MELDETRO",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            cls.TerminarTransaccion(False)
            MessageBox.Show(ex.Message, "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the same header values as GuardarCabecera under different parameter names, keyed by
    ''' CotiId; no result is read back.
    ''' </summary>
    Private Sub ActualizarCabecera()

        Dim _lista As New List(Of SqlClient.SqlParameter)

        _lista.Add(New SqlClient.SqlParameter("@CotizacionID", CotiId))
        _lista.Add(New SqlClient.SqlParameter("@Fecha", Dtfecha.Value.Date))
        _lista.Add(New SqlClient.SqlParameter("@ClienteID", CInt(TxtcliID.Text)))
        _lista.Add(New SqlClient.SqlParameter("@ClienteSedeID", CInt(CboSucursal.SelectedValue)))
        _lista.Add(New SqlClient.SqlParameter("@VendedorID", CInt(CboVendedor.SelectedValue)))
        _lista.Add(New SqlClient.SqlParameter("@CondicionPagoID", CInt(CboCondicionPago.SelectedValue)))
        _lista.Add(New SqlClient.SqlParameter("@Moneda", CboMoneda.Text))
        _lista.Add(New SqlClient.SqlParameter("@IncluyeIGV", chkIncluyeIGV.Checked))
        _lista.Add(New SqlClient.SqlParameter("@Validez", CInt(Txtdias.Text)))

        If CInt(CboCondicionPago.SelectedValue) = 1 Then
            _lista.Add(New SqlClient.SqlParameter("@FechaVencimiento", DBNull.Value))
        Else
            _lista.Add(New SqlClient.SqlParameter("@FechaVencimiento", DtFechaVencimiento.Value.Date))
        End If

        _lista.Add(New SqlClient.SqlParameter("@Condiciones", txtCondiciones.Text.Trim()))
        _lista.Add(New SqlClient.SqlParameter("@Observacion", TxtObservaciones.Text.Trim()))
        _lista.Add(New SqlClient.SqlParameter("@SubTotal", CDec(TxtSubtotal.Text)))
        _lista.Add(New SqlClient.SqlParameter("@IGV", CDec(TxtIgv.Text)))
        _lista.Add(New SqlClient.SqlParameter("@Total", CDec(TxtTotal.Text)))
        _lista.Add(New SqlClient.SqlParameter("@UsuarioID", xus_id))

        cls.EjecutarSP("spCotizar_Update", _lista)

    End Sub

    ''' <summary>
    ''' Deletes every stored detail line of the quotation. ActualizarCotizacion calls this inside
    ''' its transaction before reinserting the grid rows.
    ''' </summary>
    Private Sub EliminarDetalle(CotizacionID As Integer)

        Dim _lista As New List(Of SqlClient.SqlParameter)

        _lista.Add(New SqlClient.SqlParameter("@CotizacionID", CotizacionID))

        cls.EjecutarSP("spDTCotizar_Delete", _lista)

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub

    Private Sub Dtfecha_ValueChanged(sender As Object, e As EventArgs) Handles Dtfecha.ValueChanged


    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub btnbuscar_Click(sender As Object, e As EventArgs) Handles btnbuscar.Click


        Dim frm As New FrmCotizacioncorporativa

        ' Only an OK result loads a quotation; cancelling leaves the form as it was.
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' The quotation found is edited in place: Guardar updates it.
            EstadoActual = EstadoFormulario.Edicion
            RecuperarCotizacion(frm.CotiID)

        End If

    End Sub

    Private Sub RecuperarCotizacion(CotizacionID As Integer)

        ' CotiId is set first, so later updates and detail saves target this quotation. The state
        ' refresh runs after both the header and the detail are loaded.
        CotiId = CotizacionID

        CargarCabecera(CotizacionID)
        CargarDetalle(CotizacionID)
        ActualizarEstadoFormulario()

    End Sub

#End Region

End Class
