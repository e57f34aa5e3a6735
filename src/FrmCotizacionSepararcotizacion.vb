Public Class FrmCotizacionSepararcotizacion
    Private Sub BtnCerrar_Click(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        ' If shown with ShowDialog, closing here returns DialogResult.Cancel to the caller.
        Close()
    End Sub
End Class
