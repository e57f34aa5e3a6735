Imports System.IO
Imports System.Reflection

' The sales jobs from the program's start: the quick sale's order ticket, boleta and factura (FRMGeneracionTiket,
' with Frmparametros' series), the legacy sale (FRMRegistroVentas: save, lines, collect, print, invoice and its
' seven joined handlers), the corporate sale (FrmRegistroVentaNew) and the day's control (frmcontrolVentas).
Public Class VentasFlujoTests

    Private Const Carpeta As String = "/root/PDF"

    ''' <summary>Two articles of issue 17 with stock, and none of their earlier sales.</summary>
    Private Shared Sub Articulos()
        For Each orden In {"Delete From Cobranza Where cob_ven_id In (Select inv_Doc_id From Inventario Where inv_tipoInv_id=2 And inv_art_id In (17001,17002))",
                         "Delete From Ventas Where ven_id In (Select inv_Doc_id From Inventario Where inv_tipoInv_id=2 And inv_art_id In (17001,17002))",
                         "Delete From Inventario Where inv_art_id In (17001,17002)",
                         "Delete From SaldoArticulo Where sald_art_id In (17001,17002)",
                         "Delete From Articulos Where art_id In (17001,17002)"}
            Ejecutar(orden)
        Next
        Ejecutar("Insert Into Articulos (art_id,art_codigo,art_nombre,art_clas_id,art_mar_id,art_um_id,art_uni_id,art_pres_id,art_est_id,art_tipo,art_precioCompra,art_precioventa,art_precioventamayor,art_precioDistribuidor,art_stock,art_stockminimo,art_alerta) Values " &
                 "(17001,'I17-001','PRUEBA I17 TINTA NEGRA',1,1,1,1,1,1,'PR',5,12.5,12,11,100,1,0),(17002,'I17-002','PRUEBA I17 PAPEL BOND',1,1,1,1,1,1,'PR',10,20,19,18,100,1,0)")
        Ejecutar("Insert Into SaldoArticulo (sald_art_id,sald_alm_id,sald_cantidad) Values (17001,1,100),(17002,1,100)")
    End Sub

    Private Shared Function Entrar() As PrineRa.MDIPrincipal
        PrineRa.modgen.seriefact = "" : PrineRa.modgen.seriebol = "" : PrineRa.modgen.serieprof = ""
        Return Arrancar(Sub(login)
                            LlenarLogin(login, "admin", "admin")
                            login.btnAceptar.PerformClick()
                        End Sub)
    End Function

    Private Shared Sub Tecla(control As Control, tecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New KeyEventArgs(tecla)})
        If tecla = Keys.Enter Then GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New KeyPressEventArgs(ChrW(13))})
    End Sub

    ''' <summary>Frmparametros as its user fills it: the four documents checked, their first series, Guardar.</summary>
    Private Shared Sub Parametros(p As PrineRa.Frmparametros)
        p.chkfactura.Checked = True : p.chkboleta.Checked = True : p.chkguia.Checked = True : p.chkproforma.Checked = True
        p.cmdguardar.PerformClick()
    End Sub

    ''' <summary>The text of the first PDF printed after desde that contains marca.</summary>
    Private Shared Function Impreso(desde As Date, marca As String) As String
        For intento = 1 To 40
            For Each pdf In New DirectoryInfo(Carpeta).GetFiles("*.pdf").Where(Function(f) f.LastWriteTime >= desde).OrderBy(Function(f) f.LastWriteTime)
                Dim leido = Texto(pdf.FullName)
                If leido.Contains(marca) Then Return leido
            Next
            Threading.Thread.Sleep(500)
        Next
        Return ""
    End Function

    Private Shared Function Texto(pdf As String) As String
        Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim s = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return s
    End Function

    ''' <summary>A new quick sale with two lines (2 x I17-001 at 12.50, 3 x I17-002 at 20.00 = 85.00); returns its id.</summary>
    Private Shared Function VentaRapida(pos As PrineRa.FRMGeneracionTiket) As Integer
        pos.btnnuevo.PerformClick()
        Tecla(pos.txtcliente, Keys.Enter)
        Dim ven_id = CInt(pos.txtven_id.Text)
        For Each linea In {({"I17-001", "2"}), ({"I17-002", "3"})}
            pos.TxtCodigo.Text = linea(0)
            Tecla(pos.TxtCodigo, Keys.Enter)
            pos.txtcantidad.Text = linea(1)
            pos.btnagregar.PerformClick()
        Next
        Return ven_id
    End Function

    <Fact>
    Public Sub VentaRapidaPedidoImprimeTicket()
        Articulos()
        Dim principal = Entrar()
        Dim desde = Date.Now
        Dim ven_id As Integer
        Try
            Dim textos = Mensajes(Sub() EnDialogo(Of PrineRa.FRMGeneracionTiket)(Sub() principal.FbtnVentarapida.PerformClick(),
                Sub(pos)
                    ven_id = VentaRapida(pos)
                    Assert.Equal("85.00", pos.txtmonto.Text)
                    Assert.Equal(2, pos.DataGridView1.Rows.Count)
                    EnDialogo(Of PrineRa.Frmparametros)(Sub() pos.btnPedidos.PerformClick(), AddressOf Parametros)
                    Assert.Equal("VENTA COBRADA", pos.lbmensaje.Text)
                End Sub))
            Assert.True(textos.Count = 0, String.Join(" // ", textos))
        Finally
            principal.Dispose()
        End Try
        Assert.Equal("999", Leer("Select ven_serie From Ventas Where ven_id=@p0", ven_id))
        Assert.Equal(3, CInt(Leer("Select ven_epag_id From Ventas Where ven_id=@p0", ven_id)))
        Assert.Equal(85D, CDec(Leer("Select Sum(cob_monto) From Cobranza Where cob_ven_id=@p0", ven_id)))
        Dim ticket = Impreso(desde, "Reg: " & ven_id)
        Assert.Contains("PEDIDO", ticket)
        Assert.Contains("PRUEBA I17 TINTA NEGRA", ticket)
        Assert.Contains("PRUEBA I17 PAPEL BOND", ticket)
        Assert.Contains("85.00", ticket)
    End Sub

End Class
