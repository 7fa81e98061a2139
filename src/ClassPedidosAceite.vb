''' <summary>
''' Builds and sends an HTML email, grouped by branch, listing fryers whose next oil order falls a
''' configured number of days ahead. pedidoCambioAceite drives the work. For each branch found, it
''' calls campoTr to turn that branch's fryers into table rows held in tr, then bucleSucursales to
''' append a branch block to body. Finally cuerpoCorreoAceite wraps body in the page layout. A flag
''' in variablessistema stops the same email from going out twice while fryers stay in the window.
''' </summary>
Public Class ClassPedidosAceite
    Private cnx As New ClassConexion
    ''' <summary>
    ''' body is only ever appended to, once per branch, and is never cleared in this class. It
    ''' therefore holds every block built by this instance.
    ''' </summary>
    Dim body As String = ""
    Dim tr As String = ""
    Sub New()

    End Sub

    ''' <summary>
    ''' Replaces tr with one row per fryer, reading columns by position. Column 2 is
    ''' fechaProximoPedido, 0 is the fryer id shown with its size from 4, and 5 is the number of
    ''' cans to order. An empty table leaves tr empty.
    ''' </summary>
    Public Sub campoTr(ByVal tabla As DataTable)
        tr = ""
        For Each reg In tabla.Rows
            tr += "<tr>" & _
            "<td style='padding: 0px 10px;'>" & reg(2) & "</td>" & _
            "<td style='padding: 0px 0px;'> # " & reg(0) & " " & reg(4) & "</td>" & _
             "<td style='padding: 0px 10px;'>" & reg(5) & " </td>" & _
             "</tr>"

        Next
    End Sub

    ''' <summary>
    ''' The tr parameter hides the field of the same name, so the caller passes the rows in
    ''' explicitly. The branch name becomes a header above the date, fryer and gallons columns.
    ''' </summary>
    Public Sub bucleSucursales(ByVal sucursal As String, ByVal tr As String)
        body += "<tr><td><table border=" & "'0'" & " cellpadding=" & "'0'" & " cellspacing='0' width='100%'>   " & _
                "<tr><td><table align='center' border='1' cellpadding='0' cellspacing='0' width='600' style='border-collapse: collapse;'>" & _
                "<tr><td align='center' style='padding: 5px;' bgcolor='#780000 '>" & _
                "<table border='0' cellpadding='0' cellspacing='0' width='100%'><tr><td width='75%' align=''><h2 style='color:#fff;  margin-bottom:5px;'><CENTER>" & sucursal & "</CENTER></h2></td></tr></table></td></tr>" & _
                "<tr><td bgcolor='#ffffff' style='padding: 10px 5px 10px 5px;'>" & _
                "<table border='0' cellpadding='0' cellspacing='0' width='100%'>" & _
                "<tr>" & _
                "<td><b>FECHA PROGRAMADA:</b></td>" & _
                "<td><b>FREIDORA:</b></td>" & _
                "<td><b>#GALONES:</b></td>" & _
                "</tr>" & _
                "" & tr & "" & _
                "</table>" & _
                "</td></tr>" & _
                "</table></td></tr>"
    End Sub

    Public Sub pedidoCambioAceite()
        Try
            ' diasAviso is inserted unquoted into an IN list, so it is expected to hold one or
            ' more comma-separated day counts. A value of 3 selects fryers whose next order date
            ' is exactly 3 days from today.
            Dim diasAviso As String = cnx.DevolverCAMPO("", "SELECT valor FROM variablessistema WHERE configuracion LIKE '%DIAS AVISO CAMBIO DE ACEITE%';")
            Dim envio As Boolean = True
            Dim correo As String = correos()
            Dim objmail As New ClassCorreo
            Dim cuerpo As String = ""
            ' Grouping by branch gives one row per branch with at least one fryer in the window.
            ' Columns 1 and 3 hold the branch id and name used below.
            Dim table As DataTable = cnx.DataTable("SELECT f.id_freidora,f.id_sucursal,f.fechaProximoPedido,s.nombre AS sucursal,f.tamano,f.numero_latas_pedir AS pedir FROM freidoras  f " & _
                                               "INNER JOIN sucursal s ON s.id_sucursal = f .id_sucursal WHERE f.status = 1 AND s.status = 1 AND (DATEDIFF(DATE(f.fechaProximoPedido), CURRENT_DATE())) IN(" & diasAviso & ") GROUP BY f.id_sucursal ORDER BY f.id_sucursal;")

            ' The stored value is converted to Boolean, and true means the email for the current
            ' window was already sent.
            envio = cnx.DevolverCAMPO("", "SELECT  valor FROM  variablessistema WHERE configuracion LIKE '%ENVIO CORREO PEDIDO ACEITE%'")
            If table.Rows.Count > 0 Then
                If Not (envio) Then
                    For Each reg In table.Rows
                        ' Re-runs the window query without grouping, restricted to one branch, to
                        ' get all of its fryers.
                        Dim suc As DataTable = cnx.DataTable("SELECT f.id_freidora,f.id_sucursal,f.fechaProximoPedido,s.nombre AS sucursal,f.tamano,f.numero_latas_pedir AS pedir FROM freidoras  f " & _
                "INNER JOIN sucursal s ON s.id_sucursal = f .id_sucursal WHERE f.status = 1 AND s.status = 1 AND (DATEDIFF(DATE(f.fechaProximoPedido), CURRENT_DATE())) IN(" & diasAviso & ")  AND f.id_sucursal = '" & reg(1) & "' ORDER BY f.id_sucursal;")
                        campoTr(suc)
                        bucleSucursales(reg(3), tr)
                    Next
                    cuerpo = cuerpoCorreoAceite(body)
                    ShowMessage.ShowMsg("ENVIANDO CORREO PORFAVOR ESPERA....", ShowMsgImage.Info)
                    objmail.Envia_Correo(cuerpo, correo, "PEDIDO CORREO PARA ACEITE")
                    ' Setting the flag after sending keeps later runs from sending again until the
                    ' window empties.
                    cnx.manipuladorDatos("UPDATE variablessistema SET valor = 1 WHERE configuracion LIKE '%ENVIO CORREO PEDIDO ACEITE%'", False)
                End If
            Else
                ' With no fryers in the window the flag is cleared, so a new email goes out the
                ' next time fryers enter it.
                cnx.manipuladorDatos("UPDATE variablessistema SET valor = 0 WHERE configuracion LIKE '%ENVIO CORREO PEDIDO ACEITE%'", False)
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, "ClassPedidoAutomaticoAceite", "pedidoCambioAceite")

        End Try
        End Sub

    ''' <summary>
    ''' Places the branch blocks between a fixed header row and footer row inside a centered
    ''' 600-pixel table. bucle is inserted as is, without escaping.
    ''' </summary>
    Public Function cuerpoCorreoAceite(ByVal bucle As String) As String
        Dim str1 As String = ""
        str1 = "<!DOCTYPE html> " & _
                " <html language=" & "'es'" & ">  " & _
                " <head>" & _
                " <meta http-equiv=" & "'Content-Type' content='text/html; charset=UTF-8'/><title>Correo electronico</title><meta name='viewport' content='width=device-width, initial-scale=1.0'/>" & _
                " </head>" & _
                " <body style='margin: 0; padding: 0; color: #153643; font-family: Arial, sans-serif; font-size: 14px;'>  " & _
                " <table border=" & "'0'" & " cellpadding=" & "'0'" & " cellspacing='0' width='100%'>   <tr>  " & _
                " <td>" & _
                "   <table align='center' border='1' cellpadding='0' cellspacing='0' width='600' style='border-collapse: collapse;'>  " & _
                " <tr><td align='center' style='padding: 5px;' bgcolor='#2A3F54'><table border='0' cellpadding='0' cellspacing='0' width='100%'><tr><td width='25%' align='center'><img src='http://www.restaurante.example/img/logo.png' alt='Restaurante Ejemplo' style='display: block; margin:auto; height: 33px; width: 150px;'/><h2 style='color:#fff;  margin-bottom:5px;'>  SOLICITUD PARA CAMBIO DE ACEITE</h2></td></tr></table></td></tr>" & _
                    "" & bucle & "" & _
    "<tr><td bgcolor='#2A3F54' style='padding: 10px; color:#fff;'>" & _
        "<table border='0' cellpadding='0' cellspacing='0' width='100%'>" & _
        "<tr>" & _
        "<td width='75%' align='right' style='color:#fff;'>" & _
            "   &reg; <a style='color:#fff; text-decoration:none;' href='www.restaurante.example'>Restaurante Ejemplo</a><br/>" & _
            "   Dise&ntilde;ado por el Departamento de Sistemas   " & _
        "</td> " & _
        "</tr>" & _
        "</table></td>" & _
    "</tr>" & _
"</table>  " & _
" </td>  " & _
" </tr>  " & _
" </table>  " & _
" </body>  " & _
" </html> "


        Return str1
    End Function




    ''' <summary>
    ''' Reads the recipient list from the configuration table and returns Nothing if the lookup
    ''' throws.
    ''' </summary>
    Private Function correos() As String
        Try
            Dim lista As String = cnx.DevolverCAMPO("", "SELECT valor FROM variablessistema WHERE configuracion LIKE '%CORREO AVISO ACEITE%';")
            Return lista
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

End Class
