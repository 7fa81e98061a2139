' Maintains postal code records in the cp table, each identified by id_cp together with
' id_sucursalalta, the branch that created it, and linked to a city and optionally to a selling
' branch. A record is loaded into the form by pressing Enter in txtID, by double-clicking the
' grid, or through the search dialog; all three routes end in BuscarCP. BuscarCP locks the ID and
' switches the toolbar from insert to save and deactivate. The toolbar handlers then run AltaCP,
' ActualizarCP, BajaCP or ActivaCP, and on success finalizar resets the form. Three form-level
' flags carry state between these steps: insertar, activo and Ciudad.
Imports MySql.Data.MySqlClient
Public Class FormAltaCP
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private perfil As New ClassPerfiles
    ''' <summary>
    ''' insertar becomes True once BuscarCP loads an existing row, which changes the insert prompt
    ''' to an offer to copy it. activo mirrors that row's status and decides whether TSEliminar
    ''' deactivates or activates. Ciudad gates the city combo handler. busquedaCP only follows the
    ''' filter checkbox.
    ''' </summary>
    Private insertar, busquedaCP, Ciudad, activo As Boolean

    Private Sub FormAltaCP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            cnx.LlenarCombo("select * from ciudad;", comboCiudad, "ciudad", "id_ciudad")
            ' On the first load Ciudad is still False, so selection changes raised while the city
            ' list fills do not refill the branches; the branch list is loaded once here and the
            ' handler is enabled afterwards.
            MostrarSucursal()
            Ciudad = True
            limpiar()
        Catch ex As MySqlException
            cnx.Log(ex.Message(), Me.Name, "FormAltaCP_Load")
        Catch ex As Exception
            cnx.Log(ex.Message(), Me.Name, "FormAltaCP_Load")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' An editable ID means no record is loaded, so the next ID is fetched and the fields cleared;
    ''' a locked ID means a record is loaded, and limpiar discards it. Either way the toolbar
    ''' returns to insert mode.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Try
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
            MuestraBotones(False)
        Catch ex As Exception
            cnx.Log(ex.Message(), Me.Name, "btnNuevo_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Runs after a successful write: clears the fields, reruns the load handler to refill the
    ''' combos, then shows the next ID so the form is ready for a new record.
    ''' </summary>
    Private Sub finalizar(sender As Object, e As EventArgs)
        limpiar()
        FormAltaCP_Load(sender, e)
        MostrarID()
    End Sub

    Private Sub limpiar()
        Try
            ' txtID and txtBuscar hold AccessibleName 0 only during this RecorrerControles call
            ' and are set back to 1 right after, so whatever RecorrerControles does with that
            ' property applies to them only here.
            txtID.AccessibleName = 0
            txtBuscar.AccessibleName = 0
            funciones.RecorrerControles(Me, False)
            txtID.AccessibleName = 1
            txtBuscar.AccessibleName = 1
            txtID.Enabled = True
            txtID.Focus()
            lbCPSucursal.Text = ""
            insertar = False
            TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
            TSEliminar.Text = "Desactivar"
            activo = True
            CheckSucursal.Checked = False
        Catch ex As Exception
            cnx.Log(ex.Message(), Me.Name, "limpiar")
        End Try
    End Sub

    ''' <summary>
    ''' The filter list shows every branch, with no status or venta condition, unlike
    ''' MostrarSucursal. Unchecking clears the selection rather than the list.
    ''' </summary>
    Private Sub CheckSucursal_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSucursal.CheckedChanged
        If CheckSucursal.Checked = True Then
            cnx.LlenarCombo("select * from sucursal ;", ComboFiltrarSucursal, "nombre", "id_sucursal")
            busquedaCP = True
        Else
            ComboFiltrarSucursal.SelectedIndex = -1
            busquedaCP = False
        End If
    End Sub

    Private Sub DataGridCP_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridCP.KeyUp
    End Sub

    Private Sub ComboCriterio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboCriterio.SelectedIndexChanged
    End Sub

    Private Sub txtBuscar_KeyUp(sender As Object, e As KeyEventArgs) Handles txtBuscar.KeyUp
    End Sub

    ''' <summary>
    ''' Exports the rows of DataGridCP, reporting progress through ProgressBarCP and lblPorcentaje.
    ''' </summary>
    Private Sub ToolStripExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        funciones.GuardarExcel(ProgressBarCP, DataGridCP, lblPorcentaje, "", True, True)
    End Sub

    ''' <summary>
    ''' validar is checked right after RecorrerControles(Me, True); when it is True it is only reset
    ''' and nothing is written. With a loaded record (insertar True) the insert makes a new row from
    ''' the current fields, and the existing row is left as it is.
    ''' </summary>
    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        funciones.RecorrerControles(Me, True)
        If validar = True Then
            validar = False
        Else
            Dim altaBool As Boolean
            If insertar = True Then
                If funciones.MensajeRespuesta("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?") = MsgBoxResult.Ok Then altaBool = AltaCP()
            Else
                If funciones.MensajeRespuesta("¿Desea guardar el registro?") = MsgBoxResult.Ok Then altaBool = AltaCP()
            End If
            ' altaBool stays False if the user cancels either prompt, so the form is reset only
            ' after a successful insert.
            If altaBool = True Then
                finalizar(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An update needs a non-empty ID and a row matching both id_cp and the branch in lbCPSucursal;
    ''' with an empty ID nothing happens.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        funciones.RecorrerControles(Me, True)
        If validar = True Then
            validar = False
        Else
            Dim actualizar As Boolean
            If txtID.Text.Length > 0 Then
                Dim res As Boolean = cnx.devolverRegistro(Me.Name, "select * from cp where id_cp='" + MySqlHelper.EscapeString(Trim(txtID.Text)) + "' and id_sucursalalta='" + MySqlHelper.EscapeString(Trim(lbCPSucursal.Text)) + "' ;")
                If res = True Then
                    If funciones.MensajeRespuesta("¿Desea modificar este registro?") = MsgBoxResult.Ok Then actualizar = ActualizarCP()
                Else
                    funciones.Mensaje("El codigo postal que quiere actualizar no existe.", 1)
                End If
            End If
            If actualizar = True Then finalizar(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The button's meaning follows activo. An active record cannot be deactivated while any
    ''' colonia row with status 1 points to the same id_cp and creating branch; an inactive one is
    ''' simply reactivated after confirmation.
    ''' </summary>
    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Dim respuesta As MsgBoxResult
        Dim bajar As Boolean
        If txtID.Text.Length > 0 Then
            Dim res As Boolean = cnx.devolverRegistro(Me.Name, "Select * from CP where ID_CP='" + MySqlHelper.EscapeString(Trim(txtID.Text)) + "' and id_sucursalalta='" + MySqlHelper.EscapeString(Trim(lbCPSucursal.Text)) + "';")
            If res = True Then
                If activo = True Then 'Si es una alta se valica si hay colonias dadas de alta
                    Dim resultado As Boolean = cnx.devolverRegistro(Me.Name, "select * from colonia where id_cp = '" + MySqlHelper.EscapeString(txtID.Text) + "' and id_sucursalalta='" + MySqlHelper.EscapeString(Trim(lbCPSucursal.Text)) + "' and status=1")
                    If resultado = True Then
                        MsgBox("El codigo postal no puede ser dado de baja, existen colonias que pertenecen a este codigo postal.", MsgBoxStyle.OkOnly, "Puro Pollo")
                    Else
                        respuesta = MsgBox("¿Desea dar de baja este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                        If respuesta = MsgBoxResult.Ok Then bajar = BajaCP()
                    End If
                Else
                    respuesta = MsgBox("¿Desea activar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If respuesta = MsgBoxResult.Ok Then bajar = ActivaCP()
                End If
            Else
                MsgBox("El codigo postal que quiere dar de baja no existe.", MsgBoxStyle.OkOnly, "Puro Pollo")
            End If
        End If
        If bajar = True Then finalizar(sender, e)
    End Sub

    ''' <summary>
    ''' id_sucursal is written only when a branch is selected; otherwise the column is left out of
    ''' the insert. Only MySqlException is caught, so other errors reach the caller.
    ''' </summary>
    Private Function AltaCP() As Boolean
        'variable que almacena sucursal ligada
        Dim sucursal As String
        Try
            If comboSucursal.SelectedValue Is Nothing Then
                sucursal = ""
            Else
                sucursal = " id_sucursal = '" & comboSucursal.SelectedValue & "', "
            End If
            'inserta cp
            Dim folio As Integer = cnx.manipuladorDatos("insert into cp set cp = '" + MySqlHelper.EscapeString(Trim(txtCP.Text)) + "', " +
                                                    " id_sucursalalta='" + CStr(IDSucursal) + "', " +
                                                        sucursal +
                                                                    " actualizacion = now(), " +
                                                                        " id_ciudad = " & comboCiudad.SelectedValue & ", " &
                                                                   " fechaalta = now() " & " ;", True)
            ' The value returned by manipuladorDatos when its second argument is True is logged to
            ' Bitacora as the new row's folio.
            cnx.Bitacora(folio, "cp", "INSERT")
        Catch ex As MySqlException
            cnx.Log(ex.Message(), Me.Name, "AltaCP")
            MsgBox("No se pudo dar de alta correctamente el Codigo Postal", MsgBoxStyle.OkOnly, "Puro Pollo")
            Return False
        End Try
        Return True
    End Function

    Private Function ActualizarCP() As Boolean
        Dim sucursal As String = ""
        Try
            ' A branch is written only when the selected value is greater than zero; otherwise the
            ' stored branch is left unchanged. id_sucursalactualiza records IDSucursal as the
            ' updating branch.
            If comboSucursal.SelectedValue > 0 Then sucursal = " id_sucursal = '" & comboSucursal.SelectedValue & "', "
            cnx.manipuladorDatos("update cp set cp = '" + MySqlHelper.EscapeString(txtCP.Text) + "', " +
                                                            sucursal +
                                                            " actualizacion = now() , " +
                                                            " id_ciudad = '" & comboCiudad.SelectedValue & "', " &
                                                            " id_sucursalactualiza='" & IDSucursal & "' " &
                                                        " where id_cp = '" & MySqlHelper.EscapeString(Trim(txtID.Text)) & "' and id_sucursalalta='" & MySqlHelper.EscapeString(Trim(lbCPSucursal.Text)) & "' " &
                                                    " ;", False)
            cnx.Bitacora(txtID.Text, "CP", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message(), Me.Name, "ActualizarCP()")
            MsgBox("", MsgBoxStyle.OkOnly, "Puro Pollo")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' A soft delete: the row stays, with status 0, and can be restored by ActivaCP.
    ''' </summary>
    Private Function BajaCP() As Boolean
        Try
            cnx.manipuladorDatos("update cp set status = 0, " +
                                            " actualizacion = now(), " +
                                            " id_sucursalactualiza='" & IDSucursal & "' " +
                                            " where id_cp ='" + MySqlHelper.EscapeString(txtID.Text) + "' and id_sucursalalta='" + MySqlHelper.EscapeString(Trim(lbCPSucursal.Text)) + "' " +
                                            " ;", False)
            cnx.Bitacora(txtID.Text, "CP", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message(), Me.Name, "BajaCP")
            MsgBox("No se pudo dar de baja correctamente el Codigo Postal", MsgBoxStyle.OkOnly, "Puro Pollo")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Sets status back to 1 for the same composite key, recording IDSucursal as the updating
    ''' branch.
    ''' </summary>
    Private Function ActivaCP() As Boolean
        Try
            cnx.manipuladorDatos("update cp set status = 1, " +
                                            " actualizacion = now(), " +
                                            " id_sucursalactualiza='" & IDSucursal & "' " +
                                            " where id_cp = '" + MySqlHelper.EscapeString(Trim(txtID.Text)) + "' and id_sucursalalta='" + MySqlHelper.EscapeString(Trim(lbCPSucursal.Text)) + "' " +
                                            " ;", False)
            cnx.Bitacora(txtID.Text, "cp", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message(), Me.Name, "ActivaCP")
            MsgBox("No se pudo activar correctamente el Codigo Postal", MsgBoxStyle.OkOnly, "Puro Pollo")
            Return False
        End Try
        Return True
    End Function

    Private Sub BuscarCP()
        Dim sucursal As String = ""

        Dim resultado As MySqlDataReader = cnx.consulta("select id_cp,id_sucursalalta,cp,id_ciudad,id_sucursal,status from cp where id_cp ='" + MySqlHelper.EscapeString(Trim(txtID.Text)) + "' and id_sucursalalta='" + MySqlHelper.EscapeString(Trim(lbCPSucursal.Text)) + "';")

        ' Without a matching row nothing on the form changes, including the toolbar and the flags.
        If resultado.HasRows() Then
            txtID.Enabled = False
            insertar = True
            resultado.Read()
            MuestraBotones(True)
            ' Ordinals follow the select list: 2 is cp, 3 is id_ciudad, 4 is id_sucursal and 5 is
            ' status.
            If Not resultado.GetValue(2) Is DBNull.Value Then
                txtCP.Text = resultado.GetValue(2)
            End If
            If Not resultado.GetValue(3) Is DBNull.Value Then
                ' Ciudad is cleared before the city is selected so the change handler does not
                ' refill the branch list halfway through loading.
                Ciudad = False
                comboCiudad.SelectedValue = resultado.GetValue(3)
            End If
            If Not resultado.GetValue(4) Is DBNull.Value Then sucursal = resultado.GetValue(4)
            If Not resultado.GetValue(5) Is DBNull.Value Then
                ' For example, status 0 shows "Activar" and sets activo False, so the next
                ' TSEliminar click runs ActivaCP instead of BajaCP.
                If resultado.GetValue(5) = 1 Then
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
        resultado.Close()
        cnx.Desconectar()
        ' Re-enables the city handler. With a stored branch, the branch list is refilled before
        ' that branch is selected in it.
        Ciudad = True
        If sucursal.Length > 0 Then
            MostrarSucursal()
            comboSucursal.SelectedValue = CInt(sucursal)
        End If

    End Sub

    Private Sub txtCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    Private Sub DataGridCP_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridCP.CellDoubleClick
        ' Both parts of the key are taken from the row: column 0 for the ID and the
        ' id_sucursalalta column for the creating branch. BuscarCP matches on both.
        If DataGridCP(0, DataGridCP.CurrentRow.Index).Value IsNot Nothing AndAlso DataGridCP(0, DataGridCP.CurrentRow.Index).Value.ToString <> "" Then
            txtID.Text = DataGridCP(0, DataGridCP.CurrentRow.Index).Value.ToString
            lbCPSucursal.Text = DataGridCP("id_sucursalalta", DataGridCP.CurrentRow.Index).Value.ToString
            BuscarCP()
        End If
    End Sub

    Private Sub MostrarSucursal()
        ' Only branches with status 1 and venta 1 are offered, so a loaded record whose branch is
        ' not in this list gets no matching selection.
        cnx.LlenarCombo("select * from sucursal where status=1 and venta =1 ;", comboSucursal, "nombre", "id_sucursal")
    End Sub

    Private Sub comboCiudad_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboCiudad.SelectedIndexChanged
        ' Skipped while Ciudad is False, that is, during the first load and while BuscarCP sets
        ' the city.
        If Ciudad = True Then MostrarSucursal()
    End Sub


    Private Sub txtID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyUp
        If e.KeyCode = Windows.Forms.Keys.Enter And txtID.Text.Length > 0 Then
            ' A manually typed ID has no creating branch yet, so the current IDSucursal is
            ' assumed. For example, ID 15 typed at branch 3 looks up id_cp 15 with id_sucursalalta
            ' 3.
            If lbCPSucursal.Text.Length = 0 Then lbCPSucursal.Text = IDSucursal
            BuscarCP()
        ElseIf e.KeyCode = Windows.Forms.Keys.F1 Then
            btnBuscar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Runs after Load: applies the window permissions, shows the next ID, puts the toolbar in
    ''' insert mode and preselects the "CP" search criterion.
    ''' </summary>
    Private Sub FormAltaCP_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
        MostrarID()
        MuestraBotones(False)
        funciones.BuscaTextoCombo(ComboCriterio, "CP")
    End Sub

    Private Sub MostrarID()
        ' The ID box shows the value from ultimo_id and is locked, so a new record cannot have its
        ' ID typed in.
        txtID.Text = cnx.ultimo_id("cp", "lannenexadministrativo")
        txtID.Enabled = False
        txtCP.Focus()
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' The left join keeps postal codes without a branch, while the inner join drops any whose
        ' city is missing. Indexes 0, 2 and 1 line up with the id, cp and suc columns, in the
        ' order txtID, txtCP and lbCPSucursal are passed.
        ClassBusquedas.MuestraUsuario(cnx.DataTable(" select id_cp as id, id_sucursalalta as suc, cp.cp, nombre as sucursal, ciudad from cp " &
                                                    " left join sucursal s on (cp.id_sucursal = s.id_sucursal) " &
                                                    " inner join ciudad c on (cp.id_ciudad = c.id_ciudad) " &
                                                    " ;"), txtID, txtCP, lbCPSucursal, 0, 2, 1, Me, 5, False)
        ' BuscarCP runs only if the dialog left an ID in txtID.
        If Trim(txtID.Text).Length > 0 Then BuscarCP()
    End Sub

    ''' <summary>
    ''' True means a record is loaded: save and deactivate are shown and insert is hidden. False
    ''' gives the reverse.
    ''' </summary>
    Private Sub MuestraBotones(Optional Muestra As Boolean = False)
        TSEliminar.Visible = Muestra
        TSGuardar.Visible = Muestra
        TSInsertar.Visible = Not Muestra
    End Sub
End Class
