' Maintains billing-branch records (RFC, business name, address, city) and the branches linked to
' each one, through a Windows form. Load runs iniciar, which fills the city combo and the checked
' list of active branches and resets the fields; Shown then applies profile permissions and puts
' the value from cnx.ultimo_id into txtID. Looking up an id, by Enter, the F1 picker or a grid
' double-click, goes through BuscarSucursal, which copies the record from cSucursal into the
' fields and switches the toolbar to edit mode. Insert, save and activate/deactivate each write
' through cSucursal or cnx, then call Finalizar to rebuild the form.
Imports MySql.Data.MySqlClient

Public Class FormAltaSucursalFactura

#Region "Conexion, funciones y objetos"
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private cSucursal As New ClassSucursal
    Private perfil As New ClassPerfiles

#End Region


    Private insertar As Boolean
    Private registros As Integer
    Private nuevo As Boolean
    ''' <summary>
    ''' True when the loaded record has status 1, and also after limpiar; TSEliminar_Click uses it
    ''' to choose between deactivating and activating.
    ''' </summary>
    Private Activo As Boolean
    Private sucursales As Integer

    ''' <summary>
    ''' Set only by Configura; the search handlers filter this table into the grid, so it stays
    ''' Nothing until Configura has been called.
    ''' </summary>
    Private TablaParaBuscar As DataTable = Nothing

    Private Sub btnBuscarSucursal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarSucursal.Click

        ' The picker is given every billing branch, active or not, with status turned into text;
        ' BuscarSucursal then loads whatever id ended up in txtID.
        ClassBusquedas.MuestraSucursal(cnx.DataTable("select id_sucursalfactura as num, rfc,razonsocial,calle,numeroint,numeroext,colonia,  cp,if(sf.status=0,'inactivo','activo')  as status from sucursalfactura sf;"), txtID, txtRFC, 0, 1, Me, 5)
        BuscarSucursal()
    End Sub

    Private Sub FormAltaFacturaSucursal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iniciar()
    End Sub

    ''' <summary>
    ''' Rebuilds the city combo and branch list from active rows only, so each Finalizar picks up
    ''' status changes; limpiar then clears the fields and ActivarAlta puts the toolbar back in
    ''' insert mode.
    ''' </summary>
    Private Sub iniciar()

        cnx.LlenarCombo("select * from ciudad where status=1;", ComboCiudad, "ciudad", "id_ciudad")
        chekedListSucursales.DataSource = cnx.DataTable("SELECT * FROM SUCURSAL WHERE STATUS = 1;")
        chekedListSucursales.DisplayMember = "NOMBRE"
        chekedListSucursales.ValueMember = "ID_SUCURSAL"
        registros = 0
        limpiar()
        ActivarAlta()

    End Sub

   
    ''' <summary>
    ''' Public entry point for supplying the table shown in the grid; the same table feeds the
    ''' search criteria combo and the btnBuscar filtering.
    ''' </summary>
    Public Sub Configura(ByVal dt As DataTable, ByVal iCol As Integer, ByVal iText As Integer)

        TablaParaBuscar = dt
        ClassBusquedas.CargarCriteriosDeBusqueda(TablaParaBuscar, ComboCriterio)

        DataGridFacturacionSucursales.DataSource = dt

    End Sub

    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click

        funciones.RecorrerControles(Me, True)

        ' The global flag is consumed here: if it is True after the RecorrerControles pass, it is
        ' cleared and the insert stops.
        If ModuloVariablesGlobales.validar = True Then ModuloVariablesGlobales.validar = False : Exit Sub

        ' A result of 0 stops the insert, so this button never creates a billing record with no
        ' linked branch.
        sucursales = funciones.validarchecklistbox(chekedListSucursales, "Favor de elegir al menos una sucursal")
        If sucursales = 0 Then Exit Sub

        
        If funciones.MensajeRespuesta("¿Desea guardar el registro?") = MsgBoxResult.Ok Then
            Dim resp As Boolean
            resp = AltaFacturaSucursal()
            If resp = True Then Finalizar()
        End If

    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        funciones.RecorrerControles(Me, True)

        If ModuloVariablesGlobales.validar = True Then ModuloVariablesGlobales.validar = False : Exit Sub
        Dim resp As Boolean
        ' The update runs only when txtID has text; otherwise resp stays False and Finalizar is
        ' skipped.
        If txtID.Text <> "" Then
            Dim opcion As MsgBoxResult
            opcion = MsgBox("¿Esta seguro de Actualizar este registro?", MsgBoxStyle.OkCancel, "Comercial Ejemplo")
            If opcion = MsgBoxResult.Ok Then resp = ModificarFacturaSucursal()
        End If

        If resp = True Then Finalizar()
    End Sub

    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
        Dim resp As Boolean
        ' The toggle goes ahead only when cnx.devolverRegistro returns True for the id in txtID.
        resp = cnx.devolverRegistro(Me.Name, "select * from sucursalfactura where id_sucursalfactura  = '" & MySqlHelper.EscapeString(txtID.Text) & "'")
        If resp = True Then
            ' Activo reflects the status of the loaded record, so an active record is offered
            ' deactivation and an inactive one activation.
            If Activo = True Then
                Dim opcion As MsgBoxResult
                opcion = MsgBox("¿Esta seguro de desactivar este registro?", MsgBoxStyle.OkCancel, "Comercial Ejemplo")
                If opcion = MsgBoxResult.Ok Then
                    resp = EliminarFacturaSucursal()
                    Finalizar()
                End If
            Else
                Dim opcion As MsgBoxResult
                opcion = MsgBox("¿Esta seguro de activar este registro?", MsgBoxStyle.OkCancel, "Comercial Ejemplo")
                If opcion = MsgBoxResult.Ok Then
                    resp = ActivarFacturaSucursal()
                    Finalizar()
                End If
            End If

        End If

    End Sub

    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        funciones.GuardarExcel(ProgressFacturacionSucursal, DataGridFacturacionSucursales, lblPorcentaje, "", True, True)
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

#Region "Funciones de BD"
    ''' <summary>
    ''' Copies the fields into cSucursal, inserts the header, then inserts one detail row per
    ''' checked branch. Only a MySqlException is caught, which is logged and returns False; on
    ''' success the form flags are reset and True is returned.
    ''' </summary>
    Private Function AltaFacturaSucursal() As Boolean
        Try
            With cSucursal
                .sRFC = txtRFC.Text
                .sRAZONSOCIAL = txtRazon.Text
                .sCALLE = txtCalle.Text
                .sNUMEROINT = txtNumInt.Text
                .sNUMEROEXT = txtNumExt.Text
                .sCOLONIA = txtColonia.Text
                .iCP = Me.txtCP.Text
                .iID_CIUDAD = ComboCiudad.SelectedValue
                Dim ultimoID As Integer
                ultimoID = .AltaFacturaSucursal()

                ' Detail rows are written only when the returned id is greater than 0.
                If ultimoID > 0 Then
                    For Each index In Me.chekedListSucursales.CheckedIndices
                        ' Selecting each checked index makes SelectedValue return that item's
                        ' ID_SUCURSAL, because ValueMember was set in iniciar. For example,
                        ' checked indices 0 and 2 give two AltaDetallesFacturaSucursal calls, one
                        ' with each of those branch ids.
                        Me.chekedListSucursales.SelectedIndex = index
                        Dim iID As Integer = Me.chekedListSucursales.SelectedValue
                        With cSucursal
                            .iID_SUCURSAL = iID
                            .AltaDetallesFacturaSucursal()
                        End With
                    Next
                End If
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AltaFacturaSucursal()")
            MsgBox("No se pudo dar de alta los datos de facturacion de Sucursal", MsgBoxStyle.OkOnly, "Comercial ejemplo")
            Return False
        End Try

        insertar = False
        ModuloVariablesGlobales.validar = False
        Return True
    End Function

    ''' <summary>
    ''' Updates the header, then walks every item in the list, not just the checked ones: checked
    ''' items get ModificarDetallesFacturaSucursal and unchecked items get
    ''' BajaDetallesFacturaSucursal, so the stored links follow the whole list. For example, three
    ''' items with only the second checked produce one modify call and two removal calls.
    ''' </summary>
    Private Function ModificarFacturaSucursal() As Boolean
        Dim id_sucursal As Integer
        Try
            With cSucursal
                .iID_SUCURSALFACTURA = Me.txtID.Text
                .sRFC = txtRFC.Text
                .sRAZONSOCIAL = txtRazon.Text
                .sCALLE = txtCalle.Text
                .sNUMEROINT = txtNumInt.Text
                .sNUMEROEXT = txtNumExt.Text
                .sCOLONIA = txtColonia.Text
                .iCP = Me.txtCP.Text
                .iID_CIUDAD = ComboCiudad.SelectedValue
                ' When the header update returns False, no detail row is touched and the user sees
                ' the failure message.
                If .ModificarFacturaSucursal() = True Then
                    For index As Integer = 0 To Me.chekedListSucursales.Items.Count - 1
                        Me.chekedListSucursales.SelectedIndex = index
                        id_sucursal = Me.chekedListSucursales.SelectedValue
                        With cSucursal
                            ' Both ids are set on cSucursal before each detail call, because the
                            ' detail methods take no arguments and act on its current state.
                            .iID_SUCURSALFACTURA = Me.txtID.Text
                            .iID_SUCURSAL = id_sucursal
                        End With
                        If chekedListSucursales.GetItemChecked(index) = True Then
                            .ModificarDetallesFacturaSucursal()
                        Else
                            .BajaDetallesFacturaSucursal()
                        End If
                    Next
                Else
                    MsgBox("No se pudo moficar los datos de facturacion de Sucursal", MsgBoxStyle.OkOnly, "Comercial ejemplo")
                    Return False
                End If
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ModificarFacturaSucursal()")
            MsgBox("No se pudo moficar los datos de facturacion de Sucursal", MsgBoxStyle.OkOnly, "Comercial ejemplo")
            Return False
        End Try

        insertar = False
        ModuloVariablesGlobales.validar = False
        Return True
    End Function

    ''' <summary>
    ''' A soft delete: the row stays in place with status 0 and a fresh actualizacion timestamp, so
    ''' ActivarFacturaSucursal can restore it. The change is recorded through cnx.Bitacora as an
    ''' UPDATE.
    ''' </summary>
    Private Function EliminarFacturaSucursal() As Boolean
        Try
            cnx.manipuladorDatos(" update sucursalfactura set  status= '0',  actualizacion=now()  where id_sucursalfactura= '" & MySqlHelper.EscapeString(txtID.Text) & "' ;", False)
            cnx.Bitacora(Me.txtID.Text, "SUCURSALFACTURA", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "EliminarFacturaSucursal()")
            MsgBox("No se pudo eliminar los datos de facturacion de Sucursal", MsgBoxStyle.OkOnly, "Comercial ejemplo")
            Return False
        End Try

        insertar = False
        ModuloVariablesGlobales.validar = False
        Return True
    End Function

    ''' <summary>
    ''' Mirror of EliminarFacturaSucursal that sets status back to 1 and logs the same kind of
    ''' entry.
    ''' </summary>
    Private Function ActivarFacturaSucursal() As Boolean
        Try
            cnx.manipuladorDatos(" update sucursalfactura set  status= '1',  actualizacion=now()  where id_sucursalfactura= '" & MySqlHelper.EscapeString(txtID.Text) & "';", False)
            cnx.Bitacora(Me.txtID.Text, "SUCURSALFACTURA", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ActivarFacturaSucursal()")
            MsgBox("No se pudo activar los datos de facturacion de Sucursal", MsgBoxStyle.OkOnly, "Comercial ejemplo")
            Return False
        End Try

        insertar = False
        ModuloVariablesGlobales.validar = False
        Return True
    End Function

#End Region

    ''' <summary>
    ''' Runs after each successful write to reload the lookup lists and return the form to its empty
    ''' insert state.
    ''' </summary>
    Private Sub Finalizar()
        iniciar()
        limpiar()

    End Sub
    Private Sub limpiar()

        ' txtID and txtNumInt have AccessibleName 0 only during the RecorrerControles(Me, False)
        ' pass and 1 afterwards, so that pass sees a different marker on these two fields than the
        ' validation passes do.
        txtID.AccessibleName = 0
        txtNumInt.AccessibleName = 0

        funciones.RecorrerControles(Me, False)

        txtID.AccessibleName = 1
        txtNumInt.AccessibleName = 1
        txtID.Enabled = True
        txtID.Focus()
        insertar = False
        funciones.limpiarchecklistbox(chekedListSucursales)

        nuevo = False
        ' Image 0 goes with "Desactivar" and image 1 with "Activar", the same pairing
        ' BuscarSucursal uses.
        Me.TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
        Me.TSEliminar.Text = "Desactivar"
        Activo = True

    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        registros = 0
        Finalizar()
        nuevo = False
    End Sub

    Private Sub txtID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID.KeyDown
        ' Enter searches only when an id has been typed; F1 opens the same picker as the search
        ' button.
        If e.KeyCode = Keys.Return And txtID.Text.Length > 0 Then
            BuscarSucursal()
        ElseIf e.KeyCode = Keys.F1 Then
            btnBuscarSucursal_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' cSucursal.BuscarSucursal receives the checked list so it can mark the branches linked to the
    ''' record. When it returns False the fields and toolbar stay as they were. A status other than
    ''' 0 or 1 leaves the toggle button and Activo unchanged.
    ''' </summary>
    Private Sub BuscarSucursal()
        With cSucursal
            .iID_SUCURSALFACTURA = txtID.Text
            If .BuscarSucursal(chekedListSucursales) Then
                Me.txtRFC.Text = .sRFC
                Me.txtRazon.Text = .sRAZONSOCIAL
                Me.txtCalle.Text = .sCALLE
                Me.txtNumInt.Text = .sNUMEROINT
                Me.txtNumExt.Text = .sNUMEROEXT
                Me.txtColonia.Text = .sCOLONIA
                Me.txtCP.Text = .iCP
                Me.ComboCiudad.SelectedValue = .iID_CIUDAD

                If .iSTATUS = 1 Then
                    Me.TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
                    Me.TSEliminar.Text = "Desactivar"
                    Activo = True
                ElseIf .iSTATUS = 0 Then
                    Me.TSEliminar.Image = FormAltaSucursales.ImageList.Images(1)
                    Me.TSEliminar.Text = "Activar"
                    Activo = False
                End If
                ActivarModificacion()
            End If
        End With
    End Sub

    Private Sub ActivarAlta()
        Me.TSInsertar.Visible = True
        Me.TSGuardar.Visible = False
        Me.TSEliminar.Visible = False

    End Sub

    ''' <summary>
    ''' Once a record is loaded, txtID is locked so that saves and status toggles apply to that id.
    ''' </summary>
    Private Sub ActivarModificacion()
        Me.TSInsertar.Visible = False
        Me.TSGuardar.Visible = True
        Me.TSEliminar.Visible = True
        If txtID.Text.Length > 0 Then
            txtID.Enabled = False
        End If

    End Sub
    Private Sub txtRFC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFC.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtRazon_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRazon.KeyPress
        funciones.TAB(e)
    End Sub
    Private Sub txtCalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtColonia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtColonia.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtNumExt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumExt.KeyPress
        funciones.TAB(e)
    End Sub
    Private Sub txtNumInt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumInt.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub DataGridFacturacionSucursales_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridFacturacionSucursales.CellDoubleClick
        Try
            ' Column 0 of the current row holds the id. Any exception, such as a null cell value,
            ' is only logged and nothing is loaded.
            txtID.Text = DataGridFacturacionSucursales.Item(0, DataGridFacturacionSucursales.CurrentRow.Index).Value.ToString
            BuscarSucursal()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridFacturacionSucursales_CellDoubleClick")
        End Try
    End Sub

    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        ' Limits typing in the id box to what SoloNumeros allows, which keeps the lookups on
        ' txtID.Text to numbers typed here.
        funciones.SoloNumeros(e)
    End Sub

#Region "Busqueda"

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        ' Buscar returns an error text; an empty string means the grid was filtered without
        ' problems.
        Dim resultado As String = ClassBusquedas.Buscar(ComboCriterio, cbBool, TablaParaBuscar, txtBuscar.Text, dtpFecha, DataGridFacturacionSucursales, "")
        If resultado <> "" Then
            MessageBox.Show(resultado, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub ComboCriterio_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboCriterio.SelectionChangeCommitted
        ' Changing the criterion reruns the search at once, as does every keystroke in txtBuscar
        ' below.
        btnBuscar.PerformClick()
    End Sub

    Private Sub txtBuscar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuscar.TextChanged
        btnBuscar.PerformClick()
    End Sub

#End Region

    ''' <summary>
    ''' Runs after Load, so the lists are already filled. Permissions are applied first, then the id
    ''' from cnx.ultimo_id for table sucursalfactura is placed in txtID and locked, and focus moves
    ''' to the first data field.
    ''' </summary>
    Private Sub FormAltaSucursalFactura_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        perfil.PermisosVentana(Me)
        txtID.Text = cnx.ultimo_id("sucursalfactura", "lannenexadministrativo")
        txtID.Enabled = False
        txtRFC.Focus()
    End Sub
End Class
