''' <summary>
''' A Windows Forms screen that creates, edits, deactivates and reactivates rows of the
''' tipopagocompra table and exports its grid to Excel. The user either types or looks up an ID,
''' which BuscarTipoPagoCompra loads into the form in edit mode, or starts a new record whose ID
''' comes from MostrarID. The shared flags insertar and activo carry the loaded record's state into
''' the toolbar handlers, which confirm with the user and then call Alta, Modificar, Baja or Activa.
''' After any successful save, finalizar resets the form and shows the next ID. Every SQL statement
''' takes its key from IdTipoPago, so a non-numeric ID becomes NULL and matches no row.
''' </summary>
Public Class FormAltaTipoPagoCompra
    Dim cnx As ClassConexion
    Dim funciones As ClassFunciones
    ''' <summary>
    ''' True only after BuscarTipoPagoCompra has loaded an existing row; TSInsertar uses it to warn
    ''' that saving will create a copy.
    ''' </summary>
    Dim insertar As Boolean
    ''' <summary>
    ''' Status of the loaded row (True means status 1); it picks deactivate or activate in
    ''' TSEliminar and is written back unchanged by Modificar.
    ''' </summary>
    Dim activo As Boolean
    Private TablaParaBuscar As DataTable = Nothing

#Region ""

    ''' <summary>
    ''' Also re-run by finalizar, which replaces cnx and funciones with fresh instances before the
    ''' form is cleared again.
    ''' </summary>
    Private Sub FormAltaTipoPagoCompra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cnx = New ClassConexion()
        funciones = New ClassFunciones()

        limpiar()

    End Sub

#End Region

#Region "Botones"

    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        funciones.RecorrerControles(Me, True) 'Este método siempre debe de ir cuando se requiera

        ' When validar is True the flag is cleared and nothing is saved, so the user must press
        ' the button again.
        If validar = True Then
            validar = False
        Else

            Dim MyResult As MsgBoxResult
            Dim guardar As Boolean

            ' Alta always inserts a new row, so saving over a loaded record duplicates it under a
            ' new ID rather than updating it.
            If insertar = True Then
                MyResult = MsgBox("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If MyResult = vbOK Then
                    guardar = Alta()
                End If
            Else
                MyResult = MsgBox("¿Desea guardar el registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If MyResult = vbOK Then
                    guardar = Alta()
                End If
            End If

            ' guardar stays False when the user cancels or Alta fails, so the form is reset only
            ' after a real insert.
            If guardar = True Then finalizar(sender, e)

        End If
    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        funciones.RecorrerControles(Me, True)
        If validar = True Then
            validar = False
        Else

            If txtID.Text.Length > 0 Then
                Dim dr As Boolean
                ' Confirms the row still exists before offering the update.
                dr = cnx.devolverRegistro(Name, "select * from tipopagocompra where id_tipopagocompra= " & IdTipoPago() & " ;")

                If dr = True Then
                    Dim MyResult As MsgBoxResult
                    Dim guardar As Boolean
                    MyResult = MsgBox("¿Desea modificar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If MyResult = vbOK Then
                        guardar = Modificar()
                        If guardar = True Then finalizar(sender, e)
                    End If
                Else
                    Dim MyResult As MsgBoxResult
                    MyResult = MsgBox("El tipo de plazo que quiere actualizar no existe.", MsgBoxStyle.OkCancel, "Puro Pollo")
                End If
            End If

        End If
    End Sub

    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
        Dim MyResult As MsgBoxResult
        Dim guardar As Boolean

        If txtID.Text.Length > 0 Then
            Dim dr As Boolean
            dr = cnx.devolverRegistro(Name, "select * from tipopagocompra where id_tipopagocompra = " & IdTipoPago() & " ;")

            If dr = True Then
                If activo = True Then
                    ' An active row that is still used by any active purchase (status=1) cannot be
                    ' deactivated; this check runs before the confirmation prompt.
                    If cnx.devolverRegistro(Name, "select * from compra where id_tipopagocompra = '" & IdTipoPago() & "' and status=1") Then
                        MsgBox("El Tipo de pago no puede ser dado de baja, ya que existen compras que pertecen a el.", MsgBoxStyle.OkOnly, "Puro Pollo")
                        Exit Sub
                    End If
                    MyResult = MsgBox("¿Desea dar de baja este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If MyResult = vbOK Then
                        guardar = Baja()
                    End If
                Else
                    MyResult = MsgBox("¿Desea activar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If MyResult = vbOK Then
                        guardar = Activa()
                    End If
                End If

            Else
                MyResult = MsgBox("El TIPO DE INVENTARIO que quiere dar de baja no existe.", MsgBoxStyle.OkOnly, "Puro Pollo")
            End If
        End If

        ' guardar stays False if the ID is empty, the row is missing, the user cancels or the
        ' update fails.
        If guardar = True Then finalizar(sender, e)
    End Sub

    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click

        funciones.GuardarExcel(ProgressBarTipoPagoCompra, DataGridTipoPagoCompra, lblPorcentaje, "", True, True)

    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

#End Region

#Region "Funciones tipo de plazo"

    Private Function Alta() As Boolean

        Dim id_Sucsal As Integer

        Try

            Dim query As String = " insert into tipopagocompra set " & _
                                  " tipo = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtPago.Text) & "', " & _
                                  " actualizacion = now(), " & _
                                  " status = 1, " & _
                                  " fechaalta = now() ; "

            ' Passing True makes manipuladorDatos return the new row's ID, which is then recorded
            ' in the audit log together with the table name.
            id_Sucsal = cnx.manipuladorDatos(query, True)
            cnx.Bitacora(id_Sucsal, "tipopagocompra", "INSERT")

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Alta()")
            MsgBox("No se pudo dar de alta correctamente el TIPO DE PAGO DE COMPRA", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try

        Return True

    End Function

    Private Function Baja() As Boolean

        Try

            ' Deactivation is a soft delete: the row stays, with status set to 0 and its timestamp
            ' updated.
            Dim query As String = " update tipopagocompra set " & _
                                  " actualizacion = now(), " & _
                                  " status = 0 where id_tipopagocompra=" & IdTipoPago() & "; "

            cnx.manipuladorDatos(query, False)
            cnx.Bitacora(txtID.Text, "tipopagocompra", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Baja()")
            MsgBox("No se pudo dar de baja correctamente el TIPO DE PAGO DE COMPRA", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try

        Return True

    End Function

    Private Function Activa() As Boolean

        Try

            Dim query As String = " update tipopagocompra set " & _
                                  " actualizacion = now(), " & _
                                  " status = 1 where id_tipopagocompra=" & IdTipoPago() & "; "

            cnx.manipuladorDatos(query, False)
            cnx.Bitacora(txtID.Text, "tipopagocompra", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Activa()")
            MsgBox("No se pudo activar correctamente el TIPO DE PAGO DE COMPRA", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try

        Return True

    End Function

    Private Function Modificar() As Boolean
        Try

            ' The status is rewritten from activo, so an edit never changes whether the row is
            ' active.
            cnx.manipuladorDatos(" update tipopagocompra set " & _
                                 " tipo = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtPago.Text) & "', " & _
                                  " actualizacion = now(), " & _
                                  " status = " & If(activo, 1, 0) & " where id_tipopagocompra=" & IdTipoPago() & "; ", False)
            cnx.Bitacora(txtID.Text, "tipopagocompra", "UPDATE")
            Return True

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Modificar()")
            MsgBox("No se pudo actualizar correctamente el TIPO DE PAGO DE COMPRA", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
    End Function

    Private Sub BuscarTipoPagoCompra()

        Try
            Dim lector As MySql.Data.MySqlClient.MySqlDataReader
            lector = cnx.consulta("select * from tipopagocompra where id_tipopagocompra=" & IdTipoPago() & "")
            ' If no row matches, the form stays in insert mode with the edit buttons hidden.
            If lector.HasRows Then
                lector.Read()
                insertar = True
                txtID.Enabled = False
                MostrarBotones(True)

                ' -------------------------------------------------------------
                ' ID , TIPO , STATUS.......................
                ' -------------------------------------------------------------
                If lector.GetValue(1) IsNot DBNull.Value Then txtPago.Text = lector.GetValue(1)

                ' Column 3 is read as the status; 1 shows the Desactivar action with image 0, and
                ' any other value shows Activar with image 1.
                If lector.GetValue(3) IsNot DBNull.Value Then
                    If lector.GetValue(3) = 1 Then
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
                        TSEliminar.Text = "Desactivar"
                        activo = True
                    Else
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images(1)
                        TSEliminar.Text = "Activar"
                        activo = False
                    End If
                End If
            Else
                MostrarBotones(False)
            End If

            ' The reader is closed and the connection released only after the fields have been
            ' copied into the form.
            lector.Close()
            cnx.Desconectar()

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "BuscarTipoPagoCompra()")
            MsgBox("No se cargo correctamente el Tipo de pago de Compra", MsgBoxStyle.OkOnly, "Puro Pollo")
        End Try
    End Sub

    Private Function IdTipoPago() As String
        Dim id As Long
        ' NumberStyles.None accepts digits only, with no sign, spaces or separators. For example,
        ' "  42 " trims to "42" and returns "42", while "-5", "" or a value beyond the Long range
        ' returns "NULL". That makes "id_tipopagocompra = NULL" match no row, so lookups fail
        ' instead of producing broken SQL.
        If Long.TryParse(txtID.Text.Trim(), System.Globalization.NumberStyles.None, System.Globalization.CultureInfo.InvariantCulture, id) Then
            Return id.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

#End Region

#Region "Funciones generales"

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        ' An enabled ID box means the form is waiting for an ID to search. Pressing the button
        ' switches it to a new record with the next ID and default active status; otherwise the
        ' form returns to ID entry.
        If txtID.Enabled = True Then
            MostrarID()
            funciones.RecorrerControles(Me, False)
            insertar = False
            TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
            TSEliminar.Text = "Desactivar"
            activo = True
        Else
            limpiar()
        End If

        MostrarBotones(False)

    End Sub

    ''' <summary>
    ''' The order matters: limpiar unlocks the ID box and the Load handler clears it again, then
    ''' MostrarID refills it with the next ID and locks it.
    ''' </summary>
    Private Sub finalizar(ByVal sender As System.Object, ByVal e As System.EventArgs)
        limpiar()
        FormAltaTipoPagoCompra_Load(sender, e)
        MostrarID()
    End Sub

    Private Sub limpiar()
        ' The ID box's AccessibleName is 0 only while RecorrerControles clears the controls and is
        ' set back to 1 right after.
        txtID.AccessibleName = 0
        funciones.RecorrerControles(Me, False)
        txtID.AccessibleName = 1
        txtID.Enabled = True
        txtID.Focus()
        ' Restores the defaults of a new record: not loaded, active, with the Desactivar caption
        ' and image.
        insertar = False
        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
        TSEliminar.Text = "Desactivar"
        activo = True
    End Sub

#End Region

#Region "Eventos"

    Private Sub txtID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtID_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyUp
        ' Enter searches only when an ID has been typed; F1 opens the same lookup as the search
        ' button.
        If e.KeyCode = Keys.Enter And txtID.Text.Length > 0 Then
            BuscarTipoPagoCompra()
        ElseIf e.KeyCode = Keys.F1 Then
            btnBuscarCliente_Click(sender, e)
        End If
    End Sub

#End Region

#Region "FormShown"

    Private Sub FormAltaTipoPagoCompra_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' On first display the form starts in new-record mode, and the search criterion combo is
        ' set to TIPO.
        MostrarID()
        MostrarBotones(False)
        funciones.BuscaTextoCombo(comboCriterio, "TIPO")
    End Sub

#Region "Funciones y botones def"

    Private Sub MostrarID()
        ' The value from ultimo_id is shown as the ID, and the box is locked so the user types the
        ' description next.
        txtID.Text = cnx.ultimo_id("tipopagocompra", "lannenexadministrativo")
        txtID.Enabled = False
        txtPago.Focus()

    End Sub

    Private Sub MostrarBotones(Optional ByVal Mostrar As Boolean = False)

        ' The insert button is shown exactly when the edit and delete buttons are hidden, so only
        ' one mode is offered at a time.
        TSEliminar.Visible = Mostrar
        TSGuardar.Visible = Mostrar
        TSInsertar.Visible = Not (Mostrar)


    End Sub

    Private Sub btnBuscarCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarCliente.Click

        ' The lookup lists only active rows (status=1), with columns aliased num, tipo and fecha.
        ClassBusquedas.MuestraInventario(cnx.DataTable("select id_tipopagocompra as num, tipo, fechaalta as fecha  from tipopagocompra where status=1;"), txtID, txtPago, 0, 1, Me, 5)

        ' A selection that fills txtID loads that record at once in edit mode.
        If txtID.Text.Length > 0 Then
            BuscarTipoPagoCompra()
        End If
    End Sub
#End Region


#End Region

End Class
