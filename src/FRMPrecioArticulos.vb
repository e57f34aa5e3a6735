''' <summary>
''' Lets the user find articles by name prefix, load one into the edit boxes, and change its state
''' or up to three sale prices, all through SQL text passed to the claseBD helper held in ctrl.
''' Typing in txtdato fills DataGridView1 from V_Articulos. Selecting a row copies its eight columns
''' into the boxes and combo by position and fetches an inventory date. Both buttons read txtart_id,
''' which is read-only and set only by a row selection, so a row should be chosen before saving.
''' After prices are saved, the grid is rebuilt with the same search.
''' </summary>
Public Class FRMPrecioArticulos
    Dim ctrl As New claseBD
    Private Sub FRMPrecioArticulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With DropDownList the user can only pick a state name loaded from Estado, so
        ' btnestado_Click looks up a listed name rather than typed text.
        cboestado.DropDownStyle = ComboBoxStyle.DropDownList
        Dim Q As String
        Q = "select distinct est_nombre from Estado where est_tabla='Articulo'"
        ctrl.llenarcbo(cboestado, Q)
        txtart_id.ReadOnly = True
        ' The grid's cells are read in the query's column order; the designer's Articulo column would come first.
        DataGridView1.Columns.Remove(Articulo)
    End Sub

    Private Sub txtdato_TextChanged(sender As Object, e As EventArgs) Handles txtdato.TextChanged
        Dim Q As String, d As String
        d = txtdato.Text
        ' Prefix match: typing "Cla" lists articles whose name starts with "Cla", and an empty box
        ' lists every article. Doubling apostrophes keeps a typed quote inside the SQL literal, so
        ' "D'a" becomes 'D''a%'. The query must stay identical to the one in btnguardar_Click.
        Q = "select art_id,codigo,articulo,preciocompra,precioventa,precioventamayor,estado,PrecioDist from V_Articulos where articulo like '" & Replace(d, "'", "''") & "%' order by articulo desc"
        ctrl.verDatos(DataGridView1, Q)
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        ' Of the eight query columns, only 2 (articulo) and 7 (PrecioDist) stay visible. This runs
        ' before the row check below, so the hiding also happens when there is no current row.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Visible = False
        DataGridView1.Columns(3).Visible = False
        DataGridView1.Columns(4).Visible = False
        DataGridView1.Columns(5).Visible = False
        DataGridView1.Columns(6).Visible = False
        ' Mono raises this with no current row while the grid is bound again.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' Cell indices follow the select list: 0 art_id, 1 codigo, 2 articulo, 3 preciocompra, 4
        ' precioventa, 5 precioventamayor, 6 estado, 7 PrecioDist.
        txtart_id.Text = DataGridView1.CurrentRow.Cells(0).Value
        txtcodigo.Text = DataGridView1.CurrentRow.Cells(1).Value
        txtnombre.Text = DataGridView1.CurrentRow.Cells(2).Value
        txtpreciocompra.Text = DataGridView1.CurrentRow.Cells(3).Value
        txtprecioventa.Text = DataGridView1.CurrentRow.Cells(4).Value
        txtprecioventamayor.Text = DataGridView1.CurrentRow.Cells(5).Value
        cboestado.SelectedItem = DataGridView1.CurrentRow.Cells(6).Value
        txtprecioDist.Text = DataGridView1.CurrentRow.Cells(7).Value
        Dim Q As String
        ' Sorting by date descending with top 1 returns the most recent inventory date of type 1
        ' for this article. An empty id gives Val 0.
        Q = "Select top 1 inv_fecha from Inventario Where inv_tipoInv_id = 1 And inv_art_id=" & Val(txtart_id.Text)
        Q = Q & " Order by inv_fecha Desc"
        txtfecUltima.Text = ctrl.buscarDATO(Q)
    End Sub

    Private Sub btnestado_Click(sender As Object, e As EventArgs) Handles btnestado.Click
        Dim b As String, id As Integer, Q, art As String
        art = Val(txtart_id.Text)
        b = cboestado.SelectedItem
        ' The lookup is limited to est_tabla 'Articulo', the same filter that filled the combo, so
        ' the name resolves among article states only.
        Q = "select est_id from Estado where est_nombre='" & Replace(b, "'", "''") & "' and est_tabla='Articulo'"
        id = ctrl.buscarid(Q)
        ctrl.actualizaDatos("update Articulos set art_est_id=" & id & " where art_id=" & art)
        MsgBox("Datos Actualizados")
    End Sub

    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        Dim Q As String, id As Integer, pm, pv, pdist As Single
        id = Val(txtart_id.Text)
        pv = Val(txtprecioventaactualizar.Text)
        pm = Val(txtprecioventamayoractualizar.Text)
        pdist = Val(txtPrecioDistActualizar.Text)
        ' Each price is written only when its box is checked. Val reads up to the first invalid
        ' character and uses a period decimal: "12.50" gives 12.5, "12,50" gives 12, and an empty
        ' box stores 0. The prices are written with a period decimal whatever the regional setting.
        If chkPrecioDist.Checked = True Then
            Q = "update Articulos set art_precioDistribuidor=" & pdist.ToString(Globalization.CultureInfo.InvariantCulture) & " where art_id=" & id
            ctrl.actualizaDatos(Q)
        End If

        If chbprecioventa.Checked = True Then
            Q = "update Articulos set art_precioventa=" & pv.ToString(Globalization.CultureInfo.InvariantCulture) & " where art_id=" & id
            ctrl.actualizaDatos(Q)
        End If
        If chbprecioventamayor.Checked = True Then
            Q = "update Articulos set art_precioventamayor=" & pm.ToString(Globalization.CultureInfo.InvariantCulture) & " where art_id=" & id
            ctrl.actualizaDatos(Q)
        End If


        ' Rerunning the current search reloads the grid so that the saved prices appear in it.
        Dim d As String
        d = txtdato.Text
        Q = "select art_id,codigo,articulo,preciocompra,precioventa,precioventamayor,estado,PrecioDist from V_Articulos where articulo like '" & Replace(d, "'", "''") & "%' order by articulo desc"
        ctrl.verDatos(DataGridView1, Q)
        MsgBox("Datos Actualizados")
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub
End Class
