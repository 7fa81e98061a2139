Imports MySql.Data.MySqlClient
Partial Public Class ClassInventario
    '/*/Variable de la conexión 
    '/*/Estatutos de la clase 

    Function DataArticuloConversionPorCompuesto(esProduccion As Boolean, Optional Consulta As String = "") As DataTable
        ' The table starts out empty, so when the query raises a MySqlException the caller gets an
        ' empty table rather than Nothing.
        Dim dataTable1 As New DataTable
        Try
            ' esProduccion picks the source: False lists conversion targets from
            ' articuloconversion with ESPRODCONV = 1, and True lists composite articles from
            ' compuestodetalle with ESPRODCONV = 2; both keep only active articles with an active
            ' inventory row at branch iID_SUCURSAL.
            If esProduccion = False Then
                ' Consulta is spliced raw between the WHERE conditions and GROUP BY, so it must be
                ' a further condition such as " AND a.NOMBRE LIKE '%x%'"; GROUP BY folds the
                ' inventory and conversion joins into one row per target article.
                dataTable1 = cnx.DataTable("SELECT ac.ID_ARTICULOCONVERTIR, a.NOMBRE
FROM articuloconversion ac
INNER JOIN articulo a ON a.ID_ARTICULO = ac.ID_ARTICULOCONVERTIR
INNER JOIN inventario i ON i.ID_ARTICULO = a.ID_ARTICULO
WHERE ac.STATUS = 1 AND a.STATUS = 1 AND ESPRODCONV = 1 AND i.ID_SUCURSAL = '" & iID_SUCURSAL & "' AND i.STATUS = 1
" & Consulta & "
GROUP BY ac.ID_ARTICULOCONVERTIR;")
            Else
                ' compuestodetalle holds one row per component, so DISTINCT and GROUP BY reduce
                ' the result to one row per composite article.
                dataTable1 = cnx.DataTable("SELECT DISTINCT ac.ID_ARTICULOCOMPUESTO, a.NOMBRE
FROM compuestodetalle ac
INNER JOIN articulo a ON a.ID_ARTICULO = ac.ID_ARTICULOCOMPUESTO
INNER JOIN inventario i ON i.ID_ARTICULO = a.ID_ARTICULO
WHERE ac.STATUS = 1 AND a.STATUS = 1 AND ESPRODCONV = 2 AND i.ID_SUCURSAL = '" & iID_SUCURSAL & "' AND i.STATUS = 1
" & Consulta & "
GROUP BY ac.ID_ARTICULOCOMPUESTO;")
            End If

            Return dataTable1
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "DataArticuloConversionPorCompuesto")
            Return dataTable1
        End Try
    End Function

    Function DataArticuloConversionPorCompuestoMateriaPrima(Optional Consulta As String = "") As DataTable
        Dim dataTable1 As New DataTable
        Try
            ' Reads the iID_ARTICULO field, which must already hold the conversion target, and
            ' returns each distinct active ID_ARTICULO paired with it in articuloconversion; the
            ' value is not quoted in the SQL, so it must be numeric, and Consulta is appended
            ' before GROUP BY like an extra WHERE condition.
            dataTable1 = cnx.DataTable("SELECT ac.ID_ARTICULO, a.NOMBRE
FROM articuloconversion ac
INNER JOIN articulo a ON a.ID_ARTICULO = ac.ID_ARTICULO
WHERE ac.ID_ARTICULOCONVERTIR = " & iID_ARTICULO & " AND ac.status = 1 AND a.status = 1
" & Consulta & "
GROUP BY ac.ID_ARTICULO;")

            Return dataTable1
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "DataArticuloConversionPorCompuesto")
            Return dataTable1
        End Try
    End Function

    Public Sub conversionTemporalVenta(id_area As Integer, id_articulo As Integer, cantidad As Decimal, rango As Decimal)
        Try
            ' Inserts one active temporalventa row tagged with the current branch, user and
            ' branch-user fields, TIPOARTICULO 1, and the server's now() as FECHAALTA.
            cnx.manipuladorDatos("insert into temporalventa set ID_SUCURSAL = " & IDSucursal & ",  id_area = " & id_area & ",  ID_USUARIO = " & IDUsuario & ", ID_ARTICULO = " & id_articulo & ",  CANTIDAD = " & cantidad & ", FECHAALTA = now(),  STATUS = 1, TIPOARTICULO=1 , RANGO = " & rango & ", ID_USUARIOSUCURSAL = " & IDUsuarioSucursal & ";", False)
        Catch ex As Exception
            cnx.Log(ex.Message, "classinventario", "conversionTemporalVenta")
            Throw
        End Try
    End Sub

    Public Sub MostrarArticulosCompuesto(GRID As DataGridView)
        Try

            GRID.DataSource = cnx.DataTable(" select c.id_articulo,a.nombre,  cantidad * " & dCANTIDADNECESARIA & " as cantidad, u.unidad , " &
                                           " (select existencia from inventario i where id_articulo=c.id_articulo and  i.status=1 and i.id_sucursal=" & iID_SUCURSAL & ") as cantidadinventario " &
                                            " /*if (existencia is null, 0,1) as existeinventario */ " &
                                           " from compuestodetalle c    " &
                                           " inner join  articulo a on (a.id_articulo = c.id_articulo) " &
                                           "  /*left join inventario i on (i.id_articulo = c.id_articulo) */ " &
                                           " left join unidad u on (u.id_unidad = a.id_unidad) " &
                                           " where c.id_articulocompuesto =" & iID_ARTICULO & " " &
                                            " /*and i.status=1 */ " &
                                              " /*and if(i.id_sucursal is null,1,i.id_sucursal) = 1*/ " &
                                            " and c.status=1;")

        Catch ex As MySqlException
            ' On a MySQL error the message is logged and shown to the user, and the grid keeps
            ' whatever DataSource it had before.
            cnx.Log(ex.Message, "ClassInventario", "MostrarArticulosCompuestos")
            MsgBox(ex.Message & " :MostrarArticulosCompuesto")
        End Try
    End Sub
    Public Function ComprobarArticulosCompuesto() As Boolean
        Dim resp As Boolean
        Try
            ' Runs two queries over the same filter: devolverRegistro decides the result, which is
            ' whether any active component row exists, and the count is stored in
            ' iCantidadArticulosProduccion as a side effect.
            resp = cnx.devolverRegistro("classinventario", "select * from compuestodetalle where id_articulocompuesto= " & iID_ARTICULO & " and status = 1; ")
            iCantidadArticulosProduccion = cnx.DevolverCAMPO("classinventario", " select count(*) as totalregistros from compuestodetalle where id_articulocompuesto= " & iID_ARTICULO & " and status=1;")
        Catch ex As MySqlException
            ' If either query fails the method returns False; when the first query is the one that
            ' fails, iCantidadArticulosProduccion keeps its previous value.
            cnx.Log(ex.Message, "ClassInventario", "ComprobarArticulosCompuesto")
            MsgBox(ex.Message & " :ComprobarArticulosCompuesto")
            Return False
        End Try
        Return resp
    End Function
    Public Function ExistenciaArticulosCompuesto() As Boolean
        ' Each row of the query below yields mayor = 1 when stock at iID_SUCURSAL covers cantidad
        ' * dCANTIDADNECESARIA and 0 otherwise, and a missing inventory row counts as zero stock;
        ' for example, cantidad 2 with dCANTIDADNECESARIA 3 against existencia 5 gives 6 > 5, so
        ' the row yields 0.
        Dim consulta As MySqlDataReader
        Try
            'esto se usara para saber si hay existencia por con base al componente que tenga menor existencia
            ' y por la cantidad a producir
            consulta = cnx.consulta("select  if(cantidad * " & dCANTIDADNECESARIA & " > ifnull(i.existencia,0),0,1)  as mayor from compuestodetalle c " & _
                                                                                                                      " inner join  articulo a on (a.id_articulo = c.id_articulo)  " & _
                                                                                                                       " left join inventario i on (i.id_articulo = c.id_articulo and i.id_sucursal=" & iID_SUCURSAL & ") " & _
                                                                                                                       " where c.id_articulocompuesto =" & iID_ARTICULO & ";")

            ' Stops at the first component whose mayor is 0 and closes the reader and the
            ' connection before returning False; the query returns a single field, so the inner
            ' loop checks column 0 once per row.
            While (consulta.Read)
                Dim ind As Integer = 0
                For ind = 0 To consulta.FieldCount - 1
                    If consulta.GetValue(0) = 0 Then
                        consulta.Close()
                        cnx.Desconectar()
                        Return False
                    End If
                Next
            End While
        Catch ex As MySqlException
            ' A MySQL error is logged and shown, and the method reports False as if stock were
            ' short.
            cnx.Log(ex.Message, "ClassInventario", "ExistenciaArticulosCompuesto")
            MsgBox(ex.Message & "  :ExistenciaArticulosCompuesto ")
            Return False
        End Try
        'hace una consulta que mande la existencia que hay por cada componentes de acuerdo a sus existencias
        consulta.Close()
        cnx.Desconectar()
        Return True
    End Function
    Public Sub MuestraAltaInventario(DataGrid As DataGridView)
        Try
            ' Binds every inventory row of branch iID_SUCURSAL, active or not, with status shown
            ' as the text 'activo' or 'inactivo'; the inner join to tiposalida drops inventory
            ' rows whose id_tiposalida has no match, and errors are only logged with no message
            ' shown.
            DataGrid.DataSource = cnx.DataTable(" select i.recordar,i.id_inventario as id, i.id_articulo, a.nombre as nombre, " & _
                                            " reorden, minimo, maximo, " & _
                                            "  i.id_tiposalida as id_tiposalida ,t.tipo as tiposalida, if(i.status=1,'activo','inactivo') as status/*, " & _
                                            "   if(a.compuesto=0,'no','si') as compuesto*/" & _
                                            " from  " & _
                                            " inventario i" & _
                                            " inner join articulo a on (a.id_articulo = i.id_articulo) " & _
                                            " inner join tiposalida t on (i.id_tiposalida = t.id_tiposalida) " & _
                                             "  where i.id_sucursal= " & iID_SUCURSAL & "" & _
                                             "  order by a.nombre ;")
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassInventario", "MuestraAltaInventario")
        End Try
    End Sub
    Public Sub DatosArticuloInventario()
        Dim DataReader As MySqlDataReader
        ' Loads the inventory record for iID_ARTICULO at iID_SUCURSAL into the class fields; when
        ' no row matches, none of the fields change.
        DataReader = cnx.consulta("select i.id_articulo, a.nombre, i.id_tiposalida, i.reorden, i.minimo, i.maximo,i.status,i.recordar,i.compra,i.venta" & _
                                   " from " & _
                                   " inventario i inner join articulo a on (i.id_articulo = a.id_articulo)" & _
                                   " where i.id_articulo = '" & iID_ARTICULO & "' and i.id_sucursal=" & iID_SUCURSAL & ";")
        If DataReader.HasRows Then
            ' Only the first matching row is read.
            DataReader.Read()
            ' Each column is copied only when it is not NULL, so a NULL leaves the field's
            ' previous value in place; compra and venta below are the exception and fall back to
            ' 0.
            If DataReader.GetValue(0) Is DBNull.Value = False Then
                iID_ARTICULO = DataReader.GetValue(0)
            End If
            If DataReader.GetValue(1) Is DBNull.Value = False Then
                sNombreArticulo = DataReader.GetValue(1)
            End If
            If DataReader.GetValue(2) Is DBNull.Value = False Then
                iID_TIPOSALIDA = DataReader.GetValue(2)
            End If
            If DataReader.GetValue(3) Is DBNull.Value = False Then
                dREORDEN = DataReader.GetValue(3)
            End If
            If DataReader.GetValue(4) Is DBNull.Value = False Then
                dMINIMO = DataReader.GetValue(4)
            End If
            If DataReader.GetValue(5) Is DBNull.Value = False Then
                dMAXIMO = DataReader.GetValue(5)
            End If
            If DataReader.GetValue(6) Is DBNull.Value = False Then
                ' status and recordar are normalised, with 1 mapping to 1 or True and any other
                ' non-NULL value to 0 or False.
                If DataReader.GetValue(6) = 1 Then
                    iSTATUS = 1
                Else
                    iSTATUS = 0
                End If
            End If
            If DataReader.GetValue(7) Is DBNull.Value = False Then
                If DataReader.GetValue(7) = 1 Then
                    bRECORDAR = True
                Else
                    bRECORDAR = False
                End If
            End If
            If DataReader.GetValue(8) Is DBNull.Value = False Then
                esDeCompra = DataReader.GetValue(8)
            Else
                esDeCompra = 0
            End If
            If DataReader.GetValue(9) Is DBNull.Value = False Then
                esDeVenta = DataReader.GetValue(9)
            Else
                esDeVenta = 0
            End If


        End If
        DataReader.Close()
        cnx.Desconectar()
    End Sub
    '/* Función que devuelve todos los articulo para generar 
    Function InventarioArticulo(Optional Conversion As Boolean = False, Optional Consulta As String = "") As DataTable
        Dim dataTable1 As New DataTable
        Try
            ' existencia is a literal 0 column, so callers get the column in the result shape but
            ' no stock figures; Consulta goes after the branch filter and before ORDER BY, so it
            ' must be a further condition such as " and a.status=1".
            dataTable1 = cnx.DataTable(" select i.id_articulo as num,nombre,clave, 0 existencia,u.unidad  " & _
                                               "  from  articulo a " & _
                                               " inner join  inventario i on  (a.id_articulo = i.id_articulo) " & _
                                               "      left join unidad u on (u.id_unidad = a.id_unidad)  " & _
                                               "     where  i.id_sucursal = " & iID_SUCURSAL & "  " & Consulta & " order by i.id_articulo   ;")

            Return dataTable1

        Catch ex As MySqlException

            cnx.Log(ex.Message, "ClassVenta", "DataInventario")

            Return dataTable1

        End Try
    End Function
    ''' <summary>
    ''' Builds a per-day pivot of articles for branch sucursal: for each day in the widened range
    ''' that has a sent (enviado=1), active physical inventory, it adds a column named after that
    ''' MySQL date, fills the article rows and calls ReporteInventarioDiferencias, whose rows in
    ''' dataDiferenciasInv (id_articulo, FECHA, cantidad) are then painted into grid.
    ''' </summary>
    Public Sub ConsultaInventarioNuevo(grid As DataGridView, grid2 As DataGridView, fechainicio As String, fechaFin As String, sucursal As Integer, Optional condicion As String = "")
        Dim tablaInvenConsulta As New DataTable("Inventarios")
        Dim fechaInicioMysql As String = ""

        ' contColumnas starts at 5, the index of the first date column after ID_ARTICULO, CLAVE,
        ' NOMBRE, COSTO and ID_TIPO.
        Dim contColumnas As Integer = 5
        Dim reader As MySqlDataReader
        Dim miBodega As Integer

        Dim suma As Double = 0
        Try

            miBodega = sucursal
            tablaInvenConsulta.Clear()
            ' dataDiferenciasInv is a shared field that ReporteInventarioDiferencias fills day by
            ' day, so it is emptied first to keep rows from an earlier call out of this grid.
            dataDiferenciasInv.Clear()

            ' If the start date is after the end date nothing is bound and the grid keeps its old
            ' data; both strings are parsed with Convert.ToDateTime under the current culture, and
            ' a parse failure is caught at the end and only logged.
            If Convert.ToDateTime(fechainicio) <= Convert.ToDateTime(fechaFin) Then
                Dim fechaini As Date = Convert.ToDateTime(fechainicio)
                Dim fechafin1 As Date = Convert.ToDateTime(fechaFin)
                ' The window is widened by one day on each side, so a request from the 10th to the
                ' 12th visits the 9th through the 13th.
                fechaini = DateAdd(DateInterval.Day, -1, fechaini)
                fechafin1 = fechafin1.AddDays(1)
                While fechaini <= fechafin1

                    ':::::::::::::: CONSULTAS PARA EL REPORTE DE INVENTARIOS

                    fechaInicioMysql = funciones.ConvertirFechaaMysql(Convert.ToString(fechaini))
                    '/*<-------------------------- Consulta todos los inventarios ---------------------------------------->

                    If cnx.devolverRegistro("ClassInventario-ConsultaInventarioNuevo()", "select id_inventariofisico from inventariofisico where enviado=1 and date(fechaalta)='" & fechaInicioMysql & "' and status=1 and id_sucursal='" & miBodega & "';") Then
                        ' The fixed columns are created on the first day that has an inventory;
                        ' the Contains checks keep later days from adding them twice.
                        If Not tablaInvenConsulta.Columns.Contains("ID_ARTICULO") Then tablaInvenConsulta.Columns.Add("ID_ARTICULO", Type.GetType("System.Int32"))
                        If Not tablaInvenConsulta.Columns.Contains("CLAVE") Then tablaInvenConsulta.Columns.Add("CLAVE", Type.GetType("System.String"))
                        If Not tablaInvenConsulta.Columns.Contains("NOMBRE") Then tablaInvenConsulta.Columns.Add("NOMBRE", Type.GetType("System.String"))
                        If Not tablaInvenConsulta.Columns.Contains("COSTO") Then tablaInvenConsulta.Columns.Add("COSTO", Type.GetType("System.Double"))
                        If Not tablaInvenConsulta.Columns.Contains("ID_TIPO") Then tablaInvenConsulta.Columns.Add("ID_TIPO", Type.GetType("System.Int32"))
                        ' ''ESTA TABLA SE USARA PARA CREAR LAS COLUMNAS POR CADA INVENTARIO FALTANTE
                        '/* Creamos la columna por cada inventario

                        If Not tablaInvenConsulta.Columns.Contains(fechaInicioMysql) Then tablaInvenConsulta.Columns.Add(fechaInicioMysql, Type.GetType("System.Double"))

                        '/* Creamos una consulta para saber todos los articulos
                        reader = cnx.consulta("select a.id_articulo, a.clave as codigo, a.nombre,a.costo, a.id_tipoinventario as id_tipo " &
 " from inventario i " &
 " inner join articulo a on (a.id_articulo = i.id_articulo) " &
 " where i.id_sucursal='" & miBodega & "' and i.status=1 and a.status=1 " & " " & condicion & "  order by a.clave asc;")

                        '/* Llenamos la tabla con todos los artículos

                        If reader.HasRows Then
                            ' Rows are reused by position: each qualifying day rewrites row index
                            ' with the article at the same ORDER BY clave position and sets that
                            ' day's column to 0. If day one returns 3 articles and day two returns
                            ' 4, the fourth row is new and its day-one cell stays empty (DBNull).
                            Dim index As Integer = 0
                            '/* Recorremos la lista de "TODOS" los articulos (inventario)
                            While reader.Read
                                '/* agrega un row, si es que ya no hay rows o si ya se llenó toda la tabla, 
                                '/* de manera que crea bucleando uno a uno  
                                If tablaInvenConsulta.Rows.Count <= index Then tablaInvenConsulta.Rows.Add()
                                ' ''/* Si la tabla ya existe y la columna para la fecha también, entonces solo la cambia de valor

                                tablaInvenConsulta.Rows(index)("ID_ARTICULO") = reader.GetValue(0)
                                tablaInvenConsulta.Rows(index)("CLAVE") = reader.GetValue(1)
                                tablaInvenConsulta.Rows(index)("NOMBRE") = reader.GetValue(2)
                                tablaInvenConsulta.Rows(index)("COSTO") = reader.GetValue(3)
                                tablaInvenConsulta.Rows(index)("ID_TIPO") = reader.GetValue(4)
                                ' Every article starts at 0 for this day; later only the cells of
                                ' articles that have a difference are overwritten through the
                                ' grid.
                                tablaInvenConsulta.Rows(index)(fechaInicioMysql) = 0

                                index += 1
                            End While
                        End If
                        reader.Close()
                        cnx.Desconectar()

                        ''/* Agregamos las diferencias que hay en los inventarios de los diferentes días
                        ReporteInventarioDiferencias(grid2, fechaInicioMysql, sucursal, condicion)
                    End If
                    ' The loop advances whether or not the day had an inventory.
                    fechaini = fechaini.AddDays(1)
                End While
                ' FALTANTES and COBRO are added once, after all date columns, so they are always
                ' the last two columns; they are added even when no day qualified.
                If Not tablaInvenConsulta.Columns.Contains("FALTANTES") Then tablaInvenConsulta.Columns.Add("FALTANTES", Type.GetType("System.Double"))
                If Not tablaInvenConsulta.Columns.Contains("COBRO") Then tablaInvenConsulta.Columns.Add("COBRO", Type.GetType("System.Double"))

                ' A TOTALES row is appended only when at least one article row exists; its other
                ' cells stay empty here.
                If tablaInvenConsulta.Rows.Count > 0 Then
                    tablaInvenConsulta.Rows.Add()
                    tablaInvenConsulta.Rows(tablaInvenConsulta.Rows.Count - 1)("NOMBRE") = "TOTALES"
                End If

                ' The binding must happen before the loop below, because the differences are
                ' written through grid cells, which updates the bound rows, and regresarPosicion
                ' looks the articles up in the grid's id_articulo column.
                grid.DataSource = tablaInvenConsulta


                For Each FILA As DataRow In dataDiferenciasInv.Rows
                    ' A negative position means the article is not in the grid, and its difference
                    ' is skipped; FILA("FECHA") must name one of the date columns created above.
                    Dim fI As Integer = funciones.regresarPosicion(FILA("id_articulo"), "id_articulo", grid)
                    If fI >= 0 Then
                        grid.Item(FILA("FECHA"), fI).Value = FILA("cantidad")
                        grid.Item(FILA("FECHA"), fI).Style.ForeColor = Color.Black
                        ' Colours encode the sign: 0 stays black on the default background, a
                        ' negative value such as -3 shows white on OrangeRed, and a positive value
                        ' shows white on Green.
                        If FILA("cantidad") <> 0 Then
                            grid.Item(FILA("FECHA"), fI).Style.ForeColor = Color.White
                        End If
                        If FILA("cantidad") < 0 Then
                            grid.Item(FILA("FECHA"), fI).Style.BackColor = Color.OrangeRed
                        End If
                        If FILA("cantidad") > 0 Then
                            grid.Item(FILA("FECHA"), fI).Style.BackColor = Color.Green
                        End If

                    End If
                Next

                With grid
                    If .RowCount > 0 Then
                        ' Hides ID_ARTICULO (0) and ID_TIPO (4) and freezes the first three
                        ' columns so CLAVE and NOMBRE stay visible while scrolling through the
                        ' dates; these indices depend on the fixed column order created above.
                        .Columns(0).Visible = False
                        .Columns(0).Frozen = True
                        .Columns(1).Frozen = True
                        .Columns(2).Frozen = True
                        .Columns(2).MinimumWidth = 250
                        .Columns(4).Visible = False

                        .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                        .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .DefaultCellStyle.WrapMode = DataGridViewTriState.True

                        ' COSTO and every column from index 5 to the last are right-aligned; with
                        ' two date columns Count is 9, so the loop covers 5 to 7 and the line
                        ' above covers 8.
                        .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                        .Columns(.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                        While contColumnas <= .Columns.Count - 2
                            .Columns(contColumnas).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                            contColumnas += 1
                        End While
                        '/* Quitar la consulta orden en el gridview
                        Dim mIndex As Integer = 0
                        ' Sorting is switched off on every column so that a header click cannot
                        ' reorder rows and move the TOTALES row from the bottom.
                        While mIndex <= .Columns.Count - 1
                            .Columns(mIndex).SortMode = DataGridViewColumnSortMode.NotSortable
                            mIndex += 1
                        End While
                    End If
                End With


            End If
        Catch ex As Exception
            ' Any exception is only logged; the grids keep whatever was bound to them before the
            ' failure.
            cnx.Log(ex.Message, "ClassInventario", "ConsultaInventarioNuevo()")
        End Try
    End Sub

End Class
