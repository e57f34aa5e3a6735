<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmCotizacionSepararcotizacion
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
        BtnAceptar = New Button()
        BtnCerrar = New Button()
        Label1 = New Label()
        CboAlmacen = New ComboBox()
        SuspendLayout()
        ' 
        ' BtnAceptar
        ' 
        BtnAceptar.Location = New Point(22, 133)
        BtnAceptar.Margin = New Padding(4, 5, 4, 5)
        BtnAceptar.Name = "BtnAceptar"
        BtnAceptar.Size = New Size(173, 59)
        BtnAceptar.TabIndex = 0
        BtnAceptar.Text = "Aceptar"
        BtnAceptar.UseVisualStyleBackColor = True
        ' 
        ' BtnCerrar
        ' 
        BtnCerrar.Location = New Point(264, 133)
        BtnCerrar.Margin = New Padding(4, 5, 4, 5)
        BtnCerrar.Name = "BtnCerrar"
        BtnCerrar.Size = New Size(199, 59)
        BtnCerrar.TabIndex = 1
        BtnCerrar.Text = "Cancelar"
        BtnCerrar.UseVisualStyleBackColor = True
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(22, 20)
        Label1.Margin = New Padding(4, 0, 4, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(229, 25)
        Label1.TabIndex = 2
        Label1.Text = "Seleccionar Almacen :"
        ' 
        ' CboAlmacen
        ' 
        CboAlmacen.FormattingEnabled = True
        CboAlmacen.Location = New Point(22, 52)
        CboAlmacen.Margin = New Padding(4, 5, 4, 5)
        CboAlmacen.Name = "CboAlmacen"
        CboAlmacen.Size = New Size(441, 33)
        CboAlmacen.TabIndex = 3
        ' 
        ' FrmCotizacionSepararcotizacion
        ' 
        AutoScaleDimensions = New SizeF(13F, 25F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(474, 205)
        Controls.Add(CboAlmacen)
        Controls.Add(Label1)
        Controls.Add(BtnCerrar)
        Controls.Add(BtnAceptar)
        Font = New Font("Microsoft Sans Serif", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Margin = New Padding(4, 5, 4, 5)
        MaximizeBox = False
        MinimizeBox = False
        Name = "FrmCotizacionSepararcotizacion"
        Text = "FrmCotizacionSepararcotizacion"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents BtnAceptar As Button
    Friend WithEvents BtnCerrar As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents CboAlmacen As ComboBox
End Class
