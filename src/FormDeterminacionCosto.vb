' Builds a cost report for the range in DateInicio and DateFin inside DataGridCosto.
' DeterminarCosto clears the grid, then calls InventarioInicialOptimizado2, Compras,
' InventarioFinalOptimizado2 and ventas in that order, with blank rows between sections. Each row
' carries a numeric tag in its SUMA column, and the method reads those tags back to total the
' cost, total the sales, derive the cost percentage and color summary rows. MostrarFechas fills
' ComboPeriodo with periods that run from the day after one inventory date up to the next.
' DeterminarCosto and Compras log failures through cnx.Log instead of raising them.
#Region "imports"
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.DBNull
Imports BarcodeLib.Barcode
#End Region
Partial Public Class FormDeterminacionCosto
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridCosto As System.Windows.Forms.DataGridView
    Friend WithEvents DateInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboPeriodo As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TSGenerar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' SUMA holds the tag that DeterminarCosto reads to choose rows: COSTO is added for tag 7,
    ''' while COSTO2 is subtracted for tag 8 and summed as sales for tag 5.
    ''' </summary>
    Friend WithEvents SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COSTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COSTO2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUMA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChKIva As System.Windows.Forms.CheckBox

    'Manejador de la conexion con la ClassConexion
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Converts picker and table dates to the MySQL string form that is placed inside the query
    ''' text.
    ''' </summary>
    Dim funciones As New ClassFunciones
    Dim SucursalTable As New DataTable
    ''' <summary>
    ''' Filled by MostrarFechas with the distinct status-1 inventory dates, newest first.
    ''' </summary>
    Dim fechaInventarioTable As DataTable

    ''' <summary>
    ''' The first call adds the ID_SUCURSAL and NOMBRE columns; any later call finds ID_SUCURSAL
    ''' already present and only removes the rows, so the columns are never added twice.
    ''' </summary>
    Private Sub CrearDataTableArticulo()
        If SucursalTable.Columns.Contains("ID_SUCURSAL") Then
            SucursalTable.Rows.Clear()
        Else
            With SucursalTable
                .Columns.Add("ID_SUCURSAL", Type.GetType("System.Int32"))
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
            End With
        End If

    End Sub

    ''' <summary>
    ''' The order of steps matters: the cost total is read before ventas adds its rows and the sales
    ''' total is read after, so each loop sees only the sections it needs. An exception stops the
    ''' build and leaves whatever rows were already added in the grid.
    ''' </summary>
    Private Sub DeterminarCosto()
        Dim SumaCostos As Decimal = 0.0
        Dim fechaInicio As String


        Dim fechaFin As String
        fechaFin = ""
        fechaInicio = ""
        Dim sumactoVentas As Decimal

        Dim CostoPorcentaje As Decimal

        sumactoVentas = 0.0
        CostoPorcentaje = 0.0

        Try
            Limpiar()
            ' Both dates are converted once and passed as strings to every section method.
            fechaFin = Me.funciones.ConvertirFechaaMysql((DateFin.Value))
            fechaInicio = Me.funciones.ConvertirFechaaMysql((DateInicio.Value))

            InventarioInicialOptimizado2(fechaInicio)
            ' Blank rows separate sections; their empty amount cells later mark them as gray
            ' separators.
            DataGridCosto.Rows.Add("", "", "", "")
            Compras(fechaInicio, fechaFin)
            InventarioFinalOptimizado2(fechaFin)
            DataGridCosto.Rows.Add("", "", "", "")

            ' Tags are stored as numbers but compared with strings; under late binding a tag of 7
            ' equals "7". Example: a tagged-7 row of 5,000 and another of 2,000, minus a tagged-8
            ' row of 1,500, gives 5,500.
            For Each row In DataGridCosto.Rows
                If row.cells("SUMA").value = "7" Then
                    SumaCostos += row.cells("COSTO").VALUE

                ElseIf row.cells("SUMA").value = "8" Then
                    SumaCostos -= row.cells("COSTO2").value

                End If
            Next

            ' Tagged 4 so the styling loop highlights it while neither total loop counts it.
            DataGridCosto.Rows.Add("COSTO CONSUMIDO: ", Format(SumaCostos, "$#,#0.00"), "", 4)
            DataGridCosto.Rows.Add("", "", "", "")

            ventas(fechaInicio, fechaFin)
            DataGridCosto.Rows.Add("", "", "", "")
            ' Runs after ventas so its rows are present; only rows tagged 5 contribute, taken from
            ' COSTO2.
            For Each row In DataGridCosto.Rows
                If row.cells("SUMA").value = "5" Then
                    sumactoVentas += row.cells("COSTO2").VALUE
                End If
            Next

            ' The guard avoids dividing by zero; zero or negative sales give 0%. Example: 5,500 /
            ' 20,000 * 100 = 27.5, shown as "27.50" because the format keeps two to four decimals.
            If sumactoVentas > 0 Then
                CostoPorcentaje = (SumaCostos / sumactoVentas) * 100
            Else
                CostoPorcentaje = 0
            End If

            DataGridCosto.Rows.Add("% DE COSTO: ", Format(CostoPorcentaje, "#0.00##"), "", 6)

            ' Separator rows added with empty amount cells turn gray and bold; rows tagged 4
            ' through 8 turn light blue and bold.
            For Each row In DataGridCosto.Rows
                If row.Cells("COSTO").Value Is "" And row.Cells("COSTO2").Value Is "" Then
                    row.defaultcellstyle.backcolor = Color.LightGray
                    row.DefaultCellStyle.Font = New Font("", 13, FontStyle.Bold)
                Else
                    If row.cells("SUMA").value = "7" Or row.cells("SUMA").value = "8" Or row.cells("SUMA").value = "6" Or _
                    row.cells("SUMA").value = "5" Or row.cells("SUMA").value = "4" Then
                        row.defaultcellstyle.backcolor = Color.LightSkyBlue
                        row.DefaultCellStyle.Font = New Font("", 13, FontStyle.Bold)
                    End If
                End If
            Next

            With DataGridCosto
                .ScrollBars = ScrollBars.Both
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            End With
        Catch ex As Exception
            ' Only the message, form name and method name are logged; nothing is shown to the
            ' user.
            Me.cnx.Log(ex.Message, Me.Name, "DeterminarCosto")
        End Try
    End Sub

    ''' <summary>
    ''' Builds one combo entry per inventory date that has an earlier inventory, labeled as the span
    ''' from the day after that earlier date up to this one.
    ''' </summary>
    Private Sub MostrarFechas()
        Dim periodo As New DataTable("periodo")
        Dim fecha As String
        Dim fechaAux As String

        'Sirven de renglon.
        Dim filaAux As System.Data.DataRow

        fecha = ""
        fechaAux = ""

        'Creo las columnas del DATATABLE.
        periodo.Columns.Add("fechainventario")
        periodo.Columns.Add("fechas")

        'Borro todas las filas del datatable
        periodo.Rows.Clear()

        ' Each distinct date becomes the closing date of one period.
        fechaInventarioTable = Me.cnx.DataTable("select date(FECHAINVENTARIO) as fechainventario from inventariodiferencias" & _
                                                " WHERE status = 1 " & _
                                                "GROUP BY DATE(FECHAINVENTARIO)  " & _
                                                "ORDER BY DATE(FECHAINVENTARIO) DESC;")

        'Primera consulta
        If True Then
            Dim cmd As MySql.Data.MySqlClient.MySqlDataReader

            For Each row As Object In fechaInventarioTable.Rows

                ' Null dates are skipped.
                If row(0) IsNot DBNull.Value Then

                    fecha = Me.funciones.ConvertirFechaaMysql(row(0))

                    ' Finds the latest status-1 inventory strictly before this date. If the result
                    ' is an empty string, the date is skipped, so the oldest inventory date offers
                    ' no period.
                    fechaAux = Me.cnx.DevolverCAMPO(Me.Name, "select DATE(FECHAINVENTARIO) as fechainventario from inventariodiferencias" & _
                                                                                                   " where FECHAINVENTARIO < '" & fecha & "' and status = 1 " & _
                                                                                                   " order by FECHAINVENTARIO desc limit 1;")

                    If fechaAux <> "" Then
                        fechaAux = funciones.ConvertirFechaaMysql(fechaAux)

                        cmd = Me.cnx.consulta("select concat( " & _
                                           " ifnull(" & _
                                            "(" & _
                                                "select concat(  DATE_FORMAT(date_add(date('" & fechaAux & "'),interval 1 day) , '%e de '), " & _
                                                " case DATE_FORMAT(date_add(date('" & fechaAux & "'),interval 1 day)  , '%c') " & _
                                                                     " WHEN  1 THEN  'Enero' " & _
                                                                     " WHEN  2 THEN  'Febrero' " & _
                                                                     " WHEN  3 THEN  'Marzo' " & _
                                                                     " WHEN  4 THEN  'Abril' " & _
                                                                     " WHEN  5 THEN  'Mayo' " & _
                                                                     " WHEN  6 THEN  'Junio' " & _
                                                                     " WHEN  7 THEN  'Julio' " & _
                                                                     " WHEN  8 THEN  'Agosto' " & _
                                                                     " WHEN  9 THEN  'Septiembre' " & _
                                                                     " WHEN  10 THEN  'Octubre' " & _
                                                                     " WHEN  11 THEN  'Noviembre' " & _
                                                                     " WHEN  12 THEN  'Diciembre' " & _
                                                                     " END, " & _
                                                " DATE_FORMAT(date_add(date('" & fechaAux & "'),interval 1 day) , ' de %Y') )  " & _
                                            " AS FECHAINVENTARIO  /*from inventariodiferencias  " & _
                                            " where date('" & fecha & "') < date(id.FECHAINVENTARIO) " & _
                                            " group by date(FECHAINVENTARIO)  " & _
                                            " order by date(FECHAINVENTARIO) desc limit 1*/),   " & _
                                            "concat(  DATE_FORMAT(date('" & fecha & "') , '%e de '), " & _
                                                     " case DATE_FORMAT(date('" & fecha & "') , '%c') " & _
                                                     " WHEN  1 THEN  'Enero' " & _
                                                     " WHEN  2 THEN  'Febrero' " & _
                                                     " WHEN  3 THEN  'Marzo' " & _
                                                     " WHEN  4 THEN  'Abril' " & _
                                                     " WHEN  5 THEN  'Mayo' " & _
                                                     " WHEN  6 THEN  'Junio' " & _
                                                     " WHEN  7 THEN  'Julio' " & _
                                                     " WHEN  8 THEN  'Agosto' " & _
                                                     " WHEN  9 THEN  'Septiembre' " & _
                                                     " WHEN  10 THEN  'Octubre' " & _
                                                     " WHEN  11 THEN  'Noviembre' " & _
                                                     " WHEN  12 THEN  'Diciembre' " & _
                                                     " END, " & _
                                                     " DATE_FORMAT(date('" & fecha & "') , ' de %Y')))    " & _
                                             ",' - ',   " & _
                                             "concat(   DATE_FORMAT(date('" & fecha & "') , '%e de '), " & _
                                                     " case DATE_FORMAT(date('" & fecha & "') , '%c') " & _
                                                     " WHEN  1 THEN  'Enero' " & _
                                                     " WHEN  2 THEN  'Febrero' " & _
                                                     " WHEN  3 THEN  'Marzo' " & _
                                                     " WHEN  4 THEN  'Abril' " & _
                                                     " WHEN  5 THEN  'Mayo' " & _
                                                     " WHEN  6 THEN  'Junio' " & _
                                                     " WHEN  7 THEN  'Julio' " & _
                                                     " WHEN  8 THEN  'Agosto' " & _
                                                     " WHEN  9 THEN  'Septiembre' " & _
                                                     " WHEN  10 THEN  'Octubre' " & _
                                                     " WHEN  11 THEN  'Noviembre' " & _
                                                     " WHEN  12 THEN  'Diciembre' " & _
                                                     " END, " & _
                                                     " DATE_FORMAT(date('" & fecha & "') , ' de %Y') ) )  AS FECHAS, " & _
                                             "DATE('" & fecha & "') AS FECHAINVENTARIO   /*from inventariodiferencias id " & _
                                             " group by date(FECHAINVENTARIO)  " & _
                                             " order by date(FECHAINVENTARIO) desc*/;")

                        If cmd.HasRows Then
                            Do While cmd.Read
                                filaAux = periodo.NewRow

                                ' Column 1, the date, becomes the combo value; column 0, the
                                ' label, becomes the displayed text.
                                filaAux.Item("fechainventario") = "" & cmd.GetValue(1) & ""

                                filaAux.Item(1) = "" & cmd.GetValue(0) & ""

                                periodo.Rows.Add(filaAux)
                            Loop

                            ' The same table is rebound on each pass, so after the loop the combo
                            ' lists every period built, newest first.
                            ComboPeriodo.DataSource = periodo
                            ComboPeriodo.ValueMember = "fechainventario"
                            ComboPeriodo.DisplayMember = "fechas"
                        End If

                        ' The reader is closed and Desconectar called on every pass, before the
                        ' next date's queries run.
                        cmd.Close()
                        Me.cnx.Desconectar()
                    End If
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Adds a single purchase-total row tagged 7, which DeterminarCosto adds into the consumed
    ''' cost.
    ''' </summary>
    Private Sub Compras(ByVal fecha1 As String, ByVal fecha2 As String)


        Dim default_Renamed As String = 0
        Dim SucursalString As String = ""
        Dim ProveedorStr As String = ""
        Dim EstadoFactura As String = 0
        Dim Cmd As MySqlDataReader

        Try

            ProveedorStr = fecha1
            SucursalString = fecha2

            ' Sums importe plus iva over active detail lines of active purchases for article type
            ' 1 dated fecha1 through fecha2 inclusive. The join on both id_compra and id_sucursal
            ' keeps details matched to their own branch's purchase, and TRUNCATE cuts to two
            ' decimals without rounding, so 10.559 becomes 10.55.
            Cmd = Me.cnx.consulta("SELECT truncate(sum(importe + cd.iva),2) from compradetalle cd " & _
                                        " inner join compra c on cd.id_compra = c.id_compra and c.id_sucursal=cd.id_sucursal " & _
                                        " inner join articulo a on a.id_articulo=cd.id_articulo" & _
                                        " where c.status=1 and cd.status = 1 and a.id_tipoarticulo = 1 AND DATE(c.fechaalta) " & _
                                        "between date('" & fecha1 & "') and date('" & fecha2 & "');")

            ' An aggregate without GROUP BY yields one row, so the loop runs once; when no lines
            ' match, that row is NULL and is shown as $0.00.
            If Cmd.HasRows Then
                Do While Cmd.Read
                    Me.DataGridCosto.Rows.Add("TOTAL DE COMPRAS", Format(IIf(Cmd.IsDBNull(0), 0D, Cmd.GetValue(0)), "$#,#0.00"), "", 7)
                Loop
            Else
                ' This branch adds a plain 0 rather than a formatted amount.
                Me.DataGridCosto.Rows.Add("TOTAL DE COMPRAS", 0, "", 7)
            End If

            ' The reader is closed and the connection released before returning to
            ' DeterminarCosto.
            Cmd.Close()
            Me.cnx.Desconectar()

        Catch ex As Exception
            ' A failure here leaves no purchase row, so the cost total is computed without
            ' purchases.
            Me.cnx.Log(ex.Message, Me.Name, "Compras")
        End Try
    End Sub

End Class
