''' <summary>
''' Builds a crosstab of ordered article quantities for one supplying branch and one order date,
''' with one column per selling branch plus a TOTAL, and shows it in a grid, exports it to Excel or
''' prints it through a Crystal report. The Shown handler fills the branch combo. The Generar button
''' runs MostrarPedido, which binds the SQL text produced by ConsultaPedido, while ImprimirTicket
''' runs that same query again into a typed dataset for the report. Changing the branch or closing
''' the date picker clears the grid, so results for an earlier selection are never left on screen.
''' </summary>
Public Class FormConcentradoExtras
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim Parametros As New CrystalDecisions.Shared.ParameterFields
    Private Sub FormConcentradoExtras_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        LlenarCombo()
        chekSurtido.Checked = False
    End Sub
    Private Sub LlenarCombo()
        ' When Servidor equals 1, the combo lists every branch that some area names as its
        ' supplier. Otherwise it lists only the branch IDSucursal, and only if it supplies an
        ' area.
        If Servidor = 1 Then
            cnx.LlenarCombo("select s.nombre as nombre, s.id_sucursal as id_sucursal from area a inner join sucursal s on (a.id_sucursalproveedor = s.id_sucursal) group by s.id_sucursal;", ComboConcentrado, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select s.nombre as nombre, s.id_sucursal as id_sucursal from area a inner join sucursal s on (a.id_sucursalproveedor = s.id_sucursal) where s.id_sucursal=" & IDSucursal & " group by s.id_sucursal;", ComboConcentrado, "nombre", "id_sucursal")
        End If
    End Sub
    Private Sub MostrarPedido()
        Try
            DataGridConcentradoPedidos.DataSource = cnx.DataTable(ConsultaPedido)
            With DataGridConcentradoPedidos
                ' Columns 0 to 2 are AREA, ARTICULO and UNIDAD, frozen so they stay visible while
                ' scrolling across the per-branch columns. The row check avoids indexing columns
                ' of an empty result.
                If .RowCount > 0 Then
                    .Columns(0).Frozen = True
                    .Columns(1).Frozen = True
                    .Columns(1).MinimumWidth = 250
                    .Columns(2).Frozen = True
                End If
            End With
            funciones.AlternarColoresGrid(DataGridConcentradoPedidos)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarPedido")
        End Try
    End Sub
    Private Function ConsultaPedido() As String
        Dim TablaSucursalDestino As DataTable = New DataTable("SucursalTable")
        Dim Consulta As String = ""
        Dim ConsultaTotales As String = ""
        Dim ConsultaSucursal As String = ""
        Dim ConsultaFinal As String = ""
        Dim sucursal As String = ""
        Dim concatenar As String = ""
        Dim ConsultaTotal As String = ""
        Dim fecha_alta As String = ""
        Dim ConsultaFecha As String = ""
        Dim myReader As MySql.Data.MySqlClient.MySqlDataReader
        Try

            ' Unless the checkbox is ticked, rows with p.surtido other than 0 are left out.
            ' rbExtras selects extra=1, rbPrevio selects extra=2, and with neither selected both
            ' values are included.
            If chekSurtido.Checked = False Then
                ConsultaFecha += " and p.surtido=0 "
            End If
            If rbExtras.Checked = True Then
                ConsultaFecha += " and p.extra=1 "
            ElseIf rbPrevio.Checked = True Then
                ConsultaFecha += " and p.extra= 2 "
            Else
                ConsultaFecha += " and p.extra in (1,2) "
            End If


            ' Converted to the text format compared against date(p.fechaalta) below.
            fecha_alta = funciones.ConvertirFechaaMysql(DateTimePedido.Text)

            With TablaSucursalDestino
                If Not .Columns.Contains("ID_SUCURSAL") Then
                    .Columns.Add("ID_SUCURSAL", System.Type.GetType("System.String"))
                    .Columns.Add("CLAVE", System.Type.GetType("System.String"))
                Else
                    .Rows.Clear()
                End If

            End With

            ' The order by orden decides the left-to-right order of the branch columns in the
            ' result.
            myReader = cnx.consulta("select id_sucursal,clave from sucursal where status = 1 and venta = 1 order by orden;")
            If myReader.HasRows Then
                Do While myReader.Read
                    TablaSucursalDestino.Rows.Add(New Object() {myReader.GetValue(0), myReader.GetValue(1)})
                Loop
            End If
            ' The reader is closed and the connection released before the main query is run.
            myReader.Close()
            cnx.Desconectar()

            For Each row As DataRow In TablaSucursalDestino.Rows
                ' For branch rows (5,'CEN') and (7,'NTE') this appends a column CEN and a column
                ' NTE, each summing pd.cantidad for its branch, with a zero sum turned into null
                ' so the cell shows blank. ConsultaSucursal becomes "p.id_sucursal='5'  or
                ' p.id_sucursal='7'".
                Consulta += ", if(sum(case when p.id_sucursal='" & row(0) & "' then pd.cantidad else 0 end)=0,null, " & "sum(case when p.id_sucursal='" & row(0) & "' then pd.cantidad else 0 end)) as '" & row(1) & "' "
                If ConsultaSucursal.Length > 0 Then
                    concatenar = " or "
                End If
                ConsultaSucursal += concatenar & " p.id_sucursal='" & row(0) & "' "
            Next
            If ConsultaSucursal.Length > 0 Then
                ' TOTAL counts only quantities from the active selling branches loaded above, not
                ' from every branch that placed orders.
                ConsultaTotal = ", sum(case when " & ConsultaSucursal & " then pd.cantidad else 0 end) as TOTAL "
            End If
            ' For example, ur.unidad CAJA, rango 12 and u.unidad KG gives UNIDAD "CAJA 12 KG". A
            ' fractional rango keeps three decimals, and without a range the text is " KG". The
            ' outer select drops articles whose TOTAL is not above 0.
            ConsultaTotales = "select * from (select LPAD(area,3,'0') as AREA, nombre as ARTICULO, " & _
                                "concat(if(ur.unidad is null,'',concat(ur.unidad, ' ')), " & _
                                " if(art.rango is null,'',concat( if(mod(art.rango,1) > 0,truncate(art.rango,3),truncate(art.rango,0)), '')), ' ' , u.unidad) as UNIDAD " & Consulta & ConsultaTotal & "from " & _
                                 "pedidosucursal p " & _
                                "inner join pedidosucursaldetalle pd on pd.id_pedidosucursal=p.id_pedidosucursal and pd.id_pedidosucursalsucursal=p.id_sucursal " & _
                                "inner join articulo a  on a.id_articulo=pd.id_articulo " & _
                                "inner join linea l on (a.id_linea = l.id_linea)  " & _
                                "inner join area ar on (ar.id_area = l.id_area)  " & _
                                "inner join unidad u on (a.id_unidad = u.id_unidad)  " & _
                                "left join articulorango art on (art.id_articulo = a.id_articulo) " & _
                                "left join unidad ur on (ur.id_unidad = art.id_unidad)  " & _
                                "where a.status=1 and ar.id_sucursalproveedor= '" & ComboConcentrado.SelectedValue & "' " & _
                                "and p.enviado=1 " & _
                                "and date(p.fechaalta) = '" & fecha_alta & "' and pd.status=1 and p.status=1 " & ConsultaFecha & " " & _
                                "group by a.id_articulo " & _
                                "order by ar.id_area,a.nombre) as p where p.total > 0; "
            ConsultaFinal = ConsultaTotales

        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' On a MySQL error the caller receives an empty query string.
            cnx.Log(ex.Message, Me.Name, "ConsultaPedido")
            ConsultaFinal = ""
        End Try
        Return ConsultaFinal
    End Function

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        funciones.GuardarExcel(ProgressBarAreas, DataGridConcentradoPedidos, lblPorcentaje, "", True, True)
    End Sub

    Private Sub ComboConcentrado_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboConcentrado.SelectionChangeCommitted
        ' Clearing the grid forces a new Generar, so stale rows for the previous branch are not
        ' exported or read.
        DataGridConcentradoPedidos.DataSource = Nothing
    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        ImprimirTicket()
    End Sub
    Private Sub ImprimirTicket()
        Dim DSConcentradoPedido As New DataSetConcentradoPedido
        Dim Sucursal As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim FechaAlta As New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The report re-executes the query instead of reading the grid. The table name must match
        ' the one the report's typed dataset expects.
        cnx.DataAdapter(ConsultaPedido).Fill(DSConcentradoPedido, "PEDIDOCONCENTRADO")
        Dim Reporte As New CrystalReportConcentradoPedidos
        Reporte.Refresh()
        ' The report receives the branch's display name and the converted date as its SUCURSAL and
        ' FECHAALTA parameters.
        Sucursal.Value = ComboConcentrado.Text
        FechaAlta.Value = funciones.ConvertirFechaaMysql(DateTimePedido.Text)
        Reporte.SetDataSource(DSConcentradoPedido)
        Reporte.SetParameterValue("SUCURSAL", Sucursal)
        Reporte.SetParameterValue("FECHAALTA", FechaAlta)
        FormReporte.CrystalReportViewer1.ReportSource = Reporte
        ' Shown modally, so the dialog must be closed before the form responds again.
        FormReporte.ShowDialog()
    End Sub

    Private Sub DateTimePedido_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePedido.CloseUp
        ' Same reason as on branch change: the grid is emptied until results are regenerated for
        ' the new date.
        DataGridConcentradoPedidos.DataSource = Nothing
    End Sub

    Private Sub TSGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGenerar.Click
        MostrarPedido()
    End Sub
End Class
