' Lists credit notes from the database filtered by date range, document type, note type, client,
' document number and status, and sends the selected note to an external e-invoicing API. The
' filter controls feed CargarNotasCredito, which builds SqlParameters, fills dgvNotasCredito
' through a stored procedure and then reformats the grid. Sending starts in
' EnviarNotaCreditoNubefact, which checks the current grid row and runs a preparation procedure.
' GeneraJSON then builds the payload from another procedure and posts it with enviarJson. If the
' note is accepted, it writes the status and links back and reloads the grid.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Net.Http
Imports System.Text
Imports System.Text.Json
Imports Newtonsoft.Json.Linq

Public Class FrmControlNC
    ''' <summary>
    ''' Shared database helper used to fill the grid and to run the preparation procedure;
    ''' GeneraJSON and EnviarNotaCreditoNubefact also create their own claseBD instances.
    ''' </summary>
    Private cls As clsBd = New clsBd()
    ''' <summary>
    ''' The endpoint and token are read from settings once, when the form is constructed, so a
    ''' settings change only reaches enviarJson after the form is recreated.
    ''' </summary>
    Private rutaApi As String = My.Settings.PseRuta
    Private token As String = My.Settings.PseToken

    Private ReadOnly AzulOscuro As Color = Color.FromArgb(25, 65, 115)
    Private ReadOnly Azul As Color = Color.FromArgb(35, 85, 145)
    Private ReadOnly AzulClaro As Color = Color.FromArgb(235, 242, 250)
    Private ReadOnly GrisBorde As Color = Color.FromArgb(190, 190, 190)
    Private ReadOnly GrisTexto As Color = Color.FromArgb(45, 45, 45)
    Private ReadOnly GrisFondo As Color = Color.FromArgb(250, 250, 250)
    Private Sub FrmControlNC_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Both pickers start at today, so the first load shows only notes dated today.
        dtpFechaDesde.Value = Date.Today
        dtpFechaHasta.Value = Date.Today
        ' This runs before CargarCompbos fills the combos, so their filters are read in whatever
        ' state the designer left them; a SelectedIndex of -1 counts as no filter, just like 0.
        CargarNotasCredito()
        ' 🔹 1. Configuración visual general del formulario
        ConfigurarFormulario()

        CargarCompbos()

    End Sub

    Private Sub ConfigurarFormulario()
        ' Propiedades principales
        Me.Text = "Control de Notas de Crédito"
        ' With no border and Dock set to Fill, the form takes the whole area of whatever container
        ' hosts it.
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ControlBox = False
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.StartPosition = FormStartPosition.Manual
        Me.BackColor = Color.White
        Me.Font = New Font("Segoe UI", 9, FontStyle.Regular)
        Me.ForeColor = GrisTexto
        Me.AutoScaleMode = AutoScaleMode.Dpi
        Me.Dock = DockStyle.Fill
    End Sub

    Private Sub CargarCompbos()
        ' =====================
        ' TIPO DE DOCUMENTO
        ' =====================
        cboTipoDocumento.Items.Clear()
        cboTipoDocumento.Items.AddRange(New Object() {"Todos", "Factura", "Boleta"})
        cboTipoDocumento.SelectedIndex = 0

        ' =====================
        ' ESTADO NC
        ' =====================
        cboEstadoNC.Items.Clear()
        ' The chosen text is sent verbatim as @EstadoNC, so these strings must match the values
        ' the procedure compares against.
        cboEstadoNC.Items.AddRange(New Object() {"Todos", "Registrada", "Aceptada", "Rechazada", "Anulada"})
        cboEstadoNC.SelectedIndex = 0
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        CargarNotasCredito()
    End Sub

    Private Sub CargarNotasCredito()
        Try
            Dim parametros As New List(Of SqlParameter)

            ' =====================
            ' Fechas
            ' =====================
            parametros.Add(New SqlParameter("@FechaDesde", SqlDbType.Date) With {
            .Value = dtpFechaDesde.Value.Date
        })

            ' Only the date part of each picker is sent, and a Desde later than Hasta is passed on
            ' unchanged.
            parametros.Add(New SqlParameter("@FechaHasta", SqlDbType.Date) With {
            .Value = dtpFechaHasta.Value.Date
        })

            ' =====================
            ' Tipo Documento (Factura / Boleta)
            ' =====================
            If cboTipoDocumento.SelectedIndex <= 0 Then
                ' When no type is chosen, no type filter is applied.
                parametros.Add(New SqlParameter("@TipoDocumento", SqlDbType.Int) With {
                .Value = DBNull.Value
            })
            Else
                ' The combo holds plain items: the sale's doc_id, 5 FacturaElectronica or 6 BoletaElectronica.
                parametros.Add(New SqlParameter("@TipoDocumento", SqlDbType.Int) With {
                .Value = If(cboTipoDocumento.Text = "Factura", 5, 6)
            })
            End If

            ' =====================
            ' Tipo NC
            ' =====================
            If cboTipoNC.SelectedIndex <= 0 Then
                parametros.Add(New SqlParameter("@TipoNC", SqlDbType.Int) With {
                .Value = DBNull.Value
            })
            Else
                ' SelectedValue depends on the combo's binding; if it is Nothing, Convert.ToInt32
                ' yields 0 rather than throwing.
                parametros.Add(New SqlParameter("@TipoNC", SqlDbType.Int) With {
                .Value = Convert.ToInt32(cboTipoNC.SelectedValue)
            })
            End If

            ' =====================
            ' Cliente
            ' =====================
            If cboCliente.SelectedIndex <= 0 Then
                parametros.Add(New SqlParameter("@Cli_id", SqlDbType.Int) With {
                .Value = DBNull.Value
            })
            Else
                parametros.Add(New SqlParameter("@Cli_id", SqlDbType.Int) With {
                .Value = Convert.ToInt32(cboCliente.SelectedValue)
            })
            End If

            ' =====================
            ' Nro Documento
            ' =====================
            If String.IsNullOrWhiteSpace(txtNroDocumento.Text) Then
                ' Whitespace-only input counts as no filter; any other input is trimmed before
                ' sending.
                parametros.Add(New SqlParameter("@NroDocumento", SqlDbType.VarChar, 25) With {
                .Value = DBNull.Value
            })
            Else
                parametros.Add(New SqlParameter("@NroDocumento", SqlDbType.VarChar, 25) With {
                .Value = txtNroDocumento.Text.Trim()
            })
            End If

            ' =====================
            ' Estado NC
            ' =====================
            If cboEstadoNC.SelectedIndex <= 0 Then
                parametros.Add(New SqlParameter("@EstadoNC", SqlDbType.VarChar, 35) With {
                .Value = DBNull.Value
            })
            Else
                parametros.Add(New SqlParameter("@EstadoNC", SqlDbType.VarChar, 35) With {
                .Value = cboEstadoNC.SelectedItem.ToString()
            })
            End If

            ' =====================
            ' Ejecutar SP
            ' =====================
            cls.LLenarGridview2(dgvNotasCredito, "spNotaCredito_Listar", parametros)

            ' Runs after every fill. Each column tweak is guarded by Columns.Contains, so a result
            ' set that lacks a column skips that tweak instead of raising.
            FormatearGrillaNC()

        Catch ex As Exception
            MsgBox("Error al cargar las Notas de Crédito: " & ex.Message, MsgBoxStyle.Critical, "Control de Notas de Crédito")
        End Try
    End Sub

    Private Sub FormatearGrillaNC()
        With dgvNotasCredito
            .AutoGenerateColumns = True
            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False

            ' Ocultar Ids técnicos
            If .Columns.Contains("TipoDocumento_Id") Then .Columns("TipoDocumento_Id").Visible = False
            If .Columns.Contains("Cliente_Id") Then .Columns("Cliente_Id").Visible = False
            ' SerieNC and NumNC are hidden only from view; EnviarNotaCreditoNubefact still reads
            ' both from the selected row, so they must stay in the result set.
            If .Columns.Contains("SerieNC") Then .Columns("SerieNC").Visible = False
            If .Columns.Contains("NumNC") Then .Columns("NumNC").Visible = False
            If .Columns.Contains("TipoNC_Id") Then .Columns("TipoNC_Id").Visible = False
            If .Columns.Contains("AfectaInventario") Then .Columns("AfectaInventario").Visible = False
            If .Columns.Contains("CantidadDetalles") Then .Columns("CantidadDetalles").Visible = False
            If .Columns.Contains("nc_id") Then .Columns("nc_id").HeaderText = "NC ID"

            ' Encabezados
            If .Columns.Contains("nc_feha") Then
                .Columns("nc_feha").HeaderText = "Fecha"
                ' The dd/MM/yyyy format applies only when the column's values are dates; text
                ' values display unchanged.
                .Columns("nc_feha").DefaultCellStyle.Format = "dd/MM/yyyy"
            End If

            If .Columns.Contains("ven_doc_id") Then
                .Columns("ven_doc_id").HeaderText = "Tipo Doc."
            End If

            If .Columns.Contains("DocSerie") Then .Columns("DocSerie").HeaderText = "Serie"
            If .Columns.Contains("DocNumero") Then .Columns("DocNumero").HeaderText = "N° Documento"

            If .Columns.Contains("TipoNotaCredito") Then .Columns("TipoNotaCredito").HeaderText = "Tipo NC"
            If .Columns.Contains("nc_motivo") Then .Columns("nc_motivo").HeaderText = "Motivo"

            If .Columns.Contains("nc_monto") Then
                .Columns("nc_monto").HeaderText = "Monto"
                ' N2 shows two decimals with the current culture's group separator; for example,
                ' 1234.5 displays as 1,234.50 under en-US.
                .Columns("nc_monto").DefaultCellStyle.Format = "N2"
            End If

            If .Columns.Contains("nc_estado") Then .Columns("nc_estado").HeaderText = "Estado NC"
            If .Columns.Contains("nc_estadoSunat") Then .Columns("nc_estadoSunat").HeaderText = "Estado SUNAT"

            ' Ajuste automático
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        End With
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub BtnCerrar_Click_1(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        Close()
    End Sub

    Private Sub BtnEnviarNubefact_Click(sender As Object, e As EventArgs) Handles BtnEnviarNubefact.Click
        EnviarNotaCreditoNubefact()
    End Sub

    ''' <summary>
    ''' Checks run in order (selection, already sent, id, series and number, user confirmation)
    ''' before any database call. Only after all of them pass does it run the preparation procedure
    ''' and hand off to GeneraJSON.
    ''' </summary>
    Private Sub EnviarNotaCreditoNubefact()
        Try
            If dgvNotasCredito.CurrentCell Is Nothing Then
                MsgBox("Debe seleccionar una Nota de Crédito.",
                   MsgBoxStyle.Exclamation,
                   "Nota de Crédito")
                Exit Sub
            End If

            ' The note sent is the row that holds the current cell; with full-row single selection
            ' this is the highlighted row.
            Dim FilaI As Integer = dgvNotasCredito.CurrentCell.RowIndex

            ' CLng throws on a DBNull cell, and that exception reaches the Catch below.
            Dim nc_id As Long = CLng(dgvNotasCredito("NC_Id", FilaI).Value)
            Dim Serie As String = Trim(Convert.ToString(dgvNotasCredito("SerieNC", FilaI).Value))
            Dim Doc As String = Trim(Convert.ToString(dgvNotasCredito("NumNC", FilaI).Value))
            Dim Estado As String = Trim(Convert.ToString(dgvNotasCredito("Estado", FilaI).Value))

            ' The comparison ignores case. GeneraJSON writes ENVIADO when a note is accepted, and
            ' that value is what makes this check block a second send.
            If Estado.ToUpper() = "ENVIADO" Then
                MsgBox("La Nota de Crédito ya fue enviada a SUNAT.",
                   MsgBoxStyle.Information,
                   "Nota de Crédito")
                Exit Sub
            End If

            If nc_id <= 0 Then
                MsgBox("El número de NC no es válido.", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If
            If Serie = "" OrElse Doc = "" Then
                MsgBox("La serie o numeración de la Nota de Crédito no es válida.", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If

            If MsgBox($"¿Desea enviar la Nota de Crédito {Serie}-{Doc} a Nubefact / SUNAT?", vbQuestion + vbYesNo, "Enviar Nota de Crédito") <> vbYes Then
                Exit Sub
            End If

            LblMensaje.Text = "Generando información para Nubefact..."
            ' DoEvents lets the label repaint before the database and HTTP calls, which block the
            ' UI thread.
            Application.DoEvents()

            Dim claseBD As New claseBD
            Dim parametrosNC As List(Of SqlParameter)

            ' The preparation procedure runs before the JSON is built. If it throws, the Catch
            ' ends the flow and GeneraJSON is never called.
            parametrosNC = New List(Of SqlParameter) From {
                New SqlParameter("@nc_id", SqlDbType.Int) With {.Value = CInt(nc_id)}
            }

            '=== Ejecuta el SP de validación y generación ===
            cls.EjecutarSP("spGeneraNCElectronicaNubeFactV2", parametrosNC)

            LblMensaje.Text = "Enviando Nota de Crédito..."
            Application.DoEvents()

            ' Llama al método para generar JSON y enviar a Nubefact
            GeneraJSON(nc_id, Serie, Doc)

        Catch ex As Exception
            LblMensaje.Text = "Error en el proceso."
            MsgBox("Error al procesar la Nota de Crédito:" & vbCrLf & vbCrLf & ex.Message,
               MsgBoxStyle.Critical,
               "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Maps the API reply to Mens: "ERROR DE ENVIO" when the reply contains an errors key,
    ''' "ENVIADO" when aceptada_por_sunat is true, and "NO ACEPTADO" otherwise. The database is
    ''' updated only in the accepted case, and the label always ends up showing the raw reply.
    ''' </summary>
    Public Sub GeneraJSON(NC_ID As Long, Serie As String, Doc As String)
        Try
            Dim Mens As String = ""
            Dim clsBD As New claseBD
            Dim parametros As List(Of SqlParameter)
            Dim resultadoJSON As String

            ' CInt(Doc) throws for a non-numeric number such as "A12"; the caller only checked
            ' that Doc is not empty.
            parametros = New List(Of SqlParameter) From {
                New SqlParameter("@nc_id", SqlDbType.Int) With {.Value = NC_ID},
                New SqlParameter("@Serie", SqlDbType.VarChar) With {.Value = Serie},
                New SqlParameter("@Numero", SqlDbType.Int) With {.Value = CInt(Doc)}
            }

            resultadoJSON = clsBD.EjecutarSP_JSON(
                "sp_NUBEFACT_NC_JSON",
                parametros
            )

            ' VALIDAR JSON VACÍO
            If String.IsNullOrWhiteSpace(resultadoJSON) Then
                LblMensaje.Text = "No se pudo generar el JSON de la Nota de Crédito."
                MsgBox("No se pudo generar el JSON para Nubefact.", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If

            LblMensaje.Text = "Enviando Nota de Crédito a Nubefact..."
            System.Windows.Forms.Application.DoEvents()

            ' Enviar JSON (aquí se espera la respuesta Nubefact)
            Dim respuesta = enviarJson(resultadoJSON)

            ' --- Parsear respuesta ---
            If respuesta.ToLower().Contains("""errors""") Then

                ' This is a plain substring test on the lowercased reply for the quoted key
                ' "errors", so any reply containing that text takes this branch and nothing is
                ' written to the database.
                Mens = "ERROR DE ENVIO"

            Else
                ' Tratar respuesta como JSON con System.Text.Json
                Using jsonDoc = JsonDocument.Parse(respuesta)

                ' A reply that is not JSON, such as the exception text enviarJson returns after a
                ' transport failure, makes JsonDocument.Parse throw, and that lands in the Catch.
                Dim aceptadaNubefact As Boolean = False
                Dim mensajeSunat = ""
                Dim urlPdf As String = ""
                Dim urlXml As String = ""
                Dim urlCdr As String = ""

                ' Extraer campos necesarios
                If jsonDoc.RootElement.TryGetProperty("aceptada_por_sunat", Nothing) Then
                    ' TryGetProperty with Nothing as its out argument only tests whether the field
                    ' is present, and GetProperty then reads it. GetBoolean throws if the field is
                    ' present but is not a JSON boolean.
                    aceptadaNubefact = jsonDoc.RootElement.GetProperty("aceptada_por_sunat").GetBoolean()
                End If

                If jsonDoc.RootElement.TryGetProperty("sunat_description", Nothing) Then
                    mensajeSunat = jsonDoc.RootElement.GetProperty("sunat_description").GetString()
                End If

                If jsonDoc.RootElement.TryGetProperty("enlace_del_pdf", Nothing) Then
                    urlPdf = jsonDoc.RootElement.GetProperty("enlace_del_pdf").GetString()
                End If
                If jsonDoc.RootElement.TryGetProperty("enlace_del_xml", Nothing) Then
                    urlXml = jsonDoc.RootElement.GetProperty("enlace_del_xml").GetString()
                End If
                If jsonDoc.RootElement.TryGetProperty("enlace_del_cdr", Nothing) Then
                    urlCdr = jsonDoc.RootElement.GetProperty("enlace_del_cdr").GetString()
                End If


                ' --- Actualizar BD si fue aceptado ---
                If aceptadaNubefact Then


                    ' Single quotes in each text value are doubled so each literal stays well
                    ' formed; nc_id is appended as a bare number.
                    Dim updateSql = "UPDATE NotaCredito SET nc_estado='ENVIADO', nc_estadoSunat='ACEPTADO', nc_mensajeSunat='" & mensajeSunat.Replace("'", "''") & "', nc_enlacePDF='" & urlPdf.Replace("'", "''") & "', nc_enlaceXML='" & urlXml.Replace("'", "''") & "', nc_enlaceCDR='" & urlCdr.Replace("'", "''") & "' WHERE nc_id=" & NC_ID
                    clsBD.actualizaDato(updateSql)
                    Mens = "ENVIADO"
                    ' Reloading with the current filters makes the row show ENVIADO, which the
                    ' check in EnviarNotaCreditoNubefact reads before the next send.
                    CargarNotasCredito()
                Else

                    Mens = "NO ACEPTADO"
                End If
                End Using

            End If

            ' The raw reply, or the exception text from enviarJson, replaces whatever status text
            ' the label held before.
            LblMensaje.Text = respuesta.ToString

        Catch ex As Exception
            LblMensaje.Text = "Error al generar/enviar NC."
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Does the same POST as enviarJson, but shows a plainer message on a non-success status and
    ''' returns an exception's message without showing it.
    ''' </summary>
    Function enviarJsonAnt(jsonFile As String) As String
        Try
            Using http As New System.Net.Http.HttpClient()
                http.DefaultRequestHeaders.Add("Authorization", "Token " & token)

                Dim content As New StringContent(jsonFile, System.Text.Encoding.UTF8, "application/json")
                Dim response = http.PostAsync(rutaApi, content).Result
                Dim respuesta As String = response.Content.ReadAsStringAsync().Result

                If response.IsSuccessStatusCode Then
                    Return respuesta
                Else
                    MsgBox("ERROR API:" & vbCrLf & response.StatusCode & vbCrLf & respuesta)
                    Return respuesta
                End If
            End Using
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    ''' <summary>
    ''' Posts the JSON to rutaApi with an Authorization header of the form "Token &lt;value&gt;",
    ''' blocking on .Result until the reply arrives. The body is returned for every HTTP status, and
    ''' a non-success status also shows the status code, reason and body. If an exception is thrown,
    ''' its message text is returned instead of JSON.
    ''' </summary>
    Function enviarJson(jsonFile As String) As String
        Try
            ' A new HttpClient is created for each call and disposed when the Using block ends.
            Using http As New HttpClient()
                http.DefaultRequestHeaders.Add("Authorization", "Token " & token)

                Dim content As New StringContent(jsonFile, Encoding.UTF8, "application/json")
                Dim response = http.PostAsync(rutaApi, content).Result
                Dim respuesta As String = response.Content.ReadAsStringAsync().Result

                If response.IsSuccessStatusCode Then
                    Return respuesta
                Else

                    ' MENSAJE MEJORADO, PARA MOSTRAR EXACTAMENTE QUÉ CONTESTÓ NUBEFACT
                    Dim msg As String =
                    "HTTP: " & CInt(response.StatusCode).ToString() & " - " & response.ReasonPhrase &
                    vbCrLf & vbCrLf &
                    "RESPUESTA NUBEFACT:" & vbCrLf &
                    respuesta

                    ' The caller still receives the body after this message, so GeneraJSON parses
                    ' error replies too.
                    MsgBox(msg, MsgBoxStyle.Critical, "Error Nubefact")

                    Return respuesta
                End If

            End Using

        Catch ex As Exception
            ' The returned exception text becomes GeneraJSON's reply, which normally fails JSON
            ' parsing there and raises a second error message.
            MsgBox("Error enviando a Nubefact:" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Error")
            Return ex.Message
        End Try
    End Function


    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        Me.LblMensaje.Text = ""
        ' Shows FrmNotaCredito through its default instance, so repeated clicks while it is open
        ' reuse that instance instead of creating a new one.
        FrmNotaCredito.Show()
    End Sub


End Class
