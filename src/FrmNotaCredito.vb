' A Windows form that looks up sales, records credit notes against them and sends those notes out
' electronically. Sales come from v_VentasNew into GridDocs, and up to 50 notes from v_Notacredito
' fill GridAnulados. Creating a note calls spNotaCredito_insert and then reloads the list. Sending
' takes one of two paths. The first runs spGeneraNotaCredito, writes the TSunatNC rows as a
' pipe-delimited file and posts it base64-encoded to OseParserRuta. The second runs
' spGeneraNCElectronicaNubeFact, posts the JSON from sp_NUBEFACT_NC_JSON to rutaApi and marks the
' NOTACREDITO row ENVIADO.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Text.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Text

Public Class FrmNotaCredito
    ''' <summary>
    ''' Shared database helper used by every query and stored-procedure call in the form except
    ''' GeneraJSON, which makes its own instance.
    ''' </summary>
    Dim Ctrl As New claseBD
    ''' <summary>
    ''' Read once when the form is built, so a changed setting only takes effect when the form is
    ''' opened again.
    ''' </summary>
    Dim rutaApi As String = My.Settings.PseRuta
    Dim token As String = My.Settings.PseToken

    Private Sub btnconsultar_Click(sender As Object, e As EventArgs) Handles btnconsultar.Click

        Dim sql As String

        ' Both bounds become eight-digit year-month-day strings, so the Between test includes both
        ' end days.
        Dim vfecha1 As String = Format(Dtfecha1.Value, "yyyyMMdd")
        Dim vfecha2 As String = Format(Dtfecha2.Value, "yyyyMMdd")
        Dim TipoDoc As String
        If optfact.Checked = True Then
            TipoDoc = "F"
        Else
            TipoDoc = "B"
        End If
        ' Val gives 0 for a blank or non-numeric box, which selects the date search. Any other
        ' number searches by ID alone and ignores the dates and the document type.
        Dim vvenid As Long = Val(txtven_id.Text)
        If vvenid = 0 Then
            ' The like pattern is the type letter plus %, so 'F%' matches every series starting
            ' with F.
            sql = "select ID,fecha,Documento,Serie,NumDoc,Monto,Ruc,Cliente,Estado From  v_VentasNew Where Fecha Between '" & vfecha1 & "' And '" & vfecha2 & "' And Serie like '" & TipoDoc & "%'"

        Else
            sql = "select ID,fecha,Documento,Serie,NumDoc,Monto,Ruc,Cliente,Estado From  v_VentasNew Where  ID=" & vvenid
        End If

        Ctrl.LLenarGridview(GridDocs, sql)

    End Sub

    Sub VerNotaCredito()
        Dim sql As String

        Dim TipoDoc As String
        ' The test is on optbol here, while btnconsultar tests optfact; with one of the two
        ' options checked, both give the same letter.
        If optbol.Checked = True Then
            TipoDoc = "B"
        Else
            TipoDoc = "F"
        End If
        Dim vfecha As String = Format(Now.Date, "yyyyMMdd")

        ' Keeps the 50 newest notes. Numbers are cast to int so that, within a series, 10 sorts
        ' above 9 instead of after it as text.
        sql = "SELECT top 50 nc_id,FechaEmi,SerieNC,NumNC,SerieDoc, NumDoc,Cliente,rucCli,Total,FechaFact,ven_id,Estado FROM v_Notacredito  Where  left(SerieNC,1)='" & TipoDoc & "' " +
                    "Order by  FechaEmi DESC, SerieNc, cast(numNC as int) desc"

        Ctrl.LLenarGridview(GridAnulados, sql)

    End Sub

    Private Sub FrmFacturacionSUNAT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fills the note list on open, using whichever option is checked at start.
        VerNotaCredito()

    End Sub

    Private Sub btnenviarsunat_Click(sender As Object, e As EventArgs) Handles btnenviarsunat.Click

        Try
            Dim xnc_id As String
            Dim xruc As String
            Dim xserie As String
            Dim xnumerocorre As String
            Dim xserieDoc As String
            Dim xnumeroDoc As String
            Dim xnumeroFE As String
            Dim xmontoletras As String

            ' Every value comes from the row of the current cell. With no current cell, the
            ' exception lands in the Catch below and its message is shown.
            xnc_id = GridAnulados(0, GridAnulados.CurrentCell.RowIndex).Value
            xruc = GridAnulados.Item("nroruc", GridAnulados.CurrentCell.RowIndex).Value
            xserie = GridAnulados.Item("SerieNC", GridAnulados.CurrentCell.RowIndex).Value
            xnumerocorre = GridAnulados.Item("NumNC", GridAnulados.CurrentCell.RowIndex).Value
            xserieDoc = GridAnulados.Item("NroSerie", GridAnulados.CurrentCell.RowIndex).Value
            xnumeroDoc = GridAnulados.Item("NumeroDoc", GridAnulados.CurrentCell.RowIndex).Value
            Dim vvalor As Double
            vvalor = GridAnulados.Item("MontoFact", GridAnulados.CurrentCell.RowIndex).Value
            xmontoletras = UCase(ClaseGen2.Letras(CStr(vvalor)))
            ' Keeps the last 8 digits after left-padding with zeros, so series F001 with number
            ' 123 gives F001-00000123.
            xnumeroFE = Trim(xserieDoc) & "-" & Microsoft.VisualBasic.Right("00000000" & xnumeroDoc, 8)

            ' The result of FacturarSunat is discarded here; errors reach the user only through
            ' its own message boxes.
            FacturarSunat(CLng(xnc_id), xruc, xserie, xnumerocorre, xnumeroFE, xmontoletras)
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    Function FacturarSunat(NC_id As Long, ruccli As String, Serie As String, numerocorre As String, NumeroFE As String, montoletras As String)

        Dim strdata As String = ""
        Dim txtfile As String
        Dim RUTA As String

        Dim Vretornar As String
        Dim vven_id As Long = Val(txtven_id.Text)

        Dim TipoComp As String
        Dim pruebas As Byte

        Dim RucEmp As String = "20100000001"
        Dim FechaEmi As String = Format(Now, "yyyy-MM-dd")
        Dim cventaigv0 As String = "0"
        Dim cventaIgv As String = "0"
        Dim CadenaItems As String

        ' A client id of 8 characters or fewer is replaced by eight zeros and sets mode 2; a
        ' longer one, such as 11 digits, sets mode 1. The mode is passed on to
        ' spGeneraNotaCredito.
        If Len(ruccli) <= 8 Then
            ruccli = "00000000"
            pruebas = 2
        Else
            pruebas = 1
        End If

        Try
            If pruebas = 1 Then
                ' Same padding rule as the caller: serie plus a dash plus the number padded to 8
                ' digits.
                TipoComp = Trim(Serie) & "-" & Microsoft.VisualBasic.Right("00000000" & numerocorre, 8)
                RUTA = "D:\Sistema\Facturador\NotaCredito\" & RucEmp & "-07-" & TipoComp & ".txt"

            ElseIf pruebas = 2 Then
                TipoComp = Trim(Serie) & "-" & Microsoft.VisualBasic.Right("00000000" & numerocorre, 8)

                RUTA = "D:\sistema\Facturador\NotaCredito\" & RucEmp & "-07-" & TipoComp & ".txt"

            Else
                Return "ERROR"
            End If

            ' Base name without extension; enviarArchivoJson later adds .json to build the file
            ' name it sends.
            txtfile = RucEmp & "-07-" & TipoComp
            ' Argument order for spGeneraNotaCredito: note id, mode, then quoted values escaped by
            ' LiteralSql.
            CadenaItems = NC_id & "," & pruebas & "," & LiteralSql(TipoComp) & "," & LiteralSql(NumeroFE) & "," & LiteralSql(FechaEmi) & "," & LiteralSql(ruccli) & "," & LiteralSql(montoletras)
            Ctrl.actualizaDatos("spGeneraNotaCredito " & CadenaItems)

            ' Reads the rows spGeneraNotaCredito left in TSunatNC, matched by Estado equal to the
            ' note id, so the procedure has to run first.
            Ctrl.LLenarGridview(dgsunat, "Select C0,C1,C2,C3,C4,C5,C6,C7,C8,C9,C10,C11,C12,C13,C14,C15,C16,C17,C18,C19,C20,C21,C22,C23,C24,C25,C26,C27,C28,C29 From TSunatNC Where Estado='" & NC_id & "'")

            ' Each grid row becomes one line of cells joined by pipes. A cell holding FIN ends the
            ' line early, and an empty cell yields an empty field.
            For Each Fila As DataGridViewRow In dgsunat.Rows
                For Each Columna As DataGridViewCell In Fila.Cells
                    If Columna.Value IsNot Nothing AndAlso Columna.Value.ToString = "FIN" Then Exit For

                    If Columna.Value IsNot Nothing Then
                        strdata += Columna.Value.ToString & "|"
                    Else
                        strdata += "|"
                    End If
                Next
                ' Drops the trailing pipe: cells A, B, FIN build A|B| and end as A|B.
                strdata = strdata.Substring(0, strdata.Length - 1)
                strdata += Environment.NewLine
            Next
            Dim _savefiledialog As SaveFileDialog = New SaveFileDialog()
            _savefiledialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            _savefiledialog.Filter = "Archivos CSV(*.csv)|*.csv"
            _savefiledialog.FilterIndex = 2

            ' StreamWriter replaces any existing file of the same name at RUTA.
            Dim SW As TextWriter = New StreamWriter(RUTA)
            'Escribimos el contenido en el documento de texto
            SW.Write(strdata)
            'Cerramos el documento de texto.
            SW.Close()
            Vretornar = "OK"
        Catch ex As Exception
            ' On failure the error text is returned instead of ERROR and nothing is sent.
            Vretornar = Err.Description.ToString
            MsgBox(Vretornar)
            Return Vretornar
        End Try
        If Vretornar <> "OK" Then

            Return "ERROR"
        End If
        ' The returned value is the response body, -1 after an exception, or an empty string when
        ' no request was made.
        Vretornar = enviarArchivoJson(txtfile, RUTA)
        Return Vretornar

    End Function

    Private Function LiteralSql(ByVal valor As String) As String
        ' Wraps a value as a SQL string literal and doubles embedded quotes; Nothing becomes ''.
        ' O'Brien gives 'O''Brien'.
        Return "'" & If(valor, "").Replace("'", "''") & "'"
    End Function

    Private Function enviarArchivoJson(ByVal Documento As String, RUTA As String)
        Dim Retorno As String = ""
        Dim reader As StreamReader = New StreamReader(RUTA)
        Dim vContenidoArchivo As String = reader.ReadToEnd()
        Dim bytes As Byte() = System.Text.Encoding.Default.GetBytes(vContenidoArchivo)
        ' Encodes the file's raw bytes, so the payload matches exactly what was written to disk.
        Dim vbase64filexml As String = Convert.ToBase64String(File.ReadAllBytes(RUTA))
        reader.Dispose()
        Dim xUsername As String = "YOUR_USERNAME"
        Dim xPassword As String = "YOUR_PASSWORD"
        Dim o As JObject
        o = New JObject(
            New JProperty("customer",
                New JObject(
                    New JProperty("username", xUsername), 'Usuario
                    New JProperty("password", xPassword) 'PassWord
                )
            ),
            New JProperty("fileName", Documento & ".json"),
            New JProperty("fileContent", vbase64filexml)
        )

        Try
            Dim myUri As New Uri(My.Settings.OseParserRuta)
            Dim request As String = o.ToString()
            ' Only https addresses are posted; any other scheme skips the request and leaves
            ' Retorno empty.
            If myUri.Scheme = Uri.UriSchemeHttps Then
                Dim req As HttpWebRequest
                req = WebRequest.Create(myUri)
                req.Method = "POST"
                req.ContentLength = request.Length
                req.ContentType = "application/json"

                Dim writer As StreamWriter = New StreamWriter(req.GetRequestStream)
                writer.Write(request)
                writer.Close()

                ' HttpWebRequest raises WebException for an error status, so that case also ends
                ' in -1.
                Dim response As HttpWebResponse = req.GetResponse
                Dim reader2 As StreamReader = New StreamReader(response.GetResponseStream)
                Dim jsonResponse As String
                jsonResponse = reader2.ReadToEnd
                Retorno = jsonResponse
                response.Close()
            End If
        Catch ex As WebException
            MsgBox(Err.Description)
            Retorno = "-1"
        Catch ex As Exception
            MsgBox(Err.Description)
            Retorno = "-1"
        End Try

        Return Retorno
    End Function


    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    Private Sub btnCrearNotaCredito_Click(sender As Object, e As EventArgs) Handles btnCrearNotaCredito.Click
        ' Nothing to read when the search returned no rows.
        If GridDocs.Rows.Count < 1 Then Exit Sub

        Dim vven_id As Long
        Dim vNumero As String
        Dim vmoneda As String = "PEN"
        Dim vmontoFE As Double



        ' Positions 0 and 5 follow the query's column order, ID and Monto.
        vven_id = GridDocs(0, GridDocs.CurrentCell.RowIndex).Value
        vNumero = GridDocs.Item("Numero", GridDocs.CurrentCell.RowIndex).Value
        vmontoFE = GridDocs(5, GridDocs.CurrentCell.RowIndex).Value
        Dim vestado As String
        ' Compared case-insensitively with ANULADO X NC below, so a sale that already has a note
        ' is refused.
        vestado = GridDocs.Item("Estado", GridDocs.CurrentCell.RowIndex).Value

        Dim VserieF As String
        ' The sale series picks the note series. F pairs with NCFSerie only if that starts with
        ' FP, and B pairs with NCBSerie only if that starts with BP; anything else shows a message
        ' and stops.
        VserieF = GridDocs.Item("Serie", GridDocs.CurrentCell.RowIndex).Value

        'Ahora determinamos el tipo de serie de Nota de Credito de acuerdo al tipo Factura o Boleta

        If Microsoft.VisualBasic.Left(VserieF, 1) = "F" And Microsoft.VisualBasic.Left(NCFSerie, 2) = "FP" Then
            NCSerie = NCFSerie
        ElseIf Microsoft.VisualBasic.Left(VserieF, 1) = "B" And Microsoft.VisualBasic.Left(NCBSerie, 2) = "BP" Then
            NCSerie = NCBSerie
        Else
            MsgBox("El tipo de Documento no es correcto, o la Serie de la Nota de Credito no coincide")
            Exit Sub
        End If
        'Verificamos que la factura no tenga ya Nota de credito

        If UCase(vestado) = "ANULADO X NC" Then
            MsgBox("La factura :" & vNumero & " ya cuenta con Nota de Credito", MsgBoxStyle.Question, "Advertencia")
            Exit Sub
        End If
        Dim CadenaItems As String

        ' Argument order for spNotaCredito_insert: sale id, quoted currency, quoted series, then
        ' the amount unquoted.
        CadenaItems = vven_id & "," & LiteralSql(vmoneda) & "," & LiteralSql(NCSerie) & "," & vmontoFE

        Ctrl.GuardarDatos("spNotaCredito_insert " & CadenaItems)

        ' Reloads the note list so the new row appears.
        VerNotaCredito()
    End Sub

    Private Sub btnenvionubefact_Click(sender As Object, e As EventArgs) Handles btnenvionubefact.Click

        Dim xncid As Long
        Dim Serie, Doc As String

        Try


            xncid = GridAnulados(0, GridAnulados.CurrentCell.RowIndex).Value
            Dim vestado As String
            vestado = GridAnulados.Item("EstadoDoc", GridAnulados.CurrentCell.RowIndex).Value
            Serie = Trim(GridAnulados.Item("SerieNC", GridAnulados.CurrentCell.RowIndex).Value)
            Doc = GridAnulados.Item("NumNC", GridAnulados.CurrentCell.RowIndex).Value

            ' Exact, case-sensitive match; any other status may be sent again.
            If vestado = "ENVIADO" Then
                MsgBox("La Nota de Credito ya fue enviada a SUNAT", MsgBoxStyle.Critical, "E R R O R")
                Exit Sub
            End If

            lblmensaje.Text = "xx"
            ' Only the series is trimmed, so a number holding spaces still passes this check.
            If Serie = "" Or Doc = "" Then
                MsgBox("La serie o la numeracion no es valida... Verificar")
                Exit Sub
            End If

            ' The generating procedure runs before GeneraJSON asks sp_NUBEFACT_NC_JSON for the
            ' payload.
            Ctrl.actualizaDato("execute spGeneraNCElectronicaNubeFact " & xncid)
            GeneraJSON(xncid, Serie, Doc)


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Sub GeneraJSON(ByVal NroVenta As Long, ByVal Serie As String, Doc As String)
        Dim vresultado As String
        Dim vcadena As String = ""
        Dim lquery As String
        Dim Bd As New claseBD
        '------
        Dim lparam As New List(Of SqlParameter)
        Dim ljson As String
        Dim vretorno As String


        lparam.Add(New SqlParameter("@nc_id", SqlDbType.Int) With {.Value = NroVenta})
        lparam.Add(New SqlParameter("@Serie", SqlDbType.VarChar) With {.Value = Serie})
        ' Doc is a string placed in an Int parameter; the conversion happens on execution, and
        ' non-numeric text makes the call fail.
        lparam.Add(New SqlParameter("@Numero", SqlDbType.Int) With {.Value = Doc})

        ljson = Bd.EjecutarSP_JSON("sp_NUBEFACT_NC_JSON", lparam)

        ' Posting happens before the emptiness check, so an empty payload is still sent but never
        ' marked ENVIADO.
        vretorno = enviarJson(ljson)

        If Not String.IsNullOrWhiteSpace(ljson) Then
            ' A response such as {"errors": ...} counts as a failure. Any other text, including an
            ' exception message returned by enviarJson, leads to the update.
            If vretorno.ToLower().Contains("""errors""") Then
                vcadena = "ERROR DE ENVIO"
            Else
                lquery = "UPDATE NOTACREDITO SET NC_ESTADO='ENVIADO' Where NC_ID=" & NroVenta
                Bd.actualizaDato(lquery)
                vcadena = "ENVIADO"
                VerNotaCredito()
            End If
        End If


        ' Shows the raw response whatever the outcome.
        lblmensaje.Text = vretorno.ToString

    End Sub

    Public Function enviarJson(ByVal jsonFile As String) As String

        Try
            Using client As New HttpClient()
                ' Uses the Token scheme with the token read from settings when the form was built.
                client.DefaultRequestHeaders.Add("Authorization", "Token " & token)
                Dim content As New StringContent(jsonFile, Encoding.UTF8, "application/json")
                ' Result blocks the UI thread until the post and the body read complete.
                Dim response As HttpResponseMessage = client.PostAsync(rutaApi, content).Result
                Dim responseContent As String = response.Content.ReadAsStringAsync().Result

                If response.IsSuccessStatusCode Then
                    Return responseContent
                Else
                    ' An error status shows the code and body, and the body is still returned so
                    ' the caller can test it for errors.
                    MsgBox($"ERROR API:{vbCrLf}{CInt(response.StatusCode)}{vbCrLf}{responseContent}")
                    Return responseContent
                End If

            End Using
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function


    Public Function enviarJsonAant(ByVal jsonFile As String) As String
        Dim jsonData As String = jsonFile ' contenido JSON

        Try
            Using client As New HttpClient()
                ' Sends the same request with a Bearer header instead, and returns the error body
                ' without a message box.
                client.DefaultRequestHeaders.Authorization = New AuthenticationHeaderValue("Bearer", token)
                Dim content As New StringContent(jsonData, Encoding.UTF8, "application/json")
                Dim response As HttpResponseMessage = client.PostAsync(rutaApi, content).Result

                If response.IsSuccessStatusCode Then
                    Dim responseContent As String = response.Content.ReadAsStringAsync().Result
                    Return responseContent
                Else
                    Dim errorContent As String = response.Content.ReadAsStringAsync().Result
                    Return errorContent
                End If

            End Using
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Private Sub BtnVerNC_Click(sender As Object, e As EventArgs) Handles BtnVerNC.Click
        VerNotaCredito()
    End Sub

    ''' <summary>
    ''' Switching the document type reloads the note list for the new letter.
    ''' </summary>
    Private Sub optfact_CheckedChanged(sender As Object, e As EventArgs) Handles optfact.CheckedChanged

        VerNotaCredito()
    End Sub

    Private Sub optbol_CheckedChanged(sender As Object, e As EventArgs) Handles optbol.CheckedChanged
        VerNotaCredito()

    End Sub
End Class
