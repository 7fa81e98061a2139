''' <summary>
''' Maintains rows of the linea table, each tied to an area picked from a combo, through insert,
''' update, deactivate and reactivate actions. Load fills the area combo and clears the form. Shown
''' then applies profile permissions and proposes the next id, so the form opens in insert mode.
''' Entering an id, double-clicking a grid row or using the search dialog runs Buscarlineas, which
''' fills the fields, sets insertar and activo, and switches the toolbar to edit mode. The toolbar
''' handlers confirm with the user and call a write function that also writes a Bitacora entry; on
''' success, finalizar returns the form to its starting state.
''' </summary>
Public Class FormAltaLineas
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' insertar becomes True once Buscarlineas finds a record, which makes TSInsertar warn about a
    ''' copy. activo mirrors the loaded status and decides whether TSEliminar deactivates or
    ''' activates. BusquedaArea follows CheckArea.
    ''' </summary>
    Dim insertar, BusquedaArea, activo As Boolean
    ''' <summary>
    ''' Set by the caller; when True, FormClosing hands ultimoID to FormAltaArticulos.IDLinea.
    ''' </summary>
    Public Articulo As Boolean
    ''' <summary>
    ''' Filled only by AltaLinea from the value manipuladorDatos returns, so it stays 0 until an
    ''' insert in this form instance succeeds.
    ''' </summary>
    Dim ultimoID As Integer

    Private Sub FormAltaLineas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lists every area, active or not, showing area and using id_area as the value. finalizar
        ' runs this again after each successful write.
        cnx.LlenarCombo("select * from area;", comboArea, "area", "id_area")
        Limpiar()
    End Sub
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Inserts a new row with the typed name and the selected area, stamping fechaalta and
    ''' actualizacion with now(). The value returned by manipuladorDatos keys the Bitacora entry and
    ''' is kept for FormClosing. Only MySqlException is caught: it is logged and shown, and the
    ''' function returns False; otherwise it returns True.
    ''' </summary>
    Private Function AltaLinea() As Boolean
        Try

            ultimoID = cnx.manipuladorDatos(" insert into linea set " &
                                                    " linea = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtLinea.Text) & "', " &
                                                    " id_area= '" & comboArea.SelectedValue & "', " &
                                                    " actualizacion=now(), " &
                                                    " fechaalta = now() " &
                                                    " ;", True)
            cnx.Bitacora(ultimoID, "LINEA", "INSERT")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "AltaLinea()")
            MsgBox("No se pudo dar de alta correctamente a la LINEA", MsgBoxStyle.OkOnly, "Puro Pollo")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Soft delete: the row stays in place with status 0, so ActivaLinea can restore it. The CInt
    ''' on the Bitacora call depends on txtID holding digits.
    ''' </summary>
    Private Function BajaLinea() As Boolean
        Try
            cnx.manipuladorDatos(" update linea set " &
                                                " status = 0, " &
                                                " actualizacion=now() " &
                                                " where id_linea= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "' ;", False)
            cnx.Bitacora(CInt(txtID.Text), "LINEA", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "BajaLinea()")
            MsgBox("No se pudo dar de baja correctamente a la LINEA", MsgBoxStyle.OkOnly, "Puro Pollo")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Reverse of BajaLinea: sets status back to 1 and refreshes actualizacion, with the same error
    ''' handling.
    ''' </summary>
    Private Function ActivaLinea() As Boolean
        Try
            cnx.manipuladorDatos(" update linea set " &
                                                " status = 1, " &
                                                " actualizacion=now() " &
                                                " where id_linea= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "' ;", True)
            cnx.Bitacora(CInt(txtID.Text), "linea", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "ActivaLinea()")
            MsgBox("No se pudo activar correctamente a la LINEA", MsgBoxStyle.OkOnly, "Puro Pollo")
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Overwrites the name and area of the row whose id is in txtID. fechaalta is left untouched
    ''' and only actualizacion changes.
    ''' </summary>
    Private Function ActualizarLinea() As Boolean
        Try

            cnx.manipuladorDatos(" update linea set " &
                                                " linea = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtLinea.Text) & "', " &
                                                " id_area= '" & comboArea.SelectedValue & "', " &
                                                " actualizacion=now() " &
                                                " where id_linea= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "'" &
                                                " ;", True)
            cnx.Bitacora(CInt(txtID.Text), "linea", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "ActualizarLinea()")
            MsgBox("No se pudo modificar correctamente a la LINEA", MsgBoxStyle.OkOnly, "Puro Pollo")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The insert path is used both for new records and for copying a loaded one. ResultInsert
    ''' stays False on Cancel, so finalizar runs only after a successful insert.
    ''' </summary>
    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        Dim repuestaInsert As MsgBoxResult
        Dim ResultInsert As Boolean
        ' RecorrerControles(Me, True) runs the form validation. When it sets the global validar
        ' flag, the flag is cleared here before leaving so the next click starts fresh.
        funciones.RecorrerControles(Me, True)
        If ModuloVariablesGlobales.validar Then
            ModuloVariablesGlobales.validar = False
            Exit Sub
        End If
        ' A loaded record (insertar True) is not updated here. After OK, AltaLinea inserts the
        ' same values as a new row under a new id.
        If insertar = True Then
            repuestaInsert = MsgBox("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?", MsgBoxStyle.OkCancel, "Puro Pollo")
            If repuestaInsert = MsgBoxResult.Ok Then
                ResultInsert = AltaLinea()
            End If
        Else
            repuestaInsert = MsgBox("¿Desea guardar el registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
            If repuestaInsert = MsgBoxResult.Ok Then
                ResultInsert = AltaLinea()
            End If
        End If

        If ResultInsert = True Then
            Call finalizar(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Works as a toggle driven by activo, which Buscarlineas set from the record's status. With an
    ''' empty txtID nothing happens and ResultDelete stays False.
    ''' </summary>
    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
        Dim repuestaDelete As MsgBoxResult
        Dim ResultDelete As Boolean
        If txtID.Text.Length > 0 Then
            ' Re-checks that the id exists in the database before acting, since txtID may have
            ' been edited after loading.
            Dim pre As Boolean = cnx.devolverRegistro(Me.Name, "select * from linea where id_linea = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "' ;")
            If pre = True Then
                If activo = True Then
                    ' An active line cannot be deactivated while any family with status=1 points
                    ' to it; inactive families do not block it.
                    If cnx.devolverRegistro(Me.Name, "select * from familia where id_linea = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "' and status=1") = True Then
                        MsgBox("La linea no puede ser dada de baja, existen Familias que pertenecen a esta Linea.", MsgBoxStyle.OkOnly, "Puro Pollo")
                    Else

                        repuestaDelete = MsgBox("¿Desea dar de baja este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                        If repuestaDelete = MsgBoxResult.Ok Then

                            ResultDelete = BajaLinea()
                        End If
                    End If
                Else
                    ' For an inactive record the button offers reactivation, and no dependency
                    ' check is made on this path.
                    repuestaDelete = MsgBox("¿Desea dar Activar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If repuestaDelete = MsgBoxResult.Ok Then
                        ResultDelete = ActivaLinea()
                    End If
                End If
            Else
                MsgBox("La LINEA que quiere dar de baja no existe.", MsgBoxStyle.OkOnly, "Puro Pollo")
            End If
        End If
        If ResultDelete = True Then
            Call finalizar(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same validation gate as TSInsertar, then updates only when the id in txtID exists.
    ''' For an unknown id it just shows a message, ResultUpdate stays False, and the form keeps its
    ''' contents.
    ''' </summary>
    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        Dim repuestaUpdate As MsgBoxResult
        Dim ResultUpdate As Boolean
        funciones.RecorrerControles(Me, True)
        If ModuloVariablesGlobales.validar Then
            ModuloVariablesGlobales.validar = False
            Exit Sub
        End If
        If txtID.Text.Length > 0 Then

            If cnx.devolverRegistro(Me.Name, "select * from linea where id_linea= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "' ;") = True Then

                repuestaUpdate = MsgBox("¿Desea modificar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If repuestaUpdate = MsgBoxResult.Ok Then
                    ResultUpdate = ActualizarLinea()
                End If
            Else
                repuestaUpdate = MsgBox("El usuario que quiere actualizar no existe.", MsgBoxStyle.OkCancel, "Puro Pollo")

            End If
        End If
        If ResultUpdate = True Then
            Call finalizar(sender, e)
        End If
    End Sub
    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        ' Exports DataGridLineas to Excel, reporting progress through ProgressBarLineas and
        ' lblPorcentaje.
        funciones.GuardarExcel(ProgressBarLineas, DataGridLineas, lblPorcentaje, "", True, True)
    End Sub

    ''' <summary>
    ''' Reads columns by position from select *: 1 is the name, 2 the area id, 5 the status, so a
    ''' change to the table's column order changes what is loaded. When no row matches, the fields
    ''' keep whatever they held.
    ''' </summary>
    Private Sub Buscarlineas()
        Try
            Dim reader = cnx.consulta("select * from linea where id_linea='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "'")
            If reader.HasRows Then
                reader.Read()
                insertar = True
                MostrarBotones(True)
                txtID.Enabled = False
                If reader.GetValue(1) IsNot DBNull.Value Then
                    txtLinea.Text = reader.GetValue(1)
                End If
                If reader.GetValue(2) IsNot DBNull.Value Then
                    comboArea.SelectedValue = reader.GetValue(2)
                End If
                ' Status 1 shows image 0 of FormAltaSucursales.ImageList with the text Desactivar.
                ' Any other non-null value, 0 for example, shows image 1 with Activar and clears
                ' activo.
                If reader.GetValue(5) IsNot DBNull.Value Then
                    If reader.GetValue(5) = 1 Then
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images.Item(0)
                        TSEliminar.Text = "Desactivar"
                        activo = True
                    Else
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images.Item(1)
                        TSEliminar.Text = "Activar"
                        activo = False
                    End If
                End If
                insertar = True
            End If
            reader.Close()
            cnx.Desconectar()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Buscarlineas")
            MsgBox("No se pudieron cargar correctamente las lineas", MsgBoxStyle.OkOnly, "Puro Pollo")
        End Try
    End Sub
    ''' <summary>
    ''' Puts the toolbar back into insert mode and reruns Load, which refills the area combo and
    ''' calls Limpiar.
    ''' </summary>
    Sub finalizar(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MostrarBotones()
        FormAltaLineas_Load(sender, e)
    End Sub
    ''' <summary>
    ''' Returns the form to a blank insert state: txtID enabled and focused, insertar cleared, the
    ''' toggle reset to Desactivar with activo True, and the area filter unchecked.
    ''' </summary>
    Private Sub Limpiar()
        ' txtID and txtBuscar carry AccessibleName 0 only during the RecorrerControles(Me, False)
        ' pass and 1 again right after, so keep this pairing around that call.
        txtID.AccessibleName = 0
        txtBuscar.AccessibleName = 0
        funciones.RecorrerControles(Me, False)
        txtID.AccessibleName = 1
        txtBuscar.AccessibleName = 1
        txtID.Enabled = True
        txtID.Focus()
        insertar = False
        TSEliminar.Image = FormAltaSucursales.ImageList.Images.Item(0)
        TSEliminar.Text = "Desactivar"
        activo = True
        CheckArea.Checked = False
    End Sub
    ''' <summary>
    ''' Called with no argument (False), it shows only Insertar for a new record. With True, it
    ''' shows Eliminar and Guardar for a loaded record and hides Insertar.
    ''' </summary>
    Private Sub MostrarBotones(Optional ByVal Mostrar As Boolean = False)
        TSEliminar.Visible = Mostrar
        TSGuardar.Visible = Mostrar
        TSInsertar.Visible = Not Mostrar
    End Sub
    Private Sub txtID_KeyUp(sender As Object, e As KeyEventArgs) Handles txtID.KeyUp
        ' Enter loads the typed id only when txtID is not empty; F1 opens the same search dialog
        ' as the button.
        If e.KeyCode = Keys.Enter And txtID.Text.Length > 0 Then
            Call Buscarlineas()
        ElseIf e.KeyCode = Keys.F1 Then
            btnBuscarCliente_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' When txtID is enabled, no record is loaded, so a fresh id is proposed and the controls are
    ''' cleared. When Buscarlineas has disabled txtID, finalizar resets the form instead. Both paths
    ''' end in insert mode.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        If txtID.Enabled = True Then

            Call MostrarID()
            funciones.RecorrerControles(Me, False)
            insertar = False
            TSEliminar.Image = FormAltaSucursales.ImageList.Images.Item(0)
            TSEliminar.Text = "Desactivar"
            activo = True
        Else
            Call finalizar(sender, e)
        End If
        MostrarBotones()
    End Sub

    Private Sub DataGridLineas_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridLineas.CellDoubleClick
        ' Checks that the current row exists and that its first cell holds a non-empty value
        ' before copying it into txtID as the id.
        If DataGridLineas.CurrentRow IsNot Nothing AndAlso DataGridLineas.Item(0, DataGridLineas.CurrentRow.Index).Value IsNot Nothing AndAlso DataGridLineas.Item(0, DataGridLineas.CurrentRow.Index).Value.ToString <> "" Then
            txtID.Text = DataGridLineas.Item(0, DataGridLineas.CurrentRow.Index).Value.ToString
            Call Buscarlineas()
        End If
    End Sub

    Private Sub CheckArea_CheckedChanged(sender As Object, e As EventArgs) Handles CheckArea.CheckedChanged

        ' Checking the box fills the filter combo with active areas only (status=1); unchecking it
        ' clears the selection.
        If CheckArea.Checked Then
            cnx.LlenarCombo("select * from area where status=1;", ComboFiltrarArea, "area", "id_area")
            BusquedaArea = True

        Else
            ComboFiltrarArea.SelectedIndex = -1
            BusquedaArea = False
        End If
    End Sub

    Private Sub ComboFiltrarArea_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboFiltrarArea.SelectedIndexChanged
        If BusquedaArea And CheckArea.Checked Then
        End If
    End Sub

    Private Sub ComboCriterio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboCriterio.SelectedIndexChanged

    End Sub

    Private Sub txtBuscar_KeyUp(sender As Object, e As KeyEventArgs) Handles txtBuscar.KeyUp

    End Sub

    ''' <summary>
    ''' Filters keystrokes through SoloNumeros. This matters because the delete, activate and update
    ''' paths convert txtID with CInt.
    ''' </summary>
    Private Sub txtID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub
    ''' <summary>
    ''' Runs after Load, so MostrarID here overrides Limpiar's enabled txtID and the form opens with
    ''' a proposed id already locked in.
    ''' </summary>
    Private Sub FormAltaLineas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
        MostrarID()
        funciones.BuscaTextoCombo(ComboCriterio, "LINEA")
    End Sub

    Private Sub btnBuscarCliente_Click(sender As Object, e As EventArgs) Handles btnBuscarCliente.Click

        ' Lists only lines whose id_area matches an area, because of the inner join, with columns
        ' id, linea, area and fecha. Indexes 0 and 1 pair the first two columns with txtID and
        ' txtLinea. Buscarlineas then loads whatever id ends up in txtID.
        ClassBusquedas.MuestraInventario(cnx.DataTable("select id_linea as id,linea, area ,l.fechaalta as fecha from linea l inner join area a on (l.id_area = a.id_area);"), txtID, txtLinea, 0, 1, Me, 5)
        Buscarlineas()

    End Sub

    ''' <summary>
    ''' Takes the proposed id from ultimo_id for the linea table in the lannenexadministrativo
    ''' schema and locks txtID, so a new record's id is not typed by hand.
    ''' </summary>
    Private Sub MostrarID()
        txtID.Text = cnx.ultimo_id("linea", "lannenexadministrativo")
        txtID.Enabled = False
        txtLinea.Focus()
        MostrarBotones()
    End Sub

    Private Sub FormAltaLineas_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Articulo Then
            ' An Integer's string is never empty, so whenever Articulo is set the hand-off always
            ' runs. It passes 0 when no insert succeeded in this form instance.
            If ultimoID.ToString.Length > 0 Then
                FormAltaArticulos.IDLinea = ultimoID
            End If
        End If
    End Sub

End Class
