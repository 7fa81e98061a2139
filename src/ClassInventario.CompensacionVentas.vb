Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class ClassInventario


    ''' <summary>
    ''' Metodo que llena el grid con la compensacion diaria del inventario de cada articulo
    ''' (inventario fisico contra inventario teorico) mas las ventas del dia.
    ''' </summary>
    Public Sub inventarioCompensacion(ByVal grid As DataGridView, ByVal fechainicio As String, _
                                      ByVal fechaFin As String, ByVal sucursal As Integer, Optional ByVal condicion As String = "")
        Dim contador As Integer
        Dim fecha, consulta As String
        Dim sa As String

        sa = ""

        ' Columns 0 to 4 are id_articulo, codigo, nombre, costo and id_tipo from the final select,
        ' so the day columns start at index 5; the formatting loop below starts here.
        contador = 5

        Dim fechaI, fechaF As DateTime

        fecha = ""
        Dim totalinventario As Double = 0
        Dim consulta1 As String

        Try
            consulta = ""
            Dim sqlFechas As String = ""
            Dim tabla1 As New DataTable("TABLA1")
            Dim tablaVentas As New DataTable("TABLA2")
            Dim suma As Decimal = 0
            Dim cuenta As Integer
            Dim consultaIfnullInventario As String
            Dim con2 As String = ""
            Dim con1 As String = ""
            Dim con3 As String = ""
            Dim ultimaFechaFisico As String = ""

            ' Every branch filter below uses this copy, both in the per-day subqueries and in the
            ' outer select.
            Dim sucursalRecepcion As Integer = sucursal


            ' If the start date is after the end date, nothing runs and the grid keeps its
            ' previous content. An unparsable date throws and goes to the Catch block.
            If Convert.ToDateTime(fechainicio) <= Convert.ToDateTime(fechaFin) Then
                fechaI = Convert.ToDateTime(fechainicio)
                fechaF = Convert.ToDateTime(fechaFin)
                ' Each query returns a comma list of active movement type ids. con2 holds
                ' tipooperacion 1 (added to the theoretical stock), con1 holds non-sale
                ' tipooperacion 2 (subtracted), and con3 holds sale movements, which are merged
                ' later. con2 and con1 are spliced into IN (...) lists, so each needs at least one
                ' id for the day queries to parse.
                con2 = cnx.DevolverCAMPO("ClassInventario", "select group_concat(ID_TIPOMOVIMIENTOINVENTARIO) from tipomovimientoinventario where status=1 and tipooperacion=1;")
                con1 = cnx.DevolverCAMPO("ClassInventario", "select group_concat(ID_TIPOMOVIMIENTOINVENTARIO) from tipomovimientoinventario where status=1 and tipooperacion=2 and venta <> 1;")
                con3 = cnx.DevolverCAMPO("ClassInventario", "select group_concat(ID_TIPOMOVIMIENTOINVENTARIO) from tipomovimientoinventario where status=1 and tipooperacion=2 and venta = 1;")


                ' Walks each day from start to end inclusive. A day gets a column only when the
                ' branch has an active cash record with corte = 1 dated that day, so days without
                ' one are absent from the grid.
                While (fechaI <= fechaF)
                    ' This string serves as both the SQL date literal and the column alias, so
                    ' sales can only be merged into a column whose name equals their yyyy-MM-dd
                    ' date.
                    fecha = funciones.ConvertirFechaaMysql(Convert.ToString(fechaI))

                    If cnx.devolverRegistro("classInventario", "select id_caja from caja where corte =1 and id_sucursal='" & sucursalRecepcion & "'  and date(fechaalta)='" & fecha & "' and status=1") Then

                        ' The opening stock for the day is chosen in order: the previous day's
                        ' physical count, then an initial-inventory movement on the same day, then
                        ' the latest physical count before the day, and finally 0.
                        If cnx.devolverRegistro("classinventario", "select * from inventariofisico where date(fechaalta) = date(date_add('" & fecha & "', interval -1 day)) and id_sucursal='" & sucursalRecepcion & "' and status=1;") Then
                            ''partimos del primer inventario fisico.
                            consultaIfnullInventario = " ifnull((select if(sum(fisico) is null,0,truncate(sum(fisico),4)) from inventariofisico where id_articulo=a.id_articulo and  date(fechaalta)= date(date_add('" & fecha & "', interval -1 day)) and status=1 and id_sucursal='" & sucursalRecepcion & "' ),0) "
                            ' Sums the previous day's physical count per article, truncated to 4
                            ' decimals, with 0 when the article was not counted.
                            sa = consultaIfnullInventario

                        ElseIf cnx.devolverRegistro("classinventario", "select * from inventariomovimiento where date(fechaalta) = date('" & fecha & "') and  id_sucursal='" & sucursalRecepcion & "' and status=1  and id_tipomovimientoinventario=(select id_tipomovimientoinventario from tipomovimientoinventario where  inventarioinicial=1 and status=1 limit 0,1);") Then
                            ''si no hay inventario fisico buscar el inventario Inicial.
                            consultaIfnullInventario = " ifnull((select if(sum(imd.cantidad) is null,0,truncate(sum(imd.cantidad),4)) from inventariomovimiento im " &
                " inner join inventariomovimientodetalle imd on (im.id_inventariomovimiento = imd.id_inventariomovimiento and im.id_sucursal=imd.id_sucursal) " &
                " where date(im.fechaalta) = date('" & fecha & "') and im.id_sucursal='" & sucursalRecepcion & "' and im.status=1 and imd.status=1 " &
                " and im.id_tipomovimientoinventario=(select id_tipomovimientoinventario from tipomovimientoinventario where inventarioinicial=1 and status=1 limit 0,1) " &
                " and id_articulo=a.id_articulo),0) "
                            ' Uses the quantity of the first active initial-inventory movement
                            ' type registered on this same day as the base.
                            sa = consultaIfnullInventario
                        Else
                            ''si no hay inventario inicial desde cuando tengo inventario fisico?
                            ultimaFechaFisico = cnx.DevolverCAMPO("ClassInventario", "select max(date(fechaalta)) from inventariofisico where id_sucursal='" & sucursalRecepcion & "' and status=1 and date(fechaalta) < date('" & fecha & "');")
                            ' An empty result means the branch has no earlier physical count, so
                            ' the base falls back to the literal 0.
                            If Trim(ultimaFechaFisico).Length > 0 Then
                                ' Only the count taken on that latest date is used as the base.
                                ' Movements between that date and this day are not added.
                                consultaIfnullInventario = " ifnull((select if(sum(fisico) is null,0,truncate(sum(fisico),4)) from inventariofisico where id_articulo=a.id_articulo and  date(fechaalta)='" & ultimaFechaFisico & "' AND STATUS=1 AND ID_SUCURSAL='" & sucursalRecepcion & "' ),0) "
                                sa = consultaIfnullInventario
                            Else

                                sa = " 0 "

                            End If
                        End If
                        ' Appends one column per day, preceded by a comma, computed as physical
                        ' count minus (base + con2 entries + production output − con1 exits −
                        ' production input). Sales are not subtracted here. For example, with a
                        ' count of 8, base 10, entries 5 and exits 2, the value is 8 − 13 = −5
                        ' before sales are added.
                        consulta1 = sqlFechas & ", ifnull((select sum(fisico) from inventariofisico fi where fi.id_sucursal=i.id_sucursal and fi.status=1 and fi.id_articulo = a.id_articulo  and date(fi.fechaalta)='" & fecha & "' ),0) - (" & sa & "+ ((ifnull((select sum(imd.cantidad) from inventariomovimiento im " &
                                               " inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) " &
                                               " where im.status=1 and imd.status=1 and date(im.fechaalta)='" & fecha & "' and im.id_sucursal=i.id_sucursal and imd.id_articulo=a.id_articulo and im.ID_TIPOMOVIMIENTOINVENTARIO in (" & con2 & ")),0))" &
                                               " + (ifnull((select sum(imd.cantidad) from inventariomovimiento im " &
                                               " inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) " &
                                               " where im.status=1 and imd.status=1 and date(im.fechaalta)='" & fecha & "'  and im.ID_TIPOMOVIMIENTOINVENTARIO = (select id_tipomovimientoinventario from tipomovimientoinventario where produccion=1 and status=1 limit 1) " &
                                               " and imd.produccion=1 and im.id_sucursal=i.id_sucursal and imd.id_articulo=a.id_articulo),0)))" &
                                               " -((ifnull((select sum(imd.cantidad) from inventariomovimiento im " &
                                                 " inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal) " &
                                               " where im.status=1 and imd.status=1 and date(im.fechaalta)='" & fecha & "' and im.id_sucursal=i.id_sucursal and imd.id_articulo=i.id_articulo and im.ID_TIPOMOVIMIENTOINVENTARIO in (" & con1 & ")),0))" &
                                               " + (ifnull((select sum(imd.cantidad) from inventariomovimiento im " &
                                                 " inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal)" &
                                            " where im.status=1 and imd.status=1 and date(im.fechaalta)='" & fecha & "'  and im.ID_TIPOMOVIMIENTOINVENTARIO = (select id_tipomovimientoinventario from tipomovimientoinventario where produccion=1 and status=1 limit 1)" &
                                            " and imd.produccion=0 and im.id_sucursal=i.id_sucursal and imd.id_articulo=a.id_articulo),0))) ) " &
                                            "as '" & fecha & "' "
                        '' termina entrada_salidas compensadas

                        sqlFechas = consulta1


                    End If
                    ' The next day is checked whether or not this one produced a column.
                    fechaI = fechaI.AddDays(1)
                End While
                ' condicion is appended right after the status filters, so it must begin with
                ' "and". The grid column order here is what the fixed indexes 0 to 4 rely on.
                consulta = "select a.id_articulo, a.clave as codigo, a.nombre,a.costo, a.id_tipoinventario as id_tipo " & sqlFechas &
                    " from inventario i " &
                                      " inner join articulo a on (a.id_articulo = i.id_articulo) " &
                                      " where i.id_sucursal='" & sucursalRecepcion & "' and i.status=1 and a.status=1 " & condicion & " group by i.id_articulo order by a.clave asc;"

                ' Everything runs as a single query, so an article with no movements still gets a
                ' row with 0 or its count in every day column.
                tabla1 = cnx.DataTable(consulta)
                ' The grid is bound before sales are merged, so the merge below edits the bound
                ' table through the grid cells.
                grid.DataSource = tabla1
                '' Aqui vamos a Unir las salidas

                consulta = "select imd.id_articulo,sum(imd.cantidad) as cantidad,date_format(IMD.FECHAALTA,'%Y-%m-%d') as fecha,imd.id_sucursal from inventariomovimiento im" &
                                                " inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_inventariomovimientosucursal = im.id_sucursal)" &
                                           " where im.status=1 and imd.status=1 and date(im.fechaalta) BETWEEN '" & Convert.ToDateTime(fechainicio).ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & Convert.ToDateTime(fechaFin).ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' and im.id_sucursal='" & sucursalRecepcion & "' and find_in_set(im.ID_TIPOMOVIMIENTOINVENTARIO, '" & con3 & "') > 0 group by imd.id_articulo,DATE(IMD.FECHAALTA)"
                ' Sums sale movements (con3) per article and per detail date over the whole range.
                ' date_format yields yyyy-MM-dd for matching against the column names.
                tablaVentas = cnx.DataTable(consulta)

                '' Aqui unimos las ventas a las salidas compensadas

                For Each fila As DataRow In tablaVentas.Rows
                    ''obtenemos la posicion de los articulos de las ventas que se realizaron, ordenados por la de los inventarios.
                    cuenta = funciones.regresarPosicion(fila.Item("id_articulo"), "id_articulo", grid)

                    ' A sale is merged only when its article has a non-negative row index in the
                    ' grid and its date has a column. Sales on days without a closed cash record
                    ' are dropped.
                    If cuenta >= 0 AndAlso grid.Columns.Contains(CStr(fila.Item("fecha"))) Then
                        ' Adding the sale cancels its absence from the theoretical stock. In the
                        ' example above, sales of 4 turn −5 into −1: physical 8 against a
                        ' theoretical 9, one unit short.
                        grid.Item(grid.Columns(fila.Item("fecha")).Index, cuenta).value = CDec(grid.Item(grid.Columns(fila.Item("fecha")).Index, cuenta).value) + CDec(fila.Item("cantidad"))
                    End If
                Next

                ' This is only a second reference to the same grid. Setting it to Nothing at the
                ' end leaves the caller's grid bound.
                Dim myGrid As DataGridView
                myGrid = grid

                ''Inicio formato de Grid 
                If myGrid.RowCount > 0 Then

                    ' Hides the article id and freezes id, code and name, so they stay visible
                    ' while the day columns scroll.
                    myGrid.Columns(0).Visible = False
                    myGrid.Columns(0).Frozen = True
                    myGrid.Columns(1).Frozen = True
                    myGrid.Columns(2).Frozen = True
                    myGrid.Columns(2).MinimumWidth = 250

                    ' Hides id_tipo, leaving code, name and cost as the only visible fixed
                    ' columns.
                    myGrid.Columns(4).Visible = False

                    myGrid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                    myGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    myGrid.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    myGrid.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    myGrid.Columns(myGrid.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' Runs through the last column inclusive. Even indexes get LightBlue and odd
                    ' ones LightGoldenrodYellow, so the first day column (5) is yellow.
                    While contador <= myGrid.Columns.Count - 1

                        myGrid.Columns.Item(contador).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        If (contador Mod 2 = 0) Then
                            myGrid.Columns.Item(contador).DefaultCellStyle.BackColor = Color.LightBlue
                        Else
                            myGrid.Columns.Item(contador).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                        End If
                        contador = contador + 1
                    End While
                End If
                myGrid = Nothing
            End If
        Catch ex As Exception
            ' Errors are only logged, with no message to the user. When the failure comes after
            ' binding, the grid keeps the compensation without the sales merged.
            cnx.Desconectar()
            cnx.Log(ex.Message, "ClassInventario", "inventarioCompensacion()")
        End Try

    End Sub


End Class
