Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports System.Text
Imports System.IO.File
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Web.Script.Serialization
''' <summary>
''' Runs a point-of-sale screen that opens a sale header, adds item lines to it, and turns a pending
''' sale into an electronic invoice or receipt with a printed ticket. A typical pass goes like this:
''' the document number typed in txtruc picks the series and the client, Enter in txtcliente saves
''' the header through GuardarVenta, lines are added by btnagregar_Click, and actualizarmonto
''' recomputes the total. The btnBolFactura Click handler then fixes series and number, registers
''' payment, writes and sends the tax files, and prints. Handlers share form fields such as ven_id,
''' Montoventa, TipoDoc, serie, numdoc, xPrint and art_id, so the order of these steps matters.
''' </summary>
Public Class FrmventaElectronica
    ''' <summary>
    ''' Endpoint address that sendTxt uses as its POST target.
    ''' </summary>
    Dim ruta = My.Settings.PseRuta
    ''' <summary>
    ''' Value that sendTxt sends in the Authorization header, after the prefix "Token token=".
    ''' </summary>
    Dim token = My.Settings.PseToken
    Dim ctrl As New claseBD
    Dim clasegen As New clsBd
    Dim TR As Integer
    ''' <summary>
    ''' Column index used by FacturaNubefact while it walks the header cells; that method sets it to
    ''' 0 before building the text.
    ''' </summary>
    Dim i As Integer = 1
    Dim parametrosT(2, i) As Object
    ''' <summary>
    ''' Set True after a document is printed, so verdetalles queries Doc_id 0 instead of the id in
    ''' txtven_id and the billed lines leave the item grid. btnnuevo_Click, btnfactura_Click and
    ''' DataGridView2_Click set it back to False.
    ''' </summary>
    Dim xPrint As Boolean
    ''' <summary>
    ''' True in proforma mode, which btnnuevo_Click or a "Venta Libre" row turns on. When it is
    ''' False, btnagregar_Click enables btnBolFactura after each added line.
    ''' </summary>
    Public xticket As Boolean
    ''' <summary>
    ''' Running sale total. btnagregar_Click adds to it, actualizarmonto replaces it with the sum
    ''' recomputed from the database, and printing and billing read it.
    ''' </summary>
    Public Montoventa As Double

#Disable Warning BC42105 ' La función no devuelve un valor en todas las vías de acceso del código
#Disable Warning BC42109 ' La función no devuelve un valor en todas las vías de acceso al código
    Private Sub FRMGeneracionTiket_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyValue = 120 Then
            MsgBox("Hola Mundo")
        End If

    End Sub
#Enable Warning BC42105 ' La función no devuelve un valor en todas las vías de acceso del código
#Enable Warning BC42109 ' La función no devuelve un valor en todas las vías de acceso al código
    ''' <summary>
    ''' Article catalog, loaded once in the Load handler. Name search and code lookup filter this
    ''' in-memory copy rather than querying the database each time.
    ''' </summary>
    Dim dtarticulo As New DataTable
    ''' <summary>
    ''' Resets the entry fields through btnnuevo_Click, so the form starts in proforma mode, and
    ''' leaves txtcliente disabled until txtruc_KeyPress has resolved a client.
    ''' </summary>
    Private Sub FRMGeneracionTiket_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblserie.Text = BESerie
        chbprecio.Checked = False
        txtprecio.ReadOnly = True
        txtpreciomayor.ReadOnly = True
        txtimporte.ReadOnly = True
        txtven_id.ReadOnly = True
        txtmonto.ReadOnly = True
        lblserie.Text = modgen.BESerie
        dtarticulo = ctrl.buscararticulo
        btnBolFactura.Enabled = False

        btnnuevo_Click(sender, e)
        txtcliente.Enabled = False
        txtcliente.Focus()
        xPrint = False

        ' verdetalles2 fills DataGridView2 with today's pending sales. verdetalles then queries
        ' items for the id in txtven_id, which btnnuevo_Click has just cleared, so Val gives 0.
        verdetalles2()
        verdetalles()

    End Sub

    Private Sub txtcliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtcliente.KeyPress
        ' Enter saves the sale header. GuardarVenta fills txtven_id, and btnagregar_Click refuses
        ' to add a line while that id is 0.
        If e.KeyChar = Chr(13) Then
            GuardarVenta()
            txtarticulo.Focus()
        End If
    End Sub

    Private Sub txtarticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtarticulo.KeyDown

    End Sub


    Private Sub txtarticulo_TextChanged(sender As Object, e As EventArgs) Handles txtarticulo.TextChanged
        Dim concepto As String
        Dim DT As DataTable
        ' Wraps [, ], * and % in brackets and doubles single quotes, so the typed text matches
        ' literally inside the DataView LIKE filter. For example, 50% becomes 50[%] and O'Neil
        ' becomes O''Neil.
        concepto = System.Text.RegularExpressions.Regex.Replace(txtarticulo.Text, "[\[\]*%]", "[$0]").Replace("'", "''")
        ' An empty box shows the whole catalog. Otherwise only rows whose name contains the text
        ' are kept, sorted by name.
        If txtarticulo.TextLength > 0 Then
            DT = New DataView(dtarticulo, "articulo like '%" + concepto + "%'", "articulo", DataViewRowState.OriginalRows).ToTable
        Else
            DT = dtarticulo
        End If

        llenarlsarticulo(DT)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim Expresion As String
        Dim art As Articulo
        Dim Consulta As String
        Dim Codigo As String

        ' The event can fire with no item selected, for example when llenarlsarticulo clears the
        ' list, so the handler stops here.
        If ListBox1.SelectedItem Is Nothing Then
            Exit Sub
        End If
        Dim dtb As New DataTable
        Expresion = ListBox1.SelectedItem.ToString()
        ' Matches the exact name. Quotes are doubled so that names containing an apostrophe still
        ' parse in the filter expression.
        Codigo = Expresion.Replace("'", "''")
        Dim DT As DataTable = New DataView(dtarticulo, "articulo = '" & Codigo & "'", "Art_id, PrecioVenta, PrecioVentaMayor,PrecioDist, StockReal", DataViewRowState.OriginalRows).ToTable
        ' If several rows share the name, each one overwrites the previous, so the last row
        ' decides art_id and the price boxes.
        For Each row As DataRow In DT.Rows
            art = New Articulo
            ' art_id is the class field, so this choice becomes the article of the next line that
            ' btnagregar_Click inserts.
            art_id = row("Art_id")
            LblArt_id.Text = art_id
            TxtCodigo.Text = row("Codigo")
            txtprecio.Text = row("PrecioVenta")
            txtpreciomayor.Text = row("PrecioVentaMayor")
            txtprecioDist.Text = row("PrecioDist")
        Next

        ' Stock is read from the availability view for warehouse xloc_id, not from the catalog's
        ' StockReal column. btnagregar_Click rejects a line when this value is zero or negative.
        Consulta = "Select sald_Disponible From vw_SaldoArticuloDisponible Where sald_alm_id=" & xloc_id & " And sald_Art_id=" & art_id

        txtstock.Text = ctrl.buscarDATO(Consulta)

        txtcantidad.Clear()
        txtcantidad.Clear()

    End Sub

    Private Sub txtcantidad_TextChanged(sender As Object, e As EventArgs) Handles txtcantidad.TextChanged
        ' At 12 units or more the distributor-price option appears. Below that it is unchecked and
        ' hidden, so calcularimporte falls back to the wholesale or retail price. Example: 12
        ' shows it and 11 hides it.
        If Val(txtcantidad.Text) >= 12 Then
            ChkPDistribuidor.Visible = True
            ChkPDistribuidor.Enabled = True
        Else
            ChkPDistribuidor.Checked = False
            ChkPDistribuidor.Visible = False
        End If

        calcularimporte()
    End Sub

    Private Sub chbprecio_CheckedChanged(sender As Object, e As EventArgs) Handles chbprecio.CheckedChanged

        txtcantidad.Focus()

        ' Both branches recompute the amount. The checked branch first clears the distributor
        ' option, so only one special price is active at a time.
        If chbprecio.Checked Then
            ChkPDistribuidor.Checked = False

            calcularimporte()
        Else
            calcularimporte()
        End If

    End Sub

    Private Sub txtimporte_TextChanged(sender As Object, e As EventArgs) Handles txtimporte.TextChanged
        ' Tests the field importe, not the box text. A zero or negative amount disables btnagregar
        ' and clears the quantity.
        If importe <= 0 Or txtimporte.Text = Nothing Then
            btnagregar.Enabled = False
            txtcantidad.Clear()
            Exit Sub
        End If
        btnagregar.Enabled = True
    End Sub



    ''' <summary>
    ''' Deletes the inventory row whose inv_id sits in column 0 of the clicked row. actualizarmonto
    ''' then recomputes the total from the remaining rows, so the final Montoventa is that database
    ''' sum.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        Dim xid As String
        xid = DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value
        Montoventa = Montoventa - importe
        Dim insertar As String = "delete from inventario where inv_id =  " & Val(xid)
        ctrl.actualizaDatos(insertar)
        actualizarmonto(Montoventa)

        verdetalles2()
        verdetalles()
    End Sub


