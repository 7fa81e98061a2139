' Shows a daily expense cut report. The search button loads expense-cut headers for the chosen
' date range into DataGridArt, and double-clicking a header row lists its detail lines in a panel
' that Escape or the close button hides. A second path builds a per-company pivot:
' LlenarTableSucursales fills SucursalTable from gastoempresa, MostrarReportePrueba turns each of
' its rows into one SQL column, and LlenarDataTablePrueba runs that query, appends a totals row
' and accumulates the result into DataTotales. Each reader opened through cnx.consulta is closed
' and followed by Desconectar before the method ends.
Imports MySql.Data.MySqlClient
Public Class FormReporteGastosCorteDiario
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Its columns are created on the first fill and kept, while its rows are replaced on every
    ''' fill.
    ''' </summary>
    Dim SucursalTable As New DataTable("SucursalTable")
    Dim GastoTipoTable As New DataTable("GastoTipoTable")
    Dim DataTotales As New DataTable
    Private Sub FormReporteGastosCorteDiario_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Only active companies (status=1) fill the combo, and its selected value is the
        ' id_gastoempresa that LlenarTableSucursales filters by.
        cnx.LlenarCombo("select * from gastoempresa where status=1;", ComboEmpresa, "empresa", "id_gastoempresa")
    End Sub
    Private Sub LlenarTableSucursales()
        Dim comp As String = ""
        ' Columns are added only once, so later calls reuse the schema and just clear the old
        ' rows.
        If Not SucursalTable.Columns.Contains("ID_SUCURSAL") Then
            With SucursalTable
                .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                .Columns.Add("CLAVE", Type.GetType("System.String"))
                .Columns.Add("EMPRESA", Type.GetType("System.String"))
            End With
        Else
            SucursalTable.Rows.Clear()
        End If
        ' When all companies are checked no filter is added; otherwise the combo's SelectedValue
        ' is concatenated as the id, so a company must be selected.
        If CheckTodasEmpresas.Checked = True Then
            comp = " "
        Else
            comp = " and id_gastoempresa=" & ComboEmpresa.SelectedValue & ""
        End If
        Dim sdr As MySqlDataReader
        sdr = cnx.consulta("select id_gastoempresa,clave, empresa from gastoempresa where status = 1 " & comp & " ;")
        If sdr.HasRows = True Then
            Do While sdr.Read
                ' ID_SUCURSAL holds id_gastoempresa, CLAVE the key and EMPRESA the name, and
                ' MostrarReportePrueba reads them by index 0, 1 and 2.
                SucursalTable.Rows.Add(sdr.GetValue(0), sdr.GetValue(1), sdr.GetValue(2))
            Loop
        End If
        sdr.Close()
        cnx.Desconectar()
    End Sub

    ''' <summary>
    ''' Builds the query without running it: one row per active gasto, one column per company in
    ''' SucursalTable, plus TOTAL. An IDGastoTipo above zero limits it to that expense type.
    ''' </summary>
    Private Function MostrarReportePrueba(Optional ByVal IDGastoTipo As Integer = 0) As String
        Dim inCo As String = ""
        Dim feIn As String = ""
        Dim feFi As String = ""
        Dim campos As String = ""
        Dim totalgasto As String = ""
        Dim funcion_total As String = ""
        Dim select_total As String = ""
        Dim where_siguiente As String = ""

        inCo = ""

        ' Dates come from the pickers' Text converted to MySQL format, and BETWEEN on date() makes
        ' both ends inclusive.
        feIn = funciones.ConvertirFechaaMysql(DateTimeInicio.Text)
        feFi = funciones.ConvertirFechaaMysql(DateTimeFin.Text)

        funcion_total = "TRUNCATE"

        ' Sums importe plus iva of all active comprasucursaldetalle rows in the range with no link
        ' to the current gasto, so the same amount is added to every row of the PL column.
        select_total = " +  (select  ifnull((select sum(cd3.importe + cd3.iva)     from comprasucursaldetalle cd3" & _
                    "    where cd3.status=1  and cd3.actualizacion between date('" & feIn & "') and date('" & feFi & "')),0)) "
        LlenarTableSucursales()
        For Each sucursal As DataRow In SucursalTable.Rows
            ' The company with key PL gets compragastodetalle amounts plus select_total. Every
            ' other company gets compragastodetalle amounts plus gastosucursal amounts for the
            ' branch tied to it through gastoempresa.ID_SUCURSAL, matched by the row's gasto.
            If sucursal(1) = "PL" Then
                ' The value is also stored in a MySQL user variable named after the key so TOTAL
                ' can reuse it in the same row, and the column alias is the company name.
                campos += ", @" & sucursal(1) & ":= ifnull( (select sum(importe) from compragasto cg " & _
                        " inner join compragastodetalle cgd on (cg.id_compragasto = cgd.id_compragasto and cg.id_sucursal = cgd.id_sucursal)  " & _
                        " where cgd.ID_GASTOEMPRESA = " & sucursal(0) & " And cgd.ID_GASTO = g.ID_GASTO " & _
                        " and date(cg.fechaalta) between '" & feIn & "' and '" & feFi & "'  " & _
                        " and cg.status=1 and cgd.status=1) ,0) " & select_total & " as '" & sucursal(2) & "'"
            Else
                campos += ", @" & sucursal(1) & ":= ifnull( (select sum(importe) from compragasto cg " & _
                  " inner join compragastodetalle cgd on (cg.id_compragasto = cgd.id_compragasto and cg.id_sucursal = cgd.id_sucursal)  " & _
                  " where cgd.ID_GASTOEMPRESA = " & sucursal(0) & " And cgd.ID_GASTO = g.ID_GASTO " & _
                  " and date(cg.fechaalta) between '" & feIn & "' and '" & feFi & "'  " & _
                  " and cg.status=1 and cgd.status=1) ,0) " & " + " & " ifnull ((select sum(gs.gasto) from gastosucursal gs " & _
                  " /*inner join gasto g on (g.id_Gasto = gs.id_gasto)*/ " & _
                  " inner join gastoempresa ge on (ge.ID_SUCURSAL = gs.id_sucursal) " & _
                  " where ge.id_gastoempresa = " & sucursal(0) & " and gs.id_gasto = g.ID_GASTO " & _
                  " and date(gs.fechaalta) between '" & feIn & "' and '" & feFi & "' " & _
                  " and gs.status=1  ),0) " & " as '" & sucursal(2) & "'"
            End If

            ' Plus signs go only between terms. For keys PL and AB, totalgasto becomes "if(@PL is
            ' null,0,@PL) + if(@AB is null,0,@AB)".
            If totalgasto.Length > 0 Then
                where_siguiente = " + "
            Else
                where_siguiente = ""
            End If

            totalgasto += where_siguiente & " if(@" & sucursal(1) & " is null,0,@" & sucursal(1) & ") "
        Next

        Dim comp_tipo As String = ""
        If IDGastoTipo > 0 Then
            comp_tipo = " and g.id_gastotipo = " & IDGastoTipo & ""
        Else
            comp_tipo = " "
        End If

        ' TRUNCATE cuts the sum to two decimals rather than rounding it, so 10.456 becomes 10.45.
        campos += ", " & funcion_total & "(" & totalgasto & ",2) as TOTAL"

        ' The first three columns are type id, type name and gasto name, and LlenarDataTablePrueba
        ' relies on that order when it skips them in the totals.
        inCo = " select g.id_gastotipo, gastotipo as tipo, gasto " & campos & " from gasto g " & _
               " inner join gastotipo gt on (g.id_gastotipo = gt.id_gastotipo) " & _
               " where g.status=1 " & comp_tipo & " ;"

        MostrarReportePrueba = inCo
    End Function


    ''' <summary>
    ''' Runs the pivot query, appends a TOTALES row, and copies every row, totals included, onto the
    ''' end of DataTotales.
    ''' </summary>
    Private Sub LlenarDataTablePrueba(Optional ByVal IDGastoTipo As Integer = 0, Optional ByVal GASTO As String = "")
        Dim consulta As String = ""
        Dim N As Integer = 0
        Try
            consulta = MostrarReportePrueba(IDGastoTipo)

            Dim data As New DataTable

            data = Nothing
            data = cnx.DataTable(consulta)

            '!!!!!!!!! TOTALES
            Dim z As Integer = 1

            Dim ColumnsCount As Integer = data.Columns.Count
            Dim array() As Decimal
            ' ReDim allocates ColumnsCount+1 slots, one for each column index plus one spare.
            ReDim array(ColumnsCount)
            For i As Integer = 0 To ColumnsCount - 1

                array(i) = 0
                For Each row As DataRow In data.Rows
                    ' The first three columns are ids and text, so their inner loop exits at once
                    ' and their totals stay zero.
                    If i = 0 Or i = 1 Or i = 2 Then
                        Exit For
                    End If
                    ' Null cells are overwritten with 0 in data itself, so both the copied rows
                    ' and the totals show zero instead of blanks.
                    If row(i) Is DBNull.Value Then
                        row(i) = 0
                    End If

                    array(i) = array(i) + row(i)
                Next
            Next
            ' The totals row gets 0 as the type id and its label in the gasto column, and the
            ' amount columns are filled just below from array. With 3 query rows, NN is 3.
            data.Rows.Add(0, "", "TOTALES: ")

            Dim NN As Integer = data.Rows.Count - 1

            For e As Integer = 0 To ColumnsCount - 1
                If Not e = 0 And Not e = 1 And Not e = 2 Then
                    data.Rows(NN).Item(e) = array(e)
                End If
            Next


            Dim t As Integer
            t = DataTotales.Rows.Count

            ' Columns are reset only when DataTotales has no rows, and they are then taken from
            ' this query's column names. Later calls append under the first call's columns.
            If t = 0 Then
                DataTotales.Columns.Clear()
            End If

            If DataTotales.Columns.Count <= 0 Then
                For Each columna In data.Columns
                    DataTotales.Columns.Add(columna.ColumnName)
                Next
            End If

            ' Blank rows are added first and then filled cell by cell starting at the old row
            ' count t. For example, t=4 with 3 new rows fills rows 4 to 6.
            For Each cc In data.Rows
                DataTotales.Rows.Add()
            Next

            For j As Integer = 0 To ColumnsCount - 1
                Dim i As Integer = t
                For z = 0 To data.Rows.Count - 1

                    DataTotales.Rows.Item(i).Item(j) = data.Rows.Item(z).Item(j)
                    i += 1
                Next
            Next

        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Both kinds of error are logged under the name LlenarGrid and swallowed, so rows
            ' already added to DataTotales before a failure stay there.
            cnx.Log(ex.Message, Me.Name, "LlenarGrid")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "LlenarGrid")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the detail panel and both tables, then loads every compragastosucursal header whose
    ''' fechaalta date is in the range, with no status filter.
    ''' </summary>
    Private Sub TodosGastosPrueba()
        Dim consulta As String = ""
        PanelDetalles.Visible = False
        DataDetalles.Rows.Clear()
        lblDetalles.Text = ""
        lblDetalles2.Text = ""

        DataTotales.Rows.Clear()
        DataGridArt.Rows.Clear()

        Dim sdr As MySqlDataReader
        ' The pickers' Value is used here, while MostrarReportePrueba converts their Text.
        sdr = cnx.consulta("select id_compragastosucursal, id_sucursal, date(fechaalta) as fecha, total,observaciones from compragastosucursal where date(fechaalta) between '" & funciones.ConvertirFechaaMysql(DateTimeInicio.Value) & "' and '" & funciones.ConvertirFechaaMysql(DateTimeFin.Value) & "';")
        If sdr.HasRows = True Then
            Do While sdr.Read
                ' Columns are id, branch, date, total and notes, and the double-click handler
                ' reads indexes 0 to 3.
                DataGridArt.Rows.Add(sdr.GetValue(0), sdr.GetValue(1), sdr.GetValue(2), sdr.GetValue(3), sdr.GetValue(4))
            Loop
        End If
        sdr.Close()
        cnx.Desconectar()

        ' Sorting is switched off after each load.
        PintarGrid()
    End Sub
    Private Sub btnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscar.Click
        TodosGastosPrueba()
    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(sender As System.Object, e As System.EventArgs) Handles TSExcel.Click
        ' Exports DataGridArt's rows, reporting progress through ProgressBarAreas and
        ' lblPorcentaje.
        funciones.GuardarExcel(ProgressBarAreas, DataGridArt, lblPorcentaje, "", True, True)
    End Sub

    Private Sub PintarGrid()
        For Each NuevaColumna As DataGridViewColumn In DataGridArt.Columns
            NuevaColumna.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    Private Sub DataGridArt_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridArt.CellDoubleClick
        Dim ColumnaInicial As Integer = DataGridArt.CurrentCell.ColumnIndex

        ' Rows whose id is not above zero open nothing. The header's id and branch together pick
        ' its lines.
        If DataGridArt.Item(0, DataGridArt.CurrentRow.Index).Value > 0 Then
            Dim sdr As MySqlDataReader
            Dim Fecha As String = ""
            Dim total As String = ""
            Fecha = DataGridArt.Item(2, DataGridArt.CurrentRow.Index).Value
            total = DataGridArt.Item(3, DataGridArt.CurrentRow.Index).Value

            lblBusqueda.Text = ""
            DataDetalles.Rows.Clear()
            ' Only active headers (status=1) return lines, and detail rows link to the header's
            ' branch through id_compragastosucursalalta.
            sdr = cnx.consulta(" select cg.fechaalta, cgd.id_compragastosucursal AS FOLIO,g.gasto,IMPORTE,ge.empresa " & _
                               "  from compragastosucursaldetalle cgd " & _
                               " inner join compragastosucursal cg on (cgd.id_compragastosucursal = cg.id_compragastosucursal " & _
                               " and cgd.id_compragastosucursalalta = cg.id_sucursal) " & _
                               " inner join gasto g on (g.id_gasto=cgd.id_gasto) " & _
                               " inner join gastoempresa ge on (ge.id_gastoempresa = cgd.id_gastoempresa) " & _
                               " where cg.id_compragastosucursal = '" & DataGridArt.Item(0, DataGridArt.CurrentRow.Index).Value & "'  " & _
                               " and cg.id_sucursal='" & DataGridArt.Item(1, DataGridArt.CurrentRow.Index).Value & "' " & _
                               " and cg.status=1 " & _
                               "; ")
            If sdr.HasRows = True Then
                Do While sdr.Read
                    DataDetalles.Rows.Add(sdr.GetValue(0), sdr.GetValue(1), sdr.GetValue(2), sdr.GetValue(3), sdr.GetValue(4))
                Loop
            End If
            sdr.Close()
            cnx.Desconectar()
            ' The labels show the date and total read from the grid row; they are not recomputed
            ' from the detail lines.
            lblDetalles.Text = "FECHA: " & Fecha
            lblDetalles2.Text = "TOTAL DE GASTO $: " & total
            PanelDetalles.Visible = True
        End If
    End Sub

    Private Sub btnCerrar_Click(sender As System.Object, e As System.EventArgs) Handles btnCerrar.Click
        PanelDetalles.Visible = False
        DataDetalles.Rows.Clear()
        lblDetalles.Text = ""
        lblDetalles2.Text = ""
    End Sub

    Private Sub FormReporteGastosCorteDiario_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape first closes an open detail panel, and only when the panel is hidden does it ask
        ' before closing the form.
        If e.KeyCode = Keys.Escape Then
            If PanelDetalles.Visible = True Then
                btnCerrar_Click(sender, e)
            Else
                If ShowMessage.ShowMsg("¿DESEA REALMENTE SALIR DE LA VENTANA?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    Me.Close()
                End If
            End If

        End If
    End Sub

End Class
