''' <summary>
''' Dialog listing active warehouse-area locations in CboAlmacen, returning DialogResult.OK only
''' through BtnAceptar.
''' </summary>
Public Class FrmCotizacionSepararcotizacion
    Dim ctrl As New claseBD

    ''' <summary>The warehouses the quotation can be split into, as frmCotizacion lists them.</summary>
    Private Sub FrmCotizacionSepararcotizacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Order by 1 sorts the names alphabetically by Loc_Nombre.
        ctrl.llenarcbo(CboAlmacen, "Select Loc_Nombre from Locales Where loc_TipoArea='Almacen' and loc_estado='Activo' order by 1")
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub BtnCerrar_Click(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        ' Closing without setting DialogResult makes a modal ShowDialog report Cancel.
        Close()
    End Sub
End Class
