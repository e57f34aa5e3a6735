''' <summary>
''' Layout of the printed order pick list (Frmguiasdespacho prints from it): each label's Left/Top is
''' where its text goes on the page, Punto1..Punto5 are the columns, and DataGridView1 holds the lines.
''' </summary>
Public Class frmReportePedidos
    Public Sub New()
        InitializeComponent()
        LabelEmpresa.Text = empresa
    End Sub
End Class
