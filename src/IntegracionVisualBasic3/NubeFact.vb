' Reads a JSON text from TXT_ENVIO.txt, posts it to the URL in the PseRuta app setting with the
' PseToken setting as credentials, and prints the reply to the console. Main hands the file text
' and both module-level settings to sendTxt, which returns either the service's reply or error
' text.
Namespace IntegracionVisualBasic3
Public Module NubeFact
    Dim ruta = System.Configuration.ConfigurationManager.AppSettings("PseRuta")
    Dim token = System.Configuration.ConfigurationManager.AppSettings("PseToken")

    Sub Main()
        Dim stRead As New System.IO.StreamReader("TXT_ENVIO.txt")
        Dim jsonEnvio As String = stRead.ReadToEnd
        Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(jsonEnvio)
        Dim final = System.Text.Encoding.UTF8.GetString(bytes)
        stRead.Dispose()

        Dim jsonRe = sendTxt(ruta, token, final)

        Console.WriteLine(jsonRe)
        ' Waits for a key press so the printed reply stays visible before the console closes.
        Console.ReadKey()

        Dim cliente As New System.Net.WebClient()
    End Sub

    Function sendTxt(ruta As String, token As String, json As String) As String

        Using wc As New System.Net.WebClient()
            Try

                wc.Headers.Add(System.Net.HttpRequestHeader.ContentType, "text/plain")
                ' The header value takes the form "Token token=" followed by the configured token.
                wc.Headers.Add(System.Net.HttpRequestHeader.Authorization, "Token token=" + token)

                ' UploadString blocks until the reply arrives and raises WebException for error
                ' status codes, which the Catch below turns into returned text.
                Dim responsea = wc.UploadString(ruta, "POST", json)
                Return responsea
            Catch ex As System.Net.WebException
                ' Returns the service's error body, or the error message when there is no reply,
                ' instead of throwing, so Main prints failures like successful replies.
                If ex.Response Is Nothing Then Return ex.Message
                Using resp As System.Net.WebResponse = ex.Response
                    Using reader As New System.IO.StreamReader(resp.GetResponseStream())
                        Return reader.ReadToEnd()
                    End Using
                End Using
            End Try
        End Using

    End Function

End Module
End Namespace
