' Declares the controls and form-level state of a partial Windows Forms form. Declaring the
' controls WithEvents lets methods of the class handle their events through Handles clauses.
' Alongside the controls it keeps one clasebd instance, a Boolean flag, two values read from
' application settings and two string flags that start as "False". Every field initializer runs
' when the form is constructed, before any of its event handlers can run.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Net.Mail


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FRMRegistroVentas
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents reference stays Nothing until a control is assigned to it, and handlers
    ''' attached with Handles follow whatever control is assigned.
    ''' </summary>
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtarea As System.Windows.Forms.TextBox
    Friend WithEvents txtvenmontoletras As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtvenmonto As System.Windows.Forms.TextBox
    Friend WithEvents txtserie As System.Windows.Forms.TextBox
    Friend WithEvents btnconfirmar As System.Windows.Forms.Button
    ''' <summary>
    ''' Keeping grid columns as named fields lets code refer to a column directly instead of by
    ''' index or header text.
    ''' </summary>
    Friend WithEvents Inv_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Art_nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vent_cant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Art_precioventa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ven_monto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents optsinigv As System.Windows.Forms.RadioButton
    Friend WithEvents optconigv As System.Windows.Forms.RadioButton
    Friend WithEvents btnrecalcular As System.Windows.Forms.Button
    Friend WithEvents btnfacturar As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtPreciov As System.Windows.Forms.TextBox
    Friend WithEvents txtGuia As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents dgsunat As DataGridView
    Friend WithEvents btn As Button
    Friend WithEvents Label28 As Label
    Friend WithEvents dtfechavcto As DateTimePicker
    Friend WithEvents btnFacturarOBS As Button
    Friend WithEvents btnfacturaDet As Button
    Friend WithEvents btnfacturarNubefact As Button
    Friend WithEvents dgsunatitems As DataGridView
    Friend WithEvents Label29 As Label
    Friend WithEvents grupoCredito As GroupBox
    Friend WithEvents optCreditoCD As RadioButton
    Friend WithEvents optcreditoCR As RadioButton
    Friend WithEvents optcreditoN As RadioButton
    Friend WithEvents Label30 As Label
    Friend WithEvents txtven_id As Label
    Friend WithEvents lblmensaje As Label

    ''' <summary>
    ''' Created once per form instance, so every member of the form works through this same clasebd
    ''' object.
    ''' </summary>
    Dim ctrl As New clasebd
    ''' <summary>
    ''' A Boolean field starts as False until code sets it.
    ''' </summary>
    Dim xnew As Boolean
    ''' <summary>
    ''' Copied from application settings once, when the form is constructed; changing the setting
    ''' later does not update this field.
    ''' </summary>
    Dim ruta = My.Settings.PseRuta

    ''' <summary>
    ''' Read from settings together with ruta, on the same one-time basis.
    ''' </summary>
    Dim token = My.Settings.PseToken

    ''' <summary>The retención and detracción flags btnfacturar passes to FacturarSunat ("True"/"False").</summary>
    Dim xOBS As String = "False", xDET As String = "False"
End Class
