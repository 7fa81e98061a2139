Imports MySql.Data.MySqlClient
''' <summary>
''' Registers an article in a branch's inventory (ClassInventario.AltaArticuloInventario) with its
''' limits and, when a quantity is given, its initial stock: a movement of the type flagged
''' inventarioinicial, valued at the cost typed through a new compraprecioarticulo lot.
''' </summary>
Public Class FormAltaInventario
    ''' <summary>
    ''' cnx runs every query of the form, and inventario is one object reused by Limpiar,
    ''' LimpiarNuevo and each save, so fields set in one save, such as the movement type and
    ''' details, stay set on it until they are overwritten.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim inventario As New ClassInventario
    ''' <summary>
    ''' busqueda is set by LimpiarNuevo and cleared by the next text change, so that one change
    ''' skips the search. existe, set in LimpiarNuevo, makes TSGuardar update the inventory row
    ''' instead of inserting it.
    ''' </summary>
    Dim busqueda, existe As Boolean
    Private WithEvents mClassArticulo As BusquedaGrid

    Private Sub FormAltaInventario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            ' The results for the text typed in txtArticulo are listed in DataGridBusquedaCodigo.
            ' txtArticulo_TextChanged fills them.
            .Iniciar(txtArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 34
        End With
    End Sub

    Private Sub FormAltaInventario_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Servidor = 1 may choose any active branch; otherwise only its own.
        cnx.LlenarComboParametros(ComboSucursal, "nombre", "id_sucursal", "select id_sucursal, nombre from sucursal where status = 1 and (?p0 = 1 or id_sucursal = ?p1) order by nombre;", Servidor, IDSucursal)
        cnx.LlenarCombo("select id_tiposalida, tipo from tiposalida;", ComboTipoSalida, "tipo", "id_tiposalida")
        ' Limpiar reads ComboSucursal.SelectedValue, so the branch has to be selected before it
        ' runs.
        ComboSucursal.SelectedValue = IDSucursal
        Limpiar()
    End Sub

    Private Sub Limpiar()
        txtArticulo.Text = ""
        txtID.Text = ""
        lblUnidad.Text = ""
        LimpiarNuevo()
        ' Appending "" makes a Nothing selection become "", and Val turns that into 0 instead of
        ' raising an error.
        inventario.iID_SUCURSAL = Val(ComboSucursal.SelectedValue & "")
        inventario.MuestraAltaInventario(DataGridInventario)
        txtArticulo.Focus()
    End Sub

    Public Sub MostrarUnidadArticulo()
        ' The unit comes from the article in txtID through its id_unidad.
        lblUnidad.Text = cnx.DevolverCampoParametros("select u.unidad from articulo a inner join unidad u on (u.id_unidad = a.id_unidad) where a.id_articulo = ?p0;", txtID.Text)
    End Sub

    ''' <summary>
    ''' Called by BusquedaGrid (Forma 34) after it sets txtID: an article already in the branch's
    ''' inventory shows its stored limits, a new one empty ones. The search text BusquedaGrid writes
    ''' next is then not searched again.
    ''' </summary>
    Public Sub LimpiarNuevo()
        txtMinimo.Text = "0"
        txtMaximo.Text = "0"
        txtCantidad.Text = "0"
        txtCosto.Text = "0"
        chkCompra.Checked = True
        chkVenta.Checked = True
        existe = False
        ' With no article chosen, the limits stay at 0 and existe stays False, so a save would
        ' insert.
        If txtID.Text = "" Then Exit Sub
        busqueda = True
        ' The count comes back as text, so any value other than "0" means the article is already
        ' stocked in this branch.
        existe = cnx.DevolverCampoParametros("select count(*) from inventario where id_articulo = ?p0 and id_sucursal = ?p1;", txtID.Text, ComboSucursal.SelectedValue) <> "0"
        If existe Then
            With inventario
                .iID_ARTICULO = txtID.Text
                .iID_SUCURSAL = ComboSucursal.SelectedValue
                .DatosArticuloInventario()
                txtMinimo.Text = .dMINIMO
                txtMaximo.Text = .dMAXIMO
                ComboTipoSalida.SelectedValue = .iID_TIPOSALIDA
                chkCompra.Checked = .esDeCompra = 1
                chkVenta.Checked = .esDeVenta = 1
            End With
        End If
    End Sub

    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        If busqueda Then
            busqueda = False
        ElseIf txtArticulo.Text.Length > 0 Then
            ' The typed text is wrapped in %, so typing "sal" lists every active article whose
            ' name contains "sal".
            mClassArticulo.LlenarGrid(cnx.DataTableParametros("select id_articulo, nombre, clave from articulo where status = 1 and nombre like ?p0 order by nombre;", "%" & txtArticulo.Text & "%"))
            mClassArticulo.showList()
        Else
            ' Clearing the text also clears txtID, and TSGuardar then refuses to save.
            txtID.Text = ""
            lblUnidad.Text = ""
        End If
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        ' Val reads only a leading number, so "12abc" gives 12 and an empty box gives 0, which
        ' skips the initial stock.
        Dim cantidad As Decimal = Val(txtCantidad.Text)
        If txtID.Text = "" Or ComboTipoSalida.SelectedIndex < 0 Then
            ShowMessage.ShowMsg("Favor de seleccionar el artículo y el tipo de salida.", ShowMsgImage.Alert)
            Exit Sub
        End If
        If ShowMessage.ShowMsg("¿Desea guardar el artículo en el inventario de " & ComboSucursal.Text & "?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Try
            With inventario
                .iID_ARTICULO = txtID.Text
                .iID_SUCURSAL = ComboSucursal.SelectedValue
                .iID_TIPOSALIDA = ComboTipoSalida.SelectedValue
                .dMINIMO = Val(txtMinimo.Text)
                .dMAXIMO = Val(txtMaximo.Text)
                ' The reorder point always equals the minimum on this form.
                .dREORDEN = .dMINIMO
                .bRECORDAR = False
                .esDeCompra = If(chkCompra.Checked, 1, 0)
                .esDeVenta = If(chkVenta.Checked, 1, 0)
                ' The inventory row is written first, and the initial-stock steps below run only
                ' after it.
                If existe Then .ActualizarArticuloInventario() Else .AltaArticuloInventario()
                If cantidad > 0 Then
                    ' When no active type is flagged inventarioinicial, Val of the empty result
                    ' gives 0.
                    .iID_TIPOMOVIMIENTOINVENTARIO = Val(cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where inventarioinicial = 1 and status = 1 limit 1;"))
                    .sDETALLES = "INVENTARIO INICIAL"
                    ' The movement is created before any quantity is set. After it come the cost
                    ' lot, the stock increase and the movement details, in that order.
                    .AltaMovimientoInventario("", "", 0, "", 1, 0)
                    .dCANTIDAD = cantidad
                    .dCANTIDADTOTAL = cantidad
                    .iPRODUCCION = 0
                    .iCONVERSION = 0
                    .dPRECIOUNITARIO = Val(txtCosto.Text)
                    ' With quantity 5 and cost 12.5, the lot row gets cantidad 5 and
                    ' preciounitario 12.5, dCANTIDAD and dCANTIDADTOTAL are both 5, and the value
                    ' this call returns becomes the lot id used by the next two calls.
                    .iID_COMPRAPRECIOARTICULO = cnx.manipuladorParametros("insert into compraprecioarticulo set id_articulo = ?p0, id_sucursal = ?p1, cantidad = ?p2, preciounitario = ?p3, fechaalta = now(), actualizacion = now(), status = 1;",
                                                                          .iID_ARTICULO, .iID_SUCURSAL, cantidad, .dPRECIOUNITARIO)
                    .ActualizaAumentaInventario()
                    .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                End If
            End With
            ShowMessage.ShowMsg("Información guardada correctamente.", ShowMsgImage.Info)
            ' Limpiar reloads the branch grid and resets the fields, so the next article starts
            ' with existe False.
            Limpiar()
        Catch ex As Exception
            ' Errors are only logged, and steps that ran before the error are not undone here.
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub

    Private Sub ComboSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        ' A new branch reloads its inventory grid and resets the article, so existe is computed
        ' again for that branch.
        Limpiar()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
