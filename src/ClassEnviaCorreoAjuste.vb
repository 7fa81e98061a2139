' Builds and emails an HTML report of one branch's inventory adjustments for one day. ArmarCorreo
' is the entry point. It calls MostrarAjustes to load that day's adjustment rows from MySQL into
' the shared TotalPaquetesTable. It then renders the rows as an HTML table while summing shortage
' and surplus values, and passes the table and both totals to Envia_Notificacion, which wraps them
' in a page template and sends it over SMTP. FechaHoy and Sucursal must be set before ArmarCorreo
' is called, because they filter the query and also appear in the subject and body.
Imports MySql.Data.MySqlClient
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Net.Mail

Public Class ClassEnviaCorreoAjuste

    ''' <summary>
    ''' A single connection helper is shared by the SMTP host lookup, the adjustments query and the
    ''' error logging. MostrarAjustes disconnects it after reading.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim message As New System.Net.Mail.MailMessage
    Dim smtp As New System.Net.Mail.SmtpClient()
    ''' <summary>
    ''' This value is compared against the date part of fechainventario inside a quoted SQL literal,
    ''' so it must be text that MySQL can compare with a DATE, such as year-month-day. It is also
    ''' printed in the subject and body.
    ''' </summary>
    Public FechaHoy As String = ""
    ''' <summary>
    ''' This value is matched against id_sucursal in the adjustments query and shown in the mail
    ''' subject.
    ''' </summary>
    Public Sucursal As String = ""
    ''' <summary>
    ''' The table is kept between calls so its columns are created only once. Each later call to
    ''' MostrarAjustes clears only its rows.
    ''' </summary>
    Dim TotalPaquetesTable As New DataTable("TotalPaquetesTable")
    ''' <summary>
    ''' Sends one HTML message. CorreoMensaje is spliced into the template as raw HTML, which lets
    ''' ArmarCorreo pass a whole table. The two totals are printed with CStr, so their number format
    ''' follows the current culture.
    ''' </summary>
    Public Sub Envia_Notificacion(CorreoMensaje As String, TotalFaltantes As Decimal, TotalSobrantes As Decimal)
        Dim cuerpoMensaje As String = ""

        ' The client and message are created on each call and disposed in the Finally block, so
        ' repeated calls never share them.
        Dim SmtpMail As New System.Net.Mail.SmtpClient()
        Dim Mail As New System.Net.Mail.MailMessage()
        ' The SMTP host is read from the configuracionesauditoria row for the mail host on every
        ' send, so a change to that row applies on the next call.
        Dim miIP As String = cnx.DevolverCAMPO("ClassCorreoSucesos", "Select valor from configuracionesauditoria where configuracion = '" & "IP o HOST CORREO ELECTRONICO" & "'")
        With SmtpMail
            .Credentials = New Net.NetworkCredential("notificaciones@tienda.example", "<SMTP_PASSWORD>")
            .Host = miIP
            .Port = 465
            .EnableSsl = True

        End With

        With Mail
            'destinatario
            .To.Add("destinatario@correo.example")

            'emisor
            .From = New System.Net.Mail.MailAddress("notificaciones@tienda.example", "Notificaciones Tienda Ejemplo", System.Text.Encoding.UTF8)

            ' The date is wrapped in single quotes inside the subject text, followed by the branch
            ' value.
            .Subject = "Ajustes del dia:  '" & FechaHoy & "' de la sucursal " & Sucursal


            .SubjectEncoding = System.Text.Encoding.UTF8

            ' Three values are spliced into the template: the surplus and shortage totals in the
            ' sidebar, FechaHoy below them, and CorreoMensaje in the content column under the
            ' Totales heading.
            cuerpoMensaje = "  <html lang='en'>  <head>  <meta content='text/html; charset=utf-8' http-equiv='Content-Type'>  <style type='text/css'>  a:hover { text-decoration: none !important; } .header h1 {color: #FFF !important; font: bold 32px Helvetica, Arial, sans-serif; margin: 0; padding: 0; line-height: 40px;}  .header p {color: #c6c6c6; font: bold 12px Helvetica, Arial, sans-serif; margin: 0; padding: 0; line-height: 18px;}  .sidebar table.toc-table  { color: #767676; margin: 0; padding: 0; font-size: 12px;font-family: Helvetica, Arial, sans-serif; }  .sidebar table.toc-table td {padding: 0 0 5px; margin: 0;}  .sidebar h4{color:#333 !important; font-size: 12px;line-height: 16px;font-family: Helvetica, Arial, sans-serif; margin: 0; padding: 0;}  .sidebar p {color: #989898; font-size: 11px;line-height: 16px;font-family: Helvetica, Arial, sans-serif; margin: 0; padding: 0;}  .sidebar p a{color: #0eb6ce; text-decoration: none;}  .content h2 {color:#646464 !important; font-weight: bold; margin: 0; padding: 0; line-height: 26px; font-size: 18px; font-family: Helvetica, Arial, sans-serif;  }  .content p {color:#767676; font-weight: normal; margin: 0; padding: 0; line-height: 20px; font-size: 12px;font-family: Helvetica, Arial, sans-serif;}  .content a {color: #0eb6ce; text-decoration: none;}  .footer p {font-size: 11px; color:#7d7a7a; margin: 0; padding: 0; font-family: Helvetica, Arial, sans-serif;}  .footer a {color: #0eb6ce; text-decoration: none;}  </style>  </head>  <body style='margin: 0; padding: 0; ' bgcolor='#4b4b4b'>  <!-- header-->  <table cellpadding='0' cellspacing='0' border='0' align='center' width='100%' style='padding: 35px 0;' bgcolor='#4b4b4b'>  <tr>  <td align='center' style='margin: 0; padding: 0; ' >  <table cellpadding='0' cellspacing='0' border='0' align='center' width='900' style='font-family: Helvetica, Arial, sans-serif;background:#2a2a2a;' class='header'>  <tr>  <td width='600' align='left' style='padding: font-size: 0; line-height: 0; height: 7px;' height='7' colspan='2'></td>  </tr>  <tr>  <td width='20'style='font-size: 0px;'><img src='http://tienda.example/images/logo.png' alt='TIENDA EJEMPLO' height='130' width='210'></td>  <td width='580' align='left' style='padding: 18px 0 10px;'>  <h1 style='color: #47c8db; font: bold 32px Helvetica, Arial, sans-serif; margin: 3; padding: 3; line-height: 40px;'>Reporte de Inventario</h1>   <p style='color: #c6c6c6; font: normal 12px Helvetica, Arial, sans-serif; margin: 3; padding: 3; line-height: 18px;'>Ajustes del Area: </p>  </td>  </tr>  </table>  <!-- header-->  <table cellpadding='0' cellspacing='0' border='0' align='center' width='900' style='font-family: Helvetica, Arial, sans-serif; background: #fff;' bgcolor='#fff'>  <tr> <td width='186' valign='top' align='left' style='font-family: Helvetica, Arial, sans-serif; ' bgcolor='#fff' class='sidebar'><table cellpadding='0' cellspacing='0' border='0'  style='color: #717171; font: normal 11px Helvetica, Arial, sans-serif; margin: 0; padding: 0;' width='186'><tr><td style='padding: 25px 0 7px 20px;'  valign='top' align='left'><h3 style='color:#646464; font-weight: bold; margin: 0; padding: 0; line-height: 18px; font-size: 18px;font-family: Helvetica, Arial, sans-serif;'>Almacen</h3></td><tr><tr> <td style='padding: 20px 0 7px 20px;'  valign='top' align='left'>	<h3 style='color:#646464; font-weight: bold; margin: 0; padding: 0; line-height: 18px; font-size: 18px; font-family: Helvetica, Arial, sans-serif; '>Sobrantes: $ " & CStr(TotalSobrantes) & "</h3>  </td>  <tr> <tr> <td style='padding: 20px 0 7px 20px;'  valign='top' align='left'>	<h3 style='color:#646464; font-weight: bold; margin: 0; padding: 0; line-height: 18px; font-size: 18px; font-family: Helvetica, Arial, sans-serif; '>Faltantes: $ " & CStr(TotalFaltantes) & "</h3>  </td>  <tr>  <tr> " & " <td style='padding: 5px 5px 8px 20px; font-family: Helvetica, Arial, sans-serif;'>			 <h4 style='color:#646464; font-size: 12px;line-height: 16px;font-family: Helvetica, Arial, sans-serif; margin: 0; padding: 0;'>Fecha: " & FechaHoy & "</h4></td>  </tr> 	<tr>  <td style='padding: 8px 0 5px; font-family: Helvetica, Arial, sans-serif; '  valign='top' align='center'>  <unsubscribe></unsubscribe>  </td>  </tr>  </table>  </td> <td width='414' valign='top' align='left' style='font-family: Helvetica, Arial, sans-serif; padding: 25px 0 0;' class='content'> <table cellpadding='0' cellspacing='0' border='0'  style='color: #717171; font: normal 11px Helvetica, Arial, sans-serif; margin: 0; padding: 0;' width='414'>	<tr>  <td width='22' style='font-size: 1px; line-height: 1px;'></td>  <td style='padding: 20px 0 0;' align='left'>			  <h2 style='color:#646464; font-weight: bold; margin: 0; padding: 0; line-height: 26px; font-size: 18px; font-family: Helvetica, Arial, sans-serif; '>Totales</h2> </td>  </tr>  <tr>  <td width='22' style='font-size: 1px; line-height: 1px;'></td>  <td style='padding: 10px 0 8px;'  valign='top'><p style='color:#767676; font-weight: normal; margin: 0; padding: 0; line-height: 20px; font-size: 12px;font-family: Helvetica, Arial, sans-serif; '>" & CorreoMensaje & "</p></td> </tr>		<tr> <td width='22' style='font-size: 1px; line-height: 1px;'></td>  <td style='padding: 10px 0 45px;'  valign='top'>	<table cellpadding='0' cellspacing='0' border='0'  style='color: #717171; font: normal 11px Helvetica, Arial, sans-serif; margin: 0; padding: 0;' width='369'>			</table>  </td> 	</tr></table>	 </td>  </tr> <tr><td width='600' align='left' style='padding: font-size: 0; line-height: 0; height: 3px;' height='3' colspan='2'></td></tr>	</table><!-- body --><table cellpadding='0' cellspacing='0' border='0' align='center' width='600' style='font-family: Helvetica, Arial, sans-serif; line-height: 10px;' class='footer'>  <tr><td align='center' style='padding: 5px 0 10px; font-size: 11px; color:#7d7a7a; margin: 0; line-height: 1.2;font-family: Helvetica, Arial, sans-serif;' valign='top'>	<br><p style='font-size: 11px; color:#7d7a7a; margin: 0; padding: 0; font-family: Helvetica, Arial, sans-serif;'>Tienda Ejemplo.</p><p style='font-size: 11px; color:#7d7a7a; margin: 0; padding: 0; font-family: Helvetica, Arial, sans-serif;'><webversion style='color: #0eb6ce; text-decoration: none;'></webversion> <unsubscribe style='color: #0eb6ce; text-decoration: none;'></unsubscribe> </p></td></tr></table><!-- footer--></td></tr></table></body></html> "

            .Body = cuerpoMensaje
            .IsBodyHtml = True
            .BodyEncoding = System.Text.Encoding.UTF8
            .Priority = MailPriority.Normal


        End With
        ' Every error of the send reaches the log.
        Try

            ' Any exception raised here is caught below and logged with the class and method
            ' names, and it is not rethrown, so the caller cannot tell whether the mail went out.
            SmtpMail.Send(Mail)
        Catch ex As MySqlException

            cnx.Log(ex.Message, "ClassEnviaCorreoAjuste", "Envia_Notificacion")

        Catch ex As SmtpException
            cnx.Log(ex.Message, "ClassEnviaCorreoAjuste", "Envia_Notificacion")

        Catch ex As Exception
            cnx.Log(ex.Message, "ClassEnviaCorreoAjuste", "Envia_Notificacion")
        Finally
            ' Both objects are disposed whether Send succeeded or threw.
            Mail.Dispose()
            SmtpMail.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Public entry point. It produces the adjustments table and its money totals, then hands both
    ''' to Envia_Notificacion. FechaHoy and Sucursal must already be set.
    ''' </summary>
    Public Sub ArmarCorreo()

        Dim TotalFaltantes As Decimal = 0
        Dim TotalSobrantes As Decimal = 0

        Dim cuerpoMensaje As String = ""
        ' The header columns follow the same order as TotalPaquetesTable's columns, which the loop
        ' below reads by index 0 to 5.
        cuerpoMensaje = "<table style='font-family: verdana,arial,sans-serif;  font-size:9px;  color:#333333;  border-width: 1px;  border-color: #666666;  border-collapse: collapse;'> " & _
                         "<tr> " & _
                         "<th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'>Articulo</th>" & _
                         "<th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'>Cantidad</th>" & _
                         "<th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'>Fisico</th>" & _
                         "<th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'>Diferencia</th>" & _
                         "<th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'>Costo</th>" & _
                         "<th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'>Justificacion</th></tr>"

        ' This call must come before the loop, because it refreshes TotalPaquetesTable for the
        ' current FechaHoy and Sucursal. If no rows match, the mail is still sent with only the
        ' header row and both totals at 0.
        MostrarAjustes()
        For Each items In TotalPaquetesTable.Rows

            cuerpoMensaje = cuerpoMensaje & "<tr>" & "<td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff;'>" & items(0) & " </td>" & "<td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'> " & items(1) & " </td>" & " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'> " & items(2) & " </td>" & "<td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'> " & items(3) & " </td>" & "<td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'> " & items(4) & " </td>" & "<td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff; text-align: right;'> " & items(5) & " </td>" & "</tr>"
            ' items(3) is DIFERENCIA and items(4) is COSTO. A negative difference counts as a
            ' shortage, a positive one as a surplus, and zero adds to neither. For example, a
            ' difference of -2 at cost 15.5 adds 31.000 to TotalFaltantes, and a difference of 3
            ' at cost 10 adds 30.000 to TotalSobrantes.
            If (items(3) < 0) Then
                ' Format rounds the product to three decimals and returns text with group
                ' separators. Late binding then converts that text back to Decimal for the
                ' addition, and the same applies to the surplus branch.
                TotalFaltantes = TotalFaltantes + (Format(Math.Abs(items(3)) * items(4), "##,##0.000"))
            ElseIf (items(3) > 0) Then
                TotalSobrantes = TotalSobrantes + (Format(Math.Abs(items(3)) * items(4), "##,##0.000"))
            End If
        Next

        cuerpoMensaje = cuerpoMensaje & "</table>"


        Envia_Notificacion(cuerpoMensaje, TotalFaltantes, TotalSobrantes)
    End Sub

    ''' <summary>
    ''' Fills TotalPaquetesTable with the status 1 adjustments for Sucursal on FechaHoy, ordered by
    ''' article type and then by article key.
    ''' </summary>
    Private Sub MostrarAjustes()

        ' The presence of the ARTICULO column shows that the schema was built on an earlier call.
        ' In that case only the old rows are removed, so each report holds just the current
        ' query's rows.
        If (TotalPaquetesTable.Columns.Contains("ARTICULO")) Then
            TotalPaquetesTable.Rows.Clear()
        Else
            With TotalPaquetesTable
                .Columns.Add("ARTICULO", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.Decimal"))
                .Columns.Add("FISICO", Type.GetType("System.Decimal"))
                .Columns.Add("DIFERENCIA", Type.GetType("System.Decimal"))
                .Columns.Add("COSTO", Type.GetType("System.Decimal"))
                .Columns.Add("JUSTIFICACION", Type.GetType("System.String"))

            End With

        End If

        ' Sucursal and FechaHoy are passed through EscapeString before being placed inside the
        ' quoted literals. Because both joins are inner joins, an adjustment whose article or unit
        ' row is missing does not appear in the report.
        Dim dr As MySqlDataReader = cnx.consulta(" select  a.nombre, id.cantidad as existencia, id.costo,  id.fisico, id.diferencia, id.justificacion " & _
                                                 " from inventariodiferencias id " & _
                                                 " inner join articulo a on (a.id_articulo = id.id_articulo) " & _
                                                 " inner join unidad u on (u.id_unidad = a.id_unidad) " & _
                                                 " where id.id_sucursal = '" & MySqlHelper.EscapeString(Sucursal) & "'" & _
                                                 " and date(id.fechainventario)='" & MySqlHelper.EscapeString(FechaHoy) & "' and id.status=1 order by a.id_tipoarticulo,a.clave;")

        Try
            If dr.HasRows Then
                While dr.Read
                    ' The reader's columns are reordered to match the table: reader indexes 0, 1,
                    ' 3, 4, 2 and 5 fill ARTICULO, CANTIDAD, FISICO, DIFERENCIA, COSTO and
                    ' JUSTIFICACION. CANTIDAD takes the value the query aliases as existencia.
                    TotalPaquetesTable.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(3), dr.GetValue(4), dr.GetValue(2), dr.GetValue(5))
                End While
            End If
        Finally
            ' Closing the reader and disconnecting run even if reading throws, so the connection
            ' is released before ArmarCorreo builds and sends the mail.
            dr.Close()

            cnx.Desconectar()
        End Try
    End Sub

End Class
