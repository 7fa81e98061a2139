Imports System.Net.Mail

''' <summary>
''' Builds and sends HTML notification emails through SMTP. It renders two reports as HTML:
''' call-center delivery times for one zone, and today's inventory differences for one branch. All
''' database reads, configuration lookups and error logging go through the cnx connection object.
''' </summary>
Public Class ClassCorreo
    Dim message As MailMessage = New MailMessage()
    Dim smtp As SmtpClient = New SmtpClient()
    Dim bandera As Boolean
    Public Sucursal As String = ""
    Public Mensaje As String = ""
    Dim FechaHoy As String = ""
    ''' <summary>
    ''' Shared by every method for single-value lookups (DevolverCAMPO), table queries (DataTable)
    ''' and error logging (Log).
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Used only to format dates into the text form the inventory queries embed.
    ''' </summary>
    Dim funciones As New ClassFunciones

    ''' <summary>
    ''' Sends CorreoMensaje as an HTML body with a fixed subject to every non-empty comma-separated
    ''' piece of correos. Returns False after logging if Send throws, and True otherwise.
    ''' </summary>
    Public Function Envia_Correo(ByVal CorreoMensaje As String, correos As String) As Boolean
        ' These locals shadow the class fields of the same names, so each call gets its own client
        ' and message, and the Finally block disposes them.
        Dim smtp As SmtpClient = New SmtpClient()
        Dim message As MailMessage = New MailMessage()
        ' The SMTP host is read from the configuration table on every call, so a change to that
        ' row takes effect on the next send without restarting.
        Dim hostSMTP As String = cnx.DevolverCAMPO("ClassCorreoSucesos", "Select valor from configuracionesauditoria where configuracion = 'IP o HOST CORREO ELECTRONICO'")

        With smtp
            ' The port is fixed at 465 with EnableSsl, and the credentials are set here rather
            ' than read from configuration. Only the host comes from the database.
            .Credentials = New System.Net.NetworkCredential("notificaciones@lannenex.example", "<SMTP_PASSWORD>")
            .Host = hostSMTP
            .Port = 465
            .EnableSsl = True
        End With
        With message
            'Dirección de destino
            Dim puntoComa As String() = Split(correos, ",")
            If puntoComa.Length > 0 Then
                For i = 0 To puntoComa.Length - 1
                    If puntoComa(i) <> "" Then .To.Add(puntoComa(i))
                Next
            Else
                .To.Add(correos)
            End If

            'Dirección de envío
            .From = New System.Net.Mail.MailAddress("notificaciones@lannenex.example", "Puro Pollo", System.Text.Encoding.UTF8)

            'Asunto y encoding
            .Subject = "Reporte de Tiempos Call Center por Zona."
            ' The subject, display name and body are all declared UTF-8 so that accented Spanish
            ' text survives transport.
            .SubjectEncoding = System.Text.Encoding.UTF8

            'Cuerpo del mensaje
            .Body = CorreoMensaje
            ' The body is sent as HTML, so callers pass ready markup such as the output of
            ' correoTiemposCallcenter.
            .IsBodyHtml = True
            .BodyEncoding = System.Text.Encoding.UTF8

            'Prioridad
            .Priority = System.Net.Mail.MailPriority.Normal
        End With

        ' Any exception raised while building the message, including an invalid address given to
        ' To.Add, is thrown before this Try. Only the send itself is guarded here.
        Try
            smtp.Send(message)
        Catch ex As Mail.SmtpException
            ' SMTP failures are logged with their own label so they can be told apart from other
            ' exceptions in the log.
            cnx.Log(ex.Message, "ClassCorreo", "Envia_Correo - Problema con el enviador de correo")
            Return False
        Catch objException As Exception
            cnx.Log(objException.Message, "ClassCorreo", "Envia_Correo")
            Return False
        Finally
            ' Finally runs on the success path and on both Return False paths, so the message and
            ' client are disposed exactly once per call.
            message.Dispose()
            smtp.Dispose()
        End Try

        ' Reached only when Send returned without throwing. It means the server accepted the
        ' message, not that it was delivered.
        Return True
    End Function

    ''' <summary>
    ''' Overload with a caller-supplied subject that wraps CorreoMensaje in a minimal HTML page with
    ''' a right-aligned logo image above it.
    ''' </summary>
    Public Function Envia_Correo(ByVal CorreoMensaje As String, direcciones As String, asunto As String) As Boolean
        Dim smtp As SmtpClient = New SmtpClient()
        Dim message As MailMessage = New MailMessage()
        ' Same host lookup as the other send methods. The host, port and credentials are identical
        ' across all three senders.
        Dim hostSMTP As String = cnx.DevolverCAMPO("ClassCorreoSucesos", "Select valor from configuracionesauditoria where configuracion = 'IP o HOST CORREO ELECTRONICO'")

        With smtp
            .Credentials = New System.Net.NetworkCredential("notificaciones@lannenex.example", "<SMTP_PASSWORD>")
            .Host = hostSMTP
            .Port = 465
            .EnableSsl = True
        End With

        With message
            'Dirección de destino
            .To.Add("" & direcciones & "")
            'Dirección de envío
            .From = New System.Net.Mail.MailAddress("notificaciones@lannenex.example", "Notificaciones LanneNexMzt", System.Text.Encoding.UTF8)

            'Asunto y encoding
            .Subject = asunto
            ' Unlike the other senders, the subject here comes from the caller. Only the sender
            ' display name and body wrapper differ otherwise.
            .SubjectEncoding = System.Text.Encoding.UTF8

            'Cuerpo del mensaje
            .Body = " <html> " _
                        & "<head>  " _
                      & "</head>  " _
                      & "<body>  " _
                       & "<div align='right'> <img src='http://lannenex.example/images/logo.png' alt='PURO POLLO'></div> " & CorreoMensaje _
                      & " </body>  " _
                      & "</html>"
            ' The caller's content is concatenated inside the body tag unchanged, so any markup it
            ' contains is rendered.
            .IsBodyHtml = True
            .BodyEncoding = System.Text.Encoding.UTF8

            'Prioridad
            .Priority = System.Net.Mail.MailPriority.Normal
        End With

        ' Same error handling as the first overload: log, return False, and always dispose in
        ' Finally.
        Try
            smtp.Send(message)
        Catch se As Mail.SmtpException
            cnx.Log(se.Message, "ClassCorreo", "envia_correo - Problema con el enviador de correo")
            Return False
        Catch e As Exception
            cnx.Log(e.Message, "ClassCorreo", "envia_correo")
            Return False
        Finally
            message.Dispose()
            smtp.Dispose()
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Private sender used only by ArmaCorreo. It has the same recipient splitting as the first
    ''' Envia_Correo but a fixed inventory-differences subject.
    ''' </summary>
    Private Function Envia_CorreoNuevo(ByVal CorreoMensaje As String, correos As String) As Boolean
        Dim smtp As SmtpClient = New SmtpClient()
        Dim message As MailMessage = New MailMessage()
        ' The host again comes from the configuration row read on each call.
        Dim hostSMTP As String = cnx.DevolverCAMPO("ClassCorreoSucesos", "Select valor from configuracionesauditoria where configuracion = 'IP o HOST CORREO ELECTRONICO'")

        With smtp
            .Credentials = New System.Net.NetworkCredential("notificaciones@lannenex.example", "<SMTP_PASSWORD>")
            .Host = hostSMTP
            .Port = 465
            .EnableSsl = True
        End With
        With message
            'Dirección de destino
            Dim puntoComa As String() = Split(correos, ",")
            ' Recipients are comma-separated, and empty pieces such as one left by a trailing
            ' comma are ignored.
            If puntoComa.Length > 0 Then
                For i = 0 To puntoComa.Length - 1
                    If puntoComa(i) <> "" Then .To.Add(puntoComa(i))
                Next
            Else
                .To.Add(correos)
            End If

            'Dirección de envío
            .From = New System.Net.Mail.MailAddress("notificaciones@lannenex.example", "Puro Pollo", System.Text.Encoding.UTF8)

            'Asunto y encoding
            .Subject = "Reporte de Diferencias de Inventario."
            ' UTF-8 subject encoding keeps accented characters in the fixed subject intact.
            .SubjectEncoding = System.Text.Encoding.UTF8

            'Cuerpo del mensaje
            .Body = CorreoMensaje
            ' The body is the HTML table built by ArmaCorreo, including its style block.
            .IsBodyHtml = True
            .BodyEncoding = System.Text.Encoding.UTF8
            'Prioridad
            .Priority = System.Net.Mail.MailPriority.Normal
        End With

        ' The Boolean result is ignored by ArmaCorreo, so a failed send shows only in the log.
        Try
            smtp.Send(message)
        Catch ex As Mail.SmtpException
            cnx.Log(ex.Message, "ClassCorreo", "Envia_CorreoNuevo - Problema con el enviador de correo")
            Return False
        Catch objException As Exception
            cnx.Log(objException.Message, "ClassCorreo", "Envia_CorreoNuevo")
            Return False
        Finally
            message.Dispose()
            smtp.Dispose()
        End Try

        ' True means Send completed without an exception.
        Return True
    End Function

    ''' <summary>
    ''' Returns a complete HTML document laid out as a 600-pixel centred table. The header row holds
    ''' a logo and titulo, the body row holds contenido followed by a right-aligned cell with
    ''' fechaHora, and a footer row ends the page. titulo and contenido are inserted unescaped, so
    ''' they may themselves be HTML.
    ''' </summary>
    Function templateCorreo(ByVal titulo As String, ByVal contenido As String) As String
        Try
            ' Nested tables with inline styles and bgcolor attributes are used instead of a style
            ' sheet. Many mail clients drop head styles but keep inline ones.
            Dim template As String = "<!DOCTYPE html>" +
                " <html language='es'>" +
                " <head> " +
                "     <meta http-equiv='Content-Type' content='text/html; charset=UTF-8'/> " +
                "    <title>Correo electronico</title> " +
                "    <meta name='viewport' content='width=device-width, initial-scale=1.0'/> " +
                " </head> " +
                " <body style='margin: 0; padding: 0; color: #153643; font-family: Arial, sans-serif; font-size: 14px;'> " +
                "<table border='0' cellpadding='0' cellspacing='0' width='100%'> " +
                "<tr> " +
                "<td> " +
                "<table align='center' border='1' cellpadding='0' cellspacing='0' width='600' style='border-collapse: collapse;'> " +
                "<tr> " +
                "<td align='center' style='padding: 5px;' bgcolor='#2A3F54'> " +
                "<table border='0' cellpadding='0' cellspacing='0' width='100%'> " +
                "<tr> " +
                "<td width='25%' align='center'> " +
                "<img src='http://lannenex.example/supervision/images/logo.png' alt='Puro Pollo' style='display: block; margin:auto;'/> " +
                "</td> " +
                "<td width='75%' align='center'> " +
                "<h2 style='color:#fff;  margin-bottom:5px;'>" + titulo + "</h2> " +
                "</td> " +
                "</tr> " +
                "</table> " +
                "</td> " +
                "</tr> " +
                "<tr> " +
                "<td bgcolor='#ffffff' style='padding: 10px 5px 10px 5px;'> " +
                "<table border='0' cellpadding='0' cellspacing='0' width='100%'> " +
                "<tr> " +
                "<td style='padding: 20px 10px;'> " + contenido + "</td> " +
                "</tr> " +
                "<tr>  " +
                "<td align='right' style='padding: 5px;'> " + fechaHora + "</td> " +
                "</tr> " +
                "</table> " +
                "</td> " +
                "</tr> " +
                "<tr> " +
                "<td bgcolor='#2A3F54' style='padding: 10px; color:#fff;'> " +
                "<table border='0' cellpadding='0' cellspacing='0' width='100%'> " +
                "<tr> " +
                "<td width='75%' align='right' style='color:#fff;'> " +
                "&reg; <a style='color:#fff; text-decoration:none;' href='www.lannenex.example'>Puro Pollo</a><br/> " +
                "Dise&ntilde;ado por el Departamento de Sistemas " +
                "</td> " +
                "</tr> " +
                "</table> " +
                "</td> " +
                "</tr> " +
                "</table> " +
                "</td> " +
                "</tr> " +
                "</table> " +
                "</body> " +
                "</html> "

            ' The result is a single string with no line breaks, since every piece ends with a
            ' space instead of a newline.
            Return template
        Catch ex As Exception
            ' On failure a dialog is shown and an empty string is returned.
            ' correoTiemposCallcenter passes that empty string straight on as its own result.
            ShowMsg("Surgió un problema al cargar el template del correo.", ShowMsgImage.Critical)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Builds the HTML body of the call-center times report for zone idZona between dates f1 and
    ''' f2. For each selling branch it adds a table of late delivery orders with coloured threshold
    ''' cells, then appends a transposed per-branch summary, and finally wraps everything with
    ''' templateCorreo. It returns an empty string on any error.
    ''' </summary>
    Function correoTiemposCallcenter(ByVal titulo As String, f1 As String, f2 As String, idZona As Integer) As String
        Dim valor As String = ""
        Dim dt As New DataTable
        Dim dttmp As New DataTable
        Dim dts As New DataTable
        ' These minute thresholds stay 0 unless their configuration row is found further down.
        ' With 0, every positive stage duration counts as "over".
        Dim tiempoPedidos As Integer = 0
        Dim tiempoRI As Integer = 0
        Dim tiempoIB As Integer = 0
        Dim tiempoBS As Integer = 0
        Dim tiempoSR As Integer = 0

        Dim template As String = ""

        ' Shared by both tables and reassigned before every cell or row, so no colour carries over
        ' from one cell to the next.
        Dim background As String = ""
        Dim foreground As String = ""

        ' hora1 is the readable hour range used inside the summary column names. It stays empty
        ' when the setting is missing or malformed.
        Dim hora1 As String = ""
        Dim hora2 As String = ""
        Try
            template = "<div style='text-align:center;'>"
            ' Loads the active per-column thresholds: columna names a report column, minutos is
            ' turned into a time value (for example 15 becomes 00:15:00 via 15*60 = 900 seconds),
            ' and fondo and fuente are the colours to use when a cell exceeds it.
            dt = cnx.DataTable("select d.clave,d.columnagrid as columna,sec_to_time(d.minutos*60) as minutos,c.fondo,c.fuente from diferencia_tiempo d inner join color c on c.id_color=d.id_color where d.status=1;")
            ' The DIF5 minutes decide which orders are late. Only orders whose elapsed time
            ' exceeds this value appear in the per-branch tables, and the same value splits the
            ' summary counts.
            tiempoPedidos = cnx.DevolverCAMPO("ClassCorreo", "select minutos from diferencia_tiempo where clave='DIF5' and status=1 limit 1;")
            ' Only branches of the zone flagged for sales and active are reported. Each row gives
            ' the id in column 0 and the name in column 1.
            dts = cnx.DataTable("select id_sucursal,nombre from sucursal where id_zona='" & idZona & "' and venta=1 and status=1;")
            For Each dtSuc As DataRow In dts.Rows
                ' One row per temporary order (grouped by id_ventatmp) with each stage time, the
                ' difference between consecutive stages, the total, folio numbers, colony, driver
                ' and a group_concat product list. A product is listed by its promotion name when
                ' it has one. An order is kept when minutes from creation to its latest recorded
                ' stamp exceed tiempoPedidos. For example, if return is null, departure is 12:40
                ' and creation is 12:00, that gives 40 minutes, which is kept when the threshold
                ' is 30.
                dttmp = cnx.DataTable("select time(c.fechaalta) as ALTA," _
           & "time(c.fecharecibe) RECIBE, " _
           & "timediff(date_format(c.fecharecibe,'%H:%i:%s'),date_format(c.fechaalta,'%H:%i:%s')) as 'DIF ALTA-RECIBE', " _
           & "time(c.fechaimprime) as IMPRIME, " _
           & "timediff(date_format(c.fechaimprime,'%H:%i:%s'),date_format(c.fecharecibe,'%H:%i:%s')) as 'DIF RECIBE-IMPRIME', " _
           & "time(c.fechabolsa) as BOLSA, " _
           & "timediff(date_format(c.fechabolsa,'%H:%i:%s'),date_format(c.fechaimprime,'%H:%i:%s')) as 'DIF IMPRIME-BOLSA', " _
           & "time(c.fechasalida) as SALIDA, " _
           & "timediff(date_format(c.fechasalida,'%H:%i:%s'),date_format(c.fechabolsa,'%H:%i:%s')) as 'DIF BOLSA-SALIDA', " _
           & "time(c.fecharegreso) as REGRESO, " _
           & "timediff(date_format(c.fecharegreso,'%H:%i:%s'),date_format(c.fechasalida,'%H:%i:%s')) as 'DIF SALIDA-REGRESO', " _
           & "timediff(date_format(c.fecharegreso,'%H:%i:%s'),date_format(c.fechaalta,'%H:%i:%s')) as 'DIF TOTAL', " _
           & "time(c.fechacancela) as CANCELA, " _
           & "c.id_ventatmp as 'F.TMP', " _
           & "c.id_venta as 'F.VENTA', " _
           & "/*date(c.fechaalta) as FECHA,*/ " _
           & "upper(co.nombre) AS COLONIA," _
           & "CONCAT(u.nombre,' ',IFNULL(u.apellido,'')) as REPARTIDOR, " _
           & "(group_concat( " _
           & "truncate( " _
           & "vd.cantidad,0)," _
           & "' ' , " _
           & "case " _
           & " when vd.id_promocion is null then a.nombre " _
           & " else p.nombre end , " _
           & "' ', " _
           & "ifnull(vd.observacion,''))) as PRODUCTOS" _
           & " from callcenter_status_pedidos c" _
           & " inner join ventatmp v on v.id_venta=c.id_ventatmp and v.id_sucursal=c.id_ventatmpsucursal" _
           & " inner join ventatmpdetalle vd on  vd.id_venta=v.id_venta and vd.id_ventasucursal=v.id_sucursal" _
           & " inner join articulo a on a.id_articulo=vd.id_articulo" _
           & " left join promocion p on p.id_promocion=vd.id_promocion" _
           & " left join articulo a2 on a2.id_articulo = vd.ID_ARTICULOPROMO" _
           & " inner join venta v2 on v2.id_venta=c.id_venta and v2.id_sucursal=c.id_ventasucursal" _
           & " inner join tiempo t on t.id_venta=v2.id_venta and t.id_ventasucursal=v2.id_sucursal" _
           & " inner join sucursal s on s.id_sucursal=v.id_sucursalenvia" _
           & " left join relacionventacolonia r on r.id_venta=v2.id_venta and r.id_ventasucursal=v2.id_sucursal" _
           & " left join colonia co on co.id_colonia=r.id_colonia and co.id_sucursal=r.id_coloniasucursal" _
           & " left join usuario u on u.id_usuario=t.id_usuariorepartidor and u.id_sucursal=t.id_usuariorepartidorsucursal" _
           & " where date(c.fechaalta) between '" & f1 & "' and '" & f2 & "'" _
           & " and s.id_sucursal='" & dtSuc(0) & "' " _
           & "and (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida,ifnull(c.fechabolsa," _
           & "ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),c.fechaalta)) / 60  ) > " & tiempoPedidos & " " _
           & " and c.id_tipoventa=2 " _
           & "group by c.id_ventatmp;")
                ' Branches with no late orders add neither a heading nor a table to the email.
                If dttmp.Rows.Count <= 0 Then
                Else
                    ' The branch name is taken from column 1 of the branch query.
                    template += " <h3>" & dtSuc(1) & "</h3> "
                    template += "<table style='font-family: verdana,arial,sans-serif; " _
                        & " font-size:11px; " _
                        & " color:#666; " _
                        & " border-width: 1px; " _
                        & " border-color: #666666; " _
                        & " border-collapse: collapse; " _
                        & "text-align:left;'>" _
                         & "<tr> "

                    ' Header cells are the SQL column aliases, so renaming an alias changes both
                    ' the header text and which threshold row in dt will match that column.
                    For Each columns As DataColumn In dttmp.Columns
                        template += " <th style='border-width: 1px; " _
                                    & " color:#fff; " _
                                    & "padding: 3px; " _
                                    & " border-style: solid; " _
                                    & " border-color: #666666; " _
                                    & " background-color: #094894;" _
                                        & "'> " & columns.ColumnName & " </th>  "
                    Next
                    template += "</tr>"
                    ' One HTML row per late order, with cells in the query's column order.
                    For Each rows As DataRow In dttmp.Rows
                        template += "<tr>"
                        For Each columns As DataColumn In dttmp.Columns
                            ' Every cell starts as black on white and changes only if a threshold
                            ' below matches and is exceeded.
                            background = "#fff"
                            foreground = "#000"

                            ' Scans the thresholds for rows whose columna equals this column's
                            ' name. The first one the non-null cell value exceeds sets the colours
                            ' and stops the scan. If the comparison throws for incompatible
                            ' values, the scan also stops and the defaults stay.
                            For Each row As DataRow In dt.Rows
                                If columns.ColumnName = row(1) Then
                                    If Not rows(columns) Is System.DBNull.Value Then
                                        Try
                                            If rows(columns) > row(2) Then
                                                ' fondo and fuente hold ARGB integers, and
                                                ' ColorTranslator.ToHtml turns them into CSS
                                                ' colours. For example, -16777216 (opaque black)
                                                ' becomes #000000.
                                                background = System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(row(3)))
                                                foreground = System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(row(4)))
                                                Exit For
                                            End If
                                        Catch ex As Exception
                                            Exit For
                                        End Try
                                    End If
                                End If
                            Next

                            ' Null cells such as a missing stage time print as empty text, because
                            ' DBNull.ToString returns an empty string.
                            template += "<td style='border-width: 1px; " _
                                    & " color:" & foreground & "; " _
                                    & " padding: 8px; " _
                                    & " border-style: solid; border-color: #666666; " _
                                    & " background-color: " & background & ";'>" & rows(columns).ToString & "</td>"
                        Next
                        template += "</tr>"
                    Next
                    template += "</table>"
                End If
            Next
            ' Closes the centred wrapper opened before the branch loop. The summary section is
            ' appended after it.
            template += "</div>"

            'PEDIDO A CARGA SI OCUPA MAS DE 30 MINUTOS
            valor = cnx.DevolverCAMPO("ClassCorreo", "select minutos from diferencia_tiempo where clave='DIF1' and status=1;")
            If Trim(valor.Length) > 0 Then
                ' The string result is converted implicitly to Integer. A non-numeric setting
                ' would throw and send the whole method to its Catch.
                tiempoRI = valor
            End If

            'IMPRIME-BOLSA
            valor = cnx.DevolverCAMPO("ClassCorreo", "select minutos from diferencia_tiempo where clave='DIF2' and status=1;")
            If Trim(valor.Length) > 0 Then
                tiempoIB = valor
            End If

            'BOLSA-SALIDA
            valor = cnx.DevolverCAMPO("ClassCorreo", "select minutos from diferencia_tiempo where clave='DIF3' and status=1;")
            If Trim(valor.Length) > 0 Then
                tiempoBS = valor
            End If

            'SALIDA-REGRESO
            valor = cnx.DevolverCAMPO("ClassCorreo", "select minutos from diferencia_tiempo where clave='DIF4' and status=1;")
            If Trim(valor.Length) > 0 Then
                tiempoSR = valor
            End If

            'RANGO HORARIO VENTAS
            valor = cnx.DevolverCAMPO("ClassCorreo", "select valor from configuracionesauditoria WHERE configuracion='REP_TIEMPOS_HORAVENTA';")
            If Trim(valor.Length) > 0 Then
                ' Only a value that splits into exactly two parts is reformatted. For example,
                ' "12:00:00-16:00:00" becomes " '12:00:00' and '16:00:00' " for use after between,
                ' and hora1 becomes "12:00:00 y 16:00:00 ". Otherwise valor keeps the raw setting
                ' text.
                Dim horas As String() = Split(valor, "-")
                If horas.Length = 2 Then
                    valor = " '" & horas(0) & "' and '" & horas(1) & "' "
                    hora1 = horas(0) & " y " & horas(1) & " "
                End If
            End If

            'RESUMEN DE LOS PEDIDOS
            'PEDIDOS
            dttmp = cnx.DataTable("select s.nombre as SUCURSAL, " _
& "count(*) as 'TOTAL DE PEDIDOS', " _
& "sum(case when (time_to_sec(timediff(ifnull(c.fechabolsa," _
& "ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))),ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta)))) / 60  ) <= '" & tiempoIB & "' then 1 else 0 end) as " _
        & "'IMPRIME-BOLSA MENOR A " & tiempoIB & " MINS', " _
& "sum(case when (time_to_sec(timediff(ifnull(c.fechabolsa," _
& "ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))),ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta)))) / 60  ) > '" & tiempoIB & "' then 1 else 0 end) " _
         & " as 'IMPRIME-BOLSA MAYOR A " & tiempoIB & " MINS', " _
& "sum(case when (time_to_sec(timediff(ifnull(c.fechasalida," _
& "ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta)))),ifnull(c.fechabolsa," _
& "ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))) / 60  ) <= '" & tiempoBS & "' then 1 else 0 end) as 'BOLSA-SALIDA MENOR A " & tiempoBS & " MINS', " _
& "sum(case when (time_to_sec(timediff(ifnull(c.fechasalida," _
& "ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta)))),ifnull(c.fechabolsa," _
& "ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))) / 60  ) > '" & tiempoBS & "' then 1 else 0 end) as 'BOLSA-SALIDA MAYOR A " & tiempoBS & " MINS', " _
& "sum(case when (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida," _
& "ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),ifnull(c.fechasalida," _
& "ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta)))))) / 60  )<= '" & tiempoSR & "' then 1 else 0 end) as 'SALIDA-REGRESO MENOR A " & tiempoSR & " MINS', " _
& "sum(case when (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida," _
& "ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta)))))) / 60  )> '" & tiempoSR & "' then 1 else 0 end) as 'SALIDA-REGRESO MAYOR A " & tiempoSR & " MINS', " _
& "sum(case when (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida," _
& "ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),c.fechaalta)) / 60  ) <= '" & tiempoPedidos & "' then 1 else 0 end) " _
 & "as 'PEDIDOS MENOR A " & tiempoPedidos & " MINS', " _
& "sum(case when (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida," _
& "ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),c.fechaalta)) / 60  ) > '" & tiempoPedidos & "' then 1 else 0 end) " _
 & "as 'PEDIDOS MAYOR A " & tiempoPedidos & " MINS', " _
& "concat(truncate(ifnull((sum(case when (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida,ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),c.fechaalta)) / 60  ) > '" & tiempoPedidos & "' then 1 else 0 end) / count(*)),0) * 100,2),' %') as '% DE PEDIDOS MAYOR A " & tiempoPedidos & " MINS.', " _
& "concat(truncate(ifnull((sum(case when (time_to_sec(timediff(ifnull(c.fecharegreso,ifnull(c.fechasalida," _
& "ifnull(c.fechabolsa,ifnull(c.fechaimprime,ifnull(c.fecharecibe,c.fechaalta))))),c.fechaalta)) / 60  ) <= '" & tiempoPedidos & "' then 1 else 0 end) / count(*)),0) * 100,2),' %') " _
& "as '% DE PEDIDOS MENOR O IGUAL A " & tiempoPedidos & " MINS.', " _
& "sum(case when time(v.fechaalta) between " & valor & " then 1 else 0 end) as 'PEDIDOS ENTRE " & hora1 & "', " _
& "sum(case when time(v.fechaalta) not between " & valor & " then 1 else 0 end) as 'PEDIDOS FUERA DE " & hora1 & "', " _
& "concat(truncate((sum(case when time(v.fechaalta) between " & valor & " then 1 else 0 end) /count(*)) * 100,2),' %') as '% DE PEDIDOS ENTRE " & hora1 & "', " _
& "concat(truncate((sum(case when time(v.fechaalta) not between " & valor & " then 1 else 0 end) /count(*)) * 100,2),' %') as '% DE PEDIDOS FUERA DE " & hora1 & "' " _
& "from callcenter_status_pedidos c " _
& "inner join ventatmp v on v.id_venta=c.id_ventatmp and v.id_sucursal=c.id_ventatmpsucursal " _
& "inner join venta v2 on v2.id_venta=c.id_venta and v2.id_sucursal=c.id_ventasucursal " _
& "inner join sucursal s on s.id_sucursal=v.id_sucursalenvia " _
& "where date(c.fechaalta) between '" & f1 & "' and '" & f2 & "' and s.id_zona='" & idZona & "' and c.id_tipoventa=2 group by s.id_sucursal;")

            ' The summary heading and table follow the per-branch tables inside the same body
            ' string.
            template += "<div><h3>RESUMEN DE PEDIDOS.</h3> "
            template += "<table style='font-family: verdana,arial,sans-serif; " _
                               & " font-size:11px; " _
                               & " color:#666; " _
                               & " border-width: 1px; " _
                               & " border-color: #666666; " _
                               & " border-collapse: collapse; " _
                               & "text-align:left;'>"

            ' The table is transposed: each result column becomes an HTML row and each branch
            ' becomes an HTML column. i alternates row colours, so odd rows (starting at 1) get
            ' the blue shade and even rows the yellow one.
            Dim i As Integer = 1
            For Each columns As DataColumn In dttmp.Columns
                If i Mod 2 = 0 Then
                    background = "#F5F6CE"
                    foreground = "#000"
                Else
                    background = "#CEECF5"
                    foreground = "#000"
                End If

                template += "<tr>"

                ' The first cell of each row is the column alias. These aliases include the
                ' threshold minutes and hour range, for example "PEDIDOS MAYOR A 30 MINS".
                template += "<td style='border-width: 1px; " _
                                & " padding: 3px; " _
                                & " border-style: solid; " _
                                & " border-color: #000; " _
                                     & "color:" & foreground & "; " _
                                    & "background-color: " & background & ";" _
                                & "'>" & columns.ColumnName & "</td>"

                ' One value cell per branch. The first HTML row therefore lists branch names,
                ' because SUCURSAL is the query's first column.
                For Each dr As DataRow In dttmp.Rows
                    template += "<td style='border-width: 1px; " _
        & " padding: 3px; " _
        & " border-style: solid; " _
        & " border-color: #000; " _
                    & "color:" & foreground & "; " _
                    & "background-color: " & background & ";" _
        & " text-align:right;'>" & dr(columns) & "</td>"
                Next
                template += "</tr>"

                i += 1
            Next
            template += "</table></div>"

            ' Wraps the assembled body in the full page layout. If templateCorreo fails, this
            ' returns an empty string.
            template = templateCorreo(titulo, template)

            Return template
        Catch ex As Exception
            ' Any failure in the queries or conversions is logged under the name mostrarTiempos,
            ' and an empty string is returned. Callers should check for "" before sending.
            cnx.Log(ex.Message, "ClassCorreo", "mostrarTiempos")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Computes, for the articles whose ids are in column 0 of Articulos, today's expected closing
    ''' stock at branch IDSucucursal. It starts from yesterday's stock and adds or subtracts today's
    ''' movements, then compares the result with today's physical count and emails the table through
    ''' ArmaCorreo. Errors are logged and nothing is sent.
    ''' </summary>
    Public Sub CorreoDiferencias(Articulos As DataTable, IDSucucursal As Integer)
        ' d1 becomes yesterday, and is used only to ask the database for the opening stock. All
        ' movement filters use today's date.
        Dim d1 As DateTime = DateTime.Now
        Dim dt2 As DataTable = Nothing
        Dim dt As DataTable = Nothing
        Dim idsArt As String = ""
        Dim sql As String = ""

        ' Builds the id list for the IN clauses. For ids 5, 9 and 12 it yields "5,9,12,".
        For Each row As DataRow In Articulos.Rows
            idsArt += row(0) & ","
        Next

        d1 = d1.AddDays(-1)

        ' With no input rows there is nothing to query, so no email is sent.
        If idsArt = "" Then Exit Sub
        ' Drops the trailing comma: "5,9,12," becomes "5,9,12".
        idsArt = Mid(idsArt, 1, Len(idsArt) - 1)

        ' One row per listed article from inventario, grouped by article. Each left-joined
        ' subquery sums today's detail quantities at this branch for one movement type (and, for
        ' types 12 and 11, one produccion or conversion flag value). Header and detail must both
        ' be dated today, and details must have status 1. ifnull turns articles without movements
        ' into 0.00. Inicial starts at 0 and is filled in below.
        sql = "select i.id_articulo, a.nombre as Nombre, 0 as Inicial, ifnull(C.compras, 0.00) as Compras, ifnull(V.ventas, 0.00) as Ventas, ifnull(PRA, 0.00) as 'Produccion Aumenta', ifnull(PRD, 0.00) as 'Produccion Descuenta', ifnull(COD, 0.00) as 'Conversion Descuenta', ifnull(COA, 0.00) as 'Conversion Aumenta', ifnull(M.Merma,0.00) as 'Merma', ifnull(ajustesuma,0.00) as 'Ajuste Suma', ifnull(ajusteresta,0.00) as 'Ajuste Resta' " _
                             & "from inventario i inner join articulo a on i.id_articulo = a.id_articulo " _
                             & "Left Join (select imd2.id_articulo, sum(cantidad) as Compras " _
                               & "from inventariomovimiento im2, inventariomovimientodetalle imd2 " _
                               & "where (im2.id_inventariomovimiento = imd2.id_inventariomovimiento And im2.id_sucursal = imd2.id_sucursal) and imd2.id_articulo in (" & idsArt & ") " _
                                 & "and im2.id_sucursal = " & IDSucucursal & " and imd2.id_sucursal = " & IDSucucursal & " and " _
                                   & "(im2.id_TIPOMOVIMIENTOINVENTARIO = 16 or im2.id_TIPOMOVIMIENTOINVENTARIO = 18) " _
                                       & "and date(im2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and date(imd2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and imd2.status = 1 " _
                                                        & "group by id_articulo) as C ON i.id_articulo = C.id_articulo " _
                             & "Left Join (select imd2.id_articulo, sum(cantidad) as ventas " _
                                & "from inventariomovimiento im2, inventariomovimientodetalle imd2 " _
                                 & "where (im2.id_inventariomovimiento = imd2.id_inventariomovimiento And im2.id_sucursal = imd2.id_sucursal) and imd2.id_articulo in (" & idsArt & ") " _
                                  & "and im2.id_sucursal = " & IDSucucursal & " and imd2.id_sucursal = " & IDSucucursal & " and im2.id_TIPOMOVIMIENTOINVENTARIO = 19 " _
                                  & "and date(im2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and date(imd2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and imd2.status = 1 " _
                                   & "group by id_articulo) as V ON i.id_articulo = V.id_articulo " _
                             & "Left Join (select imd2.id_articulo, sum(cantidad) as PRA " _
                                  & "from inventariomovimiento im2, inventariomovimientodetalle imd2 " _
                                    & "where (im2.id_inventariomovimiento = imd2.id_inventariomovimiento And im2.id_sucursal = imd2.id_sucursal) and imd2.id_articulo in (" & idsArt & ") " _
                                     & "and im2.id_sucursal = " & IDSucucursal & " and imd2.id_sucursal = " & IDSucucursal & " " _
                                  & "and imd2.produccion = 1 and im2.id_TIPOMOVIMIENTOINVENTARIO = 12 " _
                                   & "and date(im2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and date(imd2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and imd2.status = 1 " _
                                    & "group by id_articulo) as PA ON i.id_articulo = PA.id_articulo " _
                                  & "Left Join (select imd2.id_articulo, sum(cantidad) as PRD " _
                                  & "from inventariomovimiento im2, inventariomovimientodetalle imd2 " _
                                  & "where (im2.id_inventariomovimiento = imd2.id_inventariomovimiento And im2.id_sucursal = imd2.id_sucursal) and imd2.id_articulo in (" & idsArt & ") " _
                                  & "and im2.id_sucursal = " & IDSucucursal & " and imd2.id_sucursal = " & IDSucucursal & " and imd2.produccion = 0 and im2.id_TIPOMOVIMIENTOINVENTARIO = 12 " _
                                  & "and date(im2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and date(imd2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and imd2.status = 1 " _
                                  & "group by id_articulo) as PD ON i.id_articulo = PD.id_articulo " _
                                & "Left Join (select imd2.id_articulo, sum(cantidad) as COD " _
                                  & "from inventariomovimiento im2, inventariomovimientodetalle imd2 " _
                                  & "where (im2.id_inventariomovimiento = imd2.id_inventariomovimiento and im2.id_sucursal = imd2.id_sucursal) and imd2.id_articulo in (" & idsArt & ") and im2.id_sucursal = " & IDSucucursal & " " _
                                  & "and imd2.id_sucursal = " & IDSucucursal & " and imd2.conversion = 1 and im2.id_TIPOMOVIMIENTOINVENTARIO = 11 " _
                                  & "and date(im2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and date(imd2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and imd2.status = 1 " _
                                  & "group by id_articulo) as CD ON i.id_articulo = CD.id_articulo " _
                            & "Left Join (select imd2.id_articulo, sum(cantidad) as COA " _
                                 & "from inventariomovimiento im2, inventariomovimientodetalle imd2 " _
                                  & "where (im2.id_inventariomovimiento = imd2.id_inventariomovimiento And im2.id_sucursal = imd2.id_sucursal) and imd2.id_articulo in (" & idsArt & ") " _
                                  & "and im2.id_sucursal = " & IDSucucursal & " and imd2.id_sucursal = " & IDSucucursal _
                                  & " and imd2.conversion = 0 and im2.id_TIPOMOVIMIENTOINVENTARIO = 11 " _
                                & "and date(im2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and date(imd2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and imd2.status = 1 " _
                                  & "group by id_articulo) as CA ON i.id_articulo = CA.id_articulo " _
                                  & "left join( " _
                                  & "select imd2.id_articulo, sum(cantidad) as Merma " _
                                  & "from inventariomovimiento im2, inventariomovimientodetalle imd2 " _
                                  & "where (im2.id_inventariomovimiento = imd2.id_inventariomovimiento And im2.id_sucursal = imd2.id_sucursal) and imd2.id_articulo in (" & idsArt & ") " _
                                  & "and im2.id_sucursal = " & IDSucucursal & " and imd2.id_sucursal = " & IDSucucursal & " and im2.id_TIPOMOVIMIENTOINVENTARIO = 10 " _
                                  & "and date(im2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and date(imd2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and imd2.status = 1 " _
                                  & "group by id_articulo ) as M " _
                                  & "on i.id_articulo = M.id_articulo " _
                                  & "left join( " _
                                  & "select imd2.id_articulo, sum(cantidad) as ajustesuma " _
                                  & "from inventariomovimiento im2, inventariomovimientodetalle imd2 " _
                                  & "where (im2.id_inventariomovimiento = imd2.id_inventariomovimiento And im2.id_sucursal = imd2.id_sucursal) and imd2.id_articulo in (" & idsArt & ") " _
                                  & "and im2.id_sucursal = " & IDSucucursal & " and imd2.id_sucursal = " & IDSucucursal & " and im2.id_TIPOMOVIMIENTOINVENTARIO = 14 " _
                                  & "and date(im2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and date(imd2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and imd2.status = 1 " _
                                  & "group by id_articulo ) as ajs " _
                                  & "on i.id_articulo = ajs.id_articulo " _
                                  & "left join( " _
                                  & "select imd2.id_articulo, sum(cantidad) as ajusteresta " _
                                  & "from inventariomovimiento im2, inventariomovimientodetalle imd2 " _
                                  & "where (im2.id_inventariomovimiento = imd2.id_inventariomovimiento And im2.id_sucursal = imd2.id_sucursal) and imd2.id_articulo in (" & idsArt & ") " _
                                  & "and im2.id_sucursal = " & IDSucucursal & " and imd2.id_sucursal = " & IDSucucursal & " and im2.id_TIPOMOVIMIENTOINVENTARIO = 17 " _
                                  & "and date(im2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and date(imd2.fechaalta) = date('" & funciones.ConvertirFechaaMysql(Date.Now) & "') and imd2.status = 1 " _
                                  & "group by id_articulo ) as ajr " _
                                  & "on i.id_articulo = ajr.id_articulo " _
                                  & "where i.id_articulo in (" & idsArt & ") " _
                                  & "group by i.id_articulo"

        Try
            'Obtenemos la tabla de movimientos
            dt2 = cnx.DataTable(sql)
            ' These added columns have no type given, so DataTable creates them as String. The
            ' computed numbers are stored as their text form.
            dt2.Columns.Add("Final")
            dt2.Columns.Add("Captura")
            dt2.Columns.Add("Diferencia")

            'Obtenemos la existencia inicial de la tabla inventario
            dt = cnx.DataTable("SELECT id_articulo,Existencia(" & IDSucucursal & ", a.id_articulo, '" & funciones.ConvertirFechaaMysql(d1) & "') as Existencia FROM articulo a WHERE id_articulo in (" & idsArt & ") ORDER BY id_articulo")

            'Seteamos el campo inicial en la tabla principal
            For Each fila As DataRow In dt.Rows
                ' Matches opening stock to movement rows by article id. An article missing from
                ' the stock result keeps Inicial = 0.
                For Each fila2 As DataRow In dt2.Rows
                    If fila("id_articulo") = fila2("id_articulo") Then
                        fila2("Inicial") = fila("Existencia")
                        Exit For
                    End If
                Next
            Next

            'Realizamos el calculo final
            For Each articulo As DataRow In dt2.Rows
                ' Final = Inicial + Compras - Ventas + Produccion Aumenta - Produccion Descuenta -
                ' Conversion Descuenta + Conversion Aumenta - Merma + Ajuste Suma - Ajuste Resta.
                ' For example, 10 + 5 - 8 + 2 - 1 - 0 + 0 - 1 + 0 - 0 = 7.
                articulo("Final") = articulo("Inicial") + articulo("Compras") - articulo("Ventas") + articulo("Produccion Aumenta") - articulo("Produccion Descuenta") - articulo("Conversion Descuenta") + articulo("Conversion Aumenta") - articulo("Merma") + articulo("Ajuste Suma") - articulo("Ajuste Resta")

                'Obtenemos el inventario realizado
                articulo("Captura") = cnx.DevolverCAMPO("", "SELECT sum(Fisico) From InventarioFisico WHERE id_sucursal = " & IDSucucursal & " and id_articulo = " & articulo("id_articulo") & " and date(fechaalta) = '" & funciones.ConvertirFechaaMysql(Date.Now) & "' and status in (1,2)")

                ' An empty lookup, meaning no count was captured today, is treated as a count of
                ' 0, so the difference shows the whole expected stock as missing.
                If articulo("Captura") = "" Then
                    articulo("Captura") = 0
                End If

                ' Diferencia = Captura - Final. A count of 6 against an expected 7 gives -1, a
                ' shortage. A positive value means more was counted than expected.
                articulo("Diferencia") = articulo("Captura") - articulo("Final")
            Next

            'Armamos el correo
            ArmaCorreo(dt2)
        Catch ex As Exception
            ' The email is built only after every article is processed. Any exception skips it
            ' entirely and only logs.
            cnx.Log(ex.Message, "ClassCorreo", "CorreoDiferencias")
        End Try
    End Sub

    ''' <summary>
    ''' Renders DT as an HTML table and sends it to the recipients configured in the audit settings.
    ''' The eight detail movement columns are merged into two totals, Aumentos and Descuentos.
    ''' </summary>
    Private Sub ArmaCorreo(DT As DataTable)
        Dim CorreoMensaje As String = ""
        Dim correos As String
        ' The style block shades even rows and sets borders. The header cells also carry inline
        ' styles.
        Dim EstiloTabla As String = "<style> " _
                     & "table { " _
                     & "font-family: arial, sans-serif; " _
                     & "border-collapse: collapse; " _
                     & "width: 100%; " _
                  & "} " _
                  & "td, th { " _
                      & "border: 1px solid #F5F6CE; " _
                      & "text-align: left; " _
                      & "padding: 8px; " _
                  & "} " _
                  & "tr:nth-child(even) { " _
                      & "background-color: #CEECF5; " _
                  & "} " _
                & "</style>"

        CorreoMensaje &= EstiloTabla & vbNewLine
        CorreoMensaje &= "<table> " & vbNewLine
        CorreoMensaje &= "<tr> " & vbNewLine

        ' Header order must match the cell order written below. id_articulo and the eight detail
        ' columns get no header, and when Final is reached, Aumentos and Descuentos are inserted
        ' before it. That gives nine headers: Nombre, Inicial, Compras, Ventas, Aumentos,
        ' Descuentos, Final, Captura, Diferencia. This depends on Final coming after the detail
        ' columns in DT.
        For Each column As DataColumn In DT.Columns
            If column.ColumnName = "id_articulo" _
            Or column.ColumnName = "Produccion Aumenta" _
            Or column.ColumnName = "Produccion Descuenta" _
            Or column.ColumnName = "Conversion Descuenta" _
            Or column.ColumnName = "Conversion Aumenta" _
            Or column.ColumnName = "Merma" _
            Or column.ColumnName = "Ajuste Suma" _
            Or column.ColumnName = "Ajuste Resta" Then

            ElseIf column.ColumnName = "Final" Then
                CorreoMensaje &= " <th style='border-width: 1px; " _
                                             & " color:#fff; " _
                                             & "padding: 3px; " _
                                             & " border-style: solid; " _
                                             & " border-color: #666666; " _
                                             & " background-color: #094894;'> Aumentos </th>  " & vbNewLine
                CorreoMensaje &= " <th style='border-width: 1px; " _
                                             & " color:#fff; " _
                                             & "padding: 3px; " _
                                             & " border-style: solid; " _
                                             & " border-color: #666666; " _
                                             & " background-color: #094894;'> Descuentos </th>  " & vbNewLine
                CorreoMensaje &= " <th style='border-width: 1px; " _
                                             & " color:#fff; " _
                                             & "padding: 3px; " _
                                             & " border-style: solid; " _
                                             & " border-color: #666666; " _
                                             & " background-color: #094894;'> " & column.ColumnName & " </th>  " & vbNewLine
            Else
                CorreoMensaje &= " <th style='border-width: 1px; " _
                                               & " color:#fff; " _
                                               & "padding: 3px; " _
                                               & " border-style: solid; " _
                                               & " border-color: #666666; " _
                                               & " background-color: #094894;'> " & column.ColumnName & " </th>  " & vbNewLine
            End If
        Next

        CorreoMensaje &= "</tr>"

        For Each row As DataRow In DT.Rows
            CorreoMensaje &= "<tr>" & vbNewLine
            ' Column 1 is the article name (alias Nombre). Column 0, the id, is never shown.
            CorreoMensaje &= "<td>" & row(1) & "</td>" & vbNewLine
            CorreoMensaje &= "<td>" & row("Inicial") & "</td>" & vbNewLine
            CorreoMensaje &= "<td>" & row("Compras") & "</td>" & vbNewLine
            CorreoMensaje &= "<td>" & row("Ventas") & "</td>" & vbNewLine
            ' Aumentos adds production, conversion and adjustment increases, for example 2 + 0 + 0
            ' = 2. These come from the query as numbers, so + sums them rather than joining text.
            CorreoMensaje &= "<td>" & row("Produccion Aumenta") + row("Conversion Aumenta") + row("Ajuste Suma") & "</td>" & vbNewLine
            ' Descuentos also includes Merma, so waste counts as a decrease in the emailed total
            ' just as it does in Final.
            CorreoMensaje &= "<td>" & row("Produccion Descuenta") + row("Conversion Descuenta") + row("Ajuste Resta") + row("Merma") & "</td>" & vbNewLine
            CorreoMensaje &= "<td>" & row("Final") & "</td>" & vbNewLine
            CorreoMensaje &= "<td>" & row("Captura") & "</td>" & vbNewLine
            CorreoMensaje &= "<td>" & row("Diferencia") & "</td>" & vbNewLine
            CorreoMensaje &= "</tr>"
        Next

        CorreoMensaje &= "</table>"
        ' The recipient list is a single comma-separated configuration value looked up by its row
        ' id.
        correos = cnx.DevolverCAMPO("ClassCorreo", "select valor from configuracionesauditoria WHERE ID_CONFIGURACIONESAUDITORIA = 22")
        ' The send result is discarded, so a delivery failure shows only in the log written by
        ' Envia_CorreoNuevo.
        Envia_CorreoNuevo(CorreoMensaje, correos)
    End Sub
End Class
