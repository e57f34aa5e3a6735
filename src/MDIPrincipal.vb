''' <summary>
''' Acts as the application's main window: on load it fills the Ventas, Almacén, Caja and Usuarios
''' menus, and once shown it runs the splash and login before the user can work. Screens open in one
''' of three ways. AbrirFormulario embeds a screen in PanelContenedor, replacing the one shown
''' there. Abrir shows a screen as its own window. The point of sale is shown as a modal dialog. The
''' Ventas button also toggles PanelVentasSubmenu through MostrarSubmenu, which keeps at most one
''' submenu open.
''' </summary>
Public Class MDIPrincipal
    ''' <summary>
    ''' TopLevel must be False before the form is added, because WinForms refuses to add a top-level
    ''' form as a child control. Clearing first means the panel only ever shows the latest embedded
    ''' screen.
    ''' </summary>
    Private Sub AbrirFormulario(frm As Form)
        PanelContenedor.Controls.Clear()
        frm.TopLevel = False
        frm.FormBorderStyle = FormBorderStyle.None
        frm.Dock = DockStyle.Fill

        PanelContenedor.Controls.Add(frm)
        frm.Show()
    End Sub

    ''' <summary>
    ''' PanelVentasSubmenu is the only submenu panel, so hiding all submenus means hiding that one.
    ''' </summary>
    Private Sub OcultarSubmenus()
        PanelVentasSubmenu.Visible = False
    End Sub

    ''' <summary>
    ''' A hidden panel is shown only after all others are hidden, and a visible panel is simply
    ''' hidden. For example, two clicks on Ventas open the submenu and then close it.
    ''' </summary>
    Private Sub MostrarSubmenu(submenu As Panel)
        If submenu.Visible = False Then
            OcultarSubmenus()
            submenu.Visible = True
        Else
            submenu.Visible = False
        End If
    End Sub


    Private Sub Fbtncotizarcoorp_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FbtnDashboard_Click(sender As Object, e As EventArgs) Handles FbtnDashboard.Click

    End Sub

    ''' <summary>
    ''' The submenu toggles, but frmcontrolVentas is opened on every click, including the click that
    ''' closes the submenu.
    ''' </summary>
    Private Sub FtnControlVentas_Click(sender As Object, e As EventArgs) Handles FtnControlVentas.Click
        MostrarSubmenu(PanelVentasSubmenu)
        Abrir(frmcontrolVentas)
    End Sub

    ''' <summary>
    ''' This goes through the embedded path, so it takes the place of FrmControlNC or any other
    ''' screen in PanelContenedor.
    ''' </summary>
    Private Sub Fbtnventacoorp_Click(sender As Object, e As EventArgs) Handles Fbtnventacoorp.Click
        AbrirFormulario(FrmVentaCorporativa)
    End Sub

    Private Sub BtnCotizacion_Click(sender As Object, e As EventArgs) Handles BtnCotizacion.Click
        Abrir(FrmCotizacionNew)
    End Sub

    ''' <summary>Both open the point of sale the way frmcontrolVentas does: as a dialog.</summary>
    Private Sub FbtnVentarapida_Click(sender As Object, e As EventArgs) Handles FbtnVentarapida.Click, Fbtncotizar.Click
        FRMGeneracionTiket.ShowDialog()
    End Sub

    ''' <summary>
    ''' The menus are built on Load, which runs before Shown, so every item exists when the login
    ''' finishes.
    ''' </summary>
    Private Sub MDIParent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarMenu()
    End Sub

    ''' <summary>
    ''' The login runs once the main window is up. Mono ignores a Close while another form is modal,
    ''' so the login's Close of the splash, and its Cancel's Close of this window (no user), are
    ''' repeated here once the login is no longer modal.
    ''' </summary>
    Private Sub MDIPrincipal_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The splash is shown without blocking, and ShowDialog then holds this method until the
        ' login closes.
        Splash1.Show()
        FrmLogin.ShowDialog()
        Splash1.Close()
        If xus_id = 0 Then Close()
    End Sub

    ''' <summary>
    ''' Each screen that no other screen opens, by area. Each opens as its own window, but
    ''' FrmControlNC, which is built to sit inside PanelContenedor.
    ''' </summary>
    Private Sub CargarMenu()
        AgregarPantalla(VentasToolStripMenuItem, "Control de Notas de Crédito", Sub() AbrirFormulario(FrmControlNC))
        AgregarPantalla(VentasToolStripMenuItem, "Anulación de Documentos", Sub() Abrir(FrmFacturacionSUNAT))
        AgregarPantalla(VentasToolStripMenuItem, "Consulta de Ventas por Cliente", Sub() Abrir(frmConsultaVentasCliente))
        AgregarPantalla(VentasToolStripMenuItem, "Sucursales por Cliente", Sub() Abrir(frmClientes))
        AgregarPantalla(VentasToolStripMenuItem, "Separar Cotización", Sub() Abrir(FrmCotizacionSepararcotizacion))
        AgregarPantalla(VentasToolStripMenuItem, "Parámetros de Inicio", Sub() Abrir(FRMInicio))
        AgregarPantalla(VentasToolStripMenuItem, "Cotización de Productos", Sub() Abrir(frmCotizacion))
        AgregarPantalla(VentasToolStripMenuItem, "Nueva Cotización", Sub() Abrir(FrmNuevacotizacion))
        AgregarPantalla(VentasToolStripMenuItem, "Control de Facturas Electrónicas", Sub() Abrir(FrmControlfacturasvb))
        AgregarPantalla(AlmacenToolStripMenuItem, "Inventario Físico", Sub() Abrir(FrmInventario))
        AgregarPantalla(AlmacenToolStripMenuItem, "Stock por Tienda y Almacén", Sub() Abrir(Inventario2020))
        AgregarPantalla(AlmacenToolStripMenuItem, "Kardex", Sub() Abrir(FrmKardex))
        AgregarPantalla(AlmacenToolStripMenuItem, "Auditoría de Kardex", Sub() Abrir(frmKardexAuditoria))
        AgregarPantalla(AlmacenToolStripMenuItem, "Control de Stock", Sub() Abrir(FrmStockArticulos))
        AgregarPantalla(AlmacenToolStripMenuItem, "Precios de Artículos", Sub() Abrir(FRMPrecioArticulos))
        AgregarPantalla(AlmacenToolStripMenuItem, "Clases de Artículos", Sub() Abrir(FrmClaseArticulos))
        AgregarPantalla(AlmacenToolStripMenuItem, "Pedidos y Traslados", Sub() Abrir(frmPedidosyTraslados))
        AgregarPantalla(AlmacenToolStripMenuItem, "Registro de Unidades", Sub() Abrir(FRMRegistroUnidades))
        AgregarPantalla(CajaToolStripMenuItem, "Proveedores", Sub() Abrir(FrmProveedor))
        AgregarPantalla(CajaToolStripMenuItem, "Registro de Pagos", Sub() Abrir(FrmRegPagos))
        AgregarPantalla(CajaToolStripMenuItem, "Compras", Sub() Abrir(FrmCompras))
        AgregarPantalla(CajaToolStripMenuItem, "Órdenes de Compra", Sub() Abrir(frmlistadoOC))
        AgregarPantalla(CajaToolStripMenuItem, "Ingresos de Caja", Sub() Abrir(frmCajaingreso))
        AgregarPantalla(CajaToolStripMenuItem, "Egresos de Caja", Sub() Abrir(frmCajaegreso))
        AgregarPantalla(CajaToolStripMenuItem, "Traslados de Efectivo", Sub() Abrir(frmCajatraslado))
        AgregarPantalla(CajaToolStripMenuItem, "Cajas", Sub() Abrir(frmcajas))
        AgregarPantalla(CajaToolStripMenuItem, "Tablas de Ingresos y Egresos", Sub() Abrir(FrmTablas))
        AgregarPantalla(CajaToolStripMenuItem, "Cierre Diario", Sub() Abrir(FrmCierreCaja))
        AgregarPantalla(CajaToolStripMenuItem, "Consulta General de Caja", Sub() Abrir(FrmConsultaCaja))
        AgregarPantalla(CajaToolStripMenuItem, "Gastos por Rendir", Sub() Abrir(FrmConsultaGastoxRendir))
        AgregarPantalla(CajaToolStripMenuItem, "MultiConsultas", Sub() Abrir(frmmulticonsultas))
        AgregarPantalla(UsuariosToolStripMenuItem, "Mantenimiento de Usuarios", Sub() Abrir(FrmMantUsuario))
    End Sub

    ''' <summary>
    ''' Each call appends one item without an image, so items appear in the order CargarMenu adds
    ''' them. The click handler ignores its sender and arguments and only runs the given action.
    ''' </summary>
    Private Sub AgregarPantalla(menu As ToolStripMenuItem, texto As String, abrirPantalla As Action)
        menu.DropDownItems.Add(texto, Nothing, Sub(s, ev) abrirPantalla())
    End Sub

    ''' <summary>
    ''' Passing the same form instance each time means a repeat menu click brings the open window to
    ''' the front instead of opening a second copy.
    ''' </summary>
    Private Sub Abrir(frm As Form)
        frm.Show()
        frm.BringToFront()
    End Sub
End Class
