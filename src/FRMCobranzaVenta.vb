''' <summary>
''' A sales collection form that loads one sale from the V_Cobranza view, assigns it a document
''' series and number, and then either records a payment or invoices it without payment. When the
''' form loads, verdatos fills the text boxes from the first matching grid row. btnconfirmar then
''' fills txtserie and txtnumdoc, and both btncobro and btnfacturar read those two boxes. Each path
''' writes to Ventas and copies the new state into the open FRMRegistroVentas instance.
''' </summary>
Public Class FRMCobranzaVenta

    ''' <summary>
    ''' Used for payment method lookup, collection ids, grid and combo filling, and every update
    ''' statement.
    ''' </summary>
    Dim ctrlBD As New claseBD

    ''' <summary>
    ''' Used only to read the highest document number in a series.
    ''' </summary>
    Dim clasegen As New clsBd

    Private Sub btncancelar_Click(sender As Object, e As EventArgs) Handles btncancelar.Click
        Me.Close()
    End Sub

    Private Sub btncobro_Click(sender As Object, e As EventArgs) Handles btncobro.Click

        Dim comando, IdCobranza, detalles, select_fpago As String
        Dim id As Long
        detalles = txtdetallepago.Text
        Const estado As String = "1"


        ' The payment method id is resolved before the series check, so this lookup runs even when
        ' the method later exits early.
        select_fpago = "select fpago_id from FormaPago where fpago_nombre='" & Replace("" & cbofpagonombre.SelectedItem, "'", "''") & "'"
        Dim fpagid As Integer = ctrlBD.buscarid(select_fpago)


        ' The series comes from verdatos or btnconfirmar, so a sale without one cannot be
        ' collected.
        If txtserie.Text = "" Then
            Exit Sub
        End If

        Dim resp As Integer
        resp = MsgBox("Esta seguro de generar la cobranza del documento?", vbQuestion + vbYesNo, "SEGURIDAD")
        If resp = vbNo Then
            Exit Sub
        End If

        Try


            Dim ven As Long


            Dim fechapago, ruc, serie As String

            Dim monto As Double
            Dim nrodoc As Integer

            '---------------------generamos data de la cabecera de la venta-----------------
            ven = Val(txtven_id.Text)
            fechapago = Format(Now, "yyyyMMdd HH:mm:ss")
            ruc = txtruc.Text
            monto = Val(txtmonto.Text)
            serie = txtserie.Text
            ' If txtnumdoc is empty or not an integer, CType throws here, and the Catch shows
            ' "error" before anything is written.
            nrodoc = CType(txtnumdoc.Text, Integer)

            Dim consulta As String
            consulta = "select top 1 cob_id from Cobranza order by cob_id desc"
            ' The new collection id is derived from the highest existing cob_id.
            IdCobranza = ctrlBD.generarCodigo(consulta)

            ' The variable is reused to hold the procedure arguments in positional order. Monto is
            ' formatted with the invariant culture, so 150.5 is sent as "150.5" and never as
            ' "150,5".
            select_fpago = IdCobranza & ",'" & fechapago & "'," & ven & "," & monto.ToString(Globalization.CultureInfo.InvariantCulture) & "," & fpagid & ",'" & detalles.Replace("'", "''") & "','" & estado & "','" & xus_id & "'"
            ' The collection row is stored before Ventas is updated. If the update below throws,
            ' this row remains.
            ctrlBD.actualizaDatos("sp_cobranza_nuevo " & select_fpago)

            ' The sale is marked with payment state 3 and status 6, and it takes the series and
            ' number shown on the form.
            ctrlBD.actualizaDatos("update Ventas set ven_serie='" & serie.Replace("'", "''") & "',ven_numdoc='" & nrodoc & "',ven_epag_id=3,ven_est_id=6 where ven_id=" & ven)
            btncobro.Enabled = False
            GroupBox2.Enabled = False
            ' Sets the registro form's combos by display text, so these strings must match their
            ' item texts.
            FRMRegistroVentas.cboepagnombre.Text = "Cancelado Total"
            FRMRegistroVentas.cboestnombre.Text = "Facturado"

            txtestadopago.Text = "Cancelado Total"

        Catch ex As Exception
            MsgBox("error")
        End Try

    End Sub

    Private Sub FRMCobranzaVenta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim combo_docnom, combo_fpagnom As String

        combo_docnom = "Select distinct doc_nombre from Documentos"
        combo_fpagnom = "Select distinct fpago_nombre from FormaPago"

        ' The combos are filled before verdatos so that its assigned Text values can match
        ' existing items.
        ctrlBD.llenarcbo(cbofpagonombre, combo_fpagnom)
        ctrlBD.llenarcbo(cbodocnombre, combo_docnom)
        verdatos(sender, e)

    End Sub

    Private Sub cbofpagonombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbofpagonombre.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtmonto.Focus()
        End If
    End Sub

    Private Sub txtmonto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtmonto.KeyPress
        If e.KeyChar = ChrW(13) Then
            btncobro.Focus()
        End If
    End Sub

    Private Sub txtmonto_TextChanged(sender As Object, e As EventArgs) Handles txtmonto.TextChanged

        Dim valor, montom As Double
        ' The "0" prefix makes an empty box parse as 0. For example, with a sale amount of 100,
        ' typing 150 clears the box, so the amount collected never exceeds the sale amount.
        valor = Double.Parse("0" & txtmonto.Text)
        montom = Double.Parse("0" & txtvenmonto.Text)
        If valor > montom Then
            txtmonto.Clear()
        End If

    End Sub

    Private Sub txtven_id_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtven_id.KeyPress
        If e.KeyChar = ChrW(13) Then
            verdatos(sender, e)
        End If
    End Sub

    Private Sub btnconfirmar_Click(sender As Object, e As EventArgs) Handles btnconfirmar.Click
        ' The parameters dialog reopens until both shared series values are set.
        Do While seriebol = "" Or seriefact = ""
            Frmparametros.ShowDialog()
        Loop
        Dim tipodocumento As String


        Dim sql As String

        tipodocumento = txtruc.Text


        Dim docnombre, docserie, codigo As String


        ' The RUC length selects the document type: 11 characters gives a factura and 8 gives a
        ' boleta. Any other length aborts the method.
        If Len(tipodocumento) = 11 Then

            docnombre = "FACTURA DE VENTA"
            docserie = seriefact
            sql = "Select max(cast(ven_numdoc as int)) from Ventas where ven_serie='" & Replace(seriefact, "'", "''") & "'"
            ' The next number is the highest numeric ven_numdoc in that series plus one. If the
            ' lookup yields nothing numeric, Val gives 0 and numbering starts at 1.
            codigo = Val(clasegen.buscarCodigo(sql)) + 1

        ElseIf Len(tipodocumento) = 8 Then

            docnombre = "BOLETA DE VENTA"
            docserie = seriebol
            sql = "Select max(cast(ven_numdoc as int)) from Ventas where ven_serie='" & Replace(seriebol, "'", "''") & "'"
            codigo = Val(clasegen.buscarCodigo(sql)) + 1

        Else
            MsgBox("El Tipo de Documento es invalido Verifique")
            Exit Sub

        End If

        txtserie.Text = docserie
        txtnumdoc.Text = codigo
        If Val(codigo) > 0 Then
            GroupBox2.Enabled = True
            btnfacturar.Enabled = True
        Else
            btnfacturar.Enabled = False
            GroupBox2.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Only the first row is used. When no sale matches, the loop does not run and the fields keep
    ''' their previous values.
    ''' </summary>
    Private Sub verdatos(ByRef sender As Object, ByRef e As Object)

        Dim sql As String
        Dim IdVenta As Long

        IdVenta = Val(txtven_id.Text)
        sql = "Select id,FechaVenta,FechaPago,Documento,Serie,NumDoc,Monto,MontoCobrado,FormaPago,EstadoPago,DetallePago,Ruc"
        sql = sql & " FROM V_Cobranza Where id=" & IdVenta
        Call ctrlBD.verDatos(DataGridView1, sql)

        For Each row As DataGridViewRow In DataGridView1.Rows
            Try
                ' A null FechaPago fails the conversion, so the current time is shown instead.
                txtfechapago.Text = row.Cells(2).Value

            Catch ex As Exception
                txtfechapago.Text = Now


            End Try
            cbodocnombre.Text = row.Cells(3).Value
            txtserie.Text = row.Cells(4).Value
            txtnumdoc.Text = row.Cells(5).Value
            txtvenmonto.Text = row.Cells(6).Value
            ' The amount to collect defaults to the full sale amount.
            txtmonto.Text = row.Cells(6).Value
            cbofpagonombre.Text = "" & row.Cells(8).Value
            txtestadopago.Text = row.Cells(9).Value
            txtdetallepago.Text = "" & row.Cells(10).Value

            txtruc.Text = "" & row.Cells(11).Value

            ' A sale that already has a series and number cannot be renumbered.
            If txtserie.Text <> "" And txtnumdoc.Text <> "" Then
                btnconfirmar.Enabled = False
            End If
            ' An exact text match against the view's payment state decides whether collecting is
            ' still allowed.
            If txtestadopago.Text = "CANCELADO TOTAL" Then
                btncobro.Enabled = False
                GroupBox2.Enabled = False
            Else
                GroupBox2.Enabled = True
                btncobro.Enabled = True
            End If
            Exit For

        Next

    End Sub

    Private Sub cbodocnombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbodocnombre.SelectedIndexChanged

    End Sub

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub btneliminar_Click(sender As Object, e As EventArgs) Handles btneliminar.Click

    End Sub

    ''' <summary>
    ''' Invoices the sale without collecting payment. No Cobranza row is created, and the payment
    ''' state is set to 1 instead of 3.
    ''' </summary>
    Private Sub btnfacturar_Click(sender As Object, e As EventArgs) Handles btnfacturar.Click
        If txtserie.Text = "" Then
            Exit Sub
        End If

        Dim resp As Integer
        resp = MsgBox("Esta seguro de generar la Factura sin cancelación?", vbQuestion + vbYesNo, "SEGURIDAD")
        If resp = vbNo Then
            Exit Sub
        End If
        Try

            Dim vencabe, ven As Long

            Dim fechapago, ruc, serie As String

            Dim monto As Double
            Dim nrodoc As Integer

            '---------------------generamos data de la cabecera de la venta-----------------
            ven = Val(txtven_id.Text)
            fechapago = Format(Now, "yyyyMMdd HH:mm:ss")
            ruc = txtruc.Text
            monto = Val(txtmonto.Text)
            serie = txtserie.Text
            nrodoc = CType(txtnumdoc.Text, Integer)
            ctrlBD.actualizaDatos("update Ventas set ven_serie='" & serie.Replace("'", "''") & "',ven_numdoc='" & nrodoc & "',ven_epag_id=1,ven_est_id=6 where ven_id=" & ven)
            FRMRegistroVentas.cboestnombre.Text = "Facturado"
            ' Copies the assigned number into the registro form so it shows the invoiced document.
            FRMRegistroVentas.txtnumdoc.Text = nrodoc

            txtestadopago.Text = "Pendiente"
            btnconfirmar.Enabled = False

        Catch ex As Exception
            MsgBox("error")
        End Try
    End Sub
End Class
