<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmlistadoOC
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
        Me.dgvlistado = New System.Windows.Forms.DataGridView()
        Me.btnimprimir = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        CType(Me.dgvlistado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvlistado
        '
        Me.dgvlistado.AllowUserToAddRows = False
        Me.dgvlistado.AllowUserToDeleteRows = False
        Me.dgvlistado.ReadOnly = True
        Me.dgvlistado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvlistado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvlistado.Location = New System.Drawing.Point(12, 12)
        Me.dgvlistado.Name = "dgvlistado"
        Me.dgvlistado.Size = New System.Drawing.Size(860, 380)
        Me.dgvlistado.TabIndex = 0
        '
        'btnimprimir
        '
        Me.btnimprimir.Location = New System.Drawing.Point(686, 400)
        Me.btnimprimir.Name = "btnimprimir"
        Me.btnimprimir.Size = New System.Drawing.Size(90, 30)
        Me.btnimprimir.TabIndex = 1
        Me.btnimprimir.Text = "&Imprimir"
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(782, 400)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(90, 30)
        Me.btncerrar.TabIndex = 2
        Me.btncerrar.Text = "&Cerrar"
        '
        'frmlistadoOC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 442)
        Me.Controls.Add(Me.btncerrar)
        Me.Controls.Add(Me.btnimprimir)
        Me.Controls.Add(Me.dgvlistado)
        Me.Name = "frmlistadoOC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ordenes de Compra"
        CType(Me.dgvlistado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvlistado As DataGridView
    Friend WithEvents btnimprimir As Button
    Friend WithEvents btncerrar As Button
End Class
