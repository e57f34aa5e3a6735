' Captures and saves a sale on this form. Article lines are typed into the capture boxes,
' validated, priced through ClsCalculos.CalcularLineaVenta and stored as rows of dgvDetalle. Every
' change to the grid goes through CalcularTotales, which sums the hidden per-line subtotal, IGV
' and amount columns, refreshes the total boxes and rebuilds the payment observation text. Saving
' checks the header and the lines, then inserts the header and every line inside one transaction
' on cls, committing only when both succeed. EstadoActual decides which toolbar buttons are
' enabled, and EstadoDetalle with FilaEditar decides whether the add button inserts a line or
' rewrites one.
Imports System.Data.SqlClient
Imports System.Text

Partial Public Class FrmRegistroVentaNew
    Inherits System.Windows.Forms.Form

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        MyBase.Dispose()
        Me.Close()
    End Sub

    Private Sub FrmRegistroVentaNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setup runs before the column settings below, and both come before FormularioCargado is
        ' raised, so the flag only turns true once the grid and combos are ready.
        InicializarFormulario()
        CargarClientes()
        LlenarCombos()
        xnew = False
        btnguardar.Enabled = False
        btngenerarpago.Enabled = False

        ' ocultamos las columnas en la vista
        With dgvDetalle
            ' These columns hold per-line calculation data that CalcularTotales and GuardarDetalle
            ' read, so they are hidden rather than removed.
            .Columns("Art_id").Visible = False
            .Columns("ValorUnitario").Visible = False
            .Columns("SubTotal").Visible = False
            .Columns("Igv").Visible = False
            .Columns("Factor").Visible = False

            ' Display formats only: quantity shows three decimals, price four and amount two,
            ' while the cell values keep full precision.
            .Columns("Cantidad").DefaultCellStyle.Format = "N3"
            .Columns("Precio").DefaultCellStyle.Format = "N4"
            .Columns("Importe").DefaultCellStyle.Format = "N2"
        End With
        FormularioCargado = True

    End Sub

    Private Sub txtart_id_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtart_id.KeyPress

    End Sub

    Private Sub txtart_id_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles txtart_id.MouseDoubleClick

    End Sub

    'PARA AGREGAR EL ARTICULO A DETALLE DE VENTAS
    Private Sub txtvencant_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCantidad.KeyPress
        ' Enter in the quantity box arms the add button and moves focus there, so a second Enter
        ' adds the line from the keyboard.
        If e.KeyChar = ChrW(Keys.Enter) Then
            btnagregar.Enabled = True
            btnagregar.Focus()
        End If
    End Sub

    'PARA AGREGAR EL ARTICULO A DETALLE DE VENTAS
    Private Sub txtvencant_TextChanged(sender As Object, e As EventArgs) Handles TxtCantidad.TextChanged
        ' Val reads non-numeric text as 0, so a half-typed quantity shows 0.00 instead of failing;
        ' for example 2.5 times a price of 10 shows 25.00.
        Txtimporte.Text = Format(Val(TxtCantidad.Text) * Val(txtPreciov.Text), "N2")
    End Sub

    Private Sub chbartprecioventamayor_CheckedChanged(sender As Object, e As EventArgs) Handles chbartprecioventamayor.CheckedChanged
        ' Picks the wholesale or the normal sale price. When prices are not entered with IGV
        ' included, 18% is added, so a base of 100 becomes 118.
        If chbartprecioventamayor.Checked = True Then
            If chkIncluyeIGV.Checked Then
                txtPreciov.Text = Val(txtartprecioventamayor.Text)
            Else
                txtPreciov.Text = Val(txtartprecioventamayor.Text) + (Val(txtartprecioventamayor.Text) * 0.18)
            End If
        Else
            If chkIncluyeIGV.Checked Then
                txtPreciov.Text = Val(txtartprecioventa.Text)
            Else
                txtPreciov.Text = Val(txtartprecioventa.Text) + (Val(txtartprecioventa.Text) * 0.18)
            End If
        End If
        ' The chosen price is finally rounded to two decimals, so 10.555 is shown as 10.56
        ' (Math.Round uses banker's rounding on exact halves).
        txtPreciov.Text = Math.Round(Val(txtPreciov.Text), 2)
    End Sub


    Private Sub btnagregar_Click(sender As Object, e As EventArgs) Handles btnagregar.Click
        ' EstadoDetalle switches the same button between appending a new line and overwriting the
        ' row in FilaEditar.
        If EstadoDetalle = ModoDetalle.Nuevo Then
            AgregarArticulo()
        Else
            ActualizarArticulo()
        End If
    End Sub

    Private Sub AgregarArticulo()
        ' Validaciones
        If Val(txtart_id.Text) = 0 Then
            MsgBox("Seleccione un artículo.", MsgBoxStyle.Exclamation)
            txtart_id.Focus()
            Exit Sub
        End If

        If Not IsNumeric(TxtCantidad.Text) OrElse Val(TxtCantidad.Text) <= 0 Then
            MsgBox("Ingrese una cantidad válida.", MsgBoxStyle.Exclamation)
            TxtCantidad.Focus()
            Exit Sub
        End If

        If Not IsNumeric(txtPreciov.Text) OrElse Val(txtPreciov.Text) <= 0 Then
            MsgBox("Ingrese un precio válido.", MsgBoxStyle.Exclamation)
            txtPreciov.Focus()
            Exit Sub
        End If
        If Val(txtcosto.Text) <= 0 Then
            MsgBox("No se indico Precio de COSTO del Producto.", MsgBoxStyle.Exclamation)
            txtPreciov.Focus()
            Exit Sub
        End If

        ' Verificar artículo duplicado
        For Each fila As DataGridViewRow In dgvDetalle.Rows
            ' The grid's placeholder row for new input has no article id and must be skipped
            ' before converting the cell.
            If fila.IsNewRow Then Continue For
            ' An article can appear only once per sale; a repeated id is rejected instead of
            ' merged, so the quantity has to be changed by editing the existing line.
            If CInt(fila.Cells("Art_id").Value) = CInt(txtart_id.Text) Then
                MsgBox("El artículo ya fue agregado.", MsgBoxStyle.Information)
                txtart_id.Focus()
                Exit Sub
            End If
        Next

        Dim cant As Decimal = CDec(TxtCantidad.Text)
        Dim precioUnit As Decimal = CDec(txtPreciov.Text)
        ' Lines added here always carry a factor of 1, which GuardarDetalle stores with the line.
        Dim factorArt As Decimal = 1
        Dim costoUnit As Decimal = CDec(txtcosto.Text)
        Dim incluyeIGV As Boolean = chkIncluyeIGV.Checked

        ' The line calculation depends on the loaded tax parameters, so this throws before any row
        ' is added when they are missing.
        If ClsParametrosTrib.IGV <= 0 Then
            Throw New Exception("Los parámetros tributarios no han sido cargados.")
        End If

        Dim calculo As ClsCalculoVenta =
            ClsCalculos.CalcularLineaVenta(cant, precioUnit, incluyeIGV)
        ' Values are passed by position and must follow the grid's column order: item number,
        ' article id, a fixed "00", name, a blank, quantity, price, amount, unit value, subtotal,
        ' IGV, factor and unit cost. The item number is the row count plus one at the time of
        ' adding.
        dgvDetalle.Rows.Add(dgvDetalle.Rows.Count + 1, txtart_id.Text, "00", txtartnombre.Text, " ", cant, precioUnit, calculo.Total, calculo.ValorUnitario, calculo.SubTotal, calculo.IGV, factorArt, costoUnit)

        ' Once the first line exists the IGV mode is locked, so every line of the sale is
        ' calculated under the same setting; QuitarArticulo unlocks it when the grid is empty
        ' again.
        If dgvDetalle.Rows.Count = 1 Then
            Me.chkIncluyeIGV.Enabled = False
        End If
        CalcularTotales()
        limpiarCaptura()
        txtart_id.Focus()
    End Sub

    ''' <summary>
    ''' Rewrites quantity, price and the calculated columns of the row at FilaEditar. It relies on
    ''' that index still pointing at the edited row and does not repeat the checks of
    ''' AgregarArticulo.
    ''' </summary>
    Private Sub ActualizarArticulo()

        Dim cant As Decimal = CDec(Me.TxtCantidad.Text)
        Dim precioUnit As Decimal = CDec(Me.txtPreciov.Text)

        Dim calculo As ClsCalculoVenta =
            ClsCalculos.CalcularLineaVenta(cant, precioUnit, chkIncluyeIGV.Checked)

        btnagregar.Text = "Actualizar"
        With dgvDetalle.Rows(FilaEditar)
            .Cells("Cantidad").Value = cant
            .Cells("Precio").Value = precioUnit
            .Cells("Importe").Value = calculo.Total
            .Cells("ValorUnitario").Value = calculo.ValorUnitario
            .Cells("SubTotal").Value = calculo.SubTotal
            .Cells("IGV").Value = calculo.IGV
        End With
        CalcularTotales()
        limpiarCaptura()

        ' Volvemos a estado nuevo
        EstadoDetalle = ModoDetalle.Nuevo
        FilaEditar = -1
        btnagregar.Text = "Agregar"
        txtart_id.Focus()
    End Sub

    Private Sub QuitarArticulo()

        ' Nothing is selected, so there is nothing to remove and no prompt is shown.
        If dgvDetalle.CurrentRow Is Nothing Then
            Exit Sub
        End If

        If MsgBox("¿Desea quitar el artículo '" & dgvDetalle.CurrentRow.Cells("Articulo").Value.ToString & "' de la venta?",
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MELDETRO") = MsgBoxResult.No Then
            Exit Sub
        End If

        dgvDetalle.Rows.Remove(dgvDetalle.CurrentRow)
        ' Item numbers are rewritten as 1..n after a removal, so the numbers sent by
        ' GuardarDetalle stay consecutive; removing item 2 of 3 turns item 3 into 2.
        For i As Integer = 0 To dgvDetalle.Rows.Count - 1
            dgvDetalle.Rows(i).Cells("Item").Value = i + 1
        Next

        CalcularTotales()
        If dgvDetalle.Rows.Count = 0 Then
            Me.chkIncluyeIGV.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Recomputes all totals from the grid rows every time instead of adjusting running values, so
    ''' adding, editing and removing lines all stay consistent. An empty grid gives zeros.
    ''' </summary>
    Private Sub CalcularTotales()
        Dim subtotalAcumulado As Decimal = 0D
        Dim igvAcumulado As Decimal = 0D
        Dim totalAcumulado As Decimal = 0D
        For Each fila As DataGridViewRow In dgvDetalle.Rows
            If fila.IsNewRow Then Continue For

            subtotalAcumulado += CDec(fila.Cells("SubTotal").Value)
            igvAcumulado += CDec(fila.Cells("IGV").Value)
            totalAcumulado += CDec(fila.Cells("Importe").Value)
        Next
        ' TotalVenta is subtotal plus IGV, not the sum of Importe, so the observation amounts
        ' can differ from TxtTotal by line rounding; it is assigned even when the grid is
        ' empty.
        TotalVenta = subtotalAcumulado + igvAcumulado

        TxtSubtotal.Text = Format(subtotalAcumulado, "N2")
        TxtIgv.Text = Format(igvAcumulado, "N2")
        TxtTotal.Text = Format(totalAcumulado, "N2")
        ' The observation depends on TotalVenta, so it is rebuilt after every total change.
        GenerarObservacionesVenta()
    End Sub

    Private Sub GenerarObservacionesVenta()

        Dim Observacion As New StringBuilder
        Dim total As Decimal = TotalVenta
        Dim montoCancelar As Decimal = total
        ' Condition value 1 means cash; any other value, including an empty selection that
        ' converts to 0, is treated as credit.
        Dim esContado As Boolean = CInt(CboCondicionPago.SelectedValue) = 1

        ' -------------------------------------------------
        ' 1. FORMA DE PAGO
        ' -------------------------------------------------
        If esContado Then
            Observacion.Append("FORMA DE PAGO : CONTADO")
        Else
            Observacion.Append("FORMA DE PAGO : CREDITO")
        End If
        ' Lines of the observation are separated by the literal text "<br>" rather than newline
        ' characters.
        Observacion.Append("<br>") ' Salto de línea

        ' --------------------------------
        ' 2. RETENCIÓN
        ' -----------------------------------------
        If optcreditoCR.Checked Then
            ' The retention is the percentage in ClsParametrosTrib.Retencion of the total, rounded
            ' to cents; with a total of 1000 and a rate of 3 it is 30.00, leaving 970.00 to pay.
            Dim retencioncalculo As Decimal =
                 Math.Round(total * (ClsParametrosTrib.Retencion / 100D), 2)

            montoCancelar = total - retencioncalculo

            Observacion.Append("RETENCION (" & ClsParametrosTrib.Retencion.ToString("N0") & "%) : S/. ")
            Observacion.Append(retencioncalculo.ToString("N2"))
            Observacion.Append("<br>")
        End If

        ' -------------------------------------------------
        ' 3. DETRACCIÓN
        ' -------------------------------------------------
        If optCreditoCD.Checked Then
            Dim detraccioncalculo As Decimal =
                 Math.Round(total * (ClsParametrosTrib.Detraccion / 100D), 2)

            ' Each deduction is taken from the full total, not from an amount already reduced, so
            ' this value replaces any earlier one rather than adding to it.
            montoCancelar = total - detraccioncalculo

            Observacion.Append("DETRACCION (" & ClsParametrosTrib.Detraccion.ToString("N0") & "%) : S/. ")
            Observacion.Append(detraccioncalculo.ToString("N2"))
            Observacion.Append("<br>")
        End If

        ' -------------------------------------------------
        ' 4. SI ES A CRÉDITO, AGREGAR DATOS DE LA CUOTA
        ' -------------------------------------------------
        If Not esContado Then
            ' Credit sales are described as a single instalment for the whole amount left to pay,
            ' due on the date picked in dtVencimiento.
            Observacion.Append("NRO CUOTA : 0001")
            Observacion.Append("<br>")

            Observacion.Append("MONTO DE CUOTA : S/. ")
            Observacion.Append(montoCancelar.ToString("N2"))
            Observacion.Append("<br>")

            Observacion.Append("VENCIMIENTO : ")
            Observacion.Append(dtVencimiento.Value.ToString("yyyy-MM-dd"))
        End If

        ' -------------------------------------------------
        ' 5. ASIGNAR A TEXTBOX
        ' -------------------------------------------------
        Dim observacionFinal As String = Observacion.ToString().Trim()
        TxtObservacion.Text = observacionFinal

    End Sub

    Private Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click
        EstadoActual = EstadoFormulario.Nuevo
        NuevaVenta()
    End Sub

    Private Sub btnmodificar_Click(sender As Object, e As EventArgs) Handles btnmodificar.Click
        EstadoActual = EstadoFormulario.Edicion
        ActualizarEstadoFormulario()
    End Sub

    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click

        ' Validation runs before dispatching on EstadoActual, so neither the insert nor the update
        ' path starts on incomplete data.
        If Not ValidarVenta() Then Exit Sub

        If EstadoActual = EstadoFormulario.Nuevo Then
            GuardarNuevaVenta()
        Else
            ActualizarVenta()
        End If

    End Sub

    Private Sub GuardarNuevaVenta()

        If Not ValidarVenta() Then Exit Sub

        Try

            ' The header is saved first because every detail line needs its Ven_id; zero or less
            ' means it was not inserted. Both are one transaction, so a failed line leaves no sale.
            cls.IniciarTransaccion()
            ' A returned id of zero or less is treated as a failed insert and the transaction is
            ' rolled back.
            Dim Ven_id As Integer = GuardarCabecera()

            If Ven_id <= 0 Then
                cls.TerminarTransaccion(False)
                MessageBox.Show("No fue posible registrar la venta.",
                            "MELDETRO",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
                Exit Sub
            End If

            If Not GuardarDetalle(Ven_id) Then
                cls.TerminarTransaccion(False)
                MessageBox.Show("No fue posible registrar el detalle de la venta.",
                            "MELDETRO",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The UI state only changes after the commit, so a failure leaves the form as it was
            ' with the lines still in the grid.
            cls.TerminarTransaccion(True)

            txtVentaID.Text = Ven_id.ToString()
            EstadoActual = EstadoFormulario.Edicion
            ActualizarEstadoFormulario()

            MessageBox.Show("La venta fue registrada correctamente.",
                        "MELDETRO",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)
            EstadoActual = EstadoFormulario.Consulta
            ActualizarEstadoFormulario()
            ' After a successful save the form moves to query mode and reloads the stored sale by
            ' its new id.
            CargarVenta(Ven_id)

        Catch ex As Exception
            ' Any exception in the steps above rolls the transaction back and shows its message
            ' instead of letting it escape the click handler.
            cls.TerminarTransaccion(False)

            MessageBox.Show(ex.Message,
                        "MELDETRO",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)

        End Try


    End Sub

    ''' <summary>
    ''' Checks run in order and the first failure shows a message, focuses the related control and
    ''' returns False.
    ''' </summary>
    Private Function ValidarVenta() As Boolean

        If Val(TxtClienteID.Text) = 0 Then
            MsgBox("Seleccione un cliente.", MsgBoxStyle.Exclamation, "MELDETRO")
            TxtCliente.Focus()
            Return False
        End If

        If Val(CboCondicionPago.SelectedValue) = 0 Then
            MsgBox("Seleccione la condición de pago.", MsgBoxStyle.Exclamation, "MELDETRO")
            CboCondicionPago.Focus()
            Return False
        End If

        If Val(CboAlmacen.SelectedValue) = 0 Then
            MsgBox("Seleccione el almacén.", MsgBoxStyle.Exclamation, "MELDETRO")
            CboAlmacen.Focus()
            Return False
        End If

        If Trim(CboMoneda.Text) = "" Then
            MsgBox("Seleccione la moneda.", MsgBoxStyle.Exclamation, "MELDETRO")
            CboMoneda.Focus()
            Return False
        End If

        If dgvDetalle.Rows.Count = 0 Then
            MsgBox("Debe agregar al menos un artículo.", MsgBoxStyle.Exclamation, "MELDETRO")
            txtart_id.Focus()
            Return False
        End If

        If EstadoDetalle = ModoDetalle.Edicion Then
            MsgBox("Debe terminar de editar el artículo antes de guardar.",
               MsgBoxStyle.Exclamation,
               "MELDETRO")
            TxtCantidad.Focus()
            Return False
        End If

        ' Uses the displayed total, which is the sum of the line amounts rounded to two decimals.
        If Val(TxtTotal.Text) <= 0 Then
            MsgBox("El total de la venta debe ser mayor a cero.", MsgBoxStyle.Exclamation, "MELDETRO")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Inserts the sale header through spVentas_Insert and returns the id that
    ''' cls.EjecutarSPyObtenerID gives back. Val turns an empty quotation id into 0, while the
    ''' client id and the combo values are converted strictly.
    ''' </summary>
    Private Function GuardarCabecera() As Integer

        Dim listaParam As New List(Of SqlParameter)

        listaParam.Add(New SqlParameter("@ven_fecha", dtFecha.Value.Date))
        listaParam.Add(New SqlParameter("@ven_oc", txtoc.Text.Trim()))
        listaParam.Add(New SqlParameter("@ven_coti_id", Val(txtCotiID.Text)))
        listaParam.Add(New SqlParameter("@ven_cli_id", CInt(TxtClienteID.Text)))
        listaParam.Add(New SqlParameter("@ven_monto", CDec(TxtTotal.Text)))
        listaParam.Add(New SqlParameter("@ven_us_id", xus_id))
        listaParam.Add(New SqlParameter("@ven_loc_id", CInt(CboAlmacen.SelectedValue)))
        listaParam.Add(New SqlParameter("@ven_cpago_id", CInt(CboCondicionPago.SelectedValue)))
        listaParam.Add(New SqlParameter("@ven_incigv", chkIncluyeIGV.Checked))
        listaParam.Add(New SqlParameter("@ven_guia", txtGuia.Text.Trim()))

        'Condición de pago/Vencimiento
        If CInt(CboCondicionPago.SelectedValue) = 1 Then  ' Contado
            ' Cash sales have no due date, so the date is sent as a database null; credit sales
            ' send only the date part of the picker.
            listaParam.Add(New SqlParameter("@ven_fechavcto", DBNull.Value))
        Else
            listaParam.Add(New SqlParameter("@ven_fechavcto", dtVencimiento.Value.Date))
        End If
        Dim Ven_id As Integer = cls.EjecutarSPyObtenerID("spVentas_Insert", listaParam)
        Return Ven_id

    End Function
    ''' <summary>
    ''' Maps the selected tax option to a text value: retention gives "retencion", the CD option
    ''' gives "true", and the N option or no selection give "false".
    ''' </summary>
    Private Function ObtenerOperacionTributaria() As String
        If optcreditoN.Checked Then
            Return "false"
        ElseIf optcreditoCR.Checked Then
            Return "retencion"
        ElseIf optCreditoCD.Checked Then
            Return "true"
        Else
            Return "false"
        End If
    End Function
    ''' <summary>
    ''' Same options as numbers: retention 2, the CD option 3, anything else 1.
    ''' </summary>
    Private Function ObtenerParametroTributario() As Integer
        If optcreditoCR.Checked Then
            Return 2
        ElseIf optCreditoCD.Checked Then
            Return 3
        Else
            Return 1
        End If
    End Function
    ''' <summary>
    ''' Inserts each grid row through spDTVentas_Insert under the given sale id. Any exception is
    ''' shown and turned into False so that GuardarNuevaVenta can roll back the whole sale.
    ''' </summary>
    Private Function GuardarDetalle(Ven_id As Integer) As Boolean

        Try
            For Each fila As DataGridViewRow In dgvDetalle.Rows

                Dim descuento As Decimal = 0D

                If fila.IsNewRow Then Continue For

                Dim listaParam As New List(Of SqlParameter)
                listaParam.Add(New SqlParameter("@dtven_ven_id", Ven_id))
                listaParam.Add(New SqlParameter("@dtven_item", CInt(fila.Cells("Item").Value)))
                listaParam.Add(New SqlParameter("@dtven_art_id", CInt(fila.Cells("Art_id").Value)))
                listaParam.Add(New SqlParameter("@dtven_alm_id", CInt(CboAlmacen.SelectedValue)))
                listaParam.Add(New SqlParameter("@dtven_cantidad", CDec(fila.Cells("Cantidad").Value)))
                listaParam.Add(New SqlParameter("@dtven_precio", CDec(fila.Cells("Precio").Value)))
                ' The discount is always sent as zero and the line observation as an empty text.
                listaParam.Add(New SqlParameter("@dtven_descuento", descuento))
                listaParam.Add(New SqlParameter("@dtven_valorunitario", CDec(fila.Cells("ValorUnitario").Value)))
                listaParam.Add(New SqlParameter("@dtven_subtotal", CDec(fila.Cells("SubTotal").Value)))
                listaParam.Add(New SqlParameter("@dtven_igv", CDec(fila.Cells("Igv").Value)))
                listaParam.Add(New SqlParameter("@dtven_total", CDec(fila.Cells("Importe").Value)))
                listaParam.Add(New SqlParameter("@dtven_observacion", ""))
                listaParam.Add(New SqlParameter("@dtven_factor", CDec(fila.Cells("Factor").Value)))
                listaParam.Add(New SqlParameter("@dtven_costounitario", CDec(fila.Cells("CostoUnitario").Value)))
                ' Total cost is unit cost times quantity, so a unit cost of 4.50 for 2 units is
                ' stored as 9.00.
                listaParam.Add(New SqlParameter("@dtven_costototal", CDec(fila.Cells("CostoUnitario").Value) * CDec(fila.Cells("Cantidad").Value)))

                cls.EjecutarSP("spDTVentas_Insert", listaParam)

            Next

            Return True

        Catch ex As Exception

            MessageBox.Show(ex.Message,
                        "MELDETRO",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)

            Return False

        End Try

    End Function

    ''' <summary>
    ''' All three states enable the form; they differ only in the buttons. Save is available only
    ''' while creating or editing, and invoicing stays disabled in each of these states.
    ''' </summary>
    Private Sub ActualizarEstadoFormulario()
        Select Case EstadoActual
            Case EstadoFormulario.Consulta
                HabilitarFormulario()
                btnnuevo.Enabled = True
                btnguardar.Enabled = False
                btnmodificar.Enabled = True
                btneliminar.Enabled = True
                btnconfirmar.Enabled = True
                btnFacturar.Enabled = False

            Case EstadoFormulario.Nuevo
                HabilitarFormulario()
                btnnuevo.Enabled = False
                btnguardar.Enabled = True
                btnmodificar.Enabled = False
                btneliminar.Enabled = False
                btnconfirmar.Enabled = False
                btnFacturar.Enabled = False
                TxtCliente.Focus()

            Case EstadoFormulario.Edicion
                HabilitarFormulario()
                btnnuevo.Enabled = False
                btnguardar.Enabled = True
                btnmodificar.Enabled = False
                btneliminar.Enabled = False
                btnconfirmar.Enabled = True
                btnFacturar.Enabled = False

        End Select

    End Sub

End Class
