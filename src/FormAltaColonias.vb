Imports MySql.Data.MySqlClient
''' <summary>
''' Form for creating, editing, deactivating and reactivating colonia records. A colonia is keyed by
''' id_colonia plus the id of the sucursal that owns it. The form also keeps one coloniaporsucursal
''' row per selling sucursal, which records whether the colonia applies to that branch.
''' </summary>
Public Class FormAltaColonias
    ''' <summary>
    ''' Shared database helper. Every query, insert, audit entry (Bitacora) and error log goes
    ''' through this object.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' Set to True once Buscarcolonias finds the typed id. limpiar and btnNuevo reset it to False.
    ''' </summary>
    Private insertar As Boolean
    Private busquedaColonia As Boolean
    ''' <summary>
    ''' Status of the loaded colonia: True means status 1. TSEliminar uses it to choose between
    ''' deactivating and activating, and ActualizarColonia writes it back unchanged.
    ''' </summary>
    Private activo As Boolean
    ''' <summary>
    ''' While True, DataGridSucursal_CellValueChanged ignores changes. Buscarcolonias raises it
    ''' around its own writes to the APLICA column, so values loaded from the database are not
    ''' marked as user modifications.
    ''' </summary>
    Private bBD As Boolean = False

    ''' <summary>
    ''' Runs on open and again from finalizar. It refreshes the logo and then clears the form back
    ''' to new-record mode.
    ''' </summary>
    Private Sub FormAltaColonias_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dtsBin As New DataTable
        dtsBin = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Every row with status 1 is converted in turn, so the last row read is the one shown.
        ' With no rows, imglogo keeps whatever value it already had.
        For Each dr In dtsBin.Rows
            imglogo = funciones.Bytes_Imagen(dr(0))
        Next

        PictureBox2.Image = imglogo
        limpiar()
    End Sub
    ''' <summary>
    ''' Inserts a new colonia and then one coloniaporsucursal row for every row in DataGridSucursal.
    ''' Returns True when the colonia itself was inserted, and the caller then resets the form.
    ''' </summary>
    Public Function AltaColonia() As Boolean
        Dim colorSql As String = ""
        Dim idcol As Integer
        Try

            ' lblCPSucursal is filled only by comboCP_SelectionChangeCommitted or Buscarcolonias.
            ' An empty label means no postal code has been chosen, so nothing is inserted.
            If Trim(lblCPSucursal.Text).Length > 0 Then
                ' SelectedValue 0 is the "Seleccione un color" placeholder added in limpiar. In
                ' that case id_color is left out of the SET list entirely rather than written as
                ' 0.
                If cmbColor.SelectedValue <> 0 Then
                    colorSql = " id_color= '" & cmbColor.SelectedValue & "', "

                End If


                ' With True as the second argument, the value returned by manipuladorDatos is
                ' taken as the new id_colonia. That id is used for the audit entry and as the
                ' foreign key of every coloniaporsucursal row below.
                idcol = cnx.manipuladorDatos("insert into colonia set " &
                            " nombre = '" & MySqlHelper.EscapeString(txtColonia.Text) & "', " &
                            " costoenvio = '" & MySqlHelper.EscapeString(txtCosto.Text) & "', " &
                            " id_cp = '" & comboCP.SelectedValue & "', " &
                            "id_cpsucursal='" & lblCPSucursal.Text & "', " &
                            " actualizacion = now()," &
                            " status = 1, " &
                            " fechaalta = now(), " & colorSql &
                            " id_sucursal= '" & ModuloVariablesGlobales.IDSucursal & "' " &
                            "; ", True)

                ' Audit record for the insert, keyed by the newly returned id.
                cnx.Bitacora(idcol, "colonia", "INSERT")
            Else
                ShowMessage.ShowMsg("Es necesario seleccionar el código postal de la colonia, " & vbNewLine & "intentélo de nuevo", ShowMsgImage.Info)
                Return False
            End If
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "AltaColonia()")
            ShowMessage.ShowMsg("No se pudo dar de alta correctamente la colonia")
            Return False
        End Try
        ' Second phase, kept in its own Try so that a failure here does not hide the fact that the
        ' colonia row already exists.
        Try

            Dim fila As DataGridViewRow
            Dim cell As DataGridViewCheckBoxCell
            Dim isChecked As Integer

            ' Unchecked rows are inserted too, with status 0. For example, three selling
            ' sucursales with only the first checked produce three rows with statuses 1, 0 and 0.
            For Each fila In DataGridSucursal.Rows
                cell = TryCast(fila.Cells.Item("APLICA"), DataGridViewCheckBoxCell)
                If Convert.ToBoolean(cell.Value) Then
                    isChecked = 1

                Else
                    isChecked = 0

                End If
                ' Cells(1) is the id_sucursal column from the grid query. id_coloniasucursal
                ' records the current sucursal, which owns the new colonia.
                cnx.manipuladorDatos("insert into coloniaporsucursal set id_sucursal = " & fila.Cells(1).Value & "  , id_colonia=" & idcol & ", " &
                                                            "id_coloniasucursal = " & ModuloVariablesGlobales.IDSucursal & ", " &
                                                        "fechaalta=now(), status=" & isChecked & " ;", False)

            Next
            Return True


        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "AltaColoniaSucursal()")
            ShowMessage.ShowMsg("No se guardó correctamente la relación. 'Colonia-Sucursal' ", ShowMsgImage.Critical)
            ' Returns True even though the relation failed, so TSInsertar still resets the form
            ' after showing the critical message.
            Return True
        End Try

    End Function
    ''' <summary>
    ''' Sets status 0 on the colonia matching both txtID and lblIDColoniaSucursal. It also records
    ''' which sucursal made the change and logs an UPDATE in the audit trail.
    ''' </summary>
    Public Function BajaColonia() As Boolean
        Try
            cnx.manipuladorDatos("update colonia set status = 0, " &
                                 " id_sucursalactualiza = " & ModuloVariablesGlobales.IDSucursal & ", " &
                                 " actualizacion = now() " &
                                 " where id_colonia= '" & txtID.Text & "' and " &
                                 " id_sucursal='" & lblIDColoniaSucursal.Text & "' ; ", False)


            cnx.Bitacora(txtID.Text, "colonia", "UPDATE")

        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "BajaColonia()")
            MsgBox("No se pudo modificar correctamente la colonia")
            Return False
        End Try
        Return True

    End Function
    ''' <summary>
    ''' Mirror of BajaColonia that sets status back to 1, using the same composite key and the same
    ''' audit entry.
    ''' </summary>
    Public Function ActivaColonia() As Boolean
        Try
            cnx.manipuladorDatos("update colonia set status = 1, " &
                                 " id_sucursalactualiza = " & ModuloVariablesGlobales.IDSucursal & ", " &
                                 " actualizacion = now() " &
                                 " where id_colonia= '" & txtID.Text & "' and " &
                                 " id_sucursal='" & lblIDColoniaSucursal.Text & "' ; ", False)
            cnx.Bitacora(txtID.Text, "colonia", "UPDATE")

        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "ActivaColonia()")
            ShowMessage.ShowMsg("No se pudo modificar correctamente la colonia", ShowMsgImage.Critical)
            Return False
        End Try
        Return True

    End Function
    ''' <summary>
    ''' Saves the edited fields of the loaded colonia and then reconciles each grid row with
    ''' coloniaporsucursal. Column 3 (modificacion) marks rows the user touched, and column 4 (bd)
    ''' marks rows already stored.
    ''' </summary>
    Public Function ActualizarColonia() As Boolean
        Dim colorSql As String = ""
        Dim isChecked As Integer
        Try
            ' Same placeholder rule as AltaColonia: a color is only written when one other than 0
            ' is selected, so saving never clears a stored color.
            If cmbColor.SelectedValue <> 0 Then
                colorSql = " id_color= '" & cmbColor.SelectedValue & "', "
            End If

            cnx.manipuladorDatos("update colonia set " &
                                                     "nombre = '" & MySqlHelper.EscapeString(txtColonia.Text) & "', " &
                                                     "costoenvio = '" & MySqlHelper.EscapeString(txtCosto.Text) & "', " &
                                                     "id_cp = '" & comboCP.SelectedValue & "', " &
                                                     "id_cpsucursal = '" & lblCPSucursal.Text & "', " &
                                                     "id_sucursalactualiza = " & ModuloVariablesGlobales.IDSucursal & ", " &
                                                     "actualizacion = now()," &
                                                     colorSql &
                                                     "status = " & If(activo, 1, 0) & " " &
                                                     "where id_colonia= '" & txtID.Text & "' " &
                                                    "and id_sucursal='" & lblIDColoniaSucursal.Text & "' " &
                                                     "; ", False)
            cnx.Bitacora(txtID.Text, "colonia", "UPDATE")

            Dim fila As DataGridViewRow
            Dim cell As DataGridViewCheckBoxCell


            For Each fila In DataGridSucursal.Rows
                cell = TryCast(fila.Cells.Item("APLICA"), DataGridViewCheckBoxCell)
                If Convert.ToBoolean(cell.Value) Then
                    isChecked = 1

                Else
                    isChecked = 0

                End If
                ' Stored and touched rows get an UPDATE. Rows not stored get an INSERT whether or
                ' not they were touched. Stored but untouched rows are skipped. For example, if a
                ' row has bd=1, modificacion=0 and is checked, nothing is sent; if a row has bd=0
                ' and is unchecked, a new row with status 0 is inserted.
                If fila.Cells(3).Value = 1 And fila.Cells(4).Value = 1 Then
                    cnx.manipuladorDatos("update coloniaporsucursal set status = " & isChecked & ", " &
                                         "actualizacion = now() " &
                                         "where " &
                                         "id_colonia = " & txtID.Text & " and  " &
                                         "id_coloniasucursal = " & lblIDColoniaSucursal.Text & " and " &
                                         "id_sucursal = " & fila.Cells(1).Value & " " &
                                         ";", False)
                ElseIf fila.Cells(4).Value = 0 Then
                    cnx.manipuladorDatos("insert into coloniaporsucursal set id_sucursal = " & fila.Cells(1).Value & "  , id_colonia=" & txtID.Text & ", " &
                                                            "id_coloniasucursal = " & lblIDColoniaSucursal.Text & ", " &
                                                        "fechaalta=now(), status=" & isChecked & " ;", False)
                End If

            Next

            Return True

        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "Actualizarcolonia()")
            ShowMessage.ShowMsg("No se pudo modificar correctamente la colonia", ShowMsgImage.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' New-record save. It runs only if validar is not set after the control pass; when validar is
    ''' True, the flag is reset and nothing is saved.
    ''' </summary>
    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        insertar = False
        funciones.RecorrerControles(Me, True)
        Dim resultado As Boolean
        If validar = True Then
            validar = False
        Else
            If insertar Then
                ' MensajeRespuesta is compared against MsgBoxResult.Ok, so any other answer leaves
                ' resultado False and the form is not reset.
                If (funciones.MensajeRespuesta("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?") = MsgBoxResult.Ok) Then
                    resultado = AltaColonia()
                End If
            Else
                If (funciones.MensajeRespuesta("¿Desea guardar el registro?") = MsgBoxResult.Ok) Then
                    resultado = AltaColonia()
                End If
            End If
            ' The form is reset only when AltaColonia reports success, so a rejected or failed
            ' save keeps the user's input on screen.
            If resultado Then

                finalizar(sender, e)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Edit save. It first checks that the id exists; this check uses id_colonia only, not the
    ''' sucursal key. It then asks for confirmation before calling ActualizarColonia.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim resultado As Boolean
        Dim resultado1 As Boolean
        funciones.RecorrerControles(Me, True)
        If validar = True Then
            validar = False
        Else
            If txtID.Text.Length > 0 Then
                resultado = cnx.devolverRegistro(Me.Name, "select * from colonia where id_colonia= " & txtID.Text & " ;")
                If resultado Then

                    If (funciones.MensajeRespuesta("¿Desea modificar este registro?") = MsgBoxResult.Ok) Then
                        resultado1 = ActualizarColonia()
                    End If

                Else
                    funciones.Mensaje("La colonia que quiere actualizar no existe.", 1)
                End If
            End If
            If resultado1 Then
                finalizar(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A single button that either deactivates or reactivates, depending on activo. Its icon and
    ''' text are kept in sync by Buscarcolonias and limpiar.
    ''' </summary>
    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Dim resultado As Boolean
        Dim resultado1 As Boolean
        If txtID.Text.Length > 0 Then
            resultado = cnx.devolverRegistro(Me.Name, "select * from colonia where id_colonia = " & txtID.Text & " and id_sucursal='" & lblIDColoniaSucursal.Text & "' ;")
            If resultado Then
                If activo Then
                    ' Deactivation is refused while any client with status 1 still points to this
                    ' colonia and owning sucursal. Reactivation skips this check.
                    resultado1 = cnx.devolverRegistro(Me.Name, "select * from cliente where id_colonia = '" & txtID.Text & "' and id_coloniasucursal='" & lblIDColoniaSucursal.Text & "' and status=1")
                    If resultado1 Then
                        funciones.Mensaje("La colonia no puede ser dada de baja, ya que existen cliente que pertenecen a ella.", 1)
                        Exit Sub
                    Else
                        If (funciones.MensajeRespuesta("¿Desea dar de baja este registro?") = MsgBoxResult.Ok) Then
                            resultado1 = BajaColonia()
                        End If
                    End If
                Else
                    If (funciones.MensajeRespuesta("¿Desea activar este registro?") = MsgBoxResult.Ok) Then
                        resultado1 = ActivaColonia()
                    End If
                End If
            Else
                MsgBox("La Colonia que quiere dar de baja no existe.", MsgBoxStyle.OkOnly, "Puro Pollo")
            End If
        End If
        If resultado1 Then
            finalizar(sender, e)
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Loads the colonia identified by txtID and lblIDColoniaSucursal into the form and switches to
    ''' edit mode. It then rebuilds the sucursal grid with the stored APLICA state.
    ''' </summary>
    Private Sub Buscarcolonias()
        Try
            Dim lector As MySqlDataReader
            Dim checks As Boolean = False
            lector = cnx.consulta("select id_colonia, id_sucursal,nombre,costoenvio,id_cp,id_cpsucursal,status,id_color from colonia where id_colonia=" & txtID.Text & " and id_sucursal='" & lblIDColoniaSucursal.Text & "'; ")
            ' If no row matches, the fields stay as they were and the buttons stay in new-record
            ' mode. The grid is still rebuilt below.
            If lector.HasRows Then
                lector.Read()
                insertar = True
                MostrarBotones(True)
                txtID.Enabled = False
                If Not lector.GetValue(2) Is DBNull.Value Then
                    txtColonia.Text = lector.GetValue(2)
                Else
                    txtColonia.Text = ""
                End If
                If Not lector.GetValue(3) Is DBNull.Value Then
                    txtCosto.Text = lector.GetValue(3)
                Else
                    ' A null cost is shown as "00.00" instead of an empty box.
                    txtCosto.Text = "00.00"
                End If
                If Not lector.GetValue(4) Is DBNull.Value Then
                    comboCP.SelectedValue = lector.GetValue(4)
                Else
                    comboCP.SelectedValue = 0
                End If
                If Not lector.GetValue(5) Is DBNull.Value Then

                    ' Setting comboCP.SelectedValue in code does not raise
                    ' SelectionChangeCommitted. This is why the owning sucursal of the postal code
                    ' is copied straight from the stored row here.
                    lblCPSucursal.Text = lector.GetValue(5)
                Else
                    lblCPSucursal.Text = ""
                End If

                ' The status decides the icon and the caption ("Desactivar" or "Activar") of
                ' TSEliminar. It also sets activo, which TSEliminar and ActualizarColonia both
                ' read.
                If Not lector.GetValue(6) Is DBNull.Value Then
                    If lector.GetValue(6) = 1 Then
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
                        TSEliminar.Text = "Desactivar"
                        activo = True
                    Else
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images(1)
                        TSEliminar.Text = "Activar"
                        activo = False
                    End If
                End If
                If Not lector.GetValue(7) Is DBNull.Value Then
                    cmbColor.SelectedValue = lector.GetValue(7)
                Else
                    cmbColor.SelectedValue = 0
                End If
            End If
            ' The reader is closed and the connection released before the next query reuses cnx.
            lector.Close()
            cnx.Desconectar()

            ' Every selling, active sucursal appears as a row, with modificacion and bd both
            ' starting at 0.
            DataGridSucursal.DataSource = cnx.DataTable("select id_sucursal,nombre, 0 as modificacion, 0 as bd from sucursal where venta=1 and status=1 ;")
            lector = cnx.consulta("select id_sucursal,status from coloniaporsucursal where id_colonia='" & txtID.Text & "' and id_coloniasucursal=" & lblIDColoniaSucursal.Text & ";")

            If lector.HasRows Then

                ' Matches each stored relation to its grid row by comparing the sucursal id as
                ' text. It copies the stored status into the checkbox and sets bd (column 4) to 1,
                ' so ActualizarColonia will update that row instead of inserting it.
                While lector.Read
                    For Each row As DataGridViewRow In DataGridSucursal.Rows
                        If Convert.ToString(row.Cells(1).Value) = lector.GetValue(0) Then
                            bBD = True
                            If lector.GetValue(1) = 1 Then
                                row.Cells(0).Value = True
                                row.Cells(4).Value = 1
                            Else
                                row.Cells(0).Value = False
                                row.Cells(4).Value = 1
                            End If
                            bBD = False
                        End If
                    Next
                End While
                checks = True
            Else
                checks = False
            End If

            lector.Close()
            cnx.Desconectar()

            ' When the colonia has no relation rows, the plain sucursal list is bound again. Every
            ' row then has bd 0, and all of them will be inserted on save.
            If Not checks Then
                DataGridSucursal.DataSource = cnx.DataTable("select id_sucursal,nombre, 0 as modificacion, 0 as bd from sucursal where venta=1 and status=1 ;")
            End If
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "BuscarColonias()")
            MsgBox("No se cargo correctamente la colonia ", MsgBoxStyle.OkOnly, "Puro Pollo")
        End Try
    End Sub
    ''' <summary>
    ''' Called after any successful save, deactivation or activation. It clears the form, reloads
    ''' the logo and proposes the next free id for a new record.
    ''' </summary>
    Public Sub finalizar(sender As Object, e As EventArgs)
        limpiar()
        FormAltaColonias_Load(sender, e)
        MostrarID()
    End Sub

    ''' <summary>
    ''' Returns the form to new-record mode. It clears the controls, resets the state flags and
    ''' TSEliminar to their active defaults, and reloads both combos and the sucursal grid from the
    ''' database.
    ''' </summary>
    Private Sub limpiar()
        txtID.AccessibleName = 0
        txtCosto.AccessibleName = 0
        funciones.RecorrerControles(Me, False)
        txtID.AccessibleName = 1
        txtID.Enabled = True
        txtID.Focus()
        insertar = False
        ' Defaults to the deactivate state because a new colonia is inserted with status 1.
        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
        TSEliminar.Text = "Desactivar"
        activo = True
        MostrarBotones()
        lblIDColoniaSucursal.Text = ""
        lblCPSucursal.Text = ""
        cnx.LlenarCombo("select * from cp where status=1;", comboCP, "cp", "id_cp")
        DataGridSucursal.DataSource = cnx.DataTable("select id_sucursal,nombre, 0 as modificacion, 0 as bd from sucursal where venta=1 and status=1 ;")
        comboCP.SelectedValue = 0
        CheckTodas.Checked = False
        ' The union adds a row with id_color 0 so that SelectedValue 0 can mean "no color" in
        ' AltaColonia and ActualizarColonia.
        cnx.LlenarCombo("select 0 as id_color, 'Seleccione un color' as nombre union select id_color,nombre from color where status=1;", cmbColor, "nombre", "id_color")
        cmbColor.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' If txtID is still editable, the form is in lookup mode: the next id is fetched and the
    ''' fields are cleared. Otherwise a record is loaded and the whole form is reset with limpiar.
    ''' Either way the buttons return to new-record mode.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        If txtID.Enabled Then
            MostrarID()
            funciones.RecorrerControles(Me, False)
            insertar = False
            TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
            TSEliminar.Text = "Desactivar"
            activo = True
        Else
            limpiar()
        End If
        MostrarBotones()
    End Sub

    ''' <summary>
    ''' Enter in the id box runs the lookup. When no sucursal key has been chosen yet, it assumes
    ''' the current sucursal.
    ''' </summary>
    Private Sub txtID_KeyUp(sender As Object, e As KeyEventArgs) Handles txtID.KeyUp
        If txtID.Text.Length > 0 Then
            If e.KeyCode = Keys.Enter Then
                ' KeyUp fires after the text has changed, so the length check sees the id that was
                ' just typed.
                If lblIDColoniaSucursal.Text.Length = 0 Then lblIDColoniaSucursal.Text = ModuloVariablesGlobales.IDSucursal
                Buscarcolonias()

            End If
        End If
    End Sub

    Private Sub txtID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)

    End Sub

    Private Sub txtCosto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCosto.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Applies profile permissions before anything else and then opens in new-record mode with the
    ''' next id.
    ''' </summary>
    Private Sub FormAltaColonias_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
        MostrarID()
        MostrarBotones()
    End Sub

    ''' <summary>
    ''' Clears both key fields, shows the active colonias for selection, and loads the chosen record
    ''' only if both keys came back filled. Cancelling the search therefore leaves the form
    ''' unchanged.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        txtID.Text = ""
        lblIDColoniaSucursal.Text = ""
        ' The listing only includes colonias with status 1 whose postal code is also active. Its
        ' STATUS column therefore always reads ACTIVA.
        ClassBusquedas.MuestraEntradaInventario(cnx.DataTable("select " &
                                               "id_colonia as ID," &
                                               "c.id_sucursal AS SUC, " &
                                               "NOMBRE, " &
                                               "COSTOENVIO,CP, " &
                                               "if(c.status=0,'COLONIA INACTIVA','ACTIVA') as STATUS " &
                                               "from colonia c inner join cp on " &
                                               "(c.id_cp = cp.id_cp) and cp.status=1 " &
                                               "where c.status=1;"),
                                 txtID,
                                 lblIDColoniaSucursal,
                                 txtColonia,
                                 0,
                                 1,
                                 2,
                                 Me,
                                 5)
        If txtID.Text.Length > 0 And lblIDColoniaSucursal.Text.Length > 0 Then
            Buscarcolonias()
        End If

    End Sub

    ''' <summary>
    ''' Fills txtID with the next id reported for the colonia table and locks it, so a new record is
    ''' created under that id.
    ''' </summary>
    Private Sub MostrarID()
        txtID.Text = cnx.ultimo_id("colonia", "lannenexadministrativo")
        txtID.Enabled = False
        txtColonia.Focus()

    End Sub
    ''' <summary>
    ''' Switches between edit mode (Mostrar True: Guardar and Eliminar shown, Insertar hidden) and
    ''' new-record mode (the default False).
    ''' </summary>
    Private Sub MostrarBotones(Optional Mostrar As Boolean = False)
        TSEliminar.Visible = Mostrar
        TSGuardar.Visible = Mostrar
        TSInsertar.Visible = Not Mostrar
    End Sub
    ''' <summary>
    ''' Checks or unchecks every row. Rows already stored (bd = 1) are also marked modified so
    ''' ActualizarColonia updates them. Unstored rows need no mark because they are inserted
    ''' regardless.
    ''' </summary>
    Private Sub CheckTodas_CheckedChanged(sender As Object, e As EventArgs) Handles CheckTodas.CheckedChanged
        Dim isChecked As Boolean = False
        If CheckTodas.Checked Then
            isChecked = True
        End If
        For Each row As DataGridViewRow In DataGridSucursal.Rows
            If row.Cells(4).Value = 1 Then
                row.Cells(0).Value = isChecked
                row.Cells(3).Value = 1
            Else
                row.Cells(0).Value = isChecked
            End If
        Next
    End Sub

    ''' <summary>
    ''' Marks a row as user-modified when its APLICA checkbox changes. Header events (row index -1)
    ''' and writes made while bBD is True are ignored.
    ''' </summary>
    Private Sub DataGridSucursal_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridSucursal.CellValueChanged
        If e.RowIndex = -1 Then Exit Sub

        If Not bBD Then
            'trabajamos en el evento cell value changed del gridview
            If DataGridSucursal.Columns(e.ColumnIndex).Name = "APLICA" Then

                Dim row As DataGridViewRow = DataGridSucursal.Rows(e.RowIndex)
                Dim cell As DataGridViewCheckBoxCell =
                    TryCast(row.Cells("APLICA"), DataGridViewCheckBoxCell)

                ' Sets column 3 (modificacion) to 1, which is the flag ActualizarColonia requires
                ' before it sends an UPDATE for a stored row.
                DataGridSucursal.Item(3, DataGridSucursal.CurrentRow.Index).Value = 1

            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only on a user's selection, not on values set in code. It looks up which sucursal
    ''' registered the chosen postal code and puts that id in lblCPSucursal, which AltaColonia
    ''' requires.
    ''' </summary>
    Private Sub comboCP_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles comboCP.SelectionChangeCommitted
        Try
            If comboCP.SelectedValue > 0 Then
                lblCPSucursal.Text = cnx.DevolverCAMPO(Me.Name, "select id_sucursalalta from cp where cp='" & MySqlHelper.EscapeString(comboCP.Text) & "' and status=1 limit 1;")

            End If
        Catch ex As Exception
            ' Any failure clears the label, so AltaColonia will refuse to insert until a postal
            ' code is chosen again.
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "comboCP_SelectionChangeCommitted()")
            lblCPSucursal.Text = ""
        End Try

    End Sub

    ''' <summary>
    ''' A checkbox edit is committed as soon as it is clicked. Without this, CellValueChanged would
    ''' only fire when the cell loses focus, and the modificacion flag could be missed before
    ''' saving.
    ''' </summary>
    Private Sub DataGridSucursal_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridSucursal.CurrentCellDirtyStateChanged
        If DataGridSucursal.IsCurrentCellDirty Then
            DataGridSucursal.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Escape closes the form, and F1 runs the new-record save only when the insert button is
    ''' available.
    ''' </summary>
    Private Sub FormAltaColonias_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()
            Case Keys.F1
                If TSInsertar.Visible And TSInsertar.Enabled Then
                    TSInsertar.PerformClick()

                End If
        End Select
    End Sub

    ''' <summary>
    ''' F5 in the name box opens the same search as btnBuscar.
    ''' </summary>
    Private Sub txtColonia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtColonia.KeyDown
        If e.KeyCode = Keys.F5 Then
            btnBuscar.PerformClick()
        End If
    End Sub
End Class
