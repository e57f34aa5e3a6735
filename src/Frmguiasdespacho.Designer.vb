<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmguiasdespacho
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmguiasdespacho))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblestado = New System.Windows.Forms.Label()
        Me.btnVerPedido = New System.Windows.Forms.Button()
        Me.lblpreg_id = New System.Windows.Forms.Label()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnGenerarguia = New System.Windows.Forms.Button()
        Me.cbolocal = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DtFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListCat = New System.Windows.Forms.ListBox()
        Me.dgvDatos = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.preg_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombreprod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StockActual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CantSol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Observa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cantEntregada = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblestado)
        Me.GroupBox1.Controls.Add(Me.btnVerPedido)
        Me.GroupBox1.Controls.Add(Me.lblpreg_id)
        Me.GroupBox1.Controls.Add(Me.btncerrar)
        Me.GroupBox1.Controls.Add(Me.btnImprimir)
        Me.GroupBox1.Controls.Add(Me.btnGenerarguia)
        Me.GroupBox1.Controls.Add(Me.cbolocal)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.DtFecha)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1039, 91)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lblestado
        '
        Me.lblestado.AutoSize = True
        Me.lblestado.Location = New System.Drawing.Point(219, 59)
        Me.lblestado.Name = "lblestado"
        Me.lblestado.Size = New System.Drawing.Size(52, 16)
        Me.lblestado.TabIndex = 9
        Me.lblestado.Text = "Nuevo"
        '
        'btnVerPedido
        '
        Me.btnVerPedido.Location = New System.Drawing.Point(11, 50)
        Me.btnVerPedido.Name = "btnVerPedido"
        Me.btnVerPedido.Size = New System.Drawing.Size(126, 35)
        Me.btnVerPedido.TabIndex = 8
        Me.btnVerPedido.Text = "VerPedido"
        Me.btnVerPedido.UseVisualStyleBackColor = True
        '
        'lblpreg_id
        '
        Me.lblpreg_id.AutoSize = True
        Me.lblpreg_id.Location = New System.Drawing.Point(157, 59)
        Me.lblpreg_id.Name = "lblpreg_id"
        Me.lblpreg_id.Size = New System.Drawing.Size(39, 16)
        Me.lblpreg_id.TabIndex = 7
        Me.lblpreg_id.Text = "0000"
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(868, 13)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(84, 48)
        Me.btncerrar.TabIndex = 6
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.Location = New System.Drawing.Point(758, 17)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(84, 40)
        Me.btnImprimir.TabIndex = 5
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'btnGenerarguia
        '
        Me.btnGenerarguia.Location = New System.Drawing.Point(598, 17)
        Me.btnGenerarguia.Name = "btnGenerarguia"
        Me.btnGenerarguia.Size = New System.Drawing.Size(154, 40)
        Me.btnGenerarguia.TabIndex = 4
        Me.btnGenerarguia.Text = "Generar Traslado"
        Me.btnGenerarguia.UseVisualStyleBackColor = True
        '
        'cbolocal
        '
        Me.cbolocal.FormattingEnabled = True
        Me.cbolocal.Location = New System.Drawing.Point(407, 19)
        Me.cbolocal.Name = "cbolocal"
        Me.cbolocal.Size = New System.Drawing.Size(170, 24)
        Me.cbolocal.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(296, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Local /tienda :"
        '
        'DtFecha
        '
        Me.DtFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtFecha.Location = New System.Drawing.Point(150, 21)
        Me.DtFecha.Name = "DtFecha"
        Me.DtFecha.Size = New System.Drawing.Size(127, 22)
        Me.DtFecha.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fecha de entrega : "
        '
        'ListCat
        '
        Me.ListCat.BackColor = System.Drawing.Color.DarkGreen
        Me.ListCat.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListCat.ForeColor = System.Drawing.Color.Yellow
        Me.ListCat.FormattingEnabled = True
        Me.ListCat.ItemHeight = 20
        Me.ListCat.Location = New System.Drawing.Point(11, 121)
        Me.ListCat.Name = "ListCat"
        Me.ListCat.Size = New System.Drawing.Size(141, 324)
        Me.ListCat.TabIndex = 5
        '
        'dgvDatos
        '
        Me.dgvDatos.AllowUserToAddRows = False
        Me.dgvDatos.AllowUserToDeleteRows = False
        Me.dgvDatos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDatos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.preg_id, Me.nombreprod, Me.StockActual, Me.CantSol, Me.Observa, Me.cantEntregada, Me.Estado})
        Me.dgvDatos.Location = New System.Drawing.Point(153, 98)
        Me.dgvDatos.Name = "dgvDatos"
        Me.dgvDatos.RowHeadersVisible = False
        Me.dgvDatos.RowHeadersWidth = 51
        Me.dgvDatos.RowTemplate.Height = 24
        Me.dgvDatos.Size = New System.Drawing.Size(889, 559)
        Me.dgvDatos.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "CATEGORIAS"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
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
        Me.nombreprod.HeaderText = "Nombre de Producto"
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
        Me.StockActual.Width = 60
        '
        'CantSol
        '
        Me.CantSol.DataPropertyName = "CantSol"
        Me.CantSol.HeaderText = "CantSol"
        Me.CantSol.MinimumWidth = 6
        Me.CantSol.Name = "CantSol"
        Me.CantSol.Width = 60
        '
        'Observa
        '
        Me.Observa.DataPropertyName = "Observacion"
        Me.Observa.HeaderText = "Observacion"
        Me.Observa.MinimumWidth = 6
        Me.Observa.Name = "Observa"
        Me.Observa.Width = 200
        '
        'cantEntregada
        '
        Me.cantEntregada.DataPropertyName = "CantEntregada"
        Me.cantEntregada.HeaderText = "CantEntregado"
        Me.cantEntregada.MinimumWidth = 6
        Me.cantEntregada.Name = "cantEntregada"
        Me.cantEntregada.Width = 125
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.MinimumWidth = 6
        Me.Estado.Name = "Estado"
        Me.Estado.Width = 125
        '
        'Frmguiasdespacho
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(1064, 663)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ListCat)
        Me.Controls.Add(Me.dgvDatos)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Frmguiasdespacho"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frmguiasdespacho"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnVerPedido As Button
    Friend WithEvents lblpreg_id As Label
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnImprimir As Button
    Friend WithEvents btnGenerarguia As Button
    Friend WithEvents cbolocal As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents DtFecha As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents ListCat As ListBox
    Friend WithEvents dgvDatos As DataGridView
    Friend WithEvents Label4 As Label
    Friend WithEvents lblestado As Label
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents preg_id As DataGridViewTextBoxColumn
    Friend WithEvents nombreprod As DataGridViewTextBoxColumn
    Friend WithEvents StockActual As DataGridViewTextBoxColumn
    Friend WithEvents CantSol As DataGridViewTextBoxColumn
    Friend WithEvents Observa As DataGridViewTextBoxColumn
    Friend WithEvents cantEntregada As DataGridViewTextBoxColumn
    Friend WithEvents Estado As DataGridViewTextBoxColumn
End Class
