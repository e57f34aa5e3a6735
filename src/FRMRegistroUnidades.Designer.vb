<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMRegistroUnidades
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.nudaño = New System.Windows.Forms.NumericUpDown()
        Me.txtcolor = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cboestado = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dtpfechareg = New System.Windows.Forms.DateTimePicker()
        Me.txtobservacion = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txttanqueo = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtgalonaje = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtreceptorGPS = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtpax = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtasientos = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboTipoServicio = New System.Windows.Forms.ComboBox()
        Me.btnmodelo = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbomodnombre = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtmotor = New System.Windows.Forms.TextBox()
        Me.cboMarNombre = New System.Windows.Forms.ComboBox()
        Me.txtnro = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtvehi_id = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtplaca = New System.Windows.Forms.TextBox()
        Me.txtchasis = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnmodificar = New System.Windows.Forms.Button()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnnuevo = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtdato = New System.Windows.Forms.TextBox()
        Me.rbcodigo = New System.Windows.Forms.RadioButton()
        Me.rbplaca = New System.Windows.Forms.RadioButton()
        Me.btnbuscar = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudaño, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox1.Controls.Add(Me.nudaño)
        Me.GroupBox1.Controls.Add(Me.txtcolor)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.btnmodelo)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cbomodnombre)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtmotor)
        Me.GroupBox1.Controls.Add(Me.cboMarNombre)
        Me.GroupBox1.Controls.Add(Me.txtnro)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtvehi_id)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtplaca)
        Me.GroupBox1.Controls.Add(Me.txtchasis)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(875, 303)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'nudaño
        '
        Me.nudaño.Location = New System.Drawing.Point(82, 225)
        Me.nudaño.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.nudaño.Name = "nudaño"
        Me.nudaño.Size = New System.Drawing.Size(185, 20)
        Me.nudaño.TabIndex = 31
        '
        'txtcolor
        '
        Me.txtcolor.Location = New System.Drawing.Point(82, 250)
        Me.txtcolor.Name = "txtcolor"
        Me.txtcolor.Size = New System.Drawing.Size(185, 20)
        Me.txtcolor.TabIndex = 30
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboestado)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.dtpfechareg)
        Me.GroupBox2.Controls.Add(Me.txtobservacion)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txttanqueo)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtgalonaje)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtreceptorGPS)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtpax)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtasientos)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.cboTipoServicio)
        Me.GroupBox2.Location = New System.Drawing.Point(329, 60)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(538, 210)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "OTROS DATOS :"
        '
        'cboestado
        '
        Me.cboestado.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboestado.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboestado.FormattingEnabled = True
        Me.cboestado.Location = New System.Drawing.Point(313, 166)
        Me.cboestado.Name = "cboestado"
        Me.cboestado.Size = New System.Drawing.Size(206, 21)
        Me.cboestado.TabIndex = 43
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(261, 171)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 13)
        Me.Label18.TabIndex = 42
        Me.Label18.Text = "Estado :"
        '
        'dtpfechareg
        '
        Me.dtpfechareg.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpfechareg.Location = New System.Drawing.Point(87, 167)
        Me.dtpfechareg.Name = "dtpfechareg"
        Me.dtpfechareg.Size = New System.Drawing.Size(145, 20)
        Me.dtpfechareg.TabIndex = 41
        '
        'txtobservacion
        '
        Me.txtobservacion.Location = New System.Drawing.Point(264, 41)
        Me.txtobservacion.Multiline = True
        Me.txtobservacion.Name = "txtobservacion"
        Me.txtobservacion.Size = New System.Drawing.Size(255, 97)
        Me.txtobservacion.TabIndex = 40
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(261, 25)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 13)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "Observaciones :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 171)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 13)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "Fecha Reg. :"
        '
        'txttanqueo
        '
        Me.txttanqueo.Location = New System.Drawing.Point(163, 137)
        Me.txttanqueo.Name = "txttanqueo"
        Me.txttanqueo.Size = New System.Drawing.Size(69, 20)
        Me.txttanqueo.TabIndex = 37
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(160, 121)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 13)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "Tanqueo :"
        '
        'txtgalonaje
        '
        Me.txtgalonaje.Location = New System.Drawing.Point(93, 137)
        Me.txtgalonaje.Name = "txtgalonaje"
        Me.txtgalonaje.Size = New System.Drawing.Size(70, 20)
        Me.txtgalonaje.TabIndex = 35
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(90, 121)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "Galonaje :"
        '
        'txtreceptorGPS
        '
        Me.txtreceptorGPS.Location = New System.Drawing.Point(15, 137)
        Me.txtreceptorGPS.Name = "txtreceptorGPS"
        Me.txtreceptorGPS.Size = New System.Drawing.Size(79, 20)
        Me.txtreceptorGPS.TabIndex = 33
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 121)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 13)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Nro. GPS :"
        '
        'txtpax
        '
        Me.txtpax.Location = New System.Drawing.Point(112, 90)
        Me.txtpax.Name = "txtpax"
        Me.txtpax.Size = New System.Drawing.Size(88, 20)
        Me.txtpax.TabIndex = 31
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(109, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Nro. Pax :"
        '
        'txtasientos
        '
        Me.txtasientos.Location = New System.Drawing.Point(15, 90)
        Me.txtasientos.Name = "txtasientos"
        Me.txtasientos.Size = New System.Drawing.Size(64, 20)
        Me.txtasientos.TabIndex = 29
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Nro. Asientos :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Tipo de servicio :"
        '
        'cboTipoServicio
        '
        Me.cboTipoServicio.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboTipoServicio.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboTipoServicio.FormattingEnabled = True
        Me.cboTipoServicio.Location = New System.Drawing.Point(15, 41)
        Me.cboTipoServicio.Name = "cboTipoServicio"
        Me.cboTipoServicio.Size = New System.Drawing.Size(185, 21)
        Me.cboTipoServicio.TabIndex = 25
        '
        'btnmodelo
        '
        Me.btnmodelo.Location = New System.Drawing.Point(264, 111)
        Me.btnmodelo.Name = "btnmodelo"
        Me.btnmodelo.Size = New System.Drawing.Size(38, 23)
        Me.btnmodelo.TabIndex = 28
        Me.btnmodelo.Text = "..."
        Me.btnmodelo.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(264, 84)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(38, 23)
        Me.Button2.TabIndex = 27
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 253)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Colores :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 181)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Nro. Motor :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 227)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Año/Fabrica :"
        '
        'cbomodnombre
        '
        Me.cbomodnombre.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbomodnombre.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbomodnombre.FormattingEnabled = True
        Me.cbomodnombre.Location = New System.Drawing.Point(82, 113)
        Me.cbomodnombre.Name = "cbomodnombre"
        Me.cbomodnombre.Size = New System.Drawing.Size(185, 21)
        Me.cbomodnombre.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 155)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Nro. Chasis :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Modelo :"
        '
        'txtmotor
        '
        Me.txtmotor.Location = New System.Drawing.Point(82, 178)
        Me.txtmotor.Name = "txtmotor"
        Me.txtmotor.Size = New System.Drawing.Size(185, 20)
        Me.txtmotor.TabIndex = 20
        '
        'cboMarNombre
        '
        Me.cboMarNombre.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboMarNombre.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboMarNombre.FormattingEnabled = True
        Me.cboMarNombre.Location = New System.Drawing.Point(82, 86)
        Me.cboMarNombre.Name = "cboMarNombre"
        Me.cboMarNombre.Size = New System.Drawing.Size(185, 21)
        Me.cboMarNombre.TabIndex = 17
        '
        'txtnro
        '
        Me.txtnro.Location = New System.Drawing.Point(199, 13)
        Me.txtnro.Name = "txtnro"
        Me.txtnro.Size = New System.Drawing.Size(57, 20)
        Me.txtnro.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(121, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Cod. Unidad :"
        '
        'txtvehi_id
        '
        Me.txtvehi_id.Location = New System.Drawing.Point(43, 13)
        Me.txtvehi_id.Name = "txtvehi_id"
        Me.txtvehi_id.Size = New System.Drawing.Size(57, 20)
        Me.txtvehi_id.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "ID :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Nro. Placa :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 89)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Marca :"
        '
        'txtplaca
        '
        Me.txtplaca.Location = New System.Drawing.Point(82, 60)
        Me.txtplaca.Name = "txtplaca"
        Me.txtplaca.Size = New System.Drawing.Size(185, 20)
        Me.txtplaca.TabIndex = 7
        '
        'txtchasis
        '
        Me.txtchasis.Location = New System.Drawing.Point(82, 152)
        Me.txtchasis.Name = "txtchasis"
        Me.txtchasis.Size = New System.Drawing.Size(185, 20)
        Me.txtchasis.TabIndex = 8
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox3.Controls.Add(Me.DataGridView1)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 321)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(970, 316)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 10)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(959, 300)
        Me.DataGridView1.TabIndex = 0
        '
        'btnmodificar
        '
        Me.btnmodificar.Location = New System.Drawing.Point(6, 81)
        Me.btnmodificar.Name = "btnmodificar"
        Me.btnmodificar.Size = New System.Drawing.Size(75, 31)
        Me.btnmodificar.TabIndex = 2
        Me.btnmodificar.Text = "Modificar"
        Me.btnmodificar.UseVisualStyleBackColor = True
        '
        'btnguardar
        '
        Me.btnguardar.Location = New System.Drawing.Point(6, 44)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(75, 31)
        Me.btnguardar.TabIndex = 1
        Me.btnguardar.Text = "Guardar"
        Me.btnguardar.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(6, 266)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(75, 31)
        Me.btncerrar.TabIndex = 10
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'btnnuevo
        '
        Me.btnnuevo.Location = New System.Drawing.Point(6, 7)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(75, 31)
        Me.btnnuevo.TabIndex = 0
        Me.btnnuevo.Text = "Nuevo"
        Me.btnnuevo.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox5.Controls.Add(Me.txtdato)
        Me.GroupBox5.Controls.Add(Me.rbcodigo)
        Me.GroupBox5.Controls.Add(Me.rbplaca)
        Me.GroupBox5.Controls.Add(Me.btnbuscar)
        Me.GroupBox5.Location = New System.Drawing.Point(1, 128)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(88, 138)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Busqueda"
        '
        'txtdato
        '
        Me.txtdato.Location = New System.Drawing.Point(5, 66)
        Me.txtdato.Name = "txtdato"
        Me.txtdato.Size = New System.Drawing.Size(75, 20)
        Me.txtdato.TabIndex = 30
        '
        'rbcodigo
        '
        Me.rbcodigo.AutoSize = True
        Me.rbcodigo.Location = New System.Drawing.Point(6, 21)
        Me.rbcodigo.Name = "rbcodigo"
        Me.rbcodigo.Size = New System.Drawing.Size(77, 17)
        Me.rbcodigo.TabIndex = 11
        Me.rbcodigo.TabStop = True
        Me.rbcodigo.Text = "Por Codigo"
        Me.rbcodigo.UseVisualStyleBackColor = True
        '
        'rbplaca
        '
        Me.rbplaca.AutoSize = True
        Me.rbplaca.Location = New System.Drawing.Point(6, 43)
        Me.rbplaca.Name = "rbplaca"
        Me.rbplaca.Size = New System.Drawing.Size(71, 17)
        Me.rbplaca.TabIndex = 12
        Me.rbplaca.TabStop = True
        Me.rbplaca.Text = "Por Placa"
        Me.rbplaca.UseVisualStyleBackColor = True
        '
        'btnbuscar
        '
        Me.btnbuscar.Location = New System.Drawing.Point(6, 92)
        Me.btnbuscar.Name = "btnbuscar"
        Me.btnbuscar.Size = New System.Drawing.Size(75, 31)
        Me.btnbuscar.TabIndex = 5
        Me.btnbuscar.Text = "Buscar..."
        Me.btnbuscar.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.btnnuevo)
        Me.GroupBox4.Controls.Add(Me.btncerrar)
        Me.GroupBox4.Controls.Add(Me.btnguardar)
        Me.GroupBox4.Controls.Add(Me.btnmodificar)
        Me.GroupBox4.Location = New System.Drawing.Point(893, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(89, 303)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        '
        'FRMRegistroUnidades
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(986, 640)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FRMRegistroUnidades"
        Me.Text = "Registro de Unidades"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudaño, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtplaca As TextBox
    Friend WithEvents txtchasis As TextBox
    Friend WithEvents cboMarNombre As ComboBox
    Friend WithEvents txtnro As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtvehi_id As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents cboTipoServicio As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents cbomodnombre As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtmotor As TextBox
    Friend WithEvents btnmodelo As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents txtcolor As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cboestado As ComboBox
    Friend WithEvents Label18 As Label
    Friend WithEvents dtpfechareg As DateTimePicker
    Friend WithEvents txtobservacion As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents txttanqueo As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents txtgalonaje As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtreceptorGPS As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtpax As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtasientos As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents nudaño As NumericUpDown
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents btnmodificar As Button
    Friend WithEvents btnguardar As Button
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnnuevo As Button
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents txtdato As TextBox
    Friend WithEvents rbcodigo As RadioButton
    Friend WithEvents rbplaca As RadioButton
    Friend WithEvents btnbuscar As Button
    Friend WithEvents GroupBox4 As GroupBox

End Class
