' Stands in for SQL Server's reading of T-SQL: rewrites what the program sends and MariaDB (sql_mode MSSQL) reads
' differently, and nothing else:
'   SELECT TOP n / TOP (n) ...            -> SELECT ... LIMIT n
'   ISNULL(a, b)                          -> IFNULL(a, b)
'   a + ' ' + b                           -> CONCAT(a, ' ', b): a chain of + is taken as text when one of its terms is a
'                                            string literal, a CAST to a text type or a text function (LEFT, UPPER...)
'   dbo.X, [dbo].[X]                      -> X;  [name] -> `name`
'   CAST(x AS nvarchar/varchar[(n|max)])  -> CAST(x AS CHAR[(n)]);  AS money -> DECIMAL(19,4);  CAST(x AS bit) -> ((x) <> 0)
'   '20261214 23:59[:ss]', '14/12/2026[ 23:59[:ss][ p. m.]]'  -> '2026-12-14 23:59[:ss]' (ISO)
'   FORMAT(d, 'yyyyMMdd')                 -> DATE_FORMAT(d, '%Y%m%d')
'   DELETE t WHERE ...                    -> DELETE FROM t WHERE ...
'   spX 1,'a' / spX'a' / EXEC[UTE] spX ... -> CALL spX(1, 'a'); a bare word argument becomes a string, missing trailing
'                                            arguments NULL (the procedure's parameter count comes from information_schema)
'   SET FMTONLY ON|OFF; SET NO_BROWSETABLE ON|OFF;  -> removed (FMTONLY ON: the caller sends metadata only)
'   SELECT a, * FROM t                    -> SELECT a, t.* FROM t (MariaDB takes a bare * only first)
'   ... = 1and ...                        -> ... = 1 and ... (T-SQL ends a number at a letter)
Imports System.Text.RegularExpressions

''' <summary>
''' SQL Server would reject malformed T-SQL, but nothing here does: a string left open gets a
''' closing quote, an unterminated block comment swallows the rest of the text, an unclosed
''' parenthesis is closed when its group is written back, and a stray closing one is passed on to
''' MariaDB as it came.
''' </summary>
Enum Clase
    Espacio
    Cadena
    Nombre
    Numero
    Simbolo
    Grupo
    Crudo
End Enum

Class Nodo
    Public Tipo As Clase
    Public Texto As String
    Public Hijos As List(Of Nodo)

    Sub New(tipo As Clase, texto As String, Optional hijos As List(Of Nodo) = Nothing)
        Me.Tipo = tipo : Me.Texto = texto : Me.Hijos = hijos
    End Sub
    Function Es(palabra As String) As Boolean
        Return Tipo = Clase.Nombre AndAlso String.Equals(Texto, palabra, StringComparison.OrdinalIgnoreCase)
    End Function
    Function EsSimbolo(s As String) As Boolean
        Return Tipo = Clase.Simbolo AndAlso Texto = s
    End Function
    Function Mostrar() As String
        Return If(Tipo = Clase.Grupo, "(" & Reescritor.Unir(Hijos) & ")", Texto)
    End Function
End Class

