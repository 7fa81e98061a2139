''' <summary>
''' Builds a per-branch daily sales projection for one article, shows the daily quantities month by
''' month, and lets the user adjust and save that projection. Load fills the logo, the weekday list
''' and the branch combo, then limpiar resets gridProyeccion to one zeroed row per active selling
''' branch. btnBuscar puts the chosen article's id in lbIDArticulo and its name in txtArticulo.
''' TSReporte_Click then rebuilds one tab per month, each with a grid of daily quantities from
''' inventory movements of type 15, and fills gridProyeccion with averages split into 30/50/20
''' parts. Editing a projection re-splits it through CellEndEdit, and TSGuardar inserts every
''' positive projection, then calls limpiar.
''' </summary>
Public Class FormProyeccionArticulos
    ''' <summary>
    ''' Used for every query, insert and error log in the form.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Points only at the tab created last; TSReporte_Click reassigns it for each month and sizes
    ''' that month's grid from it.
    ''' </summary>
    Friend WithEvents myTabPage As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Assigned in gridProyeccion_EditingControlShowing, so cellTextBox_KeyPress receives
    ''' keystrokes from whichever cell editor is currently open.
    ''' </summary>
    Private WithEvents cellTextBox As System.Windows.Forms.DataGridViewTextBoxEditingControl
