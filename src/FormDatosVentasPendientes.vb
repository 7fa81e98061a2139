' Lists today's pending sales from the ventatmp table in one grid and lets the user open a chosen
' sale in FormDetallesVentas. Every load goes through consultaPendientes or
' consultaPendientesSucursales, which build a WHERE restriction from the current branch and user
' values and replace the grid's DataSource. Toolbar buttons, F5/F6 and an empty search box pick
' which restriction is used. A non-empty search instead wraps the loaded table in a BindingSource
' filter without querying again. Errors in the handlers go to cnx.Desconectar followed by cnx.Log
' with the form and method name.
Imports MySql.Data.MySqlClient

Public Class FormDatosVentasPendientes
    ''' <summary>
    ''' Shared by every query and error handler in the form: DataTable runs each SELECT, and each
    ''' Catch calls Desconectar before Log.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles

    Private Sub FormDatosVentasPend_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Shown fires after Load has set the logo, so the permission pass and the first query
            ' run with the window already built; the first load uses the default restriction,
            ' current branch and current user.
            perfil.PermisosVentana(Me)
            consultaPendientes()
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "FormDatosVentasPend_Shown")
        End Try
    End Sub

    ''' <summary>
    ''' Escape goes through the same handler as the exit button; F5 reloads the current user's sales
    ''' in this branch, and F6 passes variable=False, which gives the other-branches restriction
    ''' through consultaPendientes, keeping the relacionventas inner join.
    ''' </summary>
    Private Sub FormDatosVentasPend_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            consultaPendientes()
        ElseIf e.KeyCode = Keys.F6 Then
            consultaPendientes(False)
        End If
    End Sub

    ''' <summary>
    ''' variable=True with general=False limits rows to this branch and to the current user through
    ''' relacionventas; variable=True with general=True limits them to this branch only;
    ''' variable=False shows sales of other branches whose sending branch differs from their own
    ''' branch, and general is then ignored. Every path sets restriccion, which matters because the
    ''' SQL puts " AND" right after it.
    ''' </summary>
    Public Sub consultaPendientes(Optional variable As Boolean = True, Optional general As Boolean = False)
        Dim restriccion As String = ""
        Try
            If variable = True Then
                If general = False Then
                    ' Each id goes through CStr and MySqlHelper.EscapeString before being quoted
                    ' into the SQL text. For example, with IDSucursal 3 the general variant yields
                    ' " vtp.id_sucursal='3' ".
                    restriccion = " vtp.id_sucursal='" & MySqlHelper.EscapeString(CStr(IDSucursal)) & "' and rv.id_usuario='" & MySqlHelper.EscapeString(CStr(IDUsuario)) & "' and rv.id_usuariosucursal='" & MySqlHelper.EscapeString(CStr(IDUsuarioSucursal)) & "' "
                Else
                    restriccion = " vtp.id_sucursal='" & MySqlHelper.EscapeString(CStr(IDSucursal)) & "' "
                End If
            Else
                ' Sales that belong to this branch are excluded, and so are sales where
                ' id_sucursal equals id_sucursalenvia.
                restriccion = " VTP.ID_SUCURSAL<>'" & MySqlHelper.EscapeString(CStr(IDSucursal)) & "' AND vtp.id_sucursal<>vtp.id_sucursalenvia "
            End If
            ' The INNER JOIN on relacionventas keeps only sales with a relacionventas row created
            ' today and supplies user_callcenter and medio. Both the sale and that row must be
            ' dated today. detalles_de_venta is one string: delivery date, then each detail line
            ' as truncated quantity plus article name, with its cambio<>0 sub-items in parentheses
            ' (for example quantity 2.7 of X with sub-item 1 Y nota gives "2 X (1 Y nota)"), then
            ' the observation, the total and the client alias or name. The sub-item subquery runs
            ' twice, once to test for NULL and once to print. CONCAT returns NULL if any part is
            ' NULL, for instance when a sale has no detail rows.
            Me.gridPendientes.DataSource = cnx.DataTable("select vtp.id_venta as 'folio',vtp.id_sucursal, tm.medio, " & _
                                                         " IF(VTP.RECIBIDO = 1,'SI','NO') AS 'recibido', " & _
                                                         " IF(vtp.id_tabla IS NULL,NULL,vtp.id_tabla) as 'folio_confirmacion', " & _
                                                         " /*IF(vtp.id_tablaSUCURSAL IS NULL,NULL,SUC.NOMBRE) as 'SUCURSAL CONFIRMA',*/ " & _
                                                         " IF(VTP.ACTUALIZACION IS NULL,NULL,U.USUARIO) AS 'usuario_confirma', " & _
                                                         " vtp.detalle as 'detalle', " & _
                                                         " vtp.tabla AS 'registro', " & _
                                                         " IF(vtp.todopagado = 1,'SI','NO') AS 'todo_pagado', " & _
                                                         " IF(vtp.pasoporel = 1, 'SI', 'NO') AS 'paso_por_el', " & _
                                                         " CONCAT(' FECHA Y HORA: ',VTP.FECHAENTREGA,' CONSUMO: ',concat((SELECT group_concat(TRUNCATE(vd.CANTIDAD,0),' ',concat(A.NOMBRE,' ',if((SELECT  group_concat(TRUNCATE(vds.CANTIDAD,0),' ',A.NOMBRE,' ',vds.observacion) " & _
                                                          " FROM ventatmpdetalle vd2 " & _
                                                          " inner join ventatmpdetallesub vds on (vds.id_ventadetalle = vd2.id_ventadetalle and vds.ID_VENTADETALLESUCURSAL = vd2.id_sucursal) " & _
                                                          " INNER JOIN ARTICULO A ON (A.ID_ARTICULO=vds.ID_ARTICULO) " & _
                                                          " WHERE vd2.ID_VENTAdetalle=vd.ID_VENTAdetalle AND vd2.ID_SUCURSAL=vd.ID_SUCURSAL and vds.cambio <> 0 GROUP BY vd2.ID_VENTA) " & _
                                                          " is null,'',concat('(',(SELECT group_concat(TRUNCATE(vds.CANTIDAD,0),' ',A.NOMBRE,' ',vds.observacion) " & _
                                                          " FROM ventatmpdetalle vd2 " & _
                                                          " inner join ventatmpdetallesub vds on (vds.id_ventadetalle = vd2.id_ventadetalle and vds.ID_VENTADETALLESUCURSAL = vd2.id_sucursal) " & _
                                                          " INNER JOIN ARTICULO A ON (A.ID_ARTICULO=vds.ID_ARTICULO) " & _
                                                          " WHERE vd2.ID_VENTAdetalle=vd.ID_VENTAdetalle AND vd2.ID_SUCURSAL=vd.ID_SUCURSAL and vds.cambio <> 0 GROUP BY vd2.ID_VENTA),')'))/*,' ',v.observacion*/)) " & _
                                                         " FROM ventatmpdetalle vd " & _
                                                         " INNER JOIN ARTICULO A ON (A.ID_ARTICULO=vd.ID_ARTICULO) " & _
                                                         " WHERE vd.ID_VENTA=vtp.ID_VENTA AND vd.ID_VENTASUCURSAL=vtp.ID_SUCURSAL GROUP BY vd.ID_VENTA), if(vtp.observacion is null or vtp.observacion='','',concat(' *DETALLES: ',vtp.observacion))),', TOTAL VENTA: $', " & _
                                                         " VTP.PAGOTOTAL, ', CLIENTE: ',IF(vtp.alias_cliente IS NULL,CONCAT(c.nombre,' ',IF(c.apellido IS NULL,'',C.APELLIDO)), " & _
                                                         " VTP.ALIAS_CLIENTE)) AS 'detalles_de_venta', " & _
                                                         " CONCAT(SU.NOMBRE,' - ',S.NOMBRE) AS 'sucursales', " & _
                                                         " ur.nombre as 'user_callcenter' " & _
                                                         " from ventatmp vtp " & _
                                                         " left join cliente c on (c.id_cliente = vtp.id_cliente and c.id_sucursal=vtp.id_clientesucursal) " & _
                                                         " INNER JOIN SUCURSAL S ON (S.ID_SUCURSAL = VTP.ID_SUCURSALENVIA) " & _
                                                         " INNER JOIN SUCURSAL SU ON (SU.ID_SUCURSAL = VTP.ID_SUCURSAL) " & _
                                                         " LEFT JOIN SUCURSAL SUC ON (SUC.ID_SUCURSAL = VTP.ID_TABLASUCURSAL) " & _
                                                         " INNER JOIN USUARIO U ON (U.ID_USUARIO=VTP.ID_USUARIO AND U.ID_SUCURSAL=VTP.ID_USUARIOSUCURSAL) " & _
                                                         " inner join relacionventas rv on (rv.id_venta=vtp.id_venta and rv.id_ventasucursal=vtp.id_sucursal and date(rv.fechaalta)=date(now())) inner join usuario ur on (rv.id_usuario=ur.id_usuario and rv.id_usuariosucursal=ur.id_sucursal) " & _
                                                         " inner join tipomedio tm on (tm.ID_TIPOMEDIO=rv.id_tipomedio) " & _
                                                         " where " & restriccion & " AND DATE(VTP.FECHAALTA)=DATE(NOW()) ORDER BY VTP.FECHAALTA DESC;")
            ' Row and column autosizing with wrap lets the long detalles_de_venta text show in
            ' full. The two back colours alternate rows.
            With gridPendientes
                ' The style settings are applied only when rows came back. With zero rows the grid
                ' keeps whatever settings it already had.
                If .RowCount > 0 Then
                    .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With

            ' After every load, focus goes to the search box so the user can type a filter at
            ' once.
            txtBusqueda.Focus()
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "consultaPendientes()")
        End Try
    End Sub

    ''' <summary>
    ''' The query matches consultaPendientes except for three things: relacionventas and tipomedio
    ''' are LEFT joins, there is no user_callcenter column, and focus does not move to the search
    ''' box. This form calls it only with variable=False.
    ''' </summary>
    Public Sub consultaPendientesSucursales(Optional variable As Boolean = True, Optional general As Boolean = False)
        Dim restriccion As String = ""
        Try
            If variable = True Then
                If general = False Then
                    restriccion = " vtp.id_sucursal='" & MySqlHelper.EscapeString(CStr(IDSucursal)) & "' and rv.id_usuario='" & MySqlHelper.EscapeString(CStr(IDUsuario)) & "' and rv.id_usuariosucursal='" & MySqlHelper.EscapeString(CStr(IDUsuarioSucursal)) & "' "
                Else
                    restriccion = " vtp.id_sucursal='" & MySqlHelper.EscapeString(CStr(IDSucursal)) & "' "
                End If
            Else
                restriccion = " VTP.ID_SUCURSAL<>'" & MySqlHelper.EscapeString(CStr(IDSucursal)) & "' AND vtp.id_sucursal<>vtp.id_sucursalenvia "
            End If
            ' With LEFT joins, sales that have no relacionventas row today still appear, with a
            ' NULL medio. The default restriction compares rv.id_usuario, though, and that test is
            ' not true for those NULL rows, so only the other two restrictions can show such
            ' sales.
            Me.gridPendientes.DataSource = cnx.DataTable("select vtp.id_venta as 'folio',vtp.id_sucursal, tm.medio, " & _
                                                         " IF(VTP.RECIBIDO = 1,'SI','NO') AS 'recibido', " & _
                                                         " IF(vtp.id_tabla IS NULL,NULL,vtp.id_tabla) as 'folio_confirmacion', " & _
                                                         " /*IF(vtp.id_tablaSUCURSAL IS NULL,NULL,SUC.NOMBRE) as 'SUCURSAL CONFIRMA',*/ " & _
                                                         " IF(VTP.ACTUALIZACION IS NULL,NULL,U.USUARIO) AS 'usuario_confirma', " & _
                                                         " vtp.detalle as 'detalle', " & _
                                                         " vtp.tabla AS 'registro', " & _
                                                         " IF(vtp.todopagado = 1,'SI','NO') AS 'todo_pagado', " & _
                                                         " IF(vtp.pasoporel = 1, 'SI', 'NO') AS 'paso_por_el', " & _
                                                         " CONCAT(' FECHA Y HORA: ',VTP.FECHAENTREGA,' CONSUMO: ',concat((SELECT group_concat(TRUNCATE(vd.CANTIDAD,0),' ',concat(A.NOMBRE,' ',if((SELECT  group_concat(TRUNCATE(vds.CANTIDAD,0),' ',A.NOMBRE,' ',vds.observacion) " & _
                                                          " FROM ventatmpdetalle vd2 " & _
                                                          " inner join ventatmpdetallesub vds on (vds.id_ventadetalle = vd2.id_ventadetalle and vds.ID_VENTADETALLESUCURSAL = vd2.id_sucursal) " & _
                                                          " INNER JOIN ARTICULO A ON (A.ID_ARTICULO=vds.ID_ARTICULO) " & _
                                                          " WHERE vd2.ID_VENTAdetalle=vd.ID_VENTAdetalle AND vd2.ID_SUCURSAL=vd.ID_SUCURSAL and vds.cambio <> 0 GROUP BY vd2.ID_VENTA) " & _
                                                          " is null,'',concat('(',(SELECT group_concat(TRUNCATE(vds.CANTIDAD,0),' ',A.NOMBRE,' ',vds.observacion) " & _
                                                          " FROM ventatmpdetalle vd2 " & _
                                                          " inner join ventatmpdetallesub vds on (vds.id_ventadetalle = vd2.id_ventadetalle and vds.ID_VENTADETALLESUCURSAL = vd2.id_sucursal) " & _
                                                          " INNER JOIN ARTICULO A ON (A.ID_ARTICULO=vds.ID_ARTICULO) " & _
                                                          " WHERE vd2.ID_VENTAdetalle=vd.ID_VENTAdetalle AND vd2.ID_SUCURSAL=vd.ID_SUCURSAL and vds.cambio <> 0 GROUP BY vd2.ID_VENTA),')'))/*,' ',v.observacion*/)) " & _
                                                         " FROM ventatmpdetalle vd " & _
                                                         " INNER JOIN ARTICULO A ON (A.ID_ARTICULO=vd.ID_ARTICULO) " & _
                                                         " WHERE vd.ID_VENTA=vtp.ID_VENTA AND vd.ID_VENTASUCURSAL=vtp.ID_SUCURSAL GROUP BY vd.ID_VENTA), if(vtp.observacion is null or vtp.observacion='','',concat(' *DETALLES: ',vtp.observacion))),', TOTAL VENTA: $', " & _
                                                         " VTP.PAGOTOTAL, ', CLIENTE: ',IF(vtp.alias_cliente IS NULL,CONCAT(c.nombre,' ',IF(c.apellido IS NULL,'',C.APELLIDO)), " & _
                                                         " VTP.ALIAS_CLIENTE)) AS 'detalles_de_venta', " & _
                                                         " CONCAT(SU.NOMBRE,' - ',S.NOMBRE) AS 'sucursales' " & _
                                                         " from ventatmp vtp " & _
                                                         " left join cliente c on (c.id_cliente = vtp.id_cliente and c.id_sucursal=vtp.id_clientesucursal) " & _
                                                         " INNER JOIN SUCURSAL S ON (S.ID_SUCURSAL = VTP.ID_SUCURSALENVIA) " & _
                                                         " INNER JOIN SUCURSAL SU ON (SU.ID_SUCURSAL = VTP.ID_SUCURSAL) " & _
                                                         " LEFT JOIN SUCURSAL SUC ON (SUC.ID_SUCURSAL = VTP.ID_TABLASUCURSAL) " & _
                                                         " INNER JOIN USUARIO U ON (U.ID_USUARIO=VTP.ID_USUARIO AND U.ID_SUCURSAL=VTP.ID_USUARIOSUCURSAL) " & _
                                                         " LEFT join relacionventas rv on (rv.id_venta=vtp.id_venta and rv.id_ventasucursal=vtp.id_sucursal and date(rv.fechaalta)=date(now())) " & _
                                                         " LEFT join tipomedio tm on (tm.ID_TIPOMEDIO=rv.id_tipomedio) " & _
                                                         " where " & restriccion & " AND DATE(VTP.FECHAALTA)=DATE(NOW()) ORDER BY VTP.FECHAALTA DESC;")
            With gridPendientes
                If .RowCount > 0 Then
                    .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "consultaPendientes()")
        End Try
    End Sub

    ''' <summary>
    ''' Wired to TSVentasGral: loads every sale of today for this branch, whatever the user.
    ''' </summary>
    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSVentasGral.Click
        consultaPendientes(True, True)
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSRefrescar.Click
        consultaPendientes()
    End Sub

    ''' <summary>
    ''' Only clicks in the column named "boton" open details. Header clicks have RowIndex -1 and are
    ''' ignored.
    ''' </summary>
    Private Sub gridPendientes_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridPendientes.CellClick
        Try
            If gridPendientes.Rows.Count > 0 AndAlso e.RowIndex >= 0 Then
                If gridPendientes.Columns(e.ColumnIndex).Name = "boton" Then
                    mostrarDetalles()
                End If
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "gridPendientes_CellClick")
        End Try
    End Sub

    ''' <summary>
    ''' Takes folio and id_sucursal from CurrentRow rather than from the clicked cell. A blank folio
    ''' opens nothing.
    ''' </summary>
    Sub mostrarDetalles()
        Dim folio As String = ""
        Dim sucursal As String = ""
        Try
            Try
                ' A missing column or a Nothing value throws here; the inner Catch turns that into
                ' an empty folio instead of aborting. A DBNull value gives "" through ToString.
                folio = gridPendientes.Item("folio", gridPendientes.CurrentRow.Index).Value.ToString
            Catch ex As Exception
                folio = ""
            End Try
            ' No inner Try guards this read, so a failure here goes to the outer Catch and is
            ' logged.
            sucursal = gridPendientes.Item("id_sucursal", gridPendientes.CurrentRow.Index).Value.ToString
            If Trim(folio).Length > 0 Then
                ' FormDetallesVentas is prepared in this order: branches first, then the sale
                ' data. ShowDialog then blocks until the user closes it.
                FormDetallesVentas.llenarSucursales()
                FormDetallesVentas.datos(Trim(folio), Trim(sucursal), "", "")
                FormDetallesVentas.ShowDialog()

            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "mostrarDetalles()")
        End Try
    End Sub

    ''' <summary>
    ''' Enter opens the current row's details. SuppressKeyPress stops the grid's default move to the
    ''' next row, so CurrentRow stays on the sale just opened.
    ''' </summary>
    Private Sub gridPendientes_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles gridPendientes.KeyDown
        If e.KeyValue = Keys.Enter Then
            If gridPendientes.Rows.Count > 0 Then
                mostrarDetalles()
            End If
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Shows other branches' sales through the LEFT JOIN variant, so sales without a relacionventas
    ''' row today are included.
    ''' </summary>
    Private Sub TSTodos_Click(sender As Object, e As System.EventArgs) Handles TSTodos.Click
        consultaPendientesSucursales(False)
    End Sub

    ''' <summary>
    ''' Enter with text filters the rows already loaded, without a new query; Enter with a blank box
    ''' reloads the whole branch (True, True) rather than the default user-only view. Text with no
    ''' DataSource does nothing.
    ''' </summary>
    Private Sub txtBusqueda_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBusqueda.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(txtBusqueda.Text).Length > 0 And gridPendientes.DataSource IsNot Nothing Then
                Dim bindingsource1 As New BindingSource
                bindingsource1.DataSource = gridPendientes.DataSource
                ' The filter is a DataColumn expression, so the typed text is escaped before it
                ' goes inside the '%...%' LIKE pattern.
                bindingsource1.Filter = " detalles_de_venta like '%" & EscaparFiltro(Trim(txtBusqueda.Text)) & "%' "
                gridPendientes.DataSource = bindingsource1
            ElseIf Trim(txtBusqueda.Text).Length = 0 Then
                Me.consultaPendientes(True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escapes text for a DataColumn LIKE expression: *, %, [ and ] are each wrapped in brackets so
    ''' they match literally, and a single quote is doubled so it cannot end the string literal.
    ''' Example: 50% 'x' becomes 50[%] ''x''.
    ''' </summary>
    Private Function EscaparFiltro(texto As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In texto
            Select Case c
                Case "*"c, "%"c, "["c, "]"c
                    sb.Append("[").Append(c).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString
    End Function

    Private Sub FormDatosVentasPendientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim imagen As New DataTable
        ' Any number of rows can have status 1. Each row overwrites imglogo, so the last row
        ' returned wins; with no rows imglogo is not assigned here and keeps the value it already
        ' had.
        imagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each Row As Object In imagen.Rows
            imglogo = funciones.Bytes_Imagen(Row(0))
        Next
        ' Runs on Load, before Shown, so the logo is in place before permissions and the first
        ' query run.
        Me.PictureBox1.BackgroundImage = imglogo
    End Sub

  
End Class
