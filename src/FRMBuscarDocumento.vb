''' <summary>
''' A search dialog that lists sales, quotations or shipping guides within a date range and copies
''' the chosen row into another form. The public Xform string is set by the caller before any
''' search. It picks both the view that btnbuscar queries and the form that a double-click fills, so
''' the same value must drive both: the double-click reads many cells by position, and those
''' positions only fit the column order of that case's query. A search builds a SQL string, gives it
''' with DataGridView1 to ctrl.verDatos, then hides columns by index. A double-click copies the
''' current row into the target form, calls that form's detail loader and schedules this dialog's
''' close.
''' </summary>
Public Class FRMBuscarDocumento
    ''' <summary>
    ''' Case labels read here are VENTAS, GUIAVENTA, VENTASNEW, COTIZACION, GUIAREMISION and, in the
    ''' double-click only, COMPRAS. With any other value the search does nothing, and a double-click
    ''' only sets FRMRegistroVentas' grid read-only and closes.
    ''' </summary>
    Public Xform As String
    ''' <summary>
    ''' Created with the form; in this class it is used only through verDatos, which receives the
    ''' grid and each query string.
    ''' </summary>
    Dim ctrl As New claseBD
    Private Sub btnbuscar_Click(sender As Object, e As EventArgs) Handles btnbuscar.Click

        Dim busqueda As String
        ' Captured once and used only by the GUIAREMISION exact-number search; the other cases
        ' read txtnumdoc.Text directly.
        Dim numdoc As String = txtnumdoc.Text
        Dim fechainicial As String
        Dim fechafinal As String
        fechainicial = Format(dtpfechainicial.Value, "yyyMMdd")
        ' The end bound gets " 23:59:59" so that BETWEEN takes in the whole last day, e.g. a sale
        ' stamped 18:30 on the end day still matches. The start bound has no time part and so
        ' begins at midnight.
        fechafinal = Format(dtpfechafinal.Value, "yyyyMMdd") + " 23:59:59"

        Select Case Xform

            ' VENTAS and GUIAVENTA run the same query: only Confirmado or Facturado rows, no
            ' 'Generico' customer, and one text filter chosen by the checked option.
            Case "VENTAS", "GUIAVENTA"

                ' '' Aqui abragran los datos de mis ventas 


                If optDoc.Checked = True Then
                    ' Each filter is a prefix match, LIKE 'text%', so an empty box matches every
                    ' row in the date range. Replace doubles single quotes so a typed apostrophe
                    ' stays inside the SQL literal, e.g. ab'c becomes ab''c.
                    busqueda = "select id as NºVenta,Fecha,Documento,Serie,NumDoc,Ruc,OrdenCompra,Cliente,Direccion,Coti_id,Cpago,Estadopago,Estado,Monto,IncluyeIgv,Usuario,Ven_local,NroGuia,FechaVcto,Documento,Observacion from V_VentasNew   where (Estado='Confirmado' Or Estado='Facturado')  And Cliente<>'Generico' And Fecha between '" + fechainicial + "' and '" + fechafinal + "' And numDoc like '" & txtnumdoc.Text.Replace("'", "''") & "%'"
                ElseIf optRuc.Checked = True Then
                    busqueda = "select id as NºVenta,Fecha,Documento,Serie,NumDoc,Ruc,OrdenCompra,Cliente,Direccion,Coti_id,Cpago,Estadopago,Estado,Monto,IncluyeIgv,Usuario,Ven_local,NroGuia,FechaVcto,Documento,Observacion from V_VentasNew where (Estado='Confirmado' Or Estado='Facturado')  And Cliente<>'Generico' And Fecha between '" + fechainicial + "' and '" + fechafinal + "' And ruc like '" & txtruccli.Text.Replace("'", "''") & "%' "

                Else
                    ' This branch covers optRazon and also the case where no option is checked,
                    ' filtering by customer name.
                    busqueda = "select id as NºVenta,Fecha,Documento,Serie,NumDoc,Ruc,OrdenCompra,Cliente,Direccion,Coti_id,Cpago,Estadopago,Estado,Monto,IncluyeIgv,Usuario,Ven_local,NroGuia,FechaVcto,Documento,Observacion from V_VentasNew where (Estado='Confirmado' Or Estado='Facturado')  And Cliente<>'Generico' And Fecha between '" + fechainicial + "' and '" + fechafinal + "' And Cliente like '" & txtclinombre.Text.Replace("'", "''") & "%'"

                End If
                ' The hidden columns below still exist in the grid, so the double-click handler
                ' can still read them by index. Index 2 is Documento, and 8 to 11 are Direccion,
                ' Coti_id, Cpago and Estadopago.
                ctrl.verDatos(DataGridView1, busqueda)
                DataGridView1.Columns(2).Visible = False 'id interno de serie -documento
                DataGridView1.Columns(8).Visible = False
                DataGridView1.Columns(9).Visible = False
                DataGridView1.Columns(10).Visible = False
                DataGridView1.Columns(11).Visible = False

            ' Filters only by date: unlike the VENTAS case, no status, customer or text-box filter
            ' applies.
            Case "VENTASNEW"

                ' '' Aqui abragran los datos de mis ventas 



                busqueda = "select id as NºVenta,Fecha,Documento,Serie,NumDoc,Ruc,OrdenCompra,Cliente,Direccion,Coti_id,Cpago,Estadopago,Estado,Monto,IncluyeIgv,Usuario,Ven_local,NroGuia,FechaVcto,Documento,Observacion from V_VentasNew where Fecha between '" + fechainicial + "' and '" + fechafinal + "'"

                ' The select list matches the VENTAS query, so the same column indexes are hidden.
                ctrl.verDatos(DataGridView1, busqueda)
                DataGridView1.Columns(2).Visible = False 'id interno de serie -documento
                DataGridView1.Columns(8).Visible = False
                DataGridView1.Columns(9).Visible = False
                DataGridView1.Columns(10).Visible = False
                DataGridView1.Columns(11).Visible = False

            ' V_Cotizacion returns a shorter column list than the sales view, so the indexes
            ' differ. Here 2 is Documento, 3 Serie, 5 Ruc, 9 Estadopago and 10 Estado.
            Case "COTIZACION"
                ' '' Aqui abragran los datos de mis cotizaciones 

                If optDoc.Checked = True Then
                    busqueda = "select id as NºCoti,Fecha,Documento,Serie,NumDoc,Ruc,Cliente,Direccion,Cpago,Estadopago,Estado,Monto,IncluyeIgv,Usuario,Ven_local,NroGuia,FechaVcto,ClienteSede,Observacion from V_Cotizacion where Fecha between '" + fechainicial + "' and '" + fechafinal + "' And numDoc like '" & txtnumdoc.Text.Replace("'", "''") & "%'"
                ElseIf optRuc.Checked = True Then
                    busqueda = "select id as NºCoti,Fecha,Documento,Serie,NumDoc,Ruc,Cliente,Direccion,Cpago,Estadopago,Estado,Monto,IncluyeIgv,Usuario,Ven_local,NroGuia,FechaVcto,ClienteSede,Observacion from V_Cotizacion where Fecha between '" + fechainicial + "' and '" + fechafinal + "'And ruc like '" & txtruccli.Text.Replace("'", "''") & "%' "

                Else
                    busqueda = "select id as NºCoti,Fecha,Documento,Serie,NumDoc,Ruc,Cliente,Direccion,Cpago,Estadopago,Estado,Monto,IncluyeIgv,Usuario,Ven_local,NroGuia,FechaVcto,ClienteSede,Observacion from V_Cotizacion where Fecha between '" + fechainicial + "' and '" + fechafinal + "' And Cliente like '" & txtclinombre.Text.Replace("'", "''") & "%'"

                End If
                ctrl.verDatos(DataGridView1, busqueda)
                DataGridView1.Columns(2).Visible = False
                DataGridView1.Columns(3).Visible = False
                DataGridView1.Columns(5).Visible = False
                DataGridView1.Columns(9).Visible = False
                DataGridView1.Columns(10).Visible = False

            ' select * takes its column order from V_GuiaVenta itself, so both the hidden indexes
            ' below and the named cells read on double-click depend on that view's layout.
            Case "GUIAREMISION"
                Dim busqueda1 As String

                ' A DateTimePicker always shows a date, so this choice turns on txtnumdoc. When it
                ' is empty, every guide in range is listed; otherwise only the guide with that
                ' number is listed.
                If dtpfechainicial.Text <> "" And dtpfechafinal.Text <> "" And txtnumdoc.Text = "" Then
                    busqueda = "select * from V_GuiaVenta where FechaE between '" + fechainicial + "' and '" + fechafinal + "'"
                    ctrl.verDatos(DataGridView1, busqueda)


                Else

                    ' Unlike the other cases, this is an exact match on Numdoc, not a prefix
                    ' match, and it is still limited to the date range.
                    busqueda1 = "select * from V_GuiaVenta where FechaE between '" + fechainicial + "' and '" + fechafinal + "' and Numdoc= '" & numdoc.Replace("'", "''") & "'"
                    ctrl.verDatos(DataGridView1, busqueda1)

                End If
                ' The lines below hide indexes 1, 2, 5 to 18 and 20. That leaves 0, 3, 4, 19 and
                ' anything after 20 visible.
                DataGridView1.Columns(1).Visible = False 'id interno de guia - venta 

                DataGridView1.Columns(2).Visible = False 'id del cliente
                DataGridView1.Columns(5).Visible = False

                DataGridView1.Columns(6).Visible = False
                DataGridView1.Columns(7).Visible = False
                DataGridView1.Columns(8).Visible = False
                DataGridView1.Columns(9).Visible = False
                DataGridView1.Columns(10).Visible = False
                DataGridView1.Columns(11).Visible = False
                DataGridView1.Columns(12).Visible = False
                DataGridView1.Columns(13).Visible = False
                DataGridView1.Columns(14).Visible = False
                DataGridView1.Columns(15).Visible = False
                DataGridView1.Columns(16).Visible = False
                DataGridView1.Columns(17).Visible = False
                DataGridView1.Columns(18).Visible = False
                DataGridView1.Columns(20).Visible = False

        End Select


    End Sub

    ''' <summary>
    ''' Closes without passing anything to another form.
    ''' </summary>
    Private Sub btncancelar_Click(sender As Object, e As EventArgs) Handles btncancelar.Click
        Me.Close()

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Turns the selected row into field values on the form chosen by Xform. Each case's cell
    ''' indexes follow the select list that the same Xform case used in btnbuscar_Click.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        ' An empty grid has no current row, and every cell read below would fail without this
        ' guard.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Select Case Xform
            ' Only VENTAS opens the sales form. GUIAVENTA shares the search query but is handled
            ' further down by the guide form.
            Case "VENTAS"
                With FRMRegistroVentas

                    ' These assignments convert the cell's Object by implicit conversion, so a
                    ' DBNull cell throws here. Lines prefixed with "" & turn DBNull into an empty
                    ' string instead.
                    Dim ven_id As Integer = DataGridView1.CurrentRow.Cells(0).Value
                    Dim fecha As Date = DataGridView1.CurrentRow.Cells(1).Value
                    Dim tipodoc As String = DataGridView1.CurrentRow.Cells(2).Value
                    Dim serie As String = DataGridView1.CurrentRow.Cells(3).Value
                    Dim numdoc As String = DataGridView1.CurrentRow.Cells(4).Value
                    ' OrdenCompra and NroGuia are read by column name. The rest rely on the sales
                    ' query order, e.g. 6 Ruc, 7 Cliente, 13 Monto, 14 IncluyeIgv.
                    Dim orden As String = DataGridView1.CurrentRow.Cells("OrdenCompra").Value

                    Dim ruccli As String = DataGridView1.CurrentRow.Cells(6).Value
                    Dim clinombre As String = DataGridView1.CurrentRow.Cells(7).Value
                    Dim clidireccion As String = DataGridView1.CurrentRow.Cells(8).Value
                    Dim coti_id As Integer = DataGridView1.CurrentRow.Cells(9).Value
                    Dim cpagnombre As String = "" & DataGridView1.CurrentRow.Cells(10).Value
                    Dim epagnombre As String = "" & DataGridView1.CurrentRow.Cells(11).Value

                    Dim estnombre As String = DataGridView1.CurrentRow.Cells(12).Value
                    Dim monto As Double = DataGridView1.CurrentRow.Cells(13).Value
                    Dim igvchk As Boolean = DataGridView1.CurrentRow.Cells(14).Value
                    Dim usunombre As String = DataGridView1.CurrentRow.Cells(15).Value
                    Dim local As String = DataGridView1.CurrentRow.Cells(16).Value 'ven_local
                    Dim Guia As String = DataGridView1.CurrentRow.Cells("NroGuia").Value
                    Dim FechaVcto As Date = DataGridView1.CurrentRow.Cells(18).Value
                    ' Index 20 is the last select item, Observacion; index 19 is not read.
                    Dim observacion As String = DataGridView1.CurrentRow.Cells(20).Value

                    ' GroupBox1 is enabled only around setting the IGV option and disabled again,
                    ' so the target form opens with that choice locked.
                    .GroupBox1.Enabled = True
                    If igvchk = True Then
                        .optconigv.Checked = True
                    Else

                        .optsinigv.Checked = True
                    End If
                    .GroupBox1.Enabled = False

                    .txtven_id.Text = ven_id
                    .dtpfecha.Text = fecha
                    .cbodocnombre.Text = tipodoc
                    .txtserie.Text = serie
                    .txtnumdoc.Text = numdoc
                    .txtoc.Text = orden
                    .txtclidoc.Text = ruccli
                    .cboclinombre.Text = clinombre
                    .txtclidireccion.Text = clidireccion
                    .txtven_coti_id.Text = coti_id
                    .cbocpagnombre.Text = cpagnombre
                    .cboepagnombre.Text = epagnombre
                    .cboestnombre.Text = estnombre
                    ' Groups thousands and keeps two decimals, e.g. 12345.5 is shown as 12,345.50.
                    .txtvenmonto.Text = Format(monto, "##,##0.00")
                    .txtusunombre.Text = usunombre
                    .txtarea.Text = local
                    .txtGuia.Text = Guia
                    .dtfechavcto.Text = FechaVcto

                    ' The target's detail grid is enabled but hidden. verdetalles runs last, after
                    ' every field including txtven_id is filled, so whatever it reads from that
                    ' form is already set.
                    .DataGridView2.Enabled = True
                    .DataGridView2.Visible = False
                    .txtcomentario.Text = observacion
                    .verdetalles()

                End With
            ' Only the id is taken. The target form fills itself through CargarVenta, opened with
            ' EstadoFormulario.Ninguno.
            Case "VENTASNEW"
                With FrmRegistroVentaNew

                    Dim ven_id As Int32 = CInt(DataGridView1.CurrentRow.Cells(0).Value)


                    .CargarVenta(ven_id, FrmRegistroVentaNew.EstadoFormulario.Ninguno)

                End With
            ' Positions follow the quotation query, e.g. 5 Ruc, 6 Cliente, 11 Monto, 12
            ' IncluyeIgv, 17 ClienteSede, 18 Observacion.
            Case "COTIZACION"
                With frmCotizacion

                    Dim ven_id As Int32 = DataGridView1.CurrentRow.Cells(0).Value
                    Dim fecha As Date = DataGridView1.CurrentRow.Cells(1).Value
                    Dim tipodoc As String = "" & DataGridView1.CurrentRow.Cells(2).Value
                    Dim serie As String = DataGridView1.CurrentRow.Cells(3).Value
                    Dim numdoc As String = DataGridView1.CurrentRow.Cells(4).Value
                    Dim ruccli As String = DataGridView1.CurrentRow.Cells(5).Value
                    Dim clinombre As String = DataGridView1.CurrentRow.Cells(6).Value
                    Dim clidireccion As String = DataGridView1.CurrentRow.Cells(7).Value
                    Dim cpagnombre As String = DataGridView1.CurrentRow.Cells(8).Value
                    Dim epagnombre As String = DataGridView1.CurrentRow.Cells(9).Value
                    Dim estnombre As String = DataGridView1.CurrentRow.Cells(10).Value
                    Dim monto As Double = DataGridView1.CurrentRow.Cells(11).Value
                    Dim igvchk As Boolean = DataGridView1.CurrentRow.Cells(12).Value
                    Dim usunombre As String = DataGridView1.CurrentRow.Cells(13).Value
                    Dim area As String = DataGridView1.CurrentRow.Cells(14).Value
                    Dim Guia As String = DataGridView1.CurrentRow.Cells(15).Value
                    Dim fechavcto As Date = DataGridView1.CurrentRow.Cells(16).Value
                    Dim sede As String = "" & DataGridView1.CurrentRow.Cells(17).Value
                    Dim observa As String = "" & DataGridView1.CurrentRow.Cells(18).Value

                    ' A widened copy of the quotation id. It goes into txtven_coti_id, while
                    ' txtven_id gets the same id as an Int32.
                    Dim vendor_id As Int64 = ven_id
                    .GroupBox1.Enabled = True
                    If igvchk = True Then
                        .optconigv.Checked = True
                    Else

                        .optsinigv.Checked = True
                    End If
                    .GroupBox1.Enabled = False

                    .txtven_id.Text = ven_id
                    .dtpfecha.Text = fecha
                    .cbodocnombre.Text = tipodoc
                    .txtserie.Text = serie
                    .txtnumdoc.Text = numdoc
                    .txtObserva.Text = observa
                    .txtclidoc.Text = ruccli
                    .cboclinombre.Text = clinombre
                    .txtclidireccion.Text = clidireccion
                    .txtven_coti_id.Text = vendor_id
                    .cbocpagnombre.Text = cpagnombre
                    .cboepagnombre.Text = epagnombre
                    .cboestnombre.Text = estnombre
                    .txtvenmonto.Text = Format(monto, "##,##0.00")
                    .txtusunombre.Text = usunombre
                    .txtarea.Text = area
                    .txtGuia.Text = Guia
                    .dtfechavcto.Text = fechavcto
                    .DataGridView2.Enabled = True

                    .DataGridView2.Visible = False

                    .verdetalles()

                End With

            ' No fields are copied for COMPRAS; only the read-only flag and the close below
            ' happen.
            Case "COMPRAS"



            ' Because the guide search used select *, this case reads cells by column name instead
            ' of by index.
            Case "GUIAREMISION"
                With FRMGuiaDeRemision


                    ' Val parses the leading number of the cell's text, e.g. "12" gives 12. The
                    ' guide's sale id in cell 1 is converted implicitly instead.
                    Dim guia_id As Integer = Val(DataGridView1.CurrentRow.Cells(0).Value)
                    Dim guia_venid As Integer = DataGridView1.CurrentRow.Cells(1).Value

                    Dim serieguia As String = DataGridView1.CurrentRow.Cells("Serie").Value
                    Dim nroguia As String = DataGridView1.CurrentRow.Cells("numDoc").Value
                    ' The emission and transfer dates are read as strings and handed to the
                    ' pickers' Text.
                    Dim fechae As String = DataGridView1.CurrentRow.Cells("FechaE").Value
                    Dim fechat As String = DataGridView1.CurrentRow.Cells("FechaT").Value

                    Dim dirpartida As String = DataGridView1.CurrentRow.Cells("dirO").Value
                    Dim deppartida As String = DataGridView1.CurrentRow.Cells("DepaO").Value
                    Dim prvpartida As String = DataGridView1.CurrentRow.Cells("ProvO").Value
                    Dim dispartida As String = DataGridView1.CurrentRow.Cells("DistO").Value

                    Dim dirllegada As String = DataGridView1.CurrentRow.Cells("dirD").Value
                    Dim deppllegada As String = DataGridView1.CurrentRow.Cells("DepaD").Value
                    Dim prvllegada As String = DataGridView1.CurrentRow.Cells("provD").Value
                    Dim disllegada As String = DataGridView1.CurrentRow.Cells("distD").Value


                    ' Optional fields use "" & so an empty database value becomes an empty string.
                    ' Fields read without it must hold a value, or the read throws.
                    Dim placa As String = "" & DataGridView1.CurrentRow.Cells("placa").Value
                    Dim licencia As String = "" & DataGridView1.CurrentRow.Cells("licencia").Value
                    Dim tipodoc As String = DataGridView1.CurrentRow.Cells("TipoDocumento").Value

                    'Informacion de los detalles de los transportistas 
                    Dim motivo As String = "" & DataGridView1.CurrentRow.Cells("motivo").Value
                    Dim observacion As String = DataGridView1.CurrentRow.Cells("observacion").Value


                    Dim estado As String = DataGridView1.CurrentRow.Cells("estado").Value
                    Dim cliente As String = DataGridView1.CurrentRow.Cells("cliente").Value
                    Dim ruc As String = DataGridView1.CurrentRow.Cells("rucCliente").Value


                    Dim detalle As String = "" & DataGridView1.CurrentRow.Cells("detalle").Value
                    Dim pesototal As String = "" & DataGridView1.CurrentRow.Cells("Pesototal").Value
                    Dim bultos As String = "" & DataGridView1.CurrentRow.Cells("Bultos").Value
                    Dim tipodoccond As String = "" & DataGridView1.CurrentRow.Cells("TipoDocCond").Value
                    Dim nrodoccond As String = "" & DataGridView1.CurrentRow.Cells("NroDocCond").Value
                    Dim nombrecond As String = "" & DataGridView1.CurrentRow.Cells("NombreCond").Value
                    Dim apellidoscond As String = "" & DataGridView1.CurrentRow.Cells("ApellidosCond").Value

                    .txtguia_id.Text = guia_id
                    .txtguia_ven_id.Text = guia_venid
                    .txtserie.Text = serieguia
                    .txtnro.Text = nroguia
                    .dtpfechaemision.Text = fechae
                    .dtpfechatraslado.Text = fechat
                    .txtdirpartida.Text = dirpartida
                    .cbodepartida.Text = deppartida
                    .cbopropartida.Text = prvpartida
                    .cbodispartida.Text = dispartida
                    .txtdirllegada.Text = dirllegada
                    .cbodellegada.Text = deppllegada
                    .cboprollegada.Text = prvllegada
                    .cbodisllegada.Text = disllegada
                    .cboplaca.Text = placa
                    .cbolicencia.Text = licencia

                    .cbomotivo.Text = motivo  'datos transportista
                    .txtobservacion.Text = observacion  'datos transportista

                    .cboestado.Text = estado
                    .txtclinombre.Text = cliente
                    .txtclidoc.Text = ruc  'datos cliente
                    .txtTipoDoc.Text = tipodoc  'datos cliente
                    .txtdetalle.Text = detalle
                    .txtPesototal.Text = pesototal
                    .txtBultos.Text = bultos
                    .cboTipodocCond.Text = tipodoccond
                    .txtnroDocCond.Text = nrodoccond
                    .txtnombreCond.Text = nombrecond
                    .txtApellidosCond.Text = apellidoscond
                    ' Every group box is disabled, modify is enabled and save is disabled, so the
                    ' guide opens for viewing until the user presses modify.
                    .GroupBox1.Enabled = False
                    .GroupBox2.Enabled = False
                    .GroupBox3.Enabled = False
                    .GroupBox4.Enabled = False
                    .GroupBox5.Enabled = False
                    .GroupBox6.Enabled = False
                    .GroupBox7.Enabled = False
                    .btnmodificar.Enabled = True
                    .btnguardar.Enabled = False
                    .verdetallesguia()
                End With


            ' Starts a guide from a sale. The sale id goes into txtguia_ven_id, and the sale's
            ' address becomes the arrival address before verdetallesguia loads the lines.
            Case "GUIAVENTA"
                With FRMGuiaDeRemision
                    Dim id As Integer = DataGridView1.CurrentRow.Cells(0).Value
                    Dim Ruc As String = DataGridView1.CurrentRow.Cells("Ruc").Value
                    Dim Cliente As String = DataGridView1.CurrentRow.Cells("Cliente").Value
                    Dim Direccion As String = DataGridView1.CurrentRow.Cells("Direccion").Value
                    Dim Documento As String = DataGridView1.CurrentRow.Cells("Documento").Value

                    .txtguia_ven_id.Text = id
                    .txtclinombre.Text = Cliente
                    .txtclidoc.Text = Ruc
                    .txtTipoDoc.Text = Documento
                    .txtdirllegada.Text = Direccion
                    .verdetallesguia()

                End With
        End Select
        ' Runs for every Xform value, including COMPRAS and unmatched ones, and always targets
        ' FRMRegistroVentas' grid whatever form was filled.
        FRMRegistroVentas.DataGridView1.ReadOnly = True

        ' Closed once the grid's double-click is over: Mono's grid reads its own position after this
        ' handler, and Close disposes the form when it was opened with Show.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub

    ''' <summary>
    ''' Both pickers start at today, so a first search with no changes covers the current day.
    ''' </summary>
    Private Sub FRMBuscarDocumento_Load(sender As Object, e As EventArgs) Handles Me.Load
        dtpfechainicial.Value = Date.Now
        dtpfechafinal.Value = dtpfechainicial.Value
    End Sub

    ''' <summary>
    ''' Changing the start date resets the end date to the same day. The end must therefore be
    ''' picked after the start, or it is overwritten.
    ''' </summary>
    Private Sub dtpfechainicial_ValueChanged(sender As Object, e As EventArgs) Handles dtpfechainicial.ValueChanged
        dtpfechafinal.Value = dtpfechainicial.Value
    End Sub

    ''' <summary>
    ''' Each option clears the other two filter boxes, so only the box for the checked filter keeps
    ''' text; the query itself reads only that box.
    ''' </summary>
    Private Sub optDoc_CheckedChanged(sender As Object, e As EventArgs) Handles optDoc.CheckedChanged
        txtruccli.Text = ""
        txtclinombre.Text = ""
    End Sub

    Private Sub optCli_CheckedChanged(sender As Object, e As EventArgs) Handles optRuc.CheckedChanged
        txtnumdoc.Text = ""
        txtclinombre.Text = ""
    End Sub

    Private Sub optRazon_CheckedChanged(sender As Object, e As EventArgs) Handles optRazon.CheckedChanged
        txtnumdoc.Text = ""
        txtruccli.Text = ""
    End Sub

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter

    End Sub

End Class
