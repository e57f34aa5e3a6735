Imports System.IO
Imports System.Reflection

' The sales jobs from the program's start: the quick sale's order ticket, boleta and factura (FRMGeneracionTiket,
' with Frmparametros' series), the legacy sale (FRMRegistroVentas: save, lines, collect, print, invoice and its
' seven joined handlers), the corporate sale (FrmRegistroVentaNew) and the day's control (frmcontrolVentas).
Public Class VentasFlujoTests

    ''' <summary>Two articles of issue 17 with stock, and none of their earlier sales.</summary>
    Private Shared Sub Articulos()
        For Each orden In {"Delete From Cobranza Where cob_ven_id In (Select inv_Doc_id From Inventario Where inv_tipoInv_id=2 And inv_art_id In (17001,17002))",
                         "Delete From Ventas Where ven_id In (Select inv_Doc_id From Inventario Where inv_tipoInv_id=2 And inv_art_id In (17001,17002))",
                         "Delete From Ventas Where ven_id In (Select dtven_ven_id From DTVentas Where dtven_art_id In (17001,17002))",
                         "Delete From DTVentas Where dtven_art_id In (17001,17002)",
                         "Delete From Inventario Where inv_art_id In (17001,17002)",
                         "Delete From SaldoArticulo Where sald_art_id In (17001,17002)",
                         "Delete From Articulos Where art_id In (17001,17002)"}
            Ejecutar(orden)
        Next
        Ejecutar("Insert Into Articulos (art_id,art_codigo,art_nombre,art_clas_id,art_mar_id,art_um_id,art_uni_id,art_pres_id,art_est_id,art_tipo,art_precioCompra,art_precioventa,art_precioventamayor,art_precioDistribuidor,art_stock,art_stockminimo,art_alerta) Values " &
                 "(17001,'I17-001','PRUEBA I17 TINTA NEGRA',1,1,1,1,1,1,'PR',5,12.5,12,11,100,1,0),(17002,'I17-002','PRUEBA I17 PAPEL BOND',1,1,1,1,1,1,'PR',10,20,19,18,100,1,0)")
        Ejecutar("Insert Into SaldoArticulo (sald_art_id,sald_alm_id,sald_cantidad) Values (17001,1,100),(17002,1,100)")
    End Sub

    Private Shared Function Entrar() As PrineRa.MDIPrincipal
        PrineRa.modgen.seriefact = "" : PrineRa.modgen.seriebol = "" : PrineRa.modgen.serieprof = ""
        Return Programa.Entrar()
    End Function

    Private Shared Sub Tecla(control As Control, tecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New KeyEventArgs(tecla)})
        If tecla = Keys.Enter Then GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New KeyPressEventArgs(ChrW(13))})
    End Sub

    ''' <summary>Frmparametros as its user fills it: the four documents checked, the first series of each picked, Guardar.</summary>
    Private Shared Sub Parametros(p As PrineRa.Frmparametros)
        p.chkfactura.Checked = True : p.chkboleta.Checked = True : p.chkguia.Checked = True : p.chkproforma.Checked = True
        For Each combo In {p.cboimpFact, p.cboimpBoleta, p.cboimpguia, p.cboimpprof}
            combo.SelectedIndex = -1 : combo.SelectedIndex = 0
        Next
        p.cmdguardar.PerformClick()
    End Sub

    ''' <summary>A new quick sale with two lines (2 x I17-001 at 12.50, 3 x I17-002 at 20.00 = 85.00); returns its id.</summary>
    Private Shared Function VentaRapida(pos As PrineRa.FRMGeneracionTiket) As Integer
        pos.btnnuevo.PerformClick()
        Tecla(pos.txtcliente, Keys.Enter)
        Dim ven_id = CInt(pos.txtven_id.Text)
        For Each linea In {({"I17-001", "2"}), ({"I17-002", "3"})}
            pos.TxtCodigo.Text = linea(0)
            Tecla(pos.TxtCodigo, Keys.Enter)
            pos.txtcantidad.Text = linea(1)
            pos.btnagregar.PerformClick()
        Next
        Return ven_id
    End Function

    <Fact>
    Public Sub VentaRapidaPedidoImprimeTicket()
        Articulos()
        Dim principal = Entrar()
        Dim desde = Date.Now
        Dim ven_id, grande As Integer
        Dim total As String = ""
        Try
            Dim textos = Mensajes(Sub() EnDialogo(Of PrineRa.FRMGeneracionTiket)(Sub() principal.FbtnVentarapida.PerformClick(),
                Sub(pos)
                    ' A quote or a bracket typed in the search lists no article; a picked article can be unpicked.
                    For Each texto In {"PRUEBA I17 '", "PRUEBA I17 ["}
                        pos.txtarticulo.Text = texto
                        Assert.Equal(0, pos.ListBox1.Items.Count)
                    Next
                    pos.txtarticulo.Text = "PRUEBA I17 T"
                    pos.ListBox1.SelectedIndex = 0
                    pos.ListBox1.SelectedIndex = -1
                    ven_id = VentaRapida(pos)
                    Assert.Equal("85.00", pos.txtmonto.Text)
                    Assert.Equal(2, pos.DataGridView1.Rows.Count)
                    ' The stock shown is the article last entered by its code.
                    pos.btnVerstock.PerformClick()
                    Assert.Equal(17002, CInt(pos.DgvSaldos.Rows(0).Cells("ArtID").Value))
                    ' A second pending sale, a second later (adding a line picks the newest pending sale to the
                    ' second); a total of 1,000 or more is charged whole.
                    Threading.Thread.Sleep(1100)
                    pos.btnnuevo.PerformClick()
                    Tecla(pos.txtcliente, Keys.Enter)
                    grande = CInt(pos.txtven_id.Text)
                    pos.TxtCodigo.Text = "I17-002"
                    Tecla(pos.TxtCodigo, Keys.Enter)
                    pos.txtcantidad.Text = "60"
                    pos.btnagregar.PerformClick()
                    total = pos.txtmonto.Text
                    ' Each sale is picked in the pending list, the second one after the first is charged.
                    For Each id In {ven_id, grande}
                        pos.DataGridView2.CurrentCell = pos.DataGridView2.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = id).Cells(0)
                        Evento(pos.DataGridView2, "OnClick")
                        Assert.Equal(If(id = grande, "PRUEBA I17 PAPEL BOND", "PRUEBA I17 PAPEL BOND,PRUEBA I17 TINTA NEGRA"),
                                     String.Join(",", pos.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).OrderBy(Function(s) s)))
                        EnDialogo(Of PrineRa.Frmparametros)(Sub() pos.btnPedidos.PerformClick(), AddressOf Parametros)
                        Assert.Equal("VENTA COBRADA", pos.lbmensaje.Text)
                    Next
                End Sub))
            Assert.Empty(textos.Except({"Archivo creado correctamente"}))
        Finally
            principal.Dispose()
        End Try
        Assert.Equal("999", Leer("Select ven_serie From Ventas Where ven_id=@p0", ven_id))
        Assert.Equal(3, CInt(Leer("Select ven_epag_id From Ventas Where ven_id=@p0", ven_id)))
        Assert.Equal(85D, CDec(Leer("Select Sum(cob_monto) From Cobranza Where cob_ven_id=@p0", ven_id)))
        Dim ticket = Impreso(desde, "Reg: " & ven_id)
        Assert.Contains("PEDIDO", ticket)
        Assert.Contains("PRUEBA I17 TINTA NEGRA", ticket)
        Assert.Contains("PRUEBA I17 PAPEL BOND", ticket)
        Assert.Contains("85.00", ticket)
        Assert.Equal("1,200.00", total)
        Assert.Equal(1200D, CDec(Leer("Select Sum(cob_monto) From Cobranza Where cob_ven_id=@p0", grande)))
    End Sub

    Private Shared Sub Clientes()
        Ejecutar("Delete From Ventas Where ven_cli_id In (17001,17002)")
        Ejecutar("Delete From Clientes Where cli_id In (17001,17002)")
        Ejecutar("Insert Into Clientes (cli_id,cli_nombre,cli_doc,cli_direccion) Values (17001,'PRUEBA I17 COMERCIAL SAC','20617000001','Av. Prueba 170'),(17002,'PRUEBA I17 ANA TORRES','41700017','Jr. Prueba 17')")
    End Sub

    ''' <summary>From the program's start, opens CONTROL DE VENTAS and runs accion there, answering Yes to each MsgBox; returns their texts.</summary>
    Private Shared Function EnControl(accion As Action(Of PrineRa.frmcontrolVentas)) As List(Of String)
        Dim principal = Entrar()
        Try
            principal.FtnControlVentas.PerformClick()
            Dim control = Application.OpenForms.OfType(Of PrineRa.frmcontrolVentas)().Single()
            Return Contestando(DialogResult.Yes, Sub() accion(control))
        Finally
            Application.OpenForms.OfType(Of PrineRa.frmcontrolVentas)().ToList().ForEach(Sub(f) f.Dispose())
            principal.Dispose()
        End Try
    End Function

    ''' <summary>CONTROL DE VENTAS' "Ventas" door opens FRMRegistroVentas; accion runs in it.</summary>
    Private Shared Function EnRegistroVentas(accion As Action(Of PrineRa.FRMRegistroVentas)) As List(Of String)
        Return EnControl(Sub(control) EnDialogo(Of PrineRa.FRMRegistroVentas)(Sub() control.btnventas.PerformClick(), accion))
    End Function

    ''' <summary>A new sale of cliente by documento and condicion, with two lines (2 x 12.50 + 3 x 20.00 = 85.00), saved; returns its id.</summary>
    Private Shared Function NuevaVentaRegistro(rv As PrineRa.FRMRegistroVentas, cliente As String, documento As String, condicion As String) As Integer
        rv.btnnuevo.PerformClick()
        rv.cboclinombre.SelectedItem = cliente
        rv.cbodocnombre.SelectedItem = documento
        rv.cbocpagnombre.SelectedItem = condicion
        rv.btnguardar.PerformClick()
        For Each linea In {({"17001", "PRUEBA I17 TINTA NEGRA", "12.5", "2"}), ({"17002", "PRUEBA I17 PAPEL BOND", "20", "3"})}
            rv.txtart_id.Text = linea(0) : rv.txtartnombre.Text = linea(1) : rv.txtartprecioventa.Text = linea(2)
            rv.txtvencant.Text = linea(3)
            rv.btnagregar.PerformClick()
        Next
        Return CInt(rv.txtven_id.Text)
    End Function

    <Fact>
    Public Sub RegistroVentasGuardaConLineasYFactura()
        Articulos() : Clientes()
        Dim ven_id As Integer
        Dim desde = New FileInfo(LogEFacturacion).Length
        Dim textos = EnRegistroVentas(Sub(rv)
                                          ven_id = NuevaVentaRegistro(rv, "PRUEBA I17 COMERCIAL SAC", "FacturaElectronica", "Contado")
                                          Assert.Equal("85.00", rv.txtvenmonto.Text)
                                          Assert.Equal(2, rv.DataGridView1.Rows.Count)
                                          rv.btnfacturar.PerformClick()
                                          Assert.Equal("OK", rv.lblmensaje.Text)
                                      End Sub)
        Assert.Equal({"FACTURA GUARDADA EN TSUNAT"}, textos)
        Assert.Equal(85D, CDec(Leer("Select Ven_monto From Ventas Where ven_id=@p0", ven_id)))
        Assert.Equal("F001", Leer("Select ven_serie From Ventas Where ven_id=@p0", ven_id))
        Assert.Equal(17001, CInt(Leer("Select ven_cli_id From Ventas Where ven_id=@p0", ven_id)))
        Assert.Contains("El comprobante 20000000001-01-F001-" & Numero(ven_id) & " ha sido aceptado (4 lineas)", LogDesde(desde))
    End Sub

    <Fact>
    Public Sub RegistroVentasFacturarNubefactEnviaLaVentaNueva()
        Articulos() : Clientes()
        Dim ven_id As Integer
        Dim desde = New FileInfo(LogEFacturacion).Length
        Dim textos = EnRegistroVentas(Sub(rv)
                                          ven_id = NuevaVentaRegistro(rv, "PRUEBA I17 COMERCIAL SAC", "FacturaElectronica", "Contado")
                                          rv.btnfacturarNubefact.PerformClick()
                                          Assert.Contains("aceptada_por_sunat|true|", rv.lblmensaje.Text)
                                      End Sub)
        Assert.Equal({"FACTURA GUARDADA EN TSUNAT"}, textos)
        Assert.Equal(1, CInt(Leer("Select count(*) From Ventas Where ven_cli_id=17001")))
        Assert.Equal("F001", Leer("Select ven_serie From Ventas Where ven_id=@p0", ven_id))
        Dim envio = LogDesde(desde)
        Assert.Contains("PRUEBA I17 TINTA NEGRA", envio)
        Assert.Contains("PRUEBA I17 PAPEL BOND", envio)
    End Sub

    ''' <summary>The sale's number as the e-invoice names it, padded to 8 digits.</summary>
    Private Shared Function Numero(ven_id As Integer) As String
        Return Strings.Right("00000000" & CStr(Leer("Select ven_numdoc From Ventas Where ven_id=@p0", ven_id)), 8)
    End Function

    <Fact>
    Public Sub RegistroVentasFacturaConRetencionConDetraccionYBoleta()
        Articulos() : Clientes()
        Dim retencion, detraccion, boleta As Integer
        Dim desde = New FileInfo(LogEFacturacion).Length
        Dim textos = EnRegistroVentas(Sub(rv)
                             retencion = NuevaVentaRegistro(rv, "PRUEBA I17 COMERCIAL SAC", "FacturaElectronica", "Credito 30 dias")
                             rv.optcreditoCR.Checked = True
                             Assert.Contains("RETENCION ..(3%) S/.: 2.55", rv.txtcomentario.Text)
                             rv.btnFacturarOBS.PerformClick()
                             Assert.Equal("OK", rv.lblmensaje.Text)
                             detraccion = NuevaVentaRegistro(rv, "PRUEBA I17 COMERCIAL SAC", "FacturaElectronica", "Credito 30 dias")
                             rv.optCreditoCD.Checked = True
                             rv.btnfacturaDet.PerformClick()
                             Assert.Equal("OK", rv.lblmensaje.Text)
                             boleta = NuevaVentaRegistro(rv, "PRUEBA I17 ANA TORRES", "BoletaElectronica", "Contado")
                             rv.btnfacturar.PerformClick()
                             Assert.Equal("OK", rv.lblmensaje.Text)
                         End Sub)
        Assert.Equal({"FACTURA GUARDADA EN TSUNAT", "FACTURA GUARDADA EN TSUNAT", "FACTURA GUARDADA EN TSUNAT"}, textos)
        Dim log = LogDesde(desde)
        Assert.Contains("20000000001-01-F001-" & Numero(retencion) & " ha sido aceptado (5 lineas)", log)
        Assert.Contains("20000000001-01-F001-" & Numero(detraccion) & " ha sido aceptado (5 lineas)", log)
        Assert.Contains("20000000001-03-B001-" & Numero(boleta) & " ha sido aceptado (4 lineas)", log)
        Assert.Equal(1, CInt(Leer("Select count(*) From TSunat Where Estado=@p0 And C0='2000'", retencion)))
        Assert.Equal(1, CInt(Leer("Select count(*) From TSunat Where Estado=@p0 And C0='2006'", detraccion)))
        Assert.Equal(30, CInt(Leer("Select DateDiff(ven_FechaVcto, ven_fecha) From Ventas Where ven_id=@p0", retencion)))
    End Sub

    <Fact>
    Public Sub RegistroVentasRevisaDocumentoYCantidad()
        Articulos() : Clientes()
        Dim textos = EnRegistroVentas(Sub(rv)
                                          rv.btnnuevo.PerformClick()
                                          rv.cboclinombre.SelectedItem = "PRUEBA I17 ANA TORRES"
                                          rv.cbodocnombre.SelectedItem = "FacturaElectronica"
                                          rv.cbocpagnombre.SelectedItem = "Contado"
                                          rv.btnguardar.PerformClick()
                                          Assert.True(rv.btnguardar.Enabled)
                                          rv.cboclinombre.SelectedItem = "PRUEBA I17 COMERCIAL SAC"
                                          rv.btnguardar.PerformClick()
                                          rv.txtart_id.Text = "17001" : rv.txtartprecioventa.Text = "12.5"
                                          rv.txtvencant.Text = "0"
                                          Assert.False(rv.btnagregar.Enabled)
                                      End Sub)
        Assert.Equal({"El numero de documento no es correcto"}, textos)
        Assert.Equal(0, CInt(Leer("Select count(*) From Ventas Where ven_cli_id=17002")))
        Assert.Equal(0, CInt(Leer("Select count(*) From Inventario Where inv_art_id=17001")))
    End Sub

    <Fact>
    Public Sub CobranzaDaSerieYNumeroYCobra()
        Articulos() : Clientes()
        Dim ven_id As Integer
        Dim textos = EnControl(Sub(control)
                                   EnDialogo(Of PrineRa.FRMRegistroVentas)(Sub() control.btnventas.PerformClick(),
                                       Sub(rv) ven_id = NuevaVentaRegistro(rv, "PRUEBA I17 COMERCIAL SAC", "Factura", "Contado"))
                                   EnDialogo(Of PrineRa.FRMCobranzaVenta)(Sub() control.btncobrar.PerformClick(),
                                       Sub(cob)
                                           cob.txtven_id.Text = CStr(ven_id)
                                           Tecla(cob.txtven_id, Keys.Enter)
                                           Assert.Equal(85D, CDec(cob.txtvenmonto.Text))
                                           EnDialogo(Of PrineRa.Frmparametros)(Sub() cob.btnconfirmar.PerformClick(), AddressOf Parametros)
                                           Assert.Equal("F001", cob.txtserie.Text)
                                           cob.cbofpagonombre.SelectedItem = "EFECTIVO"
                                           cob.btncobro.PerformClick()
                                           Assert.Equal("Cancelado Total", cob.txtestadopago.Text)
                                       End Sub)
                               End Sub)
        Assert.Equal({"Esta seguro de generar la cobranza del documento?"}, textos.Except({"Archivo creado correctamente"}))
        Assert.Equal("F001", Leer("Select ven_serie From Ventas Where ven_id=@p0", ven_id))
        Assert.Equal(6, CInt(Leer("Select ven_est_id From Ventas Where ven_id=@p0", ven_id)))
        Assert.Equal(85D, CDec(Leer("Select cob_monto From Cobranza Where cob_ven_id=@p0", ven_id)))
        Assert.Equal(1, CInt(Leer("Select cob_fpago_id From Cobranza Where cob_ven_id=@p0", ven_id)))
    End Sub

    <Fact>
    Public Sub RegistroVentasImprimeSusLineas()
        Articulos() : Clientes()
        Dim hoja As String = ""
        EnRegistroVentas(Sub(rv)
                             NuevaVentaRegistro(rv, "PRUEBA I17 COMERCIAL SAC", "Factura", "Contado")
                             rv.btnimprimir.PerformClick()
                             Dim rep = Application.OpenForms.OfType(Of PrineRa.REPRegVentas)().Single()
                             hoja = rep.ReportViewer1.Controls.OfType(Of TextBox)().Single().Text
                             rep.Dispose()
                         End Sub)
        Assert.Contains("PRUEBA I17 COMERCIAL SAC", hoja)
        Assert.Contains("PRUEBA I17 TINTA NEGRA", hoja)
        Assert.Contains("PRUEBA I17 PAPEL BOND", hoja)
        Assert.Contains("85.00", hoja)
    End Sub

    <Fact>
    Public Sub RegistroVentasPdfGuiaYCamposDeArticulo()
        Articulos() : Clientes()
        Dim ven_id As Integer
        Dim desde = New FileInfo(LogEFacturacion).Length
        Dim archivo = NavegadorQueGuarda("prinera-venta-22.pdf")
        Dim textos = EnRegistroVentas(Sub(rv)
                                          ven_id = NuevaVentaRegistro(rv, "PRUEBA I17 COMERCIAL SAC", "FacturaElectronica", "Contado")
                                          ' The lines' cell clicks and the article boxes' changes leave the sale as it is.
                                          GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(rv.DataGridView1, {New DataGridViewCellEventArgs(1, 0)})
                                          rv.txtart_id.Text = "17002" : rv.txtartnombre.Text = "PRUEBA I17 PAPEL BOND"
                                          Assert.Equal(2, rv.DataGridView1.Rows.Count)
                                          rv.btnfacturar.PerformClick()
                                          rv.btn.PerformClick()
                                          Assert.StartsWith("http", rv.lblmensaje.Text)
                                          EnDialogo(Of PrineRa.FRMGuiaDeRemision)(Sub() rv.btngenerarguia.PerformClick(),
                                                                                  Sub(guia) Assert.Equal(CStr(ven_id), guia.txtguia_ven_id.Text))
                                      End Sub)
        Assert.Contains("getPdfURL", LogDesde(desde))
        Assert.Contains("F001", LogDesde(desde))
        Assert.Equal(85D, CDec(Leer("Select Ven_monto From Ventas Where ven_id=@p0", ven_id)))
        Assert.StartsWith("%PDF", Guardado(archivo))
    End Sub

    ''' <summary>From the program's start, the corporate list's "Nuevo" opens FrmRegistroVentaNew; accion runs in it, answering Yes to each MsgBox.</summary>
    Private Shared Function EnVentaCorporativa(accion As Action(Of PrineRa.FrmRegistroVentaNew)) As List(Of String)
        Dim principal = Entrar()
        Try
            principal.Fbtnventacoorp.PerformClick()
            Dim lista = principal.PanelContenedor.Controls.OfType(Of PrineRa.FrmVentaCorporativa)().Single()
            Return Contestando(DialogResult.Yes, Sub()
                             lista.btnNuevo.PerformClick()
                             accion(Application.OpenForms.OfType(Of PrineRa.FrmRegistroVentaNew)().Single())
                         End Sub)
        Finally
            Application.OpenForms.OfType(Of PrineRa.FrmRegistroVentaNew)().ToList().ForEach(Sub(f) f.Dispose())
            principal.Dispose()
        End Try
    End Function

    ''' <summary>A corporate sale of cliente by factura electrónica, Contado, store 1, with two lines (2 x 12.50 + 3 x 20.00), saved; returns its id.</summary>
    Private Shared Function NuevaVentaCorporativa(v As PrineRa.FrmRegistroVentaNew, cliente As String) As Integer
        v.btnnuevo.PerformClick()
        v.TxtCliente.Text = cliente
        Evento(v.TxtCliente, "OnValidated")
        v.CboTipoDocumento.SelectedValue = 5
        v.CboCondicionPago.SelectedValue = 1
        v.CboAlmacen.SelectedValue = 1
        For Each linea In {({"17001", "PRUEBA I17 TINTA NEGRA", "12.5", "2"}), ({"17002", "PRUEBA I17 PAPEL BOND", "20", "3"})}
            v.txtart_id.Text = linea(0) : v.txtartnombre.Text = linea(1) : v.txtartprecioventa.Text = linea(2) : v.txtcosto.Text = "5"
            v.TxtCantidad.Text = linea(3)
            v.btnagregar.PerformClick()
        Next
        v.btnguardar.PerformClick()
        Return CInt(v.txtVentaID.Text)
    End Function

    <Fact>
    Public Sub VentaCorporativaGuardaConfirmaFacturaYElimina()
        Articulos() : Clientes()
        Dim facturada, eliminada As Integer
        Dim textos = EnVentaCorporativa(Sub(v)
                                            facturada = NuevaVentaCorporativa(v, "PRUEBA I17 COMERCIAL SAC")
                                            Assert.Equal("85.00", v.TxtTotal.Text)
                                            v.btnconfirmar.PerformClick()
                                            Assert.Equal("CONFIRMADO", v.TxtEstadoVenta.Text)
                                            v.CboTipoDocumento.SelectedValue = 5
                                            v.btnFacturar.PerformClick()
                                            Assert.Equal("F001", v.txtserie.Text)
                                            eliminada = NuevaVentaCorporativa(v, "PRUEBA I17 COMERCIAL SAC")
                                            v.btneliminar.PerformClick()
                                        End Sub)
        Assert.Equal({"La venta fue registrada correctamente.", "¿Desea confirmar la venta Nº " & facturada & "?", "La venta fue confirmada correctamente.",
                      "¿Desea facturar esta venta?", "La venta fue facturada correctamente.",
                      "La venta fue registrada correctamente.", "¿Desea eliminar la venta Nº " & eliminada & "?", "La venta fue eliminada correctamente."}, textos)
        Assert.Equal("Facturado", Leer("Select e.est_nombre From Ventas v Join Estado e On e.est_id=v.ven_est_id Where v.ven_id=@p0", facturada))
        Assert.Equal("F001", Leer("Select ven_serie From Ventas Where ven_id=@p0", facturada))
        Assert.Equal(2, CInt(Leer("Select count(*) From DTVentas Where dtven_ven_id=@p0", facturada)))
        Assert.Equal(85D, CDec(Leer("Select Ven_monto From Ventas Where ven_id=@p0", facturada)))
        Assert.Equal(0, CInt(Leer("Select count(*) From Ventas Where ven_id=@p0", eliminada)))
    End Sub

    <Fact>
    Public Sub VentaCorporativaPideClienteYLineas()
        Articulos() : Clientes()
        Dim textos = EnVentaCorporativa(Sub(v)
                                            v.btnnuevo.PerformClick()
                                            v.CboCondicionPago.SelectedValue = 1
                                            v.CboAlmacen.SelectedValue = 1
                                            v.btnguardar.PerformClick()
                                            v.TxtCliente.Text = "PRUEBA I17 COMERCIAL SAC"
                                            Evento(v.TxtCliente, "OnValidated")
                                            v.btnguardar.PerformClick()
                                            v.txtart_id.Text = "17001" : v.txtartprecioventa.Text = "12.5" : v.txtcosto.Text = "5"
                                            v.TxtCantidad.Text = "0"
                                            Assert.False(v.btnagregar.Enabled)
                                        End Sub)
        Assert.Equal({"Seleccione un cliente.", "Debe agregar al menos un artículo."}, textos)
        Assert.Equal(0, CInt(Leer("Select count(*) From Ventas Where ven_cli_id=17001")))
    End Sub

    <Fact>
    Public Sub VentaRapidaRevisaCantidadYLineas()
        Articulos()
        Dim principal = Entrar()
        Dim ven_id As Integer
        Try
            Dim textos = Mensajes(Sub() EnDialogo(Of PrineRa.FRMGeneracionTiket)(Sub() principal.FbtnVentarapida.PerformClick(),
                Sub(pos)
                    pos.btnnuevo.PerformClick()
                    Tecla(pos.txtcliente, Keys.Enter)
                    ven_id = CInt(pos.txtven_id.Text)
                    PrineRa.modgen.serieprof = "999"
                    pos.txtmonto.Text = "1"
                    pos.btnPedidos.PerformClick()
                    pos.TxtCodigo.Text = "I17-001"
                    Tecla(pos.TxtCodigo, Keys.Enter)
                    pos.txtcantidad.Text = "0"
                    Tecla(pos.txtcantidad, Keys.Enter)
                    pos.TxtCodigo.Text = "NOEXISTE"
                    Tecla(pos.TxtCodigo, Keys.Enter)
                End Sub))
            Assert.Equal({"No se detectan detalles para la Venta, consulte con sistemas", "La cantidad o Importe no es valido", "El codigo ingresado no existe en la BD"}, textos)
        Finally
            principal.Dispose()
        End Try
        Assert.Equal(0, CInt(Leer("Select count(*) From Inventario Where inv_tipoInv_id=2 And inv_Doc_id=@p0", ven_id)))
        Ejecutar("Delete From Ventas Where ven_id=@p0", ven_id)
    End Sub

    <Fact>
    Public Sub RegistroVentasCerrarVuelveAlControlYSeAbreOtraVez()
        Dim cerradas As Integer
        EnControl(Sub(control)
                      For vez = 1 To 2
                          ConTimer(Function()
                                       Dim rv = Application.OpenForms.OfType(Of PrineRa.FRMRegistroVentas)().FirstOrDefault(Function(f) f.Visible)
                                       If rv Is Nothing Then Return False
                                       rv.btncerrar.PerformClick()
                                       cerradas += 1
                                       Return True
                                   End Function, Sub() control.btnventas.PerformClick())
                      Next
                  End Sub)
        Assert.Equal(2, cerradas)
    End Sub

    <Fact>
    Public Sub ControlVentasListaLasVentasDelDia()
        Articulos() : Clientes()
        Dim ven_id As Integer
        EnControl(Sub(control)
                      EnDialogo(Of PrineRa.FRMRegistroVentas)(Sub() control.btnventas.PerformClick(),
                          Sub(rv) ven_id = NuevaVentaRegistro(rv, "PRUEBA I17 ANA TORRES", "Factura", "Contado"))
                      control.DtFEcha.Value = Date.Today
                      control.btnverventas.PerformClick()
                      Dim fila = control.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = ven_id)
                      Assert.Equal("PRUEBA I17 ANA TORRES", fila.Cells("Cliente").Value)
                      Assert.Equal(85D, CDec(fila.Cells("Monto").Value))
                      EnDialogo(Of PrineRa.FRMGeneracionTiket)(Sub() control.btnventascaja.PerformClick(),
                                                               Sub(pos) Assert.Equal("NUEVA PROFORMA", pos.lbmensaje.Text))
                  End Sub)
    End Sub

End Class
