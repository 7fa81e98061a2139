' Shows, edits and saves a weekly per-branch payroll grid. Choosing a year fills the week combo,
' choosing a week fills the day combo, and the search button does one of two things: it loads the
' rows already stored in nominaporsucursal for that year and week, or it builds a fresh grid whose
' shortage columns come from the faltante tables. Every edit of a grid cell recomputes each row's
' TOTAL and the TOTAL row. Saving inserts or updates one nominaporsucursal row per branch row,
' depending on whether a stored payroll was found. The combo handlers share a flag that mutes them
' while combos are refilled, and most methods read the selected week's start and end dates
' straight from the week combo's DataTable.
Imports System.ComponentModel
Public Class FormNominaSucursal
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Id of a stored payroll for the selected year and week; empty means none was found.
    ''' ObtenerNomina sets it, Limpiar clears it, and Guardar reads it to choose between INSERT and
    ''' UPDATE, so a search has to come before a save.
    ''' </summary>
    Dim id_nominaporsucursal As String
    ''' <summary>
    ''' Starts as True so combo change events raised before the first fill are ignored; ObtenerAnios
    ''' and ObtenerSemanas raise it while they rebind a combo and drop it afterwards.
    ''' </summary>
    Dim AbortSelectedValueChanged As Boolean = True
    ''' <summary>
    ''' Points at whichever text editor the grid is currently showing; because the field is
    ''' WithEvents, each reassignment moves the KeyDown and KeyPress handlers onto the new editor.
    ''' </summary>
    Private WithEvents celltextbox As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Set only while CalcularTotales runs from the cell-change handler.
    ''' </summary>
    Dim calculando As Boolean


    ''' <summary>
    ''' Empties the grid and forgets the stored payroll id, so until ObtenerNomina runs again a save
    ''' would insert rather than update.
    ''' </summary>
    Private Sub Limpiar()
        Try

            id_nominaporsucursal = ""

            grdNominaSucursales.DataSource = Nothing
            grdNominaSucursales.Refresh()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the multi-statement SQL used for a week with no stored payroll: the shortage columns
    ''' come from the database, while IMPORTE and BONO start at zero for the user to type.
    ''' </summary>
    Private Function Consulta(ByVal fechainicial As Date, ByVal fechafinal As Date) As String
        Dim consulta_string As String

        ' Each temporary table nets, per branch, faltante amounts (status 1, sobrante 0, dated in
        ' range) against faltantedetallepago payments made on the shortage's own day. Payments are
        ' pre-grouped per shortage, branch and day, so each shortage joins at most one row and is
        ' not summed twice. Type 1 fills FALTANTE and type 2 fills INVENTARIO. Example: shortages
        ' of 100 and 50 with 30 paid give FALTANTE 120; adding INVENTARIO 20 gives TOTAL (120 +
        ' 20) * -1 = -140. The output is a fixed id-0 row, one row per branch with id 1 or venta =
        ' 1, then a TOTAL row.
        consulta_string = "DROP TEMPORARY TABLE IF EXISTS `TablaFaltanteCaja`;
DROP TEMPORARY TABLE IF EXISTS `TablaFaltanteInventario`;
DROP TEMPORARY TABLE IF EXISTS `TablaFaltanteCaja2`;
DROP TEMPORARY TABLE IF EXISTS `TablaFaltanteInventario2`;

SET @Fechainicial = '" & funciones.ConvertirFechaaMysql(fechainicial.ToString) & "';
SET @FechaFinal = '" & funciones.ConvertirFechaaMysql(fechafinal.ToString) & "';

/*FALTANTE DE CAJA*/
DROP TEMPORARY TABLE IF EXISTS `TablaFaltanteCaja`;
CREATE TEMPORARY TABLE TablaFaltanteCaja AS (
SELECT IFNULL(SUM(f.cantidad), 0) - IFNULL(SUM(fp.cantidad), 0) faltante, IFNULL(f.id_sucursalfaltante,0) id_sucursal
FROM faltante f
LEFT JOIN (SELECT id_faltante, id_faltantesucursal, DATE(fechacobro) fechacobro, SUM(cantidad) cantidad FROM faltantedetallepago
		WHERE status = 1 GROUP BY id_faltante, id_faltantesucursal, DATE(fechacobro)) fp ON f.id_faltante = fp.ID_FALTANTE
		AND f.ID_SUCURSALFALTANTE = fp.id_faltantesucursal
		AND DATE(f.fechafaltante) = fp.fechacobro
               WHERE sobrante = 0 And f.status = 1
		AND DATE(fechafaltante) BETWEEN @Fechainicial AND @FechaFinal
		AND tipofaltante = 1
GROUP BY IFNULL(f.id_sucursalfaltante,0));

