' A Windows form that builds a complaints report for a chosen date range, optionally narrowed to
' one complaint type and one branch. The report is produced twice at once: as rows in gridQuejas,
' for Excel export, and as an inline-styled HTML string in correoStr, which is shown in
' WebBrowser1 and can be mailed. mostrarQuejas writes the detail table first, then a pivot of
' counts per type and branch, then a totals row per branch. correoStr is the state shared between
' generating and mailing: limpiar and the error path empty it, and TSCorreo refuses to send while
' it is empty.
Imports MySql.Data.MySqlClient

Public Class FormReporteQuejas
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private correo As New ClassCorreoQuejas
    ''' <summary>
    ''' HTML of the last generated report, or an empty string when no report is ready; TSCorreo
    ''' checks its length before sending.
    ''' </summary>
    Private correoStr As String
    ''' <summary>
    ''' Returns every complaint type (id and name) with no status filter; mostrarQuejas runs one
    ''' detail query per row when all classifications are selected.
    ''' </summary>
    Public Function crearTipoQueja() As DataTable
        Dim dtTipoQueja As New DataTable
        dtTipoQueja.Rows.Clear()
        dtTipoQueja = cnx.DataTable("select id_tipoqueja,tipo from tipoqueja")
        Return dtTipoQueja
    End Function

    ''' <summary>
    ''' Concatenating with "" turns Nothing into an empty string before encoding, so a missing value
    ''' gives an empty cell. HtmlEncode keeps data such as "A&amp;B" or "&lt;x&gt;" from breaking
    ''' the markup ("A&amp;B" becomes "A&amp;amp;B").
    ''' </summary>
    Private Function TextoHtml(ByVal valor As Object) As String
        Return System.Net.WebUtility.HtmlEncode("" & valor)
    End Function

    ''' <summary>
    ''' Escape closes the form, the same as the TSSalir button.
    ''' </summary>
    Private Sub FormReporteQuejas_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds the grid and correoStr from the current date pickers and combos, then shows the HTML.
    ''' Any exception is logged and the form is reset through limpiar, so a half-built report is
    ''' never left in correoStr.
    ''' </summary>
    Public Sub mostrarQuejas()

        Dim dtQuejas As New DataTable
        Dim wherefecha, wheresucursal As String
        Dim sqlFecha, sqlrows, color As String
        Dim cont, pos, numSucursales As Integer

        wheresucursal = ""
        cont = 0
        ' Start colour; the loops below overwrite it for every row.
        color = "#ffffff"
        Try
            ' Cleared up front so nothing from an earlier run survives if this run stops partway.
            correoStr = ""

            dtQuejas = crearTipoQueja()
            gridQuejas.Rows.Clear()
            ' wherefecha holds the start date and sqlFecha the end date, both as MySQL date
            ' strings; the queries use them as inclusive BETWEEN bounds on date(fechaalta), so
            ' equal values select exactly one day.
            wherefecha = funciones.ConvertirFechaaMysql(date1.Value)
            sqlFecha = funciones.ConvertirFechaaMysql(date2.Value)

            ' Zero is the "MOSTRAR TODAS LAS SUCURSALES" entry added by limpiar; any other value
            ' adds a branch filter, but only to the detail queries, not to the summary tables
            ' further down.
            If cmbSucursal.SelectedValue <> 0 Then
                wheresucursal = " and c.id_sucursalqueja ='" & cmbSucursal.SelectedValue & "' "
            End If

            correoStr = "<div style='text-align:center;'>" & "<h1 style='text-align:center;'>REPORTE DE QUEJAS</h1>"
            ' The converted strings are compared rather than the picker values, so two pickers on
            ' the same calendar day with different times still get the single-day heading.
            If wherefecha = sqlFecha Then
                correoStr += "<h4 style='text-align:center;'>" & "Quejas y/o sugerencias del d&iacute;a " & date1.Value.Date & " </h4><br>"
            Else
                correoStr += "<h4 style='text-align:center;'>" & "Quejas y/o sugerencias del d&iacute;a " & date1.Value.Date & " al d&iacute;a " & date2.Value.Date & "</h4><br>"
            End If

            ' Eight header columns, one for each of the eight fields the detail queries select, in
            ' the same order.
            correoStr += "<TABLE style='font-family: verdana,arial,sans-serif;  font-size:11px;  color:#666;  border-width: 1px;  border-color: #666666;  border-collapse: collapse; text-align:left;'>" &
            "<tr> " &
            " <th style='border-width: 1px;  color:#fff; padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #094894;'> FECHA </th>  " &
            " <th style='border-width: 1px;  color:#fff; padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #094894;'> SUCURSAL </th>  " &
            " <th style='border-width: 1px;  color:#fff; padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #094894;'> CLIENTE </th>  " &
            " <th style='border-width: 1px;  color:#fff; padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #094894;'> PEDIDO </th>  " &
            " <th style='border-width: 1px;  color:#fff; padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #094894;'> QUEJA Y/O SUGERENCIA </th>  " &
            " <th style='border-width: 1px;  color:#fff; padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #094894;'> SOLUCION  </th>  " &
            " <th style='border-width: 1px;  color:#fff; padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #094894;'> ATIENDE QUEJA </th>  " &
            " <th style='border-width: 1px;  color:#fff; padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #094894;'> TIEMPO DE RESPUESTA </th>  " &
            " </tr>"

            ' Zero is the "MOSTRAR TODAS LAS QUEJAS" entry, which runs one query per complaint
            ' type so each type gets its own section.
            If cmbClasificacion.SelectedValue = 0 Then
                For Each row As DataRow In dtQuejas.Rows
                    ' Restarting the counter per type makes each section's first row take the
                    ' first stripe colour.
                    cont = 0

                    ' Only status 1 complaints are read. The inner joins drop complaints with no
                    ' matching user or time type. A folio of 0 is left out of PEDIDO: folio 15
                    ' with pedido "X" gives "FOLIO: 15 X", and folio 0 gives just "X". Columns 0
                    ' to 7 are read by index below.
                    Dim dr As MySqlDataReader = cnx.consulta("SELECT date(c.fechaalta) as fecha,c.sucursal,concat(c.telefono,' ',c.cliente) as cliente, " & _
                                                             "concat(if(c.folio=0,'',concat('FOLIO: ',c.folio,' ')),c.pedido) as PEDIDO,c.inconformidad,c.solucion,concat(u.nombre,' ',ifnull(u.apellido,'')) as atiende, " & _
                                                             "t.descripcion FROM callcenterquejas c inner join usuario u on (u.id_usuario=c.id_usuario and u.id_sucursal=c.id_usuariosucursal) " & _
                                                             "inner join tipotiempo t on (t.id_tipotiempo=c.id_tipotiempo) where c.status=1 and c.id_tipoqueja='" & row("id_tipoqueja") & "' " & _
                                                             "and date(c.fechaalta) between '" & wherefecha & "' and '" & sqlFecha & "' " & wheresucursal & _
                                                                 "order by c.fechaalta,c.sucursal;")
                    ' A type's heading row is written only when it has rows in range, so types
                    ' with no complaints leave no trace in the HTML.
                    If dr.HasRows Then
                        correoStr += "<tr>" & "<td colspan='8' style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align:center;'>" & _
                            "<b>" & TextoHtml(row("tipo")) & "</b></td></tr>"

                        While dr.Read

                            ' Stripes alternate: rows 0, 2, 4… get #DDECFE and rows 1, 3, 5… get
                            ' #F5F6CE.
                            If cont Mod 2 = 0 Then
                                color = "#DDECFE"
                            Else
                                color = "#F5F6CE"
                            End If
                            correoStr += "<tr> " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(0)) & " </td>  " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(1)) & "</td>  " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(2)) & "</td>  " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(3)) & "</td>  " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(4)) & "</td>  " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(5)) & "</td>  " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(6)) & "</td>  " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(7)) & "</td>  " & _
                                                " </tr>"
                            ' The grid row starts with the type name and then the eight query
                            ' fields, so the grid needs at least nine columns.
                            gridQuejas.Rows.Add(row("tipo"), dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7))
                            cont += 1
                        End While
                        ' A blank grid row separates one type's section from the next.
                        gridQuejas.Rows.Add()
                    End If
                    ' The reader is closed and the connection released before the next iteration
                    ' opens a new reader.
                    dr.Close()
                    cnx.Desconectar()
                Next
            Else
                ' One selected type: one query, with the heading taken from the combo text instead
                ' of a dtQuejas row. No blank separator row is added in this branch.
                cont = 0
                Dim dr As MySqlDataReader = cnx.consulta("SELECT date(c.fechaalta) as fecha,c.sucursal,concat(c.telefono,' ',c.cliente) as cliente, " & _
                                                             "concat(if(c.folio=0,'',concat('FOLIO: ',c.folio,' ')),c.pedido) as PEDIDO,c.inconformidad,c.solucion,concat(u.nombre,' ',ifnull(u.apellido,'')) as atiende, " & _
                                                             "t.descripcion FROM callcenterquejas c inner join usuario u on (u.id_usuario=c.id_usuario and u.id_sucursal=c.id_usuariosucursal) " & _
                                                             "inner join tipotiempo t on (t.id_tipotiempo=c.id_tipotiempo) where c.status=1 and c.id_tipoqueja='" & cmbClasificacion.SelectedValue & "' " & _
                                                             "and date(c.fechaalta) between '" & wherefecha & "' and '" & sqlFecha & "' " & wheresucursal & _
                                                             "order by c.fechaalta,c.sucursal;")

                If dr.HasRows Then
                    correoStr += "<tr>" & "<td colspan='8' style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align:center;'>" & _
                       "<b>" & TextoHtml(cmbClasificacion.Text) & "</b></td></tr>"

                    While dr.Read
                        If cont Mod 2 = 0 Then
                            color = "#DDECFE"
                        Else
                            color = "#F5F6CE"
                        End If
                        correoStr += "<tr> " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(0)) & " </td>  " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(1)) & "</td>  " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(2)) & "</td>  " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(3)) & "</td>  " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(4)) & "</td>  " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(5)) & "</td>  " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(6)) & "</td>  " & _
                                                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: " & color & ";'>" & TextoHtml(dr.GetValue(7)) & "</td>  " & _
                                                " </tr>"

                        gridQuejas.Rows.Add(cmbClasificacion.Text, dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7))
                        cont += 1
                    End While
                End If
                dr.Close()
                cnx.Desconectar()
            End If

            ' Counts the distinct branches with complaints in the range, of any status and
            ' ignoring the branch filter. The count is used only as the colspan of the SUCURSALES
            ' header.
            numSucursales = cnx.DevolverCAMPO(Me.Name, "SELECT  COUNT(DISTINCT id_sucursalqueja) FROM callcenterquejas WHERE DATE(fechaalta) BETWEEN '" &
                                funciones.ConvertirFechaaMysql(date1.Value) & "' AND '" & funciones.ConvertirFechaaMysql(date2.Value) & "';")
            ' One row per branch id, ordered by id. Both the header cells and the SUM columns of
            ' the pivot are built in this order, so each header sits above its own count.
            Dim drSucursal As MySqlDataReader = cnx.consulta("SELECT  id_sucursalqueja,sucursal FROM callcenterquejas WHERE DATE(fechaalta) BETWEEN '" &
                                funciones.ConvertirFechaaMysql(date1.Value) & "' AND '" & funciones.ConvertirFechaaMysql(date2.Value) & "' GROUP BY id_sucursalqueja ORDER BY id_sucursalqueja;")
            Dim consulta, sums As String
            Dim dtConsult As DataTable

            sums = ""
            ' Closes the detail table before the pivot table starts.
            correoStr += "</table>"
            '''TABLA DE TOTAL DE QUEJAS POR SUCURSAL Y POR CLASIFICACION'''
            correoStr += "<br><br><br><br>"
            correoStr += "<table style='font-family: verdana,arial,sans-serif;  font-size:11px;  color:#666;  border-width: 2px;  border-color: #666666;  border-collapse: collapse; text-align:left;' align=left>"

            correoStr += "<tr>"
            ' Empty corner cell above the classifications column.
            correoStr += "<td></td>"

            correoStr += "<td style='color:#fff; border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #094894; text-align:center;' colspan=" & numSucursales & "><b>SUCURSALES</b></td>"
            correoStr += "</tr>"

            correoStr += " <tr><td style='width:100px; color:#fff; border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666; background-color: #094894;'><b>CLASIFICACIONES</b></td>"

            While drSucursal.Read
                ' Each branch adds one pivot column. Branch 3 named "Centro" adds " sum(case
                ' id_sucursalqueja when 3 then 1 else 0 end) AS 'Centro',". Doubling quotes and
                ' backslashes keeps names that contain them valid inside the quoted alias. The
                ' trailing comma is consumed by the count(...) that follows in consulta.
                sums += " sum(case id_sucursalqueja when " & drSucursal.GetValue(0) & " then 1 else 0 end) AS '" & drSucursal.GetValue(1).ToString().Replace("\", "\\").Replace("'", "''") & "',"

                correoStr += "<td style='color:#fff; border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #094894;'><b> " & TextoHtml(drSucursal.GetValue(1)) & "</b> </td>"
            End While
            correoStr += "<td style='color:#fff; border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #094894;'><b>NUMERO DE QUEJAS</b></td>"
            correoStr += "</tr>"
            drSucursal.Close()
            cnx.Desconectar()

            ' Result layout: column 0 is the type name, columns 1..n are per-branch counts, and
            ' the last column is the type total. The inner join and GROUP BY give a row only for
            ' active types with at least one status 1 complaint in range, with no branch filter.
            consulta = "SELECT tq.tipo AS 'QUEJA'," & sums & " count(q.id_tipoqueja) AS 'TOTAL DE QUEJAS' from tipoqueja tq  " & _
                            "inner join callcenterquejas q on q.id_tipoqueja = tq.id_tipoqueja " & _
                            "where tq.status = 1 and q.status = 1 and date(q.fechaalta) between '" & funciones.ConvertirFechaaMysql(date1.Value) & "' and '" & funciones.ConvertirFechaaMysql(date2.Value) & "' " & _
                            "group by q.id_tipoqueja;"


            dtConsult = cnx.DataTable(consulta)

            sqlrows = ""


            ' A blank row is added and its index kept in pos; the pivot's column names are written
            ' into it as a header row above the data rows.
            gridQuejas.Rows.Add()
            pos = gridQuejas.Rows.Count - 1
            For Each consul As DataRow In dtConsult.Rows
                gridQuejas.Rows.Add()
                ' Covers only the branch columns, skipping the name (0) and the total (last). With
                ' 3 branches the columns are 0..4, so ref runs 1..3. A count above zero is shown
                ' in red and zero in green.
                For ref = 1 To dtConsult.Columns.Count - 2
                    If consul(ref) > 0 Then
                        color = "background-color: #B5080E; color:#fff;"
                    Else
                        color = "background-color: #A9F5A9; color:#000;"
                    End If
                    sqlrows += " <td style='border-width: 1px;  padding: 8px; border-style: solid;  border-color: #666666;  text-align:right; " & color & "'>" & _
                        "<b>" & consul(ref) & "</b></td>"
                Next

                ' Adds unnamed grid columns when the pivot is wider than the grid. For example, 12
                ' branches give 14 pivot columns, so a nine-column grid gains five.
                For j = 0 To dtConsult.Columns.Count - 1
                    If j >= gridQuejas.Columns.Count Then
                        gridQuejas.Columns.Add("", "")
                    End If
                    ' Header names go into row pos and values into the row just added, which is
                    ' always the last one.
                    gridQuejas(j, pos).Value = dtConsult.Columns(j).ColumnName
                    gridQuejas(0, gridQuejas.Rows.Count - 1).Value = consul(0)
                    gridQuejas(j, gridQuejas.Rows.Count - 1).Value = consul(j)

                Next

                ' The total cell follows the same red/green rule as the branch cells.
                If consul(dtConsult.Columns.Count - 1) > 0 Then
                    color = "background-color: #B5080E; color:#fff;"
                Else
                    color = "background-color: #A9F5A9; color:#000;"
                End If

                correoStr += "<tr>" & _
                " <td style='color:#fff; border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #094894;'><b>" & TextoHtml(consul(0)) & "</b></td>" & _
               sqlrows & " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666; text-align:right; " & color & "'><b> " & consul(dtConsult.Columns.Count - 1) & "</b></td>" & _
                        "</tr>"
                ' Reset so the next type's row starts with no cells.
                sqlrows = ""
            Next

            ' Opens the totals row; its cells are appended only if branches are found below.
            correoStr += "<tr>" & _
             " <td style='color:#fff; border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #094894;'><b> TOTAL DE QUEJAS POR SUCURSAL</b></td>"
            dtConsult.Clear()
            dtConsult.Columns.Clear()
            ' The same branch query and order are run again, so the totals line up under the
            ' header cells.
            drSucursal = cnx.consulta("SELECT  id_sucursalqueja,sucursal FROM callcenterquejas WHERE DATE(fechaalta) BETWEEN '" &
                                funciones.ConvertirFechaaMysql(date1.Value) & "' AND '" & funciones.ConvertirFechaaMysql(date2.Value) & "' GROUP BY id_sucursalqueja ORDER BY id_sucursalqueja;")
            sqlrows = ""
            ' No branches means no complaints of any status in the range; in that case the whole
            ' HTML, detail table included, is replaced by a message.
            If drSucursal.HasRows Then
                While drSucursal.Read
                    ' IFNULL turns the NULL that SUM returns over zero rows into 0.
                    sqlrows += " IFNULL(SUM(CASE id_sucursalqueja WHEN " & drSucursal.GetValue(0) & " THEN 1 ELSE 0 end),0) AS '" & drSucursal.GetValue(1).ToString().Replace("\", "\\").Replace("'", "''") & "',"
                End While
                drSucursal.Close()
                cnx.Desconectar()
                ' The trailing comma is trimmed here because, unlike the pivot query, nothing
                ' follows the last column.
                sqlrows = sqlrows.TrimEnd(",")
                ' With no GROUP BY the query returns a single row holding one total per branch
                ' across all active types.
                consulta = "SELECT " & sqlrows & " FROM tipoqueja tq  INNER JOIN callcenterquejas q ON q.id_tipoqueja = tq.id_tipoqueja " & _
                            "WHERE tq.status = 1 AND q.status = 1 AND DATE(q.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(date1.Value) & "' AND '" & funciones.ConvertirFechaaMysql(date2.Value) & "'"


                dtConsult = cnx.DataTable(consulta)
                ' The label fills grid column 0, so the values are written starting at column 1.
                gridQuejas.Rows.Add("TOTAL DE QUEJAS POR SUCURSAL")

                For Each column As DataColumn In dtConsult.Columns
                    ' Each branch total is red when above zero and green when zero.
                    If dtConsult.Rows(0)(column) > 0 Then
                        color = "background-color: #B5080E; color:#fff;"
                    Else
                        color = "background-color: #A9F5A9; color:#000;"
                    End If
                    ' Copies the whole totals row into the grid, shifted one column right past the
                    ' label.
                    For j = 0 To dtConsult.Columns.Count - 1
                        gridQuejas(j + 1, gridQuejas.Rows.Count - 1).Value = dtConsult.Rows(0)(j)
                    Next

                    correoStr += " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666; text-align:right; " & color & "'><b> " & dtConsult.Rows(0)(column) & "</b></td>"

                Next
                correoStr += "</tr>"
                ' Closes the pivot table and the centring div opened at the top of the report.
                correoStr += "</table></div>"
            Else
                ' The message replaces the whole correoStr, so a mail sent afterwards carries only
                ' this notice.
                correoStr = "<div style='margin-top:300px; text-align:center;'><h1 style='padding-top:5px; font-family: verdana,arial,sans-serif; color:#666;'>NO HAY QUEJAS EN ESTE PERIODO DE TIEMPO.</h1></div>"
                drSucursal.Close()
                cnx.Desconectar()
            End If

            With gridQuejas
                ' Row heights grow and text wraps so long complaint and solution texts stay
                ' readable.
                If .RowCount > 0 Then
                    .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                    .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                End If
            End With
            ' The HTML is shown only once it is complete; the error path never reaches this line.
            WebBrowser1.DocumentText = correoStr
        Catch ex As Exception
            ' correoStr is emptied so TSCorreo cannot send a partial report, and limpiar resets
            ' the filters and grid.
            cnx.Log(ex.Message, Me.Name, "mostrarQuejas()")
            correoStr = ""
            MsgBox("Surgió un error al generar el Reporte, inténtelo de nuevo por favor", MsgBoxStyle.Critical, "Call Center")
            limpiar()
        End Try
    End Sub

    ''' <summary>
    ''' Runs limpiar when the form is first shown, to fill the combos and set the dates.
    ''' </summary>
    Private Sub FormReporteQuejas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        limpiar()

    End Sub

    ''' <summary>
    ''' Resets the report and the filters. Each combo gets a zero entry meaning "all"; UNION removes
    ''' duplicates, so the sentinel, selected once per table row, appears only once. It appears only
    ''' if that table has rows. The branch list shows only branches with venta=1 and status=1.
    ''' </summary>
    Public Sub limpiar()
        correoStr = ""
        gridQuejas.Rows.Clear()
        date1.Value = fechaHora
        date2.Value = fechaHora
        cnx.LlenarCombo("SELECT 0 as id_tipoqueja, 'MOSTRAR TODAS LAS QUEJAS' as tipo FROM tipoqueja union SELECT id_tipoqueja, tipo FROM tipoqueja;",
                        cmbClasificacion, "tipo", "id_tipoqueja")
        cnx.LlenarCombo("SELECT 0 as id_sucursal, 'MOSTRAR TODAS LAS SUCURSALES' as nombre FROM sucursal union SELECT id_sucursal, nombre FROM sucursal where venta=1 and status=1;",
                        cmbSucursal, "nombre", "id_sucursal")
        ' Starts with every classification selected; mostrarQuejas treats 0 as "all types".
        cmbClasificacion.SelectedValue = 0
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Export runs only when the grid has rows, such as after a report has been generated.
        If gridQuejas.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, gridQuejas, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Label1.Focus()
        mostrarQuejas()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSCorreo_Click(sender As Object, e As EventArgs) Handles TSCorreo.Click
        ' An empty string means no report has been generated, or it was cleared by limpiar or by
        ' an error.
        If correoStr.Length > 0 Then
            If correo.Envia_Correo_Quejas(correoStr) Then
                ShowMessage.ShowMsg("CORREO ENVIADO CON ÉXITO", ShowMsgImage.Confirm)
            Else
                ShowMessage.ShowMsg("HUBO UN PROBLEMA AL TRATAR DE ENVIAR EL CORREO... LO SENTIMOS", ShowMsgImage.Alert)
            End If
        Else
            ShowMessage.ShowMsg("ES NECESARIO GENERAR EL REPORTE PRIMERO.", ShowMsgImage.Alert)
        End If
    End Sub

    ''' <summary>
    ''' Loads every active image; imglogo is overwritten on each row, so the last row read is the
    ''' logo shown. With no rows, imglogo keeps whatever value it already had.
    ''' </summary>
    Private Sub FormReporteQuejas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim dtimagen As New DataTable
        dtimagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In dtimagen.Rows

            imglogo = funciones.Bytes_Imagen(row(0))

        Next

        PictureBox1.BackgroundImage = imglogo
    End Sub


End Class
