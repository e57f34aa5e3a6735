Imports System.Data.SqlClient
Public Class FrmMarca
    Dim cls As New clsBd
    Dim xnew As Boolean

    Private Sub FrmMarca_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        verdatos()
    End Sub

    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        TxtId.Text = ""
        TxtMarca.Text = ""
        xnew = True
        TxtMarca.Focus()
        BtnGuardar.Enabled = True
    End Sub

    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        Using cn As New SqlConnection(cadenasql)
            Dim cmd As New SqlCommand("Insert Into Marcas (Mar_Nombre) Values (@nombre)", cn)
            cmd.Parameters.AddWithValue("@nombre", TxtMarca.Text)
            If Not xnew Then
                cmd.CommandText = "Update Marcas Set Mar_Nombre=@nombre Where mar_id=@id"
                cmd.Parameters.AddWithValue("@id", Val(TxtId.Text))
            End If
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        If xnew Then TxtId.Text = cls.buscarCodigo("Select max(mar_id) From Marcas")
        BtnGuardar.Enabled = False
        verdatos()
    End Sub

    Private Sub verdatos()
        cls.LLenarGridview(DataGridView1, "Select mar_id,Mar_Nombre from Marcas")
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        TxtId.Text = DataGridView1.Rows(e.RowIndex).Cells(0).Value
        TxtMarca.Text = DataGridView1.Rows(e.RowIndex).Cells(1).Value
    End Sub

    Private Sub BtnModifica_Click(sender As Object, e As EventArgs) Handles BtnModifica.Click
        xnew = False
        TxtMarca.Focus()
        BtnGuardar.Enabled = True
    End Sub

    Private Sub BtnCerrar_Click(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub

End Class
