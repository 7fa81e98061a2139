''' <summary>
''' Maintains the tipoinventario table from a Windows form, where a type's name (tipo) and a days
''' value (dias) can be created, edited, deactivated or reactivated, with each write passed to
''' Bitacora. A record is loaded by typing its id and pressing Enter, by double-clicking a grid row
''' or by picking it from the btnBuscar list. BuscarTipoInventario then sets insertar and activo,
''' and these two flags decide what the toolbar buttons do. While no record is loaded, only Insertar
''' is visible and txtID shows the id from ultimo_id; once a record is loaded, Guardar and Eliminar
''' replace it. After any successful write, finalizar returns the form to that empty state.
''' </summary>
Public Class FormAltaTipoInventario

    ''' <summary>
    ''' Recreated in the Load handler, so every reset through finalizar works with a new
    ''' ClassConexion.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' True once BuscarTipoInventario has loaded an existing row; TSInsertar then asks whether to
    ''' create a copy instead of doing a plain save.
    ''' </summary>
    Dim insertar As Boolean
    ''' <summary>
    ''' Status of the loaded row, true when status is 1 and for a new record; it picks Baja or
    ''' Activa in TSEliminar and is written back as status by Modifica.
    ''' </summary>
    Dim activo As Boolean

#Region "Variables para el buscador"

    'CODIGO PARA CONFIGURAR EL BUSCADOR
    'SE PUEDE MANDAR UN DATATABLE CON TODA LA INFO PARA QUE BUSQUE EN ESTE DATATABLE Y NO EN LA BASE DE DATOS
    'INICIALIZAR ESTE TABLADATOS COMO NOTHING, EN CASO DE QUE SE MANDE INFO PONERLE EL NOMBRE DE LA VARIABLE DEL DATATABLE
    'PARA QUE SE QUEDE EN MEMORIA Y NO TENGA QUE HACER UNA CONSULTA CADA QUE SE DA UNA LETRA EN EL BUSCADOR
    Dim TablaParaBuscar As DataTable = Nothing

#End Region

#Region "Abrir Ventana y Habilitar Controles"

    ''' <summary>
    ''' Runs when the form opens and again from finalizar, so new connection and helper objects
    ''' exist before limpiar resets the controls.
    ''' </summary>
    Private Sub FormAltaTipoInventario_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        cnx = New ClassConexion
        funciones = New ClassFunciones
        limpiar()
    End Sub

#End Region

#Region "Configurar Buscador y Funciones Botones del Formulario Buscador"

    ''' <summary>
    ''' Searches only filter a table after this has run; until then TablaParaBuscar is Nothing when
    ''' btnBuscarCriterio passes it to ClassBusquedas.Buscar.
    ''' </summary>
    Public Sub Configura(ByVal dt As DataTable, iCol As Integer, iText As Integer)
        TablaParaBuscar = dt                                                    'PARA QUE SE QUEDE EN MEMORIA EL DATATABLE DE LA INFORTMACION
        ClassBusquedas.CargarCriteriosDeBusqueda(TablaParaBuscar, ComboCriterio)       'SE LE MANDA EL DATATABLE DE LO QUE SE QUIERE HACER LA BUSQUEDA Y EL COMBO PARA QUE AGREGUE POR DEFAULT LAS COLUMNAS DEL DATATABLE
        DataGridTipoInventario.DataSource = dt                                       'MUESTRA LA INFORMACION DEL DATATABLE EN EL DATAGRID
    End Sub

#End Region

