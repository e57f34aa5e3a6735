<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConsultaCaja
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
        Me.dtfechainiliquida = New System.Windows.Forms.DateTimePicker()
        Me.dtfechafinliquida = New System.Windows.Forms.DateTimePicker()
        Me.cbocaja = New System.Windows.Forms.ComboBox()
        Me.btnconsulta = New System.Windows.Forms.Button()
        Me.datagrid1 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnexportaex = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtfechainiopera = New System.Windows.Forms.DateTimePicker()
        Me.rbtopera = New System.Windows.Forms.RadioButton()
        Me.dtfechafinopera = New System.Windows.Forms.DateTimePicker()
        Me.rbtliquida = New System.Windows.Forms.RadioButton()
        Me.txtsaldo = New System.Windows.Forms.TextBox()
        Me.btnpersonal = New System.Windows.Forms.Button()
        Me.TxtEgreso = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtIngreso = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtSalAnt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtfechainiliquida
        '
        Me.dtfechainiliquida.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechainiliquida.Location = New System.Drawing.Point(44, 24)
        Me.dtfechainiliquida.Name = "dtfechainiliquida"
        Me.dtfechainiliquida.Size = New System.Drawing.Size(111, 20)
        Me.dtfechainiliquida.TabIndex = 4
        '
        'dtfechafinliquida
        '
        Me.dtfechafinliquida.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechafinliquida.Location = New System.Drawing.Point(196, 24)
        Me.dtfechafinliquida.Name = "dtfechafinliquida"
        Me.dtfechafinliquida.Size = New System.Drawing.Size(111, 20)
        Me.dtfechafinliquida.TabIndex = 5
        '
        'cbocaja
        '
        Me.cbocaja.FormattingEnabled = True
        Me.cbocaja.Location = New System.Drawing.Point(359, 35)
        Me.cbocaja.Name = "cbocaja"
        Me.cbocaja.Size = New System.Drawing.Size(231, 21)
        Me.cbocaja.TabIndex = 12
        '
        'btnconsulta
        '
        Me.btnconsulta.Location = New System.Drawing.Point(601, 34)
        Me.btnconsulta.Name = "btnconsulta"
        Me.btnconsulta.Size = New System.Drawing.Size(75, 23)
        Me.btnconsulta.TabIndex = 13
        Me.btnconsulta.Text = "&Consulta"
        Me.btnconsulta.UseVisualStyleBackColor = True
        '
        'datagrid1
        '
        Me.datagrid1.AllowUserToAddRows = False
        Me.datagrid1.AllowUserToDeleteRows = False
        Me.datagrid1.AllowUserToOrderColumns = True
        Me.datagrid1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.datagrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagrid1.Location = New System.Drawing.Point(12, 93)
        Me.datagrid1.Name = "datagrid1"
        Me.datagrid1.ReadOnly = True
        Me.datagrid1.RowHeadersVisible = False
        Me.datagrid1.Size = New System.Drawing.Size(1145, 345)
        Me.datagrid1.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Desde"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(159, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Hasta"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(356, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Caja Origen"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(921, 457)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 17)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Saldo Final S/"
        '
        'btnexportaex
        '
        Me.btnexportaex.Location = New System.Drawing.Point(937, 34)
        Me.btnexportaex.Name = "btnexportaex"
        Me.btnexportaex.Size = New System.Drawing.Size(117, 23)
        Me.btnexportaex.TabIndex = 34
        Me.btnexportaex.Text = "&Exportar Excel"
        Me.btnexportaex.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btncerrar.ForeColor = System.Drawing.Color.Red
        Me.btncerrar.Location = New System.Drawing.Point(1076, 34)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(75, 23)
        Me.btncerrar.TabIndex = 35
        Me.btncerrar.Text = "&Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.dtfechainiopera)
        Me.GroupBox1.Controls.Add(Me.rbtopera)
        Me.GroupBox1.Controls.Add(Me.dtfechafinopera)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtfechainiliquida)
        Me.GroupBox1.Controls.Add(Me.rbtliquida)
        Me.GroupBox1.Controls.Add(Me.dtfechafinliquida)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, -2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(338, 89)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(159, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Hasta"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Desde"
        '
        'dtfechainiopera
        '
        Me.dtfechainiopera.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechainiopera.Location = New System.Drawing.Point(45, 63)
        Me.dtfechainiopera.Name = "dtfechainiopera"
        Me.dtfechainiopera.Size = New System.Drawing.Size(111, 20)
        Me.dtfechainiopera.TabIndex = 18
        '
        'rbtopera
        '
        Me.rbtopera.AutoSize = True
        Me.rbtopera.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.rbtopera.Location = New System.Drawing.Point(6, 48)
        Me.rbtopera.Name = "rbtopera"
        Me.rbtopera.Size = New System.Drawing.Size(93, 17)
        Me.rbtopera.TabIndex = 22
        Me.rbtopera.Text = "Por Operación"
        Me.rbtopera.UseVisualStyleBackColor = True
        '
        'dtfechafinopera
        '
        Me.dtfechafinopera.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechafinopera.Location = New System.Drawing.Point(197, 63)
        Me.dtfechafinopera.Name = "dtfechafinopera"
        Me.dtfechafinopera.Size = New System.Drawing.Size(111, 20)
        Me.dtfechafinopera.TabIndex = 19
        '
        'rbtliquida
        '
        Me.rbtliquida.AutoSize = True
        Me.rbtliquida.Checked = True
        Me.rbtliquida.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.rbtliquida.Location = New System.Drawing.Point(6, 8)
        Me.rbtliquida.Name = "rbtliquida"
        Me.rbtliquida.Size = New System.Drawing.Size(98, 17)
        Me.rbtliquida.TabIndex = 17
        Me.rbtliquida.TabStop = True
        Me.rbtliquida.Text = "Por Liquidacion"
        Me.rbtliquida.UseVisualStyleBackColor = True
        '
        'txtsaldo
        '
        Me.txtsaldo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtsaldo.Enabled = False
        Me.txtsaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsaldo.Location = New System.Drawing.Point(1032, 453)
        Me.txtsaldo.Name = "txtsaldo"
        Me.txtsaldo.Size = New System.Drawing.Size(120, 24)
        Me.txtsaldo.TabIndex = 37
        Me.txtsaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnpersonal
        '
        Me.btnpersonal.Location = New System.Drawing.Point(740, 35)
        Me.btnpersonal.Name = "btnpersonal"
        Me.btnpersonal.Size = New System.Drawing.Size(117, 23)
        Me.btnpersonal.TabIndex = 38
        Me.btnpersonal.Text = "&Personalizado"
        Me.btnpersonal.UseVisualStyleBackColor = True
        '
        'TxtEgreso
        '
        Me.TxtEgreso.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtEgreso.Enabled = False
        Me.TxtEgreso.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEgreso.Location = New System.Drawing.Point(783, 453)
        Me.TxtEgreso.Name = "TxtEgreso"
        Me.TxtEgreso.Size = New System.Drawing.Size(120, 24)
        Me.TxtEgreso.TabIndex = 40
        Me.TxtEgreso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(702, 457)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 17)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Egreso S/"
        '
        'TxtIngreso
        '
        Me.TxtIngreso.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtIngreso.Enabled = False
        Me.TxtIngreso.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIngreso.Location = New System.Drawing.Point(568, 453)
        Me.TxtIngreso.Name = "TxtIngreso"
        Me.TxtIngreso.Size = New System.Drawing.Size(120, 24)
        Me.TxtIngreso.TabIndex = 42
        Me.TxtIngreso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(485, 457)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 17)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Ingreso S/"
        '
        'TxtSalAnt
        '
        Me.TxtSalAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtSalAnt.Enabled = False
        Me.TxtSalAnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSalAnt.Location = New System.Drawing.Point(347, 453)
        Me.TxtSalAnt.Name = "TxtSalAnt"
        Me.TxtSalAnt.Size = New System.Drawing.Size(120, 24)
        Me.TxtSalAnt.TabIndex = 44
        Me.TxtSalAnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(208, 457)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(137, 17)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "Saldo Anterior S/."
        '
        'FrmConsultaCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1168, 491)
        Me.Controls.Add(Me.TxtSalAnt)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtIngreso)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtEgreso)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnpersonal)
        Me.Controls.Add(Me.txtsaldo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btncerrar)
        Me.Controls.Add(Me.btnexportaex)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.datagrid1)
        Me.Controls.Add(Me.btnconsulta)
        Me.Controls.Add(Me.cbocaja)
        Me.Name = "FrmConsultaCaja"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta General"
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtfechainiliquida As DateTimePicker
    Friend WithEvents dtfechafinliquida As DateTimePicker
    Friend WithEvents cbocaja As ComboBox
    Friend WithEvents btnconsulta As Button
    Friend WithEvents datagrid1 As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents btnexportaex As Button
    Friend WithEvents btncerrar As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbtliquida As RadioButton
    Friend WithEvents Label6 As Label
    Friend WithEvents dtfechainiopera As DateTimePicker
    Friend WithEvents rbtopera As RadioButton
    Friend WithEvents dtfechafinopera As DateTimePicker
    Friend WithEvents Label7 As Label
    Friend WithEvents txtsaldo As TextBox
    Friend WithEvents btnpersonal As Button
    Friend WithEvents TxtEgreso As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TxtIngreso As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TxtSalAnt As TextBox
    Friend WithEvents Label9 As Label
End Class
