' Shows a loyalty points card report in a grid, built from MySQL queries over cards, their
' movements, clients, articles and branches. Every filter control change calls
' MostrarTarjetaPuntos. It builds an extra where-fragment from the date, branch and card
' checkboxes and passes it to one of four queries: a per-card summary, a per-card-and-branch view
' limited by a total movement count, a per-day view limited by a daily count, or the plain
' movement list. Outside the summary view it then sums cost and generated points from the grid
' into two text boxes. A separate action deactivates the selected card and reloads the report.
Imports MySql.Data.MySqlClient

Public Class FormReporteTarjetaPuntos
    ''' <summary>
    ''' Shared connection helper that runs every grid query, the branch combo fill, the deactivation
    ''' update and the error log.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shown runs after Load, so the logo is already set. The branch combo is filled with active
    ''' branches before the first report, so the branch filter has a value to read.
    ''' </summary>
    Private Sub FormReporteTarjetaPuntos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call cnx.LlenarCombo("select * from sucursal where status =1; ", ComboSucursal, "nombre", "id_sucursal")
        MostrarTarjetaPuntos()
    End Sub

#Region "Mostrar Reporte"
    ''' <summary>
    ''' Builds the report from the current filter controls. Each filter adds a fragment that starts
    ''' with "and", so Consulta only works when appended right after a where clause, as every query
    ''' here does. With no filter checked it stays empty and all active movements take part.
    ''' </summary>
    Private Sub MostrarTarjetaPuntos()
        Dim Consulta As String = ""
        Dim FechaMin As String
        Dim FechaMax As String
        Dim Fila As Object
        Dim PuntosAcumulados As Decimal = 0
        Dim TotalCanjeado As Decimal = 0


        If CheckFecha.Checked = True Then
            FechaMin = funciones.ConvertirFechaaMysql(DateInicio.Text)
            FechaMax = funciones.ConvertirFechaaMysql(DateFin.Text)
            ' The upper bound is midnight after the end date, excluded, so that movements at any
            ' time during the end date fall inside the range, since fechaalta carries a time.
            Consulta = Consulta & "  and tp.fechaalta >= date('" & FechaMin & "') and tp.fechaalta < date_add(date('" & FechaMax & "'), interval 1 day) "
        End If
        If CheckSucursal.Checked = True Then
            ' The combo's selected value, bound to id_sucursal at Shown, is appended as it is,
            ' without quotes.
            Consulta = Consulta & " and tp.id_sucursal= " & ComboSucursal.SelectedValue & "  "
        End If
        If CheckTarjeta.Checked = True Then
            ' The card number is escaped with MySqlHelper.EscapeString before being quoted, so a
            ' quote typed in the box cannot end the string literal.
            Consulta = Consulta & " and t.numero= '" & MySqlHelper.EscapeString(txtTarjeta.Text) & "' "
        End If

        ' The summary view skips the totals loop below, so txtPuntosAcumulados and txtTotal keep
        ' whatever the previous run left in them.
        If CheckResumido.Checked = True Then
            TarjetaMov(Consulta)
        Else
            If CheckNumMovTotal.Checked Then
                Dim Movimientos As Integer
                ' An empty box defaults to 1, which keeps every group, because each group holds at
                ' least one movement.
                If txtNumMovTotal.Text.Length = 0 Then
                    Movimientos = 1
                Else
                    Movimientos = txtNumMovTotal.Text
                End If
                ' One row per card and movement branch. The three correlated subqueries sum
                ' generated points, redeemed points and cost over all active movements of that
                ' card at that branch, without the Consulta filters. So a date range decides which
                ' groups appear and which movements count toward the threshold, but not the sums.
                ' Example: with threshold 3, a card with 2 matching movements at branch 1 and 4 at
                ' branch 2 yields only the branch 2 row.
                DataGridReporteTarjeta.DataSource = cnx.DataTable("" &
" select concat(c.nombre, ' ' ,c.apellido) as cliente, t.numero as tarjeta, " &
" (select sum(tp2.puntosgenerados) as generados from tarjetapuntos t2   " &
" inner join tarjetapuntosmovimiento tp2 on (t2.id_tarjetapuntos = tp2.id_tarjetapuntos and t2.id_sucursal=tp2.id_tarjetapuntossucursal)  " &
" inner join sucursal s2 on (s2.id_sucursal = tp2.id_sucursal)  " &
" where(tp2.status = 1 and tp2.id_tarjetapuntos = tp.id_tarjetapuntos and tp2.id_sucursal = tp.id_sucursal) " &
" ) as generados,  " &
" (select sum(tp2.puntoscanjeados) as canjeados  from tarjetapuntos t2  " &
" inner join tarjetapuntosmovimiento tp2 on (t2.id_tarjetapuntos = tp2.id_tarjetapuntos and t2.id_sucursal=tp2.id_tarjetapuntossucursal) " &
" inner join sucursal s2 on (s2.id_sucursal = tp2.id_sucursal)  " &
" where(tp2.status = 1 and tp2.id_tarjetapuntos = tp.id_tarjetapuntos and tp2.id_sucursal = tp.id_sucursal) " &
" ) as canjeados,  " &
" (select sum(tp2.costo) as canjeados from tarjetapuntos t2  " &
" inner join tarjetapuntosmovimiento tp2 on (t2.id_tarjetapuntos = tp2.id_tarjetapuntos and t2.id_sucursal=tp2.id_tarjetapuntossucursal)  " &
" inner join sucursal s2 on (s2.id_sucursal = tp2.id_sucursal)  " &
" where tp2.status = 1 and tp2.id_tarjetapuntos = tp.id_tarjetapuntos and tp2.id_sucursal = tp.id_sucursal) as costo,  " &
" t.saldo, " &
" if(t.status = 1,'a','c') as status   from tarjetapuntos t  " &
" inner join tarjetapuntosmovimiento tp on (t.id_tarjetapuntos = tp.id_tarjetapuntos and t.id_sucursal = tp.id_tarjetapuntossucursal) " &
" inner join cliente c on ( c.id_cliente = t.id_cliente and c.id_sucursal=t.id_clientesucursal)   " &
" left join articulo a on (a.id_articulo = tp.id_articulo) " &
" inner join sucursal s on (s.id_sucursal = tp.id_sucursal)  " &
" where tp.status = 1   " &
"/*and tp.id_sucursal= '1'*/ " &
" " & Consulta & " group by tp.id_tarjetapuntos,tp.id_sucursal  " &
" having count(tp.id_tarjetapuntos) >= " & Movimientos & "   " &
" order by tp.id_sucursal; ")

            ElseIf CheckNumMovDia.Checked Then
                Dim Movimientos As Integer
                If txtNumMovDia.Text.Length = 0 Then
                    Movimientos = 1
                Else
                    Movimientos = txtNumMovDia.Text
                End If
                ' Same as the total view, with the calendar day added to the grouping and to each
                ' subquery, so the threshold applies per card, branch and day. With threshold 2,
                ' three movements on one day show that day with movimientos 3, while a single
                ' movement on the next day is dropped.
                DataGridReporteTarjeta.DataSource = cnx.DataTable("" &
" select concat(c.nombre, ' ' ,c.apellido) as cliente, t.numero as tarjeta, " &
" date_format(tp.fechaalta, '%Y-%m-%d') as fecha, " &
" count(tp.id_tarjetapuntos) as movimientos, " &
" (select sum(tp2.puntosgenerados) as generados  " &
" from tarjetapuntos t2   " &
" inner join tarjetapuntosmovimiento tp2 on (t2.id_tarjetapuntos = tp2.id_tarjetapuntos and t2.id_sucursal=tp2.id_tarjetapuntossucursal)   " &
" inner join sucursal s2 on (s2.id_sucursal = tp2.id_sucursal)  " &
" where(tp2.status = 1 and tp2.id_tarjetapuntos = tp.id_tarjetapuntos and tp2.id_sucursal = tp.id_sucursal) " &
" and date_format(tp2.fechaalta, '%Y-%m-%d')=date_format(tp.fechaalta, '%Y-%m-%d')   " &
" ) as generados,   " &
" (select sum(tp2.puntoscanjeados) as canjeados " &
" from tarjetapuntos t2   " &
" inner join tarjetapuntosmovimiento tp2 on (t2.id_tarjetapuntos = tp2.id_tarjetapuntos and t2.id_sucursal=tp2.id_tarjetapuntossucursal)   " &
" inner join sucursal s2 on (s2.id_sucursal = tp2.id_sucursal)   " &
" where tp2.status = 1 and tp2.id_tarjetapuntos = tp.id_tarjetapuntos and tp2.id_sucursal = tp.id_sucursal " &
" and date_format(tp2.fechaalta, '%Y-%m-%d')=date_format(tp.fechaalta, '%Y-%m-%d')  " &
" ) AS CANJEADOS,   " &
" (select sum(tp2.costo) as canjeados  " &
" from tarjetapuntos t2   " &
" inner join tarjetapuntosmovimiento tp2 on (t2.id_tarjetapuntos = tp2.id_tarjetapuntos and t2.id_sucursal=tp2.id_tarjetapuntossucursal)   " &
" inner join sucursal s2 on (s2.id_sucursal = tp2.id_sucursal)  " &
" where tp2.status = 1 and tp2.id_tarjetapuntos = tp.id_tarjetapuntos and tp2.id_sucursal = tp.id_sucursal " &
" and date_format(tp2.fechaalta, '%Y-%m-%d')=date_format(tp.fechaalta, '%Y-%m-%d')  " &
" ) as costo, " &
" t.saldo,  " &
" if(t.status = 1,'a','c') as status  " &
" from tarjetapuntos t   " &
" inner join tarjetapuntosmovimiento tp on (t.id_tarjetapuntos = tp.id_tarjetapuntos and t.id_sucursal = tp.id_tarjetapuntossucursal)  " &
" inner join cliente c on (c.id_cliente = t.id_cliente and c.id_sucursal=t.id_clientesucursal)    " &
" left join articulo a on (a.id_articulo = tp.id_articulo)   " &
" inner join sucursal s on (s.id_sucursal = tp.id_sucursal)  " &
" where tp.status = 1  " &
"/*and tp.id_sucursal= '1'  */ " &
" " & Consulta & " group by tp.id_tarjetapuntos, tp.id_sucursal,  date_format(tp.fechaalta, '%Y-%m-%d') " &
" having count(tp.id_tarjetapuntos) >= " & Movimientos & "  " &
" order by tp.id_sucursal, tp.fechaalta; ")
            Else
                ' Default view: one row per active movement, with no grouping. The left join keeps
                ' movements that have no article, showing a null articulo.
                DataGridReporteTarjeta.DataSource = cnx.DataTable("" &
" select concat(c.nombre, ' ' ,c.apellido) as cliente, t.numero as tarjeta,tp.puntosgenerados as generados," &
" tp.id_venta as folio, " &
" tp.puntoscanjeados as canjeados,tp.costo, a.nombre as articulo, s.nombre as sucursal,tp.fechaalta as fecha," &
" if(t.status = 1,'A','C') as status " &
" from tarjetapuntos t " &
" inner join tarjetapuntosmovimiento tp on (t.id_tarjetapuntos = tp.id_tarjetapuntos and t.id_sucursal = tp.id_tarjetapuntossucursal) " &
" inner join cliente c on ( c.id_cliente = t.id_cliente and c.id_sucursal=t.id_clientesucursal) " &
" left join articulo a on (a.id_articulo = tp.id_articulo) " &
" inner join sucursal s on (s.id_sucursal = tp.id_sucursal) " &
" where tp.status = 1 " & Consulta & " order by tp.id_sucursal,tp.fechaalta, t.id_cliente; ")
            End If


            ' Totals walk the grid rather than querying again, so they cover exactly the rows
            ' shown. In the grouped views each GENERADOS cell is already a group sum. DBNull
            ' cells, such as a subquery sum over no values, are skipped instead of added.
            For Each Fila In DataGridReporteTarjeta.Rows
                If Fila.Cells("COSTO").Value Is "" Then
                Else
                    If Fila.Cells("COSTO").Value Is DBNull.Value Then
                    Else
                        TotalCanjeado = TotalCanjeado + Fila.Cells("COSTO").Value
                    End If
                End If
                If Fila.Cells("GENERADOS").Value Is "" Then
                Else
                    If Fila.Cells("GENERADOS").Value Is DBNull.Value Then
                    Else
                        PuntosAcumulados = PuntosAcumulados + Fila.Cells("GENERADOS").Value
                    End If
                End If
            Next

            ' Example: 12345.5 shows as 12,345.50, and with no rows both boxes show 0.00.
            txtPuntosAcumulados.Text = Format(PuntosAcumulados, "##,##0.00")
            txtTotal.Text = Format(TotalCanjeado, "##,##0.00")
        End If
    End Sub
