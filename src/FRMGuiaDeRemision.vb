Imports System.Data.OleDb
Imports FontAwesome.Sharp
Imports Newtonsoft.Json
Imports System.Net.Http
Imports Newtonsoft.Json.Linq
Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports System.Text.Json
Imports System.Net
Imports System.IO.File
Imports System.IO.Directory

Public Class FRMGuiaDeRemision

    ''' <summary>
    ''' ctrl runs the queries that fill combos and look up single values or ids; cls is used only to
    ''' fetch the conductor's row as a DataTable in txtnroDocCond_KeyPress.
    ''' </summary>
    Dim ctrl As New claseBD
    Dim cls As New clsBd
    ''' <summary>
    ''' Save mode flag: True after btnnuevo_Click, so btnguardar_Click inserts through
    ''' sp_guia_insert; False after loading or btnmodificar_Click_1, so it updates through
    ''' sp_guia_update.
    ''' </summary>
    Dim xnew As Boolean
    ''' <summary>
    ''' Series read once from the Series table in Load and put back into txtserie each time a new
    ''' guide is started.
    ''' </summary>
    Dim SerieGuia As String
    ''' <summary>
    ''' Endpoint and token for ConsultaPDF are read from My.Settings when the form is created, so
    ''' changing the settings later does not affect a form that is already open.
    ''' </summary>
    Dim ruta = My.Settings.PseRuta
    Dim token = My.Settings.PseToken
    ''' <summary>
    ''' Fills the lookup combos, sets the series and default carrier, and disables every GroupBox so
    ''' nothing can be edited until Nuevo or Modificar is pressed.
    ''' </summary>
    Private Sub FRMGuiaDeRemision_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        xnew = False

        Dim SqlStr As String

        SqlStr = "select distinct ubigeo_Departamento from Ubigeo"
        ' SqlStr is reassigned several times below; this copy keeps the department query so the
        ' arrival combo gets the same list as the departure combo.
        Dim SqlStr2 = SqlStr

        SqlStr = "select distinct mot_nombre from MotivoTraslado"

        SqlStr = "select distinct vehi_placa from vehiculos"

        SqlStr = "select emp_licencia from T_EMPLEADOS"

        SqlStr = "select distinct est_nombre from estado where est_tabla='GuiaRemision'"

        SqlStr = "Select tipoDoc_ncorto  from TipodocIdent"

        ' Only the department level is loaded here; provinces and districts are filled by the
        ' SelectedIndexChanged cascade once a department is picked.
        ctrl.llenarcbo(cbodepartida, "select distinct ubigeo_Departamento from Ubigeo")
        ctrl.llenarcbo(cbodellegada, SqlStr2)
        ctrl.llenarcbo(cbomotivo, "select distinct mot_nombre from MotivoTraslado")
        ctrl.llenarcbo(cboplaca, "select distinct vehi_placa from vehiculos")
        ctrl.llenarcbo(cboestado, "select distinct est_nombre from estado where est_tabla='GuiaRemision'")
        ' When this line runs, SqlStr holds the last query assigned above, the TipodocIdent short
        ' names, so that list fills the conductor's document type combo.
        ctrl.llenarcbo(cboTipodocCond, SqlStr)

        ' These values come from row 3 of the shared parametro array; the series is overwritten
        ' two lines below, while txtnro keeps the stored counter.
        txtserie.Text = parametro(3, 0)
        txtnro.Text = parametro(3, 1)

        ' Takes the first series registered for this document type; an empty result leaves
        ' txtserie and SerieGuia empty, and saving is then refused by the empty-series check.
        SqlStr = "Select top 1 Nro From Series Where TipoDoc='GUIA DE REMISION'"
        SerieGuia = ctrl.buscarDATO(SqlStr)
        txtserie.Text = SerieGuia
        ' Val of this placeholder is 0, which is what btnimprimir_Click uses to tell that the
        ' guide has not been saved yet.
        txtguia_id.Text = "Automatico"


        cboestado.SelectedText = "En Guia"
        ' The carrier name and tax id are fixed and read-only, so every saved guide sends these
        ' same two values.
        txttransportista.Text = "TRANSPORTES DEMO E.I.R.L."
        txttransportistaruc.Text = "20987654321"
        txttransportista.ReadOnly = True
        txttransportistaruc.ReadOnly = True

        cboestado.Enabled = False
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox4.Enabled = False
        GroupBox5.Enabled = False
        GroupBox6.Enabled = False
        GroupBox7.Enabled = False

        btnnuevo.Focus()


    End Sub

    ''' <summary>
    ''' The LostFocus handlers chain focus through the fields: departure department, province,
    ''' district, arrival address, arrival department, province, district, plate, certificate.
    ''' </summary>
    Private Sub cbodepartida_LostFocus(sender As Object, e As EventArgs) Handles cbodepartida.LostFocus
        cbopropartida.Focus()
    End Sub

    ''' <summary>
    ''' First step of the departure cascade: a new department reloads its provinces and blanks the
    ''' province and district already chosen, so a saved location cannot mix levels from different
    ''' departments.
    ''' </summary>
    Private Sub cbodepartida_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbodepartida.SelectedIndexChanged

        Dim dato As String = cbodepartida.Text
        Dim sqlStr As String


        ' SqlTexto doubles any apostrophe in the department name so the value stays inside the
        ' quoted SQL literal.
        sqlStr = "select distinct ubigeo_Provincia from Ubigeo where ubigeo_Departamento='" & SqlTexto(dato) & "'"


        cbopropartida.Text = ""
        cbodispartida.Text = ""
        ' The province items are cleared first, so no provinces from the previously selected
        ' department remain in the list.
        cbopropartida.Items.Clear()
        ctrl.llenarcbo(cbopropartida, sqlStr)

        cbodepartida.Focus()


    End Sub

    Private Sub cbopropartida_LostFocus(sender As Object, e As EventArgs) Handles cbopropartida.LostFocus
        cbodispartida.Focus()
    End Sub

    ''' <summary>
    ''' Second step of the departure cascade: districts are filtered by both department and
    ''' province, because the province name alone does not pin down the department.
    ''' </summary>
    Private Sub cbopropartida_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbopropartida.SelectedIndexChanged
        Dim dato, dato2, sqlstr As String
        dato = cbodepartida.Text
        dato2 = cbopropartida.Text
        ' Both levels are escaped with SqlTexto before they are placed in the query.
        sqlstr = "select distinct ubigeo_Distrito from Ubigeo where ubigeo_Departamento='" & SqlTexto(dato) & "' and ubigeo_Provincia='" & SqlTexto(dato2) & "'"
        cbodispartida.Items.Clear()
        cbodispartida.Text = ""
        ctrl.llenarcbo(cbodispartida, sqlstr)
        cbopropartida.Focus()
    End Sub

    Private Sub cbodellegada_LostFocus(sender As Object, e As EventArgs) Handles cbodellegada.LostFocus
        cboprollegada.Focus()
    End Sub

    ''' <summary>
    ''' Same cascade as the departure side, applied to the arrival department, province and district
    ''' combos.
    ''' </summary>
    Private Sub cbodellegada_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbodellegada.SelectedIndexChanged

        Dim dato As String = cbodellegada.Text
        Dim sqlStr As String


        sqlStr = "select distinct ubigeo_Provincia from Ubigeo where ubigeo_Departamento='" & SqlTexto(dato) & "'"

        cboprollegada.Text = ""
        cbodisllegada.Text = ""

        cboprollegada.Items.Clear()
        ctrl.llenarcbo(cboprollegada, sqlStr)

        cbodellegada.Focus()

    End Sub

    Private Sub cboprollegada_LostFocus(sender As Object, e As EventArgs) Handles cboprollegada.LostFocus
        cbodisllegada.Focus()
    End Sub

    ''' <summary>
    ''' Loads the arrival districts for the chosen arrival department and province, after clearing
    ''' the previous district text and items.
    ''' </summary>
    Private Sub cboprollegada_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboprollegada.SelectedIndexChanged

        Dim dato, dato2, sqlstr As String
        dato = cbodellegada.Text
        dato2 = cboprollegada.Text
        sqlstr = "select distinct ubigeo_Distrito from Ubigeo where ubigeo_Departamento='" & SqlTexto(dato) & "' and ubigeo_Provincia='" & SqlTexto(dato2) & "'"

        cbodisllegada.Text = ""
        cbodisllegada.Items.Clear()
        ctrl.llenarcbo(cbodisllegada, sqlstr)

        cboprollegada.Focus()

    End Sub

    ''' <summary>
    ''' Turns the combo texts into ids by lookup, validates the form in a fixed order, then calls
    ''' the insert or update stored procedure and locks the form again; each failed check shows a
    ''' message and exits before anything is written.
    ''' </summary>
    Private Sub btnguardar_Click(sender As Object, e As EventArgs) Handles btnguardar.Click

        Dim SqlStr As String

        Dim sqlStr3, sqlstr4, SqlStr6 As String

        Dim sqlstr2, sqlCodigo2 As String
        Dim CodDirec1 As Integer
        Dim CodDirec2 As Integer
        Dim nro As Integer

        ' Val reads leading digits only, so an empty or non-numeric sale id becomes 0 instead of
        ' raising an error.
        Dim Guiaven_id As Integer = Val(txtguia_ven_id.Text)
        Dim guiaser As String = txtserie.Text
        Dim guiaNro As String
        ' The pickers' text is converted back to Date; later it is joined into the SQL string as
        ' text in the current culture's date format.
        Dim guiafecemi As Date = dtpfechaemision.Text
        Dim guiafectras As Date = dtpfechatraslado.Text
        Dim guiaptopar As String = txtdirpartida.Text
        Dim guiaptoLleg As String = txtdirllegada.Text
        Dim PtoPardep = cbodepartida.Text
        Dim PtoParPro = cbopropartida.Text
        Dim PtoParDis = cbodispartida.Text
        Dim PtoLleDep = cbodellegada.Text
        Dim PtolleHoy = cboprollegada.Text
        Dim PtoLleDis = cbodisllegada.Text
        Dim GuiaVehi_id As Integer
        Dim guiaLicenCond = cbolicencia.Text
        Dim guiaCertifInsc As String
        Dim GuiaCond_id As Integer
        Dim motTras_id As Integer
        Dim tipoDocVenta, transportista, transportistaRuc As String
        Dim obsguia = txtobservacion.Text
        Dim detallesguia = txtdetalle.Text
        Dim GuiaEstado As Integer
        Dim GuiaTipodoc As Byte

        Dim numtd As String

        Dim NBultos As Double
        Dim PTotal As Double


        Dim vplaca = cboplaca.Text
        Dim vlicencia = cbolicencia.Text
        Dim motivo = cbomotivo.Text
        Dim estadosal = cboestado.Text


        ' Each lookup returns an id for the chosen text; the checks below treat 0 as no match, for
        ' example a typed plate that is not in the vehiculos table.
        sqlstr = "select distinct vehi_id from vehiculos where vehi_placa='" & SqlTexto(vplaca) & "'"
        GuiaVehi_id = ctrl.buscarid(sqlstr)
        sqlstr = "select distinct emp_id from T_EMPLEADOS where emp_licencia='" & SqlTexto(vlicencia) & "'"
        GuiaCond_id = ctrl.buscarid(sqlstr)
        sqlstr = "select distinct mot_id from MotivoTraslado where mot_nombre='" & SqlTexto(motivo) & "'"
        motTras_id = ctrl.buscarid(sqlstr)
        ' The query is only prepared here and is run by generarCodigo, and only when a new guide
        ' is being inserted.
        sqlStr3 = "select top 1 Guia_id from GuiaVenta order by Guia_id desc"
        sqlCodigo2 = "select distinct ubigeo_id from Ubigeo where ubigeo_Departamento='" & SqlTexto(PtoPardep) & "' and ubigeo_Provincia='" & SqlTexto(PtoParPro) & "' and ubigeo_Distrito='" & SqlTexto(PtoParDis) & "'"

        CodDirec1 = ctrl.buscarid(sqlCodigo2)

        sqlstr2 = "select distinct ubigeo_id from Ubigeo where ubigeo_Departamento='" & SqlTexto(PtoLleDep) & "' and ubigeo_Provincia='" & SqlTexto(PtolleHoy) & "' and ubigeo_Distrito='" & SqlTexto(PtoLleDis) & "'"
        CodDirec2 = ctrl.buscarid(sqlstr2)

        numtd = cboTipodocCond.Text

        SqlStr6 = "Select tipodoc_id from TipodocIdent where tipoDoc_ncorto ='" & SqlTexto(numtd) & "'"

        GuiaTipodoc = ctrl.buscarid(SqlStr6)


        ' Departure and arrival ubigeo ids are both required; a district typed rather than picked
        ' that matches no Ubigeo row gives 0 and stops the save.
        If CodDirec2 = 0 Or CodDirec1 = 0 Then
            MsgBox("Debe de indicar correctamente los lugares de Partida y Llegada", 16)
            Exit Sub
        Else

            guiaCertifInsc = txtcertificado.Text
            tipoDocVenta = txtTipoDoc.Text
            transportista = txttransportista.Text
            transportistaRuc = txttransportistaruc.Text


            sqlstr4 = "Select distinct est_id from Estado where est_nombre='" & SqlTexto(estadosal) & "'"
            GuiaEstado = ctrl.buscarid(sqlstr4)

            ' The document type check comes after the locations and before the conductor, vehicle,
            ' motive, series, length and quantity checks; the first failing check decides the
            ' message shown.
            If GuiaTipodoc = 0 Then
                MsgBox("El tipo de documento es incorrecto, verificar por favor", 16, "E R R O R")
                Exit Sub
            End If

            If txtnroDocCond.Text = "" Or txtnombreCond.Text = "" Or txtApellidosCond.Text = "" Or cbolicencia.Text = "" Then
                MsgBox("Faltan datos del Conductor, verificar por favor", 16, "E R O R")
                Exit Sub
            End If
            If GuiaVehi_id = 0 Then
                MsgBox("Faltan datos del Vehiculo por favor Verifique", 16, "E R O R")
                Exit Sub
            End If
            If motTras_id = 0 Then
                MsgBox("Faltan datos del Motivo de traslado por favor Verifique", 16, "E R O R")
                Exit Sub
            End If


            If txtserie.Text = "" Then
                MsgBox("La serie esta Vacia", 16, "E R R O R")
                Exit Sub
            End If

            ' guiaNro is a String, so this stores "0"; that is the number the insert sends, and
            ' the real number comes back from actualizaDatos2.
            guiaNro = 0

            ' Minimum lengths: the conductor document needs at least 8 characters and the licence
            ' at least 9, so a 7 character document or an 8 character licence is refused.
            If Len(txtnroDocCond.Text) < 8 Then
                MsgBox("El documento debe de tener un minimo de 8 caracteres", 16, "E R R O R")
                Exit Sub
            End If

            If Len(cbolicencia.Text) < 9 Then
                MsgBox("La licencia debe de tener un minimo de 9 caracteres", 16, "E R R O R")
                Exit Sub
            End If

            Dim condNumDoc, condNombre, condApellidos As String
            condNumDoc = txtnroDocCond.Text
            condNombre = txtnombreCond.Text
            condApellidos = txtApellidosCond.Text

            ' Val stops at the first character it cannot read, so "12,5" becomes 12 and "abc"
            ' becomes 0; a result of 0 is then rejected just below.
            PTotal = Val(txtPesototal.Text)
            NBultos = Val(txtBultos.Text)

            ' Both the package count and the total weight must be nonzero; a negative value passes
            ' this check.
            If NBultos = 0 Or PTotal = 0 Then
                MsgBox("El número de bultos o el Peso Total no puede estar en cero (0)", 16)
                Exit Sub
            End If


            ' When inserting, the guide id comes from generarCodigo, which runs the
            ' highest-Guia_id query; in update mode the id and number already in the text boxes
            ' are reused.
            If xnew = True Then
                '-----Registro Nuevo
                nro = ctrl.generarCodigo(sqlStr3)
                txtguia_id.Text = nro
                ' The argument list is positional and must follow the parameter order of
                ' sp_guia_insert; numbers go in unquoted and text is quoted after SqlTexto escapes
                ' it.
                SqlStr = (nro & "," & Guiaven_id & ",'" & SqlTexto(guiaser) & "','" & SqlTexto(guiaNro) & "','" & guiafecemi & "','" & guiafectras & "','" & SqlTexto(guiaptopar) & "'," & CodDirec1 & ",'" & SqlTexto(guiaptoLleg) & "'," & CodDirec2 & "," & GuiaVehi_id & ",'" & SqlTexto(guiaLicenCond) & "','" & SqlTexto(guiaCertifInsc) & "'," & motTras_id & ",'" & SqlTexto(tipoDocVenta) & "','" & SqlTexto(transportista) _
                                        & "','" & SqlTexto(transportistaRuc) & "','" & SqlTexto(obsguia) & "','" & SqlTexto(detallesguia) & "'," & GuiaEstado & "," & GuiaTipodoc & ",'" & SqlTexto(condNumDoc) & "','" & SqlTexto(condNombre) & "','" & SqlTexto(condApellidos) & "'," & PTotal & "," & NBultos)
                ' actualizaDatos2 returns the guide number assigned by the procedure, and that
                ' number is shown in txtnro.
                guiaNro = ctrl.actualizaDatos2("sp_guia_insert " & SqlStr)

                txtnro.Text = guiaNro
                ' Moves the shared counter in parametro(3, 1) forward by one; this is the slot
                ' Load reads into txtnro.
                Dim NumReg As Integer = parametro(3, 1)
                NumReg = NumReg + 1
                parametro(3, 1) = Val(NumReg)

            Else
                '-----Registro Modificado
                nro = txtguia_id.Text
                guiaNro = txtnro.Text
                ' Same argument order as the insert string above; the two must be changed
                ' together, since sp_guia_update receives the same positional list.
                SqlStr = (nro & "," & Guiaven_id & ",'" & SqlTexto(guiaser) & "','" & SqlTexto(guiaNro) & "','" & guiafecemi & "','" & guiafectras & "','" & SqlTexto(guiaptopar) & "'," & CodDirec1 & ",'" & SqlTexto(guiaptoLleg) & "'," & CodDirec2 & "," & GuiaVehi_id & ",'" & SqlTexto(guiaLicenCond) & "','" & SqlTexto(guiaCertifInsc) & "'," & motTras_id & ",'" & SqlTexto(tipoDocVenta) & "','" & SqlTexto(transportista) _
                                        & "','" & SqlTexto(transportistaRuc) & "','" & SqlTexto(obsguia) & "','" & SqlTexto(detallesguia) & "'," & GuiaEstado & "," & GuiaTipodoc & ",'" & SqlTexto(condNumDoc) & "','" & SqlTexto(condNombre) & "','" & SqlTexto(condApellidos) & "'," & PTotal & "," & NBultos)
                ctrl.actualizaDatos("sp_guia_update " & SqlStr)

            End If


            nro = txtguia_id.Text
            ' After a successful save only Nuevo and Modificar are enabled, and the groups are
            ' locked again until one of them is pressed.
            btnguardar.Enabled = False
            btnnuevo.Enabled = True
            btnmodificar.Enabled = True

            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox6.Enabled = False
            GroupBox7.Enabled = False
        End If
    End Sub


    Private Sub txtcertificado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtcertificado.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            cbolicencia.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Puts the form in insert mode, enables editing, clears groups 1 to 6 and then writes the
    ''' defaults; the data grid is not cleared here.
    ''' </summary>
    Private Sub btnnuevo_Click(sender As Object, e As EventArgs) Handles btnnuevo.Click
        xnew = True
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        GroupBox5.Enabled = True
        GroupBox6.Enabled = True
        GroupBox7.Enabled = True
        btnbuscarventas.Enabled = True
        btnbuscarventas.Focus()

        ' These calls must come before the defaults below, because limpiargrupo1 empties txtserie
        ' and sets txtguia_id to "0000".
        limpiargrupo1()
        limpiargrupo2()
        limpiargrupo3()
        limpiargrupo4()
        limpiargrupo5()
        limpiargrupo6()

        btnguardar.Enabled = True
        btnmodificar.Enabled = False

        ' Restores the series cleared above, sets the placeholder id that Val reads as 0, and
        ' presets the departure address and its department, province and district.
        txtserie.Text = SerieGuia
        txtguia_id.Text = "(Automatico)"
        txtdirpartida.Text = "AV. EJEMPLO N° 100 URB. MODELO"
        cbodepartida.Text = "LIMA"
        cbopropartida.Text = "LIMA"
        cbodispartida.Text = "SAN JUAN DE LURIGANCHO"

    End Sub

    Private Sub btnmodificar_Click(sender As Object, e As EventArgs)
        xnew = False
    End Sub

    ''' <summary>
    ''' Each limpiargrupo routine clears the fields of one GroupBox; this one sets a "0000" id and
    ''' also clears the series and number.
    ''' </summary>
    Sub limpiargrupo1()
        txtguia_id.Text = "0000"
        dtpfechatraslado.Text = ""
        txtguia_ven_id.Clear()
        txtserie.Clear()
        txtnro.Clear()
    End Sub

    Sub limpiargrupo2()
        txtdirpartida.Clear()
        cbodepartida.Text = ""
        cbopropartida.Text = ""
        cbodispartida.Text = ""

    End Sub
    Sub limpiargrupo3()
        txtclinombre.Clear()
        txtclidoc.Clear()
    End Sub

    Sub limpiargrupo4()
        txtdirllegada.Clear()
        cbodellegada.Text = ""
        cboprollegada.Text = ""
        cbodisllegada.Text = ""
    End Sub

    Sub limpiargrupo5()
        cboplaca.Text = ""
        txtcertificado.Clear()
        cbolicencia.Text = ""
    End Sub
    Sub limpiargrupo6()
        cbomotivo.Text = ""

    End Sub
    Sub limpiargrupo7()
        DataGridView1.Rows.Clear()
    End Sub

    Private Sub btncerrar_Click(sender As Object, e As EventArgs) Handles btncerrar.Click
        Close()
    End Sub

    Private Sub txtdirpartida_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtdirpartida.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            cbodepartida.Focus()
        End If
    End Sub

    Private Sub cbodisllegada_LostFocus(sender As Object, e As EventArgs) Handles cbodisllegada.LostFocus
        cboplaca.Focus()
    End Sub

    Private Sub cbodisllegada_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbodisllegada.SelectedIndexChanged
        cbodisllegada.Focus()
    End Sub

    Private Sub cbodispartida_LostFocus(sender As Object, e As EventArgs) Handles cbodispartida.LostFocus
        txtdirllegada.Focus()
    End Sub

    Private Sub cbodispartida_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbodispartida.SelectedIndexChanged
        cbodispartida.Focus()
    End Sub

    Private Sub txtdirllegada_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtdirllegada.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            cbodellegada.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the sale's inventory lines (id, article, quantity, price, amount) in DataGridView1,
    ''' taken from V_Inventario rows of type 'Ventas' for the current sale id.
    ''' </summary>
    Sub verdetallesventa()

        Dim sqlstr As String
        sqlstr = "Select inv_id,Articulo,Cantidad,Precio,Importe from V_Inventario Where Doc_id=" & Val(txtguia_ven_id.Text) & " And TipoInventario='Ventas'"
        ctrl.verDatos(DataGridView1, sqlstr)
    End Sub

    ''' <summary>
    ''' Same source as verdetallesventa, but shows only quantity, presentation and article in the
    ''' same grid.
    ''' </summary>
    Sub verdetallesguia()
        Dim sqlstr As String
        sqlstr = "select  Cantidad,Presentacion,Articulo from V_Inventario where Doc_id=" & Val(txtguia_ven_id.Text) & " And TipoInventario='Ventas'"
        ctrl.verDatos(DataGridView1, sqlstr)

    End Sub

    ''' <summary>
    ''' Xform must be set before ShowDialog because it tells the shared search form which kind of
    ''' document to list; Dispose afterwards makes the next open start with a new instance.
    ''' </summary>
    Private Sub btnbuscarguia_Click(sender As Object, e As EventArgs) Handles btnbuscarguia.Click
        '----------------
        FRMBuscarDocumento.Xform = "GUIAREMISION"
        FRMBuscarDocumento.ShowDialog()
        FRMBuscarDocumento.Dispose()
    End Sub
    ''' <summary>
    ''' Opens the same search form in sale mode; choosing a sale there is expected to fill
    ''' txtguia_ven_id, whose TextChanged handler loads the client addresses.
    ''' </summary>
    Private Sub btnbuscarventas_Click(sender As Object, e As EventArgs) Handles btnbuscarventas.Click
        FRMBuscarDocumento.Xform = "GUIAVENTA"
        FRMBuscarDocumento.ShowDialog()
        FRMBuscarDocumento.Dispose()
    End Sub

    Private Sub cboplaca_LostFocus(sender As Object, e As EventArgs) Handles cboplaca.LostFocus
        txtcertificado.Focus()
    End Sub

    Private Sub cboplaca_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboplaca.SelectedIndexChanged
        cboplaca.Focus()
    End Sub

    Private Sub cbolicencia_LostFocus(sender As Object, e As EventArgs)
        cbomotivo.Focus()
    End Sub

    Private Sub cbolicencia_SelectedIndexChanged(sender As Object, e As EventArgs)
        cbolicencia.Focus()
    End Sub

    Private Sub cbomotivo_LostFocus(sender As Object, e As EventArgs) Handles cbomotivo.LostFocus
        txtobservacion.Focus()
    End Sub

    Private Sub cbomotivo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbomotivo.SelectedIndexChanged
        cbomotivo.Focus()
    End Sub

    Private Sub txtobservacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtobservacion.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            cboestado.Focus()
        End If
    End Sub

    Private Sub cboestado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboestado.SelectedIndexChanged
        btnguardar.Focus()
    End Sub

    ''' <summary>
    ''' Switches to update mode and unlocks every group; the next save runs sp_guia_update with the
    ''' id and number already on screen.
    ''' </summary>
    Private Sub btnmodificar_Click_1(sender As Object, e As EventArgs) Handles btnmodificar.Click
        xnew = False
        btnnuevo.Enabled = True
        btnguardar.Enabled = True
        btnmodificar.Enabled = False


        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        GroupBox5.Enabled = True
        GroupBox6.Enabled = True
        GroupBox7.Enabled = True
    End Sub

    ''' <summary>
    ''' Printing is refused while txtguia_id is empty or not numeric, which covers both placeholder
    ''' texts set by Load and btnnuevo_Click.
    ''' </summary>
    Private Sub btnimprimir_Click(sender As Object, e As EventArgs) Handles btnimprimir.Click
        If txtguia_id.Text = "" Or Val(txtguia_id.Text) = 0 Then
            MsgBox("La guia aun no fue guardada....", 16, "E R R O R")
            Exit Sub
        End If


        ' The report receives the sale id, not the guide id, so it is driven by the linked sale.
        RepGuiaventa.ven_id = Val(txtguia_ven_id.Text)
        RepGuiaventa.ShowDialog()


    End Sub

    ''' <summary>
    ''' Runs whenever the sale id text changes, either typed or set from another form; it looks up
    ''' the sale's client and lists that client's site addresses.
    ''' </summary>
    Private Sub txtguia_ven_id_TextChanged(sender As Object, e As EventArgs) Handles txtguia_ven_id.TextChanged
        Dim condif As Long
        Dim condicod As Integer

        Dim SqlStr As String

        condif = Val(txtguia_ven_id.Text)
        ' An id of 0 or less, which includes empty or non-numeric text, clears the address list
        ' and skips both queries.
        If condif <= 0 Then
            cboDireccionCli.Items.Clear()
            Exit Sub
        End If

        ' buscarDATO returns the client id of the sale; it is stored in an Integer and used
        ' unquoted in the next query.
        SqlStr = "Select ven_cli_id  from Ventas where ven_id=" & condif
        condicod = ctrl.buscarDATO(SqlStr)


        ' Sites with a null address show as 'Sin Direccion', so every site row still appears in
        ' the combo.
        SqlStr = "Select isnull(Clised_direccion,'Sin Direccion') as Direccion from ClienteSede Where clised_cli_id=" & condicod

        ctrl.llenarcbo(cboDireccionCli, SqlStr)


    End Sub


    ''' <summary>
    ''' Picking a site address copies it into the arrival address field.
    ''' </summary>
    Private Sub cboDireccionCli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDireccionCli.SelectedIndexChanged
        txtdirllegada.Text = cboDireccionCli.Text
    End Sub

    ''' <summary>
    ''' When checked, the arrival address is the sale's fiscal address; when unchecked, it goes back
    ''' to the site address selected in cboDireccionCli.
    ''' </summary>
    Private Sub ChkdirecionFiscal_CheckedChanged(sender As Object, e As EventArgs) Handles ChkdirecionFiscal.CheckedChanged
        Dim condif As Long


        Dim SqlStr As String

        If ChkdirecionFiscal.Checked = True Then

            condif = Val(txtguia_ven_id.Text)

            ' The lookup is by the current sale id; a missing address comes back as 'Sin
            ' Direccion' because of isnull.
            SqlStr = "Select isnull(Direccion,'Sin Direccion') as Direccion from V_VentasNew Where id=" & condif
            txtdirllegada.Text = ctrl.buscarDATO(SqlStr)

        Else

            txtdirllegada.Text = cboDireccionCli.Text


        End If

    End Sub

    Private Sub txtserie_TextChanged(sender As Object, e As EventArgs) Handles txtserie.TextChanged

    End Sub

    ''' <summary>
    ''' On Enter, a series starting with V (either case) gets the next number for that series; any
    ''' other series is blanked.
    ''' </summary>
    Private Sub txtserie_KeyDown(sender As Object, e As KeyEventArgs) Handles txtserie.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                If UCase(Strings.Left(txtserie.Text, 1)) = "V" Then
                    ' The number is the highest Guia_nro of this series read as an integer, plus
                    ' one; a series with no guides gets 0 + 1 = 1.
                    Dim SqlStr = "Select  isnull(max(CAST(Guia_nro as int)),0)+1 from GuiaVenta Where Guia_serie='" & SqlTexto(txtserie.Text) & "'"
                    txtnro.Text = ctrl.buscarid(SqlStr)
                Else
                    ' Blanking the series means the empty-series check in btnguardar_Click stops
                    ' the save until a valid series is entered.
                    txtserie.Text = ""
                End If



            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Requires a series and a nonzero number, passes both to FrmEnviarGuias_GRT, shows it as a
    ''' modal dialog and disposes it afterwards.
    ''' </summary>
    Private Sub btnenviarSunat_Click(sender As Object, e As EventArgs) Handles btnenviarSunat.Click

        If txtserie.Text = "" Or Val(txtnro.Text) = 0 Then
            MsgBox("La Guia aun no se genero o no esta Actualizada", 16, "E R R O R")
            Exit Sub
        End If

        ' The target form's text boxes are filled before ShowDialog, so they already hold these
        ' values when the form loads.
        FrmEnviarGuias_GRT.txtserie.Text = txtserie.Text
        FrmEnviarGuias_GRT.txtNumero.Text = txtnro.Text

        FrmEnviarGuias_GRT.ShowDialog()
        FrmEnviarGuias_GRT.Dispose()

    End Sub

    Private Sub btnObtenerPDF_Click(sender As Object, e As EventArgs) Handles btnObtenerPDF.Click
        lblmensaje.Text = ConsultaPDF()

    End Sub

    ''' <summary>
    ''' Asks the service for the guide in txtserie and txtnro, opens the document link taken from
    ''' the reply, and returns the raw reply, or the error text, for lblmensaje.
    ''' </summary>
    Public Function ConsultaPDF() As String
        Using client As WebClient = New WebClient()
            'Recuperamos esos valores
            Dim tipoDeComprobante As Byte
            Dim numero As String
            Dim serie As String
            serie = txtserie.Text
            numero = txtnro.Text
            ' The string is converted to the Byte 7, which is then serialized as a number in the
            ' JSON body.
            tipoDeComprobante = "7"


            ' The anonymous object's property names become the JSON keys of the request, so they
            ' must keep these exact spellings.
            Dim body = New With {
                Key .operacion = "consultar_guia",
                Key .tipo_de_comprobante = tipoDeComprobante,
                Key .serie = serie,
                Key .numero = numero
                }
            Dim postData As String = JsonConvert.SerializeObject(body)

            Try
                client.Headers.Add(HttpRequestHeader.ContentType, "application/json")
                ' The token from My.Settings is sent in the Authorization header as "Token token="
                ' followed by its value.
                client.Headers.Add(HttpRequestHeader.Authorization, "Token token=" & token)

                ' UploadString posts the JSON and returns the reply body; a non-success HTTP
                ' status raises a WebException, which the Catch below handles.
                Dim result As Object = client.UploadString(ruta, "POST", postData)
                ' Removing line breaks, double quotes, parentheses and apostrophes lets the link
                ' be cut out by fixed offsets from the "enlace" and "aceptada" markers.
                Dim respuesta As String = result.ToString().Replace(vbCrLf, "").Replace(Chr(34), "").Replace("(", "").Replace(")", "").Replace("'", "")
                ' If "enlace" is missing, or "aceptada" is missing or not far enough after it
                ' (which makes the length negative), the reply is returned unchanged and nothing
                ' is opened.
                If respuesta.IndexOf("enlace") < 0 OrElse respuesta.IndexOf("aceptada") - respuesta.IndexOf("enlace") - 9 < 0 Then Return result
                ' With "enlace" at 10 and "aceptada" at 50, the substring starts at 17, just past
                ' "enlace" and one separator, and has length 31, so it stops two characters before
                ' "aceptada".
                respuesta = respuesta.Substring(respuesta.IndexOf("enlace") + 7, respuesta.IndexOf("aceptada") - respuesta.IndexOf("enlace") - 9)
                respuesta = respuesta + ".pdf"
                ' Mono hands only an existing file to the desktop's opener, so a link goes to xdg-open itself.
                If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", Trim(respuesta)) Else Process.Start(Trim(respuesta))
                Return result
            Catch e As WebException
                ' With no response attached, for example when the connection fails, the exception
                ' message is returned; otherwise the server's error body is read and returned.
                If e.Response Is Nothing Then Return e.Message
                Using resp As WebResponse = e.Response, reader As New IO.StreamReader(resp.GetResponseStream())
                    Return reader.ReadToEnd
                End Using
            End Try
        End Using
    End Function

    ''' <summary>
    ''' On Enter, looks up the employee by document number in v_Empleados and fills the conductor
    ''' fields; if nothing matches, those fields are cleared.
    ''' </summary>
    Private Sub txtnroDocCond_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtnroDocCond.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Dim Nrodni As String
            Dim SqlStr As String

            Nrodni = txtnroDocCond.Text

            Dim dt As New DataTable
            ' The apellidos column is built in SQL by joining the paternal and maternal surnames
            ' with a space.
            SqlStr = "Select TpDocIdenti,NroDoc,Nombres,ApPaterno + ' ' + ApMaterno as Apellidos,CatLicencia, NroLicencia from v_Empleados"

            SqlStr = SqlStr & " Where NroDoc='" & SqlTexto(Nrodni) & "'"

            dt = cls.LlenarDT(SqlStr)

            If dt.Rows.Count > 0 Then
                ' Column indexes follow the SELECT: 0 is the document type, 2 the names, 3 the
                ' surnames and 5 the licence number; column 4 is read but not used.
                cboTipodocCond.Text = dt(0)(0)
                txtnombreCond.Text = dt(0)(2)
                txtApellidosCond.Text = dt(0)(3)
                cbolicencia.Text = dt(0)(5)

            Else
                ' Clearing the licence here makes the later save stop at the missing conductor
                ' data check.
                cboTipodocCond.Text = ""
                txtnombreCond.Text = ""
                txtApellidosCond.Text = ""
                cbolicencia.Text = ""


            End If


        End If
    End Sub

    Private Sub cbolicencia_TextChanged(sender As Object, e As EventArgs) Handles cbolicencia.TextChanged

    End Sub

    ''' <summary>
    ''' Escapes a value for a quoted SQL literal by doubling each apostrophe, for example a'b
    ''' becomes a''b; Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlTexto(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("'", "''")
    End Function
End Class
