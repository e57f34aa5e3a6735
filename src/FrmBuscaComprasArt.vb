''' <summary>
''' Searches active articles by name substring or code prefix, refilling DataGridView1 through
''' clsBd.LLenarGridview on every keystroke. Enter or a double-click in the grid copies the current
''' row into FrmCompras and closes this form, but only when xform is "FRMCOMPRAINSUMOS" in any
''' letter case.
''' </summary>
Public Class FrmBuscaComprasArt
    Private ctrl As New clsBd
    ''' <summary>
    ''' The caller must set this before a pick; it is upper-cased before comparing.
    ''' </summary>
    Public xform As String

    Private Sub txtdato_KeyDown(sender As Object, e As KeyEventArgs) Handles txtdato.KeyDown
        ' Focus moves to the grid only when it has rows, so an empty result keeps typing in place.
        If e.KeyCode = Keys.Enter And DataGridView1.Rows.Count > 0 Then
            DataGridView1.Focus()
        End If
    End Sub

    Private Sub txtdato_TextChanged(sender As Object, e As EventArgs) Handles txtdato.TextChanged
        ' Quotes are doubled to stay inside the SQL literal; both % signs match anywhere, e.g.
        ' "tor" finds "Tornillo", and empty text lists every active article.
        Dim Sq As String = "select art_id,Codigo,Articulo,Marca,PrecioCompra,StockReal from V_ArticuloSaldos Where Estado='Activo' And  Articulo like '%" & Replace(txtdato.Text, "'", "''") & "%'"
        ctrl.LLenarGridview(DataGridView1, Sq)
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub FrmBuscaInsumo_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        txtdato.Focus()
    End Sub

    Private Sub FrmBuscaInsumo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        ' CurrentCell check avoids reading a row when the grid is empty or nothing is selected.
        If UCase(xform) = "FRMCOMPRAINSUMOS" AndAlso DataGridView1.CurrentCell IsNot Nothing Then
            With FrmCompras
                ' Column 0 goes to the purchase form's code box and column 2 to its item box.
                .txtcodigo.Text = DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value
                .txtinsumo.Text = DataGridView1.Item(2, DataGridView1.CurrentCell.RowIndex).Value
                Me.Close()
            End With
        End If

        If UCase(xform) = "FRMSALIDAINSUMOS" Then
        End If

        If UCase(xform) = "FRMKARDEXINSUMO" Then

        End If

    End Sub

    Private Sub DataGridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            If UCase(xform) = "FRMCOMPRAINSUMOS" Then
                With FrmCompras
                End With
            End If

            If UCase(xform) = "FRMSALIDAINSUMOS" Then
            End If

        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub txtcodigo_TextChanged(sender As Object, e As EventArgs) Handles txtcodigo.TextChanged
        ' Only a trailing % here, so "A1" finds "A12" but not "BA1".
        Dim Sq As String = "select art_id,Codigo,Articulo,Marca,PrecioCompra,StockReal from V_ArticuloSaldos Where Estado='Activo' And Codigo like '" & Replace(txtcodigo.Text, "'", "''") & "%'"
        ctrl.LLenarGridview(DataGridView1, Sq)
    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter reuses the double-click path to pick the current row.
            DataGridView1_DoubleClick(sender, e)
        End If
    End Sub
End Class
