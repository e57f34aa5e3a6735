<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAsignacionArticulos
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
        Me.lblinvid = New System.Windows.Forms.Label()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.TxtArticulo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtstock = New System.Windows.Forms.TextBox()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txtart_id = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtcosto = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GrupoDet = New System.Windows.Forms.GroupBox()
        Me.lstVdetalle = New System.Windows.Forms.ListView()
        Me.Art_id = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Articulo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Costo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Cantidad = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblTipoInvId = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CboMovimiento = New System.Windows.Forms.ComboBox()
        Me.TxtNroDoc = New System.Windows.Forms.TextBox()
        Me.Cboalmacen = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblid = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CboCCostos = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbtitulo = New System.Windows.Forms.Label()
        Me.txtobserv = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CboArea = New System.Windows.Forms.ComboBox()
        Me.DtpFecDespacho = New System.Windows.Forms.DateTimePicker()
        Me.BtnGuardar = New System.Windows.Forms.Button()
        Me.BtnCancelar = New System.Windows.Forms.Button()
        Me.BtnModifica = New System.Windows.Forms.Button()
        Me.BntNuevo = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GrupoDet.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblinvid
        '
        Me.lblinvid.AutoSize = True
        Me.lblinvid.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblinvid.Location = New System.Drawing.Point(309, 235)
        Me.lblinvid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblinvid.Name = "lblinvid"
        Me.lblinvid.Size = New System.Drawing.Size(0, 15)
        Me.lblinvid.TabIndex = 62
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(816, 31)
        Me.BtnAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(81, 34)
        Me.BtnAdd.TabIndex = 54
        Me.BtnAdd.Text = "<<"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'TxtArticulo
        '
        Me.TxtArticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtArticulo.Location = New System.Drawing.Point(81, 32)
        Me.TxtArticulo.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.ReadOnly = True
        Me.TxtArticulo.Size = New System.Drawing.Size(493, 30)
        Me.TxtArticulo.TabIndex = 58
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(583, 15)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 17)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = "Stock"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(724, 12)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 17)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "Cantidad"
        '
        'txtstock
        '
        Me.txtstock.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtstock.Location = New System.Drawing.Point(583, 33)
        Me.txtstock.Margin = New System.Windows.Forms.Padding(4)
        Me.txtstock.Name = "txtstock"
        Me.txtstock.ReadOnly = True
        Me.txtstock.Size = New System.Drawing.Size(65, 30)
        Me.txtstock.TabIndex = 59
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantidad.Location = New System.Drawing.Point(723, 33)
        Me.TxtCantidad.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(65, 30)
        Me.TxtCantidad.TabIndex = 59
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 15)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 17)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Codigo"
        '
        'Txtart_id
        '
        Me.Txtart_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtart_id.Location = New System.Drawing.Point(9, 32)
        Me.Txtart_id.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtart_id.Name = "Txtart_id"
        Me.Txtart_id.Size = New System.Drawing.Size(64, 30)
        Me.Txtart_id.TabIndex = 55
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(81, 15)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 17)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Articulos / Servicios"
        '
        'txtcosto
        '
        Me.txtcosto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcosto.Location = New System.Drawing.Point(647, 33)
        Me.txtcosto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcosto.Name = "txtcosto"
        Me.txtcosto.ReadOnly = True
        Me.txtcosto.Size = New System.Drawing.Size(79, 30)
        Me.txtcosto.TabIndex = 59
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(644, 9)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 16)
        Me.Label12.TabIndex = 60
        Me.Label12.Text = "Costo"
        '
        'GrupoDet
        '
        Me.GrupoDet.Controls.Add(Me.BtnAdd)
        Me.GrupoDet.Controls.Add(Me.TxtArticulo)
        Me.GrupoDet.Controls.Add(Me.Label11)
        Me.GrupoDet.Controls.Add(Me.Label2)
        Me.GrupoDet.Controls.Add(Me.txtstock)
        Me.GrupoDet.Controls.Add(Me.TxtCantidad)
        Me.GrupoDet.Controls.Add(Me.Label3)
        Me.GrupoDet.Controls.Add(Me.Txtart_id)
        Me.GrupoDet.Controls.Add(Me.Label4)
        Me.GrupoDet.Controls.Add(Me.txtcosto)
        Me.GrupoDet.Controls.Add(Me.Label12)
        Me.GrupoDet.Location = New System.Drawing.Point(5, 223)
        Me.GrupoDet.Margin = New System.Windows.Forms.Padding(4)
        Me.GrupoDet.Name = "GrupoDet"
        Me.GrupoDet.Padding = New System.Windows.Forms.Padding(4)
        Me.GrupoDet.Size = New System.Drawing.Size(915, 89)
        Me.GrupoDet.TabIndex = 62
        Me.GrupoDet.TabStop = False
        '
        'lstVdetalle
        '
        Me.lstVdetalle.CheckBoxes = True
        Me.lstVdetalle.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Art_id, Me.Articulo, Me.Costo, Me.Cantidad})
        Me.lstVdetalle.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstVdetalle.FullRowSelect = True
        Me.lstVdetalle.HideSelection = False
        Me.lstVdetalle.Location = New System.Drawing.Point(3, 295)
        Me.lstVdetalle.Name = "lstVdetalle"
        Me.lstVdetalle.Size = New System.Drawing.Size(899, 298)
        Me.lstVdetalle.TabIndex = 61
        Me.lstVdetalle.UseCompatibleStateImageBehavior = False
        Me.lstVdetalle.View = System.Windows.Forms.View.Details
        '
        'Art_id
        '
        Me.Art_id.Text = "Art_id"
        Me.Art_id.Width = 2
        '
        'Articulo
        '
        Me.Articulo.Text = "Articulo"
        Me.Articulo.Width = 500
        '
        'Costo
        '
        Me.Costo.Text = "Costo (E/S)"
        Me.Costo.Width = 80
        '
        'Cantidad
        '
        Me.Cantidad.Text = "Cantidad(e/s)"
        Me.Cantidad.Width = 80
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblTipoInvId)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.CboMovimiento)
        Me.GroupBox1.Controls.Add(Me.lblinvid)
        Me.GroupBox1.Controls.Add(Me.TxtNroDoc)
        Me.GroupBox1.Controls.Add(Me.Cboalmacen)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lblid)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.CboCCostos)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.lbtitulo)
        Me.GroupBox1.Controls.Add(Me.txtobserv)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CboArea)
        Me.GroupBox1.Controls.Add(Me.DtpFecDespacho)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(5, -4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(800, 234)
        Me.GroupBox1.TabIndex = 61
        Me.GroupBox1.TabStop = False
        '
        'LblTipoInvId
        '
        Me.LblTipoInvId.AutoSize = True
        Me.LblTipoInvId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipoInvId.Location = New System.Drawing.Point(548, 50)
        Me.LblTipoInvId.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTipoInvId.Name = "LblTipoInvId"
        Me.LblTipoInvId.Size = New System.Drawing.Size(84, 17)
        Me.LblTipoInvId.TabIndex = 62
        Me.LblTipoInvId.Text = "LblTipoInvId"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(383, 75)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 16)
        Me.Label15.TabIndex = 64
        Me.Label15.Text = "Tipo de Mov :"
        '
        'CboMovimiento
        '
        Me.CboMovimiento.FormattingEnabled = True
        Me.CboMovimiento.Location = New System.Drawing.Point(488, 70)
        Me.CboMovimiento.Margin = New System.Windows.Forms.Padding(4)
        Me.CboMovimiento.Name = "CboMovimiento"
        Me.CboMovimiento.Size = New System.Drawing.Size(280, 24)
        Me.CboMovimiento.TabIndex = 63
        '
        'TxtNroDoc
        '
        Me.TxtNroDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNroDoc.Location = New System.Drawing.Point(488, 134)
        Me.TxtNroDoc.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtNroDoc.Name = "TxtNroDoc"
        Me.TxtNroDoc.Size = New System.Drawing.Size(280, 26)
        Me.TxtNroDoc.TabIndex = 61
        '
        'Cboalmacen
        '
        Me.Cboalmacen.FormattingEnabled = True
        Me.Cboalmacen.Location = New System.Drawing.Point(121, 102)
        Me.Cboalmacen.Margin = New System.Windows.Forms.Padding(4)
        Me.Cboalmacen.Name = "Cboalmacen"
        Me.Cboalmacen.Size = New System.Drawing.Size(240, 24)
        Me.Cboalmacen.TabIndex = 28
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(383, 138)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 20)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Nro de doc :"
        '
        'lblid
        '
        Me.lblid.AutoSize = True
        Me.lblid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblid.Location = New System.Drawing.Point(685, 15)
        Me.lblid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblid.Name = "lblid"
        Me.lblid.Size = New System.Drawing.Size(71, 18)
        Me.lblid.TabIndex = 3
        Me.lblid.Text = "0000000"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(51, 140)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 16)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "CCostos :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(585, 15)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 18)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Registro :"
        '
        'CboCCostos
        '
        Me.CboCCostos.FormattingEnabled = True
        Me.CboCCostos.Location = New System.Drawing.Point(121, 135)
        Me.CboCCostos.Margin = New System.Windows.Forms.Padding(4)
        Me.CboCCostos.Name = "CboCCostos"
        Me.CboCCostos.Size = New System.Drawing.Size(240, 24)
        Me.CboCCostos.TabIndex = 55
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 167)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 16)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "Observaciones:"
        '
        'lbtitulo
        '
        Me.lbtitulo.AutoSize = True
        Me.lbtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtitulo.ForeColor = System.Drawing.Color.Red
        Me.lbtitulo.Location = New System.Drawing.Point(20, 20)
        Me.lbtitulo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbtitulo.Name = "lbtitulo"
        Me.lbtitulo.Size = New System.Drawing.Size(484, 36)
        Me.lbtitulo.TabIndex = 0
        Me.lbtitulo.Text = "ASIGNACION DE EXISTENCIAS"
        '
        'txtobserv
        '
        Me.txtobserv.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtobserv.Location = New System.Drawing.Point(121, 167)
        Me.txtobserv.Margin = New System.Windows.Forms.Padding(4)
        Me.txtobserv.Multiline = True
        Me.txtobserv.Name = "txtobserv"
        Me.txtobserv.Size = New System.Drawing.Size(647, 49)
        Me.txtobserv.TabIndex = 53
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Location = New System.Drawing.Point(8, 107)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 16)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Almacen Mov :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(371, 107)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 16)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Area Recepora:"
        Me.Label5.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(67, 75)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Fecha:"
        '
        'CboArea
        '
        Me.CboArea.Enabled = False
        Me.CboArea.FormattingEnabled = True
        Me.CboArea.Location = New System.Drawing.Point(488, 102)
        Me.CboArea.Margin = New System.Windows.Forms.Padding(4)
        Me.CboArea.Name = "CboArea"
        Me.CboArea.Size = New System.Drawing.Size(280, 24)
        Me.CboArea.TabIndex = 29
        Me.CboArea.Visible = False
        '
        'DtpFecDespacho
        '
        Me.DtpFecDespacho.CustomFormat = "dd/MM/yyyy HH:mm:ss"
        Me.DtpFecDespacho.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFecDespacho.Location = New System.Drawing.Point(121, 70)
        Me.DtpFecDespacho.Margin = New System.Windows.Forms.Padding(4)
        Me.DtpFecDespacho.Name = "DtpFecDespacho"
        Me.DtpFecDespacho.Size = New System.Drawing.Size(240, 22)
        Me.DtpFecDespacho.TabIndex = 27
        '
        'BtnGuardar
        '
        Me.BtnGuardar.Location = New System.Drawing.Point(813, 62)
        Me.BtnGuardar.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnGuardar.Name = "BtnGuardar"
        Me.BtnGuardar.Size = New System.Drawing.Size(107, 49)
        Me.BtnGuardar.TabIndex = 34
        Me.BtnGuardar.Text = "Guardar"
        Me.BtnGuardar.UseVisualStyleBackColor = True
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(813, 172)
        Me.BtnCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(107, 49)
        Me.BtnCancelar.TabIndex = 60
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'BtnModifica
        '
        Me.BtnModifica.Location = New System.Drawing.Point(813, 117)
        Me.BtnModifica.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnModifica.Name = "BtnModifica"
        Me.BtnModifica.Size = New System.Drawing.Size(107, 49)
        Me.BtnModifica.TabIndex = 58
        Me.BtnModifica.Text = "Modificar"
        Me.BtnModifica.UseVisualStyleBackColor = True
        '
        'BntNuevo
        '
        Me.BntNuevo.Location = New System.Drawing.Point(813, 6)
        Me.BntNuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.BntNuevo.Name = "BntNuevo"
        Me.BntNuevo.Size = New System.Drawing.Size(107, 49)
        Me.BntNuevo.TabIndex = 57
        Me.BntNuevo.Text = "Nuevo"
        Me.BntNuevo.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label13.Location = New System.Drawing.Point(201, 330)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(280, 36)
        Me.Label13.TabIndex = 63
        Me.Label13.Text = "SIN REGISTROS...."
        '
        'FrmAsignacionArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(925, 610)
        Me.Controls.Add(Me.lstVdetalle)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrupoDet)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnModifica)
        Me.Controls.Add(Me.BntNuevo)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.BtnGuardar)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmAsignacionArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asignacion de Existencias"
        Me.GrupoDet.ResumeLayout(False)
        Me.GrupoDet.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblinvid As Label
    Friend WithEvents BtnAdd As Button
    Friend WithEvents TxtArticulo As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtstock As TextBox
    Friend WithEvents TxtCantidad As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Txtart_id As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtcosto As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents GrupoDet As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Cboalmacen As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents CboCCostos As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtobserv As TextBox
    Friend WithEvents TxtNroDoc As TextBox
    Friend WithEvents lblid As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lbtitulo As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents BtnGuardar As Button
    Friend WithEvents CboArea As ComboBox
    Friend WithEvents DtpFecDespacho As DateTimePicker
    Friend WithEvents BtnCancelar As Button
    Friend WithEvents BtnModifica As Button
    Friend WithEvents BntNuevo As Button
    Friend WithEvents Label13 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents CboMovimiento As ComboBox
    Friend WithEvents LblTipoInvId As Label
    Friend WithEvents lstVdetalle As ListView
    Friend WithEvents Art_id As ColumnHeader
    Friend WithEvents Articulo As ColumnHeader
    Friend WithEvents Costo As ColumnHeader
    Friend WithEvents Cantidad As ColumnHeader
End Class
