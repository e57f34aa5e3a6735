' The program's start: main window, splash and login (FrmLogin, clsBd.ValidaUser), tax parameters.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class InicioTests

    <Fact>
    Public Sub CancelarTerminaElPrograma()
        ' Arrancar hands the login screen to the action. Cancelling there ends start-up with the
        ' main window disposed.
        Dim principal = Arrancar(Sub(login) login.CmdCancelar.PerformClick())
        Assert.True(principal.IsDisposed)
        Assert.False(Application.OpenForms.OfType(Of PrineRa.Splash1)().Any(Function(f) f.Visible))
    End Sub

    <Fact>
    Public Sub UsuarioValidoEntraConLosParametrosTributarios()
        Dim textos As List(Of String) = Nothing
        Dim principal As PrineRa.MDIPrincipal = Nothing
        ' Entrar runs inside Mensajes so any message shown while logging in fails the test.
        textos = Mensajes(Sub() principal = Entrar())
        Try
            Assert.Empty(textos)
            Assert.True(principal.Visible)
            Assert.False(Application.OpenForms.OfType(Of PrineRa.Splash1)().Any(Function(f) f.Visible))
            Assert.Equal(1, PrineRa.modgen.xus_id)
            Assert.Equal("TODOS", PrineRa.modgen.xarea)
            Assert.Equal("0000", PrineRa.modgen.codEstab)
            Assert.True(principal.VentasToolStripMenuItem.Enabled)
            ' The tax rates are checked as decimals once login has finished.
            Assert.Equal(18D, PrineRa.ClsParametrosTrib.IGV)
            Assert.Equal(3D, PrineRa.ClsParametrosTrib.Retencion)
            Assert.Equal(15D, PrineRa.ClsParametrosTrib.Detraccion)
        Finally
            principal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ClaveErradaNoEntra()
        Dim principal As PrineRa.MDIPrincipal = Nothing
        Dim textos = Mensajes(Sub() principal = Arrancar(Sub(login)
                                                            LlenarLogin(login, "admin", "otra")
                                                            ' A wrong password leaves the login screen open, so
                                                            ' Cancel is clicked to let Arrancar return.
                                                            login.btnAceptar.PerformClick()
                                                            login.CmdCancelar.PerformClick()
                                                        End Sub))
        Assert.Equal({"Error en Datos de session"}, textos)
        Assert.Equal(0, PrineRa.modgen.xus_id)
        Assert.True(principal.IsDisposed)
    End Sub

    <Fact>
    Public Sub TerminalQueNoEstaEnSeries()
        Preparar()
        Dim textos As List(Of String)
        Try
            ' The config line is pipe-separated and names a terminal, CAJA99, that is missing from
            ' the series. RestaurarConfig sits in Finally so the real file comes back even if
            ' start-up throws.
            EscribirConfig("CAJA99|F001|B001|999|FP01|BP01|x")
            textos = Mensajes(Sub() Arrancar(Sub(login)
                                                 LlenarLogin(login, "admin", "admin")
                                                 login.btnAceptar.PerformClick()
                                                 login.CmdCancelar.PerformClick()
                                             End Sub))
        Finally
            RestaurarConfig()
        End Try
        Assert.Equal({"Hay problemas de configuracion de correlativo"}, textos)
        Assert.Equal(0, PrineRa.modgen.xus_id)
    End Sub

    <Fact>
    Public Sub ElMenuAbreCadaPantalla()
        Dim principal = Entrar()
        Try
            Dim menus = {principal.VentasToolStripMenuItem, principal.AlmacenToolStripMenuItem, principal.CajaToolStripMenuItem, principal.UsuariosToolStripMenuItem}
            Dim opciones = menus.SelectMany(Function(m) m.DropDownItems.Cast(Of ToolStripItem)()).ToList()
            ' The count of 32 across these four menus makes an added or removed option fail the
            ' test instead of going unchecked.
            Assert.Equal(32, opciones.Count)
            For Each opcion In opciones
                ' Every option must open a visible screen with no message, and each screen is
                ' disposed before the next click.
                AbreUnaPantalla(principal, opcion.Text, Sub() opcion.PerformClick())
            Next
        Finally
            principal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LosBotonesLateralesAbrenSusPantallas()
        Dim principal = Entrar()
        Try
            ' The names only appear in failure messages. The type check is what proves which
            ' screen opened.
            Assert.IsType(Of PrineRa.frmcontrolVentas)(AbreUnaPantalla(principal, "Control Ventas", Sub() principal.FtnControlVentas.PerformClick()))
            Assert.IsType(Of PrineRa.FrmVentaCorporativa)(AbreUnaPantalla(principal, "Venta Coorporativa", Sub() principal.Fbtnventacoorp.PerformClick()))
            Assert.IsType(Of PrineRa.FrmCotizacionNew)(AbreUnaPantalla(principal, "Cotización", Sub() principal.BtnCotizacion.PerformClick()))
            For Each boton As Button In {principal.Fbtncotizar, principal.FbtnVentarapida}
                Dim tiket As Form = Nothing
                ' The ticket screen is found and closed from ConTimer's function rather than after
                ' the click. tiket records whether it ever appeared.
                Dim textos = Mensajes(Sub() ConTimer(Function()
                                                         tiket = Application.OpenForms.OfType(Of PrineRa.FRMGeneracionTiket)().FirstOrDefault(Function(f) f.Visible)
                                                         tiket?.Close()
                                                         Return tiket IsNot Nothing
                                                     End Function, Sub() boton.PerformClick()))
                ' Any message shown is reported along with the button's text.
                Assert.True(textos.Count = 0, boton.Text & ": " & String.Join(" / ", textos))
                Assert.NotNull(tiket)
            Next
        Finally
            principal.Dispose()
        End Try
    End Sub

    ''' <summary>Clicks and returns the screen that opened, as a window or inside PanelContenedor, with no MsgBox.</summary>
    Private Function AbreUnaPantalla(principal As PrineRa.MDIPrincipal, nombre As String, clic As Action) As Form
        ' The forms open before the click are recorded so the new one can be told apart
        ' afterwards.
        Dim antes = Application.OpenForms.Cast(Of Form)().ToList()
        Dim textos = Mensajes(clic)
        Assert.True(textos.Count = 0, nombre & ": " & String.Join(" / ", textos))
        Dim abierta = Application.OpenForms.Cast(Of Form)().Except(antes).FirstOrDefault()
        ' When no new form is listed, the screen is taken from the panel that hosts embedded
        ' screens.
        If abierta Is Nothing Then abierta = principal.PanelContenedor.Controls.OfType(Of Form)().FirstOrDefault()
        Assert.True(abierta IsNot Nothing AndAlso abierta.Visible, nombre)
        ' The screen is disposed before it is returned. Callers only check its type, which still
        ' works on a disposed form.
        abierta.Dispose()
        Return abierta
    End Function

End Class
