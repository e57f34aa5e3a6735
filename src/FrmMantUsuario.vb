''' <summary>
''' Lists user rows from V_Usuario in the grid, filters them by user name prefix and by local, and
''' passes the selected row to FrmEditarUsuario for editing or opens that form empty for a new user.
''' All queries go through clsBd. The shared field cad holds the last SQL string built, so a later
''' handler can reuse what an earlier one left there. On load the grid shows every user first, and
''' then the local combo is filled from active users.
''' </summary>
Public Class FrmMantUsuario
    Dim cls As New clsBd
    Dim cad As String
    Dim xnew As Boolean


    Private Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnVer.Click
        Dim Usu As String = txtUsuario.Text
        Dim Local As String = cboMantUsuario.Text
        If txtUsuario.Text <> "" Then
            ' The name becomes a prefix match, so typing "ana" gives like 'ana%'. Single quotes
            ' are doubled so the value stays inside the literal.
            cad = "select us_id, Empleado,Usuario, Clave,Clave2,Area,Coperaciones,Nivel,Nlocal,Estado from V_Usuario where Usuario like  '" & Usu.Replace("'", "''") & "%' "
        End If


        ' When a local is chosen, results narrow to active users at that local. When both boxes
        ' are empty, cad is left as it was, so the grid reloads the last query built.
        If cboMantUsuario.Text <> "" Then
            If txtUsuario.Text <> "" Then
                cad = cad & " and estado Like 'Activo'"
            Else
                cad = "select us_id, Empleado,Usuario, Clave,Clave2,Area,Coperaciones,Nivel,Nlocal,Estado from V_Usuario  where estado Like 'Activo'"
            End If
            ' Both branches reach this line with a where clause already present, so the extra
            ' condition always follows one.
            cad = cad & " and Nlocal like '" & Local.Replace("'", "''") & "'"
        End If
        cls.LLenarGridview(DataGridView1, cad)

    End Sub

    Private Sub FrmMantUsuario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VerDatos()
        ' Only active users feed the combo, while VerDatos has already shown all users whatever
        ' their state.
        cad = "select us_id, Empleado,Usuario, Clave,Clave2,Area,Coperaciones,Nivel,Nlocal,Estado from V_Usuario where estado Like 'Activo'"
        cls.llenarcbo(cboMantUsuario, cad)
    End Sub

    Private Sub cboMantUsuario_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMantUsuario.SelectedIndexChanged
        Dim NL As String
        NL = cboMantUsuario.Text
        If cboMantUsuario.Text <> " " Then
            ' Choosing a local at once lists that local's active users and replaces cad.
            cad = "select us_id, Empleado,Usuario, Clave,Clave2,Area,Coperaciones,Nivel,Nlocal,Estado from V_Usuario where estado Like 'Activo' and Nlocal like '" & NL.Replace("'", "''") & "'"
            cls.LLenarGridview(DataGridView1, cad)
        End If
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    Private Sub VerDatos()
        Dim sql As String = "select us_id, Empleado,Usuario, Clave,Clave2,Area,Coperaciones,Nivel,Nlocal,Estado from V_Usuario"
        cls.LLenarGridview(DataGridView1, sql)
    End Sub

    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub

        ' Cells are read from the current row by column name. Prefixing "" turns a null value into
        ' an empty string.
        FrmEditarUsuario.lbl_id.Text = "" & DataGridView1.Item("Us_Id", DataGridView1.CurrentCell.RowIndex).Value
        FrmEditarUsuario.cboEmpleado.Text = "" & DataGridView1.Item("Empleado", DataGridView1.CurrentCell.RowIndex).Value
        FrmEditarUsuario.txtUsuario.Text = "" & DataGridView1.Item("Usuario", DataGridView1.CurrentCell.RowIndex).Value
        FrmEditarUsuario.txtclaveA.Text = DataGridView1.Item("Clave", DataGridView1.CurrentCell.RowIndex).Value
        ' The confirmation box is copied from the first box, so the pair starts out identical.
        FrmEditarUsuario.txtClaveB.Text = FrmEditarUsuario.txtclaveA.Text
        FrmEditarUsuario.txtClave2a.Text = "" & DataGridView1.Item("Clave2", DataGridView1.CurrentCell.RowIndex).Value
        FrmEditarUsuario.txtClave2b.Text = FrmEditarUsuario.txtClave2a.Text
        FrmEditarUsuario.cboArea.Text = "" & DataGridView1.Item("Area", DataGridView1.CurrentCell.RowIndex).Value
        FrmEditarUsuario.cbocoperacion.Text = "" & DataGridView1.Item("Coperaciones", DataGridView1.CurrentCell.RowIndex).Value
        FrmEditarUsuario.cboNivel.Text = "" & DataGridView1.Item("Nivel", DataGridView1.CurrentCell.RowIndex).Value
        FrmEditarUsuario.cbolocal.Text = "" & DataGridView1.Item("NLocal", DataGridView1.CurrentCell.RowIndex).Value
        FrmEditarUsuario.cboEstado.Text = "" & DataGridView1.Item("Estado", DataGridView1.CurrentCell.RowIndex).Value

        ' The employee cannot be changed while an existing user is being edited.
        FrmEditarUsuario.cboEmpleado.Enabled = False


        FrmEditarUsuario.ShowDialog()
        ' Disposing the default instance makes the next use of FrmEditarUsuario create a new form,
        ' so values set here do not carry over.
        FrmEditarUsuario.Dispose()
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged

    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        ' Opens the editor without presetting fields, so it starts blank as long as the default
        ' instance was disposed after its last use.
        FrmEditarUsuario.ShowDialog()
        FrmEditarUsuario.Dispose()
    End Sub


End Class
