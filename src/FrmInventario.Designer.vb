<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmInventario
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInventario))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Ninv_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.art_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StockReal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipoinv_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoInventario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.conteo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnnuevoart = New System.Windows.Forms.Button()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.txtninv_id = New System.Windows.Forms.TextBox()
        Me.cbotipoinventario = New System.Windows.Forms.ComboBox()
        Me.lblestado = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.txtnvostock = New System.Windows.Forms.TextBox()
        Me.txtcantidad = New System.Windows.Forms.TextBox()
        Me.lblarticulo = New System.Windows.Forms.Label()
        Me.txttipoinv_id = New System.Windows.Forms.TextBox()
        Me.txtConteo = New System.Windows.Forms.TextBox()
        Me.txtstockreal = New System.Windows.Forms.TextBox()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCod = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtfecha = New System.Windows.Forms.DateTimePicker()
        Me.txtdato = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.cmdrestaurar = New System.Windows.Forms.Button()
        Me.GrupoNuevoArt = New System.Windows.Forms.GroupBox()
        Me.btncancelar = New System.Windows.Forms.Button()
        Me.btnagregar = New System.Windows.Forms.Button()
        Me.DataNuevoArt = New System.Windows.Forms.DataGridView()
        Me.artid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtdato2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GrupoNuevoArt.SuspendLayout()
        CType(Me.DataNuevoArt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ninv_id, Me.art_id, Me.Articulo, Me.Fecha, Me.StockReal, Me.Tipoinv_id, Me.TipoInventario, Me.conteo, Me.Cant, Me.Cantidad, Me.Estado})
        Me.DataGridView1.Location = New System.Drawing.Point(9, 167)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(855, 574)
        Me.DataGridView1.TabIndex = 1
        '
        'Ninv_id
        '
        Me.Ninv_id.DataPropertyName = "ninv_id"
        Me.Ninv_id.HeaderText = "Id"
        Me.Ninv_id.MinimumWidth = 2
        Me.Ninv_id.Name = "Ninv_id"
        Me.Ninv_id.ReadOnly = True
        Me.Ninv_id.Width = 2
        '
        'art_id
        '
        Me.art_id.DataPropertyName = "art_id"
        Me.art_id.HeaderText = "ArtID"
        Me.art_id.Name = "art_id"
        Me.art_id.ReadOnly = True
        Me.art_id.Width = 30
        '
        'Articulo
        '
        Me.Articulo.DataPropertyName = "Articulo"
        Me.Articulo.HeaderText = "Nombre de Articulo"
        Me.Articulo.Name = "Articulo"
        Me.Articulo.ReadOnly = True
        Me.Articulo.Width = 300
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Width = 80
        '
        'StockReal
        '
        Me.StockReal.DataPropertyName = "StockReal"
        Me.StockReal.HeaderText = "Stockreal"
        Me.StockReal.Name = "StockReal"
        Me.StockReal.ReadOnly = True
        Me.StockReal.Width = 50
        '
        'Tipoinv_id
        '
        Me.Tipoinv_id.DataPropertyName = "tipoinv_id"
        Me.Tipoinv_id.HeaderText = "Tipoinv_id"
        Me.Tipoinv_id.MinimumWidth = 2
        Me.Tipoinv_id.Name = "Tipoinv_id"
        Me.Tipoinv_id.ReadOnly = True
        Me.Tipoinv_id.Width = 2
        '
        'TipoInventario
        '
        Me.TipoInventario.DataPropertyName = "TipoInventario"
        Me.TipoInventario.HeaderText = "TipoInventaio"
        Me.TipoInventario.Name = "TipoInventario"
        Me.TipoInventario.ReadOnly = True
        '
        'conteo
        '
        Me.conteo.DataPropertyName = "Conteo"
        Me.conteo.HeaderText = "Conteo"
        Me.conteo.Name = "conteo"
        Me.conteo.ReadOnly = True
        Me.conteo.Width = 60
        '
        'Cant
        '
        Me.Cant.DataPropertyName = "Cantidad"
        Me.Cant.HeaderText = "Cant"
        Me.Cant.Name = "Cant"
        Me.Cant.ReadOnly = True
        Me.Cant.Width = 60
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Stock"
        Me.Cantidad.HeaderText = "Stock"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Width = 60
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnnuevoart)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.txtninv_id)
        Me.GroupBox1.Controls.Add(Me.cbotipoinventario)
        Me.GroupBox1.Controls.Add(Me.lblestado)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.btncerrar)
        Me.GroupBox1.Controls.Add(Me.txtnvostock)
        Me.GroupBox1.Controls.Add(Me.txtcantidad)
        Me.GroupBox1.Controls.Add(Me.lblarticulo)
        Me.GroupBox1.Controls.Add(Me.txttipoinv_id)
        Me.GroupBox1.Controls.Add(Me.txtConteo)
        Me.GroupBox1.Controls.Add(Me.txtstockreal)
        Me.GroupBox1.Controls.Add(Me.btnGuardar)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblCod)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtfecha)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(854, 124)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btnnuevoart
        '
        Me.btnnuevoart.Location = New System.Drawing.Point(742, 59)
        Me.btnnuevoart.Name = "btnnuevoart"
        Me.btnnuevoart.Size = New System.Drawing.Size(75, 23)
        Me.btnnuevoart.TabIndex = 24
        Me.btnnuevoart.Text = "Agregar Artículo"
        Me.btnnuevoart.UseVisualStyleBackColor = True
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(12, 62)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(60, 23)
        Me.txtCodigo.TabIndex = 10
        '
        'txtninv_id
        '
        Me.txtninv_id.Location = New System.Drawing.Point(12, 62)
        Me.txtninv_id.Name = "txtninv_id"
        Me.txtninv_id.Size = New System.Drawing.Size(23, 20)
        Me.txtninv_id.TabIndex = 23
        '
        'cbotipoinventario
        '
        Me.cbotipoinventario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbotipoinventario.FormattingEnabled = True
        Me.cbotipoinventario.Items.AddRange(New Object() {"Ingreso por ajuste", "Salida por ajuste"})
        Me.cbotipoinventario.Location = New System.Drawing.Point(299, 63)
        Me.cbotipoinventario.Name = "cbotipoinventario"
        Me.cbotipoinventario.Size = New System.Drawing.Size(108, 23)
        Me.cbotipoinventario.TabIndex = 22
        '
        'lblestado
        '
        Me.lblestado.AutoSize = True
        Me.lblestado.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblestado.ForeColor = System.Drawing.Color.Red
        Me.lblestado.Location = New System.Drawing.Point(626, 64)
        Me.lblestado.Name = "lblestado"
        Me.lblestado.Size = New System.Drawing.Size(11, 15)
        Me.lblestado.TabIndex = 21
        Me.lblestado.Text = "|"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(626, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 15)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Estado"
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(742, 90)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(75, 25)
        Me.btncerrar.TabIndex = 19
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'txtnvostock
        '
        Me.txtnvostock.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnvostock.Location = New System.Drawing.Point(519, 62)
        Me.txtnvostock.Name = "txtnvostock"
        Me.txtnvostock.Size = New System.Drawing.Size(100, 23)
        Me.txtnvostock.TabIndex = 18
        '
        'txtcantidad
        '
        Me.txtcantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcantidad.Location = New System.Drawing.Point(413, 62)
        Me.txtcantidad.Name = "txtcantidad"
        Me.txtcantidad.Size = New System.Drawing.Size(100, 23)
        Me.txtcantidad.TabIndex = 17
        '
        'lblarticulo
        '
        Me.lblarticulo.AutoSize = True
        Me.lblarticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblarticulo.ForeColor = System.Drawing.Color.Blue
        Me.lblarticulo.Location = New System.Drawing.Point(113, 98)
        Me.lblarticulo.Name = "lblarticulo"
        Me.lblarticulo.Size = New System.Drawing.Size(63, 17)
        Me.lblarticulo.TabIndex = 16
        Me.lblarticulo.Text = "Artículo"
        '
        'txttipoinv_id
        '
        Me.txttipoinv_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttipoinv_id.Location = New System.Drawing.Point(264, 66)
        Me.txttipoinv_id.Name = "txttipoinv_id"
        Me.txttipoinv_id.Size = New System.Drawing.Size(29, 20)
        Me.txttipoinv_id.TabIndex = 14
        '
        'txtConteo
        '
        Me.txtConteo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtConteo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConteo.Location = New System.Drawing.Point(162, 63)
        Me.txtConteo.Name = "txtConteo"
        Me.txtConteo.Size = New System.Drawing.Size(92, 23)
        Me.txtConteo.TabIndex = 13
        '
        'txtstockreal
        '
        Me.txtstockreal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstockreal.Location = New System.Drawing.Point(76, 62)
        Me.txtstockreal.Name = "txtstockreal"
        Me.txtstockreal.Size = New System.Drawing.Size(80, 23)
        Me.txtstockreal.TabIndex = 12
        '
        'btnGuardar
        '
        Me.btnGuardar.Location = New System.Drawing.Point(742, 16)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(75, 28)
        Me.btnGuardar.TabIndex = 9
        Me.btnGuardar.Text = "Guardar Inv"
        Me.btnGuardar.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(516, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 15)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Nvo Stock"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(410, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Cantidad"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(261, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Tipo Inv"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(159, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Conteo"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(73, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "StockReal"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Nombre Articulo :"
        '
        'lblCod
        '
        Me.lblCod.AutoSize = True
        Me.lblCod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCod.Location = New System.Drawing.Point(9, 46)
        Me.lblCod.Name = "lblCod"
        Me.lblCod.Size = New System.Drawing.Size(52, 15)
        Me.lblCod.TabIndex = 2
        Me.lblCod.Text = "Codigo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "FECHA INV:"
        '
        'dtfecha
        '
        Me.dtfecha.CustomFormat = "dd/MMM/yyyy"
        Me.dtfecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtfecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtfecha.Location = New System.Drawing.Point(88, 11)
        Me.dtfecha.Name = "dtfecha"
        Me.dtfecha.Size = New System.Drawing.Size(123, 20)
        Me.dtfecha.TabIndex = 0
        '
        'txtdato
        '
        Me.txtdato.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdato.Location = New System.Drawing.Point(107, 137)
        Me.txtdato.Name = "txtdato"
        Me.txtdato.Size = New System.Drawing.Size(450, 21)
        Me.txtdato.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 142)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Consultar Articulo :"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(570, 143)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(113, 17)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "Buscar por Codigo"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'cmdrestaurar
        '
        Me.cmdrestaurar.Location = New System.Drawing.Point(789, 143)
        Me.cmdrestaurar.Name = "cmdrestaurar"
        Me.cmdrestaurar.Size = New System.Drawing.Size(75, 23)
        Me.cmdrestaurar.TabIndex = 24
        Me.cmdrestaurar.Text = "Restaurar"
        Me.cmdrestaurar.UseVisualStyleBackColor = True
        '
        'GrupoNuevoArt
        '
        Me.GrupoNuevoArt.BackColor = System.Drawing.SystemColors.Highlight
        Me.GrupoNuevoArt.Controls.Add(Me.btncancelar)
        Me.GrupoNuevoArt.Controls.Add(Me.btnagregar)
        Me.GrupoNuevoArt.Controls.Add(Me.DataNuevoArt)
        Me.GrupoNuevoArt.Controls.Add(Me.txtdato2)
        Me.GrupoNuevoArt.Controls.Add(Me.Label10)
        Me.GrupoNuevoArt.Location = New System.Drawing.Point(259, 214)
        Me.GrupoNuevoArt.Name = "GrupoNuevoArt"
        Me.GrupoNuevoArt.Size = New System.Drawing.Size(387, 313)
        Me.GrupoNuevoArt.TabIndex = 25
        Me.GrupoNuevoArt.TabStop = False
        Me.GrupoNuevoArt.Visible = False
        '
        'btncancelar
        '
        Me.btncancelar.BackColor = System.Drawing.Color.Transparent
        Me.btncancelar.BackgroundImage = CType(resources.GetObject("btncancelar.BackgroundImage"), System.Drawing.Image)
        Me.btncancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btncancelar.FlatAppearance.BorderSize = 0
        Me.btncancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btncancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncancelar.ForeColor = System.Drawing.Color.White
        Me.btncancelar.Location = New System.Drawing.Point(291, 254)
        Me.btncancelar.Name = "btncancelar"
        Me.btncancelar.Size = New System.Drawing.Size(54, 49)
        Me.btncancelar.TabIndex = 4
        Me.btncancelar.Text = "X"
        Me.btncancelar.UseVisualStyleBackColor = False
        '
        'btnagregar
        '
        Me.btnagregar.BackColor = System.Drawing.Color.Transparent
        Me.btnagregar.BackgroundImage = CType(resources.GetObject("btnagregar.BackgroundImage"), System.Drawing.Image)
        Me.btnagregar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnagregar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnagregar.FlatAppearance.BorderSize = 0
        Me.btnagregar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnagregar.Location = New System.Drawing.Point(66, 253)
        Me.btnagregar.Name = "btnagregar"
        Me.btnagregar.Size = New System.Drawing.Size(56, 58)
        Me.btnagregar.TabIndex = 3
        Me.btnagregar.UseVisualStyleBackColor = True
        '
        'DataNuevoArt
        '
        Me.DataNuevoArt.AllowUserToAddRows = False
        Me.DataNuevoArt.AllowUserToDeleteRows = False
        Me.DataNuevoArt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataNuevoArt.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.artid, Me.NombreArticulo})
        Me.DataNuevoArt.Location = New System.Drawing.Point(9, 58)
        Me.DataNuevoArt.Name = "DataNuevoArt"
        Me.DataNuevoArt.ReadOnly = True
        Me.DataNuevoArt.RowHeadersVisible = False
        Me.DataNuevoArt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataNuevoArt.Size = New System.Drawing.Size(372, 193)
        Me.DataNuevoArt.TabIndex = 2
        '
        'artid
        '
        Me.artid.DataPropertyName = "art_id"
        Me.artid.HeaderText = "Id"
        Me.artid.MinimumWidth = 2
        Me.artid.Name = "artid"
        Me.artid.ReadOnly = True
        Me.artid.Width = 2
        '
        'NombreArticulo
        '
        Me.NombreArticulo.DataPropertyName = "art_Nombre"
        Me.NombreArticulo.HeaderText = "Nombre de Artículo"
        Me.NombreArticulo.Name = "NombreArticulo"
        Me.NombreArticulo.ReadOnly = True
        Me.NombreArticulo.Width = 350
        '
        'txtdato2
        '
        Me.txtdato2.Location = New System.Drawing.Point(9, 32)
        Me.txtdato2.Name = "txtdato2"
        Me.txtdato2.Size = New System.Drawing.Size(372, 20)
        Me.txtdato2.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Yellow
        Me.Label10.Location = New System.Drawing.Point(6, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Seleccione un artículo"
        '
        'FrmInventario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(875, 765)
        Me.Controls.Add(Me.GrupoNuevoArt)
        Me.Controls.Add(Me.cmdrestaurar)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtdato)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmInventario"
        Me.Text = "FrmInventario"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrupoNuevoArt.ResumeLayout(False)
        Me.GrupoNuevoArt.PerformLayout()
        CType(Me.DataNuevoArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtnvostock As TextBox
    Friend WithEvents txtcantidad As TextBox
    Friend WithEvents lblarticulo As Label
    Friend WithEvents txttipoinv_id As TextBox
    Friend WithEvents txtConteo As TextBox
    Friend WithEvents txtstockreal As TextBox
    Friend WithEvents txtCodigo As TextBox
    Friend WithEvents btnGuardar As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblCod As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents dtfecha As DateTimePicker
    Friend WithEvents txtdato As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Ninv_id As DataGridViewTextBoxColumn
    Friend WithEvents art_id As DataGridViewTextBoxColumn
    Friend WithEvents Articulo As DataGridViewTextBoxColumn
    Friend WithEvents Fecha As DataGridViewTextBoxColumn
    Friend WithEvents StockReal As DataGridViewTextBoxColumn
    Friend WithEvents Tipoinv_id As DataGridViewTextBoxColumn
    Friend WithEvents TipoInventario As DataGridViewTextBoxColumn
    Friend WithEvents conteo As DataGridViewTextBoxColumn
    Friend WithEvents Cant As DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As DataGridViewTextBoxColumn
    Friend WithEvents Estado As DataGridViewTextBoxColumn
    Friend WithEvents btncerrar As Button
    Friend WithEvents lblestado As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents cbotipoinventario As ComboBox
    Friend WithEvents txtninv_id As TextBox
    Friend WithEvents cmdrestaurar As Button
    Friend WithEvents btnnuevoart As Button
    Friend WithEvents GrupoNuevoArt As GroupBox
    Friend WithEvents DataNuevoArt As DataGridView
    Friend WithEvents txtdato2 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents btnagregar As Button
    Friend WithEvents btncancelar As Button
    Friend WithEvents artid As DataGridViewTextBoxColumn
    Friend WithEvents NombreArticulo As DataGridViewTextBoxColumn
End Class