#End Region

    ''' <summary>
    ''' This query joins movements to cards by card id and card branch and groups by both, so each
    ''' card's movements from every branch are combined into a single row of that card.
    ''' </summary>
    Private Sub TarjetaMov(Optional Consulta As String = "")
        ' Unlike the subqueries of the count views, the sums here are over the movements that
        ' passed Consulta, so a date range does change them.
        DataGridReporteTarjeta.DataSource = cnx.DataTable("" &
" select concat(c.nombre, ' ' ,c.apellido) as cliente, t.numero as tarjeta,sum(tp.puntosgenerados) as generados, " &
" sum(tp.puntoscanjeados) as canjeados,sum(tp.costo) as costo, saldo/*, /*a.nombre as articulo, */ " &
" /*s.nombre as sucursal,tp.fechaalta as fecha*/ , if(t.status = 1,'A','C') as status from tarjetapuntos t  " &
" inner join tarjetapuntosmovimiento tp on (t.id_tarjetapuntos = tp.id_tarjetapuntos and t.id_sucursal = tp.id_tarjetapuntossucursal) " &
" inner join cliente c on ( c.id_cliente = t.id_cliente and c.id_sucursal=t.id_clientesucursal) " &
" /*left join articulo a on (a.id_articulo = tp.id_articulo)*/  " &
" inner join sucursal s on (s.id_sucursal = tp.id_sucursal) " &
" where tp.status = 1 " & Consulta & " group by tp.id_tarjetapuntos, tp.id_tarjetapuntossucursal " &
" order by tp.id_sucursal; ")
    End Sub

