<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCotizacion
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnlimpiar = New System.Windows.Forms.Button()
        Me.btnagregar = New System.Windows.Forms.Button()
        Me.chbartprecioventamayor = New System.Windows.Forms.CheckBox()
        Me.txtvenimporte = New System.Windows.Forms.TextBox()
        Me.txtartstock = New System.Windows.Forms.TextBox()
        Me.txtPreciov = New System.Windows.Forms.TextBox()
        Me.txtartprecioventamayor = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.btnimprimir = New System.Windows.Forms.Button()
        Me.btngeneraventa = New System.Windows.Forms.Button()
        Me.btnbuscar = New System.Windows.Forms.Button()
        Me.btnmodificar = New System.Windows.Forms.Button()
        Me.txtvencant = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BtnCancelacionCotizacion = New System.Windows.Forms.Button()
        Me.BtnRechazarcotizacion = New System.Windows.Forms.Button()
        Me.btnAceptarcotizacion = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtGuia = New System.Windows.Forms.TextBox()
        Me.dtfechavcto = New System.Windows.Forms.DateTimePicker()
        Me.cboepagnombre = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtserie = New System.Windows.Forms.TextBox()
        Me.txtven_coti_id = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtclidireccion = New System.Windows.Forms.TextBox()
        Me.cbodocnombre = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtnumdoc = New System.Windows.Forms.TextBox()
        Me.btnnuevo = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnguardar = New System.Windows.Forms.Button()
        Me.txtvenmonto = New System.Windows.Forms.TextBox()
        Me.txtcomentario = New System.Windows.Forms.TextBox()
        Me.txtvensubmonto = New System.Windows.Forms.TextBox()
        Me.txtvenigv = New System.Windows.Forms.TextBox()
        Me.txtusunombre = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtarea = New System.Windows.Forms.TextBox()
        Me.txtvenmontoletras = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.dgsunat = New System.Windows.Forms.DataGridView()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Inv_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.art_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Art_nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precioventa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioIGV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GrupoCondi = New System.Windows.Forms.GroupBox()
        Me.btnaceptacierra = New System.Windows.Forms.Button()
        Me.btncerrarframe = New System.Windows.Forms.Button()
        Me.DgvCondiciones = New System.Windows.Forms.DataGridView()
        Me.Id = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Condiciones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.optsinigv = New System.Windows.Forms.RadioButton()
        Me.optconigv = New System.Windows.Forms.RadioButton()
        Me.cboestnombre = New System.Windows.Forms.ComboBox()
        Me.cbocpagnombre = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboclinombre = New System.Windows.Forms.ComboBox()
        Me.txtclidoc = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtven_id = New System.Windows.Forms.Label()
        Me.CboAlmacen = New System.Windows.Forms.ComboBox()
        Me.Btnsucursal = New System.Windows.Forms.Button()
        Me.btncliente = New System.Windows.Forms.Button()
        Me.cbosucursal = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.btnvercondiciones = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtObserva = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpfecha = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtartprecioventa = New System.Windows.Forms.TextBox()
        Me.txtartnombre = New System.Windows.Forms.TextBox()
        Me.txtart_id = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Grupoarticulos = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtobservaitem = New System.Windows.Forms.TextBox()
        Me.btnmodi = New System.Windows.Forms.Button()
        Me.txtPrecioDist = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.dgsunat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GrupoCondi.SuspendLayout()
        CType(Me.DgvCondiciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Grupoarticulos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(566, 13)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 13)
        Me.Label26.TabIndex = 24
        Me.Label26.Text = "P/Venta"
        '
        'btnlimpiar
        '
        Me.btnlimpiar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnlimpiar.ForeColor = System.Drawing.Color.Blue
        Me.btnlimpiar.Location = New System.Drawing.Point(882, 27)
        Me.btnlimpiar.Name = "btnlimpiar"
        Me.btnlimpiar.Size = New System.Drawing.Size(33, 23)
        Me.btnlimpiar.TabIndex = 23
        Me.btnlimpiar.Text = "Cls"
        Me.btnlimpiar.UseVisualStyleBackColor = True
        '
        'btnagregar
        '
        Me.btnagregar.ForeColor = System.Drawing.Color.Blue
        Me.btnagregar.Location = New System.Drawing.Point(823, 26)
        Me.btnagregar.Name = "btnagregar"
        Me.btnagregar.Size = New System.Drawing.Size(31, 23)
        Me.btnagregar.TabIndex = 22
        Me.btnagregar.Text = "+"
        Me.btnagregar.UseVisualStyleBackColor = True
        '
        'chbartprecioventamayor
        '
        Me.chbartprecioventamayor.AutoSize = True
        Me.chbartprecioventamayor.Location = New System.Drawing.Point(784, 10)
        Me.chbartprecioventamayor.Name = "chbartprecioventamayor"
        Me.chbartprecioventamayor.Size = New System.Drawing.Size(74, 17)
        Me.chbartprecioventamayor.TabIndex = 16
        Me.chbartprecioventamayor.Text = "V/Mayor"
        Me.chbartprecioventamayor.UseVisualStyleBackColor = True
        '
        'txtvenimporte
        '
        Me.txtvenimporte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvenimporte.Location = New System.Drawing.Point(714, 27)
        Me.txtvenimporte.Name = "txtvenimporte"
        Me.txtvenimporte.Size = New System.Drawing.Size(68, 20)
        Me.txtvenimporte.TabIndex = 15
        '
        'txtartstock
        '
        Me.txtartstock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtartstock.Location = New System.Drawing.Point(626, 27)
        Me.txtartstock.Name = "txtartstock"
        Me.txtartstock.Size = New System.Drawing.Size(45, 20)
        Me.txtartstock.TabIndex = 13
        '
        'txtPreciov
        '
        Me.txtPreciov.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPreciov.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPreciov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreciov.Location = New System.Drawing.Point(567, 27)
        Me.txtPreciov.Name = "txtPreciov"
        Me.txtPreciov.ReadOnly = True
        Me.txtPreciov.Size = New System.Drawing.Size(53, 20)
        Me.txtPreciov.TabIndex = 12
        '
        'txtartprecioventamayor
        '
        Me.txtartprecioventamayor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtartprecioventamayor.Location = New System.Drawing.Point(469, 29)
        Me.txtartprecioventamayor.Name = "txtartprecioventamayor"
        Me.txtartprecioventamayor.Size = New System.Drawing.Size(43, 20)
        Me.txtartprecioventamayor.TabIndex = 12
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(713, 11)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Importe :"
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(6, 524)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(84, 51)
        Me.btncerrar.TabIndex = 9
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'btnimprimir
        '
        Me.btnimprimir.Location = New System.Drawing.Point(6, 431)
        Me.btnimprimir.Name = "btnimprimir"
        Me.btnimprimir.Size = New System.Drawing.Size(84, 51)
        Me.btnimprimir.TabIndex = 8
        Me.btnimprimir.Text = "Imprimir"
        Me.btnimprimir.UseVisualStyleBackColor = True
        '
        'btngeneraventa
        '
        Me.btngeneraventa.Location = New System.Drawing.Point(6, 290)
        Me.btngeneraventa.Name = "btngeneraventa"
        Me.btngeneraventa.Size = New System.Drawing.Size(84, 51)
        Me.btngeneraventa.TabIndex = 7
        Me.btngeneraventa.Text = "Gen. Venta"
        Me.btngeneraventa.UseVisualStyleBackColor = True
        '
        'btnbuscar
        '
        Me.btnbuscar.Location = New System.Drawing.Point(6, 105)
        Me.btnbuscar.Name = "btnbuscar"
        Me.btnbuscar.Size = New System.Drawing.Size(84, 51)
        Me.btnbuscar.TabIndex = 5
        Me.btnbuscar.Text = "Buscar..."
        Me.btnbuscar.UseVisualStyleBackColor = True
        '
        'btnmodificar
        '
        Me.btnmodificar.Location = New System.Drawing.Point(6, 54)
        Me.btnmodificar.Name = "btnmodificar"
        Me.btnmodificar.Size = New System.Drawing.Size(84, 51)
        Me.btnmodificar.TabIndex = 2
        Me.btnmodificar.Text = "Modificar"
        Me.btnmodificar.UseVisualStyleBackColor = True
        '
        'txtvencant
        '
        Me.txtvencant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvencant.Location = New System.Drawing.Point(676, 27)
        Me.txtvencant.Name = "txtvencant"
        Me.txtvencant.Size = New System.Drawing.Size(37, 20)
        Me.txtvencant.TabIndex = 14
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox4.Controls.Add(Me.BtnCancelacionCotizacion)
        Me.GroupBox4.Controls.Add(Me.BtnRechazarcotizacion)
        Me.GroupBox4.Controls.Add(Me.btnAceptarcotizacion)
        Me.GroupBox4.Controls.Add(Me.GroupBox7)
        Me.GroupBox4.Controls.Add(Me.btncerrar)
        Me.GroupBox4.Controls.Add(Me.btnimprimir)
        Me.GroupBox4.Controls.Add(Me.btngeneraventa)
        Me.GroupBox4.Controls.Add(Me.btnbuscar)
        Me.GroupBox4.Controls.Add(Me.btnmodificar)
        Me.GroupBox4.Controls.Add(Me.btnnuevo)
        Me.GroupBox4.Location = New System.Drawing.Point(932, -4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(105, 580)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        '
        'BtnCancelacionCotizacion
        '
        Me.BtnCancelacionCotizacion.Location = New System.Drawing.Point(6, 347)
        Me.BtnCancelacionCotizacion.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnCancelacionCotizacion.Name = "BtnCancelacionCotizacion"
        Me.BtnCancelacionCotizacion.Size = New System.Drawing.Size(84, 51)
        Me.BtnCancelacionCotizacion.TabIndex = 39
        Me.BtnCancelacionCotizacion.Text = "Cancelacion de Cotizacion"
        Me.BtnCancelacionCotizacion.UseVisualStyleBackColor = True
        '
        'BtnRechazarcotizacion
        '
        Me.BtnRechazarcotizacion.Location = New System.Drawing.Point(6, 233)
        Me.BtnRechazarcotizacion.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnRechazarcotizacion.Name = "BtnRechazarcotizacion"
        Me.BtnRechazarcotizacion.Size = New System.Drawing.Size(84, 51)
        Me.BtnRechazarcotizacion.TabIndex = 38
        Me.BtnRechazarcotizacion.Text = "Cotizacíon Rechazada"
        Me.BtnRechazarcotizacion.UseVisualStyleBackColor = True
        '
        'btnAceptarcotizacion
        '
        Me.btnAceptarcotizacion.Location = New System.Drawing.Point(6, 175)
        Me.btnAceptarcotizacion.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAceptarcotizacion.Name = "btnAceptarcotizacion"
        Me.btnAceptarcotizacion.Size = New System.Drawing.Size(84, 51)
        Me.btnAceptarcotizacion.TabIndex = 37
        Me.btnAceptarcotizacion.Text = "Confirmar Aceptacion"
        Me.btnAceptarcotizacion.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.txtGuia)
        Me.GroupBox7.Controls.Add(Me.dtfechavcto)
        Me.GroupBox7.Controls.Add(Me.cboepagnombre)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.txtserie)
        Me.GroupBox7.Controls.Add(Me.txtven_coti_id)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.txtclidireccion)
        Me.GroupBox7.Controls.Add(Me.cbodocnombre)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Label8)
        Me.GroupBox7.Controls.Add(Me.txtnumdoc)
        Me.GroupBox7.Location = New System.Drawing.Point(98, 338)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(59, 14)
        Me.GroupBox7.TabIndex = 36
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "GroupBox7"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(14, 17)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(52, 13)
        Me.Label27.TabIndex = 17
        Me.Label27.Text = "Nro. Guia"
        '
        'txtGuia
        '
        Me.txtGuia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGuia.Location = New System.Drawing.Point(79, 13)
        Me.txtGuia.Name = "txtGuia"
        Me.txtGuia.Size = New System.Drawing.Size(54, 21)
        Me.txtGuia.TabIndex = 23
        '
        'dtfechavcto
        '
        Me.dtfechavcto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfechavcto.Location = New System.Drawing.Point(79, 62)
        Me.dtfechavcto.Name = "dtfechavcto"
        Me.dtfechavcto.Size = New System.Drawing.Size(102, 20)
        Me.dtfechavcto.TabIndex = 33
        Me.dtfechavcto.Value = New Date(1900, 1, 24, 0, 0, 0, 0)
        '
        'cboepagnombre
        '
        Me.cboepagnombre.FormattingEnabled = True
        Me.cboepagnombre.Location = New System.Drawing.Point(103, 109)
        Me.cboepagnombre.Name = "cboepagnombre"
        Me.cboepagnombre.Size = New System.Drawing.Size(56, 21)
        Me.cboepagnombre.TabIndex = 26
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(11, 67)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(62, 13)
        Me.Label28.TabIndex = 34
        Me.Label28.Text = "Fecha Vcto"
        '
        'txtserie
        '
        Me.txtserie.Location = New System.Drawing.Point(80, 40)
        Me.txtserie.Name = "txtserie"
        Me.txtserie.Size = New System.Drawing.Size(44, 20)
        Me.txtserie.TabIndex = 28
        '
        'txtven_coti_id
        '
        Me.txtven_coti_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtven_coti_id.Location = New System.Drawing.Point(84, 157)
        Me.txtven_coti_id.Name = "txtven_coti_id"
        Me.txtven_coti_id.Size = New System.Drawing.Size(54, 21)
        Me.txtven_coti_id.TabIndex = 23
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Estado de Pago :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "O/C :"
        '
        'txtclidireccion
        '
        Me.txtclidireccion.Location = New System.Drawing.Point(211, 20)
        Me.txtclidireccion.Name = "txtclidireccion"
        Me.txtclidireccion.Size = New System.Drawing.Size(33, 20)
        Me.txtclidireccion.TabIndex = 16
        '
        'cbodocnombre
        '
        Me.cbodocnombre.FormattingEnabled = True
        Me.cbodocnombre.Location = New System.Drawing.Point(250, 13)
        Me.cbodocnombre.Name = "cbodocnombre"
        Me.cbodocnombre.Size = New System.Drawing.Size(34, 21)
        Me.cbodocnombre.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Nro. Doc :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Nro. Coti :"
        '
        'txtnumdoc
        '
        Me.txtnumdoc.Location = New System.Drawing.Point(179, 42)
        Me.txtnumdoc.Name = "txtnumdoc"
        Me.txtnumdoc.Size = New System.Drawing.Size(54, 20)
        Me.txtnumdoc.TabIndex = 8
        '
        'btnnuevo
        '
        Me.btnnuevo.Location = New System.Drawing.Point(6, 14)
        Me.btnnuevo.Name = "btnnuevo"
        Me.btnnuevo.Size = New System.Drawing.Size(84, 51)
        Me.btnnuevo.TabIndex = 0
        Me.btnnuevo.Text = "Nuevo"
        Me.btnnuevo.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 17.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte), True)
        Me.Label5.ForeColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(1075, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 290)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "C" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "T" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " I" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Z" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "C " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " I " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "N" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btnguardar
        '
        Me.btnguardar.Location = New System.Drawing.Point(820, 121)
        Me.btnguardar.Name = "btnguardar"
        Me.btnguardar.Size = New System.Drawing.Size(95, 31)
        Me.btnguardar.TabIndex = 1
        Me.btnguardar.Text = "Guardar Coti"
        Me.btnguardar.UseVisualStyleBackColor = True
        '
        'txtvenmonto
        '
        Me.txtvenmonto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvenmonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvenmonto.Location = New System.Drawing.Point(802, 65)
        Me.txtvenmonto.Name = "txtvenmonto"
        Me.txtvenmonto.Size = New System.Drawing.Size(188, 26)
        Me.txtvenmonto.TabIndex = 16
        '
        'txtcomentario
        '
        Me.txtcomentario.Location = New System.Drawing.Point(376, 52)
        Me.txtcomentario.Name = "txtcomentario"
        Me.txtcomentario.Size = New System.Drawing.Size(252, 23)
        Me.txtcomentario.TabIndex = 15
        '
        'txtvensubmonto
        '
        Me.txtvensubmonto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvensubmonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvensubmonto.Location = New System.Drawing.Point(802, 13)
        Me.txtvensubmonto.Name = "txtvensubmonto"
        Me.txtvensubmonto.Size = New System.Drawing.Size(188, 26)
        Me.txtvensubmonto.TabIndex = 14
        '
        'txtvenigv
        '
        Me.txtvenigv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtvenigv.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtvenigv.Location = New System.Drawing.Point(802, 39)
        Me.txtvenigv.Name = "txtvenigv"
        Me.txtvenigv.Size = New System.Drawing.Size(188, 26)
        Me.txtvenigv.TabIndex = 13
        '
        'txtusunombre
        '
        Me.txtusunombre.Location = New System.Drawing.Point(269, 52)
        Me.txtusunombre.Name = "txtusunombre"
        Me.txtusunombre.Size = New System.Drawing.Size(93, 23)
        Me.txtusunombre.TabIndex = 12
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(707, 18)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(98, 17)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Sub Total : S/."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(746, 42)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 17)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Igv. : S/."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(684, 65)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(122, 17)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Compra Total : S/."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(214, 55)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 17)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "Usuario :"
        '
        'txtarea
        '
        Me.txtarea.Location = New System.Drawing.Point(44, 52)
        Me.txtarea.Name = "txtarea"
        Me.txtarea.Size = New System.Drawing.Size(148, 23)
        Me.txtarea.TabIndex = 5
        '
        'txtvenmontoletras
        '
        Me.txtvenmontoletras.Location = New System.Drawing.Point(44, 17)
        Me.txtvenmontoletras.Name = "txtvenmontoletras"
        Me.txtvenmontoletras.Size = New System.Drawing.Size(584, 23)
        Me.txtvenmontoletras.TabIndex = 4
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 17)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Son :"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.SeaGreen
        Me.GroupBox5.Controls.Add(Me.txtvenmonto)
        Me.GroupBox5.Controls.Add(Me.txtcomentario)
        Me.GroupBox5.Controls.Add(Me.txtvensubmonto)
        Me.GroupBox5.Controls.Add(Me.txtvenigv)
        Me.GroupBox5.Controls.Add(Me.txtusunombre)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.txtarea)
        Me.GroupBox5.Controls.Add(Me.txtvenmontoletras)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(5, 578)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1000, 97)
        Me.GroupBox5.TabIndex = 17
        Me.GroupBox5.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 55)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(46, 17)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Area :"
        '
        'dgsunat
        '
        Me.dgsunat.AllowUserToAddRows = False
        Me.dgsunat.AllowUserToDeleteRows = False
        Me.dgsunat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgsunat.Location = New System.Drawing.Point(309, 200)
        Me.dgsunat.Name = "dgsunat"
        Me.dgsunat.ReadOnly = True
        Me.dgsunat.RowHeadersWidth = 51
        Me.dgsunat.Size = New System.Drawing.Size(199, 143)
        Me.dgsunat.TabIndex = 33
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(-3, 102)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersWidth = 51
        Me.DataGridView2.Size = New System.Drawing.Size(913, 333)
        Me.DataGridView2.TabIndex = 1
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Inv_id, Me.art_id, Me.Art_nombre, Me.cantidad, Me.precioventa, Me.Importe, Me.PrecioIGV})
        Me.DataGridView1.Location = New System.Drawing.Point(0, 14)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 51
        Me.DataGridView1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView1.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Blue
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(920, 357)
        Me.DataGridView1.TabIndex = 0
        '
        'Inv_id
        '
        Me.Inv_id.DataPropertyName = "dtcoti_id"
        DataGridViewCellStyle1.Format = "N3"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Inv_id.DefaultCellStyle = DataGridViewCellStyle1
        Me.Inv_id.HeaderText = "dtcoti_id"
        Me.Inv_id.MinimumWidth = 6
        Me.Inv_id.Name = "Inv_id"
        Me.Inv_id.ReadOnly = True
        Me.Inv_id.Visible = False
        Me.Inv_id.Width = 61
        '
        'art_id
        '
        Me.art_id.DataPropertyName = "art_id"
        Me.art_id.HeaderText = "CodU"
        Me.art_id.MinimumWidth = 2
        Me.art_id.Name = "art_id"
        Me.art_id.ReadOnly = True
        Me.art_id.Width = 60
        '
        'Art_nombre
        '
        Me.Art_nombre.DataPropertyName = "Articulo"
        Me.Art_nombre.HeaderText = "Articulo"
        Me.Art_nombre.MinimumWidth = 6
        Me.Art_nombre.Name = "Art_nombre"
        Me.Art_nombre.ReadOnly = True
        Me.Art_nombre.Width = 560
        '
        'cantidad
        '
        Me.cantidad.DataPropertyName = "Cantidad"
        Me.cantidad.HeaderText = "Cantidad"
        Me.cantidad.MinimumWidth = 6
        Me.cantidad.Name = "cantidad"
        Me.cantidad.Width = 74
        '
        'precioventa
        '
        Me.precioventa.DataPropertyName = "Precio"
        Me.precioventa.HeaderText = "Precio"
        Me.precioventa.MinimumWidth = 6
        Me.precioventa.Name = "precioventa"
        Me.precioventa.Width = 62
        '
        'Importe
        '
        Me.Importe.DataPropertyName = "Importe"
        Me.Importe.HeaderText = "Importe"
        Me.Importe.MinimumWidth = 6
        Me.Importe.Name = "Importe"
        Me.Importe.ReadOnly = True
        Me.Importe.Width = 67
        '
        'PrecioIGV
        '
        Me.PrecioIGV.DataPropertyName = "precioigv"
        Me.PrecioIGV.HeaderText = "i"
        Me.PrecioIGV.MinimumWidth = 2
        Me.PrecioIGV.Name = "PrecioIGV"
        Me.PrecioIGV.ReadOnly = True
        Me.PrecioIGV.Width = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.DataGridView2)
        Me.GroupBox3.Controls.Add(Me.DataGridView1)
        Me.GroupBox3.Controls.Add(Me.dgsunat)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 225)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(922, 360)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        '
        'GrupoCondi
        '
        Me.GrupoCondi.Controls.Add(Me.btnaceptacierra)
        Me.GrupoCondi.Controls.Add(Me.btncerrarframe)
        Me.GrupoCondi.Controls.Add(Me.DgvCondiciones)
        Me.GrupoCondi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrupoCondi.Location = New System.Drawing.Point(293, 299)
        Me.GrupoCondi.Name = "GrupoCondi"
        Me.GrupoCondi.Size = New System.Drawing.Size(485, 204)
        Me.GrupoCondi.TabIndex = 39
        Me.GrupoCondi.TabStop = False
        Me.GrupoCondi.Text = "Seleccione condiciones"
        Me.GrupoCondi.Visible = False
        '
        'btnaceptacierra
        '
        Me.btnaceptacierra.Location = New System.Drawing.Point(357, 178)
        Me.btnaceptacierra.Name = "btnaceptacierra"
        Me.btnaceptacierra.Size = New System.Drawing.Size(79, 23)
        Me.btnaceptacierra.TabIndex = 2
        Me.btnaceptacierra.Text = "Agregar Cond"
        Me.btnaceptacierra.UseVisualStyleBackColor = True
        '
        'btncerrarframe
        '
        Me.btncerrarframe.ForeColor = System.Drawing.Color.Red
        Me.btncerrarframe.Location = New System.Drawing.Point(454, 178)
        Me.btncerrarframe.Name = "btncerrarframe"
        Me.btncerrarframe.Size = New System.Drawing.Size(25, 23)
        Me.btncerrarframe.TabIndex = 1
        Me.btncerrarframe.Text = "X"
        Me.btncerrarframe.UseVisualStyleBackColor = True
        '
        'DgvCondiciones
        '
        Me.DgvCondiciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvCondiciones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Condiciones})
        Me.DgvCondiciones.Location = New System.Drawing.Point(6, 20)
        Me.DgvCondiciones.Name = "DgvCondiciones"
        Me.DgvCondiciones.RowHeadersVisible = False
        Me.DgvCondiciones.RowHeadersWidth = 51
        Me.DgvCondiciones.Size = New System.Drawing.Size(473, 155)
        Me.DgvCondiciones.TabIndex = 0
        '
        'Id
        '
        Me.Id.HeaderText = "Nº"
        Me.Id.MinimumWidth = 6
        Me.Id.Name = "Id"
        Me.Id.Width = 25
        '
        'Condiciones
        '
        Me.Condiciones.DataPropertyName = "cond_nombre"
        Me.Condiciones.HeaderText = "Condiciones"
        Me.Condiciones.MinimumWidth = 6
        Me.Condiciones.Name = "Condiciones"
        Me.Condiciones.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Condiciones.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Condiciones.Width = 400
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(674, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Cant. :"
        '
        'optsinigv
        '
        Me.optsinigv.AutoSize = True
        Me.optsinigv.Location = New System.Drawing.Point(6, 33)
        Me.optsinigv.Name = "optsinigv"
        Me.optsinigv.Size = New System.Drawing.Size(98, 19)
        Me.optsinigv.TabIndex = 31
        Me.optsinigv.TabStop = True
        Me.optsinigv.Text = "No Inluye IVG"
        Me.optsinigv.UseVisualStyleBackColor = True
        '
        'optconigv
        '
        Me.optconigv.AutoSize = True
        Me.optconigv.Checked = True
        Me.optconigv.Location = New System.Drawing.Point(6, 15)
        Me.optconigv.Name = "optconigv"
        Me.optconigv.Size = New System.Drawing.Size(85, 19)
        Me.optconigv.TabIndex = 30
        Me.optconigv.TabStop = True
        Me.optconigv.Text = "Incluye IGV"
        Me.optconigv.UseVisualStyleBackColor = True
        '
        'cboestnombre
        '
        Me.cboestnombre.FormattingEnabled = True
        Me.cboestnombre.Location = New System.Drawing.Point(690, 129)
        Me.cboestnombre.Name = "cboestnombre"
        Me.cboestnombre.Size = New System.Drawing.Size(124, 23)
        Me.cboestnombre.TabIndex = 27
        '
        'cbocpagnombre
        '
        Me.cbocpagnombre.FormattingEnabled = True
        Me.cbocpagnombre.Location = New System.Drawing.Point(82, 68)
        Me.cbocpagnombre.Name = "cbocpagnombre"
        Me.cbocpagnombre.Size = New System.Drawing.Size(140, 23)
        Me.cbocpagnombre.TabIndex = 25
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(689, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 15)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Estado :"
        '
        'cboclinombre
        '
        Me.cboclinombre.FormattingEnabled = True
        Me.cboclinombre.Location = New System.Drawing.Point(98, 109)
        Me.cboclinombre.Name = "cboclinombre"
        Me.cboclinombre.Size = New System.Drawing.Size(284, 23)
        Me.cboclinombre.TabIndex = 4
        '
        'txtclidoc
        '
        Me.txtclidoc.Location = New System.Drawing.Point(98, 81)
        Me.txtclidoc.Name = "txtclidoc"
        Me.txtclidoc.Size = New System.Drawing.Size(284, 21)
        Me.txtclidoc.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtven_id)
        Me.GroupBox1.Controls.Add(Me.CboAlmacen)
        Me.GroupBox1.Controls.Add(Me.Btnsucursal)
        Me.GroupBox1.Controls.Add(Me.btncliente)
        Me.GroupBox1.Controls.Add(Me.cbosucursal)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.cboestnombre)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.btnguardar)
        Me.GroupBox1.Controls.Add(Me.cboclinombre)
        Me.GroupBox1.Controls.Add(Me.txtclidoc)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.dtpfecha)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, -4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(921, 165)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        '
        'txtven_id
        '
        Me.txtven_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtven_id.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtven_id.Location = New System.Drawing.Point(340, 12)
        Me.txtven_id.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtven_id.Name = "txtven_id"
        Me.txtven_id.Size = New System.Drawing.Size(41, 13)
        Me.txtven_id.TabIndex = 43
        Me.txtven_id.Text = "0000"
        Me.txtven_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CboAlmacen
        '
        Me.CboAlmacen.FormattingEnabled = True
        Me.CboAlmacen.Location = New System.Drawing.Point(98, 35)
        Me.CboAlmacen.Margin = New System.Windows.Forms.Padding(2)
        Me.CboAlmacen.Name = "CboAlmacen"
        Me.CboAlmacen.Size = New System.Drawing.Size(284, 23)
        Me.CboAlmacen.TabIndex = 1
        '
        'Btnsucursal
        '
        Me.Btnsucursal.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Btnsucursal.ForeColor = System.Drawing.Color.Blue
        Me.Btnsucursal.Location = New System.Drawing.Point(380, 137)
        Me.Btnsucursal.Name = "Btnsucursal"
        Me.Btnsucursal.Size = New System.Drawing.Size(23, 25)
        Me.Btnsucursal.TabIndex = 41
        Me.Btnsucursal.Text = "..."
        Me.Btnsucursal.UseVisualStyleBackColor = False
        '
        'btncliente
        '
        Me.btncliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btncliente.ForeColor = System.Drawing.Color.Blue
        Me.btncliente.Location = New System.Drawing.Point(380, 109)
        Me.btncliente.Name = "btncliente"
        Me.btncliente.Size = New System.Drawing.Size(23, 25)
        Me.btncliente.TabIndex = 41
        Me.btncliente.Text = "..."
        Me.btncliente.UseVisualStyleBackColor = False
        '
        'cbosucursal
        '
        Me.cbosucursal.FormattingEnabled = True
        Me.cbosucursal.Location = New System.Drawing.Point(99, 137)
        Me.cbosucursal.Name = "cbosucursal"
        Me.cbosucursal.Size = New System.Drawing.Size(283, 23)
        Me.cbosucursal.TabIndex = 5
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.optconigv)
        Me.GroupBox6.Controls.Add(Me.optsinigv)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.cbocpagnombre)
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(687, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(228, 97)
        Me.GroupBox6.TabIndex = 35
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Condicion Pago"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(1, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 15)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Forma Pago:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(26, 137)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(66, 15)
        Me.Label29.TabIndex = 39
        Me.Label29.Text = "Sede/Suc :"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.btnvercondiciones)
        Me.GroupBox8.Controls.Add(Me.Label23)
        Me.GroupBox8.Controls.Add(Me.txtObserva)
        Me.GroupBox8.Location = New System.Drawing.Point(409, 5)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(274, 160)
        Me.GroupBox8.TabIndex = 38
        Me.GroupBox8.TabStop = False
        '
        'btnvercondiciones
        '
        Me.btnvercondiciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnvercondiciones.Location = New System.Drawing.Point(226, 7)
        Me.btnvercondiciones.Name = "btnvercondiciones"
        Me.btnvercondiciones.Size = New System.Drawing.Size(37, 22)
        Me.btnvercondiciones.TabIndex = 6
        Me.btnvercondiciones.Text = "Ver.."
        Me.btnvercondiciones.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnvercondiciones.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(6, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(126, 15)
        Me.Label23.TabIndex = 18
        Me.Label23.Text = "Condiciones de Venta"
        '
        'txtObserva
        '
        Me.txtObserva.Location = New System.Drawing.Point(6, 30)
        Me.txtObserva.Multiline = True
        Me.txtObserva.Name = "txtObserva"
        Me.txtObserva.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtObserva.Size = New System.Drawing.Size(257, 128)
        Me.txtObserva.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 15)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "RUC/Cliente :"
        '
        'dtpfecha
        '
        Me.dtpfecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpfecha.Location = New System.Drawing.Point(98, 57)
        Me.dtpfecha.Name = "dtpfecha"
        Me.dtpfecha.Size = New System.Drawing.Size(284, 21)
        Me.dtpfecha.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Razon Social :"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(30, 37)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(64, 15)
        Me.Label32.TabIndex = 1
        Me.Label32.Text = "Almacen  :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(45, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 15)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Fecha :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(267, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Nº Cotizacion :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(626, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Stock :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(415, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Precio :"
        '
        'txtartprecioventa
        '
        Me.txtartprecioventa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtartprecioventa.Location = New System.Drawing.Point(417, 29)
        Me.txtartprecioventa.Name = "txtartprecioventa"
        Me.txtartprecioventa.Size = New System.Drawing.Size(46, 20)
        Me.txtartprecioventa.TabIndex = 5
        '
        'txtartnombre
        '
        Me.txtartnombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtartnombre.Location = New System.Drawing.Point(44, 29)
        Me.txtartnombre.Name = "txtartnombre"
        Me.txtartnombre.Size = New System.Drawing.Size(370, 20)
        Me.txtartnombre.TabIndex = 4
        '
        'txtart_id
        '
        Me.txtart_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtart_id.Location = New System.Drawing.Point(4, 29)
        Me.txtart_id.Name = "txtart_id"
        Me.txtart_id.Size = New System.Drawing.Size(42, 20)
        Me.txtart_id.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(52, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Articulo :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Cod:"
        '
        'Grupoarticulos
        '
        Me.Grupoarticulos.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.Grupoarticulos.Controls.Add(Me.Label30)
        Me.Grupoarticulos.Controls.Add(Me.txtobservaitem)
        Me.Grupoarticulos.Controls.Add(Me.btnmodi)
        Me.Grupoarticulos.Controls.Add(Me.Label26)
        Me.Grupoarticulos.Controls.Add(Me.btnlimpiar)
        Me.Grupoarticulos.Controls.Add(Me.btnagregar)
        Me.Grupoarticulos.Controls.Add(Me.chbartprecioventamayor)
        Me.Grupoarticulos.Controls.Add(Me.txtvenimporte)
        Me.Grupoarticulos.Controls.Add(Me.txtvencant)
        Me.Grupoarticulos.Controls.Add(Me.txtartstock)
        Me.Grupoarticulos.Controls.Add(Me.txtPreciov)
        Me.Grupoarticulos.Controls.Add(Me.txtPrecioDist)
        Me.Grupoarticulos.Controls.Add(Me.txtartprecioventamayor)
        Me.Grupoarticulos.Controls.Add(Me.Label18)
        Me.Grupoarticulos.Controls.Add(Me.Label17)
        Me.Grupoarticulos.Controls.Add(Me.Label16)
        Me.Grupoarticulos.Controls.Add(Me.Label31)
        Me.Grupoarticulos.Controls.Add(Me.Label15)
        Me.Grupoarticulos.Controls.Add(Me.Label14)
        Me.Grupoarticulos.Controls.Add(Me.txtartprecioventa)
        Me.Grupoarticulos.Controls.Add(Me.txtartnombre)
        Me.Grupoarticulos.Controls.Add(Me.txtart_id)
        Me.Grupoarticulos.Controls.Add(Me.Label12)
        Me.Grupoarticulos.Controls.Add(Me.Label13)
        Me.Grupoarticulos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grupoarticulos.ForeColor = System.Drawing.Color.Transparent
        Me.Grupoarticulos.Location = New System.Drawing.Point(5, 153)
        Me.Grupoarticulos.Name = "Grupoarticulos"
        Me.Grupoarticulos.Size = New System.Drawing.Size(921, 80)
        Me.Grupoarticulos.TabIndex = 14
        Me.Grupoarticulos.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 53)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(0, 13)
        Me.Label30.TabIndex = 27
        '
        'txtobservaitem
        '
        Me.txtobservaitem.Location = New System.Drawing.Point(44, 50)
        Me.txtobservaitem.Name = "txtobservaitem"
        Me.txtobservaitem.Size = New System.Drawing.Size(713, 20)
        Me.txtobservaitem.TabIndex = 26
        '
        'btnmodi
        '
        Me.btnmodi.ForeColor = System.Drawing.Color.Gold
        Me.btnmodi.Location = New System.Drawing.Point(857, 26)
        Me.btnmodi.Name = "btnmodi"
        Me.btnmodi.Size = New System.Drawing.Size(24, 23)
        Me.btnmodi.TabIndex = 25
        Me.btnmodi.Text = "↑↑"
        Me.btnmodi.UseVisualStyleBackColor = True
        '
        'txtPrecioDist
        '
        Me.txtPrecioDist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrecioDist.Location = New System.Drawing.Point(514, 29)
        Me.txtPrecioDist.Name = "txtPrecioDist"
        Me.txtPrecioDist.Size = New System.Drawing.Size(43, 20)
        Me.txtPrecioDist.TabIndex = 12
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(513, 15)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(38, 13)
        Me.Label31.TabIndex = 7
        Me.Label31.Text = "P/D :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(469, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "P/M :"
        '
        'frmCotizacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(1136, 679)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GrupoCondi)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Grupoarticulos)
        Me.MaximizeBox = False
        Me.Name = "frmCotizacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "COTIZACION DE PRODUCTOS"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.dgsunat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GrupoCondi.ResumeLayout(False)
        CType(Me.DgvCondiciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.Grupoarticulos.ResumeLayout(False)
        Me.Grupoarticulos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label26 As Label
    Friend WithEvents btnlimpiar As Button
    Friend WithEvents btnagregar As Button
    Friend WithEvents chbartprecioventamayor As CheckBox
    Friend WithEvents txtvenimporte As TextBox
    Friend WithEvents txtartstock As TextBox
    Friend WithEvents txtPreciov As TextBox
    Friend WithEvents txtartprecioventamayor As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents btncerrar As Button
    Friend WithEvents btnimprimir As Button
    Friend WithEvents btngeneraventa As Button
    Friend WithEvents btnbuscar As Button
    Friend WithEvents btnmodificar As Button
    Friend WithEvents txtvencant As TextBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents btnguardar As Button
    Friend WithEvents btnnuevo As Button
    Friend WithEvents txtvenmonto As TextBox
    Friend WithEvents txtcomentario As TextBox
    Friend WithEvents txtvensubmonto As TextBox
    Friend WithEvents txtvenigv As TextBox
    Friend WithEvents txtusunombre As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txtarea As TextBox
    Friend WithEvents txtvenmontoletras As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label24 As Label
    Friend WithEvents dgsunat As DataGridView
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label17 As Label
    Friend WithEvents dtfechavcto As DateTimePicker
    Friend WithEvents txtserie As TextBox
    Friend WithEvents optsinigv As RadioButton
    Friend WithEvents optconigv As RadioButton
    Friend WithEvents cboestnombre As ComboBox
    Friend WithEvents cboepagnombre As ComboBox
    Friend WithEvents cbocpagnombre As ComboBox
    Friend WithEvents txtGuia As TextBox
    Friend WithEvents txtven_coti_id As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtclidireccion As TextBox
    Friend WithEvents cboclinombre As ComboBox
    Friend WithEvents txtclidoc As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cbodocnombre As ComboBox
    Friend WithEvents dtpfecha As DateTimePicker
    Friend WithEvents txtObserva As TextBox
    Friend WithEvents txtnumdoc As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents txtartprecioventa As TextBox
    Friend WithEvents txtartnombre As TextBox
    Friend WithEvents txtart_id As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Grupoarticulos As GroupBox
    Friend WithEvents Label15 As Label
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Label23 As Label
    Friend WithEvents btnvercondiciones As Button
    Friend WithEvents GrupoCondi As GroupBox
    Friend WithEvents DgvCondiciones As DataGridView
    Friend WithEvents btncerrarframe As Button
    Friend WithEvents btnaceptacierra As Button
    Friend WithEvents Id As DataGridViewCheckBoxColumn
    Friend WithEvents Condiciones As DataGridViewTextBoxColumn
    Friend WithEvents cbosucursal As ComboBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Btnsucursal As Button
    Friend WithEvents btncliente As Button
    Friend WithEvents btnmodi As Button
    Friend WithEvents Inv_id As DataGridViewTextBoxColumn
    Friend WithEvents art_id As DataGridViewTextBoxColumn
    Friend WithEvents Art_nombre As DataGridViewTextBoxColumn
    Friend WithEvents cantidad As DataGridViewTextBoxColumn
    Friend WithEvents precioventa As DataGridViewTextBoxColumn
    Friend WithEvents Importe As DataGridViewTextBoxColumn
    Friend WithEvents PrecioIGV As DataGridViewTextBoxColumn
    Friend WithEvents Label30 As Label
    Friend WithEvents txtobservaitem As TextBox
    Friend WithEvents txtPrecioDist As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents txtven_id As Label
    Friend WithEvents CboAlmacen As ComboBox
    Friend WithEvents Label32 As Label
    Friend WithEvents BtnCancelacionCotizacion As Button
    Friend WithEvents BtnRechazarcotizacion As Button
    Friend WithEvents btnAceptarcotizacion As Button
End Class
