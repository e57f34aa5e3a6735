''' <summary>
''' Shows a print-layout report for the guide identified by ven_id. The detail rows come from the
''' typed dataset's sp_guia_verdatos table adapter. Every header field is copied as displayed text
''' from the open FRMGuiaDeRemision form, including dates, both addresses, client data, transport
''' data and notes. ven_id must be set before the form loads. The form is only read, so its controls
''' must already hold their final values when this report opens.
''' </summary>
Public Class RepGuiaventa
    Public ven_id As Long
    Private igv As Byte

    Private Sub RepGuiaventa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CInt narrows the Long ven_id, so an id outside the Int32 range raises an
        ' OverflowException before any rows load.
        Me.sp_guia_verdatosTableAdapter.Fill(Me.DataSet1.sp_guia_verdatos, CInt(ven_id))
        igv = 1
        ' Same print layout and 80 percent zoom as the sales report viewer.
        ReportViewGuia.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        ReportViewGuia.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        ReportViewGuia.ZoomPercent = 80

        Dim parameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
        ' Dates pass as the picker's display text, so the printed format follows each control's
        ' format setting.
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("fechaemi", FRMGuiaDeRemision.dtpfechaemision.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("fechatra", FRMGuiaDeRemision.dtpfechatraslado.Text))

        ' The origin and destination are each sent as four parameters: one text box plus the
        ' displayed text of three combo boxes.
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("dirpartida", FRMGuiaDeRemision.txtdirpartida.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("distpartida", FRMGuiaDeRemision.cbodispartida.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("provpartida", FRMGuiaDeRemision.cbopropartida.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("deppartida", FRMGuiaDeRemision.cbodepartida.Text))

        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("dirdestino", FRMGuiaDeRemision.txtdirllegada.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("distdestino", FRMGuiaDeRemision.cbodisllegada.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("provdestino", FRMGuiaDeRemision.cboprollegada.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("depdestino", FRMGuiaDeRemision.cbodellegada.Text))

        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("cliente", FRMGuiaDeRemision.txtclinombre.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("ruc", FRMGuiaDeRemision.txtclidoc.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("placa", FRMGuiaDeRemision.cboplaca.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("licencia", FRMGuiaDeRemision.cbolicencia.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("transportista", FRMGuiaDeRemision.txttransportista.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("ructransportista", FRMGuiaDeRemision.txttransportistaruc.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("motivotraslado", FRMGuiaDeRemision.cbomotivo.Text))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("observaciones", FRMGuiaDeRemision.txtobservacion.Text))
        ' Only the document type and detail are upper-cased; every other field reaches the report
        ' exactly as typed.
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("partipodoc", UCase(FRMGuiaDeRemision.txtTipoDoc.Text)))
        parameters.Add(New Microsoft.Reporting.WinForms.ReportParameter("pardetalle", UCase(FRMGuiaDeRemision.txtdetalle.Text)))

        ' The dataset was filled first, so this refresh renders rows and parameters together.
        Me.ReportViewGuia.LocalReport.SetParameters(parameters)
        ReportViewGuia.RefreshReport()
    End Sub

End Class
