''' <summary>
''' Builds a concentrated inventory report comparing, per article and per selling branch, the
''' expected closing stock with the physical count for the chosen date. The constructor fills the
''' branch and article-type filters. The search button runs Mostrar, which sends one multi-statement
''' MySQL script that stages temporary tables and builds a pivot with one FINAL, FISICO and
''' DIFERENCIA column trio per branch, then binds the result to the grid. PintarGrid colours the
''' DIFERENCIA columns by sign, changing the date or branch clears the grid, and two toolbar buttons
''' export it to Excel, the second after dropping the FINAL and FISICO columns.
''' </summary>
Public Class FormReporteInventarioSucursalesConcentrado
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim inventario As New ClassInventario
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        Me.CargarSucursal()
    End Sub
    Private Sub CargarSucursal()
        Try
            ' The synthetic row with value 0 stands for all active selling branches together, and
            ' Mostrar treats 0 as no branch filter, so selecting it makes the concentrated view
            ' the default.
            cnx.LlenarCombo("select 0 as id_sucursal,'CONCENTRADO' as nombre from sucursal union select id_sucursal,nombre from sucursal where venta=1 and status=1;", ComboSucursal, "nombre", "id_sucursal")
            ComboSucursal.SelectedValue = 0

            ' Value 0 likewise means no article-type filter in Mostrar; SelectedIndex 1 picks the
            ' second row in the order the server returned the UNION.
            cnx.LlenarCombo("select 0 as id_tipoarticulo,'MOSTRAR TODO' as tipo from tipoarticulo union select id_tipoarticulo,tipo from tipoarticulo", cmbArticulo, "tipo", "id_tipoarticulo")
            cmbArticulo.SelectedIndex = 1
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CargarSucursal()")
        End Try

    End Sub

    ''' <summary>
    ''' Only columns whose name starts with DIFERENCIA, the prefix the pivot gives the per-branch
    ''' difference columns, are coloured: below zero red, above zero green, both with white text,
    ''' while exactly zero keeps the row colours set in Mostrar.
    ''' </summary>
    Private Sub PintarGrid()
        If DataGridAnalisisVenta.RowCount > 0 Then
            For Each r As DataGridViewRow In DataGridAnalisisVenta.Rows
                For Each c As DataGridViewColumn In DataGridAnalisisVenta.Columns
                    ' The length check keeps Substring(0, 10) from throwing on shorter names such
                    ' as NOMBRE.
                    If c.Name.Length >= 10 Then
                        If c.Name.Substring(0, 10) = "DIFERENCIA" Then
                            If r.Cells(c.Index).Value < 0 Then
                                r.Cells(c.Index).Style.BackColor = Color.Red
                                r.Cells(c.Index).Style.ForeColor = Color.White
                            ElseIf r.Cells(c.Index).Value > 0 Then
                                r.Cells(c.Index).Style.BackColor = Color.Green
                                r.Cells(c.Index).Style.ForeColor = Color.White
                            End If
                        End If
                    End If
                Next
            Next
        End If
    End Sub
    Private Sub Mostrar()
        Dim Fecha As String = ""
        Dim filtro As String = ""
        ' When chkDiferencia is checked, sqlc2 gets a WHERE that concatenates every DIFERENCIA
        ' column of an inner row and drops the row when the text equals one '0.0000' per branch,
        ' so the test runs per branch row before grouping and relies on zero differences printing
        ' as that text.
        Dim sqlc2 As String = ""
        Dim sqlc3 As String = ""
        Dim ds As DataTable
        Try
            ' The reformatted date is concatenated into every date comparison of the script,
            ' against DATE(fechaalta) and, for the prior count, against the day before.
            Fecha = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)

            ' filtro goes into TMPINVENTARIO, TMPINVENTARIOFISICO and TMPINVENTARIOFISICOANT,
            ' which all alias articulo as a; movement rows reach the report only through joins
            ' with those tables.
            If cmbArticulo.SelectedValue <> 0 Then
                filtro = " AND a.ID_TIPOARTICULO = " & CInt(cmbArticulo.SelectedValue)
            End If


            ' Limiting TMPSUCURSAL to one branch narrows every later table, since each joins
            ' through it, and leaves a single column trio.
            If ComboSucursal.SelectedValue <> 0 Then
                sqlc3 = " AND ID_SUCURSAL = " & CInt(ComboSucursal.SelectedValue)
            End If

            ' Each temporary table is built from earlier ones, so TMPSUCURSAL must come first and
            ' the pivot strings last. TMPFISICOCALCULADO starts from the previous day's count and
            ' applies the day's movements: 15/19, 1, 10 and 17 subtract, 16/18, 2 and 14 add, and
            ' 12 and 11 add or subtract by the produccion and conversion flags. A prior count of
            ' 10 with 3 sold, 5 bought and 1 lost gives 10 - 3 + 5 - 1 = 11; articles with no
            ' prior count get no computed row.
            sqlc2 = "DROP TEMPORARY TABLE IF EXISTS `TMPSUCURSAL`;
