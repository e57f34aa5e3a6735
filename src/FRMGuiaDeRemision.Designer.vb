<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FRMGuiaDeRemision
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTipoDoc = New System.Windows.Forms.ComboBox()
        Me.txtguia_id = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtclidoc = New System.Windows.Forms.TextBox()
        Me.txtclinombre = New System.Windows.Forms.TextBox()
        Me.dtpfechaemision = New System.Windows.Forms.DateTimePicker()
        Me.txtnro = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtserie = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtguia_ven_id = New System.Windows.Forms.TextBox()
        Me.cbomotivo = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnbuscarventas = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtpfechatraslado = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cbodispartida = New System.Windows.Forms.ComboBox()
        Me.cbopropartida = New System.Windows.Forms.ComboBox()
        Me.cbodepartida = New System.Windows.Forms.ComboBox()
        Me.txtdirpartida = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btncontarBultos = New System.Windows.Forms.Button()
        Me.txtBultos = New System.Windows.Forms.TextBox()
        Me.txtPesototal = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ChkdirecionFiscal = New System.Windows.Forms.CheckBox()
        Me.cboDireccionCli = New System.Windows.Forms.ComboBox()
        Me.cbodisllegada = New System.Windows.Forms.ComboBox()
        Me.cboprollegada = New System.Windows.Forms.ComboBox()
        Me.cbodellegada = New System.Windows.Forms.ComboBox()
        Me.txtdirllegada = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtApellidosCond = New System.Windows.Forms.TextBox()
        Me.txtnombreCond = New System.Windows.Forms.TextBox()
        Me.txtnroDocCond = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboTipodocCond = New System.Windows.Forms.ComboBox()
        Me.cbolicencia = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtcertificado = New System.Windows.Forms.TextBox()
        Me.cboplaca = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtdetalle = New System.Windows.Forms.TextBox()
        Me.cboestado = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtobservacion = New System.Windows.Forms.TextBox()
        Me.txttransportistaruc = New System.Windows.Forms.TextBox()
        Me.txttransportista = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.lblmensaje = New System.Windows.Forms.Label()
        Me.btnObtenerPDF = New System.Windows.Forms.Button()
        Me.btnenviarSunat = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnimprimir = New System.Windows.Forms.Button()
        Me.btnbuscarguia = New System.Windows.Forms.Button()
        Me.btnanular = New System.Windows.Forms.Button()
        Me.btneliminar = New System.Windows.Forms.Button()
        Me.btnmodificar = New System.Windows.Forms.Button()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.btnnuevo = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.txtTipoDoc)
        Me.GroupBox1.Controls.Add(Me.txtguia_id)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtclidoc)
        Me.GroupBox1.Controls.Add(Me.txtclinombre)
        Me.GroupBox1.Controls.Add(Me.dtpfechaemision)
        Me.GroupBox1.Controls.Add(Me.txtnro)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtserie)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtguia_ven_id)
        Me.GroupBox1.Controls.Add(Me.cbomotivo)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.btnbuscarventas)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, -5)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1191, 75)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'txtTipoDoc
        '
        Me.txtTipoDoc.FormattingEnabled = True
        Me.txtTipoDoc.Items.AddRange(New Object() {"Factura Electronica", "Boleta Electronica", "Proforma", "Otro"})
        Me.txtTipoDoc.Location = New System.Drawing.Point(318, 50)
        Me.txtTipoDoc.Name = "txtTipoDoc"
        Me.txtTipoDoc.Size = New System.Drawing.Size(218, 25)
        Me.txtTipoDoc.TabIndex = 15
        '
        'txtguia_id
        '
        Me.txtguia_id.ForeColor = System.Drawing.Color.Red
        Me.txtguia_id.Location = New System.Drawing.Point(1097, 37)
        Me.txtguia_id.Name = "txtguia_id"
        Me.txtguia_id.Size = New System.Drawing.Size(81, 26)
        Me.txtguia_id.TabIndex = 14
        Me.txtguia_id.Text = "0000"
        Me.txtguia_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(468, 12)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 17)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Cliente :"
        '
        'txtclidoc
        '
        Me.txtclidoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtclidoc.Location = New System.Drawing.Point(471, 31)
        Me.txtclidoc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtclidoc.Name = "txtclidoc"
        Me.txtclidoc.Size = New System.Drawing.Size(113, 23)
        Me.txtclidoc.TabIndex = 8
        Me.txtclidoc.Text = "20123456789"
        '
        'txtclinombre
        '
        Me.txtclinombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtclinombre.Location = New System.Drawing.Point(584, 31)
        Me.txtclinombre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtclinombre.Name = "txtclinombre"
        Me.txtclinombre.Size = New System.Drawing.Size(326, 23)
        Me.txtclinombre.TabIndex = 7
        '
        'dtpfechaemision
        '
        Me.dtpfechaemision.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpfechaemision.Location = New System.Drawing.Point(12, 29)
        Me.dtpfechaemision.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpfechaemision.Name = "dtpfechaemision"
        Me.dtpfechaemision.Size = New System.Drawing.Size(142, 23)
        Me.dtpfechaemision.TabIndex = 13
        '
        'txtnro
        '
        Me.txtnro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtnro.Location = New System.Drawing.Point(1000, 33)
        Me.txtnro.Margin = New System.Windows.Forms.Padding(4)
        Me.txtnro.Name = "txtnro"
        Me.txtnro.ReadOnly = True
        Me.txtnro.Size = New System.Drawing.Size(72, 23)
        Me.txtnro.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(998, 12)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 17)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Nº Guia :"
        '
        'txtserie
        '
        Me.txtserie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtserie.Location = New System.Drawing.Point(921, 32)
        Me.txtserie.Margin = New System.Windows.Forms.Padding(4)
        Me.txtserie.Name = "txtserie"
        Me.txtserie.ReadOnly = True
        Me.txtserie.Size = New System.Drawing.Size(62, 23)
        Me.txtserie.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(918, 14)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Serie: "
        '
        'txtguia_ven_id
        '
        Me.txtguia_ven_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtguia_ven_id.Location = New System.Drawing.Point(406, 32)
        Me.txtguia_ven_id.Margin = New System.Windows.Forms.Padding(4)
        Me.txtguia_ven_id.Name = "txtguia_ven_id"
        Me.txtguia_ven_id.Size = New System.Drawing.Size(62, 23)
        Me.txtguia_ven_id.TabIndex = 8
        '
        'cbomotivo
        '
        Me.cbomotivo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbomotivo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbomotivo.FormattingEnabled = True
        Me.cbomotivo.Location = New System.Drawing.Point(162, 29)
        Me.cbomotivo.Margin = New System.Windows.Forms.Padding(4)
        Me.cbomotivo.Name = "cbomotivo"
        Me.cbomotivo.Size = New System.Drawing.Size(154, 25)
        Me.cbomotivo.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(159, 12)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(157, 17)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Motivo de Traslado :"
        '
        'btnbuscarventas
        '
        Me.btnbuscarventas.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnbuscarventas.Location = New System.Drawing.Point(315, 26)
        Me.btnbuscarventas.Margin = New System.Windows.Forms.Padding(4)
        Me.btnbuscarventas.Name = "btnbuscarventas"
        Me.btnbuscarventas.Size = New System.Drawing.Size(95, 32)
        Me.btnbuscarventas.TabIndex = 7
        Me.btnbuscarventas.Text = "Nº. Venta"
        Me.btnbuscarventas.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 12)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(145, 17)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Fecha de emision :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(1082, 17)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 17)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Nº Registro:"
        '
        'dtpfechatraslado
        '
        Me.dtpfechatraslado.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpfechatraslado.Location = New System.Drawing.Point(11, 35)
        Me.dtpfechatraslado.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpfechatraslado.Name = "dtpfechatraslado"
        Me.dtpfechatraslado.Size = New System.Drawing.Size(145, 23)
        Me.dtpfechatraslado.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Fecha de Traslado :"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox2.Controls.Add(Me.cbodispartida)
        Me.GroupBox2.Controls.Add(Me.cbopropartida)
        Me.GroupBox2.Controls.Add(Me.cbodepartida)
        Me.GroupBox2.Controls.Add(Me.txtdirpartida)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 206)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(554, 89)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DIRECCION DE PARTIDA"
        '
        'cbodispartida
        '
        Me.cbodispartida.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbodispartida.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbodispartida.FormattingEnabled = True
        Me.cbodispartida.Location = New System.Drawing.Point(337, 56)
        Me.cbodispartida.Margin = New System.Windows.Forms.Padding(4)
        Me.cbodispartida.Name = "cbodispartida"
        Me.cbodispartida.Size = New System.Drawing.Size(209, 25)
        Me.cbodispartida.TabIndex = 10
        '
        'cbopropartida
        '
        Me.cbopropartida.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbopropartida.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbopropartida.FormattingEnabled = True
        Me.cbopropartida.Location = New System.Drawing.Point(162, 56)
        Me.cbopropartida.Margin = New System.Windows.Forms.Padding(4)
        Me.cbopropartida.Name = "cbopropartida"
        Me.cbopropartida.Size = New System.Drawing.Size(177, 25)
        Me.cbopropartida.TabIndex = 9
        '
        'cbodepartida
        '
        Me.cbodepartida.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbodepartida.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbodepartida.FormattingEnabled = True
        Me.cbodepartida.Location = New System.Drawing.Point(8, 55)
        Me.cbodepartida.Margin = New System.Windows.Forms.Padding(4)
        Me.cbodepartida.Name = "cbodepartida"
        Me.cbodepartida.Size = New System.Drawing.Size(154, 25)
        Me.cbodepartida.TabIndex = 4
        '
        'txtdirpartida
        '
        Me.txtdirpartida.Location = New System.Drawing.Point(8, 23)
        Me.txtdirpartida.Margin = New System.Windows.Forms.Padding(4)
        Me.txtdirpartida.Name = "txtdirpartida"
        Me.txtdirpartida.Size = New System.Drawing.Size(538, 23)
        Me.txtdirpartida.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox3.Controls.Add(Me.btncontarBultos)
        Me.GroupBox3.Controls.Add(Me.txtBultos)
        Me.GroupBox3.Controls.Add(Me.txtPesototal)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.dtpfechatraslado)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(5, 69)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(437, 60)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "DATOS DEL TRASLADO"
        '
        'btncontarBultos
        '
        Me.btncontarBultos.Location = New System.Drawing.Point(376, 34)
        Me.btncontarBultos.Name = "btncontarBultos"
        Me.btncontarBultos.Size = New System.Drawing.Size(34, 26)
        Me.btncontarBultos.TabIndex = 30
        Me.btncontarBultos.Text = "B"
        Me.btncontarBultos.UseVisualStyleBackColor = True
        '
        'txtBultos
        '
        Me.txtBultos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBultos.Location = New System.Drawing.Point(296, 35)
        Me.txtBultos.Name = "txtBultos"
        Me.txtBultos.Size = New System.Drawing.Size(82, 23)
        Me.txtBultos.TabIndex = 29
        '
        'txtPesototal
        '
        Me.txtPesototal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesototal.Location = New System.Drawing.Point(187, 37)
        Me.txtPesototal.Name = "txtPesototal"
        Me.txtPesototal.Size = New System.Drawing.Size(93, 23)
        Me.txtPesototal.TabIndex = 28
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(293, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(117, 17)
        Me.Label19.TabIndex = 27
        Me.Label19.Text = "Nro de Bultos :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(184, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 17)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "Peso Total :"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox4.Controls.Add(Me.ChkdirecionFiscal)
        Me.GroupBox4.Controls.Add(Me.cboDireccionCli)
        Me.GroupBox4.Controls.Add(Me.cbodisllegada)
        Me.GroupBox4.Controls.Add(Me.cboprollegada)
        Me.GroupBox4.Controls.Add(Me.cbodellegada)
        Me.GroupBox4.Controls.Add(Me.txtdirllegada)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(559, 206)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(637, 89)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "DIRECCION DE LLEGADA :"
        '
        'ChkdirecionFiscal
        '
        Me.ChkdirecionFiscal.AutoSize = True
        Me.ChkdirecionFiscal.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkdirecionFiscal.Location = New System.Drawing.Point(8, 18)
        Me.ChkdirecionFiscal.Name = "ChkdirecionFiscal"
        Me.ChkdirecionFiscal.Size = New System.Drawing.Size(132, 19)
        Me.ChkdirecionFiscal.TabIndex = 12
        Me.ChkdirecionFiscal.Text = "Direccion Fiscal"
        Me.ChkdirecionFiscal.UseVisualStyleBackColor = True
        '
        'cboDireccionCli
        '
        Me.cboDireccionCli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDireccionCli.FormattingEnabled = True
        Me.cboDireccionCli.Location = New System.Drawing.Point(212, 1)
        Me.cboDireccionCli.Name = "cboDireccionCli"
        Me.cboDireccionCli.Size = New System.Drawing.Size(412, 24)
        Me.cboDireccionCli.TabIndex = 11
        '
        'cbodisllegada
        '
        Me.cbodisllegada.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbodisllegada.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbodisllegada.FormattingEnabled = True
        Me.cbodisllegada.Location = New System.Drawing.Point(384, 60)
        Me.cbodisllegada.Margin = New System.Windows.Forms.Padding(4)
        Me.cbodisllegada.Name = "cbodisllegada"
        Me.cbodisllegada.Size = New System.Drawing.Size(240, 25)
        Me.cbodisllegada.TabIndex = 10
        '
        'cboprollegada
        '
        Me.cboprollegada.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboprollegada.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboprollegada.FormattingEnabled = True
        Me.cboprollegada.Location = New System.Drawing.Point(190, 60)
        Me.cboprollegada.Margin = New System.Windows.Forms.Padding(4)
        Me.cboprollegada.Name = "cboprollegada"
        Me.cboprollegada.Size = New System.Drawing.Size(189, 25)
        Me.cboprollegada.TabIndex = 9
        '
        'cbodellegada
        '
        Me.cbodellegada.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbodellegada.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbodellegada.FormattingEnabled = True
        Me.cbodellegada.Location = New System.Drawing.Point(6, 60)
        Me.cbodellegada.Margin = New System.Windows.Forms.Padding(4)
        Me.cbodellegada.Name = "cbodellegada"
        Me.cbodellegada.Size = New System.Drawing.Size(183, 25)
        Me.cbodellegada.TabIndex = 4
        '
        'txtdirllegada
        '
        Me.txtdirllegada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdirllegada.Location = New System.Drawing.Point(8, 37)
        Me.txtdirllegada.Margin = New System.Windows.Forms.Padding(4)
        Me.txtdirllegada.Name = "txtdirllegada"
        Me.txtdirllegada.Size = New System.Drawing.Size(616, 23)
        Me.txtdirllegada.TabIndex = 3
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox5.Controls.Add(Me.txtApellidosCond)
        Me.GroupBox5.Controls.Add(Me.txtnombreCond)
        Me.GroupBox5.Controls.Add(Me.txtnroDocCond)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.cboTipodocCond)
        Me.GroupBox5.Controls.Add(Me.cbolicencia)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(5, 133)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(1191, 65)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "DATOS DEL CONDUCTOR"
        '
        'txtApellidosCond
        '
        Me.txtApellidosCond.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApellidosCond.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApellidosCond.Location = New System.Drawing.Point(560, 35)
        Me.txtApellidosCond.Name = "txtApellidosCond"
        Me.txtApellidosCond.Size = New System.Drawing.Size(432, 23)
        Me.txtApellidosCond.TabIndex = 34
        '
        'txtnombreCond
        '
        Me.txtnombreCond.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtnombreCond.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnombreCond.Location = New System.Drawing.Point(376, 35)
        Me.txtnombreCond.Name = "txtnombreCond"
        Me.txtnombreCond.Size = New System.Drawing.Size(178, 23)
        Me.txtnombreCond.TabIndex = 33
        '
        'txtnroDocCond
        '
        Me.txtnroDocCond.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtnroDocCond.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnroDocCond.Location = New System.Drawing.Point(205, 35)
        Me.txtnroDocCond.Name = "txtnroDocCond"
        Me.txtnroDocCond.Size = New System.Drawing.Size(165, 23)
        Me.txtnroDocCond.TabIndex = 32
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(557, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(148, 17)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "Apellidos del Cond."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(373, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(134, 17)
        Me.Label20.TabIndex = 30
        Me.Label20.Text = "Nombre de Cond."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(205, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 17)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Nro. Doc:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(149, 17)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Tipo de Documento"
        '
        'cboTipodocCond
        '
        Me.cboTipodocCond.FormattingEnabled = True
        Me.cboTipodocCond.Location = New System.Drawing.Point(12, 33)
        Me.cboTipodocCond.Name = "cboTipodocCond"
        Me.cboTipodocCond.Size = New System.Drawing.Size(187, 25)
        Me.cboTipodocCond.TabIndex = 27
        '
        'cbolicencia
        '
        Me.cbolicencia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cbolicencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbolicencia.Location = New System.Drawing.Point(1000, 34)
        Me.cbolicencia.Name = "cbolicencia"
        Me.cbolicencia.Size = New System.Drawing.Size(171, 23)
        Me.cbolicencia.TabIndex = 26
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(1000, 16)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(147, 17)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Licencia Conducir :"
        '
        'txtcertificado
        '
        Me.txtcertificado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcertificado.Location = New System.Drawing.Point(555, 30)
        Me.txtcertificado.Margin = New System.Windows.Forms.Padding(4)
        Me.txtcertificado.Name = "txtcertificado"
        Me.txtcertificado.Size = New System.Drawing.Size(171, 22)
        Me.txtcertificado.TabIndex = 8
        '
        'cboplaca
        '
        Me.cboplaca.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboplaca.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboplaca.FormattingEnabled = True
        Me.cboplaca.Location = New System.Drawing.Point(403, 30)
        Me.cboplaca.Margin = New System.Windows.Forms.Padding(4)
        Me.cboplaca.Name = "cboplaca"
        Me.cboplaca.Size = New System.Drawing.Size(144, 24)
        Me.cboplaca.TabIndex = 24
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(400, 11)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(147, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Vehic/Marca/Placa :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(555, 12)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(158, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Certificado Inscriptor :"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox6.Controls.Add(Me.txtdetalle)
        Me.GroupBox6.Controls.Add(Me.cboestado)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.txtobservacion)
        Me.GroupBox6.Location = New System.Drawing.Point(5, 293)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(1191, 121)
        Me.GroupBox6.TabIndex = 13
        Me.GroupBox6.TabStop = False
        '
        'txtdetalle
        '
        Me.txtdetalle.Location = New System.Drawing.Point(12, 26)
        Me.txtdetalle.Margin = New System.Windows.Forms.Padding(4)
        Me.txtdetalle.Multiline = True
        Me.txtdetalle.Name = "txtdetalle"
        Me.txtdetalle.Size = New System.Drawing.Size(76, 90)
        Me.txtdetalle.TabIndex = 19
        '
        'cboestado
        '
        Me.cboestado.FormattingEnabled = True
        Me.cboestado.Location = New System.Drawing.Point(880, 35)
        Me.cboestado.Margin = New System.Windows.Forms.Padding(4)
        Me.cboestado.Name = "cboestado"
        Me.cboestado.Size = New System.Drawing.Size(298, 24)
        Me.cboestado.TabIndex = 15
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(881, 14)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 17)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Estado :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 1)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(67, 17)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "Detalles"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(84, 5)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(126, 17)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Observaciones :"
        '
        'txtobservacion
        '
        Me.txtobservacion.Location = New System.Drawing.Point(85, 26)
        Me.txtobservacion.Margin = New System.Windows.Forms.Padding(4)
        Me.txtobservacion.Multiline = True
        Me.txtobservacion.Name = "txtobservacion"
        Me.txtobservacion.Size = New System.Drawing.Size(782, 90)
        Me.txtobservacion.TabIndex = 3
        '
        'txttransportistaruc
        '
        Me.txttransportistaruc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txttransportistaruc.Location = New System.Drawing.Point(11, 32)
        Me.txttransportistaruc.Margin = New System.Windows.Forms.Padding(4)
        Me.txttransportistaruc.Name = "txttransportistaruc"
        Me.txttransportistaruc.Size = New System.Drawing.Size(129, 22)
        Me.txttransportistaruc.TabIndex = 18
        '
        'txttransportista
        '
        Me.txttransportista.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txttransportista.Location = New System.Drawing.Point(139, 32)
        Me.txttransportista.Margin = New System.Windows.Forms.Padding(4)
        Me.txttransportista.Name = "txttransportista"
        Me.txttransportista.Size = New System.Drawing.Size(264, 22)
        Me.txttransportista.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(9, 15)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 17)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Ruc :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(136, 15)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(215, 17)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Denominacion /Razon Social"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.DataGridView1)
        Me.GroupBox7.Location = New System.Drawing.Point(13, 417)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(1183, 380)
        Me.GroupBox7.TabIndex = 14
        Me.GroupBox7.TabStop = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(-8, -1)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1191, 360)
        Me.DataGridView1.TabIndex = 0
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox8.Controls.Add(Me.lblmensaje)
        Me.GroupBox8.Controls.Add(Me.btnObtenerPDF)
        Me.GroupBox8.Controls.Add(Me.btnenviarSunat)
        Me.GroupBox8.Controls.Add(Me.btncerrar)
        Me.GroupBox8.Controls.Add(Me.btnimprimir)
        Me.GroupBox8.Controls.Add(Me.btnbuscarguia)
        Me.GroupBox8.Controls.Add(Me.btnanular)
        Me.GroupBox8.Controls.Add(Me.btneliminar)
        Me.GroupBox8.Controls.Add(Me.btnmodificar)
        Me.GroupBox8.Controls.Add(Me.btnguardar)
        Me.GroupBox8.Controls.Add(Me.btnnuevo)
        Me.GroupBox8.Location = New System.Drawing.Point(1204, 7)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(123, 778)
        Me.GroupBox8.TabIndex = 15
        Me.GroupBox8.TabStop = False
        '
        'lblmensaje
        '
        Me.lblmensaje.AutoSize = True
        Me.lblmensaje.Location = New System.Drawing.Point(11, 481)
        Me.lblmensaje.Name = "lblmensaje"
        Me.lblmensaje.Size = New System.Drawing.Size(34, 16)
        Me.lblmensaje.TabIndex = 12
        Me.lblmensaje.Text = "PDF"
        '
        'btnObtenerPDF
        '
        Me.btnObtenerPDF.Location = New System.Drawing.Point(11, 425)
        Me.btnObtenerPDF.Name = "btnObtenerPDF"
        Me.btnObtenerPDF.Size = New System.Drawing.Size(97, 53)
        Me.btnObtenerPDF.TabIndex = 11
        Me.btnObtenerPDF.Text = "Obtener PDF"
        Me.btnObtenerPDF.UseVisualStyleBackColor = True
        '
        'btnenviarSunat
        '
        Me.btnenviarSunat.Location = New System.Drawing.Point(11, 312)
        Me.btnenviarSunat.Name = "btnenviarSunat"
        Me.btnenviarSunat.Size = New System.Drawing.Size(97, 50)
        Me.btnenviarSunat.TabIndex = 10
        Me.btnenviarSunat.Text = "Enviar a Sunat"
        Me.btnenviarSunat.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(11, 710)
        Me.btncerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(100, 38)
        Me.btncerrar.TabIndex = 9
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'btnimprimir
        '
        Me.btnimprimir.Location = New System.Drawing.Point(8, 369)
        Me.btnimprimir.Margin = New System.Windows.Forms.Padding(4)
        Me.btnimprimir.Name = "btnimprimir"
        Me.btnimprimir.Size = New System.Drawing.Size(100, 38)
        Me.btnimprimir.TabIndex = 8
        Me.btnimprimir.Text = "Imprimir"
        Me.btnimprimir.UseVisualStyleBackColor = True
        '
        'btnbuscarguia
        '
        Me.btnbuscarguia.Location = New System.Drawing.Point(9, 254)
        Me.btnbuscarguia.Margin = New System.Windows.Forms.Padding(4)
        Me.btnbuscarguia.Name = "btnbuscarguia"
        Me.btnbuscarguia.Size = New System.Drawing.Size(100, 38)
        Me.btnbuscarguia.TabIndex = 5
        Me.btnbuscarguia.Text = "Buscar..."
        Me.btnbuscarguia.UseVisualStyleBackColor = True
        '
        'btnanular
        '
        Me.btnanular.Location = New System.Drawing.Point(9, 207)
        Me.btnanular.Margin = New System.Windows.Forms.Padding(4)
        Me.btnanular.Name = "btnanular"
        Me.btnanular.Size = New System.Drawing.Size(100, 38)
        Me.btnanular.TabIndex = 4
        Me.btnanular.Text = "Anular"
        Me.btnanular.UseVisualStyleBackColor = True
        '
        'btneliminar
        '
        Me.btneliminar.Location = New System.Drawing.Point(9, 161)
        Me.btneliminar.Margin = New System.Windows.Forms.Padding(4)
        Me.btneliminar.Name = "btneliminar"
        Me.btneliminar.Size = New System.Drawing.Size(100, 38)
        Me.btneliminar.TabIndex = 3
        Me.btneliminar.Text = "Eliminar"
        Me.btneliminar.UseVisualStyleBackColor = True
        '
        'btnmodificar
        '
        Me.btnmodificar.Location = New System.Drawing.Point(9, 116)
        Me.btnmodificar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnmodificar.Name = "btnmodificar"
        Me.btnmodificar.Size = New System.Drawing.Size(100, 38)
        Me.btnmodificar.TabIndex = 2
        Me.btnmodificar.Text = "Modificar"
        Me.btnmodificar.UseVisualStyleBackColor = True
        '
        'btnguardar
        '
        Me.btnguardar.Location = New System.Drawing.Point(9, 70)
        Me.btnguardar.Margin = New System.Windows.Forms.Padding(4)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(100, 38)
        Me.btnguardar.TabIndex = 1
        Me.btnguardar.Text = "Guardar"
        Me.btnguardar.UseVisualStyleBackColor = True
        '
        'btnnuevo
        '
        Me.btnnuevo.Location = New System.Drawing.Point(9, 25)
        Me.btnnuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(100, 38)
        Me.btnnuevo.TabIndex = 0
        Me.btnnuevo.Text = "Nuevo"
        Me.btnnuevo.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox9.Controls.Add(Me.txtcertificado)
        Me.GroupBox9.Controls.Add(Me.Label14)
        Me.GroupBox9.Controls.Add(Me.Label15)
        Me.GroupBox9.Controls.Add(Me.txttransportista)
        Me.GroupBox9.Controls.Add(Me.cboplaca)
        Me.GroupBox9.Controls.Add(Me.txttransportistaruc)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Controls.Add(Me.Label4)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(450, 69)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(746, 60)
        Me.GroupBox9.TabIndex = 16
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "DATOS DEL TRANSPORTISTA"
        '
        'FRMGuiaDeRemision
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(1331, 789)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FRMGuiaDeRemision"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FRMGuiaDeRemision"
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
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtnro As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtserie As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtguia_ven_id As TextBox
    Friend WithEvents btnbuscarventas As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cbodispartida As ComboBox
    Friend WithEvents cbopropartida As ComboBox
    Friend WithEvents cbodepartida As ComboBox
    Friend WithEvents txtdirpartida As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtclinombre As TextBox
    Friend WithEvents txtclidoc As TextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents cbodisllegada As ComboBox
    Friend WithEvents cboprollegada As ComboBox
    Friend WithEvents cbodellegada As ComboBox
    Friend WithEvents txtdirllegada As TextBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtcertificado As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents cbomotivo As ComboBox
    Friend WithEvents txtobservacion As TextBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnimprimir As Button
    Friend WithEvents btnbuscarguia As Button
    Friend WithEvents btnanular As Button
    Friend WithEvents btneliminar As Button
    Friend WithEvents btnmodificar As Button
    Friend WithEvents btnguardar As Button
    Friend WithEvents btnnuevo As Button
    Friend WithEvents dtpfechatraslado As DateTimePicker
    Friend WithEvents dtpfechaemision As DateTimePicker
    Friend WithEvents cboplaca As ComboBox
    Friend WithEvents cboestado As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txttransportistaruc As TextBox
    Friend WithEvents txttransportista As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents txtdetalle As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents cboDireccionCli As ComboBox
    Friend WithEvents ChkdirecionFiscal As CheckBox
    Friend WithEvents txtguia_id As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents txtApellidosCond As TextBox
    Friend WithEvents txtnombreCond As TextBox
    Friend WithEvents txtnroDocCond As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents cboTipodocCond As ComboBox
    Friend WithEvents cbolicencia As TextBox
    Friend WithEvents btncontarBultos As Button
    Friend WithEvents txtBultos As TextBox
    Friend WithEvents txtPesototal As TextBox
    Friend WithEvents txtTipoDoc As ComboBox
    Friend WithEvents btnenviarSunat As Button
    Friend WithEvents btnObtenerPDF As Button
    Friend WithEvents lblmensaje As Label
End Class
