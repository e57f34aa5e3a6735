''' <summary>
''' Creates, edits and browses supplier records. The grid is filled by queries sent through the
''' shared clsBd instance. Selecting a row copies its values into the edit fields, and saving builds
''' an argument list for an insert or update stored procedure, then reloads the grid. The location
''' combos cascade from department to province to district, and their joined texts are looked up to
''' get the location id that is saved with the supplier. The xnew flag, set by the New and Modify
''' buttons, chooses insert or update and stops grid selection from overwriting fields that are
''' being typed.
''' </summary>
Public Class FrmProveedor
    ''' <summary>
    ''' Single data-access object used for every query and command on this form.
    ''' </summary>
    Dim ctrl As New clsBd
    ''' <summary>
    ''' True only between pressing New and saving; it picks the insert branch, blocks grid-to-field
    ''' copying and mirrors the name into the search box.
    ''' </summary>
    Dim xnew As Boolean
    Dim busca As Boolean
    Public ruccliente As String

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick

    End Sub

    ''' <summary>
    ''' Enables the edit group with empty text boxes and sets xnew, so Save inserts and grid
    ''' selection changes no longer overwrite the fields.
    ''' </summary>
    Private Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click
        GroupBox1.Enabled = True
        limpiargrupo1()
        xnew = True
        btnguardar.Enabled = True
        txtNombre.Focus()
    End Sub

    ''' <summary>
    ''' Only the text boxes are cleared; the status and location combos keep their earlier values.
    ''' </summary>
    Public Sub limpiargrupo1()
        txtNombre.Clear()
        txtdoc.Clear()
        txtcontacto.Clear()
        txtdireccion.Clear()
        txttelefono.Clear()
        txtcorreo.Clear()
    End Sub

    ''' <summary>
    ''' Keeps the values loaded from the selected row and clears xnew, so Save sends an update keyed
    ''' by the id in txtid.
    ''' </summary>
    Private Sub btnmodificar_Click(sender As Object, e As EventArgs) Handles btnmodificar.Click
        GroupBox1.Enabled = True
        btnguardar.Enabled = True
        txtNombre.Focus()
        xnew = False
    End Sub

    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        Dim xcod As String
        ' Single quotes are doubled because each value is embedded between quotes in command text,
        ' so O'Brien is sent as O''Brien.
        Dim xcon As String = txtNombre.Text.Replace("'", "''")
        Dim xdoc As String = txtdoc.Text.Replace("'", "''")
        Dim xcontac As String = txtcontacto.Text.Replace("'", "''")
        Dim xdireccion As String = txtdireccion.Text.Replace("'", "''")
        Dim xtelefono As String = txttelefono.Text.Replace("'", "''")
        Dim xcorreo As String = txtcorreo.Text.Replace("'", "''")
        Dim xestado As String = cboestado.Text.Replace("'", "''")
        ' Department A, province B and district C give "A-B-C", which must match the Ubigeo column
        ' of V_Ubigeo for the id lookup.
        Dim xubigeo = cbodepa.Text & "-" & cboprov.Text & "-" & cbodistrito.Text

        Dim xuid As Integer = ctrl.buscarid("Select ubigeo_id From V_Ubigeo Where Ubigeo='" & xubigeo.Replace("'", "''") & "'")

        Dim xsql, xupdi As String
        Dim sql As String = "select max(prov_id) from Proveedores"
        ' The generated code is used only for new records, where it is shown in txtid; the update
        ' branch replaces it with txtid.
        xcod = ctrl.generarCodigo(sql)
        If xnew = True Then
            txtid.Text = xcod
            ' Insert argument order: name, document, contact, location id unquoted as a number,
            ' address, phone, email, status; the update prepends the id.
            xupdi = "'" & xcon & "','" & xdoc & "','" & xcontac & "'," & xuid & ",'" & xdireccion & "','" & xtelefono & "','" & xcorreo & "','" & xestado & "'"
            ctrl.actualizaDato("sp_Provee_insert " & xupdi)
        Else
            xcod = txtid.Text
            xupdi = "'" & xcod.Replace("'", "''") & "','" & xcon & "','" & xdoc & "','" & xcontac & "'," & xuid & ",'" & xdireccion & "','" & xtelefono & "','" & xcorreo & "','" & xestado & "'"
            ctrl.actualizaDato("sp_Provee_update " & xupdi)

        End If
        ' Both branches end edit mode and reload the 100 highest ids first, so a newly inserted
        ' supplier appears at the top.
        xnew = False
        GroupBox1.Enabled = False
        btnguardar.Enabled = False
        xsql = "select top 100 Prov_id as Id,nROrUC,Proveedor,Contacto,Direccion,"
        xsql &= "Telefono,Correo,Estado,Departamento,Provincia,Distrito from V_Proveedor Order by Prov_id desc"

        ctrl.verDatos(DataGridView1, xsql)
        btnnuevo.Focus()
    End Sub

    Private Sub txtdato_Click(sender As Object, e As EventArgs) Handles txtdato.Click
        ' Clearing xnew here lets row selection fill the edit fields again while browsing search
        ' results.
        xnew = False
        busca = True
    End Sub

    Private Sub txtdato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtdato.KeyPress
        If e.KeyChar = Chr(13) Then
            DataGridView1.Focus()
        End If
    End Sub

    Private Sub txtdato_LostFocus(sender As Object, e As EventArgs) Handles txtdato.LostFocus
        busca = False
    End Sub

    ''' <summary>
    ''' Every keystroke re-queries up to 100 suppliers whose name starts with the typed text; typing
    ''' "Ac" gives like 'Ac%', and empty text gives like '%'.
    ''' </summary>
    Private Sub txtdato_TextChanged(sender As Object, e As EventArgs) Handles txtdato.TextChanged
        Dim xsql As String
        Dim xdato = txtdato.Text.Replace("'", "''")
        xsql = "select top 100 Prov_id as Id,nROrUC,proveedor,Contacto,Direccion,"
        xsql = xsql & "Telefono,Correo,Estado,Departamento,Provincia,Distrito from v_Proveedor where Proveedor like '" & xdato & "%'"
        ctrl.verDatos(DataGridView1, xsql)

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        ' Enter moves along name, document, contact, address, phone, email and then the status
        ' combo, whose LostFocus moves on to New.
        If e.KeyChar = Chr(13) Then
            txtdoc.Focus()
        End If
    End Sub

    Private Sub txtdoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtdoc.KeyPress
        If e.KeyChar = Chr(13) Then
            txtcontacto.Focus()
        End If
    End Sub

    Private Sub txtcontacto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtcontacto.KeyPress
        If e.KeyChar = Chr(13) Then
            txtdireccion.Focus()
        End If
    End Sub

    Private Sub txtdireccion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtdireccion.KeyPress
        If e.KeyChar = Chr(13) Then
            txttelefono.Focus()
        End If
    End Sub

    Private Sub txttelefono_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txttelefono.KeyPress
        If e.KeyChar = Chr(13) Then
            txtcorreo.Focus()
        End If
    End Sub

    Private Sub txtcorreo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtcorreo.KeyPress
        If e.KeyChar = Chr(13) Then
            cboestado.Focus()
        End If
    End Sub

    Private Sub cboestado_LostFocus(sender As Object, e As EventArgs) Handles cboestado.LostFocus
        btnnuevo.Focus()
    End Sub

    Private Sub txtNombre_TextChanged(sender As Object, e As EventArgs) Handles txtNombre.TextChanged
        ' While creating, the name is copied into the search box, whose TextChanged handler
        ' filters the grid to suppliers starting with that name.
        If xNew = True Then
            txtdato.Text = txtNombre.Text
        End If
    End Sub

    ''' <summary>
    ''' Fields are filled by column position, so these indexes depend on the column order of the
    ''' select lists in this form. Prefixing "" turns a DBNull value into an empty string. Any
    ''' exception, such as no current cell, is swallowed and leaves the fields filled only up to the
    ''' failing line.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        Try
            If xnew Then Return
            txtid.Text = (DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value)
            txtdoc.Text = (DataGridView1.Item(1, DataGridView1.CurrentCell.RowIndex).Value)
            txtNombre.Text = (DataGridView1.Item(2, DataGridView1.CurrentCell.RowIndex).Value)
            txtcontacto.Text = "" & DataGridView1.Item(3, DataGridView1.CurrentCell.RowIndex).Value

            txtdireccion.Text = "" & DataGridView1.Item(5, DataGridView1.CurrentCell.RowIndex).Value

            txttelefono.Text = "" & DataGridView1.Item(4, DataGridView1.CurrentCell.RowIndex).Value
            txtcorreo.Text = "" & DataGridView1.Item(6, DataGridView1.CurrentCell.RowIndex).Value
            cboestado.Text = "" & DataGridView1.Item(8, DataGridView1.CurrentCell.RowIndex).Value
            cbodepa.Text = "" & DataGridView1.Item(9, DataGridView1.CurrentCell.RowIndex).Value
            cboprov.Text = "" & DataGridView1.Item(10, DataGridView1.CurrentCell.RowIndex).Value
            cbodistrito.Text = "" & DataGridView1.Item(11, DataGridView1.CurrentCell.RowIndex).Value

        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbodepa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbodepa.SelectedIndexChanged


    End Sub

    Private Sub cbodepa_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbodepa.SelectedValueChanged
        ' Clears and refills provinces for the chosen department's text; districts are refilled
        ' only when the province value changes.
        cboprov.Items.Clear()
        Dim xsql = "Select distinct Provincia from V_Ubigeo Where Departamento='" & cbodepa.Text.Replace("'", "''") & "'"
        ctrl.llenarcbo(cboprov, xsql)
    End Sub

    Private Sub cboprov_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboprov.SelectedIndexChanged

    End Sub

    Private Sub cboprov_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboprov.SelectedValueChanged
        cbodistrito.Items.Clear()
        ' Districts are filtered by both the department and province texts.
        Dim xsql = "Select Distrito from V_Ubigeo Where Departamento='" & cbodepa.Text.Replace("'", "''") & "' And Provincia='" & cboprov.Text.Replace("'", "''") & "'"
        ctrl.llenarcbo(cbodistrito, xsql)
    End Sub

    Private Sub FrmProveedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        xnew = False
        ' Only departments with Dep_id below 25 are listed; the edit group stays disabled until
        ' New or Modify.
        ctrl.llenarcbo(cbodepa, "SELECT Departamento From V_Departamentos Where Dep_id<25 Order by 1")
        txtid.Text = "Automatico"
        GroupBox1.Enabled = False

    End Sub

    Private Sub btncuentas_Click(sender As Object, e As EventArgs) Handles btncuentas.Click
        Try
            ' Passes the column 0 id of the current row to the accounts form, shows it modally,
            ' then disposes it; any error, such as no selected row, is swallowed and nothing
            ' opens.
            frmCuentaproveedor.lbprov_id.Text = (DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value)
            frmCuentaproveedor.ShowDialog()
            frmCuentaproveedor.Dispose()
        Catch ex As Exception
        End Try
    End Sub
End Class
