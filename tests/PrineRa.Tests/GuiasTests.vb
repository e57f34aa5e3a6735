Imports System.IO
Imports System.Reflection

' Dispatch guides from a sale (FRMGuiaDeRemision as frmcontrolVentas opens it, FRMBuscarDocumento, FrmEnviarGuias_GRT,
' RepGuiaventa), the vehicles (FRMRegistroUnidades) and the start parameters the guide reads (FRMInicio).
Public Class GuiasTests

    ''' <summary>Client, vehicle, driver and the confirmed sales 19001-19002 (with two lines each) afresh, without guides.</summary>
    Private Shared Sub Datos()
        ' Every test calls Datos first, so each run starts from the same rows whatever an earlier
        ' run left. The 19000-19999 ids and the I19 texts mark every row it owns.
        Preparar()
        ' Rows that point at others are deleted before the rows they point at: guides and
        ' inventory lines before sales, sedes before clients, vehicles before brands and models.
        ' Vehicles are also matched by the I19- plate prefix, because the one
        ' VehiculoSeRegistraYSeEdita saves gets whatever id its form assigns, which need not fall
        ' in this range.
        For Each orden In {"Delete From GuiaVenta Where Guia_ven_id Between 19000 And 19999", "Delete From Inventario Where inv_id In (19011,19012,19021,19022)",
                           "Delete From Ventas Where ven_id Between 19000 And 19999", "Delete From ClienteSede Where clised_id Between 19000 And 19999",
                           "Delete From Clientes Where cli_id Between 19000 And 19999", "Delete From Vehiculos Where vehi_id Between 19000 And 19999 Or vehi_placa Like 'I19-%'",
                           "Delete From T_EMPLEADOS Where emp_id Between 19000 And 19999", "Delete From Marcas Where mar_id Between 19000 And 19999",
                           "Delete From ModeloBus Where mod_id Between 19000 And 19999"}
            Ejecutar(orden)
        Next
        Ejecutar("Insert Into Clientes (cli_id,cli_nombre,cli_doc,cli_direccion) Values (19001,'PRUEBA I19 CLIENTE SAC','20191919191','Av. Fiscal I19 100')")
        Ejecutar("Insert Into ClienteSede (clised_id,clised_cli_id,clised_nombre,Clised_direccion,clised_estado) Values (19001,19001,'PRUEBA I19 SEDE','Av. Sede I19 200','Activo')")
        Ejecutar("Insert Into Marcas (mar_id,Mar_Nombre) Values (19001,'PRUEBA I19 MARCA')")
        Ejecutar("Insert Into ModeloBus (mod_id,mod_nombre) Values (19001,'PRUEBA I19 MODELO')")
        Ejecutar("Insert Into Vehiculos (vehi_id,vehi_placa,vehi_estado) Values (19001,'I19-001','Activo')")
        Ejecutar("Insert Into T_EMPLEADOS (emp_id,emp_tipodoc_id,emp_nrodoc,emp_nombres,emp_appaterno,emp_apmaterno,emp_catlicencia,emp_licencia) " &
                 "Values (19001,1,'19190001','PRUEBA I19','Chofer','Uno','A-IIb','Q19190001')")
        For Each v In {19001, 19002}
            ' ven_numdoc is ven_id padded to eight digits, so 19001 gives 00019001. That is the
            ' text the searches below type. The date is today's because the search is run over
            ' today's documents.
            Ejecutar("Insert Into Ventas (ven_id,ven_fecha,ven_doc_id,ven_serie,ven_numdoc,ven_cli_id,Ven_monto,ven_us_id,ven_loc_id,ven_cpago_id,ven_epag_id,ven_est_id) " &
                     "Values (@p0,@p1,5,'F019',@p2,19001,100,1,1,1,1,4)", v, Date.Today, Format(v, "00000000"))
            ' Lines 19011-19012 and 19021-19022: 2 (sale 19001) or 3 (sale 19002) LAPICERO AZUL and 5 CUADERNO A4 100 HOJAS.
            Ejecutar("Insert Into Inventario (inv_id,inv_fecha,inv_tipoInv_id,inv_Doc_id,inv_art_id,inv_cantidad,inv_precio) Values (@p0,@p1,2,@p2,1,@p3,1)", 19001 + (v - 19000) * 10, Date.Today, v, v - 18999)
            ' Both lines point at their sale through inv_Doc_id = v. Their ids are 19001 or 19002
            ' plus (v - 19000) * 10, so v = 19002 gives 19001 + 20 = 19021 and 19022. Those are
            ' the ids the Inventario delete above lists, so changing this formula means changing
            ' that list too.
            Ejecutar("Insert Into Inventario (inv_id,inv_fecha,inv_tipoInv_id,inv_Doc_id,inv_art_id,inv_cantidad,inv_precio) Values (@p0,@p1,2,@p2,2,5,3)", 19002 + (v - 19000) * 10, Date.Today, v)
        Next
    End Sub

    ''' <summary>Opens FRMBuscarDocumento from abrir, searches today's documents of numero and double-clicks the first row.</summary>
    Private Shared Sub Elegir(abrir As Action, numero As String)
        EnDialogo(Of PrineRa.FRMBuscarDocumento)(abrir, Sub(b)
                                                           ' Only the first result row is taken, so numero
                                                           ' should identify a single document.
                                                           b.txtnumdoc.Text = numero
                                                           b.btnbuscar.PerformClick()
                                                           ' The current cell is set first so the handler sees
                                                           ' row 0 as the chosen document, since no mouse
                                                           ' pointer is involved.
                                                           b.DataGridView1.CurrentCell = b.DataGridView1.Rows(0).Cells(0)
                                                           ' The double-click is raised through the grid's
                                                           ' protected OnDoubleClick, as a user picking the
                                                           ' document would.
                                                           Evento(b.DataGridView1, "OnDoubleClick")
                                                       End Sub)
    End Sub

    ''' <summary>Fills a new guide as its user does: the sale ven_id, arrival at Miraflores, vehicle, driver, reason, weight and packages.</summary>
    Private Shared Sub LlenarGuia(g As PrineRa.FRMGuiaDeRemision, ven_id As Integer, placa As String, distrito As String)
        ' Pressing Nuevo first makes each call start a fresh guide.
        ' GuiaSinVehiculoOSinLlegadaNoSeGuarda relies on this to fill the same screen twice.
        g.btnnuevo.PerformClick()
        Elegir(Sub() g.btnbuscarventas.PerformClick(), Format(ven_id, "00000000"))
        g.cbodellegada.Text = "LIMA"
        g.cboprollegada.Text = "LIMA"
        g.cbodisllegada.Text = distrito
        ' The plate is typed, not picked from a list. A plate with no Vehiculos row, such as
        ' I19-999, makes the save refuse.
        g.cboplaca.Text = placa
        g.txtcertificado.Text = "CI-19"
        g.txtnroDocCond.Text = "19190001"
        ' OnKeyPress is protected, so it is called through reflection with Enter (character 13).
        ' This runs the screen's key handler on the driver's document number, and the driver's
        ' names and license from T_EMPLEADOS 19001 are then expected to appear.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g.txtnroDocCond, {New KeyPressEventArgs(ChrW(13))})
        g.cbomotivo.Text = "VENTA"
        g.txtPesototal.Text = "25"
        g.txtBultos.Text = "3"
    End Sub

    ''' <summary>Article|quantity of each row of the lines a grid is bound to.</summary>
    Private Shared Function Lineas(grid As DataGridView) As IEnumerable(Of String)
        ' The grid's DataSource must be a DataTable with Articulo and Cantidad columns, or
        ' DirectCast or the column lookup throws. Quantities are formatted without decimals, so
        ' 2.00 becomes 2. ToList copies the result so later grid changes can't alter it.
        Return DirectCast(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) $"{r("Articulo")}|{CDec(r("Cantidad")):0}").ToList()
    End Function

    ''' <summary>Runs accion on the guide screen as frmcontrolVentas' "Gen. Guia" opens it.</summary>
    Private Shared Sub EnGuia(accion As Action(Of PrineRa.FRMGuiaDeRemision))
        ' The shared location is set before the control screen exists and is never reset, so it
        ' stays in force for later tests.
        PrineRa.modgen.xlocal = "TIENDA"
        Dim control As New PrineRa.frmcontrolVentas
        Try
            control.Show()
            EnDialogo(Of PrineRa.FRMGuiaDeRemision)(Sub() control.btngenguia.PerformClick(), accion)
        Finally
            ' Disposal sits in Finally so a failed assertion inside accion doesn't leave the
            ' control screen open for the next test.
            control.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub GuiaDeUnaVentaSeGuardaYSeEdita()
        Datos()
        Dim textos As New List(Of String)
        Dim numero As String = Nothing
        EnGuia(Sub(g)
                   LlenarGuia(g, 19001, "I19-001", "MIRAFLORES")
                   Assert.Equal({"LAPICERO AZUL|2", "CUADERNO A4 100 HOJAS|5"}, Lineas(g.DataGridView1))
                   Assert.Equal("PRUEBA I19|Chofer Uno|Q19190001", g.txtnombreCond.Text & "|" & g.txtApellidosCond.Text & "|" & g.cbolicencia.Text)
                   ' Messages from both saves are collected and checked only after the screen
                   ' closes. Any message text, even a confirmation, fails the test.
                   textos.AddRange(Mensajes(Sub() g.btnguardar.PerformClick()))
                   ' The number shown after the first save is the one the stored row must carry.
                   numero = g.txtnro.Text
                   ' Modificar followed by a second save must update the same guide, since the
                   ' final query reads it by sale and expects the edited observation.
                   g.btnmodificar.PerformClick()
                   g.txtobservacion.Text = "PRUEBA I19 EDITADA"
                   textos.AddRange(Mensajes(Sub() g.btnguardar.PerformClick()))
               End Sub)
        Assert.Empty(textos)
        ' LlenarGuia never types the starting point's code, so its expected value depends on what
        ' the screen sets by itself. Weight and packages are rounded in SQL, so they compare as 25
        ' and 3.
        Assert.Equal($"T001|{numero}|150132|150122|19001|25|3|PRUEBA I19 EDITADA|10|1|1", Leer("Select concat(Guia_serie,'|',Guia_nro,'|',Guia_ubigeo_partida,'|',Guia_ubigeo_llegada,'|',Guia_vehi_id,'|',round(Guia_pesototal),'|',round(Guia_bultos),'|',Guia_observacion,'|',Guia_est_id,'|',Guia_mot_id,'|',Guia_tipodoc_id) From GuiaVenta Where Guia_ven_id=19001"))
    End Sub

    <Fact>
    Public Sub GuiaEnviadaAbreSuPdf()
        Datos()
        ' Only the log written after this point is read, so entries from earlier runs for the same
        ' number can't satisfy the asserts.
        Dim desde = New FileInfo(LogEFacturacion).Length
        Dim textos As New List(Of String)
        Dim numero As String = Nothing, respuesta As String = Nothing, pdf As String = Nothing
        ' The last assert reads what was saved to archivo and requires the %PDF signature that
        ' every PDF file begins with.
        Dim archivo = NavegadorQueGuarda("prinera-guia-19.pdf")
        EnGuia(Sub(g)
                   LlenarGuia(g, 19002, "I19-001", "MIRAFLORES")
                   textos.AddRange(Mensajes(Sub() g.btnguardar.PerformClick()))
                   numero = g.txtnro.Text
                   EnDialogo(Of PrineRa.FrmEnviarGuias_GRT)(Sub() g.btnenviarSunat.PerformClick(), Sub(envio)
                                                                                                        envio.btnenviar.PerformClick()
                                                                                                        respuesta = envio.lblmensaje.Text
                                                                                                    End Sub)
                   textos.AddRange(Mensajes(Sub() g.btnObtenerPDF.PerformClick()))
                   pdf = g.lblmensaje.Text
               End Sub)
        Assert.Empty(textos)
        Assert.Contains("""aceptada_por_sunat"": true", respuesta)
        Dim log = LogDesde(desde)
        ' Both log entries are matched as literal text. The generation request carries the number
        ' unquoted and the query carries it as a quoted string, so reformatting either request's
        ' JSON breaks these asserts.
        Assert.Contains($"""operacion"":""generar_guia"",""tipo_de_comprobante"":7,""serie"":""T001"",""numero"":{numero}", log)
        Assert.Contains($"""operacion"":""consultar_guia"",""tipo_de_comprobante"":7,""serie"":""T001"",""numero"":""{numero}""", log)
        ' The trailing quote requires the path to end right after the number, so 41 can't match
        ' inside 410.
        Assert.Contains($"/pdf/T001-{numero}""", pdf)
        Assert.StartsWith("%PDF", Guardado(archivo))
    End Sub

    <Fact>
    Public Sub GuiaSinVehiculoOSinLlegadaNoSeGuarda()
        Datos()
        Dim sinVehiculo As List(Of String) = Nothing, sinLlegada As List(Of String) = Nothing
        EnGuia(Sub(g)
                   LlenarGuia(g, 19001, "I19-999", "MIRAFLORES")
                   sinVehiculo = Mensajes(Sub() g.btnguardar.PerformClick())
                   ' Refilling presses Nuevo again, giving the second attempt a valid vehicle and
                   ' an empty district.
                   LlenarGuia(g, 19001, "I19-001", "")
                   sinLlegada = Mensajes(Sub() g.btnguardar.PerformClick())
               End Sub)
        ' Each attempt must show exactly one message, so an extra warning or a confirmation fails
        ' here.
        Assert.Equal({"Faltan datos del Vehiculo por favor Verifique"}, sinVehiculo)
        Assert.Equal({"Debe de indicar correctamente los lugares de Partida y Llegada"}, sinLlegada)
        Assert.Equal(0L, CLng(Leer("Select count(*) From GuiaVenta Where Guia_ven_id=19001")))
    End Sub

    <Fact>
    Public Sub GuiaBuscadaSeCargaYSeEdita()
        Datos()
        ' The guide is inserted directly for sale 19002 with number 919, then found through the
        ' screen's own search. Weight 40 and 4 packages let the loaded fields be checked against
        ' the row.
        Ejecutar("Insert Into GuiaVenta (Guia_id,Guia_ven_id,Guia_serie,Guia_nro,Guia_fechaemision,Guia_fechatraslado,Guia_ptopartida,Guia_ubigeo_partida,Guia_ptollegada," &
                 "Guia_ubigeo_llegada,Guia_vehi_id,Guia_licencia,Guia_mot_id,Guia_tipodocventa,Guia_est_id,Guia_tipodoc_id,Guia_conddoc,Guia_condnombres,Guia_condapellidos,Guia_pesototal,Guia_bultos) " &
                 "Values (19001,19002,'T001','919',@p0,@p0,'Av. Partida I19',150101,'Av. Llegada I19',70101,19001,'Q19190001',1,'FacturaElectronica',10,1,'19190001','PRUEBA I19','Chofer Uno',40,4)", Date.Today)
        Dim textos As New List(Of String)
        EnGuia(Sub(g)
                   Elegir(Sub() g.btnbuscarguia.PerformClick(), "919")
                   ' The client name arrives through the sale the guide points at. Weight and
                   ' packages are shown with two decimals, so 40 appears as 40.00.
                   Assert.Equal("19001|19002|T001|919|CALLAO|CALLAO|I19-001|VENTA|PRUEBA I19 CLIENTE SAC|DNI|40.00|4.00",
                                String.Join("|", g.txtguia_id.Text, g.txtguia_ven_id.Text, g.txtserie.Text, g.txtnro.Text, g.cbodellegada.Text, g.cbodisllegada.Text,
                                            g.cboplaca.Text, g.cbomotivo.Text, g.txtclinombre.Text, g.cboTipodocCond.Text, g.txtPesototal.Text, g.txtBultos.Text))
                   ' Three pens show that the loaded lines are those of sale 19002, not 19001.
                   Assert.Equal({"LAPICERO AZUL|3", "CUADERNO A4 100 HOJAS|5"}, Lineas(g.DataGridView1))
                   g.btnmodificar.PerformClick()
                   g.txtdirllegada.Text = "Av. Llegada I19 EDITADA"
                   g.txtBultos.Text = "6"
                   textos.AddRange(Mensajes(Sub() g.btnguardar.PerformClick()))
               End Sub)
        Assert.Empty(textos)
        ' Only the arrival address and the package count change. Number 919, the arrival code and
        ' weight 40 must come back as stored, which shows the edit updated the row in place.
        Assert.Equal("919|Av. Llegada I19 EDITADA|70101|40|6", Leer("Select concat(Guia_nro,'|',Guia_ptollegada,'|',Guia_ubigeo_llegada,'|',round(Guia_pesototal),'|',round(Guia_bultos)) From GuiaVenta Where Guia_id=19001"))
    End Sub

    <Fact>
    Public Sub ParametrosDeInicioDanElNumeroDeLaGuia()
        Datos()
        Dim inicio = PrineRa.My.MyProject.Forms.FRMInicio
        Try
            inicio.Show()
            Assert.Contains("IMP-FACTURAS 1", inicio.cboprinter1.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("mostrar"))))
            inicio.txtseriedlibre.Text = "T001"
            inicio.txtnumdocdlibre.Text = "41"
            inicio.btnguardar.PerformClick()
            Assert.False(inicio.Visible)
        Finally
            ' Disposing the default instance makes the next My.Forms access build a new one.
            inicio.Dispose()
        End Try
        ' Row 3 of the shared parameters holds the series and next number typed above.
        Assert.Equal("T001|41", PrineRa.ClaseGen2.parametro(3, 0) & "|" & PrineRa.ClaseGen2.parametro(3, 1))
        Dim mostrado As String = Nothing
        EnGuia(Sub(g)
                   ' This is read before LlenarGuia presses Nuevo, so it is what the screen shows
                   ' on opening.
                   mostrado = g.txtserie.Text & "-" & g.txtnro.Text
                   LlenarGuia(g, 19001, "I19-001", "MIRAFLORES")
                   Mensajes(Sub() g.btnguardar.PerformClick())
               End Sub)
        Assert.Equal("T001-41", mostrado)
        ' Saving uses 41 and moves the stored number on by one, to 42.
        Assert.Equal(42, CInt(PrineRa.ClaseGen2.parametro(3, 1)))
    End Sub

    <Fact>
    Public Sub VehiculoSeRegistraYSeEdita()
        Datos()
        Dim frm = PrineRa.My.MyProject.Forms.FRMRegistroUnidades
        Try
            frm.Show()
            frm.btnnuevo.PerformClick()
            frm.txtnro.Text = "U-19"
            frm.txtplaca.Text = "I19-002"
            frm.cboMarNombre.Text = "PRUEBA I19 MARCA"
            frm.cbomodnombre.Text = "PRUEBA I19 MODELO"
            frm.txtchasis.Text = "CH19"
            frm.txtmotor.Text = "MO19"
            frm.nudaño.Value = 2020
            frm.txtcolor.Text = "BLANCO"
            frm.cboTipoServicio.Text = "CARGA"
            frm.txtasientos.Text = "2"
            frm.txtpax.Text = ""
            ' An empty number is refused before anything is saved.
            Assert.Equal({"Ingrese un valor numérico válido en pax"}, Mensajes(Sub() frm.btnguardar.PerformClick()))
            Assert.Equal(0L, CLng(Leer("Select count(*) From Vehiculos Where vehi_placa='I19-002'")))
            frm.txtpax.Text = "3"
            frm.txtgalonaje.Text = "50"
            frm.txttanqueo.Text = "45"
            frm.txtreceptorGPS.Text = "GPS19"
            frm.cboestado.Text = "Activo"
            Assert.Equal({"Datos Guardados"}, Mensajes(Sub() frm.btnguardar.PerformClick()))
            frm.rbplaca.Checked = True
            ' I19-00 can also match I19-001 from Datos, so the row is chosen by exact plate.
            ' Single throws if no row, or more than one, carries it.
            frm.txtdato.Text = "I19-00"
            Dim fila = frm.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Placa").Value) = "I19-002")
            frm.DataGridView1.CurrentCell = fila.Cells(0)
            Evento(frm.DataGridView1, "OnDoubleClick")
            Assert.Equal("PRUEBA I19 MARCA|PRUEBA I19 MODELO|2020|3", frm.cboMarNombre.Text & "|" & frm.cbomodnombre.Text & "|" & frm.nudaño.Value & "|" & frm.txtpax.Text)
            ' Modificar before saving makes the second save change the loaded vehicle. The final
            ' query expects one row for the plate, with color ROJO.
            frm.btnmodificar.PerformClick()
            frm.txtcolor.Text = "ROJO"
            Assert.Equal({"Datos Guardados"}, Mensajes(Sub() frm.btnguardar.PerformClick()))
        Finally
            frm.Dispose()
        End Try
        ' Brand and model are stored as ids 19001, resolved from the names chosen in the combos.
        ' Seats and pax are rounded in SQL.
        Assert.Equal("U-19|19001|19001|2020|ROJO|2|3|CARGA|GPS19|Activo", Leer("Select concat(vehi_nro,'|',vehi_mar_id,'|',vehi_mod_id,'|',vehi_anio,'|',vehi_color,'|',round(vehi_asientos),'|',round(vehi_pax),'|',vehi_TipoServicio,'|',vehi_gps,'|',vehi_estado) From Vehiculos Where vehi_placa='I19-002'"))
    End Sub

    <Fact>
    Public Sub VentaYCotizacionBuscadasPasanASuPantalla()
        Datos()
        Ejecutar("Delete From DTCotizacion Where dtcoti_coti_id Between 19000 And 19999")
        Ejecutar("Delete From Cotizacion Where ven_id Between 19000 And 19999")
        Ejecutar("Insert Into Cotizacion (ven_id,Ven_Fecha,ven_doc_id,ven_serie,ven_numdoc,ven_cli_id,Ven_monto,ven_us_id,ven_est_id,ven_incigv) Values (19001,@p0,8,'PROF','19919',19001,50,1,9,1)", Date.Today)
        Ejecutar("Insert Into DTCotizacion (dtcoti_coti_id,dtcoti_art_id,dtcoti_cantidad,dtcoti_precio) Values (19001,1,4,1),(19001,3,2,18)")
        Dim venta = PrineRa.My.MyProject.Forms.FRMRegistroVentas
        Try
            venta.Show()
            ' The search screen is reached through its My.Forms default instance rather than
            ' EnDialogo, and it is driven after the click returns.
            venta.btnbuscar.PerformClick()
            Dim b = PrineRa.My.MyProject.Forms.FRMBuscarDocumento
            b.txtnumdoc.Text = "00019002"
            b.btnbuscar.PerformClick()
            b.DataGridView1.CurrentCell = b.DataGridView1.Rows(0).Cells(0)
            Evento(b.DataGridView1, "OnDoubleClick")
            Assert.Equal("19002|F019|00019002|PRUEBA I19 CLIENTE SAC", String.Join("|", venta.txtven_id.Text, venta.txtserie.Text, venta.txtnumdoc.Text, venta.cboclinombre.Text))
            Assert.Equal({"LAPICERO AZUL|3", "CUADERNO A4 100 HOJAS|5"}, Lineas(venta.DataGridView1))
        Finally
            venta.Dispose()
            ' The default search instance is disposed so the cotización search gets a new one, not
            ' the screen left over from the sale search.
            PrineRa.My.MyProject.Forms.FRMBuscarDocumento.Dispose()
        End Try
        Dim coti = PrineRa.My.MyProject.Forms.frmCotizacion
        Try
            coti.Show()
            coti.btnbuscar.PerformClick()
            Dim b = PrineRa.My.MyProject.Forms.FRMBuscarDocumento
            b.txtnumdoc.Text = "19919"
            b.btnbuscar.PerformClick()
            b.DataGridView1.CurrentCell = b.DataGridView1.Rows(0).Cells(0)
            Evento(b.DataGridView1, "OnDoubleClick")
            Assert.Equal("19001|PRUEBA I19 CLIENTE SAC", coti.txtven_id.Text & "|" & coti.cboclinombre.Text)
            Assert.Equal({"LAPICERO AZUL|4", "PAPEL BOND A4 X 500|2"}, Lineas(coti.DataGridView1))
        Finally
            coti.Dispose()
            PrineRa.My.MyProject.Forms.FRMBuscarDocumento.Dispose()
        End Try
    End Sub

End Class
