Imports System.Data.SqlClient
''' <summary>
''' Keeps a lookup table of id and name: Marcas here. FrmUnidadMedida and FRMModeloBuses are this form on
''' their own table.
''' </summary>
Public Class FrmMarca
    Dim cls As New clsBd
    ''' <summary>
    ''' xnew is True after Nuevo and False after Modifica. It decides whether Guardar inserts or
    ''' updates.
    ''' </summary>
    Dim xnew As Boolean
    ''' <summary>
    ''' These names are joined into the SQL text rather than passed as parameters, so they must be
    ''' valid table and column identifiers.
    ''' </summary>
    Protected Tabla As String = "Marcas", CampoId As String = "mar_id", CampoNombre As String = "Mar_Nombre"

    Private Sub FrmMarca_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Binding the grid columns by name lets the same grid show whichever columns are
        ' configured.
        mar_id.DataPropertyName = CampoId
        Mar_Nombre.DataPropertyName = CampoNombre
        verdatos()
    End Sub

    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        TxtId.Text = ""
        TxtNombre.Text = ""
        xnew = True
        TxtNombre.Focus()
        BtnGuardar.Enabled = True
    End Sub

    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        Using cn As New SqlConnection(cadenasql)
            ' The command starts as an insert and is rewritten as an update when xnew is False.
            ' @nombre serves both forms.
            Dim cmd As New SqlCommand("Insert Into " & Tabla & " (" & CampoNombre & ") Values (@nombre)", cn)
            cmd.Parameters.AddWithValue("@nombre", TxtNombre.Text)
            If Not xnew Then
                cmd.CommandText = "Update " & Tabla & " Set " & CampoNombre & "=@nombre Where " & CampoId & "=@id"
                ' Val gives 0 for an empty TxtId, and such an update matches no row.
                cmd.Parameters.AddWithValue("@id", Val(TxtId.Text))
            End If
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        ' The new id is read back as the largest id in the table. It matches the inserted row only
        ' when that row holds the highest id.
        If xnew Then TxtId.Text = cls.buscarCodigo("Select max(" & CampoId & ") From " & Tabla)
        BtnGuardar.Enabled = False
        verdatos()
    End Sub

    Private Sub verdatos()
        cls.LLenarGridview(DataGridView1, "Select " & CampoId & "," & CampoNombre & " from " & Tabla)
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        ' Cells 0 and 1 are the id and the name, in the column order of the Select in verdatos.
        TxtId.Text = DataGridView1.Rows(e.RowIndex).Cells(0).Value
        TxtNombre.Text = DataGridView1.Rows(e.RowIndex).Cells(1).Value
    End Sub

    Private Sub BtnModifica_Click(sender As Object, e As EventArgs) Handles BtnModifica.Click
        ' The update uses whatever id TxtId holds, normally the one set by the last grid click.
        xnew = False
        TxtNombre.Focus()
        BtnGuardar.Enabled = True
    End Sub

    Private Sub BtnCerrar_Click(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub

End Class