#Region "Filtros Fecha y Sucursal y Tarjeta"
    ''' <summary>
    ''' Each filter handler reruns the full report, so toggling a checkbox or changing a date
    ''' queries the database at once.
    ''' </summary>
    Private Sub CheckFecha_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFecha.CheckedChanged
        MostrarTarjetaPuntos()
    End Sub

    Private Sub CheckSucursal_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSucursal.CheckedChanged
        MostrarTarjetaPuntos()
    End Sub

    Private Sub CheckTarjeta_CheckedChanged(sender As Object, e As EventArgs) Handles CheckTarjeta.CheckedChanged
        MostrarTarjetaPuntos()
    End Sub

    ''' <summary>
    ''' Also fires when the selection changes in code, such as while the combo is filled, and each
    ''' time the report runs.
    ''' </summary>
    Private Sub ComboSucursal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboSucursal.SelectedIndexChanged
        MostrarTarjetaPuntos()
    End Sub

    Private Sub DateInicio_ValueChanged(sender As Object, e As EventArgs) Handles DateInicio.ValueChanged
        MostrarTarjetaPuntos()
    End Sub

    Private Sub DateFin_ValueChanged(sender As Object, e As EventArgs) Handles DateFin.ValueChanged
        MostrarTarjetaPuntos()
    End Sub

    ''' <summary>
    ''' The card filter runs only on Enter, so a number still being typed is not queried.
    ''' </summary>
    Private Sub txtTarjeta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTarjeta.KeyDown
        If e.KeyCode = Keys.Enter Then
            MostrarTarjetaPuntos()
        End If
    End Sub

    Private Sub txtTarjeta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTarjeta.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    Private Sub CheckNumMov_CheckedChanged(sender As Object, e As EventArgs) Handles CheckNumMovTotal.CheckedChanged
        ' Unchecking CheckNumMovDia raises its own CheckedChanged when it was checked, and that
        ' handler also reruns the report, so switching views can query twice.
        If CheckNumMovTotal.Checked = True Then
            CheckNumMovDia.Checked = False
            MostrarTarjetaPuntos()
        Else
            MostrarTarjetaPuntos()
        End If
    End Sub

    ''' <summary>
    ''' The total threshold takes effect on Enter; typing alone does not rerun the report.
    ''' </summary>
    Private Sub txtNumMov_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumMovTotal.KeyDown
        If e.KeyCode = Keys.Enter Then
            MostrarTarjetaPuntos()
        End If
    End Sub
