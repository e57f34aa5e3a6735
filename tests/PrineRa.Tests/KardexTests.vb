
' The article kardex (FrmKardex), its audit per warehouse (frmKardexAuditoria) and the physical count (FrmInventario).
Public Class KardexTests

    <Fact>
    Public Sub KardexMuestraMovimientosYSaldo()
        ' Starting from stock 0, one entry of 10 and one exit of 3 give balances of 10 and then 7.
        Articulo(9500, "PRUEBA KAR KARDEX", 0)
        Linea(9500, 1, "20261101", 10, Nothing)
        Linea(9500, 2, "20261102", 3, Nothing)
        Dim frm As New PrineRa.FrmKardex
        Try
            frm.Show()
            frm.txtArticulo.Text = "PRUEBA KAR KARDEX|9500"
            Assert.Empty(Mensajes(Sub() frm.btnObtenr.PerformClick()))
            Dim dt = DirectCast(frm.dgvKardex.DataSource, DataTable)
            Assert.Equal({"10|0|10", "0|3|7"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) $"{CDec(r("Entrada")):0}|{CDec(r("Salida")):0}|{CDec(r("Saldo")):0}"))
            ' The prefix is stripped before parsing, so the label must read "SALDO ACT: " followed
            ' by the balance.
            Assert.Equal(7D, CDec(frm.LblSaldo.Text.Replace("SALDO ACT: ", "")))
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AuditoriaListaLasLineasDelAlmacen()
        Articulo(9501, "PRUEBA KAR AUDITORIA", 0)
        ' Only warehouse 1 is queried. The entry of 8 and the exit of 2 count, but the entry of 5
        ' at warehouse 2 does not, so balances run 8 and then 6.
        Linea(9501, 1, "20261101", 8, 1)
        Linea(9501, 1, "20261102", 5, 2)
        Linea(9501, 2, "20261103", 2, 1)
        Dim frm As New PrineRa.frmKardexAuditoria
        Try
            frm.Show()
            frm.TxtArticulo.Text = "PRUEBA KAR AUDITORIA|9501"
            frm.TxtAlmacen.Text = "1"
            Assert.Empty(Mensajes(Sub() frm.BtnConsultar.PerformClick()))
            Dim dt = DirectCast(frm.dgvKardex.DataSource, DataTable)
            Assert.Equal({"8|0|8", "0|2|6"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) $"{CDec(r("Entrada")):0}|{CDec(r("Salida")):0}|{CDec(r("Saldo")):0}"))
            ' IdInventario stays in the table but is hidden in the grid.
            Assert.False(frm.dgvKardex.Columns("IdInventario").Visible)
        Finally
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ConteoAjustaElStock()
        ' A count of 12 is taken against a stock of 10.
        Articulo(9502, "PRUEBA KAR INVENTARIO", 10)
        Dim frm As New PrineRa.FrmInventario
        Try
            frm.Show()
            frm.dtfecha.Value = Date.Today
            frm.btnnuevoart.PerformClick()
            frm.txtdato2.Text = "PRUEBA KAR INVENTARIO"
            Assert.Empty(Mensajes(Sub() frm.btnagregar.PerformClick()))
            ' The search box is typed again to list the new line; the grid is bound again with rows in it.
            Assert.Empty(Mensajes(Sub() frm.txtdato.Text = "PRUEBA KAR INVENTARIO "))
            Assert.Empty(Mensajes(Sub() frm.txtdato.Text = "PRUEBA KAR INVENTARIO"))
            Assert.Equal("Pendiente", frm.lblestado.Text)
            Assert.Equal(CStr(Leer("Select ninv_id From ctrlInventario Where ninv_art_id=9502")), frm.txtninv_id.Text)
            frm.txtConteo.Text = "12"
            ' The difference 12 − 10 = 2 becomes an entry of type 3, and the new stock equals the
            ' count.
            Assert.Equal("2|3|12", frm.txtcantidad.Text & "|" & frm.txttipoinv_id.Text & "|" & frm.txtnvostock.Text)
            Assert.Empty(Mensajes(Sub() frm.btnGuardar.PerformClick()))
            ' Column 10 of the first row holds the count's state.
            Assert.Equal("Procesado", frm.DataGridView1.Item(10, 0).Value)
        Finally
            frm.Dispose()
        End Try
        Assert.Equal(12D, CDec(Leer("Select art_stock From Articulos Where art_id=9502")))
        Assert.Equal("3|12|2|12|Procesado", Leer("Select concat(ninv_tipoinv_id,'|',round(ninv_conteo),'|',round(ninv_cantidad),'|',round(ninv_stock),'|',ninv_estado) From ctrlInventario Where ninv_art_id=9502"))
        ' The adjustment line is tied to the count through inv_Doc_id = ninv_id.
        Assert.Equal(2D, CDec(Leer("Select sum(inv_cantidad) From Inventario i Join ctrlInventario c On c.ninv_id=i.inv_Doc_id Where inv_art_id=9502 And inv_tipoInv_id=3")))
    End Sub

    ''' <summary>Creates the article afresh (with no lines, counts or warehouse balances) holding stock.</summary>
    Private Shared Sub Articulo(id As Integer, nombre As String, stock As Decimal)
        Preparar()
        ' Rows that refer to the article are deleted before the article row itself.
        For Each orden In {"Delete From Inventario Where inv_art_id=@p0", "Delete From SaldoArticulo Where sald_art_id=@p0",
                         "Delete From ctrlInventario Where ninv_art_id=@p0", "Delete From Articulos Where art_id=@p0"}
            Ejecutar(orden, id)
        Next
        Ejecutar("Insert Into Articulos (art_id,art_nombre,art_est_id,art_stock) Values (@p0,@p1,1,@p2)", id, nombre, stock)
    End Sub

    ''' <summary>A stock line of the article: type 1 entry, 2 exit; almacen Nothing for none.</summary>
    Private Shared Sub Linea(art As Integer, tipo As Integer, fecha As String, cantidad As Decimal, almacen As Object)
        Ejecutar("Insert Into Inventario (inv_fecha,inv_tipoInv_id,inv_Doc_id,inv_art_id,inv_cantidad,inv_precio,inv_alm_id) Values (@p0,@p1,0,@p2,@p3,1,@p4)",
                 Date.ParseExact(fecha, "yyyyMMdd", Nothing), tipo, art, cantidad, If(almacen, DBNull.Value))
    End Sub

End Class
