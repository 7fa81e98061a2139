' A Windows form for keeping a client's billing data (RFC, business name and address) in the
' clientefactura table, keyed by the client's id. The user types or picks an id, and
' DatosFacturaCliente loads the joined row, which switches the toolbar from insert to save and
' deactivate. The toolbar handlers check that the row exists, ask for confirmation, and then call
' one of the four SQL routines, each of which logs to Bitacora and reports MySqlException itself.
' A successful save re-runs the Load handler to reset everything. The address combos cascade from
' state to city to postal code to neighbourhood, each one refilled from its parent's selected
' value.
Imports System.Windows.Forms.DialogResult
Public Class FormAltaClienteFactura
    ''' <summary>
    ''' cnx and funciones are created only in the Load handler, so every other handler depends on
    ''' Load having run first.
    ''' </summary>
    Dim cnx As ClassConexion
    Dim funciones As ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' activo decides whether TSEliminar deactivates or reactivates the loaded record. It is reset
    ''' to True on clear and set from the status column on load.
    ''' </summary>
    Dim insertar, nuevo, activo As Boolean

    'para buscar
    Dim TablaParaBuscar As DataTable = Nothing


    ''' <summary>
    ''' Fills the branch and state lists, then calls the cascade handlers directly so that the city,
    ''' postal code and neighbourhood lists follow the state selected first, and finishes by
    ''' clearing the form. Finalizar calls this again after each save to refresh the lists and reset
    ''' the inputs.
    ''' </summary>
    Private Sub FormClienteFactura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cnx = New ClassConexion
        funciones = New ClassFunciones

        cnx.LlenarCombo("select * from sucursal where status=1 order by nombre;", ComboSucursal, "nombre", "id_sucursal")
        cnx.LlenarCombo("select * from estado where status=1;", ComboEstado, "estado", "id_estado")
        ComboEstado_SelectionChangeCommitted(sender, e)

        comboCiudad_SelectionChangeCommitted(sender, e)

        comboCP_SelectionChangeCommitted(sender, e)
        Limpiar()
    End Sub
    ''' <summary>
    ''' The table passed in becomes both the source that searches filter and the grid's data, and
    ''' search criteria are built from its columns. Grid double-clicks later read column 0 of this
    ''' table as the client id.
    ''' </summary>
    Public Sub Configura(dt As DataTable, iCol As Integer, iText As Integer)
        'Cargamos la tabla para realizar las busquedas
        TablaParaBuscar = dt
        ClassBusquedas.CargarCriteriosDeBusqueda(TablaParaBuscar, ComboCriterio)
        DataGridFacturaCliente.DataSource = dt
    End Sub

    ''' <summary>
    ''' Builds the INSERT with each typed text escaped and the combo ids taken from SelectedValue.
    ''' Both dates are stamped with now(). The True argument makes manipuladorDatos return the id
    ''' that is then passed to Bitacora.
    ''' </summary>
    Private Function AltaFacturaCliente() As Boolean
        Try
            Dim id As Integer

            id = cnx.manipuladorDatos("insert into clientefactura set  rfc = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtRFC.Text) & "' ," &
                                      " razonsocial = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtRazon.Text) & "'," &
                                      " calle = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtCalle.Text) & "'," &
                                      " numeroint = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtNumInt.Text) & "'," &
                                      " numeroext = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtNumExt.Text) & "'," &
                                      " colonia = '" & ComboColonia.SelectedValue & "'," &
                                      " cp = '" & comboCP.SelectedValue & "'," &
                                      " ciudad= '" & comboCiudad.SelectedValue & "'," &
                                      " estado= '" & ComboEstado.SelectedValue & "'," &
                                      " id_cliente= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "'," &
                                      " actualizacion= now()," &
                                      " fechaalta= now()," &
                                      " id_sucursal= '" & ComboSucursal.SelectedValue & "'" &
                                      "; ", True)

            ' Reached only if the insert raised no MySqlException, so the log entry records the
            ' returned id of the new row.
            cnx.Bitacora(id, "clientefactura", "INSERT")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "AltaFacturaCliente()")
            MsgBox("No se guardo correctamente los datos de Facturacion del Cliente.", MsgBoxStyle.OkOnly, "Sistema Comercial")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Rewrites every address and name field of the row whose id_cliente matches txtID and
    ''' refreshes actualizacion. The branch and the creation date are not touched. False is passed
    ''' because no new id is needed, and the log uses the client id instead.
    ''' </summary>
    Private Function ModificarFacturaCliente() As Boolean
        Try
            cnx.manipuladorDatos("update clientefactura set  rfc = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtRFC.Text) & "' ," &
                                      " razonsocial = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtRazon.Text) & "'," &
                                      " calle = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtCalle.Text) & "'," &
                                      " numeroint = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtNumInt.Text) & "'," &
                                      " numeroext = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtNumExt.Text) & "'," &
                                      " colonia = '" & ComboColonia.SelectedValue & "'," &
                                      " cp = '" & comboCP.SelectedValue & "'," &
                                      " ciudad= '" & comboCiudad.SelectedValue & "'," &
                                      " estado= '" & ComboEstado.SelectedValue & "'," &
                                      " actualizacion= now()" &
                                      " where id_cliente= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "'" &
                                      "; ", False)
            cnx.Bitacora(txtID.Text, "clientefactura", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "ModificarFacturaCliente()")
            MsgBox("No se modifico correctamente los datos de facturacion del Cliente.", MsgBoxStyle.OkOnly, "Sistema Comercial")
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Marks the record inactive by setting status to 0 instead of deleting it.
    ''' ActivaFacturaCliente sets the same column back to 1.
    ''' </summary>
    Private Function BajaFacturaCliente() As Boolean
        Try
            cnx.manipuladorDatos("update clientefactura set  status= '0', " &
                                 " actualizacion = now() " &
                                  " where id_cliente= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "';", False)
            cnx.Bitacora(txtID.Text, "CLIENTEFACTURA", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "BajaFacturaCliente()")
            MsgBox("No se dio de baja los datos de facturacion del Cliente.", MsgBoxStyle.OkOnly, "Sistema Comercial")
            Return False
        End Try

        Return True
    End Function

    Private Function ActivaFacturaCliente() As Boolean
        Try
            cnx.manipuladorDatos("update clientefactura set status= '1', " &
                                 " actualizacion = now() " &
                                  " where id_cliente= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "';", False)
            cnx.Bitacora(txtID.Text, "CLIENTEFACTURA", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "ActivaFacturaCliente()")
            MsgBox("No se activo correctamente los datos de facturacion del Cliente.", MsgBoxStyle.OkOnly, "Sistema Comercial")
            Return False
        End Try

        Return True
    End Function

    Private Sub Finalizar(sender As Object, e As EventArgs)
        FormClienteFactura_Load(sender, e)
    End Sub

    ''' <summary>
    ''' Clears the inputs and returns the form to insert mode. txtID and txtBuscar carry
    ''' AccessibleName 0 only during the RecorrerControles pass and 1 afterwards, so whatever that
    ''' pass does with the value applies to them just then. The toolbar is left showing only
    ''' TSInsertar.
    ''' </summary>
    Private Sub Limpiar()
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
        MostrarBotones()
    End Sub

    ''' <summary>
    ''' Called with no argument it shows only the insert button. Passing True swaps in save and
    ''' deactivate, which is done once an existing record is loaded.
    ''' </summary>
    Private Sub MostrarBotones(Optional Mostrar As Boolean = False)
        TSInsertar.Visible = Not Mostrar
        TSGuardar.Visible = Mostrar
        TSEliminar.Visible = Mostrar
    End Sub

    ''' <summary>
    ''' Does the same reset as Limpiar for the inputs and delete button, but leaves txtBuscar and
    ''' the toolbar buttons as they are.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        txtID.Enabled = True
        txtID.AccessibleName = 0
        funciones.RecorrerControles(Me, False)
        txtID.AccessibleName = 1
        insertar = False
        txtID.Focus()
        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
        TSEliminar.Text = "Desactivar"
        activo = True
    End Sub

    ''' <summary>
    ''' RecorrerControles(Me, True) runs first, and ModuloVariablesGlobales.validar is read right
    ''' after it. When the flag is True nothing is saved and it is reset to False, so the next click
    ''' starts fresh.
    ''' </summary>
    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        funciones.RecorrerControles(Me, True)
        If Not ModuloVariablesGlobales.validar Then
            Dim existe As Boolean = cnx.devolverRegistro(Me.Name, "select * from clientefactura where id_cliente = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "'")
            Dim respuesta As Integer
            Dim operacion As Boolean

            ' An existing id only shows a notice. operacion then stays False, and the form keeps
            ' its contents.
            If existe Then
                respuesta = MsgBox("Este registro ya existe.", MsgBoxStyle.OkCancel, "Sistema Comercial")
            Else
                respuesta = MsgBox("¿Desea guardar el registro?", MsgBoxStyle.OkCancel, "Sistema Comercial")
                If respuesta = vbOK Then
                    operacion = AltaFacturaCliente()
                End If
            End If

            If operacion Then
                Finalizar(sender, e)
            End If
        Else
            ModuloVariablesGlobales.validar = False
        End If
    End Sub

    ''' <summary>
    ''' Follows the same validation pattern as insert, but only updates a row that already exists. A
    ''' blank id skips the lookup entirely, so no message appears.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        funciones.RecorrerControles(Me, True)
        If Not ModuloVariablesGlobales.validar Then
            Dim operacion As Boolean

            If Not txtID.Text = "" Then
                Dim existe As Boolean = cnx.devolverRegistro(Me.Name, "select * from clientefactura where id_cliente = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "'")
                Dim respuesta As Integer

                If existe Then
                    respuesta = MsgBox("¿Esta seguro de Actualizar este registro?", MsgBoxStyle.OkCancel, "Sistema Comercial")
                    If respuesta = vbOK Then
                        operacion = ModificarFacturaCliente()
                    End If
                Else
                    respuesta = MsgBox("Los datos de facturacion de sucursal que quiere actualizar no existe.", MsgBoxStyle.OkOnly, " Sistema Comercial")
                End If
            End If

            If operacion Then
                Finalizar(sender, e)
            End If
        Else
            ModuloVariablesGlobales.validar = False
        End If
    End Sub

    ''' <summary>
    ''' No validation pass runs here. The activo flag, set when the record was loaded, picks between
    ''' deactivating and activating, and the form reloads after the user presses OK.
    ''' </summary>
    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Dim existe As Boolean = cnx.devolverRegistro(Me.Name, "select * from clientefactura where id_cliente = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "'")

        If existe Then
            Dim respuesta As Integer
            Dim operacion As Boolean

            If activo Then
                respuesta = MsgBox("¿Esta seguro de desactivar este registro?", MsgBoxStyle.OkCancel, "Sistema Comercial")

                If respuesta = vbOK Then
                    operacion = BajaFacturaCliente()
                    Finalizar(sender, e)
                End If
            Else
                respuesta = MsgBox("¿Esta seguro de Activar este registro?", MsgBoxStyle.OkCancel, "Sistema Comercial")

                If respuesta = vbOK Then
                    operacion = ActivaFacturaCliente()
                    Finalizar(sender, e)
                End If
            End If
        End If
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        funciones.GuardarExcel(ProgressBarFacturaCliente, DataGridFacturaCliente, lblPorcentaje, "", True, True)
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick from the full client list into txtID and txtNombre, then loads that
    ''' client's billing data, if any exists.
    ''' </summary>
    Private Sub btnBuscarCliente_Click(sender As Object, e As EventArgs) Handles btnBuscarCliente.Click
        ClassBusquedas.MuestraInventario(cnx.DataTable("select id_cliente, nombre, apellido, telefono, calle, numero, id_colonia, status from cliente"), txtID, txtNombre, 0, 1, Me, 5)
        DatosFacturaCliente()
    End Sub

    ''' <summary>
    ''' Enter loads the billing data for the typed id, and F1 opens the same picker as the search
    ''' button.
    ''' </summary>
    Private Sub txtID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtID.KeyDown
        If e.KeyCode = Keys.Return Then
            DatosFacturaCliente()
        ElseIf e.KeyCode = Keys.F1 Then
            btnBuscarCliente_Click(sender, e)
        End If
    End Sub


    ''' <summary>
    ''' Reads the billing row joined to its client. The inner join means a client with no billing
    ''' row returns nothing, and in that case the form keeps its current values and stays in insert
    ''' mode. Only the first row is read. Columns are addressed by position in the select list: 1 is
    ''' RFC, 6 through 9 are colonia, cp, ciudad and estado, 11 is the client's name and 12 is
    ''' status. Any column that comes back NULL blanks its text box.
    ''' </summary>
    Public Sub DatosFacturaCliente()
        Dim result As MySql.Data.MySqlClient.MySqlDataReader
        Dim ciudad As Object = Nothing, cp As Object = Nothing, colonia As Object = Nothing
        Try
            result = cnx.consulta("select cf.id_clientefactura, cf.rfc, cf.razonsocial," &
                            "cf.calle, cf.numeroint, cf.numeroext, " &
                            " cf.colonia, cf.cp, cf.ciudad," &
                            "cf.estado, c.id_cliente, c.nombre, " &
                            "cf.status from " &
                            " clientefactura cf" &
                            " inner join " &
                            " cliente c on (c.id_cliente = cf.id_cliente) " &
                            " where c.id_cliente ='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "';")

            ' On a hit, the id box is locked so the loaded key cannot be edited before saving.
            If result.HasRows Then
                txtID.Enabled = False
                result.Read()

                'rfc
                If Not result.GetValue(1) Is DBNull.Value Then
                    txtRFC.Text = result.GetValue(1)
                Else
                    txtRFC.Text = ""
                End If

                'razon soc
                If Not result.GetValue(2) Is DBNull.Value Then
                    txtRazon.Text = result.GetValue(2)
                Else
                    txtRazon.Text = ""
                End If

                'calle
                If Not result.GetValue(3) Is DBNull.Value Then
                    txtCalle.Text = result.GetValue(3)
                Else
                    txtCalle.Text = ""
                End If

                'num int
                If Not result.GetValue(4) Is DBNull.Value Then
                    txtNumInt.Text = result.GetValue(4)
                Else
                    txtNumInt.Text = ""
                End If

                'num ext
                If Not result.GetValue(5) Is DBNull.Value Then
                    txtNumExt.Text = result.GetValue(5)
                Else
                    txtNumExt.Text = ""
                End If

                'combo estado
                If Not result.GetValue(9) Is DBNull.Value Then
                    ' SelectionChangeCommitted is raised only by user selection. Setting
                    ' SelectedValue here does not refill the city, CP or colonia lists, so they are
                    ' refilled below once the reader is closed.
                    ComboEstado.SelectedValue = result.GetValue(9)
                Else
                    ComboEstado.DataSource = Nothing
                End If

                'combo ciudad
                If Not result.GetValue(8) Is DBNull.Value Then
                    ' City, postal code and neighbourhood are only held here, because their lists
                    ' can be refilled for this state only after the reader is closed.
                    ciudad = result.GetValue(8)
                Else
                    comboCiudad.DataSource = Nothing
                End If

                'combo cp
                If Not result.GetValue(7) Is DBNull.Value Then
                    cp = result.GetValue(7)
                Else
                    comboCP.SelectedValue = Nothing
                End If

                'combo colonia
                If Not result.GetValue(6) Is DBNull.Value Then
                    colonia = result.GetValue(6)
                Else
                    ComboColonia.DataSource = Nothing
                End If

                'nombre
                If Not result.GetValue(11) Is DBNull.Value Then
                    txtNombre.Text = result.GetValue(11)
                Else
                    txtNombre.Text = ""
                End If

                ' A status of 1 offers Desactivar with image 0, and any other value offers Activar
                ' with image 1. A NULL status leaves the button as it was.
                If Not result.GetValue(12) Is DBNull.Value Then
                    If result.GetValue(12) = 1 Then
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
                MostrarBotones(True)
            End If
            ' The reader is closed and Desconectar is called before the cascade refills below run
            ' their own queries.
            result.Close()
            cnx.Desconectar()
            ' Each level refills only when its saved value exists and its parent has a selection.
            ' For example, with stored state 5 and city 12, the city list is loaded for id_estado
            ' 5 and then set to 12, which lets the postal code list load for city 12.
            If Not ciudad Is Nothing AndAlso Not ComboEstado.SelectedValue Is Nothing Then
                cnx.LlenarCombo("select * from ciudad where id_estado=" & ComboEstado.SelectedValue & " and status=1;", comboCiudad, "ciudad", "id_ciudad")
                comboCiudad.SelectedValue = ciudad
            End If
            If Not cp Is Nothing AndAlso Not comboCiudad.SelectedValue Is Nothing Then
                cnx.LlenarCombo("select * from cp where id_ciudad= " & comboCiudad.SelectedValue & " and status=1", comboCP, "cp", "id_cp")
                comboCP.SelectedValue = cp
            End If
            If Not colonia Is Nothing AndAlso Not comboCP.SelectedValue Is Nothing Then
                cnx.LlenarCombo("select * from colonia where id_cp=" & comboCP.SelectedValue & " and status=1", ComboColonia, "nombre", "id_colonia")
                ComboColonia.SelectedValue = colonia
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "DatosFacturaCliente")
            MsgBox("No se pudo actualizar el usuario", MsgBoxStyle.OkOnly, "Sistema Comercial")
        End Try
    End Sub

    ''' <summary>
    ''' Column 0 of the current row is taken as the client id, and a blank cell is ignored.
    ''' </summary>
    Private Sub DataGridFacturaCliente_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridFacturaCliente.CellDoubleClick
        If Not Convert.ToString(DataGridFacturaCliente(0, DataGridFacturaCliente.CurrentRow.Index).Value) = "" Then
            txtID.Text = DataGridFacturaCliente(0, DataGridFacturaCliente.CurrentRow.Index).Value.ToString
            DatosFacturaCliente()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the id box numeric, which matters because the id is also placed into the lookup
    ''' queries.
    ''' </summary>
    Private Sub txtID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtCP_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub ComboCriterio_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboCriterio.SelectionChangeCommitted
        btnBuscar.PerformClick()
    End Sub

    ''' <summary>
    ''' Both typing in the search box and changing the criterion run the same filter immediately.
    ''' Buscar returns an empty string on success, and otherwise the text to show.
    ''' </summary>
    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        btnBuscar.PerformClick()
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Dim error_ As String
        error_ = ClassBusquedas.Buscar(ComboCriterio, cbBool, TablaParaBuscar, txtBuscar.Text, dtpFecha, DataGridFacturaCliente, "")
        If error_ <> "" Then
            MessageBox.Show(error_, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
    End Sub
    ''' <summary>
    ''' Window permissions are applied each time the form is shown, and the search criterion
    ''' defaults to the entry whose text is NOMBRE.
    ''' </summary>
    Private Sub FormAltaClienteFactura_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        perfil.PermisosVentana(Me)
        txtID.Focus()
        funciones.BuscaTextoCombo(ComboCriterio, "NOMBRE")
    End Sub

    ''' <summary>
    ''' These text boxes hand each key press to funciones.TAB.
    ''' </summary>
    Private Sub txtRFC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRFC.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtRazon_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRazon.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtCalle_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCalle.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtNumExt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumExt.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtNumInt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumInt.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtColonia_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtCiudad_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtEstado_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' A committed state change reloads the active cities for it and then cascades to the city
    ''' handler, which refills postal codes and neighbourhoods in turn.
    ''' </summary>
    Private Sub ComboEstado_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboEstado.SelectionChangeCommitted
        cnx.LlenarCombo("select * from ciudad where id_estado=" & ComboEstado.SelectedValue & " and status=1;", comboCiudad, "ciudad", "id_ciudad")
        comboCiudad_SelectionChangeCommitted(sender, e)
    End Sub

    ''' <summary>
    ''' When no city is selected, the postal code list is emptied both through its DataSource and
    ''' its Items, and the neighbourhood list is unbound. This stops stale children from a previous
    ''' city from remaining selectable.
    ''' </summary>
    Private Sub comboCiudad_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles comboCiudad.SelectionChangeCommitted
        If comboCiudad.SelectedValue = Nothing Then
            comboCiudad.DataSource = Nothing
            comboCP.DataSource = Nothing
            comboCP.Items.Clear()
            ComboColonia.DataSource = Nothing
        Else
            cnx.LlenarCombo("select * from cp where id_ciudad= " & comboCiudad.SelectedValue & " and status=1", comboCP, "cp", "id_cp")
            comboCP_SelectionChangeCommitted(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The end of the cascade: a postal code either loads its active neighbourhoods or, when none
    ''' is selected, unbinds itself and the neighbourhood list.
    ''' </summary>
    Private Sub comboCP_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles comboCP.SelectionChangeCommitted
        If comboCP.SelectedValue = Nothing Then
            comboCP.DataSource = Nothing
            ComboColonia.DataSource = Nothing
        Else
            cnx.LlenarCombo("select * from colonia where id_cp=" & comboCP.SelectedValue & " and status=1", ComboColonia, "nombre", "id_colonia")
        End If
    End Sub
End Class
