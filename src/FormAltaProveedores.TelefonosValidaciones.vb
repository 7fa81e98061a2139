' Manages the telephone list, reset, lookup and keystroke filtering of the supplier entry form. A
' phone either goes into the in-memory TelTable bound to DataGridTelefono, while insertartelefono
' is False, or is inserted straight into proveedortelefono and the grid is then reloaded by
' MostrarTelefono. The class flags insertar and insertartelefono choose the add and delete paths,
' and btnNuevo_Click and limpiar set both back to False. A supplier is loaded by putting its id in
' txtID and calling BuscarProveedor, from the grid double click, Enter in txtID or the phone
' search picker. Most handlers catch exceptions and pass the message to cnx.Log instead of letting
' them reach the user.
Partial Public Class FormAltaProveedores
    Inherits System.Windows.Forms.Form

#Region "Telefono"
    'Agrega un telefono nuevo en el DataGridView 
    Private Sub AgregarTelefono()
        Try
            ' Fax flag stored with the phone: 1 when CheckFax is checked, 0 otherwise.
            Dim tel As Integer

            If CheckFax.Checked = True Then
                tel = 1
            Else
                tel = 0
            End If


            ' Values are added by position, so their order must match TelTable's columns; the
            ' trailing "0" fills the slot that holds the database id for saved rows, which the
            ' delete handler reads from column 4.
            If insertartelefono = False Then ' si no esta activado el insertartelefono solo agrega los al datagridview
                TelTable.Rows.Add(txtTelefonoOtro.Text, txtExtension.Text, txtDetalle.Text, tel, "0")
                ' Rebinding keeps the grid on TelTable, since MostrarTelefono may have replaced
                ' its DataSource with a query result.
                DataGridTelefono.DataSource = TelTable
            Else
                ' si esta el insertar activado inserta el telefono en la base
                Dim res As Integer = cnx.manipuladorDatos("insert into proveedortelefono set  telefono='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtTelefonoOtro.Text) & "',  fax='" & tel &
                              "',  detalle='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtDetalle.Text) & "',  extension='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtExtension.Text) & "',  actualizacion=now(),  id_proveedor= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "';", True)
                ' The value returned by the insert call is what Bitacora logs for the INSERT; the
                ' grid is then reloaded from the database so it shows only saved, active phones
                ' with their ids.
                cnx.Bitacora(res, "PROVEEDORTELEFONO", "INSERT")
                MostrarTelefono()
            End If


            ' Inputs are cleared only when the add succeeds; an exception jumps to the Catch
            ' first, so the typed phone stays for another try.
            limpiartelefono()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "AgregarTelefono")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarTelefono")
        End Try
    End Sub

    ''' <summary>
    ''' Puts the cursor back on the phone box and empties the phone, extension, detail and fax
    ''' inputs so the next number can be typed.
    ''' </summary>
    Private Sub limpiartelefono()
        txtTelefonoOtro.Focus()
        txtTelefonoOtro.Text = ""
        txtExtension.Text = ""
        txtDetalle.Text = ""
        CheckFax.Checked = False

    End Sub
#End Region


