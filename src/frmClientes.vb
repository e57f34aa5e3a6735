Imports System.Data.SqlClient
''' <summary>
''' Client master: list and search the Clientes table, add or edit a client, and open its branches
''' (frmClisede).
''' </summary>
Public Class frmClientes
    Dim ctrl As New clsBd
    Dim xnew As Boolean

    Private Sub frmClientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VerClientes()
    End Sub

    Private Sub VerClientes()
        Dim p As New List(Of SqlParameter)
        ' The search text is trimmed, so leading and trailing spaces are never sent. Each
        ' keystroke reruns the procedure through txtBuscar_TextChanged.
        p.Add(New SqlParameter("@Texto", txtBuscar.Text.Trim))
        ctrl.LLenarGridview2(dgvClientes, "sp_Clientes_Buscar", p)
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        VerClientes()
    End Sub

    ''' <summary>
    ''' Reloading the grid, by a search or after a save, raises this event too. It refills the boxes
    ''' from the current row, locks them and resets xnew, so any unsaved typing is replaced.
    ''' </summary>
    Private Sub dgvClientes_SelectionChanged(sender As Object, e As EventArgs) Handles dgvClientes.SelectionChanged
        If dgvClientes.CurrentRow Is Nothing Then Exit Sub
        Dim fila As DataGridViewRow = dgvClientes.CurrentRow
        ' Columns are read by the names that sp_Clientes_Buscar returns, so those names must stay
        ' the same in the procedure.
        lblid.Text = fila.Cells("Cli_id").Value.ToString
        txtnombre.Text = fila.Cells("Cliente").Value.ToString
        txtdoc.Text = fila.Cells("Ruc_Dni").Value.ToString
        txtdireccion.Text = fila.Cells("Direccion").Value.ToString
        txtcontacto.Text = fila.Cells("Contacto").Value.ToString
        txttelefono.Text = fila.Cells("Telefono").Value.ToString
        txtcorreo.Text = fila.Cells("Correo").Value.ToString
        cboestado.Text = fila.Cells("Estado").Value.ToString
        GroupBox1.Enabled = False
        xnew = False
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        GroupBox1.Enabled = True
        lblid.Text = ""
        txtnombre.Text = ""
        txtdoc.Text = ""
        txtdireccion.Text = ""
        txtcontacto.Text = ""
        txttelefono.Text = ""
        txtcorreo.Text = ""
        cboestado.Text = "Activo"
        xnew = True
        txtnombre.Focus()
    End Sub

    Private Sub btnModificar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click
        xnew = False
        GroupBox1.Enabled = True
        txtnombre.Focus()
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Dim p As New List(Of SqlParameter)
        If Not xnew Then p.Add(New SqlParameter("@Cli_id", Val(lblid.Text)))
        p.Add(New SqlParameter("@Nombre", txtnombre.Text.Trim))
        p.Add(New SqlParameter("@Doc", txtdoc.Text.Trim))
        p.Add(New SqlParameter("@Direccion", txtdireccion.Text.Trim))
        p.Add(New SqlParameter("@Contacto", txtcontacto.Text.Trim))
        p.Add(New SqlParameter("@Telefono", txttelefono.Text.Trim))
        p.Add(New SqlParameter("@Correo", txtcorreo.Text.Trim))
        p.Add(New SqlParameter("@Estado", cboestado.Text))
        ' Both procedures get the same parameters apart from @Cli_id.
        ctrl.EjecutarSP(If(xnew, "sp_Clientes_Insert", "sp_Clientes_Update"), p)
        GroupBox1.Enabled = False
        VerClientes()
    End Sub

    Private Sub btnSedes_Click(sender As Object, e As EventArgs) Handles btnSedes.Click
        ' Val of an empty label is 0, so nothing opens while no client is loaded, for example
        ' right after btnNuevo.
        If Val(lblid.Text) = 0 Then Exit Sub
        Dim frm As New frmClisede
        frm.cli_id = Val(lblid.Text)
        frm.lblcli.Text = txtnombre.Text
        frm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frm.Dispose()
    End Sub

    Private Sub BtnCerrar_Click(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub
End Class
