<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmanularventa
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtven_id = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtdoc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtfecha = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtcli = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbmonto = New System.Windows.Forms.Label()
        Me.btnanular = New System.Windows.Forms.Button()
        Me.btncerrar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Nº Venta"
        '
        'txtven_id
        '
        Me.txtven_id.Location = New System.Drawing.Point(100, 15)
        Me.txtven_id.Name = "txtven_id"
        Me.txtven_id.ReadOnly = True
        Me.txtven_id.Size = New System.Drawing.Size(100, 22)
        Me.txtven_id.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Documento"
        '
        'txtdoc
        '
        Me.txtdoc.Location = New System.Drawing.Point(100, 45)
        Me.txtdoc.Name = "txtdoc"
        Me.txtdoc.ReadOnly = True
        Me.txtdoc.Size = New System.Drawing.Size(160, 22)
        Me.txtdoc.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Fecha"
        '
        'txtfecha
        '
        Me.txtfecha.Location = New System.Drawing.Point(100, 75)
        Me.txtfecha.Name = "txtfecha"
        Me.txtfecha.ReadOnly = True
        Me.txtfecha.Size = New System.Drawing.Size(160, 22)
        Me.txtfecha.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Cliente"
        '
        'txtcli
        '
        Me.txtcli.Location = New System.Drawing.Point(100, 105)
        Me.txtcli.Name = "txtcli"
        Me.txtcli.ReadOnly = True
        Me.txtcli.Size = New System.Drawing.Size(280, 22)
        Me.txtcli.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Monto S/."
        '
        'lbmonto
        '
        Me.lbmonto.AutoSize = True
        Me.lbmonto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lbmonto.Location = New System.Drawing.Point(100, 136)
        Me.lbmonto.Name = "lbmonto"
        Me.lbmonto.Text = "0.00"
        '
        'btnanular
        '
        Me.btnanular.Location = New System.Drawing.Point(180, 170)
        Me.btnanular.Name = "btnanular"
        Me.btnanular.Size = New System.Drawing.Size(95, 30)
        Me.btnanular.TabIndex = 4
        Me.btnanular.Text = "Anular"
        Me.btnanular.UseVisualStyleBackColor = True
        '
        'btncerrar
        '
        Me.btncerrar.Location = New System.Drawing.Point(285, 170)
        Me.btncerrar.Name = "btncerrar"
        Me.btncerrar.Size = New System.Drawing.Size(95, 30)
        Me.btncerrar.TabIndex = 5
        Me.btncerrar.Text = "Cerrar"
        Me.btncerrar.UseVisualStyleBackColor = True
        '
        'frmanularventa
        '
        Me.ClientSize = New System.Drawing.Size(400, 215)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtven_id)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtdoc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtfecha)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtcli)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbmonto)
        Me.Controls.Add(Me.btnanular)
        Me.Controls.Add(Me.btncerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmanularventa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ANULAR VENTA"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtven_id As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtdoc As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtfecha As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtcli As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lbmonto As Label
    Friend WithEvents btnanular As Button
    Friend WithEvents btncerrar As Button
End Class
