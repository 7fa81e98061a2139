''' <summary>
''' Shows internal stock transfers between branches for a date range, in one of two views chosen by
''' radio button. The detailed view binds transfer documents to DataGridTraspaso. The summary view
''' builds gridConcentrado row by row from inventory movements of type 1 (outgoing) and type 2
''' (incoming), and each row carries a kind code that pintarGrid turns into colors. Double-clicking
''' an article row in the summary fills gridDetalles inside panelDetalles, and desblokearElementos
''' disables the rest of the form until Escape or pSalir closes the panel. The branch combo loaded
''' on Shown supplies 0 for all branches, which both views read as no branch filter.
''' </summary>
Public Class FormReporteTraspasos
    'Clase de conexion para realizar la conexion con la base de datos
    Dim cnx As New ClassConexion
    'Clase de funciones 
    Dim funciones As New ClassFunciones

    'Funcion para la muestra de los traspasos
    Private Sub MostrarTraspaso()
        Dim inicio As String = ""
        Dim fin As String = ""
        Dim sucu As String = ""

        Try
            ' Both pickers become MySQL date strings and the query compares date(vi.fechaalta)
            ' with them, so the end day is included whole: a range from the 1st to the 3rd also
            ' returns transfers made late on the 3rd.
            inicio = funciones.ConvertirFechaaMysql(DateFecha.Text)
            fin = funciones.ConvertirFechaaMysql(DateFechaFin.Text)

            ' Value 0 is the "MOSTRAR TODAS LAS SUCURSALES" entry added on Shown; any positive id
            ' limits the list to transfers whose originating branch (vi.id_sucursal) is that one.
            If ComboSucursal.SelectedValue > 0 Then
                sucu = " and vi.id_sucursal = " & ComboSucursal.SelectedValue & " "
            Else
                sucu = ""
            End If
            ' Only documents with traspaso=1 and status=1 are listed, and the receiving branch
            ' comes from vi.id_sucursalventa. The articulos column joins each detail line as "name
            ' quantity" through group_concat, and the extra condition on vid.id_sucursal keeps out
            ' detail lines of another branch that share the same document id.
            DataGridTraspaso.DataSource = cnx.DataTable(" select vi.fechaalta as fecha ,s.nombre as sucursal,st.nombre as recibe,detalle, " & _
        " (select group_concat(concat(nombre, ' ' , cantidadtotal))  " & _
        " from ventainternadetalle vid " & _
        " inner join articulo a on (vid.id_articulo = a.id_articulo)" & _
        " where  vid.id_ventainterna = vi.id_ventainterna and vi.id_sucursal = vid.id_sucursal) as articulos " & _
        " from ventainterna vi " & _
        " inner join sucursal s on (s.id_sucursal = vi.id_sucursal) " & _
        " inner join sucursal st on (st.id_sucursal=vi.id_sucursalventa) " & _
        " where traspaso=1 and vi.status=1 and date(vi.fechaalta) between date('" & inicio & "') and date_add(date('" & fin & "'), interval 0 day) " & sucu & " order by s.nombre,vi.fechaalta; ")
            ' An empty result leaves the grid bound but blank, so the label explains why nothing
            ' is shown.
            If DataGridTraspaso.RowCount > 0 Then
                lblTraspasos.Text = ""
            Else
                lblTraspasos.Text = "No hay traspasos en ese rango de fechas."
            End If
            funciones.AlternarColoresGrid(DataGridTraspaso)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Only MySqlException is caught here, so any other exception raised while binding or
            ' coloring passes up to btnBuscar_Click.
            cnx.Log(ex.Message, Me.Name, "MostrarTraspaso")
        End Try
    End Sub
    'Funcion para mostrar el formulario
    Private Sub FormReporteTraspasos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Each time the form is shown it returns to the summary view with nothing loaded, so
        ' results from an earlier showing are not left on screen.
        panelDetalles.Visible = False
        rbGeneral.Checked = True
        ' The union puts a row with id 0 ahead of the active selling branches; SelectedValue 0
        ' then means no branch filter in both report methods.
        cnx.LlenarCombo("select 0 as id_sucursal,'MOSTRAR TODAS LAS SUCURSALES' as nombre union select id_sucursal,nombre from sucursal where status=1 and venta=1;", ComboSucursal, "nombre", "id_sucursal")
        DataGridTraspaso.DataSource = Nothing
    End Sub
    'Boton para la funcion buscar 
    Private Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        ' Only the date parts are compared, so the same day with different times passes; an end
        ' before the start stops the search and moves focus back to the start picker.
        If DateFechaFin.Value.Date < DateFecha.Value.Date Then
            ShowMessage.ShowMsg("SELECCIONE CORRECTAMENTE LAS FECHAS POR FAVOR", ShowMsgImage.Alert)
            DateFecha.Focus()
        Else
            ' Each view makes only its own grid visible, and TSExcel_Click later picks the grid to
            ' export by the same radio button.
            If rbGeneral.Checked = True Then
                gridConcentrado.Visible = True
                DataGridTraspaso.Visible = False
                MostrarTraspasosGral()
            ElseIf rbDetallado.Checked = True Then
                gridConcentrado.Visible = False
                DataGridTraspaso.Visible = True
                MostrarTraspaso()
            End If
        End If
    End Sub
    'Boton de salir para cerrar el formulario 
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    'Boton para exportar a excel 
    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        ' Export follows the radio button rather than the visible grid, and is skipped when the
        ' matching grid has no rows.
        If rbDetallado.Checked = True Then
            If DataGridTraspaso.Rows.Count > 0 Then
                funciones.GuardarExcel(ProgressBarAreas, DataGridTraspaso, lblPorcentaje, "", True, True)
            End If
        ElseIf rbGeneral.Checked = True Then
            If gridConcentrado.Rows.Count > 0 Then
                funciones.GuardarExcel(ProgressBarAreas, gridConcentrado, lblPorcentaje, "", True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the summary in two passes over the same branch list, first outgoing transfers
    ''' (movement type 1) and then incoming ones (type 2). Each pass adds one row per branch and
    ''' article, a subtotal row for each branch that had rows, and then a spacer and a grand total.
    ''' The seventh value of every added row is its kind: 0 outgoing item, 1 incoming item, 2 and 3
    ''' their branch subtotals, 4 grand total, -1 spacer.
    ''' </summary>
    Public Sub MostrarTraspasosGral()
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader = Nothing
        Dim dtsucursales As New DataTable("sucursales")
        Dim inicio As String = ""
        Dim fin As String = ""
        Dim filtroSucursal As String = ""
        Dim resultCantidad As Decimal
        Dim resultPrecio As Decimal
        Dim total As Decimal = 0.0
        Dim totalGeneralS As Decimal = 0.0
        Dim img As String = ""
        Try
            ' Every row is appended with Rows.Add, so without clearing first a second search would
            ' stack onto the previous one.
            gridConcentrado.Rows.Clear()
            dtsucursales.Rows.Clear()

            ' A value of 0 or less loads every active selling branch; otherwise only the chosen
            ' branch is loaded, so each pass below runs once.
            If ComboSucursal.SelectedValue <= 0 Then
                dtsucursales = cnx.DataTable("select id_sucursal,nombre from sucursal where venta=1 and status=1;")
            Else
                dtsucursales = cnx.DataTable("select id_sucursal,nombre from sucursal where venta=1 and status=1 and id_sucursal='" & ComboSucursal.SelectedValue & "';")
            End If

            inicio = funciones.ConvertirFechaaMysql(DateFecha.Text)
            fin = funciones.ConvertirFechaaMysql(DateFechaFin.Text)

            If ComboSucursal.SelectedValue > 0 Then
                filtroSucursal = " and i.id_sucursal = '" & ComboSucursal.SelectedValue & "' "
            Else
                filtroSucursal = ""
            End If
            ' totalGeneralS collects the subtotals of all branches in this pass, while total is
            ' reset per branch so each subtotal row covers only that branch.
            totalGeneralS = 0.0
            For Each row As DataRow In dtsucursales.Rows
                total = 0.0
                ' Quantities are summed per branch and article; a fractional sum keeps three
                ' decimals and a whole sum none, so 2.75 shows as 2.750 and 3.00 as 3. Price is
                ' the unit price of the newest active compraprecioarticulo row dated on or before
                ' the end date, or 0 when there is none. Reader columns are type name, branch,
                ' article, quantity, price, branch id, article id and movement type id.
                dr = cnx.consulta("select t.tipo as traspaso, s.nombre, a.nombre," & _
            "if(mod(sum(imd.cantidad),1) > 0,truncate(sum(imd.cantidad),3),truncate(sum(imd.cantidad),0)) as cantidad," & _
            " ifnull((select ifnull(preciounitario,0) from compraprecioarticulo where id_articulo=a.id_articulo and " & _
            "date(fechaalta) <= '" & fin & "' and status=1 order by fechaalta desc limit 1),0) as precio,i.id_sucursal,imd.id_articulo, " & _
            "i.id_tipomovimientoinventario " & _
            "from inventariomovimiento i " & _
            "inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento=i.id_inventariomovimiento " & _
            "and imd.id_inventariomovimientosucursal=i.id_sucursal) " &
            "left join inventariomovimientodetalleprecio imdp on " & _
            "(imdp.ID_INVENTARIOMOVIMIENTODETALLE=imd.id_inventariomovimientodetalle and imdp.id_inventariomovimientodetallesucursal=imd.id_sucursal) " & _
            "inner join articulo a on (a.id_articulo = imd.id_Articulo) " & _
            "inner join sucursal s on (s.id_sucursal = i.id_sucursal) " & _
            "inner join tipomovimientoinventario t on (t.id_tipomovimientoinventario=i.id_tipomovimientoinventario) " & _
            "where i.ID_TIPOMOVIMIENTOINVENTARIO = 1 And i.status = 1 And imd.status = 1 " & _
            "and  date(i.fechaalta) between date('" & inicio & "') and date_add(date('" & fin & "'), interval 0 day) " & _
            "and i.id_sucursal= '" & row(0) & "' " & _
            "group by i.ID_TIPOMOVIMIENTOINVENTARIO,i.id_sucursal,a.id_articulo;")
                If dr.HasRows Then
                    While dr.Read
                        ' Null quantities or prices count as 0, so the line value and the branch
                        ' subtotal can still be computed.
                        If Not dr.GetValue(3) Is DBNull.Value Then
                            resultCantidad = dr.GetValue(3)
                        Else
                            resultCantidad = 0
                        End If
                        If Not dr.GetValue(4) Is DBNull.Value Then
                            resultPrecio = dr.GetValue(4)
                        Else
                            resultPrecio = 0
                        End If
                        ' The line value is quantity times price shown with thousands separators
                        ' and two decimals, e.g. 2.5 × 40 gives "100.00"; the last three values
                        ' are the ids the double-click handler reads to query the details.
                        gridConcentrado.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), resultCantidad, resultPrecio, Format(resultCantidad * resultPrecio, "##,##0.00"), 0, dr.GetValue(5), dr.GetValue(6), dr.GetValue(7))
                        ' The subtotal adds the unformatted products, so the rounding of the
                        ' display string does not accumulate across rows.
                        total = total + (resultCantidad * resultPrecio)

                    End While
                    If gridConcentrado.Rows.Count > 0 Then
                        ' Subtotal rows pass 0 for the three ids, which makes
                        ' gridConcentrado_CellDoubleClick ignore them, as it does spacer and total
                        ' rows.
                        gridConcentrado.Rows.Add(Nothing, Nothing, "TOTAL " & row(1), Nothing, Nothing, Format(total, "##,##0.00"), 2, 0, 0, 0)
                    End If
                End If
                ' The reader is closed and the connection released before the next branch, because
                ' each iteration opens a new reader through the same cnx.
                dr.Close()
                cnx.Desconectar()
                totalGeneralS = totalGeneralS + total
            Next
            ' The outgoing spacer and grand total are added only when some outgoing row exists,
            ' since only that pass has added rows so far.
            If gridConcentrado.Rows.Count > 0 Then
                gridConcentrado.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, -1, 0, 0, 0)
                gridConcentrado.Rows.Add(Nothing, Nothing, "TOTAL TRASPADOS DE SALIDA: $ ", Nothing, Nothing, Format(totalGeneralS, "##,##0.00"), 4, 0, 0, 0)
            End If
            ' A second spacer separates the outgoing section from the incoming one.
            If gridConcentrado.Rows.Count > 0 Then
                gridConcentrado.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, -1, 0, 0, 0)
            End If

            ' Reset so the incoming grand total does not include the outgoing amounts.
            totalGeneralS = 0.0
            For Each row As DataRow In dtsucursales.Rows
                total = 0.0
                ' Same query as the outgoing pass except that it selects movement type 2.
                dr = cnx.consulta("select t.tipo as traspaso, s.nombre, a.nombre," & _
            "if(mod(sum(imd.cantidad),1) > 0,truncate(sum(imd.cantidad),3),truncate(sum(imd.cantidad),0)) as cantidad," & _
            " ifnull((select ifnull(preciounitario,0) from compraprecioarticulo where id_articulo=a.id_articulo and " & _
            "date(fechaalta) <= '" & fin & "' and status=1 order by fechaalta desc limit 1),0) as precio,i.id_sucursal,imd.id_articulo, " & _
            "i.id_tipomovimientoinventario " & _
            "from inventariomovimiento i " & _
            "inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento=i.id_inventariomovimiento and imd.id_inventariomovimientosucursal=i.id_sucursal) " &
            "left join inventariomovimientodetalleprecio imdp on " & _
            "(imdp.ID_INVENTARIOMOVIMIENTODETALLE=imd.id_inventariomovimientodetalle and imdp.id_inventariomovimientodetallesucursal=imd.id_sucursal) " & _
            "inner join articulo a on (a.id_articulo = imd.id_Articulo) " & _
            "inner join sucursal s on (s.id_sucursal = i.id_sucursal) " & _
            "inner join tipomovimientoinventario t on (t.id_tipomovimientoinventario=i.id_tipomovimientoinventario) " & _
            "where i.ID_TIPOMOVIMIENTOINVENTARIO = 2 And i.status = 1 And imd.status = 1 " & _
            "and  date(i.fechaalta) between date('" & inicio & "') and date_add(date('" & fin & "'), interval 0 day) " & _
            "and i.id_sucursal='" & row(0) & "' " & _
            "group by i.ID_TIPOMOVIMIENTOINVENTARIO,i.id_sucursal,a.id_articulo;")
                If dr.HasRows Then
                    While dr.Read
                        If Not dr.GetValue(3) Is DBNull.Value Then
                            resultCantidad = dr.GetValue(3)
                        Else
                            resultCantidad = 0
                        End If
                        If Not dr.GetValue(4) Is DBNull.Value Then
                            resultPrecio = dr.GetValue(4)
                        Else
                            resultPrecio = 0
                        End If
                        ' Kind code 1 marks incoming item rows; their branch subtotals use 3.
                        gridConcentrado.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), resultCantidad, resultPrecio, Format(resultCantidad * resultPrecio, "##,##0.00"), 1, dr.GetValue(5), dr.GetValue(6), dr.GetValue(7))
                        total = total + (resultCantidad * resultPrecio)

                    End While
                    If gridConcentrado.Rows.Count > 0 Then
                        gridConcentrado.Rows.Add(Nothing, Nothing, "TOTAL " & row(1), Nothing, Nothing, Format(total, "##,##0.00"), 3, 0, 0, 0)
                    End If
                End If
                dr.Close()
                cnx.Desconectar()
                totalGeneralS = totalGeneralS + total
            Next
            ' Rows.Count also includes the outgoing section, so the incoming grand total is added
            ' whenever any row exists, showing 0.00 if only outgoing transfers were found.
            If gridConcentrado.Rows.Count > 0 Then
                gridConcentrado.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, -1, 0, 0, 0)
                gridConcentrado.Rows.Add(Nothing, Nothing, "TOTAL TRASPADOS DE ENTRADA: $ ", Nothing, Nothing, Format(totalGeneralS, "##,##0.00"), 4, 0, 0, 0)
            End If
            If gridConcentrado.RowCount > 0 Then
                lblTraspasos.Text = ""
            Else
                lblTraspasos.Text = "No hay traspasos en ese rango de fechas."
            End If

            ' Colors are applied only after all rows exist, because pintarGrid reads each row's
            ' kind code.
            pintarGrid()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarTraspasosGral()")
        End Try
    End Sub
    ''' <summary>
    ''' Colors summary rows by kind code: light blue and light green for outgoing and incoming
    ''' items, dark blue and forest green with white text for their subtotals, gold for grand
    ''' totals, and white for spacers or any other value.
    ''' </summary>
    Private Sub pintarGrid()

        Try
            If gridConcentrado.Rows.Count > 0 Then
                For Each row As DataGridViewRow In gridConcentrado.Rows
                    Dim valor = row.Cells("colores").Value
                    If valor = 0 Then 'Traspasos de salida
                        row.DefaultCellStyle.BackColor = Color.LightBlue
                        row.DefaultCellStyle.ForeColor = Color.Black
                    ElseIf valor = 1 Then 'Traspasos de entrada
                        row.DefaultCellStyle.BackColor = Color.LightGreen
                        row.DefaultCellStyle.ForeColor = Color.Black
                    ElseIf valor = 2 Then 'Sub traspasos de salida
                        row.DefaultCellStyle.BackColor = Color.DarkBlue
                        row.DefaultCellStyle.ForeColor = Color.White
                    ElseIf valor = 3 Then 'Sub traspasos de entrada
                        row.DefaultCellStyle.BackColor = Color.ForestGreen
                        row.DefaultCellStyle.ForeColor = Color.White
                    ElseIf valor = 4 Then
                        row.DefaultCellStyle.BackColor = Color.Gold 'TOTAL DE TRASPASOS DE ENTRADA / SALIDA
                        row.DefaultCellStyle.ForeColor = Color.Black
                    Else 'Default
                        row.DefaultCellStyle.BackColor = Color.White
                        row.DefaultCellStyle.ForeColor = Color.Black
                    End If

                Next
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarTraspasosGral()")
        End Try
    End Sub
    Private Sub gridConcentrado_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridConcentrado.CellDoubleClick
        Try
            ' A double-click on the column header gives index -1, which has no data row to read.
            If e.RowIndex = -1 Then Exit Sub

            If gridConcentrado.Rows.Count > 0 Then
                ' Only item rows carry a real branch id; subtotal, spacer and total rows were
                ' added with 0 here, so they open no details.
                If gridConcentrado.Item("ID_SUCURSAL", e.RowIndex).Value <> 0 Then
                    ' Outgoing movements link through i.id_tabla to ventainterna, whose
                    ' id_sucursalventa is the receiving branch; incoming ones link to
                    ' comprainterna, whose id_ventainternasucursal is the sending branch.
                    If gridConcentrado.Item("ID_TIPOMOVIMIENTOINVENTARIO", e.RowIndex).Value = 1 Then
                        lbDetalles.Text = "Detalles de Traspasos de Salida."
                        ' Lists each detail line of the clicked article and branch in the same
                        ' date range, counting only active movements and lines, with the moving
                        ' branch as salida and the other one as entrada.
                        gridDetalles.DataSource = cnx.DataTable("select imd.cantidad as traspaso,s.nombre as salida,s2.nombre as entrada," & _
                                                                "a.nombre as producto, i.fechaalta as fechatraspaso from inventariomovimiento i " & _
                                                                "inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento=i.id_inventariomovimiento " & _
                                                                "and imd.id_inventariomovimientosucursal=i.id_sucursal) " & _
                                                                "inner join articulo a on (a.id_articulo=imd.id_articulo) " & _
                                                                "inner join ventainterna v on (v.id_ventainterna=i.id_tabla and v.id_sucursal=i.id_sucursal) " & _
                                                                "inner join sucursal s on (s.id_sucursal=i.id_sucursal) " & _
                                                                "inner join sucursal s2 on (s2.id_sucursal =v.id_sucursalventa) " & _
                                                                "inner join tipomovimientoinventario t on (t.id_tipomovimientoinventario=i.id_Tipomovimientoinventario) " & _
                                                                "where i.id_tipomovimientoinventario=1 and date(i.fechaalta) between '" _
                                                                & funciones.ConvertirFechaaMysql(CStr(DateFecha.Value)) & "' " & _
                                                                "and '" & funciones.ConvertirFechaaMysql(CStr(DateFechaFin.Value)) & "' " & _
                                                                "and imd.id_articulo='" & gridConcentrado.Item("ID_ARTICULO", e.RowIndex).Value & "' " & _
                                                                "and i.id_sucursal='" & gridConcentrado.Item("ID_SUCURSAL", e.RowIndex).Value & "' " & _
                                                                "and i.status=1 and imd.status=1;")

                    ElseIf gridConcentrado.Item("ID_TIPOMOVIMIENTOINVENTARIO", e.RowIndex).Value = 2 Then
                        lbDetalles.Text = "Detalles de Traspasos de Entrada."
                        ' The roles of s and s2 are swapped against the outgoing query, so salida
                        ' still names the sender and entrada the receiver.
                        gridDetalles.DataSource = cnx.DataTable("select imd.cantidad as traspaso,s2.nombre as salida,s.nombre as entrada," & _
                                                                 "a.nombre as producto, i.fechaalta as fechatraspaso from inventariomovimiento i " & _
                                                                 "inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento=i.id_inventariomovimiento " & _
                                                                 "and imd.id_inventariomovimientosucursal=i.id_sucursal) " & _
                                                                 "inner join articulo a on (a.id_articulo=imd.id_articulo) " & _
                                                                 "inner join comprainterna c on (c.id_comprainterna=i.id_tabla and c.id_sucursal=i.id_sucursal) " & _
                                                                 "inner join sucursal s on (s.id_sucursal=i.id_sucursal) " & _
                                                                 "inner join sucursal s2 on (s2.id_sucursal =c.id_ventainternasucursal) " & _
                                                                 "inner join tipomovimientoinventario t on (t.id_tipomovimientoinventario=i.id_Tipomovimientoinventario) " & _
                                                                 "where i.id_tipomovimientoinventario=2 and date(i.fechaalta) between '" _
                                                                 & funciones.ConvertirFechaaMysql(CStr(DateFecha.Value)) & "' " & _
                                                                 "and '" & funciones.ConvertirFechaaMysql(CStr(DateFechaFin.Value)) & "' " & _
                                                                "and imd.id_articulo='" & gridConcentrado.Item("ID_ARTICULO", e.RowIndex).Value & "' " & _
                                                                "and i.id_sucursal='" & gridConcentrado.Item("ID_SUCURSAL", e.RowIndex).Value & "' " & _
                                                                "and i.status=1 and imd.status=1;")
                    End If
                    ' Passing False disables the menu, criteria and both report grids and enables
                    ' the panel, so it behaves like a modal overlay until Escape or pSalir
                    ' restores them.
                    desblokearElementos(False)
                    funciones.AlternarColoresGrid(gridDetalles)
                    funciones.Centrar(panelDetalles)
                    panelDetalles.Visible = True
                End If
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridConcentrado_CellDoubleClick")
        End Try

    End Sub
    Private Sub FormReporteTraspasos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape 'esc
                ' Escape first closes an open details panel and re-enables the form; only when the
                ' panel is hidden does it act like the exit button.
                If panelDetalles.Visible Then
                    panelDetalles.Visible = False
                    desblokearElementos(True)
                Else
                    TSSalir.PerformClick()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' True enables the main controls and disables panelDetalles, False does the opposite. It
    ''' returns False only if setting one of these properties throws, and the callers here ignore
    ''' the result.
    ''' </summary>
    Public Function desblokearElementos(ByVal blokear As Boolean) As Boolean
        Try
            panelDetalles.Enabled = Not blokear
            TSMenu.Enabled = blokear
            groupCriterios.Enabled = blokear
            DataGridTraspaso.Enabled = blokear
            gridConcentrado.Enabled = blokear
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Same effect as Escape while the panel is open: controls are restored and the panel hidden.
    ''' </summary>
    Private Sub pSalir_Click(sender As System.Object, e As System.EventArgs) Handles pSalir.Click
        desblokearElementos(True)
        panelDetalles.Visible = False
    End Sub
    Private Sub FormReporteTraspasos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dttemporal As New DataTable()
        ' Each active image row overwrites imglogo, so with several rows the last one read is
        ' shown, and with none imglogo keeps whatever it held before.
        dttemporal = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        Dim row As Object
        For Each row In dttemporal.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
End Class
