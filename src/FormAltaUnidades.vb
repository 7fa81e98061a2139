' Drives a Windows Forms screen for creating, editing, deactivating and reactivating rows of the
' MySQL unidad table, and for listing and filtering them in a grid. Two flags carry the loaded
' record's state between handlers: insertar turns True once an existing unit is loaded, and activo
' mirrors that unit's status. BuscarUnidad fills the form and sets both flags, and the toolbar
' handlers read them to pick a confirmation and a data method. After a successful write, finalizar
' clears the form. Every write is followed by a cnx.Bitacora call with the unit id and operation.
Imports WindowsApplication1.ClassConexion
Imports MySql.Data.MySqlClient
Imports WindowsApplication1.ModuloVariablesGlobales
Public Class FormAltaUnidades
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' True only after BuscarUnidad has loaded an existing row; Limpiar and btnNuevo reset it to
    ''' False. TSInsertar uses it to ask whether to make a copy.
    ''' </summary>
    Dim insertar As Boolean
    ''' <summary>
    ''' Mirrors the loaded unit's status column (1 gives True). Defaults to True on a blank form,
    ''' chooses deactivate or activate in TSEliminar, and is written back as status by
    ''' ActualizarUnidades.
    ''' </summary>
    Dim activo As Boolean
    ''' <summary>
    ''' Unfiltered source table kept by Configura so each criterion search filters the full set, not
    ''' the rows already shown.
    ''' </summary>
    Private TablaParaBuscar As DataTable = Nothing

    Private Sub FormAltaUnidades_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Limpiar()
    End Sub

    Private Sub TSInsertar_Click(sender As System.Object, e As System.EventArgs) Handles TSInsertar.Click
        Dim resp As MsgBoxResult
        Dim altaAccesos As Boolean
        Me.funciones.RecorrerControles(Me, True)
        ' validar is a shared flag not declared in this class, checked right after
        ' RecorrerControles(Me, True). When True the save is abandoned, and it is reset so the
        ' next click starts clean.
        If validar = True Then
            validar = False
            Exit Sub
        End If

        If insertar = True Then
            ' The INSERT in AltaUnidades never sets id_unidad, so confirming here stores the
            ' loaded data as a new row with a new id.
            resp = MsgBox("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?", vbOKCancel, "Puro Pollo")
            If resp = MsgBoxResult.Ok Then
                altaAccesos = AltaUnidades()
            End If
        Else
            resp = MsgBox("¿Desea guardar el registro?", vbOKCancel, "Puro Pollo")
            If resp = MsgBoxResult.Ok Then
                altaAccesos = AltaUnidades()
            End If

        End If

        ' altaAccesos stays False on Cancel or on a failed insert, so the form is cleared only
        ' after a stored row.
        If altaAccesos = True Then
            finalizar(sender, e)
        End If
    End Sub

    Private Sub TSGuardar_Click(sender As System.Object, e As System.EventArgs) Handles TSGuardar.Click
        Dim existe As Boolean
        Dim resp As MsgBoxResult
        Dim actualizar As Boolean
        Me.funciones.RecorrerControles(Me, True)
        If validar = True Then
            validar = False
            Exit Sub
        End If

        ' An empty id does nothing. Otherwise the row must exist before an UPDATE is offered; a
        ' missing id only shows a message.
        If txtID.Text.Length > 0 Then
            existe = cnx.devolverRegistro(Me.Name, "select * from unidad where id_unidad= '" + MySqlHelper.EscapeString(txtID.Text) + "' ;")
            If existe = True Then
                resp = MsgBox("¿Desea modificar este registro?", vbOKCancel, "Puro Pollo")
                If resp = MsgBoxResult.Ok Then
                    actualizar = ActualizarUnidades()
                End If
            Else
                resp = MsgBox("La UNIDAD que quiere actualizar no existe.", vbOKCancel, "Puro Pollo")
            End If
        End If
        If actualizar = True Then
            finalizar(sender, e)
        End If
    End Sub

    Private Sub TSEliminar_Click(sender As System.Object, e As System.EventArgs) Handles TSEliminar.Click
        Dim existe As Boolean
        Dim resp As MsgBoxResult
        Dim desactivar As Boolean
        If txtID.Text.Length > 0 Then
            existe = cnx.devolverRegistro(Me.Name, "select * from unidad where id_unidad = '" + MySqlHelper.EscapeString(txtID.Text) + "' ;")
            If existe = True Then
                ' An active unit cannot be deactivated while any articulo with status 1 references
                ' it. An inactive unit skips that check and is offered reactivation instead.
                If activo = True Then
                    Dim articulos As Boolean = cnx.devolverRegistro(Me.Name, "select * from articulo where id_unidad = '" + MySqlHelper.EscapeString(txtID.Text) + "' and status = 1;")
                    If articulos = True Then
                        MsgBox("La unidad no puede ser dada de baja, existen articulos que pertenecen a ella.", vbOKOnly, "Puro Pollo")
                    Else
                        resp = MsgBox("¿Desea dar de baja este registro?", vbOKCancel, "Puro Pollo")
                        If resp = MsgBoxResult.Ok Then
                            desactivar = BajaUnidades()
                        End If
                    End If

                Else
                    resp = MsgBox("¿Desea ACTIVAR este registro?", vbOKCancel, "Puro Pollo")
                    If resp = MsgBoxResult.Ok Then
                        desactivar = ActivarUnidades()
                    End If
                End If
            Else
                resp = MsgBox("La UNIDAD que quiere dar de baja no existe.", vbOKOnly, "Puro Pollo")
            End If
        End If
        If desactivar = True Then
            finalizar(sender, e)
        End If
    End Sub

    Private Sub TSExcel_Click(sender As System.Object, e As System.EventArgs) Handles TSExcel.Click
        funciones.GuardarExcel(Me.ProgressBarUnidades, Me.DataGridUnidad, Me.lblPorcentaje, "", True, True)
    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Function AltaUnidades() As Boolean

        Try

            ' The True argument makes manipuladorDatos return a value, which is passed to Bitacora
            ' as the new unit's id. Status and contenedor are always created as 1.
            Dim id As Integer = cnx.manipuladorDatos("insert into unidad set " & _
                        " unidad = '" + MySqlHelper.EscapeString(txtUnidad.Text) + "', " & _
                       " actualizacion = now(), " & _
                        " status = 1, " & _
                        " fechaalta = now(), " & _
                        " contenedor = 1 " & _
                         " ; ", True)
            cnx.Bitacora(id, "UNIDAD", "INSERT")

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AltaUnidades")
            MsgBox("No se pudo dar de alta correctamente la Unidad", vbOKOnly, "Puro Pollo")
            Return False
        End Try

        Return True
    End Function

    Private Function BajaUnidades() As Boolean

        Try
            cnx.manipuladorDatos("update unidad set " & _
                        " status=0, " & _
                        " actualizacion=now() " & _
                        " where id_unidad = '" + MySqlHelper.EscapeString(txtID.Text) + "' " & _
                         " ; ", False)
            ' CInt needs txtID to hold an integer. The calling handler reaches here only after the
            ' id was found in unidad.
            cnx.Bitacora(CInt(txtID.Text), "unidad", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "BajaUnidades()")
            MsgBox("No se pudo dar de baja correctamente la Unidad", vbOKOnly, "Puro Pollo")
            Return False
        End Try

        Return True
    End Function
    Private Function ActivarUnidades() As Boolean

        Try
            ' Reverse of BajaUnidades: sets status back to 1 and refreshes actualizacion, logged
            ' as an UPDATE.
            cnx.manipuladorDatos(" update unidad set " & _
                        " status=1, " & _
                        " actualizacion=now() " & _
                        " where id_unidad = '" + MySqlHelper.EscapeString(txtID.Text) + "' " & _
                         " ; ", False)
            cnx.Bitacora(CInt(txtID.Text), "unidad", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ActivarUnidades()")
            MsgBox("No se pudo activar correctamente la Unidad", vbOKOnly, "Puro Pollo")
            Return False
        End Try

        Return True
    End Function

    Private Function ActualizarUnidades() As Boolean

        Try
            cnx.manipuladorDatos("update unidad set " & _
                        " unidad = '" + MySqlHelper.EscapeString(txtUnidad.Text) + "', " & _
                        " actualizacion = now(), " & _
                        " status=" & If(activo, 1, 0) & ", " & _
                        " contenedor = 1 " & _
                        " where id_unidad= '" + MySqlHelper.EscapeString(txtID.Text) + "' " & _
                         "  ; ", False)
            cnx.Bitacora(CInt(txtID.Text), "unidad", "UPDATE")

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ActualizarUnidades()")
            MsgBox("No se pudo actualizar correctamente la Unidad", vbOKOnly, "Puro Pollo")
            Return False
        End Try

        Return True
    End Function


    Private Sub BuscarUnidad()
        Dim datos As MySqlDataReader

        ' The columns are read by ordinal position from select *, so index 1 must be the unit name
        ' and index 3 the status. Changing the table's column order breaks this method.
        datos = cnx.consulta("select * from unidad where id_unidad='" & MySqlHelper.EscapeString(txtID.Text) & "'")

        ' When no row matches, the form and flags are left as they were; only the reader is closed
        ' and the connection released.
        If datos.HasRows Then
            datos.Read()
            MostrarBotones(True)
            insertar = True

            MostrarBotones(True)

            txtID.Enabled = False


            If datos.GetValue(1) IsNot DBNull.Value Then txtUnidad.Text = datos.GetValue(1)

            If datos.GetValue(3) IsNot DBNull.Value Then
                ' A status of 1 shows image 0 with the label Desactivar; any other non-null value
                ' shows image 1 with Activar. A null status leaves the button and activo as they
                ' were.
                If datos.GetValue(3) = 1 Then
                    TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
                    TSEliminar.Text = "Desactivar"
                    activo = True
                Else
                    TSEliminar.Image = FormAltaSucursales.ImageList.Images(1)
                    TSEliminar.Text = "Activar"
                    activo = False
                End If
            End If
        End If
        ' The reader is closed before Desconectar on both paths, so a failed lookup still releases
        ' the connection.
        datos.Close()
        cnx.Desconectar()
    End Sub

    Sub finalizar(sender As System.Object, e As System.EventArgs)
        ' Limpiar resets the fields and flags, then the Load handler runs Limpiar once more. The
        ' toolbar buttons are not changed here.
        Limpiar()
        FormAltaUnidades_Load(sender, e)
    End Sub

    Private Sub Limpiar()

        ' AccessibleName on txtID and txtBuscar is 0 only while RecorrerControles(Me, False) runs
        ' and is set back to 1 afterward. The helper sees 0 for these two boxes.
        txtID.AccessibleName = 0
        txtBuscar.AccessibleName = 0
        funciones.RecorrerControles(Me, False)
        txtID.AccessibleName = 1
        txtBuscar.AccessibleName = 1
        txtID.Enabled = True
        txtID.Focus()
        insertar = False


        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
        TSEliminar.Text = "Desactivar"
        activo = True

        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
        TSEliminar.Text = "Desactivar"
        activo = True

    End Sub

    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        ' An enabled txtID means no record is loaded: the next id is fetched and the field locked.
        ' Otherwise a record is loaded, and the button clears the form instead. Either way the
        ' toolbar returns to insert mode.
        If txtID.Enabled = True Then
            txtID.Text = cnx.ultimo_id("unidad", "lannenexadministrativo")
            txtID.Enabled = False
            funciones.RecorrerControles(Me, False)
            insertar = False

            TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
            TSEliminar.Text = "Desactivar"
            activo = True
        Else
            finalizar(sender, e)
        End If
        MostrarBotones()
    End Sub

    Private Sub DataGridUnidad_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridUnidad.CellDoubleClick
        ' Column 0 of the selected grid row is taken as the unit id; a blank cell is ignored.
        If DataGridUnidad.CurrentRow IsNot Nothing AndAlso DataGridUnidad.Item(0, DataGridUnidad.CurrentRow.Index).Value.ToString <> "" Then
            txtID.Text = DataGridUnidad.Item(0, DataGridUnidad.CurrentRow.Index).Value.ToString
            BuscarUnidad()
        End If
    End Sub

    Private Sub comboCriterio_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboCriterio.SelectedIndexChanged

    End Sub

    Private Sub txtBuscar_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBuscar.KeyUp

    End Sub

    Private Sub txtID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyUp
        If txtID.Text.Length > 0 Then
            ' The lookup runs only when Enter is released with a non-empty id.
            If e.KeyCode = Keys.Enter Then
                BuscarUnidad()
            End If
        End If
    End Sub

    Private Sub txtID_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        Me.funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Keeps the table for later filtering, loads its criteria into comboCriterio, and binds it to
    ''' the grid.
    ''' </summary>
    Public Sub Configura(ByVal dt As DataTable, ByVal iCol As Integer, ByVal iText As Integer)
        TablaParaBuscar = dt
        ClassBusquedas.CargarCriteriosDeBusqueda(TablaParaBuscar, comboCriterio)
        DataGridUnidad.DataSource = dt
    End Sub

    Private Sub btnBuscarCriterio_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscarCriterio.Click
        ' Buscar returns an error message string. Only a non-empty result is shown to the user.
        Dim error_producido As String = ClassBusquedas.Buscar(comboCriterio, cbBool, TablaParaBuscar, txtBuscar.Text, dtpFecha, DataGridUnidad, "")

        If error_producido <> "" Then
            MessageBox.Show(error_producido, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub comboCriterio_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles comboCriterio.SelectionChangeCommitted
        ' Committing a criterion and every text change in txtBuscar both re-run the filter through
        ' btnBuscarCriterio, so results follow each keystroke.
        btnBuscarCriterio.PerformClick()
    End Sub

    Private Sub txtBuscar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBuscar.TextChanged
        btnBuscarCriterio.PerformClick()
    End Sub

    Private Sub FormAltaUnidades_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'ES IMPORTANTE UTILIZAR EL EVENTO SHOWN, PORQUE EN LOAD NO FUNCIONA
        perfil.PermisosVentana(Me)

        ' Runs after Load's Limpiar has enabled txtID. MostrarID then shows the next id and locks
        ' the field, and MostrarBotones puts the toolbar in insert mode.
        MostrarID()
        MostrarBotones()

        'BUSCADOR
        funciones.BuscaTextoCombo(comboCriterio, "UNIDAD")
    End Sub

    Private Sub MostrarID()
        ' The next id comes from ultimo_id for the unidad table, and the field is locked so new
        ' units use that value.
        Me.txtID.Text = cnx.ultimo_id("unidad", "lannenexadministrativo")
        Me.txtID.Enabled = False
        txtUnidad.Focus()
    End Sub

    ''' <summary>
    ''' The default False is insert mode, showing only Insertar. True shows Guardar and Eliminar and
    ''' hides Insertar, so the two sets are never visible together.
    ''' </summary>
    Private Sub MostrarBotones(Optional Mostrar As Boolean = False)
        TSGuardar.Visible = Mostrar
        TSEliminar.Visible = Mostrar
        TSInsertar.Visible = Not Mostrar
    End Sub

    Private Sub btnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscar.Click
        Dim columnas As Integer = 5
        ' The list holds only rows with contenedor = 1 and status = 1. txtID and txtUnidad are
        ' passed with column indices 0 and 1, and columnas is passed as 5. If txtID then holds
        ' text, that unit is loaded.
        ClassBusquedas.MuestraInventario(cnx.DataTable("select id_unidad as id, unidad, fechaalta as fecha from unidad where contenedor=1 and status=1;"), txtID, txtUnidad, 0, 1, Me, columnas)
        If txtID.Text.Length > 0 Then
            BuscarUnidad()
        End If
    End Sub

End Class
