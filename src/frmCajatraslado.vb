' Records and maintains transfers of cash between two boxes as linked rows of the CAJAGEN table.
' Saving writes an outflow row (movement type 4) for the origin box and an inflow row (type 3) for
' the destination box whose reftraslado holds the outflow id. When a positive difference is
' entered, it also writes a type 2 row whose reftraslado holds the inflow id. The grid lists
' outflows for the chosen origin box and liquidation date, and selecting a row reloads the form
' and follows the reftraslado chain to show the inflow amount and the difference. The xnew flag,
' set by New and Modify, decides whether saving inserts or updates, while the currency handlers
' keep the two amounts and the exchange rate consistent.
Imports System.Data.OleDb
Public Class frmCajatraslado
    ''' <summary>
    ''' True after New, False after Modify; btnguardar_Click reads it to choose INSERT statements or
    ''' UPDATE statements for every linked row.
    ''' </summary>
    Dim xnew As Boolean
    Dim bd As New clsBd
    ''' <summary>
    ''' Set only by a mouse press on the operation date picker, so dtfechaopera_ValueChanged asks
    ''' about the liquidation date for user changes and not for values set from code without a
    ''' press.
    ''' </summary>
    Dim pdato As Boolean = False

    ''' <summary>
    ''' Doubles each single quote so text can sit inside a single-quoted SQL literal; for example
    ''' it's becomes it''s. Numbers and ids are concatenated without it.
    ''' </summary>
    Private Function SqlTexto(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    ''' <summary>
    ''' Follows the reftraslado chain two steps from an outflow id: first the inflow row that points
    ''' to it, then the row that points to that inflow, whose amount is the difference. With outflow
    ''' 100, inflow 101 (ref 100) and difference 102 (ref 101), it returns the amount of 102.
    ''' </summary>
    Private Function LeerDiferencia(ByVal xref As String) As String
        Dim xinc As Long = bd.buscarCodigo("Select cajagen_id from CajaGen where cajagen_reftraslado=" & xref)
        ' No inflow row means no chain to follow, so an empty string is returned and the
        ' difference box is cleared.
        If xinc = 0 Then Return ""
        Return bd.buscarDatostr("Select cajagen_Monto from CajaGen where cajagen_reftraslado=" & xinc)
    End Function

    Private Sub btnnuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnuevo.Click
        ' Placeholder text; Val of it is 0, so Modify and Delete treat the form as holding no
        ' record until one is saved or selected.
        txtid.Text = "(Automatico)"
        cbocajad.Text = ""
        ' The transfer type name is fixed here, and the save uses it to look up both the
        ' TipoEgreso id and the TipoIngreso id by name.
        txttipotras.Text = "Transferencia"
        cbotipodoc.Text = ""
        txtdoc.Text = ""
        TxtMoneda2.Text = ""
        txtdetalles.Text = ""
        TxtDifer.Text = ""
        TxtMoneda1.Text = ""
        CboMotDif.Text = ""
        ' A rate of 1 fits two boxes with the same currency, where ActDesTC hides the rate box.
        TxtTC.Text = 1
        dtfechaopera.Value = Now
        xnew = True
        btnguardar.Enabled = True
        cbocajao.Focus()
        habilita()
        btnguardar.Enabled = True
        btnmodificar.Enabled = False
        btneliminar.Enabled = False
        btnregistros.Enabled = True
        btnnuevo.Enabled = True
    End Sub
    Private Sub frmCajatraslado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strsql As String
        ' Origin boxes are limited to active boxes whose caja_nivel contains the xnivel text,
        ' while destinations include every active box.
        strsql = "Select Caja_Nombre from Cajas Where Caja_estado='Activo' And caja_nivel like '%" & xnivel & "%' Order by 1"
        bd.llenarcbo(cbocajao, strsql)

        strsql = "Select Caja_Nombre from Cajas Where Caja_estado='Activo' Order by 1"
        bd.llenarcbo(cbocajad, strsql)

        ' Only document types whose tipodoc_nivelacceso text contains 4 are offered.
        strsql = "Select tipodoc_nombre from TIPODOCUMENTO where tipodoc_nivelacceso like '%4%'  Order by 1"
        bd.llenarcbo(cbotipodoc, strsql)
        ' Fields stay locked until New or Modify; the origin box and liquidation date remain
        ' usable because together they filter the grid.
        deshabilita()
        cbocajao.Enabled = True
        dtfechaliquida.Enabled = True
        btnmodificar.Enabled = False
        btneliminar.Enabled = False
    End Sub
    ''' <summary>
    ''' Lists only outflow rows (TipoMov 4) of the selected origin box on the selected liquidation
    ''' date, compared as a yyyyMMdd string. datagrid1_SelectionChanged reads cells by index 0 to 9,
    ''' so it relies on the column order of this SELECT.
    ''' </summary>
    Private Sub VerRegistros()
        Dim strsql As String
        Dim xfecha As String = Format(dtfechaliquida.Value, "yyyyMMdd")

        strsql = "Select id AS 'ID',fechaliquida As 'Fecha Liquidación',fechaopera As 'Fecha Operación', CajaOrigen AS 'Origen', CajaDestino AS 'Destino', TipoDoc AS 'Documento', NroDoc AS 'Numero', Monto AS 'Importe', Detalle AS 'Detalle',TC from V_trasladocaja Where TipoMov=4 and cajaorigen='" & SqlTexto(cbocajao.Text) & "' And fechaliquida='" & xfecha & "'"

        bd.LLenarGridview(datagrid1, strsql)
        ' Column 7 is Importe; moving it in the SELECT would format the wrong column.
        datagrid1.Columns(7).DefaultCellStyle.Format = "###,###.00"
        datagrid1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
    End Sub
    ''' <summary>
    ''' Saves a transfer as up to three CAJAGEN rows in a fixed order: outflow, inflow, then
    ''' difference. The inflow needs the outflow id and the difference needs the inflow id, both
    ''' passed through txtid, so the order cannot change. Each INSERT lists values by position, so
    ''' it depends on the table's column order.
    ''' </summary>
    Private Sub btnguardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnguardar.Click
        Dim strsql As String
        Dim cod, detalle As String
        Dim xid As Long
        Dim xcaja_id As Byte
        Dim xtipomov As Byte = 4
        Dim xfechaliquida As String
        Dim xfechaopera As String
        Dim xtpegr_id As Integer
        Dim xcodigo As Integer = 0
        Dim xtping_id As Integer
        Dim xtpingcod As Integer = 0
        Dim xclidiv As String
        Dim xdetalle As String
        Dim xtipodoc_id As Byte
        Dim xnrodoc As String
        Dim ximporte, ximp2 As Double
        Dim xcod As Long = 0 : Dim xTC As Double = 1.0
        '*************** salida de efectivo
        cod = cbocajao.Text
        strsql = "Select caja_nro From Cajas Where caja_nombre='" & SqlTexto(cod) & "'"
        xcaja_id = bd.buscarCodigo(strsql)
        ' Both dates are written as yyyyMMdd strings, the same form VerRegistros filters on.
        xfechaliquida = Format(dtfechaliquida.Value, "yyyyMMdd")
        xfechaopera = Format(dtfechaopera.Value, "yyyyMMdd")
        strsql = "Select tpegr_id From TipoEgreso Where tpegr_nombre='" & SqlTexto(txttipotras.Text) & "'"
        xtpegr_id = 0 : xtpingcod = 0
        ' The TipoEgreso id for the transfer name is kept in xtping_id and goes into the seventh
        ' position of the outflow INSERT, while xtpegr_id is forced to 0 for the sixth.
        xtping_id = bd.buscarCodigo(strsql)
        xclidiv = "A: " & SqlTexto(cbocajad.Text)
        xdetalle = SqlTexto(txtdetalles.Text)
        strsql = "Select tipodoc_id From TipoDocumento Where tipodoc_nombre='" & SqlTexto(cbotipodoc.Text) & "'"
        xtipodoc_id = bd.buscarCodigo(strsql)
        xnrodoc = SqlTexto(txtdoc.Text)
        ' Both amounts must be numeric: CDbl raises an exception on empty or non-numeric text, and
        ' nothing here catches it, so the save stops before any row is written.
        ximporte = CDbl(TxtMoneda1.Text)
        ximp2 = CDbl(TxtMoneda2.Text)
        ' An empty rate box keeps the default of 1.0; Val reads only the leading number of the
        ' text.
        If TxtTC.Text <> "" Then
            xTC = Val(TxtTC.Text)
        End If
        If xnew = True Then
            ' A new id is requested from the max cajagen_id query right before each INSERT, after
            ' the previous row has been saved.
            strsql = "Select max(cajagen_id) From Cajagen"
            xid = bd.generarCodigo(strsql)
            '##################################################################
            '-- COMENTARIO: Se está insertando un registro. Porque cuando hay un  - 
            '--            traslado. Entonces solo aumentamos reftraslado.      -
            '##################################################################
            strsql = "INSERT INTO CAJAGEN  VALUES(" & xid & "," & xcaja_id & "," & xtipomov & _
                                     ",'" & xfechaopera & "'" & _
                                     ",'" & xfechaliquida & "'" & _
                                     "," & xtpegr_id & "," & xtping_id & "," & xcod & _
                                     ",'" & xclidiv & "'" & _
                                     ",'" & xdetalle & "'" & _
                                     "," & xtipodoc_id & "," & _
                                     "'" & xnrodoc & "'" & "," & _
                                     ximporte & "," & xloc_id & "," & xus_id & "," & xcod & ",''," & xTC & ")"
            bd.GuardarDatos(strsql)
            ' The new outflow id is kept in txtid because the inflow below reads it back as its
            ' reference.
            txtid.Text = xid
        Else
            xid = Val(txtid.Text)

            ' Editing changes the outflow row in place, matched by its own id; the movement type
            ' and transfer type ids stay as stored.
            strsql = "UPDATE cajagen set cajagen_fechaliquida='" & xfechaliquida & "'," & _
                                        "cajagen_fechaopera='" & xfechaopera & "'," & _
                                        "CAJAGEN_detalle='" & xdetalle & "'," & _
                                        "cajagen_monto=" & ximporte & "," & _
                                        "cajagen_caja_id=" & xcaja_id & "," & _
                                        "cajagen_tipodoc_id=" & xtipodoc_id & "," & _
                                        "cajagen_nrodoc='" & xnrodoc & "'" & _
                                        ",cajagen_cliprov='" & xclidiv & "'"
            strsql = strsql & " Where cajagen_id=" & xid
            bd.GuardarDatos(strsql)
        End If
        '***********************************************
        '************ Entrada de la Cta traslado *******
        cod = cbocajad.Text
        strsql = "Select caja_nro From Cajas Where caja_nombre='" & SqlTexto(cod) & "'"
        ' From here on xcaja_id holds the destination box, which the difference row also uses.
        xcaja_id = bd.buscarCodigo(strsql)
        xtipomov = 3
        xfechaliquida = Format(dtfechaliquida.Value, "yyyyMMdd")
        xfechaopera = Format(dtfechaopera.Value, "yyyyMMdd")
        ' The inflow takes its type id from TipoIngreso, looked up by the same transfer name.
        strsql = "Select tping_id From TipoIngreso Where tping_nombre='" & SqlTexto(txttipotras.Text) & "'"
        xtping_id = bd.buscarCodigo(strsql)
        xtpegr_id = 0
        xcodigo = 0
        xclidiv = "De: " & SqlTexto(cbocajao.Text)
        xdetalle = SqlTexto(txtdetalles.Text)
        strsql = "Select tipodoc_id From TipoDocumento Where tipodoc_nombre='" & SqlTexto(cbotipodoc.Text) & "'"
        xtipodoc_id = bd.buscarCodigo(strsql)
        xnrodoc = SqlTexto(txtdoc.Text)
        ' Reference to the outflow: txtid holds the outflow id just inserted, or the id selected
        ' in the grid when editing.
        xcod = CLng(txtid.Text)
        If xnew = True Then
            strsql = "Select max(cajagen_id) From Cajagen"
            xid = bd.generarCodigo(strsql)
            ' The inflow row carries the outflow id in its reference position and the converted
            ' amount from TxtMoneda2.
            strsql = "INSERT INTO CAJAGEN  VALUES(" & xid & "," & xcaja_id & "," & xtipomov & _
                                     ",'" & xfechaopera & "'" & _
                                     ",'" & xfechaliquida & "'" & _
                                     "," & xtping_id & "," & xtpingcod & "," & xcodigo & _
                                     ",'" & xclidiv & "'" & _
                                     ",'" & xdetalle & "'" & _
                                     "," & xtipodoc_id & "," & _
                                     "'" & xnrodoc & "'" & "," & _
                                     ximp2 & "," & xloc_id & "," & xus_id & "," & xcod & ",''," & xTC & ")"
            bd.GuardarDatos(strsql)
            ' txtid now holds the inflow id, which the difference row reads as its reference and
            ' which stays shown after the save.
            txtid.Text = xid
            '*************************************
            '******** Si hay Diferencia *********
            Dim ximp3 As Double = Val(TxtDifer.Text)
            If ximp3 > 0 Then
                ' Movement type 2 marks the difference row.
                Dim xtpegr2_id As Byte = 2
                xcod = Val(txtid.Text)
                strsql = "Select tpegr_id From TipoEgreso Where tpegr_nombre='" & SqlTexto(CboMotDif.Text) & "'"
                ' The reason chosen in CboMotDif is looked up as a TipoEgreso name.
                Dim xempr_cod As Integer = bd.buscarCodigo(strsql)
                xtping_id = 0
                strsql = "Select max(cajagen_id) From Cajagen"
                xid = bd.generarCodigo(strsql)
                ' The difference is booked on the destination box, with the inflow id as its
                ' reference.
                strsql = "INSERT INTO CAJAGEN  VALUES(" & xid & "," & xcaja_id & "," & xtpegr2_id & _
                                        ",'" & xfechaopera & "'" & _
                                        ",'" & xfechaliquida & "'" & _
                                        "," & xtping_id & "," & xempr_cod & "," & xtpingcod & _
                                        ",'" & xclidiv & "'" & _
                                        ",'" & xdetalle & "'" & _
                                        "," & xtipodoc_id & "," & _
                                        "'" & xnrodoc & "'" & "," & _
                                        ximp3 & "," & xloc_id & "," & xus_id & "," & xcod & ",''," & xTC & ")"
                bd.GuardarDatos(strsql)
            End If
        Else
            ' In edit mode txtid holds the outflow id selected in the grid.
            xid = CLng(Val(txtid.Text))
            Dim ximp3 As Double = Val(TxtDifer.Text)

            ' The inflow is found through its reference to the outflow rather than by its own id.
            strsql = "UPDATE cajagen set cajagen_fechaliquida='" & xfechaliquida & "'," & _
                                        "cajagen_fechaopera='" & xfechaopera & "'," & _
                                        "CAJAGEN_detalle='" & xdetalle & "'," & _
                                        "cajagen_monto=" & ximp2 & "," & _
                                        "cajagen_caja_id=" & xcaja_id & "," & _
                                        "cajagen_tipodoc_id=" & xtipodoc_id & "," & _
                                        "cajagen_nrodoc='" & xnrodoc & "'" & _
                                        ",cajagen_cliprov='" & xclidiv & "'"
            strsql = strsql & " Where cajagen_reftraslado=" & xid
            bd.GuardarDatos(strsql)
            'busca la diferencia 
            strsql = "Select cajagen_id from cajagen where cajagen_reftraslado=" & xid
            Dim codg As Long = bd.buscarCodigo(strsql)
            strsql = "UPDATE cajagen set cajagen_fechaliquida='" & xfechaliquida & "'," & _
                                      "cajagen_fechaopera='" & xfechaopera & "'," & _
                                      "CAJAGEN_detalle='" & xdetalle & "'," & _
                                      "cajagen_monto=" & ximp3 & "," & _
                                      "cajagen_caja_id=" & xcaja_id & "," & _
                                      "cajagen_tipodoc_id=" & xtipodoc_id & "," & _
                                      "cajagen_nrodoc='" & xnrodoc & "'" & _
                                        ",cajagen_cliprov='" & xclidiv & "'"
            strsql = strsql & " Where cajagen_reftraslado=" & codg
            ' Without an inflow there is no chain to follow, so the update is skipped. If no
            ' difference row exists the update matches nothing; edit mode does not create one,
            ' even for a positive difference.
            If codg <> 0 Then bd.GuardarDatos(strsql)
        End If
        ' The grid is reloaded so the saved outflow appears, then the form returns to browsing
        ' state.
        VerRegistros()
        deshabilita()
        cbocajao.Enabled = True
        dtfechaliquida.Enabled = True
        btnnuevo.Enabled = True
        btnmodificar.Enabled = False
        btneliminar.Enabled = False
        btnregistros.Enabled = True
        btncerrar.Enabled = True
        btnguardar.Enabled = False
    End Sub

    Private Sub btncerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncerrar.Click
        Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' A click locks the fields and enables Modify and Delete; datagrid1_SelectionChanged fills the
    ''' fields themselves.
    ''' </summary>
    Private Sub datagrid1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles datagrid1.CellClick
        If datagrid1.RowCount = 0 Then Exit Sub
        deshabilita()
        btnmodificar.Enabled = True
        btneliminar.Enabled = True
        btncerrar.Enabled = True
        btnguardar.Enabled = False
        btnregistros.Enabled = True
    End Sub
    ''' <summary>
    ''' Any failure, such as having no current cell while the grid is refilled, is shown in a
    ''' message box instead of leaving the handler.
    ''' </summary>
    Private Sub datagrid1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles datagrid1.SelectionChanged, datagrid1.CellContentClick
        Try
            ' Prefixing 0 makes Val give 0 for an empty id cell.
            txtid.Text = Val(0 & datagrid1(0, datagrid1.CurrentCell.RowIndex).Value.ToString)
            ' The liquidation date is set first because its ValueChanged copies it into the
            ' operation date; the next line then puts the row's own operation date back.
            dtfechaliquida.Text = datagrid1(1, datagrid1.CurrentCell.RowIndex).Value
            dtfechaopera.Text = datagrid1(2, datagrid1.CurrentCell.RowIndex).Value
            ' Setting the box names can fire their SelectedIndexChanged handlers, which refresh
            ' the currency labels through ActDesTC.
            cbocajao.Text = datagrid1(3, datagrid1.CurrentCell.RowIndex).Value.ToString + ""
            cbocajad.Text = datagrid1(4, datagrid1.CurrentCell.RowIndex).Value.ToString + ""
            cbotipodoc.Text = datagrid1(5, datagrid1.CurrentCell.RowIndex).Value.ToString + ""
            txtdoc.Text = datagrid1(6, datagrid1.CurrentCell.RowIndex).Value.ToString + ""
            txtdetalles.Text = datagrid1(8, datagrid1.CurrentCell.RowIndex).Value.ToString + ""
            TxtMoneda1.Text = Val(0.0 + CDbl(datagrid1(7, datagrid1.CurrentCell.RowIndex).Value))
            TxtTC.Text = datagrid1(9, datagrid1.CurrentCell.RowIndex).Value.ToString + ""
            ' The inflow amount comes from the row that references this outflow id, and the
            ' difference comes from one step further down the chain.
            TxtMoneda2.Text = bd.buscarDatostr("Select cajagen_Monto from CajaGen where cajagen_reftraslado=" & txtid.Text)
            TxtDifer.Text = LeerDiferencia(txtid.Text)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Modify only switches to edit mode; btnguardar_Click writes the changes, updating rather than
    ''' inserting because xnew is False.
    ''' </summary>
    Private Sub btnmodificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmodificar.Click
        If datagrid1.RowCount = 0 Then Exit Sub
        If Val(txtid.Text) = 0 Then
            MsgBox("Seleccione un Registro para Modificar")
        Else
            btnguardar.Enabled = True
            xnew = False
            cbocajao.Focus()
            habilita()
            btnnuevo.Enabled = True
            btnmodificar.Enabled = False
            btneliminar.Enabled = False
            btnregistros.Enabled = True
            btncerrar.Enabled = True
            btnguardar.Enabled = True
        End If
    End Sub

    Private Sub btnregistros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnregistros.Click
        VerRegistros()
    End Sub
    ''' <summary>
    ''' Unlocks the entry fields; txttipotras stays locked so the transfer name used for type
    ''' lookups keeps its value.
    ''' </summary>
    Private Sub habilita()
        cbocajao.Enabled = True
        cbocajad.Enabled = True
        cbotipodoc.Enabled = True
        txtdoc.Enabled = True
        TxtMoneda2.Enabled = True
        txtdetalles.Enabled = True
        btnguardar.Enabled = True
        dtfechaopera.Enabled = True
        TxtDifer.Enabled = True
        TxtMoneda1.Enabled = True
        CboMotDif.Enabled = True
        dtfechaopera.Enabled = True
        TxtTC.Enabled = True

    End Sub

    ''' <summary>
    ''' Locks the entry fields but leaves cbocajao and dtfechaliquida alone; callers enable those
    ''' because they filter the grid.
    ''' </summary>
    Private Sub deshabilita()
        txtid.Enabled = False
        cbocajad.Enabled = False
        txttipotras.Enabled = False
        cbotipodoc.Enabled = False
        txtdoc.Enabled = False
        TxtMoneda2.Enabled = False
        txtdetalles.Enabled = False
        btnguardar.Enabled = False
        dtfechaopera.Enabled = False
        TxtDifer.Enabled = False
        TxtMoneda1.Enabled = False
        CboMotDif.Enabled = False
        dtfechaopera.Enabled = False
        TxtTC.Enabled = False

    End Sub

    ''' <summary>
    ''' Returns the form to browsing state without touching the database; field contents are left as
    ''' they are.
    ''' </summary>
    Private Sub btncancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnnuevo.Enabled = True
        btnmodificar.Enabled = False
        btneliminar.Enabled = False
        btnregistros.Enabled = True
        btncerrar.Enabled = True
        btnguardar.Enabled = False
        deshabilita()
        cbocajao.Enabled = True
        dtfechaliquida.Enabled = True
    End Sub

    ''' <summary>
    ''' Deletes a whole transfer: the outflow by its id, then the inflow that references it, then
    ''' the difference that references the inflow.
    ''' </summary>
    Private Sub btneliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btneliminar.Click
        Try
            Dim strsql As String
            Dim xrpta As MsgBoxResult
            Dim xcajaid As Long
            Dim xcod As Long
            xcajaid = Val(txtid.Text)
            If xcajaid = 0 Then Exit Sub
            xrpta = MsgBox("Esta seguro de eliminar el registro ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, " A D V E R T E N C I A ")
            If xrpta = vbYes Then
                strsql = "DELETE CAJAGEN WHERE CAJAGEN_ID=" & xcajaid
                bd.actualizaDato(strsql)
                'Eliminar 
                strsql = "Select cajagen_id from CAJAGEN where CAJAGEN_REFTRASLADO=" & xcajaid
                ' The inflow id is read before the inflow is deleted, because once it is gone
                ' nothing leads to the difference row. Deleting outflow 100 finds inflow 101,
                ' removes the ref 100 rows, then the ref 101 rows.
                xcod = bd.buscarCodigo(strsql)
                strsql = "DELETE CAJAGEN WHERE CAJAGEN_REFTRASLADO=" & xcajaid
                bd.actualizaDato(strsql)
                strsql = "DELETE CAJAGEN WHERE CAJAGEN_REFTRASLADO=" & xcod
                ' Skipped when no inflow was found, so 0 is never used as a delete filter.
                If xcod <> 0 Then bd.actualizaDato(strsql)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Runs after a failure or a No answer too, so the grid is reread and the form returns to
        ' browsing state in every case.
        VerRegistros()
        deshabilita()
        cbocajao.Enabled = True
        dtfechaliquida.Enabled = True
        btnnuevo.Enabled = True
        btnmodificar.Enabled = False
        btneliminar.Enabled = False
        btnregistros.Enabled = True
        btncerrar.Enabled = True
        btnguardar.Enabled = False
    End Sub

    Private Sub dtfechaliquida_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtfechaliquida.ValueChanged
        ' Keeps the operation date equal to the liquidation date whenever the latter changes.
        dtfechaopera.Value = dtfechaliquida.Value
    End Sub

    ''' <summary>
    ''' Compares the currencies of the origin and destination boxes and sets the labels, the
    ''' conversion direction and the rate visibility. Any currency text other than SOLES is shown as
    ''' dollars.
    ''' </summary>
    Private Sub ActDesTC()
        Dim strsql As String
        Dim xcaja_tmoneda1 As String
        Dim xcaja_tmoneda2 As String
        strsql = "Select Caja_TMoneda from cajas where caja_nombre='" & SqlTexto(cbocajao.Text) & "'"
        xcaja_tmoneda1 = bd.buscarDatostr(strsql)

        strsql = "Select Caja_TMoneda from cajas where caja_nombre='" & SqlTexto(cbocajad.Text) & "'"
        xcaja_tmoneda2 = bd.buscarDatostr(strsql)
        'verificacion y confirmacion de tc
        If xcaja_tmoneda1 = "SOLES" Then
            LblMUSD.Text = "S/"
        Else
            LblMUSD.Text = "$"
        End If
        If xcaja_tmoneda2 = "SOLES" Then
            LblMonto.Text = "S/"
        Else
            LblMonto.Text = "$"
        End If
        ' lblfactor drives calculaimporte: D multiplies by the rate when the destination is in
        ' soles, and S divides otherwise.
        If xcaja_tmoneda2 = "SOLES" Then
            LblDiferencia.Text = "S/ Diferencia :"
            lblfactor.Text = "D"
        Else
            LblDiferencia.Text = "$  Diferencia :"
            lblfactor.Text = "S"
        End If
        ' With equal currencies the rate box is hidden and reset to 1, so amounts convert one to
        ' one.
        If xcaja_tmoneda1 <> xcaja_tmoneda2 Then
            LblTC.Visible = True
            TxtTC.Visible = True
        Else
            LblTC.Visible = False
            TxtTC.Visible = False
            TxtTC.Text = 1
        End If
        cbotipodoc.Focus()
    End Sub

    Private Sub cbocajao_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbocajao.SelectedIndexChanged
        ActDesTC()
    End Sub

    Private Sub cbocajad_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbocajad.SelectedIndexChanged
        ActDesTC()
    End Sub

    ''' <summary>
    ''' Fills TxtMoneda2 from TxtMoneda1 and the rate. With factor D, 100 times 3.7 gives 370.00;
    ''' with factor S, 370 divided by 3.7 gives 100.00. Empty or non-numeric text in either box
    ''' makes CDbl raise an exception.
    ''' </summary>
    Private Sub calculaimporte()
        Dim ximporte As Double
        If lblfactor.Text = "D" Then
            ximporte = CDbl(TxtMoneda1.Text) * CDbl(TxtTC.Text)
        Else
            ximporte = CDbl(TxtMoneda1.Text) / CDbl(TxtTC.Text)
        End If
        TxtMoneda2.Text = FormatNumber(ximporte, 2, TriState.UseDefault, TriState.UseDefault, TriState.True)
    End Sub

    ''' <summary>
    ''' Derives the rate from both amounts so it comes out as soles per dollar either way. An origin
    ''' in dollars gives TxtMoneda2 / TxtMoneda1, for example 370 / 100 = 3.700; otherwise it is
    ''' TxtMoneda1 / TxtMoneda2. The result is shown with three decimals.
    ''' </summary>
    Private Sub calculatc()
        Dim xTC As Double
        If LblMUSD.Text = "$" Then
            xTC = CDbl(TxtMoneda2.Text) / CDbl(TxtMoneda1.Text)
        Else
            xTC = CDbl(TxtMoneda1.Text) / CDbl(TxtMoneda2.Text)
        End If

        TxtTC.Text = FormatNumber(xTC, 3, TriState.UseDefault, TriState.UseDefault, TriState.True)
    End Sub

    ''' <summary>
    ''' On Enter the destination amount is recalculated and the typed amount is shown with two
    ''' decimals and digit grouping.
    ''' </summary>
    Private Sub TxtMoneda1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMoneda1.KeyPress
        If e.KeyChar = Chr(13) Then ' ENTER
            Dim v As Double
            v = CDbl(TxtMoneda1.Text)
            calculaimporte()
            TxtMoneda1.Text = FormatNumber(v, 2, TriState.UseDefault, TriState.UseDefault, TriState.True)
            ' Moving focus also fires TxtMoneda1_LostFocus, which repeats the conversion on the
            ' already formatted text.
            TxtMoneda2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Recalculates when the box is shown or hidden, as long as it holds text.
    ''' </summary>
    Private Sub TxtMoneda1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMoneda1.VisibleChanged
        If TxtMoneda1.Text <> "" Then
            calculaimporte()
        End If

    End Sub

    ''' <summary>
    ''' On Enter a typed destination amount overrides the rate, which calculatc derives from both
    ''' amounts, instead of the amount being derived from the rate.
    ''' </summary>
    Private Sub TxtMoneda2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMoneda2.KeyPress
        If e.KeyChar = Chr(13) Then ' ENTER
            Dim v As Double
            v = CDbl(TxtMoneda2.Text)
            calculatc()
            TxtMoneda2.Text = FormatNumber(v, 2, TriState.UseDefault, TriState.UseDefault, TriState.True)
            btnguardar.Focus()
        End If
    End Sub

    Private Sub TxtTC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTC.KeyPress
        If e.KeyChar = Chr(13) Then ' ENTER
            ' The conversion runs only for a positive origin amount, which keeps CDbl away from an
            ' empty box.
            If Val(TxtMoneda1.Text) > 0 Then
                calculaimporte()
            End If
            TxtMoneda1.Focus()
        End If
    End Sub

    Private Sub cbotipodoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbotipodoc.SelectedIndexChanged
        txtdoc.Focus()
    End Sub

    Private Sub txtdoc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtdoc.KeyPress
        If e.KeyChar = Chr(13) Then ' ENTER
            ' Enter goes to the rate box only when it is visible, that is, when the two boxes use
            ' different currencies.
            If TxtTC.Visible = True Then
                TxtTC.Focus()
            Else
                TxtMoneda1.Focus()
            End If
        End If
    End Sub

    Private Sub TxtMoneda1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMoneda1.LostFocus
        Dim v As Double
        ' Non-numeric text is left as typed and focus is not moved, since CDbl would raise an
        ' exception on it.
        If Not IsNumeric(TxtMoneda1.Text) Then Exit Sub
        v = CDbl(TxtMoneda1.Text)
        calculaimporte()
        ' Leaving this box with numeric text converts the amount and moves focus to the second
        ' amount.
        TxtMoneda1.Text = FormatNumber(v, 2, TriState.UseDefault, TriState.UseDefault, TriState.True)
        TxtMoneda2.Focus()

    End Sub
    Private Sub dtfechaopera_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dtfechaopera.MouseDown
        ' Marks the next change of the operation date as coming from the user.
        pdato = True
    End Sub

    Private Sub dtfechaopera_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtfechaopera.ValueChanged
        ' The question about the liquidation date is asked only after a mouse press; code that
        ' sets the value without one, such as the New button, asks nothing.
        If pdato = True Then
            Dim resultado = MsgBox("Está cambiando la fecha del Documento desea cambiar tambien la fecha de Liquidación?", MsgBoxStyle.YesNo, "Cambiando fecha de Operación")
            If resultado = MsgBoxResult.Yes Then
                dtfechaliquida.Value = dtfechaopera.Value
            End If
            ' Cleared after the answer, so one mouse press leads to at most one question.
            pdato = False
        End If

    End Sub
End Class
