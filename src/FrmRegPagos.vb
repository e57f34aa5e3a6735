' Lists authorized payment provisions in a grid, lets the user edit or create them, and hands one
' over to the cash-egress form for payment. Selecting a grid row copies its cells into the editor
' controls, and LblId then holds that row's provision id for the status toggle, the update and the
' payment. BtnNuevo or BtnModificar sets xnew, and BtnGuardar uses it to choose between INSERT and
' UPDATE. The module-level cad is reused as a scratch SQL string by almost every handler, so it
' carries nothing from one call to the next. Lookups go through clsBd by display name, so combo
' texts must match table names exactly.
Imports System.Data.SqlClient
Public Class FrmRegPagos
    ''' <summary>
    ''' Helper that runs the SQL built here: fills grids and combos, returns single ids or strings,
    ''' and executes updates.
    ''' </summary>
    Dim cls As New clsBd
    Dim cad As String
    ''' <summary>
    ''' True after BtnNuevo and False after BtnModificar. BtnGuardar reads it to decide between
    ''' INSERT and UPDATE.
    ''' </summary>
    Dim xnew As Boolean
    ''' <summary>
    ''' Set to "PROVISION" just before the payment form is opened from btnpagar.
    ''' </summary>
    Public xfrom As String
    Private Sub FrmRegPagos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The grid is loaded before the combos. The editor fields are then filled from the
        ' selected row, and the lists of choices are added afterwards.
        cargarpedidos()
        cad = "select clasegr_nombre from CLASEGRESO"
        cls.llenarcbo(Me.CboClase, cad)

        cad = "Select cc_nombre from CCostos where cc_estado='Activo'"
        cls.llenarcbo(Me.CboCCosto, cad)

        ' Only document types whose access-level text contains 4 are offered. The same rule
        ' filters rubros in CboClase_SelectedIndexChanged.
        cad = "Select tipodoc_nombre from TIPODOCUMENTO where tipodoc_nivelacceso like '%4%'  Order by 1"
        cls.llenarcbo(Me.CboTDocumento, cad)

        cad = "Select prov_nombre from Proveedores where prov_estado='Activo'"
        cls.llenarcbo(Me.CboProvedor, cad)
    End Sub

    Private Sub cargarpedidos()
        ' Default view: up to 100 authorized provisions that are neither LETRAS nor Credito,
        ' newest provision date first and ties broken by Id descending.
        cad = "Select top 100 Id,FechaProvision,Ccostos,CEgreso,TEgreso,Concepto,FechaVcto,Moneda,Monto,Documento,NroDoc,Origenid,NroRuc,Proveedor,TipoCuenta,Banco,NroCuenta,Titular,Estado,EstPago,FormaPago,MotivoOc,MotivoPed,NroPed from V_ProvisionPagos WHERE estado='AUTORIZADO' AND (FormaPago<>'LETRAS' and FormaPago<>'Credito')  order by FechaProvision desc,1 desc"
        cls.LLenarGridview(Me.DgvProvision, cad)
        ' Only this loader applies the PROCESO highlighting. The filter buttons below rebind the
        ' grid without calling verselecion.
        verselecion()
    End Sub
    ''' <summary>
    ''' Marks every row already in payment process (EstPago = PROCESO): its check cell is ticked and
    ''' its text turns red. Other rows keep the grid defaults.
    ''' </summary>
    Private Sub verselecion()
        Dim xestpago As String
        Dim row As New DataGridViewRow
        For Each row In DgvProvision.Rows
            xestpago = row.Cells("EstPago").Value()
            If xestpago = "PROCESO" Then
                row.Cells("EstChk").Value = True
                row.DefaultCellStyle.ForeColor = Color.Red
            End If
        Next
    End Sub

    Private Sub DgvProvision_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvProvision.CellContentClick
        BtnModificar.Enabled = True
        ' BtnModificar is enabled by any cell click. The status toggle below only runs for clicks
        ' on column 0 of a data row, since header clicks have RowIndex -1.
        If e.ColumnIndex <> 0 OrElse e.RowIndex < 0 Then Exit Sub
        ' Column 0 is read as the check value before this click is applied. A row that was ticked
        ' goes back to PENDIENTE, and an unticked one moves to PROCESO.
        Dim xchk As Boolean = DgvProvision.Item(0, DgvProvision.CurrentCell.RowIndex).Value
        Dim xestado As String = DgvProvision.Item("Estado", DgvProvision.CurrentCell.RowIndex).Value
        ' Rows already CANCELADO by btnpagar keep their payment status.
        If xestado = "CANCELADO" Then Exit Sub
        Dim ROW As DataGridViewRow
        ROW = DgvProvision.CurrentRow
        If xchk Then
            ' The id comes from LblId, which DgvProvision_SelectionChanged has set to the current
            ' row's id, not from the clicked row directly.
            cad = "UPDATE ProvisionPagos SET Prov_Estpago='PENDIENTE' WHERE prov_id=" & Val(LblId.Text)
            ROW.DefaultCellStyle.ForeColor = Color.Black
        Else
            cad = "UPDATE ProvisionPagos SET Prov_Estpago='PROCESO' WHERE prov_id=" & Val(LblId.Text)
            ROW.DefaultCellStyle.ForeColor = Color.Red
        End If

        cls.actualizaDato(cad)
    End Sub

    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        Dim xid As Long
        Dim xfechaprov As String = ""
        Dim xcc As Integer
        Dim xdocumento As String
        Dim xconcepto As String = " "
        Dim xfechavencimiento As String = ""
        Dim xmoneda As String
        Dim Ximporte As Double
        Dim xprovedor As Integer
        Dim xclasegr As Integer
        Dim xtipoegr As Integer
        Dim xestado As String
        Dim TipodocId As Integer = 0
        Dim numdoc As String = "0"

        ' Dates are sent as yyyyMMdd literals so the database parses them the same way whatever
        ' the client culture is.
        xfechaprov = Format(DTProvision.Value, "yyyyMMdd")
        xconcepto = TxtMotivoOc.Text.Replace("'", "''")
        xfechavencimiento = Format(DTVencimiento.Value, "yyyyMMdd")

        ' Each combo text is turned into its id by a name lookup. Single quotes are doubled so the
        ' text stays inside the SQL string literal.
        cad = "Select Clasegr_id  From CLASEGRESO where Clasegr_nombre='" & CboClase.Text.Trim.Replace("'", "''") & "'"
        xclasegr = cls.buscarCodigo(cad)

        cad = "Select tpegr_id  From TIPOEGRESO where TPEGR_nombre='" & cborubro.Text.Trim.Replace("'", "''") & "'"
        xtipoegr = cls.buscarCodigo(cad)

        cad = "Select tipodoc_id From TIPODOCUMENTO where tipodoc_nombre='" & CboTDocumento.Text.Replace("'", "''") & "'"
        TipodocId = cls.buscarCodigo(cad)

        numdoc = Me.TxtNroDoc.Text.Replace("'", "''")

        If xnew Then
            cad = "Select max(prov_id) from ProvisionPagos"
            ' The new id is produced by generarCodigo from the current maximum prov_id in
            ' ProvisionPagos.
            xid = cls.generarCodigo(cad) 'GENERAR CODIGO

            cad = "Select tipodoc_ncorto from TIPODOCUMENTO where tipodoc_nombre='" & CboTDocumento.Text.Replace("'", "''") & "'"
            Dim xcorto As String = cls.buscarDatostr(cad)
            ' The document code joins the type's short name and the new id: short name RH and id
            ' 57 give RH-57.
            xdocumento = xcorto + "-" + CStr(xid)

            cad = "select cc_id from ccostos where cc_nombre='" & CboCCosto.Text.Replace("'", "''") & "'"
            xcc = cls.buscarCodigo(cad)

            ' The provider is resolved by its document number in TxtRuc, not by the name shown in
            ' CboProvedor.
            xprovedor = cls.buscarid("Select prov_id From Proveedores where prov_doc='" & TxtRuc.Text.Replace("'", "''") & "'")

            If RdbSol.Checked = True Then xmoneda = "SOLES" Else xmoneda = "DOLARES"
            Ximporte = TxtImporte.Text
            xestado = CboEstado.Text.Replace("'", "''")
            ' The INSERT lists values by position, so their order must follow the ProvisionPagos
            ' column order. Every new provision starts with payment status PENDIENTE.
            cad = "INSERT INTO ProvisionPagos VALUES (" & xid & ",'" & xfechaprov & "'," & xcc & ",'" & xdocumento & "'," & xprovedor & "," & xclasegr & "," & xtipoegr & ",'" & xconcepto & "','" & xfechavencimiento & "','" & xmoneda & "'," & Ximporte & ",'" & xestado & "'," & TipodocId & ",'" & numdoc & "','PENDIENTE')"
            cls.actualizaDato(cad)
        Else
            xid = Val(LblId.Text)
            ' Editing changes only the dates, concept, document type and number, class and type of
            ' egress. Cost center, provider, currency, amount and estado keep their stored values.
            cad = "UPDATE ProvisionPagos SET prov_fecha='" & xfechaprov & "', prov_fechavence='" & xfechavencimiento & "', prov_concepto='" & xconcepto & "', prov_tpdoc_id=" & TipodocId & ", prov_nrodoc='" & numdoc & "', prov_clasegr_id=" & xclasegr & ", prov_tipoegr_id=" & xtipoegr & " WHERE PROV_ID=" & xid
            cls.actualizaDato(cad)
        End If

        ' After saving, the form goes back to browse mode: only BtnNuevo stays enabled, and the
        ' grid is reloaded with its PROCESO marks.
        BtnGuardar.Enabled = False
        BtnModificar.Enabled = False
        BtnNuevo.Enabled = True
        cargarpedidos()
    End Sub

    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        xnew = True
        GrpFecha.Enabled = True
        GrpDatos.Enabled = True
        GrpCuenta.Enabled = True
        GrpDocumento.Enabled = True
        GrpMovimiento.Enabled = True
        ' limpiar clears TxtRuc, which also runs TxtRuc_TextChanged and empties the account
        ' fields.
        limpiar()
        BtnModificar.Enabled = False
        BtnGuardar.Enabled = True
    End Sub

    Private Sub CboProvedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboProvedor.SelectedIndexChanged
        Dim xproveedor As String = Me.CboProvedor.Text
        ' Fills TxtRuc from the provider's document number. This in turn loads the provider's
        ' principal account through TxtRuc_TextChanged.
        cad = "Select prov_doc from Proveedores where prov_nombre='" & xproveedor.Replace("'", "''") & "'"
        TxtRuc.Text = cls.buscarDatostr(cad)
    End Sub
    Private Sub BtnModificar_Click(sender As Object, e As EventArgs) Handles BtnModificar.Click
        ' Unlike BtnNuevo, the fields are not cleared, so the values copied from the selected row
        ' are the ones edited and saved against LblId.
        xnew = False
        GrpFecha.Enabled = True
        GrpDatos.Enabled = True
        GrpCuenta.Enabled = True
        GrpDocumento.Enabled = True
        GrpMovimiento.Enabled = True
        BtnNuevo.Enabled = False
        BtnGuardar.Enabled = True
    End Sub

    Private Sub CboClase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboClase.SelectedIndexChanged
        Dim xclase As Integer
        cad = "Select Clasegr_id from CLASEGRESO where Clasegr_nombre='" & CboClase.Text.Replace("'", "''") & "'"
        xclase = cls.buscarCodigo(cad)
        ' Rubros for the chosen class: active ones only, without 'Por Rendir', and only those
        ' whose access level contains 4. The list replaces the previous contents of cborubro.
        cad = "Select tpegr_Nombre from TIPOEGRESO where tpegr_clasegr_id=" & xclase & "and tpegr_estado='Activo' And tpegr_Nombre<>'Por Rendir' And tpegr_nivelacceso like '%4%' Order by 1"
        cls.llenarcbo(cborubro, cad)
    End Sub

    ''' <summary>
    ''' Resets the editor for a new provision. Currency defaults to soles and both dates default to
    ''' now.
    ''' </summary>
    Private Sub limpiar()
        TxtImporte.Text = ""
        CboEstado.Text = ""
        TxtMotivoOc.Text = ""
        CboTDocumento.Text = ""
        TxtNroDoc.Text = ""
        CboClase.Text = ""
        cborubro.Text = ""
        CboCCosto.Text = ""
        CboProvedor.Text = ""
        TxtRuc.Text = ""
        CboTCuenta.Text = ""
        CboBanco.Text = ""
        TxtNroCta.Text = ""
        lbltitular.Text = ""
        RdbSol.Checked = True
        DTProvision.Value = Now
        DTVencimiento.Value = Now
    End Sub

    Private Sub TxtRuc_TextChanged(sender As Object, e As EventArgs) Handles TxtRuc.TextChanged
        Dim turuc As String = Me.TxtRuc.Text.Trim
        ' Only the provider's account flagged Principal=1 is wanted. If several rows come back,
        ' the first one is shown.
        cad = "Select TipoCuenta,Banco,NumCuenta,Titular from v_cuentaprov where Principal=1 and Ruc=@ruc"
        ' Unlike the other queries, this one passes the RUC as a parameter on its own adapter and
        ' connection string, so the text needs no quote escaping.
        Dim da As New SqlDataAdapter(cad, cadenasql)
        da.SelectCommand.Parameters.AddWithValue("@ruc", turuc)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            CboTCuenta.Text = dt.Rows(0)(0)
            CboBanco.Text = dt.Rows(0)(1)
            TxtNroCta.Text = dt.Rows(0)(2)
            lbltitular.Text = dt.Rows(0)(3)
        Else
            CboTCuenta.Text = ""
            CboBanco.Text = ""
            TxtNroCta.Text = ""
            lbltitular.Text = ""
        End If
    End Sub

    Private Sub BtnContado_Click(sender As Object, e As EventArgs) Handles BtnContado.Click
        ' Same query as cargarpedidos, but verselecion is not called, so rows in PROCESO are
        ' neither ticked nor shown in red.
        cad = "Select top 100 Id,FechaProvision,Ccostos,CEgreso,TEgreso,Concepto,FechaVcto,Moneda,Monto,Documento,NroDoc,Origenid,NroRuc,Proveedor,TipoCuenta,Banco,NroCuenta,Titular,Estado,EstPago,FormaPago,MotivoOc,MotivoPed,NroPed from V_ProvisionPagos WHERE estado='AUTORIZADO' AND (FormaPago<>'LETRAS' and FormaPago<>'Credito')  order by FechaProvision desc,1 desc"
        cls.LLenarGridview(Me.DgvProvision, cad)
    End Sub

    Private Sub BtnLetras_Click(sender As Object, e As EventArgs) Handles BtnLetras.Click
        cad = "Select top 100 Id,FechaProvision,Ccostos,CEgreso,TEgreso,Concepto,FechaVcto,Moneda,Monto,Documento,NroDoc,Origenid,NroRuc,Proveedor,TipoCuenta,Banco,NroCuenta,Titular,Estado,EstPago,FormaPago,MotivoOc,MotivoPed,NroPed from V_ProvisionPagos WHERE estado='AUTORIZADO' AND FormaPago='Letras'  order by FechaProvision desc,1 desc"
        cls.LLenarGridview(Me.DgvProvision, cad)
    End Sub

    Private Sub BtnCreditos_Click(sender As Object, e As EventArgs) Handles BtnCreditos.Click
        cad = "Select top 100 Id,FechaProvision,Ccostos,CEgreso,TEgreso,Concepto,FechaVcto,Moneda,Monto,Documento,NroDoc,Origenid,NroRuc,Proveedor,TipoCuenta,Banco,NroCuenta,Titular,Estado,EstPago,FormaPago,MotivoOc,MotivoPed,NroPed from V_ProvisionPagos WHERE estado='AUTORIZADO' AND FormaPago='Credito'  order by FechaProvision desc,1 desc"
        cls.LLenarGridview(Me.DgvProvision, cad)
    End Sub

    Private Sub BtnTodos_Click(sender As Object, e As EventArgs) Handles BtnTodos.Click
        ' Shows authorized provisions of every payment form, up to 100 rows.
        cad = "Select top 100 Id,FechaProvision,Ccostos,CEgreso,TEgreso,Concepto,FechaVcto,Moneda,Monto,Documento,NroDoc,Origenid,NroRuc,Proveedor,TipoCuenta,Banco,NroCuenta,Titular,Estado,EstPago,FormaPago,MotivoOc,MotivoPed,NroPed from V_ProvisionPagos WHERE estado='AUTORIZADO' order by FechaProvision desc,1 desc"
        cls.LLenarGridview(Me.DgvProvision, cad)
    End Sub

    Private Sub btnexportar_Click(sender As Object, e As EventArgs) Handles btnexportar.Click
        Try
            ' An empty grid exports nothing and no Excel instance is started.
            If DgvProvision.RowCount = 0 Then Exit Sub

            ' Starts Excel through COM interop and adds a new worksheet to a new workbook. Row 1
            ' holds the grid column names and data starts at row 2.
            Dim m_xls As New Microsoft.Office.Interop.Excel.Application
            Dim m_lib As Microsoft.Office.Interop.Excel.Workbook
            Dim m_des As Microsoft.Office.Interop.Excel.Worksheet
            m_lib = m_xls.Workbooks.Add

            m_des = m_lib.Worksheets.Add()

            Dim colum As Integer = DgvProvision.ColumnCount
            Dim fila As Integer = DgvProvision.RowCount
            Dim x As Long
            ' llena encabezado de las columnas del excel
            For i As Integer = 1 To colum
                m_des.Cells(1, i) = DgvProvision.Columns(i - 1).Name.ToString
            Next
            'llena fila por columna los datos del datagrid del sistema
            For r As Integer = 0 To fila - 1
                For Col As Integer = 0 To colum - 1
                    ' Column 17 holds NroCuenta in the order used by SelectionChanged. The leading
                    ' apostrophe makes Excel store it as text, so long account numbers keep their
                    ' leading zeros and are not turned into numbers.
                    If Col = 17 Then
                        m_des.Cells(r + 2, Col + 1) = "'" & DgvProvision.Rows(r).Cells(Col).Value
                    Else
                        m_des.Cells(r + 2, Col + 1) = DgvProvision.Rows(r).Cells(Col).Value
                    End If
                Next
            Next
            'Eliminar columnas que no se exportan
            m_des.Range("A:A").Delete
            ' Each Delete shifts the later columns left, so the same letter is deleted again to
            ' remove neighbouring columns. With the layout read in SelectionChanged, A removes the
            ' check column, the two D deletions remove CEgreso and TEgreso, and the three H
            ' deletions remove Documento, NroDoc and Origenid.
            m_des.Range("D:D").Delete
            m_des.Range("D:D").Delete

            m_des.Range("H:H").Delete
            m_des.Range("H:H").Delete
            m_des.Range("H:H").Delete

            ' After the earlier shifts, column N is Estado.
            m_des.Range("N:N").Delete

            m_des.Rows(1).Font.Bold = 1
            m_des.Rows(1).HorizontalAlignment = 3
            m_des.Columns.AutoFit()

            ' The workbook is shown to the user and not saved. The local references are then
            ' dropped.
            m_xls.Application.Visible = True
            m_des = Nothing
            m_lib = Nothing
            m_xls = Nothing
            'Marcar la fila donde esta el registro
            x = DgvProvision.CurrentRow.Index
            DgvProvision.Rows(x).Selected = True
            DgvProvision.CurrentCell = DgvProvision.Rows(x).Cells(0)

        Catch ex As Exception
            ' Any failure during the export, including Excel not being available, is shown in a
            ' message box and does not propagate.
            MsgBox(ex.Message, vbCritical, "Error al exportar a Excel")
        End Try
    End Sub

    Private Sub DgvProvision_SelectionChanged(sender As Object, e As EventArgs) Handles DgvProvision.SelectionChanged
        ' Mono raises SelectionChanged while the grid is bound again, before it has a current cell.
        If DgvProvision.CurrentCell Is Nothing Then Exit Sub
        ' Cell indexes follow the query's column order shifted by one: index 1 is Id, 2 is
        ' FechaProvision, up to 19 for Estado. The last three fields are read by name.
        LblId.Text = DgvProvision.Item(1, DgvProvision.CurrentCell.RowIndex).Value
        DTProvision.Value = DgvProvision.Item(2, DgvProvision.CurrentCell.RowIndex).Value
        CboCCosto.Text = "" & DgvProvision.Item(3, DgvProvision.CurrentCell.RowIndex).Value
        ' Clase is set before rubro. If the class handler runs and refills cborubro, the rubro
        ' text is applied after it.
        CboClase.Text = "" & DgvProvision.Item(4, DgvProvision.CurrentCell.RowIndex).Value
        cborubro.Text = "" & DgvProvision.Item(5, DgvProvision.CurrentCell.RowIndex).Value
        TxtMotivoOc.Text = "" & DgvProvision.Item("MotivoOc", DgvProvision.CurrentCell.RowIndex).Value
        TxtMotivoPed.Text = "" & DgvProvision.Item("MotivoPed", DgvProvision.CurrentCell.RowIndex).Value
        LblNroPed.Text = "" & DgvProvision.Item("NroPed", DgvProvision.CurrentCell.RowIndex).Value

        DTVencimiento.Value = "" & DgvProvision.Item(7, DgvProvision.CurrentCell.RowIndex).Value
        Dim xmoneda As String = "" & DgvProvision.Item(8, DgvProvision.CurrentCell.RowIndex).Value
        If UCase(xmoneda) = "SOLES" Then RdbSol.Checked = True Else RdbUsd.Checked = True
        TxtImporte.Text = "" & DgvProvision.Item(9, DgvProvision.CurrentCell.RowIndex).Value
        CboTDocumento.Text = "" & DgvProvision.Item(10, DgvProvision.CurrentCell.RowIndex).Value
        TxtNroDoc.Text = "" & DgvProvision.Item(11, DgvProvision.CurrentCell.RowIndex).Value
        ' Setting TxtRuc runs TxtRuc_TextChanged, which loads the principal account. The lines
        ' that follow then overwrite those fields with the account stored on this row.
        TxtRuc.Text = "" & DgvProvision.Item(13, DgvProvision.CurrentCell.RowIndex).Value
        CboProvedor.Text = "" & DgvProvision.Item(14, DgvProvision.CurrentCell.RowIndex).Value
        ' Keeps the provider's internal id, looked up by the RUC just copied from the row.
        lblidprov.Text = cls.buscarid("Select prov_id From Proveedores where prov_doc='" & TxtRuc.Text.Replace("'", "''") & "'")
        CboTCuenta.Text = "" & DgvProvision.Item(15, DgvProvision.CurrentCell.RowIndex).Value
        CboBanco.Text = "" & DgvProvision.Item(16, DgvProvision.CurrentCell.RowIndex).Value
        TxtNroCta.Text = "" & DgvProvision.Item(17, DgvProvision.CurrentCell.RowIndex).Value
        lbltitular.Text = "" & DgvProvision.Item(18, DgvProvision.CurrentCell.RowIndex).Value
        CboEstado.Text = "" & DgvProvision.Item(19, DgvProvision.CurrentCell.RowIndex).Value
    End Sub

    Private Sub btnpagar_Click(sender As Object, e As EventArgs) Handles btnpagar.Click
        ' Both values are taken before the confirmation. Val turns an empty label into 0.
        Dim cId As Long = Val(LblId.Text)
        Dim cNroPed As Long = Val(LblNroPed.Text)
        If MsgBox("Esta seguro de genrar el pago para la provision ?", vbQuestion + vbYesNo, "PREGUNTA") = vbNo Then Exit Sub
        'Cambiar estado de provision para que no este en la tabla
        Dim xcad As String = "UPDATE ProvisionPagos SET prov_estado='CANCELADO', Prov_estPago='CANCELADO' where prov_id=" & cId
        cls.GuardarDatos(xcad)
        'Marcar CANCELADO en tabla compras
        xcad = "Select prov_origen_id FROM ProvisionPagos WHERE prov_id=" & cId
        Dim Ocid As Long = cls.buscarCodigo(xcad)

        ' The purchase row is matched by both order number and origin id, so only the purchase
        ' this provision came from is marked paid.
        xcad = "UPDATE COMPRAS SET Oc_estadopago='CANCELADO' where Oc_Ped_id=" & cNroPed & " AND oc_id=" & Ocid
        cls.GuardarDatos(xcad)
        xfrom = "PROVISION"
        'Pasar datos
        frmCajaegreso.Show()
        ' The egress form's own new-record handler runs first, so the values copied below are not
        ' cleared by it.
        frmCajaegreso.btnnuevo_Click(sender, e)
        frmCajaegreso.refTraslado = Val(LblId.Text)
        ' The provision id is passed in both refTraslado and lblidprov, and LblOrigen records that
        ' the payment comes from a provision.
        frmCajaegreso.lblidprov.Text = cId
        frmCajaegreso.LblOrigen.Text = "PROVISION"
        frmCajaegreso.cborazon.Text = CboProvedor.Text
        frmCajaegreso.txtdetalles.Text = TxtMotivoOc.Text
        frmCajaegreso.cbotipodoc.Text = CboTDocumento.Text
        frmCajaegreso.txtdoc.Text = TxtNroDoc.Text
        frmCajaegreso.txtmonto.Text = TxtImporte.Text
    End Sub

    Private Sub BtnCancelados_Click(sender As Object, e As EventArgs) Handles BtnCancelados.Click
        ' Lists cancelled provisions of any estado and payment form. This query has no EstPago or
        ' FormaPago columns.
        cad = "Select top 100 Id,FechaProvision,Ccostos,CEgreso,TEgreso,Concepto,FechaVcto,Moneda,Monto,Documento,NroDoc,Origenid,NroRuc,Proveedor,TipoCuenta,Banco,NroCuenta,Titular,Estado,MotivoOc,MotivoPed,NroPed from V_ProvisionPagos where estpago='CANCELADO' order by FechaProvision desc,1 desc"
        cls.LLenarGridview(Me.DgvProvision, cad)
    End Sub
End Class
