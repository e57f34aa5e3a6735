Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Public Class frmKardexAuditoria
    Dim cls As New clsBd
    Private Sub frmKardexAuditoria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Autocompletar()
    End Sub

    Private Sub Autocompletar()

        Dim consulta As String
        Dim colec As New AutoCompleteStringCollection
        Dim cd As New DataTable
        ' Each suggestion is stored as "name|id", and CargarKardex splits on the bar to recover
        ' the article id, so both sides must keep this format.
        consulta = "Select  art_nombre + '|'+cast(art_id as varchar ) as art_nombre from Articulos Where art_est_id = 1"
        cd = cls.LlenarDT(consulta)

        For i As Integer = 0 To cd.Rows.Count - 1
            colec.Add(cd(i)("art_nombre").ToString())
        Next i
        TxtArticulo.AutoCompleteCustomSource = colec
    End Sub

    Private Sub CmdCErrar_Click(sender As Object, e As EventArgs) Handles CmdCErrar.Click
        Me.Close()

    End Sub

    Private Sub BtnConsultar_Click(sender As Object, e As EventArgs) Handles BtnConsultar.Click
        CargarKardex()
    End Sub

    Private Sub CargarKardex()
        Dim sArray() As String
        ' Val returns 0 for empty or non-numeric text, so the query then runs for warehouse 0 with
        ' no warning.
        Dim alm As Integer = CInt(Val(TxtAlmacen.Text))
        Dim art As Integer
        sArray = TxtArticulo.Text.Split("|"c)
        ' The article text must contain a bar. Free-typed text without one gets a warning
        ' before any query runs.
        If sArray.Length < 2 Then
            MsgBox("Seleccione un artículo de la lista.", MsgBoxStyle.Exclamation, "Kardex")
            Exit Sub
        End If
        TxtArt_id.Text = sArray(1)
        art = CInt(Val(TxtArt_id.Text))

        Dim parameters As List(Of SqlParameter) = New List(Of SqlParameter)
        parameters.Add(New SqlParameter("@Art_id", SqlDbType.Int) With {.Value = art})
        parameters.Add(New SqlParameter("@alm_id", SqlDbType.Int) With {.Value = alm})

        cls.LLenarGridview2(dgvKardex, "spKardexAuditoria", parameters)

        ' These columns must exist in the procedure's result. Hidden columns are still exported,
        ' because the export walks every column.
        Me.dgvKardex.Columns.Item("IdInventario").Visible = False
        Me.dgvKardex.Columns.Item("IdDocumento").Visible = False
    End Sub

    Private Sub BtnExportar_Click(sender As Object, e As EventArgs) Handles BtnExportar.Click
        Dim ap As Excel.Application = New Excel.Application()

        Try
            Dim workBook As Excel.Workbook = ap.Workbooks.Add
            Dim sheet As Excel.Worksheet = workBook.Worksheets.Add
            ' Inicializamos las Variables que usaremos de referencia.
            Dim colCount As Integer = dgvKardex.ColumnCount
            Dim rowCouunt As Integer = dgvKardex.RowCount
            ' Establecer el nombre de las columnas en la primera fila de la hoja de cálculo
            For column As Integer = 1 To colCount
                sheet.Cells(1, column) = dgvKardex.Columns(column - 1).Name.ToString()
            Next column
            ' Establecemos el contenido en las filas de la hoja de cálculo.
            For row As Integer = 0 To rowCouunt - 1
                For column As Integer = 0 To colCount - 1
                    ' Excel cells are 1-based and row 1 holds the headers, so grid row 0 lands in
                    ' sheet row 2.
                    sheet.Cells(row + 2, column + 1) = dgvKardex.Rows(row).Cells(column).Value
                Next column
            Next row
            ' Establecemos el formato en negritas (Bold) a la primera fila de la hoja de cálculo
            sheet.Rows(1).Font.Bold = 1
            sheet.Rows(1).HorizontalAlignment = 3
            ' Darle tamaño por defecto a las celdas
            sheet.Columns.AutoFit()
            ' Mostramos el libro de trabajo activo
            ap.Application.Visible = True
            ' Only the references are dropped, and Excel stays open for the user.
            sheet = Nothing
            workBook = Nothing
            ap = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al exportar a Excel")
        End Try
    End Sub
End Class
