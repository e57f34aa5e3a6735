Imports System.IO
' Stock movements from the program's start: entries and exits (FrmMovInventario, FrmAsignacionArticulos), transfers
' (FrmTransferencias), store orders and their dispatch (frmPedidosyTraslados, FrmguiaPedido, Frmguiasdespacho) and the
' per-store stock sheet (Inventario2020).
Public Class InventarioTests

    ''' <summary>
    ''' Datos leaves LAPIZ at 10 and BORRADOR at 5 in warehouse 2. An adjustment entry of LAPIZ 5
    ''' and BORRADOR 3 must raise art_stock and the warehouse balance by the same amounts. A line
    ''' with an empty quantity is refused with a message before anything is added.
    ''' </summary>
    <Fact>
    Public Sub IngresoDeExistenciasSubeElStock()
        Datos()
        Dim movis = AbrirMovimientos()
        Try
            Dim textos As List(Of String) = Nothing
            ' The first lambda opens the dialog from the movements list. The second drives it
            ' while it is open, so the checks on the list run only after the dialog has closed.
            EnDialogo(Of PrineRa.FrmAsignacionArticulos)(Sub() movis.btnagregarinput.PerformClick(),
                Sub(frm)
                    Cabecera(frm, "Ingreso por ajuste", "PRUEBA I13 E1")
                    ' Mensajes returns the texts raised while the lines are added and saved. Only
                    ' the first LAPIZ, which has no quantity, is expected to produce one.
                    textos = Mensajes(Sub()
                                          Agregar(frm, "PRUEBA I13 LAPIZ", "")
                                          Agregar(frm, "PRUEBA I13 LAPIZ", "5")
                                          Agregar(frm, "PRUEBA I13 BORRADOR", "3")
                                          frm.BtnGuardar.PerformClick()
                                      End Sub)
                End Sub)
            Assert.Equal({"Digite la cantidad"}, textos)
            ' The saved movement must appear in the list it was opened from, under its document
            ' number.
            Assert.Contains("PRUEBA I13 E1", Filas(movis.DgvGuiaSalida, "NumDoc"))
        Finally
            Cerrar()
        End Try
        ' The totals are 10 + 5 = 15 for LAPIZ and 5 + 3 = 8 for BORRADOR. These reads come after
        ' Cerrar, so they see only what the forms stored.
        Assert.Equal("15|8", Stock())
        Assert.Equal("13001:2:15|13002:2:8", Saldos())
        ' Each line keeps its article's purchase price, not its sale price.
        Assert.Equal("1.20|0.80", Leer("Select group_concat(round(art_precioCompra,2) Order By art_id Separator '|') From Articulos Where art_id In (13001,13002)"))
        Assert.Equal("1.20|0.80", Leer("Select group_concat(round(inv_precio,2) Order By inv_art_id Separator '|') From Inventario Where inv_art_id In (13001,13002)"))
        Dim kardex As New PrineRa.FrmKardex
        Try
            kardex.Show()
            kardex.txtArticulo.Text = "PRUEBA I13 LAPIZ|13001"
            kardex.btnObtenr.PerformClick()
            Dim dt = DirectCast(kardex.dgvKardex.DataSource, DataTable)
            ' Datos seeds stock without any Inventario lines, so the kardex starts from zero. It
            ' shows only this entry: in 5, out 0, balance 5, not 15.
            Assert.Equal({"5|0|5"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) $"{CDec(r("Entrada")):0}|{CDec(r("Salida")):0}|{CDec(r("Saldo")):0}"))
        Finally
            kardex.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' An exit cannot exceed the stock. Asking for 11 LAPIZ against 10 is refused, while 4 LAPIZ
    ''' and 1 BORRADOR go through, leaving 6 and 4.
    ''' </summary>
    <Fact>
    Public Sub SalidaDeExistenciasNoPasaDelStock()
        Datos()
        Dim movis = AbrirMovimientos()
        Try
            Dim sinAlmacen, textos As List(Of String)
            EnDialogo(Of PrineRa.FrmAsignacionArticulos)(Sub() movis.BtnRegSalidas.PerformClick(),
                Sub(frm)
                    Cabecera(frm, "Salida por ajuste", "PRUEBA I13 S1")
                    textos = Mensajes(Sub()
                                          Agregar(frm, "PRUEBA I13 LAPIZ", "11")
                                          Agregar(frm, "PRUEBA I13 LAPIZ", "4")
                                          Agregar(frm, "PRUEBA I13 BORRADOR", "1")
                                      End Sub)
                    ' With the warehouse cleared, the save is refused with "Faltan Datos". The
                    ' save that follows, with the warehouse set back, is the one that stores the
                    ' movement.
                    frm.Cboalmacen.Text = ""
                    sinAlmacen = Mensajes(Sub() frm.BtnGuardar.PerformClick())
                    frm.Cboalmacen.Text = "AlmacenCentral"
                    textos.AddRange(Mensajes(Sub() frm.BtnGuardar.PerformClick()))
                End Sub)
            Assert.Equal({"La cantidad no pede ser mayoy al Stock"}, textos)
            Assert.Equal({"Faltan Datos, Revisar y completar Datos"}, sinAlmacen)
            Assert.Contains("PRUEBA I13 S1", Filas(movis.DgvGuiaSalida, "NumDoc"))
        Finally
            Cerrar()
        End Try
        ' The balances are 10 − 4 = 6 and 5 − 1 = 4, both in art_stock and in warehouse 2.
        Assert.Equal("6|4", Stock())
        Assert.Equal("13001:2:6|13002:2:4", Saldos())
    End Sub

    <Fact>
    Public Sub TransferenciaEntreAlmacenes()
        Datos()
        Dim movis = AbrirMovimientos()
        Try
            ' Until a source warehouse is chosen in the list, the transfer button only shows a
            ' message and opens no dialog.
            Assert.Equal({"Elija un Almacen para generar movimeintos"}, Mensajes(Sub() movis.Btntransferencia.PerformClick()))
            movis.cboAlmacen.Text = "AlmacenCentral"
            Dim textos As List(Of String) = Nothing
            EnDialogo(Of PrineRa.FrmTransferencias)(Sub() movis.Btntransferencia.PerformClick(),
                Sub(frm)
                    frm.BntNuevo.PerformClick()
                    ' Source and destination are both AlmacenCentral at the first save, which is
                    ' refused. The destination is then switched to Almacen Secundario before the
                    ' save that succeeds.
                    frm.cboAlmacenD.Text = "AlmacenCentral"
                    frm.TxtNroDoc.Text = "PRUEBA I13 T1"
                    textos = Mensajes(Sub()
                                          Agregar(frm, "PRUEBA I13 LAPIZ", "")
                                          Agregar(frm, "PRUEBA I13 LAPIZ", "4")
                                          Agregar(frm, "PRUEBA I13 BORRADOR", "2")
                                          frm.BtnGuardar.PerformClick()
                                          frm.cboAlmacenD.Text = "Almacen Secundario"
                                          frm.BtnGuardar.PerformClick()
                                      End Sub)
                End Sub)
            Assert.Equal({"Digite la cantidad", "No puede hacer una trasnferencia entre almacenes del mismo número"}, textos)
            Assert.Contains("PRUEBA I13 T1", Filas(movis.DgvGuiaSalida, "NumDoc"))
        Finally
            Cerrar()
        End Try
        ' A transfer only moves stock between warehouses, so art_stock stays 10|5. Warehouse 2
        ' drops to 6 and 3, and warehouse 3 gains 4 and 2.
        Assert.Equal("10|5", Stock())
        Assert.Equal("13001:2:6|13002:2:3|13001:3:4|13002:3:2", Saldos())
        ' Each article gets two lines, one out of the source and one into the destination, both at
        ' purchase price.
        Assert.Equal("1.20|1.20|0.80|0.80", Leer("Select group_concat(round(inv_precio,2) Order By inv_art_id Separator '|') From Inventario Where inv_art_id In (13001,13002)"))
        ' The movement amount is quantity times purchase price, summed: 4 × 1.20 + 2 × 0.80 = 4.80
        ' + 1.60 = 6.40.
        Assert.Equal(6.4D, CDec(Leer("Select movinv_monto From MovInventario Where movinv_numdoc='PRUEBA I13 T1'")))
    End Sub


    <Fact>
    Public Sub MovimientosDelDiaSeAbrenYSeBorran()
        Datos()
        ' These are three same-day type 3 movements at warehouse 2 with cost centre 2. M1 gets two
        ' lines, M3 one and M2 none, so only M2 can be deleted.
        Ejecutar("Insert Into MovInventario (movinv_fecha,movinv_tipoinv_id,movinv_tipodoc_id,movinv_numdoc,movinv_ot_id,movinv_cc_id,movinv_almO_id,movinv_almD_id) Values (now(),3,13,'PRUEBA I13 M1',0,2,2,2),(now(),3,13,'PRUEBA I13 M2',0,2,2,2),(now(),3,13,'PRUEBA I13 M3',0,2,2,2)")
        Dim m1 = CInt(Leer("Select movinv_id From MovInventario Where movinv_numdoc='PRUEBA I13 M1'"))
        Dim m3 = CInt(Leer("Select movinv_id From MovInventario Where movinv_numdoc='PRUEBA I13 M3'"))
        ' @p0 is M1's id and @p1 is M3's, in that order.
        Ejecutar("Insert Into Inventario (inv_fecha,inv_tipoInv_id,inv_Doc_id,inv_art_id,inv_cantidad,inv_precio,inv_alm_id) Values (now(),3,@p0,13001,1,1,2),(now(),3,@p0,13002,2,1,2),(now(),3,@p1,13001,1,1,2)", m1, m3)
        Dim movis = AbrirMovimientos()
        Try
            Dim dgv = movis.DgvGuiaSalida
            ' The lambda looks the row up again at each call, so it still finds the right row
            ' after the grid is reloaded. Single fails if the document number is missing or
            ' appears twice.
            Dim fila = Function(nrodoc As String) dgv.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("NumDoc").Value) = nrodoc).Index
            dgv.CurrentCell = dgv(0, fila("PRUEBA I13 M1"))
            ' Double-clicking a row opens that movement in FrmAsignacionArticulos with its header
            ' and lines filled in.
            EnDialogo(Of PrineRa.FrmAsignacionArticulos)(Sub() Evento(dgv, "OnDoubleClick"),
                Sub(frm)
                    Assert.Equal("Ingreso por ajuste|AlmacenCentral|Tienda", frm.CboMovimiento.Text & "|" & frm.Cboalmacen.Text & "|" & frm.CboCCostos.Text)
                    ' The quantity goes through Val, so a formatted cell such as "1.00" compares
                    ' as 1.
                    Assert.Equal({"13001|PRUEBA I13 LAPIZ|1", "13002|PRUEBA I13 BORRADOR|2"},
                                 frm.lstVdetalle.Items.Cast(Of ListViewItem)().Select(Function(i) $"{i.Text}|{i.SubItems(1).Text}|{Val(i.SubItems(3).Text)}"))
                End Sub)
            Dim contiene = {"Registro Contiene Articulos " & vbNewLine & " si desea eliminar Ingrese al " & vbNewLine & " Documento y Retire los articulos"}
            Assert.Equal(contiene, Mensajes(Sub() movis.BtnEliminar.PerformClick()))
            ' One article is enough to keep a movement.
            dgv.CurrentCell = dgv(0, fila("PRUEBA I13 M3"))
            Assert.Equal(contiene, Mensajes(Sub() movis.BtnEliminar.PerformClick()))
            dgv.CurrentCell = dgv(0, fila("PRUEBA I13 M2"))
            ' M2 has no lines, so it is deleted without any message.
            Assert.Empty(Mensajes(Sub() movis.BtnEliminar.PerformClick()))
            movis.btnVermovis.PerformClick()
            ' After reloading, only M1 and M3 remain among this test's documents. Rows with an
            ' empty NumDoc come back from Filas as Nothing and are skipped.
            Assert.Equal({"PRUEBA I13 M1", "PRUEBA I13 M3"}, Filas(dgv, "NumDoc").Where(Function(n) n IsNot Nothing AndAlso n.StartsWith("PRUEBA I13")))
            ' Moving M1 to the next day moves its lines; it does not copy them.
            dgv.CurrentCell = dgv(0, fila("PRUEBA I13 M1"))
            EnDialogo(Of PrineRa.FrmAsignacionArticulos)(Sub() Evento(dgv, "OnDoubleClick"),
                Sub(frm)
                    ' The opened movement is modified and saved with tomorrow's date. The messages
                    ' of that save are not checked.
                    frm.BtnModifica.PerformClick()
                    frm.DtpFecDespacho.Value = Date.Today.AddDays(1)
                    Mensajes(Sub() frm.BtnGuardar.PerformClick())
                End Sub)
        Finally
            Cerrar()
        End Try
        ' Of the three movements only M2 is gone, so two remain.
        Assert.Equal(2, CInt(Leer("Select count(*) From MovInventario Where movinv_numdoc Like 'PRUEBA I13 M%'")))
        ' The lines are counted by M1's original id, so the movement must keep that id through the
        ' date change.
        Assert.Equal(2, CInt(Leer("Select count(*) From Inventario Where inv_Doc_id=@p0 And inv_tipoInv_id=3", m1)))
    End Sub

    <Fact>
    Public Sub PedidoDeTiendaSeSolicitaYSeConfirma()
        Datos()
        Dim pedidos = AbrirPedidos()
        Dim movId As Integer
        Try
            pedidos.cboAlmacen.Text = "Tienda Principal"
            pedidos.btnNuevoPedido.PerformClick()
            Dim guia = Application.OpenForms.OfType(Of PrineRa.FrmguiaPedido)().Single()
            ' Generating the guide raises no message and fills lblpreg_id with the new movement
            ' id, which every later query uses.
            Assert.Empty(Mensajes(Sub() guia.btngenerarguia.PerformClick()))
            movId = CInt(guia.lblpreg_id.Text)
            guia.ListCat.SelectedItem = "Utiles de Oficina"
            Dim textos = Mensajes(Sub()
                                      ' The article text must be name|id. The bare name is refused
                                      ' with "Se selecciono mal el articulo" and adds no line, so
                                      ' the grid ends with two rows.
                                      Pedir(guia, "PRUEBA I13 LAPIZ", "6")
                                      Pedir(guia, "PRUEBA I13 LAPIZ|13001", "6")
                                      Pedir(guia, "PRUEBA I13 BORRADOR|13002", "2")
                                  End Sub)
            Assert.Equal({"Se selecciono mal el articulo"}, textos)
            ' The rows come back ordered by name, with BORRADOR first.
            Assert.Equal({"PRUEBA I13 BORRADOR|2", "PRUEBA I13 LAPIZ|6"}, guia.dgvDatos.Rows.Cast(Of DataGridViewRow)().Select(Function(r) $"{r.Cells("nombreprod").Value}|{Val(r.Cells("CantSol").Value)}"))
            guia.Close()
            ' The warehouse attends the order (Frmguiasdespacho, tested in DespachoGeneraElTrasladoEImprime).
            Ejecutar("Update Preguiadespacho Set preg_cantEntregada=preg_cantSolicitado-1, preg_estado='Atendido' Where preg_MovID=@p0", movId)
            ' Origin 2 and destination 1 make the list show AlmacenCentral as origin and Tienda
            ' Principal as destination.
            Ejecutar("Update MovInventario Set movinv_almO_id=2, movinv_almD_id=1, movinv_estado='Atendido' Where movinv_id=@p0", movId)
            pedidos.btnVermovis.PerformClick()
            Dim dgv = pedidos.DgvGuiaSalida
            dgv.CurrentCell = dgv(0, dgv.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("MovID").Value) = movId).Index)
            Assert.Equal("Pedido|AlmacenCentral|Tienda Principal|Atendido", $"{dgv.CurrentRow.Cells("Motivo").Value}|{dgv.CurrentRow.Cells("AlmacenOrigen").Value}|{dgv.CurrentRow.Cells("AlmacenDestino").Value}|{dgv.CurrentRow.Cells("Estado").Value}")
            ' btnPedidos reopens the order of the current row in a new FrmguiaPedido.
            pedidos.btnPedidos.PerformClick()
            guia = Application.OpenForms.OfType(Of PrineRa.FrmguiaPedido)().Single()
            Assert.Equal(CStr(movId) & "|Atendido|Tienda Principal", guia.lblpreg_id.Text & "|" & guia.lblestado.Text & "|" & guia.cbolocal.Text)
            guia.btnsolicitados.PerformClick()
            ' Contestando answers Yes to the confirmation question. The question's text and the
            ' success message both come back, in that order.
            Assert.Equal({"Esta seguro de dar conformidad al pedido?" & vbCr & "Solo se registra en inventario los productos atendidos", "Los Registros se Actualizaron Correctamente"},
                         Contestando(DialogResult.Yes, Sub() guia.btnConfirmar.PerformClick()))
            ' A second confirmation of the same order is refused with a message.
            Assert.Equal({"El Pedido es Nuevo o ya fue dio conformidad de Atendido"}, Mensajes(Sub() guia.btnConfirmar.PerformClick()))
        Finally
            Cerrar()
        End Try
        Assert.Equal("AtendidoConforme", Leer("Select movinv_estado From MovInventario Where movinv_id=@p0", movId))
        ' Warehouse 1 receives the delivered 5 and 1, while warehouse 2 keeps 10 and 5 in this
        ' flow.
        Assert.Equal("13001:1:5|13002:1:1|13001:2:10|13002:2:5", Saldos())
    End Sub

    <Fact>
    Public Sub StockPorTiendaSeEditaYSeGuarda()
        Datos()
        Dim principal = Entrar()
        Try
            Opcion(principal, "Stock por Tienda y Almacén").PerformClick()
            Dim hoja = Application.OpenForms.OfType(Of PrineRa.Inventario2020)().Single()
            ' The filter narrows the first grid to this test's two articles.
            hoja.txtdato1.Text = "PRUEBA I13"
            Dim dgv = hoja.DataGridView1
            Assert.Equal({"PRUEBA I13 BORRADOR", "PRUEBA I13 LAPIZ"}, Filas(dgv, "Articulo").OrderBy(Function(n) n))
            Dim fila = dgv.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Articulo").Value) = "PRUEBA I13 LAPIZ").Index
            ' CurrentCell is set before each value so that the edit lands in that column of
            ' LAPIZ's row.
            dgv.CurrentCell = dgv("inv_tda01", fila)
            dgv.CurrentCell.Value = 7
            dgv.CurrentCell = dgv("inv_tda03", fila)
            dgv.CurrentCell.Value = 4
            ' Each tab has its own filter box and grid. Filtering to LAPIZ makes row 0 LAPIZ's
            ' row.
            hoja.TabControl1.SelectedIndex = 1
            hoja.txtdato2.Text = "PRUEBA I13 LAPIZ"
            hoja.DataGridView2.CurrentCell = hoja.DataGridView2("inv_of05", 0)
            hoja.DataGridView2.CurrentCell.Value = 2
            hoja.TabControl1.SelectedIndex = 2
            hoja.txtdato3.Text = "PRUEBA I13 LAPIZ"
            hoja.DataGridView3.CurrentCell = hoja.DataGridView3("inv_alm02", 0)
            hoja.DataGridView3.CurrentCell.Value = 9
        Finally
            Cerrar()
        End Try
        Assert.Equal("7|4|2|9|22", Leer("Select concat(round(inv_tda01),'|',round(inv_tda03),'|',round(inv_of05),'|',round(inv_alm02),'|',round(TotGen)) From v_InventarioVigente Where inv_id=13001"))
    End Sub


    <Fact>
    Public Sub DespachoGeneraElTrasladoEImprime()
        Datos()
        ' The order is inserted directly with LAPIZ 6 and BORRADOR 3 requested and nothing
        ' delivered.
        Dim movId = PedidoDeTienda()
        Dim pedidos = AbrirPedidos()
        Try
            pedidos.cboAlmacen.Text = "Tienda Principal"
            pedidos.btnVermovis.PerformClick()
            Dim lista = pedidos.DgvGuiaSalida
            lista.CurrentCell = lista(0, lista.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("MovID").Value) = movId).Index)
            pedidos.btnAtenderpedido.PerformClick()
            Dim despacho = Application.OpenForms.OfType(Of PrineRa.Frmguiasdespacho)().Single()
            ' Before the order lines are loaded there is nothing to save, so a message is shown.
            Assert.Equal({"No hay detalles para guardar"}, Mensajes(Sub() despacho.btnGenerarguia.PerformClick()))
            despacho.btnVerPedido.PerformClick()
            Dim dgv = despacho.dgvDatos
            For Each fila As DataGridViewRow In dgv.Rows
                ' Quantities go through BeginEdit, the editing control and EndEdit, as typing
                ' would, so the grid's edit events run rather than just a value change.
                dgv.CurrentCell = fila.Cells("cantEntregada")
                dgv.BeginEdit(True)
                ' The delivery is LAPIZ 4 of 6 and BORRADOR 2 of 3.
                dgv.EditingControl.Text = If(CStr(fila.Cells("nombreprod").Value).EndsWith("LAPIZ"), "4", "2")
                dgv.EndEdit()
            Next
            Assert.Equal({"Los Registros se Actualizaron Correctamente"}, Mensajes(Sub() despacho.btnGenerarguia.PerformClick()))
            Assert.Equal({"PRUEBA I13 BORRADOR|2|Atendido", "PRUEBA I13 LAPIZ|4|Atendido"}, dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) $"{r.Cells("nombreprod").Value}|{Val(r.Cells("cantEntregada").Value)}|{r.Cells("Estado").Value}"))
            Dim desde = Date.Now
            Dim dialogos As New List(Of String)
            ConTimer(Function()
                         ' The callback looks for a visible standard WinForms dialog that has an
                         ' AcceptButton. It records the dialog's type and title, accepts it, and
                         ' returns True once one was handled.
                         Dim dlg = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Namespace = "System.Windows.Forms" AndAlso f.AcceptButton IsNot Nothing)
                         If dlg Is Nothing Then Return False
                         dialogos.Add(dlg.GetType().Name & "|" & dlg.Text)
                         dlg.AcceptButton.PerformClick()
                         Return True
                     End Function, Sub() despacho.btnImprimir.PerformClick())
            ' Printing must raise exactly one such dialog.
            Assert.Single(dialogos)
            Dim texto = Impreso(desde, "PRUEBA I13 LAPIZ")
            Assert.Contains("Almacen :", texto)
            Assert.Contains("PRUEBA I13 BORRADOR", texto)
            Assert.Contains("Nro. Items :", texto)
        Finally
            Cerrar()
        End Try
        Assert.Equal("Atendido", Leer("Select movinv_estado From MovInventario Where movinv_id=@p0", movId))
        ' Warehouse 2 loses the delivered amounts: 10 − 4 = 6 and 5 − 2 = 3. The movement stays
        ' Atendido because no confirmation is made here.
        Assert.Equal("13001:2:6|13002:2:3", Saldos())
    End Sub

    ' ---- helpers ----

    ''' <summary>Two articles at AlmacenCentral (LAPIZ 10, BORRADOR 5) and no movements of this issue.</summary>
    Private Shared Sub Datos()
        Preparar()
        ' This must run before Preguiadespacho is emptied, since it finds the order movements
        ' through their Preguiadespacho lines.
        Ejecutar("Delete From MovInventario Where movinv_id In (Select preg_MovID From Preguiadespacho Where preg_art_id Between 13000 And 13999)")
        Ejecutar("Delete From Inventario Where inv_art_id Between 13000 And 13999")
        ' These lines are removed while their movements still exist, because the subquery finds
        ' the movements by number or remark.
        Ejecutar("Delete From Inventario Where inv_Doc_id In (Select movinv_id From MovInventario Where movinv_numdoc Like 'PRUEBA I13%' Or movinv_observa Like '%PRUEBA I13%')")
        Ejecutar("Delete From Preguiadespacho Where preg_art_id Between 13000 And 13999")
        Ejecutar("Delete From MovInventario Where movinv_numdoc Like 'PRUEBA I13%' Or movinv_observa Like '%PRUEBA I13%'")
        Ejecutar("Delete From SaldoArticulo Where sald_art_id Between 13000 And 13999")
        Ejecutar("Delete From InventarioVigente Where inv_id Between 13000 And 13999")
        ' Articles are deleted after every table keyed by their ids.
        Ejecutar("Delete From Articulos Where art_id Between 13000 And 13999")
        ' Purchase prices of 1.2 and 0.8 differ from the sale price of 2, which lets the tests
        ' tell which price a line took.
        Ejecutar("Insert Into Articulos (art_id,art_nombre,art_est_id,art_stock,art_precioCompra,art_precioventa,art_clas_id) Values (13001,'PRUEBA I13 LAPIZ',1,10,1.2,2,1),(13002,'PRUEBA I13 BORRADOR',1,5,0.8,2,1)")
        ' Balances exist only in warehouse 2 and match art_stock of 10 and 5.
        Ejecutar("Insert Into SaldoArticulo (sald_art_id,sald_alm_id,sald_cantidad,sald_costo) Values (13001,2,10,1),(13002,2,5,1)")
        Ejecutar("Insert Into InventarioVigente (inv_id) Values (13001),(13002)")
    End Sub

    ''' <summary>Logs in and opens Almacén, Pedidos y Traslados.</summary>
    Private Shared Function AbrirPedidos() As PrineRa.frmPedidosyTraslados
        Opcion(Entrar(), "Pedidos y Traslados").PerformClick()
        Return Application.OpenForms.OfType(Of PrineRa.frmPedidosyTraslados)().Single()
    End Function

    ''' <summary>A store order of Tienda Principal for today: LAPIZ 6 and BORRADOR 3; returns its movinv_id.</summary>
    Private Shared Function PedidoDeTienda() As Integer
        ' The order is type 5 with origin and destination 1 and state Activo. Its number matches
        ' 'PRUEBA I13%', so Datos removes it on the next run.
        Ejecutar("Insert Into MovInventario (movinv_fecha,movinv_tipoinv_id,movinv_tipodoc_id,movinv_numdoc,movinv_ot_id,movinv_almO_id,movinv_almD_id,movinv_estado,movinv_observa) Values (now(),5,13,'PRUEBA I13 P1',0,1,1,'Activo','Pedido a Almacen Central')")
        Dim movId = CInt(Leer("Select movinv_id From MovInventario Where movinv_numdoc='PRUEBA I13 P1'"))
        ' Both lines share @p0, the order's movement id. Store 1 gets LAPIZ 6 and BORRADOR 3.
        Ejecutar("Insert Into Preguiadespacho (preg_MovID,preg_fecha,preg_loc_id,preg_art_id,preg_cantSolicitado) Values (@p0,curdate(),1,13001,6),(@p0,curdate(),1,13002,3)", movId)
        Return movId
    End Function

    ''' <summary>Types the article (name|id) and quantity of a store order and adds it.</summary>
    Private Shared Sub Pedir(guia As PrineRa.FrmguiaPedido, articulo As String, cantidad As String)
        guia.txtArticulo.Text = articulo
        guia.TxtCantidad.Text = cantidad
        guia.BtnAgregar.PerformClick()
    End Sub

    ''' <summary>Logs in and opens the movements as a user does: Almacén, Pedidos y Traslados, Traslados.</summary>
    Private Shared Function AbrirMovimientos() As PrineRa.FrmMovInventario
        ' This returns the first open FrmMovInventario.
        AbrirPedidos().btnTraslados.PerformClick()
        Return Application.OpenForms.OfType(Of PrineRa.FrmMovInventario)().First()
    End Function

    Private Shared Function Opcion(principal As PrineRa.MDIPrincipal, texto As String) As ToolStripItem
        ' First throws if no item under the Almacén menu has exactly this text.
        Return principal.AlmacenToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = texto)
    End Function

    ''' <summary>Disposes every window the test left open, the main window last.</summary>
    Private Shared Sub Cerrar()
        ' ToList takes a snapshot, since disposing a form removes it from OpenForms while the loop
        ' is running.
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) Not TypeOf x Is PrineRa.MDIPrincipal).ToList()
            f.Dispose()
        Next
        ' The main window is the My.Forms default instance and is disposed after the other forms.
        PrineRa.My.MyProject.Forms.MDIPrincipal.Dispose()
    End Sub

    ''' <summary>New header at AlmacenCentral, cost centre Tienda.</summary>
    Private Shared Sub Cabecera(frm As PrineRa.FrmAsignacionArticulos, movimiento As String, nrodoc As String)
        frm.BntNuevo.PerformClick()
        frm.Cboalmacen.Text = "AlmacenCentral"
        frm.CboCCostos.Text = "Tienda"
        ' Selecting by item and then checking the text fails early if the combo has no such entry.
        frm.CboMovimiento.SelectedItem = movimiento
        Assert.Equal(movimiento, frm.CboMovimiento.Text)
        frm.TxtNroDoc.Text = nrodoc
    End Sub

    ''' <summary>Picks the article in FRMBuscarArticulo (double-click on Txtart_id, then on its row) and adds the quantity.</summary>
    Private Shared Sub Agregar(frm As Form, articulo As String, cantidad As String)
        ' Controls.Find searches all nested containers. Indexing the result throws if the form has
        ' no control of that name, so every form passed here needs these four names.
        Dim campo = Function(nombre As String) frm.Controls.Find(nombre, True)(0)
        EnDialogo(Of PrineRa.FRMBuscarArticulo)(Sub() Evento(campo("Txtart_id"), "OnDoubleClick"),
            Sub(b)
                b.txtdato.Text = articulo
                ' The first search row is taken. The check on TxtArticulo confirms it was the
                ' wanted article.
                b.DataGridView1.CurrentCell = b.DataGridView1(0, 0)
                Evento(b.DataGridView1, "OnDoubleClick")
            End Sub)
        Assert.Equal(articulo, campo("TxtArticulo").Text)
        campo("TxtCantidad").Text = cantidad
        DirectCast(campo("BtnAdd"), Button).PerformClick()
    End Sub

    ''' <summary>Balances per warehouse, article:warehouse:quantity.</summary>
    Private Shared Function Saldos() As String
        ' Zero balances are left out, and rows are ordered by warehouse and then by article, e.g.
        ' "13001:2:6|13002:2:3|13001:3:4|13002:3:2".
        Return Leer("Select group_concat(concat(sald_art_id,':',sald_alm_id,':',round(sald_cantidad)) Order By sald_alm_id,sald_art_id Separator '|') From SaldoArticulo Where sald_art_id In (13001,13002) And sald_cantidad<>0")
    End Function

    Private Shared Function Filas(dgv As DataGridView, columna As String) As List(Of String)
        ' CStr turns an empty cell into Nothing, which callers must allow for.
        Return dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(columna).Value)).ToList()
    End Function

    ''' <summary>art_stock of LAPIZ|BORRADOR.</summary>
    Private Shared Function Stock() As String
        ' In MySQL a comparison yields 1 or 0, so each sum keeps only one article's stock: 10 and
        ' 5 give "10|5".
        Return Leer("Select concat(round(sum(art_stock*(art_id=13001))),'|',round(sum(art_stock*(art_id=13002)))) From Articulos Where art_id In (13001,13002)")
    End Function

End Class
