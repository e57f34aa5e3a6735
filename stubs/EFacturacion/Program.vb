' Stand-in for the electronic-invoicing web services and the taxpayer lookup that the program calls
' (shared/notes/outside.md §4). One HTTP server on 127.0.0.1 answers, each under the path the code uses:
'   POST /api/v1/<id>                        the PSE / Nubefact-style API, TXT ("clave|valor|") or JSON bodies:
'                                            generar_comprobante, generar_anulacion, consultar_comprobante,
'                                            generar_guia, consultar_guia
'   POST /wsParser_2_1/rest/parserWS         the OSE parser (file sent in base64)
'   POST /wsBackend/clients/<op>             the OSE back end: getPdfQRCode, getHashCode, getPdfURL
'   POST /api/v1/ruc                         the taxpayer (RUC) lookup, from contribuyentes.json
'   GET  /pdf/<serie>-<numero>[.pdf], /xml/..., /cdr/...   the documents the answers link to
' Plain HTTP on the first port (default 8095) and HTTPS on the second (default first + 1) with a
' self-signed certificate, because the parser, the back end and the RUC lookup send only to https.
' Received documents stay in memory; every request and answer is appended to a log file.
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Text.Encodings.Web
Imports System.Text.Json
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports Microsoft.AspNetCore.Builder
Imports Microsoft.AspNetCore.Hosting
Imports Microsoft.AspNetCore.Http
Imports Microsoft.AspNetCore.Server.Kestrel.Core
Imports Microsoft.Extensions.Logging
Imports QRCoder

