' Maintains the tipoplazocompra catalog of purchase term types: it creates, edits, deactivates and
' reactivates rows, and a deactivated row keeps its data with status 0. When the form is shown it
' applies the profile's permissions, fills the ID box through cnx.ultimo_id and locks it. A record
' is loaded by a grid double-click, by Enter in the ID box, or through the search dialog (F1 or
' the search button). Loading fills the fields, sets the insertar and activo flags and switches
' the toolbar from Insertar to Guardar and Eliminar. Every successful action ends in finalizar,
' which clears the flags and the fields so the next operation starts fresh.
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient


Public Class FormAltaTipoPlazoCompra
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles

    ''' <summary>
    ''' True only after BuscarTipoPlazoCompra has loaded an existing row; it changes the question
    ''' TSInsertar asks, and limpiar or the new button reset it to False.
    ''' </summary>
    Dim insertar As Boolean
    ''' <summary>
    ''' Mirrors the loaded row's status (1 gives True) and defaults to True; it decides whether
    ''' Eliminar deactivates or reactivates, and which status Modificar writes back.
    ''' </summary>
    Dim activo As Boolean

    Private Sub FormAltaTipoPlazoCompra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        limpiar()

    End Sub
    Dim TablaParaBuscar As DataTable = Nothing
    ''' <summary>
    ''' Keeps the table for searching, fills ComboCriterio from its columns and shows it in the
    ''' grid.
    ''' </summary>
    Public Sub Configura(ByVal dt As DataTable, ByVal iCol As Integer, ByVal iText As Integer)
        TablaParaBuscar = dt
        'Cargar las columnas de la tabla 
        ClassBusquedas.CargarCriteriosDeBusqueda(TablaParaBuscar, Me.ComboCriterio)
        DataGridPlazoCompra.DataSource = dt

    End Sub
    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        funciones.RecorrerControles(Me, True)

        ' The global validar flag is read after the RecorrerControles pass; when it is True the
        ' save is abandoned, and the flag is reset so the next click starts clear.
        If ModuloVariablesGlobales.validar = True Then
            ModuloVariablesGlobales.validar = False
            Exit Sub
        End If

        Dim respuesta As MsgBoxResult
        Dim exito As Boolean

        ' Alta always inserts a new row without an ID, so confirming while a loaded record is
        ' shown produces a copy under a new key; both branches end in the same insert.
        If insertar Then
            respuesta = MsgBox("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?", MsgBoxStyle.OkCancel, "Puro Pollo")
            If respuesta = MsgBoxResult.Ok Then
                exito = Alta()
            End If
        Else
            respuesta = MsgBox("¿Desea guardar el registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
            If respuesta = MsgBoxResult.Ok Then
                exito = Alta()
            End If
        End If

        ' exito stays False when the user cancels or the insert fails, so the typed data remains
        ' on screen.
        If exito Then
            finalizar(sender, e)
        End If
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        funciones.GuardarExcel(ProgressBarTipoPlazo, DataGridPlazoCompra, lblPorcentaje, "", True, True)
    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        funciones.RecorrerControles(Me, True)

        If ModuloVariablesGlobales.validar = True Then
            ModuloVariablesGlobales.validar = False

            Exit Sub
        End If

        Dim exito As Boolean

        ' An empty ID does nothing; otherwise the row's existence is checked in the database again
        ' right before updating.
        If txtID.Text.Length > 0 Then
            Dim respuesta As MsgBoxResult
            Dim uCargoExisteRegistro As Boolean = cnx.devolverRegistro(Me.Name, "select * " & _
                                                                       "from tipoplazocompra " & _
                                                                       "where id_tipoplazocompra= " & IdComoLiteral() & " ;")
            If uCargoExisteRegistro Then
                respuesta = MsgBox("¿Desea modificar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")

                If respuesta = MsgBoxResult.Ok Then
                    exito = Modificar()
                End If
            Else
                respuesta = MsgBox("El tipo de plazo que quiere actualizar no existe.", MsgBoxStyle.OkCancel, "Puro Pollo")
            End If
        End If
        If exito Then
            finalizar(sender, e)
        End If
    End Sub

    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
        Dim exito As Boolean

        If txtID.Text.Length > 0 Then
            Dim respuesta As MsgBoxResult
            Dim uCargoExisteRegistro As Boolean = cnx.devolverRegistro(Me.Name, "select * from tipoplazocompra where id_tipoplazocompra = " & _
                                                                       IdComoLiteral() & " ;")
            If uCargoExisteRegistro = True Then
                ' An active row is only deactivated if no compra with status=1 still points at it;
                ' an inactive row skips this check and goes to Activar.
                If activo Then 'Si se va a inactivar comprobemos que no este en uso
                    Dim valor As Boolean = cnx.devolverRegistro(Me.Name, "select * from compra where " & _
                                                         "id_tipoplazocompra= '" & MySqlHelper.EscapeString(txtID.Text) & "' and status=1")
                    If valor Then
                        MsgBox("El Plazo de compra no puede ser dado de baja, ya que existen compras que pertenecen a el.", _
                               MsgBoxStyle.OkOnly, "Puro Pollo")
                    Else
                        respuesta = MsgBox("¿Desea dar de baja este registro?", MsgBoxStyle.OkCancel, _
                                       "Puro Pollo")
                        If respuesta = MsgBoxResult.Ok Then
                            exito = Baja()
                        End If
                    End If
                Else
                    respuesta = MsgBox("¿Desea dar de baja este registro?", MsgBoxStyle.OkCancel, _
                                   "Puro Pollo")
                    If respuesta = MsgBoxResult.Ok Then
                        exito = Activar()
                    End If
                End If

            Else
                MsgBox("El TIPO DE INVENTARIO que quiere dar de baja no existe.", MsgBoxStyle.OkOnly, "Puro Pollo")
            End If

            If exito Then
                finalizar(sender, e)
            End If
        End If
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Function Alta() As Boolean
        Try

            ' The insert sets status=1 and stamps both actualizacion and fechaalta with now(); the
            ' integer returned by manipuladorDatos (called with True) is what Bitacora records.
            Dim insertar As Integer = cnx.manipuladorDatos(" insert into tipoplazocompra set " & _
                                                            " cantidad = '" & NumericPlazo.Value & "', " & _
                                                            " plazo = '" & MySqlHelper.EscapeString(txtPlazo.Text) & "', " & _
                                                            " actualizacion = now(), " & _
                                                            " status = 1, " & _
                                                            " fechaalta = now(); ", True)
            cnx.Bitacora(insertar, "tipoplazocompra", "INSERT")

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Alta()")
            MsgBox("No se pudo dar de alta correctamente el Tipo de Compra", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    Private Function Baja() As Boolean
        Try
            ' This is a soft delete: the row stays, and only status becomes 0 and actualizacion is
            ' refreshed.
            cnx.manipuladorDatos(" update tipoplazocompra set " & _
                                 " actualizacion = now(), " & _
                                 " status = 0 where id_tipoplazocompra=" & IdComoLiteral() & "; ", False)
            ' The log entry uses CInt of the ID text, so it expects the numeric ID that the
            ' existence check already matched.
            cnx.Bitacora(CInt(txtID.Text), "TIPOPLAZOCOMPRA", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Baja()")
            MsgBox("No se pudo dar de baja correctamente el tipo de Compra", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    Private Function Activar() As Boolean
        Try
            cnx.manipuladorDatos(" update tipoplazocompra set " & _
                                 " actualizacion = now(), " & _
                                 " status = 1  where id_tipoplazocompra=" & IdComoLiteral() & ";", False)
            cnx.Bitacora(CInt(txtID.Text), "TIPOPLAZOCOMPRA", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Activar()")
            MsgBox("No se pudo activar correctamente el tipo de Compra", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    Private Function Modificar() As Boolean
        Try
            ' Cantidad and plazo are overwritten from the form, and status is rewritten from
            ' activo, so editing keeps the row's current active state.
            cnx.manipuladorDatos(" update tipoplazocompra set " & _
                                 " cantidad = '" & NumericPlazo.Value & "', " & _
                                 " plazo = '" & MySqlHelper.EscapeString(txtPlazo.Text) & "', " & _
                                 " actualizacion = now(), " & _
                                 " status = " & If(activo, 1, 0) & " where id_tipoplazocompra=" & IdComoLiteral() & "; ", False)
            cnx.Bitacora(CInt(txtID.Text), "TIPOPLAZOCOMPRA", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Modificar()")
            MsgBox("No se pudo actualizar correctamente el Tipo de compra", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    Private Sub BuscarTipoPlazoCompra()
        Try
            ' Columns are read by position (1 into NumericPlazo, 2 into txtPlazo, 4 as status), so
            ' this depends on the table's column order; an ID that is not numeric becomes NULL and
            ' returns no rows.
            Dim leer As MySqlDataReader = cnx.consulta("select * from tipoplazocompra " & _
                                                       "where id_tipoplazocompra=" & IdComoLiteral() & "")
            If leer.HasRows Then
                leer.Read()
                ' Loading a row locks the ID and shows Guardar and Eliminar in place of Insertar.
                insertar = True
                txtID.Enabled = False
                MostrarBotones(True)

                ' A NULL column leaves whatever value the control already held.
                If Not leer.GetValue(1) Is DBNull.Value Then NumericPlazo.Value = leer.GetValue(1)
                If Not leer.GetValue(2) Is DBNull.Value Then txtPlazo.Text = leer.GetValue(2)

                ' Status 1 shows a Desactivar button with image 0; any other non-null value shows
                ' Activar with image 1.
                If Not leer.GetValue(4) Is DBNull.Value Then
                    If leer.GetValue(4) = 1 Then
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
            leer.Close()
            cnx.Desconectar()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "BuscarTipoCancelacion()")
            MsgBox("No cargo correctamente el Tipo de Plazo de compra", MsgBoxStyle.OkOnly, "Puro Pollo")
        End Try
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        ' An enabled ID box means the form is in its cleared state, so a fresh ID is shown and the
        ' defaults are reset; a locked box means a record is loaded, and the form is cleared
        ' instead.
        If txtID.Enabled Then
            MostrarID()
            TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
            TSEliminar.Text = "Desactivar"
            activo = True

            funciones.RecorrerControles(Me, False)
            insertar = False
        Else
            limpiar()
        End If
        ' Either way the form ends in new-record mode, with only Insertar visible.
        MostrarBotones(False)
    End Sub

    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    Private Sub finalizar(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Load calls limpiar again, and the buttons and ID are then reset to the same state the
        ' form has when first shown.
        limpiar()
        FormAltaTipoPlazoCompra_Load(sender, e)
        MostrarBotones()
        MostrarID()
    End Sub

    Private Sub limpiar()
        ' During the RecorrerControles pass, txtID and txtBuscar have AccessibleName 0, and
        ' afterwards they are set back to 1.
        txtID.AccessibleName = 0
        txtBuscar.AccessibleName = 0
        funciones.RecorrerControles(Me, False)
        txtID.AccessibleName = 1
        txtBuscar.AccessibleName = 1


        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
        TSEliminar.Text = "Desactivar"
        activo = True

        txtID.Enabled = True
        txtID.Focus()

        insertar = False

        NumericPlazo.Value = 0
    End Sub

    Private Sub DataGridPlazoCompra_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridPlazoCompra.CellContentDoubleClick

        ' Column 0 of the grid holds the ID; an empty cell there loads nothing.
        If DataGridPlazoCompra.Item(0, DataGridPlazoCompra.CurrentRow.Index).Value.ToString <> "" Then

            txtID.Text = DataGridPlazoCompra.Item(0, DataGridPlazoCompra.CurrentRow.Index).Value.ToString

            BuscarTipoPlazoCompra()
        End If
    End Sub
    Private Sub txtID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyUp

        ' Enter loads the typed ID only when the box is not empty; F1 opens the search dialog.
        If e.KeyCode = Keys.Enter And txtID.Text.Length > 0 Then
            BuscarTipoPlazoCompra()
        ElseIf e.KeyCode = Keys.F1 Then
            btnBuscarCliente_Click(sender, e)
        End If
    End Sub
    Private Sub FormAltaTipoPlazoCompra_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Permissions are applied first, then the form opens in new-record mode with a fresh ID.
        perfil.PermisosVentana(Me)
        MostrarID()
        MostrarBotones()

    End Sub

    Private Sub MostrarID()
        ' The ID box is filled from cnx.ultimo_id for this table and locked, and focus moves to
        ' the plazo text.
        txtID.Text = cnx.ultimo_id("tipoplazocompra", "lannenexadministrativo")
        txtID.Enabled = False

        txtPlazo.Focus()
    End Sub

    ''' <summary>
    ''' Turns txtID into a number for the SQL text, using the invariant culture; leading and
    ''' trailing spaces and a sign are accepted. For example " 0042 " gives "42" and "-7" gives
    ''' "-7", while "12a" or an empty box gives "NULL", so "id = NULL" matches no row.
    ''' </summary>
    Private Function IdComoLiteral() As String
        Dim id As Long
        If Long.TryParse(txtID.Text, System.Globalization.NumberStyles.Integer, _
                         System.Globalization.CultureInfo.InvariantCulture, id) Then
            Return id.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

    ''' <summary>
    ''' Called with no argument it means new-record mode (only Insertar visible); called with True
    ''' it means a loaded record (Guardar and Eliminar visible).
    ''' </summary>
    Private Sub MostrarBotones(Optional Mostrar As Boolean = False)
        TSEliminar.Visible = Mostrar
        TSGuardar.Visible = Mostrar
        TSInsertar.Visible = Not Mostrar
    End Sub

    Private Sub btnBuscarCliente_Click(sender As Object, e As EventArgs) Handles btnBuscarCliente.Click
        ' The search lists only active rows (status=1), showing id, plazo, cantidad and fechaalta
        ' as num, plazo, dias and fecha; if an ID is in the box afterwards, that record is loaded.
        ClassBusquedas.MuestraInventario(cnx.DataTable("select id_tipoplazocompra as num, plazo, cantidad as dias,fechaalta as fecha  from tipoplazocompra where status=1;"), txtID, txtPlazo, 0, 1, Me, 5)
        If txtID.Text.Length() > 0 Then
            BuscarTipoPlazoCompra()
        End If
    End Sub
End Class
