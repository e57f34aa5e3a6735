' Loads a saved quotation into this form and moves it between business states through stored
' procedures, using the shared fields CotiId, EstadoDoc, EstadoActual, EstadoDetalle and
' FilaEditar. CargarCabecera fills the header from spCotizar_Get, and CargarDetalle rebuilds the
' detail grid from spDTCotizar_List before formatting it and recalculating totals. Approve,
' reject, annul and generate-sale each call one procedure with the quotation id and the current
' user, then call RecuperarCotizacion with the same id. The detail grid switches between a compact
' and a full column layout whenever the window is resized.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports FontAwesome.Sharp

Partial Public Class FrmCotizacionNew
    Inherits System.Windows.Forms.Form

#Region "Modos del Formulario"

    ''' <summary>
    ''' Form modes, numbered 0 to 3; every state-change action except unapprove and generate-sale
    ''' ends by setting Consulta and calling ActualizarEstadoFormulario.
    ''' </summary>
    Public Enum EstadoFormulario
        Consulta = 0
        Nuevo = 1
        Edicion = 2
        Confirmado = 3
    End Enum

    ''' <summary>
    ''' Values match the database EstadoID, because CargarCabecera casts that integer straight to
    ''' this enum; an id with no member here, such as 5, still casts but matches no Case in
    ''' btnAprobar_Click.
    ''' </summary>
    Private Enum EstadoCotizacion
        VentaRegistrada = 2
        Cotizacion = 3
        Aprobada = 4
        Anulada = 6
        Rechazada = 7
    End Enum
    ''' <summary>
    ''' Tells whether the detail entry boxes hold a new line or a grid row being edited; a
    ''' double-click on a grid row sets Edicion.
    ''' </summary>
    Private Enum ModoDetalle
        Nuevo = 0
        Edicion = 1
    End Enum
#End Region
#Region "Cargar Cabeceras"
    ''' <summary>
    ''' Only the first row returned is used. With no rows it shows a message and returns, leaving
    ''' every control as it was; any conversion error, such as a null SedeID, jumps to the Catch,
    ''' and controls filled before that point keep their new values.
    ''' </summary>
    Public Sub CargarCabecera(CotizacionID As Integer)
        Try
            Dim ListParam As New List(Of SqlParameter)

            ListParam.Add(New SqlParameter("@CotizacionID", CotizacionID))

            Dim dt As DataTable = cls.LlenarDT2("spCotizar_Get", ListParam)

            If dt.Rows.Count = 0 Then
                MessageBox.Show("No se encontró la cotización.", "Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim row As DataRow = dt.Rows(0)

            ' =========================================================
            ' CABECERA
            ' =========================================================
            txtCotiID.Text = row("CotizacionID").ToString()
            txtNumero.Text = row("Numero").ToString()

            ' CDate throws on a null Fecha, so a quotation without a date ends the load at this
            ' point.
            Dtfecha.Value = CDate(row("Fecha"))

            ' CLIENTE
            TxtcliID.Text = row("ClienteID").ToString()
            txtCliente.Text = row("Cliente").ToString()
            txtRUC.Text = row("Ruc_Doc").ToString()
            ' =========================================================
            ' SUCURSALES
            ' =========================================================
            CargarSucursales(CInt(row("ClienteID")))

            ' This must run after CargarSucursales has refilled the list, otherwise the SedeID
            ' would not be among the items and the selection would not take.
            CboSucursal.SelectedValue = CInt(row("SedeID"))


            ' VENDEDOR
            If Not IsDBNull(row("VendedorID")) Then
                ' A null VendedorID leaves whatever seller the combo already showed.
                CboVendedor.SelectedValue = CInt(row("VendedorID"))
            End If

            CboMoneda.SelectedValue = row("Moneda").ToString()
            CboMoneda.Text = row("Moneda").ToString()


            chkIncluyeIGV.Checked = CBool(row("IncluyeIGV"))
            ' After loading, the IGV flag is locked, so the tax mode of a saved quotation cannot
            ' be toggled from this form.
            chkIncluyeIGV.Enabled = False
            ' CONDICION DE PAGO
            CboCondicionPago.SelectedValue = CInt(row("CondicionPagoID"))

            ' =========================================================
            ' TOTALES
            ' =========================================================
            TxtSubtotal.Text = Format(CDec(row("SubTotal")), "N2")
            ' The N2 format gives two decimals with group separators, for example 1234.5 shows as
            ' 1,234.50 under a culture that uses commas for grouping.
            TxtIgv.Text = Format(CDec(row("IGV")), "N2")
            TxtTotal.Text = Format(CDec(row("Total")), "N2")

            ' =========================================================
            ' FECHA DE VENCIMIENTO / OBSERVACIONES
            ' =========================================================
            If IsDBNull(row("FechaVencimiento")) Then
                ' A missing due date falls back to the quotation date with its time part dropped.
                DtFechaVencimiento.Value = Dtfecha.Value.Date
            Else
                DtFechaVencimiento.Value = CDate(row("FechaVencimiento"))
            End If

            TxtObservaciones.Text = row("Observacion").ToString()
            txtCondiciones.Text = row("Condiciones").ToString()

            ' =========================================================
            ' ESTADO ACTUAL DEL DOCUMENTO
            ' =========================================================
            EstadoDoc = CType(CInt(row("EstadoID")), EstadoCotizacion)
            ' EstadoDoc set here decides which branch btnAprobar_Click takes later.
            LbEstado.Text = row("Estado").ToString()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the grid row by row, unbound, so the values passed to Rows.Add must follow the grid's
    ''' column order exactly.
    ''' </summary>
    Private Sub CargarDetalle(CotizacionID As Integer)
        Try

            Dim ListParam As New List(Of SqlParameter)
            ListParam.Add(New SqlParameter("@CotizacionID", CotizacionID))

            Dim dt As DataTable = cls.LlenarDT2("spDTCotizar_List", ListParam)

            ' The DataSource is cleared first because Rows.Clear is not allowed on a data-bound
            ' grid.
            dgvDetalle.DataSource = Nothing
            dgvDetalle.Rows.Clear()

            For Each row As DataRow In dt.Rows
                ' The third cell joins the article name and its note with a space, so "Tornillo"
                ' and "caja x100" show as "Tornillo caja x100"; the note is also kept alone in a
                ' later cell.
                dgvDetalle.Rows.Add(
                row("Item"),
                row("ArticuloID"),
                row("Articulo") + " " + row("Observacion"),
                row("Cantidad"),
                row("Precio"),
                row("Total"),
                row("ValorUnitario"),
                row("SubTotal"),
                row("IGV"),
                row("Factor"),
                row("Observacion"),
                row("Descuento"),
                row("CostoUnitario"),
                row("CostoTotal"))
            Next

            ' Formatting and CalcularTotales run only after every row is added, so both see the
            ' complete detail.
            FormatearDetalle()
            CalcularTotales()

        Catch ex As Exception
            MessageBox.Show(ex.Message,
                        "Sistema",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Right-aligns and formats with two decimals the three numeric columns that stay visible in
    ''' compact mode.
    ''' </summary>
    Private Sub FormatearDetalle()
        dgvDetalle.Columns("Cantidad").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDetalle.Columns("Precio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDetalle.Columns("Importe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        dgvDetalle.Columns("Cantidad").DefaultCellStyle.Format = "N2"
        dgvDetalle.Columns("Precio").DefaultCellStyle.Format = "N2"
        dgvDetalle.Columns("Importe").DefaultCellStyle.Format = "N2"

    End Sub
    ''' <summary>
    ''' The client id is appended to the procedure call text; since it is an Integer, only digits
    ''' and an optional sign reach the command.
    ''' </summary>
    Private Sub CargarSucursales(ClienteID As Integer)
        cls.LlenarCBO2(CboSucursal,
                   "sp_ClienteSede_Listar " & ClienteID)
    End Sub
#End Region
#Region "Botones"
#Region "Estados del Documento"
    ''' <summary>
    ''' The button toggles between two states: a plain quotation is approved, an approved one
    ''' returns to quotation. In any other state, or when CotiId is 0, nothing happens.
    ''' </summary>
    Private Sub btnAprobar_Click(sender As Object, e As EventArgs) Handles btnAprobar.Click

        If CotiId = 0 Then
            Exit Sub
        End If

        Select Case EstadoDoc

            Case EstadoCotizacion.Cotizacion
                If MessageBox.Show("¿Desea aprobar esta cotización?",
                               "Norvalia",
                               MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question) = DialogResult.No Then
                    Exit Sub
                End If

                AprobarCotizacion()

            Case EstadoCotizacion.Aprobada
                If MessageBox.Show("La cotización volverá al estado COTIZACIÓN para que pueda ser modificada." & vbCrLf & vbCrLf &
                               "¿Desea continuar?",
                               "Norvalia",
                               MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question) = DialogResult.No Then
                    Exit Sub
                End If

                DesaprobarCotizacion()

        End Select

    End Sub
    ''' <summary>
    ''' On success it shows a message, calls RecuperarCotizacion, then forces Consulta mode; if the
    ''' procedure throws, the error is shown and none of these steps run.
    ''' </summary>
    Private Sub AprobarCotizacion()
        Try
            Dim ListParam As New List(Of SqlParameter)
            ListParam.Add(New SqlParameter("@CotizacionID", CotiId))
            ListParam.Add(New SqlParameter("@UsuarioID", modgen.xus_id))
            cls.EjecutarSP("spCotizar_Aprobar", ListParam)

            MessageBox.Show("La cotización fue aprobada correctamente.",
                        "Norvalia",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)
            RecuperarCotizacion(CInt(CotiId))
            EstadoActual = EstadoFormulario.Consulta
            ActualizarEstadoFormulario()

        Catch ex As Exception

            MessageBox.Show(ex.Message,
                        "Norvalia",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)

        End Try

    End Sub
    ''' <summary>
    ''' Unlike the other actions, this one does not call RecuperarCotizacion or change EstadoActual;
    ''' it sets EstadoDoc locally, refreshes the form, then restores the approve button's text, icon
    ''' and color.
    ''' </summary>
    Private Sub DesaprobarCotizacion()

        Try
            Dim ListParam As New List(Of SqlParameter)
            ListParam.Add(New SqlParameter("@CotizacionID", CotiId))
            ListParam.Add(New SqlParameter("@UsuarioID", modgen.xus_id))
            cls.EjecutarSP("spCotizar_Desaprobar", ListParam)

            EstadoDoc = EstadoCotizacion.Cotizacion
            ActualizarEstadoFormulario()

            ' These lines run after ActualizarEstadoFormulario, so this look overrides whatever
            ' that method gave the button.
            btnAprobar.Text = "Aprobar"
            btnAprobar.IconChar = IconChar.CheckCircle
            btnAprobar.BackColor = Color.ForestGreen

            MessageBox.Show("La cotización volvió al estado COTIZACIÓN.",
                        "Norvalia",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)

        Catch ex As Exception

            MessageBox.Show(ex.Message,
                        "Norvalia",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)

        End Try

    End Sub
    ''' <summary>
    ''' There is no EstadoDoc check here; the reject call is sent whatever state the quotation is
    ''' in.
    ''' </summary>
    Private Sub btnRechazar_Click(sender As Object, e As EventArgs) Handles btnRechazar.Click
        If CotiId = 0 Then
            Exit Sub
        End If

        If MessageBox.Show("¿Desea rechazar esta cotización?",
                           "Norvalia",
                           MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        RechazarCotizacion()
    End Sub
    ''' <summary>
    ''' Same flow as AprobarCotizacion: procedure, message, RecuperarCotizacion, then Consulta mode
    ''' and a form refresh.
    ''' </summary>
    Private Sub RechazarCotizacion()

        Try
            Dim ListParam As New List(Of SqlParameter)
            ListParam.Add(New SqlParameter("@CotizacionID", CotiId))
            ListParam.Add(New SqlParameter("@UsuarioID", modgen.xus_id))
            cls.EjecutarSP("spCotizar_Rechazar", ListParam)

            MessageBox.Show("La cotización fue rechazada correctamente.",
                        "Norvalia",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)
            RecuperarCotizacion(CInt(CotiId))
            EstadoActual = EstadoFormulario.Consulta
            ActualizarEstadoFormulario()
        Catch ex As Exception

            MessageBox.Show(ex.Message,
                        "Norvalia",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)

        End Try

    End Sub
    ''' <summary>
    ''' Like reject, it only checks that a quotation id exists and that the user confirms.
    ''' </summary>
    Private Sub btnAnular_Click(sender As Object, e As EventArgs) Handles btnAnular.Click

        If CotiId = 0 Then
            Exit Sub
        End If

        If MessageBox.Show("¿Desea anular esta cotización?",
                           "Norvalia",
                           MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        AnularCotizacion()

    End Sub
    ''' <summary>
    ''' Same flow as AprobarCotizacion, using spCotizar_Anular.
    ''' </summary>
    Private Sub AnularCotizacion()
        Try
            Dim ListParam As New List(Of SqlParameter)
            ListParam.Add(New SqlParameter("@CotizacionID", CotiId))
            ListParam.Add(New SqlParameter("@UsuarioID", modgen.xus_id))
            cls.EjecutarSP("spCotizar_Anular", ListParam)

            MessageBox.Show("La cotización fue anulada correctamente.",
                        "Norvalia",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)
            RecuperarCotizacion(CInt(CotiId))
            EstadoActual = EstadoFormulario.Consulta
            ActualizarEstadoFormulario()
        Catch ex As Exception

            MessageBox.Show(ex.Message,
                        "Norvalia",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Converts the quotation into a sale; the procedure returns the new sale id, which is shown to
    ''' the user.
    ''' </summary>
    Private Sub btnGenerarVenta_Click(sender As Object, e As EventArgs) Handles btnGenerarVenta.Click
        Try
            If CotiId = 0 Then
                MessageBox.Show("No existe una cotización válida.",
                                "Norvalia",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
                Exit Sub
            End If

            If MessageBox.Show("¿Está seguro de generar la Venta desde esta Cotización?",
                               "Norvalia",
                               MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If

            Dim ListParam As New List(Of SqlParameter)
            ListParam.Add(New SqlParameter("@CotizacionID", CotiId))
            ListParam.Add(New SqlParameter("@UsuarioID", modgen.xus_id))

            Dim VentaID As Integer =
            cls.EjecutarSPyObtenerID("spCotizar_GenerarVenta", ListParam)

            ' Any id of zero or less counts as failure; in that case the quotation is not
            ' reloaded.
            If VentaID <= 0 Then
                MessageBox.Show("No fue posible generar la Venta.",
                                "Norvalia",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Exit Sub
            End If

            MessageBox.Show(
                "La Cotización fue convertida correctamente." & vbCrLf & vbCrLf &
                "Venta Generada Nº : " & VentaID.ToString(),
                "Norvalia",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information)
            ' Only RecuperarCotizacion runs after the sale is generated; EstadoActual and
            ' ActualizarEstadoFormulario are left untouched here.
            RecuperarCotizacion(CInt(CotiId))

        Catch ex As Exception

            MessageBox.Show(
            ex.Message,
            "Norvalia",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

        End Try
    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Every keystroke in TxtPrecioN is copied into TxtPreciov, so the two boxes always show the
    ''' same text.
    ''' </summary>
    Private Sub TxtPrecioN_TextChanged(sender As Object, e As EventArgs) Handles TxtPrecioN.TextChanged
        TxtPreciov.Text = TxtPrecioN.Text
    End Sub

    ''' <summary>
    ''' Passes the quotation id to the report form and waits until the user closes it.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If CotiId = 0 Then
            MessageBox.Show("No existe una cotización para imprimir.",
                        "Norvalia",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim frm As New FrmRepCotizacionV2
        frm.CotizacionID = CInt(CotiId)
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Enter moves focus from the price box to the quantity box.
    ''' </summary>
    Private Sub TxtPrecioN_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtPrecioN.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtcantidad.Focus()
        End If
    End Sub

    Private Sub BtnAgregarSedeCliente_Click(sender As Object, e As EventArgs) Handles BtnAgregarSedeCliente.Click
        ' Val returns 0 for text that is not numeric, so an entry like "abc" is rejected the same
        ' way as an empty box.
        If TxtcliID.Text.Trim = "" OrElse Val(TxtcliID.Text) = 0 Then
            MessageBox.Show("Seleccione un cliente antes de agregar una sede.", "Norvalia",
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)

            txtRUC.Focus()
            Exit Sub
        End If

        ' The clients form opens modally; once it closes, the branch list is refilled so a branch
        ' added there shows up in the combo.
        Dim frm As New frmClientes

        frm.ShowDialog()
        frm.Dispose()

        cls.LlenarCBO2(CboSucursal,
                   "sp_ClienteSede_Listar " & CInt(TxtcliID.Text.ToString))
    End Sub
    Private Sub dgvDetalle_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetalle.CellContentClick

    End Sub

    Private Sub dgvDetalle_CursorChanged(sender As Object, e As EventArgs) Handles dgvDetalle.CursorChanged

    End Sub

    Private Sub dgvDetalle_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetalle.CellDoubleClick
        ' A double-click on the header row gives index -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub

        ' FilaEditar records which grid row the edited values belong to.
        EstadoDetalle = ModoDetalle.Edicion
        FilaEditar = e.RowIndex

        With dgvDetalle.Rows(e.RowIndex)
            txtart_id.Text = .Cells("Art_id").Value.ToString()
            txtArticulo.Text = .Cells("Articulo").Value.ToString()
            txtcantidad.Text = .Cells("Cantidad").Value.ToString()
            TxtPreciov.Text = .Cells("Precio").Value.ToString()
            TxtCostoUnitario.Text = .Cells("CostoUnitario").Value.ToString()
            ' Setting TxtPrecioN last fires its TextChanged handler, which copies the same price
            ' into TxtPreciov again.
            TxtPrecioN.Text = .Cells("Precio").Value.ToString()
        End With

        txtcantidad.Focus()
    End Sub
    ''' <summary>
    ''' Hides the secondary columns, lets the article column take the remaining width, and fixes
    ''' narrow widths for quantity, price and amount.
    ''' </summary>
    Private Sub AplicarModoCompacto()

        With dgvDetalle
            .Columns("Item").Visible = False
            .Columns("Art_id").Visible = False
            .Columns("ValorUnitario").Visible = False
            .Columns("SubTotal").Visible = False
            .Columns("IGV").Visible = False
            .Columns("Factor").Visible = False
            .Columns("ObservacionDet").Visible = False
            .Columns("Descuento").Visible = False
            .Columns("CostoUnitario").Visible = False
            .Columns("CostoTotal").Visible = False

            .Columns("Articulo").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns("Cantidad").Width = 60
            .Columns("Precio").Width = 70
            .Columns("Importe").Width = 80

        End With

    End Sub
    ''' <summary>
    ''' Shows the secondary columns again, but Art_id stays hidden in both layouts; widths and the
    ''' fill mode set by the compact layout are not reset here.
    ''' </summary>
    Private Sub AplicarModoNormal()

        With dgvDetalle

            .Columns("Item").Visible = True
            .Columns("Art_id").Visible = False
            .Columns("ValorUnitario").Visible = True
            .Columns("SubTotal").Visible = True
            .Columns("IGV").Visible = True
            .Columns("Factor").Visible = True
            .Columns("ObservacionDet").Visible = True
            .Columns("Descuento").Visible = True
            .Columns("CostoUnitario").Visible = True
            .Columns("CostoTotal").Visible = True

        End With

    End Sub
    ''' <summary>
    ''' Runs on every size change: only the maximized state gets the full layout, while normal and
    ''' minimized states both get the compact one.
    ''' </summary>
    Private Sub FrmCotizacionNew_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Maximized Then

            AplicarModoNormal()

        Else
            AplicarModoCompacto()
        End If
    End Sub

    Private Sub FrmCotizacionNew_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

    End Sub

    Private Sub FrmCotizacionNew_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub
End Class
