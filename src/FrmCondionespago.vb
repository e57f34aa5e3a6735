''' <summary>
''' Picks sale conditions (CondicionesVenta) for a quotation. Aceptar returns OK with the ticked
''' conditions, one a line, in CondicionesSeleccionadas; Cancelar or Esc changes nothing.
''' </summary>
Public Class FrmCondionespago
    Dim ctrl As New clsBd
    Public Property CondicionesSeleccionadas As String = ""

    Private Sub FrmCondionespago_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ctrl.LLenarGridview(DgvCondiciones, "Select cond_nombre From CondicionesVenta Where cond_estado='Activo'")
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        DgvCondiciones.EndEdit()
        Dim lineas As New List(Of String)
        For Each fila As DataGridViewRow In DgvCondiciones.Rows
            If fila.Cells("Id").Value = True Then lineas.Add(fila.Cells("Condiciones").Value)
        Next
        CondicionesSeleccionadas = String.Join(vbCrLf, lineas)
        DialogResult = DialogResult.OK
    End Sub
End Class
