''' <summary>
''' Refills the pedidos grid with quotation rows whose client contains the typed text, on every
''' keystroke.
''' </summary>
Public Class frmJalarcoti
    Dim ctrl As New clsBd
    Private Sub txtdato_TextChanged(sender As Object, e As EventArgs) Handles txtdato.TextChanged
        ' Doubled quotes keep an apostrophe inside the literal; empty text matches every
        ' quotation.
        ctrl.LLenarGridview(dgvpedidos, "select id,Cliente,Monto from V_Cotizacion Where Estado='Cotizacion' And Cliente like '%" & txtdato.Text.Replace("'", "''") & "%'")
    End Sub
End Class