Module Reescritor
    Private ReadOnly Palabras As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "AS", "ON", "JOIN", "INNER", "LEFT", "RIGHT", "OUTER", "CROSS", "FULL",
        "LIKE", "IN", "IS", "BETWEEN", "CASE", "WHEN", "THEN", "ELSE", "END", "ORDER", "GROUP", "BY", "HAVING", "UNION",
        "ALL", "SET", "VALUES", "INTO", "INSERT", "UPDATE", "DELETE", "DISTINCT", "TOP", "LIMIT", "DESC", "ASC", "EXISTS",
        "ESCAPE", "WITH", "CALL", "EXEC", "EXECUTE"}
    Private ReadOnly FuncionesTexto As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "CONCAT", "LEFT", "RIGHT", "SUBSTRING", "LTRIM", "RTRIM", "TRIM", "UPPER", "LOWER", "REPLACE", "DATE_FORMAT"}
    ' First words of statements that are not procedure calls.
    Private ReadOnly Sentencias As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "WITH", "SET", "DECLARE", "CREATE", "ALTER", "DROP", "TRUNCATE", "CALL",
        "USE", "BEGIN", "COMMIT", "ROLLBACK", "START", "SHOW", "DESCRIBE", "DESC", "EXPLAIN", "REPLACE", "GRANT", "REVOKE",
        "IF", "WHILE", "RETURN", "DO", "LOCK", "UNLOCK", "ANALYZE", "OPTIMIZE", "FLUSH", "KILL", "LOAD", "SAVEPOINT",
        "RELEASE", "PREPARE", "DEALLOCATE", "RENAME", "CHECK", "REPAIR", "VALUES", "TABLE", "PRINT", "MERGE", "SAVE", "XA"}

    Function Reescribir(texto As String, contarParametros As Func(Of String, Integer), ByRef soloFormato As Boolean) As String
        soloFormato = Regex.IsMatch(texto, "\bSET\s+FMTONLY\s+ON\b", RegexOptions.IgnoreCase)
        texto = Regex.Replace(texto, "\bSET\s+(FMTONLY|NO_BROWSETABLE)\s+(ON|OFF)\s*;?", " ", RegexOptions.IgnoreCase)
        texto = Regex.Replace(texto, "^(\s*SELECT\b(?:(?!\bFROM\b).)*?),\s*\*(\s+FROM\s+(?:dbo\.)?(\w+))", "$1, $3.*$2",
                              RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Dim resultado As New List(Of String)
        Dim actual As New List(Of Nodo)
        For Each n In Arbol(Tokens(texto)).Concat({New Nodo(Clase.Simbolo, ";")})
            If Not n.EsSimbolo(";") Then actual.Add(n) : Continue For
            Nivel(actual)
            Sentencia(actual, contarParametros)
            Dim s = Unir(actual).Trim()
            If s <> "" Then resultado.Add(s)
            actual = New List(Of Nodo)
        Next
        Return String.Join("; ", resultado)
    End Function

    Function Unir(lista As IEnumerable(Of Nodo)) As String
        Return String.Concat(lista.Select(Function(n) n.Mostrar()))
    End Function

    ' ---- tokens ----
    Private Function InicioNombre(c As Char) As Boolean
        Return Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c
    End Function

    Private Function Tokens(t As String) As List(Of Nodo)
        Dim lista As New List(Of Nodo)
        Dim i = 0
        Dim n = t.Length
        Dim sig = Function(k As Integer) If(k < n, t(k), ControlChars.NullChar)
        While i < n
            Dim c = t(i)
            Dim j = i + 1
            If Char.IsWhiteSpace(c) Then
                While j < n AndAlso Char.IsWhiteSpace(t(j)) : j += 1 : End While
                lista.Add(New Nodo(Clase.Espacio, t.Substring(i, j - i)))
            ElseIf c = "-"c AndAlso sig(j) = "-"c Then
                While j < n AndAlso t(j) <> vbLf(0) : j += 1 : End While
                lista.Add(New Nodo(Clase.Espacio, " "))
            ElseIf c = "/"c AndAlso sig(j) = "*"c Then
                Dim fin = t.IndexOf("*/", j + 1, StringComparison.Ordinal)
                j = If(fin < 0, n, fin + 2)
                lista.Add(New Nodo(Clase.Espacio, " "))
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso sig(j) = "'"c) Then
                Dim prefijo = If(c = "'"c, "", c.ToString())
                j = i + prefijo.Length + 1
                Dim desde = j
                While j < n AndAlso Not (t(j) = "'"c AndAlso sig(j + 1) <> "'"c)
                    j += If(t(j) = "'"c, 2, 1)
                End While
                Dim dentro = t.Substring(desde, Math.Min(j, n) - desde)
                j = Math.Min(j + 1, n)
                ' Every string literal goes through FechaIso, so text that only looks like a date,
                ' such as '14/12/2026' inserted into a text column, is stored in ISO form, where
                ' SQL Server would keep it as typed.
                lista.Add(New Nodo(Clase.Cadena, prefijo & "'" & FechaIso(dentro) & "'"))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(sig(j))) Then
                While j < n AndAlso (Char.IsLetterOrDigit(t(j)) OrElse t(j) = "."c OrElse
                                     ((t(j) = "+"c OrElse t(j) = "-"c) AndAlso (t(j - 1) = "e"c OrElse t(j - 1) = "E"c) AndAlso Char.IsDigit(t(i))))
                    j += 1
                End While
                Dim pegado = Regex.Match(t.Substring(i, j - i), "^([\d.]+)(and|or)$", RegexOptions.IgnoreCase)
                If pegado.Success Then
                    lista.Add(New Nodo(Clase.Numero, pegado.Groups(1).Value))
                    lista.Add(New Nodo(Clase.Espacio, " "))
                    lista.Add(New Nodo(Clase.Nombre, pegado.Groups(2).Value))
                Else
                    lista.Add(New Nodo(Clase.Numero, t.Substring(i, j - i)))
                End If
            ElseIf InicioNombre(c) OrElse c = "["c OrElse c = "`"c OrElse c = """"c Then
                Dim partes As New List(Of String)
                j = i
                Do
                    partes.Add(Parte(t, j))
                    If sig(j) = "."c AndAlso (InicioNombre(sig(j + 1)) OrElse "[`""*".Contains(sig(j + 1))) Then j += 1 Else Exit Do
                Loop
                For k = partes.Count - 2 To 0 Step -1
                    If partes(k).Trim("`"c, """"c).Equals("dbo", StringComparison.OrdinalIgnoreCase) Then partes.RemoveAt(k)
                Next
                lista.Add(New Nodo(Clase.Nombre, String.Join(".", partes)))
            Else
                Dim dos = c & sig(j)
                If {"<=", ">=", "<>", "!=", "||"}.Contains(dos) Then j += 1 Else dos = c.ToString()
                lista.Add(New Nodo(Clase.Simbolo, dos))
            End If
            i = j
        End While
        Return lista
    End Function

    ' One part of a (dotted) name starting at j; [x]]y] becomes `x]y`.
    Private Function Parte(t As String, ByRef j As Integer) As String
        Dim c = t(j)
        Dim i = j
        If c = "["c OrElse c = "`"c OrElse c = """"c Then
            Dim cierre = If(c = "["c, "]"c, c)
            Dim sb As New Text.StringBuilder
            j += 1
            While j < t.Length
                If t(j) = cierre Then
                    If j + 1 < t.Length AndAlso t(j + 1) = cierre Then sb.Append(cierre) : j += 2 : Continue While
                    Exit While
                End If
                sb.Append(t(j)) : j += 1
            End While
            j = Math.Min(j + 1, t.Length)
            If c = """"c Then Return """" & sb.ToString().Replace("""", """""") & """"
            Return "`" & sb.ToString().Replace("`", "``") & "`"
        End If
        If c = "*"c Then j += 1 : Return "*"
        While j < t.Length AndAlso (Char.IsLetterOrDigit(t(j)) OrElse "_@#$".Contains(t(j)))
            j += 1
        End While
        Return t.Substring(i, j - i)
    End Function

    ' Compact and dd/MM/yyyy date-time literals to ISO; anything else unchanged. A bare yyyyMMdd is left as it is
    ' (MariaDB reads it as a date, and it may be a document number).
    Private Function FechaIso(s As String) As String
        Dim m = Regex.Match(s, "^(\d{4})(\d{2})(\d{2})[ T](\d{1,2}):(\d{2})(:\d{2}(\.\d+)?)?$")
        If m.Success AndAlso FechaValida(m.Groups(1).Value, m.Groups(2).Value, m.Groups(3).Value) Then
            Return $"{m.Groups(1).Value}-{m.Groups(2).Value}-{m.Groups(3).Value} {m.Groups(4).Value.PadLeft(2, "0"c)}:{m.Groups(5).Value}{m.Groups(6).Value}"
        End If
        ' Slashed dates are always read day-first here, while SQL Server reads them by the
        ' session's DATEFORMAT, so '03/04/2026' becomes 2026-04-03 here but is 4 March under mdy.
        m = Regex.Match(s, "^(\d{1,2})/(\d{1,2})/(\d{4})(?:\s+(\d{1,2}):(\d{2})(:\d{2})?(?:\s*([aApP])\.?\s*[mM]\.?)?)?$")
        If Not m.Success OrElse Not FechaValida(m.Groups(3).Value, m.Groups(2).Value, m.Groups(1).Value) Then Return s
        Dim iso = $"{m.Groups(3).Value}-{m.Groups(2).Value.PadLeft(2, "0"c)}-{m.Groups(1).Value.PadLeft(2, "0"c)}"
        If Not m.Groups(4).Success Then Return iso
        Dim h = Integer.Parse(m.Groups(4).Value)
        If m.Groups(7).Success Then
            Dim pm = Char.ToLowerInvariant(m.Groups(7).Value(0)) = "p"c
            h = (h Mod 12) + If(pm, 12, 0)
        End If
        Return $"{iso} {h:00}:{m.Groups(5).Value}{m.Groups(6).Value}"
    End Function

    Private Function FechaValida(a As String, m As String, d As String) As Boolean
        Dim anio = Integer.Parse(a), mes = Integer.Parse(m), dia = Integer.Parse(d)
        Return anio >= 1753 AndAlso mes >= 1 AndAlso mes <= 12 AndAlso dia >= 1 AndAlso dia <= DateTime.DaysInMonth(anio, mes)
    End Function

    Private Function Arbol(tokens As List(Of Nodo)) As List(Of Nodo)
        Dim raiz As New List(Of Nodo)
        Dim pila As New Stack(Of List(Of Nodo))
        Dim actual = raiz
        For Each t In tokens
            If t.EsSimbolo("(") Then
                Dim g As New Nodo(Clase.Grupo, "", New List(Of Nodo))
                actual.Add(g) : pila.Push(actual) : actual = g.Hijos
            ElseIf t.EsSimbolo(")") AndAlso pila.Count > 0 Then
                actual = pila.Pop()
            Else
                actual.Add(t)
            End If
        Next
        Return raiz
    End Function

    ' Index of the next node after i that is not white space, or -1.
    Private Function Sig(lista As List(Of Nodo), i As Integer) As Integer
        For k = i + 1 To lista.Count - 1
            If lista(k).Tipo <> Clase.Espacio Then Return k
        Next
        Return -1
    End Function

    ' ---- expressions, level by level ----
    Private Sub Nivel(lista As List(Of Nodo))
        For Each n In lista
            If n.Tipo = Clase.Grupo Then Nivel(n.Hijos)
        Next
        Funciones(lista)
        Concatenar(lista)
        Top(lista)
    End Sub

    Private Sub Funciones(lista As List(Of Nodo))
        For i = 0 To lista.Count - 1
            Dim n = lista(i)
            Dim g = Sig(lista, i)
            If n.Tipo <> Clase.Nombre OrElse g < 0 OrElse lista(g).Tipo <> Clase.Grupo Then Continue For
            Dim hijos = lista(g).Hijos
            If n.Es("ISNULL") AndAlso hijos.Any(Function(h) h.EsSimbolo(",")) Then
                n.Texto = "IFNULL"
            ElseIf n.Es("FORMAT") Then
                Dim k = hijos.FindLastIndex(Function(h) h.Tipo = Clase.Cadena)
                ' Only patterns containing yy, dd or MM are mapped, and single letters such as d
                ' or M stay literal, so 'd/M/yyyy' prints d/M/2026, where SQL Server's FORMAT
                ' would print the unpadded day and month; other FORMAT calls, numeric ones
                ' included, go to MariaDB unchanged.
                If k > 0 AndAlso Regex.IsMatch(hijos(k).Texto, "^'[yMdHhmst/\-: .]*(yy|dd|MM)[yMdHhmst/\-: .]*'$") Then
                    n.Texto = "DATE_FORMAT"
                    hijos(k).Texto = Regex.Replace(hijos(k).Texto, "yyyy|yy|MM|dd|HH|hh|mm|ss|tt",
                        Function(x) New Dictionary(Of String, String) From {{"yyyy", "%Y"}, {"yy", "%y"}, {"MM", "%m"}, {"dd", "%d"},
                            {"HH", "%H"}, {"hh", "%h"}, {"mm", "%i"}, {"ss", "%s"}, {"tt", "%p"}}(x.Value))
                End If
            ElseIf n.Es("CAST") Then
                Dim k = hijos.FindLastIndex(Function(h) h.Es("AS"))
                Dim t = If(k < 0, -1, Sig(hijos, k))
                If t < 0 OrElse hijos(t).Tipo <> Clase.Nombre Then Continue For
                Dim a = Sig(hijos, t)
                Dim arg = If(a >= 0 AndAlso hijos(a).Tipo = Clase.Grupo, Unir(hijos(a).Hijos).Trim(), "")
                Dim nuevo As String = Nothing
                Select Case hijos(t).Texto.ToLowerInvariant()
                    Case "nvarchar", "varchar", "nchar", "char"
                        ' Without a length, SQL Server's CAST to varchar or nvarchar keeps only 30
                        ' characters; the plain CHAR given here keeps the whole value.
                        nuevo = If(arg = "" OrElse arg.Equals("max", StringComparison.OrdinalIgnoreCase), "CHAR", "CHAR(" & arg & ")")
                    Case "money", "smallmoney"
                        nuevo = "DECIMAL(19,4)"
                    Case "bit"
                        ' SQL Server casts the strings 'true' and 'false' to 1 and 0; this
                        ' comparison makes MariaDB read any non-numeric string as 0, so 'true'
                        ' gives 0.
                        lista(i) = New Nodo(Clase.Crudo, "((" & Unir(hijos.Take(k)).Trim() & ") <> 0)")
                        lista(g) = New Nodo(Clase.Espacio, "")
                End Select
                If nuevo IsNot Nothing Then
                    hijos.RemoveRange(t, hijos.Count - t)
                    hijos.Add(New Nodo(Clase.Crudo, nuevo))
                End If
            End If
        Next
    End Sub

    ' Last index (in idx) of the operand that starts at idx(p), or -1 if idx(p) starts no operand.
    Private Function FinUnidad(lista As List(Of Nodo), idx As List(Of Integer), p As Integer) As Integer
        Dim n = lista(idx(p))
        Select Case n.Tipo
            Case Clase.Cadena, Clase.Numero, Clase.Crudo, Clase.Grupo : Return p
            Case Clase.Nombre
                Dim llamada = p + 1 < idx.Count AndAlso lista(idx(p + 1)).Tipo = Clase.Grupo
                If llamada AndAlso (Not Palabras.Contains(n.Texto) OrElse n.Es("LEFT") OrElse n.Es("RIGHT")) Then Return p + 1
                Return If(Palabras.Contains(n.Texto), -1, p)
        End Select
        Return -1
    End Function

    Private Function EsTexto(lista As List(Of Nodo), idx As List(Of Integer), desde As Integer, hasta As Integer) As Boolean
        Dim n = lista(idx(desde))
        If n.Tipo = Clase.Cadena Then Return True
        If n.Tipo = Clase.Grupo Then
            Dim s = Unir(n.Hijos).Trim()
            Return s.StartsWith("'") OrElse s.StartsWith("CONCAT(", StringComparison.OrdinalIgnoreCase)
        End If
        If n.Tipo <> Clase.Nombre OrElse hasta = desde Then Return False
        Dim hijos = lista(idx(hasta)).Hijos
        If FuncionesTexto.Contains(n.Texto) Then Return True
        If n.Es("CAST") OrElse n.Es("CONVERT") Then Return Regex.IsMatch(Unir(hijos), "\b(N?VAR)?N?CHAR\b", RegexOptions.IgnoreCase)
        If n.Es("IFNULL") OrElse n.Es("ISNULL") OrElse n.Es("COALESCE") Then Return hijos.Any(Function(h) h.Tipo = Clase.Cadena)
        Return False
    End Function

    ' Chains of + whose terms include text become CONCAT(...).
    Private Sub Concatenar(lista As List(Of Nodo))
        Dim idx = Enumerable.Range(0, lista.Count).Where(Function(k) lista(k).Tipo <> Clase.Espacio).ToList()
        Dim p = 0
        While p < idx.Count
            Dim fin = FinUnidad(lista, idx, p)
            If fin < 0 Then p += 1 : Continue While
            Dim unidades As New List(Of (Desde As Integer, Hasta As Integer)) From {(p, fin)}
            Dim q = fin
            While q + 2 < idx.Count AndAlso lista(idx(q + 1)).EsSimbolo("+")
                Dim f2 = FinUnidad(lista, idx, q + 2)
                If f2 < 0 Then Exit While
                unidades.Add((q + 2, f2)) : q = f2
            End While
            Dim aritmetica = Function(k As Integer) k >= 0 AndAlso k < idx.Count AndAlso lista(idx(k)).Tipo = Clase.Simbolo AndAlso "*/%-".Contains(lista(idx(k)).Texto)
            ' SQL Server adds '1' + 1 as numbers (giving 2) because int outranks varchar, but a
            ' chain with any text term becomes CONCAT here and gives '11'.
            If unidades.Count > 1 AndAlso Not aritmetica(p - 1) AndAlso Not aritmetica(q + 1) AndAlso
               unidades.Any(Function(u) EsTexto(lista, idx, u.Desde, u.Hasta)) Then
                Dim hijos As New List(Of Nodo)
                For Each u In unidades
                    If hijos.Count > 0 Then hijos.Add(New Nodo(Clase.Simbolo, ", "))
                    hijos.AddRange(lista.GetRange(idx(u.Desde), idx(u.Hasta) - idx(u.Desde) + 1))
                Next
                Dim inicio = idx(p)
                lista.RemoveRange(inicio, idx(q) - inicio + 1)
                lista.InsertRange(inicio, {New Nodo(Clase.Nombre, "CONCAT"), New Nodo(Clase.Grupo, "", hijos)})
                idx = Enumerable.Range(0, lista.Count).Where(Function(k) lista(k).Tipo <> Clase.Espacio).ToList()
                p = idx.IndexOf(inicio) + 2
            Else
                p = q + 1
            End If
        End While
    End Sub

    Private Sub Top(lista As List(Of Nodo))
        For i = 0 To lista.Count - 1
            If Not lista(i).Es("SELECT") Then Continue For
            Dim j = Sig(lista, i)
            If j >= 0 AndAlso (lista(j).Es("DISTINCT") OrElse lista(j).Es("ALL")) Then j = Sig(lista, j)
            If j < 0 OrElse Not lista(j).Es("TOP") Then Continue For
            Dim a = Sig(lista, j)
            If a < 0 Then Continue For
            Dim cuantos = If(lista(a).Tipo = Clase.Grupo, Unir(lista(a).Hijos).Trim(), lista(a).Texto)
            Dim fin = lista.Count
            For k = a + 1 To lista.Count - 1
                If lista(k).Es("UNION") OrElse lista(k).Es("EXCEPT") OrElse lista(k).Es("INTERSECT") Then fin = k : Exit For
            Next
            lista.Insert(fin, New Nodo(Clase.Crudo, " LIMIT " & cuantos & If(fin < lista.Count, " ", "")))
            lista(j) = New Nodo(Clase.Espacio, "")
            lista(a) = New Nodo(Clase.Espacio, "")
        Next
    End Sub

    ' ---- whole statements ----
    Private Sub Sentencia(lista As List(Of Nodo), contarParametros As Func(Of String, Integer))
        Dim s = Sig(lista, -1)
        If s < 0 OrElse lista(s).Tipo <> Clase.Nombre Then Return
        If lista(s).Es("DELETE") Then
            Dim t = Sig(lista, s)
            If t >= 0 AndAlso lista(t).Tipo = Clase.Nombre AndAlso Not lista(t).Es("FROM") Then
                Dim u = Sig(lista, t)
                If u < 0 OrElse Not lista(u).Es("FROM") Then lista.Insert(t, New Nodo(Clase.Crudo, "FROM "))
            End If
            Return
        End If
        Dim p = s
        If lista(s).Es("EXEC") OrElse lista(s).Es("EXECUTE") Then
            p = Sig(lista, s)
            If p < 0 OrElse lista(p).Tipo <> Clase.Nombre Then Return
        ElseIf Sentencias.Contains(lista(s).Texto) OrElse lista(s).Texto.StartsWith("@") Then
            Return
        End If
        Dim proc = lista(p).Texto
        Dim args As New List(Of String)
        Dim actual As New List(Of Nodo)
        For k = p + 1 To lista.Count
            If k < lista.Count AndAlso Not lista(k).EsSimbolo(",") Then actual.Add(lista(k)) : Continue For
            Dim sig = actual.Where(Function(x) x.Tipo <> Clase.Espacio).ToList()
            If sig.Count = 1 AndAlso sig(0).Tipo = Clase.Nombre AndAlso Not sig(0).Texto.StartsWith("@") AndAlso Not sig(0).Es("NULL") Then
                args.Add(If(sig(0).Es("DEFAULT"), "NULL", "'" & sig(0).Texto.Trim("`"c).Replace("'", "''") & "'"))
            ElseIf sig.Count > 0 OrElse k < lista.Count OrElse args.Count > 0 Then
                args.Add(If(sig.Count = 0, "NULL", Unir(actual).Trim()))
            End If
            actual.Clear()
        Next
        Dim total = contarParametros(proc.Split("."c).Last().Trim("`"c, """"c))
        ' A missing trailing argument, like DEFAULT above, becomes NULL; SQL Server would use the
        ' parameter's declared default instead, or fail if it has none.
        While total > args.Count
            args.Add("NULL")
        End While
        lista.Clear()
        lista.Add(New Nodo(Clase.Crudo, "CALL " & proc & "(" & String.Join(", ", args) & ")"))
    End Sub
End Module
