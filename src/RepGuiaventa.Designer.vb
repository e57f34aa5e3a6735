<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RepGuiaventa
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Me.sp_guia_verdatosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New PrineRa.DataSet1()
        Me.ReportViewGuia = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.sp_guia_verdatosTableAdapter = New PrineRa.DataSet1TableAdapters.sp_guia_verdatosTableAdapter()
        CType(Me.sp_guia_verdatosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sp_guia_verdatosBindingSource
        '
        Me.sp_guia_verdatosBindingSource.DataMember = "sp_guia_verdatos"
        Me.sp_guia_verdatosBindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ReportViewGuia
        '
        Me.ReportViewGuia.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DataSet1"
        ReportDataSource1.Value = Me.sp_guia_verdatosBindingSource
        Me.ReportViewGuia.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewGuia.LocalReport.ReportEmbeddedResource = "PrineRa.INFGuiaRem.rdlc"
        Me.ReportViewGuia.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewGuia.Name = "ReportViewGuia"
        Me.ReportViewGuia.Size = New System.Drawing.Size(941, 462)
        Me.ReportViewGuia.TabIndex = 0
        '
        'sp_guia_verdatosTableAdapter
        '
        Me.sp_guia_verdatosTableAdapter.ClearBeforeFill = True
        '
        'RepGuiaventa
        '
        Me.ClientSize = New System.Drawing.Size(941, 462)
        Me.Controls.Add(Me.ReportViewGuia)
        Me.Name = "RepGuiaventa"
        CType(Me.sp_guia_verdatosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents ReportViewGuia As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents sp_guia_verdatosBindingSource As BindingSource
    Friend WithEvents DataSet1 As DataSet1
    Friend WithEvents sp_guia_verdatosTableAdapter As DataSet1TableAdapters.sp_guia_verdatosTableAdapter
End Class
