''' <summary>
''' Plain public fields with no validation: until assigned, strings are Nothing and numbers are
''' zero.
''' </summary>
Friend Class GuiaRT
    Public operacion As String
    Public tipo_de_comprobante As Int32
    Public serie As String
    Public numero As Int32
    Public cliente_tipo_de_documento As Int32
    Public cliente_numero_de_documento As String
    Public cliente_denominacion As String
    Public cliente_direccion As String
    Public cliente_email As String
    Public cliente_email_1 As String
    Public cliente_email_2 As String
    ''' <summary>
    ''' Dates are kept as String, so the caller decides their format; nothing here parses or checks
    ''' it.
    ''' </summary>
    Public fecha_de_emision As String
    Public observaciones As String
    ''' <summary>
    ''' The weight is a Double and its unit a separate String, so set both together.
    ''' </summary>
    Public peso_bruto_total As Double
    Public peso_bruto_unidad_de_medida As String
    Public fecha_de_inicio_de_traslado As String
    Public transportista_placa_numero As String
    Public conductor_documento_tipo As String
    Public conductor_documento_numero As String
    Public conductor_nombre As String
    Public conductor_apellidos As String
    Public conductor_numero_licencia As String
    Public destinatario_documento_tipo As String
    Public destinatario_documento_numero As String
    Public destinatario_denominacion As String
    Public punto_de_partida_ubigeo As String
    Public punto_de_partida_direccion As String
    Public punto_de_partida_codigo_establecimiento_sunat As String
    Public punto_de_llegada_ubigeo As String
    Public punto_de_llegada_direccion As String
    Public punto_de_llegada_codigo_establecimiento_sunat As String
    ''' <summary>
    ''' A String rather than a Boolean, so the accepted values depend on the code that reads it.
    ''' </summary>
    Public enviar_automaticamente_al_cliente As String
    Public formato_de_pdf As String
    ''' <summary>
    ''' Each instance gets its own empty list rather than Nothing, and the list keeps items in the
    ''' order they are added.
    ''' </summary>
    Public items As New System.Collections.Generic.List(Of Detalles)
End Class

Class Detalles
    Public unidad_de_medida As String
    Public codigo As String
    Public descripcion As String
    ''' <summary>
    ''' An Int32, so quantities must be whole numbers.
    ''' </summary>
    Public cantidad As Int32
End Class
