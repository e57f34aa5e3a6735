Imports System.Data.SqlClient

' The data helpers clsBd/claseBD that every screen rests on, reaching MariaDB through the SQL Server stand-in.
Public Class BaseDatosTests

    ''' <summary>
    ''' Each call runs Preparar and then returns a new clsBd, so every test gets a prepared database
    ''' and its own helper instance, even when one test calls it twice.
    ''' </summary>
    Private Shared Function Conectado() As PrineRa.clsBd
        Preparar()
        Return New PrineRa.clsBd
    End Function

    <Fact>
    Public Sub ValidaUserConClaveBuenaLlenaLasGlobales()
        Dim bd = Conectado()
        ' xlocal is set before ValidaUser, and the asserts pin the seeded admin row as it lands in
        ' the modgen globals, types included: loc_id is kept as the string "1" and Nivel as a
        ' Byte.
        PrineRa.modgen.xlocal = "Tienda Principal"
        Assert.True(bd.ValidaUser("Select us_id,Usuario,Clave,loc_id,Nlocal,Area,COPeraciones,Nivel,caja_id,Rol from V_Usuario where Estado='Activo' And usuario='admin' And Clave='admin'"))
        Assert.Equal(1, PrineRa.modgen.xus_id)
        Assert.Equal("admin", PrineRa.modgen.Xus)
        Assert.Equal("1", PrineRa.modgen.xloc_id)
        Assert.Equal("ADMINISTRACION", PrineRa.modgen.xcopera)
        Assert.Equal("0000", PrineRa.modgen.codEstab)
        Assert.Equal(CByte(1), PrineRa.modgen.xnivel)
        Assert.Equal(1, PrineRa.modgen.xcaja_id)
    End Sub

    <Fact>
    Public Sub ValidaUserConClaveErradaLimpiaElUsuario()
        Dim bd = Conectado()
        ' xus_id is preset to 7 so the assert proves a rejected login resets it to 0 instead of
        ' leaving the previous user in place; xarea likewise ends as an empty string.
        PrineRa.modgen.xus_id = 7
        Assert.False(bd.ValidaUser("Select us_id,Usuario,Clave,loc_id,Nlocal,Area,COPeraciones,Nivel,caja_id,Rol from V_Usuario where Estado='Activo' And usuario='admin' And Clave='nada'"))
        Assert.Equal(0, PrineRa.modgen.xus_id)
        Assert.Equal("", PrineRa.modgen.xarea)
    End Sub

    <Fact>
    Public Sub ConsultaConTopYConcatenacion()
        ' The query uses "top 1" and "+" string concatenation, and the result "Tienda Principal -
        ' 0000" shows both are honoured by buscarDATO, which hands back the single value as text.
        Assert.Equal("Tienda Principal - 0000", Conectado().buscarDATO("Select top 1 Loc_Nombre + ' - ' + loc_codestab From Locales Order by loc_id"))
    End Sub

    <Fact>
    Public Sub ConsultaConParametro()
        Dim cbo As New ComboBox
        ' "Administrador" is the value llenaEmpleado searches with, and the combo must end with
        ' exactly one item, the full employee name.
        Conectado().llenaEmpleado(cbo, "Administrador")
        Assert.Equal({"Administrador Del Sistema"}, cbo.Items.Cast(Of Object)().Select(Function(x) x.ToString()))
    End Sub

    <Fact>
    Public Sub ProcedimientoLlenaLaGrilla()
        Dim grilla As New DataGridView
        ' The same date is used for both inserted rows and as both ends of the listing range, so
        ' the procedure's date window catches them.
        Dim hoy = Date.Today
        Using cn As New SqlConnection(PrineRa.My.MySettings.Default.BDASYSACConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand("Insert Into Ventas (ven_id,ven_fecha,ven_doc_id,ven_serie,ven_numdoc,ven_cli_id) Values (9101,@f,5,'F001','00000077',1)", cn)
            cmd.Parameters.AddWithValue("@f", hoy)
            cmd.ExecuteNonQuery()
            cmd = New SqlCommand("Insert Into NotaCredito (NC_VEN_ID,nc_feha,nc_serie,nc_numero,nc_monto) Values (9101,@f,'FP01','00000005',50)", cn)
            cmd.Parameters.AddWithValue("@f", hoy)
            cmd.ExecuteNonQuery()
        End Using
        ' Every filter except the two dates is DBNull, and each parameter's type and size are
        ' given explicitly rather than inferred from the value.
        Dim p As New List(Of SqlParameter) From {
            New SqlParameter("@FechaDesde", SqlDbType.Date) With {.Value = hoy},
            New SqlParameter("@FechaHasta", SqlDbType.Date) With {.Value = hoy},
            New SqlParameter("@TipoDocumento", SqlDbType.Int) With {.Value = DBNull.Value},
            New SqlParameter("@TipoNC", SqlDbType.Int) With {.Value = DBNull.Value},
            New SqlParameter("@Cli_id", SqlDbType.Int) With {.Value = DBNull.Value},
            New SqlParameter("@NroDocumento", SqlDbType.VarChar, 25) With {.Value = DBNull.Value},
            New SqlParameter("@EstadoNC", SqlDbType.VarChar, 35) With {.Value = DBNull.Value}}
        ' An empty list of shown messages means LLenarGridview2 ran the procedure without raising
        ' any error dialog.
        Dim textos = Mensajes(Sub() Conectado().LLenarGridview2(grilla, "spNotaCredito_Listar", p))
        Assert.Empty(textos)
        Dim dt = DirectCast(grilla.DataSource, DataTable)
        ' Single fails if the seeded sale 9101 is listed zero times or more than once.
        Dim fila = dt.Select("DocNumero='00000077'").Single()
        Assert.Equal("FP01", fila("SerieNC"))
        Assert.Equal(50D, CDec(fila("nc_monto")))
    End Sub

    <Fact>
    Public Sub ErrorDelServidorLlegaComoSqlException()
        ' The server's error reaches the caller as a SqlException, is not swallowed, and its
        ' message names the missing procedure; LlenarDT behaves the same for a missing table.
        Dim ex = Assert.Throws(Of SqlException)(Sub() Conectado().EjecutarSP("spNoExiste", Nothing))
        Assert.Contains("spNoExiste", ex.Message)
        Assert.Throws(Of SqlException)(Sub() Conectado().LlenarDT("Select * From TablaQueNoExiste"))
    End Sub

End Class
