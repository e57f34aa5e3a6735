''' <summary>
''' A cash-income entry form. It fills the lookup combo boxes on load and lists the income rows for
''' the chosen cash box and liquidation date, then sums their amounts into a balance. The New,
''' Modify and Delete buttons switch which controls are enabled, and xnew records whether Save
''' inserts a row or updates one. Save turns each combo's text into an id through lookup queries,
''' then either inserts into CAJAGEN (adding a second expense row when a positive difference is
''' entered) or updates the row whose id is in txtid. Selecting a grid row copies its cells into the
''' edit controls, so txtid always holds the id that Modify and Delete act on, and every text value
''' put into SQL passes through SqlTexto.
''' </summary>
Public Class frmCajaingreso
    ''' <summary>
    ''' Set True by regnuevos and False by btnmodificar_Click; btnguardar_Click uses it to choose
    ''' between INSERT and UPDATE.
    ''' </summary>
    Dim xnew As Boolean
    Dim objbd As New clsBd
    ''' <summary>
    ''' Only CboSedes_SelectedIndexChanged uses this field; the other routines declare a local cad
    ''' that hides it.
    ''' </summary>
    Dim cad As String
    Private Sub btnnuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnuevo.Click
        regnuevos()
        habilita()
    End Sub

    Private Sub frmCajaingreso_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cad As String
        ' Setting this raises dtfechaliquida_ValueChanged, which copies the same date into
        ' dtfechaopera.
        dtfechaliquida.Value = Now.Date

        ' Lists only the active cash boxes whose level text contains the text of xnivel, using a
        ' substring LIKE match.
        cad = "Select Caja_Nombre from Cajas Where Caja_estado='Activo' And caja_nivel like '%" & SqlTexto(CStr(xnivel)) & "%' Order by 1"
        objbd.llenarcbo(cbocaja, cad)

        ' Transfer is left out of the income types, and the access level filter here is fixed to
        ' the text 4.
        cad = "Select tping_Nombre from TIPOINGRESO  where tping_Nombre<>'Transferencia' And tping_estado='Activo' And tping_nivelacceso like '%4%'  Order by 1"
        objbd.llenarcbo(cbotipoingreso, cad)

        cad = "Select tipodoc_nombre from TIPODOCUMENTO where tipodoc_nivelacceso like '%4%'  Order by 1"
        objbd.llenarcbo(cbotipodoc, cad)

        cad = "select Distinct (Sede) from v_Sedeccostos order by sede"
        objbd.llenarcbo(CboSedes, cad)

        ' Everything is locked first, and then only the cash box and date are reopened below so
        ' the user can browse existing rows.
        deshabilita()

        If empresa = "TURISMO OBTENIA" Then
            CboSedes.Text = "Santa Catalina"
            CboCCostos.Text = "Obtenia"
        End If

        cbocaja.Enabled = True
        dtfechaliquida.Enabled = True

        btnnuevo.Enabled = True
        btnmodificar.Enabled = False
        btneliminar.Enabled = False
        btnregistros.Enabled = True
        btncerrar.Enabled = True
        btnguardar.Enabled = False

        limpiacontroles()

        VerRegistros()

        ' This repeats the preset from above because limpiacontroles has cleared CboSedes and
        ' CboCCostos in the meantime.
        If empresa = "TURISMO OBTENIA" Then
            CboSedes.Text = "Santa Catalina"
            CboCCostos.Text = "Obtenia"
        End If


    End Sub

    Private Sub btnmodificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodificar.Click
        Dim tipomov As Byte
        If datagrid1.RowCount = 0 Then Exit Sub

        ' Column 11 is the T_Mov alias from the VerRegistros query. Rows with movement type 3
        ' cannot be edited here.
        tipomov = CByte(datagrid1.Item(11, datagrid1.CurrentCell.RowIndex).Value)
        If tipomov = 3 Then
            MsgBox("No Puede Modificar este Registro Pertenece a Tranferencia", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.YesNo, "  M O D I F I C A C I O N   N O   P E R M I T I D A ")
            Exit Sub
        End If

        Panel1.Enabled = True
        btnguardar.Enabled = True
        ' With xnew False, Save builds an UPDATE keyed on the id in txtid, which the grid
        ' selection has set.
        xnew = False
        cbocaja.Focus()
        habilita()

        btnnuevo.Enabled = True
        btnmodificar.Enabled = False
        btneliminar.Enabled = False
        btnregistros.Enabled = True
        btncerrar.Enabled = True
        btnguardar.Enabled = True

    End Sub

    Private Sub btnregistros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnregistros.Click
        VerRegistros()
    End Sub

    Private Sub VerRegistros()
        Dim fecha_op As String
        Dim x_caja As String
        Dim cad As String
        ' Dates are compared as yyyyMMdd strings, so both sides must use this format.
        fecha_op = Format(dtfechaliquida.Value, "yyyyMMdd")
        x_caja = SqlTexto(cbocaja.Text)

        ' tipomov%2 = 1 keeps only odd movement types, such as 1 for income and 3 for transfer.
        ' Type 2 expense rows, including the difference rows written by Save, do not appear. Other
        ' routines read the columns by index, so their order must stay as written.
        cad = "Select id As 'Id',fechaliquida As 'Fecha Liquidación',fechaopera As 'Fecha Operación',caja As 'Caja',TipoIng As 'Ingreso',Subtipo As 'Sub Tipo',ClienteProv As 'Razón Social',TipoDoc As 'Tipo Doc.',NroDoc As 'Número Documento.',Monto As 'Importe',Detalle As 'Detalles' ,Tipomov As 'T_Mov' from V_CAjagen Where tipomov%2 = 1 and caja='" & x_caja & "' And fechaliquida='" & fecha_op & "'"

        objbd.LLenarGridview(datagrid1, cad)

        ' The balance is computed from the grid just filled, so it always matches the rows on
        ' screen.
        calculasaldo()

        ' Column 9 is Importe, the amount.
        datagrid1.Columns(9).DefaultCellStyle.Format = "###,###.00"
        datagrid1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
    End Sub

    Private Sub btnguardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnguardar.Click
        Dim xid As Long
        Dim xid_ing, xid_sub, xid_egreso As Integer
        Dim xid_caja, xid_tipomov, xid_tipodoc As Byte
        Dim c_caja, fecha_op, fecha_liq, x_nrodoc, sql, x_cliprov, x_detalles, cad As String
        Dim id_cc, id_cliprov As Long
        Dim xmonto, xfactor As Double
        c_caja = SqlTexto(cbocaja.Text)
        id_cliprov = 0

        cad = "Select caja_nro From Cajas Where caja_nombre='" & c_caja & "'"
        ' The code is stored in a Byte, so cash-box, movement-type and document-type codes must
        ' fit in 0 to 255.
        xid_caja = objbd.buscarCodigo(cad)    'Codigo de Caja

        xid_tipomov = 1 ''Para ingresos
        fecha_liq = Format(dtfechaliquida.Value, "yyyyMMdd")
        fecha_op = Format(dtfechaopera.Value, "yyyyMMdd")

        cad = "Select tping_id From TipoIngreso Where tping_nombre='" & SqlTexto(cbotipoingreso.Text) & "'"
        xid_ing = objbd.buscarCodigo(cad)    'Codigo de Tipo de ingreso

        xid_egreso = 0

        'Sub Tipo de ingreso
        cad = "Select Subtipo_id From SubTipoMovimientos Where subtipo_Nombre='" & SqlTexto(cbosubtipoingreso.Text) & "'"
        xid_sub = objbd.buscarCodigo(cad)

        x_cliprov = SqlTexto(cborazon.Text)
        x_detalles = SqlTexto(txtdetalles.Text)

        cad = "select cc_id from ccostos where cc_nombre='" & SqlTexto(CboCCostos.Text) & "'"
        id_cc = objbd.buscarCodigo(cad)

        ' Only the cost centre is checked for 0; the other ids are used just as buscarCodigo
        ' returns them.
        If id_cc = 0 Then
            MsgBox("Seleccione Centro de Costo", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.AbortRetryIgnore, "ADVERTENCIA")
            Exit Sub
        End If


        cad = "Select tipodoc_id From TipoDocumento Where tipodoc_nombre='" & SqlTexto(cbotipodoc.Text) & "'"
        xid_tipodoc = objbd.buscarCodigo(cad)   'Codigo de Tipo de Documento de la liquidacion 

        x_nrodoc = SqlTexto(txtdoc.Text)

        ' Val reads the leading number, so "12.5x" gives 12.5 and an empty box gives 0.
        xmonto = Val(txtmonto.Text)

        xfactor = 1
        If xnew = True Then
            cad = "Select max(cajagen_id) From Cajagen"
            ' The new id is derived by generarCodigo from the current maximum cajagen_id.
            xid = objbd.generarCodigo(cad)

            ' VALUES is positional, so the order here must match the CAJAGEN column order.
            sql = "INSERT INTO CAJAGEN  VALUES(" & xid & "," & xid_caja & "," & xid_tipomov & ",'" & fecha_op & "','" & fecha_liq & "'," & xid_ing & "," & xid_egreso & "," & xid_sub & ",'" & x_cliprov & "','" & x_detalles & "'," & xid_tipodoc & ",'" & x_nrodoc & "'," & xmonto & "," & xloc_id & "," & xus_id & "," & id_cliprov & "," & id_cc & "," & xfactor & ")"

            objbd.GuardarDatos(sql)

            ' This replaces the "(Automatico)" placeholder with the id that was just generated.
            txtid.Text = xid


            'Diferencia de Caja
            Dim xmonto_dif As Double
            ' A difference is only recorded for new rows. For example, with an amount of 100 and a
            ' net of 95, TxtDifer shows 5 and a type 2 expense row of 5 is added. That row shares
            ' the dates, document, client and cost centre of the income row.
            xmonto_dif = Val(TxtDifer.Text)
            Dim xid_egreso_dif As Integer
            If xmonto_dif > 0 Then
                xid_tipomov = 2 ''Para registro de egreso


                'Tipo de egreso por la diferencia
                cad = "Select tpegr_id From TipoEgreso Where tpegr_nombre='" & SqlTexto(CboMotDif.Text) & "'"
                xid_egreso_dif = objbd.buscarCodigo(cad)

                ' The expense row carries no income type; its type comes from xid_egreso_dif
                ' instead.
                xid_ing = 0

                cad = "Select max(cajagen_id) From Cajagen"
                xid = objbd.generarCodigo(cad)

                sql = "INSERT INTO CAJAGEN  VALUES(" & xid & "," & xid_caja & "," & xid_tipomov & ",'" & fecha_op & "','" & fecha_liq & "'," & xid_ing & "," & xid_egreso_dif & "," & xid_sub & ",'" & x_cliprov & "','" & x_detalles & "'," & xid_tipodoc & ",'" & x_nrodoc & "'," & xmonto_dif & "," & xloc_id & "," & xus_id & "," & id_cliprov & "," & id_cc & "," & xfactor & ")"

                objbd.GuardarDatos(sql)

            End If

        Else
            ' The update leaves the movement type, expense type, factor, user and local ids as
            ' they are, and any difference in TxtDifer is ignored.
            xid = Val(txtid.Text)
            'Grabacion de Actualizacion 
            sql = "UPDATE cajagen set CAJAGEN_detalle='" & x_detalles & "',"
            sql = sql & "cajagen_monto=" & xmonto & ","
            sql = sql & "cajagen_caja_id=" & xid_caja & ","
            sql = sql & "cajagen_tipodoc_id=" & xid_tipodoc & ","
            sql = sql & "cajagen_cliprov='" & x_cliprov & "',"
            sql = sql & "cajagen_nrodoc='" & x_nrodoc & "',"
            sql = sql & "cajagen_tping_id=" & xid_ing & ", "
            sql = sql & "cajagen_fechaopera='" & fecha_op & "', "
            sql = sql & "cajagen_fechaliquida='" & fecha_liq & "',"
            sql = sql & "cajagen_subtipo_id=" & xid_sub & ","
            sql = sql & "cajagen_cc_id=" & id_cc
            sql = sql & " Where cajagen_id=" & xid

            objbd.GuardarDatos(sql)

        End If

        ' The grid is refreshed and the form goes back to browse mode: fields locked, Save off and
        ' Modify/Delete off until a row is clicked.
        VerRegistros()
        deshabilita()
        cbocaja.Enabled = True
        dtfechaliquida.Enabled = True
        btnnuevo.Enabled = True
        btnmodificar.Enabled = False
        btneliminar.Enabled = False
        btnregistros.Enabled = True
        btncerrar.Enabled = True
        btnguardar.Enabled = False

    End Sub

    Private Sub datagrid1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles datagrid1.CellClick
        ' Modify and Delete only become available after a row is clicked, so they always have a
        ' current row to act on.
        If datagrid1.RowCount = 0 Then Exit Sub
        btnmodificar.Enabled = True
        btneliminar.Enabled = True
        btncerrar.Enabled = True
        btnguardar.Enabled = False
        btnregistros.Enabled = True
    End Sub

    Private Sub datagrid1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles datagrid1.SelectionChanged
        If datagrid1.RowCount = 0 OrElse datagrid1.CurrentCell Is Nothing Then Exit Sub
        ' This also fires when VerRegistros reloads the grid, so the edit fields and txtid follow
        ' whichever row becomes current.
        txtid.Text = datagrid1.Item(0, datagrid1.CurrentCell.RowIndex).Value
        dtfechaliquida.Text = datagrid1.Item(1, datagrid1.CurrentCell.RowIndex).Value
        dtfechaopera.Text = datagrid1.Item(2, datagrid1.CurrentCell.RowIndex).Value
        cbocaja.Text = If(datagrid1.Item(3, datagrid1.CurrentCell.RowIndex).Value.ToString, "")
        cbotipoingreso.Text = If(datagrid1.Item(4, datagrid1.CurrentCell.RowIndex).Value.ToString, "")

        cbosubtipoingreso.Text = If(datagrid1.Item(5, datagrid1.CurrentCell.RowIndex).Value.ToString, "")
        cborazon.Text = If(datagrid1.Item(6, datagrid1.CurrentCell.RowIndex).Value.ToString, "")
        cbotipodoc.Text = If(datagrid1.Item(7, datagrid1.CurrentCell.RowIndex).Value.ToString, "")
        txtdoc.Text = If(datagrid1.Item(8, datagrid1.CurrentCell.RowIndex).Value.ToString, "")

        ' Prefixing "0" makes an empty cell give 0; a cell of "150.5" becomes "0150.5", which Val
        ' reads as 150.5.
        txtmonto.Text = Val(0 & datagrid1.Item(9, datagrid1.CurrentCell.RowIndex).Value.ToString)
        txtdetalles.Text = If(datagrid1.Item(10, datagrid1.CurrentCell.RowIndex).Value.ToString, "")

    End Sub

    Private Sub btneliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btneliminar.Click
        Dim x As VariantType
        Dim xid As Long
        Dim sql As String
        Dim tipomov As Byte
        If datagrid1.RowCount = 0 OrElse datagrid1.CurrentCell Is Nothing Then Exit Sub

        ' This is the same transfer guard used by btnmodificar_Click, read from the T_Mov column.
        tipomov = CByte(datagrid1.Item(11, datagrid1.CurrentCell.RowIndex).Value)

        Try
            If tipomov = 3 Then
                MsgBox("No Puede Modificar este Registro Pertenece a Tranferencia", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.YesNo, "  M O D I F I C A C I O N   N O   P E R M I T I D A ")
                Exit Sub
            End If

            x = MsgBox("Esta seguro de eliminar el registro ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, " A D V E R T E N C I A ")
            If x = MsgBoxResult.Yes Then
                ' The id comes from txtid, which SelectionChanged keeps in step with the current
                ' grid row.
                xid = Val(txtid.Text)

                sql = "DELETE CAJAGEN WHERE CAJAGEN_ID=" & xid
                objbd.actualizaDato(sql)
            End If

        Catch ex As Exception
            ' Any error is only shown, and the grid is still refreshed below.
            MsgBox(ex.ToString)
        End Try
        VerRegistros()
        deshabilita()
        cbocaja.Enabled = True
        dtfechaliquida.Enabled = True
        btnnuevo.Enabled = True
        btnmodificar.Enabled = False
        btneliminar.Enabled = False
        btnregistros.Enabled = True
        btncerrar.Enabled = True
        btnguardar.Enabled = False

    End Sub

    Private Sub btncerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncerrar.Click
        Me.Dispose()
        Me.Close()

    End Sub

    Private Sub cbotipoingreso_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbotipoingreso.SelectedIndexChanged
        Dim xtipo, c_razon, cad As String
        Dim xcod_tipo As Integer
        xtipo = SqlTexto(cbotipoingreso.Text)

        ' The client list offers names already used in earlier movements of the selected income
        ' type.
        c_razon = "Select distinct clienteprov from v_cajagen where TipoIng='" & xtipo & "'"

        objbd.llenarcbo(cborazon, c_razon)

        cad = "select tping_id from tipoingreso where tping_Nombre='" & xtipo & "'"

        cbosubtipoingreso.Text = ""

        xcod_tipo = objbd.buscarCodigo(cad)

        ' Subtypes are linked by subtipo_movi_id to the income type id found just above.
        cad = "Select subtipo_Nombre From SubTipomovimientos Where subtipo_movi_id=" & xcod_tipo & " and subtipo_estado='Activo'  Order by 1"
        objbd.llenarcbo(cbosubtipoingreso, cad)
        ' When a type has no subtypes, Save then looks up a subtype named "Ninguno".
        If cbosubtipoingreso.Items.Count = 0 Then cbosubtipoingreso.Text = "Ninguno"

    End Sub

    Private Sub calculasaldo()
        Dim C As Integer = 9
        Dim f As Integer = 9
        Dim i As Integer = 9

        Dim x, xnroitem As Integer
        Dim x_num As Double
        x = 0
        ' Every grid row is summed, and the grid holds only the rows loaded by VerRegistros.
        xnroitem = datagrid1.Rows.Count
        x_num = 0
        For x = 0 To xnroitem - 1
            ' For example, rows of 100 and 50.25 add up to 150.25.
            x_num = x_num + Val(datagrid1.Rows(x).Cells(C).Value.ToString)
        Next

        ' The result is shown with two decimals, a leading zero and digit grouping.
        txtsaldo.Text = FormatNumber(x_num, 2, , TriState.True, TriState.True)

    End Sub
    ''' <summary>
    ''' This locks every edit control; callers then re-enable the cash box and date themselves to
    ''' stay in browse mode.
    ''' </summary>
    Private Sub deshabilita()
        txtid.Enabled = False
        dtfechaliquida.Enabled = False
        dtfechaopera.Enabled = False
        cbocaja.Enabled = False
        cbotipoingreso.Enabled = False
        cbosubtipoingreso.Enabled = False
        cborazon.Enabled = False
        cbotipodoc.Enabled = False
        txtdoc.Enabled = False
        CboSedes.Enabled = False
        CboCCostos.Enabled = False
        txtmonto.Enabled = False
        txtdetalles.Enabled = False
        TxtNeto.Enabled = False
        TxtDifer.Enabled = False
        CboMotDif.Enabled = False
    End Sub

    ''' <summary>
    ''' This enables the same set of controls that deshabilita disables.
    ''' </summary>
    Private Sub habilita()
        txtid.Enabled = True
        dtfechaliquida.Enabled = True
        dtfechaopera.Enabled = True
        cbocaja.Enabled = True
        cbotipoingreso.Enabled = True
        cbosubtipoingreso.Enabled = True
        cborazon.Enabled = True
        cbotipodoc.Enabled = True
        txtdoc.Enabled = True
        txtmonto.Enabled = True
        txtdetalles.Enabled = True
        TxtNeto.Enabled = True
        TxtDifer.Enabled = True
        CboMotDif.Enabled = True
        CboSedes.Enabled = True
        CboCCostos.Enabled = True
    End Sub

    Private Sub cbocaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbocaja.Click
        ' Changing the cash box makes the current selection stale, so row actions stay off until a
        ' row is clicked again.
        btneliminar.Enabled = False
        btnmodificar.Enabled = False
    End Sub

    Private Sub regnuevos()

        ' txtid is set before limpiacontroles because that routine does not clear txtid.
        txtid.Text = "(Automatico)"
        limpiacontroles()
        xnew = True

        btnguardar.Enabled = True
        cbocaja.Focus()

        btnguardar.Enabled = True
        btnmodificar.Enabled = False
        btneliminar.Enabled = False
        btnregistros.Enabled = True
        btnnuevo.Enabled = True

    End Sub

    ''' <summary>
    ''' The cash box, both dates, txtid and TxtNeto are kept. Clearing TxtDifer fires its handler,
    ''' which sets TxtNeto from the amount.
    ''' </summary>
    Private Sub limpiacontroles()

        cbotipoingreso.Text = ""
        cbotipodoc.Text = ""
        cbosubtipoingreso.Text = ""
        cborazon.Text = ""
        txtdoc.Text = ""
        CboSedes.Text = ""
        CboCCostos.Text = ""
        txtmonto.Text = ""
        txtdetalles.Text = ""
        TxtDifer.Text = ""

    End Sub

    Private Sub dtfechaliquida_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtfechaliquida.ValueChanged
        ' The operation date follows the liquidation date. When a row is selected, the row's own
        ' operation date is written afterwards and wins.
        dtfechaopera.Value = dtfechaliquida.Value
    End Sub

    Private Sub cbocaja_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbocaja.SelectedIndexChanged

    End Sub

    Private Sub TxtNeto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNeto.TextChanged
        ' The net and the difference each recompute the other from the amount. For example, an
        ' amount of 100 and a net typed as 95 give a difference of 5, which then sets the net back
        ' to 95. The loop stops once the recomputed text matches what is already there.
        TxtDifer.Text = Val(txtmonto.Text) - Val(TxtNeto.Text)
    End Sub

    Private Sub TxtDifer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDifer.TextChanged
        TxtNeto.Text = Val(txtmonto.Text) - Val(TxtDifer.Text)
    End Sub

    Private Sub cborazon_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cborazon.SelectedIndexChanged

    End Sub

    Private Sub cborazon_TextChanged(sender As Object, e As EventArgs) Handles cborazon.TextChanged

    End Sub

    Private Sub txtmonto_TextChanged(sender As Object, e As EventArgs) Handles txtmonto.TextChanged

    End Sub

    Private Sub cbocede_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboCCostos.SelectedIndexChanged

    End Sub

    Private Sub CboSedes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboSedes.SelectedIndexChanged
        Dim xid_sede As String
        xid_sede = SqlTexto(CboSedes.Text)
        ' The cost-centre list is emptied before it is refilled, so only the centres of the chosen
        ' site remain.
        CboCCostos.Items.Clear()
        CboCCostos.Text = ""
        cad = "Select CCostos from V_SedeCCostos where Sede='" & xid_sede & "'"
        objbd.llenarcbo(CboCCostos, cad)


    End Sub

    Private Function SqlTexto(ByVal valor As String) As String
        ' Nothing is treated as empty, and each single quote is doubled, so "it's" becomes "it''s"
        ' inside a SQL string literal.
        Return If(valor, "").Replace("'", "''")
    End Function
End Class
