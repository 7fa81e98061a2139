' Builds a pivot report of units sold per article across the active sales branches for a date
' range, optionally split into individual days, with filters for zone, sale type, article type and
' article. generarReporte reads the branches to show, then the summed sales, then builds a
' zero-filled grid whose value columns are named after each branch clave (or clave plus day
' label), and finally adds every sales row into the cell found by article and column name. Those
' column names and the clave values returned by the sales query must match exactly. The Shown
' handler sets the defaults and fills the combos, and TSLimpiar replays it to reset the form.
Imports MySql.Data.MySqlClient
Public Class FormReporteVentasDeSucursalPorPiezas
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub btnBusquedaArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaArticulo.Click
        checkTodos.Checked = False
        ' Unchecks the all-articles box so the picked article acts as a filter, then offers only
        ' articles stocked at active sales branches; the pick ends up in lblIDArticulo and
        ' txtNombreArticulo.
        ClassBusquedas.MuestraArticulo(cnx.DataTable("select a.id_articulo,a.nombre from inventario i inner join sucursal s on (s.id_sucursal=i.id_sucursal) inner join articulo a on (a.id_articulo=i.id_articulo) where s.venta=1 and s.status=1 and i.status=1 and a.status=1 group by i.id_articulo;"), lblIDArticulo, txtNombreArticulo, 0, 1, Me, 5, Nothing, 0)
    End Sub
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        ' Exporting is skipped when the grid has no rows.
        If gridConcentrado.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, gridConcentrado, lblPorcentaje, "", True, True)
        End If
    End Sub
    Private Sub FormReporteVentasDeSucursalPorPiezas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir_Click(sender, e)
        End If
        If e.KeyCode = Keys.F1 Then
            ' F1 only fires Generar while the button is usable, so it cannot start a second run
            ' while one is in progress.
            If TSGenerar.Visible And TSGenerar.Enabled Then
                TSGenerar.PerformClick()
            End If
        End If
    End Sub

    Private Sub TSGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGenerar.Click
        ' The button stays disabled during the run; generarReporte handles its own errors and
        ' returns normally, so it is always re-enabled.
        TSGenerar.Enabled = False
        generarReporte()
        TSGenerar.Enabled = True
    End Sub

    Private Function EscaparSql(ByVal valor As String) As String
        ' Doubles backslashes and single quotes so the text can sit inside a single-quoted MySQL
        ' literal.
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub generarReporte()
        Dim whereZOna As String = ""
        Dim whereZOna1 As String = ""
        Dim whereArticulo As String = ""
        Dim whereArticulo1 As String = ""
        Dim tabla As New DataTable("movimientos")
        Dim tablaSucursal As New DataTable("sucursales")
        Dim campos As String = ""
        Dim consulta As String = ""
        Dim cont As Integer = 0
        Dim sumaTotal As Decimal = 0
        Dim whereTipoArticulo As New String("")
        Dim whereBusNombre As New String("")
        Dim whereDia As New String("")
        Dim tablaDias As New DataTable("dias")
        Dim whereTipoVenta As String = ""
        Dim selectGroupdia As String = ""
        Dim campoClavedia As String = ""
        Try
            'REINICIAMOS ORIGEN DE DATOS DEL GRID
            gridConcentrado.DataSource = Nothing
            'CREAMOS LA TABLA CON SUCURSALES A MOSTRAR
            If Not tablaSucursal.Columns.Contains("ID_SUCURSAL") Then
                With tablaSucursal
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                    .Columns.Add("CLAVE", Type.GetType("System.String"))
                End With
            Else
                'LIMPIAMOS TABLA
                tablaSucursal.Rows.Clear()
            End If

            ' This first zone fragment has no table alias because the branch query below reads
            ' sucursal directly; it is rebuilt with the s. alias before the later queries.
            If cmbSucursal.SelectedValue > 0 Then
                whereZOna = " and id_zona = '" & cmbSucursal.SelectedValue & "' "
            Else
                whereZOna = ""
            End If

            Dim dataReader As MySqlDataReader = cnx.consulta("select id_sucursal,clave from sucursal where status = 1 and venta=1 " & whereZOna & " order by orden;")
            If dataReader.HasRows Then
                While dataReader.Read

                    ' Column 1 (CLAVE) becomes part of every value column name in the grid, in the
                    ' branch display order.
                    tablaSucursal.Rows.Add(dataReader.GetValue(0), dataReader.GetValue(1))

                End While
            End If
            dataReader.Close()
            ' The reader must be closed and the connection released before the next cnx query
            ' runs.
            cnx.Desconectar()

            Dim fech1 As String = funciones.ConvertirFechaaMysql(fecha1.Value)
            Dim fech2 As String = funciones.ConvertirFechaaMysql(fecha2.Value)

            tabla.Rows.Clear()

            ' The article ID filter only applies when the all-articles box is off and an ID was
            ' picked; the imd. form filters sales and the a. form filters the grid rows.
            If checkTodos.Checked = False Then
                If Trim(lblIDArticulo.Text).Length <= 0 Then
                Else
                    whereArticulo = " and imd.id_articulo='" & EscaparSql(Trim(lblIDArticulo.Text)) & "' "
                    whereArticulo1 = " and a.id_articulo='" & EscaparSql(Trim(lblIDArticulo.Text)) & "' "
                End If
            End If

            ' The article type only filters when its combo is enabled, which happens only while
            ' all articles are included.
            If cmbTipo.Enabled = True Then
                If cmbTipo.SelectedValue > 0 Then
                    whereTipoArticulo = " and a.id_tipoarticulo='" & cmbTipo.SelectedValue & "' "
                End If
            End If
            If cmbSucursal.SelectedValue > 0 Then
                whereZOna = " and s.id_zona='" & cmbSucursal.SelectedValue & "' "
                whereZOna1 = " and s.id_zona='" & cmbSucursal.SelectedValue & "' "
            End If
            If cmbTipoVenta.SelectedValue > 0 Then
                whereTipoVenta = " and v.id_tipoventa='" & cmbTipoVenta.SelectedValue & "' "
            End If
            ' The option -1 added in Shown stands for counter plus home delivery, so it becomes a
            ' list of the two sale types instead of a single ID.
            If cmbTipoVenta.SelectedValue = -1 Then
                whereTipoVenta = " and v.id_tipoventa in (1,2) "
            End If

            ' A name search is used only when no article ID is set; it narrows the grid rows, and
            ' sales for articles not in the grid are dropped later.
            If Trim(lblIDArticulo.Text).Length = 0 And Trim(txtNombreArticulo.Text).Length > 0 Then
                whereBusNombre = " and a.nombre like'%" & EscaparSql(Trim(txtNombreArticulo.Text)) & "%' "
            End If

            If checkDia.Checked Then
                If cmbDia.SelectedValue > 0 Then
                    ' MySQL dayofweek numbers Sunday as 1 through Saturday as 7, matching the
                    ' values loaded into cmbDia.
                    whereDia = " and dayofweek(fechas) ='" & cmbDia.SelectedValue & "' "
                End If
                'en este select obtenemos todas las fechas que se debieron haber vendido se cea o no venta.
                tablaDias = cnx.DataTable("select concat(case dayofweek(fechas) when 1 then 'Do' when 2 then 'Lu' when 3 then 'Ma' when 4 then 'Mi' when 5 then 'Ju' when 6 then 'Vi' when 7 then 'Sa' end,date_format(fechas,'%d-%m-%Y')) as fechas from(select adddate('1900-01-01',t4.i*10000 + t3.i*1000 + t2.i*100 + t1.i*10 + t0.i) fechas from(select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t0, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t1, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t2, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t3, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t4) v where fechas between '" + fech1 + "' and '" + fech2 + "' " & whereDia & "order by dayofweek(fechas),date(fechas) asc;") 'Esta consulta obtiene todas las fechas de la consulta
            End If
            ' Cleared because the day filter above refers to the generated fechas column; the
            ' sales query needs its own version on im.fechaalta.
            whereDia = ""
            If checkDia.Checked Then
                If cmbSucursal.SelectedValue > 0 Then
                    campoClavedia = " concat(s.clave,'',case dayofweek(im.fechaalta) when 1 then 'Do' when 2 then 'Lu' when 3 then 'Ma' when 4 then 'Mi' when 5 then 'Ju' when 6 then 'Vi' when 7 then 'Sa' end,date_format(im.fechaalta,'%d-%m-%Y')) as clave "
                Else
                    campoClavedia = " concat(s.clave,'',case dayofweek(im.fechaalta) when 1 then 'Do' when 2 then 'Lu' when 3 then 'Ma' when 4 then 'Mi' when 5 then 'Ju' when 6 then 'Vi' when 7 then 'Sa' end,date_format(im.fechaalta,'%d-%m-%Y')) as clave "
                End If
                ' Adds the day to the grouping so each branch gets one row per article per day,
                ' matching the per-day clave.
                selectGroupdia = " date(im.fechaalta), " 'Esta linea de selecciona para el Group de la siguiente consulta
                If cmbDia.SelectedValue > 0 Then
                    whereDia = " and dayofweek(im.fechaalta) = '" & cmbDia.SelectedValue & "' "
                End If
            Else
                campoClavedia = " s.clave "
            End If
            ' Sums quantities per branch (and day) and article over inventory movements of type 15
            ' linked to active sales; a fractional sum keeps three decimals and a whole one keeps
            ' none, so 2.5 returns 2.500 while 4.0 returns 4.
            tabla = cnx.DataTable("select " & campoClavedia & ",imd.id_articulo, if(mod(sum(imd.cantidad),1) > 0,truncate(sum(imd.cantidad),3),truncate(sum(imd.cantidad),0)) as cantidad from inventariomovimiento im inner join inventariomovimientodetalle imd on (imd.id_inventariomovimiento=im.id_inventariomovimiento and imd.id_inventariomovimientosucursal=im.id_sucursal) inner join venta v on (im.id_tabla=v.id_venta and im.id_sucursal=v.id_sucursal)  inner join sucursal s on (s.id_sucursal=im.id_sucursal) where v.status=1 and s.status=1 and s.venta=1 and im.id_tipomovimientoinventario=15 and date(v.fechaalta) between '" & fech1 & "' and '" & fech2 & "' " & whereTipoVenta & whereZOna & whereArticulo & whereDia & "group by im.id_sucursal, " & selectGroupdia & " imd.id_articulo;")
            ' With no sales at all the grid stays empty and the run ends here.
            If tabla.Rows.Count <= 0 Then
                ShowMessage.ShowMsg("NO HAY REGISTROS DE LA BÚSQUEDA ESPECIFICADA.", ShowMsgImage.Info)
                Exit Sub
            End If

            ' Builds one zero column per branch, or per branch and day when a day list exists,
            ' using MySQL user-variable syntax so each column name is the clave text; a branch
            ' clave S1 with no day split yields a column named S1.
            For Each ROw As DataRow In tablaSucursal.Rows
                'OBTENEMOS EL NUMERO DE FECHAS
                If tablaDias.Rows.Count > 0 Then
                    For Each ROw2 As DataRow In tablaDias.Rows
                        If cmbSucursal.SelectedValue > 0 Then
                            campos &= ", @'" & ROw(1) & ROw2(0) & "':= 0.0 as '" & ROw(1) & ROw2(0) & "'"
                        Else
                            campos &= ", @'" & ROw(1) & ROw2(0) & "':= 0.0 as '" & ROw(1) & ROw2(0) & "'"
                        End If

                    Next
                Else
                    campos &= ", @'" & ROw(1) & "':= 0.0 as '" & ROw(1) & "'"
                End If
            Next

            'REALIZAMOS LA CONSULTA QUE LLENARA EL GRID VACIO, PONIENDO TOTAS LAS CANTIDARDES EN 0
            consulta = "select a.ID_ARTICULO,a.nombre as ARTICULO,u.UNIDAD " & campos & ", 0.0 as TOTAL from inventario i inner join articulo a on (a.id_articulo=i.id_articulo) inner join unidad u on (u.id_unidad=a.id_unidad) inner join sucursal s on (s.id_sucursal=i.id_sucursal) where s.venta = 1 And s.status = 1 and i.status=1 " & whereZOna1 & whereArticulo1 & whereTipoArticulo & whereBusNombre & " group by a.id_articulo;"

            ' The grid starts with one row per article stocked at an active sales branch, every
            ' value column at 0.0 and TOTAL at 0.0.
            gridConcentrado.DataSource = cnx.DataTable(consulta)

            For Each RowT As DataRow In tabla.Rows
                'Obtener la posicion del producto
                Dim pos As Integer = funciones.regresarPosicion(RowT("id_articulo"), "id_articulo", gridConcentrado)
                ' A negative position means the article is not among the grid rows, for example
                ' when the type or name filter excluded it, so its sales are ignored.
                If pos >= 0 Then
                    ' The column is found by name from the row's clave, so a mismatch with the
                    ' names built in campos would raise an error that the Catch block reports.
                    gridConcentrado.Item(RowT("clave"), pos).Value += RowT("cantidad")
                End If
            Next

            For fila As Integer = 0 To gridConcentrado.Rows.Count - 1
                'Se genera el total para cada artículo.
                sumaTotal = 0

                ' Skips the first three columns (ID, name, unit) and the last one (TOTAL); with
                ' two branch columns Count is 6, so columns 3 and 4 are summed.
                For a = 3 To (gridConcentrado.Columns.Count - 2)
                    sumaTotal += gridConcentrado(a, fila).Value
                Next
                gridConcentrado.Item("TOTAL", fila).Value = sumaTotal
            Next

            'SE ELIMINAN LAS FILAS QUE SUMEN 0
            If gridConcentrado.RowCount > 0 Then
                ' Commits any pending grid edit to the bound table so the view below sees the
                ' computed totals.
                Me.BindingContext(gridConcentrado.DataSource).EndCurrentEdit()
                ' Keeps only articles whose total is not zero; the grid is rebound to this
                ' filtered view.
                Dim dat As New DataView(gridConcentrado.DataSource, "total <> '0' ", "", DataViewRowState.CurrentRows)
                gridConcentrado.DataSource = dat
            End If

            With gridConcentrado
                If .RowCount > 0 Then
                    .Columns(0).Visible = False
                    .Columns(0).Frozen = True
                    .Columns(1).Frozen = True
                    .Columns(1).MinimumWidth = 250
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow 'PARA QUE SEA DE DIFERENTE COLOR UNA FILA SI Y OTRA NO
                    ' Only value columns (index 3 and above) are right-aligned, and they alternate
                    ' background color by even or odd index.
                    While cont <= .Columns.Count - 1
                        If cont > 2 Then
                            .Columns(cont).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            If (cont Mod 2 = 0) Then
                                .Columns(cont).DefaultCellStyle.BackColor = Color.LightBlue
                            Else
                                .Columns(cont).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                            End If
                        End If
                        cont += 1
                    End While

                End If
            End With
        Catch ex As Exception
            ' Errors are logged under the button's name, the grid is cleared and a generic alert
            ' is shown instead of partial results.
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
            gridConcentrado.DataSource = Nothing
            ShowMessage.ShowMsg("OCURRIÓ UN ERROR AL GENERAR EL REPORTE.", ShowMsgImage.Alert)
        End Try
    End Sub
    Private Sub FormReporteVentasDeSucursalPorPiezas_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        checkTodos.Checked = True
        lblIDArticulo.Text = ""
        txtNombreArticulo.Text = ""
        gridConcentrado.DataSource = Nothing
        ' Both dates are capped at today and default to today, so the first run covers a single
        ' day.
        fecha1.MaxDate = Now.Date
        fecha1.Value = Now.Date

        ' Value 0 in each combo means no filter; generarReporte only adds a condition for other
        ' values.
        cnx.LlenarCombo("select 0 id_zona,'MOSTRAR TODAS LAS ZONAS' as descripcion union select id_zona,descripcion from zona where status=1;", cmbSucursal, "descripcion", "id_zona")
        cmbSucursal.SelectedIndex = 0
        cnx.LlenarCombo("select 0 as id_tipoventa,'TODAS LAS VENTAS' as tipo union select -1 as id_tipoventa, 'MOSTRADOR-DOMICILIO' union select id_tipoventa,tipo from tipoventa where status=1;", cmbTipoVenta, "tipo", "id_tipoventa")
        cmbTipoVenta.SelectedIndex = 0
        fecha2.MaxDate = Now.Date
        fecha2.Value = Now.Date

        cnx.LlenarCombo("select 0 as id_tipoarticulo,'INCLUIR TODOS LOS ARTÍCULOS' as tipo union select id_tipoarticulo,tipo from tipoarticulo where status=1;", cmbTipo, "tipo", "id_tipoarticulo")
        cmbTipo.SelectedIndex = 0


    End Sub


    ''' <summary>
    ''' Checked means all articles: the picked article is cleared and the type filter becomes
    ''' available. Unchecked resets the type to 0 and disables it, so it is ignored.
    ''' </summary>
    Private Sub checkTodos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkTodos.CheckedChanged
        If checkTodos.Checked Then
            cmbTipo.Enabled = True
            txtNombreArticulo.Text = ""
            lblIDArticulo.Text = ""
        Else
            lblIDArticulo.Text = ""
            cmbTipo.Enabled = False
            cmbTipo.SelectedValue = 0
        End If
    End Sub
    Private Sub TSLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSLimpiar.Click
        FormReporteVentasDeSucursalPorPiezas_Shown(sender, e)
    End Sub

    Private Sub txtNombreArticulo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombreArticulo.TextChanged
        ' Typing a name turns off the all-articles mode so the name search is applied.
        If checkTodos.Checked Then
            checkTodos.Checked = False
        End If
    End Sub

    Private Sub FormReporteVentasDeSucursalPorPiezas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim limg As New DataTable
        limg = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each active image overwrites imglogo, so the last row read is the one shown; with no
        ' rows imglogo keeps its previous value.
        For Each img As Object In limg.Rows
            imglogo = funciones.Bytes_Imagen(img(0))
        Next
        PictureBox2.Image = imglogo
        ' Values 1 to 7 follow MySQL dayofweek numbering, and 0 means every day.
        cnx.LlenarCombo("select 0 as num_dia, 'TODOS LOS DÍAS' as dia union select 1 as num_dia, 'DOMINGO' as dia " &
            " union select 2 as num_dia, 'LUNES' as dia union select 3 as num_dia, 'MARTES' as dia union select 4 as num_dia, 'MIERCOLES' as dia " &
            "union select 5 as num_dia, 'JUEVES' as dia union select 6 as num_dia, 'VIERNES' as dia union select 7 as num_dia, 'SABADO' as dia", cmbDia, "dia", "num_dia")


    End Sub

    Private Sub checkDia_CheckedChanged(sender As Object, e As EventArgs) Handles checkDia.CheckedChanged
        ' Either way the day resets to 0 (all days); the combo is enabled only while the per-day
        ' split is on.
        If checkDia.Checked Then
            cmbDia.Enabled = True
            cmbDia.SelectedValue = 0
        Else
            cmbDia.Enabled = False
            cmbDia.SelectedValue = 0
        End If
    End Sub
End Class