/*FALTANTE DE INVENTARIO*/
DROP TEMPORARY TABLE IF EXISTS `TablaFaltanteInventario`;
CREATE TEMPORARY TABLE TablaFaltanteInventario AS (
SELECT IFNULL(SUM(f.cantidad), 0) - IFNULL(SUM(fp.cantidad), 0) faltante, IFNULL(f.id_sucursalfaltante,0) id_sucursal
FROM faltante f
LEFT JOIN (SELECT id_faltante, id_faltantesucursal, DATE(fechacobro) fechacobro, SUM(cantidad) cantidad FROM faltantedetallepago
		WHERE status = 1 GROUP BY id_faltante, id_faltantesucursal, DATE(fechacobro)) fp ON f.id_faltante = fp.ID_FALTANTE
		AND f.ID_SUCURSALFALTANTE = fp.id_faltantesucursal
		AND DATE(f.fechafaltante) = fp.fechacobro
                WHERE sobrante = 0 And f.status = 1
		AND DATE(fechafaltante) BETWEEN @Fechainicial AND @FechaFinal
		AND tipofaltante = 2
GROUP BY IFNULL(f.id_sucursalfaltante,0));

/*FALTANTE DE CAJA*/
DROP TEMPORARY TABLE IF EXISTS `TablaFaltanteCaja2`;
CREATE TEMPORARY TABLE TablaFaltanteCaja2 AS (
SELECT IFNULL(SUM(f.cantidad), 0) - IFNULL(SUM(fp.cantidad), 0) faltante, IFNULL(f.id_sucursalfaltante,0) id_sucursal
FROM faltante f
LEFT JOIN (SELECT id_faltante, id_faltantesucursal, DATE(fechacobro) fechacobro, SUM(cantidad) cantidad FROM faltantedetallepago
		WHERE status = 1 GROUP BY id_faltante, id_faltantesucursal, DATE(fechacobro)) fp ON f.id_faltante = fp.ID_FALTANTE
		AND f.ID_SUCURSALFALTANTE = fp.id_faltantesucursal
		AND DATE(f.fechafaltante) = fp.fechacobro
               WHERE sobrante = 0 And f.status = 1
		AND DATE(fechafaltante) BETWEEN @Fechainicial AND @FechaFinal
		AND tipofaltante = 1
GROUP BY IFNULL(f.id_sucursalfaltante,0));

/*FALTANTE DE INVENTARIO*/
DROP TEMPORARY TABLE IF EXISTS `TablaFaltanteInventario2`;
CREATE TEMPORARY TABLE TablaFaltanteInventario2 AS (
SELECT IFNULL(SUM(f.cantidad), 0) - IFNULL(SUM(fp.cantidad), 0) faltante, IFNULL(f.id_sucursalfaltante,0) id_sucursal
FROM faltante f
LEFT JOIN (SELECT id_faltante, id_faltantesucursal, DATE(fechacobro) fechacobro, SUM(cantidad) cantidad FROM faltantedetallepago
		WHERE status = 1 GROUP BY id_faltante, id_faltantesucursal, DATE(fechacobro)) fp ON f.id_faltante = fp.ID_FALTANTE
		AND f.ID_SUCURSALFALTANTE = fp.id_faltantesucursal
		AND DATE(f.fechafaltante) = fp.fechacobro
                WHERE sobrante = 0 And f.status = 1
		AND DATE(fechafaltante) BETWEEN @Fechainicial AND @FechaFinal
		AND tipofaltante = 2
GROUP BY IFNULL(f.id_sucursalfaltante,0));

SELECT 0 id_sucursal, 'LANDETIX' SUCURSAL, 0.00 IMPORTE, 0.00 FALTANTE,0.00 INVENTARIO, 0.00 BONO, 0.00 TOTAL
UNION ALL
SELECT s.id_sucursal, s.nombre SUCURSAL, 0.00 IMPORTE, IFNULL(tfc2.faltante,0) FALTANTE, IFNULL(tfi2.faltante,0) INVENTARIO, 0.00 BONO, (IFNULL(tfc2.faltante,0) + IFNULL(tfi2.faltante,0)) * -1 TOTAL
FROM sucursal s
LEFT JOIN TablaFaltanteCaja2 tfc2 ON tfc2.id_sucursal = s.id_sucursal
LEFT JOIN TablaFaltanteInventario2 tfi2 ON tfi2.id_sucursal = s.id_sucursal
WHERE (s.id_sucursal = 1 OR s.venta = 1)
UNION ALL
SELECT  0 id_sucursal, 'TOTAL' SUCURSAL, 0.00 IMPORTE, SUM(IFNULL(tfc.faltante,0)) FALTANTE, SUM(IFNULL(tfi.faltante,0)) INVENTARIO, 0.00 BONO, (SUM(IFNULL(tfc.faltante,0)) + SUM(IFNULL(tfi.faltante,0))) * -1 TOTAL
FROM sucursal s
LEFT JOIN TablaFaltanteCaja tfc ON tfc.id_sucursal = s.id_sucursal
LEFT JOIN TablaFaltanteInventario tfi ON tfi.id_sucursal = s.id_sucursal
WHERE (s.id_sucursal = 1 OR s.venta = 1);

