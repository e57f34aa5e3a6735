<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCajatraslado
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
        Me.datagrid1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnregistros = New System.Windows.Forms.Button()
        Me.btneliminar = New System.Windows.Forms.Button()
        Me.btnmodificar = New System.Windows.Forms.Button()
        Me.btnnuevo = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CboMotDif = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtDifer = New System.Windows.Forms.TextBox()
        Me.LblDiferencia = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblfactor = New System.Windows.Forms.Label()
        Me.LblMUSD = New System.Windows.Forms.Label()
        Me.TxtMoneda1 = New System.Windows.Forms.TextBox()
        Me.LblTC = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dtfechaliquida = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtfechaopera = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txttipotras = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.TxtMoneda2 = New System.Windows.Forms.TextBox()
        Me.txtdoc = New System.Windows.Forms.TextBox()
        Me.cbotipodoc = New System.Windows.Forms.ComboBox()
        Me.txtdetalles = New System.Windows.Forms.TextBox()
        Me.cbocajad = New System.Windows.Forms.ComboBox()
        Me.cbocajao = New System.Windows.Forms.ComboBox()
        Me.LblMonto = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtid = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtTC = New System.Windows.Forms.TextBox()
        Me.datagrid2 = New System.Windows.Forms.DataGridView()
        Me.datagrid3 = New System.Windows.Forms.DataGridView()
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.datagrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.datagrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'datagrid1
        '
        Me.datagrid1.AllowUserToAddRows = False
        Me.datagrid1.AllowUserToDeleteRows = False
        Me.datagrid1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.datagrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagrid1.Location = New System.Drawing.Point(1, 244)
        Me.datagrid1.Name = "datagrid1"
        Me.datagrid1.ReadOnly = True
        Me.datagrid1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.datagrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.datagrid1.Size = New System.Drawing.Size(805, 236)
        Me.datagrid1.TabIndex = 6
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btncerrar)
        Me.GroupBox2.Controls.Add(Me.btnregistros)
        Me.GroupBox2.Controls.Add(Me.btneliminar)
        Me.GroupBox2.Controls.Add(Me.btnmodificar)
        Me.GroupBox2.Controls.Add(Me.btnnuevo)
        Me.GroupBox2.Location = New System.Drawing.Point(713, -4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(95, 245)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btncerrar.ForeColor = System.Drawing.Color.Red
        Me.btncerrar.Location = New System.Drawing.Point(10, 204)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(75, 35)
        Me.btncerrar.TabIndex = 5
        Me.btncerrar.Text = "&Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'btnregistros
        '
        Me.btnregistros.ForeColor = System.Drawing.Color.Blue
        Me.btnregistros.Location = New System.Drawing.Point(10, 156)
        Me.btnregistros.Name = "btnregistros"
        Me.btnregistros.Size = New System.Drawing.Size(75, 35)
        Me.btnregistros.TabIndex = 4
        Me.btnregistros.Text = "&Ver registros"
        Me.btnregistros.UseVisualStyleBackColor = True
        '
        'btneliminar
        '
        Me.btneliminar.Location = New System.Drawing.Point(10, 108)
        Me.btneliminar.Name = "btneliminar"
        Me.btneliminar.Size = New System.Drawing.Size(75, 35)
        Me.btneliminar.TabIndex = 3
        Me.btneliminar.Text = "&Eliminar"
        Me.btneliminar.UseVisualStyleBackColor = True
        '
        'btnmodificar
        '
        Me.btnmodificar.Location = New System.Drawing.Point(10, 60)
        Me.btnmodificar.Name = "btnmodificar"
        Me.btnmodificar.Size = New System.Drawing.Size(75, 35)
        Me.btnmodificar.TabIndex = 2
        Me.btnmodificar.Text = "&Modifiar"
        Me.btnmodificar.UseVisualStyleBackColor = True
        '
        'btnnuevo
        '
        Me.btnnuevo.Location = New System.Drawing.Point(10, 12)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(75, 35)
        Me.btnnuevo.TabIndex = 0
        Me.btnnuevo.Text = "&Nuevo"
        Me.btnnuevo.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.lblfactor)
        Me.Panel1.Controls.Add(Me.LblMUSD)
        Me.Panel1.Controls.Add(Me.TxtMoneda1)
        Me.Panel1.Controls.Add(Me.LblTC)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.dtfechaopera)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txttipotras)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.btnguardar)
        Me.Panel1.Controls.Add(Me.TxtMoneda2)
        Me.Panel1.Controls.Add(Me.txtdoc)
        Me.Panel1.Controls.Add(Me.cbotipodoc)
        Me.Panel1.Controls.Add(Me.txtdetalles)
        Me.Panel1.Controls.Add(Me.cbocajad)
        Me.Panel1.Controls.Add(Me.cbocajao)
        Me.Panel1.Controls.Add(Me.LblMonto)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtid)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TxtTC)
        Me.Panel1.Location = New System.Drawing.Point(2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(707, 239)
        Me.Panel1.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CboMotDif)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.TxtDifer)
        Me.GroupBox1.Controls.Add(Me.LblDiferencia)
        Me.GroupBox1.Location = New System.Drawing.Point(351, 152)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(342, 38)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Para diferencia en Abono"
        '
        'CboMotDif
        '
        Me.CboMotDif.FormattingEnabled = True
        Me.CboMotDif.Items.AddRange(New Object() {"Detraccion", "Retencion", "Nota Credito", "Factoring"})
        Me.CboMotDif.Location = New System.Drawing.Point(243, 14)
        Me.CboMotDif.Name = "CboMotDif"
        Me.CboMotDif.Size = New System.Drawing.Size(92, 21)
        Me.CboMotDif.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(140, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 13)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Motivo Diferencia :"
        '
        'TxtDifer
        '
        Me.TxtDifer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDifer.Location = New System.Drawing.Point(88, 14)
        Me.TxtDifer.Name = "TxtDifer"
        Me.TxtDifer.Size = New System.Drawing.Size(45, 20)
        Me.TxtDifer.TabIndex = 30
        '
        'LblDiferencia
        '
        Me.LblDiferencia.AutoSize = True
        Me.LblDiferencia.Location = New System.Drawing.Point(5, 18)
        Me.LblDiferencia.Name = "LblDiferencia"
        Me.LblDiferencia.Size = New System.Drawing.Size(76, 13)
        Me.LblDiferencia.TabIndex = 14
        Me.LblDiferencia.Text = "S/ Diferencia :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(205, 165)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 13)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Monto Abonar :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 165)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 13)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Monto a Transferir :"
        '
        'Panel3
        '
        Me.Panel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Location = New System.Drawing.Point(467, 11)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(230, 100)
        Me.Panel3.TabIndex = 32
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(34, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(162, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Registro de Traslado de Efectivo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(191, 24)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "AREA DE RECAUDO"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(221, 20)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "TRASLADO CAJA - BANCOS"
        '
        'lblfactor
        '
        Me.lblfactor.AutoSize = True
        Me.lblfactor.Location = New System.Drawing.Point(688, 2)
        Me.lblfactor.Name = "lblfactor"
        Me.lblfactor.Size = New System.Drawing.Size(15, 13)
        Me.lblfactor.TabIndex = 31
        Me.lblfactor.Text = "D"
        '
        'LblMUSD
        '
        Me.LblMUSD.AutoSize = True
        Me.LblMUSD.Location = New System.Drawing.Point(2, 165)
        Me.LblMUSD.Name = "LblMUSD"
        Me.LblMUSD.Size = New System.Drawing.Size(13, 13)
        Me.LblMUSD.TabIndex = 29
        Me.LblMUSD.Text = "$"
        '
        'TxtMoneda1
        '
        Me.TxtMoneda1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMoneda1.Location = New System.Drawing.Point(118, 161)
        Me.TxtMoneda1.Name = "TxtMoneda1"
        Me.TxtMoneda1.Size = New System.Drawing.Size(60, 20)
        Me.TxtMoneda1.TabIndex = 28
        '
        'LblTC
        '
        Me.LblTC.AutoSize = True
        Me.LblTC.Location = New System.Drawing.Point(598, 130)
        Me.LblTC.Name = "LblTC"
        Me.LblTC.Size = New System.Drawing.Size(30, 13)
        Me.LblTC.TabIndex = 26
        Me.LblTC.Text = "T. C."
        Me.LblTC.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel2.Controls.Add(Me.dtfechaliquida)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Location = New System.Drawing.Point(177, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(195, 24)
        Me.Panel2.TabIndex = 25
        '
        'dtfechaliquida
        '
        Me.dtfechaliquida.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechaliquida.Location = New System.Drawing.Point(94, 2)
        Me.dtfechaliquida.Name = "dtfechaliquida"
        Me.dtfechaliquida.Size = New System.Drawing.Size(97, 20)
        Me.dtfechaliquida.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(1, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Fecha Liquidación"
        '
        'dtfechaopera
        '
        Me.dtfechaopera.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechaopera.Location = New System.Drawing.Point(343, 127)
        Me.dtfechaopera.Name = "dtfechaopera"
        Me.dtfechaopera.Size = New System.Drawing.Size(99, 20)
        Me.dtfechaopera.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(279, 131)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Fecha Doc:"
        '
        'txttipotras
        '
        Me.txttipotras.Enabled = False
        Me.txttipotras.Location = New System.Drawing.Point(116, 100)
        Me.txttipotras.Name = "txttipotras"
        Me.txttipotras.Size = New System.Drawing.Size(255, 20)
        Me.txttipotras.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(36, 104)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Tipo Traslado :"
        '
        'btnguardar
        '
        Me.btnguardar.Enabled = False
        Me.btnguardar.Location = New System.Drawing.Point(617, 200)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(75, 23)
        Me.btnguardar.TabIndex = 17
        Me.btnguardar.Text = "<--&Guardar"
        Me.btnguardar.UseVisualStyleBackColor = True
        '
        'TxtMoneda2
        '
        Me.TxtMoneda2.Location = New System.Drawing.Point(285, 161)
        Me.TxtMoneda2.Name = "TxtMoneda2"
        Me.TxtMoneda2.Size = New System.Drawing.Size(60, 20)
        Me.TxtMoneda2.TabIndex = 16
        '
        'txtdoc
        '
        Me.txtdoc.Location = New System.Drawing.Point(502, 127)
        Me.txtdoc.Name = "txtdoc"
        Me.txtdoc.Size = New System.Drawing.Size(70, 20)
        Me.txtdoc.TabIndex = 15
        '
        'cbotipodoc
        '
        Me.cbotipodoc.FormattingEnabled = True
        Me.cbotipodoc.Location = New System.Drawing.Point(116, 127)
        Me.cbotipodoc.Name = "cbotipodoc"
        Me.cbotipodoc.Size = New System.Drawing.Size(161, 21)
        Me.cbotipodoc.TabIndex = 14
        '
        'txtdetalles
        '
        Me.txtdetalles.Location = New System.Drawing.Point(116, 190)
        Me.txtdetalles.Multiline = True
        Me.txtdetalles.Name = "txtdetalles"
        Me.txtdetalles.Size = New System.Drawing.Size(484, 42)
        Me.txtdetalles.TabIndex = 13
        '
        'cbocajad
        '
        Me.cbocajad.FormattingEnabled = True
        Me.cbocajad.Location = New System.Drawing.Point(116, 70)
        Me.cbocajad.Name = "cbocajad"
        Me.cbocajad.Size = New System.Drawing.Size(255, 21)
        Me.cbocajad.TabIndex = 12
        '
        'cbocajao
        '
        Me.cbocajao.FormattingEnabled = True
        Me.cbocajao.Location = New System.Drawing.Point(116, 40)
        Me.cbocajao.Name = "cbocajao"
        Me.cbocajao.Size = New System.Drawing.Size(255, 21)
        Me.cbocajao.TabIndex = 11
        '
        'LblMonto
        '
        Me.LblMonto.AutoSize = True
        Me.LblMonto.Location = New System.Drawing.Point(189, 165)
        Me.LblMonto.Name = "LblMonto"
        Me.LblMonto.Size = New System.Drawing.Size(19, 13)
        Me.LblMonto.TabIndex = 10
        Me.LblMonto.Text = "S/"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 212)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Detalles de Ingreso:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(447, 131)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Nro. Doc:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 131)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Tipo de Documento :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(44, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Caja Destino:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(46, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Caja Origen :"
        '
        'txtid
        '
        Me.txtid.Location = New System.Drawing.Point(116, 10)
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(56, 20)
        Me.txtid.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(84, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nro :"
        '
        'TxtTC
        '
        Me.TxtTC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTC.Location = New System.Drawing.Point(631, 127)
        Me.TxtTC.Name = "TxtTC"
        Me.TxtTC.Size = New System.Drawing.Size(40, 20)
        Me.TxtTC.TabIndex = 27
        '
        'datagrid2
        '
        Me.datagrid2.AllowUserToAddRows = False
        Me.datagrid2.AllowUserToDeleteRows = False
        Me.datagrid2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.datagrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagrid2.Location = New System.Drawing.Point(1, 486)
        Me.datagrid2.Name = "datagrid2"
        Me.datagrid2.ReadOnly = True
        Me.datagrid2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.datagrid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.datagrid2.Size = New System.Drawing.Size(805, 86)
        Me.datagrid2.TabIndex = 7
        '
        'datagrid3
        '
        Me.datagrid3.AllowUserToAddRows = False
        Me.datagrid3.AllowUserToDeleteRows = False
        Me.datagrid3.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.datagrid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagrid3.Location = New System.Drawing.Point(1, 578)
        Me.datagrid3.Name = "datagrid3"
        Me.datagrid3.ReadOnly = True
        Me.datagrid3.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.datagrid3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.datagrid3.Size = New System.Drawing.Size(805, 81)
        Me.datagrid3.TabIndex = 8
        '
        'frmCajatraslado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(816, 484)
        Me.Controls.Add(Me.datagrid3)
        Me.Controls.Add(Me.datagrid2)
        Me.Controls.Add(Me.datagrid1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmCajatraslado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Traslados de Efectivo Caja - Banco - Otras Cuentas"
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.datagrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.datagrid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents datagrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btncerrar As System.Windows.Forms.Button
    Friend WithEvents btnregistros As System.Windows.Forms.Button
    Friend WithEvents btneliminar As System.Windows.Forms.Button
    Friend WithEvents btnmodificar As System.Windows.Forms.Button
    Friend WithEvents btnnuevo As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnguardar As System.Windows.Forms.Button
    Friend WithEvents TxtMoneda2 As System.Windows.Forms.TextBox
    Friend WithEvents txtdoc As System.Windows.Forms.TextBox
    Friend WithEvents cbotipodoc As System.Windows.Forms.ComboBox
    Friend WithEvents txtdetalles As System.Windows.Forms.TextBox
    Friend WithEvents cbocajad As System.Windows.Forms.ComboBox
    Friend WithEvents cbocajao As System.Windows.Forms.ComboBox
    Friend WithEvents LblMonto As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtfechaopera As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txttipotras As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dtfechaliquida As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtTC As System.Windows.Forms.TextBox
    Friend WithEvents LblTC As System.Windows.Forms.Label
    Friend WithEvents CboMotDif As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LblDiferencia As System.Windows.Forms.Label
    Friend WithEvents TxtMoneda1 As System.Windows.Forms.TextBox
    Friend WithEvents LblMUSD As System.Windows.Forms.Label
    Friend WithEvents TxtDifer As System.Windows.Forms.TextBox
    Friend WithEvents lblfactor As System.Windows.Forms.Label
    Friend WithEvents datagrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents datagrid3 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
