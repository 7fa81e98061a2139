' Lets the user create a profile, or look one up and change it, with its per-window permissions
' shown as checkbox rows in one grid per tab page. On show the form fetches the next profile id,
' fills the user-type combo and loads every grid through perfil.MostrarPerfilTable.
' RecorrerControles then walks the tabs in one of four modes, chosen by its flags: load, show
' stored permissions, insert or modify. Insert saves the base profile first, then writes one
' permission row per grid row under the new id. Search loads blank grids and then overlays the
' stored statuses. The BD flag is raised while stored values are written so the grids'
' CellValueChanged handlers stay quiet, and MostrarBotones switches the toolbar between insert and
' modify mode.
Imports DevComponents.DotNetBar
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms

Partial Public Class FormAltaPerfiles
    Inherits System.Windows.Forms.Form

    Private Sub FormAltaPerfiles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim consulta2 As New DataTable
        Dim a2 As Object
        ' Every active image row is converted in turn, so imglogo ends up holding the last row's
        ' image; with no active rows it keeps whatever it held before.
        consulta2 = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each a2 In consulta2.Rows

            imglogo = funciones.Bytes_Imagen(a2(0))

        Next

        PictureBox2.Image = imglogo

    End Sub

    Private Sub FormAltaPerfiles_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' The id shown is only a preview of the next profile id; the real id comes back from
        ' AltaPerfilBase when the profile is inserted.
        txtID.Text = cnx.ultimo_id("perfil", "lannenexadministrativo")
        perfil.CrearVentanaPerfilBaseTable()

        ' Called with no argument, it starts the form in insert mode.
        MostrarBotones()

        ' Grids are emptied before RecorrerControles reloads them, so every load starts from empty
        ' grids.
        limpiarGrid()
        LlenarCombo()

        RecorrerControles()

    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click

        Me.Close()

    End Sub

    Private Sub LlenarCombo()

        ' The combo's value member is id_tipousuario, which AltaPerfil and Guardar later read
        ' through SelectedValue.
        cnx.LlenarCombo("select * from tipousuario where status=1;", comboTipoUsuario, "tipo", "id_tipousuario")

    End Sub

    ''' <summary>
    ''' The flags are tested in a fixed order: MostrarPerfilBD wins over Modificacion, which wins
    ''' over the load and Alta modes. With no arguments it reloads every grid.
    ''' </summary>
    Private Sub RecorrerControles(Optional Alta As Boolean = False, Optional IDPerfil As Integer = 0, Optional MostrarPerfilBD As Boolean = False, Optional Modificacion As Boolean = False)

        Dim NumeroVentana As String
        Dim TabGeneral As TabPage

        For Each TabGeneral In TabPermisos.TabPages()

            ' Characters 2 to 4 of the tab name give the catalog number; a tab named "t005Ventas"
            ' yields "005", which MostrarPerfil receives as the integer 5.
            NumeroVentana = Mid(TabGeneral.Name, 2, 3)

            For Each Datagrid In TabGeneral.Controls()

                If MostrarPerfilBD = True Then 'MODO MOSTRAR PERFIL DE LA BD
                    MostrarPerfil(Datagrid, IDPerfil, NumeroVentana)
                ElseIf Modificacion = True Then
                    ModificarPerfil(Datagrid, IDPerfil, "")
                ElseIf TypeOf Datagrid Is DataGridView And Not Alta Then 'MODO LIMPIAR GRID (Descargar BD)
                    SeleccionarTodos(False)
                    perfil.MostrarPerfilTable(Datagrid, NumeroVentana)
                ElseIf TypeOf Datagrid Is DataGridView And Alta Then
                    AltaPerfil(Datagrid, IDPerfil)
                End If
            Next
        Next


    End Sub

    ''' <summary>
    ''' Column 0 is the checkbox in every grid. With modificar set, column 6 of each row is also set
    ''' to 1.
    ''' </summary>
    Private Sub SeleccionarTodos(Seleccionar As Boolean, Optional modificar As Boolean = False)

        Dim TabGeneral As TabPage

        For Each TabGeneral In TabPermisos.TabPages()

            For Each Datagrid In TabGeneral.Controls()
                For Each Row As DataGridViewRow In Datagrid.Rows
                    Row.Cells(0).Value = Seleccionar
                    If modificar Then
                        Row.Cells(6).Value = 1
                    End If
                Next
            Next

        Next

    End Sub

    Private Sub DataGridConfiguracion_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridConfiguracion.CellValueChanged
        ' BD is True only while MostrarPerfil writes stored values, so those writes are not passed
        ' on to perfil.Seleccionar as user clicks.
        If BD = False Then
            perfil.Seleccionar(DataGridConfiguracion, e, "cSELECCION")
        End If
    End Sub

    Private Sub DataGridConfiguracion_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridConfiguracion.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridConfiguracion)
    End Sub

    Private Sub DataGridCatalogos_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridCatalogos.CellValueChanged
        If BD = False Then
            perfil.Seleccionar(DataGridCatalogos, e, "caSELECCION")
        End If
    End Sub

    Private Sub DataGridCatalogos_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridCatalogos.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridCatalogos)
    End Sub

    Private Sub DataGridCompras_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridCompras.CellValueChanged
        If BD = False Then
            perfil.Seleccionar(DataGridCompras, e, "coSELECCION")
        End If
    End Sub

    Private Sub DataGridCompras_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridCompras.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridCompras)
    End Sub

    Private Sub DataGridInventario_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridInventario.CellValueChanged
        If BD = False Then
            perfil.Seleccionar(DataGridInventario, e, "iSELECCION")
        End If
    End Sub

    Private Sub DataGridInventario_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridInventario.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridInventario)
    End Sub

    Private Sub DataGridVentas_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridVentas.CellValueChanged
        If BD = False Then
            perfil.Seleccionar(DataGridVentas, e, "vSELECCION")
        End If
    End Sub

    Private Sub DataGridVentas_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridVentas.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridVentas)
    End Sub

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        AltaPerfil()
    End Sub

    Private Sub AltaPerfil(Optional Copia As Boolean = False)

        Try
            Dim IDPerfil As Integer
            ' Confirmation is asked before the name is checked, so a blank name is reported only
            ' after the user accepts.
            If funciones.MensajeRespuesta("¿Desea dar de ALTA el perfil?") = MsgBoxResult.Ok Then

                With perfil
                    If Trim(txtNombre.Text).Length = 0 Then
                        funciones.Mensaje("Favor de escribir el nombre del perfil", 1)
                        txtNombre.Focus()
                        Exit Sub
                    End If
                    If Not Copia Then
                        .sPerfil = txtNombre.Text
                    Else
                        ' When Copia is True, the saved name gets " (COPIA)" appended to whatever
                        ' is in the name box.
                        .sPerfil = txtNombre.Text & " (COPIA)"
                    End If

                    .sDetalles = txtDetalles.Text
                    .iID_TIPOUSUARIO = comboTipoUsuario.SelectedValue

                    ' The base row must exist before any permission is written, because each
                    ' permission is stored under the id returned here.
                    IDPerfil = .AltaPerfilBase()

                End With

                ' Alta mode visits only DataGridView controls, calling the grid overload below for
                ' each one; Limpiar then resets the form for the next profile.
                RecorrerControles(True, IDPerfil)
                Limpiar()
            End If


        Catch ex As MySqlException
            ' Only MySQL errors are caught and logged; any other exception leaves this method.
            cnx.Log(ex.Message, Me.Name, "AltaPerfil")
        End Try


    End Sub

    ''' <summary>
    ''' Each grid's name selects its own checkbox column name. A grid whose name is not listed keeps
    ''' the NombreColumna it was given (empty by default), and its rows are skipped.
    ''' </summary>
    Private Sub AltaPerfil(Datagrid As DataGridView, IDPerfil As Integer, Optional NombreColumna As String = "")

        Select Case Datagrid.Name

            Case "DataGridConfiguracion"
                NombreColumna = "cSELECCION"

            Case "DataGridCatalogos"
                NombreColumna = "caSELECCION"

            Case "DataGridCompras"
                NombreColumna = "coSELECCION"

            Case "DataGridInventario"
                NombreColumna = "iSELECCION"

            Case "DataGridCostos"
                NombreColumna = "cosseleccion"

            Case "DataGridVentas"
                NombreColumna = "vSELECCION"

            Case "DataGridUtilerias"
                NombreColumna = "uSeleccion"

            Case "DataGridTraspasoPV"
                NombreColumna = "tpvSeleccion"

            Case "DataGridInventarioPV"
                NombreColumna = "ipvSeleccion"

            Case "DataGridCatalogosPV"
                NombreColumna = "cpvSeleccion"

            Case "DataGridComprasPV"
                NombreColumna = "coPVSeleccion"

            Case "DataGridVentasPV"
                NombreColumna = "vePVSeleccion"

            Case "DataGridCajaPV"
                NombreColumna = "caPVSeleccion"

            Case "DataGridPrincipalPV"
                NombreColumna = "pPVSeleccion"

            Case "DataGridConfiguracionPV"
                NombreColumna = "conPVSeleccion"

            Case "DataGridReportes"
                NombreColumna = "reSeleccion"

            Case "DataGridAuditoria"
                NombreColumna = "AuPVSeleccion"

            Case "DataGridTesoreria"
                NombreColumna = "tesSELECCION"

            Case "DataGridAtencionClientes"
                NombreColumna = "atSELECCION"

        End Select


        ' Every row is written, not only checked ones: a checked box stores 1, an unchecked one 0.
        ' Cells 1 and 2 hold the window id and the window detail id.
        For Each Row As DataGridViewRow In Datagrid.Rows

            If Not (NombreColumna = "") Then
                If Row.Cells(NombreColumna).Value = True Then
                    perfil.AltaPermisos(IDPerfil, Row.Cells(1).Value, 1, Row.Cells(2).Value)
                Else
                    perfil.AltaPermisos(IDPerfil, Row.Cells(1).Value, 0, Row.Cells(2).Value)
                End If
            End If

        Next

    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Limpiar()
    End Sub

    Private Sub Limpiar()

        ' Reset order matters: the grids are emptied and reloaded before being unchecked. The
        ' toolbar is set back to insert mode, as MostrarBotones(False) would set it.
        txtID.Text = cnx.ultimo_id("perfil", "lannenexadministrativo")
        txtNombre.Text = ""
        txtDetalles.Text = ""
        limpiarGrid()
        RecorrerControles()
        SeleccionarTodos(False)
        txtNombre.Focus()
        TSInsertar.Visible = True
        TSGuardar.Visible = False
        TSReplica.Visible = False

    End Sub

    Private Sub limpiarGrid()

        DataGridConfiguracion.Rows.Clear()
        DataGridCatalogos.Rows.Clear()
        DataGridCompras.Rows.Clear()
        DataGridInventario.Rows.Clear()
        DataGridVentas.Rows.Clear()
        DataGridUtilerias.Rows.Clear()
        DataGridTraspasoPV.Rows.Clear()
        DataGridInventarioPV.Rows.Clear()
        DataGridCatalogosPV.Rows.Clear()
        DataGridComprasPV.Rows.Clear()
        DataGridVentasPV.Rows.Clear()
        DataGridCajaPV.Rows.Clear()
        DataGridPrincipalPV.Rows.Clear()
        DataGridConfiguracionPV.Rows.Clear()
        DataGridReportes.Rows.Clear()
        DataGridAuditoria.Rows.Clear()
        DataGridTesoreria.Rows.Clear()
        DataGridAtencionClientes.Rows.Clear()
        DataGridCostos.Rows.Clear()

    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Dim TIPOUSUARIO As String = ""
        ' The search fills the id, name and details boxes from columns 0, 1 and 3 of the
        ' active-profile query; the name box stays empty when nothing is picked.
        ClassBusquedas.MuestraPerfiles(cnx.DataTable("select id_perfil,perfil,if(status=1,'activo','desactivado') as status,  if(detalles is null,'',detalles) as detalles from perfil where status = 1 "), txtID, txtNombre, txtDetalles, 0, 1, 3, Me, 5)
        If Trim(txtNombre.Text.Length) > 0 Then
            TIPOUSUARIO = (cnx.DevolverCAMPO(Me.Name, "select ID_TIPOUSUARIO from perfil where id_perfil=" & Val(txtID.Text) & ";"))
            ' The combo is set only when the profile has a stored user type.
            If Trim(TIPOUSUARIO.Length) > 0 Then comboTipoUsuario.SelectedValue = CInt(TIPOUSUARIO)
            ' The grids are reloaded unchecked, then display mode overlays the stored permissions.
            limpiarGrid()
            RecorrerControles()
            ' The id text is converted to the integer IDPerfil and used to match stored
            ' permissions for every tab.
            RecorrerControles(, txtID.Text, True)

        End If


    End Sub

    Private Sub MostrarPerfil(DataGrid As DataGridView, IDPerfil As Integer, IDCatalogo As Integer)

        Dim ID_VENTANA, ID_VENTANADETALLE As String
        Dim myReader As MySqlDataReader
        Dim estado As String
        ' estado is set only once; a record with a NULL status keeps the value from the previous
        ' record, or 0 for the first.
        estado = 0

        Try

            ' With the status filter commented out, both enabled and disabled permissions are
            ' returned, so unchecked rows are shown too.
            myReader = cnx.consulta(" select pd.id_ventana, pd.id_ventanadetalle,pd.status " &
                                    " from perfildetalle pd " &
                                    " inner join ventana v on (v.id_ventana = pd.id_ventana) " &
                                    " where /*pd.status =1 and*/ pd.id_perfil = " & IDPerfil & " and v.id_catalogo=" & IDCatalogo & ";")

            If myReader.HasRows Then
                ' Finding any stored permission for this catalog switches the toolbar to modify
                ' mode.
                MostrarBotones(True)
                While myReader.Read()

                    If Not myReader.GetValue(0) Is DBNull.Value Then
                        ID_VENTANA = myReader.GetValue(0)
                    Else
                        ID_VENTANA = ""
                    End If

                    If Not myReader.GetValue(1) Is DBNull.Value Then
                        ID_VENTANADETALLE = myReader.GetValue(1)
                    Else
                        ID_VENTANADETALLE = ""
                    End If

                    If Not myReader.GetValue(2) Is DBNull.Value Then
                        estado = myReader.GetValue(2)
                    End If

                    'mostramos los datos
                    For Each Row As DataGridViewRow In DataGrid.Rows
                        ' Rows are matched on both window id and detail id compared as strings, so
                        ' a NULL column only matches a row whose cell gives an empty string.
                        If CStr(Row.Cells(1).Value) = ID_VENTANA And CStr(Row.Cells(2).Value) = ID_VENTANADETALLE Then
                            BD = True
                            If estado = 1 Then
                                Row.Cells(0).Value = True
                                ' Column 5 is set to 1 whether the permission is enabled or not;
                                ' only the checkbox in column 0 reflects the stored status.
                                Row.Cells(5).Value = 1
                            Else
                                Row.Cells(0).Value = False
                                Row.Cells(5).Value = 1
                            End If

                            BD = False
                        End If
                    Next

                End While
            End If

            myReader.Close()
            cnx.Desconectar()

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarPerfil")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarPerfil")
        End Try

    End Sub

    ''' <summary>
    ''' Mostrar = True means modify mode: Guardar and Replica are shown and Insertar hidden; False
    ''' gives the opposite.
    ''' </summary>
    Private Sub MostrarBotones(Optional Mostrar As Boolean = False)

        TSInsertar.Visible = Not Mostrar
        TSGuardar.Visible = Mostrar
        TSReplica.Visible = Mostrar

    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Guardar()
    End Sub

    Private Sub Guardar()
        Try

            If funciones.MensajeRespuesta("¿Desea Modificar el perfil?") = MsgBoxResult.Ok Then

                With perfil
                    ' The id comes from the text box, so it must be the id of a profile loaded
                    ' through the search.
                    .iIDPerfil = txtID.Text
                    .sPerfil = txtNombre.Text
                    .sDetalles = txtDetalles.Text
                    .iID_TIPOUSUARIO = comboTipoUsuario.SelectedValue
                    .ModificacionPerfilBase()

                End With

                ' Modification mode passes every control on each tab to ModificarPerfil with an
                ' empty column name, unlike Alta mode, which visits only grids; Limpiar then
                ' returns the form to insert mode.
                RecorrerControles(, txtID.Text, , True)
                Limpiar()


            End If


        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AltaPerfil")
        End Try
    End Sub

End Class
