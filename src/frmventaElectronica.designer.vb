Imports System.Net.WebClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmventaElectronica
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnanulaventa = New System.Windows.Forms.Button()
        Me.btnrefrescar = New System.Windows.Forms.Button()
        Me.txtmonto = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtven_id = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btncerrar = New System.Windows.Forms.Button()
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
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.PicQR = New System.Windows.Forms.PictureBox()
        Me.btnBolFactura = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Btnverstock = New System.Windows.Forms.Button()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.ChkPDistribuidor = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnagregar = New System.Windows.Forms.Button()
        Me.chbprecio = New System.Windows.Forms.CheckBox()
        Me.txtimporte = New System.Windows.Forms.TextBox()
        Me.txtcantidad = New System.Windows.Forms.TextBox()
        Me.txtstock = New System.Windows.Forms.TextBox()
        Me.txtprecioDist = New System.Windows.Forms.TextBox()
        Me.txtpreciomayor = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtprecio = New System.Windows.Forms.TextBox()
        Me.txtarticulo = New System.Windows.Forms.TextBox()
        Me.LblArt_id = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtruc = New System.Windows.Forms.TextBox()
        Me.txtcli_id = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbmensaje = New System.Windows.Forms.Label()
        Me.txtcliente = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnfactura = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblcorrelativo = New System.Windows.Forms.Label()
        Me.lblserie = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dgsunat = New System.Windows.Forms.DataGridView()
        Me.btnpdf = New System.Windows.Forms.Button()
        Me.lblhash = New System.Windows.Forms.Label()
        Me.lblPDF = New System.Windows.Forms.Label()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.dgsunatitems = New System.Windows.Forms.DataGridView()
        Me.FrameSaldos = New System.Windows.Forms.GroupBox()
        Me.BtnCerrarSaldos = New System.Windows.Forms.Button()
        Me.DgvSaldos = New System.Windows.Forms.DataGridView()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PicQR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.dgsunat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgsunatitems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameSaldos.SuspendLayout()
        CType(Me.DgvSaldos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.txtmonto.Location = New System.Drawing.Point(168, 71)
        Me.txtmonto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtmonto.Name = "txtmonto"
        Me.txtmonto.Size = New System.Drawing.Size(345, 69)
        Me.txtmonto.TabIndex = 12
        Me.txtmonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(28, 96)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 17)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Monto a Cobrar :"
        '
        'txtven_id
        '
        Me.txtven_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtven_id.Location = New System.Drawing.Point(168, 23)
        Me.txtven_id.Margin = New System.Windows.Forms.Padding(4)
        Me.txtven_id.Name = "txtven_id"
        Me.txtven_id.Size = New System.Drawing.Size(355, 22)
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
        Me.btncerrar.Location = New System.Drawing.Point(416, 161)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(99, 48)
        Me.btncerrar.TabIndex = 7
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox3.Controls.Add(Me.DataGridView2)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox3.Location = New System.Drawing.Point(15, 492)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(773, 287)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Registro de Venta abierta"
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
        Me.DataGridView2.Size = New System.Drawing.Size(756, 257)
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
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.btnanulaventa)
        Me.GroupBox5.Controls.Add(Me.btnrefrescar)
        Me.GroupBox5.Controls.Add(Me.PicQR)
        Me.GroupBox5.Controls.Add(Me.txtmonto)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.txtven_id)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.btncerrar)
        Me.GroupBox5.Controls.Add(Me.btnBolFactura)
        Me.GroupBox5.ForeColor = System.Drawing.Color.DarkRed
        Me.GroupBox5.Location = New System.Drawing.Point(791, 492)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(537, 231)
        Me.GroupBox5.TabIndex = 22
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Datos de cobranza"
        '
        'PicQR
        '
        Me.PicQR.Location = New System.Drawing.Point(147, 185)
        Me.PicQR.Margin = New System.Windows.Forms.Padding(4)
        Me.PicQR.MaximumSize = New System.Drawing.Size(107, 98)
        Me.PicQR.Name = "PicQR"
        Me.PicQR.Size = New System.Drawing.Size(107, 98)
        Me.PicQR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicQR.TabIndex = 28
        Me.PicQR.TabStop = False
        '
        'btnBolFactura
        '
        Me.btnBolFactura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBolFactura.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnBolFactura.Image = My.Resources.Resources.print
        Me.btnBolFactura.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBolFactura.Location = New System.Drawing.Point(259, 164)
        Me.btnBolFactura.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBolFactura.Name = "btnBolFactura"
        Me.btnBolFactura.Size = New System.Drawing.Size(149, 46)
        Me.btnBolFactura.TabIndex = 6
        Me.btnBolFactura.Text = "     Venta"
        Me.btnBolFactura.UseVisualStyleBackColor = True
        Me.btnBolFactura.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.White
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 17
        Me.ListBox1.Location = New System.Drawing.Point(7, 14)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(553, 293)
        Me.ListBox1.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Btnverstock)
        Me.GroupBox2.Controls.Add(Me.TxtCodigo)
        Me.GroupBox2.Controls.Add(Me.ChkPDistribuidor)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.btnagregar)
        Me.GroupBox2.Controls.Add(Me.chbprecio)
        Me.GroupBox2.Controls.Add(Me.txtimporte)
        Me.GroupBox2.Controls.Add(Me.txtcantidad)
        Me.GroupBox2.Controls.Add(Me.txtstock)
        Me.GroupBox2.Controls.Add(Me.txtprecioDist)
        Me.GroupBox2.Controls.Add(Me.txtpreciomayor)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtprecio)
        Me.GroupBox2.Controls.Add(Me.txtarticulo)
        Me.GroupBox2.Controls.Add(Me.LblArt_id)
        Me.GroupBox2.ForeColor = System.Drawing.Color.DarkRed
        Me.GroupBox2.Location = New System.Drawing.Point(16, 78)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(1312, 111)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DATOS DE ARTICULO"
        '
        'Btnverstock
        '
        Me.Btnverstock.Location = New System.Drawing.Point(461, 20)
        Me.Btnverstock.Name = "Btnverstock"
        Me.Btnverstock.Size = New System.Drawing.Size(95, 30)
        Me.Btnverstock.TabIndex = 26
        Me.Btnverstock.Text = "VerStock"
        Me.Btnverstock.UseVisualStyleBackColor = True
        '
        'TxtCodigo
        '
        Me.TxtCodigo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodigo.Location = New System.Drawing.Point(151, 20)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(304, 30)
        Me.TxtCodigo.TabIndex = 25
        '
        'ChkPDistribuidor
        '
        Me.ChkPDistribuidor.AutoSize = True
        Me.ChkPDistribuidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPDistribuidor.Location = New System.Drawing.Point(1097, 44)
        Me.ChkPDistribuidor.Name = "ChkPDistribuidor"
        Me.ChkPDistribuidor.Size = New System.Drawing.Size(71, 20)
        Me.ChkPDistribuidor.TabIndex = 24
        Me.ChkPDistribuidor.Text = "P/Dist"
        Me.ChkPDistribuidor.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 20)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(151, 17)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Codigo de Articulo :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 49)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 17)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Nombre de Articulo "
        '
        'btnagregar
        '
        Me.btnagregar.Enabled = False
        Me.btnagregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnagregar.Location = New System.Drawing.Point(1190, 32)
        Me.btnagregar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnagregar.Name = "btnagregar"
        Me.btnagregar.Size = New System.Drawing.Size(106, 41)
        Me.btnagregar.TabIndex = 22
        Me.btnagregar.Text = "<<Agregar"
        Me.btnagregar.UseVisualStyleBackColor = True
        '
        'chbprecio
        '
        Me.chbprecio.AutoSize = True
        Me.chbprecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbprecio.Location = New System.Drawing.Point(1097, 16)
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
        Me.txtimporte.Location = New System.Drawing.Point(988, 43)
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
        Me.txtcantidad.Location = New System.Drawing.Point(901, 43)
        Me.txtcantidad.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcantidad.Name = "txtcantidad"
        Me.txtcantidad.Size = New System.Drawing.Size(86, 30)
        Me.txtcantidad.TabIndex = 12
        '
        'txtstock
        '
        Me.txtstock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtstock.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstock.Location = New System.Drawing.Point(823, 43)
        Me.txtstock.Margin = New System.Windows.Forms.Padding(4)
        Me.txtstock.Name = "txtstock"
        Me.txtstock.ReadOnly = True
        Me.txtstock.Size = New System.Drawing.Size(70, 30)
        Me.txtstock.TabIndex = 13
        '
        'txtprecioDist
        '
        Me.txtprecioDist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtprecioDist.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtprecioDist.Location = New System.Drawing.Point(736, 43)
        Me.txtprecioDist.Margin = New System.Windows.Forms.Padding(4)
        Me.txtprecioDist.Name = "txtprecioDist"
        Me.txtprecioDist.ReadOnly = True
        Me.txtprecioDist.Size = New System.Drawing.Size(79, 30)
        Me.txtprecioDist.TabIndex = 12
        '
        'txtpreciomayor
        '
        Me.txtpreciomayor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpreciomayor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpreciomayor.Location = New System.Drawing.Point(660, 43)
        Me.txtpreciomayor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtpreciomayor.Name = "txtpreciomayor"
        Me.txtpreciomayor.ReadOnly = True
        Me.txtpreciomayor.Size = New System.Drawing.Size(81, 30)
        Me.txtpreciomayor.TabIndex = 12
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(985, 22)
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
        Me.Label17.Location = New System.Drawing.Point(900, 22)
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
        Me.Label16.Location = New System.Drawing.Point(824, 22)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 17)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Stock :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(733, 22)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 17)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "P/D:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(668, 20)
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
        Me.Label14.Location = New System.Drawing.Point(569, 20)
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
        Me.txtprecio.Location = New System.Drawing.Point(569, 43)
        Me.txtprecio.Margin = New System.Windows.Forms.Padding(4)
        Me.txtprecio.Name = "txtprecio"
        Me.txtprecio.ReadOnly = True
        Me.txtprecio.Size = New System.Drawing.Size(92, 30)
        Me.txtprecio.TabIndex = 5
        '
        'txtarticulo
        '
        Me.txtarticulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtarticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtarticulo.ForeColor = System.Drawing.Color.Green
        Me.txtarticulo.Location = New System.Drawing.Point(7, 66)
        Me.txtarticulo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtarticulo.Name = "txtarticulo"
        Me.txtarticulo.Size = New System.Drawing.Size(549, 30)
        Me.txtarticulo.TabIndex = 4
        '
        'LblArt_id
        '
        Me.LblArt_id.AutoSize = True
        Me.LblArt_id.Location = New System.Drawing.Point(7, 80)
        Me.LblArt_id.Name = "LblArt_id"
        Me.LblArt_id.Size = New System.Drawing.Size(21, 16)
        Me.LblArt_id.TabIndex = 27
        Me.LblArt_id.Text = "00"
        Me.LblArt_id.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtruc)
        Me.GroupBox1.Controls.Add(Me.txtcli_id)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lbmensaje)
        Me.GroupBox1.Controls.Add(Me.txtcliente)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.ForeColor = System.Drawing.Color.DarkRed
        Me.GroupBox1.Location = New System.Drawing.Point(11, 5)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(932, 74)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        '
        'txtruc
        '
        Me.txtruc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtruc.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtruc.Location = New System.Drawing.Point(8, 33)
        Me.txtruc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtruc.Name = "txtruc"
        Me.txtruc.Size = New System.Drawing.Size(153, 29)
        Me.txtruc.TabIndex = 3
        '
        'txtcli_id
        '
        Me.txtcli_id.Location = New System.Drawing.Point(11, 34)
        Me.txtcli_id.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcli_id.Name = "txtcli_id"
        Me.txtcli_id.Size = New System.Drawing.Size(52, 22)
        Me.txtcli_id.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 9)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Ruc/Dni:"
        '
        'lbmensaje
        '
        Me.lbmensaje.AutoSize = True
        Me.lbmensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbmensaje.Location = New System.Drawing.Point(755, 36)
        Me.lbmensaje.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbmensaje.Name = "lbmensaje"
        Me.lbmensaje.Size = New System.Drawing.Size(157, 24)
        Me.lbmensaje.TabIndex = 2
        Me.lbmensaje.Text = "NUEVA VENTA"
        '
        'txtcliente
        '
        Me.txtcliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcliente.Location = New System.Drawing.Point(169, 33)
        Me.txtcliente.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcliente.Name = "txtcliente"
        Me.txtcliente.Size = New System.Drawing.Size(577, 28)
        Me.txtcliente.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(169, 7)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 20)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Razon Social :"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox4.Controls.Add(Me.ListBox1)
        Me.GroupBox4.Controls.Add(Me.DataGridView1)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 183)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(1311, 318)
        Me.GroupBox4.TabIndex = 21
        Me.GroupBox4.TabStop = False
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
        'btnfactura
        '
        Me.btnfactura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnfactura.ForeColor = System.Drawing.Color.Blue
        Me.btnfactura.Image = My.Resources.Resources.Procedure_8937_32x
        Me.btnfactura.Location = New System.Drawing.Point(1199, 15)
        Me.btnfactura.Margin = New System.Windows.Forms.Padding(4)
        Me.btnfactura.Name = "btnfactura"
        Me.btnfactura.Size = New System.Drawing.Size(121, 64)
        Me.btnfactura.TabIndex = 24
        Me.btnfactura.Text = "Nueva"
        Me.btnfactura.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnfactura.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblcorrelativo)
        Me.GroupBox6.Controls.Add(Me.lblserie)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Location = New System.Drawing.Point(943, 5)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(256, 74)
        Me.GroupBox6.TabIndex = 25
        Me.GroupBox6.TabStop = False
        '
        'lblcorrelativo
        '
        Me.lblcorrelativo.AutoSize = True
        Me.lblcorrelativo.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcorrelativo.ForeColor = System.Drawing.Color.Coral
        Me.lblcorrelativo.Location = New System.Drawing.Point(93, 26)
        Me.lblcorrelativo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblcorrelativo.Name = "lblcorrelativo"
        Me.lblcorrelativo.Size = New System.Drawing.Size(94, 31)
        Me.lblcorrelativo.TabIndex = 1
        Me.lblcorrelativo.Text = "00000"
        '
        'lblserie
        '
        Me.lblserie.AutoSize = True
        Me.lblserie.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblserie.ForeColor = System.Drawing.Color.Coral
        Me.lblserie.Location = New System.Drawing.Point(3, 25)
        Me.lblserie.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblserie.Name = "lblserie"
        Me.lblserie.Size = New System.Drawing.Size(91, 31)
        Me.lblserie.TabIndex = 1
        Me.lblserie.Text = "B001-"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 18)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 16)
        Me.Label6.TabIndex = 0
        '
        'dgsunat
        '
        Me.dgsunat.AllowUserToAddRows = False
        Me.dgsunat.AllowUserToDeleteRows = False
        Me.dgsunat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgsunat.Location = New System.Drawing.Point(1393, 529)
        Me.dgsunat.Margin = New System.Windows.Forms.Padding(4)
        Me.dgsunat.Name = "dgsunat"
        Me.dgsunat.ReadOnly = True
        Me.dgsunat.RowHeadersWidth = 51
        Me.dgsunat.Size = New System.Drawing.Size(80, 176)
        Me.dgsunat.TabIndex = 26
        '
        'btnpdf
        '
        Me.btnpdf.Location = New System.Drawing.Point(636, 783)
        Me.btnpdf.Margin = New System.Windows.Forms.Padding(4)
        Me.btnpdf.Name = "btnpdf"
        Me.btnpdf.Size = New System.Drawing.Size(100, 28)
        Me.btnpdf.TabIndex = 27
        Me.btnpdf.Text = "PDF"
        Me.btnpdf.UseVisualStyleBackColor = True
        '
        'lblhash
        '
        Me.lblhash.AutoSize = True
        Me.lblhash.Location = New System.Drawing.Point(784, 796)
        Me.lblhash.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblhash.Name = "lblhash"
        Me.lblhash.Size = New System.Drawing.Size(48, 16)
        Me.lblhash.TabIndex = 28
        Me.lblhash.Text = "Label7"
        '
        'lblPDF
        '
        Me.lblPDF.AutoSize = True
        Me.lblPDF.Location = New System.Drawing.Point(823, 812)
        Me.lblPDF.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPDF.Name = "lblPDF"
        Me.lblPDF.Size = New System.Drawing.Size(40, 16)
        Me.lblPDF.TabIndex = 29
        Me.lblPDF.Text = "lblpdf"
        '
        'DataGridView3
        '
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Location = New System.Drawing.Point(9, 786)
        Me.DataGridView3.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowHeadersWidth = 51
        Me.DataGridView3.Size = New System.Drawing.Size(320, 185)
        Me.DataGridView3.TabIndex = 30
        '
        'dgsunatitems
        '
        Me.dgsunatitems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgsunatitems.Location = New System.Drawing.Point(1369, 308)
        Me.dgsunatitems.Margin = New System.Windows.Forms.Padding(4)
        Me.dgsunatitems.Name = "dgsunatitems"
        Me.dgsunatitems.RowHeadersWidth = 51
        Me.dgsunatitems.Size = New System.Drawing.Size(80, 185)
        Me.dgsunatitems.TabIndex = 31
        '
        'FrameSaldos
        '
        Me.FrameSaldos.Controls.Add(Me.BtnCerrarSaldos)
        Me.FrameSaldos.Controls.Add(Me.DgvSaldos)
        Me.FrameSaldos.ForeColor = System.Drawing.Color.Yellow
        Me.FrameSaldos.Location = New System.Drawing.Point(415, 250)
        Me.FrameSaldos.Name = "FrameSaldos"
        Me.FrameSaldos.Size = New System.Drawing.Size(531, 285)
        Me.FrameSaldos.TabIndex = 32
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
        'FrmventaElectronica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1361, 784)
        Me.ControlBox = False
        Me.Controls.Add(Me.FrameSaldos)
        Me.Controls.Add(Me.dgsunatitems)
        Me.Controls.Add(Me.DataGridView3)
        Me.Controls.Add(Me.lblPDF)
        Me.Controls.Add(Me.lblhash)
        Me.Controls.Add(Me.btnpdf)
        Me.Controls.Add(Me.dgsunat)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.btnfactura)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmventaElectronica"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Facturacion Electronica "
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PicQR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.dgsunat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgsunatitems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameSaldos.ResumeLayout(False)
        CType(Me.DgvSaldos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Documento As DataGridViewTextBoxColumn
    Friend WithEvents btnanulaventa As Button
    Friend WithEvents btnrefrescar As Button
    Friend WithEvents txtmonto As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtven_id As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnBolFactura As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents Fechas As DataGridViewTextBoxColumn
    Friend WithEvents Ruc As DataGridViewTextBoxColumn
    Friend WithEvents Cliente As DataGridViewTextBoxColumn
    Friend WithEvents OrdenCompra As DataGridViewTextBoxColumn
    Friend WithEvents Montos As DataGridViewTextBoxColumn
    Friend WithEvents Series As DataGridViewTextBoxColumn
    Friend WithEvents NumDocu As DataGridViewTextBoxColumn
    Friend WithEvents EstadoPago As DataGridViewTextBoxColumn
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents btnfactura As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label3 As Label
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
    Friend WithEvents txtruc As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lbmensaje As Label
    Friend WithEvents txtcliente As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents lblserie As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblcorrelativo As Label
    Friend WithEvents txtcli_id As TextBox
    Friend WithEvents dgsunat As DataGridView
    Friend WithEvents btnpdf As Button
    Friend WithEvents PicQR As PictureBox
    Friend WithEvents lblhash As Label
    Friend WithEvents lblPDF As Label
    Friend WithEvents DataGridView3 As DataGridView
    Friend WithEvents dgsunatitems As DataGridView
    Friend WithEvents ChkPDistribuidor As CheckBox
    Friend WithEvents txtprecioDist As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Btnverstock As System.Windows.Forms.Button
    Friend WithEvents FrameSaldos As GroupBox
    Friend WithEvents BtnCerrarSaldos As Button
    Friend WithEvents DgvSaldos As DataGridView
    Friend WithEvents LblArt_id As Label
End Class
