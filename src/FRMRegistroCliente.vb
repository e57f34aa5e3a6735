Imports System.Data.SqlClient
''' <summary>
''' Registers the client of a typed RUC/DNI that is not in Clientes yet. An 11-digit RUC is looked up
''' through claseBD.consultaRUCNubefact, which also keeps the taxpayer in BDQUANELIA's
''' TSunatContribuyente, from where the address is read. The caller looks the client up again.
''' </summary>
Public Class FRMRegistroCliente
    ''' <summary>
    ''' The caller sets this before showing the form, and Load copies it into txtruc.
    ''' </summary>
    Public ruccliente As String
    Dim ctrl As New clsBd
    Dim cbd As New claseBD

    Private Sub FRMRegistroCliente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtruc.Text = ruccliente
        txtnombre.Text = ""
        txtdireccion.Text = ""
        txttelefono.Text = ""
        ' Only an 11-character entry is looked up as a RUC; other lengths, such as a DNI, leave
        ' the fields for manual entry.
        If Len(txtruc.Text) = 11 Then ConsultarRUC()
    End Sub

    Private Sub ConsultarRUC()
        Dim dt As DataTable = cbd.consultaRUCNubefact(txtruc.Text.Trim)
        ' OrElse keeps the ruc column from being read on an empty table, and "rucInvalido" in that
        ' column marks a failed lookup.
        If dt.Rows.Count = 0 OrElse dt.Rows(0)("ruc").ToString = "rucInvalido" Then
            MsgBox("No se encontro el RUC " & txtruc.Text, MsgBoxStyle.Exclamation, "Registro de Cliente")
            txtnombre.Focus()
            Exit Sub
        End If
        txtnombre.Text = dt.Rows(0)("razon").ToString
        ' The address comes from a second query on the other database, by the trimmed RUC; if no
        ' row matches, txtdireccion keeps its current text.
        Dim da As New SqlDataAdapter("Select direccion_completa From TSunatContribuyente Where ruc=@ruc", My.Settings.BDQUANELIAConnectionString)
        da.SelectCommand.Parameters.AddWithValue("@ruc", txtruc.Text.Trim)
        Dim dir As New DataTable
        da.Fill(dir)
        If dir.Rows.Count > 0 Then txtdireccion.Text = dir.Rows(0)(0).ToString
        txttelefono.Focus()
    End Sub

    Private Sub btnConsultar_Click(sender As Object, e As EventArgs) Handles btnConsultar.Click
        ConsultarRUC()
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' Only the document and name are required; address and phone may be left empty.
        If txtruc.Text.Trim = "" Or txtnombre.Text.Trim = "" Then
            MsgBox("Ingrese el RUC/DNI y el nombre del cliente", MsgBoxStyle.Exclamation, "Registro de Cliente")
            Exit Sub
        End If
        Dim p As New List(Of SqlParameter)
        p.Add(New SqlParameter("@Nombre", txtnombre.Text.Trim))
        p.Add(New SqlParameter("@Doc", txtruc.Text.Trim))
        p.Add(New SqlParameter("@Direccion", txtdireccion.Text.Trim))
        ' Contact and email are always sent empty, and the client is stored as Activo.
        p.Add(New SqlParameter("@Contacto", ""))
        p.Add(New SqlParameter("@Telefono", txttelefono.Text.Trim))
        p.Add(New SqlParameter("@Correo", ""))
        p.Add(New SqlParameter("@Estado", "Activo"))
        ctrl.EjecutarSP("sp_Clientes_Insert", p)
        ' Setting DialogResult closes a dialog and reports OK so the caller can search for the new
        ' client, while btnCancelar only closes.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class