#Disable Warning BC42105 ' La función no devuelve un valor en todas las vías de acceso del código
#Disable Warning BC42109 ' La función no devuelve un valor en todas las vías de acceso al código
    ''' <summary>
    ''' Identity and document data of the sale in progress, shared across handlers. GuardarVenta and
    ''' the pending-sales grid set ven_id and TipoDoc, billing sets serie and numdoc, and
    ''' print_PrintPage reads all of them.
    ''' </summary>
    Dim ven_id As Long
    Dim fecha As String
    Dim serie As String
    Dim numdoc As String
    Dim TipoDoc As String
    Dim OC As String
    Dim rucvalido As Boolean
    ''' <summary>
    ''' Article picked through the name list or the code box. It is used as the article of the line
    ''' inserted by btnagregar_Click.
    ''' </summary>
    Dim art_id As Long
    ''' <summary>
    ''' Loads the clicked pending sale into the form using the column order of the verdetalles2
    ''' query: 0 ID, 2 Ruc, 3 Cliente, 4 OrdenCompra, 5 Monto, 6 Serie, 7 NumDoc, 8 EstadoPago, 9
    ''' Documento.
    ''' </summary>
    Private Sub DataGridView2_Click(sender As Object, e As EventArgs) Handles DataGridView2.Click
        Try
            If DataGridView2.Rows.Count < 1 Then
                Exit Sub
            End If
            ven_id = DataGridView2.Item(0, DataGridView2.CurrentCell.RowIndex).Value
            txtruc.Text = DataGridView2.Item(2, DataGridView2.CurrentCell.RowIndex).Value

            ' Column 3 (Cliente) is used unless the RUC text parses as a negative number, in which
            ' case column 4 is taken.
            If Val(DataGridView2.Item(2, DataGridView2.CurrentCell.RowIndex).Value) >= 0 Then
                txtcliente.Text = DataGridView2.Item(3, DataGridView2.CurrentCell.RowIndex).Value
            Else
                txtcliente.Text = DataGridView2.Item(4, DataGridView2.CurrentCell.RowIndex).Value
            End If
            OC = DataGridView2.Item(4, DataGridView2.CurrentCell.RowIndex).Value
            montoC = DataGridView2.Item(5, DataGridView2.CurrentCell.RowIndex).Value
            Montoventa = DataGridView2.Item(5, DataGridView2.CurrentCell.RowIndex).Value
            serieC = DataGridView2.Item(6, DataGridView2.CurrentCell.RowIndex).Value
            NumdocC = DataGridView2.Item(7, DataGridView2.CurrentCell.RowIndex).Value
            EstadoPagoC = DataGridView2.Item(8, DataGridView2.CurrentCell.RowIndex).Value
            TipoDoc = DataGridView2.Item(9, DataGridView2.CurrentCell.RowIndex).Value


            ' txtmonto is written twice in this handler. The later assignment, with the
            ' unformatted Montoventa, is the one that stays visible.
            txtmonto.Text = Format(Double.Parse(montoC), "##,##0.00")
            txtven_id.Text = ven_id
            txtmonto.Text = CStr(Montoventa)
            xPrint = False
            verdetalles()
            ' A fully paid sale cannot be billed again, so the bill button is disabled. Otherwise
            ' the button is shown and enabled.
            If EstadoPagoC = "Cancelado Total" Then
                btnBolFactura.Enabled = False
            Else

                btnBolFactura.Visible = True
                btnBolFactura.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
    Dim NumdocC As String
    Dim montoC As String
    Dim serieC As String
    Dim EstadoPagoC As String
    ''' <summary>
    ''' Runs on every selection move, including when the grid is refilled, and exits while there are
    ''' no rows or no current cell. Unlike the Click handler, it picks the series label from the
    ''' document type and reads the total with Val, so a non-numeric total becomes 0.
    ''' </summary>
    Private Sub DataGridView2_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView2.SelectionChanged
        Dim xfilas As String
        xfilas = DataGridView2.Rows.Count
        If xfilas = 0 OrElse DataGridView2.CurrentCell Is Nothing Then
            Exit Sub
        End If


        Try
            ven_id = DataGridView2.Item(0, DataGridView2.CurrentCell.RowIndex).Value
            txtruc.Text = DataGridView2.Item(2, DataGridView2.CurrentCell.RowIndex).Value

            If Val(DataGridView2.Item(2, DataGridView2.CurrentCell.RowIndex).Value) >= 0 Then
                txtcliente.Text = DataGridView2.Item(3, DataGridView2.CurrentCell.RowIndex).Value
            Else
                txtcliente.Text = DataGridView2.Item(4, DataGridView2.CurrentCell.RowIndex).Value
            End If
            OC = DataGridView2.Item(4, DataGridView2.CurrentCell.RowIndex).Value
            Montoventa = Val(DataGridView2.Item(5, DataGridView2.CurrentCell.RowIndex).Value)
            EstadoPagoC = DataGridView2.Item(8, DataGridView2.CurrentCell.RowIndex).Value
            TipoDoc = DataGridView2.Item(9, DataGridView2.CurrentCell.RowIndex).Value
            txtmonto.Text = Format(Double.Parse(CStr(Montoventa)), "##,##0.00")
            ' Example: a "FacturaElectronica" row shows FESerie, and any other document type shows
            ' BESerie.
            If UCase(TipoDoc) = "FACTURAELECTRONICA" Then
                lblserie.Text = FESerie
            Else
                lblserie.Text = BESerie
            End If
            txtven_id.Text = ven_id
            verdetalles()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Rebuilds the suggestion list with one Articulo per row, holding only the name. The list is
    ''' hidden when no row matched.
    ''' </summary>
    Public Sub llenarlsarticulo(dt As DataTable)
        ListBox1.Items.Clear()
        Dim art As Articulo
        For Each row As DataRow In dt.Rows
            art = New Articulo
            art.art_nombre = row("articulo")
            ListBox1.Items.Add(art)
        Next
        If ListBox1.Items.Count > 0 Then
            ListBox1.Visible = True
        Else
            ListBox1.Visible = False
        End If

    End Sub
    Dim importe As Double
    ''' <summary>
    ''' Computes the line amount as unit price times quantity and shows it with two decimals. The
    ''' unit price comes from the distributor, wholesale or retail box, in that order of priority.
    ''' </summary>
    Public Sub calcularimporte()

        Dim xcant As Integer

        Try
            ' Prefixing "0" makes an empty box convert to 0 and "5" convert to 5. Non-numeric text
            ' throws, and the box is cleared instead.
            xcant = "0" & Me.txtcantidad.Text
        Catch ex As Exception
            Me.txtcantidad.Clear()
        End Try

        Try

            If Me.txtcantidad.Text = "" Then
                Me.txtimporte.Clear()
            Else
                ' The distributor price wins and clears the wholesale option. Example: distributor
                ' price 2.50 and quantity 4 give importe 10, shown as 10.00.
                If ChkPDistribuidor.Checked Then
                    chbprecio.Checked = False
                    importe = Val(txtprecioDist.Text) * Val(xcant)
                Else
                    If chbprecio.Checked Then
                        importe = Val(Me.txtpreciomayor.Text) * Val(xcant)
                    Else
                        importe = Val(Me.txtprecio.Text) * Val(xcant)
                    End If
                End If
            End If
            Me.txtimporte.Text = Format(importe, "##,##0.00")
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Fills the item grid from V_Inventario with one sale's sales lines. When xPrint is True it
    ''' uses Doc_id 0, so the lines of the document just billed are no longer shown.
    ''' </summary>
    Public Sub verdetalles()
        Dim xfilas As String
        xfilas = DataGridView2.Rows.Count
        ven_id = Val(txtven_id.Text)
        If xPrint Then
            ven_id = 0
        Else
            ven_id = Val(txtven_id.Text)
        End If
        Dim cad As String = "Select inv_id,Articulo,Cantidad,Precio,Importe from V_Inventario Where Doc_id=" & ven_id & " And TipoInventario='Ventas'"
        ctrl.verDatos(DataGridView1, cad)
    End Sub
    ''' <summary>
    ''' Recomputes the total as the sum of price times quantity over this sale's inventory rows of
    ''' type 2, which is the type btnagregar_Click inserts. It then writes the total to VENTAS and
    ''' shows it. Example: rows of 2 x 5.00 and 1 x 3.50 give 13.50.
    ''' </summary>
    Public Sub actualizarmonto(montofact As Double)
        Dim consulta As String
        Dim venta_id As Double
        venta_id = Val(txtven_id.Text)
        consulta = "Select sum(inv_precio * inv_cantidad) From Inventario Where inv_tipoInv_id=2 And inv_Doc_id=" & venta_id
        Montoventa = ctrl.buscarValor(consulta)
        consulta = "UPDATE VENTAS SET ven_Monto=" & Montoventa & " Where ven_id=" & venta_id
        txtmonto.Text = Montoventa
        ctrl.actualizaDatos(consulta)

    End Sub


    Public Sub limpiargrupo1()
        txtruc.Clear()
        txtcliente.Clear()

    End Sub
    Public Sub limpiargrupo2()
        TxtCodigo.Clear()
        txtarticulo.Clear()
        txtprecio.Clear()
        txtpreciomayor.Clear()
        txtstock.Clear()
        txtcantidad.Clear()
        txtimporte.Clear()
        chbprecio.Checked = False
    End Sub
    Public Sub limpiargrupo3()
        ListBox1.Items.Clear()

    End Sub
    Public Sub limpiargrupo4()
    End Sub
    Public Sub limpiargrupo5()
        txtven_id.Clear()
        txtmonto.Clear()
    End Sub
    ''' <summary>
    ''' Resets the form to proforma mode. txtruc is limited to 2 characters here, against 11 in
    ''' btnfactura_Click, and both the total and the print flag are cleared.
    ''' </summary>
    Private Sub btnnuevo_Click(sender As Object, e As EventArgs)
        txtcliente.Enabled = True
        xticket = True

        limpiargrupo1()
        limpiargrupo2()
        limpiargrupo3()
        limpiargrupo4()
        limpiargrupo5()
        txtruc.MaxLength = 2
        lbmensaje.Text = "NUEVA PROFORMA"
        btnBolFactura.Visible = False
        lblhash.Text = ""
        PicQR.Image = Nothing
        lblhash.Text = ""
        xPrint = False
        Montoventa = 0
        txtruc.Focus()


    End Sub
    ''' <summary>
    ''' Inserts one line for the current sale through sp_inventario_nuevo, then recomputes and shows
    ''' the total and refreshes both grids.
    ''' </summary>
    Private Sub btnagregar_Click(sender As Object, e As EventArgs) Handles btnagregar.Click
        'agregar elemento de venta
        Dim ven_id As Long
        Dim inv_fecha As String = Format(Now, "yyyyMMdd HH:mm:ss")
        Dim inv_tipoinv_id As Integer
        Dim cant As Integer
        Dim precio As Double

        inv_tipoinv_id = 2
        ven_id = Val(txtven_id.Text)
        ' Each guard stops before anything is written: no sale id, no stock, an empty
        ' pending-sales grid, or a missing or zero quantity.
        If ven_id = 0 Then
            MsgBox("El documento no tiene ID, verificar con Sistemas")
            Exit Sub
        End If

        If Val(txtstock.Text) = 0 Or Val(txtstock.Text) < 0 Then
            MsgBox("No tiene Stock para este artículo", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If

        Dim rowCount As Long
        rowCount = DataGridView2.Rows.Count
        If rowCount = 0 Then
            MsgBox("Debe de Primero generar una venta nueva", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If

        If txtcantidad.Text = "" Or Val(txtcantidad.Text) = 0 Then
            MsgBox("La cantidad ingresada no es valida:", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If

        cant = CInt(txtcantidad.Text)
        ' The amount is parsed back from the text that calcularimporte formatted. Montoventa is
        ' raised before the zero check, and actualizarmonto later replaces it with the database
        ' sum.
        importe = Double.Parse(txtimporte.Text)
        Montoventa = Montoventa + importe
        If cant = 0 Or importe = 0 Then
            MsgBox("La cantidad o Importe no es valido", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If
        ' The stored unit price follows the same priority as calcularimporte, so the stored price
        ' times quantity matches the amount that was shown.
        If ChkPDistribuidor.Checked Then
            precio = Double.Parse(txtprecioDist.Text)
        Else
            If chbprecio.Checked Then
                precio = Double.Parse(txtpreciomayor.Text)
            Else
                precio = Double.Parse(txtprecio.Text)
            End If
        End If

        Dim ParametrosAgregaritem As String
        ' The arguments are positional: sale id, quoted timestamp, inventory type 2, article,
        ' quantity and unit price.
        ParametrosAgregaritem = ven_id & ",'" & inv_fecha & "'," & inv_tipoinv_id & "," & art_id & "," & cant & "," & precio
        ctrl.actualizaDatos("sp_inventario_nuevo " & ParametrosAgregaritem)

        actualizarmonto(Montoventa)

        verdetalles2()
        verdetalles()
        txtmonto.Text = Format(Montoventa, "##,##0.00")

        ' Billing is enabled by adding a line only outside proforma mode.
        If xticket Then

        Else
            btnBolFactura.Enabled = True
        End If
        ' Clears the article inputs and returns focus to the code box, ready for the next line.
        chbprecio.Checked = False
        txtcantidad.Clear()
        txtarticulo.Clear()
        txtprecioDist.Clear()
        txtpreciomayor.Clear()
        TxtCodigo.Clear()
        TxtCodigo.Focus()

    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub txtarticulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtarticulo.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox1.Focus()
        End If
    End Sub

    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            txtcantidad.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Enter in the quantity box adds the line directly, reusing btnagregar_Click with all of its
    ''' checks.
    ''' </summary>
    Private Sub txtcantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtcantidad.KeyPress
        If e.KeyChar = Chr(13) Then
            btnagregar_Click(sender, e)

        End If
    End Sub

    ''' <summary>
    ''' Draws the whole ticket on a single page at fixed x offsets, moving y down after each line.
    ''' It reads TipoDoc, serie, numdoc, the item grid and Montoventa, so it must run before the
    ''' billing handlers reset those values.
    ''' </summary>
    Sub print_PrintPage(sender As Object, e As Printing.PrintPageEventArgs)
#Disable Warning BC42105 ' La función no devuelve un valor en todas las vías de acceso del código
#Disable Warning BC42109 ' La función no devuelve un valor en todas las vías de acceso al código
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Far


        Dim x As Single = 0
        e.PageSettings.Margins.Left = 0

        Dim font1 As New Font("Arial", 12, FontStyle.Bold) 'TAMAÑO FUENTE 12 (negrita)
        Dim font2 As New Font("Arial", 8, FontStyle.Regular) 'TAMAÑO FUENTE 8 ==> (Letras del documento)
        Dim font6 As New Font("Arial", 8, FontStyle.Bold) 'TAMAÑO FUENTE 8 (negrita)
        Dim fontNumero As New Font("Consolas", 7, FontStyle.Regular)
        ' AQUI EMPIEZA LA CONFIGURACION PARA IMPRIMIR
        Dim y As Single = 5 'Posicion vertical inicial
        Dim espaciolinea As Integer = 12 'En puntos

        e.Graphics.DrawString("COMERCIAL EJEMPLO S.A.C.", font1, Brushes.Black, x + 65, y)
        y = y + 20
        e.Graphics.DrawString("Av. Principal Nº 100", font2, Brushes.Black, x + 70, y)
        y = y + espaciolinea
        e.Graphics.DrawString("Lima - Lima SJL", font2, Brushes.Black, x + 85, y)

        y = y + espaciolinea
        e.Graphics.DrawString("Telefono : 0000000", font2, Brushes.Black, x + 75, y)
        y = y + espaciolinea
        e.Graphics.DrawString("RUC : 20000000001", font2, Brushes.Black, x + 80, y)

        y = y + 20

        ' Only the two electronic document types get a title block. Any other TipoDoc prints no
        ' title, series, client or date.
        If UCase(TipoDoc) = "BOLETAELECTRONICA" Then
            e.Graphics.DrawString("BOLETA ELECTRONICA", font6, Brushes.Black, x + 60, y)
            y = y + 15
            e.Graphics.DrawString("SERIE : " & serie & "-" & numdoc, font2, Brushes.Black, x, y)
            y = y + espaciolinea
            e.Graphics.DrawString("CLIENTE : " & UCase(txtcliente.Text), font6, Brushes.Black, x, y)
            y = y + espaciolinea
            e.Graphics.DrawString("FECHA : " & Format(Now, "dd/MM/yyyy HH:mm"), font2, Brushes.Black, x, y)
        ElseIf UCase(TipoDoc) = "FACTURAELECTRONICA" Then
            e.Graphics.DrawString("FACTURA ELECTRONICA", font6, Brushes.Black, x + 60, y)
            y = y + 15
            e.Graphics.DrawString("SERIE : " & serie & "-" & numdoc, font2, Brushes.Black, x, y)
            y = y + espaciolinea
            e.Graphics.DrawString("CLIENTE : " & UCase(txtcliente.Text), font6, Brushes.Black, x, y)
            y = y + espaciolinea
            e.Graphics.DrawString("RUC : " & UCase(txtruc.Text), font6, Brushes.Black, x, y)
            y = y + espaciolinea
            e.Graphics.DrawString("FECHA : " & Format(Now, "dd/MM/yyyy HH:mm"), font2, Brushes.Black, x, y)
        End If
        y = y + 20
        Dim xfila As Integer

        e.Graphics.DrawString("------------------------------------------------", fontNumero, Brushes.Black, x, y)
        y = y + espaciolinea
        e.Graphics.DrawString("CANT DESCRIPCION          P.UNIT     IMPORTE", fontNumero, Brushes.Black, x, y)
        y = y + espaciolinea
        e.Graphics.DrawString("------------------------------------------------", fontNumero, Brushes.Black, x, y)
        y = y + 15

        ' Column positions: quantity at 0, description at 25, and unit price and amount
        ' right-aligned through sf at 235 and 275. The description may therefore use 235 - 25 - 15
        ' = 195 units of width.
        Dim codigocol As Integer = x + 0
        Dim cantcol As Integer = x + 25
        Dim CPUcol As Integer = x + 235
        Dim cimportecol As Integer = x + 275
        Dim anchocodigo As Integer = (CPUcol - cantcol - 15)
        For xfila = 0 To DataGridView1.Rows.Count - 1

            ' Cells are read by the column order of the verdetalles query: 1 Articulo, 2 Cantidad,
            ' 3 Precio, 4 Importe.
            Dim cant As String = Format(DataGridView1.Item(2, xfila).Value, "##0")
            Dim desc As String = DataGridView1.Item(1, xfila).Value.ToString().ToUpper()
            Dim cp As String = Format(DataGridView1.Item(3, xfila).Value, "##,##0.00")
            Dim cimp As String = Format(DataGridView1.Item(4, xfila).Value, "##,##0.00")

            Dim desc2 As String = desc
            Dim tamanolinea As SizeF = e.Graphics.MeasureString(desc2, fontNumero)
            ' Removes one character at a time until the description fits in 195 units, so long
            ' names are cut rather than wrapped.
            While (tamanolinea.Width > anchocodigo And desc2.Length > 0)
                desc2 = desc2.Substring(0, desc2.Length - 1)
                tamanolinea = e.Graphics.MeasureString(desc2, fontNumero)
            End While
            e.Graphics.DrawString(cant.PadLeft(2), fontNumero, Brushes.Black, codigocol, y)
            e.Graphics.DrawString(desc2, fontNumero, Brushes.Black, cantcol, y)
            e.Graphics.DrawString(cp, fontNumero, Brushes.Black, CPUcol, y, sf)
            e.Graphics.DrawString(cimp, fontNumero, Brushes.Black, cimportecol, y, sf)


            y = y + 13

        Next
        y = y + 10
        e.Graphics.DrawString("------------------------------------------------", fontNumero, Brushes.Black, x, y)
        y = y + 15
        e.Graphics.DrawString("SON : " & UCase(ClaseGen2.Letras(Montoventa)), font2, Brushes.Black, x, y)
        y += 20
        e.Graphics.DrawString("TOTAL GRAVADA", font6, Brushes.Black, x, y)
        ' The total is treated as tax-inclusive: the taxable base is total / 1.18 and the tax is
        ' that base times 0.18. Example: a total of 59.00 prints 50.00 and 9.00.
        e.Graphics.DrawString(FormatNumber(Val(Montoventa) / 1.18, 2), font6, Brushes.Black, cimportecol - 10, y, sf)
        y += 15
        e.Graphics.DrawString("IGV", font6, Brushes.Black, x, y)
        e.Graphics.DrawString(FormatNumber((Val(Montoventa) / 1.18) * 0.18, 2), font6, Brushes.Black, cimportecol - 10, y, sf)
        y += 15
        e.Graphics.DrawString("TOTAL", font6, Brushes.Black, x, y)
        e.Graphics.DrawString(FormatNumber(Montoventa, 2), font6, Brushes.Black, cimportecol - 10, y, sf)

        y = y + 20

        e.Graphics.DrawString("------------------------------------------------", fontNumero, Brushes.Black, x, y)
        y = y + 12
        e.Graphics.DrawString("USUARIO : " & UCase(Xus) + " Reg:" & txtven_id.Text, font2, Brushes.Black, x, y)


        y = y + 15
        ' lblPDF and lblhash are filled by the bill handler before it prints. On any other path
        ' they print whatever they last held.
        e.Graphics.DrawString(lblPDF.Text, font2, Brushes.Black, x, y)
        y = y + 18
        e.Graphics.DrawString("Hash : " & lblhash.Text, font2, Brushes.Black, x, y)

        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' On Enter, picks the series from the length of the document number, shows the next number,
    ''' and looks up the client. An unknown document opens FRMRegistroCliente with the number
    ''' prefilled.
    ''' </summary>
    Private Sub txtruc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtruc.KeyPress
        'agregar cliente
#Disable Warning BC42105 ' La función no devuelve un valor en todas las vías de acceso del código
#Disable Warning BC42109 ' La función no devuelve un valor en todas las vías de acceso al código
        If e.KeyChar = Chr(13) Then

            If txtruc.Text = "" Then
                txtruc.Focus()
                Exit Sub
            End If
            Try
                Dim consulta As String
                Dim cadena As String
                ' A value that is neither 8 nor 11 characters long and not numeric becomes the
                ' generic receipt client, id 1 with document 00000000.
                If Len(txtruc.Text) <> 8 And Len(txtruc.Text) <> 11 And Val(txtruc.Text) = 0 Then
                    consulta = "select Isnull(max(cast(ven_numdoc as int)),0) + 1 From Ventas Where ven_serie='" & BESerie & "'"
                    txtruc.Text = "00000000"
                    lblserie.Text = BESerie & "-"
                    ' The next number is the series maximum plus one, padded to 8 digits. For
                    ' example, a maximum of 56 is shown as 00000057.
                    lblcorrelativo.Text = Microsoft.VisualBasic.Right("00000000" & clasegen.buscarDATO(consulta), 8)

                    consulta = "Select cast(cli_id as varchar) + '|' + Cli_nombre from Clientes Where cli_id=1"
                ElseIf Len(txtruc.Text) = 11 Then
                    consulta = "select Isnull(max(cast(ven_numdoc as int)),0) + 1 From Ventas Where ven_serie='" & FESerie & "'"
                    lblserie.Text = FESerie & "-"
                    lblcorrelativo.Text = Microsoft.VisualBasic.Right("00000000" & clasegen.buscarDATO(consulta), 8)
                    consulta = "Select cast(cli_id as varchar) +'|'+ Cli_nombre from Clientes Where cli_doc='" & txtruc.Text.Replace("'", "''") & "'"
                    lblserie.Text = FESerie
                ElseIf Len(txtruc.Text) = 8 Then
                    consulta = "select Isnull(max(cast(ven_numdoc as int)),0) + 1 From Ventas Where ven_serie='" & BESerie & "'"

                    lblserie.Text = BESerie & "-"
                    lblcorrelativo.Text = Microsoft.VisualBasic.Right("00000000" & clasegen.buscarDATO(consulta), 8)
                    consulta = "Select cast(cli_id as varchar) +'|'+ Cli_nombre from Clientes Where cli_doc='" & txtruc.Text.Replace("'", "''") & "'"
                End If
                cadena = ctrl.obtener_datosruc(consulta)
                ' An empty result opens the registration dialog. After the dialog closes, this
                ' handler does not look the client up again.
                If cadena = "" Then
                    FRMRegistroCliente.ruccliente = txtruc.Text
                    FRMRegistroCliente.ShowDialog()

                Else
                    ' The query returns "id|name". For example, "12|JUAN" gives id 12 and name
                    ' JUAN, and the name is cut at 100 characters.
                    txtcli_id.Text = Microsoft.VisualBasic.Left(cadena, InStr(1, cadena, "|") - 1)
                    txtcliente.Text = Microsoft.VisualBasic.Mid(cadena, InStr(1, cadena, "|") + 1, 100)
                    txtcliente.Focus()
                End If

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Lists the pending sales of user Xus dated after today's yyyyMMdd value, excluding annulled
    ''' sales and 'Venta Libre', newest first.
    ''' </summary>
    Public Sub verdetalles2()
        Dim consulta As String
        Dim Hoy As Date = Date.Now
        Dim dia As String
        dia = Format(Hoy, "yyyyMMdd")
        consulta = "Select ID,Fecha,Ruc,Cliente,OrdenCompra,Monto,Serie,NumDoc,EstadoPago,Documento from V_VentasNew Where estado<>'ANULADO' and Documento<>'Venta Libre' AND Fecha > '" & dia & "' and EstadoPago='Pendiente' And usuario='" & Xus & "'  order by Fecha desc"
        ctrl.verDatos(DataGridView2, consulta)
    End Sub

#Disable Warning BC42105 ' La función no devuelve un valor en todas las vías de acceso del código
#Disable Warning BC42109 ' La función no devuelve un valor en todas las vías de acceso al código
    ''' <summary>
    ''' Runs the billing flow without the Kardex update, the TSunat submission, or the QR, hash and
    ''' PDF retrieval done by the Click handler further down.
    ''' </summary>
    Private Sub btnBolFactura_Click(sender As Object, e As EventArgs)
        'Boleta y Factura precio sin IGV 

        Dim TipoPago As String
        Dim consulta As String
        Dim Ruc As String
        Dim Monto As Double
        Dim mensaje As String
        Dim xtipoBS = "false"
        'INGRESAR EN LA BASE DE DATOS LA NUEVA SERIE Y ACTUALIZAR EL CORRELATIVO
        TipoPago = "EFECTIVO"
        Dim epag_id As String = "1"

        ven_id = Val(txtven_id.Text)
        Ruc = txtruc.Text
        fecha = Format(Now, "yyyyMMdd HH:mm:ss")
        Monto = Montoventa
        Me.Cursor = Cursors.WaitCursor
        If Monto <= 0 Then
            MsgBox("El monto de la Venta esta en Cero, Seleccione el Registro correcto", MsgBoxStyle.Critical, "ERROR")
        Else
            If DataGridView1.RowCount < 1 Then
                MsgBox("No hay Registros para Imprimir, consulte con sistemas", MsgBoxStyle.Critical, "E R R O R")
            Else
                ' Takes the first four characters of the label, which drops the trailing dash that
                ' txtruc_KeyPress adds when the series is four characters long.
                serie = Microsoft.VisualBasic.Left(lblserie.Text, 4)

                'obtener el correlativo
                consulta = "select Isnull(max(cast(ven_numdoc as int)),0) + 1 From Ventas Where ven_serie='" & serie & "'"
                ' The number is recomputed at billing time from the highest number already stored
                ' for the series, not taken from the value shown during client entry.
                lblcorrelativo.Text = Microsoft.VisualBasic.Right("00000000" & clasegen.buscarDATO(consulta), 8)
                ' numdoc keeps the plain number, so 00000057 is stored as 57.
                numdoc = Val(lblcorrelativo.Text)

                Try
                    ctrl.actualizaDatos("update Ventas set ven_serie='" & serie & "',ven_numdoc='" & numdoc & "',ven_epag_id=3, ven_est_id=14 where ven_id=" & ven_id)

                    'pagado en efectivo creando ya el voucher.
                    consulta = "'" & fecha & "'," & ven_id & "," & Monto.ToString(Globalization.CultureInfo.InvariantCulture) & "," & epag_id & ",'" & TipoPago & "','1','" & xus_id & "'"
                    ' Registers a cash payment for the full total. The amount uses the invariant
                    ' culture so the SQL text always has a dot as the decimal separator.
                    ctrl.actualizaDatos("sp_cobranza_nuevo " & consulta)

                    FacturaNubefact()

                Catch ex As Exception
                    mensaje = "ERROR" + ex.ToString
                    MsgBox(mensaje, MsgBoxStyle.Critical, "E R R O R")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
                ' Prints the ticket twice through print_PrintPage on the default printer.
                Dim pr As New System.Drawing.Printing.PrintDocument
                AddHandler pr.PrintPage, AddressOf print_PrintPage
                pr.Print() 'salida impresora | pdf
                pr.Print() 'salida impresora | pdf

                ' Clearing the id and setting xPrint make the refreshes below empty the item grid
                ' and drop the billed sale from the pending list.
                txtven_id.Text = ""
                ven_id = 0
                xPrint = True
                verdetalles2()
                verdetalles()
                txtmonto.Text = CStr(0)
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a pipe-separated text file from the NUBEFACT and NUBEFACT_ITEMS rows that
    ''' spGeneraFactElectronicaNubeFact prepares for this sale, then posts it through sendTxt.
    ''' Progress and result are stored in Cobranza.cob_estadoFact, and any exception only shows its
    ''' description.
    ''' </summary>
    Public Sub FacturaNubefact()

        Dim respuesta1 As String
        Dim ven_id As Long = Val(txtven_id.Text)
        Dim monto As String = ClaseGen2.Letras(Montoventa)
        Dim serieDoc As String
        Dim RutaFile As String
        Dim cadena As String = ""
        '-----------------------
        Dim rucCliente As String = txtruc.Text
        Dim empresa_ruc As String = "20000000001"
        Dim fecha As String = Format(Now, "yyyy-MM-dd")
        Dim tipoComprobante As Integer = 2
        Dim codigoDoc As String
        Dim Estado1 As String = "0"
        Dim Estado2 As String = "0"
        ' A document of 8 characters or fewer is billed as a receipt (BESerie, code 03) with
        ' client 00000000. Anything longer is billed as an invoice (FESerie, code 01).
        If Len(rucCliente) <= 8 Then
            rucCliente = "00000000"
            tipoComprobante = 2
        Else
            tipoComprobante = 1
        End If

        Try
            Dim consulta As String
            If tipoComprobante = 1 Then
                ' The file name is the company RUC, "-01-" or "-03-", the series, a dash and the
                ' 8-digit number, with a .txt extension.
                serieDoc = FESerie & "-" & Microsoft.VisualBasic.Right("00000000" & lblcorrelativo.Text, 8)
                RutaFile = "D:\Sistema\Facturador\" & empresa_ruc & "-01-" & serieDoc & ".txt"
                codigoDoc = empresa_ruc & "-01-" & serieDoc
            ElseIf tipoComprobante = 2 Then
                serieDoc = BESerie & "-" & Microsoft.VisualBasic.Right("00000000" & lblcorrelativo.Text, 8)
                RutaFile = "D:\sistema\Facturador\" & empresa_ruc & "-03-" & serieDoc & ".txt"
                codigoDoc = empresa_ruc & "-03-" & serieDoc
            Else
            End If

            ' proceso de generacion del facturador
            ctrl.GuardarDatos("spGeneraFactElectronicaNubeFact " & ven_id)

            ctrl.LLenarGridview(dgsunat, "Select  operacion,tipo_de_comprobante,serie,numero,sunat_transaction,cliente_tipo_de_documento,cliente_numero_de_documento,cliente_denominacion,cliente_direccion,cliente_email,cliente_email_1,cliente_email_2,fecha_de_emision,fecha_de_vencimiento,moneda,	tipo_de_cambio,	porcentaje_de_igv,descuento_global,total_descuento,total_anticipo,total_gravada,total_inafecta,	total_exonerada,total_igv,total_gratuita,total_otros_cargos,total,percepcion_tipo,percepcion_base_imponible,total_percepcion,total_incluido_percepcion,detraccion,observaciones,documento_que_se_modifica_tipo,documento_que_se_modifica_serie,documento_que_se_modifica_numero,tipo_de_nota_de_credito,tipo_de_nota_de_debito,enviar_automaticamente_a_la_sunat,enviar_automaticamente_al_cliente,codigo_unico,condiciones_de_pago,medio_de_pago,placa_vehiculo,orden_compra_servicio,formato_de_pdf From NUBEFACT Where Estado='" & ven_id & "'")
            ctrl.LLenarGridview(dgsunatitems, "select item,unidad_medida,codigo_interno,descripcion_producto,cantidad,valor_unitario,precio_unitario,descuento_antesdimpuesto,subtotal,tipo_igv,total_igv,total_linea,anticipo,serie_anticipo,numero_anticipo,codigo_sunat from NUBEFACT_ITEMS  Where Estado='" & ven_id & "'")



            i = 0
            ' Each non-empty header cell becomes a line of the form "column|value|". The walk
            ' stops at formato_de_pdf, the last column selected.
            For Each row As DataGridViewRow In dgsunat.Rows
                For Each c As DataGridViewCell In row.Cells
                    If Not (c.Value Is Nothing) Then
                        dgsunat.Columns(0).HeaderCell.ToString()
                        cadena &= dgsunat.Columns(i).HeaderText.ToString & "|" & c.Value.ToString & "|"
                        cadena &= Environment.NewLine
                    End If
                    If dgsunat.Columns(i).HeaderText.ToString = "formato_de_pdf" Then
                        Exit For
                    Else
                        i += 1
                    End If
                Next
            Next

            ' recorremos los items
            For Each row As DataGridViewRow In dgsunatitems.Rows
                For Each c As DataGridViewCell In row.Cells
                    If Not (c.Value Is Nothing) Then
                        cadena &= c.Value.ToString & "|"
                    End If
                Next
                cadena &= Environment.NewLine
            Next

            Dim saveFileDialog1 As New SaveFileDialog()
            saveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            saveFileDialog1.Filter = "Archivos CSV(*.csv)|*.csv"
            saveFileDialog1.FilterIndex = 2

            Dim FILE_NAME As String = RutaFile
            ' StreamWriter overwrites any existing file with the same name.
            Dim Escribir As TextWriter = New StreamWriter(FILE_NAME)
            Escribir.Write(cadena)
            Escribir.Close()
            ' cob_estadoFact tracks progress: 'TXT' once the file is written, then the QR text or
            ' the error text after sending.
            consulta = "Update Cobranza Set cob_estadoFact='TXT' Where cob_ven_id=" & ven_id
            ctrl.actualizaDato(consulta)

            Dim respuesta As String
            respuesta = sendTxt(RutaFile)
            ' A reply starting with ERROR in any case takes the error branch. A reply shorter than
            ' five characters makes Substring throw, which lands in the catch.
            If respuesta.Substring(0, 5).ToUpper <> "ERROR" Then
                respuesta = respuesta.ToString().Replace(vbCrLf, "").Replace("""", "").Replace("(", "").Replace(")", "").Replace("'", "")

                ' extraemos el QR 
                Dim aa As Integer
                Dim bb As Integer
                Dim qr1 As String

                ' Takes the QR text from just after "cadena_para_codigo_qr|" up to three
                ' characters before "codigo_hash". This runs after quotes, parentheses and line
                ' breaks have been stripped.
                aa = InStr(respuesta, "cadena_para_codigo_qr|") + Len("cadena_para_codigo_qr|")
                bb = InStr(respuesta, "codigo_hash") - 3
                qr1 = Mid(respuesta, aa, bb - aa + 1)
                consulta = "Update Cobranza Set cob_estadoFact='" & qr1 & "' Where cob_ven_id=" & ven_id
                ctrl.actualizaDato(consulta)
            Else
                MsgBox("OCURRRIO PROBLEMAS DE ENVIO A OSE")
                Dim respuestaError As String = respuesta.ToString().Replace(vbCrLf, "").Replace("""", "").Replace("(", "").Replace(")", "").Replace("'", "")
                consulta = "Update Cobranza Set cob_estadoFact='" & respuestaError & "' Where cob_ven_id=" & ven_id
                ctrl.actualizaDato(consulta)
            End If

        Catch ex As System.Exception
            respuesta1 = Err.Description.ToString
            MsgBox(respuesta1)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the file as text and posts it unchanged as text/plain to ruta with the token header.
    ''' It returns the reply body; on a web error it returns the error body, or the exception
    ''' message when there is no response.
    ''' </summary>
    Public Function sendTxt(rutafile As String) As String
        Using wc As New System.Net.WebClient()
            'Read from File (create example as string)
            Dim sr As New System.IO.StreamReader(rutafile)
            Dim source As String = sr.ReadToEnd()
            Dim encodeBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(source)
            Dim newset As String = System.Text.Encoding.UTF8.GetString(encodeBytes)
            sr.Dispose()
            'Send to the server
            Dim json As String = newset
            Try
                wc.Headers.Add(System.Net.HttpRequestHeader.ContentType, "text/plain")
                wc.Headers.Add(HttpRequestHeader.Authorization, "Token token=" & token)
                Dim respuesta = wc.UploadString(ruta, "POST", json)
                Return respuesta


            Catch ex As System.Net.WebException
                If ex.Response Is Nothing Then Return ex.Message
                Dim errRespStream As New System.IO.StreamReader(ex.Response.GetResponseStream())
                Return errRespStream.ReadToEnd()
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Handles btnBolFactura. It fixes series and number on the sale, stamps them on the Kardex
    ''' rows, registers a cash payment, and runs both file builders. It continues to QR, hash, PDF
    ''' link and printing only when FacturarSunat returns OK.
    ''' </summary>
    Private Sub btnBolFacturaAnterior_Click(sender As Object, e As EventArgs) Handles btnBolFactura.Click
        'Boleta y Factura precio sin IGV

        Dim TipoPago As String
        Dim consulta As String
        Dim Ruc As String
        Dim Monto As Double
        Dim mensaje As String
        Dim xtipoBS = "false"
        Dim enviadoSunat As String
        'INGRESAR EN LA BASE DE DATOS LA NUEVA SERIE Y ACTUALIZAR EL CORRELATIVO
        TipoPago = "EFECTIVO"
        Dim epag_id As String = "1"

        ven_id = Val(txtven_id.Text)
        Ruc = txtruc.Text
        fecha = Format(Now, "yyyyMMdd HH:mm:ss")
        Monto = Montoventa
        Me.Cursor = Cursors.WaitCursor
        If Monto <= 0 Then
            MsgBox("El monto de la Venta esta en Cero, Seleccione el Registro correcto", MsgBoxStyle.Critical, "ERROR")
        Else
            If DataGridView1.RowCount < 1 Then
                MsgBox("No hay Registros para Imprimir, consulte con sistemas", MsgBoxStyle.Critical, "E R R O R")
            Else
                serie = Microsoft.VisualBasic.Left(lblserie.Text, 4)

                'obtener el correlativo
                consulta = "select Isnull(max(cast(ven_numdoc as int)),0) + 1 From Ventas Where ven_serie='" & serie & "'"
                lblcorrelativo.Text = Microsoft.VisualBasic.Right("00000000" & clasegen.buscarDATO(consulta), 8)
                numdoc = Val(lblcorrelativo.Text)

                Try
                    ctrl.actualizaDatos("update Ventas set ven_serie='" & serie & "',ven_numdoc='" & numdoc & "',ven_epag_id=3, ven_est_id=14 where ven_id=" & ven_id)
                    ' The Kardex document number is stored as series, dash and the unpadded
                    ' number, for example a series followed by -57.
                    ctrl.actualizaDatos("update Kardex set kard_numdoc='" & serie & "-" & numdoc & "' where kard_tipoinv_id=1 and kard_doces_id=" & ven_id & "")
                    'pagado en efectivo creando ya el voucher.
                    consulta = "'" & fecha & "'," & ven_id & "," & Monto.ToString(Globalization.CultureInfo.InvariantCulture) & "," & epag_id & ",'" & TipoPago & "','1','" & xus_id & "'"
                    ctrl.actualizaDatos("sp_cobranza_nuevo " & consulta)
                    FacturaNubefact()
                    enviadoSunat = FacturarSunat()


                    ' On any result other than OK, the sale state is set to 13 and its TSunat rows
                    ' are deleted, so a later attempt regenerates them from scratch.
                    If enviadoSunat <> "OK" Then
                        MsgBox("no se ejecuto la venta: " & enviadoSunat)
                        consulta = "UPDATE VENTAS SET VEN_EST_ID=13 Where VEN_ID=" & ven_id
                        ctrl.actualizaDatos(consulta)
                        consulta = "delete tsunat Where estado='" & ven_id & "'"
                        ctrl.actualizaDatos(consulta)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    Else

                        'generamos el QR de barras
                        Dim Usuario As String = "<USUARIO_OSE>"
                        Dim Contraseña As String = "<CLAVE_OSE>"
                        Dim UrlQr As String = My.Settings.OseBackendRuta & "getPdfQRCode"
                        Dim tipo_comprobante As String = "01"

                        ' The first letter of the series chooses the type code: F gives 01 and B
                        ' gives 03. Any other letter is passed on unchanged.
                        tipo_comprobante = serie.Substring(0, 1)
                        If tipo_comprobante = "F" Then
                            tipo_comprobante = "01"
                        ElseIf tipo_comprobante = "B" Then
                            tipo_comprobante = "03"
                        End If

                        ' The QR image is loaded into PicQR and printed nowhere else; the hash and
                        ' PDF link go to labels that print_PrintPage reads.
                        ctrl.CodigoQR(Usuario, Contraseña, UrlQr, tipo_comprobante, serie, numdoc, PicQR)

                        'TRAER EL HASH
                        Dim Url As String = My.Settings.OseBackendRuta & "getHashCode"
                        lblhash.Text = ctrl.CodigoHash(Usuario, Contraseña, Url, tipo_comprobante, serie, numdoc)
                        ' A hash reply starting with ERROR stops here, before the PDF link is
                        ' fetched and before printing.
                        If lblhash.Text.Substring(0, 5) = "ERROR" Then
                            MsgBox("Problemas en la generacion de Codigo Hash :" & lblhash.Text)
                            Exit Sub
                        End If

                        'traer el enlace del PDF
                        Url = My.Settings.OseBackendRuta & "getPdfURL"
                        lblPDF.Text = ctrl.urlPDF(Usuario, Contraseña, Url, tipo_comprobante, serie, numdoc)

                        lbmensaje.Text = "VENTA COBRADA"
                    End If


                Catch ex As Exception
                    mensaje = "ERROR" + ex.ToString
                    MsgBox(mensaje, MsgBoxStyle.Critical, "E R R O R")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
                Dim pr As New System.Drawing.Printing.PrintDocument
                AddHandler pr.PrintPage, AddressOf print_PrintPage
                pr.Print() 'salida impresora | pdf
                pr.Print() 'salida impresora | pdf

                txtven_id.Text = ""
                ven_id = 0
                xPrint = True
                verdetalles2()
                verdetalles()
                txtmonto.Text = CStr(0)
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts the sale header through spVentasPOS_Insert with a provisional series "F" or "B" and
    ''' number "00"; the real series and number are written at billing. It then shows the returned
    ''' id and refreshes the pending list.
    ''' </summary>
    Private Sub GuardarVenta()
        'GUARDAR VENTA

        Dim uv_monto As String
        Dim proc_codigo As String = ""
        Dim rucCliente As String
        Dim cant As Integer = 0
        Dim numdoc As String = ""
        Dim cli_id As Integer = Val(txtcli_id.Text)
        Dim us_id As Integer = xus_id
        Dim loc_id As Integer = xloc_id
        Dim emp_id As Integer = 1
        Dim tpdoc_id As Integer
        Dim est_id As Integer = 13
        Dim cob_id As Integer = 1


        Dim mensaje As String = ""
        Dim xtipoBS = "false"

        'Ventas Estado=13 Pendiente de Pago
        fecha = Format(Now, "yyyyMMdd HH:mm:ss")

        uv_monto = fecha


        ' Exactly 11 characters makes an invoice (type 5). Every other length, including the
        ' generic 00000000 client, makes a receipt (type 6).
        Select Case Len(txtruc.Text)

            Case 11
                TipoDoc = "FACTURAELECTRONICA"
                tpdoc_id = 5
                serie = "F"
                numdoc = "00"
            Case Else
                TipoDoc = "BOLETAELECTRONICA"
                tpdoc_id = 6
                serie = "B"
                numdoc = "00"
        End Select

        ' GRABAMOS SOLO LA VENTA
        rucCliente = txtruc.Text

        Dim parametrosSP As New List(Of SqlParameter) From {
                        New SqlParameter("@fec", fecha),
                        New SqlParameter("@tpdoc_id", tpdoc_id),
                        New SqlParameter("@serie", serie),
                        New SqlParameter("@numdoc", numdoc),
                        New SqlParameter("@cli_id", cli_id),
                        New SqlParameter("@monto", Montoventa),
                        New SqlParameter("@us_id", us_id),
                        New SqlParameter("@loc_id", loc_id)
                        }

        ' The returned id is kept in the ven_id field and in txtven_id, which btnagregar_Click and
        ' the billing handlers read.
        ven_id = clasegen.EjecutarSPyObtenerID("spVentasPOS_Insert", parametrosSP)

        txtcliente.Enabled = False

        txtven_id.Text = ven_id
        verdetalles2()
    End Sub


    Private Sub btnrefrescar_Click(sender As Object, e As EventArgs) Handles btnrefrescar.Click
        verdetalles2()
    End Sub
    ''' <summary>
    ''' Switches between proforma and billing mode according to the Documento column, index 9, of
    ''' the clicked row.
    ''' </summary>
    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

        Try
            If DataGridView2.Rows.Count < 1 Then
                Exit Sub
            End If
            Dim Tipo As String
            Tipo = DataGridView2.Item(9, DataGridView2.CurrentCell.RowIndex).Value
            If UCase(Tipo) = "VENTA LIBRE" Then
                btnBolFactura.Visible = False
                xticket = True
            Else
                btnBolFactura.Visible = True
                xticket = False
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtruc_TextChanged(sender As Object, e As EventArgs) Handles txtruc.TextChanged

    End Sub

    ''' <summary>
    ''' After confirmation, deletes the sale held in ven_id through sp_venta_delete and resets the
    ''' id and total. txtven_id and the item grid keep their contents.
    ''' </summary>
    Private Sub btnanulaventa_Click(sender As Object, e As EventArgs) Handles btnanulaventa.Click
        Dim respuesta As MsgBoxResult

        respuesta = MsgBox("Esta seguro de eliminar la venta nro: " & ven_id, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "ADVERTENCIA")
        If respuesta = MsgBoxResult.Yes Then
            Dim consulta As String = "sp_venta_delete " & ven_id
            ctrl.actualizaDatos(consulta)
            ven_id = 0


            Montoventa = 0
            verdetalles2()

        End If

    End Sub

    ''' <summary>
    ''' Starts a billing document. It works like btnnuevo_Click but allows 11 characters in txtruc
    ''' and leaves proforma mode off, so adding a line enables btnBolFactura.
    ''' </summary>
    Private Sub btnfactura_Click(sender As Object, e As EventArgs) Handles btnfactura.Click
        'Boleta y Factura
        xticket = False
        Montoventa = 0
        xPrint = False

        limpiargrupo1()
        limpiargrupo2()
        limpiargrupo3()
        limpiargrupo4()
        limpiargrupo5()
        PicQR.Image = Nothing
        txtruc.MaxLength = 11
        lbmensaje.Text = "NUEVA FACTURA/BOLETA"
        txtcliente.Enabled = True
        btnBolFactura.Visible = True
        txtruc.Focus()

    End Sub


    ''' <summary>
    ''' Runs spGeneraFactElectronica to fill TSunat for this sale and writes its rows as a
    ''' pipe-separated file. It returns the result of enviarArchivoJson, or the exception
    ''' description if building the file fails.
    ''' </summary>
    Public Function FacturarSunat() As String
        Dim respuesta1 As String

        Dim cadena As String = ""

        Dim ven_id As Long = Val(txtven_id.Text)
        Dim monto As String = ClaseGen2.Letras(Montoventa)
        Dim serieDoc As String
        Dim RutaFile As String
        '-----------------------
        Dim rucCliente As String = txtruc.Text
        Dim empresa_ruc As String = "20000000001"
        Dim fecha As String = Format(Now, "yyyy-MM-dd")
        Dim tipoComprobante As Integer = 2
        Dim codigoDoc As String
        Dim Estado1 As String = "0"
        Dim Estado2 As String = "0"
        Dim respuesta As String

        If Len(rucCliente) <= 8 Then
            rucCliente = "00000000"
            tipoComprobante = 2
        Else
            tipoComprobante = 1
        End If

        Try
            If tipoComprobante = 1 Then
                serieDoc = FESerie & "-" & Microsoft.VisualBasic.Right("00000000" & lblcorrelativo.Text, 8)
                RutaFile = "D:\Sistema\Facturador\" & empresa_ruc & "-01-" & serieDoc & ".txt"
                codigoDoc = empresa_ruc & "-01-" & serieDoc
            ElseIf tipoComprobante = 2 Then
                serieDoc = BESerie & "-" & Microsoft.VisualBasic.Right("00000000" & lblcorrelativo.Text, 8)
                RutaFile = "D:\sistema\Facturador\" & empresa_ruc & "-03-" & serieDoc & ".txt"
                codigoDoc = empresa_ruc & "-03-" & serieDoc
            Else
                Return "ERROR"
            End If

            ' The fixed due date 19000101 and the "0" observation and detraction flags go to the
            ' procedure on every call.
            clasegen.EjecutarSP("spGeneraFactElectronica", New List(Of SqlParameter) From {
                        New SqlParameter("@ven_id", ven_id), New SqlParameter("@tipo", tipoComprobante),
                        New SqlParameter("@documento", serieDoc), New SqlParameter("@fecha", fecha),
                        New SqlParameter("@ruc", rucCliente), New SqlParameter("@letras", monto),
                        New SqlParameter("@obs", Estado1), New SqlParameter("@detrac", Estado2),
                        New SqlParameter("@fechavcto", "19000101")})

            clasegen.LLenarGridview(dgsunat, "Select C0,C1,C2,C3,C4,C5,C6,C7,C8,C9,C10,C11,C12,C13,C14,C15,C16,C17,C18,C19,C20,C21,C22,C23,C24,C25,C26,C27,C28,C29 From TSunat Where Estado='" & ven_id & "'")

            ' Each TSunat row becomes one line. Cells are joined with pipes until a cell equal to
            ' FIN, empty cells keep their place as empty fields, and the trailing pipe is removed.
            ' Example: A, empty, B, FIN gives A||B.
            For Each row As DataGridViewRow In dgsunat.Rows
                For Each c As DataGridViewCell In row.Cells

                    If c.Value IsNot Nothing AndAlso c.Value.ToString = "FIN" Then
                        Exit For
                    Else
                        If Not (c.Value Is Nothing) Then
                            cadena = cadena & c.Value.ToString() & "|"
                        Else
                            cadena = cadena & "|"

                        End If
                    End If

                Next
                cadena = cadena.Substring(0, cadena.Length - 1)
                cadena = cadena & Environment.NewLine
            Next

            Dim saveFileDialog1 As New SaveFileDialog()
            saveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            saveFileDialog1.Filter = "Archivos CSV(*.csv)|*.csv"
            saveFileDialog1.FilterIndex = 2

            Dim FILE_NAME As String = RutaFile
            Dim Escribir As TextWriter = New StreamWriter(FILE_NAME)
            Escribir.Write(cadena)
            Escribir.Close()

            respuesta = "OK"

        Catch
            respuesta1 = Err.Description.ToString
            Return respuesta1
        End Try

        If respuesta <> "OK" Then
            respuesta1 = "ERROR"
            Return respuesta1
        End If
        ' The document code sent with the file follows the file name pattern without the .txt
        ' extension.
        respuesta = enviarArchivoJson(codigoDoc, RutaFile)
        respuesta1 = respuesta
        Return respuesta1

    End Function

    ''' <summary>
    ''' Sends the file as Base64 inside a JSON body, with the credentials and the name
    ''' Documento.json, to OseParserRuta. Nothing is sent to a non-https address, which returns an
    ''' empty string that callers treat as not OK.
    ''' </summary>
    Private Function enviarArchivoJson(Documento As String, rutaArchivo As String)
        Dim fs As New StreamReader(rutaArchivo)
        Dim source As String = fs.ReadToEnd()
        Dim encodeBytes() As Byte = System.Text.Encoding.Default.GetBytes(source)

        Dim l_strBase64 As String

        l_strBase64 = System.Convert.ToBase64String(System.IO.File.ReadAllBytes(rutaArchivo))

        fs.Dispose()

        Dim Enviado As String = ""
        Dim Usuario As String = "<USUARIO_OSE>"
        Dim Contraseña As String = "<CLAVE_OSE>"
        Dim jsonEnvioZipFile As New JObject(
            New JProperty("customer", New JObject(
                New JProperty("username", Usuario),
                New JProperty("password", Contraseña)
                )
            ),
            New JProperty("fileName", Documento & ".json"),
            New JProperty("fileContent", l_strBase64)
            )

        Try

            Dim requestUri As Uri = New Uri(My.Settings.OseParserRuta)
            Dim postData As String = jsonEnvioZipFile.ToString()
            If requestUri.Scheme = Uri.UriSchemeHttps Then
                Dim httpRequest = DirectCast(HttpWebRequest.Create(requestUri), HttpWebRequest)
                httpRequest.Method = "POST"
                httpRequest.ContentLength = postData.Length
                httpRequest.ContentType = "application/json"

                Dim writer As New StreamWriter(httpRequest.GetRequestStream())
                writer.Write(postData)
                writer.Close()

                ' obtiene la respuesta
                Dim httpResponse = DirectCast(httpRequest.GetResponse(), HttpWebResponse)
                Dim sr = New StreamReader(httpResponse.GetResponseStream())
                Dim strResponse = sr.ReadToEnd()

                ' The reply must be JSON with a responseCode property. A missing property throws
                ' and is reported as "-1".
                Dim respuestaJson As JObject = JObject.Parse(strResponse)
                Dim jsonErr As String = respuestaJson("responseCode").ToString()

                ' A responseCode of 0 means the file was accepted. Otherwise responseContent is
                ' returned with one surrounding pair of quotes removed.
                If jsonErr = "0" Then
                    Enviado = "OK"
                Else
                    Dim coderr As String = respuestaJson("responseContent").ToString()
                    If coderr.StartsWith("""") Then
                        coderr = coderr.Substring(1)
                    End If

                    If coderr.EndsWith("""") Then
                        coderr = coderr.Substring(0, coderr.Length - 1)
                    End If
                    Enviado = coderr
                End If
                httpResponse.Close()

            End If
        Catch ex As WebException
            ' Network and parse failures both show the message and return "-1".
            MsgBox(Err.Description)
            Enviado = "-1"
        Catch ex As Exception
            MsgBox(Err.Description)
            Enviado = "-1"
        End Try
        Return Enviado
    End Function
    ''' <summary>
    ''' Returns the ASCII bytes of the text. .NET's ASCIIEncoding replaces characters outside ASCII
    ''' with question marks.
    ''' </summary>
    Function GetBytesFromASCII(ByVal Texto As String) As Byte()
        Dim asciiEncoding As System.Text.ASCIIEncoding = New ASCIIEncoding
        Return asciiEncoding.GetBytes(Texto)
    End Function

    ''' <summary>
    ''' Fills DataGridView3 from consultaRUCNubefact for a fixed document number.
    ''' </summary>
    Private Sub btnpdf_Click(sender As Object, e As EventArgs) Handles btnpdf.Click
        DataGridView3.DataSource = ctrl.consultaRUCNubefact("10000001")
    End Sub

    Private Sub txtcliente_TextChanged(sender As Object, e As EventArgs) Handles txtcliente.TextChanged

    End Sub

    Private Sub ChkPDistribuidor_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkPDistribuidor.CheckedChanged
        txtcantidad.Focus()

        ' Follows the same pattern as chbprecio: turning the distributor option on clears the
        ' wholesale option before the amount is recomputed.
        If ChkPDistribuidor.Checked Then
            ' activamos el precio distribuidor
            chbprecio.Checked = False
            calcularimporte()
        Else
            calcularimporte()
        End If
    End Sub

    Private Sub TxtCodigo_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtCodigo.TextChanged

    End Sub

    ''' <summary>
    ''' Enter with an empty code moves focus to the name search. Otherwise the exact code is looked
    ''' up in the catalog, and art_id, the name, the prices and the stock are filled in.
    ''' </summary>
    Private Sub TxtCodigo_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtCodigo.KeyDown
        Dim codigo As String
        If e.KeyCode = Keys.Enter Then
            If TxtCodigo.Text = Nothing Then
                txtarticulo.Focus()
            Else
                codigo = TxtCodigo.Text.Replace("'", "''")
                Dim dtb As New DataTable
                Dim DT As DataTable = New DataView(dtarticulo, "Codigo = '" & codigo & "'", "Art_id, PrecioVenta, PrecioVentaMayor,PrecioDist, StockReal", DataViewRowState.OriginalRows).ToTable
                If DT.Rows.Count = 0 Then
                    MsgBox("El codigo ingresado no existe en la BD", MsgBoxStyle.Critical, "E R R O R")
                    Exit Sub
                End If
                Dim art As Articulo
                For Each row As DataRow In DT.Rows
                    art = New Articulo
                    art_id = row("Art_id")
                    LblArt_id.Text = art_id
                    txtarticulo.Text = row("Articulo")
                    txtprecio.Text = row("PrecioVenta")
                    txtpreciomayor.Text = row("PrecioVentaMayor")
                    txtprecioDist.Text = row("PrecioDist")
                    ' Stock here comes from the first cell of spVerStockyCosto, unlike the
                    ' name-list path, which reads the availability view for xloc_id.
                    dtb = ctrl.LlenarDT("spVerStockyCosto " & art_id)
                    Me.txtstock.Text = dtb(0)(0)

                Next

                txtcantidad.Clear()
                txtcantidad.Focus()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows per-warehouse balances for the article id in LblArt_id through
    ''' spSaldoArticuloDisponible, with the id and name columns hidden.
    ''' </summary>
    Private Sub Btnverstock_Click(sender As System.Object, e As System.EventArgs) Handles Btnverstock.Click
        FrameSaldos.Visible = True
        Dim idArticulo As Integer
        idArticulo = Val(LblArt_id.Text)

        Dim listParameter As New List(Of SqlParameter)
        listParameter.Add(New SqlParameter("@ArticuloID", idArticulo))
        ctrl.LLenarGridview2(DgvSaldos, "spSaldoArticuloDisponible", listParameter)
        DgvSaldos.Columns("AlmacenID").Visible = False
        DgvSaldos.Columns("ArtID").Visible = False
        DgvSaldos.Columns("Articulo").Visible = False
        FrameSaldos.Visible = True
    End Sub

    Private Sub BtnCerrarSaldos_Click(sender As System.Object, e As System.EventArgs) Handles BtnCerrarSaldos.Click
        FrameSaldos.Visible = False
    End Sub
#Enable Warning BC42105 ' La función no devuelve un valor en todas las vías de acceso del código
#Enable Warning BC42109 ' La función no devuelve un valor en todas las vías de acceso al código
End Class
