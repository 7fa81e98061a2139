Imports MySql.Data.MySqlClient
''' <summary>
''' Windows form for creating, loading, editing and switching the status of rows in the sucursal
''' table, using MySQL queries built as strings. On load it fills the city combo and attaches two
''' BusquedaGrid helpers, one to txtColonia and one to txtNombre, so typing in either box filters a
''' pop-up grid; the bColonia and bSucursal flags let code fill those boxes without opening the
''' grid. BuscarSucursal loads a row by txtID, sets the insertar and Activo fields and switches the
''' toolbar through MostrarBotones. Those two fields then decide which prompts TSInsertar and
''' TSEliminar show. Saves and status changes end in Finalizar, which clears the controls, asks
''' MostrarId for a new id and shows only the insert button.
''' </summary>
Public Class FormAltaSucursales

    ''' <summary>
    ''' Shared by every query in the form; BuscarSucursal calls Desconectar after each reader it
    ''' opens through this object.
    ''' </summary>
    Dim cnx As New ClassConexion
    Public Funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' True once BuscarSucursal has loaded an existing row and False after btnNuevo; TSInsertar
    ''' uses it to ask whether to save a copy instead of a plain new record.
    ''' </summary>
    Dim insertar As Boolean
    ''' <summary>
    ''' Mirrors the loaded row's status (a null or 1 counts as active). TSEliminar reads it to
    ''' choose between deactivating and activating.
    ''' </summary>
    Dim Activo As Boolean
    ''' <summary>
    ''' While True, the next txtColonia text change skips the grid search; txtColonia_TextChanged
    ''' always sets it back to False afterwards, so each True suppresses one change.
    ''' </summary>
    Public bColonia As Boolean
    ''' <summary>
    ''' Same one-shot suppression as bColonia, but for the branch-name search on txtNombre.
    ''' </summary>
    Public bSucursal As Boolean = False
    ''' <summary>
    ''' Pop-up search attached to txtNombre; WithEvents lets its events be handled in this form.
    ''' </summary>
    Private WithEvents mClassSucursal As BusquedaGrid
    Dim TablaParaBuscar As DataTable = Nothing
    ''' <summary>
    ''' Pop-up search attached to txtColonia, set up in the Load handler before any text change can
    ''' use it.
    ''' </summary>
    Private WithEvents mClassColonia As BusquedaGrid

    Private Sub FormAltaSucursales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Try
            ' Only cities with status 1 are offered. btnBuscarColonia and the colony search later
            ' read SelectedValue from this combo as the city id.
            cnx.LlenarCombo("select * from ciudad where status=1;", Me.comboCiudad, "ciudad", "id_ciudad")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "FormAltaSucursales_Load()")
            ' A failure only logs and warns; the form still opens with an empty city combo.
            MsgBox("No se cargaron correctamente las ciudaddes", MsgBoxStyle.OkOnly, "Puro Pollo")
        End Try

        ' ============================================================================================
        '  Creación de Clase de Busqueda de Colonia
        ' ============================================================================================
        mClassColonia = New BusquedaGrid
        With mClassColonia
            ' ColumnaDefault 2 is the zero-based index of nombre in the colony queries, whose
            ' columns are id_colonia, id_sucursal, nombre and cp.
            .Iniciar(Me.txtColonia, DataGridBusquedaColonia)
            .AltoLista = 200
            .ColumnaDefault = 2
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 18
        End With
        ' ============================================================================================
        ' ============================================================================================
        '  Creación de Clase de Busqueda de Sucursal
        ' ============================================================================================
        mClassSucursal = New BusquedaGrid
        With mClassSucursal
            ' ColumnaDefault 1 is the index of nombre in txtNombre_TextChanged's query, whose
            ' columns are num, nombre, clave and calle.
            .Iniciar(Me.txtNombre, DataGridBusquedaProveedor)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 30
        End With
    End Sub

    ''' <summary>
    ''' Resets the form for a new entry. Finalizar and the Shown handler call it before MostrarId,
    ''' which then refills txtID.
    ''' </summary>
    Private Sub limpiar()
        ' txtID and txtNumInt have AccessibleName set to 0 only while RecorrerControles runs and
        ' go back to 1 right after, so the call sees a different value for these two boxes than
        ' the rest of the form does.
        txtID.AccessibleName = 0
        txtNumInt.AccessibleName = 0
        Funciones.RecorrerControles(Me, False)
        txtID.AccessibleName = 1
        txtNumInt.AccessibleName = 1
        ' The hidden colony ids are cleared separately; an insert or update would otherwise write
        ' the previous colony's ids.
        lblIDColonia.Text = ""
        lblIDColoniaSucursal.Text = ""
    End Sub

    ''' <summary>
    ''' Creates a record from the current controls. A row loaded through BuscarSucursal can also be
    ''' saved again as a new row, after a different prompt.
    ''' </summary>
    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        ' Called with True before saving; if the global validar flag is True afterwards, the save
        ' is skipped and the flag is reset so the next click is checked again.
        Funciones.RecorrerControles(Me, True)
        Dim respuesta As MsgBoxResult
        Dim x As Boolean
        If ModuloVariablesGlobales.validar = True Then
            ModuloVariablesGlobales.validar = False
        Else

            ' A loaded record (insertar True) is saved as a copy; AltaSucursal never reuses txtID,
            ' so the copy gets whatever id the database assigns.
            If insertar = True Then
                respuesta = MsgBox("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If respuesta = MsgBoxResult.Ok Then
                    x = AltaSucursal()
                End If
            Else
                respuesta = MsgBox("¿Desea guardar el registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If respuesta = MsgBoxResult.Ok Then
                    x = AltaSucursal()
                End If
            End If
            ' x stays False when the user cancels or the insert fails, so the form keeps its data
            ' for another try.
            If x = True Then
                Finalizar(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Updates the row whose id is in txtID. Nothing happens when txtID is empty, and the update
    ''' runs only after confirming that the row still exists.
    ''' </summary>
    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        Funciones.RecorrerControles(Me, True)
        Dim x As Boolean
        If ModuloVariablesGlobales.validar = True Then
            ModuloVariablesGlobales.validar = False
        Else
            If txtID.Text = "" Then
            Else
                ' devolverRegistro's Boolean is read here as "a row matched"; False shows the
                ' message that the branch to update does not exist.
                x = cnx.devolverRegistro(Me.Name, "select * from sucursal where id_sucursal = '" & txtID.Text & "'")
                If x = True Then

                    If Funciones.MensajeRespuesta("¿Esta seguro de Actualizar este registro?") = MsgBoxResult.Ok Then
                        x = ModificarSucursal()
                        If x = True Then
                            Finalizar(sender, e)
                        End If
                    End If
                Else
                    Funciones.Mensaje("La sucursal que quiere actualizar no existe", 1)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles the loaded branch between active and inactive, depending on Activo as set by
    ''' BuscarSucursal or btnNuevo.
    ''' </summary>
    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
        Dim x As Boolean
        x = cnx.devolverRegistro(Me.Name, "select * from SUCURSAL where ID_SUCURSAL='" & txtID.Text & "' ")
        If x = True Then
            Dim dialog As MsgBoxResult
            If Activo = True Then
                ' A branch cannot be deactivated while any user with status 1 is linked to it in
                ' usuariosucursal; inactive users do not block it.
                x = cnx.devolverRegistro(Me.Name, "select * from usuariosucursal us inner join usuario u on (us.id_usuario = u.id_usuario) " & _
                                         " where us.id_sucursal ='" & txtID.Text & "' and u.status=1;")

                If x = True Then
                    MsgBox("La SUCURSAL no puede ser dada de baja, existen usuarios que pertenecen a ella.", MsgBoxStyle.OkOnly, "Puro Pollo")
                Else
                    dialog = MsgBox("¿Esta seguro de desactivar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If dialog = MsgBoxResult.Ok Then
                        x = BajaSucursal()
                        ' Finalizar runs whatever BajaSucursal returns, so the form resets even
                        ' after a failed status change.
                        Finalizar(sender, e)
                    End If
                End If
            Else
                dialog = MsgBox("¿Esta seguro de activar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If dialog = MsgBoxResult.Ok Then
                    x = ActivaSucursal()
                    Finalizar(sender, e)
                End If
            End If
        End If
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Inserts a new sucursal row from the controls and returns True on success. Only
    ''' MySqlException from the final insert is caught; on that error it logs, shows an alert and
    ''' returns False.
    ''' </summary>
    Private Function AltaSucursal() As Boolean

        ' With an interior number, n becomes " numeroint ='4B'," and is placed between numero and
        ' telefono; when the box is empty, n is a blank and the column is left out of the insert.
        Dim n As String = " "
        If txtNumInt.Text.Length > 0 Then
            n = " numeroint ='" & MySqlHelper.EscapeString(txtNumInt.Text) & "',"
        End If

        ' The picker text is parsed with the current culture and rewritten as yyyy-MM-dd for
        ' MySQL; a day 5 in month 3 becomes yyyy-03-05.
        Dim dateV As Date = Convert.ToDateTime(DateSucursal.Text)
        Dim ap As String = String.Format("{0:yyyy-MM-dd}", dateV)
        Dim hs As String = Funciones.ConvertirFechaHoraaMysql(Me.DateTimeHoraSalida.Text)

        Dim venta As Integer
        If CheckSucursalVenta.Checked = True Then
            venta = 1
        Else
            ' Only branches that are not sales points get the three inventory settings below. Each
            ' setting is keyed by the trimmed, upper-cased name, so " centro " and "Centro" share
            ' the same rows.
            venta = 0

            ' Each setting is inserted only when no row with that exact key exists; LIKE with no
            ' wildcard compares the whole key, so saving the same name again never duplicates it.
            If Not cnx.devolverRegistro(Me.Name, "SELECT * FROM configuracionesauditoria WHERE configuracion LIKE 'CONTADOR INTENTOS " & _
                               "INVENTARIO FISICO " & MySqlHelper.EscapeString(Trim(txtNombre.Text.ToUpper)) & "';") Then
                ' The stored value is the current date followed by ",0,3", which the description
                ' text calls an attempt counter with a limit of 3.
                cnx.manipuladorDatos("INSERT INTO configuracionesauditoria SET configuracion = 'CONTADOR INTENTOS INVENTARIO FISICO " & _
                                                    MySqlHelper.EscapeString(Trim(txtNombre.Text.ToUpper)) & "', valor = CONCAT(CURDATE(), ',0', ',3'), descripcion = " & _
                                                    "'CONTADOR DE INTENTOS PARA REALIZAR EL INVENTARIO FISICO DEL AREA, SOLO PERMITE 3 INTENTOS MAXIMO.';", False)
            End If

            If Not cnx.devolverRegistro(Me.Name, "SELECT * FROM configuracionesauditoria WHERE configuracion LIKE 'CONTADOR INTENTOS " & _
                               "INVENTARIO PERIODO " & MySqlHelper.EscapeString(Trim(txtNombre.Text.ToUpper)) & "';") Then
                cnx.manipuladorDatos("INSERT INTO configuracionesauditoria SET configuracion = 'CONTADOR INTENTOS INVENTARIO PERIODO " & _
                               MySqlHelper.EscapeString(Trim(txtNombre.Text.ToUpper)) & "', valor = CONCAT(CURDATE(), ',0', ',3'), descripcion = " & _
                               "'CONTADOR DE INTENTOS PARA REALIZAR EL INVENTARIO FISICO DEL PERIODO POR AREA, SOLO PERMITE 3 INTENTOS MAXIMO.';", False)
            End If

            If Not cnx.devolverRegistro(Me.Name, "SELECT * FROM configuracionesauditoria WHERE configuracion LIKE 'HORARIO CAPTURA INVENTARIO FISICO " & _
                                        "" & MySqlHelper.EscapeString(Trim(txtNombre.Text.ToUpper)) & "';") Then
                ' The capture-time setting starts at 14:30, and its description also embeds the
                ' upper-cased branch name.
                cnx.manipuladorDatos("INSERT INTO configuracionesauditoria SET configuracion = 'HORARIO CAPTURA INVENTARIO FISICO " & _
                                     MySqlHelper.EscapeString(Trim(txtNombre.Text.ToUpper)) & "', valor = '14:30', descripcion = 'INDICA DESDE QUE HORA SE PUEDE CAPTURAR " & _
                                     "EL INVENTARIO FISICO PARA " & MySqlHelper.EscapeString(Trim(txtNombre.Text.ToUpper)) & ".';", False)
            End If
        End If

        Dim administrativo As Integer
        If CheckOficinaAdministrativa.Checked = True Then
            administrativo = 1
        Else
            administrativo = 0
        End If

        Try
            ' status is forced to '1' and fechaalta to the server time; id_colonia and
            ' id_coloniasucursal are written unquoted, so both labels must hold the numeric ids
            ' set by the colony search or by BuscarSucursal.
            cnx.manipuladorDatos("insert into sucursal set nombre ='" & MySqlHelper.EscapeString(txtNombre.Text) & "', " & _
                                   "clave ='" & MySqlHelper.EscapeString(txtClave.Text) & "', calle ='" & MySqlHelper.EscapeString(txtCalle.Text) & "', " & _
                                   "numero ='" & MySqlHelper.EscapeString(txtNumero.Text) & "'," & n & " telefono = '" & MySqlHelper.EscapeString(txtTelefono.Text) & "', " & _
                                   "fechaapertura = '" & ap & "', " & _
                                   "ip = '" & MySqlHelper.EscapeString(txtIP.Text) & "', status = '1', fechaalta=now(), " & _
                                   " venta='" & venta & "', " & _
                                   " horasalida = '" & hs & "', " & _
                                   " administrativo = " & administrativo & " " & _
                                   ", id_colonia = " & lblIDColonia.Text & _
                                   " ,  id_coloniasucursal= " & lblIDColoniaSucursal.Text & " ;", False)

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AltaSucursal()")
            ShowMessage.ShowMsg("No se guardó correctamente", ShowMsgImage.Alert)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Sets status 0 and records the change in Bitacora. txtID is concatenated unquoted, so it must
    ''' hold a numeric id.
    ''' </summary>
    Private Function BajaSucursal() As Boolean
        Try
            cnx.manipuladorDatos("update sucursal set  " & _
                                       "status = 0,  actualizacion = now()  where id_sucursal=" & txtID.Text & ";", False)

            ' Bitacora runs inside the same Try, after the update; an exception from the update
            ' skips the log entry.
            cnx.Bitacora(txtID.Text, "SUCURSAL", "UPDATE")

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "BajaSucursal()")
            MsgBox("No se pudo modificar el status de la sucursal", MsgBoxStyle.OkOnly, " Puro Pollo ")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Same as BajaSucursal but sets status 1; both record the change as an UPDATE on SUCURSAL.
    ''' </summary>
    Private Function ActivaSucursal() As Boolean
        Try
            cnx.manipuladorDatos("update sucursal set  " & _
                                       "status = 1,  actualizacion = now()  where id_sucursal=" & txtID.Text & ";", False)
            cnx.Bitacora(txtID.Text, "SUCURSAL", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ActivaSucursal()")
            MsgBox("No se pudo modificar el status de la sucursal", MsgBoxStyle.OkOnly, " Puro Pollo ")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Overwrites every editable column of the row in txtID and logs it in Bitacora. status and
    ''' fechaalta are left untouched; actualizacion is set to the server time.
    ''' </summary>
    Private Function ModificarSucursal() As Boolean
        Dim dateV As Date = Convert.ToDateTime(DateSucursal.Text)
        Dim ap As String = String.Format("{0:yyyy-MM-dd}", dateV)
        Dim hs As String = Funciones.ConvertirFechaHoraaMysql(Me.DateTimeHoraSalida.Text)
        Dim venta As Integer
        If CheckSucursalVenta.Checked = True Then
            venta = 1
        Else
            venta = 0
        End If
        Dim administrativo As Integer
        If CheckOficinaAdministrativa.Checked = True Then
            administrativo = 1
        Else
            administrativo = 0
        End If
        Dim n As String = ""
        If txtNumInt.Text.Length > 0 Then
            n = " numeroint ='" & MySqlHelper.EscapeString(txtNumInt.Text) & "',"
        Else
            ' Unlike AltaSucursal, an empty interior number is written as '' so a previous value
            ' is cleared rather than kept.
            n = " numeroint ='',"
        End If
        Try
            cnx.manipuladorDatos("update sucursal set " & _
                                       " actualizacion = now(), " & _
                                       " nombre ='" & MySqlHelper.EscapeString(txtNombre.Text) & "', " & _
                                       "clave ='" & MySqlHelper.EscapeString(txtClave.Text) & "', calle ='" & MySqlHelper.EscapeString(txtCalle.Text) & "', " & _
                                       "numero ='" & MySqlHelper.EscapeString(txtNumero.Text) & "'," & n & " telefono = '" & MySqlHelper.EscapeString(txtTelefono.Text) & "', " & _
                                       "fechaapertura = '" & ap & "', " & _
                                       "ip = '" & MySqlHelper.EscapeString(txtIP.Text) & "'," & _
                                       " horasalida = '" & hs & "', " & _
                                       " venta='" & venta & "', " & _
                                       " administrativo = " & administrativo & ", " & _
                                       " id_colonia = " & lblIDColonia.Text & " , " & _
                                       " id_coloniasucursal= " & lblIDColoniaSucursal.Text & " " & _
                                       " where id_sucursal='" & txtID.Text & "';", False)
            cnx.Bitacora(txtID.Text, "SUCURSAL", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ModificarSucursal()")
            Funciones.Mensaje("No se pudo Modificar la sucursal", 1)
            Return False
        End Try
        Return True

    End Function
    ''' <summary>
    ''' Loads the row whose id is in txtID into the controls, then looks up its colony and city.
    ''' Public so code outside this form can trigger a load.
    ''' </summary>
    Public Sub BuscarSucursal()
        Dim encontro As Boolean = False
        Dim res As MySqlDataReader = Nothing
        Try
            ' Values are read by position below, so the select list order is binding: 0 id, 1
            ' nombre, through 8 status, 9 venta, 10 numeroint, 11 administrativo, 12 id_colonia,
            ' 13 horasalida, 14 id_coloniasucursal. The commented-out id_ciudad is not a column,
            ' so the indexes stay aligned.
            res = cnx.consulta("select id_sucursal, nombre, clave, calle, " & _
                                "numero, telefono, fechaapertura, " & _
                                " ip, status, /*id_ciudad,*/ venta, numeroint, administrativo,id_colonia," & _
                                " cast(horasalida as char(10)), id_coloniasucursal  " & _
                               " from sucursal where id_sucursal = " & txtID.Text & ";")
            ' When no row matches, nothing on the form changes and encontro stays False, so the
            ' colony query is skipped.
            If res.HasRows = True Then
                txtID.Enabled = False
                ' Shows Save and the status toggle and hides Insert; txtID is locked so the loaded
                ' id cannot be edited.
                MostrarBotones(True)
                res.Read()
                If Not res.GetValue(1) Is DBNull.Value Then
                    txtNombre.Text = res.GetValue(1)
                Else
                    txtNombre.Text = ""
                End If

                If Not res.GetValue(2) Is DBNull.Value Then
                    txtClave.Text = res.GetValue(2)
                Else
                    txtClave.Text = ""
                End If

                If Not res.GetValue(3) Is DBNull.Value Then
                    txtCalle.Text = res.GetValue(3)
                Else
                    txtCalle.Text = ""
                End If

                If Not res.GetValue(4) Is DBNull.Value Then
                    txtNumero.Text = res.GetValue(4)
                Else
                    txtNumero.Text = ""
                End If

                If Not res.GetValue(5) Is DBNull.Value Then
                    txtTelefono.Text = res.GetValue(5)
                Else
                    txtTelefono.Text = ""
                End If

                If Not res.GetValue(6) Is DBNull.Value Then
                    DateSucursal.Value = res.GetValue(6)
                Else
                    DateSucursal.Text = ""
                End If

                If Not res.GetValue(7) Is DBNull.Value Then
                    txtIP.Text = res.GetValue(7)
                Else
                    txtIP.Text = ""
                End If

                ' A null status is treated the same as 1: the button offers Desactivar with image
                ' 0, and Activo becomes True.
                If res.GetValue(8) Is DBNull.Value Then
                    TSEliminar.Image = ImageList.Images(0)
                    TSEliminar.Text = "Desactivar"
                    Activo = True
                Else
                    If res.GetValue(8) = 1 Then
                        TSEliminar.Image = ImageList.Images(0)
                        TSEliminar.Text = "Desactivar"
                        Activo = True
                    Else
                        TSEliminar.Image = ImageList.Images(1)
                        TSEliminar.Text = "Activar"
                        Activo = False
                    End If
                End If

                ' A null venta leaves the check box as it was; the same holds for administrativo
                ' and the two colony id labels below.
                If Not res.GetValue(9) Is DBNull.Value Then
                    If res.GetValue(9) = 1 Then
                        CheckSucursalVenta.Checked = True
                    Else
                        CheckSucursalVenta.Checked = False
                    End If
                End If

                If Not res.GetValue(10) Is DBNull.Value Then
                    txtNumInt.Text = res.GetValue(10)
                Else
                    txtNumInt.Text = ""
                End If

                If Not res.GetValue(11) Is DBNull.Value Then
                    If res.GetValue(11) = 1 Then
                        CheckOficinaAdministrativa.Checked = True
                    Else
                        CheckOficinaAdministrativa.Checked = False
                    End If
                End If
                If Not res.GetValue(12) Is DBNull.Value Then
                    lblIDColonia.Text = res.GetValue(12)
                End If
                If Not res.GetValue(13) Is DBNull.Value Then
                    ' horasalida is cast to char in the query so it can be parsed here; a text
                    ' such as 18:30:00 gives today's date at 18:30, and only the time part matters
                    ' to the picker.
                    DateTimeHoraSalida.Value = Date.Parse(res.GetValue(13))

                End If
                If Not res.GetValue(14) Is DBNull.Value Then
                    lblIDColoniaSucursal.Text = res.GetValue(14)
                End If
                ' insertar True makes TSInsertar offer to save a copy of this record.
                insertar = True
                encontro = True
            End If
            ' The reader is closed and the connection released before the second query, because
            ' both go through the same cnx object.
            res.Close()
            cnx.Desconectar()

            If encontro = True Then
                ' Colonies are identified by the pair id_colonia and id_sucursal, so both labels
                ' must be filled; the join through cp also returns the city id.
                res = cnx.consulta("select nombre,cp.id_ciudad,ciudad from colonia c " & _
                                     " inner join cp on (c.id_cp = cp.id_cp and c.id_cpsucursal = cp.id_sucursalalta) " & _
                                     " inner join ciudad ciu on (ciu.id_ciudad = cp.id_ciudad)" & _
                                     " where c.id_colonia=" & lblIDColonia.Text & "  and c.id_sucursal=" & lblIDColoniaSucursal.Text & ";")
                If res.HasRows = True Then
                    res.Read()
                    ' bColonia is set before txtColonia changes, so the TextChanged handler skips
                    ' the search grid for this one change.
                    bColonia = True

                    txtColonia.Text = res.GetValue(0)
                    ' Selecting the city in the combo keeps later colony searches limited to this
                    ' branch's city.
                    comboCiudad.SelectedValue = res.GetValue(1)

                End If
                res.Close()
                cnx.Desconectar()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "BusquedaSucursal()")
            MsgBox("No se pueden mostrar correctamente los datos de la sucursal", MsgBoxStyle.OkOnly, "Puro Pollo")
        Finally
            ' Runs only when an exception left a reader open; on the normal path both readers are
            ' already closed and nothing happens here.
            If res IsNot Nothing AndAlso Not res.IsClosed Then
                res.Close()
                cnx.Desconectar()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Prepares a blank record: clears the controls, asks for a fresh id, marks the form as not
    ''' loaded (insertar False), active, and shows only the Insert button.
    ''' </summary>
    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        txtID.Enabled = False
        txtID.AccessibleName = 0
        Funciones.RecorrerControles(Me, False)
        txtID.AccessibleName = 1
        MostrarId()
        insertar = False
        TSEliminar.Image = ImageList.Images(0)
        TSEliminar.Text = "Desactivar"
        Activo = True
        CheckOficinaAdministrativa.Checked = False
        CheckSucursalVenta.Checked = False
        MostrarBotones()
    End Sub

    Private Sub txtBuscar_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    Private Sub txtID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyDown
        If txtID.Text = "" Then
        Else
            ' Ignored while txtID is empty. Enter loads the typed id directly, and F1 opens the
            ' branch list first.
            If e.KeyCode = Keys.Enter Then
                BuscarSucursal()
            ElseIf e.KeyCode = Keys.F1 Then
                btnBuscarSucursal_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' sender and e are not used; the parameters only match the callers' handler signatures.
    ''' </summary>
    Private Sub Finalizar(ByVal sender As System.Object, ByVal e As System.EventArgs)
        limpiar()
        MostrarId()
        MostrarBotones()
    End Sub
#Region "KeyPress"

    ''' <summary>
    ''' Each box sends its keys to one or more Funciones helpers in the order shown; txtClave,
    ''' txtCalle and txtColonia go through nom_KeyPress before TAB.
    ''' </summary>
    Private Sub txtClave_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtClave.KeyPress
        Funciones.nom_KeyPress(sender, e)
        Funciones.TAB(e)
    End Sub
    Private Sub txtIP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP.KeyPress
        Funciones.TAB(e)
        Funciones.SoloNumeros(e)
    End Sub


    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        Funciones.TAB(e)
    End Sub

    Private Sub DateSucursal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DateSucursal.KeyPress
        Funciones.TAB(e)
    End Sub


    Private Sub txtCalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        Funciones.nom_KeyPress(sender, e)
        Funciones.TAB(e)
    End Sub
    Private Sub txtColonia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtColonia.KeyPress
        Funciones.nom_KeyPress(sender, e)
        Funciones.TAB(e)
    End Sub

    Private Sub txtTelefono_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelefono.KeyPress
        Funciones.TAB(e)
        Funciones.SoloNumeros(e)
    End Sub
    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero.KeyPress
        Funciones.TAB(e)
    End Sub
    Private Sub txtCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Funciones.TAB(e)
        Funciones.SoloNumeros(e)
    End Sub

    Private Sub comboCiudad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles comboCiudad.KeyPress
        Funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' txtID passes only through SoloNumeros, without TAB.
    ''' </summary>
    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        Funciones.SoloNumeros(e)
    End Sub
#End Region

    ''' <summary>
    ''' Permissions are applied in Shown, after Load has built the search helpers, and then the form
    ''' is reset the same way Finalizar does.
    ''' </summary>
    Private Sub FormAltaSucursales_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
        limpiar()
        MostrarId()
        MostrarBotones()

    End Sub
    ''' <summary>
    ''' Fills txtID with the value cnx.ultimo_id returns for the sucursal table, locks the box and
    ''' moves focus to the name. Errors are only logged, so txtID may keep its previous text.
    ''' </summary>
    Private Sub MostrarId()
        Try
            txtID.Text = cnx.ultimo_id("sucursal", "lannenexadministrativo")
            txtID.Enabled = False
            txtNombre.Focus()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarId()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarId()")
        End Try
    End Sub

    ''' <summary>
    ''' Called with no argument (False), it shows only Insert; True shows Save and the status toggle
    ''' instead, so the two modes never show both.
    ''' </summary>
    Private Sub MostrarBotones(Optional ByVal Mostrar As Boolean = False)
        TSInsertar.Visible = Not Mostrar
        TSGuardar.Visible = Mostrar
        TSEliminar.Visible = Mostrar
    End Sub

    Private Sub btnBuscarSucursal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarSucursal.Click
        ' Columns 0 and 1 of this list (num and nombre) go into txtID and txtNombre;
        ' BuscarSucursal then loads whatever id ended up in txtID.
        ClassBusquedas.MuestraSucursal(cnx.DataTable("select id_sucursal as num, nombre, clave, calle, numero,numeroint,telefono, fechaapertura, ip, " & _
                                      " if(status=0,'inactivo','activo')  as status  from sucursal "), Me.txtID, txtNombre, 0, 1, Me, 5)
        BuscarSucursal()
    End Sub



    Private Sub txtNumInt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumInt.KeyPress
        Funciones.TAB(e)
    End Sub

    Private Sub btnBuscarColonia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscarColonia.Click
        ' bColonia is set before the list writes into txtColonia, so that write does not also open
        ' the typing grid.
        bColonia = True
        ' The indexes 0, 2 and 1 match id_colonia, nombre and c.id_sucursal in the query, in the
        ' same order as the three target controls. comboCiudad.SelectedValue is inserted unquoted,
        ' so a city must be selected.
        ClassBusquedas.MuestraColonia(cnx.DataTable("select c.id_colonia,c.id_sucursal,nombre,cp from colonia c " & _
                                         " inner join cp on (cp.id_cp = c.id_cp) " & _
                                         " where c.status=1 and cp.id_ciudad=" & comboCiudad.SelectedValue & "; "), Me.lblIDColonia, txtColonia, lblIDColoniaSucursal, 0, 2, 1, Me, 5, True)
    End Sub

    Private Sub txtColonia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtColonia.TextChanged

        Try
            ' Typing filters active colonies in the selected city whose name contains the text,
            ' for example "cen" matches any name with "cen" anywhere in it.
            If bColonia = False Then
                With mClassColonia
                    If txtColonia.Text.Length > 0 Then
                        .LlenarGrid(cnx.DataTable(" select c.id_colonia,c.id_sucursal,nombre,cp from colonia c " & _
                                         " inner join cp on (cp.id_cp = c.id_cp) " & _
                                         " where c.status=1 and nombre like '%" & MySqlHelper.EscapeString(txtColonia.Text) & "%' and cp.id_ciudad=" & comboCiudad.SelectedValue & "; "))
                        .showList()
                        'esconder columnas
                        .m_DataGridView.Columns(0).Visible = False
                        .m_DataGridView.Columns(1).Visible = False

                    Else
                        ' Emptying the box also drops the chosen colony ids, so a later save has
                        ' no colony unless one is picked again.
                        lblIDColonia.Text = ""
                        lblIDColoniaSucursal.Text = ""
                    End If
                End With
            End If
            ' Cleared on every change, so one True in bColonia suppresses exactly one search.
            bColonia = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtColonia_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtColonia_TextChanged")
        End Try

    End Sub

    ''' <summary>
    ''' Lets typing continue while focus is on the colony grid: letters, digits, Backspace and Space
    ''' are applied to txtColonia, which fires TextChanged and refilters. For example, "Centr" plus
    ''' 'o' becomes "Centro", and Backspace turns it back into "Centr".
    ''' </summary>
    Private Sub DataGridBusquedaColonia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaColonia.KeyPress

        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtColonia.Text = txtColonia.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                ' The length check keeps Mid from being called with a length of -1 on an empty
                ' box.
                If txtColonia.Text.Length > 0 Then
                    txtColonia.Text = Mid(txtColonia.Text, 1, Len(txtColonia.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtColonia.Text = txtColonia.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaColonia_KeyPress")
        End Try

    End Sub

    Private Sub txtNombre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombre.TextChanged
        Try
            If bSucursal = False Then
                With mClassSucursal
                    ' Searches active branches whose name contains the text, ordered by id;
                    ' emptying the box asks MostrarId for an id again.
                    If txtNombre.Text.Length > 0 Then
                        .LlenarGrid(cnx.DataTable(" select id_sucursal as num,nombre, clave, " & _
                                                " calle from sucursal " & _
                                                " where status=1  " & _
                                                " and nombre like '%" & MySqlHelper.EscapeString(txtNombre.Text) & "%' order by id_sucursal;"))
                        .showList()
                    Else
                        MostrarId()
                    End If
                End With
            End If
            bSucursal = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtNombre_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtNombre_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Same key forwarding as the colony grid, applied to txtNombre so the branch list refilters
    ''' while the grid has focus.
    ''' </summary>
    Private Sub DataGridBusquedaProveedor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaProveedor.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombre.Text = txtNombre.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtNombre.Text.Length > 0 Then
                    txtNombre.Text = Mid(txtNombre.Text, 1, Len(txtNombre.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombre.Text = txtNombre.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaProveedor_KeyPress")
        End Try
    End Sub

    Private Sub txtNombre_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNombre.KeyDown
        Try
            With mClassSucursal
                ' Escape, Enter and F1 all just close the branch list; Enter and F1 do not load a
                ' record from this box.
                If e.KeyCode = Keys.Escape Then
                    .closeList()
                ElseIf e.KeyCode = Keys.Enter Then
                    .closeList()
                ElseIf e.KeyCode = Keys.F1 Then
                    .closeList()
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtNombre_KeyDown")
        End Try
    End Sub

End Class
