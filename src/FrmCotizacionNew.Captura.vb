' Drives the capture side of the quotation form. On load it fills the payment-term and seller
' combos, then either loads an existing quotation or sets defaults for a new one. Searching by RUC
' fills the client fields and branch list, and picking a branch fills the address. Searching for
' an article fills its prices, cost and stock. The add button checks the captured line, has
' ClsCalculos work out the tax split, appends a grid row, locks the IGV mode after the first line
' and recalculates totals.
Imports System.Data.SqlClient
Partial Public Class FrmCotizacionNew
    Inherits System.Windows.Forms.Form

    Private Sub FrmCotizacionNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarCombos()
        ' A positive CotiId means an existing quotation is being opened, so its data replaces the
        ' defaults set in the Else branch.
        If CotiId > 0 Then
            RecuperarCotizacion(CotiId)
        Else
            CboMoneda.SelectedItem = "PEN"
            Dtfecha.Value = Date.Now.Date
            DtFechaVencimiento.Value = Date.Now.Date
            LbEstado.Text = "NUEVO"
            chkIncluyeIGV.Checked = True

        End If
        ' Runs after either branch, so the form's state reflects both loaded and new quotations.
        ActualizarEstadoFormulario()
        If Editando Then
        End If
    End Sub

    Private Sub CargarCombos()
        ' Each combo is filled from the named stored procedure, then bound to its ID and display
        ' columns.
        cls.LlenarCBO2(CboCondicionPago, "spCondicionPago")
        CboCondicionPago.ValueMember = "CondPagoID"
        CboCondicionPago.DisplayMember = "CondicionPago"
        'Vendedor
        cls.LlenarCBO2(CboVendedor, "spVendedor")
        CboVendedor.ValueMember = "VendedorID"
        CboVendedor.DisplayMember = "Vendedor"

        CboMoneda.SelectedItem = 0

    End Sub

    Private Sub txtRUC_TextChanged(sender As Object, e As EventArgs) Handles txtRUC.TextChanged
        ' Clearing the RUC clears the client fields and drops the branch list, so no stale address
        ' or branch stays with a blank client.
        If txtRUC.Text = "" Then
            TxtcliID.Text = ""

            txtCliente.Text = ""
            txtTelefono.Text = ""
            txtContacto.Text = ""
            txtDireccion.Text = ""
            CboSucursal.DataSource = Nothing

        End If
    End Sub

    Private Sub txtRUC_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRUC.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim FrmCLientes As New FrmBucarcliente
            If FrmCLientes.ShowDialog = Windows.Forms.DialogResult.OK Then
                TxtcliID.Text = FrmCLientes.Cli_Id
                txtCliente.Text = FrmCLientes.Cli_Nombre
                ' Writing the document here fires txtRUC_TextChanged, but the text is not empty,
                ' so nothing is cleared.
                txtRUC.Text = FrmCLientes.Cli_Doc
                txtTelefono.Text = FrmCLientes.Cli_Telefono
                txtContacto.Text = FrmCLientes.Cli_Contacto

                Dim sedes As List(Of SqlParameter)
                Dim ParamSede As New List(Of SqlParameter)
                ParamSede.Add(New SqlParameter("@Cli_id", SqlDbType.Int) With {.Value = FrmCLientes.Cli_Id})
                sedes = ParamSede
                ' The branch list is rebuilt for the chosen client, and
                ' CboSucursal_SelectedIndexChanged then fills the address.
                cls.LlenarCBO2(CboSucursal, "sp_ClienteSede_Listar " & FrmCLientes.Cli_Id)
            End If
            FrmCLientes.Dispose()
        End If
    End Sub

    Private Sub CboSucursal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboSucursal.SelectedIndexChanged
        ' An index of -1 occurs when the list is emptied or unbound, and there is no row to read.
        If CboSucursal.SelectedIndex = -1 Then
            Return
        End If
        ' Items are DataRowViews because the combo is bound to query rows, and each row needs a
        ' DireccionSede column.
        Dim rowview As DataRowView = CboSucursal.SelectedItem
        txtDireccion.Text = rowview("DireccionSede").ToString

    End Sub

    Private Sub BtnEditar_Click(sender As Object, e As EventArgs) Handles BtnEditar.Click
        ' Abrir el formulario de condiciones de pago
        Dim frmCond As New FrmCondionespago

        ' Calcular la posición debajo del botón
        Dim ubicacion As Point = BtnEditar.PointToScreen(New Point(0, BtnEditar.Height))

        ' Abrir el formulario exactamente debajo del botón
        frmCond.StartPosition = FormStartPosition.Manual
        frmCond.Location = ubicacion

        If frmCond.ShowDialog(Me) = DialogResult.OK Then
            ' El usuario presionó ACEPTAR y hay condiciones seleccionadas
            txtCondiciones.Text = frmCond.CondicionesSeleccionadas
        End If
        ' Si el usuario cancela (Esc), no hay cambios
        frmCond.Dispose()

    End Sub

    Private Sub txtart_id_KeyDown(sender As Object, e As KeyEventArgs) Handles txtart_id.KeyDown
        If e.KeyCode = Keys.Enter Then
            'buscar articulo
            Dim FrmbuscarArticulo As New FrmBuscarArticuloNew
            Dim xCodigo As Integer = Val(txtart_id.Text)
            ' The search dialog opens only when the code box is empty.
            If txtart_id.Text = "" Then
                If FrmbuscarArticulo.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    txtart_id.Text = FrmbuscarArticulo.Art_Id
                    txtArticulo.Text = FrmbuscarArticulo.Art_Nombre
                    TxtPrecioN.Text = FrmbuscarArticulo.PrecioNormal
                    TxtPrecioM.Text = FrmbuscarArticulo.PrecioMayor
                    TxtPrecioD.Text = FrmbuscarArticulo.PrecioDistribuidor
                    ' The sale price starts at the wholesale price when ChkPrecioMayor is checked,
                    ' otherwise at the normal price.
                    TxtPreciov.Text = If(ChkPrecioMayor.Checked, TxtPrecioM.Text, TxtPrecioN.Text)
                    TxtCostoUnitario.Text = FrmbuscarArticulo.CostoUnitario
                    'obtener stock del articulo
                    Dim pStock As List(Of SqlParameter)
                    Dim p As New List(Of SqlParameter)
                    p.Add(New SqlParameter("@ArticuloID", SqlDbType.Int) With {.Value = FrmbuscarArticulo.Art_id})
                    ' No warehouse is passed, so the stock query runs with a null warehouse ID.
                    p.Add(New SqlParameter("@almacenID", SqlDbType.Int) With {.Value = DBNull.Value})
                    pStock = p
                    txtStock.Text = cls.BuscarValorSP("spArticulo_Stock", pStock)

                    ' Focus moves to the normal price so the user can check or change the prices
                    ' before entering a quantity.
                    TxtPrecioN.Focus()
                End If
            Else
            End If
            FrmbuscarArticulo.Dispose()
        End If
    End Sub

    Private Sub BtcCerrar_Click(sender As Object, e As EventArgs) Handles BtcCerrar.Click
        Close()

    End Sub

    Private Sub ChkPrecioMayor_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPrecioMayor.CheckedChanged
        ' Toggling the checkbox overwrites the sale price with the wholesale or normal price, and
        ' any hand-typed price is lost.
        If ChkPrecioMayor.Checked Then
            TxtPreciov.Text = TxtPrecioM.Text
        Else
            TxtPreciov.Text = TxtPrecioN.Text

        End If
    End Sub


    Private Sub btnagregar_Click(sender As Object, e As EventArgs) Handles btnagregar.Click
        ' EstadoDetalle decides whether the captured line becomes a new grid row or updates the
        ' row being edited.
        If EstadoDetalle = ModoDetalle.Nuevo Then
            AgregarArticulo()
        Else
            ActualizarArticulo()
        End If


    End Sub


    Private Sub AgregarArticulo()
        ' Checks run in order and stop at the first failure. For example, an article code of "abc"
        ' gives Val = 0 and is rejected before quantity or price is checked.
        If Val(txtart_id.Text) = 0 Then
            MsgBox("Seleccione un artículo.", MsgBoxStyle.Exclamation)
            txtart_id.Focus()
            Exit Sub
        ElseIf Val(txtcantidad.Text) <= 0 Then
            MsgBox("Ingrese una cantidad válida.", MsgBoxStyle.Exclamation)
            txtcantidad.Focus()
            Exit Sub
        ElseIf Val(TxtPreciov.Text) <= 0 Then
            MsgBox("Ingrese un precio válido.", MsgBoxStyle.Exclamation)
            TxtPreciov.Focus()
            Exit Sub
        End If
        ' Datos base
        Dim cantidad As Decimal = CDec(txtcantidad.Text)
        Dim costoUnitario As Decimal = CDec(TxtCostoUnitario.Text)
        Dim precio As Decimal = CDec(TxtPreciov.Text)
        Dim factor As Decimal = 1
        Dim incluyeIGV As Boolean = chkIncluyeIGV.Checked

        ' Validar parámetros

        If ClsParametrosTrib.IGV <= 0 Then
            ' An IGV rate of zero or less means the tax parameters are not loaded. The add stops
            ' with an exception before any row is appended.
            Throw New Exception("Los parámetros tributarios no han sido cargados.")
        End If

        ' Calcular usando el servicio
        Dim resultado As ClsCalculoVenta = ClsCalculos.CalcularLineaVenta(cantidad, precio, incluyeIGV)

        ' The object array is in grid column order. The row number is one more than the grid's row
        ' count before the add, discount starts at 0, factor is 1, and line cost is unit cost
        ' times quantity. For example, 3 units costing 2.50 gives 7.50.
        dgvDetalle.Rows.Add(New Object() {
            dgvDetalle.Rows.Count + 1,
            txtart_id.Text,
            txtArticulo.Text & " " & txtObservacionDet.Text,
            cantidad,
            precio,
            resultado.Total,
            resultado.ValorUnitario,
            resultado.SubTotal,
            resultado.IGV,
            factor,
            txtObservacionDet.Text,
            0D,
            costoUnitario,
            costoUnitario * cantidad
        })
        ' Once the grid holds exactly one row, the IGV-included choice is locked, so every line is
        ' computed under the same tax mode.
        If dgvDetalle.Rows.Count = 1 Then
            chkIncluyeIGV.Enabled = False
        End If

        ' Recalcular totales
        CalcularTotales()

        ' Captured fields are cleared only after the row and totals are updated, and focus returns
        ' to the article code for the next line.
        limpiarCaptura()
        txtart_id.Focus()


    End Sub

End Class
