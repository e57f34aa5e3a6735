''' <summary>
''' Tax rates in percent (IGV, retención, detracción), read from ParametroTributario after the login.
''' </summary>
Public Class ClsParametrosTrib
    Public Shared IGV As Decimal
    Public Shared Retencion As Decimal
    Public Shared Detraccion As Decimal

    Public Shared Sub Cargar()
        Dim cls As New clsBd
        For Each dr As DataRow In cls.LlenarDT("Select partrib_nombre,partrib_tasa From ParametroTributario").Rows
            Select Case UCase(CStr(dr("partrib_nombre")))
                Case "IGV" : IGV = CDec(dr("partrib_tasa"))
                Case "RETENCION" : Retencion = CDec(dr("partrib_tasa"))
                Case "DETRACCION" : Detraccion = CDec(dr("partrib_tasa"))
            End Select
        Next
    End Sub
End Class
