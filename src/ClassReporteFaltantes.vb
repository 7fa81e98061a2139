Public Class ClassReporteFaltantes
    'clase para la consulta del reporte de Productos Faltantes 
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Fills the grid with positive shortages, then adds rows for selected branches with no
    ''' shortages, then a gray totals row. Errors are logged rather than raised, so a failure midway
    ''' leaves the grid partly filled.
    ''' </summary>
    Public Sub consultaFaltas(ByVal sucursal As Integer, ByVal funcionID As Integer, ByVal centroCostos As String, ByVal area As String, ByVal grid As DataGridView)
        Try
            Dim fechaFiltro As String = ""
            Dim fechaFiltroDocs As String = ""
            Dim fInicio As String = ""
            Dim areaComboValor As Integer = Val(area)
            Dim fFin As String = ""

            ' The picker text is converted to MySQL date format first. When
            ' Pertenece_A_Dia_Anterior is set, one day is subtracted, so a picker date of the 10th
            ' queries records of the 9th.
            fechaFiltro = funciones.ConvertirFechaaMysql(FormReporteProductosFaltantes.dtpFechaActual.Text)
            If FormReporteProductosFaltantes.Pertenece_A_Dia_Anterior Then
                fechaFiltro = funciones.RestarFechas(fechaFiltro, 1, "-")
            End If

            Dim rec As New DataTable
            Dim consultaACombos As New DataTable
            Dim reader As MySql.Data.MySqlClient.MySqlDataReader
            Dim filasRec As Integer = 0
            Dim filasACombos As Integer = 0

            Dim consulta As String = ""
            Dim tmpRecetas As String = ""
            Dim tmpCosto As String = ""

            ' The faltante column picks the first of: the recorded quantity; the same-day
            ' daily-report quantity when the recorded one is 0; or that date's physical inventory
            ' when there is no recorded quantity. If that value is above the article minimum, the
            ' shortage is 0. Otherwise it is the recorded quantity, or 0 when that is null.
            ' Example: recorded 0, daily 5, minimo 3 gives 0; recorded 2, minimo 3 gives 2.
            consulta = "
                select 
                    s.nombre,
                    if(if(if(d.cantidad=0,ifnull(DFFiltro.Cantidad, 0),d.cantidad) is not null,if(d.cantidad=0,ifnull(DFFiltro.Cantidad, 0),d.cantidad), 
                    (select inventariofisico 
                      from sucursalreporteinventario irec 
                      where irec.id_Sucursal = '" & sucursal & "'
                      and irec.id_Articulo = a.id_Articulo and irec.FechaAlta = '" & fechaFiltro & "' order by irec.FechaAlta desc limit 1))> a.minimo,0,
                    ifnull(d.cantidad,0)) as faltante, a.nombre as articulo, a.id_Articulo,
                    (select if((d.cantidad=0) is null,0, d.cantidad) from sucursalreportedaily irec where irec.id_Sucursal = '" & sucursal & "' and irec.id_Articulo = a.id_Articulo and irec.FechaAlta = '" & fechaFiltro & "') as faltanteFiltro,
                    ifnull((select concat('[',group_concat(distinct concat(marca.nombre,if(infoadic.descripcion is not null,concat(' ',infoadic.descripcion),'')) separator ', '),']') 
                    from sucursalreportedaily drec inner join receta r on (r.id_articulo=drec.id_articulo)
                    inner join marca on (drec.id_marca=marca.id_marca)
                    left join infoadic on (drec.id_infoadic=infoadic.id_infoadic)
                    where drec.id_Sucursal = '" & sucursal & "' and drec.status=1
                    #and drec.fechaalta = '" & fechaFiltro & "' 
                    and r.id_recetaarticulo = a.id_Articulo group by drec.idfaltante),'')ProductosRecetas,   
                    (select costo from articulo where id_articulo=a.id_articulo) as costo                    
                from sucursalreporteinventario d 
                inner join sucursal s on (d.id_sucursal = s.id_sucursal) 
                inner join articulo a on (d.id_Articulo = a.id_Articulo)    
                left join (SELECT * FROM (SELECT *
                                  FROM sucursalreportedaily
                                  WHERE FechaAlta='" & fechaFiltro & "' AND id_Sucursal='" & sucursal & "'
                                  #AND ideliminacion = 1
                                )DFFiltroI)DFFiltro 
                    on (DFFiltro.id_Sucursal = s.id_sucursal AND DFFiltro.id_Articulo = a.id_Articulo)   
                where d.id_Sucursal = '" & sucursal & "' "

            ' Every area branch below appends this date condition, so results are limited to the
            ' chosen day.
            tmpRecetas = " and d.FechaAlta = '" & fechaFiltro & "' "
            Dim tmpCostoCentro As String = ""
            If FormReporteProductosFaltantes.cboCentroCostos.SelectedValue = "oficinas" Then
                tmpCostoCentro = "Select if(nomina.cantidad is null,0,sum(day(nomina.fechafin) * nomina.cantidad)) From articulonominamovimiento nomina 
inner join articulonomina on (articulonomina.id_articulo = nomina.id_articulo and articulonomina.periodicidad = 31) Where nomina.status = 1 And nomina.fechafin >= CurDate()
      And nomina.fechainicio <= CurDate()  And nomina.centrocostos = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(centroCostos) & "' And articulonomina.id_articulo = a.id_articulo group by nomina.id_articulo"
            Else
                tmpCostoCentro = " and a.centrocostos"
                If centroCostos = "" Then
                    tmpCostoCentro = tmpCostoCentro & " is null"
                Else
                    tmpCostoCentro = tmpCostoCentro & "='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(centroCostos) & "'"
                End If
            End If

            ' A combo value of 0 means the filter comes from the combo's text via obtenerValor, or
            ' from the centroCostos parameter when that text is empty. With both empty, no
            ' cost-centre filter is added. LIKE with surrounding % matches any cost centre
            ' containing the text.
            If FormReporteProductosFaltantes.cboCentroCostos.SelectedValue = 0 Then
                'SI TIENE VALOR EL CBOCENTROCOSTOS
                If Not FormReporteProductosFaltantes.obtenerValor(FormReporteProductosFaltantes.cboCentroCostos) = "" Then
                    tmpRecetas = tmpRecetas & " and a.centrocostos like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(FormReporteProductosFaltantes.obtenerValor(FormReporteProductosFaltantes.cboCentroCostos))) & "%'" & " "
                Else
                    'SI NO TIENE REVISAMOS SI LA VARIABLE CENTROCOSTOS TIENE ALGUN VALOR
                    If Not centroCostos = "" Then
                        tmpRecetas = tmpRecetas & " and a.centrocostos like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(centroCostos) & "%'" & " "
                    End If
                End If
            Else
                tmpRecetas = tmpRecetas & " and a.centrocostos like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(FormReporteProductosFaltantes.obtenerValor(FormReporteProductosFaltantes.cboCentroCostos))) & "%'" & " "
            End If

            ' Values 1, 2 and 3 restrict the article type. Any other value adds neither the type
            ' filter nor the date and cost-centre conditions held in tmpRecetas.
            If areaComboValor = 1 Then
                'AREA PARA PRODUCTOS DE OFICINA
                consulta = consulta & " and a.tipoarticulo=1" & tmpRecetas
                ' For office articles the cost is the sum of day(fechafin) × cantidad over payroll
                ' movements active today for the cost centre with periodicidad 31. Example:
                ' fechafin on the 30th and cantidad 2 give 60.
                tmpCosto = "Select if(nomina.cantidad is null,0,sum(day(nomina.fechafin) * nomina.cantidad)) From articulonominamovimiento nomina 
inner join articulonomina on (articulonomina.id_articulo = nomina.id_articulo and articulonomina.periodicidad = 31) Where nomina.status = 1 And nomina.fechafin >= CurDate()
      And nomina.fechainicio <= CurDate()  And nomina.centrocostos = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(centroCostos) & "' And articulonomina.id_articulo = '{0}' group by nomina.id_articulo"
            Else
                If areaComboValor = 2 Then
                    'AREA PARA LOS PRODUCTOS QUE SE SOLICITAN POR LA OTRAS AREAS
                    consulta = consulta & " and a.tipoarticulo=2" & tmpRecetas
                    ' For articles requested by other areas, the cost is the article's own cost,
                    ' or, when that is null, the cost on the most recent purchase order line of at
                    ' least 0.01.
                    tmpCosto = "select ifnull(a.Costo, (Select o.Costo from compraordendetalle o 
                          inner join faltante f on (f.id_faltante = o.id_faltante)
                          inner join articulo co on (f.id_articulo = co.id_articulo)
                          inner join compraorden co1 on (co1.id_compraorden = o.id_compraorden and co1.id_sucursal = o.id_sucursal)
                          inner join proveedor p on (p.id_proveedor = co1.id_proveedor)
                          Where o.costo >= 0.01 and f.id_Articulo = a.id_articulo
                          order by co1.fechacreada desc Limit 1)) as costounitario
                      from articulo a where a.id_articulo = '{0}';"
                Else
                    If areaComboValor = 3 Then
                        'AREA PARA PRODUCTOS SOLICITADOS POR COCINA
                        consulta = consulta & " " & "and a.tipoarticulo=3  " & tmpRecetas
                    Else
                        consulta = consulta & ""
                    End If
                End If
            End If

            ' One row per article, largest faltanteFiltro first, then by article name.
            consulta = consulta & " group by a.id_Articulo order by faltanteFiltro desc,a.nombre ;"

            reader = cnx.consulta(consulta)
            grid.Rows.Clear()
            Dim tmpNombreArticulo As String = ""
            If reader.HasRows Then
                Do While reader.Read
                    '''Solo pintar los productos que si se minimizaron
                    If reader.GetValue(1) > 0 Then
                        tmpNombreArticulo = Convert.ToString(reader.GetValue(2))

                        'SI ESTA SELECCIONADO EL ESQUEMA DE RECETAS, AL ARTICULO SE LE ENVIA EL APENDICE DE LAS RECETAS
                        If FormReporteProductosFaltantes.chEsquemaRecetas.Checked Then
                            tmpNombreArticulo += ObtenerRecetasArticulo(sucursal, Convert.ToString(reader.GetValue(2)), fechaFiltro)
                        End If

                        grid.Rows.Add(reader.GetValue(0), reader.GetValue(1), tmpNombreArticulo, "", reader.GetValue(6), cnx.DLookup(String.Format(tmpCosto, reader.GetValue(3)), "0"))
                    End If
                Loop

                'SIEMPRE MOSTRAR TODAS LAS SUCURSALES EN EL REPORTE

                '###Verificar las sucursales que no entraron
                For Each item As DataGridViewRow In FormActualizarCantidades.DataGridSucursales.Rows
                    If Integer.Parse(item.Cells("CSelect").Value) = 1 Then
                        'validar que no exista en el grid
                        Dim sucursalgrid As String = Convert.ToString(item.Cells("CSucursal").Value)
                        Dim NoEsta As Boolean = True
                        For Each itemg As DataGridViewRow In grid.Rows
                            If sucursalgrid = Convert.ToString(itemg.Cells("S").Value) Then
                                'existe, no hacemos nada
                                NoEsta = False
                            End If
                        Next

                        If NoEsta = True Then
                            'Si cumple, lo agregamos a nuestro reporte
                            grid.Rows.Add(sucursalgrid)
                        End If
                    End If
                Next
            End If
            ' The reader is closed and the connection released before the grid is formatted.
            reader.Close()
            cnx.Desconectar()
            If Not rec Is Nothing Then
                rec.Clear()
                rec.Dispose()
            End If

            ' Checked before the totals row is added; afterwards the grid always holds at least
            ' that row.
            If grid.Rows.Count = 0 Then
                ShowMessage.ShowMsg("No hay información para mostrar", ShowMsgImage.Alert)
            End If

            'CREAR FILA DE TOTALES 
            'Creamos una nueva fila
            grid.Rows.Add()
            'obtenemos el número de filas
            Dim numFilaTotales As Integer = grid.Rows.Count - 1
            'fusionamos las celdas para la fila creada Para el número
            Dim totalCeldasTotales As Integer = grid.Columns.Count - 1
            ' All columns except the last are blanked and grayed; with 10 columns that is cells 0
            ' to 8.
            For num As Integer = 0 To totalCeldasTotales - 1
                grid.Rows(numFilaTotales).Cells(num).Value = " "
                grid.Rows(numFilaTotales).Cells(num).Style.BackColor = Color.Gray
            Next
            'fusionamos las celdas para la fila creada
            Dim celdaFila As Integer = 0
            grid.Rows(numFilaTotales).Cells(celdaFila).Value = "T O T A L E S"
            grid.Rows(numFilaTotales).Cells(celdaFila).Style.BackColor = Color.Gray
            grid.Rows(numFilaTotales).Cells(celdaFila).Style.ForeColor = Color.Black
            'recorremos el número de columnas que tenga el datagridview menos las columnas que no quiera sumar,
            'estas columnas se sumaran en un For independiente del siguiente
            For numCeroTotales As Integer = 7 To grid.Columns.Count - 1 - 2 'Se le restan las 7 columnas de totales, y se le resta 2 para que no sume esas columnas en el For
                grid.Rows(numFilaTotales).Cells(numCeroTotales).Style.ForeColor = Color.Black
                grid.Rows(numFilaTotales).Cells(numCeroTotales).Style.BackColor = Color.Gray
            Next

            ' The grid must contain columns named costouni and TOTAL, or this throws and is
            ' logged.
            grid.Rows(numFilaTotales).Cells("costouni").Style.BackColor = Color.Gray
            grid.Rows(numFilaTotales).Cells("TOTAL").Style.BackColor = Color.Gray
            grid.Rows(numFilaTotales).DefaultCellStyle.Font = New Drawing.Font("Segui UI Symbol", 11.21, FontStyle.Bold)

            'obtener slider y codigos de barras
            funciones.desplegarSliderImagenes(FormReporteProductosFaltantes.spcReporteProductos.Panel2)
            funciones.MostrarCodigosBarras("")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassReporteFaltantes.vb", ex.StackTrace)
        End Try

    End Sub


    ''' <summary>
    ''' Returns " (a, b, c)" built from the brand name, plus any infoadic description, of the
    ''' branch's active daily-report items for that date whose recipe name equals the article name.
    ''' Grouping by idfaltante yields each daily item once. No matching rows gives "". Example: rows
    ''' "X" and "Y 1kg" give " (X, Y 1kg)". It reads on a connection of its own, because
    ''' consultaFaltas calls it while its reader is open on cnx.
    ''' </summary>
    Private Function ObtenerRecetasArticulo(idSucursal As Integer, nombreArticulo As String, fechaFiltro As String) As String

        Dim datatableProductos As DataTable = New ClassConexion().DataTable("SELECT drec.idfaltante,concat(marca.nombre,if(infoadic.descripcion is not null,concat(' ',infoadic.descripcion),'')) as nombre FROM sucursalreportedaily drec 
inner join marca on (drec.id_marca=marca.id_marca) 
left join infoadic on (drec.id_infoadic=infoadic.id_infoadic) 
inner join receta r on (r.id_articulo=drec.id_articulo) 
where drec.id_Sucursal = '" & idSucursal & "' and drec.status=1 and drec.fechaalta = '" & fechaFiltro & "' and r.nombre='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(nombreArticulo) & "' group by drec.idfaltante;")
        Dim apendiceProductos As String = "" 'En esta variable se guardara el texto que se adjuntara al producto
        Dim totalRegistros As Integer = datatableProductos.Rows.Count() 'Obtenemos la cantidad de items para saber si se tiene que agregar una coma o no

        'Si cumple las condiciones, proseguimos con la creacion del apendice
        If totalRegistros > 0 Then
            apendiceProductos = " (" 'agregamos el primer valor del parentesis

            Dim iterador As Integer = 0 'Esta variable se utilizara para indicar donde poner la coma (,), y donde no
            For Each producto As DataRow In datatableProductos.Rows
                iterador += 1

                'agregamos el nombre del producto a la descripcion
                apendiceProductos += Convert.ToString(producto.Item("nombre"))

                'preguntamos si no esta en el final para agregar una coma (,)
                If Not iterador = totalRegistros Then
                    apendiceProductos += ", "
                End If
            Next

            'Terminamos con un parentesis ")"
            apendiceProductos += ")"

            'Retornamos el valor del apendice que posteriormente se mostrara en el grid
            Return apendiceProductos
        End If

        'en caso que no cumpla ninguna de las condiciones, retornamos un valor vacio
        Return ""
    End Function

    'sumatoria de los totales del grid por columnas
    Public Sub sumarColumnas(ByVal columna As String, ByVal grid As DataGridView)
        Try
            Dim total As Decimal = 0
            Dim fila As Integer = grid.Rows.Count - 1
            For Each r As DataGridViewRow In grid.Rows
                total = total + Convert.ToDecimal(r.Cells(columna).Value)
            Next
            grid.Rows(fila).Cells(columna).Value = total
        Catch ex As Exception
            MessageBox.Show("Error en sumatoria " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Each column is summed independently; a failure in one is caught inside sumarColumnas and the
    ''' remaining columns are still summed.
    ''' </summary>
    Public Sub actualizarTotales(ByVal grid As DataGridView)
        Dim columnas() As String = {"Faltante", "Faltante Real", "Diferencia", "TOTAL"}

        For Each columna In columnas
            sumarColumnas(columna, grid)
        Next


    End Sub

End Class
