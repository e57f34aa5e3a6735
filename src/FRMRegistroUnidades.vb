Imports System.Data.SqlClient
Imports System.Globalization
Public Class FRMRegistroUnidades
    ''' <summary>
    ''' Database helper that every query and stored-procedure call on this form goes through.
    ''' </summary>
    Dim ctrl As New claseBD
    ''' <summary>
    ''' True only between a Nuevo click and the next successful Guardar. It selects insert over
    ''' update in btnguardar_Click, and both Load and btnmodificar_Click set it back to False.
    ''' </summary>
    Dim xnew As Boolean


    ''' <summary>
    ''' Fills the four combos with the distinct values already stored, then locks both edit groups
    ''' so nothing can be typed until Nuevo or Modificar is clicked.
    ''' </summary>
    Private Sub FRMRegistroUnidades_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        xnew = False
        Dim strMarca As String = "select distinct Mar_Nombre from Marcas"
        Dim strModelo As String = "select distinct mod_nombre from ModeloBus"
        Dim strTipoServicio As String = "select distinct vehi_TipoServicio from Vehiculos"
        Dim strestado As String = "select distinct vehi_estado from Vehiculos"
        ctrl.llenarcbo(cboMarNombre, strMarca)
        ctrl.llenarcbo(cbomodnombre, strModelo)
        ctrl.llenarcbo(cboTipoServicio, strTipoServicio)
        ctrl.llenarcbo(cboestado, strestado)
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        ' The placeholder "automatico" is not numeric, so an update attempted before a grid row is
        ' loaded fails the Integer.TryParse check in btnguardar_Click.
        txtvehi_id.Text = "automatico"
        txtvehi_id.ReadOnly = True
        ' The search box stays read-only until one of the search radio buttons is checked.
        txtdato.ReadOnly = True
    End Sub
    Public Sub limpiargrupo1()
        txtnro.Clear()
        txtplaca.Clear()
        cboMarNombre.ResetText()
        cbomodnombre.ResetText()
        txtchasis.Clear()
        txtmotor.Clear()
        nudaño.Value = 0
        txtcolor.Clear()

    End Sub
    Public Sub limpiargrupo2()
        ' Assigning an empty Text clears the typed value without reloading the combo's item list.
        cboTipoServicio.Text = ""
        txtasientos.Clear()
        txtpax.Clear()
        txtreceptorGPS.Clear()
        txtgalonaje.Clear()
        txttanqueo.Clear()
        txtobservacion.Clear()
        cboestado.Text = ""
    End Sub
    ''' <summary>
    ''' Left empty; btnnuevo_Click still calls it with the other clear routines.
    ''' </summary>
    Public Sub limpiargrupo3()

    End Sub

    Public Sub limpiargrupo5()
        txtdato.Clear()
    End Sub

    ''' <summary>
    ''' Starts a new record: clears every input group, enables both groups and the save button, and
    ''' puts the cursor on the first field of the Enter-key chain.
    ''' </summary>
    Private Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click
        xnew = True

        txtvehi_id.Text = "automatico"
        limpiargrupo1()
        limpiargrupo2()
        limpiargrupo3()
        limpiargrupo5()
        ' Me.Enabled is True while the form can receive this click, so both groups end up enabled.
        GroupBox1.Enabled = Me.Enabled
        GroupBox2.Enabled = Me.Enabled
        btnguardar.Enabled = True
        txtnro.Focus()


    End Sub

    ''' <summary>
    ''' Reads and checks every field, resolves the brand and model names to ids, then runs
    ''' sp_vehiculo_insert or sp_vehiculo_update with the same argument order. Any non-numeric
    ''' numeric field stops the save before the database is touched.
    ''' </summary>
    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click

        Dim codigo, unidad_id, marID, modID As Integer
        Dim fechareg, nrounidad, placa, chasis, motor, modelo, colores, tiposervicio, observacion, nroGPS, estado As String
        Dim pax, asientos, galonaje, tanqueo, año As Double
        Dim strMarId, strModId, strVehiID, strGuardar As String
        ' This is the picker's displayed text, so the date string sent follows the picker's
        ' current format.
        fechareg = dtpfechareg.Text.Replace("'", "''")
        nrounidad = txtnro.Text.Replace("'", "''")
        placa = txtplaca.Text.Replace("'", "''")
        chasis = txtchasis.Text.Replace("'", "''")
        motor = txtmotor.Text.Replace("'", "''")
        año = nudaño.Value
        colores = txtcolor.Text.Replace("'", "''")
        ' TryParse uses the current culture. Under a comma-decimal culture, "12,5" is accepted as
        ' 12.5, while "abc" or an empty box shows the message and exits.
        If Not Double.TryParse(txtasientos.Text, asientos) Then MsgBox("Ingrese un valor numérico válido en asientos") : Exit Sub
        If Not Double.TryParse(txtpax.Text, pax) Then MsgBox("Ingrese un valor numérico válido en pax") : Exit Sub
        tiposervicio = cboTipoServicio.Text.Replace("'", "''")
        observacion = txtobservacion.Text.Replace("'", "''")
        If Not Double.TryParse(txtgalonaje.Text, galonaje) Then MsgBox("Ingrese un valor numérico válido en galonaje") : Exit Sub
        If Not Double.TryParse(txttanqueo.Text, tanqueo) Then MsgBox("Ingrese un valor numérico válido en tanqueo") : Exit Sub
        nroGPS = txtreceptorGPS.Text.Replace("'", "''")
        estado = cboestado.Text.Replace("'", "''")

        Dim strNom, marNom, ModNom As String
        ' Each single quote is doubled so the text can sit inside a single-quoted literal in the
        ' command string.
        strNom = cboMarNombre.Text.Replace("'", "''")
        ' Despite its name, marNom holds the model combo text and is used in the ModeloBus lookup.
        marNom = cbomodnombre.Text.Replace("'", "''")

        strMarId = "select distinct mar_id from Marcas where Mar_Nombre='" & strNom & "'"
        strModId = "select distinct mod_id from ModeloBus where mod_nombre='" & marNom & "'"
        ' This returns the row with the highest existing vehi_id, which is what generarCodigo
        ' receives.
        strVehiID = "select top 1 vehi_id from Vehiculos order by vehi_id desc"

        marID = ctrl.buscarid(strMarId)
        modID = ctrl.buscarid(strModId)
        ' The code is generated on both paths; on the update path it is overwritten by the id
        ' parsed from txtvehi_id.
        codigo = ctrl.generarCodigo(strVehiID)
        If xnew = True Then
            ' The new code is shown immediately, so a later update of this same record can parse
            ' it back.
            txtvehi_id.Text = codigo
            ' The numbers are written with InvariantCulture, so 12.5 becomes "12.5" rather than
            ' "12,5", and the commas in the command text stay argument separators. Text values are
            ' quoted; ids and numbers are not.
            strGuardar = "sp_vehiculo_insert " & codigo & ",'" & fechareg & "','" & nrounidad & "','" & placa & "'," & marID & "," & modID & ",'" & chasis & "','" & motor & "'," & año.ToString(CultureInfo.InvariantCulture) & ",'" & colores & "'," & asientos.ToString(CultureInfo.InvariantCulture) & "," & pax.ToString(CultureInfo.InvariantCulture) & ",'" & tiposervicio & "','" & observacion & "'," & galonaje.ToString(CultureInfo.InvariantCulture) & "," & tanqueo.ToString(CultureInfo.InvariantCulture) & ",'" & nroGPS & "','" & estado & "'"
            ctrl.actualizaDatos(strGuardar)
        Else
            ' An update needs a numeric id in txtvehi_id, which comes from a grid double-click or
            ' an earlier insert. "automatico" fails here and the save is abandoned.
            If Not Integer.TryParse(txtvehi_id.Text, codigo) Then MsgBox("Seleccione una unidad de la lista") : Exit Sub
            strGuardar = "sp_vehiculo_update " & codigo & ",'" & fechareg & "','" & nrounidad & "','" & placa & "'," & marID & "," & modID & ",'" & chasis & "','" & motor & "'," & año.ToString(CultureInfo.InvariantCulture) & ",'" & colores & "'," & asientos.ToString(CultureInfo.InvariantCulture) & "," & pax.ToString(CultureInfo.InvariantCulture) & ",'" & tiposervicio & "','" & observacion & "'," & galonaje.ToString(CultureInfo.InvariantCulture) & "," & tanqueo.ToString(CultureInfo.InvariantCulture) & ",'" & nroGPS & "','" & estado & "'"
            ctrl.actualizaDatos(strGuardar)
        End If
        ' After either save, the form returns to its locked, read-only state until Nuevo or
        ' Modificar is clicked again.
        xnew = False
        btnguardar.Enabled = False
        btnnuevo.Focus()
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        MsgBox("Datos Guardados")
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Edits the record currently shown; the update path in btnguardar_Click takes its key from
    ''' txtvehi_id.
    ''' </summary>
    Private Sub btnmodificar_Click(sender As Object, e As EventArgs) Handles btnmodificar.Click
        xnew = False
        btnguardar.Enabled = True
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        txtnro.Focus()
    End Sub

    Private Sub btnbuscar_Click(sender As Object, e As EventArgs) Handles btnbuscar.Click


    End Sub

    Private Sub txtdato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtdato.KeyPress
        If e.KeyChar = Chr(13) Then
            DataGridView1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Re-runs the search on every keystroke as a prefix match. For example, typing "AB" with Placa
    ''' selected lists every plate starting with AB. If neither radio button is checked, the grid is
    ''' left unchanged.
    ''' </summary>
    Private Sub txtdato_TextChanged(sender As Object, e As EventArgs) Handles txtdato.TextChanged
        Dim strdato As String = txtdato.Text.Replace("'", "''")
        Dim str As String
        If rbcodigo.Checked = True Then
            str = "select * from v_vehiculos where Codigo like '" & strdato & "%'"
            ctrl.verDatos(DataGridView1, str)
        ElseIf rbplaca.Checked = True Then
            str = "select * from v_vehiculos where Placa like '" & strdato & "%'"
            ctrl.verDatos(DataGridView1, str)
        End If

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick


    End Sub

    ''' <summary>
    ''' Returns Nothing for DBNull cells. Assigned to a String, that gives Nothing; assigned to a
    ''' Double, it gives 0.
    ''' </summary>
    Private Function valorCelda(indice As Integer) As Object
        Dim valor As Object = DataGridView1.CurrentRow.Cells(indice).Value
        If IsDBNull(valor) Then Return Nothing
        Return valor
    End Function

    ''' <summary>
    ''' Copies the selected v_vehiculos row into the inputs. The reads rely on the view's column
    ''' order: 0 is the id, 1 is the date, and 2 to 17 match the order the fields are later sent in.
    ''' Any conversion error is shown in a message box instead of propagating.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        Try
            Dim vehi_id As Long
            Dim nrounidad, placa, marca, modelo, chasis, motor, colores, tiposervicio, observacion, nrogps, estado As String
            Dim fecha As Date
            Dim pax, asientos, tanqueo, galonaje, añofab As Double
            ' Columns 0 and 1 bypass valorCelda, so a DBNull in either raises a conversion error
            ' that is caught below.
            vehi_id = DataGridView1.CurrentRow.Cells(0).Value
            fecha = DataGridView1.CurrentRow.Cells(1).Value
            nrounidad = valorCelda(2)
            placa = valorCelda(3)
            marca = valorCelda(4)
            modelo = valorCelda(5)
            chasis = valorCelda(6)
            motor = valorCelda(7)
            añofab = valorCelda(8)
            colores = valorCelda(9)
            asientos = valorCelda(10)
            pax = valorCelda(11)
            tiposervicio = valorCelda(12)
            observacion = valorCelda(13)
            galonaje = valorCelda(14)
            tanqueo = valorCelda(15)
            nrogps = valorCelda(16)
            estado = valorCelda(17)
            ' Putting the numeric id here is what lets btnguardar_Click run an update for this
            ' row.
            txtvehi_id.Text = vehi_id
            dtpfechareg.Text = fecha
            txtnro.Text = nrounidad
            txtplaca.Text = placa
            cboMarNombre.Text = marca
            cbomodnombre.Text = modelo
            txtchasis.Text = chasis
            txtmotor.Text = motor
            nudaño.Value = añofab
            txtcolor.Text = colores
            txtasientos.Text = asientos
            txtpax.Text = pax
            cboTipoServicio.Text = tiposervicio
            txtobservacion.Text = observacion
            txtgalonaje.Text = galonaje
            txttanqueo.Text = tanqueo
            txtreceptorGPS.Text = nrogps
            cboestado.Text = estado
            btnmodificar.Focus()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnmodelo_Click(sender As Object, e As EventArgs) Handles btnmodelo.Click
        FRMModeloBuses.Show()
    End Sub

    ''' <summary>
    ''' Either search radio button unlocks the search box; the TextChanged handler reads which one
    ''' is checked on every keystroke.
    ''' </summary>
    Private Sub rbcodigo_CheckedChanged(sender As Object, e As EventArgs) Handles rbcodigo.CheckedChanged
        txtdato.ReadOnly = False
        txtdato.Focus()
    End Sub

    Private Sub rbplaca_CheckedChanged(sender As Object, e As EventArgs) Handles rbplaca.CheckedChanged
        txtdato.ReadOnly = False
        txtdato.Focus()
    End Sub

    ''' <summary>
    ''' The Enter-key handlers chain focus through the inputs in form order, with the date and
    ''' observation fields visited after tanqueo.
    ''' </summary>
    Private Sub txtnro_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtnro.KeyPress
        If e.KeyChar = Chr(13) Then
            txtplaca.Focus()
        End If
    End Sub

    Private Sub txtplaca_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtplaca.KeyPress
        If e.KeyChar = Chr(13) Then
            cboMarNombre.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Leaving a combo moves focus to the next field in the chain, because a combo does not use the
    ''' Enter-key handlers.
    ''' </summary>
    Private Sub cboMarNombre_LostFocus(sender As Object, e As EventArgs) Handles cboMarNombre.LostFocus
        cbomodnombre.Focus()
    End Sub

    ''' <summary>
    ''' Selecting an item returns focus to the combo, so the LostFocus jump happens only when the
    ''' user actually leaves it.
    ''' </summary>
    Private Sub cboMarNombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMarNombre.SelectedIndexChanged
        cboMarNombre.Focus()
    End Sub


    Private Sub cbomodnombre_LostFocus(sender As Object, e As EventArgs) Handles cbomodnombre.LostFocus
        txtchasis.Focus()
    End Sub

    Private Sub cbomodnombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbomodnombre.SelectedIndexChanged
        cbomodnombre.Focus()
    End Sub

    Private Sub txtchasis_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtchasis.KeyPress
        If e.KeyChar = Chr(13) Then
            txtmotor.Focus()
        End If
    End Sub

    Private Sub txtmotor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtmotor.KeyPress
        If e.KeyChar = Chr(13) Then
            nudaño.Focus()
        End If
    End Sub

    Private Sub nudaño_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nudaño.KeyPress
        If e.KeyChar = Chr(13) Then
            txtcolor.Focus()
        End If
    End Sub

    Private Sub txtcolor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtcolor.KeyPress
        If e.KeyChar = Chr(13) Then
            cboTipoServicio.Focus()
        End If
    End Sub

    Private Sub cboTipoServicio_LostFocus(sender As Object, e As EventArgs) Handles cboTipoServicio.LostFocus
        txtasientos.Focus()
    End Sub

    Private Sub cboTipoServicio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipoServicio.SelectedIndexChanged
        cboTipoServicio.Focus()
    End Sub

    Private Sub txtasientos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtasientos.KeyPress
        If e.KeyChar = Chr(13) Then
            txtpax.Focus()
        End If
    End Sub

    Private Sub txtpax_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtpax.KeyPress
        If e.KeyChar = Chr(13) Then
            txtreceptorGPS.Focus()
        End If
    End Sub

    Private Sub txtreceptorGPS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtreceptorGPS.KeyPress
        If e.KeyChar = Chr(13) Then
            txtgalonaje.Focus()
        End If
    End Sub

    Private Sub txtgalonaje_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtgalonaje.KeyPress
        If e.KeyChar = Chr(13) Then
            txttanqueo.Focus()
        End If
    End Sub

    Private Sub txttanqueo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txttanqueo.KeyPress
        If e.KeyChar = Chr(13) Then
            dtpfechareg.Focus()
        End If
    End Sub

    Private Sub dtpfechareg_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtpfechareg.keypress
        If e.KeyChar = Chr(13) Then
            txtobservacion.Focus()
        End If
    End Sub

    Private Sub txtobservacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtobservacion.keypress
        If e.KeyChar = Chr(13) Then
            cboestado.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the last combo puts focus on the save button, which ends the entry chain.
    ''' </summary>
    Private Sub cboestado_LostFocus(sender As Object, e As EventArgs) Handles cboestado.LostFocus
        btnguardar.Focus()
    End Sub

    Private Sub cboestado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboestado.SelectedIndexChanged
        cboestado.Focus()
    End Sub
End Class
