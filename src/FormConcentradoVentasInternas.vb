' Builds internal-sales reports for a date range. TSGenerar_Click checks the filters and turns the
' chosen route into three IN-list fragments kept in form fields. It then fills the grids:
' concentrado gives per-article quantities per branch for gridConcentrado; concentradoCategoria
' and LINQ give per-category article blocks with prices, both bound to gridCategoria, so LINQ's
' table is the one left on screen; concentradoFinal gives per-category money totals per branch for
' gridFinal. Every query is built as SQL text from the combos, dates, checkboxes and percentage
' box and run through cnx, so the shared route and frozen-only fragments must be rebuilt before
' any query builder runs. TSExcel_Click writes each tab's grid to one workbook, and sbImprimir
' sends the article grid to a Crystal report on the default printer.
Imports MySql.Data.MySqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Public Class FormConcentradoVentasInternas

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    Dim venta As New ClassVenta
    ''' <summary>
    ''' Branch ids of the route chosen in cmbRutas, reloaded on every generate; the three fragments
    ''' below are built from it.
    ''' </summary>
    Dim dtSucursalesRuta As DataTable
    'Variable global para la ruta de sucursales
    Dim sucursalesruta As String = ""
    ''' <summary>
    ''' Same route IN-list as sucursalesruta, but matched on S.ID_SUCURSAL, for the queries in LINQ
    ''' and concentradoFinal that join sucursal as s.
    ''' </summary>
    Dim ssucursalesruta As String = ""
    ''' <summary>
    ''' Same route IN-list matched on V.ID_SUCURSALVENTA, which is the receiving branch of a sale;
    ''' concentrado adds it to its innermost WHERE.
    ''' </summary>
    Dim vsucursalesruta As String = ""
    ''' <summary>
    ''' Holds " AND congelado = 1 " when only frozen items are wanted, otherwise empty; it is
    ''' appended to the sales WHERE clauses.
    ''' </summary>
    Dim solocongelados As String = ""

    ''' <summary>
    ''' Also reached from FormConcentradoVentasInternas_KeyDown when Escape is pressed.
    ''' </summary>
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        'Cerrar la ventana
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the SQL for the per-article concentrate, or an empty string after logging if
    ''' anything throws. It reads the branch list itself to decide the pivot columns, so
    ''' sucursalesruta, vsucursalesruta and solocongelados must already have been set by
    ''' TSGenerar_Click.
    ''' </summary>
    Private Function concentrado() As String
        Dim sumasSucursales As String = ""
        Dim consulta As String = ""
        Dim camposT As String = ""
        Dim camposFormato As String = ""
        Dim fechaInicial As String = ""
        Dim fechaFinal As String = ""
        Dim joinRango As String = ""
        Dim lector As MySqlDataReader
        Dim filtroTurno As String = ""
        Dim separador As String = ""
        Dim dtSucursales As New DataTable("SucursalTable")
        Dim condicionTotal As String = ""
        Dim filtroArticulo As String = ""
        Dim filtroSucursal As String = ""

        Try
            ' The grid is emptied first, so a failed or empty run leaves no stale rows behind.
            gridConcentrado.DataSource = Nothing

            ' The article filter applies only when "all" is unchecked and an article id has been
            ' picked through btnBusquedaArticulo_Click.
            If checkTodos.Checked = False Then
                If Trim(lblIDArticulo.Text).Length > 0 Then
                    filtroArticulo = " AND a.id_articulo='" & Trim(lblIDArticulo.Text) & "' "
                End If
            End If

            'Filtro por turno de venta
            If cmbVenta.SelectedIndex = 1 Then
                ' Index 1 and index 2 map straight to mananaTarde values 1 and 2; index 0 leaves
                ' the shift unfiltered.
                filtroTurno = " AND v.mananaTarde = 1 "
            ElseIf cmbVenta.SelectedIndex = 2 Then
                filtroTurno = " AND v.mananaTarde = 2 "
            End If

            'Colocar las fechas en modo MYSQL
            fechaInicial = funciones.ConvertirFechaaMysql(fecha.Value)
            fechaFinal = funciones.ConvertirFechaaMysql(fecha2.Value)

            ' dtSucursales is created fresh on each call, so it gets its two string columns here;
            ' each row holds [id_sucursal, clave].
            If Not dtSucursales.Columns.Contains("ID_SUCURSAL") Then
                With dtSucursales
                    .Columns.Add("ID_SUCURSAL", System.Type.GetType("System.String"))
                    .Columns.Add("CLAVE", System.Type.GetType("System.String"))
                End With
            Else
                dtSucursales.Rows.Clear()
            End If

            ' These sentinel values come from the cmbSucursal2 list filled in the Load handler: -2
            ' keeps all branches, -1 keeps rows with venta=0, 0 keeps rows with venta=1, and any
            ' other value keeps one branch id. The result decides which branches become report
            ' columns.
            Select Case cmbSucursal2.SelectedValue
                Case -2
                    filtroSucursal = " "
                Case -1
                    filtroSucursal = " AND venta=0 "
                Case 0
                    filtroSucursal = " AND venta=1 "
                Case Else
                    filtroSucursal = " AND id_sucursal='" & cmbSucursal2.SelectedValue & "' "
            End Select

            ' Selling site 17 takes its range factor from articulorango, and every other site
            ' takes it from articulorangoproduccion; either way the join is on article id against
            ' the outer result T.
            If cmbSucursal.SelectedValue = 17 Then
                joinRango = "LEFT JOIN articulorango ar ON ar.ID_ARTICULO = T.ID"
            Else
                joinRango = "LEFT JOIN articulorangoproduccion ar ON ar.ID_ARTICULO = T.ID"
            End If

            ' The branch list also honours the route IN-list. Its ORDER BY id_sucursal fixes the
            ' left-to-right order of the branch columns.
            lector = cnx.consulta("SELECT id_sucursal,clave FROM sucursal WHERE status = 1 /*and servidor=0*/ AND administrativo<>2 " & filtroSucursal & sucursalesruta & " ORDER BY id_sucursal;")
            If lector.HasRows Then
                Do While lector.Read
                    dtSucursales.Rows.Add(lector.GetValue(0), lector.GetValue(1))
                Loop
            End If
            ' The reader is closed and the connection released before the report query itself is
            ' run through cnx.DataTable.
            lector.Close()
            cnx.Desconectar()

            ' camposT starts non-empty, so the loop always takes the comma branch. The final list
            ' reads T.ARTICULO,T.<clave>,…,T.TOTAL.
            camposT = "T.ARTICULO"
            For Each r As DataRow In dtSucursales.Rows
                ' For each branch, two columns named by its clave are added: a SUM pivot in the
                ' inner select and a FORMAT of it in the middle select. For id 4 with clave S4,
                ' the inner column is SUM(CASE v.id_sucursalventa WHEN '4' THEN vd.cantidad END)
                ' AS 'S4'. A branch with no matching sales gives NULL there.
                camposFormato = camposFormato & " ,FORMAT(v." & r.Item(1) & ",2) AS '" & r.Item(1) & "'"
                sumasSucursales = sumasSucursales & " ,SUM(CASE v.id_sucursalventa WHEN '" & r.Item(0) & "' THEN vd.cantidad END) AS '" & r.Item(1) & "'"
                If camposT = "" Then
                    camposT &= "T." & r.Item(1)
                Else
                    camposT &= ",T." & r.Item(1)
                End If
                ' The separator is empty on the first pass and " OR " after that. For ids 4 and 7
                ' the result is " v.id_sucursalventa = '4'  OR  v.id_sucursalventa = '7' ".
                If condicionTotal.Length > 0 Then
                    separador = " OR "
                End If
                condicionTotal = condicionTotal & separador & " v.id_sucursalventa = '" & r.Item(0) & "' "
            Next
            camposT &= ",T.TOTAL"

            If condicionTotal.Length > 0 Then
                ' TOTAL adds the quantities of the listed branches. A quantity with a fraction is
                ' truncated to two decimals and a whole one to none, so 2.567 counts as 2.56 and
                ' 3.000 as 3.
                condicionTotal = ",SUM(CASE WHEN " & condicionTotal & " AND vd.id_articulo = a.id_articulo THEN IF(MOD(vd.cantidad,1)>0,TRUNCATE(vd.cantidad,2),TRUNCATE(vd.cantidad,0)) ELSE 0 END) AS TOTAL "
            End If

            ' The query has three levels. The innermost v groups detail rows per article for the
            ' selected selling site, the date range, status 1 and the optional filters. T formats
            ' each branch column but keeps TOTAL numeric. The outer level adds RANGO, which is 1
            ' when an article has no range row, and TOTALXRANGO as RANGO times TOTAL: TOTAL 12
            ' with RANGO 0.5 gives 6.00.
            consulta = "SELECT " & camposT & ",FORMAT(IFNULL(ar.RANGO,1),2) RANGO, FORMAT(IFNULL(ar.RANGO,1) * T.TOTAL,2) AS TOTALXRANGO  FROM (SELECT v.ID, v.nombre AS 'ARTICULO'" & camposFormato &
                       " ,v.total AS TOTAL" &
                       " FROM (" &
                       "      SELECT a.id_articulo AS id,a.nombre,vd.id_articulo" & sumasSucursales & condicionTotal &
                       " ,(SELECT preciounitario FROM compraprecioarticulo WHERE id_articulo = vd.id_articulo AND status = 1 ORDER BY id_compraprecioarticulo DESC LIMIT 1) AS valor " &
                       " FROM ventainterna v" &
                       " INNER JOIN ventainternadetalle vd ON vd.id_ventainterna = v.id_ventainterna AND vd.id_ventainternasucursal = v.id_sucursal" &
                       " INNER JOIN articulo a ON a.id_articulo = vd.id_articulo" &
                       " WHERE DATE(v.fechaalta) BETWEEN '" & fechaInicial & "' AND '" & fechaFinal & "' AND v.id_sucursal = '" & cmbSucursal.SelectedValue & "' AND v.status = 1 AND vd.status = 1 " & vsucursalesruta & solocongelados & filtroTurno & filtroArticulo &
                       " GROUP BY vd.id_articulo " &
                       " ) AS v " &
                       " LEFT JOIN( " &
                       "      SELECT vd.id_articulo,MAX(i.iva) AS iva  FROM compradetalle c" &
                       "      INNER JOIN ventainternadetalle vd ON vd.id_articulo = c.id_articulo" &
                       "      INNER JOIN iva i ON i.id_iva = c.id_iva" &
                       "      WHERE DATE(vd.fechaalta) BETWEEN '" & fechaInicial & "' AND '" & fechaFinal & "' AND vd.id_ventainternasucursal = '" & cmbSucursal.SelectedValue & "' " &
                       "      GROUP BY vd.id_articulo " &
                       " ) AS c ON c.id_articulo = v.id_articulo ORDER BY ARTICULO) T " & joinRango & ";"

            ' Switches to the first tab so the new concentrate is what the user sees.
            tbVentasInternas.SelectedIndex = 0
        Catch ex As Exception
            ' The empty string returned here is what TSGenerar_Click passes on to cnx.DataTable.
            cnx.Log(ex.Message, Name, "concentrado()")
            Return ""
        End Try
        Return consulta
    End Function

    ''' <summary>
    ''' Empties all three result grids: article, category and final.
    ''' </summary>
    Private Sub limpiar()
        gridCategoria.DataSource = Nothing
        gridFinal.DataSource = Nothing
        gridConcentrado.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Resets the article selection and dates. cmbSucursal is filled with selling sites only (venta
    ''' = 0 and administrativo = 0). Leaving it at index -1 forces the user to choose one, which
    ''' TSGenerar_Click checks.
    ''' </summary>
    Private Sub FormConcentradoVentasInternas_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        lblIDArticulo.Text = ""
        txtNombreArticulo.Text = ""
        'Iniciar variables
        gridConcentrado.DataSource = Nothing
        fecha.Value = Now
        'Llenar los datos del combo de sucursales
        cnx.LlenarCombo("SELECT id_sucursal,nombre FROM sucursal WHERE status = 1 AND venta = 0 AND administrativo = 0;", cmbSucursal, "nombre", "id_sucursal")
        cmbSucursal.SelectedIndex = -1
        ' Setting checkTodos to true also clears the article labels through
        ' checkTodos_CheckedChanged.
        checkTodos.Checked = True
        limpiar()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Only gridConcentrado is cleared, so its rows are never shown next to a newly chosen selling
    ''' site; the category and final grids keep their content.
    ''' </summary>
    Private Sub cmbSucursal_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSucursal.SelectionChangeCommitted
        'Borrar el inventario anterior
        gridConcentrado.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' F1 goes through PerformClick, so it only runs while TSGenerar is visible and enabled, and it
    ''' passes through the same checks as a mouse click.
    ''' </summary>
    Private Sub FormConcentradoVentasInternas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Checar tecla presionada
        'Si es ESC cerrar ventana
        If e.KeyCode = Keys.Escape Then
            TSSalir_Click(sender, e)
        End If
        If e.KeyCode = Keys.F1 Then
            If TSGenerar.Visible = True And TSGenerar.Enabled = True Then
                TSGenerar.PerformClick()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Changing the start date empties the article grid so old results are not read as belonging to
    ''' the new range.
    ''' </summary>
    Private Sub fecha_CloseUp(ByVal sender As Object, ByVal e As EventArgs) Handles fecha.CloseUp
        'Borrar la informacion anterior
        gridConcentrado.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' Exports every DataGridView found on the tabs to one Excel workbook, one sheet per tab, using
    ''' the tab text as the sheet name. Before export, the article-concentrate grid loses any column
    ''' that is not an article, branch or total column.
    ''' </summary>
    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        Dim columnas As DataGridViewColumn
        Dim rows As DataRow()
        Dim data As New DataTable
        Dim dsucursales As DataTable
        Dim gridExcel As DataGridView
        ' data collects the names of the columns to drop from the concentrate grid before it is
        ' exported.
        data.Columns.Add("NOMBRE")
        ' The panel with the progress bar and percentage label is centred and stays visible until
        ' the workbook is saved.
        pnlExcel.Visible = True
        funciones.Centrar(pnlExcel)


        Try
            Dim oExcel As Excel.Application = funciones.crearAppExcel
            Dim oBooks As Excel.Workbooks = funciones.crearLibrosExcel(oExcel)
            Dim oBook As Excel.Workbook = funciones.crearLibroExcel(oBooks)
            Dim total As Integer
            Dim leyenda_origen As String = ""

            With funciones
                For Each Pestaña As TabPage In tbVentasInternas.TabPages
                    For Each Obj As Object In Pestaña.Controls
                        If TypeOf Obj Is DataGridView Then
                            If Pestaña.Text.Trim = "CONCENTRADO VENTAS INTERNAS" Then
                                gridExcel = DirectCast(Obj, DataGridView)
                                ' This is the list of allowed column names: ARTICULO, every active
                                ' branch clave, TOTAL, RANGO and TOTALXRANGO, the names
                                ' concentrado can produce. The numeric ids only fill the id
                                ' column; matching is done by clave alone.
                                dsucursales = cnx.DataTable("SELECT 0 AS id_sucursal,'ARTICULO' AS clave UNION ALL SELECT id_sucursal,clave FROM sucursal WHERE status = 1 /*and servidor=0*/ AND administrativo<>2 UNION ALL SELECT 9999 as id_sucursal, 'TOTAL' as clave UNION ALL SELECT 10000 as id_sucursal, 'RANGO' as clave UNION ALL SELECT 10001 as id_sucursal, 'TOTALXRANGO' as clave;")
                                ' Columns are trimmed only when the grid has rows; an empty grid
                                ' is exported as it is.
                                If dsucursales.Rows.Count > 0 And gridExcel.RowCount > 0 Then
                                    total = gridExcel.ColumnCount
                                    For Each columnas In gridExcel.Columns
                                        ' A column whose name matches no clave in the allowed list
                                        ' is queued for removal.
                                        rows = dsucursales.Select("clave = '" & columnas.Name & "'")
                                        If rows.Length = 0 Then
                                            data.Rows.Add(columnas.Name)
                                        End If
                                    Next columnas
                                    ' Removal runs after the enumeration, because removing columns
                                    ' while iterating the same Columns collection would throw. It
                                    ' removes them from the on-screen grid too.
                                    For i As Integer = 0 To data.Rows.Count - 1
                                        gridExcel.Columns.Remove(data.Rows(i).Item("NOMBRE"))
                                    Next
                                End If
                                ' The trimmed concentrate grid is written with the same progress
                                ' controls and workbook objects as the other tabs.
                                funciones.GridAExcelPestaña(gridExcel, ProgressBarAreas, lblPorcentaje, oExcel, oBooks, oBook, Pestaña.Text, True)
                            Else
                                funciones.GridAExcelPestaña(DirectCast(Obj, DataGridView), ProgressBarAreas, lblPorcentaje, oExcel, oBooks, oBook, Pestaña.Text, True)
                            End If

                        End If
                    Next
                Next
                ' The workbook is saved once, after all tabs have been written, with an empty
                ' leyenda_origen.
                .GuardarLibroExcel(leyenda_origen, oExcel, oBooks, oBook)
                pnlExcel.Visible = False
            End With

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TSExcel_Click")
        End Try
    End Sub
    Private Sub fecha2_CloseUp(ByVal sender As Object, ByVal e As EventArgs) Handles fecha2.CloseUp
        'Borrar la informacion anterior
        gridConcentrado.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' Checks the filters in order, exiting at the first failure, then rebuilds the shared route
    ''' and frozen-only fragments and fills all three grids.
    ''' </summary>
    Private Sub TSGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGenerar.Click

        Dim i As Integer = 1
        Dim dtConcentrado As DataTable
        Dim comando As String = ""
        dtConcentrado = New DataTable
        Try
            ' 999 is the "CLIENTE EXTERNO" entry added in the Load handler; nothing is generated
            ' for it.
            If cmbSucursal2.SelectedValue = 999 Then
                Exit Sub
            End If

            ' The percentage is required because PorcentajeSql feeds it into every price formula
            ' in the category and final queries.
            If txtPorcentaje.Text = "" Then
                ShowMessage.ShowMsg("PORFAVOR ESCRIBA EL PORCENTAJE", ShowMsgImage.Info)
                txtPorcentaje.Focus()
                Exit Sub
            End If

            If checkTodos.Checked = False Then
                If Trim(lblIDArticulo.Text).Length <= 0 Then
                    ShowMessage.ShowMsg("Debe especificar por lo menos un artículo, por favor.", ShowMsgImage.Info)
                    btnBusquedaArticulo.Focus()
                    Exit Sub
                End If
            End If

            ' A selling site must be chosen; concentrado and the search use
            ' cmbSucursal.SelectedValue directly.
            If cmbSucursal.SelectedIndex < 0 Then
                MsgBox("Seleccione la sucursal que realizó la venta, por favor", MsgBoxStyle.Information, "Consulta de Ventas")
                cmbSucursal.Focus()
                Exit Sub
            End If

            ' Reset on every run, so unticking the box removes a frozen-only filter left from an
            ' earlier run.
            solocongelados = ""
            If chkSoloCongelados.Checked = True Then
                solocongelados = " AND congelado = 1 "
            End If

            'SUCURSALES DE LA RUTA
            dtSucursalesRuta = cnx.DataTable("SELECT id_sucursal FROM rutaconcentradodetalle WHERE id_rutaConcentrado = " & cmbRutas.SelectedValue & " AND STATUS = 1;")

            ' All three fragments are cleared before rebuilding, so ids from an earlier route
            ' never carry over.
            sucursalesruta = ""
            ssucursalesruta = ""
            vsucursalesruta = ""
            If dtSucursalesRuta.Rows.Count > 0 Then

                ' The three fragments grow together. For route ids 3 and 8 they end as " AND
                ' ID_SUCURSAL IN (3,8) ", " AND S.ID_SUCURSAL IN (3,8) " and " AND
                ' V.ID_SUCURSALVENTA IN (3,8) ".
                For j As Integer = 0 To dtSucursalesRuta.Rows.Count - 1

                    If sucursalesruta = "" Then
                        sucursalesruta = " AND ID_SUCURSAL IN (" & dtSucursalesRuta.Rows(j).Item("id_sucursal")
                        ssucursalesruta = " AND S.ID_SUCURSAL IN (" & dtSucursalesRuta.Rows(j).Item("id_sucursal")
                        vsucursalesruta = " AND V.ID_SUCURSALVENTA IN (" & dtSucursalesRuta.Rows(j).Item("id_sucursal")
                    Else
                        sucursalesruta = sucursalesruta & "," & dtSucursalesRuta.Rows(j).Item("id_sucursal")
                        ssucursalesruta = ssucursalesruta & "," & dtSucursalesRuta.Rows(j).Item("id_sucursal")
                        vsucursalesruta = vsucursalesruta & "," & dtSucursalesRuta.Rows(j).Item("id_sucursal")
                    End If
                Next
                sucursalesruta = sucursalesruta & ") "
                ssucursalesruta = ssucursalesruta & ") "
                vsucursalesruta = vsucursalesruta & ") "
            Else
                ' When the route has no detail rows, no route restriction is applied anywhere.
                sucursalesruta = ""
                ssucursalesruta = ""
                vsucursalesruta = ""
            End If

            ' The grid is bound only when rows come back; otherwise it stays empty from the reset
            ' inside concentrado.
            dtConcentrado = cnx.DataTable(concentrado())
            If dtConcentrado.Rows.Count > 0 Then
                gridConcentrado.DataSource = dtConcentrado
                With gridConcentrado
                    .Focus()
                    ' Column 0 is the article name: it is widened, frozen so it stays visible
                    ' while scrolling across the branch columns, and tinted.
                    .Columns(0).MinimumWidth = 250
                    .Columns(0).Frozen = True
                    .Columns(0).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End With
            End If

            ' The other builders run in this order. LINQ rebinds gridCategoria after
            ' concentradoCategoria, so LINQ's table is the one left. concentradoCategoria has no
            ' handler of its own, so an exception there lands in this method's catch and skips
            ' LINQ and concentradoFinal.
            If cmbSucursal2.SelectedValue <> 999 Then
                concentradoCategoria()
                LINQ()
                concentradoFinal()
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "btnBuscar_Click")
        Finally
            ' FlushMemory runs whether generation succeeded, failed or exited early.
            cnx.FlushMemory()
        End Try
    End Sub
    ''' <summary>
    ''' Runs one query per active category across every branch with venta = 1, with no route,
    ''' frozen-only or selling-site filter. It stitches the results into one table with a title row
    ''' per category and a blank row between categories.
    ''' </summary>
    Private Sub concentradoCategoria()

        Dim consultaCategorias As String = ""
        Dim pivoteoCategoria As String = ""
        Dim campos As String = ""
        Dim i As Integer = 1
        Dim selectTotal As String = ""
        Dim dtCategoria As DataTable
        Dim concentradoCategorias As New DataTable("categorias")

        Dim fechaInicial As String = ""
        Dim fechaFinal As String = ""
        Dim cantidad_datos As Integer = 0

        'Colocar las fechas en modo MYSQL
        fechaInicial = funciones.ConvertirFechaaMysql(fecha.Value)
        fechaFinal = funciones.ConvertirFechaaMysql(fecha2.Value)

        'Extaer todas las categorias
        consultaCategorias = "SELECT id_categoriaarticulo, categoria FROM categoriaarticulo WHERE status = 1;"
        dtCategoria = cnx.DataTable(consultaCategorias)

        ' This branch list does not apply the route fragment, unlike the one in LINQ.
        consultaCategorias = "SELECT id_sucursal,clave FROM sucursal WHERE status = 1  AND administrativo <> 2 AND venta = 1  ORDER BY id_sucursal; "
        Dim dtsucursal As DataTable = cnx.DataTable(consultaCategorias)

        'Construccion de columnas del pivoteo
        For Each r As DataRow In dtsucursal.Rows
            'Construir select para los totales
            selectTotal = selectTotal & " ,FORMAT(SUM(CASE v.id_sucursalventa WHEN '" & r.Item(0) & "' THEN vd.CANTIDADTOTAL END),2) AS '" & r.Item(1) & "'"
            'Construir los campos del pivoteo
            campos = campos & " ,cat." & r.Item(1) & "" &
                              " ,FORMAT((((v.valor * IFNULL((c.iva/100),0)) + v.valor) * (" & PorcentajeSql() & "/100)) + (v.valor * IFNULL((c.iva/100),0)) + v.valor,2) AS 'VTA " & r.Item(1) & "'" &
                              " ,FORMAT(((((v.valor * IFNULL((c.iva/100),0)) + v.valor) * (" & PorcentajeSql() & "/100)) + (v.valor * IFNULL((c.iva/100),0)) + v.valor) * v." & r.Item(1) & ",2) AS 'TOTALVTA " & r.Item(1) & "'" &
                              " ,FORMAT((v.valor * IFNULL((c.iva/100),0)) + v.valor,2) AS 'VALOR " & r.Item(1) & "'"
            'Construir select para el pivoteo 
            pivoteoCategoria = pivoteoCategoria & " SUM(CASE v.id_sucursalventa WHEN " & r.Item(0) & " THEN vd.CANTIDADTOTAL END) AS " & r.Item(1) & ","
        Next

        ' Each branch adds four columns after the label: the quantity cat.<clave>; VALOR, the
        ' price with IVA; VTA, VALOR plus the percentage; and TOTALVTA, VTA times the branch
        ' quantity. With a price of 100, IVA 16 and 10 percent, VALOR is 116.00, VTA is 127.60,
        ' and a quantity of 3 gives TOTALVTA 382.80. A missing IVA counts as 0. pivoteoCategoria
        ' ends with a comma, which the price subquery that follows relies on.
        For Each r As DataRow In dtCategoria.Rows
            'Consulta REAL
            consultaCategorias = " SELECT cat.nombre AS 'CATEGORIA Y ARTICULOS'" & campos &
                                 " FROM" &
                                 " (" &
                                 "     SELECT a.nombre, a.id_articulo" & selectTotal &
                                 "     FROM categoriaarticulo ca" &
                                 "     INNER JOIN categoriasarticulosdetalle cad ON cad.id_categoriaarticulo = ca.id_categoriaarticulo" &
                                 "     INNER JOIN articulo a ON a.id_articulo = cad.id_articulo" &
                                 "     INNER JOIN ventainternadetalle vd ON vd.id_articulo = cad.id_articulo" &
                                 "     INNER JOIN ventainterna v ON v.id_ventainterna = vd.id_ventainterna AND v.id_sucursal = vd.id_ventainternasucursal" &
                                 "     WHERE DATE(v.fechaalta) BETWEEN '" & fechaInicial & "' AND '" & fechaFinal & "' AND ca.id_categoriaarticulo = '" & r.Item(0) & "'" &
                                 "     GROUP BY cad.id_articulo" &
                                 " ) AS cat" &
                                 " INNER JOIN (" &
                                 "     SELECT a.id_articulo as id, a.nombre, vd.id_articulo," & pivoteoCategoria &
                                 "     (SELECT preciounitario FROM compraprecioarticulo WHERE id_articulo = vd.id_articulo AND status = 1 ORDER BY id_compraprecioarticulo DESC LIMIT 1) AS valor" &
                                 "     FROM ventainterna v" &
                                 "     INNER JOIN ventainternadetalle vd ON vd.id_ventainterna = v.id_ventainterna AND vd.id_ventainternasucursal = v.id_sucursal" &
                                 "     INNER JOIN articulo a ON a.id_articulo = vd.id_articulo" &
                                 "     WHERE DATE(v.fechaalta) BETWEEN '" & fechaInicial & "' AND '" & fechaFinal & "' GROUP BY vd.id_articulo" &
                                 " ) AS v ON v.id = cat.id_articulo" &
                                 " LEFT JOIN( " &
                                 "     SELECT vd.id_articulo,MAX(i.iva) AS iva " &
                                 " FROM compradetalle c " &
                                 "     INNER JOIN ventainternadetalle vd ON vd.id_articulo = c.id_articulo" &
                                 "     INNER JOIN iva i ON i.id_iva = c.id_iva  " &
                                 "     WHERE DATE(vd.fechaalta) BETWEEN '" & fechaInicial & "' AND '" & fechaFinal & "'" &
                                 "     GROUP BY vd.id_articulo " &
                                 " ) AS c ON c.id_articulo = v.id_articulo "
            ' One table per category; a category with no sales still returns its columns and no
            ' rows.
            Dim categoria As DataTable = cnx.DataTable(consultaCategorias)
            ' On the first pass only, the first category's name is placed in a new top row as that
            ' block's title.
            If cantidad_datos = 0 Then
                'crear la primera fila de la categoria
                Dim arriba As DataRow = categoria.NewRow
                categoria.Rows.InsertAt(arriba, 0)
                categoria.Rows(0).Item(0) = dtCategoria.Rows(cantidad_datos).Item(1)
                cantidad_datos += 1
            End If
            ' The next category's title is appended at the end of the current block after a blank
            ' row. For categories A, B and C the result is [A][A rows][blank][B] then [B
            ' rows][blank][C] then [C rows]. This relies on the loop walking dtCategoria in the
            ' same order.
            If cantidad_datos < dtCategoria.Rows.Count Then
                'Dejar fila en blanco entre categorias
                categoria.Rows.Add()

                categoria.Rows.Add(dtCategoria.Rows(cantidad_datos).Item(1))

                cantidad_datos += 1
            End If

            'Acopio en DataTable
            concentradoCategorias.Merge(categoria)
        Next

        'Datasource
        gridCategoria.DataSource = concentradoCategorias
        ' The label column is frozen and tinted like the other grids.
        With gridCategoria
            .Columns(0).Frozen = True
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            .Columns(0).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With

        ' Columns 1, 5, 9, … are the quantity column of each branch, since every branch adds four
        ' columns after the label, so stepping by 4 colours exactly those.
        Do While i <= gridCategoria.Columns.Count - 1
            gridCategoria.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            gridCategoria.Columns(i).DefaultCellStyle.BackColor = Color.LightBlue
            i += 4
        Loop

        ' Sorting is turned off because it would pull title and blank rows away from the blocks
        ' they belong to.
        For Each col As DataGridViewColumn In gridCategoria.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub
    ''' <summary>
    ''' Runs one query for all categories, with an extra id_categoriaarticulo column, then splits
    ''' the rows by category in memory. It applies the route and frozen-only filters and counts only
    ''' sales made by sites with venta = 0.
    ''' </summary>
    Private Sub LINQ()
        Dim consultaCategorias As String = ""
        Dim pivoteoCategoria As String = ""
        Dim campos As String = ""
        Dim i As Integer = 1
        Dim selectTotal As String = ""
        Dim cantidad_datos As Integer = 0
        Dim dtCategoria As DataTable
        Dim dtConsulta As DataTable
        Dim dtsucursal As DataTable
        Dim concentradoCategorias As New DataTable("categorias")

        Dim fechaInicial As String = ""
        Dim fechaFinal As String = ""

        Dim dato() As DataRow

        Try
            'Colocar las fechas en modo MYSQL
            fechaInicial = funciones.ConvertirFechaaMysql(fecha.Value)
            fechaFinal = funciones.ConvertirFechaaMysql(fecha2.Value)

            'Extaer todas las categorias
            consultaCategorias = "SELECT id_categoriaarticulo, categoria FROM categoriaarticulo WHERE status = 1;"
            dtCategoria = cnx.DataTable(consultaCategorias)

            ' Unlike concentradoCategoria, the branch list here is narrowed by the route fragment,
            ' so only route branches get columns.
            consultaCategorias = "SELECT id_sucursal,clave FROM sucursal WHERE status = 1  AND administrativo <> 2 AND venta = 1 " & sucursalesruta & " ORDER BY id_sucursal;"
            dtsucursal = cnx.DataTable(consultaCategorias)

            'Construccion de columnas del pivoteo
            For Each r As DataRow In dtsucursal.Rows

                'Construir select para los totales
                selectTotal = selectTotal & " ,FORMAT(SUM(CASE v.id_sucursalventa WHEN '" & r.Item(0) & "' THEN vd.CANTIDADTOTAL END),2) AS '" & r.Item(1) & "'"
                'Construir los campos del pivoteo
                campos = campos & " ,cat." & r.Item(1) & "" &
                                  " ,FORMAT((((v.valor * IFNULL((c.iva/100),0)) + v.valor) * (" & PorcentajeSql() & "/100)) + (v.valor * IFNULL((c.iva/100),0)) + v.valor,2) AS 'VTA " & r.Item(1) & "'" &
                                  " ,FORMAT(((((v.valor * IFNULL((c.iva/100),0)) + v.valor) * (" & PorcentajeSql() & "/100)) + (v.valor * IFNULL((c.iva/100),0)) + v.valor) * v." & r.Item(1) & ",2) AS 'TOTALVTA " & r.Item(1) & "'" &
                                  " ,FORMAT((v.valor * IFNULL((c.iva/100),0)) + v.valor,2) AS 'VALOR " & r.Item(1) & "'"
                'Construir los campos del concentrado para el pivoteo
                pivoteoCategoria = pivoteoCategoria & " SUM(CASE v.id_sucursalventa WHEN " & r.Item(0) & " THEN vd.CANTIDADTOTAL END) AS " & r.Item(1) & ","
            Next

            ' The column layout matches concentradoCategoria: four columns per branch, built the
            ' same way. The category id comes first so rows can be split by category, and the
            ' ORDER BY keeps each category's articles together in article order.
            consultaCategorias = " SELECT cat.id_categoriaarticulo, cat.nombre AS 'CATEGORIA Y ARTICULOS'" & campos &
                                 " FROM (" &
                                 "     SELECT a.nombre, a.id_articulo, ca.id_categoriaarticulo" & selectTotal &
                                 "     FROM categoriaarticulo ca" &
                                 "     INNER JOIN categoriasarticulosdetalle cad ON cad.id_categoriaarticulo = ca.id_categoriaarticulo" &
                                 "     INNER JOIN articulo a ON a.id_articulo = cad.id_articulo" &
                                 "     INNER JOIN ventainternadetalle vd ON vd.id_articulo = cad.id_articulo" &
                                 "     INNER JOIN ventainterna v ON v.id_ventainterna = vd.id_ventainterna AND v.id_sucursal = vd.id_ventainternasucursal" &
                                 "     INNER JOIN sucursal s ON s.id_sucursal = v.id_sucursal" &
                                 "     WHERE DATE(v.fechaalta) BETWEEN '" & fechaInicial & "' AND '" & fechaFinal & "' AND s.venta = 0 AND ca.status = 1 AND cad.status = 1" & ssucursalesruta & solocongelados &
                                 "     GROUP BY cad.id_articulo" &
                                 " ) AS cat" &
                                 " INNER JOIN (" &
                                 "     SELECT a.id_articulo as id,a.nombre,vd.id_articulo," & pivoteoCategoria &
                                 "     (SELECT preciounitario FROM compraprecioarticulo WHERE id_articulo = vd.id_articulo AND status = 1 ORDER BY id_compraprecioarticulo DESC LIMIT 1) AS valor" &
                                 "     FROM ventainterna v" &
                                 "     INNER JOIN ventainternadetalle vd ON vd.id_ventainterna = v.id_ventainterna AND vd.id_ventainternasucursal = v.id_sucursal" &
                                 "     INNER JOIN sucursal s ON s.id_sucursal = v.id_sucursal" &
                                 "     INNER JOIN articulo a ON a.id_articulo = vd.id_articulo" &
                                 "     WHERE DATE(v.fechaalta) BETWEEN '" & fechaInicial & "' AND '" & fechaFinal & "' AND s.venta = 0 " & ssucursalesruta & solocongelados & " GROUP BY vd.id_articulo" &
                                 " ) AS v ON v.id = cat.id_articulo" &
                                 " LEFT JOIN( " &
                                 "     SELECT vd.id_articulo,MAX(i.iva) AS iva " &
                                 " FROM compradetalle c " &
                                 "     INNER JOIN ventainternadetalle vd ON vd.id_articulo = c.id_articulo" &
                                 "     INNER JOIN iva i ON i.id_iva = c.id_iva  " &
                                 "     WHERE DATE(vd.fechaalta) BETWEEN '" & fechaInicial & "' AND '" & fechaFinal & "'" &
                                 "     GROUP BY vd.id_articulo " &
                                 " ) AS c ON c.id_articulo = v.id_articulo ORDER BY cat.id_categoriaarticulo, cat.id_articulo"

            dtConsulta = cnx.DataTable(consultaCategorias)

            ' Categories are visited in dtCategoria order; a category with no matching rows is
            ' skipped entirely, with no title and no blank row.
            For Each m As DataRow In dtCategoria.Rows
                Dim id As Integer = m.Item(0)
                ' The filter is a DataTable expression such as "id_categoriaarticulo =5".
                Dim filtro As String = "id_categoriaarticulo =" & id & ""
                dato = dtConsulta.Select(filtro)
                ' CopyToDataTable throws on an empty sequence, so only categories that have rows
                ' reach it.
                If dato.Length > 0 Then
                    Dim A = System.Data.DataTableExtensions.CopyToDataTable(dato)
                    'crear la primera fila de la categoria
                    Dim arriba As DataRow = A.NewRow
                    A.Rows.InsertAt(arriba, 0)
                    ' Column 0 here is still id_categoriaarticulo, so the category's own title goes
                    ' in column 1, the label column.
                    A.Rows(0).Item(1) = m.Item(1)
                    ' From the second printed category on, a blank row goes above the title,
                    ' giving [A title][A rows][blank][B title][B rows].
                    If cantidad_datos > 0 Then
                        'Dejar fila en blanco entre categorias
                        A.Rows.InsertAt(A.NewRow, 0)
                    End If
                    cantidad_datos += 1

                    'Acopio en DataTable
                    concentradoCategorias.Merge(A)

                    A.Clear()
                    A.Columns.Clear()
                End If
            Next

            ' The id column is dropped after merging, so the label becomes column 0, which the
            ' freezing and the step-of-4 colouring below assume.
            concentradoCategorias.Columns.Remove("id_categoriaarticulo")
            'Datasource
            gridCategoria.DataSource = concentradoCategorias
            With gridCategoria
                .Columns(0).Frozen = True
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                .Columns(0).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            End With

            Do While i <= gridCategoria.Columns.Count - 1
                gridCategoria.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                gridCategoria.Columns(i).DefaultCellStyle.BackColor = Color.LightBlue
                i += 4
            Loop

            For Each col As DataGridViewColumn In gridCategoria.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "LINQ")
        End Try

    End Sub
    ''' <summary>
    ''' Builds one row per category with one money column per route branch, named by the branch's
    ''' nombre. Each cell is the sum of sale price times quantity over the category's articles. Same
    ''' sales filters as LINQ.
    ''' </summary>
    Private Sub concentradoFinal()
        Dim consultaCategorias As String = ""

        Dim pivoteoCategoria As String = ""

        Dim campos As String = ""
        Dim montos As String = ""

        Dim dtCategoria As DataTable
        Dim dtsucursal As DataTable
        Dim dtConcentradoFinal As New DataTable("categorias")

        Dim fechaInicial As String = ""
        Dim fechaFinal As String = ""


        Try
            'Colocar las fechas en modo MYSQL
            fechaInicial = funciones.ConvertirFechaaMysql(fecha.Value)
            fechaFinal = funciones.ConvertirFechaaMysql(fecha2.Value)

            consultaCategorias = "SELECT id_categoriaarticulo, categoria FROM categoriaarticulo WHERE status = 1;"
            dtCategoria = cnx.DataTable(consultaCategorias)

            consultaCategorias = "SELECT id_sucursal, clave, nombre FROM sucursal WHERE status = 1  AND administrativo <> 2 AND venta = 1 " & sucursalesruta & " ORDER BY id_sucursal; "
            dtsucursal = cnx.DataTable(consultaCategorias)

            For Each r As DataRow In dtsucursal.Rows
                'Construir los campos del pivoteo
                montos = montos & " ,FORMAT(SUM(CASE v.id_sucursalventa WHEN '" & r.Item(0) & "' THEN vd.CANTIDADTOTAL END),2) AS '" & r.Item(1) & "'"
                ' Each cell sums VTA times branch quantity over the category's articles. With VTA
                ' 127.60 × 3 and VTA 50.00 × 2, the cell reads 482.80.
                campos = campos & " ,FORMAT(SUM(((((v.valor * IFNULL((c.iva/100),0)) + v.valor) * (" & PorcentajeSql() & "/100)) + (v.valor * IFNULL((c.iva/100),0)) + v.valor) * v." & r.Item(1) & "),2) AS '" & r.Item(2) & "'"
                'Construir los campos del concentrado para el pivoteo
                pivoteoCategoria = pivoteoCategoria & " SUM(CASE v.id_sucursalventa WHEN " & r.Item(0) & " THEN vd.CANTIDADTOTAL END) AS " & r.Item(1) & ","
            Next

            ' The outer GROUP BY collapses the per-article rows into a single row per category.
            consultaCategorias = " SELECT cat.categoria AS 'CATEGORIA'" & campos &
                                 " FROM (" &
                                 "     SELECT a.nombre, a.id_articulo, ca.categoria, ca.id_categoriaarticulo" & montos &
                                 "     FROM categoriaarticulo ca" &
                                 "     INNER JOIN categoriasarticulosdetalle cad ON cad.id_categoriaarticulo = ca.id_categoriaarticulo" &
                                 "     INNER JOIN articulo a ON a.id_articulo = cad.id_articulo" &
                                 "     INNER JOIN ventainternadetalle vd ON vd.id_articulo = cad.id_articulo" &
                                 "     INNER JOIN ventainterna v ON v.id_ventainterna = vd.id_ventainterna AND v.id_sucursal = vd.id_ventainternasucursal" &
                                 "     INNER JOIN sucursal s ON s.id_sucursal = v.id_sucursal" &
                                 "     WHERE DATE(v.fechaalta) BETWEEN '" & fechaInicial & "' AND '" & fechaFinal & "' AND s.venta = 0" & ssucursalesruta & solocongelados &
                                 "     GROUP BY cad.id_articulo" &
                                 " ) AS cat" &
                                 " INNER JOIN (" &
                                 "     SELECT a.id_articulo AS id, a.nombre, vd.id_articulo," & pivoteoCategoria &
                                 "     (SELECT preciounitario FROM compraprecioarticulo WHERE id_articulo = vd.id_articulo AND status = 1 ORDER BY id_compraprecioarticulo DESC LIMIT 1) AS valor" &
                                 "     FROM ventainterna v" &
                                 "     INNER JOIN ventainternadetalle vd ON vd.id_ventainterna = v.id_ventainterna AND vd.id_ventainternasucursal = v.id_sucursal" &
                                 "     INNER JOIN sucursal s ON s.id_sucursal = v.id_sucursal" &
                                 "     INNER JOIN articulo a ON a.id_articulo = vd.id_articulo" &
                                 "     WHERE DATE(v.fechaalta) BETWEEN '" & fechaInicial & "' AND '" & fechaFinal & "' AND s.venta = 0 " & ssucursalesruta & solocongelados & " GROUP BY vd.id_articulo" &
                                 " ) AS v ON v.id = cat.id_articulo" &
                                 " LEFT JOIN( " &
                                 "     SELECT vd.id_articulo,MAX(i.iva) AS iva " &
                                 " FROM compradetalle c " &
                                 "     INNER JOIN ventainternadetalle vd ON vd.id_articulo = c.id_articulo" &
                                 "     INNER JOIN iva i ON i.id_iva = c.id_iva  " &
                                 "     WHERE DATE(vd.fechaalta) BETWEEN '" & fechaInicial & "' AND '" & fechaFinal & "'" &
                                 "     GROUP BY vd.id_articulo " &
                                 " ) AS c ON c.id_articulo = v.id_articulo GROUP BY cat.id_categoriaarticulo"

            'Consulta real
            Dim categoria As DataTable = cnx.DataTable(consultaCategorias)

            'Acopio en DataTable
            dtConcentradoFinal.Merge(categoria)

            'Datasource
            gridFinal.DataSource = dtConcentradoFinal
            With gridFinal
                .Columns(0).Frozen = True
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                .Columns(0).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            End With

            For Each col As DataGridViewColumn In gridFinal.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' Every column after the category label holds an amount and is right-aligned.
            Dim etiquetas As Integer = 1
            For i As Integer = etiquetas To gridFinal.Columns.Count - 1
                gridFinal.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "concentradoFinal")
        End Try

    End Sub
    ''' <summary>
    ''' Binds the plain list of selling branches (id, clave, nombre) to gridFinal with the same
    ''' frozen, tinted, unsortable layout as concentradoFinal.
    ''' </summary>
    Private Sub VentaCteExterno()
        Dim consultaCategorias As String = ""
        Dim concentradoFinal As New DataTable("categorias")

        Try
            consultaCategorias = "SELECT id_sucursal, clave, nombre FROM sucursal WHERE status = 1  AND administrativo <> 2 AND venta = 1  ORDER BY id_sucursal; "
            Dim dtsucursal As DataTable = cnx.DataTable(consultaCategorias)

            concentradoFinal.Merge(dtsucursal)

            'Datasource
            gridFinal.DataSource = concentradoFinal
            With gridFinal
                .Columns(0).Frozen = True
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                .Columns(0).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            End With

            For Each col As DataGridViewColumn In gridFinal.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            Dim etiquetas As Integer = 1
            For i As Integer = etiquetas To gridFinal.Columns.Count - 1
                gridFinal.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "VentaCteExterno")
        End Try
    End Sub
    ''' <summary>
    ''' Unchecking "all" first means the article picked here will filter the report.
    ''' venta.iID_SUCURSAL is set to the chosen selling site before DataInventario is called for the
    ''' search list.
    ''' </summary>
    Private Sub btnBusquedaArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaArticulo.Click
        checkTodos.Checked = False
        venta.iID_SUCURSAL = cmbSucursal.SelectedValue
        ClassBusquedas.MuestraArticulo(venta.DataInventario(""), lblIDArticulo, txtNombreArticulo, 0, 1, Me, 5, Nothing, 0)
    End Sub

    ''' <summary>
    ''' Only ticking the box clears the article; unticking keeps the labels so the search can fill
    ''' them.
    ''' </summary>
    Private Sub checkTodos_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles checkTodos.CheckedChanged
        If checkTodos.Checked = True Then
            txtNombreArticulo.Text = ""
            lblIDArticulo.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Loads the logo and the filter combos. Each active image row overwrites imglogo in turn, so
    ''' the last row returned is the one shown.
    ''' </summary>
    Private Sub FormConcentradoVentasInternas_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dtImagen As New DataTable
        dtImagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each r In dtImagen.Rows
            imglogo = funciones.Bytes_Imagen(r(0))
        Next
        PictureBox2.Image = imglogo
        ' The sentinel ids -2, -1, 0 and 999 are the values concentrado's Select Case and
        ' TSGenerar_Click test for. UNION also drops duplicate rows from the list.
        cnx.LlenarCombo("SELECT -2 AS id_sucursal, 'MOSTRAR TODAS LAS ÁREAS Y SUCURSALES' AS nombre UNION SELECT -1 AS id_sucursal, 'MOSTRAR SOLO LAS ÁREAS DE PLANTA' AS nombre UNION SELECT 0 AS id_sucursal, 'MOSTRAR SOLO LAS SUCURSALES' AS nombre UNION SELECT id_sucursal , nombre FROM sucursal WHERE status=1  UNION SELECT 999 AS id_sucursal, 'CLIENTE EXTERNO' nombre;", cmbSucursal2, "nombre", "id_sucursal")

        'COMBO RUTAS
        cnx.LlenarCombo("SELECT 0 AS ID, 'TODAS LAS RUTAS' AS ruta UNION ALL SELECT id_rutaConcentrado AS ID, ruta FROM rutaconcentrado WHERE STATUS = 1;", cmbRutas, "ruta", "ID")
        ' Entry 0 is "TODAS LAS RUTAS" with ID 0.
        cmbRutas.SelectedIndex = 0

        ' Index 0 means no shift filter in concentrado.
        cmbVenta.SelectedIndex = 0
    End Sub

    Private Sub txtPorcentaje_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPorcentaje.KeyPress
        ' Keystrokes are filtered by funciones.SoloNumeros before they reach the percentage box.
        funciones.SoloNumeros(e)
    End Sub

    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        sbImprimir()
    End Sub

    ''' <summary>
    ''' Prints the article concentrate through CRConcentradoVentaInterna, and only when
    ''' gridConcentrado has rows. The report header gets the combo texts, the user and both dates,
    ''' and the data is the grid's bound table.
    ''' </summary>
    Private Sub sbImprimir()
        Dim dt As DataTable
        Dim fecimp As String

        Try

            If gridConcentrado.Rows.Count > 0 Then
                Dim impresora As String = ""
                Dim report As New CRConcentradoVentaInterna

                With report
                    CType(.ReportDefinition.ReportObjects("txtAreaVenta"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = cmbSucursal.Text
                    CType(.ReportDefinition.ReportObjects("txtVtaA"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = cmbSucursal2.Text
                    CType(.ReportDefinition.ReportObjects("txtRuta"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = cmbRutas.Text

                    'USUARIO
                    CType(.ReportDefinition.ReportObjects("txtUsuario"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = usuario

                    'fecha
                    fecimp = UCase(Format(fecha.Value, "dddd, dd MMMM 'del' yyyy"))
                    ' Dates are written as long day-and-month text under the current culture, then
                    ' uppercased.
                    CType(.ReportDefinition.ReportObjects("txtFecha"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = fecimp

                    'fecha2
                    fecimp = UCase(Format(fecha2.Value, "dddd, dd MMMM 'del' yyyy"))
                    CType(.ReportDefinition.ReportObjects("txtFecha2"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = fecimp

                    ' The grid's data source is the DataTable bound by TSGenerar_Click.
                    dt = gridConcentrado.DataSource
                    .SetDataSource(dt)

                    FormReporte.CrystalReportViewer1.ReportSource = report
                    Dim prtdcmnt As New System.Drawing.Printing.PrintDocument
                    ' A new PrintDocument starts with the default printer, so the report goes
                    ' there; a blank printer name skips printing.
                    impresora = prtdcmnt.PrinterSettings.PrinterName

                    If Trim(impresora).Length > 0 Then
                        .PrintOptions.PrinterName = impresora
                        ' One copy, not collated; start and end page 0 prints every page.
                        .PrintToPrinter(1, False, 0, 0)
                    End If

                    .Refresh()
                    .Dispose()
                    .Close()

                    ShowMessage.ShowMsg("IMPRESION EXITOSA", ShowMsgImage.Info)
                End With
            End If

        Catch e As Exception
            cnx.Log(e.ToString, Me.Name, "sbImprimir")
        End Try

    End Sub

    ''' <summary>
    ''' Val reads digits with '.' as the decimal point and stops at the first other character, so
    ''' "12.5" gives "12.5", "12,5" gives "12" and "abc" gives "0". The invariant culture keeps '.'
    ''' in the SQL text whatever the Windows culture is.
    ''' </summary>
    Private Function PorcentajeSql() As String
        Return Val(txtPorcentaje.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
