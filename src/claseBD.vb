Imports System.Data.SqlClient
Imports System.Net
Imports System.Drawing
Imports System.IO
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Text.Json
Imports System.Text
Imports System.Net.Http


''' <summary>
''' Central data-access helper that the forms call for SQL work and for JSON web-service calls. Most
''' query helpers take a complete SQL string from the caller and either fill a DataTable, bind it to
''' a control, or return its first cell. The web helpers post a JSON body and unpack one field of
''' the JSON reply.
''' </summary>
Public Class claseBD

    ''' <summary>
    ''' Shared connection used by the helpers that open it only when it is closed and close it again
    ''' afterwards. The Fill-based helpers hand it to a data adapter, which opens and closes it by
    ''' itself when it starts closed.
    ''' </summary>
    Dim Cn As New SqlConnection(cadenasql)
    ''' <summary>
    ''' Connection string for the helpers that build their own connection per call, so they never
    ''' touch the shared Cn.
    ''' </summary>
    Dim cadserver As String = cadenasql

    ''' <summary>
    ''' Returns every row whose estado is 'Activo', with the price columns, real stock and code in
    ''' the listed column order. The other query helpers look values up by column position, so that
    ''' order matters for any code reading this table the same way.
    ''' </summary>
    Function buscararticulo() As DataTable
        Dim sql As String

        sql = "Select art_id,Articulo,PrecioVenta,PrecioVentaMayor,PrecioDist,StockReal,Codigo from V_Articulos where estado='Activo'"
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(sql, Cn)
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Runs a statement that returns no rows on the shared connection. Nothing is returned, so the
    ''' caller cannot learn how many rows were affected.
    ''' </summary>
    Sub actualizaDatos(ByVal sql As String)
        If Cn.State = ConnectionState.Closed Then
            Cn.Open()
        End If
        Dim cmd As New SqlCommand(sql, Cn)
        cmd.ExecuteNonQuery()
        Cn.Close()
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row produced by the statement, converted to String.
    ''' When the statement produces no rows, ExecuteScalar yields Nothing.
    ''' </summary>
    Function actualizaDatos2(ByVal sql As String) As String
        If Cn.State = ConnectionState.Closed Then
            Cn.Open()
        End If
        Dim cmd As New SqlCommand(sql, Cn)
        Dim ID As String
        ID = cmd.ExecuteScalar
        Cn.Close()
        Return ID
    End Function

    ''' <summary>
    ''' Computes the next seven-digit code from a scalar query, normally the current maximum code.
    ''' </summary>
    Function generarCodigo(ByVal sql As String)
        If Cn.State = ConnectionState.Closed Then
            Cn.Open()
        End If
        Dim cmd As New SqlCommand(sql, Cn)
        Dim codigo
        codigo = cmd.ExecuteScalar
        Cn.Close()
        ' A NULL scalar, such as MAX over an empty table, starts the sequence at "0000001". When
        ' no row comes back at all, ExecuteScalar returns Nothing, CInt(Nothing) is 0, and the
        ' result is also "0000001". A current value of 41 becomes 42 and is padded to "0000042".
        If IsDBNull(codigo) = True Then
            codigo = "0000001"
        Else
            codigo = CInt(codigo) + 1
            ' Early-bound: Mono's late binder reads codigo.ToString("0000000") as a character of ToString().
            codigo = CInt(codigo).ToString("0000000")
        End If
        Return codigo
    End Function

    ''' <summary>
    ''' Loads only the first column of each result row into the combo as plain items. Any earlier
    ''' items are removed first, so repeated calls do not accumulate entries.
    ''' </summary>
    Sub llenarcbo(ByRef combo As ComboBox, ByVal cadsql As String)
        Dim da As New SqlDataAdapter(cadsql, Cn)
        Dim dt As New DataTable
        'Obtener los datos
        da.Fill(dt)

        'Activar combo
        combo.Items.Clear()

        For Each lin As DataRow In dt.Rows
            combo.Items.Add(lin.Item(0))
        Next
    End Sub

    ''' <summary>
    ''' Same as llenarcbo but targets a ListBox: the previous items are cleared, then the first
    ''' column of each row is added.
    ''' </summary>
    Sub llenarList(ByRef lista As ListBox, ByVal cadsql As String)
        Dim da As New SqlDataAdapter(cadsql, Cn)
        Dim dt As New DataTable
        'Obtener los datos
        da.Fill(dt)

        'Activar lista
        lista.Items.Clear()

        For Each lin As DataRow In dt.Rows
            lista.Items.Add(lin.Item(0))
        Next
    End Sub

    ''' <summary>
    ''' Binds the whole result table to the combo. The query must return columns aliased exactly
    ''' mostrar (text shown) and elegido (SelectedValue), or the binding will not find them.
    ''' DisplayMember and ValueMember are set before DataSource so the binding picks them up when
    ''' the data arrives.
    ''' </summary>
    Sub llenarcombos(ByRef combo As ComboBox, ByVal cadsql As String)
        Dim da As New SqlDataAdapter(cadsql, Cn)
        Dim dt As New DataTable
        'Obtener los datos
        da.Fill(dt)
        'Activar combo
        combo.DisplayMember = "mostrar"
        combo.ValueMember = "elegido"
        combo.DataSource = dt
    End Sub

    ''' <summary>
    ''' Replaces the grid's data source with a fresh table built from the query. The grid's columns
    ''' follow the query's columns.
    ''' </summary>
    Sub verDatos(ByRef grilla As DataGridView, ByRef cadsql As String)
        Dim da As New SqlDataAdapter(cadsql, Cn)
        Dim dt As New DataTable
        'Obtener los datos
        da.Fill(dt)
        grilla.DataSource = dt
    End Sub

    ''' <summary>
    ''' Combo item that carries an employee id alongside the display name, so a selection can be
    ''' cast back to Empleado to read emp_id.
    ''' </summary>
    Structure Empleado
        Public emp_id As Integer
        Public emp_nombre As String
        ''' <summary>
        ''' The combo draws items through ToString, so returning the name shows the name while the
        ''' id stays inside the item.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Me.emp_nombre
        End Function
    End Structure

    ''' <summary>
    ''' Fills the combo with one Empleado per active employee, sorted by name. CInt and CStr on the
    ''' row fields require non-NULL emp_id and emp_nombre.
    ''' </summary>
    Sub llenarempleado(ByRef combo As ComboBox)
        Dim Sql As String = "Select emp_id,Emp_Nombre from Empleados where emp_estado='Activo' Order by emp_Nombre"
        Dim Da As New SqlDataAdapter(Sql, Cn)
        Dim Dt As New DataTable

        Da.Fill(Dt)

        combo.Items.Clear()
        Dim emp As Empleado
        For Each Lin As DataRow In Dt.Rows
            emp = New Empleado
            emp.emp_id = CInt(Lin.Item("emp_id"))
            emp.emp_nombre = CStr(Lin.Item("emp_nombre"))
            combo.Items.Add(emp)
        Next
    End Sub

    ''' <summary>
    ''' Returns the first cell of the first row as Object, or the Integer 0 when the query yields no
    ''' rows. A caller cannot tell "no row" apart from a real value of 0.
    ''' </summary>
    Function buscarid(ByVal sql As String)
        Dim da As New SqlDataAdapter(sql, Cn)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0).Item(0)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Copies the grid's current DataSource back into the caller's variable through ByRef. This
    ''' only works when the grid was bound to a DataTable, as verDatos and the LLenarGridview
    ''' helpers do.
    ''' </summary>
    Sub verDatosDT(ByRef dt As DataTable, ByRef grilla As DataGridView)
        dt = grilla.DataSource
    End Sub

    ''' <summary>
    ''' First cell of the first row as text, or "" when there is no row. A NULL cell also becomes
    ''' "", because DBNull converts to an empty string.
    ''' </summary>
    Function obtener_datosruc(ByVal SQL As String) As String
        Dim da As New SqlDataAdapter(SQL, Cn)
        Dim dt As New DataTable
        'Obtener los datos
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0).Item(0).ToString
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Passes the connection string instead of Cn, so the adapter creates and disposes its own
    ''' connection.
    ''' </summary>
    Public Function buscarValor(ByVal cadsql As String) As Double
        Dim da As New SqlDataAdapter(cadsql, cadenasql)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Dim res As String = (dt.Rows(0).Item(0)).ToString
            ' A NULL first cell turns into "" through ToString, and then into "0". The String
            ' result is converted implicitly to Double on return, so "12.5" becomes 12.5 and a
            ' NULL becomes 0.
            If res = "" Then res = CStr(0)
            Return res
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Returns the first cell of the first row, or the text "0" when the query yields no rows.
    ''' </summary>
    Public Function buscarDATO(ByVal cadsql As String) As String
        Dim da As New SqlDataAdapter(cadsql, cadenasql)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0).Item(0)
        Else
            Return CStr(0)
        End If
    End Function

    ''' <summary>
    ''' Executes on a private connection built from cadserver. The confirmation message appears only
    ''' when at least one row was affected. Execution errors are shown in a message box and
    ''' swallowed, while a failure in Open happens before the Try block and reaches the caller.
    ''' </summary>
    Sub GuardarDatos(ByVal Cadsql As String)
        Dim TCn As New SqlClient.SqlConnection
        TCn.ConnectionString = cadserver
        TCn.Open()

        Dim Tcmd As New SqlClient.SqlCommand
        Tcmd.CommandText = Cadsql
        Tcmd.Connection = TCn

        Try
            Dim res As Integer
            res = Tcmd.ExecuteNonQuery()
            If res <> 0 Then
                MsgBox("FACTURA GUARDADA EN TSUNAT")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            TCn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Behaves the same as actualizaDatos2: runs on the shared connection and returns the first
    ''' scalar as String, or Nothing when no rows come back.
    ''' </summary>
    Function actualizarDatos(ByVal sql As String)
        If Cn.State = ConnectionState.Closed Then
            Cn.Open()
        End If
        Dim cmd As New SqlCommand(sql, Cn)
        Dim ID As String
        ID = cmd.ExecuteScalar
        Cn.Close()
        Return ID
    End Function

    ''' <summary>
    ''' Same flow as GuardarDatos, but against any database whose connection string the caller
    ''' passes in, with a generic confirmation message.
    ''' </summary>
    Sub GuardarTSUNAT(ByVal cadcnx As String, ByVal Cadsql As String)
        Dim TCn As New SqlClient.SqlConnection
        TCn.ConnectionString = cadcnx
        TCn.Open()

        Dim Tcmd As New SqlClient.SqlCommand
        Tcmd.CommandText = Cadsql
        Tcmd.Connection = TCn

        Try
            Dim res As Integer
            res = Tcmd.ExecuteNonQuery()
            If res <> 0 Then
                MsgBox("REGISTRO GUARDADO")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            TCn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs a statement on a connection built from the caller's string. The Finally block closes
    ''' that connection, and any exception still propagates to the caller.
    ''' </summary>
    Sub actualizaTSUNAT(ByVal cadcnx As String, ByVal sql As String)
        Dim cn As New SqlConnection(cadcnx)
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim cmd As New SqlCommand(sql, cn)
        Try
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the query's result table to the grid using a connection built from cadserver. Errors
    ''' from Fill occur before the Try block and therefore reach the caller.
    ''' </summary>
    Sub LLenarGridview(ByRef Dgv1 As DataGridView,
                    ByVal cadsql As String)
        Dim daBD As New SqlDataAdapter(cadsql, cadserver)
        Dim dtBD As New DataTable
        daBD.Fill(dtBD)
        Dgv1.DataSource = dtBD
        Try
            If dtBD.Rows.Count = 0 Then
            Else

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the query's result as a new DataTable. The adapter opens and closes its own
    ''' connection.
    ''' </summary>
    Function LlenarDT(ByVal cadsql As String) As DataTable
        Dim daBD As New SqlDataAdapter(cadsql, cadserver)
        Dim dtBD As New DataTable
        daBD.Fill(dtBD)
        Return dtBD
    End Function

    ''' <summary>
    ''' Runs a stored procedure with the given parameters and binds the result to the grid. Any
    ''' error is reported in a message box rather than thrown, and the grid keeps its previous
    ''' source in that case.
    ''' </summary>
    Public Sub LLenarGridview2(ByRef Dgv1 As DataGridView, ByVal storedProcedure As String, ByVal parametros As List(Of SqlParameter))
        Try
            Dim daBD As SqlDataAdapter
            Dim dtBD As DataTable
            Dim cntBD As Integer

            Using cn As New SqlConnection(cadserver)
                Using cmd As New SqlCommand(storedProcedure, cn)
                    cmd.CommandType = CommandType.StoredProcedure

                    ' Agregar parámetros al comando
                    If parametros IsNot Nothing Then
                        ' A SqlParameter can belong to only one command's collection at a time.
                        ' Callers should therefore build new parameter objects for each call
                        ' instead of reusing a list that has already been added once.
                        For Each param As SqlParameter In parametros
                            cmd.Parameters.Add(param)
                        Next
                    End If

                    daBD = New SqlDataAdapter(cmd)
                    dtBD = New DataTable()
                    daBD.Fill(dtBD)
                    cntBD = dtBD.Rows.Count

                    Dgv1.DataSource = dtBD
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error al llenar el DataGridView: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Executes a stored procedure and returns its JSON text. The function returns "" when the
    ''' procedure yields no rows and also after any error, which is shown in a message box.
    ''' </summary>
    Function EjecutarSP_JSON(ByVal storedProcedure As String, ByVal parametros As List(Of SqlParameter)) As String
        Try
            Using cn As New SqlConnection(cadserver)
                Using cmd As New SqlCommand(storedProcedure, cn)
                    cmd.CommandType = CommandType.StoredProcedure

                    ' Agregar parámetros al comando
                    If parametros IsNot Nothing Then
                        For Each param As SqlParameter In parametros
                            cmd.Parameters.Add(param)
                        Next
                    End If
                    cn.Open()
                    ' Obtener el JSON del SP
                    Dim json As String = ""
                    Using reader As SqlDataReader = cmd.ExecuteReader()
                        ' Concatenates column 0 of every row in order, so JSON emitted across
                        ' several rows is rejoined into one string. NULL cells are skipped.
                        While reader.Read()
                            If Not reader.IsDBNull(0) Then
                                json &= reader.GetString(0)
                            End If
                        End While
                    End Using
                    Return json
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error al obtener JSON: " & ex.Message, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function


    '############################# CODIGO QR #####################################################

    Sub CodigoQR(ByVal user As String, ByVal pass As String, ByVal url As String, ByVal codCPE As String, ByVal SerieCPE As String, ByVal NumCPE As Integer, ByRef Pic As PictureBox)
        'Web Service 
        Dim RptaWS As String = ""
        ' Request body: a nested user object holding the credentials, plus the document type,
        ' series and number as top-level properties. CodigoHash and urlPDF send this same shape.
        Dim _formData As New JObject(
            New JProperty("user", New JObject(
                New JProperty("username", user), New JProperty("password", pass))
                ),
            New JProperty("codCPE", codCPE),
            New JProperty("numSerieCPE", SerieCPE),
            New JProperty("numCPE", NumCPE)
            )
        'Esta es la direccion de Adonde se acceso con el WebService
        Dim LaUri As Uri
        Dim MyHttpWebRequest As HttpWebRequest
        Dim MyStreamWriter As StreamWriter
        Dim myHttpWebResonse As HttpWebResponse
        Dim myStreamReader As StreamReader
        Dim myString As String
        Dim ObjResponse As JObject

        Try
            LaUri = New Uri(url)
            Dim postDataString As String = _formData.ToString()
            ' Only https addresses are requested. For any other scheme, nothing is sent and the
            ' PictureBox stays unchanged.
            If LaUri.Scheme = Uri.UriSchemeHttps Then
                MyHttpWebRequest = WebRequest.Create(LaUri)
                MyHttpWebRequest.Method = "POST"
                MyHttpWebRequest.ContentLength = postDataString.Length
                MyHttpWebRequest.ContentType = "application/json"
                MyStreamWriter = New StreamWriter(MyHttpWebRequest.GetRequestStream())
                MyStreamWriter.Write(postDataString)
                MyStreamWriter.Close()

                myHttpWebResonse = MyHttpWebRequest.GetResponse()
                myStreamReader = New StreamReader(myHttpWebResonse.GetResponseStream())
                myString = myStreamReader.ReadToEnd()
                ObjResponse = JObject.Parse(myString)

                ' Reads pdfQRCode from the reply, strips one surrounding double quote from each
                ' end if present, and decodes the remaining Base64 into image bytes. A missing
                ' property or invalid Base64 falls into the general catch.
                Dim pdfQRCode As String = ObjResponse("pdfQRCode").ToString()

                ' Eliminar las comillas dobles al inicio y al final
                If pdfQRCode.StartsWith("""") Then
                    pdfQRCode = pdfQRCode.Substring(1)
                End If

                If pdfQRCode.EndsWith("""") Then
                    pdfQRCode = pdfQRCode.Substring(0, pdfQRCode.Length - 1)
                End If

                ' Convertir la cadena Base64 a bytes
                Dim bytes As Byte() = Convert.FromBase64String(pdfQRCode)

                ' Crear un objeto MemoryStream a partir de los bytes
                Dim memoryStream As New MemoryStream(bytes)

                ' Crear un objeto Image a partir del MemoryStream
                Pic.Image = Image.FromStream(memoryStream)

                ' Ajustar el PictureBox al tamaño de la imagen
                Pic.SizeMode = PictureBoxSizeMode.StretchImage

                ' RptaWS records "OK" or "-1", but the Sub does not return it. Callers only see
                ' the image or a message box.
                myHttpWebResonse.Close()
                RptaWS = "OK"
            End If
        Catch expWeb As WebException
            MsgBox(Err.Description)
            RptaWS = "-1"
        Catch ex As Exception
            MsgBox(Err.Description)
            RptaWS = "-1"
        End Try
    End Sub

    ''' <summary>
    ''' Posts the same request shape as CodigoQR and reads the reply's codigo field. A codigo of "0"
    ''' returns hashCode. Any other value returns "ERROR|" followed by the reply's mensaje. A web or
    ''' parsing failure shows a message box and returns "-1".
    ''' </summary>
    Function CodigoHash(ByVal user As String, ByVal pass As String, ByVal url As String, ByVal codCPE As String, ByVal SerieCPE As String, ByVal NumCPE As Integer) As String
        'Web Service 
        Dim RptaWS As String = ""
        Dim _formData As New JObject(
            New JProperty("user", New JObject(
                New JProperty("username", user), New JProperty("password", pass))
                ),
            New JProperty("codCPE", codCPE),
            New JProperty("numSerieCPE", SerieCPE),
            New JProperty("numCPE", NumCPE)
            )
        'Esta es la direccion de Adonde se acceso con el WebService
        Dim LaUri As Uri
        Dim MyHttpWebRequest As HttpWebRequest
        Dim MyStreamWriter As StreamWriter
        Dim myHttpWebResonse As HttpWebResponse
        Dim myStreamReader As StreamReader
        Dim myString As String
        Dim ObjResponse As JObject

        Try
            LaUri = New Uri(url)
            Dim postDataString As String = _formData.ToString()
            If LaUri.Scheme = Uri.UriSchemeHttps Then
                MyHttpWebRequest = WebRequest.Create(LaUri)
                MyHttpWebRequest.Method = "POST"
                MyHttpWebRequest.ContentLength = postDataString.Length
                MyHttpWebRequest.ContentType = "application/json"
                MyStreamWriter = New StreamWriter(MyHttpWebRequest.GetRequestStream())
                MyStreamWriter.Write(postDataString)
                MyStreamWriter.Close()

                myHttpWebResonse = MyHttpWebRequest.GetResponse()
                myStreamReader = New StreamReader(myHttpWebResonse.GetResponseStream())
                myString = myStreamReader.ReadToEnd()
                ' The reader and response are closed before parsing. The reply text is already
                ' held in myString, so parse errors cannot leave the response open.
                myStreamReader.Close()
                myHttpWebResonse.Close()
                ObjResponse = JObject.Parse(myString)

                Dim codigo As String = ObjResponse("codigo").ToString()
                ' The comparison is against the text "0", so a numeric 0 in the JSON also matches
                ' once it is converted with ToString.
                If codigo = "0" Then
                    Dim hashCode As String = ObjResponse("hashCode").ToString()
                    ' Eliminar las comillas dobles al inicio y al final
                    If hashCode.StartsWith("""") Then
                        hashCode = hashCode.Substring(1)
                    End If
                    If hashCode.EndsWith("""") Then
                        hashCode = hashCode.Substring(0, hashCode.Length - 1)
                    End If
                    Return hashCode
                Else
                    Dim err As String = "ERROR" + "|" + ObjResponse("mensaje").ToString()
                    Return err
                End If
            End If
        Catch expWeb As WebException
            MsgBox(Err.Description)
            RptaWS = "-1"
            Return RptaWS
        Catch ex As Exception
            MsgBox(Err.Description)
            RptaWS = "-1"
            Return RptaWS
        End Try
    End Function

    ''' <summary>
    ''' Uses the same request and reply handling as CodigoHash but returns pdfURL on success. The
    ''' outcomes are the same: the URL with surrounding quotes stripped, "ERROR|" plus mensaje, or
    ''' "-1" on exceptions.
    ''' </summary>
    Function urlPDF(ByVal user As String, ByVal pass As String, ByVal url As String, ByVal codCPE As String, ByVal SerieCPE As String, ByVal NumCPE As Integer) As String
        'Web Service 
        Dim RptaWS As String = ""
        Dim _formData As New JObject(
            New JProperty("user", New JObject(
                New JProperty("username", user), New JProperty("password", pass))
                ),
            New JProperty("codCPE", codCPE),
            New JProperty("numSerieCPE", SerieCPE),
            New JProperty("numCPE", NumCPE)
            )
        'Esta es la direccion de Adonde se acceso con el WebService
        Dim LaUri As Uri
        Dim MyHttpWebRequest As HttpWebRequest
        Dim MyStreamWriter As StreamWriter
        Dim myHttpWebResonse As HttpWebResponse
        Dim myStreamReader As StreamReader
        Dim myString As String
        Dim ObjResponse As JObject

        Try
            LaUri = New Uri(url)
            Dim postDataString As String = _formData.ToString()
            If LaUri.Scheme = Uri.UriSchemeHttps Then
                MyHttpWebRequest = WebRequest.Create(LaUri)
                MyHttpWebRequest.Method = "POST"
                MyHttpWebRequest.ContentLength = postDataString.Length
                MyHttpWebRequest.ContentType = "application/json"
                MyStreamWriter = New StreamWriter(MyHttpWebRequest.GetRequestStream())
                MyStreamWriter.Write(postDataString)
                MyStreamWriter.Close()

                myHttpWebResonse = MyHttpWebRequest.GetResponse()
                myStreamReader = New StreamReader(myHttpWebResonse.GetResponseStream())
                myString = myStreamReader.ReadToEnd()
                myStreamReader.Close()
                myHttpWebResonse.Close()
                ObjResponse = JObject.Parse(myString)

                Dim codigo As String = ObjResponse("codigo").ToString()
                If codigo = "0" Then
                    Dim urlSunat As String = ObjResponse("pdfURL").ToString()
                    ' Eliminar las comillas dobles al inicio y al final
                    If urlSunat.StartsWith("""") Then
                        urlSunat = urlSunat.Substring(1)
                    End If
                    If urlSunat.EndsWith("""") Then
                        urlSunat = urlSunat.Substring(0, urlSunat.Length - 1)
                    End If
                    Return urlSunat
                Else
                    Dim err As String = "ERROR" + "|" + ObjResponse("mensaje").ToString()
                    Return err
                End If
            End If
        Catch expWeb As WebException
            MsgBox(Err.Description)
            RptaWS = "-1"
            Return RptaWS
        Catch ex As Exception
            MsgBox(Err.Description)
            RptaWS = "-1"
            Return RptaWS
        End Try
    End Function
    ''' <summary>
    ''' Runs a statement on a private connection built from cadserver. The connection is closed in
    ''' Finally, and exceptions propagate to the caller.
    ''' </summary>
    Sub actualizaDato(ByVal sql As String)
        Dim cn As New SqlConnection(cadserver)
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim cmd As New SqlCommand(sql, cn)
        Try
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a taxpayer number at the endpoint and token stored in settings. On success, the
    ''' full reply is stored through a stored procedure and a one-row table is returned. The
    ''' returned table always has string columns ruc, razon and numero, so callers can read them by
    ''' name whatever the outcome.
    ''' </summary>
    Function consultaRUCNubefact(ByVal ruc) As DataTable

        Dim rpta As String = ""
        Dim rutaApi = My.Settings.RucRuta
        Dim Token = My.Settings.RucToken

        ' Creamos la tabla para almacenar las respuestas
        Dim dtSunat As New DataTable
        Dim Col1 As New DataColumn
        Col1.DataType = Type.GetType("System.String")
        Col1.ColumnName = "ruc"
        Dim Col2 As New DataColumn
        Col2.DataType = Type.GetType("System.String")
        Col2.ColumnName = "razon"
        Dim Col3 As New DataColumn
        Col3.DataType = Type.GetType("System.String")
        Col3.ColumnName = "numero"
        dtSunat.Columns.Add(Col1)
        dtSunat.Columns.Add(Col2)
        dtSunat.Columns.Add(Col3)

        ' The body carries only the token and the number. Because ruc is untyped, JProperty
        ' serializes whatever type the caller passed, either a string or a number.
        Dim _formData As New JObject(
            New JProperty("token", Token),
            New JProperty("ruc", ruc)
            )

        Try
            Dim laUri As Uri = New Uri(rutaApi)
            Dim postDataString As String = _formData.ToString()

            ' Non-https endpoints skip the request entirely.
            If laUri.Scheme = Uri.UriSchemeHttps Then
                Dim myHttpWebRequest = DirectCast(WebRequest.Create(laUri), HttpWebRequest)
                myHttpWebRequest.Method = "POST"
                myHttpWebRequest.ContentLength = postDataString.Length
                myHttpWebRequest.ContentType = "application/json"
                Dim myStreamWriter = New StreamWriter(myHttpWebRequest.GetRequestStream())
                myStreamWriter.Write(postDataString)
                myStreamWriter.Close()

                Dim myHttpWebResonse = DirectCast(myHttpWebRequest.GetResponse(), HttpWebResponse)
                Dim myStreamReader = New StreamReader(myHttpWebResonse.GetResponseStream())
                Dim myString = myStreamReader.ReadToEnd()
                myStreamReader.Close()
                myHttpWebResonse.Close()
                Dim ObjResponse As JObject = JObject.Parse(myString)

                ' A JSON boolean true renders as "True" through ToString. Any other value returns
                ' the empty three-column table with no rows.
                Dim nombrex As String = ObjResponse("success").ToString
                If nombrex = "True" Then

                    ' A field missing from the reply yields Nothing, and calling ToString on it
                    ' throws. That exception lands in the general catch and produces the
                    ' rucInvalido row.
                    Dim nombre_o_razon_social As String = ObjResponse("nombre_o_razon_social").ToString
                    Dim estado_del_contribuyente As String = ObjResponse("estado_del_contribuyente").ToString
                    Dim condicion_de_domicilio As String = ObjResponse("condicion_de_domicilio").ToString
                    Dim ubigeo As String = ObjResponse("ubigeo").ToString
                    Dim tipo_de_via As String = ObjResponse("tipo_de_via").ToString
                    Dim nombre_de_via As String = ObjResponse("nombre_de_via").ToString
                    Dim codigo_de_zona As String = ObjResponse("codigo_de_zona").ToString
                    Dim tipo_de_zona As String = ObjResponse("tipo_de_zona").ToString
                    Dim numero As String = ObjResponse("numero").ToString
                    Dim interior As String = ObjResponse("interior").ToString
                    Dim lote As String = ObjResponse("lote").ToString
                    Dim dpto As String = ObjResponse("dpto").ToString
                    Dim manzana As String = ObjResponse("manzana").ToString
                    Dim kilometro As String = ObjResponse("kilometro").ToString
                    Dim departamento As String = ObjResponse("departamento").ToString
                    Dim provincia As String = ObjResponse("provincia").ToString
                    Dim distrito As String = ObjResponse("distrito").ToString
                    Dim direccion As String = ObjResponse("direccion").ToString
                    Dim direccion_completa As String = ObjResponse("direccion_completa").ToString
                    Dim ultima_actualizacion As String = ObjResponse("ultima_actualizacion").ToString


                    Dim cadcnx As String = My.Settings.BDQUANELIAConnectionString
                    Dim sql As String
                    ' Exactly 21 values are bound positionally to @p0..@p20. Adding, removing or
                    ' reordering a field means changing this array, the placeholder list and the
                    ' stored procedure's parameter order together.
                    Dim valores As Object() = {CStr(ruc), nombre_o_razon_social, estado_del_contribuyente, condicion_de_domicilio, ubigeo, tipo_de_via, nombre_de_via, codigo_de_zona, tipo_de_zona, numero, interior, lote, dpto, manzana, kilometro, departamento, provincia, distrito, direccion, direccion_completa, ultima_actualizacion}
                    sql = "EXEC sp_tsunat_insert @p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20"
                    ' The insert uses its own settings connection string. A database failure here
                    ' also falls into the general catch, so the caller gets the rucInvalido row
                    ' even though the web lookup succeeded.
                    Using cnTsunat As New SqlConnection(cadcnx)
                        Using cmdTsunat As New SqlCommand(sql, cnTsunat)
                            For i As Integer = 0 To valores.Length - 1
                                cmdTsunat.Parameters.AddWithValue("@p" & i, valores(i))
                            Next
                            cnTsunat.Open()
                            cmdTsunat.ExecuteNonQuery()
                        End Using
                    End Using

                    ' The table keeps only the number, the name and the numero field. For example,
                    ' a reply for 20123456789 gives a single row with ruc 20123456789, the
                    ' returned name in razon, and the returned numero.
                    dtSunat.Rows.Add(ruc, nombre_o_razon_social, numero)
                    rpta = dtSunat(0).Item(0).ToString & "|" & dtSunat(0).Item(1).ToString & "|" & dtSunat(0).Item(2).ToString
                    Return dtSunat

                Else

                    Return dtSunat
                End If
            End If

        Catch expWeb As WebException
            ' Web errors, such as an HTTP error status, return one row with "rucInvalido" in the
            ' ruc column and the other two columns empty. Callers can test that marker.
            rpta = "-1"
            dtSunat.Rows.Add("rucInvalido")
            Col1.DataType = Type.GetType("System.String")
            Col1.ColumnName = "ruc"
            Return dtSunat
        Catch ex As Exception
            ' Any other failure returns the same single rucInvalido row, so callers handle web,
            ' parsing and database errors the same way.
            rpta = "-1"
            dtSunat.Rows.Add("rucInvalido")
            Return dtSunat
        End Try
    End Function
End Class
