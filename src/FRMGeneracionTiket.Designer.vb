<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMGeneracionTiket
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnVerstock = New System.Windows.Forms.Button()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnagregar = New System.Windows.Forms.Button()
        Me.chkdistribuidor = New System.Windows.Forms.CheckBox()
        Me.chbprecio = New System.Windows.Forms.CheckBox()
        Me.txtimporte = New System.Windows.Forms.TextBox()
        Me.txtcantidad = New System.Windows.Forms.TextBox()
        Me.txtstock = New System.Windows.Forms.TextBox()
        Me.txtPrecioDist = New System.Windows.Forms.TextBox()
        Me.txtpreciomayor = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtprecio = New System.Windows.Forms.TextBox()
        Me.txtarticulo = New System.Windows.Forms.TextBox()
        Me.LblArt_id = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtruc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbmensaje = New System.Windows.Forms.Label()
        Me.txtcliente = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.FrameSaldos = New System.Windows.Forms.GroupBox()
        Me.BtnCerrarSaldos = New System.Windows.Forms.Button()
        Me.DgvSaldos = New System.Windows.Forms.DataGridView()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnanulaventa = New System.Windows.Forms.Button()
        Me.btnrefrescar = New System.Windows.Forms.Button()
        Me.txtmonto = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtven_id = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnBolFactura = New System.Windows.Forms.Button()
        Me.btnPedidos = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fechas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ruc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrdenCompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Montos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Series = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumDocu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoPago = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnnuevo = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.FrameSaldos.SuspendLayout()
        CType(Me.DgvSaldos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.btnVerstock)
        Me.GroupBox2.Controls.Add(Me.TxtCodigo)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.btnagregar)
        Me.GroupBox2.Controls.Add(Me.chkdistribuidor)
        Me.GroupBox2.Controls.Add(Me.chbprecio)
        Me.GroupBox2.Controls.Add(Me.txtimporte)
        Me.GroupBox2.Controls.Add(Me.txtcantidad)
        Me.GroupBox2.Controls.Add(Me.txtstock)
        Me.GroupBox2.Controls.Add(Me.txtPrecioDist)
        Me.GroupBox2.Controls.Add(Me.txtpreciomayor)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtprecio)
        Me.GroupBox2.Controls.Add(Me.txtarticulo)
        Me.GroupBox2.Controls.Add(Me.LblArt_id)
        Me.GroupBox2.ForeColor = System.Drawing.Color.DarkRed
        Me.GroupBox2.Location = New System.Drawing.Point(3, 75)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(1304, 110)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        '
        'btnVerstock
        '
        Me.btnVerstock.Location = New System.Drawing.Point(352, 16)
        Me.btnVerstock.Name = "btnVerstock"
        Me.btnVerstock.Size = New System.Drawing.Size(75, 28)
        Me.btnVerstock.TabIndex = 27
        Me.btnVerstock.Text = "Ver Stock"
        Me.btnVerstock.UseVisualStyleBackColor = True
        '
        'TxtCodigo
        '
        Me.TxtCodigo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodigo.Location = New System.Drawing.Point(70, 14)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(276, 30)
        Me.TxtCodigo.TabIndex = 25
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 16)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Codigo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 49)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(157, 17)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Nombre de Articulo :"
        '
        'btnagregar
        '
        Me.btnagregar.Enabled = False
        Me.btnagregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnagregar.Location = New System.Drawing.Point(1181, 63)
        Me.btnagregar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnagregar.Name = "btnagregar"
        Me.btnagregar.Size = New System.Drawing.Size(110, 41)
        Me.btnagregar.TabIndex = 22
        Me.btnagregar.Text = "<<Agregar"
        Me.btnagregar.UseVisualStyleBackColor = True
        '
        'chkdistribuidor
        '
        Me.chkdistribuidor.AutoSize = True
        Me.chkdistribuidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkdistribuidor.Location = New System.Drawing.Point(1073, 74)
        Me.chkdistribuidor.Margin = New System.Windows.Forms.Padding(4)
        Me.chkdistribuidor.Name = "chkdistribuidor"
        Me.chkdistribuidor.Size = New System.Drawing.Size(102, 21)
        Me.chkdistribuidor.TabIndex = 16
        Me.chkdistribuidor.Text = "V/Distrib.."
        Me.chkdistribuidor.UseVisualStyleBackColor = True
        Me.chkdistribuidor.Visible = False
        '
        'chbprecio
        '
        Me.chbprecio.AutoSize = True
        Me.chbprecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbprecio.Location = New System.Drawing.Point(1073, 47)
        Me.chbprecio.Margin = New System.Windows.Forms.Padding(4)
        Me.chbprecio.Name = "chbprecio"
        Me.chbprecio.Size = New System.Drawing.Size(89, 21)
        Me.chbprecio.TabIndex = 16
        Me.chbprecio.Text = "V/Mayor"
        Me.chbprecio.UseVisualStyleBackColor = True
        '
        'txtimporte
        '
        Me.txtimporte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtimporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtimporte.Location = New System.Drawing.Point(963, 67)
        Me.txtimporte.Margin = New System.Windows.Forms.Padding(4)
        Me.txtimporte.Name = "txtimporte"
        Me.txtimporte.ReadOnly = True
        Me.txtimporte.Size = New System.Drawing.Size(102, 30)
        Me.txtimporte.TabIndex = 15
        '
        'txtcantidad
        '
        Me.txtcantidad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcantidad.ForeColor = System.Drawing.Color.Green
        Me.txtcantidad.Location = New System.Drawing.Point(884, 67)
        Me.txtcantidad.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcantidad.Name = "txtcantidad"
        Me.txtcantidad.Size = New System.Drawing.Size(79, 30)
        Me.txtcantidad.TabIndex = 12
        '
        'txtstock
        '
        Me.txtstock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstock.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstock.Location = New System.Drawing.Point(817, 67)
        Me.txtstock.Margin = New System.Windows.Forms.Padding(4)
        Me.txtstock.Name = "txtstock"
        Me.txtstock.ReadOnly = True
        Me.txtstock.Size = New System.Drawing.Size(64, 30)
        Me.txtstock.TabIndex = 13
        '
        'txtPrecioDist
        '
        Me.txtPrecioDist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrecioDist.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrecioDist.Location = New System.Drawing.Point(735, 67)
        Me.txtPrecioDist.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrecioDist.Name = "txtPrecioDist"
        Me.txtPrecioDist.ReadOnly = True
        Me.txtPrecioDist.Size = New System.Drawing.Size(79, 30)
        Me.txtPrecioDist.TabIndex = 12
        '
        'txtpreciomayor
        '
        Me.txtpreciomayor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpreciomayor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpreciomayor.Location = New System.Drawing.Point(647, 67)
        Me.txtpreciomayor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtpreciomayor.Name = "txtpreciomayor"
        Me.txtpreciomayor.ReadOnly = True
        Me.txtpreciomayor.Size = New System.Drawing.Size(86, 30)
        Me.txtpreciomayor.TabIndex = 12
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(960, 49)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 17)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Importe :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(881, 49)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 17)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Cant. :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(814, 46)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 17)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Stock :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(732, 49)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 17)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "P/D :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(641, 47)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 17)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "P/M :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(566, 46)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 17)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Precio :"
        '
        'txtprecio
        '
        Me.txtprecio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtprecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtprecio.Location = New System.Drawing.Point(569, 67)
        Me.txtprecio.Margin = New System.Windows.Forms.Padding(4)
        Me.txtprecio.Name = "txtprecio"
        Me.txtprecio.ReadOnly = True
        Me.txtprecio.Size = New System.Drawing.Size(77, 30)
        Me.txtprecio.TabIndex = 5
        '
        'txtarticulo
        '
        Me.txtarticulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtarticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtarticulo.ForeColor = System.Drawing.Color.Green
        Me.txtarticulo.Location = New System.Drawing.Point(13, 67)
        Me.txtarticulo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtarticulo.Name = "txtarticulo"
        Me.txtarticulo.Size = New System.Drawing.Size(546, 30)
        Me.txtarticulo.TabIndex = 4
        '
        'LblArt_id
        '
        Me.LblArt_id.AutoSize = True
        Me.LblArt_id.Location = New System.Drawing.Point(16, 76)
        Me.LblArt_id.Name = "LblArt_id"
        Me.LblArt_id.Size = New System.Drawing.Size(21, 16)
        Me.LblArt_id.TabIndex = 26
        Me.LblArt_id.Text = "00"
        Me.LblArt_id.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtruc)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lbmensaje)
        Me.GroupBox1.Controls.Add(Me.txtcliente)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.ForeColor = System.Drawing.Color.DarkRed
        Me.GroupBox1.Location = New System.Drawing.Point(3, 1)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(932, 79)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Nombre de Cliente"
        '
        'txtruc
        '
        Me.txtruc.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtruc.Location = New System.Drawing.Point(9, 37)
        Me.txtruc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtruc.Name = "txtruc"
        Me.txtruc.Size = New System.Drawing.Size(152, 29)
        Me.txtruc.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 18)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 17)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Ruc/Dni:"
        '
        'lbmensaje
        '
        Me.lbmensaje.AutoSize = True
        Me.lbmensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbmensaje.Location = New System.Drawing.Point(710, 39)
        Me.lbmensaje.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbmensaje.Name = "lbmensaje"
        Me.lbmensaje.Size = New System.Drawing.Size(141, 24)
        Me.lbmensaje.TabIndex = 2
        Me.lbmensaje.Text = "PROFORMAR"
        '
        'txtcliente
        '
        Me.txtcliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcliente.Location = New System.Drawing.Point(169, 39)
        Me.txtcliente.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcliente.Name = "txtcliente"
        Me.txtcliente.Size = New System.Drawing.Size(495, 28)
        Me.txtcliente.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(169, 18)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 17)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Razon Social :"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox4.Controls.Add(Me.FrameSaldos)
        Me.GroupBox4.Controls.Add(Me.ListBox1)
        Me.GroupBox4.Controls.Add(Me.DataGridView1)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 182)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(1304, 318)
        Me.GroupBox4.TabIndex = 14
        Me.GroupBox4.TabStop = False
        '
        'FrameSaldos
        '
        Me.FrameSaldos.Controls.Add(Me.BtnCerrarSaldos)
        Me.FrameSaldos.Controls.Add(Me.DgvSaldos)
        Me.FrameSaldos.ForeColor = System.Drawing.Color.Yellow
        Me.FrameSaldos.Location = New System.Drawing.Point(362, 22)
        Me.FrameSaldos.Name = "FrameSaldos"
        Me.FrameSaldos.Size = New System.Drawing.Size(531, 285)
        Me.FrameSaldos.TabIndex = 3
        Me.FrameSaldos.TabStop = False
        Me.FrameSaldos.Text = "Saldos Disponibles"
        Me.FrameSaldos.Visible = False
        '
        'BtnCerrarSaldos
        '
        Me.BtnCerrarSaldos.BackColor = System.Drawing.Color.Red
        Me.BtnCerrarSaldos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCerrarSaldos.ForeColor = System.Drawing.Color.White
        Me.BtnCerrarSaldos.Location = New System.Drawing.Point(489, 8)
        Me.BtnCerrarSaldos.Name = "BtnCerrarSaldos"
        Me.BtnCerrarSaldos.Size = New System.Drawing.Size(33, 27)
        Me.BtnCerrarSaldos.TabIndex = 1
        Me.BtnCerrarSaldos.Text = "X"
        Me.BtnCerrarSaldos.UseVisualStyleBackColor = False
        '
        'DgvSaldos
        '
        Me.DgvSaldos.AllowUserToAddRows = False
        Me.DgvSaldos.AllowUserToDeleteRows = False
        Me.DgvSaldos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvSaldos.Location = New System.Drawing.Point(6, 35)
        Me.DgvSaldos.Name = "DgvSaldos"
        Me.DgvSaldos.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvSaldos.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvSaldos.RowHeadersVisible = False
        Me.DgvSaldos.RowHeadersWidth = 51
        Me.DgvSaldos.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DgvSaldos.RowTemplate.Height = 24
        Me.DgvSaldos.Size = New System.Drawing.Size(519, 234)
        Me.DgvSaldos.TabIndex = 0
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.White
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 17
        Me.ListBox1.Location = New System.Drawing.Point(7, 15)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(553, 276)
        Me.ListBox1.TabIndex = 2
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(569, 15)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(729, 292)
        Me.DataGridView1.TabIndex = 1
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.btnanulaventa)
        Me.GroupBox5.Controls.Add(Me.btnrefrescar)
        Me.GroupBox5.Controls.Add(Me.txtmonto)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.txtven_id)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.btncerrar)
        Me.GroupBox5.Controls.Add(Me.btnBolFactura)
        Me.GroupBox5.Controls.Add(Me.btnPedidos)
        Me.GroupBox5.ForeColor = System.Drawing.Color.DarkRed
        Me.GroupBox5.Location = New System.Drawing.Point(777, 506)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(529, 231)
        Me.GroupBox5.TabIndex = 15
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Datos de cobranza"
        '
        'btnanulaventa
        '
        Me.btnanulaventa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnanulaventa.Location = New System.Drawing.Point(128, 165)
        Me.btnanulaventa.Margin = New System.Windows.Forms.Padding(4)
        Me.btnanulaventa.Name = "btnanulaventa"
        Me.btnanulaventa.Size = New System.Drawing.Size(123, 46)
        Me.btnanulaventa.TabIndex = 14
        Me.btnanulaventa.Text = "Anular Venta"
        Me.btnanulaventa.UseVisualStyleBackColor = True
        '
        'btnrefrescar
        '
        Me.btnrefrescar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrefrescar.Location = New System.Drawing.Point(7, 164)
        Me.btnrefrescar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnrefrescar.Name = "btnrefrescar"
        Me.btnrefrescar.Size = New System.Drawing.Size(100, 47)
        Me.btnrefrescar.TabIndex = 13
        Me.btnrefrescar.Text = "Refrescar"
        Me.btnrefrescar.UseVisualStyleBackColor = True
        '
        'txtmonto
        '
        Me.txtmonto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtmonto.Font = New System.Drawing.Font("Arial", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmonto.Location = New System.Drawing.Point(172, 86)
        Me.txtmonto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtmonto.Name = "txtmonto"
        Me.txtmonto.Size = New System.Drawing.Size(309, 69)
        Me.txtmonto.TabIndex = 12
        Me.txtmonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(40, 111)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 17)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Monto a Cobrar :"
        '
        'txtven_id
        '
        Me.txtven_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtven_id.Location = New System.Drawing.Point(160, 22)
        Me.txtven_id.Margin = New System.Windows.Forms.Padding(4)
        Me.txtven_id.Name = "txtven_id"
        Me.txtven_id.Size = New System.Drawing.Size(195, 22)
        Me.txtven_id.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(76, 26)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "N° Venta :"
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.Color.Red
        Me.btncerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncerrar.ForeColor = System.Drawing.Color.White
        Me.btncerrar.Location = New System.Drawing.Point(407, 162)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(111, 48)
        Me.btncerrar.TabIndex = 7
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'btnBolFactura
        '
        Me.btnBolFactura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBolFactura.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnBolFactura.Image = My.Resources.Resources.print
        Me.btnBolFactura.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBolFactura.Location = New System.Drawing.Point(384, 16)
        Me.btnBolFactura.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBolFactura.Name = "btnBolFactura"
        Me.btnBolFactura.Size = New System.Drawing.Size(140, 62)
        Me.btnBolFactura.TabIndex = 6
        Me.btnBolFactura.Text = "     Venta"
        Me.btnBolFactura.UseVisualStyleBackColor = True
        Me.btnBolFactura.Visible = False
        '
        'btnPedidos
        '
        Me.btnPedidos.AutoSize = True
        Me.btnPedidos.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnPedidos.BackColor = System.Drawing.Color.Silver
        Me.btnPedidos.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPedidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPedidos.Image = My.Resources.Resources.print
        Me.btnPedidos.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnPedidos.Location = New System.Drawing.Point(259, 165)
        Me.btnPedidos.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPedidos.Name = "btnPedidos"
        Me.btnPedidos.Size = New System.Drawing.Size(123, 38)
        Me.btnPedidos.TabIndex = 5
        Me.btnPedidos.Text = "           Pedido"
        Me.btnPedidos.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox3.Controls.Add(Me.DataGridView2)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 499)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(773, 246)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Venta"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Fechas, Me.Ruc, Me.Cliente, Me.OrdenCompra, Me.Montos, Me.Series, Me.NumDocu, Me.EstadoPago, Me.Documento})
        Me.DataGridView2.Location = New System.Drawing.Point(7, 17)
        Me.DataGridView2.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersWidth = 10
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(756, 222)
        Me.DataGridView2.TabIndex = 0
        '
        'ID
        '
        Me.ID.DataPropertyName = "Id"
        Me.ID.HeaderText = "Id"
        Me.ID.MinimumWidth = 6
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Width = 30
        '
        'Fechas
        '
        Me.Fechas.DataPropertyName = "Fecha"
        Me.Fechas.HeaderText = "Fecha"
        Me.Fechas.MinimumWidth = 6
        Me.Fechas.Name = "Fechas"
        Me.Fechas.ReadOnly = True
        Me.Fechas.Width = 60
        '
        'Ruc
        '
        Me.Ruc.DataPropertyName = "Ruc"
        Me.Ruc.HeaderText = "Ruc"
        Me.Ruc.MinimumWidth = 6
        Me.Ruc.Name = "Ruc"
        Me.Ruc.ReadOnly = True
        Me.Ruc.Width = 70
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "Cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.MinimumWidth = 6
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        Me.Cliente.Width = 125
        '
        'OrdenCompra
        '
        Me.OrdenCompra.DataPropertyName = "OrdenCompra"
        Me.OrdenCompra.HeaderText = "OrdenCompra"
        Me.OrdenCompra.MinimumWidth = 6
        Me.OrdenCompra.Name = "OrdenCompra"
        Me.OrdenCompra.ReadOnly = True
        Me.OrdenCompra.Width = 60
        '
        'Montos
        '
        Me.Montos.DataPropertyName = "Monto"
        Me.Montos.HeaderText = "Monto"
        Me.Montos.MinimumWidth = 6
        Me.Montos.Name = "Montos"
        Me.Montos.ReadOnly = True
        Me.Montos.Width = 50
        '
        'Series
        '
        Me.Series.DataPropertyName = "Serie"
        Me.Series.HeaderText = "Serie"
        Me.Series.MinimumWidth = 6
        Me.Series.Name = "Series"
        Me.Series.ReadOnly = True
        Me.Series.Width = 40
        '
        'NumDocu
        '
        Me.NumDocu.DataPropertyName = "NumDoc"
        Me.NumDocu.HeaderText = "NumDoc"
        Me.NumDocu.MinimumWidth = 6
        Me.NumDocu.Name = "NumDocu"
        Me.NumDocu.ReadOnly = True
        Me.NumDocu.Width = 60
        '
        'EstadoPago
        '
        Me.EstadoPago.DataPropertyName = "EstadoPago"
        Me.EstadoPago.HeaderText = "EstadoPago"
        Me.EstadoPago.MinimumWidth = 6
        Me.EstadoPago.Name = "EstadoPago"
        Me.EstadoPago.ReadOnly = True
        Me.EstadoPago.Width = 80
        '
        'Documento
        '
        Me.Documento.DataPropertyName = "Documento"
        Me.Documento.HeaderText = "Documento"
        Me.Documento.MinimumWidth = 6
        Me.Documento.Name = "Documento"
        Me.Documento.ReadOnly = True
        Me.Documento.Width = 6
        '
        'btnnuevo
        '
        Me.btnnuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnuevo.ForeColor = System.Drawing.Color.DarkRed
        Me.btnnuevo.Image = My.Resources.Resources.Procedure_8937_32x
        Me.btnnuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnnuevo.Location = New System.Drawing.Point(980, 14)
        Me.btnnuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(196, 48)
        Me.btnnuevo.TabIndex = 4
        Me.btnnuevo.Text = "           &Nuevo Pedido"
        Me.btnnuevo.UseVisualStyleBackColor = True
        '
        'FRMGeneracionTiket
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1308, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnnuevo)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "FRMGeneracionTiket"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GENERACION DE VENTA RAPIDA"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.FrameSaldos.ResumeLayout(False)
        CType(Me.DgvSaldos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents btnagregar As Button
    Friend WithEvents chbprecio As CheckBox
    Friend WithEvents txtimporte As TextBox
    Friend WithEvents txtcantidad As TextBox
    Friend WithEvents txtstock As TextBox
    Friend WithEvents txtpreciomayor As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents txtprecio As TextBox
    Friend WithEvents txtarticulo As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtcliente As TextBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnBolFactura As Button
    Friend WithEvents btnPedidos As Button
    Friend WithEvents btnnuevo As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents txtven_id As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents txtmonto As TextBox
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Label3 As Label
    Friend WithEvents lbmensaje As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtruc As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents Fechas As DataGridViewTextBoxColumn
    Friend WithEvents Ruc As DataGridViewTextBoxColumn
    Friend WithEvents Cliente As DataGridViewTextBoxColumn
    Friend WithEvents OrdenCompra As DataGridViewTextBoxColumn
    Friend WithEvents Montos As DataGridViewTextBoxColumn
    Friend WithEvents Series As DataGridViewTextBoxColumn
    Friend WithEvents NumDocu As DataGridViewTextBoxColumn
    Friend WithEvents EstadoPago As DataGridViewTextBoxColumn
    Friend WithEvents Documento As DataGridViewTextBoxColumn
    Friend WithEvents btnanulaventa As Button
    Friend WithEvents btnrefrescar As Button
    Friend WithEvents chkdistribuidor As CheckBox
    Friend WithEvents txtPrecioDist As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TxtCodigo As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents FrameSaldos As GroupBox
    Friend WithEvents DgvSaldos As DataGridView
    Friend WithEvents BtnCerrarSaldos As Button
    Friend WithEvents LblArt_id As Label
    Friend WithEvents btnVerstock As Button
End Class
