<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNotaCredito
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
        Me.GridAnulados = New System.Windows.Forms.DataGridView()
        Me.nc_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerieNC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumNC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fechaemi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroVenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fechafacturacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NroSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NumeroDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MontoFact = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nroruc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Clientenom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EstadoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnCrearNotaCredito = New System.Windows.Forms.Button()
        Me.btnconsultar = New System.Windows.Forms.Button()
        Me.Dtfecha2 = New System.Windows.Forms.DateTimePicker()
        Me.Dtfecha1 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgsunat = New System.Windows.Forms.DataGridView()
        Me.optbol = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnenviarsunat = New System.Windows.Forms.Button()
        Me.GridDocs = New System.Windows.Forms.DataGridView()
        Me.NVenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Documento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Serie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Monto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ruc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Estado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.optfact = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtven_id = New System.Windows.Forms.TextBox()
        Me.btnenvionubefact = New System.Windows.Forms.Button()
        Me.dgsunatitems = New System.Windows.Forms.DataGridView()
        Me.lblmensaje = New System.Windows.Forms.Label()
        Me.BtnVerNC = New System.Windows.Forms.Button()
        CType(Me.GridAnulados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgsunat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgsunatitems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridAnulados
        '
        Me.GridAnulados.AllowUserToAddRows = False
        Me.GridAnulados.AllowUserToDeleteRows = False
        Me.GridAnulados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAnulados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nc_id, Me.SerieNC, Me.NumNC, Me.Fechaemi, Me.NroVenta, Me.Fechafacturacion, Me.NroSerie, Me.NumeroDoc, Me.MontoFact, Me.nroruc, Me.Clientenom, Me.EstadoDoc})
        Me.GridAnulados.Location = New System.Drawing.Point(4, 444)
        Me.GridAnulados.Margin = New System.Windows.Forms.Padding(4)
        Me.GridAnulados.Name = "GridAnulados"
        Me.GridAnulados.ReadOnly = True
        Me.GridAnulados.RowHeadersVisible = False
        Me.GridAnulados.RowHeadersWidth = 51
        Me.GridAnulados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridAnulados.Size = New System.Drawing.Size(1303, 290)
        Me.GridAnulados.TabIndex = 8
        '
        'nc_id
        '
        Me.nc_id.DataPropertyName = "nc_id"
        Me.nc_id.HeaderText = "Id"
        Me.nc_id.MinimumWidth = 2
        Me.nc_id.Name = "nc_id"
        Me.nc_id.ReadOnly = True
        Me.nc_id.Width = 40
        '
        'SerieNC
        '
        Me.SerieNC.DataPropertyName = "Serienc"
        Me.SerieNC.HeaderText = "SerieNC"
        Me.SerieNC.MinimumWidth = 6
        Me.SerieNC.Name = "SerieNC"
        Me.SerieNC.ReadOnly = True
        Me.SerieNC.Width = 125
        '
        'NumNC
        '
        Me.NumNC.DataPropertyName = "numNc"
        Me.NumNC.HeaderText = "NumNC"
        Me.NumNC.MinimumWidth = 6
        Me.NumNC.Name = "NumNC"
        Me.NumNC.ReadOnly = True
        Me.NumNC.Width = 125
        '
        'Fechaemi
        '
        Me.Fechaemi.DataPropertyName = "FechaEmi"
        Me.Fechaemi.HeaderText = "FechaEmision"
        Me.Fechaemi.MinimumWidth = 6
        Me.Fechaemi.Name = "Fechaemi"
        Me.Fechaemi.ReadOnly = True
        Me.Fechaemi.Width = 120
        '
        'NroVenta
        '
        Me.NroVenta.DataPropertyName = "Ven_id"
        Me.NroVenta.HeaderText = "NroVenta"
        Me.NroVenta.MinimumWidth = 6
        Me.NroVenta.Name = "NroVenta"
        Me.NroVenta.ReadOnly = True
        Me.NroVenta.Width = 80
        '
        'Fechafacturacion
        '
        Me.Fechafacturacion.DataPropertyName = "FechaFact"
        Me.Fechafacturacion.HeaderText = "FechaFacturacion"
        Me.Fechafacturacion.MinimumWidth = 6
        Me.Fechafacturacion.Name = "Fechafacturacion"
        Me.Fechafacturacion.ReadOnly = True
        Me.Fechafacturacion.Width = 120
        '
        'NroSerie
        '
        Me.NroSerie.DataPropertyName = "Seriedoc"
        Me.NroSerie.HeaderText = "Serie Doc"
        Me.NroSerie.MinimumWidth = 6
        Me.NroSerie.Name = "NroSerie"
        Me.NroSerie.ReadOnly = True
        Me.NroSerie.Width = 125
        '
        'NumeroDoc
        '
        Me.NumeroDoc.DataPropertyName = "NumDoc"
        Me.NumeroDoc.HeaderText = "Numero Correlativo"
        Me.NumeroDoc.MinimumWidth = 6
        Me.NumeroDoc.Name = "NumeroDoc"
        Me.NumeroDoc.ReadOnly = True
        Me.NumeroDoc.Width = 120
        '
        'MontoFact
        '
        Me.MontoFact.DataPropertyName = "Total"
        Me.MontoFact.HeaderText = "Monto"
        Me.MontoFact.MinimumWidth = 6
        Me.MontoFact.Name = "MontoFact"
        Me.MontoFact.ReadOnly = True
        Me.MontoFact.Width = 125
        '
        'nroruc
        '
        Me.nroruc.DataPropertyName = "RucCli"
        Me.nroruc.HeaderText = "Ruc de Cliente"
        Me.nroruc.MinimumWidth = 2
        Me.nroruc.Name = "nroruc"
        Me.nroruc.ReadOnly = True
        Me.nroruc.Width = 2
        '
        'Clientenom
        '
        Me.Clientenom.DataPropertyName = "Cliente"
        Me.Clientenom.HeaderText = "Cliente"
        Me.Clientenom.MinimumWidth = 6
        Me.Clientenom.Name = "Clientenom"
        Me.Clientenom.ReadOnly = True
        Me.Clientenom.Width = 125
        '
        'EstadoDoc
        '
        Me.EstadoDoc.DataPropertyName = "Estado"
        Me.EstadoDoc.HeaderText = "Estado"
        Me.EstadoDoc.MinimumWidth = 6
        Me.EstadoDoc.Name = "EstadoDoc"
        Me.EstadoDoc.ReadOnly = True
        Me.EstadoDoc.Width = 120
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(1203, 34)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(100, 36)
        Me.btncerrar.TabIndex = 8
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'btnCrearNotaCredito
        '
        Me.btnCrearNotaCredito.Location = New System.Drawing.Point(996, 34)
        Me.btnCrearNotaCredito.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCrearNotaCredito.Name = "btnCrearNotaCredito"
        Me.btnCrearNotaCredito.Size = New System.Drawing.Size(164, 37)
        Me.btnCrearNotaCredito.TabIndex = 7
        Me.btnCrearNotaCredito.Text = "Crear Nota de Credito"
        Me.btnCrearNotaCredito.UseVisualStyleBackColor = True
        '
        'btnconsultar
        '
        Me.btnconsultar.Location = New System.Drawing.Point(879, 33)
        Me.btnconsultar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnconsultar.Name = "btnconsultar"
        Me.btnconsultar.Size = New System.Drawing.Size(109, 37)
        Me.btnconsultar.TabIndex = 6
        Me.btnconsultar.Text = "Consultar Doc"
        Me.btnconsultar.UseVisualStyleBackColor = True
        '
        'Dtfecha2
        '
        Me.Dtfecha2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dtfecha2.Location = New System.Drawing.Point(267, 42)
        Me.Dtfecha2.Margin = New System.Windows.Forms.Padding(4)
        Me.Dtfecha2.Name = "Dtfecha2"
        Me.Dtfecha2.Size = New System.Drawing.Size(139, 22)
        Me.Dtfecha2.TabIndex = 5
        '
        'Dtfecha1
        '
        Me.Dtfecha1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dtfecha1.Location = New System.Drawing.Point(267, 17)
        Me.Dtfecha1.Margin = New System.Windows.Forms.Padding(4)
        Me.Dtfecha1.Name = "Dtfecha1"
        Me.Dtfecha1.Size = New System.Drawing.Size(139, 22)
        Me.Dtfecha1.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(90, 407)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(364, 25)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "NOTAS DE CREDITO GENERADAS"
        '
        'dgsunat
        '
        Me.dgsunat.AllowUserToAddRows = False
        Me.dgsunat.AllowUserToDeleteRows = False
        Me.dgsunat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgsunat.Location = New System.Drawing.Point(291, 533)
        Me.dgsunat.Margin = New System.Windows.Forms.Padding(4)
        Me.dgsunat.Name = "dgsunat"
        Me.dgsunat.ReadOnly = True
        Me.dgsunat.RowHeadersWidth = 51
        Me.dgsunat.Size = New System.Drawing.Size(817, 160)
        Me.dgsunat.TabIndex = 11
        '
        'optbol
        '
        Me.optbol.AutoSize = True
        Me.optbol.Location = New System.Drawing.Point(8, 43)
        Me.optbol.Margin = New System.Windows.Forms.Padding(4)
        Me.optbol.Name = "optbol"
        Me.optbol.Size = New System.Drawing.Size(74, 20)
        Me.optbol.TabIndex = 3
        Me.optbol.Text = "Boletas"
        Me.optbol.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(165, 44)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Fecha Fin:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(165, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fecha Ini :"
        '
        'btnenviarsunat
        '
        Me.btnenviarsunat.Location = New System.Drawing.Point(1342, 301)
        Me.btnenviarsunat.Margin = New System.Windows.Forms.Padding(4)
        Me.btnenviarsunat.Name = "btnenviarsunat"
        Me.btnenviarsunat.Size = New System.Drawing.Size(65, 34)
        Me.btnenviarsunat.TabIndex = 10
        Me.btnenviarsunat.Text = "Enviar Sunat"
        Me.btnenviarsunat.UseVisualStyleBackColor = True
        '
        'GridDocs
        '
        Me.GridDocs.AllowUserToAddRows = False
        Me.GridDocs.AllowUserToDeleteRows = False
        Me.GridDocs.AllowUserToOrderColumns = True
        Me.GridDocs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDocs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NVenta, Me.Fecha, Me.Documento, Me.Serie, Me.Numero, Me.Monto, Me.Ruc, Me.Cliente, Me.Estado})
        Me.GridDocs.Location = New System.Drawing.Point(4, 84)
        Me.GridDocs.Margin = New System.Windows.Forms.Padding(4)
        Me.GridDocs.Name = "GridDocs"
        Me.GridDocs.ReadOnly = True
        Me.GridDocs.RowHeadersVisible = False
        Me.GridDocs.RowHeadersWidth = 51
        Me.GridDocs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDocs.Size = New System.Drawing.Size(1311, 314)
        Me.GridDocs.TabIndex = 6
        '
        'NVenta
        '
        Me.NVenta.DataPropertyName = "ID"
        Me.NVenta.HeaderText = "NºVenta"
        Me.NVenta.MinimumWidth = 6
        Me.NVenta.Name = "NVenta"
        Me.NVenta.ReadOnly = True
        Me.NVenta.Width = 60
        '
        'Fecha
        '
        Me.Fecha.DataPropertyName = "Fecha"
        Me.Fecha.HeaderText = "FechaVenta"
        Me.Fecha.MinimumWidth = 6
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.Width = 125
        '
        'Documento
        '
        Me.Documento.DataPropertyName = "Documento"
        Me.Documento.HeaderText = "Documento"
        Me.Documento.MinimumWidth = 6
        Me.Documento.Name = "Documento"
        Me.Documento.ReadOnly = True
        Me.Documento.Width = 125
        '
        'Serie
        '
        Me.Serie.DataPropertyName = "Serie"
        Me.Serie.HeaderText = "Serie"
        Me.Serie.MinimumWidth = 6
        Me.Serie.Name = "Serie"
        Me.Serie.ReadOnly = True
        Me.Serie.Width = 60
        '
        'Numero
        '
        Me.Numero.DataPropertyName = "numdoc"
        Me.Numero.HeaderText = "NumeroDoc"
        Me.Numero.MinimumWidth = 6
        Me.Numero.Name = "Numero"
        Me.Numero.ReadOnly = True
        Me.Numero.Width = 125
        '
        'Monto
        '
        Me.Monto.DataPropertyName = "Monto"
        Me.Monto.HeaderText = "Monto"
        Me.Monto.MinimumWidth = 6
        Me.Monto.Name = "Monto"
        Me.Monto.ReadOnly = True
        Me.Monto.Width = 70
        '
        'Ruc
        '
        Me.Ruc.DataPropertyName = "Ruc"
        Me.Ruc.HeaderText = "RUC"
        Me.Ruc.MinimumWidth = 6
        Me.Ruc.Name = "Ruc"
        Me.Ruc.ReadOnly = True
        Me.Ruc.Width = 90
        '
        'Cliente
        '
        Me.Cliente.DataPropertyName = "Cliente"
        Me.Cliente.HeaderText = "Cliente"
        Me.Cliente.MinimumWidth = 6
        Me.Cliente.Name = "Cliente"
        Me.Cliente.ReadOnly = True
        Me.Cliente.Width = 260
        '
        'Estado
        '
        Me.Estado.DataPropertyName = "Estado"
        Me.Estado.HeaderText = "Estado"
        Me.Estado.MinimumWidth = 6
        Me.Estado.Name = "Estado"
        Me.Estado.ReadOnly = True
        Me.Estado.Width = 125
        '
        'optfact
        '
        Me.optfact.AutoSize = True
        Me.optfact.Checked = True
        Me.optfact.Location = New System.Drawing.Point(8, 14)
        Me.optfact.Margin = New System.Windows.Forms.Padding(4)
        Me.optfact.Name = "optfact"
        Me.optfact.Size = New System.Drawing.Size(80, 20)
        Me.optfact.TabIndex = 2
        Me.optfact.TabStop = True
        Me.optfact.Text = "Facturas"
        Me.optfact.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtven_id)
        Me.GroupBox1.Controls.Add(Me.btncerrar)
        Me.GroupBox1.Controls.Add(Me.btnCrearNotaCredito)
        Me.GroupBox1.Controls.Add(Me.btnconsultar)
        Me.GroupBox1.Controls.Add(Me.Dtfecha2)
        Me.GroupBox1.Controls.Add(Me.Dtfecha1)
        Me.GroupBox1.Controls.Add(Me.optbol)
        Me.GroupBox1.Controls.Add(Me.optfact)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1311, 78)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(433, 25)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Nro de Venta"
        '
        'txtven_id
        '
        Me.txtven_id.Location = New System.Drawing.Point(433, 42)
        Me.txtven_id.Margin = New System.Windows.Forms.Padding(4)
        Me.txtven_id.Name = "txtven_id"
        Me.txtven_id.Size = New System.Drawing.Size(192, 22)
        Me.txtven_id.TabIndex = 9
        '
        'btnenvionubefact
        '
        Me.btnenvionubefact.Location = New System.Drawing.Point(1158, 405)
        Me.btnenvionubefact.Name = "btnenvionubefact"
        Me.btnenvionubefact.Size = New System.Drawing.Size(130, 35)
        Me.btnenvionubefact.TabIndex = 12
        Me.btnenvionubefact.Text = "Enviar a Sunat"
        Me.btnenvionubefact.UseVisualStyleBackColor = True
        '
        'dgsunatitems
        '
        Me.dgsunatitems.AllowUserToAddRows = False
        Me.dgsunatitems.AllowUserToDeleteRows = False
        Me.dgsunatitems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgsunatitems.Location = New System.Drawing.Point(1342, 498)
        Me.dgsunatitems.Name = "dgsunatitems"
        Me.dgsunatitems.ReadOnly = True
        Me.dgsunatitems.RowHeadersWidth = 51
        Me.dgsunatitems.RowTemplate.Height = 24
        Me.dgsunatitems.Size = New System.Drawing.Size(240, 150)
        Me.dgsunatitems.TabIndex = 13
        '
        'lblmensaje
        '
        Me.lblmensaje.Location = New System.Drawing.Point(472, 405)
        Me.lblmensaje.Name = "lblmensaje"
        Me.lblmensaje.Size = New System.Drawing.Size(680, 35)
        Me.lblmensaje.TabIndex = 14
        Me.lblmensaje.Text = "xx"
        '
        'BtnVerNC
        '
        Me.BtnVerNC.Location = New System.Drawing.Point(4, 405)
        Me.BtnVerNC.Name = "BtnVerNC"
        Me.BtnVerNC.Size = New System.Drawing.Size(75, 32)
        Me.BtnVerNC.TabIndex = 15
        Me.BtnVerNC.Text = "Ver"
        Me.BtnVerNC.UseVisualStyleBackColor = True
        '
        'FrmNotaCredito
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightYellow
        Me.ClientSize = New System.Drawing.Size(1324, 748)
        Me.Controls.Add(Me.BtnVerNC)
        Me.Controls.Add(Me.lblmensaje)
        Me.Controls.Add(Me.dgsunatitems)
        Me.Controls.Add(Me.btnenvionubefact)
        Me.Controls.Add(Me.GridAnulados)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dgsunat)
        Me.Controls.Add(Me.btnenviarsunat)
        Me.Controls.Add(Me.GridDocs)
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmNotaCredito"
        Me.Text = "FrmNotaCredito"
        CType(Me.GridAnulados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgsunat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgsunatitems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridAnulados As DataGridView
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnCrearNotaCredito As Button
    Friend WithEvents btnconsultar As Button
    Friend WithEvents Dtfecha2 As DateTimePicker
    Friend WithEvents Dtfecha1 As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents dgsunat As DataGridView
    Friend WithEvents optbol As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents btnenviarsunat As Button
    Friend WithEvents GridDocs As DataGridView
    Friend WithEvents optfact As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents NVenta As DataGridViewTextBoxColumn
    Friend WithEvents Fecha As DataGridViewTextBoxColumn
    Friend WithEvents Documento As DataGridViewTextBoxColumn
    Friend WithEvents Serie As DataGridViewTextBoxColumn
    Friend WithEvents Numero As DataGridViewTextBoxColumn
    Friend WithEvents Monto As DataGridViewTextBoxColumn
    Friend WithEvents Ruc As DataGridViewTextBoxColumn
    Friend WithEvents Cliente As DataGridViewTextBoxColumn
    Friend WithEvents Estado As DataGridViewTextBoxColumn
    Friend WithEvents Label4 As Label
    Friend WithEvents txtven_id As TextBox
    Friend WithEvents nc_id As DataGridViewTextBoxColumn
    Friend WithEvents SerieNC As DataGridViewTextBoxColumn
    Friend WithEvents NumNC As DataGridViewTextBoxColumn
    Friend WithEvents Fechaemi As DataGridViewTextBoxColumn
    Friend WithEvents NroVenta As DataGridViewTextBoxColumn
    Friend WithEvents Fechafacturacion As DataGridViewTextBoxColumn
    Friend WithEvents NroSerie As DataGridViewTextBoxColumn
    Friend WithEvents NumeroDoc As DataGridViewTextBoxColumn
    Friend WithEvents MontoFact As DataGridViewTextBoxColumn
    Friend WithEvents nroruc As DataGridViewTextBoxColumn
    Friend WithEvents Clientenom As DataGridViewTextBoxColumn
    Friend WithEvents EstadoDoc As DataGridViewTextBoxColumn
    Friend WithEvents btnenvionubefact As Button
    Friend WithEvents dgsunatitems As DataGridView
    Friend WithEvents lblmensaje As Label
    Friend WithEvents BtnVerNC As Button
End Class
