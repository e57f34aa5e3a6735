<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCajaingreso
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtid = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CboCCostos = New System.Windows.Forms.ComboBox()
        Me.CboMotDif = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtDifer = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtNeto = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cborazon = New System.Windows.Forms.ComboBox()
        Me.cbosubtipoingreso = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dtfechaliquida = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtfechaopera = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbocaja = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.txtmonto = New System.Windows.Forms.TextBox()
        Me.txtdoc = New System.Windows.Forms.TextBox()
        Me.cbotipodoc = New System.Windows.Forms.ComboBox()
        Me.txtdetalles = New System.Windows.Forms.TextBox()
        Me.cbotipoingreso = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LstOpciones = New System.Windows.Forms.ListBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnregistros = New System.Windows.Forms.Button()
        Me.btneliminar = New System.Windows.Forms.Button()
        Me.btnmodificar = New System.Windows.Forms.Button()
        Me.btnnuevo = New System.Windows.Forms.Button()
        Me.datagrid1 = New System.Windows.Forms.DataGridView()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtsaldo = New System.Windows.Forms.TextBox()
        Me.CboSedes = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(84, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nro :"
        '
        'txtid
        '
        Me.txtid.Location = New System.Drawing.Point(116, 9)
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(56, 20)
        Me.txtid.TabIndex = 0
        Me.txtid.Tag = "1"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.CboSedes)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.CboCCostos)
        Me.Panel1.Controls.Add(Me.CboMotDif)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.TxtDifer)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.TxtNeto)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.cborazon)
        Me.Panel1.Controls.Add(Me.cbosubtipoingreso)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.dtfechaopera)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.cbocaja)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.btnguardar)
        Me.Panel1.Controls.Add(Me.txtmonto)
        Me.Panel1.Controls.Add(Me.txtdoc)
        Me.Panel1.Controls.Add(Me.cbotipodoc)
        Me.Panel1.Controls.Add(Me.txtdetalles)
        Me.Panel1.Controls.Add(Me.cbotipoingreso)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtid)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(9, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(719, 246)
        Me.Panel1.TabIndex = 0
        '
        'CboCCostos
        '
        Me.CboCCostos.FormattingEnabled = True
        Me.CboCCostos.Location = New System.Drawing.Point(469, 116)
        Me.CboCCostos.Margin = New System.Windows.Forms.Padding(4)
        Me.CboCCostos.Name = "CboCCostos"
        Me.CboCCostos.Size = New System.Drawing.Size(144, 21)
        Me.CboCCostos.TabIndex = 4
        '
        'CboMotDif
        '
        Me.CboMotDif.FormattingEnabled = True
        Me.CboMotDif.Items.AddRange(New Object() {"Detraccion", "Retencion", "Nota Credito", "Factoring"})
        Me.CboMotDif.Location = New System.Drawing.Point(567, 170)
        Me.CboMotDif.Name = "CboMotDif"
        Me.CboMotDif.Size = New System.Drawing.Size(137, 21)
        Me.CboMotDif.TabIndex = 12
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(469, 174)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Motivo Diferencia :"
        '
        'TxtDifer
        '
        Me.TxtDifer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDifer.Location = New System.Drawing.Point(406, 170)
        Me.TxtDifer.Name = "TxtDifer"
        Me.TxtDifer.Size = New System.Drawing.Size(57, 20)
        Me.TxtDifer.TabIndex = 11
        Me.TxtDifer.Tag = "9"
        Me.TxtDifer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(343, 173)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Diferencia :"
        '
        'TxtNeto
        '
        Me.TxtNeto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNeto.Location = New System.Drawing.Point(256, 170)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.Size = New System.Drawing.Size(66, 20)
        Me.TxtNeto.TabIndex = 10
        Me.TxtNeto.Tag = "9"
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(218, 173)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Neto :"
        '
        'cborazon
        '
        Me.cborazon.FormattingEnabled = True
        Me.cborazon.Location = New System.Drawing.Point(117, 116)
        Me.cborazon.Name = "cborazon"
        Me.cborazon.Size = New System.Drawing.Size(255, 21)
        Me.cborazon.TabIndex = 3
        '
        'cbosubtipoingreso
        '
        Me.cbosubtipoingreso.FormattingEnabled = True
        Me.cbosubtipoingreso.Items.AddRange(New Object() {"Ninguno"})
        Me.cbosubtipoingreso.Location = New System.Drawing.Point(116, 89)
        Me.cbosubtipoingreso.Name = "cbosubtipoingreso"
        Me.cbosubtipoingreso.Size = New System.Drawing.Size(255, 21)
        Me.cbosubtipoingreso.TabIndex = 2
        Me.cbosubtipoingreso.Tag = "5"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(20, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(94, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Sub Tipo Ingreso :"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel2.Controls.Add(Me.dtfechaliquida)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Panel2.Location = New System.Drawing.Point(177, 7)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(195, 24)
        Me.Panel2.TabIndex = 0
        '
        'dtfechaliquida
        '
        Me.dtfechaliquida.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechaliquida.Location = New System.Drawing.Point(94, 2)
        Me.dtfechaliquida.Name = "dtfechaliquida"
        Me.dtfechaliquida.Size = New System.Drawing.Size(97, 20)
        Me.dtfechaliquida.TabIndex = 0
        Me.dtfechaliquida.Tag = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(1, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Fecha Liquidación"
        '
        'dtfechaopera
        '
        Me.dtfechaopera.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechaopera.Location = New System.Drawing.Point(355, 143)
        Me.dtfechaopera.Name = "dtfechaopera"
        Me.dtfechaopera.Size = New System.Drawing.Size(101, 20)
        Me.dtfechaopera.TabIndex = 6
        Me.dtfechaopera.Tag = "2"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(292, 147)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Fecha Doc:"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(426, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(244, 71)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(216, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Registro de Ingresos a la Caja Seleccionada"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(43, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "INGRESOS A CAJA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(26, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(191, 24)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "AREA DE RECAUDO"
        '
        'cbocaja
        '
        Me.cbocaja.FormattingEnabled = True
        Me.cbocaja.Location = New System.Drawing.Point(117, 35)
        Me.cbocaja.Name = "cbocaja"
        Me.cbocaja.Size = New System.Drawing.Size(255, 21)
        Me.cbocaja.TabIndex = 0
        Me.cbocaja.Tag = "3"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(40, 120)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Razón Social:"
        '
        'btnguardar
        '
        Me.btnguardar.Location = New System.Drawing.Point(632, 201)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(75, 32)
        Me.btnguardar.TabIndex = 14
        Me.btnguardar.Tag = "11"
        Me.btnguardar.Text = "<--&Guardar"
        Me.btnguardar.UseVisualStyleBackColor = True
        '
        'txtmonto
        '
        Me.txtmonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmonto.Location = New System.Drawing.Point(117, 170)
        Me.txtmonto.Name = "txtmonto"
        Me.txtmonto.Size = New System.Drawing.Size(66, 20)
        Me.txtmonto.TabIndex = 9
        Me.txtmonto.Tag = "9"
        Me.txtmonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdoc
        '
        Me.txtdoc.Location = New System.Drawing.Point(513, 143)
        Me.txtdoc.Name = "txtdoc"
        Me.txtdoc.Size = New System.Drawing.Size(100, 20)
        Me.txtdoc.TabIndex = 7
        Me.txtdoc.Tag = "8"
        '
        'cbotipodoc
        '
        Me.cbotipodoc.FormattingEnabled = True
        Me.cbotipodoc.Location = New System.Drawing.Point(117, 143)
        Me.cbotipodoc.Name = "cbotipodoc"
        Me.cbotipodoc.Size = New System.Drawing.Size(173, 21)
        Me.cbotipodoc.TabIndex = 5
        Me.cbotipodoc.Tag = "7"
        '
        'txtdetalles
        '
        Me.txtdetalles.Location = New System.Drawing.Point(116, 196)
        Me.txtdetalles.Multiline = True
        Me.txtdetalles.Name = "txtdetalles"
        Me.txtdetalles.Size = New System.Drawing.Size(509, 42)
        Me.txtdetalles.TabIndex = 13
        Me.txtdetalles.Tag = "10"
        '
        'cbotipoingreso
        '
        Me.cbotipoingreso.FormattingEnabled = True
        Me.cbotipoingreso.Location = New System.Drawing.Point(116, 62)
        Me.cbotipoingreso.Name = "cbotipoingreso"
        Me.cbotipoingreso.Size = New System.Drawing.Size(255, 21)
        Me.cbotipoingreso.TabIndex = 1
        Me.cbotipoingreso.Tag = "4"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(72, 174)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Monto :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 207)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Detalles de Ingreso:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(458, 147)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Nro. Doc :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 147)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Tipo de Documento :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(27, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Tipo de Ingreso :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(25, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Nombre de Caja :"
        '
        'LstOpciones
        '
        Me.LstOpciones.FormattingEnabled = True
        Me.LstOpciones.Location = New System.Drawing.Point(191, 274)
        Me.LstOpciones.Name = "LstOpciones"
        Me.LstOpciones.Size = New System.Drawing.Size(255, 95)
        Me.LstOpciones.TabIndex = 15
        Me.LstOpciones.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btncerrar)
        Me.GroupBox2.Controls.Add(Me.btnregistros)
        Me.GroupBox2.Controls.Add(Me.btneliminar)
        Me.GroupBox2.Controls.Add(Me.btnmodificar)
        Me.GroupBox2.Controls.Add(Me.btnnuevo)
        Me.GroupBox2.Location = New System.Drawing.Point(734, -4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(95, 252)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btncerrar.ForeColor = System.Drawing.Color.Red
        Me.btncerrar.Location = New System.Drawing.Point(10, 210)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(75, 30)
        Me.btncerrar.TabIndex = 6
        Me.btncerrar.Text = "&Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'btnregistros
        '
        Me.btnregistros.ForeColor = System.Drawing.Color.Blue
        Me.btnregistros.Location = New System.Drawing.Point(10, 161)
        Me.btnregistros.Name = "btnregistros"
        Me.btnregistros.Size = New System.Drawing.Size(75, 30)
        Me.btnregistros.TabIndex = 4
        Me.btnregistros.Text = "&Ver registros"
        Me.btnregistros.UseVisualStyleBackColor = True
        '
        'btneliminar
        '
        Me.btneliminar.Location = New System.Drawing.Point(10, 112)
        Me.btneliminar.Name = "btneliminar"
        Me.btneliminar.Size = New System.Drawing.Size(75, 30)
        Me.btneliminar.TabIndex = 3
        Me.btneliminar.Text = "&Eliminar"
        Me.btneliminar.UseVisualStyleBackColor = True
        '
        'btnmodificar
        '
        Me.btnmodificar.Location = New System.Drawing.Point(10, 63)
        Me.btnmodificar.Name = "btnmodificar"
        Me.btnmodificar.Size = New System.Drawing.Size(75, 30)
        Me.btnmodificar.TabIndex = 2
        Me.btnmodificar.Text = "&Modifiar"
        Me.btnmodificar.UseVisualStyleBackColor = True
        '
        'btnnuevo
        '
        Me.btnnuevo.Location = New System.Drawing.Point(10, 14)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(75, 30)
        Me.btnnuevo.TabIndex = 1
        Me.btnnuevo.Tag = "1"
        Me.btnnuevo.Text = "&Nuevo"
        Me.btnnuevo.UseVisualStyleBackColor = True
        '
        'datagrid1
        '
        Me.datagrid1.AllowUserToAddRows = False
        Me.datagrid1.AllowUserToDeleteRows = False
        Me.datagrid1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.datagrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagrid1.Location = New System.Drawing.Point(9, 254)
        Me.datagrid1.Name = "datagrid1"
        Me.datagrid1.ReadOnly = True
        Me.datagrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.datagrid1.Size = New System.Drawing.Size(824, 234)
        Me.datagrid1.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(660, 497)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Saldo :  S/."
        '
        'txtsaldo
        '
        Me.txtsaldo.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.txtsaldo.Enabled = False
        Me.txtsaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsaldo.Location = New System.Drawing.Point(719, 494)
        Me.txtsaldo.Name = "txtsaldo"
        Me.txtsaldo.Size = New System.Drawing.Size(85, 21)
        Me.txtsaldo.TabIndex = 4
        Me.txtsaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CboSedes
        '
        Me.CboSedes.FormattingEnabled = True
        Me.CboSedes.Location = New System.Drawing.Point(469, 89)
        Me.CboSedes.Margin = New System.Windows.Forms.Padding(4)
        Me.CboSedes.Name = "CboSedes"
        Me.CboSedes.Size = New System.Drawing.Size(146, 21)
        Me.CboSedes.TabIndex = 39
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(408, 120)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(57, 13)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "CCOSTO :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(424, 93)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 13)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "SEDE :"
        '
        'frmCajaingreso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(845, 519)
        Me.Controls.Add(Me.LstOpciones)
        Me.Controls.Add(Me.txtsaldo)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.datagrid1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmCajaingreso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Caja ::: Registro de Ingresos Diarios"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtmonto As System.Windows.Forms.TextBox
    Friend WithEvents txtdoc As System.Windows.Forms.TextBox
    Friend WithEvents cbotipodoc As System.Windows.Forms.ComboBox
    Friend WithEvents txtdetalles As System.Windows.Forms.TextBox
    Friend WithEvents cbotipoingreso As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents datagrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents btncerrar As System.Windows.Forms.Button
    Friend WithEvents btnregistros As System.Windows.Forms.Button
    Friend WithEvents btneliminar As System.Windows.Forms.Button
    Friend WithEvents btnmodificar As System.Windows.Forms.Button
    Friend WithEvents btnnuevo As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnguardar As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtfechaliquida As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbocaja As System.Windows.Forms.ComboBox
    Friend WithEvents dtfechaopera As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cbosubtipoingreso As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtsaldo As System.Windows.Forms.TextBox
    Friend WithEvents cborazon As System.Windows.Forms.ComboBox
    Friend WithEvents CboMotDif As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtDifer As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtNeto As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CboCCostos As System.Windows.Forms.ComboBox
    Friend WithEvents LstOpciones As System.Windows.Forms.ListBox
    Friend WithEvents CboSedes As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
