Public Class frmmulticonsultas
    Dim bd As New clsBd
    Private Sub btnconsulta_Click(sender As Object, e As EventArgs) Handles btnconsulta.Click
        Dim f1 As String
        Dim f2 As String
        Dim caja As String = cbocaja.Text
        Dim ingreso As String = cboingreso.Text
        Dim egreso As String = cboegreso.Text
        Dim subtipo As String = cbosubtipos.Text
        Dim documento As String = cbodocumentos.Text
        Dim razon As String = cborazon.Text
        Dim sede As String = cbocede.Text
        Dim clase As String = CboClase.Text
        ' Default clause used when neither status box is checked: LIKE '%%' matches any non-null
        ' text and the IS NULL branch adds rows with no status, so no row is excluded.
        Dim flimq As String = "(liquidado like '%%'  or liquidado is NULL)"
        Dim fperiodo As String
        ' The radio button picks which date column the range applies to; yyyyMMdd text compares in
        ' calendar order, so the >= and <= string comparisons select whole days from start to end
        ' inclusive.
        If rbtliquida.Checked = True Then
            f1 = Format(dtfechainiliquida.Value, "yyyyMMdd")
            f2 = Format(dtfechafinliquida.Value, "yyyyMMdd")
            fperiodo = "(fechaliquida>='" & f1 & "' and fechaliquida<='" & f2 & "')"
        Else
            f1 = Format(dtfechainiopera.Value, "yyyyMMdd")
            f2 = Format(dtfechafinopera.Value, "yyyyMMdd")
            fperiodo = "(fechaopera>='" & f1 & "' and fechaopera<='" & f2 & "')"
        End If
        Dim str As String
        Dim u1 As Integer = 8
        Dim u2 As Integer = 9
        Dim u3 As Integer = 10
        Dim columnaIndex As Integer = 0
        Dim dtliquidaope As String
        If rbtliquida.Checked = True Then
            dtliquidaope = "Liquidacion"
        Else
            dtliquidaope = "Operacion"
        End If
        ' Order matters: the third test runs last and overrides the single-status clauses when
        ' both boxes are checked. Liquidadas alone gives 'SI', pendientes alone gives 'NO', and
        ' neither keeps the match-all default.
        If chkliquidadas.Checked = True Then flimq = "liquidado='SI'"
        If chkpendientes.Checked = True Then flimq = "liquidado='NO'"
        If chkliquidadas.Checked = True And chkpendientes.Checked = True Then flimq = "(liquidado='SI' OR liquidado='NO')"

        If clase = "Todos" Then
            clase = "(clase like '%%'  or clase is NULL)"
        Else
            clase = "clase = '" & CboClase.Text.Replace("'", "''") & "'"
        End If

        If caja = "Todos" Then
            caja = "(caja like '%%'  or caja is NULL)"
        Else
            caja = "caja = '" & cbocaja.Text.Replace("'", "''") & "'"
        End If
        If sede = "Todos" Then
            sede = "(cede like '%%'  or cede is NULL)"
        Else
            sede = "cede = '" & cbocede.Text.Replace("'", "''") & "'"
        End If
        If ingreso = "Todos" Then
            ingreso = "(tipoing like '%%'  or tipoing is NULL)"
        Else
            ingreso = "tipoing = '" & cboingreso.Text.Replace("'", "''") & "'"
        End If
        If egreso = "Todos" Then
            egreso = "(tipoegr like '%%'  or tipoegr is NULL)"
        Else
            egreso = "tipoegr = '" & cboegreso.Text.Replace("'", "''") & "'"
        End If
        If subtipo = "Todos" Then
            subtipo = "(subtipo like '%%'  or subtipo is NULL)"
        Else
            subtipo = "subtipo = '" & cbosubtipos.Text.Replace("'", "''") & "'"
        End If
        If documento = "Todos" Then
            documento = "(tipodoc like '%%'  or tipodoc is NULL)"
        Else
            documento = "tipodoc = '" & cbodocumentos.Text.Replace("'", "''") & "'"
        End If
        If razon = "Todos" Then
            razon = "(clienteprov like '%%'  or clienteprov is NULL)"
        Else
            razon = "clienteprov = '" & cborazon.Text.Replace("'", "''") & "'"
        End If

        ' Val reads only the leading number and returns 0 when there is none. For example, "12.5"
        ' gives 12.5, "12,5" stops at the comma and gives 12, and "abc" gives 0. InvariantCulture
        ' keeps the decimal point as a dot in the SQL text.
        Dim monto As String = Val(txtmonto.Text).ToString(Globalization.CultureInfo.InvariantCulture)
        Dim valmonto As String
        ' Mayor gives >, menor gives <, and anything else, including neither button checked, falls
        ' back to equality. So an empty amount box with no button checked filters to monto =0.
        If rdbmayor.Checked = True Then
            valmonto = "monto >" & monto
        Else
            If rdbmenor.Checked = True Then
                valmonto = "monto <" & monto
            Else
                valmonto = "monto =" & monto
            End If
        End If
        ' All clauses are joined with AND, so a row appears only if it passes every filter at
        ' once. The column aliases become the grid column names that the Excel export later writes
        ' as headers.
        str = "Select id as ID, fechaopera as Operacion, fechaliquida as Liquidacion, caja AS Caja, Movimiento, tipoing as Ingreso, tipoegr as Egreso, subtipo as SubTipo,clienteprov as Razon,cede as Sede,clase as Clase,tipodoc as TipoDocumento, nrodoc as NroDocumento, Monto,liquidado as Liquidado,Detalle   from V_CajaGen where " & caja & " and " & ingreso & " and " & egreso & " and " & subtipo & " and " & documento & " and " & razon & " and " & sede & " and " & flimq & " and " & clase & " and " & fperiodo & " and " & valmonto
        bd.LLenarGridview(datagrid1, str)
    End Sub

    ''' <summary>
    ''' Fills every filter combo before the user can query. The nivelacceso LIKE '%4%' conditions
    ''' keep only catalog entries whose access text contains a 4. Razon choices come from values
    ''' already present in V_CajaGen rather than from a catalog.
    ''' </summary>
    Private Sub FrmConsultaCaja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim stringsql As String
        stringsql = "Select Caja_Nombre from Cajas Where Caja_estado='Activo' Order by 1"
        bd.llenarcbo(cbocaja, stringsql)

        stringsql = "Select distinct tping_Nombre from tipoingreso Where tping_estado='Activo' and tping_nivelacceso like '%4%' Order by 1"
        bd.llenarcbo(cboingreso, stringsql)

        stringsql = "Select distinct tpegr_Nombre from tipoegreso Where tpegr_estado='Activo' and tpegr_nivelacceso like '%4%' Order by 1"
        bd.llenarcbo(cboegreso, stringsql)

        stringsql = "Select distinct subtipo_Nombre from subtipomovimientos Where subtipo_estado='Activo'  Order by 1"
        bd.llenarcbo(cbosubtipos, stringsql)

        stringsql = "Select distinct tipodoc_Nombre from tipodocumento Where tipodoc_nivelacceso like '%4%' Order by 1"
        bd.llenarcbo(cbodocumentos, stringsql)

        stringsql = "select distinct clienteprov from v_cajagen ORDER BY cLIENTEPROV"
        bd.llenarcbo(cborazon, stringsql)

        stringsql = "SELECT distinct cc_nombre FROM CCOSTOS order by cc_nombre"
        bd.llenarcbo(cbocede, stringsql)

        stringsql = "SELECT distinct Clasegr_nombre FROM CLASEGRESO order by Clasegr_nombre"
        bd.llenarcbo(CboClase, stringsql)
        desabilitabotones()
    End Sub

    Private Sub btnexportaex_Click(sender As Object, e As EventArgs) Handles btnexportaex.Click
        ' Excel is created outside the Try so the Catch can still reach it and close it if a later
        ' step fails.
        Dim exApp As New Microsoft.Office.Interop.Excel.Application
        Try

            Dim exBook As Microsoft.Office.Interop.Excel.Workbook
            Dim exSheet As Microsoft.Office.Interop.Excel.Worksheet
            exBook = exApp.Workbooks.Add
            exSheet = exBook.Worksheets.Add

            Dim r As Integer
            Dim c As Integer
            Dim dc As Integer = datagrid1.ColumnCount
            Dim dr As Integer = datagrid1.RowCount

            Me.Cursor = Cursors.WaitCursor
            ' Row 1 holds headers taken from each column's Name, which are the SQL aliases. Data
            ' starts at row 2, so grid row r and column c map to sheet cell (r+2, c+1).
            For c = 1 To dc
                exSheet.Cells(1, c) = datagrid1.Columns(c - 1).Name.ToString
            Next
            For r = 0 To dr - 1
                For c = 0 To dc - 1
                    exSheet.Cells(r + 2, c + 1) = datagrid1.Rows(r).Cells(c).Value
                    ' Offset from A1 by (r+1, c) is the same cell just written, so each data cell
                    ' gets its own border while the header row gets none.
                    exSheet.Range("A1").Offset(r + 1, c).BorderAround2()
                Next
            Next
            exSheet.Rows.Font.Bold = 1
            exSheet.Rows.HorizontalAlignment = 3
            exSheet.Columns.AutoFit()

            With exSheet.PageSetup
                .LeftHeader = "Fecha imp: " & Now
                .CenterHeader = "CAJA/BANCO : " & cbocaja.Text
                .RightHeader = "Usuario : " & Xus
                .LeftFooter = ""
                .CenterFooter = "Sistemas :" & empresa
                ' Uses Excel's &N (total pages) and &P (page number) header codes.
                .RightFooter = "&N/&P"
                .LeftMargin = exApp.InchesToPoints(0.25)
                .RightMargin = exApp.InchesToPoints(0.25)
                .TopMargin = exApp.InchesToPoints(0.75)
                .BottomMargin = exApp.InchesToPoints(0.75)
                .HeaderMargin = exApp.InchesToPoints(0.3)
                .FooterMargin = exApp.InchesToPoints(0.3)
                .PrintHeadings = False
                .PrintGridlines = False
                .PrintComments = Microsoft.Office.Interop.Excel.XlPrintLocation.xlPrintNoComments
                .CenterHorizontally = True
                .CenterVertically = False
                .Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape
                .PaperSize = Microsoft.Office.Interop.Excel.XlPaperSize.xlPaperA4
                .Draft = False
                .BlackAndWhite = False
                .OddAndEvenPagesHeaderFooter = False
                .DifferentFirstPageHeaderFooter = False
                .ScaleWithDocHeaderFooter = True
                .AlignMarginsHeaderFooter = True
                .Zoom = 90
            End With
            ' Once visible, the workbook belongs to the user. The column widths below are applied
            ' after it is shown and override the AutoFit result for columns D to G.
            exApp.Application.Visible = True


            exSheet.Columns("D").ColumnWidth = 10
            exSheet.Columns("E").ColumnWidth = 20
            exSheet.Columns("F").ColumnWidth = 40
            exSheet.Columns("G").ColumnWidth = 40
            exSheet = Nothing
            exBook = Nothing
            exApp = Nothing
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Try
                ' Quits Excel only if it was never made visible. A failure after the sheet was
                ' shown leaves the workbook open for the user instead of closing it under them.
                If exApp IsNot Nothing AndAlso Not exApp.Visible Then
                    exApp.DisplayAlerts = False
                    exApp.Quit()
                End If
            Catch
            End Try
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al exportar a Excel")
        End Try
    End Sub

    Private Sub desabilitabotones()
    End Sub

    Private Sub cbocaja_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocaja.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Moving the start date copies it to the end date, so the range collapses to a single day
    ''' until the end picker is changed. The start must therefore be set before the end.
    ''' </summary>
    Private Sub dtfechainiliquida_ValueChanged(sender As Object, e As EventArgs) Handles dtfechainiliquida.ValueChanged
        dtfechafinliquida.Value = dtfechainiliquida.Value
    End Sub

    ''' <summary>
    ''' Same single-day reset as the liquidation pickers, for the operation date range.
    ''' </summary>
    Private Sub dtfechainiopera_ValueChanged(sender As Object, e As EventArgs) Handles dtfechainiopera.ValueChanged
        dtfechafinopera.Value = dtfechainiopera.Value
    End Sub

    Private Sub chkcaja_CheckedChanged(sender As Object, e As EventArgs) Handles chkcaja.CheckedChanged
        If chkcaja.Checked = True Then
            cbocaja.Enabled = True

        Else
            cbocaja.Text = "Todos"
            cbocaja.Enabled = False
        End If
    End Sub

    Private Sub chkingreso_CheckedChanged(sender As Object, e As EventArgs) Handles chkingreso.CheckedChanged
        If chkingreso.Checked = True Then
            cboingreso.Enabled = True
        Else
            cboingreso.Text = "Todos"
            cboingreso.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the expense type combo.
    ''' </summary>
    Private Sub chkegreso_CheckedChanged(sender As Object, e As EventArgs) Handles chkegreso.CheckedChanged
        If chkegreso.Checked = True Then
            cboegreso.Enabled = True
        Else
            cboegreso.Text = "Todos"
            cboegreso.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the subtype combo.
    ''' </summary>
    Private Sub chksubtipo_CheckedChanged(sender As Object, e As EventArgs) Handles chksubtipo.CheckedChanged
        If chksubtipo.Checked = True Then
            cbosubtipos.Enabled = True
        Else
            cbosubtipos.Text = "Todos"
            cbosubtipos.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the document type combo.
    ''' </summary>
    Private Sub chkdocumento_CheckedChanged(sender As Object, e As EventArgs) Handles chkdocumento.CheckedChanged
        If chkdocumento.Checked = True Then
            cbodocumentos.Enabled = True
        Else
            cbodocumentos.Text = "Todos"
            cbodocumentos.Enabled = False
        End If
    End Sub

    Private Sub dtfechafinliquida_ValueChanged(sender As Object, e As EventArgs) Handles dtfechafinliquida.ValueChanged
    End Sub

    ''' <summary>
    ''' Same rule for the razon combo.
    ''' </summary>
    Private Sub chkrazon_CheckedChanged(sender As Object, e As EventArgs) Handles chkrazon.CheckedChanged
        If chkrazon.Checked = True Then
            cborazon.Enabled = True
        Else
            cborazon.Text = "Todos"
            cborazon.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the sede combo, which maps to the cede column in the query.
    ''' </summary>
    Private Sub chkcede_CheckedChanged(sender As Object, e As EventArgs) Handles chkcede.CheckedChanged
        If chkcede.Checked = True Then
            cbocede.Enabled = True
        Else
            cbocede.Text = "Todos"
            cbocede.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the clase combo.
    ''' </summary>
    Private Sub ChkClase_CheckedChanged(sender As Object, e As EventArgs) Handles ChkClase.CheckedChanged
        If ChkClase.Checked = True Then
            CboClase.Enabled = True
        Else
            CboClase.Text = "Todos"
            CboClase.Enabled = False
        End If
    End Sub

    Private Sub chkpendientes_CheckedChanged(sender As Object, e As EventArgs) Handles chkpendientes.CheckedChanged

    End Sub
End Class
