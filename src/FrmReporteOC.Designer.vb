<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmReporteOC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Me.ReportViewer2 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.DataSetOC = New PrineRa.DataSetOC()
        Me.V_DTOrdenCompraBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.V_DTOrdenCompraTableAdapter = New PrineRa.DataSetOCTableAdapters.V_DTOrdenCompraTableAdapter()
        CType(Me.DataSetOC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.V_DTOrdenCompraBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ReportViewer2
        '
        Me.ReportViewer2.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource2.Name = "DataSet1"
        ReportDataSource2.Value = Me.V_DTOrdenCompraBindingSource
        Me.ReportViewer2.LocalReport.DataSources.Add(ReportDataSource2)
        Me.ReportViewer2.LocalReport.ReportEmbeddedResource = "PrineRa.ReporteOC.rdlc"
        Me.ReportViewer2.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer2.Name = "ReportViewer2"
        Me.ReportViewer2.ServerReport.BearerToken = Nothing
        Me.ReportViewer2.Size = New System.Drawing.Size(1033, 567)
        Me.ReportViewer2.TabIndex = 0
        '
        'DataSetOC
        '
        Me.DataSetOC.DataSetName = "DataSetOC"
        Me.DataSetOC.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'V_DTOrdenCompraBindingSource
        '
        Me.V_DTOrdenCompraBindingSource.DataMember = "V_DTOrdenCompra"
        Me.V_DTOrdenCompraBindingSource.DataSource = Me.DataSetOC
        '
        'V_DTOrdenCompraTableAdapter
        '
        Me.V_DTOrdenCompraTableAdapter.ClearBeforeFill = True
        '
        'FrmReporteOC
        '
        Me.ClientSize = New System.Drawing.Size(1033, 567)
        Me.Controls.Add(Me.ReportViewer2)
        Me.Name = "FrmReporteOC"
        CType(Me.DataSetOC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.V_DTOrdenCompraBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents ReportViewer2 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents V_DTOrdenCompraBindingSource As BindingSource
    Friend WithEvents DataSetOC As DataSetOC
    Friend WithEvents V_DTOrdenCompraTableAdapter As DataSetOCTableAdapters.V_DTOrdenCompraTableAdapter
End Class
