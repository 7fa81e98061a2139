Imports MySql.Data.MySqlClient

''' <summary>
''' Supervision screen for the call-center sales of one delivery date. Each sale becomes a clickable
''' card in one of five panels, chosen by how many seconds have passed since its delivery time, and
''' each card is colored by the sale's state. A refresh timer rebuilds all the cards, and a
''' draggable panel shows a pie chart of sales per call-center user.
''' </summary>
Public Class FormSupervisionCallCenter

    ''' <summary>
    ''' Shared database helper. Most Catch blocks here call its Desconectar and Log, so a failed
    ''' step closes the connection and is recorded under this form's name and the routine label.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Each card is created into this field in turn, so it only ever refers to the last card made.
    ''' Clicks reach BotonVentaClick through the handler attached to each card.
    ''' </summary>
    Friend WithEvents BOTON As Button
    ''' <summary>
    ''' Card data for each panel, one array per time bucket. Dimension 0 holds seven fields: 0 the
    ''' "venta-sucursal" key used as the button name, 1 the caption, 2 the state color code, 3 the
    ''' panel number 1–5, 4 the direccion value, 5 log_app and 6 esAPP. Dimension 1 is the card
    ''' index.
    ''' </summary>
    Dim Boton1(,) As String
    Dim Boton2(,) As String
    Dim Boton3(,) As String
    Dim Boton4(,) As String
    Dim Boton5(,) As String
    Dim funciones As New ClassFunciones

    ''' <summary>
    ''' Bucket limits in seconds. limpiar fills them with the configured minutes times 60 so they
    ''' compare directly with the diferencia column. They are zero when there is no configuration
    ''' row or the field is null.
    ''' </summary>
    Dim columna1 As Integer
    Dim columna2 As Integer
    Dim columna3 As Integer
    Dim columna4 As Integer
    Dim columna5 As Integer

    ''' <summary>
    ''' ARGB integers from the configuration row, passed to Color.FromArgb for both the legend
    ''' buttons and the cards. A null field falls back to the constant in limpiar.
    ''' </summary>
    Dim colorCancelado As Integer
    Dim colorProceso As Integer
    Dim colorRecibido As Integer
    Dim colorCobrado As Integer
    Dim colorRuta As Integer
    Dim colorFinalizado As Integer
    Dim colorBolsa As Integer
    ''' <summary>
    ''' Rows of the current search, in the positional column layout built by tableVentas.
    ''' CrearBotonesVentas only appends to it, so every caller clears it before calling
    ''' BuscarVentas.
    ''' </summary>
    Dim dtVentas As New DataTable

    ''' <summary>
    ''' Drag baseline: the panel location and the screen cursor position at the last mouse event or
    ''' drag tick.
    ''' </summary>
    Dim panloc, curloc As Point

    ''' <summary>
    ''' Opens the detail dialog for a card. The argument is the "id_venta-id_sucursal" key taken
    ''' from the button name; for example "1520-3" splits into venta 1520 and sucursal 3. Both
    ''' lookups use that pair, and an empty remote or web id becomes "0" before it is passed on.
    ''' </summary>
    Public Sub mostrarDetalles(ByVal idVenta As String)
        Try
            Dim IdVentaSucursal() As String = idVenta.Split("-"c)
            If Trim(IdVentaSucursal(0)).Length > 0 Then
                Dim idRemoto As String = cnx.DevolverCAMPO(Me.Name, "Select id_remoto from ventatmp where id_venta = " & Trim(IdVentaSucursal(0)) & " and id_sucursal = " & Trim(IdVentaSucursal(1)))
                If idRemoto = "" Then idRemoto = "0"
                Dim idWeb As String = cnx.DevolverCAMPO(Me.Name, "Select ID_VentaWeb from ventatmp where id_venta = " & Trim(IdVentaSucursal(0)) & " and id_sucursal = " & Trim(IdVentaSucursal(1)))
                If idWeb = "" Then idWeb = "0"

                ' The branch list is filled and the cancel reason reset before datos loads the
                ' sale, so the dialog's default instance doesn't show what an earlier opening left
                ' in it.
                FormDetallesVentas.llenarSucursales()

                FormDetallesVentas.MotivoCancela = ""
                FormDetallesVentas.datos(Trim(IdVentaSucursal(0)), Trim(IdVentaSucursal(1)), idRemoto, idWeb)
                ' Modal, so this returns only after the dialog closes.
                FormDetallesVentas.ShowDialog()
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "mostrarDetalles()")
        End Try
    End Sub


    ''' <summary>
    ''' Builds the SQL filter text from the search controls, then rebuilds the cards and the chart.
    ''' While it runs, the refresh timer is stopped and the search and clear buttons are hidden, so
    ''' neither a tick nor F1/F5 can start a second rebuild.
    ''' </summary>
    Public Sub BuscarVentas()
        Dim condicion As String = ""
        Try
            TimerRefresca.Stop()
            TSBuscar.Visible = False
            TSLimpiar.Visible = False
            ' Each active filter appends an " AND ..." fragment, and free text passes through
            ' MySqlHelper.EscapeString. The aliases t, c, v and rv belong to the filtered query in
            ' CrearBotonesVentas, which is the one that joins telefono. The unfiltered query is
            ' used only while this string stays empty.
            If Trim(txtTelefono.Text).Length > 0 Then
                condicion = " AND t.telefono='" & MySqlHelper.EscapeString(Trim(txtTelefono.Text)) & "' "
            End If
            ' The name filter matches either the client's "nombre apellido" (a missing surname
            ' counts as empty) or the sale's alias, anywhere in the text.
            If Trim(txtNombre.Text).Length > 0 Then
                condicion += " AND (concat(c.nombre,' ',ifnull(c.apellido,'')) like '%" & MySqlHelper.EscapeString(Trim(txtNombre.Text)) & "%' or  v.alias_cliente like '%" & MySqlHelper.EscapeString(Trim(txtNombre.Text)) & "%') "
            End If
            If checkPasoPorEl.Checked Then
                condicion += " and v.pasoporel=1 "
            End If

            If checkTodoPagado.Checked Then
                condicion += " and v.todopagado=1 "
            End If
            If chkAplicacion.Checked Then
                condicion += " and v.id_remoto <> 0 "
            End If
            ' Same medium value that the color CASE labels RAPPI, so this filter leaves only those
            ' cards.
            If chkRappi.Checked Then
                condicion += " and rv.id_tipomedio = 5 "
            End If
            If Trim(txtFolioTmp.Text).Length > 0 Then

                condicion += " AND v.id_venta='" & MySqlHelper.EscapeString(Trim(txtFolioTmp.Text)) & "' "
            End If
            If Trim(txtFolio.Text).Length > 0 Then

                condicion += " AND v.id_tabla='" & MySqlHelper.EscapeString(Trim(txtFolio.Text)) & "' "
            End If

            ' Value 0 is the "SELECCIONE" row that limpiar puts first, and it means no filter. The
            ' branch compared is the receiving one, id_sucursalenvia.
            If cmbSucursal.SelectedValue <> 0 Then
                condicion += " and id_sucursalenvia= '" & cmbSucursal.SelectedValue & "' "
            End If
            ' User combo values are "id_usuario-id_sucursal" strings built in limpiar, matched
            ' against the same concat of the relacionventas columns. "0" means all users.
            If cmbUsuario.SelectedValue <> "0" Then
                condicion += " and concat(rv.id_usuario,'-',rv.id_usuariosucursal)='" & cmbUsuario.SelectedValue & "' "
            End If
            ' The picker's date goes through funciones.ConvertirFechaaMysql before it is placed
            ' inside the queries.
            CrearBotonesVentas(funciones.ConvertirFechaaMysql(dpFechaEntrega.Value), condicion)
            grafico()
            TSBuscar.Visible = True
            TSLimpiar.Visible = True
            TimerRefresca.Start()
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "TSBuscar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the total label and the pie chart for the picker's day. Both read relacionventas rows
    ''' with status 1 whose fechaalta falls on that date. Each slice is one user, labelled "nombre
    ''' (count)" and sized by that count, largest first.
    ''' </summary>
    Public Sub grafico()
        Dim dt As New DataTable
        Dim fecha As String = ""
        Try
            fecha = funciones.ConvertirFechaaMysql(dpFechaEntrega.Value)

            lbTotalVentas.Text = cnx.DevolverCAMPO(Me.Name, "select count(*) from relacionventas where date(fechaalta)='" & fecha & "' and status=1;")

            dt = cnx.DataTable("select concat(u.nombre,' (',count(rv.id_relacionventas),')') as usuarioCallCenter,count(rv.id_relacionventas) as numVentas from relacionventas  rv  inner join usuario u on (u.id_usuario=rv.id_usuario and u.id_sucursal=rv.id_usuariosucursal) where rv.status=1 and date(rv.fechaalta)='" & fecha & "' group by rv.id_usuario order by numVentas desc;")
            ' Old points are cleared and the series is bound through XValueMember/YValueMembers to
            ' the query's two column aliases. Those aliases and these names must stay identical.
            Chart1.Series(0).Points.Clear()
            Chart1.Series(0).IsValueShownAsLabel = True
            Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Pie
            Chart1.ChartAreas(0).Area3DStyle.Enable3D = True
            Chart1.Series(0).Color = Drawing.Color.RoyalBlue
            Chart1.Palette = DataVisualization.Charting.ChartColorPalette.SemiTransparent
            Chart1.Series(0).XValueMember = "usuarioCallCenter"
            Chart1.Series(0).YValueMembers = "numVentas"


            Chart1.DataSource = dt

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "grafico")
        End Try
    End Sub

    ''' <summary>
    ''' Renders a control into a PNG file at its current width and height. Using disposes the bitmap
    ''' after it is saved.
    ''' </summary>
    Public Sub ControlBmpToFile(ByVal control As Control, ByVal file As String)
        Using bm As New Bitmap(control.Width, control.Height)
            control.DrawToBitmap(bm, control.DisplayRectangle)
            bm.Save(file, System.Drawing.Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>
    ''' Defines the fourteen columns of dtVentas. Rows.Add in CrearBotonesVentas is positional, so
    ''' this order must match that SELECT list: key, name, color, folio, route, two tags, date,
    ''' seconds, remote id, direccion, log_app, esAPP, alert flag. Call it once, because adding an
    ''' existing column name to a DataTable throws.
    ''' </summary>
    Public Sub tableVentas()
        dtVentas.Columns.Add("id_venta", System.Type.GetType("System.String"))
        dtVentas.Columns.Add("alias_cliente", System.Type.GetType("System.String"))
        dtVentas.Columns.Add("color", System.Type.GetType("System.String"))
        dtVentas.Columns.Add("folio", System.Type.GetType("System.Int32"))
        dtVentas.Columns.Add("Enviado", System.Type.GetType("System.String"))
        dtVentas.Columns.Add("PASO POR EL", System.Type.GetType("System.String"))
        dtVentas.Columns.Add("TODO PAGADO", System.Type.GetType("System.String"))
        dtVentas.Columns.Add("fecha", System.Type.GetType("System.String"))
        ' Kept as text; the bucket comparisons convert it to a number at run time.
        dtVentas.Columns.Add("diferencia", System.Type.GetType("System.String"))
        dtVentas.Columns.Add("remoto", System.Type.GetType("System.String"))
        dtVentas.Columns.Add("direccion", System.Type.GetType("System.String"))
        dtVentas.Columns.Add("log_app", System.Type.GetType("System.String"))
        dtVentas.Columns.Add("esAPP", System.Type.GetType("System.String"))
        dtVentas.Columns.Add("ALERTA_30MIN", System.Type.GetType("System.String"))
    End Sub

    ''' <summary>
    ''' Snapshot that TimerMoverPanel_Tick uses to compute the next drag step.
    ''' </summary>
    Private Sub setPositions()
        panloc = PanelGrafica.Location
        curloc = Cursor.Position
    End Sub

    ''' <summary>
    ''' Optionally resets every search control, then always reloads the newest active callcenter
    ''' configuration row and recolors the legend buttons. The Shown handler calls this before the
    ''' first search because bucketing and card colors depend on these fields. With limpiarDatos set
    ''' to False, only the configuration reload runs.
    ''' </summary>
    Private Sub limpiar(Optional limpiarDatos As Boolean = True)
        ' Fallback ARGB value for any missing color.
        Dim color1 As Integer = -4144960
        Try
            TimerRefresca.Stop()
            If limpiarDatos Then
                txtTelefono.Text = ""
                txtNombre.Text = ""
                txtFolio.Text = ""
                txtFolioTmp.Text = ""
                chkAplicacion.Checked = False
                chkRappi.Checked = False
                checkPasoPorEl.Checked = False
                checkTodoPagado.Checked = False
                checkNoMostrar.Checked = False
                ' The picker is set from the database server's date, not the local clock.
                dpFechaEntrega.Value = cnx.DevolverCAMPO(Me.Name, "select date(now());")
                ' A leading row with id 0 is unioned in as the "no filter" choice that
                ' BuscarVentas skips.
                cnx.LlenarCombo("select 0 as id_sucursal,'SELECCIONE UNA SUCURSAL' as nombre union select id_sucursal,nombre from sucursal where status=1 and venta=1;", cmbSucursal, "nombre", "id_sucursal")
                cmbSucursal.SelectedValue = 0

                cnx.LlenarCombo("select 0 as id_usuario,'SELECCIONE USUARIO DE CALL CENTER' as nombre union select concat(id_usuario,'-',id_sucursal) as id_usuario, nombre from usuario where id_tipousuario = (select id_tipousuario  from tipousuario where tipo='CALLCENTER' and status=1) and status=1;", cmbUsuario, "nombre", "id_usuario")
                cmbUsuario.SelectedValue = "0"
            End If

            ' Fields come back in a fixed order and are read by index below: threshold and color
            ' pairs, then timer, then the finalizado and bolsa colors. Each columnaN is multiplied
            ' by 60 here, so a configured 15 becomes 900 seconds.
            Dim dr As MySqlDataReader = cnx.consulta("select (columna1*60),color_cancelado,(columna2*60),color_proceso,(columna3*60), color_recibido,(columna4*60),color_cobrado,(columna5*60),color_ruta, timer,color_finalizado,color_bolsa from callcenter where status=1 order by idcallcenter desc limit 1;")
            If dr.HasRows Then
                dr.Read()

                If Not dr.GetValue(0) Is DBNull.Value Then
                    columna1 = dr.GetValue(0)
                Else
                    columna1 = 0
                End If

                If Not dr.GetValue(1) Is DBNull.Value Then
                    colorCancelado = dr.GetValue(1)
                Else
                    colorCancelado = color1
                End If

                If Not dr.GetValue(2) Is DBNull.Value Then
                    columna2 = dr.GetValue(2)
                Else
                    columna2 = 0
                End If

                If Not dr.GetValue(3) Is DBNull.Value Then
                    colorProceso = dr.GetValue(3)
                Else
                    colorProceso = color1
                End If

                If Not dr.GetValue(4) Is DBNull.Value Then
                    columna3 = dr.GetValue(4)
                Else
                    columna3 = 0
                End If

                If Not dr.GetValue(5) Is DBNull.Value Then
                    colorRecibido = dr.GetValue(5)
                Else
                    colorRecibido = color1
                End If


                If Not dr.GetValue(6) Is DBNull.Value Then
                    columna4 = dr.GetValue(6)
                Else
                    columna4 = 0
                End If

                If Not dr.GetValue(7) Is DBNull.Value Then
                    colorCobrado = dr.GetValue(7)
                Else
                    colorCobrado = color1
                End If


                If Not dr.GetValue(8) Is DBNull.Value Then
                    columna5 = dr.GetValue(8)
                Else
                    columna5 = 0
                End If

                If Not dr.GetValue(9) Is DBNull.Value Then
                    colorRuta = dr.GetValue(9)
                Else
                    colorRuta = color1
                End If
                
                ' Timer interval in milliseconds from the configuration. The fallback "30000"
                ' converts to an Integer, giving a refresh every 30 seconds.
                If Not dr.GetValue(10) Is DBNull.Value Then
                    TimerRefresca.Interval = dr.GetValue(10)
                Else
                    TimerRefresca.Interval = "30000"
                End If

                If Not dr.GetValue(11) Is DBNull.Value Then
                    colorFinalizado = dr.GetValue(11)
                Else
                    colorFinalizado = color1
                End If

                If Not dr.GetValue(12) Is DBNull.Value Then
                    colorBolsa = dr.GetValue(12)
                Else
                    colorBolsa = color1
                End If

            Else
                columna1 = 0
                columna2 = 0
                columna3 = 0
                columna4 = 0
                columna5 = 0
                colorCancelado = color1
                colorProceso = color1
                colorRecibido = color1
                colorCobrado = color1
                colorRuta = color1
                colorFinalizado = color1
                colorBolsa = color1
                TimerRefresca.Interval = "30000"
                TimerRefresca.Enabled = True
            End If
            dr.Close()
            cnx.Desconectar()

            ' Legend buttons use the same colors as the cards. The three fixed ones below match
            ' the RAPPI card, the app branch of Case Else and the NEGRO card in
            ' MostrarBotonesVentas.
            btnProceso.BackColor = Drawing.Color.FromArgb(colorProceso)
            btnRecibida.BackColor = Drawing.Color.FromArgb(colorRecibido)
            btnCobrada.BackColor = Drawing.Color.FromArgb(colorCobrado)
            btnRuta.BackColor = Drawing.Color.FromArgb(colorRuta)
            btnFinalizada.BackColor = Drawing.Color.FromArgb(colorFinalizado)
            btnCancelada.BackColor = Drawing.Color.FromArgb(colorCancelado)
            btnBolsa.BackColor = Drawing.Color.FromArgb(colorBolsa)

            btnAplicacion.BackColor = Drawing.Color.Purple
            btnAplicacion.ForeColor = Drawing.Color.Orange

            btnRappi.BackColor = Drawing.Color.FromArgb(255, 120, 100)
            btnRappi.ForeColor = Drawing.Color.White

            btnEnvioTelefono.BackColor = Drawing.Color.Black
            btnEnvioTelefono.ForeColor = Drawing.Color.White

            ' Restarted here; BuscarVentas stops and restarts it again around each search.
            TimerRefresca.Start()
        Catch ex As Exception
            cnx.Desconectar()
            TimerRefresca.Stop()
            cnx.Log(ex.Message, Me.Name, "limpiar")
        End Try
    End Sub
    ''' <summary>
    ''' Loads the sales of one delivery date into dtVentas and sorts them into the five bucket
    ''' arrays by elapsed seconds. It then replaces every panel's cards and updates the range
    ''' labels. condicion is the filter text from BuscarVentas and may be empty.
    ''' </summary>
    Private Sub CrearBotonesVentas(ByVal fecha As String, ByVal condicion As String)
        Try
            Boton1 = Nothing
            Boton2 = Nothing
            Boton3 = Nothing
            Boton4 = Nothing
            Boton5 = Nothing
            Dim dr As MySqlDataReader

            ' The empty check runs before the status filter is appended, so hiding status 3 sales
            ' alone still uses the unfiltered query. The filtered query also joins telefono for
            ' the phone filter and keeps only sales whose id_clienteremoto is non-zero or null.
            If Trim(condicion).Length = 0 Then
                If (Not checkNoMostrar.Checked) Then
                    condicion += " and v.status <> 3 "
                End If

                ' color is set by the first matching WHEN, so "sent by phone" wins over every
                ' state. For status 0 received-unpaid and status 3 received-paid sales, diferencia
                ' counts time-of-day seconds from fechaentrega to actualizacion; for all others it
                ' counts to now. Only the clock parts are compared: delivery at 13:00 and now
                ' 13:25 gives 1500.
                dr = cnx.consulta("select concat(v.id_venta,'-',v.id_sucursal) as id_venta, if (v.id_ventaweb = 0,if(alias_cliente is null,c2.nombre,alias_cliente),concat(c3.nombre,' ',c3.apellido)) as alias_cliente, " & _
"case when (v.enviado_por_telefono = 1) then 'NEGRO' when (v.status = 1 and v.recibido=1 and cobrado=0 and rv.id_tipomedio <> 5) then 'BLANCO' when (v.status = 1 and v.recibido=1 and cobrado=0 and rv.id_tipomedio = 5) then 'RAPPI' when (v.status = 0 and v.recibido=1 and cobrado=0) then 'ROJO' when (v.status = 0 and v.recibido=0 and cobrado=0) then 'ROJO' when (v.status = 0 and v.recibido=1 and cobrado=1)  then 'AMARILLO' when (v.status = 2 and v.recibido=1 and cobrado=1) then 'ANARANJADO' WHEN (v.status=3 and v.recibido=1 and cobrado=1) then 'VERDE' WHEN (v.status=4 and v.recibido=1 and cobrado=1) then 'BOLSA' Else 'GRIS' End as color, " & _
" v.id_venta as folio, concat(if(v.id_remoto <> 0,'APP',s1.clave),' A ',s2.clave) as Enviado,if(pasoporel=1,' PASO POR EL ','') as 'PASO POR EL',if(todopagado=1,' TODO PAGADO ','') 'TODO PAGADO', DATE_FORMAT(V.fechaentrega,'%d-%m-%Y  %h:%i') as fecha, case when (v.status = 0 and v.recibido=1 and cobrado=0) then time_to_sec(timediff(date_format(v.actualizacion,'%H:%i:%s'),date_format(v.fechaentrega,'%H:%i:%s'))) when (v.status=3 and v.recibido=1 and cobrado=1) then time_to_sec(timediff(date_format(v.actualizacion,'%H:%i:%s'),date_format(v.fechaentrega,'%H:%i:%s'))) else time_to_sec(timediff(date_format(now(),'%H:%i:%s'),date_format(v.fechaentrega,'%H:%i:%s'))) end as diferencia, if(alias_cliente is null,c2.id_clienteremoto,'') as Remoto, v.direccion, vp.log_app, if(v.id_remoto <> 0,1,0) esAPP, v.ALERTA_30MIN from " & _
"ventatmp v left join ventatmpdetallepago vp ON (v.id_venta = vp.id_ventatmp AND v.id_sucursal = vp.id_ventatmpsucursal AND vp.status = 1) inner join sucursal s1 on (s1.id_sucursal=v.id_sucursal) " & _
"inner join sucursal s2 on (s2.id_sucursal=v.id_sucursalenvia) left join cliente c ON v.id_cliente = c.id_cliente and v.ID_CLIENTESUCURSAL = c.id_sucursal Left Join cliente_app c2 ON v.id_clienteremoto = c2.id_clienteremoto and v.id_clientesucursal = c2.id_sucursal " & _
"LEFT JOIN cliente_web c3 ON c3.id_cliente_web = v.id_cliente and c3.id_sucursal = v.ID_CLIENTESUCURSAL left join relacionventas rv on (rv.id_venta=v.id_venta and rv.id_ventasucursal=v.id_sucursal) where date(v.fechaentrega)=date('" & fecha & "')  " & condicion & "  order by v.id_venta desc;")
            Else
                If (Not checkNoMostrar.Checked) Then
                    condicion += " and v.status <> 3 "
                End If

                ' Same column list as the unfiltered query, with two differences. Remoto is always
                ' the app client's id. The status 0 not-received ROJO case is absent, so those
                ' sales fall through to GRIS here.
                dr = cnx.consulta("select concat(v.id_venta,'-',v.id_sucursal) as id_venta, if (v.id_ventaweb = 0,if(alias_cliente is null,c2.nombre,alias_cliente),concat(c3.nombre,' ',c3.apellido)) as alias_cliente, " & _
"case when (v.enviado_por_telefono = 1) then 'NEGRO' when (v.status = 1 and v.recibido=1 and cobrado=0 and rv.id_tipomedio <> 5) then 'BLANCO' when (v.status = 1 and v.recibido=1 and cobrado=0 and rv.id_tipomedio = 5) then 'RAPPI' when (v.status = 0 and v.recibido=1 and cobrado=0) then 'ROJO' when (v.status = 0 and v.recibido=1 and cobrado=1)  then 'AMARILLO' when (v.status = 2 and v.recibido=1 and cobrado=1) then 'ANARANJADO' WHEN (v.status=3 and v.recibido=1 and cobrado=1) then 'VERDE' WHEN (v.status=4 and v.recibido=1 and cobrado=1) then 'BOLSA' Else 'GRIS' End as color, " & _
" v.id_venta as folio, concat(if(v.id_remoto <> 0,'APP',s1.clave),' A ',s2.clave) as Enviado,if(pasoporel=1,' PASO POR EL ','') as 'PASO POR EL',if(todopagado=1,' TODO PAGADO ','') 'TODO PAGADO', DATE_FORMAT(V.fechaentrega,'%d-%m-%Y %h:%i') as fecha, case when (v.status = 0 and v.recibido=1 and cobrado=0) then time_to_sec(timediff(date_format(v.actualizacion,'%H:%i:%s'),date_format(v.fechaentrega,'%H:%i:%s'))) when (v.status=3 and v.recibido=1 and cobrado=1) then time_to_sec(timediff(date_format(v.actualizacion,'%H:%i:%s'),date_format(v.fechaentrega,'%H:%i:%s'))) else time_to_sec(timediff(date_format(now(),'%H:%i:%s'),date_format(v.fechaentrega,'%H:%i:%s'))) end as diferencia, c2.id_clienteremoto as remoto, v.direccion, vp.log_app, if(v.id_remoto <> 0,1,0) esAPP, v.ALERTA_30MIN from " & _
            "ventatmp v left join ventatmpdetallepago vp ON (v.id_venta = vp.id_ventatmp AND v.id_sucursal = vp.id_ventatmpsucursal AND vp.status = 1) inner join sucursal s1 on (s1.id_sucursal=v.id_sucursal) " & _
            "inner join sucursal s2 on (s2.id_sucursal=v.id_sucursalenvia) left join cliente c on (c.id_cliente=v.id_cliente and c.id_sucursal=v.id_clientesucursal) left join cliente_app c2 on v.id_clienteremoto = c2.id_clienteremoto and v.id_clientesucursal = c2.id_sucursal left join telefono t on (t.id_telefono=c.id_telefono and t.id_sucursal=c.id_telefonosucursal) " & _
            "LEFT JOIN cliente_web c3 ON c3.id_cliente_web = v.id_cliente and c3.id_sucursal = v.ID_CLIENTESUCURSAL left join relacionventas rv on (rv.id_venta=v.id_venta and rv.id_ventasucursal=v.id_sucursal)where date(v.fechaentrega)=date('" & fecha & "') and (v.id_clienteremoto <> 0 or v.id_clienteremoto is null) " & condicion & " /*and v.id_sucursal <> v.id_sucursalenvia*/ order by v.id_venta desc ;")
            End If
            ' Appended positionally into the columns set up by tableVentas.
            If dr.HasRows Then
                While dr.Read()
                    dtVentas.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7), dr.GetValue(8), dr.GetValue(9), dr.GetValue(10), dr.GetValue(11), dr.GetValue(12), dr.GetValue(13))
                End While
            End If
            dr.Close()
            ' Fills in a name for rows whose name came back null. It stays empty when there is no
            ' remote id; otherwise it is the cliente_app name for that id under sucursal 1.
            For Each row As DataRow In dtVentas.Rows
                If row(1) Is DBNull.Value Then
                    If row(9) Is DBNull.Value OrElse Trim(row(9).ToString()).Length = 0 Then
                        row(1) = ""
                    Else
                        Dim NombreRemoto As String = cnx.DevolverCAMPO(Me.Name, "select nombre from cliente_app where id_clienteremoto = " & row(9) & " and id_sucursal = 1")
                        row(1) = NombreRemoto
                    End If
                End If
            Next

            Dim controlMostrar1 As Integer = 0
            Dim controlMostrar2 As Integer = 0
            Dim controlMostrar3 As Integer = 0

            Dim controlMostrar4 As Integer = 0
            Dim controlMostrar5 As Integer = 0
            Dim id_ventas As String = ""
            Dim id_sucursals As String = ""
            ' Buckets each row by the seconds in column 8 against columna1..4. Values up to
            ' columna1 go to panel 1, and each later range goes up to its own limit. An exact
            ' boundary stays in the earlier panel: with limits 600 and 1200, a value of 600 is
            ' panel 1, while 601 and 1200 are panel 2. Anything above columna4 is panel 5.
            If dtVentas.Rows.Count > 0 Then
                For Each row2 As DataRow In dtVentas.Rows
                    ' On every row, all five arrays are regrown to their own counter plus one
                    ' slot, keeping earlier entries with Preserve. Once any row exists, none of
                    ' them is Nothing.
                    ReDim Preserve Boton1(6, controlMostrar1)
                    ReDim Preserve Boton2(6, controlMostrar2)
                    ReDim Preserve Boton3(6, controlMostrar3)
                    ReDim Preserve Boton4(6, controlMostrar4)
                    ReDim Preserve Boton5(6, controlMostrar5)

                    If row2.Item(8) <= columna1 Then
                        Boton1(0, controlMostrar1) = row2.Item(0)
                        ' Card caption: folio, name, route, date and the two tags, separated by
                        ' carriage returns.
                        Boton1(1, controlMostrar1) = "FOLIO: " & row2.Item(3) & Chr(13) & row2.Item(1) & Chr(13) & "DE " & row2.Item(4) & Chr(13) & row2.Item(7) & Chr(13) & row2.Item(5) & row2.Item(6)
                        Boton1(2, controlMostrar1) = row2.Item(2)
                        Boton1(3, controlMostrar1) = 1
                        Boton1(4, controlMostrar1) = IIf(Not row2.Item(10) Is DBNull.Value, row2.Item(10), "")
                        Boton1(5, controlMostrar1) = IIf(Not row2.Item(11) Is DBNull.Value, row2.Item(11), "")
                        Boton1(6, controlMostrar1) = IIf(Not row2.Item(12) Is DBNull.Value, row2.Item(12), 0)

                        controlMostrar1 += 1
                    ElseIf row2.Item(8) >= columna1 AndAlso row2.Item(8) <= columna2 Then
                        Boton2(0, controlMostrar2) = row2.Item(0)
                        Boton2(1, controlMostrar2) = "FOLIO: " & row2.Item(3) & Chr(13) & row2.Item(1) & Chr(13) & "DE " & row2.Item(4) & Chr(13) & row2.Item(7) & Chr(13) & row2.Item(5) & row2.Item(6)
                        Boton2(2, controlMostrar2) = row2.Item(2)
                        Boton2(3, controlMostrar2) = 2
                        Boton2(4, controlMostrar2) = IIf(Not row2.Item(10) Is DBNull.Value, row2.Item(10), "")
                        Boton2(5, controlMostrar2) = IIf(Not row2.Item(11) Is DBNull.Value, row2.Item(11), "")
                        Boton2(6, controlMostrar2) = IIf(Not row2.Item(12) Is DBNull.Value, row2.Item(12), 0)

                        controlMostrar2 += 1
                    ElseIf row2.Item(8) >= columna2 AndAlso row2.Item(8) <= columna3 Then
                        Boton3(0, controlMostrar3) = row2.Item(0)
                        Boton3(1, controlMostrar3) = "FOLIO: " & row2.Item(3) & Chr(13) & row2.Item(1) & Chr(13) & "DE " & row2.Item(4) & Chr(13) & row2.Item(7) & Chr(13) & row2.Item(5) & row2.Item(6)
                        Boton3(2, controlMostrar3) = row2.Item(2)
                        Boton3(3, controlMostrar3) = 3
                        Boton3(4, controlMostrar3) = IIf(Not row2.Item(10) Is DBNull.Value, row2.Item(10), "")
                        Boton3(5, controlMostrar3) = IIf(Not row2.Item(11) Is DBNull.Value, row2.Item(11), "")
                        Boton3(6, controlMostrar3) = IIf(Not row2.Item(12) Is DBNull.Value, row2.Item(12), 0)

                        controlMostrar3 += 1
                    ElseIf row2.Item(8) >= columna3 AndAlso row2.Item(8) <= columna4 Then
                        Boton4(0, controlMostrar4) = row2.Item(0)
                        Boton4(1, controlMostrar4) = "FOLIO: " & row2.Item(3) & Chr(13) & row2.Item(1) & Chr(13) & "DE " & row2.Item(4) & Chr(13) & row2.Item(7) & Chr(13) & row2.Item(5) & row2.Item(6)
                        Boton4(2, controlMostrar4) = row2.Item(2)
                        Boton4(3, controlMostrar4) = 4
                        Boton4(4, controlMostrar4) = IIf(Not row2.Item(10) Is DBNull.Value, row2.Item(10), "")
                        Boton4(5, controlMostrar4) = IIf(Not row2.Item(11) Is DBNull.Value, row2.Item(11), "")
                        Boton4(6, controlMostrar4) = IIf(Not row2.Item(12) Is DBNull.Value, row2.Item(12), 0)

                        ' Only panel 4 can trigger the alert. For a GRIS, BLANCO, AMARILLO or
                        ' BOLSA sale whose ALERTA_30MIN is null or "0", a ring plays in the
                        ' background. The flag is then set to '1' on the matching row created
                        ' today, so later refreshes skip it. A sale that is already past columna4
                        ' when first seen lands in panel 5 and gets no ring.
                        If (row2.Item(2) = "GRIS" Or row2.Item(2) = "BLANCO" Or row2.Item(2) = "AMARILLO" Or row2.Item(2) = "BOLSA") And IIf(Not row2.Item(13) Is DBNull.Value, row2.Item(13), "0") = "0" Then
                            My.Computer.Audio.Play(My.Resources.Resources.ring, AudioPlayMode.Background)

                            Dim ventaCadena = row2.Item(0).ToString()

                            Dim partes() As String = ventaCadena.Split(CType("-", Char))

                            If partes.Length > 0 Then
                                id_ventas = partes(0).Trim()
                                id_sucursals = partes(1).Trim()

                                cnx.manipuladorDatos("UPDATE ventatmp SET ALERTA_30MIN = '1' WHERE id_venta = " & id_ventas & " AND id_sucursal = " & id_sucursals & " AND DATE(FECHAALTA) = CURDATE();", False)
                            End If

                        End If


                        controlMostrar4 += 1
                    ElseIf row2.Item(8) > columna4 Then
                        Boton5(0, controlMostrar5) = row2.Item(0)
                        Boton5(1, controlMostrar5) = "FOLIO: " & row2.Item(3) & Chr(13) & row2.Item(1) & Chr(13) & "DE " & row2.Item(4) & Chr(13) & row2.Item(7) & Chr(13) & row2.Item(5) & row2.Item(6)
                        Boton5(2, controlMostrar5) = row2.Item(2)
                        Boton5(3, controlMostrar5) = 5
                        Boton5(4, controlMostrar5) = IIf(Not row2.Item(10) Is DBNull.Value, row2.Item(10), "")
                        Boton5(5, controlMostrar5) = IIf(Not row2.Item(11) Is DBNull.Value, row2.Item(11), "")
                        Boton5(6, controlMostrar5) = IIf(Not row2.Item(12) Is DBNull.Value, row2.Item(12), 0)

                        controlMostrar5 += 1
                    End If
                Next
            End If
            ' All five panels are emptied and rebuilt on every search. LiberarControles runs on
            ' each panel before its Controls collection is cleared.
            cnx.Desconectar()
            funciones.LiberarControles(PanelVentas1)
            funciones.LiberarControles(PanelVentas2)
            funciones.LiberarControles(PanelVentas3)
            funciones.LiberarControles(PanelVentas4)
            funciones.LiberarControles(PanelVentas5)
            PanelVentas1.Controls.Clear()
            PanelVentas2.Controls.Clear()
            PanelVentas3.Controls.Clear()
            PanelVentas4.Controls.Clear()
            PanelVentas5.Controls.Clear()

            ' Each call starts at index 0 of its array and returns at once if the array is
            ' Nothing.
            MostrarBotonesVentas(0, Boton1)
            MostrarBotonesVentas(0, Boton2)
            MostrarBotonesVentas(0, Boton3)
            MostrarBotonesVentas(0, Boton4)
            MostrarBotonesVentas(0, Boton5)
            ' The labels convert the second-based thresholds back to minutes, so 900 shows as 15.
            Label6.Text = "Tiempos menores a " & columna1 / 60 & " minutos"
            Label7.Text = "Tiempos entre " & columna1 / 60 & " y " & columna2 / 60 & " minutos"
            Label8.Text = "Tiempos entre " & columna2 / 60 & " y " & columna3 / 60 & " minutos"
            Label9.Text = "Tiempos entre " & columna3 / 60 & " y " & columna4 / 60 & " minutos"
            Label10.Text = "Tiempos mayores a " & columna4 / 60 & " minutos"
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "CrearBotonesVentas()")
        Catch ex2 As Exception
            cnx.Desconectar()
            cnx.Log(ex2.Message, Me.Name, "CrearBotonesVentas()")
        End Try
    End Sub

    ''' <summary>
    ''' Lays out an array's cards two per line, each 120×100 pixels. Lines start at x 5 and 129 and
    ''' move down 104 pixels per line from y 2. columnas is the line count, ceil(n/2), and aparece
    ''' is the last index within a line: 1 normally, 0 for the last line of an odd count. With five
    ''' entries the lines hold 2, 2 and 1 cards, at y 2, 106 and 210.
    ''' </summary>
    Private Sub MostrarBotonesVentas(ByVal BotonIniciaList As Integer, ByVal arreglo(,) As String)
        Try
            Dim Glinea As Integer = 2
            Dim status_color As String = ""
            Dim parpadear As String = ""
            If arreglo Is Nothing Then
                Exit Sub
            End If
            Dim aparece As Integer
            If arreglo.GetLength(1) - 1 <= 1 Then
                aparece = (arreglo.GetLength(1) - 1)
            Else
                aparece = 1
            End If
            ' mostrando starts at the entry count minus one and drops by 2 after each line. Once
            ' it is 1 or less, it becomes the last index for the next line.
            Dim mostrando As Integer = arreglo.GetLength(1) - 1
            If BotonIniciaList < 0 Then BotonIniciaList = 0
            Dim columnas As Decimal = arreglo.GetLength(1) / 2
            Dim numero As Decimal = columnas Mod 1
            If numero <> 0 Then
                columnas = Math.Truncate(columnas) + 1
            End If

            For numGEneral As Decimal = 0 To columnas - 1
                For numBotones As Integer = 0 To aparece
                    BOTON = New Button
                    BOTON.Name = arreglo(0, BotonIniciaList)
                    BOTON.Text = arreglo(1, BotonIniciaList)
                    BOTON.Tag = arreglo(1, BotonIniciaList)

                    ' Field 4, read here as parpadear, carries the direccion value, and field 5
                    ' carries log_app. Field 6 is the esAPP flag, 1 for sales with a remote id.
                    status_color = arreglo(2, BotonIniciaList)
                    parpadear = arreglo(4, BotonIniciaList)
                    Dim isApp = arreglo(5, BotonIniciaList)
                    Dim is30Min = CShort(arreglo(6, BotonIniciaList))


                    ' The background comes from the state code and the configured colors. The text
                    ' color depends on the direccion field: with three or more comma-separated
                    ' parts it gets the state's normal color, with fewer it gets BlueViolet,
                    ' except RAPPI and ROJO, which stay white. A non-empty log_app ends as
                    ' DarkBlue in every state except NEGRO and the app branch of Case Else.
                    Select Case status_color
                        Case "NEGRO"
                            BOTON.BackColor = Drawing.Color.Black
                            BOTON.ForeColor = Drawing.Color.White
                        Case "BLANCO"
                            BOTON.BackColor = Drawing.Color.FromArgb(colorRecibido)
                            If parpadear <> "" And Not parpadear Is Nothing Then
                                Dim p() As String = parpadear.Split(New Char() {","c})
                                If p.Count >= 3 Then
                                    BOTON.ForeColor = Drawing.Color.Black
                                Else
                                    BOTON.ForeColor = Drawing.Color.BlueViolet
                                End If
                            Else
                                BOTON.ForeColor = Drawing.Color.Black
                            End If
                            If isApp <> "" Then
                                BOTON.ForeColor = Drawing.Color.DarkBlue
                            End If
                        Case "RAPPI"
                            BOTON.BackColor = Drawing.Color.FromArgb(255, 120, 100)
                            If parpadear <> "" And Not parpadear Is Nothing Then
                                Dim p() As String = parpadear.Split(New Char() {","c})
                                If p.Count >= 3 Then
                                    BOTON.ForeColor = Drawing.Color.White
                                Else
                                    BOTON.ForeColor = Drawing.Color.White
                                End If
                            Else
                                BOTON.ForeColor = Drawing.Color.White
                            End If
                            If isApp <> "" Then
                                BOTON.ForeColor = Drawing.Color.DarkBlue
                            End If
                        Case "ROJO"
                            BOTON.BackColor = Drawing.Color.FromArgb(colorCancelado)
                            If parpadear <> "" And Not parpadear Is Nothing Then
                                Dim p() As String = parpadear.Split(New Char() {","c})
                                If p.Count >= 3 Then
                                    BOTON.ForeColor = Drawing.Color.White
                                Else
                                    BOTON.ForeColor = Drawing.Color.White
                                End If
                            Else
                                BOTON.ForeColor = Drawing.Color.White
                            End If
                            If isApp <> "" Then
                                BOTON.ForeColor = Drawing.Color.DarkBlue
                            End If
                        Case "VERDE"
                            BOTON.BackColor = Drawing.Color.FromArgb(colorFinalizado)
                            If parpadear <> "" And Not parpadear Is Nothing Then
                                Dim p() As String = parpadear.Split(New Char() {","c})
                                If p.Count >= 3 Then
                                    BOTON.ForeColor = Drawing.Color.Black
                                Else
                                    BOTON.ForeColor = Drawing.Color.BlueViolet
                                End If
                            Else
                                BOTON.ForeColor = Drawing.Color.Black
                            End If
                            If isApp <> "" Then
                                BOTON.ForeColor = Drawing.Color.DarkBlue
                            End If
                        Case "AMARILLO"
                            BOTON.BackColor = Drawing.Color.FromArgb(colorCobrado)
                            If parpadear <> "" And Not parpadear Is Nothing Then
                                Dim p() As String = parpadear.Split(New Char() {","c})
                                If p.Count >= 3 Then
                                    BOTON.ForeColor = Drawing.Color.Black
                                Else
                                    BOTON.ForeColor = Drawing.Color.BlueViolet
                                End If
                            Else
                                BOTON.ForeColor = Drawing.Color.Black
                            End If
                            If isApp <> "" Then
                                BOTON.ForeColor = Drawing.Color.DarkBlue
                            End If
                        Case "ANARANJADO"
                            BOTON.BackColor = Drawing.Color.FromArgb(colorRuta)
                            If parpadear <> "" And Not parpadear Is Nothing Then
                                Dim p() As String = parpadear.Split(New Char() {","c})
                                If p.Count >= 3 Then
                                    BOTON.ForeColor = Drawing.Color.White
                                Else
                                    BOTON.ForeColor = Drawing.Color.BlueViolet
                                End If
                            Else
                                BOTON.ForeColor = Drawing.Color.White
                            End If
                            If isApp <> "" Then
                                BOTON.ForeColor = Drawing.Color.DarkBlue
                            End If
                        Case "BOLSA"
                            BOTON.BackColor = Drawing.Color.FromArgb(colorBolsa)
                            If parpadear <> "" And Not parpadear Is Nothing Then
                                Dim p() As String = parpadear.Split(New Char() {","c})
                                If p.Count >= 3 Then
                                    BOTON.ForeColor = Drawing.Color.White
                                Else
                                    BOTON.ForeColor = Drawing.Color.BlueViolet
                                End If
                            Else
                                BOTON.ForeColor = Drawing.Color.White
                            End If
                            If isApp <> "" Then
                                BOTON.ForeColor = Drawing.Color.DarkBlue
                            End If
                        ' GRIS and any unknown code. Ordinary sales use the in-process color,
                        ' while app sales (esAPP not 0) get the fixed purple and orange shown on
                        ' the btnAplicacion legend.
                        Case Else
                            If is30Min = 0 Then
                                BOTON.BackColor = Drawing.Color.FromArgb(colorProceso)
                                If parpadear <> "" And Not parpadear Is Nothing Then
                                    Dim p() As String = parpadear.Split(New Char() {","c})
                                    If p.Count >= 3 Then
                                        BOTON.ForeColor = Drawing.Color.Black
                                    Else
                                        BOTON.ForeColor = Drawing.Color.BlueViolet
                                    End If
                                Else
                                    BOTON.ForeColor = Drawing.Color.Black
                                End If
                                If isApp <> "" Then
                                    BOTON.ForeColor = Drawing.Color.DarkBlue
                                End If
                            Else
                                BOTON.BackColor = Drawing.Color.Purple
                                BOTON.ForeColor = Drawing.Color.Orange
                                If parpadear <> "" And Not parpadear Is Nothing Then
                                    Dim p() As String = parpadear.Split(New Char() {","c})
                                End If
                            End If
                    End Select


                    BOTON.Height = 100
                    BOTON.Width = 120
                    BOTON.Location = New Point(5 + numBotones * (120 + 4), Glinea)
                    BOTON.TextAlign = ContentAlignment.TopCenter
                    BOTON.Font = New Font("Arial", 8, FontStyle.Bold)
                    BOTON.Cursor = Cursors.Hand
                    ' Field 3 chooses the panel; a value outside 1 to 5 adds the button to no
                    ' panel.
                    Select Case arreglo(3, BotonIniciaList)
                        Case 1
                            PanelVentas1.Controls.Add(BOTON)
                        Case 2
                            PanelVentas2.Controls.Add(BOTON)
                        Case 3
                            PanelVentas3.Controls.Add(BOTON)
                        Case 4
                            PanelVentas4.Controls.Add(BOTON)
                        Case 5
                            PanelVentas5.Controls.Add(BOTON)
                    End Select
                    BOTON.Show()
                    BotonIniciaList += 1
                    ' Each new button gets its own Click handler, and the handler reads the sale
                    ' key back from the button's Name.
                    AddHandler BOTON.Click, AddressOf BotonVentaClick
                Next
                Glinea = Glinea + 104
                mostrando -= 2
                If mostrando <= 1 Then
                    aparece = mostrando
                End If
            Next
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "MostrarBotonesVentas()")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the details for the clicked card using its Name, which holds the
    ''' "id_venta-id_sucursal" key set by MostrarBotonesVentas.
    ''' </summary>
    Private Sub BotonVentaClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim nombreBoton As String
            nombreBoton = DirectCast(sender, Button).Name
            mostrarDetalles(nombreBoton)
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "BotonVentaClick")
        Catch ex2 As Exception
            cnx.Desconectar()
            cnx.Log(ex2.Message, Me.Name, "BotonVentaClick")
        End Try
    End Sub

    ''' <summary>
    ''' Pressing on the chart panel, the chart or the title bar starts the drag timer and takes a
    ''' fresh baseline; releasing stops it.
    ''' </summary>
    Private Sub mouseDownFunction(sender As Object, e As MouseEventArgs) Handles PanelGrafica.MouseDown, Chart1.MouseDown, PanelTitulo.MouseDown
        TimerMoverPanel.Enabled = True
        TimerMoverPanel.Start()
        Me.setPositions()
    End Sub

    Private Sub MouseUpFunction(sender As Object, e As MouseEventArgs) Handles PanelGrafica.MouseUp, Chart1.MouseUp, PanelTitulo.MouseUp
        TimerMoverPanel.Stop()
        Me.setPositions()
    End Sub

    ''' <summary>
    ''' Creates the dtVentas columns once, then converts each active image row into imglogo in turn.
    ''' With several rows, the last one remains.
    ''' </summary>
    Private Sub FormSupervisionCallCenter_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dt_logo As New DataTable
        tableVentas()

        dt_logo = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        For Each dr As Object In dt_logo.Rows
            imglogo = funciones.Bytes_Imagen(dr(0))
        Next

    End Sub

    ''' <summary>
    ''' limpiar must load the configuration before the first search, because the thresholds and
    ''' colors feed the bucketing. The chart panel starts hidden.
    ''' </summary>
    Private Sub FormSupervisionCallCenter_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.limpiar()
        PanelGrafica.Visible = False
        dtVentas.Rows.Clear()
        Me.BuscarVentas()

    End Sub


    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        dtVentas.Rows.Clear()
        BuscarVentas()
    End Sub


    ''' <summary>
    ''' Escape closes the chart panel first and closes the form only when the panel is already
    ''' hidden. F1 and F5 act only while their toolbar buttons are visible, which is never during a
    ''' search.
    ''' </summary>
    Private Sub FormSupervisionCallCenter_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                If PanelGrafica.Visible Then
                    PanelGrafica.Visible = False
                Else
                    Me.Close()
                End If
            Case Keys.F1
                If TSBuscar.Visible Then
                    TSBuscar.PerformClick()
                End If
            Case Keys.F2
                TSGrafica_Click(sender, e)
            Case Keys.F5
                If TSLimpiar.Visible Then
                    TSLimpiar.PerformClick()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' OK resets both the filters and the configuration; any other answer reloads only the
    ''' configuration. Either way, the search reruns on the cleared table.
    ''' </summary>
    Private Sub TSLimpiar_Click(sender As Object, e As EventArgs) Handles TSLimpiar.Click
        If funciones.MensajeRespuesta("¿Deseas limpiar los datos de la búsqueda?") = MsgBoxResult.Ok Then
            limpiar()
        Else
            limpiar(False)
        End If
        dtVentas.Rows.Clear()
        Me.BuscarVentas()
    End Sub

    ''' <summary>
    ''' Each tick clears the table and rebuilds. BuscarVentas stops this timer while it runs, so
    ''' ticks don't pile up behind a slow query.
    ''' </summary>
    Private Sub TimerRefresca_Tick(sender As Object, e As EventArgs) Handles TimerRefresca.Tick
        dtVentas.Rows.Clear()
        Me.BuscarVentas()
    End Sub

    ''' <summary>
    ''' Both folio boxes send every keystroke through funciones.TAB and then funciones.SoloNumeros.
    ''' </summary>
    Private Sub txtFolioTmp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFolioTmp.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtFolio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFolio.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' The refresh timer is paused while the chart reloads. The panel is then centered, shown and
    ''' given a 1 ms drag interval with a fresh baseline.
    ''' </summary>
    Private Sub TSGrafica_Click(sender As Object, e As EventArgs) Handles TSGrafica.Click
        TimerRefresca.Stop()
        grafico()
        TimerRefresca.Start()
        funciones.Centrar(PanelGrafica)
        PanelGrafica.Visible = True
        TimerMoverPanel.Interval = "1"
        setPositions()

    End Sub

    Private Sub pCerrar_Click(sender As Object, e As EventArgs) Handles pCerrar.Click
        PanelGrafica.Visible = False
    End Sub

    ''' <summary>
    ''' Moves the panel by the cursor's travel since the last baseline, then takes a new baseline.
    ''' For example, a panel at (100,100) with the cursor moving from (500,300) to (510,295) ends at
    ''' (110,95).
    ''' </summary>
    Private Sub TimerMoverPanel_Tick(sender As Object, e As EventArgs) Handles TimerMoverPanel.Tick
        Me.PanelGrafica.Location = panloc - CType(curloc, Size) + CType(Cursor.Position, Size)
        setPositions()
    End Sub

    ''' <summary>
    ''' Same as the close button: hides the chart panel.
    ''' </summary>
    Private Sub pMinimizar_Click(sender As Object, e As EventArgs) Handles pMinimizar.Click
        PanelGrafica.Visible = False
    End Sub
End Class
