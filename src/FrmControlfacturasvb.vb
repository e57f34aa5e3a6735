Public Class FrmControlfacturasvb

    Dim ctrl As New clsBd
    Private Sub FrmControlfacturasvb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both pickers start at today, so the default range is a single day.
        dtfecha1.Value = Now.Date
        dtfecha2.Value = Now.Date
        Dim sql As String = "select distinct serie from V_CobranzaNueva"
        ctrl.llenarcbo(cboserie, sql)

    End Sub

    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click
        ' Lists documents whose EstadoFact is TXT, TNUBEFACT or contains Error, newest first.
        Dim sql As String = "Select ven_id as NroVenta,FechaEmision,RazonSocial ,Serie,Correlativo,Monto,TipoDocCliente,NroRuc_Dni,Estado, EstadoFact " & _
         "   from V_CobranzaNueva " & _
         " Where EstadoFact ='TXT' or EstadoFact ='TNUBEFACT' or EstadoFact like '%Error%' Order by FechaEmision desc"
      ctrl.LLenarGridview(DataGridView1, sql)
  End Sub

  Private Sub BtnCorregir_Click(sender As Object, e As EventArgs) Handles BtnCorregir.Click
      ' With an empty or unloaded grid there is no current cell, so nothing opens.
      If DataGridView1.CurrentCell Is Nothing Then Exit Sub
      Dim txtname As String
      Dim frm As New FrmEnvioDocsSunat

          With frm
              ' Column 0 holds NroVenta after Consultar Errores but NroControl after Anulados or
              ' Correlativo, so the correction form gets whatever the first column holds.
              .txtNroventa.Text = DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value
              ' Serie, Correlativo and EstadoFact are looked up by name, and all three queries
              ' return them.
              .txtserie.Text = DataGridView1("Serie", DataGridView1.CurrentCell.RowIndex).Value
              .txtNumero.Text = DataGridView1("Correlativo", DataGridView1.CurrentCell.RowIndex).Value
              .lblmensaje.Text = DataGridView1("EstadoFact", DataGridView1.CurrentCell.RowIndex).Value
              If DataGridView1.Columns.Contains("RazonSocial") Then txtname = DataGridView1("RazonSocial", DataGridView1.CurrentCell.RowIndex).Value

              .ShowDialog()
              ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
              ' here.
              .Dispose()

          End With


  End Sub

  Private Sub btnAnulados_Click(sender As Object, e As EventArgs) Handles btnAnulados.Click
        Dim sql As String
        ' Dates go out as eight digits with no separators, and both bounds are inclusive.
        Dim f1 As String = Format(dtfecha1.Value, "yyyyMMdd")
        Dim f2 As String = Format(dtfecha2.Value, "yyyyMMdd")
        Dim serie As String = cboserie.Text
        ' With "Todas las series" checked the pattern becomes like '%' and matches every series.
        ' Otherwise it is a prefix match, so partial text matches every series that starts with
        ' it.
        If chkSerie.Checked Then serie = ""
        ' Quotes are doubled so one in the combo text stays inside the SQL string literal.
        serie = Replace(serie, "'", "''")
        sql = "Select NroControl,FechaPago,Coperaciones,Serie,Correlativo,Monto,TipoDocCliente,NroRuc_Dni,Estado, EstadoFact " & _
            " from V_CobranzaNueva " & _
            " Where Estado  like 'Anulado%' And Serie like '" & serie & "%' And  cob_FechaReg>='" & f1 & "' And cob_FechaReg<='" + f2 + "'"

      ctrl.LLenarGridview(DataGridView1, sql)
  End Sub

  Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
      Me.Close()

  End Sub

  Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim sql As String
        Dim f1 As String = Format(dtfecha1.Value, "yyyyMMdd")
        Dim f2 As String = Format(dtfecha2.Value, "yyyyMMdd")
        Dim serie As String = cboserie.Text
        ' chkSerie is ignored here, and the series must match exactly.
        serie = Replace(serie, "'", "''")
        ' The numeric sort needs every Correlativo in range to cast to int, or the query fails on
        ' the server.
        sql = "Select NroControl,FechaPago,Coperaciones,Serie,Correlativo,Monto,TipoDocCliente,NroRuc_Dni,Estado, EstadoFact " & _
            " from V_CobranzaNueva " & _
            " Where Serie='" & serie & "' And  cob_FechaReg>='" & f1 & "' And cob_FechaReg<='" + f2 + "' Order by Cast(Correlativo as int)"

      ctrl.LLenarGridview(DataGridView1, sql)


  End Sub


  Private Sub btnexportar_Click(sender As Object, e As EventArgs) Handles btnexportar.Click
      Dim iC As Integer
      Dim Aplica As New Microsoft.Office.Interop.Excel.Application
      Try


          Dim Libro As Microsoft.Office.Interop.Excel.Workbook
          Dim hoja As Microsoft.Office.Interop.Excel.Worksheet
          Libro = Aplica.Workbooks.Add

          ' The sheet is added to the new workbook and receives the whole export.
          hoja = Libro.Worksheets.Add

          With hoja

              ' pasar datos a excel
              Dim Filas As Integer = DataGridView1.RowCount

              Dim Columnas As Integer = DataGridView1.ColumnCount
              Dim y As Integer
              Dim f As Integer
              Dim s As Integer
              Dim celda As Integer

              Me.Cursor = Cursors.WaitCursor
              'leyend de cabecera
              For iC = 1 To Columnas
                  ' The header uses the column Name, which is the query alias, not HeaderText.
                  hoja.Cells(1, iC) = DataGridView1.Columns(iC - 1).Name.ToString

                  hoja.Cells(1, iC).Font.Bold = 1

                  hoja.Cells(1, iC).HorizontalAlignment = 3
              Next
              'espacio a partir de cabecera= 2, ( fila 1 cabecera, fila 0 vacio)

              For f = 0 To Filas - 1
                  For s = 0 To Columnas - 1

                      ' Data starts on row 2 because row 1 holds the headers. The border cell is
                      ' the same cell: f = 0, s = 0 gives Cells(2, 1) and A1.Offset(1, 0), both
                      ' A2.
                      hoja.Cells(f + 2, s + 1) = DataGridView1.Rows(f).Cells(s).Value
                      hoja.Range("A1").Offset(f + 1, s).BorderAround2(1, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
                  Next
                  celda = f
              Next
              y = 1
              Do
                  If LCase(hoja.Range("A1").Offset(y, 0).Value) = "" Then
                      Exit Do
                  End If
                  hoja.Range("F1").Offset(y, 0).NumberFormat = "_(* #,##0.00_);_(* (#,##0.00);_(* ""-""??_);_(@_)"
                  y = y + 1
              Loop While y <= 10000
              hoja.Columns.AutoFit()
              ' configurar pagina
              Dim miconfpagina As Microsoft.Office.Interop.Excel.PageSetup
              miconfpagina = hoja.PageSetup


              With miconfpagina


                  ' leftheader: el subtitulo izquierdo
                  .LeftHeader = "Fecha imp: " & Now
                  ' centerheader:subtitulo central
                  ' encabezados de configuracion de pagina
                  .CenterHeader = "CAJA/BANCO : "
                  ' rightheader:subtitulo derecho
                  .RightHeader = "Usuario : " & Xus
                  'leftfooter: pié de pagina izquierdo
                  .LeftFooter = ""
                  'centerfooter:pié de pagina central
                  .CenterFooter = "Sistemas :" & empresa
                  'rightfooter:pié de pagina derecho
                  .RightFooter = ""


                  'márgenes de la página
                  'leftmargin:margen izquierdo
                  .LeftMargin = Aplica.InchesToPoints(0.25)
                  'rightmargin:margen derecho
                  .RightMargin = Aplica.InchesToPoints(0.25)
                  'topmargin:margen superior
                  .TopMargin = Aplica.InchesToPoints(0.75)
                  'bottommargin:margen inferior
                  .BottomMargin = Aplica.InchesToPoints(0.75)
                  'headermargin:margen de los encabezados
                  .HeaderMargin = Aplica.InchesToPoints(0.3)
                  'footermargin:margen de los pié de paginas
                  .FooterMargin = Aplica.InchesToPoints(0.3)


                  ' impresion de la hoja
                  'printheadings:imprimir los encabezados de fila y columna(1,2,3,A,B,C...
                  .PrintHeadings = False
                  'especifica si las líneas de división de las celdas (gridlines) se van a imprimir.
                  .PrintGridlines = False
                  'especifica si los comentarios se van a imprimir y en qué posición.
                  .PrintComments = Microsoft.Office.Interop.Excel.XlPrintLocation.xlPrintNoComments
                  'centerhorizontally:centra el área de impresión horizontalmente en la página
                  .CenterHorizontally = True
                  'CenterVertically:centra el área de impresión verticalmente en la página
                  .CenterVertically = False
                  'orientation:orientación de página (xlPortrait=1, xlLandscape = 2)
                  .Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape
                  'draft:define si se imprime en modo borrador
                  .Draft = False
                  'blackandwhite:para indicar la impresión en blanco y negro
                  .BlackAndWhite = False
                  'OddAndEvenPagesHeaderFooter:para indicar si se tienen encabezados o pies distintos para páginas pares e impares.
                  .OddAndEvenPagesHeaderFooter = False
                  'DifferentFirstPageHeaderFooter:para indicar si es diferente el encabezado o pie de la primera página
                  .DifferentFirstPageHeaderFooter = False
                  'ScaleWithDocHeaderFooter:define si los encabezados y pies de página deben ajustarse en escala al documento, es decir, si deben cambiar de tamaño al escalar el documento.
                  .ScaleWithDocHeaderFooter = True
                  'AlignMarginsHeaderFooter:para indicar si los encabezados y los pies de página estarán alineados con los márgenes.
                  .AlignMarginsHeaderFooter = True
                  ' Porcentaje de impresión
                  .Zoom = False
                  ' Zoom is set to False first because Excel ignores FitToPagesWide and
                  ' FitToPagesTall while Zoom has a value. Output is one page wide and at most 50
                  ' pages tall.
                  .FitToPagesWide = 1
                  .FitToPagesTall = 50

              End With
          End With

          ' The workbook is left open and unsaved in a visible Excel. Setting the variables to
          ' Nothing only drops these references.
          Aplica.Application.Visible = True
          hoja = Nothing
          Libro = Nothing
          Aplica = Nothing
          Me.Cursor = Cursors.Default
      Catch ex As Exception
          Me.Cursor = Cursors.Default
          MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al exportar a Excel")
      End Try

  End Sub
End Class
