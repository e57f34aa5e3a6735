' Captures a sales document in a Windows form. On load it fills the lookup combos and locks every
' group box until btnnuevo or btnmodificar opens the form for editing. Choosing a client fills its
' document number and address. The article price and quantity give the line amount. btnagregar
' sends each line to the database through ctrl stored-procedure calls, reloads the detail grid
' with verdetalles and shows the sale total that comes back. State shared across handlers includes
' xnew and the module values xarea, xlocal and Xus.
Partial Public Class FRMRegistroVentas
    Inherits System.Windows.Forms.Form

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
        Me.Dispose()
    End Sub


    Private Sub FRMRegistroVentas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DataGridView2.Visible = False
        ' xnew is true only after btnnuevo; btnguardar and btnmodificar set it back to false.
        xnew = False

        Dim sqlc, sqlcpago, sqlepago, sqldoc, sqlest As String
        sqlc = "Select distinct cli_nombre from Clientes"
        sqlcpago = "Select distinct Cpag_nombre from CondicionPago"
        sqlepago = "Select distinct Epago_nombre from EstadoPago"
        ' The Est_tabla filter limits the state combo to states defined for sales.
        sqlest = "Select distinct Est_nombre from Estado " + _
            "where Est_tabla='Ventas'"
        sqldoc = "select distinct doc_nombre from Documentos"
        'llena combos 
        ctrl.llenarcbo(Me.cboclinombre, sqlc)
        ctrl.llenarcbo(Me.cbocpagnombre, sqlcpago)
        ctrl.llenarcbo(Me.cboepagnombre, sqlepago)
        ctrl.llenarcbo(Me.cboestnombre, sqlest)
        ctrl.llenarcbo(Me.cbodocnombre, sqldoc)


        txtart_id.ReadOnly = True
        txtart_id.Text = ""
        ' On load the area box shows xarea, while btnnuevo later fills it from xlocal.
        txtarea.Text = xarea 'indicamos la localidad y usuario
        txtusunombre.Text = Xus

        ' The default texts are written in before cbodocnombre is switched to DropDownList, so
        ' they are set while the combo still accepts typed text.
        cbodocnombre.SelectedText = "Factura"
        cboepagnombre.SelectedText = "Pendiente"
        cboestnombre.SelectedText = "Registrado"
        cbodocnombre.DropDownStyle = ComboBoxStyle.DropDownList
        cbodocnombre.Enabled = False
        txtserie.Visible = True

        cboclinombre.AutoCompleteSource = AutoCompleteSource.ListItems
        cboclinombre.AutoCompleteMode = AutoCompleteMode.Suggest

        txtvenmontoletras.CharacterCasing = CharacterCasing.Upper
        GroupBox2.Visible = True
        btnguardar.Enabled = False
        cboepagnombre.Enabled = False ' NO RECALCULAR ESTADOS DE PAGO
        cboestnombre.Enabled = False
        btngenerarpago.Enabled = False 'no grabar pago
        btnimprimir.Enabled = False

        txtvenimporte.Enabled = False 'campo calculado

        ''deshabilitar todo habilitar al ser modificado
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox5.Enabled = False

        ' Columns 2 to 4 must exist at load time. The format shows at most two decimals and drops
        ' trailing zeros, so 1234.5 displays as 1,234.5 and 1234 as 1,234.
        DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns(2).DefaultCellStyle.Format = "#,##0.##"
        DataGridView1.Columns(3).DefaultCellStyle.Format = "#,##0.##"
        DataGridView1.Columns(4).DefaultCellStyle.Format = "#,##0.##"

    End Sub

    Private Sub cboclinombre_LostFocus(sender As Object, e As EventArgs) Handles cboclinombre.LostFocus
        cbodocnombre.Focus()
    End Sub

    Private Sub cboclinombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboclinombre.SelectedIndexChanged
        Dim xcli, sql, sqlart_pcosto As String
        ' Doubling apostrophes keeps a name that contains one inside the SQL string literal used
        ' by both lookups below.
        xcli = cboclinombre.Text.Replace("'", "''")
        sql = "select cli_doc from clientes where cli_nombre='" + xcli + "'"
        ' Despite the variable name, this query fetches the client's address.
        sqlart_pcosto = "select cli_direccion from clientes where cli_nombre='" + xcli + "'"

        txtclidoc.Text = ctrl.buscarid(sql)
        txtclidireccion.Text = ctrl.buscarid(sqlart_pcosto)
        cboclinombre.Focus()
    End Sub

    Private Sub txtart_id_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtart_id.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Unlike the double-click handler below, Enter opens the search form without setting
            ' xfrom first.
            FRMBuscarArticulo.Show()
        End If
    End Sub

    Private Sub TextBox8_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles txtart_id.MouseDoubleClick
        FRMBuscarArticulo.xfrom = "VENTAS"
        FRMBuscarArticulo.Show()

    End Sub

    Private Sub txtvencant_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtvencant.KeyPress
        If e.KeyChar = Chr(13) Then
            ' btnagregar disables itself after every line, so pressing Enter here re-enables it
            ' for each new line.
            btnagregar.Enabled = True
            btnagregar.Focus()
        End If
    End Sub

    Private Sub txtvencant_TextChanged(sender As Object, e As EventArgs) Handles txtvencant.TextChanged
        Dim xcant, ximporte As String
        Dim merror As Exception
        xcant = txtvencant.Text
        Try
            ' Val reads only the leading number and gives 0 for empty text, so an empty quantity
            ' shows an amount of 0. A price of 12.5 with a quantity of 3 gives 37.5.
            ximporte = (Val(txtPreciov.Text) * Val(xcant)).ToString
            txtvenimporte.Text = ximporte


        Catch merror
            MsgBox(" ")
        End Try
    End Sub

    Private Sub btnlimpiar_Click(sender As Object, e As EventArgs) Handles btnlimpiar.Click
        limpiarGrupo2()
    End Sub

    Private Sub chbartprecioventamayor_CheckedChanged(sender As Object, e As EventArgs) Handles chbartprecioventamayor.CheckedChanged
        If chbartprecioventamayor.Checked Then
            ' With optconigv checked the stored price is used as is; otherwise 18% is added, so
            ' 100 becomes 118.
            If optconigv.Checked Then
                txtPreciov.Text = Val(txtartprecioventamayor.Text)
            Else
                txtPreciov.Text = Val(txtartprecioventamayor.Text) + Val(txtartprecioventamayor.Text) * 0.18
            End If
        Else
            If optconigv.Checked Then
                txtPreciov.Text = Val(txtartprecioventa.Text)
            Else
                txtPreciov.Text = Val(txtartprecioventa.Text) + Val(txtartprecioventa.Text) * 0.18
            End If
        End If
        ' Rounds to two decimals, so 12.34 × 1.18 = 14.5612 is shown as 14.56.
        txtPreciov.Text = Math.Round(Val(txtPreciov.Text), 2)
    End Sub

    Private Sub btnagregar_Click(sender As Object, e As EventArgs) Handles btnagregar.Click
        'INSERTA EL DETALLE DE VENTA  EXISTENTE O NUEVO
        'UNA VEZ AGREGADO , TRAE EL Ven_monto del resultado y totaliza 
        Dim spcad As String
        Dim spmonto As Double
        Dim spmensaje As String

        Dim ven_fecha As Date
        Dim ven_Id As Long
        Dim doc_id, art_id, ven_cant As Integer
        Dim ven_precio As Double
        Dim ven_monto As Double

        'recupero el Ven_monto de ventas
        ' luego en campo label monto actualizo valor


        DataGridView2.Enabled = False
        DataGridView2.Visible = False

        ' CDate parses the picker's displayed text, so the result depends on the current culture's
        ' date format.
        ven_fecha = CDate(dtpfecha.Text)
        ven_Id = CLng(Val(txtven_id.Text))
        ' The document id is fixed at 2 whatever cbodocnombre shows.
        doc_id = 2
        ' Empty or non-numeric text is refused here, unlike Val, so an article and quantity must be
        ' entered before adding.
        If Not IsNumeric(txtart_id.Text) OrElse Not IsNumeric(txtvencant.Text) Then
            MsgBox("Ingrese un artículo y una cantidad válidos")
            Exit Sub
        End If
        art_id = CInt(txtart_id.Text)
        ven_cant = CInt(txtvencant.Text)
        ven_precio = CDbl(Val(txtPreciov.Text))

        ' Argument order must match the sp_inventario_nuevo parameters: sale id, quoted date,
        ' document id, article id, quantity, price. The date is sent as yyyyMMdd and the price is
        ' turned into text with the current culture.
        spcad = ven_Id & ",'" & Format(ven_fecha, "yyyyMMdd") & "'," & doc_id & "," & art_id & "," & ven_cant & "," & ven_precio
        ctrl.actualizaDatos("sp_inventario_nuevo " + spcad)

        ' This is a different ctrl method from the insert above. Its return value is taken as the
        ' updated sale total for ven_Id.
        spmonto = ctrl.actualizarDatos("spVenta_updatemonto " & ven_Id)
        ' The grid is reloaded only after the insert and the total update, so it already includes
        ' the new line.
        verdetalles()
        ' The total is shown with two decimals and thousands separators, so 1234.5 becomes
        ' 1,234.50.
        txtvenmonto.Text = Format((spmonto), "##,##0.00")
        txtart_id.Focus()

        btnagregar.Enabled = False
        ' Clears the article inputs so the next line starts empty.
        limpiarGrupo2()
    End Sub


    Private Sub txtoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtoc.KeyPress
        If e.KeyChar = Chr(13) Then
            txtven_coti_id.Focus()
        End If
    End Sub

    Private Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click
        Dim xest, xepag As String

        ' Only GroupBox1 is enabled for a new sale; groups 2, 3 and 5 stay locked.
        DataGridView1.ReadOnly = False
        btnguardar.Enabled = True
        dtfechavcto.Value = "01/01/1900"

        xnew = True
        GroupBox1.Enabled = True
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox5.Enabled = False
        xest = "Pendiente" ' x anular la venta
        xepag = "Registrado"
        Try
            DataGridView2.Enabled = True
            DataGridView2.Visible = True
            ' Each combo is reset before SelectedText is set, so the default replaces the old text
            ' instead of being inserted into it.
            cboepagnombre.ResetText()
            cboestnombre.ResetText()

            cboepagnombre.SelectedText = "Pendiente"
            cboestnombre.SelectedText = "Registrado"
            optconigv.Enabled = True
            optsinigv.Enabled = True
            optconigv.Checked = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' The groups are cleared after the combo defaults are set.
        limpiarGrupo5()
        limpiarGrupo2()
        limpiarGrupo1()
        cboclinombre.Focus()
        cbodocnombre.Enabled = True
        txtnumdoc.Enabled = True
        txtnumdoc.ReadOnly = False
        txtvenmonto.Text = 0
        txtarea.Text = xlocal 'indicamos la localidad y usuario
        txtusunombre.Text = Xus
        ' Val reads this placeholder text as 0, so a line added now is sent with sale id 0.
        txtven_id.Text = "00000000"


    End Sub

    Private Sub btnmodificar_Click(sender As Object, e As EventArgs) Handles btnmodificar.Click
        ' Editing enables groups 1 to 3 but leaves GroupBox5 locked.
        btnguardar.Enabled = True
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True

        xnew = False
        DataGridView1.ReadOnly = False
        DataGridView1.Enabled = True
        ' The client document and address stay read-only because the client combo's selection
        ' handler fills them.
        txtclidoc.ReadOnly = True
        txtclidireccion.ReadOnly = True
        cbodocnombre.Enabled = True
        txtnumdoc.ReadOnly = False
        optconigv.Enabled = True
        optsinigv.Enabled = True
        GroupBox1.Enabled = True
    End Sub

End Class
