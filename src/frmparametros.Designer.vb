<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmparametros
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtprof = New System.Windows.Forms.TextBox()
        Me.txtguia = New System.Windows.Forms.TextBox()
        Me.txtbol = New System.Windows.Forms.TextBox()
        Me.cboimpprof = New System.Windows.Forms.ComboBox()
        Me.cboimpguia = New System.Windows.Forms.ComboBox()
        Me.cboimpBoleta = New System.Windows.Forms.ComboBox()
        Me.txtfact = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboimpFact = New System.Windows.Forms.ComboBox()
        Me.chkproforma = New System.Windows.Forms.CheckBox()
        Me.chkguia = New System.Windows.Forms.CheckBox()
        Me.chkboleta = New System.Windows.Forms.CheckBox()
        Me.chkfactura = New System.Windows.Forms.CheckBox()
        Me.cmdguardar = New System.Windows.Forms.Button()
        Me.cmdcancelar = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.txtprof)
        Me.GroupBox1.Controls.Add(Me.txtguia)
        Me.GroupBox1.Controls.Add(Me.txtbol)
        Me.GroupBox1.Controls.Add(Me.cboimpprof)
        Me.GroupBox1.Controls.Add(Me.cboimpguia)
        Me.GroupBox1.Controls.Add(Me.cboimpBoleta)
        Me.GroupBox1.Controls.Add(Me.txtfact)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboimpFact)
        Me.GroupBox1.Controls.Add(Me.chkproforma)
        Me.GroupBox1.Controls.Add(Me.chkguia)
        Me.GroupBox1.Controls.Add(Me.chkboleta)
        Me.GroupBox1.Controls.Add(Me.chkfactura)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(461, 136)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(24, 31)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(424, 2)
        Me.Panel1.TabIndex = 15
        '
        'txtprof
        '
        Me.txtprof.Location = New System.Drawing.Point(369, 110)
        Me.txtprof.Name = "txtprof"
        Me.txtprof.Size = New System.Drawing.Size(78, 20)
        Me.txtprof.TabIndex = 14
        '
        'txtguia
        '
        Me.txtguia.Location = New System.Drawing.Point(369, 87)
        Me.txtguia.Name = "txtguia"
        Me.txtguia.Size = New System.Drawing.Size(78, 20)
        Me.txtguia.TabIndex = 13
        '
        'txtbol
        '
        Me.txtbol.Location = New System.Drawing.Point(369, 60)
        Me.txtbol.Name = "txtbol"
        Me.txtbol.Size = New System.Drawing.Size(78, 20)
        Me.txtbol.TabIndex = 12
        '
        'cboimpprof
        '
        Me.cboimpprof.FormattingEnabled = True
        Me.cboimpprof.Location = New System.Drawing.Point(156, 110)
        Me.cboimpprof.Name = "cboimpprof"
        Me.cboimpprof.Size = New System.Drawing.Size(206, 21)
        Me.cboimpprof.TabIndex = 11
        '
        'cboimpguia
        '
        Me.cboimpguia.FormattingEnabled = True
        Me.cboimpguia.Location = New System.Drawing.Point(156, 85)
        Me.cboimpguia.Name = "cboimpguia"
        Me.cboimpguia.Size = New System.Drawing.Size(206, 21)
        Me.cboimpguia.TabIndex = 10
        '
        'cboimpBoleta
        '
        Me.cboimpBoleta.FormattingEnabled = True
        Me.cboimpBoleta.Location = New System.Drawing.Point(156, 60)
        Me.cboimpBoleta.Name = "cboimpBoleta"
        Me.cboimpBoleta.Size = New System.Drawing.Size(206, 21)
        Me.cboimpBoleta.TabIndex = 9
        '
        'txtfact
        '
        Me.txtfact.Location = New System.Drawing.Point(368, 35)
        Me.txtfact.Name = "txtfact"
        Me.txtfact.Size = New System.Drawing.Size(79, 20)
        Me.txtfact.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(365, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Series"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(156, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Impresoras"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Documentos"
        '
        'cboimpFact
        '
        Me.cboimpFact.FormattingEnabled = True
        Me.cboimpFact.Location = New System.Drawing.Point(156, 36)
        Me.cboimpFact.Name = "cboimpFact"
        Me.cboimpFact.Size = New System.Drawing.Size(206, 21)
        Me.cboimpFact.TabIndex = 4
        '
        'chkproforma
        '
        Me.chkproforma.AutoSize = True
        Me.chkproforma.Location = New System.Drawing.Point(24, 108)
        Me.chkproforma.Name = "chkproforma"
        Me.chkproforma.Size = New System.Drawing.Size(119, 17)
        Me.chkproforma.TabIndex = 3
        Me.chkproforma.Text = "Preoforma de venta"
        Me.chkproforma.UseVisualStyleBackColor = True
        '
        'chkguia
        '
        Me.chkguia.AutoSize = True
        Me.chkguia.Location = New System.Drawing.Point(24, 84)
        Me.chkguia.Name = "chkguia"
        Me.chkguia.Size = New System.Drawing.Size(104, 17)
        Me.chkguia.TabIndex = 2
        Me.chkguia.Text = "Guia de remisión"
        Me.chkguia.UseVisualStyleBackColor = True
        '
        'chkboleta
        '
        Me.chkboleta.AutoSize = True
        Me.chkboleta.Location = New System.Drawing.Point(24, 60)
        Me.chkboleta.Name = "chkboleta"
        Me.chkboleta.Size = New System.Drawing.Size(101, 17)
        Me.chkboleta.TabIndex = 1
        Me.chkboleta.Text = "Boleta de venta"
        Me.chkboleta.UseVisualStyleBackColor = True
        '
        'chkfactura
        '
        Me.chkfactura.AutoSize = True
        Me.chkfactura.Location = New System.Drawing.Point(24, 36)
        Me.chkfactura.Name = "chkfactura"
        Me.chkfactura.Size = New System.Drawing.Size(107, 17)
        Me.chkfactura.TabIndex = 0
        Me.chkfactura.Text = "Factura de venta"
        Me.chkfactura.UseVisualStyleBackColor = True
        '
        'cmdguardar
        '
        Me.cmdguardar.Location = New System.Drawing.Point(311, 142)
        Me.cmdguardar.Name = "cmdguardar"
        Me.cmdguardar.Size = New System.Drawing.Size(75, 23)
        Me.cmdguardar.TabIndex = 1
        Me.cmdguardar.Text = "Guardar"
        Me.cmdguardar.UseVisualStyleBackColor = True
        '
        'cmdcancelar
        '
        Me.cmdcancelar.Location = New System.Drawing.Point(392, 142)
        Me.cmdcancelar.Name = "cmdcancelar"
        Me.cmdcancelar.Size = New System.Drawing.Size(75, 23)
        Me.cmdcancelar.TabIndex = 2
        Me.cmdcancelar.Text = "Cancelar"
        Me.cmdcancelar.UseVisualStyleBackColor = True
        '
        'parametros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(479, 176)
        Me.Controls.Add(Me.cmdcancelar)
        Me.Controls.Add(Me.cmdguardar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "parametros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parametros de Inicio"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents chkproforma As CheckBox
    Friend WithEvents chkguia As CheckBox
    Friend WithEvents chkboleta As CheckBox
    Friend WithEvents chkfactura As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents txtprof As TextBox
    Friend WithEvents txtguia As TextBox
    Friend WithEvents txtbol As TextBox
    Friend WithEvents cboimpprof As ComboBox
    Friend WithEvents cboimpguia As ComboBox
    Friend WithEvents cboimpBoleta As ComboBox
    Friend WithEvents txtfact As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cboimpFact As ComboBox
    Friend WithEvents cmdguardar As Button
    Friend WithEvents cmdcancelar As Button
End Class
