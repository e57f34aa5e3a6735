Imports System.IO
Imports System.Reflection

' Dispatch guides from a sale (FRMGuiaDeRemision as frmcontrolVentas opens it, FRMBuscarDocumento, FrmEnviarGuias_GRT,
' RepGuiaventa), the vehicles (FRMRegistroUnidades) and the start parameters the guide reads (FRMInicio).
Public Class GuiasTests

    ''' <summary>Client, vehicle, driver and the confirmed sales 19001-19002 (with two lines each) afresh, without guides.</summary>
    Private Shared Sub Datos()
        Preparar()
        For Each orden In {"Delete From GuiaVenta Where Guia_ven_id Between 19000 And 19999", "Delete From Inventario Where inv_id Between 19000 And 19999",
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
            Ejecutar("Insert Into Ventas (ven_id,ven_fecha,ven_doc_id,ven_serie,ven_numdoc,ven_cli_id,Ven_monto,ven_us_id,ven_loc_id,ven_cpago_id,ven_epag_id,ven_est_id) " &
                     "Values (@p0,@p1,5,'F019',@p2,19001,100,1,1,1,1,4)", v, Date.Today, Format(v, "00000000"))
            ' Lines 19011-19012 and 19021-19022: 2 (sale 19001) or 3 (sale 19002) LAPICERO AZUL and 5 CUADERNO A4 100 HOJAS.
            Ejecutar("Insert Into Inventario (inv_id,inv_fecha,inv_tipoInv_id,inv_Doc_id,inv_art_id,inv_cantidad,inv_precio) Values (@p0,@p1,2,@p2,1,@p3,1)", 19001 + (v - 19000) * 10, Date.Today, v, v - 18999)
            Ejecutar("Insert Into Inventario (inv_id,inv_fecha,inv_tipoInv_id,inv_Doc_id,inv_art_id,inv_cantidad,inv_precio) Values (@p0,@p1,2,@p2,2,5,3)", 19002 + (v - 19000) * 10, Date.Today, v)
        Next
    End Sub

    ''' <summary>Opens FRMBuscarDocumento from abrir, searches today's documents of numero and double-clicks the first row.</summary>
    Private Shared Sub Elegir(abrir As Action, numero As String)
        EnDialogo(Of PrineRa.FRMBuscarDocumento)(abrir, Sub(b)
                                                           b.txtnumdoc.Text = numero
                                                           b.btnbuscar.PerformClick()
                                                           b.DataGridView1.CurrentCell = b.DataGridView1.Rows(0).Cells(0)
                                                           Evento(b.DataGridView1, "OnDoubleClick")
                                                       End Sub)
    End Sub

    ''' <summary>Fills a new guide as its user does: the sale ven_id, arrival at Miraflores, vehicle, driver, reason, weight and packages.</summary>
    Private Shared Sub LlenarGuia(g As PrineRa.FRMGuiaDeRemision, ven_id As Integer, placa As String, distrito As String)
        g.btnnuevo.PerformClick()
        Elegir(Sub() g.btnbuscarventas.PerformClick(), Format(ven_id, "00000000"))
        g.cbodellegada.Text = "LIMA"
        g.cboprollegada.Text = "LIMA"
        g.cbodisllegada.Text = distrito
        g.cboplaca.Text = placa
        g.txtcertificado.Text = "CI-19"
        g.txtnroDocCond.Text = "19190001"
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g.txtnroDocCond, {New KeyPressEventArgs(ChrW(13))})
        g.cbomotivo.Text = "VENTA"
        g.txtPesototal.Text = "25"
        g.txtBultos.Text = "3"
    End Sub

    ''' <summary>Article|quantity of each row of a grid of sale lines.</summary>
    Private Shared Function Lineas(grid As DataGridView) As IEnumerable(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) $"{r.Cells("Articulo").Value}|{CDec(r.Cells("Cantidad").Value):0}").ToList()
    End Function

    ''' <summary>Runs accion on the guide screen as frmcontrolVentas' "Gen. Guia" opens it.</summary>
    Private Shared Sub EnGuia(accion As Action(Of PrineRa.FRMGuiaDeRemision))
        PrineRa.modgen.xlocal = "TIENDA"
        Dim control As New PrineRa.frmcontrolVentas
        Try
            control.Show()
            EnDialogo(Of PrineRa.FRMGuiaDeRemision)(Sub() control.btngenguia.PerformClick(), accion)
        Finally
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
                   textos.AddRange(Mensajes(Sub() g.btnguardar.PerformClick()))
                   numero = g.txtnro.Text
                   g.btnmodificar.PerformClick()
                   g.txtobservacion.Text = "PRUEBA I19 EDITADA"
                   textos.AddRange(Mensajes(Sub() g.btnguardar.PerformClick()))
               End Sub)
        Assert.Empty(textos)
        Assert.Equal($"T001|{numero}|150132|150122|19001|25|3|PRUEBA I19 EDITADA|10|1|1", Leer("Select concat(Guia_serie,'|',Guia_nro,'|',Guia_ubigeo_partida,'|',Guia_ubigeo_llegada,'|',Guia_vehi_id,'|',round(Guia_pesototal),'|',round(Guia_bultos),'|',Guia_observacion,'|',Guia_est_id,'|',Guia_mot_id,'|',Guia_tipodoc_id) From GuiaVenta Where Guia_ven_id=19001"))
    End Sub

    <Fact>
    Public Sub GuiaEnviadaAbreSuPdf()
        Datos()
        Dim desde = New FileInfo(LogEFacturacion).Length
        Dim textos As New List(Of String)
        Dim numero As String = Nothing, respuesta As String = Nothing, pdf As String = Nothing
        ' The link opens in the browser xdg-open is given, here one that saves the PDF.
        Dim archivo = Path.Combine(Path.GetTempPath(), "prinera-guia-19.pdf")
        File.Delete(archivo)
        Environment.SetEnvironmentVariable("BROWSER", "curl -s -o " & archivo & " %s")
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
        Assert.Contains($"""operacion"":""generar_guia"",""tipo_de_comprobante"":7,""serie"":""T001"",""numero"":{numero}", log)
        Assert.Contains($"""operacion"":""consultar_guia"",""tipo_de_comprobante"":7,""serie"":""T001"",""numero"":""{numero}""", log)
        Assert.Contains($"/pdf/T001-{numero}""", pdf)
        Dim limite = Date.Now.AddSeconds(10)
        While Not File.Exists(archivo) AndAlso Date.Now < limite
            Threading.Thread.Sleep(100)
        End While
        Threading.Thread.Sleep(300)
        Assert.StartsWith("%PDF", File.ReadAllText(archivo))
    End Sub

End Class
