' Lets the user pick an active cash box and a date range, based on either the settlement date
' (liquida) or the operation date (opera), then shows its movements with a running balance and
' totals. The consulta runs sp_cajabanco to fill dbo.TempCaja, reads those rows back into
' datagrid1 and recomputes the saldo column. Export and closing both read what that consulta left
' in the grid and in txtsaldo. So the order is: choose a caja, run the consulta, then export or
' close. Any change to the dates, the basis or the caja disables closing until the consulta runs
' again.
Imports Microsoft.Office.Interop
Public Class FrmCierreCaja

    ''' <summary>
    ''' Database helper shared by every handler; all queries and stored-procedure calls in this form
    ''' go through it.
    ''' </summary>
    Dim bd As New clsBd


    Private Sub btnconsulta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnconsulta.Click

        Dim finicio As String
        Dim ffin As String
        ' yyyyMMdd strings sort in the same order as the dates, so the >= and <= text comparisons
        ' in the select below form an inclusive range.
        If rbtfechaliquida.Checked = True Then
            finicio = Format(dtfechaliquida.Value, "yyyyMMdd")
            ffin = Format(dtfechaliquidafin.Value, "yyyyMMdd")
        Else
            finicio = Format(dtfechaopera.Value, "yyyyMMdd")
            ffin = Format(dtfechaoperafin.Value, "yyyyMMdd")
        End If
        Dim caja As String
        ' Doubling single quotes lets the caja name sit inside the quoted SQL literals built
        ' below.
        caja = cbocaja.Text.Replace("'", "''")
        Dim swd As Double
        Dim swh As Double
        Dim swsaldo As Double

        ' These are fixed positions in the Select * result from TempCaja, so reordering that
        ' table's columns changes which cells are read and formatted.
        Dim Colsaldo As Integer = 12
        Dim Colhaber As Integer = 11
        Dim Coldebe As Integer = 10
        Dim contadorfilas As Integer
        Dim fil As Integer
        Dim sql As String
        Dim stingreso As String = 0
        Dim stegreso As String = 0
        Dim rptTipo As String
        Dim params As String
        ' The select below filters TempCaja on this same user value, which is also passed to
        ' sp_cajabanco.
        Dim usuario As String = CStr(Xus).Replace("'", "''")

        If rbtfechaliquida.Checked Then
            rptTipo = "Liquidacion"
        Else
            rptTipo = "Operacion"
        End If

        params = "'" + caja + "','" + finicio + "','" + ffin + "','" + usuario + "','" + rptTipo + "'"
        ' This has to run before the select, because the select reads the TempCaja rows for these
        ' same parameters.
        bd.actualizaDato("sp_cajabanco " & params)

        If rbtfechaliquida.Checked = True Then
            sql = "Select * from dbo.TempCaja where Caja='" & caja & "' AND fechaliquida>='" & finicio & "' AND fechaliquida<='" & ffin & "'And Usuario='" & usuario & "'" & " Order by nromov"
        Else
            sql = "Select * from dbo.TempCaja where Caja='" & caja & "' AND fechaopera>='" & finicio & "' AND fechaopera<='" & ffin & "'And Usuario='" & usuario & "'" & " Order by nromov"
        End If

        bd.LLenarGridview(Me.datagrid1, sql)

        contadorfilas = datagrid1.Rows.Count

        'CALCULANDO  SALDOS
        swsaldo = CDbl(Val(datagrid1.Rows(0).Cells(Colsaldo).Value.ToString))

        For fil = 1 To contadorfilas - 1
            swd = Val(datagrid1.Rows(fil).Cells(Coldebe).Value.ToString)
            swh = CDbl(Val(datagrid1.Rows(fil).Cells(Colhaber).Value.ToString))
            swsaldo = swsaldo + swd - swh
            stingreso = stingreso + swd
            stegreso = stegreso + swh
            ' Only the displayed cell is rounded, while swsaldo keeps accumulating the unrounded
            ' value.
            datagrid1.Rows(fil).Cells(Colsaldo).Value = Math.Round(swsaldo, 2)
        Next fil

        datagrid1.Columns(Coldebe).DefaultCellStyle.Format = "###,###.00"
        datagrid1.Columns(Coldebe).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        datagrid1.Columns(Colhaber).DefaultCellStyle.Format = "###,###.00"
        datagrid1.Columns(Colhaber).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        datagrid1.Columns(Colsaldo).DefaultCellStyle.Format = "###,###.00"
        datagrid1.Columns(Colsaldo).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight

        ' txtsaldo holds the last running balance, and btncerrarcaja later parses it back as the
        ' amount to close.
        txtsaldo.Text = FormatNumber(swsaldo, 2, , True, True)
        txtingreso.Text = FormatNumber(stingreso, 2, , True, True)
        txtegreso.Text = FormatNumber(stegreso, 2, , True, True)
        btncerrarcaja.Enabled = True
        btnimprimir.Enabled = True
        btnexportaex.Enabled = True

    End Sub

    Private Sub FrmConsultaCaja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sql As String = "Select Caja_Nombre from Cajas Where Caja_estado='Activo' Order by 1"

        bd.llenarcbo(Me.cbocaja, sql)
        ' Consulta waits for a caja; closing and exporting wait for a consulta.
        desabilitabotones()
    End Sub
    Private Sub btnexportaex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexportaex.Click
        Dim i As Integer
        Dim z As Integer
        'Inicializa la aplicación de Excel y crea uno nuevo.
        Dim xlapp As New Excel.Application
        'Crea un libro nuevo y una nueva hoja.
        Dim xlbook As Excel.Workbook
        Dim xlsheet As Excel.Worksheet
        Dim s As String
        Dim r As Integer
        Try
            xlbook = xlapp.Workbooks.Add
            xlsheet = xlbook.Worksheets.Add
            Dim nCols As Integer = datagrid1.ColumnCount      'Numero de columnas
            Dim nRows As Integer = datagrid1.RowCount
            Me.Cursor = Cursors.WaitCursor
            'Llenamos la fila 1 con los nombres de las columnas del DataGridView.
            For i = 1 To nCols
                ' The headers come from the column Name, not the HeaderText.
                xlsheet.Cells(1, i) = datagrid1.Columns(i - 1).Name.ToString
            Next
            ' Grid row r goes to sheet row r+2. When the loop ends, r equals nRows, and that value
            ' is reused below to place the SALDO line.
            For r = 0 To nRows - 1
                For z = 0 To nCols - 1
                    xlsheet.Cells(r + 2, z + 1) = datagrid1.Rows(r).Cells(z).Value()
                    xlsheet.Range("A1").Offset(r + 1, z).BorderAround2(1, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                Next z
            Next r
            ' Deleting B shifts columns left, so "k:k" then removes what was column L in the
            ' export, the grid column at index 11.
            xlsheet.Range("B:B").delete
            xlsheet.Range("k:k").delete
            xlsheet.Rows.Font.Bold = 1
            xlsheet.Rows.HorizontalAlignment = 3

            For i = 1 To 10000 'las primeras 10000 filas
                s = xlsheet.Range("H1").Offset(i, 0).Value
                If s = "" Then Exit For
                xlsheet.Range("H1").Offset(i, 0).NumberFormat = "_(* #,##0.00_);_(* (#,##0.00);_(* ""-""??_);_(@_)"
                xlsheet.Range("H1").Offset(i, 1).NumberFormat = "_(* #,##0.00_);_(* (#,##0.00);_(* ""-""??_);_(@_)"
                xlsheet.Range("H1").Offset(i, 2).NumberFormat = "_(* #,##0.00_);_(* (#,##0.00);_(* ""-""??_);_(@_)"
            Next


            ' With r = nRows, and data ending at row nRows+1, the label lands at row nRows+5. For
            ' example, 10 rows of data end at row 11 and SALDO goes on row 15.
            xlsheet.Range("I1").Offset(r + 4, 0).Value = "SALDO :"
            xlsheet.Range("j1").Offset(r + 4, 0).Value = FormatNumber(txtsaldo.Text, 2, , True)


            xlsheet.Columns.AutoFit()
            'Parámetros de impresión
            With xlsheet.PageSetup
                .LeftHeader = "Fecha imp: " & Now()
                .CenterHeader = "CAJA/BANCO : " & cbocaja.Text
                .RightHeader = "Usuario : " & Xus
                .LeftFooter = ""
                .CenterFooter = "Sistemas :" & empresa
                .RightFooter = ""
                .LeftMargin = xlapp.InchesToPoints(0.25)
                .RightMargin = xlapp.InchesToPoints(0.25)
                .TopMargin = xlapp.InchesToPoints(0.75)
                .BottomMargin = xlapp.InchesToPoints(0.75)
                .HeaderMargin = xlapp.InchesToPoints(0.3)
                .FooterMargin = xlapp.InchesToPoints(0.3)
                .PrintHeadings = False
                .PrintGridlines = False
                .PrintComments = Excel.XlPrintLocation.xlPrintNoComments
                .CenterHorizontally = True
                .CenterVertically = False
                .Orientation = Excel.XlPageOrientation.xlLandscape
                .Draft = False
                .OddAndEvenPagesHeaderFooter = False
                .DifferentFirstPageHeaderFooter = False
                .ScaleWithDocHeaderFooter = True
                .AlignMarginsHeaderFooter = True
                .Zoom = 90
            End With
            ' Excel stays open and visible for the user, and the form drops its references without
            ' closing the workbook.
            xlapp.Application.Visible = True
            xlsheet = Nothing
            xlbook = Nothing
            xlapp = Nothing
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' On failure the unsaved workbook is closed and Excel quits, so no invisible Excel
            ' instance is left behind.
            If xlapp IsNot Nothing Then
                If xlbook IsNot Nothing Then xlbook.Close(False)
                xlapp.Quit()
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al exportar a Excel")
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncerrarcaja.Click
        Dim finicio As String
        Dim caja As String
        Dim codcaja As Byte

        Dim saldocaja As Double
        caja = cbocaja.Text.Replace("'", "''")
        ' The saldo comes from the last consulta's text box. seleccion_Changed disables this
        ' button whenever the criteria change, so it matches the range shown.
        saldocaja = CDbl(txtsaldo.Text) 'Saldo a la fecha
        Dim rstipo As String
        If rbtfechaliquida.Checked Then
            rstipo = "Liquidacion"
            ' The closing is recorded for the end date of the range, under the chosen basis.
            finicio = Format(dtfechaliquidafin.Value, "yyyyMMdd")
        Else
            rstipo = "Operacion"
            finicio = Format(dtfechaoperafin.Value, "yyyyMMdd")
        End If
        Dim sql As String = "Select caja_nro From Cajas Where caja_nombre='" & caja & "'"
        codcaja = bd.buscarCodigo(sql)
        sql = "Select cajasal_id From CajaSaldos Where   cajasal_caja_id=" & codcaja & " and cajasal_Tipo='" & rstipo & "' and cajasal_fecha='" & finicio & "'"
        ' A result of 0 is treated as meaning no closing exists yet for this caja, type and date.
        If bd.buscarCodigo(sql) = 0 Then 'Si no esta en la tabla de cierre
            bd.actualizaDato("SP_CIERRECAJA '" & finicio & "'," & codcaja & "," & saldocaja & "," & rstipo)
        Else 'Ya existe ese registroansvers
            Dim var As VariantType
            ' Re-closing needs a Yes, and then calls the same procedure with the same arguments.
            var = MsgBox("Ya Existe un Cierre para Esta Caja y Fecha. Desea Cerrar nuevamente?", MsgBoxStyle.YesNo, "A D V E R T E N C I A  D E  C I E R R E")
            If var = vbYes Then
                bd.actualizaDato("SP_CIERRECAJA '" & finicio & "'," & codcaja & "," & saldocaja & "," & rstipo)
            End If
        End If

    End Sub
    ''' <summary>
    ''' The consulta stays disabled until cbocaja_SelectedIndexChanged enables it.
    ''' </summary>
    Private Sub desabilitabotones()

        btnconsulta.Enabled = False

        btncerrarcaja.Enabled = False
        btnimprimir.Enabled = False
        btnexportaex.Enabled = False

    End Sub
    Private Sub btncerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub cbocaja_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbocaja.SelectedIndexChanged
        ' Selecting a caja allows a consulta, but closing waits until that consulta has run.
        btnconsulta.Enabled = True
        btncerrarcaja.Enabled = False


    End Sub

    Private Sub rbtfechaliquida_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtfechaliquida.CheckedChanged
        ' Only the date pair for the chosen basis is editable.
        If rbtfechaliquida.Checked Then
            dtfechaopera.Enabled = False
            dtfechaoperafin.Enabled = False
            dtfechaliquida.Enabled = True
            dtfechaliquidafin.Enabled = True
        End If
    End Sub

    Private Sub rbtfechaopera_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtfechaopera.CheckedChanged
        If rbtfechaopera.Checked Then
            dtfechaopera.Enabled = True
            dtfechaoperafin.Enabled = True
            dtfechaliquida.Enabled = False
            dtfechaliquidafin.Enabled = False
        End If
    End Sub

    Private Sub dtfechaliquida_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtfechaliquida.ValueChanged
        ' Moving the start date resets the end date to the same day, so the range defaults to one
        ' day and a later end date must be set afterward.
        dtfechaliquidafin.Value = dtfechaliquida.Value
    End Sub

    Private Sub dtfechaopera_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtfechaopera.ValueChanged
        dtfechaoperafin.Value = dtfechaopera.Value
    End Sub

    Private Sub seleccion_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtfechaliquidafin.ValueChanged, dtfechaoperafin.ValueChanged, rbtfechaliquida.CheckedChanged, cbocaja.TextChanged
        ' rbtfechaliquida.CheckedChanged fires when switching in either direction, so any change
        ' of dates, basis or caja text disables closing until a new consulta runs.
        btncerrarcaja.Enabled = False
    End Sub
End Class
