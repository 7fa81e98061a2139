' Builds a call-center sales report for a chosen date range and an optional call-center user,
' filling one grid with up to three stacked sections: per-sale detail rows, a summary per sales
' medium and a summary per sending branch. The generate button or F1 runs consultaPendientes. It
' first checks that at least one matching sale exists and stops with a message if none does. It
' then runs each query through cnx, writes the results into the grid, and closes the reader and
' connection before the next query. Changing either date or closing the user dropdown clears the
' grid, and Excel export works from whatever the grid currently holds.
Imports MySql.Data.MySqlClient

Public Class FormReporteVentasAC
    ''' <summary>
    ''' Shared helper for every query on this form; each reader it returns is closed and followed by
    ''' Desconectar before the next query is issued.
    ''' </summary>
    Private cnx As ClassConexion = New ClassConexion()
    Private funciones As ClassFunciones = New ClassFunciones
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Sections are appended in a fixed order (detail, medium summary, branch summary), each
    ''' separated by a blank row and a bold header row. Running totals are reset between sections so
    ''' each footer covers only its own rows.
    ''' </summary>
    Private Sub consultaPendientes()

        Dim data As MySqlDataReader
        Dim data2 As MySqlDataReader
        Dim data3 As MySqlDataReader
        Dim acumtotal As Double = 0
        Dim sumatotalVentas As Double = 0
        Dim filtro As String = ""
        Try

            gridPendientes.Rows.Clear()

            ' Both ends are compared against date(rv.fechaalta) with BETWEEN, so the range is
            ' inclusive. Picking day 1 through day 3 includes a sale stamped late on day 3.
            Dim dateI As String = funciones.ConvertirFechaaMysql(date1.Value)
            Dim dateF As String = funciones.ConvertirFechaaMysql(date2.Value)

            ' This is a LIMIT 1 existence check; when devolverRegistro returns False the method
            ' exits before any section is written, leaving the grid empty.
            If cnx.devolverRegistro(Name, "select rv.fechaalta as FECHA,tm.medio as MEDIO, (SELECT group_concat(TRUNCATE(vd.CANTIDAD,0),' ',A.NOMBRE) FROM ventatmpdetalle vd INNER JOIN ARTICULO A ON (A.ID_ARTICULO=vd.ID_ARTICULO)  WHERE vd.ID_VENTA=vtp.ID_VENTA AND vd.ID_VENTASUCURSAL=vtp.ID_SUCURSAL GROUP BY vd.ID_VENTA) AS consumo, ifnull(vtp.pagototal,0) as TOTAL, vtp.id_tabla as FOLIO,if(recibido=1,u.nombre,null) as CONFIRMA, s.nombre as SUCURSAL, concat(u2.nombre,' ',u2.apellido) as CALLCENTER from relacionventas rv inner join tipomedio tm on (tm.id_tipomedio=rv.id_tipomedio) inner join ventatmp vtp on (vtp.id_venta=rv.id_venta and vtp.id_sucursal=rv.id_ventasucursal) inner join usuario u on (u.id_usuario=vtp.id_usuario and u.id_sucursal=vtp.id_usuariosucursal) left join venta v on (v.id_venta=vtp.id_tabla and v.id_sucursal=vtp.id_tablasucursal and vtp.tabla='VENTA') inner join sucursal s on (s.id_sucursal=vtp.id_sucursalenvia) inner join usuario u2 on (u2.id_usuario=rv.id_usuario and u2.id_sucursal= rv.id_usuariosucursal) where date(rv.fechaalta) between '" & dateI & "' and '" & dateF & "' and rv.status=1 " & filtro & " limit 1;") = False Then
                ShowMessage.ShowMsg("No hay registro de ventas de las fechas seleccionadas", ShowMsgImage.Alert)
                Exit Sub
            End If


            'cmbUsuario
            If cmbUsuario.SelectedValue <> "0" Then
                ' The key has the same id_usuario-id_sucursal form the combo values use, so user 7
                ' at branch 2 gives '7-2'. It is escaped before being spliced into SQL. The
                ' trailing space keeps the text appended after it separated, because this string
                ' is added to the WHERE clause of every following query.
                filtro = "and concat(rv.id_usuario,'-',rv.id_usuariosucursal)='" & MySqlHelper.EscapeString(CStr(cmbUsuario.SelectedValue & "")) & "' "
            Else
                filtro = ""
            End If
            'checkmostrar detalles
            If CheckMostrarDetalles.Checked = True Then
                ' The consumo subquery joins each line's truncated quantity and article name,
                ' giving text such as "2 A,1 B". CONFIRMA is filled only when recibido=1. The
                ' inner joins drop any sale that lacks a medium, user, sending branch or
                ' call-center user.
                data = cnx.consulta("select rv.fechaalta as FECHA,tm.medio as MEDIO, (SELECT group_concat(TRUNCATE(vd.CANTIDAD,0),' ',A.NOMBRE) FROM ventatmpdetalle vd INNER JOIN ARTICULO A ON (A.ID_ARTICULO=vd.ID_ARTICULO)  WHERE vd.ID_VENTA=vtp.ID_VENTA AND vd.ID_VENTASUCURSAL=vtp.ID_SUCURSAL GROUP BY vd.ID_VENTA) AS consumo, /*if(vtp.tabla is null or vtp.tabla='VENTATMP' or vtp.tabla='',ifnull(vtp.pagototal,0),ifnull(v.pagototal,0))*/ ifnull(vtp.pagototal,0) as TOTAL, vtp.id_tabla as FOLIO,if(recibido=1,u.nombre,null) as CONFIRMA, s.nombre as SUCURSAL, concat(u2.nombre,' ',u2.apellido) as CALLCENTER from relacionventas rv inner join tipomedio tm on (tm.id_tipomedio=rv.id_tipomedio) inner join ventatmp vtp on (vtp.id_venta=rv.id_venta and vtp.id_sucursal=rv.id_ventasucursal) inner join usuario u on (u.id_usuario=vtp.id_usuario and u.id_sucursal=vtp.id_usuariosucursal) left join venta v on (v.id_venta=vtp.id_tabla and v.id_sucursal=vtp.id_tablasucursal and vtp.tabla='VENTA') inner join sucursal s on (s.id_sucursal=vtp.id_sucursalenvia) inner join usuario u2 on (u2.id_usuario=rv.id_usuario and u2.id_sucursal= rv.id_usuariosucursal) where date(rv.fechaalta) between '" & dateI & "' and '" & dateF & "' and rv.status=1 " & filtro & ";")

                If data.HasRows Then
                    Do While data.Read
                        ' The grid shows TOTAL before consumo, so reader index 3 is placed ahead
                        ' of index 2.
                        gridPendientes.Rows.Add(data.GetValue(0), data.GetValue(1), data.GetValue(3), data.GetValue(2), data.GetValue(4), data.GetValue(5), data.GetValue(6), data.GetValue(7))
                        acumtotal = acumtotal + CDbl(data.GetValue(3))
                    Loop
                End If
                data.Close()
                ' The connection is closed here because the next consulta call reuses cnx.
                cnx.Desconectar()
            End If
            'TOTALES
            data2 = cnx.consulta("select t.medio, ifnull((select /*sum(if(vtp.tabla is null or vtp.tabla='VENTATMP' or vtp.tabla='',ifnull(vtp.pagototal,0),ifnull(v.pagototal,0)))*/  sum(ifnull(vtp.pagototal,0)) as TOTAL from relacionventas rv  inner join ventatmp vtp on (vtp.id_venta=rv.id_venta and vtp.id_sucursal=rv.id_ventasucursal) left join venta v on (v.id_venta=vtp.id_tabla and v.id_sucursal=vtp.id_tablasucursal and vtp.tabla='VENTA') where date(rv.fechaalta) between '" & dateI & "' and '" & dateF & "' and rv.status=1 and rv.id_tipomedio=t.id_tipomedio " & filtro & "),0) as total, ifnull((select count(*) as TOTAL from relacionventas rv inner join ventatmp vtp on (vtp.id_venta=rv.id_venta and vtp.id_sucursal=rv.id_ventasucursal) left join venta v on (v.id_venta=vtp.id_tabla and v.id_sucursal=vtp.id_tablasucursal and vtp.tabla='VENTA') where date(rv.fechaalta) between '" & dateI & "' and '" & dateF & "' and rv.status=1 and rv.id_tipomedio=t.id_tipomedio " & filtro & "),0) as totalVenta from tipomedio t where t.status=1 ;")

            acumtotal = 0
            If data2.HasRows Then
                ' A blank separator row comes first. The header row is then located as the last
                ' row so it can be made bold.
                gridPendientes.Rows.Add()
                gridPendientes.Rows.Add("MEDIO DE VENTA", "NUM. VENTAS", "TOTAL $ VENTAS", Nothing, Nothing, Nothing, Nothing)
                gridPendientes.Rows(gridPendientes.Rows.Count - 1).DefaultCellStyle.Font = New Font(gridPendientes.DefaultCellStyle.Font, FontStyle.Bold)
                Do While data2.Read
                    ' The reader returns medio, total and count, but the grid shows count before
                    ' total. For example, media with 3 sales totalling 150 and 2 sales totalling
                    ' 80 give a footer of 5 and 230.
                    gridPendientes.Rows.Add(data2.GetValue(0), data2.GetValue(2), data2.GetValue(1), Nothing, Nothing, Nothing, Nothing)
                    sumatotalVentas = sumatotalVentas + data2.GetValue(2)
                    acumtotal = acumtotal + CDbl(data2.GetValue(1))
                Loop
                gridPendientes.Rows.Add("TOTAL DE LA VENTA:", sumatotalVentas, acumtotal, Nothing, Nothing, Nothing, Nothing)
            End If
            data2.Close()
            cnx.Desconectar()

            ' Groups sales by the sending branch (id_sucursalenvia), listing only branches flagged
            ' venta=1 and status=1.
            data3 = cnx.consulta("select s.nombre, ifnull((select count(*) from relacionventas rv inner join ventatmp vt on (vt.id_venta=rv.id_venta and vt.id_sucursal=rv.id_ventasucursal) where date(rv.fechaalta) between '" & dateI & "' and '" & dateF & "' and rv.status=1 and vt.id_sucursalenvia=s.id_sucursal " & filtro & "),0) as numVentas, ifnull((select sum(vt.pagototal) from relacionventas rv inner join ventatmp vt on (vt.id_venta=rv.id_venta and vt.id_sucursal=rv.id_ventasucursal) where date(rv.fechaalta) between '" & dateI & "' and '" & dateF & "' and rv.status=1 and vt.id_sucursalenvia=s.id_sucursal " & filtro & "),0) as dineroVentas  from sucursal s where s.venta=1 and s.status=1;")

            acumtotal = 0
            sumatotalVentas = 0
            If data3.HasRows Then
                gridPendientes.Rows.Add()
                gridPendientes.Rows.Add("SUCURSAL", "NUM. VENTAS", "TOTAL $ VENTAS", Nothing, Nothing, Nothing, Nothing)
                gridPendientes.Rows(gridPendientes.Rows.Count - 1).DefaultCellStyle.Font = New Font(gridPendientes.DefaultCellStyle.Font, FontStyle.Bold)
                Do While data3.Read
                    If data3.GetValue(1) IsNot DBNull.Value Then
                        ' Branches with no sales in the range are left out of both the rows and
                        ' the TOTALES footer.
                        If data3.GetValue(1) > 0 Then
                            gridPendientes.Rows.Add(data3.GetValue(0), data3.GetValue(1), data3.GetValue(2), Nothing, Nothing, Nothing, Nothing)
                            sumatotalVentas = sumatotalVentas + data3.GetValue(1)
                            acumtotal = acumtotal + CDbl(data3.GetValue(2))

                        End If
                    End If
                Loop
                gridPendientes.Rows.Add("TOTALES:", sumatotalVentas, acumtotal, Nothing, Nothing, Nothing, Nothing)
            End If

            data3.Close()
            cnx.Desconectar()

            ' Styling is applied only when rows exist. Auto-sizing rows and columns with wrapping
            ' lets long consumo lists display in full.
            With gridPendientes
                If .RowCount > 0 Then
                    .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With


            gridPendientes.Focus()
        Catch ex As Exception
            ' Errors are logged, the partial report is cleared from the grid and the user is told.
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "consultaPendientes()")
            gridPendientes.Rows.Clear()
            ShowMessage.ShowMsg("Ocurrió un error al generar el reporte", ShowMsgImage.Alert)
        End Try
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' An empty grid is not exported. GuardarExcel receives the progress bar and label to
        ' report its progress.
        If gridPendientes.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, gridPendientes, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub FormReporteVentasAC_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        gridPendientes.Rows.Clear()
        ' Both pickers are capped at the date part of fechaHora, so a future date cannot be
        ' chosen.
        date1.MaxDate = fechaHora.Date
        date2.MaxDate = fechaHora.Date
        date1.Focus()
        CheckMostrarDetalles.Checked = True
        ' The first combo entry, "0", means all users; the remaining entries are active
        ' call-center users keyed as id_usuario-id_sucursal, which is the format
        ' consultaPendientes filters on.
        cnx.LlenarCombo("select 0 as id_usuario,'MOSTRAR TODOS LOS USUARIOS' as nombre union select concat(id_usuario,'-',id_sucursal) as id_usuario, nombre from usuario where id_tipousuario = (select id_tipousuario  from tipousuario where tipo='CALLCENTER' and status=1) and status=1;", cmbUsuario, "nombre", "id_usuario")
        cmbUsuario.SelectedValue = "0"
    End Sub

    Private Sub FormReporteVentasAC_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape and F1 reuse the close and generate click handlers.
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir_Click(sender, e)
            Case Keys.F1
                TSGenerar_Click(sender, e)
        End Select
    End Sub

    Private Sub date1_ValueChanged(sender As Object, e As EventArgs) Handles date1.ValueChanged
        ' Clearing the grid keeps a report from staying on screen for a start date it was not
        ' built with.
        gridPendientes.Rows.Clear()
    End Sub

    Private Sub date2_ValueChanged(sender As Object, e As EventArgs) Handles date2.ValueChanged
        gridPendientes.Rows.Clear()
    End Sub

    ''' <summary>
    ''' The grid is cleared when the dropdown closes rather than on every selection change.
    ''' </summary>
    Private Sub cmbUsuario_DropDownClosed(sender As Object, e As EventArgs) Handles cmbUsuario.DropDownClosed
        gridPendientes.Rows.Clear()
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            consultaPendientes()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub FormReporteVentasAC_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim data As DataTable = New DataTable
        data = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' imglogo is overwritten on each row, so the last active image returned is the one shown.
        ' If no rows come back, it keeps whatever value it already had.
        For Each row As Object In data.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next

        PictureBox1.BackgroundImage = imglogo

    End Sub
End Class