#Region "Insertar Nuevo"
    ''' <summary>
    ''' Works as a toggle. If txtID is already locked, the whole form is reset and reloaded through
    ''' Finalizar; otherwise txtID is locked, given an id, the controls are cleared and the
    ''' in-memory phone list is emptied.
    ''' </summary>
    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        Dim DT As New DataTable
        Try
            If txtID.Enabled = False Then
                Finalizar(sender, e)
            Else

                txtID.Enabled = False
                MostrarID()
                ' txtNumInt's AccessibleName is 0 only while RecorrerControles runs and is set
                ' back to 1 right after; limpiar uses the same toggle on four controls.
                txtNumInt.AccessibleName = 0
                funciones.RecorrerControles(Me, False)
                txtNumInt.AccessibleName = 1

                ' Binding TelTable first ensures the Rows.Clear below empties the in-memory list
                ' and not a database result table.
                DataGridTelefono.DataSource = TelTable
                DT = DataGridTelefono.DataSource
                DT.Rows.Clear()
            End If

            funciones.limpiarchecklistbox(Me.CheckedTipoArticuloProveedor)

            lblIDProveedor.Text = ""


            ' With both flags False, added phones stay in the grid and deletions only remove grid
            ' rows until the supplier is saved.
            insertar = False
            insertartelefono = False
            Me.CheckSucursal.Checked = False
            ' Image 0 and the text "Desactivar" match activo = True, so a new supplier starts out
            ' active.
            Me.TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
            Me.TSEliminar.Text = "Desactivar"
            activo = True
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")
        End Try
    End Sub

    'finaliza algunos procesos
    Private Sub Finalizar(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Full reset: limpiar clears the inputs, then the form's Load handler is run again to
        ' rebuild its initial state.
        Try

            limpiar()
            FormAltaProveedores_Load(sender, e)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Finalizar()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Finalizar")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the whole form for a new supplier: controls, phone inputs, flags, checkboxes and
    ''' article types, then sets a fresh id in txtID and empties TelTable.
    ''' </summary>
    Private Sub limpiar()
        Try
            Dim DT As New DataTable
            txtMail.Clear()
            ' These four controls get AccessibleName 0 only for the RecorrerControles call and 1
            ' right after it.
            txtID.AccessibleName = 0
            txtNumInt.AccessibleName = 0
            txtRFC.AccessibleName = 0
            txtBuscar.AccessibleName = 0
            funciones.RecorrerControles(Me, False)
            txtID.AccessibleName = 1
            txtNumInt.AccessibleName = 1
            txtBuscar.AccessibleName = 1
            txtRFC.AccessibleName = 1

            limpiartelefono()
            txtNombre.Focus()
            insertar = False
            insertartelefono = False
            CheckFactura.Checked = False
            CheckSucursal.Checked = False
            ' MostrarID runs after the clearing above, so txtID ends up holding the value from
            ' cnx.ultimo_id, not an empty string.
            MostrarID()
            funciones.limpiarchecklistbox(Me.CheckedTipoArticuloProveedor)

            DataGridTelefono.DataSource = TelTable
            DT = DataGridTelefono.DataSource
            DT.Rows.Clear()

            Me.TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
            Me.TSEliminar.Text = "Desactivar"
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "limpiar()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiar()")
        End Try
    End Sub

    Private Sub txtDetalle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDetalle.KeyDown
        Try

            ' Enter in the detail box adds a phone only when a number was typed; the Agregar
            ' button calls AgregarTelefono without this check.
            If txtTelefonoOtro.Text.Length > 0 Then
                If e.KeyCode = Keys.Enter Then
                    AgregarTelefono()
                End If
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "txtDetalle_KeyDown")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtDetalle_KeyDown")
        End Try
    End Sub
#End Region


#Region "Buscar y Mostrar"
    'muestra los datos del proveedor 
    Private Sub DataGridProveedores_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridProveedores.CellDoubleClick
        Try

            ' Column 0 of the selected row holds the supplier id; an empty cell loads nothing.
            If DataGridProveedores.Item(0, DataGridProveedores.CurrentRow.Index).Value.ToString <> "" Then
                txtID.Text = DataGridProveedores.Item(0, DataGridProveedores.CurrentRow.Index).Value.ToString
                BuscarProveedor()
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridProveedores_CellDoubleClick")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridProveedores_CellDoubleClick")
        End Try
    End Sub

    ''' <summary>
    ''' Keystroke filter for the extra phone box: funciones.TAB, then funciones.SoloNumeros.
    ''' </summary>
    Private Sub txtTelefono_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelefonoOtro.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtExtension_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExtension.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub DataGridTelefono_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridTelefono.CellDoubleClick
        Try
            ' Nothing is removed unless the confirmation returns vbOK.
            If funciones.MensajeRespuesta("¿Esta seguro de eliminar este numero de telefono?") = vbOK Then

                ' This branch depends on insertar, not insertartelefono: when it is False only the
                ' grid row goes away and the database is not touched.
                If insertar = False Then
                    DataGridTelefono.Rows.RemoveAt(DataGridTelefono.CurrentRow.Index)
                Else
                    Dim id As String
                    ' Rows with an empty phone in column 0 are skipped; column 4 carries
                    ' id_proveedortelefono from MostrarTelefono's query.
                    If DataGridTelefono.Item(0, DataGridTelefono.CurrentRow.Index).Value.ToString <> vbNullString Then
                        id = DataGridTelefono.Item(4, DataGridTelefono.CurrentRow.Index).Value.ToString
                        ' Soft delete: status is set to 0 and MostrarTelefono filters status <> 0,
                        ' so the row disappears after the reload below.
                        cnx.manipuladorDatos("update proveedortelefono set status=0 where id_proveedortelefono = " & id & ";", False)
                        cnx.Bitacora(CInt(id), "PROVEEDORTELEFONO", "DELETE")
                        MostrarTelefono()
                    End If
                End If
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridTelefono_CellDoubleClick")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridTelefono_CellDoubleClick")
        End Try
    End Sub

    Private Sub txtMail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMail.Leave
        Try
            ' An empty address skips the check; when funciones.VerificarCorreo returns True, focus
            ' goes back to txtMail.
            If txtMail.Text <> "" Then
                Dim resp As Boolean
                resp = funciones.VerificarCorreo(txtMail.Text)
                If resp = True Then
                    txtMail.Focus()
                End If
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "txtMail_Leave")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtMail_Leave")
        End Try
    End Sub

    Private Sub MostrarTelefono() ' muestra los telefono del proveedor en el DataGridView
        Try
            ' The column order telefono, fax, detalle, extension, id_proveedortelefono is relied
            ' on by the delete handler, which reads the id at index 4; only MySqlException is
            ' caught here.
            DataGridTelefono.DataSource = cnx.DataTable("select telefono,fax,detalle,extension,id_proveedortelefono  from proveedortelefono where id_proveedor ='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtID.Text) & "' and status <> 0 ;")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarTelefono")
        End Try

    End Sub

    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyUp
        Try

            ' Looks up the supplier only on Enter and only when txtID is not empty.
            If e.KeyCode = Keys.Enter And txtID.Text.Length > 0 Then
                BuscarProveedor()
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "txtID_KeyUp")
        End Try
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Try
            ' Buscar returns a message string; any non-empty result is shown as an error box, an
            ' empty one means the search ran.
            Dim Respuesta As String = ClassBusquedas.Buscar(ComboCriterio, cbBool, TablaParaBuscar, txtBuscar.Text, dtpFecha, DataGridProveedores, "")
            If Respuesta <> "" Then
                MessageBox.Show(Respuesta, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        End Try
    End Sub
#End Region

#Region "Combobox de buscar"
    Private Sub txtBuscar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuscar.TextChanged
        ' Every edit of the search text reruns the search through the button's Click handler, so
        ' results follow the typing.
        btnBuscar.PerformClick()
    End Sub

    Private Sub ComboCriterio_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboCriterio.SelectedIndexChanged
        ' Changing the criterion reruns the search with the current text.
        btnBuscar.PerformClick()
    End Sub

    Private Sub FormAltaProveedores_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' When the form is shown it gets a supplier id and selects "NOMBRE" as the search
        ' criterion.
        MostrarID()
        funciones.BuscaTextoCombo(ComboCriterio, "NOMBRE")
    End Sub

    Private Sub MostrarID()
        ' txtID always gets its value from the database and is locked, so the user does not type
        ' the id for a new supplier.
        txtID.Text = cnx.ultimo_id("proveedor", "lannenexadministrativo")
        txtID.Enabled = False
        txtNombre.Focus()
    End Sub

#End Region

#Region "CBillioCP y Colonia"
    Private Sub comboCiudad_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboCiudad.SelectionChangeCommitted
        Try
            ' A city change refills postal codes and then colonias; a postal code change refills
            ' only colonias.
            LlenarComboCP()
            LlenarComboColonia()

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "comboCiudad_SelectionChangeCommitted")
        End Try
    End Sub

    Private Sub ComboCP_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboCP.SelectionChangeCommitted
        LlenarComboColonia()
    End Sub
