<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMCobranzaVenta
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
        Me.btnfacturar = New System.Windows.Forms.Button()
        Me.txtruc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbodocnombre = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtserie = New System.Windows.Forms.TextBox()
        Me.btnconfirmar = New System.Windows.Forms.Button()
        Me.txtnumdoc = New System.Windows.Forms.TextBox()
        Me.txtven_id = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.txtvenmonto = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtfechapago = New System.Windows.Forms.TextBox()
        Me.txtdetallepago = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbofpagonombre = New System.Windows.Forms.ComboBox()
        Me.btncancelar = New System.Windows.Forms.Button()
        Me.btneliminar = New System.Windows.Forms.Button()
        Me.btncobro = New System.Windows.Forms.Button()
        Me.txtmonto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtestadopago = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnfacturar)
        Me.GroupBox1.Controls.Add(Me.txtruc)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cbodocnombre)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtserie)
        Me.GroupBox1.Controls.Add(Me.btnconfirmar)
        Me.GroupBox1.Controls.Add(Me.txtnumdoc)
        Me.GroupBox1.Controls.Add(Me.txtven_id)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Controls.Add(Me.txtvenmonto)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(257, 234)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'btnfacturar
        '
        Me.btnfacturar.Enabled = False
        Me.btnfacturar.Location = New System.Drawing.Point(6, 196)
        Me.btnfacturar.Name = "btnfacturar"
        Me.btnfacturar.Size = New System.Drawing.Size(75, 23)
        Me.btnfacturar.TabIndex = 26
        Me.btnfacturar.Text = "Facturar"
        Me.btnfacturar.UseVisualStyleBackColor = True
        '
        'txtruc
        '
        Me.txtruc.Location = New System.Drawing.Point(76, 54)
        Me.txtruc.Name = "txtruc"
        Me.txtruc.Size = New System.Drawing.Size(142, 20)
        Me.txtruc.TabIndex = 25
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "R.U.C. :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbodocnombre
        '
        Me.cbodocnombre.FormattingEnabled = True
        Me.cbodocnombre.Location = New System.Drawing.Point(76, 81)
        Me.cbodocnombre.Name = "cbodocnombre"
        Me.cbodocnombre.Size = New System.Drawing.Size(141, 21)
        Me.cbodocnombre.TabIndex = 23
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 140)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 13)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Nro Doc. :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(28, 110)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Serie :"
        '
        'txtserie
        '
        Me.txtserie.Location = New System.Drawing.Point(76, 108)
        Me.txtserie.Name = "txtserie"
        Me.txtserie.Size = New System.Drawing.Size(141, 20)
        Me.txtserie.TabIndex = 18
        '
        'btnconfirmar
        '
        Me.btnconfirmar.Location = New System.Drawing.Point(6, 166)
        Me.btnconfirmar.Name = "btnconfirmar"
        Me.btnconfirmar.Size = New System.Drawing.Size(75, 24)
        Me.btnconfirmar.TabIndex = 17
        Me.btnconfirmar.Text = "Correlativo"
        Me.btnconfirmar.UseVisualStyleBackColor = True
        '
        'txtnumdoc
        '
        Me.txtnumdoc.Location = New System.Drawing.Point(76, 134)
        Me.txtnumdoc.Name = "txtnumdoc"
        Me.txtnumdoc.Size = New System.Drawing.Size(141, 20)
        Me.txtnumdoc.TabIndex = 16
        '
        'txtven_id
        '
        Me.txtven_id.Location = New System.Drawing.Point(75, 28)
        Me.txtven_id.Name = "txtven_id"
        Me.txtven_id.Size = New System.Drawing.Size(142, 20)
        Me.txtven_id.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Tipo Doc. :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Venta Nro. :"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 9)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(88, 12)
        Me.DataGridView1.TabIndex = 0
        Me.DataGridView1.Visible = False
        '
        'txtvenmonto
        '
        Me.txtvenmonto.Font = New System.Drawing.Font("Arial", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvenmonto.Location = New System.Drawing.Point(87, 162)
        Me.txtvenmonto.Name = "txtvenmonto"
        Me.txtvenmonto.Size = New System.Drawing.Size(154, 57)
        Me.txtvenmonto.TabIndex = 9
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtfechapago)
        Me.GroupBox2.Controls.Add(Me.txtdetallepago)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cbofpagonombre)
        Me.GroupBox2.Controls.Add(Me.btncancelar)
        Me.GroupBox2.Controls.Add(Me.btneliminar)
        Me.GroupBox2.Controls.Add(Me.btncobro)
        Me.GroupBox2.Controls.Add(Me.txtmonto)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtestadopago)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(266, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(305, 234)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 163)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Fecha Actual :"
        '
        'txtfechapago
        '
        Me.txtfechapago.Location = New System.Drawing.Point(100, 160)
        Me.txtfechapago.Name = "txtfechapago"
        Me.txtfechapago.Size = New System.Drawing.Size(187, 20)
        Me.txtfechapago.TabIndex = 28
        '
        'txtdetallepago
        '
        Me.txtdetallepago.Location = New System.Drawing.Point(100, 131)
        Me.txtdetallepago.Name = "txtdetallepago"
        Me.txtdetallepago.Size = New System.Drawing.Size(187, 20)
        Me.txtdetallepago.TabIndex = 27
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Detalles de Pago :"
        '
        'cbofpagonombre
        '
        Me.cbofpagonombre.FormattingEnabled = True
        Me.cbofpagonombre.Location = New System.Drawing.Point(98, 55)
        Me.cbofpagonombre.Name = "cbofpagonombre"
        Me.cbofpagonombre.Size = New System.Drawing.Size(189, 21)
        Me.cbofpagonombre.TabIndex = 24
        '
        'btncancelar
        '
        Me.btncancelar.Location = New System.Drawing.Point(236, 186)
        Me.btncancelar.Name = "btncancelar"
        Me.btncancelar.Size = New System.Drawing.Size(51, 33)
        Me.btncancelar.TabIndex = 23
        Me.btncancelar.Text = "Cancelar"
        Me.btncancelar.UseVisualStyleBackColor = True
        '
        'btneliminar
        '
        Me.btneliminar.Location = New System.Drawing.Point(152, 188)
        Me.btneliminar.Name = "btneliminar"
        Me.btneliminar.Size = New System.Drawing.Size(78, 33)
        Me.btneliminar.TabIndex = 22
        Me.btneliminar.Text = "Eliminar Cob."
        Me.btneliminar.UseVisualStyleBackColor = True
        '
        'btncobro
        '
        Me.btncobro.Location = New System.Drawing.Point(13, 189)
        Me.btncobro.Name = "btncobro"
        Me.btncobro.Size = New System.Drawing.Size(133, 33)
        Me.btncobro.TabIndex = 21
        Me.btncobro.Text = "Generar Cobranza."
        Me.btncobro.UseVisualStyleBackColor = True
        '
        'txtmonto
        '
        Me.txtmonto.Location = New System.Drawing.Point(100, 103)
        Me.txtmonto.Name = "txtmonto"
        Me.txtmonto.Size = New System.Drawing.Size(187, 20)
        Me.txtmonto.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Monto Abonado :"
        '
        'txtestadopago
        '
        Me.txtestadopago.Location = New System.Drawing.Point(98, 23)
        Me.txtestadopago.Name = "txtestadopago"
        Me.txtestadopago.Size = New System.Drawing.Size(189, 20)
        Me.txtestadopago.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Forma de Pago :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Estado Pago :"
        '
        'FRMCobranzaVenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(574, 237)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FRMCobranzaVenta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CobranzaVenta"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents btncancelar As Button
    Friend WithEvents btneliminar As Button
    Friend WithEvents btncobro As Button
    Friend WithEvents txtmonto As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtestadopago As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtvenmonto As TextBox
    Friend WithEvents cbofpagonombre As ComboBox
    Friend WithEvents txtserie As TextBox
    Friend WithEvents btnconfirmar As Button
    Friend WithEvents txtnumdoc As TextBox
    Friend WithEvents txtven_id As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtfechapago As TextBox
    Friend WithEvents txtdetallepago As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cbodocnombre As ComboBox
    Friend WithEvents txtruc As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btnfacturar As Button
End Class
