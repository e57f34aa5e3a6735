' Declares the controls of a Windows Forms window with labels, text boxes, grouped action buttons
' with icons, an include-IGV check box and a detail grid, plus a public Long identifier property
' and a private state field shared by the rest of this partial class.
Imports FontAwesome.Sharp

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCotizacionNew
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any part of this partial class attach handlers with Handles clauses,
    ''' and code in the same assembly can reach these controls directly.
    ''' </summary>
    Friend WithEvents Label35 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtCliente As TextBox
    Friend WithEvents PanelBotones As Panel
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBoxMante As GroupBox
    ''' <summary>
    ''' These icon buttons come from the FontAwesome.Sharp library imported above, and each one
    ''' raises its own Click event.
    ''' </summary>
    Friend WithEvents btnbuscar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnguardar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAprobar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnRechazar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAnular As FontAwesome.Sharp.IconButton
    Friend WithEvents btnGenerarVenta As FontAwesome.Sharp.IconButton
    Friend WithEvents btnPDF As FontAwesome.Sharp.IconButton
    Friend WithEvents btnImprimir As FontAwesome.Sharp.IconButton
    Friend WithEvents BtcCerrar As FontAwesome.Sharp.IconButton
    Friend WithEvents TxtcliID As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtObservaciones As TextBox
    Friend WithEvents chkIncluyeIGV As CheckBox
    Friend WithEvents txtCotiID As TextBox
    Friend WithEvents PanelDetalle As Panel
    Friend WithEvents dgvDetalle As DataGridView
    Friend WithEvents TxtCostoUnitario As TextBox
    Friend WithEvents BtnAgregarSedeCliente As FontAwesome.Sharp.IconButton
    ''' <summary>
    ''' Every grid column is a text box column, so cell values are shown and edited as text, and
    ''' these fields let code address each column by name.
    ''' </summary>
    Friend WithEvents Item As DataGridViewTextBoxColumn
    Friend WithEvents Art_id As DataGridViewTextBoxColumn
    Friend WithEvents Articulo As DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As DataGridViewTextBoxColumn
    Friend WithEvents Precio As DataGridViewTextBoxColumn
    Friend WithEvents Importe As DataGridViewTextBoxColumn
    Friend WithEvents ValorUnitario As DataGridViewTextBoxColumn
    Friend WithEvents SubTotal As DataGridViewTextBoxColumn
    Friend WithEvents IGV As DataGridViewTextBoxColumn
    Friend WithEvents Factor As DataGridViewTextBoxColumn
    Friend WithEvents ObservacionDet As DataGridViewTextBoxColumn
    Friend WithEvents Descuento As DataGridViewTextBoxColumn
    Friend WithEvents CostoUnitario As DataGridViewTextBoxColumn
    Friend WithEvents CostoTotal As DataGridViewTextBoxColumn

    ''' <summary>
    ''' An auto-implemented Long property, which reads 0 until something assigns it.
    ''' </summary>
    Public Property CotiId As Long

    ''' <summary>
    ''' Private, so only code inside this partial class can read or change this state.
    ''' </summary>
    Private EstadoDoc As EstadoCotizacion

End Class
