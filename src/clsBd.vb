Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.Windows.Forms
Imports System.Data

Public Class clsBd
    ''' <summary>
    ''' Assigning from cadenasql at construction means methods that read cadserver keep the
    ''' connection string current when the instance was created, while methods that read cadenasql
    ''' directly see its value at call time.
    ''' </summary>
    Dim cadserver As String = cadenasql
    ''' <summary>
    ''' Shared connection used by actualizaDatos, generarCodigo, buscarid, llenarcbo, llenarList and
    ''' verDatos; the adapters open and close it themselves when it is closed, and the two
    ''' ExecuteScalar methods open it and then close it after the scalar.
    ''' </summary>
    Dim Cn As New SqlClient.SqlConnection(cadenasql)

    ''' <summary>
    ''' ToString returns Loc_Nombre so a ComboBox shows the name while the selected item still
    ''' carries loc_id.
    ''' </summary>
    Public Structure LocalArea
        Public loc_id As Long
        Public Loc_Nombre As String
        Public Overrides Function ToString() As String
            Return Loc_Nombre
        End Function

    End Structure

    ''' <summary>
    ''' A ComboBox shows the plate, and the selected item keeps id and Nro.
    ''' </summary>
    Public Structure Unidad
        Public id As Long
        Public Nro As String
        Public Placa As String
        Public Overrides Function ToString() As String
            Return Placa
        End Function
    End Structure
    ''' <summary>
    ''' The caller's query must return columns named loc_id and Loc_Nombre. A DBNull in either
    ''' throws on assignment. Items are appended without clearing, so a second call lists every area
    ''' twice.
    ''' </summary>
    Public Sub LlenarLocalArea(ByRef xcombo As ComboBox, cad As String)
        Dim da As New SqlDataAdapter(cad, cadenasql)
        Dim dt As New DataTable
        da.Fill(dt)
        For Each dr As DataRow In dt.Rows
            Dim tipos As LocalArea
            tipos.loc_id = dr("loc_id")
            tipos.Loc_Nombre = dr("Loc_Nombre")
            xcombo.Items.Add(tipos)
        Next
    End Sub
    Public Sub LlenaUnidades(ByRef cbo As ComboBox)
        ' Keeps only buses whose Bus_Nro sorts below 'a' under the column collation and that are
        ' not INOPERATIVO. "order by 2" sorts by Bus_Nro.
        Dim cadsql As String = "Select Bus_id,Bus_Nro,Bus_placa from T_Buses where bus_nro<'a' And bus_estado<>'INOPERATIVO' order by 2"
        Dim da As New SqlDataAdapter(cadsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        For Each dr As DataRow In dt.Rows
            ' Each row becomes a new Unidad value, so the combo holds copies that later edits to
            ' the table do not affect.
            Dim Bus As Unidad
            Bus.id = dr("Bus_id")
            Bus.Nro = dr("Bus_nro")
            Bus.Placa = dr("Bus_placa")
            cbo.Items.Add(Bus)
        Next
        dt.Dispose()
        da.Dispose()

    End Sub

    Public Structure Empleado
        Public id As Long
        Public Nombre As String
        Public Overrides Function ToString() As String
            Return Nombre
        End Function
    End Structure
    ''' <summary>
    ''' Fills the combo with active employees of one Cargo, sent as a parameter. A Nothing Tipo is
    ''' sent as an empty string, so the parameter always has a value. Errors show the full exception
    ''' text, and any items already added stay in the combo.
    ''' </summary>
    Public Sub llenaEmpleado(ByRef cbo As ComboBox, Tipo As String)
        Dim cadsql As String = "Select emp_id,Emp_Datos from v_empleados where Cargo=@Tipo and Estado='activo' order by Emp_datos"
        Dim da As New SqlDataAdapter(cadsql, cadserver)
        da.SelectCommand.Parameters.AddWithValue("@Tipo", If(Tipo, ""))
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            For Each dr As DataRow In dt.Rows
                Dim conduc As Empleado
                conduc.id = dr("emp_id")
                conduc.Nombre = dr("Emp_datos")
                cbo.Items.Add(conduc)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the first row of the caller's login query by column position: 0 user id, 1 name, 3
    ''' local id, 4 local name, 5 area, 6 operation type, 7 level, 8 caja id, 9 role. The query must
    ''' return at least ten columns. Column 2 is never read. Success fills the module-level session
    ''' variables.
    ''' </summary>
    Public Function ValidaUser(cadsql As String) As Boolean
        Dim user As Boolean
        Dim da As New SqlDataAdapter(cadsql, cadenasql)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            xus_id = dt.Rows(0)(0)
            xus = CStr(dt.Rows(0)(1))
            ' The local id read here is replaced by the lookups below in both branches.
            xloc_id = CStr(dt.Rows(0)(3))
            xlocalus = CStr(dt.Rows(0)(4))
            xarea = CStr(dt.Rows(0)(5))
            xcopera = dt.Rows(0)(6)
            xcaja_id = dt.Rows(0)(8)
            xRol = dt.Rows(0)(9)
            user = True
            ' For TIENDA users the local comes from the user's own row and is copied into xlocal.
            ' Any other user keeps whatever xlocal held before this call.
            If UCase(xcopera) = "TIENDA" Then
                ' Quotes in the name are doubled so it stays inside the SQL literal. When no local
                ' matches, buscarDATO returns "0".
                xloc_id = buscarDATO("Select loc_id From Locales Where loc_nombre='" + Replace(xlocalus, "'", "''") + "'")
                codEstab = buscarDATO("Select loc_codestab From Locales Where loc_nombre='" + Replace(xlocalus, "'", "''") + "'")
                xnivel = CInt(dt.Rows(0)(7))
                xlocal = xlocalus
            Else
                xloc_id = buscarDATO("Select loc_id From Locales Where loc_nombre='" + Replace(xlocal, "'", "''") + "'")
                codEstab = buscarDATO("Select loc_codestab From Locales Where loc_nombre='" + Replace(xlocal, "'", "''") + "'")
                xnivel = CInt(dt.Rows(0)(7))
            End If

            If UCase(xarea) <> "TODOS" Then
                MDIPrincipal.VentasToolStripMenuItem.Enabled = False
            End If


        Else
            ' A failed login clears only id, name, area and employee. The local, level, caja and
            ' role variables keep their previous values.
            xus_id = 0
            xus = ""
            xarea = ""
            xempleado = ""
            user = False
        End If

        Return user
    End Function

    ''' <summary>
    ''' Binds the result even when it has no rows. Errors from Fill are raised to the caller because
    ''' the call is outside the Try.
    ''' </summary>
    Public Sub LLenarGridview(ByRef Dgv1 As DataGridView, cadsql As String)
        Dim da As New SqlDataAdapter(cadsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        Dgv1.DataSource = dt
        Try
            If dt.Rows.Count = 0 Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Parameters are moved into this command's collection. A SqlParameter can belong to only one
    ''' command's collection, so reusing the same instances in a later call raises an error; build a
    ''' new list per call.
    ''' </summary>
    Public Sub LLenarGridview2(ByRef Dgv1 As DataGridView, storedProcedure As String, parametros As List(Of SqlParameter))
        Try
            Using cn As New SqlConnection(cadserver)

                Using cmd As New SqlCommand(storedProcedure, cn)
                    cmd.CommandType = CommandType.StoredProcedure

                    ' Verifica la lista de parámetros
                    If parametros IsNot Nothing Then
                        For Each p As SqlParameter In parametros
                            cmd.Parameters.Add(p)
                        Next
                    End If

                    Dim da As New SqlDataAdapter(cmd)
                    Dim dt As New DataTable
                    ' Fill opens the closed connection and closes it again, so no explicit Open is
                    ' needed.
                    da.Fill(dt)

                    Dim rowCount As Integer = dt.Rows.Count

                    ' The DataTable is disconnected, so the grid keeps its rows after the
                    ' connection is disposed.
                    Dgv1.DataSource = dt
                End Using
            End Using

        Catch ex As Exception
            MsgBox("Error al llenar el DataGridView: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Runs a non-query on its own connection. Open is outside the Try, so a connection failure
    ''' reaches the caller. Execution errors are only shown in a message box, so the caller cannot
    ''' tell a failed save from a successful one.
    ''' </summary>
    Public Sub GuardarDatos(Cadsql As String)

        Dim Cn_guardar As New SqlConnection
        Cn_guardar.ConnectionString = cadserver
        Cn_guardar.Open()
        Dim eje_guardar As New SqlCommand
        eje_guardar.CommandText = Cadsql
        eje_guardar.Connection = Cn_guardar

        Try
            Dim resp As Integer = eje_guardar.ExecuteNonQuery()
            If resp <> 0 Then
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Cn_guardar.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Returns the first column of the first row as a String, or Nothing when the query returns no
    ''' rows. The shared Cn is opened only if it is closed.
    ''' </summary>
    Public Function actualizaDatos(sql As String)
        Dim datos As String
        If Cn.State = ConnectionState.Closed Then Cn.Open()
        Dim cmd As New SqlCommand(sql, Cn)
        datos = cmd.ExecuteScalar
        Cn.Close()


        Return datos
    End Function

    ''' <summary>
    ''' A save that writes a header and its lines holds one transaction: EjecutarSP and
    ''' EjecutarSPyObtenerID run in it from IniciarTransaccion until TerminarTransaccion commits
    ''' it or rolls it back.
    ''' </summary>
    Private transaccion As SqlTransaction

    ''' <summary>
    ''' Opens a dedicated connection that the transaction owns until TerminarTransaccion disposes
    ''' it. Each call must be paired with exactly one TerminarTransaccion.
    ''' </summary>
    Public Sub IniciarTransaccion()
        Dim cnTransaccion As New SqlConnection(cadserver)
        cnTransaccion.Open()
        transaccion = cnTransaccion.BeginTransaction()
    End Sub

    ''' <summary>
    ''' Does nothing when no transaction is active. The Finally block disposes the connection and
    ''' clears the field even if Commit or Rollback throws, so the next IniciarTransaccion starts
    ''' clean.
    ''' </summary>
    Public Sub TerminarTransaccion(confirmar As Boolean)
        If transaccion Is Nothing Then Exit Sub
        Dim cnTransaccion As SqlConnection = transaccion.Connection
        Try
            If confirmar Then transaccion.Commit() Else transaccion.Rollback()
        Finally
            cnTransaccion.Dispose()
            transaccion = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' While a transaction is active, the command runs on the transaction's already open
    ''' connection, and the local cn is created but never opened. Otherwise the command opens its
    ''' own connection. Exceptions are rethrown so a caller can roll the transaction back.
    ''' </summary>
    Public Sub EjecutarSP(storedProcedure As String, parametros As List(Of SqlParameter))
        Try
            ' Usando bloques Using para manejar la conexión y el comando de manera segura
            Using cn As New SqlConnection(cadserver)
                Using cmd As New SqlCommand(storedProcedure, If(transaccion Is Nothing, cn, transaccion.Connection), transaccion)
                    cmd.CommandType = CommandType.StoredProcedure

                    ' Verificación de que la lista de parámetros no sea nula
                    If parametros IsNot Nothing Then
                        For Each p As SqlParameter In parametros
                            cmd.Parameters.Add(p)
                        Next
                    End If

                    ' Abrir la conexión antes de ejecutar el comando
                    If transaccion Is Nothing Then cn.Open()

                    ' Ejecutar el procedimiento almacenado
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns -1 when an exception occurred, after showing it, and 0 when the scalar is Nothing,
    ''' DBNull or not numeric. Otherwise it returns the scalar as an Integer; a scalar of 42, even
    ''' as a decimal, gives 42. Because errors are not rethrown, a caller inside a transaction must
    ''' check for -1 before committing.
    ''' </summary>
    Public Function EjecutarSPyObtenerID(storedProcedure As String, parametros As List(Of SqlParameter)) As Integer
        Dim vg_ID As Integer = -1
        Dim resultado As Object

        Try
            Using cn As New SqlConnection(cadserver)
                Using cmd As New SqlCommand(storedProcedure, If(transaccion Is Nothing, cn, transaccion.Connection), transaccion)
                    cmd.CommandType = CommandType.StoredProcedure

                    ' Agregar parámetros al comando
                    If parametros IsNot Nothing Then
                        For Each p As SqlParameter In parametros
                            cmd.Parameters.Add(p)
                        Next
                    End If

                    ' Abrir la conexión
                    If transaccion Is Nothing Then cn.Open()

                    ' Ejecutar el procedimiento almacenado y obtener el resultado
                    resultado = cmd.ExecuteScalar()

                    ' Validar si el resultado es un número entero y retornarlo
                    If resultado IsNot Nothing AndAlso IsNumeric(resultado) Then
                        vg_ID = Convert.ToInt32(resultado)
                    Else
                        ' Si el resultado no es un número válido, retornar 0
                        vg_ID = 0
                    End If
                End Using
            End Using
        Catch ex As SqlClient.SqlException
            ' Capturar excepciones de SQL y mostrar error detallado
            MsgBox("Error SQL: " & ex.Number & vbCrLf &
                   "Mensaje: " & ex.Message & vbCrLf &
                   "Procedimiento: " & ex.Procedure & vbCrLf &
                   "Línea: " & ex.LineNumber, MsgBoxStyle.Critical)
        Catch ex As Exception
            ' Capturar otras excepciones y mostrar error
            MsgBox("Error general: " & ex.Message, MsgBoxStyle.Critical)
        End Try

        Return vg_ID ' Retornar el id generado o el valor por defecto (-1 o 0)
    End Function

    ''' <summary>
    ''' Always uses its own connection and ignores any active transaction. Returns the first column
    ''' of the first row as text, or "" when there is no result or an error occurs.
    ''' </summary>
    Public Function EjecutarSP_JSON(storedProcedure As String, parametros As List(Of SqlParameter)) As String
        Try
            Using cn As New SqlConnection(cadserver)
                Using cmd As New SqlCommand(storedProcedure, cn)
                    cmd.CommandType = CommandType.StoredProcedure

                    If parametros IsNot Nothing Then
                        For Each p As SqlParameter In parametros
                            cmd.Parameters.Add(p)
                        Next
                    End If

                    cn.Open()
                    Dim result = cmd.ExecuteScalar()
                    If result IsNot Nothing Then
                        Return result.ToString()
                    End If

                    Return ""
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error al obtener JSON: " & ex.Message, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Val parses the leading numeric part of the text: "12abc" gives 12 and an empty string gives
    ''' 0. The Double result is converted to Long, and 0 is also returned when there are no rows.
    ''' </summary>
    Public Function buscarCodigo(cadsql As String) As Long
        Dim da As New SqlDataAdapter(cadsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return Val("" & dt.Rows(0)(0))
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Returns a DataSet holding one table named "Datos", typed only as Object.
    ''' </summary>
    Public Function cargaDatos(sql As String)
        Dim da As New SqlDataAdapter(sql, cadserver)
        Dim dr As New DataSet

        da.Fill(dr, "Datos")

        Return dr

    End Function

    ''' <summary>
    ''' With no rows, the 0 is converted to the String "0". A DBNull in the first cell throws when
    ''' converted to String.
    ''' </summary>
    Public Function buscarDATO(cadsql As String) As String
        Dim da As New SqlDataAdapter(cadsql, cadenasql)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0)(0)
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' A DBNull first cell or an empty result both give 0. Any other value is converted to Double
    ''' and throws if it is not numeric.
    ''' </summary>
    Public Function buscarValor(cadsql As String) As Double
        Dim da As New SqlDataAdapter(cadsql, cadenasql)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)(0)) Then
            Return dt.Rows(0)(0)
        Else
            Return 0
        End If
    End Function

    ''-------------------------------------------------------------
    ''funcion para usarlo en cualquier parte
    Public Function BuscarValorSP(storedProcedure As String, Optional parametros As List(Of SqlParameter) = Nothing) As Double
        Try
            Using cn As New SqlConnection(cadenasql)
                Using cmd As New SqlCommand(storedProcedure, cn)
                    cmd.CommandType = Data.CommandType.StoredProcedure

                    If parametros IsNot Nothing Then
                        cmd.Parameters.AddRange(parametros.ToArray())
                    End If

                    cn.Open()
                    Dim resultado = cmd.ExecuteScalar()

                    If resultado Is Nothing OrElse resultado Is DBNull.Value Then
                        Return 0
                    End If

                    Return Convert.ToDouble(resultado)
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Returns the first cell as stored, including DBNull, or the Integer 0 when there are no rows.
    ''' The result is typed Object.
    ''' </summary>
    Public Function buscarid(sql As String)
        Dim da As New SqlDataAdapter(sql, Cn)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0)(0)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Clears the combo and adds the raw first-column value of every row.
    ''' </summary>
    Public Sub llenarcbo(ByRef combo As ComboBox, cadsql As String)
        Dim da As New SqlDataAdapter(cadsql, Cn)
        Dim dt As New DataTable
        da.Fill(dt)
        combo.Items.Clear()
        For Each dr As DataRow In dt.Rows
            combo.Items.Add(dr(0))
        Next

    End Sub

    ''' <summary>
    ''' Resetting DataSource to Nothing first forces a rebind to the new table. The query needs at
    ''' least two columns: column 0 becomes the value and column 1 the displayed text.
    ''' </summary>
    Public Sub LlenarCBO2(ByRef combo As ComboBox, cadsql As String)
        Dim da As New SqlDataAdapter(cadsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        combo.DataSource = Nothing
        combo.DataSource = dt
        combo.ValueMember = dt.Columns(0).ColumnName
        combo.DisplayMember = dt.Columns(1).ColumnName

    End Sub
    ''' <summary>
    ''' Clears the list and adds the first column of each row by index. llenarList below does the
    ''' same through the shared Cn.
    ''' </summary>
    Public Sub LlenarLST(ByRef lista As ListBox, cadsql As String)
        Dim n As Integer
        Dim da As New SqlDataAdapter(cadsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        lista.Items.Clear()
        For n = 0 To dt.Rows.Count - 1
            lista.Items.Add(dt.Rows(n)(0))
        Next
    End Sub
    Public Sub llenarList(ByRef lista As ListBox, cadsql As String)
        Dim da As New SqlDataAdapter(cadsql, Cn)
        Dim dt As New DataTable
        da.Fill(dt)
        lista.Items.Clear()
        For Each dr As DataRow In dt.Rows
            lista.Items.Add(dr(0))
        Next
    End Sub
    ''' <summary>
    ''' The query must return one number or NULL, such as a maximum code. The result is incremented
    ''' and zero-padded to seven digits: 41 gives "0000042", and NULL or no row gives "0000001".
    ''' Values from 9999999 upward produce more than seven digits, so 9999999 gives "10000000".
    ''' </summary>
    Public Function generarCodigo(sql As String)
        If Cn.State = ConnectionState.Closed Then Cn.Open()
        Dim cmd As New SqlCommand(sql, Cn)
        Dim codigo As Object
        codigo = cmd.ExecuteScalar
        Cn.Close()
        If IsDBNull(codigo) Then
            codigo = "0000001"
        Else
            codigo = (CInt(codigo) + 1).ToString("0000000")
        End If

        Return codigo
    End Function
    ''' <summary>
    ''' Returns the full result set. Query errors reach the caller.
    ''' </summary>
    Public Function LlenarDT(cadsql As String) As DataTable
        Dim da As New SqlDataAdapter(cadsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt

    End Function

    ''' <summary>
    ''' Unlike LLenarGridview2, errors are not caught and reach the caller. The same rule about
    ''' reusing SqlParameter instances applies.
    ''' </summary>
    Public Function LlenarDT2(storedProcedure As String, parametros As List(Of SqlParameter)) As DataTable
        Dim dt As New DataTable
        Using cn As New SqlConnection(cadserver)
            Using cmd As New SqlCommand(storedProcedure, cn)
                cmd.CommandType = CommandType.StoredProcedure

                ' Agregamos los parámetros al comando
                If parametros IsNot Nothing Then
                    For Each p As SqlParameter In parametros
                        cmd.Parameters.Add(p)
                    Next
                End If

                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' ToString turns a DBNull first cell into "". When there are no rows, the 0 becomes "0".
    ''' </summary>
    Public Function buscarDatostr(cadsql As String) As String
        Dim da As New SqlDataAdapter(cadsql, cadserver)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return CStr(dt.Rows(0)(0).ToString)
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Copies the grid's bound source into the caller's variable. The source must be a DataTable or
    ''' Nothing, or the conversion throws.
    ''' </summary>
    Public Sub verDatosDT(ByRef dt As DataTable, ByRef grilla As DataGridView)
        dt = grilla.DataSource
    End Sub

    ''' <summary>
    ''' Binds the query result to the grid through the shared Cn.
    ''' </summary>
    Public Sub verDatos(ByRef grilla As DataGridView, ByRef cadsql As String)
        Dim da As New SqlDataAdapter(cadsql, Cn)
        Dim dt As New DataTable
        da.Fill(dt)
        grilla.DataSource = dt
    End Sub
    ''' <summary>
    ''' Runs a non-query on a fresh connection. Errors reach the caller, and Using disposes the
    ''' connection either way.
    ''' </summary>
    Public Sub actualizaDato(sql As String)

        Using conn As New SqlConnection(cadserver)
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim cmd As New SqlCommand(sql, conn)
        cmd.ExecuteNonQuery()
        conn.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Returns the first cell as a String, or Nothing when the query returns no rows. A DBNull cell
    ''' throws on conversion.
    ''' </summary>
    Public Function actualizaDato2(sql As String)
        Dim dato As String
        Using conn As New SqlConnection(cadenasql)
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim cmd As New SqlCommand(sql, conn)
        dato = cmd.ExecuteScalar
        End Using

        Return dato
    End Function

    ''' <summary>
    ''' ToString returns xusuario so a list control shows the user name while the item keeps us_id.
    ''' </summary>
    Public Structure Usuario
        Public us_id As Integer
        Public xusuario As String
        Public Overrides Function ToString() As String
            Return xusuario
        End Function
    End Structure

End Class
