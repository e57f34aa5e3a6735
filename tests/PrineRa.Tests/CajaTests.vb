Imports System.IO

' The cash screens' jobs: boxes and classes (frmcajas), types and subtypes (FrmTablas), income (frmCajaingreso),
' expenses and "por rendir" (frmCajaegreso), transfers (frmCajatraslado), the daily close (FrmCierreCaja), the
' reports and their exports (FrmConsultaCaja, FrmConsultaGastoxRendir, frmmulticonsultas), supplier payments
' (FrmRegPagos → frmCajaegreso) and the purchase search (FrmBuscaComprasArt).
Public Class CajaTests
    ' Cajas and TIPODOCUMENTO ids are read into a Byte, so the test boxes are 150 and 151.
    Private Const Caja As String = "PRUEBA I15 CAJA"
    Private Const Banco As String = "PRUEBA I15 BANCO"
    Private Shared ReadOnly Dia As New Date(2026, 11, 2)

    ''' <summary>The user the login leaves, two test boxes, a cost centre of their own site, and no movements.</summary>
    Private Shared Sub Preparar15()
        Preparar()
        PrineRa.modgen.xnivel = 1
        PrineRa.modgen.xus_id = 1
        PrineRa.modgen.xloc_id = "1"
        PrineRa.modgen.Xus = "admin"
        Ejecutar("Delete From GastosporRendir Where GasRendir_cajagen_id In (Select cajagen_id From Cajagen Where cajagen_caja_id In (150,151))")
        Ejecutar("Delete From Cajagen Where cajagen_caja_id In (150,151)")
        Ejecutar("Delete From CajaSaldos Where cajasal_caja_id In (150,151)")
        Ejecutar("Delete From Cajas Where Caja_Nro In (150,151) Or Caja_Nombre Like 'PRUEBA I15%'")
        Ejecutar("Insert Into Cajas Values (150,@p0,'Caja de pruebas','Activo','1-4'),(151,@p1,'Cta. de pruebas','Activo','1-4')", Caja, Banco)
        Ejecutar("Delete From CCostos Where cc_id=15000")
        Ejecutar("Insert Into CCostos (cc_id,cc_nombre,cc_estado,cc_sede) Values (15000,'PRUEBA I15 CC','Activo','PRUEBA I15 SEDE')")
    End Sub

    ''' <summary>Starts the program, logs in as admin and opens a screen from the "Caja y Proveedores" menu.</summary>
    Private Shared Function DesdeElMenu(Of T As Form)(opcion As String, ByRef principal As PrineRa.MDIPrincipal) As T
        Dim p As PrineRa.MDIPrincipal = Nothing
        Assert.Empty(Mensajes(Sub() p = Entrar()))
        principal = p
        principal.CajaToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().Single(Function(i) i.Text = opcion).PerformClick()
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ''' <summary>Picks an item from the list as a user does: its text is set and SelectedIndexChanged runs.</summary>
    Private Shared Sub Elegir(cbo As ComboBox, texto As String)
        Dim i = cbo.FindStringExact(texto)
        Assert.True(i >= 0, texto & " no está en " & cbo.Name)
        ' Picking again the item the combo already shows puts its text back.
        If cbo.SelectedIndex = i Then cbo.SelectedIndex = -1
        cbo.SelectedIndex = i
    End Sub

    Private Shared Function Celdas(grilla As DataGridView, columna As Integer) As String()
        Return grilla.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(columna).FormattedValue)).ToArray()
    End Function

    ''' <summary>Runs an export button with $PRINERA_EXPORTS set and returns the lines of the CSV it wrote.</summary>
    Private Shared Function Exportar(boton As Button) As String()
        Dim carpeta = Path.Combine(Path.GetTempPath(), "prinera-i15-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("PRINERA_EXPORTS", carpeta)
        Try
            Assert.Empty(Mensajes(Sub() boton.PerformClick()))
            Return File.ReadAllLines(File.ReadAllLines(Path.Combine(carpeta, "excel.log")).Last())
        Finally
            Environment.SetEnvironmentVariable("PRINERA_EXPORTS", Nothing)
        End Try
    End Function

    ''' <summary>An income of monto in box caja on day dia through frmCajaingreso.</summary>
    Private Shared Sub Ingreso(frm As PrineRa.frmCajaingreso, caja As String, dia As Date, monto As String)
        Elegir(frm.cbocaja, caja)
        frm.dtfechaliquida.Value = dia
        frm.btnnuevo.PerformClick()
        Elegir(frm.cbotipoingreso, "Cobranza")
        frm.cborazon.Text = "PRUEBA I15 CLIENTE"
        Elegir(frm.cbotipodoc, "Recibo")
        frm.txtdoc.Text = "R-15001"
        Elegir(frm.CboSedes, "PRUEBA I15 SEDE")
        Elegir(frm.CboCCostos, "PRUEBA I15 CC")
        frm.txtmonto.Text = monto
        frm.txtdetalles.Text = "PRUEBA I15 COBRO"
        Assert.Empty(Mensajes(Sub() frm.btnguardar.PerformClick()))
    End Sub

    ''' <summary>An expense of monto in box caja on day dia through frmCajaegreso; clase Nothing leaves "Todos", rubro given means "Por Rendir".</summary>
    Private Shared Sub Egreso(frm As PrineRa.frmCajaegreso, caja As String, dia As Date, clase As String, tipo As String, monto As String, Optional rubro As String = Nothing)
        Elegir(frm.cbocaja, caja)
        frm.dtfechaliquida.Value = dia
        frm.btnnuevo.PerformClick()
        If clase IsNot Nothing Then Elegir(frm.CboClase, clase)
        Elegir(frm.cbotipoegreso, tipo)
        If rubro IsNot Nothing Then
            Elegir(frm.cborubro, rubro)
            frm.cboabono.Text = "PRUEBA I15 ABONO"
            frm.cboresponsable.Text = "PRUEBA I15 RESPONSABLE"
            frm.txtnotas.Text = "rinde el lunes"
        End If
        frm.cborazon.Text = "PRUEBA I15 PROVEEDOR"
        Elegir(frm.cbotipodoc, "Voucher")
        frm.txtdoc.Text = "V-" & monto
        Elegir(frm.CboSedes, "PRUEBA I15 SEDE")
        Elegir(frm.CboCCostos, "PRUEBA I15 CC")
        frm.txtmonto.Text = monto
        frm.txtdetalles.Text = "PRUEBA I15 " & tipo
        Assert.Empty(Mensajes(Sub() frm.btnguardar.PerformClick()))
    End Sub

    ''' <summary>A transfer of monto from caja to banco on day dia through frmCajatraslado.</summary>
    Private Shared Sub Traslado(frm As PrineRa.frmCajatraslado, dia As Date, monto As String)
        Elegir(frm.cbocajao, Caja)
        frm.btnnuevo.PerformClick()
        frm.dtfechaliquida.Value = dia
        frm.dtfechaopera.Value = dia
        Elegir(frm.cbocajad, Banco)
        Elegir(frm.cbotipodoc, "Voucher")
        frm.txtdoc.Text = "T-15001"
        frm.TxtMoneda1.Text = monto
        frm.TxtMoneda2.Text = monto
        frm.txtdetalles.Text = "PRUEBA I15 DEPOSITO"
        Assert.Empty(Mensajes(Sub() frm.btnguardar.PerformClick()))
    End Sub

    ''' <summary>The day's movements of the test box: income 500, expenses 80 and 120 (por rendir), transfer 100 to the bank.</summary>
    Private Shared Sub MovimientosDelDia()
        Dim ing As New PrineRa.frmCajaingreso
        Dim egr As New PrineRa.frmCajaegreso
        Dim tra As New PrineRa.frmCajatraslado
        Try
            ing.Show() : egr.Show() : tra.Show()
            Ingreso(ing, Caja, Dia, "500")
            Egreso(egr, Caja, Dia, "Gastos Administrativos", "Detraccion", "80")
            Egreso(egr, Caja, Dia, "Gastos Operativos", "Por Rendir", "120", "Pago a Proveedores")
            Traslado(tra, Dia, "100")
        Finally
            ing.Dispose() : egr.Dispose() : tra.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub IngresoDelDiaSeGuardaYSeSuma()
        Preparar15()
        Dim principal As PrineRa.MDIPrincipal = Nothing
        Dim frm = DesdeElMenu(Of PrineRa.frmCajaingreso)("Ingresos de Caja", principal)
        Try
            Ingreso(frm, Caja, Dia, "500")
            Ingreso(frm, Caja, Dia, "250.50")
            Assert.Equal("750.50", frm.txtsaldo.Text)
            Assert.Equal({"500.00", "250.50"}, Celdas(frm.datagrid1, 9))
        Finally
            frm.Dispose()
            principal.Dispose()
        End Try
        Assert.Equal("2|750.50|PRUEBA I15 CLIENTE|15000|1", Leer("Select CONCAT(count(*),'|',sum(cajagen_monto),'|',min(cajagen_cliprov),'|',min(cajagen_cc_id),'|',min(cajagen_tipomov)) From Cajagen Where cajagen_caja_id=150 And cajagen_fechaliquida=@p0 And cajagen_tping_id=2", Dia))
    End Sub

    <Fact>
    Public Sub IngresoYEgresoSinCentroDeCostoNoSeGuardan()
        Preparar15()
        Dim ing As New PrineRa.frmCajaingreso
        Dim egr As New PrineRa.frmCajaegreso
        Try
            ing.Show()
            Elegir(ing.cbocaja, Caja)
            ing.btnnuevo.PerformClick()
            Elegir(ing.cbotipoingreso, "Cobranza")
            ing.txtmonto.Text = "40"
            Assert.Equal({"Seleccione Centro de Costo"}, Mensajes(Sub() ing.btnguardar.PerformClick()))
            egr.Show()
            Elegir(egr.cbocaja, Caja)
            egr.btnnuevo.PerformClick()
            Elegir(egr.CboClase, "Gastos Administrativos")
            Elegir(egr.cbotipoegreso, "Detraccion")
            Assert.Equal({"Seleccione Centro de Costo"}, Mensajes(Sub() egr.btnguardar.PerformClick()))
        Finally
            ing.Dispose() : egr.Dispose()
        End Try
        Assert.Equal(0, CInt(Leer("Select count(*) From Cajagen Where cajagen_caja_id=150")))
    End Sub

    <Fact>
    Public Sub EgresoYPorRendirSeGuardanYSeListan()
        Preparar15()
        Dim principal As PrineRa.MDIPrincipal = Nothing
        Dim frm = DesdeElMenu(Of PrineRa.frmCajaegreso)("Egresos de Caja", principal)
        Try
            Egreso(frm, Caja, Dia, "Gastos Administrativos", "Detraccion", "80")
            Egreso(frm, Caja, Dia, "Gastos Operativos", "Por Rendir", "120", "Pago a Proveedores")
            Assert.Equal("200.00", frm.txtsaldo.Text)
            Assert.Equal({"Detraccion", "Por Rendir"}, Celdas(frm.datagrid1, 4).OrderBy(Function(t) t))
            ' The por rendir row, chosen in the grid, shows its advance.
            Dim fila = Array.IndexOf(Celdas(frm.datagrid1, 4), "Por Rendir")
            frm.datagrid1.CurrentCell = frm.datagrid1(0, fila)
            GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(frm.datagrid1, {New DataGridViewCellEventArgs(0, fila)})
            Assert.Equal("Pago a Proveedores|PRUEBA I15 ABONO|PRUEBA I15 RESPONSABLE", frm.cborubro.Text & "|" & frm.cboabono.Text & "|" & frm.cboresponsable.Text)
            Assert.Equal("120.00|2|Pago a Proveedores|PRUEBA I15 ABONO|NO|15000", Leer("Select CONCAT(g.cajagen_monto,'|',g.cajagen_tipomov,'|',te.tpegr_Nombre,'|',r.GasRendir_Abonoa,'|',r.GasRendir_liquidado,'|',r.GasRendir_cc_id) From Cajagen g Join GastosporRendir r On r.GasRendir_cajagen_id=g.cajagen_id Join TIPOEGRESO te On te.tpegr_id=r.GasRendir_tpegr_id Where g.cajagen_caja_id=150"))
            ' Once accounted for, the advance is marked liquidated and its movement takes the rubro.
            frm.btnmodificar.PerformClick()
            frm.chkliquidado.Checked = True
            Assert.Empty(Mensajes(Sub() frm.btnguardar.PerformClick()))
        Finally
            frm.Dispose()
            principal.Dispose()
        End Try
        ' On a screen just opened, a type picked under "Todos", with no class, is stored as that type.
        Dim otro As New PrineRa.frmCajaegreso
        Try
            otro.Show()
            Egreso(otro, Caja, Dia, Nothing, "Detraccion", "30")
        Finally
            otro.Dispose()
        End Try
        Assert.Equal("Detraccion", Leer("Select te.tpegr_Nombre From Cajagen g Join TIPOEGRESO te On te.tpegr_id=g.cajagen_tpegr_id Where g.cajagen_caja_id=150 And g.cajagen_monto=30"))
        Assert.Equal("Pago a Proveedores|SI", Leer("Select CONCAT(te.tpegr_Nombre,'|',r.GasRendir_liquidado) From Cajagen g Join GastosporRendir r On r.GasRendir_cajagen_id=g.cajagen_id Join TIPOEGRESO te On te.tpegr_id=g.cajagen_tpegr_id Where g.cajagen_caja_id=150"))
    End Sub

    <Fact>
    Public Sub TrasladoSaleDeLaCajaYEntraAlBanco()
        Preparar15()
        Dim principal As PrineRa.MDIPrincipal = Nothing
        Dim frm = DesdeElMenu(Of PrineRa.frmCajatraslado)("Traslados de Efectivo", principal)
        Try
            Traslado(frm, Dia, "100")
            Assert.Equal({Banco}, Celdas(frm.datagrid1, 4))
            Assert.Equal({"100.00"}, Celdas(frm.datagrid1, 7))
        Finally
            frm.Dispose()
            principal.Dispose()
        End Try
        Assert.Equal("150|4|100.00|A: PRUEBA I15 BANCO;151|3|100.00|De: PRUEBA I15 CAJA",
                     Leer("Select GROUP_CONCAT(CONCAT(cajagen_caja_id,'|',cajagen_tipomov,'|',cajagen_monto,'|',cajagen_cliprov) Order By cajagen_id Separator ';') From Cajagen Where cajagen_caja_id In (150,151)"))
    End Sub

    <Fact>
    Public Sub CierreDiarioLlevaElSaldoAlDiaSiguienteYSeExporta()
        Preparar15()
        MovimientosDelDia()
        Dim principal As PrineRa.MDIPrincipal = Nothing
        Dim frm = DesdeElMenu(Of PrineRa.FrmCierreCaja)("Cierre Diario", principal)
        Try
            frm.rbtfechaliquida.Checked = True
            Elegir(frm.cbocaja, Caja)
            frm.dtfechaliquida.Value = Dia
            frm.btnconsulta.PerformClick()
            Assert.Equal("500.00|300.00|200.00", frm.txtingreso.Text & "|" & frm.txtegreso.Text & "|" & frm.txtsaldo.Text)
            Assert.Equal(5, frm.datagrid1.Rows.Count)
            Dim csv = Exportar(frm.btnexportaex)
            Assert.Contains(csv, Function(l) l.Contains("PRUEBA I15 Detraccion"))
            Assert.Contains(csv, Function(l) l.Contains("SALDO :"))
            Assert.Empty(Mensajes(Sub() frm.btncerrarcaja.PerformClick()))
            Assert.Equal("200.00", CDec(Leer("Select cajasal_saldo From CajaSaldos Where cajasal_caja_id=150 And cajasal_Tipo='Liquidacion' And cajasal_fecha=@p0", Dia)).ToString("0.00"))
            ' Closing the same day again asks first.
            Assert.Equal({"Ya Existe un Cierre para Esta Caja y Fecha. Desea Cerrar nuevamente?"}, Mensajes(Sub() frm.btncerrarcaja.PerformClick()))
            ' The next day opens with the closed balance; until it is queried, there is nothing to close.
            frm.dtfechaliquida.Value = Dia.AddDays(1)
            Assert.False(frm.btncerrarcaja.Enabled)
            frm.btnconsulta.PerformClick()
            Assert.Equal(1, frm.datagrid1.Rows.Count)
            Assert.Equal("200.00", frm.txtsaldo.Text)
        Finally
            frm.Dispose()
            principal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ConsultaGeneralMuestraElLibroYSusDosExportes()
        Preparar15()
        MovimientosDelDia()
        Dim frm As New PrineRa.FrmConsultaCaja
        Try
            frm.Show()
            Elegir(frm.cbocaja, Caja)
            frm.dtfechainiliquida.Value = Dia
            frm.btnconsulta.PerformClick()
            Assert.Equal("0.00|500.00|300.00|200.00", frm.TxtSalAnt.Text & "|" & frm.TxtIngreso.Text & "|" & frm.TxtEgreso.Text & "|" & frm.txtsaldo.Text)
            Dim completo = Exportar(frm.btnexportaex)
            Assert.Equal("Caja,fechaliquida,fechaopera,Movimiento,Tipo,ClienteProv,Detalle,TipoDoc,NroDoc,Ingreso,Egreso,Saldo", completo(0))
            Assert.EndsWith(",A: PRUEBA I15 BANCO,PRUEBA I15 DEPOSITO,Voucher,T-15001,0.00,100.00,200", completo(5))
            Assert.Equal(",,,,,,,,,500.00,300.00,", completo(6))
            Assert.Equal(",,,,,,,,,,SALDO :,200.00", completo(8))
            Dim personal = Exportar(frm.btnpersonal)
            Assert.Contains(personal, Function(l) l.Contains("SALDO :"))
            Assert.Contains(personal, Function(l) l.StartsWith("2/11/2026") AndAlso l.Contains("PRUEBA I15 COBRO"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ReportesSinCajaNoConsultan()
        Preparar15()
        Dim cierre As New PrineRa.FrmCierreCaja
        Dim consulta As New PrineRa.FrmConsultaCaja
        Dim rendir As New PrineRa.FrmConsultaGastoxRendir
        Try
            consulta.Show() : rendir.Show()
            Assert.False(consulta.btnconsulta.Enabled Or consulta.btnexportaex.Enabled Or consulta.btnpersonal.Enabled)
            Assert.False(rendir.btnconsulta.Enabled Or rendir.btnexportaex.Enabled)
            cierre.Show()
            Assert.False(cierre.btnconsulta.Enabled Or cierre.btncerrarcaja.Enabled Or cierre.btnexportaex.Enabled)
            Elegir(cierre.cbocaja, Caja)
            Assert.True(cierre.btnconsulta.Enabled)
            Assert.False(cierre.btncerrarcaja.Enabled Or cierre.btnexportaex.Enabled)
            Elegir(consulta.cbocaja, Caja)
            Assert.True(consulta.btnconsulta.Enabled)
        Finally
            cierre.Dispose() : consulta.Dispose() : rendir.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub GastosPorRendirSeListanYSeExportan()
        Preparar15()
        MovimientosDelDia()
        Dim frm As New PrineRa.FrmConsultaGastoxRendir
        Try
            frm.Show()
            Elegir(frm.cbocaja, Caja)
            frm.dtfechainiliquida.Value = Dia
            frm.chktodascajas.Checked = True
            Elegir(frm.cbocaja, Caja)
            frm.chkpendiente.Checked = True
            frm.chkliquidado.Checked = True
            frm.btnconsulta.PerformClick()
            Assert.Equal({"PRUEBA I15 ABONO"}, Celdas(frm.datagrid1, 6))
            Assert.Equal("120.00", frm.txtsaldo.Text)
            ' The same box with "all boxes" unticked, both statuses still ticked.
            frm.chktodascajas.Checked = False
            Elegir(frm.cbocaja, Caja)
            frm.btnconsulta.PerformClick()
            Assert.Equal({"PRUEBA I15 ABONO"}, Celdas(frm.datagrid1, 6))
            Dim csv = Exportar(frm.btnexportaex)
            Assert.Contains(csv, Function(l) l.Contains("PRUEBA I15 ABONO") AndAlso l.Contains("Pago a Proveedores"))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub MulticonsultaFiltraYExporta()
        Preparar15()
        MovimientosDelDia()
        Dim frm As New PrineRa.frmmulticonsultas
        Try
            frm.Show()
            frm.chkcaja.Checked = True
            Elegir(frm.cbocaja, Caja)
            frm.dtfechainiliquida.Value = Dia
            frm.btnconsulta.PerformClick()
            Assert.Equal({"80.00", "100.00", "120.00", "500.00"}, Celdas(frm.datagrid1, 13).Select(Function(m) CDec(m).ToString("0.00")).OrderBy(Function(m) CDec(m)).ToArray())
            frm.txtmonto.Text = "100"
            frm.btnconsulta.PerformClick()
            Assert.Equal(2, frm.datagrid1.Rows.Count)
            Dim csv = Exportar(frm.btnexportaex)
            Assert.Equal(3, csv.Length)
            Assert.Contains(csv, Function(l) l.Contains("PRUEBA I15 Por Rendir"))
        Finally
            frm.Dispose()
        End Try
    End Sub
    <Fact>
    Public Sub CajaYClasesNuevasSeGuardan()
        Preparar15()
        Ejecutar("Delete From CLASEGRESO Where Clasegr_nombre Like 'PRUEBA I15%'")
        Ejecutar("Delete From Claseingreso Where Clasing_nombre Like 'PRUEBA I15%'")
        Dim frm As New PrineRa.frmcajas
        Try
            frm.Show()
            frm.btnnuevo.PerformClick()
            ' Modificar in the class panel leaves the new box new.
            frm.BtnModiClas.PerformClick()
            frm.txtnombre.Text = "PRUEBA I15 CAJA CHICA"
            frm.txtdescripcion.Text = "Caja chica de pruebas"
            Elegir(frm.cboestado, "Activo")
            Elegir(frm.cbonivel, "1-4")
            frm.btnguardar.PerformClick()
            Assert.Contains("PRUEBA I15 CAJA CHICA", Celdas(frm.DataGridCajas, 1))
            ' Its level changed with Modificar.
            frm.DataGridCajas.CurrentCell = frm.DataGridCajas.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(1).Value) = "PRUEBA I15 CAJA CHICA").Cells(1)
            Assert.Equal("1-4", frm.cbonivel.Text)
            frm.btnmodificar.PerformClick()
            frm.cbonivel.Text = "1-2-4"
            frm.btnguardar.PerformClick()
            frm.BtnNuevoClas.PerformClick()
            Elegir(frm.CboMovClas, "EGRESO")
            frm.TxtDesClas.Text = "PRUEBA I15 CLASE EGRESO"
            frm.BtnGuardaClas.PerformClick()
            Assert.Contains("PRUEBA I15 CLASE EGRESO", Celdas(frm.DgvClases, 1))
            frm.BtnNuevoClas.PerformClick()
            Elegir(frm.CboMovClas, "INGRESO")
            frm.TxtDesClas.Text = "PRUEBA I15 CLASE INGRESO"
            frm.BtnGuardaClas.PerformClick()
            Assert.Contains("PRUEBA I15 CLASE INGRESO", Celdas(frm.DgvClases, 1))
            ' A class renamed from the same panel.
            frm.BtnModiClas.PerformClick()
            frm.TxtDesClas.Text = "PRUEBA I15 CLASE INGRESO OTROS"
            frm.BtnGuardaClas.PerformClick()
        Finally
            frm.Dispose()
        End Try
        Assert.Equal("Caja chica de pruebas|Activo|1-2-4", Leer("Select CONCAT(Caja_Descripcion,'|',Caja_estado,'|',caja_nivel) From Cajas Where Caja_Nombre='PRUEBA I15 CAJA CHICA'"))
        Assert.Equal(1, CInt(Leer("Select count(*) From CLASEGRESO Where Clasegr_nombre='PRUEBA I15 CLASE EGRESO'")))
        Assert.Equal(1, CInt(Leer("Select count(*) From Claseingreso Where Clasing_nombre='PRUEBA I15 CLASE INGRESO OTROS'")))
    End Sub

    <Fact>
    Public Sub TipoDeEgresoYSuSubtipoSeGuardanYSeListan()
        Preparar15()
        Ejecutar("Delete From SubTipoMovimientos Where subtipo_Nombre Like 'PRUEBA I15%'")
        Ejecutar("Delete From TIPOEGRESO Where tpegr_Nombre Like 'PRUEBA I15%'")
        Dim frm As New PrineRa.FrmTablas
        Try
            frm.Show()
            Assert.Contains("Cobranza", Celdas(frm.datatipo, 1))
            Elegir(frm.cmbmov, "Egreso")
            Assert.Contains("Por Rendir", Celdas(frm.datatipo, 1))
            frm.btnnuevo.PerformClick()
            frm.txtnombre.Text = "PRUEBA I15 MOVILIDAD"
            Elegir(frm.CboClase, "Gastos Operativos")
            frm.cboestado.Text = "Activo"
            frm.cbonivel.Text = "1-2-3-4-5"
            frm.btnguardar.PerformClick()
            Dim fila = Array.IndexOf(Celdas(frm.datatipo, 1), "PRUEBA I15 MOVILIDAD")
            Assert.Equal("Gastos Operativos", Celdas(frm.datatipo, 2)(fila))
            frm.datatipo.CurrentCell = frm.datatipo(0, fila)
            frm.btnnuevosub.PerformClick()
            frm.txtnombresub.Text = "PRUEBA I15 TAXI"
            frm.btnguardarsub.PerformClick()
            frm.datatipo.CurrentCell = frm.datatipo(0, Array.IndexOf(Celdas(frm.datatipo, 1), "PRUEBA I15 MOVILIDAD"))
            Assert.Equal({"PRUEBA I15 TAXI"}, Celdas(frm.datasubtipo, 1))
            ' The type saved again after the subtype panel's Nuevo is updated, not copied.
            frm.btnmodificar.PerformClick()
            frm.btnnuevosub.PerformClick()
            frm.btnguardar.PerformClick()
        Finally
            frm.Dispose()
        End Try
        Assert.Equal(1, CInt(Leer("Select count(*) From TIPOEGRESO Where tpegr_Nombre='PRUEBA I15 MOVILIDAD'")))
        Assert.Equal("1|Activo|1-2-3-4-5|Egreso|Activo", Leer("Select CONCAT(t.tpegr_clasegr_id,'|',t.tpegr_estado,'|',t.tpegr_nivelAcceso,'|',s.subtipo_movimiento,'|',s.subtipo_estado) From TIPOEGRESO t Join SubTipoMovimientos s On s.subtipo_movi_id=t.tpegr_id Where t.tpegr_Nombre='PRUEBA I15 MOVILIDAD' And s.subtipo_Nombre='PRUEBA I15 TAXI'"))
    End Sub

    <Fact>
    Public Sub ProvisionSePagaPorEgresoDeCajaYSeExporta()
        Preparar15()
        Ejecutar("Delete From ProvisionPagos Where prov_prov_id=15000")
        Ejecutar("Delete From Proveedores Where prov_id=15000")
        Ejecutar("Insert Into Proveedores (prov_id,prov_nombre,prov_doc,prov_estado) Values (15000,'PRUEBA I15 PROVEEDOR','20150150150','Activo')")
        Dim frm = PrineRa.My.MyProject.Forms.FrmRegPagos
        Dim egr = PrineRa.My.MyProject.Forms.frmCajaegreso
        Try
            frm.Show()
            frm.BtnNuevo.PerformClick()
            frm.DTProvision.Value = Dia
            Elegir(frm.CboCCosto, "PRUEBA I15 CC")
            Elegir(frm.CboClase, "Gastos Operativos")
            Elegir(frm.cborubro, "Pago a Proveedores")
            Elegir(frm.CboProvedor, "PRUEBA I15 PROVEEDOR")
            Assert.Equal("20150150150", frm.TxtRuc.Text)
            Elegir(frm.CboTDocumento, "Factura")
            frm.TxtNroDoc.Text = "F001-15001"
            frm.TxtMotivoOc.Text = "PRUEBA I15 PAGO DE FACTURA"
            frm.TxtImporte.Text = "350"
            frm.CboEstado.Text = "AUTORIZADO"
            Assert.Empty(Mensajes(Sub() frm.BtnGuardar.PerformClick()))
            Dim id = CInt(Leer("Select prov_id From ProvisionPagos Where prov_prov_id=15000"))
            Dim fila = frm.DgvProvision.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("Id").Value) = id)
            Assert.Equal("PENDIENTE", fila.Cells("EstPago").Value)
            frm.DgvProvision.CurrentCell = fila.Cells(1)
            Assert.Equal({"Esta seguro de genrar el pago para la provision ?"}, Mensajes(Sub() frm.btnpagar.PerformClick()))
            ' The payment opens the cash expense with the provision's data; the user picks box, type and cost centre.
            Assert.Equal("PRUEBA I15 PROVEEDOR|F001-15001|350.00", egr.cborazon.Text & "|" & egr.txtdoc.Text & "|" & egr.txtmonto.Text)
            Elegir(egr.cbocaja, Caja)
            Elegir(egr.CboClase, "Gastos Operativos")
            Elegir(egr.cbotipoegreso, "Pago a Proveedores")
            Elegir(egr.CboSedes, "PRUEBA I15 SEDE")
            Elegir(egr.CboCCostos, "PRUEBA I15 CC")
            Assert.Empty(Mensajes(Sub() egr.btnguardar.PerformClick()))
            Assert.Equal({"Pago a Proveedores"}, Celdas(egr.datagrid1, 4))
            Assert.Equal(id & "|350.00|PRUEBA I15 PAGO DE FACTURA|CANCELADO|CANCELADO",
                         Leer("Select CONCAT(g.cajagen_reftraslado,'|',g.cajagen_monto,'|',g.CAJAGEN_detalle,'|',p.prov_estado,'|',p.Prov_Estpago) From Cajagen g Join ProvisionPagos p On p.prov_id=g.cajagen_reftraslado Where g.cajagen_caja_id=150"))
            frm.BtnCancelados.PerformClick()
            Dim csv = Exportar(frm.btnexportar)
            Assert.Contains(csv, Function(l) l.Contains(",SOLES,350.00,20150150150,PRUEBA I15 PROVEEDOR,"))
        Finally
            egr.Dispose()
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ArticuloBuscadoPasaALaCompraSoloSiEstaActivo()
        Preparar15()
        Ejecutar("Delete From Articulos Where art_id In (15001,15002)")
        Ejecutar("Insert Into Articulos (art_id,art_codigo,art_nombre,art_est_id,art_precioCompra) Values (15001,'I15X001','PRUEBA I15 TONER NEGRO',1,95),(15002,'I15X002','PRUEBA I15 TONER VIEJO',2,80)")
        Dim frm = PrineRa.My.MyProject.Forms.FrmCompras
        Try
            frm.Show()
            EnDialogo(Of PrineRa.FrmBuscaComprasArt)(Sub() frm.btnbuscar.PerformClick(),
                                                     Sub(busca)
                                                         busca.txtdato.Text = "PRUEBA I15 TONER"
                                                         Dim grilla = DirectCast(busca.Controls.Find("DataGridView1", True).Single(), DataGridView)
                                                         Assert.Equal({"PRUEBA I15 TONER NEGRO"}, Celdas(grilla, 2))
                                                         busca.txtcodigo.Text = "I15X00"
                                                         Assert.Equal({"PRUEBA I15 TONER NEGRO"}, Celdas(grilla, 2))
                                                         grilla.CurrentCell = grilla(0, 0)
                                                         Evento(grilla, "OnDoubleClick")
                                                     End Sub)
            Assert.Equal("15001|PRUEBA I15 TONER NEGRO", frm.txtcodigo.Text & "|" & frm.txtinsumo.Text)
        Finally
            PrineRa.My.MyProject.Forms.FrmBuscaComprasArt.Dispose()
            frm.Dispose()
        End Try
    End Sub
End Class
