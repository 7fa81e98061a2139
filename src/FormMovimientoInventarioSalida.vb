Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Public Class FormMovimientoInventarioSalida
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim inventario As New ClassInventario
    Dim compra As ClassCompra
    Dim perfil As New ClassPerfiles
    Dim huella As New ClassHuella

    Private WithEvents mClassArticulo As BusquedaGrid
    ''' <summary>
    ''' Loads the active logo from the imagen table into PictureBox2, then builds a new BusquedaGrid
    ''' bound to txtNombreArticulo and DataGridBusquedaCodigo. btnNuevo_Click calls this handler
    ''' again, so each "new" action reloads the logo and replaces the search helper with a fresh
    ''' instance.
    ''' </summary>
    Private Sub FormMovimientoInventarioSalida_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim t As New DataTable
        t = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' When several imagen rows have status 1, each one overwrites imglogo, so the last row
        ' read is the one shown. When no row matches, imglogo keeps whatever it held before.
        For Each r In t.Rows
            imglogo = funciones.Bytes_Imagen(r(0)) 'Bytes a imagen
        Next
        PictureBox2.Image = imglogo
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(Me.txtNombreArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 13
        End With
    End Sub
    ''' <summary>
    ''' Fills ComboSucursal from the sucursal table. When the Servidor/IDPerfil condition holds, it
    ''' lists active branches with venta=0 and administrativo=0 plus the user's own branch
    ''' (IDSucursal), and the combo stays editable. Otherwise it lists only IDSucursal and is
    ''' locked, so every save, search and daily list on this form uses that branch.
    ''' </summary>
    Private Sub LlenarComboSucursal()
        If Servidor = 1 And IDPerfil Then
            cnx.LlenarCombo("select * from sucursal where (status=1 and venta=0 and administrativo=0) or id_sucursal = " & IDSucursal & ";", ComboSucursal, "nombre", "id_sucursal")
            ComboSucursal.Enabled = True
        Else
            cnx.LlenarCombo("select * from sucursal where id_sucursal = " & IDSucursal & ";", ComboSucursal, "nombre", "id_sucursal")
            ComboSucursal.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Two guards must pass before saving: fnInventarioCapturado must return True and
    ''' pararOperaciones must return False. F1 reaches this handler through PerformClick in the
    ''' form's KeyDown.
    ''' </summary>
    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        If Not inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then
            Exit Sub
        End If
        If inventario.pararOperaciones(Me.Name, IDSucursal) Then Exit Sub
        Alta()
    End Sub
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves a merma in this order: the user confirms, the user is authorised, then the grid is
    ''' checked for at least one row. It then writes the header, and for each grid row writes a
    ''' detail line and lowers stock. After that it prints the ticket and resets the form. It
    ''' returns True whenever it finishes, whether or not anything was saved.
    ''' </summary>
    Private Function Alta() As Boolean
        If funciones.MensajeRespuesta("REVISE QUE LOS DATOS SEAN CORRECTOS." & vbCrLf & "¿DESEA CAPTURAR LA MERMA DE LOS PRODUCTOS?") = vbOK Then
            If Autorizar("CAPTURAMERMA") Then
                If DataGridMovimientoInventario.RowCount > 0 Then
                    With inventario
                        .iID_TIPOMOVIMIENTOINVENTARIO = ComboTipoMovimientoInventario.SelectedValue
                        .sDETALLES = txtDetalles.Text
                        .iID_SUCURSAL = ComboSucursal.SelectedValue
                        ' The ticket below reads .iID_INVENTARIOMOVIMIENTO after this call, so the
                        ' header must be inserted before the detail loop and before printing.
                        .AltaMovimientoInventario("")  'ALTA DE ENCABEZADO
                        'ALTA DE DETALLE
                        For Each fila As DataGridViewRow In DataGridMovimientoInventario.Rows
                            ' Cells are read by the column names ID_ARTICULO and CANTIDAD.
                            ' AgregarArticulos adds values positionally (id, name, quantity,
                            ' unit), so the grid's columns must stay in that order with those
                            ' names. Both quantity properties receive the same grid value.
                            .iID_ARTICULO = fila.Cells("ID_ARTICULO").Value
                            .dCANTIDAD = fila.Cells("CANTIDAD").Value 'cantidad a meter 
                            .dCANTIDADTOTAL = fila.Cells("CANTIDAD").Value '*
                            .AltaDetallesMovimientoInventario() 'alta de detalle
                            ' Each row's detail insert and stock decrease run before the next row
                            ' is read.
                            .ActualizaDisminuyeInventario()
                        Next
                        ' Printing happens before limpiar, while ComboSucursal still holds the
                        ' branch used for the save.
                        ImprimirTicketMerma(.iID_INVENTARIOMOVIMIENTO, ComboSucursal.SelectedValue)
                    End With
                    ' After a save, the form is cleared, today's merma list is reloaded so the new
                    ' lines appear, and the folio box is refreshed.
                    limpiar()
                    MostrarMerma()
                    MostrarFolio()
                    ShowMessage.ShowMsg("SE CAPTURÓ LA MERMA CON ÉXITO.", ShowMsgImage.Info)
                Else
                    ShowMessage.ShowMsg("AGREGUE AL MENOS 1 ARTICULO, " & vbCrLf & "PARA PODER DAR SALIDA DE INVENTARIO", ShowMsgImage.Alert)
                End If
            End If
        End If 'mensaje de la system
        Return True
    End Function
    ''' <summary>
    ''' Opens FormAutorizacionesSimples modally with the permission key and treats the global
    ''' IDUsuarioTesoreria as the result. Zero means not authorised and any other value means
    ''' authorised, so the dialog is expected to set that global before closing. Any exception is
    ''' logged and counts as a refusal.
    ''' </summary>
    Private Function Autorizar(ByVal permiso As String)
        Try
            FormAutorizacionesSimples.opcion = permiso
            FormAutorizacionesSimples.ShowDialog()
            If IDUsuarioTesoreria = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, "FormHojaCorte", "Autorizar")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, "FormHojaCorte", "Autorizar")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' RecorrerControles runs with True first. If that leaves the global validar flag set, the flag
    ''' is reset and the add is abandoned, so the next click starts unflagged.
    ''' </summary>
    Private Sub AgregarArticulos()
        funciones.RecorrerControles(Me.GroupArticulos, True)

        If validar Then
            validar = False
            Exit Sub
        End If
        Dim mClassVenta As New ClassVenta

        ' Checks run in order: an article id, a non-empty quantity, then a numeric quantity above
        ' zero. For example "0.5" passes, while "0" and "abc" fail. OrElse stops CDec from being
        ' called on "abc".
        If Trim(Me.lblIDArticulo.Text).Length = 0 Then
            ShowMessage.ShowMsg("SELECCIONE EL ARTÍCULO CORRECTAMENTE", ShowMsgImage.Alert)
            Me.txtNombreArticulo.Focus()
            Exit Sub
        End If
        If Trim(Me.txtCantidad.Text).Length = 0 Then
            ShowMessage.ShowMsg("INTRODUZCA LA CANTIDAD DE MERMA POR FAVOR", ShowMsgImage.Alert)
            Me.txtCantidad.Focus()
            Exit Sub
        End If
        If Not IsNumeric(Me.txtCantidad.Text) OrElse CDec(Me.txtCantidad.Text) <= 0 Then
            ShowMessage.ShowMsg("LA CANTIDAD DEBE SER MAYOR A 0", ShowMsgImage.Alert)
            Me.txtCantidad.Focus()
            Exit Sub
        End If
        ' An article already present in the grid, matched by its id in ID_ARTICULO, is rejected
        ' rather than having its quantity summed. After a successful add, the article group
        ' controls are cleared and focus returns to the name box for the next entry.
        If funciones.BuscarTextoGrid(Me.lblIDArticulo.Text, "ID_ARTICULO", Me.DataGridMovimientoInventario) = False Then
            mClassVenta.iID_ARTICULO = Me.lblIDArticulo.Text
            mClassVenta.iID_SUCURSAL = ComboSucursal.SelectedValue
            Me.DataGridMovimientoInventario.Rows.Add(Me.lblIDArticulo.Text, Me.txtNombreArticulo.Text, Me.txtCantidad.Text, Me.txtUnidad.Text)
            funciones.AlternarColoresGrid(Me.DataGridMovimientoInventario)
            funciones.RecorrerControles(Me.GroupArticulos, False)
            txtNombreArticulo.Focus()
        Else
            ShowMessage.ShowMsg("EL ARTÍCULO YA SE ENCUENTRA EN LA LISTA", ShowMsgImage.Alert)
        End If
    End Sub
    ''' <summary>
    ''' Asks before removing the current row, but only when its first cell holds a value. Errors are
    ''' both shown and logged.
    ''' </summary>
    Private Sub DataGridMovimientoInventario_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            If Me.DataGridMovimientoInventario.Item(0, Me.DataGridMovimientoInventario.CurrentRow.Index).Value IsNot Nothing Then
                Dim b As MsgBoxResult = MsgBox("¿Desea eliminar este articulo de la lista?", MsgBoxStyle.OkCancel, "Comercial Ejemplo")
                If b = vbOK Then
                    Me.DataGridMovimientoInventario.Rows.RemoveAt(Me.DataGridMovimientoInventario.CurrentRow.Index)
                End If
            End If
        Catch ex As Exception
            funciones.Mensaje(ex.Message, 1)
            cnx.Log(ex.Message, Me.Name, "DataGridMovimientoInventario_CellDoubleClick")
        End Try
    End Sub
    ''' <summary>
    ''' Creates a new ClassCompra for each lookup and copies its principal unit for the article in
    ''' lblIDArticulo into txtUnidad. lblIDArticulo must already hold an id.
    ''' </summary>
    Public Sub Mostrarunidad()
        Dim unidadPrincipal As String
        compra = New ClassCompra
        With compra
            .iID_ARTICULO = Me.lblIDArticulo.Text
            unidadPrincipal = .DevolverUnidadPrincipal
        End With
        Me.txtUnidad.Text = unidadPrincipal
    End Sub
    ''' <summary>
    ''' Re-enables the quantity box and the search button, then reruns the Load logic so the logo
    ''' and the search helper are rebuilt.
    ''' </summary>
    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        limpiar()
        txtCantidad.Enabled = True
        btnBusquedaArticulo.Enabled = True
        FormMovimientoInventarioSalida_Load(sender, e)

    End Sub
    ''' <summary>
    ''' Resets the form to capture mode. Clearing lblIDSucursal keeps a previously viewed merma's
    ''' branch from being reused. The button visibility set here is the opposite of what
    ''' MostrarMovimientoInventario sets when it shows a saved merma, and EliminarGrid only works in
    ''' this mode.
    ''' </summary>
    Private Sub limpiar()
        funciones.RecorrerControles(Me, False)
        Me.lblIDSucursal.Text = ""
        Me.MostrarFolio()
        limpiarGrid()
        btnAgregar.Enabled = True

        Me.TSEliminar.Visible = False
        Me.TSGuardar.Visible = True
    End Sub
    Private Sub limpiarGrid()
        DataGridMovimientoInventario.Rows.Clear()
    End Sub
    Private Sub txtID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' The quantity box accepts digits and at most one decimal point, and funciones.TAB processes
    ''' the key before those filters run.
    ''' </summary>
    Private Sub txtCantidad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(Trim(Me.txtCantidad.Text), e)
    End Sub
    Private Sub txtNombreArticulo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombreArticulo.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub btnBusquedaArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaArticulo.Click

        'aqui solo se muestran los articulos disponibles en el inventario para esa sucursal y donde su cantidad sean mayor a 0
        inventario.iID_SUCURSAL = ComboSucursal.SelectedValue
        ' The search dialog fills lblIDArticulo from column 0 and txtNombreArticulo from column 1
        ' of the branch inventory. The unit lookup and the focus move below run only when an
        ' article was actually picked.
        ClassBusquedas.MuestraMovimientoInventario(inventario.InventarioArticulo(False), lblIDArticulo, txtNombreArticulo, 0, 1, Me, 5)
        If lblIDArticulo.Text.Length > 0 Then Me.Mostrarunidad()

        If lblIDArticulo.Text.Length > 0 Then
            txtCantidad.Focus()
        End If

    End Sub
    ''' <summary>
    ''' A double click on the capture grid and the Delete key both go through EliminarGrid, which
    ''' asks before removing a row.
    ''' </summary>
    Private Sub DataGridMovimientoInventario_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridMovimientoInventario.DoubleClick
        EliminarGrid()
    End Sub
    ''' <summary>
    ''' Order matters here. ComboSucursal must be filled before MostrarFolio and MostrarMerma,
    ''' because MostrarMerma filters by its SelectedValue. The movement type combo is limited to
    ''' active types with merma=1 and then locked, so Alta always records a merma type.
    ''' </summary>
    Private Sub FormMovimientoInventarioSalida_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
        limpiarGrid()
        limpiar()
        LlenarComboSucursal()
        cnx.LlenarCombo("select * from tipomovimientoinventario where status=1 and merma=1", ComboTipoMovimientoInventario, "tipo", "id_tipomovimientoinventario")
        Me.ComboTipoMovimientoInventario.Enabled = False
        MostrarFolio()
        MostrarMerma()
        txtNombreArticulo.Focus()
    End Sub
    ''' <summary>
    ''' Disconnects first, then shows the value ultimo_id returns for the inventariomovimiento table
    ''' as the read-only folio.
    ''' </summary>
    Private Sub MostrarFolio()
        cnx.Desconectar()
        txtID.Text = cnx.ultimo_id("inventariomovimiento", "lannenexadministrativo")
        txtID.Enabled = False
        txtNombreArticulo.Focus()
    End Sub
    ''' <summary>
    ''' Each text change re-queries the selected branch's inventory, filtered by a LIKE on the typed
    ''' name, and opens the drop-down list. MySqlHelper.EscapeString keeps a quote in the typed text
    ''' from ending the SQL literal. Emptying the box clears the selected article id.
    ''' </summary>
    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            With mClassArticulo
                If txtNombreArticulo.Text.Length > 0 Then
                    inventario.iID_SUCURSAL = ComboSucursal.SelectedValue
                    .LlenarGrid(inventario.InventarioArticulo(False, " and nombre like '%" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "%'"))
                    .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .showList()

                Else
                    lblIDArticulo.Text = ""
                End If
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user keep typing while focus is in the result list. Letters and digits are
    ''' appended, space adds a blank, and backspace drops the last character only when there is one.
    ''' For example "PAN" followed by backspace becomes "PA". Each change triggers the TextChanged
    ''' search again.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            'realiza la busqueda usando el datagrid
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                Me.txtNombreArticulo.Text = Me.txtNombreArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If Me.txtNombreArticulo.Text.Length > 0 Then 'Valida que no teclee enter en el text de la búsqueda sin valor
                    txtNombreArticulo.Text = Mid(Me.txtNombreArticulo.Text, 1, Len(Me.txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                Me.txtNombreArticulo.Text = txtNombreArticulo.Text & " "

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")

        End Try
    End Sub
    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        AgregarArticulos()
    End Sub
    ''' <summary>
    ''' Rows can only be removed while TSEliminar is hidden, which means during capture and not
    ''' while a saved merma is on screen. With no current row the RemoveAt call throws, and that
    ''' exception is logged.
    ''' </summary>
    Private Sub EliminarGrid()
        Try
            If TSEliminar.Visible = False Then
                If (funciones.MensajeRespuesta("¿DESEA ELIMINAR ESTE ARTICULO DE LA MERMA?")) = vbOK Then
                    Me.DataGridMovimientoInventario.Rows.RemoveAt(Me.DataGridMovimientoInventario.CurrentRow.Index)
                    txtNombreArticulo.Focus()
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Eliminar")
        End Try
    End Sub
    Private Sub DataGridMovimientoInventario_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridMovimientoInventario.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                EliminarGrid()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_KeyDown")
        End Try
    End Sub
    Private Sub btnBusqueda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusqueda.Click

        ' Lists the selected branch's active merma headers. Columns 0, 1 and 2 of the chosen row
        ' go into txtID (folio), lblIDSucursal and txtDetalles. Those two values are what
        ' MostrarMovimientoInventario then uses to load the lines.
        ClassBusquedas.MuestraEntradaInventario(cnx.DataTable(" select i.id_inventariomovimiento as folio ,i.id_sucursal, s.nombre, t.tipo, i.fechaalta, i.detalles from inventariomovimiento i " &
                                                      " inner join tipomovimientoinventario t on (i.id_tipomovimientoinventario = t.id_tipomovimientoinventario) " &
                                                      " inner join sucursal s on (i.id_sucursal = s.id_sucursal) " &
                                                      " where t.merma=1 and i.id_sucursal= " & ComboSucursal.SelectedValue & " and i.status= 1  ;"),
                                            txtID, lblIDSucursal, txtDetalles, 0, 1, 2, Me, 5)

        MostrarMovimientoInventario()

    End Sub
    ''' <summary>
    ''' Reloads the capture grid with the saved lines of the folio in txtID for the branch in
    ''' lblIDSucursal. When at least one line comes back, the form switches to view mode: adding is
    ''' disabled, TSEliminar is shown and TSGuardar is hidden. With no lines the form stays in
    ''' capture mode. Only MySqlException is caught here.
    ''' </summary>
    Private Sub MostrarMovimientoInventario()
        Dim dataR As MySqlDataReader
        Try
            DataGridMovimientoInventario.Rows.Clear()
            dataR = cnx.consulta(" select i.id_articulo,a.nombre, i.cantidad,u.unidad from inventariomovimientodetalle i  " &
                                 " inner join articulo a on (i.id_articulo = a.id_articulo) " &
                                 " left join unidad u on (a.id_unidad= u.id_unidad) " &
                                 " where i.id_inventariomovimiento = " & txtID.Text & " and id_sucursal= " & lblIDSucursal.Text & " and i.status = 1;")
            While dataR.Read()
                DataGridMovimientoInventario.Rows.Add(dataR.GetValue(0), dataR.GetValue(1), dataR.GetValue(2), dataR.GetValue(3))
            End While
            ' The reader is closed and the connection dropped before the controls are toggled, so
            ' later queries start on a free connection.
            dataR.Close()
            cnx.Desconectar()
            If DataGridMovimientoInventario.RowCount > 0 Then
                btnAgregar.Enabled = False
                txtID.Enabled = False
                Me.TSEliminar.Visible = True
                Me.TSGuardar.Visible = False
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarMovimientoInventario")
        End Try
    End Sub
    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        If Not inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then
            Exit Sub
        End If
        Cancelar()

    End Sub
    ''' <summary>
    ''' Cancels the displayed merma after confirmation and authorisation. The header and detail
    ''' lines are cancelled first, then each grid row's quantity is added back to stock, which
    ''' reverses the decrease made in Alta. The grid rows come from MostrarMovimientoInventario, so
    ''' the quantities restored are the saved ones.
    ''' </summary>
    Private Sub Cancelar()
        Try
            If (funciones.MensajeRespuesta("¿ESTA SEGURO DE CANCELAR LA MERMA?")) = vbOK Then
                If Autorizar("CAPTURAMERMA") Then
                    With inventario
                        .iID_INVENTARIOMOVIMIENTO = txtID.Text
                        .iID_SUCURSAL = ComboSucursal.SelectedValue
                        .CancelarMovimientoInventario()
                        .CancelarMovimientoInventarioDetalle(False)

                        For Each fila As DataGridViewRow In DataGridMovimientoInventario.Rows
                            .iID_ARTICULO = fila.Cells("ID_ARTICULO").Value
                            .dCANTIDAD = fila.Cells("CANTIDAD").Value 'cantidad a meter
                            .dCANTIDADTOTAL = fila.Cells("CANTIDAD").Value '*
                            .ActualizaAumentaInventario() 'actualzia el inventario aumentando la cantidad
                        Next
                        limpiar()
                        MostrarFolio()
                    End With
                End If
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Cancelar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Cancelar")
        End Try
    End Sub
    ''' <summary>
    ''' Runs a cheap existence check first: is there an active merma header for the selected branch
    ''' dated today? The merma type is taken by a subquery as the first active type with merma=1. If
    ''' a header exists, the grid is bound to today's active detail lines, newest first. Otherwise
    ''' the grid is cleared.
    ''' </summary>
    Private Sub MostrarMerma()
        If cnx.devolverRegistro(Me.Name, "select im.id_inventariomovimiento " & _
                                " from inventariomovimiento im  " & _
                                " where im.ID_TIPOMOVIMIENTOINVENTARIO = (select ID_TIPOMOVIMIENTOINVENTARIO from tipomovimientoinventario where merma=1 and status=1 limit 1) " & _
                                " and im.id_sucursal=" & ComboSucursal.SelectedValue & " and date(im.fechaalta)=date(now()) and im.status=1 " & _
                                " order by im.fechaalta desc limit 1; ") Then
            ' The aliases id_inventariodetalle and FOLIO are the cell names that
            ' DataGridMermaDia_KeyDown and ContarFolioMermaDia read, so renaming them here breaks
            ' deletion.
            DataGridMermaDia.DataSource = cnx.DataTable(" select imd.id_inventariomovimientodetalle as id_inventariodetalle,im.fechaalta as FECHA,IM.ID_INVENTARIOMOVIMIENTO AS FOLIO, a.nombre AS ARTICULO ,imd.CANTIDAD as CANTIDADMERMA " & _
                                " from inventariomovimiento im  " & _
                                " inner join inventariomovimientodetalle imd on (im.ID_INVENTARIOMOVIMIENTO = imd.id_inventariomovimiento and im.id_sucursal = imd.ID_SUCURSAL) " & _
                                " inner join articulo a on (a.id_articulo = imd.ID_ARTICULO)  " & _
                                " where im.ID_TIPOMOVIMIENTOINVENTARIO = (select ID_TIPOMOVIMIENTOINVENTARIO from tipomovimientoinventario where merma=1 and status=1 limit 1) " & _
                                " and im.id_sucursal=" & ComboSucursal.SelectedValue & " and date(im.fechaalta)=date(now()) and im.status=1 and imd.status = 1" & _
                                " order by imd.fechaalta desc; ")
            funciones.AlternarColoresGrid(DataGridMermaDia)
        Else
            funciones.limpiarGrid(DataGridMermaDia)
        End If
    End Sub
    ''' <summary>
    ''' Switching branch reloads the daily merma list for the newly chosen branch.
    ''' </summary>
    Private Sub ComboSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        MostrarMerma()
    End Sub
    ''' <summary>
    ''' Escape closes the form through TSSalir. F1 saves only while TSGuardar is enabled and
    ''' visible, so it does nothing while a saved merma is being viewed.
    ''' </summary>
    Private Sub FormMovimientoInventarioSalida_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()
            Case Keys.F1
                If TSGuardar.Enabled = True And TSGuardar.Visible = True Then
                    TSGuardar.PerformClick()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Fills the typed dataset's "Merma" (header, branch and type) and "MermaDetalles" (article
    ''' lines) tables for one folio and branch. It binds them to the Crystal ticket, sets report
    ''' parameter 0 to the folio and attaches the report to FormReporte's viewer. Errors are only
    ''' logged, so a failed print does not undo the save that called it.
    ''' </summary>
    Private Sub ImprimirTicketMerma(IDInventarioMovimiento As Integer, IDSucursal As Integer)
        Dim impresora As String
        Dim cr As New CrystalReportTicketMerma
        Dim dts As New DataSetTicketMerma
        Dim stSQLMerma, stSQLMermaDetalle As String
        Try
            stSQLMerma = "select id_inventariomovimiento,im.id_sucursal,s.nombre as sucursal,calle,numero,numeroint,telefono, tipo " & _
                         "from inventariomovimiento im " & _
                         "inner join sucursal s on im.id_sucursal = s.id_sucursal " & _
                         "inner join tipomovimientoinventario t on im.id_tipomovimientoinventario = t.id_tipomovimientoinventario " & _
                         "where t.status = 1 And t.merma = 1 And im.id_sucursal = " & IDSucursal & " and id_inventariomovimiento = " & IDInventarioMovimiento & ";"
            stSQLMermaDetalle = "Select id_inventariomovimiento,id_sucursal,a.nombre as articulo, cantidad " & _
                                "from inventariomovimientodetalle imd " & _
                                "inner join articulo a on imd.id_articulo = a.id_articulo " & _
                                "where id_inventariomovimiento = " & IDInventarioMovimiento & " and id_sucursal = " & IDSucursal & ";"

            cnx.DataAdapter(stSQLMerma).Fill(dts, "Merma")
            cnx.DataAdapter(stSQLMermaDetalle).Fill(dts, "MermaDetalles")

            cr.SetDataSource(dts)
            cr.SetParameterValue(0, IDInventarioMovimiento)

            FormReporte.CrystalReportViewer1.ReportSource = cr

            impresora = funciones.selecImpresora(Nothing)

            ' A blank or whitespace printer name skips printing entirely. Otherwise one copy is
            ' sent, uncollated, and the 0,0 page range means all pages.
            If Trim(impresora).Length > 0 Then
                cr.PrintOptions.PrinterName = impresora
                cr.PrintToPrinter(1, False, 0, 0)
            End If
            cr.Refresh()
            cr.Dispose()
            dts.Dispose()
            cr.Close()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ImprimirTicketMerma")
        End Try
    End Sub
    ''' <summary>
    ''' Delete removes one line from today's list after confirmation. If the line's folio still has
    ''' other lines in the grid, only the detail is set to status 0. If it is the folio's last line,
    ''' the detail and the header are both set to status 0. The line's quantity is then added back
    ''' to stock.
    ''' </summary>
    Private Sub DataGridMermaDia_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridMermaDia.KeyDown
        Dim stSQLDetalle As String
        Dim id_inventariodetalle As Integer
        Dim st3 As String = ""
        Dim stSQL4 As String
        Dim dt4 As MySqlDataReader = Nothing

        Try
            If e.KeyCode = Keys.Delete Then
                If funciones.MensajeRespuesta("¿DESEA ELIMINAR ESTE ARTICULO DE LA MERMA CON FOLIO " & DataGridMermaDia.CurrentRow.Cells("Folio").Value & "?") = MsgBoxResult.Ok Then

                    ' Lines are counted in the grid, not in the database. For example, folio 12
                    ' with three visible lines gives 3, so only the detail is hidden. With one
                    ' line left the count is 1, so the header goes too.
                    If ContarFolioMermaDia(DataGridMermaDia.CurrentRow.Cells("Folio").Value) > 1 Then
                        cnx.Desconectar()
                        stSQLDetalle = "UPDATE inventariomovimientodetalle SET Status = 0 WHERE id_inventariomovimientodetalle = " & DataGridMermaDia.CurrentRow.Cells("id_inventariodetalle").Value & " and id_sucursal = " & ComboSucursal.SelectedValue
                        ' The detail id is kept in a local variable before RemoveAt, because the
                        ' stock restore below needs it after the row is gone.
                        id_inventariodetalle = DataGridMermaDia.CurrentRow.Cells("id_inventariodetalle").Value 'identificador del detalle a eliminar

                        DataGridMermaDia.Rows.RemoveAt(DataGridMermaDia.CurrentRow.Index)
                        cnx.manipuladorDatos(stSQLDetalle, True)

                    Else
                        cnx.Desconectar()
                        'oculto el detalle
                        stSQLDetalle = "UPDATE inventariomovimientodetalle SET Status = 0 WHERE id_inventariomovimientodetalle = " & DataGridMermaDia.CurrentRow.Cells("id_inventariodetalle").Value & " and id_sucursal = " & ComboSucursal.SelectedValue
                        id_inventariodetalle = DataGridMermaDia.CurrentRow.Cells("id_inventariodetalle").Value 'identificador del detalle a eliminar
                        cnx.manipuladorDatos(stSQLDetalle, True)
                        'edito el encabezado y lo oculto
                        stSQLDetalle = "UPDATE inventariomovimiento SET status = 0 WHERE id_inventariomovimiento = " & DataGridMermaDia.CurrentRow.Cells("Folio").Value & " and id_sucursal = " & ComboSucursal.SelectedValue
                        ' The header UPDATE just above reads Folio from CurrentRow, so the row is
                        ' removed only after that statement string is built.
                        DataGridMermaDia.Rows.RemoveAt(DataGridMermaDia.CurrentRow.Index)
                        cnx.manipuladorDatos(stSQLDetalle, True)

                    End If
                Else
                    Exit Sub
                End If
            End If
            'Actualiza se debe hacer aunque elimine el detalle o encabezado
            dt4 = cnx.consulta("select * from inventariomovimientodetalle WHERE id_inventariomovimientodetalle = " & id_inventariodetalle & " and id_sucursal = " & ComboSucursal.SelectedValue)
            If dt4.HasRows Then
                While dt4.Read()
                    ' Uses positional columns from select *: index 7 is added to existencia and
                    ' index 4 selects the article. Those indexes depend on the table's column
                    ' order. The timestamp uses MySQL's yyyy-MM-dd HH:mm:ss literal form.
                    ' Statements are concatenated so they all run in a single manipuladorDatos
                    ' call.
                    stSQL4 = st3 & "UPDATE inventario SET existencia = Existencia + " & dt4.GetValue(7) & ",actualizacion = '" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "' WHERE id_articulo = " & dt4.GetValue(4) & " and id_sucursal = " & ComboSucursal.SelectedValue & ";"
                    st3 = stSQL4
                End While
                ' The reader is closed and the connection dropped before the UPDATE runs.
                dt4.Close()
                cnx.Desconectar()
                cnx.manipuladorDatos(st3, True)
            Else
                dt4.Close()
                cnx.Desconectar()
            End If
        Catch ex As Exception
            ' Errors here only show a generic alert and are not logged.
            ShowMessage.ShowMsg("Surgio un error al guardar la Información", ShowMsgImage.Alert)

        End Try
    End Sub
    ''' <summary>
    ''' Counts the DataGridMermaDia rows whose Folio cell equals the given value. Object.Equals
    ''' compares boxed values, so the argument must come from that same column to match. For
    ''' example, rows with folios 5, 5 and 7 give 2 for folio 5.
    ''' </summary>
    Private Function ContarFolioMermaDia(ByVal folio As Object) As Integer
        Dim total As Integer = 0
        For Each fila As DataGridViewRow In DataGridMermaDia.Rows
            If Object.Equals(fila.Cells("Folio").Value, folio) Then total += 1
        Next
        Return total
    End Function
End Class
