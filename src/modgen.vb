''' <summary>
''' Declares module-level globals visible to every form, including cadenasql, which REPRegVentas
''' passes to SqlConnection, together with the Articulo structure.
''' </summary>
Module modgen
    Public empresa As String = "Empresa Demo", Xus As String, xus_id As Integer
    Public parametroImp(3, 1) As String
    Public xarea As String, xlocal As String, xloc_id As String
    Public xnivel As Byte, xempleado As String
    Public cadenasql As String, seriefact, seriebol, serieprof, serieguia As String
    Public impFac, impBol, impGuia, impProf As String
    Public FESerie, BESerie, NCSerie, NCFSerie, NCBSerie, xlocalus As String, NDSerie As String
    Public Terminal As String
    Public xcopera As String, codEstab As String
    Public xcaja_id As Integer
    Public xRol As Byte

    Public Structure Articulo
        Public art_id As Integer
        Public art_nombre As String
        Public art_precio As Double
        Public art_preciomayor As Double
        Public art_stock As Double

        ''' <summary>
        ''' Returning art_nombre lets list and combo controls display an Articulo by its name.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return art_nombre
        End Function
    End Structure

End Module
