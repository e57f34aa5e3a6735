
' Clients (FRMRegistroCliente, frmClientes), the lookup tables (FrmMarca, FrmUnidadMedida, FRMModeloBuses) and the article search of stock entries.
Public Class MaestrosTests

    ''' <summary>
    ''' The form fills the name and address from the RUC by itself; the test expects one new
    ''' Clientes row that joins those values with the telephone typed in.
    ''' </summary>
    <Fact>
    Public Sub RegistroDeClienteConRucConocidoTraeElNombreYGuarda()
        Preparar()
        Const ruc = "20481739021"
        ' Counting before and after, instead of clearing the table, lets this run more than once,
        ' since each run adds one row for the same RUC.
        Dim antes = CInt(Leer("Select count(*) From Clientes Where cli_doc=@p0", ruc))
        Dim nombre As String = Nothing
        ' As FRMGeneracionTiket and FrmventaElectronica open it for a number not in Clientes.
        Dim textos = Mensajes(Sub() EnDialogo(Of PrineRa.FRMRegistroCliente)(
            Sub()
                ' ruccliente is set on the default instance before ShowDialog, which blocks until
                ' EnDialogo's timer finds that visible form, runs the second lambda and closes it.
                PrineRa.My.MyProject.Forms.FRMRegistroCliente.ruccliente = ruc
                PrineRa.My.MyProject.Forms.FRMRegistroCliente.ShowDialog()
            End Sub,
            Sub(frm)
                ' Read before Guardar, so this is what the form loaded for the RUC and not what
                ' saving left.
                nombre = frm.txtnombre.Text
                frm.txttelefono.Text = "044940001"
                frm.btnGuardar.PerformClick()
            End Sub))
        ' Disposing the default instance makes the next use of My.Forms.FRMRegistroCliente build a
        ' new form instead of reusing this one.
        PrineRa.My.MyProject.Forms.FRMRegistroCliente.Dispose()
        Assert.Empty(textos)
        Assert.Equal("AGROINDUSTRIAS VALLE NORTE S.A.C.", nombre)
        Assert.Equal(antes + 1, CInt(Leer("Select count(*) From Clientes Where cli_doc=@p0", ruc)))
        ' Order by cli_id desc reads the newest row, the one this run added, when earlier runs
        ' left other rows with the same RUC.
        Assert.Equal("AGROINDUSTRIAS VALLE NORTE S.A.C.|CAL. LAS GARDENIAS NRO. 118 LA LIBERTAD - TRUJILLO - TRUJILLO|044940001",
                     Leer("Select cli_nombre + '|' + cli_direccion + '|' + cli_telefono From Clientes Where cli_doc=@p0 Order by cli_id desc", ruc))
    End Sub

    <Fact>
    Public Sub RegistroDeClienteConRucDesconocidoYSinNombreNoGuarda()
        Preparar()
        Const ruc = "20999999991"
        Dim antes = CInt(Leer("Select count(*) From Clientes Where cli_doc=@p0", ruc))
        ' A new instance, not the default one, with ruccliente set before Show, so the not-found
        ' message comes while the form opens.
        Dim frm As New PrineRa.FRMRegistroCliente With {.ruccliente = ruc}
        Try
            Assert.Equal({"No se encontro el RUC " & ruc}, Mensajes(Sub() frm.Show()))
            Assert.Equal("", frm.txtnombre.Text)
            ' Guardar with the name still empty must give only this prompt and write nothing,
            ' which the count after Finally checks.
            Assert.Equal({"Ingrese el RUC/DNI y el nombre del cliente"}, Mensajes(Sub() frm.btnGuardar.PerformClick()))
        Finally
            frm.Dispose()
        End Try
        Assert.Equal(antes, CInt(Leer("Select count(*) From Clientes Where cli_doc=@p0", ruc)))
    End Sub

    <Fact>
    Public Sub ClienteNuevoYModificado()
        Preparar()
        ' Removes what earlier runs saved, so the count of 1 at the end proves Modificar updated
        ' the row instead of adding another.
        Ejecutar("Delete From Clientes Where cli_nombre=@p0", "PRUEBA MAE CLIENTE")
        Dim frm As New PrineRa.frmClientes
        Try
            frm.Show()
            frm.btnNuevo.PerformClick()
            frm.txtnombre.Text = "PRUEBA MAE CLIENTE"
            frm.txtdoc.Text = "20100940011"
            frm.txtdireccion.Text = "Av. Prueba 940"
            frm.txttelefono.Text = "014009400"
            Assert.Empty(Mensajes(Sub() frm.btnGuardar.PerformClick()))
            ' The row is found by every typed value plus cli_estado 'Activo', which the test never
            ' typed.
            Dim id = CInt(Leer("Select cli_id From Clientes Where cli_nombre=@p0 And cli_doc='20100940011' And cli_direccion='Av. Prueba 940' And cli_estado='Activo'", "PRUEBA MAE CLIENTE"))

            ' Typing in txtBuscar filters the list, and the test expects the match to be selected,
            ' so lblid shows the id just read.
            frm.txtBuscar.Text = "PRUEBA MAE CLIENTE"
            Assert.Equal(CStr(id), frm.lblid.Text)
            frm.btnModificar.PerformClick()
            frm.txttelefono.Text = "987009400"
            Assert.Empty(Mensajes(Sub() frm.btnGuardar.PerformClick()))
        Finally
            frm.Dispose()
        End Try
        Assert.Equal("987009400|Av. Prueba 940", Leer("Select cli_telefono + '|' + cli_direccion From Clientes Where cli_nombre=@p0", "PRUEBA MAE CLIENTE"))
        Assert.Equal(1, CInt(Leer("Select count(*) From Clientes Where cli_nombre=@p0", "PRUEBA MAE CLIENTE")))
    End Sub

    <Fact>
    Public Sub MarcaYUnidadNuevasDesdeProducto()
        Preparar()
        ' Names from earlier runs are deleted, so the single-value Leer calls at the end find only
        ' this run's rows.
        Ejecutar("Delete From Marcas Where Mar_Nombre=@p0", "PRUEBA MAE MARCA")
        Ejecutar("Delete From UnidadMedida Where unim_nombre=@p0", "PRUEBA MAE UNIDAD")
        Dim producto As New PrineRa.FrmProducto
        Dim marca As String = Nothing, unidad As String = Nothing
        Try
            Assert.Empty(Mensajes(AddressOf producto.Show))
            Dim textos = Mensajes(Sub()
                                      ' Both EnDialogo calls sit inside one Mensajes. EnDialogo
                                      ' waits while any MsgBox is open, and Mensajes' timer closes
                                      ' those, so a message from either dialog can't stall the
                                      ' other.
                                      EnDialogo(Of PrineRa.FrmMarca)(Sub() producto.btnNuevaMarca.PerformClick(),
                                                                     Sub(frm)
                                                                         frm.BtnNuevo.PerformClick()
                                                                         frm.TxtNombre.Text = "PRUEBA MAE MARCA"
                                                                         frm.BtnGuardar.PerformClick()
                                                                         ' Read after Guardar: the id the form shows for the
                                                                         ' new brand must equal mar_id in Marcas.
                                                                         marca = frm.TxtId.Text
                                                                     End Sub)
                                      EnDialogo(Of PrineRa.FrmUnidadMedida)(Sub() producto.Btnunidadmed.PerformClick(),
                                                                            Sub(frm)
                                                                                frm.BtnNuevo.PerformClick()
                                                                                frm.TxtNombre.Text = "PRUEBA MAE UNIDAD"
                                                                                frm.BtnGuardar.PerformClick()
                                                                                unidad = frm.TxtId.Text
                                                                            End Sub)
                                  End Sub)
            Assert.Empty(textos)
        Finally
            ' Disposing also runs under Mensajes, so any MsgBox it raises is closed instead of
            ' waiting for a click.
            Mensajes(AddressOf producto.Dispose)
        End Try
        Assert.Equal(marca, CStr(Leer("Select mar_id From Marcas Where Mar_Nombre=@p0", "PRUEBA MAE MARCA")))
        Assert.Equal(unidad, CStr(Leer("Select unim_id From UnidadMedida Where unim_nombre=@p0", "PRUEBA MAE UNIDAD")))
    End Sub

    <Fact>
    Public Sub ModeloNuevoDesdeRegistroDeUnidades()
        Preparar()
        Ejecutar("Delete From ModeloBus Where mod_nombre=@p0", "PRUEBA MAE MODELO")
        Dim unidades As New PrineRa.FRMRegistroUnidades
        Try
            unidades.Show()
            unidades.btnnuevo.PerformClick()
            ' The caller shows the default instance without waiting for it.
            unidades.btnmodelo.PerformClick()
            ' The click already showed this form without waiting, so the test takes the default
            ' instance and drives it directly, without EnDialogo.
            Dim frm = PrineRa.My.MyProject.Forms.FRMModeloBuses
            Assert.True(frm.Visible)
            frm.BtnNuevo.PerformClick()
            frm.TxtNombre.Text = "PRUEBA MAE MODELO"
            Assert.Empty(Mensajes(Sub() frm.BtnGuardar.PerformClick()))
            Assert.Equal(frm.TxtId.Text, CStr(Leer("Select mod_id From ModeloBus Where mod_nombre=@p0", "PRUEBA MAE MODELO")))
            ' Column 1 of the grid holds the model name, and the new model must be listed right
            ' after saving.
            Assert.Contains("PRUEBA MAE MODELO", frm.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)))
        Finally
            ' The default model form was opened apart from unidades, so it is disposed on its own.
            PrineRa.My.MyProject.Forms.FRMModeloBuses.Dispose()
            unidades.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub IngresoNuevoBuscaElArticuloYLoLlevaALaAsignacion()
        Preparar()
        ' Article 9400 is rewritten with purchase price 8.5 and stock 40, which the assignment
        ' screen must show as 8.5000 and 40.00.
        Ejecutar("Delete From Articulos Where art_id=9400")
        Ejecutar("Insert Into Articulos (art_id,art_codigo,art_nombre,art_est_id,art_precioCompra,art_precioventa,art_stock) Values (9400,'MAE9400',@p0,1,8.5,12.5,40)", "PRUEBA MAE ARTICULO")
        Dim movimientos As New PrineRa.FrmMovInventario
        Dim tipos As List(Of String) = Nothing
        Dim elegido As String = Nothing
        Try
            movimientos.Show()
            Dim textos = Mensajes(Sub() EnDialogo(Of PrineRa.FrmAsignacionArticulos)(
                Sub() movimientos.btnagregarinput.PerformClick(),
                Sub(asigna)
                    asigna.BntNuevo.PerformClick()
                    ' The movement types are read after Nuevo, when the combo holds the choices
                    ' for a new entry.
                    tipos = asigna.CboMovimiento.Items.Cast(Of Object)().Select(Function(x) CStr(x)).ToList()
                    EnDialogo(Of PrineRa.FRMBuscarArticulo)(
                        Sub() Evento(asigna.Txtart_id, "OnDoubleClick"),
                        Sub(busca)
                            busca.txtdato.Text = "PRUEBA MAE ARTICULO"
                            ' The search text leaves the test article in the first row;
                            ' double-clicking it must hand code, name, cost and stock back to
                            ' asigna.
                            busca.DataGridView1.CurrentCell = busca.DataGridView1(0, 0)
                            Evento(busca.DataGridView1, "OnDoubleClick")
                        End Sub)
                    elegido = String.Join("|", asigna.Txtart_id.Text, asigna.TxtArticulo.Text, asigna.txtcosto.Text, asigna.txtstock.Text)
                End Sub))
            Assert.Empty(textos)
        Finally
            movimientos.Dispose()
        End Try
        ' Entry types other than purchases (codSunat 02).
        Assert.Contains("Ingreso por ajuste", tipos)
        Assert.DoesNotContain("Compras", tipos)
        Assert.DoesNotContain("Salida por ajuste", tipos)
        Assert.Equal("9400|PRUEBA MAE ARTICULO|8.5000|40.00", elegido)
    End Sub

    <Fact>
    Public Sub MovimientoDelDiaSeAbreConSusLineas()
        Preparar()
        ' Inventario rows name movement 9400 and article 9401 by id, so they are deleted first;
        ' each run starts from the same three records.
        Ejecutar("Delete From Inventario Where inv_Doc_id=9400")
        Ejecutar("Delete From MovInventario Where movinv_id=9400")
        Ejecutar("Delete From Articulos Where art_id=9401")
        Ejecutar("Insert Into Articulos (art_id,art_codigo,art_nombre,art_est_id,art_precioCompra,art_precioventa,art_stock) Values (9401,'MAE9401',@p0,1,2,3,0)", "PRUEBA MAE MOVIDO")
        Dim tipo = Leer("Select TipoInv_id From TipoInventario Where TipoInv_Nombre=@p0", "Ingreso por ajuste")
        ' The movement is dated Date.Now, so it falls in the day's list the form opens with; the
        ' assertion expects warehouse 2 to show as AlmacenCentral.
        Ejecutar("Insert Into MovInventario (movinv_id,movinv_fecha,movinv_tipoinv_id,movinv_numdoc,movinv_almO_id) Values (9400,@p0,@p1,'G-9400',2)", Date.Now, tipo)
        Ejecutar("Insert Into Inventario (inv_fecha,inv_tipoInv_id,inv_Doc_id,inv_art_id,inv_cantidad,inv_precio) Values (@p0,@p1,9400,9401,5,2)", Date.Now, tipo)
        Dim movimientos As New PrineRa.FrmMovInventario
        Dim abierto As String = Nothing
        Try
            movimientos.Show()
            ' The row is found by its first cell, the movement id, since other movements of the
            ' day may be listed too.
            Dim fila = movimientos.DgvGuiaSalida.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = "9400")
            movimientos.DgvGuiaSalida.CurrentCell = fila.Cells(1)
            EnDialogo(Of PrineRa.FrmAsignacionArticulos)(Sub() Evento(movimientos.DgvGuiaSalida, "OnDoubleClick"),
                                                         Sub(asigna) abierto = String.Join("|", asigna.lblid.Text, asigna.TxtNroDoc.Text, asigna.Cboalmacen.Text, asigna.lstVdetalle.Items.Count))
        Finally
            movimientos.Dispose()
        End Try
        ' lblid, document number, warehouse and one detail line, which comes from the single
        ' Inventario row inserted above.
        Assert.Equal("9400|G-9400|AlmacenCentral|1", abierto)
    End Sub

End Class
