''' <summary>
''' A client of the sale screens' autocomplete list (spClientes_ListarAuto).
''' </summary>
Public Class ClsCliente
    Public Property ClienteId As Integer
    Public Property Nombre As String
    Public Property RUC_DNI As String
    Public Property Direccion As String
    Public Property Telefono As String
End Class
