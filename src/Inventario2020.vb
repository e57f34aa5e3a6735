''' <summary>
''' Shows current inventory rows from v_InventarioVigente in three tabbed grids, each with a
''' different group of five quantity columns (inv_tda, inv_of, inv_alm) plus TotGen, and writes cell
''' edits back to InventarioVigente. Typing in a tab's filter box or switching tabs calls
''' LlenarArticulo, which picks the grid by the selected tab index and asks clsBd to fill it with
''' articles whose name starts with the typed text. Each grid's SelectionChanged stores column 0 of
''' the current row in the shared field xid. Each CellValueChanged builds an UPDATE for the edited
''' column and passes it to actualizaDato.
''' </summary>
Public Class Inventario2020

    ''' <summary>
    ''' Database helper shared by every handler; all reads go through LLenarGridview and all writes
    ''' through actualizaDato.
    ''' </summary>
    Dim ctrl As New clsBd
    ''' <summary>
    ''' Column 0 of the current row in whichever grid last changed selection; the edit handlers only
    ''' use it as the first value of yid, which they replace before any UPDATE is built.
    ''' </summary>
    Dim xid As Long

    Private Sub Inventario2020_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Builds a prefix search on Articulo: single quotes are doubled and a trailing % is added, so
    ''' typing "Tor" matches every article starting with Tor and an empty box matches all rows. The
    ''' grid filled depends on TabControl1.SelectedIndex, not on which box supplied the text: 0
    ''' fills DataGridView1, 1 fills DataGridView2, any other index fills DataGridView3.
    ''' </summary>
    Private Sub LlenarArticulo(dato As String)
        Dim sql As String = ""
        If TabControl1.SelectedIndex = 0 Then
            ' Column 0 is inv_id, which the SelectionChanged handlers read as the row key.
            sql = "Select inv_id,Articulo,Estado,inv_tda01,inv_tda02,inv_tda03,inv_tda04,inv_tda05,TotGen from v_InventarioVigente where Articulo like '" & Replace(dato, "'", "''") & "%'"

            ctrl.LLenarGridview(DataGridView1, sql)

        ElseIf TabControl1.SelectedIndex = 1 Then
            sql = "Select inv_id,Articulo,Estado,inv_of01,inv_of02,inv_of03,inv_of04,inv_of05,totGen from v_InventarioVigente where Articulo like '" & Replace(dato, "'", "''") & "%'"
            ctrl.LLenarGridview(DataGridView2, sql)
        Else
            sql = "Select inv_id,Articulo,Estado,inv_alm01,inv_alm02,inv_alm03,inv_alm04,inv_alm05,TotGen from v_InventarioVigente where Articulo like '" & Replace(dato, "'", "''") & "%'"
            ctrl.LLenarGridview(DataGridView3, sql)
        End If


    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

        ' Switching tabs loads the rows that match the selected tab's filter box.
        If TabControl1.SelectedIndex = 0 Then
            LlenarArticulo(txtdato1.Text)
        ElseIf TabControl1.SelectedIndex = 1 Then
            LlenarArticulo(txtdato2.Text)
        Else
            LlenarArticulo(txtdato3.Text)
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

    End Sub

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

        Try
            Dim yid As Long = xid
            Dim cadena As String
            ' Skips the save whenever the top-left cell holds DBNull, whichever row was edited.
            If DataGridView1.Item(0, 0) Is DBNull.Value Then
                Exit Sub
            End If
            ' The bound column name goes straight into the SET clause, so an edit in the inv_tda03
            ' column updates inv_tda03.
            Dim campo As String = DataGridView1.Columns(e.ColumnIndex).DataPropertyName
            Dim dato As String
            ' A row with a DBNull inv_id has no record to update, so nothing is written.
            If DataGridView1("inv_id", DataGridView1.CurrentCell.RowIndex).Value Is DBNull.Value Then
                Exit Sub
            End If
            yid = DataGridView1("inv_id", DataGridView1.CurrentCell.RowIndex).Value
            ' Reads CurrentCell rather than the cell at e.RowIndex and e.ColumnIndex, so the
            ' edited cell must be the current one.
            dato = DataGridView1.CurrentCell.Value
            ' The value is always written as a quoted text literal with single quotes doubled. Any
            ' error from the save is shown to the user.
            cadena = "Update InventarioVigente set " & campo & "='" & Replace(dato, "'", "''") & "' Where inv_id=" & CStr(yid)
            ' Example: editing inv_tda02 to 12 on the row with inv_id 7 sends Update
            ' InventarioVigente set inv_tda02='12' Where inv_id=7.
            ctrl.actualizaDato(cadena)
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged

        Try
            ' Any exception is swallowed and xid keeps its old value, for example when CurrentCell
            ' is Nothing or column 0 holds DBNull, which cannot convert to Long.
            xid = DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView2_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DataGridView2.CellPainting

    End Sub

    Private Sub DataGridView2_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellValueChanged

        Try
            Dim yid As Long = xid
            Dim cadena As String
            If DataGridView2.Item(0, 0) Is DBNull.Value Then
                Exit Sub
            End If
            Dim campo As String = DataGridView2.Columns(e.ColumnIndex).DataPropertyName
            Dim dato As String
            ' This grid takes its key from the column named Id2, and that value is used as inv_id
            ' in the WHERE clause.
            If DataGridView2("Id2", DataGridView2.CurrentCell.RowIndex).Value Is DBNull.Value Then
                Exit Sub
            End If
            yid = DataGridView2("Id2", DataGridView2.CurrentCell.RowIndex).Value
            dato = DataGridView2.CurrentCell.Value
            cadena = "Update InventarioVigente set " & campo & "='" & Replace(dato, "'", "''") & "' Where inv_id=" & CStr(yid)
            ctrl.actualizaDato(cadena)
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub DataGridView2_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView2.SelectionChanged

        Try
            ' Same as grid 1: failures leave xid unchanged.
            xid = DataGridView2.Item(0, DataGridView2.CurrentCell.RowIndex).Value

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView3_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView3.CellValueChanged
        Try
            Dim yid As Long = xid
            Dim cadena As String
            If DataGridView3.Item(0, 0) Is DBNull.Value Then
                Exit Sub
            End If
            Dim campo As String = DataGridView3.Columns(e.ColumnIndex).DataPropertyName
            Dim dato As String
            ' This grid takes its key from the column named Id.
            If DataGridView3("Id", DataGridView3.CurrentCell.RowIndex).Value Is DBNull.Value Then
                Exit Sub
            End If
            yid = DataGridView3("Id", DataGridView3.CurrentCell.RowIndex).Value
            dato = DataGridView3.CurrentCell.Value
            cadena = "Update InventarioVigente set " & campo & "='" & Replace(dato, "'", "''") & "' Where inv_id=" & CStr(yid)
            ctrl.actualizaDato(cadena)
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub DataGridView3_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView3.SelectionChanged

        Try
            xid = DataGridView3.Item(0, DataGridView3.CurrentCell.RowIndex).Value

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Reloads on every keystroke, into the grid of the selected tab.
    ''' </summary>
    Private Sub txtdato1_TextChanged(sender As Object, e As EventArgs) Handles txtdato1.TextChanged

        LlenarArticulo(txtdato1.Text)
    End Sub

    Private Sub txtdato2_TextChanged(sender As Object, e As EventArgs) Handles txtdato2.TextChanged
        LlenarArticulo(txtdato2.Text)
    End Sub

    Private Sub txtdato3_TextChanged(sender As Object, e As EventArgs) Handles txtdato3.TextChanged
        LlenarArticulo(txtdato3.Text)
    End Sub

    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub DataGridView3_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView3.CellContentClick

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub btnactualizar_Click(sender As Object, e As EventArgs) Handles btnactualizar.Click

    End Sub
End Class
