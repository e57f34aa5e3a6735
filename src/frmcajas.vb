''' <summary>
''' Maintains two lookup lists in one form: cash boxes in the Cajas table, and income or expense
''' classes in separate class tables, each shown in a grid with edit fields beside it. Choosing a
''' grid row copies its cells into the fields. A Nuevo or Modificar button enables the fields and
''' sets a flag that the matching save button reads to pick between an INSERT with a generated code
''' and an UPDATE keyed on the id field. After saving, the grid is reloaded and the fields are
''' locked again. Every query is built as text and run through the clsBd instance held in objBd.
''' </summary>
Public Class frmcajas
    ''' <summary>
    ''' Set by whichever Nuevo or Modificar button of the cash panel was pressed last.
    ''' </summary>
    Dim xnew As Boolean
    ''' <summary>
    ''' Plays the same role as xnew for the class panel and is read only by BtnGuardaClas_Click.
    ''' </summary>
    Dim xnewclas As Boolean
    Dim objBd As New clsBd

    Private Sub frmcajas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim consulta As String
        'cargar bd
        consulta = "Select * from Cajas"
        objBd.LLenarGridview(DataGridCajas, consulta)
        'cargar la bd clases
        consulta = "Select * from ClasEgreso"
        objBd.LLenarGridview(DgvClases, consulta)
        ' The cash panel is locked before the class panel because deshabilitaclas copies
        ' btnguardar's Enabled state into cbonivel, so cbonivel starts disabled.
        deshabilita()
        deshabilitaclas()
    End Sub

    Private Sub DataGridCajas_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridCajas.SelectionChanged
        ' Mono raises SelectionChanged while a grid is bound again, before it has a current cell.
        If DataGridCajas.CurrentCell Is Nothing Then Exit Sub
        ' Prefixing "0" before Val turns an empty cell into 0 instead of an empty string; for
        ' example "12" becomes "012" and then 12.
        txtid.Text = Val("" & 0 & DataGridCajas.Item(0, DataGridCajas.CurrentCell.RowIndex).Value.ToString())
        ' Columns 1 to 4 are read by position, in the same order in which the INSERT in
        ' btnguardar_Click lists its values.
        txtnombre.Text = DataGridCajas.Item(1, DataGridCajas.CurrentCell.RowIndex).Value.ToString & ""
        txtdescripcion.Text = DataGridCajas.Item(2, DataGridCajas.CurrentCell.RowIndex).Value.ToString & ""
        cboestado.Text = DataGridCajas.Item(3, DataGridCajas.CurrentCell.RowIndex).Value.ToString & ""
        cbonivel.Text = DataGridCajas.Item(4, DataGridCajas.CurrentCell.RowIndex).Value.ToString & ""
    End Sub

    Private Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click
        ' The placeholder is only shown to the user; a later update would pass it through Val,
        ' which turns non-numeric text into 0.
        txtid.Text = "(Automatico)"
        txtnombre.Text = ""
        txtdescripcion.Text = ""
        cboestado.Text = ""
        cbonivel.Text = ""
        xnew = True
        btnguardar.Enabled = True
        txtnombre.Focus()
        habilita()
    End Sub

    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        Dim xcodigo As Long
        Dim Consulta, xnombre, xdescri, xestado, xnivel As String
        ' Each single quote is doubled so that the value stays inside the quoted SQL literal, so
        ' O'Neil becomes O''Neil.
        xnombre = Replace(txtnombre.Text, "'", "''")
        xdescri = Replace(txtdescripcion.Text, "'", "''")
        xestado = Replace(cboestado.Text, "'", "''")
        xnivel = Replace(cbonivel.Text, "'", "''")
        If xnew = True Then
            Consulta = "Select max(Caja_Nro) from Cajas"
            ' The max query is passed to generarCodigo, and its result becomes the new Caja_Nro,
            ' which is also shown in txtid after the insert.
            xcodigo = objBd.generarCodigo(Consulta)
            ' The INSERT names no columns, so the table's columns must be in the order number,
            ' name, description, state, level.
            Consulta = "Insert Into CAJAS" & " " & "Values(" & xcodigo & ",'" & xnombre & "','" & xdescri & "','" & xestado & "','" & xnivel & "')"
            objBd.GuardarDatos(Consulta)
            txtid.Text = xcodigo
        Else
            ' The row to update is chosen only by the number in txtid, which a grid selection or
            ' an earlier insert put there.
            xcodigo = Val(txtid.Text)
            Consulta = "UPDATE cajas set CAJA_Nombre='" & xnombre & "',caja_Nro=" & xcodigo & ",caja_Descripcion='" & xdescri & "'," & "caja_estado='" & xestado & "',caja_nivel='" & xnivel & "'"
            Consulta = Consulta & " Where caja_Nro=" & xcodigo
            objBd.GuardarDatos(Consulta)
        End If
        'actualizar registros
        VerRegistros()
        deshabilita()
    End Sub

    Sub VerRegistros()
        Dim consulta As String
        'cargar bd
        consulta = "Select * from Cajas"
        objBd.LLenarGridview(DataGridCajas, consulta)
    End Sub

    Sub VerRegistrosclasin()
        Dim consulta As String
        'cargar bd
        consulta = "Select * from claseingreso"
        objBd.LLenarGridview(DgvClases, consulta)
    End Sub

    Sub VerRegistrosclasgr()
        Dim consulta As String
        'cargar bd
        consulta = "Select * from clasegreso"
        objBd.LLenarGridview(DgvClases, consulta)
    End Sub

    Private Sub btnmodificar_Click(sender As Object, e As EventArgs) Handles btnmodificar.Click
        btnguardar.Enabled = True
        xnew = False
        habilita()
    End Sub

    Private Sub habilita()
        txtid.Enabled = True
        txtnombre.Enabled = True
        txtdescripcion.Enabled = True
        cboestado.Enabled = True
        cbonivel.Enabled = True
        btnguardar.Enabled = True
    End Sub

    Private Sub deshabilita()
        txtid.Enabled = False
        txtnombre.Enabled = False
        txtdescripcion.Enabled = False
        cboestado.Enabled = False
        cbonivel.Enabled = False
        btnguardar.Enabled = False
    End Sub

    Private Sub deshabilitaclas()
        TxtIdClas.Enabled = False
        TxtDesClas.Enabled = False
        ' The movement combo stays enabled while the class panel is locked, so the user can still
        ' switch which class table the grid shows.
        CboMovClas.Enabled = True
        ' cbonivel belongs to the cash panel and here follows that panel's save button: enabled
        ' only while a cash edit is open.
        cbonivel.Enabled = btnguardar.Enabled
        BtnGuardaClas.Enabled = False
    End Sub

    Private Sub habilitaclas()
        TxtIdClas.Enabled = True
        TxtDesClas.Enabled = True
        CboMovClas.Enabled = True
        cbonivel.Enabled = True
        BtnGuardaClas.Enabled = True
    End Sub

    Private Sub CboMovClas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboMovClas.SelectedIndexChanged
        Dim consulta As String
        ' Only the exact text "EGRESO" selects the expense classes; any other text, including an
        ' empty one, loads the other table.
        If CboMovClas.Text = "EGRESO" Then
            'cargar bd
            consulta = "Select * from ClasEgreso"
        Else
            consulta = "Select * from ClasEiNgreso"
        End If
        objBd.LLenarGridview(DgvClases, consulta)
    End Sub

    Private Sub BtnNuevoClas_Click(sender As Object, e As EventArgs) Handles BtnNuevoClas.Click
        TxtIdClas.Text = "(Automatico)"
        TxtDesClas.Text = ""
        ' With the combo cleared, a save goes to the income branch unless "EGRESO" is chosen
        ' again, because that branch is taken for any text other than "EGRESO".
        CboMovClas.Text = ""
        xnewclas = True
        BtnGuardaClas.Enabled = True
        TxtDesClas.Focus()
        habilitaclas()
    End Sub

    Private Sub BtnModiClas_Click(sender As Object, e As EventArgs) Handles BtnModiClas.Click
        BtnGuardaClas.Enabled = True
        xnewclas = False
        habilitaclas()
    End Sub

    Private Sub BtnGuardaClas_Click(sender As Object, e As EventArgs) Handles BtnGuardaClas.Click
        Dim xcodigo As Long
        Dim Consulta, xdesclas, xmovclas As String
        xdesclas = Replace(TxtDesClas.Text, "'", "''")
        ' Unlike the description, this value is not quote-escaped, because it is only compared
        ' with "EGRESO" and never put into SQL.
        xmovclas = CboMovClas.Text
        ' para actualizar la tabla clasegreso
        If xmovclas = "EGRESO" Then
            ' para guardar en clases egreso
            If xnewclas = True Then
                Consulta = "Select max(Clasegr_id) from Clasegreso"
                xcodigo = objBd.generarCodigo(Consulta)
                ' Class rows hold only an id and a description, given here by position.
                Consulta = "Insert Into Clasegreso" & " " & "Values(" & xcodigo & ",'" & xdesclas & "')"
                objBd.GuardarDatos(Consulta)
                TxtIdClas.Text = xcodigo
            Else
                'en caso de actualizar
                xcodigo = Val(TxtIdClas.Text)
                Consulta = "UPDATE Clasegreso set Clasegr_nombre='" & xdesclas & "'"
                Consulta = Consulta & " Where Clasegr_id=" & xcodigo
                objBd.GuardarDatos(Consulta)
            End If
            'actualizar registros
            VerRegistrosclasgr()
            ' para guardar o actualizar la tabla clasingreso
        Else
            ' para guardar en clases ingreso
            If xnewclas = True Then
                Consulta = "Select max(Clasing_id) from Claseingreso"
                xcodigo = objBd.generarCodigo(Consulta)
                Consulta = "Insert Into Claseingreso" & " " & "Values(" & xcodigo & ",'" & xdesclas & "')"
                objBd.GuardarDatos(Consulta)
                TxtIdClas.Text = xcodigo
            Else
                'en caso de actualizar
                xcodigo = Val(TxtIdClas.Text)
                Consulta = "UPDATE Claseingreso set Claseing_nombre='" & xdesclas & "'"
                Consulta = Consulta & " Where Clasing_id=" & xcodigo
                objBd.GuardarDatos(Consulta)
            End If
            'actualizar registros
            VerRegistrosclasin()
        End If
        ' Both branches reload DgvClases before this, so the grid shows the table that was just
        ' written.
        deshabilitaclas()
    End Sub

    Private Sub DataGridCajas_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridCajas.CellContentClick

    End Sub

    Private Sub DgvClases_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvClases.CellContentClick

    End Sub

    Private Sub DgvClases_SelectionChanged(sender As Object, e As EventArgs) Handles DgvClases.SelectionChanged
        ' As with the cash grid, a rebind can leave no current cell, and the row index cannot be
        ' read without one.
        If DgvClases.CurrentCell Is Nothing Then Exit Sub
        ' Only the id and description columns are copied; the movement combo keeps whatever it
        ' last held.
        TxtIdClas.Text = Val("" & 0 & DgvClases.Item(0, DgvClases.CurrentCell.RowIndex).Value.ToString())
        TxtDesClas.Text = DgvClases.Item(1, DgvClases.CurrentCell.RowIndex).Value.ToString & ""
    End Sub
End Class
