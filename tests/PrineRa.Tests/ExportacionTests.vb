Imports System.IO

' A grid export through Excel (stubs/Microsoft.Office.Interop.Excel writes the sheet it is shown to a CSV file).
Public Class ExportacionTests

    <Fact>
    Public Sub KardexAuditoriaExportaLaGrilla()
        Preparar()
        ' A GUID in the folder name keeps each run's exported files apart.
        Dim carpeta = Path.Combine(Path.GetTempPath(), "prinera-exportes-" & Guid.NewGuid().ToString("N"))
        ' PRINERA_EXPORTS tells the Excel export where to write. It is cleared in Finally so later
        ' tests do not write into this folder.
        Environment.SetEnvironmentVariable("PRINERA_EXPORTS", carpeta)
        Dim frm As New PrineRa.frmKardexAuditoria
        Try
            frm.Show()
            frm.dgvKardex.Columns.Add("Fecha", "Fecha")
            frm.dgvKardex.Columns.Add("Documento", "Documento")
            frm.dgvKardex.Columns.Add("Saldo", "Saldo")
            frm.dgvKardex.Rows.Add("01/12/2026", "F001-00000012", 40)
            frm.dgvKardex.Rows.Add("05/12/2026", "B001-00000003", 36)
            Dim textos = Mensajes(Sub() frm.BtnExportar.PerformClick())
            Assert.Empty(textos)
            ' excel.log lists the paths of the written files, and its last line is this export's
            ' CSV.
            Dim csv = File.ReadAllLines(File.ReadAllLines(Path.Combine(carpeta, "excel.log")).Last())
            ' The first line is the column headers, then one line per grid row in order, with
            ' fields separated by commas.
            Assert.Equal({"Fecha,Documento,Saldo", "01/12/2026,F001-00000012,40", "05/12/2026,B001-00000003,36"}, csv)
        Finally
            frm.Dispose()
            Environment.SetEnvironmentVariable("PRINERA_EXPORTS", Nothing)
        End Try
    End Sub

End Class
