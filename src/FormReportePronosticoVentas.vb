' Builds a comparison report for one zone, covering the dates 7 and 14 days before the picked
' date. TSGenerar_Click checks the zone and hour range, disposes the previous tabs and resets the
' shared state. It then runs consulta, which loads per-branch sales totals into totales and
' per-branch, per-article quantities (overall and per hour slot) into articulos. crearTabs adds a
' tab per branch whose grid is built in the shared table t by leyendasTotales and llenadoGrid,
' while llenadoGrid also appends one column per branch to tableGeneral for a final GENERAL tab.
' seleccionarTodo then formats every grid, and TSExcel_Click exports each grid to its own
' worksheet.
Imports Microsoft.Office.Interop

Public Class FormReportePronosticoVentas
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    ''' <summary>
    ''' Replaced by the second query in consulta. Its columns are id_sucursal, nombre, the pasado
    ''' total, one column per hour slot for pasado, the antepasado total, and one column per hour
    ''' slot for antepasado.
    ''' </summary>
    Dim articulos As New DataTable("articulos")
    ''' <summary>
    ''' Replaced by the first query in consulta: one row per branch with id_sucursal at 0, six sales
    ''' sums at 1-6, six sale counts at 7-12 and two distinct courier counts at 13-14. llenadoGrid
    ''' reads these by position.
    ''' </summary>
    Dim totales As New DataTable("totales")
    ''' <summary>
    ''' boundTotales, declared below, gets one empty row each time leyendasTotales lays out a
    ''' heading block.
    ''' </summary>
    Dim boundArticulos As New DataTable("articulos")
    Dim boundTotales As New DataTable("totales")
    ''' <summary>
    ''' Hour slots built in consulta as HH:mm strings in columns "inicio" and "fin". llenadoGrid
    ''' uses them to label the per-slot columns.
    ''' </summary>
    Dim dataHoras As New DataTable("horas")
    ''' <summary>
    ''' Scratch table for one branch grid, cleared at each branch in crearTabs. Each grid receives a
    ''' copy of it.
    ''' </summary>
    Dim t As New DataTable("general")
    Dim articulosGeneral As New DataTable("articulosGen")
    ''' <summary>
    ''' Data for the GENERAL tab: 14 header rows, then two blocks of article names. It gets one
    ''' column per branch that has article data.
    ''' </summary>
    Dim tableGeneral As New DataTable("DatosGeneral")
    ''' <summary>
    ''' TSGenerar_Click resets these flags. leyendasTotales sets repeticion2 when called with
    ''' repetir False, and later calls with repetir False then only write a branch name into row 0.
    ''' </summary>
    Dim repeticion As Boolean = False
    Dim repeticion2 As Boolean = False
    ''' <summary>
    ''' Next column of row 0 in t that receives a branch name in leyendasTotales; crearTabs resets
    ''' it to 1.
    ''' </summary>
    Dim columnas As Integer = 1
    ''' <summary>
    ''' Row in tableGeneral where the antepasado block of article names starts. It is set only on
    ''' the first llenadoGrid pass and reused for every later branch.
    ''' </summary>
    Dim x As Integer = 0
    ''' <summary>
    ''' True once llenadoGrid has laid out the article label rows of tableGeneral, so later branches
    ''' only add a column.
    ''' </summary>
    Dim llenado As Boolean = False
    Friend WithEvents myTabPage As TabPage

    Private Sub FormReportePronosticoVentas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub FormReportePronosticoVentas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormReportePronosticoVentas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The UNION puts a sentinel row with id 0 into the zone combo; TSGenerar_Click rejects 0
        ' as "no zone chosen".
        cnx.LlenarCombo("SELECT 0 AS id_zona,'SELECCIONE UNA ZONA' AS descripcion UNION SELECT id_zona,descripcion FROM zona where status = 1", Me.cmbZona, "descripcion", "id_zona")
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            Label1.Focus()

            If Me.cmbZona.SelectedValue = 0 Then
                ShowMessage.ShowMsg("PORFAVOR SELECCIONA LA ZONA A BUSCAR")
                Me.cmbZona.Focus()
                Exit Sub
            End If
            ' Compares the pickers' full values. consulta's slot loop needs start < end, so equal
            ' values would give no hour slots.
            If Me.hora1.Value > Me.hora2.Value Then
                ShowMessage.ShowMsg("LA PRIMERA HORA TIENE QUE SER MENOR QUE LA SEGUNDA")
                Me.hora1.Focus()
                Exit Sub
            ElseIf Me.hora1.Value = Me.hora2.Value Then
                ShowMessage.ShowMsg("PORFAVOR ESCOGE HORAS DIFERENTES")
                Me.hora2.Focus()
                Exit Sub
            End If

            ' The pages are kept in a list because after Clear they can no longer be reached
            ' through TabPages, yet they still need their controls released and the pages
            ' disposed.
            Dim paginasAnteriores As New List(Of TabPage)
            For Each pagina As TabPage In Me.tbReporte.TabPages
                paginasAnteriores.Add(pagina)
            Next
            Me.tbReporte.TabPages.Clear()
            For Each pagina As TabPage In paginasAnteriores
                funciones.LiberarControles(pagina)
                pagina.Dispose()
            Next
            ' Rows, columns and layout flags are reset so crearTabs and llenadoGrid rebuild
            ' tableGeneral from an empty table.
            tableGeneral.Clear()
            tableGeneral.Columns.Clear()
            repeticion = False
            repeticion2 = False
            llenado = False

            ' True means a query returned no rows or failed, and generation stops.
            If consulta() = True Then Exit Sub

            ' Grids must exist before seleccionarTodo can format them, so crearTabs runs first.
            crearTabs()
            seleccionarTodo()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub 'ok

    ''' <summary>
    ''' Returns True when generation must stop: either query returned no rows, or an exception was
    ''' logged. It returns False only after both totales and articulos are filled.
    ''' </summary>
    Private Function consulta() As Boolean
        Try
            Dim strSQL As String = ""
            Dim pasado, antepasado As String
            ' The two compared dates are the same weekday one and two weeks before dtpFecha. For
            ' example, a picked date of the 20th gives the 13th (pasado) and the 6th (antepasado).
            pasado = funciones.ConvertirFechaaMysql(dtpFecha.Value.AddDays(-7))
            antepasado = funciones.ConvertirFechaaMysql(dtpFecha.Value.AddDays(-14))
            Dim maquinarioRestante As Integer = 0

            articulos.Columns.Clear()
            articulos.Clear()

            dataHoras.Columns.Clear()
            dataHoras.Clear()

            ' One row per branch of the zone. Sales are summed by id_tipoventa (1, 2 and both),
            ' sale rows are counted the same way, and distinct couriers are counted from tiempo.
            ' The inner join on tiempo means only sales that have a tiempo row are counted.
            ' Aliases embed the dates, so column names change on every run.
            strSQL = "SELECT s.id_sucursal, " &
                        "IFNULL(SUM(CASE WHEN DATE(v.fechaalta) = '" & pasado & "' AND id_tipoventa = 1 THEN IFNULL(v.pagototal,0) END),0) AS 'VENTAS MOSTRADOR " & pasado & "'," &
                        " IFNULL(SUM(CASE WHEN DATE(v.fechaalta) = '" & pasado & "' AND id_tipoventa = 2 THEN v.pagototal END),0) AS 'VENTAS DOMICILIO " & pasado & "'," &
                        " IFNULL(SUM(CASE WHEN DATE(v.fechaalta) = '" & pasado & "' THEN v.pagototal END),0) AS 'VENTAS TOTALES " & pasado & "'," &
                        " IFNULL(SUM(CASE WHEN DATE(v.fechaalta) = '" & antepasado & "' AND id_tipoventa = 1 THEN IFNULL(v.pagototal,0) END),0) AS 'VENTAS MOSTRADOR " & antepasado & "'," &
                        " IFNULL(SUM(CASE WHEN DATE(v.fechaalta) = '" & antepasado & "' AND id_tipoventa = 2 THEN IFNULL(v.pagototal,0) END),0) AS 'VENTAS DOMICILIO " & antepasado & "'," &
                        " IFNULL(SUM(CASE WHEN DATE(v.fechaalta) = '" & antepasado & "' THEN v.pagototal END),0) AS 'VENTAS TOTALES " & antepasado & "'," &
                        " IFNULL(SUM(CASE WHEN DATE(v.fechaalta) = '" & pasado & "' and id_tipoventa = 1 THEN 1 ELSE 0 END),0) AS 'PERSONAS MOSTRADOR " & pasado & "'," &
                        " IFNULL(SUM(CASE WHEN DATE(v.fechaalta) = '" & pasado & "' and id_tipoventa = 2 THEN 1 ELSE 0 END),0) AS 'PERSONAS DOMICILIO " & pasado & "'," &
                        " IFNULL(SUM(CASE WHEN DATE(v.fechaalta) = '" & pasado & "' THEN 1 ELSE 0 END),0) AS 'PERSONAS TOTALES " & pasado & "'," &
                        " IFNULL(SUM(CASE WHEN DATE(v.fechaalta) = '" & antepasado & "' AND id_tipoventa = 1 THEN 1 ELSE 0 END),0) AS 'PERSONAS MOSTRADOR " & antepasado & "'," &
                        " IFNULL(SUM(CASE WHEN DATE(v.fechaalta) = '" & antepasado & "' AND id_tipoventa = 2 THEN 1 ELSE 0 END),0) AS 'PERSONAS DOMICILIO " & antepasado & "'," &
                        " IFNULL(SUM(CASE WHEN DATE(v.fechaalta) = '" & antepasado & "' THEN 1 ELSE 0 END),0) AS 'CLIENTES " & antepasado & "'," &
                        " COUNT(DISTINCT CASE WHEN DATE(v.fechaalta) = '" & pasado & "' THEN t.id_usuariorepartidor end) AS 'REPARTIDOR " & pasado & "'," &
                        " COUNT(DISTINCT CASE WHEN DATE(v.fechaalta) = '" & antepasado & "' THEN t.id_usuariorepartidor end) AS 'REPARTIDOR " & antepasado & "'" &
                        " FROM venta v" &
                        " INNER JOIN sucursal s ON s.id_sucursal = v.id_sucursal" &
                        " INNER JOIN tiempo t" & vbTab & "ON t.id_venta = v.id_venta AND t.id_ventasucursal = v.id_sucursal" &
                        " WHERE DATE(v.fechaalta) IN ('" & pasado & "','" & antepasado & "')" &
                        " AND v.id_tipoventa IN(1,2) AND s.id_zona = '" & CInt(Me.cmbZona.SelectedValue) & "' AND v.status = 1 GROUP BY s.id_sucursal;"

            totales = cnx.DataTable(strSQL)
            If totales.Rows.Count <= 0 Then
                ShowMessage.ShowMsg("NO HAY REGISTROS EN ESTE PERIODO DE TIEMPO", ShowMsgImage.Info)
                Return True
            End If


            If Not dataHoras.Columns.Contains("inicio") Then
                dataHoras.Columns.Add("inicio")
            End If

            If Not dataHoras.Columns.Contains("fin") Then
                dataHoras.Columns.Add("fin")
            End If


            ' Splits the range into one-hour slots, with the last slot cut at the end time. For
            ' example, 08:30 to 11:00 gives 08:30-09:30, 09:30-10:30 and 10:30-11:00.
            Dim iniciox As DateTime = Me.hora1.Value
            Dim finx As DateTime = Me.hora2.Value
            Dim ini As String
            Dim fin As String

            While iniciox < finx
                ini = iniciox.ToString("HH:mm")
                iniciox = iniciox.AddHours(1)
                If iniciox > finx Then
                    fin = finx.ToString("HH:mm")
                Else
                    fin = iniciox.ToString("HH:mm")
                End If

                dataHoras.Rows.Add(ini, fin)
            End While

            Dim camposTabla As String = ""
            Dim camposTablaPre As String = ""
            ' Inside this loop x is the DataRow of the slot, not the x field. Each slot adds a
            ' half-open [inicio, fin) sum per date. The pasado alias uses " - " and the antepasado
            ' alias uses "- ", which keeps the column names of the two dates distinct.
            For Each x As DataRow In dataHoras.Rows
                camposTabla = camposTabla & " ,TRUNCATE(SUM(CASE WHEN DATE(im.fechaalta) = '" & pasado & "' AND TIME(im.fechaalta) >= '" & x(0) & "' AND TIME(im.fechaalta) < '" & x(1) & "' THEN imd.cantidad ELSE 0 END),2) AS '" & x(0) & " - " & x(1) & "'"
                camposTablaPre = camposTablaPre & " ,TRUNCATE(SUM(CASE WHEN DATE(im.fechaalta) = '" & antepasado & "' AND TIME(im.fechaalta) >= '" & x(0) & "' AND TIME(im.fechaalta) < '" & x(1) & "' THEN imd.cantidad ELSE 0 END),2) AS '" & x(0) & "- " & x(1) & "'"
            Next

            ' Column order matters downstream: the antepasado total sits at index 3 plus the slot
            ' count, e.g. index 6 with three slots. leyendasTotales and llenadoGrid locate the two
            ' halves from that index. Rows are sorted by article name, which the matching in
            ' llenadoGrid depends on.
            strSQL = " SELECT s.id_sucursal,a.nombre, TRUNCATE(SUM(CASE WHEN DATE(im.fechaalta) = '" & pasado & "'  THEN imd.cantidad ELSE 0 END),2) AS '" & pasado & "'" &
                     camposTabla &
                     " ,TRUNCATE(SUM(CASE WHEN DATE(im.fechaalta) = '" & antepasado & "' THEN imd.cantidad ELSE 0 END),2) AS '" & antepasado & "'" &
                     camposTablaPre &
                     " FROM inventariomovimiento im" &
                     " INNER JOIN sucursal s ON (s.id_sucursal = im.id_sucursal)" &
                     " INNER JOIN inventariomovimientodetalle imd ON(imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_sucursal = im.id_sucursal)" &
                     " INNER JOIN articulo a ON(a.id_articulo = imd.id_articulo)" &
                     " INNER JOIN filtroarticulos fa ON fa.id_articulo = imd.id_articulo" &
                     " WHERE DATE(im.fechaalta) IN ('" & pasado & "' ,'" & antepasado & "')" &
                     " AND id_tipomovimientoinventario = 15 AND s.id_zona = '" & CInt(Me.cmbZona.SelectedValue) & "' AND imd.status = 1 AND im.status = 1 AND fa.id_tiporeporte = 2 and fa.status = 1" &
                     " GROUP BY s.id_sucursal,a.id_articulo ORDER BY a.nombre ;"
            articulos.Rows.Add()
            articulos = cnx.DataTable(strSQL)

            If articulos.Rows.Count <= 0 Then
                ShowMessage.ShowMsg("NO HAY REGISTROS EN ESTE PERIODO DE TIEMPO", ShowMsgImage.Info)
                Return True
            End If

        Catch ex As Exception
            ' An exception is logged and treated like an empty result, so TSGenerar_Click stops.
            cnx.Log(ex.Message, Me.Name, "consulta")
            Return True
        End Try

        Return False

    End Function 'ok

    ''' <summary>
    ''' Sizes t for one branch and writes the row labels. With general False it builds six rows for
    ''' the branch grid; with general True it builds fifteen rows laid out like agregarFila.
    ''' </summary>
    Private Sub leyendasTotales(pasado As String, antepasado As String, ByRef t As DataTable, tableComparacion As DataTable, Optional muchasVeces As Boolean = False, Optional repetir As Boolean = True, Optional general As Boolean = False, Optional sucursal As String = "")
        Try
            ' Short path: only writes the branch name into the next column of row 0.
            If Me.repeticion2 = True And repetir = False Then
                repetir = False
                t.Rows(0)(columnas) = sucursal
                columnas += 1
                Exit Sub
            End If

            Dim pos = 0
            Dim col As DataColumnCollection
            col = tableComparacion.Columns

            ' pos is the antepasado total's index minus one; e.g. with three slots the index is 6,
            ' so five columns are added.
            If col.Contains(antepasado) Then
                pos = col.IndexOf(antepasado) - 1
            End If

            For z As Integer = 1 To pos
                t.Columns.Add()
            Next

            ' The heading row writes columns 1-6, so t needs at least seven columns. With pos 5
            ' the loop adds columns 5 and 6.
            If t.Columns.Count <= 6 Then
                For i As Integer = t.Columns.Count To 6
                    t.Columns.Add()
                Next
            End If

            ' Row 0 holds headings. With general False, rows 1 and 2 carry the VENTAS and PERSONAS
            ' values and rows 3-5 are left for llenadoGrid, which writes its header at row 4 and
            ' starts article rows at row 5.
            t.Rows.Add()
            boundTotales.Rows.Add()

            If general = False Then
                t.Rows(0)(1) = "VENTAS MOST. " & pasado & ""
                t.Rows(0)(2) = "VENTAS DOM. " & pasado & ""
                t.Rows(0)(3) = "VENTAS TOT." & pasado
                t.Rows(0)(4) = "VENTAS MOST. " & antepasado & ""
                t.Rows(0)(5) = "VENTAS DOM. " & antepasado & ""
                t.Rows(0)(6) = "VENTAS TOT. " & antepasado

                t.Rows.Add()
                t.Rows(1)(0) = "VENTAS"

                t.Rows.Add()
                t.Rows(2)(0) = "PERSONAS"

                t.Rows.Add()
                t.Rows.Add()
                t.Rows.Add()
            Else
                ' Fourteen more rows give fifteen in all; labels go in rows 1-10, matching the
                ' rows llenadoGrid fills in tableGeneral.
                For j As Integer = 0 To 13
                    t.Rows.Add()
                Next
                t.Rows(1)(0) = "VENTAS MOST. " & pasado & ""
                t.Rows(2)(0) = "VENTAS DOM. " & pasado & ""
                t.Rows(3)(0) = "VENTAS TOT." & pasado
                t.Rows(4)(0) = "VENTAS MOST. " & antepasado & ""
                t.Rows(5)(0) = "VENTAS DOM. " & antepasado & ""
                t.Rows(6)(0) = "VENTAS TOT. " & antepasado
                t.Rows(7)(0) = "PERSONAS " & pasado & ""
                t.Rows(8)(0) = "PERSONAS " & antepasado & ""
                t.Rows(9)(0) = "REPARTIDOR DE " & pasado
                t.Rows(10)(0) = "REPARTIDOR DE " & antepasado

                t.Rows(0)(columnas) = sucursal
                columnas += 1

            End If
            If repetir = False Then
                repeticion2 = True
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "leyendasTotales")
        End Try
    End Sub 'ok

    ''' <summary>
    ''' Builds the tabs in the order the branch reader returns them, then the GENERAL tab last. It
    ''' depends on consulta having filled totales, articulos and dataHoras.
    ''' </summary>
    Private Sub crearTabs()
        Try
            Dim tableBound As DataTable

            Dim lector As MySql.Data.MySqlClient.MySqlDataReader

            columnas = 1
            Me.tbReporte.TabPages.Clear()
            Dim Query As String = ""
            Dim pasado, antepasado As String
            pasado = funciones.ConvertirFechaaMysql(dtpFecha.Value.AddDays(-7))
            antepasado = funciones.ConvertirFechaaMysql(dtpFecha.Value.AddDays(-14))

            ' tableGeneral starts as the list of configured article names, sorted like the article
            ' query, in column 0.
            Query = "select a.nombre from filtroarticulos fa inner join articulo a on a.id_articulo = fa.id_articulo where fa.id_tiporeporte = 2 and fa.status = 1 order by a.nombre;"
            tableGeneral = cnx.DataTable(Query)

            ' This blank row plus the thirteen inserted by agregarFila put the first article name
            ' at row 14, where llenadoGrid starts matching.
            Dim fw = tableGeneral.NewRow()
            tableGeneral.Rows.InsertAt(fw, 0)

            agregarFila(pasado, antepasado)

            Query = "SELECT id_sucursal,nombre FROM sucursal WHERE id_zona = '" & CInt(Me.cmbZona.SelectedValue) & "' and venta = 1;"
            lector = cnx.consulta(Query)

            ' The reader stays open for the whole loop and is closed before cnx.Desconectar.
            While lector.Read()
                t.Columns.Clear()
                t.Clear()

                Me.myTabPage = New TabPage

                Me.myTabPage.Text = lector.GetValue(1)
                Me.myTabPage.Name = lector.GetValue(1)
                Me.tbReporte.TabPages.Add(Me.myTabPage)

                ' Only branches with a totales row get a grid and a tableGeneral column. The
                ' others get a red message label instead.
                Dim filtrar = From datos In totales.AsEnumerable()
                              Where datos.Field(Of Integer)("id_sucursal") = lector.GetValue(0)
                              Select datos

                If filtrar.Count > 0 Then
                    tableBound = filtrar.CopyToDataTable

                    leyendasTotales(pasado, antepasado, t, articulos)

                    llenadoGrid(pasado, antepasado, tableBound, t, lector, articulos)

                    Dim dtg = New DataGridView
                    dtg.ScrollBars = Windows.Forms.ScrollBars.Both
                    dtg.Name = "dtg" & lector.GetValue(1)
                    dtg.Width = 1158
                    dtg.Height = 450
                    dtg.RowHeadersVisible = False

                    dtg.BorderStyle = BorderStyle.FixedSingle
                    dtg.AllowUserToAddRows = False
                    dtg.AllowUserToDeleteRows = False
                    dtg.AllowUserToOrderColumns = False
                    dtg.AllowUserToResizeColumns = False
                    dtg.AllowUserToResizeRows = False
                    dtg.ReadOnly = True
                    dtg.Font = New Font("Segoe UI", 12, FontStyle.Regular)
                    dtg.ColumnHeadersVisible = False

                    ' A copy is bound because t is cleared and reused for the next branch.
                    dtg.DataSource = t.Copy

                    Me.myTabPage.Controls.Add(dtg)
                Else
                    Dim error2 As New Label
                    error2.Name = "ERROR" & lector.GetValue(1)
                    error2.ForeColor = Color.Red
                    error2.Width = 700
                    error2.Font = New Font("Segoe UI", 16, FontStyle.Bold)
                    error2.Height = 300
                    error2.Text = "NO HUBO VENTAS EN " & lector.GetValue(1)
                    ' Centers the label on the tab control and then shifts it by (100, 50). For
                    ' example, a 1200x500 tab control puts it at (350, 150).
                    Dim positionx As Integer = (Me.tbReporte.Width / 2)
                    Dim positiony As Integer = (Me.tbReporte.Height / 2)
                    Dim x As Integer = (error2.Width / 2)
                    Dim y As Integer = (error2.Height / 2)
                    Dim bueno As Integer = positionx - x
                    Dim buenoy As Integer = positiony - y
                    error2.Location = New Point(bueno + 100, buenoy + 50)
                    Me.myTabPage.Controls.Add(error2)
                End If
            End While

            lector.Close()
            cnx.Desconectar()

            tabGeneral()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "crearTabs")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts thirteen blank rows at the top and labels rows 1-10 with the ten totals lines. Rows
    ''' 11-13 stay free, and llenadoGrid writes the pasado label into row 13.
    ''' </summary>
    Private Sub agregarFila(pasado As String, antepasado As String)
        Dim a = tableGeneral.NewRow()
        tableGeneral.Rows.InsertAt(a, 0)
        Dim b = tableGeneral.NewRow()
        tableGeneral.Rows.InsertAt(b, 0)
        Dim c = tableGeneral.NewRow()
        tableGeneral.Rows.InsertAt(c, 0)
        Dim d = tableGeneral.NewRow()
        tableGeneral.Rows.InsertAt(d, 0)
        Dim e = tableGeneral.NewRow()
        tableGeneral.Rows.InsertAt(e, 0)
        Dim f = tableGeneral.NewRow()
        tableGeneral.Rows.InsertAt(f, 0)
        Dim g = tableGeneral.NewRow()
        tableGeneral.Rows.InsertAt(g, 0)
        Dim h = tableGeneral.NewRow()
        tableGeneral.Rows.InsertAt(h, 0)
        Dim j = tableGeneral.NewRow()
        tableGeneral.Rows.InsertAt(j, 0)
        Dim k = tableGeneral.NewRow()
        tableGeneral.Rows.InsertAt(k, 0)
        Dim l = tableGeneral.NewRow()
        tableGeneral.Rows.InsertAt(l, 0)
        Dim m = tableGeneral.NewRow()
        tableGeneral.Rows.InsertAt(m, 0)
        Dim n = tableGeneral.NewRow()
        tableGeneral.Rows.InsertAt(n, 0)

        tableGeneral.Rows(1)(0) = "VENTAS MOST. " & pasado & ""
        tableGeneral.Rows(2)(0) = "VENTAS DOM. " & pasado & ""
        tableGeneral.Rows(3)(0) = "VENTAS TOT." & pasado
        tableGeneral.Rows(4)(0) = "VENTAS MOST. " & antepasado & ""
        tableGeneral.Rows(5)(0) = "VENTAS DOM. " & antepasado & ""
        tableGeneral.Rows(6)(0) = "VENTAS TOT. " & antepasado
        tableGeneral.Rows(7)(0) = "PERSONAS " & pasado & ""
        tableGeneral.Rows(8)(0) = "PERSONAS " & antepasado & ""
        tableGeneral.Rows(9)(0) = "REPARTIDOR DE " & pasado
        tableGeneral.Rows(10)(0) = "REPARTIDOR DE " & antepasado
    End Sub

    ''' <summary>
    ''' Fills t for one branch and adds that branch's column to tableGeneral. boundtable holds the
    ''' branch's totales row, lector is on the branch, and tableComparacion is articulos.
    ''' </summary>
    Private Sub llenadoGrid(pasado As String, antepasado As String, boundtable As DataTable, ByRef t As DataTable, lector As MySql.Data.MySqlClient.MySqlDataReader, tableComparacion As DataTable)
        Try
            Dim htp As Integer
            Dim front As Integer = 0
            ' Sales sums go to row 1 as currency, e.g. 1234.5 becomes "$1,234.50". The sale counts
            ' go to row 2. front becomes 4, the header row left blank by leyendasTotales.
            For Each fila As DataRow In boundtable.Rows
                t.Rows(1)(1) = Format(fila(1), "$#,#0.00")
                t.Rows(1)(2) = Format(fila(2), "$#,#0.00")
                t.Rows(1)(3) = Format(fila(3), "$#,#0.00")
                t.Rows(1)(4) = Format(fila(4), "$#,#0.00")
                t.Rows(1)(5) = Format(fila(5), "$#,#0.00")
                t.Rows(1)(6) = Format(fila(6), "$#,#0.00")
                t.Rows(2)(1) = fila(7)
                t.Rows(2)(2) = fila(8)
                t.Rows(2)(3) = fila(9)
                t.Rows(2)(4) = fila(10)
                t.Rows(2)(5) = fila(11)
                t.Rows(2)(6) = fila(12)
                front = 4
            Next

            ' The header lines up with the article rows below: name in column 0, day total under
            ' "CANTIDAD", and slot quantities from column 2.
            t.Rows(front)(0) = pasado
            t.Rows(front)(1) = "CANTIDAD"

            Dim e As DataColumnCollection
            htp = 2

            For Each hora As DataRow In dataHoras.Rows
                t.Rows(front)(htp) = hora(0) & " - " & hora(1)
                htp += 1
            Next

            Dim boundp As New DataTable("bound")

            Dim filtrar = From datos In tableComparacion.AsEnumerable()
                          Where datos.Field(Of Integer)("id_sucursal") = lector.GetValue(0)
                          Select datos


            ' A branch with totals but no article rows keeps only its totals in t and gets no
            ' tableGeneral column.
            If filtrar.Count <= 0 Then Exit Sub

            boundp = filtrar.CopyToDataTable
            e = boundp.Columns
            Dim indicePasado As Integer = 0
            ' indicePasado marks where the antepasado half of each article row begins.
            If e.Contains(antepasado) Then
                indicePasado = e.IndexOf(antepasado)
            End If

            tableGeneral.Rows(13)(0) = pasado
            Dim contador As Integer = 14

            tableGeneral.Columns.Add()

            tableGeneral.Rows(0)(tableGeneral.Columns.Count - 1) = lector(1)

            ' First pass only. Three rows are added, and x becomes the last index; the article
            ' names from row 14 are then copied downward with one row per name. With two articles,
            ' names sit at rows 14-15, row 17 later gets the antepasado label, the copies sit at
            ' rows 18-19 (x = 18), and row 20 stays blank.
            If llenado = False Then

                tableGeneral.Rows.Add()
                tableGeneral.Rows.Add()
                tableGeneral.Rows.Add()

                x = tableGeneral.Rows.Count - 1
                Dim final As Integer = tableGeneral.Rows.Count
                Dim final2 As Integer = final - 4

                For i As Integer = 14 To final2 Step 1
                    tableGeneral.Rows(tableGeneral.Rows.Count - 1)(0) = tableGeneral.Rows(i)(0)
                    tableGeneral.Rows.Add()
                Next
            End If

            llenado = True

            ' Walks the branch's articles alongside the label rows. When the labels differ, the
            ' label row gets 0 and i -= 1 retries the same article on the next label. For example,
            ' labels A, B, C against articles A, C give A's value, 0, then C's value. This relies
            ' on both lists sharing the same name order, with the branch's articles drawn from the
            ' configured list.
            For i As Integer = 0 To boundp.Rows.Count - 1
                If Not boundp.Rows(i)(1) Is DBNull.Value Then
                    If tableGeneral.Rows(contador)(0).ToString = boundp.Rows(i)(1).ToString Then
                        tableGeneral.Rows(contador)(tableGeneral.Columns.Count - 1) = boundp.Rows(i)(2)
                    Else
                        tableGeneral.Rows(contador)(tableGeneral.Columns.Count - 1) = 0
                        i -= 1
                    End If
                Else
                    tableGeneral.Rows(contador)(tableGeneral.Columns.Count - 1) = 0
                End If
                contador += 1
            Next

            tableGeneral.Rows(x - 1)(0) = antepasado
            contador = x

            ' Same matching as above, but for the antepasado block starting at x, taking the
            ' antepasado total column.
            For i As Integer = 0 To boundp.Rows.Count - 1
                If Not boundp.Rows(i)(1) Is DBNull.Value Then
                    If tableGeneral.Rows(contador)(0).ToString = boundp.Rows(i)(1).ToString Then
                        tableGeneral.Rows(contador)(tableGeneral.Columns.Count - 1) = boundp.Rows(i)(indicePasado)
                    Else
                        tableGeneral.Rows(contador)(tableGeneral.Columns.Count - 1) = 0
                        i -= 1
                    End If
                Else
                    tableGeneral.Rows(contador)(tableGeneral.Columns.Count - 1) = 0
                End If
                contador += 1
            Next

            ' Rows 1-6 get the six sales sums as currency. Rows 7-8 end with the total sale counts
            ' of the two dates, and rows 9-10 get the courier counts, matching agregarFila's
            ' labels.
            For Each a As DataRow In boundtable.Rows
                For l As Integer = 1 To 6
                    tableGeneral.Rows(l)(tableGeneral.Columns.Count - 1) = Format(a(l), "$#,#0.00")
                Next
                tableGeneral.Rows(7)(tableGeneral.Columns.Count - 1) = a(7)
                tableGeneral.Rows(7)(tableGeneral.Columns.Count - 1) = a(9)
                tableGeneral.Rows(8)(tableGeneral.Columns.Count - 1) = a(12)
                tableGeneral.Rows(9)(tableGeneral.Columns.Count - 1) = a(13)
                tableGeneral.Rows(10)(tableGeneral.Columns.Count - 1) = a(14)

                front = 11
            Next

            ' Each article's pasado half goes into the last row, from name through the slots
            ' (source column co2 to column co2-1), and a fresh row is added. This leaves one blank
            ' row after the block.
            For Each a As DataRow In boundp.Rows
                Dim co2 As Integer = 1

                For co2 = 1 To (boundp.Columns.Count - 1)
                    If co2 < indicePasado Then
                        t.Rows(t.Rows.Count - 1)(co2 - 1) = a(co2)
                    Else
                        Exit For
                    End If
                Next

                t.Rows.Add()
            Next

            ' One more row is added on top of the blank one, so a spacer separates the two blocks
            ' before the antepasado header.
            t.Rows.Add()
            t.Rows(t.Rows.Count - 1)(0) = antepasado
            t.Rows(t.Rows.Count - 1)(1) = "CANTIDAD"

            htp = 2

            For Each j As DataRow In dataHoras.Rows
                t.Rows(t.Rows.Count - 1)(htp) = j(0) & " - " & j(1)
                htp += 1
            Next

            t.Rows.Add()

            Dim vuelta As Integer = 1

            ' Writes the name in column 0 and the antepasado total and slots from column 1 onward,
            ' so the values line up under "CANTIDAD" and the slot headers.
            For Each a As DataRow In boundp.Rows
                Dim co2 As Integer = indicePasado

                For co2 = indicePasado To boundp.Columns.Count - 1
                    t.Rows(t.Rows.Count - 1)(0) = a(1)
                    t.Rows(t.Rows.Count - 1)(vuelta) = a(co2)
                    vuelta += 1
                Next

                vuelta = 1
                t.Rows.Add()
            Next

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenadoGrid")
        End Try
    End Sub 'ok

    ''' <summary>
    ''' Writes the text into column 0 of tableGeneral's last row; col is local, so every call
    ''' targets column 0.
    ''' </summary>
    Private Sub datosGeneral(datos As String)
        Dim col As Integer = 0

        tableGeneral.Rows(tableGeneral.Rows.Count - 1)(col) = datos

        col += 1
    End Sub 'ok

    ''' <summary>
    ''' The GENERAL grid is bound to tableGeneral itself, not a copy, so it shows whatever
    ''' tableGeneral holds.
    ''' </summary>
    Private Sub tabGeneral()
        Dim dt As New DataGridView
        dt.ScrollBars = Windows.Forms.ScrollBars.Both
        Me.myTabPage = New TabPage

        Me.myTabPage.Text = "GENERAL"
        Me.myTabPage.Name = "GENERAL"
        Me.tbReporte.TabPages.Add(Me.myTabPage)

        dt = New DataGridView
        dt.ScrollBars = Windows.Forms.ScrollBars.Both
        dt.Name = "dtggeneral"
        dt.Width = 1158
        dt.Height = 450
        dt.RowHeadersVisible = False

        dt.BorderStyle = BorderStyle.FixedSingle
        dt.AllowUserToAddRows = False
        dt.AllowUserToDeleteRows = False
        dt.AllowUserToOrderColumns = False
        dt.AllowUserToResizeColumns = False
        dt.AllowUserToResizeRows = False
        dt.ReadOnly = True
        dt.Font = New Font("Segoe UI", 12, FontStyle.Regular)
        dt.ColumnHeadersVisible = False

        dt.DataSource = tableGeneral

        Me.myTabPage.Controls.Add(dt)
    End Sub 'ok

    Private Sub limpiarGrids()
        For Each pagina As TabPage In Me.tbReporte.TabPages
            For Each c As Control In pagina.Controls
                If TypeOf c Is DataGridView Then
                    limpiar(CType(c, DataGridView))
                End If
            Next
        Next
    End Sub 'ok

    ''' <summary>
    ''' Unbinds and empties a grid that has rows; a grid with no rows is left as it is.
    ''' </summary>
    Private Sub limpiar(DataGrid As DataGridView)
        Try
            With DataGrid
                If .RowCount > 0 Then
                    .DataSource = ""
                    .Columns.Clear()
                    .Rows.Clear()
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiar")
        End Try
    End Sub 'ok

    ''' <summary>
    ''' Each tab is selected before its grids are colored and sized, and the first tab is selected
    ''' again at the end.
    ''' </summary>
    Private Sub seleccionarTodo()
        Dim i = 0
        Try
            For Each s As TabPage In Me.tbReporte.TabPages
                Me.tbReporte.SelectedIndex = i

                For Each c As Control In s.Controls
                    If TypeOf c Is DataGridView Then
                        funciones.AlternarColoresGrid(CType(c, DataGridView))
                        ajustar(CType(c, DataGridView))
                    End If
                Next

                i += 1
            Next
            Me.tbReporte.SelectedIndex = 0

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "seleccionarTodo")
        End Try
    End Sub 'ok

    ''' <summary>
    ''' Sizing and freezing column 0 happen only when there are rows. Every column after the label
    ''' column is right-aligned.
    ''' </summary>
    Private Sub ajustar(DataGrid As DataGridView)
        Try
            With DataGrid
                If .RowCount > 0 Then
                    .AutoResizeColumns()
                    .Columns(0).Frozen = True
                End If

                For i As Integer = 1 To DataGrid.Columns.Count - 1 Step 1
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                Next
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ajustar")
        End Try
    End Sub 'ok

    ''' <summary>
    ''' Appends six rows to articulos, each with its text in column 0.
    ''' </summary>
    Private Sub crearLeyendas()
        Try
            Dim arrayLeyendas() As String = {"VENTAS PASADAS", "VENTAS ANTEPASADAS", "PRONOSTICO DE VENTAS", "FUTURO CLIENTES", "FUTURO MOSTRADOR", "FUTURO DOMICILIO"}
            Dim i As Integer = 0

            For Each c In arrayLeyendas
                articulos.Rows.Add()
                i = articulos.Rows.Count - 1
                articulos.Rows(i)(0) = c
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "crearLeyendas")
        End Try
    End Sub 'ok

    Private Sub gridFormato()
        Try
            Me.gridReporte.AutoResizeColumns()
            Me.gridReporte.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridFormato")
        End Try
    End Sub 'ok

    ''' <summary>
    ''' Each grid goes to a worksheet named after its tab, using one Excel application and workbook;
    ''' GuardarLibroExcel then receives Ruta_Libro.
    ''' </summary>
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click

        Me.ProgressBarAreas.Visible = True
        Dim Ruta_Libro As String = ""

        Try
            Dim App_Excel As Excel.Application = funciones.crearAppExcel()
            Dim Libros_Excel As Excel.Workbooks = funciones.crearLibrosExcel(App_Excel)
            Dim Libro_Excel As Excel.Workbook = funciones.crearLibroExcel(Libros_Excel)

            If Me.tbReporte.TabCount = 0 Then
                ShowMessage.ShowMsg("No hay datos que envíar a Excel")
                Exit Sub
            End If

            With funciones
                For Each s As TabPage In Me.tbReporte.TabPages
                    For Each c In s.Controls
                        If TypeOf c Is DataGridView Then
                            funciones.GridAExcelPestaña(CType(c, DataGridView), Me.ProgressBarAreas, Me.lblPorcentaje, App_Excel, Libros_Excel, Libro_Excel, s.Text, False)
                        End If
                    Next
                Next

                .GuardarLibroExcel(Ruta_Libro, App_Excel, Libros_Excel, Libro_Excel)
            End With

            Me.lblPorcentaje.Visible = False
            Me.ProgressBarAreas.Visible = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSExcel_Click")
        End Try
    End Sub 'ok

    Private Sub FormReportePronosticoVentas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ds As New DataTable
        ' Each image row is converted in turn, so with several rows the last one is what the
        ' PictureBox gets.
        ds = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In ds.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        Me.PictureBox1.BackgroundImage = imglogo
    End Sub
End Class
