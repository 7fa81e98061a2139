''' <summary>
''' Shows one pending sale from ventatmp and lets the operator re-route it to another branch, cancel
''' it, flag it as sent by phone, or see the courier's position on a map. A caller loads it through
''' datos, which calls datosVenta: that method fills gridDetalles and the totals through
''' ClassVentaAC, then the customer boxes through datosClientes, then the status and courier boxes
''' through DatosRepartidor. After that, txtFolio and lbIdSucursal hold the sale's key, and every
''' later query and update uses it, so they must be loaded before any toolbar action runs.
''' DatosRepartidor also stores the destination branch in suc, which the Shown handler uses to
''' preselect cmbSucursal. Cancelling first goes through MostrarMotivo's reason dialog, while the
''' update button calls actualizarVenta directly.
''' </summary>
Public Class FormDetallesVentas
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim ventas As New ClassVentaAC
    Public VentaTable As New DataTable("Venta")
    Dim WebService As New ClassWebService
    Public VentaTableSub As New DataTable("VentaSub")
    ''' <summary>
    ''' Id of the branch the sale was sent to, as text. It is "0" until DatosRepartidor copies
    ''' id_sucursalenvia into it, and the Shown handler turns it into an Integer with CInt to
    ''' preselect cmbSucursal.
    ''' </summary>
    Dim suc As String = "0"
    Dim horaVenta As DateTime = Now
    Dim CancelarModificar As Boolean
    ''' <summary>
    ''' Cancellation reason set from outside the form. cancelarVenta writes it into
    ''' ventatmp.MOTIVOCANCELA, and datosVenta shows it in txtMotivoCancelacion.
    ''' </summary>
    Public MotivoCancela As String

