Imports System.Data.SqlClient

''' <summary>
''' The typed dataset behind RepGuiaventa's report (INFGuiaRem.rdlc, data source "DataSet1"): one table,
''' sp_guia_verdatos, with the report's fields Cantidad, Presentacion and Articulo.
''' </summary>
Public Class DataSet1
    Inherits DataSet

    Private tablesp_guia_verdatos As sp_guia_verdatosDataTable

    Public Sub New()
        DataSetName = "DataSet1"
        tablesp_guia_verdatos = New sp_guia_verdatosDataTable()
        Tables.Add(tablesp_guia_verdatos)
    End Sub

    Public ReadOnly Property sp_guia_verdatos As sp_guia_verdatosDataTable
        Get
            Return tablesp_guia_verdatos
        End Get
    End Property

    Public Class sp_guia_verdatosDataTable
        Inherits DataTable

        Public Sub New()
            TableName = "sp_guia_verdatos"
            Columns.Add("Cantidad", GetType(Decimal))
            Columns.Add("Presentacion", GetType(String))
            Columns.Add("Articulo", GetType(String))
        End Sub
    End Class
End Class

Namespace DataSet1TableAdapters
    ''' <summary>Fills DataSet1.sp_guia_verdatos with the lines of a sale (sp_guia_verdatos @ven_id).</summary>
    Public Class sp_guia_verdatosTableAdapter
        Inherits System.ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(dataTable As DataSet1.sp_guia_verdatosDataTable, ven_id As Integer) As Integer
            If ClearBeforeFill Then dataTable.Clear()
            Dim dt As DataTable = New clsBd().LlenarDT2("sp_guia_verdatos", New List(Of SqlParameter) From {New SqlParameter("@ven_id", ven_id)})
            dataTable.Merge(dt, False, MissingSchemaAction.Ignore)
            Return dt.Rows.Count
        End Function
    End Class
End Namespace
