<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLiquidacion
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
        Me.btnverliquidacion = New System.Windows.Forms.Button()
        Me.dtpfecha = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnCerrar = New System.Windows.Forms.Button()
        Me.btnimprimir = New System.Windows.Forms.Button()
        Me.btnnuevo = New System.Windows.Forms.Button()
        Me.btncobrar = New System.Windows.Forms.Button()
        Me.btneditar = New System.Windows.Forms.Button()
        Me.tabControl = New System.Windows.Forms.TabControl()
        Me.TabVentasus = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txttotfacus = New System.Windows.Forms.TextBox()
        Me.txtcanfacus = New System.Windows.Forms.TextBox()
        Me.txttotbolus = New System.Windows.Forms.TextBox()
        Me.txtcanbolus = New System.Windows.Forms.TextBox()
        Me.txttotprofus = New System.Windows.Forms.TextBox()
        Me.txtcanprofus = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtcananulaus = New System.Windows.Forms.TextBox()
        Me.txttotcobus = New System.Windows.Forms.TextBox()
        Me.txtcancobus = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txttotvenus = New System.Windows.Forms.TextBox()
        Me.txtcantvenus = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.listusuarios = New System.Windows.Forms.ListBox()
        Me.TabDetalle = New System.Windows.Forms.TabPage()
        Me.DataDetalles = New System.Windows.Forms.DataGridView()
        Me.ven_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Serie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numdoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Montos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estadopago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoVent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabResumen = New System.Windows.Forms.TabPage()
        Me.GridResumen = New System.Windows.Forms.DataGridView()
        Me.Usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MONTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txttotventas = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtcantvenanuladas = New System.Windows.Forms.TextBox()
        Me.txtmontovenvalidas = New System.Windows.Forms.TextBox()
        Me.txtcantvenvalidas = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtmontoventas = New System.Windows.Forms.TextBox()
        Me.txtcantventas = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Tabventasvalidas = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtNeto = New System.Windows.Forms.TextBox()
        Me.txtNetoFact = New System.Windows.Forms.TextBox()
        Me.txtNetoBol = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNetoProf = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TabProductosvendidos = New System.Windows.Forms.TabPage()
        Me.CboAlmacen = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BtnVerproductosvendidos = New System.Windows.Forms.Button()
        Me.DgvProductosvendidos = New System.Windows.Forms.DataGridView()
        Me.articulovendido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantidadVendida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3.SuspendLayout()
        Me.tabControl.SuspendLayout()
        Me.TabVentasus.SuspendLayout()
        Me.TabDetalle.SuspendLayout()
        CType(Me.DataDetalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabResumen.SuspendLayout()
        CType(Me.GridResumen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tabventasvalidas.SuspendLayout()
        Me.TabProductosvendidos.SuspendLayout()
        CType(Me.DgvProductosvendidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnverliquidacion
        '
        Me.btnverliquidacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnverliquidacion.Location = New System.Drawing.Point(261, 10)
        Me.btnverliquidacion.Margin = New System.Windows.Forms.Padding(4)
        Me.btnverliquidacion.Name = "btnverliquidacion"
        Me.btnverliquidacion.Size = New System.Drawing.Size(168, 33)
        Me.btnverliquidacion.TabIndex = 9
        Me.btnverliquidacion.Text = "Ver Liquidacion"
        Me.btnverliquidacion.UseVisualStyleBackColor = True
        '
        'dtpfecha
        '
        Me.dtpfecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpfecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpfecha.Location = New System.Drawing.Point(104, 11)
        Me.dtpfecha.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpfecha.Name = "dtpfecha"
        Me.dtpfecha.Size = New System.Drawing.Size(148, 30)
        Me.dtpfecha.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fecha :"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox3.Controls.Add(Me.btnCerrar)
        Me.GroupBox3.Controls.Add(Me.btnimprimir)
        Me.GroupBox3.Controls.Add(Me.btnnuevo)
        Me.GroupBox3.Controls.Add(Me.btncobrar)
        Me.GroupBox3.Controls.Add(Me.btneditar)
        Me.GroupBox3.Location = New System.Drawing.Point(960, 1)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(113, 631)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'btnCerrar
        '
        Me.btnCerrar.BackColor = System.Drawing.Color.Red
        Me.btnCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCerrar.ForeColor = System.Drawing.Color.White
        Me.btnCerrar.Location = New System.Drawing.Point(8, 586)
        Me.btnCerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(96, 37)
        Me.btnCerrar.TabIndex = 8
        Me.btnCerrar.Text = "Cerrar"
        Me.btnCerrar.UseVisualStyleBackColor = False
        '
        'btnimprimir
        '
        Me.btnimprimir.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.btnimprimir.Location = New System.Drawing.Point(8, 202)
        Me.btnimprimir.Margin = New System.Windows.Forms.Padding(4)
        Me.btnimprimir.Name = "btnimprimir"
        Me.btnimprimir.Size = New System.Drawing.Size(100, 47)
        Me.btnimprimir.TabIndex = 7
        Me.btnimprimir.Text = "Imprimir"
        Me.btnimprimir.UseVisualStyleBackColor = False
        '
        'btnnuevo
        '
        Me.btnnuevo.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.btnnuevo.Location = New System.Drawing.Point(8, 23)
        Me.btnnuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(100, 47)
        Me.btnnuevo.TabIndex = 4
        Me.btnnuevo.Text = "Nuevo"
        Me.btnnuevo.UseVisualStyleBackColor = False
        '
        'btncobrar
        '
        Me.btncobrar.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.btncobrar.Location = New System.Drawing.Point(8, 143)
        Me.btncobrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncobrar.Name = "btncobrar"
        Me.btncobrar.Size = New System.Drawing.Size(100, 49)
        Me.btncobrar.TabIndex = 6
        Me.btncobrar.Text = "Cobrar"
        Me.btncobrar.UseVisualStyleBackColor = False
        '
        'btneditar
        '
        Me.btneditar.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.btneditar.Enabled = False
        Me.btneditar.Location = New System.Drawing.Point(8, 81)
        Me.btneditar.Margin = New System.Windows.Forms.Padding(4)
        Me.btneditar.Name = "btneditar"
        Me.btneditar.Size = New System.Drawing.Size(100, 48)
        Me.btneditar.TabIndex = 5
        Me.btneditar.Text = "Editar"
        Me.btneditar.UseVisualStyleBackColor = False
        '
        'tabControl
        '
        Me.tabControl.Controls.Add(Me.TabVentasus)
        Me.tabControl.Controls.Add(Me.TabDetalle)
        Me.tabControl.Controls.Add(Me.TabResumen)
        Me.tabControl.Controls.Add(Me.Tabventasvalidas)
        Me.tabControl.Controls.Add(Me.TabProductosvendidos)
        Me.tabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabControl.Location = New System.Drawing.Point(31, 50)
        Me.tabControl.Margin = New System.Windows.Forms.Padding(4)
        Me.tabControl.Name = "tabControl"
        Me.tabControl.SelectedIndex = 0
        Me.tabControl.Size = New System.Drawing.Size(920, 586)
        Me.tabControl.TabIndex = 3
        Me.tabControl.Visible = False
        '
        'TabVentasus
        '
        Me.TabVentasus.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.TabVentasus.Controls.Add(Me.Label26)
        Me.TabVentasus.Controls.Add(Me.Label25)
        Me.TabVentasus.Controls.Add(Me.txttotfacus)
        Me.TabVentasus.Controls.Add(Me.txtcanfacus)
        Me.TabVentasus.Controls.Add(Me.txttotbolus)
        Me.TabVentasus.Controls.Add(Me.txtcanbolus)
        Me.TabVentasus.Controls.Add(Me.txttotprofus)
        Me.TabVentasus.Controls.Add(Me.txtcanprofus)
        Me.TabVentasus.Controls.Add(Me.Label17)
        Me.TabVentasus.Controls.Add(Me.Label21)
        Me.TabVentasus.Controls.Add(Me.Label22)
        Me.TabVentasus.Controls.Add(Me.txtcananulaus)
        Me.TabVentasus.Controls.Add(Me.txttotcobus)
        Me.TabVentasus.Controls.Add(Me.txtcancobus)
        Me.TabVentasus.Controls.Add(Me.Label15)
        Me.TabVentasus.Controls.Add(Me.Label16)
        Me.TabVentasus.Controls.Add(Me.txttotvenus)
        Me.TabVentasus.Controls.Add(Me.txtcantvenus)
        Me.TabVentasus.Controls.Add(Me.Label18)
        Me.TabVentasus.Controls.Add(Me.Label19)
        Me.TabVentasus.Controls.Add(Me.Label20)
        Me.TabVentasus.Controls.Add(Me.listusuarios)
        Me.TabVentasus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabVentasus.Location = New System.Drawing.Point(4, 27)
        Me.TabVentasus.Margin = New System.Windows.Forms.Padding(4)
        Me.TabVentasus.Name = "TabVentasus"
        Me.TabVentasus.Padding = New System.Windows.Forms.Padding(4)
        Me.TabVentasus.Size = New System.Drawing.Size(912, 555)
        Me.TabVentasus.TabIndex = 2
        Me.TabVentasus.Text = "Ventas por Usuario"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(21, 100)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(129, 25)
        Me.Label26.TabIndex = 38
        Me.Label26.Text = "Vendedores"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label25.Location = New System.Drawing.Point(276, 33)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(445, 31)
        Me.Label25.TabIndex = 37
        Me.Label25.Text = "LIQUIDACION POR VENDEDOR"
        '
        'txttotfacus
        '
        Me.txttotfacus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttotfacus.Location = New System.Drawing.Point(513, 313)
        Me.txttotfacus.Margin = New System.Windows.Forms.Padding(4)
        Me.txttotfacus.Name = "txttotfacus"
        Me.txttotfacus.Size = New System.Drawing.Size(132, 26)
        Me.txttotfacus.TabIndex = 35
        Me.txttotfacus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtcanfacus
        '
        Me.txtcanfacus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcanfacus.Location = New System.Drawing.Point(408, 313)
        Me.txtcanfacus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcanfacus.Name = "txtcanfacus"
        Me.txtcanfacus.Size = New System.Drawing.Size(99, 26)
        Me.txtcanfacus.TabIndex = 34
        Me.txtcanfacus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txttotbolus
        '
        Me.txttotbolus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttotbolus.Location = New System.Drawing.Point(513, 278)
        Me.txttotbolus.Margin = New System.Windows.Forms.Padding(4)
        Me.txttotbolus.Name = "txttotbolus"
        Me.txttotbolus.Size = New System.Drawing.Size(132, 26)
        Me.txttotbolus.TabIndex = 33
        Me.txttotbolus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtcanbolus
        '
        Me.txtcanbolus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcanbolus.Location = New System.Drawing.Point(405, 278)
        Me.txtcanbolus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcanbolus.Name = "txtcanbolus"
        Me.txtcanbolus.Size = New System.Drawing.Size(99, 26)
        Me.txtcanbolus.TabIndex = 32
        Me.txtcanbolus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txttotprofus
        '
        Me.txttotprofus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttotprofus.Location = New System.Drawing.Point(513, 242)
        Me.txttotprofus.Margin = New System.Windows.Forms.Padding(4)
        Me.txttotprofus.Name = "txttotprofus"
        Me.txttotprofus.Size = New System.Drawing.Size(132, 26)
        Me.txttotprofus.TabIndex = 31
        Me.txttotprofus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtcanprofus
        '
        Me.txtcanprofus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcanprofus.Location = New System.Drawing.Point(405, 242)
        Me.txtcanprofus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcanprofus.Name = "txtcanprofus"
        Me.txtcanprofus.Size = New System.Drawing.Size(101, 26)
        Me.txtcanprofus.TabIndex = 30
        Me.txtcanprofus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(227, 321)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(154, 18)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "Facturas de Venta :"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(236, 282)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(145, 18)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "Boletas de Venta :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(293, 246)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(103, 18)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "Proformas : "
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtcananulaus
        '
        Me.txtcananulaus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcananulaus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtcananulaus.Location = New System.Drawing.Point(513, 347)
        Me.txtcananulaus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcananulaus.Name = "txtcananulaus"
        Me.txtcananulaus.Size = New System.Drawing.Size(132, 26)
        Me.txtcananulaus.TabIndex = 26
        Me.txtcananulaus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txttotcobus
        '
        Me.txttotcobus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttotcobus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txttotcobus.Location = New System.Drawing.Point(513, 185)
        Me.txttotcobus.Margin = New System.Windows.Forms.Padding(4)
        Me.txttotcobus.Name = "txttotcobus"
        Me.txttotcobus.Size = New System.Drawing.Size(132, 30)
        Me.txttotcobus.TabIndex = 24
        Me.txttotcobus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtcancobus
        '
        Me.txtcancobus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcancobus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtcancobus.Location = New System.Drawing.Point(405, 185)
        Me.txtcancobus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcancobus.Name = "txtcancobus"
        Me.txtcancobus.Size = New System.Drawing.Size(99, 30)
        Me.txtcancobus.TabIndex = 23
        Me.txtcancobus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(508, 114)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(127, 25)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "MONTO S/."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(400, 114)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 25)
        Me.Label16.TabIndex = 21
        Me.Label16.Text = "CANT."
        '
        'txttotvenus
        '
        Me.txttotvenus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttotvenus.Location = New System.Drawing.Point(513, 143)
        Me.txttotvenus.Margin = New System.Windows.Forms.Padding(4)
        Me.txttotvenus.Name = "txttotvenus"
        Me.txttotvenus.Size = New System.Drawing.Size(132, 26)
        Me.txttotvenus.TabIndex = 20
        Me.txttotvenus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtcantvenus
        '
        Me.txtcantvenus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcantvenus.Location = New System.Drawing.Point(405, 143)
        Me.txtcantvenus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcantvenus.Name = "txtcantvenus"
        Me.txtcantvenus.Size = New System.Drawing.Size(99, 26)
        Me.txtcantvenus.TabIndex = 19
        Me.txtcantvenus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(293, 351)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(187, 18)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "Documentos Anuladas :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(208, 192)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(171, 18)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "Cobranza Efectuada :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(219, 143)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(168, 18)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "Ventas Efectuadas  : "
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'listusuarios
        '
        Me.listusuarios.BackColor = System.Drawing.Color.Navy
        Me.listusuarios.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listusuarios.ForeColor = System.Drawing.Color.Yellow
        Me.listusuarios.FormattingEnabled = True
        Me.listusuarios.ItemHeight = 25
        Me.listusuarios.Location = New System.Drawing.Point(27, 128)
        Me.listusuarios.Margin = New System.Windows.Forms.Padding(4)
        Me.listusuarios.Name = "listusuarios"
        Me.listusuarios.Size = New System.Drawing.Size(159, 204)
        Me.listusuarios.TabIndex = 0
        '
        'TabDetalle
        '
        Me.TabDetalle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabDetalle.Controls.Add(Me.DataDetalles)
        Me.TabDetalle.Location = New System.Drawing.Point(4, 27)
        Me.TabDetalle.Margin = New System.Windows.Forms.Padding(4)
        Me.TabDetalle.Name = "TabDetalle"
        Me.TabDetalle.Padding = New System.Windows.Forms.Padding(4)
        Me.TabDetalle.Size = New System.Drawing.Size(912, 555)
        Me.TabDetalle.TabIndex = 4
        Me.TabDetalle.Text = "DET. DE VENTAS"
        '
        'DataDetalles
        '
        Me.DataDetalles.AllowUserToAddRows = False
        Me.DataDetalles.AllowUserToDeleteRows = False
        Me.DataDetalles.AllowUserToOrderColumns = True
        Me.DataDetalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataDetalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ven_id, Me.Fecha, Me.Documento, Me.Serie, Me.Numdoc, Me.Montos, Me.Estadopago, Me.EstadoVent})
        Me.DataDetalles.Location = New System.Drawing.Point(13, 18)
        Me.DataDetalles.Margin = New System.Windows.Forms.Padding(4)
        Me.DataDetalles.Name = "DataDetalles"
        Me.DataDetalles.ReadOnly = True
        Me.DataDetalles.RowHeadersVisible = False
        Me.DataDetalles.RowHeadersWidth = 51
        Me.DataDetalles.Size = New System.Drawing.Size(888, 431)
        Me.DataDetalles.TabIndex = 0
        '
        'ven_id
        '
        Me.ven_id.DataPropertyName = "id"
        Me.ven_id.HeaderText = "ID"
        Me.ven_id.MinimumWidth = 2
        Me.ven_id.Name = "ven_id"
        Me.ven_id.ReadOnly = True
        Me.ven_id.Width = 2
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.MinimumWidth = 6
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Width = 80
        '
        'Documento
        '
        Me.Documento.DataPropertyName = "documento"
        Me.Documento.HeaderText = "Documento"
        Me.Documento.MinimumWidth = 6
        Me.Documento.Name = "Documento"
        Me.Documento.ReadOnly = True
        Me.Documento.Width = 140
        '
        'Serie
        '
        Me.Serie.DataPropertyName = "serie"
        Me.Serie.HeaderText = "Serie"
        Me.Serie.MinimumWidth = 6
        Me.Serie.Name = "Serie"
        Me.Serie.ReadOnly = True
        Me.Serie.Width = 60
        '
        'Numdoc
        '
        Me.Numdoc.DataPropertyName = "numdoc"
        Me.Numdoc.HeaderText = "NroDoc"
        Me.Numdoc.MinimumWidth = 6
        Me.Numdoc.Name = "Numdoc"
        Me.Numdoc.ReadOnly = True
        Me.Numdoc.Width = 60
        '
        'Montos
        '
        Me.Montos.DataPropertyName = "Monto"
        Me.Montos.HeaderText = "Monto"
        Me.Montos.MinimumWidth = 6
        Me.Montos.Name = "Montos"
        Me.Montos.ReadOnly = True
        Me.Montos.Width = 60
        '
        'Estadopago
        '
        Me.Estadopago.DataPropertyName = "estadopago"
        Me.Estadopago.HeaderText = "EstadoPago"
        Me.Estadopago.MinimumWidth = 6
        Me.Estadopago.Name = "Estadopago"
        Me.Estadopago.ReadOnly = True
        Me.Estadopago.Width = 140
        '
        'EstadoVent
        '
        Me.EstadoVent.DataPropertyName = "estado"
        Me.EstadoVent.HeaderText = "EstadoVenta"
        Me.EstadoVent.MinimumWidth = 6
        Me.EstadoVent.Name = "EstadoVent"
        Me.EstadoVent.ReadOnly = True
        Me.EstadoVent.Width = 125
        '
        'TabResumen
        '
        Me.TabResumen.BackColor = System.Drawing.Color.RoyalBlue
        Me.TabResumen.Controls.Add(Me.GridResumen)
        Me.TabResumen.Controls.Add(Me.txttotventas)
        Me.TabResumen.Controls.Add(Me.Label7)
        Me.TabResumen.Controls.Add(Me.txtcantvenanuladas)
        Me.TabResumen.Controls.Add(Me.txtmontovenvalidas)
        Me.TabResumen.Controls.Add(Me.txtcantvenvalidas)
        Me.TabResumen.Controls.Add(Me.Label9)
        Me.TabResumen.Controls.Add(Me.Label8)
        Me.TabResumen.Controls.Add(Me.txtmontoventas)
        Me.TabResumen.Controls.Add(Me.txtcantventas)
        Me.TabResumen.Controls.Add(Me.Label6)
        Me.TabResumen.Controls.Add(Me.Label5)
        Me.TabResumen.Controls.Add(Me.Label4)
        Me.TabResumen.Controls.Add(Me.Label3)
        Me.TabResumen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabResumen.Location = New System.Drawing.Point(4, 27)
        Me.TabResumen.Margin = New System.Windows.Forms.Padding(4)
        Me.TabResumen.Name = "TabResumen"
        Me.TabResumen.Padding = New System.Windows.Forms.Padding(4)
        Me.TabResumen.Size = New System.Drawing.Size(912, 555)
        Me.TabResumen.TabIndex = 0
        Me.TabResumen.Text = "Resumen de Ventas"
        '
        'GridResumen
        '
        Me.GridResumen.AllowUserToAddRows = False
        Me.GridResumen.AllowUserToDeleteRows = False
        Me.GridResumen.AllowUserToOrderColumns = True
        Me.GridResumen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridResumen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Usuario, Me.Cantidad, Me.MONTO})
        Me.GridResumen.Location = New System.Drawing.Point(433, 87)
        Me.GridResumen.Margin = New System.Windows.Forms.Padding(4)
        Me.GridResumen.Name = "GridResumen"
        Me.GridResumen.ReadOnly = True
        Me.GridResumen.RowHeadersVisible = False
        Me.GridResumen.RowHeadersWidth = 51
        Me.GridResumen.Size = New System.Drawing.Size(468, 322)
        Me.GridResumen.TabIndex = 15
        '
        'Usuario
        '
        Me.Usuario.DataPropertyName = "Usuario"
        Me.Usuario.HeaderText = "Vendedor"
        Me.Usuario.MinimumWidth = 6
        Me.Usuario.Name = "Usuario"
        Me.Usuario.ReadOnly = True
        Me.Usuario.Width = 170
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "cant"
        Me.Cantidad.HeaderText = "Cant."
        Me.Cantidad.MinimumWidth = 6
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 60
        '
        'MONTO
        '
        Me.MONTO.DataPropertyName = "monto"
        Me.MONTO.HeaderText = "Monto"
        Me.MONTO.MinimumWidth = 6
        Me.MONTO.Name = "MONTO"
        Me.MONTO.ReadOnly = True
        Me.MONTO.Width = 125
        '
        'txttotventas
        '
        Me.txttotventas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttotventas.Location = New System.Drawing.Point(292, 281)
        Me.txttotventas.Margin = New System.Windows.Forms.Padding(4)
        Me.txttotventas.Name = "txttotventas"
        Me.txttotventas.Size = New System.Drawing.Size(132, 26)
        Me.txttotventas.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label7.Location = New System.Drawing.Point(207, 20)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(328, 31)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "RESUMEN DE VENTAS"
        '
        'txtcantvenanuladas
        '
        Me.txtcantvenanuladas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcantvenanuladas.Location = New System.Drawing.Point(292, 242)
        Me.txtcantvenanuladas.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcantvenanuladas.Name = "txtcantvenanuladas"
        Me.txtcantvenanuladas.Size = New System.Drawing.Size(132, 26)
        Me.txtcantvenanuladas.TabIndex = 11
        '
        'txtmontovenvalidas
        '
        Me.txtmontovenvalidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmontovenvalidas.Location = New System.Drawing.Point(292, 183)
        Me.txtmontovenvalidas.Margin = New System.Windows.Forms.Padding(4)
        Me.txtmontovenvalidas.Name = "txtmontovenvalidas"
        Me.txtmontovenvalidas.Size = New System.Drawing.Size(132, 26)
        Me.txtmontovenvalidas.TabIndex = 10
        '
        'txtcantvenvalidas
        '
        Me.txtcantvenvalidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcantvenvalidas.Location = New System.Drawing.Point(184, 183)
        Me.txtcantvenvalidas.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcantvenvalidas.Name = "txtcantvenvalidas"
        Me.txtcantvenvalidas.Size = New System.Drawing.Size(99, 26)
        Me.txtcantvenvalidas.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(295, 105)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 25)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "MONTO S/."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(181, 105)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 25)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "CANT."
        '
        'txtmontoventas
        '
        Me.txtmontoventas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmontoventas.Location = New System.Drawing.Point(292, 133)
        Me.txtmontoventas.Margin = New System.Windows.Forms.Padding(4)
        Me.txtmontoventas.Name = "txtmontoventas"
        Me.txtmontoventas.Size = New System.Drawing.Size(132, 26)
        Me.txtmontoventas.TabIndex = 5
        '
        'txtcantventas
        '
        Me.txtcantventas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcantventas.Location = New System.Drawing.Point(187, 133)
        Me.txtcantventas.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcantventas.Name = "txtcantventas"
        Me.txtcantventas.Size = New System.Drawing.Size(99, 26)
        Me.txtcantventas.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(164, 281)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 18)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Total Ventas :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(125, 246)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 18)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Ventas Anuladas :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(19, 187)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(147, 18)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Ventas Cobradas :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(4, 137)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(163, 18)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Ventas Efectuadas : "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tabventasvalidas
        '
        Me.Tabventasvalidas.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tabventasvalidas.Controls.Add(Me.Label24)
        Me.Tabventasvalidas.Controls.Add(Me.txtNeto)
        Me.Tabventasvalidas.Controls.Add(Me.txtNetoFact)
        Me.Tabventasvalidas.Controls.Add(Me.txtNetoBol)
        Me.Tabventasvalidas.Controls.Add(Me.Label2)
        Me.Tabventasvalidas.Controls.Add(Me.txtNetoProf)
        Me.Tabventasvalidas.Controls.Add(Me.Label11)
        Me.Tabventasvalidas.Controls.Add(Me.Label12)
        Me.Tabventasvalidas.Controls.Add(Me.Label13)
        Me.Tabventasvalidas.Controls.Add(Me.Label14)
        Me.Tabventasvalidas.Location = New System.Drawing.Point(4, 27)
        Me.Tabventasvalidas.Margin = New System.Windows.Forms.Padding(4)
        Me.Tabventasvalidas.Name = "Tabventasvalidas"
        Me.Tabventasvalidas.Padding = New System.Windows.Forms.Padding(4)
        Me.Tabventasvalidas.Size = New System.Drawing.Size(912, 555)
        Me.Tabventasvalidas.TabIndex = 1
        Me.Tabventasvalidas.Text = "Ventas validadas"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label24.Location = New System.Drawing.Point(172, 37)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(499, 31)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "VENTAS VALIDADAS (Flujo de Caja)"
        '
        'txtNeto
        '
        Me.txtNeto.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNeto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNeto.Location = New System.Drawing.Point(331, 284)
        Me.txtNeto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNeto.Name = "txtNeto"
        Me.txtNeto.Size = New System.Drawing.Size(148, 34)
        Me.txtNeto.TabIndex = 27
        '
        'txtNetoFact
        '
        Me.txtNetoFact.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetoFact.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNetoFact.Location = New System.Drawing.Point(331, 234)
        Me.txtNetoFact.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNetoFact.Name = "txtNetoFact"
        Me.txtNetoFact.Size = New System.Drawing.Size(148, 34)
        Me.txtNetoFact.TabIndex = 26
        '
        'txtNetoBol
        '
        Me.txtNetoBol.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetoBol.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNetoBol.Location = New System.Drawing.Point(331, 187)
        Me.txtNetoBol.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNetoBol.Name = "txtNetoBol"
        Me.txtNetoBol.Size = New System.Drawing.Size(148, 34)
        Me.txtNetoBol.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(325, 108)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 25)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "MONTO S/."
        '
        'txtNetoProf
        '
        Me.txtNetoProf.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetoProf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNetoProf.Location = New System.Drawing.Point(331, 137)
        Me.txtNetoProf.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNetoProf.Name = "txtNetoProf"
        Me.txtNetoProf.Size = New System.Drawing.Size(148, 34)
        Me.txtNetoProf.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(192, 293)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(121, 18)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "TOTAL NETO :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(141, 242)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(154, 18)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Facturas de Venta :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(151, 192)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(145, 18)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Boletas de Venta :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(204, 140)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(103, 18)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "Proformas : "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabProductosvendidos
        '
        Me.TabProductosvendidos.Controls.Add(Me.CboAlmacen)
        Me.TabProductosvendidos.Controls.Add(Me.Label10)
        Me.TabProductosvendidos.Controls.Add(Me.BtnVerproductosvendidos)
        Me.TabProductosvendidos.Controls.Add(Me.DgvProductosvendidos)
        Me.TabProductosvendidos.Location = New System.Drawing.Point(4, 27)
        Me.TabProductosvendidos.Name = "TabProductosvendidos"
        Me.TabProductosvendidos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabProductosvendidos.Size = New System.Drawing.Size(912, 555)
        Me.TabProductosvendidos.TabIndex = 5
        Me.TabProductosvendidos.Text = "Productos Vendidos"
        Me.TabProductosvendidos.UseVisualStyleBackColor = True
        '
        'CboAlmacen
        '
        Me.CboAlmacen.FormattingEnabled = True
        Me.CboAlmacen.Location = New System.Drawing.Point(204, 13)
        Me.CboAlmacen.Name = "CboAlmacen"
        Me.CboAlmacen.Size = New System.Drawing.Size(320, 26)
        Me.CboAlmacen.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(191, 18)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Nombre de Almacen/Tienda"
        '
        'BtnVerproductosvendidos
        '
        Me.BtnVerproductosvendidos.BackColor = System.Drawing.Color.Blue
        Me.BtnVerproductosvendidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnVerproductosvendidos.ForeColor = System.Drawing.Color.Yellow
        Me.BtnVerproductosvendidos.Location = New System.Drawing.Point(549, 8)
        Me.BtnVerproductosvendidos.Name = "BtnVerproductosvendidos"
        Me.BtnVerproductosvendidos.Size = New System.Drawing.Size(247, 41)
        Me.BtnVerproductosvendidos.TabIndex = 1
        Me.BtnVerproductosvendidos.Text = "Ver Articulos Vendidos"
        Me.BtnVerproductosvendidos.UseVisualStyleBackColor = False
        '
        'DgvProductosvendidos
        '
        Me.DgvProductosvendidos.AllowUserToAddRows = False
        Me.DgvProductosvendidos.AllowUserToDeleteRows = False
        Me.DgvProductosvendidos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DgvProductosvendidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvProductosvendidos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.articulovendido, Me.CantidadVendida})
        Me.DgvProductosvendidos.Location = New System.Drawing.Point(6, 53)
        Me.DgvProductosvendidos.Name = "DgvProductosvendidos"
        Me.DgvProductosvendidos.ReadOnly = True
        Me.DgvProductosvendidos.RowHeadersVisible = False
        Me.DgvProductosvendidos.RowHeadersWidth = 51
        Me.DgvProductosvendidos.RowTemplate.Height = 24
        Me.DgvProductosvendidos.Size = New System.Drawing.Size(790, 499)
        Me.DgvProductosvendidos.TabIndex = 0
        '
        'articulovendido
        '
        Me.articulovendido.DataPropertyName = "Articulo"
        Me.articulovendido.HeaderText = "Articulo Vendido"
        Me.articulovendido.MinimumWidth = 6
        Me.articulovendido.Name = "articulovendido"
        Me.articulovendido.ReadOnly = True
        Me.articulovendido.Width = 400
        '
        'CantidadVendida
        '
        Me.CantidadVendida.DataPropertyName = "Cantidad"
        Me.CantidadVendida.HeaderText = "Cantidad"
        Me.CantidadVendida.MinimumWidth = 6
        Me.CantidadVendida.Name = "CantidadVendida"
        Me.CantidadVendida.ReadOnly = True
        Me.CantidadVendida.Width = 125
        '
        'FrmLiquidacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.ClientSize = New System.Drawing.Size(1069, 649)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnverliquidacion)
        Me.Controls.Add(Me.tabControl)
        Me.Controls.Add(Me.dtpfecha)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmLiquidacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LIQUIDACION DE VENTAS"
        Me.GroupBox3.ResumeLayout(False)
        Me.tabControl.ResumeLayout(False)
        Me.TabVentasus.ResumeLayout(False)
        Me.TabVentasus.PerformLayout()
        Me.TabDetalle.ResumeLayout(False)
        CType(Me.DataDetalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabResumen.ResumeLayout(False)
        Me.TabResumen.PerformLayout()
        CType(Me.GridResumen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tabventasvalidas.ResumeLayout(False)
        Me.Tabventasvalidas.PerformLayout()
        Me.TabProductosvendidos.ResumeLayout(False)
        Me.TabProductosvendidos.PerformLayout()
        CType(Me.DgvProductosvendidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents btnimprimir As Button
    Friend WithEvents btnnuevo As Button
    Friend WithEvents btncobrar As Button
    Friend WithEvents btneditar As Button
    Friend WithEvents dtpfecha As DateTimePicker
    Friend WithEvents btnverliquidacion As Button
    Friend WithEvents tabControl As TabControl
    Friend WithEvents TabResumen As TabPage
    Friend WithEvents Tabventasvalidas As TabPage
    Friend WithEvents TabVentasus As TabPage
    Friend WithEvents txttotventas As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtcantvenanuladas As TextBox
    Friend WithEvents txtmontovenvalidas As TextBox
    Friend WithEvents txtcantvenvalidas As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtmontoventas As TextBox
    Friend WithEvents txtcantventas As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents txtNeto As TextBox
    Friend WithEvents txtNetoFact As TextBox
    Friend WithEvents txtNetoBol As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtNetoProf As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents txttotfacus As TextBox
    Friend WithEvents txtcanfacus As TextBox
    Friend WithEvents txttotbolus As TextBox
    Friend WithEvents txtcanbolus As TextBox
    Friend WithEvents txttotprofus As TextBox
    Friend WithEvents txtcanprofus As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txtcananulaus As TextBox
    Friend WithEvents txttotcobus As TextBox
    Friend WithEvents txtcancobus As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents txttotvenus As TextBox
    Friend WithEvents txtcantvenus As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents listusuarios As ListBox
    Friend WithEvents GridResumen As DataGridView
    Friend WithEvents TabDetalle As TabPage
    Friend WithEvents DataDetalles As DataGridView
    Friend WithEvents btnCerrar As Button
    Friend WithEvents ven_id As DataGridViewTextBoxColumn
    Friend WithEvents Fecha As DataGridViewTextBoxColumn
    Friend WithEvents Documento As DataGridViewTextBoxColumn
    Friend WithEvents Serie As DataGridViewTextBoxColumn
    Friend WithEvents Numdoc As DataGridViewTextBoxColumn
    Friend WithEvents Montos As DataGridViewTextBoxColumn
    Friend WithEvents Estadopago As DataGridViewTextBoxColumn
    Friend WithEvents EstadoVent As DataGridViewTextBoxColumn
    Friend WithEvents Usuario As DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As DataGridViewTextBoxColumn
    Friend WithEvents MONTO As DataGridViewTextBoxColumn
    Friend WithEvents TabProductosvendidos As TabPage
    Friend WithEvents DgvProductosvendidos As DataGridView
    Friend WithEvents BtnVerproductosvendidos As Button
    Friend WithEvents CboAlmacen As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents articulovendido As DataGridViewTextBoxColumn
    Friend WithEvents CantidadVendida As DataGridViewTextBoxColumn
End Class