#End Region


    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Exports the grid as currently shown, passing the progress bar and percentage label to
        ' the export helper.
        funciones.GuardarExcel(ProgressBarAreas, DataGridReporteTarjeta, lblPorcentaje, "", True, True)
    End Sub

    Private Sub CheckResumido_CheckedChanged(sender As Object, e As EventArgs) Handles CheckResumido.CheckedChanged
        MostrarTarjetaPuntos()
    End Sub

    Private Sub txtNumMov_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumMovTotal.KeyPress
        funciones.SoloNumeros(e)
        ' Unlike txtNumMovDia, which calls SinPunto, this box passes its current text to
        ' SoloUnPunto.
        funciones.SoloUnPunto(txtNumMovTotal.Text, e)
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        BajaTarjeta()
    End Sub

    ''' <summary>
    ''' Deactivates a card after confirmation by setting status 0 and stamping actualizacion. Status
    ''' then shows as 'C' because it maps to 'A' only when it equals 1. The movement queries filter
    ''' on tp.status only, so the card's movements are still listed.
    ''' </summary>
    Private Sub BajaTarjeta()
        Dim TarjetaSeleccionada As String = ""
        Dim ClienteSeleccionado As String = ""

        Try

            ' A DBNull cell in the current row skips everything except the final refresh.
            If DataGridReporteTarjeta.Item(2, DataGridReporteTarjeta.CurrentRow.Index).Value IsNot System.DBNull.Value Then
                TarjetaSeleccionada = DataGridReporteTarjeta.Item(2, DataGridReporteTarjeta.CurrentRow.Index).Value
                ClienteSeleccionado = DataGridReporteTarjeta.Item(1, DataGridReporteTarjeta.CurrentRow.Index).Value

                ' An empty selection shows a warning instead of asking for confirmation.
                If TarjetaSeleccionada.Length > 0 Then
                    If funciones.MensajeRespuesta("¿Esta seguro de dar de baja la tarjeta '" & TarjetaSeleccionada & "' del cliente '" & ClienteSeleccionado & "' ?") = MsgBoxResult.Ok Then
                        ' The update matches on numero alone, so every card row sharing that
                        ' number is deactivated. Movements are left as they are.
                        cnx.manipuladorDatos(" update tarjetapuntos set  status = 0, actualizacion = now() " &
                            " where numero= '" & MySqlHelper.EscapeString(TarjetaSeleccionada) & "'  ;", False)
                    End If

                Else
                    funciones.Mensaje("Seleccione una tarjeta para dar de baja", 1)
                End If
            End If

            ' The refresh runs whether or not the update happened, so the grid shows the current
            ' status.
            MostrarTarjetaPuntos()

        Catch ex As MySqlException
            ' Only MySQL errors are caught. They are logged with the form and method name, and no
            ' message is shown from here.
            cnx.Log(ex.Message, Me.Name, "BajaTarjeta")
        End Try
    End Sub

    Private Sub CheckNumMovDia_CheckedChanged(sender As Object, e As EventArgs) Handles CheckNumMovDia.CheckedChanged
        ' Mirrors the total-count handler, so at most one count view is active at a time.
        If CheckNumMovDia.Checked = True Then
            CheckNumMovTotal.Checked = False
            MostrarTarjetaPuntos()
        Else
            MostrarTarjetaPuntos()
        End If
    End Sub

    Private Sub txtNumMovDia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumMovDia.KeyDown
        If e.KeyCode = Keys.Enter Then
            MostrarTarjetaPuntos()
        End If
    End Sub

    Private Sub txtNumMovDia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumMovDia.KeyPress
        funciones.SoloNumeros(e)
        funciones.SinPunto(e)
    End Sub

    Private Sub FormReporteTarjetaPuntos_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dtImagen As New DataTable
        ' Each active image row overwrites imglogo, so with several rows the last one returned is
        ' shown. With no rows, imglogo keeps its earlier value.
        dtImagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each rw In dtImagen.Rows
            imglogo = funciones.Bytes_Imagen(rw(0))
        Next
        PictureBox2.Image = imglogo
    End Sub

End Class
