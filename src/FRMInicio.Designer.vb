<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMInicio
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboprinter1 = New System.Windows.Forms.ComboBox()
        Me.txtnumdocfac = New System.Windows.Forms.TextBox()
        Me.txtseriefac = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txttipocambio = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboprinter2 = New System.Windows.Forms.ComboBox()
        Me.txtnumdocbol = New System.Windows.Forms.TextBox()
        Me.txtseriebol = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtnumdocdlibre = New System.Windows.Forms.TextBox()
        Me.txtseriedlibre = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboprinter3 = New System.Windows.Forms.ComboBox()
        Me.txtnumdocvlibre = New System.Windows.Forms.TextBox()
        Me.txtserievlibre = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboprinter1)
        Me.GroupBox1.Controls.Add(Me.txtnumdocfac)
        Me.GroupBox1.Controls.Add(Me.txtseriefac)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(253, 122)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opciones de Factura"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Impresora Pred :"
        '
        'cboprinter1
        '
        Me.cboprinter1.FormattingEnabled = True
        Me.cboprinter1.Location = New System.Drawing.Point(96, 20)
        Me.cboprinter1.Name = "cboprinter1"
        Me.cboprinter1.Size = New System.Drawing.Size(134, 21)
        Me.cboprinter1.TabIndex = 5
        '
        'txtnumdocfac
        '
        Me.txtnumdocfac.Location = New System.Drawing.Point(94, 86)
        Me.txtnumdocfac.Name = "txtnumdocfac"
        Me.txtnumdocfac.Size = New System.Drawing.Size(134, 20)
        Me.txtnumdocfac.TabIndex = 4
        '
        'txtseriefac
        '
        Me.txtseriefac.Location = New System.Drawing.Point(96, 56)
        Me.txtseriefac.Name = "txtseriefac"
        Me.txtseriefac.Size = New System.Drawing.Size(134, 20)
        Me.txtseriefac.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Nro. Boleto :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nro. Serie :"
        '
        'txttipocambio
        '
        Me.txttipocambio.Location = New System.Drawing.Point(153, 9)
        Me.txttipocambio.Name = "txttipocambio"
        Me.txttipocambio.Size = New System.Drawing.Size(69, 20)
        Me.txttipocambio.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(53, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Tipo de cambio :"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.cboprinter2)
        Me.GroupBox2.Controls.Add(Me.txtnumdocbol)
        Me.GroupBox2.Controls.Add(Me.txtseriebol)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(263, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(245, 122)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Opciones de Ticket -Boletas"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Impresora Pred :"
        '
        'cboprinter2
        '
        Me.cboprinter2.FormattingEnabled = True
        Me.cboprinter2.Location = New System.Drawing.Point(94, 19)
        Me.cboprinter2.Name = "cboprinter2"
        Me.cboprinter2.Size = New System.Drawing.Size(128, 21)
        Me.cboprinter2.TabIndex = 5
        '
        'txtnumdocbol
        '
        Me.txtnumdocbol.Location = New System.Drawing.Point(94, 82)
        Me.txtnumdocbol.Name = "txtnumdocbol"
        Me.txtnumdocbol.Size = New System.Drawing.Size(127, 20)
        Me.txtnumdocbol.TabIndex = 4
        '
        'txtseriebol
        '
        Me.txtseriebol.Location = New System.Drawing.Point(95, 55)
        Me.txtseriebol.Name = "txtseriebol"
        Me.txtseriebol.Size = New System.Drawing.Size(126, 20)
        Me.txtseriebol.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Nro. Boleto :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(29, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Nro. Serie :"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox3.Controls.Add(Me.txtnumdocdlibre)
        Me.GroupBox3.Controls.Add(Me.txtseriedlibre)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(263, 131)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(245, 105)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Opciones de otros Documentos"
        '
        'txtnumdocdlibre
        '
        Me.txtnumdocdlibre.Location = New System.Drawing.Point(121, 71)
        Me.txtnumdocdlibre.Name = "txtnumdocdlibre"
        Me.txtnumdocdlibre.Size = New System.Drawing.Size(100, 20)
        Me.txtnumdocdlibre.TabIndex = 4
        '
        'txtseriedlibre
        '
        Me.txtseriedlibre.Location = New System.Drawing.Point(122, 45)
        Me.txtseriedlibre.Name = "txtseriedlibre"
        Me.txtseriedlibre.Size = New System.Drawing.Size(100, 20)
        Me.txtseriedlibre.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(47, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Nro. Boleto :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(53, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Nro. Serie :"
        '
        'btnguardar
        '
        Me.btnguardar.Location = New System.Drawing.Point(384, 244)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(123, 32)
        Me.btnguardar.TabIndex = 10
        Me.btnguardar.Text = "Grabar y Salir"
        Me.btnguardar.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.cboprinter3)
        Me.GroupBox4.Controls.Add(Me.txtnumdocvlibre)
        Me.GroupBox4.Controls.Add(Me.txtserievlibre)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 131)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(253, 105)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Opciones de Venta Libre"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(19, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Impresora Termica :"
        '
        'cboprinter3
        '
        Me.cboprinter3.FormattingEnabled = True
        Me.cboprinter3.Location = New System.Drawing.Point(122, 19)
        Me.cboprinter3.Name = "cboprinter3"
        Me.cboprinter3.Size = New System.Drawing.Size(121, 21)
        Me.cboprinter3.TabIndex = 5
        '
        'txtnumdocvlibre
        '
        Me.txtnumdocvlibre.Location = New System.Drawing.Point(122, 74)
        Me.txtnumdocvlibre.Name = "txtnumdocvlibre"
        Me.txtnumdocvlibre.Size = New System.Drawing.Size(121, 20)
        Me.txtnumdocvlibre.TabIndex = 4
        '
        'txtserievlibre
        '
        Me.txtserievlibre.Location = New System.Drawing.Point(122, 45)
        Me.txtserievlibre.Name = "txtserievlibre"
        Me.txtserievlibre.Size = New System.Drawing.Size(121, 20)
        Me.txtserievlibre.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(47, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Nro. Boleto :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(53, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Nro. Serie :"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox5.Controls.Add(Me.txttipocambio)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Location = New System.Drawing.Point(4, 242)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(245, 36)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        '
        'FRMInicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 299)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnguardar)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FRMInicio"
        Me.Text = "Parametros de inicio"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txttipocambio As System.Windows.Forms.TextBox
    Friend WithEvents txtnumdocfac As System.Windows.Forms.TextBox
    Friend WithEvents txtseriefac As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtnumdocbol As System.Windows.Forms.TextBox
    Friend WithEvents txtseriebol As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtnumdocdlibre As System.Windows.Forms.TextBox
    Friend WithEvents txtseriedlibre As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnguardar As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtnumdocvlibre As System.Windows.Forms.TextBox
    Friend WithEvents txtserievlibre As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboprinter1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboprinter2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboprinter3 As System.Windows.Forms.ComboBox
End Class
