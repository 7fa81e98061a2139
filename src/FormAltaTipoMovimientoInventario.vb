' Windows Forms screen for creating, editing, deactivating and reactivating rows of the
' tipomovimientoinventario table. A record is loaded by pressing Enter in txtID, by
' double-clicking the grid or through the F1 search dialog. Loading sets the insertar and activo
' flags and switches the toolbar into edit mode. Each toolbar action asks for confirmation, then
' calls Alta, Modificar, Baja or Activa, each of which writes the row and then calls cnx.Bitacora.
' A True result runs finalizar, which resets the form. Configura has to run before the filter box
' works, because TablaParaBuscar stays Nothing until then.
Imports MySql.Data.MySqlClient
Public Class FormAltaTipoMovimientoInventario

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' True only after BuscarTipoMovimientoInventario has loaded an existing row; Limpiar and
    ''' btnNuevo reset it to False.
    ''' </summary>
    Dim insertar As Boolean
    ''' <summary>
    ''' Mirrors the loaded row's status column and decides whether TSEliminar deactivates or
    ''' reactivates.
    ''' </summary>
    Dim activo As Boolean
    Dim TablaParaBuscar As DataTable = Nothing

    ''' <summary>
    ''' Also runs from finalizar to put the combo back to its first entry, so the combo needs at
    ''' least one item.
    ''' </summary>
    Private Sub FormAltaTipoMovimientoInventario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Limpiar()
        ComboMovimiento.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Keeps the table for later criterion searches, has ClassBusquedas fill the criterion combo
    ''' from it, and binds the same table to the grid.
    ''' </summary>
    Sub Configura(ByVal dt As DataTable, ByVal iCol As Integer, ByVal iText As Integer)

        TablaParaBuscar = dt
        ClassBusquedas.CargarCriteriosDeBusqueda(TablaParaBuscar, comboCriterio)
        DataGridTipoMovimiento.DataSource = dt


    End Sub

    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        ' After this call the global validar flag is checked; when it is set, nothing is saved and
        ' the flag is cleared so the next click starts fresh.
        funciones.RecorrerControles(Me, True)

        Dim resultado As MsgBoxResult
        Dim resultado1 As Boolean

        If Not (ModuloVariablesGlobales.validar) Then

            ' When insertar is True a stored record is on screen, so Alta inserts a new row with a
            ' new id using the same field values.
            If insertar Then
                resultado = MsgBox("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If resultado = MsgBoxResult.Ok Then
                    resultado1 = Alta()
                End If
            Else
                resultado = MsgBox("¿Desea guardar el registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If resultado = MsgBoxResult.Ok Then
                    resultado1 = Alta()
                End If
            End If
            ' resultado1 stays False when the user cancels or the write fails, so the form keeps
            ' its contents.
            If resultado1 Then
                finalizar(sender, e)
            End If
        Else
            ModuloVariablesGlobales.validar = False
        End If


    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click

        Dim resultado As MsgBoxResult
        Dim res As Boolean
        Dim resultado1 As Boolean
        ' With an empty txtID nothing happens. When the id is not found, the user is offered an
        ' insert instead of an update.
        If txtID.Text.Length > 0 Then
            res = cnx.devolverRegistro(Me.Name, "select * from tipomovimientoinventario where id_tipomovimientoinventario= '" & MySqlHelper.EscapeString(Me.txtID.Text) & "' ;")

            If res Then
                resultado = MsgBox("¿Desea modificar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If resultado = MsgBoxResult.Ok Then
                    resultado1 = Modificar()
                End If
            Else
                resultado = MsgBox("La UNIDAD que quiere actualizar no existe, ¿Desea Guardarla?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If resultado = MsgBoxResult.Ok Then
                    resultado1 = Alta()
                End If
            End If
        End If

        If resultado1 Then
            finalizar(sender, e)
        End If


    End Sub

    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click

        Dim resultado As MsgBoxResult
        Dim res As Boolean
        Dim resultado1 As Boolean

        If txtID.Text.Length > 0 Then

            res = cnx.devolverRegistro(Me.Name, "select * from tipomovimientoinventario where id_tipomovimientoinventario = '" & MySqlHelper.EscapeString(Me.txtID.Text) & "' ;")
            If res Then
                ' The direction depends on activo, which comes from the loaded status column.
                If activo Then
                    ' Deactivation is refused while any inventariomovimiento row with status=1
                    ' references this type. Reactivation is not checked.
                    Dim existeMov As Boolean = cnx.devolverRegistro(Name, "select * from inventariomovimiento where id_tipomovimientoinventario = '" & MySqlHelper.EscapeString(txtID.Text) & "' and status=1")
                    If existeMov Then
                        MsgBox("El tipo de movimiento de inventario no puede ser dado de baja, existen movimientos que pertecen a el.", , "Puro Pollo")
                        Exit Sub
                    End If
                    resultado = MsgBox("¿Desea dar de baja este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If resultado = MsgBoxResult.Ok Then
                        resultado1 = Baja()
                    End If
                Else
                    resultado = MsgBox("¿Desea ACTIVAR este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If resultado = MsgBoxResult.Ok Then
                        resultado1 = Activa()
                    End If

                End If

            Else
                MsgBox("El TIPO DE INVENTARIO que quiere dar de baja no existe.", , "Puro Pollo")

            End If

            If resultado1 Then
                finalizar(sender, e)
            End If
        End If
    End Sub

    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        ' Exports the grid's current contents, using the progress bar and label to report
        ' progress.
        funciones.GuardarExcel(Me.ProgressBarTipoMov, DataGridTipoMovimiento, lblPorcentaje, "", True, True)
    End Sub

    ''' <summary>
    ''' Builds the insert from the description, the combo and the checkbox, then logs it under the
    ''' key returned by the insert.
    ''' </summary>
    Private Function Alta() As Boolean
        Dim Clave As Integer

        Try
            Dim traspaso As Integer
            ' The traspaso column is stored as 1 or 0, following the checkbox.
            If CheckTraspaso.Checked Then
                traspaso = 1
            Else
                traspaso = 0
            End If
            ' tipooperacion is the combo position plus one, so the first entry (index 0) is stored
            ' as 1. BuscarTipoMovimientoInventario subtracts one when it reads the value back.
            Clave = ComboMovimiento.SelectedIndex + 1


            ' Clave is overwritten with the return value of manipuladorDatos, requested with True.
            ' That value, not the operation code, is what Bitacora receives.
            Clave = cnx.manipuladorDatos(" insert into tipomovimientoinventario set " &
                                  " tipo = '" & MySqlHelper.EscapeString(Me.txtMovimiento.Text) & "', " &
                                  " actualizacion = now(), " &
                                   " status = 1, " &
                                   " fechaalta = now(), " &
                                   " tipooperacion = '" & Clave & "', " &
                                   " traspaso = " & traspaso & " ; ", True)
            cnx.Bitacora(Clave, "tipomovimientoinventario", "INSERT")

        Catch ex As MySql.Data.MySqlClient.MySqlException

            cnx.Log(ex.Message(), Me.Name, "Alta()")
            MsgBox("No se pudo dar de alta correctamente el tipo de Movimiento", , "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    Private Function Baja() As Boolean

        Try
            ' The row is kept and only marked with status 0 and a fresh actualizacion.
            cnx.manipuladorDatos(" update tipomovimientoinventario set " &
                                  " status = 0, actualizacion = now() " &
                                " where id_tipomovimientoinventario='" & MySqlHelper.EscapeString(Me.txtID.Text) & "'; ", False)
            cnx.Bitacora(txtID.Text, "tipomovimientoinventario", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException

            cnx.Log(ex.Message(), Me.Name, "Baja()")
            MsgBox("No se pudo dar de baja correctamente el tipo de Movimiento", , "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    Private Function Activa() As Boolean

        Try
            ' Sets status back to 1, the reverse of Baja.
            cnx.manipuladorDatos(" update tipomovimientoinventario set " &
                                  " status = 1, actualizacion = now() " &
                                " where id_tipomovimientoinventario='" & MySqlHelper.EscapeString(Me.txtID.Text) & "'; ", False)
            cnx.Bitacora(txtID.Text, "TIPOMOVIMIENTOINVENTARIO", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException

            cnx.Log(ex.Message(), Me.Name, "Activa()")
            MsgBox("No se pudo activar correctamente el tipo de Movimiento", , "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Rewrites tipo, tipooperacion and traspaso. status and fechaalta keep their stored values.
    ''' </summary>
    Private Function Modificar() As Boolean
        Dim Clave As Integer = ComboMovimiento.SelectedIndex + 1

        Try
            Dim traspaso As Integer
            If CheckTraspaso.Checked Then
                traspaso = 1
            Else
                traspaso = 0
            End If
            Clave = ComboMovimiento.SelectedIndex + 1

            cnx.manipuladorDatos(" update tipomovimientoinventario set " &
                                  " tipo = '" & MySqlHelper.EscapeString(Me.txtMovimiento.Text) & "', " &
                                  " actualizacion = now(), " &
                                  " tipooperacion = '" & Clave & "', " &
                                  " traspaso = " & traspaso & "  where id_tipomovimientoinventario='" & MySqlHelper.EscapeString(Me.txtID.Text) & "'; ", False)
            cnx.Bitacora(txtID.Text, "TIPOMOVIMIENTOINVENTARIO", "UPDATE")

        Catch ex As MySql.Data.MySqlClient.MySqlException

            cnx.Log(ex.Message(), Me.Name, "Modificar()")
            MsgBox("No se pudo modificar correctamente el tipo de Movimiento", , "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Reads columns by position: 1 tipo, 3 status, 5 tipooperacion, 6 traspaso. Null values leave
    ''' the matching control as it was. When no row is found, the form is left unchanged, but the
    ''' reader is still closed and the connection released.
    ''' </summary>
    Private Sub BuscarTipoMovimientoInventario()
        Dim QRY As MySqlDataReader

        'consulta el nombre del TipoMovimiento perteneciente a la Id 
        QRY = cnx.consulta("select * from tipomovimientoinventario where id_tipomovimientoinventario='" & MySqlHelper.EscapeString(txtID.Text) & "'")
        If QRY.HasRows Then

            QRY.Read()
            insertar = True

            ' The id box is locked once a record is loaded; btnNuevo or finalizar unlocks it
            ' again.
            Me.txtID.Enabled = False

            If (Not QRY.GetValue(1) Is DBNull.Value) Then
                Me.txtMovimiento.Text = QRY.GetValue(1)
            End If

            If (Not QRY.GetValue(3) Is DBNull.Value) Then
                ' Image 0 with the text "Desactivar" marks an active row, and image 1 with
                ' "Activar" marks an inactive one. Limpiar and btnNuevo use the same pair for
                ' their defaults.
                If QRY.GetValue(3) = 1 Then
                    Me.TSEliminar.Image = My.Forms.FormAltaSucursales.ImageList.Images(0)
                    Me.TSEliminar.Text = "Desactivar"
                    Me.activo = True
                Else
                    Me.TSEliminar.Image = My.Forms.FormAltaSucursales.ImageList.Images(1)
                    Me.TSEliminar.Text = "Activar"
                    Me.activo = False

                End If
            End If

            If (Not QRY.GetValue(5) Is DBNull.Value) Then
                ' Reverses the +1 applied when saving: a stored 2 selects index 1.
                Me.ComboMovimiento.SelectedIndex = QRY.GetValue(5) - 1
            End If

            If (Not QRY.GetValue(6) Is DBNull.Value) Then
                If QRY.GetValue(6) = 1 Then
                    Me.CheckTraspaso.Checked = True
                Else
                    Me.CheckTraspaso.Checked = False
                End If
            End If
            MostrarBotones(True)
        End If
        ' The reader is closed before the disconnect.
        QRY.Close()
        cnx.Desconectar()
    End Sub



    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' With no record loaded (txtID enabled), the next id is reserved and the form is cleared. With
    ''' a record loaded, finalizar resets the form instead, which leaves txtID empty and enabled.
    ''' </summary>
    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        If txtID.Enabled Then
            MostrarID()
            funciones.RecorrerControles(Me, False)
            insertar = False
            Me.TSEliminar.Image = My.Forms.FormAltaSucursales.ImageList.Images(0)
            Me.TSEliminar.Text = "Desactivar"
            Me.activo = True
        Else
            finalizar(sender, e)
        End If
        Me.CheckTraspaso.Checked = False
        MostrarBotones(False)
    End Sub

    ''' <summary>
    ''' Public, and the common exit after every successful write: it clears the controls, then
    ''' reruns the load handler to reset the combo.
    ''' </summary>
    Public Sub finalizar(ByVal sender As Object, ByVal e As System.EventArgs)

        Limpiar()
        FormAltaTipoMovimientoInventario_Load(sender, e)
    End Sub

    Private Sub Limpiar()
        ' AccessibleName is 0 for these two boxes only while RecorrerControles runs, and is set
        ' back to 1 right after.
        txtID.AccessibleName = 0
        Me.txtBuscar.AccessibleName = 0
        funciones.RecorrerControles(Me, False)
        txtID.AccessibleName = 1
        Me.txtBuscar.AccessibleName = 1
        txtID.Enabled = True
        txtID.Focus()
        Me.insertar = False
        Me.TSEliminar.Image = My.Forms.FormAltaSucursales.ImageList.Images(0)
        Me.TSEliminar.Text = "Desactivar"
        Me.activo = True
        Me.CheckTraspaso.Checked = False
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub txtId_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyUp
        ' Enter loads the typed id only when the box is not empty. F1 opens the same search dialog
        ' as btnBuscar.
        If e.KeyCode = Keys.Enter And txtID.Text.Length > 0 Then
            BuscarTipoMovimientoInventario()
        ElseIf e.KeyCode = Keys.F1 Then
            btnBuscar_Click(sender, e)
        End If

    End Sub

    Private Sub DataGridTipoMovimiento_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridTipoMovimiento.CellDoubleClick
        ' Column 0 of the grid holds the id. Rows whose id cell is empty are ignored.
        If DataGridTipoMovimiento.CurrentRow IsNot Nothing AndAlso DataGridTipoMovimiento.Item(0, Me.DataGridTipoMovimiento.CurrentRow.Index).Value.ToString <> "" Then
            txtID.Text = DataGridTipoMovimiento.Item(0, Me.DataGridTipoMovimiento.CurrentRow.Index).Value.ToString
            BuscarTipoMovimientoInventario()
        End If

    End Sub


    Private Sub comboCriterio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboCriterio.SelectedIndexChanged

    End Sub

    Private Sub txtBuscar_KeyUp(sender As Object, e As KeyEventArgs) Handles txtBuscar.KeyUp

    End Sub

    Private Sub btnBuscarCriterio_Click(sender As Object, e As EventArgs) Handles btnBuscarCriterio.Click
        ' Buscar returns an empty string on success; any other text is shown as an error.
        Dim mensaje As String = ClassBusquedas.Buscar(Me.comboCriterio, Me.cbBool, TablaParaBuscar, Me.txtBuscar.Text, Me.dtpFecha, Me.DataGridTipoMovimiento, "")
        If Not (mensaje = "") Then
            MessageBox.Show(mensaje, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        ' The filter runs again on every keystroke in the search box.
        Me.btnBuscarCriterio.PerformClick()
    End Sub

    Private Sub comboCriterio_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles comboCriterio.SelectionChangeCommitted
        btnBuscarCriterio.PerformClick()
    End Sub

    ''' <summary>
    ''' Permissions are applied first, then the form starts in insert mode with the next id already
    ''' filled in, and "TIPO" is selected as the search criterion.
    ''' </summary>
    Private Sub FormAltaTipoMovimientoInventario_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
        MostrarBotones(False)
        MostrarID()
        funciones.BuscaTextoCombo(Me.comboCriterio, "TIPO")
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' The picker gets three columns (num, tipo, fecha) and writes its choice into txtID and
        ' txtMovimiento. A full load follows only when an id came back.
        ClassBusquedas.MuestraInventario(cnx.DataTable("select id_tipomovimientoinventario as num,tipo,fechaalta as fecha from tipomovimientoinventario;"), txtID, txtMovimiento, 0, 1, Me, 5)
        If txtID.Text.Length > 0 Then BuscarTipoMovimientoInventario()
    End Sub
    ''' <summary>
    ''' Insert and edit are exclusive: TSInsertar is visible only outside edit mode, and TSGuardar
    ''' and TSEliminar only inside it.
    ''' </summary>
    Private Sub MostrarBotones(Optional Mostrar As Boolean = False)
        Me.TSInsertar.Visible = Not Mostrar
        Me.TSEliminar.Visible = Mostrar
        Me.TSGuardar.Visible = Mostrar
    End Sub

    Private Sub MostrarID()
        ' The box is disabled so the suggested id cannot be typed over, and focus moves to the
        ' description.
        txtID.Text = cnx.ultimo_id("tipomovimientoinventario", "lannenexadministrativo")
        txtID.Enabled = False
        txtMovimiento.Focus()
    End Sub
End Class
