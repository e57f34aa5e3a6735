<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMPrecioArticulos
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtdato = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtPrecioDistActualizar = New System.Windows.Forms.TextBox()
        Me.chkPrecioDist = New System.Windows.Forms.CheckBox()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.txtprecioventamayoractualizar = New System.Windows.Forms.TextBox()
        Me.txtprecioventaactualizar = New System.Windows.Forms.TextBox()
        Me.chbprecioventamayor = New System.Windows.Forms.CheckBox()
        Me.chbprecioventa = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtprecioDist = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtprecioventamayor = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtprecioventa = New System.Windows.Forms.TextBox()
        Me.txtfecUltima = New System.Windows.Forms.TextBox()
        Me.txtpreciocompra = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtnombre = New System.Windows.Forms.TextBox()
        Me.txtcodigo = New System.Windows.Forms.TextBox()
        Me.txtart_id = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboestado = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnestado = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1058, 71)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ACTUALIZAR PRECIO DE ARTICULOS"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Controls.Add(Me.txtdato)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 75)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(577, 519)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Articulo})
        Me.DataGridView1.Location = New System.Drawing.Point(9, 53)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(559, 459)
        Me.DataGridView1.TabIndex = 4
        '
        'Articulo
        '
        Me.Articulo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Articulo.DataPropertyName = "Articulo"
        Me.Articulo.HeaderText = "Nombre de Articulo"
        Me.Articulo.MinimumWidth = 6
        Me.Articulo.Name = "Articulo"
        '
        'txtdato
        '
        Me.txtdato.Location = New System.Drawing.Point(9, 20)
        Me.txtdato.Margin = New System.Windows.Forms.Padding(4)
        Me.txtdato.Name = "txtdato"
        Me.txtdato.Size = New System.Drawing.Size(347, 22)
        Me.txtdato.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(139, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Busque el articulo :"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtPrecioDistActualizar)
        Me.GroupBox2.Controls.Add(Me.chkPrecioDist)
        Me.GroupBox2.Controls.Add(Me.btnguardar)
        Me.GroupBox2.Controls.Add(Me.txtprecioventamayoractualizar)
        Me.GroupBox2.Controls.Add(Me.txtprecioventaactualizar)
        Me.GroupBox2.Controls.Add(Me.chbprecioventamayor)
        Me.GroupBox2.Controls.Add(Me.chbprecioventa)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtprecioDist)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtprecioventamayor)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtprecioventa)
        Me.GroupBox2.Controls.Add(Me.txtfecUltima)
        Me.GroupBox2.Controls.Add(Me.txtpreciocompra)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtnombre)
        Me.GroupBox2.Controls.Add(Me.txtcodigo)
        Me.GroupBox2.Controls.Add(Me.txtart_id)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(604, 75)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(458, 444)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        '
        'txtPrecioDistActualizar
        '
        Me.txtPrecioDistActualizar.Location = New System.Drawing.Point(317, 352)
        Me.txtPrecioDistActualizar.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrecioDistActualizar.Name = "txtPrecioDistActualizar"
        Me.txtPrecioDistActualizar.Size = New System.Drawing.Size(106, 22)
        Me.txtPrecioDistActualizar.TabIndex = 21
        '
        'chkPrecioDist
        '
        Me.chkPrecioDist.AutoSize = True
        Me.chkPrecioDist.Location = New System.Drawing.Point(317, 324)
        Me.chkPrecioDist.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPrecioDist.Name = "chkPrecioDist"
        Me.chkPrecioDist.Size = New System.Drawing.Size(106, 20)
        Me.chkPrecioDist.TabIndex = 23
        Me.chkPrecioDist.Text = "Precio/Dist"
        Me.chkPrecioDist.UseVisualStyleBackColor = True
        '
        'btnguardar
        '
        Me.btnguardar.Location = New System.Drawing.Point(273, 395)
        Me.btnguardar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(150, 41)
        Me.btnguardar.TabIndex = 21
        Me.btnguardar.Text = "Acertar/Guardar"
        Me.btnguardar.UseVisualStyleBackColor = True
        '
        'txtprecioventamayoractualizar
        '
        Me.txtprecioventamayoractualizar.Location = New System.Drawing.Point(173, 352)
        Me.txtprecioventamayoractualizar.Margin = New System.Windows.Forms.Padding(4)
        Me.txtprecioventamayoractualizar.Name = "txtprecioventamayoractualizar"
        Me.txtprecioventamayoractualizar.Size = New System.Drawing.Size(123, 22)
        Me.txtprecioventamayoractualizar.TabIndex = 20
        '
        'txtprecioventaactualizar
        '
        Me.txtprecioventaactualizar.Location = New System.Drawing.Point(12, 352)
        Me.txtprecioventaactualizar.Margin = New System.Windows.Forms.Padding(4)
        Me.txtprecioventaactualizar.Name = "txtprecioventaactualizar"
        Me.txtprecioventaactualizar.Size = New System.Drawing.Size(124, 22)
        Me.txtprecioventaactualizar.TabIndex = 19
        '
        'chbprecioventamayor
        '
        Me.chbprecioventamayor.AutoSize = True
        Me.chbprecioventamayor.Location = New System.Drawing.Point(173, 324)
        Me.chbprecioventamayor.Margin = New System.Windows.Forms.Padding(4)
        Me.chbprecioventamayor.Name = "chbprecioventamayor"
        Me.chbprecioventamayor.Size = New System.Drawing.Size(122, 20)
        Me.chbprecioventamayor.TabIndex = 18
        Me.chbprecioventamayor.Text = "Precio/Mayor"
        Me.chbprecioventamayor.UseVisualStyleBackColor = True
        '
        'chbprecioventa
        '
        Me.chbprecioventa.AutoSize = True
        Me.chbprecioventa.Location = New System.Drawing.Point(12, 324)
        Me.chbprecioventa.Margin = New System.Windows.Forms.Padding(4)
        Me.chbprecioventa.Name = "chbprecioventa"
        Me.chbprecioventa.Size = New System.Drawing.Size(128, 20)
        Me.chbprecioventa.TabIndex = 17
        Me.chbprecioventa.Text = "Precio Normal"
        Me.chbprecioventa.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 304)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 16)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Nuevos Precios :"
        '
        'txtprecioDist
        '
        Me.txtprecioDist.Location = New System.Drawing.Point(258, 268)
        Me.txtprecioDist.Margin = New System.Windows.Forms.Padding(4)
        Me.txtprecioDist.Name = "txtprecioDist"
        Me.txtprecioDist.Size = New System.Drawing.Size(181, 22)
        Me.txtprecioDist.TabIndex = 16
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(109, 271)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(133, 16)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Precio / V-Distrib :"
        '
        'txtprecioventamayor
        '
        Me.txtprecioventamayor.Location = New System.Drawing.Point(258, 238)
        Me.txtprecioventamayor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtprecioventamayor.Name = "txtprecioventamayor"
        Me.txtprecioventamayor.Size = New System.Drawing.Size(181, 22)
        Me.txtprecioventamayor.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(109, 241)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 16)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Precio / V-Mayor :"
        '
        'txtprecioventa
        '
        Me.txtprecioventa.Location = New System.Drawing.Point(260, 206)
        Me.txtprecioventa.Margin = New System.Windows.Forms.Padding(4)
        Me.txtprecioventa.Name = "txtprecioventa"
        Me.txtprecioventa.Size = New System.Drawing.Size(180, 22)
        Me.txtprecioventa.TabIndex = 13
        '
        'txtfecUltima
        '
        Me.txtfecUltima.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtfecUltima.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfecUltima.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtfecUltima.Location = New System.Drawing.Point(261, 174)
        Me.txtfecUltima.Margin = New System.Windows.Forms.Padding(4)
        Me.txtfecUltima.Name = "txtfecUltima"
        Me.txtfecUltima.Size = New System.Drawing.Size(180, 23)
        Me.txtfecUltima.TabIndex = 12
        '
        'txtpreciocompra
        '
        Me.txtpreciocompra.Location = New System.Drawing.Point(260, 146)
        Me.txtpreciocompra.Margin = New System.Windows.Forms.Padding(4)
        Me.txtpreciocompra.Name = "txtpreciocompra"
        Me.txtpreciocompra.Size = New System.Drawing.Size(180, 22)
        Me.txtpreciocompra.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(81, 177)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(164, 16)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Ultima Fecha Compra: "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(126, 209)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Precio / Venta :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(114, 151)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(127, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Precio / Compra :"
        '
        'txtnombre
        '
        Me.txtnombre.Location = New System.Drawing.Point(9, 114)
        Me.txtnombre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtnombre.Name = "txtnombre"
        Me.txtnombre.Size = New System.Drawing.Size(432, 22)
        Me.txtnombre.TabIndex = 9
        '
        'txtcodigo
        '
        Me.txtcodigo.Location = New System.Drawing.Point(143, 53)
        Me.txtcodigo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcodigo.Name = "txtcodigo"
        Me.txtcodigo.Size = New System.Drawing.Size(298, 22)
        Me.txtcodigo.TabIndex = 8
        '
        'txtart_id
        '
        Me.txtart_id.Location = New System.Drawing.Point(143, 20)
        Me.txtart_id.Margin = New System.Windows.Forms.Padding(4)
        Me.txtart_id.Name = "txtart_id"
        Me.txtart_id.Size = New System.Drawing.Size(298, 22)
        Me.txtart_id.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 57)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Codigo de barras :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(30, 23)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 16)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Codigo unico :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 95)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(148, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Nombre de Articulo :"
        '
        'cboestado
        '
        Me.cboestado.AutoCompleteCustomSource.AddRange(New String() {"Activo", "Inactivo"})
        Me.cboestado.FormattingEnabled = True
        Me.cboestado.Location = New System.Drawing.Point(91, 23)
        Me.cboestado.Margin = New System.Windows.Forms.Padding(4)
        Me.cboestado.Name = "cboestado"
        Me.cboestado.Size = New System.Drawing.Size(178, 24)
        Me.cboestado.TabIndex = 24
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 27)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 16)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Estado :"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.btnestado)
        Me.GroupBox3.Controls.Add(Me.cboestado)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Location = New System.Drawing.Point(604, 527)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(458, 68)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        '
        'btnestado
        '
        Me.btnestado.Location = New System.Drawing.Point(280, 23)
        Me.btnestado.Margin = New System.Windows.Forms.Padding(4)
        Me.btnestado.Name = "btnestado"
        Me.btnestado.Size = New System.Drawing.Size(150, 27)
        Me.btnestado.TabIndex = 25
        Me.btnestado.Text = "Guardar estado"
        Me.btnestado.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.BackColor = System.Drawing.Color.Purple
        Me.btncerrar.ForeColor = System.Drawing.Color.White
        Me.btncerrar.Location = New System.Drawing.Point(968, 12)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(75, 41)
        Me.btncerrar.TabIndex = 10
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = False
        '
        'FRMPrecioArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1058, 603)
        Me.ControlBox = False
        Me.Controls.Add(Me.btncerrar)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FRMPrecioArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents txtdato As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtnombre As TextBox
    Friend WithEvents txtcodigo As TextBox
    Friend WithEvents txtart_id As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtprecioventa As TextBox
    Friend WithEvents txtpreciocompra As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents btnguardar As Button
    Friend WithEvents txtprecioventamayoractualizar As TextBox
    Friend WithEvents txtprecioventaactualizar As TextBox
    Friend WithEvents chbprecioventamayor As CheckBox
    Friend WithEvents chbprecioventa As CheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtprecioventamayor As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cboestado As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Articulo As DataGridViewTextBoxColumn
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents btnestado As Button
    Friend WithEvents txtfecUltima As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtPrecioDistActualizar As TextBox
    Friend WithEvents chkPrecioDist As CheckBox
    Friend WithEvents txtprecioDist As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents btncerrar As Button
End Class
