' Lets the user look up active products by name prefix or by numeric id, lists them in
' DataGridView1, and copies the chosen row into the quotation screen. Typing two or more
' characters in txtdato reruns the name query. Enter in txtdato moves focus to the grid, where
' Enter or a double click writes the row into Destino's boxes and closes the window. Enter in
' txtCodigo loads one id and, like Btnmasstock, also fills DgvResultados with the stored
' procedure's balances inside FrameResultados. Both grids are filled through ctrl.
Imports System.Data.SqlClient
''' <summary>
''' Search window for quotation products. Selecting a row writes into the fields of the quotation screen
''' that opened it (frmCotizacion or FrmNuevacotizacion) and closes this window.
''' </summary>
Public Class frmBuscarArticuloscoti
    ''' <summary>
    ''' Shared by every query here: verDatos fills a grid from a SQL string, and LLenarGridview2
    ''' fills one from a stored procedure name plus parameters.
    ''' </summary>
    Dim ctrl As New claseBD
    ''' <summary>
    ''' When True, a pick reads the row one above the current cell, so current row 3 reads row 2.
    ''' Each pick resets it to False.
    ''' </summary>
    Dim num As Boolean
    Public almacen As String

    Private Sub txtdato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtdato.KeyPress

    End Sub

    Private Sub txtdato_TextChanged(sender As Object, e As EventArgs) Handles txtdato.TextChanged
        Dim codalmacen As Integer
        Dim sql As String
        Dim cat As Double = 1
        Dim cade As String = txtdato.Text
        ' Waits for two characters: "a" runs nothing, while "ab" lists active products whose
        ' articulo starts with "ab".
        If cade.Length > 1 Then
            Dim p As New List(Of SqlParameter)
            p.Add(New SqlParameter("ArticuloID", art_id))
            p.Add(New SqlParameter("AlmacenID", codalmacen))
            Dim x As List(Of SqlParameter) = p
            sql = "select art_id,codigo,articulo,preciocompra,precioventa,precioventamayor,stockreal,presentacion,estado,PrecioDist " _
            & "from V_ArticuloSaldos where Estado='Activo' and articulo like '" & cade.Replace("'", "''") & "%'"
            ctrl.verDatos(DataGridView1, sql)
        End If
    End Sub

    Private Sub btncancelar_Click(sender As Object, e As EventArgs) Handles btncancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Column positions follow the select list: 0 art_id, 2 articulo, 4 precioventa, 5
    ''' precioventamayor, 6 stockreal, 9 PrecioDist.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        Try
            Dim campo = Destino()
            If num = True Then
                campo("txtart_id").Text = DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex - 1).Value
                campo("txtartnombre").Text = DataGridView1.Item(2, DataGridView1.CurrentCell.RowIndex - 1).Value
                campo("txtartprecioventa").Text = DataGridView1.Item(4, DataGridView1.CurrentCell.RowIndex - 1).Value
                campo("txtartprecioventamayor").Text = DataGridView1.Item(5, DataGridView1.CurrentCell.RowIndex - 1).Value

                campo("txtartstock").Text = DataGridView1.Item(6, DataGridView1.CurrentCell.RowIndex - 1).Value
                campo("txtPrecioDist").Text = DataGridView1.Item(6, DataGridView1.CurrentCell.RowIndex - 1).Value
            Else
                campo("txtart_id").Text = DataGridView1.CurrentRow.Cells(0).Value
                campo("txtartnombre").Text = DataGridView1.CurrentRow.Cells(2).Value
                campo("txtartprecioventa").Text = DataGridView1.CurrentRow.Cells(4).Value
                campo("txtartprecioventamayor").Text = DataGridView1.CurrentRow.Cells(5).Value
                campo("txtartstock").Text = DataGridView1.CurrentRow.Cells(6).Value
                campo("txtPrecioDist").Text = DataGridView1.CurrentRow.Cells(9).Value
            End If
            num = False
            ' Quantity and amount are emptied, and quantity takes focus, so the user types a fresh
            ' quantity for the newly chosen product.
            campo("txtvencant").Clear()
            campo("txtvenimporte").Clear()
            campo("txtvencant").Focus()
            ' Closed once the double click is over: Mono's grid reads the mouse position after this handler.
            BeginInvoke(New MethodInvoker(AddressOf Close))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>The boxes, by name, of the quotation screen that opened this search (Show(owner)), else frmCotizacion's.</summary>
    Private Function Destino() As Func(Of String, Object)
        Dim frm As Form = If(Owner, frmCotizacion)
        ' Find with True also searches nested containers, and (0) takes the first match. A name
        ' with no match throws, and the caller's Try catches it, so no later box is written.
        Return Function(nombre As String) frm.Controls.Find(nombre, True)(0)
    End Function

    ''' <summary>
    ''' Only Enter acts here; it is reached after txtdato_KeyDown moves focus to the grid. It fills
    ''' the same boxes as a double click but closes the window at once.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Dim campo = Destino()
                If num = True Then
                    campo("txtart_id").Text = DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex - 1).Value
                    campo("txtartnombre").Text = DataGridView1.Item(2, DataGridView1.CurrentCell.RowIndex - 1).Value
                    campo("txtartprecioventa").Text = DataGridView1.Item(4, DataGridView1.CurrentCell.RowIndex - 1).Value
                    campo("txtartprecioventamayor").Text = DataGridView1.Item(5, DataGridView1.CurrentCell.RowIndex - 1).Value
                    campo("txtartstock").Text = DataGridView1.Item(6, DataGridView1.CurrentCell.RowIndex - 1).Value
                    campo("txtPrecioDist").Text = DataGridView1.Item(9, DataGridView1.CurrentCell.RowIndex - 1).Value
                Else
                    campo("txtart_id").Text = DataGridView1.CurrentRow.Cells(0).Value
                    campo("txtartnombre").Text = DataGridView1.CurrentRow.Cells(2).Value
                    campo("txtartprecioventa").Text = DataGridView1.CurrentRow.Cells(4).Value
                    campo("txtartprecioventamayor").Text = DataGridView1.CurrentRow.Cells(5).Value
                    campo("txtartstock").Text = DataGridView1.CurrentRow.Cells(6).Value
                    campo("txtPrecioDist").Text = DataGridView1.CurrentRow.Cells(9).Value
                End If
                num = False
                campo("txtvencant").Clear()
                campo("txtvenimporte").Clear()
                campo("txtvencant").Focus()
                Me.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub frmBuscarArticuloscoti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtdato.Focus()
    End Sub

    Private Sub txtdato_KeyDown(sender As Object, e As KeyEventArgs) Handles txtdato.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter ends typing and hands focus to the grid, so a second Enter picks the
            ' highlighted row.
            DataGridView1.Focus()
        End If
        Dim snewcod As String
        Dim intcod As Long
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim sql As String

            ' Val reads the leading number, so "15abc" looks up id 15, and text with no leading
            ' digits looks up id 0.
            Dim obj As Double = Val(txtCodigo.Text)
            Dim p As New List(Of SqlParameter)
            p.Add(New SqlParameter("ArticuloID", obj))
            ' AlmacenID is sent as SQL NULL, so no store id is given to the procedure here.
            p.Add(New SqlParameter("AlmacenID", DBNull.Value))
            Dim x As List(Of SqlParameter) = p
            sql = "select art_id,codigo,articulo,preciocompra,precioventa,precioventamayor,stockreal,presentacion,estado,PrecioDist " _
            & "from V_ArticuloSaldos where Estado='Activo' and art_id=" & obj
            ctrl.verDatos(DataGridView1, sql)
            ' The same id feeds both the main grid and the balance grid. FrameResultados then
            ' shows the balances until Btncerrarframe hides it.
            ctrl.LLenarGridview2(DgvResultados, "spSaldoArticuloDisponible", x)
            FrameResultados.Visible = True
        End If
    End Sub

    Private Sub Btncerrarframe_Click(sender As Object, e As EventArgs) Handles Btncerrarframe.Click
        FrameResultados.Visible = False
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub Btnmasstock_Click(sender As Object, e As EventArgs) Handles Btnmasstock.Click
        Dim sql As String
        Try
            ' An empty grid skips the lookup; otherwise column 0 of the current row supplies the
            ' art_id for the balance procedure.
            If DataGridView1.Rows.Count > 0 Then
                Dim fila As Double = DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value
                Dim p As New List(Of SqlParameter)
                p.Add(New SqlParameter("ArticuloID", fila))
                p.Add(New SqlParameter("AlmacenID", DBNull.Value))
                Dim x As List(Of SqlParameter) = p
                ctrl.LLenarGridview2(DgvResultados, "spSaldoArticuloDisponible", x)
                FrameResultados.Visible = True
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub frmBuscarArticuloscoti_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs every time the window regains activation, not only on first Load, so focus returns
        ' to the search box.
        txtdato.Focus()
    End Sub
End Class
