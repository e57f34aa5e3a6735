Imports System.Data.SqlClient
Imports System.Net
Imports Newtonsoft.Json

''' <summary>
''' Sends the remission guide txtserie-txtNumero (set by FRMGuiaDeRemision) to the PSE as a
''' "generar_guia" JSON built from GuiaRT: the guide and its sale's client from spGuia_DatosEnvio,
''' the lines from sp_guia_verdatos. The PSE's answer is shown in lblmensaje.
''' </summary>
Public Class FrmEnviarGuias_GRT
    Dim cls As New clsBd
    ''' <summary>
    ''' The endpoint and token come from application settings and are read once, when the form is
    ''' created.
    ''' </summary>
    Dim ruta As String = My.Settings.PseRuta
    Dim token As String = My.Settings.PseToken

    Private Sub btnenviar_Click(sender As Object, e As EventArgs) Handles btnenviar.Click
        ' Serie and number are trimmed before the lookup, and only the first returned row is used.
        Dim dt As DataTable = cls.LlenarDT2("spGuia_DatosEnvio", New List(Of SqlParameter) From {
            New SqlParameter("@serie", txtserie.Text.Trim()),
            New SqlParameter("@numero", txtNumero.Text.Trim())})
        If dt.Rows.Count = 0 Then
            MsgBox("La guia " & txtserie.Text & "-" & txtNumero.Text & " no existe", MsgBoxStyle.Critical, "E R R O R")
            Exit Sub
        End If
        Dim r As DataRow = dt.Rows(0)
        ' A RUC field of exactly 11 characters gives document type 6, and any other length gives
        ' 1; an 8-digit number, for example, gives 1. The same code is sent again as the
        ' recipient's type.
        Dim tipoDocCliente As Integer = If(Len(r("RucCliente").ToString) = 11, 6, 1)

        ' The number goes through Val and then CInt, so text such as "12a" sends 12 and
        ' non-numeric text sends 0. Both dates are sent as day-month-year text, not as date
        ' values.
        Dim guia As New GuiaRT With {
            .operacion = "generar_guia",
            .tipo_de_comprobante = 7,
            .serie = txtserie.Text.Trim(),
            .numero = CInt(Val(txtNumero.Text)),
            .cliente_tipo_de_documento = tipoDocCliente,
            .cliente_numero_de_documento = r("RucCliente").ToString,
            .cliente_denominacion = r("Cliente").ToString,
            .cliente_direccion = r("DireccionCliente").ToString,
            .cliente_email = "", .cliente_email_1 = "", .cliente_email_2 = "",
            .fecha_de_emision = Format(r("Guia_fechaemision"), "dd-MM-yyyy"),
            .observaciones = r("Observacion").ToString,
            .peso_bruto_total = CDbl(r("PesoTotal")),
            .peso_bruto_unidad_de_medida = "KGM",
            .fecha_de_inicio_de_traslado = Format(r("Guia_fechatraslado"), "dd-MM-yyyy"),
            .transportista_placa_numero = r("Placa").ToString,
            .conductor_documento_tipo = r("TipoDocCond").ToString,
            .conductor_documento_numero = r("NroDocCond").ToString,
            .conductor_nombre = r("NombreCond").ToString,
            .conductor_apellidos = r("ApellidosCond").ToString,
            .conductor_numero_licencia = r("Licencia").ToString,
            .destinatario_documento_tipo = CStr(tipoDocCliente),
            .destinatario_documento_numero = r("RucCliente").ToString,
            .destinatario_denominacion = r("Cliente").ToString,
            .punto_de_partida_ubigeo = r("UbigeoPartida").ToString,
            .punto_de_partida_direccion = r("Partida").ToString,
            .punto_de_partida_codigo_establecimiento_sunat = codEstab,
            .punto_de_llegada_ubigeo = r("UbigeoLlegada").ToString,
            .punto_de_llegada_direccion = r("Llegada").ToString,
            .punto_de_llegada_codigo_establecimiento_sunat = "0000",
            .enviar_automaticamente_al_cliente = "false",
            .formato_de_pdf = ""}

        Dim lineas As New DataSet1.sp_guia_verdatosDataTable
        Dim adaptador As New DataSet1TableAdapters.sp_guia_verdatosTableAdapter
        ' Lines are fetched by the sale id in Guia_ven_id, not by the guide's serie and number.
        adaptador.Fill(lineas, CInt(r("Guia_ven_id")))
        For Each l As DataRow In lineas.Rows
            ' CInt rounds fractional quantities to even, so 2.5 is sent as 2 and 3.5 as 4.
            guia.items.Add(New Detalles With {.unidad_de_medida = "NIU", .codigo = "", .descripcion = l("Articulo").ToString, .cantidad = CInt(l("Cantidad"))})
        Next

        Using client As New WebClient()
            ' UTF-8 keeps accented names and addresses intact in the JSON body.
            client.Encoding = System.Text.Encoding.UTF8
            client.Headers.Add(HttpRequestHeader.ContentType, "application/json")
            client.Headers.Add(HttpRequestHeader.Authorization, "Token token=" & token)
            Try
                ' UploadString posts the serialized guide and returns the response body as text,
                ' which is shown unchanged.
                lblmensaje.Text = client.UploadString(ruta, "POST", JsonConvert.SerializeObject(guia))
            Catch ex As WebException
                ' An HTTP error status still carries the server's body, which is read and shown;
                ' when there is no response, as on a connection failure, only the exception
                ' message is shown.
                If ex.Response IsNot Nothing Then
                    lblmensaje.Text = New IO.StreamReader(ex.Response.GetResponseStream()).ReadToEnd()
                Else
                    lblmensaje.Text = ex.Message
                End If
            End Try
        End Using
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub
End Class
