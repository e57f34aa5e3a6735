''' <summary>
''' Lists the inventory count rows of V_CtrlInventario for the chosen date whose article starts with
''' the typed text, and loads the selected row into edit fields. Typing a count derives the
''' adjustment type, quantity and new stock. Save writes the adjustment through two stored
''' procedures, and Restore deletes it and puts the row back to Pendiente. A draggable panel
''' searches Articulos and adds an article to the date's count. The text boxes carry values from
''' selection to save, and every write runs the same grid query again so the grid shows the new
''' state.
''' </summary>
Public Class FrmInventario
    ''' <summary>
    ''' One claseBD instance serves every grid load, lookup and write on this form.
    ''' </summary>
    Dim ctrl As New claseBD
    Private Sub txtdato_TextChanged(sender As Object, e As EventArgs) Handles txtdato.TextChanged
        Dim sSql As String
        Dim xDato As String
        Dim fecha As String
        ' Quotes are doubled so the typed text stays inside the SQL literal, and the trailing %
        ' makes it a prefix match, so empty text lists every article for the date.
        xDato = txtdato.Text.Replace("'", "''")
        fecha = Format(dtfecha.Value(), "yyyyMMdd")
        sSql = " Select * from V_CtrlInventario 	where Fecha='" & fecha & "' And Articulo like '" & xDato & "%'"
        ctrl.verDatos(DataGridView1, sSql)
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        ' Mono raises SelectionChanged while a grid is bound again, before it has a current cell.
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        Try
            ' This depends on the view's column order: 0 document id, 1 article code, 2 name, 4
            ' stock, then type id, type name, count, quantity, new stock and state in 5 to 10.
            ' Column 3 is not used.
            txtninv_id.Text = DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value
            txtCodigo.Text = DataGridView1.Item(1, DataGridView1.CurrentCell.RowIndex).Value
            lblarticulo.Text = DataGridView1.Item(2, DataGridView1.CurrentCell.RowIndex).Value
            txtstockreal.Text = DataGridView1.Item(4, DataGridView1.CurrentCell.RowIndex).Value
            ' Putting 0 in front turns an empty or null cell into 0, while "3" becomes "03" and
            ' still gives 3.
            txttipoinv_id.Text = Val(0 & DataGridView1.Item(5, DataGridView1.CurrentCell.RowIndex).Value)
            ' Concatenating with an empty string shows a null cell as blank text.
            cbotipoinventario.Text = "" & DataGridView1.Item(6, DataGridView1.CurrentCell.RowIndex).Value
            ' Setting the count fires txtConteo_TextChanged, which recomputes quantity, type and
            ' new stock, so the next two lines put the stored values back over the computed ones.
            txtConteo.Text = DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex).Value
            txtcantidad.Text = DataGridView1.Item(8, DataGridView1.CurrentCell.RowIndex).Value
            txtnvostock.Text = DataGridView1.Item(9, DataGridView1.CurrentCell.RowIndex).Value
            lblestado.Text = DataGridView1.Item(10, DataGridView1.CurrentCell.RowIndex).Value
        Catch ex As Exception
            MsgBox(Err.Description.ToString)
        End Try
    End Sub

    Private Sub cbotipoinventario_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbotipoinventario.SelectedIndexChanged
        ' The comparison ignores case and maps the text to type 3 (entry) or 4 (exit). Any other
        ' text gives 0, which btnGuardar_Click rejects as no adjustment needed.
        If UCase(cbotipoinventario.Text) = "INGRESO POR AJUSTE" Then
            txttipoinv_id.Text = 3
        ElseIf UCase(cbotipoinventario.Text) = "SALIDA POR AJUSTE" Then
            txttipoinv_id.Text = 4
        Else
            txttipoinv_id.Text = 0
        End If
    End Sub

    Private Sub txtConteo_TextChanged(sender As Object, e As EventArgs) Handles txtConteo.TextChanged
        Dim x As Double
        Dim y As Double
        x = Val(txtConteo.Text)
        y = Val(txtstockreal.Text)
        ' With stock 10, a count of 13 gives quantity 3, entry, new stock 13, type 3. A count of 7
        ' gives quantity 3, exit, new stock 7, type 4. An equal count sets only type 0 and leaves
        ' the other fields as they were.
        If x = y Then
            txttipoinv_id.Text = 0
        Else
            If x > y Then
                txtcantidad.Text = x - y
                cbotipoinventario.Text = "Ingreso por ajuste"
                txtnvostock.Text = y + Val(txtcantidad.Text)
                txttipoinv_id.Text = 3
            Else
                cbotipoinventario.Text = "Salida por ajuste"
                txtcantidad.Text = y - x
                txtnvostock.Text = y - Val(txtcantidad.Text)
                txttipoinv_id.Text = 4
            End If
        End If
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Close()
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Dim invID As Long
        Dim articulo As Long
        Dim id As Long
        Dim fechahora As String
        Dim TipoInvID As Integer
        Dim Conteo As Double
        Dim Cantidad As Integer
        Dim stock As Double
        Dim nvostock As Double
        Dim estado As String
        Dim sValores As String
        Dim sSql As String

        ' All inputs come from text boxes filled by the selection and count handlers. stock takes
        ' the counted quantity, and Conteo is sent as 0.
        invID = Val(txtninv_id.Text)
        articulo = Val(txtCodigo.Text)
        id = invID
        fechahora = Format(Now, "yyyyMMdd HH:mm:ss")
        TipoInvID = Val(txttipoinv_id.Text)
        Conteo = 0
        stock = Val(txtConteo.Text)
        nvostock = Val(txtnvostock.Text)
        estado = "Procesado"

        ' Three guards run in order: the row is already processed, the document has no id, or no
        ' adjustment type is set.
        If UCase(lblestado.Text) = "PROCESADO" Then
            MsgBox("El ajuste de Stock ya se procesó, si desea modificar, haga clic en RESTAURAR", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If

        If id = 0 Then
            MsgBox("El documento no tiene ID, verificar con Sistemas")
            Exit Sub
        End If

        If Val(txttipoinv_id.Text) = 0 Then
            MsgBox("El articulo no necesita ajueste de Stock", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If
        ' Converting the text to Integer rounds a fractional difference to a whole number.
        Cantidad = txtcantidad.Text
        sValores = id & ",'" & fechahora & "'," & TipoInvID & "," & articulo & "," & Cantidad & "," & Conteo
        ' The first call records the adjustment movement (document, timestamp, type, article,
        ' quantity, count). The second marks the count row Procesado with the counted stock,
        ' quantity and new stock.
        ctrl.actualizaDatos("sp_inventario_nuevo " & sValores)
        ''''''''''''''''''''''INVENTARIO NUEVO '''''''''''''''''''
        sValores = invID & "," & TipoInvID & "," & stock & "," & Cantidad & "," & nvostock & ",'" & estado & "'"
        ctrl.actualizaDatos("sp_Newinventario_update " & sValores)

        ' This runs the same filter as txtdato_TextChanged again, so the saved row shows its new
        ' state.
        Dim xDato As String
        Dim fecha As String
        xDato = txtdato.Text.Replace("'", "''")
        fecha = Format(dtfecha.Value(), "yyyyMMdd")
        sSql = " Select * from V_CtrlInventario 	where Fecha='" & fecha & "' And Articulo like '" & xDato & "%'"
        ctrl.verDatos(DataGridView1, sSql)
    End Sub

    Private Sub cmdrestaurar_Click(sender As Object, e As EventArgs) Handles cmdrestaurar.Click
        Dim artID As Long
        Dim invID As Long
        Dim tipoinv As Integer = 0
        Dim Conteo As Long = 0
        Dim Cantidad As Long = 0
        Dim StockReal As Long = 0
        Dim ValorUpd As String
        Dim estado As String = "Pendiente"
        Dim StockActual As Double
        Dim Cad As String
        Dim xDato As String
        Dim fecha As String


        Try
            ' The ids come from the current grid row, not the text boxes. With no current row this
            ' throws, and the Catch shows the error.
            invID = Val(DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value)
            artID = Val(DataGridView1.Item(1, DataGridView1.CurrentCell.RowIndex).Value)
            ' Only adjustment movements (types 3 and 4) for this document and article are deleted.
            ' Other movements stay.
            Cad = "DELETE Inventario Where inv_Doc_id=" & invID & " And  inv_art_id=" & artID & " And (inv_tipoInv_id = 3 or inv_tipoInv_id=4)"
            ctrl.actualizaDatos(Cad)

            ' Zeros and Pendiente go through the same procedure Save uses, so the row can be
            ' adjusted again.
            ValorUpd = invID & "," & tipoinv & "," & Conteo & "," & Cantidad & "," & StockReal & ",'" & estado & "'"
            ctrl.actualizaDatos("sp_Newinventario_update " & ValorUpd)
            ' The article's stock is read again after the delete, so the field shows the stock
            ' without the adjustment.
            StockActual = ctrl.buscarDATO("Select art_stock from Articulos where art_id=" & artID)
            txtstockreal.Text = StockActual
            lblestado.Text = "Pendiente"

            xDato = txtdato.Text.Replace("'", "''")
            fecha = Format(dtfecha.Value(), "yyyyMMdd")
            Cad = " Select * from V_CtrlInventario 	where Fecha='" & fecha & "' And Articulo like '" & xDato & "%'"
            ctrl.verDatos(DataGridView1, Cad)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub btncancelar_Click(sender As Object, e As EventArgs) Handles btncancelar.Click
        GrupoNuevoArt.Visible = False
    End Sub

    Private Sub btnnuevoart_Click(sender As Object, e As EventArgs) Handles btnnuevoart.Click
        GrupoNuevoArt.Visible = True
    End Sub

    Private Sub GrupoNuevoArt_Enter(sender As Object, e As EventArgs) Handles GrupoNuevoArt.Enter

    End Sub

    ''' <summary>
    ''' MouseDown records the grab point inside the panel, and MouseMove shifts the panel by how far
    ''' the pointer has moved. Grabbing at (10,5) and moving to (14,8) moves it by (4,3). Because e
    ''' is relative to the panel, the offset stays the same as it moves.
    ''' </summary>
    Dim dragging As Boolean
    Private posicionX As Integer
    Private posicionY As Integer

    Private Sub GrupoNuevoArt_MouseDown(sender As Object, e As MouseEventArgs) Handles GrupoNuevoArt.MouseDown
        dragging = True
        posicionX = e.X
        posicionY = e.Y

    End Sub

    Private Sub GrupoNuevoArt_MouseMove(sender As Object, e As MouseEventArgs) Handles GrupoNuevoArt.MouseMove
        If dragging = True Then
            GrupoNuevoArt.Location = New Point((GrupoNuevoArt.Location.X + e.X - posicionX), (GrupoNuevoArt.Location.Y + e.Y - posicionY))
            Me.Refresh()
        End If
    End Sub
    Private Sub GrupoNuevoArt_MouseUp(sender As Object, e As MouseEventArgs) Handles GrupoNuevoArt.MouseUp
        dragging = False
    End Sub

    Private Sub txtdato2_TextChanged(sender As Object, e As EventArgs) Handles txtdato2.TextChanged
        Dim xDato As String
        Dim sSql As String
        xDato = txtdato2.Text.Replace("'", "''")
        ' This fills the panel's grid with article ids and names that start with the typed text.
        sSql = " Select art_id,Art_Nombre from Articulos Where art_nombre like '" & xDato & "%'"
        ctrl.verDatos(DataNuevoArt, sSql)
    End Sub

    Private Sub DataNuevoArt_SelectionChanged(sender As Object, e As EventArgs) Handles DataNuevoArt.SelectionChanged
        Try
            ' Copying the name into txtdato fires its handler, which filters the main grid to that
            ' article. Errors, such as having no current cell, are ignored.
            txtdato.Text = DataNuevoArt.Item(1, DataNuevoArt.CurrentCell.RowIndex).Value
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnagregar_Click(sender As Object, e As EventArgs) Handles btnagregar.Click
        Dim fecha As String
        Dim sValor As String
        Dim ano As String
        Dim artID As Long
        Dim existe As Long
        ano = dtfecha.Value.Year
        fecha = Format(dtfecha.Value(), "yyyyMMdd")
        Try
            artID = DataNuevoArt.Item(0, DataNuevoArt.CurrentCell.RowIndex).Value
            ' A result above 0 means the article already has a count row for this date, so no
            ' second one is inserted.
            existe = ctrl.buscarid("Select ninv_art_id from ctrlInventario Where ninv_art_id=" & artID & " And Ninv_Fecha='" & fecha & "'")
            If existe > 0 Then
                MsgBox("El articulo ya cuenta con inventadio activo para la Fecha", MsgBoxStyle.Critical, "E R R O R")
                GrupoNuevoArt.Visible = False
                Exit Sub
            End If
            ' This inserts a count row for the date and article, then calls the filter handler
            ' directly so the new row appears.
            sValor = "'" & fecha & "'," & artID
            ctrl.actualizaDatos("sp_Newinventario_insertUnidad " & sValor)
            txtdato_TextChanged(txtdato, EventArgs.Empty)
            GrupoNuevoArt.Visible = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged

    End Sub
End Class
