<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFacturacionSUNAT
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
        Me.GridDocs = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optNC = New System.Windows.Forms.RadioButton()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btndardebaja = New System.Windows.Forms.Button()
        Me.btnconsultar = New System.Windows.Forms.Button()
        Me.Dtfecha2 = New System.Windows.Forms.DateTimePicker()
        Me.Dtfecha1 = New System.Windows.Forms.DateTimePicker()
        Me.optbol = New System.Windows.Forms.RadioButton()
        Me.optfact = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GridAnulados = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnenviarsunat = New System.Windows.Forms.Button()
        Me.dgsunat = New System.Windows.Forms.DataGridView()
        Me.LblMensaje = New System.Windows.Forms.Label()
        CType(Me.GridDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridAnulados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgsunat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridDocs
        '
        Me.GridDocs.AllowUserToAddRows = False
        Me.GridDocs.AllowUserToDeleteRows = False
        Me.GridDocs.AllowUserToOrderColumns = True
        Me.GridDocs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDocs.Location = New System.Drawing.Point(4, 89)
        Me.GridDocs.Margin = New System.Windows.Forms.Padding(4)
        Me.GridDocs.Name = "GridDocs"
        Me.GridDocs.ReadOnly = True
        Me.GridDocs.RowHeadersVisible = False
        Me.GridDocs.RowHeadersWidth = 51
        Me.GridDocs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDocs.Size = New System.Drawing.Size(1311, 314)
        Me.GridDocs.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optNC)
        Me.GroupBox1.Controls.Add(Me.btncerrar)
        Me.GroupBox1.Controls.Add(Me.btndardebaja)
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
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'optNC
        '
        Me.optNC.AutoSize = True
        Me.optNC.Location = New System.Drawing.Point(24, 57)
        Me.optNC.Name = "optNC"
        Me.optNC.Size = New System.Drawing.Size(120, 20)
        Me.optNC.TabIndex = 9
        Me.optNC.TabStop = True
        Me.optNC.Text = "Nota de credito"
        Me.optNC.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(1203, 25)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(100, 36)
        Me.btncerrar.TabIndex = 8
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'btndardebaja
        '
        Me.btndardebaja.Location = New System.Drawing.Point(777, 27)
        Me.btndardebaja.Margin = New System.Windows.Forms.Padding(4)
        Me.btndardebaja.Name = "btndardebaja"
        Me.btndardebaja.Size = New System.Drawing.Size(112, 37)
        Me.btndardebaja.TabIndex = 7
        Me.btndardebaja.Text = "Dar de baja"
        Me.btndardebaja.UseVisualStyleBackColor = True
        '
        'btnconsultar
        '
        Me.btnconsultar.Location = New System.Drawing.Point(634, 27)
        Me.btnconsultar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnconsultar.Name = "btnconsultar"
        Me.btnconsultar.Size = New System.Drawing.Size(100, 37)
        Me.btnconsultar.TabIndex = 6
        Me.btnconsultar.Text = "Consultar"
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
        'optbol
        '
        Me.optbol.AutoSize = True
        Me.optbol.Location = New System.Drawing.Point(24, 33)
        Me.optbol.Margin = New System.Windows.Forms.Padding(4)
        Me.optbol.Name = "optbol"
        Me.optbol.Size = New System.Drawing.Size(74, 20)
        Me.optbol.TabIndex = 3
        Me.optbol.Text = "Boletas"
        Me.optbol.UseVisualStyleBackColor = True
        '
        'optfact
        '
        Me.optfact.AutoSize = True
        Me.optfact.Checked = True
        Me.optfact.Location = New System.Drawing.Point(24, 13)
        Me.optfact.Margin = New System.Windows.Forms.Padding(4)
        Me.optfact.Name = "optfact"
        Me.optfact.Size = New System.Drawing.Size(80, 20)
        Me.optfact.TabIndex = 2
        Me.optfact.TabStop = True
        Me.optfact.Text = "Facturas"
        Me.optfact.UseVisualStyleBackColor = True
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
        'GridAnulados
        '
        Me.GridAnulados.AllowUserToAddRows = False
        Me.GridAnulados.AllowUserToDeleteRows = False
        Me.GridAnulados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAnulados.Location = New System.Drawing.Point(4, 443)
        Me.GridAnulados.Margin = New System.Windows.Forms.Padding(4)
        Me.GridAnulados.Name = "GridAnulados"
        Me.GridAnulados.ReadOnly = True
        Me.GridAnulados.RowHeadersVisible = False
        Me.GridAnulados.RowHeadersWidth = 51
        Me.GridAnulados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridAnulados.Size = New System.Drawing.Size(1311, 272)
        Me.GridAnulados.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(0, 423)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(254, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "FACTURAS ANULADAS EL DIA DE HOY"
        '
        'btnenviarsunat
        '
        Me.btnenviarsunat.Location = New System.Drawing.Point(1180, 410)
        Me.btnenviarsunat.Margin = New System.Windows.Forms.Padding(4)
        Me.btnenviarsunat.Name = "btnenviarsunat"
        Me.btnenviarsunat.Size = New System.Drawing.Size(101, 30)
        Me.btnenviarsunat.TabIndex = 4
        Me.btnenviarsunat.Text = "Enviar Sunat"
        Me.btnenviarsunat.UseVisualStyleBackColor = True
        '
        'dgsunat
        '
        Me.dgsunat.AllowUserToAddRows = False
        Me.dgsunat.AllowUserToDeleteRows = False
        Me.dgsunat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgsunat.Location = New System.Drawing.Point(1331, 505)
        Me.dgsunat.Margin = New System.Windows.Forms.Padding(4)
        Me.dgsunat.Name = "dgsunat"
        Me.dgsunat.ReadOnly = True
        Me.dgsunat.RowHeadersWidth = 51
        Me.dgsunat.Size = New System.Drawing.Size(133, 62)
        Me.dgsunat.TabIndex = 5
        '
        'LblMensaje
        '
        Me.LblMensaje.AutoSize = True
        Me.LblMensaje.Location = New System.Drawing.Point(368, 420)
        Me.LblMensaje.Name = "LblMensaje"
        Me.LblMensaje.Size = New System.Drawing.Size(14, 16)
        Me.LblMensaje.TabIndex = 6
        Me.LblMensaje.Text = "0"
        '
        'FrmFacturacionSUNAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1331, 735)
        Me.Controls.Add(Me.LblMensaje)
        Me.Controls.Add(Me.dgsunat)
        Me.Controls.Add(Me.btnenviarsunat)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GridAnulados)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GridDocs)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmFacturacionSUNAT"
        Me.Text = "ANULACION DE DOCUMENTOS"
        CType(Me.GridDocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GridAnulados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgsunat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridDocs As DataGridView
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Dtfecha2 As DateTimePicker
    Friend WithEvents Dtfecha1 As DateTimePicker
    Friend WithEvents optbol As RadioButton
    Friend WithEvents optfact As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents btnconsultar As Button
    Friend WithEvents GridAnulados As DataGridView
    Friend WithEvents Label3 As Label
    Friend WithEvents btndardebaja As Button
    Friend WithEvents btnenviarsunat As Button
    Friend WithEvents dgsunat As DataGridView
    Friend WithEvents btncerrar As Button
    Friend WithEvents optNC As RadioButton
    Friend WithEvents LblMensaje As Label
End Class
