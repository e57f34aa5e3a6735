' Lets the user pick a series and starting document number for each of four document types, and
' stores them in the shared two-dimensional array parametro. On load, the first three combo boxes
' are filled from the Series table, and the text boxes are filled from parametro. Editing a series
' text box queries the ventas table for that series' highest ven_numdoc and proposes the next
' number. Picking a printer in a combo box copies its series into the matching text box, which in
' turn recomputes the number. Saving writes the text boxes back into parametro and hides the form.
Imports System.Data.SqlClient
Public Class FRMInicio
    ''' <summary>
    ''' One database helper is shared by every query on this form, both for filling the combos and
    ''' for looking up the last number.
    ''' </summary>
    Dim ctrl As New claseBD
    Private Sub FRMInicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim consulta As String
        ' Each combo lists printer name plus series number as mostrar, with serie_numero as
        ' elegido; only the serie_doc_id differs between the three queries.
        consulta = "Select serie_printer + ' ' + cast(serie_numero as varchar(20)) as mostrar,serie_numero as elegido From Series Where serie_doc_id=1"
        ctrl.llenarcombos(cboprinter1, consulta)
        consulta = "Select serie_printer + ' ' + cast(serie_numero as varchar(20)) as mostrar,serie_numero as elegido From Series Where serie_doc_id=2"
        ctrl.llenarcombos(cboprinter2, consulta)
        consulta = "Select serie_printer + ' ' + cast(serie_numero as varchar(20)) as mostrar,serie_numero as elegido From Series Where serie_doc_id=4"
        ctrl.llenarcombos(cboprinter3, consulta)

        ' Rows 0 to 3 of parametro hold one document type each, with column 0 the series and
        ' column 1 the number. Each series is set before its number because setting the series
        ' fires its TextChanged handler, which overwrites the number; the next line then restores
        ' the stored one.
        txtseriefac.Text = parametro(0, 0)
        txtnumdocfac.Text = parametro(0, 1)
        txtseriebol.Text = parametro(1, 0)
        txtnumdocbol.Text = parametro(1, 1)
        txtserievlibre.Text = parametro(2, 0)
        txtnumdocvlibre.Text = parametro(2, 1)
        txtseriedlibre.Text = parametro(3, 0)
        txtnumdocdlibre.Text = parametro(3, 1)
    End Sub
    Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click
        ' Rebuilds parametro with the same row and column layout that the Load handler reads from.
        parametro = {{txtseriefac.Text, txtnumdocfac.Text}, {txtseriebol.Text, txtnumdocbol.Text}, {txtserievlibre.Text, txtnumdocvlibre.Text}, {txtseriedlibre.Text, txtnumdocdlibre.Text}}
        ' The form is only hidden, not closed, so the caller can read parametro afterwards.
        Me.Visible = False
    End Sub

    Private Sub txtseriefac_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtseriefac.KeyPress
        ' Pressing Enter walks focus through the fields in order: each series, then its number,
        ' then the next series.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            txtnumdocfac.Focus()
        End If
    End Sub
    Sub txtseriefac_TextChanged(sender As Object, e As EventArgs) Handles txtseriefac.TextChanged
        Dim serie, consulta As String
        ' Single quotes are doubled because the series is pasted into the SQL text.
        serie = txtseriefac.Text.Replace("'", "''")

        ' The series is matched exactly, so only sales of this series of this document type count.
        consulta = "select top 1 ven_numdoc from ventas where ven_serie = '" & serie & "' and Ven_doc_id=1 order by ven_numdoc desc"
        ' Val turns a non-numeric result into 0, so a series with no sales starts at 1; if the
        ' last ven_numdoc is 125, the box shows 126.
        txtnumdocfac.Text = Val(ctrl.buscarid(consulta)) + 1
    End Sub
    Private Sub txtnumdocfac_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtnumdocfac.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            txtseriebol.Focus()
        End If
    End Sub


    Private Sub txtseriebol_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtseriebol.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            txtnumdocbol.Focus()
        End If
    End Sub

    Sub txtseriebol_TextChanged(sender As Object, e As EventArgs) Handles txtseriebol.TextChanged
        Dim serie, consulta As String
        serie = txtseriebol.Text.Replace("'", "''")

        ' Here the series is a prefix match, so typing B0 also counts sales of series B001.
        consulta = "select top 1 ven_numdoc from ventas where ven_serie like '" & serie & "%' and Ven_doc_id=2 order by ven_numdoc desc"
        txtnumdocbol.Text = Val(ctrl.buscarid(consulta)) + 1
    End Sub

    Private Sub txtnumdocbol_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtnumdocbol.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            txtserievlibre.Focus()
        End If
    End Sub
    Private Sub txtserievlibre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtserievlibre.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            txtnumdocvlibre.Focus()
        End If
    End Sub

    Sub txtserievlibre_TextChanged(sender As Object, e As EventArgs) Handles txtserievlibre.TextChanged
        Dim serie, consulta As String
        serie = txtserievlibre.Text.Replace("'", "''")

        consulta = "select top 1 ven_numdoc from ventas where ven_serie like '" & serie & "%' and Ven_doc_id=4 order by ven_numdoc desc"
        txtnumdocvlibre.Text = Val(ctrl.buscarid(consulta)) + 1
    End Sub

    Private Sub txtnumdocvlibre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtnumdocvlibre.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            txtseriedlibre.Focus()
        End If
    End Sub
    Private Sub txtseriedlibre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtseriedlibre.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            txtnumdocdlibre.Focus()
        End If
    End Sub

    Sub txtseriedlibre_TextChanged(sender As Object, e As EventArgs) Handles txtseriedlibre.TextChanged
        Dim serie, consulta As String
        serie = txtseriedlibre.Text.Replace("'", "''")

        ' This lookup counts sales with Ven_doc_id 3.
        consulta = "select top 1 ven_numdoc from ventas where ven_serie like '" & serie & "%' and Ven_doc_id=3 order by ven_numdoc desc"
        txtnumdocdlibre.Text = Val(ctrl.buscarid(consulta)) + 1
    End Sub

    Private Sub txtnumdocdlibre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtnumdocdlibre.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ' Enter in the last number field saves, just as clicking the button does.
            btnguardar_Click(sender, e)
        End If
    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub cboprinter1_Click(sender As Object, e As EventArgs) Handles cboprinter1.Click

    End Sub

    Private Sub cboprinter1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboprinter1.SelectedIndexChanged
        ' The Focused check skips the index changes raised while the combo is being filled on
        ' load, so only a user's pick overwrites the series.
        If cboprinter1.Focused = True Then
            txtseriefac.Text = cboprinter1.SelectedValue
        End If
    End Sub

    Private Sub cboprinter2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboprinter2.SelectedIndexChanged
        If cboprinter2.Focused = True Then
            txtseriebol.Text = cboprinter2.SelectedValue
        End If
    End Sub

    Private Sub cboprinter3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboprinter3.SelectedIndexChanged
        If cboprinter3.Focused = True Then
            txtserievlibre.Text = cboprinter3.SelectedValue
        End If
    End Sub
End Class
