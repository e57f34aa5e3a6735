<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCajaegreso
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CboSedes = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.pnlrendir1 = New System.Windows.Forms.Panel()
        Me.cboresponsable = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboabono = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cborubro = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Chknorinde = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LblOrigen = New System.Windows.Forms.Label()
        Me.lblidprov = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CboClase = New System.Windows.Forms.ComboBox()
        Me.lblnotas = New System.Windows.Forms.Label()
        Me.CboCCostos = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.pnlrendir2 = New System.Windows.Forms.Panel()
        Me.chkliquidado = New System.Windows.Forms.CheckBox()
        Me.dtfechaopera = New System.Windows.Forms.DateTimePicker()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dtfechaliquida = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.txtmonto = New System.Windows.Forms.TextBox()
        Me.txtdoc = New System.Windows.Forms.TextBox()
        Me.cbotipodoc = New System.Windows.Forms.ComboBox()
        Me.txtdetalles = New System.Windows.Forms.TextBox()
        Me.cbocaja = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtid = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cborazon = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboaplica = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cbotipoegreso = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtnotas = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnregistros = New System.Windows.Forms.Button()
        Me.btneliminar = New System.Windows.Forms.Button()
        Me.btnmodificar = New System.Windows.Forms.Button()
        Me.btnnuevo = New System.Windows.Forms.Button()
        Me.datagrid1 = New System.Windows.Forms.DataGridView()
        Me.txtsaldo = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.datagrid2 = New System.Windows.Forms.DataGridView()
        Me.Panel1.SuspendLayout()
        Me.pnlrendir1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlrendir2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.datagrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CboSedes)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.pnlrendir1)
        Me.Panel1.Controls.Add(Me.Chknorinde)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.CboClase)
        Me.Panel1.Controls.Add(Me.lblnotas)
        Me.Panel1.Controls.Add(Me.CboCCostos)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.pnlrendir2)
        Me.Panel1.Controls.Add(Me.dtfechaopera)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.btnguardar)
        Me.Panel1.Controls.Add(Me.txtmonto)
        Me.Panel1.Controls.Add(Me.txtdoc)
        Me.Panel1.Controls.Add(Me.cbotipodoc)
        Me.Panel1.Controls.Add(Me.txtdetalles)
        Me.Panel1.Controls.Add(Me.cbocaja)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtid)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cborazon)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.cboaplica)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.cbotipoegreso)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(1, 2)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(811, 265)
        Me.Panel1.TabIndex = 1
        '
        'CboSedes
        '
        Me.CboSedes.FormattingEnabled = True
        Me.CboSedes.Location = New System.Drawing.Point(512, 121)
        Me.CboSedes.Margin = New System.Windows.Forms.Padding(4)
        Me.CboSedes.Name = "CboSedes"
        Me.CboSedes.Size = New System.Drawing.Size(146, 23)
        Me.CboSedes.TabIndex = 37
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(448, 152)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(62, 15)
        Me.Label21.TabIndex = 36
        Me.Label21.Text = "CCOSTO :"
        '
        'pnlrendir1
        '
        Me.pnlrendir1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.pnlrendir1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlrendir1.Controls.Add(Me.cboresponsable)
        Me.pnlrendir1.Controls.Add(Me.Label13)
        Me.pnlrendir1.Controls.Add(Me.cboabono)
        Me.pnlrendir1.Controls.Add(Me.Label17)
        Me.pnlrendir1.Controls.Add(Me.cborubro)
        Me.pnlrendir1.Controls.Add(Me.Label18)
        Me.pnlrendir1.Location = New System.Drawing.Point(17, 88)
        Me.pnlrendir1.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlrendir1.Name = "pnlrendir1"
        Me.pnlrendir1.Size = New System.Drawing.Size(423, 87)
        Me.pnlrendir1.TabIndex = 26
        Me.pnlrendir1.Visible = False
        '
        'cboresponsable
        '
        Me.cboresponsable.FormattingEnabled = True
        Me.cboresponsable.Location = New System.Drawing.Point(117, 59)
        Me.cboresponsable.Margin = New System.Windows.Forms.Padding(4)
        Me.cboresponsable.Name = "cboresponsable"
        Me.cboresponsable.Size = New System.Drawing.Size(297, 23)
        Me.cboresponsable.TabIndex = 31
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(34, 63)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 15)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "Responsable :"
        '
        'cboabono
        '
        Me.cboabono.FormattingEnabled = True
        Me.cboabono.Location = New System.Drawing.Point(117, 30)
        Me.cboabono.Margin = New System.Windows.Forms.Padding(4)
        Me.cboabono.Name = "cboabono"
        Me.cboabono.Size = New System.Drawing.Size(297, 23)
        Me.cboabono.TabIndex = 28
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(59, 34)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 15)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "Abono A :"
        '
        'cborubro
        '
        Me.cborubro.FormattingEnabled = True
        Me.cborubro.Location = New System.Drawing.Point(117, 1)
        Me.cborubro.Margin = New System.Windows.Forms.Padding(4)
        Me.cborubro.Name = "cborubro"
        Me.cborubro.Size = New System.Drawing.Size(297, 23)
        Me.cborubro.TabIndex = 27
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(73, 5)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 15)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "Rubro :"
        '
        'Chknorinde
        '
        Me.Chknorinde.AutoSize = True
        Me.Chknorinde.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Chknorinde.Location = New System.Drawing.Point(443, 95)
        Me.Chknorinde.Margin = New System.Windows.Forms.Padding(4)
        Me.Chknorinde.Name = "Chknorinde"
        Me.Chknorinde.Size = New System.Drawing.Size(120, 19)
        Me.Chknorinde.TabIndex = 35
        Me.Chknorinde.Text = "No es Por Rendir"
        Me.Chknorinde.UseVisualStyleBackColor = False
        Me.Chknorinde.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel3.Controls.Add(Me.LblOrigen)
        Me.Panel3.Controls.Add(Me.lblidprov)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(486, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(284, 82)
        Me.Panel3.TabIndex = 28
        '
        'LblOrigen
        '
        Me.LblOrigen.AutoSize = True
        Me.LblOrigen.Location = New System.Drawing.Point(261, 27)
        Me.LblOrigen.Name = "LblOrigen"
        Me.LblOrigen.Size = New System.Drawing.Size(14, 15)
        Me.LblOrigen.TabIndex = 37
        Me.LblOrigen.Text = "A"
        '
        'lblidprov
        '
        Me.lblidprov.AutoSize = True
        Me.lblidprov.Location = New System.Drawing.Point(261, 8)
        Me.lblidprov.Name = "lblidprov"
        Me.lblidprov.Size = New System.Drawing.Size(14, 15)
        Me.lblidprov.TabIndex = 36
        Me.lblidprov.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 60)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(266, 15)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Registro de los Egresos a la Caja Seleccionada"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(70, 34)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "EGRESOS A CAJA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(50, 4)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(191, 24)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "AREA DE RECAUDO"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(52, 66)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 15)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "Clasificación :"
        '
        'CboClase
        '
        Me.CboClase.FormattingEnabled = True
        Me.CboClase.Location = New System.Drawing.Point(136, 62)
        Me.CboClase.Margin = New System.Windows.Forms.Padding(4)
        Me.CboClase.Name = "CboClase"
        Me.CboClase.Size = New System.Drawing.Size(297, 23)
        Me.CboClase.TabIndex = 34
        '
        'lblnotas
        '
        Me.lblnotas.AutoSize = True
        Me.lblnotas.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.lblnotas.Location = New System.Drawing.Point(81, 239)
        Me.lblnotas.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblnotas.Name = "lblnotas"
        Me.lblnotas.Size = New System.Drawing.Size(53, 15)
        Me.lblnotas.TabIndex = 28
        Me.lblnotas.Text = "NOTAS :"
        Me.lblnotas.Visible = False
        '
        'CboCCostos
        '
        Me.CboCCostos.FormattingEnabled = True
        Me.CboCCostos.Location = New System.Drawing.Point(512, 148)
        Me.CboCCostos.Margin = New System.Windows.Forms.Padding(4)
        Me.CboCCostos.Name = "CboCCostos"
        Me.CboCCostos.Size = New System.Drawing.Size(146, 23)
        Me.CboCCostos.TabIndex = 33
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(464, 122)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(46, 15)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "SEDE :"
        '
        'pnlrendir2
        '
        Me.pnlrendir2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.pnlrendir2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlrendir2.Controls.Add(Me.chkliquidado)
        Me.pnlrendir2.Location = New System.Drawing.Point(683, 134)
        Me.pnlrendir2.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlrendir2.Name = "pnlrendir2"
        Me.pnlrendir2.Size = New System.Drawing.Size(108, 28)
        Me.pnlrendir2.TabIndex = 26
        Me.pnlrendir2.Visible = False
        '
        'chkliquidado
        '
        Me.chkliquidado.AutoSize = True
        Me.chkliquidado.Location = New System.Drawing.Point(7, 2)
        Me.chkliquidado.Margin = New System.Windows.Forms.Padding(4)
        Me.chkliquidado.Name = "chkliquidado"
        Me.chkliquidado.Size = New System.Drawing.Size(91, 19)
        Me.chkliquidado.TabIndex = 34
        Me.chkliquidado.Text = "LIQUIDADO"
        Me.chkliquidado.UseVisualStyleBackColor = True
        '
        'dtfechaopera
        '
        Me.dtfechaopera.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechaopera.Location = New System.Drawing.Point(388, 179)
        Me.dtfechaopera.Margin = New System.Windows.Forms.Padding(4)
        Me.dtfechaopera.Name = "dtfechaopera"
        Me.dtfechaopera.Size = New System.Drawing.Size(101, 21)
        Me.dtfechaopera.TabIndex = 13
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel2.Controls.Add(Me.dtfechaliquida)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(205, 4)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(228, 25)
        Me.Panel2.TabIndex = 24
        '
        'dtfechaliquida
        '
        Me.dtfechaliquida.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechaliquida.Location = New System.Drawing.Point(110, 2)
        Me.dtfechaliquida.Margin = New System.Windows.Forms.Padding(4)
        Me.dtfechaliquida.Name = "dtfechaliquida"
        Me.dtfechaliquida.Size = New System.Drawing.Size(112, 21)
        Me.dtfechaliquida.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(1, 5)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Fecha Liquidación"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(316, 182)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 15)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Fecha Doc:"
        '
        'btnguardar
        '
        Me.btnguardar.Enabled = False
        Me.btnguardar.Location = New System.Drawing.Point(709, 213)
        Me.btnguardar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(88, 34)
        Me.btnguardar.TabIndex = 17
        Me.btnguardar.Text = "<--&Guardar"
        Me.btnguardar.UseVisualStyleBackColor = True
        '
        'txtmonto
        '
        Me.txtmonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmonto.Location = New System.Drawing.Point(717, 179)
        Me.txtmonto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtmonto.Name = "txtmonto"
        Me.txtmonto.Size = New System.Drawing.Size(80, 20)
        Me.txtmonto.TabIndex = 15
        '
        'txtdoc
        '
        Me.txtdoc.Location = New System.Drawing.Point(551, 179)
        Me.txtdoc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtdoc.Name = "txtdoc"
        Me.txtdoc.Size = New System.Drawing.Size(100, 21)
        Me.txtdoc.TabIndex = 14
        '
        'cbotipodoc
        '
        Me.cbotipodoc.FormattingEnabled = True
        Me.cbotipodoc.Location = New System.Drawing.Point(136, 178)
        Me.cbotipodoc.Margin = New System.Windows.Forms.Padding(4)
        Me.cbotipodoc.Name = "cbotipodoc"
        Me.cbotipodoc.Size = New System.Drawing.Size(178, 23)
        Me.cbotipodoc.TabIndex = 12
        '
        'txtdetalles
        '
        Me.txtdetalles.Location = New System.Drawing.Point(136, 207)
        Me.txtdetalles.Margin = New System.Windows.Forms.Padding(4)
        Me.txtdetalles.Multiline = True
        Me.txtdetalles.Name = "txtdetalles"
        Me.txtdetalles.Size = New System.Drawing.Size(564, 48)
        Me.txtdetalles.TabIndex = 16
        '
        'cbocaja
        '
        Me.cbocaja.FormattingEnabled = True
        Me.cbocaja.Location = New System.Drawing.Point(136, 33)
        Me.cbocaja.Margin = New System.Windows.Forms.Padding(4)
        Me.cbocaja.Name = "cbocaja"
        Me.cbocaja.Size = New System.Drawing.Size(297, 23)
        Me.cbocaja.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(655, 182)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 15)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Monto S/ :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(76, 211)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 15)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Detalles :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(491, 182)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 15)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Nro. Doc :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 182)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 15)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Tipo de Documento :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 37)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Nombre de Caja :"
        '
        'txtid
        '
        Me.txtid.Location = New System.Drawing.Point(136, 6)
        Me.txtid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(64, 21)
        Me.txtid.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(101, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nro :"
        '
        'cborazon
        '
        Me.cborazon.FormattingEnabled = True
        Me.cborazon.Location = New System.Drawing.Point(136, 149)
        Me.cborazon.Margin = New System.Windows.Forms.Padding(4)
        Me.cborazon.Name = "cborazon"
        Me.cborazon.Size = New System.Drawing.Size(297, 23)
        Me.cborazon.TabIndex = 25
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(51, 153)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 15)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Razón Social:"
        '
        'cboaplica
        '
        Me.cboaplica.FormattingEnabled = True
        Me.cboaplica.Location = New System.Drawing.Point(136, 120)
        Me.cboaplica.Margin = New System.Windows.Forms.Padding(4)
        Me.cboaplica.Name = "cboaplica"
        Me.cboaplica.Size = New System.Drawing.Size(297, 23)
        Me.cboaplica.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(33, 124)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 15)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Sub Tipo Egreso:"
        '
        'cbotipoegreso
        '
        Me.cbotipoegreso.FormattingEnabled = True
        Me.cbotipoegreso.Location = New System.Drawing.Point(136, 91)
        Me.cbotipoegreso.Margin = New System.Windows.Forms.Padding(4)
        Me.cbotipoegreso.Name = "cbotipoegreso"
        Me.cbotipoegreso.Size = New System.Drawing.Size(297, 23)
        Me.cbotipoegreso.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(38, 95)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Tipo de Egreso :"
        '
        'txtnotas
        '
        Me.txtnotas.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtnotas.Location = New System.Drawing.Point(138, 234)
        Me.txtnotas.Margin = New System.Windows.Forms.Padding(4)
        Me.txtnotas.Multiline = True
        Me.txtnotas.Name = "txtnotas"
        Me.txtnotas.Size = New System.Drawing.Size(564, 24)
        Me.txtnotas.TabIndex = 27
        Me.txtnotas.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btncerrar)
        Me.GroupBox2.Controls.Add(Me.btnregistros)
        Me.GroupBox2.Controls.Add(Me.btneliminar)
        Me.GroupBox2.Controls.Add(Me.btnmodificar)
        Me.GroupBox2.Controls.Add(Me.btnnuevo)
        Me.GroupBox2.Location = New System.Drawing.Point(820, -5)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(111, 272)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btncerrar.ForeColor = System.Drawing.Color.Red
        Me.btncerrar.Location = New System.Drawing.Point(13, 232)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(88, 26)
        Me.btncerrar.TabIndex = 6
        Me.btncerrar.Text = "&Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'btnregistros
        '
        Me.btnregistros.ForeColor = System.Drawing.Color.Blue
        Me.btnregistros.Location = New System.Drawing.Point(13, 178)
        Me.btnregistros.Margin = New System.Windows.Forms.Padding(4)
        Me.btnregistros.Name = "btnregistros"
        Me.btnregistros.Size = New System.Drawing.Size(88, 26)
        Me.btnregistros.TabIndex = 4
        Me.btnregistros.Text = "&Ver registros"
        Me.btnregistros.UseVisualStyleBackColor = True
        '
        'btneliminar
        '
        Me.btneliminar.Enabled = False
        Me.btneliminar.Location = New System.Drawing.Point(13, 124)
        Me.btneliminar.Margin = New System.Windows.Forms.Padding(4)
        Me.btneliminar.Name = "btneliminar"
        Me.btneliminar.Size = New System.Drawing.Size(88, 26)
        Me.btneliminar.TabIndex = 3
        Me.btneliminar.Text = "&Eliminar"
        Me.btneliminar.UseVisualStyleBackColor = True
        '
        'btnmodificar
        '
        Me.btnmodificar.Enabled = False
        Me.btnmodificar.Location = New System.Drawing.Point(13, 69)
        Me.btnmodificar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnmodificar.Name = "btnmodificar"
        Me.btnmodificar.Size = New System.Drawing.Size(88, 26)
        Me.btnmodificar.TabIndex = 2
        Me.btnmodificar.Text = "&Modificar"
        Me.btnmodificar.UseVisualStyleBackColor = True
        '
        'btnnuevo
        '
        Me.btnnuevo.Location = New System.Drawing.Point(13, 15)
        Me.btnnuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(88, 26)
        Me.btnnuevo.TabIndex = 1
        Me.btnnuevo.Text = "&Nuevo"
        Me.btnnuevo.UseVisualStyleBackColor = True
        '
        'datagrid1
        '
        Me.datagrid1.AllowUserToAddRows = False
        Me.datagrid1.AllowUserToDeleteRows = False
        Me.datagrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagrid1.Location = New System.Drawing.Point(4, 275)
        Me.datagrid1.Margin = New System.Windows.Forms.Padding(4)
        Me.datagrid1.Name = "datagrid1"
        Me.datagrid1.ReadOnly = True
        Me.datagrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.datagrid1.Size = New System.Drawing.Size(928, 230)
        Me.datagrid1.TabIndex = 3
        '
        'txtsaldo
        '
        Me.txtsaldo.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.txtsaldo.Enabled = False
        Me.txtsaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsaldo.Location = New System.Drawing.Point(833, 508)
        Me.txtsaldo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtsaldo.Name = "txtsaldo"
        Me.txtsaldo.Size = New System.Drawing.Size(98, 21)
        Me.txtsaldo.TabIndex = 6
        Me.txtsaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(753, 512)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 15)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Saldo :  S/."
        '
        'datagrid2
        '
        Me.datagrid2.AllowUserToAddRows = False
        Me.datagrid2.AllowUserToDeleteRows = False
        Me.datagrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datagrid2.Location = New System.Drawing.Point(4, 533)
        Me.datagrid2.Margin = New System.Windows.Forms.Padding(4)
        Me.datagrid2.Name = "datagrid2"
        Me.datagrid2.ReadOnly = True
        Me.datagrid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.datagrid2.Size = New System.Drawing.Size(928, 45)
        Me.datagrid2.TabIndex = 7
        '
        'frmCajaegreso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(941, 581)
        Me.Controls.Add(Me.datagrid2)
        Me.Controls.Add(Me.txtsaldo)
        Me.Controls.Add(Me.txtnotas)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.datagrid1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmCajaegreso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registro de Egresos"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlrendir1.ResumeLayout(False)
        Me.pnlrendir1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlrendir2.ResumeLayout(False)
        Me.pnlrendir2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.datagrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.datagrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnguardar As System.Windows.Forms.Button
    Friend WithEvents txtmonto As System.Windows.Forms.TextBox
    Friend WithEvents txtdoc As System.Windows.Forms.TextBox
    Friend WithEvents cbotipodoc As System.Windows.Forms.ComboBox
    Friend WithEvents txtdetalles As System.Windows.Forms.TextBox
    Friend WithEvents cbotipoegreso As System.Windows.Forms.ComboBox
    Friend WithEvents cbocaja As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtfechaopera As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnregistros As System.Windows.Forms.Button
    Friend WithEvents btneliminar As System.Windows.Forms.Button
    Friend WithEvents btnmodificar As System.Windows.Forms.Button
    Friend WithEvents btnnuevo As System.Windows.Forms.Button
    Friend WithEvents datagrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents cboaplica As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btncerrar As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtfechaliquida As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtsaldo As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cborazon As System.Windows.Forms.ComboBox
    Friend WithEvents pnlrendir1 As System.Windows.Forms.Panel
    Friend WithEvents cboresponsable As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboabono As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cborubro As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents pnlrendir2 As System.Windows.Forms.Panel
    Friend WithEvents chkliquidado As System.Windows.Forms.CheckBox
    Friend WithEvents lblnotas As System.Windows.Forms.Label
    Friend WithEvents txtnotas As System.Windows.Forms.TextBox
    Friend WithEvents datagrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents CboClase As System.Windows.Forms.ComboBox
    Friend WithEvents CboCCostos As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Chknorinde As System.Windows.Forms.CheckBox
    Friend WithEvents lblidprov As System.Windows.Forms.Label
    Friend WithEvents LblOrigen As System.Windows.Forms.Label
    Friend WithEvents CboSedes As ComboBox
    Friend WithEvents Label21 As Label
End Class
