<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MDIPrincipal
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
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.PanelContenedor = New System.Windows.Forms.Panel()
        Me.IconSplitButton1 = New FontAwesome.Sharp.IconSplitButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FbtnDashboard = New FontAwesome.Sharp.IconButton()
        Me.FtnControlVentas = New FontAwesome.Sharp.IconButton()
        Me.PanelVentasSubmenu = New System.Windows.Forms.Panel()
        Me.PanelMenu = New System.Windows.Forms.Panel()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Fbtnventacoorp = New FontAwesome.Sharp.IconButton()
        Me.BtnCotizacion = New FontAwesome.Sharp.IconButton()
        Me.Fbtncotizar = New FontAwesome.Sharp.IconButton()
        Me.FbtnVentarapida = New FontAwesome.Sharp.IconButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.VentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlmacenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CajaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelMenu.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        'PanelTop
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(177, 0)
        Me.PanelTop.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(836, 49)
        Me.PanelTop.TabIndex = 10
        'PanelContenedor
        Me.PanelContenedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenedor.Location = New System.Drawing.Point(177, 49)
        Me.PanelContenedor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.PanelContenedor.Name = "PanelContenedor"
        Me.PanelContenedor.Size = New System.Drawing.Size(836, 544)
        Me.PanelContenedor.TabIndex = 11
        'IconSplitButton1
        Me.IconSplitButton1.Flip = FontAwesome.Sharp.FlipOrientation.Normal
        Me.IconSplitButton1.IconChar = FontAwesome.Sharp.IconChar.None
        Me.IconSplitButton1.IconColor = System.Drawing.Color.Black
        Me.IconSplitButton1.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.IconSplitButton1.IconSize = 48
        Me.IconSplitButton1.Name = "IconSplitButton1"
        Me.IconSplitButton1.Rotation = 0R
        Me.IconSplitButton1.Size = New System.Drawing.Size(23, 23)
        Me.IconSplitButton1.Text = "IconSplitButton1"
        'Panel1
        Me.Panel1.BackgroundImage = CType(My.Resources.Resources.Logo_DrataVex_ERP, System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(177, 81)
        Me.Panel1.TabIndex = 0
        'FbtnDashboard
        Me.FbtnDashboard.Dock = System.Windows.Forms.DockStyle.Top
        Me.FbtnDashboard.FlatAppearance.BorderSize = 0
        Me.FbtnDashboard.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FbtnDashboard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FbtnDashboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FbtnDashboard.ForeColor = System.Drawing.Color.White
        Me.FbtnDashboard.IconChar = FontAwesome.Sharp.IconChar.Gauge
        Me.FbtnDashboard.IconColor = System.Drawing.Color.White
        Me.FbtnDashboard.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.FbtnDashboard.IconSize = 40
        Me.FbtnDashboard.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FbtnDashboard.Location = New System.Drawing.Point(0, 81)
        Me.FbtnDashboard.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.FbtnDashboard.Name = "FbtnDashboard"
        Me.FbtnDashboard.Padding = New System.Windows.Forms.Padding(8, 0, 15, 0)
        Me.FbtnDashboard.Size = New System.Drawing.Size(177, 55)
        Me.FbtnDashboard.TabIndex = 12
        Me.FbtnDashboard.Text = "Dashboard"
        Me.FbtnDashboard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.FbtnDashboard.UseVisualStyleBackColor = False
        'FtnControlVentas
        Me.FtnControlVentas.Dock = System.Windows.Forms.DockStyle.Top
        Me.FtnControlVentas.FlatAppearance.BorderSize = 0
        Me.FtnControlVentas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FtnControlVentas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FtnControlVentas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FtnControlVentas.ForeColor = System.Drawing.Color.White
        Me.FtnControlVentas.IconChar = CType(57431, FontAwesome.Sharp.IconChar)
        Me.FtnControlVentas.IconColor = System.Drawing.Color.White
        Me.FtnControlVentas.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.FtnControlVentas.IconSize = 32
        Me.FtnControlVentas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FtnControlVentas.Location = New System.Drawing.Point(0, 136)
        Me.FtnControlVentas.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.FtnControlVentas.Name = "FtnControlVentas"
        Me.FtnControlVentas.Padding = New System.Windows.Forms.Padding(8, 0, 15, 0)
        Me.FtnControlVentas.Size = New System.Drawing.Size(177, 57)
        Me.FtnControlVentas.TabIndex = 12
        Me.FtnControlVentas.Text = "Control Ventas"
        Me.FtnControlVentas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.FtnControlVentas.UseVisualStyleBackColor = True
        'PanelVentasSubmenu
        Me.PanelVentasSubmenu.Location = New System.Drawing.Point(2, 475)
        Me.PanelVentasSubmenu.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.PanelVentasSubmenu.Name = "PanelVentasSubmenu"
        Me.PanelVentasSubmenu.Size = New System.Drawing.Size(165, 84)
        Me.PanelVentasSubmenu.TabIndex = 13
        Me.PanelVentasSubmenu.Visible = False
        'PanelMenu
        Me.PanelMenu.AutoScroll = True
        Me.PanelMenu.BackColor = System.Drawing.Color.Navy
        Me.PanelMenu.Controls.Add(Me.FbtnVentarapida)
        Me.PanelMenu.Controls.Add(Me.Fbtncotizar)
        Me.PanelMenu.Controls.Add(Me.BtnCotizacion)
        Me.PanelMenu.Controls.Add(Me.Fbtnventacoorp)
        Me.PanelMenu.Controls.Add(Me.PanelVentasSubmenu)
        Me.PanelMenu.Controls.Add(Me.FtnControlVentas)
        Me.PanelMenu.Controls.Add(Me.FbtnDashboard)
        Me.PanelMenu.Controls.Add(Me.Panel1)
        Me.PanelMenu.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelMenu.Location = New System.Drawing.Point(0, 0)
        Me.PanelMenu.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.PanelMenu.Name = "PanelMenu"
        Me.PanelMenu.Size = New System.Drawing.Size(177, 593)
        Me.PanelMenu.TabIndex = 9
        'NotifyIcon1
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        'Fbtnventacoorp
        Me.Fbtnventacoorp.Dock = System.Windows.Forms.DockStyle.Top
        Me.Fbtnventacoorp.FlatAppearance.BorderSize = 0
        Me.Fbtnventacoorp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Fbtnventacoorp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fbtnventacoorp.ForeColor = System.Drawing.Color.White
        Me.Fbtnventacoorp.IconChar = FontAwesome.Sharp.IconChar.Handshake
        Me.Fbtnventacoorp.IconColor = System.Drawing.Color.White
        Me.Fbtnventacoorp.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.Fbtnventacoorp.IconSize = 32
        Me.Fbtnventacoorp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fbtnventacoorp.Location = New System.Drawing.Point(0, 193)
        Me.Fbtnventacoorp.Margin = New System.Windows.Forms.Padding(2)
        Me.Fbtnventacoorp.Name = "Fbtnventacoorp"
        Me.Fbtnventacoorp.Padding = New System.Windows.Forms.Padding(8, 0, 15, 0)
        Me.Fbtnventacoorp.Size = New System.Drawing.Size(177, 53)
        Me.Fbtnventacoorp.TabIndex = 14
        Me.Fbtnventacoorp.Text = "Venta Coorporativa"
        Me.Fbtnventacoorp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fbtnventacoorp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Fbtnventacoorp.UseVisualStyleBackColor = True
        'BtnCotizacion
        Me.BtnCotizacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnCotizacion.FlatAppearance.BorderSize = 0
        Me.BtnCotizacion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCotizacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCotizacion.ForeColor = System.Drawing.Color.White
        Me.BtnCotizacion.IconChar = FontAwesome.Sharp.IconChar.FileInvoiceDollar
        Me.BtnCotizacion.IconColor = System.Drawing.Color.White
        Me.BtnCotizacion.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.BtnCotizacion.IconSize = 32
        Me.BtnCotizacion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCotizacion.Location = New System.Drawing.Point(0, 246)
        Me.BtnCotizacion.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnCotizacion.Name = "BtnCotizacion"
        Me.BtnCotizacion.Padding = New System.Windows.Forms.Padding(8, 0, 15, 0)
        Me.BtnCotizacion.Size = New System.Drawing.Size(177, 45)
        Me.BtnCotizacion.TabIndex = 15
        Me.BtnCotizacion.Text = "Cotización Corporativa"
        Me.BtnCotizacion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnCotizacion.UseVisualStyleBackColor = True
        'Fbtncotizar
        Me.Fbtncotizar.Dock = System.Windows.Forms.DockStyle.Top
        Me.Fbtncotizar.FlatAppearance.BorderSize = 0
        Me.Fbtncotizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Fbtncotizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fbtncotizar.ForeColor = System.Drawing.Color.White
        Me.Fbtncotizar.IconChar = FontAwesome.Sharp.IconChar.FileLines
        Me.Fbtncotizar.IconColor = System.Drawing.Color.White
        Me.Fbtncotizar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.Fbtncotizar.IconSize = 32
        Me.Fbtncotizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fbtncotizar.Location = New System.Drawing.Point(0, 291)
        Me.Fbtncotizar.Margin = New System.Windows.Forms.Padding(2)
        Me.Fbtncotizar.Name = "Fbtncotizar"
        Me.Fbtncotizar.Padding = New System.Windows.Forms.Padding(8, 0, 15, 0)
        Me.Fbtncotizar.Size = New System.Drawing.Size(177, 45)
        Me.Fbtncotizar.TabIndex = 16
        Me.Fbtncotizar.Text = "Proformar Venta"
        Me.Fbtncotizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Fbtncotizar.UseVisualStyleBackColor = True
        'FbtnVentarapida
        Me.FbtnVentarapida.Dock = System.Windows.Forms.DockStyle.Top
        Me.FbtnVentarapida.FlatAppearance.BorderSize = 0
        Me.FbtnVentarapida.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FbtnVentarapida.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FbtnVentarapida.ForeColor = System.Drawing.Color.White
        Me.FbtnVentarapida.IconChar = FontAwesome.Sharp.IconChar.CashRegister
        Me.FbtnVentarapida.IconColor = System.Drawing.Color.White
        Me.FbtnVentarapida.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.FbtnVentarapida.IconSize = 32
        Me.FbtnVentarapida.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FbtnVentarapida.Location = New System.Drawing.Point(0, 336)
        Me.FbtnVentarapida.Margin = New System.Windows.Forms.Padding(2)
        Me.FbtnVentarapida.Name = "FbtnVentarapida"
        Me.FbtnVentarapida.Padding = New System.Windows.Forms.Padding(8, 0, 15, 0)
        Me.FbtnVentarapida.Size = New System.Drawing.Size(177, 57)
        Me.FbtnVentarapida.TabIndex = 17
        Me.FbtnVentarapida.Text = "Venta rápida"
        Me.FbtnVentarapida.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.FbtnVentarapida.UseVisualStyleBackColor = True
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VentasToolStripMenuItem, Me.AlmacenToolStripMenuItem, Me.CajaToolStripMenuItem, Me.UsuariosToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1013, 24)
        Me.MenuStrip1.TabIndex = 12
        'VentasToolStripMenuItem
        Me.VentasToolStripMenuItem.Name = "VentasToolStripMenuItem"
        Me.VentasToolStripMenuItem.Text = "&Ventas"
        'AlmacenToolStripMenuItem
        Me.AlmacenToolStripMenuItem.Name = "AlmacenToolStripMenuItem"
        Me.AlmacenToolStripMenuItem.Text = "&Almacén"
        'CajaToolStripMenuItem
        Me.CajaToolStripMenuItem.Name = "CajaToolStripMenuItem"
        Me.CajaToolStripMenuItem.Text = "&Caja y Proveedores"
        'UsuariosToolStripMenuItem
        Me.UsuariosToolStripMenuItem.Name = "UsuariosToolStripMenuItem"
        Me.UsuariosToolStripMenuItem.Text = "&Usuarios"
        'MDIParent
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1013, 593)
        Me.Controls.Add(Me.PanelContenedor)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.PanelMenu)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MDIParent"
        Me.Text = "MDIParent"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelMenu.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents PanelTop As Panel
    Friend WithEvents PanelContenedor As Panel
    Friend WithEvents IconSplitButton1 As FontAwesome.Sharp.IconSplitButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents FbtnDashboard As FontAwesome.Sharp.IconButton
    Friend WithEvents FtnControlVentas As FontAwesome.Sharp.IconButton
    Friend WithEvents PanelVentasSubmenu As Panel
    Friend WithEvents PanelMenu As Panel
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents FbtnVentarapida As FontAwesome.Sharp.IconButton
    Friend WithEvents Fbtncotizar As FontAwesome.Sharp.IconButton
    Friend WithEvents BtnCotizacion As FontAwesome.Sharp.IconButton
    Friend WithEvents Fbtnventacoorp As FontAwesome.Sharp.IconButton
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents VentasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlmacenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CajaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UsuariosToolStripMenuItem As ToolStripMenuItem
End Class