#End Region

#Region "Validaciones"
    ''' <summary>
    ''' RFC box: funciones.nom_KeyPress, then funciones.TAB; the text boxes below use the same pair
    ''' or TAB alone.
    ''' </summary>
    Private Sub txtRFC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFC.KeyPress
        funciones.nom_KeyPress(sender, e)
        funciones.TAB(e)
    End Sub
    Private Sub txtMail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMail.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub btnNuevo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles btnNuevo.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtCalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        funciones.nom_KeyPress(sender, e)
        funciones.TAB(e)
    End Sub

    Private Sub txtNumEx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumEx.KeyPress
        funciones.nom_KeyPress(sender, e)
        funciones.TAB(e)
    End Sub

    Private Sub txtNumInt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumInt.KeyPress
        funciones.nom_KeyPress(sender, e)
        funciones.TAB(e)
    End Sub

    Private Sub ComboCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboCP.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub comboCiudad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles comboCiudad.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub ComboColonias_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboColonias.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        funciones.nom_KeyPress(sender, e)
        funciones.TAB(e)
    End Sub
#End Region

#Region "Activar y Desactivar Modificacion"
    ''' <summary>
    ''' Insert mode: only the insert button is visible, and save and deactivate are hidden.
    ''' </summary>
    Private Sub ActivarAlta()
        Try
            TSInsertar.Visible = True
            TSGuardar.Visible = False
            TSEliminar.Visible = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ActivarAlta")
        End Try
    End Sub

    ''' <summary>
    ''' Edit mode, the reverse of ActivarAlta; txtID is locked only when it already holds an id.
    ''' </summary>
    Private Sub ActivarModificacion()
        Me.TSInsertar.Visible = False
        Me.TSGuardar.Visible = True
        Me.TSEliminar.Visible = True
        If txtID.Text.Length > 0 Then txtID.Enabled = False
    End Sub

