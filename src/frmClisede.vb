''' <summary>
''' Shows the branch ("sede") records of one client, chosen by cli_id, in a grid and lets the user
''' add or edit them. Load fills the grid from V_ClienteSede. Selecting a row copies its values into
''' the edit boxes and switches to update mode. Nuevo clears the boxes and switches to insert mode.
''' Guardar runs the insert or update procedure and then reloads the grid, so cli_id must be set
''' before the form loads.
''' </summary>
Public Class frmClisede
    Public cli_id As Integer
    ''' <summary>
    ''' Runs the SQL text built by VerSedes and btnGuardar_Click.
    ''' </summary>
    Dim ctrl As New clsBd
    ''' <summary>
    ''' Set by Nuevo and cleared by a row selection or Modificar; btnGuardar_Click uses it to choose
    ''' insert or update.
    ''' </summary>
    Dim xnew As Boolean

    Private Sub frmClisede_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VerSedes()
    End Sub

    Private Sub BtnCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub

    Private Sub VerSedes()
        Dim sql As String
        ' cli_id is concatenated into the filter, so an unset cli_id queries client 0.
        sql = "Select clised_id,NombreSede,DirSede,ContactoSede,TelefonoSede,correoSede,estadoSede " & _
              "From V_ClienteSede " & _
              "Where Cli_id=" & cli_id
        ctrl.LLenarGridview(DgvSucursal, sql)
    End Sub

    Private Sub DgvSucursal_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvSucursal.CellContentClick

    End Sub

    Private Sub DgvSucursal_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvSucursal.SelectionChanged
        Try
            ' The grid can have no current cell, for example when it has no rows.
            If DgvSucursal.CurrentCell Is Nothing Then Exit Sub
            lblid.Text = Convert.ToString(DgvSucursal.Item("clised_id", DgvSucursal.CurrentCell.RowIndex).Value)
            txtsede.Text = Convert.ToString(DgvSucursal.Item("nombreSede", DgvSucursal.CurrentCell.RowIndex).Value)
            txtdir.Text = Convert.ToString(DgvSucursal.Item("dirSede", DgvSucursal.CurrentCell.RowIndex).Value)
            txtconta.Text = Convert.ToString(DgvSucursal.Item("contactoSede", DgvSucursal.CurrentCell.RowIndex).Value)
            txttelf.Text = Convert.ToString(DgvSucursal.Item("telefonoSede", DgvSucursal.CurrentCell.RowIndex).Value)
            txtcorreo.Text = Convert.ToString(DgvSucursal.Item("correoSede", DgvSucursal.CurrentCell.RowIndex).Value)
            cboestado.Text = Convert.ToString(DgvSucursal.Item("estadoSede", DgvSucursal.CurrentCell.RowIndex).Value)
            xnew = False
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        GroupBox1.Enabled = True
        txtsede.Text = ""
        txtdir.Text = ""
        txtconta.Text = ""
        txttelf.Text = ""
        txtcorreo.Text = ""
        cboestado.Text = "Activo"
        xnew = True
    End Sub

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Dim sede, dir, cto, tlf, cor, est As String
        Dim sedid As Integer
        Dim args As String


        ' Quotes are doubled so each value stays inside its SQL string literal, e.g. O'Hara
        ' becomes O''Hara.
        sede = txtsede.Text.Replace("'", "''")
        dir = txtdir.Text.Replace("'", "''")
        cto = txtconta.Text.Replace("'", "''")
        tlf = txttelf.Text.Replace("'", "''")
        cor = txtcorreo.Text.Replace("'", "''")
        est = cboestado.Text.Replace("'", "''")

        If xnew Then
            args = cli_id & ",'" & sede & "','" & dir & "','" & cto & "','" & tlf & "','" & cor & "','" & est & "'"
            ctrl.GuardarDatos("sp_ClienteSede_Insert " & args)
        Else
            ' Val returns 0 for an empty or non-numeric id.
            sedid = Val(lblid.Text)
            args = sedid & "," & cli_id & ",'" & sede & "','" & dir & "','" & cto & "','" & tlf & "','" & cor & "','" & est & "'"
            ctrl.GuardarDatos("sp_ClienteSede_Update " & args)
        End If

        ' Reloading the grid can move the selection, which runs SelectionChanged and resets xnew
        ' to False.
        VerSedes()
    End Sub

    Private Sub btnModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        ' The boxes keep the selected row's values, so the user edits that record in place.
        xnew = False
        GroupBox1.Enabled = True
        txtsede.Focus()
    End Sub
End Class
