Imports System.Data.SqlClient

''' <summary>
''' Lists the corporate sales (FrmRegistroVentaNew) of a date range through spVentas_Listar. Built to
''' sit inside the main window's PanelContenedor, like FrmControlNC. A double click opens the sale
''' in FrmRegistroVentaNew; that form calls CargarGrillaVentas after it confirms or invoices one.
''' </summary>
Public Class FrmVentaCorporativa
    Private cls As New clsBd

    Private Sub FrmVentaCorporativa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ControlBox = False
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.StartPosition = FormStartPosition.Manual
        Me.Dock = DockStyle.Fill
        dtpFechaDesde.Value = Date.Today
        dtpFechaHasta.Value = Date.Today
        CargarGrillaVentas()
    End Sub

    Public Sub CargarGrillaVentas()
        Dim p As New List(Of SqlParameter)
        p.Add(New SqlParameter("@FechaDesde", SqlDbType.Date) With {.Value = dtpFechaDesde.Value.Date})
        p.Add(New SqlParameter("@FechaHasta", SqlDbType.Date) With {.Value = dtpFechaHasta.Value.Date})
        cls.LLenarGridview2(dgvVentas, "spVentas_Listar", p)
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        CargarGrillaVentas()
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        FrmRegistroVentaNew.Show()
        FrmRegistroVentaNew.BringToFront()
        FrmRegistroVentaNew.btnnuevo.PerformClick()
    End Sub

    Private Sub dgvVentas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvVentas.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        FrmRegistroVentaNew.Show()
        FrmRegistroVentaNew.BringToFront()
        FrmRegistroVentaNew.CargarVenta(CInt(dgvVentas.Rows(e.RowIndex).Cells("VentaID").Value))
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub
End Class
