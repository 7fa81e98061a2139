' Builds a yearly average-ticket report with one row per active selling branch, filtered by the
' year in ComboAnio and the sale type picked with CheckMostrador or CheckTelefono. The sucursal
' table is read first to get the branches, and then one query per branch asks cnx.consulta for
' that branch's name plus, for each month from January to December, the ticket count, the sales
' total and their truncated quotient. Each returned row is copied by position into
' DataTicketPromedio. For every branch the steps run in a fixed order: query, read, close the
' reader, then call cnx.Desconectar.
Partial Public Class FormReporteAnual
    Inherits Form

    ''' <summary>
    ''' Works out no sums in VB: the database computes every count, total and average, and this
    ''' method only builds the SQL text and copies the values it gets back.
    ''' </summary>
    Private Sub TicketPromedio()

        Dim lector As MySql.Data.MySqlClient.MySqlDataReader
        Dim tablasucursal As New DataTable("tablaSucursal")
        Dim fila As Object
        Dim Anio As Integer = 0
        Dim domicilio As String = ""


        ' Anio is an Integer, so the trimmed combo text is converted implicitly; text that is not
        ' a number raises an InvalidCastException before any query runs.
        Anio = Trim(ComboAnio.Text)

        ' domicilio is a SQL fragment starting with "and" that is appended to every count and sum
        ' subquery, so all 24 subqueries per branch use the same sale-type filter.
        domicilio = ""
        ' CheckMostrador is tested first, so it wins when both boxes are checked.
        If CheckMostrador.Checked = True Then
            ' The = against a subquery needs tipoventa to hold at most one active row with
            ' mostrador=1; with no such row the comparison is NULL, no sale matches, and every
            ' month comes out as 0.
            domicilio = " and id_tipoventa=(select id_tipoventa from tipoventa where mostrador=1 and status=1) "
        Else
            ' Same single-row rule as the counter case, applied to the active tipoventa row
            ' flagged domicilio=1.
            If CheckTelefono.Checked = True Then
                domicilio = " and id_tipoventa=(select id_tipoventa from tipoventa where domicilio=1 and status=1) "
            Else
                ' With neither box checked, sales of both id_tipoventa 1 and 2 are counted
                ' together.
                domicilio = " and (id_tipoventa= 1 or id_tipoventa=2) "
            End If
        End If

        ' The column order matters: fila(0) is read as id_sucursal and fila(1) as nombre in the
        ' query below. There is no ORDER BY, so the report rows follow whatever order the database
        ' returns.
        tablasucursal = cnx.DataTable("select id_sucursal, nombre from sucursal where status = 1 and venta = 1")


        ' One round trip per branch, and each carries 24 subqueries (a count and a sum for each of
        ' the 12 months).
        For Each fila In tablasucursal.Rows

            ' For each month the select list sets @TotalTicket… to count(id_venta), which is 0
            ' when there are no sales, and @Total… to the sum of pagototal, wrapped in ifnull
            ' because a sum over no rows is NULL. The average then divides the two variables and
            ' truncates to 4 decimals without rounding: 1000 over 3 tickets gives 333.3333. With 0
            ' tickets, 0/0 yields NULL and the ifnull turns it into 0. The branch name is escaped
            ' because it is placed inside a quoted string literal. Only the average columns get
            ' month aliases, and the columns are later read by position.
            lector = cnx.consulta(
                    " select '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(fila(1).ToString()) & "' as SUCURSAL , " _
                  & " @TotalTicketMostradorEnero :=  " _
                  & " (select count(id_venta) from venta  " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 1   " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),  " _
                  & " @TotalMostradorEnero :=  " _
                  & " ifnull((select sum(ifnull(pagototal,0)) from venta " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 1  " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),0), " _
                  & "  @MediaMostradorEnero := truncate(ifnull(@TotalMostradorEnero / @TotalTicketMostradorEnero,0),4) as ENERO, " _
                  & " @TotalTicketMostradorFebrero :=  " _
                  & " (select count(id_venta) from venta  " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 2   " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ), " _
                  & " @TotalMostradorFebrero :=  " _
                  & " ifnull((select sum(ifnull(pagototal,0)) from venta " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 2  " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),0), " _
                  & "  @MediaMostradorFebrero := truncate(ifnull(@TotalMostradorFebrero / @TotalTicketMostradorFebrero,0),4)  as FEBRERO, " _
                  & " @TotalTicketMostradorMarzo :=  " _
                  & " (select count(id_venta) from venta  " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 3   " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),  " _
                  & " @TotalMostradorMarzo :=  " _
                  & " ifnull((select sum(ifnull(pagototal,0)) from venta " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 3  " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),0), " _
                  & "  @MediaMostradorMarzo := truncate(ifnull(@TotalMostradorMarzo / @TotalTicketMostradorMarzo,0),4) as MARZO, " _
                  & " @TotalTicketMostradorAbril :=  " _
                  & " (select count(id_venta) from venta  " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 4   " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ), " _
                  & " @TotalMostradorAbril :=  " _
                  & " ifnull((select sum(ifnull(pagototal,0)) from venta " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 4  " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),0), " _
                  & "  @MediaMostradorAbril := truncate(ifnull(@TotalMostradorAbril / @TotalTicketMostradorAbril,0),4)  as ABRIL, " _
                  & " @TotalTicketMostradorMayo :=  " _
                  & " (select count(id_venta) from venta  " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 5   " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ), " _
                  & " @TotalMostradorMayo :=  " _
                  & " ifnull((select sum(ifnull(pagototal,0)) from venta " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 5  " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),0), " _
                  & "  @MediaMostradorMayo := truncate(ifnull(@TotalMostradorMayo / @TotalTicketMostradorMayo,0),4)  as MAYO, " _
                  & " @TotalTicketMostradorJunio :=  " _
                  & " (select count(id_venta) from venta  " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 6   " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),  " _
                  & " @TotalMostradorJunio :=  " _
                  & " ifnull((select sum(ifnull(pagototal,0)) from venta " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 6  " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),0), " _
                  & "  @MediaMostradorJunio := truncate(ifnull(@TotalMostradorJunio / @TotalTicketMostradorJunio,0),4) as JUNIO, " _
                  & " @TotalTicketMostradorJulio :=  " _
                  & " (select count(id_venta) from venta  " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 7   " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),  " _
                  & " @TotalMostradorJulio :=  " _
                  & " ifnull((select sum(ifnull(pagototal,0)) from venta " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 7  " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),0) , " _
                  & "  @MediaMostradorJulio := truncate(ifnull(@TotalMostradorJulio / @TotalTicketMostradorJulio,0),4)  as JULIO, " _
                  & " @TotalTicketMostradorAgosto :=  " _
                  & " (select count(id_venta) from venta  " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 8   " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ) ,  " _
                  & " @TotalMostradorAgosto :=  " _
                  & " ifnull((select sum(ifnull(pagototal,0)) from venta " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 8  " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),0) , " _
                  & "  @MediaMostradorAgosto := truncate(ifnull(@TotalMostradorAgosto / @TotalTicketMostradorAgosto,0),4)  as AGOSTO, " _
                  & " @TotalTicketMostradorSeptiembre :=  " _
                  & " (select count(id_venta) from venta  " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 9   " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ) ,  " _
                  & " @TotalMostradorSeptiembre :=  " _
                  & " ifnull((select sum(ifnull(pagototal,0)) from venta " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 9  " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),0) , " _
                  & "  @MediaMostradorSeptiembre := truncate(ifnull(@TotalMostradorSeptiembre / @TotalTicketMostradorSeptiembre,0),4)  as SEPTIEMBRE, " _
                  & " @TotalTicketMostradorOctubre :=  " _
                  & " (select count(id_venta) from venta  " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 10   " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ) ,  " _
                  & " @TotalMostradorOctubre :=  " _
                  & " ifnull((select sum(ifnull(pagototal,0)) from venta " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 10  " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),0) , " _
                  & "  @MediaMostradorOctubre := truncate(ifnull(@TotalMostradorOctubre / @TotalTicketMostradorOctubre,0),4) as OCTUBRE, " _
                  & " @TotalTicketMostradorNoviembre :=  " _
                  & " (select count(id_venta) from venta  " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 11   " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ) , " _
                  & " @TotalMostradorNoviembre :=  " _
                  & " ifnull((select sum(ifnull(pagototal,0)) from venta " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 11  " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),0)  , " _
                  & "  @MediaMostradorNoviembre := truncate(ifnull(@TotalMostradorNoviembre / @TotalTicketMostradorNoviembre,0),4) as NOVIEMBRE, " _
                  & " @TotalTicketMostradorDiciembre :=  " _
                  & " (select count(id_venta) from venta  " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 12   " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ) , " _
                  & " @TotalMostradorDiciembre :=  " _
                  & " ifnull((select sum(ifnull(pagototal,0)) from venta " _
                  & " where year(fechaalta)='" & Anio & "' and month(fechaalta)= 12  " _
                  & " and id_sucursal= '" & fila(0) & "' and status=1 " & domicilio & " ),0)  ," _
                  & "  @MediaMostradorDiciembre := truncate(ifnull(@TotalMostradorDiciembre / @TotalTicketMostradorDiciembre,0),4) as DICIEMBRE;")

            ' A SELECT with no FROM returns one row, so this loop adds exactly one report row per
            ' branch.
            If lector.HasRows Then
                While lector.Read()

                    ' Copies all 37 columns (the name at index 0, then count, total and average
                    ' for each month in calendar order) into DataTicketPromedio by position. Its
                    ' columns must match this layout, and the rows are added to whatever it
                    ' already holds, since nothing here clears it first.
                    DataTicketPromedio.Rows.Add(
                        lector.GetValue(0),
                        lector.GetValue(1),
                        lector.GetValue(2),
                        lector.GetValue(3),
                        lector.GetValue(4),
                        lector.GetValue(5),
                        lector.GetValue(6),
                        lector.GetValue(7),
                        lector.GetValue(8),
                        lector.GetValue(9),
                        lector.GetValue(10),
                        lector.GetValue(11),
                        lector.GetValue(12),
                        lector.GetValue(13),
                        lector.GetValue(14),
                        lector.GetValue(15),
                        lector.GetValue(16),
                        lector.GetValue(17),
                        lector.GetValue(18),
                        lector.GetValue(19),
                        lector.GetValue(20),
                        lector.GetValue(21),
                        lector.GetValue(22),
                        lector.GetValue(23),
                        lector.GetValue(24),
                        lector.GetValue(25),
                        lector.GetValue(26),
                        lector.GetValue(27),
                        lector.GetValue(28),
                        lector.GetValue(29),
                        lector.GetValue(30),
                        lector.GetValue(31),
                        lector.GetValue(32),
                        lector.GetValue(33),
                        lector.GetValue(34),
                        lector.GetValue(35),
                        lector.GetValue(36)
                    )

                End While


            End If

            ' The reader is closed before cnx.Desconectar, once per branch, so the next branch's
            ' cnx.consulta starts with the previous reader already closed.
            lector.Close()

            cnx.Desconectar()
        Next


    End Sub


End Class
