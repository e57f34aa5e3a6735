<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmcajas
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
        Me.DataGridCajas = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnmodificar = New System.Windows.Forms.Button()
        Me.btnnuevo = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.cbonivel = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboestado = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtdescripcion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtnombre = New System.Windows.Forms.TextBox()
        Me.txtid = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CboMovClas = New System.Windows.Forms.ComboBox()
        Me.BtnGuardaClas = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtDesClas = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtIdClas = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnModiClas = New System.Windows.Forms.Button()
        Me.BtnNuevoClas = New System.Windows.Forms.Button()
        Me.DgvClases = New System.Windows.Forms.DataGridView()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        CType(Me.DataGridCajas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DgvClases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridCajas
        '
        Me.DataGridCajas.AllowUserToAddRows = False
        Me.DataGridCajas.AllowUserToDeleteRows = False
        Me.DataGridCajas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridCajas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridCajas.Location = New System.Drawing.Point(6, 116)
        Me.DataGridCajas.Name = "DataGridCajas"
        Me.DataGridCajas.ReadOnly = True
        Me.DataGridCajas.RowHeadersVisible = False
        Me.DataGridCajas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridCajas.Size = New System.Drawing.Size(484, 182)
        Me.DataGridCajas.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btncerrar)
        Me.GroupBox2.Controls.Add(Me.btnmodificar)
        Me.GroupBox2.Controls.Add(Me.btnnuevo)
        Me.GroupBox2.Location = New System.Drawing.Point(386, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(95, 99)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btncerrar.ForeColor = System.Drawing.Color.Red
        Me.btncerrar.Location = New System.Drawing.Point(10, 67)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(75, 23)
        Me.btncerrar.TabIndex = 5
        Me.btncerrar.Text = "&Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'btnmodificar
        '
        Me.btnmodificar.Location = New System.Drawing.Point(10, 39)
        Me.btnmodificar.Name = "btnmodificar"
        Me.btnmodificar.Size = New System.Drawing.Size(75, 23)
        Me.btnmodificar.TabIndex = 2
        Me.btnmodificar.Text = "&Modifiar"
        Me.btnmodificar.UseVisualStyleBackColor = True
        '
        'btnnuevo
        '
        Me.btnnuevo.Location = New System.Drawing.Point(11, 11)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(75, 23)
        Me.btnnuevo.TabIndex = 0
        Me.btnnuevo.Text = "&Nuevo"
        Me.btnnuevo.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnguardar)
        Me.Panel1.Controls.Add(Me.cbonivel)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cboestado)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtdescripcion)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtnombre)
        Me.Panel1.Controls.Add(Me.txtid)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(11, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(369, 88)
        Me.Panel1.TabIndex = 29
        '
        'btnguardar
        '
        Me.btnguardar.Location = New System.Drawing.Point(278, 61)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(75, 23)
        Me.btnguardar.TabIndex = 38
        Me.btnguardar.Text = "<--&Guardar"
        Me.btnguardar.UseVisualStyleBackColor = True
        '
        'cbonivel
        '
        Me.cbonivel.FormattingEnabled = True
        Me.cbonivel.Items.AddRange(New Object() {"1-4"})
        Me.cbonivel.Location = New System.Drawing.Point(294, 34)
        Me.cbonivel.Name = "cbonivel"
        Me.cbonivel.Size = New System.Drawing.Size(69, 21)
        Me.cbonivel.TabIndex = 37
        Me.cbonivel.Text = "1-2-3-4-5"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(250, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Nivel :"
        '
        'cboestado
        '
        Me.cboestado.FormattingEnabled = True
        Me.cboestado.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboestado.Location = New System.Drawing.Point(53, 62)
        Me.cboestado.Name = "cboestado"
        Me.cboestado.Size = New System.Drawing.Size(121, 21)
        Me.cboestado.TabIndex = 35
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Descripción :"
        '
        'txtdescripcion
        '
        Me.txtdescripcion.Location = New System.Drawing.Point(76, 34)
        Me.txtdescripcion.Name = "txtdescripcion"
        Me.txtdescripcion.Size = New System.Drawing.Size(151, 20)
        Me.txtdescripcion.TabIndex = 32
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Estado :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(158, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "Nombre :"
        '
        'txtnombre
        '
        Me.txtnombre.Location = New System.Drawing.Point(208, 6)
        Me.txtnombre.Name = "txtnombre"
        Me.txtnombre.Size = New System.Drawing.Size(158, 20)
        Me.txtnombre.TabIndex = 30
        '
        'txtid
        '
        Me.txtid.Location = New System.Drawing.Point(36, 6)
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(69, 20)
        Me.txtid.TabIndex = 29
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Nro :"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CboMovClas)
        Me.Panel2.Controls.Add(Me.BtnGuardaClas)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.TxtDesClas)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.TxtIdClas)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(6, 322)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(369, 65)
        Me.Panel2.TabIndex = 39
        '
        'CboMovClas
        '
        Me.CboMovClas.FormattingEnabled = True
        Me.CboMovClas.Items.AddRange(New Object() {"EGRESO", "INGRESO"})
        Me.CboMovClas.Location = New System.Drawing.Point(247, 7)
        Me.CboMovClas.Name = "CboMovClas"
        Me.CboMovClas.Size = New System.Drawing.Size(102, 21)
        Me.CboMovClas.TabIndex = 39
        Me.CboMovClas.Text = "EGRESO"
        '
        'BtnGuardaClas
        '
        Me.BtnGuardaClas.Location = New System.Drawing.Point(278, 35)
        Me.BtnGuardaClas.Name = "BtnGuardaClas"
        Me.BtnGuardaClas.Size = New System.Drawing.Size(75, 23)
        Me.BtnGuardaClas.TabIndex = 38
        Me.BtnGuardaClas.Text = "<--G&uardar"
        Me.BtnGuardaClas.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Descripción :"
        '
        'TxtDesClas
        '
        Me.TxtDesClas.Location = New System.Drawing.Point(76, 36)
        Me.TxtDesClas.Name = "TxtDesClas"
        Me.TxtDesClas.Size = New System.Drawing.Size(196, 20)
        Me.TxtDesClas.TabIndex = 32
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(177, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Movimiento :"
        '
        'TxtIdClas
        '
        Me.TxtIdClas.Location = New System.Drawing.Point(36, 6)
        Me.TxtIdClas.Name = "TxtIdClas"
        Me.TxtIdClas.Size = New System.Drawing.Size(42, 20)
        Me.TxtIdClas.TabIndex = 29
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Nro :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnModiClas)
        Me.GroupBox1.Controls.Add(Me.BtnNuevoClas)
        Me.GroupBox1.Location = New System.Drawing.Point(386, 315)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(95, 75)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        '
        'BtnModiClas
        '
        Me.BtnModiClas.Location = New System.Drawing.Point(11, 38)
        Me.BtnModiClas.Name = "BtnModiClas"
        Me.BtnModiClas.Size = New System.Drawing.Size(75, 23)
        Me.BtnModiClas.TabIndex = 3
        Me.BtnModiClas.Text = "M&odifiar"
        Me.BtnModiClas.UseVisualStyleBackColor = True
        '
        'BtnNuevoClas
        '
        Me.BtnNuevoClas.Location = New System.Drawing.Point(11, 8)
        Me.BtnNuevoClas.Name = "BtnNuevoClas"
        Me.BtnNuevoClas.Size = New System.Drawing.Size(75, 23)
        Me.BtnNuevoClas.TabIndex = 0
        Me.BtnNuevoClas.Text = "N&uevo"
        Me.BtnNuevoClas.UseVisualStyleBackColor = True
        '
        'DgvClases
        '
        Me.DgvClases.AllowUserToAddRows = False
        Me.DgvClases.AllowUserToDeleteRows = False
        Me.DgvClases.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DgvClases.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvClases.Location = New System.Drawing.Point(6, 393)
        Me.DgvClases.Name = "DgvClases"
        Me.DgvClases.ReadOnly = True
        Me.DgvClases.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvClases.Size = New System.Drawing.Size(484, 131)
        Me.DgvClases.TabIndex = 40
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(225, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 17)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "C A J A S"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(214, 301)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 17)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "C L A S E S"
        '
        'frmcajas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(495, 527)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.DgvClases)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.DataGridCajas)
        Me.Name = "frmcajas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mantemiento Cajas"
        CType(Me.DataGridCajas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DgvClases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridCajas As DataGridView
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnmodificar As Button
    Friend WithEvents btnnuevo As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cboestado As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtdescripcion As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtnombre As TextBox
    Friend WithEvents txtid As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btnguardar As Button
    Friend WithEvents cbonivel As ComboBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents BtnGuardaClas As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents TxtDesClas As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TxtIdClas As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents BtnNuevoClas As Button
    Friend WithEvents DgvClases As DataGridView
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents CboMovClas As ComboBox
    Friend WithEvents BtnModiClas As Button
End Class
