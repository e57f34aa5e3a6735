''' <summary>
''' Article search window. Each change to the search box re-queries active articles whose name
''' starts with the typed text, and the results fill DataGridView1. Enter in the box moves focus to
''' the grid. Enter or a double-click in the grid copies the chosen row's cells into the form named
''' by xfrom: "ASIGNA" goes to the assignment or transfer screen, and "VENTAS" or "VENTASNEW" go to
''' one of the two sales forms. The caller must set xfrom before showing the window, because any
''' other value copies nothing. A double-click then closes the window, while Enter leaves it open
''' for another pick.
''' </summary>
Public Class FRMBuscarArticulo
    Dim ctrl As New claseBD
    Private Sub txtdato_TextChanged(sender As Object, e As EventArgs) Handles txtdato.TextChanged
        Dim cadena As String
        Dim dato As String
        dato = txtdato.Text
        ' The handlers read cells by position, so the select list order matters: 0 is art_id, 2 is
        ' articulo, 4 is precioventa, 5 is precioventamayor and 6 is stockreal. Reordering these
        ' columns would put the wrong values into the target forms. Single quotes are doubled, so
        ' typing D'A becomes like 'D''A%'. Empty text gives like '%', which lists every active
        ' article.
        cadena = "select art_id,codigo,articulo,preciocompra,precioventa,precioventamayor,stockreal,presentacion,estado from V_ArticuloSaldos where Estado='Activo' and articulo like '" & dato.Replace("'", "''") & "%'"
        ctrl.verDatos(DataGridView1, cadena)
    End Sub

    Private Sub btncancelar_Click(sender As Object, e As EventArgs) Handles btncancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Chooses the target form for a pick. It is compared against "ASIGNA", "VENTAS" and
    ''' "VENTASNEW"; any other value, including Nothing, makes both pick handlers copy nothing.
    ''' </summary>
    Public xfrom As String
    Public almao As String
    Public pedid As Long
    Public ocid As Long
    ''' <summary>
    ''' When True, the sales copies read the row one above the current cell instead of the current
    ''' row. Each sales copy resets it to False, so the offset applies to a single pick.
    ''' </summary>
    Private num As Boolean
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        ' Same three targets as the Enter path in DataGridView1_KeyDown. A change to the copied
        ' fields has to be made in both handlers.
        Select Case xfrom
            ''ASIGNACION
            Case "ASIGNA"
                PasarAAsignacion()

            Case "VENTAS"
                If num = True Then
                    ' With the current cell on row 3, this reads row 2. If the current cell is on
                    ' row 0, the index becomes -1.
                    FRMRegistroVentas.txtart_id.Text = DataGridView1(0, DataGridView1.CurrentCell.RowIndex - 1).Value
                    FRMRegistroVentas.txtartnombre.Text = DataGridView1(2, DataGridView1.CurrentCell.RowIndex - 1).Value
                    FRMRegistroVentas.txtartprecioventa.Text = DataGridView1(4, DataGridView1.CurrentCell.RowIndex - 1).Value
                    FRMRegistroVentas.txtartprecioventamayor.Text = DataGridView1(5, DataGridView1.CurrentCell.RowIndex - 1).Value
                    FRMRegistroVentas.txtartstock.Text = DataGridView1(6, DataGridView1.CurrentCell.RowIndex - 1).Value
                Else
                    FRMRegistroVentas.txtart_id.Text = DataGridView1.CurrentRow.Cells(0).Value
                    FRMRegistroVentas.txtartnombre.Text = DataGridView1.CurrentRow.Cells(2).Value
                    FRMRegistroVentas.txtartprecioventa.Text = DataGridView1.CurrentRow.Cells(4).Value
                    FRMRegistroVentas.txtartprecioventamayor.Text = DataGridView1.CurrentRow.Cells(5).Value
                    FRMRegistroVentas.txtartstock.Text = DataGridView1.CurrentRow.Cells(6).Value

                End If
                ' Reset after every sales copy, whichever branch ran.
                num = False

                ' Quantity and amount are cleared so the values from the previous article are not
                ' kept, and focus moves to quantity so the user types it next.
                FRMRegistroVentas.txtvencant.Clear()
                FRMRegistroVentas.txtvenimporte.Clear()
                FRMRegistroVentas.txtvencant.Focus()
            Case "VENTASNEW"
                If num = True Then
                    FrmRegistroVentaNew.txtart_id.Text = DataGridView1(0, DataGridView1.CurrentCell.RowIndex - 1).Value
                    FrmRegistroVentaNew.txtartnombre.Text = DataGridView1(2, DataGridView1.CurrentCell.RowIndex - 1).Value
                    FrmRegistroVentaNew.txtartprecioventa.Text = DataGridView1(4, DataGridView1.CurrentCell.RowIndex - 1).Value
                    FrmRegistroVentaNew.txtartprecioventamayor.Text = DataGridView1(5, DataGridView1.CurrentCell.RowIndex - 1).Value
                    FrmRegistroVentaNew.txtartstock.Text = DataGridView1(6, DataGridView1.CurrentCell.RowIndex - 1).Value
                    ' Cost is read by the column name "preciocompra" rather than its index, which
                    ' is 3.
                    FrmRegistroVentaNew.txtcosto.Text = DataGridView1("preciocompra", DataGridView1.CurrentCell.RowIndex - 1).Value
                Else
                    FrmRegistroVentaNew.txtart_id.Text = DataGridView1.CurrentRow.Cells(0).Value
                    FrmRegistroVentaNew.txtartnombre.Text = DataGridView1.CurrentRow.Cells(2).Value
                    FrmRegistroVentaNew.txtartprecioventa.Text = DataGridView1.CurrentRow.Cells(4).Value
                    FrmRegistroVentaNew.txtartprecioventamayor.Text = DataGridView1.CurrentRow.Cells(5).Value
                    FrmRegistroVentaNew.txtartstock.Text = DataGridView1.CurrentRow.Cells(6).Value
                    ' The other cells here come from CurrentRow, but cost uses
                    ' CurrentCell.RowIndex. Both point to the same row while a cell is selected.
                    FrmRegistroVentaNew.txtcosto.Text = DataGridView1("preciocompra", DataGridView1.CurrentCell.RowIndex).Value
                End If
                num = False


                FrmRegistroVentaNew.TxtCantidad.Clear()
                FrmRegistroVentaNew.Txtimporte.Clear()
                FrmRegistroVentaNew.TxtCantidad.Focus()
        End Select

        ' Only the double-click path closes the search window. The Enter path in KeyDown leaves it
        ' open. Mono's grid reads the mouse position after this handler, so a shown (not modal) form
        ' closes once the double-click is over, not inside it.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub

    ''' <summary>
    ''' The "ASIGNA" pick of both handlers. It goes to the transfer screen when that screen opened the
    ''' search (ShowDialog(Me)), else to FrmAsignacionArticulos; both name these boxes alike.
    ''' </summary>
    Private Sub PasarAAsignacion()
        ' Uses the owner form only when it is a FrmTransferencias. Otherwise it uses the default
        ' instance of FrmAsignacionArticulos, which may be a form that is not open.
        Dim destino As Form = If(TypeOf Owner Is FrmTransferencias, Owner, FrmAsignacionArticulos)
        ' Finds a control by name, searching nested containers too, and takes the first match. If
        ' no control has that name, indexing the empty result throws.
        Dim campo = Function(nombre As String) destino.Controls.Find(nombre, True)(0)
        ' Always uses the current row; num plays no part here.
        campo("Txtart_id").Text = DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value
        campo("TxtArticulo").Text = DataGridView1(2, DataGridView1.CurrentCell.RowIndex).Value
        campo("txtcosto").Text = DataGridView1("preciocompra", DataGridView1.CurrentCell.RowIndex).Value
        campo("txtstock").Text = DataGridView1(6, DataGridView1.CurrentCell.RowIndex).Value

        ' Focus goes to quantity on the target form so the user can enter the amount next.
        campo("TxtCantidad").Focus()
    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        ' Only Enter acts. The window stays open, so several articles can be picked in a row.
        If e.KeyCode = Keys.Enter Then
            Select Case xfrom
                ''ASIGNACION
                Case "ASIGNA"
                    PasarAAsignacion()

                Case "VENTAS"
                    If num = True Then
                        FRMRegistroVentas.txtart_id.Text = DataGridView1(0, DataGridView1.CurrentCell.RowIndex - 1).Value
                        FRMRegistroVentas.txtartnombre.Text = DataGridView1(2, DataGridView1.CurrentCell.RowIndex - 1).Value
                        FRMRegistroVentas.txtartprecioventa.Text = DataGridView1(4, DataGridView1.CurrentCell.RowIndex - 1).Value
                        FRMRegistroVentas.txtartprecioventamayor.Text = DataGridView1(5, DataGridView1.CurrentCell.RowIndex - 1).Value
                        FRMRegistroVentas.txtartstock.Text = DataGridView1(6, DataGridView1.CurrentCell.RowIndex - 1).Value
                    Else
                        FRMRegistroVentas.txtart_id.Text = DataGridView1.CurrentRow.Cells(0).Value
                        FRMRegistroVentas.txtartnombre.Text = DataGridView1.CurrentRow.Cells(2).Value
                        FRMRegistroVentas.txtartprecioventa.Text = DataGridView1.CurrentRow.Cells(4).Value
                        FRMRegistroVentas.txtartprecioventamayor.Text = DataGridView1.CurrentRow.Cells(5).Value
                        FRMRegistroVentas.txtartstock.Text = DataGridView1.CurrentRow.Cells(6).Value

                    End If
                    num = False

                    FRMRegistroVentas.txtvencant.Clear()
                    FRMRegistroVentas.txtvenimporte.Clear()
                    FRMRegistroVentas.txtvencant.Focus()
                ' Copies the same fields as the VENTASNEW branch of the double-click handler, cost
                ' included.
                Case "VENTASNEW"
                    If num = True Then
                        FrmRegistroVentaNew.txtart_id.Text = DataGridView1(0, DataGridView1.CurrentCell.RowIndex - 1).Value
                        FrmRegistroVentaNew.txtartnombre.Text = DataGridView1(2, DataGridView1.CurrentCell.RowIndex - 1).Value
                        FrmRegistroVentaNew.txtartprecioventa.Text = DataGridView1(4, DataGridView1.CurrentCell.RowIndex - 1).Value
                        FrmRegistroVentaNew.txtartprecioventamayor.Text = DataGridView1(5, DataGridView1.CurrentCell.RowIndex - 1).Value
                        FrmRegistroVentaNew.txtartstock.Text = DataGridView1(6, DataGridView1.CurrentCell.RowIndex - 1).Value
                        FrmRegistroVentaNew.txtcosto.Text = DataGridView1("preciocompra", DataGridView1.CurrentCell.RowIndex - 1).Value

                    Else
                        FrmRegistroVentaNew.txtart_id.Text = DataGridView1.CurrentRow.Cells(0).Value
                        FrmRegistroVentaNew.txtartnombre.Text = DataGridView1.CurrentRow.Cells(2).Value
                        FrmRegistroVentaNew.txtartprecioventa.Text = DataGridView1.CurrentRow.Cells(4).Value
                        FrmRegistroVentaNew.txtartprecioventamayor.Text = DataGridView1.CurrentRow.Cells(5).Value
                        FrmRegistroVentaNew.txtartstock.Text = DataGridView1.CurrentRow.Cells(6).Value
                        FrmRegistroVentaNew.txtcosto.Text = DataGridView1("preciocompra", DataGridView1.CurrentCell.RowIndex).Value
                    End If
                    num = False

                    ' Clears the quantity and amount fields and focuses quantity, as on the
                    ' double-click path.
                    FrmRegistroVentaNew.TxtCantidad.Clear()
                    FrmRegistroVentaNew.Txtimporte.Clear()
                    FrmRegistroVentaNew.TxtCantidad.Focus()

            End Select
        End If
    End Sub

    Private Sub FRMBuscarArticulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Puts the cursor in the search box so the user can start typing as soon as the window
        ' opens.
        txtdato.Focus()
    End Sub

    Private Sub DataGridView1_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyUp

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Opens the product form without a dialog, so this window stays open. The grid only
        ' refreshes when the search text changes, so a newly added article appears after the next
        ' edit of txtdato.
        FrmProducto.Show()
    End Sub

    Private Sub txtdato_KeyDown(sender As Object, e As KeyEventArgs) Handles txtdato.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Hands focus to the grid, so the arrow keys pick a row and a second Enter copies it
            ' through DataGridView1_KeyDown.
            Me.DataGridView1.Focus()
        End If
    End Sub
End Class
