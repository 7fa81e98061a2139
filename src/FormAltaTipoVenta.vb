' Maintains rows of the tipoventa table from this form. The user types or searches for an ID,
' BuscarTipoVenta loads that row into the text boxes, and the toolbar buttons insert, update,
' deactivate or reactivate it through cnx, with each write logged by cnx.Bitacora. Two fields
' carry state between these steps: insertar records that an existing row was loaded, and activo
' mirrors that row's status column. MostrarBotones switches the toolbar between insert mode and
' edit mode, and every successful write ends in finalizar, which resets the form through Limpiar.
Imports MySql.Data.MySqlClient
Public Class FormAltaTipoVenta

#Region "Variables"
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' Becomes True when BuscarTipoVenta finds a row and goes back to False in Limpiar and
    ''' btnNuevo; TSInsertar reads it to choose which confirmation to show.
    ''' </summary>
    Dim insertar As Boolean
    ''' <summary>
    ''' True when the loaded row has status 1, and also for a new record; decides whether TSEliminar
    ''' calls Baja or Activa and which status Modificar writes.
    ''' </summary>
    Dim activo As Boolean
    Dim TablaParaBuscar As DataTable = Nothing
#End Region
#Region "Ambientacion"

    Private Sub FormAltaTipoVenta_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Exports the grid contents, using the progress bar and the percentage label to show
        ' progress while it runs.
        funciones.GuardarExcel(ProgressBarTipoVenta, DataGridTipoVenta, lblPorcentaje, "", True, True)
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Dim BajaOk As Boolean
        If txtID.Text.Length > 0 Then
            ' Checks again that the ID exists in the database before acting, because txtID can
            ' hold an ID that was never loaded.
            Dim existe As Boolean = cnx.devolverRegistro(Me.Name, "select * from tipoventa where id_tipoventa = '" & MySqlHelper.EscapeString(txtID.Text) & "' ;")
            If existe Then
                If activo Then
                    ' An active row can only be deactivated when no venta row with status 1 still
                    ' refers to this ID; only after that check does Baja get offered.
                    Dim tiene_ventas As Boolean = cnx.devolverRegistro(Me.Name, "select * from venta where id_tipoventa = '" & MySqlHelper.EscapeString(Me.txtID.Text) & "' and status=1")
                    If tiene_ventas Then
                        MsgBox("El tipo de venta no puede ser dado de baja, ya que existen ventas que pertenecen a ella.", MsgBoxStyle.OkOnly, "Puro Pollo")
                    Else
                        Dim respuesta As MsgBoxResult = MsgBox("¿Desea dar de baja este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                        If respuesta = vbOK Then
                            BajaOk = Baja()
                        End If
                    End If
                Else
                    ' For an inactive row, confirming calls Activa, which sets status back to 1.
                    Dim respuesta As MsgBoxResult = MsgBox("¿Desea dar de baja este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If respuesta = vbOK Then
                        BajaOk = Activa()
                    End If
                End If
            Else
                MsgBox("El TIPO DE VENTA que quiere dar de baja no existe.", MsgBoxStyle.OkOnly, "Puro Pollo")
            End If
        End If
        ' BajaOk stays False on cancel, on refusal or when the ID is missing, so the form only
        ' resets after a successful write.
        If BajaOk Then
            finalizar(sender, e)
        End If
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        funciones.RecorrerControles(Me, True)
        Dim Modifico As Boolean
        ' After RecorrerControles(Me, True), a set validar flag is cleared here and the save stops
        ' before any database call; TSInsertar uses the same check.
        If validar Then
            validar = False
            Exit Sub
        End If
        ' The update runs only when the ID is non-empty and the row exists; otherwise Modifico
        ' stays False and the form keeps what the user typed.
        If txtID.Text.Length > 0 Then
            Dim existe As Boolean = cnx.devolverRegistro(Me.Name, "select * from tipoventa where id_tipoventa = '" & MySqlHelper.EscapeString(txtID.Text) & "' ;")
            If existe Then
                Dim update As MsgBoxResult = MsgBox("¿Desea modificar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If update = vbOK Then
                    Modifico = Modificar()
                End If
            Else
                Dim modifica As MsgBoxResult = MsgBox("El tipo de VENTA que quiere actualizar no existe.", MsgBoxStyle.OkCancel, "Puro Pollo")
            End If
        End If
        If Modifico Then
            finalizar(sender, e)
        End If
    End Sub

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        funciones.RecorrerControles(Me, True)
        If validar Then
            validar = False
            Exit Sub
        End If
        Dim resInsert As Boolean
        ' Alta's insert names no id column, so confirming while insertar is True adds a new row
        ' beside the loaded one instead of overwriting it.
        If insertar Then
            Dim ins As MsgBoxResult = MsgBox("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?", MsgBoxStyle.OkCancel, "Puro Pollo")
            If ins = vbOK Then
                resInsert = Alta()
            End If
        Else
            Dim ins As MsgBoxResult = MsgBox("¿Desea guardar el registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
            If ins = vbOK Then
                resInsert = Alta()
            End If
        End If
        If resInsert Then
            finalizar(sender, e)
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

#End Region
#Region "Metodos para la Base de Datos"
    ''' <summary>
    ''' Inserts with status 1 and both timestamps from now(), and returns True once Bitacora is
    ''' called; only MySqlException is caught, logged and shown, giving False.
    ''' </summary>
    Private Function Alta() As Boolean
        Try
            Dim sql As String = " insert into tipoventa set " & _
                                " tipo = '" & MySqlHelper.EscapeString(txtTipoVenta.Text) & "', " & _
                                " actualizacion = now(), " & _
                                " status = 1, " & _
                                " fechaalta = now()  ; "
            Dim res As Integer = cnx.manipuladorDatos(sql, True)
            ' Bitacora receives the result of manipuladorDatos here, while Baja, Activa and
            ' Modificar pass txtID.Text.
            cnx.Bitacora(res, "TIPOVENTA", "INSERT")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Alta()")
            MsgBox("No se pudo dar de alta correctamente el TIPO DE PAGO DE COMPRA", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' A soft delete: it sets status to 0 and refreshes actualizacion but keeps the row, so Activa
    ''' can bring it back later.
    ''' </summary>
    Private Function Baja() As Boolean
        Try
            Dim res As Integer = cnx.manipuladorDatos(" update tipoventa set " & _
                                                      " actualizacion = now(), " & _
                                                      " status = 0 " & _
                                                      " where id_tipoventa='" & MySqlHelper.EscapeString(txtID.Text) & "'; ", False)
            cnx.Bitacora(txtID.Text, "TIPOVENTA", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Baja()")
            MsgBox("No se pudo dar de baja correctamente el TIPO DE PAGO DE COMPRA", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function
    Private Function Activa() As Boolean
        Try
            Dim res As Integer = cnx.manipuladorDatos(" update tipoventa set " & _
                                                      " actualizacion = now(), " & _
                                                      " status = 1 " & _
                                                      " where id_tipoventa='" & MySqlHelper.EscapeString(txtID.Text) & "'; ", False)
            cnx.Bitacora(txtID.Text, "tipoventa", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Activa()")
            MsgBox("No se pudo activar correctamente el TIPO DE PAGO DE COMPRA", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Writes tipo and also writes status from activo, so a save keeps the current active state;
    ''' for example, a row loaded with status 0 has activo False and is saved with status = 0.
    ''' </summary>
    Private Function Modificar() As Boolean
        Try
            Dim res As Integer = cnx.manipuladorDatos(" update tipoventa set " & _
                                                      " tipo = '" & MySqlHelper.EscapeString(txtTipoVenta.Text) & "', " & _
                                                      " actualizacion = now(), " & _
                                                      " status = " & If(activo, 1, 0) & _
                                                      " where id_tipoventa='" & MySqlHelper.EscapeString(txtID.Text) & "'; ", False)

            cnx.Bitacora(txtID.Text, "tipoventa", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Modificar()")
            MsgBox("No se pudo actualizar correctamente el TIPO DE PAGO DE COMPRA", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function
#End Region
#Region "Metodos de Botones"
    Private Sub BuscarTipoVenta()
        ' The reader's columns are used by position: index 1 as tipo and index 3 as status.
        Dim data As MySqlDataReader = cnx.consulta("select * from tipoventa where id_tipoventa='" & MySqlHelper.EscapeString(txtID.Text) & "'")
        Try
            If data.HasRows = True Then
                data.Read()
                ' Once a row is found, txtID is locked so that later writes apply to this ID, and
                ' the toolbar switches to edit mode.
                insertar = True
                txtID.Enabled = False
                MostrarBotones(True)
                If Not data.GetValue(1) Is DBNull.Value Then
                    txtTipoVenta.Text = data.GetValue(1)
                End If
                If Not data.GetValue(3) Is DBNull.Value Then
                    ' Status 1 gives image 0, the text "Desactivar" and activo True; any other
                    ' non-null status gives image 1 and "Activar". A null status leaves activo and
                    ' the button as they were.
                    If data.GetValue(3) = 1 Then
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
                ' No matching row puts the toolbar in insert mode; insertar is left unchanged.
                MostrarBotones(False)
            End If
            ' The reader is closed and the connection released here, after the row has been read.
            data.Close()
            cnx.Desconectar()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "BuscarTipoVenta()")
            MsgBox("No se cargo correctamente el tipo de Venta", MsgBoxStyle.OkOnly, "Puro Pollo")
        End Try
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        ' The ID box is disabled after Shown and after a lookup, so the first click goes through
        ' finalizar and makes the ID editable again; a click while it is editable fetches a new ID
        ' and resets to an active new record. Both paths end in insert mode.
        If txtID.Enabled Then
            MostrarID()
            TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
            TSEliminar.Text = "Desactivar"
            activo = True
            funciones.RecorrerControles(Me, False)
            insertar = False
        Else
            finalizar(sender, e)
        End If
        MostrarBotones(False)

    End Sub

    Private Sub finalizar(sender As Object, e As EventArgs)
        Limpiar()
        FormAltaTipoVenta_Load(sender, e)
    End Sub

    Private Sub Limpiar()
        ' The two boxes carry AccessibleName 0 only while RecorrerControles runs, then go back to
        ' 1.
        txtID.AccessibleName = 0
        txtBuscar.AccessibleName = 0
        funciones.RecorrerControles(Me, False)
        txtID.AccessibleName = 1
        txtBuscar.AccessibleName = 1
        ' Restores the defaults for a new record: "Desactivar" button, activo True, an editable ID
        ' and insertar False.
        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
        TSEliminar.Text = "Desactivar"
        activo = True
        txtID.Enabled = True
        txtID.Focus()
        insertar = False
    End Sub

    Private Sub txtID_KeyUp(sender As Object, e As KeyEventArgs) Handles txtID.KeyUp
        ' Pressing Enter with a non-empty ID loads that record.
        If e.KeyCode = Keys.Enter And txtID.Text.Length > 0 Then
            BuscarTipoVenta()
        End If
    End Sub

    Private Sub txtID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Applies permissions first, then clears the form, fills in the next ID and starts in insert
    ''' mode.
    ''' </summary>
    Private Sub FormAltaTipoVenta_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
        Limpiar()
        MostrarID()
        MostrarBotones(False)
    End Sub


    Private Sub MostrarID()
        ' The ID comes from cnx.ultimo_id, and the box is disabled so the user does not edit the
        ' proposed ID.
        txtID.Text = cnx.ultimo_id("tipoventa", "lannenexadministrativo")
        txtID.Enabled = False
        txtTipoVenta.Focus()
    End Sub
    ''' <summary>
    ''' True shows Guardar and Eliminar and hides Insertar, and False does the reverse; the default
    ''' is False.
    ''' </summary>
    Private Sub MostrarBotones(Optional ByVal Mostrar As Boolean = False)
        TSGuardar.Visible = Mostrar
        TSEliminar.Visible = Mostrar
        TSInsertar.Visible = Not Mostrar
    End Sub

    Private Sub btnBuscarTipoPagoVenta_Click(sender As Object, e As EventArgs) Handles btnBuscarTipoPagoVenta.Click
        ' The list shows only rows with status 1, so inactive types can only be reopened by typing
        ' their ID. The list is passed together with txtID, txtTipoVenta and column indexes 0 and
        ' 1, and if an ID was filled in, the full row is then loaded.
        ClassBusquedas.MuestraInventario(cnx.DataTable(" select id_tipoventa as num,tipo, fechaalta as fecha from tipoventa where status=1;"), txtID, txtTipoVenta, 0, 1, Me, 5)
        If Me.txtID.Text.Length > 0 Then
            BuscarTipoVenta()
        End If
    End Sub
#End Region



End Class