DROP TEMPORARY TABLE IF EXISTS `TablaFaltanteCaja`;
DROP TEMPORARY TABLE IF EXISTS `TablaFaltanteInventario`;
DROP TEMPORARY TABLE IF EXISTS `TablaFaltanteCaja2`;
DROP TEMPORARY TABLE IF EXISTS `TablaFaltanteInventario2`;"

        Return consulta_string
    End Function

    ''' <summary>
    ''' Fills cmbAnio with every year from the generator's fixed start date through the current
    ''' year, newest first. The five digit tables cross join into offsets 0 to 99999, which are
    ''' added as days to the start date and then grouped by year.
    ''' </summary>
    Private Sub ObtenerAnios()
        Try
            ' Rebinding the combo changes its selected value; the flag keeps the change handler
            ' from reloading weeks mid-fill, and ObtenerSemanas is called once explicitly below
            ' for the year that ends up selected.
            AbortSelectedValueChanged = True
            cnx.LlenarCombo("SELECT YEAR(CAST(fecha AS DATE)) anio FROM
(SELECT ADDDATE('2000-01-01',t4*10000 + t3*1000 + t2*100 + t1*10 + t0) fecha FROM
(SELECT 0 t0 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t0,
(SELECT 0 t1 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t1,
(SELECT 0 t2 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t2,
(SELECT 0 t3 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t3,
(SELECT 0 t4 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t4) v
WHERE YEAR(CAST(fecha AS DATE)) <= YEAR(CURDATE())
GROUP BY YEAR(CAST(fecha AS DATE))
ORDER BY YEAR(CAST(fecha AS DATE)) DESC", cmbAnio, "anio", "anio")
            AbortSelectedValueChanged = False

            If cmbAnio.SelectedValue > 0 Then
                ObtenerSemanas()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ObtenerAnios")
        End Try
    End Sub

    ''' <summary>
    ''' Fills cmbSemanas with the weeks of the selected year, using numeroSemana as the value and
    ''' the descriptive text for display. The column order numeroSemana, fechaInicial, fechaFinal,
    ''' semana matters, because ObtenerDias, ObtenerNomina and Guardar read items 1 and 2 of the
    ''' selected row as the week's start and end dates.
    ''' </summary>
    Private Sub ObtenerSemanas()
        Try
            AbortSelectedValueChanged = True
            ' Weeks come from WEEKOFYEAR. December days that fall in the next year's week 1 are
            ' counted in this year's highest week, and for start dates, January days in week 52 or
            ' 53 count as week 1. Example: if the first of January is a Friday, days 1 to 3 carry
            ' week 53; the start table files them under week 1 but the end table does not, so week
            ' 1 runs from the 1st to the 10th. The inner join keeps only week numbers present in
            ' both tables.
            cnx.LlenarCombo("DROP TEMPORARY TABLE IF EXISTS `TablaFechas`;
DROP TEMPORARY TABLE IF EXISTS `TablaFechasIniciales`;
DROP TEMPORARY TABLE IF EXISTS `TablaFechasFinales`;

SET @anio = " & cmbAnio.SelectedValue & ";" & vbCrLf &
                "SET @semanaMaxima = 0;" & vbCrLf & vbCrLf &
                "/*SE OBTIENE EL RANGO DE FECHAS*/" & vbCrLf &
                "CREATE TEMPORARY TABLE TablaFechas AS (" & vbCrLf &
                "SELECT CAST(fecha AS DATE) fecha FROM" & vbCrLf &
                "(SELECT ADDDATE('1900-01-01',t4*10000 + t3*1000 + t2*100 + t1*10 + t0) fecha FROM" & vbCrLf &
                "(SELECT 0 t0 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t0," & vbCrLf &
                "(SELECT 0 t1 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t1," & vbCrLf &
                "(SELECT 0 t2 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t2," & vbCrLf &
                "(SELECT 0 t3 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t3," & vbCrLf &
                "(SELECT 0 t4 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t4) v" & vbCrLf &
                "WHERE YEAR(CAST(fecha AS DATE)) = @anio" & vbCrLf &
                ");" & vbCrLf & vbCrLf &
                "SET @semanaMaxima = (SELECT MAX(WEEKOFYEAR(fecha))" & vbCrLf &
                "                       FROM TablaFechas);" & vbCrLf & vbCrLf &
                "CREATE TEMPORARY TABLE TablaFechasIniciales AS (" & vbCrLf &
                "SELECT semana, MIN(fecha) fechaInicial" & vbCrLf &
                "FROM (" & vbCrLf &
                "SELECT CASE WHEN MONTH(fecha) = 12 AND WEEKOFYEAR(fecha) = 1 THEN @semanaMaxima" & vbCrLf &
                "		WHEN MONTH(fecha) = 1 AND (WEEKOFYEAR(fecha) = 52 OR WEEKOFYEAR(fecha) = 53) THEN 1" &
                "        ELSE  WEEKOFYEAR(fecha) END semana, fecha" & vbCrLf &
                "FROM TablaFechas" & vbCrLf &
                ") T" & vbCrLf &
                "GROUP BY semana);" & vbCrLf & vbCrLf &
                "CREATE TEMPORARY TABLE TablaFechasFinales AS (" & vbCrLf &
                "SELECT semana, MAX(fecha) fechaFinal" & vbCrLf &
                "FROM (" & vbCrLf &
                "SELECT CASE WHEN MONTH(fecha) = 12 AND WEEKOFYEAR(fecha) = 1 THEN @semanaMaxima" & vbCrLf &
                "        ELSE  WEEKOFYEAR(fecha) END semana, fecha" & vbCrLf &
                "FROM TablaFechas) T" & vbCrLf &
                "GROUP BY semana);" & vbCrLf & vbCrLf &
                "SELECT tfi.semana numeroSemana, tfi.fechaInicial, tff.fechaFinal," & vbCrLf &
                "		CONCAT('Semana número ',tfi.semana, ', del ', DATE_FORMAT(tfi.fechaInicial, '%d/%m/%Y'), ' al ', DATE_FORMAT(tff.fechaFinal, '%d/%m/%Y')) semana" & vbCrLf &
                "FROM TablaFechasIniciales tfi" & vbCrLf &
                "INNER JOIN TablaFechasFinales tff ON tff.semana = tfi.semana;" & vbCrLf & vbCrLf &
                "DROP TEMPORARY TABLE IF EXISTS `TablaFechas`;" & vbCrLf &
                "DROP TEMPORARY TABLE IF EXISTS `TablaFechasIniciales`;" & vbCrLf &
                "DROP TEMPORARY TABLE IF EXISTS `TablaFechasFinales`;", cmbSemanas, "semana", "numerosemana")
            AbortSelectedValueChanged = False

            If cmbSemanas.SelectedValue > 0 Then
                ObtenerDias()
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "ObtenerSemanas")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ObtenerSemanas")
        End Try
    End Sub

    ''' <summary>
    ''' Fills cmbDiaAplica with each date of the selected week, formatted dd-mm-yyyy, counting
    ''' forward from the week's start date and stopping at its end date. The grid is then cleared
    ''' because it belonged to the earlier selection.
    ''' </summary>
    Private Sub ObtenerDias()
        Try
            cnx.LlenarCombo("SELECT DATE_FORMAT(CAST(fecha AS DATE),'%d-%m-%Y') fecha FROM
(SELECT ADDDATE('" & funciones.ConvertirFechaaMysql(CStr(CType(cmbSemanas.DataSource, DataTable).Rows(cmbSemanas.SelectedIndex).Item(1))) & "',t4*10000 + t3*1000 + t2*100 + t1*10 + t0) fecha FROM
(SELECT 0 t0 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t0,
(SELECT 0 t1 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t1,
(SELECT 0 t2 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t2,
(SELECT 0 t3 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t3,
(SELECT 0 t4 union SELECT 1 union SELECT 2 union SELECT 3 union SELECT 4 union SELECT 5 union SELECT 6 union SELECT 7 union SELECT 8 union SELECT 9) t4) v
WHERE CAST(fecha AS DATE) <= '" & funciones.ConvertirFechaaMysql(CStr(CType(cmbSemanas.DataSource, DataTable).Rows(cmbSemanas.SelectedIndex).Item(2))) & "';", cmbDiaAplica, "fecha", "fecha")

            Limpiar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ObtenerAnios")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the grid for the selected week: stored rows if a payroll was saved for that year and
    ''' week, otherwise the rows computed by Consulta. It then formats the columns and highlights
    ''' the TOTAL row.
    ''' </summary>
    Private Sub ObtenerNomina()
        Try
            Dim fechafinal As Date
            Dim fechainicial As Date
            Dim anio As Short

            ' A selected value of 0 or less counts as no week chosen, and the grid is cleared.
            If cmbSemanas.SelectedValue > 0 Then

                fechainicial = CType(cmbSemanas.DataSource, DataTable).Rows(cmbSemanas.SelectedIndex).Item(1)
                fechafinal = CType(cmbSemanas.DataSource, DataTable).Rows(cmbSemanas.SelectedIndex).Item(2)
                anio = cmbAnio.SelectedValue

                ' An empty answer is taken as no stored payroll; a non-empty id makes the saved
                ' rows load here and makes Guardar update them later.
                id_nominaporsucursal = cnx.DevolverCAMPO(Me.Name,
                                                         "SELECT id_nominaporsucursal FROM nominaporsucursal WHERE semana = " & cmbSemanas.SelectedValue & _
                                                         " AND anio = " & anio)

                If id_nominaporsucursal <> "" Then
                    ' The stored rows include the id-0 row that Guardar saved; that id has no
                    ' sucursal match, so the LEFT JOIN and IFNULL give it back its fixed name.
                    ' TOTAL is recomputed from the stored columns, and a summing TOTAL row is
                    ' appended.
                    grdNominaSucursales.DataSource = cnx.DataTable("SELECT n.id_sucursal, IFNULL(s.nombre,'LANDETIX') SUCURSAL, IFNULL(n.IMPORTE,0) IMPORTE, IFNULL(n.FALTANTE,0) FALTANTE, IFNULL(n.INVENTARIO,0) INVENTARIO,
		IFNULL(n.BONO,0) BONO, IFNULL(n.importe,0) - IFNULL(n.faltante,0) - IFNULL(n.inventario,0)	+ IFNULL(n.bono,0) TOTAL
FROM nominaporsucursal n
LEFT JOIN sucursal s ON s.id_sucursal = n.id_sucursal
WHERE anio = " & cmbAnio.SelectedValue & " AND semana = " & cmbSemanas.SelectedValue & vbCrLf &
"UNION ALL" & vbCrLf &
"SELECT 0 id_sucursal, 'TOTAL' SUCURSAL, SUM(IFNULL(IMPORTE,0)) IMPORTE, SUM(IFNULL(FALTANTE,0)) FALTANTE, SUM(IFNULL(INVENTARIO,0)) INVENTARIO," & vbCrLf &
"		SUM(IFNULL(BONO,0)) BONO, SUM(IFNULL(importe,0)) - SUM(IFNULL(faltante,0)) - SUM(IFNULL(inventario,0)) + SUM(IFNULL(bono,0)) TOTAL" & vbCrLf &
"FROM nominaporsucursal" & vbCrLf &
"WHERE anio = " & cmbAnio.SelectedValue & " AND semana = " & cmbSemanas.SelectedValue & ";")
                Else
                    ' Computed rows leave id_nominaporsucursal empty, so saving them inserts new
                    ' records.
                    grdNominaSucursales.DataSource = cnx.DataTable(Consulta(fechainicial, fechafinal))
                End If

                If grdNominaSucursales.Rows.Count > 0 Then
                    Dim row As DataGridViewRow = grdNominaSucursales.Rows(0)
                Else
                    ShowMessage.ShowMsg("No existe información para la semana seleccionada.", ShowMsgImage.Alert)
                    Limpiar()
                End If
            Else
                ShowMessage.ShowMsg("Es necesario seleccionar una semana.", ShowMsgImage.Alert)
                Limpiar()
            End If

            ' Column 0 holds the branch id and stays hidden because Guardar still reads it; column
            ' 1 is the name and is read-only; columns 2 to 6 are amounts shown with two decimals.
            With grdNominaSucursales

                If .RowCount > 0 Then
                    .Columns(0).Visible = False

                    For x As Integer = 0 To .Columns.Count - 1
                        If x <> 1 Then
                            .Columns(x).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            .Columns(x).DefaultCellStyle.Format = "###,##0.00"
                            .Columns(x).Width = 120
                        Else
                            .Columns(x).Width = 200
                            .Columns(x).ReadOnly = True
                        End If
                        .Columns(x).SortMode = DataGridViewColumnSortMode.NotSortable

                        ' The second-to-last grid row is treated as the TOTAL row, meaning the
                        ' last bound row before the grid's trailing new-row line; CalcularTotales
                        ' and the loops in Guardar rely on the same layout.
                        .Rows(.Rows.Count - 2).Cells(x).Style.BackColor = Color.Green
                    Next

                    ' TOTAL is read-only because CalcularTotales overwrites it from the other
                    ' amount columns.
                    .Columns(6).ReadOnly = True

                    .Rows(.Rows.Count - 2).DefaultCellStyle.Font = New Font(grdNominaSucursales.Font, FontStyle.Bold)
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow

                End If

            End With
            grdNominaSucursales.Refresh()

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "ObtenerNomina")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ObtenerNomina")
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes each row's TOTAL and writes the column sums into the TOTAL row. Rows 0 to Count -
    ''' 3 skip both the TOTAL row and the new-row line, while the id-0 row is included. Blank,
    ''' DBNull or non-numeric amounts are first replaced by 0, so the arithmetic never meets a
    ''' non-number.
    ''' </summary>
    Private Sub CalcularTotales()
        Try
            Dim total As Decimal
            Dim inventario As Decimal
            Dim faltante As Decimal
            Dim bono As Decimal
            Dim importe As Decimal

            With grdNominaSucursales

                If .RowCount > 0 Then
                    For i = 0 To .Rows.Count - 3

                        If .Rows(i).Cells(2).Value Is DBNull.Value Or Not IsNumeric(.Rows(i).Cells(2).Value) Then
                            .Rows(i).Cells(2).Value = 0
                        End If

                        If .Rows(i).Cells(3).Value Is DBNull.Value Or Not IsNumeric(.Rows(i).Cells(3).Value) Then
                            .Rows(i).Cells(3).Value = 0
                        End If

                        If .Rows(i).Cells(4).Value Is DBNull.Value Or Not IsNumeric(.Rows(i).Cells(4).Value) Then
                            .Rows(i).Cells(4).Value = 0
                        End If

                        If .Rows(i).Cells(5).Value Is DBNull.Value Or Not IsNumeric(.Rows(i).Cells(5).Value) Then
                            .Rows(i).Cells(5).Value = 0
                        End If

                        ' Example: IMPORTE 1500, FALTANTE 120, INVENTARIO 20 and BONO 100 give
                        ' TOTAL 1500 - 120 - 20 + 100 = 1460. Each cell written here raises
                        ' CellValueChanged again, and the calculando flag absorbs those events.
                        .Rows(i).Cells(6).Value = .Rows(i).Cells(2).Value - .Rows(i).Cells(3).Value - .Rows(i).Cells(4).Value + .Rows(i).Cells(5).Value
                        total += .Rows(i).Cells(6).Value
                        importe += .Rows(i).Cells(2).Value
                        faltante += .Rows(i).Cells(3).Value
                        inventario += .Rows(i).Cells(4).Value
                        bono += .Rows(i).Cells(5).Value
                    Next

                    ' The TOTAL row gets plain column sums, so its TOTAL also equals importe -
                    ' faltante - inventario + bono applied to those sums.
                    .Rows(grdNominaSucursales.Rows.Count - 2).Cells(2).Value = importe
                    .Rows(grdNominaSucursales.Rows.Count - 2).Cells(3).Value = faltante
                    .Rows(grdNominaSucursales.Rows.Count - 2).Cells(4).Value = inventario
                    .Rows(grdNominaSucursales.Rows.Count - 2).Cells(5).Value = bono
                    .Rows(grdNominaSucursales.Rows.Count - 2).Cells(6).Value = total
                End If
            End With
            grdNominaSucursales.Refresh()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalcularTotales")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the stored rows for the selected year and week and warns the user when there are none.
    ''' </summary>
    Private Sub Imprimir()
        Try
            Dim ds As New DataTable
            ds = cnx.DataTable("SELECT n.id_sucursal, IFNULL(s.nombre,'LANDETIX') SUCURSAL, IFNULL(n.IMPORTE,0) IMPORTE, IFNULL(n.FALTANTE,0) FALTANTE, IFNULL(n.INVENTARIO,0) INVENTARIO,
		IFNULL(n.BONO,0) BONO, IFNULL(n.importe,0) - IFNULL(n.faltante,0) - IFNULL(n.inventario,0)	+ IFNULL(n.bono,0) TOTAL
FROM nominaporsucursal n
LEFT JOIN sucursal s ON s.id_sucursal = n.id_sucursal
WHERE anio = " & cmbAnio.SelectedValue & " AND semana = " & cmbSemanas.SelectedValue & ";")

            If ds.Rows.Count > 0 Then
            Else
                ShowMessage.ShowMsg("No existe información para la semana seleccionada.", ShowMsgImage.Alert)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Imprimir")
        End Try
    End Sub

    ''' <summary>
    ''' Writes every grid row except the TOTAL row and the trailing new-row line. With no stored
    ''' payroll id, each row becomes an INSERT carrying the week's dates, status 1, the current user
    ''' and the current time. Otherwise, each row UPDATEs the stored record matched by year, week
    ''' and the branch id from hidden column 0.
    ''' </summary>
    Private Sub Guardar()
        Try
            Dim semana As Integer
            Dim anio As Integer
            Dim fechafinal As Date
            Dim fechainicial As Date
            semana = cmbSemanas.SelectedValue
            fechainicial = CType(cmbSemanas.DataSource, DataTable).Rows(cmbSemanas.SelectedIndex).Item(1)
            fechafinal = CType(cmbSemanas.DataSource, DataTable).Rows(cmbSemanas.SelectedIndex).Item(2)
            anio = cmbAnio.SelectedValue

            If grdNominaSucursales.Rows.Count > 0 Then

                If id_nominaporsucursal = "" Then
                    For i = 0 To grdNominaSucursales.Rows.Count - 3
                        With grdNominaSucursales.Rows(i)

                            ' Non-numeric values are stored as 0; this includes DBNull, because
                            ' IsNumeric returns False for it.
                            If Not IsNumeric(.Cells(2).Value) Then
                                .Cells(2).Value = 0
                            End If
                            If Not IsNumeric(.Cells(3).Value) Then
                                .Cells(3).Value = 0
                            End If
                            If Not IsNumeric(.Cells(4).Value) Then
                                .Cells(4).Value = 0
                            End If
                            If Not IsNumeric(.Cells(5).Value) Then
                                .Cells(5).Value = 0
                            End If

                            cnx.manipuladorDatos("INSERT INTO nominaporsucursal SET semana = " & semana & ", anio = " & anio &
                                                  ", id_sucursal = " & .Cells(0).Value & "," & vbCrLf &
                                                  "fechainicial = '" & funciones.ConvertirFechaaMysql(CStr(fechainicial)) & "'," & vbCrLf &
                                                  "fechafinal = '" & funciones.ConvertirFechaaMysql(CStr(fechafinal)) & "', importe = " & .Cells(2).Value & "," & vbCrLf &
                                                  "faltante = " & .Cells(3).Value & ", inventario = " & .Cells(4).Value & "," & vbCrLf &
                                                  "bono = " & .Cells(5).Value & ", status = 1, id_usuario = " & IDUsuario & ", " & vbCrLf &
                                                  "fechaalta = '" & funciones.ConvertirFechaaMysql(Date.Now.ToString) & "';", True)
                        End With
                    Next
                Else
                    For j = 0 To grdNominaSucursales.Rows.Count - 3
                        With grdNominaSucursales.Rows(j)

                            If Not IsNumeric(.Cells(2).Value) Then
                                .Cells(2).Value = 0
                            End If
                            If Not IsNumeric(.Cells(3).Value) Then
                                .Cells(3).Value = 0
                            End If
                            If Not IsNumeric(.Cells(4).Value) Then
                                .Cells(4).Value = 0
                            End If
                            If Not IsNumeric(.Cells(5).Value) Then
                                .Cells(5).Value = 0
                            End If

                            cnx.manipuladorDatos("UPDATE nominaporsucursal SET importe = " & .Cells(2).Value & ", " & vbCrLf &
                            "faltante = " & .Cells(3).Value & ", inventario = " & .Cells(4).Value & "," & vbCrLf &
                            "bono = " & .Cells(5).Value & ", id_usuariomodificacion = " & IDUsuario & "," & vbCrLf &
                            "fechamodificacion = '" & funciones.ConvertirFechaaMysql(Date.Now.ToString) & "'" & vbCrLf &
                            "WHERE anio = " & cmbAnio.SelectedValue & " AND semana = " & cmbSemanas.SelectedValue & " AND id_sucursal = " & .Cells(0).Value & ";", True)

                        End With
                    Next
                End If

            End If

            ' The grid and the stored id are cleared after saving, so the user must search again;
            ' that search finds the stored payroll, and a further save then updates it.
            ShowMessage.ShowMsg("Se guardó exitosamente la nómina de las sucursales.", ShowMsgImage.Info)
            Limpiar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Guardar")
        End Try
    End Sub

    ''' <summary>
    ''' Starts the year, week and day cascade once the form is visible.
    ''' </summary>
    Private Sub FormNominaSucursal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ObtenerAnios()
    End Sub

    ''' <summary>
    ''' Ignored while a combo is being refilled; otherwise a positive year reloads the weeks, which
    ''' in turn reloads the days.
    ''' </summary>
    Private Sub cmbAnio_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAnio.SelectedValueChanged
        If AbortSelectedValueChanged = True Then
            Exit Sub
        End If

        If cmbAnio.SelectedValue > 0 Then
            ObtenerSemanas()
        End If
    End Sub

    ''' <summary>
    ''' Ignored during refills; otherwise a positive week reloads the day list, which also clears
    ''' the grid.
    ''' </summary>
    Private Sub cmbSemanas_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbSemanas.SelectedValueChanged
        If AbortSelectedValueChanged = True Then
            Exit Sub
        End If
        If cmbSemanas.SelectedValue > 0 Then
            ObtenerDias()
        End If
    End Sub

    ''' <summary>
    ''' Any change of day clears the grid and the stored payroll id.
    ''' </summary>
    Private Sub cmbDiaAplica_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDiaAplica.SelectedValueChanged
        Limpiar()
    End Sub

    Private Sub grdNominaSucursales_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdNominaSucursales.CellValueChanged
        ' The totals set cells themselves; those changes must not start another recount.
        If calculando Then Exit Sub
        calculando = True : CalcularTotales() : calculando = False
    End Sub

    ''' <summary>
    ''' Ctrl+V is swallowed in the cell editor so that pasted text cannot bypass the character
    ''' filter in celltextbox_KeyPress.
    ''' </summary>
    Private Sub celltextbox_KeyDown(sender As Object, e As KeyEventArgs) Handles celltextbox.KeyDown
        If e.Control Then
            If e.KeyCode = Keys.V Then
                e.Handled = True
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Filters typing in amount columns 2 to 5: digits and control keys such as Backspace pass, one
    ''' decimal point passes, and everything else, including a minus sign, is dropped. Other columns
    ''' are not filtered.
    ''' </summary>
    Private Sub celltextbox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles celltextbox.KeyPress
        Dim col As Integer = grdNominaSucursales.CurrentCell.ColumnIndex
        Dim tb As TextBox = TryCast(sender, TextBox)
        Try
            If col = 2 Or col = 3 Or col = 4 Or col = 5 Then
                If tb Is Nothing Then
                    e.Handled = True
                    Return
                End If

                Dim sep As String = Nothing
                Dim descimal As Boolean
                Dim isValidNumber As Boolean
                Select Case e.KeyChar
                    Case "."c
                        sep = "."
                        If tb.TextLength = 0 Then
                            ' Typing '.' into an empty box is suppressed and replaced by sending
                            ' "0" and "." as keystrokes; both pass this filter on their way back,
                            ' leaving "0.".
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" & sep & "}")
                            e.Handled = True
                            Return
                        End If
                        descimal = True
                        isValidNumber = True
                    Case Else
                        Dim isDigit As Boolean = Char.IsDigit(e.KeyChar)
                        Dim isControl As Boolean = Char.IsControl(e.KeyChar)
                        If isDigit OrElse isControl Then
                            isValidNumber = True
                        Else
                            e.Handled = True
                            Return
                        End If
                End Select

                ' When the whole text is selected, a valid key clears it first so the typed
                ' character replaces the old value; a '.' then reaches the empty-box case below
                ' and also becomes "0.".
                If isValidNumber And tb.SelectionLength = tb.TextLength Then
                    tb.Text = [String].Empty
                End If

                If descimal Then
                    If tb.Text.Length <= 0 And sep = "." Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" & sep & "}")
                        e.Handled = True
                        Return
                    Else
                        ' A second decimal point is rejected.
                        If tb.Text.IndexOf(sep) >= 0 Then
                            e.Handled = True
                            Return
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Each time the grid opens an editor, the WithEvents field is pointed at it so the key filters
    ''' apply; non-text editors yield Nothing. The editor is also drawn in bold at 10 points on a
    ''' beige background.
    ''' </summary>
    Private Sub grdNominaSucursales_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles grdNominaSucursales.EditingControlShowing
        Try
            celltextbox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim style As DataGridViewCellStyle = e.CellStyle
            With style
                .Font = New Font(style.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "grdNominaSucursales_EditingControlShowing")
        End Try
    End Sub

    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        ObtenerNomina()
    End Sub

    ''' <summary>
    ''' Saving is offered only when the grid has rows, and only after the user answers Yes.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        If grdNominaSucursales.Rows.Count > 0 Then
            If ShowMessage.ShowMsg("¿DESEA GUARDAR LA NOMINA DE LAS SUCURSALES?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                Guardar()
            End If
        End If

    End Sub

    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        Imprimir()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

End Class
