<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmKardex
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvKardex = New System.Windows.Forms.DataGridView()
        Me.btnObtenr = New System.Windows.Forms.Button()
        Me.btnCerrar = New System.Windows.Forms.Button()
        Me.DTFecha1 = New System.Windows.Forms.DateTimePicker()
        Me.DTFecha2 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtArticulo = New System.Windows.Forms.TextBox()
        Me.txtArt_id = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblSaldo = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        CType(Me.dgvKardex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvKardex
        '
        Me.dgvKardex.AllowUserToAddRows = False
        Me.dgvKardex.AllowUserToDeleteRows = False
        Me.dgvKardex.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgvKardex.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvKardex.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvKardex.Location = New System.Drawing.Point(7, 13)
        Me.dgvKardex.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvKardex.Name = "dgvKardex"
        Me.dgvKardex.RowHeadersVisible = False
        Me.dgvKardex.RowHeadersWidth = 51
        Me.dgvKardex.Size = New System.Drawing.Size(1351, 485)
        Me.dgvKardex.TabIndex = 0
        '
        'btnObtenr
        '
        Me.btnObtenr.Location = New System.Drawing.Point(772, 23)
        Me.btnObtenr.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnObtenr.Name = "btnObtenr"
        Me.btnObtenr.Size = New System.Drawing.Size(136, 39)
        Me.btnObtenr.TabIndex = 1
        Me.btnObtenr.Text = "ObtenerKardex"
        Me.btnObtenr.UseVisualStyleBackColor = True
        '
        'btnCerrar
        '
        Me.btnCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCerrar.Location = New System.Drawing.Point(1271, 33)
        Me.btnCerrar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(100, 48)
        Me.btnCerrar.TabIndex = 2
        Me.btnCerrar.Text = "Cerrar"
        Me.btnCerrar.UseVisualStyleBackColor = True
        '
        'DTFecha1
        '
        Me.DTFecha1.Enabled = False
        Me.DTFecha1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTFecha1.Location = New System.Drawing.Point(8, 38)
        Me.DTFecha1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DTFecha1.Name = "DTFecha1"
        Me.DTFecha1.Size = New System.Drawing.Size(148, 23)
        Me.DTFecha1.TabIndex = 4
        '
        'DTFecha2
        '
        Me.DTFecha2.Enabled = False
        Me.DTFecha2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTFecha2.Location = New System.Drawing.Point(165, 38)
        Me.DTFecha2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DTFecha2.Name = "DTFecha2"
        Me.DTFecha2.Size = New System.Drawing.Size(157, 23)
        Me.DTFecha2.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblSaldo)
        Me.GroupBox1.Controls.Add(Me.txtArticulo)
        Me.GroupBox1.Controls.Add(Me.txtArt_id)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DTFecha2)
        Me.GroupBox1.Controls.Add(Me.btnObtenr)
        Me.GroupBox1.Controls.Add(Me.DTFecha1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 14)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(1237, 70)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'txtArticulo
        '
        Me.txtArticulo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtArticulo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtArticulo.Location = New System.Drawing.Point(424, 37)
        Me.txtArticulo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(339, 23)
        Me.txtArticulo.TabIndex = 11
        '
        'txtArt_id
        '
        Me.txtArt_id.Location = New System.Drawing.Point(333, 38)
        Me.txtArt_id.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtArt_id.Name = "txtArt_id"
        Me.txtArt_id.Size = New System.Drawing.Size(79, 23)
        Me.txtArt_id.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(329, 18)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Cod/ID"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(417, 20)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Nombre Articulo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(165, 15)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Fecha Final"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Fecha Inicial"
        '
        'LblSaldo
        '
        Me.LblSaldo.BackColor = System.Drawing.Color.Black
        Me.LblSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSaldo.ForeColor = System.Drawing.Color.Yellow
        Me.LblSaldo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblSaldo.Location = New System.Drawing.Point(949, 24)
        Me.LblSaldo.Name = "LblSaldo"
        Me.LblSaldo.Size = New System.Drawing.Size(281, 36)
        Me.LblSaldo.TabIndex = 12
        Me.LblSaldo.Text = "SALDO ACT: 00000"
        Me.LblSaldo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvKardex)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 91)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1365, 518)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        '
        'FrmKardex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1391, 660)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCerrar)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "FrmKardex"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmKardex"
        CType(Me.dgvKardex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvKardex As DataGridView
    Friend WithEvents btnObtenr As Button
    Friend WithEvents btnCerrar As Button
    Friend WithEvents DTFecha1 As DateTimePicker
    Friend WithEvents DTFecha2 As DateTimePicker
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtArt_id As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtArticulo As TextBox
    Friend WithEvents LblSaldo As Label
    Friend WithEvents GroupBox2 As GroupBox
End Class
