Imports System.Configuration
Imports System.IO
Imports System.Reflection

''' <summary>
''' Runs the program's own forms as the program joins them: settings from src/App.config, the
''' terminal file the login reads, and MsgBoxes closed from a timer with their text kept.
''' </summary>
Friend Module Programa
    Private preparado As Boolean
    Public Const RutaConfig As String = "D:\Sistema\MELDETRO\Config.txt"

    Sub Preparar()
        If preparado Then Return
        preparado = True
        ' Mono's settings provider reads the .config of the entry program, here the test runner, so
        ' the settings of src/App.config, which this assembly's .config holds, are handed on.
        For Each nombre As String In {"BDASYSACConnectionString", "BDQUANELIAConnectionString"}
            PrineRa.My.MySettings.Default(nombre) = ConfigurationManager.ConnectionStrings("PrineRa.My.MySettings." & nombre).ConnectionString
        Next
        RestaurarConfig()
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
End Module
