''' <summary>FrmMarca's upkeep of an id-and-name table, on UnidadMedida.</summary>
Public Class FrmUnidadMedida
    Inherits FrmMarca

    Public Sub New()
        Tabla = "UnidadMedida" : CampoId = "unim_id" : CampoNombre = "unim_nombre"
        Text = "Unidad de Medida" : Label2.Text = "Unidad_ID :" : Label4.Text = "Nombre Unidad :"
    End Sub
End Class
