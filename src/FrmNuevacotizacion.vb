Imports System.Data.SqlClient
''' <summary>
''' Windows form for creating, editing and converting sales quotations kept in the Cotizacion and
''' DTCotizacion tables. btnguardar_Click saves the header first: it inserts when xnew is True and
''' updates otherwise. The id it leaves in txtven_id is the key that btnagregar_Click,
''' actualizarmonto, verdetalles and the grid handlers then use to add, edit and delete lines. Each
''' line change adjusts the total in txtvenmonto and writes it back through actualizarmonto;
''' txtvenmonto_TextChanged splits that total into an amount divided by 1.18, its 18 percent portion
''' and a text form. The optconigv option decides whether prices are used as stored or get 18
''' percent added, and CotizacionID makes Load fill in an existing quotation.
''' </summary>
Public Class FrmNuevacotizacion
    ''' <summary>
    ''' Shared helper for every database call in the form except CargarCotizacion, which opens its
    ''' own SqlDataAdapter on cadenasql.
    ''' </summary>
    Dim cls As New claseBD
    ''' <summary>
    ''' True after btnnuevo_Click, False after Load, btnmodificar_Click and an update.
    ''' btnguardar_Click reads it to choose between sp_CotizacionInsert and sp_Cotiza_update.
    ''' </summary>
    Dim xnew As Boolean
    Dim xnewitem As Boolean
    ''' <summary>
    ''' Holds the column-0 value of the current grid row, written by DataGridView1_SelectionChanged.
    ''' </summary>
    Dim Idcoti As Long
    Public cotiID As Long = 0

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Dispose()
        Me.Close()
    End Sub
    Private Sub cboclinombre_LostFocus(sender As Object, e As EventArgs) Handles CboCliente.LostFocus
        cbodocnombre.Focus()
    End Sub

    ''' <summary>
    ''' Fills the client's document number and address by looking up the typed name, then reloads
    ''' the branch combo with that client's sedes. The branch text is cleared before and after the
    ''' reload so no earlier client's branch stays selected. btnguardar_Click later turns the chosen
    ''' branch name back into an id.
    ''' </summary>
    Private Sub cboclinombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboCliente.SelectedIndexChanged
        Dim vcliente As String
        vcliente = CboCliente.Text

        cbosucursal.Text = ""
        Dim xsql2 As String
        Dim xsql3 As String
        ' TextoSql doubles single quotes, so a name such as Casa D'Oro becomes Casa D''Oro and
        ' stays inside the quoted literal.
        xsql2 = "select cli_doc from clientes where cli_nombre='" & TextoSql(vcliente) & "'"
        xsql3 = "select cli_direccion from clientes where cli_nombre='" & TextoSql(vcliente) & "'"
        txtclidoc.Text = cls.buscarid(xsql2)
        txtclidireccion.Text = cls.buscarid(xsql3)


        Dim CadRepete As String
        CadRepete = "Select ClienteSede from V_Clientesede Where cliente='" & TextoSql(vcliente) & "'"
        cls.llenarcbo(cbosucursal, CadRepete)
        cbosucursal.Text = ""

        CboCliente.Focus()
    End Sub


    ''' <summary>
    ''' On Enter, Val turns the text into a code: "12abc" gives 12, while "abc" or an empty box
    ''' gives 0 and opens the search form. For a nonzero code, spSaldoArt is read by column
    ''' position: 0 is the name, 1 the price, 2 the wholesale price and 3 the stock. When it returns
    ''' no row, the search form opens instead. Unlike the double-click path, this path does not pass
    ''' the warehouse to the search form.
    ''' </summary>
    Private Sub txtart_id_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtart_id.KeyPress
        If e.KeyChar = Chr(13) Then
            Dim xsql As String
            Dim codart As Long
            codart = Val(txtart_id.Text)
            If codart = 0 Or txtart_id.Text = "" Then
                frmBuscarArticuloscoti.Show(Me)
            Else
                xsql = "spSaldoArt " & codart
                Dim dt8 As New DataTable
                dt8 = cls.LlenarDT(xsql)
                ' A nonzero row count converts to True.
                If dt8.Rows.Count Then
                    txtartnombre.Text = dt8.Rows(0).Item(0)
                    ' Changing this text fires txtartprecioventa_TextChanged, which fills
                    ' txtPreciov, and that in turn recomputes the line amount.
                    txtartprecioventa.Text = dt8.Rows(0).Item(1)
                    txtartprecioventamayor.Text = dt8.Rows(0).Item(2)
                    txtartstock.Text = dt8.Rows(0).Item(3)
                    txtvencant.Focus()
                Else
                    frmBuscarArticuloscoti.Show(Me)
                End If
            End If
        End If
    End Sub

    Private Sub TextBox8_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles txtart_id.MouseDoubleClick
        ' The search form receives the warehouse name before it is shown.
        frmBuscarArticuloscoti.almacen = CboAlmacen.Text
        frmBuscarArticuloscoti.Show(Me)
    End Sub

    Private Sub txtvencant_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtvencant.KeyPress
        If e.KeyChar = Chr(13) Then
            btnagregar.Enabled = True
            btnagregar.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The line amount is Val(price) times Val(quantity), for example 10.5 × 3 = 31.5, and it is
    ''' not rounded here. A non-numeric quantity gives 0, and txtvenimporte_TextChanged then
    ''' disables Add.
    ''' </summary>
    Private Sub txtvencant_TextChanged(sender As Object, e As EventArgs) Handles txtvencant.TextChanged
        Dim Can As String
        Can = txtvencant.Text
        Dim impor As String
        Try
            impor = (Val(txtPreciov.Text) * Val(Can)).ToString
            txtvenimporte.Text = impor
        Catch ex As Exception
            MsgBox(" ")
        End Try
    End Sub

    Private Sub btnlimpiar_Click(sender As Object, e As EventArgs) Handles btnlimpiar.Click
        limpiarGrupo2()
    End Sub

    ''' <summary>
    ''' Picks the wholesale or the regular price. With optconigv checked the price is used as is;
    ''' otherwise 18 percent is added, so 10 becomes 11.8. The result is then rounded to 2 decimals.
    ''' Each write to txtPreciov refires txtPreciov_TextChanged, which recomputes the line amount.
    ''' </summary>
    Private Sub chbartprecioventamayor_CheckedChanged(sender As Object, e As EventArgs) Handles chbartprecioventamayor.CheckedChanged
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

    ''' <summary>
    ''' Adds one line to the quotation already saved under txtven_id. The line subtotal is price ×
    ''' quantity rounded to 2 decimals: 11.8 × 3 = 35.4. That subtotal is added to the displayed
    ''' total, so 100 becomes 135.4. The total is persisted with actualizarmonto and the grid is
    ''' reloaded with verdetalles.
    ''' </summary>
    Private Sub btnagregar_Click(sender As Object, e As EventArgs) Handles btnagregar.Click
        Dim xfecha As DateTime
        Dim xven_id, xpersi_id, xarti_id, xcant As Integer
        Dim xprecio, T, xsubt_vent As Double
        Dim xven_coti_id, xsql2 As String
        Dim max As String

        xfecha = dtpfecha.Text
        Dim xobserva As String
        xobserva = txtobservaitem.Text

        xven_id = Val(txtven_id.Text)
        xpersi_id = 2
        ' Implicit String-to-Integer conversions: non-numeric article text throws, and a
        ' fractional quantity is rounded to a whole number.
        xarti_id = txtart_id.Text
        xcant = txtvencant.Text
        xprecio = Val(txtPreciov.Text)
        ' Double.Parse accepts the thousands separators written by the "##,##0.00" format, but it
        ' throws on an empty box. btnnuevo_Click sets the box to 0 for that reason.
        T = Val(Double.Parse(txtvenmonto.Text))
        xsubt_vent = Math.Round(xprecio * xcant, 2)
        T = Math.Round(T + xsubt_vent, 2)
        xsql2 = "select max(dtcoti_id) from DTCotizacion"
        ' The max-id query goes to generarCodigo, and its result becomes the new line's id, the
        ' first procedure argument.
        max = cls.generarCodigo(xsql2)
        ' Positional arguments in this order: line id, quotation id (quoted), article, quantity,
        ' price, observation (quoted). They must match the parameter order of sp_DTCotiza_insert.
        xven_coti_id = max & "," & "'" & xven_id & "'" & "," & xarti_id & "," & xcant & "," & xprecio & ",'" & TextoSql(xobserva) & "'"

        cls.actualizaDatos("sp_DTCotiza_insert " & xven_coti_id)


        actualizarmonto(T)

        verdetalles()

        txtvenmonto.Text = Math.Round(T, 2)
        ' This formatted value replaces the one set just above, and it is what
        ' txtvenmonto_TextChanged parses.
        txtvenmonto.Text = Format(T, "##,##0.00")
        txtart_id.Focus()
        btnagregar.Enabled = False
        txtobservaitem.Text = ""
        ' Clearing the line fields empties txtvenimporte, which also keeps Add disabled through
        ' txtvenimporte_TextChanged.
        limpiarGrupo2()

    End Sub

    Private Sub txtoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtObserva.KeyPress
        If e.KeyChar = Chr(13) Then
            txtven_coti_id.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Resets the form for a new quotation. It enables the header group but keeps the article group
    ''' disabled until the header is saved. It sets a 01/01/1900 due date, which btnguardar_Click
    ''' reads as "no due date" and skips its date check for.
    ''' </summary>
    Private Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click
        DgvDetalle.ReadOnly = False
        btnguardar.Enabled = True
        dtfechavcto.Value = "01/01/1900"
        xnew = True
        txtven_id.Enabled = True

        GroupBox1.Enabled = True
        Grupoarticulos.Enabled = False
        GroupBox3.Enabled = False
        GroupBox5.Enabled = False
        Dim Epagnombre, Estanombre As String

        Epagnombre = "Pendiente"
        Estanombre = "Cotizacion"
        cbodocnombre.Text = "Proforma"
        CboFormaPago.Text = "Contado"
        Try
            DgvDetalle.Enabled = True
            DgvDetalle.Visible = True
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
        ' limpiarGrupo1 blanks the document and payment combos and sets txtven_id to "000", so it
        ' overwrites the defaults set earlier in this method.
        limpiarGrupo2()
        limpiarGrupo1()

        CboCliente.Focus()
        cbodocnombre.Enabled = True
        txtnumdoc.Enabled = True

        txtnumdoc.ReadOnly = False

        ' Set after limpiarGrupo1 so the placeholder wins. Val reads it as 0 until
        ' btnguardar_Click writes the real id.
        txtven_id.Text = "(Automatico)"
        ' Starts the total at 0 so later Double.Parse calls on txtvenmonto have a number to read.
        txtvenmonto.Text = 0
    End Sub

    ''' <summary>
    ''' Reopens the loaded quotation for editing. Clearing xnew makes btnguardar_Click call
    ''' sp_Cotiza_update with the id already in txtven_id, and the article group is enabled so lines
    ''' can be added right away.
    ''' </summary>
    Private Sub btnmodificar_Click(sender As Object, e As EventArgs) Handles btnmodificar.Click
        btnguardar.Enabled = True
        GroupBox1.Enabled = True
        Grupoarticulos.Enabled = True
        GroupBox3.Enabled = True

        txtven_id.Enabled = True

        xnew = False
        DgvDetalle.ReadOnly = False
        DgvDetalle.Enabled = True

        txtclidoc.ReadOnly = True
        txtclidireccion.ReadOnly = True
        cbodocnombre.Enabled = True

        txtnumdoc.ReadOnly = False
        optconigv.Enabled = True
        optsinigv.Enabled = True

        GroupBox1.Enabled = True
    End Sub

    ''' <summary>
    ''' Turns each combo's text into an id with lookup queries, validates, and then inserts or
    ''' updates the header. Both paths pass the same 19 positional arguments. All lookups, including
    ''' the new-id query, run before any validation can abort the save.
    ''' </summary>
    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        Dim xsqlventa, xsqlmax, xsqldoc, xsqlclien, xsql6, xsqlsede, xsqltipoalmacen, vven_est, vven_epago, vFech_Vcto As String
        Dim xven_id As String
        Dim vcliente, xdoc, xven_coti_id, vven_incigv, vven_us_id, vven_loc_id As Integer
        Dim xclisede_id As Long
        Dim xven_loc_id As Byte
        Dim xFech As DateTime
        Dim vven_serie, vven_numdoc, vven_Observa, vven_NroGuia As String
        Dim vven_monto As Single
        xsqlmax = "select top 1 ven_id from Cotizacion order by ven_id desc"
        xsqldoc = "select doc_id from Documentos where doc_nombre='" & TextoSql(cbodocnombre.Text) & "'"
        xsqlclien = "select cli_id from clientes where cli_nombre='" & TextoSql(CboCliente.Text) & "'"
        xsqlsede = "Select Clised_id From V_ClienteSede Where ClienteSede='" & TextoSql(cbosucursal.Text) & "'"
        xsqltipoalmacen = "Select Loc_id from Locales Where loc_nombre='" & TextoSql(CboAlmacen.Text) & "'"
        xFech = dtpfecha.Text
        ' The yyyyMMdd form of the due date; "19000101" marks the default set by btnnuevo_Click.
        vFech_Vcto = Format(dtfechavcto.Value, "yyyyMMdd")
        vven_Observa = txtObserva.Text
        xven_coti_id = Val(txtven_coti_id.Text)


        ' Series and number are fixed for every quotation saved here.
        vven_serie = "PROF"
        vven_numdoc = "0"
        ' Parsed as Double but stored in a Single, which keeps fewer significant digits.
        vven_monto = Double.Parse(txtvenmonto.Text)
        xven_id = cls.generarCodigo(xsqlmax)
        vcliente = cls.buscarid(xsqlclien)
        xdoc = cls.buscarid(xsqldoc)
        xclisede_id = CInt(cls.buscarid(xsqlsede))
        ' Assigned to a Byte, so a warehouse id above 255 raises OverflowException.
        xven_loc_id = cls.buscarid(xsqltipoalmacen)
        vven_us_id = xus_id
        vven_loc_id = 1
        ' Compared in upper case, so "FacturaElectronica" needs an 11-character client document
        ' and "BoletaElectronica" needs an 8-character one.
        If UCase(cbodocnombre.Text) = "FACTURAELECTRONICA" And txtclidoc.TextLength <> 11 Then
            MsgBox("El numero de documento no es correcto")
            Exit Sub
        End If
        If UCase(cbodocnombre.Text) = "BOLETAELECTRONICA" And txtclidoc.TextLength <> 8 Then
            MsgBox("El numero de documento no es correcto")
            Exit Sub
        End If
        ' The due date is compared with the date part of the issue date, so a due date one day
        ' earlier is rejected while the same day passes.
        If vFech_Vcto <> "19000101" Then
            If dtfechavcto.Value < dtpfecha.Value.Date Then
                MsgBox("La fecha de Vencimiento no puede ser menor a la Fecha de Facturacion", vbCritical, "E R R O R")
                Exit Sub
            End If
        End If
        If xven_loc_id = 0 Then
            MsgBox("El Almacen no fue seleccionado", vbCritical, "E R R O R")
            Exit Sub
        End If

        Dim vven_epago_id, vven_cpago_id, vven_estado_id As Integer
        xsql6 = "Select top 1 cpag_id from CondicionPago where cpag_nombre='" & TextoSql(CboFormaPago.Text) & "'"
        vven_epago = "Select top 1 epago_id from EstadoPago where epago_nombre='" & TextoSql(cboepagnombre.Text) & "'"
        ' The state id is always the 'Cotizacion' state of the 'Cotizacion' table, whatever
        ' cboestnombre shows.
        vven_est = "Select top 1 est_id from Estado where est_tabla='Cotizacion' And est_nombre='Cotizacion'"

        vven_cpago_id = Val(cls.buscarid(xsql6))
        vven_epago_id = Val(cls.buscarid(vven_epago))
        vven_estado_id = Val(cls.buscarid(vven_est))

        If optconigv.Checked = True Then
            vven_incigv = 1
        Else
            vven_incigv = 0
        End If

        vven_NroGuia = txtGuia.Text

        ' Positional argument order: id, date, observation, coti id, document, series, number,
        ' client, amount, user, local, payment condition, payment state, state, incigv flag,
        ' guide, due date, branch, warehouse.
        If xnew Then

            ' Shows the numeric form of the generated id. Later line inserts and actualizarmonto
            ' use this value as the quotation key.
            txtven_id.Text = Val(xven_id)
            xsqlventa = xven_id & ",'" & xFech & "','" & TextoSql(vven_Observa) & "'," & xven_coti_id & "," & xdoc & ",'" & vven_serie & "','" & vven_numdoc & "'," & vcliente & _
                ",'" & vven_monto & "'," & vven_us_id & "," & vven_loc_id & "," & vven_cpago_id & "," & vven_epago_id & "," & vven_estado_id & "," & vven_incigv & ",'" & TextoSql(vven_NroGuia) & "','" & vFech_Vcto & "'," & xclisede_id & "," & xven_loc_id
            cls.actualizaDatos("sp_CotizacionInsert " & xsqlventa)
            Dim cmd As New List(Of SqlParameter)
            cmd.Add(New SqlParameter("Ven_Fecha", xFech))
            cmd.Add(New SqlParameter("@ven_serie", vven_serie))
            cmd.Add(New SqlParameter("@ven_numdoc", vven_numdoc))
            cmd.Add(New SqlParameter("@ven_cli_id", vcliente))
            cmd.Add(New SqlParameter("@ven_us_id", vven_us_id))
            cmd.Add(New SqlParameter("@ven_loc_id", vven_loc_id))
            cmd.Add(New SqlParameter("@ven_cpago_id", vven_cpago_id))
            cmd.Add(New SqlParameter("@ven_epag_id", vven_cpago_id))
            cmd.Add(New SqlParameter("@ven_incigv", vven_incigv))
            cmd.Add(New SqlParameter("@ven_NroGuia", vven_NroGuia))
            cmd.Add(New SqlParameter("@ven_FechaVcto", vFech_Vcto))
            cmd.Add(New SqlParameter("@Ven_Observa", vven_Observa))
            cmd.Add(New SqlParameter("@ven_clisede_id", xclisede_id))
        Else
            xven_id = txtven_id.Text
            xsqlventa = xven_id & ",'" & xFech & "','" & TextoSql(vven_Observa) & "'," & xven_coti_id & "," & xdoc & ",'" & vven_serie & "','" & vven_numdoc & "'," & vcliente & _
                ",'" & vven_monto & "'," & vven_us_id & "," & vven_loc_id & "," & vven_cpago_id & "," & vven_epago_id & "," & vven_estado_id & "," & vven_incigv & ",'" & TextoSql(vven_NroGuia) & "','" & vFech_Vcto & "'," & xclisede_id & "," & xven_loc_id
            cls.actualizaDatos("sp_Cotiza_update " & xsqlventa)
            xnew = False
        End If
        ' After saving, the header is locked and the article group opened so detail lines can be
        ' entered.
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
        ' The saved id is also passed to ClaseGen2.ven_idd.
        ClaseGen2.ven_idd = txtven_id.Text

        txtclidoc.ReadOnly = False
        txtclidireccion.ReadOnly = False
        cbodocnombre.Enabled = False

        txtnumdoc.ReadOnly = False
        optconigv.Enabled = True
        optsinigv.Enabled = True
    End Sub

    Private Sub cbodocnombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbodocnombre.KeyPress
        If e.KeyChar = Chr(13) Then
            txtObserva.Focus()
        End If
    End Sub

    Private Sub DataGridView1_CellErrorTextChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DgvDetalle.CellErrorTextChanged

    End Sub
    ''' <summary>
    ''' Runs only when the edited column's DataPropertyName is PRECIO or CANTIDAD. The new price and
    ''' quantity are written straight into DTCOTIZACION, using the Inv_id cell of the current row as
    ''' the key. The total is then rebuilt as the sum of Importe in V_DTCotizacion for this
    ''' quotation, not adjusted incrementally, and shown formatted. It exits early when the first
    ''' grid cell is DBNull.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DgvDetalle.CellValueChanged
        Try
            Dim xestado, xcolumn As String
            Dim xcodcoti As Long
            Dim xprecio As Double
            Dim Xcant As Double
            If DgvDetalle.Item(0, 0) Is DBNull.Value Then
                Exit Sub
            End If
            xcodcoti = Idcoti
            xprecio = Val(DgvDetalle.Item("precioventa", DgvDetalle.CurrentCell.RowIndex).Value)
            Xcant = Val(DgvDetalle.Item("cantidad", DgvDetalle.CurrentCell.RowIndex).Value)
            xcodcoti = Val(DgvDetalle.Item("Inv_id", DgvDetalle.CurrentCell.RowIndex).Value)
            xcolumn = DgvDetalle.Columns(e.ColumnIndex).DataPropertyName

            If UCase(xcolumn) = "PRECIO" Or UCase(xcolumn) = "CANTIDAD" Then

                If UCase(xcolumn) = "PRECIO" Then
                    xprecio = Val(DgvDetalle.CurrentCell.Value)
                    If optconigv.Checked = True Then
                    Else
                        ' With optconigv unchecked the grid shows prices without the 18 percent,
                        ' so an edited 10 is stored as 11.8.
                        xprecio = Math.Round((xprecio + (xprecio * 0.18)), 2)
                    End If
                Else
                    Xcant = Val(DgvDetalle.CurrentCell.Value)
                End If

                xestado = "Update DTCOTIZACION set dtcoti_cantidad=" & Xcant & ", dtcoti_precio=" & xprecio & " Where dtcoti_id=" & xcodcoti
                cls.actualizaDato(xestado)
                verdetalles()
                Dim T As Double = cls.buscarValor("Select sum(Importe) from V_DTCotizacion Where Doc_id=" & Val(txtven_id.Text))
                actualizarmonto(T)
                txtvenmonto.Text = Format(T, "##,##0.00")

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the current line after a Yes/No confirmation. The id is taken from column 0 and the
    ''' subtotal from column 5, both read before verdetalles reloads the grid and the row
    ''' disappears. The total drops by the subtotal, or by the subtotal × 1.18 when optconigv is
    ''' unchecked: 118 − 50 × 1.18 = 59. A negative result is clamped to 0.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DgvDetalle.DoubleClick
        Dim xcodsesion, xsql As String
        Dim T As Double = Double.Parse(txtvenmonto.Text)
        Dim _subt As Double
        Dim r As Object

        r = MsgBox("Esta seguro de eliminar el registro seleccionado?", vbQuestion + vbYesNo, "Precaucion")
        If r = MsgBoxResult.No Then Exit Sub
        xcodsesion = DgvDetalle.Item(0, DgvDetalle.CurrentCell.RowIndex).Value
        _subt = CType(DgvDetalle.Item(5, DgvDetalle.CurrentCell.RowIndex).Value, Double)


        xsql = "delete from DTCotizacion where dtcoti_id =  " & CType(xcodsesion, Integer)
        cls.actualizaDatos(xsql)
        verdetalles()

        If optconigv.Checked = True Then
            T = T - _subt
        ElseIf optsinigv.Checked = True Then
            T = T - (_subt * 1.18)
        End If

        If T < 0 Then
            T = 0
        End If

        actualizarmonto(T)

        txtvenmonto.Text = Format(T, "##,##0.00")

    End Sub
    Private Sub cbocpagnombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CboFormaPago.KeyPress
        If e.KeyChar = Chr(13) Then
            btnguardar.Focus()
        End If
    End Sub

    Private Sub cbocpagnombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboFormaPago.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Clears the pending line. Clearing the price fields and unchecking the wholesale box fire
    ''' their handlers, which set txtPreciov to 0 when those fields held values.
    ''' </summary>
    Public Sub limpiarGrupo2()
        txtart_id.Clear()
        txtartnombre.Clear()
        txtartprecioventa.Clear()
        txtartprecioventamayor.Clear()
        txtartstock.Clear()
        txtvencant.Clear()
        txtvenimporte.Clear()
        chbartprecioventamayor.Checked = False
    End Sub

    ''' <summary>
    ''' Clearing txtvenmonto fires its TextChanged, which treats an empty box as 0.
    ''' </summary>
    Public Sub limpiarGrupo5()
        txtvenmontoletras.Clear()
        txtarea.Clear()
        txtusunombre.Clear()
        txtcomentario.Clear()
        txtvensubmonto.Clear()
        txtvenigv.Clear()
        txtvenmonto.Clear()
    End Sub
    ''' <summary>
    ''' "000" makes Val(txtven_id.Text) return 0 until a quotation is saved or loaded.
    ''' </summary>
    Public Sub limpiarGrupo1()
        txtven_id.Text = "000"
        cbodocnombre.Text = ""
        txtserie.Clear()
        txtnumdoc.Clear()
        txtven_coti_id.Clear()

        txtclidoc.Clear()
        CboCliente.Text = ""
        txtclidireccion.Clear()
        txtObserva.Clear()
        CboFormaPago.Text = ""
    End Sub

    ''' <summary>
    ''' Shared Enter handler: both the guide box and txtven_coti_id move focus to the payment combo.
    ''' </summary>
    Private Sub txtven_coti_id_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGuia.KeyPress, txtven_coti_id.KeyPress
        If e.KeyChar = Chr(13) Then
            CboFormaPago.Focus()
        End If
    End Sub

    Private Sub btnbuscar_Click(sender As Object, e As EventArgs) Handles btnbuscar.Click
        btnimprimir.Enabled = True
        btnnuevo.Enabled = True

        FRMBuscarDocumento.Xform = "COTIZACION"
        FRMBuscarDocumento.Show()
    End Sub

    ''' <summary>
    ''' Writes the given amount as Ven_monto for the quotation whose id is Val(txtven_id.Text).
    ''' Called by btnagregar_Click, the cell-edit handler and the delete handler.
    ''' </summary>
    Public Sub actualizarmonto(ByVal montofact As Double)
        Dim xestado As Long
        Dim xsql As String
        xestado = Val(txtven_id.Text)
        xsql = "update Cotizacion set Ven_monto=" & montofact & " where Ven_id=" & Val(txtven_id.Text)
        cls.actualizaDatos(xsql)
    End Sub

    ''' <summary>
    ''' With optconigv checked, the grid shows stored prices and amounts. Otherwise PreciosinIgv and
    ''' the rounded subtotal are aliased to the same Precio and Importe names, so the grid sees
    ''' identical column names either way.
    ''' </summary>
    Public Sub verdetalles()
        Dim xsql As String

        If optconigv.Checked = True Then
            xsql = "Select dtcoti_id,Articulo,Cantidad,Precio,Importe,Art_id from V_DTCotizacion Where Doc_id=" & Val(txtven_id.Text)
        Else
            xsql = "Select dtcoti_id,Articulo,Cantidad,PreciosinIgv as Precio,round(subtotal,2) as Importe,Art_id from V_DtCotizacion Where Doc_id=" & Val(txtven_id.Text)
        End If
        cls.verDatos(DgvDetalle, xsql)

    End Sub

    ''' <summary>
    ''' Add stays enabled only for a nonzero line amount; Val of an empty box is 0.
    ''' </summary>
    Private Sub txtvenimporte_TextChanged(sender As Object, e As EventArgs) Handles txtvenimporte.TextChanged
        If Val(txtvenimporte.Text) = 0 Then
            btnagregar.Enabled = False
        Else
            btnagregar.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Treats the total as including 18 percent. The first part is total / 1.18 and the second is
    ''' 18 percent of that part, so 118 gives 100 and 18. NumberStyles.Number accepts the thousands
    ''' separators written by the "##,##0.00" format.
    ''' </summary>
    Private Sub txtvenmonto_TextChanged(sender As Object, e As EventArgs) Handles txtvenmonto.TextChanged
        Dim cmonto, csubmonto, cigv As Double
        If txtvenmonto.Text = "" Then
            cmonto = 0
        Else
            cmonto = Double.Parse(txtvenmonto.Text, Globalization.NumberStyles.Number)
        End If
        csubmonto = cmonto / 1.18
        cigv = csubmonto * 18 / 100
        txtvensubmonto.Text = Format(csubmonto, "##,##0.00")
        txtvenigv.Text = Format(cigv, "##,##0.00")

        ' The total goes as a string to ClaseGen2.Letras, and its result is shown in the words
        ' box.
        txtvenmontoletras.Text = ClaseGen2.Letras(CStr(cmonto))
    End Sub

    Private Sub btnimprimir_Click(sender As Object, e As EventArgs) Handles btnimprimir.Click
        frmRepcotizacion.ven_id = Val(txtven_id.Text)
        frmRepcotizacion.Show()
    End Sub

    Private Sub GuardarVenta()

    End Sub

    Private Sub cbodocnombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbodocnombre.SelectedIndexChanged
        If cbodocnombre.Text = "FACTURA" Then

        End If
    End Sub

    ''' <summary>
    ''' Only applies while the wholesale box is unchecked. The result is not rounded here, unlike
    ''' the CheckedChanged handlers.
    ''' </summary>
    Private Sub txtartprecioventa_TextChanged(sender As Object, e As EventArgs) Handles txtartprecioventa.TextChanged
        If chbartprecioventamayor.Checked = True Then
            Exit Sub
        Else
            If optconigv.Checked = True Then
                txtPreciov.Text = Val(txtartprecioventa.Text)
            Else
                txtPreciov.Text = Val(txtartprecioventa.Text) + (Val(txtartprecioventa.Text) * 0.18)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the regular-price handler; it only applies while the wholesale box is checked.
    ''' </summary>
    Private Sub txtartprecioventamayor_TextChanged(sender As Object, e As EventArgs) Handles txtartprecioventamayor.TextChanged
        If chbartprecioventamayor.Checked = False Then
            Exit Sub
        Else
            If optconigv.Checked = True Then
                txtPreciov.Text = Val(txtartprecioventamayor.Text)
            Else
                txtPreciov.Text = Val(txtartprecioventamayor.Text) + (Val(txtartprecioventamayor.Text) * 0.18)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Line amount rounded to 2 decimals: 11.8 × 3 = 35.4.
    ''' </summary>
    Private Sub txtPreciov_TextChanged(sender As Object, e As EventArgs) Handles txtPreciov.TextChanged
        Dim Can As String
        Can = txtvencant.Text
        Dim impor As String
        Try
            impor = Math.Round(Val(txtPreciov.Text) * Val(Can), 2)
            txtvenimporte.Text = impor
        Catch ex As Exception
            MsgBox(" ")
        End Try


    End Sub

    ''' <summary>
    ''' Recomputes only the pending line price, with the same rules and rounding as the wholesale
    ''' checkbox handler. The grid keeps the query chosen at its last verdetalles call until it is
    ''' reloaded.
    ''' </summary>
    Private Sub optconigv_CheckedChanged(sender As Object, e As EventArgs) Handles optconigv.CheckedChanged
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

    ''' <summary>
    ''' Asks for confirmation first, then requires a nonzero id and a state text of "COTIZACION"
    ''' (any case). The value returned for sp_CotiVenta_insert is taken as the sale number. Each
    ''' grid row then posts sp_inventario_nuevo with that number, today's yyyyMMdd date, the fixed
    ''' value 2, the article, the quantity and the price. When optconigv is unchecked the price gets
    ''' 18 percent added, so 10 becomes 11.8.
    ''' </summary>
    Private Sub btngeneraventa_Click(sender As Object, e As EventArgs) Handles btngeneraventa.Click
        Dim xsql As String
        Dim xcoti_id As Long
        xcoti_id = Val(txtven_id.Text)
        If MsgBox("Esta seguro de generar el registro de ventas para esta Cotización?", vbCritical + vbYesNo + vbQuestion, "Pregunta") = vbNo Then
            Exit Sub
        End If
        If xcoti_id = 0 Then
            MsgBox("No existe una cotización válida para su Registro en Venta ", vbCritical, "Error")
            Exit Sub
        End If
        If UCase(cboestnombre.Text) <> "COTIZACION" Then
            MsgBox("La Cotizacion Nº :" & xcoti_id & " Ya se encuentra registrado en el módulo de Ventas", vbCritical, "Error")
            Exit Sub
        End If

        xsql = "sp_CotiVenta_insert " & xcoti_id
        Dim xnumcoti As Long
        xnumcoti = cls.actualizarDatos(xsql)
        Dim xsql2, xFecha As String
        Dim xarti_id, xprestablecino As Integer
        Dim xdtco_cantidad As Double
        Dim xdtco_precio As Single
        xFecha = Format(Now.Date, "yyyyMMdd")
        xprestablecino = 2

        xprestablecino = 2
        For Each row As DataGridViewRow In DgvDetalle.Rows
            xarti_id = row.Cells("Art_id").Value
            xdtco_cantidad = row.Cells("cantidad").Value
            xdtco_precio = row.Cells("precioventa").Value
            If optconigv.Checked = True Then
                xdtco_precio = xdtco_precio
            Else
                xdtco_precio = xdtco_precio + (xdtco_precio * 18 / 100)
            End If
            xsql2 = xnumcoti & ",'" & xFecha & "'," & xprestablecino & "," & xarti_id & "," & xdtco_cantidad & "," & xdtco_precio
            cls.actualizaDatos("sp_inventario_nuevo " & xsql2)

        Next

        MsgBox("La cotizacion generó el Nº de Venta: " & xnumcoti, vbOKOnly)
    End Sub

    Private Sub btnvercondiciones_Click(sender As Object, e As EventArgs) Handles btnvercondiciones.Click
        GrupoCondi.Visible = True

    End Sub

    Private Sub btncerrarframe_Click(sender As Object, e As EventArgs) Handles btncerrarframe.Click
        GrupoCondi.Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds the observation from scratch out of the second cell of each checked condition row,
    ''' joined by line breaks. The flag keeps a break from appearing before the first entry: with B
    ''' and C checked the result is "B", a line break, then "C".
    ''' </summary>
    Private Sub btnaceptacierra_Click(sender As Object, e As EventArgs) Handles btnaceptacierra.Click
        Dim flag As Integer = 0
        txtObserva.Text = ""
        For i As Integer = 0 To DgvCondiciones.Rows.Count - 1
            If DgvCondiciones.Rows(i).Cells("id").Value = True Then
                If flag = 0 Then
                    txtObserva.Text = DgvCondiciones.Rows(i).Cells(1).Value
                    flag = 1
                Else
                    txtObserva.Text = txtObserva.Text & vbCrLf & DgvCondiciones.Rows(i).Cells(1).Value
                End If
            End If
        Next
        GrupoCondi.Visible = False
    End Sub

    Private Sub btncliente_Click(sender As Object, e As EventArgs) Handles btncliente.Click
        ' Opens the client form modally; this handler does not reload CboCliente afterwards.
        frmClientes.ShowDialog()
        frmClientes.Dispose()

    End Sub

    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub txtart_id_TextChanged(sender As Object, e As EventArgs) Handles txtart_id.TextChanged

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvDetalle.CellContentClick

    End Sub

    ''' <summary>
    ''' Replaces the grid contents with the V_Articulos row of the current line's article, for
    ''' active articles only. Any exception is swallowed silently.
    ''' </summary>
    Private Sub btnmodi_Click(sender As Object, e As EventArgs) Handles btnmodi.Click
        Try
            Dim xsql As String
            Dim cod As Long
            cod = DgvDetalle.Item("art_id", DgvDetalle.CurrentCell.RowIndex).Value

            xsql = "select art_id,codigo,articulo,preciocompra,precioventa,precioventamayor,stockreal,presentacion,estado from V_Articulos where Estado='Activo' and art_id=" & Val(cod)
            cls.verDatos(DgvDetalle, xsql)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DgvDetalle.SelectionChanged
        ' With no current cell there is no row to read, so it returns early.
        If DgvDetalle.CurrentCell Is Nothing Then Exit Sub
        Idcoti = DgvDetalle.Item(0, DgvDetalle.CurrentCell.RowIndex).Value
    End Sub

    Private Sub DataGridView2_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub
    Private Sub txtart_id_TabStopChanged(sender As Object, e As EventArgs) Handles txtart_id.TabStopChanged

    End Sub

    Private Sub btnAceptarcotizacion_Click(sender As Object, e As EventArgs) Handles btnAceptarcotizacion.Click

    End Sub

    Private Sub txtartnombre_TextChanged(sender As Object, e As EventArgs) Handles txtartnombre.TextChanged

    End Sub
    Private Sub txtart_id_StyleChanged(sender As Object, e As EventArgs) Handles txtart_id.StyleChanged

    End Sub
    ''' <summary>
    ''' Reused by Load to hold each stored procedure name in turn.
    ''' </summary>
    Dim cad As String
    ''' <summary>
    ''' Binds the client and payment combos with DataSource, DisplayMember and ValueMember, which
    ''' lets CargarCotizacion set them through SelectedValue. The other combos are filled with
    ''' distinct names from their tables. All groups start disabled until Nuevo or Modificar is
    ''' pressed. A nonzero CotizacionID then loads the header before the detail lines.
    ''' </summary>
    Private Sub FrmNuevacotizacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt7 As DataTable
        xnew = False
        cad = "spClienteCombo"
        dt7 = New DataTable
        dt7 = cls.LlenarDT(cad)
        CboCliente.DataSource = dt7
        CboCliente.DisplayMember = "ClienteNombre"
        CboCliente.ValueMember = "ClienteID"

        cad = "spFormaPago"
        dt7 = New DataTable
        dt7 = cls.LlenarDT(cad)
        CboFormaPago.DataSource = dt7
        CboFormaPago.DisplayMember = "FormaPagoNombre"
        CboFormaPago.ValueMember = "formapagoID"

        Dim sqlcbonombrecpago, sqlcbonombreepago, sqlcbonombreestado, sqlcbonombredoc, sqldgvcondiciones, xsql6 As String
        xsql6 = "select distinct Cpag_nombre from CondicionPago"
        sqlcbonombreepago = "select distinct Epago_nombre from EstadoPago"
        sqlcbonombreestado = "select distinct Est_nombre from Estado where Est_tabla='Ventas'"
        sqlcbonombredoc = "select distinct doc_nombre from Documentos"
        sqldgvcondiciones = "Select cond_nombre From CondicionesVenta Where cond_estado='Activo'"
        Dim CadAlmacen As String
        CadAlmacen = "Select Loc_Nombre from Locales Where loc_TipoArea='Almacen' and loc_estado='Activo' order by 1"
        cls.llenarcbo(cboepagnombre, sqlcbonombreepago)
        cls.llenarcbo(cboestnombre, sqlcbonombreestado)
        cls.llenarcbo(cbodocnombre, sqlcbonombredoc)
        cls.LLenarGridview(DgvCondiciones, sqldgvcondiciones)
        cls.llenarcbo(CboAlmacen, CadAlmacen)
        Me.txtart_id.Text = ""
        Me.txtarea.Text = xarea
        Me.txtusunombre.Text = Xus
        Me.cbodocnombre.SelectedText = "Factura"
        Me.cboepagnombre.SelectedText = "Pendiente"
        Me.cboestnombre.SelectedText = "Registrado"
        Me.cbodocnombre.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cbodocnombre.Enabled = False
        txtserie.Visible = True

        CboCliente.AutoCompleteSource = AutoCompleteSource.ListItems
        CboCliente.AutoCompleteMode = AutoCompleteMode.Suggest

        txtvenmontoletras.CharacterCasing = CharacterCasing.Upper
        Grupoarticulos.Visible = True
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
        DgvDetalle.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
        DgvDetalle.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvDetalle.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DgvDetalle.Columns(2).DefaultCellStyle.Format = "#,##0.##"
        DgvDetalle.Columns(3).DefaultCellStyle.Format = "#,##0.##"
        DgvDetalle.Columns(4).DefaultCellStyle.Format = "#,##0.##"

        If CotizacionID = 0 Then
            Exit Sub
        End If

        CargarCotizacion(CotizacionID)
        CargarDetalle(CotizacionID)
    End Sub
    ''' <summary>
    ''' Only Load reads this, so a caller has to set it before the form is first shown; 0 leaves the
    ''' form blank.
    ''' </summary>
    Public Property CotizacionID As Integer = 0
    ''' <summary>
    ''' Reads the header with a parameterised stored procedure call. When no row comes back, the
    ''' form is left unchanged. Setting optconigv fires its CheckedChanged handler, and the
    ''' formatted total fires txtvenmonto_TextChanged to fill the derived amounts.
    ''' </summary>
    Private Sub CargarCotizacion(ByVal id As Integer)
        Dim dt As New DataTable

        Using da As New SqlDataAdapter("sp_CotizacionGetByID", cadenasql)
            da.SelectCommand.CommandType = CommandType.StoredProcedure
            da.SelectCommand.Parameters.AddWithValue("@ven_id", id)
            da.Fill(dt)
        End Using

        If dt.Rows.Count = 0 Then Exit Sub

        Dim r As DataRow = dt.Rows(0)

        txtserie.Text = r("ven_serie").ToString
        txtnumdoc.Text = r("ven_numdoc").ToString
        dtpfecha.Value = r("Ven_Fecha")
        CboCliente.SelectedValue = r("ven_cli_id")
        txtclidoc.Text = r("cli_doc").ToString
        CboFormaPago.SelectedValue = r("ven_cpago_id")
        optconigv.Checked = r("ven_incigv")
        txtObserva.Text = r("Ven_Observa").ToString
        txtvenmonto.Text = Format(CDec(r("Ven_monto")), "N2")
    End Sub
    ''' <summary>
    ''' With AutoGenerateColumns off, only the grid's predefined columns show, each bound to the
    ''' DataTable by its DataPropertyName.
    ''' </summary>
    Private Sub CargarDetalle(ByVal id As Integer)
        Dim dt As New DataTable
        dt = cls.LlenarDT("sp_DTCotizacionGetByID " & id)
        Me.DgvDetalle.AutoGenerateColumns = False
        DgvDetalle.DataSource = dt
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value stays within a '...' literal: D'Oro becomes D''Oro.
    ''' </summary>
    Private Function TextoSql(ByVal valor As Object) As String
        Return Replace(CStr(valor), "'", "''")
    End Function
End Class
