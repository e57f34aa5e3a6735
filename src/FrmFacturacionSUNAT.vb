' Lists facturas or boletas issued between two dates in GridDocs and the SUNAT control records in
' GridAnulados, and sends a chosen sale's cancellation to an external API. Both send paths ask the
' stored procedure sp_BajaDocumentoSunat for the request JSON, post it through enviarJson and then
' write ENVIADO or ERROR DE ENVIO into Ventas.ven_estadoSUNAT. enviarJson reports failure through
' the shared envioFallido flag as well as its returned text, so callers must read the flag right
' after that call and before any other send. After each change, VerBajasSunat reloads the lower
' grid from the same date pickers.
Imports System.Data.SqlClient
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Text
Imports System.Text.Json
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Microsoft.Reporting.WinForms


Public Class FrmFacturacionSUNAT
    Dim cls As New claseBD
    ''' <summary>
    ''' The API address and token are read from settings once, when the form is created, so changed
    ''' settings apply only to a new form.
    ''' </summary>
    Dim rutaApi As String = My.Settings.PseRuta
    Dim token As String = My.Settings.PseToken
    ''' <summary>
    ''' Set only by enviarJson: it is cleared at the start of each call and set when the call
    ''' throws.
    ''' </summary>
    Private envioFallido As Boolean

    Private Sub btnconsultar_Click(sender As Object, e As EventArgs) Handles btnconsultar.Click
        Dim codigo, FechaIni, FechaFin As String

        FechaIni = Dtfecha1.Value.Date
        FechaFin = Dtfecha2.Value.Date
        ' Factura maps to 5 and boleta to 6, which the listing procedure receives as @DocId; any
        ' other choice gives 7 and leaves GridDocs as it was.
        Dim DocId As Byte
        If optfact.Checked Then
            DocId = 5
        ElseIf optbol.Checked Then
            DocId = 6
        Else
            DocId = 7
        End If
        If DocId = 5 Or DocId = 6 Then
            Dim ParamVenta As New List(Of SqlParameter)
            ParamVenta.Add(New SqlParameter("@FechaIni", SqlDbType.Date) With {.Value = FechaIni})
            ParamVenta.Add(New SqlParameter("@FechaFin", SqlDbType.Date) With {.Value = FechaFin})
            ParamVenta.Add(New SqlParameter("@DocId", SqlDbType.Int) With {.Value = DocId})
            Call cls.LLenarGridview2(GridDocs, "spAnulacionDoc_ListarVentas", ParamVenta)
        Else


        End If

        Call VerBajasSunat("Pendiente")

    End Sub

    Private Sub btndardebaja_Click(sender As Object, e As EventArgs) Handles btndardebaja.Click
        If GridDocs.Rows.Count < 1 Then
            Exit Sub
        End If
        Dim iNumVenta As Long
        Dim StrSql, xEstadoProceso As String

        ' Takes the sale id from the first column of the selected row.
        iNumVenta = GridDocs.Item(0, GridDocs.CurrentCell.RowIndex).Value
        xEstadoProceso = ""
        ' The confirmation is asked first; a role other than ADMINISTRACION or SISTEMAS, or an id
        ' of 0, then turns the answer into No.
        Dim rpta As MsgBoxResult = MsgBox("Esta seguro de eliminar la venta nro: " & iNumVenta, vbYesNo + vbQuestion, "ADVERTENCIA")
        If UCase(xcopera) <> "ADMINISTRACION" And UCase(xcopera) <> "SISTEMAS" Then
            MsgBox("UD no esta autorizado a eliminar esta Venta")
            rpta = vbNo
        End If
        If iNumVenta = 0 Then
            MsgBox("Seleccione una Venta Valida", vbQuestion, " E R R O R ")
            rpta = vbNo
        End If

        If rpta = MsgBoxResult.Yes Then
            Dim ParamVenta As New List(Of SqlParameter)
            ParamVenta.Add(New SqlParameter("@ven_id", SqlDbType.Int) With {.Value = iNumVenta})

            Dim jsondoc = cls.EjecutarSP_JSON("sp_BajaDocumentoSunat", ParamVenta)
            ' Only JSON containing "operacion" is sent; otherwise xEstadoProceso stays empty and
            ' that empty value is what gets written below.
            If jsondoc.Contains("operacion") Then
                Dim result = enviarJson(jsondoc)

                ' Failure is judged by an "errors" key in the lowercased body, not by HTTP status,
                ' or by a call that threw inside enviarJson. Any other body counts as ENVIADO.
                If envioFallido OrElse result.ToLower().Contains("""errors""") Then
                    xEstadoProceso = "ERROR DE ENVIO"
                Else
                    xEstadoProceso = "ENVIADO"
                End If
            End If
            StrSql = "UPDATE Ventas SET ven_estadoSUNAT='" & xEstadoProceso & "' WHERE ven_id=" & iNumVenta
            cls.actualizaDato(StrSql)
            MsgBox("Venta Anulada Correctamente", vbInformation, "E L I M I N A D O")
            iNumVenta = 0
            Call VerBajasSunat("Pendiente")

        End If

    End Sub

    ''' <summary>
    ''' With the credit-note option, it reads v_anulacionNC only for communications dated on the
    ''' start date; otherwise it calls spControlSunat_Listar with the date range and a null status,
    ''' so the EstadoSunat argument does not filter the rows.
    ''' </summary>
    Sub VerBajasSunat(ByVal EstadoSunat As String)
        Dim StrSQl As String
        Dim FechaIni, FechaFin As String
        FechaIni = Dtfecha1.Value.Date
        FechaFin = Dtfecha2.Value.Date
        If optNC.Checked Then
            StrSQl = "SELECT anu_id,FechaFacturacion,FechaComunicacion,Item,Ven_id,Seriedoc,Numdoc,Monto,Estado FROM " _
                    & "v_anulacionNC Where FechaComunicacion='" & FechaIni & "'"
            cls.LLenarGridview(GridAnulados, StrSQl)

        Else


            Dim Param As New List(Of SqlParameter)
            Param.Add(New SqlParameter("@FechaIni", SqlDbType.Date) With {.Value = FechaIni})
            Param.Add(New SqlParameter("@FechaFin", SqlDbType.Date) With {.Value = FechaFin})
            Param.Add(New SqlParameter("@EstadoSunat", SqlDbType.VarChar) With {.Value = DBNull.Value})
            Call cls.LLenarGridview2(GridAnulados, "spControlSunat_Listar", Param)
        End If

    End Sub

    Private Sub FrmFacturacionSUNAT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call VerBajasSunat("Pendiente")
    End Sub


    Private Sub btnenviarsunat_Click(sender As Object, e As EventArgs) Handles btnenviarsunat.Click
        Try
            Dim iNumVenta As Long
            LblMensaje.Text = ""
            ' Relies on IdVenta and EstadoSunat columns from spControlSunat_Listar. With no
            ' current cell this throws, and the Catch shows the error.
            iNumVenta = CLng(GridAnulados.Item("IdVenta", GridAnulados.CurrentCell.RowIndex).Value)
            Dim estado = CStr(GridAnulados.Item("EstadoSunat", GridAnulados.CurrentCell.RowIndex).Value)
            ' Stops a record already marked ENVIADO from being posted again; any other status,
            ' including ERROR DE ENVIO, can be resent.
            If estado = "ENVIADO" Then
                MsgBox("La Nota de Credito ya fue enviada a SUNAT", vbCritical, "E R R O R")
                Exit Sub
            End If
            Call GeneraJSON(iNumVenta)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Uses its own claseBD instance and sends whenever the procedure returns non-blank JSON,
    ''' without the "operacion" check used by btndardebaja.
    ''' </summary>
    Sub GeneraJSON(ByVal NroVenta As Long)
        Dim cdr, xsql As String
        Dim cls2 As New claseBD
        Dim result As String

        Dim ParamVenta As New List(Of SqlParameter)
        ParamVenta.Add(New SqlParameter("@ven_id", SqlDbType.Int) With {.Value = NroVenta})

        Dim jsondoc = cls2.EjecutarSP_JSON("sp_BajaDocumentoSunat", ParamVenta)
        If Not String.IsNullOrWhiteSpace(jsondoc) Then
            result = Me.enviarJson(jsondoc)


            If envioFallido OrElse result.ToLower().Contains("""errors""") Then
                cdr = "Error en el Proceso"
                xsql = "UPDATE VENTAS SET Ven_estadoSunat='ERROR DE ENVIO' Where ven_id=" & NroVenta
                cls2.actualizaDato(xsql)
            Else
                xsql = "UPDATE VENTAS SET Ven_estadoSunat='ENVIADO' Where ven_id=" & NroVenta
                cls2.actualizaDato(xsql)
                cdr = "Proceso Correcto"
                ' The grid is reloaded only on success, so a failed record keeps showing its old
                ' status until the next refresh.
                Call VerBajasSunat("PENDIENTE")
            End If

        End If
        ' Shows the raw API body, or the exception message when the call threw.
        LblMensaje.Text = result

    End Sub


    ''' <summary>
    ''' Posts the JSON with a "Token" authorization header and waits on .Result, so the form is
    ''' blocked until the response arrives.
    ''' </summary>
    Public Function enviarJson(ByVal jsonFile As String) As String
        envioFallido = False
        Try

            Using client As New HttpClient()

                ' Configurar el encabezado de autorizaciÃ³n con el token
                client.DefaultRequestHeaders.Add("Authorization", "Token " & token)

                ' Crear el contenido de la solicitud POST
                Dim content As New StringContent(jsonFile, Encoding.UTF8, "application/json")

                ' Realizar la solicitud POST de manera asÃ­ncrona
                Dim response As HttpResponseMessage = client.PostAsync(rutaApi, content).Result


                ' Verificar el cÃ³digo de estado y procesar la respuesta
                Dim responseBody As String = response.Content.ReadAsStringAsync().Result

                ' A non-success status shows a message box but still returns the body and leaves
                ' envioFallido False, so callers detect it only through an "errors" key in that
                ' body.
                If response.IsSuccessStatusCode Then
                    ' Imprimir o procesar la respuesta
                    Return responseBody
                Else
                    MsgBox("ERROR API:" & vbCrLf & response.StatusCode & vbCrLf & responseBody)
                    Return responseBody
                End If
            End Using

        Catch ex As Exception
            ' Failures come back as text, not exceptions; envioFallido tells them apart.
            envioFallido = True
            Return ex.Message
        End Try


    End Function

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()

    End Sub
End Class
