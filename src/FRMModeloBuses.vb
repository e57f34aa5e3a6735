''' <summary>FrmMarca's upkeep of an id-and-name table, on ModeloBus.</summary>
Public Class FRMModeloBuses
    Inherits FrmMarca

    Public Sub New()
        Tabla = "ModeloBus" : CampoId = "mod_id" : CampoNombre = "mod_nombre"
        Text = "Modelos de Buses" : Label2.Text = "Modelo_ID :" : Label4.Text = "Nombre Modelo :"
    End Sub
End Class
