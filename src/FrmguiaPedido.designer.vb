<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmguiaPedido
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnsolicitados = New System.Windows.Forms.Button()
        Me.lblestado = New System.Windows.Forms.Label()
        Me.btnConfirmar = New System.Windows.Forms.Button()
        Me.btngenerarguia = New System.Windows.Forms.Button()
        Me.lblpreg_id = New System.Windows.Forms.Label()
        Me.btnCerrar = New System.Windows.Forms.Button()
        Me.cbolocal = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtfecha = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvDatos = New System.Windows.Forms.DataGridView()
        Me.preg_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombreprod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StockActual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unidadmedida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantSol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Observa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantEntregada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ListCat = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnAgregar = New System.Windows.Forms.Button()
        Me.txtArticulo = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnsolicitados)
        Me.GroupBox1.Controls.Add(Me.lblestado)
        Me.GroupBox1.Controls.Add(Me.btnConfirmar)
        Me.GroupBox1.Controls.Add(Me.btngenerarguia)
        Me.GroupBox1.Controls.Add(Me.lblpreg_id)
        Me.GroupBox1.Controls.Add(Me.btnCerrar)
        Me.GroupBox1.Controls.Add(Me.cbolocal)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtfecha)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1096, 90)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'btnsolicitados
        '
        Me.btnsolicitados.Location = New System.Drawing.Point(495, 12)
        Me.btnsolicitados.Name = "btnsolicitados"
        Me.btnsolicitados.Size = New System.Drawing.Size(111, 52)
        Me.btnsolicitados.TabIndex = 11
        Me.btnsolicitados.Text = "Ver Todos"
        Me.btnsolicitados.UseVisualStyleBackColor = True
        '
        'lblestado
        '
        Me.lblestado.AutoSize = True
        Me.lblestado.Location = New System.Drawing.Point(215, 64)
        Me.lblestado.Name = "lblestado"
        Me.lblestado.Size = New System.Drawing.Size(52, 16)
        Me.lblestado.TabIndex = 10
        Me.lblestado.Text = "Nuevo"
        '
        'btnConfirmar
        '
        Me.btnConfirmar.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirmar.Location = New System.Drawing.Point(743, 12)
        Me.btnConfirmar.Name = "btnConfirmar"
        Me.btnConfirmar.Size = New System.Drawing.Size(129, 52)
        Me.btnConfirmar.TabIndex = 9
        Me.btnConfirmar.Text = "Confirmar Pedido"
        Me.btnConfirmar.UseVisualStyleBackColor = True
        '
        'btngenerarguia
        '
        Me.btngenerarguia.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btngenerarguia.Location = New System.Drawing.Point(2, 55)
        Me.btngenerarguia.Name = "btngenerarguia"
        Me.btngenerarguia.Size = New System.Drawing.Size(132, 35)
        Me.btngenerarguia.TabIndex = 8
        Me.btngenerarguia.Text = "Generar Guia :"
        Me.btngenerarguia.UseVisualStyleBackColor = True
        '
        'lblpreg_id
        '
        Me.lblpreg_id.AutoSize = True
        Me.lblpreg_id.Location = New System.Drawing.Point(156, 64)
        Me.lblpreg_id.Name = "lblpreg_id"
        Me.lblpreg_id.Size = New System.Drawing.Size(39, 16)
        Me.lblpreg_id.TabIndex = 7
        Me.lblpreg_id.Text = "0000"
        '
        'btnCerrar
        '
        Me.btnCerrar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCerrar.ForeColor = System.Drawing.Color.White
        Me.btnCerrar.Location = New System.Drawing.Point(968, 16)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(100, 52)
        Me.btnCerrar.TabIndex = 6
        Me.btnCerrar.Text = "Cerrar"
        Me.btnCerrar.UseVisualStyleBackColor = False
        '
        'cbolocal
        '
        Me.cbolocal.FormattingEnabled = True
        Me.cbolocal.Location = New System.Drawing.Point(280, 28)
        Me.cbolocal.Name = "cbolocal"
        Me.cbolocal.Size = New System.Drawing.Size(200, 24)
        Me.cbolocal.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(277, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Local /tienda :"
        '
        'dtfecha
        '
        Me.dtfecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtfecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfecha.Location = New System.Drawing.Point(12, 26)
        Me.dtfecha.Name = "dtfecha"
        Me.dtfecha.Size = New System.Drawing.Size(157, 22)
        Me.dtfecha.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fecha de entrega : "
        '
        'dgvDatos
        '
        Me.dgvDatos.AllowUserToAddRows = False
        Me.dgvDatos.AllowUserToDeleteRows = False
        Me.dgvDatos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDatos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.preg_id, Me.nombreprod, Me.StockActual, Me.Unidadmedida, Me.CantSol, Me.Observa, Me.CantEntregada, Me.Estado})
        Me.dgvDatos.Location = New System.Drawing.Point(7, 273)
        Me.dgvDatos.Name = "dgvDatos"
        Me.dgvDatos.RowHeadersVisible = False
        Me.dgvDatos.RowHeadersWidth = 51
        Me.dgvDatos.RowTemplate.Height = 24
        Me.dgvDatos.Size = New System.Drawing.Size(1097, 440)
        Me.dgvDatos.TabIndex = 2
        '
        'preg_id
        '
        Me.preg_id.DataPropertyName = "Preg_id"
        Me.preg_id.HeaderText = "ID"
        Me.preg_id.MinimumWidth = 2
        Me.preg_id.Name = "preg_id"
        Me.preg_id.Width = 2
        '
        'nombreprod
        '
        Me.nombreprod.DataPropertyName = "Articulo"
        Me.nombreprod.HeaderText = "Nombre de Articulo"
        Me.nombreprod.MinimumWidth = 6
        Me.nombreprod.Name = "nombreprod"
        Me.nombreprod.Width = 250
        '
        'StockActual
        '
        Me.StockActual.DataPropertyName = "SaldoAnt"
        Me.StockActual.HeaderText = "SaldoAnt"
        Me.StockActual.MinimumWidth = 6
        Me.StockActual.Name = "StockActual"
        Me.StockActual.Width = 80
        '
        'Unidadmedida
        '
        Me.Unidadmedida.DataPropertyName = "UM"
        Me.Unidadmedida.HeaderText = "UM"
        Me.Unidadmedida.MinimumWidth = 6
        Me.Unidadmedida.Name = "Unidadmedida"
        Me.Unidadmedida.Width = 50
        '
        'CantSol
        '
        Me.CantSol.DataPropertyName = "CantSol"
        Me.CantSol.HeaderText = "CantSol"
        Me.CantSol.MinimumWidth = 6
        Me.CantSol.Name = "CantSol"
        Me.CantSol.Width = 80
        '
        'Observa
        '
        Me.Observa.DataPropertyName = "Observacion"
        Me.Observa.HeaderText = "Observacion"
        Me.Observa.MinimumWidth = 6
        Me.Observa.Name = "Observa"
        Me.Observa.Width = 200
        '
        'CantEntregada
        '
        Me.CantEntregada.DataPropertyName = "CantEntregada"
        Me.CantEntregada.HeaderText = "CantEntregada"
        Me.CantEntregada.MinimumWidth = 6
        Me.CantEntregada.Name = "CantEntregada"
        Me.CantEntregada.Width = 125
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.MinimumWidth = 6
        Me.Estado.Name = "Estado"
        Me.Estado.Width = 125
        '
        'ListCat
        '
        Me.ListCat.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ListCat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListCat.ForeColor = System.Drawing.Color.Yellow
        Me.ListCat.FormattingEnabled = True
        Me.ListCat.ItemHeight = 18
        Me.ListCat.Location = New System.Drawing.Point(7, 119)
        Me.ListCat.Name = "ListCat"
        Me.ListCat.Size = New System.Drawing.Size(168, 148)
        Me.ListCat.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "CATEGORIAS"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(192, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Articulo a Solicitar"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCantidad.Location = New System.Drawing.Point(737, 138)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(82, 34)
        Me.TxtCantidad.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(734, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Cantidad"
        '
        'BtnAgregar
        '
        Me.BtnAgregar.Location = New System.Drawing.Point(902, 119)
        Me.BtnAgregar.Name = "BtnAgregar"
        Me.BtnAgregar.Size = New System.Drawing.Size(174, 53)
        Me.BtnAgregar.TabIndex = 9
        Me.BtnAgregar.Text = "Agregar al Pedido"
        Me.BtnAgregar.UseVisualStyleBackColor = True
        '
        'txtArticulo
        '
        Me.txtArticulo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtArticulo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtArticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArticulo.Location = New System.Drawing.Point(195, 142)
        Me.txtArticulo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(514, 26)
        Me.txtArticulo.TabIndex = 12
        '
        'FrmguiaPedido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1116, 721)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtArticulo)
        Me.Controls.Add(Me.BtnAgregar)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtCantidad)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ListCat)
        Me.Controls.Add(Me.dgvDatos)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FrmguiaPedido"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Guia de Pedidos"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btngenerarguia As Button
    Friend WithEvents lblpreg_id As Label
    Friend WithEvents btnCerrar As Button
    Friend WithEvents cbolocal As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents dtfecha As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents dgvDatos As DataGridView
    Friend WithEvents ListCat As ListBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btnConfirmar As Button
    Friend WithEvents lblestado As Label
    Friend WithEvents btnsolicitados As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtCantidad As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents BtnAgregar As Button
    Friend WithEvents txtArticulo As TextBox
    Friend WithEvents preg_id As DataGridViewTextBoxColumn
    Friend WithEvents nombreprod As DataGridViewTextBoxColumn
    Friend WithEvents StockActual As DataGridViewTextBoxColumn
    Friend WithEvents Unidadmedida As DataGridViewTextBoxColumn
    Friend WithEvents CantSol As DataGridViewTextBoxColumn
    Friend WithEvents Observa As DataGridViewTextBoxColumn
    Friend WithEvents CantEntregada As DataGridViewTextBoxColumn
    Friend WithEvents Estado As DataGridViewTextBoxColumn
End Class
