Imports MySql.Data.MySqlClient

''' <summary>
''' Windows form that builds a per-article, per-branch concentrate of the branch orders sent for the
''' date picked in DateTimePedido and supplied by the branch picked in ComboConcentrado. It shows
''' the result in DataGridConcentradoPedidos and can print it, export it to Excel, or print a
''' production sheet net of the latest inventory.
''' </summary>
Public Class FormConcentradoPedido

    ''' <summary>
    ''' Shared connection helper. Every query in the form goes through it: readers, DataTables,
    ''' single values, logging and combo filling.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Shared helper for date conversion to MySQL format, grid colouring and clearing, the wait
    ''' splash and the Excel export.
    ''' </summary>
    Dim funciones As New ClassFunciones
    Dim Parametros As New CrystalDecisions.Shared.ParameterFields
    ''' <summary>
    ''' Holds the grid's DataSource at print time so the Crystal report can be fed the same table
    ''' the user is looking at.
    ''' </summary>
    Dim concentrado As New DataTable
    Dim produccion As New DataTable


#Region "Metodos"
    ''' <summary>
    ''' Runs the multi-statement script from ConsultaPedidoOptimizado and binds its last result set
    ''' to the grid. Returns True when the query ran, whether or not it found rows; it returns False
    ''' only on a MySqlException, which is logged. TSGenerar_Click relies on that return value to
    ''' show its error message.
    ''' </summary>
    Private Function MostrarPedido() As Boolean
        Dim tabla As New DataTable
        ' Starts at 3 because the first three columns of the result are the text columns AREA,
        ' ARTICULO and UNIDAD. Every column after them holds quantities or totals.
        Dim contador As Integer = 3
        Try
            TSGenerar.Enabled = False
            ' The script creates and drops temporary tables around a single SELECT, so the
            ' DataTable receives only that SELECT's rows.
            tabla = cnx.DataTable(ConsultaPedidoOptimizado())
            If tabla.Rows.Count > 0 Then
                ' The source is cleared first so the grid regenerates its columns when the new
                ' query returns a different set of branch columns.
                DataGridConcentradoPedidos.DataSource = Nothing
                DataGridConcentradoPedidos.DataSource = tabla
                TSGenerar.Enabled = True
                funciones.AlternarColoresGrid(DataGridConcentradoPedidos)
                With DataGridConcentradoPedidos
                    If .RowCount > 0 Then
                        ' The article's area, name and unit stay frozen on the left, so they
                        ' remain visible while the user scrolls across the branch columns.
                        .Columns(0).Frozen = True
                        .Columns(0).MinimumWidth = 70
                        .Columns(1).Frozen = True
                        .Columns(1).MinimumWidth = 250
                        .Columns(2).Frozen = True
                        ' Right-aligns every numeric column, from the fourth to the last. With 3
                        ' text columns and 10 numeric ones, indexes 3 through 12 are aligned.
                        Do While contador <= .Columns.Count - 1
                            .Columns(contador).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                            contador += 1
                        Loop
                    End If
                End With
            Else
                ' No rows: the wait splash is removed here, because the caller's normal path would
                ' otherwise leave it up behind the alert.
                funciones.quitarSplashEspera()
                ShowMessage.ShowMsg("No se encontró información del día y el área seleccionada.", ShowMsgImage.Alert)
            End If
            ' Also reached on an empty result, so "no data" is reported through the message above
            ' and not as a failure.
            Return True
        Catch ex As MySqlException
            ' Only MySQL errors are caught here; anything else propagates to TSGenerar_Click's
            ' general handler.
            cnx.Log(ex.Message, Me.Name, "MostrarPedido")
            Return False
        Finally
            ' Runs on both the success and the error path, after the result has been bound.
            cnx.FlushMemory()
        End Try
    End Function

    ''' <summary>
    ''' Builds one SELECT with a MySQL user variable per branch. Each variable holds that branch's
    ''' sent, non-extra, active quantity of idArticulo on fecha, and is aliased by the branch key. A
    ''' TOTAL expression adds all the variables. Quantities without a fraction are truncated to
    ''' integers, other quantities to 3 decimals. tableSucursal column 0 is the branch id and column
    ''' 1 its key.
    ''' </summary>
    Private Function ConsultaPedidoOptimizada(ByVal fecha As String, ByVal tableSucursal As DataTable, ByVal idArticulo As String) As String
        Dim sucursales As String = ""
        Dim consulta As String = ""
        Dim sumaTotales As String = ""
        Dim campoParaTotal As String = ""
        Dim consultaFinal As String = ""
        Dim totalFinal As String = ""
        Try
            ' Each branch adds a subquery assigned to @KEY, with ifnull turning "no rows" into 0,
            ' so the TOTAL sum never meets a NULL.
            For Each drSucursales As DataRow In tableSucursal.Rows
                'concatenacion de sucursales
                sucursales = sucursales & ", @" & drSucursales.Item(1) & " := ifnull((select if(mod(sum(cantidad),1) = 0, " & _
                             "truncate(sum(cantidad),0),truncate(sum(cantidad),3)) as cantidad " & _
                             "from pedidosucursaldetalle psd1 " & _
                             "inner join pedidosucursal ps on (ps.id_pedidosucursal = psd1.id_pedidosucursal and ps.id_sucursal = psd1.id_sucursal)  " & _
                             "where  ps.extra=0 and ps.enviado=1 and ps.id_sucursal='" & drSucursales.Item(0) & "' " & _
                             "and psd1.id_articulo = '" & idArticulo & "' and ps.status=1 and date(ps.fechaalta) = date('" & fecha & "') and cantidad > 0),0) as " & drSucursales.Item(1)
                'justificacion para la consulta final
                If campoParaTotal.Length > 0 Then
                    ' After the first branch the separator becomes "+". With branches A and B,
                    ' campoParaTotal ends as "ifnull(@A, 0) + ifnull(@B, 0)".
                    totalFinal = "  + "
                End If
                campoParaTotal = campoParaTotal & totalFinal & " ifnull(@" & drSucursales.Item(1) & ", 0) "
            Next
            ' The same sum is repeated three times inside the if: a total of 12.5 has a fractional
            ' part and becomes 12.50 (2 decimals); a total of 12 is truncated to 12.
            If campoParaTotal.Length > 0 Then
                'concatenar a consultaFinal las sucursales y campos adicionales
                campoParaTotal = ", if(mod(" & campoParaTotal & ",1) > 0, truncate(" & campoParaTotal & ",2)," & _
                                 "truncate(" & campoParaTotal & ",0))  as TOTAL "
            End If
            ' With no branches, both fragments are empty and only the select keyword is returned.
            consulta = " select " & sucursales & campoParaTotal
            consultaFinal = consulta
            Return consultaFinal
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ConsultaPedidoOptimizada")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' crea una tabla temporal con todas las sucursales y las convierte en columnas del grid que muestra los pedidos generales del día
    ''' </summary>
    Private Function ConsultaPedido() As String
        Dim Sucursales As String
        Dim Consulta As String
        Dim consultaFinal As String
        Dim SumaTotales As String
        Dim OrdenamientoTotales As String
        Dim FechaDMY As String
        Dim TbSucursales As New DataTable("SucursalTable")
        Dim DR_Sucursales As MySqlDataReader
        Dim ColumnasSuma As String
        Dim OP As String
        Dim Consulta1 As String
        Dim Surtidos As String
        Dim sqlTotalAnt As String
        Try
            Sucursales = ""
            Consulta = ""
            SumaTotales = ""
            Consulta1 = ""
            OrdenamientoTotales = ""
            ColumnasSuma = ""
            OP = ""
            Surtidos = ""
            ' Date picked by the user, converted to the MySQL date text that the query compares
            ' against date(p.fechaalta).
            FechaDMY = funciones.ConvertirFechaaMysql(DateTimePedido.Text)
            'creamos columnas de la tabla
            If Not TbSucursales.Columns.Contains("ID_SUCURSAL") Then
                With TbSucursales
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                    .Columns.Add("CLAVE", Type.GetType("System.String"))
                End With
            Else
                TbSucursales.Rows.Clear()
            End If
            ' Active, selling branches in their configured order. That order decides the
            ' left-to-right order of the branch columns.
            DR_Sucursales = cnx.consulta("select id_sucursal,clave from sucursal where status = 1 and venta = 1 order by orden;")
            If DR_Sucursales.HasRows Then
                Do While DR_Sucursales.Read
                    TbSucursales.Rows.Add(DR_Sucursales.GetValue(0), DR_Sucursales.GetValue(1))
                Loop
            End If
            ' The reader is closed and the connection released before the next cnx call opens its
            ' own.
            DR_Sucursales.Close()
            cnx.Desconectar()
            'se maneja la opcion para poder mostrar lo que ya ha sido surtido
            If Not chekSurtido.Checked Then
                ' With the checkbox off, orders already marked as supplied are excluded from every
                ' sum.
                Surtidos = " and p.surtido=0 "
            End If
            ' Each branch becomes a conditional SUM column aliased by its key, with NULL in place
            ' of 0 so the grid shows a blank cell. ColumnasSuma collects an OR list of the same
            ' ids for the TOTAL column; for ids 3 and 5 it ends as "p.id_sucursal='3' or
            ' p.id_sucursal='5'".
            For Each DR As DataRow In TbSucursales.Rows
                Sucursales = Sucursales & ", if(sum(case when p.id_sucursal='" & DR(0) & "' then pd.cantidad else 0 end)=0,null, " & _
                              "sum(case when p.id_sucursal='" & DR(0) & "' then pd.cantidad else 0 end)) as '" & DR(1) & "' "
                If ColumnasSuma.Length > 0 Then
                    OP = " or "
                End If
                ColumnasSuma = ColumnasSuma & OP & " p.id_sucursal='" & DR(0) & "' "
            Next
            ' TOTAL adds the quantity of every listed branch. The outer "where p.total > 0" relies
            ' on this alias to drop articles nobody ordered.
            If ColumnasSuma.Length > 0 Then
                ColumnasSuma = ", sum(case when " & ColumnasSuma & " then pd.cantidad else 0 end) as TOTAL "
            End If
            ' Cutoff time read from configuration. It is compared as text, so it must be stored as
            ' zero-padded HH:mm:ss for the comparison to follow clock order.
            sqlTotalAnt = cnx.DevolverCAMPO(Me.Name, "Select valor from configuracionesauditoria where configuracion like '%HORA PEDIDO%'")
            ' String comparison of times: "14:05:00" >= "13:30:00" is True. At or after the
            ' cutoff, special orders are included.
            If (Date.Now.ToString("HH:mm:ss") >= sqlTotalAnt) Then
                Consulta = "select * from (" & _
                "select LPAD(area,3,'0') as AREA, nombre as ARTICULO, concat(if(ur.unidad is null,'',concat(ur.unidad, ' ')), " & _
                " if(art.rango is null,'',concat( if(mod(art.rango,1) > 0,truncate(art.rango,3),truncate(art.rango,0)), ''))," & _
                " ' ' , u.unidad) as UNIDAD " & Sucursales & ColumnasSuma & _
                "from " & _
                "pedidosucursal p " & _
                "inner join pedidosucursaldetalle pd on pd.id_pedidosucursal=p.id_pedidosucursal and pd.id_pedidosucursalsucursal=p.id_sucursal " & _
                "inner join articulo a  on a.id_articulo=pd.id_articulo " & _
                "inner join linea l on (a.id_linea = l.id_linea)  " & _
                "inner join area ar on (ar.id_area = l.id_area)  " & _
                "inner join unidad u on (a.id_unidad = u.id_unidad)  " & _
                "left join articulorango art on (art.id_articulo = a.id_articulo) " & _
                "left join unidad ur on (ur.id_unidad = art.id_unidad)  " & _
                "where a.status=1 and ar.id_sucursalproveedor= '" & ComboConcentrado.SelectedValue & "' " & _
                "and p.extra=0 and p.enviado=1 " & _
                "and date(p.fechaalta) = '" & FechaDMY & "' and pd.status=1 and p.status=1 " & Surtidos & " " & _
                "group by a.id_articulo " & _
                "order by ar.id_area,a.nombre) as p where p.total > 0; "
            Else
                ' Before the cutoff the query is identical except for "p.especial = 0", which
                ' leaves special orders out.
                Consulta = "select * from (" & _
                "select LPAD(area,3,'0') as AREA, nombre as ARTICULO, concat(if(ur.unidad is null,'',concat(ur.unidad, ' ')), " & _
                " if(art.rango is null,'',concat( if(mod(art.rango,1) > 0,truncate(art.rango,3),truncate(art.rango,0)), ''))," & _
                " ' ' , u.unidad) as UNIDAD " & Sucursales & ColumnasSuma & _
                "from " & _
                "pedidosucursal p " & _
                "inner join pedidosucursaldetalle pd on pd.id_pedidosucursal=p.id_pedidosucursal and pd.id_pedidosucursalsucursal=p.id_sucursal " & _
                "inner join articulo a  on a.id_articulo=pd.id_articulo " & _
                "inner join linea l on (a.id_linea = l.id_linea)  " & _
                "inner join area ar on (ar.id_area = l.id_area)  " & _
                "inner join unidad u on (a.id_unidad = u.id_unidad)  " & _
                "left join articulorango art on (art.id_articulo = a.id_articulo) " & _
                "left join unidad ur on (ur.id_unidad = art.id_unidad)  " & _
                "where a.status=1 and ar.id_sucursalproveedor= '" & ComboConcentrado.SelectedValue & "' " & _
                "and p.extra=0 and p.enviado=1 " & _
                "and date(p.fechaalta) = '" & FechaDMY & "' and pd.status=1 and p.status=1 and p.especial = 0 " & Surtidos & " " & _
                "group by a.id_articulo " & _
                "order by ar.id_area,a.nombre) as p where p.total > 0; "
            End If
            ' An empty string is returned only after a MySqlException, which is logged.
            consultaFinal = Consulta
            Return consultaFinal
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ConsultaPedido")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Produces the MySQL script behind the on-screen concentrate. It drops and creates temporary
    ''' tables for branches, articles and order headers, and a table for articles that have a shelf.
    ''' Its final SELECT unions those with articles that have no shelf, then it drops everything
    ''' again. The result columns are AREA, ARTICULO, UNIDAD, TOTAL, RANGO and TOTALXRANGO, then one
    ''' column per branch key, then TOTALL, RANGOO and TOTALXRANGOO. MostrarPedido depends on that
    ''' order for freezing and alignment.
    ''' </summary>
    Private Function ConsultaPedidoOptimizado() As String
        Dim Sucursales As String
        Dim Consulta As String
        Dim consultaFinal As String
        Dim SumaTotales As String
        Dim OrdenamientoTotales As String
        Dim FechaDMY As String
        Dim TbSucursales As New DataTable("SucursalTable")
        Dim DR_Sucursales As MySqlDataReader
        Dim ColumnasSuma As String
        Dim cadenaSucurales As String
        Dim OP As String
        Dim SumaRangoo As String
        Dim SumaxRangoo As String
        Dim ColumnasRango As String
        Dim ColumnasSumaxTotal As String
        Dim SucursalesWhere As String
        Dim Consulta1 As String
        Dim Surtidos As String
        Dim sqlTotalAnt As String
        Dim Extra As String
        Dim Orden As String
        Dim Hoy As String
        Dim especial As String
        Dim selectObtenerExtras As String
        Dim selectObtenerPedidos As String
        Dim selectObtenerRegistrosAyer As String
        Dim ExtraBackupUltimaCopia As Boolean
        Dim idCongelado As String

        Try
            Sucursales = ""
            Consulta = ""
            SumaTotales = ""
            Consulta1 = ""
            OrdenamientoTotales = ""
            ColumnasSuma = ""
            cadenaSucurales = ""
            OP = ""
            SumaRangoo = ""
            SumaxRangoo = ""
            ColumnasRango = ""
            SucursalesWhere = ""
            Surtidos = ""
            Extra = ""
            Orden = ""
            ColumnasSumaxTotal = ""
            Hoy = ""
            especial = ""
            selectObtenerExtras = ""
            selectObtenerPedidos = "));"
            selectObtenerRegistrosAyer = ""
            ExtraBackupUltimaCopia = False
            idCongelado = ""

            ' Collects the branches ticked in the selection panel filled by sbSucursales.
            ' ExtraBackupUltimaCopia only records whether at least one row was ticked.
            If grdSucursales.RowCount > 0 Then
                SucursalesWhere &= " id_sucursal in ("
                For indice As Integer = 0 To grdSucursales.RowCount - 1
                    If grdSucursales.Rows(indice).Cells("CHK").Value Then
                        ExtraBackupUltimaCopia = True
                        SucursalesWhere &= grdSucursales.Rows(indice).Cells("id_sucursal").Value & ","
                    End If
                Next
                If ExtraBackupUltimaCopia Then
                    ' Drops the trailing comma. Ticked ids 3 and 5 give " id_sucursal in (3,5) AND
                    ' ". If nothing is ticked the filter is empty and every branch is used.
                    SucursalesWhere = SucursalesWhere.Substring(0, SucursalesWhere.Length - 1) & ") AND "
                Else
                    SucursalesWhere = ""
                End If
            End If
            FechaDMY = funciones.ConvertirFechaaMysql(DateTimePedido.Text)
            'creamos columnas de la tabla
            If Not TbSucursales.Columns.Contains("ID_SUCURSAL") Then
                With TbSucursales
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                    .Columns.Add("CLAVE", Type.GetType("System.String"))
                End With
            Else
                TbSucursales.Rows.Clear()
            End If
            ' SucursalesWhere ends with AND, so it can sit in front of the fixed conditions. An
            ' empty filter leaves the query valid.
            DR_Sucursales = cnx.consulta("select id_sucursal,clave from sucursal where " & SucursalesWhere & " status = 1 and venta = 1 order by orden;")

            If DR_Sucursales.HasRows Then
                Do While DR_Sucursales.Read
                    TbSucursales.Rows.Add(DR_Sucursales.GetValue(0), DR_Sucursales.GetValue(1))
                Loop
            End If
            DR_Sucursales.Close()
            cnx.Desconectar()
            'se maneja la opcion para poder mostrar lo que ya ha sido surtido
            If Not chekSurtido.Checked Then
                ' Unlike ConsultaPedido the column has no alias prefix, because the same fragment
                ' is also placed in queries whose table is aliased p.
                Surtidos = "and surtido = 0 "
            End If
            ' Limits TablaArticulos to articles flagged congelado when that checkbox is ticked.
            If chkSolocongelados.Checked Then
                idCongelado = " AND congelado = 1"
            End If
            ' Builds the per-branch SUM columns and three identical OR lists of the branch ids.
            ' cadenaSucurales stays empty on the first branch and is " or " from the second
            ' onward, so no list starts with an operator.
            For Each DR As DataRow In TbSucursales.Rows
                Sucursales = Sucursales & ", if(sum(case when p.id_sucursal='" & DR(0) & "' then pd.cantidad else 0 end)=0,null, " & _
                              "sum(case when p.id_sucursal='" & DR(0) & "' then pd.cantidad else 0 end)) as '" & DR(1) & "' "
                ' The three checks share one separator variable. Once the first list is non-empty,
                ' the separator is already " or " for the other two lists as well.
                If ColumnasSuma.Length > 0 Then
                    cadenaSucurales = " or "
                End If
                ColumnasSuma = ColumnasSuma & cadenaSucurales & " p.id_sucursal='" & DR(0) & "' "
                If ColumnasRango.Length > 0 Then
                    cadenaSucurales = " or "
                End If
                ColumnasRango = ColumnasRango & cadenaSucurales & " p.id_sucursal='" & DR(0) & "' "
                If ColumnasSumaxTotal.Length > 0 Then
                    cadenaSucurales = " or "
                End If
                ColumnasSumaxTotal = ColumnasSumaxTotal & cadenaSucurales & " p.id_sucursal='" & DR(0) & "' "
            Next
            ' The same quantity sum is emitted twice, as TOTAL before the branch columns and as
            ' TOTALL after them. Only TOTAL is used by the "p.total > 0" filter.
            If ColumnasSuma.Length > 0 Then
                SumaTotales = ", sum(case when " & ColumnasSuma & " then pd.cantidad else 0 end) as TOTALL "
                ColumnasSuma = ", sum(case when " & ColumnasSuma & " then pd.cantidad else 0 end) as TOTAL "
            End If
            ' RANGO is not wrapped in an aggregate, so under GROUP BY id_articulo it takes
            ' pd.rango from one of the grouped detail rows. A branch outside the list yields 0.
            If ColumnasRango.Length > 0 Then
                SumaRangoo = ", case when " & ColumnasRango & " then pd.rango else 0 end as RANGOO "
                ColumnasRango = ", case when " & ColumnasRango & " then pd.rango else 0 end as RANGO "
            End If
            ' TOTALXRANGO sums the detail's total field per article.
            ' ConsultaPedidoOptimizadoProduccion subtracts inventory from this value.
            If ColumnasSumaxTotal.Length > 0 Then
                SumaxRangoo = ", sum(case when " & ColumnasSumaxTotal & " then pd.total else 0 end) as TOTALXRANGOO "
                ColumnasSumaxTotal = ", sum(case when " & ColumnasSumaxTotal & " then pd.total else 0 end) as TOTALXRANGO "
            End If
            ' Same cutoff as ConsultaPedido, with the comparison reversed: here the branch runs
            ' before the cutoff.
            sqlTotalAnt = cnx.DevolverCAMPO(Me.Name, "Select valor from configuracionesauditoria where configuracion like '%HORA PEDIDO%';")
            ' Before the cutoff special orders are left out, unless the weekend selector is
            ' visible and set to its first option, which keeps them.
            If (Date.Now.ToString("HH:mm:ss") < sqlTotalAnt) Then
                especial = "and p.especial = 0 "
                If cmbSurtir.Visible Then
                    If cmbSurtir.SelectedIndex = 0 Then
                        especial = ""
                    End If
                End If
            End If
            ' Unticked: "p.extra=0 AND" is prepended to the WHERE clauses. Ticked: Extra stays
            ' empty, and extra orders are brought in separately where the MIN/MAX branch needs
            ' them.
            If chkExtra.Checked = False Then 'no debe de incluir extras
                Extra = "p.extra=0 AND"
            Else
                ' A SELECT of the extra order headers, left open with UNION ALL so the regular
                ' order SELECT built below can follow it inside a derived table.
                selectObtenerExtras = "SELECT id_pedidosucursal, id_sucursal, supervisor, IDUNICO FROM (" & vbCrLf &
                    "SELECT id_pedidosucursal, id_sucursal, supervisor, IDUNICO" & vbCrLf &
                    "FROM pedidosucursal p" & vbCrLf &
                    "WHERE extra = 1 AND p.enviado = 1 AND DATE(p.fechaalta) = '" & FechaDMY & "' AND p.status = 1 " & especial & Surtidos &
                    "UNION ALL"
                ' When the UNION is present, the closing has to end both the IN subquery and the
                ' derived table T as well as the CREATE. Without extras, "));" closes only the
                ' subquery and the CREATE.
                selectObtenerPedidos = ")) T);"
            End If
            ' The selector is visible only on weekends (see ConfigurarFinDeSemana). There it picks
            ' which of the day's orders per branch are concentrated.
            If cmbSurtir.Visible Then
                If cmbSurtir.SelectedIndex = 0 Then
                    ' First option: every sent, active order of the day, filtered the same way as
                    ' the weekday path.
                    selectObtenerRegistrosAyer = "CREATE TEMPORARY TABLE TablaPedidoSucursal AS (" & vbCrLf &
                        "SELECT id_pedidosucursal, id_sucursal, supervisor, IDUNICO" & vbCrLf &
                        "FROM pedidosucursal p" & vbCrLf &
                        "WHERE " & Extra & " p.enviado = 1 AND DATE(p.fechaalta) = '" & FechaDMY & "' AND p.status = 1 " & especial & Surtidos & ");"
                Else
                    ' Second and third options keep, per branch, only the lowest or highest order
                    ' id among non-extra orders sent after hour 16 to the selected provider.
                    ' Extras are added through the UNION when chkExtra is ticked.
                    If cmbSurtir.SelectedIndex = 1 Then
                        Orden = "MIN"
                        ' The second option also keeps in TablaSucursales only the branches with
                        ' more than two matching order headers that day.
                        Hoy = "HAVING COUNT(id_pedidosucursal) > 2"

                    Else
                        Orden = "MAX"
                    End If
                    ' Assembles the CREATE as optional extras SELECT, then UNION ALL, then the
                    ' regular SELECT with a correlated MIN/MAX subquery on the same branch.
                    ' selectObtenerPedidos supplies the matching closing parentheses.
                    selectObtenerRegistrosAyer = "CREATE TEMPORARY TABLE TablaPedidoSucursal AS (" & vbCrLf &
                        selectObtenerExtras & vbCrLf &
                        "SELECT id_pedidosucursal, id_sucursal, supervisor, IDUNICO" & vbCrLf &
                        "FROM pedidosucursal p" & vbCrLf &
                        "WHERE enviado = 1 AND DATE(fechaalta) = '" & FechaDMY & "' AND status = 1 AND extra = 0 " & especial & Surtidos & vbCrLf &
                        "AND p.ID_PEDIDOSUCURSAL IN (SELECT " & Orden & "(id_pedidosucursal)" & vbCrLf &
                        "                               FROM pedidosucursal" & vbCrLf &
                        "                               WHERE id_sucursal = p.ID_SUCURSAL AND enviado = 1 AND DATE(fechaalta) = '" & FechaDMY & "' AND status = 1 AND extra = 0 AND HOUR(fechaalta) > 16 AND id_sucursalpedido = '" & ComboConcentrado.SelectedValue & "'" & selectObtenerPedidos
                End If
            Else
                ' Weekday path: all the day's qualifying order headers, with the supervisor and
                ' IDUNICO needed to join their detail lines.
                selectObtenerRegistrosAyer = "CREATE TEMPORARY TABLE TablaPedidoSucursal AS (" & vbCrLf &
                    "SELECT id_pedidosucursal, id_sucursal, supervisor, IDUNICO" & vbCrLf &
                    "FROM pedidosucursal p" & vbCrLf &
                    "WHERE " & Extra & " p.enviado = 1 AND DATE(p.fechaalta) = '" & FechaDMY & "' AND p.status = 1 " & especial & Surtidos & ");"
            End If


            ' Every temporary table is dropped first, so running again on the same connection
            ' cannot fail on an existing table. The detail join matches order id, branch,
            ' supervisor and IDUNICO. Articles with a shelf (quantity > 0) go to
            ' TablaPedidoSucursalFinal; articles without one are computed again in the UNION. The
            ' "#order by" line is a MySQL comment. The outer ORDER BY ARTICULO sets the final row
            ' order.
            Consulta = "DROP TEMPORARY TABLE IF EXISTS `TablaArticulos`;" & vbCrLf &
                        "DROP TEMPORARY TABLE IF EXISTS `TablaPedidoSucursal`;" & vbCrLf &
                        "DROP TEMPORARY TABLE IF EXISTS `TablaSucursales`;" & vbCrLf &
                        "DROP TEMPORARY TABLE IF EXISTS `TablaPedidoSucursalFinal`;" & vbCrLf &
                        vbCrLf &
                        "CREATE TEMPORARY TABLE TablaSucursales AS (" & vbCrLf &
                        "SELECT id_sucursal" + vbCrLf +
                        "FROM pedidosucursal p" + vbCrLf +
                        "WHERE " & Extra & " " & SucursalesWhere & " enviado = 1 AND DATE(fechaalta) = '" & FechaDMY & "' AND status = 1" & vbCrLf &
                        "GROUP BY id_sucursal" & vbCrLf &
                        Hoy & ");" + (vbCrLf) +
                        vbCrLf +
                        "CREATE TEMPORARY TABLE TablaArticulos AS (" & vbCrLf &
                        "SELECT a.id_articulo, ar.id_area, LPAD(ar.area, 3, '0') AS AREA, a.nombre AS ARTICULO," & vbCrLf &
                        "       CONCAT(IF(ur.unidad IS NULL, '', CONCAT(ur.unidad, ' ')), IF(art.rango IS NULL, '', CONCAT(IF(MOD(art.rango, 1) > 0, TRUNCATE(art.rango, 3), TRUNCATE(art.rango, 0)), '')), ' ', u.unidad) AS UNIDAD," & vbCrLf &
                        "       a.ID_ANAQUEL, a.ORDENCONCENTRADO" & vbCrLf &
                        "FROM articulo a" & vbCrLf &
                        "INNER JOIN linea l ON (a.id_linea = l.id_linea)" & vbCrLf &
                        "INNER JOIN area ar ON (ar.id_area = l.id_area)" & vbCrLf &
                        "INNER JOIN unidad u ON (a.id_unidad = u.id_unidad)" & vbCrLf &
                        "LEFT JOIN articulorango art ON (art.id_articulo = a.id_articulo)" & vbCrLf &
                        "LEFT JOIN unidad ur ON (ur.id_unidad = art.id_unidad)" & vbCrLf &
                        "WHERE a.status = 1 AND ar.id_sucursalproveedor = '" & ComboConcentrado.SelectedValue & "'" & idCongelado & ");" + (vbCrLf) +
                        vbCrLf +
                        "ALTER TABLE TablaArticulos ADD PRIMARY KEY (id_articulo);" + (vbCrLf) +
                        vbCrLf +
                        selectObtenerRegistrosAyer + vbCrLf +
                        vbCrLf +
                        "CREATE TEMPORARY TABLE TablaPedidoSucursalFinal AS (" & vbCrLf &
                        "SELECT * FROM (SELECT a.AREA, a.ARTICULO, a.UNIDAD" + (vbCrLf) +
                        ColumnasSuma + vbCrLf &
                        ColumnasRango + vbCrLf &
                        ColumnasSumaxTotal + vbCrLf &
                        Sucursales + vbCrLf &
                        SumaTotales + vbCrLf &
                        SumaRangoo + vbCrLf &
                        SumaxRangoo + vbCrLf &
                        "FROM TablaPedidoSucursal p" + (vbCrLf) +
                        "inner join pedidosucursaldetalle pd on pd.id_pedidosucursal=p.id_pedidosucursal and pd.id_sucursal=p.id_sucursal and p.supervisor = pd.supervisor and p.IDUNICO = pd.IDUNICO" + (vbCrLf) +
                        "inner join TablaArticulos a on a.id_articulo=pd.id_articulo" + (vbCrLf) +
                        "inner join TablaSucursales s on s.id_sucursal = p.id_sucursal" + (vbCrLf) +
                        "where pd.status=1 AND NOT a.ID_ANAQUEL IS NULL AND pd.cantidad > 0" + (vbCrLf) +
                        "group by a.id_articulo" + (vbCrLf) +
                        "#order by a.id_area,a.ARTICULO" + (vbCrLf) +
                        "order by a.ID_ANAQUEL,a.ORDENCONCENTRADO" + (vbCrLf) +
                        ") as p where p.total > 0);" + (vbCrLf) +
                        (vbCrLf) +
                        "SELECT * FROM(SELECT * FROM TablaPedidoSucursalFinal" + (vbCrLf) +
                        "UNION ALL" + (vbCrLf) +
                        "SELECT * FROM (SELECT a.AREA, a.ARTICULO, a.UNIDAD" + (vbCrLf) +
                        ColumnasSuma + vbCrLf &
                        ColumnasRango + vbCrLf &
                        ColumnasSumaxTotal + vbCrLf &
                        Sucursales + vbCrLf &
                        SumaTotales + vbCrLf &
                        SumaRangoo + vbCrLf &
                        SumaxRangoo + vbCrLf &
                        "FROM TablaPedidoSucursal p" + (vbCrLf) +
                        "inner join pedidosucursaldetalle pd on pd.id_pedidosucursal=p.id_pedidosucursal and pd.id_sucursal=p.id_sucursal and p.supervisor = pd.supervisor and p.IDUNICO = pd.IDUNICO" + (vbCrLf) +
                        "inner join TablaArticulos a on a.id_articulo=pd.id_articulo" + (vbCrLf) +
                        "inner join TablaSucursales s on s.id_sucursal = p.id_sucursal" + (vbCrLf) +
                        "where pd.status=1 AND a.ID_ANAQUEL IS NULL" + (vbCrLf) +
                        "group by a.id_articulo" + (vbCrLf) +
                        "order by a.ARTICULO" + (vbCrLf) +
                        ") as p where p.total > 0) T order by ARTICULO;" + (vbCrLf) +
                        (vbCrLf) +
                        "DROP TEMPORARY TABLE IF EXISTS `TablaArticulos`;" + (vbCrLf) +
                        "DROP TEMPORARY TABLE IF EXISTS `TablaPedidoSucursal`;" + (vbCrLf) +
                        "DROP TEMPORARY TABLE IF EXISTS `TablaSucursales`;" + (vbCrLf) +
                        "DROP TEMPORARY TABLE IF EXISTS `TablaPedidoSucursalFinal`;"

            ' The same script text is returned as built. On a MySqlException an empty string is
            ' logged and returned.
            consultaFinal = Consulta
            Return consultaFinal
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ConsultaPedidoOptimizado")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' imprime los pedidos generales del día
    ''' </summary>
    Private Function ImprimirTicket() As Boolean
        ' Formatted report date. It is the selected date, unlike the production sheet, which
        ' prints the following day.
        Dim fecha As String
        Dim Impresora As String
        Dim FrmRpt As CRConcentradoPedido = Nothing
        Try
            Impresora = ""
            ' The report is created for each print and released after it. On success it is set to
            ' Nothing, so the Finally block does not release it twice.
            FrmRpt = New CRConcentradoPedido
            'Usuario
            CType(FrmRpt.ReportDefinition.ReportObjects.Item("txtUsuario"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Usuario 'Usuario Log
            ' Day name, day, month name and year joined with the literal "del", then uppercased.
            ' The names follow the current culture.
            fecha = UCase(Format(DateTimePedido.Value, "dddd, dd MMMM 'del' yyyy"))
            CType(FrmRpt.ReportDefinition.ReportObjects.Item("txtFecha"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = fecha
            ' Takes the DataTable bound by MostrarPedido, so the printout matches the grid
            ' exactly, including the branch columns.
            concentrado = DataGridConcentradoPedidos.DataSource
            FrmRpt.SetDataSource(concentrado)
            FormReporte.CrystalReportViewer1.ReportSource = FrmRpt
            ' A new PrintDocument exposes the system default printer's name, and that printer is
            ' used. Exactly one copy is printed, all pages, uncollated.
            Dim pd As New Printing.PrintDocument
            Impresora = pd.PrinterSettings.PrinterName

            ' With no default printer nothing is printed and the method returns False, so the
            ' caller shows no success message.
            If Trim(Impresora).Length > 0 Then
                FrmRpt.PrintOptions.PrinterName = Impresora
                FrmRpt.PrintToPrinter(1, False, 0, 0)
            End If
            ' Closing, disposing and clearing the reference here leaves the Finally check with
            ' nothing to release.
            FrmRpt.Refresh()
            FrmRpt.Dispose()
            FrmRpt.Close()
            FrmRpt = Nothing

            ' True means only that a printer name existed and PrintToPrinter did not throw.
            If Trim(Impresora).Length > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ImprimirTicket")
            ShowMessage.ShowMsg("Surgió un problema al imprimir." + vbNewLine + ex.Message, ShowMsgImage.Critical)
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ImprimirTicket")
            ShowMessage.ShowMsg("Surgió un problema al imprimir." + vbNewLine + ex.Message, ShowMsgImage.Critical)
            Return False
        Finally
            ' Releases the report when an exception left it open.
            If FrmRpt IsNot Nothing Then
                FrmRpt.Close()
                FrmRpt.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Builds the production script. It concentrates the day's orders for every selling branch,
    ''' with no ticked-branch filter and no weekend MIN/MAX choice, and joins the result with the
    ''' latest inventory of the provider branch. For each article it returns ARTICULO and TOTAL =
    ''' (TOTALXRANGO - stock) / RANGO, only where the ordered amount exceeds the stock.
    ''' </summary>
    Private Function ConsultaPedidoOptimizadoProduccion() As String
        Dim Sucursales As String
        Dim Consulta As String
        Dim consultaFinal As String
        Dim SumaTotales As String
        Dim OrdenamientoTotales As String
        Dim FechaDMY As String
        Dim TbSucursales As New DataTable("SucursalTable")
        Dim DR_Sucursales As MySqlDataReader
        Dim ColumnasSuma As String
        Dim cadenaSucurales As String
        Dim OP As String
        Dim SumaRangoo As String
        Dim SumaxRangoo As String
        Dim ColumnasRango As String
        Dim ColumnasSumaxTotal As String
        Dim SucursalesWhere As String
        Dim Consulta1 As String
        Dim Surtidos As String
        Dim sqlTotalAnt As String
        Dim Extra As String
        Dim Orden As String
        Dim Hoy As String
        Dim especial As String
        Dim selectObtenerExtras As String
        Dim selectObtenerPedidos As String
        Dim ExtraBackupUltimaCopia As Boolean
        Dim idCongelado As String
        Try
            Sucursales = ""
            Consulta = ""
            SumaTotales = ""
            Consulta1 = ""
            OrdenamientoTotales = ""
            ColumnasSuma = ""
            cadenaSucurales = ""
            OP = ""
            SumaRangoo = ""
            SumaxRangoo = ""
            ColumnasRango = ""
            SucursalesWhere = ""
            Surtidos = ""
            Extra = ""
            Orden = ""
            ColumnasSumaxTotal = ""
            Hoy = ""
            especial = ""
            selectObtenerExtras = ""
            selectObtenerPedidos = "));"
            ExtraBackupUltimaCopia = False
            idCongelado = ""
            FechaDMY = funciones.ConvertirFechaaMysql(DateTimePedido.Text)
            'creamos columnas de la tabla
            If Not TbSucursales.Columns.Contains("ID_SUCURSAL") Then
                With TbSucursales
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                    .Columns.Add("CLAVE", Type.GetType("System.String"))
                End With
            Else
                TbSucursales.Rows.Clear()
            End If
            ' SucursalesWhere is never filled in this method, so every active, selling branch is
            ' included.
            DR_Sucursales = cnx.consulta("select id_sucursal,clave from sucursal where " & SucursalesWhere & " status = 1 and venta = 1 order by orden;")
            If DR_Sucursales.HasRows Then
                Do While DR_Sucursales.Read
                    TbSucursales.Rows.Add(DR_Sucursales.GetValue(0), DR_Sucursales.GetValue(1))
                Loop
            End If
            DR_Sucursales.Close()
            cnx.Desconectar()
            'se maneja la opcion para poder mostrar lo que ya ha sido surtido
            If Not chekSurtido.Checked Then
                Surtidos = "and surtido = 0 "
            End If
            For Each DR As DataRow In TbSucursales.Rows
                Sucursales = Sucursales & ", if(sum(case when p.id_sucursal='" & DR(0) & "' then pd.cantidad else 0 end)=0,null, " & _
             "sum(case when p.id_sucursal='" & DR(0) & "' then pd.cantidad else 0 end)) as '" & DR(1) & "' "
                If ColumnasSuma.Length > 0 Then
                    cadenaSucurales = " or "
                End If
                ColumnasSuma = ColumnasSuma & cadenaSucurales & " p.id_sucursal='" & DR(0) & "' "
                If ColumnasRango.Length > 0 Then
                    cadenaSucurales = " or "
                End If
                ColumnasRango = ColumnasRango & cadenaSucurales & " p.id_sucursal='" & DR(0) & "' "
                If ColumnasSumaxTotal.Length > 0 Then
                    cadenaSucurales = " or "
                End If
                ColumnasSumaxTotal = ColumnasSumaxTotal & cadenaSucurales & " p.id_sucursal='" & DR(0) & "' "
            Next
            If ColumnasSuma.Length > 0 Then
                SumaTotales = ", sum(case when " & ColumnasSuma & " then pd.cantidad else 0 end) as TOTALL "
                ColumnasSuma = ", sum(case when " & ColumnasSuma & " then pd.cantidad else 0 end) as TOTAL "
            End If
            If ColumnasRango.Length > 0 Then
                SumaRangoo = ", case when " & ColumnasRango & " then pd.rango else 0 end as RANGOO "
                ColumnasRango = ", case when " & ColumnasRango & " then pd.rango else 0 end as RANGO "
            End If
            If ColumnasSumaxTotal.Length > 0 Then
                SumaxRangoo = ", sum(case when " & ColumnasSumaxTotal & " then pd.total else 0 end) as TOTALXRANGOO "
                ColumnasSumaxTotal = ", sum(case when " & ColumnasSumaxTotal & " then pd.total else 0 end) as TOTALXRANGO "
            End If
            ' Same cutoff and special-order rule as ConsultaPedidoOptimizado.
            sqlTotalAnt = cnx.DevolverCAMPO(Me.Name, "Select valor from configuracionesauditoria where configuracion like '%HORA PEDIDO%';")
            If (Date.Now.ToString("HH:mm:ss") < sqlTotalAnt) Then
                especial = "and p.especial = 0 "
                If cmbSurtir.Visible Then
                    If cmbSurtir.SelectedIndex = 0 Then
                        especial = ""
                    End If
                End If
            End If
            If chkExtra.Checked = False Then 'no debe de incluir extras
                Extra = "p.extra=0 AND"
            Else
                selectObtenerExtras = "SELECT id_pedidosucursal, id_sucursal, supervisor, IDUNICO FROM (" & vbCrLf &
                    "SELECT id_pedidosucursal, id_sucursal, supervisor, IDUNICO" & vbCrLf &
                    "FROM pedidosucursal p" & vbCrLf &
                    "WHERE extra = 1 AND p.enviado = 1 AND DATE(p.fechaalta) = '" & FechaDMY & "' AND p.status = 1 " & especial & Surtidos &
                    "UNION ALL"
                selectObtenerPedidos = ")) T);"
            End If
            ' The order headers always come from the simple form; Hoy stays empty, so
            ' TablaSucursales has no HAVING clause either.
            Dim selectObtenerRegistrosAyer = "CREATE TEMPORARY TABLE TablaPedidoSucursal AS (" & vbCrLf &
                "SELECT id_pedidosucursal, id_sucursal, supervisor, IDUNICO" & vbCrLf &
                "FROM pedidosucursal p" & vbCrLf &
                "WHERE " & Extra & " p.enviado = 1 AND DATE(p.fechaalta) = '" & FechaDMY & "' AND p.status = 1 " & especial & Surtidos & ");"

            ' Looks for a type-20 inventory movement of the provider branch on the selected date,
            ' then one day and two days before. The first date that has one becomes
            ' FechaUltimoInventario.
            Dim OBTENERINVENTARIOMOVIMIENTODIAACTUAL As String = cnx.DevolverCAMPO(Me.Name, "SELECT ID_INVENTARIOMOVIMIENTO FROM inventariomovimiento WHERE ID_TIPOMOVIMIENTOINVENTARIO = 20 AND ID_SUCURSAL = " & ComboConcentrado.SelectedValue & " AND DATE(FECHAALTA) = '" & FechaDMY & "';")

            Dim OBTENERINVENTARIOMOVIMIENTODIAANTERIOR As String = cnx.DevolverCAMPO(Me.Name, "SELECT ID_INVENTARIOMOVIMIENTO FROM inventariomovimiento WHERE ID_TIPOMOVIMIENTOINVENTARIO = 20 AND ID_SUCURSAL = " & ComboConcentrado.SelectedValue & " AND DATE(FECHAALTA) = DATE_ADD('" & FechaDMY & "',INTERVAL -1 DAY);")
            Dim OBTENERINVENTARIOMOVIMIENTODIAANTERIOR_2_ As String = cnx.DevolverCAMPO(Me.Name, "SELECT ID_INVENTARIOMOVIMIENTO FROM inventariomovimiento WHERE ID_TIPOMOVIMIENTOINVENTARIO = 20 AND ID_SUCURSAL = " & ComboConcentrado.SelectedValue & " AND DATE(FECHAALTA) = DATE_ADD('" & FechaDMY & "',INTERVAL -2 DAY);")
            Dim FechaUltimoInventario = ""
            ' Dates 1 or 2 days back are computed by the server with DATE_ADD, so the text keeps
            ' the MySQL format. If no movement exists in those three days, FechaUltimoInventario
            ' stays empty.
            If OBTENERINVENTARIOMOVIMIENTODIAACTUAL <> "" Then
                FechaUltimoInventario = FechaDMY
            Else
                If OBTENERINVENTARIOMOVIMIENTODIAANTERIOR <> "" Then
                    FechaUltimoInventario = cnx.DevolverCAMPO(Me.Name, "SELECT DATE_ADD('" & FechaDMY & "',INTERVAL -1 DAY);")
                Else
                    If OBTENERINVENTARIOMOVIMIENTODIAANTERIOR_2_ <> "" Then
                        FechaUltimoInventario = cnx.DevolverCAMPO(Me.Name, "SELECT DATE_ADD('" & FechaDMY & "',INTERVAL -2 DAY);")
                    End If
                End If
            End If
            ' Stock per article: the quantities from the movement detail of that date, plus the
            ' inventariofisico counts of the same date for articles absent from that movement. The
            ' LEFT JOIN ... IS NULL stops an article from taking both sources.
            Dim OBTENERINVENTARIO = "CREATE TEMPORARY TABLE TablaInventario AS (" & vbCrLf &
                "SELECT ID_ARTICULO, CANTIDAD FROM(SELECT IMD.ID_ARTICULO, IMD.CANTIDAD" & vbCrLf &
                "FROM inventariomovimiento I " & vbCrLf &
                "INNER JOIN inventariomovimientodetalle IMD ON I.ID_INVENTARIOMOVIMIENTO = IMD.ID_INVENTARIOMOVIMIENTO AND I.ID_SUCURSAL = IMD.ID_SUCURSAL" & vbCrLf &
                "WHERE I.ID_TIPOMOVIMIENTOINVENTARIO = 20 AND I.ID_SUCURSAL = " & ComboConcentrado.SelectedValue & " AND DATE(I.FECHAALTA) = '" & FechaUltimoInventario & "' AND I.STATUS = 1 AND IMD.STATUS = 1" & vbCrLf &
                "UNION ALL" & vbCrLf &
                "SELECT I.ID_ARTICULO, I.FISICO AS CANTIDAD" & vbCrLf &
                "FROM inventariofisico I" & vbCrLf &
                "LEFT JOIN (SELECT IMD.ID_ARTICULO, IMD.CANTIDAD" & vbCrLf &
                "                       FROM inventariomovimiento I " & vbCrLf &
                "                       INNER JOIN inventariomovimientodetalle IMD ON I.ID_INVENTARIOMOVIMIENTO = IMD.ID_INVENTARIOMOVIMIENTO AND I.ID_SUCURSAL = IMD.ID_SUCURSAL" & vbCrLf &
                "                       WHERE I.ID_TIPOMOVIMIENTOINVENTARIO = 20 AND I.ID_SUCURSAL = " & ComboConcentrado.SelectedValue & " AND DATE(I.FECHAALTA) = '" & FechaUltimoInventario & "' AND I.STATUS = 1 AND IMD.STATUS = 1) TI ON TI.ID_ARTICULO = I.ID_ARTICULO" & vbCrLf &
                "WHERE I.ID_SUCURSAL = " & ComboConcentrado.SelectedValue & " AND DATE(I.FECHAALTA) = '" & FechaUltimoInventario & "' AND TI.ID_ARTICULO IS NULL) T);"


            ' Same temporary-table sequence as ConsultaPedidoOptimizado, plus TablaInventario.
            ' TablaPedidoSucursalFinal keeps ID_ARTICULO so the final SELECT can join to stock.
            ' With TOTALXRANGO 50, stock 20 and RANGO 5, TOTAL is (50-20)/5 = 6. The INNER JOIN
            ' drops articles with no stock row, and the WHERE drops those whose stock covers the
            ' order.
            Consulta = "DROP TEMPORARY TABLE IF EXISTS `TablaArticulos`;" & vbCrLf &
                        "DROP TEMPORARY TABLE IF EXISTS `TablaPedidoSucursal`;" & vbCrLf &
                        "DROP TEMPORARY TABLE IF EXISTS `TablaSucursales`;" & vbCrLf &
                        "DROP TEMPORARY TABLE IF EXISTS `TablaPedidoSucursalFinal`;" & vbCrLf &
                        "DROP TEMPORARY TABLE IF EXISTS `TablaInventario`;" & vbCrLf &
                        vbCrLf &
                        "CREATE TEMPORARY TABLE TablaSucursales AS (" & vbCrLf &
                        "SELECT id_sucursal" + vbCrLf +
                        "FROM pedidosucursal p" + vbCrLf +
                        "WHERE " & Extra & " " & SucursalesWhere & " enviado = 1 AND DATE(fechaalta) = '" & FechaDMY & "' AND status = 1" & vbCrLf &
                        "GROUP BY id_sucursal" & vbCrLf &
                        Hoy & ");" + (vbCrLf) +
                        vbCrLf +
                        "CREATE TEMPORARY TABLE TablaArticulos AS (" & vbCrLf &
                        "SELECT a.id_articulo, ar.id_area, LPAD(ar.area, 3, '0') AS AREA, a.nombre AS ARTICULO," & vbCrLf &
                        "       CONCAT(IF(ur.unidad IS NULL, '', CONCAT(ur.unidad, ' ')), IF(art.rango IS NULL, '', CONCAT(IF(MOD(art.rango, 1) > 0, TRUNCATE(art.rango, 3), TRUNCATE(art.rango, 0)), '')), ' ', u.unidad) AS UNIDAD," & vbCrLf &
                        "       a.ID_ANAQUEL, a.ORDENCONCENTRADO" & vbCrLf &
                        "FROM articulo a" & vbCrLf &
                        "INNER JOIN linea l ON (a.id_linea = l.id_linea)" & vbCrLf &
                        "INNER JOIN area ar ON (ar.id_area = l.id_area)" & vbCrLf &
                        "INNER JOIN unidad u ON (a.id_unidad = u.id_unidad)" & vbCrLf &
                        "LEFT JOIN articulorango art ON (art.id_articulo = a.id_articulo)" & vbCrLf &
                        "LEFT JOIN unidad ur ON (ur.id_unidad = art.id_unidad)" & vbCrLf &
                        "WHERE a.status = 1 AND ar.id_sucursalproveedor = '" & ComboConcentrado.SelectedValue & "'" & idCongelado & ");" + (vbCrLf) +
                        vbCrLf +
                        "ALTER TABLE TablaArticulos ADD PRIMARY KEY (id_articulo);" + (vbCrLf) +
                        vbCrLf +
                        selectObtenerRegistrosAyer + vbCrLf +
                        vbCrLf +
                        OBTENERINVENTARIO + vbCrLf +
                        vbCrLf +
                        "CREATE TEMPORARY TABLE TablaPedidoSucursalFinal AS (" & vbCrLf &
                        "SELECT * FROM (SELECT a.AREA, a.ID_ARTICULO, a.ARTICULO, a.UNIDAD" + (vbCrLf) +
                        ColumnasSuma + vbCrLf &
                        ColumnasRango + vbCrLf &
                        ColumnasSumaxTotal + vbCrLf &
                        Sucursales + vbCrLf &
                        SumaTotales + vbCrLf &
                        SumaRangoo + vbCrLf &
                        SumaxRangoo + vbCrLf &
                        "FROM TablaPedidoSucursal p" + (vbCrLf) +
                        "inner join pedidosucursaldetalle pd on pd.id_pedidosucursal=p.id_pedidosucursal and pd.id_sucursal=p.id_sucursal and p.supervisor = pd.supervisor and p.IDUNICO = pd.IDUNICO" + (vbCrLf) +
                        "inner join TablaArticulos a on a.id_articulo=pd.id_articulo" + (vbCrLf) +
                        "inner join TablaSucursales s on s.id_sucursal = p.id_sucursal" + (vbCrLf) +
                        "where pd.status=1 AND NOT a.ID_ANAQUEL IS NULL AND pd.cantidad > 0" + (vbCrLf) +
                        "group by a.id_articulo" + (vbCrLf) +
                        "#order by a.id_area,a.ARTICULO" + (vbCrLf) +
                        "order by a.ID_ANAQUEL,a.ORDENCONCENTRADO" + (vbCrLf) +
                        ") as p where p.total > 0);" + (vbCrLf) +
                        (vbCrLf) +
                        "SELECT ARTICULO, ((T.TOTALXRANGO - TI.CANTIDAD)/RANGO) TOTAL FROM(SELECT ID_ARTICULO, ARTICULO, RANGO, TOTALXRANGO FROM TablaPedidoSucursalFinal" + (vbCrLf) +
                        "UNION ALL" + (vbCrLf) +
                        "SELECT ID_ARTICULO, ARTICULO, RANGO, TOTALXRANGO FROM (SELECT a.AREA,a.ID_ARTICULO, a.ARTICULO, a.UNIDAD" + (vbCrLf) +
                        ColumnasSuma + vbCrLf &
                        ColumnasRango + vbCrLf &
                        ColumnasSumaxTotal + vbCrLf &
                        Sucursales + vbCrLf &
                        SumaTotales + vbCrLf &
                        SumaRangoo + vbCrLf &
                        SumaxRangoo + vbCrLf &
                        "FROM TablaPedidoSucursal p" + (vbCrLf) +
                        "inner join pedidosucursaldetalle pd on pd.id_pedidosucursal=p.id_pedidosucursal and pd.id_sucursal=p.id_sucursal and p.supervisor = pd.supervisor and p.IDUNICO = pd.IDUNICO" + (vbCrLf) +
                        "inner join TablaArticulos a on a.id_articulo=pd.id_articulo" + (vbCrLf) +
                        "inner join TablaSucursales s on s.id_sucursal = p.id_sucursal" + (vbCrLf) +
                        "where pd.status=1 AND a.ID_ANAQUEL IS NULL" + (vbCrLf) +
                        "group by a.id_articulo" + (vbCrLf) +
                        "order by a.ARTICULO" + (vbCrLf) +
                        ") as p where p.total > 0) T" + (vbCrLf) +
                        "INNER JOIN TablaInventario TI ON TI.ID_ARTICULO = T.ID_ARTICULO" + (vbCrLf) +
                        "WHERE (T.TOTALXRANGO - TI.CANTIDAD) > 0;" + (vbCrLf) +
                        (vbCrLf) +
                        "DROP TEMPORARY TABLE IF EXISTS `TablaArticulos`;" + (vbCrLf) +
                        "DROP TEMPORARY TABLE IF EXISTS `TablaPedidoSucursal`;" + (vbCrLf) +
                        "DROP TEMPORARY TABLE IF EXISTS `TablaSucursales`;" + (vbCrLf) +
                        "DROP TEMPORARY TABLE IF EXISTS `TablaPedidoSucursalFinal`;" + (vbCrLf) +
                        "DROP TEMPORARY TABLE IF EXISTS `TablaInventario`;"
            ' Returns "" only after a logged MySqlException.
            consultaFinal = Consulta
            Return consultaFinal
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ConsultaPedidoOptimizadoProduccion")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Prints the production sheet from ConsultaPedidoOptimizadoProduccion on the default printer.
    ''' It returns True only when a printer name existed and printing did not throw.
    ''' </summary>
    Private Function ImprimirTicketProduccion() As Boolean
        Dim tablaTemporal As DataTable
        Dim fecha As String
        Dim Impresora As String
        Dim fechaDiaSiguiente As Date
        Try
            ' For provider 16 no production sheet is produced and False is returned without a
            ' message.
            If ComboConcentrado.SelectedValue = 16 Then
                Return False
            End If
            Impresora = ""
            tablaTemporal = cnx.DataTable(ConsultaPedidoOptimizadoProduccion())
            ' An empty result is reported to the user and returns False before any report object
            ' is created.
            If tablaTemporal.Rows.Count = 0 Then
                ShowMessage.ShowMsg("NO SE ENCONTRÓ INFORMACIÓN.", ShowMsgImage.Info)
                Return False
            End If
            Dim FrmRpt As New CRConcentradoProduccion
            'Usuario
            CType(FrmRpt.ReportDefinition.ReportObjects.Item("txtUsuario"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ModuloVariablesGlobales.Usuario 'Usuario Log
            ' The sheet is dated the day after the selected date.
            fechaDiaSiguiente = DateTimePedido.Value
            fecha = UCase(Format(fechaDiaSiguiente.AddDays(1), "dddd, dd MMMM 'del' yyyy"))
            CType(FrmRpt.ReportDefinition.ReportObjects.Item("txtFecha"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = fecha
            FrmRpt.SetDataSource(tablaTemporal)
            FormReporte.CrystalReportViewer1.ReportSource = FrmRpt
            Dim pd As New Printing.PrintDocument
            Impresora = pd.PrinterSettings.PrinterName

            ' Without a default printer the report is still built and assigned to the viewer but
            ' not printed, and False is returned.
            If Trim(Impresora).Length > 0 Then
                FrmRpt.PrintOptions.PrinterName = Impresora
                FrmRpt.PrintToPrinter(1, False, 0, 0)
            End If
            FrmRpt.Refresh()
            FrmRpt.Dispose()
            FrmRpt.Close()

            If Trim(Impresora).Length > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ImprimirTicketProduccion")
            ShowMessage.ShowMsg("Surgió un problema al imprimir." + vbNewLine + ex.Message, ShowMsgImage.Critical)
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ImprimirTicketProduccion")
            ShowMessage.ShowMsg("Surgió un problema al imprimir." + vbNewLine + ex.Message, ShowMsgImage.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' dependiendo de la fecha los surtidos de los sabados y domingos se quedan para el lunes y se comienza de cero con el pedido de lunes a viernes
    ''' </summary>
    Private Sub ConfigurarFinDeSemana()
        Try
            ' Uses today's system date, not the picked date. On Saturday or Sunday the order
            ' selector is shown and reset to its first option; on other days it is hidden, which
            ' switches ConsultaPedidoOptimizado to its weekday path.
            If DateTime.Now.DayOfWeek = DayOfWeek.Saturday Or DateTime.Now.DayOfWeek = DayOfWeek.Sunday Then
                lblSurtir.Visible = True
                cmbSurtir.Visible = True
                cmbSurtir.SelectedIndex = 0
            Else
                lblSurtir.Visible = False
                cmbSurtir.Visible = False
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ConfigurarFinDeSemana")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the provider combo with the branches that supply at least one area, and the route
    ''' combo used by sbSucursales.
    ''' </summary>
    Private Sub LlenarCombo()
        ' When Servidor is 1 every provider branch is listed; otherwise only the branch in
        ' IDSucursal is listed.
        If Servidor = 1 Then
            cnx.LlenarCombo("select s.nombre as nombre, s.id_sucursal as id_sucursal from area a inner join sucursal s on (a.id_sucursalproveedor = s.id_sucursal) group by s.id_sucursal;", ComboConcentrado, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select s.nombre as nombre, s.id_sucursal as id_sucursal from area a inner join sucursal s on (a.id_sucursalproveedor = s.id_sucursal) where s.id_sucursal=" & IDSucursal & " group by s.id_sucursal;", ComboConcentrado, "nombre", "id_sucursal")
        End If
        ' A synthetic row with ID 0 comes first. sbSucursales treats any value not greater than 0
        ' as "all routes".
        cnx.LlenarCombo("SELECT 0 AS ID, 'TODAS LAS RUTAS' AS ruta UNION ALL SELECT id_rutaConcentrado AS ID, ruta FROM rutaconcentrado WHERE STATUS = 1;", cmbRutas, "ruta", "ID")
        cmbRutas.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' muestra toda la informacion necesaria para facilitar la consulta sin tanto procesamiento, accede a la informacion del dia en curso
    ''' </summary>
    Private Sub MostrarPedidoOptimizado()
        ' Builds branch and article tables and binds the grid to the ConsultaPedidoOptimizado
        ' script's result.
        Dim Consulta As String = ""
        Dim tablaArticulos As New DataTable("ArticuloTable")
        Dim tablaSucursales As New DataTable("SucursalTable")
        Dim tablaConcentrado As New DataTable("concentrado")
        Try
            'creamos columnas de la tabla
            If Not tablaSucursales.Columns.Contains("ID_SUCURSAL") Then
                With tablaSucursales
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                    .Columns.Add("CLAVE", Type.GetType("System.String"))
                End With
            Else
                tablaSucursales.Rows.Clear()
            End If
            ' cnx.DataTable returns a new table, so the columns added above are replaced by those
            ' of the query.
            tablaSucursales = cnx.DataTable("select id_sucursal,clave from sucursal where status = 1 and venta = 1 order by orden;")
            If Not tablaArticulos.Columns.Contains("ID_ARTICULO") Then
                With tablaArticulos
                    .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                    .Columns.Add("AREA", Type.GetType("System.String"))
                    .Columns.Add("ARTICULO", Type.GetType("System.String"))
                    .Columns.Add("UNIDAD", Type.GetType("System.String"))
                End With
            Else
                tablaArticulos.Rows.Clear()
            End If
            ' Active articles of the selected provider, with area padded to 3 digits and the unit
            ' text built from the range unit, the range value and the base unit.
            tablaArticulos = cnx.DataTable("select a.id_articulo,LPAD(area,3,'0') as area, nombre as articulo, concat(if(ur.unidad is null,'',concat(ur.unidad, ' ')), " & _
                                          "if(rango is null,'',concat( if(mod(rango,1) > 0,truncate(rango,3),truncate(rango,0)), ''))," & _
                                          " ' ' , u.unidad) as unidad from articulo a  inner join linea l on (a.id_linea = l.id_linea)  inner join area ar on (ar.id_area = l.id_area)  inner join unidad u on (a.id_unidad = u.id_unidad)  left join articulorango art on (art.id_articulo = a.id_articulo)  left join unidad ur on (ur.id_unidad = art.id_unidad)  where a.status=1 and ar.id_sucursalproveedor='" & ComboConcentrado.SelectedValue & "';")
            For Each ArticulosColumn As Object In tablaArticulos.Columns
            Next
            Dim FechaDMY As String = funciones.ConvertirFechaaMysql(DateTimePedido.Text)
            For Each ArticulosRow As Object In tablaArticulos.Rows
                ConsultaPedidoOptimizada(FechaDMY, tablaSucursales, ArticulosRow(0))
            Next
            ' Binding runs the same script as MostrarPedido, without the freezing and alignment.
            DataGridConcentradoPedidos.DataSource = cnx.DataTable(ConsultaPedidoOptimizado())
        Catch sqlex As MySqlException
            cnx.Log(sqlex.Message, Me.Name, "MostrarPedido")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the branch selection grid with columns CHK, ID_SUCURSAL and SUCURSAL. Rows belonging
    ''' to the chosen route are pre-ticked. ConsultaPedidoOptimizado later reads the ticks. When
    ''' boton is True, the panel is opened and Generate is locked until btnAceptar closes it.
    ''' </summary>
    Private Sub sbSucursales(boton As Boolean)
        Try
            Dim encontro As Boolean = False
            Dim surtir As String = ""
            Dim dRows() As DataRow

            ' Route changes call this with False, so the panel state and buttons are left as they
            ' are.
            If boton Then
                PanelSucursales.Visible = True
                btnSucursales.Enabled = False
                TSGenerar.Enabled = False
            End If
            Dim dtAsign As DataTable
            ' A route selected: its active members decide the ticks. "All routes" uses every
            ' active selling branch, so every listed branch is ticked.
            If cmbRutas.SelectedValue > 0 Then
                dtAsign = cnx.DataTable("SELECT id_sucursal FROM rutaconcentradodetalle WHERE id_rutaConcentrado = " & cmbRutas.SelectedValue & " AND STATUS = 1;")
            Else
                dtAsign = cnx.DataTable("SELECT  ID_SUCURSAL, NOMBRE as SUCURSAL FROM sucursal WHERE status = 1 AND venta = 1;")
            End If
            grdSucursales.ReadOnly = False
            grdSucursales.Rows.Clear()
            ' Comma-separated list of branch ids from configuration. It is inserted into an IN
            ' clause when only frozen articles are wanted.
            surtir = cnx.DevolverCAMPO(Me.Name, "SELECT VALOR FROM configuracionesauditoria WHERE configuracion = 'SUCURSALES IZUZU';")
            Dim tabla As DataTable
            ' Ticking frozen-only with a non-empty list restricts the grid to those branches;
            ' otherwise every active selling branch is listed.
            If chkSolocongelados.Checked And surtir <> "" Then
                tabla = cnx.DataTable("SELECT  ID_SUCURSAL, NOMBRE as SUCURSAL FROM sucursal WHERE id_sucursal in (" & surtir & ") AND status = 1 AND venta = 1;")
            Else
                tabla = cnx.DataTable("SELECT  ID_SUCURSAL, NOMBRE as SUCURSAL FROM sucursal WHERE status = 1 AND venta = 1;")
            End If


            If tabla.Rows.Count > 0 Then
                For indice As Integer = 0 To tabla.Rows.Count - 1
                    ' If dtAsign has no rows, encontro keeps its reset value False and every
                    ' branch is added unticked.
                    If dtAsign.Rows.Count > 0 Then
                        dRows = dtAsign.Select("id_sucursal = " & tabla.Rows(indice)("ID_SUCURSAL"))
                        If dRows.Length > 0 Then
                            encontro = True
                        Else
                            encontro = False
                        End If
                    End If
                    If encontro Then
                        grdSucursales.Rows.Add(1, tabla.Rows(indice)("ID_SUCURSAL"), tabla.Rows(indice)("SUCURSAL"))
                    Else
                        grdSucursales.Rows.Add(0, tabla.Rows(indice)("ID_SUCURSAL"), tabla.Rows(indice)("SUCURSAL"))
                    End If
                    ' Reset for each row, so a match never carries over to the next branch.
                    encontro = False
                Next
            End If
            ' Only the CHK column stays editable.
            grdSucursales.Columns("ID_SUCURSAL").ReadOnly = True
            grdSucursales.Columns("SUCURSAL").ReadOnly = True
            funciones.AlternarColoresGrid(grdSucursales)
        Catch ex As Exception
            cnx.Log(ex.ToString(), Me.Name, "sbSucursales")
        End Try

    End Sub

#End Region

#Region "Controles"
    ''' <summary>
    ''' Runs once the form is visible. ConfigurarFinDeSemana must run before the hour check below,
    ''' which overrides the index it sets.
    ''' </summary>
    Private Sub FormConcentradoPedido_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Sets the selector's visibility for today; the index it chooses is replaced a few lines
        ' below.
        ConfigurarFinDeSemana()
        LlenarCombo()
        DataGridConcentradoPedidos.DataSource = Nothing
        PanelSucursales.Visible = False
        btnSucursales.Enabled = True
        TSGenerar.Enabled = True
        funciones.AlternarColoresGrid(grdSucursales)
        ' Frozen-only filtering is enabled at start only for provider 17; the same rule is applied
        ' again when the provider changes.
        If ComboConcentrado.SelectedValue = 17 Then
            chkSolocongelados.Enabled = True
        End If
        ' The string "12" is converted to a number for the comparison. Before noon the second
        ' option (MIN, earliest order) is selected, otherwise the third (MAX, latest).
        If Date.Now.Hour < "12" Then
            cmbSurtir.SelectedIndex = 1
        Else
            cmbSurtir.SelectedIndex = 2
        End If

    End Sub

    ''' <summary>
    ''' Printing is attempted only when the grid holds a generated concentrate.
    ''' </summary>
    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        ' IMPRIMIR CONCENTRADO DE PEDIDOS

        If DataGridConcentradoPedidos.RowCount > 0 Then
            ' The success message is shown only when a default printer existed and printing did
            ' not throw; failures show their own message inside ImprimirTicket.
            If ImprimirTicket() Then
                ShowMessage.ShowMsg("IMPRESION EXITOSA", ShowMsgImage.Info)
            End If
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exports the visible grid, with the progress bar and percentage label showing the export's
    ''' progress.
    ''' </summary>
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If DataGridConcentradoPedidos.Rows.Count > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridConcentradoPedidos, lblPorcentaje, "", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Clears the grid so a concentrate for the previous provider cannot be printed or exported
    ''' under the new selection.
    ''' </summary>
    Private Sub ComboConcentrado_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboConcentrado.SelectionChangeCommitted
        funciones.limpiarGrid(DataGridConcentradoPedidos)
        ' Provider 16 forces frozen-only off and disabled, and 17 re-enables it. Any other
        ' provider leaves the checkbox as it was.
        If ComboConcentrado.SelectedValue = 16 Then
            chkSolocongelados.Checked = False
            chkSolocongelados.Enabled = False
        ElseIf ComboConcentrado.SelectedValue = 17 Then
            chkSolocongelados.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A new date invalidates the displayed concentrate, so it is cleared.
    ''' </summary>
    Private Sub DateTimePedido_CloseUp(sender As Object, e As EventArgs) Handles DateTimePedido.CloseUp
        funciones.limpiarGrid(DataGridConcentradoPedidos)
    End Sub

    ''' <summary>
    ''' Checks that pending orders exist, then shows the wait splash and loads the concentrate
    ''' through MostrarPedido.
    ''' </summary>
    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Dim extra As String = ""
        Dim status As Boolean
        Dim sqlTotalAnt As String
        Try
            ' Orders flagged extra are ignored by the existence check unless chkExtra is ticked.
            If Not chkExtra.Checked Then extra = "AND extra = 0"

            sqlTotalAnt = cnx.DevolverCAMPO(Me.Name, "Select valor from configuracionesauditoria where configuracion like '%HORA PEDIDO%'")
            ' The same cutoff rule as the queries: at or after the configured time special orders
            ' count, before it only orders with especial = 0 count.
            If (Date.Now.ToString("HH:mm:ss") >= sqlTotalAnt) Then
                If Not chekSurtido.Checked Then
                    status = cnx.devolverRegistro(Me.Name, "select id_pedidosucursal from pedidosucursal where id_sucursalpedido='" & ComboConcentrado.SelectedValue & "' " & _
                                                  "and surtido=0 and " & _
                                                  "date(fechaalta)='" & funciones.ConvertirFechaaMysql(DateTimePedido.Value) & "' " & _
                                                 "and status=1 " & extra & " and id_sucursal in (select id_sucursal from sucursal where venta=1 and status=1)")
                    If Not status Then
                        ShowMessage.ShowMsg("No hay pedidos de sucursal pendientes de surtir", ShowMsgImage.Info)
                        funciones.limpiarGrid(DataGridConcentradoPedidos)
                        Return
                    End If
                End If
            Else
                ' The check runs only when supplied orders are hidden. With chekSurtido ticked the
                ' concentrate is always generated, even if it comes back empty.
                If Not chekSurtido.Checked Then
                    status = cnx.devolverRegistro(Me.Name, "select id_pedidosucursal from pedidosucursal where id_sucursalpedido='" & ComboConcentrado.SelectedValue & "' " & _
                                                   "and surtido=0 and " & _
                                                   "date(fechaalta)='" & funciones.ConvertirFechaaMysql(DateTimePedido.Value) & "' " & _
                                                   "and status=1 " & extra & "  and especial = 0 " &
                                                   "and id_sucursal in (select id_sucursal from sucursal where venta=1 and status=1)")
                    If Not status Then
                        ShowMessage.ShowMsg("No hay pedidos de sucursal pendientes de surtir", ShowMsgImage.Info)
                        funciones.limpiarGrid(DataGridConcentradoPedidos)
                        Return
                    End If
                End If
            End If

            funciones.limpiarGrid(DataGridConcentradoPedidos)
            ' The global formulario is set to this form before the background wait worker starts.
            formulario = Me

            ' The form is disabled while MostrarPedido runs on the UI thread. RunWorkerAsync
            ' throws if the worker is still busy, and the general Catch handles that.
            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()

            ' False comes only from a MySQL error inside MostrarPedido. An empty result returns
            ' True and has already shown its own alert.
            If Not MostrarPedido() Then
                TSGenerar.Enabled = True
                ShowMessage.ShowMsg("Surgió un problema al cargar el concentrado." + vbNewLine + "Intentelo de nuevo por favor", ShowMsgImage.Critical)
                funciones.quitarSplashEspera()
                Return
            End If
            DataGridConcentradoPedidos.Focus()
            funciones.quitarSplashEspera()
            TSGenerar.Enabled = True
        Catch ex As Exception
            ' Any other exception, including one from RunWorkerAsync, is logged. The form and
            ' button are re-enabled and the splash removed.
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
            funciones.quitarSplashEspera()
            Me.Enabled = True
            TSGenerar.Enabled = True
            ShowMessage.ShowMsg("Surgió un problema al cargar el concentrado." + vbNewLine + "Intentelo de nuevo por favor", ShowMsgImage.Critical)
        Finally
            cnx.FlushMemory()
        End Try
    End Sub

    Private Sub FormConcentradoPedido_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' F1 acts as a shortcut for Generate, but only while the button is enabled, so the panel
        ' lock from sbSucursales also blocks the key.
        If e.KeyCode = Keys.F1 Then
            If TSGenerar.Enabled Then
                TSGenerar_Click(sender, e)
                Return
            End If
        End If

        If e.KeyCode = Keys.F1 AndAlso TSGenerar.Enabled Then
            TSGenerar_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Opens the branch panel and locks Generate until Accept is pressed.
    ''' </summary>
    Private Sub btnSucursales_Click(sender As Object, e As EventArgs) Handles btnSucursales.Click
        sbSucursales(True)
    End Sub

    Private Sub cmbRutas_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbRutas.SelectionChangeCommitted
        sbSucursales(False)
    End Sub

    ''' <summary>
    ''' Closes the panel and unlocks the toolbar. The ticks stay in grdSucursales for the next
    ''' generation.
    ''' </summary>
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        PanelSucursales.Visible = False
        btnSucursales.Enabled = True
        TSGenerar.Enabled = True
    End Sub

    ''' <summary>
    ''' Ticks or unticks every branch row at once; ConsultaPedidoOptimizado reads only the ticked
    ''' ones.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        If chkTodos.Checked Then
            For indice As Integer = 0 To grdSucursales.RowCount - 1
                grdSucursales.Rows(indice).Cells("CHK").Value = True
            Next
        Else
            For indice As Integer = 0 To grdSucursales.RowCount - 1
                grdSucursales.Rows(indice).Cells("CHK").Value = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Unlike TSImprimir, this does not require a concentrate on screen; ImprimirTicketProduccion
    ''' runs its own query.
    ''' </summary>
    Private Sub TSProduccion_Click(sender As Object, e As EventArgs) Handles TSProduccion.Click
        If ImprimirTicketProduccion() Then
            ShowMessage.ShowMsg("IMPRESION EXITOSA", ShowMsgImage.Info)
        End If
    End Sub

#End Region

End Class
