Imports System.Drawing
Imports System.Reflection

' Articles (FrmProducto), their classes (FrmClaseArticulos), prices (FRMPrecioArticulos), stock control
' (FrmStockArticulos), the article search (FRMBuscarArticulo) and the kardex grid (FrmKardex).
Public Class ArticulosTests

    ''' <summary>
    ''' Creates two articles through FrmProducto, gives each its prices, then checks the view, the
    ''' article search and the stock list. Each code is "I12-" plus the name's length, so "Prueba
    ''' i12 nuevo lapiz" (22 characters) gets I12-22 and the eraser gets I12-25.
    ''' </summary>
    <Fact>
    Public Sub ProductoNuevoConSusDatosYTarifasSaleEnBusquedaYStock()
        ' Clears articles left by an earlier run so the saved names are unique and the reads below
        ' find one row.
        Borrar()
        Dim frm = AbrirProducto()
        Try
            For Each nombre In {"Prueba i12 nuevo lapiz", "Prueba i12 nuevo borrador"}
                Assert.Empty(Mensajes(Sub()
                                          ' btnnuevo must come first so the following field values
                                          ' are taken as a new article rather than an edit.
                                          frm.btnnuevo.PerformClick()
                                          frm.CboTipoArt.Text = "PR"
                                          frm.txtcodigo.Text = "I12-" & nombre.Length
                                          frm.txtnombre.Text = nombre
                                          frm.cboclase.Text = "Papeleria"
                                          frm.cbomarca.Text = "Faber-Castell"
                                          frm.cboUMedida.Text = "Unidad"
                                          frm.cboPresentacion.Text = "Caja x 12"
                                          frm.btnguardar.PerformClick()
                                      End Sub))
                ' The name is stored upper-cased, and after saving txtid must show the id the
                ' database assigned to that row.
                Assert.Equal(CStr(Leer("Select art_id From Articulos Where art_nombre=@p0", UCase(nombre))), frm.txtid.Text)
                ' Selecting the article's row loads it into the form, which btnTarifas needs
                ' before its prices can be set.
                Elegir(frm, UCase(nombre))
                Assert.Empty(Mensajes(Sub()
                                          frm.btnTarifas.PerformClick()
                                          frm.txtprecio.Text = "2.50"
                                          frm.txtprecioMayor.Text = "2.20"
                                          frm.txtPrecioDist.Text = "2.00"
                                          frm.btnOk.PerformClick()
                                      End Sub))
            Next
        Finally
            Cerrar(frm)
        End Try
        ' Only the pencil is checked field by field; its state shows as Activo although no state
        ' was chosen in the form.
        Assert.Equal("I12-22|Papeleria|Faber-Castell|Unidad|Caja x 12|Activo|2.50|2.20|2.00",
                     Leer("Select concat_ws('|',Codigo,Clase,Marca,UnidadMedida,Presentacion,Estado,PrecioVenta,PrecioVentaMayor,PrecioDist) From V_Articulos Where Articulo='PRUEBA I12 NUEVO LAPIZ'"))
        Dim busca As New PrineRa.FRMBuscarArticulo, stock As New PrineRa.FrmStockArticulos
        Try
            busca.Show()
            busca.txtdato.Text = "PRUEBA I12 NUEVO"
            ' The search order is not what is being tested, so the names are sorted before
            ' comparing.
            Assert.Equal({"PRUEBA I12 NUEVO BORRADOR", "PRUEBA I12 NUEVO LAPIZ"}, Columna(busca.DataGridView1, 2).OrderBy(Function(x) x))
            stock.Show()
            ' btntodos lists every article, so the check is Contains rather than an exact list.
            stock.btntodos.PerformClick()
            Assert.Contains("PRUEBA I12 NUEVO BORRADOR", Columna(stock.DgvDetalles, 2))
        Finally
            busca.Dispose()
            stock.Dispose()
        End Try
        ' Their ids come from Articulos' own counter, outside this test's range.
        Borrar()
    End Sub

    ''' <summary>
    ''' Each failed save should give exactly one message, in order: first the missing type, then,
    ''' once a type is set, the blank brand.
    ''' </summary>
    <Fact>
    Public Sub ProductoSinTipoOSinMarcaNoSeGuarda()
        Borrar()
        Dim frm = AbrirProducto()
        Try
            Dim textos = Mensajes(Sub()
                                      frm.btnnuevo.PerformClick()
                                      frm.txtnombre.Text = "Prueba i12 sin datos"
                                      frm.cbomarca.Text = "Faber-Castell"
                                      frm.cboUMedida.Text = "Unidad"
                                      frm.btnguardar.PerformClick()
                                      frm.CboTipoArt.Text = "SC"
                                      frm.cbomarca.Text = ""
                                      frm.btnguardar.PerformClick()
                                  End Sub)
            Assert.Equal({"Seleccione un Tipo de Articulo", "La marca y/o unidad de medida no es opcional"}, textos)
        Finally
            Cerrar(frm)
        End Try
        ' Neither attempt may leave a row behind.
        Assert.Equal(0, CInt(Leer("Select count(*) From Articulos Where art_nombre='PRUEBA I12 SIN DATOS'")))
    End Sub

    <Fact>
    Public Sub ProductoModificadoTomaSuNombreTipoYEstado()
        ' A fixed id in the 12000–12999 range keeps this article out of reach of Borrar.
        Articulo(12001, "PRUEBA I12 REGLA", 5, 0)
        Dim frm = AbrirProducto()
        Try
            ' Filling txtdato1 filters the list so Elegir can find the row.
            frm.txtdato1.Text = "PRUEBA I12 REGLA"
            Elegir(frm, "PRUEBA I12 REGLA")
            Assert.Empty(Mensajes(Sub()
                                      frm.btnmodificar.PerformClick()
                                      frm.txtnombre.Text = "Prueba i12 regla 30cm"
                                      frm.CboTipoArt.Text = "SC"
                                      frm.cboclase.Text = "Utiles de Oficina"
                                      frm.cbomarca.Text = "Standford"
                                      frm.cboUMedida.Text = "Caja"
                                      frm.cboestado.Text = "Inactivo"
                                      frm.btnguardar.PerformClick()
                                  End Sub))
        Finally
            Cerrar(frm)
        End Try
        ' The expected code is rebuilt from the new type and the id (SC followed by 0012001),
        ' replacing I12-12001, and the new name is upper-cased.
        Assert.Equal("SC0012001|PRUEBA I12 REGLA 30CM|Utiles de Oficina|Standford|Caja|Inactivo|SC",
                     Leer("Select concat_ws('|',Codigo,Articulo,Clase,Marca,UnidadMedida,Estado,TipoArt) From V_Articulos Where art_id=12001"))
    End Sub

    <Fact>
    Public Sub FotoDelProductoSeGuarda()
        ' Writes a 16×16 PNG to the temp folder to act as the picked file.
        Articulo(12002, "PRUEBA I12 FOTO", 5, 0)
        Dim png = IO.Path.Combine(IO.Path.GetTempPath(), "prueba-i12-foto.png")
        Using b As New Bitmap(16, 16)
            b.SetPixel(3, 3, Color.Red)
            b.Save(png, Imaging.ImageFormat.Png)
        End Using
        Dim frm = AbrirProducto()
        ' Values are captured inside Try and asserted only after Finally, so the photo is cleared
        ' whatever happens.
        Dim cabecera As Object = Nothing, ancho As Integer
        Try
            frm.txtdato1.Text = "PRUEBA I12 FOTO"
            Elegir(frm, "PRUEBA I12 FOTO")
            ' btnimagen opens the photo panel whose picFoto and btnguardarimg are used next.
            frm.btnimagen.PerformClick()
            ' As btnagregarfoto loads the file the user picks.
            frm.picFoto.Image = Bitmap.FromFile(png)
            Assert.Empty(Mensajes(Sub() frm.btnguardarimg.PerformClick()))
            ' The first eight bytes of the stored blob should match the header of the PNG just
            ' written.
            cabecera = Leer("Select hex(left(art_foto,8)) From Articulos Where art_id=12002")
            ' Re-selecting the article reloads the photo from the database, so a width of 16 shows
            ' the image survived the round trip.
            frm.txtdato1.Text = "PRUEBA I12 FOTO"
            Elegir(frm, "PRUEBA I12 FOTO")
            ancho = frm.picFoto.Image.Width
        Finally
            Cerrar(frm)
            ' Clearing art_foto leaves the fixed article without a photo for the next run.
            Ejecutar("Update Articulos Set art_foto=Null Where art_id=12002")
        End Try
        Assert.Equal(16, ancho)
        Assert.Equal("89504E470D0A1A0A", cabecera)
    End Sub

    <Fact>
    Public Sub ClaseNuevaYModificada()
        Preparar()
        ' Removes classes left by earlier runs so the count at the end is exactly two.
        Ejecutar("Delete From ClasesArt Where clas_nombre Like 'PRUEBA I12%'")
        Dim frm As New PrineRa.FrmClaseArticulos
        Try
            frm.Show()
            For Each nombre In {"PRUEBA I12 CLASE A", "PRUEBA I12 CLASE B"}
                frm.BtnNuevo.PerformClick()
                frm.TxtClase.Text = nombre
                Assert.Empty(Mensajes(Sub() frm.BtnGuardar.PerformClick()))
            Next
            ' After the second save TxtId holds the id of class B.
            Dim id = frm.TxtId.Text
            Assert.Equal(id, CStr(Leer("Select clas_id From ClasesArt Where clas_nombre='PRUEBA I12 CLASE B'")))
            ' The user reads the id in the grid, types it and the new name.
            frm.BtnModifica.PerformClick()
            frm.TxtId.Text = id
            ' The apostrophe checks that the name reaches the database intact instead of breaking
            ' the statement.
            frm.TxtClase.Text = "PRUEBA I12 CLASE B'2"
            Assert.Empty(Mensajes(Sub() frm.BtnGuardar.PerformClick()))
            ' Other classes share the grid, so only the test's classes are kept and sorted.
            Assert.Equal({"PRUEBA I12 CLASE A", "PRUEBA I12 CLASE B'2"}, Columna(frm.DataGridView1, 1).Where(Function(x) x.StartsWith("PRUEBA I12")).OrderBy(Function(x) x))
        Finally
            frm.Dispose()
        End Try
        ' Still two rows, so the modification updated class B instead of adding a class.
        Assert.Equal(2, CInt(Leer("Select count(*) From ClasesArt Where clas_nombre Like 'PRUEBA I12%'")))
    End Sub

    <Fact>
    Public Sub PreciosMarcadosYEstadoDelArticulo()
        Articulo(12003, "PRUEBA I12 PRECIO", 5, 0)
        Articulo(12004, "PRUEBA I12 PRECIO DOS", 5, 0)
        Dim frm As New PrineRa.FRMPrecioArticulos
        ' The culture is saved here and put back in Finally because this test changes it.
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Try
            frm.Show()
            ' Guardar before an article is picked changes nothing.
            Assert.Equal({"Datos Actualizados"}, Mensajes(Sub() frm.btnguardar.PerformClick()))
            ' Typing filters the grid as the text changes; the partial and the full text both
            ' match the two test articles without raising any message.
            Assert.Empty(Mensajes(Sub() frm.txtdato.Text = "PRUEBA I12 PRECI"))
            Assert.Empty(Mensajes(Sub() frm.txtdato.Text = "PRUEBA I12 PRECIO"))
            For Each id In {12003, 12004}
                ' First throws if the article is not listed, which fails the test.
                Dim fila = frm.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells(0).Value) = id)
                ' Moving the current cell loads the row's id into txtart_id.
                frm.DataGridView1.CurrentCell = fila.Cells(2)
                Assert.Equal(CStr(id), frm.txtart_id.Text)
                frm.chbprecioventa.Checked = True
                ' The wholesale price is marked only for 12003, so 12004 keeps the 0.00 it was
                ' created with.
                frm.chbprecioventamayor.Checked = (id = 12003)
                frm.chkPrecioDist.Checked = True
                frm.txtprecioventaactualizar.Text = "15.90"
                frm.txtprecioventamayoractualizar.Text = "14.50"
                frm.txtPrecioDistActualizar.Text = "13.20"
                Assert.Equal({"Datos Actualizados"}, Mensajes(Sub() frm.btnguardar.PerformClick()))
            Next
            frm.DataGridView1.CurrentCell = frm.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells(0).Value) = 12004).Cells(2)
            ' btnestado sets the state of the article in the current row, 12004.
            frm.cboestado.SelectedItem = "Inactivo"
            Assert.Equal({"Datos Actualizados"}, Mensajes(Sub() frm.btnestado.PerformClick()))
            ' A price saved under a comma-decimal regional setting.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
            ' The wholesale box is still clear from 12004's pass, so only the distributor price is
            ' saved here; it must be stored as 12.75, not as a value read with a comma decimal.
            frm.chbprecioventa.Checked = False
            frm.txtPrecioDistActualizar.Text = "12.75"
            Assert.Equal({"Datos Actualizados"}, Mensajes(Sub() frm.btnguardar.PerformClick()))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            frm.Dispose()
        End Try
        ' An unchecked price stays as it was.
        Assert.Equal("15.90|14.50|13.20|Activo", Leer("Select concat_ws('|',PrecioVenta,PrecioVentaMayor,PrecioDist,Estado) From V_Articulos Where art_id=12003"))
        ' 12004 ends with sale 15.90, wholesale 0.00, distributor 12.75 from the es-ES save, and
        ' Inactivo.
        Assert.Equal("15.90|0.00|12.75|Inactivo", Leer("Select concat_ws('|',PrecioVenta,PrecioVentaMayor,PrecioDist,Estado) From V_Articulos Where art_id=12004"))
    End Sub

    <Fact>
    Public Sub StockCriticoMinimoYPorMarca()
        ' All three have minimum 5; stocks 0, 3 and 40 put one article in each band.
        Articulo(12005, "PRUEBA I12 STK CERO", 5, 0)
        Articulo(12006, "PRUEBA I12 STK BAJO", 5, 3)
        Articulo(12007, "PRUEBA I12 STK MUCHO", 5, 40)
        Dim frm As New PrineRa.FrmStockArticulos
        Try
            frm.Show()
            ' Only this test's articles are kept, in grid order.
            Dim mias = Function() Columna(frm.DgvDetalles, 2).Where(Function(x) x.StartsWith("PRUEBA I12 STK")).ToArray()
            ' On opening, only the article at zero stock is listed.
            Assert.Equal({"PRUEBA I12 STK CERO"}, mias())
            frm.optminimo.Checked = True
            ' The minimum option lists the article below its minimum but above zero, 3 against 5.
            Assert.Equal({"PRUEBA I12 STK BAJO"}, mias())
            frm.optdisponible.Checked = True
            ' The available option lists the article above its minimum, 40 against 5.
            Assert.Equal({"PRUEBA I12 STK MUCHO"}, mias())
            frm.txtcodigo.Text = "I12-12007"
            ' The article was created with brand 1, so this brand and code give no rows.
            frm.cboMarca.Text = "Standford"
            frm.btnConsultar.PerformClick()
            Assert.Equal(0, frm.DgvDetalles.RowCount)
            ' A partial brand name is enough to match brand 1.
            frm.cboMarca.Text = "Faber"
            frm.btnConsultar.PerformClick()
            ' Columns 2, 5, 6 and 7 hold name, brand, stock and stock state.
            Assert.Equal({"PRUEBA I12 STK MUCHO", "Faber-Castell", "40.00", "Disponible"}, {2, 5, 6, 7}.Select(Function(i) CStr(frm.DgvDetalles(i, 0).Value)))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub BusquedaEntregaElArticuloALaVentaYNoListaLosInactivos()
        Articulo(12008, "PRUEBA I12 VENTA", 5, 12)
        Articulo(12009, "PRUEBA I12 VENTA INACTIVO", 5, 12)
        ' 12009 is set to state 2, while 12008 keeps the state it was created with.
        Ejecutar("Update Articulos Set art_est_id=2, art_precioventa=7.5, art_precioventamayor=7 Where art_id=12009")
        Ejecutar("Update Articulos Set art_precioventa=9.9, art_precioventamayor=9.1 Where art_id=12008")
        ' The sale form's default instance is used, the one the search hands its article to.
        Dim venta = PrineRa.My.MyProject.Forms.FRMRegistroVentas
        Try
            ' Showing runs inside Mensajes so any message raised while the form loads is
            ' collected.
            Mensajes(AddressOf venta.Show)
            ' OnMouseDoubleClick is protected, so reflection raises the two-click event on
            ' txtart_id that opens the search.
            GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(venta.txtart_id, {New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)})
            Dim busca = PrineRa.My.MyProject.Forms.FRMBuscarArticulo
            Assert.True(busca.Visible)
            busca.txtdato.Text = "PRUEBA I12 VENTA"
            ' Only 12008 is listed although 12009's name also starts with the typed text, because
            ' 12009 is inactive.
            Assert.Equal({"PRUEBA I12 VENTA"}, Columna(busca.DataGridView1, 2))
            busca.DataGridView1.CurrentCell = busca.DataGridView1(0, 0)
            ' Double-clicking the current row sends that article to the sale form.
            Assert.Empty(Mensajes(Sub() Evento(busca.DataGridView1, "OnDoubleClick")))
            ' The sale form shows the id, name, both prices and stock, each number with two
            ' decimals.
            Assert.Equal("12008|PRUEBA I12 VENTA|9.90|9.10|12.00", String.Join("|", venta.txtart_id.Text, venta.txtartnombre.Text, venta.txtartprecioventa.Text, venta.txtartprecioventamayor.Text, venta.txtartstock.Text))
        Finally
            ' Both default instances are disposed so later tests start from fresh forms.
            PrineRa.My.MyProject.Forms.FRMBuscarArticulo.Dispose()
            Mensajes(AddressOf venta.Dispose)
        End Try
    End Sub

    <Fact>
    Public Sub KardexMuestraSusFilasConAlturaParaSuLetra()
        Articulo(12010, "PRUEBA I12 KARDEX", 5, 0)
        ' Movement type 1 of 10 and type 2 of 4 for the article, which should leave 6.
        Ejecutar("Insert Into Inventario (inv_fecha,inv_tipoInv_id,inv_Doc_id,inv_art_id,inv_cantidad,inv_precio) Values ('2026-11-01',1,0,12010,10,1),('2026-11-02',2,0,12010,4,1)")
        Dim frm As New PrineRa.FrmKardex
        Try
            frm.Show()
            ' The article is given as name, a bar, then its id.
            frm.txtArticulo.Text = "PRUEBA I12 KARDEX|12010"
            Assert.Empty(Mensajes(Sub() frm.btnObtenr.PerformClick()))
            ' The balance is 10 minus 4, shown with two decimals.
            Assert.Equal("SALDO ACT: 6.00", frm.LblSaldo.Text)
            Assert.Equal(2, frm.dgvKardex.RowCount)
            ' Text taller than its row is not drawn under Mono.
            Assert.True(frm.dgvKardex.Rows(0).Height > frm.dgvKardex.DefaultCellStyle.Font.Height + 4)
        Finally
            frm.Dispose()
        End Try
    End Sub

    ''' <summary>Removes the articles FrmProducto made, then makes the article afresh (code I12-id, class 2, brand 1, unit 1).</summary>
    Private Shared Sub Articulo(id As Integer, nombre As String, minimo As Decimal, stock As Decimal)
        ' Borrar spares ids 12000–12999, so the fixed id is deleted explicitly below, its
        ' movements before the article itself.
        Borrar()
        Ejecutar("Delete From Inventario Where inv_art_id=@p0", id)
        Ejecutar("Delete From Articulos Where art_id=@p0", id)
        ' Class 2, brand 1, unit 1, presentation 1 and state 1 are fixed; only the minimum and
        ' stock vary per test.
        Ejecutar("Insert Into Articulos (art_id,art_codigo,art_nombre,art_clas_id,art_mar_id,art_um_id,art_pres_id,art_est_id,art_stockminimo,art_stock) Values (@p0,@p1,@p2,2,1,1,1,1,@p3,@p4)",
                 id, "I12-" & id, nombre, minimo, stock)
    End Sub

    ''' <summary>
    ''' Deletes the test articles FrmProducto created, whose ids come from the table's counter; the
    ''' fixed-id articles are left to Articulo.
    ''' </summary>
    Private Shared Sub Borrar()
        Preparar()
        ' Fixed ids are spared so articles set up by Articulo survive.
        Ejecutar("Delete From Articulos Where art_nombre Like 'PRUEBA I12%' And art_id Not Between 12000 And 12999")
    End Sub

    ''' <summary>FrmProducto as the article search's "..." button opens it.</summary>
    Private Shared Function AbrirProducto() As PrineRa.FrmProducto
        ' The search form only serves to reach Button3 and is disposed once FrmProducto is open.
        Dim busca As New PrineRa.FRMBuscarArticulo
        busca.Show()
        Assert.Empty(Mensajes(Sub() busca.Button3.PerformClick()))
        busca.Dispose()
        ' Returns the default instance that Button3 opened.
        Return PrineRa.My.MyProject.Forms.FrmProducto
    End Function

    ''' <summary>
    ''' Disposal runs inside Mensajes so messages raised on closing are collected instead of
    ''' blocking.
    ''' </summary>
    Private Shared Sub Cerrar(frm As PrineRa.FrmProducto)
        Mensajes(AddressOf frm.Dispose)
    End Sub

    ''' <summary>Clicks the article's row in FrmProducto's list.</summary>
    Private Shared Sub Elegir(frm As PrineRa.FrmProducto, nombre As String)
        ' Column 2 holds the name; First throws if the article is not listed.
        Dim fila = frm.dataproducto.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(2).Value) = nombre)
        ' Moving the current cell loads the article into the form's fields, and no message may
        ' appear while doing so.
        Assert.Empty(Mensajes(Sub() frm.dataproducto.CurrentCell = fila.Cells(1)))
    End Sub

    ''' <summary>
    ''' Reads column i of every row as text, in grid order.
    ''' </summary>
    Private Shared Function Columna(grilla As DataGridView, i As Integer) As String()
        Return grilla.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(i).Value)).ToArray()
    End Function

End Class
