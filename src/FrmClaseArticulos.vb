''' <summary>
''' Form for listing, adding and renaming article classes in ClasesArt. Nuevo and Modifica set xnew
''' and enable Guardar, Guardar builds an insert or update stored-procedure call from that flag, and
''' verdatos refreshes the grid after each save.
''' </summary>
Public Class FrmClaseArticulos
    Dim cls As New clsBd
    Dim cad As String
    ''' <summary>
    ''' Defaults to False, so saving without first pressing Nuevo runs an update.
    ''' </summary>
    Dim xnew As Boolean

    Private Sub FrmClaseArticulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        verdatos()
    End Sub

    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        TxtId.Text = ""
        TxtClase.Text = ""
        TxtBusqueda.Text = ""

        xnew = True
        TxtClase.Focus()
        BtnGuardar.Enabled = True
    End Sub

    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        Dim cidc As Integer
        Dim cc As String

        ' Doubling quotes keeps the name a valid SQL literal, so O'Neil is sent as O''Neil.
        cc = TxtClase.Text.Replace("'", "''")

        If xnew Then
            cidc = cls.generarCodigo("Select max(clas_id) From ClasesArt")
            cad = cidc & ",'" & cc & "'"

            cls.GuardarDatos("spClases_insert " & cad)
            TxtId.Text = cidc
        Else
            ' Val gives 0 for empty or non-numeric text, so a blank id stops the update.
            cidc = Val(TxtId.Text)
            If cidc = 0 Then
                MsgBox("Seleccione un registro para modificar")
                Exit Sub
            End If
            cad = cidc & ",'" & cc & "'"

            cls.GuardarDatos("spClases_update " & cad)
        End If

        ' Another save needs Nuevo or Modifica to enable the button again.
        BtnGuardar.Enabled = False
        verdatos()
    End Sub

    Private Sub verdatos()
        cad = "Select clas_id,clas_nombre from ClasesArt"
        cls.LLenarGridview(DataGridView1, cad)
    End Sub

    Private Sub BtnModifica_Click(sender As Object, e As EventArgs) Handles BtnModifica.Click
        GroupBox1.Enabled = True
        xnew = False
        TxtClase.Focus()
        BtnGuardar.Enabled = True
    End Sub

    Private Sub BtnCerrar_Click(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub

End Class