CREATE TEMPORARY TABLE TMPSUCURSAL(
SELECT ID_SUCURSAL, CLAVE
FROM sucursal
WHERE STATUS = 1 AND VENTA = 1 " & sqlc3 & ");
ALTER TABLE TMPSUCURSAL ADD INDEX (ID_SUCURSAL);

DROP TEMPORARY TABLE IF EXISTS `TMPINVENTARIO`;
CREATE TEMPORARY TABLE TMPINVENTARIO(
SELECT i.ID_SUCURSAL, i.ID_ARTICULO, a.NOMBRE
FROM inventario i
INNER JOIN TMPSUCURSAL s ON s.ID_SUCURSAL = i.ID_SUCURSAL
INNER JOIN articulo a on a.ID_ARTICULO = i.ID_ARTICULO
WHERE i.STATUS = 1 AND a.STATUS = 1 " & filtro & ");
ALTER TABLE TMPINVENTARIO ADD INDEX (ID_SUCURSAL,id_articulo);

DROP TEMPORARY TABLE IF EXISTS `TMPINVENTARIOMOVIMIENTOFINAL`;
CREATE TEMPORARY TABLE TMPINVENTARIOMOVIMIENTOFINAL(
SELECT imd.id_articulo,imd.CANTIDAD, im.id_sucursal
FROM inventariomovimiento im
INNER JOIN inventariomovimientodetalle imd ON imd.id_inventariomovimiento = im.id_inventariomovimiento AND imd.id_inventariomovimientosucursal = im.id_sucursal
INNER JOIN TMPSUCURSAL s on s.ID_SUCURSAL = im.ID_SUCURSAL
WHERE im.ID_TIPOMOVIMIENTOINVENTARIO = 8
AND DATE(im.fechaalta) = '" + Fecha + "' AND im.status = 1 AND imd.status = 1);
ALTER TABLE TMPINVENTARIOMOVIMIENTOFINAL ADD INDEX (id_sucursal, id_articulo);

DROP TEMPORARY TABLE IF EXISTS `TMPINVENTARIOFISICO`;
CREATE TEMPORARY TABLE TMPINVENTARIOFISICO(
SELECT i.ID_SUCURSAL, i.ID_ARTICULO, i.FISICO
FROM inventariofisico i
INNER JOIN TMPSUCURSAL s ON s.ID_SUCURSAL = i.ID_SUCURSAL
INNER JOIN articulo a on a.ID_ARTICULO = i.ID_ARTICULO
WHERE DATE(i.fechaalta) = '" & Fecha & "' AND i.status = 1 " & filtro & "
);
ALTER TABLE TMPINVENTARIOFISICO ADD INDEX (id_sucursal, id_articulo);

DROP TEMPORARY TABLE IF EXISTS `TMPINVENTARIOFISICOANT`;
CREATE TEMPORARY TABLE TMPINVENTARIOFISICOANT(
SELECT i.ID_SUCURSAL, i.ID_ARTICULO, i.FISICO
FROM inventariofisico i
INNER JOIN TMPSUCURSAL s ON s.ID_SUCURSAL = i.ID_SUCURSAL
INNER JOIN articulo a on a.ID_ARTICULO = i.ID_ARTICULO
WHERE DATE(i.fechaalta) = DATE_ADD(DATE('" & Fecha & "'), INTERVAL - 1 DAY) AND i.status = 1 " & filtro & "
);
ALTER TABLE TMPINVENTARIOFISICOANT ADD INDEX (id_sucursal, id_articulo);

