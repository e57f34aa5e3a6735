Imports System.Data.SqlClient
''' <summary>
''' Article search dialog: picking a row fills the properties below and closes with DialogResult.OK.
''' </summary>
Public Class FrmBuscarArticuloNew
    Public Property Art_Id As Integer
    Public Property Art_Nombre As String
    Public Property PrecioNormal As Decimal
    Public Property PrecioMayor As Decimal
    Public Property PrecioDistribuidor As Decimal
    Public Property CostoUnitario As Decimal

    Private Sub txtdato_TextChanged(sender As Object, e As EventArgs) Handles txtdato.TextChanged
        ' Reloads on every keystroke. The text goes in as a parameter with "%" appended, so "tor"
        ' lists active articles whose name begins with "tor". The adapter opens and closes its own
        ' connection from cadenasql.
        Dim da As New SqlDataAdapter("select art_id,codigo,articulo,precioventa,precioventamayor,PrecioDist,preciocompra,stockreal from V_ArticuloSaldos where Estado='Activo' and articulo like @dato", cadenasql)
        da.SelectCommand.Parameters.AddWithValue("@dato", txtdato.Text & "%")
        Dim dt As New DataTable
        da.Fill(dt)
        DataGridView1.DataSource = dt
    End Sub

    Private Sub txtdato_KeyDown(sender As Object, e As KeyEventArgs) Handles txtdato.KeyDown
        ' Enter in the search box moves to the grid, so a second Enter picks the row.
        If e.KeyCode = Keys.Enter Then DataGridView1.Focus()
    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled keeps the grid from advancing before the row is read.
            e.Handled = True
            Elegir()
        End If
    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        Elegir()
    End Sub

    Private Sub Elegir()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' Values are copied from the current row into the properties the caller reads after the
        ' dialog returns.
        With DataGridView1.CurrentRow
            Art_Id = .Cells("idart").Value
            Art_Nombre = .Cells("articulo").Value
            PrecioNormal = .Cells("precioventa").Value
            PrecioMayor = .Cells("precioventamayor").Value
            PrecioDistribuidor = .Cells("PrecioDist").Value
            CostoUnitario = .Cells("preciocompra").Value
        End With
        ' Closes the dialog when it was shown modally.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
