<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCuentaproveedor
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
        grupo1 = New GroupBox()
        GroupBox1 = New GroupBox()
        cboestado = New ComboBox()
        Label8 = New Label()
        Label7 = New Label()
        txtprincipal = New TextBox()
        btncerrar = New Button()
        btnmodificar = New Button()
        btnguardar = New Button()
        btnnuevo = New Button()
        cbotpcuenta = New ComboBox()
        cbobanco = New ComboBox()
        txtnrocuenta = New TextBox()
        txttitular = New TextBox()
        Label6 = New Label()
        Label5 = New Label()
        Label4 = New Label()
        Label3 = New Label()
        Label1 = New Label()
        lbCp_id = New Label()
        lbprov_id = New Label()
        dgvdatos = New DataGridView()
        cp_id = New DataGridViewTextBoxColumn()
        BancoCaja = New DataGridViewTextBoxColumn()
        TipoCuenta = New DataGridViewTextBoxColumn()
        NroCuenta = New DataGridViewTextBoxColumn()
        Titular = New DataGridViewTextBoxColumn()
        Principal = New DataGridViewTextBoxColumn()
        Estado = New DataGridViewTextBoxColumn()
        grupo1.SuspendLayout()
        GroupBox1.SuspendLayout()
        CType(dgvdatos, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' grupo1
        ' 
        grupo1.Controls.Add(GroupBox1)
        grupo1.Controls.Add(btncerrar)
        grupo1.Controls.Add(btnmodificar)
        grupo1.Controls.Add(btnguardar)
        grupo1.Controls.Add(btnnuevo)
        grupo1.Controls.Add(cbotpcuenta)
        grupo1.Controls.Add(cbobanco)
        grupo1.Controls.Add(txtnrocuenta)
        grupo1.Controls.Add(txttitular)
        grupo1.Controls.Add(Label6)
        grupo1.Controls.Add(Label5)
        grupo1.Controls.Add(Label4)
        grupo1.Controls.Add(Label3)
        grupo1.Controls.Add(Label1)
        grupo1.Controls.Add(lbCp_id)
        grupo1.Controls.Add(lbprov_id)
        grupo1.Location = New Point(3, -5)
        grupo1.Name = "grupo1"
        grupo1.Size = New Size(678, 144)
        grupo1.TabIndex = 0
        grupo1.TabStop = False
        ' 
        ' GroupBox1
        ' 
        GroupBox1.Controls.Add(cboestado)
        GroupBox1.Controls.Add(Label8)
        GroupBox1.Controls.Add(Label7)
        GroupBox1.Controls.Add(txtprincipal)
        GroupBox1.Location = New Point(345, 33)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(250, 99)
        GroupBox1.TabIndex = 18
        GroupBox1.TabStop = False
        ' 
        ' cboestado
        ' 
        cboestado.Enabled = False
        cboestado.FormattingEnabled = True
        cboestado.Items.AddRange(New Object() {"Activo", "Inactivo"})
        cboestado.Location = New Point(9, 65)
        cboestado.Name = "cboestado"
        cboestado.Size = New Size(228, 23)
        cboestado.TabIndex = 19
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Location = New Point(6, 48)
        Label8.Name = "Label8"
        Label8.Size = New Size(45, 15)
        Label8.TabIndex = 18
        Label8.Text = "Estado"
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Location = New Point(5, 9)
        Label7.Name = "Label7"
        Label7.Size = New Size(168, 15)
        Label7.TabIndex = 17
        Label7.Text = "Cuenta Principal (1=si,  0=no)"
        ' 
        ' txtprincipal
        ' 
        txtprincipal.Enabled = False
        txtprincipal.Location = New Point(9, 26)
        txtprincipal.Name = "txtprincipal"
        txtprincipal.Size = New Size(24, 21)
        txtprincipal.TabIndex = 16
        ' 
        ' btncerrar
        ' 
        btncerrar.Location = New Point(601, 107)
        btncerrar.Name = "btncerrar"
        btncerrar.Size = New Size(68, 30)
        btncerrar.TabIndex = 3
        btncerrar.Text = "&Cerrar"
        btncerrar.UseVisualStyleBackColor = True
        ' 
        ' btnmodificar
        ' 
        btnmodificar.Location = New Point(601, 75)
        btnmodificar.Name = "btnmodificar"
        btnmodificar.Size = New Size(68, 30)
        btnmodificar.TabIndex = 2
        btnmodificar.Text = "&Modificar"
        btnmodificar.UseVisualStyleBackColor = True
        ' 
        ' btnguardar
        ' 
        btnguardar.Location = New Point(601, 44)
        btnguardar.Name = "btnguardar"
        btnguardar.Size = New Size(68, 30)
        btnguardar.TabIndex = 16
        btnguardar.Text = "Guardar"
        btnguardar.UseVisualStyleBackColor = True
        ' 
        ' btnnuevo
        ' 
        btnnuevo.Location = New Point(601, 12)
        btnnuevo.Name = "btnnuevo"
        btnnuevo.Size = New Size(68, 30)
        btnnuevo.TabIndex = 1
        btnnuevo.Text = "&Nuevo"
        btnnuevo.UseVisualStyleBackColor = True
        ' 
        ' cbotpcuenta
        ' 
        cbotpcuenta.Enabled = False
        cbotpcuenta.FormattingEnabled = True
        cbotpcuenta.Location = New Point(97, 59)
        cbotpcuenta.Name = "cbotpcuenta"
        cbotpcuenta.Size = New Size(228, 23)
        cbotpcuenta.TabIndex = 12
        ' 
        ' cbobanco
        ' 
        cbobanco.Enabled = False
        cbobanco.FormattingEnabled = True
        cbobanco.Location = New Point(97, 30)
        cbobanco.Name = "cbobanco"
        cbobanco.Size = New Size(228, 23)
        cbobanco.TabIndex = 11
        ' 
        ' txtnrocuenta
        ' 
        txtnrocuenta.Enabled = False
        txtnrocuenta.Location = New Point(97, 86)
        txtnrocuenta.Name = "txtnrocuenta"
        txtnrocuenta.Size = New Size(228, 21)
        txtnrocuenta.TabIndex = 9
        ' 
        ' txttitular
        ' 
        txttitular.Enabled = False
        txttitular.Location = New Point(97, 111)
        txttitular.Name = "txttitular"
        txttitular.Size = New Size(228, 21)
        txttitular.TabIndex = 8
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Location = New Point(-3, 114)
        Label6.Name = "Label6"
        Label6.Size = New Size(104, 15)
        Label6.TabIndex = 5
        Label6.Text = "Nomb. de Titular :"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Location = New Point(12, 88)
        Label5.Name = "Label5"
        Label5.Size = New Size(85, 15)
        Label5.TabIndex = 4
        Label5.Text = "Nº de Cuenta :"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Location = New Point(12, 61)
        Label4.Name = "Label4"
        Label4.Size = New Size(79, 15)
        Label4.TabIndex = 3
        Label4.Text = "Tipo Cuenta :"
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(9, 33)
        Label3.Name = "Label3"
        Label3.Size = New Size(82, 15)
        Label3.TabIndex = 2
        Label3.Text = "Caja / Banco :"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(126, 33)
        Label1.Name = "Label1"
        Label1.Size = New Size(45, 15)
        Label1.TabIndex = 17
        Label1.Text = "Label1"
        ' 
        ' lbCp_id
        ' 
        lbCp_id.AutoSize = True
        lbCp_id.Location = New Point(151, 33)
        lbCp_id.Name = "lbCp_id"
        lbCp_id.Size = New Size(37, 15)
        lbCp_id.TabIndex = 20
        lbCp_id.Text = "cp_id"
        ' 
        ' lbprov_id
        ' 
        lbprov_id.AutoSize = True
        lbprov_id.Location = New Point(126, 33)
        lbprov_id.Name = "lbprov_id"
        lbprov_id.Size = New Size(47, 15)
        lbprov_id.TabIndex = 19
        lbprov_id.Text = "prov_id"
        ' 
        ' dgvdatos
        ' 
        dgvdatos.AllowUserToAddRows = False
        dgvdatos.AllowUserToDeleteRows = False
        dgvdatos.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dgvdatos.Columns.AddRange(New DataGridViewColumn() {cp_id, BancoCaja, TipoCuenta, NroCuenta, Titular, Principal, Estado})
        dgvdatos.Location = New Point(3, 145)
        dgvdatos.Name = "dgvdatos"
        dgvdatos.ReadOnly = True
        dgvdatos.RowHeadersVisible = False
        dgvdatos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvdatos.Size = New Size(680, 225)
        dgvdatos.TabIndex = 4
        ' 
        ' cp_id
        ' 
        cp_id.DataPropertyName = "cp_id"
        cp_id.HeaderText = "ID"
        cp_id.MinimumWidth = 2
        cp_id.Name = "cp_id"
        cp_id.ReadOnly = True
        cp_id.Width = 2
        ' 
        ' BancoCaja
        ' 
        BancoCaja.DataPropertyName = "Banco"
        BancoCaja.HeaderText = "Cajas/Bancos"
        BancoCaja.Name = "BancoCaja"
        BancoCaja.ReadOnly = True
        BancoCaja.Width = 150
        ' 
        ' TipoCuenta
        ' 
        TipoCuenta.DataPropertyName = "tipoCuenta"
        TipoCuenta.HeaderText = "Tipo Cuenta"
        TipoCuenta.Name = "TipoCuenta"
        TipoCuenta.ReadOnly = True
        ' 
        ' NroCuenta
        ' 
        NroCuenta.DataPropertyName = "NumCuenta"
        NroCuenta.HeaderText = "Nro Cuenta"
        NroCuenta.Name = "NroCuenta"
        NroCuenta.ReadOnly = True
        NroCuenta.Width = 150
        ' 
        ' Titular
        ' 
        Titular.DataPropertyName = "Titular"
        Titular.HeaderText = "Titular"
        Titular.Name = "Titular"
        Titular.ReadOnly = True
        Titular.Width = 150
        ' 
        ' Principal
        ' 
        Principal.DataPropertyName = "Principal"
        Principal.HeaderText = "Prin"
        Principal.MinimumWidth = 2
        Principal.Name = "Principal"
        Principal.ReadOnly = True
        Principal.Width = 50
        ' 
        ' Estado
        ' 
        Estado.DataPropertyName = "Estado"
        Estado.HeaderText = "Estado"
        Estado.MinimumWidth = 2
        Estado.Name = "Estado"
        Estado.ReadOnly = True
        Estado.Width = 2
        ' 
        ' frmCuentaproveedor
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.CornflowerBlue
        ClientSize = New Size(687, 384)
        Controls.Add(dgvdatos)
        Controls.Add(grupo1)
        Font = New Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Name = "frmCuentaproveedor"
        StartPosition = FormStartPosition.CenterParent
        Text = "Formulario Cuentas - Proveedor"
        grupo1.ResumeLayout(False)
        grupo1.PerformLayout()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        CType(dgvdatos, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents grupo1 As GroupBox
    Friend WithEvents btnnuevo As Button
    Friend WithEvents btnmodificar As Button
    Friend WithEvents btncerrar As Button
    Friend WithEvents dgvdatos As DataGridView
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cbotpcuenta As ComboBox
    Friend WithEvents cbobanco As ComboBox
    Friend WithEvents txtnrocuenta As TextBox
    Friend WithEvents txttitular As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cboestado As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtprincipal As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btnguardar As Button
    Friend WithEvents lbCp_id As Label
    Friend WithEvents lbprov_id As Label
    Friend WithEvents cp_id As DataGridViewTextBoxColumn
    Friend WithEvents BancoCaja As DataGridViewTextBoxColumn
    Friend WithEvents TipoCuenta As DataGridViewTextBoxColumn
    Friend WithEvents NroCuenta As DataGridViewTextBoxColumn
    Friend WithEvents Titular As DataGridViewTextBoxColumn
    Friend WithEvents Principal As DataGridViewTextBoxColumn
    Friend WithEvents Estado As DataGridViewTextBoxColumn
End Class
