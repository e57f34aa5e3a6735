<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStockArticulos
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnConsultar = New System.Windows.Forms.Button()
        Me.cboMarca = New System.Windows.Forms.ComboBox()
        Me.txtcodigo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btntodos = New System.Windows.Forms.Button()
        Me.optcritico = New System.Windows.Forms.RadioButton()
        Me.optminimo = New System.Windows.Forms.RadioButton()
        Me.optdisponible = New System.Windows.Forms.RadioButton()
        Me.txtdato = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkMarca = New System.Windows.Forms.CheckBox()
        Me.DgvDetalles = New System.Windows.Forms.DataGridView()
        Me.ins_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombreins = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Presentacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UMedida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Color = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estadostock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DgvDetalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnConsultar)
        Me.GroupBox1.Controls.Add(Me.cboMarca)
        Me.GroupBox1.Controls.Add(Me.txtcodigo)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btncerrar)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.btntodos)
        Me.GroupBox1.Controls.Add(Me.optcritico)
        Me.GroupBox1.Controls.Add(Me.optminimo)
        Me.GroupBox1.Controls.Add(Me.optdisponible)
        Me.GroupBox1.Controls.Add(Me.txtdato)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkMarca)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(875, 80)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btnConsultar
        '
        Me.btnConsultar.Location = New System.Drawing.Point(302, 27)
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(79, 26)
        Me.btnConsultar.TabIndex = 12
        Me.btnConsultar.Text = "Consultar"
        Me.btnConsultar.UseVisualStyleBackColor = True
        '
        'cboMarca
        '
        Me.cboMarca.FormattingEnabled = True
        Me.cboMarca.Location = New System.Drawing.Point(137, 28)
        Me.cboMarca.Name = "cboMarca"
        Me.cboMarca.Size = New System.Drawing.Size(152, 26)
        Me.cboMarca.TabIndex = 11
        '
        'txtcodigo
        '
        Me.txtcodigo.Location = New System.Drawing.Point(10, 28)
        Me.txtcodigo.Name = "txtcodigo"
        Me.txtcodigo.Size = New System.Drawing.Size(100, 24)
        Me.txtcodigo.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 18)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Codigo Insumo"
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(755, 21)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(79, 26)
        Me.btncerrar.TabIndex = 7
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(663, 21)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 26)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Exportar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btntodos
        '
        Me.btntodos.Location = New System.Drawing.Point(388, 27)
        Me.btntodos.Margin = New System.Windows.Forms.Padding(4)
        Me.btntodos.Name = "btntodos"
        Me.btntodos.Size = New System.Drawing.Size(115, 26)
        Me.btntodos.TabIndex = 5
        Me.btntodos.Text = "Mostrar Todos"
        Me.btntodos.UseVisualStyleBackColor = True
        '
        'optcritico
        '
        Me.optcritico.AutoSize = True
        Me.optcritico.Location = New System.Drawing.Point(276, 59)
        Me.optcritico.Margin = New System.Windows.Forms.Padding(4)
        Me.optcritico.Name = "optcritico"
        Me.optcritico.Size = New System.Drawing.Size(128, 22)
        Me.optcritico.TabIndex = 4
        Me.optcritico.TabStop = True
        Me.optcritico.Text = "Stock Critico"
        Me.optcritico.UseVisualStyleBackColor = True
        '
        'optminimo
        '
        Me.optminimo.AutoSize = True
        Me.optminimo.Location = New System.Drawing.Point(148, 59)
        Me.optminimo.Margin = New System.Windows.Forms.Padding(4)
        Me.optminimo.Name = "optminimo"
        Me.optminimo.Size = New System.Drawing.Size(133, 22)
        Me.optminimo.TabIndex = 3
        Me.optminimo.TabStop = True
        Me.optminimo.Text = "Stock Minimo"
        Me.optminimo.UseVisualStyleBackColor = True
        '
        'optdisponible
        '
        Me.optdisponible.AutoSize = True
        Me.optdisponible.Location = New System.Drawing.Point(10, 59)
        Me.optdisponible.Margin = New System.Windows.Forms.Padding(4)
        Me.optdisponible.Name = "optdisponible"
        Me.optdisponible.Size = New System.Drawing.Size(157, 22)
        Me.optdisponible.TabIndex = 2
        Me.optdisponible.TabStop = True
        Me.optdisponible.Text = "Stock Disponible"
        Me.optdisponible.UseVisualStyleBackColor = True
        '
        'txtdato
        '
        Me.txtdato.Location = New System.Drawing.Point(608, 55)
        Me.txtdato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtdato.Name = "txtdato"
        Me.txtdato.Size = New System.Drawing.Size(226, 24)
        Me.txtdato.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(453, 58)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Busqueda por nombre.."
        '
        'chkMarca
        '
        Me.chkMarca.AutoSize = True
        Me.chkMarca.Location = New System.Drawing.Point(137, 10)
        Me.chkMarca.Name = "chkMarca"
        Me.chkMarca.Size = New System.Drawing.Size(166, 22)
        Me.chkMarca.TabIndex = 13
        Me.chkMarca.Text = "Todos las Marcas"
        Me.chkMarca.UseVisualStyleBackColor = True
        '
        'DgvDetalles
        '
        Me.DgvDetalles.AllowUserToAddRows = False
        Me.DgvDetalles.AllowUserToDeleteRows = False
        Me.DgvDetalles.AllowUserToOrderColumns = True
        Me.DgvDetalles.BackgroundColor = System.Drawing.Color.SkyBlue
        Me.DgvDetalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvDetalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ins_id, Me.Codigo, Me.Nombreins, Me.Presentacion, Me.UMedida, Me.Color, Me.Stock, Me.Estadostock})
        Me.DgvDetalles.Location = New System.Drawing.Point(8, 84)
        Me.DgvDetalles.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvDetalles.Name = "DgvDetalles"
        Me.DgvDetalles.ReadOnly = True
        Me.DgvDetalles.RowHeadersVisible = False
        Me.DgvDetalles.RowHeadersWidth = 51
        Me.DgvDetalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvDetalles.Size = New System.Drawing.Size(875, 622)
        Me.DgvDetalles.TabIndex = 1
        '
        'ins_id
        '
        Me.ins_id.DataPropertyName = "art_id"
        Me.ins_id.HeaderText = "Art_id"
        Me.ins_id.MinimumWidth = 2
        Me.ins_id.Name = "ins_id"
        Me.ins_id.ReadOnly = True
        Me.ins_id.Width = 2
        '
        'Codigo
        '
        Me.Codigo.DataPropertyName = "Codigo"
        Me.Codigo.HeaderText = "Codigo"
        Me.Codigo.MinimumWidth = 6
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Width = 80
        '
        'Nombreins
        '
        Me.Nombreins.DataPropertyName = "Articulo"
        Me.Nombreins.HeaderText = "Nombre de Articulo"
        Me.Nombreins.MinimumWidth = 6
        Me.Nombreins.Name = "Nombreins"
        Me.Nombreins.ReadOnly = True
        Me.Nombreins.Width = 300
        '
        'Presentacion
        '
        Me.Presentacion.DataPropertyName = "Presentacion"
        Me.Presentacion.HeaderText = "Presentacion"
        Me.Presentacion.MinimumWidth = 6
        Me.Presentacion.Name = "Presentacion"
        Me.Presentacion.ReadOnly = True
        Me.Presentacion.Width = 150
        '
        'UMedida
        '
        Me.UMedida.DataPropertyName = "UnidadMedida"
        Me.UMedida.HeaderText = "Umedida"
        Me.UMedida.MinimumWidth = 6
        Me.UMedida.Name = "UMedida"
        Me.UMedida.ReadOnly = True
        Me.UMedida.Width = 70
        '
        'Color
        '
        Me.Color.DataPropertyName = "Marca"
        Me.Color.HeaderText = "Marca"
        Me.Color.MinimumWidth = 6
        Me.Color.Name = "Color"
        Me.Color.ReadOnly = True
        Me.Color.Width = 80
        '
        'Stock
        '
        Me.Stock.DataPropertyName = "StockReal"
        Me.Stock.HeaderText = "StockReal"
        Me.Stock.MinimumWidth = 6
        Me.Stock.Name = "Stock"
        Me.Stock.ReadOnly = True
        Me.Stock.Width = 80
        '
        'Estadostock
        '
        Me.Estadostock.DataPropertyName = "stockAlerta"
        Me.Estadostock.HeaderText = "EstadoStock"
        Me.Estadostock.MinimumWidth = 6
        Me.Estadostock.Name = "Estadostock"
        Me.Estadostock.ReadOnly = True
        Me.Estadostock.Width = 125
        '
        'FrmStockArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SkyBlue
        Me.ClientSize = New System.Drawing.Size(885, 712)
        Me.Controls.Add(Me.DgvDetalles)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmStockArticulos"
        Me.Text = "CONTROL DE STOCK (INSUMOS)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DgvDetalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtdato As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents DgvDetalles As DataGridView
    Friend WithEvents btncerrar As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents btntodos As Button
    Friend WithEvents optcritico As RadioButton
    Friend WithEvents optminimo As RadioButton
    Friend WithEvents optdisponible As RadioButton
    Friend WithEvents txtcodigo As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btnConsultar As Button
    Friend WithEvents cboMarca As ComboBox
    Friend WithEvents chkMarca As CheckBox
    Friend WithEvents ins_id As DataGridViewTextBoxColumn
    Friend WithEvents Codigo As DataGridViewTextBoxColumn
    Friend WithEvents Nombreins As DataGridViewTextBoxColumn
    Friend WithEvents Presentacion As DataGridViewTextBoxColumn
    Friend WithEvents UMedida As DataGridViewTextBoxColumn
    Friend WithEvents Color As DataGridViewTextBoxColumn
    Friend WithEvents Stock As DataGridViewTextBoxColumn
    Friend WithEvents Estadostock As DataGridViewTextBoxColumn
End Class
