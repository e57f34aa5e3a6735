' Builds a quotation report for CotizacionID when the form loads. Header values from
' spCotizar_Reporte are turned into report parameters, and the detail rows from
' spDTCotizar_Reporte are bound as the DataSetCotiza source. The viewer is refreshed after both
' steps. Each step catches its own errors and shows them, so a failure in one does not stop the
' other.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms

Public Class FrmRepCotizacionV2

    ''' <summary>
    ''' Must be set by the caller before the form is shown, because Load reads it immediately.
    ''' </summary>
    Public Property CotizacionID As Integer

    Private cls As New clsBd
    Private Sub FrmRepCotizacionV2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarCabecera()
        CargarDetalle()
        ReportViewer1.RefreshReport()

    End Sub
    Private Sub CargarCabecera()
        Try
            Dim p As New List(Of SqlParameter)

            p.Add(New SqlParameter("@CotizacionID", CotizacionID))

            Dim dt As DataTable = cls.LlenarDT2("spCotizar_Reporte", p)
            ' Exit Sub leaves only this method, so the Load handler still goes on to CargarDetalle
            ' and RefreshReport.
            If dt.Rows.Count = 0 Then
                MessageBox.Show("No se encontró la Cotización.",
                            "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If

            Dim r As DataRow = dt.Rows(0)

            Dim params As New List(Of ReportParameter)

            params.Add(New ReportParameter("parCliente", r("Cliente").ToString()))
            params.Add(New ReportParameter("parDircliente", r("Direccion").ToString()))
            params.Add(New ReportParameter("parContacto", r("Contacto").ToString()))
            params.Add(New ReportParameter("parRuc", r("ClienteDocumento").ToString()))
            params.Add(New ReportParameter("parSede", r("Sede").ToString()))

            params.Add(New ReportParameter("parFormapago", r("CondicionPago").ToString()))

            ' "N2" follows the current culture; in a culture that uses comma grouping, 1234.5
            ' becomes "1,234.50".
            params.Add(New ReportParameter("parSubtotal", Format(CDec(r("SubTotal")), "N2")))
            params.Add(New ReportParameter("parIgv", Format(CDec(r("IGV")), "N2")))
            params.Add(New ReportParameter("parTotal", Format(CDec(r("Total")), "N2")))

            params.Add(New ReportParameter("parCondiciones", r("Condiciones").ToString()))
            ' Wrapped in asterisks, so empty observations still print as "**  **".
            params.Add(New ReportParameter("parObservaciones", "** " & r("Observaciones").ToString() & " **"))

            params.Add(New ReportParameter("parVendedor", r("Vendedor").ToString() & vbCrLf & "Acesor Comercial"))
            params.Add(New ReportParameter("parNrocoti", r("Numero").ToString()))
            ' The month name comes from the current culture's date formatting.
            params.Add(New ReportParameter("parFecha", CDate(r("Fecha")).ToString("dd 'de' MMMM 'de' yyyy")))
            Dim firma2 As String = "Correo: " & r("VendedorCorreo").ToString() & vbCrLf & "Tlf :" & r("VendedorTelefono").ToString()
            params.Add(New ReportParameter("parFirma2", firma2))

            ' Every parameter name must exist in the report definition, or SetParameters throws
            ' and the Catch block shows the error.
            ReportViewer1.LocalReport.SetParameters(params)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CargarDetalle()
        Try
            Dim p As New List(Of SqlParameter)

            p.Add(New SqlParameter("@CotizacionID", CotizacionID))

            Dim dt As DataTable = cls.LlenarDT2("spDTCotizar_Reporte", p)

            ' Clearing first ensures DataSetCotiza is the only data source.
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("DataSetCotiza", dt))

        Catch ex As Exception
            MessageBox.Show(ex.Message, "MELDETRO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
