<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCierreCaja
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.datagrid1 = New System.Windows.Forms.DataGridView()
        Me.btnconsulta = New System.Windows.Forms.Button()
        Me.cbocaja = New System.Windows.Forms.ComboBox()
        Me.dtfechaliquida = New System.Windows.Forms.DateTimePicker()
        Me.btnimprimir = New System.Windows.Forms.Button()
        Me.btncerrarcaja = New System.Windows.Forms.Button()
        Me.btnexportaex = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.dtfechaopera = New System.Windows.Forms.DateTimePicker()
        Me.rbtfechaliquida = New System.Windows.Forms.RadioButton()
        Me.rbtfechaopera = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtfechaliquidafin = New System.Windows.Forms.DateTimePicker()
        Me.dtfechaoperafin = New System.Windows.Forms.DateTimePicker()
        Me.txtsaldo = New System.Windows.Forms.TextBox()
        Me.txtingreso = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtegreso = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(954, 462)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Importe al Cierre :  S/."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(375, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Caja Origen"
        '
        'datagrid1
        '
        Me.datagrid1.AllowUserToAddRows = False
        Me.datagrid1.AllowUserToDeleteRows = False
        Me.datagrid1.AllowUserToOrderColumns = True
        Me.datagrid1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.datagrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagrid1.Location = New System.Drawing.Point(7, 61)
        Me.datagrid1.Name = "datagrid1"
        Me.datagrid1.ReadOnly = True
        Me.datagrid1.Size = New System.Drawing.Size(1145, 380)
        Me.datagrid1.TabIndex = 25
        '
        'btnconsulta
        '
        Me.btnconsulta.Location = New System.Drawing.Point(624, 21)
        Me.btnconsulta.Name = "btnconsulta"
        Me.btnconsulta.Size = New System.Drawing.Size(75, 23)
        Me.btnconsulta.TabIndex = 24
        Me.btnconsulta.Text = "&Consulta"
        Me.btnconsulta.UseVisualStyleBackColor = True
        '
        'cbocaja
        '
        Me.cbocaja.FormattingEnabled = True
        Me.cbocaja.Location = New System.Drawing.Point(377, 22)
        Me.cbocaja.Name = "cbocaja"
        Me.cbocaja.Size = New System.Drawing.Size(231, 21)
        Me.cbocaja.TabIndex = 23
        '
        'dtfechaliquida
        '
        Me.dtfechaliquida.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechaliquida.Location = New System.Drawing.Point(115, 11)
        Me.dtfechaliquida.Name = "dtfechaliquida"
        Me.dtfechaliquida.Size = New System.Drawing.Size(95, 20)
        Me.dtfechaliquida.TabIndex = 21
        '
        'btnimprimir
        '
        Me.btnimprimir.Location = New System.Drawing.Point(834, 21)
        Me.btnimprimir.Name = "btnimprimir"
        Me.btnimprimir.Size = New System.Drawing.Size(75, 23)
        Me.btnimprimir.TabIndex = 31
        Me.btnimprimir.Text = "&Imprimir"
        Me.btnimprimir.UseVisualStyleBackColor = True
        '
        'btncerrarcaja
        '
        Me.btncerrarcaja.Location = New System.Drawing.Point(722, 21)
        Me.btncerrarcaja.Name = "btncerrarcaja"
        Me.btncerrarcaja.Size = New System.Drawing.Size(89, 23)
        Me.btncerrarcaja.TabIndex = 33
        Me.btncerrarcaja.Text = "C&errar Caja"
        Me.btncerrarcaja.UseVisualStyleBackColor = True
        '
        'btnexportaex
        '
        Me.btnexportaex.Location = New System.Drawing.Point(932, 21)
        Me.btnexportaex.Name = "btnexportaex"
        Me.btnexportaex.Size = New System.Drawing.Size(117, 23)
        Me.btnexportaex.TabIndex = 35
        Me.btnexportaex.Text = "&Exportar Excel"
        Me.btnexportaex.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btncerrar.ForeColor = System.Drawing.Color.Red
        Me.btncerrar.Location = New System.Drawing.Point(1072, 21)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(75, 23)
        Me.btncerrar.TabIndex = 36
        Me.btncerrar.Text = "&Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'dtfechaopera
        '
        Me.dtfechaopera.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechaopera.Location = New System.Drawing.Point(115, 37)
        Me.dtfechaopera.Name = "dtfechaopera"
        Me.dtfechaopera.Size = New System.Drawing.Size(95, 20)
        Me.dtfechaopera.TabIndex = 39
        '
        'rbtfechaliquida
        '
        Me.rbtfechaliquida.AutoSize = True
        Me.rbtfechaliquida.Location = New System.Drawing.Point(5, 12)
        Me.rbtfechaliquida.Name = "rbtfechaliquida"
        Me.rbtfechaliquida.Size = New System.Drawing.Size(112, 17)
        Me.rbtfechaliquida.TabIndex = 40
        Me.rbtfechaliquida.TabStop = True
        Me.rbtfechaliquida.Text = "Fecha Liquidación"
        Me.rbtfechaliquida.UseVisualStyleBackColor = True
        '
        'rbtfechaopera
        '
        Me.rbtfechaopera.AutoSize = True
        Me.rbtfechaopera.Location = New System.Drawing.Point(5, 37)
        Me.rbtfechaopera.Name = "rbtfechaopera"
        Me.rbtfechaopera.Size = New System.Drawing.Size(107, 17)
        Me.rbtfechaopera.TabIndex = 41
        Me.rbtfechaopera.TabStop = True
        Me.rbtfechaopera.Text = "Fecha Operación"
        Me.rbtfechaopera.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtfechaliquidafin)
        Me.GroupBox1.Controls.Add(Me.dtfechaoperafin)
        Me.GroupBox1.Controls.Add(Me.dtfechaliquida)
        Me.GroupBox1.Controls.Add(Me.rbtfechaopera)
        Me.GroupBox1.Controls.Add(Me.dtfechaopera)
        Me.GroupBox1.Controls.Add(Me.rbtfechaliquida)
        Me.GroupBox1.Location = New System.Drawing.Point(13, -2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(317, 59)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        '
        'dtfechaliquidafin
        '
        Me.dtfechaliquidafin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechaliquidafin.Location = New System.Drawing.Point(215, 11)
        Me.dtfechaliquidafin.Name = "dtfechaliquidafin"
        Me.dtfechaliquidafin.Size = New System.Drawing.Size(95, 20)
        Me.dtfechaliquidafin.TabIndex = 42
        '
        'dtfechaoperafin
        '
        Me.dtfechaoperafin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechaoperafin.Location = New System.Drawing.Point(215, 37)
        Me.dtfechaoperafin.Name = "dtfechaoperafin"
        Me.dtfechaoperafin.Size = New System.Drawing.Size(95, 20)
        Me.dtfechaoperafin.TabIndex = 43
        '
        'txtsaldo
        '
        Me.txtsaldo.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.txtsaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsaldo.Location = New System.Drawing.Point(1066, 458)
        Me.txtsaldo.Name = "txtsaldo"
        Me.txtsaldo.Size = New System.Drawing.Size(85, 21)
        Me.txtsaldo.TabIndex = 43
        Me.txtsaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtingreso
        '
        Me.txtingreso.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.txtingreso.Enabled = False
        Me.txtingreso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtingreso.Location = New System.Drawing.Point(408, 458)
        Me.txtingreso.Name = "txtingreso"
        Me.txtingreso.Size = New System.Drawing.Size(85, 21)
        Me.txtingreso.TabIndex = 45
        Me.txtingreso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(314, 462)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "INGRESOS :  S/."
        '
        'txtegreso
        '
        Me.txtegreso.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.txtegreso.Enabled = False
        Me.txtegreso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtegreso.Location = New System.Drawing.Point(737, 458)
        Me.txtegreso.Name = "txtegreso"
        Me.txtegreso.Size = New System.Drawing.Size(85, 21)
        Me.txtegreso.TabIndex = 47
        Me.txtegreso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(649, 462)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "EGRESOS :  S/."
        '
        'FrmCierreCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1168, 491)
        Me.Controls.Add(Me.txtegreso)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtingreso)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtsaldo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btncerrar)
        Me.Controls.Add(Me.btnexportaex)
        Me.Controls.Add(Me.btncerrarcaja)
        Me.Controls.Add(Me.btnimprimir)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.datagrid1)
        Me.Controls.Add(Me.btnconsulta)
        Me.Controls.Add(Me.cbocaja)
        Me.Name = "FrmCierreCaja"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cierre Diario"
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents datagrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnconsulta As System.Windows.Forms.Button
    Friend WithEvents cbocaja As System.Windows.Forms.ComboBox
    Friend WithEvents dtfechaliquida As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnimprimir As System.Windows.Forms.Button
    Friend WithEvents btncerrarcaja As System.Windows.Forms.Button
    Friend WithEvents btnexportaex As System.Windows.Forms.Button
    Friend WithEvents btncerrar As System.Windows.Forms.Button
    Friend WithEvents dtfechaopera As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbtfechaliquida As System.Windows.Forms.RadioButton
    Friend WithEvents rbtfechaopera As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtsaldo As System.Windows.Forms.TextBox
    Friend WithEvents txtingreso As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtegreso As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtfechaliquidafin As DateTimePicker
    Friend WithEvents dtfechaoperafin As DateTimePicker
End Class
