Imports System.Data.SqlClient

''' <summary>
''' Annuls a sale that is not an electronic document (proforma, ticket): frmcontrolVentas fills in
''' the sale and shows this form; Anular runs sp_venta_anular, which marks the sale Anulado. Such a
''' sale has nothing to void at SUNAT, so the procedure's answer is not sent anywhere.
''' </summary>
Public Class frmanularventa
    Dim cls As New clsBd

    Private Sub btnanular_Click(sender As Object, e As EventArgs) Handles btnanular.Click
        If Val(txtven_id.Text) = 0 Then Exit Sub
        If MsgBox("¿Desea anular la venta " & txtdoc.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ANULAR VENTA") <> MsgBoxResult.Yes Then Exit Sub
        Dim p As New List(Of SqlParameter) From {
            New SqlParameter("@ven_id", SqlDbType.Int) With {.Value = CInt(txtven_id.Text)}
        }
        cls.EjecutarSP_JSON("sp_venta_anular", p)
        MsgBox("Venta Anulada Correctamente", MsgBoxStyle.Information, "A N U L A D O")
        Me.Close()
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub
End Class
