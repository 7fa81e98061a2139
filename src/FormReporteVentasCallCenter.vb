' Builds a call-center sales report in one grid for a date range, with an optional daily time
' window. Clicking Generar checks the ranges and then calls generarReporte. That method first
' reads the branches open for sale, which fixes both the grid's columns and one count expression
' per branch. It then stacks three result blocks into a single all-string DataTable: sales per
' user by sending branch, calls and amounts per contact medium, and sales per branch. Blank rows
' separate the blocks and header rows are written as data. Failures are passed to cnx.Log rather
' than shown, and the grid can be exported to Excel.
Imports MySql.Data.MySqlClient

Public Class FormReporteVentasCallCenter
    ''' <summary>
    ''' One connection helper serves every query on the form; each reader from consulta is closed
    ''' and Desconectar is called before the next query runs.
    ''' </summary>
    Dim cnx As New ClassConexion()

    Dim funciones As New ClassFunciones()

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    Private Sub FormReporteVentasCallCenter_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Checks the ranges before building anything; on a bad range the method exits and the grid
    ''' keeps its previous content.
    ''' </summary>
    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            Label1.Focus()
            If DateTime.Compare(dtInicio.Value, dtFin.Value) > 0 Then
                ShowMessage.ShowMsg("LA FECHA DE INICIO NO PUEDE SER MAYOR QUE LA FECHA FINAL")
                dtFin.Focus()
                Exit Sub
            End If
            If chkHora.Checked Then
                If DateTime.Compare(dtpHoraInicio.Value, dtpHoraFin.Value) > 0 Then
                    ShowMessage.ShowMsg("LA HORA DE INICIO NO PUEDE SER MAYOR QUE LA HORA FINAL")
                    dtFin.Focus()
                    Exit Sub
                End If
            End If
            generarReporte()
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TSGenerar_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Copies every result positionally by column index, so the column order of each SELECT must
    ''' match the layout of dt1, not its column names.
    ''' </summary>
    Private Sub generarReporte()
        Try
            Dim selects, wheres, hora As String

            Dim dt1 As New DataTable
            Dim dt2 As New DataTable
            Dim dt3 As New DataTable

            Dim dr As MySqlDataReader

            ' Only branches with venta = 1 and id_zona > 0 get a column in the first block; the
            ' third block filters on venta = 1 alone.
            Dim query As String = "SELECT id_sucursal,nombre FROM sucursal WHERE venta = 1 and id_zona > 0"
            Dim IdSelectsDv As String = ""
            selects = ""
            Dim fvi, fvf, horai, horaf As String

            fvi = funciones.ConvertirFechaaMysql(dtInicio.Value)
            fvf = funciones.ConvertirFechaaMysql(dtFin.Value)
            If chkHora.Checked Then
                horai = dtpHoraInicio.Value.ToString("HH:mm:ss")
                horaf = dtpHoraFin.Value.ToString("HH:mm:ss")
                ' The same time window is applied on each day of the date range; for example 09:00
                ' to 14:00 over three days keeps only the morning sales of each of those days.
                hora = " AND TIME(rv.fechaalta) BETWEEN '" & funciones.ConvertirHoraaMysql(dtpHoraInicio.Value) & "' AND '" & funciones.ConvertirHoraaMysql(dtpHoraFin.Value) & "'"
            Else
                hora = ""
            End If
            dr = cnx.consulta(query)
            While dr.Read
                ' Adds one COUNT per branch on the sending branch id. The branch name becomes the
                ' column alias, escaped so a quote in a name does not break the SQL. The trailing
                ' comma joins this text to the aggregates in selects, so branches 3 and 5 yield
                ' two count columns just before TOTAL.
                IdSelectsDv += " COUNT(CASE WHEN vt.id_sucursalenvia = '" & dr.GetValue(0) & "' THEN 1 END) AS '" & MySqlHelper.EscapeString(Convert.ToString(dr.GetValue(1))) & "',"
                ' The blank-named first column holds the user name and is added only once.
                If Not dt1.Columns.Contains(" ") Then dt1.Columns.Add(" ", Type.GetType("System.String"))
                ' A branch name that is already a column is not added again.
                If Not dt1.Columns.Contains(dr.GetValue(1)) Then dt1.Columns.Add(dr.GetValue(1), Type.GetType("System.String"))
            End While
            ' These three columns line up with the three trailing aggregates in selects. The SQL
            ' alias 'TICKET PROMEDIO' differs from the column name, which is harmless because the
            ' copy is by position.
            If Not dt1.Columns.Contains("TOTAL") Then dt1.Columns.Add("TOTAL", Type.GetType("System.String"))
            If Not dt1.Columns.Contains("MONTO") Then dt1.Columns.Add("MONTO", Type.GetType("System.String"))
            If Not dt1.Columns.Contains("CHEQUE PROMEDIO") Then dt1.Columns.Add("CHEQUE PROMEDIO", Type.GetType("System.String"))
            dr.Close()
            cnx.Desconectar()

            'CONSULTAR SUCURSALES EN DONDE SE HAN VENDIDO VENTAS
            selects = " COUNT(*) AS TOTAL, " &
                            "CONCAT('$', FORMAT(CAST(SUM(vt.pagototal) AS CHAR), 2) ) AS MONTO, " &
                            "CONCAT('$', TRUNCATE(SUM(vt.pagototal) / COUNT(*), 2)) AS 'TICKET PROMEDIO' " &
                        "FROM relacionventas rv " &
                            "INNER JOIN ventatmp vt ON (vt.id_venta=rv.id_venta AND vt.id_sucursal=rv.id_ventasucursal) " &
                            "INNER JOIN sucursal s ON s.id_sucursal = rv.id_sucursal " &
                            "INNER JOIN usuario u ON u.id_usuario = rv.id_usuario " &
                        "WHERE DATE (rv.fechaalta) BETWEEN '" & fvi & "' AND '" & fvf & "' " & hora &
                            " AND rv.status=1"

            ' Gives one row per user plus a final TOTAL row. The UNION part has no GROUP BY, so it
            ' aggregates over the whole filtered range. Its width is 1 + branches + 3, which
            ' equals dt1's column count, and the loop below relies on that.
            query = "SELECT u.nombre AS ''," &
                        IdSelectsDv & selects & " GROUP BY u.id_usuario " &
                        "UNION SELECT 'TOTAL' AS ''," & IdSelectsDv & selects

            dr = cnx.consulta(query)
            While dr.Read
                dt1.Rows.Add()
                Dim i As Integer = dt1.Rows.Count - 1
                ' Reads dr(x) for every dt1 column, so the reader must have at least as many
                ' columns as dt1.
                For x As Integer = 0 To dt1.Columns.Count - 1
                    dt1.Rows(i).Item(x) = dr(x)
                Next
            End While
            dr.Close()
            cnx.Desconectar()
            'LLAMADAS Y VENTAS REALIZADAS POR SUCURSAL
            selects = " SUM(CASE WHEN t.id_tipomedio = 1 THEN 1 ELSE 0 END) AS 'TELEFONO', " &
                        "SUM(CASE when t.id_tipomedio = 2 THEN 1 ELSE 0 END) AS 'WHATSAPP', " &
                            "SUM(CASE when t.id_tipomedio = 3 THEN 1 ELSE 0 END) AS 'CHAT PAGINA', " &
                            "COUNT(t.id_tipomedio) as total,"
            wheres = ""
            wheres = " FROM relacionventas rv " &
                        "INNER JOIN tipomedio t ON t.id_tipomedio = rv.id_tipomedio " &
                        "INNER JOIN ventatmp vtp ON (vtp.id_venta=rv.id_venta AND vtp.id_sucursal=rv.id_ventasucursal) " &
                        " LEFT JOIN venta v ON (v.id_venta=vtp.id_tabla AND v.id_sucursal=vtp.id_tablasucursal AND vtp.tabla='VENTA') " &
                        "INNER JOIN usuario u ON u.id_usuario = rv.id_usuario "

            ' Every UNION part returns six columns: label, phone, WhatsApp, web chat, call count,
            ' and amount or placeholder. The rows are per-user counts, call totals, money totals
            ' per medium, and average ticket per medium. In MySQL a medium with no calls divides
            ' by zero and yields NULL, so CONCAT leaves that cell empty.
            query = "SELECT u.nombre," & selects & " CONCAT('$', FORMAT(CAST(SUM(ifnull(vtp.pagototal,0)) AS CHAR),2)) AS TOTAL" & wheres &
                        " WHERE DATE(rv.fechaalta) BETWEEN '" & fvi & "' AND '" & fvf & "' " & hora & " AND rv.status=1" &
                        " GROUP BY u.id_usuario " &
                        " UNION SELECT 'TOTAL DE LLAMADAS'," & selects & " 0 AS ''" & wheres &
                        " WHERE DATE(rv.fechaalta) BETWEEN '" & fvi & "' AND '" & fvf & "' " & hora & " AND rv.status=1" &
                        " UNION SELECT 'TOTAL $ VENTAS', " &
                        "CONCAT('$', CAST(FORMAT(SUM(CASE WHEN t.id_tipomedio = 1 THEN vtp.pagototal  ELSE 0 END), 2) AS CHAR)) AS 'TELEFONO', " &
                            "CONCAT('$', CAST(FORMAT(SUM(CASE WHEN t.id_tipomedio = 2 THEN vtp.pagototal  ELSE 0 END), 2) AS CHAR)) AS 'WHATSAPP', " &
                            "CONCAT('$', CAST(FORMAT(SUM(CASE WHEN t.id_tipomedio = 3 THEN vtp.pagototal  ELSE 0 END), 2) AS CHAR)) AS 'CHAT PAGINA', " &
                            "CONCAT('$', CAST(FORMAT(SUM(IFNULL(vtp.pagototal,0)), 2) AS CHAR)) AS TOTAL, 0 AS nada" & wheres &
                        " WHERE DATE(rv.fechaalta) BETWEEN '" & fvi & "' AND '" & fvf & "' " & hora & " AND rv.status=1" &
                        " UNION SELECT 'CHEQUE PROMEDIO', " &
                        "CONCAT('$', TRUNCATE(SUM(CASE WHEN t.id_tipomedio = 1 THEN vtp.pagototal  ELSE 0 END) / SUM(CASE WHEN t.id_tipomedio = 1 THEN 1 ELSE 0 END),2)) AS 'TELEFONO', " &
                            "CONCAT('$', TRUNCATE(SUM(CASE WHEN t.id_tipomedio = 2 THEN vtp.pagototal  ELSE 0 END) / SUM(CASE WHEN t.id_tipomedio = 2 THEN 1 ELSE 0 END),2)) AS 'TELEFONO', " &
                            "CONCAT('$', TRUNCATE(SUM(CASE WHEN t.id_tipomedio = 3 THEN vtp.pagototal  ELSE 0 END) / SUM(CASE WHEN t.id_tipomedio = 3 THEN 1 ELSE 0 END),2)) AS 'TELEFONO', " &
                            "CONCAT('$', TRUNCATE(SUM(IFNULL(vtp.pagototal,0)) / COUNT(t.id_tipomedio),2)) AS total, 0 AS nada" & wheres &
                        " WHERE DATE(rv.fechaalta) BETWEEN '" & fvi & "' AND '" & fvf & "' " & hora & " AND rv.status=1"

            ' Two empty rows separate the blocks. The six-value header row needs dt1 to have at
            ' least six columns, which means at least two branch columns.
            dt1.Rows.Add()
            dt1.Rows.Add()
            dt1.Rows.Add("", "TELEFONO", "WHATSAPP", "CHAT PAGINA", "TOTAL", "TOTAL VENTA")

            ' The six result columns fill the first six columns of dt1; the remaining branch and
            ' total columns stay empty on these rows.
            dt2 = cnx.DataTable(query)
            For Each R As DataRow In dt2.Rows
                dt1.Rows.Add()
                Dim i As Integer = dt1.Rows.Count - 1
                For x As Integer = 0 To dt2.Columns.Count - 1
                    dt1.Rows(i).Item(x) = R(x)
                Next
            Next
            ' Empties dt2 before the third query's result replaces it.
            dt2.Clear()
            dt2.Columns.Clear()
            'INICIA CONSULTA DE VENTAS
            query = " SELECT s.nombre, COUNT(vt.pagototal) AS TOTAL, " &
                        "CONCAT('$', FORMAT(IFNULL(SUM(vt.pagototal),0),2)) AS 'MONTO', " &
                        "CONCAT('$', FORMAT(ifnull(TRUNCATE(SUM(vt.pagototal) / count(*),2),0),2)) as 'CHEQUE PROMEDIO' " &
                    "FROM relacionventas rv " &
                    "INNER JOIN ventatmp vt ON (vt.id_venta=rv.id_venta AND vt.id_sucursal=rv.id_ventasucursal AND DATE(rv.fechaalta) BETWEEN '" & fvi & "' AND '" & fvf & "' " & hora & " AND rv.status=1) " &
                    " RIGHT JOIN sucursal s " &
                        "ON s.id_sucursal = vt.id_sucursalenvia AND s.venta = 1 " &
                    "WHERE s.venta = 1 GROUP BY s.id_sucursal " &
                    "UNION SELECT 'TOTAL' AS TOTAL, COUNT(vt.pagototal) AS TOTAL, " &
                        "CONCAT('$', FORMAT(IFNULL(SUM(vt.pagototal),0),2)) AS 'MONTO', " &
                        "CONCAT('$', FORMAT(IFNULL(SUM(vt.pagototal),0) / COUNT(vt.pagototal),2)) AS ALGO " &
                    "FROM relacionventas rv " &
                    "INNER JOIN ventatmp vt ON (vt.id_venta=rv.id_venta AND vt.id_sucursal=rv.id_ventasucursal AND DATE(rv.fechaalta) BETWEEN '" & fvi & "' AND '" & fvf & "' " & hora & " AND rv.status=1) " &
                    " RIGHT JOIN sucursal s ON s.id_sucursal = vt.id_sucursalenvia AND s.venta = 1 " &
                    "WHERE s.venta = 1"
            ' RIGHT JOIN sucursal keeps branches with no sales, showing a count of 0 and $0.00.
            ' The date, time and status filters sit in the join's ON clause, so they do not drop
            ' those unmatched branches. The last UNION part adds a TOTAL row across all branches.
            dt2 = cnx.DataTable(query)

            dt1.Rows.Add()
            dt1.Rows.Add()
            ' Header row for the per-branch block, filling only the first four columns.
            dt1.Rows.Add("SUCURSAL", "NUM. VENTAS", "TOTAL $ VENTAS", "CHEQUE PROMEDIO")
            ' This second run of the query supplies the rows that are copied below.
            dt2 = cnx.DataTable(query)
            For Each R As DataRow In dt2.Rows
                dt1.Rows.Add()
                Dim i As Integer = dt1.Rows.Count - 1
                For x As Integer = 0 To dt2.Columns.Count - 1
                    dt1.Rows(i).Item(x) = R(x)
                Next
            Next

            ' Binding the table makes its column names the grid headers; the blank first header is
            ' reset again below.
            gridReporte.DataSource = dt1

            funciones.AlternarColoresGrid(gridReporte)
            With gridReporte
                ' Freezing the label column keeps row names visible while scrolling across many
                ' branch columns.
                .Columns(0).Frozen = True
                .Columns(0).HeaderText = ""
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                For Each C As DataGridViewColumn In .Columns
                    ' Sorting is turned off because row order carries the block layout; sorting
                    ' would mix headers, blank rows and data.
                    C.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                ' Right-aligns every column except the label column, since those hold counts and
                ' currency text.
                For cont = 1 To gridReporte.Columns.Count - 1
                    gridReporte.Columns(cont).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                Next
            End With

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "generarReporte")
        End Try
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        Try
            ' Exports only when the grid has rows.
            If gridReporte.Rows.Count > 0 Then
                funciones.GuardarExcel(ProgressBarAreas, gridReporte, lblPorcentaje, "", True, True)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TSExcel_Click")
        End Try
    End Sub
    Private Sub FormReporteVentasCallCenter_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Clears any binding so the grid starts empty until a report is generated.
        Me.gridReporte.DataSource = Nothing
    End Sub
    Private Sub FormReporteVentasCallCenter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        ' Loads the logo from images with status = 1. If several rows match, the last one read is
        ' used; if none match, imglogo keeps its previous value.
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each r In dt.Rows
            imglogo = funciones.Bytes_Imagen(r(0))
        Next
        PictureBox1.BackgroundImage = imglogo
    End Sub

    ''' <summary>
    ''' Enabling the panel only affects input. generarReporte reads chkHora itself, so the time
    ''' pickers are ignored whenever the box is unchecked.
    ''' </summary>
    Private Sub chkHora_CheckedChanged(sender As Object, e As EventArgs) Handles chkHora.CheckedChanged
        If chkHora.Checked Then
            PanelHora.Enabled = True
        Else
            PanelHora.Enabled = False
        End If
    End Sub
End Class
