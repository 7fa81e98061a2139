Public Class FormReporteTicketPromedioComparativo
    ''' <summary>
    ''' Connection helper used for every query and for logging caught exceptions, and shared helper
    ''' routines for date conversion, grid colouring and Excel export.
    ''' </summary>
    Private cnx As New ClassConexion, funciones As New ClassFunciones
    Dim worktable As New DataTable("reporte"), todo As New DataTable("general"), generalZona As New DataTable, general As New DataTable
    ''' <summary>
    ''' Reader shared by `tipoVenta` and `especifico`; `llenarTodo` declares its own local reader
    ''' instead.
    ''' </summary>
    Dim lector As MySql.Data.MySqlClient.MySqlDataReader
    ''' <summary>
    ''' Holds the tab page most recently created by `crearTabs`, so each new zone replaces the
    ''' reference.
    ''' </summary>
    Friend WithEvents myTabPage As TabPage
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    Private Sub FormReporteTicketPromedioComparativo_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form from anywhere, the same as the exit button.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub txtMostrador_TextChanged(sender As Object, e As EventArgs) Handles txtMostrador.TextChanged

    End Sub

    Private Sub txtMostrador_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMostrador.KeyDown

    End Sub

    Private Sub txtMostrador_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMostrador.KeyPress
        ' Binary-compare `InStr` accepts only the ten digits and backspace (`Chr(8)`); any other
        ' key character is blanked so it is not typed.
        If (InStr(1, "0123456789" & Chr(8), e.KeyChar, 0) = 0) Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub txtDomicilio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDomicilio.KeyPress
        ' Same digit-and-backspace filter as the counter box, since this minute threshold is also
        ' read with `Val` inside the SQL.
        If (InStr(1, "0123456789" & Chr(8), e.KeyChar, 0) = 0) Then

            e.KeyChar = ""
        End If
    End Sub
    Private Sub FormReporteTicketPromedioComparativo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtImg As New DataTable
        ' If several active images exist, the loop leaves the last row's image as the logo; with
        ' none, the global logo keeps its previous value.
        dtImg = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In dtImg.Rows
            ModuloVariablesGlobales.imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox1.BackgroundImage = ModuloVariablesGlobales.imglogo
    End Sub
    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            ' Moves focus off the date and time inputs before their values are read.
            Label1.Focus()
            ' Period 1 comes from the `Periodo1` pickers; the later method code stores these as
            ' `desde`/`hasta`.
            If Periodo1Inicio.Value > Periodo1Fin.Value Then
                ShowMessage.ShowMsg("LA FECHA DE INICIO DEL PERIODO  NO PUEDE SER MAYOR QUE LA DEL FIN")

                Periodo1Inicio.Focus()
                Exit Sub
            End If

            ' Period 2 must also run forward; its start and end later become the
            ' `periodo1`/`periodo2` strings.
            If Periodo2Inicio.Value > Periodo2Fin.Value Then
                ShowMessage.ShowMsg("LA FECHA DE INICIO DEL PERIODO 2 NO PUEDE SER MAYOR QUE LA DEL FIN")

                Periodo2Inicio.Focus()
                Exit Sub
            End If

            ' The periods may not overlap, so period 1 must end before period 2 starts.
            If Periodo1Fin.Value.Date >= Periodo2Inicio.Value.Date Then
                ShowMessage.ShowMsg("LA FECHA DEL PERIODO 1 DEBE SER MENOR QUE LA DEL PERIODO 2")

                Exit Sub
            End If
            ' `RecorrerControles` on the time-threshold group can set the global `validar` flag;
            ' when set, it is reset here and generation stops so the next click starts clean.
            funciones.RecorrerControles(gbTiempos, True)
            If ModuloVariablesGlobales.validar Then
                ModuloVariablesGlobales.validar = False
                Exit Sub
            End If
            ' Only zones with `status = 1` get a tab, and only their ids go into the combined
            ' list.
            Dim dteZona As DataTable = cnx.DataTable("SELECT id_zona,descripcion FROM zona WHERE status = 1")
            Dim zonas As String = ""
            ' Tabs are rebuilt from scratch on every generation, so results from a previous run
            ' disappear.
            tbReporte.TabPages.Clear()
            For Each row As DataRow In dteZona.Rows
                ' Builds a comma-separated id list for the later `IN(...)` clauses; for example,
                ' zone ids 1 and 3 give "1,3".
                zonas &= If(zonas = "", "", ",") & row(0).ToString
                llenarTodo(row(0))
                tipoVenta(row(0))
                especifico(row(0))
                ' The tab is labelled with the zone description, while the queries above used the
                ' zone id.
                crearTabs(row(1))
                seleccionarTodo()
            Next
            todo.Clear()
            todo.Columns.Clear()
            llenarTodo(zonas)
            tipoVenta(zonas)
            ' Unlike the per-zone tabs, the combined tab gets no `especifico` per-branch block.
            crearTabs("ZONA GENERAL")
            seleccionarTodo()
            formatoGrid()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub
    Private Sub llenarTodo(ByVal zona As String)
        Try

            Dim lector As MySql.Data.MySqlClient.MySqlDataReader, sql, desde As String
            Dim hasta As String
            Dim periodo1 As String
            Dim periodo2 As String
            ' `zona` is pasted into `IN(...)`, so it must be a single id or a comma-separated id
            ' list.
            sql = "SELECT nombre FROM sucursal WHERE id_zona IN( " & zona & ") and status = 1"
            desde = funciones.ConvertirFechaaMysql(Periodo1Inicio.Value)
            hasta = funciones.ConvertirFechaaMysql(Periodo1Fin.Value)
            periodo1 = funciones.ConvertirFechaaMysql(Periodo2Inicio.Value)
            periodo2 = funciones.ConvertirFechaaMysql(Periodo2Fin.Value)
            todo.Rows.Clear()
            todo.Columns.Clear()
            lector = cnx.consulta(sql)
            If lector.HasRows Then

                If Not todo.Columns.Contains(" ") Then

                    todo.Columns.Add(" ", Type.GetType("System.String"))
                End If
                While lector.Read
                    todo.Columns.Add()
                End While
            End If
            ' The reader is closed and the connection dropped before any other query on the shared
            ' connection object.
            lector.Close()
            cnx.Desconectar()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenarTodo")
        End Try
    End Sub
    Public Sub tipoVenta(ByVal zona As String)
        Try


            Dim worktable As New DataTable
            Dim flag As Boolean       'voy a usarla como auxiliar pa cargar los datos de encabezado.
            Dim hasta As String
            Dim desde As String
            Dim periodo1 As String
            Dim periodo2 As String
            ' `desde`/`hasta` are period 1 and `periodo1`/`periodo2` are period 2's start and end,
            ' as date strings produced by `ConvertirFechaaMysql`.
            desde = funciones.ConvertirFechaaMysql(Periodo1Inicio.Value)
            hasta = funciones.ConvertirFechaaMysql(Periodo1Fin.Value)
            periodo1 = funciones.ConvertirFechaaMysql(Periodo2Inicio.Value)
            periodo2 = funciones.ConvertirFechaaMysql(Periodo2Fin.Value)
            Dim sql As String = ""
            flag = True
            ' `general` is emptied of rows and columns so the totals only cover the zone now being
            ' built.
            general.Clear()
            general.Columns.Clear()
            general.Rows.Clear()

            sql = "SELECT nombre FROM sucursal where id_zona IN( " & zona & ") and status = 1"
            lector = cnx.consulta(sql)

            worktable.Columns.Add(" ", Type.GetType("System.String"))
            worktable.Rows.Add()
            worktable.Rows(worktable.Rows.Count - 1).Item(0) = " "
            While lector.Read
                worktable.Columns.Add("", Type.GetType("System.String"))
            End While
            lector.Close()

            cnx.Desconectar()


            ' Returns one row per sale type, domicilio (id 2) first because of the descending
            ' sort. Columns 0–3 are period 2 sales, period 1 sales, their difference and growth %;
            ' 4–7 are the same for ticket counts. Columns 8–10 are period 2 on-time %, period 1
            ' on-time %, and their difference. Home delivery counts as on time when `horavuelta -
            ' horaventa` is within the domicilio minutes, counter when `horapaquete - horaventa`
            ' is within the counter minutes. The difference column reads user variables assigned
            ' earlier in the same select list.
            sql = "SELECT CONCAT('$',FORMAT(p2.total,3)) AS pasado,CONCAT('$',FORMAT(p1.total,3)) AS antepasado, CONCAT('$',FORMAT(p2.total -p1.total,3)) AS diferencia," & _
                    "CONCAT(TRUNCATE(((p2.total / p1.total)-1) * 100,2),'%') AS '%', p2.ticket AS 'p2',p1.ticket AS 'p1',p2.ticket - p1.ticket AS 'diferencia ticket', " & _
                    " CONCAT(TRUNCATE(((p2.ticket / p1.ticket)-1) * 100,2),'%') AS '% tickets', " & _
                    " CONCAT(CASE  " & _
                    " WHEN tv.id_tipoventa = 2 THEN @a :=TRUNCATE((p2.domicilio / p2.ticket) * 100,2) " & _
                    "  WHEN tv.id_tipoventa = 1 THEN @b :=TRUNCATE((p2.mostrador / p2.ticket) * 100,2)" & _
                    " END,'%') AS '% tiempo " & periodo1 & " al " & periodo2 & "'," & _
                " CONCAT(CASE  " & _
                " WHEN tv.id_tipoventa = 2 THEN @c :=TRUNCATE((p1.domicilio / p1.ticket) * 100,2) " & _
                "  WHEN tv.id_tipoventa = 1 THEN @d :=TRUNCATE((p1.mostrador / p1.ticket) * 100,2)" & _
                " END,'%') AS '% tiempo " & desde & " al " & hasta & "'," & _
                 " CONCAT(CASE  " & _
                 " WHEN tv.id_tipoventa = 2 THEN TRUNCATE(@a - @c,2) " & _
                 "  WHEN tv.id_tipoventa = 1 then TRUNCATE(@b - @d,2)" & _
                 " END,'%') AS '% diferencia'" & _
                " FROM tipoventa tv" & _
                " LEFT JOIN(" & _
                "   SELECT v.id_tipoventa,SUM(v.pagototal) AS total,COUNT(v.fechaalta) AS ticket,v.id_sucursal, " & _
                "  COUNT(IF((TIME_TO_SEC(TIMEDIFF(horapaquete,horaventa)) / 60) <= '" & Val(txtMostrador.Text) & "',1,NULL)) AS 'mostrador', " & _
               "  COUNT(IF((TIME_TO_SEC(TIMEDIFF(horavuelta,horaventa)) / 60) <= '" & Val(txtDomicilio.Text) & "',1,NULL)) AS 'domicilio' " & _
                "  FROM venta v " & _
                "   INNER JOIN tiempo t ON (t.id_sucursal = v.id_sucursal AND t.id_venta = v.id_venta) " & _
                "  WHERE DATE(v.fechaalta) BETWEEN '" & desde & "' AND '" & hasta & "' AND v.status = 1 and v.id_tipoventa in(1,2) and " & _
               "   v.id_sucursal in(select id_sucursal from sucursal where id_zona IN( " & zona & ")) " & _
                "  GROUP BY v.id_tipoventa) p1 ON p1.id_tipoventa =  tv.id_tipoventa" & _
                " LEFT JOIN (" & _
                "   SELECT v.id_tipoventa,sum(v.pagototal) AS total,COUNT(v.fechaalta) as ticket,v.id_sucursal, " & _
                "  COUNT(IF((TIME_TO_SEC(TIMEDIFF(horapaquete,horaventa)) / 60) <= '" & Val(txtMostrador.Text) & "',1,NULL)) AS 'Mostrador', " & _
               "  COUNT(IF((TIME_TO_SEC(TIMEDIFF(horavuelta,horaventa)) / 60) <= '" & Val(txtDomicilio.Text) & "',1,NULL)) AS 'Domicilio' " & _
                "  FROM venta v " & _
                "   INNER JOIN tiempo t ON (t.id_sucursal = v.id_sucursal AND t.id_venta = v.id_venta) " & _
                "  WHERE DATE(v.fechaalta) BETWEEN '" & periodo1 & "' AND '" & periodo2 & "' AND v.status = 1 " & _
                "  and v.id_tipoventa in(1,2) and " & _
                "   v.id_sucursal in(select id_sucursal from sucursal where id_zona IN( " & zona & ")) " & _
                "GROUP BY v.id_tipoventa) p2 ON p2.id_tipoventa =  tv.id_tipoventa" & _
                " WHERE tv.id_tipoventa IN(1,2) and p1.id_sucursal in(select id_sucursal from sucursal where id_zona IN( " & zona & "))" & _
                " ORDER BY tv.id_tipoventa DESC"

            lector = cnx.consulta(sql)
            If lector.HasRows Then
                ' Section heading row for home delivery, placed before the first row read.
                worktable.Rows.Add("SERVICIO A DOMICILIO")
                While lector.Read
                    ' `flag` is true only for the first row read, which gets the domicilio labels;
                    ' every later row gets the counter labels.
                    If (flag) Then
                        worktable.Rows.Add("Ventas Serv. Domicilio", lector.GetValue(0), lector.GetValue(1), lector.GetValue(2), lector.GetValue(3))
                        worktable.Rows.Add("Personas Serv. Domicilio", lector.GetValue(4), lector.GetValue(5), lector.GetValue(6), lector.GetValue(7))
                        ' On-time rows leave the difference-of-values cell empty and put the
                        ' percentage-point change in the last column.
                        worktable.Rows.Add("Tiempos de Serv. Domicilio", lector.GetValue(8), lector.GetValue(9), "", lector.GetValue(10))
                        ' `general` gets its five string columns once, when the first result row
                        ' arrives, since it was emptied above.
                        general.Columns.Add("", Type.GetType("System.String"))
                        general.Columns.Add("", Type.GetType("System.String"))
                        general.Columns.Add("", Type.GetType("System.String"))
                        general.Columns.Add("", Type.GetType("System.String"))
                        general.Columns.Add("", Type.GetType("System.String"))

                        ' Each type adds a sales row then a ticket row to `general`, both holding
                        ' period 2 in column 1 and period 1 in column 2, with the "$" from the SQL
                        ' formatting stripped off.
                        general.Rows.Add("", lector.GetValue(0).ToString.TrimStart("$"), lector.GetValue(1).ToString.TrimStart("$"))
                        general.Rows.Add("", lector.GetValue(4).ToString.TrimStart("$"), lector.GetValue(5).ToString.TrimStart("$"))
                    Else
                        ' A blank row separates the delivery block from the counter block.
                        worktable.Rows.Add()
                        worktable.Rows.Add("SERVICIO A MOSTRADOR")
                        worktable.Rows.Add("Ventas Serv. Mostrador", lector.GetValue(0), lector.GetValue(1), lector.GetValue(2), lector.GetValue(3))
                        worktable.Rows.Add("Personas Serv. Mostrador", lector.GetValue(4), lector.GetValue(5), lector.GetValue(6), lector.GetValue(7))
                        worktable.Rows.Add("Tiempos de Serv. Mostrador", lector.GetValue(8), lector.GetValue(9), "", lector.GetValue(10))

                        general.Rows.Add("", lector.GetValue(0).ToString.TrimStart("$"), lector.GetValue(1).ToString.TrimStart("$"))
                        general.Rows.Add("", lector.GetValue(4).ToString.TrimStart("$"), lector.GetValue(5).ToString.TrimStart("$"))
                    End If
                    flag = False
                End While

                ' Totals table placed above the per-type rows. Its header gives period 2's range
                ' before period 1's, matching the value order in the rows below.
                Dim worktable2 As New DataTable
                worktable2.Columns.Add(" ", Type.GetType("System.String"))
                worktable2.Columns.Add("", Type.GetType("System.String"))
                worktable2.Columns.Add("", Type.GetType("System.String"))
                worktable2.Columns.Add("", Type.GetType("System.String"))
                worktable2.Columns.Add("", Type.GetType("System.String"))
                worktable2.Rows.Add(" ", periodo1 & " AL " & periodo2, desde & " AL " & hasta, "DIFERENCIA", "%")
                ' In general, rows 0 and 2 are domicilio and mostrador sales, and rows 1 and 3 are
                ' their tickets. Columns 1 and 2 are period 2 and period 1. If only one sale type
                ' came back, general has two rows and the totals use that type alone. Example:
                ' 600 + 500 gives $1,100.00.
                worktable2.Rows.Add("VENTAS", Format(sumaGeneral(0, 1), "$##,##0.00"), Format(sumaGeneral(0, 2), "$##,##0.00"))

                Dim contenedor As Integer = worktable2.Rows.Count - 1
                ' Difference and growth are derived from cells 1 and 2 of the same row. For
                ' example, 1,100 against 1,000 gives $100.00, and 1100/1000 − 1 = 0.1, which the
                ' percent format shows as 10.00%.
                worktable2.Rows(contenedor)(3) = Format(worktable2.Rows(contenedor)(1) - worktable2.Rows(contenedor)(2), "$##,##0.00")
                worktable2.Rows(contenedor)(4) = Format(worktable2.Rows(contenedor)(1) / worktable2.Rows(contenedor)(2) - 1, "###0.00%")
                ' Ticket totals add rows 1 and 3 of `general`; the difference stays a plain number
                ' and growth uses the same ratio minus one.
                worktable2.Rows.Add("PERSONAS", sumaGeneral(1, 1), sumaGeneral(1, 2))
                contenedor = worktable2.Rows.Count - 1
                worktable2.Rows(contenedor)(3) = worktable2.Rows(contenedor)(1) - worktable2.Rows(contenedor)(2)
                worktable2.Rows(contenedor)(4) = Format(worktable2.Rows(contenedor)(1) / worktable2.Rows(contenedor)(2) - 1, "###0.00%")

                todo.Merge(worktable2)
                todo.Merge(worktable)
            End If

            lector.Close()
            cnx.Desconectar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "tipoVenta")
        End Try
    End Sub
    ''' <summary>
    ''' Adds up every second row of `general` starting at `inicio`, reading column `columna`. It
    ''' relies on `tipoVenta`'s layout, where even rows are sales and odd rows are tickets; each
    ''' cell goes through `CDec`.
    ''' </summary>
    Private Function sumaGeneral(ByVal inicio As Integer, ByVal columna As Integer) As Decimal
        Dim suma As Decimal = 0
        For i As Integer = inicio To general.Rows.Count - 1 Step 2
            suma += CDec(general.Rows(i).Item(columna))
        Next
        Return suma
    End Function
    Public Sub especifico(ByVal zona As String)
        Try
            Dim worktable As New DataTable, presupuesto As New DataTable
            Dim hasta As String
            Dim desde As String
            Dim periodo1 As String
            Dim periodo2 As String
            desde = funciones.ConvertirFechaaMysql(Periodo1Inicio.Value)
            hasta = funciones.ConvertirFechaaMysql(Periodo1Fin.Value)
            periodo1 = funciones.ConvertirFechaaMysql(Periodo2Inicio.Value)
            periodo2 = funciones.ConvertirFechaaMysql(Periodo2Fin.Value)
            Dim sql As String = ""

            Dim numrow As Integer = 1, anterior() As String
            ' Here branches must also have `venta = 1`, so this column count can be smaller than
            ' the one `llenarTodo` set up.
            sql = "SELECT nombre FROM sucursal where id_zona IN( " & zona & ") and status = 1 and venta = 1 ORDER BY id_sucursal"
            lector = cnx.consulta(sql)


            ' Adds row 0 as a blank spacer before any column exists. Row 1 then holds the branch
            ' names, and the `z + 2` index further down depends on these two rows.
            worktable.Rows.Add()
            worktable.Columns.Add(" ", Type.GetType("System.String"))
            worktable.Rows.Add()
            worktable.Rows(worktable.Rows.Count - 1).Item(0) = ""
            ' `numrow` starts at 1 because column 0 holds the row labels.
            While lector.Read
                worktable.Columns.Add("", Type.GetType("System.String"))
                worktable.Rows(worktable.Rows.Count - 1).Item(numrow) = lector.GetValue(0)
                numrow += 1
            End While
            lector.Close()
            cnx.Desconectar()
            ' Returns one row per selling branch of the zone. Columns 0–3 are overall sales for
            ' period 2, period 1, the difference and %. Columns 4–7 are domicilio sales, 8–11
            ' domicilio tickets, and 12–14 domicilio on-time % for each period plus the
            ' difference. Columns 15–25 repeat that layout for counter sales. The period
            ' subqueries group by branch across all zones, and the zone filter applies through the
            ' join to `sucursal`. Several columns reuse user variables assigned earlier in the
            ' same select list, so reordering the list changes the results.
            sql = "SELECT  CONCAT('$',FORMAT(p2.total1 + p2.total2,2)) AS mostrador,  CONCAT('$',FORMAT(@antepasado := p1.total1 + p1.total2,2)) AS 'presupuesto antepasado', CONCAt('$',FORMAT(@diferencia := (p2.total1 + p2.total2) - (p1.total1 + p1.total2),2)) AS diferencia,  CONCAT(TRUNCATE((@diferencia / @antepasado * 100),2),'%') AS '%',   " & _
                    "CONCAT('$',FORMAT(@pasDom := p2.total2,2)) AS '10 al 16 domicilio',  CONCAT('$',FORMAT(@anteDom := p1.total2,2))  AS '03 al 09 domicilio',  CONCAT('$',FORMAT(@diferenciaDom := @pasDom -  @anteDom,2))  AS 'Diferencia',  " & _
                    "CONCAT(TRUNCATE(IFNULL(@diferenciaDom / @anteDom,0) * 100,2),'%') AS '%',  @ticketDomPas := p2.totalgeneraldomicilio AS 'ticket pasados',  @ticketDomAnte := p1.totalgeneraldomicilio AS 'ticket antepasado',  @diferenciaTicket := @ticketDomPas - @ticketDomAnte AS 'diferencia ticket',  CONCAT(TRUNCATE(IFNULL(@diferenciaTicket / @ticketDomAnte,0) * 100,2),'%') AS '% ticket',  " & _
                    "CONCAT(TRUNCATE(@tiempo2 := IFNULL(p2.tiempos2 / @ticketDomPas,0) * 100,2),'%') AS '% tiempos2',  CONCAT(TRUNCATE(@tiempo := IFNULL(p1.tiempos2 / @ticketDomAnte,0) * 100,2),'%') AS '% tiempos',  CONCAT(TRUNCATE(@tiempo2-@tiempo,2),'%') AS 'Diferencia % tiempo',  " & _
                    "CONCAT('$',FORMAT(@pasDom := p2.total1,2)) AS '10 al 16 domicilio', CONCAT('$',FORMAT(@anteDom := p1.total1,2))  AS '03 al 09 domicilio', CONCAT('$',FORMAT(@diferenciaDom := @pasDom -  @anteDom,2))  AS 'Diferencia', " & _
                    "CONCAT(TRUNCATE(@diferenciaDom / @anteDom * 100,2),'%') AS '%', @ticketDomPas := p2.totalgeneralmostrador AS 'ticket pasados', @ticketDomAnte := p1.totalgeneralmostrador AS 'ticket antepasado', @diferenciaTicket := @ticketDomPas - @ticketDomAnte AS 'diferencia ticket', CONCAT(TRUNCATE(@diferenciaTicket / @ticketDomAnte * 100,2),'%') AS '% ticket',  " & _
                    "CONCAT(TRUNCATE(@tiempo2 := p2.tiempos / @ticketDomPas * 100,2),'%') AS '% tiempos2',  CONCAT(TRUNCATE(@tiempo := p1.tiempos / @ticketDomAnte * 100,2),'%') AS '% tiempos',  CONCAT(TRUNCATE(@tiempo2-@tiempo,2),'%') AS 'Diferencia % tiempo' " & _
                    "FROM sucursal s " & _
                    "LEFT JOIN (" & _
                    "   SELECT v.id_sucursal,v.id_tipoventa,  " & _
                    "     IFNULL(SUM(CASE v.id_tipoventa WHEN 1 THEN pagototal END),0) as TOTAL1,  " & _
                    "     IFNULL(SUM(CASE v.id_tipoventa WHEN 2 THEN pagototal END),0) as TOTAL2,  " & _
                    "     IFNULL(COUNT(CASE WHEN v.id_tipoventa IN(1) THEN v.fechaalta END),0) AS totalgeneralmostrador,  " & _
                    "     IFNULL(COUNT(CASE WHEN v.id_tipoventa IN(2) THEN v.fechaalta END),0) AS totalgeneraldomicilio,  " & _
                    "     IFNULL(SUM(CASE WHEN v.id_tipoventa = 1 THEN IF((TIME_TO_SEC(TIMEDIFF(horapaquete,horaventa)) / 60) <= '" & Val(txtMostrador.Text) & "',1,0) END),0) AS 'tiempos',  " & _
                    "     IFNULL(SUM(CASE WHEN v.id_tipoventa = 2 THEN IF((TIME_TO_SEC(TIMEDIFF(horavuelta,horaventa)) / 60) <= '" & Val(txtDomicilio.Text) & "',1,0) END),0) AS 'tiempos2',  " & _
                    "     COUNT(CASE WHEN v.id_tipoventa in(1,2) THEN v.id_venta end) as tickettotal,  " & _
                    "     ifnull(sum(case when v.id_tipoventa in(1) then v.pagototal end),0) as 'totalMostrador',  " & _
                    "     ifnull(sum(case when v.id_tipoventa in(2) then v.pagototal end),0) as 'totalDomicilio'  " & _
                    " FROM  venta v  " & _
                    "  INNER JOIN tiempo t ON (t.id_sucursal = v.id_sucursal AND t.id_venta = v.id_venta)  " & _
                    "  WHERE date(v.fechaalta) BETWEEN  ('" & desde & "') " & _
                    "AND ('" & hasta & "') AND v.status = 1 GROUP BY v.id_sucursal) AS p1  " & _
                    "ON p1.id_sucursal=s.id_sucursal  " & _
                    "LEFT JOIN (" & _
                    "   SELECT v.id_sucursal,v.id_tipoventa,  " & _
                    "     IFNULL(SUM(CASE v.id_tipoventa WHEN 1 THEN pagototal END),0) AS TOTAL1,  " & _
                    "     IFNULL(SUM(CASE v.id_tipoventa WHEN 2 THEN pagototal END),0) AS TOTAL2,  " & _
                    "     IFNULL(COUNT(CASE WHEN v.id_tipoventa in(1) THEN v.fechaalta END),0) AS totalgeneralmostrador,  " & _
                    "     IFNULL(COUNT(CASE WHEN v.id_tipoventa in(2) THEN v.fechaalta END),0) AS totalgeneraldomicilio,  " & _
                    "     IFNULL(SUM(CASE WHEN v.id_tipoventa = 1 THEN IF((TIME_TO_SEC(TIMEDIFF(horapaquete,horaventa)) / 60) <= '" & Val(txtMostrador.Text) & "',1,0) END),0) AS 'tiempos',  " & _
                    "     IFNULL(SUM(CASE WHEN v.id_tipoventa = 2 THEN IF((TIME_TO_SEC(TIMEDIFF(horavuelta,horaventa)) / 60) <= '" & Val(txtDomicilio.Text) & "',1,0) END),0) AS 'tiempos2',  " & _
                    "     COUNT(CASE WHEN v.id_tipoventa in(1,2) THEN v.id_venta end) as tickettotal,  " & _
                    "     ifnull(sum(case when v.id_tipoventa in(1) then v.pagototal end),0) as 'totalMostrador',  " & _
                    "     ifnull(sum(case when v.id_tipoventa in(2) then v.pagototal end),0) as 'totalDomicilio'  " & _
                    " FROM  venta v" & _
                    " INNER JOIN tiempo t ON (t.id_sucursal = v.id_sucursal AND t.id_venta = v.id_venta)  " & _
                    "  WHERE DATE(v.fechaalta) BETWEEN  ('" & periodo1 & "') " & _
                    "AND ('" & periodo2 & "') AND v.status = 1 GROUP BY v.id_sucursal) AS p2 " & _
                    " ON p2.id_sucursal=s.id_sucursal  WHERE s.venta=1 AND s.status=1 AND s.id_zona IN( " & zona & ") ORDER BY s.id_sucursal;"

            presupuesto = cnx.DataTable(sql)

            ' Labels for the four overall sales rows; period 2 is listed first, matching columns 0
            ' and 1 of the query.
            anterior = {"Venta de " & periodo1 & " al " & periodo2, "Venta de " & desde & " al " & hasta, "Diferencia", "%"}
            ' `z` picks both the label and the query column 0–3, and each branch row `g` of the
            ' query fills grid column `g + 1`.
            For z As Integer = 0 To 3
                worktable.Rows.Add()
                worktable.Rows(z + 2).Item(0) = anterior(z)
                For g As Integer = 0 To presupuesto.Rows.Count - 1
                    worktable.Rows(worktable.Rows.Count - 1).Item(g + 1) = presupuesto.Rows(g).Item(z)
                Next

            Next

            ' A blank separator row goes in before each service section.
            worktable.Rows.Add()

            'Venta Serv. Domicilio
            numrow = 1
            ' Branch names are queried again and written across the section heading row, so each
            ' section repeats its own column headers.
            sql = "SELECT nombre FROM sucursal where id_zona IN( " & zona & ") and status = 1 and venta = 1 ORDER BY id_sucursal"
            lector = cnx.consulta(sql)
            worktable.Rows.Add()
            worktable.Rows(worktable.Rows.Count - 1).Item(0) = "SERVICIO A DOMICILIO"
            While lector.Read
                worktable.Rows(worktable.Rows.Count - 1).Item(numrow) = lector.GetValue(0)
                numrow += 1
            End While
            lector.Close()
            cnx.Desconectar()

            ' Twelve labels cover sales, tickets and on-time rows. The on-time group has only
            ' three query columns, so the last "%" label is never reached.
            anterior = {"Venta Sema. del " & periodo1 & " al " & periodo2, "Venta Sema. del " & desde & " al " & hasta, "Diferencia", "%", "Personas Sema. del " & periodo1 & " al " & periodo2, "Personas Sema. del " & desde & " al " & hasta, "Diferencia", "%", "Tiempos Sema. del " & periodo1 & " al " & periodo2, "Tiempos Sema. del " & desde & " al " & hasta, "Diferencia", "%"}
            Dim y As Integer = 0
            ' Query columns 4 to 14 give eleven rows, and `y` walks the labels from 0 to 10.
            For f As Integer = 4 To 14 'el cuatro es donde empiezan los datos de domicilio
                worktable.Rows.Add()
                worktable.Rows(worktable.Rows.Count - 1).Item(0) = anterior(y)
                y += 1

                For z As Integer = 0 To presupuesto.Rows.Count - 1
                    worktable.Rows(worktable.Rows.Count - 1).Item(z + 1) = presupuesto.Rows(z).Item(f)
                Next
            Next
            worktable.Rows.Add()

            'Venta SErv Mostrador
            numrow = 1
            ' Same branch-name heading as the delivery section, this time for counter service.
            sql = "SELECT nombre FROM sucursal where id_zona IN( " & zona & ") and status = 1 and venta = 1 ORDER BY id_sucursal"
            lector = cnx.consulta(sql)
            worktable.Rows.Add()
            worktable.Rows(worktable.Rows.Count - 1).Item(0) = "SERVICIO A MOSTRADOR"
            While lector.Read
                worktable.Rows(worktable.Rows.Count - 1).Item(numrow) = lector.GetValue(0)
                numrow += 1
            End While
            lector.Close()
            cnx.Desconectar()
            'Los datos de mostrador empiezan en la columna 15
            y = 0 'aqui hay que reset el indice de anterior
            ' Columns 15 to 25 have the same shape as 4 to 14, so the delivery labels are reused
            ' from index 0.
            For f As Integer = 15 To presupuesto.Columns.Count - 1
                worktable.Rows.Add()
                worktable.Rows(worktable.Rows.Count - 1).Item(0) = anterior(y)
                y += 1
                For z As Integer = 0 To presupuesto.Rows.Count - 1
                    worktable.Rows(worktable.Rows.Count - 1).Item(z + 1) = presupuesto.Rows(z).Item(f)
                Next
            Next
            ' The per-branch rows are appended after the rows `tipoVenta` merged in.
            todo.Merge(worktable)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "especifico")
        End Try
    End Sub
    Private Sub crearTabs(ByVal zona As String)
        Try
            Dim arreglo() As String = New String() {"GENERAL", "ESPECIFICO"}
            myTabPage = New System.Windows.Forms.TabPage
            myTabPage.Text = zona
            myTabPage.Name = zona
            tbReporte.TabPages.Add(myTabPage)
            Dim dtgrid As New DataGridView
            dtgrid.ScrollBars = ScrollBars.Both
            dtgrid.Name = "dtg" & zona
            dtgrid.Width = 1178
            dtgrid.Height = 350
            dtgrid.RowHeadersVisible = False
            dtgrid.BorderStyle = BorderStyle.FixedSingle
            dtgrid.AllowUserToAddRows = False
            dtgrid.AllowUserToDeleteRows = False
            dtgrid.AllowUserToOrderColumns = False
            dtgrid.AllowUserToResizeColumns = False
            dtgrid.AllowUserToResizeRows = False
            dtgrid.ReadOnly = True
            dtgrid.Font = New Font("Segoe UI", 12, FontStyle.Regular)
            dtgrid.ColumnHeadersVisible = False

            dtgrid.DataSource = todo.Copy
            dtgrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            myTabPage.Controls.Add(dtgrid)
            ' Applies the alternating row colours to every tab's grids, including the one just
            ' added.
            seleccionarTodo()
            ' Column 0 holds the labels; all value columns are right-aligned.
            For counter As Integer = 1 To dtgrid.Columns.Count - 1
                dtgrid.Columns(counter).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "crearTabs")
        End Try
    End Sub
    ''' <summary>
    ''' Right-aligns every column except the first in `gridReporte`, the form's own grid, not the
    ''' grids created on the tabs.
    ''' </summary>
    Private Sub formatoGrid()
        Try
            'le doy estilos a las columna del grid
            For counter As Integer = 1 To gridReporte.Columns.Count - 1
                gridReporte.Columns(counter).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "formatoGrid")
        End Try
    End Sub
    ''' <summary>
    ''' Visits each tab, selects it, and passes each of its grids to `AlternarColoresGrid`, then
    ''' returns to the first tab. It runs after each tab is created, so earlier tabs are coloured
    ''' again on every pass.
    ''' </summary>
    Private Sub seleccionarTodo()
        Try
            Dim index As Integer = 0
            For Each pestaña As TabPage In tbReporte.TabPages
                tbReporte.SelectedIndex = index
                For Each c As Control In pestaña.Controls
                    If TypeOf c Is DataGridView Then
                        funciones.AlternarColoresGrid(c)
                    End If
                Next
                index += 1
            Next
            tbReporte.SelectedIndex = 0
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "seleccionarTodo")
        End Try
    End Sub
    ''' <summary>
    ''' Exports each tab's grid to a sheet in one workbook, named after the tab, while showing
    ''' progress.
    ''' </summary>
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ProgressBarAreas.Visible = True
        Try


            Dim xlApp As Microsoft.Office.Interop.Excel.Application, xlLibro As Microsoft.Office.Interop.Excel.Workbook, xlsLibros As Microsoft.Office.Interop.Excel.Workbooks, rutaDestino As String = ""
            ' The Excel application and workbook are created before checking whether there is
            ' anything to export.
            xlApp = funciones.crearAppExcel
            xlsLibros = funciones.crearLibrosExcel(xlApp)
            xlLibro = funciones.crearLibroExcel(xlsLibros)
            If tbReporte.TabCount = 0 Then
                ShowMessage.ShowMsg("No hay datos que envíar a Excel")

                Exit Sub
            End If

            With funciones
                For Each pestaña As TabPage In tbReporte.TabPages
                    For Each c As Object In pestaña.Controls
                        If TypeOf c Is DataGridView Then
                            ' Each grid gets its own sheet in the shared workbook, named by the
                            ' tab text (zone description or "ZONA GENERAL").
                            funciones.GridAExcelPestaña(c, ProgressBarAreas, lblPorcentaje, xlApp, xlsLibros, xlLibro, pestaña.Text, False)
                        End If
                    Next
                Next
                ' Saving runs once, after all tabs have been written, with `rutaDestino` passed as
                ' it was initialised.
                .GuardarLibroExcel(rutaDestino, xlApp, xlsLibros, xlLibro)
            End With
            lblPorcentaje.Visible = False
            ProgressBarAreas.Visible = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSExcel_Click")
        End Try
    End Sub
End Class
