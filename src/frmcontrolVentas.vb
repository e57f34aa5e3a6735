' Lists one day's sales from V_VentasNew in a grid and opens the other sales dialogs from its
' buttons. Selecting a row stores the sale id in ven_id and turns the annul and delete buttons on
' or off by the row's Estado. The delete, annul and credit-note handlers then act on that id or on
' the current row. Deleting runs sp_venta_anular; if its JSON output contains "operacion",
' enviarJson posts it to the configured API and sets envioFallido, and the caller writes the
' outcome to ven_estadoSUNAT.
Imports System.Net.Http

Partial Public Class frmcontrolVentas
    Dim clasegen As New clsBd
    Private clasegen2 As New claseBD

    ''' <summary>
    ''' Id of the selected sale; 0 means no valid selection, and the delete handler refuses to run
    ''' on 0.
    ''' </summary>
    Dim ven_id As Int64
    Dim estadoVenta As String
    ''' <summary>
    ''' Set only by enviarJson: reset to False on each call and set to True only when the HTTP call
    ''' throws.
    ''' </summary>
    Private envioFallido As Boolean
    ''' <summary>
    ''' Both settings are read once, when the form instance is built, so later changes to the
    ''' settings are not seen by this instance.
    ''' </summary>
    Dim rutaApi As String = My.Settings.PseRuta
    Dim token As String = My.Settings.PseToken

    Private Sub btnverventas_Click(sender As Object, e As EventArgs) Handles btnverventas.Click
        Dim fecinicio, xsqlcad As String
        ' For a picked day D the query covers Fecha from 'D' up to, but not including, the next day.
        fecinicio = Format(DtFEcha.Value, "yyyyMMdd")
        xsqlcad = "Select * from V_VentasNew Where Fecha>='" & fecinicio & "' And Fecha<'" & Format(DtFEcha.Value.AddDays(1), "yyyyMMdd") & "'"
        clasegen.LLenarGridview(DataGridView1, xsqlcad)
    End Sub

    Private Sub btnventas_Click(sender As Object, e As EventArgs) Handles btnventas.Click

        ' UCase makes the check case-insensitive, so "ventas" also blocks the dialog.
        If UCase(xlocal) = "VENTAS" Then Exit Sub

        FRMRegistroVentas.ShowDialog()

    End Sub

    Private Sub btncobrar_Click(sender As Object, e As EventArgs) Handles btncobrar.Click
        If UCase(xlocal) = "VENTAS" Then Exit Sub

        FRMCobranzaVenta.ShowDialog()
    End Sub

    Private Sub btnconfirmar_Click(sender As Object, e As EventArgs)
        FRMCobranzaVenta.ShowDialog()

    End Sub

    Private Sub frmcontrolVentas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btngenguia_Click(sender As Object, e As EventArgs) Handles btngenguia.Click
        If UCase(xlocal) = "VENTAS" Then Exit Sub

        FRMGuiaDeRemision.ShowDialog()
        ' Disposing the default instance after it closes makes the next click create a fresh form
        ' instead of reusing old field values.
        FRMGuiaDeRemision.Dispose()

    End Sub

    Private Sub btnliquidacion_Click(sender As Object, e As EventArgs) Handles btnliquidacion.Click
        FrmLiquidacion.ShowDialog()

    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick

    End Sub

    Private Sub btnticket_Click(sender As Object, e As EventArgs)
        FRMGeneracionTiket.xticket = True

        FRMGeneracionTiket.ShowDialog()
    End Sub

    Private Sub btnventascaja_Click(sender As Object, e As EventArgs) Handles btnventascaja.Click
        FRMGeneracionTiket.ShowDialog()

    End Sub

    Private Sub btneliminar_Click(sender As Object, e As EventArgs) Handles btneliminar.Click
        Dim resp As MsgBoxResult
        Dim id As String = ""
        Dim SqlUpdate As String = ""
        ' The question is asked before the permission and selection checks; a failed check
        ' overwrites resp with No, so a Yes answer cannot go through.
        resp = MsgBox("Esta seguro de eliminar la venta nro: " & ven_id, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ADVERTENCIA")
        If UCase(xcopera) <> "ADMINISTRACION" And UCase(xcopera) <> "SISTEMAS" Then
            MsgBox("UD no esta autorizado a eliminar esta Venta")
            resp = vbNo
        End If
        If ven_id = 0 Then
            MsgBox("Seleccione una Venta Valida", vbQuestion, " E R R O R ")
            resp = vbNo
        End If
        ' 6 is the value of MsgBoxResult.Yes.
        If resp = 6 Then
            Dim paramList As List(Of SqlClient.SqlParameter)
            paramList = New List(Of SqlClient.SqlParameter) From {
                New SqlClient.SqlParameter("@ven_id", SqlDbType.Int) With {.Value = ven_id}
            }
            ' The stored procedure's result comes back as JSON text; only output containing
            ' "operacion" is sent to the API.
            Dim response As String = clasegen.EjecutarSP_JSON("sp_venta_anular", paramList)
            If response.Contains("operacion") Then
                Dim respuesta = enviarJson(response)
                ' A reply holding the quoted key "errors", or a call that threw inside enviarJson,
                ' counts as a failed send. Any other text is recorded as ENVIADO.
                If envioFallido OrElse respuesta.ToLower.Contains("""errors""") Then
                    id = "ERROR DE ENVIO"

                Else
                    id = "ENVIADO"
                End If
            End If
            ' When nothing was sent, id keeps its initial value, and that value is still written
            ' to ven_estadoSUNAT.
            SqlUpdate = "UPDATE Ventas SET ven_estadoSUNAT='" & id & "' WHERE ven_id=" & ven_id
            clasegen.actualizaDatos(SqlUpdate)
            MsgBox("Venta Anulada Correctamente", MsgBoxStyle.Information, "E L I M I N A D O")
            ' ven_id is cleared before the same day's grid is reloaded; the reload's
            ' SelectionChanged sets it again from whatever row becomes current.
            ven_id = 0
            btnverventas_Click(sender, e)
        End If


    End Sub

    ''' <summary>
    ''' Posts the JSON with an "Authorization: Token &lt;token&gt;" header and returns the response
    ''' body whether or not the status is a success; a failed status also shows a message box. If
    ''' the call throws, it returns the exception text and sets envioFallido, so callers must check
    ''' that flag as well as the body.
    ''' </summary>
    Function enviarJson(jsonFile As String) As String
        envioFallido = False
        Try
            Using client As New HttpClient()
                client.DefaultRequestHeaders.Add("Authorization", "Token " & token)
                Dim content As New StringContent(jsonFile, System.Text.Encoding.UTF8, "application/json")
                ' .Result blocks the calling UI thread until the API answers or the call fails.
                Dim response As HttpResponseMessage = client.PostAsync(rutaApi, content).Result
                Dim resultContent As String = response.Content.ReadAsStringAsync().Result
                If response.IsSuccessStatusCode Then
                    Return resultContent
                Else
                    MsgBox("Error API:" & vbCrLf &
                          response.StatusCode & vbCrLf &
                          resultContent)
                    Return resultContent
                End If
            End Using
        Catch ex As Exception
            envioFallido = True
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Any error here, such as no Estado column, is swallowed. ven_id is cleared first, so it
    ''' never keeps the id of a previously selected sale.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        Try
            ven_id = 0
            If DataGridView1.RowCount = 0 OrElse DataGridView1.CurrentCell Is Nothing Then Exit Sub

            ' Column 0 must hold the sale id; a value that cannot convert to Int64 throws, and the
            ' handler's Catch swallows it.
            ven_id = DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value
            estadoVenta = DataGridView1("Estado", DataGridView1.CurrentCell.RowIndex).Value
            If UCase(estadoVenta) = "ANULADO" Or UCase(estadoVenta) = "ANULADO X NC" Then
                btnanular.Enabled = False
                btneliminar.Enabled = False
            Else
                btnanular.Enabled = True
                btneliminar.Enabled = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnanular_Click(sender As Object, e As EventArgs) Handles btnanular.Click
        Try

            If UCase(xcopera) <> "ADMINISTRACION" And UCase(xcopera) <> "SISTEMAS" Then exit sub
            Dim Serie As String = DataGridView1("Serie", DataGridView1.CurrentCell.RowIndex).Value
            ' Only four-character series that start with F or B are rejected here. For example,
            ' "F001" or "b002" is stopped, while "T001", or "F01" (wrong length), goes on to the
            ' annul form.
            If Len(Serie) = 4 And (UCase(Microsoft.VisualBasic.Left(Serie, 1)) = "F" Or UCase(Microsoft.VisualBasic.Left(Serie, 1)) = "B") Then
                MsgBox("El Tipo de Documento se debe de anular con Nota de Credito o Anular con BAJA", vbCritical Or vbCritical, "E R R O R")
                Exit Sub
            End If

            ven_id = DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value
            ' Fills the default frmanularventa instance by grid position: column 1 goes to the
            ' date box, column 7 to the client box and column 5 to the amount label.
            frmanularventa.txtven_id.Text = ven_id
            frmanularventa.txtdoc.Text = DataGridView1("Serie", DataGridView1.CurrentCell.RowIndex).Value & "-" & DataGridView1("NumDoc", DataGridView1.CurrentCell.RowIndex).Value
            frmanularventa.txtfecha.Text = DataGridView1(1, DataGridView1.CurrentCell.RowIndex).Value
            frmanularventa.txtcli.Text = DataGridView1(7, DataGridView1.CurrentCell.RowIndex).Value
            frmanularventa.lbmonto.Text = DataGridView1(5, DataGridView1.CurrentCell.RowIndex).Value
            'ANULAR
            frmanularventa.Show()

            Dim xsqlcad, fecinicio As String
            fecinicio = Format(DtFEcha.Value, "yyyyMMdd")
            xsqlcad = "Select * from V_VentasNew  Where Fecha>='" & fecinicio & "' And Fecha<'" & Format(DtFEcha.Value.AddDays(1), "yyyyMMdd") & "'"
            clasegen.LLenarGridview(DataGridView1, xsqlcad)

        Catch ex As Exception
            ' A missing current cell or column ends up here; ven_id still being 0 selects the
            ' generic selection message instead of the exception text.
            If ven_id = 0 Then
                MsgBox("Seleccione un Registro Valido")
            Else
                MsgBox(ex.ToString)
            End If

        End Try

    End Sub

    Private Sub btnventaelectronica_Click(sender As Object, e As EventArgs) Handles btnventaelectronica.Click
        FrmventaElectronica.Show()
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub BtnNotaCredito_Click(sender As Object, e As EventArgs) Handles BtnNotaCredito.Click
        Try

            If UCase(xcopera) <> "ADMINISTRACION" And UCase(xcopera) <> "SISTEMAS" Then exit sub
            Dim Serie As String = DataGridView1("Serie", DataGridView1.CurrentCell.RowIndex).Value
            ' This is the opposite of the annul rule: a four-character series that does not start
            ' with F or B is refused. For example, "T001" is stopped and "F001" passes, while
            ' series of any other length always pass.
            If Len(Serie) = 4 And (UCase(Microsoft.VisualBasic.Left(Serie, 1)) <> "F" And UCase(Microsoft.VisualBasic.Left(Serie, 1)) <> "B") Then
                MsgBox("El Tipo de Documento Seleccionado no es válida para una Nota de Credito", vbCritical Or vbCritical, "E R R O R")
                Exit Sub
            End If

            ' Only the id is passed; FrmNotaCredito is shown modeless and does not block this
            ' form.
            ven_id = DataGridView1(0, DataGridView1.CurrentCell.RowIndex).Value
            FrmNotaCredito.txtven_id.Text = ven_id
            FrmNotaCredito.Show()

        Catch ex As Exception
            If ven_id = 0 Then
                MsgBox("Seleccione un Registro Valido")
            Else
                MsgBox(ex.ToString)
            End If

        End Try

    End Sub
End Class
