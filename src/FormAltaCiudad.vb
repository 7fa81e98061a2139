' Maintains the city catalogue (table ciudad) through a Windows form. It loads active states into
' a combo, proposes the next id for a new city, and loads an existing city by id, grid
' double-click or search dialog. Saves, deactivations and reactivations go through cnx as SQL, and
' each successful write is recorded with Bitacora. The flags insertar and activo are set by
' Limpiar, btnNuevo and BuscarCiudad and read by the toolbar handlers. mostrarBotones switches the
' toolbar between new-record and existing-record mode. Any successful write calls finalizar, which
' clears the form and reruns Load.
Imports MySql.Data.MySqlClient

Public Class FormAltaCiudad
    ''' <summary>
    ''' cnx carries every database read, write, error log and audit entry on this form.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' True once BuscarCiudad has loaded an existing row. TSInsertar then asks about making a copy
    ''' with a new id instead of asking for a plain save.
    ''' </summary>
    Dim insertar As Boolean
    ''' <summary>
    ''' Mirrors the loaded row's status, where 1 means active. It decides whether TSEliminar
    ''' deactivates or reactivates the city, and the button's image and text are kept in step with
    ''' it.
    ''' </summary>
    Dim activo As Boolean

    Private Sub FormAltaCiudad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only states with status=1 are offered. The combo shows estado, and its value id_estado
        ' is what AltaCiudad and ActualizaCiudad write.
        cnx.LlenarCombo("select * from estado where status=1", comboEstado, "estado", "id_estado")
        Limpiar()
    End Sub

    Private Sub ToolStripSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        ' An enabled ID box means lookup mode, so this switches to new-record mode with a proposed
        ' id. Otherwise the form is reset back to lookup mode.
        If txtID.Enabled = True Then
            MostrarID()
            funciones.RecorrerControles(Me, False)
            insertar = False
            TSEliminar.Image = FormAltaSucursales.ImageList.Images.Item(0)
            TSEliminar.Text = "Desactivar"
            activo = True
        Else
            finalizar(sender, e)
        End If
        ' Called without an argument, so both branches end with only Insertar visible.
        mostrarBotones()
    End Sub
    Private Sub finalizar(sender As System.Object, e As System.EventArgs)
        Me.Limpiar()
        ' Rerunning Load refills the state combo after a write and calls Limpiar a second time.
        Me.FormAltaCiudad_Load(sender, e)
    End Sub
    Private Sub Limpiar()
        ' txtID and txtBuscar carry AccessibleName 0 only while RecorrerControles(Me, False) runs,
        ' and 1 again afterwards.
        Me.txtID.AccessibleName = 0
        Me.txtBuscar.AccessibleName = 0
        funciones.RecorrerControles(Me, False)
        Me.txtID.AccessibleName = 1
        Me.txtBuscar.AccessibleName = 1
        ' Leaves the form in lookup mode: the ID box is editable and focused, nothing is loaded,
        ' and TSEliminar is back to Desactivar.
        Me.txtID.Enabled = True
        Me.txtID.Focus()
        insertar = False
        TSEliminar.Image = FormAltaSucursales.ImageList.Images.Item(0)
        TSEliminar.Text = "Desactivar"
        activo = True
    End Sub
    Private Function AltaCiudad() As Boolean
        Try

            Dim comando As String
            Dim idCiudad As Integer
            ' The name is passed through MySqlHelper.EscapeString, and the state id is
            ' concatenated unquoted. New rows start with status 1 and both timestamps set to
            ' now().
            comando = "insert into ciudad set " &
                "ciudad = '" & MySqlHelper.EscapeString(Me.txtCiudad.Text) & "', " &
                " id_estado =  " & Me.comboEstado.SelectedValue & ", " &
                " actualizacion = now()," &
                " status = 1,  " &
                " fechaalta = now()" &
                " ; "
            ' Called with True, and the result is kept as idCiudad, which is the id handed to
            ' Bitacora.
            idCiudad = cnx.manipuladorDatos(comando, True)
            cnx.Bitacora(idCiudad, "ciudad", "INSERT")
        Catch ex As MySqlException
            ' Only MySqlException is caught. It is logged with the form and method name, and
            ' returning False keeps the form's input in place.
            cnx.Log(ex.Message, Me.Name, "AltaCiudad()")
            MsgBox("No se pudo agregar correctamente la Ciudad", , "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    Private Function BajaCiudad() As Boolean
        Try

            ' Soft delete: the row stays and only status drops to 0. If the ID box is not numeric,
            ' IdCiudad yields NULL, and "id_ciudad = NULL" matches no row.
            cnx.manipuladorDatos("update ciudad set " &
                                  " status = 0, " &
                                   " actualizacion = now() " &
                                   " where id_ciudad = " & IdCiudad() & "  ;", False)
            ' The audit entry gets the raw txtID.Text, while the query uses the normalised
            ' IdCiudad value.
            cnx.Bitacora(txtID.Text, "ciudad", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "BajaCiudad()")
            MsgBox("No se pudo dar de baja correctamente la ciudad", , "Puro pollo")
            Return False
        End Try
        Return True
    End Function
    Private Function ActivaCiudad() As Boolean
        Try

            ' Same statement as BajaCiudad, but it sets status back to 1.
            cnx.manipuladorDatos("update ciudad set " &
                                " status = 1, " &
                                 " actualizacion = now() " &
                                 " where id_ciudad = " & IdCiudad() & "  ;", False)
            cnx.Bitacora(txtID.Text, "ciudad", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ActivaCiudad()")
            MsgBox("No se pudo activar correctamente la ciudad", , "Puro pollo")
            Return False
        End Try
        Return True
    End Function
    Private Function ActualizaCiudad() As Boolean

        Try
            ' Rewrites name and state and forces status to 1, so saving a deactivated city also
            ' reactivates it.
            cnx.manipuladorDatos("update ciudad set " &
                "ciudad = '" & MySqlHelper.EscapeString(Me.txtCiudad.Text) & "', " &
                " id_estado =  '" & Me.comboEstado.SelectedValue & "', " &
                " actualizacion = now()," &
                " status = '1' " &
                " where id_ciudad = " & IdCiudad() & " " &
                " ;", False)


            cnx.Bitacora(txtID.Text, "ciudad", "UPDATE")


        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ActualizaCiudad()")
            MsgBox("No se pudo agregar correctamente la Ciudad", , "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    Private Sub TSInsertar_Click(sender As System.Object, e As System.EventArgs) Handles TSInsertar.Click

        funciones.RecorrerControles(Me, True)

        Dim exito As Boolean
        ' If validar is True the click stops here, and the flag is cleared so it does not carry
        ' over to the next click.
        If validar = True Then
            validar = False

            Exit Sub
        Else
            ' Both branches insert a new row. insertar only changes the prompt, so a loaded record
            ' is copied under a new id, never overwritten.
            If insertar Then
                If funciones.MensajeRespuesta("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?") = MsgBoxResult.Ok Then
                    exito = AltaCiudad()
                End If
            Else
                If funciones.MensajeRespuesta("¿Desea guardar el registro?") = MsgBoxResult.Ok Then
                    exito = AltaCiudad()
                End If
            End If
            ' exito stays False when the user cancels or the insert fails, so the typed data
            ' remains on screen.
            If exito Then
                finalizar(sender, e)
            End If
        End If

    End Sub

    Private Sub TSGuardar_Click(sender As System.Object, e As System.EventArgs) Handles TSGuardar.Click
        funciones.RecorrerControles(Me, True)
        If validar Then
            validar = False
            Exit Sub
        Else
            Dim exito As Boolean
            Try
                Dim existe As Boolean
                Dim res As Integer
                ' With an empty ID box nothing is checked and no message appears.
                If Me.txtID.Text.Length > 0 Then
                    ' Existence is checked before updating. For example, with id 42 the query is
                    ' "select * from ciudad where id_ciudad= 42 ;".
                    existe = cnx.devolverRegistro(Me.Name, "select * from ciudad where id_ciudad= " & IdCiudad() & " ;")
                    If existe Then
                        res = MsgBox("¿Desea modificar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                        If res = MsgBoxResult.Ok Then

                            exito = ActualizaCiudad()
                        End If
                    Else
                        ' The chosen button is not used; the message only informs the user.
                        res = MsgBox("La CIUDAD que quiere actualizar no existe.", MsgBoxStyle.OkCancel, "Puro Pollo")
                    End If
                End If

            Catch ex As MySqlException
                cnx.Log(ex.Message, Me.Name, "TSGuardar_Click()")
                MsgBox("No se pudo guardar correctamente la ciudad", , "Puro Pollo")
            End Try
            If exito Then
                finalizar(sender, e)
            End If
        End If


    End Sub

    Private Sub TSEliminar_Click(sender As System.Object, e As System.EventArgs) Handles TSEliminar.Click
        Dim exito As Boolean
        Try
            Dim existe As Boolean
            Dim res As Integer
            Dim existeCP As Boolean
            If Me.txtID.Text.Length > 0 Then
                existe = cnx.devolverRegistro(Me.Name, "select * from ciudad where id_ciudad = " & IdCiudad() & " ;")
                If existe Then
                    If activo Then
                        ' Deactivation is refused while any active postal code (cp with status=1)
                        ' references this city. Reactivation has no such check.
                        existeCP = cnx.devolverRegistro(Me.Name, "select * from cp where id_ciudad = '" & IdCiudad() & "' and status=1")
                        If existeCP Then
                            MsgBox("La ciudad no puede ser dada de baja, existen Codigos postales que pertenecen a ella.", , "Puro Pollo")
                            Exit Sub
                        End If

                        res = MsgBox("¿Desea dar de baja este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                        If res = MsgBoxResult.Ok Then
                            exito = BajaCiudad()
                        End If

                    Else
                        res = MsgBox("¿Desea activar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                        If res = MsgBoxResult.Ok Then
                            exito = ActivaCiudad()
                        End If
                    End If
                Else
                    res = MsgBox("La CIUDAD que quiere dar de baja no existe.", , "Puro Pollo")
                End If
            End If

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "TSEliminar_Click()")
            MsgBox("No se pudo dar de baja correctamente la ciudad", , "Puro Pollo")
        End Try
        If exito Then
            finalizar(sender, e)
        End If

    End Sub

    Private Sub TSExcel_Click(sender As System.Object, e As System.EventArgs) Handles TSExcel.Click
        ' Exports the grid's current contents, with the progress bar and label showing how far it
        ' has got.
        funciones.GuardarExcel(ProgressBarCiudad, DataGridCiudad, lblPorcentaje, "", True, True)
    End Sub


    Private Sub BuscarCiudad()
        Try
            Dim dr As MySqlDataReader
            ' Columns are read by position: 1 is the name, 2 is the state id and 4 is the status.
            ' The ciudad table's column order must match.
            dr = cnx.consulta("select * from ciudad where id_ciudad = " & IdCiudad() & " ;")
            If dr.HasRows Then
                ' A found row locks the ID box, sets insertar and swaps the toolbar to Guardar and
                ' Eliminar.
                txtID.Enabled = False
                insertar = True
                dr.Read()
                mostrarBotones(True)
                If Not dr.GetValue(1) Is DBNull.Value Then
                    txtCiudad.Text = CStr(dr.GetValue(1))
                End If
                If Not dr.GetValue(2) Is DBNull.Value Then
                    comboEstado.SelectedValue = dr.GetValue(2)
                End If

                If Not dr.GetValue(4) Is DBNull.Value Then
                    ' Status 1 gives Desactivar with image 0, and any other value gives Activar
                    ' with image 1. A null status leaves the button as it was.
                    If dr.GetValue(4) = 1 Then
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images.Item(0)
                        TSEliminar.Text = "Desactivar"
                        activo = True

                    Else
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images.Item(1)
                        TSEliminar.Text = "Activar"
                        activo = False
                    End If
                End If
            End If
            dr.Close()
            cnx.Desconectar()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "BuscarCiudad()")
        End Try
    End Sub
    Private Sub DataGridCiudad_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridCiudad.CellDoubleClick
        ' Requires a current row whose first cell, the city id, is not empty.
        If DataGridCiudad.CurrentRow IsNot Nothing AndAlso DataGridCiudad.Item(0, DataGridCiudad.CurrentRow.Index).Value.ToString <> "" Then
            txtID.Text = DataGridCiudad.Item(0, DataGridCiudad.CurrentRow.Index).Value.ToString
            BuscarCiudad()
        End If
    End Sub

    Private Sub txtID_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyUp
        ' Enter with a non-empty id loads that city, and F1 runs the grid search instead.
        If e.KeyCode = Keys.Enter And txtID.Text.Length > 0 Then
            BuscarCiudad()
        ElseIf e.KeyCode = Keys.F1 Then
            btnBusca_Click(sender, e)
        End If
    End Sub

    Private Sub txtID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        ' Keystrokes are filtered here, but IdCiudad still guards against pasted non-numeric text.
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Nothing until Configura supplies the table that btnBusca filters into the grid.
    ''' </summary>
    Dim TablaParaBuscar As DataTable = Nothing
    Public Sub Configura(ByVal dt As DataTable, ByVal iCol As Integer, ByVal iText As Integer)
        TablaParaBuscar = dt
        ClassBusquedas.CargarCriteriosDeBusqueda(TablaParaBuscar, comboCriterio)
        DataGridCiudad.DataSource = dt
    End Sub

    Private Sub btnBusca_Click(sender As System.Object, e As System.EventArgs) Handles btnBusca.Click
        ' An empty result means the search succeeded. Any other text is an error to show.
        Dim Resultado As String = ClassBusquedas.Buscar(comboCriterio, cbBool, TablaParaBuscar, txtBuscar.Text, dtpFecha, DataGridCiudad, "")
        If Resultado <> "" Then
            MessageBox.Show(Resultado, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
    End Sub

    Private Sub comboCriterio_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles comboCriterio.SelectionChangeCommitted
        ' Every committed criterion change and every keystroke in txtBuscar reruns the search.
        btnBusca.PerformClick()
    End Sub

    Private Sub txtBuscar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBuscar.TextChanged
        btnBusca.PerformClick()
    End Sub

    Private Sub FormAltaCiudad_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
        ' Load has already left the form in lookup mode, so this puts it into new-record mode with
        ' a proposed id when it first appears.
        MostrarID()
        mostrarBotones()
        funciones.BuscaTextoCombo(comboCriterio, "CIUDAD")

    End Sub

    Private Sub btnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscar.Click

        ' The dialog receives id, name and state name, and fills txtID and txtCiudad from columns
        ' 0 and 1. If an id came back, the full record is then loaded.
        ClassBusquedas.MuestraInventario(cnx.DataTable("select id_ciudad,ciudad,estado " &
                             "from ciudad c inner join estado e on (c.id_estado = e.id_estado);"), txtID, txtCiudad, 0, 1, Me, 5)
        If txtID.Text.Length > 0 Then
            BuscarCiudad()
        End If
    End Sub
    Private Sub MostrarID()
        ' Proposes an id for the new city. The box is disabled so the value cannot be edited.
        txtID.Text = cnx.ultimo_id("ciudad", "lannenexadministrativo")
        txtID.Enabled = False

        txtCiudad.Focus()
    End Sub
    Private Sub mostrarBotones(Optional Mostrar As Boolean = False)
        ' True means an existing record is loaded (Eliminar and Guardar shown). False means a new
        ' record (only Insertar shown).
        TSEliminar.Visible = Mostrar
        TSGuardar.Visible = Mostrar
        TSInsertar.Visible = Not Mostrar

    End Sub
    Private Function IdCiudad() As String
        Dim id As Long
        ' For example, " 0042 " becomes "42", while "" or "abc" gives the literal NULL. The
        ' invariant culture keeps group separators out of the SQL text.
        If Long.TryParse(txtID.Text.Trim(), id) Then
            Return id.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

End Class
