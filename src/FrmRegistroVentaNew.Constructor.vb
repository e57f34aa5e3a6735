Imports System.Windows.Forms

Partial Public Class FrmRegistroVentaNew
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form still releases its handle even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms

    Dim cls As New clsBd
    Dim ListaClientes As New List(Of ClsCliente)
    Dim FormularioCargado As Boolean = False

    Dim ruta = My.Settings.PseRuta
    Dim token = My.Settings.PseToken

    Public Sub New()
        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub

    Private EstadoActual As EstadoFormulario = EstadoFormulario.Consulta
    Private EstadoDetalle As ModoDetalle = ModoDetalle.Nuevo
    ''' <summary>
    ''' -1 matches no row index, so no detail line counts as being edited when the form opens.
    ''' </summary>
    Private FilaEditar As Integer = -1
End Class
