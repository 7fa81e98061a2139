''' <summary>
''' Creates automatic oil orders and records when a fryer's order was placed. pedirAceite registers
''' an order header through ClassInventario. When that yields a positive id, it adds one detail line
''' for article 987, taking the unit text and range from a joined query. It returns the header id,
''' or 0 after logging any exception. guardarHistorialPedidos writes a history row for a fryer and
''' then moves that fryer's scheduled order dates forward by its configured number of days.
''' </summary>
Public Class ClassPedidoAutomaticoAceite
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Public Function pedirAceite(ByVal Cantidad As Integer) As Integer
        Dim consultaUnidad As MySql.Data.MySqlClient.MySqlDataReader = Nothing
        Try


            Dim idPedidoSucursal As Integer
            Dim objinv As New ClassInventario
            With objinv
                .iID_sucursalpedido = IDSucursal
                fechaHora = funciones.ConvertirFechaHoraaMysql(Date.Now)
                idPedidoSucursal = .AltaPedido(1, 1)
                If idPedidoSucursal > 0 Then
                    consultaUnidad = cnx.consulta(" " & _
                    " SELECT " & _
                    " CONCAT(IF(ur.unidad IS NULL,'',CONCAT(ur.unidad, ' ')), " & _
                    " IF(rango IS NULL,'',CONCAT(rango, ' ')), ' ' , U.unidad) AS UNIDAD," & _
                    " IF(rango IS NULL, 1, rango) AS RANGO, A.COSTO " & _
                    " FROM " & _
                    " articulo a " & _
                    "   INNER JOIN linea l ON (l.ID_LINEA = a.ID_linea) " & _
                    "  INNER JOIN area are ON (are.id_area = l.id_area) " & _
                    " INNER JOIN unidad u ON (a.ID_UNIDAD = u.ID_UNIDAD) " & _
                    "  LEFT JOIN articulorango ar ON (ar.ID_ARTICULO = a.ID_ARTICULO) " & _
                    " LEFT JOIN unidad ur ON (ur.ID_UNIDAD = AR.id_unidad) " & _
                    "  WHERE A.ID_ARTICULO = '987' ORDER BY a.ID_LINEA ; ")
                    ' Only the first row is read. The range column falls back to 1 when the
                    ' article has no range, so in that case the total equals Cantidad.
                    consultaUnidad.Read()
                    .iID_PEDIDOSUCURSAL = idPedidoSucursal
                    .iID_ARTICULO = "987"
                    .dCANTIDAD = Cantidad
                    .sUnidad = consultaUnidad.GetValue(0)
                    .dCantidadSugerida = 0
                    ' The total is the requested amount times the range, so 3 requested with a
                    ' range of 5 gives 15.
                    .dCANTIDADTOTAL = Cantidad * consultaUnidad.GetValue(1)
                    .dRango = consultaUnidad.GetValue(1)
                    .AltaPedidoDetalle(1)
                End If
            End With
            Return idPedidoSucursal
         
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassPedidoAutomaticoAceite", "pedirAceite")
            Return 0
        Finally
            If consultaUnidad IsNot Nothing Then consultaUnidad.Close()
        End Try
    End Function

    Public Sub guardarHistorialPedidos(ByVal idFreidora As String, ByVal tipoPedido As String)
        Try
            ' idFreidora is escaped here because it is placed inside quoted SQL literals below. A
            ' Nothing value becomes an empty string.
            idFreidora = MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(idFreidora, ""))
            Dim sliceQuery As String = ""
            Dim tipo As String = ""
            Dim tiempo As String
            ' tipoPedido is a string matched against numeric cases. A value of 1 marks a manual
            ' order and adds the current user columns, and 2 marks an automatic one. Any other
            ' value leaves tipo empty and adds no user columns.
            Select Case tipoPedido
                Case 1
                    tipo = "PEDIDO MANUAL"
                    sliceQuery = " ,id_usuario = '" & IDUsuario & "' ,id_usuariosucursal = '" & IDUsuarioSucursal & "'"
                Case 2
                    tipo = "PEDIDO AUTOMATICO"
            End Select
            Dim sqlInsertPedidoHistorial As String = " INSERT INTO historialpedidosaceite SET id_sucursal = '" & IDSucursal & "' " & _
                                                     " ,id_freidora = '" & idFreidora & "' ,tipopedido = '" & tipo & "' ,fechaalta = NOW()" & sliceQuery

            cnx.manipuladorDatos(sqlInsertPedidoHistorial, False)

            tiempo = cnx.DevolverCAMPO("", "SELECT diasparapedido FROM freidoras WHERE id_freidora = '" & idFreidora & "' AND id_sucursal = '" & IDSucursal & "' AND status = 1;")

          
            ' Order matters here. The last order date must take the old scheduled date before the
            ' next statement pushes that date ahead by diasparapedido, for example the scheduled
            ' day plus 7 days.
            cnx.manipuladorDatos("UPDATE freidoras SET fechaultimopedido = fechaproximopedido WHERE id_freidora = '" & idFreidora & "' AND id_sucursal = '" & IDSucursal & "'", False)
            cnx.manipuladorDatos("UPDATE freidoras SET fechaproximopedido = ADDDATE(fechaproximopedido,'" & tiempo & "') WHERE id_freidora = '" & idFreidora & "' AND id_sucursal = '" & IDSucursal & "'", False)

        Catch ex As Exception
            cnx.Log(ex.Message, "ClassPedidoAutomaticoAceite", "guardarHistorialPedidos")
        End Try

    End Sub
End Class
