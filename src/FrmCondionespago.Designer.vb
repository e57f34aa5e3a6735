<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmCondionespago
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
        DgvCondiciones = New DataGridView()
        Id = New DataGridViewCheckBoxColumn()
        Condiciones = New DataGridViewTextBoxColumn()
        btnAceptar = New Button()
        btnCancelar = New Button()
        CType(DgvCondiciones, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' DgvCondiciones
        ' 
        DgvCondiciones.AllowUserToAddRows = False
        DgvCondiciones.AllowUserToDeleteRows = False
        DgvCondiciones.AutoGenerateColumns = False
        DgvCondiciones.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DgvCondiciones.Columns.AddRange(New DataGridViewColumn() {Id, Condiciones})
        DgvCondiciones.Location = New Point(6, 6)
        DgvCondiciones.Name = "DgvCondiciones"
        DgvCondiciones.RowHeadersVisible = False
        DgvCondiciones.Size = New Size(473, 180)
        DgvCondiciones.TabIndex = 0
        ' 
        ' Id
        ' 
        Id.HeaderText = "Nº"
        Id.Name = "Id"
        Id.Width = 25
        ' 
        ' Condiciones
        ' 
        Condiciones.DataPropertyName = "cond_nombre"
        Condiciones.HeaderText = "Condiciones"
        Condiciones.Name = "Condiciones"
        Condiciones.ReadOnly = True
        Condiciones.SortMode = DataGridViewColumnSortMode.NotSortable
        Condiciones.Width = 425
        ' 
        ' btnAceptar
        ' 
        btnAceptar.Location = New Point(313, 192)
        btnAceptar.Name = "btnAceptar"
        btnAceptar.Size = New Size(80, 25)
        btnAceptar.TabIndex = 1
        btnAceptar.Text = "Aceptar"
        btnAceptar.UseVisualStyleBackColor = True
        ' 
        ' btnCancelar
        ' 
        btnCancelar.DialogResult = DialogResult.Cancel
        btnCancelar.Location = New Point(399, 192)
        btnCancelar.Name = "btnCancelar"
        btnCancelar.Size = New Size(80, 25)
        btnCancelar.TabIndex = 2
        btnCancelar.Text = "Cancelar"
        btnCancelar.UseVisualStyleBackColor = True
        ' 
        ' FrmCondionespago
        ' 
        AcceptButton = btnAceptar
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        CancelButton = btnCancelar
        ClientSize = New Size(485, 223)
        Controls.Add(btnCancelar)
        Controls.Add(btnAceptar)
        Controls.Add(DgvCondiciones)
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        MaximizeBox = False
        MinimizeBox = False
        Name = "FrmCondionespago"
        ShowInTaskbar = False
        Text = "Seleccione condiciones"
        CType(DgvCondiciones, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents DgvCondiciones As DataGridView
    Friend WithEvents Id As DataGridViewCheckBoxColumn
    Friend WithEvents Condiciones As DataGridViewTextBoxColumn
    Friend WithEvents btnAceptar As Button
    Friend WithEvents btnCancelar As Button
End Class
