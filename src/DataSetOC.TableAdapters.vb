Imports System.Data.SqlClient

Namespace DataSetOCTableAdapters

    ''' <summary>
    ''' Fills DataSetOC.V_DTOrdenCompra with the lines of one purchase order.
    ''' </summary>
    Partial Public Class V_DTOrdenCompraTableAdapter
        Inherits System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        ''' <summary>
        ''' Returns the number of rows that SqlDataAdapter.Fill added. With ClearBeforeFill False,
        ''' the order's lines are appended to whatever the table already holds.
        ''' </summary>
        Public Function Fill(ByVal dataTable As DataSetOC.V_DTOrdenCompraDataTable, ByVal Oc_id As Integer) As Integer
            ' The adapter opens the closed connection for the fill and closes it again, and Using
            ' disposes the connection even if the query throws.
            Using cn As New SqlConnection(My.Settings.BDASYSACConnectionString)
                Dim da As New SqlDataAdapter("SELECT Articulo, Presentacion, Cantidad, Precio, Importe, Oc_id FROM V_DTOrdenCompra WHERE Oc_id = @Oc_id", cn)
                da.SelectCommand.Parameters.Add("@Oc_id", SqlDbType.Int).Value = Oc_id
                If ClearBeforeFill Then dataTable.Clear()
                Return da.Fill(dataTable)
            End Using
        End Function
    End Class
End Namespace
