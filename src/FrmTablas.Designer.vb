<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTablas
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
        Me.CboClase = New System.Windows.Forms.ComboBox()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.cbonivel = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboestado = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtnombre = New System.Windows.Forms.TextBox()
        Me.txtid = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnmodificar = New System.Windows.Forms.Button()
        Me.btnnuevo = New System.Windows.Forms.Button()
        Me.datatipo = New System.Windows.Forms.DataGridView()
        Me.datasubtipo = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbmov = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnguardarsub = New System.Windows.Forms.Button()
        Me.cbomovisub = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboestadosub = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtnombresub = New System.Windows.Forms.TextBox()
        Me.txtidsub = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnCancelarsub = New System.Windows.Forms.Button()
        Me.btnmodificarsub = New System.Windows.Forms.Button()
        Me.btnnuevosub = New System.Windows.Forms.Button()
        Me.LbLTipos = New System.Windows.Forms.Label()
        Me.LblSubTipos = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.datatipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.datasubtipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CboClase)
        Me.Panel1.Controls.Add(Me.btnguardar)
        Me.Panel1.Controls.Add(Me.cbonivel)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cboestado)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtnombre)
        Me.Panel1.Location = New System.Drawing.Point(10, 57)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 72)
        Me.Panel1.TabIndex = 32
        '
        'CboClase
        '
        Me.CboClase.FormattingEnabled = True
        Me.CboClase.Location = New System.Drawing.Point(284, 3)
        Me.CboClase.Margin = New System.Windows.Forms.Padding(4)
        Me.CboClase.Name = "CboClase"
        Me.CboClase.Size = New System.Drawing.Size(169, 23)
        Me.CboClase.TabIndex = 39
        '
        'btnguardar
        '
        Me.btnguardar.Location = New System.Drawing.Point(356, 39)
        Me.btnguardar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(99, 26)
        Me.btnguardar.TabIndex = 38
        Me.btnguardar.Text = "<--&Guardar"
        Me.btnguardar.UseVisualStyleBackColor = True
        '
        'cbonivel
        '
        Me.cbonivel.FormattingEnabled = True
        Me.cbonivel.Items.AddRange(New Object() {"1-2-3-4-5"})
        Me.cbonivel.Location = New System.Drawing.Point(222, 40)
        Me.cbonivel.Margin = New System.Windows.Forms.Padding(4)
        Me.cbonivel.Name = "cbonivel"
        Me.cbonivel.Size = New System.Drawing.Size(122, 23)
        Me.cbonivel.TabIndex = 37
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(180, 44)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 15)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Nivel :"
        '
        'cboestado
        '
        Me.cboestado.FormattingEnabled = True
        Me.cboestado.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboestado.Location = New System.Drawing.Point(60, 40)
        Me.cboestado.Margin = New System.Windows.Forms.Padding(4)
        Me.cboestado.Name = "cboestado"
        Me.cboestado.Size = New System.Drawing.Size(112, 23)
        Me.cboestado.TabIndex = 35
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(240, 7)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 15)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Clase :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 44)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 15)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Estado :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 7)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 15)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "Nombre :"
        '
        'txtnombre
        '
        Me.txtnombre.Location = New System.Drawing.Point(61, 4)
        Me.txtnombre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtnombre.Name = "txtnombre"
        Me.txtnombre.Size = New System.Drawing.Size(178, 21)
        Me.txtnombre.TabIndex = 30
        '
        'txtid
        '
        Me.txtid.Location = New System.Drawing.Point(47, 28)
        Me.txtid.Margin = New System.Windows.Forms.Padding(4)
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(61, 21)
        Me.txtid.TabIndex = 29
        Me.txtid.Text = "888"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 31)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 15)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Nro :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnCancelar)
        Me.GroupBox2.Controls.Add(Me.btncerrar)
        Me.GroupBox2.Controls.Add(Me.btnmodificar)
        Me.GroupBox2.Controls.Add(Me.btnnuevo)
        Me.GroupBox2.Location = New System.Drawing.Point(466, 16)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(111, 124)
        Me.GroupBox2.TabIndex = 31
        Me.GroupBox2.TabStop = False
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(11, 65)
        Me.btnCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(88, 26)
        Me.btnCancelar.TabIndex = 6
        Me.btnCancelar.Text = "&Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btncerrar.ForeColor = System.Drawing.Color.Red
        Me.btncerrar.Location = New System.Drawing.Point(11, 91)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(88, 26)
        Me.btncerrar.TabIndex = 5
        Me.btncerrar.Text = "&Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'btnmodificar
        '
        Me.btnmodificar.Location = New System.Drawing.Point(11, 39)
        Me.btnmodificar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnmodificar.Name = "btnmodificar"
        Me.btnmodificar.Size = New System.Drawing.Size(88, 26)
        Me.btnmodificar.TabIndex = 2
        Me.btnmodificar.Text = "&Modificar"
        Me.btnmodificar.UseVisualStyleBackColor = True
        '
        'btnnuevo
        '
        Me.btnnuevo.Location = New System.Drawing.Point(11, 13)
        Me.btnnuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(88, 26)
        Me.btnnuevo.TabIndex = 0
        Me.btnnuevo.Text = "&Nuevo"
        Me.btnnuevo.UseVisualStyleBackColor = True
        '
        'datatipo
        '
        Me.datatipo.AllowUserToAddRows = False
        Me.datatipo.AllowUserToDeleteRows = False
        Me.datatipo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.datatipo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datatipo.Location = New System.Drawing.Point(4, 137)
        Me.datatipo.Margin = New System.Windows.Forms.Padding(4)
        Me.datatipo.Name = "datatipo"
        Me.datatipo.ReadOnly = True
        Me.datatipo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.datatipo.Size = New System.Drawing.Size(587, 181)
        Me.datatipo.TabIndex = 30
        '
        'datasubtipo
        '
        Me.datasubtipo.AllowUserToAddRows = False
        Me.datasubtipo.AllowUserToDeleteRows = False
        Me.datasubtipo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.datasubtipo.Location = New System.Drawing.Point(6, 428)
        Me.datasubtipo.Margin = New System.Windows.Forms.Padding(4)
        Me.datasubtipo.Name = "datasubtipo"
        Me.datasubtipo.ReadOnly = True
        Me.datasubtipo.Size = New System.Drawing.Size(583, 116)
        Me.datasubtipo.TabIndex = 33
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(151, 31)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 15)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Tabla a Editar"
        '
        'cmbmov
        '
        Me.cmbmov.FormattingEnabled = True
        Me.cmbmov.Items.AddRange(New Object() {"Ingreso", "Egreso"})
        Me.cmbmov.Location = New System.Drawing.Point(244, 28)
        Me.cmbmov.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbmov.Name = "cmbmov"
        Me.cmbmov.Size = New System.Drawing.Size(183, 23)
        Me.cmbmov.TabIndex = 36
        Me.cmbmov.Text = "Ingreso"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnguardarsub)
        Me.Panel2.Controls.Add(Me.cbomovisub)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.cboestadosub)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txtnombresub)
        Me.Panel2.Controls.Add(Me.txtidsub)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Location = New System.Drawing.Point(9, 348)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(473, 67)
        Me.Panel2.TabIndex = 37
        '
        'btnguardarsub
        '
        Me.btnguardarsub.Location = New System.Drawing.Point(355, 2)
        Me.btnguardarsub.Margin = New System.Windows.Forms.Padding(4)
        Me.btnguardarsub.Name = "btnguardarsub"
        Me.btnguardarsub.Size = New System.Drawing.Size(106, 26)
        Me.btnguardarsub.TabIndex = 38
        Me.btnguardarsub.Text = "<--&Guardar"
        Me.btnguardarsub.UseVisualStyleBackColor = True
        '
        'cbomovisub
        '
        Me.cbomovisub.FormattingEnabled = True
        Me.cbomovisub.Items.AddRange(New Object() {"Ingreso", "Egreso"})
        Me.cbomovisub.Location = New System.Drawing.Point(319, 35)
        Me.cbomovisub.Margin = New System.Windows.Forms.Padding(4)
        Me.cbomovisub.Name = "cbomovisub"
        Me.cbomovisub.Size = New System.Drawing.Size(137, 23)
        Me.cbomovisub.TabIndex = 37
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(238, 39)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 15)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Movimiento :"
        '
        'cboestadosub
        '
        Me.cboestadosub.FormattingEnabled = True
        Me.cboestadosub.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboestadosub.Location = New System.Drawing.Point(56, 35)
        Me.cboestadosub.Margin = New System.Windows.Forms.Padding(4)
        Me.cboestadosub.Name = "cboestadosub"
        Me.cboestadosub.Size = New System.Drawing.Size(130, 23)
        Me.cboestadosub.TabIndex = 35
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 39)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 15)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Estado :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(97, 8)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 15)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "Nombre :"
        '
        'txtnombresub
        '
        Me.txtnombresub.Location = New System.Drawing.Point(155, 5)
        Me.txtnombresub.Margin = New System.Windows.Forms.Padding(4)
        Me.txtnombresub.Name = "txtnombresub"
        Me.txtnombresub.Size = New System.Drawing.Size(186, 21)
        Me.txtnombresub.TabIndex = 30
        '
        'txtidsub
        '
        Me.txtidsub.Location = New System.Drawing.Point(45, 5)
        Me.txtidsub.Margin = New System.Windows.Forms.Padding(4)
        Me.txtidsub.Name = "txtidsub"
        Me.txtidsub.Size = New System.Drawing.Size(45, 21)
        Me.txtidsub.TabIndex = 29
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 8)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 15)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Nro :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnCancelarsub)
        Me.GroupBox1.Controls.Add(Me.btnmodificarsub)
        Me.GroupBox1.Controls.Add(Me.btnnuevosub)
        Me.GroupBox1.Location = New System.Drawing.Point(488, 335)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(102, 90)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        '
        'btnCancelarsub
        '
        Me.btnCancelarsub.Location = New System.Drawing.Point(7, 64)
        Me.btnCancelarsub.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancelarsub.Name = "btnCancelarsub"
        Me.btnCancelarsub.Size = New System.Drawing.Size(88, 26)
        Me.btnCancelarsub.TabIndex = 6
        Me.btnCancelarsub.Text = "&Cancelar"
        Me.btnCancelarsub.UseVisualStyleBackColor = True
        '
        'btnmodificarsub
        '
        Me.btnmodificarsub.Location = New System.Drawing.Point(7, 36)
        Me.btnmodificarsub.Margin = New System.Windows.Forms.Padding(4)
        Me.btnmodificarsub.Name = "btnmodificarsub"
        Me.btnmodificarsub.Size = New System.Drawing.Size(88, 26)
        Me.btnmodificarsub.TabIndex = 2
        Me.btnmodificarsub.Text = "&Modificar"
        Me.btnmodificarsub.UseVisualStyleBackColor = True
        '
        'btnnuevosub
        '
        Me.btnnuevosub.Location = New System.Drawing.Point(7, 9)
        Me.btnnuevosub.Margin = New System.Windows.Forms.Padding(4)
        Me.btnnuevosub.Name = "btnnuevosub"
        Me.btnnuevosub.Size = New System.Drawing.Size(88, 26)
        Me.btnnuevosub.TabIndex = 0
        Me.btnnuevosub.Text = "&Nuevo"
        Me.btnnuevosub.UseVisualStyleBackColor = True
        '
        'LbLTipos
        '
        Me.LbLTipos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.LbLTipos.AutoSize = True
        Me.LbLTipos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LbLTipos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbLTipos.Location = New System.Drawing.Point(9, 4)
        Me.LbLTipos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LbLTipos.Name = "LbLTipos"
        Me.LbLTipos.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LbLTipos.Size = New System.Drawing.Size(83, 20)
        Me.LbLTipos.TabIndex = 40
        Me.LbLTipos.Text = "TIPOS DE"
        Me.LbLTipos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblSubTipos
        '
        Me.LblSubTipos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.LblSubTipos.AutoSize = True
        Me.LblSubTipos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblSubTipos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSubTipos.Location = New System.Drawing.Point(9, 323)
        Me.LblSubTipos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblSubTipos.Name = "LblSubTipos"
        Me.LblSubTipos.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblSubTipos.Size = New System.Drawing.Size(138, 20)
        Me.LblSubTipos.TabIndex = 41
        Me.LblSubTipos.Text = "SUBTIPOS PARA"
        Me.LblSubTipos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmTablas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(597, 550)
        Me.Controls.Add(Me.LblSubTipos)
        Me.Controls.Add(Me.LbLTipos)
        Me.Controls.Add(Me.datasubtipo)
        Me.Controls.Add(Me.datatipo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.cmbmov)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtid)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmTablas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mantenimiento Tablas"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.datatipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.datasubtipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnguardar As System.Windows.Forms.Button
    Friend WithEvents cbonivel As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboestado As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtnombre As System.Windows.Forms.TextBox
    Friend WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btncerrar As System.Windows.Forms.Button
    Friend WithEvents btnmodificar As System.Windows.Forms.Button
    Friend WithEvents btnnuevo As System.Windows.Forms.Button
    Friend WithEvents datatipo As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents datasubtipo As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbmov As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnguardarsub As System.Windows.Forms.Button
    Friend WithEvents cbomovisub As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboestadosub As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtnombresub As System.Windows.Forms.TextBox
    Friend WithEvents txtidsub As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancelarsub As System.Windows.Forms.Button
    Friend WithEvents btnmodificarsub As System.Windows.Forms.Button
    Friend WithEvents btnnuevosub As System.Windows.Forms.Button
    Friend WithEvents CboClase As System.Windows.Forms.ComboBox
    Friend WithEvents LbLTipos As System.Windows.Forms.Label
    Friend WithEvents LblSubTipos As System.Windows.Forms.Label
End Class
