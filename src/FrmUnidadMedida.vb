Imports System.Data.SqlClient
Public Class FrmUnidadMedida
    Dim cls As New clsBd
    Dim xnew As Boolean

    Private Sub FrmUnidadMedida_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        verdatos()
    End Sub

    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        TxtId.Text = ""
        TxtUnidad.Text = ""
        xnew = True
        TxtUnidad.Focus()
        BtnGuardar.Enabled = True
    End Sub

    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        Using cn As New SqlConnection(cadenasql)
            Dim cmd As New SqlCommand("Insert Into UnidadMedida (unim_nombre) Values (@nombre)", cn)
            cmd.Parameters.AddWithValue("@nombre", TxtUnidad.Text)
            If Not xnew Then
                cmd.CommandText = "Update UnidadMedida Set unim_nombre=@nombre Where unim_id=@id"
                cmd.Parameters.AddWithValue("@id", Val(TxtId.Text))
            End If
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        If xnew Then TxtId.Text = cls.buscarCodigo("Select max(unim_id) From UnidadMedida")
        BtnGuardar.Enabled = False
        verdatos()
    End Sub

    Private Sub verdatos()
        cls.LLenarGridview(DataGridView1, "Select unim_id,unim_nombre from UnidadMedida")
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        TxtId.Text = DataGridView1.Rows(e.RowIndex).Cells(0).Value
        TxtUnidad.Text = DataGridView1.Rows(e.RowIndex).Cells(1).Value
    End Sub

    Private Sub BtnModifica_Click(sender As Object, e As EventArgs) Handles BtnModifica.Click
        xnew = False
        TxtUnidad.Focus()
        BtnGuardar.Enabled = True
    End Sub

    Private Sub BtnCerrar_Click(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub

End Class
