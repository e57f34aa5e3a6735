' Maintains income and expense types and their subtypes in two linked grids, choosing tables by
' whether the movement combo reads "Ingreso" or something else. VerRegistros fills the types grid
' from a view chosen by the movement. Selecting a type fills its fields, looks up its id by name
' and loads its subtypes into the second grid. Nuevo and Modificar set xnew or xnewsub and unlock
' a panel, and each save button then builds an INSERT or UPDATE string through clsbd. After a save
' the types grid is reloaded and the panels are locked again.
Option Explicit On
Imports System.Data.SqlClient
Public Class FrmTablas
    ''' <summary>
    ''' Set True by Nuevo and False by Modificar, and read by btnguardar_Click to pick INSERT or
    ''' UPDATE; left at its default False, a save runs as an update.
    ''' </summary>
    Dim xnew As Boolean
    ''' <summary>
    ''' Same role as xnew for the subtype panel and btnguardarsub_Click.
    ''' </summary>
    Dim xnewsub As Boolean
    ''' <summary>
    ''' One shared helper used for every lookup, id generation, save, grid fill and combo fill in
    ''' the form.
    ''' </summary>
    Dim clsbd As New clsBd
	Private Sub FrmTablas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		VerRegistros()
		deshabilita()
	End Sub
	''' <summary>
	''' Doubles single quotes so the value can sit inside a quoted SQL literal, e.g. D'Or becomes
	''' D''Or.
	''' </summary>
	Private Function sqltexto(valor As String) As String
		Return Replace(valor, "'", "''")
	End Function
	''' <summary>
	''' Appends to whatever the labels already hold, so qtitulos must run first or the text piles
	''' up; with "Ingreso" and type "ventas" the labels read "TIPOS DE INGRESO" and "SUBTIPOS PARA
	''' EL INGRESO DE VENTAS".
	''' </summary>
	Private Sub ptitulos()
		LbLTipos.Text = UCase(LbLTipos.Text + " " + cmbmov.Text)
		LblSubTipos.Text = UCase(LblSubTipos.Text + " EL " + cmbmov.Text + " DE " + txtnombre.Text)
	End Sub
	Private Sub qtitulos()
		LbLTipos.Text = "TIPOS DE"
		LblSubTipos.Text = "SUBTIPOS PARA"
	End Sub
	''' <summary>
	''' Unlocks the type panel; deshabilita locks it again on load, on a movement change and after
	''' every save.
	''' </summary>
	Private Sub habilita()
		txtid.Enabled = True
		txtnombre.Enabled = True
		CboClase.Enabled = True
		cboestado.Enabled = True
		cbonivel.Enabled = True
		btnguardar.Enabled = True
	End Sub
	Private Sub habilitasub()
		txtidsub.Enabled = True
		txtnombresub.Enabled = True
		cboestadosub.Enabled = True
		cbomovisub.Enabled = True
		btnguardarsub.Enabled = True
	End Sub
	Private Sub deshabilita()
		txtid.Enabled = False
		txtnombre.Enabled = False
		CboClase.Enabled = False
		cboestado.Enabled = False
		cbonivel.Enabled = False
		btnguardar.Enabled = False
	End Sub
	Private Sub deshabilitasub()
		txtidsub.Enabled = False
		txtnombresub.Enabled = False
		cboestadosub.Enabled = False
		cbomovisub.Enabled = False
		btnguardarsub.Enabled = False
	End Sub

	''' <summary>
	''' Switching movement reloads the types from the other view and locks the panel.
	''' </summary>
	Private Sub cmbmov_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbmov.SelectedIndexChanged
		VerRegistros()
		deshabilita()
	End Sub

	Private Sub datatipo_SelectionChanged(sender As Object, e As EventArgs) Handles datatipo.SelectionChanged
		Dim sql As String
		Dim nombre As String
		' The grid can raise SelectionChanged while empty or being refilled, with no current cell.
		If datatipo.RowCount <= 0 OrElse datatipo.CurrentCell Is Nothing Then
			Exit Sub
		End If
		' Prefixing "0" makes Val return 0 for an empty cell: "" gives "0" and 0, while "12" gives
		' "012" and 12.
		txtid.Text = Val(0 & datatipo(0, datatipo.CurrentCell.RowIndex).Value.ToString)
		txtnombre.Text = datatipo(1, datatipo.CurrentCell.RowIndex).Value.ToString & ""
		CboClase.Text = datatipo(2, datatipo.CurrentCell.RowIndex).Value.ToString & ""
		' Subtypes are found through the type id looked up by name rather than column 0, so with
		' duplicate names the id comes from whatever buscarCodigo returns.
		nombre = txtnombre.Text
		If cmbmov.Text = "Ingreso" Then
			sql = "select tping_id from tipoingreso where tping_Nombre='" + sqltexto(nombre) + "'"
			Dim tpingid As Integer = clsbd.buscarCodigo(sql)
			sql = "Select subtipo_id AS 'Id', subtipo_Nombre AS 'Nombre', subtipo_movimiento AS 'Movimiento', subtipo_estado AS 'Estado'  From SubTipomovimientos Where subtipo_movi_id=" & tpingid & "   Order by 1"
		Else
			sql = "select tpegr_id from tipoegreso where tpegr_Nombre='" + sqltexto(nombre) + "'"
			Dim tpegrid As Integer = clsbd.buscarCodigo(sql)
			sql = "Select subtipo_id AS 'Id', subtipo_Nombre AS 'Nombre', subtipo_movimiento AS 'Movimiento', subtipo_estado AS 'Estado'  From SubTipomovimientos Where subtipo_movi_id=" & tpegrid & "   Order by 1"
		End If

		clsbd.LLenarGridview(datasubtipo, sql)
		qtitulos()
		ptitulos()
	End Sub

    Private Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click
        txtid.Text = "(Automatico)"
        txtnombre.Text = ""
        cboestado.Text = ""
        cbonivel.Text = ""
        xnew = True
        btnguardar.Enabled = True
        txtnombre.Focus()
        habilita()
        activaclas()
    End Sub
    ''' <summary>
    ''' Only "Egreso" loads expense classes and any other text loads income classes, whereas
    ''' btnguardar_Click tests for "Ingreso".
    ''' </summary>
    Private Sub activaclas()
        Dim sql As String
		Dim mov = cmbmov.Text
		Select Case mov
			Case "Egreso"
				sql = "Select Clasegr_nombre from Clasegreso"
			Case Else
				sql = "Select Clasing_nombre from Claseingreso"
		End Select
		clsbd.llenarcbo(CboClase, sql)
	End Sub
    Private Sub btnmodificar_Click(sender As Object, e As EventArgs) Handles btnmodificar.Click
        btnguardar.Enabled = True
        xnew = False
        habilita()
        activaclas()
    End Sub

	Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
		Dim nombre As String = txtnombre.Text
		Dim codtipo As String = CboClase.Text
		Dim sql As String
		Dim id As Long
		Dim estado As String = cboestado.Text
		Dim nivel As String = cbonivel.Text
		Dim movi As String = cmbmov.Text

		' xnew is set by the type panel's Nuevo or Modificar button and decides between insert
		' and update here.
		If xnew = True Then
			'los datos llenados quiere convertiro a nuevo
			'primero genero el id unico
			'el movimiento
			'y lo guardo 
			If movi = "Ingreso" Then
				' Turns the class name shown in the combo into its id before saving.
				sql = "Select Clasing_id from CLASEINGRESO where Clasing_nombre='" + sqltexto(codtipo) + "'"
				Dim clasingid As Integer = clsbd.buscarCodigo(sql)
				' generarCodigo derives the new id from the current maximum in the table.
				sql = "Select max(tping_id) from TipoIngreso"
				id = clsbd.generarCodigo(sql)
				' Positional insert with columns in the order id, name, class id, estado, nivel,
				' and the class id is written as a quoted literal.
				sql = "Insert Into TIPOINGRESO Values(" & id & ",'" & sqltexto(nombre) & "','" & clasingid & "','" & sqltexto(estado) & "','" & sqltexto(nivel) & "')"
				clsbd.GuardarDatos(sql)
				txtid.Text = id
			Else
				sql = "Select Clasegr_id from CLASEGRESO where Clasegr_nombre='" + sqltexto(codtipo) + "'"
				Dim clasegrid As Integer = clsbd.buscarCodigo(sql)
				sql = "Select max(tpegr_id) from TipoEgreso"
				id = clsbd.generarCodigo(sql)
				sql = "Insert Into TIPOEGRESO Values(" & id & ",'" & sqltexto(nombre) & "','" & clasegrid & "','" & sqltexto(estado) & "','" & sqltexto(nivel) & "')"
				clsbd.GuardarDatos(sql)
				txtid.Text = id
			End If
		Else
			If movi = "Ingreso" Then
				sql = "Select Clasing_id from CLASEINGRESO where Clasing_nombre='" + sqltexto(codtipo) + "'"
				Dim clasingid As Integer = clsbd.buscarCodigo(sql)
				' After Nuevo, "(Automatico)" is still in the box, so Val yields 0 and the update
				' targets tping_id=0.
				id = Val(txtid.Text)

				' tping_id is set to the same id it is filtered on, so the key itself is never
				' changed.
				sql = "UPDATE tipoingreso set tping_Nombre='" & sqltexto(nombre) & "',tping_id=" & id & ",tping_clasing_id='" & clasingid & "',tping_estado='" & sqltexto(estado) & "',tping_nivelAcceso='" & sqltexto(nivel) & "'"
				sql = sql + " Where tping_id=" & id
				clsbd.GuardarDatos(sql)
			Else
				sql = "Select Clasegr_id from CLASEGRESO where Clasegr_nombre='" + sqltexto(codtipo) + "'"
				Dim claseggrid As Integer = clsbd.buscarCodigo(sql)
				id = Val(txtid.Text)

				sql = "UPDATE tipoegreso set tpegr_Nombre='" & sqltexto(nombre) & "',tpegr_id=" & id & ",tpegr_clasegr_id='" & claseggrid & "',tpegr_estado='" & sqltexto(estado) & "',tpegr_nivelAcceso='" & sqltexto(nivel) & "'"
				sql = sql + " Where tpegr_id=" & id
				clsbd.GuardarDatos(sql)
			End If
		End If

		VerRegistros()
		deshabilita()
	End Sub

	''' <summary>
	''' The view name is "V_tipo" plus the combo text, e.g. [V_tipoIngreso], and any ']' is doubled
	''' so it stays inside the bracket quoting.
	''' </summary>
	Private Sub VerRegistros()
        Dim sql As String
        Dim v_tipo As String = "V_tipo" + cmbmov.Text
        Select Case v_tipo
            Case "tipoIngreso"
                sql = "Select * from [" + Replace(v_tipo, "]", "]]") + "]"
            Case Else
                sql = "Select * from [" + Replace(v_tipo, "]", "]]") + "]"
        End Select
        clsbd.LLenarGridview(datatipo, sql)

    End Sub
	Private Sub datasubtipo_SelectionChanged(sender As Object, e As EventArgs) Handles datasubtipo.SelectionChanged
		If datasubtipo.RowCount <= 0 OrElse datasubtipo.CurrentCell Is Nothing Then
			Exit Sub
		End If
		' Column indexes follow the aliases in the subtype query: 0 Id, 1 Nombre, 2 Movimiento, 3
		' Estado.
		txtidsub.Text = Val(0 & datasubtipo(0, datasubtipo.CurrentCell.RowIndex).Value.ToString)
		txtnombresub.Text = datasubtipo(1, datasubtipo.CurrentCell.RowIndex).Value.ToString & ""
		cboestadosub.Text = datasubtipo(3, datasubtipo.CurrentCell.RowIndex).Value.ToString & ""
		cbomovisub.Text = datasubtipo(2, datasubtipo.CurrentCell.RowIndex).Value.ToString & ""

	End Sub

    ''' <summary>
    ''' A new subtype always starts as "Activo" with the current movement, and both combos stay
    ''' locked so these values cannot be edited.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles btnnuevosub.Click
        txtidsub.Text = "(Automatico)"
        txtnombresub.Text = ""
        cboestadosub.Text = ""
        cbomovisub.Text = ""
        xnewsub = True
        btnguardarsub.Enabled = True
        cboestadosub.Text = "Activo"
        cbomovisub.Text = cmbmov.Text
        txtnombresub.Focus()
        habilitasub()
        cboestadosub.Enabled = False
        cbomovisub.Enabled = False
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btnmodificarsub.Click
        btnguardarsub.Enabled = True
        xnewsub = False
        habilitasub()
    End Sub

	Private Sub btnguardarsub_Click(sender As Object, e As EventArgs) Handles btnguardarsub.Click
		Dim nombre As String = txtnombresub.Text
		' The parent link is the type id from txtid, so a type row must have been selected or
		' saved first.
		Dim codtipo As String = txtid.Text
		Dim sql As String
		Dim id As Long
		Dim estado As String = cboestadosub.Text
		Dim movimiento As String = cbomovisub.Text
        Dim movi As String = cmbmov.Text

        If xnewsub = True Then
            'los datos llenados quiere convertiro a nuevo
            'primero genero el id unico
            'el movimiento
            'y lo guardo 
            'Ver tabla
            '(id,nombre,movimiento,tipoid,estado)-- Movimiento
            '(id,nombre,movimiento,estado,tipocod)-- tipo
            sql = "Select max(subtipo_id) from subtipomovimientos"
            id = clsbd.generarCodigo(sql)
            ' Inserts, in order, id, name, parent type id, movement from cmbmov and estado.
            sql = "Insert Into SUBTIPOMOVIMIENTOS Values(" & id & ",'" & sqltexto(nombre) & "','" & sqltexto(codtipo) & "','" & sqltexto(movi) & "','" & sqltexto(estado) & "')"
            clsbd.GuardarDatos(sql)
            txtidsub.Text = id
        Else
            id = Val(txtidsub.Text)
            ' An update leaves the id and the parent type unchanged.
            sql = "UPDATE SUBTIPOMOVIMIENTOS set subtipo_Nombre='" & sqltexto(nombre) & "',subtipo_movimiento='" & sqltexto(movimiento) & "',subtipo_estado='" & sqltexto(estado) & "'"
            sql = sql + " Where subtipo_id=" & id
            clsbd.GuardarDatos(sql)

        End If

		' Only the types grid is refilled here, and both panels are locked until Nuevo or
		' Modificar is pressed again.
		VerRegistros()
		deshabilita()
		deshabilitasub()
	End Sub

	Private Sub datatipo_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles datatipo.CellContentClick

	End Sub

	Private Sub datasubtipo_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles datasubtipo.CellContentClick

	End Sub

	''' <summary>
	''' Closes the form without saving pending edits.
	''' </summary>
	Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
		Me.Close()
	End Sub
End Class
