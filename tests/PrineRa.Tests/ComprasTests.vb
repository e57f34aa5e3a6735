Imports System.IO

' Purchases (FrmCompras, frmlistadoOC, FrmReporteOC) and the resend of an e-invoice (FrmControlfacturasvb, FrmEnvioDocsSunat).
Public Class ComprasTests

    <Fact>
    Public Sub CompraSinArticuloNiCantidadPideCompletar()
        Preparar()
        ' The row count is taken first so the final assert proves neither rejected click inserted
        ' a purchase.
        Dim antes = CInt(Leer("Select count(*) From COMPRAS"))
        ' My.MyProject.Forms hands out the default instance that the form code itself uses, so it
        ' is disposed in Finally to give the next test a fresh one.
        Dim frm = PrineRa.My.MyProject.Forms.FrmCompras
        Try
            frm.Show()
            ' An empty form is rejected, and so is one with an article code but quantity 0, which
            ' therefore counts as missing data.
            Assert.Equal({"Faltan Datos, Revisar y completar Datos"}, Mensajes(Sub() frm.btnguardar.PerformClick()))
            frm.txtcodigo.Text = "9401"
            frm.txtcantidad.Text = "0"
            Assert.Equal({"Faltan Datos, Revisar y completar Datos"}, Mensajes(Sub() frm.btnguardar.PerformClick()))
        Finally
            frm.Dispose()
        End Try
        Assert.Equal(antes, CInt(Leer("Select count(*) From COMPRAS")))
    End Sub

    <Fact>
    Public Sub CompraConArticuloBuscadoSeGuardaYSeLista()
        Preparar()
        ' Supplier 9400 and articles 9401-9402 are reseeded with fixed values before the purchase
        ' refers to them.
        ProveedorYArticulos()
        Dim frm = PrineRa.My.MyProject.Forms.FrmCompras
        Dim lista = PrineRa.My.MyProject.Forms.frmlistadoOC
        Try
            frm.Show()
            ' The supplier is chosen by its id through SelectedValue, which relies on the combo's
            ' values being supplier ids.
            frm.cboproveedor.SelectedValue = 9400
            frm.txtmotivo.Text = "PRUEBA MAE"
            ' The first action opens the article search dialog and the second works inside it:
            ' filtering by name leaves one row, and double-clicking row 0 sends that article back
            ' to FrmCompras.
            EnDialogo(Of PrineRa.FrmBuscaComprasArt)(Sub() frm.btnbuscar.PerformClick(),
                                                     Sub(busca)
                                                         busca.txtdato.Text = "PRUEBA MAE COMPRA UNO"
                                                         Dim grilla = DirectCast(busca.Controls.Find("DataGridView1", True).Single(), DataGridView)
                                                         grilla.CurrentCell = grilla(0, 0)
                                                         Evento(grilla, "OnDoubleClick")
                                                     End Sub)
            Assert.Equal("9401|PRUEBA MAE COMPRA UNO", frm.txtcodigo.Text & "|" & frm.txtinsumo.Text)
            frm.txtcantidad.Text = "3"
            frm.txtprecio.Text = "7.5"
            Dim textos = Mensajes(Sub() frm.btnguardar.PerformClick())
            Assert.Single(textos)
            Assert.StartsWith("Compra registrada con el Nro ", textos(0))
            ' "Compra registrada con el Nro " is 29 characters long, so Substring(29) leaves only
            ' the new order number.
            Dim oc = CInt(textos(0).Substring(29))
            ' The stored quantity and price come back as 3.00 and 7.5000, the decimal scales of
            ' their columns.
            Assert.Equal("9400|PRUEBA MAE|9401|3.00|7.5000", Leer("Select CONCAT(oc_prov_id,'|',oc_motivo,'|',dtoc_art_id,'|',dtoc_cantidad,'|',dtoc_precio) From COMPRAS Join DTOrdenCompra On dtoc_oc_id=oc_id Where oc_id=@p0", oc))

            lista.Show()
            Dim fila = lista.dgvlistado.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("Numero").Value) = oc)
            Assert.Equal("PRUEBA MAE PROVEEDOR", fila.Cells("Proveedor").Value)
            ' The listed amount is 3 × 7.5 = 22.5.
            Assert.Equal(22.5D, CDec(fila.Cells("Monto").Value))
        Finally
            ' The search dialog is also a default instance, so it is disposed to keep its filter
            ' text out of later tests.
            PrineRa.My.MyProject.Forms.FrmBuscaComprasArt.Dispose()
            frm.Dispose()
            lista.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ImprimirOrdenLlevaSusLineasAlReporte()
        Preparar()
        ProveedorYArticulos()
        ' Order 9400 is rebuilt from scratch with two lines, 3 × 7.5 = 22.50 and 1 × 10 = 10.00.
        Ejecutar("Delete From COMPRAS Where oc_id=9400")
        Ejecutar("Delete From DTOrdenCompra Where dtoc_oc_id=9400")
        Ejecutar("Insert Into COMPRAS (oc_id,oc_fecha,oc_prov_id,oc_moneda,oc_formapago,oc_usuario) Values (9400,@p0,9400,'SOLES','Credito','admin')", New Date(2026, 12, 1))
        Ejecutar("Insert Into DTOrdenCompra (dtoc_oc_id,dtoc_art_id,dtoc_cantidad,dtoc_precio) Values (9400,9401,3,7.5),(9400,9402,1,10)")
        Dim lista = PrineRa.My.MyProject.Forms.frmlistadoOC
        Dim texto As String = Nothing
        Try
            lista.Show()
            Dim fila = lista.dgvlistado.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("Numero").Value) = 9400)
            lista.dgvlistado.CurrentCell = fila.Cells(0)
            Dim textos = Mensajes(Sub() EnDialogo(Of PrineRa.FrmReporteOC)(Sub() lista.btnimprimir.PerformClick(),
                                                                          Sub(rep)
                                                                              ' The rendered bytes are read back as UTF-8 text,
                                                                              ' and the asserts below search that text for
                                                                              ' parameter lines of the form "name: value" and for
                                                                              ' detail lines.
                                                                              Dim mime, cod, ext As String, flujos As String(), avisos As Microsoft.Reporting.WinForms.Warning()
                                                                              texto = Text.Encoding.UTF8.GetString(rep.ReportViewer2.LocalReport.Render("PDF", Nothing, mime, cod, ext, flujos, avisos))
                                                                          End Sub))
            Assert.Empty(textos)
        Finally
            lista.Dispose()
        End Try
        Assert.Contains("parNumeroOC: 9400" & Environment.NewLine, texto)
        Assert.Contains("parEmpresa: PRUEBA MAE PROVEEDOR" & Environment.NewLine, texto)
        ' The total 32.5 is the sum of the two line totals, 22.50 + 10.00.
        Assert.Contains("parTotal: 32.5" & Environment.NewLine, texto)
        Assert.Contains("parCondicionpago: Credito" & Environment.NewLine, texto)
        ' Each detail line holds the article name, an empty field, quantity, price, line total and
        ' the order number.
        Assert.Contains("PRUEBA MAE COMPRA UNO |  | 3.00 | 7.5000 | 22.50 | 9400" & Environment.NewLine, texto)
        Assert.Contains("PRUEBA MAE COMPRA DOS |  | 1.00 | 10.0000 | 10.00 | 9400" & Environment.NewLine, texto)
    End Sub

    <Fact>
    Public Sub CorregirEnviarReenviaLaFacturaYGuardaLaRespuesta()
        Preparar()
        ProveedorYArticulos()
        ' Sale 9400, its lines and its collection are deleted first so the inserts below cannot
        ' collide with rows left by earlier runs.
        For Each orden In {"Delete From Ventas Where ven_id=9400", "Delete From DTVentas Where dtven_ven_id=9400", "Delete From Cobranza Where cob_id=9400"}
            Ejecutar(orden)
        Next
        ' A factura left in TXT state: its line is what spGeneraFactElectronicaNubeFact stages for the PSE.
        Ejecutar("Insert Into Ventas (ven_id,ven_fecha,ven_doc_id,ven_serie,ven_numdoc,ven_cli_id,Ven_monto) Values (9400,@p0,5,'F001','00009400',2,118)", Date.Today)
        Ejecutar("Insert Into DTVentas (dtven_ven_id,dtven_item,dtven_art_id,dtven_cantidad,dtven_precio,dtven_total) Values (9400,1,9401,2,59,118)")
        Ejecutar("Insert Into Cobranza (cob_id,cob_fecha,cob_ven_id,cob_monto,cob_estadoFact) Values (9400,@p0,9400,118,'TXT')", Date.Today)
        Dim control As New PrineRa.FrmControlfacturasvb
        Dim mensaje As String = Nothing
        ' The log's current length is recorded so that LogDesde returns only what this resend
        ' appends.
        Dim antes = New FileInfo(LogEFacturacion).Length
        Try
            control.Show()
            control.btnConsultar.PerformClick()
            Dim fila = control.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("NroVenta").Value) = 9400)
            control.DataGridView1.CurrentCell = fila.Cells(0)
            ' BtnCorregir opens the send dialog for the selected sale, and btnenviar is pressed
            ' inside it; the label text is captured before the dialog closes.
            Dim textos = Mensajes(Sub() EnDialogo(Of PrineRa.FrmEnvioDocsSunat)(Sub() control.BtnCorregir.PerformClick(),
                                                                               Sub(envio)
                                                                                   envio.btnenviar.PerformClick()
                                                                                   mensaje = envio.lblmensaje.Text
                                                                               End Sub))
            Assert.Empty(textos)
        Finally
            control.Dispose()
        End Try
        Assert.Equal("ENVIADO", mensaje)
        Dim log = LogDesde(antes)
        ' The log is written as "key|value|" lines, and the item line carries number, unit,
        ' article code, name and quantity.
        Assert.Contains("serie|F001|" & Environment.NewLine & "numero|00009400|", log)
        Assert.Contains("total|118.00|", log)
        Assert.Contains("1|NIU|MAE9401|PRUEBA MAE COMPRA UNO|2.00|", log)
        ' After the resend, cob_estadoFact no longer holds "TXT" but a pipe-delimited response
        ' with type 01, series, number, 18.00 and 118.00, which splits the 118 total into 100 plus
        ' 18.
        Assert.Contains("|01|F001|9400|18.00|118.00|", CStr(Leer("Select cob_estadoFact From Cobranza Where cob_id=9400")))
    End Sub

    ''' <summary>The supplier 9400 and the articles 9401-9402 these tests buy.</summary>
    Private Shared Sub ProveedorYArticulos()
        ' Each row is deleted before it is inserted, so every test starts from the same supplier
        ' and the same article prices, 7.5 and 10.
        Ejecutar("Delete From Proveedores Where prov_id=9400")
        Ejecutar("Insert Into Proveedores (prov_id,prov_nombre,prov_doc,prov_estado) Values (9400,'PRUEBA MAE PROVEEDOR','20100940001','Activo')")
        Ejecutar("Delete From Articulos Where art_id In (9401,9402)")
        Ejecutar("Insert Into Articulos (art_id,art_codigo,art_nombre,art_est_id,art_precioCompra) Values (9401,'MAE9401','PRUEBA MAE COMPRA UNO',1,7.5),(9402,'MAE9402','PRUEBA MAE COMPRA DOS',1,10)")
    End Sub

End Class
