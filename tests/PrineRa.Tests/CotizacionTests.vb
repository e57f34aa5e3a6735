Imports System.Data.SqlClient
Imports System.Reflection

' The quotation screens' jobs: FrmCotizacionNew (lines and totals of ClsCalculos, saving, client search,
' conditions, Buscar), the printed quotation frmRepcotizacion and the Load of FrmNuevacotizacion.
Public Class CotizacionTests

    ''' <summary>
    ''' These names all start with "PRUEBA COT", which the report test filters on. The search texts
    ''' in the tests each match only one client: "PRUEBA COT COMERCIAL" finds ClienteA alone and
    ''' "PRUEBA COT INDUSTRIAS" finds ClienteB alone.
    ''' </summary>
    Private Const Lapiz As String = "PRUEBA COT LAPIZ ROJO"
    Private Const Borrador As String = "PRUEBA COT BORRADOR"
    Private Const ClienteA As String = "PRUEBA COT COMERCIAL SUR SAC"
    Private Const ClienteB As String = "PRUEBA COT INDUSTRIAS NORTE"
    Private Const Entrega As String = "PRUEBA COT Entrega en 48 horas."
    Private Const Garantia As String = "PRUEBA COT Garantia de 6 meses."

    ''' <summary>Two clients (A with two active branches and a closed one), two articles, two conditions.</summary>
    Public Sub New()
        ' xUnit builds a new instance for each Fact, so this setup runs before every test. Each
        ' test therefore starts from the same fixed rows, whatever earlier runs saved.
        Preparar()
        PrineRa.modgen.xus_id = 1
        PrineRa.ClsParametrosTrib.Cargar()
        ' Deletes run from quotation details to quotation headers to clients, so no row is left
        ' referring to one already removed. The inserts then recreate the fixed ids 9301 to 9304,
        ' with sale prices 10 and 5.55 and purchase prices 6 and 3.
        For Each orden In {
            "Delete From DTCotizacion Where dtcoti_coti_id In (Select ven_id From Cotizacion Where ven_cli_id In (9301,9302))",
            "Delete From Cotizacion Where ven_cli_id In (9301,9302)",
            "Delete From Clientes Where cli_id In (9301,9302)",
            "Delete From ClienteSede Where clised_id Between 9301 And 9304",
            "Delete From Articulos Where art_id In (9301,9302)",
            "Delete From CondicionesVenta Where cond_id In (9301,9302)",
            "Insert Into Clientes (cli_id,cli_nombre,cli_doc,cli_direccion,Cli_contacto,cli_telefono,cli_estado) Values (9301,'" & ClienteA & "','20609300001','Av. Central 101, Ate','Ana Torres','014930001','Activo'),(9302,'" & ClienteB & "','20609300002','Av. Norte 9, Comas','Luis Rojas','014930002','Activo')",
            "Insert Into ClienteSede (clised_id,clised_cli_id,clised_nombre,Clised_direccion,clised_estado) Values (9301,9301,'Sede Ate','Av. Central 101, Ate','Activo'),(9302,9301,'Sede Callao','Jr. Puerto 55, Callao','Activo'),(9303,9301,'Sede Cerrada','Jr. Viejo 1','Inactivo'),(9304,9302,'Sede Unica','Av. Norte 9, Comas','Activo')",
            "Insert Into Articulos (art_id,art_codigo,art_nombre,art_est_id,art_precioCompra,art_precioventa,art_precioventamayor,art_precioDistribuidor,art_stock) Values (9301,'PR000009301','" & Lapiz & "',1,6,10,9,8,50),(9302,'PR000009302','" & Borrador & "',1,3,5.55,5,4.9,40)",
            "Insert Into CondicionesVenta (cond_id,cond_nombre,cond_estado) Values (9301,'" & Entrega & "','Activo'),(9302,'" & Garantia & "','Activo')"}
            Ejecutar(orden)
        Next
    End Sub

    <Fact>
    Public Sub CotizacionConIGVIncluidoSeGuarda()
        Dim frm = Cotizar(ClienteA, True)
        Try
            ' 3 x 10.00 and 2 x 5.55 with IGV inside: the base is taken out of each line total.
            Assert.Equal({"30.00 8.47 25.42 4.58", "11.10 4.70 9.41 1.69"}, Lineas(frm))
            ' Each line's base is its total divided by 1.18 and rounded, for example 30.00 / 1.18
            ' = 25.42, and the IGV is the rest, 30.00 - 25.42 = 4.58. The totals are the column
            ' sums: 25.42 + 9.41 = 34.83, 4.58 + 1.69 = 6.27, and 34.83 + 6.27 = 41.10.
            Assert.Equal({34.83D, 6.27D, 41.1D}, {CDec(frm.TxtSubtotal.Text), CDec(frm.TxtIgv.Text), CDec(frm.TxtTotal.Text)})
            Dim cab = Tabla("Select ven_cli_id,ven_clisede_id,ven_incigv,ven_subtotal,ven_igv,Ven_monto,ven_estcoti_id,ven_serie,ven_numdoc From Cotizacion Where ven_id=" & frm.CotiId).Rows(0)
            ' Take(7) keeps serie and numdoc out of the joined string. The number shown on screen
            ' must be those two joined by a dash.
            Assert.Equal("9301 9301 True 34.83 6.27 41.10 3", String.Join(" ", cab.ItemArray.Take(7)))
            Assert.Equal(frm.txtNumero.Text, cab("ven_serie") & "-" & cab("ven_numdoc"))
            Dim det = Tabla("Select dtcoti_item,dtcoti_art_id,dtcoti_cantidad,dtcoti_precio,dtcoti_valorunitario,dtcoti_subtotal,dtcoti_igv,dtcoti_total,dtcoti_costototal From DTCotizacion Where dtcoti_coti_id=" & frm.CotiId & " Order By dtcoti_item")
            ' Quantities are stored with three decimals and prices with four. The last column is
            ' purchase price times quantity: 3 x 6 = 18.00 and 2 x 3 = 6.00.
            Assert.Equal({"1 9301 3.000 10.0000 8.4700 25.42 4.58 30.00 18.00", "2 9302 2.000 5.5500 4.7000 9.41 1.69 11.10 6.00"},
                         det.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray)))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SinIGVElImpuestoSeSumaAlPrecio()
        Dim frm = Cotizar(ClienteA, False)
        Try
            ' Without IGV the sale price is the base and the tax is added on top. For the first
            ' line, 3 x 10.00 = 30.00 plus 5.40 gives 35.40. For the second, 2 x 5.55 = 11.10 plus
            ' 1.998, rounded to 2.00, gives 13.10. The totals are 41.10, 7.40 and 48.50.
            Assert.Equal({"35.40 10.00 30.00 5.40", "13.10 5.55 11.10 2.00"}, Lineas(frm))
            Assert.Equal({41.1D, 7.4D, 48.5D}, {CDec(frm.TxtSubtotal.Text), CDec(frm.TxtIgv.Text), CDec(frm.TxtTotal.Text)})
            ' Once the quotation is saved, the IGV choice can no longer be changed on the screen.
            Assert.False(frm.chkIncluyeIGV.Enabled)
            Dim cab = Tabla("Select ven_incigv,Ven_monto From Cotizacion Where ven_id=" & frm.CotiId).Rows(0)
            Assert.Equal("False 48.50", String.Join(" ", cab.ItemArray))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ClienteBuscadoLlenaSusDatosYSedes()
        Dim frm = Abrir()
        Try
            ' The count is read before Aceptar closes the dialog. One remaining row shows that the
            ' typed text kept ClienteA alone.
            Assert.Equal(1, ElegirCliente(frm, "PRUEBA COT COMERCIAL"))
            Assert.Equal({"9301", ClienteA, "20609300001", "014930001", "Ana Torres"},
                         {frm.TxtcliID.Text, frm.txtCliente.Text, frm.txtRUC.Text, frm.txtTelefono.Text, frm.txtContacto.Text})
            ' Only the client's two active branches are offered; its Inactivo branch is left out.
            Assert.Equal({"Sede Ate", "Sede Callao"}, frm.CboSucursal.Items.Cast(Of Object)().Select(Function(x) frm.CboSucursal.GetItemText(x)))
            ' The address shown is the client's, which is the same as that of its first branch.
            Assert.Equal("Av. Central 101, Ate", frm.txtDireccion.Text)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CondicionesMarcadasVuelvenYEscNoCambiaNada()
        Dim frm = Abrir()
        Try
            ' Ticks the "Id" check cell of each row whose "Condiciones" text is among the names;
            ' rows not named keep their value.
            Dim marcar = Sub(dlg As PrineRa.FrmCondionespago, nombres As String())
                             For Each fila As DataGridViewRow In dlg.DgvCondiciones.Rows
                                 If nombres.Contains(CStr(fila.Cells("Condiciones").Value)) Then fila.Cells("Id").Value = True
                             Next
                         End Sub
            ' BtnEditar opens the conditions dialog, and Aceptar writes the ticked names back
            ' joined by CRLF.
            Dialogo(Of PrineRa.FrmCondionespago)(Sub(dlg)
                                                     marcar(dlg, {Entrega, Garantia})
                                                     dlg.btnAceptar.PerformClick()
                                                 End Sub, Sub() frm.BtnEditar.PerformClick())
            Assert.Equal(Entrega & vbCrLf & Garantia, frm.txtCondiciones.Text)
            ' The second dialog ticks only Entrega and leaves through its CancelButton, so the
            ' text must still hold both conditions from the first dialog.
            Dialogo(Of PrineRa.FrmCondionespago)(Sub(dlg)
                                                     marcar(dlg, {Entrega})
                                                     dlg.CancelButton.PerformClick()
                                                 End Sub, Sub() frm.BtnEditar.PerformClick())
            Assert.Equal(Entrega & vbCrLf & Garantia, frm.txtCondiciones.Text)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub BuscarRecuperaOtraCotizacion()
        ' This quotation, for ClienteB with the same lines, is saved and its screen disposed. Only
        ' its id and number are kept for comparison.
        Dim otra = Cotizar(ClienteB, True)
        Dim otraId = otra.CotiId, otroNumero = otra.txtNumero.Text
        otra.Dispose()
        Dim frm = Cotizar(ClienteA, True)
        Try
            ' Buscar is enabled only in Consulta, which a second Guardar (the update) leads to.
            Assert.False(frm.btnbuscar.Enabled)
            ' A second Guardar on the same screen updates the saved quotation instead of
            ' registering a new one, so its message differs.
            Assert.Equal({"La cotización fue actualizada correctamente."}, Mensajes(Sub() frm.btnguardar.PerformClick()))
            Assert.True(frm.btnbuscar.Enabled)
            Dim filas = -1
            ' Mensajes collects the message boxes raised while the search dialog runs, and none
            ' are expected. filas stays -1 unless the dialog action ran.
            Dim textos = Mensajes(Sub() Dialogo(Of PrineRa.FrmCotizacioncorporativa)(
                Sub(dlg)
                    dlg.txtCliente.Text = "PRUEBA COT INDUSTRIAS"
                    dlg.btnBuscar.PerformClick()
                    filas = dlg.dgvCotizaciones.Rows.Count
                    dlg.btnAceptar.PerformClick()
                End Sub, Sub() frm.btnbuscar.PerformClick()))
            Assert.Empty(textos)
            Assert.Equal(1, filas)
            ' Aceptar loads the chosen quotation into frm and replaces CotiId with that
            ' quotation's id. The lines match because both quotations hold the same articles and
            ' quantities.
            Assert.Equal(CLng(otraId), frm.CotiId)
            Assert.Equal({otroNumero, ClienteB, "20609300002", "Sede Unica", "COTIZACIÓN"},
                         {frm.txtNumero.Text, frm.txtCliente.Text, frm.txtRUC.Text, frm.CboSucursal.Text, frm.LbEstado.Text})
            Assert.Equal({"30.00 8.47 25.42 4.58", "11.10 4.70 9.41 1.69"}, Lineas(frm))
            Assert.Equal(41.1D, CDec(frm.TxtTotal.Text))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ReporteRecibeLasLineasDeLaCotizacion()
        Dim frm = Cotizar(ClienteA, True)
        Dim id = frm.CotiId
        frm.Dispose()
        ' As frmCotizacion's Imprimir does: the report reads the quotation on frmCotizacion's default instance.
        Dim coti = PrineRa.My.MyProject.Forms.frmCotizacion
        coti.txtven_id.Text = id
        coti.txtusunombre.Text = "admin"
        coti.txtclidoc.Text = "20609300001"
        coti.cboclinombre.Text = ClienteA
        Dim rep = PrineRa.My.MyProject.Forms.frmRepcotizacion
        Try
            ' Val turns the id text back into a number for the report.
            rep.ven_id = Val(coti.txtven_id.Text)
            Assert.Empty(Mensajes(Sub() rep.Show()))
            ' The rendered sheet is read as the lines of the one TextBox inside ReportViewer1;
            ' Single fails if there is none or more than one.
            Dim hoja = rep.ReportViewer1.Controls.OfType(Of TextBox)().Single().Lines
            Assert.Contains("parCliente: " & ClienteA, hoja)
            Assert.Contains("parContacto: Ana Torres", hoja)
            Assert.Equal({Lapiz & " | 3.000 | 10.0000 | 30.00", Borrador & " | 2.000 | 5.5500 | 11.10"},
                         hoja.Where(Function(l) l.StartsWith("PRUEBA COT")).Select(Function(l) String.Join(" | ", l.Split({" | "}, StringSplitOptions.None).Take(4))))
        Finally
            rep.Dispose()
            coti.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub NuevacotizacionAbreConSusCombos()
        Dim frm As New PrineRa.FrmNuevacotizacion
        Try
            ' Show runs the form's Load, which fills the combos; no message box may appear.
            Assert.Empty(Mensajes(Sub() frm.Show()))
            Assert.Equal({"Contado", "Credito 15 dias", "Credito 30 dias"}, frm.CboFormaPago.Items.Cast(Of Object)().Take(3).Select(Function(x) frm.CboFormaPago.GetItemText(x)))
            Assert.Equal(1, CInt(frm.CboFormaPago.SelectedValue))
            ' The state items are sorted before comparing so their load order does not matter,
            ' while Pendiente must be the one selected.
            Assert.Equal({"Cancelado Parcial", "Cancelado Total", "Pendiente"}, frm.cboepagnombre.Items.Cast(Of Object)().Select(Function(x) CStr(x)).OrderBy(Function(x) x))
            Assert.Equal("Pendiente", frm.cboepagnombre.Text)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FaltanDatos()
        Dim frm = Abrir()
        Try
            ' The checks run in this order: an article before adding, a client before saving, at
            ' least one line before saving, and a quantity above zero. Each check raises its own
            ' single message.
            Assert.Equal({"Seleccione un artículo."}, Mensajes(Sub() frm.btnagregar.PerformClick()))
            Assert.Equal({"Seleccione un cliente."}, Mensajes(Sub() frm.btnguardar.PerformClick()))
            ElegirCliente(frm, ClienteA)
            Assert.Equal({"Debe agregar al menos un artículo."}, Mensajes(Sub() frm.btnguardar.PerformClick()))
            Assert.Equal({"Ingrese una cantidad válida."}, Agregar(frm, Lapiz, "0"))
            ' The rejected quantity adds no row.
            Assert.Equal(0, frm.dgvDetalle.Rows.Count)
        Finally
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>The quotation screen as the menu opens it, empty.</summary>
    Private Function Abrir() As PrineRa.FrmCotizacionNew
        Dim frm As New PrineRa.FrmCotizacionNew
        ' Show returns at once, unlike ShowDialog, so Load has already run when the tests act on
        ' the form.
        frm.Show()
        Return frm
    End Function

    ''' <summary>Client, the two lines (3 pencils, 2 erasers) and Guardar; the screen stays open.</summary>
    Private Function Cotizar(cliente As String, incluyeIGV As Boolean) As PrineRa.FrmCotizacionNew
        Dim frm = Abrir()
        ElegirCliente(frm, cliente)
        ' The IGV mode is set before any line is added, so both lines are priced under it.
        frm.chkIncluyeIGV.Checked = incluyeIGV
        Assert.Empty(Agregar(frm, Lapiz, "3"))
        Assert.Empty(Agregar(frm, Borrador, "2"))
        ' The first Guardar registers the quotation; the form stays open for the caller to inspect
        ' and dispose.
        Assert.Equal({"La cotización fue registrada correctamente."}, Mensajes(Sub() frm.btnguardar.PerformClick()))
        Return frm
    End Function

    ''' <summary>Enter in txtRUC, type in the search, Aceptar; returns the rows the typed text left.</summary>
    Private Function ElegirCliente(frm As PrineRa.FrmCotizacionNew, texto As String) As Integer
        ' If the dialog never showed and the action never ran, the returned value stays -1.
        Dim filas = -1
        Dialogo(Of PrineRa.FrmBucarcliente)(Sub(dlg)
                                                dlg.txtBuscar.Text = texto
                                                filas = dlg.dgvClientes.Rows.Count
                                                dlg.btnAceptar.PerformClick()
                                            End Sub, Sub() Tecla(frm.txtRUC, Keys.Enter))
        Return filas
    End Function

    ''' <summary>Enter in the empty article code, type the name in the search, Enter on the row; quantity, Agregar.</summary>
    Private Function Agregar(frm As PrineRa.FrmCotizacionNew, articulo As String, cantidad As String) As List(Of String)
        Dialogo(Of PrineRa.FrmBuscarArticuloNew)(Sub(dlg)
                                                     dlg.txtdato.Text = articulo
                                                     ' Enter on the article grid picks its current row,
                                                     ' the one the typed name has left as the match.
                                                     Tecla(dlg.DataGridView1, Keys.Enter)
                                                 End Sub, Sub() Tecla(frm.txtart_id, Keys.Enter))
        frm.txtcantidad.Text = cantidad
        Return Mensajes(Sub() frm.btnagregar.PerformClick())
    End Function

    ''' <summary>Runs abrir and, once a T shows, acts on it as the user does.</summary>
    Private Sub Dialogo(Of T As Form)(accion As Action(Of T), abrir As Action)
        ConTimer(Function()
                     ' The first visible form of type T is taken, so hidden instances are skipped.
                     ' Returning False tells ConTimer that no dialog has been found yet.
                     Dim dlg = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                     If dlg Is Nothing Then Return False
                     accion(dlg)
                     Return True
                 End Function, abrir)
    End Sub

    ''' <summary>A key pressed on a control: its KeyDown runs as from the keyboard.</summary>
    Private Sub Tecla(control As Control, tecla As Keys)
        ' OnKeyDown is protected on Control, so it is reached by reflection with NonPublic.
        ' Invoking it on the control dispatches to any override and raises KeyDown at once.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New KeyEventArgs(tecla)})
    End Sub

    ''' <summary>Each grid line as "Importe ValorUnitario SubTotal IGV".</summary>
    Private Function Lineas(frm As PrineRa.FrmCotizacionNew) As IEnumerable(Of String)
        Return frm.dgvDetalle.Rows.Cast(Of DataGridViewRow)().Select(
            Function(r) String.Join(" ", {"Importe", "ValorUnitario", "SubTotal", "IGV"}.Select(Function(c) CDec(r.Cells(c).Value).ToString("0.00", Globalization.CultureInfo.InvariantCulture))))
    End Function

    Private Function Tabla(sql As String) As DataTable
        Dim dt As New DataTable
        ' Fill opens and closes the connection itself, and the adapter is disposed once the table
        ' is filled.
        Using da As New SqlDataAdapter(sql, PrineRa.modgen.cadenasql)
            da.Fill(dt)
        End Using
        Return dt
    End Function

End Class