#Region "Principales Funciones"

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Exports the rows currently shown in the grid, reporting progress on the progress bar and
        ' the percentage label.
        funciones.GuardarExcel(ProgressBarTipoInventario, DataGridTipoInventario, lblPorcentaje, "", True, True)
    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        ' The control pass runs before saving; if validar is set afterwards, it is cleared and
        ' nothing is written, so the next click checks again.
        funciones.RecorrerControles(Me, True)
        If validar Then
            validar = False
        Else

            Dim existe As Boolean
            Dim resp As MsgBoxResult
            Dim realizado As Boolean

            ' Only an id already in txtID can be modified, and the row is looked up first so that
            ' Modifica is not called for an id the table lacks.
            If txtID.Text.Length > 0 Then

                existe = cnx.devolverRegistro(Name, "select * from tipoinventario where id_tipoinventario= " & IdTipoInventarioSql() & " ;")
                If existe Then
                    resp = MsgBox("¿Desea modificar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If resp = MsgBoxResult.Ok Then
                        realizado = Modifica()
                    End If
                Else
                    ' realizado stays False here and when the user cancels, so the form keeps its
                    ' contents.
                    resp = MsgBox("El tipo de Inventario que quiere actualizar no existe.", MsgBoxStyle.OkCancel, "Puro Pollo")
                End If
            End If
            ' finalizar runs only after a successful Modifica; a failed update returns False and
            ' leaves the data on screen for another try.
            If realizado Then
                finalizar(sender, e)
            End If
        End If
    End Sub

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        funciones.RecorrerControles(Me, True)
        If validar Then
            validar = False
        Else
            Dim resp As MsgBoxResult
            Dim realizado As Boolean

            ' insertar True means the fields came from an existing row. Both answers lead to the
            ' same Alta, whose insert has no id column, so confirming adds another row rather than
            ' editing the loaded one.
            If insertar Then
                resp = MsgBox("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If resp = MsgBoxResult.Ok Then
                    realizado = Alta()
                End If
            Else

                resp = MsgBox("¿Desea guardar el registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If resp = MsgBoxResult.Ok Then
                    realizado = Alta()
                End If
            End If
            If realizado Then
                finalizar(sender, e)
            End If
        End If
    End Sub

    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
        Dim existe As Boolean
        Dim resp As MsgBoxResult
        Dim realizado As Boolean

        If txtID.Text.Length > 0 Then

            existe = cnx.devolverRegistro(Name, "select * from tipoinventario where id_tipoinventario = " & IdTipoInventarioSql() & " ;")
            If existe Then
                ' activo comes from the loaded row's status, so the same button deactivates an
                ' active type and reactivates an inactive one; no row is deleted.
                If activo Then
                    resp = MsgBox("¿Desea dar de baja este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If resp = MsgBoxResult.Ok Then
                        realizado = Baja()
                    End If
                Else
                    resp = MsgBox("¿Desea activar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If resp = MsgBoxResult.Ok Then
                        realizado = Activa()
                    End If
                End If
            Else
                MsgBox("El TIPO DE INVENTARIO que quiere dar de baja no existe.", MsgBoxStyle.OkOnly, "Puro Pollo")
            End If
        End If
        If realizado Then
            finalizar(sender, e)
        End If
    End Sub

#End Region

#Region "Instrucciones SQL"

    'ID DEL TIPO DE INVENTARIO COMO VALOR NUMERICO PARA LAS CONSULTAS
    Private Function IdTipoInventarioSql() As String
        Dim id As Long
        ' Turns txtID into a plain number for the SQL text: " 42 " becomes "42", while "" or "4a"
        ' becomes NULL, and id = NULL matches no row, so the lookups and updates find nothing
        ' instead of breaking the statement.
        If Long.TryParse(txtID.Text.Trim(), id) Then
            Return id.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

    'Creadas, Modificadas y Eliminadas
    Private Function Alta() As Boolean
        Dim afectadas As Integer
        ' en el try intentará ejecutar lo que está adentro, si no funciona marcara error en el catch
        Try
            ' The text is escaped with MySqlHelper.EscapeString before it goes between quotes,
            ' dias takes the NumericUpDown value and status starts at 1. The count returned by
            ' manipuladorDatos is what goes to Bitacora.
            afectadas = cnx.manipuladorDatos(" insert into tipoinventario set  tipo = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtInventario.Text) & "',  dias = '" & numericRango.Value & "',  actualizacion = now(),  status = 1,  fechaalta = now()  ; ", True)
            cnx.Bitacora(afectadas, "tipoinventario", "INSERT")

        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Only MySqlException is caught here; the message is logged with the form and method
            ' name before the user is told, and False keeps the form as it is.
            cnx.Log(ex.Message, Me.Name, "Alta()")
            MsgBox("No se pudo guardar correctamente el Tipo de Inventario", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    'la baja es un update
    Private Function Baja() As Boolean
        ' en el try intentará ejecutar lo que está adentro, si no funciona marcara error en el catch
        Try
            ' Sets status 0 instead of removing the row, so Activa can restore it; Bitacora gets
            ' the id from txtID here, not a row count as in Alta.
            cnx.manipuladorDatos(" update tipoinventario set  status = 0, actualizacion = now()  where id_tipoinventario=" & IdTipoInventarioSql() & "; ", False)
            cnx.Bitacora(CInt(txtID.Text), "TIPOINVENTARIO", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Baja()")
            MsgBox("No se pudo desactivar el Tipo de inventario", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    'ACTIVAR TIPO DE INVENTARIO ES UN UPDATE
    Private Function Activa() As Boolean
        ' en el try intentará ejecutar lo que está adentro, si no funciona marcara error en el catch
        Try
            ' Same statement as Baja with status 1, so an inactive type comes back with its name
            ' and days unchanged.
            cnx.manipuladorDatos(" update tipoinventario set  status = 1, actualizacion = now()  where id_tipoinventario=" & IdTipoInventarioSql() & "; ", False)
            cnx.Bitacora(CInt(txtID.Text), "tipoinventario", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Activa()")
            MsgBox("No se pudo Activar ccorrectamente el Tipo de inventario", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    Private Function Modifica() As Boolean 'ACTUALIZA
        ' en el try intentará ejecutar lo que está adentro, si no funciona marcara error en el catch
        Try
            ' Writes activo back as status, so editing a deactivated type keeps it deactivated.
            cnx.manipuladorDatos(" update tipoinventario set  tipo = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtInventario.Text) & "',  dias = '" & numericRango.Value & "',  actualizacion = now(),  status = " & If(activo, 1, 0) & " where id_tipoinventario=" & IdTipoInventarioSql() & "; ", False)
            cnx.Bitacora(CInt(txtID.Text), "TIPOINVENTARIO", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Modifica()")
            MsgBox("No se pudo modificar correctamente el tipo de inventario", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False

        End Try
        Return True
    End Function


    'ENCONTRAR EL TIPO DE INVENTARIO POR SU ID
    Private Sub BuscarTipoInventario()
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader
        Try
            dr = cnx.consulta("select * from tipoinventario where id_tipoinventario=" & IdTipoInventarioSql() & "")
            ' When the id has no row, the form is left exactly as it was.
            If dr.HasRows Then
                dr.Read()
                ' Marks the form as holding an existing record: txtID is locked, and Guardar and
                ' Eliminar replace Insertar.
                insertar = True
                txtID.Enabled = False
                MostrarBotones(True)
                ' Columns are read by position: 1 is the type name, 2 the days value and 4 the
                ' status; a NULL column leaves the control's current value.
                If Not dr.GetValue(1) Is DBNull.Value Then
                    txtInventario.Text = dr.GetValue(1)

                End If

                If Not dr.GetValue(2) Is DBNull.Value Then
                    numericRango.Value = dr.GetValue(2)

                End If
                If Not dr.GetValue(4) Is DBNull.Value Then
                    ' Status 1 shows image 0 and "Desactivar"; any other value shows image 1 and
                    ' "Activar", matching what TSEliminar will then do.
                    If dr.GetValue(4) = 1 Then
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
            dr.Close()
            cnx.Desconectar()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "DatosFacturaCliente")
            MsgBox("No cargo correctamente el tipo de inventario ", MsgBoxStyle.OkOnly, "Puro Pollo")
        End Try
    End Sub


#End Region

#Region "Funciones para Finalizar accion"

    Public Sub finalizar(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' limpiar runs here and again inside the Load handler, after the connection objects are
        ' recreated.
        limpiar()
        FormAltaTipoInventario_Load(sender, e)

    End Sub

    Private Sub limpiar()
        ' txtID and txtBuscar carry AccessibleName 0 only during the RecorrerControles pass and
        ' get 1 again right after it, so this order around the call must be kept.
        txtID.AccessibleName = 0
        txtBuscar.AccessibleName = 0
        funciones.RecorrerControles(Me, False)
        txtID.AccessibleName = 1
        txtBuscar.AccessibleName = 1

        ' Returns to the new-record state: the id is editable, insertar is False, days is 0, the
        ' status is active with the "Desactivar" button, and only Insertar is visible.
        txtID.Enabled = True
        txtID.Focus()


        insertar = False
        numericRango.Value = 0
        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
        TSEliminar.Text = "Desactivar"
        activo = True
        MostrarBotones(False)

    End Sub

#End Region

#Region "Controles"

    Private Sub DataGridTipoInventario_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridTipoInventario.CellDoubleClick
        ' Column 0 of the grid holds the id; a missing or empty cell does nothing, so
        ' double-clicking a blank row does not load a record.
        If DataGridTipoInventario.CurrentRow IsNot Nothing AndAlso DataGridTipoInventario.Item(0, DataGridTipoInventario.CurrentRow.Index).Value IsNot Nothing AndAlso DataGridTipoInventario.Item(0, DataGridTipoInventario.CurrentRow.Index).Value.ToString <> "" Then
            txtID.Text = DataGridTipoInventario.Item(0, DataGridTipoInventario.CurrentRow.Index).Value.ToString
            BuscarTipoInventario()

        End If
    End Sub

    Private Sub ComboCriterio_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboCriterio.SelectedIndexChanged

    End Sub

    Private Sub txtBuscar_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBuscar.KeyUp

    End Sub

    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        ' An enabled txtID means no record is loaded, so the next id is fetched and the fields are
        ' cleared for a new entry; otherwise the loaded record is dropped through finalizar. In
        ' both cases only Insertar ends up visible.
        If txtID.Enabled Then
            MostrarID()
            funciones.RecorrerControles(Me, False)
            insertar = False
            TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
            TSEliminar.Text = "Desactivar"
            activo = True
        Else
            finalizar(sender, e)
        End If
        MostrarBotones(False)
    End Sub

    Private Sub txtID_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyUp
        ' Enter with a non-empty id loads that row; other keys only edit the text.
        If txtID.Text.Length > 0 Then
            If e.KeyCode = Keys.Enter Then
                BuscarTipoInventario()
            End If
        End If
    End Sub

    Private Sub txtID_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    Private Sub btnBuscarCriterio_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscarCriterio.Click
        ' An empty returned string means the search worked; anything else is shown as an error.
        Dim MSJ As String = ClassBusquedas.Buscar(ComboCriterio, cbBool, TablaParaBuscar, txtBuscar.Text, dtpFecha, DataGridTipoInventario, "")
        If Not MSJ = "" Then
            MessageBox.Show(MSJ, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub txtBuscar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBuscar.TextChanged
        ' Every keystroke in the search box runs the search through the button's click handler.
        btnBuscarCriterio.PerformClick()
    End Sub

    Private Sub ComboCriterio_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles ComboCriterio.SelectionChangeCommitted
        btnBuscarCriterio.PerformClick()
    End Sub

    Private Sub FormAltaTipoInventario_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        ' Permissions are applied first; then txtID gets the next id and only Insertar is shown,
        ' so the form opens ready for a new record.
        perfil.PermisosVentana(Me)
        MostrarID()
        MostrarBotones()

        funciones.BuscaTextoCombo(ComboCriterio, "TIPO")
    End Sub

    ''' <summary>
    ''' True is for a loaded record (Eliminar and Guardar shown, Insertar hidden); the default False
    ''' gives the opposite and is used for new entries.
    ''' </summary>
    Private Sub MostrarBotones(Optional Mostrar As Boolean = False)

        TSEliminar.Visible = Mostrar
        TSGuardar.Visible = Mostrar
        TSInsertar.Visible = Not Mostrar
    End Sub

    Private Sub MostrarID()
        ' The id is only shown and locked here; Alta's insert does not include txtID.
        txtID.Text = cnx.ultimo_id("tipoinventario", "lannenexadministrativo")
        txtID.Enabled = False
        txtInventario.Focus()
    End Sub


    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' The list holds only active types (status=1), so inactive ones are reached by id or
        ' through the grid; the picker receives txtID and txtInventario, and a filled id is then
        ' loaded in full.
        Call ClassBusquedas.MuestraInventario(cnx.DataTable("select id_tipoinventario as id,tipo,dias,fechaalta as fecha from tipoinventario where status=1; "), txtID, txtInventario, 0, 1, Me, 5)

        If txtID.Text.Length > 0 Then
            BuscarTipoInventario()
        End If
    End Sub

#End Region

End Class
