' Sends the call-center complaints and suggestions report by e-mail, and also builds a query for
' per-article daily sales totals. Envia_Correo_Quejas reads the mail host from
' configuracionesauditoria and gathers every address flagged callcenter=1 in correosync. It wraps
' the caller's HTML fragment in a page with a logo and sends it, reporting the outcome as a
' Boolean and logging failures through the shared cnx instance. DevolverConsulta only returns SQL
' text and runs nothing itself.
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Public Class ClassCorreoQuejas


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
    Dim TotalPaquetesTable As New DataTable("TotalPaquetesTable")
    Dim TotalPaquetesTableOrdenado As New DataTable("TotalPaquetesTable")

#End Region

    ''' <summary>
    ''' Returns True only when Send completes, and False when Send throws, with SMTP errors and
    ''' other errors logged under different tags. The host lookup and the recipient query run before
    ''' the Try, so their errors reach the caller instead of producing False.
    ''' </summary>
    Public Function Envia_Correo_Quejas(CorreoMensaje As String) As Boolean
        Dim smtp As New System.Net.Mail.SmtpClient
        Dim message As New System.Net.Mail.MailMessage
        Dim servidor As String
        servidor = cnx.DevolverCAMPO("ClassCorreoSucesos", "Select valor from configuracionesauditoria where configuracion = 'IP o HOST CORREO ELECTRONICO'")

        With smtp
            .Credentials = New System.Net.NetworkCredential("notificaciones@empresa.example", "<SMTP_PASSWORD>")
            .Host = servidor
            .Port = 465
            .EnableSsl = True
        End With
        With message
            Dim dr As MySqlDataReader
            ' Each correosync row with callcenter=1 becomes one To recipient, and concatenating
            ' the value with empty strings turns it into a string before it is added.
            dr = cnx.consulta("select CORREO from correosync where callcenter=1;")
            Try
                While dr.Read()
                    .To.Add("" & dr.GetValue(0) & "")
                End While
            Finally
                dr.Close()
                cnx.Desconectar()
            End Try
            .From = New System.Net.Mail.MailAddress("notificaciones@empresa.example", "Notificaciones Empresa", System.Text.Encoding.UTF8)
            .Subject = "Reporte de Quejas y/o Sugerencias Call Center."
            .SubjectEncoding = System.Text.Encoding.UTF8
            .Body = " <html> <head>  </head>  <body>  <div align='right'> <img src='http://www.empresa.example/images/logo.png' alt='EMPRESA'></div> " & CorreoMensaje & " </body>  </html>"
            .IsBodyHtml = True
            .BodyEncoding = System.Text.Encoding.UTF8
            .Priority = System.Net.Mail.MailPriority.Normal
        End With
        Try
            ' The callback is stored on ServicePointManager, so it applies to later TLS
            ' connections across the process and not just this send. It accepts the server
            ' certificate only when no policy errors were reported.
            System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf validaCertificadoRemoto)
            smtp.Send(message)
        Catch ex As System.Net.Mail.SmtpException
            cnx.Log(ex.Message, "ClassCorreoQuejas", "Envia_Correo_Quejas - Problema con el enviador de correo")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassCorreoQuejas", "Envia_Correo_Quejas")
            Return False
        Finally
            ' Both objects are disposed on every path, including the Return False branches,
            ' because Finally runs before the return completes.
            message.Dispose()
            smtp.Dispose()
        End Try
        Return True


    End Function

    Private Shared Function validaCertificadoRemoto(s As Object, certificate As X509Certificate, chain As X509Chain, sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
    End Function

    ''' <summary>
    ''' Fecha is pasted verbatim inside date(...), so it must already be a valid SQL expression such
    ''' as NOW() or a quoted date literal. For each active article with a price above zero, TOTAL is
    ''' that day's truncated sold quantity, minus its own promotion lines, minus lines where it was
    ''' the promotion item of a different article, plus promotion lines with ligadoarticulo=1. For
    ''' example, 10 sold, 3 on promotion, 2 given in other promotions and 1 linked gives 10-3-2+1=6.
    ''' </summary>
    Private Function DevolverConsulta(ByVal Fecha As String) As String
        Dim consulta As String = ""
        ' MySQL cannot use the TOTAL alias in WHERE, so the whole expression is repeated there to
        ' keep only articles whose total is above zero. The results are ordered by name.
        consulta = "select nombre as articulo ,  @TOTAL :=   ifnull(   (select truncate(sum(IFNULL(vd.cantidad,0)),0)   -   /*restar articulos promocion */   " & _
