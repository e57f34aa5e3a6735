Partial Class FRMRegistroVentas
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtven_id = New System.Windows.Forms.Label()
        Me.grupoCredito = New System.Windows.Forms.GroupBox()
        Me.optCreditoCD = New System.Windows.Forms.RadioButton()
        Me.optcreditoCR = New System.Windows.Forms.RadioButton()
        Me.optcreditoN = New System.Windows.Forms.RadioButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.dtfechavcto = New System.Windows.Forms.DateTimePicker()
        Me.txtserie = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.optsinigv = New System.Windows.Forms.RadioButton()
        Me.optconigv = New System.Windows.Forms.RadioButton()
        Me.cbocpagnombre = New System.Windows.Forms.ComboBox()
        Me.txtGuia = New System.Windows.Forms.TextBox()
        Me.txtven_coti_id = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtclidireccion = New System.Windows.Forms.TextBox()
        Me.cboclinombre = New System.Windows.Forms.ComboBox()
        Me.txtclidoc = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbodocnombre = New System.Windows.Forms.ComboBox()
        Me.dtpfecha = New System.Windows.Forms.DateTimePicker()
        Me.txtoc = New System.Windows.Forms.TextBox()
        Me.txtnumdoc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboestnombre = New System.Windows.Forms.ComboBox()
        Me.cboepagnombre = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnlimpiar = New System.Windows.Forms.Button()
        Me.btnagregar = New System.Windows.Forms.Button()
        Me.chbartprecioventamayor = New System.Windows.Forms.CheckBox()
        Me.txtvenimporte = New System.Windows.Forms.TextBox()
        Me.txtvencant = New System.Windows.Forms.TextBox()
        Me.txtartstock = New System.Windows.Forms.TextBox()
        Me.txtPreciov = New System.Windows.Forms.TextBox()
        Me.txtartprecioventamayor = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtartprecioventa = New System.Windows.Forms.TextBox()
        Me.txtartnombre = New System.Windows.Forms.TextBox()
        Me.txtart_id = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblmensaje = New System.Windows.Forms.Label()
        Me.btnfacturarNubefact = New System.Windows.Forms.Button()
        Me.btn = New System.Windows.Forms.Button()
        Me.btnrecalcular = New System.Windows.Forms.Button()
        Me.btnconfirmar = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnimprimir = New System.Windows.Forms.Button()
        Me.btngenerarguia = New System.Windows.Forms.Button()
        Me.btngenerarpago = New System.Windows.Forms.Button()
        Me.btnbuscar = New System.Windows.Forms.Button()
        Me.btneliminar = New System.Windows.Forms.Button()
        Me.btnmodificar = New System.Windows.Forms.Button()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.btnnuevo = New System.Windows.Forms.Button()
        Me.btnfacturaDet = New System.Windows.Forms.Button()
        Me.btnFacturarOBS = New System.Windows.Forms.Button()
        Me.btnfacturar = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Inv_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Art_nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vent_cant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Art_precioventa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ven_monto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgsunat = New System.Windows.Forms.DataGridView()
        Me.dgsunatitems = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtvenmonto = New System.Windows.Forms.TextBox()
        Me.txtcomentario = New System.Windows.Forms.TextBox()
        Me.txtvensubmonto = New System.Windows.Forms.TextBox()
        Me.txtvenigv = New System.Windows.Forms.TextBox()
        Me.txtusunombre = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtarea = New System.Windows.Forms.TextBox()
        Me.txtvenmontoletras = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.grupoCredito.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgsunat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgsunatitems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtven_id)
        Me.GroupBox1.Controls.Add(Me.grupoCredito)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.dtfechavcto)
        Me.GroupBox1.Controls.Add(Me.txtserie)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.optsinigv)
        Me.GroupBox1.Controls.Add(Me.optconigv)
        Me.GroupBox1.Controls.Add(Me.cbocpagnombre)
        Me.GroupBox1.Controls.Add(Me.txtGuia)
        Me.GroupBox1.Controls.Add(Me.txtven_coti_id)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtclidireccion)
        Me.GroupBox1.Controls.Add(Me.cboclinombre)
        Me.GroupBox1.Controls.Add(Me.txtclidoc)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cbodocnombre)
        Me.GroupBox1.Controls.Add(Me.dtpfecha)
        Me.GroupBox1.Controls.Add(Me.txtoc)
        Me.GroupBox1.Controls.Add(Me.txtnumdoc)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, -4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1203, 160)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'txtven_id
        '
        Me.txtven_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtven_id.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtven_id.Location = New System.Drawing.Point(1025, 10)
        Me.txtven_id.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtven_id.Name = "txtven_id"
        Me.txtven_id.Size = New System.Drawing.Size(112, 26)
        Me.txtven_id.TabIndex = 36
        Me.txtven_id.Text = "00000000"
        Me.txtven_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grupoCredito
        '
        Me.grupoCredito.Controls.Add(Me.optCreditoCD)
        Me.grupoCredito.Controls.Add(Me.optcreditoCR)
        Me.grupoCredito.Controls.Add(Me.optcreditoN)
        Me.grupoCredito.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.grupoCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grupoCredito.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grupoCredito.Location = New System.Drawing.Point(797, 102)
        Me.grupoCredito.Margin = New System.Windows.Forms.Padding(4)
        Me.grupoCredito.Name = "grupoCredito"
        Me.grupoCredito.Padding = New System.Windows.Forms.Padding(4)
        Me.grupoCredito.Size = New System.Drawing.Size(405, 58)
        Me.grupoCredito.TabIndex = 22
        Me.grupoCredito.TabStop = False
        Me.grupoCredito.Text = "Adicionales"
        '
        'optCreditoCD
        '
        Me.optCreditoCD.AutoSize = True
        Me.optCreditoCD.Location = New System.Drawing.Point(105, 27)
        Me.optCreditoCD.Margin = New System.Windows.Forms.Padding(4)
        Me.optCreditoCD.Name = "optCreditoCD"
        Me.optCreditoCD.Size = New System.Drawing.Size(111, 22)
        Me.optCreditoCD.TabIndex = 2
        Me.optCreditoCD.Text = "Detracción"
        Me.optCreditoCD.UseVisualStyleBackColor = True
        '
        'optcreditoCR
        '
        Me.optcreditoCR.AutoSize = True
        Me.optcreditoCR.Location = New System.Drawing.Point(256, 27)
        Me.optcreditoCR.Margin = New System.Windows.Forms.Padding(4)
        Me.optcreditoCR.Name = "optcreditoCR"
        Me.optcreditoCR.Size = New System.Drawing.Size(105, 22)
        Me.optcreditoCR.TabIndex = 1
        Me.optcreditoCR.Text = "Retención"
        Me.optcreditoCR.UseVisualStyleBackColor = True
        '
        'optcreditoN
        '
        Me.optcreditoN.AutoSize = True
        Me.optcreditoN.Checked = True
        Me.optcreditoN.Location = New System.Drawing.Point(9, 25)
        Me.optcreditoN.Margin = New System.Windows.Forms.Padding(4)
        Me.optcreditoN.Name = "optcreditoN"
        Me.optcreditoN.Size = New System.Drawing.Size(84, 22)
        Me.optcreditoN.TabIndex = 0
        Me.optcreditoN.TabStop = True
        Me.optcreditoN.Text = "Normal"
        Me.optcreditoN.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(440, 74)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(99, 18)
        Me.Label30.TabIndex = 35
        Me.Label30.Text = "DIRECCION :"
        '
        'dtfechavcto
        '
        Me.dtfechavcto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechavcto.Location = New System.Drawing.Point(252, 26)
        Me.dtfechavcto.Margin = New System.Windows.Forms.Padding(4)
        Me.dtfechavcto.Name = "dtfechavcto"
        Me.dtfechavcto.Size = New System.Drawing.Size(135, 24)
        Me.dtfechavcto.TabIndex = 33
        Me.dtfechavcto.Value = New Date(1900, 1, 24, 0, 0, 0, 0)
        '
        'txtserie
        '
        Me.txtserie.Location = New System.Drawing.Point(113, 80)
        Me.txtserie.Margin = New System.Windows.Forms.Padding(4)
        Me.txtserie.Name = "txtserie"
        Me.txtserie.Size = New System.Drawing.Size(57, 24)
        Me.txtserie.TabIndex = 28
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(17, 132)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(83, 18)
        Me.Label23.TabIndex = 32
        Me.Label23.Text = "Condicion :"
        '
        'optsinigv
        '
        Me.optsinigv.AutoSize = True
        Me.optsinigv.Location = New System.Drawing.Point(232, 132)
        Me.optsinigv.Margin = New System.Windows.Forms.Padding(4)
        Me.optsinigv.Name = "optsinigv"
        Me.optsinigv.Size = New System.Drawing.Size(118, 22)
        Me.optsinigv.TabIndex = 31
        Me.optsinigv.TabStop = True
        Me.optsinigv.Text = "No Inluye IVG"
        Me.optsinigv.UseVisualStyleBackColor = True
        '
        'optconigv
        '
        Me.optconigv.AutoSize = True
        Me.optconigv.Checked = True
        Me.optconigv.Location = New System.Drawing.Point(116, 132)
        Me.optconigv.Margin = New System.Windows.Forms.Padding(4)
        Me.optconigv.Name = "optconigv"
        Me.optconigv.Size = New System.Drawing.Size(102, 22)
        Me.optconigv.TabIndex = 30
        Me.optconigv.TabStop = True
        Me.optconigv.Text = "Incluye IGV"
        Me.optconigv.UseVisualStyleBackColor = True
        '
        'cbocpagnombre
        '
        Me.cbocpagnombre.FormattingEnabled = True
        Me.cbocpagnombre.Location = New System.Drawing.Point(612, 124)
        Me.cbocpagnombre.Margin = New System.Windows.Forms.Padding(4)
        Me.cbocpagnombre.Name = "cbocpagnombre"
        Me.cbocpagnombre.Size = New System.Drawing.Size(171, 26)
        Me.cbocpagnombre.TabIndex = 25
        '
        'txtGuia
        '
        Me.txtGuia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGuia.Location = New System.Drawing.Point(533, 127)
        Me.txtGuia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGuia.Name = "txtGuia"
        Me.txtGuia.Size = New System.Drawing.Size(71, 24)
        Me.txtGuia.TabIndex = 23
        '
        'txtven_coti_id
        '
        Me.txtven_coti_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtven_coti_id.Location = New System.Drawing.Point(437, 127)
        Me.txtven_coti_id.Margin = New System.Windows.Forms.Padding(4)
        Me.txtven_coti_id.Name = "txtven_coti_id"
        Me.txtven_coti_id.Size = New System.Drawing.Size(92, 24)
        Me.txtven_coti_id.TabIndex = 23
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1160, 39)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(35, 28)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(529, 106)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(72, 18)
        Me.Label27.TabIndex = 17
        Me.Label27.Text = "Nro. Guia"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(433, 105)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 18)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Nro. Coti :"
        '
        'txtclidireccion
        '
        Me.txtclidireccion.Location = New System.Drawing.Point(579, 70)
        Me.txtclidireccion.Margin = New System.Windows.Forms.Padding(4)
        Me.txtclidireccion.Name = "txtclidireccion"
        Me.txtclidireccion.Size = New System.Drawing.Size(553, 24)
        Me.txtclidireccion.TabIndex = 16
        '
        'cboclinombre
        '
        Me.cboclinombre.FormattingEnabled = True
        Me.cboclinombre.Location = New System.Drawing.Point(580, 39)
        Me.cboclinombre.Margin = New System.Windows.Forms.Padding(4)
        Me.cboclinombre.Name = "cboclinombre"
        Me.cboclinombre.Size = New System.Drawing.Size(552, 26)
        Me.cboclinombre.TabIndex = 15
        '
        'txtclidoc
        '
        Me.txtclidoc.Location = New System.Drawing.Point(445, 42)
        Me.txtclidoc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtclidoc.Name = "txtclidoc"
        Me.txtclidoc.Size = New System.Drawing.Size(132, 24)
        Me.txtclidoc.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(597, 21)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 18)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "CLIENTE :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(440, 23)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 18)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "DNI/RUC :"
        '
        'cbodocnombre
        '
        Me.cbodocnombre.FormattingEnabled = True
        Me.cbodocnombre.Location = New System.Drawing.Point(113, 50)
        Me.cbodocnombre.Margin = New System.Windows.Forms.Padding(4)
        Me.cbodocnombre.Name = "cbodocnombre"
        Me.cbodocnombre.Size = New System.Drawing.Size(273, 26)
        Me.cbodocnombre.TabIndex = 11
        '
        'dtpfecha
        '
        Me.dtpfecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpfecha.Location = New System.Drawing.Point(113, 25)
        Me.dtpfecha.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpfecha.Name = "dtpfecha"
        Me.dtpfecha.Size = New System.Drawing.Size(129, 24)
        Me.dtpfecha.TabIndex = 10
        '
        'txtoc
        '
        Me.txtoc.Location = New System.Drawing.Point(113, 106)
        Me.txtoc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtoc.Name = "txtoc"
        Me.txtoc.Size = New System.Drawing.Size(273, 24)
        Me.txtoc.TabIndex = 9
        '
        'txtnumdoc
        '
        Me.txtnumdoc.Location = New System.Drawing.Point(175, 80)
        Me.txtnumdoc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtnumdoc.Name = "txtnumdoc"
        Me.txtnumdoc.Size = New System.Drawing.Size(212, 24)
        Me.txtnumdoc.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(64, 103)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 18)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "O/C :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(33, 76)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 18)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Nro. Doc :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 48)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 18)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Tipo de DOC :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(112, 5)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 18)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Fecha :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(929, 11)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 18)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Venta Nº :"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(248, 5)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(83, 18)
        Me.Label28.TabIndex = 34
        Me.Label28.Text = "Fecha Vcto"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(608, 103)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 18)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Tipo de Venta :"
        '
        'cboestnombre
        '
        Me.cboestnombre.FormattingEnabled = True
        Me.cboestnombre.Location = New System.Drawing.Point(573, 91)
        Me.cboestnombre.Margin = New System.Windows.Forms.Padding(4)
        Me.cboestnombre.Name = "cboestnombre"
        Me.cboestnombre.Size = New System.Drawing.Size(169, 28)
        Me.cboestnombre.TabIndex = 27
        '
        'cboepagnombre
        '
        Me.cboepagnombre.FormattingEnabled = True
        Me.cboepagnombre.Location = New System.Drawing.Point(573, 37)
        Me.cboepagnombre.Margin = New System.Windows.Forms.Padding(4)
        Me.cboepagnombre.Name = "cboepagnombre"
        Me.cboepagnombre.Size = New System.Drawing.Size(169, 28)
        Me.cboepagnombre.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(572, 70)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 20)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Estado :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(569, 12)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(137, 20)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Estado de Pago :"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.btnlimpiar)
        Me.GroupBox2.Controls.Add(Me.btnagregar)
        Me.GroupBox2.Controls.Add(Me.chbartprecioventamayor)
        Me.GroupBox2.Controls.Add(Me.txtvenimporte)
        Me.GroupBox2.Controls.Add(Me.txtvencant)
        Me.GroupBox2.Controls.Add(Me.txtartstock)
        Me.GroupBox2.Controls.Add(Me.txtPreciov)
        Me.GroupBox2.Controls.Add(Me.txtartprecioventamayor)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtartprecioventa)
        Me.GroupBox2.Controls.Add(Me.txtartnombre)
        Me.GroupBox2.Controls.Add(Me.txtart_id)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 159)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(1203, 59)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(727, 14)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 16)
        Me.Label26.TabIndex = 24
        Me.Label26.Text = "P/Venta"
        '
        'btnlimpiar
        '
        Me.btnlimpiar.Location = New System.Drawing.Point(1119, 23)
        Me.btnlimpiar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnlimpiar.Name = "btnlimpiar"
        Me.btnlimpiar.Size = New System.Drawing.Size(76, 38)
        Me.btnlimpiar.TabIndex = 23
        Me.btnlimpiar.Text = "limpiar"
        Me.btnlimpiar.UseVisualStyleBackColor = True
        '
        'btnagregar
        '
        Me.btnagregar.Location = New System.Drawing.Point(1069, 32)
        Me.btnagregar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnagregar.Name = "btnagregar"
        Me.btnagregar.Size = New System.Drawing.Size(41, 28)
        Me.btnagregar.TabIndex = 22
        Me.btnagregar.Text = "+"
        Me.btnagregar.UseVisualStyleBackColor = True
        '
        'chbartprecioventamayor
        '
        Me.chbartprecioventamayor.AutoSize = True
        Me.chbartprecioventamayor.Location = New System.Drawing.Point(1021, 14)
        Me.chbartprecioventamayor.Margin = New System.Windows.Forms.Padding(4)
        Me.chbartprecioventamayor.Name = "chbartprecioventamayor"
        Me.chbartprecioventamayor.Size = New System.Drawing.Size(80, 20)
        Me.chbartprecioventamayor.TabIndex = 16
        Me.chbartprecioventamayor.Text = "V/Mayor"
        Me.chbartprecioventamayor.UseVisualStyleBackColor = True
        '
        'txtvenimporte
        '
        Me.txtvenimporte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvenimporte.Location = New System.Drawing.Point(919, 36)
        Me.txtvenimporte.Margin = New System.Windows.Forms.Padding(4)
        Me.txtvenimporte.Name = "txtvenimporte"
        Me.txtvenimporte.Size = New System.Drawing.Size(90, 22)
        Me.txtvenimporte.TabIndex = 15
        '
        'txtvencant
        '
        Me.txtvencant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvencant.Location = New System.Drawing.Point(861, 36)
        Me.txtvencant.Margin = New System.Windows.Forms.Padding(4)
        Me.txtvencant.Name = "txtvencant"
        Me.txtvencant.Size = New System.Drawing.Size(49, 22)
        Me.txtvencant.TabIndex = 14
        '
        'txtartstock
        '
        Me.txtartstock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtartstock.Location = New System.Drawing.Point(800, 36)
        Me.txtartstock.Margin = New System.Windows.Forms.Padding(4)
        Me.txtartstock.Name = "txtartstock"
        Me.txtartstock.Size = New System.Drawing.Size(59, 22)
        Me.txtartstock.TabIndex = 13
        '
        'txtPreciov
        '
        Me.txtPreciov.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPreciov.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPreciov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreciov.Location = New System.Drawing.Point(727, 36)
        Me.txtPreciov.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPreciov.Name = "txtPreciov"
        Me.txtPreciov.Size = New System.Drawing.Size(70, 23)
        Me.txtPreciov.TabIndex = 12
        '
        'txtartprecioventamayor
        '
        Me.txtartprecioventamayor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtartprecioventamayor.Location = New System.Drawing.Point(655, 36)
        Me.txtartprecioventamayor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtartprecioventamayor.Name = "txtartprecioventamayor"
        Me.txtartprecioventamayor.Size = New System.Drawing.Size(70, 22)
        Me.txtartprecioventamayor.TabIndex = 12
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(916, 16)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 16)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Importe :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(860, 16)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 16)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Cant. :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(795, 17)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 16)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Stock :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(651, 16)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(37, 16)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "P/M :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(576, 15)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 16)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Precio :"
        '
        'txtartprecioventa
        '
        Me.txtartprecioventa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtartprecioventa.Location = New System.Drawing.Point(579, 36)
        Me.txtartprecioventa.Margin = New System.Windows.Forms.Padding(4)
        Me.txtartprecioventa.Name = "txtartprecioventa"
        Me.txtartprecioventa.Size = New System.Drawing.Size(81, 22)
        Me.txtartprecioventa.TabIndex = 5
        '
        'txtartnombre
        '
        Me.txtartnombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtartnombre.Location = New System.Drawing.Point(59, 36)
        Me.txtartnombre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtartnombre.Name = "txtartnombre"
        Me.txtartnombre.Size = New System.Drawing.Size(518, 22)
        Me.txtartnombre.TabIndex = 4
        '
        'txtart_id
        '
        Me.txtart_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtart_id.Location = New System.Drawing.Point(3, 36)
        Me.txtart_id.Margin = New System.Windows.Forms.Padding(4)
        Me.txtart_id.Name = "txtart_id"
        Me.txtart_id.Size = New System.Drawing.Size(57, 22)
        Me.txtart_id.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(267, 15)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 16)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Articulo :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 16)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(26, 16)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "ID :"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox4.Controls.Add(Me.lblmensaje)
        Me.GroupBox4.Controls.Add(Me.btnfacturarNubefact)
        Me.GroupBox4.Controls.Add(Me.btn)
        Me.GroupBox4.Controls.Add(Me.btnrecalcular)
        Me.GroupBox4.Controls.Add(Me.btnconfirmar)
        Me.GroupBox4.Controls.Add(Me.btncerrar)
        Me.GroupBox4.Controls.Add(Me.btnimprimir)
        Me.GroupBox4.Controls.Add(Me.btngenerarguia)
        Me.GroupBox4.Controls.Add(Me.btngenerarpago)
        Me.GroupBox4.Controls.Add(Me.btnbuscar)
        Me.GroupBox4.Controls.Add(Me.btneliminar)
        Me.GroupBox4.Controls.Add(Me.btnmodificar)
        Me.GroupBox4.Controls.Add(Me.btnguardar)
        Me.GroupBox4.Controls.Add(Me.btnnuevo)
        Me.GroupBox4.Location = New System.Drawing.Point(1216, 2)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(172, 682)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        '
        'lblmensaje
        '
        Me.lblmensaje.ForeColor = System.Drawing.Color.Red
        Me.lblmensaje.Location = New System.Drawing.Point(14, 313)
        Me.lblmensaje.Name = "lblmensaje"
        Me.lblmensaje.Size = New System.Drawing.Size(147, 47)
        Me.lblmensaje.TabIndex = 22
        Me.lblmensaje.Text = "****"
        '
        'btnfacturarNubefact
        '
        Me.btnfacturarNubefact.BackColor = System.Drawing.Color.Blue
        Me.btnfacturarNubefact.ForeColor = System.Drawing.Color.White
        Me.btnfacturarNubefact.Location = New System.Drawing.Point(8, 429)
        Me.btnfacturarNubefact.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnfacturarNubefact.Name = "btnfacturarNubefact"
        Me.btnfacturarNubefact.Size = New System.Drawing.Size(156, 47)
        Me.btnfacturarNubefact.TabIndex = 21
        Me.btnfacturarNubefact.Text = "Facturar Nubefact"
        Me.btnfacturarNubefact.UseVisualStyleBackColor = False
        '
        'btn
        '
        Me.btn.Location = New System.Drawing.Point(8, 270)
        Me.btn.Margin = New System.Windows.Forms.Padding(4)
        Me.btn.Name = "btn"
        Me.btn.Size = New System.Drawing.Size(155, 33)
        Me.btn.TabIndex = 18
        Me.btn.Text = "PDF"
        Me.btn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn.UseVisualStyleBackColor = True
        '
        'btnrecalcular
        '
        Me.btnrecalcular.Location = New System.Drawing.Point(9, 604)
        Me.btnrecalcular.Margin = New System.Windows.Forms.Padding(4)
        Me.btnrecalcular.Name = "btnrecalcular"
        Me.btnrecalcular.Size = New System.Drawing.Size(155, 32)
        Me.btnrecalcular.TabIndex = 17
        Me.btnrecalcular.Text = "Recalcular"
        Me.btnrecalcular.UseVisualStyleBackColor = True
        '
        'btnconfirmar
        '
        Me.btnconfirmar.Location = New System.Drawing.Point(6, 385)
        Me.btnconfirmar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnconfirmar.Name = "btnconfirmar"
        Me.btnconfirmar.Size = New System.Drawing.Size(155, 38)
        Me.btnconfirmar.TabIndex = 10
        Me.btnconfirmar.Text = "Confirmar"
        Me.btnconfirmar.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(8, 636)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(155, 38)
        Me.btncerrar.TabIndex = 9
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'btnimprimir
        '
        Me.btnimprimir.Location = New System.Drawing.Point(8, 524)
        Me.btnimprimir.Margin = New System.Windows.Forms.Padding(4)
        Me.btnimprimir.Name = "btnimprimir"
        Me.btnimprimir.Size = New System.Drawing.Size(155, 38)
        Me.btnimprimir.TabIndex = 8
        Me.btnimprimir.Text = "Imprimir"
        Me.btnimprimir.UseVisualStyleBackColor = True
        '
        'btngenerarguia
        '
        Me.btngenerarguia.Location = New System.Drawing.Point(9, 220)
        Me.btngenerarguia.Margin = New System.Windows.Forms.Padding(4)
        Me.btngenerarguia.Name = "btngenerarguia"
        Me.btngenerarguia.Size = New System.Drawing.Size(155, 38)
        Me.btngenerarguia.TabIndex = 7
        Me.btngenerarguia.Text = "Gen. Guia"
        Me.btngenerarguia.UseVisualStyleBackColor = True
        '
        'btngenerarpago
        '
        Me.btngenerarpago.Location = New System.Drawing.Point(9, 482)
        Me.btngenerarpago.Margin = New System.Windows.Forms.Padding(4)
        Me.btngenerarpago.Name = "btngenerarpago"
        Me.btngenerarpago.Size = New System.Drawing.Size(155, 38)
        Me.btngenerarpago.TabIndex = 6
        Me.btngenerarpago.Text = "Gen. Pago"
        Me.btngenerarpago.UseVisualStyleBackColor = True
        Me.btngenerarpago.Visible = False
        '
        'btnbuscar
        '
        Me.btnbuscar.Location = New System.Drawing.Point(8, 180)
        Me.btnbuscar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnbuscar.Name = "btnbuscar"
        Me.btnbuscar.Size = New System.Drawing.Size(155, 38)
        Me.btnbuscar.TabIndex = 5
        Me.btnbuscar.Text = "Buscar..."
        Me.btnbuscar.UseVisualStyleBackColor = True
        '
        'btneliminar
        '
        Me.btneliminar.Location = New System.Drawing.Point(9, 138)
        Me.btneliminar.Margin = New System.Windows.Forms.Padding(4)
        Me.btneliminar.Name = "btneliminar"
        Me.btneliminar.Size = New System.Drawing.Size(155, 38)
        Me.btneliminar.TabIndex = 3
        Me.btneliminar.Text = "Eliminar"
        Me.btneliminar.UseVisualStyleBackColor = True
        '
        'btnmodificar
        '
        Me.btnmodificar.Location = New System.Drawing.Point(9, 96)
        Me.btnmodificar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnmodificar.Name = "btnmodificar"
        Me.btnmodificar.Size = New System.Drawing.Size(155, 38)
        Me.btnmodificar.TabIndex = 2
        Me.btnmodificar.Text = "Modificar"
        Me.btnmodificar.UseVisualStyleBackColor = True
        '
        'btnguardar
        '
        Me.btnguardar.Location = New System.Drawing.Point(9, 55)
        Me.btnguardar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(155, 38)
        Me.btnguardar.TabIndex = 1
        Me.btnguardar.Text = "Guardar"
        Me.btnguardar.UseVisualStyleBackColor = True
        '
        'btnnuevo
        '
        Me.btnnuevo.Location = New System.Drawing.Point(9, 15)
        Me.btnnuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(155, 38)
        Me.btnnuevo.TabIndex = 0
        Me.btnnuevo.Text = "Nuevo"
        Me.btnnuevo.UseVisualStyleBackColor = True
        '
        'btnfacturaDet
        '
        Me.btnfacturaDet.Location = New System.Drawing.Point(1411, 437)
        Me.btnfacturaDet.Margin = New System.Windows.Forms.Padding(4)
        Me.btnfacturaDet.Name = "btnfacturaDet"
        Me.btnfacturaDet.Size = New System.Drawing.Size(107, 49)
        Me.btnfacturaDet.TabIndex = 20
        Me.btnfacturaDet.Text = "Facturar c/Detracción"
        Me.btnfacturaDet.UseVisualStyleBackColor = True
        '
        'btnFacturarOBS
        '
        Me.btnFacturarOBS.Location = New System.Drawing.Point(1404, 372)
        Me.btnFacturarOBS.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFacturarOBS.Name = "btnFacturarOBS"
        Me.btnFacturarOBS.Size = New System.Drawing.Size(100, 47)
        Me.btnFacturarOBS.TabIndex = 19
        Me.btnFacturarOBS.Text = "Facturar c/Retencion"
        Me.btnFacturarOBS.UseVisualStyleBackColor = True
        '
        'btnfacturar
        '
        Me.btnfacturar.Location = New System.Drawing.Point(1377, 273)
        Me.btnfacturar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnfacturar.Name = "btnfacturar"
        Me.btnfacturar.Size = New System.Drawing.Size(100, 38)
        Me.btnfacturar.TabIndex = 5
        Me.btnfacturar.Text = "Facturar"
        Me.btnfacturar.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.DataGridView2)
        Me.GroupBox3.Controls.Add(Me.DataGridView1)
        Me.GroupBox3.Controls.Add(Me.dgsunat)
        Me.GroupBox3.Controls.Add(Me.dgsunatitems)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(5, 212)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(1203, 487)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(5, 38)
        Me.DataGridView2.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersWidth = 51
        Me.DataGridView2.Size = New System.Drawing.Size(1189, 433)
        Me.DataGridView2.TabIndex = 1
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Inv_id, Me.Art_nombre, Me.Vent_cant, Me.Art_precioventa, Me.Ven_monto})
        Me.DataGridView1.Location = New System.Drawing.Point(3, 6)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView1.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Blue
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1192, 466)
        Me.DataGridView1.TabIndex = 0
        '
        'Inv_id
        '
        Me.Inv_id.DataPropertyName = "Inv_id"
        Me.Inv_id.HeaderText = "Inv_id"
        Me.Inv_id.MinimumWidth = 6
        Me.Inv_id.Name = "Inv_id"
        Me.Inv_id.ReadOnly = True
        Me.Inv_id.Visible = False
        Me.Inv_id.Width = 61
        '
        'Art_nombre
        '
        Me.Art_nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Art_nombre.DataPropertyName = "Articulo"
        Me.Art_nombre.HeaderText = "Articulo"
        Me.Art_nombre.MinimumWidth = 6
        Me.Art_nombre.Name = "Art_nombre"
        Me.Art_nombre.ReadOnly = True
        '
        'Vent_cant
        '
        Me.Vent_cant.DataPropertyName = "Cantidad"
        Me.Vent_cant.HeaderText = "Cantidad"
        Me.Vent_cant.MinimumWidth = 6
        Me.Vent_cant.Name = "Vent_cant"
        Me.Vent_cant.ReadOnly = True
        Me.Vent_cant.Width = 74
        '
        'Art_precioventa
        '
        Me.Art_precioventa.DataPropertyName = "Precio"
        Me.Art_precioventa.HeaderText = "Precio"
        Me.Art_precioventa.MinimumWidth = 6
        Me.Art_precioventa.Name = "Art_precioventa"
        Me.Art_precioventa.ReadOnly = True
        Me.Art_precioventa.Width = 62
        '
        'Ven_monto
        '
        Me.Ven_monto.DataPropertyName = "Importe"
        Me.Ven_monto.HeaderText = "Importe"
        Me.Ven_monto.MinimumWidth = 6
        Me.Ven_monto.Name = "Ven_monto"
        Me.Ven_monto.ReadOnly = True
        Me.Ven_monto.Width = 67
        '
        'dgsunat
        '
        Me.dgsunat.AllowUserToAddRows = False
        Me.dgsunat.AllowUserToDeleteRows = False
        Me.dgsunat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgsunat.Location = New System.Drawing.Point(823, 250)
        Me.dgsunat.Margin = New System.Windows.Forms.Padding(4)
        Me.dgsunat.Name = "dgsunat"
        Me.dgsunat.ReadOnly = True
        Me.dgsunat.RowHeadersWidth = 51
        Me.dgsunat.Size = New System.Drawing.Size(265, 176)
        Me.dgsunat.TabIndex = 33
        '
        'dgsunatitems
        '
        Me.dgsunatitems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgsunatitems.Location = New System.Drawing.Point(923, 124)
        Me.dgsunatitems.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgsunatitems.Name = "dgsunatitems"
        Me.dgsunatitems.RowHeadersWidth = 51
        Me.dgsunatitems.Size = New System.Drawing.Size(240, 150)
        Me.dgsunatitems.TabIndex = 107
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.txtvenmonto)
        Me.GroupBox5.Controls.Add(Me.txtcomentario)
        Me.GroupBox5.Controls.Add(Me.txtvensubmonto)
        Me.GroupBox5.Controls.Add(Me.txtvenigv)
        Me.GroupBox5.Controls.Add(Me.txtusunombre)
        Me.GroupBox5.Controls.Add(Me.cboestnombre)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.cboepagnombre)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.txtarea)
        Me.GroupBox5.Controls.Add(Me.txtvenmontoletras)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(5, 690)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(1383, 162)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(7, 12)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(131, 20)
        Me.Label29.TabIndex = 17
        Me.Label29.Text = "Observaciones :"
        '
        'txtvenmonto
        '
        Me.txtvenmonto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvenmonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvenmonto.Location = New System.Drawing.Point(1124, 89)
        Me.txtvenmonto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtvenmonto.Name = "txtvenmonto"
        Me.txtvenmonto.Size = New System.Drawing.Size(249, 30)
        Me.txtvenmonto.TabIndex = 16
        '
        'txtcomentario
        '
        Me.txtcomentario.Location = New System.Drawing.Point(8, 37)
        Me.txtcomentario.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcomentario.Multiline = True
        Me.txtcomentario.Name = "txtcomentario"
        Me.txtcomentario.Size = New System.Drawing.Size(552, 86)
        Me.txtcomentario.TabIndex = 15
        '
        'txtvensubmonto
        '
        Me.txtvensubmonto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvensubmonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvensubmonto.Location = New System.Drawing.Point(1124, 25)
        Me.txtvensubmonto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtvensubmonto.Name = "txtvensubmonto"
        Me.txtvensubmonto.Size = New System.Drawing.Size(249, 30)
        Me.txtvensubmonto.TabIndex = 14
        '
        'txtvenigv
        '
        Me.txtvenigv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvenigv.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvenigv.Location = New System.Drawing.Point(1124, 57)
        Me.txtvenigv.Margin = New System.Windows.Forms.Padding(4)
        Me.txtvenigv.Name = "txtvenigv"
        Me.txtvenigv.Size = New System.Drawing.Size(249, 30)
        Me.txtvenigv.TabIndex = 13
        '
        'txtusunombre
        '
        Me.txtusunombre.Location = New System.Drawing.Point(1220, 127)
        Me.txtusunombre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtusunombre.Name = "txtusunombre"
        Me.txtusunombre.Size = New System.Drawing.Size(152, 26)
        Me.txtusunombre.TabIndex = 12
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(997, 31)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(115, 20)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Sub Total : S/."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(1049, 60)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(69, 20)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Igv. : S/."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(967, 89)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(145, 20)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Compra Total : S/."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(1125, 130)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(77, 20)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "Usuario :"
        '
        'txtarea
        '
        Me.txtarea.Location = New System.Drawing.Point(714, 127)
        Me.txtarea.Margin = New System.Windows.Forms.Padding(4)
        Me.txtarea.Name = "txtarea"
        Me.txtarea.Size = New System.Drawing.Size(196, 26)
        Me.txtarea.TabIndex = 5
        '
        'txtvenmontoletras
        '
        Me.txtvenmontoletras.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.txtvenmontoletras.Location = New System.Drawing.Point(59, 129)
        Me.txtvenmontoletras.Margin = New System.Windows.Forms.Padding(4)
        Me.txtvenmontoletras.Name = "txtvenmontoletras"
        Me.txtvenmontoletras.Size = New System.Drawing.Size(504, 26)
        Me.txtvenmontoletras.TabIndex = 4
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(634, 129)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(54, 20)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Area :"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(7, 133)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(48, 20)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Son :"
        '
        'FRMRegistroVentas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(1384, 855)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnfacturaDet)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnFacturarOBS)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnfacturar)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FRMRegistroVentas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registro de Ventas - Productos"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grupoCredito.ResumeLayout(False)
        Me.grupoCredito.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgsunat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgsunatitems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
