' Shows the inventory movements of one branch between two dates and, when a row is chosen, the
' article lines of that movement. On Load the form sets a logo. On Shown it empties both grids,
' styles the movement grid and fills the status, movement-type and branch combos; the search query
' reads those combos, so it relies on that having run. MostrarMovimientos builds one SQL query
' from the date pickers and filters and binds the result to the movement grid. A click or Enter on
' a row passes that row's folio and branch to MostrarDetalles, which fills the detail grid.
Imports MySql.Data.MySqlClient
Public Class FormMovimientosInventarioFecha

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim DataDetalles As New DataTable
    Dim DataMovimientos As New DataTable
    Private Sub FormMovimientosInventarioFecha_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim data As New DataTable
        ' Every image row with status 1 is read in turn, so the last row returned sets imglogo;
        ' with no row, imglogo keeps whatever it already held, and that value goes into the
        ' picture box.
        data = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each d As Object In data.Rows
            imglogo = funciones.Bytes_Imagen(d(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
    ''' <summary>
    ''' Adds the four text columns on the first call only; later calls find folioM already present
    ''' and just clear the rows, since adding an existing column name to a DataTable throws.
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
    ''' <summary>
    ''' Follows the same pattern as CrearDataDetalles, keyed on the FECHA column: the first call
    ''' adds the columns, and later calls only drop the rows.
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
    Private Sub FormMovimientosInventarioFecha_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Limpiar()
        With DataGridMovimientos
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.White
        End With
        ' MostrarMovimientos reads index 0 as a filter for rows with status 1; any other index
        ' filters for status 0.
        ComboStatus.SelectedIndex = 0
        LlenarCombo()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    Private Sub LlenarCombo()
        cnx.LlenarCombo("select * from tipomovimientoinventario where status=1", comboTipoMovimiento, "tipo", "id_tipomovimientoinventario")
        ' With Servidor equal to 1, the user picks among branches with status 1, venta 0 and
        ' administrativo 0, and the OR adds the current IDSucursal even if it fails those flags;
        ' otherwise the combo holds only IDSucursal and is locked.
        If Servidor = 1 Then
            cnx.LlenarCombo("select * from sucursal where (status=1 and venta=0 and administrativo=0) or id_sucursal = " & IDSucursal & " ; ", comboArea, "nombre", "id_sucursal")
            comboArea.Enabled = True
        Else
            cnx.LlenarCombo("select * from sucursal where  id_sucursal = " & IDSucursal & " ; ", comboArea, "nombre", "id_sucursal")
            comboArea.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Binds both grids to emptied tables, so a search that fails after this shows no rows from the
    ''' previous search.
    ''' </summary>
    Private Sub Limpiar()
        CrearDataDetalles()
        CrearDataMovimientos()
        DataGridDetalles.DataSource = DataDetalles
        DataGridMovimientos.DataSource = DataMovimientos
    End Sub
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Limpiar()
        MostrarMovimientos()
    End Sub
    Private Sub MostrarMovimientos()
        Dim fechaInicio As String = ""
        Dim fechafin As String = ""
        Dim movimiento As String = ""
        Dim Status As String = ""
        Dim esCompra As Boolean = False
        Try
            ' Both picker texts are converted to the MySQL date form that the query quotes below.
            fechaInicio = funciones.ConvertirFechaaMysql(DateTimeInicio.Text)
            fechafin = funciones.ConvertirFechaaMysql(DateTimeFin.Text)
            ' The type filter and the purchase check apply only when the box is ticked; when it is
            ' unticked, every movement type passes and esCompra stays False.
            If CheckMovimiento.Checked = True Then
                movimiento = " and IM.ID_TIPOMOVIMIENTOINVENTARIO=" & comboTipoMovimiento.SelectedValue
                ' esCompra becomes True only when the chosen type has compra=1 and status=1, and
                ' that selects the second query below.
                If cnx.devolverRegistro(Me.Name, "select * from TIPOMOVIMIENTOINVENTARIO where ID_TIPOMOVIMIENTOINVENTARIO=" & comboTipoMovimiento.SelectedValue & " and compra=1 and status=1") Then
                    esCompra = True
                End If
            Else
                movimiento = ""
            End If

            If ComboStatus.SelectedIndex = 0 Then
                Status = " and im.status = 1 "
            Else
                Status = " and im.status = 0 "
            End If
            If Not esCompra Then
                ' SUCURSAL gives the counterpart branch of an internal sale or purchase, matched
                ' on id_tabla and the same branch. It is empty when tabla is null or names another
                ' table, and FACTURA is always empty here. Because date() drops the time, both end
                ' days are included in full; a movement at 18:30 on the end day still matches.
                DataGridMovimientos.DataSource = cnx.DataTable(" select im.id_inventariomovimiento as FOLIO, tipo as MOVIMIENTO,im.fechaalta as FECHA, im.id_sucursal as ID_SUCURSAL, " &
                                                           " if(im.tabla is null, '',  " &
                                                           " case  " &
                                                           " WHEN  im.tabla = 'VENTAINTERNA' THEN  " &
                                                           " (select nombre from sucursal s inner join ventainterna vi on (vi.id_sucursalventa = s.id_sucursal)  " &
                                                           " where id_ventainterna = im.id_tabla and vi.id_sucursal = im.id_sucursal ) " &
                                                           " WHEN im.tabla = 'COMPRAINTERNA' THEN " &
                                                           " (select nombre from sucursal s inner join comprainterna ci on (ci.id_ventainternasucursal = s.id_sucursal)  " &
                                                           " where id_comprainterna = im.id_tabla and ci.id_sucursal = im.id_sucursal ) " &
                                                           " Else '' " &
                                                           " END) as SUCURSAL, '' AS FACTURA " &
                                                           " from inventariomovimiento im " &
                                                           " inner join tipomovimientoinventario tmi on (tmi.id_tipomovimientoinventario = im.id_tipomovimientoinventario) " &
                                                           " where date(im.fechaalta) between date('" & fechaInicio & "') and /*date_add(*/date('" & fechafin & "')/*, interval 1 day)*/  " & _
                                                           " and im.id_sucursal = " & comboArea.SelectedValue & " " & movimiento & Status & " order by im.fechaalta asc;")
                DataGridMovimientos.Columns(5).Visible = False
            Else
                ' Adds a COMPRA case that returns the supplier name of the linked purchase, and
                ' fills FACTURA from compra; the outer ifnull turns a missing purchase into an
                ' empty string, and the inner one does the same for a null invoice.
                DataGridMovimientos.DataSource = cnx.DataTable(" select im.id_inventariomovimiento as FOLIO, tipo as MOVIMIENTO,im.fechaalta as FECHA, im.id_sucursal as ID_SUCURSAL, " &
                                                           " if(im.tabla is null, '',  " &
                                                           " case  " &
                                                           " WHEN  im.tabla = 'VENTAINTERNA' THEN  " &
                                                           " (select nombre from sucursal s inner join ventainterna vi on (vi.id_sucursalventa = s.id_sucursal)  " &
                                                           " where id_ventainterna = im.id_tabla and vi.id_sucursal = im.id_sucursal ) " &
                                                           " WHEN im.tabla = 'COMPRAINTERNA' THEN " &
                                                           " (select nombre from sucursal s inner join comprainterna ci on (ci.id_ventainternasucursal = s.id_sucursal)  " &
                                                           " where id_comprainterna = im.id_tabla and ci.id_sucursal = im.id_sucursal ) " &
                                                           " WHEN im.tabla = 'COMPRA' THEN " &
                                                           " (select nombre from proveedor p inner join compra c on (c.id_proveedor= p.id_proveedor) " &
                                                           " where c.ID_COMPRA = im.id_tabla and c.id_sucursal = im.id_sucursal) Else '' " &
                                                           " END) as SUCURSAL, " &
                                                           " ifnull((select ifnull(factura,'') from compra where id_compra=im.id_tabla and id_sucursal = im.id_sucursal ),'') as FACTURA " &
                                                           " from inventariomovimiento im " &
                                                           " inner join tipomovimientoinventario tmi on (tmi.id_tipomovimientoinventario = im.id_tipomovimientoinventario) " &
                                                           " where date(im.fechaalta) between date('" & fechaInicio & "') and /*date_add(*/date('" & fechafin & "')/*, interval 1 day)*/  " & _
                                                           " and im.id_sucursal = " & comboArea.SelectedValue & " " & movimiento & Status & " order by im.fechaalta asc;")
                ' The column at position 5 is shown only in this purchase branch and is hidden in
                ' the other one.
                DataGridMovimientos.Columns(5).Visible = True
            End If
        Catch ex As MySqlException
            ' Database errors and other errors are both only logged with the form and method name,
            ' so the user sees the empty grid left by Limpiar and no message.
            cnx.Log(ex.Message, Me.Name, "MostrarMovimientos")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarMovimientos")
        End Try

    End Sub
    ''' <summary>
    ''' truncate cuts instead of rounding, so a quantity of 3.456 shows as 3.45; only detail lines
    ''' with status 1 for that folio in that branch are listed.
    ''' </summary>
    Private Sub MostrarDetalles(ByVal IDFolio As Integer, ByVal IDSucursal As Integer)
        DataGridDetalles.DataSource = cnx.DataTable(" select nombre as ARTICULO, truncate(cantidad,2) as CANTIDAD, id_inventariomovimiento as folioM from inventariomovimientodetalle imd " & _
                                                    " inner join articulo a  on (imd.id_articulo = a.id_articulo) " & _
                                                    " where id_inventariomovimiento = " & IDFolio & " " & _
                                                    " and imd.id_sucursal = " & IDSucursal & " " & _
                                                    " and imd.status=1; ")
    End Sub

    Private Sub DataGridMovimientos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridMovimientos.CellClick
        ' Guards against having no current row, such as after Limpiar empties the grid; the cells
        ' at positions 1 and 3 are then passed as the folio and the branch id.
        If DataGridMovimientos.CurrentRow Is Nothing Then Exit Sub
        MostrarDetalles(DataGridMovimientos.Item(1, DataGridMovimientos.CurrentRow.Index).Value, DataGridMovimientos.Item(3, DataGridMovimientos.CurrentRow.Index).Value)
    End Sub

    ''' <summary>
    ''' Commits a pending edit as soon as the cell becomes dirty, so the edited value reaches the
    ''' bound data without the user leaving the cell.
    ''' </summary>
    Private Sub DataGridMovimientos_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridMovimientos.CurrentCellDirtyStateChanged
        If DataGridMovimientos.IsCurrentCellDirty Then
            DataGridMovimientos.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub DataGridMovimientos_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridMovimientos.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key stops the grid's default Enter move to the next row, so
            ' CurrentRow is still the row on which Enter was pressed.
            e.SuppressKeyPress = True
            If DataGridMovimientos.CurrentRow Is Nothing Then Exit Sub
            MostrarDetalles(DataGridMovimientos.Item(1, DataGridMovimientos.CurrentRow.Index).Value, DataGridMovimientos.Item(3, DataGridMovimientos.CurrentRow.Index).Value)
        End If
    End Sub
End Class
