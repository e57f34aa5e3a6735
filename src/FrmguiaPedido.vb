' Builds and reviews a stock request (pedido) for a local, using movement rows and pre-dispatch
' lines in SQL Server, and confirms it once it is marked Atendido. Public fields bring in the
' movement id, local, status and date, and Load copies them into controls. Generating the guía
' inserts a new movement when the id is 0, or else reloads its lines. Picking a family filters the
' grid and feeds article autocomplete, and Agregar inserts a line and reloads it. Cell edits are
' saved as soon as editing ends, and lblpreg_id holds the working movement id that several
' handlers read back.
Imports System.Data.SqlClient

Public Class FrmguiaPedido
    ''' <summary>
    ''' Shared SQL text buffer; every handler that uses it assigns it before each call.
    ''' </summary>
    Dim cad As String
    Dim cls As New clsBd
    ''' <summary>
    ''' Load reads these four fields, so they must be set before the form is shown.
    ''' </summary>
    Public MovID As Long
    Public almacen As String
    Public estadopedido As String
    Public fechaped As Date

    Private Sub FrmguiaPedido_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cad = "Select Loc_Nombre from Locales Where  loc_estado='Activo'"
        cls.llenarcbo(cbolocal, cad)
        cbolocal.Text = xlocalus
        lblpreg_id.Text = MovID
        lblestado.Text = estadopedido
        dtfecha.Value = fechaped.Date

        ' This overrides the xlocalus value set above, so the combo shows the request's own local.
        cbolocal.Text = almacen
        ' Case-insensitive: users of the VENTAS area are locked to the request's local and cannot
        ' switch it.
        If UCase(xarea) = "VENTAS" Then
            cbolocal.Enabled = False
        Else
            cbolocal.Text = almacen
            cbolocal.Enabled = True
        End If

        ' Choosing a family here fires ListCat_SelectedIndexChanged, which filters the grid and
        ' loads autocomplete.
        cad = "Select  fam_Nombre as Familia From FamiliaArt Order by 1"
        cls.LlenarLST(ListCat, cad)


    End Sub

    Private Sub btngenerarguia_Click(sender As Object, e As EventArgs) Handles btngenerarguia.Click
        ' The label, not the field, is taken as the current id, so an id generated earlier in this
        ' session is reused.
        MovID = lblpreg_id.Text

        Dim nomAlmacen As String = cbolocal.Text
        ' The movement gets date plus time, while the reference uses only the yyyyMMdd date.
        Dim fechamov As String = Format(dtfecha.Value, "yyyyMMdd HH:mm")
        Dim fechaconcepto As String = Format(dtfecha.Value, "yyyyMMdd")

        Dim xLocId As Integer
        xLocId = cls.buscarid("Select loc_id From Locales Where loc_nombre='" & Replace(nomAlmacen, "'", "''") & "'")
        Dim xestado As String = "Activo"
        Dim concepto As String = "Pedido a Almacen Central"
        Dim xTipoinv As String = "Pedido"
        Dim xtipo, xdoc_id As Integer
        xdoc_id = 13
        Dim refe As String
        Dim auto, idprov, idmot As Integer
        Dim xusid As Integer = xus_id
        Dim xcotimoneda As Double
        ' A lookup result of 0 is treated as an unknown local name.
        If xLocId = 0 Then
            MsgBox("El Local seleccionado no es válido,", vbCritical, "E R R O R")
            Exit Sub
        End If
        ' Origin and destination are the same local, since the request is recorded against the
        ' requesting local.
        Dim xlocori As Integer = xLocId
        Dim xlocdest As Integer = xLocId
        cad = "SELECT TipoInv_id From TipoInventario WHERE TipoInv_Nombre='" & xTipoinv & "'"
        xtipo = cls.buscarCodigo(cad)
        ' The lookup result replaces the preset 13.
        xdoc_id = cls.buscarid("Select doc_id From Documentos Where Doc_nombre='Guia Traslado'")

        ' For local id 5 this gives "5-" followed by the yyyyMMdd date.
        refe = xlocdest & "-" & fechaconcepto
        If xLocId = 0 Or xlocori = 0 Or Len(refe) = 0 Then
            MsgBox("Faltan Datos, Revisar y completar Datos", vbInformation, "Faltan Datos")
            Exit Sub
        Else
            ' Id 0 means no movement exists yet, so one is created; any other id only reloads its
            ' lines.
            If MovID = 0 Then
                ' auto, idprov and xcotimoneda are never assigned, so they are sent as 0, as is
                ' the final argument.
                cad = "'" & fechamov & "'," & xtipo & "," & xdoc_id & ",'" & refe & "'," & auto & "," & idprov & "," & xlocori & "," & xlocdest & "," & xusid & "," & xcotimoneda & ",'" & Replace(xus, "'", "''") & "','" & Replace(xlocal, "'", "''") & "','" & xestado & "','" & concepto & "'" & ",0"
                ' Storing the new id in the label makes later clicks take the reload branch.
                MovID = cls.actualizaDato2("spMovInventario_insert " & cad)
                lblpreg_id.Text = MovID
                cad = "Select g.Preg_id,p.art_nombre Articulo,g.preg_SaldoAnt SaldoAnt,u.unim_ncorto UM,g.preg_cantSolicitado CantSol,G.preg_obs Observacion, g.preg_cantEntregada CantEntregada,g.preg_estado Estado"
                cad = cad & " From unidadMedida U Inner Join Articulos P on U.unim_id=p.art_uni_id Inner Join Preguiadespacho G on p.art_id= G.preg_art_id"
                cad = cad & " Where g.preg_loc_id=" & xLocId & " and g.preg_MovID=" & MovID
                cls.LLenarGridview(dgvDatos, cad)

            Else

                ' 'Null' is sent as quoted text, so the procedure receives the string Null rather
                ' than a SQL NULL.
                cad = "spArticulosPreGuiaDespacho " & MovID & "," & "'Null'"
                cls.LLenarGridview(dgvDatos, cad)
                ' An empty grid after the reload means the request has no lines yet.
                If dgvDatos.Rows.Count = 0 Then
                    MsgBox("El Numero de PEDIDO aun no tiene relación de articulos solicitados", vbCritical, "E R R O R")
                    Exit Sub
                Else

                End If

            End If
        End If

    End Sub

    Private Sub ListCat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListCat.SelectedIndexChanged

        Dim nomAlmacen As String = cbolocal.Text
        Dim fechamov As String = Format(dtfecha.Value, "yyyyMMdd")

        Dim xLocId As Integer
        xLocId = cls.buscarid("Select loc_id From Locales Where loc_nombre='" & Replace(nomAlmacen, "'", "''") & "'")
        Dim col As Byte
        Dim keyWord As String = ListCat.Text
        Dim Val As String = ListCat.Text

        ' Reloads the lines for the current MovID field, filtered by the chosen family name.
        cad = "spArticulosPreGuiaDespacho " & MovID & "," & "'" & Replace(Val, "'", "''") & "'"
        cls.LLenarGridview(dgvDatos, cad)
        ' Rebuilds the article suggestions for the same family.
        Autocompletar(Val)
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    Private Sub dgvDatos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatos.CellContentClick

    End Sub

    Private Sub dgvDatos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatos.CellEndEdit
        ' Quantity edits are written to the row matching the hidden preg_id at once; there is no
        ' separate save step.
        If e.ColumnIndex = dgvDatos.Columns("CantSol").Index Then
            Dim PregId As Integer = Convert.ToInt32(dgvDatos.Rows(e.RowIndex).Cells("preg_id").Value)
            Dim nuevaCantidad As Double = Val(dgvDatos.Rows(e.RowIndex).Cells("CantSol").Value)
            Dim sql As String
            ' Invariant culture keeps a decimal point, so 2.5 is written as 2.5 and not 2,5; Val
            ' has already turned non-numeric text into 0.
            sql = "UPDATE Preguiadespacho SET preg_CantSolicitado =" & nuevaCantidad.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE preg_id=" & PregId
            cls.actualizaDato(sql)
            ' The status is changed only in the grid; these UPDATEs do not write it back.
            dgvDatos.Rows(e.RowIndex).Cells("Estado").Value = "Pedido"

        End If


        If e.ColumnIndex = dgvDatos.Columns("Observa").Index Then
            Dim PregId As Integer = Convert.ToInt32(dgvDatos.Rows(e.RowIndex).Cells("preg_id").Value)
            Dim nuevaObserva As String = CStr(dgvDatos.Rows(e.RowIndex).Cells("Observa").Value)
            Dim sql As String
            sql = "UPDATE Preguiadespacho SET preg_obs ='" & Replace(nuevaObserva, "'", "''") & "' WHERE preg_id=" & PregId
            cls.actualizaDato(sql)
            dgvDatos.Rows(e.RowIndex).Cells("Estado").Value = "Pedido"

        End If

    End Sub

    Private Sub dgvDatos_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgvDatos.CellFormatting
        ' For example, 3 turns the whole row red, while 0, blank or text keeps the grid's default
        ' color.
        If e.ColumnIndex = dgvDatos.Columns("CantSol").Index Then
            ' Verifica si el valor de la celda en la columna "CantSol" es diferente de cero
            If e.Value IsNot Nothing AndAlso IsNumeric(e.Value) AndAlso Convert.ToDouble(e.Value) > 0 Then
                ' Cambia el color del texto de la fila
                dgvDatos.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red
            Else
                ' Restablece el color del texto a su valor predeterminado
                dgvDatos.Rows(e.RowIndex).DefaultCellStyle.ForeColor = dgvDatos.DefaultCellStyle.ForeColor
            End If
        End If
    End Sub

    Private Sub btnConfirmar_Click(sender As Object, e As EventArgs) Handles btnConfirmar.Click
        Dim fechamov As String = Format(dtfecha.Value, "yyyyMMdd HH:mm")
        Dim fechaconcepto As String = Format(dtfecha.Value, "yyyyMMdd")
        Dim nomAlmacen As String = cbolocal.Text

        If dgvDatos.Rows.Count = 0 Then
            MsgBox("No hay detalles para guardar", vbCritical, "E R R OR")
            Exit Sub
        End If


        ' Only a request in Atendido status (any case) can be confirmed; after confirming, the
        ' label reads AtendidoConforme, so a second confirmation is refused.
        If UCase(lblestado.Text) <> "ATENDIDO" Then
            MsgBox("El Pedido es Nuevo o ya fue dio conformidad de Atendido", vbCritical, "E R R O R")
            Exit Sub
        End If
        Dim respuesta As MsgBoxResult
        respuesta = MsgBox("Esta seguro de dar conformidad al pedido?" & vbCr & "Solo se registra en inventario los productos atendidos", vbQuestion + vbYesNo, "A D V E R T E N C I A")
        If respuesta = vbNo Then
            Exit Sub
        End If

        ' Posts the request's lines to inventory with flag 1 before the movement status is
        ' changed.
        cls.actualizaDato("sp_InsertarInventarioxPedidoAlmacen " & MovID & "," & 1)

        ' Marking the movement AtendidoConforme is what blocks later confirmations of it.
        cad = "UPDATE MovInventario set movinv_estado='AtendidoConforme' Where movinv_id=" & MovID
        cls.actualizaDato(cad)
        lblestado.Text = "AtendidoConforme"
        Try
            ' MovID is non-zero here, so this call only reloads the lines; just this reload and
            ' the message are inside the Try.
            Call btngenerarguia_Click(sender, e)

            MsgBox("Los Registros se Actualizaron Correctamente")


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub btnsolicitados_Click(sender As Object, e As EventArgs) Handles btnsolicitados.Click
        ' Reads the id from the label so lines added after generation are shown.
        MovID = lblpreg_id.Text

        Dim nomAlmacen As String = cbolocal.Text

        Dim xLocId As Integer
        xLocId = cls.buscarid("Select loc_id From Locales Where loc_nombre='" & Replace(nomAlmacen, "'", "''") & "'")

        cad = "spArticulosPreGuiaDespacho " & MovID & "," & "'Null'"
        cls.LLenarGridview(dgvDatos, cad)
        If dgvDatos.Rows.Count = 0 Then
            MsgBox("El Local seleccionado no es válido,o no se genero Pedido para esta fecha", vbCritical, "E R R O R")
            Exit Sub
        Else

        End If

    End Sub
    ''' <summary>
    ''' Fills txtArticulo's autocomplete from the Articulo column returned by spArticulosxFamilia
    ''' for the given family, replacing any earlier list.
    ''' </summary>
    Private Sub Autocompletar(familia As String)
        Dim sql As String
        Dim conjunto As New AutoCompleteStringCollection
        Dim tabla As New DataTable

        'armar la consulta extrayendo todos los nombres de la bd
        sql = "spArticulosxFamilia '" & Replace(familia, "'", "''") & "'"


        tabla = cls.LlenarDT(sql)
        For i As Integer = 0 To tabla.Rows.Count - 1 ' lo repito la misma cantidad de vaces que tenga la tabla
            'ingreso los nombres a la coleccion
            conjunto.Add(tabla(i)("Articulo").ToString)
        Next

        'fijo las propiedades al txt para que reconozca la coleccion creada
        txtArticulo.AutoCompleteCustomSource = conjunto

    End Sub

    Private Sub BtnAgregar_Click(sender As Object, e As EventArgs) Handles BtnAgregar.Click
        ' Val turns an empty label into 0, which means no request has been generated yet.
        Dim idpre As Long = Val(lblpreg_id.Text)
        If idpre = 0 Then
            MsgBox("Primero debe generar el Pedido", vbCritical, "E R R O R")
            Exit Sub
        End If

        Dim partes() As String
        ' The article text must contain a "|" with the id after it; "Arroz|42" gives id 42, while
        ' "Arroz" alone gives one part and is rejected.
        partes = txtArticulo.Text.Split("|")
        If partes.Length < 2 Then
            MsgBox("Se selecciono mal el articulo", vbCritical, "E R R O R")
            Exit Sub
        End If
        Dim IdArticulo As Integer = partes(1).ToString

        ' A blank or non-numeric quantity becomes 0 and is still inserted.
        Dim cant As Decimal = CDec(Val(TxtCantidad.Text))
        Dim fecha As Date = dtfecha.Value.Date

        Dim xLocId As Integer = cls.buscarDATO("Select loc_id from locales Where loc_nombre='" & Replace(cbolocal.Text, "'", "''") & "'")
        If IdArticulo = 0 Then
            MsgBox("El articulo no fuie seleccionado correctamente", vbCritical, "E R R O R")
            Exit Sub
        End If
        If xLocId = 0 Then
            MsgBox("El almacen no fuie seleccionado correctamente", vbCritical, "E R R O R")
            Exit Sub
        End If
        If IdArticulo = 0 Then
            MsgBox("El articulo no fuie seleccionado correctamente", vbCritical, "E R R O R")
            Exit Sub
        End If
        ' The line is tied to the request id, the date with no time, the local and the article.
        Call InsertarPreGuiaDespacho(idpre, fecha, xLocId, IdArticulo, cant)


        txtArticulo.Text = ""
        TxtCantidad.Text = ""
        ' Clears the inputs and reloads the request's lines so the new one appears.
        Call btnsolicitados_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Sends the values as named parameters to spPreguia_Insert, so none of them are built into the
    ''' SQL text.
    ''' </summary>
    Sub InsertarPreGuiaDespacho(MovId As Integer, Fecha As Date, LocId As Integer, ArtId As Integer, CantSolicitado As Decimal)
        Dim prms As New List(Of SqlParameter)
        prms.Add(New SqlParameter("@MovId", MovId))
        prms.Add(New SqlParameter("@Fecha", Fecha))
        prms.Add(New SqlParameter("@LocId", LocId))
        prms.Add(New SqlParameter("@ArtId", ArtId))
        prms.Add(New SqlParameter("@CantSolicitado", CantSolicitado))
        cls.EjecutarSP("spPreguia_Insert", prms)

    End Sub


    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged

    End Sub

    Private Sub txtArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtArticulo.KeyDown
        ' Enter moves from the article box to the quantity box, but only when an article has been
        ' typed.
        If e.KeyCode = Keys.Enter Then
            If txtArticulo.Text <> "" Then
                TxtCantidad.Focus()
            End If
        End If
    End Sub

    Private Sub TxtCantidad_TextChanged(sender As Object, e As EventArgs) Handles TxtCantidad.TextChanged

    End Sub

    Private Sub TxtCantidad_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCantidad.KeyDown
        'Agregar a la colección
        If e.KeyCode = Keys.Enter Then
            ' Moves focus to Agregar so the next Enter can press it, completing the keyboard entry
            ' flow.
            BtnAgregar.Focus()
        End If
    End Sub
End Class
