' Declares members of a Windows Forms form: nine grid text columns and an icon button, all
' declared WithEvents so methods of this class can bind their events with Handles clauses, plus
' three plain form-level fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmRegistroVentaNew
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Um As DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As DataGridViewTextBoxColumn
    Friend WithEvents Precio As DataGridViewTextBoxColumn
    Friend WithEvents Importe As DataGridViewTextBoxColumn
    Friend WithEvents ValorUnitario As DataGridViewTextBoxColumn
    Friend WithEvents SubTotal As DataGridViewTextBoxColumn
    Friend WithEvents Igv As DataGridViewTextBoxColumn
    Friend WithEvents Factor As DataGridViewTextBoxColumn
    Friend WithEvents CostoUnitario As DataGridViewTextBoxColumn
    Friend WithEvents BtnCancelar As FontAwesome.Sharp.IconButton

    ''' <summary>
    ''' As a Decimal field it starts at zero, so it reads 0 until code assigns it.
    ''' </summary>
    Dim TotalVenta As Decimal
    Dim cad As String
    ''' <summary>
    ''' Starts as False until code sets it.
    ''' </summary>
    Dim xnew As Boolean

    ' Estados del formulario

End Class
