' Loads a saved internal sale into the form, lets the user search earlier sales, and handles
' article entry, price lookup, amount calculation and the start of a cancellation. The usual path
' is btnBuscarVenta_Click building a sale list and handing it to
' ClassBusquedas.MuestraVentaInterna; if txtID comes back filled, MostrarVenta reads the header
' and then the detail rows into DataGridVentas and sets the toolbar through MostrarBotones.
' comboArea (the supplying area), ComboSucursal (the selling branch), bSucursal and UsaEscaner are
' shared by most handlers. UsaEscaner picks the entry mode: 1 runs VentaCodigo on Enter, and 0
' runs TextChange on each keystroke. Cancelling goes TSEliminar_Click, then MostrarMotivo, then
' Cancelar, and only proceeds when the inventory check passes and Sucesos is set after the reason
' dialog closes.
Partial Public Class FormVentasInternas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the sale by supplying area, owning branch (lblIDSucursal) and folio (txtID). An empty
    ''' lblIDSucursal clears the form instead. Only MySqlException is caught, so other errors reach
    ''' the caller.
    ''' </summary>
    Sub MostrarVenta()
        Try
            Dim Encontrado As Boolean
            Dim surtido As Integer
            Dim id_status As Integer
            Dim where As String = ""
            Dim campos_rango As String = ""
            If lblIDSucursal.Text.Length > 0 Then
                Dim idVenta As Long
                ' Text that is not a whole number, such as "12a", leaves the form untouched; the
                ' parsed Long, not the raw text, is what goes into both queries.
                If Not Long.TryParse(Trim(txtID.Text), idVenta) Then Exit Sub
                ' The fields below are read by position (1 fecha, 2 selling branch, 3 total, 4
                ' detail, 5 surtido, 6 status), so reordering this select list shifts every
                ' GetValue index. With the surtido/status filter commented out, supplied and
                ' cancelled sales load too.
                Dim mydata As MySql.Data.MySqlClient.MySqlDataReader = cnx.consulta(" select id_ventainterna,fechaalta,id_sucursalventa,pagototal,detalle, surtido,status " & _
                                                                               " from ventainterna where id_sucursalsurte = " & comboArea.SelectedValue & " " & _
                                                                               " and id_sucursal= " & lblIDSucursal.Text & " " & _
                                                                               " and id_ventainterna = " & idVenta & " " & _
                                                                               " /*and surtido = 0 and status = 1*/;")

                ' Only the first row is read; the three-part key is expected to match at most one
                ' sale.
                If mydata.HasRows Then
                    mydata.Read()
                    If mydata.GetValue(1) IsNot DBNull.Value Then txtFecha.Text = mydata.GetValue(1)
                    If mydata.GetValue(2) IsNot DBNull.Value Then ComboSucursal.SelectedValue = mydata.GetValue(2)
                    ' The stored total fills both total and subtotal; a NULL shows "0.00" in both.
                    If mydata.GetValue(3) IsNot DBNull.Value Then
                        txtTotal.Text = mydata.GetValue(3)
                        txtSubtotal.Text = mydata.GetValue(3)
                    Else
                        txtTotal.Text = "0.00"
                        txtSubtotal.Text = "0.00"
                    End If
                    If mydata.GetValue(4) IsNot DBNull.Value Then txtDetalles.Text = mydata.GetValue(4)
                    ' A NULL surtido or status leaves the variable at 0, so a NULL status later
                    ' hides edit and delete just as a cancelled sale would.
                    If mydata.GetValue(5) IsNot DBNull.Value Then surtido = mydata.GetValue(5)
                    If mydata.GetValue(6) IsNot DBNull.Value Then id_status = mydata.GetValue(6)
                    Encontrado = True
                End If
                ' The reader is closed and cnx.Desconectar called before the next cnx query,
                ' because every later lookup goes through the same cnx.
                mydata.Close()
                cnx.Desconectar()

                ' This runs even when no sale matched, using whatever ComboSucursal currently
                ' holds.
                bSucursal = cnx.devolverRegistro(Me.Name, "select id_sucursal from sucursal where id_sucursal='" & ComboSucursal.SelectedValue & "' and venta=1 limit 1;")
                ' Both combos are locked after any lookup, whether or not a sale was found.
                ComboSucursal.Enabled = False
                comboArea.Enabled = False

                If Encontrado Then
                    ' A selling branch with venta=1 takes its ranges from articulorango; any other
                    ' branch uses articulorangoproduccion.
                    Dim esAlmacen As Boolean = cnx.devolverRegistro(Me.Name, "select * from sucursal where id_sucursal=" & ComboSucursal.SelectedValue & " and venta=1")
                    If esAlmacen Then
                        where = " left join articulorango r on (r.id_articulo = a.id_articulo) "
                        ' rango is 1 when there is no range row or its status is not 1. Otherwise
                        ' it is the range, kept as text when fractional (2.5 gives '2.5') and
                        ' truncated when whole (3.000 gives 3).
                        campos_rango = " if(r.status is null, 1,  if(r.status=1, if(mod(ifnull(r.rango,1),1) > 0,concat(ifnull(r.rango,1),''),truncate(ifnull(r.rango,1),0)), 1) ) as rango, "
                    Else
                        where = " left join articulorangoproduccion r on (r.id_articulo = a.id_articulo) "
                        ' Same rule as above, but the production range applies only when
                        ' VENTAALMACEN=1; otherwise rango is 1.
                        campos_rango = " if(r.status is null, 1, if(r.VENTAALMACEN=1, if(r.status=1, if(mod(ifnull(r.rango,1),1) > 0,concat(ifnull(r.rango,1),''),truncate(ifnull(r.rango,1),0)), 1) , 1) ) as rango, "
                    End If

                    ' cantidad and total use the same whole-or-fractional formatting as rango, and
                    ' the column order must match the grid's column order at the Rows.Add below.
                    Dim mydata2 As MySql.Data.MySqlClient.MySqlDataReader = cnx.consulta(" select vid.id_articulo, a.nombre,   if(mod(cantidad,1) > 0,concat(cantidad,''),truncate(cantidad,0)) as cantidad,  " &
                                                                                        "/*if(mod(ifnull(r.rango,1),1) > 0,concat(ifnull(r.rango,1),''),truncate(ifnull(r.rango,1),0)) as rango,*/ " & campos_rango &
                                                                                        " if(mod(cantidadtotal,1) > 0,concat(cantidadtotal,''),truncate(cantidadtotal,0)) as total,   u.unidad, PRECIOTOTAL,  id_ventainternadetalle, vid.preciounitario  from ventainternadetalle vid  " &
                                                                                        "inner join articulo a on (vid.id_articulo = a.id_articulo)  " &
                                                                                        "inner join unidad u on (a.id_unidad = u.id_unidad) " & where &
                                                                                        " where vid.id_ventainterna = " & idVenta & " " &
                                                                                        " and vid.id_sucursal = " & lblIDSucursal.Text & " " &
                                                                                        " and vid.status= 1  /*and ifnull(r.status,1)=1*/  ;")

                    If mydata2.HasRows Then
                        While mydata2.Read()
                            ' Each grid row holds the eight query columns in order, two literal
                            ' zeros, and then the unit price. A sale with no detail rows leaves
                            ' the grid as it was.
                            DataGridVentas.Rows.Add(mydata2.GetValue(0), mydata2.GetValue(1), mydata2.GetValue(2), mydata2.GetValue(3), mydata2.GetValue(4), mydata2.GetValue(5), mydata2.GetValue(6), mydata2.GetValue(7), 0, 0, mydata2.GetValue(8))
                        End While
                    End If

                    mydata2.Close()
                    cnx.Desconectar()
                    funciones.AlternarColoresGrid(DataGridVentas)

                    ' MostrarBotones(True) first shows delete, modify and reprint and hides save.
                    ' A supplied sale (surtido 1) or a status of 0 then hides delete and modify
                    ' again, leaving only reprint.
                    MostrarBotones(True)
                    If surtido = 1 Or id_status = 0 Then
                        TSEliminar.Visible = False
                        TSModificar.Visible = False


                    Else
                        TSModificar.Visible = True
                        TSEliminar.Visible = True

                    End If
                    ' Both saved flags are reset only when a sale was actually loaded.
                    cabeceroGuardado = False
                    detalleGuardado = False
                End If
            Else

                Limpiar()


            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarVenta()")
        End Try
    End Sub

    ''' <summary>
    ''' True means a saved sale is on screen, so save is hidden and delete, modify and reprint are
    ''' shown; the default False shows only save.
    ''' </summary>
    Private Sub MostrarBotones(Optional Mostrar As Boolean = False)
        TSGuardar.Visible = Not Mostrar
        TSEliminar.Visible = Mostrar
        TSModificar.Visible = Mostrar
        btnReimprimir.Visible = Mostrar
    End Sub

    ''' <summary>
    ''' True disables the name box, the search button and the add button together; False enables all
    ''' three.
    ''' </summary>
    Private Sub BloquearArticulo(Optional Bloquear As Boolean = False)

        txtNombreArticulo.Enabled = Not Bloquear
        btnBusquedaArticulo.Enabled = Not Bloquear
        btnAgregar.Enabled = Not Bloquear

    End Sub

    Private Sub btnBuscarVenta_Click(sender As Object, e As EventArgs) Handles btnBuscarVenta.Click
        Dim fechaConsulta As String = ""
        Dim filtroFechaInventariof As String = ""
        Dim valores_sucursal As String = ""
        Try
            ' txtID is cleared first, so the check after the search dialog passes only if that
            ' call filled it in.
            txtID.Text = ""
            Limpiar()

            ' A SelectedValue of 0 means no selling branch is chosen, and the list is not filtered
            ' by branch.
            If ComboSucursal.SelectedValue > 0 Then
                valores_sucursal = " and vi.id_sucursalventa='" & ComboSucursal.SelectedValue & "' "
            End If
            ' Gets the latest physical-inventory day of the area that is strictly before its most
            ' recent one, or before today when there is none. Counts on days D1 < D2 give D1. An
            ' empty result skips the date filter.
            fechaConsulta = cnx.DevolverCAMPO(Me.Name, "select max(date(fechaalta)) from inventariofisico where id_sucursal='" & comboArea.SelectedValue & "' " & _
                           "and date(fechaalta) < ifnull((select max(date(fechaalta)) " & _
                           "from inventariofisico where id_sucursal='" & comboArea.SelectedValue & "' limit 1),date(now()))")
            If Trim(fechaConsulta).Length > 0 Then
                filtroFechaInventariof = " and date(vi.fechaalta) >= '" & funciones.ConvertirFechaaMysql(fechaConsulta) & "' "
            End If
            ' Sales of the supplying area with status <> 0, newest first. The status column shows
            ' 'surtido' for supplied sales and 'activa' for the rest.
            Dim data As DataTable = cnx.DataTable(" select vi.ID_SUCURSAL, id_ventainterna as folio,s.nombre as sucursal,s1.nombre as sucursalventa, " & _
                                              " vi.fechaalta as fecha/*,pagototal*/,detalle, " & _
                                              "/*if(vi.status = 0,'cancelada','activa') as status*/ " & _
                                              " if(vi.status = 0,'cancelada',if(vi.surtido = 1,'surtido','activa')) as status " & _
                                              " from ventainterna vi " & _
                                              " inner join sucursal s on (vi.id_sucursalsurte = s.id_sucursal) " & _
                                              " inner join sucursal s1 on (vi.id_sucursalventa = s1.id_sucursal) " & _
                                              " where vi.id_sucursal=" & comboArea.SelectedValue & " and vi.status <> 0 " & _
                                              filtroFechaInventariof & _
                                              valores_sucursal & _
                                              "order by vi.fechaalta desc;")

            ' MostrarVenta runs only when this call leaves a folio in txtID.
            ClassBusquedas.MuestraVentaInterna(data, lblIDSucursal, txtID, 0, 1, Me, 5, False)
            If txtID.Text.Length > 0 Then
                MostrarVenta()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarVenta_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Puts the value from cnx.ultimo_id into txtID and locks the box, so the folio cannot be
    ''' typed, then moves the cursor to article entry. Only MySqlException is logged.
    ''' </summary>
    Private Sub MostrarID()
        Try
            txtID.Text = cnx.ultimo_id("ventainterna", "lannenexadministrativo")
            txtID.Enabled = False
            txtNombreArticulo.Focus()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarID")
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed while the result grid has focus are sent to txtNombreArticulo, so the name filter
    ''' keeps updating: letters, digits and space are appended, and Backspace drops the last
    ''' character (it is ignored when the box is empty).
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtNombreArticulo.Text.Length > 0 Then
                    txtNombreArticulo.Text = Mid(txtNombreArticulo.Text, 1, Len(txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text & " "

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub txtNombreArticulo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombreArticulo.KeyPress
        ' funciones.TAB is called for any key once the box has text, before the Enter check.
        If txtNombreArticulo.Text.Length > 0 Then funciones.TAB(e)
        ' Enter (character 13) adds the scanned code through VentaCodigo only in scanner mode, and
        ' focus then returns to the name box for the next scan.
        If Asc(e.KeyChar) = 13 Then
            If UsaEscaner = 1 Then
                VentaCodigo()
                txtNombreArticulo.Focus()
            End If
        End If
    End Sub

    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged
        ' Only manual mode (UsaEscaner 0) reacts to each keystroke, so scanner input is not also
        ' handled as a search while it is being typed.
        If UsaEscaner = 0 Then
            TextChange()
        End If
    End Sub

    Private Sub CrearDataTableArticulo()
        ' The columns are added only once; checking for ID_ARTICULO lets repeated calls run
        ' without adding duplicate columns.
        If ArticuloTable.Columns.Contains("ID_ARTICULO") Then
            'There is already a column with the name, so use it
        Else
            With ArticuloTable
                .Columns.Add("ID_ARTICULO", Type.GetType("System.Int32"))
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
                .Columns.Add("EXISTENCIA", Type.GetType("System.String"))
                .Columns.Add("UNIDAD", Type.GetType("System.String"))
            End With
        End If
    End Sub

    Private Sub CrearDataTableInventario()
        Try
            ' Same four-column layout as ArticuloTable, with the same guard against adding it
            ' twice.
            If InventarioTable.Columns.Contains("ID_ARTICULO") Then
                'There is already a column with the name, so use it
            Else
                With InventarioTable
                    .Columns.Add("ID_ARTICULO", Type.GetType("System.Int32"))
                    .Columns.Add("NOMBRE", Type.GetType("System.String"))
                    .Columns.Add("EXISTENCIA", Type.GetType("System.String"))
                    .Columns.Add("UNIDAD", Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearDataTableInventario")
        End Try
    End Sub

    ''' <summary>
    ''' Lists active articles with venta=1 in the supplying area that are also active with compra=1
    ''' in the selling branch, by joining inventario to itself. Filtrar adds a name-contains filter
    ''' with the text escaped by MySqlHelper.EscapeString. On MySqlException the query is logged and
    ''' an empty table is returned.
    ''' </summary>
    Private Function DataTableArticulos(Optional Filtrar As Boolean = False) As DataTable
        DataTableArticulos = New DataTable
        Dim filtro As String
        Dim strSQL As String = ""
        Try
            If Filtrar Then
                filtro = " and a.nombre like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtNombreArticulo.Text) & "%'"
            Else
                filtro = ""
            End If
            strSQL = "SELECT i.id_articulo, a.nombre,a.clave FROM inventario i " & _
                     "INNER JOIN inventario i2 ON (i2.id_articulo=i.id_articulo) " & _
                     "INNER JOIN articulo a ON (i.id_articulo=a.id_articulo) " & _
                     "WHERE i.id_sucursal='" & comboArea.SelectedValue & "' AND i.status=1 AND " & _
                     "i2.id_sucursal='" & ComboSucursal.SelectedValue & "' AND i2.status=1 " & _
                     filtro & " AND i.venta = 1 AND i2.compra = 1 ORDER BY i.id_articulo DESC"
            Return cnx.DataTable(strSQL)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos.. CONSULTA: " & strSQL)
            Return DataTableArticulos
        End Try
    End Function


    Public Function ObtenerPrecio(IDArticulo As Integer) As String
        Try
            Dim CompraCosto As String
            ' The COMPUESTO value is used directly as the condition. Composite articles take the
            ' newest positive price with status 2, and the rest the newest with status 1, ordered
            ' by fechaalta from any branch, since the branch filter is commented out.
            If cnx.DevolverCAMPO(Me.Name, "SELECT COMPUESTO FROM ARTICULO WHERE ID_ARTICULO = " & IDArticulo & ";") Then 'Si el articulo es compuesto, se busca en compraprecioarticulo
                CompraCosto = cnx.DevolverCAMPO(Me.Name, " select preciounitario from  compraprecioarticulo" & _
                               " where /*id_sucursal = " & comboArea.SelectedValue & " " & _
                               " and */ id_articulo = " & IDArticulo & _
                               " /*and cantidad > 0*/ and status=2 and preciounitario > 0 order by fechaalta desc limit 1; ")
            Else
                CompraCosto = cnx.DevolverCAMPO(Me.Name, " select preciounitario from  compraprecioarticulo" & _
                               " where /*id_sucursal = " & comboArea.SelectedValue & " " & _
                               " and */ id_articulo = " & IDArticulo & _
                               " /*and cantidad > 0*/ and status=1 and preciounitario > 0 order by fechaalta desc limit 1; ")
            End If

            Return CompraCosto
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "ObtenerPrecio()")
            ' On a database error the numeric 0 is returned and becomes "0" through the String
            ' return type.
            Return 0
        End Try
    End Function

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        ' Blank and zero prices are both rejected before anything is added.
        If Trim(txtPrecioVenta.Text).Length = 0 Then
            ShowMessage.ShowMsg("ES NECESARIO REVISAR EL PRECIO DEL ARTÍCULO", ShowMsgImage.Security)
            Exit Sub
        End If
        If CDec(Trim(txtPrecioVenta.Text)) = 0 Then
            ShowMessage.ShowMsg("ES NECESARIO REVISAR EL PRECIO DEL ARTÍCULO", ShowMsgImage.Security)
            Exit Sub
        End If
        Dim esCable As Boolean
        ' Scanner mode marks the article as entered by scanner for AgregarArticulo.
        If UsaEscaner = 1 Then
            esCable = True
        Else
            esCable = False
        End If
        AgregarArticulo(esCable)
    End Sub

    Private Sub ComboSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        ' A branch is kept only when pararOperaciones returns False. A True result resets the
        ' selection to 0, and the message passed says the branch already registered its physical
        ' inventory.
        If ComboSucursal.SelectedValue <> 0 Then
            If inventario.pararOperaciones(Me.Name, ComboSucursal.SelectedValue, ComboSucursal.Text & " YA NO PUEDE RECIBIR VENTAS, " & vbCrLf & "YA HA REGISTRADO SU INVENTARIO FISICO.") = False Then
                DevolverSucursalVenta()
            Else
                ComboSucursal.SelectedValue = 0
            End If
        End If
    End Sub

    Private Sub DevolverSucursalVenta()
        Dim METERSURTIDO As String
        ' The form is cleared first. With no branch chosen, bSucursal keeps its previous value.
        Limpiar()

        If ComboSucursal.SelectedValue > 0 Then
            METERSURTIDO = cnx.DevolverCAMPO(Me.Name, "select venta from sucursal where id_sucursal = " & ComboSucursal.SelectedValue & " ")

            If METERSURTIDO = 1 Then
                bSucursal = True
            Else
                bSucursal = False
            End If
        End If

    End Sub

    Private Sub txtCantidad_Leave(sender As Object, e As EventArgs) Handles txtCantidad.Leave
        CalcularImporte()
    End Sub

    Private Sub CalcularImporte()
        Try
            If Trim(txtRango.Text).Length > 0 And Trim(txtCantidad.Text).Length > 0 And Trim(txtPrecioVenta.Text).Length > 0 Then
                ' Multiplies range by quantity by price through implicit text-to-number
                ' conversion, so 2.5 × 4 × 10 gives 100, shown as "100.0000". Text that is not a
                ' number throws and is logged. When any of the three boxes is blank, txtImporte
                ' keeps its old value.
                Dim importe As Decimal = Trim(txtRango.Text) * Trim(txtCantidad.Text) * Trim(txtPrecioVenta.Text)
                txtImporte.Text = Format(importe, "##,####0.0000")
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalcularImporte")
        End Try
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        ' Cancelling is blocked unless fnInventarioCapturado returns True for the supplying area.
        If inventario.fnInventarioCapturado(Me.Name, CInt(comboArea.SelectedValue), comboArea.Text) = False Then
            Exit Sub
        End If
        MostrarMotivo(True)
    End Sub

    Private Sub MostrarMotivo(_Cancelar As Boolean)
        Try

            ' Sucesos types are limited to those whose clave equals this form's name; all motives
            ' are offered.
            FormMotivoSucesos.llenadoCombos("Select id_tiposuceso as ID, descripcion From tipo_suceso Where clave = '" & Me.Name & "'", "Select id_motivo as ID, motivo as descripcion From sucesos_motivos ")

            If _Cancelar = True Then
                FormMotivoSucesos.Titulo = "Motivo de la cancelación de la Venta"
            Else
                FormMotivoSucesos.Titulo = "Motivo de la modificación de la Venta"
            End If

            ' The dialog is modal, so Sucesos is read only after it closes. True runs Cancelar or
            ' ModificarVenta depending on _Cancelar, and False does nothing.
            FormMotivoSucesos.ShowDialog()
            If Sucesos Then
                If _Cancelar Then Cancelar() Else ModificarVenta()
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarMotivo")
            ShowMessage.ShowMsg("Error al cargar la información", ShowMsgImage.Alert)
        End Try
    End Sub

End Class
