' Runs a quick-sale counter. Pressing Enter in the client box creates a pending sale through a
' stored procedure; articles are then found by name or code in a table cached at load, priced, and
' added as inventory lines. DataGridView2 lists the current user's pending "Venta Libre" sales
' from today. Selecting one loads its id, client, amount and document type into shared fields, and
' DataGridView1 shows its lines. Adding or deleting a line recalculates the total and writes an
' amount to Ventas. Charging assigns a series and the next number, records a payment, prints
' through print_PrintPage from those shared fields, then sets xPrint so the detail grid empties.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Public Class FRMGeneracionTiket
    ''' <summary>
    ''' ctrl runs every query, grid fill and update on this form except the next-number lookups and
    ''' the sale insert, which go through clasegen.
    ''' </summary>
    Dim ctrl As New claseBD
    Dim clasegen As New clsBd
    Dim TR As Integer, i As Integer = 1
    Dim parametrosT(2, i) As Object
    Dim xPrint As Boolean
    ''' <summary>
    ''' True in proforma mode. btnPedidos_Click only proceeds when it is True, btnBolFactura_Click
    ''' only when it is False, and txtruc_KeyPress skips the document-length check when it is True.
    ''' btnnuevo_Click and a click on a "Venta Libre" row set it.
    ''' </summary>
    Public xticket As Boolean
    ''' <summary>
    ''' Running total of the selected sale. A new line's importe is added to it and a deleted line's
    ''' importe is subtracted. A grid selection replaces it with the row's Monto, and
    ''' actualizarmonto overwrites it with the sum read from Inventario.
    ''' </summary>
    Public Montoventa As Double
    ''' <summary>
    ''' Filled only in FRMGeneracionTiket_Load. Every name and code search filters this cached
    ''' table, so articles and prices stay as they were when the form opened.
    ''' </summary>
    Dim dtarticulo As New DataTable
    ''' <summary>
    ''' Id of the selected sale. It is set by the DataGridView2 handlers, GuardarVenta and
    ''' btnBolFactura_Click, and reset to 0 after a charge or a deletion. btnanulaventa_Click uses
    ''' it directly, while btnagregar_Click reads its own copy from txtven_id.
    ''' </summary>
    Dim ven_id As Long
    ''' <summary>
    ''' Values read by print_PrintPage. TipoDoc picks the ticket layout, serie and numdoc form the
    ''' printed number, and OC is printed as the client on a "VENTA LIBRE" ticket.
    ''' </summary>
    Dim fecha, serie, numdoc, TipoDoc, OC As String
    Dim rucvalido As Boolean
    ''' <summary>
    ''' Article last chosen in ListBox1 or by code in TxtCodigo; btnagregar_Click sends it to
    ''' sp_inventario_nuevo.
    ''' </summary>
    Dim art_id As Long
    ''' <summary>
    ''' Amount of the line being entered, computed by calcularimporte. txtimporte_TextChanged reads
    ''' it to enable btnagregar, and DataGridView1_DoubleClick overwrites it with the amount of the
    ''' line it deletes.
    ''' </summary>
    Dim importe As Double
    ''' <summary>
    ''' Filled from the selected DataGridView2 row in DataGridView2_Click; montoC is only used
    ''' there, to format txtmonto.
    ''' </summary>
    Dim serieC, NumdocC, montoC, EstadoPagoC As String

    Private Sub FRMGeneracionTiket_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyValue = Keys.F9 Then

            MsgBox("Hola Mundo")

        End If

    End Sub
    Private Sub FRMGeneracionTiket_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        chbprecio.Checked = False
        txtprecio.ReadOnly = True
        txtpreciomayor.ReadOnly = True
        txtimporte.ReadOnly = True
        txtven_id.ReadOnly = True
        txtmonto.ReadOnly = True

        ' The article cache is loaded before btnnuevo_Click, so the search boxes have data as soon
        ' as the form shows.
        dtarticulo = ctrl.buscararticulo
        btnBolFactura.Enabled = False

        ' btnnuevo_Click clears every group and enables txtcliente. The next line disables
        ' txtcliente again, so at startup it stays disabled until btnnuevo is clicked.
        btnnuevo_Click(sender, e)

        txtcliente.Enabled = False

        txtcliente.Focus()


        xPrint = False

        ' txtven_id was just cleared, so verdetalles queries Doc_id 0 (Val of empty text) and the
        ' detail grid starts empty while the pending list is filled.
        verdetalles2()
        verdetalles()

    End Sub

    Private Sub txtcliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtcliente.KeyPress

        ' Each Enter here inserts a new sale through GuardarVenta. GuardarVenta then disables
        ' txtcliente, so another sale needs btnnuevo first.
        If e.KeyChar = Chr(Keys.Enter) Then

            GuardarVenta()

            txtarticulo.Focus()

        End If

    End Sub

    Private Sub txtarticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtarticulo.KeyDown


    End Sub

    Private Sub txtarticulo_TextChanged(sender As Object, e As EventArgs) Handles txtarticulo.TextChanged

        Dim dt As DataTable
        Dim art As String

        ' Wraps the RowFilter LIKE wildcards [, ], * and % in brackets and doubles single quotes,
        ' so typed text is matched literally; for example "50%" becomes "50[%]".
        art = System.Text.RegularExpressions.Regex.Replace(txtarticulo.Text, "[\[\]*%]", "[$0]").Replace("'", "''")

        ' Empty text shows the whole cache instead of a filter over it.
        If txtarticulo.TextLength > 0 Then

            ' Substring match on the article name over the cached rows, sorted by name.
            Dim dvvista As DataView = New DataView(dtarticulo, "articulo like '%" & art & "%'", "articulo", DataViewRowState.OriginalRows)
            dt = dvvista.ToTable()

        Else

            dt = dtarticulo

        End If

        llenarlsarticulo(dt)

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

        Dim articulo As String
        Dim dt As DataTable

        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        ' The filter compares the item's ToString text with the articulo column, so a row is found
        ' only when that text equals the name stored by llenarlsarticulo.
        articulo = ListBox1.SelectedItem.ToString().Replace("'", "''")

        Dim dvvista As DataView = New DataView(dtarticulo, "articulo = '" & articulo & "'", "Art_id, PrecioVenta, PrecioVentaMayor,PrecioDist,StockReal", DataViewRowState.OriginalRows)

        dt = dvvista.ToTable()

        ' If several cached rows share the name, the last row's id and prices are the ones left in
        ' the fields.
        For Each Registro As DataRow In dt.Rows

            Dim xarticulo As New modgen.Articulo
            art_id = Registro.Item("Art_id")
            LblArt_id.Text = art_id
            txtprecio.Text = Registro.Item("PrecioVenta")
            TxtCodigo.Text = Registro.Item("Codigo")
            txtpreciomayor.Text = Registro.Item("PrecioVentaMayor")
            txtPrecioDist.Text = Registro.Item("PrecioDist")

        Next

        Dim xsql As String

        ' The stock shown here comes from the available-balance view for the warehouse in
        ' modgen.xloc_id, whereas TxtCodigo_KeyDown reads it from spSaldoArt.
        xsql = "Select sald_Disponible From vw_SaldoArticuloDisponible Where sald_alm_id=" & modgen.xloc_id & " And sald_Art_id=" & art_id

        txtstock.Text = ctrl.buscarDATO((xsql))

        ' Clearing the quantity fires txtcantidad_TextChanged, which hides the distributor option
        ' and clears the line amount for the new article.
        txtcantidad.Clear()

    End Sub

    Private Sub txtcantidad_TextChanged(sender As Object, e As EventArgs) Handles txtcantidad.TextChanged

        ' The distributor price is only offered from 12 units up. Val reads the leading number, so
        ' "12" or more shows the checkbox, while 11 unchecks and hides it so that price can no
        ' longer apply.
        If Val(txtcantidad.Text) >= 12 Then

            chkdistribuidor.Visible = True
            chkdistribuidor.Enabled = True

        Else

            chkdistribuidor.Checked = False
            chkdistribuidor.Visible = False

        End If

        calcularimporte()

    End Sub

    Private Sub chbprecio_CheckedChanged(sender As Object, e As EventArgs) Handles chbprecio.CheckedChanged

        txtcantidad.Focus()

        ' chbprecio and chkdistribuidor exclude each other: checking either one unchecks the
        ' other, and calcularimporte then reprices the line.
        If chbprecio.Checked = True Then

            chkdistribuidor.Checked = False
            calcularimporte()

        Else

            calcularimporte()

        End If

    End Sub

    Private Sub txtimporte_TextChanged(sender As Object, e As EventArgs) Handles txtimporte.TextChanged

        ' importe keeps its last value after txtimporte is cleared, so the empty-text test is what
        ' disables btnagregar when there is no quantity. Clearing txtcantidad here also re-runs
        ' calcularimporte.
        If (importe <= 0 Or txtimporte.Text = Nothing) Then

            btnagregar.Enabled = False

            txtcantidad.Clear()

        Else

            btnagregar.Enabled = True

        End If

    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick

        Dim xinv_id, xsql As String

        ' Columns follow the verdetalles SELECT: 0 is inv_id and 4 is Importe.
        xinv_id = DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value
        importe = DataGridView1(4, DataGridView1.CurrentCell.RowIndex).Value

        ' Example: with a total of 50 and a deleted line of 20, actualizarmonto receives 30 and
        ' writes it to Ventas.
        Montoventa = Montoventa - importe

        xsql = "delete from inventario where inv_id =  " & Val(xinv_id)

        ctrl.actualizaDatos(xsql)

        actualizarmonto(Montoventa)

        verdetalles2()
        verdetalles()

    End Sub
    Private Sub DataGridView2_Click(sender As Object, e As EventArgs) Handles DataGridView2.Click

        Try

            ' Column positions follow the SELECT in verdetalles2: 0 ID, 2 Ruc, 3 Cliente, 4
            ' OrdenCompra, 5 Monto, 6 Serie, 7 NumDoc, 8 EstadoPago, 9 Documento.
            ven_id = DataGridView2(0, DataGridView2.CurrentCell.RowIndex).Value
            txtruc.Text = DataGridView2(2, DataGridView2.CurrentCell.RowIndex).Value

            ' Val gives 0 for non-numeric text, so only a Ruc starting with a minus sign takes the
            ' OrdenCompra column as the client name.
            If Val(DataGridView2(2, DataGridView2.CurrentCell.RowIndex).Value) >= 0 Then

                txtcliente.Text = DataGridView2(3, DataGridView2.CurrentCell.RowIndex).Value

            Else

                txtcliente.Text = DataGridView2(4, DataGridView2.CurrentCell.RowIndex).Value

            End If

            OC = DataGridView2(4, DataGridView2.CurrentCell.RowIndex).Value
            montoC = DataGridView2(5, DataGridView2.CurrentCell.RowIndex).Value
            Montoventa = DataGridView2(5, DataGridView2.CurrentCell.RowIndex).Value
            serieC = DataGridView2(6, DataGridView2.CurrentCell.RowIndex).Value
            NumdocC = DataGridView2(7, DataGridView2.CurrentCell.RowIndex).Value
            EstadoPagoC = DataGridView2(8, DataGridView2.CurrentCell.RowIndex).Value
            TipoDoc = DataGridView2(9, DataGridView2.CurrentCell.RowIndex).Value
            txtmonto.Text = Format(Double.Parse(montoC), "##,##0.00")

            txtven_id.Text = ven_id
            ' This replaces the formatted text from the line above, so txtmonto ends up holding
            ' Montoventa unformatted.
            txtmonto.Text = Montoventa

            xPrint = False
            verdetalles()

            ' A sale paid in full cannot be charged again through btnBolFactura.
            If EstadoPagoC = "Cancelado Total" Then

                btnBolFactura.Enabled = False

            Else

                btnBolFactura.Enabled = True

            End If

        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try

    End Sub
    ''' <summary>
    ''' Unlike the Click handler, this reads Monto through Val and leaves serieC, NumdocC, montoC,
    ''' xPrint and btnBolFactura unchanged.
    ''' </summary>
    Private Sub DataGridView2_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView2.SelectionChanged

        Dim cantid As String

        cantid = DataGridView2.Rows.Count

        ' The grid can be empty or have no current cell while it is being refilled; reading a cell
        ' then would throw.
        If cantid = 0 Or DataGridView2.CurrentCell Is Nothing Then Exit Sub

        Try

            ven_id = DataGridView2(0, DataGridView2.CurrentCell.RowIndex).Value
            txtruc.Text = DataGridView2(2, DataGridView2.CurrentCell.RowIndex).Value

            If Val(DataGridView2(2, DataGridView2.CurrentCell.RowIndex).Value) >= 0 Then

                txtcliente.Text = DataGridView2(3, DataGridView2.CurrentCell.RowIndex).Value

            Else

                txtcliente.Text = DataGridView2(4, DataGridView2.CurrentCell.RowIndex).Value

            End If

            OC = DataGridView2(4, DataGridView2.CurrentCell.RowIndex).Value
            Montoventa = Val(DataGridView2(5, DataGridView2.CurrentCell.RowIndex).Value)


            EstadoPagoC = DataGridView2(8, DataGridView2.CurrentCell.RowIndex).Value
            TipoDoc = DataGridView2(9, DataGridView2.CurrentCell.RowIndex).Value
            txtmonto.Text = Format(Double.Parse(Montoventa), "##,##0.00")

            txtven_id.Text = ven_id

            verdetalles()


        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try

    End Sub
    ''' <summary>
    ''' Each name is wrapped in a modgen.Articulo item; the list is hidden when the filter leaves
    ''' nothing.
    ''' </summary>
    Sub llenarlsarticulo(ByVal dt As DataTable)

        ListBox1.Items.Clear()

        For Each Registro As DataRow In dt.Rows

            Dim xarticulo As New modgen.Articulo

            xarticulo.art_nombre = Registro.Item("articulo")

            ListBox1.Items.Add(xarticulo)

        Next

        If ListBox1.Items.Count > 0 Then

            ListBox1.Visible = True

        Else

            ListBox1.Visible = False

        End If

    End Sub
    Sub calcularimporte()

        Dim cantidad As Integer

        Try

            ' The "0" prefix turns empty text into 0. Text that is not a number, such as "abc",
            ' fails the conversion and the box is cleared, which runs this method again through
            ' TextChanged.
            cantidad = "0" & txtcantidad.Text
        Catch ex As Exception

            txtcantidad.Clear()

        End Try

        Try

            If txtcantidad.Text = "" Then

                txtimporte.Clear()

            Else
                ' The price is chosen in the order distributor, wholesale, regular;
                ' btnagregar_Click uses the same order for the unit price it stores. Example: a
                ' regular price of 3.50 and a quantity of 4 give 14, shown as "14.00".
                If chkdistribuidor.Checked = True Then
                    importe = Val(txtPrecioDist.Text) * Val(cantidad)
                ElseIf chbprecio.Checked = True Then
                    importe = Val(txtpreciomayor.Text) * Val(cantidad)
                Else
                    importe = Val(txtprecio.Text) * Val(cantidad)
                End If

                txtimporte.Text = Format(importe, "##,##0.00")

            End If

        Catch ex As Exception

        End Try

    End Sub
    Sub verdetalles()

        Dim canti As String

        canti = DataGridView2.Rows.Count

        ' When xPrint is True the query uses Doc_id 0, so the detail grid shows no lines after a
        ' charge. btnnuevo_Click, the load and a click on a pending sale clear xPrint.
        ven_id = Val(txtven_id.Text)
        If xPrint = True Then
            ven_id = 0
        Else
            ven_id = Val(txtven_id.Text)
        End If
        ' Column order 0 inv_id, 1 Articulo, 2 Cantidad, 3 Precio, 4 Importe is relied on by
        ' DataGridView1_DoubleClick and print_PrintPage.
        Dim sql As String = "Select inv_id,Articulo,Cantidad,Precio,Importe from V_Inventario Where Doc_id=" & ven_id & " And TipoInventario='Ventas'"
        ctrl.verDatos(DataGridView1, sql)

    End Sub
    Sub actualizarmonto(montofact As Double)

        Dim XSQL As String
        Dim E As Double

        E = Val(txtven_id.Text)

        ' Sums the sale's lines of inventory type 2, the same value btnagregar_Click passes as ban
        ' to sp_inventario_nuevo.
        XSQL = "Select sum(inv_precio * inv_cantidad) From Inventario Where inv_tipoInv_id=2 And inv_Doc_id=" & E

        ' Montoventa is replaced by the database sum, while the update below writes montofact, the
        ' amount the caller passed in.
        Montoventa = ctrl.buscarValor(XSQL)

        XSQL = "update Ventas set Ven_monto=" & montofact & " where Ven_id=" & E

        ctrl.actualizaDatos(XSQL)

    End Sub
    Sub limpiargrupo1()
        txtruc.Clear()
        txtcliente.Clear()
    End Sub
    Sub limpiargrupo2()
        txtarticulo.Clear()
        txtprecio.Clear()
        txtpreciomayor.Clear()
        txtstock.Clear()
        txtcantidad.Clear()
        txtimporte.Clear()
        ' Unchecking chbprecio fires its CheckedChanged handler, which moves focus to txtcantidad
        ' and recalculates.
        chbprecio.Checked = False
    End Sub
    Sub limpiargrupo3()
        ListBox1.Items.Clear()
    End Sub
    Sub limpiargrupo4()
    End Sub
    Sub limpiargrupo5()
        txtven_id.Clear()
        txtmonto.Clear()
    End Sub
    Private Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click

        txtcliente.Enabled = True

        ' A new sale always starts in proforma mode: only btnPedidos is shown, and txtruc_KeyPress
        ' will fetch the name of client id 1.
        xticket = True
        limpiargrupo1()
        limpiargrupo2()
        limpiargrupo3()
        limpiargrupo4()
        limpiargrupo5()

        txtruc.MaxLength = 2

        lbmensaje.Text = "NUEVA PROFORMA"

        btnBolFactura.Visible = False
        btnPedidos.Visible = True
        xPrint = False
        ' Starts the total at zero; GuardarVenta sends this value as the new sale's amount.
        Montoventa = 0
        txtruc.Focus()


    End Sub

    Private Sub btnagregar_Click(sender As Object, e As EventArgs) Handles btnagregar.Click
        Dim xsql, parametros, fecha As String
        ' This local hides the ven_id field, so the sale id comes only from txtven_id.
        Dim ven_id As Long
        Dim inv_precio As Double
        Dim cantidad, ban As Integer
        ven_id = Val(txtven_id.Text)
        fecha = Format(Now, "yyyyMMdd HH:mm:ss")

        ban = 2

        ' Lines need a sale created first, either by GuardarVenta or by picking a pending sale.
        If ven_id = 0 Then
            MsgBox("El documento no tiene ID, verificar con Sistemas")
            Exit Sub
        End If

        ' Stock of zero or less blocks the line; the value comes from txtstock as last filled by
        ' an article lookup.
        If (Val(txtstock.Text) = 0 Or Val(txtstock.Text) < 0) Then

            MsgBox("No tiene Stock para este artículo", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub

        End If

        Dim contador As Long

        contador = DataGridView2.Rows.Count
        If contador = 0 Then

            MsgBox("Debe de Primero generar una venta nueva", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub

        End If


        ' The "0" prefix turns an empty box into 0, which the check below then rejects.
        cantidad = "0" & txtcantidad.Text
        importe = Double.Parse("0" & txtimporte.Text)

        ' The total grows before the zero check, and the early exit below keeps that increase.
        Montoventa = Montoventa + importe


        If (cantidad = 0 Or importe = 0) Then

            MsgBox("La cantidad o Importe no es valido", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub

        End If

        If chkdistribuidor.Checked = True Then

            inv_precio = Double.Parse(txtPrecioDist.Text)

        ElseIf chbprecio.Checked = True Then

            inv_precio = Double.Parse(txtpreciomayor.Text)

        Else

            inv_precio = Double.Parse(txtprecio.Text)

        End If

        ' Arguments in order: sale id, timestamp, the value 2, article id, quantity, unit price.
        parametros = ven_id & ",'" & fecha & "'," & ban & "," & art_id & "," & cantidad & "," & inv_precio


        xsql = "sp_inventario_nuevo " & parametros


        ctrl.actualizaDatos(xsql)

        ' actualizarmonto writes the accumulated total to Ventas, then reloads Montoventa from the
        ' inventory sum, so the text set below shows the database sum.
        actualizarmonto(Montoventa)

        verdetalles2()
        verdetalles()

        txtmonto.Text = Format(Montoventa, "##,##0.00")

        ' Enables the charge button that matches the current mode.
        If xticket = True Then
            btnPedidos.Enabled = True
        Else
            btnBolFactura.Enabled = True
        End If

        chbprecio.Checked = False
        txtcantidad.Clear()
        txtarticulo.Clear()
        TxtCodigo.Clear()
        ' Clears the entry fields and returns focus to the code box for the next article.
        TxtCodigo.Focus()

    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()

    End Sub

    Private Sub txtarticulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtarticulo.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then

            ListBox1.Focus()

        End If

    End Sub

    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then

            txtcantidad.Focus()

        End If


    End Sub

    Private Sub txtcantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtcantidad.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then

            ' Enter in the quantity box adds the line just as the Agregar button does.
            btnagregar_Click(sender, e)

        End If

    End Sub
    ''' <summary>
    ''' Draws one ticket page from the shared fields and the current DataGridView1 rows. The header
    ''' depends on TipoDoc, compared in upper case; a TipoDoc matching none of the three branches
    ''' prints no title, number or client. It is attached in both charge handlers before Print.
    ''' </summary>
    Sub print_PrintPage(sender As Object, e As PrintPageEventArgs)

        Dim EspXX As Single = 0
        e.PageSettings.Margins.Left = 0
        Dim indice As Integer
        Dim Docprint As PrintDocument = CType(sender, PrintDocument)
        Dim prefont As New Font("Arial", 12, FontStyle.Bold)
        Dim YY As Single = prefont.GetHeight(e.Graphics) - 16

        e.Graphics.DrawString("EMPRESA EJEMPLO SAC.", prefont, Brushes.Black, 46 + EspXX, YY)
        YY = YY + 4

        Dim cabecera1 As New Font("Arial", 8, FontStyle.Regular)
        Dim cabecera2 As New Font("Arial", 8, FontStyle.Bold)
        Dim detalle As Font
        detalle = New Font("Arial", 7, FontStyle.Regular)

        e.Graphics.DrawString("Av. Ejemplo Nº 100 - Lima", cabecera1, Brushes.Black, 20 + EspXX, YY + 12)
        e.Graphics.DrawString("Telefono : 5550100 :: RUC : 20000000001 ", cabecera1, Brushes.Black, 20 + EspXX, YY + 25)


        If UCase(TipoDoc) = "BOLETA DE VENTA" Then
            e.Graphics.DrawString("TICKET BOLETA", cabecera1, Brushes.Black, 80 + EspXX, YY + 40)
            e.Graphics.DrawString("NRO SERIE :" & serie & "|" & impBol & "-" & numdoc, cabecera1, Brushes.Black, 40 + EspXX, YY + 55)
            e.Graphics.DrawString("Autorización: 0000000000000", cabecera1, Brushes.Black, 40 + EspXX, YY + 70)
            e.Graphics.DrawString("CLIENTE : " & UCase(txtcliente.Text), cabecera2, Brushes.Black, 0 + EspXX, YY + 90)
            e.Graphics.DrawString("FECHA : " & Format(Date.Now, "dd/MM/yyyy") & "                  HORA : " & Format(DateTime.Now, " HH:mm:ss"), cabecera1, Brushes.Black, 0 + EspXX, YY + 105)
        ElseIf UCase(TipoDoc) = "FACTURA DE VENTA" Then
            e.Graphics.DrawString("TICKET FACTURA", cabecera1, Brushes.Black, 80 + EspXX, YY + 75)
            e.Graphics.DrawString("NRO SERIE :" & serie & "|" & impBol & "-" & numdoc, cabecera1, Brushes.Black, 40 + EspXX, YY + 90)
            e.Graphics.DrawString("Autorización: 0000000000000", cabecera1, Brushes.Black, 40 + EspXX, YY + 105)
            e.Graphics.DrawString("CLIENTE : " & UCase(txtcliente.Text), cabecera2, Brushes.Black, 0 + EspXX, YY + 120)
            e.Graphics.DrawString("NRO RUC : " & UCase(txtruc.Text), cabecera2, Brushes.Black, 0 + EspXX, YY + 135)
            e.Graphics.DrawString("FECHA : " & Format(Date.Now, "dd/MM/yyyy") & "                   HORA : " & Format(DateTime.Now, " HH:mm:ss"), cabecera1, Brushes.Black, 0 + EspXX, YY + 160)
        ElseIf UCase(TipoDoc) = "VENTA LIBRE" Then

            e.Graphics.DrawString("P E D I D O", cabecera1, Brushes.Black, 110 + EspXX, YY + 90)
            e.Graphics.DrawString("NRO SERIE :" & serie & " - " & numdoc, cabecera1, Brushes.Black, 50 + EspXX, YY + 105)
            e.Graphics.DrawString("CLIENTE : " & UCase(OC), cabecera2, Brushes.Black, 0 + EspXX, YY + 120)
            e.Graphics.DrawString("FECHA : " & Format(Date.Now, "dd/MM/yyyy") & "                 HORA : " & Format(DateTime.Now, " HH:mm:ss"), cabecera1, Brushes.Black, 0 + EspXX, YY + 155)

        End If
        ' Whatever header was drawn, the detail block starts at the fixed Y position 175 + 30 =
        ' 205.
        YY = 175

        YY = YY + 30
        e.Graphics.DrawString("--------------------------------------------------------------------", cabecera1, Brushes.Black, 0 + EspXX, YY)
        e.Graphics.DrawString("CANT.                  ARTICULO                      PREC.      IMP.", detalle, Brushes.Black, 0 + EspXX, YY + 15)
        e.Graphics.DrawString("--------------------------------------------------------------------", cabecera1, Brushes.Black, 0 + EspXX, YY + 22)
        YY = YY + 35

        ' aqui inicia el detalle
        For indice = 0 To DataGridView1.Rows.Count - 1
            e.Graphics.DrawString(Format((DataGridView1(2, indice).Value), "##,##0.0"), detalle, Brushes.Black, EspXX, YY)
            e.Graphics.DrawString(Strings.Left(DataGridView1(1, indice).Value, 24), detalle, Brushes.Black, 20 + EspXX, YY)
            e.Graphics.DrawString(Format((DataGridView1(3, indice).Value), "##,##0.00"), detalle, Brushes.Black, 185 + EspXX, YY)
            e.Graphics.DrawString(Format((DataGridView1(4, indice).Value), "##,##0.00"), detalle, Brushes.Black, 220 + EspXX, YY)
            YY = YY + 15
        Next
        ' Everything is drawn on a single page; rows that run past its bottom are not carried to
        ' another page.
        e.HasMorePages = False
        YY = YY + 40

        ' CDbl needs txtmonto to hold a number here; the charge handlers only clear it after Print
        ' returns.
        e.Graphics.DrawString("SON : " & UCase(ClaseGen2.Letras(CDbl(txtmonto.Text))), detalle, Brushes.Black, EspXX, YY)
        If UCase(TipoDoc) = "FACTURA DE VENTA" Then

            Dim Font1 As Font = New Font("Arial", 10, FontStyle.Bold)

            e.Graphics.DrawString("SUBTOTAL DE VENTA", Font1, Brushes.Black, EspXX, YY + 30)
            e.Graphics.DrawString("IGV DE VENTA", Font1, Brushes.Black, EspXX, YY + 50)
            e.Graphics.DrawString("TOTAL A PAGAR", Font1, Brushes.Black, EspXX, YY + 70)
            e.Graphics.DrawString(": S/ ", Font1, Brushes.Black, EspXX + 155, YY + 30)
            e.Graphics.DrawString(": S/ ", Font1, Brushes.Black, EspXX + 155, YY + 50)
            e.Graphics.DrawString(": S/ ", Font1, Brushes.Black, EspXX + 155, YY + 70)
            ' Prices are taken as tax-inclusive at 18%: a total of 118.00 prints a subtotal of
            ' 100.00 (118 / 1.18) and IGV of 18.00.
            e.Graphics.DrawString(FormatNumber((CDbl(txtmonto.Text) / 1.18), 2, , , TriState.True), Font1, Brushes.Black, EspXX + 180, YY + 30)
            e.Graphics.DrawString(FormatNumber((CDbl(txtmonto.Text) / 1.18 * 0.18), 2, , , TriState.True), Font1, Brushes.Black, EspXX + 190, YY + 50)
            e.Graphics.DrawString(FormatNumber((txtmonto.Text), 2, , , TriState.True), Font1, Brushes.Black, EspXX + 180, YY + 70)


            e.Graphics.DrawString("....                                      ", detalle, Brushes.Black, EspXX, YY + 100)
            e.Graphics.DrawString("USUARIO : " & UCase(xus) & "-Reg: " & txtven_id.Text, detalle, Brushes.Black, EspXX + 55, YY + 105)


        Else
            Dim Font1 As Font = New Font("Arial", 12, FontStyle.Bold)
            e.Graphics.DrawString("TOTAL A PAGAR :  S/ " & FormatNumber((txtmonto.Text), 2, , , TriState.True), Font1, Brushes.Black, EspXX, YY + 10)
            e.Graphics.DrawString("....                                      ", detalle, Brushes.Black, EspXX, YY + 25)
            e.Graphics.DrawString("USUARIO : " & UCase(xus) & "-Reg: " & txtven_id.Text, detalle, Brushes.Black, EspXX + 55, YY + 35)
        End If

    End Sub

    Private Sub txtruc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtruc.KeyPress

        Dim xsql, nombreCliente As String

        ' In proforma mode any entry works and the name of client id 1 is fetched. Otherwise only
        ' 8 or 11 characters are accepted, and the name is looked up by document.
        If e.KeyChar = Chr(Keys.Enter) Then

            If txtruc.Text = "" Then

                txtruc.Focus()
                Exit Sub

            End If

            Try

                If xticket = False Then

                    If Len(txtruc.Text) <> 8 And Len(txtruc.Text) <> 11 Then

                        txtcliente.Text = ""
                        MsgBox("El numero Ingresado para el docuemento no es valido", MsgBoxStyle.Critical, "E R R O R")
                        Exit Sub

                    End If

                    xsql = "Select Cli_nombre from Clientes Where cli_doc='" & Replace(txtruc.Text, "'", "''") & "'"
                Else
                    xsql = "Select Cli_nombre from Clientes Where cli_id=1"
                End If
                nombreCliente = ctrl.obtener_datosruc(xsql)

                ' No match opens the registration form with the typed number. A match moves focus
                ' to txtcliente, where Enter saves the sale.
                If nombreCliente = "" Then

                    FRMRegistroCliente.ruccliente = txtruc.Text
                    FRMRegistroCliente.ShowDialog()
                Else

                    txtcliente.Text = nombreCliente
                    txtcliente.Focus()

                End If

            Catch ex As Exception

                MsgBox(ex.ToString)

            End Try


        End If

    End Sub
    Sub verdetalles2()

        Dim xsql, fecha As String
        fecha = Format(DateTime.Now, "yyyyMMdd")

        ' Fecha > 'yyyyMMdd' with today's date keeps today's sales. The column order here is what
        ' the DataGridView2 handlers and CellContentClick index by.
        xsql = "Select ID,Fecha,Ruc,Cliente,OrdenCompra,Monto,Serie,NumDoc,EstadoPago,Documento from V_VentasNew Where Documento='Venta Libre' And estado<>'ANULADO' AND Fecha > '" & fecha & "' and EstadoPago='Pendiente' And usuario='" & Replace(modgen.Xus, "'", "''") & "'  order by Fecha desc"

        ctrl.verDatos(DataGridView2, xsql)

    End Sub
    Private Sub btnBolFactura_Click(sender As Object, e As EventArgs) Handles btnBolFactura.Click

        Dim a, f, REMPLAZA_Y_PERMITE_CAMBIOS_E_IGNORA As String
        Dim monto As Double

        a = "EFECTIVO"
        f = "1"
        ven_id = Val(txtven_id.Text)
        REMPLAZA_Y_PERMITE_CAMBIOS_E_IGNORA = txtruc.Text

        fecha = Format(Now, "yyyyMMdd HH:mm:ss")
        ' Reopens the parameters dialog until both the boleta and factura series are set, so the
        ' check further down cannot fail after this loop.
        Do While (seriebol = "" Or seriefact = "")

            Frmparametros.ShowDialog()

        Loop

        If xticket = True Then

            MsgBox("No es la opcion correcta de Documento", MsgBoxStyle.Critical, " E R R O R ")
            Exit Sub

        End If

        Double.TryParse(txtmonto.Text, monto)

        If monto <= 0 Then

            MsgBox("El monto de la Venta esta en Cero, Seleccione el Registro correcto", MsgBoxStyle.Critical, "ERROR")

            Exit Sub

        End If

        If seriebol = "" Or seriefact = "" Then

            MsgBox("serie mal definida para Facturas y Boletas...Verificar Parametros")

            Exit Sub

        End If

        If DataGridView1.RowCount < 1 Then

            MsgBox("No hay Registros para Imprimir, consulte con sistemas", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub

        End If

        Dim parametros As String

        Dim strNumDocActual As String

        ' The document length picks the document: 11 characters gives a factura with seriefact, 8
        ' gives a boleta with seriebol, and any other length stops before anything is written.
        If Len(REMPLAZA_Y_PERMITE_CAMBIOS_E_IGNORA) = 11 Then

            TipoDoc = "FACTURA DE VENTA"

            serie = seriefact
            strNumDocActual = "Select max(cast(ven_numdoc as int)) from Ventas where ven_serie='" & Replace(seriefact, "'", "''") & "'"

            ' Next number is the highest numeric ven_numdoc in the series plus one. If the lookup
            ' returns empty text, Val gives 0 and the number becomes 1.
            numdoc = Val(clasegen.buscarCodigo(strNumDocActual)) + 1

        ElseIf Len(REMPLAZA_Y_PERMITE_CAMBIOS_E_IGNORA) = 8 Then

            TipoDoc = "BOLETA DE VENTA"

            serie = seriebol

            strNumDocActual = "Select max(cast(ven_numdoc as int)) from Ventas where ven_serie='" & Replace(seriebol, "'", "''") & "'"
            numdoc = Val(clasegen.buscarCodigo(strNumDocActual)) + 1

        Else

            MsgBox("El Tipo de Documento es invalido Verifique")
            Exit Sub

        End If

        ' The amount is formatted with the invariant culture so it always reaches SQL with a dot
        ' decimal separator.
        parametros = "'" & fecha & "'," & ven_id & "," & monto.ToString(Globalization.CultureInfo.InvariantCulture) & "," & f & ",'" & a & "','1','" & xus_id & "'"

        ' The payment is recorded before the sale gets its series and number, and both happen
        ' before printing.
        ctrl.actualizaDatos("sp_cobranza_nuevo " & parametros)

        ctrl.actualizaDatos("update Ventas set ven_serie='" & Replace(serie, "'", "''") & "',ven_numdoc='" & numdoc & "',ven_epag_id=3 where ven_id=" & ven_id)

        Try

        Catch ex As Exception

            MsgBox("error")

        End Try

        lbmensaje.Text = "VENTA COBRADA"
        Dim prnt As New PrintDocument
        AddHandler prnt.PrintPage, AddressOf print_PrintPage
        ' Tickets from this button go to the printer named IMP-FACTURAS, while btnPedidos_Click
        ' uses the default printer.
        prnt.PrinterSettings.PrinterName = "IMP-FACTURAS"
        btnPedidos.Enabled = True

        ' print_PrintPage reads TipoDoc, serie, numdoc, txtmonto and the detail grid, so these are
        ' only cleared after Print returns.
        prnt.Print()

        txtven_id.Text = ""
        ven_id = 0
        ' With xPrint True, verdetalles queries Doc_id 0 and the charged sale's lines leave the
        ' grid.
        xPrint = True
        verdetalles2()
        verdetalles()
        txtmonto.Text = 0

    End Sub

    Private Sub btnPedidos_Click(sender As Object, e As EventArgs) Handles btnPedidos.Click

        Dim a, f, parametros As String

        Dim monto As Double

        a = "Efectivo"
        f = "1"


        fecha = Format(Now, "yyyyMMdd HH:mm:ss")

        ' Waits for a proforma series; only the series "999" is accepted below.
        While serieprof = ""
            Frmparametros.ShowDialog()
        End While

        If serieprof <> "999" Then
            MsgBox("La serie de Proforma no es valida")
            Exit Sub
        End If

        Double.TryParse(txtmonto.Text, monto)

        If monto <= 0 Then

            MsgBox("El monto de la Venta esta en Cero, Seleccione el Registro correcto", MsgBoxStyle.Critical, "ERROR")

            Exit Sub

        End If

        If DataGridView1.RowCount < 1 Then

            MsgBox("No se detectan detalles para la Venta, consulte con sistemas", MsgBoxStyle.Critical, "E R R O R")

            Exit Sub

        End If

        If xticket = False Then

            MsgBox("No es la opcion correcta de Documento", MsgBoxStyle.Critical, " E R R O R ")
            Exit Sub

        End If

        ' txtven_id is compared as text, so only the literal "0" is rejected here, not an empty
        ' box.
        If txtruc.Text = "" Or txtven_id.Text = "0" Then

            MsgBox("No existe registro para imprimir")
            Exit Sub

        End If

        ven_id = Val(txtven_id.Text)
        TipoDoc = "VENTA LIBRE"

        Dim strNumDocActual As String = "Select max(cast(ven_numdoc as int)) from Ventas where ven_serie='" & Replace(serieprof, "'", "''") & "'"
        ' The next number is computed the same way as in btnBolFactura_Click, but from the
        ' proforma series.
        numdoc = Val(clasegen.buscarCodigo(strNumDocActual)) + 1 'Generamos el número de documento igual que en la opción "Generación de Ventas"
        ctrl.actualizaDatos("update Ventas set ven_serie='" & Replace(serieprof, "'", "''") & "',ven_numdoc='" & numdoc & "',ven_epag_id=3 where ven_id=" & ven_id)
        ' The kardex rows of this sale get the same "series-number" text as the sale.
        ctrl.actualizaDatos("update kardex set kard_numdoc='" & Replace(serieprof, "'", "''") & "-" & numdoc & "' where kard_tipoinv_id=1 and kard_docES_id=" & ven_id)
        parametros = "'" & fecha & "'," & ven_id & "," & monto.ToString(Globalization.CultureInfo.InvariantCulture) & "," & f & ",'" & a & "','1','" & xus_id & "'"
        ctrl.actualizaDatos("sp_cobranza_nuevo " & parametros)

        Try

        Catch ex As Exception

            MsgBox("error")

        End Try


        lbmensaje.Text = "VENTA COBRADA"
        Dim prnt As New PrintDocument
        AddHandler prnt.PrintPage, AddressOf print_PrintPage

        ' Two calls print two copies of the same ticket.
        prnt.Print()
        prnt.Print()

        txtven_id.Text = ""
        txtmonto.Text = 0
        ven_id = 0
        xPrint = True

        verdetalles2()
        verdetalles()
        txtmonto.Text = 0

    End Sub

    ''' <summary>
    ''' Inserts the sale header through spVentasPOS_Insert for the client found by the fixed
    ''' document below, with the proforma series, and shows the new id. numdoc goes out empty; a
    ''' charge handler writes it later.
    ''' </summary>
    Private Sub GuardarVenta()

        Dim xsql As String

        Dim clienteDoc, tipoprecio As String
        Dim tpdoc_id As Integer
        Dim cli_id As Integer = 0
        Dim usu_id As Integer
        Dim numdoc As String = ""
        Dim ven_cre As Integer = 1
        Dim us_id As Integer = xus_id
        Dim loc_id As Integer = xloc_id
        Dim epag_id As Integer = 1
        Dim tipo_id As Integer = 1
        Dim mov_id As Integer = 13
        Dim ven30 As Integer = 1


        'Parametros para ejecutar el sp.
        ' @fec, @tpdoc_id, @serie, @numdoc, @cli_id, @monto, @us_id, @loc_id
        fecha = Format(DateTime.Now, "yyyyMMdd HH:mm:ss")

        Dim mifechaperu As String
        mifechaperu = Format(DateTime.Now, "19000101")

        'cliente ---> Venta Libre
        'En la opcion "Generación de venta rapida", siempre será "Venta libre"
        '
        Dim consulta As String = "select cli_id from clientes where cli_doc='00000000'"
        ' buscarid gets the id of the client registered with that fixed document; every sale from
        ' this form is linked to it, whatever was typed in txtruc.
        cli_id = ctrl.buscarid(consulta)

        '-----
        TipoDoc = "Venta Libre"

        'serie de proforma
        serie = serieprof
        tpdoc_id = 4


        clienteDoc = txtruc.Text

        Dim parametros As New List(Of SqlParameter)

        parametros.Add(New SqlParameter("@fec", fecha))
        parametros.Add(New SqlParameter("@tpdoc_id", tpdoc_id))
        parametros.Add(New SqlParameter("@serie", serie))
        parametros.Add(New SqlParameter("@numdoc", numdoc))
        parametros.Add(New SqlParameter("@cli_id", cli_id))
        ' After btnnuevo_Click this is 0; the real total reaches Ventas later through
        ' actualizarmonto.
        parametros.Add(New SqlParameter("@monto", Montoventa))
        parametros.Add(New SqlParameter("@us_id", us_id))
        parametros.Add(New SqlParameter("@loc_id", loc_id))


        'Esta función me permite ejecuar el SP desde la clase clsBd
        ven_id = clasegen.EjecutarSPyObtenerID("spVentasPOS_Insert", parametros)


        txtcliente.Enabled = False

        ' txtven_id carries the new id to btnagregar_Click, verdetalles and actualizarmonto.
        txtven_id.Text = ven_id
        ' Refreshes the pending list so the new sale appears in it.
        verdetalles2()

    End Sub

    Private Sub btnrefrescar_Click(sender As Object, e As EventArgs) Handles btnrefrescar.Click
        verdetalles2()
    End Sub

    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

        Try

            If DataGridView2.Rows.Count < 1 Then

                Exit Sub

            End If


            Dim T_doc As String

            ' Column 9 is Documento; its value switches the form between proforma and
            ' boleta/factura mode.
            T_doc = DataGridView2(9, DataGridView2.CurrentCell.RowIndex).Value

            If UCase(T_doc) = "VENTA LIBRE" Then

                btnPedidos.Visible = True
                btnBolFactura.Visible = False
                xticket = True

            Else

                btnPedidos.Visible = False
                btnBolFactura.Visible = True
                xticket = False

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnanulaventa_Click(sender As Object, e As EventArgs) Handles btnanulaventa.Click

        Dim adv As MsgBoxResult

        ' Uses the ven_id field, that is, the last sale selected or saved; after a charge it is 0.
        adv = MsgBox("Esta seguro de eliminar la venta nro: " & ven_id, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ADVERTENCIA")

        If adv = MsgBoxResult.Yes Then

            Dim xsql As String

            xsql = "sp_venta_delete " & ven_id

            ctrl.actualizaDatos(xsql)

            ' txtven_id and the detail grid are left as they were; only the field, the total and
            ' the pending list are reset.
            ven_id = 0
            Montoventa = 0

            verdetalles2()

        End If

    End Sub

    Private Sub txtpreciomayor_TextChanged(sender As Object, e As EventArgs) Handles txtpreciomayor.TextChanged, txtPrecioDist.TextChanged

    End Sub
    Private Sub txtprecio_TextChanged(sender As Object, e As EventArgs) Handles txtprecio.TextChanged

    End Sub

    Private Sub chkdistribuidor_CheckedChanged(sender As Object, e As EventArgs) Handles chkdistribuidor.CheckedChanged

        ' Mirrors chbprecio_CheckedChanged: the two price options exclude each other.
        If chkdistribuidor.Checked = True Then

            chbprecio.Checked = False
            calcularimporte()
        Else

            calcularimporte()

        End If

        txtcantidad.Focus()


    End Sub

    Private Sub TxtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCodigo.KeyDown

        Dim dt As DataTable
        Dim Codigo As String
        Dim dtSaldos As DataTable


        If e.KeyCode = Keys.Enter Then

            If TxtCodigo.Text = "" Then
                txtarticulo.Focus()
                Exit Sub
            End If

            Codigo = TxtCodigo.Text.Replace("'", "''")
            dtSaldos = New DataTable

            ' Exact match on the code in the cached table, with single quotes doubled for the
            ' filter.
            Dim dvvista As DataView = New DataView(dtarticulo, "Codigo = '" & Codigo & "'", "Art_id, PrecioVenta, PrecioVentaMayor,PrecioDist,StockReal", DataViewRowState.OriginalRows)
            dt = dvvista.ToTable()

            If dt.Rows.Count = 0 Then
                MsgBox("El codigo ingresado no existe en la BD", MsgBoxStyle.Critical, "E R R O R")
                Exit Sub
            End If

            For Each Registro As DataRow In dt.Rows

                Dim xarticulo As New modgen.Articulo
                art_id = Registro.Item("Art_id")
                LblArt_id.Text = art_id
                ' Setting the name fires txtarticulo_TextChanged, which refills ListBox1 with the
                ' articles matching that name.
                txtarticulo.Text = Registro.Item("Articulo")
                txtprecio.Text = Registro.Item("PrecioVenta")
                txtpreciomayor.Text = Registro.Item("PrecioVentaMayor")
                txtPrecioDist.Text = Registro.Item("PrecioDist")

                ' Stock is taken from the fourth column of the first row that spSaldoArt returns
                ' for the article.
                dtSaldos = ctrl.LlenarDT("spSaldoArt " & art_id)
                txtstock.Text = dtSaldos(0)(3)

            Next

            txtcantidad.Clear()

        End If
    End Sub

    Private Sub txtcliente_TextChanged(sender As Object, e As EventArgs) Handles txtcliente.TextChanged

    End Sub

    Private Sub txtstock_TextChanged(sender As Object, e As EventArgs) Handles txtstock.TextChanged

    End Sub

    Private Sub BtnCerrarSaldos_Click(sender As Object, e As EventArgs) Handles BtnCerrarSaldos.Click
        FrameSaldos.Visible = False
    End Sub

    Private Sub btnVerstock_Click(sender As Object, e As EventArgs) Handles btnVerstock.Click

        FrameSaldos.Visible = True

        ' LblArt_id is set when an article is picked from ListBox1 or by its code, and its
        ' initial "00" gives 0.
        Dim ArticuloID As Integer = Val(LblArt_id.Text)
        Dim parametros As New List(Of SqlParameter)

        parametros.Add(New SqlParameter("@ArticuloID", ArticuloID))

        ' Fills DgvSaldos through the stored procedure, then hides the id columns and the article
        ' name, so only the per-warehouse figures remain visible.
        ctrl.LLenarGridview2(Me.DgvSaldos, "spSaldoArticuloDisponible", parametros)

        Me.DgvSaldos.Columns("AlmacenID").Visible = False
        Me.DgvSaldos.Columns("ArtID").Visible = False
        Me.DgvSaldos.Columns("Articulo").Visible = False

        Me.FrameSaldos.Visible = True

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
