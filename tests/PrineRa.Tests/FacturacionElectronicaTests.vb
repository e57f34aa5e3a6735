Imports System.Data.SqlClient

' The taxpayer lookup of claseBD against the stand-in (stubs/EFacturacion), through the settings of src/App.config.
Public Class FacturacionElectronicaTests

    <Fact>
    Public Sub ConsultaRucGuardaElContribuyenteEnLaSegundaBase()
        Preparar()
        ' consultaRUCNubefact returns the taxpayer as a table with razon and numero columns.
        Dim dt = New PrineRa.claseBD().consultaRUCNubefact("20601234565")
        Assert.Equal("DISTRIBUIDORA LOS PINOS E.I.R.L.", dt.Rows(0)("razon"))
        Assert.Equal("245", dt.Rows(0)("numero"))
        ' The same name must also be stored in the second database, reached through
        ' BDQUANELIAConnectionString, and looked up by a parameterized query on the RUC.
        Using cn As New SqlConnection(PrineRa.My.MySettings.Default.BDQUANELIAConnectionString)
            Dim cmd As New SqlCommand("Select nombre_o_razon_social From TSunatContribuyente Where ruc=@ruc", cn)
            cmd.Parameters.AddWithValue("@ruc", "20601234565")
            cn.Open()
            Assert.Equal("DISTRIBUIDORA LOS PINOS E.I.R.L.", cmd.ExecuteScalar())
        End Using
    End Sub

    <Fact>
    Public Sub RucDesconocidoNoDevuelveFilas()
        Preparar()
        ' An unknown RUC gives an empty table rather than an error.
        Assert.Equal(0, New PrineRa.claseBD().consultaRUCNubefact("20999999991").Rows.Count)
    End Sub

End Class
