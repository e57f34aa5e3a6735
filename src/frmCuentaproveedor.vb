''' <summary>
''' Manages the bank accounts of the supplier whose id sits in lbprov_id. On load it fills the bank
''' and account-type combos and shows that supplier's accounts in the grid. Selecting a row copies
''' its values into the editor controls. Nuevo clears the editor and Modificar keeps the selected
''' row; both set xnew, which Guardar reads to choose between INSERT and UPDATE. Guardar then
''' refreshes the grid and locks the editor again.
''' </summary>
Public Class frmCuentaproveedor
    ''' <summary>
    ''' Set True only by btnnuevo and False on load and by btnmodificar.
    ''' </summary>
    Dim xnew As Boolean
    Dim ctrl As New clsBd

    Private Sub frmCuentaproveedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        xnew = False
        Dim xsql As String

        ' Combos hold names only; btnguardar looks the ids up by these exact names.
        xsql = "Select tpc_nombre From TiposCuenta Order by 1"
        ctrl.llenarcbo(cbotpcuenta, xsql)

        xsql = "Select ban_nombre From Bancos Order by 1"
        ctrl.llenarcbo(cbobanco, xsql)

        ' Uses lbprov_id, which must already hold the supplier id; empty text gives Val 0.
        Verdatos()

    End Sub

    Private Sub dgvdatos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvdatos.CellContentClick

    End Sub

    Private Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click
        xnew = True

        cbobanco.Text = ""
        cbotpcuenta.Text = ""
        txtnrocuenta.Text = ""
        txtprincipal.Text = ""
        txttitular.Text = ""
        ' Clearing lbCp_id does not affect the insert, since a new id is generated and xnew skips
        ' the id comparison in the principal check.
        lbCp_id.Text = ""


        cbobanco.Focus()
        btnguardar.Enabled = True
        HabilitaControles()


    End Sub

    Private Sub HabilitaControles()

        cbobanco.Enabled = True
        cbotpcuenta.Enabled = True
        txtnrocuenta.Enabled = True
        txtprincipal.Enabled = True
        txttitular.Enabled = True
        lbCp_id.Enabled = True
        cboestado.Enabled = True

    End Sub
    Private Sub DesabilitaControles()
        cbobanco.Enabled = False
        cbotpcuenta.Enabled = False
        txtnrocuenta.Enabled = False
        txtprincipal.Enabled = False
        txttitular.Enabled = False
        lbCp_id.Enabled = False
        cboestado.Enabled = False

    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Close()

    End Sub

    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click

        Dim xsql As String

        Dim cp_prov_id As Integer = Val(lbprov_id.Text)
        Dim cp_id, cp_ban_id, cp_tpc_id As Integer
        Dim cp_numerocuenta, cp_titular As String
        Dim cp_principal As Byte
        Dim cp_estado As String

        ' Quotes are doubled because every text value is concatenated into SQL literals.
        cp_numerocuenta = txtnrocuenta.Text.Replace("'", "''")
        cp_titular = txttitular.Text.Replace("'", "''")
        ' Val reads leading digits only, so "1" becomes 1 and any non-numeric text becomes 0,
        ' meaning not principal.
        cp_principal = Val(txtprincipal.Text)
        cp_estado = cboestado.Text.Replace("'", "''")

        cp_prov_id = Val(lbprov_id.Text)


        'Validar que el Proveedor tenga una cuenta Principal
        xsql = "SELECT CP_ID FROM CuentaProv WHERE cp_prov_id =" & cp_prov_id & " AND cp_principal =1"
        Dim xcp_id As Integer
        xcp_id = Me.ctrl.buscarCodigo(xsql)
        ' The prompt appears only when another account is already principal. Example: editing
        ' account 5 while 5 is principal gives xcp_id = 5 = lbCp_id and no prompt; editing 7 while
        ' 5 is principal prompts.
        If xcp_id > 0 AndAlso cp_principal = 1 AndAlso (xnew OrElse xcp_id <> Val(lbCp_id.Text)) Then
            Dim rpta As String
            rpta = MsgBox("Proveedor ya tiene una cuenta Principal Activa!!!" & vbCrLf & "¿ Desea Que esta Cuenta Sea la Principal ?",
            MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Cambiar Cuenta Principal")
            If rpta = vbYes Then
                ' Clears the flag on every account of this supplier; the save below then writes
                ' principal 1 for this one.
                xsql = "update CuentaProv set cp_principal =0 WHERE cp_prov_id =" & cp_prov_id
                ctrl.actualizaDato(xsql)
                'Grabar el registro con cuenta principal

            Else
                'Grabar el registro Sin cuenta Principal
                cp_principal = 0
            End If
        End If


        ' An unmatched name yields whatever buscarid returns for no row.
        cp_ban_id = ctrl.buscarid("Select ban_id From Bancos Where ban_nombre='" & cbobanco.Text.Replace("'", "''") & "'")
        cp_tpc_id = ctrl.buscarid("Select tpc_id From Tiposcuenta Where tpc_nombre='" & cbotpcuenta.Text.Replace("'", "''") & "'")

        If xnew = True Then
            cp_id = ctrl.generarCodigo("Select max(cp_id) From CuentaProv")
            ' No column list, so the values rely on the table's column order: id, supplier, bank,
            ' type, number, holder, principal, status.
            xsql = "INSERT INTO CUENTAPROV VALUES(" & cp_id & "," & cp_prov_id & "," & cp_ban_id & "," & cp_tpc_id & ",'" & cp_numerocuenta & "','" & cp_titular & "'," & cp_principal & ",'" & cp_estado & "')"
            ctrl.GuardarDatos(xsql)
            Verdatos()


        Else
            ' The row to update is the one last selected in the grid.
            cp_id = Val(lbCp_id.Text)

            xsql = "UPDATE CUENTAPROV set cp_ban_id=" & cp_ban_id & ",cp_tpc_id=" & cp_tpc_id & ",cp_numerocuenta='" & cp_numerocuenta &
                "',cp_titular='" & cp_titular & "',cp_principal=" & cp_principal & ",cp_estado='" & cp_estado & "' Where cp_id=" & cp_id
            ctrl.GuardarDatos(xsql)
            Verdatos()
        End If

        ' Editing stays locked until Nuevo or Modificar is pressed again.
        btnguardar.Enabled = False
        DesabilitaControles()
    End Sub

    Sub Verdatos()
        Dim xsql As String

        ' Column order here fixes the indices 0 to 6 read in dgvdatos_SelectionChanged.
        xsql = "Select cp_id,Banco,tipoCuenta,NumCuenta,Titular,Principal,Estado From V_CuentaProv " &
        " Where Prov_id=" & Val(lbprov_id.Text)
        ctrl.LLenarGridview(dgvdatos, xsql)

    End Sub

    Private Sub dgvdatos_SelectionChanged(sender As Object, e As EventArgs) Handles dgvdatos.SelectionChanged
        ' CurrentCell is Nothing when the grid is empty, such as while it is being refilled.
        If dgvdatos.CurrentCell Is Nothing Then Exit Sub
        Try
            lbCp_id.Text = dgvdatos(0, dgvdatos.CurrentCell.RowIndex).Value
            cbobanco.Text = dgvdatos(1, dgvdatos.CurrentCell.RowIndex).Value
            cbotpcuenta.Text = dgvdatos(2, dgvdatos.CurrentCell.RowIndex).Value
            txtnrocuenta.Text = dgvdatos(3, dgvdatos.CurrentCell.RowIndex).Value
            txttitular.Text = dgvdatos(4, dgvdatos.CurrentCell.RowIndex).Value
            txtprincipal.Text = dgvdatos(5, dgvdatos.CurrentCell.RowIndex).Value
            cboestado.Text = dgvdatos(6, dgvdatos.CurrentCell.RowIndex).Value

        Catch ex As Exception
            ' Any failure while copying, such as a null cell value, is shown to the user rather
            ' than raised.
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub btnmodificar_Click(sender As Object, e As EventArgs) Handles btnmodificar.Click
        ' Edits the selected row, identified by lbCp_id.
        xnew = False
        'Llamar a funcion de Habilitar Controles
        HabilitaControles()
        btnguardar.Enabled = True
    End Sub
End Class
