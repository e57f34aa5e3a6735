''' <summary>
''' Lists purchase orders from V_OrdenCompra, highest number first, and opens FrmReporteOC for the
''' selected order from the button or a double click.
''' </summary>
Public Class frmlistadoOC
    Dim ctrl As New clsBd

    Private Sub frmlistadoOC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ctrl.LLenarGridview(dgvlistado, "Select Numero,FechaOrden,Proveedor,RucProv,ContactoProv,TelefonoProv,Correoprov,TipoMoneda,Monto,condicionPago,DireccionProv,Usuario From V_OrdenCompra Order by Numero desc")
    End Sub

    ' FrmReporteOC reads the header from this form's current row.
    Private Sub btnimprimir_Click(sender As Object, e As EventArgs) Handles btnimprimir.Click, dgvlistado.DoubleClick
        If dgvlistado.CurrentCell Is Nothing Then Exit Sub
        Dim frm As New FrmReporteOC
        ' The order number is read by column name, so the load query must keep a column called
        ' Numero.
        frm.Oc_id = CLng(dgvlistado("Numero", dgvlistado.CurrentCell.RowIndex).Value)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub
End Class