#End Region


    Private Sub RadioInsumo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RadioInsumo.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub RadioServicio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RadioServicio.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub btnBuscarTelefono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarTelefono.Click
        Try

            ' Lists only suppliers with status = 1; the picker writes the chosen id into
            ' lblIDProveedor, and an empty label means nothing was chosen.
            ClassBusquedas.MuestraProveedor(cnx.DataTable("select id_proveedor as num,  nombre, razonsocial /*, homoclave, rfc, email*/ from proveedor where status = 1 " & " /*and insumo = 0*/ ;"), lblIDProveedor, txtNombre, 0, 1, Me, 5)
            If lblIDProveedor.Text.Length > 0 Then
                txtID.Text = lblIDProveedor.Text
                BuscarProveedor()
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBuscarTelefono_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarTelefono_Click")
        End Try
    End Sub

    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        AgregarTelefono()
    End Sub

    ''' <summary>
    ''' Main phone box applies three filters in turn: nom_KeyPress, TAB and SoloNumeros.
    ''' </summary>
    Private Sub txtTelefono_KeyPress_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelefono.KeyPress
        funciones.nom_KeyPress(sender, e)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub RadioInsumo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioInsumo.CheckedChanged
        If RadioInsumo.Checked = True Then
            ' Choosing Insumo loads the article types into the checked list.
            LlenarList()
        End If
    End Sub

    ''' <summary>
    ''' The parameter works in reverse of its name: False, the default, clears and reloads active
    ''' article types, True only unbinds the list.
    ''' </summary>
    Private Sub LlenarList(Optional ByVal Limpiar As Boolean = False)
        If Limpiar = False Then
            funciones.limpiarchecklistbox(Me.CheckedTipoArticuloProveedor)
            cnx.LlenarList("select * from tipoarticuloproveedor where status = 1;", CheckedTipoArticuloProveedor, "tipo", "id_tipoarticuloproveedor")
        Else
            Me.CheckedTipoArticuloProveedor.DataSource = Nothing
        End If
    End Sub

    Private Sub RadioServicio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioServicio.CheckedChanged
        If RadioServicio.Checked = True Then
            ' Choosing Servicio unbinds the article type list, so no types can be ticked.
            LlenarList(True)
        End If
    End Sub

    Private Sub txtHomoclave_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHomoclave.KeyPress
        ' Homoclave applies only nom_KeyPress, with no TAB handling.
        funciones.nom_KeyPress(sender, e)
    End Sub

    Private Sub txtRazon_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRazon.KeyPress
        funciones.nom_KeyPress(sender, e)
        funciones.TAB(e)
    End Sub

End Class
