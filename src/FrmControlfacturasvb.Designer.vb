<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmControlfacturasvb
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
    Me.DataGridView1 = New System.Windows.Forms.DataGridView()
    Me.btnConsultar = New System.Windows.Forms.Button()
    Me.btncerrar = New System.Windows.Forms.Button()
    Me.dtfecha1 = New System.Windows.Forms.DateTimePicker()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.BtnCorregir = New System.Windows.Forms.Button()
    Me.btnAnulados = New System.Windows.Forms.Button()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.cboserie = New System.Windows.Forms.ComboBox()
    Me.chkSerie = New System.Windows.Forms.CheckBox()
    Me.dtfecha2 = New System.Windows.Forms.DateTimePicker()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.btnexportar = New System.Windows.Forms.Button()
    CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'DataGridView1
    '
    Me.DataGridView1.AllowUserToAddRows = False
    Me.DataGridView1.AllowUserToDeleteRows = False
    Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.DataGridView1.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.DataGridView1.Location = New System.Drawing.Point(12, 110)
    Me.DataGridView1.Name = "DataGridView1"
    Me.DataGridView1.ReadOnly = True
    Me.DataGridView1.RowHeadersVisible = False
    Me.DataGridView1.RowHeadersWidth = 51
    Me.DataGridView1.RowTemplate.Height = 24
    Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.DataGridView1.Size = New System.Drawing.Size(1368, 558)
    Me.DataGridView1.TabIndex = 0
    '
    'btnConsultar
    '
    Me.btnConsultar.Location = New System.Drawing.Point(612, 12)
    Me.btnConsultar.Name = "btnConsultar"
    Me.btnConsultar.Size = New System.Drawing.Size(129, 56)
    Me.btnConsultar.TabIndex = 1
    Me.btnConsultar.Text = "Consultar Errores"
    Me.btnConsultar.UseVisualStyleBackColor = True
    '
    'btncerrar
    '
    Me.btncerrar.BackColor = System.Drawing.Color.Red
    Me.btncerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btncerrar.Location = New System.Drawing.Point(1254, 27)
    Me.btncerrar.Name = "btncerrar"
    Me.btncerrar.Size = New System.Drawing.Size(109, 50)
    Me.btncerrar.TabIndex = 2
    Me.btncerrar.Text = "Cerrar"
    Me.btncerrar.UseVisualStyleBackColor = False
    '
    'dtfecha1
    '
    Me.dtfecha1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtfecha1.Location = New System.Drawing.Point(2, 31)
    Me.dtfecha1.Name = "dtfecha1"
    Me.dtfecha1.Size = New System.Drawing.Size(122, 24)
    Me.dtfecha1.TabIndex = 3
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(4, 12)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(112, 18)
    Me.Label1.TabIndex = 4
    Me.Label1.Text = "Fecha Inicial :"
    '
    'BtnCorregir
    '
    Me.BtnCorregir.Location = New System.Drawing.Point(867, 13)
    Me.BtnCorregir.Name = "BtnCorregir"
    Me.BtnCorregir.Size = New System.Drawing.Size(137, 54)
    Me.BtnCorregir.TabIndex = 5
    Me.BtnCorregir.Text = "Corregir Enviar"
    Me.BtnCorregir.UseVisualStyleBackColor = True
    '
    'btnAnulados
    '
    Me.btnAnulados.Location = New System.Drawing.Point(483, 13)
    Me.btnAnulados.Name = "btnAnulados"
    Me.btnAnulados.Size = New System.Drawing.Size(123, 54)
    Me.btnAnulados.TabIndex = 6
    Me.btnAnulados.Text = "Anulados"
    Me.btnAnulados.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.btnexportar)
    Me.GroupBox1.Controls.Add(Me.Button1)
    Me.GroupBox1.Controls.Add(Me.cboserie)
    Me.GroupBox1.Controls.Add(Me.chkSerie)
    Me.GroupBox1.Controls.Add(Me.dtfecha2)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Controls.Add(Me.BtnCorregir)
    Me.GroupBox1.Controls.Add(Me.btnAnulados)
    Me.GroupBox1.Controls.Add(Me.dtfecha1)
    Me.GroupBox1.Controls.Add(Me.btnConsultar)
    Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox1.Location = New System.Drawing.Point(5, 31)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(1197, 73)
    Me.GroupBox1.TabIndex = 7
    Me.GroupBox1.TabStop = False
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(747, 13)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(114, 55)
    Me.Button1.TabIndex = 11
    Me.Button1.Text = "Correlativo"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'cboserie
    '
    Me.cboserie.FormattingEnabled = True
    Me.cboserie.Location = New System.Drawing.Point(300, 37)
    Me.cboserie.Name = "cboserie"
    Me.cboserie.Size = New System.Drawing.Size(150, 26)
    Me.cboserie.TabIndex = 10
    '
    'chkSerie
    '
    Me.chkSerie.AutoSize = True
    Me.chkSerie.Location = New System.Drawing.Point(300, 11)
    Me.chkSerie.Name = "chkSerie"
    Me.chkSerie.Size = New System.Drawing.Size(155, 22)
    Me.chkSerie.TabIndex = 9
    Me.chkSerie.Text = "Todas las series"
    Me.chkSerie.UseVisualStyleBackColor = True
    '
    'dtfecha2
    '
    Me.dtfecha2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dtfecha2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtfecha2.Location = New System.Drawing.Point(138, 30)
    Me.dtfecha2.Name = "dtfecha2"
    Me.dtfecha2.Size = New System.Drawing.Size(134, 24)
    Me.dtfecha2.TabIndex = 8
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(134, 13)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(95, 18)
    Me.Label2.TabIndex = 7
    Me.Label2.Text = "Fecha Final"
    '
    'btnexportar
    '
    Me.btnexportar.Location = New System.Drawing.Point(1030, 13)
    Me.btnexportar.Name = "btnexportar"
    Me.btnexportar.Size = New System.Drawing.Size(161, 54)
    Me.btnexportar.TabIndex = 12
    Me.btnexportar.Text = "Exportar"
    Me.btnexportar.UseVisualStyleBackColor = True
    '
    'FrmControlfacturasvb
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1392, 680)
    Me.ControlBox = False
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.btncerrar)
    Me.Controls.Add(Me.DataGridView1)
    Me.Name = "FrmControlfacturasvb"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Control de Documentos electronicos"
    CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents btnConsultar As Button
    Friend WithEvents btncerrar As Button
    Friend WithEvents dtfecha1 As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents BtnCorregir As Button
    Friend WithEvents btnAnulados As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents dtfecha2 As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents cboserie As ComboBox
    Friend WithEvents chkSerie As CheckBox
    Friend WithEvents btnexportar As Button
End Class
