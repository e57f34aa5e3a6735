Partial Public Class FRMRegistroVentas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the sale header. The checks run first, and only if every one passes does it insert a
    ''' new row through sp_venta_insert or update the current one through sp_venta_update. It then
    ''' locks the header and opens the item groups, so lines can be added against the id in
    ''' txtven_id.
    ''' </summary>
    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        Dim sql As String
        Dim cAdjacente As String
        Dim cMaxcod As String

        Dim ven_fecha As Date
        ' The sale date is parsed from the picker text and later goes into the procedure arguments
        ' formatted as yyyyMMdd.
        ven_fecha = CDate(dtpfecha.Text)

        ' The due date is kept as yyyyMMdd text, and the checks below treat "19000101" as a due
        ' date left blank.
        Dim ven_fechaVcto As String = Format(dtfechavcto.Value, "yyyyMMdd")
        ' Free text has each single quote doubled so it can sit inside the quoted literals of the
        ' SQL text built below.
        Dim ven_oc As String = Replace(txtoc.Text, "'", "''")
        ' Val gives 0 for an empty or non-numeric quotation id.
        Dim ven_coti_id As Int32 = Val(txtven_coti_id.Text)
        Dim doc_id As Integer
        Dim ven_serie As String = Replace(txtserie.Text, "'", "''")
        Dim ven_numdoc As String = Replace(txtnumdoc.Text, "'", "''")

        Dim xclientedocumento As String
        Dim Cli_id As Integer

        ' An empty amount counts as 0. Otherwise NumberStyles.Number accepts group separators, so
        ' a total shown as "1,234.50" parses back under the current culture.
        Dim Ven_monto As Double = If(txtvenmonto.Text = "", 0.0, Double.Parse(txtvenmonto.Text, Globalization.NumberStyles.Number))
        Dim xus_id As Integer
        Dim Ven_est As Integer
        Dim ven_cpag_id, Ven_epag_id, ven_est_id As Integer
        Dim Ven_igv As Integer

        Dim ven_guia_remision As String
        Dim ven_comentario As String = Replace(txtcomentario.Text, "'", "''")
        Dim ven_credito As String
        Dim miCampo As String

        ' This query reads the highest ven_id and is handed to ctrl.generarCodigo, but only when a
        ' new sale is saved.
        cAdjacente = "Select top 1 ven_id from Ventas order by ven_id desc"

        ' Client and document ids are looked up by display name before any check runs, so these
        ' lookups happen even when the save is later rejected.
        xclientedocumento = "Select doc_id from Documentos where doc_nombre='" & Replace(cbodocnombre.Text, "'", "''") & "'"
        miCampo = "select cli_id from clientes where cli_nombre='" & Replace(CStr(cboclinombre.SelectedItem), "'", "''") & "'"
        Cli_id = ctrl.buscarid(miCampo)
        doc_id = ctrl.buscarid(xclientedocumento)

        xus_id = modgen.xus_id
        Ven_est = 1


        ' The credit type goes to the procedure as text: "true" with detraction, "Retencion" with
        ' retention, and "false" otherwise, including when no option is chosen.
        If optcreditoN.Checked = True Then
            ven_credito = "false"
        ElseIf optCreditoCD.Checked = True Then
            ven_credito = "true"
        ElseIf optcreditoCR.Checked = True Then
            ven_credito = "Retencion"
        Else ven_credito = "false"
        End If

        ' The checks run in this order, and the first failure shows its message and leaves without
        ' writing. An electronic invoice needs an 11-character client document and an electronic
        ' receipt needs 8.
        If UCase(cboestnombre.Text) = "FACTURADO" Then
            MsgBox("El documento ya fue facturado, no puede hacer cambios", vbCritical + vbOKOnly, " E R R O R")
            Exit Sub
        ElseIf UCase(cbodocnombre.Text) = "FACTURAELECTRONICA" And txtclidoc.TextLength <> 11 Then
            MsgBox("El numero de documento no es correcto")
            Exit Sub
        ElseIf UCase(cbodocnombre.Text) = "BOLETAELECTRONICA" And txtclidoc.TextLength <> 8 Then
            MsgBox("El numero de documento no es correcto")
            Exit Sub
        ElseIf dtpfecha.Value < Now.Date Then
            MsgBox("La fecha de Venta no puede ser menor a la Fecha actual", vbCritical + vbOKOnly, "E R R O R")
            Exit Sub
        ElseIf ven_fechaVcto <> "19000101" AndAlso dtfechavcto.Value < dtpfecha.Value.Date Then
            MsgBox("La fecha de Vencimiento no puede ser menor a la Fecha de Facturacion", vbCritical + vbOKOnly, "E R R O R")
            Exit Sub
        ElseIf UCase(cbocpagnombre.Text) <> "CONTADO" And (ven_fechaVcto = "19000101" Or dtfechavcto.Value < dtpfecha.Value.Date) Then
            MsgBox("La Fecha de Vencimiento No puede estar en blanco o ser menor a la fecha de emisión ", vbCritical + vbOKOnly, "E R R O R")
            Exit Sub
        Else
            Dim xcondicionpago, Xestadopago, Xestadoventa As String
            ' Condition, payment state and sale state ids are resolved from the combo texts, and
            ' the sale state is searched only among Estado rows of table Ventas.
            xcondicionpago = "Select top 1 cpag_id from CondicionPago where cpag_nombre='" & Replace(cbocpagnombre.Text, "'", "''") & "'"
            Xestadopago = "Select top 1 epago_id from EstadoPago where epago_nombre='" & Replace(cboepagnombre.Text, "'", "''") & "'"
            Xestadoventa = "Select top 1 est_id from Estado where est_tabla='Ventas' And est_nombre='" & Replace(cboestnombre.Text, "'", "''") & "'"

            ven_cpag_id = Val(ctrl.buscarid(xcondicionpago))
            Ven_epag_id = Val(ctrl.buscarid(Xestadopago))
            ven_est_id = Val(ctrl.buscarid(Xestadoventa))

            If optconigv.Checked = True Then
                Ven_igv = 1
            Else
                Ven_igv = 0
            End If

            ven_guia_remision = Replace(txtGuia.Text, "'", "''")

            ' xnew chooses insert or update. It is cleared after either, so a second save updates
            ' the same sale.
            If xnew = True Then
                'Procedimiento para grabar una nueva venta
                cMaxcod = ctrl.generarCodigo(cAdjacente)
                ' The arguments are positional: id, sale date, purchase order, quotation,
                ' document, series, number, client, amount, user, Ven_est (always 1 here),
                ' condition, payment state, sale state, IGV flag, guide, due date, comment and
                ' credit type.
                sql = cMaxcod & ",'" & Format(ven_fecha, "yyyyMMdd") & "','" & ven_oc & "'," & ven_coti_id & "," & doc_id & ",'" & ven_serie & "','" & ven_numdoc & "'," & Cli_id & ",'" & Ven_monto & "'," & xus_id & "," & Ven_est & "," & ven_cpag_id & "," & Ven_epag_id & "," & ven_est_id & "," & Ven_igv & ",'" & ven_guia_remision & "','" & ven_fechaVcto & "','" & ven_comentario & "','" & ven_credito & "'"
                ctrl.actualizaDatos("sp_venta_insert " & sql)
                ' The new id is shown in txtven_id, which the item, print and invoicing steps
                ' read.
                txtven_id.Text = cMaxcod
            Else
                'Procedimiento para modificar una venta
                cMaxcod = Val(txtven_id.Text)
                ' The same argument list as the insert, with the existing id. Val strips leading
                ' zeros, so "0000012" becomes 12, and both lists must change together.
                sql = cMaxcod & ",'" & Format(ven_fecha, "yyyyMMdd") & "','" & ven_oc & "'," & ven_coti_id & "," & doc_id & ",'" & ven_serie & "','" & ven_numdoc & "'," & Cli_id & ",'" & Ven_monto & "'," & xus_id & "," & Ven_est & "," & ven_cpag_id & "," & Ven_epag_id & "," & ven_est_id & "," & Ven_igv & ",'" & ven_guia_remision & "','" & ven_fechaVcto & "','" & ven_comentario & "','" & ven_credito & "'"
                ctrl.actualizaDatos("sp_venta_update " & sql)
            End If
            xnew = False

            ' After a save the header and totals groups are locked, the item groups opened, and
            ' focus moves to the article field for entering lines.
            GroupBox2.Visible = True
            btnguardar.Enabled = False
            btnnuevo.Enabled = True
            btnmodificar.Enabled = True
            btngenerarpago.Enabled = True
            limpiarGrupo2()
            GroupBox1.Enabled = False
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            GroupBox5.Enabled = False
            cbodocnombre.Enabled = False
            btnimprimir.Enabled = True
            txtart_id.Focus()
            ' Copies the saved id into the shared ClaseGen2.ven_idd.
            ClaseGen2.ven_idd = txtven_id.Text
            txtclidoc.ReadOnly = False
            txtclidireccion.ReadOnly = False
            cbodocnombre.Enabled = False
            txtnumdoc.ReadOnly = False

            optconigv.Enabled = True
            optsinigv.Enabled = True

        End If
    End Sub

    Private Sub cbodocnombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbodocnombre.KeyPress
        ' Enter on the document combo moves on to the purchase order field.
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtoc.Focus()
        End If
    End Sub

    Private Sub btnconfirmar_Click(sender As Object, e As EventArgs) Handles btnconfirmar.Click


    End Sub

    ''' <summary>
    ''' Deletes the selected item line and refreshes the total. Column 0 is inv_id in the layout
    ''' verdetalles loads.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        Dim sql As String
        Dim id As String
        Dim ven_total As Double = If(txtvenmonto.Text = "", 0.0, Double.Parse(txtvenmonto.Text, Globalization.NumberStyles.Number))
        Dim precio As Double
        Dim xid As Long = Val(txtven_id.Text)
        ' With nothing selected it leaves before any cell is read.
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub

        id = DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value
        precio = DataGridView1.Item(4, DataGridView1.CurrentCell.RowIndex).Value
        sql = "delete from inventario where inv_id =  " & CInt(id)

        ' Lines of a sale already FACTURADO cannot be removed.
        If UCase(cboestnombre.Text) = "FACTURADO" Then
            MsgBox("No puede eliminar los items del documento ya facturado", vbCritical + vbOKOnly, "E R R O R")

        Else
            ' The order is delete, reload the grid, then spVenta_updatemonto. The returned total
            ' is shown, and writing txtvenmonto.Text reruns txtvenmonto_TextChanged to refresh the
            ' subtotal, IGV, amount in words and comment.
            ctrl.actualizaDatos(sql)
            verdetalles()
            ven_total = ctrl.actualizarDatos("spVenta_updatemonto " & xid)
            txtvenmonto.Text = Format(ven_total, "##,##0.00")
        End If
    End Sub

    Private Sub cbocpagnombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbocpagnombre.KeyPress
        ' Enter on the payment condition jumps to the save button.
        If e.KeyChar = ChrW(Keys.Enter) Then
            btnguardar.Focus()
        End If
    End Sub

    Private Sub cbocpagnombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocpagnombre.SelectedIndexChanged
        Dim sql As String, dias As Integer
        ' The due date becomes the sale date plus the cpag_dias of the chosen condition, so a
        ' 30-day condition puts it 30 days after the sale. CONTADO also disables the credit
        ' options and empties the comment.
        sql = "Select cpag_dias From CondicionPago Where cpag_nombre='" & Replace(cbocpagnombre.Text, "'", "''") & "'"
        dias = ctrl.buscarDATO(sql)
        dtfechavcto.Value = dtpfecha.Value.AddDays(dias)
        If UCase(cbocpagnombre.Text) = "CONTADO" Then
            grupoCredito.Enabled = False
            txtcomentario.Text = ""
        Else
            grupoCredito.Enabled = True
        End If


    End Sub
    Sub limpiarGrupo2()

        ' Empties the item entry fields after a save and unchecks the wholesale box, so the
        ' regular price drives txtPreciov again.
        txtart_id.Clear()
        txtartnombre.Clear()
        txtartprecioventa.Clear()
        txtartprecioventamayor.Clear()
        txtartstock.Clear()
        txtvencant.Clear()
        txtvenimporte.Clear()
        chbartprecioventamayor.Checked = False


    End Sub
    Sub limpiarGrupo5()

        ' Clears the totals, amount in words and comment.
        txtvenmontoletras.Clear()
        txtarea.Clear()
        txtusunombre.Clear()
        txtcomentario.Clear()
        txtvensubmonto.Clear()
        txtvenigv.Clear()
        txtvenmonto.Clear()

    End Sub

    Sub limpiarGrupo1()

        ' The id gets "0000000" rather than empty text, and Val reads that as 0. Setting
        ' SelectedIndex to -1 drops any selection left after the text is cleared.
        txtven_id.Text = "0000000"
        cbodocnombre.Text = ""
        txtserie.Clear()
        txtnumdoc.Clear()
        txtven_coti_id.Clear()
        txtclidoc.Clear()
        cboclinombre.Text = ""
        cboclinombre.SelectedIndex = -1
        txtclidireccion.Clear()
        txtoc.Clear()
        cbocpagnombre.Text = ""
        cbocpagnombre.SelectedIndex = -1
    End Sub


    Private Sub txtven_coti_id_DoubleClick(sender As Object, e As EventArgs) Handles txtven_coti_id.DoubleClick

        ' The quotation picker opens modally and is disposed when it closes, so the next double
        ' click gets a fresh default instance.
        frmJalarcoti.ShowDialog()
        frmJalarcoti.Dispose()

    End Sub

    Private Sub txtven_coti_id_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtven_coti_id.KeyPress, txtGuia.KeyPress
        ' Enter in the quotation or guide field moves to the payment condition.
        If e.KeyChar = ChrW(Keys.Enter) Then
            cbocpagnombre.Focus()
        End If
    End Sub

    Private Sub btngenerarpago_Click(sender As Object, e As EventArgs) Handles btngenerarpago.Click
        ' The collection form opens without blocking this one.
        FRMCobranzaVenta.Show()
    End Sub

    Private Sub btnbuscar_Click(sender As Object, e As EventArgs) Handles btnbuscar.Click

        btnimprimir.Enabled = True
        btnnuevo.Enabled = True

        ' Xform is set before Show so the search form has it when it opens.
        FRMBuscarDocumento.Xform = "VENTAS"
        FRMBuscarDocumento.Show()

    End Sub

    Public Sub actualizarmonto(montofact As Double)
        Dim sql As String, xid As Long = Val(txtven_id.Text)
        ' Stores montofact as the amount of the sale whose id is in txtven_id.
        sql = "update Ventas set Ven_monto=" & montofact & " where Ven_id=" & Val(txtven_id.Text)
        ctrl.actualizaDatos(sql)
    End Sub
    Sub verdetalles()
        Dim cadSql As String

        ' With IGV the grid shows the stored price and amount. Without it, the price without IGV
        ' and the subtotal rounded to 2. The aliases keep the same five columns, so column 0 stays
        ' inv_id and column 4 the amount.
        If optconigv.Checked = True Then
            cadSql = "Select inv_id,Articulo,Cantidad,Precio,Importe from V_Inventario Where Doc_id=" & Val(txtven_id.Text) & " And TipoInventario='Ventas'"
        Else
            cadSql = "Select inv_id,Articulo,Cantidad,PreciosinIgv as Precio,round(subtotal,2) as Importe from V_Inventario Where Doc_id=" & Val(txtven_id.Text) & " And TipoInventario='Ventas'"
        End If

        ctrl.verDatos(DataGridView1, cadSql)
    End Sub



    Private Sub txtvenimporte_TextChanged(sender As Object, e As EventArgs) Handles txtvenimporte.TextChanged
        ' Add is enabled only for a nonzero amount. Empty or non-numeric text is 0 through Val.
        If Val(txtvenimporte.Text) = 0 Then
            btnagregar.Enabled = False
        Else
            btnagregar.Enabled = True
        End If
    End Sub

    Private Sub txtvenmonto_TextChanged(sender As Object, e As EventArgs) Handles txtvenmonto.TextChanged
        Dim monto, subtotal, igv, retiene, monNeto As Double

        ' Reruns whenever the amount text changes: on saving, on deleting an item or on
        ' recalculating.
        If txtvenmonto.Text = "" Then
            monto = 0
        Else
            monto = Double.Parse(txtvenmonto.Text, Globalization.NumberStyles.Number)
        End If
        ' The amount includes 18% IGV, so 118.00 gives a subtotal of 100.00 and IGV of 18.00.
        subtotal = monto / 1.18
        igv = subtotal * 18 / 100

        txtvensubmonto.Text = Format(subtotal, "##,##0.00")
        txtvenigv.Text = Format(igv, "##,##0.00")
        txtvenmontoletras.Text = ClaseGen2.Letras(monto)

        'Condicion al Credito 
        If UCase(cbocpagnombre.Text) = "CONTADO" Then
            ' CONTADO forces the plain option and an empty comment. Credit builds a comment with
            ' <br> separators describing one installment.
            optcreditoN.Checked = True
            txtcomentario.Text = ""
        Else
            'Condicion al Credito Normal 
            If optcreditoN.Checked Then
                ' Plain credit: one installment of the full amount text, due on dtfechavcto.
                txtcomentario.Text = "FORMA DE PAGO  : CREDITO <br> NRO CUOTA :0001 <br> MONTO DE CUOTA : " & txtvenmonto.Text & "<br> VENCIMIENTO  : " & Format(dtfechavcto.Value, "yyyy-MM-dd")
                'Condicion al Credito Con Detraccion 
            ElseIf optCreditoCD.Checked Then
                If txtvenmonto.Text = "" Then
                    monto = 0
                    txtcomentario.Text = ""
                Else
                    monto = Double.Parse(txtvenmonto.Text, Globalization.NumberStyles.Number)
                    ' Detraction is 15% of the gross. The net uses the unrounded withholding and
                    ' each is rounded on its own: 1234.57 gives 185.19 and 1049.38.
                    retiene = monto * 0.15
                    monNeto = monto - retiene
                    retiene = Math.Round(retiene, 2)
                    monNeto = Math.Round(monNeto, 2) 'redondear a dos decimales
                    txtcomentario.Text = "FORMA DE PAGO  : CREDITO <br> DETRACCION ..(15%) S/.: " & retiene & "<br> MONTO NETO : S/. " & monNeto & "<br> NRO CUOTA :0001 <br> MONTO DE CUOTA : S/. " & monNeto & "<br> VENCIMIENTO  : " & Format(dtfechavcto.Value, "yyyy-MM-dd")
                End If

                'Condicion al Credito Con Retencion 
            ElseIf optcreditoCR.Checked Then
                If txtvenmonto.Text = "" Then
                    monto = 0
                    txtcomentario.Text = ""
                Else
                    monto = Double.Parse(txtvenmonto.Text, Globalization.NumberStyles.Number)
                    ' Retention is 3% of the gross, so 1000.00 gives 30 withheld and 970 net.
                    retiene = monto * 0.03
                    monNeto = monto - retiene
                    retiene = Math.Round(retiene, 2)
                    monNeto = Math.Round(monNeto, 2) 'redondear a dos decimales
                    txtcomentario.Text = "FORMA DE PAGO  : CREDITO <br> RETENCION ..(3%) S/.: " & retiene & "<br> MONTO NETO : S/. " & monNeto & "<br> NRO CUOTA :0001 <br> MONTO DE CUOTA : S/. " & monNeto & "<br> VENCIMIENTO  : " & Format(dtfechavcto.Value, "yyyy-MM-dd")
                End If

            End If
        End If
    End Sub

    Private Sub btnimprimir_Click(sender As Object, e As EventArgs) Handles btnimprimir.Click
        ' The sale id is handed over before Show so the report has it.
        REPRegVentas.ven_id = Val(txtven_id.Text)
        REPRegVentas.Show()
    End Sub

    Private Sub GuardarVenta()

    End Sub

    Private Sub cbodocnombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbodocnombre.SelectedIndexChanged
        If cbodocnombre.Text = "FACTURA" Then

        End If

    End Sub

    Private Sub txtartprecioventa_TextChanged(sender As Object, e As EventArgs) Handles txtartprecioventa.TextChanged
        ' The regular price feeds txtPreciov only while the wholesale box is unchecked. With
        ' optconigv unchecked 18% is added, so 10 becomes 11.8. Writing txtPreciov reruns
        ' txtPreciov_TextChanged.
        If chbartprecioventamayor.Checked = True Then Exit Sub
        If optconigv.Checked = True Then
            txtPreciov.Text = Val(txtartprecioventa.Text)
        Else
            txtPreciov.Text = Val(txtartprecioventa.Text) + (Val(txtartprecioventa.Text) * 0.18)

        End If
    End Sub

    Private Sub txtartprecioventamayor_TextChanged(sender As Object, e As EventArgs) Handles txtartprecioventamayor.TextChanged
        ' Mirror of the regular-price handler, active only while the wholesale box is checked.
        If chbartprecioventamayor.Checked = False Then Exit Sub
        If optconigv.Checked = True Then
            txtPreciov.Text = Val(txtartprecioventamayor.Text)
        Else
            txtPreciov.Text = Val(txtartprecioventamayor.Text) + (Val(txtartprecioventamayor.Text) * 0.18)
        End If
    End Sub

    Private Sub txtPreciov_TextChanged(sender As Object, e As EventArgs) Handles txtPreciov.TextChanged
        Dim cantidad As String = txtvencant.Text
        Dim importe As String

        Try
            ' The amount is price times quantity rounded to 2, so 11.8 × 3 gives 35.4. An empty
            ' quantity gives 0, which disables Add through txtvenimporte_TextChanged.
            importe = Math.Round(Val(txtPreciov.Text) * Val(cantidad), 2)
            txtvenimporte.Text = importe

        Catch ex As Exception
            MsgBox(" ")
        End Try

    End Sub

    Private Sub optconigv_CheckedChanged(sender As Object, e As EventArgs) Handles optconigv.CheckedChanged
        ' Repeats the price choice of the two price handlers when the IGV option flips, then
        ' rounds it. For example, 9.99 without IGV gives 11.7882, which rounds to 11.79.
        If chbartprecioventamayor.Checked = True Then
            If optconigv.Checked = True Then
                txtPreciov.Text = Val(txtartprecioventamayor.Text)
            Else
                txtPreciov.Text = Val(txtartprecioventamayor.Text) + (Val(txtartprecioventamayor.Text) * 0.18)
            End If
        Else
            If optconigv.Checked = True Then
                txtPreciov.Text = Val(txtartprecioventa.Text)
            Else
                txtPreciov.Text = Val(txtartprecioventa.Text) + (Val(txtartprecioventa.Text) * 0.18)
            End If
        End If


        txtPreciov.Text = Math.Round(Val(txtPreciov.Text), 2)
    End Sub

    Private Sub btnrecalcular_Click(sender As Object, e As EventArgs) Handles btnrecalcular.Click
        Dim sql As String, xid As Long = Val(txtven_id.Text)

        ' Sums quantity × price over the Inventario rows with inv_tipoInv_id 2 for this sale. The
        ' total is only shown, and writing the text box reruns txtvenmonto_TextChanged.
        sql = "select sum(inv_cantidad*inv_precio) as Monto from Inventario where inv_tipoInv_id = 2 And inv_Doc_id =" & xid
        Dim monto As Double = ctrl.buscarDATO(sql)
        txtvenmonto.Text = Format(monto, "##,##0.00")
    End Sub

    Private Sub btnfacturar_Click(sender As Object, e As EventArgs) Handles btnfacturar.Click
        ' Numbers the sale in its electronic series and then calls FacturarSunat. This happens
        ' only for the two electronic document types and for sales not yet FACTURADO.
        Dim cadsql As String
        Dim nuevoNum As Long, nuevoid As Long
        If UCase(cboestnombre.Text) = "FACTURADO" Then
            MsgBox("EL DOCUMENTO YA FUE FACTURADO", vbInformation + vbOKOnly, "mensaje")
            Exit Sub
        End If

        If UCase(cbodocnombre.Text) = "FACTURAELECTRONICA" Then
            ' The next number is the highest numeric ven_numdoc in the series plus 1, padded to 8
            ' digits. A highest of 41 gives "00000042", and an empty series gives "00000001"
            ' through Isnull.
            cadsql = "select Isnull(max(cast(ven_numdoc as int)),0) From Ventas Where ven_serie='" & FESerie & "'"
            txtserie.Text = FESerie
            Dim doc_id = ctrl.buscarid("SELECT Doc_id From Documentos Where doc_nombre='FacturaElectronica'")
            txtnumdoc.Text = Microsoft.VisualBasic.Right("00000000" & (CDbl(ctrl.buscarDATO(cadsql)) + 1), 8)
            nuevoNum = CLng(txtnumdoc.Text)
            nuevoid = CLng(txtven_id.Text)
            cadsql = nuevoid & ",'" & FESerie & "'," & nuevoNum
            ' sp_NuevaFE_Update receives the sale id, series and number before FacturarSunat runs.
            ctrl.actualizaDatos("sp_NuevaFE_Update " & cadsql)
            xnew = False
            FacturarSunat(xOBS, xDET)
            ' After invoicing, the state and document combos are set by their text.
            cboestnombre.Text = "Facturado"
            cbodocnombre.Text = "FacturaElectronica"

        ElseIf UCase(cbodocnombre.Text) = "BOLETAELECTRONICA" Then
            ' Same steps as the invoice branch, using the BESerie series.
            cadsql = "select Isnull(max(cast(ven_numdoc as int)),0) From Ventas Where ven_serie='" & BESerie & "'"
            txtserie.Text = BESerie
            Dim doc_id = ctrl.buscarid("SELECT Doc_id From Documentos Where doc_nombre='BoletaElectronica'")
            txtnumdoc.Text = Microsoft.VisualBasic.Right("00000000" & (CDbl(ctrl.buscarDATO(cadsql)) + 1), 8)
            nuevoNum = CLng(txtnumdoc.Text)
            nuevoid = CLng(txtven_id.Text)
            cadsql = nuevoid & ",'" & BESerie & "'," & nuevoNum
            ctrl.actualizaDatos("sp_NuevaFE_Update " & cadsql)
            xnew = False
            FacturarSunat(xOBS, xDET)
            cboestnombre.Text = "Facturado"
            cbodocnombre.Text = "BoletaElectronica"

        Else
            MsgBox("Algunos datos no se cumplen: Consultar con el area de sistemas")

        End If


    End Sub

End Class
