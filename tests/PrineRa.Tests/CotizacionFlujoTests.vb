Imports System.Reflection

' The quotations from entry to sale and printout: frmCotizacion (save with lines, sale, print through
' frmRepcotizacion, Buscar through FRMBuscarDocumento, article search frmBuscarArticuloscoti), FrmNuevacotizacion
' (save with lines), FrmCotizacionNew (approve, disapprove, reject, annul, generate the sale, print through
' FrmRepCotizacionV2, Buscar then Guardar), frmJalarcoti and FrmCotizacionSepararcotizacion.
Public Class CotizacionFlujoTests

    ''' <summary>
    ''' The constructor deletes and re-creates every row with ids 16001 and 16002, and every test
    ''' reads or filters on those ids or on the "PRUEBA I16" prefix. Because of this, each test
    ''' starts from the same two clients, branches and articles whatever earlier runs left behind.
    ''' </summary>
    Private Const Lapiz As String = "PRUEBA I16 LAPIZ AZUL"
    Private Const Regla As String = "PRUEBA I16 REGLA 30CM"
    Private Const ClienteA As String = "PRUEBA I16 DISTRIBUIDORA ESTE SAC"
    Private Const ClienteB As String = "PRUEBA I16 LIBRERIA OESTE EIRL"

    ''' <summary>Two clients with a branch each, two articles with stock in the two stores; no quotation or sale of them.</summary>
    Public Sub New()
        ' The session user globals and the tax parameters are set before any form is created.
        ' Every test builds its screens only after this constructor has run.
        Preparar()
        PrineRa.modgen.xus_id = 1
        PrineRa.modgen.Xus = "admin"
        PrineRa.ClsParametrosTrib.Cargar()
        ' The deletes go from the rows that carry another row's id up to the rows they point at:
        ' inventory movements and sale lines, then sales, then quotation lines, then quotations,
        ' then clients, branches, balances and articles. That way nothing is left pointing at a
        ' removed id before the inserts run.
        For Each orden In {
            "Delete From Inventario Where inv_tipoInv_id=2 And inv_Doc_id In (Select ven_id From Ventas Where ven_cli_id In (16001,16002))",
            "Delete From DTVentas Where dtven_ven_id In (Select ven_id From Ventas Where ven_cli_id In (16001,16002))",
            "Delete From Ventas Where ven_cli_id In (16001,16002)",
            "Delete From DTCotizacion Where dtcoti_coti_id In (Select ven_id From Cotizacion Where ven_cli_id In (16001,16002))",
            "Delete From Cotizacion Where ven_cli_id In (16001,16002)",
            "Delete From Clientes Where cli_id In (16001,16002)",
            "Delete From ClienteSede Where clised_id In (16001,16002)",
            "Delete From SaldoArticulo Where sald_art_id In (16001,16002)",
            "Delete From Articulos Where art_id In (16001,16002)",
            "Insert Into Clientes (cli_id,cli_nombre,cli_doc,cli_direccion,Cli_contacto,cli_telefono,cli_estado) Values (16001,'" & ClienteA & "','20616000001','Av. Este 160, Ate','Rosa Quispe','016000001','Activo'),(16002,'" & ClienteB & "','20616000002','Jr. Oeste 16, Lima','Juan Paz','016000002','Activo')",
            "Insert Into ClienteSede (clised_id,clised_cli_id,clised_nombre,Clised_direccion,clised_estado) Values (16001,16001,'PRUEBA I16 Sede Ate','Av. Este 160, Ate','Activo'),(16002,16002,'PRUEBA I16 Sede Lima','Jr. Oeste 16, Lima','Activo')",
            "Insert Into Articulos (art_id,art_codigo,art_nombre,art_est_id,art_precioCompra,art_precioventa,art_precioventamayor,art_precioDistribuidor,art_stock) Values (16001,'PR000016001','" & Lapiz & "',1,1,2.50,2,1.8,70),(16002,'PR000016002','" & Regla & "',1,2,4,3.5,3,30)",
            "Insert Into SaldoArticulo (sald_art_id,sald_alm_id,sald_cantidad,sald_costo) Values (16001,1,20,1),(16001,2,50,1),(16002,2,30,2)"}
            ' The pencil has 20 units in store 1 and 50 in store 2, and the ruler has 30 in store
            ' 2. Its art_stock of 70 equals the pencil's 20 + 50; the search test reads these
            ' per-store and total figures back.
            Ejecutar(orden)
        Next
    End Sub

    '---------------------------------------------------------------- frmCotizacion

    <Fact>
    Public Sub CotizacionDeProductosSeGuardaConSusLineas()
        ' The quotation is built by Legado and left open: 3 pencils at 2.50 plus 2 rulers at 4.00
        ' give 7.50 + 8.00 = 15.50.
        Dim coti = Legado(ClienteA)
        Try
            Dim id = CInt(coti.txtven_id.Text)
            ' Quantities are read back with three decimals and prices with four, in the order the
            ' lines were added.
            Assert.Equal({"3.000 2.5000", "2.000 4.0000"}, Filas("Select dtcoti_cantidad,dtcoti_precio From DTCotizacion Where dtcoti_coti_id=@p0 Order By dtcoti_id", id))
            ' The view joins the header, so this one string checks the total, the PROF series, the
            ' state name and store 2, the AlmacenCentral store Legado picked.
            Assert.Equal("15.50 PROF Cotizacion 2", String.Join(" ", Filas("Select Monto,Serie,Estado,ven_loc_id From V_Cotizacion v Join Cotizacion q On q.ven_id=v.id Where id=@p0", id)))
            Assert.Equal({Lapiz, Regla}, coti.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Art_nombre").Value)))
            Assert.Equal("15.50", coti.txtvenmonto.Text)
            ' A quantity edited in the grid, then a line deleted from it, carry the stored total.
            coti.DataGridView1.CurrentCell = coti.DataGridView1("cantidad", 0)
            ' Setting the first row's quantity to 4 makes the stored total 4 × 2.50 + 2 × 4.00 =
            ' 18.
            coti.DataGridView1.CurrentCell.Value = 4
            Assert.Equal(18D, CDec(Leer("Select Monto From V_Cotizacion Where id=@p0", id)))
            ' Answering Yes to the double-click removes the current row, which is the pencil line.
            ' That leaves only 2 × 4.00 = 8.
            Contestando(DialogResult.Yes, Sub() Evento(coti.DataGridView1, "OnDoubleClick"))
            Assert.Equal(8D, CDec(Leer("Select Monto From V_Cotizacion Where id=@p0", id)))
        Finally
            coti.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CotizacionDeProductosPasaAVenta()
        ' The sale is generated from a quotation that is still open on screen, and the second
        ' click below reuses the same form.
        Dim coti = Legado(ClienteA)
        Try
            Dim id = CInt(coti.txtven_id.Text)
            ' Contestando answers Yes and returns the texts shown. The first is the confirmation
            ' and the last carries the new sale's id, which is then found through ven_coti_id.
            Dim textos = Contestando(DialogResult.Yes, Sub() coti.btngeneraventa.PerformClick())
            Dim venta = CInt(Leer("Select ven_id From Ventas Where ven_coti_id=@p0", id))
            Assert.Equal({"Esta seguro de generar el registro de ventas para esta Cotización?", "La cotizacion generó el Nº de Venta: " & venta}, textos)
            Assert.Equal("PRUEBA I16 DISTRIBUIDORA ESTE SAC 15.50 Registrado", String.Join(" ", Filas("Select Cliente,Monto,Estado From V_VentasNew Where id=@p0", venta)))
            ' The sale's type 2 inventory movements mirror the quotation lines one per article,
            ' with the same quantities and unit prices.
            Assert.Equal({"16001 3.00 2.5000", "16002 2.00 4.0000"}, Filas("Select inv_art_id,inv_cantidad,inv_precio From Inventario Where inv_tipoInv_id=2 And inv_Doc_id=@p0 Order By inv_art_id", venta))
            ' After the sale, the quotation's state name in the view changes to "Venta
            ' Registrada".
            Assert.Equal("Venta Registrada", Leer("Select Estado From V_Cotizacion Where id=@p0", id))
            ' The same quotation a second time is refused by the screen.
            Assert.Equal("La Cotizacion Nº :" & id & " Ya se encuentra registrado en el módulo de Ventas o Esta Anulada", Contestando(DialogResult.Yes, Sub() coti.btngeneraventa.PerformClick()).Last())
        Finally
            coti.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CotizacionDeProductosSeImprime()
        ' ClienteB is used so the report's client parameter can be told apart from the default
        ' ClienteA of other tests.
        Dim coti = Legado(ClienteB)
        ' This is the default instance the print button is expected to fill. It is disposed
        ' separately in Finally because the quotation form's Dispose does not cover it.
        Dim rep = PrineRa.My.MyProject.Forms.frmRepcotizacion
        Try
            Assert.Empty(Mensajes(Sub() coti.btnimprimir.PerformClick()))
            ' The report viewer here holds a single TextBox whose lines are the report parameters
            ' as "name: value", followed by the data rows.
            Dim hoja = rep.ReportViewer1.Controls.OfType(Of TextBox)().Single().Lines
            Assert.Contains("parCliente: " & ClienteB, hoja)
            Assert.Contains("parTotal: 15.50", hoja)
            ' Each data row is cut to article, quantity, price and amount: 3 × 2.50 = 7.50 and 2 ×
            ' 4.00 = 8.00.
            Assert.Equal({Lapiz & " | 3.000 | 2.5000 | 7.50", Regla & " | 2.000 | 4.0000 | 8.00"}, Lineas(hoja))
        Finally
            rep.Dispose()
            coti.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CotizacionDeProductosRevisaAlmacenYCotizacion()
        ' No store is chosen, so this test exercises the refusal paths rather than Legado.
        Dim coti = PrineRa.My.MyProject.Forms.frmCotizacion
        Try
            coti.Show()
            coti.btnnuevo.PerformClick()
            coti.cboclinombre.SelectedIndex = coti.cboclinombre.Items.IndexOf(ClienteA)
            ' The missing store is reported before anything is written, which the zero count next
            ' confirms.
            Assert.Equal({"El Almacen no fue seleccionado"}, Mensajes(Sub() coti.btnguardar.PerformClick()))
            Assert.Equal(0, CInt(Leer("Select Count(*) From Cotizacion Where ven_cli_id=16001")))
            ' With no quotation saved, generating a sale only reports that no valid quotation
            ' exists.
            Assert.Equal("No existe una cotización válida para su Registro en Venta ", Contestando(DialogResult.Yes, Sub() coti.btngeneraventa.PerformClick()).Last())
        Finally
            coti.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub BuscarDocumentoTraeLaCotizacion()
        ' Legado with cerrar disposes its form. The next access to the default instance therefore
        ' gets a fresh frmCotizacion with nothing loaded, so the fields checked below can only
        ' come from the search.
        Dim id = CInt(Legado(ClienteB, True).txtven_id.Text)
        Dim coti = PrineRa.My.MyProject.Forms.frmCotizacion
        Dim buscar = PrineRa.My.MyProject.Forms.FRMBuscarDocumento
        Try
            coti.Show()
            coti.btnbuscar.PerformClick()
            buscar.optRazon.Checked = True
            ' The partial name matches only ClienteB, so the search must return exactly one
            ' document.
            buscar.txtclinombre.Text = "PRUEBA I16 LIBRERIA"
            buscar.btnbuscar.PerformClick()
            Assert.Equal(1, buscar.DataGridView1.Rows.Count)
            ' The pick as its DoubleClick handler runs it: under Mono, DataGridView.OnDoubleClick reads the mouse
            ' position after the handler has closed (and disposed) the search window.
            GetType(PrineRa.FRMBuscarDocumento).GetMethod("DataGridView1_DoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(buscar, {buscar.DataGridView1, EventArgs.Empty})
            ' The header fields and both lines must be reloaded from the database by the pick: id,
            ' client, document number, state name and total 15.50.
            Assert.Equal({CStr(id), ClienteB, "20616000002", "Cotizacion", "15.50"},
                         {coti.txtven_id.Text, coti.cboclinombre.Text, coti.txtclidoc.Text, coti.cboestnombre.Text, coti.txtvenmonto.Text})
            Assert.Equal({Lapiz, Regla}, coti.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Art_nombre").Value)))
        Finally
            buscar.Dispose()
            coti.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub BuscarArticulosMuestraStockPorAlmacenYLoPasa()
        Dim coti = PrineRa.My.MyProject.Forms.frmCotizacion
        Dim art = PrineRa.My.MyProject.Forms.frmBuscarArticuloscoti
        Try
            coti.Show()
            ' An Enter key press on the empty article code opens the article search instead of
            ' looking up an article.
            Tecla(coti.txtart_id, Chr(13))
            Assert.True(art.Visible)
            ' "PRUEBA I16 LA" is a substring of the pencil's name but not of the ruler's ("PRUEBA
            ' I16 REGLA…"), so one row remains.
            art.txtdato.Text = "PRUEBA I16 LA"
            Assert.Equal(1, art.DataGridView1.Rows.Count)
            art.txtCodigo.Text = "16001"
            Tecla(art.txtCodigo, Keys.Enter)
            ' The per-store grid shows the pencil's balances from the constructor, 50 in the
            ' central store and 20 in the other. They are formatted with the invariant culture so
            ' the comparison does not depend on the machine's decimal separator.
            Assert.Equal({"AlmacenCentral 50.00", "Tienda Principal 20.00"},
                         art.DgvResultados.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("Almacen").Value & " " & CDec(r.Cells("Disponible").Value).ToString("0.00", Globalization.CultureInfo.InvariantCulture)))
            ' The double-click hands the row back to the quotation. DoEvents lets the close
            ' finish, and the assertion accepts either a hidden or a disposed search window.
            Evento(art.DataGridView1, "OnDoubleClick")
            Application.DoEvents()
            Assert.True(art.IsDisposed OrElse Not art.Visible)
            ' The pick fills the retail price 2.50, the wholesale price 2.00 and the stock 70.00
            ' from the article row.
            Assert.Equal({"16001", Lapiz, "2.50", "2.00", "70.00"}, {coti.txtart_id.Text, coti.txtartnombre.Text, coti.txtartprecioventa.Text, coti.txtartprecioventamayor.Text, coti.txtartstock.Text})
        Finally
            art.Dispose()
            coti.Dispose()
        End Try
    End Sub

    '---------------------------------------------------------------- FrmNuevacotizacion

    <Fact>
    Public Sub NuevaCotizacionSeGuardaConSusLineas()
        Dim frm = PrineRa.My.MyProject.Forms.FrmNuevacotizacion
        Try
            frm.Show()
            frm.btnnuevo.PerformClick()
            frm.CboCliente.SelectedIndex = frm.CboCliente.FindStringExact(ClienteA)
            ' The payment term chosen here is the one later stored as ven_cpago_id 3.
            frm.CboFormaPago.SelectedIndex = frm.CboFormaPago.FindStringExact("Credito 30 dias")
            ' The header save needs a store; the first attempt without one shows only this
            ' message.
            Assert.Equal({"El Almacen no fue seleccionado"}, Mensajes(Sub() frm.btnguardar.PerformClick()))
            frm.CboAlmacen.Text = "AlmacenCentral"
            ' The header is saved before any line is added, and txtven_id then holds the new
            ' quotation's id.
            Assert.Empty(Mensajes(Sub() frm.btnguardar.PerformClick()))
            Dim id = CInt(frm.txtven_id.Text)
            ' Both lines picked through the article search, which the screen opens on an empty code.
            For Each linea In {New String() {Lapiz, "3"}, New String() {Regla, "2"}}
                Tecla(frm.txtart_id, Chr(13))
                ' Single fails the test if the Enter key press opened no search window or more
                ' than one.
                Dim art = Application.OpenForms.OfType(Of PrineRa.frmBuscarArticuloscoti)().Single()
                art.txtdato.Text = linea(0)
                ' Making the first cell current means the double-click picks the first, and only
                ' matching, row.
                art.DataGridView1.CurrentCell = art.DataGridView1(0, 0)
                Evento(art.DataGridView1, "OnDoubleClick")
                Application.DoEvents()
                Assert.Equal(linea(0), frm.txtartnombre.Text)
                frm.txtvencant.Text = linea(1)
                Assert.Empty(Mensajes(Sub() frm.btnagregar.PerformClick()))
            Next
            ' The saved header has client 16001, series PROF, total 15.50, state "Cotizacion" and
            ' payment term 3.
            Assert.Equal("16001 PROF 15.50 Cotizacion 3", String.Join(" ", Filas("Select q.ven_cli_id,Serie,Monto,Estado,ven_cpago_id From V_Cotizacion v Join Cotizacion q On q.ven_id=v.id Where id=@p0", id)))
            Assert.Equal({"16001 3.000 2.5000", "16002 2.000 4.0000"}, Filas("Select dtcoti_art_id,dtcoti_cantidad,dtcoti_precio From DTCotizacion Where dtcoti_coti_id=@p0 Order By dtcoti_id", id))
            Assert.True(frm.DgvDetalle.Visible)
            Assert.Equal(2, frm.DgvDetalle.Rows.Count)
            ' A quantity edited in the grid carries the stored total.
            frm.DgvDetalle.CurrentCell = frm.DgvDetalle("cantidad", 0)
            ' A quantity of 4.5 pencils gives 4.5 × 2.50 + 2 × 4.00 = 11.25 + 8.00 = 19.25,
            ' checked both in the view and on screen.
            frm.DgvDetalle.CurrentCell.Value = 4.5
            Assert.Equal(19.25D, CDec(Leer("Select Monto From V_Cotizacion Where id=@p0", id)))
            Assert.Equal("19.25", frm.txtvenmonto.Text)
        Finally
            frm.Dispose()
        End Try
    End Sub

    '---------------------------------------------------------------- FrmCotizacionNew

    <Fact>
    Public Sub CotizacionV2SeApruebaDesapruebaYVuelveAAprobar()
        ' CotizarV2 returns a saved quotation in state 3 ("COTIZACIÓN"), with a 41.50 total.
        Dim frm = CotizarV2(ClienteA)
        Try
            Assert.Equal({"¿Desea aprobar esta cotización?", "La cotización fue aprobada correctamente."}, Contestando(DialogResult.Yes, Sub() frm.btnAprobar.PerformClick()))
            ' Approval sets state 4, the label APROBADA, and turns the same button into
            ' "Desaprobar".
            Assert.Equal({"4", "APROBADA", "Desaprobar"}, {CStr(Leer("Select ven_estcoti_id From Cotizacion Where ven_id=@p0", frm.CotiId)), frm.LbEstado.Text, frm.btnAprobar.Text})
            Assert.True(frm.btnGenerarVenta.Enabled)
            ' Clicking the toggled button again with Yes returns the quotation to state 3 and
            ' disables sale generation.
            Contestando(DialogResult.Yes, Sub() frm.btnAprobar.PerformClick())
            Assert.Equal({"3", "COTIZACIÓN", "Aprobar"}, {CStr(Leer("Select ven_estcoti_id From Cotizacion Where ven_id=@p0", frm.CotiId)), frm.LbEstado.Text, frm.btnAprobar.Text})
            Assert.False(frm.btnGenerarVenta.Enabled)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CotizacionV2SeRechaza()
        Dim frm = CotizarV2(ClienteB)
        Try
            Assert.Equal({"¿Desea rechazar esta cotización?", "La cotización fue rechazada correctamente."}, Contestando(DialogResult.Yes, Sub() frm.btnRechazar.PerformClick()))
            ' Rejection sets state 7 and disables approval.
            Assert.Equal({"7", "RECHAZADA"}, {CStr(Leer("Select ven_estcoti_id From Cotizacion Where ven_id=@p0", frm.CotiId)), frm.LbEstado.Text})
            Assert.False(frm.btnAprobar.Enabled)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CotizacionV2AnuladaNoSeAprueba()
        Dim frm = CotizarV2(ClienteA)
        Try
            Assert.Equal({"¿Desea anular esta cotización?", "La cotización fue anulada correctamente."}, Contestando(DialogResult.Yes, Sub() frm.btnAnular.PerformClick()))
            Assert.Equal({"6", "ANULADA"}, {CStr(Leer("Select ven_estcoti_id From Cotizacion Where ven_id=@p0", frm.CotiId)), frm.LbEstado.Text})
            Assert.False(frm.btnAprobar.Enabled)
            ' PerformClick on a disabled button raises no Click, so no question is shown and the
            ' state stays 6.
            Assert.Empty(Contestando(DialogResult.Yes, Sub() frm.btnAprobar.PerformClick()))
            Assert.Equal(6, CInt(Leer("Select ven_estcoti_id From Cotizacion Where ven_id=@p0", frm.CotiId)))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CotizacionV2GeneraSuVentaQueSeAbreEnVentas()
        Dim frm = CotizarV2(ClienteA)
        Try
            ' A sale is generated only from an approved quotation, so approval comes first.
            Contestando(DialogResult.Yes, Sub() frm.btnAprobar.PerformClick())
            Dim textos = Contestando(DialogResult.Yes, Sub() frm.btnGenerarVenta.PerformClick())
            Dim venta = CInt(Leer("Select ven_id From Ventas Where ven_coti_id=@p0", frm.CotiId))
            Assert.Equal("La Cotización fue convertida correctamente." & vbCrLf & vbCrLf & "Venta Generada Nº : " & venta, textos.Last())
            ' The quotation ends in state 2, "VENTA REGISTRADA", and both generating and annulling
            ' are then disabled.
            Assert.Equal({"2", "VENTA REGISTRADA"}, {CStr(Leer("Select ven_estcoti_id From Cotizacion Where ven_id=@p0", frm.CotiId)), frm.LbEstado.Text})
            Assert.False(frm.btnGenerarVenta.Enabled OrElse frm.btnAnular.Enabled)
            ' The sale is listed among the corporate sales and opens in FrmRegistroVentaNew.
            Dim lista As New PrineRa.FrmVentaCorporativa
            Try
                lista.Show()
                ' Single fails the test unless the corporate list shows exactly one row for the
                ' new sale's id.
                Dim fila = lista.dgvVentas.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("VentaID").Value) = venta)
                ' The sale is listed as a Proforma document for the quotation's 41.50 total.
                Assert.Equal("Proforma 41.50 Registrado", fila.Cells("Documento").Value & " " & CDec(fila.Cells("Monto").Value).ToString("0.00", Globalization.CultureInfo.InvariantCulture) & " " & fila.Cells("Estado").Value)
                ' OnCellDoubleClick is protected, so it is invoked through reflection on the grid
                ' with the sale's row index. That raises CellDoubleClick as a user double-click
                ' would.
                GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lista.dgvVentas, {New DataGridViewCellEventArgs(0, fila.Index)})
                Dim ventaNew = Application.OpenForms.OfType(Of PrineRa.FrmRegistroVentaNew)().Single()
                Try
                    Assert.Equal({CStr(venta), ClienteA}, {ventaNew.txtVentaID.Text, ventaNew.TxtCliente.Text})
                    ' The grid's new-row placeholder is skipped so that only the two sold articles
                    ' are compared.
                    Assert.Equal({Lapiz, Regla}, ventaNew.dgvDetalle.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("Articulo").Value)))
                Finally
                    ventaNew.Dispose()
                End Try
            Finally
                lista.Dispose()
            End Try
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CotizacionV2SeImprime()
        Dim frm = CotizarV2(ClienteB)
        Try
            Dim hoja As String() = Nothing
            ' The print button shows the report as a dialog, so its lines are captured in the
            ' callback while it is open.
            EnDialogo(Of PrineRa.FrmRepCotizacionV2)(Sub() frm.btnImprimir.PerformClick(),
                                                     Sub(rep) hoja = rep.ReportViewer1.Controls.OfType(Of TextBox)().Single().Lines)
            Assert.Contains("parCliente: " & ClienteB, hoja)
            Assert.Contains("parSede: PRUEBA I16 Sede Lima", hoja)
            Assert.Contains("parNrocoti: " & frm.txtNumero.Text, hoja)
            Assert.Contains("parTotal: 41.50", hoja)
            ' The ruler prints at the 17.00 price typed in CotizarV2: 2 × 17 = 34.00, and 7.50 +
            ' 34.00 = 41.50.
            Assert.Equal({Lapiz & " | 3.000 | 2.5000 | 7.50", Regla & " | 2.000 | 17.0000 | 34.00"}, Lineas(hoja))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CotizacionV2BuscadaSeActualizaYSeAnula()
        ' A ClienteB quotation is saved and its form closed; only its id is kept for the search.
        Dim id = CotizarV2(ClienteB, True).CotiId
        ' Buscar is enabled in Consulta, where an approval leaves the screen.
        Dim frm = CotizarV2(ClienteA)
        Try
            Contestando(DialogResult.Yes, Sub() frm.btnAprobar.PerformClick())
            ' The search loads the ClienteB quotation into the form that held the approved
            ' ClienteA one, and its id replaces CotiId.
            BuscarLibreria(frm)
            Assert.Equal(id, frm.CotiId)
            ' The loaded quotation is in state 3, so approve, reject and annul are all enabled
            ' again.
            Assert.Equal({True, True, True}, {frm.btnAprobar.Enabled, frm.btnRechazar.Enabled, frm.btnAnular.Enabled})
            frm.TxtObservaciones.Text = "PRUEBA I16 entrega en sede"
            Assert.Equal({"La cotización fue actualizada correctamente."}, Mensajes(Sub() frm.btnguardar.PerformClick()))
            ' A count of one for the client shows that Guardar updated the loaded quotation rather
            ' than inserting another with the new observation.
            Assert.Equal("1 PRUEBA I16 entrega en sede", String.Join(" ", Filas("Select Count(*),Max(Ven_Observa) From Cotizacion Where ven_cli_id=16002")))
            ' The quotation is searched again before annulling, so the annulment acts on the
            ' freshly loaded ClienteB quotation, state 6.
            BuscarLibreria(frm)
            Contestando(DialogResult.Yes, Sub() frm.btnAnular.PerformClick())
            Assert.Equal(6, CInt(Leer("Select ven_estcoti_id From Cotizacion Where ven_id=@p0", id)))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CotizacionV2LineaEditadaGuardaSuCosto()
        Dim frm = CotizarV2(ClienteA)
        Try
            ' Double-clicking the first detail row loads the pencil line back into the entry
            ' fields for editing.
            GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.dgvDetalle, {New DataGridViewCellEventArgs(0, 0)})
            frm.txtcantidad.Text = "4"
            Assert.Empty(Mensajes(Sub() frm.btnagregar.PerformClick()))
            Assert.Equal({"La cotización fue actualizada correctamente."}, Mensajes(Sub() frm.btnguardar.PerformClick()))
            ' The edited quantity 4 is stored together with costs 1.0000 and 2.0000. These are the
            ' purchase figures the constructor gave the articles, not the sale prices 2.50 and 17.
            Assert.Equal({"16001 4.000 1.0000", "16002 2.000 2.0000"}, Filas("Select dtcoti_art_id,dtcoti_cantidad,dtcoti_costounitario From DTCotizacion Where dtcoti_coti_id=@p0 Order By dtcoti_art_id", frm.CotiId))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CotizacionV2GuardadaAntesSeBuscaApruebaYVende()
        Dim id = CotizarV2(ClienteB, True).CotiId
        ' The quotation screen is reached from the main form as a user would. Single requires that
        ' exactly one FrmCotizacionNew is open.
        Dim principal = Entrar()
        Try
            principal.BtnCotizacion.PerformClick()
            Dim frm = Application.OpenForms.OfType(Of PrineRa.FrmCotizacionNew)().Single()
            BuscarLibreria(frm)
            Assert.Equal(id, frm.CotiId)
            Contestando(DialogResult.Yes, Sub() frm.btnAprobar.PerformClick())
            Contestando(DialogResult.Yes, Sub() frm.btnGenerarVenta.PerformClick())
            Assert.Equal(2, CInt(Leer("Select ven_estcoti_id From Cotizacion Where ven_id=@p0", id)))
            ' The generated sale carries the quotation's 41.50 total.
            Assert.Equal(41.5D, CDec(Leer("Select Ven_monto From Ventas Where ven_coti_id=@p0", id)))
        Finally
            principal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CotizacionV2SinClienteNiLineasNoSeGuarda()
        Dim frm As New PrineRa.FrmCotizacionNew
        Try
            frm.Show()
            ' The client check comes before the line check; each failed save shows one message and
            ' writes nothing.
            Assert.Equal({"Seleccione un cliente."}, Mensajes(Sub() frm.btnguardar.PerformClick()))
            ElegirCliente(frm, ClienteA)
            Assert.Equal({"Debe agregar al menos un artículo."}, Mensajes(Sub() frm.btnguardar.PerformClick()))
            Assert.Equal(0, CInt(Leer("Select Count(*) From Cotizacion Where ven_cli_id=16001")))
        Finally
            frm.Dispose()
        End Try
    End Sub

    '---------------------------------------------------------------- frmJalarcoti, FrmCotizacionSepararcotizacion

    <Fact>
    Public Sub JalarCotizacionListaLasPendientesDelCliente()
        ' Client A ends up with three quotations: Legado's 15.50 and two V2 ones of 41.50, one of
        ' which is moved to state 4 directly in the table.
        Legado(ClienteA, True)
        Dim aprobada = CotizarV2(ClienteA, True).CotiId
        CotizarV2(ClienteA, True)
        Ejecutar("Update Cotizacion Set ven_estcoti_id=4 Where ven_id=@p0", aprobada)
        Dim jalar = PrineRa.My.MyProject.Forms.frmJalarcoti
        Try
            jalar.Show()
            jalar.txtdato.Text = "I16 DISTRIBUIDORA"
            ' The amount column is located by its bound property, so the test does not depend on
            ' the column's name or position.
            Dim monto = jalar.dgvpedidos.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.DataPropertyName = "Monto").Index
            ' Only one of the two 41.50 quotations is listed, so the list filters by state.
            ' Sorting makes the comparison independent of row order.
            Assert.Equal({"15.50", "41.50"}, jalar.dgvpedidos.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDec(r.Cells(monto).Value).ToString("0.00", Globalization.CultureInfo.InvariantCulture)).OrderBy(Function(x) x))
        Finally
            jalar.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SepararCotizacionEligeAlmacen()
        Dim dlg As New PrineRa.FrmCotizacionSepararcotizacion
        Dim resultado = DialogResult.None
        ' ShowDialog blocks until the dialog closes, so the choice is made from the timer
        ' callback. It returns False until the dialog is visible.
        ConTimer(Function()
                     If Not dlg.Visible Then Return False
                     Assert.Contains("AlmacenCentral", dlg.CboAlmacen.Items.Cast(Of Object)().Select(Function(x) CStr(x)))
                     dlg.CboAlmacen.Text = "AlmacenCentral"
                     dlg.BtnAceptar.PerformClick()
                     Return True
                 End Function, Sub() resultado = dlg.ShowDialog())
        Assert.Equal(DialogResult.OK, resultado)
        ' The chosen store is still readable after the dialog closes, since the form is disposed
        ' only afterwards.
        Assert.Equal("AlmacenCentral", dlg.CboAlmacen.Text)
        dlg.Dispose()
    End Sub

    '---------------------------------------------------------------- helpers

    ''' <summary>frmCotizacion as the menu opens it: Nuevo, client, its branch, the central store, Guardar, then 3 pencils and 2 rulers by code.</summary>
    Private Function Legado(cliente As String, Optional cerrar As Boolean = False) As PrineRa.frmCotizacion
        ' This is the default instance, so a form disposed by an earlier call is replaced by a new
        ' one here.
        Dim coti = PrineRa.My.MyProject.Forms.frmCotizacion
        coti.Show()
        coti.btnnuevo.PerformClick()
        coti.cboclinombre.SelectedIndex = coti.cboclinombre.Items.IndexOf(cliente)
        ' Each test client has exactly one branch, so index 0 is its branch.
        coti.cbosucursal.SelectedIndex = 0
        coti.CboAlmacen.Text = "AlmacenCentral"
        ' The header is saved before the lines, and the lines are then added to that saved
        ' quotation.
        Assert.Empty(Mensajes(Sub() coti.btnguardar.PerformClick()))
        For Each linea In {New String() {"16001", "3"}, New String() {"16002", "2"}}
            coti.txtart_id.Text = linea(0)
            ' Typing the code and pressing Enter fills the article fields that btnagregar then
            ' adds with the quantity.
            Tecla(coti.txtart_id, Chr(13))
            coti.txtvencant.Text = linea(1)
            Assert.Empty(Mensajes(Sub() coti.btnagregar.PerformClick()))
        Next
        ' With cerrar the form is disposed but still returned, so callers can read the id it
        ' showed.
        If cerrar Then coti.Dispose()
        Return coti
    End Function

    ''' <summary>FrmCotizacionNew: client, 3 pencils and 2 rulers (the rulers at 17.00 with IGV), Guardar.</summary>
    Private Function CotizarV2(cliente As String, Optional cerrar As Boolean = False) As PrineRa.FrmCotizacionNew
        ' A new instance each time keeps every V2 quotation separate from the others.
        Dim frm As New PrineRa.FrmCotizacionNew
        frm.Show()
        ElegirCliente(frm, cliente)
        AgregarV2(frm, Lapiz, "3", Nothing)
        ' Nothing keeps the pencil's picked price of 2.50, while 17 replaces the ruler's.
        AgregarV2(frm, Regla, "2", "17")
        Assert.Equal({"La cotización fue registrada correctamente."}, Mensajes(Sub() frm.btnguardar.PerformClick()))
        If cerrar Then frm.Dispose()
        Return frm
    End Function

    ''' <summary>FrmCotizacionNew's Buscar: the LIBRERIA client's quotation picked in FrmCotizacioncorporativa.</summary>
    Private Sub BuscarLibreria(frm As PrineRa.FrmCotizacionNew)
        ' The click opens the corporate search modally and blocks, so the search is filled and
        ' accepted from the timer callback. Returning False keeps polling until a visible search
        ' window exists.
        ConTimer(Function()
                     Dim dlg = Application.OpenForms.OfType(Of PrineRa.FrmCotizacioncorporativa)().FirstOrDefault(Function(f) f.Visible)
                     If dlg Is Nothing Then Return False
                     dlg.txtCliente.Text = "PRUEBA I16 LIBRERIA"
                     dlg.btnBuscar.PerformClick()
                     dlg.btnAceptar.PerformClick()
                     Return True
                 End Function, Sub() frm.btnbuscar.PerformClick())
    End Sub

    Private Sub ElegirCliente(frm As PrineRa.FrmCotizacionNew, texto As String)
        ' Enter on the RUC field opens the client search as a dialog; the text typed there must
        ' identify one client before Aceptar.
        EnDialogo(Of PrineRa.FrmBucarcliente)(Sub() Tecla(frm.txtRUC, Keys.Enter),
                                              Sub(dlg)
                                                  dlg.txtBuscar.Text = texto
                                                  dlg.btnAceptar.PerformClick()
                                              End Sub)
    End Sub

    Private Sub AgregarV2(frm As PrineRa.FrmCotizacionNew, articulo As String, cantidad As String, precio As String)
        ' Enter on the search grid picks its current row, which the typed name narrows to the
        ' wanted article.
        EnDialogo(Of PrineRa.FrmBuscarArticuloNew)(Sub() Tecla(frm.txtart_id, Keys.Enter),
                                                   Sub(dlg)
                                                       dlg.txtdato.Text = articulo
                                                       Tecla(dlg.DataGridView1, Keys.Enter)
                                                   End Sub)
        ' The price is set after the pick, so it replaces the price the pick filled in.
        If precio IsNot Nothing Then frm.TxtPrecioN.Text = precio
        frm.txtcantidad.Text = cantidad
        Assert.Empty(Mensajes(Sub() frm.btnagregar.PerformClick()))
    End Sub

    Private Sub Tecla(control As Control, tecla As Keys)
        ' OnKeyDown is protected, so reflection raises KeyDown directly with the key, without
        ' focus or a real keyboard.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New KeyEventArgs(tecla)})
    End Sub

    Private Sub Tecla(control As Control, tecla As Char)
        ' This overload raises KeyPress instead; the forms that react to Chr(13) read it as a
        ' character rather than a key code.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New KeyPressEventArgs(tecla)})
    End Sub

    ''' <summary>The report's data rows of the test articles: Articulo | Cantidad | Precio | Importe.</summary>
    Private Function Lineas(hoja As String()) As IEnumerable(Of String)
        ' Only rows of the test articles are kept, each trimmed to its first four fields, so any
        ' further report columns do not affect the comparison.
        Return hoja.Where(Function(l) l.StartsWith("PRUEBA I16")).Select(Function(l) String.Join(" | ", l.Split({" | "}, StringSplitOptions.None).Take(4)))
    End Function

    ''' <summary>Each row of sql as its values joined by spaces.</summary>
    Private Function Filas(sql As String, ParamArray valores As Object()) As List(Of String)
        Dim dt As New DataTable
        Using da As New SqlClient.SqlDataAdapter(sql, PrineRa.modgen.cadenasql)
            For i = 0 To valores.Length - 1
                ' Parameters are named by position, so the first value binds @p0, the second @p1,
                ' and so on.
                da.SelectCommand.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            da.Fill(dt)
        End Using
        ' Every row becomes its values joined by spaces, for example "16001 3.000 2.5000", which
        ' is the form the assertions compare against.
        Return dt.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray)).ToList()
    End Function

End Class
