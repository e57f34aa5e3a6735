<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmControlNC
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
        Me.IconPictureBox1 = New FontAwesome.Sharp.IconPictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GrpFiltros = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnBuscar = New FontAwesome.Sharp.IconButton()
        Me.btnLimpiar = New FontAwesome.Sharp.IconButton()
        Me.txtNroDocumento = New System.Windows.Forms.TextBox()
        Me.cboEstadoNC = New System.Windows.Forms.ComboBox()
        Me.cboCliente = New System.Windows.Forms.ComboBox()
        Me.cboTipoNC = New System.Windows.Forms.ComboBox()
        Me.cboTipoDocumento = New System.Windows.Forms.ComboBox()
        Me.dtpFechaHasta = New System.Windows.Forms.DateTimePicker()
        Me.dtpFechaDesde = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgvNotasCredito = New System.Windows.Forms.DataGridView()
        Me.TblPrincipal = New System.Windows.Forms.TableLayoutPanel()
        Me.PnlCabecera = New System.Windows.Forms.Panel()
        Me.GrpAccion = New System.Windows.Forms.GroupBox()
        Me.BtnCerrar = New FontAwesome.Sharp.IconButton()
        Me.IconButton6 = New FontAwesome.Sharp.IconButton()
        Me.BtnEnviarNubefact = New FontAwesome.Sharp.IconButton()
        Me.IconButton4 = New FontAwesome.Sharp.IconButton()
        Me.BtnNuevo = New FontAwesome.Sharp.IconButton()
        Me.pnlTitulo = New System.Windows.Forms.Panel()
        Me.nplDetalle = New System.Windows.Forms.Panel()
        Me.LblMensaje = New System.Windows.Forms.Label()
        CType(Me.IconPictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFiltros.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvNotasCredito, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TblPrincipal.SuspendLayout()
        Me.PnlCabecera.SuspendLayout()
        Me.GrpAccion.SuspendLayout()
        Me.pnlTitulo.SuspendLayout()
        Me.nplDetalle.SuspendLayout()
        Me.SuspendLayout()
        '
        'IconPictureBox1
        '
        Me.IconPictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.IconPictureBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IconPictureBox1.IconChar = FontAwesome.Sharp.IconChar.None
        Me.IconPictureBox1.IconColor = System.Drawing.SystemColors.ControlText
        Me.IconPictureBox1.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.IconPictureBox1.IconSize = 36
        Me.IconPictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.IconPictureBox1.Name = "IconPictureBox1"
        Me.IconPictureBox1.Size = New System.Drawing.Size(49, 36)
        Me.IconPictureBox1.TabIndex = 0
        Me.IconPictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(94, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(325, 30)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "CONTROL NOTAS DE CREDITO"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1248, 1)
        Me.Label2.TabIndex = 2
        '
        'GrpFiltros
        '
        Me.GrpFiltros.Controls.Add(Me.Panel1)
        Me.GrpFiltros.Controls.Add(Me.txtNroDocumento)
        Me.GrpFiltros.Controls.Add(Me.cboEstadoNC)
        Me.GrpFiltros.Controls.Add(Me.cboCliente)
        Me.GrpFiltros.Controls.Add(Me.cboTipoNC)
        Me.GrpFiltros.Controls.Add(Me.cboTipoDocumento)
        Me.GrpFiltros.Controls.Add(Me.dtpFechaHasta)
        Me.GrpFiltros.Controls.Add(Me.dtpFechaDesde)
        Me.GrpFiltros.Controls.Add(Me.Label9)
        Me.GrpFiltros.Controls.Add(Me.Label8)
        Me.GrpFiltros.Controls.Add(Me.Label5)
        Me.GrpFiltros.Controls.Add(Me.Label7)
        Me.GrpFiltros.Controls.Add(Me.Label6)
        Me.GrpFiltros.Controls.Add(Me.Label4)
        Me.GrpFiltros.Controls.Add(Me.Label3)
        Me.GrpFiltros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpFiltros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpFiltros.ForeColor = System.Drawing.Color.Navy
        Me.GrpFiltros.Location = New System.Drawing.Point(0, 50)
        Me.GrpFiltros.Name = "GrpFiltros"
        Me.GrpFiltros.Size = New System.Drawing.Size(1248, 110)
        Me.GrpFiltros.TabIndex = 3
        Me.GrpFiltros.TabStop = False
        Me.GrpFiltros.Text = "FILTROS"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnBuscar)
        Me.Panel1.Controls.Add(Me.btnLimpiar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(1074, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(171, 91)
        Me.Panel1.TabIndex = 12
        '
        'btnBuscar
        '
        Me.btnBuscar.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnBuscar.IconChar = FontAwesome.Sharp.IconChar.None
        Me.btnBuscar.IconColor = System.Drawing.Color.Black
        Me.btnBuscar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnBuscar.Location = New System.Drawing.Point(0, 0)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(171, 35)
        Me.btnBuscar.TabIndex = 9
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'btnLimpiar
        '
        Me.btnLimpiar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnLimpiar.IconChar = FontAwesome.Sharp.IconChar.None
        Me.btnLimpiar.IconColor = System.Drawing.Color.Black
        Me.btnLimpiar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnLimpiar.Location = New System.Drawing.Point(0, 56)
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Size = New System.Drawing.Size(171, 35)
        Me.btnLimpiar.TabIndex = 10
        Me.btnLimpiar.Text = "Limpiar"
        Me.btnLimpiar.UseVisualStyleBackColor = True
        '
        'txtNroDocumento
        '
        Me.txtNroDocumento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNroDocumento.Location = New System.Drawing.Point(257, 83)
        Me.txtNroDocumento.Name = "txtNroDocumento"
        Me.txtNroDocumento.Size = New System.Drawing.Size(198, 20)
        Me.txtNroDocumento.TabIndex = 11
        '
        'cboEstadoNC
        '
        Me.cboEstadoNC.FormattingEnabled = True
        Me.cboEstadoNC.Location = New System.Drawing.Point(478, 83)
        Me.cboEstadoNC.Name = "cboEstadoNC"
        Me.cboEstadoNC.Size = New System.Drawing.Size(206, 21)
        Me.cboEstadoNC.TabIndex = 8
        '
        'cboCliente
        '
        Me.cboCliente.FormattingEnabled = True
        Me.cboCliente.Location = New System.Drawing.Point(12, 83)
        Me.cboCliente.Name = "cboCliente"
        Me.cboCliente.Size = New System.Drawing.Size(211, 21)
        Me.cboCliente.TabIndex = 6
        '
        'cboTipoNC
        '
        Me.cboTipoNC.FormattingEnabled = True
        Me.cboTipoNC.Location = New System.Drawing.Point(705, 30)
        Me.cboTipoNC.Name = "cboTipoNC"
        Me.cboTipoNC.Size = New System.Drawing.Size(159, 21)
        Me.cboTipoNC.TabIndex = 5
        '
        'cboTipoDocumento
        '
        Me.cboTipoDocumento.FormattingEnabled = True
        Me.cboTipoDocumento.Location = New System.Drawing.Point(478, 30)
        Me.cboTipoDocumento.Name = "cboTipoDocumento"
        Me.cboTipoDocumento.Size = New System.Drawing.Size(206, 21)
        Me.cboTipoDocumento.TabIndex = 4
        '
        'dtpFechaHasta
        '
        Me.dtpFechaHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaHasta.Location = New System.Drawing.Point(331, 30)
        Me.dtpFechaHasta.Name = "dtpFechaHasta"
        Me.dtpFechaHasta.Size = New System.Drawing.Size(124, 20)
        Me.dtpFechaHasta.TabIndex = 3
        '
        'dtpFechaDesde
        '
        Me.dtpFechaDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaDesde.Location = New System.Drawing.Point(87, 30)
        Me.dtpFechaDesde.Name = "dtpFechaDesde"
        Me.dtpFechaDesde.Size = New System.Drawing.Size(124, 20)
        Me.dtpFechaDesde.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(254, 67)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(170, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Nro de Documento (Serie-Numero)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(475, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Estado NC"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(9, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Cliente:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(698, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(123, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Tipo de Nota de Credito:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(473, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Tipo de Documento:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(253, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Fecha Hasta:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(7, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Fecha Desde:"
        '
        'dgvNotasCredito
        '
        Me.dgvNotasCredito.AllowUserToAddRows = False
        Me.dgvNotasCredito.AllowUserToDeleteRows = False
        Me.dgvNotasCredito.AllowUserToOrderColumns = True
        Me.dgvNotasCredito.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvNotasCredito.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvNotasCredito.Location = New System.Drawing.Point(0, 0)
        Me.dgvNotasCredito.Name = "dgvNotasCredito"
        Me.dgvNotasCredito.ReadOnly = True
        Me.dgvNotasCredito.Size = New System.Drawing.Size(1248, 409)
        Me.dgvNotasCredito.TabIndex = 4
        '
        'TblPrincipal
        '
        Me.TblPrincipal.ColumnCount = 1
        Me.TblPrincipal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TblPrincipal.Controls.Add(Me.PnlCabecera, 0, 0)
        Me.TblPrincipal.Controls.Add(Me.nplDetalle, 0, 1)
        Me.TblPrincipal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TblPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.TblPrincipal.Name = "TblPrincipal"
        Me.TblPrincipal.RowCount = 2
        Me.TblPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 36.20955!))
        Me.TblPrincipal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 63.79045!))
        Me.TblPrincipal.Size = New System.Drawing.Size(1254, 649)
        Me.TblPrincipal.TabIndex = 5
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.GrpFiltros)
        Me.PnlCabecera.Controls.Add(Me.GrpAccion)
        Me.PnlCabecera.Controls.Add(Me.pnlTitulo)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlCabecera.Location = New System.Drawing.Point(3, 3)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(1248, 228)
        Me.PnlCabecera.TabIndex = 0
        '
        'GrpAccion
        '
        Me.GrpAccion.Controls.Add(Me.LblMensaje)
        Me.GrpAccion.Controls.Add(Me.BtnCerrar)
        Me.GrpAccion.Controls.Add(Me.IconButton6)
        Me.GrpAccion.Controls.Add(Me.BtnEnviarNubefact)
        Me.GrpAccion.Controls.Add(Me.IconButton4)
        Me.GrpAccion.Controls.Add(Me.BtnNuevo)
        Me.GrpAccion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GrpAccion.Location = New System.Drawing.Point(0, 160)
        Me.GrpAccion.Name = "GrpAccion"
        Me.GrpAccion.Size = New System.Drawing.Size(1248, 68)
        Me.GrpAccion.TabIndex = 4
        Me.GrpAccion.TabStop = False
        '
        'BtnCerrar
        '
        Me.BtnCerrar.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnCerrar.IconChar = FontAwesome.Sharp.IconChar.None
        Me.BtnCerrar.IconColor = System.Drawing.Color.Black
        Me.BtnCerrar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnCerrar.Location = New System.Drawing.Point(1143, 16)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(102, 49)
        Me.BtnCerrar.TabIndex = 4
        Me.BtnCerrar.Text = "Cerrar"
        Me.BtnCerrar.UseVisualStyleBackColor = True
        '
        'IconButton6
        '
        Me.IconButton6.Dock = System.Windows.Forms.DockStyle.Left
        Me.IconButton6.IconChar = FontAwesome.Sharp.IconChar.None
        Me.IconButton6.IconColor = System.Drawing.Color.Black
        Me.IconButton6.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.IconButton6.Location = New System.Drawing.Point(309, 16)
        Me.IconButton6.Name = "IconButton6"
        Me.IconButton6.Size = New System.Drawing.Size(88, 49)
        Me.IconButton6.TabIndex = 3
        Me.IconButton6.Text = "Actualizar"
        Me.IconButton6.UseVisualStyleBackColor = True
        '
        'BtnEnviarNubefact
        '
        Me.BtnEnviarNubefact.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnEnviarNubefact.IconChar = FontAwesome.Sharp.IconChar.None
        Me.BtnEnviarNubefact.IconColor = System.Drawing.Color.Black
        Me.BtnEnviarNubefact.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnEnviarNubefact.Location = New System.Drawing.Point(179, 16)
        Me.BtnEnviarNubefact.Name = "BtnEnviarNubefact"
        Me.BtnEnviarNubefact.Size = New System.Drawing.Size(130, 49)
        Me.BtnEnviarNubefact.TabIndex = 2
        Me.BtnEnviarNubefact.Text = "Generar/Enviar"
        Me.BtnEnviarNubefact.UseVisualStyleBackColor = True
        '
        'IconButton4
        '
        Me.IconButton4.Dock = System.Windows.Forms.DockStyle.Left
        Me.IconButton4.IconChar = FontAwesome.Sharp.IconChar.None
        Me.IconButton4.IconColor = System.Drawing.Color.Black
        Me.IconButton4.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.IconButton4.Location = New System.Drawing.Point(91, 16)
        Me.IconButton4.Name = "IconButton4"
        Me.IconButton4.Size = New System.Drawing.Size(88, 49)
        Me.IconButton4.TabIndex = 1
        Me.IconButton4.Text = "Ver/Editar"
        Me.IconButton4.UseVisualStyleBackColor = True
        '
        'BtnNuevo
        '
        Me.BtnNuevo.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnNuevo.IconChar = FontAwesome.Sharp.IconChar.None
        Me.BtnNuevo.IconColor = System.Drawing.Color.Black
        Me.BtnNuevo.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnNuevo.Location = New System.Drawing.Point(3, 16)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Size = New System.Drawing.Size(88, 49)
        Me.BtnNuevo.TabIndex = 0
        Me.BtnNuevo.Text = "Nuevo"
        Me.BtnNuevo.UseVisualStyleBackColor = True
        '
        'pnlTitulo
        '
        Me.pnlTitulo.Controls.Add(Me.Label1)
        Me.pnlTitulo.Controls.Add(Me.IconPictureBox1)
        Me.pnlTitulo.Controls.Add(Me.Label2)
        Me.pnlTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitulo.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitulo.Name = "pnlTitulo"
        Me.pnlTitulo.Size = New System.Drawing.Size(1248, 50)
        Me.pnlTitulo.TabIndex = 0
        '
        'nplDetalle
        '
        Me.nplDetalle.Controls.Add(Me.dgvNotasCredito)
        Me.nplDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nplDetalle.Location = New System.Drawing.Point(3, 237)
        Me.nplDetalle.Name = "nplDetalle"
        Me.nplDetalle.Size = New System.Drawing.Size(1248, 409)
        Me.nplDetalle.TabIndex = 1
        '
        'LblMensaje
        '
        Me.LblMensaje.AutoSize = True
        Me.LblMensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMensaje.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblMensaje.Location = New System.Drawing.Point(403, 34)
        Me.LblMensaje.Name = "LblMensaje"
        Me.LblMensaje.Size = New System.Drawing.Size(54, 13)
        Me.LblMensaje.TabIndex = 5
        Me.LblMensaje.Text = "Mensaje"
        '
        'FrmControlNC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1254, 649)
        Me.Controls.Add(Me.TblPrincipal)
        Me.Name = "FrmControlNC"
        Me.Text = "FrmControlNC"
        CType(Me.IconPictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFiltros.ResumeLayout(False)
        Me.GrpFiltros.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvNotasCredito, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TblPrincipal.ResumeLayout(False)
        Me.PnlCabecera.ResumeLayout(False)
        Me.GrpAccion.ResumeLayout(False)
        Me.GrpAccion.PerformLayout()
        Me.pnlTitulo.ResumeLayout(False)
        Me.pnlTitulo.PerformLayout()
        Me.nplDetalle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents IconPictureBox1 As FontAwesome.Sharp.IconPictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents GrpFiltros As GroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents dtpFechaHasta As DateTimePicker
    Friend WithEvents dtpFechaDesde As DateTimePicker
    Friend WithEvents btnLimpiar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnBuscar As FontAwesome.Sharp.IconButton
    Friend WithEvents cboEstadoNC As ComboBox
    Friend WithEvents cboCliente As ComboBox
    Friend WithEvents cboTipoNC As ComboBox
    Friend WithEvents cboTipoDocumento As ComboBox
    Friend WithEvents dgvNotasCredito As DataGridView
    Friend WithEvents TblPrincipal As TableLayoutPanel
    Friend WithEvents PnlCabecera As Panel
    Friend WithEvents pnlTitulo As Panel
    Friend WithEvents nplDetalle As Panel
    Friend WithEvents GrpAccion As GroupBox
    Friend WithEvents IconButton6 As FontAwesome.Sharp.IconButton
    Friend WithEvents BtnEnviarNubefact As FontAwesome.Sharp.IconButton
    Friend WithEvents IconButton4 As FontAwesome.Sharp.IconButton
    Friend WithEvents BtnNuevo As FontAwesome.Sharp.IconButton
    Friend WithEvents BtnCerrar As FontAwesome.Sharp.IconButton
    Friend WithEvents txtNroDocumento As TextBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents LblMensaje As Label
End Class
