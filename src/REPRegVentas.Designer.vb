<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class REPRegVentas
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
        Me.sp_inventario_verdatosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SpinventarioverdatosBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSVENTBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.sp_inventario_verdatosBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SpinventarioverdatosBindingSource
        '
        Me.SpinventarioverdatosBindingSource.DataMember = "sp_inventario_verdatos"
        Me.SpinventarioverdatosBindingSource.DataSource = Me.DSVENTBindingSource
        '
        'DSVENTBindingSource
        '
        Me.DSVENTBindingSource.Position = 0
        '
        'ReportViewer1
        '
        ReportDataSource1.Name = "DataSet1"
        ReportDataSource1.Value = Me.sp_inventario_verdatosBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "PrineRa.INFRegVentas.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 12)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(910, 613)
        Me.ReportViewer1.TabIndex = 0
        '
        'REPRegVentas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(950, 772)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Name = "REPRegVentas"
        Me.Text = "REPRegVentas"
        CType(Me.sp_inventario_verdatosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinventarioverdatosBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSVENTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents sp_inventario_verdatosBindingSource As BindingSource
    Friend WithEvents DSVENTBindingSource As BindingSource
    Friend WithEvents SpinventarioverdatosBindingSource As BindingSource
End Class