DROP TEMPORARY TABLE IF EXISTS `TMPINVENTARIOMOVIMIENTOCAB`;
CREATE TEMPORARY TABLE TMPINVENTARIOMOVIMIENTOCAB(
SELECT im.id_inventariomovimiento, im.ID_SUCURSAL, im.ID_TIPOMOVIMIENTOINVENTARIO
FROM inventariomovimiento im
INNER JOIN TMPSUCURSAL s on s.ID_SUCURSAL = im.ID_SUCURSAL
where  DATE(im.fechaalta) = DATE('" & Fecha & "') AND im.status = 1 AND im.id_tipomovimientoinventario IN (15,19,16,18,2,1,10,12,11,14,17));
ALTER TABLE TMPINVENTARIOMOVIMIENTOCAB ADD INDEX (id_inventariomovimiento, id_sucursal);

DROP TEMPORARY TABLE IF EXISTS `TMPINVENTARIOMOVIMIENTODET`;
CREATE TEMPORARY TABLE TMPINVENTARIOMOVIMIENTODET(
SELECT im.id_inventariomovimiento, s.ID_SUCURSAL, imd.ID_INVENTARIOMOVIMIENTODETALLE, im.ID_TIPOMOVIMIENTOINVENTARIO, imd.ID_ARTICULO, imd.cantidad, imd.produccion, imd.conversion
FROM TMPSUCURSAL s
#INNER JOIN TMPINVENTARIO i on i.ID_SUCURSAL = s.ID_SUCURSAL
INNER JOIN TMPINVENTARIOMOVIMIENTOCAB im ON im.ID_SUCURSAL = s.ID_SUCURSAL
INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = im.ID_INVENTARIOMOVIMIENTO AND imd.ID_INVENTARIOMOVIMIENTOSUCURSAL = im.ID_SUCURSAL #AND i.ID_ARTICULO AND imd.ID_ARTICULO
WHERE imd.status = 1);

DROP TEMPORARY TABLE IF EXISTS `TMPFISICOCALCULADO`;
CREATE TEMPORARY TABLE TMPFISICOCALCULADO(
SELECT f.ID_SUCURSAL, f.ID_ARTICULO,
		IFNULL(f.FISICO,0) - IFNULL(T.VENTAS,0) + IFNULL(T.COMPRAS,0) + IFNULL(T.TRASPASOS_DE_ENTRADA,0) - IFNULL(T.TRASPASOS_DE_SALIDA,0) - IFNULL(T.MERMA,0) + IFNULL(T.PRODUCCION_AUMENTA,0) 
       - IFNULL(T.PRODUCCION_DESCUENTA,0) + IFNULL(T.CONVERSION_AUMENTA,0) - IFNULL(T.CONVERSION_DESCUENTA,0) + IFNULL(T.AJUSTE_AUMENTA,0) - IFNULL(T.AJUSTE_DESCUENTA,0) AS FISICOCALCULADO
FROM TMPINVENTARIOFISICOANT f
LEFT JOIN (
SELECT im.ID_SUCURSAL, im.ID_ARTICULO,
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 15 OR im.id_tipomovimientoinventario = 19 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'VENTAS',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 16 OR im.ID_TIPOMOVIMIENTOINVENTARIO = 18 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'COMPRAS',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 2 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'TRASPASOS_DE_ENTRADA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 1 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'TRASPASOS_DE_SALIDA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 10 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'MERMA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 12 AND im.produccion = 1 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'PRODUCCION_AUMENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 12 AND im.produccion = 0 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'PRODUCCION_DESCUENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 11 AND im.conversion = 0 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'CONVERSION_AUMENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 11 AND im.conversion = 1 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'CONVERSION_DESCUENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 14 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'AJUSTE_AUMENTA',
SUM(CASE WHEN im.ID_TIPOMOVIMIENTOINVENTARIO = 17 THEN IFNULL(im.cantidad, 0) ELSE 0 END) AS 'AJUSTE_DESCUENTA'
FROM TMPINVENTARIOMOVIMIENTODET im
GROUP BY im.ID_SUCURSAL, im.id_articulo) T ON T.ID_SUCURSAL = f.ID_SUCURSAL AND T.ID_ARTICULO = f.ID_ARTICULO);
ALTER TABLE TMPFISICOCALCULADO ADD INDEX (id_sucursal, id_articulo);

SET session group_concat_max_len=65000;

SET @PivotQuery1 = '';
SET @PivotQuery2 =   '';
SET @PivotQuery3 = '';
SET @PivotQuery4 = '';
SET @Filtro =  '';

