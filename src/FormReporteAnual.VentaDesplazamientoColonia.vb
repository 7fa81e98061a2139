' Builds two yearly reports of units sold for the year in ComboAnio: a per-article grid of monthly
' quantities, and a per-article table with one column per branch. VentaDesplazamiento runs one
' query per article and adds the returned rows to DataVentaDesplazamiento. VentaDesXSucursal first
' reads the selling branches, then builds a single pivot query from them and binds the result to
' dtgSucursalAnual. Both close the reader and call cnx.Desconectar after each reader is read, and
' both rely on MySQL session variables to sum the per-period columns into a total.
' CitarIdentificador quotes branch keys so they can be used as column and variable names.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Partial Public Class FormReporteAnual
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills DataVentaDesplazamiento with one row per active article, excluding id 6, whose yearly
    ''' total is above zero. Each row holds fourteen values in this order: name, January to
    ''' December, then total.
    ''' </summary>
    Private Sub VentaDesplazamiento()
        Try
            Dim anio As Integer = 0
            Dim sucursal As String = ""
            Dim reader As MySqlDataReader
            Dim tablaArticulo As DataTable = New DataTable("tablaArticulo")
            ' When the branch box is checked, this filter is appended to all twelve monthly
            ' subqueries. The branch id is escaped before it is embedded in the SQL.
            If ckbSucursal2.Checked Then
                sucursal = " and vd.ID_SUCURSAL= '" & MySqlHelper.EscapeString(Convert.ToString(cmbSucursal2.SelectedValue)) & "' "
            End If
            DataVentaDesplazamiento.Rows.Clear()
            ' Converting the trimmed text to Integer throws on non-numeric text; here that
            ' exception is caught below and the grid is left empty.
            anio = Trim(ComboAnio.Text)
            tablaArticulo = cnx.DataTable("Select id_articulo, nombre from articulo where id_articulo <> 6 and status = 1 group by id_articulo  desc ")

            For Each fila As Object In tablaArticulo.Rows
                ' Each month is a separate subquery that sums cantidad for this article, year and
                ' month, counting only rows with status 1. TRUNCATE drops the decimals and IFNULL
                ' turns a month with no sales into 0. Each value is also stored in a session
                ' variable so that the total column can add them in the same select, which depends
                ' on MySQL evaluating the select list left to right. For example, January 3 and
                ' March 5 with other months 0 gives a total of 8.
                reader = cnx.consulta(" select * from (select '" & MySqlHelper.EscapeString(Convert.ToString(fila(1))) & "' as NOMBRE, /*a.precioventa,*/ " &
                                      " @enero := ifnull((select truncate(sum(vd.cantidad),0) from ventadetalle vd " &
                                      " where vd.id_articulo = '" & fila(0) & "' And year(vd.fechaalta)='" & anio & "' " &
                                      " and month(vd.fechaalta)= 1 and vd.status=1 " & sucursal & "),0) as ENERO, " &
                                      " @febrero := ifnull((select truncate(sum(vd.cantidad),0) from ventadetalle vd " &
                                      " where vd.id_articulo = '" & fila(0) & "' And year(vd.fechaalta)='" & anio & "' " &
                                      " and month(vd.fechaalta)= 2 and vd.status=1 " & sucursal & "),0) as FEBRERO, " &
                                      " @marzo := ifnull((select truncate(sum(vd.cantidad),0) from ventadetalle vd  " &
                                      " where vd.id_articulo = '" & fila(0) & "' And year(vd.fechaalta)='" & anio & "' " &
                                      " and month(vd.fechaalta)= 3 and vd.status=1 " & sucursal & "),0) as MARZO, " &
                                      " @abril := ifnull((select truncate(sum(vd.cantidad),0) from ventadetalle vd  " &
                                      " where vd.id_articulo = '" & fila(0) & "' And year(vd.fechaalta)='" & anio & "' " &
                                      " and month(vd.fechaalta)= 4 and vd.status=1 " & sucursal & "),0) as ABRIL, " &
                                      " @mayo := ifnull((select truncate(sum(vd.cantidad),0) from ventadetalle vd  " &
                                      "  where vd.id_articulo = '" & fila(0) & "' And year(vd.fechaalta)='" & anio & "' " &
                                      " and month(vd.fechaalta)= 5 and vd.status=1 " & sucursal & "),0) as MAYO, " &
                                      " @junio := ifnull((select truncate(sum(vd.cantidad),0) from ventadetalle vd " &
                                      " where vd.id_articulo = '" & fila(0) & "' And year(vd.fechaalta)='" & anio & "' " &
                                      " and month(vd.fechaalta)= 6 and vd.status=1 " & sucursal & "),0) as JUNIO, " &
                                      " @julio := ifnull((select truncate(sum(vd.cantidad),0) from ventadetalle vd " &
                                      " where vd.id_articulo = '" & fila(0) & "' And year(vd.fechaalta)='" & anio & "' " &
                                      " and month(vd.fechaalta)= 7 and vd.status=1 " & sucursal & "),0) as JULIO, " &
                                      " @agosto := ifnull((select truncate(sum(vd.cantidad),0) from ventadetalle vd " &
                                      " where vd.id_articulo = '" & fila(0) & "' And year(vd.fechaalta)='" & anio & "' " &
                                      " and month(vd.fechaalta)= 8 and vd.status=1 " & sucursal & "),0) as AGOSTO, " &
                                      " @septiembre := ifnull((select truncate(sum(vd.cantidad),0) from ventadetalle vd " &
                                      " where vd.id_articulo = '" & fila(0) & "' And year(vd.fechaalta)='" & anio & "' " &
                                      " and month(vd.fechaalta)= 9 and vd.status=1 " & sucursal & "),0) as SEPTIEMBRE, " &
                                      " @octubre := ifnull((select truncate(sum(vd.cantidad),0) from ventadetalle vd " &
                                      " where vd.id_articulo = '" & fila(0) & "' And year(vd.fechaalta)='" & anio & "' " &
                                      " and month(vd.fechaalta)= 10 and vd.status=1 " & sucursal & "),0) as OCTUBRE," &
                                      " @noviembre := ifnull((select truncate(sum(vd.cantidad),0) from ventadetalle vd " &
                                      " where vd.id_articulo = '" & fila(0) & "' And year(vd.fechaalta)='" & anio & "' " &
                                      " and month(vd.fechaalta)= 11 and vd.status=1 " & sucursal & "),0) as NOVIEMBRE, " &
                                      " @diciembre := ifnull((select truncate(sum(vd.cantidad),0) from ventadetalle vd " &
                                      " where vd.id_articulo = '" & fila(0) & "' And year(vd.fechaalta)='" & anio & "' " &
                                      " and month(vd.fechaalta)= 12 and vd.status=1 " & sucursal & "),0) as DICIEMBRE, " &
                                      " truncate(@enero + @febrero + @marzo + @abril + @mayo + @junio + @julio + @agosto + @septiembre + @octubre + @noviembre + @diciembre,0) as total) as tabla where total > 0 ;")

                ' The outer query keeps only a total above 0, so an article with no sales in the
                ' year returns no row and adds nothing.
                If reader.HasRows Then
                    Do While reader.Read
                        DataVentaDesplazamiento.Rows.Add(reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3), reader.GetValue(4), reader.GetValue(5), reader.GetValue(6), reader.GetValue(7), reader.GetValue(8), reader.GetValue(9), reader.GetValue(10), reader.GetValue(11), reader.GetValue(12), reader.GetValue(13))
                    Loop
                End If
                reader.Close()
                cnx.Desconectar()
            Next

            ' Descending order puts the best-selling articles first once every article has been
            ' added.
            DataVentaDesplazamiento.Sort(TOTALVENTA, System.ComponentModel.ListSortDirection.Descending)
        Catch ex As Exception
            ' Errors are logged, the partial rows are removed and the user is told the report failed.
            cnx.Log(ex.Message, Me.Name, "VentaDesplazamiento()")
            ' Clearing the grid here discards any rows added before the failure, so a partial
            ' report is never shown.
            DataVentaDesplazamiento.Rows.Clear()
            ShowMsg("No se pudo generar el reporte", ShowMsgImage.Alert)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike VentaDesplazamiento, this has no Try, so a bad year or a failing query raises the
    ''' error to the caller.
    ''' </summary>
    Private Sub VentaDesXSucursal()

        Dim anio As Integer
        Dim ventaDesplazado, sucursal As String
        Dim reader As MySqlDataReader
        Dim mifecha1, mifecha2 As String
        Dim SucursalTable As DataTable = New DataTable("SucursalTable")
        anio = 0
        ventaDesplazado = ""
        Dim procesoFecha As String = ""
        mifecha1 = ""
        sucursal = ""
        mifecha2 = ""


        DataVentaDesplazamiento.Rows.Clear()
        anio = Trim(ComboAnio.Text)
        ' Gives the local table two string columns, one for the branch id and one for the branch
        ' key.
        If Not SucursalTable.Columns.Contains("ID_SUCURSAL") Then
            With SucursalTable
                .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                .Columns.Add("CLAVE", Type.GetType("System.String"))
            End With
        Else
            SucursalTable.Rows.Clear()
        End If

        ' Only branches with STATUS 1 and VENTA 1 become columns of the report.
        reader = cnx.consulta("select ID_SUCURSAL,CLAVE FROM SUCURSAL WHERE STATUS = 1 AND VENTA = 1;")

        If reader.HasRows Then
            Do While reader.Read
                SucursalTable.Rows.Add(reader.GetValue(0), reader.GetValue(1))
            Loop
        End If
        reader.Close()
        cnx.Desconectar()

        ' The query is built in three parts: the article name column, then one column per branch,
        ' then the TOTAL column.
        ventaDesplazado = "SELECT * FROM(SELECT a.nombre AS articulo,"


        For Each cSucursal As DataRow In SucursalTable.Rows

            ' Each branch column is a subquery correlated on a.id_articulo that sums the year's
            ' units sold at that branch. Its value is stored in a session variable named after the
            ' branch key. The same quoted key is also used as the column alias, so the grid shows
            ' one column per branch key. Here the sucursal variable is empty, so it adds nothing
            ' to the filter.
            ventaDesplazado &= "   @" & CitarIdentificador(cSucursal.Item(1)) & ":=IFNULL((SELECT " &
                " TRUNCATE(SUM(vd.cantidad), 0) " &
                " FROM " &
                " ventadetalle vd " &
                " WHERE " &
                " vd.id_articulo = a.id_articulo " &
                " AND YEAR(vd.fechaalta) = '" & anio & "' " &
                " AND vd.ID_SUCURSAL ='" & MySqlHelper.EscapeString(Convert.ToString(cSucursal.Item(0))) & "' " &
                sucursal &
                " AND vd.status = 1 " &
                " ), 0) AS " & CitarIdentificador(cSucursal.Item(1)) & ", "
            ' The " + " separator goes only before the second and later terms. For example, keys
            ' A, B and C produce @`A` + @`B` + @`C`.
            If procesoFecha.Length > 0 Then
                mifecha1 = " + "
            Else
                mifecha1 = ""
            End If
            procesoFecha &= mifecha1 & "@" & CitarIdentificador(cSucursal.Item(1))
        Next

        ' With the two keys A and B this becomes TRUNCATE(@`A` + @`B`,0) AS TOTAL, which adds up
        ' the branch variables assigned earlier in the same select.
        procesoFecha = "TRUNCATE(" & procesoFecha & ",0) AS TOTAL "

        ' Articles with no sales at any branch are dropped by total > 0, and the rest are listed
        ' from highest to lowest total. Unlike the monthly report, articulo is not filtered by
        ' status here.
        ventaDesplazado &= procesoFecha &
                            " FROM articulo a WHERE id_articulo <> 6 GROUP BY a.id_articulo DESC) AS tabla WHERE total > 0 ORDER BY total DESC "

        ' The grid takes its columns directly from the query aliases, so the branch columns change
        ' whenever the set of selling branches changes.
        dtgSucursalAnual.DataSource = cnx.DataTable(ventaDesplazado)

    End Sub
    ''' <summary>
    ''' Returns the value as a backtick-quoted MySQL identifier, doubling any backtick inside it.
    ''' For example, ab`c becomes `ab``c`, so a branch key cannot end the identifier early.
    ''' </summary>
    Private Function CitarIdentificador(ByVal nombre As Object) As String
        Return "`" & Convert.ToString(nombre).Replace("`", "``") & "`"
    End Function
    Private Sub VentaColonia()
    End Sub

End Class
