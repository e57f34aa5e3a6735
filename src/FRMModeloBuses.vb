Imports System.Data.SqlClient
Public Class FRMModeloBuses
    Dim cls As New clsBd
    Dim xnew As Boolean

    Private Sub FRMModeloBuses_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        verdatos()
    End Sub

    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        TxtId.Text = ""
        TxtModelo.Text = ""
        xnew = True
        TxtModelo.Focus()
        BtnGuardar.Enabled = True
    End Sub

    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        Using cn As New SqlConnection(cadenasql)
            Dim cmd As New SqlCommand("Insert Into ModeloBus (mod_nombre) Values (@nombre)", cn)
            cmd.Parameters.AddWithValue("@nombre", TxtModelo.Text)
            If Not xnew Then
                cmd.CommandText = "Update ModeloBus Set mod_nombre=@nombre Where mod_id=@id"
                cmd.Parameters.AddWithValue("@id", Val(TxtId.Text))
            End If
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        If xnew Then TxtId.Text = cls.buscarCodigo("Select max(mod_id) From ModeloBus")
        BtnGuardar.Enabled = False
        verdatos()
    End Sub

    Private Sub verdatos()
        cls.LLenarGridview(DataGridView1, "Select mod_id,mod_nombre from ModeloBus")
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        TxtId.Text = DataGridView1.Rows(e.RowIndex).Cells(0).Value
        TxtModelo.Text = DataGridView1.Rows(e.RowIndex).Cells(1).Value
    End Sub

    Private Sub BtnModifica_Click(sender As Object, e As EventArgs) Handles BtnModifica.Click
        xnew = False
        TxtModelo.Focus()
        BtnGuardar.Enabled = True
    End Sub

    Private Sub BtnCerrar_Click(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub

End Class
