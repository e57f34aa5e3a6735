Imports System.IO
Imports System.Reflection

' The e-invoicing screens' jobs (issue 18): selling with a boleta or factura electrónica (frmventaElectronica),
' credit notes (FrmNotaCredito, FrmControlNC), voids (FrmFacturacionSUNAT) and their control (FrmControlfacturasvb).
Public Class FacturacionFlujoTests

    ''' <summary>Logs in as the program starts; clients and articles PRUEBA I18, their earlier sales removed.</summary>
    Private Shared Function Entrar() As PrineRa.MDIPrincipal
        Preparar()
        Dim clientes = "(Select cli_id From Clientes Where cli_id In (18001,18002) Or cli_doc='20481739021')"
        Dim ventas = "(Select ven_id From Ventas Where ven_cli_id In " & clientes & ")"
        For Each orden In {"Delete From Cobranza Where cob_ven_id In " & ventas, "Delete From Inventario Where inv_tipoInv_id=2 And inv_Doc_id In " & ventas,
                         "Delete From NUBEFACT Where Estado In " & ventas, "Delete From NUBEFACT_ITEMS Where Estado In " & ventas,
                         "Delete From TSunat Where Estado In " & ventas, "Delete From NotaCredito Where nc_ven_id In " & ventas,
                         "Delete From Ventas Where ven_cli_id In " & clientes, "Delete From Clientes Where cli_id In (18001,18002) Or cli_doc='20481739021'",
                         "Delete From SaldoArticulo Where sald_art_id In (18001,18002)", "Delete From Articulos Where art_id In (18001,18002)"}
            Ejecutar(orden)
        Next
        Ejecutar("Insert Into Clientes (cli_id,cli_nombre,cli_doc,cli_direccion,Cli_contacto,cli_telefono,cli_correo,cli_estado) Values " &
                 "(18001,'PRUEBA I18 FACTURAS SAC','20180001801','Av. Prueba 18','','','','Activo'),(18002,'PRUEBA I18 JUAN BOLETA','18000180','Jr. Prueba 18','','','','Activo')")
        Ejecutar("Insert Into Articulos (art_id,art_codigo,art_nombre,art_clas_id,art_mar_id,art_um_id,art_uni_id,art_pres_id,art_est_id,art_tipo,art_precioCompra,art_precioventa,art_precioventamayor,art_precioDistribuidor,art_stock,art_stockminimo,art_alerta) Values " &
                 "(18001,'I18-0001','PRUEBA I18 CUADERNO',1,1,1,1,1,1,'PR',5,11.8,10,9,500,1,0),(18002,'I18-0002','PRUEBA I18 PLUMON',1,1,1,1,1,1,'PR',2,5.9,5,4,500,1,0)")
        Ejecutar("Insert Into SaldoArticulo (sald_art_id,sald_alm_id,sald_cantidad,sald_costo) Values (18001,1,500,5),(18002,1,500,2)")
        Dim principal As PrineRa.MDIPrincipal = Nothing
        Dim textos = Mensajes(Sub() principal = Programa.Entrar())
        Assert.Empty(textos)
        Return principal
    End Function

    Private Shared Sub Tecla(control As Control, tecla As Char)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New KeyPressEventArgs(tecla)})
    End Sub

    Private Shared Sub TeclaAbajo(control As Control, tecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New KeyEventArgs(tecla)})
    End Sub

    ''' <summary>frmventaElectronica as frmcontrolVentas' "Venta Electronica" opens it.</summary>
    Private Shared Function AbrirVentaElectronica() As PrineRa.FrmventaElectronica
        Dim control As PrineRa.frmcontrolVentas = PrineRa.My.MyProject.Forms.frmcontrolVentas
        control.Show()
        control.btnventaelectronica.PerformClick()
        Return Application.OpenForms.OfType(Of PrineRa.FrmventaElectronica)().Single()
    End Function

    ''' <summary>frmventaElectronica as frmcontrolVentas opens it, with a new sale to ruc of the lines (code, quantity).</summary>
    Private Shared Function VentaElectronica(ruc As String, ParamArray lineas As String()) As PrineRa.FrmventaElectronica
        Dim frm = AbrirVentaElectronica()
        frm.btnfactura.PerformClick()
        frm.txtruc.Text = ruc
        Tecla(frm.txtruc, ChrW(13))
        Tecla(frm.txtcliente, ChrW(13))
        ' The user's own sale is picked in the list of pending sales (other sales of the user may be newer).
        Dim ven_id = CInt(Leer("Select max(ven_id) From Ventas v Join Clientes c On c.cli_id=v.ven_cli_id Where c.cli_doc=@p0", ruc))
        frm.DataGridView2.CurrentCell = frm.DataGridView2.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = ven_id).Cells(0)
        For i = 0 To lineas.Length - 1 Step 2
            frm.TxtCodigo.Text = lineas(i)
            TeclaAbajo(frm.TxtCodigo, Keys.Enter)
            frm.txtcantidad.Text = lineas(i + 1)
            Tecla(frm.txtcantidad, ChrW(13))
        Next
        Return frm
    End Function

    <Fact>
    Public Sub VentaConBoletaYFacturaElectronica()
        Dim principal = Entrar()
        Try
            Dim casos = {New With {.Ruc = "18000180", .Serie = "B001", .Tipo = "03", .Titulo = "BOLETA ELECTRONICA", .Venta = 0},
                         New With {.Ruc = "20180001801", .Serie = "F001", .Tipo = "01", .Titulo = "FACTURA ELECTRONICA", .Venta = 0}}
            Dim frm As PrineRa.FrmventaElectronica = Nothing
            For Each caso In casos
                ' Adding a line relists the pending sales, newest first to the second, and picks the first.
                Threading.Thread.Sleep(1100)
                frm = VentaElectronica(caso.Ruc, "I18-0001", "2", "I18-0002", "1")
                caso.Venta = CInt(frm.txtven_id.Text)
            Next
            ' The stock shown is the article last entered by its code; a bracket typed in the search lists none.
            frm.Btnverstock.PerformClick()
            Assert.Equal(18002, CInt(frm.DgvSaldos.Rows(0).Cells("ArtID").Value))
            frm.txtarticulo.Text = "PRUEBA I18 ["
            Assert.Equal(0, frm.ListBox1.Items.Count)
            ' Both sales pending: each is picked in the list, the second one after the first is charged.
            For Each caso In casos
                Dim desde = New FileInfo(LogEFacturacion).Length
                Dim hora = Date.Now.AddSeconds(-1)
                Dim ven_id = caso.Venta
                frm.DataGridView2.CurrentCell = frm.DataGridView2.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = ven_id).Cells(0)
                Evento(frm.DataGridView2, "OnClick")
                Assert.Equal("PRUEBA I18 CUADERNO,PRUEBA I18 PLUMON", String.Join(",", frm.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).OrderBy(Function(s) s)))
                Assert.Equal({"FACTURA GUARDADA EN TSUNAT"}, Mensajes(Sub() frm.btnBolFactura.PerformClick()))
                ' One sale: numbered, charged, sent to the PSE and to the OSE parser once.
                Dim numero = CStr(Leer("Select ven_numdoc From Ventas Where ven_id=@p0 And ven_serie=@p1 And ven_est_id=14", ven_id, caso.Serie))
                Assert.Equal(1L, CLng(Leer("Select count(*) From Cobranza Where cob_ven_id=@p0 And cob_monto=29.5", ven_id)))
                Assert.StartsWith("20000000001|" & caso.Tipo & "|" & caso.Serie & "|" & numero & "|4.50|29.50|", CStr(Leer("Select cob_estadoFact From Cobranza Where cob_ven_id=@p0", ven_id)))
                Dim log = LogDesde(desde)
                Assert.Single(Text.RegularExpressions.Regex.Matches(log, "operacion\|generar_comprobante\|"))
                Assert.Contains("serie|" & caso.Serie & "|" & vbLf & "numero|" & numero & "|", log)
                Assert.Single(Text.RegularExpressions.Regex.Matches(log, """fileName"": ""20000000001-" & caso.Tipo & "-" & caso.Serie & "-" & Right("0000000" & numero, 8) & ".json"""))
                Assert.Contains("""pdfURL"": ""http://127.0.0.1:8095/pdf/" & caso.Serie & "-" & numero & ".pdf""", log)
                Assert.Equal("VENTA COBRADA", frm.lbmensaje.Text)
                Dim ticket = Impreso(hora, "Hash : " & frm.lblhash.Text)
                Assert.Contains("SERIE : " & caso.Serie & "-" & numero, ticket)
                Assert.Contains(caso.Titulo, ticket)
                Assert.Contains("PRUEBA I18 CUADERNO", ticket)
                Assert.Contains("http://127.0.0.1:8095/pdf/" & caso.Serie & "-" & numero & ".pdf", ticket)
            Next
            frm.Close()
        Finally
            principal.Dispose()
        End Try
    End Sub

    ''' <summary>A sale to ruc sold and sent through frmventaElectronica; its ven_id.</summary>
    Private Shared Function Vender(ruc As String) As Integer
        Dim frm = VentaElectronica(ruc, "I18-0001", "2", "I18-0002", "1")
        Dim ven_id = CInt(frm.txtven_id.Text)
        Mensajes(Sub() frm.btnBolFactura.PerformClick())
        frm.Close()
        Return ven_id
    End Function

    ''' <summary>FrmNotaCredito as frmcontrolVentas opens it for the sale ven_id, listing it.</summary>
    Private Shared Function NotaCreditoDe(ven_id As Integer) As PrineRa.FrmNotaCredito
        Dim control As PrineRa.frmcontrolVentas = PrineRa.My.MyProject.Forms.frmcontrolVentas
        control.Show()
        control.DtFEcha.Value = Date.Today
        control.btnverventas.PerformClick()
        control.DataGridView1.CurrentCell = control.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = ven_id).Cells(0)
        control.BtnNotaCredito.PerformClick()
        Dim nc = Application.OpenForms.OfType(Of PrineRa.FrmNotaCredito)().Single()
        nc.btnconsultar.PerformClick()
        Return nc
    End Function

    ''' <summary>Picks the note of the sale ven_id in the notes' list.</summary>
    Private Shared Function ElegirNota(nc As PrineRa.FrmNotaCredito, ven_id As Integer) As DataGridViewRow
        Dim fila = nc.GridAnulados.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("NroVenta").Value) = ven_id)
        nc.GridAnulados.CurrentCell = fila.Cells(0)
        Return fila
    End Function

    <Fact>
    Public Sub NotaDeCreditoDeFacturaYBoletaEnviadaAlOseYAlPse()
        Dim principal = Entrar()
        Dim notas As New List(Of Integer)
        Try
            For Each caso In {New With {.Ruc = "20180001801", .Serie = "FP01", .Opcion = "F"}, New With {.Ruc = "18000180", .Serie = "BP01", .Opcion = "B"}}
                Dim ven_id = Vender(caso.Ruc)
                Dim nc = NotaCreditoDe(ven_id)
                Assert.Equal(ven_id, CInt(nc.GridDocs(0, 0).Value))
                nc.GridDocs.CurrentCell = nc.GridDocs(0, 0)
                If caso.Opcion = "B" Then nc.optbol.Checked = True
                Assert.Equal({"FACTURA GUARDADA EN TSUNAT"}, Mensajes(Sub() nc.btnCrearNotaCredito.PerformClick()))
                Assert.Equal("ANULADO X NC", Leer("Select est_nombre From Ventas Join Estado On est_id=ven_est_id Where ven_id=@p0", ven_id))
                ' Sent with no note chosen: the user is told.
                nc.GridAnulados.CurrentCell = Nothing
                Assert.Single(Mensajes(Sub() nc.btnenviarsunat.PerformClick()))
                Dim fila = ElegirNota(nc, ven_id)
                Dim numero = CStr(fila.Cells("NumNC").Value)
                Assert.Equal(caso.Serie, fila.Cells("SerieNC").Value)

                ' The TXT of the note to the OSE parser.
                Dim desde = New FileInfo(LogEFacturacion).Length
                Assert.Empty(Mensajes(Sub() nc.btnenviarsunat.PerformClick()))
                Dim log = LogDesde(desde)
                Assert.Contains("""fileName"": ""20100000001-07-" & caso.Serie & "-" & numero & ".json""", log)
                Assert.Contains("ha sido aceptado", log)

                ' The JSON of the note to the PSE; the note is marked sent.
                desde = New FileInfo(LogEFacturacion).Length
                Assert.Empty(Mensajes(Sub() nc.btnenvionubefact.PerformClick()))
                log = LogDesde(desde)
                Assert.Contains("""serie"": """ & caso.Serie & """", log)
                Assert.Contains("Nota de Credito numero " & caso.Serie & "-" & CInt(numero) & ", ha sido aceptada", log)
                Assert.Contains("aceptada", nc.lblmensaje.Text)
                Assert.Equal("ENVIADO", Leer("Select nc_estado From NotaCredito Where nc_ven_id=@p0", ven_id))
                ' BtnVerNC lists it as sent; sending it again is refused.
                nc.BtnVerNC.PerformClick()
                Assert.Equal("ENVIADO", ElegirNota(nc, ven_id).Cells("EstadoDoc").Value)
                Assert.Equal({"La Nota de Credito ya fue enviada a SUNAT"}, Mensajes(Sub() nc.btnenvionubefact.PerformClick()))
                notas.Add(CInt(Leer("Select nc_id From NotaCredito Where nc_ven_id=@p0", ven_id)))
                nc.Close()
            Next
            ' In the notes' control each is listed under its own document type, and as Aceptada.
            Menu(principal, "Control de Notas de Crédito")
            Dim control = principal.PanelContenedor.Controls.OfType(Of PrineRa.FrmControlNC)().Single()
            Dim listadas = Function(tipo As String, estado As String)
                               control.cboTipoDocumento.SelectedItem = tipo
                               control.cboEstadoNC.SelectedItem = estado
                               control.btnBuscar.PerformClick()
                               Return control.dgvNotasCredito.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells("NC_Id").Value)).Intersect(notas)
                           End Function
            Assert.Equal({notas(0)}, listadas("Factura", "Todos"))
            Assert.Equal({notas(1)}, listadas("Boleta", "Todos"))
            Assert.Equal(notas, listadas("Todos", "Aceptada"))
            Assert.Empty(listadas("Todos", "Registrada"))
        Finally
            principal.Dispose()
        End Try
    End Sub

    ''' <summary>Opens an option of the main window's Ventas menu.</summary>
    Private Shared Sub Menu(principal As PrineRa.MDIPrincipal, texto As String)
        principal.VentasToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().Single(Function(i) i.Text = texto).PerformClick()
    End Sub

    <Fact>
    Public Sub ControlDeNotasCreaEnviaYGuardaLaRespuesta()
        Dim principal = Entrar()
        Try
            Menu(principal, "Control de Notas de Crédito")
            Dim control = principal.PanelContenedor.Controls.OfType(Of PrineRa.FrmControlNC)().Single()
            ' No note chosen: the filter lists none.
            control.txtNroDocumento.Text = "X000-NINGUNO"
            control.btnBuscar.PerformClick()
            Assert.Equal({"Debe seleccionar una Nota de Crédito."}, Mensajes(Sub() control.BtnEnviarNubefact.PerformClick()))
            For Each ruc In {"20180001801", "18000180"}
                Dim ven_id = Vender(ruc)
                Dim documento = Leer("Select concat(ven_serie,'-',ven_numdoc) From Ventas Where ven_id=@p0", ven_id)
                ' Nuevo opens the credit-note screen, where the note of the sale is made.
                control.BtnNuevo.PerformClick()
                Dim nc = Application.OpenForms.OfType(Of PrineRa.FrmNotaCredito)().Single()
                nc.txtven_id.Text = CStr(ven_id)
                nc.btnconsultar.PerformClick()
                nc.GridDocs.CurrentCell = nc.GridDocs(0, 0)
                Mensajes(Sub() nc.btnCrearNotaCredito.PerformClick())
                nc.Close()
                Dim nc_id = CInt(Leer("Select nc_id From NotaCredito Where nc_ven_id=@p0", ven_id))
                ' Listed by its document and state, then sent.
                control.txtNroDocumento.Text = documento
                control.cboEstadoNC.SelectedItem = "Registrada"
                control.btnBuscar.PerformClick()
                Assert.Equal({nc_id}, control.dgvNotasCredito.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells("NC_Id").Value)))
                control.dgvNotasCredito.CurrentCell = control.dgvNotasCredito.Rows(0).Cells("Cliente")
                Dim desde = New FileInfo(LogEFacturacion).Length
                Dim textos = Contestando(DialogResult.Yes, Sub() control.BtnEnviarNubefact.PerformClick())
                Assert.Single(textos)
                Assert.StartsWith("¿Desea enviar la Nota de Crédito", textos(0))
                Assert.Contains("""operacion"": ""generar_comprobante""", LogDesde(desde))
                Assert.Contains("ha sido aceptada", control.LblMensaje.Text)
                Assert.Equal("ENVIADO|ACEPTADO|/pdf/", Leer("Select concat(nc_estado,'|',nc_estadoSunat,'|',substr(nc_enlacePDF,22,5)) From NotaCredito Where nc_id=@p0", nc_id))
                ' Now it is Aceptada, not Registrada.
                control.btnBuscar.PerformClick()
                Assert.Equal(0, control.dgvNotasCredito.Rows.Count)
                control.cboEstadoNC.SelectedItem = "Aceptada"
                control.btnBuscar.PerformClick()
                Assert.Equal("ENVIADO", control.dgvNotasCredito.Rows(0).Cells("Estado").Value)
            Next
        Finally
            principal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AnulacionDeFacturaYBoletaConComunicacionDeBaja()
        Dim principal = Entrar()
        Try
            Menu(principal, "Anulación de Documentos")
            Dim baja = Application.OpenForms.OfType(Of PrineRa.FrmFacturacionSUNAT)().Single()
            ' No document chosen: the day lists none of this type yet.
            baja.optNC.Checked = True
            baja.btnconsultar.PerformClick()
            Assert.Empty(Mensajes(Sub() baja.btndardebaja.PerformClick()))
            ' The list below shows the day's credit notes.
            Assert.True(baja.GridAnulados.Columns.Contains("anu_id"))
            Assert.Equal(CInt(Leer("Select count(*) From v_anulacionNC Where FechaComunicacion=CURDATE()")), baja.GridAnulados.Rows.Count)
            baja.GridAnulados.CurrentCell = Nothing
            Assert.Single(Mensajes(Sub() baja.btnenviarsunat.PerformClick()))
            For Each caso In {New With {.Ruc = "20180001801", .Opcion = baja.optfact}, New With {.Ruc = "18000180", .Opcion = baja.optbol}}
                Dim ven_id = Vender(caso.Ruc)
                Dim documento = CStr(Leer("Select concat(ven_serie,'-',ven_numdoc) From Ventas Where ven_id=@p0", ven_id))
                baja.Dtfecha1.Value = Date.Today
                baja.Dtfecha2.Value = Date.Today
                caso.Opcion.Checked = True
                baja.btnconsultar.PerformClick()
                baja.GridDocs.CurrentCell = baja.GridDocs.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = ven_id).Cells(0)
                Dim desde = New FileInfo(LogEFacturacion).Length
                Assert.Equal({"Esta seguro de eliminar la venta nro: " & ven_id, "Venta Anulada Correctamente"}, Contestando(DialogResult.Yes, Sub() baja.btndardebaja.PerformClick()))
                Dim log = LogDesde(desde)
                Assert.Contains("""operacion"": ""generar_anulacion""", log)
                Assert.Contains("La Comunicacion de baja del documento " & documento & ", ha sido aceptada", log)
                Assert.Equal("Anulado|ENVIADO", Leer("Select concat(est_nombre,'|',ven_estadoSUNAT) From Ventas Join Estado On est_id=ven_est_id Where ven_id=@p0", ven_id))
                ' The voids' list shows it sent; sending it again is refused.
                Dim fila = baja.GridAnulados.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("IdVenta").Value) = ven_id)
                Assert.Equal("ENVIADO", fila.Cells("EstadoSunat").Value)
                baja.GridAnulados.CurrentCell = fila.Cells(0)
                Assert.Equal({"La Nota de Credito ya fue enviada a SUNAT"}, Mensajes(Sub() baja.btnenviarsunat.PerformClick()))
            Next
            baja.Close()
        Finally
            principal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ControlDeFacturasPorEstadoAnuladasCorrelativoExportarYReenviar()
        Dim principal = Entrar()
        Dim carpeta = Path.Combine(Path.GetTempPath(), "prinera-i18-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("PRINERA_EXPORTS", carpeta)
        Try
            Dim factura = Vender("20180001801")
            Dim boleta = Vender("18000180")
            Dim numero = CStr(Leer("Select ven_numdoc From Ventas Where ven_id=@p0", factura))
            ' The factura's send got no answer (left in TXT); the boleta was voided.
            Ejecutar("Update Cobranza Set cob_estadoFact='TXT' Where cob_ven_id=@p0", factura)
            Ejecutar("Update Ventas Set ven_est_id=5 Where ven_id=@p0", boleta)
            Menu(principal, "Control de Facturas Electrónicas")
            Dim control = Application.OpenForms.OfType(Of PrineRa.FrmControlfacturasvb)().Single()
            control.btnConsultar.PerformClick()
            Dim fila = control.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("NroVenta").Value) = factura)
            Assert.Equal("TXT", fila.Cells("EstadoFact").Value)
            Assert.DoesNotContain(control.DataGridView1.Rows.Cast(Of DataGridViewRow)(), Function(r) CInt(r.Cells("NroVenta").Value) = boleta)

            ' Corregir Enviar sends it again to the PSE and stores the answer.
            control.DataGridView1.CurrentCell = fila.Cells(0)
            Dim desde = New FileInfo(LogEFacturacion).Length
            EnDialogo(Of PrineRa.FrmEnvioDocsSunat)(Sub() control.BtnCorregir.PerformClick(),
                                                    Sub(envio)
                                                        Assert.Equal("F001", envio.txtserie.Text)
                                                        Assert.Equal(numero, envio.txtNumero.Text)
                                                        envio.btnenviar.PerformClick()
                                                        Assert.Equal("ENVIADO", envio.lblmensaje.Text)
                                                    End Sub)
            Assert.Contains("serie|F001|" & vbLf & "numero|" & numero & "|", LogDesde(desde))
            Assert.StartsWith("20000000001|01|F001|" & numero & "|", CStr(Leer("Select cob_estadoFact From Cobranza Where cob_ven_id=@p0", factura)))

            ' The annulled ones registered from today up to tomorrow's start (the bounds are compared with the time), of every series.
            control.dtfecha2.Value = Date.Today.AddDays(1)
            control.chkSerie.Checked = True
            control.btnAnulados.PerformClick()
            Assert.Contains(control.DataGridView1.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells("Serie").Value) = "B001" AndAlso r.Cells("Estado").Value = "Anulado")
            Assert.DoesNotContain(control.DataGridView1.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells("Serie").Value) = "F001" AndAlso CStr(r.Cells("Correlativo").Value) = numero)

            ' By correlative in F001, exported to Excel.
            control.cboserie.Text = "F001"
            control.Button1.PerformClick()
            Assert.Contains(control.DataGridView1.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells("Correlativo").Value) = numero)
            Assert.Empty(Mensajes(Sub() control.btnexportar.PerformClick()))
            Dim csv = File.ReadAllLines(File.ReadAllLines(Path.Combine(carpeta, "excel.log")).Last())
            Assert.Equal("NroControl,FechaPago,Coperaciones,Serie,Correlativo,Monto,TipoDocCliente,NroRuc_Dni,Estado,EstadoFact", csv(0))
            Assert.Contains(csv, Function(l) l.Contains(",F001," & numero & ",29.5") AndAlso l.Contains(",RUC,20180001801,Cancelado Total,20000000001|01|F001|"))
            control.Close()
        Finally
            Environment.SetEnvironmentVariable("PRINERA_EXPORTS", Nothing)
            principal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ClienteNuevoSeRegistraConsultandoSuRuc()
        Dim principal = Entrar()
        Try
            Dim frm = AbrirVentaElectronica()
            frm.btnfactura.PerformClick()
            frm.txtruc.Text = "20481739021"
            Dim dialogo As Form = Nothing
            EnDialogo(Of PrineRa.FRMRegistroCliente)(Sub() Tecla(frm.txtruc, ChrW(13)),
                                                    Sub(registro)
                                                        dialogo = registro
                                                        Assert.Equal("AGROINDUSTRIAS VALLE NORTE S.A.C.", registro.txtnombre.Text)
                                                        Assert.Equal("CAL. LAS GARDENIAS NRO. 118 LA LIBERTAD - TRUJILLO - TRUJILLO", registro.txtdireccion.Text)
                                                        ' A RUC of the wrong length is not found.
                                                        registro.txtruc.Text = "2048173902"
                                                        Assert.Equal({"No se encontro el RUC 2048173902"}, Mensajes(Sub() registro.btnConsultar.PerformClick()))
                                                        registro.txtruc.Text = "20481739021"
                                                        registro.btnGuardar.PerformClick()
                                                    End Sub)
            ' Enter again finds the new client.
            Tecla(frm.txtruc, ChrW(13))
            Assert.Equal("AGROINDUSTRIAS VALLE NORTE S.A.C.", frm.txtcliente.Text)
            Assert.Equal("F001", frm.lblserie.Text)
            ' The dialog, only hidden, goes with its owner now rather than in the finalizer.
            dialogo.Dispose()
            frm.Close()
        Finally
            principal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub BotonPdfConsultaUnRuc()
        Dim principal = Entrar()
        Try
            Dim frm = AbrirVentaElectronica()
            Dim desde = New FileInfo(LogEFacturacion).Length
            frm.btnpdf.PerformClick()
            Assert.Contains("""ruc"":""10000001""", LogDesde(desde).Replace(" ", ""))
            Assert.Equal("MENDOZA RAMOS CARLOS ALBERTO", frm.DataGridView3.Rows(0).Cells("razon").Value)
            Assert.Equal("330", frm.DataGridView3.Rows(0).Cells("numero").Value)
            frm.Close()
        Finally
            principal.Dispose()
        End Try
    End Sub

End Class
