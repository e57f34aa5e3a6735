''' <summary>
''' Lists the inventory movements of the picked day in a grid and passes the selected row to the
''' order or dispatch forms. On load, the active stores fill the combo and VerMovis runs;
''' btnVermovis reruns the same query. The buttons write the store, date, movement id and state into
''' the default instances of FrmguiaPedido or Frmguiasdespacho before calling Show, so those values
''' are set before each form opens. Sales-area users are held to their own store and cannot open
''' dispatch.
''' </summary>
Public Class frmPedidosyTraslados
    Dim cls As New clsBd
    Dim cad As String
    Private Sub frmPedidosyTraslados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cad = "Select Loc_Nombre from Locales where loc_estado  ='Activo'"
        cls.llenarcbo(cboAlmacen, cad)
        ' Sales-area users (matched case-insensitively through UCase) get their own store from
        ' xlocalus, and the combo is disabled so they cannot pick another.
        If UCase(xarea) = "VENTAS" Then
            cboAlmacen.Text = xlocalus
            cboAlmacen.Enabled = False
        Else
            cboAlmacen.Enabled = True
        End If
        VerMovis()
    End Sub

    Private Sub btnVermovis_Click(sender As Object, e As EventArgs) Handles btnVermovis.Click
        VerMovis()
    End Sub
    Sub VerMovis()
        Dim xdia, msql, xloc As String, xmes, xanio As Integer
        ' The day is compared as a yyyyMMdd string on both sides, so movements at any time on the
        ' picked date match.
        xdia = Format(Me.dtfecha.Value, "yyyyMMdd")
        msql = "SElect movinv_id, Fecha,Motivo,Origen,Destino,Estado,observa,TipoInvID,NroMov from V_MovInventario "
        xanio = Me.dtfecha.Value.Year
        xmes = Me.dtfecha.Value.Month
        ' When chktodos is checked, every movement of the day is listed, whatever its motive or
        ' store, with no sort order.
        If Me.chktodos.Checked = True Then
            cad = msql & " where Format(Fecha,'yyyyMMdd')='" & xdia & "'"

        Else
            ' Single quotes in the store name are doubled so the name stays inside the SQL
            ' literal, e.g. A'B becomes A''B.
            xloc = Replace(Me.cboAlmacen.Text, "'", "''")
            ' Otherwise only PEDIDO movements where the store is origin or destination are shown,
            ' newest first.
            cad = msql & " Where Motivo='PEDIDO' and Format(fecha,'yyyyMMdd')='" & xdia & "' And  (Origen='" & xloc & "' Or Destino='" & xloc & "') Order by Fecha desc"
        End If
        cls.LLenarGridview(DgvGuiaSalida, cad)
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    Private Sub btnPedidos_Click(sender As Object, e As EventArgs) Handles btnPedidos.Click
        Dim estado As String
        Dim _movID As Long
        FrmguiaPedido.almacen = cboAlmacen.Text
        ' The id and state come from the row of the current cell; an empty grid shows an error
        ' instead.
        If Me.DgvGuiaSalida.Rows.Count > 0 Then
            _movID = Me.DgvGuiaSalida.Item("MovID", DgvGuiaSalida.CurrentCell.RowIndex).Value
            estado = Me.DgvGuiaSalida.Item("Estado", Me.DgvGuiaSalida.CurrentCell.RowIndex).Value
            FrmguiaPedido.MovID = _movID
            FrmguiaPedido.estadopedido = estado
            ' Existing orders open with the caption "Ver Detalles", while btnNuevoPedido sets
            ' "GenerarGuia".
            FrmguiaPedido.btngenerarguia.Text = "Ver Detalles"
            FrmguiaPedido.fechaped = dtfecha.Value
            FrmguiaPedido.Show()
        Else
            MsgBox("Debe de seleccionar una Guia para Editar", MsgBoxStyle.Critical, Title:="E R R O R")
        End If
    End Sub

    Private Sub btnAtenderpedido_Click(sender As Object, e As EventArgs) Handles btnAtenderpedido.Click
        ' Sales-area users are turned away before any row is read.
        If UCase(xarea) = "VENTAS" Then
            MsgBox("Ud no esta autorizado para esta opción", MsgBoxStyle.Critical, Title:="E R R O R")
            Exit Sub
        End If
        Dim estado As String
        Dim _movID As Long
        If Me.DgvGuiaSalida.Rows.Count > 0 Then
            _movID = Me.DgvGuiaSalida.Item("MovID", DgvGuiaSalida.CurrentCell.RowIndex).Value
            estado = Me.DgvGuiaSalida.Item("Estado", Me.DgvGuiaSalida.CurrentCell.RowIndex).Value
            Frmguiasdespacho.movID = _movID
            Frmguiasdespacho.estadopedido = estado
            Frmguiasdespacho.almacen = cboAlmacen.Text
            Frmguiasdespacho.fechapedido = dtfecha.Value
            Frmguiasdespacho.Show()
        Else
            MsgBox("Debe de seleccionar un Pedido a atender")
        End If
    End Sub

    Private Sub btnNuevoPedido_Click(sender As Object, e As EventArgs) Handles btnNuevoPedido.Click
        FrmguiaPedido.fechaped = dtfecha.Value
        FrmguiaPedido.almacen = cboAlmacen.Text
        ' A new order starts with id label "0" and state "Nuevo" and needs no selected row.
        FrmguiaPedido.lblpreg_id.Text = "0"
        FrmguiaPedido.estadopedido = "Nuevo"
        FrmguiaPedido.btngenerarguia.Text = "GenerarGuia"
        FrmguiaPedido.Show()
    End Sub

    Private Sub btnTraslados_Click(sender As Object, e As EventArgs) Handles btnTraslados.Click
        FrmMovInventario.Show()
    End Sub
End Class
