' Produces a cash/bank statement. The user picks a caja from the active list and a date range,
' using either the liquidation or the operation pickers. The query button calls sp_cajabanco and
' loads the matching TempCaja rows into datagrid1. Row 0 supplies the opening balance, and the
' later rows get a recomputed running balance and totals. Both export buttons copy the grid into a
' new Excel sheet, drop different column sets, format the amounts, append totals and a SALDO line,
' and set page headers. Buttons unlock in sequence: the query after a caja is chosen, and the
' exports only after a query has run.
Imports Microsoft.Office.Interop
Public Class FrmConsultaCaja
    ''' <summary>
    ''' A single instance handles every database call in the form: the combo fill on load, and the
    ''' procedure and grid fill on query.
    ''' </summary>
    Dim objBd As New clsBd
    Private Sub btnconsulta_Click(sender As Object, e As EventArgs) Handles btnconsulta.Click
        Dim XvFinil, XvFfinl As String
        ' The radio button chooses which picker pair bounds the range. Both dates are sent as
        ' eight-digit year-month-day text.
        If rbtliquida.Checked = True Then
            XvFinil = Format(dtfechainiliquida.Value, "yyyyMMdd")
            XvFfinl = Format(dtfechafinliquida.Value, "yyyyMMdd")
        Else
            XvFinil = Format(dtfechainiopera.Value, "yyyyMMdd")
            XvFfinl = Format(dtfechafinopera.Value, "yyyyMMdd")
        End If
        Dim Xscajao As String
        ' Single quotes are doubled so the caja name can sit inside the quoted SQL literals built
        ' below.
        Xscajao = Replace(cbocaja.Text, "'", "''")

        Dim i, NroH As Integer
        Dim XsNomCaja, Xsselect As String
        ' These are fixed positions in the grid filled by Select *, so they depend on TempCaja's
        ' column order. Column 10 is added, column 11 is subtracted, and column 12 holds the
        ' balance.
        Dim XiColliquida As Integer = 10
        Dim XiColoPera As Integer = 11
        Dim XiColsaldo As Integer = 12
        Dim XvAcumngre, XvAcumegre, XvAcumsaldo As Double
        i = 0
        Dim XsTipoFecha As String
        Dim Fechasel As String
        ' XsTipoFecha tells the procedure which date the range applies to. Fechasel orders the
        ' rows by that same date column, so the running balance follows the chosen date.
        If rbtliquida.Checked = True Then
            XsTipoFecha = "Liquidacion"
            Fechasel = "Fechaliquida"
        Else
            XsTipoFecha = "Operacion"
            Fechasel = "Fechaopera"
        End If
        ' Each argument is quoted and comma-separated. The user value gets the same quote doubling
        ' as the caja.
        Xsselect = "'" & Xscajao & "','" & XvFinil & "','" & XvFfinl & "','" & Replace(Xus, "'", "''") & "'," & "'" & XsTipoFecha & "'"
        ' The procedure runs before the select, with the same caja and user values that then
        ' filter the TempCaja query.
        objBd.actualizaDato("sp_cajabanco" & Xsselect)

        XsNomCaja = "Select * from dbo.TempCaja where Caja='" & Xscajao & "' And Usuario='" & Replace(Xus, "'", "''") & "' Order by " & Fechasel & ",nromov"
        Call objBd.LLenarGridview(datagrid1, XsNomCaja)
        NroH = datagrid1.Rows.Count
        ' Row 0's balance cell is the opening balance. It is shown in TxtSalAnt and is not added
        ' to the income or expense totals.
        XvAcumsaldo = Val(datagrid1.Rows(0).Cells(XiColsaldo).Value.ToString)
        TxtSalAnt.Text = FormatNumber(XvAcumsaldo, 2, , TriState.True, TriState.True)
        i = 1
        ' Each later row's balance is overwritten with the previous balance plus column 10 minus
        ' column 11. Example: opening 100, row 1 with 50 and 20 gives 130, then row 2 with 0 and
        ' 30 gives 100.
        For i = 1 To NroH - 1 Step 1
            Dim XvSaldo, XvIngresos, XvEgresos As Double
            XvIngresos = Val(datagrid1.Rows(i).Cells(XiColliquida).Value.ToString)
            XvEgresos = Val(datagrid1.Rows(i).Cells(XiColoPera).Value.ToString)
            XvAcumsaldo = XvAcumsaldo + XvIngresos - XvEgresos
            datagrid1.Rows(i).Cells(XiColsaldo).Value = XvAcumsaldo
            XvAcumegre = XvAcumegre + XvEgresos
            XvAcumngre = XvAcumngre + XvIngresos
        Next
        ' These settings only change how the three amount columns display. The cell values stay
        ' Double.
        datagrid1.Columns(XiColliquida).DefaultCellStyle.Format = "###,###.00"
        datagrid1.Columns(XiColliquida).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        datagrid1.Columns(XiColoPera).DefaultCellStyle.Format = "###,###.00"
        datagrid1.Columns(XiColoPera).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        datagrid1.Columns(XiColsaldo).DefaultCellStyle.Format = "###,###.00"
        datagrid1.Columns(XiColsaldo).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        ' The final running balance becomes the closing saldo. The export handlers later read
        ' these text boxes back for their totals.
        txtsaldo.Text = FormatNumber(XvAcumsaldo, 2, , TriState.True, TriState.True)
        TxtIngreso.Text = FormatNumber(XvAcumngre, 2, , TriState.True, TriState.True)
        TxtEgreso.Text = FormatNumber(XvAcumegre, 2, , TriState.True, TriState.True)
        ' The exports read the grid and the total boxes, so they stay disabled until a query has
        ' filled both.
        btnpersonal.Enabled = True
        btnexportaex.Enabled = True
    End Sub

    Private Sub FrmConsultaCaja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'LLENAR CAJAS
        Dim Xsnomcombo As String
        Xsnomcombo = "Select Caja_Nombre from Cajas Where Caja_estado='Activo' Order by 1"
        ' The combo is filled only with active cajas, sorted by name. All buttons then start
        ' disabled.
        Call objBd.llenarcbo(cbocaja, Xsnomcombo)
        desabilitabotones()

    End Sub

    Private Sub btnexportaex_Click(sender As Object, e As EventArgs) Handles btnexportaex.Click
        Dim irow, icol, jCol As Integer
        ' A new Excel instance is started for each export and is released on success, or quit on
        ' error.
        Dim oExcel As New Excel.Application
        Dim oBook As Excel.Workbook
        Dim oSheet As Excel.Worksheet
        Dim iFila As Integer

        Try
            oBook = oExcel.Workbooks.Add
            oSheet = oBook.Worksheets.Add

            Dim NroColumnas As Integer = datagrid1.ColumnCount
            Dim NroFilas As Integer = datagrid1.RowCount

            Me.Cursor = Cursors.WaitCursor

            'Cabeceras
            For icol = 1 To NroColumnas
                ' Excel row 1 gets the grid column Name values, which are not necessarily the
                ' header text.
                oSheet.Cells(1, icol) = datagrid1.Columns(icol - 1).Name.ToString
            Next

            For irow = 0 To NroFilas - 1
                For jCol = 0 To NroColumnas - 1
                    ' Grid row irow goes to sheet row irow+2, below the headers. The A1 offset
                    ' (irow+1, jCol) addresses that same cell to draw its border.
                    oSheet.Cells(irow + 2, jCol + 1) = datagrid1.Rows(irow).Cells(jCol).Value
                    ' Pintamos las celdas con bordes
                    With oSheet.Range("A1", Type.Missing)
                        .Offset(irow + 1, jCol).BorderAround2(1, , )
                    End With
                Next
                ' After the loop iFila equals NroFilas-1. That value positions the totals rows
                ' below.
                iFila = irow
            Next


            ' Deletions shift columns left, so order matters. Removing B moves grid columns 10, 11
            ' and 12 from K, L and M to J, K and L. M then holds what was column N.
            oSheet.Range("B:B", Type.Missing).Delete()
            oSheet.Range("M:M", Type.Missing).Delete()
            ' Bold and centering apply to every row of the sheet, not just the header.
            oSheet.Rows.Font.Bold = 1
            oSheet.Rows.HorizontalAlignment = 3
            Dim i As Integer = 1
            ' Starting at sheet row 2, this formats J, K and L as numbers. It stops at the first
            ' row whose L (balance) cell is empty, or after 10000 rows.
            Do
                If CStr(oSheet.Range("L1", Type.Missing).Offset(i, 0).Value) = "" Then
                    Exit Do
                End If
                oSheet.Range("J1", Type.Missing).Offset(i, 0).NumberFormat = "_(* #,##0.00_);_(* (#,##0.00);_(* ""-""??_);_(@_)"
                oSheet.Range("J1", Type.Missing).Offset(i, 1).NumberFormat = "_(* #,##0.00_);_(* (#,##0.00);_(* ""-""??_);_(@_)"
                oSheet.Range("J1", Type.Missing).Offset(i, 2).NumberFormat = "_(* #,##0.00_);_(* (#,##0.00);_(* ""-""??_);_(@_)"
                i += 1
            Loop While i <= 10000


            ' Data ends at sheet row iFila+2, so offset iFila+2 from J1 lands one row below it.
            ' Example: 5 grid rows give iFila=4, data in rows 2–6, totals in row 7 and SALDO in
            ' row 9.
            oSheet.Range("J1", Type.Missing).Offset(iFila + 2, 0).Value = FormatNumber(TxtIngreso.Text, 2, , TriState.True, TriState.UseDefault)
            oSheet.Range("K1", Type.Missing).Offset(iFila + 2, 0).Value = FormatNumber(TxtEgreso.Text, 2, , TriState.True, TriState.UseDefault)
            oSheet.Range("K1", Type.Missing).Offset(iFila + 4, 0).Value = "SALDO :"
            oSheet.Range("L1", Type.Missing).Offset(iFila + 4, 0).Value = FormatNumber(txtsaldo.Text, 2, , TriState.True, TriState.UseDefault)

            ' AutoFit runs after the totals are written, so their widths count too.
            oSheet.Columns.AutoFit()
            With oSheet.PageSetup
                ' The header shows the print time, the selected caja and the user value. The
                ' footer shows the empresa value.
                .LeftHeader = "Fecha imp: " & Now
                .CenterHeader = "CAJA/BANCO : " & cbocaja.Text
                .RightHeader = "Usuario : " & Xus
                .LeftFooter = ""
                .CenterFooter = "Sistemas :" & empresa
                .RightFooter = ""
                .LeftMargin = oExcel.InchesToPoints(0.25)
                .RightMargin = oExcel.InchesToPoints(0.25)
                .TopMargin = oExcel.InchesToPoints(0.75)
                .BottomMargin = oExcel.InchesToPoints(0.75)
                .HeaderMargin = oExcel.InchesToPoints(0.3)
                .FooterMargin = oExcel.InchesToPoints(0.3)
                .PrintHeadings = False
                .PrintGridlines = False
                .PrintComments = Excel.XlPrintLocation.xlPrintNoComments
                .CenterHorizontally = True
                .CenterVertically = False
                .Orientation = Excel.XlPageOrientation.xlLandscape
                .Draft = False
                .BlackAndWhite = False
                .OddAndEvenPagesHeaderFooter = False
                .DifferentFirstPageHeaderFooter = False
                .ScaleWithDocHeaderFooter = True
                .AlignMarginsHeaderFooter = True
                .Zoom = 90
            End With
            ' On success Excel stays open and visible for the user. Only the .NET references are
            ' dropped, with no Quit.
            oExcel.Application.Visible = True
            oSheet = Nothing
            oBook = Nothing
            oExcel = Nothing
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' On failure the workbook is closed unsaved and Excel is quit, so no half-built sheet
            ' is left open.
            If oExcel IsNot Nothing Then
                If oBook IsNot Nothing Then oBook.Close(False)
                oExcel.Quit()
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical,
                   "Error al exportar a Excel")
        End Try
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Called on load so that nothing can run before a caja is chosen.
    ''' </summary>
    Private Sub desabilitabotones()
        btnconsulta.Enabled = False
        btnpersonal.Enabled = False
        btnexportaex.Enabled = False
    End Sub

    ''' <summary>
    ''' Any caja selection enables the query. The export buttons still wait for a query to run.
    ''' </summary>
    Private Sub cbocaja_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocaja.SelectedIndexChanged
        btnconsulta.Enabled = True
    End Sub

    ''' <summary>
    ''' Changing the start date resets the end date to match, so the end must be set after the
    ''' start. The operation pickers below work the same way.
    ''' </summary>
    Private Sub dtfechainiliquida_ValueChanged(sender As Object, e As EventArgs) Handles dtfechainiliquida.ValueChanged
        dtfechafinliquida.Value = dtfechainiliquida.Value
    End Sub

    Private Sub dtfechainiopera_ValueChanged(sender As Object, e As EventArgs) Handles dtfechainiopera.ValueChanged
        dtfechafinopera.Value = dtfechainiopera.Value
    End Sub

    ''' <summary>
    ''' A second export with fewer columns, a wide wrapped description column and fit-to-width
    ''' printing. Unlike the other export, only the header row is bold and centered.
    ''' </summary>
    Private Sub btnpersonal_Click(sender As Object, e As EventArgs) Handles btnpersonal.Click
        Dim irow, icol, jCol As Integer
        Dim oExcel As New Excel.Application
        Dim oBook As Excel.Workbook
        Dim oSheet As Excel.Worksheet
        Dim iFila As Integer

        Try
            oBook = oExcel.Workbooks.Add
            oSheet = oBook.Worksheets.Add

            Dim NroColumnas As Integer = datagrid1.ColumnCount
            Dim NroFilas As Integer = datagrid1.RowCount

            Me.Cursor = Cursors.WaitCursor

            'Cabeceras
            For icol = 1 To NroColumnas
                oSheet.Cells(1, icol) = datagrid1.Columns(icol - 1).Name.ToString
                'Centramos las cabeceras
                oSheet.Cells(1, icol).Font.Bold = 1
                oSheet.Cells(1, icol).HorizontalAlignment = 3
            Next

            For irow = 0 To NroFilas - 1
                For jCol = 0 To NroColumnas - 1
                    oSheet.Cells(irow + 2, jCol + 1) = datagrid1.Rows(irow).Cells(jCol).Value
                    ' Pintamos las celdas con bordes
                    With oSheet.Range("A1", Type.Missing)
                        .Offset(irow + 1, jCol).BorderAround2(1, , )
                    End With
                Next
                iFila = irow
            Next


            ' Traced through the shifts, these six deletions keep grid column 7 in E and grid
            ' columns 10, 11 and 12 in F, G and H.
            oSheet.Range("A:A", Type.Missing).Delete()
            oSheet.Range("A:A", Type.Missing).Delete()
            oSheet.Range("B:B", Type.Missing).Delete()
            oSheet.Range("F:F", Type.Missing).Delete()
            oSheet.Range("F:F", Type.Missing).Delete()
            oSheet.Range("I:I", Type.Missing).Delete()
            Dim i As Integer = 1
            Do
                ' Same numeric formatting as the other export, but the stop test checks the F
                ' (income) cell instead of the balance.
                If CStr(oSheet.Range("F1", Type.Missing).Offset(i, 0).Value) = "" Then
                    Exit Do
                End If
                oSheet.Range("F1", Type.Missing).Offset(i, 0).NumberFormat = "_(* #,##0.00_);_(* (#,##0.00);_(* ""-""??_);_(@_)"
                oSheet.Range("F1", Type.Missing).Offset(i, 1).NumberFormat = "_(* #,##0.00_);_(* (#,##0.00);_(* ""-""??_);_(@_)"
                oSheet.Range("F1", Type.Missing).Offset(i, 2).NumberFormat = "_(* #,##0.00_);_(* (#,##0.00);_(* ""-""??_);_(@_)"
                i += 1
            Loop While i <= 10000

            ' Totals land one row below the data and SALDO three rows below, as in the other
            ' export, but in columns F, G and H.
            oSheet.Range("F1", Type.Missing).Offset(iFila + 2, 0).Value = FormatNumber(TxtIngreso.Text, 2, , TriState.True, TriState.UseDefault)
            oSheet.Range("G1", Type.Missing).Offset(iFila + 2, 0).Value = FormatNumber(TxtEgreso.Text, 2, , TriState.True, TriState.UseDefault)
            oSheet.Range("G1", Type.Missing).Offset(iFila + 4, 0).Value = "SALDO :"
            oSheet.Range("H1", Type.Missing).Offset(iFila + 4, 0).Value = FormatNumber(txtsaldo.Text, 2, , TriState.True, TriState.UseDefault)
            oSheet.Columns.AutoFit()
            ' Column E is widened and wrapped after AutoFit so long text breaks into lines instead
            ' of stretching the page.
            oSheet.Range("E:E", Type.Missing).ColumnWidth = 70
            oSheet.Range("E:E", Type.Missing).Cells.EntireRow.AutoFit()
            oSheet.Range("E:E", Type.Missing).WrapText = True
            With oSheet.PageSetup
                .LeftHeader = "Fecha imp: " & Now
                .CenterHeader = "CAJA/BANCO : " & cbocaja.Text
                .RightHeader = "Usuario : " & Xus
                .LeftFooter = ""
                .CenterFooter = "Sistemas :" & empresa
                .RightFooter = ""
                .LeftMargin = oExcel.InchesToPoints(0.25)
                .RightMargin = oExcel.InchesToPoints(0.25)
                .TopMargin = oExcel.InchesToPoints(0.75)
                .BottomMargin = oExcel.InchesToPoints(0.75)
                .HeaderMargin = oExcel.InchesToPoints(0.3)
                .FooterMargin = oExcel.InchesToPoints(0.3)
                .PrintHeadings = False
                .PrintGridlines = False
                .PrintComments = Excel.XlPrintLocation.xlPrintNoComments
                .CenterHorizontally = True
                .CenterVertically = False
                .Orientation = Excel.XlPageOrientation.xlLandscape
                .Draft = False
                .BlackAndWhite = False
                .OddAndEvenPagesHeaderFooter = False
                .DifferentFirstPageHeaderFooter = False
                .ScaleWithDocHeaderFooter = True
                .AlignMarginsHeaderFooter = True
                ' Zoom must be False for the FitToPages settings to take effect. This gives one
                ' page wide and up to 50 pages tall.
                .Zoom = False
                .FitToPagesWide = 1
                .FitToPagesTall = 50
            End With
            oExcel.Application.Visible = True
            oSheet = Nothing
            oBook = Nothing
            oExcel = Nothing
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            If oExcel IsNot Nothing Then
                If oBook IsNot Nothing Then oBook.Close(False)
                oExcel.Quit()
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical,
                   "Error al exportar a Excel")
        End Try
    End Sub
End Class
