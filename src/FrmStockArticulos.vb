''' <summary>
''' Lists articles from the V_Articulos view in DgvDetalles. Each handler builds a full SELECT over
''' the same eight columns and passes it with the grid to cls.LLenarGridview, so the latest event
''' decides what the grid shows. On load the grid starts filtered to art_alerta=1, the same set the
''' optcritico option gives, and cboMarca is filled with brand names through cls.llenarcbo. The
''' option buttons switch between art_alerta values 1, 2 and 3, btntodos drops the filter and sorts
''' by Articulo, and the text box and btnConsultar filter by typed values.
''' </summary>
Public Class FrmStockArticulos
    Dim cls As New clsBd
    Private Sub FrmStockInsumos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Cadena As String
        Cadena = "Select art_id,codigo,Articulo,Presentacion,UnidadMedida,Marca,StockReal,StockAlerta From V_Articulos where art_alerta=1"
        cls.LLenarGridview(DgvDetalles, Cadena)
        cls.llenarcbo(cboMarca, "Select mar_nombre From Marcas Order by 1")
    End Sub

    Private Sub btntodos_Click(sender As Object, e As EventArgs) Handles btntodos.Click
        Dim Cadena As String
        Cadena = "Select art_id,codigo,Articulo,Presentacion,UnidadMedida,Marca,StockReal,StockAlerta From V_Articulos Order by Articulo"
        cls.LLenarGridview(DgvDetalles, Cadena)
    End Sub

    Private Sub optdisponible_CheckedChanged(sender As Object, e As EventArgs) Handles optdisponible.CheckedChanged
        Dim Cadena As String
        Cadena = "Select art_id,codigo,Articulo,Presentacion,UnidadMedida,Marca,StockReal,StockAlerta From V_Articulos where art_alerta=3"
        cls.LLenarGridview(DgvDetalles, Cadena)
    End Sub

    Private Sub optminimo_CheckedChanged(sender As Object, e As EventArgs) Handles optminimo.CheckedChanged
        Dim Cadena As String
        Cadena = "Select art_id,codigo,Articulo,Presentacion,UnidadMedida,Marca,StockReal,StockAlerta From V_Articulos where art_alerta=2"
        cls.LLenarGridview(DgvDetalles, Cadena)
    End Sub

    Private Sub optcritico_CheckedChanged(sender As Object, e As EventArgs) Handles optcritico.CheckedChanged
        Dim Cadena As String
        Cadena = "Select art_id,codigo,Articulo,Presentacion,UnidadMedida,Marca,StockReal,StockAlerta From V_Articulos where art_alerta=1"
        cls.LLenarGridview(DgvDetalles, Cadena)
    End Sub

    Private Sub txtdato_TextChanged(sender As Object, e As EventArgs) Handles txtdato.TextChanged
        Dim Cadena As String
        ' Every keystroke reruns the query as a prefix match on Articulo, and single quotes are
        ' doubled so typing O'Neil yields like 'O''Neil%'.
        Cadena = "Select art_id,codigo,Articulo,Presentacion,UnidadMedida,Marca,StockReal,StockAlerta From V_Articulos where Articulo like '" & Replace(txtdato.Text, "'", "''") & "%'"
        cls.LLenarGridview(DgvDetalles, Cadena)
    End Sub

    Private Sub DgvDetalles_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvDetalles.CellContentClick

    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click
        Dim Cadena As String
        Dim Cod_articulo, mar As String
        Cod_articulo = txtcodigo.Text
        ' With chkMarca checked the brand pattern becomes just '%', so only codigo filters;
        ' otherwise Marca must start with the text in cboMarca.
        If chkMarca.Checked = True Then
            mar = ""
        Else
            mar = cboMarca.Text
        End If
        ' codigo is matched by equality rather than like, so a partial code returns no rows.
        Cadena = "Select art_id,codigo,Articulo,Presentacion,UnidadMedida,Marca,StockReal,StockAlerta From V_Articulos where codigo='" & Replace(Cod_articulo, "'", "''") & "' And Marca like '" & Replace(mar, "'", "''") & "%'"
        cls.LLenarGridview(DgvDetalles, Cadena)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

    End Sub
End Class
