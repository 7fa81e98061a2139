Option Strict Off
Imports MySql.Data.MySqlClient

''' <summary>
''' Lists one area's inventory movements for a date range and shows the lines of the selected folio.
''' It cancels that folio by setting status = 0 on the movement, its details and prices, and its
''' derived production and merma movements. For compound conversions it also cancels the conversion
''' records. Stock is then adjusted through ClassInventario, all inside one transaction.
''' </summary>
Public Class FormCancelarConversion

    ''' <summary>
    ''' cnx runs every read and non-transactional call: combos, grids, existence checks and the
    ''' event log. Its reads inside Eliminar run on this connection, outside the transaction held by
    ''' cnxTransaccion.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' cnxTransaccion carries every write of a cancellation. Eliminar opens it, commits or rolls it
    ''' back, and hands it to inventario so stock updates join the same transaction.
    ''' </summary>
    Dim cnxTransaccion As New ClassConexion
    Dim funciones As New ClassFunciones

    ''' <summary>
    ''' Load is empty; combos and grid styling are set up in the Shown handler instead.
    ''' </summary>
    Private Sub FormCancelarConversion_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    Dim DataDetalles As New DataTable

    ''' <summary>
    ''' The first call adds four string columns. Later calls find the folioM column already there
    ''' and only clear the rows, so the schema is built once per form instance.
    ''' </summary>
    Private Sub CrearDataDetalles()
        If DataDetalles.Columns.Contains("folioM") Then
            DataDetalles.Rows.Clear()
        Else
            With DataDetalles
                .Columns.Add("folioM", Type.GetType("System.String"))
                .Columns.Add("ARTICULO", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                .Columns.Add("SUCURSAL", Type.GetType("System.String"))
            End With
        End If
    End Sub

    Dim DataMovimientos As New DataTable

    ''' <summary>
    ''' Same pattern as CrearDataDetalles, keyed on the FECHA column: build the schema on the first
    ''' call, clear rows afterwards.
    ''' </summary>
    Private Sub CrearDataMovimientos()
        If DataMovimientos.Columns.Contains("FECHA") Then
            DataMovimientos.Rows.Clear()
        Else
            With DataMovimientos
                .Columns.Add("FECHA", Type.GetType("System.String"))
                .Columns.Add("FOLIO", Type.GetType("System.String"))
                .Columns.Add("MOVIMIENTO", Type.GetType("System.String"))
                .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
            End With
        End If
    End Sub

    Private Sub LlenarCombo()
        ' The UNION appends a literal row with the same id 11 but the label 'CONVERSION POR
        ' COMPUESTO'. Both entries share that value, so the rest of the form tells them apart by
        ' comboTipoMovimiento.Text, not SelectedValue. The literal row must keep the same column
        ' count as select * on tipomovimientoinventario, or MySQL rejects the UNION.
        cnx.LlenarCombo("select * from tipomovimientoinventario where status=1 and id_tipomovimientoinventario=11 UNION SELECT 11,'CONVERSION POR COMPUESTO',NULL,1,NULL,0,0,1,0,0,0,0,0,0,0,0,0;",
                        comboTipoMovimiento, "tipo", "id_tipomovimientoinventario")


        ' When Servidor is 1, any active area with venta=0 and administrativo=0 can be picked,
        ' plus the current IDSucursal even if it fails that filter. Otherwise only the current
        ' sucursal is listed and the combo is locked.
        If Servidor = 1 Then
            cnx.LlenarCombo("select * from sucursal where (status=1 and venta=0 and administrativo=0) or id_sucursal = " & IDSucursal & " ; ", comboArea, "nombre", "id_sucursal")
            comboArea.Enabled = True
        Else
            cnx.LlenarCombo("select * from sucursal where  id_sucursal = " & IDSucursal & " ; ", comboArea, "nombre", "id_sucursal")
            comboArea.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Adds to DataGridMovimientos the active movements of the selected area created within the
    ''' picked range. Both ends are inclusive because only the date part is compared, so the same
    ''' start and end day returns that day's movements. Rows are appended, which is why btnBuscar
    ''' and Eliminar call Limpiar first.
    ''' </summary>
    Private Sub MostrarMovimientos()
        Dim FechaInicio As String = ""
        Dim FechaFin As String = ""

        Dim rs As MySqlDataReader
        Dim Movimiento As String = ""
        Dim Status As String = ""
        Dim Compra As Boolean = False

        Dim TipoMov As String = ""

        Try
            FechaInicio = funciones.ConvertirFechaaMysql(DateTimeInicio.Text)
            FechaFin = funciones.ConvertirFechaaMysql(DateTimeFin.Text)

            ' Separates the two combo entries that share id 11. The text "CONVERSION" keeps
            ' movements whose tabla is null or not 'CONVERSIONPORCOMPUESTO'; any other text keeps
            ' only tabla = 'CONVERSIONPORCOMPUESTO'.
            If comboTipoMovimiento.Text = "CONVERSION" Then
                TipoMov = "and (im.tabla IS NULL OR im.tabla <> 'CONVERSIONPORCOMPUESTO')"
            Else
                TipoMov = "and im.tabla = 'CONVERSIONPORCOMPUESTO'"
            End If

            ' With the checkbox ticked, the type id joins the filter. Compra becomes True only if
            ' that type is an active row with compra=1, and then the query below is skipped
            ' entirely and the grid stays empty.
            If CheckMovimiento.Checked = True Then
                Movimiento = " and IM.ID_TIPOMOVIMIENTOINVENTARIO=" & comboTipoMovimiento.SelectedValue
                If cnx.devolverRegistro(Me.Name, "select * from TIPOMOVIMIENTOINVENTARIO where ID_TIPOMOVIMIENTOINVENTARIO=" & comboTipoMovimiento.SelectedValue & " and compra=1 and status=1") = True Then
                    Compra = True
                Else
                    Compra = False
                End If
            Else
                Movimiento = ""
            End If

            Status = " and im.status = 1 "

            ' The query also builds SUCURSAL, the counterpart sucursal for VENTAINTERNA or
            ' COMPRAINTERNA movements, and an empty FACTURA. Only the first four columns are
            ' copied, so grid column 1 holds the folio and column 3 the sucursal id, the positions
            ' the click and Enter handlers read back.
            If Compra = False Then
                rs = cnx.consulta(" select im.fechaalta as FECHA, im.id_inventariomovimiento as FOLIO, tipo as MOVIMIENTO, im.id_sucursal as ID_SUCURSAL, " &
                                  " if(im.tabla is null, '',   " &
                                  "case   " &
                                  "WHEN  im.tabla = 'VENTAINTERNA' THEN   (select nombre from sucursal s inner join ventainterna vi on (vi.id_sucursalventa = s.id_sucursal)   where id_ventainterna = im.id_tabla and vi.id_sucursal = im.id_sucursal )   " &
                                  "WHEN im.tabla = 'COMPRAINTERNA' THEN  (select nombre from sucursal s inner join comprainterna ci on (ci.id_ventainternasucursal = s.id_sucursal)   where id_comprainterna = im.id_tabla and ci.id_sucursal = im.id_sucursal )  " &
                                  "Else ''  " &
                                  "END) as SUCURSAL, '' AS FACTURA  " &
                                  "from inventariomovimiento im  " &
                                  "inner join tipomovimientoinventario tmi on (tmi.id_tipomovimientoinventario = im.id_tipomovimientoinventario)  " &
                                  "where date(im.fechaalta) between date('" & FechaInicio & "') and /*date_add(*/date('" & FechaFin & "')/*, interval 1 day)*/  " & _
                                  " and im.id_sucursal = " & comboArea.SelectedValue & " " & _
                                  TipoMov & " " & _
                                  Movimiento & _
                                  Status & " order by im.fechaalta asc;")
                If rs.HasRows Then

                    While rs.Read
                        Me.DataGridMovimientos.Rows.Add(rs.GetValue(0), rs.GetValue(1), rs.GetValue(2), rs.GetValue(3))
                    End While
                End If
                ' Close and Desconectar sit inside the Compra = False branch, so they run only
                ' when a query was actually issued.
                rs.Close()
                cnx.Desconectar()
            End If

        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' MySQL errors and any other exception are only logged under this method name. The
            ' user sees no message, and the grid keeps whatever rows were added before the
            ' failure.
            cnx.Log(ex.Message, Me.Name, "MostrarMovimientos")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarMovimientos")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the lines of folio IDFolio in sucursal IDSucursal into DataGridDetalles, in the order
    ''' folioM, ARTICULO, CANTIDAD, id_articulo, which Eliminar later reads by name. The first half
    ''' of the UNION returns the folio's own active lines. The second half returns lines of other
    ''' active movements whose detalles text ends in "DEL MOVIMIENTO: " plus the folio. For example,
    ''' folio 57 also pulls the lines of a movement with detalles 'MERMA DEL ARTICULO 9 DEL
    ''' MOVIMIENTO: 57'.
    ''' </summary>
    Private Sub MostrarDetalles(IDFolio As Integer, IDSucursal As Integer)
        ' Cleared so each call replaces, rather than adds to, the previous folio's lines. ARTICULO
        ' appends the movement's tabla to the article name, and CANTIDAD is truncated, not
        ' rounded, to two decimals.
        DataGridDetalles.Rows.Clear()
        Dim rs As MySqlDataReader

        rs = cnx.consulta("select imd.id_inventariomovimiento as folioM, concat(a.nombre,' ',ifnull(im.tabla,'')) as ARTICULO, truncate(imd.cantidad,2) as CANTIDAD, " &
                          " a.id_articulo " &
                          "from inventariomovimientodetalle imd  " &
                          "inner join articulo a  " &
                          "on (imd.id_articulo = a.id_articulo)  " &
                          "inner join inventariomovimiento im on (imd.ID_INVENTARIOMOVIMIENTO = im.ID_INVENTARIOMOVIMIENTO and imd.id_inventariomovimientosucursal= im.id_sucursal)  " &
                          "where imd.id_inventariomovimiento = " & IDFolio &
                          " And imd.id_sucursal = " & IDSucursal &
                          " And imd.status = 1  and im.STATUS=1 UNION " &
                          "select imd.id_inventariomovimiento as folioM, concat(a.nombre,' ',ifnull(im.tabla,'')) as ARTICULO, truncate(imd.cantidad,2) as CANTIDAD, " &
                          " a.id_articulo " &
                          "from inventariomovimientodetalle imd  " &
                          "inner join articulo a  " &
                          "on (imd.id_articulo = a.id_articulo)  " &
                          "inner join inventariomovimiento im on (imd.ID_INVENTARIOMOVIMIENTO = im.ID_INVENTARIOMOVIMIENTO and imd.id_inventariomovimientosucursal= im.id_sucursal)  " &
                          "where imd.id_sucursal = " & IDSucursal &
                          " And imd.status = 1  and im.STATUS=1 and im.detalles like '%DEL MOVIMIENTO: " & IDFolio & "' ; ")


        If rs.HasRows Then
            While rs.Read
                DataGridDetalles.Rows.Add(rs.GetValue(0), rs.GetValue(1), rs.GetValue(2), rs.GetValue(3))
            End While
        End If
        rs.Close()
        cnx.Desconectar()
    End Sub

    Private Sub DataGridMovimientos_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridMovimientos.CellClick
        ' RowIndex -1 is the column header row; clicking it loads nothing.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        If DataGridMovimientos.RowCount > 0 Then
            ' Under Option Strict Off, the folio and sucursal cell values are converted implicitly
            ' to the Integer parameters of MostrarDetalles.
            MostrarDetalles(DataGridMovimientos.Item(1, DataGridMovimientos.CurrentRow.Index).Value, DataGridMovimientos.Item(3, DataGridMovimientos.CurrentRow.Index).Value)
        End If
    End Sub

    Private Sub DataGridMovimientos_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles DataGridMovimientos.CurrentCellDirtyStateChanged
        ' Commits a pending edit as soon as the current cell becomes dirty, so the new value lands
        ' in the cell without the user leaving it.
        If DataGridMovimientos.IsCurrentCellDirty Then
            DataGridMovimientos.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub DataGridMovimientos_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridMovimientos.KeyDown
        ' SuppressKeyPress stops the grid's own Enter handling, which would move to the next row,
        ' so the details shown belong to the row the user was on.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            MostrarDetalles(DataGridMovimientos.Item(1, DataGridMovimientos.CurrentRow.Index).Value, DataGridMovimientos.Item(3, DataGridMovimientos.CurrentRow.Index).Value)
        End If
    End Sub

    ''' <summary>
    ''' Both grids are emptied together because Eliminar acts on whatever detail rows are on screen,
    ''' and those must belong to the selected movement.
    ''' </summary>
    Private Sub Limpiar()
        DataGridDetalles.Rows.Clear()
        DataGridMovimientos.Rows.Clear()
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As System.EventArgs) Handles btnBuscar.Click
        ' Limpiar comes first because MostrarMovimientos only appends rows.
        Limpiar()
        MostrarMovimientos()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormCancelarConversion_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' Runs once the form is visible. It clears the grids, applies alternating row colors,
        ' selects the first status entry, and loads the type and area combos that
        ' MostrarMovimientos and Eliminar read.
        Limpiar()
        funciones.AlternarColoresGrid(DataGridDetalles)
        funciones.AlternarColoresGrid(DataGridMovimientos)
        ComboStatus.SelectedIndex = 0
        LlenarCombo()
    End Sub

    ''' <summary>
    ''' Stock helper. Eliminar assigns cnxTransaccion to it before the stock loop, so its updates
    ''' commit or roll back with the cancellation.
    ''' </summary>
    Dim inventario As New ClassInventario

    Private Sub TSEliminar_Click(sender As Object, e As System.EventArgs) Handles TSEliminar.Click
        ' When fnInventarioCapturado returns False for the selected area, the cancellation stops
        ' before the reason dialog opens.
        If inventario.fnInventarioCapturado(Me.Name, comboArea.SelectedValue, comboArea.Text) = False Then
            Exit Sub
        End If
        MostrarMotivo(True)
    End Sub
    ''' <summary>
    ''' Shows FormMotivoSucesos modally with this form's event types and the reason list, titled as
    ''' a cancellation or a modification according to _Cancelar. Eliminar runs only when the dialog
    ''' leaves the shared Sucesos flag True and _Cancelar is True. With _Cancelar False, nothing
    ''' follows the dialog.
    ''' </summary>
    Private Sub MostrarMotivo(_Cancelar As Boolean)
        Try
            FormMotivoSucesos.llenadoCombos("Select id_tiposuceso as ID, descripcion From tipo_suceso Where clave = '" & Me.Name & "'", "Select id_motivo as ID, motivo as descripcion From sucesos_motivos ")
            If _Cancelar Then
                FormMotivoSucesos.Titulo = "MOTIVO DE LA CANCELACIÓN DE LA " & Me.comboTipoMovimiento.Text
            Else
                FormMotivoSucesos.Titulo = "MOTIVO DE LA MODIFICACIÓN DE LA " & Me.comboTipoMovimiento.Text
            End If
            FormMotivoSucesos.ShowDialog()
            If Sucesos Then
                If _Cancelar Then
                    Eliminar()
                End If
            End If

        Catch ex As Exception
            ' Failures while loading or showing the dialog are logged and answered with a generic
            ' alert, and Eliminar is not reached.
            cnx.Log(ex.Message, Me.Name, "MostrarMotivo")
            ShowMessage.ShowMsg("Error al cargar la información", ShowMsgImage.Alert)
        End Try
    End Sub
    ''' <summary>
    ''' Cancels the folio selected in DataGridMovimientos using the lines in DataGridDetalles, so
    ''' MostrarDetalles must have run for that same folio. The combo text picks the path.
    ''' "CONVERSION" runs the TEMPORALVENTA checks before deactivating; any other text deactivates
    ''' the conversionporcompuesto records without them. Both paths write through cnxTransaccion,
    ''' adjust stock line by line, commit, record the event and reload the grid.
    ''' </summary>
    Private Sub Eliminar()
        Dim FolioMovimiento As String = ""
        Dim SucursalMovimiento As String = ""
        ' bandera True means no check has yet accepted the detail lines. Each check that handles
        ' them sets it False, and if it is still True after all three, the transaction is rolled
        ' back.
        Dim bandera As Boolean = True

        Dim IDCriterioAceptacion As Integer = 0
        Dim IDConversion As Integer = 0

        Try
            ' Obteniendo el folio del movimiento de Cancelar-Modificar-Eliminar
            FolioMovimiento = DataGridMovimientos.Item(1, DataGridMovimientos.CurrentRow.Index).Value
            ' The sucursal comes from the area combo rather than grid column 3; they agree because
            ' the grid was loaded for that area.
            SucursalMovimiento = comboArea.SelectedValue
            If ShowMessage.ShowMsg("¿REALMENTE DESEA CANCELAR LA " & Me.comboTipoMovimiento.Text & "?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' Exact text comparison, the same one MostrarMovimientos uses to choose its
                ' filter.
                If comboTipoMovimiento.Text = "CONVERSION" Then
                    cnxTransaccion.ConectarTransaccion()
                    cnxTransaccion.iniciarTransaccion()

                    ' First check: for each detail line, look for an active TEMPORALVENTA record
                    ' of that article in this area, created today, with justification 'PRODUCTO DE
                    ' VENTA CANCELADA'. The lookups use cnx, outside the open transaction.
                    For Each maxi As Object In DataGridDetalles.Rows

                        If cnx.devolverRegistro(Me.Name, " select * from TEMPORALVENTA where id_articulo = " & maxi.Cells("id_articulo").Value & " " & " and id_area = " & comboArea.SelectedValue & " and status= 1 and date(fechaalta) = date(now()) " & " and justificacion = 'PRODUCTO DE VENTA CANCELADA';") Then


                            Dim cantidadConversion As Integer = 0
                            ' Despite its name, this holds the line's folioM, the movement the
                            ' line belongs to.
                            cantidadConversion = maxi.cells("folioM").value

                            'Validar-------------------------------------------------------------------------
                            cnxTransaccion.manipuladorDatosConTransaccion("UPDATE  inventariomovimiento set status = 0, actualizacion = now() where id_sucursal = " & SucursalMovimiento & " " &
                                                                     " and detalles = 'PRODUCCIÓN DE CONVERSION CON ID: " & FolioMovimiento & " DEL ARTICULO: " & maxi.cells("ID_ARTICULO").value & "'", False)
                            ' Deactivates the merma movement written for this article and folio,
                            ' along with its detail and price rows. Thanks to the LEFT JOIN, a
                            ' movement with no price rows still has its im and imd rows updated.
                            cnxTransaccion.manipuladorDatosConTransaccion("UPDATE inventariomovimiento im " &
                                                         "inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento= im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) " &
                                                         " left join inventariomovimientodetalleprecio imdp on(imdp.id_inventariomovimientodetalle=imd.id_inventariomovimientodetalle and imdp.id_inventariomovimientodetallesucursal=imd.id_sucursal) " &
                                                         " set im.status = 0, im.actualizacion=now(), imd.status= 0, imd.actualizacion=now(),imdp.status=0,imdp.actualizacion=now() where  im.id_sucursal = " & SucursalMovimiento & "  " &
                                                         " and im.detalles = 'MERMA DEL ARTICULO " & maxi.cells("ID_ARTICULO").value & " DEL MOVIMIENTO: " & FolioMovimiento & "';", False)


                            ' Only lines whose folioM movement has an empty detalles text close
                            ' today's matching TEMPORALVENTA rows; derived merma movements carry
                            ' 'MERMA DEL ARTICULO ...' and never match. The justification is
                            ' extended with the user id and the date.
                            If cnx.devolverRegistro(Me.Name, " select * from inventariomovimiento " &
                                                         " where id_inventariomovimiento = " & cantidadConversion & " " &
                                                         " and id_sucursal = " & comboArea.SelectedValue & " and detalles = '';") Then

                                cnxTransaccion.manipuladorDatosConTransaccion("update temporalventa set status = 0, FECHAACTUALIZA = now(), ID_USUARIOACTUALIZA = '" & IDUsuario & "', " & _
                                                                         " ID_USUARIOACTUALIZASUCURSAL = '" & IDUsuarioSucursal & "', " & _
                                                                         " ID_SUCURSALACTUALIZA = '" & IDSucursal & "', " & _
                                                                         " justificacion = concat(ifnull(JUSTIFICACION, ''), ' Conversion Cancelada por: " & IDUsuario & " el día: ', date(now())) " & _
                                                                         " where status = 1 and id_articulo = " & maxi.Cells("id_articulo").value & " and id_area = " & comboArea.SelectedValue & " and date(fechaalta) = date(now()) and justificacion = 'PRODUCTO DE VENTA CANCELADA'; ", False)
                            End If

                            ' Any match in this loop clears bandera, so the second and third
                            ' checks are skipped.
                            bandera = False

                        End If

                    Next


                    ' Second check, reached only when no line matched today's cancelled-sale
                    ' records: it looks for any active TEMPORALVENTA of the article in the area,
                    ' whatever its date or justification.
                    If bandera Then
                        For Each row As Object In DataGridDetalles.Rows

                            Dim CantidadCapturada As Decimal = 0
                            Dim CantidadRestarFolio As Integer = 0
                            Dim CantidadRestar As Decimal = 0

                            CantidadCapturada = row.cells("CANTIDAD").value
                            CantidadRestarFolio = row.cells("folioM").value

                            If cnx.devolverRegistro(Me.Name, " select * from TEMPORALVENTA where id_articulo = " & row.Cells("id_articulo").Value & " " & " and id_area = " & comboArea.SelectedValue & " and status= 1;") Then

                                'Validar-------------------------------------------------------------------------
                                cnxTransaccion.manipuladorDatosConTransaccion("UPDATE inventariomovimiento set status = 0, actualizacion = now() where id_sucursal = " & SucursalMovimiento & " and " &
                                                                         "detalles = 'PRODUCCIÓN DE CONVERSION CON ID: " & FolioMovimiento & " DEL ARTICULO: " & row.cells("ID_ARTICULO").value & "'", False)

                                cnxTransaccion.manipuladorDatosConTransaccion("UPDATE inventariomovimiento im " &
                                                                 "inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento= im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) " &
                                                                 " left join inventariomovimientodetalleprecio imdp on(imdp.id_inventariomovimientodetalle=imd.id_inventariomovimientodetalle and imdp.id_inventariomovimientodetallesucursal=imd.id_sucursal) " &
                                                                 " set im.status = 0, im.actualizacion=now(), imd.status= 0, imd.actualizacion=now(),imdp.status=0,imdp.actualizacion=now() where  im.id_sucursal = " & SucursalMovimiento & "  " &
                                                                 " and im.detalles = 'MERMA DEL ARTICULO " & row.cells("ID_ARTICULO").value & " DEL MOVIMIENTO: " & FolioMovimiento & "';", False)

                                If cnx.devolverRegistro(Me.Name, " select * from inventariomovimiento " &
                                                             " where id_inventariomovimiento = " & CantidadRestarFolio & " " &
                                                             " and id_sucursal = " & comboArea.SelectedValue & " and detalles = '';") Then

                                    ' Quantity is taken back only for articles with VENTA = 1 in
                                    ' this area's inventario row, and only for lines whose
                                    ' movement has empty detalles.
                                    If cnx.devolverRegistro(Me.Name, "select venta from inventario where id_sucursal = " & comboArea.SelectedValue &
                                                            " and id_articulo = " & row.Cells("id_articulo").Value & "  AND VENTA = 1 ") Then
                                        ' The rows are read newest first, and CantidadCapturada is
                                        ' consumed across them. Example: capturing 5 against rows
                                        ' of 3 (newest) and 4. The first row becomes -2 and is
                                        ' zeroed and closed, and 5 - 3 leaves 2. The second row
                                        ' becomes 2 and stays active, and 2 - 4 ends the loop.
                                        Dim tablaArticulo As New DataTable("tablaArticulo")
                                        ' Row quantities come from this read through cnx before
                                        ' the loop, so each subtraction of mitenporal(1) uses the
                                        ' row's value before this loop changed it.
                                        tablaArticulo = cnx.DataTable("select id_temporalventa, cantidad from temporalventa where id_articulo = " & row.Cells("id_articulo").Value & " and id_area = " & comboArea.SelectedValue & " and status = 1 order by fechaalta desc")
                                        For Each mitenporal In tablaArticulo.Rows
                                            cnxTransaccion.manipuladorDatosConTransaccion("update temporalventa set cantidad = cantidad - " & CantidadCapturada & ", FECHAACTUALIZA = now(), ID_USUARIOACTUALIZA = '" & IDUsuario & "', " & _
                                                                                            " ID_USUARIOACTUALIZASUCURSAL = '" & IDUsuarioSucursal & "', " & _
                                                                                            " ID_SUCURSALACTUALIZA = '" & IDSucursal & "', " & _
                                                                                            " justificacion = concat(ifnull(JUSTIFICACION, ''), ' Articulo restado por Conversion Cancelada por el usuario: " & IDUsuario & " el día: ', date(now())) " & _
                                                                                            " where id_temporalventa = '" & mitenporal(0) & "' and status = 1;", False)
                                            ' This statement has no filter on article or area: it
                                            ' zeroes and closes every temporalventa row whose
                                            ' quantity is zero or below.
                                            cnxTransaccion.manipuladorDatosConTransaccion("update temporalventa set cantidad = 0.0, status = 0 where cantidad <= 0 ;", False)

                                            CantidadCapturada = CantidadCapturada - mitenporal(1)
                                            If CantidadCapturada <= 0 Then
                                                Exit For
                                            End If
                                        Next
                                    End If
                                End If

                                ' Set for every line that found an active TEMPORALVENTA record,
                                ' even when no quantity was subtracted.
                                bandera = False

                            End If
                        Next
                    End If

                    ' Third check, reached only when no detail article has an active TEMPORALVENTA
                    ' record. If the area has no active TEMPORALVENTA at all, each line's
                    ' production and merma movements are deactivated. If the area has records for
                    ' other articles, bandera stays True and the cancellation is refused. With no
                    ' detail lines, nothing is updated, and the folio is cancelled only when the
                    ' area has no active records.
                    If bandera Then
                        If Not cnx.devolverRegistro(Me.Name, " select id_area from TEMPORALVENTA where id_area = " & comboArea.SelectedValue & " and status= 1") Then
                            For Each maxi As Object In DataGridDetalles.Rows

                                Dim CantidadCapturada As Decimal = 0
                                Dim CantidadRestarFolio As Integer = 0

                                Dim CantidadRestar As Decimal = 0

                                CantidadCapturada = maxi.cells("CANTIDAD").value
                                CantidadRestarFolio = maxi.cells("folioM").value
                                'Validar-------------------------------------------------------------------------
                                cnxTransaccion.manipuladorDatosConTransaccion("UPDATE  inventariomovimiento set status = 0, actualizacion = now() where id_sucursal = " & SucursalMovimiento & " and " &
                                                                         "detalles = 'PRODUCCIÓN DE CONVERSION CON ID: " & FolioMovimiento & " DEL ARTICULO: " & maxi.cells("ID_ARTICULO").value & "';", False)

                                cnxTransaccion.manipuladorDatosConTransaccion("UPDATE inventariomovimiento im " &
                                                                 "inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento= im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) " &
                                                                 " left join inventariomovimientodetalleprecio imdp on(imdp.id_inventariomovimientodetalle=imd.id_inventariomovimientodetalle and imdp.id_inventariomovimientodetallesucursal=imd.id_sucursal) " &
                                                                 " set im.status = 0, im.actualizacion=now(), imd.status= 0, imd.actualizacion=now(),imdp.status=0,imdp.actualizacion=now() where  im.id_sucursal = " & SucursalMovimiento & "  " &
                                                                 " and im.detalles = 'MERMA DEL ARTICULO " & maxi.cells("ID_ARTICULO").value & " DEL MOVIMIENTO: " & FolioMovimiento & "';", False)

                            Next
                            bandera = False
                        Else
                            bandera = True
                        End If
                    End If

                    ' Refusal path: everything written by the checks is discarded, and the user is
                    ' told to cancel the sale first.
                    If bandera Then
                        cnxTransaccion.deshacerTransaccion()
                        cnxTransaccion.DesconectarTransaccion()
                        ShowMessage.ShowMsg("No cantidad suficiente, cancele la venta primero", ShowMsgImage.Alert)
                        Exit Sub
                    End If

                    ' From here the selected folio itself is deactivated: the movement, its detail
                    ' lines, and the compraprecioarticulo rows reached through
                    ' inventariomovimientodetalleprecio from lines with conversion = 0.
                    cnxTransaccion.manipuladorDatosConTransaccion(" update inventariomovimiento set status = 0, actualizacion = now() " &
                                                                     " where id_inventariomovimiento = " & FolioMovimiento & " and id_sucursal = " & SucursalMovimiento & " ", False)

                    cnxTransaccion.manipuladorDatosConTransaccion(" update inventariomovimientodetalle set status = 0, actualizacion = now() " &
                                                                     " where id_inventariomovimiento = " & FolioMovimiento & " and id_sucursal =" & SucursalMovimiento & "   ; ", False)

                    cnxTransaccion.manipuladorDatosConTransaccion(" update compraprecioarticulo set status = 0 , actualizacion = now() " &
                                                                     " where id_sucursal = " & SucursalMovimiento & "  " &
                                                                     " and id_compraprecioarticulo in ( " &
                                                                     "select id_compraprecioarticulo " &
                                                                     " from inventariomovimientodetalleprecio where id_inventariomovimientodetalle in " &
                                                                     " (select id_inventariomovimientodetalle from inventariomovimientodetalle " &
                                                                     " where id_inventariomovimiento  = " & FolioMovimiento & "  and id_sucursal = " & SucursalMovimiento & " and conversion= 0) " &
                                                                     " and id_sucursal = " & SucursalMovimiento & " ) ", False)

                    'inicio quitar cantidad
                    inventario.cnxTransaccion = cnxTransaccion
                    ' Stock is adjusted for every displayed line, including derived merma lines.
                    ' The detail's conversion flag, read through cnx outside the transaction,
                    ' selects ActualizaAumentaInventarioTransaccion when it is 1 and
                    ' ActualizaDisminuyeInventarioTransaccion for any other value.
                    For Each row As DataGridViewRow In DataGridDetalles.Rows
                        Dim Numero As Integer = 0

                        Numero = cnx.DevolverCAMPO(Me.Name, "Select conversion from inventariomovimientodetalle where id_inventariomovimiento = " & row.Cells("FolioM").Value & " and id_inventariomovimientosucursal = " & comboArea.SelectedValue & " and id_articulo = " & row.Cells("id_articulo").Value)
                        inventario.iID_SUCURSAL = CInt(comboArea.SelectedValue)
                        inventario.dCANTIDADTOTAL = CDec(row.Cells("cantidad").Value)
                        inventario.iID_ARTICULO = CInt(row.Cells("id_articulo").Value)
                        If Numero = 1 Then
                            inventario.ActualizaAumentaInventarioTransaccion()
                        Else
                            inventario.ActualizaDisminuyeInventarioTransaccion()
                        End If
                    Next

                    ' The commit precedes GuardarSuceso and the reload, which run on cnx. An
                    ' exception raised before this point reaches the catch block, which rolls back
                    ' all writes of the cancellation.
                    cnxTransaccion.finalizarTransaccion()
                    cnxTransaccion.DesconectarTransaccion()

                    'Termina la transacción
                    IDCriterioAceptacion = cnx.DevolverCAMPO(Me.Name, "select id_criterioaceptacion from tipo_suceso where id_tiposuceso = " & SucesosID)

                    ' The event takes its acceptance criterion from the event type picked in the
                    ' reason dialog (SucesosID) and its reason from IDSucesosMotivo.
                    cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "CANCELAR CONVERSION", IDCriterioAceptacion, IDSucesosMotivo, "CANCELACION DE CONVERSION DE AREA: " & comboArea.Text & " CON FOLIO: " & FolioMovimiento, IDUsuario, IDUsuarioSucursal)
                    ' After reloading, the cancelled folio no longer appears, because
                    ' MostrarMovimientos keeps only status = 1 movements.
                    Limpiar()
                    MostrarMovimientos()
                    ShowMessage.ShowMsg("CANCELACION EXITOSA DEL FOLIO: " & FolioMovimiento & "", ShowMsgImage.Confirm)
                Else
                    ' Removing spaces from the combo text gives the tabla value, e.g. "CONVERSION
                    ' POR COMPUESTO" becomes 'CONVERSIONPORCOMPUESTO'. The movement's id_tabla is
                    ' then used as the conversionporcompuesto id. This lookup runs before the
                    ' transaction opens.
                    IDConversion = cnx.DevolverCAMPO(Me.Name, "select id_tabla from inventariomovimiento where id_inventariomovimiento = " & FolioMovimiento & " and id_sucursal = " & SucursalMovimiento & " and tabla = '" & comboTipoMovimiento.Text.Replace(" ", "") & "' limit 1;")

                    cnxTransaccion.ConectarTransaccion()
                    cnxTransaccion.iniciarTransaccion()
                    ' Compound path: deactivates the conversion header and its details, then the
                    ' movement, its lines and the linked purchase prices. It uses the same stock
                    ' loop as the other path and makes no TEMPORALVENTA checks.
                    cnxTransaccion.manipuladorDatosConTransaccion(" update conversionporcompuesto set status = 0, actualizacion = now() " &
                                                                     " where ID_CONVERSIONPORCOMPUESTO = " & IDConversion & " and id_sucursal = " & SucursalMovimiento & " ", False)

                    cnxTransaccion.manipuladorDatosConTransaccion(" update conversionporcompuestodetalle set status = 0, actualizacion = now() " &
                                                                     " where ID_CONVERSIONPORCOMPUESTO = " & IDConversion & " and id_sucursal =" & SucursalMovimiento & "   ; ", False)

                    cnxTransaccion.manipuladorDatosConTransaccion(" update inventariomovimiento set status = 0, actualizacion = now() " &
                                                                     " where id_inventariomovimiento = " & FolioMovimiento & " and id_sucursal = " & SucursalMovimiento & " ", False)

                    cnxTransaccion.manipuladorDatosConTransaccion(" update inventariomovimientodetalle set status = 0, actualizacion = now() " &
                                                                     " where id_inventariomovimiento = " & FolioMovimiento & " and id_sucursal =" & SucursalMovimiento & "   ; ", False)

                    cnxTransaccion.manipuladorDatosConTransaccion(" update compraprecioarticulo set status = 0 , actualizacion = now() " &
                                                                     " where id_sucursal = " & SucursalMovimiento & "  " &
                                                                     " and id_compraprecioarticulo in ( " &
                                                                     "select id_compraprecioarticulo " &
                                                                     " from inventariomovimientodetalleprecio where id_inventariomovimientodetalle in " &
                                                                     " (select id_inventariomovimientodetalle from inventariomovimientodetalle " &
                                                                     " where id_inventariomovimiento  = " & FolioMovimiento & "  and id_sucursal = " & SucursalMovimiento & " and conversion= 0) " &
                                                                     " and id_sucursal = " & SucursalMovimiento & " ) ", False)

                    'inicio quitar cantidad
                    inventario.cnxTransaccion = cnxTransaccion
                    For Each row As DataGridViewRow In DataGridDetalles.Rows
                        Dim Numero As Integer = 0

                        Numero = cnx.DevolverCAMPO(Me.Name, "Select conversion from inventariomovimientodetalle where id_inventariomovimiento = " & row.Cells("FolioM").Value & " and id_inventariomovimientosucursal = " & comboArea.SelectedValue & " and id_articulo = " & row.Cells("id_articulo").Value)
                        inventario.iID_SUCURSAL = CInt(comboArea.SelectedValue)
                        inventario.dCANTIDADTOTAL = CDec(row.Cells("cantidad").Value)
                        inventario.iID_ARTICULO = CInt(row.Cells("id_articulo").Value)
                        If Numero = 1 Then
                            inventario.ActualizaAumentaInventarioTransaccion()
                        Else
                            inventario.ActualizaDisminuyeInventarioTransaccion()
                        End If
                    Next
                    cnxTransaccion.finalizarTransaccion()
                    cnxTransaccion.DesconectarTransaccion()

                    'Termina la transacción
                    IDCriterioAceptacion = cnx.DevolverCAMPO(Me.Name, "select id_criterioaceptacion from tipo_suceso where id_tiposuceso = " & SucesosID)

                    ' Unlike the other path, the event's action name is built from the combo text.
                    cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "CANCELAR " & comboTipoMovimiento.Text, IDCriterioAceptacion, IDSucesosMotivo, "CANCELACION DE CONVERSION DE AREA: " & comboArea.Text & " CON FOLIO: " & FolioMovimiento, IDUsuario, IDUsuarioSucursal)
                    Limpiar()
                    MostrarMovimientos()
                    ShowMessage.ShowMsg("CANCELACION EXITOSA DEL FOLIO: " & FolioMovimiento & "", ShowMsgImage.Confirm)
                End If
            End If

        Catch ex As Exception
            ' Rolls back and disconnects the transaction, logs the error under "Eliminar()" and
            ' asks the user to retry.
            cnxTransaccion.deshacerTransaccion()
            cnxTransaccion.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "Eliminar()")
            ShowMessage.ShowMsg("SE GENERÓ UN PROBLEMA CON LA CANCELACIÓN, INTENTE DE NUEVO POR FAVOR...", ShowMsgImage.Alert)
        End Try
    End Sub

    ''' <summary>
    ''' Holds one article's active, positive-quantity TEMPORALVENTA rows, filled by
    ''' CrearDataTableTemporalVenta.
    ''' </summary>
    Dim TTemporalVenta As New DataTable("TTemporalVenta")

    ''' <summary>
    ''' Builds two string columns on the first call and clears the rows on later calls. It then
    ''' loads the article's active rows in the selected area with quantity above zero, newest first.
    ''' ID_ARTICULO is untyped and concatenated into the SQL, and errors are only logged.
    ''' </summary>
    Private Sub CrearDataTableTemporalVenta(ID_ARTICULO)
        Try
            If Not TTemporalVenta.Columns.Contains("ID_TEMPORALVENTA") Then
                With TTemporalVenta
                    .Columns.Add("ID_TEMPORALVENTA", Type.GetType("System.String"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                End With
            Else
                TTemporalVenta.Rows.Clear()
            End If

            Dim rs As MySqlDataReader
            rs = cnx.consulta("select ID_TEMPORALVENTA,cantidad from temporalventa where id_articulo = " & ID_ARTICULO & "  and cantidad > 0 " & " and id_area = " & comboArea.SelectedValue & "  and status = 1 order by fechaalta desc ;")
            If rs.HasRows Then
                While rs.Read
                    Me.TTemporalVenta.Rows.Add(rs.GetValue(0), rs.GetValue(1))
                End While
            End If

            rs.Close()
            cnx.Desconectar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearDataTableVentaCancelada()")
        End Try

    End Sub
End Class
