<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRepcotizacion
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
        Me.V_DTCotizacionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BDASYSACDataSetCotiza = New PrineRa.DataSetCotiza()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.V_DTCotizacionTableAdapter = New PrineRa.DataSetCotizaTableAdapters.V_DTCotizacionTableAdapter()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.bntExportaxls = New System.Windows.Forms.Button()
        CType(Me.V_DTCotizacionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BDASYSACDataSetCotiza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'V_DTCotizacionBindingSource
        '
        Me.V_DTCotizacionBindingSource.DataMember = "V_DTCotizacion"
        Me.V_DTCotizacionBindingSource.DataSource = Me.BDASYSACDataSetCotiza
        '
        'BDASYSACDataSetCotiza
        '
        Me.BDASYSACDataSetCotiza.DataSetName = "BDASYSACDataSetCotiza"
        Me.BDASYSACDataSetCotiza.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DataSetCotiza"
        ReportDataSource1.Value = Me.V_DTCotizacionBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "PrineRa.Report1.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 30)
        Me.ReportViewer1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.ServerReport.BearerToken = Nothing
        Me.ReportViewer1.Size = New System.Drawing.Size(805, 685)
        Me.ReportViewer1.TabIndex = 0
        '
        'V_DTCotizacionTableAdapter
        '
        Me.V_DTCotizacionTableAdapter.ClearBeforeFill = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(805, 30)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'btnExcel
        '
        Me.btnExcel.Location = New System.Drawing.Point(0, -1)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(87, 31)
        Me.btnExcel.TabIndex = 2
        Me.btnExcel.Text = "Excel.."
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'bntExportaxls
        '
        Me.bntExportaxls.Location = New System.Drawing.Point(123, 1)
        Me.bntExportaxls.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.bntExportaxls.Name = "bntExportaxls"
        Me.bntExportaxls.Size = New System.Drawing.Size(76, 27)
        Me.bntExportaxls.TabIndex = 3
        Me.bntExportaxls.Text = "Exporta XLS"
        Me.bntExportaxls.UseVisualStyleBackColor = True
        '
        'frmRepcotizacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(805, 715)
        Me.Controls.Add(Me.bntExportaxls)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmRepcotizacion"
        Me.Text = "Reporte Cotizacion"
        CType(Me.V_DTCotizacionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BDASYSACDataSetCotiza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents V_DTCotizacionBindingSource As BindingSource
    Friend WithEvents BDASYSACDataSetCotiza As DataSetCotiza
    Friend WithEvents V_DTCotizacionTableAdapter As DataSetCotizaTableAdapters.V_DTCotizacionTableAdapter
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents btnExcel As Button
    Friend WithEvents bntExportaxls As Button
End Class
