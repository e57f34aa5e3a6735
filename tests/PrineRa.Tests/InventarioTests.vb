' Stock movements from the program's start: entries and exits (FrmMovInventario, FrmAsignacionArticulos), transfers
' (FrmTransferencias), store orders and their dispatch (frmPedidosyTraslados, FrmguiaPedido, Frmguiasdespacho) and the
' per-store stock sheet (Inventario2020).
Public Class InventarioTests

    <Fact>
    Public Sub IngresoDeExistenciasSubeElStock()
        Datos()
        Dim movis = AbrirMovimientos()
        Try
            Dim textos As List(Of String) = Nothing
            EnDialogo(Of PrineRa.FrmAsignacionArticulos)(Sub() movis.btnagregarinput.PerformClick(),
                Sub(frm)
                    Cabecera(frm, "Ingreso por ajuste", "PRUEBA I13 E1")
                    textos = Mensajes(Sub()
                                          Agregar(frm, "PRUEBA I13 LAPIZ", "")
                                          Agregar(frm, "PRUEBA I13 LAPIZ", "5")
                                          Agregar(frm, "PRUEBA I13 BORRADOR", "3")
                                          frm.BtnGuardar.PerformClick()
                                      End Sub)
                End Sub)
            Assert.Equal({"Digite la cantidad"}, textos)
            Assert.Contains("PRUEBA I13 E1", Filas(movis.DgvGuiaSalida, "NumDoc"))
        Finally
            Cerrar()
        End Try
        Assert.Equal("15|8", Stock())
        Assert.Equal("13001:2:15|13002:2:8", Saldos())
        Dim kardex As New PrineRa.FrmKardex
        Try
            kardex.Show()
            kardex.txtArticulo.Text = "PRUEBA I13 LAPIZ|13001"
            kardex.btnObtenr.PerformClick()
            Dim dt = DirectCast(kardex.dgvKardex.DataSource, DataTable)
            Assert.Equal({"5|0|5"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) $"{CDec(r("Entrada")):0}|{CDec(r("Salida")):0}|{CDec(r("Saldo")):0}"))
        Finally
            kardex.Dispose()
        End Try
    End Sub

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
        Assert.Equal("6|4", Stock())
        Assert.Equal("13001:2:6|13002:2:4", Saldos())
    End Sub

    <Fact>
    Public Sub TransferenciaEntreAlmacenes()
        Datos()
        Dim movis = AbrirMovimientos()
        Try
            movis.cboAlmacen.Text = "AlmacenCentral"
            Dim textos As List(Of String) = Nothing
            EnDialogo(Of PrineRa.FrmTransferencias)(Sub() movis.Btntransferencia.PerformClick(),
                Sub(frm)
                    frm.BntNuevo.PerformClick()
                    frm.cboAlmacenD.Text = "PRUEBA I13 ALMACEN"
                    frm.TxtNroDoc.Text = "PRUEBA I13 T1"
                    Agregar(frm, "PRUEBA I13 LAPIZ", "4")
                    Agregar(frm, "PRUEBA I13 BORRADOR", "2")
                    textos = Mensajes(Sub() frm.BtnGuardar.PerformClick())
                End Sub)
            Assert.Empty(textos)
            Assert.Contains("PRUEBA I13 T1", Filas(movis.DgvGuiaSalida, "NumDoc"))
        Finally
            Cerrar()
        End Try
        Assert.Equal("10|5", Stock())
        Assert.Equal("13001:2:6|13001:131:4|13002:2:3|13002:131:2", Saldos())
    End Sub

    ' ---- helpers ----

    ''' <summary>Two articles at AlmacenCentral (LAPIZ 10, BORRADOR 5), a second warehouse, and no movements of this issue.</summary>
    Private Shared Sub Datos()
        Preparar()
        Ejecutar("Delete From Inventario Where inv_art_id Between 13000 And 13999")
        Ejecutar("Delete From Inventario Where inv_Doc_id In (Select movinv_id From MovInventario Where movinv_numdoc Like 'PRUEBA I13%' Or movinv_observa Like '%PRUEBA I13%')")
        Ejecutar("Delete From Preguiadespacho Where preg_art_id Between 13000 And 13999")
        Ejecutar("Delete From MovInventario Where movinv_numdoc Like 'PRUEBA I13%' Or movinv_observa Like '%PRUEBA I13%' Or movinv_almD_id=131")
        Ejecutar("Delete From SaldoArticulo Where sald_art_id Between 13000 And 13999")
        Ejecutar("Delete From InventarioVigente Where inv_id Between 13000 And 13999")
        Ejecutar("Delete From Articulos Where art_id Between 13000 And 13999")
        Ejecutar("Insert Into Locales (loc_id,Loc_Nombre,loc_TipoArea,loc_estado) Values (131,'PRUEBA I13 ALMACEN','Almacen','Activo') On Duplicate Key Update Loc_Nombre=Values(Loc_Nombre)")
        Ejecutar("Insert Into Articulos (art_id,art_nombre,art_est_id,art_stock,art_precioCompra,art_precioventa) Values (13001,'PRUEBA I13 LAPIZ',1,10,1,2),(13002,'PRUEBA I13 BORRADOR',1,5,1,2)")
        Ejecutar("Insert Into SaldoArticulo (sald_art_id,sald_alm_id,sald_cantidad,sald_costo) Values (13001,2,10,1),(13002,2,5,1)")
        Ejecutar("Insert Into InventarioVigente (inv_id) Values (13001),(13002)")
    End Sub

    ''' <summary>Logs in and opens the movements as a user does: Almacén, Pedidos y Traslados, Traslados.</summary>
    Private Shared Function AbrirMovimientos() As PrineRa.FrmMovInventario
        Dim principal = Arrancar(Sub(login)
                                     LlenarLogin(login, "admin", "admin")
                                     login.btnAceptar.PerformClick()
                                 End Sub)
        Opcion(principal, "Pedidos y Traslados").PerformClick()
        Dim pedidos = Application.OpenForms.OfType(Of PrineRa.frmPedidosyTraslados)().First()
        pedidos.btnTraslados.PerformClick()
        Return Application.OpenForms.OfType(Of PrineRa.FrmMovInventario)().First()
    End Function

    Private Shared Function Opcion(principal As PrineRa.MDIPrincipal, texto As String) As ToolStripItem
        Return principal.AlmacenToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = texto)
    End Function

    ''' <summary>Disposes every window the test left open, the main window last.</summary>
    Private Shared Sub Cerrar()
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) Not TypeOf x Is PrineRa.MDIPrincipal).ToList()
            f.Dispose()
        Next
        PrineRa.My.MyProject.Forms.MDIPrincipal.Dispose()
    End Sub

    ''' <summary>New header at AlmacenCentral, cost centre Tienda.</summary>
    Private Shared Sub Cabecera(frm As PrineRa.FrmAsignacionArticulos, movimiento As String, nrodoc As String)
        frm.BntNuevo.PerformClick()
        frm.Cboalmacen.Text = "AlmacenCentral"
        frm.CboCCostos.Text = "Tienda"
        frm.CboMovimiento.Text = movimiento
        frm.TxtNroDoc.Text = nrodoc
    End Sub

    ''' <summary>Picks the article in FRMBuscarArticulo (double-click on Txtart_id, then on its row) and adds the quantity.</summary>
    Private Shared Sub Agregar(frm As Form, articulo As String, cantidad As String)
        Dim campo = Function(nombre As String) frm.Controls.Find(nombre, True)(0)
        EnDialogo(Of PrineRa.FRMBuscarArticulo)(Sub() Evento(campo("Txtart_id"), "OnDoubleClick"),
            Sub(b)
                b.txtdato.Text = articulo
                b.DataGridView1.CurrentCell = b.DataGridView1(0, 0)
                Evento(b.DataGridView1, "OnDoubleClick")
            End Sub)
        Assert.Equal(articulo, campo("TxtArticulo").Text)
        campo("TxtCantidad").Text = cantidad
        DirectCast(campo("BtnAdd"), Button).PerformClick()
    End Sub

    ''' <summary>Balances per warehouse, article:warehouse:quantity.</summary>
    Private Shared Function Saldos() As String
        Return Leer("Select group_concat(concat(sald_art_id,':',sald_alm_id,':',round(sald_cantidad)) Order By sald_art_id,sald_alm_id Separator '|') From SaldoArticulo Where sald_art_id In (13001,13002) And sald_cantidad<>0")
    End Function

    Private Shared Function Filas(dgv As DataGridView, columna As String) As List(Of String)
        Return dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(columna).Value)).ToList()
    End Function

    ''' <summary>art_stock of LAPIZ|BORRADOR.</summary>
    Private Shared Function Stock() As String
        Return Leer("Select concat(round(sum(art_stock*(art_id=13001))),'|',round(sum(art_stock*(art_id=13002)))) From Articulos Where art_id In (13001,13002)")
    End Function

End Class
