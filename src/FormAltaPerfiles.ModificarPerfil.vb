' Handles editing a profile's permission grids: it saves each grid's checkbox state as permission
' inserts or updates, and wires grid, checkbox, key and toolbar events. ModificarPerfil maps a
' grid's name to its selection column and walks every row, choosing AltaPermisos or
' ModificarPermisos on perfil from the checkbox and the flags in columns 5 and 6. The two "select"
' checkboxes look up the profile id typed in txtID and change rows in bulk, setting column 6 so
' that rows of a stored profile are picked up by the update branches. Per-grid handlers pass
' dirty-state events to perfil.DatagridCellDirty and value changes to perfil.Seleccionar, the
' latter only while BD is False.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Partial Public Class FormAltaPerfiles
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 1 and column 2 of each row are passed to the perfil calls with IDPerfil and a 0/1
    ''' permission value. A grid whose name is not listed keeps the caller's NombreColumna, and with
    ''' the default empty value the loop does nothing.
    ''' </summary>
    Private Sub ModificarPerfil(ByVal Datagrid As DataGridView, ByVal IDPerfil As Integer, Optional ByVal NombreColumna As String = "")
        ' Known grid names override whatever NombreColumna was passed, so callers need not supply
        ' it for these grids.
        Select Case Datagrid.Name
            Case "DataGridConfiguracion" : NombreColumna = "cSELECCION"
            Case "DataGridCatalogos" : NombreColumna = "caSELECCION"
            Case "DataGridCompras" : NombreColumna = "coSELECCION"
            Case "DataGridInventario" : NombreColumna = "iSELECCION"
            Case "DataGridCostos" : NombreColumna = "cosseleccion"
            Case "DataGridVentas" : NombreColumna = "vSELECCION"
            Case "DataGridUtilerias" : NombreColumna = "uSeleccion"
            Case "DataGridTraspasoPV" : NombreColumna = "tpvSeleccion"
            Case "DataGridInventarioPV" : NombreColumna = "ipvSeleccion"
            Case "DataGridCatalogosPV" : NombreColumna = "cpvSeleccion"
            Case "DataGridComprasPV" : NombreColumna = "coPVSeleccion"
            Case "DataGridVentasPV" : NombreColumna = "vePVSeleccion"
            Case "DataGridCajaPV" : NombreColumna = "caPVSeleccion"
            Case "DataGridPrincipalPV" : NombreColumna = "pPVSeleccion"
            Case "DataGridConfiguracionPV" : NombreColumna = "conPVSeleccion"
            Case "DataGridReportes" : NombreColumna = "reSeleccion"
            Case "DataGridAuditoria" : NombreColumna = "AuPVSeleccion"
            Case "DataGridTesoreria" : NombreColumna = "tesSELECCION"
            Case "DataGridAtencionClientes" : NombreColumna = "atSELECCION"
        End Select
        ' Each row falls into at most one branch; a row matching none, such as checked with column
        ' 5 = 1 and column 6 = 0, is left untouched.
        For Each x As DataGridViewRow In Datagrid.Rows
            ' Checked once per row, though it is constant for the whole loop.
            If Not NombreColumna = "" Then
                'PRIMER ESCENARIO SI EL PERMISO DE ESTA MARCADO Y NO ESTA EN LA BASE DE DATOS (SE DA DE ALTA)
                If x.Cells(NombreColumna).Value And x.Cells(5).Value = 0 Then
                    ' Example: checkbox True, column 5 = 0, so a new permission is stored with
                    ' value 1.
                    perfil.AltaPermisos(IDPerfil, x.Cells(1).Value, 1, x.Cells(2).Value)
                ElseIf x.Cells(NombreColumna).Value And x.Cells(5).Value = 1 And x.Cells(6).Value = 1 Then
                    ' Example: checkbox True, column 5 = 1, column 6 = 1, so the stored permission
                    ' is updated to 1.
                    perfil.ModificarPermisos(IDPerfil, x.Cells(1).Value, 1, x.Cells(2).Value)
                ElseIf x.Cells(NombreColumna).Value = False And x.Cells(5).Value = 1 And x.Cells(6).Value = 1 And x.Cells(6).Value = 1 Then
                    perfil.ModificarPermisos(IDPerfil, x.Cells(1).Value, 0, x.Cells(2).Value)
                ElseIf x.Cells(NombreColumna).Value = False And x.Cells(5).Value = 0 Then
                    perfil.AltaPermisos(IDPerfil, x.Cells(1).Value, 0, x.Cells(2).Value)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies the "select all" state through SeleccionarTodos, passing whether the profile lookup
    ''' returned a value.
    ''' </summary>
    Private Sub CheckSeleccionarTodos_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSeleccionarTodos.CheckedChanged
        Dim IDPerfil As Boolean = False
        Try
            ' The id text is trimmed and escaped before it is put into the query; the returned
            ' value is held as a Boolean and passed on as the existing-profile flag.
            IDPerfil = cnx.devolverRegistro(Me.Name, "select id_perfil from perfil where id_perfil='" & MySqlHelper.EscapeString(Trim(txtID.Text)) & "' limit 1;")
            If CheckSeleccionarTodos.Checked = True Then
                SeleccionarTodos(True, IDPerfil)
            Else
                ' Unchecking is forwarded as False rather than ignored, so clearing the box also
                ' reaches SeleccionarTodos.
                SeleccionarTodos(False, IDPerfil)
            End If
        Catch ex As Exception
            ' Any failure in the lookup or in SeleccionarTodos is logged under the form name and
            ' this handler's name instead of being raised.
            cnx.Log(ex.Message, Me.Name, "CheckSeleccionarTodos_CheckedChanged")
        End Try
    End Sub
    Private Sub TSReplica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSReplica.Click
        ' The replica toolbar button runs AltaPerfil with True.
        AltaPerfil(True)
    End Sub

    ''' <summary>
    ''' Unlike CheckSeleccionarAll, this acts only on the grids of the currently selected tab.
    ''' </summary>
    Private Sub CheckSeleccionarActiva_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckSeleccionarActiva.CheckedChanged
        Dim IDPerfil As Boolean = False
        Try
            ' Same profile lookup as CheckSeleccionarTodos_CheckedChanged; a True result means
            ' rows must be flagged for ModificarPerfil's update branches.
            IDPerfil = cnx.devolverRegistro(Me.Name, "select id_perfil from perfil where id_perfil='" & MySqlHelper.EscapeString(Trim(txtID.Text)) & "' limit 1;")
            Dim marca As Boolean
            If CheckSeleccionarActiva.Checked = True Then
                marca = True
            Else
                marca = False
            End If

            ' Controls are read as Object and their Rows are reached by late binding, so a control
            ' on the tab without a Rows member raises an exception that ends up in the Catch
            ' below.
            For Each x As Object In TabPermisos.SelectedTab.Controls
                For Each r As DataGridViewRow In x.Rows
                    ' Writes the mark to cell 0 of every row, whatever grid it belongs to.
                    r.Cells(0).Value = marca
                    If IDPerfil Then
                        ' Only for a found profile: column 6 = 1 lets ModificarPerfil turn each
                        ' stored row into a ModificarPermisos call instead of skipping it.
                        r.Cells(6).Value = 1
                    End If
                Next
            Next
        Catch ex As Exception
            ' Logged with the handler name; rows already changed before the failure keep their new
            ' values.
            cnx.Log(ex.Message, Me.Name, "CheckSeleccionarActiva_CheckedChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Each grid's dirty-state event is handed to perfil.DatagridCellDirty with that grid.
    ''' </summary>
    Private Sub DataGridTraspasoPV_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridTraspasoPV.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridTraspasoPV)
    End Sub

    Private Sub DataGridInventarioPV_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridInventarioPV.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridInventarioPV)
    End Sub

    Private Sub DataGridCatalogosPV_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridCatalogosPV.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridCatalogosPV)
    End Sub

    Private Sub DataGridComprasPV_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridComprasPV.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridComprasPV)
    End Sub

    Private Sub DataGridVentasPV_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridVentasPV.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridVentasPV)
    End Sub

    Private Sub DataGridCajaPV_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridCajaPV.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridCajaPV)
    End Sub

    Private Sub DataGridPrincipalPV_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridPrincipalPV.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridPrincipalPV)
    End Sub

    Private Sub DataGridConfiguracionPV_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridConfiguracionPV.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridConfiguracionPV)
    End Sub

    Private Sub DataGridUtilerias_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridUtilerias.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridUtilerias)
    End Sub

    Private Sub DataGridReportes_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridReportes.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridReportes)
    End Sub
    Private Sub DataGridAuditoria_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridAuditoria.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridAuditoria)
    End Sub

    ''' <summary>
    ''' Each grid's value-change event calls perfil.Seleccionar with the same selection column that
    ''' ModificarPerfil maps for that grid, but only while BD is False.
    ''' </summary>
    Private Sub DataGridUtilerias_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridUtilerias.CellValueChanged
        If Not BD Then perfil.Seleccionar(DataGridUtilerias, e, "uSeleccion")
    End Sub
    Private Sub DataGridTraspasoPV_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridTraspasoPV.CellValueChanged
        If Not BD Then perfil.Seleccionar(DataGridTraspasoPV, e, "tpvSeleccion")
    End Sub

    Private Sub DataGridInventarioPV_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridInventarioPV.CellValueChanged
        If Not BD Then perfil.Seleccionar(DataGridInventarioPV, e, "ipvSeleccion")
    End Sub

    Private Sub DataGridCatalogosPV_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridCatalogosPV.CellValueChanged
        If Not BD Then perfil.Seleccionar(DataGridCatalogosPV, e, "cpvSeleccion")
    End Sub

    Private Sub DataGridComprasPV_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridComprasPV.CellValueChanged
        If Not BD Then perfil.Seleccionar(DataGridComprasPV, e, "coPVSeleccion")
    End Sub

    Private Sub DataGridVentasPV_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridVentasPV.CellValueChanged
        If Not BD Then perfil.Seleccionar(DataGridVentasPV, e, "vePVSeleccion")
    End Sub

    Private Sub DataGridCajaPV_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridCajaPV.CellValueChanged
        If Not BD Then perfil.Seleccionar(DataGridCajaPV, e, "caPVSeleccion")
    End Sub

    Private Sub DataGridPrincipalPV_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridPrincipalPV.CellValueChanged
        If Not BD Then perfil.Seleccionar(DataGridPrincipalPV, e, "pPVSeleccion")
    End Sub

    Private Sub DataGridConfiguracionPV_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridConfiguracionPV.CellValueChanged
        If Not BD Then perfil.Seleccionar(DataGridConfiguracionPV, e, "conPVSeleccion")
    End Sub
    Private Sub DataGridReportes_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridReportes.CellValueChanged
        If Not BD Then perfil.Seleccionar(DataGridReportes, e, "reSeleccion")
    End Sub
    Private Sub DataGridAuditoria_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridAuditoria.CellValueChanged
        If Not BD Then perfil.Seleccionar(DataGridAuditoria, e, "AuPVSeleccion")
    End Sub

    ''' <summary>
    ''' Passes the column name in a different letter case from the one in ModificarPerfil's mapping.
    ''' </summary>
    Private Sub DataGridTesoreria_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridTesoreria.CellValueChanged
        If Not BD Then perfil.Seleccionar(DataGridTesoreria, e, "tesSeleccion")
    End Sub

    ''' <summary>
    ''' The Tesoreria, AtencionClientes and Costos grids get the same pair of handlers as the other
    ''' grids.
    ''' </summary>
    Private Sub DataGridTesoreria_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridTesoreria.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridTesoreria)
    End Sub

    Private Sub DataGridAtencionClientes_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridAtencionClientes.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridAtencionClientes)
    End Sub

    Private Sub DataGridAtencionClientes_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridAtencionClientes.CellValueChanged
        ' Passes the column name in a different letter case from the one in ModificarPerfil's
        ' mapping.
        If Not BD Then perfil.Seleccionar(DataGridAtencionClientes, e, "atSeleccion")
    End Sub

    Private Sub DataGridCostos_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridCostos.CellValueChanged
        If Not BD Then perfil.Seleccionar(DataGridCostos, e, "cosseleccion")
    End Sub

    Private Sub DataGridCostos_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridCostos.CurrentCellDirtyStateChanged
        perfil.DatagridCellDirty(DataGridCostos)
    End Sub
    Private Sub txtDetalles_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDetalles.KeyPress
        ' Name and details text boxes share funciones.nom_KeyPress to filter typed characters.
        funciones.nom_KeyPress(sender, e)
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub

    ''' <summary>
    ''' Escape is routed to the exit button's click so it runs the same code as pressing TSSalir.
    ''' </summary>
    Private Sub FormAltaPerfiles_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()
        End Select
    End Sub
End Class
