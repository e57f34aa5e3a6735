' Builds a daily sales settlement for the day picked in dtpfecha, reading sales and collection
' views through one claseBD helper. Loading the form fills the warehouse combo and the seller
' list. The view button then shows the tab control and fills the overall totals and the per-seller
' grid. Picking a seller fills that seller's figures and detail grid. The products button runs a
' stored procedure for the chosen warehouse and day. The outside values xlocal and xarea decide
' which tab pages are removed and whether the list shows all sellers or only Xus.
Imports System.Data.SqlClient


Public Class FrmLiquidacion
    ''' <summary>
    ''' The single helper every method uses to run queries and fill grids, lists and combos.
    ''' </summary>
    Dim ctrl As New claseBD
    Private Sub FRMVentas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sqlex As String
        sqlex = "select Usuario from V_Usuario Where Area='Sistemas' or Area='Todos' Or Area='Ventas'"
        dtpfecha.Value = Now.Date
        If xlocal = "Ventas" Then
            ' After the first removal the former fourth page moves to index 2, so these two lines
            ' drop the third and fourth pages. The tab control needs at least four pages here.
            tabControl.TabPages.Remove(tabControl.TabPages(2))
            tabControl.TabPages.Remove(tabControl.TabPages(2))
        End If

        sqlex = "Select Loc_Nombre Almacen from Locales Where loc_tipoarea='Almacen'" & vbCrLf
        ctrl.llenarcbo(CboAlmacen, sqlex)
        verUsuarios()
    End Sub
    ''' <summary>
    ''' Fills the summary tab. Each sales or collection query spans the picked day from midnight to
    ''' 23:59:59.
    ''' </summary>
    Private Sub VerLiquidacion()
        Dim sqlex, fechaTxt As String
        Dim montofici As Double
        ' The unseparated yyyyMMdd form is read by SQL Server the same way under any language or
        ' date-format setting. Each query spans that day up to its last second.
        fechaTxt = Format(dtpfecha.Value, "yyyyMMdd")
        GridResumen.DataSource = Nothing

        sqlex = "Select Usuario,isnull(count(id),0) as Cant,isnull(Sum(Monto),0) as Monto from v_ventasNew Where   Fecha between '" & fechaTxt & "' and '" & fechaTxt & " 23:59:59'"
        sqlex &= " Group by Usuario"
        ctrl.verDatos(GridResumen, sqlex)

        Dim contofic, contVenCanc As Integer
        Dim montocanc As Double
        Dim tablaofi As DataTable
        sqlex = "Select isnull(count(id),0) as Cant,isnull(sum(Monto),0) As Monto from V_VentasNew"
        sqlex = sqlex & " Where  Fecha>='" & fechaTxt & "' And fecha<='" & fechaTxt & " 23:59:59'"
        tablaofi = ctrl.LlenarDT(sqlex)
        ' An aggregate without GROUP BY returns one row, so the loop assigns each value once.
        For Each dr As DataRow In tablaofi.Rows
            contofic = dr(0)
            montofici = dr(1)
        Next

        ' Counts only fully paid collections, dated by payment date rather than sale date.
        sqlex = "Select isnull(count(ven_id),0) as Cant,isnull(sum(Monto),0) As Monto from V_Cobranza"
        sqlex = sqlex & " Where  EstadoPago='Cancelado Total' And FechaPago>='" & fechaTxt & "' And fechaPago<='" & fechaTxt & " 23:59:59'"
        tablaofi = ctrl.LlenarDT(sqlex)
        For Each dr As DataRow In tablaofi.Rows
            contVenCanc = dr(0)
            montocanc = dr(1)

        Next

        txtcantventas.Text = contofic
        txtmontoventas.Text = montofici
        txtcantvenvalidas.Text = contVenCanc
        txtmontovenvalidas.Text = montocanc

        'Documentos Anulados
        sqlex = "Select isnull(count(id),0) as Cant from V_VentasNew"
        ' The prefix match counts every status that starts with Anulado.
        sqlex = sqlex & " Where  Estado like 'Anulado%' And Fecha>='" & fechaTxt & "' And fecha<='" & fechaTxt & " 23:59:59'"
        txtcantvenanuladas.Text = ctrl.buscarDATO(sqlex)

        sqlex = "Select isnull(sum(monto),0) as Monto from V_VentasNew"
        ' Total sales exclude the annulled documents counted just above.
        sqlex = sqlex & " Where  Estado not like 'Anulado%' And Fecha>='" & fechaTxt & "' And fecha<='" & fechaTxt & " 23:59:59'"
        txttotventas.Text = ctrl.buscarDATO(sqlex)

        Dim Montobol, montofact, montprof As Double
        sqlex = "Select TipoDocumento,isnull(sum(Monto),0) As Monto from V_Cobranza"
        sqlex = sqlex & " Where  Estado='Cancelado Total' And FechaPago>='" & fechaTxt & "' And fechaPago<='" & fechaTxt & " 23:59:59'"
        sqlex &= " group  by TipoDocumento"
        tablaofi = ctrl.LlenarDT(sqlex)
        ' Only these three document types add to the net, and any other TipoDocumento is ignored.
        ' For example, Boleta 100 and Factura 250.5 with no Venta Libre give txtNeto "350.50".
        For Each dr As DataRow In tablaofi.Rows
            If dr(0).ToString = "BoletaElectronica" Then
                Montobol += dr(1)
            ElseIf dr(0).ToString = "FacturaElectronica" Then
                montofact += dr(1)
            ElseIf dr(0).ToString = "Venta Libre" Then
                montprof += dr(1)
            End If
        Next
        Dim xtotneto As Double
        xtotneto = Montobol + montofact + montprof
        txtNetoBol.Text = Montobol
        txtNetoFact.Text = montofact
        txtNetoProf.Text = montprof
        ' Only the net total is formatted to two decimals. The three parts show the default Double
        ' text.
        txtNeto.Text = FormatNumber(xtotneto, 2)

    End Sub
    ''' <summary>
    ''' Shows the tabs first, then fills the totals and the per-seller grid.
    ''' </summary>
    Private Sub btnverliquidacion_Click(sender As Object, e As EventArgs) Handles btnverliquidacion.Click

        tabControl.Visible = True
        VerLiquidacion()
        ventausuario()

    End Sub
    ''' <summary>
    ''' Fills GridResumen with one row per seller for the picked day, giving the count and amount of
    ''' sales.
    ''' </summary>
    Private Sub ventausuario()
        Dim sqlex, fechaTxt As String
        fechaTxt = Format(dtpfecha.Value, "yyyyMMdd")
        GridResumen.DataSource = Nothing

        sqlex = "Select Usuario,isnull(count(id),0) as Cant,isnull(Sum(Monto),0) as Monto from v_ventasNew Where Fecha between '" & fechaTxt & "' and '" & fechaTxt & " 23:59:59'"
        sqlex &= " Group by Usuario"
        ctrl.verDatos(GridResumen, sqlex)
    End Sub

    Private Sub verUsuarios()
        Dim sqlex, fechaTxt As String
        fechaTxt = Format(dtpfecha.Value, "yyyyMMdd")
        If UCase(xarea) = "TODOS" Then
            sqlex = "Select usuario from  v_ventasnew Where Fecha>='" & fechaTxt & "' And Fecha <='" & fechaTxt & " 23:59:59'"
            sqlex &= " Group by Usuario Order by 1"
            ctrl.llenarList(listusuarios, sqlex)
        Else
            listusuarios.Items.Clear()
            listusuarios.Items.Add(Xus)
            ' Removes index 1 until one page is left, so only the first page survives however many
            ' pages exist.
            While tabControl.TabPages.Count > 1
                Me.tabControl.TabPages.RemoveAt(1)
            End While


        End If


    End Sub
    ''' <summary>
    ''' A new date refreshes only the seller list. The totals stay stale until the view button is
    ''' pressed again.
    ''' </summary>
    Private Sub dtpfecha_ValueChanged(sender As Object, e As EventArgs) Handles dtpfecha.ValueChanged
        verUsuarios()
    End Sub
    Private Sub listusuarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listusuarios.SelectedIndexChanged
        Dim sqlex, fechaTxt, usuarioSel As String
        ' Doubling single quotes keeps a name with an apostrophe inside the SQL string literal.
        usuarioSel = Replace(CStr(listusuarios.SelectedItem), "'", "''")
        fechaTxt = Format(dtpfecha.Value, "yyyyMMdd")

        Dim tablausuario As New DataTable
        sqlex = "select count(id) as cant,sum(monto) as Monto from v_ventasnew where   usuario='" & usuarioSel & "' and fecha>='" & fechaTxt & "' And fecha<='" & fechaTxt & " 23:59:59'"
        tablausuario = ctrl.LlenarDT(sqlex)
        ' COUNT and SUM without GROUP BY always return one row, so Rows(0) exists. With no
        ' matching sales the SUM is NULL and the box shows an empty string.
        txtcantvenus.Text = tablausuario.Rows(0)(0).ToString
        txttotvenus.Text = tablausuario.Rows(0)(1).ToString
        ' This query filters fully paid collections by emission date on V_CobranzaNueva, unlike
        ' the summary's payment-date filter.
        sqlex = "select count(ven_id) as cant,sum(monto) as Monto from V_CobranzaNueva where estado='Cancelado Total' And  usuario='" & usuarioSel & "' and fechaEmision>='" & fechaTxt & "' And fechaEmision<='" & fechaTxt & " 23:59:59'"
        tablausuario = ctrl.LlenarDT(sqlex)
        txtcancobus.Text = tablausuario.Rows(0)(0).ToString
        txttotcobus.Text = tablausuario.Rows(0)(1).ToString


        sqlex = "Select Documento,isnull(count(id),0) as Cant,isnull(sum(Monto),0) As Monto from V_VentasNew"
        sqlex = sqlex & " Where Usuario='" & usuarioSel & "' And Fecha>='" & fechaTxt & "' And fecha<='" & fechaTxt & " 23:59:59'"
        sqlex &= " group  by Documento"
        tablausuario = ctrl.LlenarDT(sqlex)
        Dim montobol, montofact, montoprof As Double
        Dim canbol, canfact, canprof As Integer
        ' Rows come grouped by Documento. Only these three types fill the per-type count and
        ' amount boxes.
        For Each dr As DataRow In tablausuario.Rows
            If dr(0).ToString = "BoletaElectronica" Then
                montobol += dr(2)
                canbol += dr(1)
            ElseIf dr(0).ToString = "FacturaElectronica" Then
                montofact += dr(2)
                canfact += dr(1)
            ElseIf dr(0).ToString = "Venta Libre" Then
                montoprof += dr(2)
                canprof += dr(1)
            End If

        Next
        txttotbolus.Text = montobol
        txttotfacus.Text = montofact
        txttotprofus.Text = montoprof
        txtcanbolus.Text = canbol
        txtcanfacus.Text = canfact
        txtcanprofus.Text = canprof

        '-----
        sqlex = "Select isnull(count(id),0) as Cant from V_VentasNew"
        sqlex &= " Where Estado like 'Anulado%' And Usuario='" & usuarioSel & "' And Fecha>='" & fechaTxt & "' And fecha<='" & fechaTxt & " 23:59:59'"
        txtcananulaus.Text = ctrl.buscarDATO(sqlex)

        '-----
        sqlex = "Select id,Fecha,Documento,Serie,NumDoc,Monto,EstadoPago,Estado  from V_VentasNew"
        sqlex &= " Where Usuario='" & usuarioSel & "' And Fecha>='" & fechaTxt & "' And fecha<='" & fechaTxt & " 23:59:59'"
        ctrl.LLenarGridview(DataDetalles, sqlex)

    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    Private Sub BtnVerproductosvendidos_Click(sender As Object, e As EventArgs) Handles BtnVerproductosvendidos.Click
        ' The time part is dropped because the procedure receives the day as a SQL Date.
        Dim fechaliquida As Date = dtpfecha.Value.Date
        Dim xalm As String = Replace(CboAlmacen.Text, "'", "''")
        ' Looks up the warehouse id by the name shown in the combo. The result is converted
        ' implicitly to Integer.
        Dim xalmid As Integer = ctrl.buscarDATO("Select loc_id FRom locales Where loc_nombre='" & xalm & "'")
        Dim ListPar As New List(Of SqlParameter) From {
            New SqlParameter("@alm_id", SqlDbType.Int) With {.Value = xalmid},
            New SqlParameter("@fecha", SqlDbType.Date) With {.Value = fechaliquida}
        }
        ' Runs spArticulosVendidos with the warehouse id and day, and fills the products grid with
        ' its result.
        ctrl.LLenarGridview2(DgvProductosvendidos, "spArticulosVendidos", ListPar)
    End Sub
End Class