SELECT
GROUP_CONCAT(
CONCAT(
' IFNULL(SUM(FINAL',SUBSTRING(t.CLAVE, 4, 3),'),0) ','FINAL',SUBSTRING(t.CLAVE, 4, 3),', IFNULL(SUM(FISICO',SUBSTRING(t.CLAVE, 4, 3),'),0) ','FISICO',SUBSTRING(t.CLAVE, 4, 3),', IFNULL(SUM(DIFERENCIA',SUBSTRING(t.CLAVE, 4, 3),'),SUM(FISICO',SUBSTRING(t.CLAVE, 4, 3),')) ','DIFERENCIA',SUBSTRING(t.CLAVE, 4, 3)
)
) INTO @PivotQuery1
FROM
(SELECT CLAVE
FROM TMPSUCURSAL
GROUP BY CLAVE
ORDER BY id_Sucursal) t;

SELECT
GROUP_CONCAT(
CONCAT(
' IF(i.ID_SUCURSAL = ',ID_SUCURSAL,',IFNULL(fin.CANTIDAD,f2.FISICOCALCULADO),0) ','FINAL',SUBSTRING(t.CLAVE, 4, 3),', IF(i.ID_SUCURSAL = ',ID_SUCURSAL,',IFNULL(f.FISICO,0),0) ','FISICO',SUBSTRING(t.CLAVE, 4, 3),', IF(i.ID_SUCURSAL = ',ID_SUCURSAL,',IFNULL(f.FISICO,0) - IFNULL(fin.CANTIDAD,f2.FISICOCALCULADO),0) ','DIFERENCIA',SUBSTRING(t.CLAVE, 4, 3)
)
) INTO @PivotQuery2
FROM
(SELECT ID_SUCURSAL, CLAVE
FROM TMPSUCURSAL
GROUP BY CLAVE
ORDER BY id_Sucursal) t;

/*SELECT CONCAT(
GROUP_CONCAT(
CONCAT(
' DIFERENCIA',SUBSTRING(t.CLAVE, 4, 3),' <> 0 '
)
SEPARATOR 'AND')) INTO @PivotQuery3
FROM
(SELECT ID_SUCURSAL, CLAVE
FROM TMPSUCURSAL
GROUP BY CLAVE
ORDER BY id_Sucursal) t;*/

SELECT CONCAT('CONCAT(',
GROUP_CONCAT(
	CONCAT(
   ' DIFERENCIA',SUBSTRING(t.CLAVE, 4, 3)
	)
    ), ') <> '
) INTO @PivotQuery3
            FROM
(SELECT ID_SUCURSAL, CLAVE
            FROM TMPSUCURSAL
GROUP BY CLAVE
ORDER BY id_Sucursal) t;

SELECT
GROUP_CONCAT(
	CONCAT(
   '0.0000'
	) SEPARATOR ''
) INTO @PivotQuery4
            FROM
(SELECT ID_SUCURSAL, CLAVE
            FROM TMPSUCURSAL
GROUP BY CLAVE
ORDER BY id_Sucursal) t;

