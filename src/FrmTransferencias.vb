' Windows Forms dialog that creates or edits one inventory movement, meaning a header plus article
' lines, and saves it through stored procedures. The caller sets the public fields before showing
' it. Load then fills the warehouse and employee combos and the article autocomplete, and loads
' existing lines keyed by lblid and LblTipoInvId. Lines are collected in lstVdetalle, whose
' columns are id, name, quantity and price. Saving inserts or updates the header depending on
' xnew, then deletes the document's inventory rows and inserts one per list row. Finally it
' refreshes FrmMovInventario and closes.
Imports System.Data.SqlTypes
Imports System.Data.SqlClient

Public Class FrmTransferencias
    ''' <summary>
    ''' All queries and stored-procedure calls in this form go through this one instance.
    ''' </summary>
    Dim cls As New clsBd
    ''' <summary>
    ''' Scratch SQL text reused by several handlers; verDatos and Autocompletar declare a local cad
    ''' that hides this field.
    ''' </summary>
    Dim cad As String
    ''' <summary>
    ''' Set True by BntNuevo and False by BtnModifica, and BtnGuardar uses it to choose insert or
    ''' update. It starts False, so saving without pressing either takes the update path and needs a
    ''' nonzero lblid.
    ''' </summary>
    Dim xnew As Boolean
    ''' <summary>
    ''' Value 1 fills CboMovimiento with TIPOINV_MOV=1 types in BntNuevo, and any other value fills
    ''' it with TIPOINV_MOV=2 types. The Txtart_id handlers open the search dialog only for 1 or 2.
    ''' </summary>
    Public NroMov As Byte
    Public AlmacenO, AlmacenD As String
    ''' <summary>
    ''' When True the movement is a transfer: the destination combo is enabled, the movement type is
    ''' looked up at save time, and each line goes to sp_inventario_traslado.
    ''' </summary>
    Public Traslado As Boolean
    ''' <summary>
    ''' Display text matched exactly against the employee list in VerEmpleados to preselect a
    ''' responsible person.
    ''' </summary>
    Public responsable As String
    Private Sub FrmTransferencias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Iddev As Long
        Iddev = Val(lblid.Text)
        VerEmpleados()
        cad = "Select Loc_Nombre from Locales where  loc_tipoArea='Almacen' And loc_estado  ='Activo'"
        'Llenamos los los almacenes
        If UCase(xcopera.ToString.PadLeft(7)) = "ALMACEN" Then
            CboalmacenO.Text = AlmacenO
            CboalmacenO.Enabled = False
        Else
            CboalmacenO.Enabled = True
        End If

        ' Same test as above, but this branch also fixes the destination warehouse to AlmacenD and
        ' locks it.
        If UCase(xcopera.ToString.PadLeft(7)) = "ALMACEN" Then
            CboalmacenO.Enabled = False
            CboalmacenO.Text = AlmacenO
            cboAlmacenD.Text = AlmacenD
            cboAlmacenD.Enabled = False
        Else
            CboalmacenO.Enabled = True
        End If
        cls.llenarcbo(CboalmacenO, cad)
        cls.llenarcbo(cboAlmacenD, cad)
        ' For a transfer the destination stays selectable; otherwise only the movement type is
        ' editable and the destination is locked.
        If Traslado = True Then
            cboAlmacenD.Enabled = True
        Else
            CboMovimiento.Enabled = True
            cboAlmacenD.Enabled = False
        End If
        Autocompletar()
        ' verDatos reads lblid and LblTipoInvId, so the caller must fill them before the form
        ' loads to show an existing movement's lines.
        verDatos()
    End Sub
    Private Sub BntNuevo_Click(sender As Object, e As EventArgs) Handles BntNuevo.Click

        GroupBox1.Enabled = True
        cboAlmacenD.Text = ""
        CboalmacenO.Text = ""
        TxtNroDoc.Text = ""
        ' Copies the movement name before the combo is refilled below, matching what
        ' CboMovimiento_SelectedIndexChanged does on a later pick.
        txtobserv.Text = CboMovimiento.Text
        ' Val of this text is 0, so any later read of the id treats the document as unsaved.
        lblid.Text = "0000000"
        xnew = True
        If Traslado = True Then
            cboAlmacenD.Enabled = True
            CboMovimiento.Text = "Transferencia"
            CboMovimiento.Enabled = False
            ' The origin was blanked above and is restored to the caller's warehouse for both
            ' kinds of movement.
            CboalmacenO.Text = AlmacenO
            cad = "Select Loc_Nombre from Locales where  loc_tipoArea='Almacen' And loc_estado  ='Activo'"
            cls.llenarcbo(cboAlmacenD, cad)
        Else
            CboalmacenO.Text = AlmacenO
            cboAlmacenD.Enabled = False
            If NroMov = 1 Then
                cad = "SELECT TipoInv_Nombre From TipoInventario WHERE TIPOINV_MOV=1 and tipoinv_codSunat <>02"
                cls.llenarcbo(CboMovimiento, cad)
            Else
                cad = "SELECT TipoInv_Nombre From TipoInventario WHERE TIPOINV_MOV=2 and tipoinv_codSunat <>10"
                cls.llenarcbo(CboMovimiento, cad)
            End If
        End If
        BtnGuardar.Enabled = True
    End Sub

    Private Sub BtnModifica_Click(sender As Object, e As EventArgs) Handles BtnModifica.Click

        GroupBox1.Enabled = True
        xnew = False
        BtnGuardar.Enabled = True
    End Sub

    ''' <summary>
    ''' Validates, computes the total, writes the header, then replaces the document's inventory
    ''' rows with the list contents. Stored procedure calls come one per list row, after the header
    ''' call.
    ''' </summary>
    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        Dim nID As Long = Val(lblid.Text)
        Dim articulo As Integer
        Dim cantidad As Double
        Dim fechaDoc As Date = DtpFecDespacho.Value.Date
        Dim motivo_ID, tipodocid, area_id As Integer
        tipodocid = 13
        ' LblTipoInvId is set by CboMovimiento_SelectedIndexChanged; for transfers this value is
        ' replaced below.
        motivo_ID = Val(LblTipoInvId.Text)
        Dim NroDoc As String = TxtNroDoc.Text
        Dim total As Double = 0
        Dim preciop As Double = 0
        Dim art_id As Integer
        Dim cost As Double
        Dim Almacen As String = xlocal
        Dim Estado As String = "Activo"
        Dim observa As String = txtobserv.Text
        ' These are Byte, so warehouse ids must fit 0 to 255. The origin is set for every movement;
        ' the destination is set only for a transfer and stays 0 otherwise.
        Dim almO_id, almD_id As Byte
        Dim response As Integer = CboResponsable.SelectedValue

        ' An empty list stops before any database write.
        If lstVdetalle.Items.Count = 0 Then
            MsgBox("No hay detalles para guardar", MsgBoxStyle.Critical, "E R R OR")
            Return
        End If
        cad = "Select "
        If Traslado = True Then
            ' Names are compared as text, so choosing the same warehouse on both sides is rejected
            ' before any lookup.
            If CboalmacenO.Text = cboAlmacenD.Text Then
                MsgBox("No puede hacer una trasnferencia entre almacenes del mismo número", MsgBoxStyle.Critical, "E R R O R")
                Exit Sub
            End If
            ' The transfer movement type comes from TipoInventario by grouping, not from
            ' CboMovimiento.
            cad = "SELECT TipoInv_id From TipoInventario WHERE agrupacion='Transferencia' And TipoInv_Mov=2"
            motivo_ID = cls.buscarCodigo(cad)
            ' Doubling apostrophes keeps a warehouse name such as O'Brien a valid SQL literal.
            cad = "Select loc_id From Locales Where  loc_nombre='" & Replace(CboalmacenO.Text, "'", "''") & "'"
            almO_id = cls.buscarDATO(cad)
            cad = "Select loc_id From Locales Where  loc_nombre='" & Replace(cboAlmacenD.Text, "'", "''") & "'"
            almD_id = cls.buscarDATO(cad)
        Else
            cad = "Select loc_id From Locales Where  loc_nombre='" & Replace(CboalmacenO.Text, "'", "''") & "'"
            almO_id = cls.buscarDATO(cad)
        End If
        ' Total is the sum of quantity times price per row; rows 3 × 2.5 and 1 × 10 give 17.5.
        ' Non-numeric text reads as 0 through Val.
        For Each Item As ListViewItem In lstVdetalle.Items
            total += Val(Item.SubItems(2).Text) * Val(Item.SubItems(3).Text)
        Next

        If xnew = True Then
            'Generamos un nuevo registro
            Dim parametros As New List(Of SqlParameter)
            Parametros.Add(New SqlParameter("@fecha", fechaDoc))
            Parametros.Add(New SqlParameter("@motivo_id", motivo_ID))
            Parametros.Add(New SqlParameter("@tipodoc_id", tipodocid))
            Parametros.Add(New SqlParameter("@numdoc", NroDoc))
            Parametros.Add(New SqlParameter("@ot_id", DBNull.Value))
            Parametros.Add(New SqlParameter("@cc_id", DBNull.Value))
            Parametros.Add(New SqlParameter("@almO_id", almO_id))
            Parametros.Add(New SqlParameter("@almD_id", almD_id))
            Parametros.Add(New SqlParameter("@resp_id", response))
            Parametros.Add(New SqlParameter("@monto", total))
            Parametros.Add(New SqlParameter("@usuario", Xus))
            Parametros.Add(New SqlParameter("@local", xlocal))
            Parametros.Add(New SqlParameter("@estado", Estado))
            Parametros.Add(New SqlParameter("@observa", observa))
            Parametros.Add(New SqlParameter("@area_id", DBNull.Value))

            cad = "'" & fechaDoc & "'," & motivo_ID & "," & tipodocid & "," & almO_id & "," & almD_id & ",'" & xus_id & "','" & observa & "'"

            ' The insert procedure returns the new movement id, which keys the inventory rows
            ' written below.
            nID = cls.EjecutarSPyObtenerID("spMovInventario_insert", parametros)

        Else

            nID = Val(lblid.Text)
            ' On the update path the id must come from an existing movement loaded into lblid.
            If nID = 0 Then
                MsgBox("EL nro de Movimiento no se selcciono correctamente", MsgBoxStyle.Critical, "ERRROR")
                Exit Sub
            End If
            Dim parametros As New List(Of SqlParameter)
            Parametros.Add(New SqlParameter("@id", nID))
            Parametros.Add(New SqlParameter("@fecha", fechaDoc))
            Parametros.Add(New SqlParameter("@motivo_id", motivo_ID))
            Parametros.Add(New SqlParameter("@tipodoc_id", tipodocid))
            Parametros.Add(New SqlParameter("@numdoc", NroDoc))
            Parametros.Add(New SqlParameter("@ot_id", DBNull.Value))
            Parametros.Add(New SqlParameter("@cc_id", DBNull.Value))
            Parametros.Add(New SqlParameter("@almO_id", almO_id))
            Parametros.Add(New SqlParameter("@almD_id", almD_id))
            Parametros.Add(New SqlParameter("@resp_id", response))
            Parametros.Add(New SqlParameter("@monto", total))
            Parametros.Add(New SqlParameter("@usuario", Xus))
            Parametros.Add(New SqlParameter("@local", xlocal))
            Parametros.Add(New SqlParameter("@estado", Estado))
            Parametros.Add(New SqlParameter("@observa", observa))
            Parametros.Add(New SqlParameter("@area_id", DBNull.Value))
            cls.EjecutarSP("spMovInventario_update", Parametros)

        End If
        ' Lines are saved by delete-then-insert, so saving an edited list again leaves one row per
        ' list item. The transfer delete removes every row of the document with type above 2.
        If Traslado = True Then
            cad = "Delete Inventario Where inv_tipoinv_id>2 And   inv_doc_id=" & nID
            cls.actualizaDato(cad)
            For Each Item As ListViewItem In lstVdetalle.Items
                articulo = Val(Item.Text)
                cost = Val(Item.SubItems(3).Text)
                cantidad = Val(Item.SubItems(2).Text)
                Dim parametros As New List(Of SqlParameter)
                parametros.Add(New SqlParameter("@movID", nID))
                parametros.Add(New SqlParameter("@fec", fechaDoc))
                parametros.Add(New SqlParameter("@art_id", articulo))
                parametros.Add(New SqlParameter("@cant", cantidad))
                parametros.Add(New SqlParameter("@precio", cost))
                parametros.Add(New SqlParameter("@almO_id", almO_id))
                parametros.Add(New SqlParameter("@almD_id", almD_id))
                parametros.Add(New SqlParameter("@kard_id", DBNull.Value))
                ' One call per line carries both warehouse ids, so the procedure receives origin
                ' and destination together.
                cls.EjecutarSP("sp_inventario_traslado ", parametros)
            Next
        Else
            ' Outside transfers the delete is limited to the chosen type as well. Editing a type-5
            ' document removes only its type-5 rows. If motivo_ID is 1 or 2, the >2 filter matches
            ' nothing.
            cad = "Delete Inventario Where inv_tipoinv_id>2 And  inv_doc_id=" & nID & " And inv_tipoinv_id=" & motivo_ID
            cls.actualizaDato(cad)
            For Each Item As ListViewItem In lstVdetalle.Items
                articulo = Val(Item.Text)
                cost = Val(Item.SubItems(3).Text)
                cantidad = Val(Item.SubItems(2).Text)
                Dim parametros As New List(Of SqlParameter)
                parametros.Add(New SqlParameter("@alm_id", almO_id))
                parametros.Add(New SqlParameter("@doc_id", nID))
                parametros.Add(New SqlParameter("@fecha", fechaDoc))
                parametros.Add(New SqlParameter("@tpinv_id", motivo_ID))
                parametros.Add(New SqlParameter("@art_id", articulo))
                parametros.Add(New SqlParameter("@cant", cantidad))
                parametros.Add(New SqlParameter("@precio", cost))
                parametros.Add(New SqlParameter("@area_id", DBNull.Value))
                parametros.Add(New SqlParameter("@cc_id", DBNull.Value))
                ' Non-transfer lines are recorded against the origin warehouse only, with the
                ' selected movement type.
                cls.EjecutarSP("spInventario_insert", parametros)
            Next
        End If

        If lblid.Text <> "" Then  'Si ha grabado la cabecera,habilitar el detale
            GrupoDet.Visible = True
        End If

        BtnGuardar.Enabled = False
        ' Refreshes the movement list on the FrmMovInventario default instance before this dialog
        ' closes.
        FrmMovInventario.VerMovis()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds lstVdetalle from V_Inventario for the current document id and type id. It clears
    ''' first, so calling it again replaces rather than appends. The column order id, name,
    ''' quantity, price matches the positions BtnGuardar reads.
    ''' </summary>
    Public Sub verDatos()
        Dim cad As String
        Dim iddev As Long
        Dim nroDoc As String
        Dim invId As Integer
        iddev = Val(lblid.Text)
        nroDoc = TxtNroDoc.Text
        invId = Val(LblTipoInvId.Text)
        cad = "Select art_id,Articulo,cantidad,Precio " & _
                "from V_Inventario " & _
                "Where Doc_id=" & iddev & " and" & _
                " TipoInv_id=" & invId
        lstVdetalle.Items.Clear()
        Dim dt As DataTable = New DataTable
        dt = cls.LlenarDT(cad)

        Dim item As New ListViewItem
        Dim n As Integer
        For n = 0 To dt.Rows.Count - 1 Step 1
            item = lstVdetalle.Items.Add(dt(n)(0))
            item.SubItems.Add(dt(n)(1))
            item.SubItems.Add(dt(n)(2))
            item.SubItems.Add(dt(n)(3))
        Next
    End Sub
    ''' <summary>
    ''' Clears every article entry field, including the cost that BtnAdd leaves in place.
    ''' </summary>
    Private Sub renewdtped()
        Txtart_id.Text = ""
        TxtArticulo.Text = ""
        txtcosto.Text = ""
        txtstock.Text = ""
        TxtCantidad.Text = ""
    End Sub


    ''' <summary>
    ''' Opens the article search with the origin warehouse name in almao. Disposing the default
    ''' instance afterwards makes the next open start from a new form.
    ''' </summary>
    Private Sub Txtart_id_DoubleClick(sender As Object, e As EventArgs) Handles Txtart_id.DoubleClick
        If NroMov = 1 Then
            FRMBuscarArticulo.xfrom = "ASIGNA"
            FRMBuscarArticulo.almao = CboalmacenO.Text
            FRMBuscarArticulo.ShowDialog(Me)
            FRMBuscarArticulo.Dispose()
        ElseIf NroMov = 2 Then
            FRMBuscarArticulo.xfrom = "ASIGNA"
            FRMBuscarArticulo.almao = CboalmacenO.Text
            FRMBuscarArticulo.ShowDialog(Me)
            FRMBuscarArticulo.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Maps the chosen movement name to its id in LblTipoInvId, which verDatos and BtnGuardar read.
    ''' It also overwrites the observation text, so a manual note must be typed after choosing.
    ''' </summary>
    Private Sub CboMovimiento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboMovimiento.SelectedIndexChanged
        cad = "Select TipoInv_id  From TipoInventario where TipoInv_Nombre ='" & Replace(CboMovimiento.Text, "'", "''") & "'"
        Dim tipoId As Integer
        tipoId = cls.buscarCodigo(cad)
        LblTipoInvId.Text = tipoId
        txtobserv.Text = CboMovimiento.Text
    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Appends one line from the entry fields. A zero id or zero quantity is rejected, but a
    ''' negative quantity passes, and the same article can be added twice as two separate lines.
    ''' </summary>
    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        Dim item As New ListViewItem()
        Dim art_id As Long
        Dim articulo As String
        Dim precio As Double
        Dim stock As Double
        Dim cantidad As Double
        art_id = Val(Txtart_id.Text)
        articulo = TxtArticulo.Text
        precio = Val(txtcosto.Text)
        stock = Val(txtstock.Text)
        cantidad = Val(TxtCantidad.Text)
        If art_id = 0 Then
            MsgBox("Seleccione correctamente el Producto", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If
        If cantidad = 0.0 Then
            MsgBox("Digite la cantidad", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If

        item = lstVdetalle.Items.Add(art_id) 'Dato 
        item.SubItems.Add(articulo)           'Columna 1
        item.SubItems.Add(cantidad)           'Columna 2
        item.SubItems.Add(precio)             'Columna 3
        ' Entry fields are cleared for the next article, except txtcosto, which keeps the last
        ' cost.
        TxtCantidad.Text = ""
        TxtArticulo.Text = ""
        txtstock.Text = ""
        TxtCantidad.Text = ""
        Txtart_id.Text = ""
        Txtart_id.Focus()

    End Sub

    Private Sub Txtart_id_KeyDown(sender As Object, e As KeyEventArgs) Handles Txtart_id.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If NroMov = 1 Then
            FRMBuscarArticulo.xfrom = "ASIGNA"
            FRMBuscarArticulo.almao = CboalmacenO.Text
            FRMBuscarArticulo.ShowDialog(Me)
            FRMBuscarArticulo.Dispose()
        ElseIf NroMov = 2 Then
            FRMBuscarArticulo.xfrom = "ASIGNA"
            FRMBuscarArticulo.almao = CboalmacenO.Text
            FRMBuscarArticulo.ShowDialog(Me)
            FRMBuscarArticulo.Dispose()

        End If
    End Sub

    Private Sub TxtArticulo_TextChanged(sender As Object, e As EventArgs) Handles TxtArticulo.TextChanged
    End Sub

    ''' <summary>
    ''' Each suggestion is "name|id"; TxtArticulo_KeyDown splits on the bar to recover the id, so
    ''' "ABC|25" yields article 25.
    ''' </summary>
    Private Sub Autocompletar()
        Dim cad As String
        Dim col As New AutoCompleteStringCollection()
        Dim tabla As New DataTable
        cad = "Select  Articulo + '|'+cast(art_id as varchar ) as Articulo from V_Articulos Where Estado='Activo'"
        tabla = cls.LlenarDT(cad)
        Dim i As Integer
        For i = 0 To tabla.Rows.Count - 1
            col.Add(tabla(i)("Articulo").ToString)
        Next
        TxtArticulo.AutoCompleteCustomSource = col
    End Sub

    ''' <summary>
    ''' On Enter, splits the autocomplete text into name and id and looks up the article's cost in
    ''' the origin warehouse.
    ''' </summary>
    Private Sub TxtArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtArticulo.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim alm_id As Integer
        Dim precio As Double
        Dim articulo() As String
        alm_id = cls.buscarDATO("Select loc_id From Locales Where loc_nombre='" & Replace(CboalmacenO.Text, "'", "''") & "'")
        articulo = TxtArticulo.Text.Split("|")
        ' Text without a bar, such as a typed name, leaves the fields unchanged.
        If articulo.Length < 2 Then Exit Sub
        ' A name that itself contains a bar shifts the parts: "A|B|7" puts "B" here, and Val of it
        ' is 0.
        Txtart_id.Text = articulo(1)
        TxtArticulo.Text = articulo(0)

        ' The cost comes from SaldoArticulo for this article in the origin warehouse, which is why
        ' the origin must be chosen first.
        cad = "Select sald_costo From SaldoArticulo Where sald_art_id=" & Val(articulo(1)) & " And sald_alm_id=" & alm_id
        precio = cls.buscarDATO(cad)
        txtcosto.Text = precio
        TxtCantidad.Focus()

    End Sub

    ''' <summary>
    ''' Removes the first selected row. With no selection, or if the row's text cannot be converted,
    ''' the exception is swallowed and the list is unchanged.
    ''' </summary>
    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        Dim articulo, cantidad As Integer
        Dim precio As Double
        Dim Item As New ListViewItem()
        Try
            articulo = Val(lstVdetalle.SelectedItems(0).Text)
            cantidad = lstVdetalle.SelectedItems(0).SubItems(2).Text
            precio = lstVdetalle.SelectedItems(0).SubItems(3).Text
            lstVdetalle.SelectedItems(0).Remove()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lstVdetalle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstVdetalle.SelectedIndexChanged

    End Sub
    Private Sub VerEmpleados()
        cad = "Select emp_id, EmpDatos from V_Empleados where Estado='Activo' Order by 2"
        cls.LlenarCBO2(Me.CboResponsable, cad)
        CboResponsable.ValueMember = "emp_id"
        CboResponsable.DisplayMember = "EmpDatos"
        Dim iRespo As Integer
        iRespo = CboResponsable.FindStringExact(responsable)
        ' With no exact match the combo keeps whatever selection the fill left.
        If iRespo >= 0 Then CboResponsable.SelectedIndex = iRespo
    End Sub
End Class
