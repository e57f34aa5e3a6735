<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJalarcoti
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
        Me.dgvpedidos = New System.Windows.Forms.DataGridView()
        Me.dgvdtpedidos = New System.Windows.Forms.DataGridView()
        Me.btnmostrar = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.txtdato = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ped_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Monto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IncluyeIgv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvpedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvdtpedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvpedidos
        '
        Me.dgvpedidos.AllowUserToAddRows = False
        Me.dgvpedidos.AllowUserToDeleteRows = False
        Me.dgvpedidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvpedidos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ped_id, Me.Cliente, Me.Monto, Me.IncluyeIgv})
        Me.dgvpedidos.Location = New System.Drawing.Point(3, 37)
        Me.dgvpedidos.Name = "dgvpedidos"
        Me.dgvpedidos.ReadOnly = True
        Me.dgvpedidos.RowHeadersVisible = False
        Me.dgvpedidos.Size = New System.Drawing.Size(353, 529)
        Me.dgvpedidos.TabIndex = 0
        '
        'dgvdtpedidos
        '
        Me.dgvdtpedidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvdtpedidos.Location = New System.Drawing.Point(362, 37)
        Me.dgvdtpedidos.Name = "dgvdtpedidos"
        Me.dgvdtpedidos.Size = New System.Drawing.Size(440, 529)
        Me.dgvdtpedidos.TabIndex = 1
        '
        'btnmostrar
        '
        Me.btnmostrar.Location = New System.Drawing.Point(362, 9)
        Me.btnmostrar.Name = "btnmostrar"
        Me.btnmostrar.Size = New System.Drawing.Size(105, 25)
        Me.btnmostrar.TabIndex = 2
        Me.btnmostrar.Text = "Mostrar Ultimos 50"
        Me.btnmostrar.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(749, 8)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(53, 23)
        Me.btncerrar.TabIndex = 3
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'txtdato
        '
        Me.txtdato.Location = New System.Drawing.Point(3, 12)
        Me.txtdato.Name = "txtdato"
        Me.txtdato.Size = New System.Drawing.Size(353, 20)
        Me.txtdato.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(0, -2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Ingrese el Nombre del Cliente"
        '
        'ped_id
        '
        Me.ped_id.HeaderText = "ped_id"
        Me.ped_id.MinimumWidth = 2
        Me.ped_id.Name = "ped_id"
        Me.ped_id.ReadOnly = True
        Me.ped_id.Width = 2
        '
        'Cliente
        '
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        Me.Cliente.Width = 250
        '
        'Monto
        '
        Me.Monto.HeaderText = "Monto"
        Me.Monto.Name = "Monto"
        Me.Monto.ReadOnly = True
        Me.Monto.Width = 80
        '
        'IncluyeIgv
        '
        Me.IncluyeIgv.HeaderText = "incIGV"
        Me.IncluyeIgv.MinimumWidth = 2
        Me.IncluyeIgv.Name = "IncluyeIgv"
        Me.IncluyeIgv.ReadOnly = True
        Me.IncluyeIgv.Width = 2
        '
        'frmJalarcoti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(807, 568)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtdato)
        Me.Controls.Add(Me.btncerrar)
        Me.Controls.Add(Me.btnmostrar)
        Me.Controls.Add(Me.dgvdtpedidos)
        Me.Controls.Add(Me.dgvpedidos)
        Me.Name = "frmJalarcoti"
        Me.Text = "frmJalarcoti"
        CType(Me.dgvpedidos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvdtpedidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvpedidos As DataGridView
    Friend WithEvents dgvdtpedidos As DataGridView
    Friend WithEvents btnmostrar As Button
    Friend WithEvents btncerrar As Button
    Friend WithEvents txtdato As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ped_id As DataGridViewTextBoxColumn
    Friend WithEvents Cliente As DataGridViewTextBoxColumn
    Friend WithEvents Monto As DataGridViewTextBoxColumn
    Friend WithEvents IncluyeIgv As DataGridViewTextBoxColumn
End Class
