' Builds a one-day inventory report for one sucursal and binds it to a DataGridView, with one row
' per active article showing starting quantity, the day's movement totals, a computed final
' quantity, the physical count and their difference. The starting quantity comes from a fallback
' chain that picks one SQL fragment, which is spliced into the main article query; that query also
' seeds every movement column with 0.0. Seven grouped movement queries then run, and each total is
' written into the grid row found by article id. A last pass computes Final and diferencia from
' the cell values, so it must run after binding and after every movement loop. MySQL and other
' errors are logged through cnx.Log rather than raised.
Imports MySql.Data.MySqlClient
Imports System.Data
Partial Public Class ClassInventario

    Sub ReporteInventario(grid As DataGridView, fechaInventario As String, sucursal As Integer, Optional tipoInventario As String = "", Optional tipoArticulo As String = "")
        ' Holds the SQL fragment that yields the "inicial" column; every branch of the chain below
        ' assigns it a non-blank expression ending in a comma, because it is inserted between
        ' ARTICULO and the Compras column of the main select.
        Dim imd As String
        imd = ""
        Dim idArticulo As Integer
        ' Each movement DataTable is reassigned by its own query below and ends up as a two-column
        ' set, id_articulo and cantidad, grouped so each article appears at most once.
        Dim tabla, Compras, TranspasoEntrada, traspasoSalida, Ventas, Merma, ProduccionAumneta, ProduccionDisminuye As DataTable
        Dim fechaUltimoInventarioFisico As String
        fechaUltimoInventarioFisico = ""
        Dim fila As DataRow
        Dim posicion As Integer
        Dim fx As DataGridViewRow
        Dim tipoInv As String
        Dim tipoArt As String
        tipoInv = ""
        tipoArt = ""
        Try

            ' idArticulo holds the sucursal argument and is the value matched against id_sucursal
            ' in every query below, including the comparisons with 9.
            idArticulo = sucursal
            ' The date is concatenated into quoted SQL literals throughout, so Nothing becomes ""
            ' and quotes are escaped once here, before any query is built.
            fechaInventario = MySqlHelper.EscapeString(If(fechaInventario, ""))
            tabla = New DataTable("inventario")
            Compras = New DataTable("compras")
            Ventas = New DataTable("ventas")
            traspasoSalida = New DataTable("traspasosalida")
            TranspasoEntrada = New DataTable("traspasoentrada")
            Merma = New DataTable("merma")
            ProduccionAumneta = New DataTable("produccionaumenta")
            ProduccionDisminuye = New DataTable("producciondisminuye")


            tabla.Rows.Clear()
            If Not (tabla.Columns.Contains("ID_ARTICULO")) Then
                tabla.Columns.Add("ID_ARTICULO", Type.GetType("System.Int32"))
            End If
            If Not (tabla.Columns.Contains("CODIGO")) Then
                tabla.Columns.Add("CODIGO", Type.GetType("System.String"))
            End If
            If Not (tabla.Columns.Contains("NOMBRE")) Then
                tabla.Columns.Add("NOMBRE", Type.GetType("System.String"))
            End If
            If Not (tabla.Columns.Contains("INICIAL")) Then
                tabla.Columns.Add("COSTO", Type.GetType("System.Decimal"))
            End If
            If Not (tabla.Columns.Contains("COMPRAS")) Then
                tabla.Columns.Add("ID_TIPO", Type.GetType("System.Decimal"))
            End If

            If Not (tabla.Columns.Contains("TRASPASOENTRADA")) Then
                tabla.Columns.Add("TRASPASOENTRADA", Type.GetType("System.Decimal"))
            End If
            If Not (tabla.Columns.Contains("VENTAS")) Then
                tabla.Columns.Add("VENTAS", Type.GetType("System.Decimal"))
            End If
            If Not (tabla.Columns.Contains("TRASPASOSALIDA")) Then
                tabla.Columns.Add("TRASPASOSALIDA", Type.GetType("System.Decimal"))
            End If
            If Not (tabla.Columns.Contains("MERMA")) Then
                tabla.Columns.Add("MERMA", Type.GetType("System.Decimal"))
            End If
            If Not (tabla.Columns.Contains("PRODUCCIONAUMENTA")) Then
                tabla.Columns.Add("PRODUCCIONAUMENTA", Type.GetType("System.Decimal"))
            End If
            If Not (tabla.Columns.Contains("PRODUCCIONDISMINUYE")) Then
                tabla.Columns.Add("PRODUCCIONDISMINUYE", Type.GetType("System.Decimal"))
            End If

            Compras.Rows.Clear()
            Ventas.Rows.Clear()
            traspasoSalida.Rows.Clear()
            TranspasoEntrada.Rows.Clear()
            Merma.Rows.Clear()
            ProduccionAumneta.Rows.Clear()
            ProduccionDisminuye.Rows.Clear()



            ' A blank or whitespace-only filter adds nothing, so every article type is listed;
            ' otherwise the escaped value is appended to the main query's where clause as an extra
            ' "and" condition on the articulo alias a.
            If Trim(tipoInventario).Length > 0 Then
                tipoInv = " and a.id_tipoinventario = '" & MySqlHelper.EscapeString(tipoInventario) & "' "
            Else
                tipoInv = ""
            End If
            If Trim(tipoArticulo).Length > 0 Then
                tipoArt = " and a.id_tipoarticulo = '" & MySqlHelper.EscapeString(tipoArticulo) & "' "
            Else
                tipoArt = ""
            End If



            ' First choice for the starting quantity is a physical count dated the day before the
            ' report for this sucursal. For example, with a report date of the 10th, only counts
            ' with date(fechaalta) on the 9th qualify.
            If cnx.devolverRegistro("classinventario", "select * from inventariofisico where date(fechaalta) = date(date_add('" & fechaInventario & "', interval -1 day)) and id_sucursal='" & idArticulo & "' and status=1;") Then
                ' For sucursal 9 the count is summed from captura, elsewhere from fisico; sums are
                ' truncated to four decimals (2.123456 becomes 2.1234) and a missing count becomes
                ' 0.
                If idArticulo = 9 Then
                    imd = " @inicial := ifnull((select if(sum(captura) is null,0,truncate(sum(captura),4)) from inventariofisico where id_articulo=a.id_articulo and  date(fechaalta)= date(date_add('" & fechaInventario & "', interval -1 day)) and status=1 and id_sucursal='" & idArticulo & "' ),0) as inicial, "
                Else
                    imd = " @inicial := ifnull((select if(sum(fisico) is null,0,truncate(sum(fisico),4)) from inventariofisico where id_articulo=a.id_articulo and  date(fechaalta)= date(date_add('" & fechaInventario & "', interval -1 day)) and status=1 and id_sucursal='" & idArticulo & "' ),0) as inicial, "

                End If

            Else
                ' Second choice: movements on the report date itself whose type is the first
                ' active one flagged inventarioinicial=1; the initial quantity is then the sum of
                ' those movements' detail quantities per article.
                If cnx.devolverRegistro("classinventario", "select * from inventariomovimiento where date(fechaalta) = date('" & fechaInventario & "') and  id_sucursal='" & idArticulo & "' and status=1  and id_tipomovimientoinventario=(select id_tipomovimientoinventario from tipomovimientoinventario where  inventarioinicial=1 and status=1 limit 0,1);") Then
                    imd = " @inicial := ifnull((select if(sum(imd.cantidad) is null,0,truncate(sum(imd.cantidad),4)) from inventariomovimiento im  inner join inventariomovimientodetalle imd on (im.id_inventariomovimiento = imd.id_inventariomovimiento and im.id_sucursal=imd.id_sucursal)  where date(im.fechaalta) = date('" & fechaInventario & "') and im.id_sucursal='" & idArticulo & "' and im.status=1 and imd.status=1  and im.id_tipomovimientoinventario=(select id_tipomovimientoinventario from tipomovimientoinventario where inventarioinicial=1 and status=1 limit 0,1)  and id_articulo=a.id_articulo),0) as inicial, "
                Else

                    ' Last choice: the latest physical-count date strictly earlier than the report
                    ' date for this sucursal; an empty result means no earlier count exists.
                    fechaUltimoInventarioFisico = cnx.DevolverCAMPO("ClassInventario", "select max(date(fechaalta)) from inventariofisico where id_sucursal='" & idArticulo & "' and status=1 and date(fechaalta) < date('" & fechaInventario & "');")
                    ' The count from that earlier date is summed with the same captura/fisico
                    ' split on sucursal 9; the outer if-is-null wrapper yields 0 when no row
                    ' matches.
                    If Trim(fechaUltimoInventarioFisico).Length > 0 Then
                        If idArticulo = 9 Then
                            imd = " @INICIAL := if((select if(sum(captura) is null,0,truncate(sum(captura),4))from inventariofisico where id_articulo=a.id_articulo and  date(fechaalta)='" & fechaUltimoInventarioFisico & "' AND STATUS=1 AND ID_SUCURSAL='" & idArticulo & "' ) is null,0,(select if(sum(captura) is null,0,truncate(sum(captura),4)) from inventariofisico where id_articulo=a.id_articulo and  date(fechaalta)= '" & fechaUltimoInventarioFisico & "' AND STATUS=1 AND ID_SUCURSAL='" & idArticulo & "' )) AS INICIAL, "

                        Else
                            imd = " @INICIAL := if((select if(sum(fisico) is null,0,truncate(sum(fisico),4)) from inventariofisico where id_articulo=a.id_articulo and  date(fechaalta)='" & fechaUltimoInventarioFisico & "' AND STATUS=1 AND ID_SUCURSAL='" & idArticulo & "' ) is null,0,(select if(sum(fisico) is null,0,truncate(sum(fisico),4)) from inventariofisico where id_articulo=a.id_articulo and  date(fechaalta)= '" & fechaUltimoInventarioFisico & "' AND STATUS=1 AND ID_SUCURSAL='" & idArticulo & "' )) AS INICIAL, "

                        End If

                    Else
                        ' With no prior count and no initial-inventory movement, every article
                        ' starts from zero.
                        imd = "@INICIAL := 0 as INICIAL, "
                    End If

                End If

            End If


            ' Every branch above sets imd to a non-blank fragment, so the report query runs
            ' whenever no exception was thrown earlier.
            If Not Trim(imd) = "" Then
                If (idArticulo = 9) Then
                    ' Lists every article that has an inventario row for this sucursal with both
                    ' statuses 1, plus the optional type filters, grouped by article and ordered
                    ' by clave. Movement columns start at 0.0 so articles without movements still
                    ' compute. The fisico column sums captura for counts whose fechaalta falls
                    ' from midnight of the report date through midnight of the next day.
                    tabla = cnx.DataTable("select a.ID_ARTICULO, a.clave as CODIGO, a.nombre as ARTICULO, " & imd & " @compras := 0.0 as Compras,  @traspasoentrada := 0.0 as TraspasoEntrada,  @ventas := 0.0 as Ventas,  @traspasosalida := 0.0 as TraspasoSalida,  @merma := 0.0 as Merma,  @produccionaumenta := 0.0 as ProduccionAumenta,  @producciondisminuye := 0.0 as ProduccionDisminuye,  @final := 0.0 as Final,  @fisico := (select ifnull(sum(captura),0)  from inventariofisico fi where fi.id_sucursal='" & idArticulo & "'  and fi.status=1 and fi.id_articulo = a.id_articulo  and fi.fechaalta between date('" & fechaInventario & "')  and date_add(date('" & fechaInventario & "'), interval 1 day)) as fisico,  @diferencia :=  0.0 as diferencia  from inventario i  inner join articulo a on (a.id_articulo = i.id_articulo)   left join familia f on (f.id_familia = a.id_familia)  where i.id_sucursal = '" & idArticulo & "' and i.status = 1 and a.status = 1 " & tipoInv & tipoArt & " group by i.id_articulo order by a.clave asc;")
                Else
                    ' Same query as the sucursal 9 case, except that the day's physical count is
                    ' summed from fisico instead of captura.
                    tabla = cnx.DataTable("select a.ID_ARTICULO, a.clave as CODIGO, a.nombre AS ARTICULO, " & imd & " @compras := 0.0 as Compras,  @traspasoentrada := 0.0 as TraspasoEntrada,  @ventas := 0.0 as Ventas,  @traspasosalida := 0.0 as TraspasoSalida,  @merma := 0.0 as Merma,  @produccionaumenta := 0.0 as ProduccionAumenta,  @producciondisminuye := 0.0 as ProduccionDisminuye,  @final := 0.0 as Final,  @fisico := (select ifnull(sum(fisico),0)  from inventariofisico fi where fi.id_sucursal='" & idArticulo & "'  and fi.status=1 and fi.id_articulo = a.id_articulo  and fi.fechaalta between date('" & fechaInventario & "')  and date_add(date('" & fechaInventario & "'), interval 1 day)) as fisico,  @diferencia :=  0.0 as diferencia  from inventario i  inner join articulo a on (a.id_articulo = i.id_articulo)   left join familia f on (f.id_familia = a.id_familia)  where i.id_sucursal = '" & idArticulo & "' and i.status = 1 and a.status = 1 " & tipoInv & tipoArt & " group by i.id_articulo order by a.clave asc;")

                End If

                ' Rows of movement types 16 and 18 on the report date are added together into one
                ' Compras total per article.
                Compras = cnx.DataTable("select imd.id_articulo,ifnull(sum(imd.cantidad),0) as cantidad from inventariomovimiento im inner join inventariomovimientodetalle imd on (im.id_inventariomovimiento = imd.ID_INVENTARIOMOVIMIENTO and im.id_sucursal = imd.ID_INVENTARIOMOVIMIENTOSUCURSAL) where im.id_sucursal = '" & idArticulo & "' and (im.id_tipomovimientoinventario = 16  or im.id_tipomovimientoinventario = 18) and date(im.fechaalta)=date('" & fechaInventario & "') and imd.status=1 and im.status=1 group by imd.id_articulo;")
                ' Each remaining query sums detail cantidad per article for one movement type on
                ' the report date, with header and detail both at status 1, joined on movement id
                ' and sucursal.
                Ventas = cnx.DataTable("select imd.id_articulo, ifnull(sum(imd.cantidad),0)  as cantidad from inventariomovimiento im  inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) where im.id_sucursal = '" & idArticulo & "' and im.status = 1 and imd.status = 1 and im.id_tipomovimientoinventario = 15 and date(im.fechaalta) = date('" & fechaInventario & "') group by imd.id_articulo;")

                TranspasoEntrada = cnx.DataTable("select imd.id_articulo,ifnull(sum(imd.cantidad),0)  as cantidad from inventariomovimiento im inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) where im.id_sucursal = '" & idArticulo & "' And im.status = 1 And imd.status = 1 And im.id_tipomovimientoinventario = 2 and date(im.fechaalta)=date('" & fechaInventario & "') group by imd.id_articulo;")
                traspasoSalida = cnx.DataTable("select imd.id_articulo,ifnull(sum(imd.cantidad),0)  as cantidad from inventariomovimiento im  inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal)  where im.id_sucursal = '" & idArticulo & "' and im.status = 1 and imd.status = 1 and im.id_tipomovimientoinventario =1 and date(im.fechaalta) =date('" & fechaInventario & "') group by imd.id_articulo;")

                Merma = cnx.DataTable("select imd.id_articulo,ifnull(sum(imd.cantidad),0) as cantidad   from inventariomovimiento im inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) where im.id_sucursal = '" & idArticulo & "' and im.status = 1 and imd.status = 1 and im.id_tipomovimientoinventario =10 and date(im.fechaalta) = date('" & fechaInventario & "') group by imd.id_articulo;")
                ' Type 12 feeds both production columns: details with produccion = 1 go to
                ' ProduccionAumenta, and those with produccion = 0 go to ProduccionDisminuye in
                ' the next query.
                ProduccionAumneta = cnx.DataTable("select imd.id_articulo,ifnull(sum(imd.cantidad),0)  as cantidad  from inventariomovimiento im inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal)  where im.id_sucursal = '" & idArticulo & "' and im.status = 1 and imd.status = 1 and imd.produccion = 1 and im.id_tipomovimientoinventario =12  and date(im.fechaalta)=date('" & fechaInventario & "') group by imd.id_articulo;")
                ProduccionDisminuye = cnx.DataTable("select imd.id_articulo,ifnull(sum(imd.cantidad),0)  as cantidad  from inventariomovimiento im inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal)  where im.id_sucursal = '" & idArticulo & "' and im.status = 1 and imd.status = 1 and imd.produccion = 0 and im.id_tipomovimientoinventario =12  and date(im.fechaalta)=date('" & fechaInventario & "') group by imd.id_articulo;")


                ' Binding must come before the loops below, because they locate and write cells
                ' through the grid rather than through tabla.
                grid.DataSource = tabla

                ' funciones.regresarPosicion returns the grid row index for the article id; a
                ' negative result skips the total, so movements for articles not listed in the
                ' report are dropped. Each loop overwrites the 0.0 placeholder in its own column.
                For Each fila In Compras.Rows
                    posicion = funciones.regresarPosicion(fila("id_articulo"), "id_articulo", grid)
                    If posicion >= 0 Then
                        grid.Item("Compras", posicion).Value = fila("cantidad")

                    End If

                Next
                For Each fila In Ventas.Rows
                    posicion = funciones.regresarPosicion(fila("id_articulo"), "id_articulo", grid)
                    If posicion >= 0 Then
                        grid.Item("Ventas", posicion).Value = fila("cantidad")
                    End If

                Next

                For Each fila In TranspasoEntrada.Rows
                    posicion = funciones.regresarPosicion(fila("id_articulo"), "id_articulo", grid)
                    If posicion >= 0 Then
                        grid.Item("TraspasoEntrada", posicion).Value = fila("cantidad")
                    End If
                Next

                For Each fila In traspasoSalida.Rows
                    posicion = funciones.regresarPosicion(fila("id_articulo"), "id_articulo", grid)
                    If posicion >= 0 Then
                        grid.Item("TraspasoSalida", posicion).Value = fila("cantidad")
                    End If
                Next

                For Each fila In Merma.Rows
                    posicion = funciones.regresarPosicion(fila("id_articulo"), "id_articulo", grid)
                    If posicion >= 0 Then
                        grid.Item("Merma", posicion).Value = fila("cantidad")
                    End If
                Next
                For Each fila In ProduccionAumneta.Rows
                    posicion = funciones.regresarPosicion(fila("id_articulo"), "id_articulo", grid)
                    If posicion >= 0 Then
                        grid.Item("ProduccionAumenta", posicion).Value = fila("cantidad")
                    End If
                Next

                For Each fila In ProduccionDisminuye.Rows
                    posicion = funciones.regresarPosicion(fila("id_articulo"), "id_articulo", grid)
                    If posicion >= 0 Then
                        grid.Item("ProduccionDisminuye", posicion).Value = fila("cantidad")
                    End If
                Next

                ' Runs after all seven loops so that every movement cell holds its final value;
                ' the cell Values are Objects, so the arithmetic below depends on late binding.
                For Each fx In grid.Rows
                    ' Final = (inicial + compras + traspasoentrada) - (ventas + traspasosalida +
                    ' merma) + produccionaumenta - producciondisminuye; e.g. 10, 5, 2 in, 4, 1, 1
                    ' out, +3, -2 gives 17 - 6 + 3 - 2 = 12.
                    fx.Cells("final").Value = (fx.Cells("inicial").Value + fx.Cells("compras").Value + fx.Cells("traspasoentrada").Value) - (fx.Cells("ventas").Value + fx.Cells("traspasosalida").Value + fx.Cells("merma").Value) + fx.Cells("produccionaumenta").Value - fx.Cells("producciondisminuye").Value
                    ' A negative diferencia means the physical count is below the computed stock;
                    ' with fisico 11 and Final 12 the result is -1.
                    fx.Cells("diferencia").Value = fx.Cells("fisico").Value - fx.Cells("final").Value
                Next

            Else
                grid.DataSource = Nothing
            End If

        Catch ex As MySqlException
            ' Both handlers only log the message, so the grid keeps whatever was bound or written
            ' before the failure and the caller gets no exception.
            cnx.Log(ex.Message, "ClassInventario", "ReporteInventario()")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassInventario", "ReporteInventario()")

        End Try

    End Sub


End Class
