Imports System.Data.SqlClient

Namespace DataSetCotizaTableAdapters

    ''' <summary>
    ''' Fills DataSetCotiza.V_DTCotizacion with the lines of one quotation (V_DTCotizacion.Doc_id),
    ''' through the connection string of the settings, as a generated adapter does.
    ''' </summary>
    Partial Public Class V_DTCotizacionTableAdapter
        Inherits System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(dataTable As DataSetCotiza.V_DTCotizacionDataTable, Doc_id As Integer) As Integer
            Dim sql As String = "SELECT Articulo, Cantidad, Precio, Importe, Presentacion, dtcoti_id, art_id, Observaitem, Foto " &
                                "FROM V_DTCotizacion WHERE Doc_id = @Doc_id ORDER BY dtcoti_id"
            Using da As New SqlDataAdapter(sql, My.Settings.BDASYSACConnectionString)
                da.SelectCommand.Parameters.Add("@Doc_id", SqlDbType.Int).Value = Doc_id
                If ClearBeforeFill Then dataTable.Clear()
                Return da.Fill(dataTable)
            End Using
        End Function
    End Class

End Namespace
