''' <summary>
''' Records and edits cash expense entries in the Cajagen table, each with an optional
''' GastosporRendir companion row when the expense type is "Por Rendir". On load the combos are
''' filled from lookup tables. Choosing a class refilters the type and rubro lists, and choosing a
''' type either fills the razón and aplica lists or shows the rendir panels. The grid lists the
''' even-TipoMov rows of the selected caja for the chosen liquidation date, and selecting a row
''' copies its cells back into the editors and loads its companion into datagrid2. The Nuevo and
''' Modificar buttons set xnew, which btnguardar_Click reads to choose between INSERT and UPDATE,
''' while habilita and deshabilita switch the editors on and off between those steps.
''' </summary>
Public Class frmCajaegreso
    ''' <summary>
    ''' True after Nuevo and False after Modificar; btnguardar_Click uses it to choose between
    ''' inserting a new row and updating the row whose id is in txtid.
    ''' </summary>
    Dim xnew As Boolean
    Dim clsbd As New clsBd
    ''' <summary>
    ''' Mirrors chkliquidado through its CheckedChanged handler. Only the insert path of
    ''' btnguardar_Click reads it, to run the liquidation updates.
    ''' </summary>
    Dim liquida As Boolean
    ''' <summary>
    ''' Written as-is into the 16th value of the Cajagen insert; nothing in this class assigns it,
    ''' so it stays 0 unless set from outside the form.
    ''' </summary>
    Public refTraslado As Long = 0
    ''' <summary>
    ''' Holds the cost-center query built in CboSedes_SelectedIndexChanged.
    ''' </summary>
    Dim cad As String

    Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click
        nuevodat()

        ' The preset sede and cost center are applied after nuevodat because nuevodat blanks both
        ' combos.
        If empresa = "EMPRESA MODELO" Then
            CboSedes.Text = "Santa Catalina"
            CboCCostos.Text = "Modelo"
        End If
    End Sub
    ''' <summary>
    ''' Blanks every editor and enables them for a new entry. txtid shows a placeholder because the
    ''' real id is only produced at save time, and xnew is set so the next save inserts.
    ''' </summary>
    Sub nuevodat()

        pnlrendir1.Visible = False
        pnlrendir2.Visible = False
        lblnotas.Visible = False
        txtnotas.Visible = False
        txtid.Text = "(Automatico)"

        cbotipoegreso.Text = ""
        CboClase.Text = "Todos"
        cbotipodoc.Text = ""
        cboaplica.Text = ""
        txtdoc.Text = ""
        txtmonto.Text = ""
        txtdetalles.Text = ""
        cborazon.Text = ""
        cborubro.Text = ""
        cboabono.Text = ""
        cboresponsable.Text = ""
        CboCCostos.Text = ""
        CboSedes.Text = ""
        txtnotas.Text = ""

        chkliquidado.Checked = False
        xnew = True
        btnguardar.Enabled = True


        cbocaja.Focus()
        ' habilita also unchecks chkliquidado, which clears liquida through
        ' chkliquidado_CheckedChanged, so a new entry never starts as liquidated.
        habilita()
        btnguardar.Enabled = True
        btnmodificar.Enabled = False
        btneliminar.Enabled = False
        btnregistros.Enabled = True
        btnnuevo.Enabled = True

    End Sub
    ''' <summary>
    ''' Editors start disabled and stay so until Nuevo or Modificar; only the caja and date pickers
    ''' are usable for browsing.
    ''' </summary>
    Private Sub frmCajaegreso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sql As String
        deshabilita()

        ' Only active cajas are listed, and only those whose caja_nivel text contains the xnivel
        ' text as a substring.
        sql = "Select Caja_Nombre from Cajas Where Caja_estado='Activo' And caja_nivel like '%" & xnivel & "%' Order by 1"
        clsbd.llenarcbo(cbocaja, sql)

        ' Types and document types are limited to rows whose access-level text contains 4.
        sql = "Select tpegr_Nombre from TIPOEGRESO where tpegr_estado='Activo' And tpegr_nivelacceso like '%4%' Order by 1"
        clsbd.llenarcbo(cbotipoegreso, sql)

        sql = "Select tipodoc_nombre from TIPODOCUMENTO where tipodoc_nivelacceso like '%4%'  Order by 1"
        clsbd.llenarcbo(cbotipodoc, sql)

        ' Only distinct sede names are loaded here; the cost-center list is filled later, per
        ' sede, by CboSedes_SelectedIndexChanged.
        sql = "select Distinct (Sede) from v_Sedeccostos order by sede"
        clsbd.llenarcbo(CboSedes, sql)

        sql = "select clasegr_nombre from CLASEGRESO"
        clsbd.llenarcbo(CboClase, sql)

        If empresa = "EMPRESA MODELO" Then
            CboSedes.Text = "Santa Catalina"
            CboCCostos.Text = "Modelo"
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, and turns Nothing
    ''' into an empty string. For example, it's becomes it''s.
    ''' </summary>
    Private Function SqlTexto(valor As String) As String
        Return If(valor, "").Replace("'", "''")
    End Function

    Private Sub btnmodificar_Click(sender As Object, e As EventArgs) Handles btnmodificar.Click
        Dim sql As String
        Dim xtipo As Byte
        If datagrid1.RowCount = 0 Then Exit Sub
        ' Column 11 is TipoMov in the VerRegistros query; rows with value 4 are refused before any
        ' editor is unlocked.
        xtipo = datagrid1.Item(11, datagrid1.CurrentCell.RowIndex).Value
        If xtipo = 4 Then
            MsgBox("No Puede Modificar este Registro Pertenece a Tranferencia", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.YesNo,
                    "  M O D I F I C A C I O N   N O   P E R M I T I D A ")
            Exit Sub
        End If
        Panel1.Enabled = True

        btnguardar.Enabled = True
        ' With xnew False, the next save updates the Cajagen row whose id was copied into txtid by
        ' the selection handler.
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

    Private Sub btnregistros_Click(sender As Object, e As EventArgs) Handles btnregistros.Click
        VerRegistros()
    End Sub
    ''' <summary>
    ''' Fills datagrid1 from V_CAjagen for the caja and liquidation date now selected, then totals
    ''' the amounts into txtsaldo.
    ''' </summary>
    Private Sub VerRegistros()
        Dim sql As String
        Dim xfecha As String
        Dim xnombre As String
        ' The date is passed as eight-digit year-month-day text with no separators, which is the
        ' form compared with fechaliquida.
        xfecha = Format(dtfechaliquida.Value, "yyyyMMdd")
        xnombre = SqlTexto(cbocaja.Text)
        ' tipomov%2 = 0 keeps only even TipoMov values. The column order here is what the other
        ' handlers index by number: 0 id, 9 amount, 11 TipoMov, 12 cost center, 13 class.
        sql = "Select id As 'Id',fechaliquida As 'Fecha Liquidación',fechaopera As 'Fecha Operación',caja As 'Caja',TipoEgr As 'Egreso',Subtipo As 'Sub Tipo',ClienteProv As 'Razón Social',TipoDoc As 'Tipo Documento',NroDoc As 'Número Documento',Monto As 'Importe',Detalle As 'Detalles',Tipomov As 'TipoMov' ,cede As 'C.Costo',clasegr as 'Clase' from V_CAjagen Where tipomov%2 = 0 and caja='" & xnombre & "' And fechaliquida='" & xfecha & "'"
        clsbd.LLenarGridview(datagrid1, sql)
        ' calculasaldo reads column 9 of the grid, so it must run after the grid is filled.
        calculasaldo()
        datagrid1.Columns(9).DefaultCellStyle.Format = "###,###.00"
        datagrid1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
    End Sub
    ''' <summary>
    ''' Resolves the combo names to ids and stops if no cost center matches. It then inserts or
    ''' updates the Cajagen row and its GastosporRendir companion, and finally refreshes the grid
    ''' and locks the editors.
    ''' </summary>
    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        Dim sql, xrazon, xabono, xresponsable As String
        Dim xrubro As Integer
        Dim xid, AIdProv As Long
        Dim codcaja As Byte
        Dim xtipo As Byte
        Dim IdProv As Integer
        Dim xfechalipuida, xfechaopera As String
        Dim xcc As Long
        Dim xdetalle As String
        Dim xmonto, xcambio As Double
        Dim xnombre As String
        Dim xtipodoc As Byte
        Dim xliqui As String
        Dim xnrodoc As String

        Dim xclaseegreso As String

        Dim clase As Integer
        Dim subtipo As Integer
        Dim tipoEgresoId As Integer
        Dim rubro As Integer
        Dim aplica As Integer

        Dim xnotas As String

        xnombre = SqlTexto(cbocaja.Text)
        sql = "Select caja_nro From Cajas Where caja_nombre='" & xnombre & "'"
        codcaja = clsbd.buscarCodigo(sql)
        ' Each new row is inserted with type 2, an even value, so it passes the tipomov%2 = 0
        ' filter in VerRegistros and shows up after the refresh.
        xtipo = 2
        xfechalipuida = Format(dtfechaliquida.Value, "yyyyMMdd")
        xfechaopera = Format(dtfechaopera.Value, "yyyyMMdd")
        ' The class id is resolved first because the egreso type lookup below is scoped to that
        ' class. A type name that exists under another class gives 0. With no matching class the
        ' type is looked up by name alone, as the unfiltered list offers every type.
        sql = "Select Clasegr_id  From CLASEGRESO where Clasegr_nombre='" & SqlTexto(CboClase.Text.Trim) & "'"
        clase = clsbd.buscarCodigo(sql)
        sql = "Select tpegr_id From TipoEgreso Where  tpegr_clasegr_id=" & clase & " and tpegr_nombre='" & SqlTexto(cbotipoegreso.Text) & "'"
        If clase = 0 Then sql = "Select tpegr_id From TipoEgreso Where tpegr_nombre='" & SqlTexto(cbotipoegreso.Text) & "'"
        subtipo = 0
        ' The tpegr id is stored as the Cajagen type and copied to rubro, while subtipo is always
        ' written as 0.
        tipoEgresoId = clsbd.buscarCodigo(sql)
        rubro = tipoEgresoId
        ' The aplica text is looked up by name, including the Ninguno text set when a type has no
        ' subtypes.
        sql = "Select Subtipo_id From SubTipoMovimientos Where subtipo_Nombre='" & SqlTexto(cboaplica.Text) & "'"
        aplica = clsbd.buscarCodigo(sql)
        xrazon = SqlTexto(cborazon.Text)
        xdetalle = SqlTexto(txtdetalles.Text)
        xabono = SqlTexto(cboabono.Text)
        xresponsable = SqlTexto(cboresponsable.Text)
        xnotas = SqlTexto(txtnotas.Text)


        ' Kept unescaped because it is only compared with "Por Rendir" and never placed in SQL.
        xclaseegreso = cbotipoegreso.Text
        'Centro de Costos

        sql = "select cc_id from ccostos where cc_nombre='" & SqlTexto(CboCCostos.Text) & "'"
        xcc = clsbd.buscarCodigo(sql)

        ' A zero id means no cost center matched the name, so the save stops before anything is
        ' written.
        If xcc = 0 Then
            MsgBox("Seleccione Centro de Costo", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.YesNo + MsgBoxStyle.Information, "ADVERTENCIA")
            Exit Sub
        End If

        sql = "Select tipodoc_id From TipoDocumento Where tipodoc_nombre='" & SqlTexto(cbotipodoc.Text) & "'"
        xtipodoc = clsbd.buscarCodigo(sql)
        ' The SI/NO text is stored in GasRendir_liquidado and is tested again in the update path.
        If chkliquidado.Checked = True Then
            xliqui = "SI"
        Else
            xliqui = "NO"
        End If
        xnrodoc = SqlTexto(txtdoc.Text)
        ' Val reads the leading number and stops at the first character it cannot parse:
        ' "1,250.00" gives 1, and an empty box gives 0.
        xmonto = Val(txtmonto.Text)

        ' The exchange value is fixed at 1 for every row this form writes.
        xcambio = 1

        If xnew Then
            ' The new id is produced by clsbd.generarCodigo from the current maximum cajagen_id.
            sql = "Select max(cajagen_id) From Cajagen"
            xid = clsbd.generarCodigo(sql)
            ' This is a positional INSERT, so the 18 values must follow the Cajagen column order:
            ' subtipo 6th, type 7th, aplica 8th, refTraslado 16th, cost center 17th and exchange
            ' 18th.
            sql = "INSERT INTO CAJAGEN  VALUES(" & xid & "," & codcaja & "," & xtipo & ",'" + xfechaopera + "','" + xfechalipuida + "'," & subtipo & "," & tipoEgresoId & "," & aplica & ",'" & xrazon & "','" & xdetalle & "'," & xtipodoc & ",'" & xnrodoc & "'," & xmonto & "," & xloc_id & "," & xus_id & "," + refTraslado.ToString + "," & xcc & "," & xcambio & ")"
            clsbd.GuardarDatos(sql)
            ' txtid now holds the new Cajagen id; the liquidation step below reads it back from
            ' here.
            txtid.Text = xid

            ' For Por Rendir, a companion row is inserted that points to the new Cajagen id, with
            ' the rubro taken from cborubro.
            If xclaseegreso = "Por Rendir" Then
                sql = "Select tpegr_id From TipoEgreso Where tpegr_nombre='" & SqlTexto(cborubro.Text) & "'"
                xrubro = clsbd.buscarCodigo(sql)
                rubro = xrubro
                ' AIdProv keeps the Cajagen id because xid is reused below for the new
                ' GastosporRendir id.
                AIdProv = xid
                sql = "Select max(gasrendir_id) From GastosporRendir"
                xid = clsbd.generarCodigo(sql)
                sql = "INSERT INTO GastosporRendir  VALUES(" & xid & "," & AIdProv & "," & xrubro & ",'" & xabono & "','" & xresponsable & "'," & xcc & ",'" & xliqui & "','" & xnotas & "')"
                clsbd.GuardarDatos(sql)
            End If

            ' When liquidado was checked, the row just inserted is rewritten. The detail gains the
            ' responsible and notes, cliprov takes the abono value and the type becomes the rubro
            ' id, and then the companion is marked SI.
            If liquida = True Then
                xliqui = "SI"
                ' xid is reloaded from txtid because the Por Rendir branch may have overwritten it
                ' with the GastosporRendir id.
                xid = Val(txtid.Text)
                sql = "UPDATE cajagen set CAJAGEN_detalle='" & xdetalle & " Responsable: " & xresponsable & " Notas: " & xnotas & "',cajagen_monto=" & xmonto & ",cajagen_caja_id=" & codcaja & ",cajagen_tipodoc_id=" & xtipodoc & ",cajagen_cliprov='" & xabono & "',cajagen_nrodoc='" & xnrodoc & "',cajagen_tpegr_id=" & xrubro & ",cajagen_subtipo_id=" & aplica & ", cajagen_fechaopera='" & xfechaopera & "', cajagen_fechaliquida='" & xfechalipuida & "',cajagen_cc_id=" & xcc
                sql = sql & " Where cajagen_id=" & xid
                clsbd.GuardarDatos(sql)

                sql = "UPDATE GastosporRendir set GasRendir_liquidado='" & xliqui & "'"
                sql = sql & " Where GasRendir_cajagen_id=" & xid
                clsbd.GuardarDatos(sql)
            End If

            ' When the form was opened for a provision, the ProvisionPagos row whose id is in
            ' lblidprov is updated. prov_fecha takes the liquidation date and prov_fechavence the
            ' operation date, along with the concept, document, class and rubro.
            If LblOrigen.Text = "PROVISION" Then
                IdProv = Val(lblidprov.Text)

                sql = "UPDATE ProvisionPagos SET prov_fecha='" & xfechalipuida & "'"
                sql = sql & ", prov_fechavence='" & xfechaopera & "'"
                sql = sql & ", prov_concepto='" & xdetalle & "'"
                sql = sql & ", prov_tpdoc_id=" & xtipodoc
                sql = sql & ", prov_nrodoc='" & xnrodoc & "'"
                sql = sql & ", prov_clasegr_id=" & clase
                sql = sql & ", prov_tipoegr_id=" & rubro
                sql = sql & " WHERE PROV_ID=" & IdProv
                clsbd.actualizaDato(sql)

            End If
        Else
            ' Update path: the row in txtid is rewritten. Here rubro still equals the type id
            ' resolved above, so the type column keeps the selected egreso type.
            xid = Val(txtid.Text)
            sql = "UPDATE cajagen set CAJAGEN_detalle='" & xdetalle & "',cajagen_monto=" & xmonto & ",cajagen_caja_id=" & codcaja & ",cajagen_tipodoc_id=" & xtipodoc & ",cajagen_cliprov='" & xrazon & "',cajagen_nrodoc='" & xnrodoc & "',cajagen_tpegr_id=" & rubro & ",cajagen_subtipo_id=" & aplica & ", cajagen_fechaopera='" & xfechaopera & "', cajagen_fechaliquida='" & xfechalipuida & "',cajagen_cc_id=" & xcc
            sql = sql & " Where cajagen_id=" & xid
            clsbd.GuardarDatos(sql)
            ' For Por Rendir, the companion row is updated if one exists, and otherwise a new one
            ' is created pointing to this Cajagen id.
            If xclaseegreso = "Por Rendir" Then
                sql = "Select tpegr_id From TipoEgreso Where tpegr_nombre='" & SqlTexto(cborubro.Text) & "'"
                xrubro = clsbd.buscarCodigo(sql)
                AIdProv = xid

                sql = "Select gasrendir_id from GastosporRendir WHERE GasRendir_cajagen_id =" & xid
                ' A nonzero id means a companion already exists. Either branch only builds the
                ' statement, and the single GuardarDatos call after End If runs it.
                If clsbd.buscarCodigo(sql) <> 0 Then
                    sql = "UPDATE GastosporRendir set GasRendir_tpegr_id=" & xrubro & ",GasRendir_Abonoa='" & xabono & "',GasRendir_Responsable='" & xresponsable & "',GasRendir_cc_id=" & xcc & ",GasRendir_liquidado='" & xliqui & "',GasRendir_notas='" & xnotas & "'"
                    sql = sql & " Where GasRendir_cajagen_id=" & xid
                Else
                    sql = "Select max(gasrendir_id) From GastosporRendir"
                    xid = clsbd.generarCodigo(sql)
                    sql = "INSERT INTO GastosporRendir  VALUES(" & xid & "," & AIdProv & "," & xrubro & ",'" & xabono & "','" & xresponsable & "'," & xcc & ",'" & xliqui & "','" & xnotas & "')"
                End If
                clsbd.GuardarDatos(sql)
                ' Once liquidated, the Cajagen row takes the rubro's type id in place of the Por
                ' Rendir type.
                If xliqui = "SI" Then
                    sql = "UPDATE cajagen set cajagen_tpegr_id=" & xrubro
                    sql = sql & " Where cajagen_id=" & AIdProv
                    clsbd.GuardarDatos(sql)
                End If

            End If

        End If
        ' Only the caja and date pickers are re-enabled, returning the form to browsing;
        ' deshabilita at the end locks the other editors.
        cbocaja.Enabled = True
        dtfechaliquida.Enabled = True

        btnnuevo.Enabled = True
        btnmodificar.Enabled = False
        btneliminar.Enabled = False
        btnregistros.Enabled = True
        btncerrar.Enabled = True
        btnguardar.Enabled = False
        pnlrendir1.Visible = False
        pnlrendir2.Visible = False
        lblnotas.Visible = False
        txtnotas.Visible = False
        Chknorinde.Visible = False
        VerRegistros()
        deshabilita()


    End Sub
    ''' <summary>
    ''' Enables modify and delete for the clicked row, and shows the rendir panels when the type
    ''' combo currently reads Por Rendir.
    ''' </summary>
    Private Sub datagrid1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles datagrid1.CellClick
        If datagrid1.RowCount = 0 Then Exit Sub
        btnmodificar.Enabled = True
        btneliminar.Enabled = True
        btncerrar.Enabled = True
        btnguardar.Enabled = False
        btnregistros.Enabled = True

        Dim xegreso As String
        xegreso = cbotipoegreso.Text
        If xegreso = "Por Rendir" Then
            pnlrendir1.Visible = True
            pnlrendir2.Visible = True
        End If


    End Sub
    ''' <summary>
    ''' Copies the current grid row into the editors by column index, matching the column order of
    ''' the VerRegistros query. It then loads any companion GastosporRendir row into datagrid2 and
    ''' the rendir fields.
    ''' </summary>
    Private Sub datagrid1_SelectionChanged(sender As Object, e As EventArgs) Handles datagrid1.SelectionChanged
        Dim sql As String

        If datagrid1.RowCount = 0 OrElse datagrid1.CurrentCell Is Nothing Then Exit Sub
        ' Prefixing 0 gives Val a digit even for an empty cell: "" becomes "0" and gives 0, while
        ' "57" becomes "057" and gives 57.
        txtid.Text = Val(0 & datagrid1.Item(0, datagrid1.CurrentCell.RowIndex).Value.ToString)
        dtfechaliquida.Text = datagrid1.Item(1, datagrid1.CurrentCell.RowIndex).Value
        dtfechaopera.Text = datagrid1.Item(2, datagrid1.CurrentCell.RowIndex).Value

        cbocaja.Text = datagrid1.Item(3, datagrid1.CurrentCell.RowIndex).Value.ToString & ""
        ' The class is set before the type because a change of class can refill and blank the type
        ' combo.
        CboClase.Text = datagrid1.Item(13, datagrid1.CurrentCell.RowIndex).Value.ToString & ""
        cbotipoegreso.Text = datagrid1.Item(4, datagrid1.CurrentCell.RowIndex).Value.ToString & ""

        cboaplica.Text = datagrid1.Item(5, datagrid1.CurrentCell.RowIndex).Value.ToString & ""
        cborazon.Text = datagrid1.Item(6, datagrid1.CurrentCell.RowIndex).Value.ToString & ""
        cbotipodoc.Text = datagrid1.Item(7, datagrid1.CurrentCell.RowIndex).Value.ToString & ""
        txtdoc.Text = datagrid1.Item(8, datagrid1.CurrentCell.RowIndex).Value.ToString & ""
        txtmonto.Text = Val(0 & datagrid1.Item(9, datagrid1.CurrentCell.RowIndex).Value.ToString)
        txtdetalles.Text = datagrid1.Item(10, datagrid1.CurrentCell.RowIndex).Value.ToString & ""
        CboCCostos.Text = datagrid1.Item(12, datagrid1.CurrentCell.RowIndex).Value.ToString & ""

        ' For types other than Por Rendir, the rendir fields and the cost-center combo are locked,
        ' so they show the row's values without allowing edits.
        If cbotipoegreso.Text <> "Por Rendir" Then
            cborubro.Enabled = False
            cboabono.Enabled = False
            cboresponsable.Enabled = False
            CboCCostos.Enabled = False
            chkliquidado.Enabled = False
            txtnotas.Enabled = False
        Else
            ' A zero id means no companion row, so the rendir fields are cleared rather than
            ' keeping the previous row's values.
            sql = "Select GasRendir_id from GastosporRendir where GasRendir_cajagen_id =" & txtid.Text
            If clsbd.buscarCodigo(sql) <> 0 Then
            Else
                cborubro.Text = ""
                cboabono.Text = ""
                cboresponsable.Text = ""
                txtnotas.Text = ""
            End If
        End If

        sql = "Select GASRENDIR_CAJAGEN_ID from gastosporrendir where GASRENDIR_CAJAGEN_ID=" & txtid.Text
        If clsbd.buscarCodigo(sql) <> 0 Then
            ' If the companion is already liquidated, the panels stay hidden; while it is pending,
            ' they are shown.
            sql = "Select GASRENDIR_CAJAGEN_ID from gastosporrendir where GASRENDIR_CAJAGEN_ID=" & txtid.Text & "and gasrendir_liquidado='SI'"
            If clsbd.buscarCodigo(sql) <> 0 Then
                pnlrendir1.Visible = False
                pnlrendir2.Visible = False
            Else
                pnlrendir1.Visible = True
                pnlrendir2.Visible = True
            End If
            datagrid2.Visible = True
            Chknorinde.Visible = False
            ' The companion is loaded into datagrid2 and its cells are copied by index: 2 type, 3
            ' abono, 4 responsable, 5 cost center, 7 notes.
            sql = "SELECT GasRendir_Id As ID, id AS ID_CajaGen, TipoEgr AS Egreso,GasRendir_Abonoa AS Abono_A,GasRendir_Responsable AS Responsable,cc_nombre AS CEDE, GasRendir_liquidado AS Liquidado, GasRendir_notas AS Notas  FROM V_GASTOSPORRENDIR where id=" & txtid.Text
            clsbd.LLenarGridview(datagrid2, sql)
            cborubro.Text = datagrid2.Item(2, datagrid2.CurrentCell.RowIndex).Value.ToString & ""
            cboabono.Text = datagrid2.Item(3, datagrid2.CurrentCell.RowIndex).Value.ToString & ""
            cboresponsable.Text = datagrid2.Item(4, datagrid2.CurrentCell.RowIndex).Value.ToString & ""
            CboCCostos.Text = datagrid2.Item(5, datagrid2.CurrentCell.RowIndex).Value.ToString & ""
            txtnotas.Text = datagrid2.Item(7, datagrid2.CurrentCell.RowIndex).Value.ToString & ""

        Else
            datagrid2.Visible = False
            pnlrendir1.Visible = False
            pnlrendir2.Visible = False
        End If
    End Sub

    Private Sub btneliminar_Click(sender As Object, e As EventArgs) Handles btneliminar.Click
        Dim sql As String
        Dim xtipo As Byte
        If datagrid1.RowCount = 0 Then Exit Sub
        ' Column 11 is TipoMov. Rows with value 4 are refused here, as in the modify handler.
        xtipo = datagrid1.Item(11, datagrid1.CurrentCell.RowIndex).Value
        If xtipo = 4 Then
            MsgBox("No Puede Modificar este Registro Pertenece a Tranferencia", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.YesNo,
                    "  M O D I F I C A C I O N   N O   P E R M I T I D A ")
        Else
            Try
                Dim result As MsgBoxResult
                result = MsgBox("Esta seguro de eliminar el registro ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, " A D V E R T E N C I A ")
                If result = vbYes Then
                    Dim xid As Long
                    xid = Val(txtid.Text)
                    'eliminamos
                    sql = "DELETE GASTOSPORRENDIR WHERE GASRENDIR_CAJAGEN_ID=" & xid
                    clsbd.actualizaDato(sql)

                    sql = "DELETE CAJAGEN WHERE CAJAGEN_ID=" & xid
                    clsbd.actualizaDato(sql)
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        ' The grid is refreshed and the form returns to browsing whether the row was deleted,
        ' refused or kept.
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

    Private Sub bntcerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        MyBase.Dispose()
        Close()
    End Sub
    ''' <summary>
    ''' Unlocks the entry fields. It also unchecks chkliquidado, which resets liquida through its
    ''' CheckedChanged handler.
    ''' </summary>
    Private Sub habilita()
        txtid.Enabled = True
        cbotipoegreso.Enabled = True
        CboClase.Enabled = True
        cboaplica.Enabled = True
        cborazon.Enabled = True
        cbotipodoc.Enabled = True
        txtdoc.Enabled = True
        txtmonto.Enabled = True
        txtdetalles.Enabled = True
        btnguardar.Enabled = True
        cborubro.Enabled = True
        cboabono.Enabled = True
        cboresponsable.Enabled = True
        CboCCostos.Enabled = True
        CboSedes.Enabled = True
        chkliquidado.Enabled = True
        txtnotas.Enabled = True
        chkliquidado.Checked = False
    End Sub
    ''' <summary>
    ''' cbocaja and dtfechaliquida are not touched, so they stay usable for choosing which records
    ''' to list.
    ''' </summary>
    Private Sub deshabilita()
        txtid.Enabled = False
        cbotipoegreso.Enabled = False
        CboClase.Enabled = False
        cboaplica.Enabled = False
        cborazon.Enabled = False
        cbotipodoc.Enabled = False
        txtdoc.Enabled = False
        txtmonto.Enabled = False
        txtdetalles.Enabled = False
        btnguardar.Enabled = False
        cborubro.Enabled = False
        cboabono.Enabled = False
        cboresponsable.Enabled = False
        CboCCostos.Enabled = False
        CboSedes.Enabled = False
        chkliquidado.Enabled = False
        txtnotas.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns the buttons and editors to the browsing state, leaving the caja and date pickers
    ''' enabled.
    ''' </summary>
    Private Sub btncancelar_Click(sender As Object, e As EventArgs)

        btnnuevo.Enabled = True
        btnmodificar.Enabled = False
        btneliminar.Enabled = False
        btnregistros.Enabled = True
        btncerrar.Enabled = True
        btnguardar.Enabled = False


        deshabilita()
        cbocaja.Enabled = True
        dtfechaliquida.Enabled = True
    End Sub

    ''' <summary>
    ''' Por Rendir shows the rendir panels and fills the rubro list with the other active types. Any
    ''' other type hides the panels and fills the razón and aplica lists for that type.
    ''' </summary>
    Private Sub cbotipoegreso_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbotipoegreso.SelectedIndexChanged
        Dim sql As String
        Dim xegreso As String
        xegreso = cbotipoegreso.Text
        If xegreso = "Por Rendir" Then
            pnlrendir1.Visible = True
            pnlrendir2.Visible = True
            lblnotas.Visible = True
            txtnotas.Visible = True
            sql = "Select tpegr_Nombre from TIPOEGRESO where tpegr_estado='Activo' And tpegr_Nombre<>'Por Rendir' And tpegr_nivelacceso like '%4%' Order by 1"
            clsbd.llenarcbo(cborubro, sql)

            ' Chknorinde is reset and shown so the user can back out of Por Rendir.
            Chknorinde.Checked = False
            Chknorinde.Visible = True

            Dim IdRes As Long
            sql = "Select Clasegr_id from CLASEGRESO where Clasegr_nombre='" & SqlTexto(CboClase.Text) & "'"
            IdRes = clsbd.buscarCodigo(sql)
            ' With no matching class id, the rubro list is not filtered by class.
            If IdRes = 0 Then
                sql = "Select tpegr_Nombre from TIPOEGRESO where tpegr_estado='Activo' And tpegr_Nombre<>'Por Rendir'  And tpegr_nivelacceso like '%4%' Order by 1"
            Else
                sql = "Select tpegr_Nombre from TIPOEGRESO where tpegr_clasegr_id=" & IdRes & "and tpegr_estado='Activo' And tpegr_Nombre<>'Por Rendir' And tpegr_nivelacceso like '%4%' Order by 1"
            End If
            clsbd.llenarcbo(cborubro, sql)
        Else
            pnlrendir1.Visible = False
            pnlrendir2.Visible = False
            lblnotas.Visible = False
            txtnotas.Visible = False
            ' The razón list offers distinct client or provider names already used with this type,
            ' limited to operations after a fixed cutoff compared as yyyyMMdd text.
            sql = "Select distinct clienteprov from v_cajagen where TipoEgr='" & SqlTexto(xegreso) & "' and FechaOpera>'20190715'"
            clsbd.llenarcbo(cborazon, sql)

            Dim subtipo As Integer
            ' The type's tpegr id is used as subtipo_movi_id to find the active subtypes that
            ' apply to it.
            sql = "select tpegr_id from tipoegreso where tpegr_Nombre='" & SqlTexto(xegreso) & "'"
            cboaplica.Text = ""

            subtipo = clsbd.buscarCodigo(sql)
            sql = "Select subtipo_Nombre From SubTipomovimientos Where subtipo_movi_id=" & subtipo & " and subtipo_estado='Activo'  Order by 1"
            clsbd.llenarcbo(cboaplica, sql)
            ' When the type has no active subtypes, aplica reads Ninguno, and that text is what
            ' btnguardar_Click later looks up by name.
            If cboaplica.Items.Count = 0 Then
                cboaplica.Text = "Ninguno"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sums column 9 (Importe) of every grid row into txtsaldo with two decimals, grouped digits
    ''' and negatives in parentheses. For example, amounts 100 and 250.5 show as 350.50.
    ''' </summary>
    Private Sub calculasaldo()
        Dim nsaldo, xmonto As Integer
        nsaldo = 9
        xmonto = 9
        Dim fil As Integer
        Dim i, n As Integer
        Dim saldo As Double
        fil = 9
        saldo = 0
        n = datagrid1.Rows.Count
        i = 0
        For i = 0 To n - 1
            ' A DBNull cell gives an empty string from ToString, which Val turns into 0, so empty
            ' amounts add nothing.
            saldo = saldo + Val(datagrid1.Rows(i).Cells(nsaldo).Value.ToString & "")
        Next
        txtsaldo.Text = FormatNumber(saldo, 2, TriState.UseDefault, TriState.True, TriState.True)
    End Sub

    ''' <summary>
    ''' The operation date follows the liquidation date, so the liquidation date should be picked
    ''' first and the operation date adjusted afterwards.
    ''' </summary>
    Private Sub dtfechaliquida_ValueChanged(sender As Object, e As EventArgs) Handles dtfechaliquida.ValueChanged
        dtfechaopera.Value = dtfechaliquida.Value
    End Sub

    ''' <summary>
    ''' Picking a rubro fills the abono list with the payees already recorded for that type; picking
    ''' an abono then fills the responsible list in the next handler.
    ''' </summary>
    Private Sub cborubro_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cborubro.SelectedIndexChanged
        Dim sql As String
        Dim xtipo As String

        xtipo = SqlTexto(cborubro.Text)

        sql = "Select distinct GasRendir_Abonoa from V_gastosporrendir where TipoEgr='" & xtipo & "'"
        clsbd.llenarcbo(cboabono, sql)
    End Sub

    Private Sub cboabono_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboabono.SelectedIndexChanged
        Dim sql As String
        Dim xtipo As String

        xtipo = SqlTexto(cboabono.Text)

        ' The responsible list offers only the names already recorded with the chosen abono value.
        sql = "Select distinct GasRendir_Responsable from V_gastosporrendir where GasRendir_Abonoa='" & xtipo & "'"
        clsbd.llenarcbo(cboresponsable, sql)
    End Sub

    ''' <summary>
    ''' liquida is read only by the insert path of btnguardar_Click.
    ''' </summary>
    Private Sub chkliquidado_CheckedChanged(sender As Object, e As EventArgs) Handles chkliquidado.CheckedChanged
        If chkliquidado.Checked = True Then
            liquida = True
        Else
            liquida = False
        End If
    End Sub

    ''' <summary>
    ''' Changing caja hides the rendir panels and blanks the type, so a type picked for another caja
    ''' is not carried over.
    ''' </summary>
    Private Sub cbocaja_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocaja.SelectedIndexChanged
        pnlrendir1.Visible = False
        pnlrendir2.Visible = False
        cbotipoegreso.Text = ""
    End Sub

    ''' <summary>
    ''' Unless Por Rendir is selected, the type and rendir fields are cleared. Both the type list
    ''' and the rubro list (which leaves out Por Rendir) are then refilled for the class, or without
    ''' a class filter when the name matches no CLASEGRESO row.
    ''' </summary>
    Private Sub CboClase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboClase.SelectedIndexChanged
        If cbotipoegreso.Text <> "Por Rendir" Then
            pnlrendir1.Visible = False
            pnlrendir2.Visible = False
            lblnotas.Visible = False
            txtnotas.Visible = False
            cbotipoegreso.Text = ""
            Chknorinde.Visible = False
            cborubro.Text = ""
        End If

        Dim IdRes As Integer
        Dim sql As String
        Dim sql1 As String

        sql = "Select Clasegr_id from CLASEGRESO where Clasegr_nombre='" & SqlTexto(CboClase.Text) & "'"
        IdRes = clsbd.buscarCodigo(sql)

        If IdRes = 0 Then
            sql = "Select tpegr_Nombre from TIPOEGRESO where tpegr_estado='Activo' And tpegr_nivelacceso like '%4%' Order by 1"
            sql1 = "Select tpegr_Nombre from TIPOEGRESO where tpegr_estado='Activo' And tpegr_Nombre<>'Por Rendir' And tpegr_nivelacceso like '%4%' Order by 1"
        Else
            sql = "Select tpegr_Nombre from TIPOEGRESO where tpegr_clasegr_id=" & IdRes & "and tpegr_estado='Activo' And tpegr_nivelacceso like '%4%' Order by 1"
            sql1 = "Select tpegr_Nombre from TIPOEGRESO where tpegr_clasegr_id=" & IdRes & "and tpegr_estado='Activo'  And tpegr_Nombre<>'Por Rendir' And tpegr_nivelacceso like '%4%' Order by 1"
        End If
        clsbd.llenarcbo(cbotipoegreso, sql)

        clsbd.llenarcbo(cborubro, sql1)

    End Sub

    ''' <summary>
    ''' Checking Chknorinde backs out of Por Rendir: it hides the panels and notes, blanks the type
    ''' and hides itself until a type is chosen again.
    ''' </summary>
    Private Sub Chknorinde_CheckedChanged(sender As Object, e As EventArgs) Handles Chknorinde.CheckedChanged
        If Chknorinde.Checked = True Then
            pnlrendir1.Visible = False
            pnlrendir2.Visible = False
            lblnotas.Visible = False
            txtnotas.Visible = False
            cbotipoegreso.Text = ""
            Chknorinde.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' A new sede clears the cost-center list and text first, so a cost center from the previous
    ''' sede cannot stay selected, and then lists the cost centers of that sede.
    ''' </summary>
    Private Sub CboSedes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboSedes.SelectedIndexChanged

        Dim xsede As String

        xsede = SqlTexto(CboSedes.Text)

        CboCCostos.Items.Clear()
        CboCCostos.Text = ""

        cad = "Select CCostos from V_SedeCCostos where Sede='" & xsede & "'"
        clsbd.llenarcbo(CboCCostos, cad)
    End Sub
End Class
