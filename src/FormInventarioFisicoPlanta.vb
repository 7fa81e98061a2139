Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports WindowsApplication1.ClassFunciones
Imports WindowsApplication1.ClassFTP
Imports WindowsApplication1.ClassConexion
Imports WindowsApplication1.ModuloVariablesGlobales
''' <summary>
''' Captures or edits the physical count of inventory for one area (sucursal) on one date.
''' btnGenerar loads the grid, either from counts already saved for that area and date, or as a
''' blank sheet. TSInsertar saves a first count through AltaInventario, and TSGuardar saves edited
''' rows through ActualizarInventario. Each save writes the counts, the inventory movement details
''' and an audit row inside one transaction.
''' </summary>
Public Class FormInventarioFisicoPlanta
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim inventario As New ClassInventario
    ''' <summary>
    ''' Table bound to DataGridModificarCosto. InventarioHistorico replaces it, limpiarGrid empties
    ''' it, and txtArticulo filters it by nombre. Its columns are positional: 0 id_articulo, 2
    ''' cantidad, 5 costo, 6 costo_total and 8 modificado, and the grid handlers rely on these
    ''' indexes.
    ''' </summary>
    Public dt As New DataTable
    ''' <summary>
    ''' Assigned in EditingControlShowing, so the KeyPress handler below follows whichever text box
    ''' is currently editing a cell.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Area the grid was last cleared for. ComboArea_DropDownClosed compares against it so that
    ''' reopening the list without a change keeps the loaded rows.
    ''' </summary>
    Public idArea As Integer
    ''' <summary>
    ''' Article type the grid was last cleared for, used the same way as idArea by
    ''' cmbTipo_DropDownClosed.
    ''' </summary>
    Public idTipo As Integer

    ''' <summary>
    ''' The combos are filled first because limpiarGrid reads their SelectedValue to record idArea
    ''' and idTipo.
    ''' </summary>
    Private Sub FormInventarioFisicoPlanta_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LlenarCombo()
        limpiarGrid()
        idArea = ComboArea.SelectedValue
        idTipo = cmbTipo.SelectedValue
    End Sub

    Private Sub LlenarCombo()
        ' With Servidor = 1 the list offers every active area that is neither a sales nor an
        ' administrative area, plus the user's own area. Otherwise only the user's own area is
        ' listed.
        If Servidor = 1 Then
            cnx.LlenarCombo("select * from sucursal where (status=1 and venta=0 and administrativo=0) or id_sucursal=" & IDSucursal & ";", ComboArea, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select * from sucursal where  id_sucursal=" & IDSucursal & ";", ComboArea, "nombre", "id_sucursal")
        End If
        ' The union adds a pseudo type with id 0. InventarioHistorico treats 0 as "no type
        ' filter", because it only adds the condition when the value is greater than 0.
        cnx.LlenarCombo("select 0 as id_tipoarticulo,'MOSTRAR TODO EL INVENTARIO' as tipo union select id_tipoarticulo,tipo from tipoarticulo where status=1;", cmbTipo, "tipo", "id_tipoarticulo")
        cmbTipo.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Decides between edit mode and first-capture mode. If any active count (status=1) exists for
    ''' the area and date, the saved counts are loaded and the Guardar button is shown. Otherwise a
    ''' blank sheet is loaded and Insertar is shown.
    ''' </summary>
    Private Sub MostrarInventario()
        Dim fecha As String = ""
        Dim fecha_historico_inventario As String = ""
        Dim diferencia As Boolean = False
        Try
            dt.Rows.Clear()
            ' Clearing the article filter raises txtArticulo_TextChanged, so the grid is not left
            ' filtered against the new rows.
            txtArticulo.Clear()
            ' Locks or unlocks the editable columns for this area and date before the rows arrive.
            bloqueargrid()
            fecha = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
            ' status=1 is the value AltaInventario writes on every count row, so a single saved
            ' count is enough to switch to update mode.
            If cnx.devolverRegistro(Me.Name, "select id_inventariofisico from inventariofisico where id_sucursal = " & ComboArea.SelectedValue & " and date(fechaalta)='" & fecha & "' and status=1 limit 1 ") = True Then
                MostrarBotones(False)
                Call InventarioHistorico(True)
            Else
                MostrarBotones(True)
                Call InventarioHistorico(False)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarInventario")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the grid rows for the selected area, date and type, then appends a summary row. Both
    ''' queries return the same 11 columns in the same order, because the summary row added below
    ''' and the grid handlers address them by position.
    ''' </summary>
    Private Sub InventarioHistorico(Optional ByVal historico As Boolean = False)
        Dim fecha As String = ""
        Dim id_tipo As String = ""
        Dim comision As Double = 0.0
        Dim utilidad As Double = 0.0
        Dim anterior_comision As Double = 0.0
        Dim total As Double = 0.0

        Try
            ' Only a real type id narrows the list; the "show all" entry (0) leaves id_tipo empty.
            If cmbTipo.SelectedValue > 0 Then
                id_tipo = " and a.id_tipoarticulo='" & cmbTipo.SelectedValue & "' "
            End If
            fecha = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
            total = 0.0
            ' Historic mode: the left join to inventariofisico keeps articles that have no saved
            ' count (their count shows as 0). The @fisico variable shows whole counts without
            ' decimals, so a count of 3.0 shows as 3 and 2.5 stays 2.5. The cost is the price row
            ' whose fechaalta equals the latest active one on or before the date. costo_total is
            ' truncated to 3 decimals when fractional: 2.5 × 10.1234 = 25.3085 becomes 25.308.
            ' cantidadanterior keeps the loaded count.
            If historico Then
                dt = cnx.DataTable("" &
                                   " select iv.id_articulo,nombre, " &
                                "@fisico:= if(mod(fisico,1) > 0,ifnull(fisico,0),truncate(ifnull(fisico,0),0)) as cantidad, " &
                                "unidad, '$' as signo,  " &
                                "ifnull(c.preciounitario,0)  as costo, " &
                                "if(mod(ifnull(@fisico,0)*ifnull(c.preciounitario,0),1) > 0,truncate(ifnull(@fisico,0)*ifnull(c.preciounitario,0),3),truncate(ifnull(@fisico,0)*ifnull(c.preciounitario,0),0)) as costo_total,  " &
                                "null as justificacion, 0 as modificado, 0 as sugerido,  " &
                                "if(mod(ifnull(fisico,0),1) > 0,ifnull(fisico,0),truncate(ifnull(fisico,0),0)) as cantidadanterior  " &
                                "from inventario iv " &
                                "left join inventariofisico i  " &
                                "on i.id_articulo=iv.id_articulo and date(i.fechaalta)='" & fecha & "' and i.status=1 and i.id_sucursal=iv.id_sucursal " &
                                "inner join articulo a on (iv.id_articulo = a.id_articulo)  " &
                                "inner join unidad u on (u.id_unidad = a.id_unidad) " &
                                "left join (SELECT id_articulo, preciounitario, fechaalta FROM ( " &
                                                "SELECT id_articulo, preciounitario, fechaalta " &
                                                "FROM compraprecioarticulo p where status=1 and fechaalta = (select max(p2.fechaalta) from compraprecioarticulo p2 " &
                                                "where p2.id_articulo=p.id_articulo and p2.status=1 and p2.fechaalta <= date('" & fecha & "'))) as ids " &
                                                "group by id_articulo)  as c on c.id_articulo=iv.id_articulo " &
                                "where iv.id_sucursal = '" & ComboArea.SelectedValue & "' and  iv.status=1 and iv.inventariable = 1 " & id_tipo & "order by a.nombre asc;")
                ' Adds up costo_total (column 6) of every article row for the summary line.
                If dt.Rows.Count > 0 Then
                    For Each row As DataRow In dt.Rows
                        total = total + row.Item(6)
                    Next
                End If
            Else
                ' Blank mode: every active inventariable article of the area starts with a count
                ' of 0. Its cost is the most recent active price dated on or before the chosen
                ' date, or 0 when none exists.
                dt = cnx.DataTable("" &
                                   " select i.id_articulo,nombre, 0.0 as cantidad, unidad, '$' as signo,  " &
                                   "ifnull((select preciounitario from compraprecioarticulo  where id_articulo=i.id_articulo and date(fechaalta)<='" & fecha & "' " &
                                   "and status=1 order by fechaalta desc limit 1),0) as costo, 0.0 as costo_total, " &
                                   " null as justificacion, 0 as modificado, 0 as sugerido, 0 as cantidadanterior " &
                                   " from inventario i " &
                                   " inner join articulo a on (i.id_articulo = a.id_articulo) " &
                                   " inner join unidad u on (u.id_unidad = a.id_unidad) " &
                                   "  where i.id_sucursal =" & ComboArea.SelectedValue & " and i.status=1 and i.inventariable = 1 " & id_tipo & " order by a.nombre asc;")
                ' In blank mode every costo_total is 0.0, so the total stays 0 until counts are
                ' typed.
                If dt.Rows.Count > 0 Then
                    For Each row As DataRow In dt.Rows
                        total = total + row.Item(6)
                    Next
                End If

            End If
            ' Summary row with id "0". The save loops skip it through their ID_ARTICULO > 0 test,
            ' and CellEndEdit finds it by id 0 to rewrite the total. "#0.00##" shows 2 to 4
            ' decimals, so 1234.5 is shown as "1234.50".
            dt.Rows.Add("0", "VALOR DE INVENTARIO", Nothing, Nothing, Nothing, Nothing, Format(total, "#0.00##"), Nothing, 0, 0, 0)
            DataGridModificarCosto.DataSource = dt
            funciones.AlternarColoresGrid(DataGridModificarCosto)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "InventarioHistorico()")
        End Try
    End Sub

    ''' <summary>
    ''' Also reached through the Escape key in FormInventarioFisicoPlanta_KeyDown.
    ''' </summary>
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Emptying the grid on an area change keeps rows loaded for one area from being saved against
    ''' another.
    ''' </summary>
    Private Sub ComboArea_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboArea.SelectionChangeCommitted
        limpiarGrid()
    End Sub

    ''' <summary>
    ''' First save of a count for the area and date. It creates one movement header, then for each
    ''' article row adds a count row and a movement detail row. It finishes with an audit row,
    ''' commits, and reloads the grid, which then opens in update mode.
    ''' </summary>
    Private Sub AltaInventario()
        Dim fecha As String
        Dim cantidad As Decimal = 0.0
        Dim costo As Decimal = 0.0
        Dim id_movimiento As String = ""
        Dim idmi As Integer = 0
        Try
            ' Movement type looked up by TIPOOPERACION=3 and status=2. ActualizarInventario uses
            ' the same lookup, so both saves attach to the same kind of movement.
            id_movimiento = cnx.DevolverCAMPO(Me.Name, " select id_tipomovimientoinventario from tipomovimientoinventario where TIPOOPERACION=3 and status=2")
            If Trim(id_movimiento.ToString.Length) = 0 Then
                ShowMsg("Error al consultar tipo movimiento de inventario, " &
                       vbCrLf & "comuniquese al Depto. de Sistemas por favor.", ShowMsgImage.Critical)
                Exit Sub
            End If
            fecha = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
            ' The user must confirm and then pass the authorization dialog before any connection
            ' or transaction is opened. Declining either leaves nothing written.
            If ShowMsg("Verifique que los datos seas correctos, " &
                     vbCrLf & "¿Desea guardar el inventario físico de: '" & ComboArea.Text & "' ?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                If Not Autorizar("INVENTARIOFISICOPLANTA") Then Exit Sub
                ' The movement, its details, the counts and the audit row are saved in one
                ' transaction, so a failing row leaves nothing saved.
                cnx.ConectarTransaccion()
                cnx.iniciarTransaccion()
                If Trim(id_movimiento.ToString.Length) > 0 Then
                    ' The value returned for this insert is kept as the header id. Every detail
                    ' row below points to it.
                    idmi = cnx.manipuladorDatosConTransaccion("" &
                    " insert into inventariomovimiento set  id_tipomovimientoinventario = " & id_movimiento & ", " &
                    " id_sucursal = " & ComboArea.SelectedValue & ", " &
                    " fechaalta = concat('" & fecha & "',' ',TIME(NOW())), " &
                    " id_usuario =" & IDUsuario & ", " &
                    " id_usuariosucursal =" & IDUsuarioSucursal & ", " &
                    " status = 2, " &
                    " tabla = 'INVENTARIOINICIAL                ' " &
                    " ;", True)
                End If
                ' A returned 0 is treated as a failed header insert, so the transaction is rolled
                ' back before any count row is written.
                If idmi = 0 Then
                    cnx.deshacerTransaccion()
                    cnx.DesconectarTransaccion()
                    ShowMsg("Error al insertar el movimiento de inventario, " &
                   vbCrLf & "comuniquese al Depto. de Sistemas por favor.", ShowMsgImage.Critical)
                    Exit Sub
                End If
                ' Walks the grid rows. The summary row has id 0 and is skipped by the test below.
                For Each row As Object In DataGridModificarCosto.Rows
                    If row.cells("ID_ARTICULO").value > 0 Then
                        ' Both a DBNull and an empty (Nothing) cell are saved as a count of 0, so
                        ' untouched articles are still recorded.
                        If row.Cells("CANTIDAD").Value Is System.DBNull.Value Then
                            cantidad = 0
                        Else
                            If row.Cells("CANTIDAD").Value Is Nothing Then
                                cantidad = 0
                            Else
                                cantidad = CDec(row.Cells("CANTIDAD").Value)
                            End If
                        End If
                        ' The cost gets the same DBNull or Nothing to 0 treatment as the count.
                        If row.Cells("COSTO").Value Is System.DBNull.Value Then
                            costo = 0
                        Else
                            If row.Cells("COSTO").Value Is Nothing Then
                                costo = 0
                            Else
                                costo = CDec(row.Cells("COSTO").Value)
                            End If
                        End If

                        ' status = 1 on these rows is what MostrarInventario later detects to
                        ' switch the area and date into update mode.
                        cnx.manipuladorDatosConTransaccion("" &
                                " insert into inventariofisico set  id_sucursal = " & ComboArea.SelectedValue & ", " &
                                " id_articulo = " & row.Cells("ID_ARTICULO").Value & ", " &
                                " fisico = " & cantidad & ", " &
                                " costo = " & costo & ", " &
                                " fechaalta = concat('" & fecha & "',' ',TIME(NOW())),  " &
                                " id_usuario = " & IDUsuario & ", " &
                                " id_usuariosucursal = " & IDUsuarioSucursal & ", " &
                                " status = 1" &
                                " ;", False)
                        If id_movimiento.ToString.Length > 0 Then
                            ' One detail row per article, carrying the same quantity as the count
                            ' row, under header idmi.
                            cnx.manipuladorDatosConTransaccion("" &
                                " insert into inventariomovimientodetalle set  id_inventariomovimiento  = " & idmi & ", " &
                                " id_sucursal              = " & ComboArea.SelectedValue & ", " &
                                " id_articulo              = " & row.Cells("ID_ARTICULO").Value & ", " &
                                " cantidad                 = " & cantidad & ", " &
                                " produccion               = 0, " &
                                " conversion               = 0, " &
                                " fechaalta                = concat('" & fecha & "',' ',TIME(NOW())), " &
                                " status                   = 2" &
                                " ;", False)
                            ' Marks every count of this area and date as enviado=1, meaning it is
                            ' already reflected in a movement detail. ActualizarInventario later
                            ' posts only rows still at enviado=0. Because this runs for every
                            ' article, each count inserted so far is covered.
                            cnx.manipuladorDatosConTransaccion("" &
                                                "update inventariofisico set enviado=1, actualizacion=now() where id_sucursal='" & ComboArea.SelectedValue & "' and date(fechaalta) = date('" & fecha & "') ;", False)
                        End If

                    End If
                Next
                ' The audit row goes into the same transaction, so it is only kept when the counts
                ' are.
                cnx.manipuladorDatosConTransaccion("" &
                            " insert into auditoria set id_sucursal= " & ComboArea.SelectedValue & ", ventana = 'INVENTARIO FISICO PLANTA', " &
                            " id_usuario = " & IDUsuario & ", id_usuariosucursal= " & IDUsuarioSucursal & ", " &
                            " sistema = 'ADMINISTRATIVO', movimiento = 'AltaInventario()', fechaalta = now(), status = 1;", False)
                cnx.finalizarTransaccion()
                cnx.DesconectarTransaccion()

                ShowMsg("Se guardó con éxito", ShowMsgImage.Info)
                ' Reloading after the commit finds the new status=1 rows, so the form switches to
                ' Guardar mode.
                Call MostrarInventario()
            End If
        Catch ex As Exception
            ' Any exception after the transaction opened rolls back every row written above, which
            ' is what the final message tells the user.
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "AltaInventario()")
            ShowMsg("No se pudo guardar el inventario físico; no se guardó ningún cambio.", ShowMsgImage.Alert)
        End Try
    End Sub

    ''' <summary>
    ''' Saves edits to an existing count. It finds or creates the movement header for the area, type
    ''' and date, then runs two passes. The first upserts the detail row and count row of each row
    ''' flagged MODIFICADO. The second posts any count still at enviado=0 to the movement details.
    ''' The audit row is written last, then the transaction is committed.
    ''' </summary>
    Private Sub ActualizarInventario()
        Dim cantidad As Decimal = 0.0
        Dim costo As Decimal = 0.0
        Dim fecha As String = ""
        Dim id_inventariomovimiento As String = ""
        Dim id_movimiento As String = ""
        ' Local table for the enviado=0 query. It shadows the form-level dt, which is why the
        ' reset at the end uses Me.dt.
        Dim dt As New DataTable
        Try

            id_movimiento = cnx.DevolverCAMPO(Me.Name, " select id_tipomovimientoinventario from tipomovimientoinventario where TIPOOPERACION=3 and status=2")
            fecha = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
            If id_movimiento.ToString.Length > 0 Then
                ' Looks for the header already created for this area, movement type and date.
                id_inventariomovimiento = cnx.DevolverCAMPO(Me.Name, " select id_inventariomovimiento from inventariomovimiento " &
                 " where id_sucursal=" & ComboArea.SelectedValue & " " &
                 " and id_tipomovimientoinventario= " & id_movimiento & " and date(fechaalta)='" & fecha & "'; ")
                If Trim(id_inventariomovimiento).Length = 0 Then
                    ' When no header exists yet, one is inserted through manipuladorDatos, before
                    ' the transaction below is opened.
                    id_inventariomovimiento = cnx.manipuladorDatos("" &
                    " insert into inventariomovimiento set  id_tipomovimientoinventario = " & id_movimiento & ", " &
                    " id_sucursal = " & ComboArea.SelectedValue & ", " &
                    " fechaalta = concat('" & fecha & "',' ',TIME(NOW())), " &
                    " id_usuario =" & IDUsuario & ", " &
                    " id_usuariosucursal =" & IDUsuarioSucursal & ", " &
                    " status = 2, " &
                    " tabla = 'INVENTARIOINICIAL' " &
                    " ;", True)
                End If
            Else
                ShowMsg("No se encuentra el movimiento de inventario," & vbCrLf &
                        "favor de reportar al Dpto. de Sistemas", ShowMsgImage.Critical)
                Exit Sub
            End If

            ' Without a header id no detail row can be linked, so the save stops here.
            If Trim(id_inventariomovimiento).Length = 0 Then
                ShowMsg("Hubo un problema al consultar el Movimiento de Inventario." & vbCrLf &
                        "Favor de Reportarlo al Dpto. de Sistmas.", ShowMsgImage.Alert)
                Exit Sub
            End If

            If ShowMsg("Verifique que los datos seas correctos, " &
                     vbCrLf & "¿Desea actualizar el inventario físico de: '" & ComboArea.Text & "' ?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' The authorization is asked only after the user confirms. A refusal exits before
                ' the transaction opens.
                If Not Autorizar("INVENTARIOFISICOPLANTA") Then Exit Sub
                ' The changes below and the audit row are saved in one transaction, so a failing
                ' row leaves nothing saved.
                cnx.ConectarTransaccion()
                cnx.iniciarTransaccion()
                ' Only rows whose MODIFICADO cell is 1 are saved in this pass. CellEndEdit sets
                ' that flag when a count is edited.
                For Each row As Object In DataGridModificarCosto.Rows
                    If row.cells("ID_ARTICULO").value > 0 Then
                        If row.Cells("MODIFICADO").Value = 1 Then
                            ' Only DBNull is mapped to 0 here, since CellEndEdit has already
                            ' replaced a blank count with 0.
                            If row.Cells("CANTIDAD").Value Is System.DBNull.Value Then
                                cantidad = 0
                            Else
                                cantidad = CDec(row.Cells("CANTIDAD").Value)
                            End If
                            If row.Cells("COSTO").Value Is System.DBNull.Value Then
                                costo = 0
                            Else
                                costo = CDec(row.Cells("COSTO").Value)
                            End If

                            If id_inventariomovimiento.ToString.Length > 0 Then
                                ' Upserts the movement detail: an existing row for this header,
                                ' area and article gets its quantity replaced, and otherwise a new
                                ' detail row is inserted.
                                If cnx.devolverRegistro(Me.Name, "select id_articulo from inventariomovimientodetalle where id_inventariomovimiento='" & id_inventariomovimiento & "' and id_sucursal='" & ComboArea.SelectedValue & "' and id_articulo='" & row.Cells("ID_ARTICULO").Value & "' " &
                                                        "limit 1;") = True Then
                                    'Si ya se encuentra en la tabla, entonces hay que actualizar el registro
                                    Call cnx.manipuladorDatosConTransaccion("" &
                                                              " update inventariomovimientodetalle set  cantidad                 = " & cantidad & ", " &
                                                              " " &
                                                              " actualizacion = now() " &
                                                              " where " &
                                                              " id_sucursal = " & ComboArea.SelectedValue & " " &
                                                              " and id_articulo = " & row.Cells("ID_ARTICULO").Value & " " &
                                                              " and date(fechaalta)='" & fecha & "' " &
                                                              " and id_inventariomovimiento = " & id_inventariomovimiento & " " &
                                                              " ;", False)
                                Else
                                    'sino se encuentra hay que insertarlo de nuevo
                                    cnx.manipuladorDatosConTransaccion("" &
                              " insert into inventariomovimientodetalle set  cantidad                 = " & cantidad & ", " &
                              " actualizacion = now(),  " &
                              " id_sucursal = " & ComboArea.SelectedValue & ", " &
                              " id_articulo = " & row.Cells("ID_ARTICULO").Value & ", " &
                              " fechaalta='" & fecha & "', " &
                              " id_inventariomovimiento = '" & id_inventariomovimiento & "', " &
                              " id_inventariomovimientosucursal = '" & ComboArea.SelectedValue & "', " &
                              " status=2;", False)
                                End If

                                ' Upserts the count itself. An update also resets enviado to 0
                                ' before the statement below sets it again.
                                If cnx.devolverRegistro(Me.Name, "select id_articulo from inventariofisico where id_articulo='" & row.Cells("ID_ARTICULO").Value & "' " &
                                                            "and date(fechaalta)='" & fecha & "'  and id_sucursal='" & ComboArea.SelectedValue & "' and status=1 limit 1;") = True Then
                                    cnx.manipuladorDatosConTransaccion("" &
                                               " update inventariofisico set  id_sucursal = " & ComboArea.SelectedValue & ", " &
                                               " id_articulo = " & row.Cells("ID_ARTICULO").Value & ", " &
                                               " fisico = " & cantidad & ", " &
                                               " costo = " & costo & ", " &
                                               " actualizacion = now(),  " &
                                               " id_usuario = " & IDUsuario & ", " &
                                               " id_usuariosucursal = " & IDUsuarioSucursal & ", " &
                                               " enviado=0, " &
                                               " status = 1 " &
                                               " where id_articulo='" & row.Cells("ID_ARTICULO").Value & "' " &
                                               " and id_sucursal='" & ComboArea.SelectedValue & "' " &
                                               " and date(fechaalta)='" & fecha & "'  and status=1;", False)

                                Else
                                    cnx.manipuladorDatosConTransaccion("" &
                                                " insert into inventariofisico set  id_sucursal = " & ComboArea.SelectedValue & ", " &
                                                " id_articulo = " & row.Cells("ID_ARTICULO").Value & ", " &
                                                " fisico = " & cantidad & ", " &
                                                " costo = " & costo & ", " &
                                                " fechaalta = '" & fecha & "' ,  " &
                                                " id_usuario = " & IDUsuario & ", " &
                                                " id_usuariosucursal = " & IDUsuarioSucursal & ", " &
                                                " status = 1" &
                                                " ;", False)
                                End If
                            End If
                            ' Marks this article's count for the area and date as posted, so the
                            ' second pass below does not post it twice.
                            cnx.manipuladorDatosConTransaccion("" &
                                                 "update inventariofisico set enviado=1, actualizacion=now() where id_articulo='" & row.Cells("ID_ARTICULO").Value & "' " &
                                                 "and id_sucursal='" & ComboArea.SelectedValue & "' and date(fechaalta)='" & fecha & "';", False)
                        End If
                    End If
                Next
                dt.Rows.Clear()
                ' Read inside the transaction, so the rows just marked enviado=1 are left out.
                Dim adaptador As New MySqlDataAdapter(cnx.creadorSentenciaTransaccion("" &
                                   "select id_articulo,fisico,costo,id_sucursal, id_inventariofisico from inventariofisico " &
                                   "where id_sucursal='" & ComboArea.SelectedValue & "' " &
                                   "and status=1 and date(fechaalta)='" & fecha & "' and enviado=0;"))
                adaptador.Fill(dt)

                ' Second pass: each count still at enviado=0 for the area and date gets its detail
                ' row upserted with the stored fisico (fila(1)). It is then marked posted by its
                ' own id (fila(4)).
                For Each fila As DataRow In dt.Rows
                    If Trim(id_inventariomovimiento).Length > 0 Then
                        If cnx.devolverRegistro(Me.Name, "select id_articulo from inventariomovimientodetalle where id_sucursal='" & ComboArea.SelectedValue & "' and id_articulo='" & fila(0) & "' " &
                                "and id_inventariomovimiento='" & id_inventariomovimiento & "' limit 1;") = True Then
                            cnx.manipuladorDatosConTransaccion("" &
                                                              " update inventariomovimientodetalle set  cantidad                 = " & fila(1) & ", " &
                                                              " actualizacion = now() " &
                                                              " where " &
                                                              " id_sucursal = " & ComboArea.SelectedValue & " " &
                                                              " and id_articulo = " & fila(0) & " " &
                                                              " and date(fechaalta)='" & fecha & "' " &
                                                              " and id_inventariomovimiento = " & id_inventariomovimiento & " " &
                                                              " ;", False)
                        Else
                            cnx.manipuladorDatosConTransaccion("" &
                                    " insert into inventariomovimientodetalle set  id_inventariomovimiento  = " & id_inventariomovimiento & ", " &
                                    " id_sucursal              = " & ComboArea.SelectedValue & ", " &
                                    " id_articulo              = " & fila(0) & ", " &
                                    " id_inventariomovimientosucursal= '" & ComboArea.SelectedValue & "', " &
                                    " cantidad                 = " & fila(1) & ", " &
                                    " produccion               = 0, " &
                                    " conversion               = 0, " &
                                    " fechaalta                = '" & fecha & "', " &
                                    " actualizacion        = now(), " &
                                    " status                   = 2" &
                                    " ;", False)

                        End If
                    End If
                    cnx.manipuladorDatosConTransaccion("" &
       "update inventariofisico set enviado=1, actualizacion=now() where id_inventariofisico='" & fila(4) & "' ;", False)

                Next
                'Final de actualizacion
                cnx.manipuladorDatosConTransaccion("" &
                             " insert into auditoria set id_sucursal= " & ComboArea.SelectedValue & ", ventana = 'INVENTARIO FISICO PLANTA', " &
                             " id_usuario = " & IDUsuario & ", id_usuariosucursal= " & IDUsuarioSucursal & ", " &
                             " sistema = 'ADMINISTRATIVO', movimiento = 'ActualizarInventario()', fechaalta = now(), status = 1;", False)
                ' The commit covers both passes and the audit row together.
                cnx.finalizarTransaccion()
                cnx.DesconectarTransaccion()

                ' Answering No empties the form-level table, so the grid cannot be saved again
                ' without pressing Generar.
                If ShowMsg("Se actualizó con éxito el inventario." & vbCrLf &
                           "¿Desea recargar el inventario fisico de : '" & ComboArea.Text & "' ?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    Call MostrarInventario()
                Else
                    Me.dt.Rows.Clear()
                    DataGridModificarCosto.DataSource = Me.dt
                End If
            End If
        Catch ex As Exception
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "ActualizarInventario()")
            ShowMsg("No se pudo actualizar el inventario físico; no se guardó ningún cambio.", ShowMsgImage.Alert)
        End Try
    End Sub

    ''' <summary>
    ''' True shows Insertar and hides Guardar; False does the reverse. Only one save path is offered
    ''' at a time.
    ''' </summary>
    Private Sub MostrarBotones(Optional ByVal Mostrar As Boolean = True)
        TSInsertar.Visible = Mostrar
        TSGuardar.Visible = Not Mostrar
    End Sub

    ''' <summary>
    ''' Restricts typing in the CANTIDAD column (index 2) to digits, control keys and a single '.'.
    ''' Other columns are not filtered.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim columnIndex As Integer = Me.DataGridModificarCosto.CurrentCell.ColumnIndex
        Dim txt As TextBox = TryCast(sender, TextBox)
        Try
            If columnIndex = 2 Then
                If txt Is Nothing Then
                    e.Handled = True
                    Return
                End If
                Dim decimalSeparator As String = Nothing
                Dim allowFraction As Boolean = Nothing
                Dim allowKey As Boolean = Nothing
                Select Case e.KeyChar
                    Case "."c
                        decimalSeparator = "."
                        ' A '.' typed into an empty box is replaced by "0." sent through SendKeys,
                        ' and the original key is suppressed.
                        If txt.TextLength = 0 Then
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" + decimalSeparator + "}")
                            e.Handled = True
                            Return
                        End If
                        allowFraction = True
                        allowKey = True
                    Case Else
                        allowKey = Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar)
                End Select
                If allowKey Then
                    ' Allow all digits and control keys                    
                    If allowKey And txt.SelectionLength = txt.TextLength Then
                        txt.Text = String.Empty
                    End If
                    If allowFraction Then
                        If txt.Text.Length <= 0 And decimalSeparator = "." Then
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" + decimalSeparator + "}")
                            e.Handled = True
                            Return
                        End If

                        ' A second separator is refused. For example, in "12.5" another '.' is
                        ' dropped.
                        If txt.Text.IndexOf(decimalSeparator) >= 0 Then
                            'A decimal already exists
                            e.Handled = True
                            Return
                        End If
                    End If
                Else
                    ' Suppress the key.
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' After a count (column 2) is edited, the row is flagged in column 8 (MODIFICADO) and a blank
    ''' count becomes 0. The row's TOTAL is then recomputed as COSTO × CANTIDAD, and the summary row
    ''' is rewritten with the sum of all article TOTALs.
    ''' </summary>
    Private Sub DataGridModificarCosto_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridModificarCosto.CellEndEdit
        Dim columnIndex As Integer = Me.DataGridModificarCosto.CurrentCell.ColumnIndex
        Dim Fila As DataGridViewRow = DataGridModificarCosto.CurrentRow
        Dim total As Decimal = 0.0
        If columnIndex = 2 Then
            ' This flag is what ActualizarInventario filters on and what TSGuardar checks for a
            ' justification.
            DataGridModificarCosto.Item(8, DataGridModificarCosto.CurrentRow.Index).Value = 1

            If DataGridModificarCosto.Item(2, DataGridModificarCosto.CurrentRow.Index).Value Is System.DBNull.Value Then
                DataGridModificarCosto.Item(2, DataGridModificarCosto.CurrentRow.Index).Value = 0
            Else
                If DataGridModificarCosto.Item(2, DataGridModificarCosto.CurrentRow.Index).Value = Nothing Then
                    DataGridModificarCosto.Item(2, DataGridModificarCosto.CurrentRow.Index).Value = 0
                End If
            End If

            ' Example: a cost of 12.5 and a count of 4 give a TOTAL of 50.
            Fila.Cells("TOTAL").Value = Fila.Cells("COSTO").Value * Fila.Cells("CANTIDAD").Value

            ' Only rows with an article id above 0 are summed, so the summary row's own value is
            ' left out.
            For Each row1 As Object In DataGridModificarCosto.Rows
                If row1.cells("ID_ARTICULO").value > 0 Then
                    total = total + row1.Cells("TOTAL").Value
                End If
            Next
            For Each row2 As Object In DataGridModificarCosto.Rows
                If row2.cells("ID_ARTICULO").value = 0 Then
                    ' "#0.0###" shows 1 to 4 decimals, so a total of 1234.5 is written as
                    ' "1234.5".
                    row2.Cells("TOTAL").Value = Format(total, "#0.0###")
                End If
            Next


        End If
    End Sub

    ''' <summary>
    ''' Captures the cell's editing control for the KeyPress filter. TryCast yields Nothing for
    ''' non-text editors, and the KeyPress handler then ignores them. The editor is also shown in
    ''' bold 10 pt on a beige background.
    ''' </summary>
    Private Sub DataGridModificarCosto_EditingControlShowing_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridModificarCosto.EditingControlShowing
        Try
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim style As DataGridViewCellStyle = e.CellStyle
            With style
                .Font = New Font(style.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridPedidos_EditingControlShowing")
        End Try
    End Sub

    ''' <summary>
    ''' Gate before ActualizarInventario. It exits when fnInventarioCapturado returns False, when an
    ''' active inventariodiferencias row exists for the area and date, or when the article filter is
    ''' in use. It also exits when any modified row lacks a justification.
    ''' </summary>
    Private Sub TSGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSGuardar.Click
        If inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) = False Then Exit Sub
        Dim cont As Integer = 0
        Dim fila As Object
        Try
            ' An active row here means the cut for this area and date has already been made, so
            ' the counts may no longer change.
            If cnx.devolverRegistro(Me.Name, "select id_inventariodiferencias from inventariodiferencias where id_sucursal='" & ComboArea.SelectedValue & "' and " &
                              "date(fechainventario)='" & funciones.ConvertirFechaaMysql(DateTimeFecha.Value) & "' and status=1 limit 1;") = True Then
                ShowMsg("No se puede modificar el inventario fisico." & vbCrLf &
                        "Ya se ha realizado el corte del área seleccionada.", ShowMsgImage.Alert)
                Exit Sub
            End If
            ' Saving is refused while txtArticulo filters the grid; the user is asked to clear the
            ' filter and check the data first.
            If Trim(txtArticulo.Text).Length > 0 Then
                ShowMsg("Para continuar con la modificación del inventario " & vbCrLf &
                        "es necesario eliminar el filtro del artículo y " & vbCrLf &
                        "verificar que los datos son correctos.", ShowMsgImage.Alert)
                txtArticulo.Focus()
                Exit Sub
            End If
            If DataGridModificarCosto.Rows.Count <= 0 Then Exit Sub
            For Each fila In DataGridModificarCosto.Rows
                ' A modified row whose JUSTIFICACION is DBNull or empty is painted LightCoral.
                ' Every such row is marked before the single message is shown. The loaded rows
                ' start with a null justification, so every edit needs typed text.
                If fila.Cells("MODIFICADO").value = 1 Then
                    If fila.cells("JUSTIFICACION").value Is DBNull.Value Then
                        fila.DefaultCellStyle.BackColor = Color.LightCoral
                        cont = 1
                    Else
                        If fila.cells("JUSTIFICACION").value.length = 0 Then
                            fila.DefaultCellStyle.BackColor = Color.LightCoral
                            cont = 1
                        End If
                    End If
                End If

            Next
            If cont = 1 Then
                ShowMsg("Debe justificar sus modificaciones", ShowMsgImage.Critical)
                Exit Sub
            End If
            ActualizarInventario()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Same gates as TSGuardar_Click, except the justification check, before AltaInventario.
    ''' </summary>
    Private Sub TSInsertar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSInsertar.Click
        Try
            If inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) = False Then Exit Sub
            If cnx.devolverRegistro(Me.Name, "select id_inventariodiferencias from inventariodiferencias where id_sucursal='" & ComboArea.SelectedValue & "' and " &
                          "date(fechainventario)='" & funciones.ConvertirFechaaMysql(DateTimeFecha.Value) & "' and status=1 limit 1;") = True Then
                ShowMsg("No se puede dar de alta inventario fisico." & vbCrLf &
                        "Ya se ha realizado el corte del área seleccionada.", ShowMsgImage.Alert)
                Exit Sub
            End If
            If Trim(txtArticulo.Text).Length > 0 Then
                ShowMsg("Para continuar con el alta del inventario " & vbCrLf &
                        "es necesario eliminar el filtro del artículo y " & vbCrLf &
                        "verificar que los datos son correctos.", ShowMsgImage.Alert)
                txtArticulo.Focus()
                Exit Sub
            End If
            ' Without rows there is nothing to save, so AltaInventario is not reached.
            If DataGridModificarCosto.Rows.Count <= 0 Then Exit Sub
            Call AltaInventario()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSInsertar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' A new date empties the grid, so counts loaded for one date cannot be saved under another.
    ''' </summary>
    Private Sub DateTimeFecha_CloseUp(sender As Object, e As EventArgs) Handles DateTimeFecha.CloseUp
        limpiarGrid()
    End Sub

    ''' <summary>
    ''' Commits the pending cell value as soon as it changes instead of waiting for the cell to lose
    ''' focus.
    ''' </summary>
    Private Sub DataGridModificarCosto_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridModificarCosto.CurrentCellDirtyStateChanged
        If DataGridModificarCosto.IsCurrentCellDirty Then
            DataGridModificarCosto.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If DataGridModificarCosto.Rows.Count > 0 Then
            ' Exports the grid as it is shown, with progress reported through ProgressBarAreas and
            ' lblPorcentaje.
            funciones.GuardarExcel(ProgressBarAreas, DataGridModificarCosto, lblPorcentaje, "", True, True)
        End If
    End Sub

    ''' <summary>
    ''' A new type filter also empties the grid, for the same reason as an area change.
    ''' </summary>
    Private Sub cmbTipo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTipo.SelectionChangeCommitted
        limpiarGrid()
    End Sub

    ''' <summary>
    ''' Makes CANTIDAD and JUSTIFICACION read-only when the chosen date is on or before the date of
    ''' the area's latest active movement of type 20. For example, that movement's own date also
    ''' locks the grid, since the test is &lt;=. Without such a movement both columns stay editable.
    ''' </summary>
    Private Sub bloqueargrid()
        Dim fecha_inventario As String = ""
        Dim fecha_corte As String = ""
        Dim fecha_corte_convertida As String = ""
        Try
            fecha_inventario = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
            ' Only the most recent movement of that type counts, taken by fechaalta descending.
            fecha_corte = cnx.DevolverCAMPO(Me.Name, "select date(fechaalta) from inventariomovimiento where id_sucursal = " & ComboArea.SelectedValue & " and id_tipomovimientoinventario=20  and status = 1 order by fechaalta desc limit 1; ")
            If Trim(fecha_corte).Length > 0 Then
                fecha_corte_convertida = funciones.ConvertirFechaaMysql(fecha_corte)
                If fecha_inventario <= fecha_corte_convertida Then
                    DataGridModificarCosto.Columns("CANTIDAD").ReadOnly = True
                    DataGridModificarCosto.Columns("JUSTIFICACION").ReadOnly = True
                Else
                    DataGridModificarCosto.Columns("CANTIDAD").ReadOnly = False
                    DataGridModificarCosto.Columns("JUSTIFICACION").ReadOnly = False
                End If
            Else
                DataGridModificarCosto.Columns("CANTIDAD").ReadOnly = False
                DataGridModificarCosto.Columns("JUSTIFICACION").ReadOnly = False
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "bloqueargrid()")
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form through TSSalir. F1 triggers btnGenerar only while that button is
    ''' both enabled and visible.
    ''' </summary>
    Private Sub FormInventarioFisicoPlanta_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()
            Case Keys.F1
                If btnGenerar.Enabled And btnGenerar.Visible Then
                    btnGenerar.PerformClick()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Every active image row is converted in turn, so the last one read ends up in imglogo and the
    ''' PictureBox.
    ''' </summary>
    Private Sub FormInventarioFisicoPlanta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim t As New DataTable
        t = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        For Each row As Object In t.Rows
            imglogo = (funciones.Bytes_Imagen(row(0)))
        Next

        PictureBox2.Image = imglogo

        ' Caps the date picker at today's date from fechaHora, so counts cannot be captured for
        ' future days.
        DateTimeFecha.MaxDate = fechaHora.Date
    End Sub

    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        ' Filters the bound table by article name as the user types; an empty text is passed when
        ' the box is cleared.
        funciones.filtraGrid("nombre", dt, Trim(txtArticulo.Text), Nothing, DataGridModificarCosto)
    End Sub

    ''' <summary>
    ''' Empties the grid and records the current area and type, so later DropDownClosed checks
    ''' compare against them. It returns True, or False if anything throws.
    ''' </summary>
    Public Function limpiarGrid()
        Try
            dt.Rows.Clear()
            DataGridModificarCosto.DataSource = dt
            idArea = ComboArea.SelectedValue
            idTipo = cmbTipo.SelectedValue
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub ComboArea_DropDownClosed(sender As Object, e As EventArgs) Handles ComboArea.DropDownClosed
        ' Clears only when the selection really changed since the last clear.
        If idArea <> ComboArea.SelectedValue Then
            limpiarGrid()
        End If
    End Sub


    Private Sub cmbTipo_DropDownClosed(sender As Object, e As EventArgs) Handles cmbTipo.DropDownClosed
        ' Same check for the type combo, against idTipo.
        If idTipo <> cmbTipo.SelectedValue Then
            limpiarGrid()
        End If
    End Sub

    Private Sub btnGenerar_Click(sender As Object, e As EventArgs) Handles btnGenerar.Click
        Try
            ' Also reached through F1 in FormInventarioFisicoPlanta_KeyDown.
            Call MostrarInventario()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnGenerar_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Shows FormAutorizacionesSimples modally for the given permission and returns its permiso
    ''' value. Any exception is logged and yields False, so the save it guards does not run.
    ''' </summary>
    Private Function Autorizar(ByVal permiso As String)
        Try
            FormAutorizacionesSimples.opcion = permiso
            FormAutorizacionesSimples.ShowDialog()
            Return FormAutorizacionesSimples.permiso
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Autorizar")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Autorizar")
            Return False
        End Try
    End Function
End Class
