<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBuscarArticuloNew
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
        Me.txtdato = New System.Windows.Forms.TextBox()
        Me.btncancelar = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.idart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precioventa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precioventamayor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioDist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.preciocompra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.stockreal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtdato
        '
        Me.txtdato.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdato.Location = New System.Drawing.Point(12, 12)
        Me.txtdato.Name = "txtdato"
        Me.txtdato.Size = New System.Drawing.Size(760, 23)
        Me.txtdato.TabIndex = 0
        '
        'btncancelar
        '
        Me.btncancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncancelar.Location = New System.Drawing.Point(782, 9)
        Me.btncancelar.Name = "btncancelar"
        Me.btncancelar.Size = New System.Drawing.Size(90, 29)
        Me.btncancelar.TabIndex = 2
        Me.btncancelar.Text = "Cancelar"
        Me.btncancelar.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeight = 26
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idart, Me.codigo, Me.articulo, Me.precioventa, Me.precioventamayor, Me.PrecioDist, Me.preciocompra, Me.stockreal})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 44)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(860, 380)
        Me.DataGridView1.TabIndex = 1
        '
        'idart
        '
        Me.idart.DataPropertyName = "art_id"
        Me.idart.HeaderText = "Art_id"
        Me.idart.Name = "idart"
        Me.idart.ReadOnly = True
        Me.idart.Width = 50
        '
        'codigo
        '
        Me.codigo.DataPropertyName = "codigo"
        Me.codigo.HeaderText = "Codigo"
        Me.codigo.Name = "codigo"
        Me.codigo.ReadOnly = True
        Me.codigo.Width = 100
        '
        'articulo
        '
        Me.articulo.DataPropertyName = "articulo"
        Me.articulo.HeaderText = "Descripcion"
        Me.articulo.Name = "articulo"
        Me.articulo.ReadOnly = True
        Me.articulo.Width = 380
        '
        'precioventa
        '
        Me.precioventa.DataPropertyName = "precioventa"
        Me.precioventa.HeaderText = "Precio"
        Me.precioventa.Name = "precioventa"
        Me.precioventa.ReadOnly = True
        Me.precioventa.Width = 70
        '
        'precioventamayor
        '
        Me.precioventamayor.DataPropertyName = "precioventamayor"
        Me.precioventamayor.HeaderText = "P/Mayor"
        Me.precioventamayor.Name = "precioventamayor"
        Me.precioventamayor.ReadOnly = True
        Me.precioventamayor.Width = 70
        '
        'PrecioDist
        '
        Me.PrecioDist.DataPropertyName = "PrecioDist"
        Me.PrecioDist.HeaderText = "P/Dist"
        Me.PrecioDist.Name = "PrecioDist"
        Me.PrecioDist.ReadOnly = True
        Me.PrecioDist.Width = 70
        '
        'preciocompra
        '
        Me.preciocompra.DataPropertyName = "preciocompra"
        Me.preciocompra.HeaderText = "Prec_compra"
        Me.preciocompra.Name = "preciocompra"
        Me.preciocompra.ReadOnly = True
        Me.preciocompra.Width = 70
        '
        'stockreal
        '
        Me.stockreal.DataPropertyName = "stockreal"
        Me.stockreal.HeaderText = "Stock"
        Me.stockreal.Name = "stockreal"
        Me.stockreal.ReadOnly = True
        Me.stockreal.Width = 60
        '
        'FrmBuscarArticuloNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btncancelar
        Me.ClientSize = New System.Drawing.Size(884, 436)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btncancelar)
        Me.Controls.Add(Me.txtdato)
        Me.Name = "FrmBuscarArticuloNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BUSQUEDA DE ARTICULOS"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtdato As TextBox
    Friend WithEvents btncancelar As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents idart As DataGridViewTextBoxColumn
    Friend WithEvents codigo As DataGridViewTextBoxColumn
    Friend WithEvents articulo As DataGridViewTextBoxColumn
    Friend WithEvents precioventa As DataGridViewTextBoxColumn
    Friend WithEvents precioventamayor As DataGridViewTextBoxColumn
    Friend WithEvents PrecioDist As DataGridViewTextBoxColumn
    Friend WithEvents preciocompra As DataGridViewTextBoxColumn
    Friend WithEvents stockreal As DataGridViewTextBoxColumn
End Class
