' Shows a quotation in a ReportViewer and offers two Excel exports. On load, the form fills the
' report dataset for the quotation id in ven_id. It reads header values from frmCotizacion's
' controls and looks up seller and client details in the database. It then passes all of these to
' the report as parameters. The export handlers reuse the strings cached by Load, so they only
' give complete output after the form has loaded.
Imports Microsoft.Reporting.WinForms
Imports System.IO
Imports System.Windows.Forms


Public Class frmRepcotizacion
    ''' <summary>
    ''' Set by the caller before the form is shown, because Load filters the dataset by it and
    ''' btnExcel_Click builds its query from it.
    ''' </summary>
    Public ven_id As Long
    Dim ctrl As New clsBd
    ''' <summary>
    ''' Filled once in Load and read again by both export handlers, so their values stay fixed at
    ''' the moment the form opened.
    ''' </summary>
    Dim Xuser, vend, cargo, correo, telf, cliDoc, contacto, dircli, cadnroventa, nrocoti As String
    Private Sub frmRepcotizacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fills the report's data source with the detail lines of quotation ven_id before any
        ' parameter is set.
        Me.V_DTCotizacionTableAdapter.Fill(Me.BDASYSACDataSetCotiza.V_DTCotizacion, ven_id)
        Xuser = frmCotizacion.txtusunombre.Text
        ' Doubling each single quote keeps a quote in the user name inside the SQL string literal
        ' instead of ending it.
        Dim cad = "Select NombreCompleto , Cargo, correo , Telefono from V_Usuarios Where usuario='" & Xuser.Replace("'", "''") & "'"
        Dim dt As New DataTable
        dt = ctrl.LlenarDT(cad)
        ' Reading Rows(0) assumes the user exists in V_Usuarios; an empty result throws here and
        ' the form does not finish loading.
        vend = "" & dt.Rows(0).Item(0)
        cargo = "" & dt.Rows(0).Item(1)
        correo = "" & dt.Rows(0).Item(2)
        telf = "" & dt.Rows(0).Item(3)
        cliDoc = frmCotizacion.txtclidoc.Text
        contacto = ctrl.buscarDATO("Select Cli_contacto From Clientes Where cli_doc='" & cliDoc.Replace("'", "''") & "'")
        dircli = ctrl.buscarDATO("Select Cli_direccion From Clientes Where cli_doc='" & cliDoc.Replace("'", "''") & "'")
        ' Left-pads the id to seven digits, for example "45" becomes "0000045"; an id longer than
        ' seven digits keeps only its last seven.
        nrocoti = Microsoft.VisualBasic.Right("0000000" & frmCotizacion.txtven_id.Text, 7)
        ' Str gives a non-negative year a leading space, so this text starts with a space; the
        ' file name in bntExportaxls_Click uses Trim(Str(...)) to drop it.
        cadnroventa = Str(Year(Now)) & "-" & nrocoti & "/M.R."

        Dim prmCliente As New ReportParameter("parCliente", frmCotizacion.cboclinombre.Text)
        Dim prmDircliente As New ReportParameter("parDircliente", dircli)
        Dim prmTotal As New ReportParameter("parTotal", frmCotizacion.txtvenmonto.Text)
        Dim prmIgv As New ReportParameter("parIgv", frmCotizacion.txtvenigv.Text)
        Dim prmSubtotal As New ReportParameter("parSubtotal", frmCotizacion.txtvensubmonto.Text)
        Dim prmRuc As New ReportParameter("parRuc", frmCotizacion.txtclidoc.Text)
        Dim prmCondiciones As New ReportParameter("parCondiciones", frmCotizacion.txtObserva.Text & "")
        Dim prmContacto As New ReportParameter("parContacto", contacto)
        Dim prmVendedor As New ReportParameter("parVendedor", vend + vbCrLf + cargo)
        Dim prmNrocoti As New ReportParameter("parNrocoti", cadnroventa)
        ' The quoted parts are literal text, and MMMM writes the full month name in the current
        ' culture.
        Dim prmFecha As New ReportParameter("parFecha", Format(frmCotizacion.dtpfecha.Value(), "'S.J.L. :' dd 'de' MMMM 'de' yyyy"))
        Dim prmFirma2 As New ReportParameter("parFirma2", "E-mail: " & correo & vbCrLf & "Tlf :" & telf)
        Dim prmSede As New ReportParameter("parSede", frmCotizacion.cbosucursal.Text)
        Dim prmFormapago As New ReportParameter("parFormapago", frmCotizacion.cbocpagnombre.Text)
        ' Each parameter is set one call at a time; every name must exist in the report definition
        ' or LocalReport raises an error.
        ReportViewer1.LocalReport.SetParameters(prmCliente)
        ReportViewer1.LocalReport.SetParameters(prmRuc)
        ReportViewer1.LocalReport.SetParameters(prmContacto)
        ReportViewer1.LocalReport.SetParameters(prmCondiciones)
        ReportViewer1.LocalReport.SetParameters(prmVendedor)
        ReportViewer1.LocalReport.SetParameters(prmNrocoti)
        ReportViewer1.LocalReport.SetParameters(prmFecha)
        ReportViewer1.LocalReport.SetParameters(prmFirma2)
        ReportViewer1.LocalReport.SetParameters(prmSede)
        ReportViewer1.LocalReport.SetParameters(prmDircliente)
        ReportViewer1.LocalReport.SetParameters(prmSubtotal)
        ReportViewer1.LocalReport.SetParameters(prmIgv)
        ReportViewer1.LocalReport.SetParameters(prmTotal)
        ReportViewer1.LocalReport.SetParameters(prmFormapago)
        ' Refreshing after all parameters are set makes the viewer render with both the filled
        ' data and the parameter values.
        Me.ReportViewer1.RefreshReport()
    End Sub
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim xlLibro As Microsoft.Office.Interop.Excel.Workbook
        Dim xlHoja As Microsoft.Office.Interop.Excel.Worksheet
        Dim strSQL As String
        ' The CASE picks the pre-tax price and subtotal when incigv is 0, otherwise the price and
        ' amount that include tax.
        strSQL = "SELECT        art_id, Articulo, Presentacion, Cantidad, CASE incigv WHEN 0 THEN PrecioSinigv ELSE Precio END AS Precio, CASE incigv WHEN 0 THEN SubTotal ELSE Importe END AS Importe"

        strSQL += " FROM V_DTCotizacion WHERE Doc_id = " & ven_id

        Try
            ' Se crea el objeto de la aplicacion Excel
            xlApp = New Microsoft.Office.Interop.Excel.Application
            ' Se crea el libro
            xlLibro = xlApp.Workbooks.Add
            ' Se crea la hoja
            xlHoja = xlLibro.Worksheets.Add

            Dim prmCliente As New ReportParameter("parCliente", frmCotizacion.cboclinombre.Text)
            Dim prmDircliente As New ReportParameter("parDircliente", dircli)
            Dim prmTotal As New ReportParameter("parTotal", frmCotizacion.txtvenmonto.Text)
            Dim prmIgv As New ReportParameter("parIgv", frmCotizacion.txtvenigv.Text)
            Dim prmSubtotal As New ReportParameter("parSubtotal", frmCotizacion.txtvensubmonto.Text)
            Dim prmRuc As New ReportParameter("parRuc", frmCotizacion.txtclidoc.Text)
            Dim prmCondiciones As New ReportParameter("parCondiciones", frmCotizacion.txtObserva.Text & "")
            Dim prmContacto As New ReportParameter("parContacto", contacto)
            Dim prmVendedor As New ReportParameter("parVendedor", vend + vbCrLf + cargo)
            Dim prmNrocoti As New ReportParameter("parNrocoti", cadnroventa)
            Dim prmFecha As New ReportParameter("parFecha", Format(frmCotizacion.dtpfecha.Value(), "'S.J.L. :' dd 'de' MMMM 'de' yyyy"))
            Dim prmFirma2 As New ReportParameter("parFirma2", "E-mail: " & correo & vbCrLf & "Tlf :" & telf)
            Dim prmSede As New ReportParameter("parSede", frmCotizacion.cbosucursal.Text)
            Dim prmFormapago As New ReportParameter("parFormapago", frmCotizacion.cbocpagnombre.Text)

            ' Rows 2 to 4 of the new sheet are set bold.
            xlHoja.Range(xlHoja.Rows(2), xlHoja.Rows(4)).Font.Bold = True
            xlHoja.Rows(2).HorizontalAlignment = 3
            ' Se ajusta el ancho de las columnas
            xlHoja.Columns.AutoFit()
            ' Se visualiza el libro
            xlApp.Application.Visible = True
            ' Se libera el objeto xlHoja, xlLibro y xlApp
            xlHoja = Nothing
            xlLibro = Nothing
            xlApp = Nothing
        Catch ex As Exception
            ' Control de error
            MsgBox(ex.Message, vbCritical, "Error al exportar a Excel")
        End Try
    End Sub

    ''' <summary>
    ''' Renders the report already prepared in the viewer, with its data and parameters, as an .xlsx
    ''' byte array and writes it to disk.
    ''' </summary>
    Private Sub bntExportaxls_Click(sender As Object, e As EventArgs) Handles bntExportaxls.Click

        Dim warnings() As Warning
        Dim streamids() As String
        Dim mimeType As String
        Dim encoding As String
        Dim extension As String
        Dim bytes As Byte() = Me.ReportViewer1.LocalReport.Render(
            "EXCELOPENXML", Nothing, mimeType, encoding, extension, streamids, warnings)

        ' The file name is the year plus the padded quotation number. FileMode.Create overwrites
        ' an earlier export of the same quotation in the same year. A missing folder makes the
        ' constructor throw, and no handler here catches it.
        Dim fs As New FileStream("d:\Cotizaciones\" & Trim(Str(Now.Year)) & "-" & nrocoti & ".xlsx",
                                 FileMode.Create)
        fs.Write(bytes, 0, bytes.Length)
        fs.Close()
        MsgBox("Fin de Exportacion ", vbExclamation, "Finalizacion")
    End Sub

End Class
