Imports System.Data.SqlClient

' A customer's branches (frmClisede), suppliers (FrmProveedor) and their accounts (frmCuentaproveedor), users
' (FrmMantUsuario, FrmEditarUsuario) and their login, a customer's sales (frmConsultaVentasCliente) and the
' day's liquidation (FrmLiquidacion).
Public Class MaestrosUsuariosTests

    <Fact>
    Public Sub SucursalesDelClienteSeAgreganYEditan()
        ' Cliente() leaves customer 14000 with no branches, so the two added here are the only
        ' rows the grid and the final query can hold.
        Cliente()
        Dim clientes As New PrineRa.frmClientes
        Try
            clientes.Show()
            ' Filtering by name selects the test customer, whose branches btnSedes opens.
            clientes.txtBuscar.Text = "PRUEBA I14 CLIENTE"
            Dim textos = Mensajes(Sub() EnDialogo(Of PrineRa.frmClisede)(
                Sub() clientes.btnSedes.PerformClick(),
                Sub(frm)
                    Sede(frm, "PRUEBA I14 SEDE NORTE", "Av. Norte 1")
                    Sede(frm, "PRUEBA I14 SEDE SUR", "Av. Sur 2")
                    Assert.Equal(2, frm.DgvSucursal.Rows.Count)
                    ' Selecting row 0 loads that branch into the boxes; only its address is
                    ' changed before Guardar.
                    frm.DgvSucursal.CurrentCell = frm.DgvSucursal.Rows(0).Cells(1)
                    Assert.Equal("PRUEBA I14 SEDE NORTE", frm.txtsede.Text)
                    frm.btnModificar.PerformClick()
                    frm.txtdir.Text = "Av. Norte 100"
                    frm.btnGuardar.PerformClick()
                    ' After Guardar the grid already shows the new address in row 0's dirSede
                    ' cell.
                    Assert.Equal("Av. Norte 100", frm.DgvSucursal.Item("dirSede", 0).Value)
                End Sub))
            Assert.Empty(textos)
        Finally
            clientes.Dispose()
        End Try
        ' Ordered by Clised_id, NORTE comes first because it was saved first; it keeps its edit,
        ' and SUR stays as typed.
        Assert.Equal("PRUEBA I14 SEDE NORTE|Av. Norte 100;PRUEBA I14 SEDE SUR|Av. Sur 2",
                     Leer("Select group_concat(concat(NombreSede,'|',DirSede) order by Clised_id separator ';') From V_ClienteSede Where Cli_id=14000"))
    End Sub

    <Fact>
    Public Sub ProveedoresSeAgreganConSuLugarYSeEditan()
        Proveedores()
        Dim frm As New PrineRa.FrmProveedor
        Try
            frm.Show()
            Assert.Empty(Mensajes(Sub()
                                      ' Both suppliers are saved inside one Mensajes that must
                                      ' stay empty, so neither save may show a message.
                                      Proveedor(frm, "PRUEBA I14 PROVEEDOR A", "20140000011", "LIMA", "LIMA", "MIRAFLORES")
                                      Proveedor(frm, "PRUEBA I14 PROVEEDOR B", "20140000012", "AREQUIPA", "AREQUIPA", "AREQUIPA")
                                  End Sub))
            ' Right after saving, the grid's first row is B, the last supplier saved; column 2
            ' holds the name.
            Assert.Equal("PRUEBA I14 PROVEEDOR B", frm.DataGridView1.Item(2, 0).Value)
            frm.txtdato.Text = "PRUEBA I14 PROVEEDOR A"
            ' Filtering to A leaves it in row 0, and selecting it loads its department, province
            ' and district into the combos.
            frm.DataGridView1.CurrentCell = frm.DataGridView1.Rows(0).Cells(2)
            Assert.Equal("LIMA|LIMA|MIRAFLORES", frm.cbodepa.Text & "|" & frm.cboprov.Text & "|" & frm.cbodistrito.Text)
            frm.btnmodificar.PerformClick()
            frm.txttelefono.Text = "014140000"
            ' Only the phone and district change; the expected row keeps A's RUC, address and
            ' estado.
            frm.cbodistrito.SelectedItem = "SAN JUAN DE LURIGANCHO"
            Assert.Empty(Mensajes(Sub() frm.btnguardar.PerformClick()))
        Finally
            frm.Dispose()
        End Try
        ' Direccion is 'Av. ' plus the RUC, as Proveedor types it, and B's telephone is empty
        ' because Proveedor sets none.
        Assert.Equal("PRUEBA I14 PROVEEDOR A|20140000011|Av. 20140000011|014140000|Activo|SAN JUAN DE LURIGANCHO;PRUEBA I14 PROVEEDOR B|20140000012|Av. 20140000012||Activo|AREQUIPA",
                     Leer("Select group_concat(concat(Proveedor,'|',nROrUC,'|',Direccion,'|',Telefono,'|',Estado,'|',Distrito) order by Prov_id separator ';') From V_Proveedor Where Proveedor like 'PRUEBA I14%'"))
    End Sub

    <Fact>
    Public Sub CuentasDelProveedorConUnaSolaPrincipal()
        Proveedores()
        ' Supplier C gets a fixed prov_id, so V_CuentaProv can be read by Prov_id=14000;
        ' Proveedores() already removed any earlier C and its accounts by name.
        Ejecutar("Insert Into Proveedores (prov_id,prov_nombre,prov_doc,prov_estado) Values (14000,'PRUEBA I14 PROVEEDOR C','20140000013','Activo')")
        Dim frm As New PrineRa.FrmProveedor
        Dim textos As List(Of String) = Nothing
        Try
            frm.Show()
            frm.txtdato.Text = "PRUEBA I14 PROVEEDOR C"
            ' Column 2 is the name, and the filter leaves C as the first row.
            frm.DataGridView1.CurrentCell = frm.DataGridView1.Rows(0).Cells(2)
            ' The accounts button sits with the supplier's boxes, which Modificar unlocks.
            frm.btnmodificar.PerformClick()
            ' The accounts screen opens from btncuentas as a dialog that EnDialogo drives and then
            ' closes.
            EnDialogo(Of PrineRa.frmCuentaproveedor)(
                Sub() frm.btncuentas.PerformClick(),
                Sub(cta)
                    ' The first account of C raises no message, even though it is marked as
                    ' principal.
                    Assert.Empty(Mensajes(Sub() Cuenta(cta, "BCP", "Ahorros", "191-14000-0-01", "1")))
                    ' A second principal account: the screen asks, and closing its question keeps the first one.
                    textos = Mensajes(Sub() Cuenta(cta, "BBVA", "Corriente", "0011-14000-02", "1"))
                    ' Both accounts exist after the question was closed: the BBVA one is saved,
                    ' just not as the principal.
                    Assert.Equal(2, cta.dgvdatos.Rows.Count)
                    ' Row 1 is the BBVA account, the second one saved.
                    cta.dgvdatos.CurrentCell = cta.dgvdatos.Rows(1).Cells(1)
                    cta.btnmodificar.PerformClick()
                    cta.txttitular.Text = "PRUEBA I14 TITULAR"
                    cta.txtprincipal.Text = "1"
                    ' Yes makes this account the principal one instead.
                    textos.AddRange(Contestando(DialogResult.Yes, Sub() cta.btnguardar.PerformClick()))
                End Sub)
        Finally
            frm.Dispose()
        End Try
        Dim pregunta = "Proveedor ya tiene una cuenta Principal Activa!!!" & vbCrLf & "¿ Desea Que esta Cuenta Sea la Principal ?"
        ' There is one question per attempt at a second principal: the one closed while adding
        ' BBVA and the one answered Yes while editing it.
        Assert.Equal({pregunta, pregunta}, textos)
        ' After Yes, BBVA holds Principal 1 and the titular typed in, while BCP has dropped to 0,
        ' so only one principal remains.
        Assert.Equal("BCP|Ahorros|191-14000-0-01||0;BBVA|Corriente|0011-14000-02|PRUEBA I14 TITULAR|1",
                     Leer("Select group_concat(concat(Banco,'|',TipoCuenta,'|',NumCuenta,'|',Titular,'|',Principal) order by cp_id separator ';') From V_CuentaProv Where Prov_id=14000"))
    End Sub

    <Fact>
    Public Sub UsuarioNuevoSeEditaYEntraAlPrograma()
        Usuarios()
        ' The default instance of FrmMantUsuario, not a new one, is shown and disposed here.
        Dim mant = PrineRa.My.MyProject.Forms.FrmMantUsuario
        Try
            mant.Show()
            Assert.Empty(Mensajes(Sub()
                                      ' Two users for the same employee; NuevoUsuario fills every
                                      ' field the same way except the name and password.
                                      NuevoUsuario(mant, "prueba14a", "clave14a")
                                      NuevoUsuario(mant, "prueba14b", "clave14b")
                                  End Sub))
            ' The user is found by the Usuario column rather than by a row index.
            Dim fila = mant.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Usuario").Value) = "prueba14a")
            mant.DataGridView1.CurrentCell = fila.Cells("Usuario")
            Assert.Empty(Mensajes(Sub() EnDialogo(Of PrineRa.FrmEditarUsuario)(
                Sub() mant.btnEditar.PerformClick(),
                Sub(frm)
                    ' The edit dialog must load the user's employee; only txtclaveA is then
                    ' changed, and the final query expects Clave to read nueva14.
                    Assert.Equal("PRUEBA I14 EMPLEADO UNO", frm.cboEmpleado.Text)
                    frm.txtclaveA.Text = "nueva14"
                    frm.btnGuardar.PerformClick()
                End Sub)))
            ' The screen checks no name; the table's unique user name refuses a second prueba14b.
            Assert.Throws(Of SqlException)(Sub() NuevoUsuario(mant, "prueba14b", "otra"))
        Finally
            mant.Dispose()
        End Try
        ' us_id 14900 is prueba14liq from Ventas(); it matches 'prueba14%' and is left out, as in
        ' Usuarios(). The second try at prueba14b left no row, so two users remain.
        Assert.Equal("prueba14a|nueva14|Ventas|TIENDA|Tienda Principal|PRUEBA I14 EMPLEADO UNO;prueba14b|clave14b|Ventas|TIENDA|Tienda Principal|PRUEBA I14 EMPLEADO UNO",
                     Leer("Select group_concat(concat(Usuario,'|',Clave,'|',Area,'|',COPeraciones,'|',Nlocal,'|',Empleado) order by us_id separator ';') From V_Usuario Where Usuario like 'prueba14%' And us_id<>14900"))
        Dim principal As PrineRa.MDIPrincipal = Nothing
        ' Arrancar disposes every open form and sets xus_id to 0 first, so the checks below show
        ' values the login itself set.
        Dim textos = Mensajes(Sub() principal = Arrancar(Sub(login)
                                                             LlenarLogin(login, "prueba14a", "nueva14")
                                                             login.btnAceptar.PerformClick()
                                                         End Sub))
        Try
            Assert.Empty(textos)
            Assert.True(principal.Visible)
            Assert.Equal("prueba14a", PrineRa.modgen.Xus)
            Assert.Equal(CInt(Leer("Select us_id From Usuarios Where us_usuario='prueba14a'")), PrineRa.modgen.xus_id)
            ' The test expects the Ventas menu to be disabled for this user, who was created with
            ' area Ventas and level 1.
            Assert.False(principal.VentasToolStripMenuItem.Enabled)
        Finally
            principal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub VentasDelClienteYSusLineas()
        Ventas()
        Dim frm As New PrineRa.frmConsultaVentasCliente
        Try
            frm.Show()
            ' Both bounds are the sales' day.
            frm.dtFecha1.Value = #1/14/2014#
            frm.dtFecha2.Value = #1/14/2014#
            frm.cboCliente.Text = "PRUEBA I14 CLIENTE"
            Assert.Empty(Mensajes(Sub() frm.btnConsultar.PerformClick()))
            Dim dt = DirectCast(frm.dgvDatos.DataSource, DataTable)
            ' Sorted because the query's row order is not asserted; the annulled sale 14002 is
            ' listed with the other two.
            Assert.Equal({"14000|B001-14000|30.00", "14001|F001-14001|55.00", "14002|001-14002|20.00"},
                         dt.Rows.Cast(Of DataRow)().Select(Function(r) $"{r("ID")}|{r("Documento")}|{CDec(r("Monto")):0.00}").OrderBy(Function(s) s))
            ' This is the row for sale 14000, the 3 x 10 boleta; double-clicking it shows its
            ' lines in grupodetalle.
            frm.dgvDatos.CurrentCell = frm.dgvDatos.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells(0).Value) = 14000).Cells(1)
            Evento(frm.dgvDatos, "OnDoubleClick")
            Assert.True(frm.grupodetalle.Visible)
            ' One line: three units of the test article, 3 x 10 = 30.00, from the Inventario row
            ' Ventas() inserted for this sale.
            Assert.Equal({"PRUEBA I14 ARTICULO|3|30.00"}, DirectCast(frm.gridDetalles.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) $"{r("Articulo")}|{CDec(r("Cantidad")):0}|{CDec(r("Importe")):0.00}"))
            ' A tax ID no customer has lists nothing, whatever the name says.
            frm.txtruc.Text = "2099"
            frm.btnConsultar.PerformClick()
            Assert.Equal(0, DirectCast(frm.dgvDatos.DataSource, DataTable).Rows.Count)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LiquidacionDelDiaPorUsuarioCobranzasYArticulos()
        Ventas()
        ' The screen opens with these module globals; under them the test expects both users with
        ' sales that day in listusuarios.
        PrineRa.modgen.xarea = "TODOS"
        PrineRa.modgen.xlocal = "Tienda Principal"
        Dim frm As New PrineRa.FrmLiquidacion
        Try
            frm.Show()
            frm.dtpfecha.Value = #1/14/2014#
            ' admin made the annulled sale 14002, and prueba14liq made the other two, all on this
            ' date.
            Assert.Equal({"admin", "prueba14liq"}, frm.listusuarios.Items.Cast(Of Object)().Select(Function(o) CStr(o)))
            Assert.Empty(Mensajes(Sub() frm.btnverliquidacion.PerformClick()))
            ' Count and amount of all, valid and annulled sales: 3 sales for 30 + 55 + 20 = 105, 2
            ' valid for 85, and 1 annulled.
            Assert.Equal("3|105|2|85|1", $"{frm.txtcantventas.Text}|{CDec(frm.txtmontoventas.Text):0}|{frm.txtcantvenvalidas.Text}|{CDec(frm.txtmontovenvalidas.Text):0}|{frm.txtcantvenanuladas.Text}")
            ' Net by document kind is boleta 30 and factura 55, and Neto is 85.00, which leaves
            ' out the annulled 20.
            Assert.Equal("30|55|85.00", $"{CDec(frm.txtNetoBol.Text):0}|{CDec(frm.txtNetoFact.Text):0}|{frm.txtNeto.Text}")
            ' Per user, admin has 1 sale of 20 and prueba14liq has 2 for 85; sorted because row
            ' order is not asserted.
            Assert.Equal({"admin|1|20", "prueba14liq|2|85"}, DirectCast(frm.GridResumen.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) $"{r("Usuario")}|{r("Cant")}|{CDec(r("Monto")):0}").OrderBy(Function(s) s))
            ' Choosing a user in the list fills that user's totals without another button.
            frm.listusuarios.SelectedItem = "prueba14liq"
            ' prueba14liq's sales, 2 for 85, match its payments in Cobranza, 30 + 55.
            Assert.Equal("2|85|2|85", $"{frm.txtcantvenus.Text}|{CDec(frm.txttotvenus.Text):0}|{frm.txtcancobus.Text}|{CDec(frm.txttotcobus.Text):0}")
            Assert.Equal(2, frm.DataDetalles.Rows.Count)
            ' The tab is found as the page that holds BtnVerproductosvendidos, so no tab name or
            ' index is assumed.
            frm.tabControl.SelectedTab = frm.tabControl.TabPages.Cast(Of TabPage)().First(Function(p) p.Contains(frm.BtnVerproductosvendidos))
            frm.CboAlmacen.Text = "AlmacenCentral"
            Assert.Empty(Mensajes(Sub() frm.BtnVerproductosvendidos.PerformClick()))
            ' Units sold from AlmacenCentral are 3 + 2 = 5 of the test article, from the two
            ' Inventario rows of warehouse 2.
            Assert.Equal({"PRUEBA I14 ARTICULO|5"}, DirectCast(frm.DgvProductosvendidos.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) $"{r("Articulo")}|{CDec(r("Cantidad")):0}"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>Customer 14000 afresh, with no branches.</summary>
    Private Shared Sub Cliente()
        Preparar()
        ' Branches are deleted before their customer, because they name it by clised_cli_id.
        Ejecutar("Delete From ClienteSede Where clised_cli_id=14000")
        Ejecutar("Delete From Clientes Where cli_id=14000")
        Ejecutar("Insert Into Clientes (cli_id,cli_nombre,cli_doc,cli_estado) Values (14000,'PRUEBA I14 CLIENTE','20140000001','Activo')")
    End Sub

    ''' <summary>
    ''' Adds one branch through Nuevo, the boxes and Guardar; only the name and address vary, while
    ''' contact, phone and email are fixed.
    ''' </summary>
    Private Shared Sub Sede(frm As PrineRa.frmClisede, nombre As String, direccion As String)
        frm.btnNuevo.PerformClick()
        frm.txtsede.Text = nombre
        frm.txtdir.Text = direccion
        frm.txtconta.Text = "PRUEBA I14 CONTACTO"
        frm.txttelf.Text = "014140001"
        frm.txtcorreo.Text = "sede@prueba14.pe"
        frm.btnGuardar.PerformClick()
    End Sub

    ''' <summary>No supplier named "PRUEBA I14..." nor any of their accounts.</summary>
    Private Shared Sub Proveedores()
        Preparar()
        Ejecutar("Delete From CuentaProv Where cp_prov_id In (Select prov_id From Proveedores Where prov_nombre Like 'PRUEBA I14%')")
        Ejecutar("Delete From Proveedores Where prov_nombre Like 'PRUEBA I14%'")
    End Sub

    ''' <summary>
    ''' Adds one supplier, with the address built from the RUC. SelectedItem only takes an item
    ''' already in a combo, so department, province and district are set in the order a user picks
    ''' them.
    ''' </summary>
    Private Shared Sub Proveedor(frm As PrineRa.FrmProveedor, nombre As String, ruc As String, depa As String, prov As String, distrito As String)
        frm.btnnuevo.PerformClick()
        frm.txtNombre.Text = nombre
        frm.txtdoc.Text = ruc
        frm.txtdireccion.Text = "Av. " & ruc
        frm.cboestado.Text = "Activo"
        frm.cbodepa.SelectedItem = depa
        frm.cboprov.SelectedItem = prov
        frm.cbodistrito.SelectedItem = distrito
        frm.btnguardar.PerformClick()
    End Sub

    ''' <summary>
    ''' Adds one account to the open supplier; principal is typed as text, and '1' marks it as the
    ''' principal.
    ''' </summary>
    Private Shared Sub Cuenta(frm As PrineRa.frmCuentaproveedor, banco As String, tipo As String, numero As String, principal As String)
        frm.btnnuevo.PerformClick()
        frm.cbobanco.Text = banco
        frm.cbotpcuenta.Text = tipo
        frm.txtnrocuenta.Text = numero
        frm.txtprincipal.Text = principal
        frm.cboestado.Text = "Activo"
        frm.btnguardar.PerformClick()
    End Sub

    ''' <summary>No "prueba14..." user; employee 14000 to give them.</summary>
    Private Shared Sub Usuarios()
        Preparar()
        ' prueba14liq (us_id 14900) also matches 'prueba14%' and is kept, because Ventas() inserts
        ' it and its sales and payments name it.
        Ejecutar("Delete From Usuarios Where us_usuario Like 'prueba14%' And us_id<>14900")
        Ejecutar("Delete From T_EMPLEADOS Where emp_id=14000")
        ' Employee 14000 shows in the user form as 'PRUEBA I14 EMPLEADO UNO', the names and both
        ' surnames together.
        Ejecutar("Insert Into T_EMPLEADOS (emp_id,emp_tipodoc_id,emp_nrodoc,emp_nombres,emp_appaterno,emp_apmaterno,emp_cargo,emp_estado) Values (14000,1,'14000000','PRUEBA I14','EMPLEADO','UNO','Vendedor','Activo')")
    End Sub

    ''' <summary>NUEVO in the user list, filled as a store seller of Tienda Principal.</summary>
    Private Shared Sub NuevoUsuario(mant As PrineRa.FrmMantUsuario, usuario As String, clave As String)
        ' An exception from Guardar inside the dialog comes back out of EnDialogo, which closes
        ' the dialog and rethrows it; the duplicate-user test relies on that.
        EnDialogo(Of PrineRa.FrmEditarUsuario)(
            Sub() mant.btnNuevo.PerformClick(),
            Sub(frm)
                frm.cboEmpleado.SelectedItem = "PRUEBA I14 EMPLEADO UNO"
                frm.txtUsuario.Text = usuario
                frm.txtclaveA.Text = clave
                frm.txtClaveB.Text = clave
                frm.txtClave2a.Text = clave
                frm.txtClave2b.Text = clave
                frm.cboArea.Text = "Ventas"
                frm.cbocoperacion.Text = "TIENDA"
                frm.cbolocal.SelectedItem = "Tienda Principal"
                frm.cboNivel.Text = "1"
                frm.cboEstado.Text = "Activo"
                frm.btnGuardar.PerformClick()
            End Sub)
    End Sub

    ''' <summary>
    ''' Customer 14000 with three sales on 14/01/2014: a boleta of 30 (3 x 10) and a factura of 55 (2 x 27.50) by
    ''' prueba14liq at AlmacenCentral, both fully paid that day, and an annulled sale of 20 by admin.
    ''' </summary>
    Private Shared Sub Ventas()
        Cliente()
        ' Payments, inventory lines, saldo and the article go first, then sales and user 14900, so
        ' rows that name others by id go before those rows. inv_tipoInv_id=2 limits the delete by
        ' Doc_id to the kind of lines inserted below.
        For Each orden In {"Delete From Cobranza Where cob_ven_id Between 14000 And 14999", "Delete From Inventario Where inv_Doc_id Between 14000 And 14999 And inv_tipoInv_id=2",
                           "Delete From Inventario Where inv_art_id=14000", "Delete From SaldoArticulo Where sald_art_id=14000", "Delete From Articulos Where art_id=14000",
                           "Delete From Ventas Where ven_id Between 14000 And 14999", "Delete From Usuarios Where us_id=14900"}
            Ejecutar(orden)
        Next
        ' prueba14liq is at local 2, the local whose sales and payments follow.
        Ejecutar("Insert Into Usuarios (us_id,us_emp_id,us_usuario,us_clave,us_area,us_coperaciones,us_loc_id) Values (14900,1,'prueba14liq','x','Ventas','TIENDA',2)")
        Ejecutar("Insert Into Articulos (art_id,art_nombre,art_est_id,art_stock) Values (14000,'PRUEBA I14 ARTICULO',1,100)")
        ' Sales 14000 and 14001 by user 14900 total 30 and 55; 14002 by user 1 totals 20 and has
        ' its own doc, payment and estado ids.
        Ejecutar("Insert Into Ventas (ven_id,ven_fecha,ven_doc_id,ven_serie,ven_numdoc,ven_cli_id,Ven_monto,ven_us_id,ven_loc_id,ven_epag_id,ven_est_id) Values " &
                 "(14000,'2014-01-14 10:00',6,'B001','14000',14000,30,14900,2,3,4),(14001,'2014-01-14 11:00',5,'F001','14001',14000,55,14900,2,3,4)," &
                 "(14002,'2014-01-14 12:00',4,'001','14002',14000,20,1,2,1,5)")
        ' 3 x 10 = 30 and 2 x 27.5 = 55 match the sale amounts; the annulled sale has no lines, so
        ' 5 units leave warehouse 2.
        Ejecutar("Insert Into Inventario (inv_id,inv_fecha,inv_tipoInv_id,inv_Doc_id,inv_art_id,inv_cantidad,inv_precio,inv_alm_id) Values " &
                 "(14000,'2014-01-14 10:00',2,14000,14000,3,10,2),(14001,'2014-01-14 11:00',2,14001,14000,2,27.5,2)")
        ' Each valid sale is paid in full five minutes later by the same user; the annulled sale
        ' has no payment.
        Ejecutar("Insert Into Cobranza (cob_id,cob_fecha,cob_ven_id,cob_monto,cob_fpago_id,cob_us_id) Values (14000,'2014-01-14 10:05',14000,30,1,14900),(14001,'2014-01-14 11:05',14001,55,1,14900)")
    End Sub
End Class
