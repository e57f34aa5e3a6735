''' <summary>
''' Shows one article's stock movements and its current balance. On load, the article box gets
''' autocomplete entries of active articles in "name|id" form. The fetch button splits the chosen
''' text, takes the id and runs two stored procedures with it. The first procedure fills the grid,
''' and the first cell of the second gives the balance label.
''' </summary>
Public Class FrmKardex
    Private cls As New clsBd
    Private Sub btnObtenr_Click(sender As Object, e As EventArgs) Handles btnObtenr.Click
        Dim vSql As String
        Dim vID() As String = txtArticulo.Text.Split("|")
        ' Text without a "|", such as a typed name alone, splits into one element, so nothing is
        ' queried.
        If vID.Length < 2 Then Exit Sub
        txtArt_id.Text = vID(1)
        ' Val reads only leading digits, so "12a" gives 12 and non-numeric text gives 0.
        Dim vNumber As Integer = Val(txtArt_id.Text)
        vSql = "spKardexArticulo " & vNumber
        cls.LLenarGridview(Me.dgvKardex, vSql)
        Dim dTsaldo As New DataTable
        dTsaldo = cls.LlenarDT("spSaldoArticulo " & vNumber)
        ' Reads row 0 directly, so an empty result throws here.
        LblSaldo.Text = "SALDO ACT: " & dTsaldo(0)(0)
    End Sub

    Private Sub FrmKardex_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFecha1.Value = Now.Date
        ' Mono keeps rows at the default height whatever the cell font, and draws no text taller than its row.
        dgvKardex.RowTemplate.Height = dgvKardex.DefaultCellStyle.Font.Height + 9
        Autocompletar()
    End Sub

    Private Sub txtArticulo_Click(sender As Object, e As EventArgs) Handles txtArticulo.Click

    End Sub

    Private Sub txtArticulo_Enter(sender As Object, e As EventArgs) Handles txtArticulo.Enter

    End Sub

    Private Sub txtArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtArticulo.KeyDown

    End Sub

    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged

    End Sub

    Private Sub lstArticulo_KeyDown(sender As Object, e As KeyEventArgs)

    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub


    Private Sub Autocompletar()
        Dim vSql As String
        Dim XCOLL As New AutoCompleteStringCollection()
        Dim Dt As New DataTable
        Dim Filas As Integer
        ' Builds the "name|id" text that btnObtenr_Click splits on "|" to recover the id.
        vSql = "Select  art_nombre + '|'+cast(art_id as varchar ) as art_nombre from Articulos Where art_est_id = 1"
        Dt = cls.LlenarDT(vSql)

        For Filas = 0 To Dt.Rows.Count - 1
            XCOLL.Add(Dt(Filas)("art_nombre").ToString)
        Next
        txtArticulo.AutoCompleteCustomSource = XCOLL
    End Sub


End Class
