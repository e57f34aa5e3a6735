<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConsultaGastoxRendir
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
        Me.txtsaldo = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtfechainiliquida = New System.Windows.Forms.DateTimePicker()
        Me.rbtliquida = New System.Windows.Forms.RadioButton()
        Me.dtfechafinliquida = New System.Windows.Forms.DateTimePicker()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnexportaex = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.datagrid1 = New System.Windows.Forms.DataGridView()
        Me.btnconsulta = New System.Windows.Forms.Button()
        Me.cbocaja = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkliquidado = New System.Windows.Forms.CheckBox()
        Me.chkpendiente = New System.Windows.Forms.CheckBox()
        Me.chktodascajas = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtsaldo
        '
        Me.txtsaldo.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.txtsaldo.Enabled = False
        Me.txtsaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsaldo.Location = New System.Drawing.Point(1061, 455)
        Me.txtsaldo.Name = "txtsaldo"
        Me.txtsaldo.Size = New System.Drawing.Size(85, 21)
        Me.txtsaldo.TabIndex = 47
        Me.txtsaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtfechainiliquida)
        Me.GroupBox1.Controls.Add(Me.rbtliquida)
        Me.GroupBox1.Controls.Add(Me.dtfechafinliquida)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(338, 72)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(159, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Hasta"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Desde"
        '
        'dtfechainiliquida
        '
        Me.dtfechainiliquida.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechainiliquida.Location = New System.Drawing.Point(44, 28)
        Me.dtfechainiliquida.Name = "dtfechainiliquida"
        Me.dtfechainiliquida.Size = New System.Drawing.Size(111, 20)
        Me.dtfechainiliquida.TabIndex = 4
        '
        'rbtliquida
        '
        Me.rbtliquida.AutoSize = True
        Me.rbtliquida.Checked = True
        Me.rbtliquida.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.rbtliquida.Location = New System.Drawing.Point(10, 9)
        Me.rbtliquida.Name = "rbtliquida"
        Me.rbtliquida.Size = New System.Drawing.Size(89, 17)
        Me.rbtliquida.TabIndex = 17
        Me.rbtliquida.TabStop = True
        Me.rbtliquida.Text = "Fecha Abono"
        Me.rbtliquida.UseVisualStyleBackColor = True
        '
        'dtfechafinliquida
        '
        Me.dtfechafinliquida.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechafinliquida.Location = New System.Drawing.Point(196, 28)
        Me.dtfechafinliquida.Name = "dtfechafinliquida"
        Me.dtfechafinliquida.Size = New System.Drawing.Size(111, 20)
        Me.dtfechafinliquida.TabIndex = 5
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btncerrar.ForeColor = System.Drawing.Color.Red
        Me.btncerrar.Location = New System.Drawing.Point(1064, 27)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(75, 23)
        Me.btncerrar.TabIndex = 45
        Me.btncerrar.Text = "&Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'btnexportaex
        '
        Me.btnexportaex.Location = New System.Drawing.Point(874, 27)
        Me.btnexportaex.Name = "btnexportaex"
        Me.btnexportaex.Size = New System.Drawing.Size(117, 23)
        Me.btnexportaex.TabIndex = 44
        Me.btnexportaex.Text = "&Exportar Excel"
        Me.btnexportaex.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(970, 459)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Saldo Final :   S/."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(351, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Caja Origen"
        '
        'datagrid1
        '
        Me.datagrid1.AllowUserToAddRows = False
        Me.datagrid1.AllowUserToDeleteRows = False
        Me.datagrid1.AllowUserToOrderColumns = True
        Me.datagrid1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.datagrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagrid1.Location = New System.Drawing.Point(1, 78)
        Me.datagrid1.Name = "datagrid1"
        Me.datagrid1.ReadOnly = True
        Me.datagrid1.Size = New System.Drawing.Size(1145, 362)
        Me.datagrid1.TabIndex = 41
        '
        'btnconsulta
        '
        Me.btnconsulta.Location = New System.Drawing.Point(590, 27)
        Me.btnconsulta.Name = "btnconsulta"
        Me.btnconsulta.Size = New System.Drawing.Size(75, 23)
        Me.btnconsulta.TabIndex = 40
        Me.btnconsulta.Text = "&Consulta"
        Me.btnconsulta.UseVisualStyleBackColor = True
        '
        'cbocaja
        '
        Me.cbocaja.FormattingEnabled = True
        Me.cbocaja.Location = New System.Drawing.Point(348, 28)
        Me.cbocaja.Name = "cbocaja"
        Me.cbocaja.Size = New System.Drawing.Size(231, 21)
        Me.cbocaja.TabIndex = 39
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkliquidado)
        Me.GroupBox2.Controls.Add(Me.chkpendiente)
        Me.GroupBox2.Location = New System.Drawing.Point(695, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(111, 67)
        Me.GroupBox2.TabIndex = 49
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Estado Liquidacion"
        '
        'chkliquidado
        '
        Me.chkliquidado.AutoSize = True
        Me.chkliquidado.Location = New System.Drawing.Point(17, 41)
        Me.chkliquidado.Name = "chkliquidado"
        Me.chkliquidado.Size = New System.Drawing.Size(72, 17)
        Me.chkliquidado.TabIndex = 1
        Me.chkliquidado.Text = "Liquidado"
        Me.chkliquidado.UseVisualStyleBackColor = True
        '
        'chkpendiente
        '
        Me.chkpendiente.AutoSize = True
        Me.chkpendiente.Location = New System.Drawing.Point(17, 18)
        Me.chkpendiente.Name = "chkpendiente"
        Me.chkpendiente.Size = New System.Drawing.Size(74, 17)
        Me.chkpendiente.TabIndex = 0
        Me.chkpendiente.Text = "Pendiente"
        Me.chkpendiente.UseVisualStyleBackColor = True
        '
        'chktodascajas
        '
        Me.chktodascajas.AutoSize = True
        Me.chktodascajas.Location = New System.Drawing.Point(349, 51)
        Me.chktodascajas.Name = "chktodascajas"
        Me.chktodascajas.Size = New System.Drawing.Size(101, 17)
        Me.chktodascajas.TabIndex = 50
        Me.chktodascajas.Text = "Todas las Cajas"
        Me.chktodascajas.UseVisualStyleBackColor = True
        '
        'FrmConsultaGastoxRendir
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1154, 481)
        Me.Controls.Add(Me.chktodascajas)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtsaldo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btncerrar)
        Me.Controls.Add(Me.btnexportaex)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.datagrid1)
        Me.Controls.Add(Me.btnconsulta)
        Me.Controls.Add(Me.cbocaja)
        Me.Name = "FrmConsultaGastoxRendir"
        Me.Text = "Consulta de Gastos por Rendir"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtsaldo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtfechainiliquida As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbtliquida As System.Windows.Forms.RadioButton
    Friend WithEvents dtfechafinliquida As System.Windows.Forms.DateTimePicker
    Friend WithEvents btncerrar As System.Windows.Forms.Button
    Friend WithEvents btnexportaex As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents datagrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnconsulta As System.Windows.Forms.Button
    Friend WithEvents cbocaja As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkliquidado As System.Windows.Forms.CheckBox
    Friend WithEvents chkpendiente As System.Windows.Forms.CheckBox
    Friend WithEvents chktodascajas As System.Windows.Forms.CheckBox
End Class
