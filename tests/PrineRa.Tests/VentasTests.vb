Imports System.IO

' The sales screens' jobs: the corporate-sale list (FrmVentaCorporativa → FrmRegistroVentaNew), annulling a
' proforma (frmcontrolVentas → frmanularventa), sending a remission guide (FRMGuiaDeRemision → FrmEnviarGuias_GRT),
' invoicing through the PSE (FRMRegistroVentas.FacturarNubefact) and printing a guide (RepGuiaventa).
Public Class VentasTests

    ''' <summary>A sale of today (client 2, Registrado, Contado, store 1) with its lines (art_id, quantity), replacing any earlier one.</summary>
    Private Shared Sub NuevaVenta(ven_id As Integer, doc_id As Integer, serie As String, ParamArray lineas As Integer())
        ' Each pass builds one statement such as "Delete From DTVentas Where dtven_ven_id=@p0",
        ' clearing the sale's lines, then its guide, then the sale itself. The guide is matched on
        ' Guia_id because NuevaGuia gives a guide the same id as its sale.
        For Each tabla In {"DTVentas Where dtven_ven_id", "GuiaVenta Where Guia_id", "Ventas Where ven_id"}
            Ejecutar("Delete From " & tabla & "=@p0", ven_id)
        Next
        ' The document number is ven_id padded to eight digits (9202 gives "00009202"), which is
        ' why the annul form later shows "P092-00009202". The amount stays 118 whatever the lines
        ' add up to.
        Ejecutar("Insert Into Ventas (ven_id,ven_fecha,ven_doc_id,ven_serie,ven_numdoc,ven_cli_id,Ven_monto,ven_us_id,ven_loc_id,ven_cpago_id,ven_epag_id,ven_est_id) " &
                 "Values (@p0,@p1,@p2,@p3,@p4,2,118,1,1,1,1,3)", ven_id, Date.Today, doc_id, serie, Format(ven_id, "00000000"))
        ' lineas holds (art_id, quantity) pairs, so it must have an even length. For 1, 3, 2, 5
        ' this writes item 1 (article 1, quantity 3, total 30) and item 2 (article 2, quantity 5,
        ' total 50). The price is fixed at 10 and the warehouse at 1. With no pairs the sale has
        ' no lines, as with 9209.
        For i = 0 To lineas.Length - 1 Step 2
            Ejecutar("Insert Into DTVentas (dtven_ven_id,dtven_item,dtven_art_id,dtven_alm_id,dtven_cantidad,dtven_precio,dtven_total) Values (@p0,@p1,@p2,1,@p3,10,@p4)",
                     ven_id, i \ 2 + 1, lineas(i), lineas(i + 1), lineas(i + 1) * 10)
        Next
    End Sub

    ''' <summary>A saved remission guide T092-ven_id of that sale, from Lima to Miraflores.</summary>
    Private Shared Sub NuevaGuia(ven_id As Integer)
        ' Guia_id and Guia_ven_id both take ven_id, and Guia_nro is ven_id as text without
        ' padding. So EnviarGuia finds this guide by typing "9204", not a zero-padded number. Both
        ' the issue and transfer dates are today.
        Ejecutar("Insert Into GuiaVenta (Guia_id,Guia_ven_id,Guia_serie,Guia_nro,Guia_fechaemision,Guia_fechatraslado,Guia_ptopartida,Guia_ubigeo_partida," &
                 "Guia_ptollegada,Guia_ubigeo_llegada,Guia_licencia,Guia_mot_id,Guia_est_id,Guia_tipodoc_id,Guia_conddoc,Guia_condnombres,Guia_condapellidos,Guia_pesototal,Guia_bultos) " &
                 "Values (@p0,@p0,'T092',@p1,@p2,@p2,'Av. Colonial 500',150101,'Av. Larco 300',150122,'Q41234567',1,10,1,'41234567','Luis','Rojas',25,2)",
                 ven_id, CStr(ven_id), Date.Today)
    End Sub

    ''' <summary>
    ''' Opens the list, finds the test sale's row and raises a double-click on it. The edit form
    ''' opened by the double-click must then show the sale's header and its articles.
    ''' </summary>
    <Fact>
    Public Sub VentaCorporativaListadaSeAbreConDobleClic()
        NuevaVenta(9201, 8, "P092", 1, 3, 2, 5)
        Dim lista As New PrineRa.FrmVentaCorporativa
        Try
            lista.Show()
            ' Single fails if the sale is missing from the list or appears twice.
            Dim fila = lista.dgvVentas.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("VentaID").Value) = 9201)
            Assert.Equal("Comercial Andina SAC", fila.Cells("Cliente").Value)
            ' OnCellDoubleClick is protected, so it is reached by reflection on the grid itself.
            ' It is invoked with column 0 of the found row.
            GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(lista.dgvVentas, {New DataGridViewCellEventArgs(0, fila.Index)})
            ' Single requires exactly one open FrmRegistroVentaNew. An instance left open by
            ' another test would break this, hence the Dispose in Finally.
            Dim venta = Application.OpenForms.OfType(Of PrineRa.FrmRegistroVentaNew)().Single()
            Try
                Assert.Equal("9201", venta.txtVentaID.Text)
                Assert.Equal("Comercial Andina SAC", venta.TxtCliente.Text)
                Assert.Equal("20512345678", venta.TxtRuc_dni.Text)
                ' The articles must come in item order. The grid's blank new row is skipped so
                ' only the sale's two lines are compared.
                Assert.Equal({"LAPICERO AZUL", "CUADERNO A4 100 HOJAS"},
                             venta.dgvDetalle.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("Articulo").Value)))
            Finally
                venta.Dispose()
            End Try
        Finally
            lista.Dispose()
        End Try
    End Sub

    ''' <summary>frmcontrolVentas listing today's sales with the row of ven_id selected, as its user leaves it.</summary>
    Private Shared Function ControlVentasEn(ven_id As Integer) As PrineRa.frmcontrolVentas
        ' xcopera is module-level state and stays set after this call. It is assigned before the
        ' form is created so the form sees it from the start.
        PrineRa.modgen.xcopera = "ADMINISTRACION"
        Dim control As New PrineRa.frmcontrolVentas
        control.Show()
        control.DtFEcha.Value = Date.Today
        ' The grid is only filled by the button after the date is set. The sale's row must
        ' therefore be present before it can be made current.
        control.btnverventas.PerformClick()
        ' Making a cell of the row current stands for the user's click. The first column holds the
        ' sale id.
        control.DataGridView1.CurrentCell = control.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = ven_id).Cells(0)
        Return control
    End Function

    <Fact>
    Public Sub AnularProformaDesdeControlDeVentas()
        NuevaVenta(9202, 8, "P092", 1, 2)
        ' A sale of the day's last minute is listed with the day.
        NuevaVenta(9209, 8, "P092")
        ' 86390 seconds after midnight is 23:59:50 today. The list must therefore cover the whole
        ' day, not just sales stamped at midnight.
        Ejecutar("Update Ventas Set ven_fecha=@p1 Where ven_id=@p0", 9209, Date.Today.AddSeconds(86390))
        Dim control = ControlVentasEn(9202)
        Try
            Assert.Contains(9209, control.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells(0).Value)))
            ' Mensajes returns the texts of message boxes shown during the action. An empty result
            ' means the annul form opens without any warning.
            Assert.Empty(Mensajes(Sub() control.btnanular.PerformClick()))
            Dim anular = Application.OpenForms.OfType(Of PrineRa.frmanularventa)().Single()
            Assert.Equal("P092-00009202", anular.txtdoc.Text)
            Assert.Equal("Comercial Andina SAC", anular.txtcli.Text)
            ' Every MsgBox (the Yes/No question, then the notice) is answered Yes.
            Contestando(DialogResult.Yes, Sub() anular.btnanular.PerformClick())
            ' After the confirmation, the annul form closes and disposes itself.
            Assert.True(anular.IsDisposed)
            Assert.Equal("Anulado", Leer("Select Estado From V_VentasNew Where id=9202"))
        Finally
            control.Dispose()
            ' Sale 9209 has no lines, so deleting its Ventas row is enough. Sale 9202 is left
            ' annulled.
            Ejecutar("Delete From Ventas Where ven_id=9209")
        End Try
    End Sub

    <Fact>
    Public Sub ControlDeVentasNoAnulaSerieElectronica()
        ' Document type 5 with series F092 is refused by the control screen. The refusal must come
        ' as the one message, without opening the annul form or changing the sale's state.
        NuevaVenta(9203, 5, "F092", 1, 2)
        Dim control = ControlVentasEn(9203)
        Try
            Assert.Equal({"El Tipo de Documento se debe de anular con Nota de Credito o Anular con BAJA"}, Mensajes(Sub() control.btnanular.PerformClick()))
            Assert.Empty(Application.OpenForms.OfType(Of PrineRa.frmanularventa)())
            Assert.Equal("Registrado", Leer("Select Estado From V_VentasNew Where id=9203"))
        Finally
            control.Dispose()
        End Try
    End Sub

    ''' <summary>FRMGuiaDeRemision's "send to SUNAT" for serie-numero: clicks FrmEnviarGuias_GRT's button and returns its answer.</summary>
    Private Shared Function EnviarGuia(numero As String, ByRef textos As List(Of String)) As String
        ' This is the My.Forms default instance. Disposing it in Finally makes the next access
        ' create a fresh form, so each call starts clean.
        Dim guia = PrineRa.My.MyProject.Forms.FRMGuiaDeRemision
        Dim respuesta As String = Nothing
        Try
            guia.Show()
            guia.txtserie.Text = "T092"
            guia.txtnro.Text = numero
            ' The function returns False until a visible FrmEnviarGuias_GRT exists. It then clicks
            ' send, keeps the label text and closes the form. It is passed to ConTimer together
            ' with the click that opens that form.
            textos = Mensajes(Sub() ConTimer(Function()
                                                 Dim envio = Application.OpenForms.OfType(Of PrineRa.FrmEnviarGuias_GRT)().FirstOrDefault(Function(f) f.Visible)
                                                 If envio Is Nothing Then Return False
                                                 envio.btnenviar.PerformClick()
                                                 ' If no send form ever appears, respuesta stays
                                                 ' Nothing.
                                                 respuesta = envio.lblmensaje.Text
                                                 envio.Close()
                                                 Return True
                                             End Function, Sub() guia.btnenviarSunat.PerformClick()))
        Finally
            guia.Dispose()
        End Try
        Return respuesta
    End Function

    <Fact>
    Public Sub GuiaGuardadaSeEnviaASunat()
        NuevaVenta(9204, 8, "P092", 1, 3, 3, 1)
        NuevaGuia(9204)
        ' The log's length before the send lets LogDesde return only the text appended afterwards,
        ' so older entries cannot match.
        Dim desde = New FileInfo(LogEFacturacion).Length
        Dim textos As List(Of String) = Nothing
        Dim respuesta = EnviarGuia("9204", textos)
        Assert.Empty(textos)
        Assert.Contains("""aceptada_por_sunat"": true", respuesta)
        ' Entries are separated by "==== ". Exactly one new entry must be the JSON for guide T092
        ' number 9204.
        Dim envio = LogDesde(desde).Split({"==== "}, StringSplitOptions.None).Single(Function(s) s.Contains("""serie"":""T092"",""numero"":9204"))
        Assert.Contains("""operacion"":""generar_guia""", envio)
        Assert.Contains("""cliente_numero_de_documento"":""20512345678""", envio)
        ' The quantities 3 and 1 are those of the sale's lines (article 1 ×3, article 3 ×1).
        Assert.Contains("""descripcion"":""LAPICERO AZUL"",""cantidad"":3", envio)
        Assert.Contains("""descripcion"":""PAPEL BOND A4 X 500"",""cantidad"":1", envio)
    End Sub

    <Fact>
    Public Sub GuiaDesconocidaNoExiste()
        Dim textos As List(Of String) = Nothing
        ' No guide numbered 99999 is created, so the screen must report that it does not exist.
        ' The send form's label must also be left empty.
        Dim respuesta = EnviarGuia("99999", textos)
        Assert.Equal({"La guia T092-99999 no existe"}, textos)
        Assert.Equal("", respuesta)
    End Sub

    ''' <summary>FRMRegistroVentas with the invoiced sale F092-ven_id loaded, sent with the two flags; returns its log entry.</summary>
    Private Shared Function FacturarNubefact(ven_id As Integer, obs As String, detraccion As String) As String
        ' This is an invoice sale (type 5, series F092) with one line of article 1, quantity 4.
        NuevaVenta(ven_id, 5, "F092", 1, 4)
        Dim desde = New FileInfo(LogEFacturacion).Length
        Dim frm As New PrineRa.FRMRegistroVentas
        Try
            frm.Show()
            frm.txtven_id.Text = CStr(ven_id)
            frm.txtserie.Text = "F092"
            ' The number is padded exactly as NuevaVenta stored it, so the form can find the sale.
            frm.txtnumdoc.Text = Format(ven_id, "00000000")
            Dim textos = Mensajes(Sub() frm.FacturarNubefact(obs, detraccion))
            ' On failure, the assertion message joins every captured message box and the label, to
            ' show why acceptance is missing.
            Assert.True(frm.lblmensaje.Text.Contains("aceptada_por_sunat|true|"), String.Join(" / ", textos) & " / " & frm.lblmensaje.Text)
        Finally
            frm.Dispose()
        End Try
        ' This log uses pipe-delimited key|value| pairs rather than JSON. The entry must carry
        ' series F092 and ven_id followed by a pipe.
        Return LogDesde(desde).Split({"==== "}, StringSplitOptions.None).Single(Function(s) s.Contains("serie|F092|") AndAlso s.Contains(CStr(ven_id) & "|"))
    End Function

    <Fact>
    Public Sub FacturarNubefactEnviaLaFactura()
        Dim envio = FacturarNubefact(9206, "False", "False")
        Assert.Contains("operacion|generar_comprobante|", envio)
        Assert.Contains("cliente_numero_de_documento|20512345678|", envio)
        Assert.Contains("LAPICERO AZUL", envio)
        ' With both flags "False" the invoice must carry no detraction marker.
        Assert.DoesNotContain("detraccion|true|", envio)
    End Sub

    <Fact>
    Public Sub FacturarNubefactConDetraccion()
        ' Only the detraccion argument changes here, and it must add the marker.
        Assert.Contains("detraccion|true|", FacturarNubefact(9207, "False", "True"))
    End Sub

    <Fact>
    Public Sub ImprimirGuiaMuestraSusLineas()
        NuevaVenta(9208, 8, "P092", 1, 3, 3, 1)
        NuevaGuia(9208)
        Dim guia = PrineRa.My.MyProject.Forms.FRMGuiaDeRemision
        Dim texto As String = Nothing
        Try
            guia.Show()
            ' The guide and sale ids are typed into the form directly. Printing then reads the
            ' guide saved by NuevaGuia.
            guia.txtguia_id.Text = "9208"
            guia.txtguia_ven_id.Text = "9208"
            Dim textos = Mensajes(Sub() ConTimer(Function()
                                                     Dim rep = Application.OpenForms.OfType(Of PrineRa.RepGuiaventa)().FirstOrDefault(Function(f) f.Visible)
                                                     If rep Is Nothing Then Return False
                                                     ' The report's text is taken from the only TextBox
                                                     ' inside ReportViewGuia.
                                                     texto = rep.ReportViewGuia.Controls.OfType(Of TextBox)().Single().Text
                                                     rep.Close()
                                                     rep.Dispose()
                                                     Return True
                                                 End Function, Sub() guia.btnimprimir.PerformClick()))
            Assert.Empty(textos)
        Finally
            guia.Dispose()
        End Try
        ' Splitting on both CRLF and LF copes with either line ending.
        Dim lineas = texto.Split({vbCrLf, vbLf}, StringSplitOptions.None)
        Assert.Contains("DataSet1: Cantidad | Presentacion | Articulo", lineas)
        ' Only the leading digit of the quantity is checked, so "3" or a quantity printed with
        ' decimals still matches. The presentation and article must end the line.
        Assert.Single(lineas, Function(l) l.EndsWith(" | Unidad | LAPICERO AZUL") AndAlso l.StartsWith("3"))
        Assert.Single(lineas, Function(l) l.EndsWith(" | Caja x 12 | PAPEL BOND A4 X 500") AndAlso l.StartsWith("1"))
    End Sub

End Class
