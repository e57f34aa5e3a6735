''' <summary>
''' Lists sales between two dates, optionally narrowed by a prefix of the RUC or of the client name,
''' and shows one sale's line items on double-click. The double-click handler reads the sale ID from
''' the first column of the sales grid and loads its items into gridDetalles. The handler then shows
''' the grupodetalle panel, which btncerrar hides again.
''' </summary>
Public Class frmConsultaVentasCliente
    Dim cls As New claseBD
    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click
        Dim cadena As String
        Dim valor1, valor2 As String
        Dim fecha01, fecha02 As String
        Dim xruc, xcliente As String
        ' Dates become yyyyMMdd text, so 5 March 2024 gives '20240305', and both bounds are
        ' inclusive.
        fecha01 = Format(dtFecha1.Value, "yyyyMMdd")
        fecha02 = Format(dtFecha2.Value, "yyyyMMdd")
        xruc = txtruc.Text
        xcliente = cboCliente.Text
        valor1 = "Select ID,FECHA,RUC,CLIENTE,Serie+'-'+cast(NumDoc as varchar) as Documento,Monto,Estado from V_Ventas Where Fecha>='" & fecha01 & "' And Fecha<='" & fecha02 & "'"
        valor2 = ""
        ' With chktodos checked no filter is added. Otherwise a non-empty RUC wins over the client
        ' name, and each is matched as a prefix with single quotes doubled. An empty client name
        ' gives LIKE '%'.
        If chktodos.Checked = True Then
            xruc = ""
            xcliente = ""
            cadena = valor1 & valor2
        Else
            If xruc <> "" Then
                cadena = valor1 & " And Ruc like '" & xruc.Replace("'", "''") & "%'"
            Else
                cadena = valor1 & " And Cliente like '" & xcliente.Replace("'", "''") & "%'"
            End If

        End If
        cls.LLenarGridview(dgvDatos, cadena)
    End Sub

    Private Sub frmConsultaVentasCliente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the start date is set, to 30 days back.
        dtFecha1.Value = Now.AddDays(-30)
        cls.llenarcbo(cboCliente, "Select Cli_Nombre From Clientes Order by 1")
    End Sub

    Private Sub dgvDatos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatos.CellContentClick

    End Sub

    Private Sub dgvDatos_DoubleClick(sender As Object, e As EventArgs) Handles dgvDatos.DoubleClick
        Dim xventa As Long
        Dim cadena As String
        If dgvDatos.CurrentCell Is Nothing Then Exit Sub
        ' Column 0 is the ID that btnConsultar's query selects first.
        xventa = CLng(dgvDatos.Item(0, dgvDatos.CurrentCell.RowIndex).Value)
        cadena = "select Articulo,Cantidad,Precio,Importe from V_Inventario Where TipoInventario='Ventas' And Doc_id=" & xventa
        cls.LLenarGridview(gridDetalles, cadena)
        grupodetalle.Visible = True
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        ' The details grid keeps its rows until the next double-click reloads it.
        grupodetalle.Visible = False
    End Sub

    Private Sub btncerrarForm_Click(sender As Object, e As EventArgs) Handles btncerrarForm.Click
        Close()
    End Sub

    Private Sub txtruc_TextChanged(sender As Object, e As EventArgs) Handles txtruc.TextChanged

    End Sub

    Private Sub btnexportar_Click(sender As Object, e As EventArgs) Handles btnexportar.Click

    End Sub
End Class