" & IIf(chkDiferencia.Checked = True, "SET @Filtro = (SELECT CONCAT(' WHERE ' , IFNULL(@PivotQuery3,''), '''',IFNULL(@PivotQuery4,''),''''));", " ") & "

SET @PivotQueryResultado = CONCAT('
                           SELECT  T.ID_ARTICULO, T.NOMBRE, ', @PivotQuery1,'
                            FROM (
							SELECT i.ID_SUCURSAL, i.ID_ARTICULO, i.NOMBRE, ', @PivotQuery2,'
                            FROM TMPINVENTARIO i
							LEFT JOIN TMPINVENTARIOMOVIMIENTOFINAL fin ON fin.ID_SUCURSAL = i.ID_SUCURSAL AND fin.ID_ARTICULO = i.ID_ARTICULO
							LEFT JOIN TMPINVENTARIOFISICO f ON f.ID_SUCURSAL = i.ID_SUCURSAL AND f.ID_ARTICULO = i.ID_ARTICULO
							LEFT JOIN TMPFISICOCALCULADO f2 ON f2.ID_SUCURSAL = i.ID_SUCURSAL AND f2.ID_ARTICULO = i.ID_ARTICULO) T'
                            ,@Filtro,'
                            GROUP BY  T.id_articulo
							ORDER BY T.NOMBRE;
                           ');

#SELECT @PivotQueryResultado;

/*SE EJECUTA LA CONSULTA @PivotQueryResultado*/
PREPARE statement FROM @PivotQueryResultado;
EXECUTE statement;
DEALLOCATE PREPARE statement;"
            ' FINAL per branch is the type 8 movement quantity when present, else the computed
            ' stock, and DIFERENCIA is the count minus that. Inner rows fill only their own
            ' branch's columns, named from characters 4 to 6 of CLAVE, with zeros elsewhere, so
            ' summing per article collapses them into one row: counted 9 against computed 11 gives
            ' -2 there and 0 from other branches' rows. group_concat_max_len is raised so long
            ' column lists are not truncated.
            ds = cnx.DataTable(sqlc2)
            DataGridAnalisisVenta.DataSource = ds
            With DataGridAnalisisVenta
                ' Layout assumes column 0 is ID_ARTICULO and column 1 NOMBRE, the first two fields
                ' of the pivot SELECT.
                If .RowCount > 0 Then
                    .Columns(0).Visible = False
                    .Columns(1).MinimumWidth = 250

                    .Columns(0).Frozen = True
                    .Columns(1).Frozen = True

                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    ' The name cell is used because column 0 is hidden and a hidden cell cannot be
                    ' current.
                    DataGridAnalisisVenta.CurrentCell = DataGridAnalisisVenta.Rows(0).Cells(1)
                    ' Columns from 2 on are the numeric per-branch values.
                    For i = 2 To .ColumnCount - 1
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Next
                End If
            End With
            ' PintarGrid runs even when nothing was bound; it returns at once on an empty grid.
            Call PintarGrid()
            DataGridAnalisisVenta.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Mostrar()")
        End Try

    End Sub
    ''' <summary>
    ''' Shows the main form's wait indicator while Mostrar runs on the UI thread, and calls
    ''' detenerEspera on both the normal and the error path; RunWorkerAsync throws if the worker is
    ''' still busy, which lands in the Catch.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscar.Click
        Try
            formulario = Me
            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()
            Call Mostrar()

            cnx.detenerEspera()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
            cnx.detenerEspera()
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(sender As System.Object, e As System.EventArgs) Handles TSExcel.Click

        If DataGridAnalisisVenta.RowCount > 0 Then
            Call funciones.GuardarExcel(ProgressBarAreas, DataGridAnalisisVenta, lblPorcentaje, "", True, True)

        End If
    End Sub

    Private Sub cmbTipo_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs)
        Call funciones.limpiarGrid(DataGridAnalisisVenta)
    End Sub

    ''' <summary>
    ''' Clearing the grid keeps results from showing against a date they were not produced for.
    ''' </summary>
    Private Sub DateTimeFecha_CloseUp(sender As System.Object, e As System.EventArgs) Handles DateTimeFecha.CloseUp
        Call funciones.limpiarGrid(DataGridAnalisisVenta)
    End Sub

    Private Sub ComboSucursal_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        Call funciones.limpiarGrid(DataGridAnalisisVenta)
    End Sub

    Private Sub cmbArticulo_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles cmbArticulo.SelectionChangeCommitted

    End Sub

    ''' <summary>
    ''' Names of FINAL and FISICO columns are collected first and removed in a second pass, since
    ''' removing while enumerating Columns would break the loop. The removal stays on the grid after
    ''' export, so the screen loses those columns until the next search.
    ''' </summary>
    Private Sub TSExcel2_Click(sender As System.Object, e As System.EventArgs) Handles TSExcel2.Click
        Dim TX As New DataTable
        TX.Columns.Add("NOMBRE")
        If DataGridAnalisisVenta.RowCount > 0 Then
            For Each c As DataGridViewColumn In DataGridAnalisisVenta.Columns
                ' Or evaluates both Substring calls, so every column name must have at least six
                ' characters, which the pivot names, ID_ARTICULO and NOMBRE do.
                If c.Name.Substring(0, 5) = "FINAL" Or c.Name.Substring(0, 6) = "FISICO" Then
                    TX.Rows.Add(c.Name)
                End If
            Next

            For i = 0 To TX.Rows.Count - 1
                DataGridAnalisisVenta.Columns.Remove(TX.Rows(i)(0))
            Next

            funciones.GuardarExcel(ProgressBarAreas, DataGridAnalisisVenta, lblPorcentaje, "", True, True)
        End If
    End Sub
End Class
