' Handles the special-order screen's folios, advance payments, deletion, lookup and ticket
' printing, all by building MySQL statements and running them through the shared cnx connection
' object. buscarPedido fills the form from a chosen order, and the other routines then read its
' hidden keys lblIdOrden and txtIdOrdenSucursal, so a lookup has to come first. guardarAnticipo
' and eliminarPedido write to the anticipos, pedidoespecial and pedidoespecialdetalle tables.
' imprimirTicket fills Crystal Reports tickets from the DataSet that llenarTicket builds. Errors
' are logged with cnx.Log and mostly swallowed. limpiar puts the form back into new-order mode.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient
Partial Public Class FormPedidosEspeciales
    Inherits System.Windows.Forms.Form

    Public Sub obtenerID()
        Try
            ' The next folio is the highest id plus one. On an empty table MAX returns NULL, NULL
            ' + 1 stays NULL, and IFNULL turns it into 1. Example: a maximum of 41 shows 42.
            Me.txtOrden.Text = cnx.DevolverCAMPO(Me.Name, "SELECT IFNULL((SELECT MAX(id_pedidoespecial) FROM pedidoespecial) + 1,1) AS FOLIO;")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "obtenerID")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts an advance row and then reassigns its branch in a second statement. IDPedidoEspecial
    ''' and IDSucursalPedido together form the order's composite key.
    ''' </summary>
    Private Sub guardarAnticipo(ByVal IDPedidoEspecial As String, ByVal anticipo As String, ByVal IDSucursalPedido As String, Optional ByVal accion As Boolean = True)
        Try
            Dim insertar As String = ""
            Dim IDUltimo As Integer
            Dim detalles As String = ""
            Dim tipoPago As String = ""
            Dim sql As String = ""
            Dim cadena As String

            ' Thousands separators are stripped before storing, so "1,250.00" is saved as
            ' "1250.00". The leading comma lets the fragment be appended straight to the SET list.
            sql = " ,anticipo = '" & MySqlHelper.EscapeString(anticipo.Replace(",", "")) & "'"

            Dim oxxo As Integer = 0
            If chkOxxo.Checked Then
                oxxo = 1
            End If

            ' Only the texts "1", "2" and "3" add a payment-type column. Any other value leaves
            ' tipoPago empty, and the column is left out of the INSERT.
            Select Case lblIdTipoPago.Text
                Case "1"
                    tipoPago = ",id_tipopagoventa = 1"
                Case "2"
                    tipoPago = ",id_tipopagoventa = 2"
                Case "3"
                    tipoPago = ",id_tipopagoventa = 3"
            End Select
            ' The operation number is stored only when it has non-blank text, prefixed with
            ' "APROBACION ".
            If Trim(txtOperacion.Text).Length > 0 Then detalles = ",detalles = 'APROBACION " & MySqlHelper.EscapeString(Trim(txtOperacion.Text)) & "'"

            ' Select Case True runs the INSERT branch only when accion is True, which is the
            ' default.
            Select Case True
                Case accion
                    insertar = "INSERT INTO anticipos SET id_sucursal = '" & IDSucursal & "',id_pedidoespecial = '" & MySqlHelper.EscapeString(IDPedidoEspecial) & "', id_pedidoespecialsucursal = '" & MySqlHelper.EscapeString(IDSucursalPedido) & "' ,id_usuario = '" & IDUsuario & "',id_usuariosucursal = '" & IDUsuarioSucursal & "',fechaalta = NOW(),oxxo = " & oxxo & sql & detalles & tipoPago
            End Select
            ' With True, the value returned by manipuladorDatos is taken as the new row's
            ' id_anticipos, and the UPDATE below matches on it.
            IDUltimo = cnx.manipuladorDatos(insertar, True)
            ' The row is first written under the current branch IDSucursal and then moved to the
            ' branch picked in cmbSucursal, with the current branch recorded as the updater. The
            ' WHERE matches on IDSucursal, so this has to run right after the INSERT.
            cadena = "UPDATE anticipos SET id_sucursal = '" & cmbSucursal.SelectedValue & "', id_sucursalactualiza = '" & IDSucursal & "'" & " WHERE id_anticipos = '" & IDUltimo & "' AND id_sucursal = '" & IDSucursal & "' AND id_pedidoespecial = '" & MySqlHelper.EscapeString(IDPedidoEspecial) & "'" & " AND id_pedidoespecialsucursal = '" & MySqlHelper.EscapeString(IDSucursalPedido) & "'"
            cnx.manipuladorDatos(cadena, False)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "guardarAnticipo")
        End Try
    End Sub
    ''' <summary>
    ''' Resets every control, shows the next folio, clears the hidden keys and flags, and shows only
    ''' the Guardar toolbar button, as for a new order.
    ''' </summary>
    Private Sub limpiar()
        Try
            funciones.RecorrerControles(Me, False)
            obtenerID()
            callCenter = False
            surtido = False
            lblIdArticulo.Text = ""
            lblIdCliente.Text = ""
            lblIdClienteSucursal.Text = ""
            lblTotalPagado.Text = ""
            txtAnticipoDado.Text = "0.00"
            txtAnticipoTotales.Text = "0.00"

            ' The DataSource is cleared before Rows.Clear, because WinForms refuses to clear rows
            ' of a data-bound grid.
            gridProducto.DataSource = Nothing
            gridProducto.Rows.Clear()
            chkEntrega.Checked = False
            TSGuardar.Visible = True
            TSModificar.Visible = False
            TSEliminar.Visible = False
            TSImprimir.Visible = False
            TSTerminarVenta.Visible = False

            btnCobrar.Enabled = False
            cmbSucursal.SelectedValue = 0
            cmbHorarios.SelectedValue = 0
            dtFechaEntrega.Value = Date.Now

            lblIdOrden.Text = ""
            lblIdOrden.Text = ""
            txtIdOrdenSucursal.Text = ""
            chkOxxo.Checked = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiar")
        End Try
    End Sub
    ''' <summary>
    ''' Soft-deletes the loaded order after the user confirms. The header, the detail lines and the
    ''' advances all get status 0, along with the user, branch and time of the change. Each UPDATE
    ''' only touches rows still at status 1, so a second run changes nothing.
    ''' </summary>
    Private Sub eliminarPedido()
        Try

            Dim valorOriginal As String
            Dim cadena As String
            If ShowMessage.ShowMsg("ELIMINAR PEDIDO ESPECIAL", "¿DESEA ELIMINAR ESTE PEDIDO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then Exit Sub
            cadena = ""
            cadena = "UPDATE pedidoespecial p SET p.status = 0, p.id_usuarioactualiza = '" & IDUsuario & "' ,p.id_sucursalactualiza = '" & IDSucursal & "', p.actualizacion = NOW()" & " WHERE p.id_pedidoespecial = '" & MySqlHelper.EscapeString(lblIdOrden.Text) & "' AND p.id_sucursal = '" & MySqlHelper.EscapeString(txtIdOrdenSucursal.Text) & "' AND p.status =1"
            cnx.manipuladorDatos(cadena, False)
            cadena = "UPDATE pedidoespecialdetalle pd SET pd.status = 0 ,pd.id_usuarioactualiza = '" & IDUsuario & "', pd.id_sucursalactualiza = '" & IDSucursal & "' ,pd.actualizacion = NOW()" & " WHERE pd.id_pedidoespecial = '" & MySqlHelper.EscapeString(lblIdOrden.Text) & "' AND pd.id_pedidoespecialsucursal = '" & MySqlHelper.EscapeString(txtIdOrdenSucursal.Text) & "' AND pd.status = 1"
            cnx.manipuladorDatos(cadena, False)

            ' This sum has no status filter, so it still counts the article 598 lines that were
            ' set to status 0 just above. IFNULL gives 0 when the order has no such line.
            valorOriginal = cnx.DevolverCAMPO(Me.Name, "SELECT IFNULL(SUM(cantidad),0) FROM pedidoespecialdetalle WHERE id_pedidoespecial = '" & MySqlHelper.EscapeString(lblIdOrden.Text) & "' AND id_pedidoespecialsucursal = '" & MySqlHelper.EscapeString(txtIdOrdenSucursal.Text) & "' AND id_articulo = '598'")

            ' The summed quantity goes back into every active global setting whose name contains
            ' "ROLLOS PARA VENTA". Example: order lines of 2 and 1 add 3 to valor.
            cnx.manipuladorDatos("UPDATE variablessistemaglobales SET valor = valor + '" & MySqlHelper.EscapeString(valorOriginal) & "' WHERE configuracion  like '%ROLLOS PARA VENTA%' AND status = 1", False)

            cadena = "UPDATE anticipos ant SET ant.status = 0 ,ant.id_usuarioactualiza = '" & IDUsuario & "', ant.id_sucursalactualiza = '" & IDSucursal & "' ,ant.actualizacion = NOW()" & " WHERE ant.id_pedidoespecial = '" & MySqlHelper.EscapeString(lblIdOrden.Text) & "' AND ant.id_pedidoespecialsucursal = '" & MySqlHelper.EscapeString(txtIdOrdenSucursal.Text) & "' AND ant.status = 1"
            cnx.manipuladorDatos(cadena, False)
            ShowMessage.ShowMsg("EL PEDIDO HA SIDO ELIMINADO")
            ' After deletion the form is reset, which also loads the next folio.
            limpiar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "eliminarPedido")
        End Try
    End Sub
    ''' <summary>
    ''' Builds and shows the order's ticket. It returns True once the viewer is shown, and False if
    ''' anything fails, including an exception rethrown by llenarTicket.
    ''' </summary>
    Private Function imprimirTicket(ByVal IDpedido As String, Optional ByVal sucursal As String = "", Optional ByVal reimpresion As Boolean = False) As Boolean
        Try
            Dim sqlSelect As String = ""
            Dim ds As New DSPedidoEspecial
            Dim sql As String = ""
            Dim sqlDetalle As String = ""
            Dim modificado_por As New ParameterDiscreteValue
            Dim pago As New ParameterDiscreteValue
            Dim ticket As New TicketPedidoEspecial2
            Dim ticketTermica As New TicketPedidoEspecialTermica


            ' Parameter 0 of the report takes the branch's active ticket message with id 3, when
            ' one exists.
            sqlSelect = "SELECT m.mensaje FROM mensajeticket m INNER JOIN mensajeticketsucursal ms ON (m.id_mensajeticket = ms.id_mensajeticket) WHERE ms.id_sucursal = '" & IDSucursal & "' AND ms.status = 1 AND m.status = 1 AND m.id_mensajeticket = 3;"
            modificado_por.Value = cnx.DevolverCAMPO("imprimirTicket", sqlSelect)

            sqlSelect = "SELECT CONCAT('MOSTRADOR',' ',tp.tipo) AS PAGO FROM pedidoespecial p INNER JOIN anticipos a ON a.id_pedidoespecial = p.id_pedidoespecial AND a.id_pedidoespecialsucursal = p.id_sucursal INNER JOIN tipopagoventa tp ON tp.id_tipopagoventa = a.id_tipopagoventa WHERE a.status = 1 AND p.status = 1 AND a.id_pedidoespecial = '" & MySqlHelper.EscapeString(IDpedido) & "' AND a.id_pedidoespecialsucursal= '" & MySqlHelper.EscapeString(sucursal) & "';"
            pago.Value = cnx.DevolverCAMPO("imprimirticket", sqlSelect)

            ' Each report gets its own DataSet, so llenarTicket runs all its queries twice.
            ticket.SetDataSource(llenarTicket(IDpedido, sucursal, reimpresion))
            ticketTermica.SetDataSource(llenarTicket(IDpedido, sucursal, reimpresion))

            ' When the branch has no message, a pickup notice naming the branch selected in
            ' cmbSucursal is printed instead.
            If modificado_por.Value = "" Then
                modificado_por.Value = "AVISO :" & vbNewLine & "EL PEDIDO DEBE SER" & vbNewLine & "RECOGIDO EN LA SUCURSAL : " & vbNewLine & Trim(cmbSucursal.Text)
                ticket.SetParameterValue(0, modificado_por)
                ticketTermica.SetParameterValue(0, modificado_por)
            Else
                ticket.SetParameterValue(0, modificado_por)
                ticketTermica.SetParameterValue(0, modificado_por)
            End If
            ' Only the thermal ticket is shown. The viewer form is opened without blocking, so
            ' this method returns while the preview is still open.
            FormReporte.CrystalReportViewer1.ReportSource = ticketTermica
            FormReporte.Show()
            ticket.Refresh()
            ticket.Dispose()
            ticketTermica.Refresh()
            ds.Dispose()
            ticket.Close()
            ' The thermal report stays alive while the viewer displays it, and is closed and
            ' disposed only when FormReporte closes.
            AddHandler FormReporte.FormClosed, Sub()
                                                   ticketTermica.Close()
                                                   ticketTermica.Dispose()
                                               End Sub
            Return True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "imprimirTicket")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the DSPedidoEspecial tables Sucursal, SucursalEnvio, Cliente, PedidosEspeciales and
    ''' HoraEntrega. The branch header comes from cmbSucursal and the customer from the hidden
    ''' labels, not from the parameters.
    ''' </summary>
    Private Function llenarTicket(ByVal IDpedido As String, ByVal sucursal As String, Optional ByVal reimpresion As Boolean = False) As DataSet
        Dim sql As String = ""
        Dim ds As New DSPedidoEspecial
        Dim sqlDetalle As String = ""

        Try
            Dim dado As String = ""
            sql = "SELECT UPPER(s.nombre),UPPER(CONCAT(s.calle, ' ','#', s.numero)) AS direccion,UPPER(CONCAT(c.nombre, ' ','CP: ', cp.cp)) AS colonia, UPPER(CONCAT(cd.ciudad,',',est.estado,'  ','TEL',':',s.telefono)) AS ciudad FROM sucursal s INNER JOIN colonia c ON c.id_colonia = s.id_colonia INNER JOIN cp ON cp.id_cp = c.id_cp INNER JOIN ciudad cd ON cd.id_ciudad = cp.id_ciudad INNER JOIN estado est ON est.id_estado = cd.id_estado WHERE venta = 1 AND s.id_sucursal = '" & cmbSucursal.SelectedValue & "';"
            cnx.DataAdapter(sql).Fill(ds, "Sucursal")

            sql = "SELECT s.nombre AS nombre FROM  pedidoespecial p INNER JOIN sucursal s ON s.id_sucursal = p.id_sucursalenviar WHERE p.id_pedidoespecial = '" & MySqlHelper.EscapeString(IDpedido) & "' AND p.id_sucursal = '" & MySqlHelper.EscapeString(sucursal) & "';"
            cnx.DataAdapter(sql).Fill(ds, "SucursalEnvio")

            sql = "SELECT CONCAT(c.nombre, ' ', c.apellido) AS nombre,t.telefono AS telefono, CONCAT(c.calle,' ',CONCAT('#',c.numero),' ',UPPER(col.nombre)) AS direccion FROM cliente c  INNER JOIN telefono t ON t.id_telefono = c.id_telefono INNER JOIN colonia col ON col.id_colonia = c.id_colonia AND t.id_sucursal = c.id_telefonosucursal WHERE c.id_cliente = '" & MySqlHelper.EscapeString(lblIdCliente.Text) & "' and c.id_sucursal = '" & MySqlHelper.EscapeString(lblIdClienteSucursal.Text) & "';"
            cnx.DataAdapter(sql).Fill(ds, "Cliente")

            ' On a reprint, an advance of "0.00" is passed through as "0.00". On a first print
            ' dado stays an empty string in that case.
            If reimpresion Then
                If txtAnticipoDado.Text <> "0.00" Then
                    dado = MySqlHelper.EscapeString(txtAnticipoDado.Text.Replace(",", ""))
                Else
                    dado = "0.00"
                End If

            Else
                If txtAnticipoDado.Text <> "0.00" Then
                    dado = MySqlHelper.EscapeString(txtAnticipoDado.Text.Replace(",", ""))
                End If
            End If


            ' GROUP BY pd.id_articulo gives one ticket row per article. Only active order, detail
            ' and advance rows count. faltante is the total minus the advances, so 500 with
            ' advances of 200 and 100 leaves 200.
            sql = "SELECT FORMAT(p.pagototal, 2) AS 'pagototal',FORMAT('" & dado & "',2) AS 'dado',FORMAT(SUM(ant.anticipo), 2) AS 'total_anticipos',p.pagototal - SUM(ant.anticipo) AS faltante ,a.nombre AS articulo,FORMAT(pd.cantidad,0) AS cantidad,pd.costo,FORMAT(TRUNCATE(pd.cantidad * pd.costo, 2),2) AS total,CONCAT(c.nombre, ' ', c.apellido) AS cliente ,REPLACE(DATE(NOW()),'-','/') AS fecha,TIME(NOW()) AS hora,CONCAT(p.id_pedidoespecial, '-', p.id_sucursal) AS folio FROM pedidoespecial p INNER JOIN anticipos ant ON ant.id_pedidoespecial = p.id_pedidoespecial AND ant.id_pedidoespecialsucursal = p.id_sucursal INNER JOIN pedidoespecialdetalle pd ON pd.id_pedidoespecial = p.id_pedidoespecial AND pd.id_pedidoespecialsucursal = p.id_sucursal INNER JOIN articulo a ON a.id_articulo = pd.id_articulo  INNER JOIN cliente c ON c.id_cliente = p.id_cliente AND c.id_sucursal = p.id_clientesucursal WHERE p.id_pedidoespecial = '" & MySqlHelper.EscapeString(IDpedido) & "' AND p.id_sucursal = '" & MySqlHelper.EscapeString(sucursal) & "' AND p.status = 1 AND pd.status = 1 AND ant.status = 1 GROUP BY pd.id_articulo;"
            cnx.DataAdapter(sql).Fill(ds, "PedidosEspeciales")

            sql = "SELECT fechaentrega as HORA_Entrega FROM pedidoespecial WHERE id_pedidoespecial = '" & MySqlHelper.EscapeString(IDpedido) & "' AND id_sucursal = '" & MySqlHelper.EscapeString(sucursal) & "';"
            cnx.DataAdapter(sql).Fill(ds, "HoraEntrega")

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenarTicket")
            ' The error is logged here and then rethrown, so imprimirTicket's handler also logs it
            ' and returns False.
            Throw
        End Try

        Return ds
    End Function


    ''' <summary>
    ''' Lets the user pick an order from a list filtered by the delivery checkboxes, then loads its
    ''' header, customer, delivery time and lines into the form.
    ''' </summary>
    Public Sub buscarPedido()
        Try
            Limpiar()
            Dim sql As String = ""
            Dim condicion As String = ""
            ' The checkbox pair picks the entregado values: neither gives 0, Enviados gives 1,
            ' Entregados gives 2, and both give 1 and 2. With Entregados alone, the editing
            ' buttons are hidden.
            If chkEntregados.Checked Then
                If chkEnviados.Checked Then
                    condicion = " AND p.entregado IN(1,2)"

                Else
                    condicion = " AND p.entregado IN(2)"
                    TSTerminarVenta.Visible = False
                    TSEliminar.Visible = False
                    TSModificar.Visible = False
                End If

            Else
                If chkEnviados.Checked Then
                    condicion = " AND p.entregado IN(1)"
                Else
                    condicion = " AND p.entregado IN(0)"
                End If

            End If
            ' @contador starts at the table's row count plus one and drops by one per row. With 10
            ' orders, the rows are numbered 10, 9, 8 and so on down the list.
            sql = "SELECT p.id_pedidoespecial,p.id_sucursal,@contador := @contador - 1 AS '# orden',CONCAT(c.nombre,' ',c.apellido) AS Nombre,t.telefono, (SELECT IFNULL(SUM(anticipo),0.00) FROM anticipos WHERE id_pedidoespecial = p.id_pedidoespecial AND id_pedidoespecialsucursal = p.id_sucursal AND status = 1) AS ANTICIPO,pagototal,IFNULL(fechaentrega,'-') AS 'Fecha entrega'   ,p.id_pedidoespecial AS 'orden sucursal' ,s.nombre AS 'enviado a' ,id_sucursalenviar FROM pedidoespecial p INNER JOIN sucursal s ON s.id_sucursal = p.id_sucursalenviar INNER JOIN (SELECT @contador := (SELECT COUNT(*) + 1 FROM pedidoespecial)) cont INNER JOIN cliente c ON c.id_cliente = p.id_cliente AND c.id_sucursal = p.id_clientesucursal INNER JOIN telefono t ON t.id_telefono  = c.id_telefono AND t.id_sucursal = c.id_telefonosucursal WHERE p.status in(1,2) " & condicion & " ORDER BY p.id_pedidoespecial DESC;"

            Dim control() As Control = {Me.txtIdOrdenSucursal, Me.txtOrden, Me.lblIdOrden}
            Dim opcion() As Integer = {1, 0, 0}
            ' The chosen row's values are written into txtIdOrdenSucursal, txtOrden and
            ' lblIdOrden.
            ClassBusquedas.ConsultaPedidosEspeciales(cnx.DataTable(sql), control, opcion, Me, 5, True)
            Me.txtOrden.Text = Me.lblIdOrden.Text

            ' When nothing was chosen, lblIdOrden is empty, so the form shows a fresh folio and
            ' stops.
            If txtOrden.Text = "" Then
                obtenerID()
                Exit Sub
            End If

            ' Columns are read by position later on: 1 is the sum of advances, 2 and 3 are the
            ' delivery date and time, or "-" when there are none, 8 is callCenter and 9 is
            ' surtido.
            sql = "SELECT c.nombre,IFNULL(SUM(ant.anticipo),0.00),IFNULL(DATE(p.fechaentrega),'-'),IFNULL(TIME_FORMAT(p.fechaentrega,'%h:%i:%s %p'),'-'),c.id_cliente,c.id_sucursal,p.observaciones,p.id_sucursalenviar, p.callCenter, p.surtido FROM pedidoespecial p INNER JOIN cliente c ON c.id_cliente = p.id_cliente AND c.id_sucursal = p.id_clientesucursal LEFT JOIN anticipos ant ON ant.id_pedidoespecial = p.id_pedidoespecial AND ant.id_pedidoespecialsucursal = p.id_sucursal WHERE p.id_pedidoespecial = '" & MySqlHelper.EscapeString(lblIdOrden.Text) & "' AND p.id_sucursal = '" & MySqlHelper.EscapeString(txtIdOrdenSucursal.Text) & "' /*AND ant.status = 1*/"
            Dim dr As MySql.Data.MySqlClient.MySqlDataReader = cnx.Consulta(sql)
            If dr.HasRows Then
                TSGuardar.Visible = False
                TSModificar.Visible = True
                If chkEntregados.Checked Then
                    TSModificar.Visible = False
                End If
                dr.Read()
                If dr.GetValue(8) IsNot DBNull.Value Then callCenter = dr.GetValue(8)
                If dr.GetValue(9) IsNot DBNull.Value Then surtido = dr.GetValue(9)
                ' Only orders not yet marked surtido can be deleted.
                If surtido = False Then
                    TSEliminar.Visible = True
                Else
                    TSEliminar.Visible = False
                End If
                Me.txtCliente.Text = dr.GetValue(0)
                Me.lblIdCliente.Text = dr.GetValue(4)
                Me.lblIdClienteSucursal.Text = dr.GetValue(5)
                If dr.GetValue(6) IsNot DBNull.Value Then Me.txtObservaciones.Text = dr.GetValue(6)
                If dr.GetValue(7) IsNot DBNull.Value Then Me.cmbSucursal.SelectedValue = dr.GetValue(7)

                If dr.GetValue(1) IsNot DBNull.Value Then Me.txtAnticipoTotales.Text = dr.GetValue(1) Else Me.txtAnticipoTotales.Text = 0

                ' A "-" means the order has no delivery date, so the delivery checkbox stays
                ' cleared.
                If dr.GetValue(2) <> "-" Then
                    Me.chkEntrega.Checked = True
                    Dim resultado() As String = Split(dr.GetValue(2), " ")
                    Me.dtFechaEntrega.Value = CDate(dr.GetValue(2))
                    Dim hora As String = CStr(dr.GetValue(3))
                    Me.cmbHorarios.Text = hora
                End If
            End If
            ' The reader is closed and the connection released before cnx.Consulta is called again
            ' for the lines.
            dr.Close()
            cnx.Desconectar()

            sql = "SELECT a.id_articulo,a.nombre,p.cantidad,p.costo,TRUNCATE(p.cantidad * p.costo,2) FROM pedidoespecialdetalle p INNER JOIN articulo a ON a.id_articulo = p.id_articulo WHERE id_pedidoespecial = '" & MySqlHelper.EscapeString(lblIdOrden.Text) & "' AND id_pedidoespecialsucursal = '" & MySqlHelper.EscapeString(txtIdOrdenSucursal.Text) & "' AND p.status = 1;"
            dr = cnx.Consulta(sql)
            While dr.Read
                ' The quantity of article 598 is kept in ValorOriginalRollos, outside this method.
                If dr.GetValue(0) = "598" Then
                    ValorOriginalRollos = dr.GetValue(2)
                End If
                ' Cost and line total are shown with thousands separators, for example 1234.5
                ' becomes "1,234.50". Each loaded row also gets 0 and the "+" and "-" button
                ' texts.
                gridProducto.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), Format(dr.GetValue(3) * 1, "##,##0.00"), Format(dr.GetValue(4) * 1, "##,##0.00"), 0, "+", "-")
            End While
            funciones.AlternarColoresGrid(Me.gridProducto)
            dr.Close()

            cnx.Desconectar()
            calcularTotal()
            btnAnticipos.Enabled = True

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "buscarPedido")
        End Try
    End Sub
    ''' <summary>
    ''' Sums the precioTotal cell of each grid row whose modificado value is not 3. Rows of 100.00
    ''' and 50.50, plus one marked 3 at 20.00, give "150.50".
    ''' </summary>
    Private Sub calcularTotal()
        Try
            Dim sub_consulta As Decimal = 0
            For Each row As DataGridViewRow In gridProducto.Rows
                If row.Cells("modificado").Value <> 3 Then sub_consulta += CDec(row.Cells("precioTotal").Value)
            Next
            Me.txtTotal.Text = Format(sub_consulta, "##,##0.00")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "calcularTotal")
        End Try
    End Sub
    ''' <summary>
    ''' Stores a new advance only when the field differs from "0.00". The key comes from the loaded
    ''' order, and accion stays True, so guardarAnticipo both inserts and then reassigns the branch.
    ''' </summary>
    Private Sub actualizarAnticipo()
        If txtAnticipoDado.Text <> "0.00" Then guardarAnticipo(lblIdOrden.Text, txtAnticipoDado.Text, txtIdOrdenSucursal.Text)
    End Sub

End Class
