''' <summary>
''' Builds a shortage report for one compensation: one row per charged article of the compensated
''' branch, plus one column per day of the compensation period. The load handler fills the logo and
''' the month, branch and year filters. The search button lists compensation headers and passes them
''' to ClassBusquedas.MuestraCompensacion along with the id and date controls, then calls
''' traerCompensaciones, which reads those controls. traerCompensaciones binds the grid, then runs
''' llenadoDeFaltantes and colorearceldas. Both of those rely on a fixed layout: four article
''' columns (id, code, name, cost), then the day columns, then FALTANTES and COBRO, with a final
''' totals row.
''' </summary>
Public Class FormReporteCompensaciones
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim inventario As New ClassInventario
    Private Sub FormReporteCompensaciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' Every row with status 1 replaces the previous image, so the last one read becomes the
        ' logo; with no rows, imglogo keeps whatever it already held.
        For Each row In dt.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next

        PictureBox2.Image = imglogo

        ' Value 0 stands for all months, and the search handler only filters when SelectedValue is
        ' greater than 0.
        cnx.LlenarCombo("SELECT 0 AS num_mes, 'TODOS LOS MESES' AS mes  UNION SELECT 1 AS num_mes, 'ENERO' AS mes" & _
                        " UNION SELECT 2 AS num_mes, 'FEBRERO' AS mes UNION SELECT 3 AS num_mes, 'MARZO' AS mes" & _
                        " UNION SELECT 4 AS num_mes, 'ABRIL' AS mes UNION SELECT 5 AS num_mes, 'MAYO' AS mes" & _
                        " UNION SELECT 6 AS num_mes, 'JUNIO' AS mes UNION SELECT 7 AS num_mes, 'JULIO' AS mes" & _
                        " UNION SELECT 8 AS num_mes, 'AGOSTO' AS mes UNION SELECT 9 AS num_mes, 'SEPTIEMBRE' AS mes" & _
                        " UNION SELECT 10 AS num_mes, 'OCTUBRE' AS mes UNION SELECT 11 AS num_mes, 'NOVIEMBRE' AS mes" & _
                        " UNION SELECT 12 AS num_mes, 'DICIEMBRE' AS mes", cmbMes, "mes", "num_mes")

        ' Value 0 is again the "all" sentinel; only branches with status 1 and venta 1 are listed.
        cnx.LlenarCombo("SELECT 0 AS id_sucursal, 'TODAS LAS SUCURSALES' AS nombre " & _
                        "UNION SELECT id_sucursal,nombre FROM sucursal WHERE status=1 AND venta=1; ", cmbSucursales, "nombre", "id_sucursal")

        cnx.LlenarCombo("SELECT 'TODOS LOS AÑOS'AS year UNION SELECT DISTINCT YEAR(fechaalta) AS year FROM compensacion;", cmbAno, "year", "year")

        cmbSucursales.SelectedValue = 0

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub traerCompensaciones()

        Try

            Dim dtCompensaciones As New DataTable("Compensaciones")
            Dim consultaColumnas As String = ""
            Dim fechaActual As String = ""
            gridInventarios.DataSource = Nothing
            ' Both dates come from controls filled during the search; text that CDate cannot parse
            ' throws and ends up in the log at the Catch.
            Dim fechaInicio = CDate(txtfechainicio.Text)
            Dim fechaFin = CDate(lbfechafinal.Text)

            dtCompensaciones.Clear()
            dtCompensaciones.Columns.Clear()


            ' A reversed range stops here with an alert, before any query runs.
            If fechaInicio.Date > fechaFin.Date Then
                ShowMessage.ShowMsg("Verifique las fechas de la compensacion", ShowMsgImage.Alert)
                Exit Sub
            End If

            ' The range is inclusive. For a start on the 1st and an end on the 3rd, three day
            ' columns are added, so the grid gets 4 + 3 + 2 = 9 columns, with the days at indexes
            ' 4 to 6.
            While fechaInicio.Date <= fechaFin.Date

                fechaActual = funciones.ConvertirFechaaMysql(fechaInicio.Date)

                ' A correlated subquery against the outer inventario alias i: it yields that
                ' article's quantity for that day in this compensation, or NULL when there is
                ' none. The column is aliased with the MySQL-formatted date, so the header shows
                ' the date.
                consultaColumnas += ", (SELECT cd.CANTIDAD FROM compensacion as c INNER JOIN compensaciondetalle as cd " & _
                    "   ON (c.ID_COMPENSACION = cd.ID_COMPENSACION and c.ID_SUCURSAL = cd.ID_COMPENSACIONSUCURSAL) " & _
                    " WHERE c.id_compensacion='" + txtidCompensacion.Text + "' and c.id_sucursal='" + txtidSucursal.Text + "'" & _
                    " and  c.ID_SUCURSALCOMPENSACION = i.id_sucursal AND cd.ID_ARTICULO = i.id_articulo" & _
                    " AND date(FECHACOMPENSACION) = '" + fechaActual + "' and cd.STATUS=1 and c.status=1)" & _
                    " as '" + fechaActual + "' "

                fechaInicio = fechaInicio.AddDays(1)
            End While
            'Agregar Costo
            dtCompensaciones = cnx.DataTable("SELECT a.id_articulo, a.clave as codigo, a.nombre," &
                                             "(SELECT costo FROM compensaciondetalle WHERE id_articulo = a.id_articulo and id_compensacionsucursal ='" + txtidSucursal.Text + "' and id_compensacion = '" + txtidCompensacion.Text + "' limit 1  )" + _
                                             " as costo " & consultaColumnas & " FROM inventario i" & _
                                             " INNER JOIN articulo a" & _
                                             "   ON (a.id_articulo = i.id_articulo)  WHERE i.id_sucursal='" + txtidsucursalcompensacion.Text + "'" & _
                                             " and i.status=1 and a.status=1 and a.cobro=1 ORDER BY a.clave asc;")

            ' The empty row appended last becomes the totals row. The lookup "NOMBRE" finds the
            ' a.nombre column because DataTable column names match without regard to case when no
            ' exact match exists.
            dtCompensaciones.Rows.Add()
            dtCompensaciones.Rows(dtCompensaciones.Rows.Count - 1).Item("NOMBRE") = "TOTALES"

            ' FALTANTES and COBRO are added after the day columns and before binding (so every row
            ' has their cells) as the last two columns. The index arithmetic elsewhere depends on that position.
            If Not dtCompensaciones.Columns.Contains("FALTANTES") Then
                dtCompensaciones.Columns.Add("FALTANTES", Type.GetType("System.Double"))
            End If

            If Not dtCompensaciones.Columns.Contains("COBRO") Then
                dtCompensaciones.Columns.Add("COBRO", Type.GetType("System.Double"))
            End If
            gridInventarios.DataSource = dtCompensaciones
            'CALCULO DE FALTANTES
            llenadoDeFaltantes()
            Dim contColumnas As Integer = 4 'Las columnas de articulo comienzan desde la columna 4
            With Me.gridInventarios

                Dim i As Integer

                If .RowCount > 0 Then

                    ' The id and code columns are hidden; the first three columns stay frozen so
                    ' the article name remains visible while scrolling across days.
                    .Columns(0).Visible = False
                    .Columns(0).Frozen = True
                    .Columns(1).Visible = False
                    .Columns(1).Frozen = True
                    .Columns(2).Frozen = True
                    .Columns(2).MinimumWidth = 250
                    .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .DefaultCellStyle.WrapMode = DataGridViewTriState.True

                    .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' The last column (COBRO) is set here; the loop below right-aligns indexes 4
                    ' through Count-2, which covers the day columns and FALTANTES.
                    .Columns(.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    While contColumnas <= .Columns.Count - 2
                        .Columns(contColumnas).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        contColumnas += 1
                    End While

                    'Ordenamiento 
                    For i = 0 To .Columns.Count - 1
                        ' Disabling header sorting keeps the totals row at the bottom.
                        .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                    Next
                End If
            End With
            ' Headers are replaced after binding; the query's aliases are lowercase.
            gridInventarios.Columns(2).HeaderText = "NOMBRE"
            gridInventarios.Columns(3).HeaderText = "COSTO"

            colorearceldas()
            gridInventarios.Rows(gridInventarios.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Aquamarine
        Catch ex As Exception
            ' If the failure happens before binding, the grid stays empty, since DataSource was
            ' cleared at the start.
            cnx.Log(ex.Message, Me.Name, "traerCompensaciones()")
        End Try

    End Sub
    ''' <summary>
    ''' Highlights every non-null day cell, meaning a quantity was recorded that day. The totals row
    ''' (Count-2 bound) and the FALTANTES and COBRO columns (ColumnCount-3 bound) are left out.
    ''' </summary>
    Private Sub colorearceldas()
        Dim i As Integer
        Dim contColumnas As Integer
        For i = 0 To gridInventarios.Rows.Count - 2
            contColumnas = 4 'Las columnas de articulo comienzan desde la columna 4

            While contColumnas <= gridInventarios.ColumnCount - 3
                If gridInventarios.Rows(i).Cells(contColumnas).Value IsNot DBNull.Value Then
                    gridInventarios.Rows(i).Cells(contColumnas).Style.BackColor = Color.OrangeRed
                    gridInventarios.Rows(i).Cells(contColumnas).Style.ForeColor = Color.White
                End If
                contColumnas += 1
            End While
        Next
    End Sub

    ''' <summary>
    ''' For each article row, sums its day cells into FALTANTES and writes FALTANTES times cost,
    ''' rounded to 2 decimals, into COBRO. For example, days 2, NULL and 3 with a cost of 10.5 give
    ''' FALTANTES 5 and COBRO 52.5.
    ''' </summary>
    Private Sub llenadoDeFaltantes()
        Dim faltantes As Double = 0
        Dim costo As Double = 0
        For r As Integer = 0 To gridInventarios.RowCount - 2 'Recorremos los renglones de articulos
            For c As Integer = 4 To gridInventarios.ColumnCount - 3
                If gridInventarios.Rows(r).Cells(c).Value IsNot DBNull.Value Then
                    faltantes += gridInventarios.Rows(r).Cells(c).Value
                Else
                    gridInventarios.Item("FALTANTES", r).Value = 0
                End If
            Next
            gridInventarios.Item("FALTANTES", r).Value = faltantes
            ' A row without a cost gets no COBRO and adds nothing to the total.
            If gridInventarios.Item("costo", r).Value IsNot DBNull.Value Then
                gridInventarios.Item("COBRO", r).Value = Math.Round((faltantes * gridInventarios.Item("costo", r).Value), 2)
                costo += gridInventarios.Item("COBRO", r).Value
            End If
            faltantes = 0
            ' The running sum is rewritten into the last cell of the totals row on each pass, so
            ' it ends with the full total; with no article rows the loop never runs and that cell
            ' stays empty.
            gridInventarios.Rows(gridInventarios.Rows.Count - 1).Cells(gridInventarios.Columns.Count - 1).Value = Math.Round(costo, 2)
        Next
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs)
        If Me.gridInventarios.RowCount > 0 Then
            ' Export only happens when the grid has rows.
            funciones.GuardarExcel(ProgressBarAreas, gridInventarios, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub btnBuscarCompensacion_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub TSSalir_Click_1(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Colours are reapplied after any sort, so the highlights follow the current row order.
    ''' </summary>
    Private Sub gridInventarios_Sorted(sender As Object, e As EventArgs) Handles gridInventarios.Sorted
        colorearceldas()
    End Sub

    Private Sub FormReporteCompensaciones_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

    End Sub

    ''' <summary>
    ''' Adds optional month, year and branch filters to the header query. The month and year filters
    ''' apply to fechaalta; the branch filter applies to the compensated branch.
    ''' </summary>
    Private Sub btnBuscarCompensacion_Click_1(sender As Object, e As EventArgs) Handles btnBuscarCompensacion.Click
        Try
            Dim f As String = ""
            Dim querycomp = "SELECT c.id_compensacion" & _
                ",c.id_sucursal,c.id_sucursalcompensacion," & _
                "CONCAT(u.nombre,' ' ,u.apellido) as Nombre, " & _
                "date_format(c.fechainicio,'%d/%m/%Y') as 'Fecha Inicio' ," & _
                "date_format(c.fechafinal,'%d/%m/%Y') as 'Fecha Final'," & _
                "date_format(c.fechaalta,'%d/%m/%Y') as 'Fecha Alta',s.nombre as 'Sucursal' FROM compensacion c" & _
                " /*INNER JOIN compensaciondetalle cd ON (c.id_compensacion = cd.id_compensacion)*/ INNER JOIN sucursal s ON (s.id_sucursal = c.id_sucursalcompensacion)" & _
                " INNER JOIN usuario u ON (u.id_usuario = c.id_usuario)" & _
                " WHERE c.status=1 "
            Dim dtcomp As DataTable

            If cmbMes.SelectedValue > 0 Then
                f += " and month(c.fechaalta) = '" & cmbMes.SelectedValue & "' "
            End If

            If cmbAno.SelectedValue <> "TODOS LOS AÑOS" Then
                f += " and year(c.fechaalta) = '" & cmbAno.SelectedValue & "' "
            End If

            If cmbSucursales.SelectedValue > 0 Then
                f += " and c.id_sucursalcompensacion = '" & cmbSucursales.SelectedValue & "' "
            End If

            querycomp += f

            dtcomp = cnx.DataTable(querycomp)

            If dtcomp.Rows.Count > 0 Then
                ' Indexes 0, 1, 2, 4 and 5 line up with id_compensacion, id_sucursal,
                ' id_sucursalcompensacion, Fecha Inicio and Fecha Final in querycomp's select
                ' list, in the same order as the controls passed.
                ClassBusquedas.MuestraCompensacion(dtcomp, txtidCompensacion, txtidSucursal, txtidsucursalcompensacion, txtfechainicio, lbfechafinal, 0, 1, 2, 4, 5, Me, 5, True)
                ' The report only runs when txtidSucursal holds a value after the call. Clearing
                ' it afterwards means the next search must fill it again before a report is
                ' rebuilt.
                If txtidSucursal.Text <> "" Then
                    traerCompensaciones()
                    txtidSucursal.Text = ""
                End If
            Else
                ShowMessage.ShowMsg("NO HAY REGISTROS DISPONIBLES", ShowMsgImage.Info)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormReporteCompensaciones - btnBuscarCompensacion_Click_")
        End Try



    End Sub

    Private Sub TSExcel_Click_1(sender As Object, e As EventArgs) Handles TSExcel.Click
        If Me.gridInventarios.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, gridInventarios, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub FormReporteCompensaciones_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form, like the exit button.
        Select Case e.KeyData
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
End Class
