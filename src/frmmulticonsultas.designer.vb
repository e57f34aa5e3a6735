<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmmulticonsultas
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtsaldo = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtfechainiopera = New System.Windows.Forms.DateTimePicker()
        Me.rbtopera = New System.Windows.Forms.RadioButton()
        Me.dtfechafinopera = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtfechainiliquida = New System.Windows.Forms.DateTimePicker()
        Me.rbtliquida = New System.Windows.Forms.RadioButton()
        Me.dtfechafinliquida = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnexportaex = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.datagrid1 = New System.Windows.Forms.DataGridView()
        Me.btnconsulta = New System.Windows.Forms.Button()
        Me.cbocaja = New System.Windows.Forms.ComboBox()
        Me.cboingreso = New System.Windows.Forms.ComboBox()
        Me.cboegreso = New System.Windows.Forms.ComboBox()
        Me.cbosubtipos = New System.Windows.Forms.ComboBox()
        Me.cbodocumentos = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdbigual = New System.Windows.Forms.RadioButton()
        Me.rdbmenor = New System.Windows.Forms.RadioButton()
        Me.rdbmayor = New System.Windows.Forms.RadioButton()
        Me.txtmonto = New System.Windows.Forms.TextBox()
        Me.chkcaja = New System.Windows.Forms.CheckBox()
        Me.chkingreso = New System.Windows.Forms.CheckBox()
        Me.chkegreso = New System.Windows.Forms.CheckBox()
        Me.chksubtipo = New System.Windows.Forms.CheckBox()
        Me.chkdocumento = New System.Windows.Forms.CheckBox()
        Me.chkrazon = New System.Windows.Forms.CheckBox()
        Me.cborazon = New System.Windows.Forms.ComboBox()
        Me.ChkClase = New System.Windows.Forms.CheckBox()
        Me.CboClase = New System.Windows.Forms.ComboBox()
        Me.chkcede = New System.Windows.Forms.CheckBox()
        Me.cbocede = New System.Windows.Forms.ComboBox()
        Me.chkliquidadas = New System.Windows.Forms.CheckBox()
        Me.chkpendientes = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtsaldo
        '
        Me.txtsaldo.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.txtsaldo.Enabled = False
        Me.txtsaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsaldo.Location = New System.Drawing.Point(1269, 602)
        Me.txtsaldo.Name = "txtsaldo"
        Me.txtsaldo.Size = New System.Drawing.Size(85, 21)
        Me.txtsaldo.TabIndex = 46
        Me.txtsaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.GroupBox1.Location = New System.Drawing.Point(4, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(286, 89)
        Me.GroupBox1.TabIndex = 45
        Me.GroupBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(144, 28)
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
        Me.dtfechainiopera.Size = New System.Drawing.Size(97, 20)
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
        Me.dtfechafinopera.Location = New System.Drawing.Point(182, 63)
        Me.dtfechafinopera.Name = "dtfechafinopera"
        Me.dtfechafinopera.Size = New System.Drawing.Size(94, 20)
        Me.dtfechafinopera.TabIndex = 19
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
        'dtfechainiliquida
        '
        Me.dtfechainiliquida.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechainiliquida.Location = New System.Drawing.Point(44, 24)
        Me.dtfechainiliquida.Name = "dtfechainiliquida"
        Me.dtfechainiliquida.Size = New System.Drawing.Size(98, 20)
        Me.dtfechainiliquida.TabIndex = 4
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
        'dtfechafinliquida
        '
        Me.dtfechafinliquida.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechafinliquida.Location = New System.Drawing.Point(181, 24)
        Me.dtfechafinliquida.Name = "dtfechafinliquida"
        Me.dtfechafinliquida.Size = New System.Drawing.Size(95, 20)
        Me.dtfechafinliquida.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(144, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Hasta"
        '
        'btnexportaex
        '
        Me.btnexportaex.Location = New System.Drawing.Point(1269, 51)
        Me.btnexportaex.Name = "btnexportaex"
        Me.btnexportaex.Size = New System.Drawing.Size(92, 23)
        Me.btnexportaex.TabIndex = 44
        Me.btnexportaex.Text = "&Exportar Excel"
        Me.btnexportaex.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1178, 606)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Saldo Final :   S/."
        '
        'datagrid1
        '
        Me.datagrid1.AllowUserToAddRows = False
        Me.datagrid1.AllowUserToDeleteRows = False
        Me.datagrid1.AllowUserToOrderColumns = True
        Me.datagrid1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.datagrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagrid1.Location = New System.Drawing.Point(5, 92)
        Me.datagrid1.Name = "datagrid1"
        Me.datagrid1.ReadOnly = True
        Me.datagrid1.Size = New System.Drawing.Size(1353, 504)
        Me.datagrid1.TabIndex = 40
        '
        'btnconsulta
        '
        Me.btnconsulta.Location = New System.Drawing.Point(1269, 18)
        Me.btnconsulta.Name = "btnconsulta"
        Me.btnconsulta.Size = New System.Drawing.Size(89, 23)
        Me.btnconsulta.TabIndex = 39
        Me.btnconsulta.Text = "&Consulta"
        Me.btnconsulta.UseVisualStyleBackColor = True
        '
        'cbocaja
        '
        Me.cbocaja.Enabled = False
        Me.cbocaja.FormattingEnabled = True
        Me.cbocaja.Items.AddRange(New Object() {"Todos"})
        Me.cbocaja.Location = New System.Drawing.Point(298, 22)
        Me.cbocaja.Name = "cbocaja"
        Me.cbocaja.Size = New System.Drawing.Size(160, 21)
        Me.cbocaja.TabIndex = 38
        Me.cbocaja.Text = "Todos"
        '
        'cboingreso
        '
        Me.cboingreso.Enabled = False
        Me.cboingreso.FormattingEnabled = True
        Me.cboingreso.Items.AddRange(New Object() {"Ingreso", "Egreso", "Transferencia"})
        Me.cboingreso.Location = New System.Drawing.Point(464, 22)
        Me.cboingreso.Name = "cboingreso"
        Me.cboingreso.Size = New System.Drawing.Size(160, 21)
        Me.cboingreso.TabIndex = 47
        Me.cboingreso.Text = "Todos"
        '
        'cboegreso
        '
        Me.cboegreso.Enabled = False
        Me.cboegreso.FormattingEnabled = True
        Me.cboegreso.Items.AddRange(New Object() {"Ingreso", "Egreso", "Transferencia"})
        Me.cboegreso.Location = New System.Drawing.Point(464, 64)
        Me.cboegreso.Name = "cboegreso"
        Me.cboegreso.Size = New System.Drawing.Size(160, 21)
        Me.cboegreso.TabIndex = 49
        Me.cboegreso.Text = "Todos"
        '
        'cbosubtipos
        '
        Me.cbosubtipos.Enabled = False
        Me.cbosubtipos.FormattingEnabled = True
        Me.cbosubtipos.Items.AddRange(New Object() {"Ingreso", "Egreso", "Transferencia"})
        Me.cbosubtipos.Location = New System.Drawing.Point(298, 64)
        Me.cbosubtipos.Name = "cbosubtipos"
        Me.cbosubtipos.Size = New System.Drawing.Size(160, 21)
        Me.cbosubtipos.TabIndex = 51
        Me.cbosubtipos.Text = "Todos"
        '
        'cbodocumentos
        '
        Me.cbodocumentos.Enabled = False
        Me.cbodocumentos.FormattingEnabled = True
        Me.cbodocumentos.Items.AddRange(New Object() {"Ingreso", "Egreso", "Transferencia"})
        Me.cbodocumentos.Location = New System.Drawing.Point(630, 22)
        Me.cbodocumentos.Name = "cbodocumentos"
        Me.cbodocumentos.Size = New System.Drawing.Size(160, 21)
        Me.cbodocumentos.TabIndex = 53
        Me.cbodocumentos.Text = "Todos"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdbigual)
        Me.GroupBox2.Controls.Add(Me.rdbmenor)
        Me.GroupBox2.Controls.Add(Me.rdbmayor)
        Me.GroupBox2.Controls.Add(Me.txtmonto)
        Me.GroupBox2.Location = New System.Drawing.Point(1122, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(140, 71)
        Me.GroupBox2.TabIndex = 55
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Importe"
        '
        'rdbigual
        '
        Me.rdbigual.AutoSize = True
        Me.rdbigual.Location = New System.Drawing.Point(7, 47)
        Me.rdbigual.Name = "rdbigual"
        Me.rdbigual.Size = New System.Drawing.Size(60, 17)
        Me.rdbigual.TabIndex = 3
        Me.rdbigual.Text = "Igual a:"
        Me.rdbigual.UseVisualStyleBackColor = True
        '
        'rdbmenor
        '
        Me.rdbmenor.AutoSize = True
        Me.rdbmenor.Location = New System.Drawing.Point(7, 30)
        Me.rdbmenor.Name = "rdbmenor"
        Me.rdbmenor.Size = New System.Drawing.Size(78, 17)
        Me.rdbmenor.TabIndex = 2
        Me.rdbmenor.Text = "Menores a:"
        Me.rdbmenor.UseVisualStyleBackColor = True
        '
        'rdbmayor
        '
        Me.rdbmayor.AutoSize = True
        Me.rdbmayor.Checked = True
        Me.rdbmayor.Location = New System.Drawing.Point(7, 12)
        Me.rdbmayor.Name = "rdbmayor"
        Me.rdbmayor.Size = New System.Drawing.Size(77, 17)
        Me.rdbmayor.TabIndex = 1
        Me.rdbmayor.TabStop = True
        Me.rdbmayor.Text = "Mayores a:"
        Me.rdbmayor.UseVisualStyleBackColor = True
        '
        'txtmonto
        '
        Me.txtmonto.Location = New System.Drawing.Point(85, 28)
        Me.txtmonto.Name = "txtmonto"
        Me.txtmonto.Size = New System.Drawing.Size(46, 20)
        Me.txtmonto.TabIndex = 0
        Me.txtmonto.Text = "0"
        '
        'chkcaja
        '
        Me.chkcaja.AutoSize = True
        Me.chkcaja.Location = New System.Drawing.Point(298, 3)
        Me.chkcaja.Name = "chkcaja"
        Me.chkcaja.Size = New System.Drawing.Size(81, 17)
        Me.chkcaja.TabIndex = 56
        Me.chkcaja.Text = "Caja Origen"
        Me.chkcaja.UseVisualStyleBackColor = True
        '
        'chkingreso
        '
        Me.chkingreso.AutoSize = True
        Me.chkingreso.Location = New System.Drawing.Point(464, 3)
        Me.chkingreso.Name = "chkingreso"
        Me.chkingreso.Size = New System.Drawing.Size(61, 17)
        Me.chkingreso.TabIndex = 57
        Me.chkingreso.Text = "Ingreso"
        Me.chkingreso.UseVisualStyleBackColor = True
        '
        'chkegreso
        '
        Me.chkegreso.AutoSize = True
        Me.chkegreso.Location = New System.Drawing.Point(464, 45)
        Me.chkegreso.Name = "chkegreso"
        Me.chkegreso.Size = New System.Drawing.Size(59, 17)
        Me.chkegreso.TabIndex = 58
        Me.chkegreso.Text = "Egreso"
        Me.chkegreso.UseVisualStyleBackColor = True
        '
        'chksubtipo
        '
        Me.chksubtipo.AutoSize = True
        Me.chksubtipo.Location = New System.Drawing.Point(298, 45)
        Me.chksubtipo.Name = "chksubtipo"
        Me.chksubtipo.Size = New System.Drawing.Size(69, 17)
        Me.chksubtipo.TabIndex = 59
        Me.chksubtipo.Text = "Sub Tipo"
        Me.chksubtipo.UseVisualStyleBackColor = True
        '
        'chkdocumento
        '
        Me.chkdocumento.AutoSize = True
        Me.chkdocumento.Location = New System.Drawing.Point(630, 3)
        Me.chkdocumento.Name = "chkdocumento"
        Me.chkdocumento.Size = New System.Drawing.Size(81, 17)
        Me.chkdocumento.TabIndex = 60
        Me.chkdocumento.Text = "Documento"
        Me.chkdocumento.UseVisualStyleBackColor = True
        '
        'chkrazon
        '
        Me.chkrazon.AutoSize = True
        Me.chkrazon.Location = New System.Drawing.Point(630, 45)
        Me.chkrazon.Name = "chkrazon"
        Me.chkrazon.Size = New System.Drawing.Size(89, 17)
        Me.chkrazon.TabIndex = 62
        Me.chkrazon.Text = "Razon Social"
        Me.chkrazon.UseVisualStyleBackColor = True
        '
        'cborazon
        '
        Me.cborazon.Enabled = False
        Me.cborazon.FormattingEnabled = True
        Me.cborazon.Items.AddRange(New Object() {"Ingreso", "Egreso", "Transferencia"})
        Me.cborazon.Location = New System.Drawing.Point(630, 64)
        Me.cborazon.Name = "cborazon"
        Me.cborazon.Size = New System.Drawing.Size(160, 21)
        Me.cborazon.TabIndex = 61
        Me.cborazon.Text = "Todos"
        '
        'ChkClase
        '
        Me.ChkClase.AutoSize = True
        Me.ChkClase.Location = New System.Drawing.Point(796, 45)
        Me.ChkClase.Name = "ChkClase"
        Me.ChkClase.Size = New System.Drawing.Size(52, 17)
        Me.ChkClase.TabIndex = 66
        Me.ChkClase.Text = "Clase"
        Me.ChkClase.UseVisualStyleBackColor = True
        '
        'CboClase
        '
        Me.CboClase.Enabled = False
        Me.CboClase.FormattingEnabled = True
        Me.CboClase.Items.AddRange(New Object() {"Ingreso", "Egreso", "Transferencia"})
        Me.CboClase.Location = New System.Drawing.Point(796, 64)
        Me.CboClase.Name = "CboClase"
        Me.CboClase.Size = New System.Drawing.Size(160, 21)
        Me.CboClase.TabIndex = 65
        Me.CboClase.Text = "Todos"
        '
        'chkcede
        '
        Me.chkcede.AutoSize = True
        Me.chkcede.Location = New System.Drawing.Point(796, 3)
        Me.chkcede.Name = "chkcede"
        Me.chkcede.Size = New System.Drawing.Size(51, 17)
        Me.chkcede.TabIndex = 64
        Me.chkcede.Text = "Sede"
        Me.chkcede.UseVisualStyleBackColor = True
        '
        'cbocede
        '
        Me.cbocede.Enabled = False
        Me.cbocede.FormattingEnabled = True
        Me.cbocede.Location = New System.Drawing.Point(796, 22)
        Me.cbocede.Name = "cbocede"
        Me.cbocede.Size = New System.Drawing.Size(160, 21)
        Me.cbocede.TabIndex = 63
        Me.cbocede.Text = "Todos"
        '
        'chkliquidadas
        '
        Me.chkliquidadas.AutoSize = True
        Me.chkliquidadas.Location = New System.Drawing.Point(14, 48)
        Me.chkliquidadas.Name = "chkliquidadas"
        Me.chkliquidadas.Size = New System.Drawing.Size(77, 17)
        Me.chkliquidadas.TabIndex = 68
        Me.chkliquidadas.Text = "Liquidadas"
        Me.chkliquidadas.UseVisualStyleBackColor = True
        '
        'chkpendientes
        '
        Me.chkpendientes.AutoSize = True
        Me.chkpendientes.Location = New System.Drawing.Point(13, 19)
        Me.chkpendientes.Name = "chkpendientes"
        Me.chkpendientes.Size = New System.Drawing.Size(79, 17)
        Me.chkpendientes.TabIndex = 67
        Me.chkpendientes.Text = "Pendientes"
        Me.chkpendientes.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkliquidadas)
        Me.GroupBox3.Controls.Add(Me.chkpendientes)
        Me.GroupBox3.Location = New System.Drawing.Point(962, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(104, 79)
        Me.GroupBox3.TabIndex = 69
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "A Rendir"
        '
        'frmmulticonsultas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 628)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ChkClase)
        Me.Controls.Add(Me.CboClase)
        Me.Controls.Add(Me.chkcede)
        Me.Controls.Add(Me.cbocede)
        Me.Controls.Add(Me.chkrazon)
        Me.Controls.Add(Me.cborazon)
        Me.Controls.Add(Me.chkdocumento)
        Me.Controls.Add(Me.chksubtipo)
        Me.Controls.Add(Me.chkegreso)
        Me.Controls.Add(Me.chkingreso)
        Me.Controls.Add(Me.chkcaja)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cbodocumentos)
        Me.Controls.Add(Me.cbosubtipos)
        Me.Controls.Add(Me.cboegreso)
        Me.Controls.Add(Me.cboingreso)
        Me.Controls.Add(Me.txtsaldo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnexportaex)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.datagrid1)
        Me.Controls.Add(Me.btnconsulta)
        Me.Controls.Add(Me.cbocaja)
        Me.Name = "frmmulticonsultas"
        Me.Text = "MultiConsultas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtsaldo As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents dtfechainiopera As DateTimePicker
    Friend WithEvents rbtopera As RadioButton
    Friend WithEvents dtfechafinopera As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents dtfechainiliquida As DateTimePicker
    Friend WithEvents rbtliquida As RadioButton
    Friend WithEvents dtfechafinliquida As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents btnexportaex As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents datagrid1 As DataGridView
    Friend WithEvents btnconsulta As Button
    Friend WithEvents cbocaja As ComboBox
    Friend WithEvents cboingreso As ComboBox
    Friend WithEvents cboegreso As ComboBox
    Friend WithEvents cbosubtipos As ComboBox
    Friend WithEvents cbodocumentos As ComboBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents rdbigual As RadioButton
    Friend WithEvents rdbmenor As RadioButton
    Friend WithEvents rdbmayor As RadioButton
    Friend WithEvents txtmonto As TextBox
    Friend WithEvents chkcaja As CheckBox
    Friend WithEvents chkingreso As CheckBox
    Friend WithEvents chkegreso As CheckBox
    Friend WithEvents chksubtipo As CheckBox
    Friend WithEvents chkdocumento As CheckBox
    Friend WithEvents chkrazon As CheckBox
    Friend WithEvents cborazon As ComboBox
    Friend WithEvents ChkClase As CheckBox
    Friend WithEvents CboClase As ComboBox
    Friend WithEvents chkcede As CheckBox
    Friend WithEvents cbocede As ComboBox
    Friend WithEvents chkliquidadas As CheckBox
    Friend WithEvents chkpendientes As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
End Class
