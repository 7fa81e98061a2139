' Handles the product and payment parts of a special-order form: it adds articles to the product
' grid, checks the roll limit for one article, recomputes change from the payments grid, loads
' sellable articles and fills in customer details. A product row passes through agregarProducto,
' which calls validarExistencia and then BuscarArticulo before adding a new grid row. accionSQL
' later reads each row's "modificado" flag to decide which statement to send. accionSQL reports
' failure only through errorActualizarPedido, so the caller must check that field after the call.
Imports MySql.Data.MySqlClient
Partial Public Class FormPedidosEspeciales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With accion "guardar", inserted rows take their order id from IDPedido and their branch id
    ''' from the global IDSucursal. With any other value they take lblIdOrden and
    ''' txtIdOrdenSucursal. Both UPDATE forms always match rows on lblIdOrden and
    ''' txtIdOrdenSucursal, whatever accion is.
    ''' </summary>
    Private Sub accionSQL(Optional ByVal accion As String = "", Optional ByVal IDPedido As String = "")
        Try
            ' The order lines are written in one transaction, so a failing statement leaves none of
            ' them saved and sets errorActualizarPedido for the caller.
            cnx.ConectarTransaccion()
            cnx.iniciarTransaccion()

            Dim sSQL As String = ""
            Dim sSQLModificacion As String = ""
            Dim scadena As String = ""
            Dim variable As Object

            If accion = "guardar" Then
                ' sSQL begins with a comma so it can be placed directly after the id_sucursal
                ' assignment in the INSERT ... SET text.
                sSQL = ",id_pedidoespecial = '" & ValorSQL(IDPedido) & "'"
                scadena = ModuloVariablesGlobales.IDSucursal
            Else
                sSQL = ",id_pedidoespecial = '" & ValorSQL(lblIdOrden.Text) & "'"
                scadena = txtIdOrdenSucursal.Text
            End If

            ' The "modificado" flag selects the statement: 1 updates quantity and cost, 2 inserts
            ' a new detail row, and 3 updates and sets status = 0. Any other value sends nothing
            ' for that row.
            For Each FilaGrid As DataGridViewRow In gridProducto.Rows
                variable = FilaGrid.Cells("modificado").Value

                If variable = 1 Then
                    ' TrimStart("$") removes the currency sign from the displayed price, so
                    ' "$12.50" is stored as "12.50".
                    sSQLModificacion = "UPDATE pedidoespecialdetalle SET cantidad = '" & ValorSQL(FilaGrid.Cells("cantidad").Value) & "', costo = '" & ValorSQL((FilaGrid.Cells("precio").Value.ToString()).TrimStart("$")) & "', actualizacion = NOW()" & " ,id_sucursalactualiza = '" & ModuloVariablesGlobales.IDSucursal & "'" & " ,id_usuarioactualiza = '" & ModuloVariablesGlobales.IDUsuario & "',id_usuariosucursalactualiza = '" & ModuloVariablesGlobales.IDUsuarioSucursal & "'" & " WHERE id_pedidoespecial = '" & ValorSQL(lblIdOrden.Text) & "' AND id_articulo = '" & ValorSQL(FilaGrid.Cells("id_articulo").Value) & "' AND id_pedidoespecialsucursal = '" & ValorSQL(txtIdOrdenSucursal.Text) & "'"
                    cnx.manipuladorDatosConTransaccion(sSQLModificacion, False)
                ElseIf variable = 2 Then
                    ' This is MySQL's INSERT ... SET form. fechaalta is set by the server with
                    ' NOW(), not by the client clock.
                    sSQLModificacion = "INSERT INTO pedidoespecialdetalle SET id_sucursal = '" & ModuloVariablesGlobales.IDSucursal & "'" & sSQL & ", id_pedidoespecialsucursal = '" & ValorSQL(scadena) & "'," & " id_articulo = '" & ValorSQL(FilaGrid.Cells("id_articulo").Value) & "', cantidad = '" & ValorSQL(FilaGrid.Cells("cantidad").Value) & "' ," & " costo = '" & ValorSQL((FilaGrid.Cells("precio").Value.ToString()).TrimStart("$")) & "'" & ",fechaalta = NOW() "
                    cnx.manipuladorDatosConTransaccion(sSQLModificacion, False)
                ElseIf variable = 3 Then
                    sSQLModificacion = "UPDATE pedidoespecialdetalle SET cantidad = '" & ValorSQL(FilaGrid.Cells("cantidad").Value) & "', costo = '" & ValorSQL((FilaGrid.Cells("precio").Value.ToString()).TrimStart("$")) & "', actualizacion = NOW()" & " ,id_sucursalactualiza = '" & ModuloVariablesGlobales.IDSucursal & "', status = 0" & " ,id_usuarioactualiza = '" & ModuloVariablesGlobales.IDUsuario & "',id_usuariosucursalactualiza = '" & ModuloVariablesGlobales.IDUsuarioSucursal & "'" & " WHERE id_pedidoespecial = '" & ValorSQL(lblIdOrden.Text) & "' AND id_articulo = '" & ValorSQL(FilaGrid.Cells("id_articulo").Value) & "' AND id_pedidoespecialsucursal = '" & ValorSQL(txtIdOrdenSucursal.Text) & "'"
                    cnx.manipuladorDatosConTransaccion(sSQLModificacion, False)
                End If

            Next
            ' The commit runs only after every row has been sent, so a single failed row rolls
            ' back all the rows before it.
            cnx.finalizarTransaccion()
            cnx.DesconectarTransaccion()

        Catch ex As Exception
            ' Rolling back before disconnecting discards any detail statements already sent in
            ' this transaction.
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "accionSQL")
            errorActualizarPedido = True
        End Try
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing or DBNull into an empty string before escaping, so a cell
    ''' value can always be placed inside single quotes.
    ''' </summary>
    Private Function ValorSQL(ByVal valor As Object) As String
        Return MySqlHelper.EscapeString(Convert.ToString(valor))
    End Function

    ''' <summary>
    ''' decTotal starts at the sale total and subtracts every payment whose type is above 1. What
    ''' remains is written to the cash row (type 1). Example: total 500, a type-2 payment of 200 and
    ''' cash of 400 give received 600, change 100, 300 in the cash row's IMPORTEREAL, and the
    ''' operation field shown.
    ''' </summary>
    Sub calcularCambio()

        Dim TieneOxxoTC As Boolean = False
        Dim index As Integer = -1
        Dim dTotalRecibido As Decimal = 0

        Try
            Dim decTotal As Decimal = CDec(txtTotalVenta.Text)

            If gridPagos.RowCount > 0 Then
                For Each fila In gridPagos.Rows
                    ' Blank IMPORTE cells are skipped when totalling, but they are still read by
                    ' the type check below.
                    If fila.Cells("IMPORTE").Value.ToString() <> "" Then
                        dTotalRecibido += fila.Cells("IMPORTE").Value
                    End If

                    If fila.cells("id_tipopagoventa").value > 1 Then
                        decTotal = decTotal - fila.Cells("IMPORTE").Value
                        If fila.cells("id_tipopagoventa").value = 2 Then
                            TieneOxxoTC = True
                        End If
                    End If
                Next

                txtCambio.Text = Format(CDec(dTotalRecibido) - CDec(txtTotalVenta.Text), "##,##0.00")
                ' Change is clamped at zero, so underpayment shows "0.00" instead of a negative
                ' amount.
                If CDbl(txtCambio.Text) < 0 Then
                    txtCambio.Text = "0.00"
                End If
                txtTotalRecibido.Text = Format(CDec(dTotalRecibido), "##,##0.00")

            Else

                ' With no payment rows, dTotalRecibido is still 0, so the change is "0.00" unless
                ' the sale total is negative.
                If CDbl(Format(CDec(dTotalRecibido) - CDec(txtTotalVenta.Text), "##,##0.00")) < 0 Then
                    txtCambio.Text = "0.00"
                Else
                    txtCambio.Text = Format(CDec(dTotalRecibido) - CDec(txtTotalVenta.Text), "##,##0.00")
                End If

                txtTotalRecibido.Text = Format(CDec(dTotalRecibido), "##,##0.00")

            End If


            ' A negative decTotal means non-cash payments exceed the sale. In that case all
            ' payments are cleared instead of writing a negative cash amount.
            If decTotal >= 0 Then
                'hay que buscar el efectivo y ponerlo en la tabla
                index = funciones.regresarPosicion(1, "id_tipopagoventa", gridPagos)
                If index >= 0 Then
                    gridPagos.Item("IMPORTEREAL", index).Value = decTotal
                End If

            Else
                gridPagos.Rows.Clear()
                decTotal = CDec(txtTotalVenta.Text)
            End If

            ' The cash entry box is emptied and focused after each recalculation, ready for the
            ' next amount.
            txtEfectivo.Text = ""
            txtEfectivo.Focus()


            ' The operation-number fields are shown when a type-2 payment exists or chkOxxo is
            ' checked, and hidden otherwise.
            If TieneOxxoTC Or chkOxxo.Checked Then
                lbOperacion.Visible = True
                txtOperacion.Visible = True
            Else
                lbOperacion.Visible = False
                txtOperacion.Visible = False
            End If

            ' txtFaltante is only clamped here, not recalculated. Non-numeric text throws and is
            ' logged by the handler below, which skips every step after it.
            If CDbl(txtFaltante.Text) < 0 Then
                txtFaltante.Text = "0.00"
            End If

        Catch exception As Exception

            cnx.Log(exception.Message, Me.Name, "calcularCambio()")

        End Try
    End Sub

    ''' <summary>
    ''' Filtrar adds an escaped LIKE '%text%' on the article name. Only MySqlException is caught,
    ''' and on failure the empty table created above is returned.
    ''' </summary>
    Private Function DataTableArticulos(Optional ByVal Filtrar As Boolean = False) As DataTable
        Dim Consulta As String = ""
        Dim ResultadoSQL As String = ""
        Dim Tabla As New DataTable
        Try
            If Filtrar = True Then
                ResultadoSQL = " AND a.nombre LIKE '%" & MySqlHelper.EscapeString(txtProducto.Text) & "%'"
            Else
                ResultadoSQL = ""
            End If

            Consulta = "SELECT a.id_articulo,a.nombre,a.clave FROM articulo a WHERE a.status = 1 AND a.venta = 1" & ResultadoSQL & ";"
            Tabla = cnx.DataTable(Consulta)

            Return Tabla
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos.. CONSULTA: " & Consulta)
            Return Tabla
        End Try
    End Function

    ''' <summary>
    ''' The checks run in order: an article is chosen, a quantity is entered, the roll limit allows
    ''' it, and no active row for it already exists. Only then is a new row added. Example: price 25
    ''' and quantity 3 give a line total of 75. The new row's flag is "1", and "+" and "-" are the
    ''' button cell texts.
    ''' </summary>
    Private Sub agregarProducto()
        Try
            If lblIdArticulo.Text.Length <= 0 Then
                ShowMessage.ShowMsg("SELECCIONE UN ARTICULO PRIMERO PARA AGREGAR")
                Return
            End If
            If Trim(txtCantidad.Text).Length = 0 Then
                ShowMessage.ShowMsg("PORFAVOR,ESCRIBA LA CANTIDAD A CAPTURAR DEL ARTICULO")
                txtCantidad.Focus()
                Return
            End If
            If validarExistencia() Then Exit Sub
            ' When BuscarArticulo merges into an existing row, the inputs are cleared and the sub
            ' exits without recoloring the grid.
            If BuscarArticulo() Then
                gridProducto.Rows.Add(lblIdArticulo.Text, txtProducto.Text, txtCantidad.Text, txtPrecio.Text, CDec(txtPrecio.Text) * CDec(txtCantidad.Text), "1", "+", "-")
                btnCobrar.Enabled = True
            Else
                lblIdArticulo.Text = ""
                txtProducto.Text = ""
                txtCantidad.Text = ""
                txtPrecio.Text = ""
                Exit Sub
            End If
            funciones.AlternarColoresGrid(gridProducto)
            lblIdArticulo.Text = ""
            txtProducto.Text = ""
            txtCantidad.Text = ""
            txtPrecio.Text = ""
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "agregarProducto")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True to block the addition. Only article "598" is checked, against the global
    ''' "ROLLOS PARA VENTA" value. A blank or non-numeric value makes CInt throw, and
    ''' agregarProducto's handler logs it.
    ''' </summary>
    Private Function validarExistencia() As Boolean

        Select Case lblIdArticulo.Text
            Case "598"
                Dim Rollos As String = ""
                Dim Acumulado As Integer
                Dim Disponible As Integer
                Dim FilaModificada As Integer

                Rollos = cnx.DevolverCAMPO(Me.Name, "SELECT valor FROM variablessistemaglobales WHERE configuracion LIKE '%ROLLOS PARA VENTA%' AND status = 1;")

                If CInt(Rollos) <= 0 Then
                    ShowMessage.ShowMsg("SE HA SOBREPASADO LA CANTIDAD DE ROLLOS PARA VENDER EN ESTE TEMPORADA.PORFAVOR AVISARLE AL CLIENTE.")
                    Return True
                End If
                If CInt(Trim(txtCantidad.Text)) > CInt(Rollos) Then
                    ShowMessage.ShowMsg("ATENCION, EL NUMERO DE ROLLOS QUE SE QUIERE VENDER " & vbLf & "ES MAYOR AL NUMERO DE ROLLOS DISPONIBLES." & vbLf & "                     ROLLOS DISPONIBLES : " & Rollos & "")
                    Return True
                End If
                ' Only active rows (flag not "3") count. Example: Rollos 10, ValorOriginalRollos
                ' 4, an existing quantity of 8 and 7 more give 15 > 14, so the addition is
                ' blocked. The message shows max(10 - 8, 0) = 2.
                For Each fila As DataGridViewRow In gridProducto.Rows

                    If (fila.Cells("id_articulo").Value = "598" And fila.Cells("modificado").Value <> "3") Then

                        Acumulado = CInt(fila.Cells("cantidad").Value) + CInt(txtCantidad.Text)
                        Disponible = CInt(Rollos) + CInt(ValorOriginalRollos)

                        FilaModificada = CInt(Rollos) - CInt(fila.Cells("cantidad").Value)
                        If FilaModificada < 0 Then FilaModificada = 0

                        If Acumulado > Disponible Then
                            ShowMessage.ShowMsg("ATENCION, EL NUMERO DE ROLLOS QUE SE QUIERE VENDER " & vbLf & "ES MAYOR AL NUMERO DE ROLLOS DISPONIBLES." & vbLf & "                     ROLLOS DISPONIBLES : " & CStr(FilaModificada) & "")
                            Return True
                        End If

                    End If

                Next
        End Select

        ' This block repeats the first two checks with a fresh read of the roll count.
        Select Case lblIdArticulo.Text
            Case "598"
                Dim Rollos As String = ""
                Rollos = cnx.DevolverCAMPO(Me.Name, "SELECT valor FROM variablessistemaglobales WHERE configuracion LIKE '%ROLLOS PARA VENTA%' AND status = 1;")

                If CInt(Rollos) <= 0 Then
                    ShowMessage.ShowMsg("SE HA SOBREPASADO LA CANTIDAD DE ROLLOS PARA VENDER EN ESTE TEMPORADA.PORFAVOR AVISARLE AL CLIENTE.")
                    Return True
                End If
                If CInt(Trim(txtCantidad.Text)) > CInt(Rollos) Then
                    ShowMessage.ShowMsg("ATENCION, EL NUMERO DE ROLLOS QUE SE QUIERE VENDER " & vbLf & "ES MAYOR AL NUMERO DE ROLLOS DISPONIBLES." & vbLf & "                     ROLLOS DISPONIBLES : " & Rollos & "")
                    Return True
                End If
        End Select

        Return False
    End Function

    ''' <summary>
    ''' Returns True when no active row for the article exists, which tells the caller to add a new
    ''' row. Otherwise it merges into the first match and returns False. Rows flagged "3" are
    ''' ignored, so a cancelled article gets a new row.
    ''' </summary>
    Private Function BuscarArticulo()
        For Each fila As DataGridViewRow In gridProducto.Rows

            If fila.Cells("id_articulo").Value = lblIdArticulo.Text And fila.Cells("modificado").Value <> "3" Then

                fila.Cells("cantidad").Value = CDec(fila.Cells("cantidad").Value) + CDec(txtCantidad.Text)

                ' When TSGuardar is hidden, the merged row is re-flagged "2" and shown again if it
                ' had been hidden.
                If TSGuardar.Visible = False Then
                    fila.Cells("modificado").Value = "2"
                    If fila.Visible = False Then
                        fila.Visible = True
                    End If
                End If

                fila.Cells("precioTotal").Value = CDec(fila.Cells("cantidad").Value) * CDec(fila.Cells("precio").Value)


                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Runs only when both the customer id and branch id are present. The second SQL assignment
    ''' replaces the first, so only the joined cliente/telefono/colonia query is executed.
    ''' </summary>
    Public Sub buscarCliente(Optional Registrado As Boolean = False)
        Dim SQL As String = ""

        Try
            If lblIdCliente.Text.Length > 0 And lblIdClienteSucursal.Text.Length > 0 Then
                SQL = "SELECT CONCAT(c.nombre,' ' ,c.apellido) AS nombre,c.calle,col.nombre,numero,t.telefono  FROM cliente  c INNER JOIN colonia col ON col.id_colonia = c.id_colonia INNER JOIN telefono t ON t.id_telefono = c.id_Telefono WHERE c.id_cliente = '" & lblIdCliente.Text & "' AND c.id_sucursal = '" & lblIdClienteSucursal.Text & "' AND c.status = 1 AND col.status = 1;"
                SQL = " SELECT CONCAT(cli.NOMBRE ,' ', cli.APELLIDO), cli.apellido , cli.CALLE , " &
                        "CO.NOMBRE AS COLONIA, cli.NUMERO , t.TELEFONO " &
                        " FROM cliente cli  INNER JOIN telefono t on (t.id_telefono=cli.id_telefono AND t.id_sucursal = cli.id_telefonosucursal)  LEFT JOIN colonia co on (cli.ID_COLONIA = CO.ID_COLONIA AND cli.ID_COLONIASUCURSAL = co.id_sucursal) " &
                        " WHERE cli.id_cliente='" & ValorSQL(Trim(lblIdCliente.Text)) & "'  AND " &
                        "cli.id_sucursal='" & ValorSQL(Trim(lblIdClienteSucursal.Text)) &
                         "' AND cli.status=1 LIMIT 1; "

                Dim rDatos As MySqlDataReader = cnx.consulta(SQL)

                If rDatos.HasRows Then
                    rDatos.Read()
                    If Not Registrado Then
                        ' Column 1 is the surname. When Registrado is False and the surname is
                        ' blank, the customer edit form is opened with the ids, and the method
                        ' returns before filling any fields.
                        If rDatos.GetValue(1) = "" Then
                            ShowMessage.ShowMsg("EL CLIENTE SELECCIONADO NO CUENTA CON APELLIDOS REGISTRADOS")
                            FormAltaClientesAdministrativo.Show()
                            FormAltaClientesAdministrativo.formularioRetorna = Me.Name
                            FormAltaClientesAdministrativo.lblIDCliente.Text = lblIdCliente.Text
                            FormAltaClientesAdministrativo.lblIDClienteSuc.Text = lblIdClienteSucursal.Text
                            FormAltaClientesAdministrativo.Buscarcliente()
                            rDatos.Close()
                            cnx.Desconectar()
                            Return
                        End If
                    End If
                    txtNombre.Text = rDatos.GetValue(0)
                    txtCalle.Text = rDatos.GetValue(2)
                    ' colonia is LEFT JOINed, so it may be DBNull. Convert.ToString makes that an
                    ' empty string.
                    txtColonia.Text = Convert.ToString(rDatos.GetValue(3))
                    txtNumero.Text = rDatos.GetValue(4)
                    txtTelefono.Text = rDatos.GetValue(5)

                End If

                ' If no customer row matches, the fields keep their previous text. The reader is
                ' closed and the connection released either way.
                rDatos.Close()
                cnx.Desconectar()

                'Buscar solo si es que hay cliente seleccionado
                btnBuscar.Enabled = True

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "buscarCliente")
        End Try
    End Sub

End Class
