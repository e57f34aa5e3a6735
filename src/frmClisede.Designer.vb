<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClisede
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboestado = New System.Windows.Forms.ComboBox
        Me.txtcorreo = New System.Windows.Forms.TextBox
        Me.txttelf = New System.Windows.Forms.TextBox
        Me.txtconta = New System.Windows.Forms.TextBox
        Me.txtdir = New System.Windows.Forms.TextBox
        Me.txtsede = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblid = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblcli = New System.Windows.Forms.Label
        Me.DgvSucursal = New System.Windows.Forms.DataGridView
        Me.btnNuevo = New System.Windows.Forms.Button
        Me.btnGuardar = New System.Windows.Forms.Button
        Me.btnModificar = New System.Windows.Forms.Button
        Me.BtnCerrar = New System.Windows.Forms.Button
        Me.clised_id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nombreSede = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dirSede = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.contactoSede = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.telefonoSede = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.correoSede = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.estadoSede = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1.SuspendLayout()
        CType(Me.DgvSucursal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboestado)
        Me.GroupBox1.Controls.Add(Me.txtcorreo)
        Me.GroupBox1.Controls.Add(Me.txttelf)
        Me.GroupBox1.Controls.Add(Me.txtconta)
        Me.GroupBox1.Controls.Add(Me.txtdir)
        Me.GroupBox1.Controls.Add(Me.txtsede)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(8, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(486, 166)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'cboestado
        '
        Me.cboestado.FormattingEnabled = True
        Me.cboestado.Items.AddRange(New Object() {"Activo", "Inactivo"})
        Me.cboestado.Location = New System.Drawing.Point(97, 137)
        Me.cboestado.Name = "cboestado"
        Me.cboestado.Size = New System.Drawing.Size(375, 21)
        Me.cboestado.TabIndex = 15
        '
        'txtcorreo
        '
        Me.txtcorreo.Location = New System.Drawing.Point(95, 111)
        Me.txtcorreo.Name = "txtcorreo"
        Me.txtcorreo.Size = New System.Drawing.Size(377, 20)
        Me.txtcorreo.TabIndex = 14
        '
        'txttelf
        '
        Me.txttelf.Location = New System.Drawing.Point(98, 86)
        Me.txttelf.Name = "txttelf"
        Me.txttelf.Size = New System.Drawing.Size(374, 20)
        Me.txttelf.TabIndex = 13
        '
        'txtconta
        '
        Me.txtconta.Location = New System.Drawing.Point(96, 63)
        Me.txtconta.Name = "txtconta"
        Me.txtconta.Size = New System.Drawing.Size(376, 20)
        Me.txtconta.TabIndex = 12
        '
        'txtdir
        '
        Me.txtdir.Location = New System.Drawing.Point(96, 38)
        Me.txtdir.Name = "txtdir"
        Me.txtdir.Size = New System.Drawing.Size(375, 20)
        Me.txtdir.TabIndex = 11
        '
        'txtsede
        '
        Me.txtsede.Location = New System.Drawing.Point(96, 15)
        Me.txtsede.Name = "txtsede"
        Me.txtsede.Size = New System.Drawing.Size(377, 20)
        Me.txtsede.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(48, 139)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Estado :"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.GroupBox2.Location = New System.Drawing.Point(2, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(520, 10)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(48, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Correo :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(37, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Contacto :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(37, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Telefono :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(37, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Direccion :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Nombre de Sede :"
        '
        'lblid
        '
        Me.lblid.AutoSize = True
        Me.lblid.Location = New System.Drawing.Point(455, 9)
        Me.lblid.Name = "lblid"
        Me.lblid.Size = New System.Drawing.Size(39, 13)
        Me.lblid.TabIndex = 0
        Me.lblid.Text = "Label1"
        Me.lblid.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Cliente :"
        '
        'lblcli
        '
        Me.lblcli.AutoSize = True
        Me.lblcli.Location = New System.Drawing.Point(54, 9)
        Me.lblcli.Name = "lblcli"
        Me.lblcli.Size = New System.Drawing.Size(0, 13)
        Me.lblcli.TabIndex = 7
        '
        'DgvSucursal
        '
        Me.DgvSucursal.AllowUserToAddRows = False
        Me.DgvSucursal.AllowUserToDeleteRows = False
        Me.DgvSucursal.AllowUserToOrderColumns = True
        Me.DgvSucursal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvSucursal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clised_id, Me.nombreSede, Me.dirSede, Me.contactoSede, Me.telefonoSede, Me.correoSede, Me.estadoSede})
        Me.DgvSucursal.Location = New System.Drawing.Point(8, 194)
        Me.DgvSucursal.Name = "DgvSucursal"
        Me.DgvSucursal.ReadOnly = True
        Me.DgvSucursal.RowHeadersVisible = False
        Me.DgvSucursal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvSucursal.Size = New System.Drawing.Size(584, 181)
        Me.DgvSucursal.TabIndex = 8
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(500, 40)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(77, 31)
        Me.btnNuevo.TabIndex = 9
        Me.btnNuevo.Text = "Nuevo"
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'btnGuardar
        '
        Me.btnGuardar.Location = New System.Drawing.Point(500, 77)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(77, 30)
        Me.btnGuardar.TabIndex = 10
        Me.btnGuardar.Text = "Guardar"
        Me.btnGuardar.UseVisualStyleBackColor = True
        '
        'btnModificar
        '
        Me.btnModificar.Location = New System.Drawing.Point(501, 113)
        Me.btnModificar.Name = "btnModificar"
        Me.btnModificar.Size = New System.Drawing.Size(76, 28)
        Me.btnModificar.TabIndex = 11
        Me.btnModificar.Text = "Modificar"
        Me.btnModificar.UseVisualStyleBackColor = True
        '
        'BtnCerrar
        '
        Me.BtnCerrar.Location = New System.Drawing.Point(499, 155)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(78, 33)
        Me.BtnCerrar.TabIndex = 12
        Me.BtnCerrar.Text = "Cerrar"
        Me.BtnCerrar.UseVisualStyleBackColor = True
        '
        'clised_id
        '
        Me.clised_id.DataPropertyName = "clised_id"
        Me.clised_id.HeaderText = "ID"
        Me.clised_id.MinimumWidth = 2
        Me.clised_id.Name = "clised_id"
        Me.clised_id.ReadOnly = True
        Me.clised_id.Width = 2
        '
        'nombreSede
        '
        Me.nombreSede.DataPropertyName = "nombreSede"
        Me.nombreSede.HeaderText = "Nombre de Sucursal"
        Me.nombreSede.Name = "nombreSede"
        Me.nombreSede.ReadOnly = True
        Me.nombreSede.Width = 200
        '
        'dirSede
        '
        Me.dirSede.DataPropertyName = "dirSede"
        Me.dirSede.HeaderText = "Direccion"
        Me.dirSede.Name = "dirSede"
        Me.dirSede.ReadOnly = True
        Me.dirSede.Width = 200
        '
        'contactoSede
        '
        Me.contactoSede.DataPropertyName = "contactoSede"
        Me.contactoSede.HeaderText = "Contacto"
        Me.contactoSede.Name = "contactoSede"
        Me.contactoSede.ReadOnly = True
        Me.contactoSede.Visible = False
        '
        'telefonoSede
        '
        Me.telefonoSede.DataPropertyName = "telefonoSede"
        Me.telefonoSede.HeaderText = "Telefono"
        Me.telefonoSede.Name = "telefonoSede"
        Me.telefonoSede.ReadOnly = True
        Me.telefonoSede.Width = 80
        '
        'correoSede
        '
        Me.correoSede.DataPropertyName = "correoSede"
        Me.correoSede.HeaderText = "Correo"
        Me.correoSede.Name = "correoSede"
        Me.correoSede.ReadOnly = True
        Me.correoSede.Visible = False
        '
        'estadoSede
        '
        Me.estadoSede.DataPropertyName = "estadoSede"
        Me.estadoSede.HeaderText = "Estado"
        Me.estadoSede.Name = "estadoSede"
        Me.estadoSede.ReadOnly = True
        Me.estadoSede.Width = 80
        '
        'frmClisede
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 379)
        Me.Controls.Add(Me.BtnCerrar)
        Me.Controls.Add(Me.btnModificar)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.btnNuevo)
        Me.Controls.Add(Me.DgvSucursal)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblcli)
        Me.Controls.Add(Me.lblid)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClisede"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "REGISTRO DE SUCURSALES POR CLIENTE"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DgvSucursal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblid As System.Windows.Forms.Label
    Friend WithEvents cboestado As System.Windows.Forms.ComboBox
    Friend WithEvents txtcorreo As System.Windows.Forms.TextBox
    Friend WithEvents txttelf As System.Windows.Forms.TextBox
    Friend WithEvents txtconta As System.Windows.Forms.TextBox
    Friend WithEvents txtdir As System.Windows.Forms.TextBox
    Friend WithEvents txtsede As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblcli As System.Windows.Forms.Label
    Friend WithEvents DgvSucursal As System.Windows.Forms.DataGridView
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents btnModificar As System.Windows.Forms.Button
    Friend WithEvents BtnCerrar As System.Windows.Forms.Button
    Friend WithEvents clised_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombreSede As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dirSede As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents contactoSede As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents telefonoSede As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents correoSede As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents estadoSede As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