"ifnull((select truncate(sum(IFNULL(vd2.cantidad,0)),0)   " & _
" from ventadetalle vd2  where status = 1 And vd2.id_articulo = vd.id_articulo " & _
" and date(vd2.fechaalta)  = date(" & Fecha & ") and id_promocion is not null), 0   )  /*  ******  */   " & _
" -  /*restar articulos promocion */   " & _
" ifnull(  (select truncate(sum(IFNULL(vd2.cantidad,0)),0)  " & _
" from ventadetalle vd2  " & _
" where status = 1 " & _
" and vd2.id_articulopromo=vd.id_articulo and vd2.id_articulopromo <> vd2.id_articulo   " & _
" and date(vd2.fechaalta)  = date(" & Fecha & ")  " & _
" and id_promocion is not null)  , 0  )    /* ****** */  " & _
" +  /*aumentar articulos promocion */    " & _
" ifnull(  (select truncate(sum(IFNULL(vd2.cantidad,0)),0)  " & _
" from ventadetalle vd2 inner join promocion p on (p.id_promocion=vd2.id_promocion)  " & _
"where vd2.status = 1 And vd2.id_articulopromo = vd.id_articulo And vd2.id_articulopromo <> vd2.id_articulo " & _
" and date(vd2.fechaalta)  = date(" & Fecha & ")  " & _
"  /* and vd2.id_sucursal=2*/  and vd2.id_promocion is not null and ligadoarticulo=1), 0)  /* ****** */  " & _
" from ventadetalle vd where status=1 and vd.id_articulo=a.id_articulo  " & _
" and date(vd.fechaalta)  = date(" & Fecha & ")) , 0)  as TOTAL   " & _
" from articulo a where status=1 /*and venta=1*/ and precioventa>0 /*and compuesto=1 and produccion=0*/  " & _
" and  ifnull(   (select truncate(sum(IFNULL(vd.cantidad,0)),0)   -   /*restar articulos promocion */   ifnull((select truncate(sum(IFNULL(vd2.cantidad,0)),0)   " & _
" from ventadetalle vd2  where status = 1 And vd2.id_articulo = vd.id_articulo " & _
" and date(vd2.fechaalta)  = date(" & Fecha & ") and id_promocion is not null), 0   )  /*  ******  */   " & _
" -  /*restar articulos promocion */   " & _
" ifnull(  (select truncate(sum(IFNULL(vd2.cantidad,0)),0)   from ventadetalle vd2   where status = 1 " & _
" and vd2.id_articulopromo=vd.id_articulo and vd2.id_articulopromo <> vd2.id_articulo    and date(vd2.fechaalta)  = date(" & Fecha & ")  " & _
" and id_promocion is not null)  , 0  )    /* ****** */  " & _
" +  /*aumentar articulos promocion */     ifnull(  (select truncate(sum(IFNULL(vd2.cantidad,0)),0)  " & _
" from ventadetalle vd2 inner join promocion p on (p.id_promocion=vd2.id_promocion)  where vd2.status = 1 And vd2.id_articulopromo = vd.id_articulo " & _
"And vd2.id_articulopromo <> vd2.id_articulo  and date(vd2.fechaalta)  = date(" & Fecha & ")    /* and vd2.id_sucursal=2*/  and vd2.id_promocion is not null and ligadoarticulo=1), 0)  /* ****** */  " & _
" from ventadetalle vd where status=1 and vd.id_articulo=a.id_articulo   and date(vd.fechaalta)  = date(" & Fecha & ")) , 0) > 0  order by nombre;  "
        Return consulta
    End Function


End Class
