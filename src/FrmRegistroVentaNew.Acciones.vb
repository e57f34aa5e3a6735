' Runs the sale form's actions: an Enter-key focus chain across the header and article fields,
' loading a grid row back into the detail fields for editing, cancelling, and the confirm, invoice
' and delete operations, each done through a stored procedure. The status text in TxtEstadoVenta
' decides which operation may run: delete and confirm need REGISTRADO, and invoicing needs
' CONFIRMADO. After a successful call the form reloads the sale with CargarVenta, or clears itself
' with NuevaVenta after a delete. The facturacionExitosa field carries the invoicing result from
' FacturarVenta back to its click handler.
Imports System.Data.SqlClient

Partial Public Class FrmRegistroVentaNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ninguno is pinned to -1, so the rest count up from 0 (Consulta 0, Nuevo 1, Edicion 2,
    ''' Confirmado 3); the CType(-1, EstadoFormulario) casts below produce Ninguno.
    ''' </summary>
    Public Enum EstadoFormulario
        Ninguno = -1
        Consulta
        Nuevo
        Edicion
        Confirmado
    End Enum

    ''' <summary>
    ''' FacturarVenta resets this to False on entry and sets it True only once spVentas_Facturar
    ''' returns without an exception.
    ''' </summary>
    Private facturacionExitosa As Boolean

    ''' <summary>
    ''' Set to Edicion by a grid double-click, together with FilaEditar, to mark that the detail
    ''' fields hold an existing row.
    ''' </summary>
    Private Enum ModoDetalle
        Nuevo
        Edicion
    End Enum

    ''' <summary>
    ''' Enter moves focus along the header chain: txtCotiID → txtGuia → txtoc → TxtCliente →
    ''' CboCondicionPago.
    ''' </summary>
    Private Sub TxtCliente_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCliente.KeyDown
        If e.KeyCode = Keys.Enter Then
            CboCondicionPago.Focus()
        End If
    End Sub


    Private Sub BtnQuitar_Click(sender As Object, e As EventArgs) Handles BtnQuitar.Click
        QuitarArticulo()
    End Sub


    Private Sub dgvDetalle_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetalle.CellContentClick

    End Sub

    Private Sub dgvDetalle_DoubleClick(sender As Object, e As EventArgs) Handles dgvDetalle.DoubleClick

    End Sub

    ''' <summary>
    ''' Copies the clicked row's article id, name, quantity and price into the detail inputs,
    ''' records the row index in FilaEditar and puts the cursor on the quantity.
    ''' </summary>
    Private Sub dgvDetalle_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetalle.CellDoubleClick

        ' Clicks on the column header arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub

        EstadoDetalle = ModoDetalle.Edicion
        FilaEditar = e.RowIndex

        Dim r As DataGridViewRow = dgvDetalle.Rows(e.RowIndex)

        txtart_id.Text = r.Cells("Art_id").Value.ToString()
        txtartnombre.Text = r.Cells("Articulo").Value.ToString()
        TxtCantidad.Text = r.Cells("Cantidad").Value.ToString()
        txtPreciov.Text = r.Cells("Precio").Value.ToString()
        TxtCantidad.Focus()
    End Sub

    ''' <summary>
    ''' The sale observations are rebuilt through GenerarObservacionesVenta every time the due date
    ''' changes.
    ''' </summary>
    Private Sub dtVencimiento_ValueChanged(sender As Object, e As EventArgs) Handles dtVencimiento.ValueChanged
        GenerarObservacionesVenta()
    End Sub


    ''' <summary>
    ''' In Nuevo the form is cleared and in Edicion the sale is reloaded from the database, which
    ''' drops unsaved edits. Any other state skips both steps, and every path ends in Consulta.
    ''' </summary>
    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click

        If EstadoActual = EstadoFormulario.Nuevo Then
            ' Nuevo sin guardar → volver a limpio
            NuevaVenta()
        ElseIf EstadoActual = EstadoFormulario.Edicion Then
            ' Edición sin guardar → recargar desde BD
            CargarVenta(CInt(txtVentaID.Text), CType(-1, EstadoFormulario))
        End If

        EstadoActual = EstadoFormulario.Consulta
        ActualizarEstadoFormulario()
    End Sub

    ''' <summary>
    ''' FacturarVenta shows its own messages and catches its own errors, so this handler learns of
    ''' success only through facturacionExitosa.
    ''' </summary>
    Private Sub btnFacturar_Click(sender As Object, e As EventArgs) Handles btnFacturar.Click

        If MessageBox.Show("¿Desea facturar esta venta?", "Facturación",
                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Try
            FacturarVenta()
            ' A failed validation or a stored procedure error leaves the flag False, so the sale
            ' is not reloaded and the sales grid is not refreshed.
            If Not facturacionExitosa Then Exit Sub
            CargarVenta(CInt(txtVentaID.Text), CType(-1, EstadoFormulario))

            ' Refreshes the sales grid on the FrmVentaCorporativa default instance so it shows the
            ' invoiced sale.
            FrmVentaCorporativa.CargarGrillaVentas()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Checks run in this order: a saved id, CONFIRMADO status, a selected document type, then a
    ''' non-blank series. Only after all of them pass are the spVentas_Facturar parameters built.
    ''' </summary>
    Private Sub FacturarVenta()

        facturacionExitosa = False

        ' Val gives 0 for empty or non-numeric text, so a sale that has not been saved leaves
        ' without any message.
        If Val(txtVentaID.Text) = 0 Then Exit Sub

        ' UCase makes the check case-insensitive, so "Confirmado" also passes.
        If UCase(TxtEstadoVenta.Text) <> "CONFIRMADO" Then
            MessageBox.Show("Solo pueden facturarse ventas Confirmadas.", "MELDETRO",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If Val(CboTipoDocumento.SelectedValue) = 0 Then
            MessageBox.Show("Seleccione el Tipo de Documento.", "MELDETRO",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            CboTipoDocumento.Focus()
            Exit Sub
        End If

        If String.IsNullOrWhiteSpace(txtserie.Text) Then
            MessageBox.Show("No existe una Serie configurada.", "MELDETRO",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            Dim p As New List(Of SqlParameter)

            p.Add(New SqlParameter("@ven_id", CInt(txtVentaID.Text)))
            p.Add(New SqlParameter("@ven_doc_id", CInt(CboTipoDocumento.SelectedValue)))
            p.Add(New SqlParameter("@ven_serie", txtserie.Text.Trim()))
            p.Add(New SqlParameter("@ven_cpago_id", CInt(CboCondicionPago.SelectedValue)))
            ' Payment condition id 1 sends a NULL due date. Any other id sends dtVencimiento's
            ' date with the time removed.
            If CboCondicionPago.SelectedValue = 1 Then
                p.Add(New SqlParameter("@ven_FechaVcto", DBNull.Value))

            Else
                p.Add(New SqlParameter("@ven_FechaVcto", dtVencimiento.Value.Date))
            End If

            p.Add(New SqlParameter("@ven_partrib_id", ObtenerParametroTributario()))
            p.Add(New SqlParameter("@ven_observa", TxtObservacion.Text.Trim()))
            p.Add(New SqlParameter("@ven_NroOc", txtoc.Text.Trim()))
            p.Add(New SqlParameter("@ven_NroGuia", txtGuia.Text.Trim()))

            ' An exception here skips the success flag and the message and goes to the Catch
            ' block.
            cls.EjecutarSP("spVentas_Facturar", p)
            facturacionExitosa = True

            MessageBox.Show("La venta fue facturada correctamente.", "MELDETRO",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)

            CargarVenta(CInt(txtVentaID.Text), CType(-1, EstadoFormulario))

        Catch ex As Exception
            MessageBox.Show(ex.Message, "MELDETRO",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btneliminar_Click(sender As Object, e As EventArgs) Handles btneliminar.Click

        EliminarVenta()

    End Sub

    ''' <summary>
    ''' Only REGISTRADO sales can be deleted, and only after the user confirms. On success
    ''' NuevaVenta clears the form, since there is no record left to reload.
    ''' </summary>
    Private Sub EliminarVenta()

        If Val(txtVentaID.Text) = 0 Then Exit Sub

        If UCase(TxtEstadoVenta.Text) <> "REGISTRADO" Then
            MessageBox.Show("Solo se pueden eliminar ventas en estado REGISTRADO.", "MELDETRO",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If MessageBox.Show("¿Desea eliminar la venta Nº " & txtVentaID.Text & "?", "MELDETRO",
                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Try
            Dim p As New List(Of SqlParameter)
            p.Add(New SqlParameter("@ven_id", CInt(txtVentaID.Text)))

            cls.EjecutarSP("spVentas_Delete", p)

            MessageBox.Show("La venta fue eliminada correctamente.", "MELDETRO",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)

            NuevaVenta()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "MELDETRO",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub txtCotiID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCotiID.KeyDown

        If e.KeyCode = Keys.Enter Then
            txtGuia.Focus()
        End If

    End Sub

    Private Sub txtGuia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGuia.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtoc.Focus()
        End If
    End Sub

    Private Sub txtoc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtoc.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtCliente.Focus()
        End If
    End Sub


    Private Sub CboMoneda_KeyDown(sender As Object, e As KeyEventArgs) Handles CboMoneda.KeyDown


        If e.KeyCode = Keys.Enter Then
            CboAlmacen.Focus()
        End If

    End Sub

    Private Sub CboAlmacen_KeyDown(sender As Object, e As KeyEventArgs) Handles CboAlmacen.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtart_id.Focus()
        End If
    End Sub


    ''' <summary>
    ''' The grid refresh runs even when ConfirmarVenta stopped early or failed, because
    ''' ConfirmarVenta reports no result.
    ''' </summary>
    Private Sub btnconfirmar_Click(sender As Object, e As EventArgs) Handles btnconfirmar.Click

        ConfirmarVenta()
        FrmVentaCorporativa.CargarGrillaVentas()
    End Sub

    ''' <summary>
    ''' Moves a REGISTRADO sale forward through spVentas_Confirmar. It then reloads the sale so the
    ''' form shows what the database now holds, including the status that FacturarVenta later
    ''' checks.
    ''' </summary>
    Private Sub ConfirmarVenta()

        If Val(txtVentaID.Text) = 0 Then Exit Sub

        If UCase(TxtEstadoVenta.Text) <> "REGISTRADO" Then
            MessageBox.Show("Solo pueden confirmarse ventas Registradas.", "MELDETRO",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If MessageBox.Show("¿Desea confirmar la venta Nº " & txtVentaID.Text & "?", "MELDETRO",
                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Try
            Dim p As New List(Of SqlParameter)
            p.Add(New SqlParameter("@ven_id", CInt(txtVentaID.Text)))

            cls.EjecutarSP("spVentas_Confirmar", p)

            MessageBox.Show("La venta fue confirmada correctamente.", "MELDETRO",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)

            CargarVenta(CInt(txtVentaID.Text), CType(-1, EstadoFormulario))

        Catch ex As Exception
            MessageBox.Show(ex.Message, "MELDETRO",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub txtart_id_TextChanged(sender As Object, e As EventArgs) Handles txtart_id.TextChanged

    End Sub


    ''' <summary>
    ''' Changes fired before FormularioCargado is set are ignored. After that, the uppercased text
    ''' picks the series: "FacturaElectronica" gives FESerie, "BoletaElectronica" gives BESerie, and
    ''' any other type gives serieprof.
    ''' </summary>
    Private Sub CboTipoDocumento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboTipoDocumento.SelectedIndexChanged

        If Not FormularioCargado Then Exit Sub

        Select Case UCase(CboTipoDocumento.Text)
            Case "FACTURAELECTRONICA"
                txtserie.Text = FESerie

            Case "BOLETAELECTRONICA"
                txtserie.Text = BESerie

            Case Else
                txtserie.Text = serieprof

        End Select

    End Sub

    Private Sub chkIncluyeIGV_CheckedChanged(sender As Object, e As EventArgs) Handles chkIncluyeIGV.CheckedChanged

    End Sub

    Private Sub IconButton2_Click(sender As Object, e As EventArgs) Handles IconButton2.Click

    End Sub

    Private Sub IconButton4_Click(sender As Object, e As EventArgs) Handles IconButton4.Click

    End Sub

    Private Sub txtart_id_RegionChanged(sender As Object, e As EventArgs) Handles txtart_id.RegionChanged

    End Sub

    ''' <summary>
    ''' Enter opens the article search only when the code box is empty. Once a search is confirmed,
    ''' it fills the id, name, normal price, wholesale price and cost, then looks up stock.
    ''' Non-empty text does nothing, and the Using block disposes of the dialog in every case.
    ''' </summary>
    Private Sub txtart_id_KeyDown(sender As Object, e As KeyEventArgs) Handles txtart_id.KeyDown
        If e.KeyCode = Keys.Enter Then
            Using f As New FrmBuscarArticuloNew
            Dim idArticulo As Integer
            idArticulo = Val(txtart_id.Text)
            If txtart_id.Text = "" Then
                If f.ShowDialog(Me) = DialogResult.OK Then
                    txtart_id.Text = f.Art_Id
                    txtartnombre.Text = f.Art_Nombre
                    txtartprecioventa.Text = f.PrecioNormal
                    txtartprecioventamayor.Text = f.PrecioMayor
                    txtcosto.Text = f.CostoUnitario
                    ' Stock is requested with @almacenID set to NULL rather than the CboAlmacen
                    ' selection.
                    txtartstock.Text = cls.BuscarValorSP("spArticulo_Stock",
                                        New List(Of SqlParameter) From {
                                            New SqlParameter("@ArticuloID", SqlDbType.Int) With {.Value = f.Art_Id},
                                            New SqlParameter("@almacenID", SqlDbType.Int) With {.Value = DBNull.Value}
                                        })
                    txtartprecioventa.Focus()
                End If
            Else

            End If
            End Using

        End If
    End Sub

End Class
