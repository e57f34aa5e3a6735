' Stand-in for Excel through Microsoft.Office.Interop.Excel: the types, members and enum values that
' the program's grid exports use. A sheet keeps the values written to its cells (deleting a column
' shifts the later ones left); formats, borders and page setup are accepted and ignored. When the
' code makes Excel visible, the active sheet's used cells are written to a CSV file in the exports
' folder (environment variable PRINERA_EXPORTS, else "exportes" under the current folder) and the
' file's path is appended to excel.log in that folder.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlBorderWeight
        xlThin = 2
    End Enum

    Public Enum XlColorIndex
        xlColorIndexAutomatic = -4105
    End Enum

    Public Enum XlPrintLocation
        xlPrintNoComments = -4142
    End Enum

    Public Enum XlPageOrientation
        xlLandscape = 2
    End Enum

    Public Enum XlPaperSize
        xlPaperA4 = 9
    End Enum

    <ComVisible(True), ProgId("Excel.Application")>
    Public Class Application
        Private _visible As Boolean

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Workbooks As Workbooks
        Public Property ActiveWorkbook As Workbook

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return If(ActiveWorkbook Is Nothing, Nothing, ActiveWorkbook.ActiveSheet)
            End Get
        End Property

        Public Property DisplayAlerts As Boolean

        ' Quitting drops the open workbook unsaved.
        Public Sub Quit()
            ActiveWorkbook = Nothing
        End Sub

        Public Function InchesToPoints(Inches As Double) As Double
            Return Inches * 72
        End Function

        ' Showing Excel is where the user would see the sheet: write it out as CSV.
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Dim hoja = TryCast(ActiveSheet, Worksheet)
                If value AndAlso hoja IsNot Nothing Then hoja.GuardarCsv()
            End Set
        End Property
    End Class

    Public Class Workbooks
        Private ReadOnly _app As Application

        Friend Sub New(app As Application)
            _app = app
        End Sub

        ''' <summary>
        ''' Template is ignored here and the new workbook always gets exactly one blank sheet,
        ''' unlike Excel, where the argument chooses a template file or sheet type and a blank
        ''' workbook's sheet count follows the application's settings.
        ''' </summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim libro As New Workbook()
            libro.Worksheets.Add()
            _app.ActiveWorkbook = libro
            Return libro
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Worksheets As New Sheets(Me)
        Public Property ActiveSheet As Object

        ' Closing drops the workbook's sheet; nothing is saved.
        Public Sub Close(Optional SaveChanges As Object = Nothing)
            ActiveSheet = Nothing
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly _libro As Workbook
        Private ReadOnly _hojas As New List(Of Worksheet)

        Friend Sub New(libro As Workbook)
            _libro = libro
        End Sub

        ' The new sheet becomes the active one, as in Excel.
        Public Function Add() As Worksheet
            Dim hoja As New Worksheet()
            _hojas.Add(hoja)
            _libro.ActiveSheet = hoja
            Return hoja
        End Function
    End Class

    Public Class Worksheet
        Friend Const MaxFila As Integer = 1048576
        Friend Const MaxCol As Integer = 16384
        Private _celdas As New Dictionary(Of (Integer, Integer), Object)

        Public ReadOnly Property PageSetup As New PageSetup()

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, MaxFila, MaxCol, Tipo.Celdas)
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, 1, 1, MaxFila, MaxCol, Tipo.Filas)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, 1, 1, MaxFila, MaxCol, Tipo.Columnas)
            End Get
        End Property

        ' Range("A1"), Range("B:B"), Range("A1", Type.Missing), Range(Rows(2), Rows(4)).
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                ' Only colon-separated addresses are read in this stub. A comma-separated union
                ' such as "A1,C3" reaches LeerDireccion and throws ArgumentException, where Excel
                ' returns a multi-area range.
                Dim a = AreaDe(Cell1)
                If Cell2 Is Nothing OrElse TypeOf Cell2 Is System.Reflection.Missing Then Return a
                Dim b = AreaDe(Cell2)
                Return New Range(Me, Math.Min(a.Fila1, b.Fila1), Math.Min(a.Col1, b.Col1),
                                 Math.Max(a.Fila2, b.Fila2), Math.Max(a.Col2, b.Col2), Tipo.Celdas)
            End Get
        End Property

        Private Function AreaDe(celda As Object) As Range
            Dim r = TryCast(celda, Range)
            If r IsNot Nothing Then Return r
            Dim f1 = 1, c1 = 1, f2 = MaxFila, c2 = MaxCol
            Dim partes = CStr(celda).Split(":"c)
            For i = 0 To partes.Length - 1
                Dim f As Integer, c As Integer
                LeerDireccion(partes(i), f, c)
                If i = 0 Then f1 = If(f = 0, 1, f) : c1 = If(c = 0, 1, c)
                f2 = If(f = 0, MaxFila, f) : c2 = If(c = 0, MaxCol, c)
            Next
            Return New Range(Me, f1, c1, f2, c2, Tipo.Celdas)
        End Function

        ' "H1" -> 1, 8; "k" -> 0, 11; "5" -> 5, 0 (0 = whole row/column).
        Friend Shared Sub LeerDireccion(texto As String, ByRef fila As Integer, ByRef col As Integer)
            fila = 0 : col = 0
            For Each ch In texto.Trim().Replace("$", "").ToUpperInvariant()
                If Char.IsLetter(ch) Then
                    col = col * 26 + (AscW(ch) - AscW("A"c) + 1)
                ElseIf Char.IsDigit(ch) Then
                    fila = fila * 10 + (AscW(ch) - AscW("0"c))
                Else
                    Throw New ArgumentException("Dirección no válida: " & texto)
                End If
            Next
        End Sub

        Friend Function Celda(fila As Integer, col As Integer) As Object
            Dim v As Object = Nothing
            _celdas.TryGetValue((fila, col), v)
            Return v
        End Function

        Friend Sub PonerCelda(fila As Integer, col As Integer, valor As Object)
            Dim s = TryCast(valor, String)
            If s IsNot Nothing AndAlso s.StartsWith("'") Then valor = s.Substring(1)
            If valor Is Nothing OrElse TypeOf valor Is DBNull OrElse "".Equals(valor) Then
                _celdas.Remove((fila, col))
            Else
                _celdas((fila, col)) = valor
            End If
        End Sub

        Friend Sub BorrarColumna(col As Integer)
            Dim nuevas As New Dictionary(Of (Integer, Integer), Object)
            For Each kv In _celdas
                Dim f = kv.Key.Item1, c = kv.Key.Item2
                If c < col Then nuevas((f, c)) = kv.Value
                If c > col Then nuevas((f, c - 1)) = kv.Value
            Next
            _celdas = nuevas
        End Sub

        ' Writes the used cells (A1 to the last used row and column) as CSV and logs the path.
        Friend Sub GuardarCsv()
            Dim carpeta = Environment.GetEnvironmentVariable("PRINERA_EXPORTS")
            If String.IsNullOrEmpty(carpeta) Then carpeta = Path.Combine(Directory.GetCurrentDirectory(), "exportes")
            Directory.CreateDirectory(carpeta)
            Dim nombre = "excel_" & DateTime.Now.ToString("yyyyMMdd_HHmmss_fff", CultureInfo.InvariantCulture)
            Dim archivo = Path.Combine(carpeta, nombre & ".csv")
            Dim n = 1
            While File.Exists(archivo)
                n += 1
                archivo = Path.Combine(carpeta, nombre & "_" & n & ".csv")
            End While
            Dim filas = 0, cols = 0
            For Each k In _celdas.Keys
                filas = Math.Max(filas, k.Item1) : cols = Math.Max(cols, k.Item2)
            Next
            Dim sb As New StringBuilder()
            For f = 1 To filas
                For c = 1 To cols
                    If c > 1 Then sb.Append(","c)
                    Dim s = Convert.ToString(Celda(f, c), CultureInfo.CurrentCulture)
                    If s.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then s = """" & s.Replace("""", """""") & """"
                    sb.Append(s)
                Next
                sb.Append(ControlChars.CrLf)
            Next
            Dim utf8 As New UTF8Encoding(False)
            File.WriteAllText(archivo, sb.ToString(), utf8)
            File.AppendAllText(Path.Combine(carpeta, "excel.log"), archivo & Environment.NewLine, utf8)
        End Sub
    End Class

    Friend Enum Tipo
        Celdas
        Filas
        Columnas
    End Enum

    Public Class Range
        Private ReadOnly _hoja As Worksheet
        Private ReadOnly _tipo As Tipo
        Friend ReadOnly Fila1, Col1, Fila2, Col2 As Integer

        Friend Sub New(hoja As Worksheet, f1 As Integer, c1 As Integer, f2 As Integer, c2 As Integer, tipo As Tipo)
            _hoja = hoja : Fila1 = f1 : Col1 = c1 : Fila2 = f2 : Col2 = c2 : _tipo = tipo
        End Sub

        ' Cells(r, c), Rows(n), Columns(n or "D"); setting it stores the cell's value.
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Select Case _tipo
                    Case Tipo.Filas
                        Dim f = Fila1 + CInt(RowIndex) - 1
                        Return New Range(_hoja, f, Col1, f, Col2, Tipo.Celdas)
                    Case Tipo.Columnas
                        Dim c As Integer
                        If TypeOf RowIndex Is String Then
                            Dim f As Integer
                            Worksheet.LeerDireccion(CStr(RowIndex), f, c)
                        Else
                            c = Col1 + CInt(RowIndex) - 1
                        End If
                        Return New Range(_hoja, Fila1, c, Fila2, c, Tipo.Celdas)
                    Case Else
                        Dim f = Fila1 + CInt(RowIndex) - 1
                        Dim c = Col1 + If(ColumnIndex Is Nothing, 0, CInt(ColumnIndex) - 1)
                        Return New Range(_hoja, f, c, f, c, Tipo.Celdas)
                End Select
            End Get
            Set(value As Object)
                DirectCast(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        ' The top-left cell's value.
        Public Property Value As Object
            Get
                ' A multi-cell range reads only its top-left cell here, unlike Excel, which
                ' returns a two-dimensional array of values for a range of more than one cell.
                Return _hoja.Celda(Fila1, Col1)
            End Get
            Set(value As Object)
                ' Setting stores the value in the top-left cell only, whereas Excel writes a
                ' single assigned value into every cell of the range.
                _hoja.PonerCelda(Fila1, Col1, value)
            End Set
        End Property

        Public Function Offset(RowOffset As Integer, ColumnOffset As Integer) As Range
            Return New Range(_hoja, Fila1 + RowOffset, Col1 + ColumnOffset, Fila2 + RowOffset, Col2 + ColumnOffset, Tipo.Celdas)
        End Function

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(_hoja, Fila1, Col1, Fila2, Col2, Tipo.Celdas)
            End Get
        End Property

        Public ReadOnly Property EntireRow As Range
            Get
                Return New Range(_hoja, Fila1, 1, Fila2, Worksheet.MaxCol, Tipo.Celdas)
            End Get
        End Property

        ' Deletes whole columns; the columns to the right move left.
        Public Function Delete() As Object
            ' Any range other than whole columns throws here, whereas Excel's Delete also removes
            ' rows and partial ranges, shifting the remaining cells up or left.
            If Fila1 <> 1 OrElse Fila2 <> Worksheet.MaxFila Then Throw New NotSupportedException("Solo se eliminan columnas enteras.")
            For c = Col2 To Col1 Step -1
                _hoja.BorrarColumna(c)
            Next
            Return True
        End Function

        ' Formats: accepted, not kept.
        Public ReadOnly Property Font As New Font()
        Public Property HorizontalAlignment As Object
        Public Property NumberFormat As Object
        Public Property ColumnWidth As Object
        Public Property WrapText As Object

        Public Function AutoFit() As Object
            Return True
        End Function

        Public Function BorderAround2(Optional LineStyle As Object = Nothing,
                                      Optional Weight As XlBorderWeight = XlBorderWeight.xlThin,
                                      Optional ColorIndex As XlColorIndex = XlColorIndex.xlColorIndexAutomatic) As Object
            Return True
        End Function
    End Class

    Public Class Font
        Public Property Bold As Object
    End Class

    Public Class PageSetup
        Public Property LeftHeader As String
        Public Property CenterHeader As String
        Public Property RightHeader As String
        Public Property LeftFooter As String
        Public Property CenterFooter As String
        Public Property RightFooter As String
        Public Property LeftMargin As Double
        Public Property RightMargin As Double
        Public Property TopMargin As Double
        Public Property BottomMargin As Double
        Public Property HeaderMargin As Double
        Public Property FooterMargin As Double
        Public Property PrintHeadings As Boolean
        Public Property PrintGridlines As Boolean
        Public Property PrintComments As XlPrintLocation
        Public Property CenterHorizontally As Boolean
        Public Property CenterVertically As Boolean
        Public Property Orientation As XlPageOrientation
        Public Property PaperSize As XlPaperSize
        Public Property Draft As Boolean
        Public Property BlackAndWhite As Boolean
        Public Property OddAndEvenPagesHeaderFooter As Boolean
        Public Property DifferentFirstPageHeaderFooter As Boolean
        Public Property ScaleWithDocHeaderFooter As Boolean
        Public Property AlignMarginsHeaderFooter As Boolean
        Public Property Zoom As Object
        Public Property FitToPagesWide As Object
        Public Property FitToPagesTall As Object
    End Class

End Namespace
