<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmCotizacioncorporativa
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
        Label1 = New Label()
        dtpDesde = New DateTimePicker()
        Label2 = New Label()
        dtpHasta = New DateTimePicker()
        Label3 = New Label()
        txtCliente = New TextBox()
        btnBuscar = New Button()
        dgvCotizaciones = New DataGridView()
        btnAceptar = New Button()
        btnCancelar = New Button()
        CType(dgvCotizaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(12, 15)
        Label1.Name = "Label1"
        Label1.Size = New Size(41, 13)
        Label1.TabIndex = 0
        Label1.Text = "Desde :"
        ' 
        ' dtpDesde
        ' 
        dtpDesde.Format = DateTimePickerFormat.Short
        dtpDesde.Location = New Point(59, 11)
        dtpDesde.Name = "dtpDesde"
        dtpDesde.Size = New Size(95, 20)
        dtpDesde.TabIndex = 1
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(166, 15)
        Label2.Name = "Label2"
        Label2.Size = New Size(41, 13)
        Label2.TabIndex = 2
        Label2.Text = "Hasta :"
        ' 
        ' dtpHasta
        ' 
        dtpHasta.Format = DateTimePickerFormat.Short
        dtpHasta.Location = New Point(213, 11)
        dtpHasta.Name = "dtpHasta"
        dtpHasta.Size = New Size(95, 20)
        dtpHasta.TabIndex = 3
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(322, 15)
        Label3.Name = "Label3"
        Label3.Size = New Size(76, 13)
        Label3.TabIndex = 4
        Label3.Text = "Cliente / RUC :"
        ' 
        ' txtCliente
        ' 
        txtCliente.Location = New Point(404, 11)
        txtCliente.Name = "txtCliente"
        txtCliente.Size = New Size(220, 20)
        txtCliente.TabIndex = 5
        ' 
        ' btnBuscar
        ' 
        btnBuscar.Location = New Point(636, 9)
        btnBuscar.Name = "btnBuscar"
        btnBuscar.Size = New Size(80, 24)
        btnBuscar.TabIndex = 6
        btnBuscar.Text = "Buscar"
        btnBuscar.UseVisualStyleBackColor = True
        ' 
        ' dgvCotizaciones
        ' 
        dgvCotizaciones.AllowUserToAddRows = False
        dgvCotizaciones.AllowUserToDeleteRows = False
        dgvCotizaciones.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvCotizaciones.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dgvCotizaciones.Location = New Point(12, 42)
        dgvCotizaciones.MultiSelect = False
        dgvCotizaciones.Name = "dgvCotizaciones"
        dgvCotizaciones.ReadOnly = True
        dgvCotizaciones.RowHeadersVisible = False
        dgvCotizaciones.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvCotizaciones.Size = New Size(760, 330)
        dgvCotizaciones.TabIndex = 7
        ' 
        ' btnAceptar
        ' 
        btnAceptar.Location = New Point(606, 380)
        btnAceptar.Name = "btnAceptar"
        btnAceptar.Size = New Size(80, 26)
        btnAceptar.TabIndex = 8
        btnAceptar.Text = "Aceptar"
        btnAceptar.UseVisualStyleBackColor = True
        ' 
        ' btnCancelar
        ' 
        btnCancelar.DialogResult = DialogResult.Cancel
        btnCancelar.Location = New Point(692, 380)
        btnCancelar.Name = "btnCancelar"
        btnCancelar.Size = New Size(80, 26)
        btnCancelar.TabIndex = 9
        btnCancelar.Text = "Cancelar"
        btnCancelar.UseVisualStyleBackColor = True
        ' 
        ' FrmCotizacioncorporativa
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        CancelButton = btnCancelar
        ClientSize = New Size(784, 414)
        Controls.Add(btnCancelar)
        Controls.Add(btnAceptar)
        Controls.Add(dgvCotizaciones)
        Controls.Add(btnBuscar)
        Controls.Add(txtCliente)
        Controls.Add(Label3)
        Controls.Add(dtpHasta)
        Controls.Add(Label2)
        Controls.Add(dtpDesde)
        Controls.Add(Label1)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "FrmCotizacioncorporativa"
        StartPosition = FormStartPosition.CenterParent
        Text = "COTIZACIONES CORPORATIVAS"
        CType(dgvCotizaciones, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents dtpDesde As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents dtpHasta As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents txtCliente As TextBox
    Friend WithEvents btnBuscar As Button
    Friend WithEvents dgvCotizaciones As DataGridView
    Friend WithEvents btnAceptar As Button
    Friend WithEvents btnCancelar As Button
End Class
