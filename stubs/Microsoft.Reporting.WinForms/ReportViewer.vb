' Stands in for Microsoft.Reporting.WinForms (the ReportViewer control and its local report renderer).
' It reads the embedded .rdlc named by ReportEmbeddedResource to learn the report's parameters and
' datasets, refuses a parameter the report does not declare, and shows as plain text the parameter
' values and the rows of each dataset it was given. Render returns that same text as UTF-8 bytes.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Text
Imports System.Windows.Forms
Imports System.Xml.Linq

Namespace Microsoft.Reporting.WinForms

    ''' <summary>
    ''' Mirrors the viewer's public members but lays nothing out: zoom, display mode and the server
    ''' report are only stored, and every way of rendering goes through LocalReport's text output.
    ''' </summary>
    Public Enum ZoomMode
        FullPage
        PageWidth
        Percent
    End Enum

    Public Enum DisplayMode
        Normal
        PrintLayout
    End Enum

    Public Enum ProcessingMode
        Local
        Remote
    End Enum

    Public Class Warning
    End Class

    Public Class LocalProcessingException
        Inherits Exception
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class ReportParameter
        Public Property Name As String
        Public ReadOnly Property Values As New List(Of String)

        Public Sub New(name As String, value As String)
            Me.Name = name
            Values.Add(value)
        End Sub
    End Class

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(name As String, dataSourceValue As Object)
            Me.Name = name
            Me.Value = dataSourceValue
        End Sub
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)
    End Class

    Public Class ServerReport
        Public Property BearerToken As String
    End Class

    Public Class LocalReport
        Public ReadOnly Property DataSources As New ReportDataSourceCollection
        Public Property ReportEmbeddedResource As String

        ' Values set so far, by parameter name.
        Private ReadOnly valores As New Dictionary(Of String, String)
        Private cargado As String
        Private definicion As XElement

        ' The report definition: the embedded resource, looked up first in the program's own
        ' assembly, then in every loaded assembly.
        Private Function Definir() As XElement
            If definicion IsNot Nothing AndAlso cargado = ReportEmbeddedResource Then Return definicion
            If String.IsNullOrEmpty(ReportEmbeddedResource) Then
                Throw New LocalProcessingException("The report definition for report 'Report' has not been specified.")
            End If
            Dim asms As New List(Of Assembly)
            If Assembly.GetEntryAssembly() IsNot Nothing Then asms.Add(Assembly.GetEntryAssembly())
            asms.AddRange(AppDomain.CurrentDomain.GetAssemblies())
            For Each asm In asms
                If asm.IsDynamic OrElse Not asm.GetManifestResourceNames().Contains(ReportEmbeddedResource) Then Continue For
                Using s As Stream = asm.GetManifestResourceStream(ReportEmbeddedResource)
                    definicion = XElement.Load(s)
                End Using
                cargado = ReportEmbeddedResource
                valores.Clear()
                Return definicion
            Next
            Throw New LocalProcessingException("The report definition for report '" & ReportEmbeddedResource & "' has not been specified.")
        End Function

        Private Function Elementos(padre As XElement, nombre As String) As IEnumerable(Of XElement)
            Return padre.Descendants().Where(Function(x) x.Name.LocalName = nombre)
        End Function

        Public Sub SetParameters(parameter As ReportParameter)
            SetParameters(New ReportParameter() {parameter})
        End Sub

        Public Sub SetParameters(parameters As IEnumerable(Of ReportParameter))
            Dim declarados = Elementos(Definir(), "ReportParameter").Select(Function(x) CStr(x.Attribute("Name"))).ToList()
            For Each p In parameters
                If Not declarados.Contains(p.Name) Then
                    Throw New LocalProcessingException("An attempt was made to set a report parameter '" & p.Name & "' that is not defined in this report.")
                End If
            Next
            For Each p In parameters
                valores(p.Name) = String.Join(", ", p.Values)
            Next
        End Sub

        ' The report as text: each declared parameter with its value, then each dataset with the
        ' values of its declared fields, one line a row.
        Friend Function Texto() As String
            Dim rep = Definir()
            Dim sb As New StringBuilder
            sb.AppendLine(ReportEmbeddedResource)
            For Each p In Elementos(rep, "ReportParameter")
                Dim nombre = CStr(p.Attribute("Name"))
                Dim valor As String = Nothing
                If Not valores.TryGetValue(nombre, valor) Then
                    Dim defecto = Elementos(p, "Value").FirstOrDefault()
                    If defecto Is Nothing Then
                        ' The real LocalReport stops with an error for a parameter that has no
                        ' value and no default; here the message becomes one line and the rest of
                        ' the report is still written.
                        sb.AppendLine("The '" & nombre & "' parameter is missing a value")
                        Continue For
                    End If
                    valor = defecto.Value
                End If
                sb.AppendLine(nombre & ": " & valor)
            Next
            For Each ds In Elementos(rep, "DataSet")
                Dim nombre = CStr(ds.Attribute("Name"))
                Dim campos = Elementos(ds, "DataField").Select(Function(x) x.Value).ToList()
                Dim fuente = DataSources.FirstOrDefault(Function(d) d.Name = nombre)
                sb.AppendLine()
                If fuente Is Nothing Then
                    ' A missing data source is also an error in the real report; here it only
                    ' replaces that dataset's rows.
                    sb.AppendLine("A data source instance has not been supplied for the data source '" & nombre & "'.")
                    Continue For
                End If
                sb.AppendLine(nombre & ": " & String.Join(" | ", campos))
                Dim filas = TryCast(ListBindingHelper.GetList(fuente.Value), IEnumerable)
                If filas Is Nothing Then Continue For
                For Each fila In filas
                    Dim props = TypeDescriptor.GetProperties(fila)
                    sb.AppendLine(String.Join(" | ", campos.Select(Function(c) Celda(props.Find(c, True), fila))))
                Next
            Next
            Return sb.ToString()
        End Function

        Private Shared Function Celda(prop As PropertyDescriptor, fila As Object) As String
            If prop Is Nothing Then Return ""
            Dim v = prop.GetValue(fila)
            If TypeOf v Is Byte() Then Return "(" & DirectCast(v, Byte()).Length & " bytes)"
            Return Convert.ToString(v)
        End Function

        ''' <summary>
        ''' format and deviceInfo are ignored, so the real renderer's PDF, Excel or image output is
        ''' never produced, only the text below.
        ''' </summary>
        Public Function Render(format As String, deviceInfo As String, ByRef mimeType As String, ByRef encoding As String,
                               ByRef fileNameExtension As String, ByRef streams As String(), ByRef warnings As Warning()) As Byte()
            mimeType = "text/plain"
            encoding = "utf-8"
            fileNameExtension = "txt"
            streams = New String() {}
            warnings = New Warning() {}
            Return System.Text.Encoding.UTF8.GetBytes(Texto())
        End Function
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly hoja As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both,
                                                   .WordWrap = False, .Dock = DockStyle.Fill}

        Public ReadOnly Property LocalReport As New LocalReport
        Public ReadOnly Property ServerReport As New ServerReport
        Public Property ProcessingMode As ProcessingMode = ProcessingMode.Local
        Public Property ZoomMode As ZoomMode = ZoomMode.PageWidth
        Public Property ZoomPercent As Integer = 100
        Public ReadOnly Property DisplayMode As DisplayMode = DisplayMode.Normal

        Public Sub New()
            Controls.Add(hoja)
        End Sub

        ''' <summary>
        ''' Only records the mode; the real viewer switches to a print-layout preview, which this
        ''' text box never shows.
        ''' </summary>
        Public Sub SetDisplayMode(mode As DisplayMode)
            _DisplayMode = mode
        End Sub

        ' Like the real viewer, a processing error is shown inside the control, not thrown.
        Public Sub RefreshReport()
            Try
                hoja.Text = LocalReport.Texto()
            Catch ex As LocalProcessingException
                hoja.Text = ex.Message
            End Try
        End Sub
    End Class

End Namespace
