' Maintains records in the familia table (a name, a linked line id, a status flag and timestamps)
' through a form for inserting, editing, deactivating and reactivating them. The form opens in
' insert mode with the next id prefilled and locked. Typing an id and pressing Enter,
' double-clicking the grid or picking from the search dialog all go through BuscarFamilia, which
' loads the row, switches the toolbar to edit mode and sets the insertar and activo flags that the
' toolbar handlers read. Every successful write ends in Finalizar, which clears the form and
' reloads the line combo. When Articulo is set, closing the form hands the last inserted id to
' FormAltaArticulos.
Imports WindowsApplication1.ModuloVariablesGlobales

Public Class FormAltaFamilia
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' insertar is True once an existing row has been loaded, and limpiar resets it. activo mirrors
    ''' the loaded row's status column and decides whether TSEliminar deactivates or reactivates.
    ''' BusquedaLinea follows the CheckLinea box.
    ''' </summary>
    Dim insertar, BusquedaLinea, activo As Boolean
    ''' <summary>
    ''' When set, FormClosing copies ultimoID into FormAltaArticulos.IDFamilia, so the article form
    ''' receives the family created here.
    ''' </summary>
    Public Articulo As Boolean
    ''' <summary>
    ''' Holds the result of the insert in AltaFamilia. It stays 0, the Integer default, if no insert
    ''' succeeded while the form was open.
    ''' </summary>
    Dim ultimoID As Integer

    Private Sub FormAltaFamilia_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Without a successful insert, the value passed on is 0.
        If Articulo Then
            If ultimoID.ToString.Length > 0 Then
                FormAltaArticulos.IDFamilia = ultimoID
            End If
        End If

    End Sub

    Private Sub FormAltaFamilia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' limpiar runs before the combo is filled, so the cleared state does not wipe the freshly
        ' loaded line list.
        limpiar()
        cnx.LlenarCombo("select * from linea where status=1;", ComboLinea, "linea", "id_linea")
    End Sub
    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        Dim opc As MsgBoxResult
        Dim IsertaFamilia As Boolean
        ' RecorrerControles is called with True before saving and with False when clearing, so the
        ' flag selects the pass over the controls.
        funciones.RecorrerControles(Me, True)

        If validar Then 'si el string de validacion cambio a TRUE entonces se regresa al formulario para su correccion
            ' validar is reset here so that a later click starts with a clear flag instead of
            ' aborting again.
            validar = False
            Exit Sub
        End If

        ' insertar is True when the fields came from an existing row. AltaFamilia never writes
        ' txtID, so confirming the copy inserts the same name and line under whatever id the
        ' database assigns.
        If Not insertar Then
            opc = MsgBox("¿Desea guardar el registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
            If opc = MsgBoxResult.Ok Then
                IsertaFamilia = AltaFamilia()
            End If

        Else
            opc = MsgBox("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?", MsgBoxStyle.OkCancel, "Puro Pollo")
            If opc = MsgBoxResult.Ok Then
                IsertaFamilia = AltaFamilia()
            End If
        End If
        If IsertaFamilia Then
            Finalizar(sender, e)

        End If

    End Sub
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click

        Dim opc As MsgBoxResult
        funciones.RecorrerControles(Me, True)
        Dim UpdateFamilia As Boolean
        If validar Then 'si el string de validacion cambio a TRUE entonces se regresa al formulario para su correccion
            validar = False
            Exit Sub
        End If

        ' An empty txtID skips everything silently, and UpdateFamilia stays False.
        If txtID.Text.Length > 0 Then

            ' The row's existence is checked again just before updating, instead of relying on the
            ' earlier lookup.
            If cnx.devolverRegistro(Me.Name, "select * from familia where id_familia = '" & Escapar(txtID.Text) & "' ;") Then
                opc = MsgBox("¿Desea modificar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If opc = MsgBoxResult.Ok Then
                    UpdateFamilia = ActualizarFamilia()
                End If
            Else
                opc = MsgBox("El usuario que quiere actualizar no existe.", MsgBoxStyle.OkOnly, "Puro Pollo")
            End If
        End If

        If UpdateFamilia Then
            Finalizar(sender, e)
        End If

    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Dim opc As MsgBoxResult
        Dim DeleteFamilia As Boolean
        If txtID.Text.Length > 0 Then

            If cnx.devolverRegistro(Me.Name, "select * from familia where id_familia = '" & Escapar(txtID.Text) & "' ;") Then
                ' activo comes from the status column read by BuscarFamilia: 1 leads to
                ' BajaFamilia (status 0), anything else leads to ActivaFamilia (status 1). Rows
                ' are never deleted.
                If activo Then
                    opc = MsgBox("¿Desea dar de baja este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If opc = MsgBoxResult.Ok Then
                        DeleteFamilia = BajaFamilia()
                    End If
                Else
                    opc = MsgBox("¿Desea dar de alta este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If opc = MsgBoxResult.Ok Then
                        DeleteFamilia = ActivaFamilia()
                    End If
                End If

            Else
                opc = MsgBox("La familia que quiere dar de baja no existe.", MsgBoxStyle.OkOnly, "Puro Pollo")
            End If
        End If

        If DeleteFamilia Then
            Finalizar(sender, e)
        End If

    End Sub
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Exports the grid's contents, showing progress in the bar and the percentage label.
        funciones.GuardarExcel(ProgressBarFamilia, DataGridFamilia, lblPorcentaje, "", True, True)
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Function Escapar(texto As String) As String
        ' Doubles backslashes and single quotes so that the text stays inside the quoted SQL
        ' literals built below. For example, O'Brien becomes O''Brien.
        If texto Is Nothing Then Return ""
        Return texto.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Function AltaFamilia() As Boolean

        Try
            ' The True argument makes manipuladorDatos return the new row's id. That id is kept in
            ' ultimoID, logged to Bitacora and later passed on by FormClosing.
            ultimoID = cnx.manipuladorDatos(" insert into familia set  " & _
                                                      "familia = '" & Escapar(txtFamilia.Text) & "', " & _
                                                      " id_linea= '" & ComboLinea.SelectedValue & "', " & _
                                                      " actualizacion=now(), " & _
                                                      " fechaalta = now() " & _
                                                      " ;", True)
            cnx.Bitacora(ultimoID, "familia", "INSERT")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "AltaFamilia()")
            MsgBox("No se pudo dar de alta correctamente a la Familia", MsgBoxStyle.OkOnly, "Puro Pollo")
            Return False
        End Try
        Return True
    End Function

    Private Function BajaFamilia() As Boolean
        Try
            ' Sets only the status and timestamp. The name and line are left untouched.
            cnx.manipuladorDatos(" update familia set  " & _
                                                      "status = 0, " & _
                                                      " actualizacion=now() " & _
                                                      " where id_familia= '" & Escapar(txtID.Text) & "' ;", False)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "BajaFamilia()")
            MsgBox("No se pudo dar de baja correctamente a la Familia", MsgBoxStyle.OkOnly, "Puro Pollo")
            Return False
        End Try
        Return True
    End Function

    Private Function ActivaFamilia() As Boolean
        Try
            cnx.manipuladorDatos(" update familia set  " & _
                                                      "status = 1, " & _
                                                      " actualizacion=now() " & _
                                                      " where id_familia= '" & Escapar(txtID.Text) & "' ;", False)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "ActivaFamilia()")
            MsgBox("No se pudo activar correctamente a la Familia", MsgBoxStyle.OkOnly, "Puro Pollo")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Rewrites the name and line of the row whose id is in txtID, taking the values the user
    ''' currently sees.
    ''' </summary>
    Private Function ActualizarFamilia() As Boolean
        Try
            cnx.manipuladorDatos(" update familia set  " & _
                                                      "familia = '" & Escapar(txtFamilia.Text) & "', " & _
                                                      " id_linea= '" & ComboLinea.SelectedValue & "', " & _
                                                      " actualizacion=now() " & _
                                                      " where id_familia= '" & Escapar(txtID.Text) & "'" & _
                                                      " ;", False)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "ActualizarFamilia()")
            MsgBox("No se pudo modificar correctamente a la Familia", MsgBoxStyle.OkOnly, "Puro Pollo")
            Return False
        End Try
        Return True
    End Function

    Private Sub BuscarFamilia()
        Try
            Dim myreader As MySql.Data.MySqlClient.MySqlDataReader
            ' Columns are read by position: 1 is the name, 2 is the line id selected in
            ' ComboLinea, and 4 is the status. A change in the table's column order would break
            ' this mapping.
            myreader = cnx.consulta("select * from familia where id_familia='" & Escapar(txtID.Text) & "'")
            ' When no row matches, the form stays as it was, apart from closing the reader and
            ' connection.
            If myreader.HasRows Then

                myreader.Read()
                MostrarBotones(True)
                txtID.Enabled = False


                If myreader.GetValue(1) IsNot DBNull.Value Then
                    txtFamilia.Text = myreader.GetValue(1)
                End If

                If myreader.GetValue(2) IsNot DBNull.Value Then
                    ComboLinea.SelectedValue = myreader.GetValue(2)
                End If

                If myreader.GetValue(4) IsNot DBNull.Value Then
                    ' Status 1 shows image 0 and the text Desactivar. Any other value shows image
                    ' 1 and the text Activar, so the button always offers the opposite of the
                    ' current state.
                    If myreader.GetValue(4) = 1 Then
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
                        TSEliminar.Text = "Desactivar"
                        activo = True
                    Else
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images(1)
                        TSEliminar.Text = "Activar"
                        activo = False
                    End If
                End If
                insertar = True
            End If
            ' Closing the reader and disconnecting happens only on the success path. The catch
            ' block only logs and warns.
            myreader.Close()
            cnx.Desconectar()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "BuscarFamilia")
            MsgBox("No se pudo mostrar correctamente la familia", MsgBoxStyle.OkOnly, "Puro Pollo")

        End Try
    End Sub
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click

        ' The same button has two roles. If txtID is unlocked, it fetches the next id and clears
        ' the fields. If txtID is locked, it resets the whole form through Finalizar.
        If txtID.Enabled Then

            txtID.Text = cnx.ultimo_id("familia", "lannenexadministrativo")
            txtID.Enabled = False
            funciones.RecorrerControles(Me, False)
            insertar = False
        Else
            Finalizar(sender, e)
        End If

        '-----------ENABLE BOTON ACTIVAR
        MostrarBotones(False)
        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
        TSEliminar.Text = "Desactivar"
        activo = True
        '--------FIN BOTON ACTIVAR
    End Sub

    Private Sub Finalizar(sender As Object, e As EventArgs)
        ' limpiar unlocks txtID, so after any save, update or toggle the form waits for an id
        ' instead of prefilling the next one as Shown does.
        limpiar()
        FormAltaFamilia_Load(sender, e)
    End Sub

    Private Sub limpiar()
        ' AccessibleName is 0 only during the clearing pass and is set back to 1 afterwards. It is
        ' the one thing that differs for txtID and txtBuscar while RecorrerControles(Me, False)
        ' runs.
        txtID.AccessibleName = 0
        txtBuscar.AccessibleName = 0
        funciones.RecorrerControles(Me, False)
        txtID.AccessibleName = 1
        txtBuscar.AccessibleName = 1
        CheckLinea.Checked = False
        txtID.Enabled = True
        txtID.Focus()
        insertar = False
        MostrarBotones(False)
    End Sub

    Private Sub ComboCriterio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboCriterio.SelectedIndexChanged

    End Sub

    Private Sub txtID_KeyUp(sender As Object, e As KeyEventArgs) Handles txtID.KeyUp
        ' Enter performs a lookup only if an id has been typed. F1 opens the same search dialog as
        ' btnBuscar.
        If e.KeyCode = Keys.Enter And txtID.Text.Length > 0 Then
            BuscarFamilia()
        ElseIf e.KeyCode = Keys.F1 Then
            btnBuscar_Click(sender, e)
        End If

    End Sub

    Private Sub txtID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtID.KeyPress
        ' Filters keystrokes through SoloNumeros, because ids are numeric.
        funciones.SoloNumeros(e)
    End Sub

    Private Sub CheckLinea_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLinea.CheckedChanged
        If CheckLinea.Checked Then
            cnx.LlenarCombo("select * from linea where status=1;", ComboFiltrarLinea, "linea", "id_linea")
            BusquedaLinea = True
        Else
            ' A SelectedIndex of -1 leaves the filter combo with no selection when filtering is
            ' turned off.
            ComboFiltrarLinea.SelectedIndex = -1
            BusquedaLinea = False

        End If
    End Sub
    Private Sub ComboFiltrarLinea_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboFiltrarLinea.SelectedIndexChanged
        If CheckLinea.Checked And BusquedaLinea Then

        End If

    End Sub
    Private Sub txtBuscar_KeyUp(sender As Object, e As KeyEventArgs) Handles txtBuscar.KeyUp

    End Sub
    Private Sub DataGridFamilia_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridFamilia.CellDoubleClick
        ' Column 0 of the grid holds the id, and an empty cell is ignored.
        If DataGridFamilia.CurrentRow IsNot Nothing AndAlso DataGridFamilia.Item(0, DataGridFamilia.CurrentRow.Index).Value.ToString <> "" Then
            txtID.Text = DataGridFamilia.Item(0, DataGridFamilia.CurrentRow.Index).Value.ToString()
            BuscarFamilia()
        End If

    End Sub
    Private Sub FormAltaFamilia_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Permissions are applied before the next id is prefilled and the toolbar is set to insert
        ' mode.
        perfil.PermisosVentana(Me)
        MostrarID()
        MostrarBotones(False)
        funciones.BuscaTextoCombo(ComboCriterio, "FAMILIA")
    End Sub

    Private Sub MostrarID()
        txtID.Text = cnx.ultimo_id("familia", "lannenexadministrativo")
        txtID.Enabled = False
        txtFamilia.Focus()
    End Sub
    ''' <summary>
    ''' True shows Guardar and Eliminar for an existing row and hides Insertar. False shows only
    ''' Insertar.
    ''' </summary>
    Private Sub MostrarBotones(Optional Mostrar As Boolean = False)
        TSEliminar.Visible = Mostrar
        TSGuardar.Visible = Mostrar
        TSInsertar.Visible = Not Mostrar

    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' The inner join lists only families whose id_linea matches a row in linea. BuscarFamilia
        ' runs afterwards on whatever id is now in txtID, so if nothing was picked, the lookup
        ' uses the previous value.
        ClassBusquedas.MuestraInventario(cnx.DataTable("select " & _
                                                       "id_familia as id, " & _
                                                       "familia, " & _
                                                       "linea," & _
                                                       "f.fechaalta as fecha " & _
                                                       " from familia f inner join linea l on (f.id_linea = l.id_linea);"), txtID, txtFamilia, 0, 1, Me, 5)
        BuscarFamilia()
    End Sub
End Class
