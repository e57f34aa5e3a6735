Imports System.Text

''' <summary>
''' Logs a user in after checking that this machine's terminal is configured. The local or remote
''' option sets the shared connection string and refills the branch list. Accept first reads the
''' terminal and series values from the config file, then checks that the terminal exists in Series,
''' and only then checks the user against active accounts. On success it loads the tax parameters
''' and closes this form and the splash. Pressing Enter moves focus from user to password to branch
''' to Accept.
''' </summary>
Public Class FrmLogin



    ''' <summary>
    ''' One shared helper serves every database lookup and fill in this form.
    ''' </summary>
    Private clasegen As New clsBd
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim Sql As String
        Dim Resultado As String
        ' The filter is appended only after both the series and terminal checks pass, so the user
        ' is never queried without them.
        Sql = "Select us_id,Usuario,Clave,loc_id,Nlocal,Area,COPeraciones,Nivel,caja_id,Rol from V_Usuario"
        ' This must run first, because it sets Terminal, which the Series lookup below compares
        ' against.
        Resultado = ValidaSerie()
        xlocal = cbolocal.Text
        Dim msg As String
        If Resultado = "Error" Then
            MsgBox("Hay Problemas con la configuracion inicial del correlativo", vbCritical, "E R R O R")
        Else
            ' Single quotes are doubled so a value stays one literal, so O'Hara becomes O''Hara.
            ' The result is then compared case-insensitively.
            msg = clasegen.buscarDATO("Select terminal From Series Where terminal='" & Replace(Terminal, "'", "''") & "'")
            If UCase(msg) <> UCase(Terminal) Then

                MsgBox("Hay problemas de configuracion de correlativo", vbCritical + vbYesNo, "Advertencia")

            Else
                ' Only active accounts whose user and password match both fields after quote
                ' doubling pass.
                Sql = Sql & " where Estado='Activo' And usuario='" + Replace(txtusuario.Text, "'", "''") + "' And Clave='" + Replace(txtclave.Text, "'", "''") + "'"
                If clasegen.ValidaUser(Sql) Then
                    ClsParametrosTrib.Cargar()
                    Me.Close()
                    Splash1.Close()
                Else
                    MsgBox("Error en Datos de session", vbCritical, "E R R O R")
                End If

            End If
        End If
    End Sub

    Private Sub optlocal_CheckedChanged(sender As Object, e As EventArgs) Handles optlocal.CheckedChanged
        Try
            ' This switches the shared connection string to the local database before clearing and
            ' refilling the branch list with active locales.
            cadenasql = My.Settings.BDASYSACConnectionString
            Dim cadena As String
            cadena = "Select loc_id,loc_TipoArea,Loc_Nombre from Locales Where  loc_estado='Activo'"
            cbolocal.Items.Clear()
            clasegen.LlenarLocalArea(cbolocal, cadena)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub optremoto_CheckedChanged(sender As Object, e As EventArgs) Handles optremoto.CheckedChanged
        Try

            cadenasql = My.Settings.RemotoConnectionString

            Dim cadena As String
            cadena = "Select loc_id,loc_TipoArea,Loc_Nombre from Locales Where  loc_estado='Activo'"
            cbolocal.Items.Clear()
            clasegen.LlenarLocalArea(cbolocal, cadena)
        Catch ex As Exception
            ' This handler also fires when the option is unchecked, so errors are shown only while
            ' remote is still selected.
            If optremoto.Checked Then MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub chkip_CheckedChanged(sender As Object, e As EventArgs) Handles chkip.CheckedChanged
        If chkip.Checked = True Then
            txtip.Visible = True
        Else
            txtip.Visible = False
        End If
    End Sub

    Private Sub FrmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtusuario.Focus()

    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        ' A visible splash means login opened at startup, so cancelling closes the splash and the
        ' main window as well.
        If Splash1.Visible Then
            Splash1.Close()
            MDIPrincipal.Close()
            Me.Close()
        Else

            Me.Close()

        End If
    End Sub

    Private Sub txtusuario_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtusuario.KeyPress
        ' Character 13 is Enter.
        If e.KeyChar = Chr(13) Then
            txtclave.Focus()
        End If
    End Sub

    Private Sub txtclave_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtclave.KeyPress
        If e.KeyChar = Chr(13) Then
            cbolocal.Focus()
        End If
    End Sub

    Private Sub cbolocal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbolocal.KeyPress
        If e.KeyChar = Chr(13) Then
            btnAceptar.Focus()
        End If
    End Sub
    Public Function ValidaSerie() As String
        Try
            Dim FILE_NAME As String = "D:\Sistema\MELDETRO\Config.txt"
            Dim content As String = My.Computer.FileSystem.ReadAllText(FILE_NAME, Encoding.UTF8)
            ' The file is one pipe-separated line. At least seven fields are required, though only
            ' the first six are read. "T1|F1|B1|P1|N1|C1|x" gives Terminal "T1".
            Dim RawList As String() = content.Trim.Split("|"c)
            If RawList.Length < 7 Then
                Return "Error"
            Else
                Terminal = RawList(0).Trim
                FESerie = RawList(1).Trim
                BESerie = RawList(2).Trim
                serieprof = RawList(3).Trim
                NCFSerie = RawList(4).Trim
                NCBSerie = RawList(5).Trim
                Return Terminal
            End If
        Catch ex As Exception
            ' Any read failure, such as a missing file, returns the same "Error" as having too few
            ' fields.
            Return "Error"
        End Try
    End Function
End Class
