Imports System.Drawing.Drawing2D

Partial Public Class FrmCotizacionNew
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private cls As New clsBd

    Private Editando As Boolean = False
    Public EstadoActual As EstadoFormulario = EstadoFormulario.Nuevo

    Private EstadoDetalle As ModoDetalle = ModoDetalle.Nuevo
    Private FilaEditar As Integer = -1

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on explicit disposal, not from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