#Region "Controles"

    Private Sub FormProyeccionArticulos_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape first closes the weekday panel when it is open. Only a second Escape
                ' reaches TSSalir and closes the form.
                If panelDias.Visible Then
                    panelDias.Visible = False
                    Exit Sub
                End If
                TSSalir.PerformClick()
        End Select
    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Produces one tab per month in fecha1..fecha2, holding daily quantities per branch with an
    ''' average row. It also writes each branch's overall daily average into gridProyeccion. Any
    ''' exception is logged and zeroes the projection columns.
    ''' </summary>
    Private Sub TSReporte_Click(sender As System.Object, e As System.EventArgs) Handles TSReporte.Click
        Dim fechas As New DataTable("meses")
        Dim datos As DataTable
        Dim sucursales As DataTable
        Dim totales As DataTable
        Dim grid As DataGridView
        Dim count As Integer
        Dim decimales As Decimal
        Dim proyeccion As Decimal
        Dim FECHA_1 As String = ""
        Dim FECHA_2 As String = ""
        Dim select_promedio As String = ""
        Dim prom_inventario As Decimal
        Dim drv As DataRowView
        Dim condicion_suc As String
        Dim condicion_suc_i As String
        Dim condition_sucursal As String = ""
        Dim datos_text As String
        Dim total_sucursal As Decimal
        Dim porcentaje30, porcentaje50, porcentaje20 As Decimal
        Dim f As Integer
        sucursales = New DataTable("sucursales")
        condicion_suc = ""
        condicion_suc_i = ""
        datos_text = ""
        datos = New DataTable("datos")
        count = 0
        prom_inventario = 0
        proyeccion = 0
        decimales = 0
        totales = New DataTable("totales")

        Try
            ' Reloads gridProyeccion with zeroed rows, so branches that receive no value in this
            ' run show 0 and not a value from an earlier run.
            llenarSucursal()
            If Not totales.Columns.Contains("sucursal") Then
                totales.Columns.Add("sucursal", Type.GetType("System.String"))
            End If
            If Not totales.Columns.Contains("total") Then
                totales.Columns.Add("total", Type.GetType("System.Decimal"))
            End If

            ' totales gathers each branch's sum across all months of the run, so it must start
            ' empty.
            totales.Rows.Clear()

            'elimina las tabs de periodos diferentes
            Dim paginas As List(Of TabPage) = TabControl1.TabPages.Cast(Of TabPage)().ToList()
            ' Old month tabs and their grids are removed and disposed before the date checks
            ' below. An invalid range therefore leaves the tab control empty.
            TabControl1.Controls.Clear()
            For Each pagina As TabPage In paginas
                funciones.LiberarControles(pagina)
                pagina.Dispose()
            Next

            'guarda los días seleccionados
            For Each drv In ListBox1.SelectedItems
                ' Builds a comma list of the selected day numbers; for example, LUNES and VIERNES
                ' give "2, 6".
                If Trim(datos_text).Length = 0 Then
                    datos_text += drv.Row.Item(0).ToString
                Else
                    datos_text += (", " & drv.Row.Item(0).ToString)
                End If
            Next
            ' With no day selected, no weekday filter is added and every day of the range counts.
            If Trim(datos_text).Length > 0 Then
                ' Day values 1 to 7 come from Load, where 1 is DOMINGO; this matches MySQL
                ' DAYOFWEEK, which starts on Sunday.
                condicion_suc = " and dayofweek(fechas) in (" & datos_text & ") "
                condicion_suc_i = " and dayofweek(i.fechaalta) in (" & datos_text & ") "
            End If

            'verifica fecha
            If fecha1.Value.Date > fecha2.Value.Date Then
                ShowMsg("Verifique el periodo de fechas por favor.", ShowMsgImage.Alert)
                fecha1.Focus()
                Exit Sub
            End If
            If Trim(lbIDArticulo.Text).Length = 0 Then
                ShowMsg("Seleccione un artículo por favor.", ShowMsgImage.Alert)
                txtArticulo.Focus()
                Exit Sub
            End If
            'Convetir fechas
            FECHA_1 = funciones.ConvertirFechaaMysql(fecha1.Value)
            FECHA_2 = funciones.ConvertirFechaaMysql(fecha2.Value)
            ' Value 0 is the "all branches" entry added in Load, so it adds no branch filter.
            If cmbSucursal.SelectedValue > 0 Then
                condition_sucursal = " and id_sucursal ='" & cmbSucursal.SelectedValue & "' "
            End If
            ' Each branch row here becomes one quantity column in the monthly grids.
            ' gridProyeccion, however, always lists every selling branch.
            sucursales = cnx.DataTable("select id_sucursal,nombre,clave from sucursal where venta=1 and status=1 " & condition_sucursal & ";")
            For Each row As DataRow In sucursales.Rows
                ' Adds one summed column per branch, aliased to the branch name. The CASE keeps
                ' only movements of that branch dated on the calendar day of the row, and counts
                ' everything else as 0.
                select_promedio += ", sum(CASE WHEN i.id_sucursal ='" & row(0) & "' " & "and date(i.fecha)=date(fechas) THEN ifnull(i.cantidad,0) ELSE 0 END) AS '" & EscaparSql(row(1).ToString) & "' "
            Next
            ' Generates calendar days by adding 0 to 99999 days to 1900-01-01 through five digit
            ' tables. It keeps those in the range and returns one row per month number with its
            ' Spanish name. For example, 15 January to 10 March yields rows for months 1, 2 and 3.
            fechas = cnx.DataTable("select month(fechas),CASE date_format(fechas,'%m') WHEN 1 THEN 'ENERO' WHEN 2 THEN 'FEBRERO' WHEN 3 THEN 'MARZO' WHEN 4 THEN 'ABRIL' WHEN 5 THEN 'MAYO' WHEN 6 THEN 'JUNIO' WHEN 7 THEN 'JULIO' WHEN 8 THEN 'AGOSTO' WHEN 9 THEN 'SEPTIEMBRE' WHEN 10 THEN 'OCTUBRE' WHEN 11 THEN 'NOVIEMBRE' WHEN 12 THEN 'DICIEMBRE' END  as MES from (select adddate('1900-01-01',t4.i*10000 + t3.i*1000 + t2.i*100 + t1.i*10 + t0.i) fechas from (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t0, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t1, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t2, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t3, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t4) v where date(fechas) between '" & FECHA_1 & "' and '" & FECHA_2 & "' group by month(fechas) order by fechas asc;")
            count = 0
            total_sucursal = 0

            For Each row As DataRow In fechas.Rows

                myTabPage = New TabPage()
                ' The month name serves as both the tab caption and the tab name.
                myTabPage.Text = CStr(row(1))
                myTabPage.Name = CStr(row(1))
                TabControl1.TabPages.Add(myTabPage)

                'abrga el DATAGRIDVIEW
                grid = New DataGridView
                grid.ScrollBars = ScrollBars.Both
                grid.Name = "dtg" & row(1).ToString
                ' The grid starts at the tab's size, and its four-side anchor keeps it fitted when
                ' the tab resizes.
                grid.Width = Me.myTabPage.Width
                grid.Height = Me.myTabPage.Height
                grid.RowHeadersVisible = False
                grid.ColumnHeadersHeight = 30
                grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
                grid.BorderStyle = BorderStyle.FixedSingle
                grid.AllowUserToAddRows = False
                grid.AllowUserToDeleteRows = False
                grid.AllowUserToOrderColumns = False
                grid.AllowUserToResizeColumns = False
                grid.AllowUserToResizeRows = False
                grid.ReadOnly = True
                grid.Anchor = CType(((AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
                grid.Font = New Font("Segoe UI", 12, FontStyle.Regular)
                myTabPage.Controls.Add(grid)
                grid.Rows.Clear()
                grid.RowTemplate.Height = 30

                ' Returns one row per calendar day of this month that passes the range and weekday
                ' filters, with column DIA plus one column per branch. The movement subquery is
                ' joined on status alone, so every movement meets every day, and the per-branch
                ' CASE picks the matching date. A day with no movements therefore shows 0 and is
                ' never missing.
                datos = cnx.DataTable("select date_format(fechas,'%d/%m/%Y') as DIA " & select_promedio & "from (select adddate('1900-01-01',t4.i*10000 + " _
                                               & "t3.i*1000 + t2.i*100 + t1.i*10 + t0.i) fechas from (select 0 i union select 1 " _
                                               & "union select 2 union select 3 union select 4 union select 5 union select 6 union " _
                                               & "select 7 union select 8 union select 9) t0, (select 0 i union select 1 union " _
                                               & "select 2 union select 3 union select 4 union select 5 union select 6 union " _
                                               & "select 7 union select 8 union select 9) t1, (select 0 i union select 1 union " _
                                               & "select 2 union select 3 union select 4 union select 5 union select 6 union " _
                                               & "select 7 union select 8 union select 9) t2, (select 0 i union select 1 union " _
                                               & "select 2 union select 3 union select 4 union select 5 union select 6 union " _
                                               & "select 7 union select 8 union select 9) t3, (select 0 i union select 1 union " _
                                               & "select 2 union select 3 union select 4 union select 5 union select 6 union " _
                                               & "select 7 union select 8 union select 9) t4) v " _
                                                & "left join (select i.id_sucursal,id.cantidad as cantidad,date(i.fechaalta) as fecha,i.status from inventariomovimiento i " _
                                                  & "inner join inventariomovimientodetalle id on id.id_inventariomovimiento=i.ID_INVENTARIOMOVIMIENTO " _
                                                  & "and id.id_inventariomovimientosucursal=i.id_sucursal " _
                                                  & "where i.status=1 and id.status=1 " _
                                                  & "and date(i.fechaalta) between '" & FECHA_1 & "' and '" & FECHA_2 & "' " _
                                                  & condicion_suc_i _
                                                  & " and i.id_tipomovimientoinventario=15 " _
                                                  & "and id.id_articulo='" & EscaparSql(lbIDArticulo.Text) & "' " _
                                                  & "and i.id_sucursal in (select id_sucursal from sucursal where venta=1 and status=1) " _
                                                  & ") as i on i.status=1 " _
                                               & "where date(fechas) between '" & FECHA_1 & "' and '" & FECHA_2 & "' " _
                                               & condicion_suc & " and MONTH(fechas)='" & row(0) & "'" _
                                               & " group by fechas order by fechas asc;")

                'obtiene el promedio por dia de la semana selecciona
                datos.Rows.Add("Promedio:")
                decimales = 0
                ' The "Promedio:" row was just appended, so f is the number of real day rows that
                ' serve as the averaging divisor.
                f = datos.Rows.Count - 1
                prom_inventario = 0
                ' Starts at 1 to skip the DIA column; every other column is a branch.
                For j As Integer = 1 To datos.Columns.Count - 1
                    prom_inventario = 0
                    total_sucursal = 0
                    decimales = 0
                    ' Stops before the last row so the appended average row is not summed into
                    ' itself.
                    For k As Integer = 0 To datos.Rows.Count - 2
                        If datos.Rows(k)(j) IsNot DBNull.Value Then
                            prom_inventario += datos.Rows(k)(j)
                        End If
                        ' After the loop this holds the branch's total for the month, which is
                        ' added to totales below.
                        total_sucursal = prom_inventario
                    Next

                    ' A month with no day rows would divide by zero; using 1 makes its average 0.
                    If f <= 0 Then f = 1
                    ' Example: days with 4, 0 and 5 units give 9 / 3 = 3.
                    decimales = Math.Round(prom_inventario / f, 2)
                    'asigna el promedio al datagridview
                    datos.Rows(datos.Rows.Count() - 1).Item(j) = decimales

                    'guarda los totales por sucursal
                    Dim row_t As DataRow
                    ' Branch names may contain quotes, so they are doubled to keep the
                    ' DataTable.Select filter valid. Totals are matched by column name, which is
                    ' the branch name.
                    row_t = totales.Select("sucursal = '" & Replace(datos.Columns(j).ColumnName.ToString(), "'", "''") & "'").FirstOrDefault()
                    If row_t IsNot Nothing Then
                        ' Registro encontrado, puedes acceder a sus propiedades
                        With row_t
                            ' Adds this month's total to the total carried from earlier months.
                            .Item("total") += total_sucursal
                        End With
                    Else
                        ' No se encontró ningún registro con esos criterios
                        totales.Rows.Add(datos.Columns(j).ColumnName.ToString(), total_sucursal)
                    End If

                Next
                ' Running count of day rows across all months processed so far; it is the divisor
                ' of the projection below.
                count += datos.Rows.Count - 1
                'asigna valores proyeccion
                For Each row_l As DataRow In totales.Rows
                    Try
                        ' Finds the gridProyeccion row whose sucursal matches. A failed lookup is
                        ' turned into -1 so that branch is skipped instead of aborting the report.
                        f = funciones.regresarPosicionSinSeleccion(row_l(0), "sucursal", gridProyeccion)
                    Catch ex As Exception
                        f = -1
                    End Try
                    If f >= 0 AndAlso count > 0 Then
                        ' totales and count grow across months, so each pass overwrites the
                        ' projection with total sold divided by days seen so far; the last month's
                        ' pass covers the whole range. Example: 40 units over 16 days gives 2.5,
                        ' which Math.Round to even makes 2. While count is still zero the
                        ' projection is left for a later month.
                        proyeccion = Math.Round((row_l(1) / count))
                        gridProyeccion.Item("proyeccion", f).Value = proyeccion
                        'calcula porcentajes
                        porcentaje30 = Math.Round(proyeccion * 30 / 100)
                        gridProyeccion.Item("porcentaje30", f).Value = porcentaje30
                        porcentaje50 = Math.Round(proyeccion * 50 / 100)
                        gridProyeccion.Item("porcentaje50", f).Value = porcentaje50
                        ' Reads the two parts back from the grid cells just written; they hold the
                        ' same rounded values as the local variables.
                        porcentaje20 = (proyeccion) - (gridProyeccion.Item("porcentaje30", f).Value) - (gridProyeccion.Item("porcentaje50", f).Value)
                        gridProyeccion.Item("porcentaje20", f).Value = porcentaje20
                    End If
                Next

                ' Binding happens after the average row is filled, so that row appears last in the
                ' month grid.
                grid.DataSource = datos
                funciones.AlternarColoresGrid(grid)
                'asinga is es la prieras columna la clove para que no se mueva al decplzar las demas columnas
                With grid
                    If .Columns.Count > 0 Then
                        ' Keeps the DIA column visible while the branch columns scroll sideways.
                        .Columns(0).Frozen = True
                    End If
                End With
            Next

            If panelDias.Visible = True Then panelDias.Visible = False

        Catch ex As Exception
            ' Tabs already built remain, but every projection is reset so partial results cannot
            ' be saved.
            cnx.Log(ex.Message, Me.Name, "TSReporte_Click")
            For Each fila As DataGridViewRow In gridProyeccion.Rows
                fila.Cells("proyeccion").Value = 0
                fila.Cells("porcentaje30").Value = 0
                fila.Cells("porcentaje50").Value = 0
                fila.Cells("porcentaje20").Value = 0
            Next
            ShowMsg("No se pudo generar el reporte.", ShowMsgImage.Alert)
        End Try
    End Sub

#End Region


    Private Sub FormProyeccionArticulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ResulDT As New DataTable
        ResulDT = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' When several active images exist, the last row read is the one shown.
        For Each row In ResulDT.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo
        ' Day numbers 1 to 7 feed the DAYOFWEEK filter built in TSReporte_Click.
        cnx.LlenarList("select 1 as num_dia, 'DOMINGO' as dia  union select 2 as num_dia, 'LUNES' as dia union select 3 as num_dia, 'MARTES' as dia union select 4 as num_dia, 'MIERCOLES' as dia union select 5 as num_dia, 'JUEVES' as dia union select 6 as num_dia, 'VIERNES' as dia union select 7 as num_dia, 'SABADO' as dia", ListBox1, "dia", "num_dia")
        ' The extra row with id 0 is the "show all branches" choice that TSReporte_Click treats as
        ' no filter.
        cnx.LlenarCombo("select 0 as id_sucursal,'Mostrar todas las sucursales' as nombre union select id_sucursal, nombre from sucursal where venta=1 and status=1 order by id_sucursal,nombre asc; ", cmbSucursal, "nombre", "id_sucursal")

        ' limpiar runs here and again in the Shown event.
        limpiar()
    End Sub


#Region "metodos"
    ''' <summary>
    ''' Column order matters elsewhere: proyeccion is column index 3, the only column
    ''' cellTextBox_KeyPress filters. The alias "sucursal" is the column TSReporte_Click searches
    ''' for branch names. Every projection and part starts at 0.0.
    ''' </summary>
    Private Sub llenarSucursal()
        gridProyeccion.DataSource = cnx.DataTable("select id_sucursal,nombre as sucursal,clave,0.0 as proyeccion, " _
                                                  & " 0.0 as porcentaje30, 0.0 as porcentaje50, 0.0 as porcentaje20 " _
                                                  & " from sucursal where venta=1 and status=1;")
    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so a value can sit inside a quoted MySQL literal; for
    ''' example, O'Ne\l becomes O''Ne\\l.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function


#End Region


#Region "Busquedas"
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' The previous article is cleared first, so a search that is cancelled leaves no article
        ' selected, and TSReporte_Click then refuses to run.
        lbIDArticulo.Text = ""
        txtArticulo.Text = ""
        ' Offers each article once, and only articles with active inventory in an active selling
        ' branch. Column 0 goes to lbIDArticulo and column 1 to txtArticulo.
        ClassBusquedas.MuestraInventario(cnx.DataTable("select a.id_articulo,a.nombre " _
                                                       & "from inventario i " _
                                                       & "inner join sucursal s on (s.id_sucursal=i.id_sucursal) " _
                                                       & "inner join articulo a on (a.id_articulo=i.id_articulo) " _
                                                       & "where s.venta=1 and s.status=1 " _
                                                       & "and i.status=1 and a.status=1 group by i.id_articulo;"), lbIDArticulo, txtArticulo, 0, 1, Me, 5)
    End Sub
#End Region

    Private Sub txtArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtArticulo.KeyDown
        If e.KeyCode = Keys.F5 Then
            ' F5 opens the search only while the button is usable, so a disabled search cannot be
            ' bypassed from the keyboard.
            If btnBuscar.Enabled And btnBuscar.Visible Then btnBuscar.PerformClick()
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        panelDias.Visible = False
    End Sub

    Private Sub btnDias_Click(sender As Object, e As EventArgs) Handles btnDias.Click
        ' Unchecking checkDias fires its CheckedChanged only if it was checked, which then clears
        ' the day selection.
        panelDias.Visible = True
        checkDias.Checked = False
    End Sub

    Private Sub cellTextBox_KeyPress(ByVal sender As Object, _
ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
cellTextBox.KeyPress


        'Verifica si hay que hacer algo si no devuelve Nothing
        Dim columna As Integer = gridProyeccion.CurrentCell.ColumnIndex
        ' Column and row are read before the Try, so they describe the cell whose editor sent the
        ' key.
        Dim fila As Integer = gridProyeccion.CurrentCell.RowIndex

        Dim txtBox As TextBox = TryCast(sender, TextBox)

        Try
            If columna = -1 Then Exit Sub
            If fila = -1 Then Exit Sub

            ' Filtering applies only to the proyeccion column (index 3 in llenarSucursal's query).
            If columna = 3 Then
                ' If the editor cannot be cast to a TextBox, every key in this column is rejected.
                If txtBox Is Nothing Then
                    e.Handled = True
                    Exit Sub
                Else
                    'TextBox
                    Dim str As String = Nothing
                    ' ChrW(46), the period, is refused, so projections are typed as whole numbers.
                    If e.KeyChar = Global.Microsoft.VisualBasic.ChrW(46) Then
                        e.Handled = True
                        Exit Sub
                    End If
                    Dim wasDa As Boolean = Char.IsDigit(e.KeyChar)
                    Dim wasCtrl As Boolean = Char.IsControl(e.KeyChar)
                    Dim isDigit As Boolean
                    ' Control characters such as Backspace pass so the text can still be edited.
                    ' Any other non-digit is swallowed.
                    If wasDa OrElse wasCtrl Then
                        isDigit = True
                    Else
                        e.Handled = True
                        Exit Sub
                    End If

                    ' When the whole text is selected, it is emptied first, so a typed digit
                    ' replaces the old value and does not merge with it.
                    If isDigit And txtBox.SelectionLength = txtBox.TextLength Then
                        txtBox.Text = String.Empty
                    End If

                End If

            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes the 30/50/20 split of the edited row's projection whenever an edit ends. An empty
    ''' or unparseable value counts as 0, and 0 zeroes all three parts.
    ''' </summary>
    Private Sub gridProyeccion_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles gridProyeccion.CellEndEdit

        Dim row As DataGridViewRow = gridProyeccion.CurrentRow
        Dim proyeccion As Decimal = 0
        Dim decimales As Decimal = 0
        Try
            If row.Index = -1 Then Exit Sub

            If Trim(Convert.ToString(row.Cells("proyeccion").Value)).Length = 0 Then
                row.Cells("proyeccion").Value = 0
            End If

            Try
                'rellena proyeccion................................................
                If gridProyeccion.Item("proyeccion", row.Index).Value IsNot DBNull.Value Then
                    Try
                        proyeccion = CDec(gridProyeccion.Item("proyeccion", row.Index).Value)
                    Catch ex As Exception
                        proyeccion = 0
                    End Try
                End If
                ' A zero projection clears the parts and returns before the split is computed.
                If proyeccion = 0 Then
                    gridProyeccion.Item("porcentaje30", row.Index).Value = 0
                    gridProyeccion.Item("porcentaje50", row.Index).Value = 0
                    gridProyeccion.Item("porcentaje20", row.Index).Value = 0
                    Exit Sub
                End If
                decimales = Math.Round(proyeccion * 30 / 100)
                gridProyeccion.Item("porcentaje30", row.Index).Value = decimales
                decimales = Math.Round(proyeccion * 50 / 100)
                gridProyeccion.Item("porcentaje50", row.Index).Value = decimales
                ' When both rounded parts come out 0, the whole projection goes to the 30 part.
                ' Example: 1 gives 0.3 → 0 and 0.5 → 0, so p30 = 1 and p20 = 0. TSReporte_Click
                ' instead puts 1 into the 20 part.
                If gridProyeccion.Item("porcentaje30", row.Index).Value = 0 And gridProyeccion.Item("porcentaje50", row.Index).Value = 0 Then
                    gridProyeccion.Item("porcentaje30", row.Index).Value = (proyeccion) - (gridProyeccion.Item("porcentaje30", row.Index).Value) - (gridProyeccion.Item("porcentaje50", row.Index).Value)
                    gridProyeccion.Item("porcentaje20", row.Index).Value = 0
                Else
                    ' Otherwise the 20 part is the remainder; for example, 10 gives 3, 5 and 2.
                    gridProyeccion.Item("porcentaje20", row.Index).Value = (proyeccion) - (gridProyeccion.Item("porcentaje30", row.Index).Value) - (gridProyeccion.Item("porcentaje50", row.Index).Value)
                End If

            Catch ex As Exception
                ' An error during the split resets the whole row to 0 so mismatched parts are
                ' never kept.
                ShowMsg("error al capturar la cantidad.")
                gridProyeccion.Item("proyeccion", row.Index).Value = 0
                gridProyeccion.Item("porcentaje30", row.Index).Value = 0
                gridProyeccion.Item("porcentaje50", row.Index).Value = 0
                gridProyeccion.Item("porcentaje20", row.Index).Value = 0
            End Try
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridProyeccion_CellEndEdit")
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, inserts one proyeccionsucursal row per branch whose projection is above
    ''' 0, stamped with IDSucursal and the date from fechaProyeccion. limpiar then wipes the grid.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Try

            If ShowMsg("Verifique que los datos de la proyección sean correctos." _
                    & vbCrLf & "Proyección de " & txtArticulo.Text & vbCrLf _
                    & "para la Venta del día " & fechaProyeccion.Value.Date _
             , "¿Desea conitnuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                If gridProyeccion.Rows.Count > 0 Then
                    For Each row As DataGridViewRow In gridProyeccion.Rows
                        ' DBNull is tested before the numeric comparison, so empty cells are
                        ' skipped and never compared.
                        If row.Cells("proyeccion").Value IsNot DBNull.Value Then
                            If row.Cells("proyeccion").Value > 0 Then
                                cnx.manipuladorDatos("insert into proyeccionsucursal set fechaalta=now(),id_sucursalalta='" & IDSucursal & "', " _
                                                     & "p30='" & row.Cells("porcentaje30").Value & "', " _
                                                     & "p50='" & row.Cells("porcentaje50").Value & "', " _
                                                     & "p20='" & row.Cells("porcentaje20").Value & "', " _
                                                     & "status=1, id_sucursal='" & row.Cells("id_sucursal").Value & "', " _
                                                     & "proyeccion='" & row.Cells("proyeccion").Value & "', " _
                                                     & "id_articulo='" & EscaparSql(lbIDArticulo.Text) & "', " _
                                                     & "fechaproyeccion = '" & funciones.ConvertirFechaaMysql(fechaProyeccion.Value) & "'; ", False)
                            End If
                        End If
                    Next
                    ' The success message and reset run only when the grid had rows, even if no
                    ' row had a positive projection.
                    ShowMsg("Se guardó la Proyección con éxito", ShowMsgImage.Info)
                    limpiar()
                End If

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub

    Private Sub gridProyeccion_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles gridProyeccion.EditingControlShowing
        Try


            ' Keeps the current editor in cellTextBox so its keystrokes reach
            ' cellTextBox_KeyPress.
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim style As DataGridViewCellStyle = e.CellStyle
            With style
                .Font = New Font(style.Font.FontFamily, 14, FontStyle.Bold)
                .BackColor = Drawing.Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridProyeccion_EditingControlShowing")
        End Try
    End Sub

    Private Sub gridProyeccion_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles gridProyeccion.CurrentCellDirtyStateChanged
        ' Commits the typed value as soon as the cell becomes dirty, instead of waiting for the
        ' user to leave the cell.
        If gridProyeccion.IsCurrentCellDirty Then
            gridProyeccion.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub checkDias_CheckedChanged(sender As Object, e As EventArgs) Handles checkDias.CheckedChanged
        If checkDias.Checked = True Then
            ' Sets SelectedIndex to each day index in turn; turning the box off sets -1, which
            ' clears the selection.
            For i As Integer = 0 To ListBox1.Items.Count - 1
                ListBox1.SelectedIndex = i
            Next
        Else
            ListBox1.SelectedIndex = -1
        End If
    End Sub

    Private Sub FormProyeccionArticulos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs limpiar again once the form is visible, after Load has already called it.
        limpiar()
    End Sub

    ''' <summary>
    ''' Resets the projection grid, the branch filter, the day selection and the article. The month
    ''' tabs from the last report stay in place.
    ''' </summary>
    Public Sub limpiar()
        Try
            llenarSucursal()
            cmbSucursal.SelectedValue = 0
            ListBox1.SelectedIndex = -1
            funciones.AlternarColoresGrid(gridProyeccion)
            lbIDArticulo.Text = ""
            txtArticulo.Text = ""
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiar")
        End Try
    End Sub
End Class
