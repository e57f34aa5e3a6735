<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Inventario2020
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtdato1 = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.inv_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_tda01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_tda02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_tda03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_tda04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_tda05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoAlm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.totalTda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalGen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtdato2 = New System.Windows.Forms.TextBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Id2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreArticulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_of01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_of02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_of03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_of04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_of05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoOf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalOfi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalGenOfi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtdato3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_alm01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_alm02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_alm03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_alm04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inv_alm05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalAmacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalGral = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnactualizar = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 37)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1005, 686)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Khaki
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtdato1)
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(997, 660)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tienda"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Nombre de Producto :"
        '
        'txtdato1
        '
        Me.txtdato1.Location = New System.Drawing.Point(119, 19)
        Me.txtdato1.Name = "txtdato1"
        Me.txtdato1.Size = New System.Drawing.Size(499, 20)
        Me.txtdato1.TabIndex = 1
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.inv_id, Me.Articulo, Me.inv_tda01, Me.inv_tda02, Me.inv_tda03, Me.inv_tda04, Me.inv_tda05, Me.EstadoAlm, Me.totalTda, Me.TotalGen})
        Me.DataGridView1.Location = New System.Drawing.Point(6, 45)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(978, 609)
        Me.DataGridView1.TabIndex = 0
        '
        'inv_id
        '
        Me.inv_id.DataPropertyName = "inv_id"
        Me.inv_id.HeaderText = "Id"
        Me.inv_id.Name = "inv_id"
        Me.inv_id.ReadOnly = True
        Me.inv_id.Width = 40
        '
        'Articulo
        '
        Me.Articulo.DataPropertyName = "Articulo"
        Me.Articulo.HeaderText = "Nombre de Articulo"
        Me.Articulo.Name = "Articulo"
        Me.Articulo.ReadOnly = True
        Me.Articulo.Width = 400
        '
        'inv_tda01
        '
        Me.inv_tda01.DataPropertyName = "inv_tda01"
        Me.inv_tda01.HeaderText = "Pos01"
        Me.inv_tda01.Name = "inv_tda01"
        Me.inv_tda01.Width = 50
        '
        'inv_tda02
        '
        Me.inv_tda02.DataPropertyName = "inv_tda02"
        Me.inv_tda02.HeaderText = "Pos02"
        Me.inv_tda02.Name = "inv_tda02"
        Me.inv_tda02.Width = 50
        '
        'inv_tda03
        '
        Me.inv_tda03.DataPropertyName = "inv_tda03"
        Me.inv_tda03.HeaderText = "Pos03"
        Me.inv_tda03.Name = "inv_tda03"
        Me.inv_tda03.Width = 50
        '
        'inv_tda04
        '
        Me.inv_tda04.DataPropertyName = "inv_tda04"
        Me.inv_tda04.HeaderText = "Pos04"
        Me.inv_tda04.Name = "inv_tda04"
        Me.inv_tda04.Width = 50
        '
        'inv_tda05
        '
        Me.inv_tda05.DataPropertyName = "inv_tda05"
        Me.inv_tda05.HeaderText = "Pos05"
        Me.inv_tda05.Name = "inv_tda05"
        Me.inv_tda05.Width = 50
        '
        'EstadoAlm
        '
        Me.EstadoAlm.DataPropertyName = "Estado"
        Me.EstadoAlm.HeaderText = "Estado"
        Me.EstadoAlm.Name = "EstadoAlm"
        Me.EstadoAlm.ReadOnly = True
        Me.EstadoAlm.Width = 80
        '
        'totalTda
        '
        Me.totalTda.DataPropertyName = "tottda"
        Me.totalTda.HeaderText = "Total Tienda"
        Me.totalTda.Name = "totalTda"
        Me.totalTda.ReadOnly = True
        '
        'TotalGen
        '
        Me.TotalGen.DataPropertyName = "totgen"
        Me.TotalGen.HeaderText = "TotalGen"
        Me.TotalGen.Name = "TotalGen"
        Me.TotalGen.ReadOnly = True
        Me.TotalGen.Width = 80
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.PaleGreen
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.txtdato2)
        Me.TabPage2.Controls.Add(Me.DataGridView2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(997, 660)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Oficina"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Nombre de  Producto :"
        '
        'txtdato2
        '
        Me.txtdato2.Location = New System.Drawing.Point(144, 16)
        Me.txtdato2.Name = "txtdato2"
        Me.txtdato2.Size = New System.Drawing.Size(434, 20)
        Me.txtdato2.TabIndex = 1
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id2, Me.NombreArticulo, Me.inv_of01, Me.inv_of02, Me.inv_of03, Me.inv_of04, Me.inv_of05, Me.EstadoOf, Me.TotalOfi, Me.TotalGenOfi})
        Me.DataGridView2.Location = New System.Drawing.Point(3, 42)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.Size = New System.Drawing.Size(984, 612)
        Me.DataGridView2.TabIndex = 0
        '
        'Id2
        '
        Me.Id2.DataPropertyName = "inv_id"
        Me.Id2.HeaderText = "Id"
        Me.Id2.Name = "Id2"
        Me.Id2.ReadOnly = True
        Me.Id2.Width = 40
        '
        'NombreArticulo
        '
        Me.NombreArticulo.DataPropertyName = "Articulo"
        Me.NombreArticulo.HeaderText = "Nombre Articulo"
        Me.NombreArticulo.Name = "NombreArticulo"
        Me.NombreArticulo.ReadOnly = True
        Me.NombreArticulo.Width = 400
        '
        'inv_of01
        '
        Me.inv_of01.DataPropertyName = "inv_of01"
        Me.inv_of01.HeaderText = "Pos01"
        Me.inv_of01.Name = "inv_of01"
        Me.inv_of01.Width = 50
        '
        'inv_of02
        '
        Me.inv_of02.DataPropertyName = "inv_of02"
        Me.inv_of02.HeaderText = "Pos02"
        Me.inv_of02.Name = "inv_of02"
        Me.inv_of02.Width = 50
        '
        'inv_of03
        '
        Me.inv_of03.DataPropertyName = "inv_of03"
        Me.inv_of03.HeaderText = "Pos03"
        Me.inv_of03.Name = "inv_of03"
        Me.inv_of03.Width = 50
        '
        'inv_of04
        '
        Me.inv_of04.DataPropertyName = "inv_of04"
        Me.inv_of04.HeaderText = "Pos04"
        Me.inv_of04.Name = "inv_of04"
        Me.inv_of04.Width = 50
        '
        'inv_of05
        '
        Me.inv_of05.DataPropertyName = "inv_of05"
        Me.inv_of05.HeaderText = "Pos05"
        Me.inv_of05.Name = "inv_of05"
        Me.inv_of05.Width = 50
        '
        'EstadoOf
        '
        Me.EstadoOf.DataPropertyName = "Estado"
        Me.EstadoOf.HeaderText = "Estado"
        Me.EstadoOf.Name = "EstadoOf"
        Me.EstadoOf.ReadOnly = True
        Me.EstadoOf.Width = 80
        '
        'TotalOfi
        '
        Me.TotalOfi.DataPropertyName = "totof"
        Me.TotalOfi.HeaderText = "Total Of"
        Me.TotalOfi.Name = "TotalOfi"
        Me.TotalOfi.ReadOnly = True
        Me.TotalOfi.Width = 80
        '
        'TotalGenOfi
        '
        Me.TotalGenOfi.DataPropertyName = "totgen"
        Me.TotalGenOfi.HeaderText = "Total General"
        Me.TotalGenOfi.Name = "TotalGenOfi"
        Me.TotalGenOfi.ReadOnly = True
        Me.TotalGenOfi.Width = 120
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.txtdato3)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.DataGridView3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(997, 660)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Almacen Gral"
        '
        'txtdato3
        '
        Me.txtdato3.Location = New System.Drawing.Point(127, 17)
        Me.txtdato3.Name = "txtdato3"
        Me.txtdato3.Size = New System.Drawing.Size(473, 20)
        Me.txtdato3.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Nombre de Producto :"
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.NombreArt, Me.inv_alm01, Me.inv_alm02, Me.inv_alm03, Me.inv_alm04, Me.inv_alm05, Me.Estado, Me.TotalAmacen, Me.TotalGral})
        Me.DataGridView3.Location = New System.Drawing.Point(13, 43)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.Size = New System.Drawing.Size(959, 597)
        Me.DataGridView3.TabIndex = 0
        '
        'Id
        '
        Me.Id.DataPropertyName = "inv_id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Width = 40
        '
        'NombreArt
        '
        Me.NombreArt.DataPropertyName = "Articulo"
        Me.NombreArt.HeaderText = "NombreArt"
        Me.NombreArt.Name = "NombreArt"
        Me.NombreArt.ReadOnly = True
        Me.NombreArt.Width = 400
        '
        'inv_alm01
        '
        Me.inv_alm01.DataPropertyName = "inv_alm01"
        Me.inv_alm01.HeaderText = "Pos01"
        Me.inv_alm01.Name = "inv_alm01"
        Me.inv_alm01.Width = 50
        '
        'inv_alm02
        '
        Me.inv_alm02.DataPropertyName = "inv_alm02"
        Me.inv_alm02.HeaderText = "Pos02"
        Me.inv_alm02.Name = "inv_alm02"
        Me.inv_alm02.Width = 50
        '
        'inv_alm03
        '
        Me.inv_alm03.DataPropertyName = "inv_alm03"
        Me.inv_alm03.HeaderText = "Pos03"
        Me.inv_alm03.Name = "inv_alm03"
        Me.inv_alm03.Width = 50
        '
        'inv_alm04
        '
        Me.inv_alm04.DataPropertyName = "inv_alm04"
        Me.inv_alm04.HeaderText = "Pos04"
        Me.inv_alm04.Name = "inv_alm04"
        Me.inv_alm04.Width = 50
        '
        'inv_alm05
        '
        Me.inv_alm05.DataPropertyName = "inv_alm05"
        Me.inv_alm05.HeaderText = "Pos05"
        Me.inv_alm05.Name = "inv_alm05"
        Me.inv_alm05.Width = 50
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Width = 80
        '
        'TotalAmacen
        '
        Me.TotalAmacen.DataPropertyName = "totalm"
        Me.TotalAmacen.HeaderText = "TotalAlmacen"
        Me.TotalAmacen.Name = "TotalAmacen"
        Me.TotalAmacen.ReadOnly = True
        Me.TotalAmacen.Width = 80
        '
        'TotalGral
        '
        Me.TotalGral.DataPropertyName = "totgen"
        Me.TotalGral.HeaderText = "TotalGral"
        Me.TotalGral.Name = "TotalGral"
        Me.TotalGral.ReadOnly = True
        Me.TotalGral.Width = 80
        '
        'btnactualizar
        '
        Me.btnactualizar.Location = New System.Drawing.Point(807, 24)
        Me.btnactualizar.Name = "btnactualizar"
        Me.btnactualizar.Size = New System.Drawing.Size(97, 26)
        Me.btnactualizar.TabIndex = 1
        Me.btnactualizar.Text = "Actualizar"
        Me.btnactualizar.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(917, 23)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(95, 26)
        Me.btncerrar.TabIndex = 2
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'inventario2020
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1075, 749)
        Me.Controls.Add(Me.btncerrar)
        Me.Controls.Add(Me.btnactualizar)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "inventario2020"
        Me.Text = "inventario2020"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Label2 As Label
    Friend WithEvents txtdato1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtdato2 As TextBox
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents txtdato3 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents DataGridView3 As DataGridView
    Friend WithEvents btnactualizar As Button
    Friend WithEvents btncerrar As Button
    Friend WithEvents inv_id As DataGridViewTextBoxColumn
    Friend WithEvents Articulo As DataGridViewTextBoxColumn
    Friend WithEvents inv_tda01 As DataGridViewTextBoxColumn
    Friend WithEvents inv_tda02 As DataGridViewTextBoxColumn
    Friend WithEvents inv_tda03 As DataGridViewTextBoxColumn
    Friend WithEvents inv_tda04 As DataGridViewTextBoxColumn
    Friend WithEvents inv_tda05 As DataGridViewTextBoxColumn
    Friend WithEvents EstadoAlm As DataGridViewTextBoxColumn
    Friend WithEvents totalTda As DataGridViewTextBoxColumn
    Friend WithEvents TotalGen As DataGridViewTextBoxColumn
    Friend WithEvents Id2 As DataGridViewTextBoxColumn
    Friend WithEvents NombreArticulo As DataGridViewTextBoxColumn
    Friend WithEvents inv_of01 As DataGridViewTextBoxColumn
    Friend WithEvents inv_of02 As DataGridViewTextBoxColumn
    Friend WithEvents inv_of03 As DataGridViewTextBoxColumn
    Friend WithEvents inv_of04 As DataGridViewTextBoxColumn
    Friend WithEvents inv_of05 As DataGridViewTextBoxColumn
    Friend WithEvents EstadoOf As DataGridViewTextBoxColumn
    Friend WithEvents TotalOfi As DataGridViewTextBoxColumn
    Friend WithEvents TotalGenOfi As DataGridViewTextBoxColumn
    Friend WithEvents Id As DataGridViewTextBoxColumn
    Friend WithEvents NombreArt As DataGridViewTextBoxColumn
    Friend WithEvents inv_alm01 As DataGridViewTextBoxColumn
    Friend WithEvents inv_alm02 As DataGridViewTextBoxColumn
    Friend WithEvents inv_alm03 As DataGridViewTextBoxColumn
    Friend WithEvents inv_alm04 As DataGridViewTextBoxColumn
    Friend WithEvents inv_alm05 As DataGridViewTextBoxColumn
    Friend WithEvents Estado As DataGridViewTextBoxColumn
    Friend WithEvents TotalAmacen As DataGridViewTextBoxColumn
    Friend WithEvents TotalGral As DataGridViewTextBoxColumn
End Class