''' <summary>
''' Main reads the ports, log path, issuer RUC and taxpayer file, sets up the listeners and hands
''' every request to Atender. Atender routes each request by method and path to one handler, then
''' turns that handler's Respuesta, or any exception, into the reply and a log entry. Handlers
''' flatten JSON or TXT bodies into case-insensitive string dictionaries. ErrorPse carries an HTTP
''' status and an error code out of validation into Formatear. Emitted documents are stored in
''' Documentos under tipo|serie-numero, shared across requests and guarded by Bloqueo, where
''' queries, voids, the back end and the links find them.
''' </summary>
Module Programa

    Class Documento
        Public Tipo As String            ' código SUNAT: 01 factura, 03 boleta, 07 NC, 08 ND, 09 guía
        Public Serie As String
        Public Numero As Integer
        Public Campos As Dictionary(Of String, String)
        Public Hash As String
        Public CadenaQR As String
        Public Origen As String
        Public Recibido As DateTime
        Public Anulado As Boolean
        Public Motivo As String = ""
        Public Ticket As String = ""
        ReadOnly Property Id As String
            Get
                Return Serie & "-" & Numero
            End Get
        End Property
    End Class

    Class Respuesta
        Public Estado As Integer = 200
        Public TipoContenido As String = "application/json; charset=utf-8"
        Public Texto As String = ""
        Public Bytes As Byte()
    End Class

    Class ErrorPse
        Inherits Exception
        Public Estado As Integer
        Public Codigo As Integer
        Sub New(estado As Integer, codigo As Integer, mensaje As String)
            MyBase.New(mensaje)
            Me.Estado = estado
            Me.Codigo = codigo
        End Sub
    End Class

    ReadOnly Documentos As New Dictionary(Of String, Documento)
    ReadOnly Contribuyentes As New Dictionary(Of String, List(Of KeyValuePair(Of String, String)))
    ReadOnly Bloqueo As New Object
    ReadOnly OpcionesJson As New JsonSerializerOptions With {.Encoder = JavaScriptEncoder.UnsafeRelaxedJsonEscaping}
    Dim RutaLog As String
    Dim Base As String
    Dim RucEmisor As String

    Sub Main(args As String())
        Dim puerto = CInt(If(args.Length > 0, args(0), If(Environment.GetEnvironmentVariable("EFACT_PORT"), "8095")))
        Dim puertoSsl = CInt(If(args.Length > 1, args(1), If(Environment.GetEnvironmentVariable("EFACT_HTTPS_PORT"), CStr(puerto + 1))))
        RutaLog = Path.GetFullPath(If(Environment.GetEnvironmentVariable("EFACT_LOG"), "efacturacion.log"))
        RucEmisor = If(Environment.GetEnvironmentVariable("EFACT_RUC"), "20000000001")
        Base = "http://127.0.0.1:" & puerto
        CargarContribuyentes(If(Environment.GetEnvironmentVariable("EFACT_CONTRIBUYENTES"), Path.Combine(AppContext.BaseDirectory, "contribuyentes.json")))

        Dim cert As X509Certificate2 = If(puertoSsl > 0, Certificado(), Nothing)
        Dim builder = WebApplication.CreateBuilder(New WebApplicationOptions With {.ContentRootPath = AppContext.BaseDirectory})
        builder.Logging.ClearProviders()
        builder.WebHost.ConfigureKestrel(
            Sub(o)
                o.Listen(IPAddress.Loopback, puerto, Sub(l) l.Protocols = HttpProtocols.Http1)
                If cert IsNot Nothing Then
                    o.Listen(IPAddress.Loopback, puertoSsl,
                             Sub(l)
                                 l.Protocols = HttpProtocols.Http1
                                 l.UseHttps(cert)
                             End Sub)
                End If
            End Sub)
        Dim app = builder.Build()
        RunExtensions.Run(app, AddressOf Atender)
        System.Console.WriteLine("EFacturacion: http://127.0.0.1:" & puerto & If(cert IsNot Nothing, "  https://127.0.0.1:" & puertoSsl, ""))
        System.Console.WriteLine("Log: " & RutaLog)
        System.Console.WriteLine("Contribuyentes: " & Contribuyentes.Count)
        app.Run()
    End Sub

    ' ---------------------------------------------------------------- arranque

    Sub CargarContribuyentes(ruta As String)
        Using doc = JsonDocument.Parse(File.ReadAllText(ruta))
            For Each el In doc.RootElement.EnumerateArray()
                Dim campos As New List(Of KeyValuePair(Of String, String))
                For Each p In el.EnumerateObject()
                    If p.Name <> "ruc" Then campos.Add(New KeyValuePair(Of String, String)(p.Name, p.Value.GetString()))
                Next
                Contribuyentes(el.GetProperty("ruc").GetString()) = campos
            Next
        End Using
        System.Console.WriteLine("Datos de contribuyentes: " & ruta)
    End Sub

    ' Self-signed certificate for 127.0.0.1, made once and kept beside the program (or at EFACT_CERT).
    ' Its subject is unique: Mono finds a trusted certificate by subject, so a new one with the same
    ' subject as one trusted before would fail.
    Function Certificado() As X509Certificate2
        Dim pfx = If(Environment.GetEnvironmentVariable("EFACT_CERT"), Path.Combine(AppContext.BaseDirectory, "efacturacion.pfx"))
        Dim crt = Path.ChangeExtension(pfx, ".crt")
        If Not File.Exists(pfx) Then
            Using rsa = System.Security.Cryptography.RSA.Create(2048)
                Dim req As New CertificateRequest("CN=127.0.0.1, O=EFacturacion stand-in, OU=" & DateTime.Now.ToString("yyyyMMddHHmmssfff"), rsa, HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1)
                Dim san As New SubjectAlternativeNameBuilder()
                san.AddIpAddress(IPAddress.Loopback)
                san.AddDnsName("localhost")
                san.AddDnsName("127.0.0.1")   ' Mono's check matches an IP host against DNS names only
                req.CertificateExtensions.Add(san.Build())
                req.CertificateExtensions.Add(New X509BasicConstraintsExtension(True, False, 0, True))
                req.CertificateExtensions.Add(New X509KeyUsageExtension(X509KeyUsageFlags.DigitalSignature Or X509KeyUsageFlags.KeyEncipherment Or X509KeyUsageFlags.KeyCertSign, False))
                req.CertificateExtensions.Add(New X509EnhancedKeyUsageExtension(New OidCollection From {New Oid("1.3.6.1.5.5.7.3.1")}, False))
                Using nuevo = req.CreateSelfSigned(DateTimeOffset.Now.AddDays(-1), DateTimeOffset.Now.AddYears(10))
                    File.WriteAllBytes(pfx, nuevo.Export(X509ContentType.Pfx))
                    File.WriteAllText(crt, nuevo.ExportCertificatePem())
                End Using
            End Using
        End If
        System.Console.WriteLine("Certificado: " & crt)
        Return X509CertificateLoader.LoadPkcs12FromFile(pfx, Nothing)
    End Function

    ' ---------------------------------------------------------------- despacho

    Async Function Atender(ctx As HttpContext) As Task
        Dim cuerpo As String
        Using sr As New StreamReader(ctx.Request.Body, Encoding.UTF8)
            cuerpo = Await sr.ReadToEndAsync()
        End Using
        Dim ruta = ctx.Request.Path.Value
        Dim r As Respuesta
        Try
            If ctx.Request.Method = "GET" AndAlso Regex.IsMatch(ruta, "^/(pdf|xml|cdr)/") Then
                r = Archivo(ruta)
            ElseIf ctx.Request.Method <> "POST" Then
                r = New Respuesta With {.Estado = 405, .TipoContenido = "text/plain; charset=utf-8", .Texto = "Use POST"}
            ElseIf ruta.Equals("/api/v1/ruc", StringComparison.OrdinalIgnoreCase) Then
                r = AtenderRuc(cuerpo)
            ElseIf Regex.IsMatch(ruta, "^/api/v1/[^/]+$") Then
                r = AtenderPse(ctx, cuerpo)
            ElseIf ruta = "/wsParser_2_1/rest/parserWS" Then
                r = AtenderParser(cuerpo)
            ElseIf ruta.StartsWith("/wsBackend/clients/") Then
                r = AtenderBackend(ruta.Substring("/wsBackend/clients/".Length), cuerpo)
            Else
                r = New Respuesta With {.Estado = 404, .TipoContenido = "text/plain; charset=utf-8", .Texto = "Ruta desconocida: " & ruta}
            End If
        Catch ex As Exception
            r = New Respuesta With {.Estado = 500, .TipoContenido = "text/plain; charset=utf-8", .Texto = ex.ToString()}
        End Try

        Dim salida = If(r.Bytes, Encoding.UTF8.GetBytes(r.Texto))
        Registrar(ctx, cuerpo, r)
        ctx.Response.StatusCode = r.Estado
        ctx.Response.ContentType = r.TipoContenido
        ' Several callers never close their HttpWebResponse. Under Mono such a response keeps its
        ' connection taken when the body is sized by Content-Length, and after two of them the next
        ' request to this host waits until it times out. A chunked body on a connection that is then
        ' closed frees it once read to the end, so no Content-Length is set here.
        ctx.Response.Headers.Connection = "close"
        Await ctx.Response.Body.WriteAsync(salida, 0, salida.Length)
    End Function

    Sub Registrar(ctx As HttpContext, cuerpo As String, r As Respuesta)
        Dim sb As New StringBuilder()
        sb.AppendLine("==== " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & " " & ctx.Request.Method & " " & ctx.Request.Scheme & "://" & ctx.Request.Host.Value & ctx.Request.Path.Value)
        sb.AppendLine("Content-Type: " & ctx.Request.ContentType & "  Authorization: " & ctx.Request.Headers.Authorization.ToString())
        If cuerpo <> "" Then sb.AppendLine(cuerpo)
        sb.AppendLine("---- " & r.Estado & " " & r.TipoContenido)
        sb.AppendLine(If(r.Bytes IsNot Nothing, "(" & r.Bytes.Length & " bytes)", r.Texto))
        SyncLock Bloqueo
            File.AppendAllText(RutaLog, sb.ToString())
        End SyncLock
    End Sub

    ' ---------------------------------------------------------------- PSE / Nubefact-style API

    Function AtenderPse(ctx As HttpContext, cuerpo As String) As Respuesta
        Dim esJson = If(ctx.Request.ContentType, "").Contains("json") OrElse cuerpo.TrimStart().StartsWith("{")
        Dim operacion = ""
        Try
            Dim aut = ctx.Request.Headers.Authorization.ToString().Trim()
            aut = Regex.Replace(aut, "^(Token|Bearer)\s*", "", RegexOptions.IgnoreCase)
            aut = Regex.Replace(aut, "^token=", "", RegexOptions.IgnoreCase).Trim()
            ' Any non-empty token passes here, whatever the id in the path, unlike the real
            ' service, which rejects a token not issued for that account.
            If aut = "" Then Throw New ErrorPse(401, 10, "No se envio el token de autorizacion o no es valido")
            If cuerpo.Trim() = "" Then Throw New ErrorPse(400, 20, "El archivo enviado esta vacio")

            Dim campos As Dictionary(Of String, String) = Nothing
            Dim items As List(Of Dictionary(Of String, String)) = Nothing
            If esJson Then LeerJson(cuerpo, campos, items) Else LeerTxt(cuerpo, campos, items)
            operacion = Valor(campos, "operacion").ToLowerInvariant()

            Dim pares As List(Of KeyValuePair(Of String, Object))
            Select Case operacion
                Case "generar_comprobante", "generar_guia"
                    Dim doc = Validar(operacion, campos, items)
                    doc.Hash = Hash(Encoding.UTF8.GetBytes(cuerpo))
                    doc.CadenaQR = String.Join("|", RucEmisor, doc.Tipo, doc.Serie, doc.Numero, Valor(campos, "total_igv"), Valor(campos, "total"),
                                               Valor(campos, "fecha_de_emision"), Valor(campos, "cliente_tipo_de_documento"), Valor(campos, "cliente_numero_de_documento"), doc.Hash) & "|"
                    doc.Origen = "PSE"
                    Guardar(doc)
                    pares = ParesDocumento(doc)
                Case "consultar_comprobante", "consultar_guia"
                    pares = ParesDocumento(Buscar(campos, operacion = "consultar_guia"))
                Case "generar_anulacion"
                    Dim doc = Buscar(campos, False)
                    If Valor(campos, "motivo") = "" Then Throw New ErrorPse(400, 20, "El campo motivo es obligatorio")
                    SyncLock Bloqueo
                        If doc.Anulado Then Throw New ErrorPse(400, 23, "El documento " & doc.Id & " ya fue anulado")
                        doc.Anulado = True
                        doc.Motivo = Valor(campos, "motivo")
                        doc.Ticket = DateTime.Now.ToString("yyyyMMddHHmmssfff")
                    End SyncLock
                    pares = New List(Of KeyValuePair(Of String, Object)) From {
                        Par("numero", doc.Numero), Par("enlace", Base & "/pdf/" & doc.Id),
                        Par("sunat_ticket_numero", doc.Ticket), Par("aceptada_por_sunat", True),
                        Par("sunat_description", "La Comunicacion de baja del documento " & doc.Id & ", ha sido aceptada"),
                        Par("sunat_note", ""), Par("sunat_responsecode", "0"), Par("sunat_soap_error", ""),
                        Par("enlace_del_pdf", Base & "/pdf/" & doc.Id & ".pdf"), Par("enlace_del_xml", Base & "/xml/" & doc.Id & ".xml"),
                        Par("enlace_del_cdr", Base & "/cdr/" & doc.Id & ".xml")}
                Case ""
                    Throw New ErrorPse(400, 20, "El campo operacion es obligatorio")
                Case Else
                    Throw New ErrorPse(400, 20, "La operacion " & operacion & " no existe")
            End Select
            ' The emission's TXT reply ends its lines with LF (the code cuts the QR text out with a CRLF
            ' strip that must leave one character before codigo_hash); the query's TXT reply ends them
            ' with CRLF (the code cuts the link out after stripping them).
            Return Formatear(200, pares, esJson, If(operacion.StartsWith("consultar"), vbCrLf, vbLf))
        Catch ex As ErrorPse
            Dim pares As New List(Of KeyValuePair(Of String, Object)) From {Par("errors", ex.Message), Par("codigo", ex.Codigo)}
            Return Formatear(ex.Estado, pares, esJson, vbLf)
        End Try
    End Function

    Sub LeerJson(cuerpo As String, ByRef campos As Dictionary(Of String, String), ByRef items As List(Of Dictionary(Of String, String)))
        Try
            Using doc = JsonDocument.Parse(cuerpo)
                If doc.RootElement.ValueKind <> JsonValueKind.Object Then Throw New ErrorPse(400, 20, "Se esperaba un objeto JSON")
                campos = Plano(doc.RootElement)
                items = New List(Of Dictionary(Of String, String))
                Dim lista As JsonElement
                If doc.RootElement.TryGetProperty("items", lista) AndAlso lista.ValueKind = JsonValueKind.Array Then
                    For Each it In lista.EnumerateArray()
                        If it.ValueKind = JsonValueKind.Object Then items.Add(Plano(it))
                    Next
                End If
            End Using
        Catch ex As JsonException
            Throw New ErrorPse(400, 20, "El JSON enviado no es valido: " & ex.Message)
        End Try
    End Sub

    Function Plano(el As JsonElement) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each p In el.EnumerateObject()
            Select Case p.Value.ValueKind
                Case JsonValueKind.String : d(p.Name) = p.Value.GetString()
                Case JsonValueKind.Number, JsonValueKind.True, JsonValueKind.False : d(p.Name) = p.Value.GetRawText()
            End Select
        Next
        Return d
    End Function

    ' "clave|valor|" lines; a line with more cells is an item (item|unidad|codigo|descripcion|cantidad|...).
    Sub LeerTxt(cuerpo As String, ByRef campos As Dictionary(Of String, String), ByRef items As List(Of Dictionary(Of String, String)))
        Dim nombres = {"item", "unidad_de_medida", "codigo", "descripcion", "cantidad", "valor_unitario", "precio_unitario", "descuento",
                       "subtotal", "tipo_de_igv", "igv", "total", "anticipo_regularizacion", "anticipo_documento_serie",
                       "anticipo_documento_numero", "codigo_producto_sunat"}
        campos = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        items = New List(Of Dictionary(Of String, String))
        For Each linea In cuerpo.Replace(vbCr, "").Split(ChrW(10))
            If linea.Trim() = "" Then Continue For
            Dim c = linea.Split("|"c)
            If c.Length > 3 OrElse c(0).Trim().Equals("item", StringComparison.OrdinalIgnoreCase) Then
                Dim it As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For i = 0 To Math.Min(c.Length, nombres.Length) - 1
                    it(nombres(i)) = c(i).Trim()
                Next
                items.Add(it)
            Else
                campos(c(0).Trim()) = If(c.Length > 1, c(1).Trim(), "")
            End If
        Next
    End Sub

    Function Valor(d As Dictionary(Of String, String), clave As String) As String
        Dim v As String = Nothing
        Return If(d.TryGetValue(clave, v) AndAlso v IsNot Nothing, v.Trim(), "")
    End Function

    Function Requerir(d As Dictionary(Of String, String), ParamArray claves As String()) As String
        For Each k In claves
            If Valor(d, k) = "" Then Throw New ErrorPse(400, 20, "El campo " & k & " es obligatorio")
        Next
        Return Valor(d, claves(0))
    End Function

    Function Numerico(d As Dictionary(Of String, String), clave As String) As Decimal
        Dim n As Decimal
        If Not Decimal.TryParse(Valor(d, clave), Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, n) Then
            Throw New ErrorPse(400, 20, "El campo " & clave & " no es un numero valido: '" & Valor(d, clave) & "'")
        End If
        Return n
    End Function

    ' Nubefact's tipo_de_comprobante (1 factura, 2 boleta, 3 NC, 4 ND, 7/8 guía) → SUNAT's code.
    Function CodigoTipo(d As Dictionary(Of String, String)) As String
        Select Case Requerir(d, "tipo_de_comprobante").TrimStart("0"c)
            Case "1" : Return "01"
            Case "2" : Return "03"
            Case "3" : Return "07"
            Case "4" : Return "08"
            Case "7" : Return "09"
            Case "8" : Return "31"
        End Select
        Throw New ErrorPse(400, 20, "El campo tipo_de_comprobante no es valido: " & Valor(d, "tipo_de_comprobante"))
    End Function

    Function SerieNumero(d As Dictionary(Of String, String), doc As Documento) As Documento
        doc.Serie = Requerir(d, "serie").ToUpperInvariant()
        If Not Regex.IsMatch(doc.Serie, "^[A-Z0-9]{4}$") Then Throw New ErrorPse(400, 20, "La serie debe tener 4 caracteres: " & doc.Serie)
        If Not Integer.TryParse(Requerir(d, "numero"), doc.Numero) OrElse doc.Numero <= 0 Then
            Throw New ErrorPse(400, 20, "El campo numero no es valido: " & Valor(d, "numero"))
        End If
        Return doc
    End Function

    Function Validar(operacion As String, d As Dictionary(Of String, String), items As List(Of Dictionary(Of String, String))) As Documento
        Dim doc = SerieNumero(d, New Documento With {.Tipo = CodigoTipo(d), .Campos = d, .Recibido = DateTime.Now})
        Dim esGuia = operacion = "generar_guia"
        If esGuia <> (doc.Tipo = "09" OrElse doc.Tipo = "31") Then Throw New ErrorPse(400, 20, "El tipo_de_comprobante no corresponde a la operacion " & operacion)
        Requerir(d, "cliente_tipo_de_documento", "cliente_numero_de_documento", "cliente_denominacion", "fecha_de_emision")
        If esGuia Then
            Requerir(d, "fecha_de_inicio_de_traslado", "punto_de_partida_direccion", "punto_de_llegada_direccion")
        Else
            Requerir(d, "moneda", "total")
            If Numerico(d, "total") < 0 Then Throw New ErrorPse(400, 20, "El campo total no puede ser negativo")
            Dim letra = doc.Serie.Substring(0, 1)
            If (doc.Tipo = "01" AndAlso letra <> "F") OrElse (doc.Tipo = "03" AndAlso letra <> "B") OrElse (letra <> "F" AndAlso letra <> "B") Then
                Throw New ErrorPse(400, 20, "La serie " & doc.Serie & " no corresponde al tipo de comprobante")
            End If
            If doc.Tipo = "01" AndAlso (Valor(d, "cliente_tipo_de_documento") <> "6" OrElse Not Regex.IsMatch(Valor(d, "cliente_numero_de_documento"), "^\d{11}$")) Then
                Throw New ErrorPse(400, 20, "Una factura requiere cliente_tipo_de_documento 6 y un RUC de 11 digitos")
            End If
            If doc.Tipo = "07" OrElse doc.Tipo = "08" Then
                Requerir(d, "documento_que_se_modifica_tipo", "documento_que_se_modifica_serie", "documento_que_se_modifica_numero")
                Requerir(d, If(doc.Tipo = "07", "tipo_de_nota_de_credito", "tipo_de_nota_de_debito"))
            End If
        End If
        If items.Count = 0 Then Throw New ErrorPse(400, 20, "El documento no tiene items")
        For i = 0 To items.Count - 1
            If Valor(items(i), "descripcion") = "" Then Throw New ErrorPse(400, 20, "El item " & (i + 1) & " no tiene descripcion")
            If Numerico(items(i), "cantidad") <= 0 Then Throw New ErrorPse(400, 20, "El item " & (i + 1) & " tiene cantidad no valida")
        Next
        Return doc
    End Function

    Sub Guardar(doc As Documento)
        SyncLock Bloqueo
            Documentos(doc.Tipo & "|" & doc.Id) = doc
        End SyncLock
    End Sub

    Function Buscar(d As Dictionary(Of String, String), esGuia As Boolean) As Documento
        Dim clave = SerieNumero(d, New Documento With {.Tipo = CodigoTipo(d)})
        If esGuia <> (clave.Tipo = "09" OrElse clave.Tipo = "31") Then Throw New ErrorPse(400, 20, "El tipo_de_comprobante no corresponde a la operacion")
        Dim doc As Documento = Nothing
        SyncLock Bloqueo
            If Not Documentos.TryGetValue(clave.Tipo & "|" & clave.Id, doc) Then
                Throw New ErrorPse(404, 24, "El documento " & clave.Tipo & " " & clave.Id & " no existe o no fue enviado")
            End If
        End SyncLock
        Return doc
    End Function

    ' Order matters: "enlace" comes first and before "aceptada_por_sunat", and cadena_para_codigo_qr
    ' is followed by codigo_hash, because the code cuts fields out by those positions.
    Function ParesDocumento(doc As Documento) As List(Of KeyValuePair(Of String, Object))
        Dim nombre = NombreTipo(doc.Tipo) & " numero " & doc.Id
        Return New List(Of KeyValuePair(Of String, Object)) From {
            Par("tipo_de_comprobante", TipoNubefact(doc.Tipo)), Par("serie", doc.Serie), Par("numero", doc.Numero),
            Par("enlace", Base & "/pdf/" & doc.Id), Par("aceptada_por_sunat", True),
            Par("sunat_description", If(doc.Anulado, "La " & nombre & " fue dada de baja: " & doc.Motivo, "La " & nombre & ", ha sido aceptada")),
            Par("sunat_note", ""), Par("sunat_responsecode", "0"), Par("sunat_soap_error", ""), Par("anulado", doc.Anulado),
            Par("cadena_para_codigo_qr", doc.CadenaQR), Par("codigo_hash", doc.Hash),
            Par("enlace_del_pdf", Base & "/pdf/" & doc.Id & ".pdf"), Par("enlace_del_xml", Base & "/xml/" & doc.Id & ".xml"),
            Par("enlace_del_cdr", Base & "/cdr/" & doc.Id & ".xml")}
    End Function

    Function NombreTipo(tipo As String) As String
        Select Case tipo
            Case "01" : Return "Factura"
            Case "03" : Return "Boleta de Venta"
            Case "07" : Return "Nota de Credito"
            Case "08" : Return "Nota de Debito"
            Case Else : Return "Guia de Remision"
        End Select
    End Function

    Function TipoNubefact(tipo As String) As Integer
        Return Array.IndexOf({"", "01", "03", "07", "08", "", "", "09", "31"}, tipo)
    End Function

    ' ---------------------------------------------------------------- OSE parser and back end

    Function AtenderParser(cuerpo As String) As Respuesta
        Dim d As Dictionary(Of String, String) = Nothing
        Dim cred As Dictionary(Of String, String) = Nothing
        If Not LeerObjeto(cuerpo, "customer", d, cred) Then Return Json(400, Par("responseCode", "99"), Par("responseContent", "El JSON enviado no es valido"))
        ' Any non-empty username and password pass here, and the same holds in AtenderBackend,
        ' unlike the real OSE, which checks them against the account.
        If Valor(cred, "username") = "" OrElse Valor(cred, "password") = "" Then
            Return Json(401, Par("responseCode", "401"), Par("responseContent", "Usuario o clave no enviados"))
        End If
        Dim nombre = Valor(d, "fileName")
        Dim m = Regex.Match(nombre, "^(\d{11})-(01|03|07|08)-([A-Za-z0-9]{4})-(\d{1,8})\.json$")
        If Not m.Success Then Return Json(200, Par("responseCode", "98"), Par("responseContent", "Nombre de archivo no valido: '" & nombre & "' (se espera RUC-TIPO-SERIE-NUMERO.json)"))
        Dim bytes As Byte()
        Try
            bytes = Convert.FromBase64String(Valor(d, "fileContent"))
        Catch ex As FormatException
            Return Json(200, Par("responseCode", "97"), Par("responseContent", "fileContent no es base64 valido"))
        End Try
        Dim lineas = Encoding.UTF8.GetString(bytes).Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        If lineas.Length = 0 Then Return Json(200, Par("responseCode", "97"), Par("responseContent", "El archivo " & nombre & " esta vacio"))

        Dim doc As New Documento With {.Tipo = m.Groups(2).Value, .Serie = m.Groups(3).Value.ToUpperInvariant(), .Numero = CInt(m.Groups(4).Value),
                                       .Campos = New Dictionary(Of String, String) From {{"archivo", nombre}, {"lineas", CStr(lineas.Length)}},
                                       .Hash = Hash(bytes), .Origen = "OSE", .Recibido = DateTime.Now}
        doc.CadenaQR = String.Join("|", m.Groups(1).Value, doc.Tipo, doc.Serie, doc.Numero, doc.Recibido.ToString("yyyy-MM-dd"), doc.Hash) & "|"
        Guardar(doc)
        Return Json(200, Par("responseCode", "0"), Par("responseContent", "El comprobante " & nombre.Substring(0, nombre.Length - 5) & " ha sido aceptado (" & lineas.Length & " lineas)"))
    End Function

    Function AtenderBackend(op As String, cuerpo As String) As Respuesta
        Dim d As Dictionary(Of String, String) = Nothing
        Dim cred As Dictionary(Of String, String) = Nothing
        If Not LeerObjeto(cuerpo, "user", d, cred) Then Return Json(400, Par("codigo", "99"), Par("mensaje", "El JSON enviado no es valido"))
        If Valor(cred, "username") = "" OrElse Valor(cred, "password") = "" Then Return Json(401, Par("codigo", "401"), Par("mensaje", "Usuario o clave no enviados"))
        If op <> "getPdfQRCode" AndAlso op <> "getHashCode" AndAlso op <> "getPdfURL" Then Return Json(404, Par("codigo", "404"), Par("mensaje", "Operacion desconocida: " & op))
        Dim numero As Integer
        Dim tipo = Valor(d, "codCPE").PadLeft(2, "0"c)
        Dim serie = Valor(d, "numSerieCPE").ToUpperInvariant()
        If serie = "" OrElse Not Integer.TryParse(Valor(d, "numCPE"), numero) Then Return Json(200, Par("codigo", "1"), Par("mensaje", "Faltan codCPE, numSerieCPE o numCPE"))
        Dim doc As Documento = Nothing
        SyncLock Bloqueo
            Documentos.TryGetValue(tipo & "|" & serie & "-" & numero, doc)
        End SyncLock
        If doc Is Nothing Then Return Json(200, Par("codigo", "2"), Par("mensaje", "El comprobante " & tipo & "-" & serie & "-" & numero & " no existe"))
        Select Case op
            Case "getPdfQRCode"
                Using datos = New QRCodeGenerator().CreateQrCode(doc.CadenaQR, QRCodeGenerator.ECCLevel.Q)
                    Dim png = New PngByteQRCode(datos).GetGraphic(4)
                    Return Json(200, Par("codigo", "0"), Par("mensaje", "OK"), Par("pdfQRCode", Convert.ToBase64String(png)))
                End Using
            Case "getHashCode"
                Return Json(200, Par("codigo", "0"), Par("mensaje", "OK"), Par("hashCode", doc.Hash))
            Case Else
                Return Json(200, Par("codigo", "0"), Par("mensaje", "OK"), Par("pdfURL", Base & "/pdf/" & doc.Id & ".pdf"))
        End Select
    End Function

    ' Reads a JSON object and the credentials object inside it (customer / user).
    Function LeerObjeto(cuerpo As String, nombreCred As String, ByRef d As Dictionary(Of String, String), ByRef cred As Dictionary(Of String, String)) As Boolean
        Try
            Using doc = JsonDocument.Parse(cuerpo)
                If doc.RootElement.ValueKind <> JsonValueKind.Object Then Return False
                d = Plano(doc.RootElement)
                Dim c As JsonElement
                cred = If(doc.RootElement.TryGetProperty(nombreCred, c) AndAlso c.ValueKind = JsonValueKind.Object, Plano(c),
                          New Dictionary(Of String, String))
                Return True
            End Using
        Catch ex As JsonException
            Return False
        End Try
    End Function

    ' ---------------------------------------------------------------- RUC lookup

    Function AtenderRuc(cuerpo As String) As Respuesta
        Dim d As Dictionary(Of String, String) = Nothing
        Dim sinUso As Dictionary(Of String, String) = Nothing
        If Not LeerObjeto(cuerpo, "-", d, sinUso) Then Return Json(400, Par("success", False), Par("message", "El JSON enviado no es valido"))
        If Valor(d, "token") = "" Then Return Json(401, Par("success", False), Par("message", "Token no enviado o no valido"))
        Dim ruc = Valor(d, "ruc")
        If Not Regex.IsMatch(ruc, "^(\d{8}|\d{11})$") Then Return Json(200, Par("success", False), Par("message", "El numero de RUC no es valido: '" & ruc & "'"))
        Dim campos As List(Of KeyValuePair(Of String, String)) = Nothing
        If Not Contribuyentes.TryGetValue(ruc, campos) Then Return Json(200, Par("success", False), Par("message", "No se encontro el RUC " & ruc))
        Dim pares As New List(Of KeyValuePair(Of String, Object)) From {Par("success", True), Par("ruc", ruc)}
        For Each c In campos
            pares.Add(Par(c.Key, c.Value))
        Next
        Return Json(200, pares.ToArray())
    End Function

    ' ---------------------------------------------------------------- documents served by link

    Function Archivo(ruta As String) As Respuesta
        Dim m = Regex.Match(ruta, "^/(pdf|xml|cdr)/([A-Za-z0-9]{4})-(\d+)(\.pdf|\.xml)?$")
        Dim doc As Documento = Nothing
        If m.Success Then
            SyncLock Bloqueo
                doc = Documentos.Values.FirstOrDefault(Function(x) x.Serie = m.Groups(2).Value.ToUpperInvariant() AndAlso x.Numero = CInt(m.Groups(3).Value))
            End SyncLock
        End If
        If doc Is Nothing Then Return New Respuesta With {.Estado = 404, .TipoContenido = "text/plain; charset=utf-8", .Texto = "Documento no encontrado: " & ruta}
        Dim lineas As New List(Of String) From {
            NombreTipo(doc.Tipo).ToUpperInvariant() & " ELECTRONICA " & doc.Id & If(doc.Anulado, "  (ANULADA: " & doc.Motivo & ")", ""),
            "Emisor RUC: " & RucEmisor, "Recibido: " & doc.Recibido.ToString("dd/MM/yyyy HH:mm:ss") & " via " & doc.Origen}
        For Each c In doc.Campos
            If c.Value <> "" AndAlso c.Key <> "operacion" Then lineas.Add(c.Key & ": " & c.Value)
        Next
        lineas.Add("Hash: " & doc.Hash)
        lineas.Add("QR: " & doc.CadenaQR)
        Select Case m.Groups(1).Value
            Case "pdf"
                ' The PDF is a plain listing of the stored fields, not the formatted printed
                ' document the real service links to.
                Return New Respuesta With {.TipoContenido = "application/pdf", .Bytes = Pdf(lineas)}
            Case "xml"
                Dim x = New XElement("Comprobante", New XAttribute("tipo", doc.Tipo), New XAttribute("serie", doc.Serie), New XAttribute("numero", doc.Numero),
                                     New XElement("DigestValue", doc.Hash), doc.Campos.Select(Function(c) New XElement("Campo", New XAttribute("nombre", c.Key), c.Value)))
                Return New Respuesta With {.TipoContenido = "application/xml; charset=utf-8", .Texto = x.ToString()}
            Case Else
                Dim x = New XElement("ApplicationResponse", New XElement("ResponseCode", "0"), New XElement("ReferenceID", doc.Id),
                                     New XElement("Description", "La " & NombreTipo(doc.Tipo) & " numero " & doc.Id & ", ha sido aceptada"))
                Return New Respuesta With {.TipoContenido = "application/xml; charset=utf-8", .Texto = x.ToString()}
        End Select
    End Function

    ' A one-page PDF with one line of Helvetica text per entry.
    Function Pdf(lineas As List(Of String)) As Byte()
        Dim latin1 = Encoding.Latin1
        Dim contenido As New StringBuilder("BT /F1 9 Tf 40 800 Td 13 TL" & vbLf)
        For Each l In lineas
            Dim t = If(l.Length > 110, l.Substring(0, 110), l).Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")
            contenido.Append("(" & t & ") Tj T*" & vbLf)
        Next
        contenido.Append("ET")
        Dim objetos = {"<< /Type /Catalog /Pages 2 0 R >>",
                       "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                       "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>",
                       "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>",
                       "<< /Length " & latin1.GetByteCount(contenido.ToString()) & " >>" & vbLf & "stream" & vbLf & contenido.ToString() & vbLf & "endstream"}
        Dim sb As New StringBuilder("%PDF-1.4" & vbLf)
        Dim posiciones As New List(Of Integer)
        For i = 0 To objetos.Length - 1
            posiciones.Add(latin1.GetByteCount(sb.ToString()))
            sb.Append((i + 1) & " 0 obj" & vbLf & objetos(i) & vbLf & "endobj" & vbLf)
        Next
        Dim xref = latin1.GetByteCount(sb.ToString())
        sb.Append("xref" & vbLf & "0 " & (objetos.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each p In posiciones
            sb.Append(p.ToString("D10") & " 00000 n " & vbLf)
        Next
        sb.Append("trailer << /Size " & (objetos.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Return latin1.GetBytes(sb.ToString())
    End Function

    ' ---------------------------------------------------------------- helpers

    Function Hash(bytes As Byte()) As String
        Return Convert.ToBase64String(SHA1.HashData(bytes))
    End Function

    Function Par(clave As String, valor As Object) As KeyValuePair(Of String, Object)
        Return New KeyValuePair(Of String, Object)(clave, valor)
    End Function

    Function Json(estado As Integer, ParamArray pares As KeyValuePair(Of String, Object)()) As Respuesta
        Return Formatear(estado, pares.ToList(), True, vbLf)
    End Function

    ' JSON on one line with ", " and ": " between parts (the code cuts the guide's link out by those
    ' separators), or TXT "clave|valor|" lines.
    Function Formatear(estado As Integer, pares As List(Of KeyValuePair(Of String, Object)), comoJson As Boolean, salto As String) As Respuesta
        If comoJson Then
            Dim partes = pares.Select(Function(p) JsonSerializer.Serialize(p.Key, OpcionesJson) & ": " & JsonSerializer.Serialize(p.Value, p.Value.GetType(), OpcionesJson))
            Return New Respuesta With {.Estado = estado, .Texto = "{" & String.Join(", ", partes) & "}"}
        End If
        Dim lineas = pares.Select(Function(p) p.Key & "|" & If(TypeOf p.Value Is Boolean, p.Value.ToString().ToLowerInvariant(), p.Value.ToString()) & "|")
        Return New Respuesta With {.Estado = estado, .TipoContenido = "text/plain; charset=utf-8", .Texto = String.Join(salto, lineas) & salto}
    End Function

End Module
