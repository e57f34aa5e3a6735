<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProducto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmProducto))
        Me.GrupoProducto = New System.Windows.Forms.GroupBox()
        Me.Btnunidadmed = New System.Windows.Forms.Button()
        Me.btnNuevaMarca = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.cboestado = New System.Windows.Forms.ComboBox()
        Me.cboPresentacion = New System.Windows.Forms.ComboBox()
        Me.cboUMedida = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbomarca = New System.Windows.Forms.ComboBox()
        Me.cboclase = New System.Windows.Forms.ComboBox()
        Me.txtnombre = New System.Windows.Forms.TextBox()
        Me.txtcodigo = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtid = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dataproducto = New System.Windows.Forms.DataGridView()
        Me.Grupolista = New System.Windows.Forms.GroupBox()
        Me.btnmodificar = New System.Windows.Forms.Button()
        Me.GrupoFoto = New System.Windows.Forms.GroupBox()
        Me.picCopia = New System.Windows.Forms.PictureBox()
        Me.picFoto = New System.Windows.Forms.PictureBox()
        Me.btnagregarfoto = New System.Windows.Forms.Button()
        Me.btnguardarimg = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GrupoTarifa = New System.Windows.Forms.GroupBox()
        Me.txtPrecioDist = New System.Windows.Forms.TextBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnsalir1 = New System.Windows.Forms.Button()
        Me.txtprecioMayor = New System.Windows.Forms.TextBox()
        Me.txtprecio = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LBPRODUCTO = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtdato1 = New System.Windows.Forms.TextBox()
        Me.btnTarifas = New System.Windows.Forms.Button()
        Me.btnsalir2 = New System.Windows.Forms.Button()
        Me.btnnuevo = New System.Windows.Forms.Button()
        Me.btnimagen = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.btnConsulta = New System.Windows.Forms.Button()
        Me.CboTipoArt = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Marca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnidadMedida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Presentacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioVenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioVentaMayor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Foto = New System.Windows.Forms.DataGridViewImageColumn()
        Me.PrecioDist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipoart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrupoProducto.SuspendLayout()
        CType(Me.dataproducto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grupolista.SuspendLayout()
        Me.GrupoFoto.SuspendLayout()
        CType(Me.picCopia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrupoTarifa.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrupoProducto
        '
        Me.GrupoProducto.BackColor = System.Drawing.Color.CornflowerBlue
        Me.GrupoProducto.Controls.Add(Me.Label7)
        Me.GrupoProducto.Controls.Add(Me.CboTipoArt)
        Me.GrupoProducto.Controls.Add(Me.Btnunidadmed)
        Me.GrupoProducto.Controls.Add(Me.btnNuevaMarca)
        Me.GrupoProducto.Controls.Add(Me.btncerrar)
        Me.GrupoProducto.Controls.Add(Me.btnguardar)
        Me.GrupoProducto.Controls.Add(Me.cboestado)
        Me.GrupoProducto.Controls.Add(Me.cboPresentacion)
        Me.GrupoProducto.Controls.Add(Me.cboUMedida)
        Me.GrupoProducto.Controls.Add(Me.Label21)
        Me.GrupoProducto.Controls.Add(Me.Label5)
        Me.GrupoProducto.Controls.Add(Me.Label1)
        Me.GrupoProducto.Controls.Add(Me.cbomarca)
        Me.GrupoProducto.Controls.Add(Me.cboclase)
        Me.GrupoProducto.Controls.Add(Me.txtnombre)
        Me.GrupoProducto.Controls.Add(Me.txtcodigo)
        Me.GrupoProducto.Controls.Add(Me.Label20)
        Me.GrupoProducto.Controls.Add(Me.txtid)
        Me.GrupoProducto.Controls.Add(Me.Label4)
        Me.GrupoProducto.Controls.Add(Me.Label3)
        Me.GrupoProducto.Controls.Add(Me.Label2)
        Me.GrupoProducto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrupoProducto.Location = New System.Drawing.Point(8, 81)
        Me.GrupoProducto.Margin = New System.Windows.Forms.Padding(4)
        Me.GrupoProducto.Name = "GrupoProducto"
        Me.GrupoProducto.Padding = New System.Windows.Forms.Padding(4)
        Me.GrupoProducto.Size = New System.Drawing.Size(1025, 185)
        Me.GrupoProducto.TabIndex = 0
        Me.GrupoProducto.TabStop = False
        Me.GrupoProducto.Visible = False
        '
        'Btnunidadmed
        '
        Me.Btnunidadmed.Location = New System.Drawing.Point(729, 100)
        Me.Btnunidadmed.Name = "Btnunidadmed"
        Me.Btnunidadmed.Size = New System.Drawing.Size(27, 23)
        Me.Btnunidadmed.TabIndex = 13
        Me.Btnunidadmed.Text = "..."
        Me.Btnunidadmed.UseVisualStyleBackColor = True
        '
        'btnNuevaMarca
        '
        Me.btnNuevaMarca.Location = New System.Drawing.Point(702, 38)
        Me.btnNuevaMarca.Name = "btnNuevaMarca"
        Me.btnNuevaMarca.Size = New System.Drawing.Size(37, 27)
        Me.btnNuevaMarca.TabIndex = 12
        Me.btnNuevaMarca.Text = "***"
        Me.btnNuevaMarca.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.BackgroundImage = CType(resources.GetObject("btncerrar.BackgroundImage"), System.Drawing.Image)
        Me.btncerrar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btncerrar.FlatAppearance.BorderSize = 0
        Me.btncerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btncerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncerrar.ForeColor = System.Drawing.Color.White
        Me.btncerrar.Location = New System.Drawing.Point(912, 100)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(67, 61)
        Me.btncerrar.TabIndex = 11
        Me.btncerrar.Text = "X"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'btnguardar
        '
        Me.btnguardar.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnguardar.BackgroundImage = CType(resources.GetObject("btnguardar.BackgroundImage"), System.Drawing.Image)
        Me.btnguardar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnguardar.FlatAppearance.BorderSize = 0
        Me.btnguardar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnguardar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnguardar.ForeColor = System.Drawing.Color.Yellow
        Me.btnguardar.Location = New System.Drawing.Point(912, 20)
        Me.btnguardar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(67, 61)
        Me.btnguardar.TabIndex = 10
        Me.btnguardar.Text = "OK"
        Me.btnguardar.UseVisualStyleBackColor = True
        '
        'cboestado
        '
        Me.cboestado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboestado.FormattingEnabled = True
        Me.cboestado.Items.AddRange(New Object() {"Activo", "Inactivo", "Otro"})
        Me.cboestado.Location = New System.Drawing.Point(767, 121)
        Me.cboestado.Margin = New System.Windows.Forms.Padding(4)
        Me.cboestado.Name = "cboestado"
        Me.cboestado.Size = New System.Drawing.Size(137, 33)
        Me.cboestado.TabIndex = 8
        '
        'cboPresentacion
        '
        Me.cboPresentacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPresentacion.FormattingEnabled = True
        Me.cboPresentacion.Items.AddRange(New Object() {"Unid", "Caja", "Pqte", "Kilo", "Saco"})
        Me.cboPresentacion.Location = New System.Drawing.Point(746, 34)
        Me.cboPresentacion.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPresentacion.Name = "cboPresentacion"
        Me.cboPresentacion.Size = New System.Drawing.Size(138, 28)
        Me.cboPresentacion.TabIndex = 7
        '
        'cboUMedida
        '
        Me.cboUMedida.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUMedida.FormattingEnabled = True
        Me.cboUMedida.Items.AddRange(New Object() {"Unid", "Caja", "Pqte", "Kilo", "Saco"})
        Me.cboUMedida.Location = New System.Drawing.Point(618, 124)
        Me.cboUMedida.Margin = New System.Windows.Forms.Padding(4)
        Me.cboUMedida.Name = "cboUMedida"
        Me.cboUMedida.Size = New System.Drawing.Size(142, 33)
        Me.cboUMedida.TabIndex = 7
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(614, 101)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(102, 20)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Unid Medida"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(763, 100)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 20)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Estado"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(751, 13)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Presentación"
        '
        'cbomarca
        '
        Me.cbomarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbomarca.FormattingEnabled = True
        Me.cbomarca.Location = New System.Drawing.Point(537, 37)
        Me.cbomarca.Margin = New System.Windows.Forms.Padding(4)
        Me.cbomarca.Name = "cbomarca"
        Me.cbomarca.Size = New System.Drawing.Size(167, 28)
        Me.cbomarca.TabIndex = 6
        '
        'cboclase
        '
        Me.cboclase.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboclase.FormattingEnabled = True
        Me.cboclase.Location = New System.Drawing.Point(381, 37)
        Me.cboclase.Margin = New System.Windows.Forms.Padding(4)
        Me.cboclase.Name = "cboclase"
        Me.cboclase.Size = New System.Drawing.Size(144, 28)
        Me.cboclase.TabIndex = 6
        '
        'txtnombre
        '
        Me.txtnombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnombre.Location = New System.Drawing.Point(8, 124)
        Me.txtnombre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtnombre.Name = "txtnombre"
        Me.txtnombre.Size = New System.Drawing.Size(606, 32)
        Me.txtnombre.TabIndex = 9
        '
        'txtcodigo
        '
        Me.txtcodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcodigo.Location = New System.Drawing.Point(177, 38)
        Me.txtcodigo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcodigo.Name = "txtcodigo"
        Me.txtcodigo.Size = New System.Drawing.Size(196, 27)
        Me.txtcodigo.TabIndex = 5
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(533, 18)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(141, 20)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Marca de Articulo"
        '
        'txtid
        '
        Me.txtid.Location = New System.Drawing.Point(183, 37)
        Me.txtid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(26, 26)
        Me.txtid.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(377, 18)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Familia de Articulo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 100)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Nombre de producto"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(179, 14)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Codigo Control"
        '
        'dataproducto
        '
        Me.dataproducto.AllowUserToAddRows = False
        Me.dataproducto.AllowUserToDeleteRows = False
        Me.dataproducto.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dataproducto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataproducto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.Codigo, Me.Articulo, Me.Clase, Me.Marca, Me.UnidadMedida, Me.Presentacion, Me.Estado, Me.PrecioVenta, Me.PrecioVentaMayor, Me.Stock, Me.Foto, Me.PrecioDist, Me.tipoart})
        Me.dataproducto.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dataproducto.Location = New System.Drawing.Point(1, 49)
        Me.dataproducto.Margin = New System.Windows.Forms.Padding(4)
        Me.dataproducto.Name = "dataproducto"
        Me.dataproducto.ReadOnly = True
        Me.dataproducto.RowHeadersVisible = False
        Me.dataproducto.RowHeadersWidth = 51
        Me.dataproducto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataproducto.Size = New System.Drawing.Size(1052, 438)
        Me.dataproducto.TabIndex = 1
        '
        'Grupolista
        '
        Me.Grupolista.Controls.Add(Me.GrupoProducto)
        Me.Grupolista.Controls.Add(Me.btnmodificar)
        Me.Grupolista.Controls.Add(Me.GrupoFoto)
        Me.Grupolista.Controls.Add(Me.GrupoTarifa)
        Me.Grupolista.Controls.Add(Me.txtdato1)
        Me.Grupolista.Controls.Add(Me.dataproducto)
        Me.Grupolista.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grupolista.Location = New System.Drawing.Point(3, 55)
        Me.Grupolista.Margin = New System.Windows.Forms.Padding(4)
        Me.Grupolista.Name = "Grupolista"
        Me.Grupolista.Padding = New System.Windows.Forms.Padding(4)
        Me.Grupolista.Size = New System.Drawing.Size(1061, 496)
        Me.Grupolista.TabIndex = 3
        Me.Grupolista.TabStop = False
        Me.Grupolista.Text = "Listado de Productos"
        '
        'btnmodificar
        '
        Me.btnmodificar.BackgroundImage = CType(resources.GetObject("btnmodificar.BackgroundImage"), System.Drawing.Image)
        Me.btnmodificar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmodificar.FlatAppearance.BorderSize = 0
        Me.btnmodificar.Location = New System.Drawing.Point(309, 8)
        Me.btnmodificar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnmodificar.Name = "btnmodificar"
        Me.btnmodificar.Size = New System.Drawing.Size(36, 40)
        Me.btnmodificar.TabIndex = 3
        Me.btnmodificar.UseVisualStyleBackColor = True
        '
        'GrupoFoto
        '
        Me.GrupoFoto.BackColor = System.Drawing.Color.CornflowerBlue
        Me.GrupoFoto.Controls.Add(Me.picCopia)
        Me.GrupoFoto.Controls.Add(Me.picFoto)
        Me.GrupoFoto.Controls.Add(Me.btnagregarfoto)
        Me.GrupoFoto.Controls.Add(Me.btnguardarimg)
        Me.GrupoFoto.Controls.Add(Me.Button3)
        Me.GrupoFoto.Location = New System.Drawing.Point(495, 270)
        Me.GrupoFoto.Name = "GrupoFoto"
        Me.GrupoFoto.Size = New System.Drawing.Size(538, 174)
        Me.GrupoFoto.TabIndex = 7
        Me.GrupoFoto.TabStop = False
        Me.GrupoFoto.Text = "IMAGEN DE PRODUCTO"
        '
        'picCopia
        '
        Me.picCopia.BackColor = System.Drawing.Color.Transparent
        Me.picCopia.Location = New System.Drawing.Point(169, 42)
        Me.picCopia.Name = "picCopia"
        Me.picCopia.Size = New System.Drawing.Size(86, 91)
        Me.picCopia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCopia.TabIndex = 29
        Me.picCopia.TabStop = False
        '
        'picFoto
        '
        Me.picFoto.Location = New System.Drawing.Point(163, 23)
        Me.picFoto.Name = "picFoto"
        Me.picFoto.Size = New System.Drawing.Size(148, 142)
        Me.picFoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFoto.TabIndex = 28
        Me.picFoto.TabStop = False
        '
        'btnagregarfoto
        '
        Me.btnagregarfoto.Location = New System.Drawing.Point(6, 62)
        Me.btnagregarfoto.Name = "btnagregarfoto"
        Me.btnagregarfoto.Size = New System.Drawing.Size(127, 43)
        Me.btnagregarfoto.TabIndex = 11
        Me.btnagregarfoto.Text = "Agregar Foto >>"
        Me.btnagregarfoto.UseVisualStyleBackColor = True
        '
        'btnguardarimg
        '
        Me.btnguardarimg.BackColor = System.Drawing.Color.Transparent
        Me.btnguardarimg.BackgroundImage = CType(resources.GetObject("btnguardarimg.BackgroundImage"), System.Drawing.Image)
        Me.btnguardarimg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnguardarimg.FlatAppearance.BorderSize = 0
        Me.btnguardarimg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnguardarimg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnguardarimg.ForeColor = System.Drawing.Color.Yellow
        Me.btnguardarimg.Location = New System.Drawing.Point(343, 112)
        Me.btnguardarimg.Margin = New System.Windows.Forms.Padding(4)
        Me.btnguardarimg.Name = "btnguardarimg"
        Me.btnguardarimg.Size = New System.Drawing.Size(66, 55)
        Me.btnguardarimg.TabIndex = 2
        Me.btnguardarimg.Text = "OK"
        Me.btnguardarimg.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Yellow
        Me.Button3.Location = New System.Drawing.Point(352, 15)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(66, 52)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "X"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'GrupoTarifa
        '
        Me.GrupoTarifa.BackColor = System.Drawing.Color.CornflowerBlue
        Me.GrupoTarifa.Controls.Add(Me.txtPrecioDist)
        Me.GrupoTarifa.Controls.Add(Me.btnOk)
        Me.GrupoTarifa.Controls.Add(Me.btnsalir1)
        Me.GrupoTarifa.Controls.Add(Me.txtprecioMayor)
        Me.GrupoTarifa.Controls.Add(Me.txtprecio)
        Me.GrupoTarifa.Controls.Add(Me.Label6)
        Me.GrupoTarifa.Controls.Add(Me.Label13)
        Me.GrupoTarifa.Controls.Add(Me.LBPRODUCTO)
        Me.GrupoTarifa.Controls.Add(Me.Label14)
        Me.GrupoTarifa.Location = New System.Drawing.Point(9, 273)
        Me.GrupoTarifa.Name = "GrupoTarifa"
        Me.GrupoTarifa.Size = New System.Drawing.Size(462, 161)
        Me.GrupoTarifa.TabIndex = 7
        Me.GrupoTarifa.TabStop = False
        Me.GrupoTarifa.Text = "TARIFA ARTICULOS"
        '
        'txtPrecioDist
        '
        Me.txtPrecioDist.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrecioDist.Location = New System.Drawing.Point(214, 84)
        Me.txtPrecioDist.Name = "txtPrecioDist"
        Me.txtPrecioDist.Size = New System.Drawing.Size(85, 53)
        Me.txtPrecioDist.TabIndex = 11
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.Transparent
        Me.btnOk.BackgroundImage = CType(resources.GetObject("btnOk.BackgroundImage"), System.Drawing.Image)
        Me.btnOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOk.FlatAppearance.BorderSize = 0
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.Color.Yellow
        Me.btnOk.Location = New System.Drawing.Point(348, 75)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(66, 55)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'btnsalir1
        '
        Me.btnsalir1.BackColor = System.Drawing.Color.Transparent
        Me.btnsalir1.BackgroundImage = CType(resources.GetObject("btnsalir1.BackgroundImage"), System.Drawing.Image)
        Me.btnsalir1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsalir1.FlatAppearance.BorderSize = 0
        Me.btnsalir1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsalir1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsalir1.ForeColor = System.Drawing.Color.Yellow
        Me.btnsalir1.Location = New System.Drawing.Point(352, 12)
        Me.btnsalir1.Margin = New System.Windows.Forms.Padding(4)
        Me.btnsalir1.Name = "btnsalir1"
        Me.btnsalir1.Size = New System.Drawing.Size(66, 52)
        Me.btnsalir1.TabIndex = 2
        Me.btnsalir1.Text = "X"
        Me.btnsalir1.UseVisualStyleBackColor = False
        '
        'txtprecioMayor
        '
        Me.txtprecioMayor.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtprecioMayor.Location = New System.Drawing.Point(114, 84)
        Me.txtprecioMayor.Name = "txtprecioMayor"
        Me.txtprecioMayor.Size = New System.Drawing.Size(85, 53)
        Me.txtprecioMayor.TabIndex = 10
        '
        'txtprecio
        '
        Me.txtprecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtprecio.Location = New System.Drawing.Point(21, 84)
        Me.txtprecio.Name = "txtprecio"
        Me.txtprecio.Size = New System.Drawing.Size(87, 53)
        Me.txtprecio.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(211, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 18)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Precio/Dist."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(111, 63)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 18)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Precio/Mayor"
        '
        'LBPRODUCTO
        '
        Me.LBPRODUCTO.AutoSize = True
        Me.LBPRODUCTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBPRODUCTO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LBPRODUCTO.Location = New System.Drawing.Point(47, 31)
        Me.LBPRODUCTO.Name = "LBPRODUCTO"
        Me.LBPRODUCTO.Size = New System.Drawing.Size(30, 29)
        Me.LBPRODUCTO.TabIndex = 5
        Me.LBPRODUCTO.Text = "P"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(18, 66)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 18)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Precio Unit."
        '
        'txtdato1
        '
        Me.txtdato1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdato1.Location = New System.Drawing.Point(10, 15)
        Me.txtdato1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtdato1.Name = "txtdato1"
        Me.txtdato1.Size = New System.Drawing.Size(291, 26)
        Me.txtdato1.TabIndex = 2
        '
        'btnTarifas
        '
        Me.btnTarifas.BackgroundImage = My.Resources.Resources.circuloBlue
        Me.btnTarifas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTarifas.FlatAppearance.BorderSize = 0
        Me.btnTarifas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTarifas.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTarifas.ForeColor = System.Drawing.Color.Yellow
        Me.btnTarifas.Location = New System.Drawing.Point(126, 3)
        Me.btnTarifas.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTarifas.Name = "btnTarifas"
        Me.btnTarifas.Size = New System.Drawing.Size(83, 55)
        Me.btnTarifas.TabIndex = 3
        Me.btnTarifas.Text = "Tarifas"
        Me.btnTarifas.UseVisualStyleBackColor = True
        '
        'btnsalir2
        '
        Me.btnsalir2.BackColor = System.Drawing.Color.Transparent
        Me.btnsalir2.BackgroundImage = My.Resources.Resources.circuloRed
        Me.btnsalir2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsalir2.FlatAppearance.BorderSize = 0
        Me.btnsalir2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsalir2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsalir2.ForeColor = System.Drawing.Color.Yellow
        Me.btnsalir2.Location = New System.Drawing.Point(978, -1)
        Me.btnsalir2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnsalir2.Name = "btnsalir2"
        Me.btnsalir2.Size = New System.Drawing.Size(70, 60)
        Me.btnsalir2.TabIndex = 2
        Me.btnsalir2.Text = "Salir"
        Me.btnsalir2.UseVisualStyleBackColor = False
        '
        'btnnuevo
        '
        Me.btnnuevo.BackColor = System.Drawing.Color.Transparent
        Me.btnnuevo.BackgroundImage = My.Resources.Resources.circuloBlue
        Me.btnnuevo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnnuevo.FlatAppearance.BorderSize = 0
        Me.btnnuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnnuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnuevo.ForeColor = System.Drawing.Color.Yellow
        Me.btnnuevo.Location = New System.Drawing.Point(3, 2)
        Me.btnnuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(81, 57)
        Me.btnnuevo.TabIndex = 2
        Me.btnnuevo.Text = "Nuevo"
        Me.btnnuevo.UseVisualStyleBackColor = False
        '
        'btnimagen
        '
        Me.btnimagen.BackColor = System.Drawing.Color.Transparent
        Me.btnimagen.BackgroundImage = My.Resources.Resources.circuloBlue
        Me.btnimagen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnimagen.FlatAppearance.BorderSize = 0
        Me.btnimagen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnimagen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnimagen.ForeColor = System.Drawing.Color.Yellow
        Me.btnimagen.Location = New System.Drawing.Point(217, 4)
        Me.btnimagen.Margin = New System.Windows.Forms.Padding(4)
        Me.btnimagen.Name = "btnimagen"
        Me.btnimagen.Size = New System.Drawing.Size(94, 54)
        Me.btnimagen.TabIndex = 2
        Me.btnimagen.Text = "Imagen"
        Me.btnimagen.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnConsulta
        '
        Me.btnConsulta.BackColor = System.Drawing.Color.Transparent
        Me.btnConsulta.BackgroundImage = My.Resources.Resources.circuloBlue
        Me.btnConsulta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnConsulta.FlatAppearance.BorderSize = 0
        Me.btnConsulta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConsulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConsulta.ForeColor = System.Drawing.Color.Yellow
        Me.btnConsulta.Location = New System.Drawing.Point(452, 6)
        Me.btnConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.btnConsulta.Name = "btnConsulta"
        Me.btnConsulta.Size = New System.Drawing.Size(105, 54)
        Me.btnConsulta.TabIndex = 2
        Me.btnConsulta.Text = "Consultar"
        Me.btnConsulta.UseVisualStyleBackColor = False
        '
        'CboTipoArt
        '
        Me.CboTipoArt.FormattingEnabled = True
        Me.CboTipoArt.Items.AddRange(New Object() {"PR", "PI", "SC"})
        Me.CboTipoArt.Location = New System.Drawing.Point(12, 37)
        Me.CboTipoArt.Name = "CboTipoArt"
        Me.CboTipoArt.Size = New System.Drawing.Size(157, 28)
        Me.CboTipoArt.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 20)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Tipo Producto"
        '
        'id
        '
        Me.id.DataPropertyName = "Art_id"
        Me.id.HeaderText = "ID"
        Me.id.MinimumWidth = 2
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Width = 50
        '
        'Codigo
        '
        Me.Codigo.DataPropertyName = "Codigo"
        Me.Codigo.HeaderText = "Codigo"
        Me.Codigo.MinimumWidth = 2
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Width = 2
        '
        'Articulo
        '
        Me.Articulo.DataPropertyName = "Articulo"
        Me.Articulo.HeaderText = "Nombre de Artículo"
        Me.Articulo.MinimumWidth = 6
        Me.Articulo.Name = "Articulo"
        Me.Articulo.ReadOnly = True
        Me.Articulo.Width = 320
        '
        'Clase
        '
        Me.Clase.DataPropertyName = "clase"
        Me.Clase.HeaderText = "Clase"
        Me.Clase.MinimumWidth = 2
        Me.Clase.Name = "Clase"
        Me.Clase.ReadOnly = True
        Me.Clase.Width = 80
        '
        'Marca
        '
        Me.Marca.DataPropertyName = "Marca"
        Me.Marca.HeaderText = "Marca"
        Me.Marca.MinimumWidth = 6
        Me.Marca.Name = "Marca"
        Me.Marca.ReadOnly = True
        Me.Marca.Width = 125
        '
        'UnidadMedida
        '
        Me.UnidadMedida.DataPropertyName = "UnidadMedida"
        Me.UnidadMedida.HeaderText = "UnidMedida"
        Me.UnidadMedida.MinimumWidth = 2
        Me.UnidadMedida.Name = "UnidadMedida"
        Me.UnidadMedida.ReadOnly = True
        Me.UnidadMedida.Width = 125
        '
        'Presentacion
        '
        Me.Presentacion.DataPropertyName = "Presentacion"
        Me.Presentacion.HeaderText = "Presentacion"
        Me.Presentacion.MinimumWidth = 6
        Me.Presentacion.Name = "Presentacion"
        Me.Presentacion.ReadOnly = True
        Me.Presentacion.Width = 82
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.MinimumWidth = 2
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Width = 60
        '
        'PrecioVenta
        '
        Me.PrecioVenta.DataPropertyName = "PrecioVenta"
        Me.PrecioVenta.HeaderText = "PrecioUnico"
        Me.PrecioVenta.MinimumWidth = 6
        Me.PrecioVenta.Name = "PrecioVenta"
        Me.PrecioVenta.ReadOnly = True
        Me.PrecioVenta.Width = 78
        '
        'PrecioVentaMayor
        '
        Me.PrecioVentaMayor.DataPropertyName = "PrecioVentaMayor"
        Me.PrecioVentaMayor.HeaderText = "Precio/Mayor"
        Me.PrecioVentaMayor.MinimumWidth = 6
        Me.PrecioVentaMayor.Name = "PrecioVentaMayor"
        Me.PrecioVentaMayor.ReadOnly = True
        Me.PrecioVentaMayor.Width = 86
        '
        'Stock
        '
        Me.Stock.DataPropertyName = "StockReal"
        Me.Stock.HeaderText = "Stock"
        Me.Stock.MinimumWidth = 6
        Me.Stock.Name = "Stock"
        Me.Stock.ReadOnly = True
        Me.Stock.Width = 60
        '
        'Foto
        '
        Me.Foto.DataPropertyName = "Foto"
        Me.Foto.HeaderText = "Foto"
        Me.Foto.MinimumWidth = 6
        Me.Foto.Name = "Foto"
        Me.Foto.ReadOnly = True
        Me.Foto.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Foto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Foto.Width = 125
        '
        'PrecioDist
        '
        Me.PrecioDist.DataPropertyName = "PrecioDist"
        Me.PrecioDist.HeaderText = "PrecioDist"
        Me.PrecioDist.MinimumWidth = 6
        Me.PrecioDist.Name = "PrecioDist"
        Me.PrecioDist.ReadOnly = True
        Me.PrecioDist.Width = 125
        '
        'tipoart
        '
        Me.tipoart.DataPropertyName = "TipoArt"
        Me.tipoart.HeaderText = "TipoArt"
        Me.tipoart.MinimumWidth = 6
        Me.tipoart.Name = "tipoart"
        Me.tipoart.ReadOnly = True
        Me.tipoart.Width = 125
        '
        'FrmProducto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LemonChiffon
        Me.ClientSize = New System.Drawing.Size(1061, 552)
        Me.Controls.Add(Me.btnTarifas)
        Me.Controls.Add(Me.btnsalir2)
        Me.Controls.Add(Me.btnimagen)
        Me.Controls.Add(Me.btnConsulta)
        Me.Controls.Add(Me.btnnuevo)
        Me.Controls.Add(Me.Grupolista)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmProducto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "REGISTRO DE ARTICULOS"
        Me.GrupoProducto.ResumeLayout(False)
        Me.GrupoProducto.PerformLayout()
        CType(Me.dataproducto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grupolista.ResumeLayout(False)
        Me.Grupolista.PerformLayout()
        Me.GrupoFoto.ResumeLayout(False)
        CType(Me.picCopia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrupoTarifa.ResumeLayout(False)
        Me.GrupoTarifa.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrupoProducto As GroupBox
    Friend WithEvents dataproducto As DataGridView
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnguardar As Button
    Friend WithEvents cboUMedida As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cboclase As ComboBox
    Friend WithEvents txtnombre As TextBox
    Friend WithEvents txtcodigo As TextBox
    Friend WithEvents txtid As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btnnuevo As Button
    Friend WithEvents Grupolista As GroupBox
    Friend WithEvents btnmodificar As Button
    Friend WithEvents txtdato1 As TextBox
    Friend WithEvents cboestado As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents LBPRODUCTO As Label
    Friend WithEvents GrupoTarifa As GroupBox
    Friend WithEvents txtprecioMayor As TextBox
    Friend WithEvents txtprecio As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents btnsalir2 As Button
    Friend WithEvents btnsalir1 As Button
    Friend WithEvents cboPresentacion As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents cbomarca As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents btnTarifas As Button
    Friend WithEvents btnOk As Button
    Friend WithEvents btnNuevaMarca As Button
    Friend WithEvents GrupoFoto As GroupBox
    Friend WithEvents btnguardarimg As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents btnimagen As Button
    Friend WithEvents btnagregarfoto As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents picFoto As PictureBox
    Friend WithEvents picCopia As PictureBox
    Friend WithEvents txtPrecioDist As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents btnConsulta As Button
    Friend WithEvents Btnunidadmed As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents CboTipoArt As ComboBox
    Friend WithEvents id As DataGridViewTextBoxColumn
    Friend WithEvents Codigo As DataGridViewTextBoxColumn
    Friend WithEvents Articulo As DataGridViewTextBoxColumn
    Friend WithEvents Clase As DataGridViewTextBoxColumn
    Friend WithEvents Marca As DataGridViewTextBoxColumn
    Friend WithEvents UnidadMedida As DataGridViewTextBoxColumn
    Friend WithEvents Presentacion As DataGridViewTextBoxColumn
    Friend WithEvents Estado As DataGridViewTextBoxColumn
    Friend WithEvents PrecioVenta As DataGridViewTextBoxColumn
    Friend WithEvents PrecioVentaMayor As DataGridViewTextBoxColumn
    Friend WithEvents Stock As DataGridViewTextBoxColumn
    Friend WithEvents Foto As DataGridViewImageColumn
    Friend WithEvents PrecioDist As DataGridViewTextBoxColumn
    Friend WithEvents tipoart As DataGridViewTextBoxColumn
End Class
