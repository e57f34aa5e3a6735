''' <summary>
''' Lists the inventory movements of one day in a grid, optionally limited to one warehouse, and
''' opens dialogs to create, edit or transfer stock. On load the warehouse combo is filled and
''' VerMovis builds a SQL query that the shared clsBd helper runs into the grid. Each button handler
''' sets the title, NroMov and movement-type combo of another form's default instance before showing
''' it modally and disposing it. The double-click handler reads the selected row partly by column
''' position, so the select list in VerMovis must keep its order. Deleting is allowed only when no
''' inventory lines point at the movement.
''' </summary>
Public Class FrmMovInventario
    Dim cls As New clsBd
    ''' <summary>
    ''' Scratch SQL text shared by the handlers; each one overwrites it before use.
    ''' </summary>
    Dim cad As String

    Public Sub VerMovis()
        Dim cadena, fecha, alm As String
        ' Both sides of the comparison are reduced to yyyyMMdd text, so a movement at any time of
        ' day on the picked date matches.
        fecha = Format(dtfecha.Value, "yyyyMMdd")
        cadena = "select movinv_id, Fecha,Motivo,Numdoc,Origen as Almacen, CCosto,observa,TipoInvID,NroMov from V_MovInventario "
        ' An empty alm means no Origen filter, so every warehouse is listed.
        If chktodos.Checked = True Then
            alm = ""
        Else
            alm = cboAlmacen.Text
        End If
        ' Only rows with a null NroOt are shown, and any single quote in the warehouse name is
        ' doubled so the SQL literal stays intact.
        cadena = cadena & " Where Format(fecha,'yyyyMMdd')='" & fecha & "' And  NroOt is null " _
                                                                & If(alm = "", "", " And Origen='" & alm.Replace("'", "''") & "'") _
                                                                & " Order by Fecha desc"

        ' The double-click handler reads positions 0 (movinv_id), 2 (Motivo), 4 (Almacen), 5
        ' (CCosto) and 6 (observa) from this select.
        cls.LLenarGridview(DgvGuiaSalida, cadena)

    End Sub

    Private Sub FrmMovInventario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cad = "Select Loc_Nombre from Locales where loc_TipoArea  ='Almacen'"
        cls.llenarcbo(cboAlmacen, cad)

        ' Runs after the combo is filled, but with chktodos unchecked it filters on whatever text
        ' the combo holds.
        VerMovis()
    End Sub

    Private Sub btnVermovis_Click(sender As Object, e As EventArgs) Handles btnVermovis.Click
        VerMovis()
    End Sub

    Private Sub btnagregarinput_Click(sender As Object, e As EventArgs) Handles btnagregarinput.Click

        FrmAsignacionArticulos.lbtitulo.Text = "INGRESO DE EXISTENCIAS"
        ' NroMov 1 marks an entry, and the combo offers only types with TIPOINV_MOV=1 and an id
        ' above 2.
        FrmAsignacionArticulos.NroMov = 1
        FrmAsignacionArticulos.lbtitulo.ForeColor = Color.Blue

        cad = "SELECT TipoInv_Nombre From TipoInventario WHERE TIPOINV_MOV=1 and tipoinv_id>2 Order by 1"
        cls.llenarcbo(FrmAsignacionArticulos.CboMovimiento, cad)

        FrmAsignacionArticulos.ShowDialog()
        ' Disposing makes the next access to the default instance create a fresh form.
        FrmAsignacionArticulos.Dispose()
    End Sub

    Private Sub DgvGuiaSalida_DoubleClick(sender As Object, e As EventArgs) Handles DgvGuiaSalida.DoubleClick
        Dim numdoc As String = ""
        If DgvGuiaSalida.CurrentCell Is Nothing Then
            Exit Sub
        End If
        Try

            ' Prefixing "" lets Val turn an empty cell into 0.
            Dim codigo As Long = Val("" & DgvGuiaSalida.Item(0, DgvGuiaSalida.CurrentCell.RowIndex).Value)
            Dim fecha As String = DgvGuiaSalida.Item("Fecha", DgvGuiaSalida.CurrentCell.RowIndex).Value
            Dim movimiento As String = DgvGuiaSalida.Item(2, DgvGuiaSalida.CurrentCell.RowIndex).Value
            Dim almacen As String = DgvGuiaSalida.Item(4, DgvGuiaSalida.CurrentCell.RowIndex).Value
            Dim numdoc0 As String = DgvGuiaSalida.Item("NumDoc", DgvGuiaSalida.CurrentCell.RowIndex).Value
            Dim cCosto As String = DgvGuiaSalida.Item(5, DgvGuiaSalida.CurrentCell.RowIndex).Value
            Dim TipoInvId As String = DgvGuiaSalida.Item("TipoInvId", DgvGuiaSalida.CurrentCell.RowIndex).Value
            Dim Observa As String = DgvGuiaSalida.Item(6, DgvGuiaSalida.CurrentCell.RowIndex).Value

            FrmAsignacionArticulos.lblid.Text = codigo
            FrmAsignacionArticulos.TxtNroDoc.Text = numdoc0
            ' The text is converted to a date here, and a failed conversion ends up in the Catch.
            FrmAsignacionArticulos.DtpFecDespacho.Value = fecha
            FrmAsignacionArticulos.Cboalmacen.Text = almacen
            FrmAsignacionArticulos.CboCCostos.Text = cCosto
            FrmAsignacionArticulos.CboMovimiento.Text = movimiento
            FrmAsignacionArticulos.LblTipoInvId.Text = TipoInvId
            FrmAsignacionArticulos.txtobserv.Text = Observa

            FrmAsignacionArticulos.GrupoDet.Visible = True
            ' Runs after the header fields are set, so it sees this row's values.
            FrmAsignacionArticulos.verDatos()

            FrmAsignacionArticulos.ShowDialog()
            FrmAsignacionArticulos.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "E R R O R")
        End Try


    End Sub

    Private Sub BtnEliminar_Click(sender As Object, e As EventArgs) Handles BtnEliminar.Click
        If DgvGuiaSalida.CurrentCell Is Nothing Then
            Exit Sub
        End If
        Dim tiporegistro As Integer = DgvGuiaSalida.Item("TipoInvId", DgvGuiaSalida.CurrentCell.RowIndex).Value
        Dim codigo As String = Val("" & DgvGuiaSalida.Item(0, DgvGuiaSalida.CurrentCell.RowIndex).Value)
        Dim cant As Integer = 0

        ' Counts inventory lines whose doc_id is this movement and whose type matches the row's
        ' TipoInvId.
        cad = "Select Count(inv_id) from V_Inventario Where doc_id=" & codigo & " and TipoInv_Id=" & tiporegistro
        cant = cls.buscarDATO(cad)

        If cant > 0 Then
            MsgBox("Registro Contiene Articulos " & vbNewLine &
                   " si desea eliminar Ingrese al " & vbNewLine &
                   " Documento y Retire los articulos", MsgBoxStyle.Information, "Borrar Movimientos")
        Else
            ' The grid is not reloaded here, so the deleted row stays visible until VerMovis runs
            ' again.
            cad = "Delete MovInventario Where movinv_id=" & codigo
            cls.actualizaDato(cad)
        End If

    End Sub

    Private Sub BtnRegSalidas_Click(sender As Object, e As EventArgs) Handles BtnRegSalidas.Click

        FrmAsignacionArticulos.lbtitulo.Text = "SALIDA DE EXISTENCIAS"
        FrmAsignacionArticulos.lbtitulo.ForeColor = Color.Red
        ' NroMov 2 marks an exit, matching the TIPOINV_MOV=2 filter below.
        FrmAsignacionArticulos.NroMov = 2

        cad = "SELECT TipoInv_Nombre From TipoInventario WHERE TIPOINV_MOV=2 and tipoinv_id>2 order by 1"
        cls.llenarcbo(FrmAsignacionArticulos.CboMovimiento, cad)

        FrmAsignacionArticulos.ShowDialog()
        FrmAsignacionArticulos.Dispose()
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub DgvGuiaSalida_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvGuiaSalida.CellContentClick

    End Sub

    Private Sub Btntransferencia_Click(sender As Object, e As EventArgs) Handles Btntransferencia.Click

        ' A transfer needs an origin warehouse, which is passed as AlmacenO.
        If cboAlmacen.Text = "" Then
            MsgBox("Elija un Almacen para generar movimeintos", MsgBoxStyle.Critical, "E R R O R")
            Return
        End If

        FrmTransferencias.lbtitulo.Text = "TRASLADO DE MERCADERIA"
        FrmTransferencias.NroMov = 1
        FrmTransferencias.Traslado = True
        FrmTransferencias.AlmacenO = cboAlmacen.Text
        FrmTransferencias.lbtitulo.ForeColor = Color.Green
        FrmTransferencias.DtpFecDespacho.Value = dtfecha.Value
        ' Unlike entries and exits, this list also includes the types with ids 1 and 2.
        cad = "SELECT TipoInv_Nombre From TipoInventario WHERE TIPOINV_MOV=1 and tipoinv_id>0 Order by 1"
        cls.llenarcbo(FrmTransferencias.CboMovimiento, cad)

        FrmTransferencias.ShowDialog()
        FrmTransferencias.Dispose()

    End Sub

End Class
