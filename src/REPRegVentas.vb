''' <summary>
''' Shows a print-layout sales report when the form loads. Header values are copied as text from the
''' open FRMRegistroVentas form into named report parameters. Line items come from the stored
''' procedure sp_inventario_verdatos and are bound to the report's data source. The caller must set
''' ven_id before the form loads, because the query runs only in this Load handler. The igv value
''' sent to the procedure follows the optconigv option on the sales form.
''' </summary>
Public Class REPRegVentas
    ''' <summary>
    ''' Kept as text and converted with Val only at query time, so "12abc" is sent as 12 and
    ''' non-numeric text is sent as 0.
    ''' </summary>
    Public ven_id As String
    Private igv As Integer
    Private Sub REPRegVentas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only optconigv is checked: checked sends 1 as @igv, and any other state sends 0.
        If FRMRegistroVentas.optconigv.Checked = True Then
            igv = 1
        Else
            igv = 0
        End If

        'Despliegue del reporte
        ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        ReportViewer1.ZoomPercent = 80

        Dim parameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
        Dim Serie As String = FRMRegistroVentas.txtGuia.Text
        ' Each name must match a parameter defined in the report, or SetParameters rejects the
        ' list.
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("fecha", FRMRegistroVentas.dtpfecha.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("cliente", FRMRegistroVentas.cboclinombre.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("direccion", FRMRegistroVentas.txtclidireccion.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("ruc", FRMRegistroVentas.txtclidoc.Text))

        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("subtotal", FRMRegistroVentas.txtvensubmonto.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("igv", FRMRegistroVentas.txtvenigv.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("monto", FRMRegistroVentas.txtvenmonto.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("montoletras", FRMRegistroVentas.txtvenmontoletras.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Guia", FRMRegistroVentas.txtGuia.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("Oc", FRMRegistroVentas.txtoc.Text))

        ' Fill opens and closes the connection itself, so the command never opens it explicitly.
        Dim cmd As New SqlClient.SqlCommand("sp_inventario_verdatos", New SqlClient.SqlConnection(cadenasql)) With {.CommandType = CommandType.StoredProcedure}
        cmd.Parameters.AddWithValue("@ven_id", Val(ven_id))
        cmd.Parameters.AddWithValue("@igv", igv)
        Dim lineas As New DataTable
        Call New SqlClient.SqlDataAdapter(cmd).Fill(lineas)
        ' The rows are bound before the refresh so the first render includes the lines.
        sp_inventario_verdatosBindingSource.DataSource = lineas

        ' Parameters are set before RefreshReport so the rendered page shows the current form
        ' values.
        Me.ReportViewer1.LocalReport.SetParameters(parameters)
        ReportViewer1.RefreshReport()

        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub ReportViewer1_Load(sender As Object, e As EventArgs)

    End Sub
End Class
