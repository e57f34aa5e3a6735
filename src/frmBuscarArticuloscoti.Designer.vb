<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuscarArticuloscoti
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
        Me.Btnmasstock = New System.Windows.Forms.Button()
        Me.lblstock = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.btncancelar = New System.Windows.Forms.Button()
        Me.txtdato = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.art_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.preciocompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precioventa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precioventamayor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.stockreal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.presentacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioDist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrameResultados = New System.Windows.Forms.GroupBox()
        Me.Btncerrarframe = New System.Windows.Forms.Button()
        Me.DgvResultados = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameResultados.SuspendLayout()
        CType(Me.DgvResultados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.GroupBox1.Controls.Add(Me.Btnmasstock)
        Me.GroupBox1.Controls.Add(Me.lblstock)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.btncancelar)
        Me.GroupBox1.Controls.Add(Me.txtdato)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1299, 54)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'Btnmasstock
        '
        Me.Btnmasstock.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnmasstock.Location = New System.Drawing.Point(954, 18)
        Me.Btnmasstock.Name = "Btnmasstock"
        Me.Btnmasstock.Size = New System.Drawing.Size(93, 30)
        Me.Btnmasstock.TabIndex = 27
        Me.Btnmasstock.Text = "+Stock"
        Me.Btnmasstock.UseVisualStyleBackColor = True
        '
        'lblstock
        '
        Me.lblstock.AutoSize = True
        Me.lblstock.BackColor = System.Drawing.Color.Black
        Me.lblstock.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstock.ForeColor = System.Drawing.Color.Yellow
        Me.lblstock.Location = New System.Drawing.Point(858, 22)
        Me.lblstock.Name = "lblstock"
        Me.lblstock.Size = New System.Drawing.Size(90, 25)
        Me.lblstock.TabIndex = 7
        Me.lblstock.Text = "000,000"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(209, 22)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 17)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Nombre :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(9, 22)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 17)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Cod:"
        '
        'txtCodigo
        '
        Me.txtCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(67, 14)
        Me.txtCodigo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(125, 26)
        Me.txtCodigo.TabIndex = 24
        '
        'btncancelar
        '
        Me.btncancelar.BackColor = System.Drawing.Color.Red
        Me.btncancelar.ForeColor = System.Drawing.Color.White
        Me.btncancelar.Location = New System.Drawing.Point(1074, 18)
        Me.btncancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncancelar.Name = "btncancelar"
        Me.btncancelar.Size = New System.Drawing.Size(93, 36)
        Me.btncancelar.TabIndex = 23
        Me.btncancelar.Text = "Cancelar"
        Me.btncancelar.UseVisualStyleBackColor = False
        '
        'txtdato
        '
        Me.txtdato.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdato.Location = New System.Drawing.Point(291, 16)
        Me.txtdato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtdato.Name = "txtdato"
        Me.txtdato.Size = New System.Drawing.Size(542, 26)
        Me.txtdato.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.Beige
        Me.DataGridView1.ColumnHeadersHeight = 26
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.art_id, Me.codigo, Me.articulo, Me.preciocompra, Me.precioventa, Me.precioventamayor, Me.stockreal, Me.presentacion, Me.estado, Me.PrecioDist})
        Me.DataGridView1.Location = New System.Drawing.Point(2, 61)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1169, 529)
        Me.DataGridView1.TabIndex = 0
        '
        'art_id
        '
        Me.art_id.DataPropertyName = "art_id"
        Me.art_id.HeaderText = "ID"
        Me.art_id.MinimumWidth = 2
        Me.art_id.Name = "art_id"
        Me.art_id.ReadOnly = True
        Me.art_id.Width = 50
        '
        'codigo
        '
        Me.codigo.DataPropertyName = "codigo"
        Me.codigo.HeaderText = "Codigo"
        Me.codigo.MinimumWidth = 2
        Me.codigo.Name = "codigo"
        Me.codigo.ReadOnly = True
        Me.codigo.Width = 2
        '
        'articulo
        '
        Me.articulo.DataPropertyName = "articulo"
        Me.articulo.HeaderText = "Descripcion"
        Me.articulo.MinimumWidth = 6
        Me.articulo.Name = "articulo"
        Me.articulo.ReadOnly = True
        Me.articulo.Width = 520
        '
        'preciocompra
        '
        Me.preciocompra.DataPropertyName = "preciocompra"
        Me.preciocompra.HeaderText = "Prec_compra"
        Me.preciocompra.MinimumWidth = 2
        Me.preciocompra.Name = "preciocompra"
        Me.preciocompra.ReadOnly = True
        Me.preciocompra.Width = 2
        '
        'precioventa
        '
        Me.precioventa.DataPropertyName = "precioventa"
        Me.precioventa.HeaderText = "Precio"
        Me.precioventa.MinimumWidth = 6
        Me.precioventa.Name = "precioventa"
        Me.precioventa.ReadOnly = True
        Me.precioventa.Width = 60
        '
        'precioventamayor
        '
        Me.precioventamayor.DataPropertyName = "precioventamayor"
        Me.precioventamayor.HeaderText = "P/Mayor"
        Me.precioventamayor.MinimumWidth = 6
        Me.precioventamayor.Name = "precioventamayor"
        Me.precioventamayor.ReadOnly = True
        Me.precioventamayor.Width = 80
        '
        'stockreal
        '
        Me.stockreal.DataPropertyName = "stockreal"
        Me.stockreal.HeaderText = "Stock"
        Me.stockreal.MinimumWidth = 6
        Me.stockreal.Name = "stockreal"
        Me.stockreal.ReadOnly = True
        Me.stockreal.Width = 60
        '
        'presentacion
        '
        Me.presentacion.DataPropertyName = "presentacion"
        Me.presentacion.HeaderText = "Presentacion"
        Me.presentacion.MinimumWidth = 2
        Me.presentacion.Name = "presentacion"
        Me.presentacion.ReadOnly = True
        Me.presentacion.Width = 2
        '
        'estado
        '
        Me.estado.DataPropertyName = "estado"
        Me.estado.HeaderText = "Estado"
        Me.estado.MinimumWidth = 2
        Me.estado.Name = "estado"
        Me.estado.ReadOnly = True
        Me.estado.Width = 2
        '
        'PrecioDist
        '
        Me.PrecioDist.DataPropertyName = "PrecioDist"
        Me.PrecioDist.HeaderText = "PrecioDist"
        Me.PrecioDist.MinimumWidth = 6
        Me.PrecioDist.Name = "PrecioDist"
        Me.PrecioDist.ReadOnly = True
        Me.PrecioDist.Width = 125
        '
        'FrameResultados
        '
        Me.FrameResultados.Controls.Add(Me.Btncerrarframe)
        Me.FrameResultados.Controls.Add(Me.DgvResultados)
        Me.FrameResultados.Location = New System.Drawing.Point(71, 92)
        Me.FrameResultados.Name = "FrameResultados"
        Me.FrameResultados.Size = New System.Drawing.Size(882, 474)
        Me.FrameResultados.TabIndex = 13
        Me.FrameResultados.TabStop = False
        Me.FrameResultados.Text = "Datos del Articulo"
        Me.FrameResultados.Visible = False
        '
        'Btncerrarframe
        '
        Me.Btncerrarframe.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Btncerrarframe.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btncerrarframe.ForeColor = System.Drawing.Color.White
        Me.Btncerrarframe.Location = New System.Drawing.Point(821, 0)
        Me.Btncerrarframe.Name = "Btncerrarframe"
        Me.Btncerrarframe.Size = New System.Drawing.Size(60, 39)
        Me.Btncerrarframe.TabIndex = 1
        Me.Btncerrarframe.Text = "X"
        Me.Btncerrarframe.UseVisualStyleBackColor = False
        '
        'DgvResultados
        '
        Me.DgvResultados.AllowUserToAddRows = False
        Me.DgvResultados.AllowUserToDeleteRows = False
        Me.DgvResultados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvResultados.Location = New System.Drawing.Point(0, 38)
        Me.DgvResultados.Name = "DgvResultados"
        Me.DgvResultados.ReadOnly = True
        Me.DgvResultados.RowHeadersVisible = False
        Me.DgvResultados.RowHeadersWidth = 51
        Me.DgvResultados.RowTemplate.Height = 24
        Me.DgvResultados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvResultados.Size = New System.Drawing.Size(856, 429)
        Me.DgvResultados.TabIndex = 0
        '
        'frmBuscarArticuloscoti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.CornflowerBlue
        Me.ClientSize = New System.Drawing.Size(1171, 598)
        Me.Controls.Add(Me.FrameResultados)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmBuscarArticuloscoti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Buscar Articulos para Cotizacion"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameResultados.ResumeLayout(False)
        CType(Me.DgvResultados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btncancelar As Button
    Friend WithEvents txtdato As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtCodigo As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents lblstock As Label
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents art_id As DataGridViewTextBoxColumn
    Friend WithEvents codigo As DataGridViewTextBoxColumn
    Friend WithEvents articulo As DataGridViewTextBoxColumn
    Friend WithEvents preciocompra As DataGridViewTextBoxColumn
    Friend WithEvents precioventa As DataGridViewTextBoxColumn
    Friend WithEvents precioventamayor As DataGridViewTextBoxColumn
    Friend WithEvents stockreal As DataGridViewTextBoxColumn
    Friend WithEvents presentacion As DataGridViewTextBoxColumn
    Friend WithEvents estado As DataGridViewTextBoxColumn
    Friend WithEvents PrecioDist As DataGridViewTextBoxColumn
    Friend WithEvents FrameResultados As GroupBox
    Friend WithEvents DgvResultados As DataGridView
    Friend WithEvents Btncerrarframe As Button
    Friend WithEvents Btnmasstock As Button
End Class
