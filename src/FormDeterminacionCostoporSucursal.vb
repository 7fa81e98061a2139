''' <summary>
''' Builds a per-branch cost report for the date range picked in DateInicio and DateFin. The search
''' button runs LlenarGrid, which lists active selling branches and, for each one, queries the
''' database through cnx. It asks for opening stock value, incoming goods, incoming and outgoing
''' transfers, closing stock value and sales. From these it derives consumed inventory and a cost
''' ratio, one grid row per branch. The Excel button exports the grid once it has rows, and loading
''' the form shows a logo kept in a shared module variable.
''' </summary>
Public Class FormDeterminacionCostoporSucursal
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private TipoMovimientoDataTable As New DataTable
    ''' <summary>
    ''' Fills DataGridCosto with one row per branch. Each figure comes from one DevolverCAMPO call
    ''' that returns a single value as text. Most stock values multiply quantities by a unit price
    ''' taken from compraprecioarticulo, and a null price counts as zero.
    ''' </summary>
    Private Sub LlenarGrid()
        Dim sucursales As New DataTable("sucursales")
        Dim InventarioInicialSQL As String = ""
        Dim Valor As String = ""
        Dim TrasEntradaSql, TrasSalidaSql, InventarioFinalSQL As String
        Dim FechaInicio, FechaFin As String
        ' These are declared once, outside the branch loop, so they are reset to zero for each
        ' branch further down.
        Dim InventarioInicial, TotalFacturaCompra, TrasEntrada, TrasSalida, TotalFacturaVenta, InventarioFinal, inventarioConsumido, CostoT As Decimal
        Dim Sucursal, Fila As String
        Try
            ' Both dates are turned into the text form the SQL strings embed, and every query
            ' below compares them against date(...) columns.
            FechaInicio = funciones.ConvertirFechaaMysql(DateInicio.Value)
            FechaFin = funciones.ConvertirFechaaMysql(DateFin.Value)

            ' Clearing first means a new search replaces the rows and does not append to the
            ' previous results.
            DataGridCosto.Rows.Clear()

            ' Only branches with venta=1 and status=1 get a row. Column 0 is the id that filters
            ' every query, and column 1 is the name shown in the grid.
            sucursales = cnx.DataTable("select id_sucursal,nombre from sucursal where venta=1 and status=1;")
            For Each row As DataRow In sucursales.Rows
                ' Opening stock prefers an active physical count dated the day before FechaInicio.
                ' In that query, prices are the latest active ones dated on or before that same
                ' day. The inner subquery orders prices newest first, and the outer group by keeps
                ' one price per article.
                If cnx.devolverRegistro(Me.Name, "select id_inventariofisico from inventariofisico where status=1 and id_sucursal='" & row(0) & "' and date(fechaalta)=date(date_add('" & FechaInicio & "', interval -1 day)) limit 1;") = True Then
                    'Validar que el inventario ya exista y recupero la fecha de alta para sacar el inventario menos 1 día de la fecha de inicio, si exitste el inventario con esa fecha
                InventarioInicialSQL = "select sum(ifnull(i.fisico,0) * ifnull(c.preciounitario,0)) as total " & _
                    "from inventariofisico i " & _
                    "inner join articulo a on a.id_articulo=i.id_articulo " & _
                    "left join (SELECT id_articulo, preciounitario, fechaalta " & _
                    "FROM ( " & _
                    "SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA " & _
                    "FROM compraprecioarticulo where status=1 " & _
                    "and date(fechaalta) <= date(date_add('" & FechaInicio & "', interval -1 day)) " & _
                    "order by fechaalta desc limit 18446744073709551615) as ids " & _
                    "group by id_articulo) " & _
                    "as c on c.id_articulo=a.id_articulo " & _
                    "where i.id_sucursal='" & row(0) & "' " & _
                    "and date(i.fechaalta)=date(date_add('" & FechaInicio & "', " & _
                    "interval -1 day)) and i.status=1 and a.id_tipoarticulo=1;"
                Else
                    Fila = ""
                    ' Fallback when there is no count for the previous day: look for one dated two
                    ' days before FechaInicio. Fila is empty when none exists.
                    Fila = cnx.DevolverCAMPO(Me.Name, "select max(fechaalta) from inventariofisico where id_sucursal='" & row(0) & "' and status=1 and date(fechaalta) = date(date_add('" & FechaInicio & "', interval -2 day)) limit 1;")
                    If Trim(Fila).Length > 0 Then
                        ' This uses the count date that was found, but prices are still capped at
                        ' the day before FechaInicio, not at the count date.
                        InventarioInicialSQL = "select  sum(ifnull(i.fisico,0) * ifnull(c.preciounitario,0)) as total " & _
                        "from inventariofisico i " & _
                        "inner join articulo a on a.id_articulo=i.id_articulo " & _
                        "left join (SELECT id_articulo, preciounitario, fechaalta " & _
                        "FROM ( " & _
                        "SELECT ID_ARTICULO,PRECIOUNITARIO,FECHAALTA " & _
                        "FROM compraprecioarticulo where status=1 " & _
                        "and date(fechaalta) <= date(date_add('" & FechaInicio & "', interval -1 day)) " & _
                        "order by fechaalta desc limit 18446744073709551615) as ids " & _
                        "group by id_articulo) " & _
                        "as c on c.id_articulo=a.id_articulo " & _
                        "where i.id_sucursal='" & row(0) & "' " & _
                        "and date(i.fechaalta)='" & funciones.ConvertirFechaaMysql(Fila) & "' " & _
                        "and i.status=1 and a.id_tipoarticulo=1;"
                    Else
                        ' With no count one or two days back, opening stock is a query that
                        ' returns 0, so the branch still gets a row.
                        InventarioInicialSQL = "select 0 as inventarioinicial;"
                    End If
                End If
                ' Reset so values from the previous branch never carry over when a query returns
                ' nothing.
                InventarioInicial = 0 : TotalFacturaCompra = 0 : TrasEntrada = 0 : TrasSalida = 0
                InventarioFinal = 0 : inventarioConsumido = 0 : TotalFacturaVenta = 0 : CostoT = 0
                Sucursal = CType(row(1), String) 'Sucursal
                ' An empty result, such as a null sum when no rows match, leaves the figure at
                ' zero because of the length check below.
                Valor = cnx.DevolverCAMPO(Me.Name, InventarioInicialSQL)
                If Trim(Valor).Length > 0 Then InventarioInicial = CType(Valor, Decimal)

                ' The incoming figure adds two parts. The first is internal sales lines received
                ' by this branch (id_sucursalventa, traspaso=0, article type 1), valued at the
                ' latest price up to FechaFin. The second, wrapped in ifnull, is purchases in the
                ' range from active suppliers flagged proveedorsucursal=1 and insumo=1, valued at
                ' their own line prices.
                Valor = cnx.DevolverCAMPO(Me.Name, "select sum(vd.cantidadtotal* ifnull(c.preciounitario,0)) + ifnull((select sum(cd.cantidadtotal*cd.preciounitario) as cantidad from compra c  inner join compradetalle cd on cd.id_compra=c.id_compra and cd.id_comprasucursal=c.id_sucursal inner join proveedor p on p.id_proveedor=c.id_proveedor where c.status = 1 And cd.status = 1 and p.status=1 and p.proveedorsucursal=1 and p.insumo=1 and date(c.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' and c.id_sucursal='" & row(0) & "'),0) " & _
                                "from ventainterna v  " & _
                                "inner join ventainternadetalle vd on vd.id_ventainterna = v.id_ventainterna " & _
                                "and vd.id_ventainternasucursal=v.id_sucursal  and traspaso=0 " & _
                                "inner join articulo a on a.id_articulo=vd.id_articulo " & _
                                "left join (SELECT id_articulo, preciounitario, fechaalta " & _
                                "FROM ( " & _
                                "SELECT id_articulo, preciounitario, fechaalta " & _
                                "FROM compraprecioarticulo where status=1 " & _
                                "and date(fechaalta) <= '" & FechaFin & "' " & _
                                "order by fechaalta desc limit 18446744073709551615) as ids " & _
                                "group by id_articulo) as c on c.id_articulo=a.id_articulo " & _
                                "where date(v.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "'  " & _
                                "and v.id_sucursalventa='" & row(0) & "' and a.ID_TIPOARTICULO=1 and v.status=1 and vd.status=1;")
                ' The value lands in TotalFacturaCompra, the grid's second money column.
                If Trim(Valor).Length > 0 Then TotalFacturaCompra = CType(Valor, Decimal)

                'Costo por traspaso entrada
                TrasEntradaSql = "select sum(imd.CANTIDAD* ifnull(c.preciounitario,0)) as entrada " & _
                                "from inventariomovimiento im " & _
                                "inner join inventariomovimientodetalle imd on (imd.ID_INVENTARIOMOVIMIENTO = im.ID_INVENTARIOMOVIMIENTO and imd.ID_INVENTARIOMOVIMIENTOsucursal=im.id_sucursal) " & _
                                "inner join articulo a on (a.id_articulo=imd.id_articulo) " & _
                                "left join (SELECT id_articulo, preciounitario, fechaalta " & _
                                "FROM ( " & _
                                "SELECT id_articulo, preciounitario, fechaalta " & _
                                "FROM compraprecioarticulo where status=1 " & _
                                "and date(fechaalta) <= '" & FechaFin & "' " & _
                                "order by fechaalta desc limit 18446744073709551615) as ids " & _
                                "group by id_articulo) as c on c.id_articulo=a.id_articulo " & _
                                "where im.id_sucursal='" & row(0) & "' and date(im.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' " & _
                                "and im.status=1 and imd.status=1 " & _
                                " and " & _
                                "im.ID_TIPOMOVIMIENTOINVENTARIO=(select ID_TIPOMOVIMIENTOINVENTARIO from " & _
                                "tipomovimientoinventario where traspaso=1 and TIPOOPERACION=1 and status=1 limit 1) " & _
                                "and a.ID_TIPOARTICULO=(select id_tipoarticulo from tipoarticulo where costo=1 and status=1 limit 1);"

                ' Empty text means no matching movement, so TrasEntrada stays 0.
                Valor = cnx.DevolverCAMPO(Me.Name, TrasEntradaSql)
                If Trim(Valor).Length > 0 Then TrasEntrada = CType(Valor, Decimal)

                'Costo por traspaso salida
                TrasSalidaSql = "select sum(imd.CANTIDAD* ifnull(c.preciounitario,0)) as salida " & _
                                "from inventariomovimiento im " & _
                                "inner join inventariomovimientodetalle imd on (imd.ID_INVENTARIOMOVIMIENTO = im.ID_INVENTARIOMOVIMIENTO and imd.ID_INVENTARIOMOVIMIENTOsucursal=im.id_sucursal) " & _
                                "inner join articulo a on (a.id_articulo=imd.id_articulo) " & _
                                "left join (SELECT id_articulo, preciounitario, fechaalta " & _
                                "FROM ( " & _
                                "SELECT id_articulo, preciounitario, fechaalta " & _
                                "FROM compraprecioarticulo where status=1 " & _
                                "and date(fechaalta) <= '" & FechaFin & "' " & _
                                "order by fechaalta desc limit 18446744073709551615) as ids " & _
                                "group by id_articulo) as c on c.id_articulo=a.id_articulo " & _
                                "where im.id_sucursal='" & row(0) & "' and date(im.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' " & _
                                "and im.status=1 and imd.status=1 " & _
                                " and " & _
                                "im.ID_TIPOMOVIMIENTOINVENTARIO=(select ID_TIPOMOVIMIENTOINVENTARIO from " & _
                                "tipomovimientoinventario where traspaso=1 and TIPOOPERACION=2 and status=1 limit 1) " & _
                                "and a.ID_TIPOARTICULO=(select id_tipoarticulo from tipoarticulo where costo=1 and status=1 limit 1);"

                Valor = cnx.DevolverCAMPO(Me.Name, TrasSalidaSql)
                If Trim(Valor).Length > 0 Then TrasSalida = CType(Valor, Decimal)

                'Columna Amarilla # 6 Inventario Final
                'Inventario Final
                InventarioFinalSQL = "select sum(i.fisico * ifnull(c.preciounitario,0)) as costo from inventariofisico i " & _
               "inner join articulo a on a.id_articulo=i.id_articulo " & _
               "left join (SELECT id_articulo, preciounitario, fechaalta " & _
                           "FROM ( " & _
                           "SELECT id_articulo, preciounitario, fechaalta " & _
                           "FROM compraprecioarticulo where status=1 " & _
                           "and date(fechaalta) <= '" & FechaFin & "' " & _
                           "order by fechaalta desc limit 18446744073709551615) as ids " & _
                           "group by id_articulo) as c on c.id_articulo=a.id_articulo " & _
                           "where i.id_sucursal='" & row(0) & "' " & _
                           "and date(i.fechaalta)='" & FechaFin & "' and i.status=1 and a.id_tipoarticulo=1;"
                Valor = cnx.DevolverCAMPO(Me.Name, InventarioFinalSQL)
                If Trim(Valor).Length > 0 Then InventarioFinal = CType(Valor, Decimal)

                ' Consumption is computed only when there is an outgoing transfer or a closing
                ' count. Otherwise it stays 0, and the cost column then shows 0.00%.
                If TrasSalida + InventarioFinal > 0 Then
                    ' Opening stock plus everything received, minus what left and what remains.
                    ' Example: 1000 + 500 + 200 - 100 - 600 = 1000 consumed.
                    inventarioConsumido = (InventarioInicial + TotalFacturaCompra + TrasEntrada) - TrasSalida - InventarioFinal
                End If

                'Consulta Ventas 
                If ChkIva.Checked = True Then
                    ' Sales sum importereal from the payment lines, excluding the first active
                    ' sale type with cortesia=1. With ChkIva checked, the total is divided by
                    ' 1.10.
                    Valor = cnx.DevolverCAMPO(Me.Name, "select ifnull(sum(importereal),0)/1.10 as ventas from venta v " &
                                                        "inner join ventadetallepago vd on vd.id_venta=v.id_venta and vd.id_ventasucursal=v.id_sucursal " &
                                                        "where v.id_sucursal='" & row(0) & "' and date(v.fechaalta) " &
                                                        "between '" & FechaInicio & "' and '" & FechaFin & "' " &
                                                        "and v.status=1 and vd.status=1 and v.id_tipoventa <> " &
                                                        "(select id_tipoventa from tipoventa where status=1 " &
                                                        "and cortesia=1 limit 0,1);")
                Else
                    ' Same sales query without the division, used when ChkIva is unchecked.
                    Valor = cnx.DevolverCAMPO(Me.Name, "select ifnull(sum(importereal),0) as ventas from venta v " &
                                                        "inner join ventadetallepago vd on vd.id_venta=v.id_venta and vd.id_ventasucursal=v.id_sucursal " &
                                                        "where v.id_sucursal='" & row(0) & "' and date(v.fechaalta) " &
                                                        "between '" & FechaInicio & "' and '" & FechaFin & "' " &
                                                        "and v.status=1 and vd.status=1 and v.id_tipoventa <> " &
                                                        "(select id_tipoventa from tipoventa where status=1 " &
                                                        "and cortesia=1 limit 0,1);")
                End If
                ' The ifnull in both sales queries makes the result 0 rather than null when there
                ' are no sales.
                If Trim(Valor).Length > 0 Then TotalFacturaVenta = CType(Valor, Decimal)
                ' Cost ratio is consumption over sales, skipped when sales are zero to avoid
                ' dividing by zero. Example: 1000 / 4000 = 0.25.
                If TotalFacturaVenta > 0 Then CostoT = inventarioConsumido / TotalFacturaVenta
                ' The money columns use a currency pattern. The "%" format multiplies by 100, so a
                ' ratio of 0.25 displays as 25.00%.
                DataGridCosto.Rows.Add(Sucursal, Format(InventarioInicial, "$#,#0.00"),
                                        Format(TotalFacturaCompra, "$#,#0.00"),
                                        Format(TrasEntrada, "$#,#0.00"),
                                        Format(TrasSalida, "$#,#0.00"),
                                        Format(InventarioFinal, "$#,#0.00"),
                                        Format(inventarioConsumido, "$#,#0.00"),
                                        Format(TotalFacturaVenta, "$#,#0.00"), Format(CostoT, "#0.00%"))
            Next
            ' Alternating row colours are applied only when at least one branch produced a row.
            With DataGridCosto
                If .Rows.Count > 0 Then
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With
        Catch ex As Exception
            ' Any failure, whether a query error or a value that will not convert to Decimal,
            ' stops the loop. Rows already added stay in the grid, the connection is closed and
            ' the message is logged under this form's name.
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "LlenarGrid")
        End Try
    End Sub

    Private Sub TSSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Close()
    End Sub

    ''' <summary>
    ''' Each click reruns every query with the current dates and the current ChkIva state.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        LlenarGrid()
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Export runs only when the grid has rows, passing the progress bar and label so
        ' GuardarExcel can report progress.
        If DataGridCosto.Rows.Count > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridCosto, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub ToolStrip_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip.ItemClicked
    End Sub
    Private Sub FormDeterminacionCostoporSucursal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tmpImagen As New DataTable
        ' Every active image row is read, and each one overwrites the shared logo, so the last row
        ' returned is the one kept.
        tmpImagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row As Object In tmpImagen.Rows
            ModuloVariablesGlobales.imglogo = funciones.Bytes_Imagen(row(0))
        Next
        ' If no active image exists, the loop does nothing and the picture box shows whatever
        ' imglogo already held.
        PictureBox2.Image = ModuloVariablesGlobales.imglogo
    End Sub
End Class
