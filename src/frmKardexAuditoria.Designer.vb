<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmKardexAuditoria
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtArticulo = New System.Windows.Forms.TextBox()
        Me.dgvKardex = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtAlmacen = New System.Windows.Forms.TextBox()
        Me.BtnConsultar = New System.Windows.Forms.Button()
        Me.CmdCErrar = New System.Windows.Forms.Button()
        Me.BtnExportar = New System.Windows.Forms.Button()
        Me.TxtArt_id = New System.Windows.Forms.Label()
        CType(Me.dgvKardex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Seleccione Un Articulo"
        '
        'TxtArticulo
        '
        Me.TxtArticulo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TxtArticulo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TxtArticulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtArticulo.Location = New System.Drawing.Point(27, 28)
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.Size = New System.Drawing.Size(608, 22)
        Me.TxtArticulo.TabIndex = 1
        '
        'dgvKardex
        '
        Me.dgvKardex.AllowUserToAddRows = False
        Me.dgvKardex.AllowUserToDeleteRows = False
        Me.dgvKardex.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvKardex.Location = New System.Drawing.Point(12, 63)
        Me.dgvKardex.Name = "dgvKardex"
        Me.dgvKardex.ReadOnly = True
        Me.dgvKardex.RowHeadersWidth = 51
        Me.dgvKardex.RowTemplate.Height = 24
        Me.dgvKardex.Size = New System.Drawing.Size(1467, 659)
        Me.dgvKardex.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(659, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Nro Almacen :"
        '
        'TxtAlmacen
        '
        Me.TxtAlmacen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAlmacen.Location = New System.Drawing.Point(662, 27)
        Me.TxtAlmacen.Name = "TxtAlmacen"
        Me.TxtAlmacen.Size = New System.Drawing.Size(134, 22)
        Me.TxtAlmacen.TabIndex = 4
        '
        'BtnConsultar
        '
        Me.BtnConsultar.Location = New System.Drawing.Point(945, 12)
        Me.BtnConsultar.Name = "BtnConsultar"
        Me.BtnConsultar.Size = New System.Drawing.Size(143, 45)
        Me.BtnConsultar.TabIndex = 5
        Me.BtnConsultar.Text = "Consultar"
        Me.BtnConsultar.UseVisualStyleBackColor = True
        '
        'CmdCErrar
        '
        Me.CmdCErrar.Location = New System.Drawing.Point(1320, 12)
        Me.CmdCErrar.Name = "CmdCErrar"
        Me.CmdCErrar.Size = New System.Drawing.Size(109, 45)
        Me.CmdCErrar.TabIndex = 6
        Me.CmdCErrar.Text = "Cerrar"
        Me.CmdCErrar.UseVisualStyleBackColor = True
        '
        'BtnExportar
        '
        Me.BtnExportar.Location = New System.Drawing.Point(1155, 12)
        Me.BtnExportar.Name = "BtnExportar"
        Me.BtnExportar.Size = New System.Drawing.Size(115, 45)
        Me.BtnExportar.TabIndex = 7
        Me.BtnExportar.Text = "Exportar"
        Me.BtnExportar.UseVisualStyleBackColor = True
        '
        'TxtArt_id
        '
        Me.TxtArt_id.AutoSize = True
        Me.TxtArt_id.Location = New System.Drawing.Point(24, 30)
        Me.TxtArt_id.Name = "TxtArt_id"
        Me.TxtArt_id.Size = New System.Drawing.Size(28, 16)
        Me.TxtArt_id.TabIndex = 8
        Me.TxtArt_id.Text = "000"
        '
        'frmKardexAuditoria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1491, 760)
        Me.Controls.Add(Me.TxtArticulo)
        Me.Controls.Add(Me.TxtArt_id)
        Me.Controls.Add(Me.BtnExportar)
        Me.Controls.Add(Me.CmdCErrar)
        Me.Controls.Add(Me.BtnConsultar)
        Me.Controls.Add(Me.TxtAlmacen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgvKardex)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmKardexAuditoria"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmKardexAuditoria"
        CType(Me.dgvKardex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents TxtArticulo As TextBox
    Friend WithEvents dgvKardex As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtAlmacen As TextBox
    Friend WithEvents BtnConsultar As Button
    Friend WithEvents CmdCErrar As Button
    Friend WithEvents BtnExportar As Button
    Friend WithEvents TxtArt_id As Label
End Class