#Region "Funciones"

    ''' <summary>
    ''' Colours each grid row by whether its Cantidad cell is empty: light blue for an empty
    ''' quantity, light goldenrod for any value. It reads the cell through ToString, so it is meant
    ''' to run after the grid is filled, as the Shown handler does.
    ''' </summary>
    Sub colorearGrid()
        For Each fila In gridDetalles.Rows
            If fila.Cells("Cantidad").value.ToString = "" Then
                fila.DefaultCellStyle.BackColor = Color.LightBlue
            Else
                fila.DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            End If
        Next
    End Sub

    Sub llenarSucursales()
        ' Only branches with venta=1 and status=1 are listed. The combo shows the nombre column
        ' and keeps id_sucursal as SelectedValue, which actualizarVenta later uses as the new
        ' destination branch.
        cnx.LlenarCombo("select id_sucursal,nombre from sucursal where venta=1 and status=1;", cmbSucursal, "nombre", "id_sucursal")
    End Sub

    Sub CrearDataTableVenta()
        Try
            ' Checking for ID_ARTICULO first lets the method run more than once without adding a
            ' column that already exists, because DataTable.Columns.Add rejects a duplicate name.
            ' Both tables get the same six-column layout.
            If VentaTable.Columns.Contains("ID_ARTICULO") = False Then
                With VentaTable
                    .Columns.Add("ID_DETALLE", System.Type.GetType("System.Int32"))
                    .Columns.Add("CANTIDAD", System.Type.GetType("System.Decimal"))
                    .Columns.Add("CANTIDAD_EXTRA", System.Type.GetType("System.Decimal"))
                    .Columns.Add("ID_ARTICULO", System.Type.GetType("System.Int32"))
                    .Columns.Add("ARTICULO", System.Type.GetType("System.String"))
                    .Columns.Add("OBSERVACION", System.Type.GetType("System.String"))
                End With
            End If

            If VentaTableSub.Columns.Contains("ID_ARTICULO") = False Then
                With VentaTableSub
                    .Columns.Add("ID_DETALLE", System.Type.GetType("System.Int32"))
                    .Columns.Add("CANTIDAD", System.Type.GetType("System.Decimal"))
                    .Columns.Add("CANTIDAD_EXTRA", System.Type.GetType("System.Decimal"))
                    .Columns.Add("ID_ARTICULO", System.Type.GetType("System.Int32"))
                    .Columns.Add("ARTICULO", System.Type.GetType("System.String"))
                    .Columns.Add("OBSERVACION", System.Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearDataTableVenta()")
        End Try
    End Sub

    Sub datos(ByVal id_venta As String, ByVal id_suc As String, Optional ByVal IDRemoto As String = "", Optional ByVal ID_VentaWeb As String = "")
        Try
            ' Picks which optional key datosVenta receives. Val turns "" or non-numeric text into
            ' 0, so an app order (IDRemoto nonzero) takes priority over a web order. For example,
            ' datos("15","2","","7") reaches datosVenta("15","2",,"7"), and with no extra ids the
            ' web key is passed as "0".
            If Val(IDRemoto) <> 0 Then
                datosVenta(id_venta, id_suc, IDRemoto)
            Else
                If Val(ID_VentaWeb) <> 0 Then
                    datosVenta(id_venta, id_suc, , ID_VentaWeb)
                Else
                    ' The literal "0" matters downstream: datosClientes uses the regular cliente
                    ' table only when ID_VentaWeb is exactly "0" and uses the web tables for any
                    ' other text, including "".
                    datosVenta(id_venta, id_suc, , "0")
                End If
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "datos(" + id_venta + ")")
        End Try
    End Sub

    Sub limpiarDatosCliente()
        txtTelefono.Text = ""
        txtNombre.Text = ""
        txtExtension.Text = ""
        txtCalle.Text = ""
        txtNumero.Text = ""
        txtnumInt.Text = ""
        txtColonia.Text = ""
        txtCP.Text = ""
        txtDetalles.Text = ""
    End Sub

    Private Function SqlTexto(ByVal valor As Object) As String
        ' Escapes a value for use inside a quoted MySQL literal. Convert.ToString makes Nothing
        ' into "", so a missing combo value becomes an empty literal rather than an exception.
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(valor))
    End Function

    Sub actualizarVenta()
        Try
            Dim folioActualiza As Integer, id_remoto, id_ventasucursal As String
            ' folioActualiza is an Integer, so folio text that is not numeric fails here and ends
            ' up in the Catch log without touching the database.
            folioActualiza = Trim(txtFolio.Text)
            'SI LA VENTA ESTA TODO PAGADO
            If cnx.devolverRegistro(Me.Name, "select id_venta from ventatmp where id_venta='" & Trim(folioActualiza) & "' and id_sucursal='" & SqlTexto(Trim(lbIdSucursal.Text)) & "' and todopagado=1") Then
                MsgBox("La venta TODO PAGADO, no puede ser actualizada por CALLCENTER. Lo sentimos.", vbCritical, "VENTAS CALL CENTER")
            ElseIf cnx.devolverRegistro(Me.Name, "select id_venta from ventatmp where id_venta='" & folioActualiza & "' and id_sucursalenvia='" & SqlTexto(cmbSucursal.SelectedValue) & "' and id_sucursal='" & SqlTexto(lbIdSucursal.Text) & "';") Then
                cmbSucursal.Focus()
                ' When the destination branch is unchanged, the phone-sent box decides between
                ' flagging the sale as sent by phone and refusing the resend. The success message
                ' appears only when actualizarEnvioTelefono reports that it issued its update.
                If (checkEnvioPorTelefono.Checked = True) Then
                    If actualizarEnvioTelefono() = True Then
                        ShowMessage.ShowMsg("La venta se actualizó correctamente.", ShowMsgImage.Info)
                    End If
                Else
                    MsgBox("No se puede enviar la venta a la misma sucursal que ya se ha enviado.", vbCritical, "CALL CENTER.")
                End If
            ElseIf funciones.MensajeRespuesta("Se enviará la venta a la sucursal " & cmbSucursal.Text & ", ¿Desea continuar?") = MsgBoxResult.Ok Then


                ' Only an app order has an id_remoto other than 0; for any other order it stays "",
                ' so the updates below keyed by id_remoto leave the details of other orders alone.
                id_remoto = cnx.DevolverCAMPO(Me.Name, "Select id_remoto from ventatmp where id_venta = " & folioActualiza & " and id_sucursal = '" & SqlTexto(lbIdSucursal.Text) & "' and id_remoto <> 0")
                ' The detail row's id_ventasucursal forms the second half of the consultasql key
                ' for the app order's details. When id_remoto is "", this lookup matches nothing,
                ' so both values stay empty and the app-only steps below are skipped.
                id_ventasucursal = cnx.DevolverCAMPO(Me.Name, "Select id_ventasucursal from ventatmpdetalle where id_remoto = '" & SqlTexto(id_remoto) & "' and id_sucursal = '" & SqlTexto(lbIdSucursal.Text) & "'")
                'MARCAR LA VENTA ACTUAL CON EL STATUS 0 EN VENTATMP
                cnx.manipuladorDatos("update ventatmp set status=0, id_sucursalactualiza='" & IDSucursal & "', actualizacion=now(), detalle='CAMBIO DE PEDIDO A " & SqlTexto(cmbSucursal.Text) & "', id_usuario='" & IDUsuario & "', id_usuariosucursal='" & IDUsuarioSucursal & "', tabla='', id_tabla=0 where id_venta='" & folioActualiza & "' and id_sucursal='" & SqlTexto(lbIdSucursal.Text) & "';", False)

                'CAMBIAMOS EL ESTADO DE LA CONSULTA Y LA PONEMOS PARA QUE SE ENVIE LA INSERCION A LA SUCURSAL NUEVA
                cnx.manipuladorDatos("update consultasql set enviado=0,id_sucursalenviar='" & SqlTexto(cmbSucursal.SelectedValue) & "' " & _
                                     "where tabla='" & Trim(folioActualiza) & "-" & SqlTexto(Trim(lbIdSucursal.Text)) & "';", False)


                ' Both the remote id and the detail branch must be known, because the requeued key
                ' is built as id_remoto-id_ventasucursal. For example, remote 884 with detail
                ' branch 5 requeues tabla '884-5'.
                If id_remoto <> "" And id_ventasucursal <> "" Then
                    cnx.manipuladorDatos("update consultasql set enviado=0,id_sucursalenviar='" & SqlTexto(cmbSucursal.SelectedValue) & "' " & _
                                         "where tabla='" & SqlTexto(Trim(id_remoto)) & "-" & SqlTexto(Trim(id_ventasucursal)) & "';", False)
                End If


                ' Final state of the moved sale: status 1, recibido and cobrado reset to 0, and no
                ' confirmation link (tabla '' and id_tabla 0), with id_sucursalenvia pointing at
                ' the selected branch. It is keyed by the raw txtFolio text rather than
                ' folioActualiza, so both must denote the same folio.
                cnx.manipuladorDatos(" UPDATE ventatmp vt  SET vt.status=1, vt.actualizacion=now(), " & _
                                     " vt.ID_SUCURSALACTUALIZA='" & IDSucursal & "', " & _
                                     " vt.ID_USUARIO='" & IDUsuario & "', " & _
                                     " vt.ID_USUARIOSUCURSAL='" & IDUsuarioSucursal & "', " & _
                                     " vt.recibido=0, vt.cobrado=0, vt.tabla='', vt.id_tabla=0, vt.detalle='', vt.id_sucursalenvia='" & SqlTexto(cmbSucursal.SelectedValue) & "' " & _
                                     " WHERE vt.id_venta='" & SqlTexto(txtFolio.Text) & "' AND vt.id_sucursal='" & SqlTexto(lbIdSucursal.Text) & "' " & _
                                     " ;", False)

                ' Reactivates the call-center link row for this sale. relacionventas stores the
                ' sale's own branch in id_ventasucursal, which is why lbIdSucursal is compared to
                ' that column.
                cnx.manipuladorDatos("update relacionventas set status=1 where id_venta='" & SqlTexto(txtFolio.Text) & "' and id_ventasucursal='" & SqlTexto(lbIdSucursal.Text) & "';", False)


                If id_remoto <> "" And id_ventasucursal <> "" Then
                    ' For an app order, the detail and sub-detail rows are moved to the new branch
                    ' by id_remoto alone, so every row with that remote id is updated whatever its
                    ' current branch. ID_SUCURSALACTUALIZA is set to the constant 1 here rather
                    ' than to IDSucursal.
                    cnx.manipuladorDatos("UPDATE ventatmpdetalle vt  SET vt.id_ventasucursal='" & SqlTexto(cmbSucursal.SelectedValue) & "', ID_SUCURSALACTUALIZA = 1 " & _
                                        " WHERE vt.id_remoto='" & SqlTexto(id_remoto) & "';", False)
                    cnx.manipuladorDatos("UPDATE ventatmpdetallesub vt  SET vt.ID_SUCURSAL='" & SqlTexto(cmbSucursal.SelectedValue) & "', ID_VENTADETALLESUCURSAL = '" & SqlTexto(cmbSucursal.SelectedValue) & "', ID_SUCURSALACTUALIZA = 1 " & _
                                        " WHERE vt.id_remoto='" & SqlTexto(id_remoto) & "';", False)
                End If
                ' The form closes only on the confirmed move path. The paid, same-branch and
                ' declined paths leave it open.
                Me.Close()
            End If
        Catch ex As Exception : cnx.Log(ex.Message, Me.Name, "btnActualizar_Click") : End Try
    End Sub

    Sub cancelarVenta()
        Try
            ' Refusal order: a fully paid sale is rejected before the user is asked anything,
            ' while a charged sale (cobrado=1) is rejected only after the user confirms.
            If cnx.devolverRegistro(Me.Name, "select id_venta from ventatmp where id_venta='" & SqlTexto(Trim(txtFolio.Text)) & "' and id_sucursal='" & SqlTexto(Trim(lbIdSucursal.Text)) & "' and todopagado=1") Then
                MsgBox("La venta TODO PAGADO, no puede ser cancelada por CALLCENTER. Lo sentimos.", vbCritical, "VENTAS CALL CENTER")
            Else
                If funciones.MensajeRespuesta("Se cancelará la venta, ¿Desea continuar?") = MsgBoxResult.Ok Then
                    If cnx.devolverRegistro(Me.Name, "select id_venta from ventatmp where id_venta='" & SqlTexto(Trim(txtFolio.Text)) & "' and id_sucursal='" & SqlTexto(Trim(lbIdSucursal.Text)) & "' and cobrado=1;") = False Then

                        ' Leaves the sale cancelled: status 0, recibido 1 and cobrado 0, with
                        ' tabla 'VENTATMP' and id_tabla/id_tablasucursal pointing at the sale
                        ' itself. DatosRepartidor reads this combination (status 0, recibido 1,
                        ' cobrado 0) as 'VENTA CANCELADA'. The reason text has backslashes doubled
                        ' and then single quotes doubled, so O'Neil\x is stored from the literal
                        ' O''Neil\\x.
                        cnx.manipuladorDatos(" UPDATE ventatmp vt  SET vt.status=0, vt.actualizacion=now(), " & _
                                             " vt.ID_SUCURSALACTUALIZA='" & IDSucursal & "', " & _
                                             " vt.ID_USUARIO='" & IDUsuario & "', " & _
                                             " vt.ID_USUARIOSUCURSAL='" & IDUsuarioSucursal & "', " & _
                                             " vt.cobrado=0, vt.recibido=1, vt.tabla='VENTATMP',vt.detalle='VENTA PENDIENTE CANCELADA CALL CENTER', " & _
                                             " id_tabla='" & SqlTexto(Trim(txtFolio.Text)) & "', id_tablasucursal='" & SqlTexto(Trim(lbIdSucursal.Text)) & "', vt.MOTIVOCANCELA = '" & Replace(Replace(MotivoCancela, "\", "\\"), "'", "''") & "' " & _
                                             " WHERE vt.id_venta='" & SqlTexto(txtFolio.Text) & "' AND vt.id_sucursal='" & SqlTexto(lbIdSucursal.Text) & "' " & _
                                             " ;", False)

                        ' Deactivates the call-center link row so it matches the cancelled sale.
                        cnx.manipuladorDatos("update relacionventas set status=0, actualizacion=now() where id_venta='" & SqlTexto(txtFolio.Text) & "' and id_ventasucursal='" & SqlTexto(lbIdSucursal.Text) & "';", False)

                        'ACTUALIZAR LA CORTESIA SI EXISTE
                        cnx.manipuladorDatos("Update Cortesia C Set Status = 0, actualizacion = now() Where ID_Venta = '" & SqlTexto(txtFolio.Text) & "' and C.id_sucursal = '" & SqlTexto(lbIdSucursal.Text) & "'", False)

                        ' SucesosID and IDSucesosMotivo are read here after MostrarMotivo's dialog
                        ' has closed. The criterion is looked up from tipo_suceso for the chosen
                        ' event type and passed to GuardarSuceso along with the chosen motive.
                        Dim idCriterioAceptacion As Integer = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion From tipo_suceso where id_tiposuceso = " & SucesosID)

                        cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "Cancelar Venta", idCriterioAceptacion, IDSucesosMotivo, "CANCELACIÓN DE VENTA CON FOLIO EN OFICINA: " & txtFolio.Text & " Y ENVIADO A LA SUCURSAL: " & cmbSucursal.Text, IDUsuario, IDUsuarioSucursal)

                        ' The form closes only after every cancellation write and the event record
                        ' have been issued.
                        Me.Close()
                    Else
                        ShowMessage.ShowMsg("La venta ya se ha COBRADO, " & vbCrLf & "no puede ser cancelada. " & vbCrLf & "Lo sentimos.", ShowMsgImage.Critical)
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnCancelar_Click")
        End Try
    End Sub

    Private Sub MostrarMotivo(ByVal _Cancelar As Boolean)
        Try
            'Confirmar cancelación de la venta actual
            FormMotivoSucesos.llenadoCombos("Select id_tiposuceso as ID, descripcion From tipo_suceso Where clave = '" & Me.Name & "'", "Select id_motivo as ID, motivo as descripcion From sucesos_motivos ")
            If _Cancelar Then
                FormMotivoSucesos.Titulo = "Motivo de la cancelación de la Compra"
            Else
                FormMotivoSucesos.Titulo = "Motivo de la modificación de la Compra"
            End If
            ' Shown modally, so the Sucesos check below reads its value only after the user closes
            ' the dialog.
            FormMotivoSucesos.ShowDialog()
            ' The chosen action runs only when Sucesos is true after the dialog closes. If the
            ' user does not confirm a reason, nothing is changed.
            If Sucesos Then
                If _Cancelar Then
                    cancelarVenta()
                Else
                    actualizarVenta()
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarMotivo")
            ShowMessage.ShowMsg("Error al cargar la información", ShowMsgImage.Alert)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the customer boxes from one of three sources and returns True once a lookup has run,
    ''' even when it finds no row. It returns False when id_cliente is blank or the query fails.
    ''' Only non-null columns are copied, so the caller clears the boxes first to stop stale values
    ''' from staying.
    ''' </summary>
    Function datosClientes(ByVal id_cliente As String, ByVal id_suc As String, ByVal remoto As Boolean, Optional ByVal id_venta As String = "", Optional ByVal id_ventasucursal As String = "", Optional ByVal ID_VentaWeb As String = "") As Boolean
        Dim direccionRemota As String = ""

        Try
            If Trim(id_cliente).Length > 0 And Trim(id_cliente).Length > 0 And remoto = False Then
                Dim Data As MySql.Data.MySqlClient.MySqlDataReader

                ' Exactly "0" selects the regular cliente/telefono tables. Any other text uses
                ' cliente_web with its main phone and main address, where the colony falls back to
                ' the free-text colfracc and the postal code falls back to the address's own cp
                ' when the catalog join finds none.
                If ID_VentaWeb = "0" Then
                    Data = cnx.consulta(" SELECT  concat(c.nombre,' ',ifnull(c.apellido,'')),  te.telefono,c.extension,  c.calle,c.numero, c.interior, co.nombre, c.detalles,cp " & _
                                        " from cliente c " & _
                                        " inner join telefono te on (te.id_telefono = c.id_telefono and te.id_sucursal = c.id_telefonosucursal) " & _
                                        " left join colonia co on (co.id_colonia = c.id_colonia and co.ID_SUCURSal = c.ID_COLONIASUCURSAL) " & _
                                        " left join cp on (cp.id_cp = co.id_cp and cp.id_sucursalalta=co.id_cpsucursal) " & _
                                        " where c.id_sucursal='" & SqlTexto(Trim(id_suc)) & "' and c.id_cliente='" & SqlTexto(Trim(id_cliente)) & "'  limit 1;")
                Else
                    Data = cnx.consulta(" SELECT  concat(c.nombre,' ',ifnull(c.apellido,'')),  te.telefono,'' extension,  d.calle,d.numexterior, d.numinterior,if(co.nombre is null, d.colfracc,co.nombre), d.etiqueta detalles,if(cp.cp is null,d.cp,cp.cp) cp " & _
                                        " from cliente_web c " & _
                                        " inner join telefono_web te on (te.id_cliente_web = c.id_cliente_web and telefono_principal = 1) " & _
                                        " inner join direccion_web d on (d.id_cliente_web = c.id_cliente_web and direccion_principal = 1) " & _
                                        " left join colonia co on (co.id_colonia = d.id_sis_colonia and co.ID_SUCURSal = 1) " & _
                                        " left join cp on (cp.id_cp = co.id_cp and cp.id_sucursalalta=co.id_cpsucursal) " & _
                                        " where c.id_sucursal='" & SqlTexto(Trim(id_suc)) & "' and c.id_cliente_web='" & SqlTexto(Trim(id_cliente)) & "'  limit 1;")
                End If

                ' The query is limited to one row, so the loop assigns each box at most once.
                ' Column positions 0 to 8 must keep the order of the select list above.
                If Data.HasRows Then
                    While Data.Read
                        If Data.GetValue(0) Is DBNull.Value = False Then txtNombre.Text = Data.GetValue(0)
                        If Data.GetValue(1) Is DBNull.Value = False Then txtTelefono.Text = Data.GetValue(1)
                        If Data.GetValue(2) Is DBNull.Value = False Then txtExtension.Text = Data.GetValue(2)
                        If Data.GetValue(3) Is DBNull.Value = False Then txtCalle.Text = Data.GetValue(3)
                        If Data.GetValue(4) Is DBNull.Value = False Then txtNumero.Text = Data.GetValue(4)
                        If Data.GetValue(5) Is DBNull.Value = False Then txtnumInt.Text = Data.GetValue(5)
                        If Data.GetValue(6) Is DBNull.Value = False Then txtColonia.Text = Data.GetValue(6)
                        If Data.GetValue(7) Is DBNull.Value = False Then txtDetalles.Text = Data.GetValue(7)
                        If Data.GetValue(8) Is DBNull.Value = False Then txtCP.Text = Data.GetValue(8)
                    End While
                End If
                Data.Close()
                cnx.Desconectar()

                Return True

            ElseIf Trim(id_cliente).Length > 0 And Trim(id_cliente).Length > 0 And remoto = True Then
                Dim Data As MySql.Data.MySqlClient.MySqlDataReader
                ' For app customers the address is one free-text field taken from the matching
                ' ventatmp row, so the query is also filtered by id_venta and the sale's branch.
                ' Extension, interior, details and postal code are selected as null, so those
                ' boxes are never filled on this path.
                Data = cnx.consulta(" SELECT  concat(c.nombre),  te.telefono,null as extension,  vt.direccion as calle,null as numero, null as interior, null as nombre, null as detalles,null as cp " & _
                                    " from cliente_app c " & _
                                    " inner join ventatmp vt on c.id_clienteremoto = vt.id_clienteremoto and c.id_sucursal = vt.id_clientesucursal " & _
                                    "inner join telefono_app te on (te.id_telefonoremoto = c.id_telefonoremoto and te.id_sucursal = c.id_telefonosucursal) " & _
                                    " where c.id_sucursal='" & SqlTexto(Trim(id_suc)) & "' and c.id_clienteremoto='" & SqlTexto(Trim(id_cliente)) & "' and id_venta = '" & SqlTexto(id_venta) & "' and vt.id_sucursal = '" & SqlTexto(id_ventasucursal) & "' limit 1;")

                If Data.HasRows Then
                    While Data.Read
                        If Data.GetValue(3) Is DBNull.Value = False Then direccionRemota = Data.GetValue(3)
                        If direccionRemota.Trim <> "" Then
                            ' Splits the address on commas into street, number and colony, in that
                            ' order, without trimming. For example, "Av Juarez, 120, Centro,
                            ' extra" gives street "Av Juarez", number " 120" with its leading
                            ' space, and colony " Centro", and everything after the third part is
                            ' dropped.
                            Dim direccion() As String = direccionRemota.Split(",")

                            If direccion.Length > 0 Then
                                If direccion.Length = 1 Then
                                    txtCalle.Text = direccion(0)
                                ElseIf direccion.Length = 2 Then
                                    txtCalle.Text = direccion(0)
                                    txtNumero.Text = direccion(1)
                                ElseIf direccion.Length >= 3 Then
                                    txtCalle.Text = direccion(0)
                                    txtNumero.Text = direccion(1)
                                    txtColonia.Text = direccion(2)
                                End If
                            Else
                                txtCalle.Text = ""
                                txtNumero.Text = ""
                                txtColonia.Text = ""
                            End If
                        End If

                        If Data.GetValue(0) Is DBNull.Value = False Then txtNombre.Text = Data.GetValue(0)
                        If Data.GetValue(1) Is DBNull.Value = False Then txtTelefono.Text = Data.GetValue(1)
                        If Data.GetValue(2) Is DBNull.Value = False Then txtExtension.Text = Data.GetValue(2)
                        If Data.GetValue(5) Is DBNull.Value = False Then txtnumInt.Text = Data.GetValue(5)
                        If Data.GetValue(7) Is DBNull.Value = False Then txtDetalles.Text = Data.GetValue(7)
                        If Data.GetValue(8) Is DBNull.Value = False Then txtCP.Text = Data.GetValue(8)
                    End While
                End If
                Data.Close()
                cnx.Desconectar()
                Return True
            End If
            Return False
        Catch ex As Exception
            ' The connection is closed before logging so a failed read does not leave it open. The
            ' caller then sees False.
            cnx.Desconectar()

            cnx.Log(ex.Message, Me.Name, "datosClientes(" + id_cliente + "," + id_suc + ")")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the status, confirming user, call-center user, courier, confirmation folio,
    ''' destination branch and order-source boxes for one sale. It also shows the card label and
    ''' counts the courier's open deliveries. It returns True, or False when an exception is logged.
    ''' </summary>
    Function DatosRepartidor(ByVal id_venta As String, ByVal id_suc As String)
        Dim UsuarioRepartidor, SucursalRepartidor As Integer, Galleta As String
        UsuarioRepartidor = 0 : SucursalRepartidor = 0 : Galleta = ""
        Dim Data As MySql.Data.MySqlClient.MySqlDataReader
        Dim GalletaTarjeta As String = ""

        Try
            ' The status label comes from the first CASE branch that matches. For example, status
            ' 0, recibido 1, cobrado 1 gives 'VENTA COBRADA', and any sale with recibido 0 falls
            ' through to 'EN PROCESO'. The courier is reached through tiempo joined on
            ' id_tabla/id_tablasucursal, which is the confirmation link that actualizarVenta
            ' clears and cancelarVenta points at the sale itself.
            Data = cnx.consulta("select case when (v.status = 1 and v.recibido=1 and cobrado=0) then 'RECIBIDA EN SUCURSAL' when (v.status = 0 and v.recibido=1 and cobrado=0) then 'VENTA CANCELADA' when (v.status = 0 and v.recibido=1 and cobrado=1)  then 'VENTA COBRADA' when (v.status = 2 and v.recibido=1 and cobrado=1) then 'PEDIDO EN RUTA' WHEN (v.status=4 and v.recibido=1 and cobrado=1) then 'EN BOLSA' WHEN (v.status=3 and v.recibido=1 and cobrado=1) then 'VENTA ENTREGADA' Else 'EN PROCESO' End as estado," & _
                    "concat(ifnull(u.nombre,''),' ',ifnull(u.apellido,'')) as usuarioConfirma, concat(ifnull(u2.nombre,''),' ',ifnull(u2.apellido,'')) as usuarioCallCenter, " &
                    "u3.id_usuario,u3.id_sucursal,concat(ifnull(u3.nombre,''),' ',ifnull(u3.apellido,'')) as usuarioRepartidor, id_tabla as folioConfirma, v.id_venta as folio, " &
                    "v.id_sucursalenvia as idSucursal, s.nombre,ifnull(tm.medio,'SUCURSAL') as medio, v.ID_REMOTO " &
                    "from  ventatmp v " &
                    "left join usuario u on (u.id_usuario=v.id_usuario and u.id_sucursal=v.id_usuariosucursal) " &
                    "left join relacionventas rv on (rv.id_venta=v.id_venta and rv.id_ventasucursal=v.id_sucursal) " &
                    "left join usuario u2 on (u2.id_usuario=rv.id_usuario and u2.id_sucursal=rv.id_usuariosucursal) " &
                    "left join tiempo t on (t.id_venta=v.id_tabla and t.id_ventasucursal=v.id_tablasucursal) " &
                    "left join usuario u3 on (u3.id_usuario=t.id_usuariorepartidor and u3.id_sucursal=t.id_usuariorepartidorsucursal) " &
                    "left join tipomedio tm on (tm.id_tipomedio=rv.ID_TIPOMEDIO) " &
                    "inner join sucursal s on (s.id_sucursal=v.id_sucursal) where v.id_venta='" & SqlTexto(id_venta) & "' and v.id_sucursal='" & SqlTexto(id_suc) & "' limit 1;")

            If Data.HasRows Then
                While Data.Read
                    If Data.GetValue(0) Is DBNull.Value = False Then LbStatus.Text = Data.GetValue(0) Else LbStatus.Text = ""
                    If Data.GetValue(1) Is DBNull.Value = False Then txtUserConfirma.Text = Data.GetValue(1) Else txtUserConfirma.Text = ""
                    If Data.GetValue(2) Is DBNull.Value = False Then txtUserCallCenter.Text = Data.GetValue(2) Else txtUserCallCenter.Text = ""
                    If Data.GetValue(3) Is DBNull.Value = False Then UsuarioRepartidor = Data.GetValue(3) Else UsuarioRepartidor = 0
                    If Data.GetValue(4) Is DBNull.Value = False Then SucursalRepartidor = Data.GetValue(4) Else SucursalRepartidor = 0
                    If Data.GetValue(5) Is DBNull.Value = False Then txtRepartidor.Text = Data.GetValue(5) Else txtRepartidor.Text = ""
                    If Data.GetValue(6) Is DBNull.Value = False Then txtFolioConfirmacion.Text = Data.GetValue(6) Else txtFolioConfirmacion.Text = ""
                    If Data.GetValue(7) Is DBNull.Value = False Then txtFolio.Text = Data.GetValue(7) Else txtFolio.Text = ""
                    ' suc is a String, so the fallback 0 becomes "0". The Shown handler later
                    ' passes this value to CInt.
                    If Data.GetValue(8) Is DBNull.Value = False Then suc = Data.GetValue(8) Else suc = 0
                    If Data.GetValue(9) Is DBNull.Value = False Then txtSucursal.Text = Data.GetValue(9) Else txtSucursal.Text = ""
                    If Data.GetValue(10) Is DBNull.Value = False Then txtMedio.Text = Data.GetValue(10) Else txtMedio.Text = ""
                    ' GalletaTarjeta holds the sale's ID_REMOTO, and "0" means no remote id. It
                    ' decides below which key is used to look up the payment type.
                    If Data.GetValue(11) Is DBNull.Value = False Then
                        GalletaTarjeta = Data.GetValue(11)
                    Else
                        GalletaTarjeta = "0"
                    End If


                End While
            End If
            Data.Close()
            cnx.Desconectar()

            If GalletaTarjeta <> "0" Then
                ' A sale with a remote id finds its payment row by ID_REMOTO. Otherwise the first
                ' payment row for the folio in txtFolio is used, and that box was just filled from
                ' the query.
                Galleta = cnx.DevolverCAMPO(Me.Name, "SELECT ID_TIPOPAGOVENTA FROM ventatmpdetallepago WHERE ID_REMOTO = '" & SqlTexto(GalletaTarjeta) & "';")
            Else
                Galleta = cnx.DevolverCAMPO(Me.Name, "SELECT ID_TIPOPAGOVENTA FROM ventatmpdetallepago WHERE ID_VENTATMP = '" & SqlTexto(txtFolio.Text) & "' LIMIT 1;")
            End If

            ' Payment type "2" is the only value that shows LbTarjeta.
            If Galleta = "2" Then
                LbTarjeta.Visible = True
            Else
                LbTarjeta.Visible = False
            End If

            ' Counts the courier's deliveries opened today (by fechaalta) that still have no
            ' horavuelta. Without both courier keys, the courier name box is cleared as well.
            If UsuarioRepartidor <> 0 And SucursalRepartidor <> 0 Then
                txtNumPedidos.Text = cnx.DevolverCAMPO(Me.Name, "select count(*) as numPaquete from tiempo where date(fechaalta)=date(now()) and id_usuariorepartidor='" & UsuarioRepartidor & "' and id_usuariorepartidorsucursal='" & SucursalRepartidor & "' and horavuelta is null;")
            Else
                txtNumPedidos.Text = ""
                txtRepartidor.Text = ""
            End If

        Catch ex As Exception
            cnx.Desconectar()

            cnx.Log(ex.Message, Me.Name, "DatosRepartidor(" + id_venta + "," + id_suc + ")")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Loads one sale into the form in a fixed order. The item grid and the totals come from
    ''' ventas.BuscarVentaPendiente, the customer comes next, and the status and courier come last.
    ''' It returns True, or False after logging an exception.
    ''' </summary>
    Function datosVenta(ByVal id_venta As String, ByVal id_suc As String, Optional ByVal IDRemoto As String = "", Optional ByVal ID_VentaWeb As String = "")
        Try
            With ventas
                .CrearDataTableVenta()

                .BuscarVentaPendiente(id_venta, id_suc.Trim, gridDetalles, True, IDRemoto, ID_VentaWeb)

                txtFolio.Text = id_venta
                lbIdSucursal.Text = id_suc
                ' These values are copied from properties that BuscarVentaPendiente sets on the
                ' ventas object, so they must be read after that call.
                txtTotalVenta.Text = .totalVenta
                txtEfectivo.Text = .efectivo
                lbFechaEntrega.Text = .fechaVenta
                lbHoraStatus.Text = .fechaActualizacion
                If .todopagado = 1 Then checkTodoPagado.Checked = True Else checkTodoPagado.Checked = False
                If .pasoporel = 1 Then checkPasoPorEl.Checked = True Else checkPasoPorEl.Checked = False
                If .enviadoPorTelefono = 1 Then checkEnvioPorTelefono.Checked = True Else checkEnvioPorTelefono.Checked = False
                txtObservacion.Text = .observacionVenta

                .colorearGrid("Cantidad", gridDetalles)
                ' Clearing first matters because datosClientes skips null columns and would
                ' otherwise leave values from the previous sale.
                limpiarDatosCliente()
                If Trim(.id_cliente).Length > 0 Then datosClientes(.id_cliente, .id_clientesucursal, False, , , ID_VentaWeb) Else txtNombre.Text = .nombreCompleto
                ' The app-customer lookup gets the sale key so it can read the address from
                ' ventatmp. The 0 passed for the web id becomes "0" and is not used on that path.
                If Trim(.id_clienteremoto).Length > 0 Then datosClientes(.id_clienteremoto, .id_clientesucursal, True, id_venta, id_suc, 0) Else txtNombre.Text = .nombreCompleto
                ' DatosRepartidor runs last and overwrites txtFolio with the folio read back from
                ' ventatmp.
                DatosRepartidor(id_venta, id_suc.Trim)
                txtMotivoCancelacion.Text = MotivoCancela
            End With
            gridDetalles.Focus()
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "datosVenta(" + id_venta + ")") : Return False : End Try
        Return True
    End Function

    Sub FormArmadoPedidoDetalles_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form through the same path as the exit button.
        If e.KeyCode = Keys.Escape Then btnSalir_Click(sender, e)
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub FormDetallesVentas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        gridDetalles.Focus()
        colorearGrid()
        ' Preselects the branch the sale was last sent to. That lets actualizarVenta tell an
        ' unchanged destination, which only allows the phone-sent flag, from a real move.
        cmbSucursal.SelectedValue = CInt(suc)
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        ' The stored position is cleared so a later open of the map cannot reuse coordinates from
        ' this sale.
        txtPosicion.Clear()
        Me.Close()
    End Sub

    Private Sub TSActualiza_Click(sender As Object, e As EventArgs) Handles TSActualiza.Click
        ' Unlike cancellation, the update runs without the reason dialog.
        actualizarVenta()

    End Sub

    Private Sub TSCancelar_Click(sender As Object, e As EventArgs) Handles TSCancelar.Click
        Try
            ' Cancelling always goes through the reason dialog first, and cancelarVenta runs only
            ' if a reason is confirmed.
            MostrarMotivo(True)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSCancelar_Click")
        End Try
    End Sub

    Private Sub FormDetallesVentas_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dt As New DataTable

        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each active image replaces the previous one, so the last row returned becomes the logo.
        ' With no active rows, imglogo keeps whatever value it already had.
        For Each row In dt.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox1.BackgroundImage = imglogo
    End Sub

    Private Sub btnMapa_Click(sender As Object, e As EventArgs) Handles btnMapa.Click
        Dim mapa As New MapView
        ' Tracking is looked up by the confirmation folio, so a sale that is not yet confirmed
        ' cannot be mapped.
        If txtFolioConfirmacion.Text = "" Then
            ShowMessage.ShowMsg("Aún no se confirma la venta. Intentelo más tarde")
        Else
            Dim Pedidos As Object = WebService.ConsultaPedido(TipoConsulta.IDPedido, 0, txtFolioConfirmacion.Text.Trim, "")
            Try
                If Pedidos.Count = 0 Then
                    ShowMessage.ShowMsg("No hay información de rastreo vigente para esta venta", ShowMsgImage.Alert)
                    Exit Sub
                End If

                ' Each entry overwrites txtPosicion, so the last position returned is the one
                ' mapped. The text has the form "lat ,lng".
                For I As Integer = 0 To Pedidos.Count - 1
                    txtPosicion.Text = Pedidos(I)("lat").ToString & " ," & Pedidos(I)("lng").ToString
                Next

                If txtPosicion.Text.Trim = "" Then
                    ShowMessage.ShowMsg("No hay información de ""Posición Actual"" Cargada", ShowMsgImage.Alert)
                    Exit Sub
                End If
            Catch ex As Exception
                cnx.Log(ex.Message, Me.Name, "btnMapa_Click")
                ShowMessage.ShowMsg("No hay información de rastreo vigente para esta venta", ShowMsgImage.Alert)
                Exit Sub
            End Try

            ' Splitting "19.43 ,-99.13" on the comma gives "19.43 " and "-99.13", which are passed
            ' as latitude and longitude in that order.
            Dim splitGrid() As String = txtPosicion.Text.Split(",")
            mapa.GetLatLng(splitGrid(0), splitGrid(1))
            mapa.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Sets enviado_por_telefono on a sale that its branch has not yet received. It returns True
    ''' only when that update was issued. It returns False after the already-sent alert, the
    ''' already-received alert, or a logged error.
    ''' </summary>
    Private Function actualizarEnvioTelefono() As Boolean
        Try
            Dim estadoEnvioTelefono As String
            ' The current flag is read before the received check. Text that CInt cannot convert,
            ' such as an empty result, throws and goes to the Catch, which returns False.
            estadoEnvioTelefono = cnx.DevolverCAMPO(Me.Name, "SELECT enviado_por_telefono FROM ventatmp WHERE id_venta='" & SqlTexto(Trim(txtFolio.Text)) & "' and id_sucursal='" & SqlTexto(Trim(lbIdSucursal.Text)) & "';")
            ' A sale the branch has already received (recibido=1) can no longer be changed by
            ' phone.
            If cnx.devolverRegistro(Me.Name, "select id_venta from ventatmp where id_venta='" & SqlTexto(Trim(txtFolio.Text)) & "' and id_sucursal='" & SqlTexto(Trim(lbIdSucursal.Text)) & "' and recibido=1;") = False Then
                If CInt(estadoEnvioTelefono) = 1 Then
                    ShowMessage.ShowMsg("La venta ya se ha enviado por teléfono.", ShowMsgImage.Alert)
                    Return False
                End If

                ' Besides the flag, the acting branch and users and the update time are stamped on
                ' the sale, as in the other updates in this form.
                cnx.manipuladorDatos(" UPDATE ventatmp vt  SET vt.enviado_por_telefono=1, vt.actualizacion=now(), " & _
                                     " vt.ID_SUCURSALACTUALIZA='" & IDSucursal & "', " & _
                                     " vt.ID_USUARIO='" & IDUsuario & "', " & _
                                     " vt.ID_USUARIOSUCURSAL='" & IDUsuarioSucursal & "' " & _
                                     " WHERE vt.id_venta='" & SqlTexto(txtFolio.Text) & "' AND vt.id_sucursal='" & SqlTexto(lbIdSucursal.Text) & "' " & _
                                     " ;", False)
                Return True

            Else
                ShowMessage.ShowMsg("La venta ya se ha RECIBIDO, " & vbCrLf & "no puede ser actualizada. " & vbCrLf & "Lo sentimos.", ShowMsgImage.Critical)
                Return False
            End If
        Catch ex As Exception : cnx.Log(ex.Message, Me.Name, "actualizarEnvioTelefono()") : Return False : End Try

    End Function

#End Region

End Class
