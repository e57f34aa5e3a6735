Namespace IntegracionVisualBasic3
Public Module NubeFact
    Dim ruta = System.Configuration.ConfigurationManager.AppSettings("PseRuta")
    Dim token = System.Configuration.ConfigurationManager.AppSettings("PseToken")

    Sub Main()
        Dim stRead As New System.IO.StreamReader("TXT_ENVIO.txt")
        Dim jsonEnvio As String = stRead.ReadToEnd
        Dim bytes As Byte() = System.Text.Encoding.Default.GetBytes(jsonEnvio)
        Dim final = System.Text.Encoding.UTF8.GetString(bytes)
        stRead.Dispose()

        Dim jsonRe = sendTxt(ruta, token, final)

        Console.WriteLine(jsonRe)
        ' Waits for a key so the reply stays visible.
        Console.ReadKey()

        Dim cliente As New System.Net.WebClient()
    End Sub

    Function sendTxt(ruta As String, token As String, json As String) As String

        Using wc As New System.Net.WebClient()
            Try

                wc.Headers.Add(System.Net.HttpRequestHeader.ContentType, "text/plain")
                ' The Authorization value is the literal prefix "Token token=" followed by the
                ' token.
                wc.Headers.Add(System.Net.HttpRequestHeader.Authorization, "Token token=" + token)

                Dim responsea = wc.UploadString(ruta, "POST", json)
                Return responsea
            Catch ex As System.Net.WebException
                ' Returns the service's error body instead of throwing, so Main prints failures
                ' like successful replies.
                Return New System.IO.StreamReader(ex.Response.GetResponseStream()).ReadToEnd()
            End Try
        End Using

    End Function

End Module
End Namespace
