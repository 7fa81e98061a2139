Imports WindowsApplication1.ClassConexion
Imports WindowsApplication1.ClassFunciones
Imports MySql.Data.MySqlClient

Partial Public Class ClassInventario
    '========= INVENTARIO ========================== ****************
    Public Sub ReporteInventarioDiferencias(ByVal grid As DataGridView, ByVal fechaInventario As String, ByVal sucursal As Integer, Optional ByVal condicion As String = "")
        ' Builds a one-day inventory balance per article for one sucursal and binds it to the
        ' grid. It first picks an opening quantity, then loads the article list with that day's
        ' physical count. Next it fills in the day's movements for each article, computes the
        ' expected final quantity and the difference from the count, and appends one difference
        ' row per article to dataDiferenciasInv. inicial holds a select-list fragment, not a
        ' value: it is spliced into the main query after a.nombre.
        Dim inicial As String = ""
        ' Row index in the grid returned by funciones.regresarPosicion; reused by every fill loop
        ' below.
        Dim posicion As Integer

        ' One table for the article list plus one per movement kind; each movement table holds
        ' id_articulo and a summed cantidad for the day.
        Dim dataInventario, dataCompras, dataVentas, dataTraspasoSalida, dataTraspasoEntrada, dataMerma, dataProduccionAumenta, dataProduccionDisminuye As DataTable

        ' Every query below embeds id_area as a quoted literal, so the whole report is scoped to
        ' this single sucursal.
        Dim id_area As Integer = sucursal
        ' -1 marks that dataDiferenciasInv has not been measured yet, so descartarReporte knows
        ' there is nothing to trim back.
        Dim filasPrevias As Integer = -1

        Try
            ' dataDiferenciasInv is class-level and is never cleared here, so each call appends to
            ' whatever earlier calls left. The count taken before any work lets a failed run
            ' remove only the rows it added itself.
            filasPrevias = dataDiferenciasInv.Rows.Count

            dataInventario = New DataTable("inventario")
            dataCompras = New DataTable("compras")
            dataVentas = New DataTable("ventas")
            dataTraspasoSalida = New DataTable("traspasosalida")
            dataTraspasoEntrada = New DataTable("traspasoentrada")
            dataMerma = New DataTable("merma")
            dataProduccionAumenta = New DataTable("produccionaumenta")
            dataProduccionDisminuye = New DataTable("producciondisminuye")

            'Cargar inventario
            dataInventario.Rows.Clear()

            ' These three columns must stay in this order, because the final loop fills them by
            ' position: id_articulo, diferencia, fechaInventario. The Contains checks keep
            ' repeated calls from adding the same column twice.
            If Not dataDiferenciasInv.Columns.Contains("ID_ARTICULO") Then dataDiferenciasInv.Columns.Add("ID_ARTICULO", Type.GetType("System.Int32"))
            If Not dataDiferenciasInv.Columns.Contains("CANTIDAD") Then dataDiferenciasInv.Columns.Add("CANTIDAD", Type.GetType("System.Double"))
            If Not dataDiferenciasInv.Columns.Contains("FECHA") Then dataDiferenciasInv.Columns.Add("FECHA", Type.GetType("System.String"))


            If Not dataInventario.Columns.Contains("ID_ARTICULO") Then dataInventario.Columns.Add("ID_ARTICULO", Type.GetType("System.Int32"))
            If Not dataInventario.Columns.Contains("CODIGO") Then dataInventario.Columns.Add("CLAVE", Type.GetType("System.String"))
            If Not dataInventario.Columns.Contains("NOMBRE") Then dataInventario.Columns.Add("NOMBRE", Type.GetType("System.String"))
            If Not dataInventario.Columns.Contains("INICIAL") Then dataInventario.Columns.Add("COSTO", Type.GetType("System.Decimal"))
            If Not dataInventario.Columns.Contains("COMPRAS") Then dataInventario.Columns.Add("ID_TIPO", Type.GetType("System.Decimal"))
            If Not dataInventario.Columns.Contains("TRASPASOENTRADA") Then dataInventario.Columns.Add("TRASPASOENTRADA", Type.GetType("System.Decimal"))
            If Not dataInventario.Columns.Contains("VENTAS") Then dataInventario.Columns.Add("VENTAS", Type.GetType("System.Decimal"))
            If Not dataInventario.Columns.Contains("TRASPASOSALIDA") Then dataInventario.Columns.Add("TRASPASOSALIDA", Type.GetType("System.Decimal"))
            If Not dataInventario.Columns.Contains("MERMA") Then dataInventario.Columns.Add("MERMA", Type.GetType("System.Decimal"))
            If Not dataInventario.Columns.Contains("PRODUCCIONAUMENTA") Then dataInventario.Columns.Add("PRODUCCIONAUMENTA", Type.GetType("System.Decimal"))
            If Not dataInventario.Columns.Contains("PRODUCCIONDISMINUYE") Then dataInventario.Columns.Add("PRODUCCIONDISMINUYE", Type.GetType("System.Decimal"))

            dataCompras.Rows.Clear()
            dataVentas.Rows.Clear()
            dataTraspasoSalida.Rows.Clear()
            dataTraspasoEntrada.Rows.Clear()
            dataMerma.Rows.Clear()
            dataProduccionAumenta.Rows.Clear()
            dataProduccionDisminuye.Rows.Clear()

            ' The opening quantity is chosen in priority order. First comes an active physical
            ' count dated the day before fechaInventario. Next comes a movement on fechaInventario
            ' whose type is flagged inventarioinicial=1. Then comes the latest active count dated
            ' strictly before fechaInventario, and finally zero. Example: for day D, a count on
            ' D-1 wins over an initial-stock movement on D.
            If cnx.devolverRegistro("classinventario", "select id_inventariofisico from inventariofisico where date(fechaalta) = date(date_add('" & fechaInventario & "', interval -1 day)) and id_sucursal='" & id_area & "' and status=1 limit 1;") Then
                ' Sucursales 9, 27 and 28 read the captura column instead of fisico. The same
                ' three ids are tested again for the older count and for the main query, so a
                ' change must be made in all three places.
                If id_area = 9 Or id_area = 27 Or id_area = 28 Then
                    ' The subquery refers to a.id_articulo, so it only works inside the main
                    ' query, where articulo is aliased a. With no matching rows, ifnull yields 0,
                    ' and sums are truncated to 4 decimals.
                    inicial = " @inicial := ifnull((select if(sum(captura) is null,0,truncate(sum(captura),4)) from inventariofisico where id_articulo=a.id_articulo and  date(fechaalta)= date(date_add('" & fechaInventario & "', interval -1 day)) and status=1 and id_sucursal='" & id_area & "' ),0) as inicial, "
                Else
                    inicial = " @inicial := ifnull((select if(sum(fisico) is null,0,truncate(sum(fisico),4)) from inventariofisico where id_articulo=a.id_articulo and  date(fechaalta)= date(date_add('" & fechaInventario & "', interval -1 day)) and status=1 and id_sucursal='" & id_area & "' ),0) as inicial, "
                End If
            Else
                ' limit 0,1 takes a single movement type flagged inventarioinicial=1 and status=1
                ' as the initial-stock type.
                If cnx.devolverRegistro("classinventario", "select id_inventariomovimiento from inventariomovimiento where date(fechaalta) = date('" & fechaInventario & "') and  id_sucursal='" & id_area & "' and status=1  and id_tipomovimientoinventario=(select id_tipomovimientoinventario from tipomovimientoinventario where  inventarioinicial=1 and status=1 limit 0,1);") Then

                    ' Sums the detail quantities of that initial-stock movement on fechaInventario
                    ' for each article, with 0 when the article has none.
                    inicial = " @inicial := ifnull((select if(sum(imd.cantidad) is null,0,truncate(sum(imd.cantidad),4)) from inventariomovimiento im " &
                              " inner join inventariomovimientodetalle imd on (im.id_inventariomovimiento = imd.id_inventariomovimiento and im.id_sucursal=imd.id_sucursal) " &
                              " where date(im.fechaalta) = date('" & fechaInventario & "') and im.id_sucursal='" & id_area & "' and im.status=1 and imd.status=1  and im.id_tipomovimientoinventario=(select id_tipomovimientoinventario from tipomovimientoinventario where inventarioinicial=1 and status=1 limit 0,1) " &
                              " and id_articulo=a.id_articulo),0) as inicial, "

                Else
                    Dim INVENTARIO_INICIAL As String = ""
                    ' Finds the most recent active count date before fechaInventario. An empty
                    ' string means the sucursal has no earlier count, which sends the code to the
                    ' zero opening below.
                    INVENTARIO_INICIAL = cnx.DevolverCAMPO("ClassInventario", "select max(date(fechaalta)) from inventariofisico where id_sucursal='" & id_area & "' and status=1 and date(fechaalta) < date('" & fechaInventario & "');")
                    If Trim(INVENTARIO_INICIAL).Length > 0 Then
                        ' The date read back is passed through ConvertirFechaaMysql before it is
                        ' embedded as a literal in the subqueries.
                        INVENTARIO_INICIAL = funciones.ConvertirFechaaMysql(INVENTARIO_INICIAL)
                        If id_area = 9 Or id_area = 27 Or id_area = 28 Then
                            ' The if(... is null, 0, ...) form gives the same result as ifnull,
                            ' but it runs the subquery twice per article.
                            inicial = " @INICIAL := if((select if(sum(captura) is null,0,truncate(sum(captura),4)) from inventariofisico where id_articulo=a.id_articulo and  date(fechaalta)='" & INVENTARIO_INICIAL & "' AND STATUS=1 AND ID_SUCURSAL='" & id_area & "' ) is null,0," &
                                      "(select if(sum(captura) is null,0,truncate(sum(captura),4)) from inventariofisico where id_articulo=a.id_articulo and  date(fechaalta)= '" & INVENTARIO_INICIAL & "' AND STATUS=1 AND ID_SUCURSAL='" & id_area & "' )) AS INICIAL, "
                        Else
                            inicial = " @INICIAL := if((select if(sum(fisico) is null,0,truncate(sum(fisico),4)) from inventariofisico where id_articulo=a.id_articulo and  date(fechaalta)='" & INVENTARIO_INICIAL & "' AND STATUS=1 AND ID_SUCURSAL='" & id_area & "' ) is null,0," &
                                      "(select if(sum(fisico) is null,0,truncate(sum(fisico),4)) from inventariofisico where id_articulo=a.id_articulo and  date(fechaalta)= '" & INVENTARIO_INICIAL & "' AND STATUS=1 AND ID_SUCURSAL='" & id_area & "' )) AS INICIAL, "
                        End If

                    Else
                        ' With no earlier count and no initial-stock movement, every article
                        ' starts from 0.
                        inicial = "@INICIAL := 0 as INICIAL, "

                    End If

                End If


            End If

            ' Each branch above assigns a non-blank fragment to inicial, and the report is built
            ' only when one is present.
            If Trim(inicial) <> "" Then
                If id_area = 9 Or id_area = 27 Or id_area = 28 Then
                    ' Returns one row per active article held in inventario for the sucursal. The
                    ' movement columns start as 0.0 placeholders that are overwritten from the
                    ' grid later. fisico sums counts in the half-open range [D, D+1), so the whole
                    ' day of fechaInventario is covered. condicion is appended right after
                    ' "a.status = 1", so it must begin with " and" and may use the aliases i, a
                    ' and f. The group by collapses duplicate inventario rows into one per
                    ' article.
                    dataInventario = cnx.DataTable("select a.id_articulo, a.clave as codigo, a.nombre, " & inicial & " @compras := 0.0 as Compras, " & _
                                        " @traspasoentrada := 0.0 as TraspasoEntrada, " & _
                                        " @ventas := 0.0 as Ventas, " & _
                                        " @traspasosalida := 0.0 as TraspasoSalida, " & _
                                        " @merma := 0.0 as Merma, " & _
                                        " @produccionaumenta := 0.0 as ProduccionAumenta, " & _
                                        " @producciondisminuye := 0.0 as ProduccionDisminuye, " & _
                                        " @final := 0.0 as Final, " & _
                                        " @fisico := (select ifnull(sum(captura),0) " & _
                                        " from inventariofisico fi where fi.id_sucursal='" & id_area & "' " & _
                                        " and fi.status=1 and fi.id_articulo = a.id_articulo " & _
                                        " and fi.fechaalta >= date('" & fechaInventario & "') " & _
                                        " and fi.fechaalta < date_add(date('" & fechaInventario & "'), interval 1 day)) as fisico, " & _
                                        " @diferencia :=  0.0 as diferencia " & _
                                        " from inventario i " & _
                                        " inner join articulo a on (a.id_articulo = i.id_articulo) " & _
                                        "  left join familia f on (f.id_familia = a.id_familia) " & _
                                        " where i.id_sucursal = '" & id_area & "' " & _
                                        "and i.status = 1 " & _
                                        "and a.status = 1 " & _
                                        condicion & _
                                        " group by i.id_articulo " & _
                                        "order by a.nombre asc;")
                Else
                    ' Same query as the branch above, except that the day's physical count is
                    ' summed from the fisico column.
                    dataInventario = cnx.DataTable("select a.id_articulo, a.clave as codigo, a.nombre, " & inicial & " @compras := 0.0 as Compras, " & _
                                        " @traspasoentrada := 0.0 as TraspasoEntrada, " & _
                                        " @ventas := 0.0 as Ventas, " & _
                                        " @traspasosalida := 0.0 as TraspasoSalida, " & _
                                        " @merma := 0.0 as Merma, " & _
                                        " @produccionaumenta := 0.0 as ProduccionAumenta, " & _
                                        " @producciondisminuye := 0.0 as ProduccionDisminuye, " & _
                                        " @final := 0.0 as Final, " & _
                                        " @fisico := (select ifnull(sum(fisico),0) " & _
                                        " from inventariofisico fi where fi.id_sucursal='" & id_area & "' " & _
                                        " and fi.status=1 and fi.id_articulo = a.id_articulo " & _
                                        " and fi.fechaalta >= date('" & fechaInventario & "') " & _
                                        " and fi.fechaalta < date_add(date('" & fechaInventario & "'), interval 1 day)) as fisico, " & _
                                        " @diferencia :=  0.0 as diferencia " & _
                                        " from inventario i " & _
                                        " inner join articulo a on (a.id_articulo = i.id_articulo) " & _
                                        "  left join familia f on (f.id_familia = a.id_familia) " & _
                                        " where i.id_sucursal = '" & id_area & "' " & _
                                        "and i.status = 1 " & _
                                        "and a.status = 1 " & _
                                        condicion & _
                                        " group by i.id_articulo " & _
                                        "order by a.nombre asc;")
                End If

                'Compras (Compra de Insumos)
                dataCompras = cnx.DataTable("select imd.id_articulo,ifnull(sum(imd.cantidad),0) as cantidad " & _
                                   "from inventariomovimiento im " & _
                                   "inner join inventariomovimientodetalle imd on (im.id_inventariomovimiento = imd.ID_INVENTARIOMOVIMIENTO and im.id_sucursal = imd.ID_INVENTARIOMOVIMIENTOSUCURSAL) " & _
                                   "where im.id_sucursal = '" & id_area & "' and (im.id_tipomovimientoinventario = 16  or im.id_tipomovimientoinventario = 18) " & _
                                   "and date(im.fechaalta)=date('" & fechaInventario & "') and imd.status=1 and im.status=1 " & _
                                   "and imd.id_articulo in (select id_articulo from articulo where status=1 and cobro=1)" & _
                                   "group by imd.id_articulo;")

                'Ventas
                dataVentas = cnx.DataTable("select imd.id_articulo, ifnull(sum(imd.cantidad),0)  as cantidad " & _
                                  "from inventariomovimiento im " & _
                                  " inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) " & _
                                  "where im.id_sucursal = '" & id_area & "' and im.status = 1 and imd.status = 1 " & _
                                  "and im.id_tipomovimientoinventario = 15 " & _
                                  "and date(im.fechaalta) = date('" & fechaInventario & "') " & _
                                  "and imd.id_articulo in (select id_articulo from articulo where status=1 and cobro=1) group by imd.id_articulo;")

                'Traspaso de entrada
                dataTraspasoEntrada = cnx.DataTable("select imd.id_articulo,ifnull(sum(imd.cantidad),0)  as cantidad " & _
                                           "from inventariomovimiento im " & _
                                           "inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) " & _
                                           "where im.id_sucursal = '" & id_area & "' And im.status = 1 And imd.status = 1 And im.id_tipomovimientoinventario = 2 " & _
                                           "and date(im.fechaalta)=date('" & fechaInventario & "')" & _
                                           " and imd.id_articulo in (select id_articulo from articulo where status=1 and cobro=1) group by imd.id_articulo;")

                'traspaso de salida
                dataTraspasoSalida = cnx.DataTable("select imd.id_articulo,ifnull(sum(imd.cantidad),0)  as cantidad " & _
                                          "from inventariomovimiento im " & _
                                          " inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) " & _
                                          " where im.id_sucursal = '" & id_area & "' " & _
                                          "and im.status = 1 and imd.status = 1 and im.id_tipomovimientoinventario =1 " & _
                                          "and date(im.fechaalta) =date('" & fechaInventario & "')" & _
                                          " and imd.id_articulo in (select id_articulo from articulo where status=1 and cobro=1) group by imd.id_articulo;")

                'merma
                dataMerma = cnx.DataTable("select imd.id_articulo,ifnull(sum(imd.cantidad),0) as cantidad  " & _
                                 " from inventariomovimiento im " & _
                                 "inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) " & _
                                 "where im.id_sucursal = '" & id_area & "' " & _
                                 "and im.status = 1 and imd.status = 1 and im.id_tipomovimientoinventario =10 " & _
                                 "and date(im.fechaalta) = date('" & fechaInventario & "') " & _
                                 "and imd.id_articulo in (select id_articulo from articulo where status=1 and cobro=1) group by imd.id_articulo;")

                'produccion aumento
                dataProduccionAumenta = cnx.DataTable("select imd.id_articulo,ifnull(sum(imd.cantidad),0)  as cantidad " & _
                                             " from inventariomovimiento im " & _
                                             "inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) " & _
                                             " where im.id_sucursal = '" & id_area & "' " & _
                                             "and im.status = 1 and imd.status = 1 " & _
                                             "and imd.produccion = 1 and im.id_tipomovimientoinventario =12 " & _
                                             " and date(im.fechaalta)=date('" & fechaInventario & "') and imd.id_articulo in (select id_articulo from articulo where status=1 and cobro=1) group by imd.id_articulo;")

                'produccion disminuye
                dataProduccionDisminuye = cnx.DataTable("select imd.id_articulo,ifnull(sum(imd.cantidad),0)  as cantidad " & _
                                               " from inventariomovimiento im " & _
                                               "inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) " & _
                                               " where im.id_sucursal = '" & id_area & "' " & _
                                               "and im.status = 1 and imd.status = 1 " & _
                                               "and imd.produccion = 0 and im.id_tipomovimientoinventario =12 " & _
                                               " and date(im.fechaalta)=date('" & fechaInventario & "') and imd.id_articulo in (select id_articulo from articulo where status=1 and cobro=1) group by imd.id_articulo;")
                ' The grid is bound before the fill loops because they locate rows and write cells
                ' through the grid, and the writes land in the bound dataInventario. The seven
                ' movement tables just loaded each hold one row per article for day D, restricted
                ' to articles with status=1 and cobro=1. Each is selected by a fixed movement type
                ' id, and the two production tables are split on imd.produccion 1 or 0. Cell names
                ' such as "Compras" must match the aliases in the main query.
                grid.DataSource = dataInventario


                'AGREGAR COMPRAS A INVENTARIO *********************************
                For Each dRcompras As DataRow In dataCompras.Rows

                    ' regresarPosicion searches the grid's id_articulo column for the id. A
                    ' negative result means the article is not in the report, for example because
                    ' it is absent from inventario or excluded by condicion, and its movement is
                    ' then ignored.
                    posicion = funciones.regresarPosicion(dRcompras("id_articulo"), "id_articulo", grid)

                    If posicion >= 0 Then

                        ' Replaces the 0.0 placeholder. Because each movement query groups by
                        ' article, a row is written at most once per column.
                        grid.Item("Compras", posicion).Value = dRcompras("cantidad")

                    End If
                Next
                'AGREGAR VENTAS A INVENTARIO *********************************
                For Each dRventas As DataRow In dataVentas.Rows

                    ' Same lookup for sales; an article with no sales keeps its 0.0.
                    posicion = funciones.regresarPosicion(dRventas("id_articulo"), "id_articulo", grid)

                    If posicion >= 0 Then

                        ' Sales are later subtracted from the balance, together with outgoing
                        ' transfers and waste.
                        grid.Item("Ventas", posicion).Value = dRventas("cantidad")

                    End If
                Next
                'AGREGAR TRASPASO ENTRADA A INVENTARIO *********************************
                For Each dRtraspasoentrada As DataRow In dataTraspasoEntrada.Rows

                    ' Same lookup for incoming transfers, which are added to the balance.
                    posicion = funciones.regresarPosicion(dRtraspasoentrada("id_articulo"), "id_articulo", grid)

                    If posicion >= 0 Then

                        grid.Item("TraspasoEntrada", posicion).Value = dRtraspasoentrada("cantidad")

                    End If
                Next
                'AGREGAR TRASPASO SALIDA A INVENTARIO *********************************
                For Each dRtraspasosalida As DataRow In dataTraspasoSalida.Rows

                    ' Same lookup for outgoing transfers, which are subtracted from the balance.
                    posicion = funciones.regresarPosicion(dRtraspasosalida("id_articulo"), "id_articulo", grid)

                    If posicion >= 0 Then

                        grid.Item("TraspasoSalida", posicion).Value = dRtraspasosalida("cantidad")

                    End If
                Next
                'AGREGAR MERMA A INVENTARIO *********************************
                For Each dRmerma As DataRow In dataMerma.Rows

                    ' Same lookup for waste (merma), which is subtracted from the balance.
                    posicion = funciones.regresarPosicion(dRmerma("id_articulo"), "id_articulo", grid)

                    If posicion >= 0 Then

                        grid.Item("Merma", posicion).Value = dRmerma("cantidad")

                    End If
                Next
                'AGREGAR PRODUCCION AUMENTA A INVENTARIO *********************************
                For Each dRproduccionaumenta As DataRow In dataProduccionAumenta.Rows

                    ' Production lines with imd.produccion = 1 are added to the balance.
                    posicion = funciones.regresarPosicion(dRproduccionaumenta("id_articulo"), "id_articulo", grid)

                    If posicion >= 0 Then

                        grid.Item("ProduccionAumenta", posicion).Value = dRproduccionaumenta("cantidad")

                    End If
                Next
                'AGREGAR PRODUCCION DISMINUYE A INVENTARIO *********************************
                For Each dRproducciondisminuye As DataRow In dataProduccionDisminuye.Rows

                    ' This is the last column filled, so once this loop ends each grid row holds
                    ' every input of the balance that follows. final = inicial + compras +
                    ' traspasoentrada - (ventas + traspasosalida + merma) + produccionaumenta -
                    ' producciondisminuye, and diferencia = fisico - final. Example: 10 + 5 + 2 -
                    ' (4 + 1 + 1) + 3 - 2 = 12 expected; a count of 11 gives diferencia -1, and
                    ' that value is appended to dataDiferenciasInv with fechaInventario.
                    posicion = funciones.regresarPosicion(dRproducciondisminuye("id_articulo"), "id_articulo", grid)

                    If posicion >= 0 Then

                        ' Production lines with imd.produccion = 0 are subtracted from the
                        ' balance.
                        grid.Item("ProduccionDisminuye", posicion).Value = dRproducciondisminuye("cantidad")

                    End If
                Next
                '*******************************************************************************************************
                'CALCULO DE FINAL
                For Each dr As DataGridViewRow In grid.Rows
                    'Operacion matematica
                    dr.Cells("final").Value = dr.Cells("inicial").Value + dr.Cells("compras").Value + dr.Cells("traspasoentrada").Value - (dr.Cells("ventas").Value + dr.Cells("traspasosalida").Value + dr.Cells("merma").Value) + dr.Cells("produccionaumenta").Value - dr.Cells("producciondisminuye").Value
                    'Calculo de Diferencia ***************************************************************************************************
                    dr.Cells("diferencia").Value = dr.Cells("fisico").Value - dr.Cells("final").Value
                    'Inserta registro en datatable para informe de diferencias
                    dataDiferenciasInv.Rows.Add(dr.Cells("id_articulo").Value, dr.Cells("diferencia").Value, fechaInventario)
                Next
            Else
                ' Without an opening fragment, the grid is unbound and no difference rows are
                ' appended.
                grid.DataSource = ""
            End If

        Catch ex As MySqlException
            ' MySqlException is tested before the general Exception, so database errors are caught
            ' here first. Both paths log the error and discard the partial report in the same way.
            cnx.Log(ex.Message, "ClassInventario", "ReporteInventarioDiferencias()")
            ' A failure can happen midway through the final loop, after some difference rows have
            ' already been appended; this call removes them.
            descartarReporte(grid, filasPrevias)
        Catch ex As Exception
            ' Any other error, such as a failed cell conversion during the balance, is handled
            ' like a database error.
            cnx.Log(ex.Message, "ClassInventario", "ReporteInventarioDiferencias()")
            descartarReporte(grid, filasPrevias)
        End Try
    End Sub

    ''' <summary>
    ''' Unbinds the grid and trims dataDiferenciasInv back to the row count it had before the report
    ''' started. Rows are removed from the end, so rows from earlier runs stay. Example: 40 rows
    ''' before the run, 15 appended before a failure, and it removes rows until 40 remain. When
    ''' filasPrevias is -1, only the grid is unbound.
    ''' </summary>
    Private Sub descartarReporte(ByVal grid As DataGridView, ByVal filasPrevias As Integer)
        grid.DataSource = Nothing
        If filasPrevias < 0 Then Return
        While dataDiferenciasInv.Rows.Count > filasPrevias
            dataDiferenciasInv.Rows.RemoveAt(dataDiferenciasInv.Rows.Count - 1)
        End While
    End Sub

    ''' <summary>
    ''' Returns True only when both conditions hold. The first is that the sucursal has an active
    ''' physical count that was sent today (enviado=1), and the sucursal has venta=0. The second is
    ''' that the configuracionesauditoria entry PARAR_OPERACION_PLANTA has valor=1. In that case it
    ''' shows the alert. Any exception is logged and returns False, so callers then proceed as if
    ''' operations were allowed.
    ''' </summary>
    Public Function pararOperaciones(ByVal formulario As String, ByVal idSucursal As Integer, Optional msj As String = "") As Boolean

        Dim pararOperacion As Boolean = False

        Try
            ' A message made only of spaces counts as no message, and the default text naming
            ' NombreSucursal is used instead.
            If Trim(msj).Length = 0 Then
                msj = "YA SE HA REALIZADO EL INVENTARIO FISICO " + vbCrLf +
                      "DEL ÁREA: " & NombreSucursal & vbCrLf &
                      "* NO SE PERMITEN MÁS MOVIMIENTOS DE INVENTARIO. " + vbCrLf +
                      "QUE TENGA UN EXCELENTE DÍA. "
            End If
            Dim sql As String
            sql = "select i.id_inventariofisico from inventariofisico i " +
                  "inner join sucursal s on (s.id_sucursal=i.id_sucursal) " +
                  "where i.id_sucursal='" & idSucursal & "' and i.status=1 " +
                  "and i.enviado=1 and date(i.fechaalta)=date(now()) " +
                  " and s.venta=0 limit 1;"
            ' devolverRegistro is used as a row-exists test. The configuration flag is read only
            ' when today's sent count exists.
            If cnx.devolverRegistro(formulario, sql) Then
                pararOperacion = cnx.devolverRegistro(formulario, "select valor from configuracionesauditoria " +
                                                      "where configuracion='PARAR_OPERACION_PLANTA' " +
                                                      "and valor=1;")
            Else
                ' Without a sent count today, operations continue whatever the configuration flag
                ' says.
                pararOperacion = False
            End If

            ' The alert is shown only when operations are stopped; callers get the Boolean either
            ' way.
            If pararOperacion Then
                ShowMessage.ShowMsg(msj, ShowMsgImage.Alert)
            End If

            Return pararOperacion

        Catch ex As Exception
            cnx.Log(ex.Message, formulario, "pararOperaciones()")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Allows an operation while the current time, formatted as hours and minutes, is not later
    ''' than the sucursal's active horafinturno. Example: with horafinturno 18:00, a call at 17:45
    ''' yields 1 and is allowed, while one at 18:01 yields 2 and is denied. When no active schedule
    ''' row exists, only IDPerfil 5 is let through. Every denial shows an alert, and any exception
    ''' is logged and returns False.
    ''' </summary>
    Public Function checarHoraOperacion(ByVal formulario As String, ByVal idSucursal As Integer, Optional msj As String = "") As Boolean
        Dim permiso As Boolean = False
        ' Ir holds the query result as text: "1", "2", or empty when no row matched.
        Dim Ir As String = ""

        Try

            ' The query does the time comparison itself: 1 means the shift end has not passed yet,
            ' and 2 means it has.
            Ir = cnx.DevolverCAMPO(formulario, "SELECT if(horafinturno >= date_format(now(),'%H:%i'),1,2)" + " as permiso FROM sucursalhorariooperacion where id_sucursal='" & idSucursal & "' and status=1;")
            Select Case Ir
                ' No active schedule row for the sucursal; whether the operation is allowed then
                ' depends only on the user's profile.
                Case ""
                    ' IDPerfil 5 may operate even when the sucursal has no schedule; the message
                    ' below is built only for the other profiles.
                    If IDPerfil = 5 Then
                        permiso = True
                    Else
                        permiso = False
                        If Trim(msj).Length = 0 Then
                            msj = "LO SENTIMOS, EL ÁREA: " & NombreSucursal & vbCrLf &
                                  "NO TIENE HORARIO DE OPERACIÓN. " + vbCrLf +
                                  vbCrLf +
                                  "CONTÁCTE A SISTEMAS POR FAVOR."
                        End If
                    End If
                Case "1"
                    permiso = True
                ' permiso keeps its initial False here, so only the message is prepared for the
                ' shift-ended case.
                Case "2"
                    If Trim(msj).Length = 0 Then
                        msj = "LO SENTIMOS, LA HORA DE OPERACIÓN " + vbCrLf +
                              "DEL ÁREA: " & NombreSucursal & vbCrLf &
                              "HA TERMINADO. "
                    End If
            End Select

            ' Any result other than "1" (or an empty result for IDPerfil 5) leaves permiso False
            ' and shows msj.
            If Not permiso Then
                ShowMessage.ShowMsg(msj, ShowMsgImage.Alert)
            End If
            Return permiso
        Catch ex As Exception
            ' Errors are logged under the caller's formulario name and deny the operation.
            cnx.Log(ex.Message, formulario, "checarHoraOperacion()")
            Return False
        End Try
    End Function
End Class
