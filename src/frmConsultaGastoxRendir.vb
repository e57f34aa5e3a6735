' Queries the V_GastosporRendir view for one caja or bank (or all of them) over a date range,
' shows the rows in datagrid1 and puts the total of the Importe column in txtsaldo. It can then
' copy the grid into a new Excel worksheet. A radio button chooses which date column is filtered,
' and the status checkbox handlers keep the shared field estliq, which the query builder reads.
' The buttons unlock in order: loading disables both, picking a caja enables the query, and
' running a query enables the export, which reads the grid and txtsaldo.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices.Marshal

Public Class FrmConsultaGastoxRendir
    Dim clsbd As New clsBd
    ''' <summary>
    ''' Holds "SI" or "NO", the status value the query leaves out. It stays unset until a status box
    ''' changes.
    ''' </summary>
    Dim estliq As String

    Private Sub btnconsulta_Click(sender As Object, e As EventArgs) Handles btnconsulta.Click
        Dim fecini As String = "0"
        Dim fecfin As String = "0"
        Dim consulta, banco As String
        Dim mficol As Integer = 3 'Columna de la fila a sumar
        Dim mftcol As Integer = 9
        Dim micol As Integer = 10
        Dim mfila As Integer = 0
        Dim nrofilas As Integer
        Dim campofecha, tipofecha As String
        ' The yyyyMMdd form sorts in date order when compared as text, so the range tests below
        ' work on the string literals.
        fecini = Format(dtfechainiliquida.Value, "yyyyMMdd")
        fecfin = Format(dtfechafinliquida.Value, "yyyyMMdd")
        banco = cbocaja.Text

        ' campofecha goes into the SQL text unquoted as a column name. tipofecha is set here but
        ' not read later in this method.
        If rbtliquida.Checked Then
            tipofecha = "Liquidacion"
            campofecha = "Fechaliquida"
        Else
            tipofecha = "Operacion"
            campofecha = "Fechaopera"
        End If
        If banco = "TODOS" Then
            ' The status condition is skipped when both status boxes are ticked. Otherwise rows
            ' whose GasRendir_liquidado equals estliq are excluded, and estliq holds whatever the
            ' last-clicked status box set.
            If chkpendiente.Checked = True And chkliquidado.Checked = True Then
                consulta = "Select fechaliquida as Fecha_Abono,Caja_Nombre as Banco,Caja_Descripcion as CTA,Monto as Importe,TipoEgr as Rubro,Detalle,GasRendir_Abonoa as Abono_A,GasRendir_Responsable as Responsable,cc_nombre as Cede,GasRendir_liquidado as Liquidado,GasRendir_notas as Notas from V_GastosporRendir WHERE GasRendir_liquidado<>'null' and " & campofecha & " >= '" & fecini & "' and " & campofecha & " <= '" & fecfin & "'"

            Else
                consulta = "Select fechaliquida as Fecha_Abono,Caja_Nombre as Banco,Caja_Descripcion as CTA,Monto as Importe,TipoEgr as Rubro,Detalle,GasRendir_Abonoa as Abono_A,GasRendir_Responsable as Responsable,cc_nombre as Cede,GasRendir_liquidado as Liquidado,GasRendir_notas as Notas from V_GastosporRendir WHERE GasRendir_liquidado<>'null' and GasRendir_liquidado<>'" & estliq & "' and " & campofecha & " >= '" & fecini & "' and " & campofecha & " <= '" & fecfin & "'"

            End If
        Else
            If chkpendiente.Checked = True And chkliquidado.Checked = True Then
                ' Doubling apostrophes keeps a caja name such as O'Brien inside its SQL string
                ' literal.
                consulta = "Select fechaliquida as Fecha_Abono,Caja_Nombre as Banco,Caja_Descripcion as CTA,Monto as Importe,TipoEgr as Rubro,Detalle,GasRendir_Abonoa as Abono_A,GasRendir_Responsable as Responsable,cc_nombre as Cede,GasRendir_liquidado as Liquidado,GasRendir_notas as Notas from V_GastosporRendir WHERE GasRendir_liquidado<>'null' AND Caja_Nombre='" & banco.Replace("'", "''") & "' and " & campofecha & " >= '" & fecini & "' and " & campofecha & " <= '" & fecfin & "'"
            Else
                consulta = "Select fechaliquida as Fecha_Abono,Caja_Nombre as Banco,Caja_Descripcion as CTA,Monto as Importe,TipoEgr as Rubro,Detalle,GasRendir_Abonoa as Abono_A,GasRendir_Responsable as Responsable,cc_nombre as Cede,GasRendir_liquidado as Liquidado,GasRendir_notas as Notas from V_GastosporRendir WHERE GasRendir_liquidado<>'null' and GasRendir_liquidado<>'" & estliq & "' AND Caja_Nombre='" & banco.Replace("'", "''") & "' and " & campofecha & " >= '" & fecini & "' and " & campofecha & " <= '" & fecfin & "'"
            End If

        End If
        clsbd.LLenarGridview(datagrid1, consulta)
        nrofilas = datagrid1.Rows.Count
        Dim suma As Double = 0
        ' Sums column 3, which is Importe in the SELECT order (Fecha_Abono 0, Banco 1, CTA 2,
        ' Importe 3).
        For mfila = 0 To nrofilas - 1
            ' Val reads the leading number of the text, so "12abc" gives 12 and non-numeric text
            ' gives 0. Rows of 100 and 250.5 give a total of 350.5.
            Dim mvalor As Double = Val(datagrid1.Rows(mfila).Cells(mficol).Value.ToString)
            suma = suma + mvalor
        Next
        Me.datagrid1.Columns(mficol).DefaultCellStyle.Format = "###,###.00"
        Me.datagrid1.Columns(mficol).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        ' The total is shown with two decimals and digit grouping, so 350.5 appears as 350.50
        ' (with the locale's separators).
        txtsaldo.Text = FormatNumber(suma, 2, , True, True)
        ' Export is enabled only after a query, because it copies whatever the grid holds.
        btnexportaex.Enabled = True

    End Sub

    Private Sub FrmConsultaGastoxRendir_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim consulta As String

        consulta = "Select Caja_Nombre from Cajas Where Caja_estado='Activo' Order by 1"
        clsbd.llenarcbo(cbocaja, consulta)

        ' Both buttons start disabled until a caja is chosen.
        desabilitabotones()
    End Sub

    Private Sub btnexportaex_Click(sender As Object, e As EventArgs) Handles btnexportaex.Click
        Dim i As Integer
        Dim xlApp As New Excel.Application()
        Dim xlLibro As Excel.Workbook
        Dim xlHoja As Excel.Worksheet

        Try
            ' A new workbook is opened in a new Excel instance on each export, and a sheet is
            ' added to it.
            xlLibro = xlApp.Workbooks.Add
            xlHoja = xlLibro.Worksheets.Add
            Dim ncolumnas As Integer = Me.datagrid1.ColumnCount
            Dim nrofilas As Integer = Me.datagrid1.RowCount

            Me.Cursor = Cursors.WaitCursor

            For i = 1 To ncolumnas

                ' Row 1 gets the grid column names. Excel cells are 1-based, so grid column i-1
                ' goes to sheet column i.
                xlHoja.Cells.Item(1, i) = datagrid1.Columns(i - 1).Name.ToString

            Next
            Dim filact As Integer
            For f = 0 To nrofilas - 1
                For c = 0 To ncolumnas - 1


                    ' Grid row f goes to sheet row f+2, under the header. The border on the next
                    ' line is on that same cell, reached through Offset from A1.
                    xlHoja.Cells.Item(f + 2, c + 1) = datagrid1.Rows(f).Cells(c).Value

                    xlHoja.Range("A1").Offset(f + 1, c).BorderAround2(1)

                Next
                filact = f
            Next

            xlHoja.Rows.Font.Bold = 1
            xlHoja.Rows.HorizontalAlignment = 3
            Dim d As Integer = 1
            Dim valor As String
            ' Walks down column D (Importe) from row 2 and stops at the first empty cell. It
            ' applies the accounting format to D, E and F, capped at 10000 rows.
            For d = 1 To 10000
                valor = xlHoja.Range("D1").Offset(d, 0).Value
                If valor = "" Then Exit For
                xlHoja.Range("D1").Offset(d, 0).NumberFormat = "_(* #,##0.00_);_(* (#,##0.00);_(* ""-""??_);_(@_)"
                xlHoja.Range("D1").Offset(d, 1).NumberFormat = "_(* #,##0.00_);_(* (#,##0.00);_(* ""-""??_);_(@_)"
                xlHoja.Range("D1").Offset(d, 2).NumberFormat = "_(* #,##0.00_);_(* (#,##0.00);_(* ""-""??_);_(@_)"
            Next

            ' filact is the last grid row index, so the label lands at sheet row filact+5, leaving
            ' two blank rows under the data. For 3 rows, the data fills rows 2–4 and the total
            ' goes in I7/J7. With no rows, filact stays 0 and the total goes to row 5.
            xlHoja.Range("I1").Offset(filact + 4, 0).Value = "IMPORTE :"
            xlHoja.Range("j1").Offset(filact + 4, 0).Value = FormatNumber(txtsaldo.Text, 2, , True)

            xlHoja.Columns.AutoFit()

            ' With Zoom off, FitToPagesWide 1 and FitToPagesTall 50, Excel scales the printout to
            ' one landscape A4 page wide.
            With xlHoja.PageSetup
                .LeftHeader = "Fecha imp: " & Now
                .CenterHeader = "CAJA/BANCO : " & cbocaja.Text
                .RightHeader = "Usuario : " & Xus
                .LeftFooter = ""
                .CenterFooter = "Sistemas :" & empresa
                .RightFooter = ""
                .LeftMargin = xlApp.InchesToPoints(0.25)
                .RightMargin = xlApp.InchesToPoints(0.25)
                .TopMargin = xlApp.InchesToPoints(0.75)
                .BottomMargin = xlApp.InchesToPoints(0.75)
                .HeaderMargin = xlApp.InchesToPoints(0.3)
                .FooterMargin = xlApp.InchesToPoints(0.3)
                .PrintHeadings = False
                .PrintGridlines = False
                .PrintComments = Excel.XlPrintLocation.xlPrintNoComments
                .CenterHorizontally = True
                .CenterVertically = False
                .Orientation = Excel.XlPageOrientation.xlLandscape
                .PaperSize = Excel.XlPaperSize.xlPaperA4
                .Draft = False
                .BlackAndWhite = False
                .OddAndEvenPagesHeaderFooter = False
                .DifferentFirstPageHeaderFooter = False
                .ScaleWithDocHeaderFooter = True
                .AlignMarginsHeaderFooter = True
                .Zoom = False
                .FitToPagesWide = 1
                .FitToPagesTall = 50
            End With

            ' //1 Visible, 0 Oculto
            xlApp.Application.Visible = True

            ' On success Excel is left open and visible for the user, and only the local
            ' references are dropped.
            xlHoja = Nothing
            xlLibro = Nothing
            xlApp = Nothing
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' On failure the Excel instance is closed without prompts and its COM object is
            ' released, so no hidden Excel process remains from this export.
            If xlApp IsNot Nothing Then
                xlApp.DisplayAlerts = False
                xlApp.Quit()
                ReleaseComObject(xlApp)
                xlApp = Nothing
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al exportar a Excel")
        End Try
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Also called at load, so a query can't run before a caja is picked.
    ''' </summary>
    Private Sub desabilitabotones()
        btnconsulta.Enabled = False
        btnexportaex.Enabled = False
    End Sub

    Private Sub cbocaja_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocaja.SelectedIndexChanged
        btnconsulta.Enabled = True
    End Sub

    ''' <summary>
    ''' Moving the start date also moves the end date to it, so the range becomes a single day until
    ''' the end is changed.
    ''' </summary>
    Private Sub dtfechainiliquida_ValueChanged(sender As Object, e As EventArgs) Handles dtfechainiliquida.ValueChanged
        dtfechafinliquida.Value = dtfechainiliquida.Value
    End Sub

    ''' <summary>
    ''' Ticking Pendiente makes the query drop rows marked "SI"; unticking it makes the query drop
    ''' rows marked "NO".
    ''' </summary>
    Private Sub chkpendiente_CheckedChanged(sender As Object, e As EventArgs) Handles chkpendiente.CheckedChanged
        If chkpendiente.Checked = True Then
            estliq = "SI"
        Else
            estliq = "NO"
        End If
    End Sub

    ''' <summary>
    ''' The mirror of the Pendiente handler: ticking Liquidado drops "NO" rows, unticking it drops
    ''' "SI" rows.
    ''' </summary>
    Private Sub chkliquidado_CheckedChanged(sender As Object, e As EventArgs) Handles chkliquidado.CheckedChanged
        If chkliquidado.Checked = True Then
            estliq = "NO"
        Else
            estliq = "SI"
        End If
    End Sub

    Private Sub chktodascajas_CheckedChanged(sender As Object, e As EventArgs) Handles chktodascajas.CheckedChanged
        btnconsulta.Enabled = True
        cbocaja.Text = "TODOS"
    End Sub
End Class
