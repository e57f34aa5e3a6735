Imports System.Data.SqlClient

Public Class FrmCompras
    Dim ctrl As New clsBd

    Private Sub FrmCompras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The provider combo lists only active providers, sorted by name. Currency and payment
        ' form default to their first item.
        ctrl.LlenarCBO2(cboproveedor, "Select prov_id, prov_nombre From Proveedores Where prov_estado='Activo' Order by prov_nombre")
        cbomoneda.SelectedIndex = 0
        cboformapago.SelectedIndex = 0
    End Sub

    ' FrmBuscaComprasArt writes the picked id and name into txtcodigo and txtinsumo.
    Private Sub btnbuscar_Click(sender As Object, e As EventArgs) Handles btnbuscar.Click
        ' xform is set before ShowDialog so the search form has it when it opens.
        FrmBuscaComprasArt.xform = "FrmCompraInsumos"
        FrmBuscaComprasArt.ShowDialog()
    End Sub

    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        ' Requires a provider, a nonzero article code and a positive quantity. The price is not
        ' checked, and an empty price goes as 0 through Val.
        If cboproveedor.SelectedValue Is Nothing Or Val(txtcodigo.Text) = 0 Or Val(txtcantidad.Text) <= 0 Then
            MsgBox("Faltan Datos, Revisar y completar Datos", MsgBoxStyle.Information, "Faltan Datos")
            Exit Sub
        End If
        Dim parametros As New List(Of SqlParameter)
        parametros.Add(New SqlParameter("@fecha", dtfecha.Value.Date))
        parametros.Add(New SqlParameter("@prov_id", cboproveedor.SelectedValue))
        parametros.Add(New SqlParameter("@moneda", cbomoneda.Text))
        parametros.Add(New SqlParameter("@formapago", cboformapago.Text))
        parametros.Add(New SqlParameter("@motivo", txtmotivo.Text))
        ' Concatenating with "" turns a Nothing Xus into an empty string.
        parametros.Add(New SqlParameter("@usuario", "" & Xus))
        ' Val runs before CInt and CDec, so non-numeric text becomes 0 instead of raising an
        ' error.
        parametros.Add(New SqlParameter("@art_id", CInt(Val(txtcodigo.Text))))
        parametros.Add(New SqlParameter("@cantidad", CDec(Val(txtcantidad.Text))))
        parametros.Add(New SqlParameter("@precio", CDec(Val(txtprecio.Text))))
        ' One article is saved per click. The id comes back from ctrl.EjecutarSPyObtenerID, and
        ' only a positive value is reported as saved.
        Dim oc_id As Integer = ctrl.EjecutarSPyObtenerID("spCompras_Insert", parametros)
        If oc_id > 0 Then
            MsgBox("Compra registrada con el Nro " & oc_id, MsgBoxStyle.Information)
            ' Only the article fields are cleared. Provider, currency, payment form and motive
            ' stay set for the next entry.
            txtcodigo.Text = ""
            txtinsumo.Text = ""
            txtcantidad.Text = ""
            txtprecio.Text = ""
        End If
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub
End Class
