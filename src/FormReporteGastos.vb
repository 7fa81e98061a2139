Imports MySql.Data.MySqlClient


Public Class FormReporteGastos

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim SucursalTable As New DataTable("SucursalTable")
    Dim GastoTipoTable As New DataTable("GastoTipoTable")
    ''' <summary>
    ''' Holds the rows of every expense type for one search. Its columns are rebuilt from the first
    ''' type's query whenever it has no rows. Because they are added by name only, they are string
    ''' columns.
    ''' </summary>
    Dim DataTotales As New DataTable

    Private Sub FormReporteGastos_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dt As New DataTable
        ' Each active image is converted in turn, so the last one read is the one shown. With no
        ' active image, imglogo keeps its previous value.
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In dt.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo

    End Sub

    Private Sub FormReporteGastos_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        cnx.LlenarCombo("select * from gastotipo where status=1;", ComboTipoGasto, "gastotipo", "id_gastotipo")
        cnx.LlenarCombo("select * from gastoempresa where status=1;", ComboEmpresa, "empresa", "id_gastoempresa")

    End Sub

    Private Sub LlenarTableSucursales()
        Dim myReader As MySqlDataReader
        Dim WhereEmpresa As String = ""
        ' The columns are created on the first call only. Later calls just drop the previous rows,
        ' so the table follows the current company filter.
        If SucursalTable.Columns.Contains("ID_SUCURSAL") = False Then
            With SucursalTable
                .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                .Columns.Add("CLAVE", Type.GetType("System.String"))
                .Columns.Add("EMPRESA", Type.GetType("System.String"))
            End With
        Else
            SucursalTable.Rows.Clear()
        End If
        If CheckTodasEmpresas.Checked = True Then
            WhereEmpresa = " "
        Else
            ' When unchecked, only the company chosen in ComboEmpresa is kept, which gives a
            ' single company column in the report.
            WhereEmpresa = " and id_gastoempresa=" & ComboEmpresa.SelectedValue & ""
        End If
        myReader = cnx.consulta("select id_gastoempresa,clave, empresa from gastoempresa where status = 1 " + WhereEmpresa + " ;")
        If myReader.HasRows Then
            While myReader.Read
                ' Column order matters: MostrarReportePrueba reads row(0) as the id, row(1) as the
                ' clave used for the SQL variable name and row(2) as the column alias.
                SucursalTable.Rows.Add(myReader.GetValue(0), myReader.GetValue(1), myReader.GetValue(2))
            End While
        End If
        myReader.Close()
        cnx.Desconectar()
    End Sub
    ''' <summary>
    ''' Returns, without running it, a SELECT with one row per active gasto: id_gastotipo, tipo and
    ''' gasto, then one amount column per company in SucursalTable, then TOTAL. An IDGastoTipo of 0
    ''' keeps every type.
    ''' </summary>
    Private Function MostrarReportePrueba(Optional ByVal IDGastoTipo As Integer = 0) As String
        Dim totales As String = ""
        Dim Empresas As String = ""
        Dim Fechas As String = ""
        Dim Fechas2 As String = ""
        Dim FechaInicio As String = ""
        Dim FechaFin As String = ""
        Dim CAMPOS As String = ""
        Dim ifnull2 As String = ""
        Dim TOTALESIFNULL As String = ""
        Dim Truncate As String = ""
        Dim Query = ""
        Dim ParaSumas As String = ""
        Dim suma_asig As String = ""
        Dim Mas As String = ""
        Dim GastoTipoWhere As String = ""
        Dim GastoWhere As String = ""
        FechaInicio = funciones.ConvertirFechaaMysql(DateTimeInicio.Text)
        FechaFin = funciones.ConvertirFechaaMysql(DateTimeFin.Text)
        Truncate = "TRUNCATE"
        ' Extra amount added only for the company whose clave is "PL". It sums line amount plus
        ' IVA of purchases from providers linked to the gasto through gastoproveedor, limited to
        ' article types with costo = 0 and payments dated in the range. The g.ID_GASTO condition
        ' ties it to the outer row.
        TOTALESIFNULL = " +  ifnull((select sum(cd3.importe + cd3.iva)     " + _
                "from compradetalle cd3    " + _
                "inner join tipoarticulo t3 on (cd3.id_tipoarticulo  = t3.id_tipoarticulo )      " + _
                "inner join compra c3 on (c3.id_compra = cd3.id_compra and c3.ID_SUCURSAL=cd3.id_comprasucursal)   " + _
                "inner join cuentaporpagar cp3 on (cp3.id_compra = c3.id_compra and cp3.id_comprasucursal = c3.id_sucursal)  " + _
                "inner join gastoproveedor gp3 on (gp3.id_proveedor = c3.id_proveedor)  " + _
                "where t3.costo = 0  and c3.status=1  and gp3.ID_GASTO=g.ID_GASTO  and date(cp3.fechapago) " + _
                "between date('" & FechaInicio & "') and /*date_add(*/date('" & FechaFin & "')),0) "
        ' Refreshed here so the company columns follow the current company filter on every call.
        LlenarTableSucursales()
        For Each row As DataRow In SucursalTable.Rows
            If row(1) = "PL" Then
                ' Each company column returns its amount and also stores it in a user variable
                ' named after the clave, so TOTAL can reuse it without repeating the subqueries.
                ' ifnull turns a company with no spending into 0.
                Empresas = Empresas + ", @" & row(1) & ":= ifnull( (select sum(importe) from compragasto cg " & _
                                    " inner join compragastodetalle cgd on (cg.id_compragasto = cgd.id_compragasto and cg.id_sucursal = cgd.id_sucursal)  " & _
                                    " where cgd.ID_GASTOEMPRESA = " & row(0) & " And cgd.ID_GASTO = g.ID_GASTO " & _
                                    " and date(cg.fechapago) between '" & FechaInicio & "' and '" & FechaFin & "'  " & _
                                    " and cg.status=1 and cgd.status=1) ,0) " & TOTALESIFNULL & " as '" & row(2) & "' "
            Else
                ' Other companies instead add the gastosucursal amounts recorded for the branch
                ' that gastoempresa links to the company, dated by fechaalta rather than
                ' fechapago.
                Empresas = Empresas + ", @" & row(1) & ":= ifnull( (select sum(importe) from compragasto cg " & _
                                      " inner join compragastodetalle cgd on (cg.id_compragasto = cgd.id_compragasto and cg.id_sucursal = cgd.id_sucursal)  " & _
                                      " where cgd.ID_GASTOEMPRESA = " & row(0) & " And cgd.ID_GASTO = g.ID_GASTO " & _
                                      " and date(cg.fechapago) between '" & FechaInicio & "' and '" & FechaFin & "'  " & _
                                      " and cg.status=1 and cgd.status=1) ,0) " & _
                                      " + " & _
                                      " ifnull ((select sum(gs.gasto) from gastosucursal gs " & _
                                      " inner join gastoempresa ge on (ge.ID_SUCURSAL = gs.id_sucursal) " & _
                                      " where ge.id_gastoempresa = " & row(0) & " and gs.id_gasto = g.ID_GASTO " & _
                                      " and date(gs.fechaalta) between '" & FechaInicio & "' and '" & FechaFin & "' " & _
                                      " and gs.status=1  ),0) " & _
                                      " as '" & row(2) & "' "
            End If
            ' Mas puts " + " between terms but not before the first one. With claves A and B,
            ' ParaSumas ends as if(@A is null,0,@A) + if(@B is null,0,@B).
            If ParaSumas.Length > 0 Then
                Mas = " + "
            Else
                Mas = ""
            End If
            ParaSumas = ParaSumas + Mas + " if(@" & row(1) & " is null,0,@" & row(1) & ") "
        Next
        If IDGastoTipo > 0 Then
            GastoTipoWhere = " and g.id_gastotipo = " & IDGastoTipo & ""
        Else
            GastoTipoWhere = " "
        End If
        ' TRUNCATE cuts rather than rounds to two decimals, so 10.239 becomes 10.23. The sum reads
        ' variables set by the earlier columns of the same row, so TOTAL must stay after the
        ' company columns.
        Empresas = Empresas + ", " + Truncate + "(" + ParaSumas + ",2) as TOTAL "
        ' Columns 0 to 2 are id, type and gasto. The callers skip those three indexes when
        ' summing.
        Query = " select g.id_gastotipo, gastotipo as tipo, gasto " + Empresas + " from gasto g  " + _
                "inner join gastotipo gt on (g.id_gastotipo = gt.id_gastotipo)  " + _
                "where g.status=1 " & GastoTipoWhere & " /*order by g.id_gastotipo*/;"
        Return Query
    End Function
    Private Sub LlenarDataTablePrueba(Optional ByVal IDGastoTipo As Integer = 0, Optional ByVal GASTO As String = "")
        Dim Query As String = ""
        Dim r As Integer = 0
        Dim count As Integer = 0

        Dim TEMP1 As New DataTable
        Dim Fila As DataRow
        Dim NumSucursales As Integer = 0

        Try
            Query = MostrarReportePrueba(IDGastoTipo)
            TEMP1 = Nothing
            TEMP1 = cnx.DataTable(Query)

            Dim z As Integer = 1
            Dim TamanoR As Integer = TEMP1.Columns.Count
            Dim SumaTotal(TamanoR) As Decimal
            '------ todos los TOTAL ----- vertical
            For i = 0 To TamanoR - 1
                SumaTotal(i) = 0
                For Each row As DataRow In TEMP1.Rows
                    If i = 0 Or i = 1 Or i = 2 Then
                        Exit For
                    End If
                    If row(i) Is DBNull.Value Then
                        row(i) = 0
                    End If
                    SumaTotal(i) += row(i)
                Next
            Next

            TEMP1.Rows.Add(0, "", "TOTALES: ")

            Dim r2 As Integer = TEMP1.Rows.Count - 1
            For i = 0 To TamanoR - 1
                If Not i = 0 And Not i = 1 And Not i = 2 Then
                    TEMP1.Rows(r2)(i) = SumaTotal(i)
                End If
            Next

            'Revisar si mando llamar el query de todos los gastos para despues agregar la fila correspondiente a la tabla total gastos
            Dim totaldetotales = DataTotales.Rows.Count
            ' An empty DataTotales means this is the first type of a search. The columns are then
            ' rebuilt from this query, picking up any change in the company list since the last
            ' search.
            If totaldetotales = 0 Then
                DataTotales.Columns.Clear()
            End If
            If DataTotales.Columns.Count <= 0 Then
                For Each rowcol In TEMP1.Columns
                    DataTotales.Columns.Add(rowcol.ColumnName)
                Next
            End If
            ' Blank rows are appended first, then filled by position starting at index
            ' totaldetotales. With 5 rows already present and 3 here (2 gastos and the subtotal),
            ' rows 5, 6 and 7 receive them.
            For Each rowTOTALES In TEMP1.Rows
                DataTotales.Rows.Add()
            Next
            Dim counttotalTEMP As Integer
            For i As Integer = 0 To TamanoR - 1
                counttotalTEMP = totaldetotales
                For count = 0 To TEMP1.Rows.Count - 1
                    ' Values are copied by column index, so every type's query must return the
                    ' same columns in the same order as the first one.
                    DataTotales.Rows(counttotalTEMP)(i) = TEMP1.Rows(count)(i)
                    counttotalTEMP += 1
                Next
            Next

        Catch ex As MySqlException
            ' Errors are logged and shown to the user, so a type whose query fails adds no rows, or only
            ' those copied before the failure. The search goes on with the next type.
            cnx.Log(ex.Message, Me.Name, "LlenarGrid")
            ShowMessage.ShowMsg("No se pudo obtener el tipo de gasto " & GASTO & ". Los totales mostrados están incompletos.", ShowMsgImage.Alert)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "LlenarGrid")
            ShowMessage.ShowMsg("No se pudo obtener el tipo de gasto " & GASTO & ". Los totales mostrados están incompletos.", ShowMsgImage.Alert)
        End Try
    End Sub
    ''' <summary>
    ''' Runs one search: resets the detail panel, picks the types, fills DataTotales type by type,
    ''' then appends the grand total and binds the grid.
    ''' </summary>
    Private Sub TodosGastosPrueba()
        Dim myReader As MySqlDataReader
        Dim WhereTipo As String = ""

        PanelDetalles.Visible = False
        DataDetalles.Rows.Clear()
        lblDetalles.Text = ""
        lblDetalles2.Text = ""

        If GastoTipoTable.Columns.Contains("ID_GASTOTIPO") = False Then
            With GastoTipoTable
                .Columns.Add("ID_GASTOTIPO", Type.GetType("System.String"))
                .Columns.Add("GASTOTIPO", Type.GetType("System.String"))
            End With
        Else
            GastoTipoTable.Rows.Clear()
        End If

        ' Only the rows are cleared, which makes the first LlenarDataTablePrueba call rebuild the
        ' columns.
        DataTotales.Rows.Clear()

        If CheckTodosGastos.Checked = True Then
            WhereTipo = " "
        Else
            WhereTipo = " and id_gastotipo = " & ComboTipoGasto.SelectedValue & ""
        End If

        myReader = cnx.consulta("select id_gastotipo,gastotipo from gastotipo where status =1 " + WhereTipo + " ; ")
        If myReader.HasRows Then
            While myReader.Read
                GastoTipoTable.Rows.Add(myReader.GetValue(0), myReader.GetValue(1))
            End While
        End If
        myReader.Close()
        cnx.Desconectar()
        ' Passes the type id and name. The name is used only in the error message.
        For Each row In GastoTipoTable.Rows
            LlenarDataTablePrueba(row(0), row(1))
        Next


        Dim xTotalc = DataTotales.Columns.Count
        Dim SumaTotal(xTotalc) As Decimal
        Dim Fila As DataRow
        Dim y = 0


        '------ todos los TOTAL ----- vertical
        For k = 0 To xTotalc - 1
            SumaTotal(k) = 0
            y = 0
            For Each Fila In DataTotales.Rows
                '----- campos que no se suman
                If Not k = 0 And Not k = 1 And Not k = 2 Then
                    If DataTotales.Rows(y)(0) <> 0 Then
                        If Fila(k) Is DBNull.Value Then
                            SumaTotal(k) += 0
                        Else
                            SumaTotal(k) += Fila(k)
                        End If
                    End If
                End If
                y += 1
            Next
        Next


        ' The id of -1 marks the grand total row for PintarGrid and keeps the double-click handler
        ' from acting on it.
        DataTotales.Rows.Add("-1", "", "TOTALES GENERALES: ")
        Dim TamanoTotales As Integer = DataTotales.Rows.Count - 1
        For t = 0 To xTotalc - 1
            If Not t = 0 And Not t = 1 And Not t = 2 Then
                ' Only this row is formatted as text with the current culture's separators, for
                ' example 12345.6 gives 12,345.60 in an English culture. The other rows keep their
                ' plain values.
                DataTotales.Rows(TamanoTotales)(t) = Format(SumaTotal(t), "##,##0.00")
            End If
        Next
        DataGridArt.DataSource = DataTotales

        PintarGrid()
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        TodosGastosPrueba()
        ' The column settings run only once the bound DataTotales has given the grid columns.
        If DataGridArt.ColumnCount > 0 Then
            DataGridArt.Columns("ID_GASTOTIPO").Visible = False
            DataGridArt.Columns("TIPO").Width = 180
            DataGridArt.Columns("GASTO").Width = 280
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        funciones.GuardarExcel(ProgressBarAreas, DataGridArt, lblPorcentaje, "", True, True)
    End Sub

    ''' <summary>
    ''' Colors the subtotal rows (id "0") and the grand total row (id "-1"). Sorting is turned off
    ''' because reordering would separate subtotals from the rows they sum.
    ''' </summary>
    Private Sub PintarGrid()
        For Each row As DataGridViewRow In DataGridArt.Rows
            If row.Cells("ID_GASTOTIPO").Value = "0" Then
                row.DefaultCellStyle.BackColor = Color.CornflowerBlue
            ElseIf row.Cells("ID_GASTOTIPO").Value = "-1" Then
                row.DefaultCellStyle.BackColor = Color.DarkSalmon
            End If
        Next
        For Each column As DataGridViewColumn In DataGridArt.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub


    ''' <summary>
    ''' Lists the records behind one amount: the column name gives the company and column 2 gives
    ''' the gasto. Only rows with a positive id act, which excludes subtotal (0) and grand total
    ''' (-1) rows.
    ''' </summary>
    Private Sub DataGridArt_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridArt.CellDoubleClick
        Dim posx As Integer = DataGridArt.CurrentCell.ColumnIndex
        Dim myReader As MySqlDataReader
        Dim CAMPO As String = ""
        Dim cadena As String = ""
        If DataGridArt(0, DataGridArt.CurrentRow.Index).Value > 0 Then
            CAMPO = DataGridArt.Columns(posx).Name
            cadena = DataGridArt(2, DataGridArt.CurrentRow.Index).Value
            ' Backslashes and single quotes are doubled because both values are placed inside
            ' quoted SQL literals.
            Dim campoSql As String = Replace(Replace(CAMPO, "\", "\\"), "'", "''")
            Dim cadenaSql As String = Replace(Replace(cadena, "\", "\\"), "'", "''")
            lblBusqueda.Text = ""
            DataDetalles.Rows.Clear()
            ' First source: expense purchase lines for the company and gasto, filtered by payment
            ' date like the report's first term.
            myReader = cnx.consulta(" select cg.fechaalta, cgd.ID_COMPRAGASTO AS FOLIO,ifnull(cg.factura,'') as factura,IMPORTE,nombre as proveedor  " + _
                                    " from compragastodetalle cgd  " + _
                                    "inner join compragasto cg on (cgd.id_compragasto = cg.id_compragasto and cgd.id_sucursal = cg.id_sucursal)  " + _
                                    "left join proveedor p on (cg.id_proveedor = p.id_proveedor)  " + _
                                    "where cgd.id_gastoempresa = (select ID_GASTOEMPRESA from gastoempresa where empresa='" & campoSql & "')  " & _
                                    " and cg.status=1 and id_gasto = (select id_gasto from gasto where gasto='" & cadenaSql & "') " + _
                                    " and date(cg.fechapago) between date('" & funciones.ConvertirFechaaMysql(DateTimeInicio.Value) & "')  " & _
                                    " and date('" & funciones.ConvertirFechaaMysql(DateTimeFin.Value) & "') and cgd.status=1 ; ")
            If myReader.HasRows Then
                While myReader.Read
                    DataDetalles.Rows.Add(myReader.GetValue(0), myReader.GetValue(1), myReader.GetValue(2), myReader.GetValue(3), myReader.GetValue(4))
                End While
            End If
            ' Each reader is closed and the connection released before the next query opens a new
            ' reader.
            myReader.Close()
            cnx.Desconectar()

            ' Second source: branch expense records. FACTURA comes back blank, and the last column
            ' holds the company name where the first query has the provider.
            myReader = cnx.consulta("select gs.fechaalta,id_gastosucursal,'' as FACTURA,gasto,empresa " + _
                                    " from gastosucursal gs  " + _
                                    "/*inner join gasto g on (g.id_Gasto = gs.id_gasto)*/   " + _
                                    "inner join gastoempresa ge on (ge.ID_SUCURSAL = gs.id_sucursal)  " + _
                                    "where ge.id_gastoempresa = (select ID_GASTOEMPRESA from gastoempresa where empresa='" & campoSql & "')  " + _
                                    "And gs.id_gasto =  (select id_gasto from gasto where gasto='" & cadenaSql & "') " + _
                                    " and date(gs.fechaalta)   between '" & funciones.ConvertirFechaaMysql(DateTimeInicio.Value) & "'  " + _
                                    " and '" + funciones.ConvertirFechaaMysql(DateTimeFin.Value) & "'  and gs.status=1 ")
            If myReader.HasRows Then
                While myReader.Read
                    DataDetalles.Rows.Add(myReader.GetValue(0), myReader.GetValue(1), myReader.GetValue(2), myReader.GetValue(3), myReader.GetValue(4))
                End While
            End If
            myReader.Close()
            cnx.Desconectar()

            ' Only a column named PLANTA adds purchases, one row per compra, with its lines summed
            ' including IVA.
            If CAMPO = "PLANTA" Then
                myReader = cnx.consulta("select c3.fechaalta,cd3.id_compra, c3.factura,sum(cd3.importe + cd3.iva) as total, p.nombre  " + _
                                        " from compradetalle cd3    " + _
                                        "inner join tipoarticulo t3 on (cd3.id_tipoarticulo  = t3.id_tipoarticulo )     " + _
                                        "inner join compra c3 on (c3.id_compra = cd3.id_compra and c3.ID_SUCURSAL=cd3.id_sucursal)   " + _
                                        "inner join gastoproveedor gp on (gp.id_proveedor = c3.id_proveedor)  " + _
                                        "inner join proveedor p on (p.id_proveedor = gp.id_proveedor)   " + _
                                        "inner join cuentaporpagar cp3 on (cp3.id_compra = c3.id_compra and cp3.id_sucursal = c3.id_sucursal)  " + _
                                        "where t3.costo = 0   and c3.status=1  and gp.ID_GASTO=(select id_gasto from gasto where gasto='" & cadenaSql & "') " + _
                                        " and /*c3.fechaalta*/ date(cp3.fechapago) between date('" & funciones.ConvertirFechaaMysql(DateTimeInicio.Value) & "') " & _
                                        " and date('" & funciones.ConvertirFechaaMysql(DateTimeFin.Value) & "') group by c3.ID_COMPRA ")
                If myReader.HasRows Then
                    While myReader.Read
                        DataDetalles.Rows.Add(myReader.GetValue(0), myReader.GetValue(1), myReader.GetValue(2), myReader.GetValue(3), myReader.GetValue(4))
                    End While
                End If
                myReader.Close()
                cnx.Desconectar()
            End If

            lblDetalles.Text = "Empresa: " + CAMPO
            lblDetalles2.Text = "Gasto: " + cadena
            PanelDetalles.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing here leaves the panel empty until the next double-click fills it.
    ''' </summary>
    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        PanelDetalles.Visible = False
        DataDetalles.Rows.Clear()
        lblDetalles.Text = ""
        lblDetalles2.Text = ""
    End Sub
End Class
