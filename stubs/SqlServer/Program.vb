' Stands in for Microsoft SQL Server on 127.0.0.1:1433: accepts the program's SqlClient connections (TDS 7.4, no TLS)
' and runs each batch and RPC on MariaDB after rewriting the T-SQL that MariaDB reads differently.
' Settings, as NAME=value arguments or environment variables (defaults in brackets):
'   TDS_ADDRESS [127.0.0.1], TDS_PORT [1433], TDS_LOG [/tmp/sqlserver-standin.log],
'   MARIADB_HOST [127.0.0.1], MARIADB_PORT [3306], MARIADB_USER [prinera], MARIADB_PASSWORD [prinera],
'   MARIADB_DATABASE [BDASYSAC] (used when the client names no Initial Catalog).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Private ReadOnly Ajustes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly LogLock As New Object
    Private LogWriter As StreamWriter

    Function Ajuste(nombre As String, porDefecto As String) As String
        Dim v As String = Nothing
        If Ajustes.TryGetValue(nombre, v) Then Return v
        v = Environment.GetEnvironmentVariable(nombre)
        Return If(String.IsNullOrEmpty(v), porDefecto, v)
    End Function

    Function CadenaMariaDB(baseDatos As String) As String
        Return $"Server={Ajuste("MARIADB_HOST", "127.0.0.1")};Port={Ajuste("MARIADB_PORT", "3306")};" &
               $"User ID={Ajuste("MARIADB_USER", "prinera")};Password={Ajuste("MARIADB_PASSWORD", "prinera")};" &
               $"Database={If(String.IsNullOrEmpty(baseDatos), Ajuste("MARIADB_DATABASE", "BDASYSAC"), baseDatos)};" &
               "Allow User Variables=true;Convert Zero Datetime=true;Character Set=utf8mb4;Default Command Timeout=0;No Backslash Escapes=true"
    End Function

    Sub Log(texto As String)
        SyncLock LogLock
            LogWriter.WriteLine(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & " " & texto.Replace(vbCr, " ").Replace(vbLf, " "))
        End SyncLock
    End Sub

    Sub Main(args As String())
        System.Text.Encoding.RegisterProvider(System.Text.CodePagesEncodingProvider.Instance)
        For Each a In args
            Dim i = a.IndexOf("="c)
            If i > 0 Then Ajustes(a.Substring(0, i).TrimStart("-"c)) = a.Substring(i + 1)
        Next
        Dim rutaLog = Path.GetFullPath(Ajuste("TDS_LOG", "/tmp/sqlserver-standin.log"))
        LogWriter = New StreamWriter(rutaLog, True) With {.AutoFlush = True}
        Dim direccion = IPAddress.Parse(Ajuste("TDS_ADDRESS", "127.0.0.1"))
        Dim puerto = Integer.Parse(Ajuste("TDS_PORT", "1433"))
        Dim oyente As New TcpListener(direccion, puerto)
        oyente.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        oyente.Start()
        Console.WriteLine($"SQL Server stand-in listening on {direccion}:{puerto}, MariaDB {Ajuste("MARIADB_HOST", "127.0.0.1")}:{Ajuste("MARIADB_PORT", "3306")}, log {rutaLog}")
        Log($"start: listening on {direccion}:{puerto}")
        Dim numero = 0
        Do
            Dim cliente = oyente.AcceptTcpClient()
            numero += 1
            Dim sesion As New Sesion(cliente, numero)
            Dim hilo As New Thread(AddressOf sesion.Atender) With {.IsBackground = True}
            hilo.Start()
        Loop
    End Sub
End Module
