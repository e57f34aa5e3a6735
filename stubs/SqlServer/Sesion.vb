' Stands in for one SQL Server session: a client connection, served on its own thread, whose batches, RPCs
' and transaction requests run on a MariaDB connection of its own.
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports MySqlConnector

''' <summary>
''' Answers one TDS client the way SQL Server would, but does the work on MariaDB rather than on a
''' SQL Server engine. Each message is read, dispatched on its type (prelogin, login, batch, RPC,
''' transaction request, attention) and answered before the next one is read. Batch and
''' sp_executesql text is rewritten into MariaDB SQL before it runs instead of being executed as
''' T-SQL, and procedure calls become MariaDB CALL statements.
''' </summary>
Class Parametro
    Public Nombre As String
    Public Salida As Boolean
    Public Tipo As TipoTds
    Public Valor As Object
End Class

' A failure reported with a SQL Server error number.
Class ErrorSql
    Inherits Exception
    Public ReadOnly Numero As Integer
    Sub New(numero As Integer, mensaje As String)
        MyBase.New(mensaje)
        Me.Numero = numero
    End Sub
End Class

Class Sesion
    Private Shared UltimoDescriptor As Long
    Private ReadOnly Cliente As TcpClient
    Private ReadOnly Num As Integer
    Private Canal As Canal
    Private Db As MySqlConnection
    Private Descriptor As Long

    Sub New(cliente As TcpClient, num As Integer)
        Me.Cliente = cliente : Me.Num = num
    End Sub

    Private Sub Anotar(texto As String)
        Log($"[{Num}] {texto}")
    End Sub

    Sub Atender()
        Try
            Cliente.NoDelay = True
            Canal = New Canal(Cliente.GetStream())
            Do
                Dim tipo, estado As Byte
                Dim m = Canal.LeerMensaje(tipo, estado)
                If m Is Nothing Then Exit Do
                If (estado And 8) <> 0 AndAlso Db IsNot Nothing Then Reiniciar()
                Select Case tipo
                    Case &H12 : Prelogin()
                    Case &H10 : If Not Login(m) Then Exit Do
                    Case 1 : Lote(m)
                    Case 3 : Rpc(m)
                    Case &HE : Transaccion(m)
                    Case 6
                        Dim r As New Respuesta(Canal)
                        r.Done(&HFD, &H20, 0, 0) : r.Enviar(True)
                    Case Else
                        Dim r As New Respuesta(Canal)
                        ' Message types such as bulk load and SSPI, which SQL Server accepts, get
                        ' error 50000 here.
                        Fallo(r, New ErrorSql(50000, $"TDS message type {tipo} is not supported by the stand-in"), False, "")
                        r.Enviar(True)
                End Select
            Loop
            Anotar("disconnected")
        Catch ex As Exception
            Anotar($"connection ended: {ex.GetType().Name}: {ex.Message}")
        Finally
            Try
                Db?.Dispose()
            Catch
            End Try
            Cliente.Close()
        End Try
    End Sub

    ' PRELOGIN: version 15.0.2000, no encryption (ENCRYPT_NOT_SUP), no MARS.
    Private Sub Prelogin()
        Dim r As New Respuesta(Canal)
        r.Bytes({0, 0, &H1A, 0, 6, 1, 0, &H20, 0, 1, 2, 0, &H21, 0, 1, 3, 0, &H22, 0, 0, 4, 0, &H22, 0, 1, &HFF,
                 15, 0, 7, &HD0, 0, 0, 2, 0, 0})
        r.Enviar(True)
    End Sub

    Private Function Login(m As Byte()) As Boolean
        Dim campo = Function(desde As Integer) Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, desde), BitConverter.ToUInt16(m, desde + 2) * 2)
        Dim tam = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(m, 8)))
        Dim baseDatos = campo(68)
        Anotar($"login user={campo(40)} database={baseDatos} app={campo(48)} packet={tam}")
        Dim r As New Respuesta(Canal)
        Try
            ' The password is never checked. The login succeeds whenever the MariaDB connection
            ' opens, whereas SQL Server authenticates the login itself.
            Db = New MySqlConnection(CadenaMariaDB(baseDatos))
            Db.Open()
        Catch ex As Exception
            Anotar($"login failed: {ex.Message}")
            r.ErrorTds(4060, 14, $"Cannot open database ""{baseDatos}"" requested by the login. The login failed. {ex.Message}", "")
            r.Done(&HFD, 2, 0, 0) : r.Enviar(True)
            Return False
        End Try
        r.EnvChangeTexto(1, Db.Database, "master")
        r.EnvChange(7, TipoTds.ColacionPorDefecto, {})
        r.EnvChangeTexto(2, "us_english", "")
        r.LoginAck()
        r.EnvChangeTexto(4, tam.ToString(), "4096")
        r.Done(&HFD, 0, 0, 0)
        r.Enviar(True)
        Canal.TamPaquete = tam
        Return True
    End Function

    ' The client reuses a pooled connection: start a clean MariaDB session.
    Private Sub Reiniciar()
        Anotar("reset connection")
        Try
            Db.Close() : Db.Open()
        Catch ex As Exception
            Anotar($"reset failed: {ex.Message}")
        End Try
        Descriptor = 0
    End Sub

    Private Sub AbrirSiHaceFalta()
        If Db.State <> Data.ConnectionState.Open Then Db.Close() : Db.Open()
    End Sub

    Private Sub Lote(m As Byte())
        Dim r As New Lector(m)
        r.SaltarCabeceras()
        Ejecutar(Encoding.Unicode.GetString(m, r.Pos, m.Length - r.Pos), New List(Of Parametro), False)
    End Sub

    Private Sub Rpc(m As Byte())
        Dim r As New Lector(m)
        Dim nombre = ""
        Dim ps As New List(Of Parametro)
        Try
            r.SaltarCabeceras()
            Dim largo = r.U16()
            If largo = &HFFFF Then
                Dim id = r.U16()
                ' Only procedure id 10 is run. Requests for the other well-known ids, which SQL
                ' Server serves (sp_prepare, sp_execute and the cursor procedures), end in error
                ' 50000 here.
                nombre = If(id = 10, "sp_executesql", "procedure id " & id)
            Else
                nombre = r.Ucs(largo)
            End If
            r.U16()
            While r.Pos < m.Length AndAlso m(r.Pos) <> &H80 AndAlso m(r.Pos) <> &HFF
                Dim p As New Parametro
                p.Nombre = r.Ucs(r.B())
                p.Salida = (r.B() And 1) <> 0
                p.Tipo = TipoTds.Leer(r)
                p.Valor = p.Tipo.LeerValor(r)
                ps.Add(p)
            End While
        Catch ex As Exception
            Dim resp As New Respuesta(Canal)
            Anotar($"rpc {nombre}: unreadable request")
            Fallo(resp, ex, True, nombre)
            resp.Enviar(True)
            Return
        End Try
        If nombre.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) AndAlso ps.Count > 0 Then
            Ejecutar(Convert.ToString(ps(0).Valor), ps.Skip(2).ToList(), True)
        ElseIf nombre.StartsWith("procedure id ") Then
            Dim resp As New Respuesta(Canal)
            Anotar($"rpc {nombre}")
            Fallo(resp, New ErrorSql(50000, $"RPC {nombre} is not supported by the stand-in"), True, "")
            resp.Enviar(True)
        Else
            LlamarProc(nombre, ps)
        End If
    End Sub

    Private Shared Function Mostrar(ps As List(Of Parametro)) As String
        Dim inv = Globalization.CultureInfo.InvariantCulture
        Return String.Join(", ", ps.Select(Function(p)
                                               Dim v = p.Valor
                                               Dim s = If(TypeOf v Is DBNull, "NULL",
                                                       If(TypeOf v Is String, "'" & If(CStr(v).Length > 200, CStr(v).Substring(0, 200) & "...", CStr(v)) & "'",
                                                       If(TypeOf v Is DateTime, CDate(v).ToString("yyyy-MM-dd HH:mm:ss", inv),
                                                       If(TypeOf v Is Byte(), $"<{DirectCast(v, Byte()).Length} bytes>", Convert.ToString(v, inv)))))
                                               Return p.Nombre & "=" & s & If(p.Salida, " OUTPUT", "")
                                           End Function))
    End Function

    ' A batch (enRpc False) or sp_executesql (enRpc True): rewrite, run, reply.
    Private Sub Ejecutar(texto As String, ps As List(Of Parametro), enRpc As Boolean)
        Dim resp As New Respuesta(Canal)
        Anotar(If(enRpc, "sp_executesql: ", "batch: ") & texto & If(ps.Count > 0, "  [" & Mostrar(ps) & "]", ""))
        Try
            AbrirSiHaceFalta()
            Dim soloFormato As Boolean
            Dim sql = Reescritor.Reescribir(texto, AddressOf ContarParametros, soloFormato)
            Anotar("  -> " & sql & If(soloFormato, "  (metadata only)", ""))
            Correr(resp, sql, ps.Select(Function(p) New MySqlParameter(p.Nombre, p.Valor)).ToList(), enRpc, soloFormato)
            If enRpc Then
                resp.B(&H79) : resp.I32(0)
                resp.Done(&HFE, 0, &HE0, 0)
            Else
                resp.Done(&HFD, 0, 0, 0)
            End If
        Catch ex As Exception
            Fallo(resp, ex, enRpc, "")
        End Try
        resp.Enviar(True)
    End Sub

    ' Runs sql on MariaDB and writes its result sets and its row count.
    Private Sub Correr(resp As Respuesta, sql As String, mps As List(Of MySqlParameter), enRpc As Boolean, soloFormato As Boolean)
        Dim tokenDone = If(enRpc, &HFF, &HFD)
        Dim verbo = sql.TrimStart().Split({" "c, "("c, ControlChars.Tab, ControlChars.Lf, ControlChars.Cr}, 2)(0).ToUpperInvariant()
        If soloFormato AndAlso verbo <> "SELECT" Then Return
        Using cmd As New MySqlCommand(sql, Db)
            cmd.Parameters.AddRange(mps.ToArray())
            Using rdr = cmd.ExecuteReader()
                Dim conFilas = False
                Do
                    If rdr.FieldCount > 0 Then
                        conFilas = True
                        Dim tipos = TiposDe(rdr)
                        resp.ColMetadata(tipos, Enumerable.Range(0, rdr.FieldCount).Select(Function(i) rdr.GetName(i)).ToList())
                        Dim filas = 0L
                        Dim valores(rdr.FieldCount - 1) As Object
                        While Not soloFormato AndAlso rdr.Read()
                            rdr.GetValues(valores)
                            resp.B(&HD1)
                            For i = 0 To valores.Length - 1
                                tipos(i).EscribirValor(resp, valores(i))
                            Next
                            filas += 1
                            If filas Mod 200 = 0 Then resp.Enviar(False)
                        End While
                        resp.Done(tokenDone, &H11, &HC1, filas)
                    End If
                Loop While rdr.NextResult()
                Dim afectadas = rdr.RecordsAffected
                If afectadas >= 0 AndAlso (Not conFilas OrElse afectadas > 0) Then
                    Dim cmdTds = If(verbo = "INSERT", &HC3, If(verbo = "DELETE", &HC4, If(verbo = "SELECT", &HC1, &HC5)))
                    resp.Done(tokenDone, &H11, cmdTds, afectadas)
                End If
            End Using
        End Using
    End Sub

    Private Shared Function TiposDe(rdr As MySqlDataReader) As List(Of TipoTds)
        Dim lista As New List(Of TipoTds)
        Dim esquema = rdr.GetColumnSchema()
        For i = 0 To rdr.FieldCount - 1
            Dim t = rdr.GetFieldType(i)
            Dim c = esquema(i)
            Dim tam = If(c.ColumnSize, -1)
            If t Is GetType(Boolean) OrElse String.Equals(c.DataTypeName, "BIT", StringComparison.OrdinalIgnoreCase) Then
                lista.Add(New TipoTds(&H68, 1))
            ElseIf t Is GetType(Byte) Then
                lista.Add(New TipoTds(&H26, 1))
            ElseIf t Is GetType(SByte) OrElse t Is GetType(Short) Then
                lista.Add(New TipoTds(&H26, 2))
            ElseIf t Is GetType(Integer) OrElse t Is GetType(UShort) Then
                lista.Add(New TipoTds(&H26, 4))
            ElseIf t Is GetType(Long) OrElse t Is GetType(UInteger) OrElse t Is GetType(ULong) Then
                lista.Add(New TipoTds(&H26, 8))
            ElseIf t Is GetType(Single) Then
                lista.Add(New TipoTds(&H6D, 4))
            ElseIf t Is GetType(Double) Then
                lista.Add(New TipoTds(&H6D, 8))
            ElseIf t Is GetType(Decimal) Then
                Dim p = Math.Max(1, Math.Min(38, If(c.NumericPrecision, 38)))
                Dim s = Math.Max(0, Math.Min(p, If(c.NumericScale, 4)))
                lista.Add(New TipoTds(&H6A, 17, CByte(p), CByte(s)))
            ElseIf t Is GetType(DateTime) OrElse t Is GetType(DateTimeOffset) OrElse t Is GetType(DateOnly) Then
                lista.Add(New TipoTds(&H6F, 8))
            ElseIf t Is GetType(Byte()) Then
                lista.Add(New TipoTds(&HA5, If(tam > 0 AndAlso tam <= 8000, 8000, &HFFFF)))
            Else
                lista.Add(TipoTds.Texto(If(tam > 0 AndAlso tam <= 4000, 8000, &HFFFF)))
            End If
        Next
        Return lista
    End Function

    ' Parameters (name, mode) of a MariaDB procedure in the current database, or Nothing if there is no such procedure.
    Private Function ParametrosDe(proc As String) As List(Of (Nombre As String, Modo As String))
        Dim sql = "SELECT p.PARAMETER_NAME, p.PARAMETER_MODE FROM information_schema.ROUTINES r " &
                  "LEFT JOIN information_schema.PARAMETERS p ON p.SPECIFIC_SCHEMA = r.ROUTINE_SCHEMA AND p.SPECIFIC_NAME = r.ROUTINE_NAME " &
                  "AND p.ROUTINE_TYPE = 'PROCEDURE' AND p.ORDINAL_POSITION > 0 " &
                  "WHERE r.ROUTINE_SCHEMA = DATABASE() AND r.ROUTINE_NAME = @__proc AND r.ROUTINE_TYPE = 'PROCEDURE' ORDER BY p.ORDINAL_POSITION"
        Dim lista As List(Of (Nombre As String, Modo As String)) = Nothing
        Using cmd As New MySqlCommand(sql, Db)
            cmd.Parameters.AddWithValue("@__proc", proc)
            Using rdr = cmd.ExecuteReader()
                While rdr.Read()
                    If lista Is Nothing Then lista = New List(Of (Nombre As String, Modo As String))
                    If Not rdr.IsDBNull(0) Then lista.Add((rdr.GetString(0), rdr.GetString(1)))
                End While
            End Using
        End Using
        Return lista
    End Function

    Private Function ContarParametros(proc As String) As Integer
        Dim lista = ParametrosDe(proc)
        Return If(lista Is Nothing, -1, lista.Count)
    End Function

    ' An RPC by name (CommandType.StoredProcedure): CALL the MariaDB procedure with the parameters matched by name.
    Private Sub LlamarProc(nombre As String, ps As List(Of Parametro))
        Dim resp As New Respuesta(Canal)
        Dim proc = nombre.Replace("[", "").Replace("]", "").Split("."c).Last().Trim()
        Anotar($"rpc {nombre}: {Mostrar(ps)}")
        Try
            AbrirSiHaceFalta()
            Dim defs = ParametrosDe(proc)
            If defs Is Nothing Then Throw New ErrorSql(2812, $"Could not find stored procedure '{proc}'.")
            Dim args As New List(Of String), previas As New List(Of String), mps As New List(Of MySqlParameter)
            Dim salidas As New List(Of (P As Parametro, Variable As String))
            Dim usados As New HashSet(Of Parametro)
            For k = 0 To defs.Count - 1
                Dim d = defs(k)
                Dim p = ps.FirstOrDefault(Function(x) Coincide(x.Nombre, d.Nombre))
                Dim variable = "@__o" & k
                If p IsNot Nothing Then
                    usados.Add(p)
                    mps.Add(New MySqlParameter("@__v" & k, p.Valor))
                End If
                If d.Modo = "IN" Then
                    ' A parameter the client left out is passed as NULL. SQL Server would use the
                    ' procedure's default instead, or fail with error 201 when there is none.
                    args.Add(If(p Is Nothing, "NULL", "@__v" & k))
                    ' An OUTPUT flag on a parameter the procedure declares as IN simply echoes the
                    ' sent value back, where SQL Server rejects the call.
                    If p IsNot Nothing AndAlso p.Salida Then salidas.Add((p, Nothing))
                Else
                    previas.Add(variable & " = " & If(p Is Nothing, "NULL", "@__v" & k))
                    args.Add(variable)
                    If p IsNot Nothing AndAlso p.Salida Then salidas.Add((p, variable))
                End If
            Next
            Dim sobra = ps.FirstOrDefault(Function(x) Not usados.Contains(x))
            If sobra IsNot Nothing Then Throw New ErrorSql(8145, $"{sobra.Nombre} is not a parameter for procedure {proc}.")
            Dim sql = $"CALL `{proc}`({String.Join(", ", args)})"
            If previas.Count > 0 Then sql = "SET " & String.Join(", ", previas) & "; " & sql
            Anotar("  -> " & sql)
            Correr(resp, sql, mps, True, False)
            Dim valores As New Dictionary(Of String, Object)
            Dim variables = salidas.Where(Function(s) s.Variable IsNot Nothing).Select(Function(s) s.Variable).ToList()
            If variables.Count > 0 Then
                Using cmd As New MySqlCommand("SELECT " & String.Join(", ", variables), Db), rdr = cmd.ExecuteReader()
                    rdr.Read()
                    For i = 0 To variables.Count - 1
                        valores(variables(i)) = rdr.GetValue(i)
                    Next
                End Using
            End If
            ' The return status is always 0 here, while SQL Server sends the value that the
            ' procedure returns.
            resp.B(&H79) : resp.I32(0)
            For Each s In salidas
                Dim v = If(s.Variable Is Nothing, s.P.Valor, valores(s.Variable))
                resp.ReturnValue(ps.IndexOf(s.P), s.P.Nombre, s.P.Tipo.ParaSalida(), v)
            Next
            resp.Done(&HFE, 0, &HE0, 0)
        Catch ex As Exception
            Fallo(resp, ex, True, proc)
        End Try
        resp.Enviar(True)
    End Sub

    Private Shared Function Coincide(delCliente As String, delProc As String) As Boolean
        Dim c = delCliente.TrimStart("@"c)
        ' SQL Server has no equivalent of the p_ prefix match; it binds only the parameter's exact
        ' name.
        Return c.Equals(delProc, StringComparison.OrdinalIgnoreCase) OrElse ("p_" & c).Equals(delProc, StringComparison.OrdinalIgnoreCase)
    End Function

    ' BeginTransaction / Commit / Rollback (TDS transaction manager request).
    Private Sub Transaccion(m As Byte())
        Dim r As New Lector(m)
        r.SaltarCabeceras()
        Dim tipo = r.U16()
        Dim resp As New Respuesta(Canal)
        Try
            AbrirSiHaceFalta()
            ' Only begin, commit and rollback are handled. Savepoint and distributed-transaction
            ' requests, which SQL Server serves, fail with error 50000, and the isolation level
            ' sent with a begin request is not read.
            Dim sql = If(tipo = 5, "START TRANSACTION", If(tipo = 7, "COMMIT", If(tipo = 8, "ROLLBACK", Nothing)))
            If sql Is Nothing Then Throw New ErrorSql(50000, $"Transaction request {tipo} is not supported by the stand-in")
            Anotar("transaction: " & sql)
            Using cmd As New MySqlCommand(sql, Db)
                cmd.ExecuteNonQuery()
            End Using
            If tipo = 5 Then
                Descriptor = Interlocked.Increment(UltimoDescriptor)
                resp.EnvChange(8, BitConverter.GetBytes(Descriptor), {})
            Else
                resp.EnvChange(If(tipo = 7, 9, 10), {}, BitConverter.GetBytes(Descriptor))
                Descriptor = 0
            End If
            resp.Done(&HFD, 0, 0, 0)
        Catch ex As Exception
            Fallo(resp, ex, False, "")
        End Try
        resp.Enviar(True)
    End Sub

    ' Reports a failure as a SQL Server error (class 16) carrying MariaDB's message.
    Private Sub Fallo(resp As Respuesta, ex As Exception, enRpc As Boolean, proc As String)
        Dim numero = 50000
        If TypeOf ex Is ErrorSql Then numero = DirectCast(ex, ErrorSql).Numero
        Dim my = TryCast(ex, MySqlException)
        If my IsNot Nothing Then
            Select Case my.Number
                Case 1146 : numero = 208    ' no such table
                Case 1054 : numero = 207    ' no such column
                Case 1064 : numero = 102    ' syntax
                Case 1062 : numero = 2627   ' duplicate key
                Case 1305 : numero = 2812   ' no such procedure
                Case 1451, 1452 : numero = 547 ' foreign key
                Case 1048 : numero = 515    ' NULL into NOT NULL
                Case 1318 : numero = 8144   ' argument count
            End Select
        End If
        Anotar($"  !! error {numero}: {ex.Message}")
        resp.ErrorTds(numero, 16, ex.Message, proc)
        resp.Done(If(enRpc, &HFE, &HFD), 2, If(enRpc, &HE0, &HC1), 0)
    End Sub
End Class
