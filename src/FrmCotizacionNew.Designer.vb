Partial Class FrmCotizacionNew
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TableLayoutPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutIzquierda = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutsup = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBoxEstado = New System.Windows.Forms.GroupBox()
        Me.DtFechaVencimiento = New System.Windows.Forms.DateTimePicker()
        Me.Txtdias = New System.Windows.Forms.TextBox()
        Me.LbEstado = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PanelSup = New System.Windows.Forms.Panel()
        Me.PanelCliente = New System.Windows.Forms.GroupBox()
        Me.BtnAgregarSedeCliente = New FontAwesome.Sharp.IconButton()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.CboSucursal = New System.Windows.Forms.ComboBox()
        Me.txtContacto = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.Label()
        Me.txtDireccion = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtRUC = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtcliID = New System.Windows.Forms.TextBox()
        Me.PanelDocumento = New System.Windows.Forms.GroupBox()
        Me.txtCotiID = New System.Windows.Forms.TextBox()
        Me.CboVendedor = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Dtfecha = New System.Windows.Forms.DateTimePicker()
        Me.txtNumero = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkIncluyeIGV = New System.Windows.Forms.CheckBox()
        Me.CboMoneda = New System.Windows.Forms.ComboBox()
        Me.CboCondicionPago = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtObservaciones = New System.Windows.Forms.TextBox()
        Me.BtnEditar = New FontAwesome.Sharp.IconButton()
        Me.txtCondiciones = New System.Windows.Forms.TextBox()
        Me.GroupBoxiNFORMACION = New System.Windows.Forms.GroupBox()
        Me.BtnQuitar = New FontAwesome.Sharp.IconButton()
        Me.btnagregar = New FontAwesome.Sharp.IconButton()
        Me.txtArticulo = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblPM = New System.Windows.Forms.Label()
        Me.TxtPrecioN = New System.Windows.Forms.TextBox()
        Me.TxtPrecioM = New System.Windows.Forms.TextBox()
        Me.TxtPrecioD = New System.Windows.Forms.TextBox()
        Me.LblPD = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtPreciov = New System.Windows.Forms.TextBox()
        Me.txtStock = New System.Windows.Forms.TextBox()
        Me.txtcantidad = New System.Windows.Forms.TextBox()
        Me.TxtImporte = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ChkPrecioMayor = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtObservacionDet = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtart_id = New System.Windows.Forms.TextBox()
        Me.TxtCostoUnitario = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TxtSubtotal = New System.Windows.Forms.TextBox()
        Me.TxtIgv = New System.Windows.Forms.TextBox()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.TxtSon = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanelDetalle = New System.Windows.Forms.Panel()
        Me.dgvDetalle = New System.Windows.Forms.DataGridView()
        Me.Item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Art_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Factor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ObservacionDet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descuento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostoUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostoTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.BtcCerrar = New FontAwesome.Sharp.IconButton()
        Me.btnPDF = New FontAwesome.Sharp.IconButton()
        Me.btnImprimir = New FontAwesome.Sharp.IconButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnGenerarVenta = New FontAwesome.Sharp.IconButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnAnular = New FontAwesome.Sharp.IconButton()
        Me.btnRechazar = New FontAwesome.Sharp.IconButton()
        Me.btnAprobar = New FontAwesome.Sharp.IconButton()
        Me.GroupBoxMante = New System.Windows.Forms.GroupBox()
        Me.btnbuscar = New FontAwesome.Sharp.IconButton()
        Me.btnguardar = New FontAwesome.Sharp.IconButton()
        Me.TableLayoutPrincipal.SuspendLayout()
        Me.TableLayoutIzquierda.SuspendLayout()
        Me.TableLayoutsup.SuspendLayout()
        Me.GroupBoxEstado.SuspendLayout()
        Me.PanelSup.SuspendLayout()
        Me.PanelCliente.SuspendLayout()
        Me.PanelDocumento.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxiNFORMACION.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelDetalle.SuspendLayout()
        CType(Me.dgvDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBotones.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBoxMante.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPrincipal
        '
        Me.TableLayoutPrincipal.ColumnCount = 2
        Me.TableLayoutPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 87.54717!))
        Me.TableLayoutPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.45283!))
        Me.TableLayoutPrincipal.Controls.Add(Me.TableLayoutIzquierda, 0, 0)
        Me.TableLayoutPrincipal.Controls.Add(Me.PanelBotones, 1, 0)
        Me.TableLayoutPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPrincipal.Name = "TableLayoutPrincipal"
        Me.TableLayoutPrincipal.RowCount = 1
        Me.TableLayoutPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPrincipal.Size = New System.Drawing.Size(1294, 661)
        Me.TableLayoutPrincipal.TabIndex = 0
        '
        'TableLayoutIzquierda
        '
        Me.TableLayoutIzquierda.ColumnCount = 1
        Me.TableLayoutIzquierda.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutIzquierda.Controls.Add(Me.TableLayoutsup, 0, 0)
        Me.TableLayoutIzquierda.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutIzquierda.Controls.Add(Me.Panel2, 0, 3)
        Me.TableLayoutIzquierda.Controls.Add(Me.PanelDetalle, 0, 2)
        Me.TableLayoutIzquierda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutIzquierda.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutIzquierda.Name = "TableLayoutIzquierda"
        Me.TableLayoutIzquierda.RowCount = 4
        Me.TableLayoutIzquierda.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 152.0!))
        Me.TableLayoutIzquierda.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 247.0!))
        Me.TableLayoutIzquierda.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutIzquierda.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutIzquierda.Size = New System.Drawing.Size(1126, 655)
        Me.TableLayoutIzquierda.TabIndex = 0
        '
        'TableLayoutsup
        '
        Me.TableLayoutsup.ColumnCount = 2
        Me.TableLayoutsup.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 76.41921!))
        Me.TableLayoutsup.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.58079!))
        Me.TableLayoutsup.Controls.Add(Me.GroupBoxEstado, 1, 0)
        Me.TableLayoutsup.Controls.Add(Me.PanelSup, 0, 0)
        Me.TableLayoutsup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutsup.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutsup.Name = "TableLayoutsup"
        Me.TableLayoutsup.RowCount = 1
        Me.TableLayoutsup.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutsup.Size = New System.Drawing.Size(1120, 146)
        Me.TableLayoutsup.TabIndex = 0
        '
        'GroupBoxEstado
        '
        Me.GroupBoxEstado.Controls.Add(Me.DtFechaVencimiento)
        Me.GroupBoxEstado.Controls.Add(Me.Txtdias)
        Me.GroupBoxEstado.Controls.Add(Me.LbEstado)
        Me.GroupBoxEstado.Controls.Add(Me.Label18)
        Me.GroupBoxEstado.Controls.Add(Me.Label19)
        Me.GroupBoxEstado.Controls.Add(Me.Label20)
        Me.GroupBoxEstado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxEstado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBoxEstado.Location = New System.Drawing.Point(858, 3)
        Me.GroupBoxEstado.Name = "GroupBoxEstado"
        Me.GroupBoxEstado.Size = New System.Drawing.Size(259, 140)
        Me.GroupBoxEstado.TabIndex = 0
        Me.GroupBoxEstado.TabStop = False
        Me.GroupBoxEstado.Text = "ESTADO ACTUAL"
        '
        'DtFechaVencimiento
        '
        Me.DtFechaVencimiento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtFechaVencimiento.Location = New System.Drawing.Point(89, 97)
        Me.DtFechaVencimiento.Name = "DtFechaVencimiento"
        Me.DtFechaVencimiento.Size = New System.Drawing.Size(115, 20)
        Me.DtFechaVencimiento.TabIndex = 3
        '
        'Txtdias
        '
        Me.Txtdias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtdias.Enabled = False
        Me.Txtdias.Location = New System.Drawing.Point(76, 66)
        Me.Txtdias.Name = "Txtdias"
        Me.Txtdias.Size = New System.Drawing.Size(39, 20)
        Me.Txtdias.TabIndex = 7
        '
        'LbEstado
        '
        Me.LbEstado.AutoSize = True
        Me.LbEstado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LbEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbEstado.ForeColor = System.Drawing.Color.White
        Me.LbEstado.Location = New System.Drawing.Point(47, 20)
        Me.LbEstado.Name = "LbEstado"
        Me.LbEstado.Size = New System.Drawing.Size(76, 26)
        Me.LbEstado.TabIndex = 0
        Me.LbEstado.Text = "XXXX"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(20, 71)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Validez :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(16, 100)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(71, 13)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Vencimiento :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(131, 68)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 13)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "días"
        '
        'PanelSup
        '
        Me.PanelSup.Controls.Add(Me.PanelCliente)
        Me.PanelSup.Controls.Add(Me.PanelDocumento)
        Me.PanelSup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSup.Location = New System.Drawing.Point(3, 3)
        Me.PanelSup.Name = "PanelSup"
        Me.PanelSup.Size = New System.Drawing.Size(849, 140)
        Me.PanelSup.TabIndex = 1
        '
        'PanelCliente
        '
        Me.PanelCliente.Controls.Add(Me.BtnAgregarSedeCliente)
        Me.PanelCliente.Controls.Add(Me.txtCliente)
        Me.PanelCliente.Controls.Add(Me.CboSucursal)
        Me.PanelCliente.Controls.Add(Me.txtContacto)
        Me.PanelCliente.Controls.Add(Me.txtTelefono)
        Me.PanelCliente.Controls.Add(Me.txtDireccion)
        Me.PanelCliente.Controls.Add(Me.Label10)
        Me.PanelCliente.Controls.Add(Me.Label15)
        Me.PanelCliente.Controls.Add(Me.Label14)
        Me.PanelCliente.Controls.Add(Me.Label9)
        Me.PanelCliente.Controls.Add(Me.txtRUC)
        Me.PanelCliente.Controls.Add(Me.Label8)
        Me.PanelCliente.Controls.Add(Me.Label7)
        Me.PanelCliente.Controls.Add(Me.Label6)
        Me.PanelCliente.Controls.Add(Me.TxtcliID)
        Me.PanelCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCliente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelCliente.Location = New System.Drawing.Point(0, 54)
        Me.PanelCliente.Name = "PanelCliente"
        Me.PanelCliente.Size = New System.Drawing.Size(849, 86)
        Me.PanelCliente.TabIndex = 1
        Me.PanelCliente.TabStop = False
        Me.PanelCliente.Text = "DATOS DEL CLIENTE"
        '
        'BtnAgregarSedeCliente
        '
        Me.BtnAgregarSedeCliente.IconChar = FontAwesome.Sharp.IconChar.Plus
        Me.BtnAgregarSedeCliente.IconColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnAgregarSedeCliente.IconFont = FontAwesome.Sharp.IconFont.Regular
        Me.BtnAgregarSedeCliente.IconSize = 22
        Me.BtnAgregarSedeCliente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAgregarSedeCliente.Location = New System.Drawing.Point(581, 37)
        Me.BtnAgregarSedeCliente.Name = "BtnAgregarSedeCliente"
        Me.BtnAgregarSedeCliente.Size = New System.Drawing.Size(35, 23)
        Me.BtnAgregarSedeCliente.TabIndex = 11
        Me.BtnAgregarSedeCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAgregarSedeCliente.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnAgregarSedeCliente.UseVisualStyleBackColor = True
        '
        'txtCliente
        '
        Me.txtCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCliente.Enabled = False
        Me.txtCliente.Location = New System.Drawing.Point(332, 16)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(456, 20)
        Me.txtCliente.TabIndex = 9
        '
        'CboSucursal
        '
        Me.CboSucursal.FormattingEnabled = True
        Me.CboSucursal.Location = New System.Drawing.Point(332, 39)
        Me.CboSucursal.Name = "CboSucursal"
        Me.CboSucursal.Size = New System.Drawing.Size(246, 21)
        Me.CboSucursal.TabIndex = 8
        '
        'txtContacto
        '
        Me.txtContacto.AutoSize = True
        Me.txtContacto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContacto.ForeColor = System.Drawing.Color.Black
        Me.txtContacto.Location = New System.Drawing.Point(97, 43)
        Me.txtContacto.Name = "txtContacto"
        Me.txtContacto.Size = New System.Drawing.Size(17, 13)
        Me.txtContacto.TabIndex = 7
        Me.txtContacto.Text = "xx"
        '
        'txtTelefono
        '
        Me.txtTelefono.AutoSize = True
        Me.txtTelefono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono.ForeColor = System.Drawing.Color.Black
        Me.txtTelefono.Location = New System.Drawing.Point(95, 64)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(17, 13)
        Me.txtTelefono.TabIndex = 7
        Me.txtTelefono.Text = "xx"
        '
        'txtDireccion
        '
        Me.txtDireccion.AutoSize = True
        Me.txtDireccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDireccion.ForeColor = System.Drawing.Color.Black
        Me.txtDireccion.Location = New System.Drawing.Point(332, 64)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(17, 13)
        Me.txtDireccion.TabIndex = 6
        Me.txtDireccion.Text = "xx"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(248, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Despacho en :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(24, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 13)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Telefono :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(23, 43)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Contacto :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(23, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Contacto :"
        '
        'txtRUC
        '
        Me.txtRUC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRUC.Location = New System.Drawing.Point(98, 17)
        Me.txtRUC.Name = "txtRUC"
        Me.txtRUC.Size = New System.Drawing.Size(128, 20)
        Me.txtRUC.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(272, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Sucursal :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(272, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Empresa :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(7, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Ruc CLiente :"
        '
        'TxtcliID
        '
        Me.TxtcliID.Location = New System.Drawing.Point(176, 17)
        Me.TxtcliID.Name = "TxtcliID"
        Me.TxtcliID.Size = New System.Drawing.Size(50, 20)
        Me.TxtcliID.TabIndex = 10
        '
        'PanelDocumento
        '
        Me.PanelDocumento.Controls.Add(Me.txtCotiID)
        Me.PanelDocumento.Controls.Add(Me.CboVendedor)
        Me.PanelDocumento.Controls.Add(Me.Label4)
        Me.PanelDocumento.Controls.Add(Me.Dtfecha)
        Me.PanelDocumento.Controls.Add(Me.txtNumero)
        Me.PanelDocumento.Controls.Add(Me.Label3)
        Me.PanelDocumento.Controls.Add(Me.Label1)
        Me.PanelDocumento.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDocumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelDocumento.Location = New System.Drawing.Point(0, 0)
        Me.PanelDocumento.Name = "PanelDocumento"
        Me.PanelDocumento.Size = New System.Drawing.Size(849, 54)
        Me.PanelDocumento.TabIndex = 0
        Me.PanelDocumento.TabStop = False
        Me.PanelDocumento.Text = "DATOS DE COTIZACION"
        '
        'txtCotiID
        '
        Me.txtCotiID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCotiID.Enabled = False
        Me.txtCotiID.Location = New System.Drawing.Point(110, 23)
        Me.txtCotiID.Name = "txtCotiID"
        Me.txtCotiID.Size = New System.Drawing.Size(63, 20)
        Me.txtCotiID.TabIndex = 5
        '
        'CboVendedor
        '
        Me.CboVendedor.FormattingEnabled = True
        Me.CboVendedor.Location = New System.Drawing.Point(544, 20)
        Me.CboVendedor.Name = "CboVendedor"
        Me.CboVendedor.Size = New System.Drawing.Size(244, 21)
        Me.CboVendedor.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(465, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Vendedor : "
        '
        'Dtfecha
        '
        Me.Dtfecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dtfecha.Location = New System.Drawing.Point(335, 19)
        Me.Dtfecha.Name = "Dtfecha"
        Me.Dtfecha.Size = New System.Drawing.Size(115, 20)
        Me.Dtfecha.TabIndex = 1
        '
        'txtNumero
        '
        Me.txtNumero.AutoSize = True
        Me.txtNumero.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNumero.Location = New System.Drawing.Point(186, 27)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(28, 13)
        Me.txtNumero.TabIndex = 1
        Me.txtNumero.Text = "000"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(279, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Fecha :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(17, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nº Cotización :"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBoxiNFORMACION)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 155)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1120, 241)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkIncluyeIGV)
        Me.GroupBox3.Controls.Add(Me.CboMoneda)
        Me.GroupBox3.Controls.Add(Me.CboCondicionPago)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(722, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(396, 188)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "CONDICIONES DE PAGO"
        '
        'chkIncluyeIGV
        '
        Me.chkIncluyeIGV.AutoSize = True
        Me.chkIncluyeIGV.Location = New System.Drawing.Point(112, 81)
        Me.chkIncluyeIGV.Name = "chkIncluyeIGV"
        Me.chkIncluyeIGV.Size = New System.Drawing.Size(89, 17)
        Me.chkIncluyeIGV.TabIndex = 7
        Me.chkIncluyeIGV.Text = "Incluye Igv"
        Me.chkIncluyeIGV.UseVisualStyleBackColor = True
        '
        'CboMoneda
        '
        Me.CboMoneda.Enabled = False
        Me.CboMoneda.FormattingEnabled = True
        Me.CboMoneda.Items.AddRange(New Object() {"PEN", "USD"})
        Me.CboMoneda.Location = New System.Drawing.Point(112, 54)
        Me.CboMoneda.Name = "CboMoneda"
        Me.CboMoneda.Size = New System.Drawing.Size(231, 21)
        Me.CboMoneda.TabIndex = 6
        '
        'CboCondicionPago
        '
        Me.CboCondicionPago.FormattingEnabled = True
        Me.CboCondicionPago.Location = New System.Drawing.Point(112, 30)
        Me.CboCondicionPago.Name = "CboCondicionPago"
        Me.CboCondicionPago.Size = New System.Drawing.Size(229, 21)
        Me.CboCondicionPago.TabIndex = 5
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(38, 57)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 13)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Moneda :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(6, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(100, 13)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Forma de Pago :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TxtObservaciones)
        Me.GroupBox2.Controls.Add(Me.BtnEditar)
        Me.GroupBox2.Controls.Add(Me.txtCondiciones)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(711, 188)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "CONDICIONES COMERCIALES"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(308, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(172, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Observaciones de Cotizacion"
        '
        'TxtObservaciones
        '
        Me.TxtObservaciones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtObservaciones.Location = New System.Drawing.Point(308, 97)
        Me.TxtObservaciones.Multiline = True
        Me.TxtObservaciones.Name = "TxtObservaciones"
        Me.TxtObservaciones.Size = New System.Drawing.Size(397, 33)
        Me.TxtObservaciones.TabIndex = 8
        '
        'BtnEditar
        '
        Me.BtnEditar.ForeColor = System.Drawing.Color.Black
        Me.BtnEditar.IconChar = FontAwesome.Sharp.IconChar.Pen
        Me.BtnEditar.IconColor = System.Drawing.Color.Peru
        Me.BtnEditar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnEditar.IconSize = 32
        Me.BtnEditar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEditar.Location = New System.Drawing.Point(275, 6)
        Me.BtnEditar.Name = "BtnEditar"
        Me.BtnEditar.Size = New System.Drawing.Size(98, 31)
        Me.BtnEditar.TabIndex = 4
        Me.BtnEditar.Text = "Editar..."
        Me.BtnEditar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEditar.UseVisualStyleBackColor = True
        '
        'txtCondiciones
        '
        Me.txtCondiciones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCondiciones.Enabled = False
        Me.txtCondiciones.Location = New System.Drawing.Point(9, 20)
        Me.txtCondiciones.Multiline = True
        Me.txtCondiciones.Name = "txtCondiciones"
        Me.txtCondiciones.Size = New System.Drawing.Size(293, 111)
        Me.txtCondiciones.TabIndex = 0
        '
        'GroupBoxiNFORMACION
        '
        Me.GroupBoxiNFORMACION.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBoxiNFORMACION.Controls.Add(Me.BtnQuitar)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.btnagregar)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.txtArticulo)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.Label30)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.Label28)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.Label29)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.lblPM)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.TxtPrecioN)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.TxtPrecioM)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.TxtPrecioD)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.LblPD)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.Label26)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.TxtPreciov)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.txtStock)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.txtcantidad)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.TxtImporte)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.Label25)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.ChkPrecioMayor)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.Label24)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.txtObservacionDet)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.Label32)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.Label21)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.txtart_id)
        Me.GroupBoxiNFORMACION.Controls.Add(Me.TxtCostoUnitario)
        Me.GroupBoxiNFORMACION.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBoxiNFORMACION.Location = New System.Drawing.Point(0, 188)
        Me.GroupBoxiNFORMACION.Name = "GroupBoxiNFORMACION"
        Me.GroupBoxiNFORMACION.Size = New System.Drawing.Size(1118, 51)
        Me.GroupBoxiNFORMACION.TabIndex = 0
        Me.GroupBoxiNFORMACION.TabStop = False
        '
        'BtnQuitar
        '
        Me.BtnQuitar.BackColor = System.Drawing.Color.Red
        Me.BtnQuitar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnQuitar.ForeColor = System.Drawing.Color.White
        Me.BtnQuitar.IconChar = FontAwesome.Sharp.IconChar.X
        Me.BtnQuitar.IconColor = System.Drawing.Color.White
        Me.BtnQuitar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnQuitar.IconSize = 24
        Me.BtnQuitar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnQuitar.Location = New System.Drawing.Point(1038, 9)
        Me.BtnQuitar.Name = "BtnQuitar"
        Me.BtnQuitar.Size = New System.Drawing.Size(75, 36)
        Me.BtnQuitar.TabIndex = 45
        Me.BtnQuitar.Text = "Quitar"
        Me.BtnQuitar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnQuitar.UseVisualStyleBackColor = False
        '
        'btnagregar
        '
        Me.btnagregar.BackColor = System.Drawing.Color.Green
        Me.btnagregar.ForeColor = System.Drawing.Color.White
        Me.btnagregar.IconChar = FontAwesome.Sharp.IconChar.Plus
        Me.btnagregar.IconColor = System.Drawing.Color.White
        Me.btnagregar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnagregar.IconSize = 28
        Me.btnagregar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnagregar.Location = New System.Drawing.Point(958, 9)
        Me.btnagregar.Name = "btnagregar"
        Me.btnagregar.Size = New System.Drawing.Size(84, 36)
        Me.btnagregar.TabIndex = 11
        Me.btnagregar.Text = "Agreagar"
        Me.btnagregar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnagregar.UseVisualStyleBackColor = False
        '
        'txtArticulo
        '
        Me.txtArticulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArticulo.Location = New System.Drawing.Point(42, 24)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(379, 20)
        Me.txtArticulo.TabIndex = 27
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(419, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(89, 13)
        Me.Label30.TabIndex = 6
        Me.Label30.Text = "Observacion item"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(555, 8)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(43, 13)
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "Precio :"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(51, 8)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(48, 13)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Articulo :"
        '
        'lblPM
        '
        Me.lblPM.AutoSize = True
        Me.lblPM.Location = New System.Drawing.Point(605, 8)
        Me.lblPM.Name = "lblPM"
        Me.lblPM.Size = New System.Drawing.Size(34, 13)
        Me.lblPM.TabIndex = 7
        Me.lblPM.Text = "P/M :"
        '
        'TxtPrecioN
        '
        Me.TxtPrecioN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPrecioN.Location = New System.Drawing.Point(558, 24)
        Me.TxtPrecioN.Name = "TxtPrecioN"
        Me.TxtPrecioN.Size = New System.Drawing.Size(46, 20)
        Me.TxtPrecioN.TabIndex = 5
        '
        'TxtPrecioM
        '
        Me.TxtPrecioM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPrecioM.Location = New System.Drawing.Point(605, 24)
        Me.TxtPrecioM.Name = "TxtPrecioM"
        Me.TxtPrecioM.Size = New System.Drawing.Size(43, 20)
        Me.TxtPrecioM.TabIndex = 12
        '
        'TxtPrecioD
        '
        Me.TxtPrecioD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPrecioD.Location = New System.Drawing.Point(650, 24)
        Me.TxtPrecioD.Name = "TxtPrecioD"
        Me.TxtPrecioD.Size = New System.Drawing.Size(43, 20)
        Me.TxtPrecioD.TabIndex = 12
        Me.TxtPrecioD.Visible = False
        '
        'LblPD
        '
        Me.LblPD.AutoSize = True
        Me.LblPD.Location = New System.Drawing.Point(652, 8)
        Me.LblPD.Name = "LblPD"
        Me.LblPD.Size = New System.Drawing.Size(33, 13)
        Me.LblPD.TabIndex = 7
        Me.LblPD.Text = "P/D :"
        Me.LblPD.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(697, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(47, 13)
        Me.Label26.TabIndex = 24
        Me.Label26.Text = "P/Venta"
        '
        'TxtPreciov
        '
        Me.TxtPreciov.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtPreciov.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPreciov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPreciov.Location = New System.Drawing.Point(696, 24)
        Me.TxtPreciov.Name = "TxtPreciov"
        Me.TxtPreciov.ReadOnly = True
        Me.TxtPreciov.Size = New System.Drawing.Size(53, 20)
        Me.TxtPreciov.TabIndex = 12
        '
        'txtStock
        '
        Me.txtStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStock.Location = New System.Drawing.Point(751, 24)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.Size = New System.Drawing.Size(45, 20)
        Me.txtStock.TabIndex = 13
        '
        'txtcantidad
        '
        Me.txtcantidad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcantidad.Location = New System.Drawing.Point(799, 24)
        Me.txtcantidad.Name = "txtcantidad"
        Me.txtcantidad.Size = New System.Drawing.Size(37, 20)
        Me.txtcantidad.TabIndex = 10
        '
        'TxtImporte
        '
        Me.TxtImporte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtImporte.Location = New System.Drawing.Point(840, 24)
        Me.TxtImporte.Name = "TxtImporte"
        Me.TxtImporte.Size = New System.Drawing.Size(43, 20)
        Me.TxtImporte.TabIndex = 15
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(749, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 13)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "Stock :"
        '
        'ChkPrecioMayor
        '
        Me.ChkPrecioMayor.AutoSize = True
        Me.ChkPrecioMayor.Location = New System.Drawing.Point(889, 21)
        Me.ChkPrecioMayor.Name = "ChkPrecioMayor"
        Me.ChkPrecioMayor.Size = New System.Drawing.Size(67, 17)
        Me.ChkPrecioMayor.TabIndex = 16
        Me.ChkPrecioMayor.Text = "V/Mayor"
        Me.ChkPrecioMayor.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(800, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 13)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "Cant. :"
        '
        'txtObservacionDet
        '
        Me.txtObservacionDet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObservacionDet.Location = New System.Drawing.Point(420, 24)
        Me.txtObservacionDet.Name = "txtObservacionDet"
        Me.txtObservacionDet.Size = New System.Drawing.Size(132, 20)
        Me.txtObservacionDet.TabIndex = 26
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(3, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(29, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Cod:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(839, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(42, 13)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Importe"
        '
        'txtart_id
        '
        Me.txtart_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtart_id.Location = New System.Drawing.Point(3, 24)
        Me.txtart_id.Name = "txtart_id"
        Me.txtart_id.Size = New System.Drawing.Size(42, 20)
        Me.txtart_id.TabIndex = 9
        '
        'TxtCostoUnitario
        '
        Me.TxtCostoUnitario.Location = New System.Drawing.Point(308, 21)
        Me.TxtCostoUnitario.Name = "TxtCostoUnitario"
        Me.TxtCostoUnitario.Size = New System.Drawing.Size(100, 20)
        Me.TxtCostoUnitario.TabIndex = 46
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TxtSubtotal)
        Me.Panel2.Controls.Add(Me.TxtIgv)
        Me.Panel2.Controls.Add(Me.TxtTotal)
        Me.Panel2.Controls.Add(Me.TxtSon)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 597)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1120, 55)
        Me.Panel2.TabIndex = 3
        '
        'TxtSubtotal
        '
        Me.TxtSubtotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSubtotal.Enabled = False
        Me.TxtSubtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSubtotal.Location = New System.Drawing.Point(614, 13)
        Me.TxtSubtotal.Name = "TxtSubtotal"
        Me.TxtSubtotal.Size = New System.Drawing.Size(98, 21)
        Me.TxtSubtotal.TabIndex = 7
        '
        'TxtIgv
        '
        Me.TxtIgv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIgv.Enabled = False
        Me.TxtIgv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIgv.Location = New System.Drawing.Point(804, 13)
        Me.TxtIgv.Name = "TxtIgv"
        Me.TxtIgv.Size = New System.Drawing.Size(86, 21)
        Me.TxtIgv.TabIndex = 6
        '
        'TxtTotal
        '
        Me.TxtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotal.Enabled = False
        Me.TxtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotal.Location = New System.Drawing.Point(982, 11)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(131, 26)
        Me.TxtTotal.TabIndex = 5
        '
        'TxtSon
        '
        Me.TxtSon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSon.Enabled = False
        Me.TxtSon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSon.Location = New System.Drawing.Point(53, 15)
        Me.TxtSon.Name = "TxtSon"
        Me.TxtSon.Size = New System.Drawing.Size(474, 21)
        Me.TxtSon.TabIndex = 4
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(907, 16)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(69, 17)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "TOTAL :"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(734, 18)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(64, 13)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "Igv (18%):"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(544, 19)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(66, 13)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "Sub total :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(7, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "SON :"
        '
        'PanelDetalle
        '
        Me.PanelDetalle.Controls.Add(Me.dgvDetalle)
        Me.PanelDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDetalle.Location = New System.Drawing.Point(3, 402)
        Me.PanelDetalle.Name = "PanelDetalle"
        Me.PanelDetalle.Size = New System.Drawing.Size(1120, 189)
        Me.PanelDetalle.TabIndex = 4
        '
        'dgvDetalle
        '
        Me.dgvDetalle.AllowUserToAddRows = False
        Me.dgvDetalle.AllowUserToDeleteRows = False
        Me.dgvDetalle.AllowUserToOrderColumns = True
        Me.dgvDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Item, Me.Art_id, Me.Articulo, Me.Cantidad, Me.Precio, Me.Importe, Me.ValorUnitario, Me.SubTotal, Me.IGV, Me.Factor, Me.ObservacionDet, Me.Descuento, Me.CostoUnitario, Me.CostoTotal})
        Me.dgvDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetalle.Location = New System.Drawing.Point(0, 0)
        Me.dgvDetalle.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvDetalle.Name = "dgvDetalle"
        Me.dgvDetalle.ReadOnly = True
        Me.dgvDetalle.RowHeadersVisible = False
        Me.dgvDetalle.RowHeadersWidth = 51
        Me.dgvDetalle.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvDetalle.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Blue
        Me.dgvDetalle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDetalle.Size = New System.Drawing.Size(1120, 189)
        Me.dgvDetalle.TabIndex = 3
        '
        'Item
        '
        Me.Item.HeaderText = "Item"
        Me.Item.MinimumWidth = 6
        Me.Item.Name = "Item"
        Me.Item.ReadOnly = True
        Me.Item.Width = 40
        '
        'Art_id
        '
        Me.Art_id.HeaderText = "Art_id"
        Me.Art_id.Name = "Art_id"
        Me.Art_id.ReadOnly = True
        Me.Art_id.Visible = False
        '
        'Articulo
        '
        Me.Articulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Articulo.HeaderText = "Articulo"
        Me.Articulo.MinimumWidth = 6
        Me.Articulo.Name = "Articulo"
        Me.Articulo.ReadOnly = True
        '
        'Cantidad
        '
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.MinimumWidth = 6
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 74
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        Me.Precio.HeaderText = "Precio"
        Me.Precio.MinimumWidth = 6
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Width = 62
        '
        'Importe
        '
        Me.Importe.HeaderText = "Importe"
        Me.Importe.MinimumWidth = 6
        Me.Importe.Name = "Importe"
        Me.Importe.ReadOnly = True
        Me.Importe.Width = 67
        '
        'ValorUnitario
        '
        Me.ValorUnitario.HeaderText = "ValorUnitario"
        Me.ValorUnitario.Name = "ValorUnitario"
        Me.ValorUnitario.ReadOnly = True
        Me.ValorUnitario.Visible = False
        '
        'SubTotal
        '
        Me.SubTotal.HeaderText = "SubTotal"
        Me.SubTotal.Name = "SubTotal"
        Me.SubTotal.ReadOnly = True
        Me.SubTotal.Visible = False
        '
        'IGV
        '
        Me.IGV.HeaderText = "IGV"
        Me.IGV.Name = "IGV"
        Me.IGV.ReadOnly = True
        Me.IGV.Visible = False
        '
        'Factor
        '
        Me.Factor.HeaderText = "Factor"
        Me.Factor.Name = "Factor"
        Me.Factor.ReadOnly = True
        Me.Factor.Visible = False
        '
        'ObservacionDet
        '
        Me.ObservacionDet.HeaderText = "ObservacionDet"
        Me.ObservacionDet.Name = "ObservacionDet"
        Me.ObservacionDet.ReadOnly = True
        '
        'Descuento
        '
        Me.Descuento.HeaderText = "Descuento"
        Me.Descuento.Name = "Descuento"
        Me.Descuento.ReadOnly = True
        Me.Descuento.Visible = False
        '
        'CostoUnitario
        '
        Me.CostoUnitario.HeaderText = "CostoUnitario"
        Me.CostoUnitario.Name = "CostoUnitario"
        Me.CostoUnitario.ReadOnly = True
        Me.CostoUnitario.Visible = False
        '
        'CostoTotal
        '
        Me.CostoTotal.HeaderText = "CostoTotal"
        Me.CostoTotal.Name = "CostoTotal"
        Me.CostoTotal.ReadOnly = True
        Me.CostoTotal.Visible = False
        '
        'PanelBotones
        '
        Me.PanelBotones.Controls.Add(Me.GroupBox6)
        Me.PanelBotones.Controls.Add(Me.GroupBox5)
        Me.PanelBotones.Controls.Add(Me.GroupBox4)
        Me.PanelBotones.Controls.Add(Me.GroupBoxMante)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBotones.Location = New System.Drawing.Point(1135, 3)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(156, 655)
        Me.PanelBotones.TabIndex = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.BtcCerrar)
        Me.GroupBox6.Controls.Add(Me.btnPDF)
        Me.GroupBox6.Controls.Add(Me.btnImprimir)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox6.Location = New System.Drawing.Point(0, 413)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(156, 195)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "SALIDA"
        '
        'BtcCerrar
        '
        Me.BtcCerrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtcCerrar.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtcCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtcCerrar.IconChar = FontAwesome.Sharp.IconChar.RightFromBracket
        Me.BtcCerrar.IconColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtcCerrar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtcCerrar.IconSize = 32
        Me.BtcCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtcCerrar.Location = New System.Drawing.Point(3, 95)
        Me.BtcCerrar.Name = "BtcCerrar"
        Me.BtcCerrar.Size = New System.Drawing.Size(150, 36)
        Me.BtcCerrar.TabIndex = 6
        Me.BtcCerrar.Text = "Cerrar"
        Me.BtcCerrar.UseVisualStyleBackColor = False
        '
        'btnPDF
        '
        Me.btnPDF.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPDF.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnPDF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPDF.ForeColor = System.Drawing.Color.White
        Me.btnPDF.IconChar = FontAwesome.Sharp.IconChar.FilePdf
        Me.btnPDF.IconColor = System.Drawing.Color.White
        Me.btnPDF.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnPDF.IconSize = 32
        Me.btnPDF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPDF.Location = New System.Drawing.Point(3, 55)
        Me.btnPDF.Name = "btnPDF"
        Me.btnPDF.Size = New System.Drawing.Size(150, 40)
        Me.btnPDF.TabIndex = 3
        Me.btnPDF.Text = "PDF"
        Me.btnPDF.UseVisualStyleBackColor = False
        '
        'btnImprimir
        '
        Me.btnImprimir.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnImprimir.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnImprimir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.ForeColor = System.Drawing.Color.Black
        Me.btnImprimir.IconChar = FontAwesome.Sharp.IconChar.Print
        Me.btnImprimir.IconColor = System.Drawing.Color.DimGray
        Me.btnImprimir.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnImprimir.IconSize = 32
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.Location = New System.Drawing.Point(3, 16)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(150, 39)
        Me.btnImprimir.TabIndex = 2
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnGenerarVenta)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Location = New System.Drawing.Point(0, 313)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(156, 100)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "ACCIONES"
        '
        'btnGenerarVenta
        '
        Me.btnGenerarVenta.BackColor = System.Drawing.Color.Blue
        Me.btnGenerarVenta.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnGenerarVenta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerarVenta.ForeColor = System.Drawing.Color.White
        Me.btnGenerarVenta.IconChar = FontAwesome.Sharp.IconChar.CircleDollarToSlot
        Me.btnGenerarVenta.IconColor = System.Drawing.Color.White
        Me.btnGenerarVenta.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnGenerarVenta.IconSize = 30
        Me.btnGenerarVenta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGenerarVenta.Location = New System.Drawing.Point(3, 16)
        Me.btnGenerarVenta.Name = "btnGenerarVenta"
        Me.btnGenerarVenta.Size = New System.Drawing.Size(150, 40)
        Me.btnGenerarVenta.TabIndex = 3
        Me.btnGenerarVenta.Text = "Generar Venta"
        Me.btnGenerarVenta.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnAnular)
        Me.GroupBox4.Controls.Add(Me.btnRechazar)
        Me.GroupBox4.Controls.Add(Me.btnAprobar)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(0, 146)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(156, 167)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ESTADOS"
        '
        'btnAnular
        '
        Me.btnAnular.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAnular.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAnular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnular.IconChar = FontAwesome.Sharp.IconChar.RotateLeft
        Me.btnAnular.IconColor = System.Drawing.Color.White
        Me.btnAnular.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAnular.IconSize = 32
        Me.btnAnular.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnular.Location = New System.Drawing.Point(3, 91)
        Me.btnAnular.Name = "btnAnular"
        Me.btnAnular.Size = New System.Drawing.Size(150, 36)
        Me.btnAnular.TabIndex = 6
        Me.btnAnular.Text = "Anular"
        Me.btnAnular.UseVisualStyleBackColor = False
        '
        'btnRechazar
        '
        Me.btnRechazar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnRechazar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnRechazar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRechazar.ForeColor = System.Drawing.Color.White
        Me.btnRechazar.IconChar = FontAwesome.Sharp.IconChar.TrashCan
        Me.btnRechazar.IconColor = System.Drawing.Color.White
        Me.btnRechazar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnRechazar.IconSize = 34
        Me.btnRechazar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRechazar.Location = New System.Drawing.Point(3, 56)
        Me.btnRechazar.Name = "btnRechazar"
        Me.btnRechazar.Size = New System.Drawing.Size(150, 35)
        Me.btnRechazar.TabIndex = 4
        Me.btnRechazar.Text = "Rechazar"
        Me.btnRechazar.UseVisualStyleBackColor = False
        '
        'btnAprobar
        '
        Me.btnAprobar.BackColor = System.Drawing.Color.Green
        Me.btnAprobar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAprobar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAprobar.ForeColor = System.Drawing.Color.White
        Me.btnAprobar.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnAprobar.IconColor = System.Drawing.Color.White
        Me.btnAprobar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAprobar.IconSize = 32
        Me.btnAprobar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAprobar.Location = New System.Drawing.Point(3, 16)
        Me.btnAprobar.Name = "btnAprobar"
        Me.btnAprobar.Size = New System.Drawing.Size(150, 40)
        Me.btnAprobar.TabIndex = 1
        Me.btnAprobar.Text = "Aprobar"
        Me.btnAprobar.UseVisualStyleBackColor = False
        '
        'GroupBoxMante
        '
        Me.GroupBoxMante.Controls.Add(Me.btnbuscar)
        Me.GroupBoxMante.Controls.Add(Me.btnguardar)
        Me.GroupBoxMante.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxMante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMante.ForeColor = System.Drawing.Color.Blue
        Me.GroupBoxMante.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxMante.Name = "GroupBoxMante"
        Me.GroupBoxMante.Size = New System.Drawing.Size(156, 146)
        Me.GroupBoxMante.TabIndex = 0
        Me.GroupBoxMante.TabStop = False
        Me.GroupBoxMante.Text = "MANTENIMIENTO"
        '
        'btnbuscar
        '
        Me.btnbuscar.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnbuscar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnbuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnbuscar.ForeColor = System.Drawing.Color.White
        Me.btnbuscar.IconChar = FontAwesome.Sharp.IconChar.MagnifyingGlass
        Me.btnbuscar.IconColor = System.Drawing.Color.Yellow
        Me.btnbuscar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnbuscar.IconSize = 32
        Me.btnbuscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbuscar.Location = New System.Drawing.Point(3, 57)
        Me.btnbuscar.Name = "btnbuscar"
        Me.btnbuscar.Size = New System.Drawing.Size(150, 40)
        Me.btnbuscar.TabIndex = 6
        Me.btnbuscar.Text = "Buscar..."
        Me.btnbuscar.UseVisualStyleBackColor = False
        '
        'btnguardar
        '
        Me.btnguardar.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnguardar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnguardar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnguardar.ForeColor = System.Drawing.Color.White
        Me.btnguardar.IconChar = FontAwesome.Sharp.IconChar.FloppyDisk
        Me.btnguardar.IconColor = System.Drawing.Color.White
        Me.btnguardar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnguardar.IconSize = 34
        Me.btnguardar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnguardar.Location = New System.Drawing.Point(3, 16)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(150, 41)
        Me.btnguardar.TabIndex = 5
        Me.btnguardar.Text = "Guardar"
        Me.btnguardar.UseVisualStyleBackColor = False
        '
        'FrmCotizacionNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1294, 661)
        Me.Controls.Add(Me.TableLayoutPrincipal)
        Me.Name = "FrmCotizacionNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "COTIZACION DE PRODUCTOS - COTIZACION V2"
        Me.TableLayoutPrincipal.ResumeLayout(False)
        Me.TableLayoutIzquierda.ResumeLayout(False)
        Me.TableLayoutsup.ResumeLayout(False)
        Me.GroupBoxEstado.ResumeLayout(False)
        Me.GroupBoxEstado.PerformLayout()
        Me.PanelSup.ResumeLayout(False)
        Me.PanelCliente.ResumeLayout(False)
        Me.PanelCliente.PerformLayout()
        Me.PanelDocumento.ResumeLayout(False)
        Me.PanelDocumento.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxiNFORMACION.ResumeLayout(False)
        Me.GroupBoxiNFORMACION.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelDetalle.ResumeLayout(False)
        CType(Me.dgvDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBotones.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBoxMante.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
