Imports System.Data.SqlClient

''' <summary>
''' Lists the corporate quotations (spCotizar_Listar) of a date range, optionally of one client by
''' name or RUC. Aceptar or a double click returns OK with the picked quotation in CotiID.
''' </summary>
Public Class FrmCotizacioncorporativa
    ''' <summary>
    ''' Each form instance keeps its own database helper, which CargarCotizaciones uses for every
    ''' reload of the list.
    ''' </summary>
    Dim cls As New clsBd
    ''' <summary>
    ''' Only btnAceptar_Click sets this, just before returning OK, so the caller should read it only
    ''' after an OK result; otherwise it stays 0.
    ''' </summary>
    Public Property CotiID As Integer

    Private Sub FrmCotizacioncorporativa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The first list covers the current month up to today, for example the 1st through the
        ' 17th when opened on the 17th, and loads without pressing search.
        dtpDesde.Value = New Date(Today.Year, Today.Month, 1)
        dtpHasta.Value = Today
        CargarCotizaciones()
    End Sub

    Private Sub CargarCotizaciones()
        Dim p As New List(Of SqlParameter)
        ' Both bounds are sent as SqlDbType.Date after taking .Date, so the time of day is
        ' dropped. An empty client box is sent as an empty string.
        p.Add(New SqlParameter("@FechaIni", SqlDbType.Date) With {.Value = dtpDesde.Value.Date})
        p.Add(New SqlParameter("@FechaFin", SqlDbType.Date) With {.Value = dtpHasta.Value.Date})
        p.Add(New SqlParameter("@Cliente", SqlDbType.VarChar, 150) With {.Value = txtCliente.Text.Trim()})
        cls.LLenarGridview2(dgvCotizaciones, "spCotizar_Listar", p)
        ' The id column is hidden but must stay in the grid, because btnAceptar_Click reads CotiID
        ' from it. Contains keeps a result without these columns from throwing.
        If dgvCotizaciones.Columns.Contains("CotizacionID") Then dgvCotizaciones.Columns("CotizacionID").Visible = False
        If dgvCotizaciones.Columns.Contains("Total") Then dgvCotizaciones.Columns("Total").DefaultCellStyle.Format = "N2"
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        CargarCotizaciones()
    End Sub

    Private Sub txtCliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCliente.KeyDown
        If e.KeyCode = Keys.Enter Then CargarCotizaciones()
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        If dgvCotizaciones.CurrentRow Is Nothing Then
            MsgBox("Seleccione una cotización.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        CotiID = CInt(dgvCotizaciones.CurrentRow.Cells("CotizacionID").Value)
        ' On a form shown with ShowDialog, setting DialogResult closes it and makes ShowDialog
        ' return OK.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub dgvCotizaciones_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCotizaciones.CellDoubleClick
        ' The header row has RowIndex -1, so double-clicking a column header does not accept.
        If e.RowIndex >= 0 Then btnAceptar.PerformClick()
    End Sub
End Class
