' Lets the user build and edit a quotation, a header plus detail lines, stored through the ctrl
' database helper, and later turn it into a sale. The form loads its lookup combos first. New or
' Modificar unlocks the header. Guardar inserts or updates the header and unlocks the item group.
' Lines are then added, edited in the grid or deleted by double-click, and after each change the
' header total is rewritten. The xnew flag chooses between insert and update. txtven_id holds the
' header id that verdetalles, actualizarmonto and the line insert all read. The
' optconigv/optsinigv pair decides whether an 18% surcharge is added to prices and totals.
Imports System.CodeDom
Imports Newtonsoft.Json.Linq
Imports System.Text.Json

Public Class frmCotizacion

    ''' <summary>
    ''' All database reads and writes in this form go through this one helper instance.
    ''' </summary>
    Dim ctrl As New claseBD
    ''' <summary>
    ''' Set True by btnnuevo, and False on load, by btnmodificar and after an update; btnguardar
    ''' reads it to call sp_Cotiza_insert or sp_Cotiza_update.
    ''' </summary>
    Dim xnew As Boolean
    Dim xnewitem As Boolean
    ''' <summary>
    ''' Kept by DataGridView1_SelectionChanged at the first-column value of the current grid row.
    ''' </summary>
    Dim idcoti As Long = 0

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Dispose()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Fills every lookup combo and the conditions grid, puts in default texts, and locks the
    ''' editing groups until Nuevo or Modificar is pressed.
    ''' </summary>
    Private Sub frmCotizacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The secondary grid stays hidden until btnnuevo shows it.
        DataGridView2.Visible = False
        Dim scli, sCondPago, sepago, destado, sDocumento As String
        xnew = False
        Dim nAlmacen As String
        ' Each query returns distinct names only. Clients and warehouses are limited to rows
        ' marked 'Activo'.
        scli = "select distinct cli_nombre from Clientes Where cli_estado='Activo'"
        sCondPago = "select distinct Cpag_nombre from CondicionPago"
        sepago = "select distinct Epago_nombre from EstadoPago"
        destado = "select distinct Est_nombre from Estado where Est_tabla='Ventas'"
        sDocumento = "select distinct doc_nombre from Documentos"
        Dim condicionVenta As String = "Select cond_nombre From CondicionesVenta Where cond_estado='Activo'"
        nAlmacen = "Select Loc_Nombre from Locales Where loc_TipoArea='Almacen' and loc_estado='Activo' order by 1"
        'Llenamos los combos
        ctrl.llenarcbo(cboclinombre, scli)
        ctrl.llenarcbo(cbocpagnombre, sCondPago)
        ctrl.llenarcbo(cboepagnombre, sepago)
        ctrl.llenarcbo(cboestnombre, destado)
        ctrl.llenarcbo(cbodocnombre, sDocumento)
        ctrl.LLenarGridview(DgvCondiciones, condicionVenta)
        ctrl.llenarcbo(CboAlmacen, nAlmacen)
        txtart_id.Text = ""
        ' xarea and Xus come from outside this form and are only shown here.
        txtarea.Text = xarea
        txtusunombre.Text = Xus
        ' Default texts are written into the editable portion of each combo. After that,
        ' cbodocnombre is switched to list-only style and disabled.
        cbodocnombre.SelectedText = "Factura"

        cboepagnombre.SelectedText = "Pendiente"
        cboestnombre.SelectedText = "Registrado"


        cbodocnombre.DropDownStyle = ComboBoxStyle.DropDownList

        cbodocnombre.Enabled = False

        txtserie.Visible = True

        cboclinombre.AutoCompleteSource = AutoCompleteSource.ListItems
        cboclinombre.AutoCompleteMode = AutoCompleteMode.Suggest

        txtvenmontoletras.CharacterCasing = CharacterCasing.Upper
        Grupoarticulos.Visible = True
        ' Save, print, the payment and state combos and all input groups start disabled; btnnuevo
        ' or btnmodificar turn them on.
        btnguardar.Enabled = False
        cboepagnombre.Enabled = False
        cboestnombre.Enabled = False
        btngeneraventa.Enabled = True
        btnimprimir.Enabled = False
        txtvenimporte.Enabled = False
        GroupBox1.Enabled = False
        Grupoarticulos.Enabled = False
        GroupBox3.Enabled = False
        GroupBox5.Enabled = False

        ' Columns 2 to 4 are right- or bottom-aligned and show thousands separators with up to two
        ' decimals, so 1234.5 displays as 1,234.5.
        DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
        DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns(2).DefaultCellStyle.Format = "#,##0.##"
        DataGridView1.Columns(3).DefaultCellStyle.Format = "#,##0.##"
        DataGridView1.Columns(4).DefaultCellStyle.Format = "#,##0.##"


    End Sub

    Private Sub cboclinombre_LostFocus(sender As Object, e As EventArgs) Handles cboclinombre.LostFocus
        cbodocnombre.Focus()
    End Sub

    ''' <summary>
    ''' When a client is picked, its document number and address are looked up by name, and the
    ''' branch combo is refilled from V_Clientesede.
    ''' </summary>
    Private Sub cboclinombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboclinombre.SelectedIndexChanged
        Dim sql, nCliente, sRuc As String
        ' Single quotes are doubled so a name such as O'Brien does not end the SQL string literal
        ' early.
        nCliente = Replace(cboclinombre.Text, "'", "''")
        cbosucursal.Text = ""

        sql = "select cli_doc from clientes where cli_nombre='" & nCliente & "'"
        sRuc = "select cli_direccion from clientes where cli_nombre='" & nCliente & "'"

        txtclidoc.Text = ctrl.buscarid(sql)
        txtclidireccion.Text = ctrl.buscarid(sRuc)
        Dim sSede As String
        sSede = "Select ClienteSede from V_Clientesede Where cliente='" & nCliente & "'"

        ctrl.llenarcbo(cbosucursal, sSede)
        ' The branch text is blanked after filling so no branch is preselected; btnguardar later
        ' turns cbosucursal.Text into Clised_id.
        cbosucursal.Text = ""
        cboclinombre.Focus()
    End Sub

    ''' <summary>
    ''' Enter in the article code either loads that article or opens the article search form.
    ''' </summary>
    Private Sub txtart_id_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtart_id.KeyPress
        Dim sql As String
        Dim color As Long
        Dim dtart As DataTable = New DataTable

        If e.KeyChar = Chr(13) Then
            ' Val reads only the leading numeric part, so "12abc" gives 12 and "abc" gives 0,
            ' which opens the search form.
            Dim parteEntera As Long = Val(txtart_id.Text)
            If parteEntera = 0 Or txtart_id.Text = "" Then
                frmBuscarArticuloscoti.Show()
            Else
                ' spSaldoArt is expected to return name, retail price, wholesale price and stock
                ' in columns 0 to 3.
                sql = "spSaldoArt " & parteEntera
                dtart = ctrl.LlenarDT(sql)
                If dtart.Rows.Count <> 0 Then
                    txtartnombre.Text = dtart.Rows(0).Item(0)
                    ' Setting the price boxes fires their TextChanged handlers, which fill
                    ' txtPreciov; that in turn recomputes txtvenimporte.
                    txtartprecioventa.Text = dtart.Rows(0).Item(1)
                    txtartprecioventamayor.Text = dtart.Rows(0).Item(2)
                    txtartstock.Text = dtart.Rows(0).Item(3)
                    txtvencant.Focus()
                Else
                    frmBuscarArticuloscoti.Show()
                End If
            End If
        End If
    End Sub

    Private Sub TextBox8_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles txtart_id.MouseDoubleClick
        ' The selected warehouse is handed to the search form before it is shown.
        frmBuscarArticuloscoti.almacen = CboAlmacen.Text
        frmBuscarArticuloscoti.Show()
    End Sub

    Private Sub txtvencant_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtvencant.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Agregar is only enabled when the computed amount is nonzero.
            btnagregar.Enabled = Val(txtvenimporte.Text) <> 0
            btnagregar.Focus()
        End If
    End Sub

    Private Sub txtvencant_TextChanged(sender As Object, e As EventArgs) Handles txtvencant.TextChanged

        Dim nCanti As String = txtvencant.Text
        Try
            Dim ximporte As String

            ' Amount is price times quantity without rounding; txtPreciov_TextChanged, by
            ' contrast, rounds to two decimals.
            ximporte = (Val(txtPreciov.Text) * Val(nCanti)).ToString

            txtvenimporte.Text = ximporte
        Catch ex As Exception
            MsgBox(" ")
        End Try

    End Sub

    Private Sub btnlimpiar_Click(sender As Object, e As EventArgs) Handles btnlimpiar.Click
        limpiarGrupo2()
    End Sub

    ''' <summary>
    ''' Chooses the wholesale or retail price. With optconigv checked the stored price is used as
    ''' is; otherwise 18% is added, so 100 becomes 118.
    ''' </summary>
    Private Sub chbartprecioventamayor_CheckedChanged(sender As Object, e As EventArgs) Handles chbartprecioventamayor.CheckedChanged
        If chbartprecioventamayor.Checked = True Then

            If optconigv.Checked = True Then

                txtPreciov.Text = Val(txtartprecioventamayor.Text)
            Else
                txtPreciov.Text = Val(txtartprecioventamayor.Text) + Val(txtartprecioventamayor.Text) * 0.18
            End If

        Else

            If optconigv.Checked = True Then

                txtPreciov.Text = Val(txtartprecioventa.Text)

            Else
                txtPreciov.Text = Val(txtartprecioventa.Text) + Val(txtartprecioventa.Text) * 0.18
            End If
        End If
        ' Math.Round to two decimals uses banker's rounding by default, so 2.125 becomes 2.12.
        txtPreciov.Text = Math.Round(Val(txtPreciov.Text), 2)
    End Sub

    ''' <summary>
    ''' Inserts one detail line for the header in txtven_id, adds its rounded amount to the running
    ''' total and writes that total back to the header. Example: total 100.00, price 12.50, quantity
    ''' 3 gives amount 37.50 and a new total of 137.50.
    ''' </summary>
    Private Sub btnagregar_Click(sender As Object, e As EventArgs) Handles btnagregar.Click
        DataGridView2.Enabled = False
        DataGridView2.Visible = False
        Dim sql, sql2, strCodigo, xprecioventa, xcant, xcod As String
        Dim fecha As Date = dtpfecha.Text
        Dim ximporte As Double
        Dim xcoti_id, xcodigo, xart_id As Integer
        Dim xcanti As Double
        Dim xprecio, xvalor As Double
        Dim xobserva As String = txtobservaitem.Text
        xcoti_id = Val(txtven_id.Text)
        xcodigo = 2


        ' txtart_id must hold a whole number here, or the implicit String-to-Integer conversion
        ' throws.
        xart_id = txtart_id.Text

        xcanti = Val(txtvencant.Text)
        xprecio = Val(txtPreciov.Text)
        ' Double.Parse accepts thousands separators, so a formatted total such as "1,234.50" reads
        ' back as a number.
        xvalor = Val(Double.Parse(txtvenmonto.Text))
        ximporte = Math.Round(xprecio * xcanti, 2)
        xvalor = Math.Round(xvalor + ximporte, 2)


        sql2 = "select max(dtcoti_id) from DTCotizacion"
        ' generarCodigo is given the maximum-dtcoti_id query, and its result becomes the first
        ' argument of the insert.
        strCodigo = ctrl.generarCodigo(sql2)

        ' Argument order: line id, quoted header id, article, quantity, price, quoted observation
        ' with quotes doubled.
        xcod = strCodigo & "," & "'" & xcoti_id & "'" & "," & xart_id & "," & xcanti & "," & xprecio & "," & "'" & Replace(xobserva, "'", "''") & "'"
        ctrl.actualizaDatos("sp_DTCotiza_insert " & xcod)
        actualizarmonto(xvalor)
        verdetalles()
        ' Both assignments fire txtvenmonto_TextChanged; the second one leaves the "##,##0.00"
        ' text that later parses read.
        txtvenmonto.Text = Math.Round((xvalor), 2)
        txtvenmonto.Text = Format(xvalor, "##,##0.00")
        txtart_id.Focus()
        btnagregar.Enabled = False
        txtobservaitem.Text = ""
        ' Clearing the article fields also clears txtvenimporte, and its handler then disables
        ' Agregar again.
        limpiarGrupo2()

    End Sub

    Private Sub txtoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtObserva.KeyPress
        If e.KeyChar = Chr(13) Then
            txtven_coti_id.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Starts a new quotation: header editing is on, items stay locked until the header is saved,
    ''' and the save will insert.
    ''' </summary>
    Private Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click
        Dim sepago, destado As String
        DataGridView1.ReadOnly = False
        btnguardar.Enabled = True

        ' 01/01/1900 marks "no due date"; btnguardar skips the due-date check when the date
        ' formats as "19000101".
        dtfechavcto.Value = "01/01/1900"

        xnew = True
        txtven_id.Enabled = True
        GroupBox1.Enabled = True
        Grupoarticulos.Enabled = False
        GroupBox3.Enabled = False
        GroupBox5.Enabled = False
        sepago = "Pendiente"
        destado = "Cotizacion"

        cbodocnombre.Text = "Proforma"
        cbocpagnombre.Text = "Contado"
        Try

            DataGridView2.Enabled = True
            DataGridView2.Visible = True
            ' ResetText empties the displayed text so SelectedText replaces it instead of being
            ' added to it.
            cboepagnombre.ResetText()
            cboestnombre.ResetText()
            cboepagnombre.SelectedText = "Pendiente"
            cboestnombre.SelectedText = "Cotizacion"
            optconigv.Enabled = True
            optsinigv.Enabled = True
            optconigv.Checked = True

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        limpiarGrupo2()
        limpiarGrupo1()
        cboclinombre.Focus()
        cbodocnombre.Enabled = True
        txtnumdoc.Enabled = True
        txtnumdoc.ReadOnly = False

        ' "(Automatico)" is a placeholder; Val turns it into 0, so verdetalles and actualizarmonto
        ' target id 0 until the save assigns a real id.
        txtven_id.Text = "(Automatico)"
        ' Setting the total to 0 fires txtvenmonto_TextChanged, which zeroes the subtotal, tax and
        ' amount-in-words fields.
        txtvenmonto.Text = 0

    End Sub

    ''' <summary>
    ''' Reopens the loaded quotation for editing; xnew is False, so Guardar updates the id already
    ''' in txtven_id.
    ''' </summary>
    Private Sub btnmodificar_Click(sender As Object, e As EventArgs) Handles btnmodificar.Click
        btnguardar.Enabled = True
        GroupBox1.Enabled = True
        Grupoarticulos.Enabled = True
        GroupBox3.Enabled = True
        txtven_id.Enabled = True
        xnew = False
        DataGridView1.ReadOnly = False
        DataGridView1.Enabled = True
        txtclidoc.ReadOnly = True
        txtclidireccion.ReadOnly = True

        cbodocnombre.Enabled = True
        txtnumdoc.ReadOnly = False
        optconigv.Enabled = True
        optsinigv.Enabled = True

        GroupBox1.Enabled = True

    End Sub

    ''' <summary>
    ''' Turns every combo name into an id through lookups, checks the document number, due date and
    ''' warehouse, and then calls the insert or update procedure with one shared argument list.
    ''' </summary>
    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        Dim sql2, sql, cod As String
        Dim sqlc, sqld, sqle As String
        Dim xdoc, xcli As Integer


        ' The newest ven_id is passed to generarCodigo, and its result becomes the id of a new
        ' header.
        sqlc = "select top 1 ven_id from Cotizacion order by ven_id desc"
        sqld = "select doc_id from Documentos where doc_nombre='" & Replace(cbodocnombre.Text, "'", "''") & "'"
        ' The client id is matched on SelectedItem, not on the typed text.
        sqle = "select cli_id from clientes where cli_nombre='" & Replace(CStr(cboclinombre.SelectedItem), "'", "''") & "'"

        Dim sql4 As String
        sql4 = "Select Clised_id From V_ClienteSede Where ClienteSede='" & Replace(cbosucursal.Text, "'", "''") & "'"



        Dim nCodAlm As String = "Select Loc_id from Locales Where loc_nombre='" & Replace(CboAlmacen.Text, "'", "''") & "'"

        Dim xcod, xart, xcoti_id, xdoc_id, xdoc_num, xnocompra, xtido, xnumidorep, xsubmonto, xigv As String
        Dim xmonto As Single
        Dim fecha As Date = dtpfecha.Text
        Dim fecha_vcto As String

        ' The due date is sent as yyyyMMdd text; the no-due-date marker becomes "19000101".
        fecha_vcto = Format(dtfechavcto.Value, "yyyyMMdd")

        Dim xobserva As String = txtObserva.Text
        Dim xser As String
        Dim xven_coti_id As Integer = Val(txtven_coti_id.Text)



        ' The document type is always "PROF" and the representation number is always "0".
        xtido = "PROF"

        xnumidorep = "0"
        xmonto = CSng(Double.Parse(txtvenmonto.Text))

        cod = ctrl.generarCodigo(sqlc)

        xcli = ctrl.buscarid(sqle)
        xdoc = ctrl.buscarid(sqld)

        Dim xepago, xcpago, xestado As Integer
        Dim xcliente_sed_id, xusauario, xestcompra, xestreg As Integer
        Dim xalmacen_id As Byte
        Dim xPrecioSinIgv As Integer
        xcliente_sed_id = ctrl.buscarid(sql4)
        xalmacen_id = ctrl.buscarid(nCodAlm)
        xusauario = xus_id


        xestcompra = 1

        ' Checked by upper-cased name: FACTURAELECTRONICA needs an 11-character client document
        ' and BOLETAELECTRONICA an 8-character one.
        If UCase(cbodocnombre.Text) = "FACTURAELECTRONICA" And txtclidoc.TextLength <> 11 Then
            MsgBox("El numero de documento no es correcto")
            Exit Sub
        End If
        If UCase(cbodocnombre.Text) = "BOLETAELECTRONICA" And txtclidoc.TextLength <> 8 Then
            MsgBox("El numero de documento no es correcto")
            Exit Sub
        End If

        If fecha_vcto <> "19000101" Then
            ' A real due date may not fall before the quotation date. Only the quotation date is
            ' cut to its date part.
            If dtfechavcto.Value < dtpfecha.Value.Date Then
                MsgBox("La fecha de Vencimiento no puede ser menor a la Fecha de Facturacion", MsgBoxStyle.Critical, "E R R O R")
                Exit Sub
            End If

        End If

        ' An id of 0 from the warehouse lookup stops the save with a message and changes nothing.
        If xalmacen_id = 0 Then
            MsgBox("El Almacen no fue seleccionado", MsgBoxStyle.Critical, "E R R O R")
        Else

            Dim sql5 As String
            sql5 = "Select top 1 cpag_id from CondicionPago where cpag_nombre='" & Replace(cbocpagnombre.Text, "'", "''") & "'"

            Dim sql6 As String
            sql6 = "Select top 1 epago_id from EstadoPago where epago_nombre='" & Replace(cboepagnombre.Text, "'", "''") & "'"

            Dim sql7 As String
            ' The state id is always the 'Cotizacion' row, whatever the state combo shows.
            sql7 = "Select top 1 est_id from Estado where est_tabla='Cotizacion' And est_nombre='Cotizacion'"

            Dim sql8 As String
            xcpago = Val(ctrl.buscarid(sql5))
            xepago = Val(ctrl.buscarid(sql6))
            xestado = Val(ctrl.buscarid(sql7))

            ' This flag is sent as 1 when optconigv is checked and 0 otherwise.
            If optconigv.Checked = True Then
                xPrecioSinIgv = 1
            Else
                xPrecioSinIgv = 0
            End If


            xser = txtGuia.Text

            If xnew = True Then
                ' The new id is shown before the insert so that adding lines, the total update and
                ' printing use it afterwards.
                txtven_id.Text = Val(cod)

                ' Argument order: id, date, observation, ven_coti_id, document, type, number,
                ' client, total, user, 1, payment condition, payment state, state, flag, series
                ' from txtGuia, due date, branch, warehouse. The update below sends the same list.
                cod = cod & "," & "'" & fecha & "'" & "," & "'" & Replace(xobserva, "'", "''") & "'" & "," & xven_coti_id & "," & xdoc & "," & "'" & xtido & "'" & "," & "'" & xnumidorep & "'" & "," & xcli & "," & "'" & xmonto & "'" & "," & xusauario & "," & xestcompra & "," & xcpago & "," & xepago & "," & xestado & "," & xPrecioSinIgv & "," & "'" & Replace(xser, "'", "''") & "'" & "," & "'" & fecha_vcto & "'" & "," & xcliente_sed_id & "," & xalmacen_id
                ctrl.actualizaDatos("sp_Cotiza_insert " & cod)

            Else
                cod = txtven_id.Text

                cod = cod & "," & "'" & fecha & "'" & "," & "'" & Replace(xobserva, "'", "''") & "'" & "," & xven_coti_id & "," & xdoc & "," & "'" & xtido & "'" & "," & "'" & xnumidorep & "'" & "," & xcli & "," & "'" & xmonto & "'" & "," & xusauario & "," & xestcompra & "," & xcpago & "," & xepago & "," & xestado & "," & xPrecioSinIgv & "," & "'" & Replace(xser, "'", "''") & "'" & "," & "'" & fecha_vcto & "'" & "," & xcliente_sed_id & "," & xalmacen_id
                ctrl.actualizaDatos("sp_Cotiza_update " & cod)
                xnew = False
            End If

            ' After saving, the header is locked, the item group is opened and printing is
            ' enabled.
            Grupoarticulos.Visible = True
            btnguardar.Enabled = False
            btnnuevo.Enabled = True
            btnmodificar.Enabled = True

            limpiarGrupo2()
            GroupBox1.Enabled = False
            Grupoarticulos.Enabled = True
            GroupBox3.Enabled = True
            GroupBox5.Enabled = False
            txtcomentario.Text = "Datos guardados"
            cbodocnombre.Enabled = False
            btnimprimir.Enabled = True
            txtart_id.Focus()
            ' The saved id is also copied to ClaseGen2.ven_idd for use outside this form.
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
        If e.KeyChar = Chr(13) Then
            txtObserva.Focus()
        End If
    End Sub

    Private Sub DataGridView1_CellErrorTextChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellErrorTextChanged

    End Sub

    ''' <summary>
    ''' When a Precio or Cantidad cell changes, both values for that row are written to
    ''' DTCOTIZACION, the grid is reloaded, and the header total is recomputed from the Importe
    ''' column.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Dim xcod, sql, precioventa As String
        Dim coti_id As Long
        Dim precio As Double
        Dim canti As Double
        Dim totalactual, total As Double

        Try
            Dim i As Integer
            If DataGridView1(0, 0) Is DBNull.Value Then
                Exit Sub
            End If
            coti_id = idcoti
            precio = Val(DataGridView1("precioventa", DataGridView1.CurrentCell.RowIndex).Value)
            canti = Val(DataGridView1("cantidad", DataGridView1.CurrentCell.RowIndex).Value)
            ' The row key used in the WHERE clause comes from the Inv_id column, which replaces
            ' the idcoti value copied just above.
            coti_id = Val(DataGridView1("Inv_id", DataGridView1.CurrentCell.RowIndex).Value)
            Dim nompropiedad As String = DataGridView1.Columns(e.ColumnIndex).DataPropertyName
            If UCase(nompropiedad) = "PRECIO" Or UCase(nompropiedad) = "CANTIDAD" Then
                If UCase(nompropiedad) = "PRECIO" Then
                    precio = Val(DataGridView1.CurrentCell.Value)
                    If optconigv.Checked = True Then

                    Else
                        ' With optsinigv on, an edited price gets the 18% added before it is
                        ' stored, so 10 is saved as 11.8.
                        precio = Math.Round(precio + (precio * 0.18), 2)
                    End If

                Else
                    canti = Val(DataGridView1.CurrentCell.Value)
                End If

                xcod = "Update DTCOTIZACION set dtcoti_cantidad=" & canti & ", dtcoti_precio=" & precio & " Where dtcoti_id=" & coti_id
                ctrl.actualizaDato(xcod)
                verdetalles()
                Dim nSuma As Double = 0
                For Each xrow As DataGridViewRow In DataGridView1.Rows
                    ' The empty new-row placeholder is left out of the sum.
                    If Not xrow.IsNewRow Then
                        nSuma = nSuma + Val(xrow.Cells("Importe").Value)
                    End If
                Next
                If optsinigv.Checked = True Then
                    ' In this mode the grid shows amounts without the 18%, so the sum is raised by
                    ' it; amounts 50 and 50 give 118.00.
                    nSuma = nSuma * 1.18
                End If
                nSuma = Math.Round(nSuma, 2)
                actualizarmonto(nSuma)
                txtvenmonto.Text = Format(nSuma, "##,##0.00")

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "E R R O R")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the current detail line after a Yes/No confirmation and subtracts its amount from
    ''' the total read before the delete.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        Dim xcod, sql As String
        Dim xtotal As Double
        Dim ximporte As Double
        xtotal = Double.Parse(txtvenmonto.Text)
        Dim rpta = MsgBox("Esta seguro de eliminar el registro seleccionado?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Precaucion")
        If rpta = vbNo Then
            Exit Sub
        End If
        xcod = CType(DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value, String)

        ' Column index 5 of the current row is taken as the line amount.
        ximporte = DataGridView1.Item(5, DataGridView1.CurrentCell.RowIndex).Value
        sql = "delete from DTCotizacion where dtcoti_id = " & " " & CType(xcod, Integer)
        ctrl.actualizaDatos(sql)
        verdetalles()
        If optconigv.Checked = True Then
            xtotal = xtotal - ximporte
        ElseIf optsinigv.Checked = True Then
            ' Without the 18% the shown amount is grossed up before subtracting: total 118 minus
            ' amount 50 gives 118 − 59 = 59.
            xtotal = xtotal - (ximporte * 1.18)

        End If
        ' The total is floored at zero.
        If xtotal < 0 Then
            xtotal = 0
        End If
        actualizarmonto(xtotal)
        txtvenmonto.Text = Format(xtotal, "##,##0.00")

    End Sub

    Private Sub cbocpagnombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbocpagnombre.KeyPress
        If e.KeyChar = Chr(13) Then
            btnguardar.Focus()
        End If
    End Sub

    Private Sub cbocpagnombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbocpagnombre.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Clears the article entry fields. Clearing txtartprecioventa sets txtPreciov to 0 through its
    ''' handler, and clearing txtvenimporte disables Agregar.
    ''' </summary>
    Sub limpiarGrupo2()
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
        txtvenmontoletras.Clear()
        txtarea.Clear()
        txtusunombre.Clear()
        txtcomentario.Clear()
        txtvensubmonto.Clear()
        txtvenigv.Clear()
        txtvenmonto.Clear()

    End Sub

    ''' <summary>
    ''' Resets the header fields; "000" makes Val(txtven_id.Text) equal 0.
    ''' </summary>
    Sub limpiarGrupo1()
        txtven_id.Text = "000"
        cbodocnombre.Text = ""
        txtserie.Clear()
        txtnumdoc.Clear()
        txtven_coti_id.Clear()

        txtclidoc.Clear()
        cboclinombre.Text = ""
        txtclidireccion.Clear()


        txtObserva.Clear()
        cbocpagnombre.Text = ""


    End Sub


    Private Sub txtven_coti_id_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtven_coti_id.KeyPress, txtGuia.KeyPress
        If e.KeyChar = Chr(13) Then
            cbocpagnombre.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the shared document search form in "COTIZACION" mode.
    ''' </summary>
    Private Sub btnbuscar_Click(sender As Object, e As EventArgs) Handles btnbuscar.Click
        btnimprimir.Enabled = True
        btnnuevo.Enabled = True
        FRMBuscarDocumento.Xform = "COTIZACION"
        FRMBuscarDocumento.Show()
    End Sub

    ''' <summary>
    ''' Writes the given total to Ven_monto of the header whose id is Val(txtven_id.Text).
    ''' </summary>
    Sub actualizarmonto(ByVal montofact As Double)
        Dim xven_id As Long = Val(txtven_id.Text)

        Dim sql, msql As String
        sql = "update Cotizacion set Ven_monto=" & montofact & " where Ven_id=" & Val(txtven_id.Text)

        ctrl.actualizaDatos(sql)
    End Sub

    ''' <summary>
    ''' Reloads the detail lines of the current header. Both queries output columns named Precio and
    ''' Importe; without the 18% they are taken from PreciosinIgv and a rounded subtotal.
    ''' </summary>
    Sub verdetalles()
        Dim sqlregistro As String
        If optconigv.Checked = True Then
            sqlregistro = "Select dtcoti_id,Articulo,Cantidad,Precio,Importe,Art_id from V_DTCotizacion Where Doc_id=" & Val(txtven_id.Text)
        Else
            sqlregistro = "Select dtcoti_id,Articulo,Cantidad,PreciosinIgv as Precio,round(subtotal,2) as Importe,Art_id from V_DtCotizacion Where Doc_id=" & Val(txtven_id.Text)
        End If
        ctrl.verDatos(DataGridView1, sqlregistro)
    End Sub

    Private Sub txtvenimporte_TextChanged(sender As Object, e As EventArgs) Handles txtvenimporte.TextChanged
        If Val(txtvenimporte.Text) = 0 Then
            btnagregar.Enabled = False
        Else
            btnagregar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Splits the gross total into subtotal and tax and writes the amount in words; 118.00 gives
    ''' 100.00 and 18.00.
    ''' </summary>
    Private Sub txtvenmonto_TextChanged(sender As Object, e As EventArgs) Handles txtvenmonto.TextChanged
        Dim nVenMonto As Double
        Dim nSubTotal As Double
        Dim nIgv As Double
        Dim xMnda As String
        If txtvenmonto.Text = "" Then
            nVenMonto = 0
        Else : nVenMonto = Double.Parse(txtvenmonto.Text, System.Globalization.NumberStyles.Number)

        End If

        nSubTotal = nVenMonto / 1.18
        nIgv = nSubTotal * 18 / 100

        txtvensubmonto.Text = Format(nSubTotal, "##,##0.00")
        txtvenigv.Text = Format(nIgv, "##,##0.00")

        txtvenmontoletras.Text = ClaseGen2.Letras(nVenMonto)
    End Sub

    Private Sub btnimprimir_Click(sender As Object, e As EventArgs) Handles btnimprimir.Click

        ' The report form receives the numeric header id before it is shown.
        frmRepcotizacion.ven_id = Val(txtven_id.Text)
        frmRepcotizacion.Show()
    End Sub
    Private Sub GuardarVenta()

    End Sub

    Private Sub cbodocnombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbodocnombre.SelectedIndexChanged
        If cbodocnombre.Text = "FACTURA" Then

        Else

        End If
    End Sub

    ''' <summary>
    ''' The retail price feeds txtPreciov only while the wholesale box is unchecked; this path adds
    ''' the 18% without rounding.
    ''' </summary>
    Private Sub txtartprecioventa_TextChanged(sender As Object, e As EventArgs) Handles txtartprecioventa.TextChanged
        If chbartprecioventamayor.Checked = True Then
            Exit Sub
        End If
        If optconigv.Checked = True Then

            txtPreciov.Text = Val(txtartprecioventa.Text)
        Else
            txtPreciov.Text = Val(txtartprecioventa.Text) + Val(txtartprecioventa.Text) * 0.18
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the retail handler: the wholesale price feeds txtPreciov only while the wholesale
    ''' box is checked.
    ''' </summary>
    Private Sub txtartprecioventamayor_TextChanged(sender As Object, e As EventArgs) Handles txtartprecioventamayor.TextChanged

        If chbartprecioventamayor.Checked = False Then
            Exit Sub
        End If
        If optconigv.Checked = True Then
            txtPreciov.Text = Val(txtartprecioventamayor.Text)
        Else
            txtPreciov.Text = Val(txtartprecioventamayor.Text) + Val(txtartprecioventamayor.Text) * 0.18
        End If
    End Sub

    Private Sub txtPreciov_TextChanged(sender As Object, e As EventArgs) Handles txtPreciov.TextChanged
        Dim nCanti As String = txtvencant.Text
        Try
            Dim ximporte As String

            ' Amount is rounded to two decimals here: price 12.5 and quantity 3 give 37.5.
            ximporte = Math.Round(Val(txtPreciov.Text) * Val(nCanti), 2)

            txtvenimporte.Text = ximporte
        Catch ex As Exception
            MsgBox(" ")
        End Try
    End Sub

    ''' <summary>
    ''' Re-runs the same price choice as the wholesale checkbox when the tax option changes, then
    ''' rounds to two decimals.
    ''' </summary>
    Private Sub optconigv_CheckedChanged(sender As Object, e As EventArgs) Handles optconigv.CheckedChanged
        If chbartprecioventamayor.Checked = True Then

            If optconigv.Checked = True Then

                txtPreciov.Text = Val(txtartprecioventamayor.Text)
            Else
                txtPreciov.Text = Val(txtartprecioventamayor.Text) + Val(txtartprecioventamayor.Text) * 0.18
            End If

        Else

            If optconigv.Checked = True Then

                txtPreciov.Text = Val(txtartprecioventa.Text)

            Else
                txtPreciov.Text = Val(txtartprecioventa.Text) + Val(txtartprecioventa.Text) * 0.18
            End If
        End If
        txtPreciov.Text = Math.Round(Val(txtPreciov.Text), 2)
    End Sub

    ''' <summary>
    ''' Turns the shown quotation into a sale, but only for a nonzero id whose state text reads
    ''' "COTIZACION". It then posts one inventory movement per grid row under the returned sale
    ''' number.
    ''' </summary>
    Private Sub btngeneraventa_Click(sender As Object, e As EventArgs) Handles btngeneraventa.Click
        Dim sql As String
        Dim coti As Long = Val(txtven_id.Text)
        Dim result As Integer
        result = MsgBox("Esta seguro de generar el registro de ventas para esta Cotización?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Pregunta")
        If result = MsgBoxResult.No Then Exit Sub
        If coti = 0 Then
            MsgBox("No existe una cotización válida para su Registro en Venta ", MsgBoxStyle.Critical, "Error")
        Else
            If UCase(cboestnombre.Text) <> "COTIZACION" Then
                MsgBox("La Cotizacion Nº :" & coti & " Ya se encuentra registrado en el módulo de Ventas o Esta Anulada", MsgBoxStyle.Critical, "Error")
            Else
                sql = "sp_CotiVenta_insert " & coti

                ' actualizarDatos, unlike actualizaDatos, returns a value; that value is used as
                ' the new sale number.
                Dim nrovta As Long = ctrl.actualizarDatos(sql)

                Dim fecha = Format(Now.Date, "yyyyMMdd"), nVenta As Long
                Dim nmodo = 2, nvencod, ncli, xgrav As Integer, ntido, nestado As Integer
                Dim xart_id As Integer
                Dim xcantidad As Double
                Dim xprecio, xgravada As Single
                nmodo = 2
                For Each xrow As DataGridViewRow In DataGridView1.Rows

                    xart_id = CType(xrow.Cells("Art_id").Value, Integer)
                    xcantidad = CType(xrow.Cells("cantidad").Value, Double)
                    xprecio = CType(xrow.Cells("precioventa").Value, Single)
                    If optconigv.Checked = True Then
                        xgravada = xprecio
                    Else
                        xgravada = xprecio + xprecio * 18 / 100
                    End If
                    ' Arguments: sale number, today as yyyyMMdd, mode 2, article, quantity, and
                    ' price (with 18% added when optsinigv is on).
                    Dim strValores = nrovta & "," & "'" & fecha & "'," & nmodo & "," & xart_id & "," & xcantidad & "," & xgravada
                    ctrl.actualizaDatos("sp_inventario_nuevo " & strValores)
                Next
                ' Changing the state text makes a second click fail the "COTIZACION" check above;
                ' nothing in this handler stores that state.
                cboestnombre.Text = "Venta Registrada"
                MsgBox("La cotizacion generó el Nº de Venta: " & nrovta)
            End If

        End If

    End Sub

    Private Sub btnvercondiciones_Click(sender As Object, e As EventArgs) Handles btnvercondiciones.Click
        GrupoCondi.Visible = True
    End Sub

    Private Sub btncerrarframe_Click(sender As Object, e As EventArgs) Handles btncerrarframe.Click
        GrupoCondi.Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds txtObserva from the conditions whose "id" cell is True, putting each one's
    ''' second-column text on its own line; two checked rows A and B give "A", a line break, then
    ''' "B".
    ''' </summary>
    Private Sub btnaceptacierra_Click(sender As Object, e As EventArgs) Handles btnaceptacierra.Click
        Dim band As Integer = 0
        txtObserva.Text = ""
        For i = 0 To DgvCondiciones.Rows.Count - 1
            If DgvCondiciones.Rows(i).Cells("id").Value = True Then
                If band = 0 Then
                    txtObserva.Text = DgvCondiciones.Rows(i).Cells(1).Value
                    band = 1

                Else
                    txtObserva.Text = txtObserva.Text + vbCrLf & DgvCondiciones.Rows(i).Cells(1).Value

                End If

            End If
        Next
        GrupoCondi.Visible = False
    End Sub

    Private Sub btncliente_Click(sender As Object, e As EventArgs) Handles btncliente.Click
        ' The client form is shown modally and disposed when it closes.
        frmClientes.ShowDialog()
        frmClientes.Dispose()
    End Sub

    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub txtart_id_TextChanged(sender As Object, e As EventArgs) Handles txtart_id.TextChanged
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
    End Sub

    ''' <summary>
    ''' Replaces the grid contents with the active-article row for the current line's art_id; any
    ''' error is ignored.
    ''' </summary>
    Private Sub btnmodi_Click(sender As Object, e As EventArgs) Handles btnmodi.Click
        Try
            Dim sidart As Long = DataGridView1("art_id", DataGridView1.CurrentCell.RowIndex).Value
            Dim sql As String = "select art_id,codigo,articulo,preciocompra,precioventa,precioventamayor,stockreal,presentacion,estado from V_Articulos where Estado='Activo' and art_id=" & Val(sidart)
            ctrl.verDatos(DataGridView1, sql)

        Catch ex As Exception
        End Try
    End Sub



    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        ' CurrentCell is Nothing while the grid is empty or reloading, so the handler returns
        ' early.
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        idcoti = DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value
    End Sub

    Private Sub DataGridView2_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick

    End Sub

    Private Sub txtart_id_StyleChanged(sender As Object, e As EventArgs) Handles txtart_id.StyleChanged

    End Sub

    Private Sub txtart_id_TabStopChanged(sender As Object, e As EventArgs) Handles txtart_id.TabStopChanged
    End Sub

    Private Sub btnAceptarcotizacion_Click(sender As Object, e As EventArgs) Handles btnAceptarcotizacion.Click

    End Sub

    Private Sub txtartnombre_TextChanged(sender As Object, e As EventArgs) Handles txtartnombre.TextChanged

    End Sub


End Class
