<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMovInventario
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
        Me.BtnEliminar = New System.Windows.Forms.Button()
        Me.BtnRegSalidas = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnagregarinput = New System.Windows.Forms.Button()
        Me.btnVermovis = New System.Windows.Forms.Button()
        Me.cboAlmacen = New System.Windows.Forms.ComboBox()
        Me.chktodos = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtfecha = New System.Windows.Forms.DateTimePicker()
        Me.listMovis = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DgvGuiaSalida = New System.Windows.Forms.DataGridView()
        Me.OtArtId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.origen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Area = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Responsable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoInvId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btntransferencia = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DgvGuiaSalida, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Btntransferencia)
        Me.GroupBox1.Controls.Add(Me.BtnEliminar)
        Me.GroupBox1.Controls.Add(Me.BtnRegSalidas)
        Me.GroupBox1.Controls.Add(Me.btncerrar)
        Me.GroupBox1.Controls.Add(Me.btnagregarinput)
        Me.GroupBox1.Controls.Add(Me.btnVermovis)
        Me.GroupBox1.Controls.Add(Me.cboAlmacen)
        Me.GroupBox1.Controls.Add(Me.chktodos)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtfecha)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1071, 74)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'BtnEliminar
        '
        Me.BtnEliminar.Location = New System.Drawing.Point(738, 18)
        Me.BtnEliminar.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(107, 43)
        Me.BtnEliminar.TabIndex = 8
        Me.BtnEliminar.Text = "Eliminar Registro"
        Me.BtnEliminar.UseVisualStyleBackColor = True
        '
        'BtnRegSalidas
        '
        Me.BtnRegSalidas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnRegSalidas.Location = New System.Drawing.Point(519, 18)
        Me.BtnRegSalidas.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnRegSalidas.Name = "BtnRegSalidas"
        Me.BtnRegSalidas.Size = New System.Drawing.Size(107, 43)
        Me.BtnRegSalidas.TabIndex = 7
        Me.BtnRegSalidas.Text = "Registrar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Salidas"
        Me.BtnRegSalidas.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(983, 21)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(80, 43)
        Me.btncerrar.TabIndex = 6
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'btnagregarinput
        '
        Me.btnagregarinput.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnagregarinput.Location = New System.Drawing.Point(628, 18)
        Me.btnagregarinput.Margin = New System.Windows.Forms.Padding(4)
        Me.btnagregarinput.Name = "btnagregarinput"
        Me.btnagregarinput.Size = New System.Drawing.Size(107, 43)
        Me.btnagregarinput.TabIndex = 5
        Me.btnagregarinput.Text = "Registrar" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Entradas"
        Me.btnagregarinput.UseVisualStyleBackColor = True
        '
        'btnVermovis
        '
        Me.btnVermovis.Location = New System.Drawing.Point(413, 18)
        Me.btnVermovis.Margin = New System.Windows.Forms.Padding(4)
        Me.btnVermovis.Name = "btnVermovis"
        Me.btnVermovis.Size = New System.Drawing.Size(107, 43)
        Me.btnVermovis.TabIndex = 4
        Me.btnVermovis.Text = "Ver Movimientos"
        Me.btnVermovis.UseVisualStyleBackColor = True
        '
        'cboAlmacen
        '
        Me.cboAlmacen.FormattingEnabled = True
        Me.cboAlmacen.Location = New System.Drawing.Point(154, 33)
        Me.cboAlmacen.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAlmacen.Name = "cboAlmacen"
        Me.cboAlmacen.Size = New System.Drawing.Size(251, 24)
        Me.cboAlmacen.TabIndex = 2
        '
        'chktodos
        '
        Me.chktodos.AutoSize = True
        Me.chktodos.Location = New System.Drawing.Point(154, 11)
        Me.chktodos.Margin = New System.Windows.Forms.Padding(4)
        Me.chktodos.Name = "chktodos"
        Me.chktodos.Size = New System.Drawing.Size(161, 20)
        Me.chktodos.TabIndex = 3
        Me.chktodos.Text = "Todos los Almacenes"
        Me.chktodos.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Fecha Mov"
        '
        'dtfecha
        '
        Me.dtfecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfecha.Location = New System.Drawing.Point(8, 31)
        Me.dtfecha.Margin = New System.Windows.Forms.Padding(4)
        Me.dtfecha.Name = "dtfecha"
        Me.dtfecha.Size = New System.Drawing.Size(125, 22)
        Me.dtfecha.TabIndex = 0
        '
        'listMovis
        '
        Me.listMovis.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader8})
        Me.listMovis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listMovis.FullRowSelect = True
        Me.listMovis.HideSelection = False
        Me.listMovis.Location = New System.Drawing.Point(11, 503)
        Me.listMovis.Margin = New System.Windows.Forms.Padding(4)
        Me.listMovis.Name = "listMovis"
        Me.listMovis.Size = New System.Drawing.Size(1025, 32)
        Me.listMovis.TabIndex = 1
        Me.listMovis.UseCompatibleStateImageBehavior = False
        Me.listMovis.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Mov_id"
        Me.ColumnHeader1.Width = 54
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Fecha"
        Me.ColumnHeader2.Width = 88
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Motivo de Mov"
        Me.ColumnHeader3.Width = 169
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "NroDoc"
        Me.ColumnHeader4.Width = 68
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Almacen"
        Me.ColumnHeader5.Width = 113
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "CCostos"
        Me.ColumnHeader6.Width = 88
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Observacion"
        Me.ColumnHeader8.Width = 127
        '
        'DgvGuiaSalida
        '
        Me.DgvGuiaSalida.AllowUserToAddRows = False
        Me.DgvGuiaSalida.AllowUserToDeleteRows = False
        Me.DgvGuiaSalida.AllowUserToOrderColumns = True
        Me.DgvGuiaSalida.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvGuiaSalida.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OtArtId, Me.Fecha, Me.origen, Me.NumDoc, Me.Area, Me.Responsable, Me.Estado, Me.TipoInvId})
        Me.DgvGuiaSalida.Location = New System.Drawing.Point(3, 81)
        Me.DgvGuiaSalida.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvGuiaSalida.Name = "DgvGuiaSalida"
        Me.DgvGuiaSalida.ReadOnly = True
        Me.DgvGuiaSalida.RowHeadersVisible = False
        Me.DgvGuiaSalida.RowHeadersWidth = 51
        Me.DgvGuiaSalida.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvGuiaSalida.Size = New System.Drawing.Size(1071, 345)
        Me.DgvGuiaSalida.TabIndex = 2
        '
        'OtArtId
        '
        Me.OtArtId.DataPropertyName = "movinv_id"
        Me.OtArtId.HeaderText = "Codigo"
        Me.OtArtId.MinimumWidth = 6
        Me.OtArtId.Name = "OtArtId"
        Me.OtArtId.ReadOnly = True
        Me.OtArtId.Width = 60
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.MinimumWidth = 6
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Width = 125
        '
        'origen
        '
        Me.origen.DataPropertyName = "Motivo"
        Me.origen.HeaderText = "Motivo"
        Me.origen.MinimumWidth = 6
        Me.origen.Name = "origen"
        Me.origen.ReadOnly = True
        Me.origen.Width = 125
        '
        'NumDoc
        '
        Me.NumDoc.DataPropertyName = "NumDoc"
        Me.NumDoc.HeaderText = "NumDoc"
        Me.NumDoc.MinimumWidth = 6
        Me.NumDoc.Name = "NumDoc"
        Me.NumDoc.ReadOnly = True
        Me.NumDoc.Width = 70
        '
        'Area
        '
        Me.Area.DataPropertyName = "Almacen"
        Me.Area.HeaderText = "Almacen"
        Me.Area.MinimumWidth = 6
        Me.Area.Name = "Area"
        Me.Area.ReadOnly = True
        Me.Area.Width = 120
        '
        'Responsable
        '
        Me.Responsable.DataPropertyName = "CCosto"
        Me.Responsable.HeaderText = "Centro Costo"
        Me.Responsable.MinimumWidth = 6
        Me.Responsable.Name = "Responsable"
        Me.Responsable.ReadOnly = True
        Me.Responsable.Width = 120
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Observa"
        Me.Estado.HeaderText = "Observa"
        Me.Estado.MinimumWidth = 6
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Width = 200
        '
        'TipoInvId
        '
        Me.TipoInvId.DataPropertyName = "TipoInvId"
        Me.TipoInvId.HeaderText = "TipoInvId"
        Me.TipoInvId.MinimumWidth = 2
        Me.TipoInvId.Name = "TipoInvId"
        Me.TipoInvId.ReadOnly = True
        Me.TipoInvId.Width = 2
        '
        'Btntransferencia
        '
        Me.Btntransferencia.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btntransferencia.Location = New System.Drawing.Point(852, 18)
        Me.Btntransferencia.Name = "Btntransferencia"
        Me.Btntransferencia.Size = New System.Drawing.Size(124, 43)
        Me.Btntransferencia.TabIndex = 9
        Me.Btntransferencia.Text = "Transferencia"
        Me.Btntransferencia.UseVisualStyleBackColor = False
        '
        'FrmMovInventario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1087, 437)
        Me.Controls.Add(Me.DgvGuiaSalida)
        Me.Controls.Add(Me.listMovis)
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmMovInventario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MOVIMIENTO DE INVENTARIO (Entradas y Salidas de existencias)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DgvGuiaSalida, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents dtfecha As DateTimePicker
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnagregarinput As Button
    Friend WithEvents btnVermovis As Button
    Friend WithEvents cboAlmacen As ComboBox
    Friend WithEvents chktodos As CheckBox
    Friend WithEvents listMovis As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents BtnRegSalidas As Button
    Friend WithEvents DgvGuiaSalida As DataGridView
    Friend WithEvents OtArtId As DataGridViewTextBoxColumn
    Friend WithEvents Fecha As DataGridViewTextBoxColumn
    Friend WithEvents origen As DataGridViewTextBoxColumn
    Friend WithEvents NumDoc As DataGridViewTextBoxColumn
    Friend WithEvents Area As DataGridViewTextBoxColumn
    Friend WithEvents Responsable As DataGridViewTextBoxColumn
    Friend WithEvents Estado As DataGridViewTextBoxColumn
    Friend WithEvents TipoInvId As DataGridViewTextBoxColumn
    Friend WithEvents BtnEliminar As Button
    Friend WithEvents Btntransferencia As Button
End Class
