''' <summary>
''' Shows the articles of one inventory movement (movID) in a grid, saves delivered quantities as
''' rows are edited, turns the movement into a transfer from the central warehouse to the chosen
''' local, and prints a pick list. The caller must set movID, almacen and fechapedido before the
''' form loads, because Load and every button read them. The shared field cad holds whichever SQL
''' text is about to run. Printing runs in a set order: btnImprimir resets the page state,
''' LlenarConsulta fills frmReportePedidos.DataGridView1, and each PrintPage call then draws rows
''' from that grid, using the label positions on that form as coordinates.
''' </summary>
Public Class Frmguiasdespacho
    Dim cad As String
    Dim cls As New clsBd
    ''' <summary>
    ''' Key of the MovInventario row; the Preguiadespacho rows for this order point to it through
    ''' preg_MovID.
    ''' </summary>
    Public movID As Long
    Public almacen As String
    Public estadopedido As String
    Public fechapedido As Date
    ''' <summary>
    ''' Index of the next report row to draw. It lives outside PrintPage so that each new page
    ''' continues where the previous one stopped.
    ''' </summary>
    Dim printLine As Integer = 0
    ''' <summary>
    ''' Running count of rows printed across all pages. PrintPage compares it with the grid's row
    ''' count to decide when to draw the footer.
    ''' </summary>
    Dim Contador As Integer = 0
    ''' <summary>
    ''' Y coordinate where printed rows start. It is reset to Punto1.Top on page 1 and set to the
    ''' top margin for each page after that.
    ''' </summary>
    Dim PosicionSinEncabezado As Integer = frmReportePedidos.Punto1.Top

    Private Sub Frmguiasdespacho_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cad = "Select Loc_Nombre from Locales Where  loc_estado='Activo'"
        cls.llenarcbo(cbolocal, cad)
        ' This local is the default. Outside the sales area it is then replaced by the order's
        ' warehouse.
        cbolocal.Text = xlocalus
        ' The label holds movID as text. btnVerPedido and LlenarConsulta read it back with Val.
        lblpreg_id.Text = movID
        ' UCase makes the area check ignore letter case. Sales users are locked to their own
        ' local, while other users get the order's date and warehouse and may change the local.
        If UCase(xarea) = "VENTAS" Then
            cbolocal.Enabled = False
        Else
            DtFecha.Value = fechapedido.Date
            cbolocal.Text = almacen
            cbolocal.Enabled = True
        End If
        cad = "Select  fam_Nombre as Familia From FamiliaArt Order by 1"
        cls.LlenarLST(ListCat, cad)

    End Sub
    Private Sub btnVerPedido_Click(sender As Object, e As EventArgs) Handles btnVerPedido.Click
        'RESULTADOS
        Dim var_local As String = cbolocal.Text
        Dim var_fecha As String = Format(DtFecha.Value, "yyyyMMdd")
        ' Doubling single quotes keeps a local name that contains an apostrophe inside the SQL
        ' literal. buscarid returning 0 is taken to mean that no local matched.
        Dim ncoso As Integer = cls.buscarid("Select loc_id From Locales Where loc_nombre='" & Replace(var_local, "'", "''") & "'")
        ' An empty label gives Val 0, so nummov becomes 0.
        Dim nummov As Long = CLng(Val(lblpreg_id.Text))
        If ncoso = 0 Then
            MsgBox("El Local seleccionado no es válido", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If
        ' The second argument is the quoted text Null, so the procedure receives a string, not a
        ' database NULL.
        cad = "spArticulosPreGuiaDespacho " & nummov & ",'Null'"
        cls.LLenarGridview(dgvDatos, cad)
        If dgvDatos.Rows.Count = 0 Then
            MsgBox("El Local seleccionado no es válido,o no se genero Pedido para esta fecha", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If
        ' Colouring must run after the grid is refilled, because the refill replaces the rows and
        ' their styles.
        PintarFilas()

    End Sub

    Private Sub ListCat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListCat.SelectedIndexChanged
        Dim var_local As String = cbolocal.Text
        Dim var_fecha As String = Format(DtFecha.Value, "yyyyMMdd")
        Dim ncoso As Integer = cls.buscarid("Select loc_id From Locales Where loc_nombre='" & Replace(var_local, "'", "''") & "'")
        Dim fam_id As Byte = 0
        Dim cat As String
        cat = Me.ListCat.Text
        fam_id = cls.buscarid("Select * From FamiliaArt Where fam_nombre='" & Replace(cat, "'", "''") & "'")
        ' Reloads the same movement through the movID field rather than the label.
        cad = "spArticulosPreGuiaDespacho " & movID & ",'Null'"
        cls.LLenarGridview(dgvDatos, cad)
        'RESULTADOS
        PintarFilas()
    End Sub


    Private Sub dgvDatos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatos.CellContentClick

    End Sub
    Private Sub dgvDatos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatos.CellEndEdit
        ' Only edits in the delivered-quantity column write to the database.
        If e.ColumnIndex = dgvDatos.Columns("cantEntregada").Index Then
            Dim preg_id As Integer = Convert.ToInt32(dgvDatos.Rows(e.RowIndex).Cells("preg_id").Value)
            ' Val turns non-numeric text into 0, so clearing the cell stores 0.
            Dim cantEntregada As Double = Val(dgvDatos.Rows(e.RowIndex).Cells("cantEntregada").Value)
            ' Actualizar el estado y la cantidad entregada en la base de datos
            Dim sql As String = "UPDATE Preguiadespacho SET preg_estado='Programado', preg_CantEntregada =" & cantEntregada.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE preg_id=" & preg_id
            cls.actualizaDato(sql)
            ' No es necesario volver a consultar la base de datos para actualizar toda la columna, basta con actualizar la fila que fue editada
            dgvDatos.Rows(e.RowIndex).Cells("Estado").Value = "Programado"
        End If
    End Sub
    ''' <summary>
    ''' Marks rows that have a requested quantity. For example, CantSol 3 turns the row red, and
    ''' CantSol 0 leaves its colour unchanged.
    ''' </summary>
    Private Sub PintarFilas()
        For Each row As DataGridViewRow In dgvDatos.Rows
            ' Verificar si el valor en cantSol es mayor a 0
            If Convert.ToDouble(row.Cells("CantSol").Value) > 0 Then
                row.DefaultCellStyle.ForeColor = Color.Red
            Else
            End If
        Next
    End Sub
    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub dgvDatos_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgvDatos.CellFormatting
        If e.ColumnIndex = dgvDatos.Columns("cantEntregada").Index Then
            ' Any delivered quantity above zero, 0.5 included, turns blue.
            If e.Value IsNot Nothing AndAlso IsNumeric(e.Value) AndAlso Convert.ToDouble(e.Value) > 0 Then
                e.CellStyle.ForeColor = Color.Blue
            Else
                ' Resetting the colour means a value edited back to 0 loses the blue. Because the
                ' grid default is used, this cell does not follow the red row colour set in
                ' PintarFilas.
                e.CellStyle.ForeColor = dgvDatos.DefaultCellStyle.ForeColor
            End If
        End If
    End Sub

    Private Sub btnGenerarguia_Click(sender As Object, e As EventArgs) Handles btnGenerarguia.Click
        Dim fecha As String = Format(DtFecha.Value, "yyyyMMdd HH:mm")
        Dim fechactual As String = Format(DtFecha.Value, "yyyyMMdd")
        Dim cgmov As String = "Transferencia"
        Dim xnomlocal As String = cbolocal.Text
        If dgvDatos.Rows.Count = 0 Then
            MsgBox("No hay detalles para guardar", MsgBoxStyle.Critical, "E R R OR")
            Exit Sub
        Else
            ' The origin is always the local named AlmacenCentral. If that name is missing, the
            ' check below stops the routine.
            Dim cglocalorigen As Integer = cls.buscarid("Select loc_id From Locales Where loc_nombre='AlmacenCentral'")

            Dim cglocal As Integer = cls.buscarid("Select loc_id From Locales Where loc_nombre='" & Replace(xnomlocal, "'", "''") & "'")
            Dim estado As String = "Atendido"
            Dim observa1 As String = "Transferencia por pedido al local " & xnomlocal
            ' Both lookups have already run, so using Or here, which evaluates both sides, has no
            ' side effects.
            If cglocalorigen = 0 Or cglocal = 0 Then
                MsgBox("Faltan Datos, Revisar y completar Datos", MsgBoxStyle.Information, "Faltan Datos")
                Exit Sub
            End If

            'verificar que no haya sido atendido antes
            Dim movinv_estado As String
            movinv_estado = cls.buscarDatostr("Select movinv_estado From MovInventario Where movinv_id=" & movID)

            ' Only AtendidoConforme blocks the routine. This routine itself writes Atendido, which
            ' does not match this check.
            If movinv_estado = "AtendidoConforme" Then
                lblpreg_id.Text = movID
                MsgBox("Este Pedido ya fue atendido en sistema,si desea hacer una nueva solicitud vaya al control de Movimientos", MsgBoxStyle.Critical, "E R R O R")
                Exit Sub
            Else
                ' no fue atendido, entonces si proceder
                cad = "Update MovInventario set movinv_almO_id=" & cglocalorigen & ",movinv_almD_id=" & cglocal & ",movinv_observa='" & Replace(observa1, "'", "''") & "',movinv_Estado='" & estado & "' Where movinv_id=" & movID
                cls.actualizaDato(cad)
                cad = "update Preguiadespacho Set preg_estado='Atendido'"
                cad = " WHERE preg_estado='Programado' and preg_MovID=" & movID
                ' The stored procedure receives the movement number and the fixed value 2.
                cls.actualizaDato("sp_InsertarInventarioxPedidoAlmacen " & movID & ",2")
                'mensaje y actualizar grilla
                Try
                    ' Reusing the view handler reloads the grid and recolours it. Any of its own
                    ' error messages can appear before the success message.
                    Call btnVerPedido_Click(sender, e)
                    MsgBox("Los Registros se Actualizaron Correctamente")
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' The counters and page label are reset because they keep their values from any earlier print.
    ''' With the label at "0", the first PrintPage raises it to 1.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        printLine = 0
        Contador = 0
        frmReportePedidos.lbNumeroPagina.Text = "0"
        ' Fills the report grid before the dialog appears, so PrintPage always has data to read.
        LlenarConsulta()
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim fonttitulo As New Font("Microsoft Sans Serif", 16)
        Dim fontsubtitulo As New Font("Microsoft Sans Serif", 14)
        Dim fontcabecera As New Font("Microsoft Sans Serif", 9, FontStyle.Bold)
        Dim fontitems As New Font("Microsoft Sans Serif", 9)
        ' The page number is kept as label text and parsed with CInt on each page.
        frmReportePedidos.lbNumeroPagina.Text = CInt(frmReportePedidos.lbNumeroPagina.Text) + 1
        e.Graphics.DrawString(frmReportePedidos.LabelPagina.Text, fontitems, Brushes.Black, frmReportePedidos.LabelPagina.Left, e.MarginBounds.Bottom)
        e.Graphics.DrawString(frmReportePedidos.lbNumeroPagina.Text, fontitems, Brushes.Black, frmReportePedidos.lbNumeroPagina.Left, e.MarginBounds.Bottom)
        ' The company, date and warehouse header appears only on page 1.
        If CInt(frmReportePedidos.lbNumeroPagina.Text) <= 1 Then
            e.Graphics.DrawString(frmReportePedidos.LabelEmpresa.Text, fonttitulo, Brushes.Black, frmReportePedidos.LabelEmpresa.Left, frmReportePedidos.LabelEmpresa.Top)
            e.Graphics.DrawString(frmReportePedidos.LabelFecha.Text, fontcabecera, Brushes.Black, frmReportePedidos.LabelFecha.Left, frmReportePedidos.LabelFecha.Top)
            e.Graphics.DrawString(frmReportePedidos.lbFecha.Text, fontitems, Brushes.Black, frmReportePedidos.lbFecha.Left, frmReportePedidos.lbFecha.Top)
            e.Graphics.DrawString(frmReportePedidos.LabelEstudiante.Text, fontcabecera, Brushes.Black, frmReportePedidos.LabelEstudiante.Left, frmReportePedidos.LabelEstudiante.Top)
            e.Graphics.DrawString(frmReportePedidos.lbAlmacen.Text, fontitems, Brushes.Black, frmReportePedidos.lbAlmacen.Left, frmReportePedidos.lbAlmacen.Top)
            PosicionSinEncabezado = frmReportePedidos.Punto1.Top
        End If
        ' Column headings and the top rule are drawn 30 and 20 units above the first row on every
        ' page.
        e.Graphics.DrawString("Producto", fontitems, Brushes.Black, frmReportePedidos.Punto1.Left, PosicionSinEncabezado - 30)
        e.Graphics.DrawString("Saldo", fontitems, Brushes.Black, frmReportePedidos.Punto2.Left, PosicionSinEncabezado - 30)
        e.Graphics.DrawString("Pedido", fontitems, Brushes.Black, frmReportePedidos.Punto3.Left, PosicionSinEncabezado - 30)
        e.Graphics.DrawString("Observacion", fontitems, Brushes.Black, frmReportePedidos.Punto4.Left, PosicionSinEncabezado - 30)
        e.Graphics.DrawString("Tipo", fontitems, Brushes.Black, frmReportePedidos.Punto5.Left, PosicionSinEncabezado - 30)
        e.Graphics.DrawString(frmReportePedidos.LineaTop.Text, fontitems, Brushes.Black, frmReportePedidos.LineaTop.Left, PosicionSinEncabezado - 20)
        Dim PuntoX As Integer = frmReportePedidos.Punto1.Left
        Dim PuntoY As Integer = PosicionSinEncabezado
        While printLine < frmReportePedidos.DataGridView1.Rows.Count
            ' If the next row would cross the bottom margin, another page is requested. printLine
            ' is not advanced, so that row opens the next page.
            If PuntoY + frmReportePedidos.Punto1.Height > e.MarginBounds.Bottom Then
                e.HasMorePages = True
                PosicionSinEncabezado = e.MarginBounds.Top
                Exit While
            End If
            e.Graphics.DrawString(frmReportePedidos.DataGridView1.Rows(printLine).Cells("Producto").Value.ToString, fontitems, Brushes.Black, frmReportePedidos.Punto1.Left, PuntoY)
            e.Graphics.DrawString(frmReportePedidos.DataGridView1.Rows(printLine).Cells("SaldoAnt").Value.ToString, fontitems, Brushes.Black, frmReportePedidos.Punto2.Left, PuntoY)
            ' The trailing underscores leave a blank beside the requested quantity for writing by
            ' hand.
            e.Graphics.DrawString(frmReportePedidos.DataGridView1.Rows(printLine).Cells("CantSol").Value.ToString & "______", fontitems, Brushes.Black, frmReportePedidos.Punto3.Left, PuntoY)
            e.Graphics.DrawString(frmReportePedidos.DataGridView1.Rows(printLine).Cells("Observa").Value.ToString, fontitems, Brushes.Black, frmReportePedidos.Punto4.Left, PuntoY)
            e.Graphics.DrawString(frmReportePedidos.DataGridView1.Rows(printLine).Cells("Tipo").Value.ToString.PadLeft(4), fontitems, Brushes.Black, frmReportePedidos.Punto5.Left, PuntoY)
            ' The row height comes from a label's height on the report form.
            PuntoY += frmReportePedidos.LabelEstudiante.Height
            printLine += 1
            Contador += 1
        End While
        ' Contador and printLine are reset and incremented together, so the footer appears once,
        ' after the last row. For example, with 50 rows and 40 fitting on page 1, page 2 draws 10
        ' rows, Contador reaches 50, and the footer follows row 50.
        If Contador >= frmReportePedidos.DataGridView1.Rows.Count Then
            e.Graphics.DrawString(frmReportePedidos.LineaFondo.Text, fontitems, Brushes.Black, frmReportePedidos.LineaFondo.Left, PuntoY)
            e.Graphics.DrawString(frmReportePedidos.LabelCursadas.Text, fontcabecera, Brushes.Black, frmReportePedidos.LabelCursadas.Left, PuntoY + 15)
            e.Graphics.DrawString(frmReportePedidos.Labellineafirma.Text, fontcabecera, Brushes.Black, frmReportePedidos.Labellineafirma.Left, PuntoY + 45)
            e.Graphics.DrawString(frmReportePedidos.lbCursadas.Text, fontitems, Brushes.Black, frmReportePedidos.lbCursadas.Left, PuntoY + 15)
            e.Graphics.DrawString(frmReportePedidos.Labelresponsable.Text, fontitems, Brushes.Black, frmReportePedidos.Labelresponsable.Left, PuntoY + 30)
        End If
        ' The fonts are created on every page, so they are released on every page.
        fonttitulo.Dispose()
        fontsubtitulo.Dispose()
        fontcabecera.Dispose()
        fontitems.Dispose()
    End Sub
    Private Sub LlenarConsulta()
        Dim cursadas As Integer = 0
        Dim total As Double = 0
        ' Only rows with a requested quantity above 0 are printed, ordered by product type print
        ' order and then by product name.
        cad = "Select g.Preg_id,p.prod_nombre Producto,g.preg_SaldoAnt SaldoAnt,g.preg_cantSolicitado CantSol,g.preg_obs Observa, g.preg_cantEntregada CantEntregada,tp.tipo_nombre Tipo"
        cad = cad & " From TipoProducto TP inner Join Producto P on tp.tipo_id=p.prod_tipo_id "
        cad = cad & "Inner Join Preguiadespacho G on p.prod_id= G.preg_prod_id"
        cad = cad & " Where g.preg_cantSolicitado>0 and g.preg_movID="
        ' Val reads only leading digits, so non-numeric text in the label turns into 0 here.
        cad = cad & Val(lblpreg_id.Text) & " Order by tp.tipo_orderprint,P.prod_nombre"
        ' The adapter opens and closes the connection itself during Fill.
        Dim da As New SqlClient.SqlDataAdapter(cad, cadenasql)
        Dim ds As New DataSet
        da.Fill(ds)
        ' With no rows, the report grid is emptied and the count shows 0.
        If ds.Tables(0).Rows.Count > 0 Then
            frmReportePedidos.DataGridView1.DataSource = ds.Tables(0)
            frmReportePedidos.lbAlmacen.Text = cbolocal.Text
            ' The printed date is today's date, not the order date.
            frmReportePedidos.lbFecha.Text = Date.Today.ToString
            For Each reg As DataRow In ds.Tables(0).Rows
                ' Sums the delivered quantities from each row.
                total = total + reg.Item("CantEntregada")
            Next
            ' The footer count is the number of product rows with a requested quantity.
            cursadas = ds.Tables(0).Rows.Count()
            frmReportePedidos.lbCursadas.Text = CStr(cursadas)
        Else
            frmReportePedidos.DataGridView1.DataSource = ds.Tables(0)
            frmReportePedidos.lbAlmacen.Text = cbolocal.Text
            frmReportePedidos.lbFecha.Text = Date.Today.ToString
            frmReportePedidos.lbCursadas.Text = CStr(cursadas)
        End If
    End Sub

End Class
