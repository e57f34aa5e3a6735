Public Class MDIParent
    Private Sub AbrirFormulario(frm As Form)
        ' Only one child screen at a time; cleared forms are removed but not disposed.
        PanelContenedor.Controls.Clear()
        ' Must be False before the Add below; adding a top-level form to a control collection
        ' throws.
        frm.TopLevel = False
        frm.FormBorderStyle = FormBorderStyle.None
        frm.Dock = DockStyle.Fill

        PanelContenedor.Controls.Add(frm)
        frm.Show()
    End Sub

    Private Sub OcultarSubmenus()
        PanelVentasSubmenu.Visible = False
    End Sub

    Private Sub MostrarSubmenu(submenu As Panel)
        ' Opening one submenu hides the others first; clicking an open one closes it.
        If submenu.Visible = False Then
            OcultarSubmenus()
            submenu.Visible = True
        Else
            submenu.Visible = False
        End If
    End Sub


    Private Sub Fbtncotizarcoorp_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FbtnDashboard_Click(sender As Object, e As EventArgs) Handles FbtnDashboard.Click

    End Sub

    Private Sub FtnControlVentas_Click(sender As Object, e As EventArgs) Handles FtnControlVentas.Click
        MostrarSubmenu(PanelVentasSubmenu)
    End Sub

    Private Sub MDIParent_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
