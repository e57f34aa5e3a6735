<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportePedidos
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
        Me.LabelEmpresa = New System.Windows.Forms.Label()
        Me.LabelFecha = New System.Windows.Forms.Label()
        Me.lbFecha = New System.Windows.Forms.Label()
        Me.LabelEstudiante = New System.Windows.Forms.Label()
        Me.lbAlmacen = New System.Windows.Forms.Label()
        Me.LineaTop = New System.Windows.Forms.Label()
        Me.Punto1 = New System.Windows.Forms.Label()
        Me.Punto2 = New System.Windows.Forms.Label()
        Me.Punto3 = New System.Windows.Forms.Label()
        Me.Punto4 = New System.Windows.Forms.Label()
        Me.Punto5 = New System.Windows.Forms.Label()
        Me.LineaFondo = New System.Windows.Forms.Label()
        Me.LabelCursadas = New System.Windows.Forms.Label()
        Me.lbCursadas = New System.Windows.Forms.Label()
        Me.Labelresponsable = New System.Windows.Forms.Label()
        Me.Labellineafirma = New System.Windows.Forms.Label()
        Me.LabelPagina = New System.Windows.Forms.Label()
        Me.lbNumeroPagina = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelEmpresa
        '
        Me.LabelEmpresa.Location = New System.Drawing.Point(100, 40)
        Me.LabelEmpresa.Name = "LabelEmpresa"
        Me.LabelEmpresa.Size = New System.Drawing.Size(500, 30)
        Me.LabelEmpresa.TabIndex = 0
        Me.LabelEmpresa.Text = "Empresa"
        '
        'LabelFecha
        '
        Me.LabelFecha.Location = New System.Drawing.Point(100, 100)
        Me.LabelFecha.Name = "LabelFecha"
        Me.LabelFecha.Size = New System.Drawing.Size(70, 20)
        Me.LabelFecha.TabIndex = 1
        Me.LabelFecha.Text = "Fecha :"
        '
        'lbFecha
        '
        Me.lbFecha.Location = New System.Drawing.Point(180, 100)
        Me.lbFecha.Name = "lbFecha"
        Me.lbFecha.Size = New System.Drawing.Size(200, 20)
        Me.lbFecha.TabIndex = 2
        Me.lbFecha.Text = ""
        '
        'LabelEstudiante
        '
        Me.LabelEstudiante.Location = New System.Drawing.Point(100, 125)
        Me.LabelEstudiante.Name = "LabelEstudiante"
        Me.LabelEstudiante.Size = New System.Drawing.Size(70, 20)
        Me.LabelEstudiante.TabIndex = 3
        Me.LabelEstudiante.Text = "Almacen :"
        '
        'lbAlmacen
        '
        Me.lbAlmacen.Location = New System.Drawing.Point(180, 125)
        Me.lbAlmacen.Name = "lbAlmacen"
        Me.lbAlmacen.Size = New System.Drawing.Size(200, 20)
        Me.lbAlmacen.TabIndex = 4
        Me.lbAlmacen.Text = ""
        '
        'LineaTop
        '
        Me.LineaTop.Location = New System.Drawing.Point(100, 180)
        Me.LineaTop.Name = "LineaTop"
        Me.LineaTop.Size = New System.Drawing.Size(650, 20)
        Me.LineaTop.TabIndex = 5
        Me.LineaTop.Text = "________________________________________________________________________________________________________"
        '
        'Punto1
        '
        Me.Punto1.Location = New System.Drawing.Point(100, 200)
        Me.Punto1.Name = "Punto1"
        Me.Punto1.Size = New System.Drawing.Size(260, 20)
        Me.Punto1.TabIndex = 6
        Me.Punto1.Text = "Producto"
        '
        'Punto2
        '
        Me.Punto2.Location = New System.Drawing.Point(370, 200)
        Me.Punto2.Name = "Punto2"
        Me.Punto2.Size = New System.Drawing.Size(50, 20)
        Me.Punto2.TabIndex = 7
        Me.Punto2.Text = "Saldo"
        '
        'Punto3
        '
        Me.Punto3.Location = New System.Drawing.Point(430, 200)
        Me.Punto3.Name = "Punto3"
        Me.Punto3.Size = New System.Drawing.Size(80, 20)
        Me.Punto3.TabIndex = 8
        Me.Punto3.Text = "Pedido"
        '
        'Punto4
        '
        Me.Punto4.Location = New System.Drawing.Point(520, 200)
        Me.Punto4.Name = "Punto4"
        Me.Punto4.Size = New System.Drawing.Size(110, 20)
        Me.Punto4.TabIndex = 9
        Me.Punto4.Text = "Observacion"
        '
        'Punto5
        '
        Me.Punto5.Location = New System.Drawing.Point(640, 200)
        Me.Punto5.Name = "Punto5"
        Me.Punto5.Size = New System.Drawing.Size(110, 20)
        Me.Punto5.TabIndex = 10
        Me.Punto5.Text = "Tipo"
        '
        'LineaFondo
        '
        Me.LineaFondo.Location = New System.Drawing.Point(100, 225)
        Me.LineaFondo.Name = "LineaFondo"
        Me.LineaFondo.Size = New System.Drawing.Size(650, 20)
        Me.LineaFondo.TabIndex = 11
        Me.LineaFondo.Text = "________________________________________________________________________________________________________"
        '
        'LabelCursadas
        '
        Me.LabelCursadas.Location = New System.Drawing.Point(100, 245)
        Me.LabelCursadas.Name = "LabelCursadas"
        Me.LabelCursadas.Size = New System.Drawing.Size(90, 20)
        Me.LabelCursadas.TabIndex = 12
        Me.LabelCursadas.Text = "Nro. Items :"
        '
        'lbCursadas
        '
        Me.lbCursadas.Location = New System.Drawing.Point(200, 245)
        Me.lbCursadas.Name = "lbCursadas"
        Me.lbCursadas.Size = New System.Drawing.Size(60, 20)
        Me.lbCursadas.TabIndex = 13
        Me.lbCursadas.Text = "0"
        '
        'Labelresponsable
        '
        Me.Labelresponsable.Location = New System.Drawing.Point(100, 265)
        Me.Labelresponsable.Name = "Labelresponsable"
        Me.Labelresponsable.Size = New System.Drawing.Size(110, 20)
        Me.Labelresponsable.TabIndex = 14
        Me.Labelresponsable.Text = "Despachado por :"
        '
        'Labellineafirma
        '
        Me.Labellineafirma.Location = New System.Drawing.Point(220, 280)
        Me.Labellineafirma.Name = "Labellineafirma"
        Me.Labellineafirma.Size = New System.Drawing.Size(250, 20)
        Me.Labellineafirma.TabIndex = 15
        Me.Labellineafirma.Text = "__________________________________"
        '
        'LabelPagina
        '
        Me.LabelPagina.Location = New System.Drawing.Point(640, 300)
        Me.LabelPagina.Name = "LabelPagina"
        Me.LabelPagina.Size = New System.Drawing.Size(60, 20)
        Me.LabelPagina.TabIndex = 16
        Me.LabelPagina.Text = "Pagina :"
        '
        'lbNumeroPagina
        '
        Me.lbNumeroPagina.Location = New System.Drawing.Point(700, 300)
        Me.lbNumeroPagina.Name = "lbNumeroPagina"
        Me.lbNumeroPagina.Size = New System.Drawing.Size(50, 20)
        Me.lbNumeroPagina.TabIndex = 17
        Me.lbNumeroPagina.Text = "0"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(100, 330)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(650, 200)
        Me.DataGridView1.TabIndex = 18
        '
        'frmReportePedidos
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(850, 550)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.lbNumeroPagina)
        Me.Controls.Add(Me.LabelPagina)
        Me.Controls.Add(Me.Labellineafirma)
        Me.Controls.Add(Me.Labelresponsable)
        Me.Controls.Add(Me.lbCursadas)
        Me.Controls.Add(Me.LabelCursadas)
        Me.Controls.Add(Me.LineaFondo)
        Me.Controls.Add(Me.Punto5)
        Me.Controls.Add(Me.Punto4)
        Me.Controls.Add(Me.Punto3)
        Me.Controls.Add(Me.Punto2)
        Me.Controls.Add(Me.Punto1)
        Me.Controls.Add(Me.LineaTop)
        Me.Controls.Add(Me.lbAlmacen)
        Me.Controls.Add(Me.LabelEstudiante)
        Me.Controls.Add(Me.lbFecha)
        Me.Controls.Add(Me.LabelFecha)
        Me.Controls.Add(Me.LabelEmpresa)
        Me.AutoScroll = True
        Me.Name = "frmReportePedidos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pedido de Almacen"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelEmpresa As Label
    Friend WithEvents LabelFecha As Label
    Friend WithEvents lbFecha As Label
    Friend WithEvents LabelEstudiante As Label
    Friend WithEvents lbAlmacen As Label
    Friend WithEvents LineaTop As Label
    Friend WithEvents Punto1 As Label
    Friend WithEvents Punto2 As Label
    Friend WithEvents Punto3 As Label
    Friend WithEvents Punto4 As Label
    Friend WithEvents Punto5 As Label
    Friend WithEvents LineaFondo As Label
    Friend WithEvents LabelCursadas As Label
    Friend WithEvents lbCursadas As Label
    Friend WithEvents Labelresponsable As Label
    Friend WithEvents Labellineafirma As Label
    Friend WithEvents LabelPagina As Label
    Friend WithEvents lbNumeroPagina As Label
    Friend WithEvents DataGridView1 As DataGridView
End Class
