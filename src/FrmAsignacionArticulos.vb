' Windows form that edits one inventory movement document: a header (cost centre, warehouse,
' movement type, number, date, notes) and a list of article lines held in a ListView. New prepares
' a blank header, and Modify records the day and type under which the lines are already stored.
' Save writes the header through an insert or update procedure, deletes the lines stored under
' that document, day and type, then writes every ListView row again. verDatos loads stored lines
' using the id and type labels, BtnAdd and double-click removal change the list in between, and
' NroMov decides the stock check and the saving procedure.
Imports System.Data.SqlClient
Public Class FrmAsignacionArticulos
    Private cls As New clsBd
    Dim cad As String
    ''' <summary>
    ''' True after New and False after Modify; Save uses it to pick insert or update and to decide
    ''' whether the previous day and type are replaced by the current ones.
    ''' </summary>
    Private xnew As Boolean
    Public ot As Long
    Public unidad As String
    Dim cc_id, area_id As Integer
    ' Day and movement type under which the detail lines of this document were last stored.
    Private fechaAnt As String = ""
    ''' <summary>
    ''' TipoInv_id paired with fechaAnt; the delete in Save removes only lines of this type.
    ''' </summary>
    Private tipoAnt As Integer
    ''' <summary>
    ''' 1 or 2. Chooses whether the stock limit applies, and which
    ''' procedure saves each line.
    ''' </summary>
    Public NroMov As Byte

    ''' <summary>
    ''' Fills the warehouse combo and the active cost centres (id 1 excluded), then loads lines for
    ''' whatever id and type the labels already hold, so a caller that sets them before showing the
    ''' form sees the existing lines.
    ''' </summary>
    Private Sub FrmAsignacionArticulos_Load(sender As Object, e As EventArgs) Handles Me.Load

        cad = "Select Loc_Nombre from Locales where loc_TipoArea  ='Almacen'"
        cls.llenarcbo(Cboalmacen, cad)
        cad = "select  cc_nombre from CCostos where cc_id>1 and cc_estado='Activo'"
        cls.llenarcbo(CboCCostos, cad)
        verDatos()
    End Sub
    ''' <summary>
    ''' lblid goes to "0000000" so Val gives 0 until the insert returns a real id. The movement list
    ''' depends on the title: the incoming title lists TIPOINV_MOV=1 types, anything else lists
    ''' TIPOINV_MOV=2 types.
    ''' </summary>
    Private Sub BntNuevo_Click(sender As Object, e As EventArgs) Handles BntNuevo.Click
        GroupBox1.Enabled = True

        CboArea.Text = ""
        Cboalmacen.Text = ""
        CboCCostos.Text = ""
        TxtNroDoc.Text = ""
        lblid.Text = "0000000"
        xnew = True
        If lbtitulo.Text = "INGRESO DE EXISTENCIAS" Then
            cad = "SELECT TipoInv_Nombre,* From TipoInventario WHERE TIPOINV_MOV=1 and tipoinv_codSunat <>02"
            cls.llenarcbo(CboMovimiento, cad)
        Else
            cad = "SELECT TipoInv_Nombre From TipoInventario WHERE TIPOINV_MOV=2 and tipoinv_codSunat <>10"
            cls.llenarcbo(CboMovimiento, cad)
        End If
        BtnGuardar.Enabled = True
    End Sub
    ''' <summary>
    ''' Captures the day and movement type as shown before the user edits them, so Save can still
    ''' delete the lines stored under the old day and type if both are changed.
    ''' </summary>
    Private Sub BtnModifica_Click(sender As Object, e As EventArgs) Handles BtnModifica.Click

        GroupBox1.Enabled = True
        GrupoDet.Enabled = True
        xnew = False
        fechaAnt = Format(DtpFecDespacho.Value, "yyyyMMdd")
        tipoAnt = cls.buscarCodigo("SELECT TipoInv_id From TipoInventario WHERE TipoInv_Nombre='" & Replace(CboMovimiento.Text, "'", "''") & "'")
        lstVdetalle.Enabled = True
        BtnGuardar.Enabled = True
    End Sub
    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click


        Dim tipo, generado As Integer
        Dim nrodoc As String
        Dim insumo As Integer
        Dim ccostos As String
        Dim idArt, loc_id, loc_desp, reg_id, chof_id As Integer
        Dim total As Double
        Dim nom_local, estado, obs As String
        Dim docid As Long
        Dim fecha, det As String
        ' Keeps hour and minute for the stored rows, while the delete below matches by whole day
        ' only.
        fecha = Format(DtpFecDespacho.Value, "yyyyMMdd HH:mm")
        generado = 13
        nrodoc = TxtNroDoc.Text
        insumo = 0
        ccostos = CboCCostos.Text
        ' An empty list stops the save before anything is written.
        If lstVdetalle.Items.Count = 0 Then
            MsgBox("No hay detalles para guardar", MsgBoxStyle.Critical, "E R R OR")
            Exit Sub
        End If
        cad = "Select cc_id From ccostos where CC_nombre='" & Replace(ccostos, "'", "''") & "'"
        cc_id = cls.buscarCodigo(cad)

        cad = "SELECT TipoInv_id From TipoInventario WHERE TipoInv_Nombre='" & Replace(CboMovimiento.Text, "'", "''") & "'"
        tipo = cls.buscarCodigo(cad)

        cad = "Select loc_id From Locales Where loc_TipoArea='Almacen' And loc_nombre='" & Replace(Cboalmacen.Text, "'", "''") & "'"
        loc_id = cls.buscarDATO(cad)
        ' Source and destination warehouse are sent as the same id.
        loc_desp = loc_id
        reg_id = xus_id
        total = 0
        nom_local = xlocal
        chof_id = 0
        estado = "Activo"
        obs = txtobserv.Text
        area_id = 1
        docid = Val(lblid.Text)

        ' Checked after the lookups: a zero cost centre or warehouse id, or an empty document
        ' number, stops the save before the header is written.
        If cc_id = 0 Or loc_id = 0 Or Len(nrodoc) = 0 Then
            MsgBox("Faltan Datos, Revisar y completar Datos", MsgBoxStyle.Information, "Faltan Datos")
            Exit Sub
        End If

        If xnew Then

            ' Positional arguments, so their order must match the procedure; the update list is
            ' the same with docid in front.
            cad = "'" & fecha & "'," & tipo & "," & generado & ",'" & Replace(nrodoc, "'", "''") & "'," & insumo & "," & cc_id & "," &
                  loc_id & "," & loc_desp & "," & reg_id & "," & total & ",'" & Replace(modgen.Xus, "'", "''") & "','" & Replace(nom_local, "'", "''") & "','" &
                  estado & "','" & Replace(obs, "'", "''") & "'," & area_id

            ' The insert's return text becomes the id; for example a returned "125" gives docid
            ' 125, which every line below is saved under.
            lblid.Text = cls.actualizaDatos("spMovInventario_insert " & cad)
            docid = Val(lblid.Text)

        Else
            docid = Val(lblid.Text)
            cad = docid & ",'" & fecha & "'," & tipo & "," & generado & ",'" & Replace(nrodoc, "'", "''") & "'," & insumo & "," & cc_id & "," &
                  loc_id & "," & loc_desp & "," & reg_id & "," & total & ",'" & Replace(modgen.Xus, "'", "''") & "','" & Replace(nom_local, "'", "''") & "','" &
                  estado & "','" & Replace(obs, "'", "''") & "'," & area_id
            cls.actualizaDatos("spMovInventario_update " & cad)

        End If
        Dim SFecha As String = Format(DtpFecDespacho.Value, "yyyyMMdd")

        ' For a new document, or one never opened through Modify, the delete targets the current
        ' day and type, so it can only clear lines already saved for this document.
        If xnew Or fechaAnt = "" Then
            fechaAnt = SFecha
            tipoAnt = tipo
        End If
        ' Clears the stored lines of this document and movement type on the day they were last
        ' saved, from midnight to 23:59:59, before the loop writes every row again. Saving twice
        ' therefore replaces the lines instead of adding duplicates. Types 1 and 2 are never
        ' deleted here.
        cad = "Delete Inventario Where inv_tipoinv_id>2 And  inv_fecha>='" & fechaAnt & "' And inv_fecha<='" & fechaAnt & " 23:59:59' And  inv_doc_id=" & docid & " And inv_tipoinv_id=" & tipoAnt
        cls.actualizaDato(cad)
        ' Remembering the new day and type lets a second Save in the same session remove the rows
        ' it just wrote.
        fechaAnt = SFecha
        tipoAnt = tipo

        ' Columns are Text=article id, SubItems(2)=price, SubItems(3)=quantity; each procedure
        ' receives article, quantity, price. A row 15 / 2.5 / 4 sends ...,15,4,2.5.
        For Each VerLista As ListViewItem In lstVdetalle.Items
            If NroMov = 2 Then
                cad = docid & ",'" & fecha & "'," & tipo & "," & Val(VerLista.Text) & "," & Val(VerLista.SubItems(3).Text) & "," & Val(VerLista.SubItems(2).Text)
                cls.actualizaDato("sp_inventario_nuevo " & cad)
            Else

                cad = docid & ",'" & fecha & "'," & tipo & "," & Val(VerLista.Text) & "," & Val(VerLista.SubItems(3).Text) & "," & Val(VerLista.SubItems(2).Text)
                cls.GuardarDatos("sp_inventario_compras " & cad)

            End If
        Next

        ' The detail group is shown once the document has an id text.
        If lblid.Text <> "" Then GrupoDet.Visible = True


        ' Save stays off until New or Modify turns it back on.
        BtnGuardar.Enabled = False


        ' Refreshes the movement list on the default instance of that form.
        FrmMovInventario.VerMovis()

    End Sub
    ''' <summary>
    ''' Clears the list and refills it from V_Inventario for the id in lblid and the type in
    ''' LblTipoInvId; column order matches BtnAdd, so reloaded rows save the same way.
    ''' </summary>
    Public Sub verDatos()
        Dim Tabla As New DataTable
        Dim Lista As New ListViewItem, Sql As String
        Dim id As Long, nrodoc As String, Tipo As Integer
        '*******************
        id = Val(lblid.Text)
        nrodoc = TxtNroDoc.Text
        Tipo = Val(LblTipoInvId.Text)
        Sql = "Select art_id,Articulo,Precio,Cantidad from V_Inventario Where doc_id=" & id & " and TipoInv_Id=" & Tipo

        lstVdetalle.Items.Clear()

        Tabla = cls.LlenarDT(Sql)

        For i As Integer = 0 To Tabla.Rows.Count - 1
            Lista = lstVdetalle.Items.Add(Tabla(i)(0))
            Lista.SubItems.Add(Tabla(i)(1))
            Lista.SubItems.Add(Tabla(i)(2))
            Lista.SubItems.Add(Tabla(i)(3))
        Next
    End Sub

    ''' <summary>
    ''' Empties the article entry boxes, including stock and cost.
    ''' </summary>
    Private Sub renewdtped()
        Txtart_id.Text = ""
        TxtArticulo.Text = ""
        txtstock.Text = ""
        txtcosto.Text = ""
        TxtCantidad.Text = ""
    End Sub
    ''' <summary>
    ''' Both NroMov values open the article finder the same way, passing the warehouse name; any
    ''' other value opens nothing.
    ''' </summary>
    Private Sub Txtart_id_DoubleClick(sender As Object, e As EventArgs) Handles Txtart_id.DoubleClick
        If NroMov = 1 Then
            FRMBuscarArticulo.xfrom = "ASIGNA"
            FRMBuscarArticulo.Almao = Cboalmacen.Text
            FRMBuscarArticulo.ShowDialog()
            ' Disposing the default instance after the dialog closes means the next access creates
            ' a new form.
            FRMBuscarArticulo.Dispose()
        ElseIf NroMov = 2 Then
            FRMBuscarArticulo.xfrom = "ASIGNA"
            FRMBuscarArticulo.Almao = Cboalmacen.Text
            FRMBuscarArticulo.ShowDialog()
            FRMBuscarArticulo.Dispose()
        End If

    End Sub
    Private Sub Txtart_id_TextChanged(sender As Object, e As EventArgs) Handles Txtart_id.TextChanged
    End Sub
    ''' <summary>
    ''' Keeps LblTipoInvId in step with the chosen movement, since verDatos reads the type from that
    ''' label.
    ''' </summary>
    Private Sub CboMovimiento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboMovimiento.SelectedIndexChanged
        Dim nro As Integer
        cad = "Select TipoInv_id  From TipoInventario where TipoInv_Nombre ='" & Replace(CboMovimiento.Text, "'", "''") & "'"
        nro = cls.buscarCodigo(cad)
        LblTipoInvId.Text = nro
    End Sub
    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub


    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        Dim Lista As New ListViewItem
        Dim cod As Long, cantidadItem As Double
        Dim nombre As String
        Dim Costo As Double
        cod = Txtart_id.Text
        nombre = TxtArticulo.Text
        Costo = txtcosto.Text
        ' Val turns empty or non-numeric text into 0, which the next check rejects.
        cantidadItem = Val(TxtCantidad.Text)
        If cantidadItem = 0 Then
            MsgBox("Digite la cantidad", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If
        ' Only NroMov 2 is limited by stock: with stock 10, a quantity of 12 shows the message and
        ' adds nothing.
        If NroMov = 2 And cantidadItem > Val(txtstock.Text) Then
            MsgBox("La cantidad no pede ser mayoy al Stock", MsgBoxStyle.Critical, "E R R O R")
        Else

            ' Rows are not merged, so adding the same article twice gives two rows and both are
            ' saved.
            Lista = lstVdetalle.Items.Add(CStr(cod))
            Lista.SubItems.Add(nombre)
            Lista.SubItems.Add(CStr(Costo))
            Lista.SubItems.Add(CStr(cantidadItem))
            TxtCantidad.Text = ""
            TxtArticulo.Text = ""
            txtcosto.Text = ""
            TxtCantidad.Text = ""
            ' The article id box keeps its text and gets focus for the next entry.
            Txtart_id.Focus()
        End If

    End Sub

    Private Sub lstVdetalle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstVdetalle.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Removes the first selected row from the list only; the stored line disappears on the next
    ''' Save, when the lines are deleted and rewritten from the list.
    ''' </summary>
    Private Sub lstVdetalle_DoubleClick(sender As Object, e As EventArgs) Handles lstVdetalle.DoubleClick

        Dim respuesta As DialogResult

        respuesta = MessageBox.Show("¿Desea quitar el artículo seleccionado?", "PREGUNTA",
                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If respuesta = DialogResult.Yes Then
            If lstVdetalle.SelectedItems.Count > 0 Then
                Dim idItem As Long = lstVdetalle.SelectedItems(0).Text
                lstVdetalle.Items.Remove(lstVdetalle.SelectedItems(0))
            Else
                MessageBox.Show("No hay ningún elemento seleccionado para eliminar.", "Advertencia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub

End Class
