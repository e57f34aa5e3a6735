Partial Class FrmRegistroVentaNew
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.SplitPrincipal = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutCabecera = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelDocumento = New System.Windows.Forms.Panel()
        Me.dtVencimiento = New System.Windows.Forms.DateTimePicker()
        Me.dtFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtserie = New System.Windows.Forms.TextBox()
        Me.CboTipoDocumento = New System.Windows.Forms.ComboBox()
        Me.txtnumdoc = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtVentaID = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelOrigen = New System.Windows.Forms.Panel()
        Me.txtoc = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtGuia = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtCotiID = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelCliente = New System.Windows.Forms.Panel()
        Me.TxtCliente = New System.Windows.Forms.TextBox()
        Me.TxtDireccion = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtRuc_dni = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtClienteID = New System.Windows.Forms.TextBox()
        Me.TableLayoutCondiciones = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelCondiciones = New System.Windows.Forms.Panel()
        Me.CboCondicionPago = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkIncluyeIGV = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PanelVenta = New System.Windows.Forms.Panel()
        Me.CboAlmacen = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CboMoneda = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PanelAdiciones = New System.Windows.Forms.Panel()
        Me.optCreditoCD = New System.Windows.Forms.RadioButton()
        Me.optcreditoCR = New System.Windows.Forms.RadioButton()
        Me.optcreditoN = New System.Windows.Forms.RadioButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PanelCaptura = New System.Windows.Forms.Panel()
        Me.BtnQuitar = New FontAwesome.Sharp.IconButton()
        Me.btnagregar = New FontAwesome.Sharp.IconButton()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.chbartprecioventamayor = New System.Windows.Forms.CheckBox()
        Me.Txtimporte = New System.Windows.Forms.TextBox()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.txtartstock = New System.Windows.Forms.TextBox()
        Me.txtPreciov = New System.Windows.Forms.TextBox()
        Me.txtartprecioventamayor = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtartprecioventa = New System.Windows.Forms.TextBox()
        Me.txtartnombre = New System.Windows.Forms.TextBox()
        Me.txtart_id = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtcosto = New System.Windows.Forms.TextBox()
        Me.PanelDetalle = New System.Windows.Forms.Panel()
        Me.dgvDetalle = New System.Windows.Forms.DataGridView()
        Me.Item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Art_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Um = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ValorUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Igv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Factor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostoUnitario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelObservacion = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtObservacion = New System.Windows.Forms.TextBox()
        Me.PanelEstados = New System.Windows.Forms.Panel()
        Me.TxtEstadoVenta = New System.Windows.Forms.TextBox()
        Me.TxtEstadopago = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.PanelTotales = New System.Windows.Forms.Panel()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.TxtSubtotal = New System.Windows.Forms.TextBox()
        Me.TxtIgv = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtvenmontoletras = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelAcciones = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2Acciones = New System.Windows.Forms.TableLayoutPanel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.PanelAccion = New System.Windows.Forms.Panel()
        Me.BtnCancelar = New FontAwesome.Sharp.IconButton()
        Me.btnbuscar = New FontAwesome.Sharp.IconButton()
        Me.btneliminar = New FontAwesome.Sharp.IconButton()
        Me.btnmodificar = New FontAwesome.Sharp.IconButton()
        Me.btnguardar = New FontAwesome.Sharp.IconButton()
        Me.btnnuevo = New FontAwesome.Sharp.IconButton()
        Me.PanelProcesos = New System.Windows.Forms.Panel()
        Me.btnFacturar = New FontAwesome.Sharp.IconButton()
        Me.btngenerarguia = New FontAwesome.Sharp.IconButton()
        Me.btnfacturarNubefact = New FontAwesome.Sharp.IconButton()
        Me.btnconfirmar = New FontAwesome.Sharp.IconButton()
        Me.PanelSunat = New System.Windows.Forms.Panel()
        Me.IconButton4 = New FontAwesome.Sharp.IconButton()
        Me.IconButton2 = New FontAwesome.Sharp.IconButton()
        Me.PanelOtros = New System.Windows.Forms.Panel()
        Me.dgsunatitems = New System.Windows.Forms.DataGridView()
        Me.dgsunat = New System.Windows.Forms.DataGridView()
        Me.btncerrar = New FontAwesome.Sharp.IconButton()
        Me.btngenerarpago = New FontAwesome.Sharp.IconButton()
        Me.btnrecalcular = New FontAwesome.Sharp.IconButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtlocal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtusunombre = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.SplitPrincipal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPrincipal.Panel1.SuspendLayout()
        Me.SplitPrincipal.Panel2.SuspendLayout()
        Me.SplitPrincipal.SuspendLayout()
        Me.TableLayoutPrincipal.SuspendLayout()
        Me.TableLayoutCabecera.SuspendLayout()
        Me.PanelDocumento.SuspendLayout()
        Me.PanelOrigen.SuspendLayout()
        Me.PanelCliente.SuspendLayout()
        Me.TableLayoutCondiciones.SuspendLayout()
        Me.PanelCondiciones.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelVenta.SuspendLayout()
        Me.PanelAdiciones.SuspendLayout()
        Me.PanelCaptura.SuspendLayout()
        Me.PanelDetalle.SuspendLayout()
        CType(Me.dgvDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PanelObservacion.SuspendLayout()
        Me.PanelEstados.SuspendLayout()
        Me.PanelTotales.SuspendLayout()
        Me.PanelAcciones.SuspendLayout()
        Me.TableLayoutPanel2Acciones.SuspendLayout()
        Me.PanelAccion.SuspendLayout()
        Me.PanelProcesos.SuspendLayout()
        Me.PanelSunat.SuspendLayout()
        Me.PanelOtros.SuspendLayout()
        CType(Me.dgsunatitems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgsunat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitPrincipal
        '
        Me.SplitPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitPrincipal.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.SplitPrincipal.Name = "SplitPrincipal"
        '
        'SplitPrincipal.Panel1
        '
        Me.SplitPrincipal.Panel1.Controls.Add(Me.TableLayoutPrincipal)
        '
        'SplitPrincipal.Panel2
        '
        Me.SplitPrincipal.Panel2.Controls.Add(Me.PanelAcciones)
        Me.SplitPrincipal.Size = New System.Drawing.Size(1557, 721)
        Me.SplitPrincipal.SplitterDistance = 1410
        Me.SplitPrincipal.TabIndex = 0
        '
        'TableLayoutPrincipal
        '
        Me.TableLayoutPrincipal.ColumnCount = 1
        Me.TableLayoutPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPrincipal.Controls.Add(Me.TableLayoutCabecera, 0, 0)
        Me.TableLayoutPrincipal.Controls.Add(Me.TableLayoutCondiciones, 0, 1)
        Me.TableLayoutPrincipal.Controls.Add(Me.PanelCaptura, 0, 2)
        Me.TableLayoutPrincipal.Controls.Add(Me.PanelDetalle, 0, 3)
        Me.TableLayoutPrincipal.Controls.Add(Me.TableLayoutPanel1, 0, 4)
        Me.TableLayoutPrincipal.Controls.Add(Me.Panel1, 0, 5)
        Me.TableLayoutPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPrincipal.Name = "TableLayoutPrincipal"
        Me.TableLayoutPrincipal.RowCount = 6
        Me.TableLayoutPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 76.0!))
        Me.TableLayoutPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 68.0!))
        Me.TableLayoutPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPrincipal.Size = New System.Drawing.Size(1410, 721)
        Me.TableLayoutPrincipal.TabIndex = 0
        '
        'TableLayoutCabecera
        '
        Me.TableLayoutCabecera.ColumnCount = 3
        Me.TableLayoutCabecera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.25!))
        Me.TableLayoutCabecera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutCabecera.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 43.75!))
        Me.TableLayoutCabecera.Controls.Add(Me.PanelDocumento, 0, 1)
        Me.TableLayoutCabecera.Controls.Add(Me.PanelOrigen, 1, 1)
        Me.TableLayoutCabecera.Controls.Add(Me.PanelCliente, 2, 1)
        Me.TableLayoutCabecera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutCabecera.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutCabecera.Name = "TableLayoutCabecera"
        Me.TableLayoutCabecera.RowCount = 2
        Me.TableLayoutCabecera.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutCabecera.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutCabecera.Size = New System.Drawing.Size(1404, 134)
        Me.TableLayoutCabecera.TabIndex = 0
        '
        'PanelDocumento
        '
        Me.PanelDocumento.BackColor = System.Drawing.SystemColors.Control
        Me.PanelDocumento.Controls.Add(Me.dtVencimiento)
        Me.PanelDocumento.Controls.Add(Me.dtFecha)
        Me.PanelDocumento.Controls.Add(Me.Label8)
        Me.PanelDocumento.Controls.Add(Me.Label28)
        Me.PanelDocumento.Controls.Add(Me.txtserie)
        Me.PanelDocumento.Controls.Add(Me.CboTipoDocumento)
        Me.PanelDocumento.Controls.Add(Me.txtnumdoc)
        Me.PanelDocumento.Controls.Add(Me.Label5)
        Me.PanelDocumento.Controls.Add(Me.Label6)
        Me.PanelDocumento.Controls.Add(Me.txtVentaID)
        Me.PanelDocumento.Controls.Add(Me.Label7)
        Me.PanelDocumento.Controls.Add(Me.Label1)
        Me.PanelDocumento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDocumento.Location = New System.Drawing.Point(3, 23)
        Me.PanelDocumento.Name = "PanelDocumento"
        Me.PanelDocumento.Size = New System.Drawing.Size(432, 108)
        Me.PanelDocumento.TabIndex = 0
        '
        'dtVencimiento
        '
        Me.dtVencimiento.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtVencimiento.Location = New System.Drawing.Point(262, 82)
        Me.dtVencimiento.Margin = New System.Windows.Forms.Padding(4)
        Me.dtVencimiento.Name = "dtVencimiento"
        Me.dtVencimiento.Size = New System.Drawing.Size(107, 20)
        Me.dtVencimiento.TabIndex = 46
        Me.dtVencimiento.Value = New Date(1900, 1, 24, 0, 0, 0, 0)
        '
        'dtFecha
        '
        Me.dtFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFecha.Location = New System.Drawing.Point(91, 81)
        Me.dtFecha.Margin = New System.Windows.Forms.Padding(4)
        Me.dtFecha.Name = "dtFecha"
        Me.dtFecha.Size = New System.Drawing.Size(117, 20)
        Me.dtFecha.TabIndex = 45
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 86)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "Fecha :"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(216, 85)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(35, 13)
        Me.Label28.TabIndex = 47
        Me.Label28.Text = "Vcto :"
        '
        'txtserie
        '
        Me.txtserie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtserie.Location = New System.Drawing.Point(91, 55)
        Me.txtserie.Margin = New System.Windows.Forms.Padding(4)
        Me.txtserie.Name = "txtserie"
        Me.txtserie.Size = New System.Drawing.Size(57, 20)
        Me.txtserie.TabIndex = 43
        '
        'CboTipoDocumento
        '
        Me.CboTipoDocumento.FormattingEnabled = True
        Me.CboTipoDocumento.Location = New System.Drawing.Point(94, 26)
        Me.CboTipoDocumento.Margin = New System.Windows.Forms.Padding(4)
        Me.CboTipoDocumento.Name = "CboTipoDocumento"
        Me.CboTipoDocumento.Size = New System.Drawing.Size(275, 21)
        Me.CboTipoDocumento.TabIndex = 1
        '
        'txtnumdoc
        '
        Me.txtnumdoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtnumdoc.Location = New System.Drawing.Point(156, 53)
        Me.txtnumdoc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtnumdoc.Name = "txtnumdoc"
        Me.txtnumdoc.Size = New System.Drawing.Size(183, 20)
        Me.txtnumdoc.TabIndex = 41
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 62)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Nro. Doc :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 28)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Tipo de Doc :"
        '
        'txtVentaID
        '
        Me.txtVentaID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVentaID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtVentaID.Location = New System.Drawing.Point(283, 3)
        Me.txtVentaID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtVentaID.Name = "txtVentaID"
        Me.txtVentaID.Size = New System.Drawing.Size(80, 19)
        Me.txtVentaID.TabIndex = 38
        Me.txtVentaID.Text = "00000000"
        Me.txtVentaID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(216, 5)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 15)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Venta Nº :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(7, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "DOCUMENTO"
        '
        'PanelOrigen
        '
        Me.PanelOrigen.Controls.Add(Me.txtoc)
        Me.PanelOrigen.Controls.Add(Me.Label10)
        Me.PanelOrigen.Controls.Add(Me.txtGuia)
        Me.PanelOrigen.Controls.Add(Me.Label27)
        Me.PanelOrigen.Controls.Add(Me.txtCotiID)
        Me.PanelOrigen.Controls.Add(Me.Label9)
        Me.PanelOrigen.Controls.Add(Me.Label2)
        Me.PanelOrigen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelOrigen.Location = New System.Drawing.Point(441, 23)
        Me.PanelOrigen.Name = "PanelOrigen"
        Me.PanelOrigen.Size = New System.Drawing.Size(345, 108)
        Me.PanelOrigen.TabIndex = 1
        '
        'txtoc
        '
        Me.txtoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtoc.Location = New System.Drawing.Point(77, 78)
        Me.txtoc.Name = "txtoc"
        Me.txtoc.Size = New System.Drawing.Size(92, 20)
        Me.txtoc.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Nro OC;"
        '
        'txtGuia
        '
        Me.txtGuia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGuia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGuia.Location = New System.Drawing.Point(77, 50)
        Me.txtGuia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGuia.Name = "txtGuia"
        Me.txtGuia.Size = New System.Drawing.Size(92, 21)
        Me.txtGuia.TabIndex = 3
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 50)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(52, 13)
        Me.Label27.TabIndex = 26
        Me.Label27.Text = "Nro. Guia"
        '
        'txtCotiID
        '
        Me.txtCotiID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCotiID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCotiID.Location = New System.Drawing.Point(77, 19)
        Me.txtCotiID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCotiID.Name = "txtCotiID"
        Me.txtCotiID.Size = New System.Drawing.Size(92, 21)
        Me.txtCotiID.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 25)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Nro. Coti :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "ORIGEN"
        '
        'PanelCliente
        '
        Me.PanelCliente.Controls.Add(Me.TxtCliente)
        Me.PanelCliente.Controls.Add(Me.TxtDireccion)
        Me.PanelCliente.Controls.Add(Me.Label30)
        Me.PanelCliente.Controls.Add(Me.TxtRuc_dni)
        Me.PanelCliente.Controls.Add(Me.Label12)
        Me.PanelCliente.Controls.Add(Me.Label11)
        Me.PanelCliente.Controls.Add(Me.Label3)
        Me.PanelCliente.Controls.Add(Me.TxtClienteID)
        Me.PanelCliente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCliente.Location = New System.Drawing.Point(792, 23)
        Me.PanelCliente.Name = "PanelCliente"
        Me.PanelCliente.Size = New System.Drawing.Size(609, 108)
        Me.PanelCliente.TabIndex = 2
        '
        'TxtCliente
        '
        Me.TxtCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCliente.Location = New System.Drawing.Point(74, 26)
        Me.TxtCliente.Name = "TxtCliente"
        Me.TxtCliente.Size = New System.Drawing.Size(379, 20)
        Me.TxtCliente.TabIndex = 6
        '
        'TxtDireccion
        '
        Me.TxtDireccion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDireccion.Location = New System.Drawing.Point(74, 81)
        Me.TxtDireccion.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtDireccion.Name = "TxtDireccion"
        Me.TxtDireccion.Size = New System.Drawing.Size(379, 20)
        Me.TxtDireccion.TabIndex = 39
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(4, 84)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(58, 13)
        Me.Label30.TabIndex = 38
        Me.Label30.Text = "Dirección :"
        '
        'TxtRuc_dni
        '
        Me.TxtRuc_dni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRuc_dni.Location = New System.Drawing.Point(74, 56)
        Me.TxtRuc_dni.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtRuc_dni.Name = "TxtRuc_dni"
        Me.TxtRuc_dni.Size = New System.Drawing.Size(379, 20)
        Me.TxtRuc_dni.TabIndex = 37
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 59)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "DNI/RUC :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 29)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Cliente :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.Location = New System.Drawing.Point(3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "CLIENTE"
        '
        'TxtClienteID
        '
        Me.TxtClienteID.Location = New System.Drawing.Point(421, 26)
        Me.TxtClienteID.Name = "TxtClienteID"
        Me.TxtClienteID.Size = New System.Drawing.Size(32, 20)
        Me.TxtClienteID.TabIndex = 41
        '
        'TableLayoutCondiciones
        '
        Me.TableLayoutCondiciones.ColumnCount = 3
        Me.TableLayoutCondiciones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutCondiciones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutCondiciones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutCondiciones.Controls.Add(Me.PanelCondiciones, 0, 0)
        Me.TableLayoutCondiciones.Controls.Add(Me.PanelVenta, 1, 0)
        Me.TableLayoutCondiciones.Controls.Add(Me.PanelAdiciones, 2, 0)
        Me.TableLayoutCondiciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutCondiciones.Location = New System.Drawing.Point(3, 143)
        Me.TableLayoutCondiciones.Name = "TableLayoutCondiciones"
        Me.TableLayoutCondiciones.RowCount = 1
        Me.TableLayoutCondiciones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutCondiciones.Size = New System.Drawing.Size(1404, 70)
        Me.TableLayoutCondiciones.TabIndex = 1
        '
        'PanelCondiciones
        '
        Me.PanelCondiciones.Controls.Add(Me.CboCondicionPago)
        Me.PanelCondiciones.Controls.Add(Me.GroupBox1)
        Me.PanelCondiciones.Controls.Add(Me.Label16)
        Me.PanelCondiciones.Controls.Add(Me.Label13)
        Me.PanelCondiciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCondiciones.Location = New System.Drawing.Point(3, 3)
        Me.PanelCondiciones.Name = "PanelCondiciones"
        Me.PanelCondiciones.Size = New System.Drawing.Size(462, 64)
        Me.PanelCondiciones.TabIndex = 0
        '
        'CboCondicionPago
        '
        Me.CboCondicionPago.FormattingEnabled = True
        Me.CboCondicionPago.Location = New System.Drawing.Point(10, 34)
        Me.CboCondicionPago.Margin = New System.Windows.Forms.Padding(4)
        Me.CboCondicionPago.Name = "CboCondicionPago"
        Me.CboCondicionPago.Size = New System.Drawing.Size(241, 21)
        Me.CboCondicionPago.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkIncluyeIGV)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox1.Location = New System.Drawing.Point(339, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(123, 64)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Impuestos"
        '
        'chkIncluyeIGV
        '
        Me.chkIncluyeIGV.AutoSize = True
        Me.chkIncluyeIGV.Location = New System.Drawing.Point(13, 36)
        Me.chkIncluyeIGV.Name = "chkIncluyeIGV"
        Me.chkIncluyeIGV.Size = New System.Drawing.Size(81, 17)
        Me.chkIncluyeIGV.TabIndex = 0
        Me.chkIncluyeIGV.Text = "Incluye IGV"
        Me.chkIncluyeIGV.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 18)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 13)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Condición Pago :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label13.Location = New System.Drawing.Point(7, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(92, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "CONDICIONES"
        '
        'PanelVenta
        '
        Me.PanelVenta.Controls.Add(Me.CboAlmacen)
        Me.PanelVenta.Controls.Add(Me.Label4)
        Me.PanelVenta.Controls.Add(Me.CboMoneda)
        Me.PanelVenta.Controls.Add(Me.Label18)
        Me.PanelVenta.Controls.Add(Me.Label14)
        Me.PanelVenta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVenta.Location = New System.Drawing.Point(471, 3)
        Me.PanelVenta.Name = "PanelVenta"
        Me.PanelVenta.Size = New System.Drawing.Size(462, 64)
        Me.PanelVenta.TabIndex = 1
        '
        'CboAlmacen
        '
        Me.CboAlmacen.FormattingEnabled = True
        Me.CboAlmacen.Location = New System.Drawing.Point(182, 38)
        Me.CboAlmacen.Name = "CboAlmacen"
        Me.CboAlmacen.Size = New System.Drawing.Size(176, 21)
        Me.CboAlmacen.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(183, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Almacen :"
        '
        'CboMoneda
        '
        Me.CboMoneda.FormattingEnabled = True
        Me.CboMoneda.Items.AddRange(New Object() {"PEN"})
        Me.CboMoneda.Location = New System.Drawing.Point(16, 38)
        Me.CboMoneda.Name = "CboMoneda"
        Me.CboMoneda.Size = New System.Drawing.Size(148, 21)
        Me.CboMoneda.TabIndex = 8
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(13, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 13)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "Tipo Moneda :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label14.Location = New System.Drawing.Point(3, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "VENTA"
        '
        'PanelAdiciones
        '
        Me.PanelAdiciones.Controls.Add(Me.optCreditoCD)
        Me.PanelAdiciones.Controls.Add(Me.optcreditoCR)
        Me.PanelAdiciones.Controls.Add(Me.optcreditoN)
        Me.PanelAdiciones.Controls.Add(Me.Label15)
        Me.PanelAdiciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelAdiciones.Location = New System.Drawing.Point(939, 3)
        Me.PanelAdiciones.Name = "PanelAdiciones"
        Me.PanelAdiciones.Size = New System.Drawing.Size(462, 64)
        Me.PanelAdiciones.TabIndex = 2
        '
        'optCreditoCD
        '
        Me.optCreditoCD.AutoSize = True
        Me.optCreditoCD.Location = New System.Drawing.Point(105, 30)
        Me.optCreditoCD.Margin = New System.Windows.Forms.Padding(4)
        Me.optCreditoCD.Name = "optCreditoCD"
        Me.optCreditoCD.Size = New System.Drawing.Size(77, 17)
        Me.optCreditoCD.TabIndex = 5
        Me.optCreditoCD.Text = "Detracción"
        Me.optCreditoCD.UseVisualStyleBackColor = True
        '
        'optcreditoCR
        '
        Me.optcreditoCR.AutoSize = True
        Me.optcreditoCR.Location = New System.Drawing.Point(214, 30)
        Me.optcreditoCR.Margin = New System.Windows.Forms.Padding(4)
        Me.optcreditoCR.Name = "optcreditoCR"
        Me.optcreditoCR.Size = New System.Drawing.Size(74, 17)
        Me.optcreditoCR.TabIndex = 4
        Me.optcreditoCR.Text = "Retención"
        Me.optcreditoCR.UseVisualStyleBackColor = True
        '
        'optcreditoN
        '
        Me.optcreditoN.AutoSize = True
        Me.optcreditoN.Checked = True
        Me.optcreditoN.Location = New System.Drawing.Point(15, 28)
        Me.optcreditoN.Margin = New System.Windows.Forms.Padding(4)
        Me.optcreditoN.Name = "optcreditoN"
        Me.optcreditoN.Size = New System.Drawing.Size(58, 17)
        Me.optcreditoN.TabIndex = 3
        Me.optcreditoN.TabStop = True
        Me.optcreditoN.Text = "Normal"
        Me.optcreditoN.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label15.Location = New System.Drawing.Point(3, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "ADICIONALES"
        '
        'PanelCaptura
        '
        Me.PanelCaptura.Controls.Add(Me.BtnQuitar)
        Me.PanelCaptura.Controls.Add(Me.btnagregar)
        Me.PanelCaptura.Controls.Add(Me.Label26)
        Me.PanelCaptura.Controls.Add(Me.chbartprecioventamayor)
        Me.PanelCaptura.Controls.Add(Me.Txtimporte)
        Me.PanelCaptura.Controls.Add(Me.TxtCantidad)
        Me.PanelCaptura.Controls.Add(Me.txtartstock)
        Me.PanelCaptura.Controls.Add(Me.txtPreciov)
        Me.PanelCaptura.Controls.Add(Me.txtartprecioventamayor)
        Me.PanelCaptura.Controls.Add(Me.Label19)
        Me.PanelCaptura.Controls.Add(Me.Label20)
        Me.PanelCaptura.Controls.Add(Me.Label21)
        Me.PanelCaptura.Controls.Add(Me.Label22)
        Me.PanelCaptura.Controls.Add(Me.Label23)
        Me.PanelCaptura.Controls.Add(Me.txtartprecioventa)
        Me.PanelCaptura.Controls.Add(Me.txtartnombre)
        Me.PanelCaptura.Controls.Add(Me.txtart_id)
        Me.PanelCaptura.Controls.Add(Me.Label24)
        Me.PanelCaptura.Controls.Add(Me.Label25)
        Me.PanelCaptura.Controls.Add(Me.txtcosto)
        Me.PanelCaptura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCaptura.Location = New System.Drawing.Point(3, 219)
        Me.PanelCaptura.Name = "PanelCaptura"
        Me.PanelCaptura.Size = New System.Drawing.Size(1404, 62)
        Me.PanelCaptura.TabIndex = 2
        '
        'BtnQuitar
        '
        Me.BtnQuitar.BackColor = System.Drawing.Color.Red
        Me.BtnQuitar.ForeColor = System.Drawing.Color.White
        Me.BtnQuitar.IconChar = FontAwesome.Sharp.IconChar.X
        Me.BtnQuitar.IconColor = System.Drawing.Color.White
        Me.BtnQuitar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnQuitar.IconSize = 26
        Me.BtnQuitar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnQuitar.Location = New System.Drawing.Point(1304, 12)
        Me.BtnQuitar.Name = "BtnQuitar"
        Me.BtnQuitar.Size = New System.Drawing.Size(75, 36)
        Me.BtnQuitar.TabIndex = 30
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
        Me.btnagregar.Location = New System.Drawing.Point(1191, 12)
        Me.btnagregar.Name = "btnagregar"
        Me.btnagregar.Size = New System.Drawing.Size(107, 36)
        Me.btnagregar.TabIndex = 44
        Me.btnagregar.Text = "Agreagar"
        Me.btnagregar.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(781, 2)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(47, 13)
        Me.Label26.TabIndex = 43
        Me.Label26.Text = "P/Venta"
        '
        'chbartprecioventamayor
        '
        Me.chbartprecioventamayor.AutoSize = True
        Me.chbartprecioventamayor.Location = New System.Drawing.Point(1073, 23)
        Me.chbartprecioventamayor.Margin = New System.Windows.Forms.Padding(4)
        Me.chbartprecioventamayor.Name = "chbartprecioventamayor"
        Me.chbartprecioventamayor.Size = New System.Drawing.Size(96, 17)
        Me.chbartprecioventamayor.TabIndex = 40
        Me.chbartprecioventamayor.Text = "Precio x Mayor"
        Me.chbartprecioventamayor.UseVisualStyleBackColor = True
        '
        'Txtimporte
        '
        Me.Txtimporte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtimporte.Location = New System.Drawing.Point(972, 20)
        Me.Txtimporte.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtimporte.Name = "Txtimporte"
        Me.Txtimporte.Size = New System.Drawing.Size(83, 20)
        Me.Txtimporte.TabIndex = 39
        '
        'TxtCantidad
        '
        Me.TxtCantidad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCantidad.Location = New System.Drawing.Point(915, 20)
        Me.TxtCantidad.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(49, 20)
        Me.TxtCantidad.TabIndex = 38
        '
        'txtartstock
        '
        Me.txtartstock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtartstock.Location = New System.Drawing.Point(854, 20)
        Me.txtartstock.Margin = New System.Windows.Forms.Padding(4)
        Me.txtartstock.Name = "txtartstock"
        Me.txtartstock.Size = New System.Drawing.Size(59, 20)
        Me.txtartstock.TabIndex = 37
        '
        'txtPreciov
        '
        Me.txtPreciov.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPreciov.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPreciov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreciov.Location = New System.Drawing.Point(781, 20)
        Me.txtPreciov.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPreciov.Name = "txtPreciov"
        Me.txtPreciov.Size = New System.Drawing.Size(70, 20)
        Me.txtPreciov.TabIndex = 35
        '
        'txtartprecioventamayor
        '
        Me.txtartprecioventamayor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtartprecioventamayor.Location = New System.Drawing.Point(709, 20)
        Me.txtartprecioventamayor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtartprecioventamayor.Name = "txtartprecioventamayor"
        Me.txtartprecioventamayor.Size = New System.Drawing.Size(70, 20)
        Me.txtartprecioventamayor.TabIndex = 36
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(969, 2)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 13)
        Me.Label19.TabIndex = 34
        Me.Label19.Text = "Importe :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(912, 2)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 13)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "Cant. :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(849, 2)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 13)
        Me.Label21.TabIndex = 32
        Me.Label21.Text = "Stock :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(705, 2)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(34, 13)
        Me.Label22.TabIndex = 31
        Me.Label22.Text = "P/M :"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(630, 2)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(43, 13)
        Me.Label23.TabIndex = 30
        Me.Label23.Text = "Precio :"
        '
        'txtartprecioventa
        '
        Me.txtartprecioventa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtartprecioventa.Location = New System.Drawing.Point(633, 20)
        Me.txtartprecioventa.Margin = New System.Windows.Forms.Padding(4)
        Me.txtartprecioventa.Name = "txtartprecioventa"
        Me.txtartprecioventa.Size = New System.Drawing.Size(81, 20)
        Me.txtartprecioventa.TabIndex = 29
        '
        'txtartnombre
        '
        Me.txtartnombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtartnombre.Location = New System.Drawing.Point(67, 21)
        Me.txtartnombre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtartnombre.Name = "txtartnombre"
        Me.txtartnombre.Size = New System.Drawing.Size(512, 20)
        Me.txtartnombre.TabIndex = 28
        '
        'txtart_id
        '
        Me.txtart_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtart_id.Location = New System.Drawing.Point(2, 20)
        Me.txtart_id.Margin = New System.Windows.Forms.Padding(4)
        Me.txtart_id.Name = "txtart_id"
        Me.txtart_id.Size = New System.Drawing.Size(57, 20)
        Me.txtart_id.TabIndex = 10
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(266, 3)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 13)
        Me.Label24.TabIndex = 26
        Me.Label24.Text = "Articulo :"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(8, 2)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 13)
        Me.Label25.TabIndex = 25
        Me.Label25.Text = "ID :"
        '
        'txtcosto
        '
        Me.txtcosto.Location = New System.Drawing.Point(477, 21)
        Me.txtcosto.Name = "txtcosto"
        Me.txtcosto.Size = New System.Drawing.Size(59, 20)
        Me.txtcosto.TabIndex = 45
        '
        'PanelDetalle
        '
        Me.PanelDetalle.Controls.Add(Me.dgvDetalle)
        Me.PanelDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDetalle.Location = New System.Drawing.Point(3, 287)
        Me.PanelDetalle.Name = "PanelDetalle"
        Me.PanelDetalle.Size = New System.Drawing.Size(1404, 331)
        Me.PanelDetalle.TabIndex = 3
        '
        'dgvDetalle
        '
        Me.dgvDetalle.AllowUserToAddRows = False
        Me.dgvDetalle.AllowUserToDeleteRows = False
        Me.dgvDetalle.AllowUserToOrderColumns = True
        Me.dgvDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Item, Me.Art_id, Me.Codigo, Me.Articulo, Me.Um, Me.Cantidad, Me.Precio, Me.Importe, Me.ValorUnitario, Me.SubTotal, Me.Igv, Me.Factor, Me.CostoUnitario})
        Me.dgvDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetalle.Location = New System.Drawing.Point(0, 0)
        Me.dgvDetalle.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvDetalle.Name = "dgvDetalle"
        Me.dgvDetalle.ReadOnly = True
        Me.dgvDetalle.RowHeadersWidth = 51
        Me.dgvDetalle.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvDetalle.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Blue
        Me.dgvDetalle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDetalle.Size = New System.Drawing.Size(1404, 331)
        Me.dgvDetalle.TabIndex = 1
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
        'Codigo
        '
        Me.Codigo.HeaderText = "Codigo"
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Width = 60
        '
        'Articulo
        '
        Me.Articulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Articulo.HeaderText = "Articulo"
        Me.Articulo.MinimumWidth = 6
        Me.Articulo.Name = "Articulo"
        Me.Articulo.ReadOnly = True
        '
        'Um
        '
        Me.Um.HeaderText = "UM"
        Me.Um.Name = "Um"
        Me.Um.ReadOnly = True
        Me.Um.Width = 60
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
        Me.SubTotal.HeaderText = "Subtotal"
        Me.SubTotal.Name = "SubTotal"
        Me.SubTotal.ReadOnly = True
        Me.SubTotal.Visible = False
        '
        'Igv
        '
        Me.Igv.HeaderText = "Igv"
        Me.Igv.Name = "Igv"
        Me.Igv.ReadOnly = True
        Me.Igv.Visible = False
        '
        'Factor
        '
        Me.Factor.HeaderText = "Factor"
        Me.Factor.Name = "Factor"
        Me.Factor.ReadOnly = True
        Me.Factor.Visible = False
        '
        'CostoUnitario
        '
        Me.CostoUnitario.HeaderText = "Costounitario"
        Me.CostoUnitario.Name = "CostoUnitario"
        Me.CostoUnitario.ReadOnly = True
        Me.CostoUnitario.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PanelObservacion, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelEstados, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelTotales, 2, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 624)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1404, 74)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'PanelObservacion
        '
        Me.PanelObservacion.Controls.Add(Me.Label34)
        Me.PanelObservacion.Controls.Add(Me.TxtObservacion)
        Me.PanelObservacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelObservacion.Location = New System.Drawing.Point(3, 3)
        Me.PanelObservacion.Name = "PanelObservacion"
        Me.PanelObservacion.Size = New System.Drawing.Size(555, 68)
        Me.PanelObservacion.TabIndex = 0
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(3, 3)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 13)
        Me.Label34.TabIndex = 19
        Me.Label34.Text = "Observaciones :"
        '
        'TxtObservacion
        '
        Me.TxtObservacion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtObservacion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TxtObservacion.Location = New System.Drawing.Point(0, 26)
        Me.TxtObservacion.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtObservacion.Multiline = True
        Me.TxtObservacion.Name = "TxtObservacion"
        Me.TxtObservacion.Size = New System.Drawing.Size(555, 42)
        Me.TxtObservacion.TabIndex = 18
        '
        'PanelEstados
        '
        Me.PanelEstados.Controls.Add(Me.TxtEstadoVenta)
        Me.PanelEstados.Controls.Add(Me.TxtEstadopago)
        Me.PanelEstados.Controls.Add(Me.Label36)
        Me.PanelEstados.Controls.Add(Me.Label35)
        Me.PanelEstados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEstados.Location = New System.Drawing.Point(564, 3)
        Me.PanelEstados.Name = "PanelEstados"
        Me.PanelEstados.Size = New System.Drawing.Size(415, 68)
        Me.PanelEstados.TabIndex = 1
        '
        'TxtEstadoVenta
        '
        Me.TxtEstadoVenta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEstadoVenta.Location = New System.Drawing.Point(118, 37)
        Me.TxtEstadoVenta.Name = "TxtEstadoVenta"
        Me.TxtEstadoVenta.Size = New System.Drawing.Size(189, 20)
        Me.TxtEstadoVenta.TabIndex = 32
        '
        'TxtEstadopago
        '
        Me.TxtEstadopago.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEstadopago.Location = New System.Drawing.Point(118, 10)
        Me.TxtEstadopago.Name = "TxtEstadopago"
        Me.TxtEstadopago.Size = New System.Drawing.Size(189, 20)
        Me.TxtEstadopago.TabIndex = 31
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(4, 40)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(89, 13)
        Me.Label36.TabIndex = 29
        Me.Label36.Text = "Estado  Venta    :"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(4, 10)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(89, 13)
        Me.Label35.TabIndex = 27
        Me.Label35.Text = "Estado de Pago :"
        '
        'PanelTotales
        '
        Me.PanelTotales.Controls.Add(Me.TxtTotal)
        Me.PanelTotales.Controls.Add(Me.TxtSubtotal)
        Me.PanelTotales.Controls.Add(Me.TxtIgv)
        Me.PanelTotales.Controls.Add(Me.Label37)
        Me.PanelTotales.Controls.Add(Me.Label38)
        Me.PanelTotales.Controls.Add(Me.Label39)
        Me.PanelTotales.Controls.Add(Me.txtvenmontoletras)
        Me.PanelTotales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTotales.Location = New System.Drawing.Point(985, 3)
        Me.PanelTotales.Name = "PanelTotales"
        Me.PanelTotales.Size = New System.Drawing.Size(416, 68)
        Me.PanelTotales.TabIndex = 2
        '
        'TxtTotal
        '
        Me.TxtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotal.Enabled = False
        Me.TxtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotal.Location = New System.Drawing.Point(248, 22)
        Me.TxtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(161, 26)
        Me.TxtTotal.TabIndex = 22
        '
        'TxtSubtotal
        '
        Me.TxtSubtotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSubtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSubtotal.Location = New System.Drawing.Point(7, 22)
        Me.TxtSubtotal.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSubtotal.Name = "TxtSubtotal"
        Me.TxtSubtotal.Size = New System.Drawing.Size(111, 26)
        Me.TxtSubtotal.TabIndex = 21
        '
        'TxtIgv
        '
        Me.TxtIgv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIgv.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIgv.Location = New System.Drawing.Point(126, 22)
        Me.TxtIgv.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtIgv.Name = "TxtIgv"
        Me.TxtIgv.Size = New System.Drawing.Size(105, 26)
        Me.TxtIgv.TabIndex = 20
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(4, 4)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(77, 13)
        Me.Label37.TabIndex = 19
        Me.Label37.Text = "Sub Total : S/."
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(121, 3)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(49, 13)
        Me.Label38.TabIndex = 18
        Me.Label38.Text = "Igv. : S/."
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(245, 3)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(94, 13)
        Me.Label39.TabIndex = 17
        Me.Label39.Text = "Compra Total : S/."
        '
        'txtvenmontoletras
        '
        Me.txtvenmontoletras.AutoSize = True
        Me.txtvenmontoletras.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvenmontoletras.Location = New System.Drawing.Point(7, 53)
        Me.txtvenmontoletras.Name = "txtvenmontoletras"
        Me.txtvenmontoletras.Size = New System.Drawing.Size(9, 9)
        Me.txtvenmontoletras.TabIndex = 23
        Me.txtvenmontoletras.Text = "0"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(3, 704)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 14)
        Me.Panel1.TabIndex = 5
        '
        'PanelAcciones
        '
        Me.PanelAcciones.Controls.Add(Me.TableLayoutPanel2Acciones)
        Me.PanelAcciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelAcciones.Location = New System.Drawing.Point(0, 0)
        Me.PanelAcciones.Name = "PanelAcciones"
        Me.PanelAcciones.Size = New System.Drawing.Size(143, 721)
        Me.PanelAcciones.TabIndex = 0
        '
        'TableLayoutPanel2Acciones
        '
        Me.TableLayoutPanel2Acciones.ColumnCount = 1
        Me.TableLayoutPanel2Acciones.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2Acciones.Controls.Add(Me.Label29, 0, 0)
        Me.TableLayoutPanel2Acciones.Controls.Add(Me.Label31, 0, 2)
        Me.TableLayoutPanel2Acciones.Controls.Add(Me.Label32, 0, 6)
        Me.TableLayoutPanel2Acciones.Controls.Add(Me.Label33, 0, 4)
        Me.TableLayoutPanel2Acciones.Controls.Add(Me.PanelAccion, 0, 1)
        Me.TableLayoutPanel2Acciones.Controls.Add(Me.PanelProcesos, 0, 3)
        Me.TableLayoutPanel2Acciones.Controls.Add(Me.PanelSunat, 0, 5)
        Me.TableLayoutPanel2Acciones.Controls.Add(Me.PanelOtros, 0, 7)
        Me.TableLayoutPanel2Acciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2Acciones.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2Acciones.Name = "TableLayoutPanel2Acciones"
        Me.TableLayoutPanel2Acciones.RowCount = 8
        Me.TableLayoutPanel2Acciones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2Acciones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 236.0!))
        Me.TableLayoutPanel2Acciones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2Acciones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 186.0!))
        Me.TableLayoutPanel2Acciones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanel2Acciones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 103.0!))
        Me.TableLayoutPanel2Acciones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel2Acciones.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2Acciones.Size = New System.Drawing.Size(143, 721)
        Me.TableLayoutPanel2Acciones.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label29.Location = New System.Drawing.Point(3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(137, 20)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "ACCIONES"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label31.Location = New System.Drawing.Point(3, 256)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(137, 13)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "PROCESOS"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label32.Location = New System.Drawing.Point(3, 589)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(137, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "OTROS"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label33.Location = New System.Drawing.Point(3, 467)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(137, 13)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "SUNAT"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelAccion
        '
        Me.PanelAccion.Controls.Add(Me.BtnCancelar)
        Me.PanelAccion.Controls.Add(Me.btnbuscar)
        Me.PanelAccion.Controls.Add(Me.btneliminar)
        Me.PanelAccion.Controls.Add(Me.btnmodificar)
        Me.PanelAccion.Controls.Add(Me.btnguardar)
        Me.PanelAccion.Controls.Add(Me.btnnuevo)
        Me.PanelAccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelAccion.Location = New System.Drawing.Point(3, 23)
        Me.PanelAccion.Name = "PanelAccion"
        Me.PanelAccion.Size = New System.Drawing.Size(137, 230)
        Me.PanelAccion.TabIndex = 1
        '
        'BtnCancelar
        '
        Me.BtnCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnCancelar.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancelar.IconChar = FontAwesome.Sharp.IconChar.RotateLeft
        Me.BtnCancelar.IconColor = System.Drawing.Color.White
        Me.BtnCancelar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnCancelar.IconSize = 32
        Me.BtnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancelar.Location = New System.Drawing.Point(0, 191)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(137, 36)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.UseVisualStyleBackColor = False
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
        Me.btnbuscar.Location = New System.Drawing.Point(0, 158)
        Me.btnbuscar.Name = "btnbuscar"
        Me.btnbuscar.Size = New System.Drawing.Size(137, 33)
        Me.btnbuscar.TabIndex = 4
        Me.btnbuscar.Text = "Buscar..."
        Me.btnbuscar.UseVisualStyleBackColor = False
        '
        'btneliminar
        '
        Me.btneliminar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btneliminar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btneliminar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btneliminar.ForeColor = System.Drawing.Color.White
        Me.btneliminar.IconChar = FontAwesome.Sharp.IconChar.TrashCan
        Me.btneliminar.IconColor = System.Drawing.Color.White
        Me.btneliminar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btneliminar.IconSize = 34
        Me.btneliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btneliminar.Location = New System.Drawing.Point(0, 123)
        Me.btneliminar.Name = "btneliminar"
        Me.btneliminar.Size = New System.Drawing.Size(137, 35)
        Me.btneliminar.TabIndex = 3
        Me.btneliminar.Text = "Eliminar"
        Me.btneliminar.UseVisualStyleBackColor = False
        '
        'btnmodificar
        '
        Me.btnmodificar.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnmodificar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnmodificar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnmodificar.ForeColor = System.Drawing.Color.White
        Me.btnmodificar.IconChar = FontAwesome.Sharp.IconChar.Pencil
        Me.btnmodificar.IconColor = System.Drawing.Color.Yellow
        Me.btnmodificar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnmodificar.IconSize = 34
        Me.btnmodificar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnmodificar.Location = New System.Drawing.Point(0, 82)
        Me.btnmodificar.Name = "btnmodificar"
        Me.btnmodificar.Size = New System.Drawing.Size(137, 41)
        Me.btnmodificar.TabIndex = 2
        Me.btnmodificar.Text = "Modificar"
        Me.btnmodificar.UseVisualStyleBackColor = False
        '
        'btnguardar
        '
        Me.btnguardar.BackColor = System.Drawing.Color.Green
        Me.btnguardar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnguardar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnguardar.ForeColor = System.Drawing.Color.White
        Me.btnguardar.IconChar = FontAwesome.Sharp.IconChar.FloppyDisk
        Me.btnguardar.IconColor = System.Drawing.Color.White
        Me.btnguardar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnguardar.IconSize = 34
        Me.btnguardar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnguardar.Location = New System.Drawing.Point(0, 41)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(137, 41)
        Me.btnguardar.TabIndex = 1
        Me.btnguardar.Text = "Guardar"
        Me.btnguardar.UseVisualStyleBackColor = False
        '
        'btnnuevo
        '
        Me.btnnuevo.BackColor = System.Drawing.Color.Green
        Me.btnnuevo.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnnuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnuevo.ForeColor = System.Drawing.Color.White
        Me.btnnuevo.IconChar = FontAwesome.Sharp.IconChar.CirclePlus
        Me.btnnuevo.IconColor = System.Drawing.Color.White
        Me.btnnuevo.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnnuevo.IconSize = 34
        Me.btnnuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnnuevo.Location = New System.Drawing.Point(0, 0)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(137, 41)
        Me.btnnuevo.TabIndex = 0
        Me.btnnuevo.Text = "Nuevo"
        Me.btnnuevo.UseVisualStyleBackColor = False
        '
        'PanelProcesos
        '
        Me.PanelProcesos.Controls.Add(Me.btnfacturarNubefact)
        Me.PanelProcesos.Controls.Add(Me.btnFacturar)
        Me.PanelProcesos.Controls.Add(Me.btngenerarguia)
        Me.PanelProcesos.Controls.Add(Me.btnconfirmar)
        Me.PanelProcesos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelProcesos.Location = New System.Drawing.Point(3, 284)
        Me.PanelProcesos.Name = "PanelProcesos"
        Me.PanelProcesos.Size = New System.Drawing.Size(137, 180)
        Me.PanelProcesos.TabIndex = 2
        '
        'btnFacturar
        '
        Me.btnFacturar.BackColor = System.Drawing.Color.Indigo
        Me.btnFacturar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnFacturar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFacturar.ForeColor = System.Drawing.Color.White
        Me.btnFacturar.IconChar = FontAwesome.Sharp.IconChar.FileInvoiceDollar
        Me.btnFacturar.IconColor = System.Drawing.Color.White
        Me.btnFacturar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnFacturar.IconSize = 30
        Me.btnFacturar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFacturar.Location = New System.Drawing.Point(0, 80)
        Me.btnFacturar.Name = "btnFacturar"
        Me.btnFacturar.Size = New System.Drawing.Size(137, 40)
        Me.btnFacturar.TabIndex = 2
        Me.btnFacturar.Text = "Facturar"
        Me.btnFacturar.UseVisualStyleBackColor = False
        '
        'btngenerarguia
        '
        Me.btngenerarguia.BackColor = System.Drawing.Color.Purple
        Me.btngenerarguia.Dock = System.Windows.Forms.DockStyle.Top
        Me.btngenerarguia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btngenerarguia.ForeColor = System.Drawing.Color.White
        Me.btngenerarguia.IconChar = FontAwesome.Sharp.IconChar.None
        Me.btngenerarguia.IconColor = System.Drawing.Color.Black
        Me.btngenerarguia.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btngenerarguia.Location = New System.Drawing.Point(0, 40)
        Me.btngenerarguia.Name = "btngenerarguia"
        Me.btngenerarguia.Size = New System.Drawing.Size(137, 40)
        Me.btngenerarguia.TabIndex = 1
        Me.btngenerarguia.Text = "Generar Guia"
        Me.btngenerarguia.UseVisualStyleBackColor = False
        '
        'btnfacturarNubefact
        '
        Me.btnfacturarNubefact.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnfacturarNubefact.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnfacturarNubefact.ForeColor = System.Drawing.Color.White
        Me.btnfacturarNubefact.IconChar = FontAwesome.Sharp.IconChar.CloudArrowDown
        Me.btnfacturarNubefact.IconColor = System.Drawing.Color.White
        Me.btnfacturarNubefact.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnfacturarNubefact.IconSize = 32
        Me.btnfacturarNubefact.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfacturarNubefact.Location = New System.Drawing.Point(0, 120)
        Me.btnfacturarNubefact.Name = "btnfacturarNubefact"
        Me.btnfacturarNubefact.Size = New System.Drawing.Size(137, 39)
        Me.btnfacturarNubefact.TabIndex = 0
        Me.btnfacturarNubefact.Text = "Enviar Nube"
        Me.btnfacturarNubefact.UseVisualStyleBackColor = False
        '
        'btnconfirmar
        '
        Me.btnconfirmar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnconfirmar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnconfirmar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnconfirmar.ForeColor = System.Drawing.Color.White
        Me.btnconfirmar.IconChar = FontAwesome.Sharp.IconChar.None
        Me.btnconfirmar.IconColor = System.Drawing.Color.Black
        Me.btnconfirmar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnconfirmar.Location = New System.Drawing.Point(0, 0)
        Me.btnconfirmar.Name = "btnconfirmar"
        Me.btnconfirmar.Size = New System.Drawing.Size(137, 40)
        Me.btnconfirmar.TabIndex = 0
        Me.btnconfirmar.Text = "Confirmar Venta"
        Me.btnconfirmar.UseVisualStyleBackColor = False
        '
        'PanelSunat
        '
        Me.PanelSunat.Controls.Add(Me.IconButton4)
        Me.PanelSunat.Controls.Add(Me.IconButton2)
        Me.PanelSunat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSunat.Location = New System.Drawing.Point(3, 489)
        Me.PanelSunat.Name = "PanelSunat"
        Me.PanelSunat.Size = New System.Drawing.Size(137, 97)
        Me.PanelSunat.TabIndex = 3
        '
        'IconButton4
        '
        Me.IconButton4.Dock = System.Windows.Forms.DockStyle.Top
        Me.IconButton4.IconChar = FontAwesome.Sharp.IconChar.None
        Me.IconButton4.IconColor = System.Drawing.Color.Black
        Me.IconButton4.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.IconButton4.Location = New System.Drawing.Point(0, 36)
        Me.IconButton4.Name = "IconButton4"
        Me.IconButton4.Size = New System.Drawing.Size(137, 36)
        Me.IconButton4.TabIndex = 2
        Me.IconButton4.Text = "Obtener PDF"
        Me.IconButton4.UseVisualStyleBackColor = True
        '
        'IconButton2
        '
        Me.IconButton2.Dock = System.Windows.Forms.DockStyle.Top
        Me.IconButton2.IconChar = FontAwesome.Sharp.IconChar.None
        Me.IconButton2.IconColor = System.Drawing.Color.Black
        Me.IconButton2.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.IconButton2.Location = New System.Drawing.Point(0, 0)
        Me.IconButton2.Name = "IconButton2"
        Me.IconButton2.Size = New System.Drawing.Size(137, 36)
        Me.IconButton2.TabIndex = 1
        Me.IconButton2.Text = "Consultar Estado"
        Me.IconButton2.UseVisualStyleBackColor = True
        '
        'PanelOtros
        '
        Me.PanelOtros.Controls.Add(Me.dgsunatitems)
        Me.PanelOtros.Controls.Add(Me.dgsunat)
        Me.PanelOtros.Controls.Add(Me.btncerrar)
        Me.PanelOtros.Controls.Add(Me.btngenerarpago)
        Me.PanelOtros.Controls.Add(Me.btnrecalcular)
        Me.PanelOtros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelOtros.Location = New System.Drawing.Point(3, 614)
        Me.PanelOtros.Name = "PanelOtros"
        Me.PanelOtros.Size = New System.Drawing.Size(137, 104)
        Me.PanelOtros.TabIndex = 4
        '
        'dgsunatitems
        '
        Me.dgsunatitems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgsunatitems.Location = New System.Drawing.Point(273, 144)
        Me.dgsunatitems.Name = "dgsunatitems"
        Me.dgsunatitems.RowHeadersWidth = 51
        Me.dgsunatitems.RowTemplate.Height = 24
        Me.dgsunatitems.Size = New System.Drawing.Size(155, 23)
        Me.dgsunatitems.TabIndex = 4
        '
        'dgsunat
        '
        Me.dgsunat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgsunat.Location = New System.Drawing.Point(273, 118)
        Me.dgsunat.Name = "dgsunat"
        Me.dgsunat.RowHeadersWidth = 51
        Me.dgsunat.RowTemplate.Height = 24
        Me.dgsunat.Size = New System.Drawing.Size(240, 32)
        Me.dgsunat.TabIndex = 3
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btncerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncerrar.ForeColor = System.Drawing.Color.White
        Me.btncerrar.IconChar = FontAwesome.Sharp.IconChar.CircleXmark
        Me.btncerrar.IconColor = System.Drawing.Color.White
        Me.btncerrar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btncerrar.IconSize = 32
        Me.btncerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncerrar.Location = New System.Drawing.Point(3, 100)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(163, 43)
        Me.btncerrar.TabIndex = 2
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'btngenerarpago
        '
        Me.btngenerarpago.Dock = System.Windows.Forms.DockStyle.Top
        Me.btngenerarpago.IconChar = FontAwesome.Sharp.IconChar.None
        Me.btngenerarpago.IconColor = System.Drawing.Color.Black
        Me.btngenerarpago.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btngenerarpago.Location = New System.Drawing.Point(0, 36)
        Me.btngenerarpago.Name = "btngenerarpago"
        Me.btngenerarpago.Size = New System.Drawing.Size(137, 36)
        Me.btngenerarpago.TabIndex = 1
        Me.btngenerarpago.Text = "Generar Pago"
        Me.btngenerarpago.UseVisualStyleBackColor = True
        '
        'btnrecalcular
        '
        Me.btnrecalcular.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnrecalcular.IconChar = FontAwesome.Sharp.IconChar.None
        Me.btnrecalcular.IconColor = System.Drawing.Color.Black
        Me.btnrecalcular.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnrecalcular.Location = New System.Drawing.Point(0, 0)
        Me.btnrecalcular.Name = "btnrecalcular"
        Me.btnrecalcular.Size = New System.Drawing.Size(137, 36)
        Me.btnrecalcular.TabIndex = 0
        Me.btnrecalcular.Text = "Recalcular"
        Me.btnrecalcular.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.txtlocal, Me.ToolStripStatusLabel3, Me.txtusunombre})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 699)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1557, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(41, 17)
        Me.ToolStripStatusLabel1.Text = "Local :"
        '
        'txtlocal
        '
        Me.txtlocal.Name = "txtlocal"
        Me.txtlocal.Size = New System.Drawing.Size(17, 17)
        Me.txtlocal.Text = "xx"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(53, 17)
        Me.ToolStripStatusLabel3.Text = "Usuario :"
        '
        'txtusunombre
        '
        Me.txtusunombre.Name = "txtusunombre"
        Me.txtusunombre.Size = New System.Drawing.Size(17, 17)
        Me.txtusunombre.Text = "xx"
        '
        'FrmRegistroVentaNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1557, 721)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.SplitPrincipal)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmRegistroVentaNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "REGISTRO VENTA CORPORATIVA"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitPrincipal.Panel1.ResumeLayout(False)
        Me.SplitPrincipal.Panel2.ResumeLayout(False)
        CType(Me.SplitPrincipal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPrincipal.ResumeLayout(False)
        Me.TableLayoutPrincipal.ResumeLayout(False)
        Me.TableLayoutCabecera.ResumeLayout(False)
        Me.PanelDocumento.ResumeLayout(False)
        Me.PanelDocumento.PerformLayout()
        Me.PanelOrigen.ResumeLayout(False)
        Me.PanelOrigen.PerformLayout()
        Me.PanelCliente.ResumeLayout(False)
        Me.PanelCliente.PerformLayout()
        Me.TableLayoutCondiciones.ResumeLayout(False)
        Me.PanelCondiciones.ResumeLayout(False)
        Me.PanelCondiciones.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelVenta.ResumeLayout(False)
        Me.PanelVenta.PerformLayout()
        Me.PanelAdiciones.ResumeLayout(False)
        Me.PanelAdiciones.PerformLayout()
        Me.PanelCaptura.ResumeLayout(False)
        Me.PanelCaptura.PerformLayout()
        Me.PanelDetalle.ResumeLayout(False)
        CType(Me.dgvDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.PanelObservacion.ResumeLayout(False)
        Me.PanelObservacion.PerformLayout()
        Me.PanelEstados.ResumeLayout(False)
        Me.PanelEstados.PerformLayout()
        Me.PanelTotales.ResumeLayout(False)
        Me.PanelTotales.PerformLayout()
        Me.PanelAcciones.ResumeLayout(False)
        Me.TableLayoutPanel2Acciones.ResumeLayout(False)
        Me.TableLayoutPanel2Acciones.PerformLayout()
        Me.PanelAccion.ResumeLayout(False)
        Me.PanelProcesos.ResumeLayout(False)
        Me.PanelSunat.ResumeLayout(False)
        Me.PanelOtros.ResumeLayout(False)
        CType(Me.dgsunatitems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgsunat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
