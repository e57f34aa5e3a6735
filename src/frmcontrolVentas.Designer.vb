<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmcontrolVentas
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DtFEcha = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnverventas = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnventas = New System.Windows.Forms.Button()
        Me.btncobrar = New System.Windows.Forms.Button()
        Me.btngenguia = New System.Windows.Forms.Button()
        Me.btnliquidacion = New System.Windows.Forms.Button()
        Me.btnventascaja = New System.Windows.Forms.Button()
        Me.btnanular = New System.Windows.Forms.Button()
        Me.btneliminar = New System.Windows.Forms.Button()
        Me.DGSunat = New System.Windows.Forms.DataGridView()
        Me.btnventaelectronica = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.BtnNotaCredito = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGSunat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DtFEcha
        '
        Me.DtFEcha.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.DtFEcha.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtFEcha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtFEcha.Location = New System.Drawing.Point(4, 27)
        Me.DtFEcha.Margin = New System.Windows.Forms.Padding(4)
        Me.DtFEcha.Name = "DtFEcha"
        Me.DtFEcha.Size = New System.Drawing.Size(160, 26)
        Me.DtFEcha.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 7)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Fecha de Ventas :"
        '
        'btnverventas
        '
        Me.btnverventas.Location = New System.Drawing.Point(163, 27)
        Me.btnverventas.Margin = New System.Windows.Forms.Padding(4)
        Me.btnverventas.Name = "btnverventas"
        Me.btnverventas.Size = New System.Drawing.Size(52, 29)
        Me.btnverventas.TabIndex = 0
        Me.btnverventas.Text = "VER"
        Me.btnverventas.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 87)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1538, 685)
        Me.DataGridView1.TabIndex = 1
        '
        'btnventas
        '
        Me.btnventas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnventas.Location = New System.Drawing.Point(356, 13)
        Me.btnventas.Margin = New System.Windows.Forms.Padding(4)
        Me.btnventas.Name = "btnventas"
        Me.btnventas.Size = New System.Drawing.Size(110, 50)
        Me.btnventas.TabIndex = 2
        Me.btnventas.Text = "Venta Coorporativa"
        Me.btnventas.UseVisualStyleBackColor = True
        '
        'btncobrar
        '
        Me.btncobrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncobrar.Location = New System.Drawing.Point(879, 12)
        Me.btncobrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncobrar.Name = "btncobrar"
        Me.btncobrar.Size = New System.Drawing.Size(126, 50)
        Me.btncobrar.TabIndex = 4
        Me.btncobrar.Text = "Registrar pago"
        Me.btncobrar.UseVisualStyleBackColor = True
        '
        'btngenguia
        '
        Me.btngenguia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btngenguia.Location = New System.Drawing.Point(608, 13)
        Me.btngenguia.Margin = New System.Windows.Forms.Padding(4)
        Me.btngenguia.Name = "btngenguia"
        Me.btngenguia.Size = New System.Drawing.Size(118, 50)
        Me.btngenguia.TabIndex = 5
        Me.btngenguia.Text = "Generar Guia"
        Me.btngenguia.UseVisualStyleBackColor = True
        '
        'btnliquidacion
        '
        Me.btnliquidacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnliquidacion.Location = New System.Drawing.Point(1346, 12)
        Me.btnliquidacion.Margin = New System.Windows.Forms.Padding(4)
        Me.btnliquidacion.Name = "btnliquidacion"
        Me.btnliquidacion.Size = New System.Drawing.Size(110, 50)
        Me.btnliquidacion.TabIndex = 6
        Me.btnliquidacion.Text = "Liquidacion"
        Me.btnliquidacion.UseVisualStyleBackColor = True
        '
        'btnventascaja
        '
        Me.btnventascaja.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnventascaja.Location = New System.Drawing.Point(246, 13)
        Me.btnventascaja.Margin = New System.Windows.Forms.Padding(4)
        Me.btnventascaja.Name = "btnventascaja"
        Me.btnventascaja.Size = New System.Drawing.Size(102, 50)
        Me.btnventascaja.TabIndex = 8
        Me.btnventascaja.Text = "Proformar"
        Me.btnventascaja.UseVisualStyleBackColor = True
        '
        'btnanular
        '
        Me.btnanular.Location = New System.Drawing.Point(747, 13)
        Me.btnanular.Margin = New System.Windows.Forms.Padding(4)
        Me.btnanular.Name = "btnanular"
        Me.btnanular.Size = New System.Drawing.Size(109, 50)
        Me.btnanular.TabIndex = 9
        Me.btnanular.Text = "Anular Proforma"
        Me.btnanular.UseVisualStyleBackColor = True
        '
        'btneliminar
        '
        Me.btneliminar.Location = New System.Drawing.Point(1034, 12)
        Me.btneliminar.Margin = New System.Windows.Forms.Padding(4)
        Me.btneliminar.Name = "btneliminar"
        Me.btneliminar.Size = New System.Drawing.Size(147, 50)
        Me.btneliminar.TabIndex = 10
        Me.btneliminar.Text = "Anular / Dar de Baja"
        Me.btneliminar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btneliminar.UseVisualStyleBackColor = True
        '
        'DGSunat
        '
        Me.DGSunat.AllowUserToAddRows = False
        Me.DGSunat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGSunat.Location = New System.Drawing.Point(1421, 610)
        Me.DGSunat.Margin = New System.Windows.Forms.Padding(4)
        Me.DGSunat.Name = "DGSunat"
        Me.DGSunat.ReadOnly = True
        Me.DGSunat.RowHeadersWidth = 51
        Me.DGSunat.Size = New System.Drawing.Size(35, 28)
        Me.DGSunat.TabIndex = 12
        Me.DGSunat.Visible = False
        '
        'btnventaelectronica
        '
        Me.btnventaelectronica.Location = New System.Drawing.Point(474, 13)
        Me.btnventaelectronica.Margin = New System.Windows.Forms.Padding(4)
        Me.btnventaelectronica.Name = "btnventaelectronica"
        Me.btnventaelectronica.Size = New System.Drawing.Size(126, 50)
        Me.btnventaelectronica.TabIndex = 13
        Me.btnventaelectronica.Text = "Venta Electronica"
        Me.btnventaelectronica.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btncerrar)
        Me.Panel1.Controls.Add(Me.btnverventas)
        Me.Panel1.Controls.Add(Me.BtnNotaCredito)
        Me.Panel1.Controls.Add(Me.btneliminar)
        Me.Panel1.Controls.Add(Me.btnventaelectronica)
        Me.Panel1.Controls.Add(Me.btnanular)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btngenguia)
        Me.Panel1.Controls.Add(Me.btnventascaja)
        Me.Panel1.Controls.Add(Me.DtFEcha)
        Me.Panel1.Controls.Add(Me.btnventas)
        Me.Panel1.Controls.Add(Me.btnliquidacion)
        Me.Panel1.Controls.Add(Me.btncobrar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1538, 87)
        Me.Panel1.TabIndex = 14
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.Color.Red
        Me.btncerrar.Dock = System.Windows.Forms.DockStyle.Right
        Me.btncerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncerrar.ForeColor = System.Drawing.Color.White
        Me.btncerrar.Location = New System.Drawing.Point(1463, 0)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(75, 87)
        Me.btncerrar.TabIndex = 14
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'BtnNotaCredito
        '
        Me.BtnNotaCredito.Location = New System.Drawing.Point(1191, 12)
        Me.BtnNotaCredito.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnNotaCredito.Name = "BtnNotaCredito"
        Me.BtnNotaCredito.Size = New System.Drawing.Size(147, 50)
        Me.BtnNotaCredito.TabIndex = 10
        Me.BtnNotaCredito.Text = "Nota de Credito"
        Me.BtnNotaCredito.UseVisualStyleBackColor = True
        '
        'frmcontrolVentas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.ClientSize = New System.Drawing.Size(1538, 772)
        Me.ControlBox = False
        Me.Controls.Add(Me.DGSunat)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmcontrolVentas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CONTROL DE VENTAS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGSunat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DtFEcha As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents btnverventas As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents btnventas As Button
    Friend WithEvents btncobrar As Button
    Friend WithEvents btngenguia As Button
    Friend WithEvents btnliquidacion As Button
    Friend WithEvents btnventascaja As Button
    Friend WithEvents btnanular As Button
    Friend WithEvents btneliminar As Button
    Friend WithEvents DGSunat As DataGridView
    Friend WithEvents btnventaelectronica As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btncerrar As Button
    Friend WithEvents BtnNotaCredito As Button
End Class
