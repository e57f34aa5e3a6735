Imports System.Configuration
Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices

''' <summary>
''' Runs the program's own forms as the program joins them: settings from src/App.config, the
''' terminal file the login reads, and MsgBoxes closed from a timer with their text kept.
''' </summary>
Friend Module Programa
    Private preparado As Boolean
    Public Const RutaConfig As String = "D:\Sistema\MELDETRO\Config.txt"
    Public Const LogEFacturacion As String = "/tmp/efacturacion.log"

    ''' <summary>Settings and terminal file once; then the connection the login's "Local" sets.</summary>
    Sub Preparar()
        If Not preparado Then
            preparado = True
            ' Mono's settings provider reads the .config of the entry program, here the test runner, so
            ' the settings of src/App.config, which this assembly's .config holds, are handed on.
            For Each nombre As String In {"BDASYSACConnectionString", "BDQUANELIAConnectionString"}
                PrineRa.My.MySettings.Default(nombre) = ConfigurationManager.ConnectionStrings("PrineRa.My.MySettings." & nombre).ConnectionString
            Next
            RestaurarConfig()
        End If
        PrineRa.modgen.cadenasql = PrineRa.My.MySettings.Default.BDASYSACConnectionString
    End Sub

    ''' <summary>The first cell of sql, its values given as @p0, @p1...</summary>
    Function Leer(sql As String, ParamArray valores As Object()) As Object
        Preparar()
        Using cn As New SqlConnection(PrineRa.modgen.cadenasql)
            Dim cmd As New SqlCommand(sql, cn)
            For i = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Sub Ejecutar(sql As String, ParamArray valores As Object())
        Leer(sql, valores)
    End Sub

    ''' <summary>What the e-invoicing stand-in logged after position desde.</summary>
    Function LogDesde(desde As Long) As String
        Using s As New FileStream(LogEFacturacion, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            s.Seek(desde, SeekOrigin.Begin)
            Return New StreamReader(s).ReadToEnd()
        End Using
    End Function

    ''' <summary>Raises an event a test can't click, as OnDoubleClick, on a control.</summary>
    Sub Evento(control As Control, metodo As String)
        GetType(Control).GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs abrir; once a T shows (and no MsgBox is up), acts on it with accion and closes it.</summary>
    Sub EnDialogo(Of T As Form)(abrir As Action, accion As Action(Of T))
        Dim fallo As Exception = Nothing
        ConTimer(Function()
                     Dim frm = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                     If frm Is Nothing OrElse Application.OpenForms.Cast(Of Form)().Any(Function(f) f.GetType().Name = "MessageBoxForm") Then Return False
                     Try
                         accion(frm)
                     Catch ex As Exception
                         fallo = ex
                     Finally
                         frm.Close()
                     End Try
                     Return True
                 End Function, abrir)
        If fallo IsNot Nothing Then ExceptionDispatchInfo.Capture(fallo).Throw()
    End Sub

    ''' <summary>Writes the repository's Config.txt where the login reads it.</summary>
    Sub RestaurarConfig()
        EscribirConfig(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../Config.txt")))
    End Sub

    Sub EscribirConfig(contenido As String)
        File.WriteAllText(RutaConfig, contenido)
    End Sub

    ''' <summary>Runs accion; each tick of a timer inside it calls paso until paso returns True.</summary>
    Sub ConTimer(paso As Func(Of Boolean), accion As Action)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               If Not paso() Then t.Start()
                           End Sub
        t.Start()
        Try
            accion()
        Finally
            t.Dispose()
        End Try
    End Sub

    ''' <summary>Runs accion, closes each MsgBox it shows and returns their texts.</summary>
    Function Mensajes(accion As Action) As List(Of String)
        Dim textos As New List(Of String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                                       textos.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            accion()
            Application.DoEvents()
        Finally
            t.Dispose()
        End Try
        Return textos
    End Function

    ''' <summary>Runs accion answering each MsgBox with respuesta; returns their texts.</summary>
    Function Contestando(respuesta As DialogResult, accion As Action) As List(Of String)
        Dim textos As New List(Of String)
        ConTimer(Function()
                     For Each caja In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible).ToList()
                         textos.Add(CStr(caja.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(caja)))
                         caja.DialogResult = respuesta
                     Next
                     Return False
                 End Function, accion)
        Application.DoEvents()
        Return textos
    End Function

    ''' <summary>The text (pdftotext -layout) of a PDF that cups-pdf wrote in ~/PDF after desde and that holds texto, waiting for CUPS.</summary>
    Function Impreso(desde As Date, texto As String) As String
        Dim carpeta = New DirectoryInfo(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF"))
        For intento = 1 To 60
            carpeta.Refresh()
            For Each pdf In If(carpeta.Exists, carpeta.GetFiles("*.pdf").Where(Function(f) f.LastWriteTime >= desde).OrderBy(Function(f) f.LastWriteTime), Enumerable.Empty(Of FileInfo)())
                Dim p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & pdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim leido = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                If leido.Contains(texto) Then Return leido
            Next
            Threading.Thread.Sleep(500)
        Next
        Return ""
    End Function

    ''' <summary>Makes the browser xdg-open is given one that saves the page it opens in a temporary file of this name; its path.</summary>
    Function NavegadorQueGuarda(nombre As String) As String
        Dim archivo = Path.Combine(Path.GetTempPath(), nombre)
        File.Delete(archivo)
        Environment.SetEnvironmentVariable("BROWSER", "curl -s -o " & archivo & " %s")
        Return archivo
    End Function

    ''' <summary>The text of the file that browser saved, waiting for it.</summary>
    Function Guardado(archivo As String) As String
        Dim limite = Date.Now.AddSeconds(10)
        While Not File.Exists(archivo) AndAlso Date.Now < limite
            Threading.Thread.Sleep(100)
        End While
        Threading.Thread.Sleep(300)
        Return File.ReadAllText(archivo)
    End Function

    ''' <summary>Fills the login as a user does: "Local", user, password and the first store.</summary>
    Sub LlenarLogin(login As PrineRa.FrmLogin, usuario As String, clave As String)
        login.optlocal.Checked = True
        login.txtusuario.Text = usuario
        login.txtclave.Text = clave
        login.cbolocal.SelectedIndex = 0
    End Sub

    ''' <summary>Starts the main window as My.Application does; alLogin acts on the login once it shows.</summary>
    Function Arrancar(alLogin As Action(Of PrineRa.FrmLogin)) As PrineRa.MDIPrincipal
        Preparar()
        ' The program starts with no screen open: one an earlier test left open (the default
        ' frmcontrolVentas, for one) would stand in for the screen a button opens.
        Application.OpenForms.Cast(Of Form)().ToList().ForEach(Sub(f) f.Dispose())
        PrineRa.modgen.xus_id = 0
        Dim principal As PrineRa.MDIPrincipal = PrineRa.My.MyProject.Forms.MDIPrincipal
        Dim login As PrineRa.FrmLogin = Nothing
        ConTimer(Function()
                     login = Application.OpenForms.OfType(Of PrineRa.FrmLogin)().FirstOrDefault(Function(f) f.Visible)
                     If login Is Nothing Then Return False
                     alLogin(login)
                     Return True
                 End Function, Sub() principal.Show())
        Application.DoEvents()
        ' The program ends here; the test run goes on, so the closed login is disposed now.
        login?.Dispose()
        Return principal
    End Function

    ''' <summary>Starts the program and logs in as admin.</summary>
    Function Entrar() As PrineRa.MDIPrincipal
        Return Arrancar(Sub(login)
                            LlenarLogin(login, "admin", "admin")
                            login.btnAceptar.PerformClick()
                        End Sub)
    End Function
End Module
