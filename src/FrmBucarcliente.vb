Imports System.Data.SqlClient
''' <summary>
''' Client search: the typed text filters the Clientes list by name or RUC/DNI. Picking a row (double
''' click, Enter or Aceptar) leaves its data in the Cli_* properties and closes with OK.
''' </summary>
Public Class FrmBucarcliente
    ''' <summary>
    ''' The clsBd instance supplies the grid-filling call that Listar uses.
    ''' </summary>
    Dim cls As New clsBd

    Public Property Cli_Id As Integer
    Public Property Cli_Nombre As String
    Public Property Cli_Doc As String
    Public Property Cli_Telefono As String
    Public Property Cli_Contacto As String

    Private Sub FrmBucarcliente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Listar()
    End Sub

    Private Sub Listar()
        ' Runs on load and on every text change, so the grid follows the current search text. The
        ' trimmed text goes to sp_Clientes_Buscar as @Texto.
        Dim p As New List(Of SqlParameter)
        p.Add(New SqlParameter("@Texto", txtBuscar.Text.Trim))
        cls.LLenarGridview2(dgvClientes, "sp_Clientes_Buscar", p)
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        Listar()
    End Sub

    Private Sub Seleccionar()
        ' With no current row nothing is set and the dialog stays open.
        If dgvClientes.CurrentRow Is Nothing Then Exit Sub
        Dim fila As DataGridViewRow = dgvClientes.CurrentRow
        Cli_Id = fila.Cells("Cli_id").Value
        ' A DBNull cell turns into an empty string through ToString.
        Cli_Nombre = fila.Cells("Cliente").Value.ToString
        Cli_Doc = fila.Cells("Ruc_Dni").Value.ToString
        Cli_Telefono = fila.Cells("Telefono").Value.ToString
        Cli_Contacto = fila.Cells("Contacto").Value.ToString
        ' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the
        ' caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub dgvClientes_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvClientes.CellDoubleClick
        If e.RowIndex >= 0 Then Seleccionar()
    End Sub

    Private Sub dgvClientes_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvClientes.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled stops the grid from moving to the next row before the current one is read.
            e.Handled = True
            Seleccionar()
        End If
    End Sub

    Private Sub txtBuscar_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBuscar.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress keeps the Enter out of the text box, and the grid's current row is
            ' taken.
            e.SuppressKeyPress = True
            Seleccionar()
        End If
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Seleccionar()
    End Sub
End Class
