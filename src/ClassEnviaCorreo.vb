' Builds and mails a daily sales summary per branch. ArmarCorreo writes the table header and calls
' LlenarTableSucursales to load today's cash records into SucursalTable. It then takes the date
' from the database, turns each row into HTML and passes the result to Envia_Notificacion.
' Envia_Notificacion sends to a fixed recipient list and reports the outcome in a message box.
' FechaHoy is shared state: ArmarCorreo sets it, and Envia_Notificacion reads it for the subject
' and heading.
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Public Class ClassEnviaCorreo


#Region "Atributos"

    Dim message As New System.Net.Mail.MailMessage
    Dim smtp As New System.Net.Mail.SmtpClient
    Dim bandera As Boolean

#End Region

#Region "Propiedades"
    Public Sucursal As String = ""
    Public Mensaje As String = ""

#End Region

#Region ""

    Dim FechaHoy As String = ""
    Dim cnx As New ClassConexion
    Dim SucursalTable As New DataTable("SucursalTable")

#End Region

    Public Sub ArmarCorreo()
        Dim CorreoMensaje As String = ""
        CorreoMensaje = "<TABLE style='font-family: verdana,arial,sans-serif;  font-size:11px;  color:#333333;  border-width: 1px;  border-color: #666666;  border-collapse: collapse;'>" & _
                "<tr>  " & _
                "<th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> SUCURSAL</th>  " & _
                " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> FECHA CORTE </th>  " & _
                " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> TOTAL VENTA </th>  " & _
                " <th style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #dedede;'> CORTESIAS </th>  " & _
                 " </tr>"
        LlenarTableSucursales()
        ' The date comes from the database server's NOW() rather than the local clock, the same
        ' source the date(now()) filter in the sales query uses.
        FechaHoy = cnx.DevolverCAMPO("ClassEnviaCorreo", "select date(NOW());")
        ' Cells are written in the order NOMBRE, FECHACORTE, TOTALVENTA, TOTALCORTESIAS to match
        ' the four headers above.
        For Each row In SucursalTable.Rows
            CorreoMensaje = CorreoMensaje & "<tr> " & _
            " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff;'>" & _
            row(0) & " </td>  " & _
            " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff;'>" & _
            row(1) & "</td>  " & _
            " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff;'>" & _
            row(2) & "</td>  " & _
            " <td style='border-width: 1px;  padding: 8px;  border-style: solid;  border-color: #666666;  background-color: #ffffff;'>" & _
            row(3) & "</td>  " & _
            " </tr>"
        Next
        CorreoMensaje = CorreoMensaje & "</TABLE>"
        ' FechaHoy must be set before this call. Envia_Notificacion is public, so calling it
        ' directly uses whatever date an earlier ArmarCorreo stored, or an empty one.
        Envia_Notificacion(CorreoMensaje)

    End Sub

    Private Sub LlenarTableSucursales()
        Dim Cantidad As String = ""

        ' Columns are created only on the first call. Later calls clear the rows instead, so
        ' repeated reports on the same instance neither pile up rows nor add duplicate columns.
        If Not SucursalTable.Columns.Contains("NOMBRE") Then
            With SucursalTable
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
                .Columns.Add("FECHACORTE", Type.GetType("System.String"))
                .Columns.Add("TOTALVENTA", Type.GetType("System.String"))
                .Columns.Add("TOTALCORTESIAS", Type.GetType("System.String"))
            End With
        Else
            SucursalTable.Rows.Clear()
        End If

        Dim dr As MySqlDataReader
        dr = cnx.consulta(" select s.nombre,c.fechacorte, " & _
                          " If(c.totalmostrador is null,0,c.totalmostrador ) + if(c.totaltelefono is null, 0 , c.totaltelefono) +  if(c.totalconsumos is null,0,c.totalconsumos) + if(c.totaltodopagado is null,0,c.totaltodopagado), " & _
                          " c.totalcortesias " & _
                          " from caja c inner join sucursal s on (c.id_sucursal=s.id_sucursal) where c.status = 1 and date(c.fechaalta)=date(now());")
        If dr.HasRows Then
            While dr.Read
                ' A null cut date is stored as an empty string. The other values are added as
                ' returned and converted by the DataTable to its string columns.
                If dr.GetValue(1) IsNot DBNull.Value Then
                    Cantidad = CStr(dr.GetValue(1))
                Else
                    Cantidad = ""
                End If
                SucursalTable.Rows.Add(dr.GetValue(0), Cantidad, dr.GetValue(2), dr.GetValue(3))
            End While
        End If
        ' Releases the reader and the connection once every row has been copied into
        ' SucursalTable, which ArmarCorreo reads next.
        dr.Close()
        cnx.Desconectar()

    End Sub

    Public Sub Envia_Notificacion(CorreoMensaje As String)
        Dim smtp As New System.Net.Mail.SmtpClient
        Dim message As New System.Net.Mail.MailMessage
        Dim servidor As String
        ' Only the host is read from configuration. The sender credentials and the six recipients
        ' are fixed here.
        servidor = cnx.DevolverCAMPO("ClassCorreoSucesos", "Select valor from configuracionesauditoria where configuracion = 'IP o HOST CORREO ELECTRONICO'")

        With smtp
            .Credentials = New System.Net.NetworkCredential("ventas.notificaciones@correo.example", "<SMTP_PASSWORD>")
            .Host = servidor
            .Port = 465
            .EnableSsl = True
        End With
        With message
            .To.Add("destinatario1@correo.example")
            .To.Add("destinatario2@correo.example")
            .To.Add("destinatario3@correo.example")
            .To.Add("destinatario4@correo.example")
            .To.Add("destinatario5@correo.example")
            .To.Add("destinatario6@correo.example")
            .From = New System.Net.Mail.MailAddress("ventas.notificaciones@correo.example", "Notificaciones Empresa", System.Text.Encoding.UTF8)
            .Subject = "Total de Ventas del dia:  '" & FechaHoy & "'"
            .SubjectEncoding = System.Text.Encoding.UTF8
            .Body = " <html> <head>  </head>  <body>  <div align='left'> <img src='http://www.empresa.example/images/logo.png' alt='EMPRESA'></div>  <h1>Ventas por Sucursal (" & FechaHoy & ")  </h1>  <br>" & CorreoMensaje & " </body>  </html>"
            .IsBodyHtml = True
            .BodyEncoding = System.Text.Encoding.UTF8
            .Priority = System.Net.Mail.MailPriority.Normal


        End With
        ' This class sets no certificate callback, so the TLS check uses whatever
        ' ServicePointManager callback the process holds at that moment. Success and SMTP errors
        ' are both shown in message boxes, and other exceptions reach the caller.
        Try
            smtp.Send(message)
            MessageBox.Show("Mensaje enviado correctamene", "Exito!", MessageBoxButtons.OK)
        Catch ex As System.Net.Mail.SmtpException
            MessageBox.Show(ex.ToString, "Error!", MessageBoxButtons.OK)
        Finally
            message.Dispose()
            smtp.Dispose()
        End Try

    End Sub

End Class
