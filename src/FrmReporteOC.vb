' Fills the purchase-order detail dataset for the order whose id is in Oc_id. It then reads the
' header fields from the row currently selected in the listing form's grid and passes them to the
' local report as parameters, along with a subtotal, tax and amount-in-words derived from the
' total, before rendering. Oc_id has to be assigned before the form loads, and the listing grid
' must have a current cell.
Imports Microsoft.Reporting.WinForms

Public Class FrmReporteOC
    ''' <summary>
    ''' Must be set by the caller before the form is shown; CInt in Load throws OverflowException if
    ''' the value lies outside the Integer range.
    ''' </summary>
    Public Oc_id As Long
    Private Sub FrmReporteOC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Loads the detail lines that the report's dataset binds to; this happens before the
        ' header parameters are set and the report is refreshed.
        Me.V_DTOrdenCompraTableAdapter.Fill(Me.DataSetOC.V_DTOrdenCompra, CInt(Me.Oc_id))
        With frmlistadoOC.dgvlistado
            ' Every header field comes from the grid's current row. If there is no current cell,
            ' NullReferenceException is raised, and a DBNull cell value makes CStr or CDbl throw.
            Dim Numero As String = CStr(.Item("Numero", .CurrentCell.RowIndex).Value)
            Dim FechaOrden As String = CStr(.Item("FechaOrden", .CurrentCell.RowIndex).Value)
            Dim Proveedor As String = CStr(.Item("Proveedor", .CurrentCell.RowIndex).Value)
            Dim RucProv As String = CStr(.Item("RucProv", .CurrentCell.RowIndex).Value)''Modificacion nueva 02-01-2025
            Dim ContactoProv As String = CStr(.Item("ContactoProv", .CurrentCell.RowIndex).Value)''Modificacion nueva 02-01-2025
            Dim TelefonoProv As String = CStr(.Item("TelefonoProv", .CurrentCell.RowIndex).Value)''Modificacion nueva 02-01-2025
            Dim Correoprov As String = CStr(.Item("Correoprov", .CurrentCell.RowIndex).Value)''Modificacion nueva 02-01-2025
            Dim TipoMoneda As String = CStr(.Item("TipoMoneda", .CurrentCell.RowIndex).Value)
            Dim Monto As Double = CDbl(.Item("Monto", .CurrentCell.RowIndex).Value)
            ' Monto is treated as including 18% tax: for Monto 118, SubTotal_C is 100 and IGV_C is
            ' 18. Each value is rounded separately to two decimals.
            Dim IGV_C As String = CStr(Math.Round((Monto / 1.18) * 0.18, 2))
            Dim SubTotal_C As String = CStr(Math.Round((Monto / 1.18), 2))
            ' CStr formats Monto with the current culture, so the decimal separator in the text
            ' handed to Letras follows regional settings.
            Dim TotalLETRAS As String = ClaseGen2.Letras(CStr(Monto))
            Dim condicionPago As String = CStr(.Item("condicionPago", .CurrentCell.RowIndex).Value)
            Dim Fecha As String = CStr(.Item("FechaOrden", .CurrentCell.RowIndex).Value)
            Dim DireccionEmpr As String = CStr(.Item("DireccionProv", .CurrentCell.RowIndex).Value)
            Dim Usuario As String = CStr(.Item("Usuario", .CurrentCell.RowIndex).Value)
            '==================================================================================================================================
            Dim parNumeroOC As ReportParameter = New ReportParameter("parNumeroOC", Numero)
            Dim parFechaOrden As ReportParameter = New ReportParameter("parFechaOrden", FechaOrden)
            Dim parEmpresa As ReportParameter = New ReportParameter("parEmpresa", Proveedor)
            Dim parRuc As ReportParameter = New ReportParameter("parRuc", RucProv)
            Dim parContacto As ReportParameter = New ReportParameter("parContacto", ContactoProv)
            Dim parTelefono As ReportParameter = New ReportParameter("parTelefono", TelefonoProv)
            Dim parEmail As ReportParameter = New ReportParameter("parEmail", Correoprov)
            Dim parMoneda As ReportParameter = New ReportParameter("parMoneda", TipoMoneda)
            Dim parTotal As ReportParameter = New ReportParameter("parTotal", CStr(Monto))
            Dim parSubtotal As ReportParameter = New ReportParameter("parSubtotal", SubTotal_C)
            Dim parIgv As ReportParameter = New ReportParameter("parIgv", IGV_C)
            Dim parNumeroletras As ReportParameter = New ReportParameter("parNumeroletras", TotalLETRAS)
            Dim parCondicionpago As ReportParameter = New ReportParameter("parCondicionpago", condicionPago)
            Dim parFecha As ReportParameter = New ReportParameter("parFecha", Fecha)
            Dim parDireccion As ReportParameter = New ReportParameter("parDireccion", DireccionEmpr)
            Dim parUsuario As ReportParameter = New ReportParameter("parUsuario", Usuario)
            ' Each parameter name must exist in the report definition, or LocalReport raises an
            ' error.
            Me.ReportViewer2.LocalReport.SetParameters(parNumeroOC)
            Me.ReportViewer2.LocalReport.SetParameters(parFechaOrden)
            Me.ReportViewer2.LocalReport.SetParameters(parEmpresa)
            Me.ReportViewer2.LocalReport.SetParameters(parRuc)
            Me.ReportViewer2.LocalReport.SetParameters(parContacto)
            Me.ReportViewer2.LocalReport.SetParameters(parEmail)
            Me.ReportViewer2.LocalReport.SetParameters(parMoneda)
            Me.ReportViewer2.LocalReport.SetParameters(parTotal)
            Me.ReportViewer2.LocalReport.SetParameters(parSubtotal)
            Me.ReportViewer2.LocalReport.SetParameters(parIgv)
            Me.ReportViewer2.LocalReport.SetParameters(parNumeroletras)
            Me.ReportViewer2.LocalReport.SetParameters(parCondicionpago)
            Me.ReportViewer2.LocalReport.SetParameters(parFecha)
            Me.ReportViewer2.LocalReport.SetParameters(parDireccion)
            Me.ReportViewer2.LocalReport.SetParameters(parUsuario)
        End With

        ' Renders the report with the filled dataset and the parameters set above.
        Me.ReportViewer2.RefreshReport()
    End Sub
End Class
