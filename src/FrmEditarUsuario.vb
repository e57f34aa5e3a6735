''' <summary>
''' Form that collects a user's fields from its combo boxes and text boxes, turns the chosen
''' employee and local names into ids through clsBd lookups, and sends everything as one argument
''' list to spUsuario_insert. The combo lists are filled from views when the form loads, and the
''' estado and nivel lists are filled each time their dropdown opens. After saving, it reloads the
''' grid on FrmMantUsuario from V_Usuario and closes.
''' </summary>
Public Class FrmEditarUsuario

    Private cls As New clsBd
    ''' <summary>
    ''' Scratch SQL text shared by the save and dropdown handlers.
    ''' </summary>
    Private cad$

    ''' <summary>
    ''' Doubles each single quote so text can sit between quotes in the SQL built below, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function Esc(valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click

        Dim Cod%
        Dim Usuario$, Clave$, Clave2$, area$, coperaciones$, Estado$, nlocal%
        Dim Nivel As Byte
        Dim idus$

        ' Val gives 0 for non-numeric label text, and the number is then kept as a string for
        ' concatenation.
        idus = Val(lbl_id.Text)
        Usuario = txtUsuario.Text
        Clave = txtclaveA.Text
        Clave2 = txtClave2a.Text
        area = cboArea.Text
        coperaciones = cbocoperacion.Text
        ' A nivel that is not numeric or falls outside 0–255 stops the save before any database
        ' call.
        If Not Byte.TryParse(cboNivel.Text, Nivel) Then
            MsgBox("Seleccione un nivel válido")
            Exit Sub
        End If
        Estado = cboEstado.Text
        ' Ids are looked up by the display text selected in each combo.
        Cod = cls.buscarCodigo("Select emp_id From V_Empleados Where empdatos='" & Esc(cboEmpleado.Text) & "'")
        nlocal = cls.buscarCodigo("Select loc_id From locales where loc_nombre='" & Esc(cbolocal.Text) & "'")
        ' Order must match the procedure's parameters, with numbers left unquoted and text quoted.
        cad = idus & "," & Cod & ",'" & Esc(Usuario) & "','" &
        Esc(Clave) & "','" & Esc(Clave2) & "','" & Esc(area) & "','" & Esc(coperaciones) & "'," & Nivel & "," & nlocal & ",'" & Esc(Estado) & "'"
        cls.actualizaDato("spUsuario_insert " & cad)
        cad = "select us_id, Empleado,Usuario, Clave,Clave2,Area,Coperaciones,Nivel,Nlocal,Estado from V_Usuario"

        ' Refreshes the maintenance grid so the saved row shows there.
        cls.LLenarGridview(FrmMantUsuario.DataGridView1, cad)
        Me.Close()
    End Sub


    Private Sub cboEstado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEstado.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Refilled on every open so newly saved values appear.
    ''' </summary>
    Private Sub cboEstado_DropDown(sender As Object, e As EventArgs) Handles cboEstado.DropDown
        cad = "Select distinct estado from V_Usuario"
        cls.llenarcbo(cboEstado, cad)
    End Sub

    Private Sub cboNivel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNivel.SelectedIndexChanged

    End Sub

    Private Sub cboNivel_DropDown(sender As Object, e As EventArgs) Handles cboNivel.DropDown
        cad = "Select distinct Nivel from V_Usuario"
        cls.llenarcbo(cboNivel, cad)
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Only active employees and active locals are offered.
    ''' </summary>
    Private Sub FrmEditarUsuario_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim sql As String
        sql = "Select EmpDatos from v_Empleados where Estado='Activo' order by 1"
        cls.llenarcbo(cboEmpleado, sql)
        sql = "Select distinct area From V_Usuario order by 1"
        cls.llenarcbo(cboArea, sql)
        sql = "Select distinct Coperaciones From V_Usuario order by 1"
        cls.llenarcbo(cbocoperacion, sql)
        sql = "select Loc_Nombre from Locales Where loc_estado='Activo' Order by 1"
        cls.llenarcbo(cbolocal, sql)
    End Sub

    Private Sub LBLTITULO_Click(sender As Object, e As EventArgs) Handles LBLTITULO.Click

    End Sub
End Class
