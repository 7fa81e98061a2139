Imports System.Net
Imports System.Net.Mail
Imports System.Net.Security
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports DPFP
Imports System.Text
Imports System.Security.Cryptography
''' <summary>
''' Builds and sends the daily sales e-mail from the MySQL sales tables. The date in every query is
''' the database's date(now()).
''' </summary>
Public Class ClassEnviaCorreoTotales
    Dim message As New MailMessage()
    Dim smtp As New SmtpClient()
    Dim bandera As Boolean
    Public Sucursal As String = ""
    Public Mensaje As String = ""
    ''' <summary>
    ''' Shared state between the two public steps. ArmarCorreo stores the database server's current
    ''' date here, and Envia_Notificacion reads it for the subject line and for the heading above
    ''' the first table.
    ''' </summary>
    Dim FechaHoy As String = ""

    ''' <summary>
    ''' One ClassConexion serves every query in the class. Its consulta returns a MySqlDataReader
    ''' and DevolverCAMPO returns a single value. Each reader here is closed before Desconectar is
    ''' called.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Holds one row per branch and then the closing totals row, with all thirteen columns typed
    ''' String. LlenarTableSucursales fills it, and ArmarCorreo turns each of its rows into one HTML
    ''' table row.
    ''' </summary>
    Dim SucursalTable As New DataTable("SucursalTable")
    ''' <summary>
    ''' Collects the unsorted rows of the three unit-count queries run by LlenarTotales, in two
    ''' columns: the article or promotion label, and the quantity.
    ''' </summary>
    Dim TotalPaquetesTable As New DataTable("TotalPaquetesTable")
    ''' <summary>
    ''' The instance created here is replaced by the sorted copy that LlenarTotales builds with
    ''' DataView.ToTable, so this initial table's name and lack of columns never reach the mail.
    ''' </summary>
    Dim TotalPaquetesTableOrdenado As New DataTable("TotalPaquetesTable")

    ''' <summary>
    ''' Builds the branch summary table, then the item table, then sends. If the branch query fails,
    ''' its table is empty but the mail is still sent.
    ''' </summary>
    Public Sub ArmarCorreo()

        ' Starts the branch table: the opening tag with inline font and border styles, then
        ' thirteen header cells on a grey background. Data rows are appended after
        ' LlenarTableSucursales runs, and the tag is closed after the loop.
        Dim CorreoMensaje As String = "<TABLE style='font-family: verdana,arial,sans-serif; " &
            " font-size:11px; " &
            " color:#333333; " &
            " border-width: 1px; " &
            " border-color: #666666; " &
            " border-collapse: collapse;'>" &
            "<tr>  <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> SUCURSAL</th>  " &
            " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> FECHA CORTE </th>  " &
            " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> TOTAL EFECTIVO </th>  " &
            " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> TOTAL TARJETA </th>  " &
            " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> CORTESIAS </th>  " &
            " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> TOTAL TICKET  </th>  " &
            " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> TOTAL VENTA </th>  " &
            " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> TICKET MOSTR </th>  " &
            " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> TOTAL MOSTR </th>  " &
            " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> MEDIA MOSTR</th>  " &
            " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> TICKET TEL </th>  " &
            " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> TOTAL TEL </th>  " &
            " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'>  MEDIA TEL </th>  " &
            " </tr>"


        'LLENAMOS LAS SUCURSALES 
        LlenarTableSucursales()

        ' Taken from the database server so the date shown matches the date(now()) filters in
        ' every query, not the client clock.
        FechaHoy = cnx.DevolverCAMPO("ClassEnviaCorreo", "select date(NOW());")

        ' Cells row(0) to row(12) must stay in the same order as the 13 header cells above. The
        ' last row is the totals row with an empty branch name.
        For Each row As Object In SucursalTable.Rows

            ' row is typed Object, so row(n) is a late-bound call to the DataRow indexer. Cells 0
            ' and 1 hold the branch name and cut date and are left-aligned. Cells 2 to 12 hold
            ' amounts and counts and are right-aligned. Each value is already text because every
            ' column of SucursalTable is String.
            CorreoMensaje = CorreoMensaje & "<tr> " &
                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff;'>" &
                row(0) & " </td>  " &
                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff;'>" &
                row(1) & "</td>  " &
                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'>" &
                row(2) & "</td>  " &
                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'>" &
                row(3) & "</td>  " &
                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'>" &
                row(4) & "</td>  " &
                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'>" &
                row(5) & "</td>  " &
                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'>" &
                row(6) & "</td>  " &
                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'>" &
                row(7) & "</td>  " &
                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'>" &
                row(8) & "</td>  " &
                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'>" &
                row(9) & "</td>  " &
                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'>" &
                row(10) & "</td>  " &
                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'>" &
                row(11) & "</td>  " &
                " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'>" &
                row(12) & "</td>  " &
                " </tr>"
        Next


        ' Closes the branch table before the heading and the second table are appended.
        CorreoMensaje = CorreoMensaje & "</TABLE>"

        ' Heading for the per-article unit counts. The two line breaks before it separate it from
        ' the branch table above.
        CorreoMensaje = CorreoMensaje & "<br><br> <h1>Ventas por Desplazamiento</h1> <br>"
        ' The second table has two columns. Its second header reads TOTAL VENTA, but the cells
        ' under it come from the CANTIDAD column, which holds units sold, not money amounts.
        CorreoMensaje = CorreoMensaje & "<TABLE style='font-family: verdana,arial,sans-serif; " &
            " font-size:11px; " &
            " color:#333333; " &
            " border-width: 1px; " &
            " border-color: #666666; " &
            " border-collapse: collapse;'>" &
            "<tr>  <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> ARTICULO</th>  " &
            " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> TOTAL VENTA </th>  " &
            " </tr>"

        'lLENAMOS LOS TOTALES DE PAQUETES 
        LlenarTotales()


        ' Reads the sorted copy, so labels appear from most units to fewest. The alphabetical
        ' order of the first query is not kept.
        For Each row As Object In TotalPaquetesTableOrdenado.Rows

            ' row(0) is the article or promotion label and row(1) is the unit count for today.
            CorreoMensaje = CorreoMensaje & "<tr> " &
                        " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff;'>" &
                        row(0) & " </td>  " &
                        " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'8>" &
                        row(1) & "</td>  " &
                        " </tr>"
        Next



        ' Closes the second table. CorreoMensaje now holds both tables and is passed on as the
        ' body fragment.
        CorreoMensaje = CorreoMensaje & "</TABLE>"


        ' Both table fillers have finished and FechaHoy has been set by this point;
        ' Envia_Notificacion relies on FechaHoy for the subject and the heading.
        Envia_Notificacion(CorreoMensaje)


    End Sub

    ''' <summary>
    ''' Fills SucursalTable with one row per branch plus a final totals row. Every column is stored
    ''' as a string.
    ''' </summary>
    Private Sub LlenarTableSucursales()
        ' Stays Nothing if cnx.consulta throws, which is why the Finally block tests it before
        ' closing.
        Dim rs As MySqlDataReader
        ' Decimal holders for money: the cash and card day sums, the per-row counter and phone
        ' amounts, and the two averages.
        Dim vtaAcumulado, tarAcumulado, Mttomostrador, Mttotelefono, MttoMediaMostrador, MttoMediaTelefono As Decimal
        ' Per-row and day-long ticket counts for counter and phone sales. Each per-row count is
        ' also added to its day total, which later divides the matching amount.
        Dim TotTicketTelefono, TotTicketMostrador, TotDiaMostrador, TotDiaTelefono As Integer
        ' Despite their names, these carry reader column 11, the ticket count, not courtesy
        ' figures.
        Dim CortesiaAcumulado, totCortesias As Integer
        ' TotalVentaCortesia receives reader column 12. MySQL format() returns that column as text
        ' with two decimals and thousands separators, and the assignment converts it to Decimal.
        Dim TotalVentaCortesia, TotalVentaCortesiaAcumulado, ventaTelefono, ventaMostrador As Decimal
        ' Text of the cut date for the current row, or an empty string when the date is NULL.
        Dim FECHACOCIENTE As String = ""

        ' Assigning Nothing to a numeric local sets it to zero, so every sum starts at 0.
        vtaAcumulado = Nothing
        tarAcumulado = Nothing
        TotTicketMostrador = Nothing
        TotTicketTelefono = Nothing
        TotDiaMostrador = Nothing
        TotDiaTelefono = Nothing
        Mttomostrador = Nothing
        Mttotelefono = Nothing
        TotalVentaCortesia = Nothing
        CortesiaAcumulado = Nothing
        TotalVentaCortesiaAcumulado = Nothing
        totCortesias = Nothing
        ventaMostrador = Nothing
        ventaTelefono = Nothing
        MttoMediaMostrador = Nothing
        MttoMediaTelefono = Nothing

        ' Columns are added only on the first call, so reusing the instance does not duplicate
        ' them.
        If (SucursalTable.Columns.Contains("NOMBRE") = True) Then
            ' Clearing the rows but keeping the columns lets a second call rebuild the table,
            ' instead of appending a second set of branch rows under the first.
            SucursalTable.Rows.Clear()
        Else

            With SucursalTable
                ' The order of these thirteen columns matches the Rows.Add argument lists below
                ' and the header cells in ArmarCorreo. All three must change together.
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
                .Columns.Add("FECHACORTE", Type.GetType("System.String"))
                .Columns.Add("EFECTIVO", Type.GetType("System.String"))
                .Columns.Add("TARJETA", Type.GetType("System.String"))
                .Columns.Add("CORTESIA", Type.GetType("System.String"))
                .Columns.Add("TOTALTICKETS", Type.GetType("System.String"))
                .Columns.Add("TOTALVENTADIA", Type.GetType("System.String"))
                .Columns.Add("TOTALTICKETMOSTRADOR", Type.GetType("System.String"))
                .Columns.Add("TOTALMOSTRADOR", Type.GetType("System.String"))
                .Columns.Add("MEDIAMOSTRADOR", Type.GetType("System.String"))
                .Columns.Add("TOTALTICKETTELEFONO", Type.GetType("System.String"))
                .Columns.Add("TOTALTELEFONO", Type.GetType("System.String"))
                .Columns.Add("MEDIATELEFONO", Type.GetType("System.String"))
            End With

        End If

        ' Efectivo and Tarjeta each add four subqueries: counter, phone, consumo and fully paid
        ' sales, matched to the cash or credit payment type. cortesia sums the courtesy sale
        ' lines. All three columns are forced to 0 when FECHACORTE is NULL. The left join keeps a
        ' branch with no caja row, because IFNULL then substitutes today's date. A branch whose
        ' caja rows all carry other dates drops out of the result.
        Try
            ' Reader column order is relied on by position below: 0 NOMBRE, 1 FECHACORTE, 2
            ' Efectivo, 3 Tarjeta, 4 cortesia, 5-7 counter tickets/total/average, 8-10 phone
            ' tickets/total/average, 11 ticket count, 12 day total. Adding or moving a select item
            ' shifts every index.
            rs = cnx.consulta(" select s.NOMBRE,FECHACORTE," &
                              "  if(FECHACORTE is null,0," &
                              "  ifnull((select truncate(sum(vd.cantidad * vd.costo),2) from ventadetalle vd" &
                              "    inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)" &
                              "    where vd.id_sucursal = s.id_sucursal" &
                              "  and  v.todopagado=0 and date(vd.fechaalta)=date(now()) and vd.status=1" &
                              "   and v.id_tipoventa=(select id_tipoventa from tipoventa where mostrador=1 and status=1 limit 1)" &
                              "  and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where efectivo = 1 and status=1)) ,0)" &
                              "  /*as mostrador*/" &
                              "  +" &
                              "  ifnull((select truncate(sum(vd.cantidad * vd.costo),2) from ventadetalle vd" &
                              "  inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)" &
                              "  where vd.id_sucursal = s.id_sucursal" &
                              "  and date(vd.fechaalta)=date(now()) and vd.status=1" &
                              "   and v.id_tipoventa=(select id_tipoventa from tipoventa where domicilio=1 and v.todopagado=0 and status=1 limit 1)" &
                              "  and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where efectivo = 1 and status=1)) ,0)" &
                              "  /*as telefono, */" &
                              "  +" &
                              "  ifnull((select truncate(sum(vd.cantidad * vd.costo),2)  from ventadetalle vd" &
                              "  inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)" &
                              "  where vd.id_sucursal = s.id_sucursal And v.todopagado = 0" &
                              "  and date(vd.fechaalta)=date(now()) and vd.status=1" &
                              "   and v.id_tipoventa=(select id_tipoventa from tipoventa where consumo=1 and status=1 limit 0,1)" &
                              "  and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where efectivo = 1 and status=1)) ,0)" &
                              "  /*as consumos,  */" &
                              "  +" &
                              "  ifnull((select truncate(sum(vd.cantidad * vd.costo),2)   from ventadetalle vd" &
                              "  inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)" &
                              "  where vd.id_sucursal = s.id_sucursal" &
                              "  and v.todopagado=1 and date(vd.fechaalta)=date(now())" &
                              "  and  vd.status=1" &
                              "  and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where efectivo = 1 and status=1)),0)" &
                              "  /*as todopagados, */)" &
                              "  as Efectivo," &
                              "  if(FECHACORTE is null,0," &
                              "  ifnull((select truncate(sum(vd.cantidad * vd.costo),2) from ventadetalle vd" &
                              "    inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)" &
                              "   where(/*vd.id_articulo = a.id_articulo and*/ vd.id_sucursal = s.id_sucursal)" &
                              "  and  v.todopagado=0 and date(vd.fechaalta)=date(now()) and vd.status=1" &
                              "   and v.id_tipoventa=(select id_tipoventa from tipoventa where mostrador=1 and status=1 limit 1)" &
                              "   and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where credito = 1 and status=1)) ,0)" &
                              "  /*as mostradortarjeta, */" &
                              "  +" &
                              "  ifnull((select truncate(sum(vd.cantidad * vd.costo),2) from ventadetalle vd" &
                              "  inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)" &
                              "  where(/*vd.id_articulo = a.id_articulo and*/ vd.id_sucursal = s.id_sucursal)" &
                              "  and date(vd.fechaalta)=date(now()) and vd.status=1" &
                              "  and v.id_tipoventa=(select id_tipoventa from tipoventa where domicilio=1 and v.todopagado=0 and status=1 limit 1)" &
                              "  and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where credito = 1 and status=1)) ,0)" &
                              "  /*as telefonotarjeta,  */" &
                              "  +" &
                              "   ifnull((select truncate(sum(vd.cantidad * vd.costo),2)  from ventadetalle vd" &
                              "  inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)" &
                              "  where(/*vd.id_articulo = a.id_articulo and*/ vd.id_sucursal = s.id_sucursal and v.todopagado = 0)" &
                              "  and date(vd.fechaalta)=date(now()) and vd.status=1" &
                              "   and v.id_tipoventa=(select id_tipoventa from tipoventa where consumo=1 and status=1 limit 1)" &
                              "  and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where credito = 1 and status=1)) ,0)" &
                              "  /*as consumostarjeta, */" &
                              "  +" &
                              "  ifnull((select truncate(sum(vd.cantidad * vd.costo),2)  from ventadetalle vd" &
                              "   inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)" &
                              "  where /*vd.id_articulo = a.id_articulo and*/ vd.id_sucursal = s.id_sucursal" &
                              "  and v.todopagado=1 and date(vd.fechaalta)=date(now())" &
                              "  and  vd.status=1 /*and v.id_suctodopagado =  vd2.id_sucursal*/" &
                              "  and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where credito = 1 and status=1)) ,0)" &
                              "  /*as todopagadostarjeta, */" &
                              "  )" &
                              "  as Tarjeta," &
                              "  if(FECHACORTE is null,0,ifnull((select truncate(sum(vd.cantidad * vd.costo),2)" &
                              "  from ventadetalle vd" &
                              "     inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)" &
                              "  where /*vd.id_articulo = a.id_articulo and*/ vd.id_sucursal = s.id_sucursal" &
                              "  and  v.todopagado=0 and date(vd.fechaalta)=date(now()) and vd.status=1" &
                              "   and v.id_tipoventa=(select id_tipoventa from tipoventa where cortesia=1 and status=1 limit 0,1)) , 0))" &
                              "  as cortesia," &
                              "   @TotalTicketMostrador :=" &
                              "   (select count(id_venta) from venta" &
                              "   where date(fechaalta) =date(now())" &
                              "   and id_sucursal=s.id_sucursal and status=1" &
                              "   and id_tipoventa=(select id_tipoventa from tipoventa where mostrador=1 and status=1)" &
                              "  ) as TICKETMOSTRADOR," &
                              "   @TotalMostrador :=" &
                              "   ifnull((select sum(ifnull(pagototal,0)) from venta" &
                              "  where date(fechaalta) =date(now())" &
                              "    and id_sucursal=s.id_sucursal and status=1" &
                              "  and id_tipoventa=(select id_tipoventa from tipoventa where mostrador=1 and status=1)" &
                              "  ),0) as TOTALMOSTRADOR ," &
                              "   @MediaMostrador := truncate(ifnull(@totalMostrador / @TotalTicketMostrador,0),4) as MEDIAMOSTRADOR," &
                              "   @TotalTicketTelefono := (select count(id_venta) from venta" &
                              "  where date(fechaalta)=date(now())" &
                              "   and id_sucursal=s.id_sucursal and status=1" &
                              " and id_tipoventa=(select id_tipoventa from tipoventa where domicilio=1 and status=1)) as TICKETTELEFONO," &
                              "  @TotalTelefono :=  ifnull((select sum(ifnull(pagototal,0)) from venta" &
                              "  where date(fechaalta) =date(now())" &
                              "   and id_sucursal=s.id_sucursal and status=1" &
                              "  and id_tipoventa=(select id_tipoventa from tipoventa where domicilio=1 and status=1)),0) as TOTALTELEFONO," &
                              "   @MediaTelefono := truncate(ifnull(@totalTelefono / @TotalTicketTelefono,0),4) as MEDIATELEFONO," &
                              "  @TotalTickets := ifnull(@TotalTicketMostrador,0) + ifnull(@TotalTicketTelefono,0)," &
                              " @TOTALVENTADIA := format(ifnull(@TotalMostrador,0) + ifnull(@TotalTelefono,0),2)" &
                              "  /* @TotalTicketConsumo :=" &
                              "    (select count(id_venta) from venta" &
                              "   where date(fechaalta)=date(now()) and id_sucursal=s.id_sucursal and status=1" &
                              "   and id_tipoventa=(select id_tipoventa from tipoventa where CONSUMO=1 and status=1)" &
                              "  ) as TICKETCONSUMO," &
                              "   @TotalConsumo :=" &
                              "   ifnull((select sum(ifnull(pagototal,0)) from venta" &
                              "  where date(fechaalta) =date(now())" &
                              "    and id_sucursal=s.id_sucursal and status=1" &
                              "  and id_tipoventa=(select id_tipoventa from tipoventa where CONSUMO=1 and status=1)" &
                              "  ),0) as TOTALCONSUMO ," &
                              "   @MediaConsumo := truncate(ifnull(@TotalConsumo / @TotalTicketConsumo,0),4) as MEDIACONSUMO, */" &
                              "  from sucursal s left join caja c on (c.id_sucursal=s.ID_SUCURSAL)" &
                              "  where" &
                              "    s.status=1 and s.VENTA=1 and IFNULL(date(c.FECHAALTA),date(now()))=date(now());")

            ' With no rows the loop is skipped, and only the totals row, with every sum at 0, is
            ' added.
            If (rs.HasRows) Then

                ' Each Read advances to the next branch. GetValue returns DBNull for a NULL
                ' column, which is why every position is tested before it is used.
                While rs.Read
                    ' A branch with no cut date shows a blank date cell instead of failing the
                    ' string conversion.
                    If (rs.GetValue(1) IsNot DBNull.Value) Then
                        FECHACOCIENTE = rs.GetValue(1)
                    Else
                        FECHACOCIENTE = ""
                    End If

                    ' NULL reader values count as 0, so a branch with no sales leaves the running
                    ' totals unchanged.
                    If (rs.GetValue(2) IsNot DBNull.Value) Then
                        ' Efectivo is the sum of four truncated subtotals. Adding it here builds
                        ' the cash figure of the totals row.
                        vtaAcumulado += rs.GetValue(2)
                    Else
                        vtaAcumulado += 0
                    End If

                    ' Tarjeta is the credit-payment counterpart of Efectivo and builds the card
                    ' figure of the totals row.
                    If (rs.GetValue(3) IsNot DBNull.Value) Then
                        tarAcumulado += rs.GetValue(3)
                    Else
                        tarAcumulado += 0
                    End If

                    ' Column 5 is a MySQL COUNT, which the reader returns as a 64-bit integer and
                    ' the assignment narrows to Integer. It is also added to the day's counter
                    ' tickets.
                    If (rs.GetValue(5) IsNot DBNull.Value) Then
                        TotTicketMostrador = rs.GetValue(5)
                        TotDiaMostrador += TotTicketMostrador
                    Else
                        TotTicketMostrador = 0
                        TotDiaMostrador += TotTicketMostrador
                    End If

                    ' Column 6 is the branch's sum of counter pagototal. ventaMostrador
                    ' accumulates it as the numerator of the totals-row average.
                    If (rs.GetValue(6) IsNot DBNull.Value) Then
                        Mttomostrador = rs.GetValue(6)
                        ventaMostrador = ventaMostrador + Mttomostrador
                    Else
                        Mttomostrador = 0
                        ventaMostrador = ventaMostrador + Mttomostrador
                    End If

                    ' Column 7 is computed in the query from user variables set earlier in the
                    ' same row: TOTALMOSTRADOR divided by TICKETMOSTRADOR, truncated to four
                    ' decimals. MySQL user variable names ignore case, so @totalMostrador reads
                    ' @TotalMostrador. With zero tickets the division yields NULL and ifnull turns
                    ' it into 0. Example: 1000 over 8 tickets gives 125.0000. This branch average
                    ' appears only in its own row.
                    If (rs.GetValue(7) IsNot DBNull.Value) Then
                        MttoMediaMostrador = rs.GetValue(7)
                    Else
                        MttoMediaMostrador = 0
                    End If

                    ' Phone columns 8 to 10 follow the same pattern as counter columns 5 to 7.
                    If (rs.GetValue(8) IsNot DBNull.Value) Then
                        TotTicketTelefono = rs.GetValue(8)
                        TotDiaTelefono += TotTicketTelefono
                    Else
                        TotTicketTelefono = 0
                        TotDiaTelefono += TotTicketTelefono
                    End If

                    ' ventaTelefono accumulates the phone amounts as the numerator of the phone
                    ' average in the totals row.
                    If (rs.GetValue(9) IsNot DBNull.Value) Then
                        Mttotelefono = rs.GetValue(9)
                        ventaTelefono = ventaTelefono + Mttotelefono
                    Else
                        Mttotelefono = 0
                        ventaTelefono = ventaTelefono + Mttotelefono
                    End If

                    ' Like column 7, this branch's phone average is shown only in its own row. The
                    ' totals row recomputes it from the sums.
                    If (rs.GetValue(10) IsNot DBNull.Value) Then
                        MttoMediaTelefono = rs.GetValue(10)
                    Else
                        MttoMediaTelefono = 0
                    End If

                    ' Column 11 is counter tickets plus phone tickets. Consumo tickets are not
                    ' part of it, because the query adds only those two counts.
                    If (rs.GetValue(11) IsNot DBNull.Value) Then
                        totCortesias = rs.GetValue(11)
                        CortesiaAcumulado += totCortesias
                    Else
                        totCortesias = 0
                        CortesiaAcumulado += totCortesias
                    End If

                    ' Column 12 already adds counter and phone pagototal in the query. Converting
                    ' its formatted text lets it join the running total.
                    If (rs.GetValue(12) IsNot DBNull.Value) Then
                        TotalVentaCortesia = rs.GetValue(12)
                        TotalVentaCortesiaAcumulado = TotalVentaCortesiaAcumulado + TotalVentaCortesia
                    Else
                        TotalVentaCortesia = 0
                        TotalVentaCortesiaAcumulado = TotalVentaCortesiaAcumulado + TotalVentaCortesia
                    End If

                    ' Reader columns 11 and 12 are the query's @TotalTickets and @TOTALVENTADIA.
                    ' Through totCortesias and TotalVentaCortesia they fill TOTALTICKETS and
                    ' TOTALVENTADIA, while column 4 goes straight into CORTESIA.
                    SucursalTable.Rows.Add(rs.GetValue(0), FECHACOCIENTE, rs.GetValue(2), rs.GetValue(3), rs.GetValue(4), totCortesias, TotalVentaCortesia, TotTicketMostrador, Mttomostrador, MttoMediaMostrador, TotTicketTelefono, Mttotelefono, MttoMediaTelefono)

                End While


            End If

            ' Recomputed from the day's sums so the totals row is weighted by tickets. Example: 10
            ' counter tickets for 1000 and 30 for 1500 give 2500 / 40 = 62.50. Averaging the
            ' branch averages 100 and 50 would give 75. With no tickets the average stays 0
            ' instead of dividing by zero.
            If (TotDiaMostrador > 0) Then
                ' Format rounds to two decimals and returns text, which is converted back into the
                ' Decimal. Example: 1000 / 3 = 333.333... becomes 333.33 in the totals row.
                MttoMediaMostrador = Format(ventaMostrador / TotDiaMostrador, "##,##0.00")
            Else
                MttoMediaMostrador = 0
            End If

            ' Uses the same rounding for phone sales. The whole day's phone amount is divided by
            ' all phone tickets across branches.
            If (TotDiaTelefono > 0) Then
                MttoMediaTelefono = Format(ventaTelefono / TotDiaTelefono, "##,##0.00")
            Else
                MttoMediaTelefono = 0
            End If

            ' The totals row puts its label in the FECHA CORTE column and leaves CORTESIA blank,
            ' because column 4 is never summed. Its averages come from the summed totals, not from
            ' the branch averages.
            SucursalTable.Rows.Add("", "TOTAL DE VENTAS: ", vtaAcumulado, tarAcumulado, "", CortesiaAcumulado, TotalVentaCortesiaAcumulado,
                            TotDiaMostrador, ventaMostrador, MttoMediaMostrador, TotDiaTelefono, ventaTelefono, MttoMediaTelefono)

        Catch ex1 As MySqlException
        Catch ex As Exception
        Finally
            ' Runs on success and on failure, so the reader is closed and the connection released.
            If rs IsNot Nothing Then rs.Close()
            ' Comes after the reader is closed, so the connection is released only once its reader
            ' is done.
            cnx.Desconectar()
        End Try

    End Sub

    ''' <summary>
    ''' Wraps the HTML tables from ArmarCorreo in a full HTML document and sends it over SMTP.
    ''' Failures end in a message box instead of an exception, so the caller cannot tell whether the
    ''' mail went out.
    ''' </summary>
    Public Sub Envia_Notificacion(ByVal CorreoMensaje As String)
        ' The local message shadows the class field of the same name. The client and the message
        ' are both disposed in the Finally block below.
        Dim ClienteSMTP = New SmtpClient()
        Dim message = New MailMessage()
        Dim host As String

        ' The mail host is read from configuracionesauditoria on every send. If that row's value
        ' changes, the server changes without a rebuild.
        host = cnx.DevolverCAMPO("ClassCorreoSucesos", "Select valor from configuracionesauditoria where configuracion = 'IP o HOST CORREO ELECTRONICO'")


        'configuracion del servidor

        ' Comenzamo a definir los parametros del servidor
        With ClienteSMTP
            ' The From address below uses the same account, so changing the sender means changing
            ' both.
            .Credentials = New System.Net.NetworkCredential("notificaciones@correo.example", "<SMTP_PASSWORD>")
            ' The client connects to whatever value DevolverCAMPO returned for the configuration
            ' row when Send runs.
            .Host = host
            .Port = 465
            .EnableSsl = True

        End With

        'configuramos el correo a enviar

        With message
            ' Both recipients receive the same message. Each further recipient needs its own
            ' To.Add.
            .To.Add("destinatario1@correo.example")
            .To.Add("destinatario2@correo.example")
            ' The sender's display name is encoded as UTF-8, matching the subject and body
            ' encodings below.
            .From = New System.Net.Mail.MailAddress("notificaciones@correo.example", "Notificaciones Ventas", System.Text.Encoding.UTF8)
            ' FechaHoy is set in ArmarCorreo. Calling this method directly leaves the date empty
            ' in the subject and heading.
            .Subject = "Total de Ventas del dia:  '" & FechaHoy & "'"
            ' UTF-8 subject encoding keeps non-ASCII characters in the subject intact.
            .SubjectEncoding = System.Text.Encoding.UTF8
            ' The body places a logo image loaded from a remote address and a heading with the
            ' server date in parentheses, then the tables, all inside html and body tags.
            .Body = " <html> <head>  </head>  <body>  <div align='left'> <img src='http://www.empresa.example/images/logo.png' alt='LOGO'></div> " &
        " <h1>Ventas por Sucursal (" & FechaHoy & ")  </h1>" &
        " <br>" & CorreoMensaje & " </body>  </html>"


            ' Without this flag the tags would be delivered as plain text.
            .IsBodyHtml = True
            .BodyEncoding = System.Text.Encoding.UTF8
            .Priority = MailPriority.Normal

            ' The callback below is assigned to the static ServicePointManager, so it applies
            ' process-wide and not only to this client. It accepts a server certificate only when
            ' SslPolicyErrors is None.
            Try
                'validamos el certificado ssl

                '======================================================================================
                ServicePointManager.ServerCertificateValidationCallback = Function(s As Object,
                            certificate As System.Security.Cryptography.X509Certificates.X509Certificate,
                            chain As System.Security.Cryptography.X509Certificates.X509Chain,
                            errores As SslPolicyErrors) errores = SslPolicyErrors.None
                '=======================================================================================

                'enviamos el mensaje
                ClienteSMTP.Send(message)


            Catch ex1 As MySqlException
                ' Every exception during sending shows a message box.
                MsgBox("Error al enviar Correo")
            Catch ex2 As SmtpException
                MsgBox("Error al enviar Correo")
            Catch ex As Exception
                MsgBox("Error al enviar Correo")
            Finally
                ' Runs after both success and failure, so the SMTP client and the message are
                ' released on every path through Send.
                ClienteSMTP.Dispose()
                message.Dispose()
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Builds the per-article unit query as fixed text. It takes no parameters, because the day
    ''' comes from date(now()) on the server.
    ''' </summary>
    Private Function DevolverConsulta() As String
        Dim consulta As String = ""
        ' Units per article are today's units, minus its own units sold inside any promotion,
        ' minus units sold under it as another article's promo, plus those of the latter that
        ' belong to linked promotions. Example: 20 - 5 - 3 + 2 = 14. No branch filter, so counts
        ' cover all branches.
        consulta = "select nombre as articulo ," &
                    "  @TOTAL :=" &
                    "   ifnull(" &
                    "   (select truncate(sum(IFNULL(vd.cantidad,0)),0)" &
                    "   -" &
                    "   /*restar articulos promocion */" &
                    "   ifnull((select truncate(sum(IFNULL(vd2.cantidad,0)),0)" &
                    "    from ventadetalle vd2" &
                    "  where status = 1 And vd2.id_articulo = vd.id_articulo" &
                    "  and date(vd2.fechaalta)  = date(now()) and id_promocion is not null), 0" &
                    "   )" &
                    "  /*  ******  */" &
                    "    -" &
                    "  /*restar articulos promocion */" &
                    "    ifnull(" &
                    "  (select truncate(sum(IFNULL(vd2.cantidad,0)),0)" &
                    "   from ventadetalle vd2" &
                    "   where status = 1" &
                    "  and vd2.id_articulopromo=vd.id_articulo and vd2.id_articulopromo <> vd2.id_articulo" &
                    "    and date(vd2.fechaalta)  = date(now())" &
                    "   and id_promocion is not null)" &
                    "  , 0" &
                    "  )" &
                    "    /* ****** */" &
                    "   +" &
                    "  /*aumentar articulos promocion */" &
                    "     ifnull(" &
                    "  (select truncate(sum(IFNULL(vd2.cantidad,0)),0)" &
                    "   from ventadetalle vd2 inner join promocion p on (p.id_promocion=vd2.id_promocion)" &
                    "  where vd2.status = 1 And vd2.id_articulopromo = vd.id_articulo And vd2.id_articulopromo <> vd2.id_articulo" &
                    "  and date(vd2.fechaalta)  = date(now())" &
                    "    /* and vd2.id_sucursal=2*/" &
                    "  and vd2.id_promocion is not null and ligadoarticulo=1), 0)" &
                    "  /* ****** */" &
                    "   from ventadetalle vd" &
                    " where status=1 and vd.id_articulo=a.id_articulo" &
                    "   and date(vd.fechaalta)  = date(now())) , 0)  as TOTAL" &
                    "    from articulo a" &
                    " where status=1 /*and venta=1*/ and precioventa>0 /*and compuesto=1 and produccion=0*/" &
                    "   and" &
                    "  ifnull(" &
                    "   (select truncate(sum(IFNULL(vd.cantidad,0)),0)" &
                    "   -" &
                    "   /*restar articulos promocion */" &
                    "   ifnull((select truncate(sum(IFNULL(vd2.cantidad,0)),0)" &
                    "    from ventadetalle vd2" &
                    "  where status = 1 And vd2.id_articulo = vd.id_articulo" &
                    "  and date(vd2.fechaalta)  = date(now()) and id_promocion is not null), 0" &
                    "   )" &
                    "  /*  ******  */" &
                    "    -" &
                    "  /*restar articulos promocion */" &
                    "    ifnull(" &
                    "  (select truncate(sum(IFNULL(vd2.cantidad,0)),0)" &
                    "   from ventadetalle vd2" &
                    "   where status = 1" &
                    "  and vd2.id_articulopromo=vd.id_articulo and vd2.id_articulopromo <> vd2.id_articulo" &
                    "    and date(vd2.fechaalta)  = date(now())" &
                    "   and id_promocion is not null)" &
                    "  , 0" &
                    "  )" &
                    "    /* ****** */" &
                    "   +" &
                    "  /*aumentar articulos promocion */" &
                    "     ifnull(" &
                    "  (select truncate(sum(IFNULL(vd2.cantidad,0)),0)" &
                    "   from ventadetalle vd2 inner join promocion p on (p.id_promocion=vd2.id_promocion)" &
                    "  where vd2.status = 1 And vd2.id_articulopromo = vd.id_articulo And vd2.id_articulopromo <> vd2.id_articulo" &
                    "  and date(vd2.fechaalta)  = date(now())" &
                    "    /* and vd2.id_sucursal=2*/" &
                    "  and vd2.id_promocion is not null and ligadoarticulo=1), 0)" &
                    "  /* ****** */" &
                    "   from ventadetalle vd" &
                    " where status=1 and vd.id_articulo=a.id_articulo" &
                    "   and date(vd.fechaalta)  = date(now())) , 0) > 0" &
                    "  order by nombre;  "


        ' MySQL cannot use a select alias in WHERE, so the TOTAL expression is written twice and
        ' any change to the formula must be made in both copies. truncate(...,0) drops fractions,
        ' so 2.7 units count as 2. An article with no lines today gets NULL sums, the outer ifnull
        ' turns them into 0, and the >0 filter drops the article.
        Return consulta
    End Function
    ''' <summary>
    ''' Lists only active promotions with ligadoarticulo = 0. TOTAL counts today's active lines in
    ''' which that promotion's component was sold under the applying article.
    ''' </summary>
    Private Function DevolverConsultaPromo() As String
        Dim consulta As String = ""
        ' One row per applying article and promotion component of each non-linked promotion,
        ' labelled "article promotion". A promotion with several detail rows yields several rows
        ' with the same label. As in the other queries, the >0 filter repeats TOTAL.
        consulta = "select concat(a.nombre,' ',p.nombre) as articulo" &
                    "   , @TOTAL :=" &
                    "     ifNULL(" &
                    "  (select truncate(" &
                    "   sum(cantidad),0)" &
                    "    from ventadetalle vd2" &
                    "   where" &
                    "    vd2.id_articulo = pd.id_articulo" &
                    "  and vd2.id_articulopromo = a.id_articulo" &
                    "   and vd2.status=1" &
                    "  and vd2.ID_PROMOCION = p.id_promocion" &
                    "  and  date(vd2.fechaalta) = date(now())), 0)" &
                    "   as TOTAL" &
                    "   from articulo a" &
                    "  inner join promocionaplica pa on (pa.id_articulo = a.id_articulo)" &
                    "   inner join promocion p on (pa.id_promocion = p.id_promocion)" &
                    "   inner join promociondetalle pd on (pd.id_promocion=p.id_promocion)" &
                    "   where ligadoarticulo=0 and p.status=1" &
                    "  and" &
                    "  ifNULL(" &
                    "  (select truncate(" &
                    "   sum(cantidad),0)" &
                    "    from ventadetalle vd2" &
                    "   where" &
                    "    vd2.id_articulo = pd.id_articulo" &
                    "  and vd2.id_articulopromo = a.id_articulo" &
                    "   and vd2.status=1" &
                    "  and vd2.ID_PROMOCION = p.id_promocion" &
                    "  and  date(vd2.fechaalta) = date(now())), 0) > 0;"

        ' LlenarTotales runs the returned text as the second of its three queries.
        Return consulta
    End Function
    ''' <summary>
    ''' Lists promotions with ligadoarticulo = 1, one row per component article. The label is the
    ''' promotion name alone, so two components of one promotion give two rows with the same name.
    ''' </summary>
    Private Function DevolverConsultaPromo2() As String
        Dim consulta As String = ""
        ' Grouping by pd.id_articulo while selecting p.nombre needs MySQL with ONLY_FULL_GROUP_BY
        ' off. When an article is in several linked promotions, only one promotion name is shown.
        ' TOTAL counts the article's units under any promotion, not only p.
        consulta = " select p.nombre" &
                    "   , @TOTAL :=" &
                    "    ifNULL(" &
                    "  (select truncate(sum(vd2.cantidad),0)" &
                    "   from ventadetalle vd2" &
                    "    where" &
                    "  vd2.id_articulo = pd.id_articulo" &
                    "  and vd2.status=1 and vd2.id_promocion is not null" &
                    "   and  date(vd2.fechaalta) = date(now())" &
                    ") , 0 )" &
                    "        as TOTAL" &
                    "   from articulo a" &
                    "  inner join promociondetalle pd on (pd.id_articulo=a.id_articulo)" &
                    "  inner join promocion p on (pd.id_promocion = p.id_promocion)" &
                    "  where ligadoarticulo=1 and p.status=1" &
                    " and ifNULL(" &
                    "  (select truncate(sum(vd2.cantidad),0)" &
                    "   from ventadetalle vd2" &
                    "    where" &
                    "  vd2.id_articulo = pd.id_articulo" &
                    "  and vd2.status=1 and vd2.id_promocion is not null" &
                    "   and  date(vd2.fechaalta) = date(now())" &
                    ") , 0 ) > 0" &
                    " group by pd.id_articulo;"

        ' LlenarTotales runs this text third. Its rows follow those of the other two queries until
        ' the sort.
        Return consulta
    End Function

    ''' <summary>
    ''' Collects units sold today from plain articles, non-linked promotions and linked promotions,
    ''' keeping only totals above 0, then sorts highest first.
    ''' </summary>
    Private Sub LlenarTotales()

        Dim rs As MySqlDataReader

        ' Columns are created on the first call only. Later calls just clear rows, so the three
        ' result sets always land in the same two columns.
        If (TotalPaquetesTable.Columns.Contains("ARTICULO") = True) Then
            TotalPaquetesTable.Rows.Clear()
        Else
            With TotalPaquetesTable
                .Columns.Add("ARTICULO", Type.GetType("System.String"))
                ' The queries return truncate(...,0) results, which are whole numbers, so they fit
                ' this Int32 column when Rows.Add converts them.
                .Columns.Add("CANTIDAD", Type.GetType("System.Int32"))
            End With
        End If

        ' Each reader is closed before the next query, since a MySQL connection carries one open
        ' reader at a time. Unlike LlenarTableSucursales, failures here are not caught, so
        ' ArmarCorreo stops before sending.
        rs = cnx.consulta(DevolverConsulta())


        ' When HasRows is false the loop is skipped, but the reader is still closed below.
        If (rs.HasRows) Then
            While rs.Read
                ' Rows from all three queries share one table. An article can appear both under
                ' its own name and as part of a promotion label.
                TotalPaquetesTable.Rows.Add(rs.GetValue(0), rs.GetValue(1))
            End While
        End If
        ' The reader is closed before Desconectar, the same order the Finally block in
        ' LlenarTableSucursales uses.
        rs.Close()
        cnx.Desconectar()


        ' The second query adds the non-linked promotion rows, each labelled with the article name
        ' and the promotion name.
        rs = cnx.consulta(DevolverConsultaPromo())


        If (rs.HasRows) Then
            While rs.Read
                TotalPaquetesTable.Rows.Add(rs.GetValue(0), rs.GetValue(1))
            End While
        End If
        rs.Close()
        cnx.Desconectar()

        ' The third query adds the linked promotion rows, each labelled with the promotion name
        ' only.
        rs = cnx.consulta(DevolverConsultaPromo2())


        If (rs.HasRows) Then
            While rs.Read
                TotalPaquetesTable.Rows.Add(rs.GetValue(0), rs.GetValue(1))
            End While
        End If
        ' After this close the table holds all three result sets, still in query order until the
        ' DataView sorts them.
        rs.Close()
        cnx.Desconectar()

        'ORDENADO DE MAYOR A MENOR 
        Dim dv As DataView = New DataView(TotalPaquetesTable)
        ' CANTIDAD is Int32, so the sort is numeric: 10 ranks above 9. This overrides the "order
        ' by nombre" in DevolverConsulta.
        dv.Sort = "CANTIDAD DESC"
        ' ToTable builds a new table each call, so ArmarCorreo must read
        ' TotalPaquetesTableOrdenado only after LlenarTotales returns.
        TotalPaquetesTableOrdenado = dv.ToTable()

    End Sub


End Class
