' Manages the product catalogue through one grid and three panels (data, prices, photo), of which
' at most one is shown at a time. The grid lists up to 50 rows from V_Articulos, filtered by the
' name prefix typed in txtdato1. Selecting a row copies its values into every edit field, unless
' the xnew flag is set. The product panel saves new articles through a stored procedure and
' changes with an UPDATE, the price panel writes only the three prices, and the photo panel stores
' the picture bytes through its own procedure. After each save the grid is reloaded using the
' first five letters of the name.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Globalization
Public Class FrmProducto
    ''' <summary>
    ''' True from pressing Nuevo until a save or close; while set, grid selection leaves the fields
    ''' alone and the typed name is copied into the search box.
    ''' </summary>
    Dim xnew As Boolean
    ''' <summary>
    ''' Used only by the photo save, which opens it when it is closed and closes it afterwards.
    ''' </summary>
    Dim Cn As New SqlConnection(cadenasql)
    Dim Cls As New clsBd

    Private Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click
        ' The code box stays locked until a type is chosen, because CboTipoArt's handler decides
        ' whether the code is typed by hand.
        xnew = True
        GrupoProducto.Enabled = True
        GrupoProducto.Visible = True
        GrupoTarifa.Visible = False
        GrupoFoto.Visible = False
        txtcodigo.Enabled = False
        CboTipoArt.Text = ""
        txtid.Text = ""
        txtnombre.Text = ""
        txtcodigo.Text = ""
        cboclase.Text = ""
        cboestado.Text = "Activo"
        CboTipoArt.Text = ""
    End Sub

    Private Sub FrmProducto_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Moves the product panel to a fixed spot so it covers the same area every time it is
        ' shown.
        GrupoProducto.Location = New Point(35, 150)
        Cls.llenarcbo(cboclase, "Select clas_nombre From ClasesArt Order by 1")
        Cls.llenarcbo(cbomarca, "Select mar_nombre From Marcas order by 1")
        Cls.llenarcbo(cboUMedida, "Select unim_nombre  from UnidadMedida Order by unim_nombre")
        Cls.llenarcbo(cboPresentacion, "Select pres_nombre from Presentacion Order by 1")
        ' Only states defined for the Articulo table are offered, which matches the est_tabla
        ' filter used when the state's id is looked up on save.
        Cls.llenarcbo(cboestado, "Select est_nombre  from Estado where est_tabla='Articulo'")
        picFoto.Image = picFoto.InitialImage
        ' Unfiltered first page; later loads go through txtdato1_TextChanged with a name prefix.
        Cls.LLenarGridview(Me.dataproducto, "Select top 50 art_id,Codigo,Articulo,Clase,Marca,UnidadMedida,Presentacion,Estado,PrecioVenta,PrecioVentaMayor,stockReal,Foto,PrecioDist,TipoArt from V_Articulos")
        GrupoTarifa.Visible = False
        Me.GrupoProducto.Visible = False
        Me.GrupoFoto.Visible = False
        Me.picCopia.Visible = False
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        GrupoProducto.Visible = False
        xnew = False
        txtdato1.Focus()
    End Sub

    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click

        Dim xsql As String, i As Integer, j As Integer, k As Integer, l As Long
        Dim preComp As Double = 0
        Dim preVen As Double = 0, StockMin As Double = 0, stockActual As Double = 0, preNot As Integer = 0
        Dim precioDist As Double
        Dim UnidMed As Integer, Estad As Integer, idart As Long
        Dim codigocontrol As String = Trim(txtcodigo.Text), nombre As String = Trim(UCase(txtnombre.Text))
        Dim categoria As String = Trim(cboestado.Text)
        Dim tipoart As String = Trim(CboTipoArt.Text)
        ' Each lookup turns a combo's text into its id, with single quotes doubled so names such
        ' as O'Brien still match.
        i = Cls.buscarCodigo("Select clas_id From ClasesArt Where clas_nombre='" & Replace(cboclase.Text, "'", "''") & "'")
        j = Cls.buscarCodigo("Select mar_id From Marcas Where mar_nombre='" & Replace(cbomarca.Text, "'", "''") & "'")
        k = Cls.buscarCodigo("select pres_id From Presentacion Where pres_nombre='" & Replace(cboPresentacion.Text, "'", "''") & "'")
        UnidMed = Cls.buscarCodigo("Select unim_id From UnidadMedida Where unim_nombre='" & Replace(cboUMedida.Text, "'", "''") & "'")
        Estad = Cls.buscarCodigo("Select est_id From Estado Where est_nombre='" & Replace(categoria, "'", "''") & "' And est_tabla='Articulo'")
        xsql = "Select art_id from Articulos Where art_codigo='" & Replace(txtcodigo.Text, "'", "''") & "'"
        idart = Cls.buscarid(xsql)

        If tipoart = "" Then
            MsgBox("Seleccione un Tipo de Articulo", vbCritical, "Advertencia")
            Exit Sub
        ElseIf j = 0 Or UnidMed = 0 Then
            MsgBox("La marca y/o unidad de medida no es opcional", vbCritical + vbOKOnly)
            Exit Sub
        End If


        If xnew Then
            ' Obtener el nuevo ID
            Dim nuevoId As Long = Cls.generarCodigo("Select max(art_id) From Articulos")
            ' This max-based id is only shown for the moment; the id returned by the stored
            ' procedure replaces it before the panel closes.
            txtid.Text = nuevoId

            ' UCase makes "pr" count as "PR". Any other type gets a fixed code, e.g. type "SV"
            ' gives "SV000000000".
            If UCase(tipoart) <> "PR" Then
                codigocontrol = CboTipoArt.Text & "000000000"
            End If

            ' Crear parámetros para el SP
            Dim parametros As New List(Of SqlParameter)
            parametros.Add(New SqlParameter("@art_codigo", codigocontrol))
            parametros.Add(New SqlParameter("@art_nombre", nombre))
            parametros.Add(New SqlParameter("@art_clas_id", i))
            parametros.Add(New SqlParameter("@art_mar_id", j))
            parametros.Add(New SqlParameter("@art_precioCompra", preComp))
            parametros.Add(New SqlParameter("@art_precioventa", preVen))
            ' Prices, stock and alert go in as zeros; prices are set later from the tariff panel.
            parametros.Add(New SqlParameter("@art_precioventamayor", preNot))
            parametros.Add(New SqlParameter("@art_stockminimo", StockMin))
            parametros.Add(New SqlParameter("@art_stock", stockActual))
            parametros.Add(New SqlParameter("@art_um_id", UnidMed))
            parametros.Add(New SqlParameter("@art_pres_id", k))
            parametros.Add(New SqlParameter("@art_est_id", Estad))
            parametros.Add(New SqlParameter("@art_alerta", 0))
            parametros.Add(New SqlParameter("@art_precioDistribuidor", precioDist))

            ' Ejecutar el SP y obtener el ID insertado
            l = Cls.EjecutarSPyObtenerID("spArticulo_Insert", parametros)

            ' Actualizar el TextBox con el ID generado automáticamente
            txtid.Text = l
            txtdato1.Text = Microsoft.VisualBasic.Left(txtnombre.Text, 5)
            ' Called directly because TextChanged does not fire when the box already holds the
            ' same five letters, and the new row must still appear.
            txtdato1_TextChanged(sender, e)
        Else

            ' Val gives 0 for an empty or non-numeric id, so the UPDATE then matches no row.
            l = Val(txtid.Text)

            If UCase(tipoart) <> "PR" Then
                ' Rebuilds the code from the id padded to seven digits: id 42 gives "00000000042",
                ' its last seven characters "0000042", so type "SV" yields "SV0000042".
                codigocontrol = CboTipoArt.Text & Microsoft.VisualBasic.Right("000000000" & l, 7)
            End If
            ' Unlike the insert, this statement does not touch prices or stock, so editing the
            ' data panel keeps the tariff values.
            xsql = "UPDATE ARTICULOS SET art_codigo='" & Replace(codigocontrol, "'", "''") & "',art_nombre='" & Replace(nombre, "'", "''") & "',art_clas_id=" & i & ",art_mar_id=" & j & ",art_um_id=" & UnidMed & ",art_pres_id=" & k & ",art_est_id=" & Estad & ",art_tipo='" & Replace(tipoart, "'", "''") & "'"
            xsql = xsql & " Where art_id=" & l
            Cls.GuardarDatos(xsql)
            txtdato1.Text = Microsoft.VisualBasic.Left(txtnombre.Text, 5)
        End If
        GrupoProducto.Visible = False
        xnew = False
    End Sub

    Private Sub txtdato1_TextChanged(sender As Object, e As EventArgs) Handles txtdato1.TextChanged
        If txtdato1.Text = "" Then Exit Sub
        ' Prefix search: typing "MAR" lists names beginning with MAR, and clearing the box leaves
        ' the previous rows on screen.
        Dim strCadena As String = Replace(txtdato1.Text, "'", "''")
        Cls.LLenarGridview(Me.dataproducto, "Select top 50 art_id,Codigo,Articulo,Clase,Marca,UnidadMedida,Presentacion,Estado,PrecioVenta,PrecioVentaMayor,StockReal,Foto,PrecioDist,tipoArt from V_Articulos Where Articulo like '" & strCadena & "%'")
    End Sub

    Private Sub dataproducto_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dataproducto.CellContentClick
        Try

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub

    Private Sub btnmodificar_Click(sender As Object, e As EventArgs) Handles btnmodificar.Click
        ' Clearing xnew lets grid selection fill the fields again before the panel opens for
        ' edits.
        xnew = False
        GrupoProducto.Visible = True
        GrupoTarifa.Visible = False
    End Sub

    Private Sub btnsalir1_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' The prices are read in the current culture. Empty or unreadable text gives
        ' 0.
        Dim preVen As Double : Double.TryParse(txtprecio.Text, preVen)
        Dim preNot As Double : Double.TryParse(txtprecioMayor.Text, preNot)
        Dim precioDist As Double : Double.TryParse(txtPrecioDist.Text, precioDist)
        Dim idart As Long, xsql As String
        Try
            idart = Val(txtid.Text)
            ' A 0 from Val means no row has been selected (or the id box is empty), so nothing is
            ' written.
            If idart = 0 Then MsgBox("Seleccione un Producto para hacer cambios", vbCritical, "Advertencia") : Exit Sub
            ' Invariant formatting puts a dot in the SQL number whatever the local decimal mark,
            ' e.g. 12,5 read in a comma culture goes out as 12.5.
            xsql = "Update ARTICULOS  set art_precioVenta=" & preVen.ToString(CultureInfo.InvariantCulture) & ",art_precioVentamayor=" & preNot.ToString(CultureInfo.InvariantCulture) & ",art_precioDistribuidor=" & precioDist.ToString(CultureInfo.InvariantCulture)
            xsql = xsql & " Where art_id=" & idart
            Cls.GuardarDatos(xsql)
            ' Reloads the grid on the product's name prefix so the new prices show at once.
            txtdato1.Text = Microsoft.VisualBasic.Left(txtnombre.Text, 5)
            txtdato1_TextChanged(sender, e)
            GrupoTarifa.Visible = False
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
        xnew = False
    End Sub

    ''' <summary>
    ''' Resets the type, id and the two main price boxes; the name, code, combos and distributor
    ''' price keep their values.
    ''' </summary>
    Sub limpiarcampos()

        CboTipoArt.Text = ""
        txtid.Text = ""
        txtprecio.Text = ""
        txtprecioMayor.Text = ""
    End Sub

    Private Sub dataproducto_SelectionChanged(sender As Object, e As EventArgs) Handles dataproducto.SelectionChanged
        ' While a new article is being typed, moving through the grid must not overwrite the
        ' fields.
        If xnew Then Exit Sub
        ' Mono raises this with no current cell while the grid is bound again.
        If dataproducto.CurrentCell Is Nothing Then Exit Sub
        Try
            ' Column 0 is art_id, the first column of both grid queries.
            txtid.Text = dataproducto.Item(0, dataproducto.CurrentCell.RowIndex).Value
            txtcodigo.Text = dataproducto.Item("Codigo", dataproducto.CurrentCell.RowIndex).Value
            txtnombre.Text = dataproducto.Item("Articulo", dataproducto.CurrentCell.RowIndex).Value
            cboclase.Text = dataproducto.Item("Clase", dataproducto.CurrentCell.RowIndex).Value
            cbomarca.Text = dataproducto.Item("Marca", dataproducto.CurrentCell.RowIndex).Value
            cboUMedida.Text = dataproducto.Item("UnidadMedida", dataproducto.CurrentCell.RowIndex).Value
            cboPresentacion.Text = dataproducto.Item("Presentacion", dataproducto.CurrentCell.RowIndex).Value
            cboestado.Text = dataproducto.Item("Estado", dataproducto.CurrentCell.RowIndex).Value
            LBPRODUCTO.Text = txtnombre.Text
            'precios normales
            txtprecio.Text = dataproducto.Item("PrecioVenta", dataproducto.CurrentCell.RowIndex).Value
            txtprecioMayor.Text = dataproducto.Item("PrecioVentaMayor", dataproducto.CurrentCell.RowIndex).Value
            txtPrecioDist.Text = dataproducto.Item("PrecioDist", dataproducto.CurrentCell.RowIndex).Value
            ' Setting the type combo can fire its handler, which locks the code box or overwrites
            ' it for types other than PR.
            CboTipoArt.Text = dataproducto.Item("tipoart", dataproducto.CurrentCell.RowIndex).Value

            'FOTOS

            If IsDBNull(dataproducto.Item("Foto", dataproducto.CurrentCell.RowIndex).Value) Then
                ' Rows with no photo fall back to the picture boxes' initial image.
                picFoto.Image = picFoto.InitialImage
                picCopia.Image = picCopia.InitialImage
            Else
                ' FormattedValue of an image column yields an Image object, which both picture
                ' boxes show.
                picFoto.Image = dataproducto.CurrentRow.Cells.Item("Foto").FormattedValue
                picCopia.Image = dataproducto.CurrentRow.Cells.Item("Foto").FormattedValue
            End If

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub btnsalir2_Click(sender As Object, e As EventArgs) Handles btnsalir2.Click
        Me.Close()
    End Sub

    Private Sub btnTarifas_Click(sender As Object, e As EventArgs) Handles btnTarifas.Click
        GrupoProducto.Visible = False
        GrupoFoto.Visible = False
        GrupoTarifa.Visible = True
    End Sub

    ''' <summary>
    ''' Shared by two buttons; both only hide the price panel without saving.
    ''' </summary>
    Private Sub btnsalir1_Click_1(sender As Object, e As EventArgs) Handles btnsalir1.Click, Button3.Click
        GrupoTarifa.Visible = False
    End Sub

    Private Sub txtnombre_TextChanged(sender As Object, e As EventArgs) Handles txtnombre.TextChanged
        If xnew Then
            ' While creating, the search box mirrors the typed name, so the grid shows existing
            ' articles whose names start the same way.
            txtdato1.Text = txtnombre.Text
        End If
    End Sub

    Private Sub btnNuevaMarca_Click(sender As Object, e As EventArgs) Handles btnNuevaMarca.Click
        ' Disposing the default instance means the next call builds a fresh brand form.
        FrmMarca.ShowDialog()
        FrmMarca.Dispose()
    End Sub

    Private Sub btnagregarfoto_Click(sender As Object, e As EventArgs) Handles btnagregarfoto.Click
        Dim tamimagen As String
        OpenFileDialog1.Filter = "Formato de Imagenes |*.jpg;*.Gif;*.png"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The file is opened only to read its size and is closed again before the image is
            ' loaded.
            Dim ImagenOriginal As New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read, FileShare.Read)
            tamimagen = ImagenOriginal.Length
            ImagenOriginal.Close()
            ' 204800 bytes is 200 × 1024, the 200 KB named in the message; larger files are
            ' rejected and the current picture stays.
            If tamimagen > 204800 Then
                MsgBox("El tamaño excede los 200 KB, favor ajuste el tamaño de imagen", vbCritical)
                Exit Sub
            End If
            picFoto.Image = Bitmap.FromFile(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub btnguardarimg_Click(sender As Object, e As EventArgs) Handles btnguardarimg.Click
        Dim idart As Long, xsql As String, imagen As Byte()
        Try
            idart = Val(txtid.Text)
            If idart = 0 Then MsgBox("Seleccione un Producto para hacer cambios", vbCritical, "Advertencia") : Exit Sub
            Dim ms As New MemoryStream
            Dim fot As DBNull
            If picFoto.Image Is Nothing Then
                fot = DBNull.Value
            Else
                ' Saving in RawFormat keeps the encoding the picture was loaded with, such as JPEG
                ' or PNG, rather than converting it.
                picFoto.Image.Save(ms, Me.picFoto.Image.RawFormat)
                imagen = ms.ToArray
            End If
            If Cn.State = ConnectionState.Closed Then Cn.Open()
            Dim cmd As New SqlCommand("spArticuloimagen", Cn)
            cmd.CommandType = CommandType.StoredProcedure
            With cmd.Parameters
                .AddWithValue("@id", idart)
                ' With no picture, DBNull is sent so the procedure stores an empty photo for the
                ' article.
                If picFoto.Image Is Nothing Then
                    .AddWithValue("@foto", DBNull.Value)
                Else
                    .AddWithValue("@foto", imagen)
                End If
            End With
            cmd.ExecuteNonQuery()
            Cn.Close()
            ' Reloading the grid on the name prefix makes the new photo appear when the row is
            ' selected again.
            txtdato1.Text = Microsoft.VisualBasic.Left(txtnombre.Text, 5)
            txtdato1_TextChanged(sender, e)
            GrupoTarifa.Visible = False
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
        xnew = False
    End Sub

    Private Sub btnimagen_Click(sender As Object, e As EventArgs) Handles btnimagen.Click
        GrupoProducto.Visible = False
        GrupoFoto.Visible = True
        GrupoTarifa.Visible = False
    End Sub

    Private Sub btnConsulta_Click(sender As Object, e As EventArgs) Handles btnConsulta.Click
        ' Opened modeless, so this form stays usable while the stock window is open.
        FrmStockArticulos.Show()
    End Sub

    Private Sub Btnunidadmed_Click(sender As Object, e As EventArgs) Handles Btnunidadmed.Click
        FrmUnidadMedida.ShowDialog()
        FrmUnidadMedida.Dispose()
    End Sub

    Private Sub cboestado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboestado.SelectedIndexChanged

    End Sub

    Private Sub CboTipoArt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboTipoArt.SelectedIndexChanged
        ' Only "PR" or "pr" allow a typed code; any other type locks the box and puts the type
        ' text in it, which the save then pads.
        If CboTipoArt.Text = "PR" Or CboTipoArt.Text = "pr" Then
            txtcodigo.Enabled = True
        Else
            txtcodigo.Enabled = False
            txtcodigo.Text = CboTipoArt.Text
        End If
    End Sub
End Class
