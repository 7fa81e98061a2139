''' <summary>
''' Shows, for every active selling branch, the stock of the report's filtered products and, in a
''' second block, stock against production level for products with production levels, one column per
''' branch. Loading the form and Refresh (toolbar or F5) both run buscarInformacion. It first reads
''' the branches to create the grid columns and build one SQL fragment per branch. It then runs the
''' two product queries, appends their rows under a label row, and colors the cells. The grid can be
''' exported to Excel.
''' </summary>
Public Class FormProducciones
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Public articulos As String = ""
    ''' <summary>
    ''' Appended directly after the fixed filters of the branch query, so it must be empty or a SQL
    ''' continuation such as an AND condition.
    ''' </summary>
    Public sucursal As String = ""
    Public reporte As Boolean = False


    Private Sub FormProducciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub FormProducciones_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' F5 clicks the toolbar button so that refreshing takes the same path as
        ' TSRefrescar_Click.
        If e.KeyCode = Keys.F5 Then TSRefrescar.PerformClick()
    End Sub

    Private Sub gridReporte_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        gridReporte.ClearSelection()
    End Sub

    Private Sub FormProducciones_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        buscarInformacion()
    End Sub

    ''' <summary>
    ''' Rebuilds the report from scratch on every call: it clears the grid, rebuilds the column
    ''' layout from the current branches and requeries the product data.
    ''' </summary>
    Private Sub buscarInformacion()
        Dim dts As New DataTable
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader
        Dim qry As String = ""

        Dim camposProductos As String = ""
        Dim left_join As String = ""
        Dim coalesce As String = ""
        Dim dtProducciones As New DataTable
        Dim concat As String = ""
        Dim left_join_prd As String = ""


        Try
            gridReporte.DataSource = Nothing
            qry = "SELECT id_sucursal,clave,nombre FROM sucursal WHERE venta = 1 AND id_sucursal != 26 AND status =1 " & sucursal & " ORDER BY id_sucursal"
            dr = cnx.consulta(qry)
            While dr.Read
                ' Columns are only created when at least one branch is returned. With no branches
                ' the first product row has no columns to fill, which throws and is logged below.
                If Not dts.Columns.Contains("PRODUCTO") Then
                    dts.Columns.Add("PRODUCTO", GetType(String))
                End If
                If Not dts.Columns.Contains(dr.GetValue(2)) Then
                    dts.Columns.Add(dr.GetValue(2), GetType(String))
                End If
                If Not dtProducciones.Columns.Contains("PRODUCTO") Then
                    dtProducciones.Columns.Add("PRODUCTO", GetType(String))
                End If
                If Not dtProducciones.Columns.Contains(dr.GetValue(2)) Then
                    dtProducciones.Columns.Add(dr.GetValue(2), GetType(String))
                End If

                ' Each branch adds a derived table aliased by its clave and filtered by its id, so
                ' every clave must be distinct for the joined query to be valid.
                left_join += " LEFT JOIN( SELECT i.id_articulo, a.nombre, i.existencia FROM inventario i INNER JOIN articulo a ON i.id_articulo = a.id_articulo  WHERE i.id_articulo IN(SELECT id_articulo FROM filtroarticulos WHERE id_tiporeporte = 3) AND id_sucursal = '" & Literal(dr.GetValue(0)) & "'" & " ) AS " & Identificador(dr.GetValue(1)) & " on " & Identificador(dr.GetValue(1)) & ".id_articulo = i.id_articulo"
                ' Missing inventory reads as 0 and is truncated to one decimal, e.g. 12.37 becomes
                ' 12.3. The alias is the branch name, so field order follows the order in which
                ' the columns were added.
                coalesce += ",TRUNCATE(IFNULL(" & Identificador(dr.GetValue(1)) & "." & "existencia,0),1)" & " AS '" & Literal(dr.GetValue(2)) & "'"

                left_join_prd += " LEFT JOIN( SELECT i.id_articulo,i.id_sucursal,i.existencia,n.cantidad FROM inventario i " & _
                                " INNER JOIN nivelesproduccion n ON n.id_articulo = i.id_articulo AND n.id_sucursal = i.id_sucursal WHERE n.id_sucursal = '" & Literal(dr.GetValue(0)) & "'" & ") AS " & Identificador(dr.GetValue(1)) & _
                                " ON " & Identificador(dr.GetValue(1)) & ".id_articulo = i.id_articulo"
                ' Produces text such as "5.0 /8", or "5.0 /SP" when the branch has no positive
                ' production level. The coloring loop below relies on this format.
                concat += ",CONCAT(TRUNCATE(IFNULL(" & Identificador(dr.GetValue(1)) & "." & "existencia,0),1)" & ",' /',IF(IFNULL(" & Identificador(dr.GetValue(1)) & ".cantidad,0)>0," & Identificador(dr.GetValue(1)) & ".cantidad,'SP')) AS '" & Literal(dr.GetValue(2)) & "'"
            End While

            dr.Close()
            cnx.Desconectar()
            'Fin de estructura DataTable

            'Productos
            qry = "SELECT a.nombre AS PRODUCTO" & coalesce & " FROM inventario i " & _
                " INNER JOIN articulo a on i.id_articulo = a.id_articulo " & _
                left_join & _
                " WHERE i.id_articulo IN(SELECT id_articulo FROM filtroarticulos WHERE id_tiporeporte = 3)" & _
                " GROUP BY i.id_articulo " & _
                " ORDER BY a.nombre;"
            dr = cnx.consulta(qry)
            Dim s As Integer = 0
            While (dr.Read)
                dts.Rows.Add()
                ' Fields are copied by position: field 0 goes to PRODUCTO and field i to column i.
                ' This only works because both queries list the branches in the same id order.
                s = dts.Rows.Count - 1
                For i As Integer = 0 To dr.FieldCount - 1 Step 1
                    dts.Rows(s).Item(i) = dr.GetValue(i)
                Next
            End While
            dr.Close()
            cnx.Desconectar()

            'Productos con producciones
            dts.Rows.Add()
            ' A blank row and then a label row with only PRODUCTO filled separate the two blocks.
            ' Their branch cells stay DBNull.
            dts.Rows.Add("ARTICULO CON PRODUCCIONES")
            qry = "SELECT a.nombre AS PRODUCTO" & concat &
                "FROM inventario i " & _
                "INNER JOIN articulo a ON a.id_articulo = i.id_articulo " & _
                "INNER JOIN nivelesproduccion n ON n.id_articulo = i.id_articulo AND n.id_sucursal = i.id_sucursal" & left_join_prd & " GROUP BY i.id_articulo;"
            ' Replaces the empty table built in the loop with the query result, whose columns
            ' carry the same branch-name aliases.
            dtProducciones = cnx.DataTable(qry)
            ' Merge matches columns by name. With no primary key, the production rows are appended
            ' after the existing rows.
            dts.Merge(dtProducciones)
            gridReporte.DataSource = dts
            funciones.AlternarColoresGrid(gridReporte)
            With gridReporte
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                ' Keeps the product names visible while scrolling horizontally across many
                ' branches.
                .Columns(0).Frozen = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            End With

            For Each col As DataGridViewColumn In gridReporte.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            Dim datos() As String
            For Each fila As DataGridViewRow In gridReporte.Rows
                For columnIndex As Integer = 1 To (gridReporte.Columns.Count - 1) Step 1
                    If fila.Cells(columnIndex).Value.ToString().Contains("/") Then
                        ' "5.0 /SP" splits into "5.0 " and "SP".
                        datos = Split(fila.Cells(columnIndex).Value, "/")
                        If datos(1) = "SP" Then
                            fila.Cells(columnIndex).Style.BackColor = Color.Gold
                        End If
                        ' The text part is converted to a number for the comparison, so "0.0 " is
                        ' colored red. Red is applied after gold, so a cell that meets both
                        ' conditions ends up red.
                        If datos(0) <= 0 Then
                            fila.Cells(columnIndex).Style.BackColor = Color.Tomato
                        End If
                    Else
                        ' Skips the separator and label rows, whose branch cells hold DBNull.
                        If fila.Cells(columnIndex).Value IsNot DBNull.Value Then
                            If fila.Cells(columnIndex).Value <= 0 Then
                                fila.Cells(columnIndex).Style.BackColor = Color.Tomato
                            End If
                        End If
                    End If
                Next
            Next
            gridReporte.ClearSelection()

        Catch ex As Exception
            ' Failures stop the build and are only logged, so the grid may stay empty after being
            ' cleared at the start.
            cnx.Log(ex.Message, Me.Name, "FormProducciones_Shown")
        End Try

    End Sub

    Private Function Identificador(ByVal valor As Object) As String
        ' Wraps the name in backticks and doubles any embedded backtick, e.g. a`b becomes `a``b`.
        Return "`" & Convert.ToString(valor).Replace("`", "``") & "`"
    End Function

    Private Function Literal(ByVal valor As Object) As String
        ' The result is meant for use inside single quotes, as in the branch filters and aliases
        ' above.
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(valor))
    End Function

    Private Sub FormProducciones_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    Private Sub FormProducciones_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub FormProducciones_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSRefrescar.Click
        buscarInformacion()
    End Sub
    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        Try
            ' Exports only when the grid has rows, passing the progress bar and label so the
            ' export can report its progress.
            If gridReporte.Rows.Count > 0 Then
                funciones.GuardarExcel(ProgressBarAreas, gridReporte, lblPorcentaje, "", False, True)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSExcel_Click")
        End Try

    End Sub

End Class
