Imports WindowsApplication1.ModuloVariablesGlobales
Public Class FormCuentasporPagar
    ''' <summary>
    ''' Connection helper. Every query and update on this form goes through it, and the exceptions
    ''' caught here are passed to its Log method with the form name and the method name.
    ''' </summary>
    Dim cnx As ClassConexion = New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' One shared ClassCompra instance. TotalCantidad uses its dSUBTOTAL as the running sum of
    ''' selected rows, and Pagar reuses the same object for the expense header and its detail lines.
    ''' A payment therefore overwrites the figure TotalCantidad left there.
    ''' </summary>
    Dim compra As New ClassCompra
    ''' <summary>
    ''' When True, the next txtProveedor TextChanged skips the provider search. The handler sets it
    ''' back to False after every change, so setting it suppresses exactly one change.
    ''' </summary>
    Public BusquedaArt As Boolean = False
    Private WithEvents mClassProveedor As BusquedaGrid
    Private Sub FormCuentasporPagar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtLogoSistema As New DataTable
        ' Only the last row returned is kept, so with several active images the last one wins.
        ' With none, imglogo keeps whatever value it already had.
        dtLogoSistema = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each drow In dtLogoSistema.Rows
            imglogo = funciones.Bytes_Imagen(drow(0))
        Next
        Me.PictureBox2.Image = imglogo

        ' The search helper is created here in Load, so it exists before Shown and the text and
        ' key handlers below call into it.
        mClassProveedor = New BusquedaGrid
        With mClassProveedor
            .Iniciar(txtProveedor, DataGridBusquedaProveedor)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 10
        End With

        ' The date comes from the database server's clock, not the local machine's.
        txtFechaPago.Text = cnx.DevolverCAMPO(Me.Name, "select NOW();")
        ' Which accounts appear in the combo depends on the user's profile; see
        ' LlenarComboCuentas.
        LlenarComboCuentas()
    End Sub

    ''' <summary>
    ''' Reloads the grid with every unpaid account (pagado = 0) and writes the sum of DEUDA into
    ''' txtTotalDeuda. It also resets the date controls, the selected total and the chosen account,
    ''' so any earlier selection is lost after each reload.
    ''' </summary>
    Public Sub CargarCuentasporPagar()
        Dim total As Decimal = 0
        LimpiarCheck()
        txtTotal.Text = ""
        Dim sentencia As String = ""
        ' Clearing the account makes the user pick one again before paying, because Pagar stops
        ' while SelectedValue is Nothing.
        ComboCuenta.SelectedIndex = -1
        ' With neither radio checked, no status filter is added, and both active and cancelled
        ' accounts are listed.
        If RadioActivos.Checked Then
            sentencia = " and c.status = 1 "
        ElseIf RadioCancelados.Checked Then
            sentencia = " and c.status = 0 "
        End If
        ' An empty label means all providers are listed. Otherwise the provider id in the label is
        ' appended as a numeric filter.
        If lblIDProveedor.Text.Length > 0 Then
            sentencia = sentencia & " and c.id_proveedor = " & lblIDProveedor.Text & " "
        End If

        ' The MySQL user variables @total and @abono hold the row's total and the sum of its
        ' active payments, so DEUDA is total minus payments truncated to 4 decimals. For example,
        ' a total of 1000 with payments of 250 and 150 gives anticipo 400 and DEUDA 600. Rows
        ' without a provider show their expense lines joined as "gasto - empresa"; other rows show
        ' razonsocial, or nombre when razonsocial is null. The factura column prefers the linked
        ' purchase's invoice.
        DataGridFacturas.DataSource = cnx.DataTable(" select c.id_cuentaporpagar,c.importe,c.iva,  " &
"@total := c.total as TOTAL,  " &
" @abono := ifnull((select sum(abono) from cuentaporpagarabono  where id_cuentaporpagar=c.id_cuentaporpagar and id_sucursal = c.id_sucursal and status=1 ),0) as anticipo, " &
" truncate((@total - @abono),4) as DEUDA," &
" if(c.id_proveedor is null, " &
"(select group_concat(g.gasto,"" - "",ge.empresa) as detalle from compragastodetalle cd inner join gasto g on (g.id_gasto=cd.id_gasto) inner join gastoempresa ge on (cd.id_gastoempresa=ge.id_gastoempresa) where cd.id_compragasto=c.id_compragasto and cd.id_compragastosucursal=c.id_compragastosucursal and cd.status=1) ,ifnull(razonsocial,p.nombre)) as proveedor,c.fechaalta,ifnull(co.factura,c.factura) as factura," &
" cg.factura as facturaacreedor,c.id_sucursal " &
" from cuentaporpagar c " &
" left join proveedor p on (c.id_proveedor =p.id_proveedor) " &
" left join compra co on (co.id_compra = c.id_compra and co.id_sucursal = c.id_sucursal) " &
" left join compragasto cg on (cg.id_compragasto = c.id_compragasto and cg.id_sucursal = c.id_sucursal) " &
" where pagado = 0  " & sentencia & " order by c.id_cuentaporpagar;")
        ' Sums the outstanding amounts of the listed rows. For example, rows with DEUDA 600 and
        ' 400 give 1000.
        For Each Fila As DataGridViewRow In DataGridFacturas.Rows
            total = total + Fila.Cells("DEUDA").Value
        Next
        ' The Decimal is assigned unformatted, unlike txtTotal, which TotalCantidad formats with
        ' separators.
        txtTotalDeuda.Text = total
    End Sub

    Private Sub LlenarComboCuentas()
        ' Profile 17 lists only active accounts with principal = 2. Every other profile lists
        ' active accounts with any other principal value.
        If IDPerfil = 17 Then
            cnx.LlenarCombo("select * from tesoreriacuenta where status=1 and principal = 2;",
                            ComboCuenta, "descripcion", "id_tesoreriacuenta")
        Else
            cnx.LlenarCombo("select * from tesoreriacuenta where status=1 and principal<>2;",
                            ComboCuenta, "descripcion", "id_tesoreriacuenta")
        End If
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reacts to ticks in the PAGADO column by colouring the row and recounting the selected total.
    ''' It fires on the click itself because CurrentCellDirtyStateChanged commits the checkbox edit
    ''' at once.
    ''' </summary>
    Private Sub DataGridFacturas_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridFacturas.CellValueChanged
        Try
            'Si el renglon es el de encabezados
            If e.RowIndex = -1 Then
                Exit Sub
            End If
            'Si la columna es la correcta.
            If DataGridFacturas.Columns(e.ColumnIndex).Name = "PAGADO" Then
                'Obtenemos el renglon
                Dim FilaActual As DataGridViewRow = DataGridFacturas.Rows(e.RowIndex)
                'Obtenemos la celda del CheckBox
                Dim CeldaCBX As DataGridViewCheckBoxCell = TryCast(FilaActual.Cells("PAGADO"), DataGridViewCheckBoxCell)
                'Si el valor de la celda es verdadero.
                If CBool(CeldaCBX.Value) = True Then
                    DataGridFacturas.CurrentRow.DefaultCellStyle.BackColor = Color.DarkCyan
                    ' TotalCantidad recounts every checked row, so both branches produce a full
                    ' total instead of adding or subtracting one amount.
                    TotalCantidad()
                Else
                    DataGridFacturas.CurrentRow.DefaultCellStyle.BackColor = Color.White
                    TotalCantidad()
                End If
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "DataGridFacturas_CellValueChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridFacturas_CellValueChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Zeroes compra.dSUBTOTAL, passes the TOTAL of each checked row to CalculaSumaContraRecibo,
    ''' and shows the result read back from dSUBTOTAL. For example, 1234.5 is shown as "1,234.50".
    ''' The figure sums TOTAL, while Pagar withdraws each row's DEUDA.
    ''' </summary>
    Private Sub TotalCantidad()
        Try
            With compra
                .dSUBTOTAL = 0
                For Each Fila As DataGridViewRow In DataGridFacturas.Rows
                    'Si el valor de la celda es verdadero.
                    If Convert.ToBoolean(CType(Fila.Cells("PAGADO"), DataGridViewCheckBoxCell).Value) = True Then
                        .CalculaSumaContraRecibo(Fila.Cells("TOTAL").Value)
                    End If
                Next
                txtTotal.Text = Format(.dSUBTOTAL, "##,##0.00")
            End With
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "TotalCantidad")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TotalCantidad")
        End Try
    End Sub

    ''' <summary>
    ''' Without this commit, a checkbox's new value would only reach CellValueChanged after the cell
    ''' lost focus. The total would then lag one click behind.
    ''' </summary>
    Private Sub DataGridFacturas_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridFacturas.CurrentCellDirtyStateChanged
        ' Para habilitar envío inmediato
        Try
            If DataGridFacturas.IsCurrentCellDirty() Then
                DataGridFacturas.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "DataGridFacturas_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridFacturas_CurrentCellDirtyStateChanged")
        End Try
    End Sub

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        Pagar()
    End Sub

    ''' <summary>
    ''' Fills FormMotivoSucesos with the event type whose clave equals this form's name and with the
    ''' list of motives, then shows it. Only when _Cancelar is True and Sucesos reads True
    ''' afterwards does Cancelar run. With _Cancelar False, nothing follows the dialog.
    ''' </summary>
    Private Sub MostrarMotivo(_Cancelar As Boolean)
        Try
            FormMotivoSucesos.llenadoCombos("Select id_tiposuceso as ID, descripcion From tipo_suceso Where clave = '" & Me.Name & "'",
                                            "Select id_motivo as ID, motivo as descripcion From sucesos_motivos ")
            If _Cancelar = True Then
                FormMotivoSucesos.Titulo = "Motivo de la cancelación de la Cuenta por Pagar"
            Else
                FormMotivoSucesos.Titulo = "Motivo de la modificación de la Cuenta por Pagar"
            End If
            ' ShowDialog blocks until the dialog closes, so Sucesos is read only after the user
            ' has finished with it.
            FormMotivoSucesos.ShowDialog()

            If Sucesos = True Then
                If _Cancelar = True Then
                    Cancelar()
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "MostrarMotivo")
            ShowMessage.ShowMsg("Error al cargar la información", ShowMsgImage.Alert)
        End Try
    End Sub

    ''' <summary>
    ''' Order of work: require an account, read its open balance, check the total against it,
    ''' confirm, build the date expressions, and refuse if a cut exists. For account 23 it also
    ''' creates an expense header. Then, for each checked row, it marks the row paid, stamps the
    ''' linked expense, inserts an outflow movement, adds an expense line, and lowers the balance.
    ''' Only MySqlException is caught here; other exceptions propagate to the caller.
    ''' </summary>
    Private Sub Pagar()
        Dim sFechaactualizacion As String = ""
        Dim sFechaini As String = ""
        Dim idTipoMovimiento As String = "", idPago As Integer = 0
        Dim dSaldo As Double
        Try


            If ComboCuenta.SelectedValue = Nothing Then
                ShowMessage.ShowMsg("Favor de seleccionar una cuenta")
                Exit Sub
            End If
            ' Balance of the account's open period, meaning the row with corte = 0 and status 1.
            dSaldo = cnx.DevolverCAMPO(Me.Name, "Select importe From tesoreriasaldo Where id_tesoreriacuenta = " & ComboCuenta.SelectedValue & " And corte = 0 And Status = 1")
            ' Column 0 is the checkbox column, the same one CheckTodas sets.
            funciones.validarDataGridCheck(DataGridFacturas, 0)

            ' For example, a selected total of 1,500.00 against a balance of 1,200 stops here, and
            ' nothing is written.
            If CDbl(txtTotal.Text) > dSaldo Then
                ShowMessage.ShowMsg("No tiene saldo suficiente en la cuenta " & ComboCuenta.Text & " para realizar el pago", ShowMsgImage.Alert)
                Exit Sub
            End If

            'Confirmar Guardados
            If funciones.MensajeRespuesta("Se guardaran como PAGADAS las Facturas con FECHA: '" & DateTimeFecha.Text & "'. ¿Estan correctos los datos?") = MsgBoxResult.Ok Then
                ' sFechaactualizacion is a SET fragment for cuentaporpagar. sFechaini is a bare
                ' value used for the cut check, the expense payment date and the movement
                ' FECHAALTA. When CheckFecha is off, both use now().
                If CheckFecha.Checked Then
                    sFechaactualizacion = " fechapago = '" & funciones.ConvertirFechaaMysql(DateTimeFecha.Text) & "'  "
                    sFechaini = "'" & funciones.ConvertirFechaaMysql(DateTimeFecha.Text) & "'"
                Else
                    sFechaactualizacion = " fechapago = now() "
                    sFechaini = " now() "
                End If
                If ComboCuenta.SelectedIndex > -1 Then
                Else
                    funciones.Mensaje("Favor de seleccionar la cuenta con la que pagará.", 1)
                    Exit Sub
                End If

                ' If no movement type has clave 'SAL', this is empty. Every row then skips the
                ' movement insert, while the other updates still run.
                idTipoMovimiento = cnx.DevolverCAMPO(Me.Name, "select id_tesoreriatipomovimiento from tesoreriatipomovimiento where clave = 'SAL';")
                ' Any cut for this account dated on or after the payment date blocks the payment.
                ' For example, a payment dated the 3rd is refused when a cut exists on the 5th.
                If cnx.devolverRegistro(Me.Name, "select * from tesoreriacorte tc inner join tesoreriasaldo ts on (tc.id_tesoreriacorte = ts.corte)" &
                     " where date(tc.fechaalta) >= date(" & sFechaini & ") and id_tesoreriacuenta = " & ComboCuenta.SelectedValue & "") = True Then

                    funciones.Mensaje("Ya existe corte en la fecha que quiere guardar el Pago. (Si realmente desea guardar con esta fecha CANCELE el CORTE y despues guarde el movimiento).", 1)
                    Exit Sub
                End If
                ' Only account id 23 gets an expense header. For any other account idPago stays 0,
                ' and the per-row expense lines are skipped. Each field is set to Nothing first,
                ' so values left in the shared compra object from earlier use are not carried into
                ' the header.
                If ComboCuenta.SelectedValue = 23 Then
                    With compra
                        .sFOLIO = Nothing
                        .sFACTURA = Nothing
                        .iID_GastoEmpresa = Nothing
                        .iID_SUCURSAL = Nothing
                        .dTotal = Nothing
                        .dSUBTOTAL = Nothing
                        .dDESCUENTO = Nothing
                        .dIVA = Nothing
                        .sOBSERVACIONES = Nothing
                        .iID_TIPOPAGOCOMPRA = Nothing
                        .daFECHACOMPRA = Nothing
                        ' The next folio is the folio of the row with the highest id, plus 1.
                        .sFOLIO = cnx.DevolverCAMPO(Me.Name, "Select folio + 1 from compragastosucursal order by id_compragastosucursal desc limit 1")
                        .sFACTURA = ""
                        .iID_SUCURSAL = IDSucursal
                        ' The header carries the whole selected total from txtTotal. The detail
                        ' lines below carry each row's DEUDA.
                        .dTotal = CDec(txtTotal.Text)
                        .dSUBTOTAL = 0
                        .dDESCUENTO = 0
                        .dIVA = 0
                        .sOBSERVACIONES = ""
                        .iID_TIPOPAGOCOMPRA = 2
                        ' The returned id becomes idPago, which each row uses to attach its detail
                        ' line.
                        idPago = .AltaCompraGastoSucursal(funciones.ConvertirFechaaMysql(DateTimeFecha.Value))
                    End With
                End If
                For Each Fila As DataGridViewRow In DataGridFacturas.Rows
                    'Si el valor de la celda es verdadero.
                    If Convert.ToBoolean(CType(Fila.Cells("PAGADO"), DataGridViewCheckBoxCell).Value) = True Then
                        ' Accounts are matched by id together with branch in the update below.
                        Dim iIDCuentaporpagar As Integer = Fila.Cells("ID_CUENTAPORPAGAR").Value
                        Dim iIDSucursal As Integer = Fila.Cells("ID_SUCURSAL").Value
                        'Actualizar
                        cnx.manipuladorDatos(" update cuentaporpagar set " &
                                         " pagado = 1, " &
                                         " id_usuariopaga = " & IDUsuario & ", " &
                                         " id_usuariopagasucursal = " & IDUsuarioSucursal & " , " &
                                         sFechaactualizacion &
                                         " where " &
                                         " id_cuentaporpagar = " & iIDCuentaporpagar & "  and id_sucursal='" & iIDSucursal & "';", False)
                        ' Stamps the payment date and user on the expense linked to the account.
                        ' Accounts without a linked expense match no row, so nothing changes for
                        ' them.
                        cnx.manipuladorDatos("update cuentaporpagar cxp inner join compragasto c on " &
                                             "(c.id_compragasto=cxp.id_compragasto and c.id_sucursal=cxp.id_compragastosucursal) " &
                                             "set c.fechapago=" & sFechaini & ",c.id_usuarioactualiza='" & IDUsuario &
                                             "',c.id_usuarioactualizasucursal='" & IDUsuarioSucursal &
                                             "' where cxp.ID_CUENTAPORPAGAR='" & iIDCuentaporpagar & "' and cxp.ID_SUCURSAL='" & iIDSucursal & "';", False)

                        'AGREGAR EL MOVIMIENTO DE SALIDA DE DINERO
                        If idTipoMovimiento.Length > 0 Then
                            ' Records the outflow at the row's DEUDA amount under the logged-in
                            ' branch IDSucursal, not the row's own branch.
                            cnx.manipuladorDatos(" insert into tesoreriamovimientocuenta set " &
                                                 " id_sucursal = " & IDSucursal & ", " &
                                                 " id_tesoreriatipomovimiento = " & idTipoMovimiento & ", " &
                                                 " ID_USUARIO = " & IDUsuario & ", " &
                                                 " ID_USUARIOSUCURSAL = " & IDUsuarioSucursal & ", " &
                                                 " ID_TESORERIACUENTAMOVIMIENTO = " & ComboCuenta.SelectedValue & ", " &
                                                 " IMPORTE = " & Fila.Cells("DEUDA").Value & ", " &
                                                 " ID_CUENTAPORPAGAR = " & iIDCuentaporpagar & ", " &
                                                 " FECHAALTA = " & sFechaini & ", " &
                                                 " OBSERVACION = 'CUENTA POR PAGAR', " &
                                                 " FECHAREAL = NOW(), " &
                                                 " STATUS = 1 " &
                                                 " ; ", False)
                        End If

                        With compra
                            If idPago <> 0 Then
                                ' The header is looked up again for every row, and a line is added
                                ' only if it exists. Otherwise an error is shown, and the row is
                                ' still marked paid and deducted.
                                If cnx.devolverRegistro(Me.Name, "select * from compragastosucursal where id_compragastosucursal = " & idPago & " and id_sucursal=" & IDSucursal & "  ") = True Then
                                    .iID_GastoEmpresa = 1
                                    .iID_GASTO = 294
                                    .dCANTIDADENTRADA = 1
                                    .iID_IVA = 0
                                    .dIVA = "0.00"
                                    .dDESCUENTO = "0.00"
                                    .iID_TIPODESCUENTO = 0
                                    ' For example, rows with DEUDA 600 and 400 add two lines, of
                                    ' 600 and 400, under the same header.
                                    .dIMPORTE = CDec(Fila.Cells("DEUDA").Value)
                                    .AltaCompraGastoSucursalDetalle(funciones.ConvertirFechaaMysql(DateTimeFecha.Value))
                                Else
                                    ShowMessage.ShowMsg("Hubo un error al dar de alta el gasto", ShowMsgImage.Critical, "GASTOS DE CORTE DIARIO")
                                End If
                            End If
                        End With

                        ' The balance drops once per row by that row's DEUDA, not once by the
                        ' selected total.
                        DisminuyeSaldo(ComboCuenta.SelectedValue, Fila.Cells("DEUDA").Value, "CUENTA POR PAGAR")
                    End If
                Next
                ' Reloading drops the paid rows (pagado = 1) from the list and clears the
                ' selection, the total, the account and the date.
                CargarCuentasporPagar()
            Else
                ShowMessage.ShowMsg("Seleccionar al menos 1 cuenta para pagar.", ShowMsgImage.Alert)
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Pagar")
        End Try

    End Sub

    ''' <summary>
    ''' The first reload still uses the old provider filter. Clearing txtProveedor then raises
    ''' TextChanged, which, while BusquedaArt is False and the text was not already empty, clears
    ''' the filter and reloads again with all providers. Unticking CheckTodas also sets every row's
    ''' checkbox to False.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        CargarCuentasporPagar()
        CheckTodas.Checked = False
        lblIDProveedor.Text = ""
        txtProveedor.Clear()
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        ' Cancelling always goes through the motive dialog, which calls Cancelar only when the
        ' user completes it.
        MostrarMotivo(True)
    End Sub

    ''' <summary>
    ''' Sets status 0 on each checked account, matching by id alone. It then records one event using
    ''' the criterion of the event type SucesosID, the chosen motive IDSucesosMotivo, and the
    ''' provider text and selected total, and finally reloads.
    ''' </summary>
    Private Sub Cancelar()
        If funciones.MensajeRespuesta("Esta a punto de CANCELAR las Cuentas por Pagar seleccionadas. ¿Esta seguro de continuar?") = MsgBoxResult.Ok Then
            For Each Fila As DataGridViewRow In DataGridFacturas.Rows
                'Si el valor de la celda es verdadero.
                If Convert.ToBoolean(CType(Fila.Cells("PAGADO"), DataGridViewCheckBoxCell).Value) = True Then
                    Dim iIDCuentaporpagar As Integer = Fila.Cells("ID_CUENTAPORPAGAR").Value
                    'Actualizar
                    cnx.manipuladorDatos(" update cuentaporpagar set " &
                                     " status = 0, " &
                                     " id_usuariocancela = " & IDUsuario & ", " &
                                     " id_usuariocancelasucursal = " & IDUsuarioSucursal & " , " &
                                     "fechacancela = now() " &
                                     " where " &
                                     " id_cuentaporpagar = " & iIDCuentaporpagar & " ;", False)
                End If
            Next
            Dim _IDcriteriobusqueda As Integer = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion from tipo_suceso where id_tiposuceso = " & SucesosID)
            cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "CANCELACION DE CUENTAS POR PAGAR", _IDcriteriobusqueda, IDSucesosMotivo, "CANCELACION DE PAGO FACTURAS A:" & txtProveedor.Text & " POR LA CANTIDAD DE: $" & txtTotal.Text, IDUsuario, IDUsuarioSucursal)
            CargarCuentasporPagar()
        End If
    End Sub


    Private Sub txtProveedor_TextChanged(sender As Object, e As EventArgs) Handles txtProveedor.TextChanged
        Try
            If BusquedaArt = False Then
                With mClassProveedor
                    If Trim(txtProveedor.Text).Length > 0 Then
                        ' Backslashes are doubled and single quotes doubled so the text stays
                        ' inside the LIKE literal. For example, O'Neil becomes O''Neil.
                        Dim sBusqueda As String = Replace(Replace(Trim(txtProveedor.Text), "\", "\\"), "'", "''")
                        'Limpiando el grid antes de utilizar.
                        .LlenarGrid(cnx.DataTable(" select id_proveedor as clave,razonsocial, nombre,homoclave from proveedor " &
                                                  " where status=1 and " &
                                                  " (razonsocial like '%" & sBusqueda & "%' or nombre like '%" & sBusqueda & "%') order by id_proveedor;"))
                        ' The list shows providers whose razonsocial or nombre contains the text,
                        ' active only and ordered by id.
                        .showList()
                    Else
                        ' Emptying the box removes the provider filter and lists all providers
                        ' again.
                        lblIDProveedor.Text = ""
                        CargarCuentasporPagar()
                    End If
                End With
            End If
            'Agregado 10/11/2017 1:35 AM 
            BusquedaArt = False
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    Private Sub txtProveedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProveedor.KeyDown
        Try
            With mClassProveedor
                ' Escape, Enter and F1 all just close the suggestion list.
                If e.KeyCode = Keys.Escape Then
                    .closeList()
                ElseIf e.KeyCode = Keys.Return Then
                    .closeList()
                ElseIf e.KeyCode = Keys.F1 Then
                    .closeList()
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "txtCodigo_KeyDown")
        End Try
    End Sub

    Private Sub RadioCancelados_CheckedChanged(sender As Object, e As EventArgs) Handles RadioCancelados.CheckedChanged
        ' Cancelled accounts can only be reactivated. The TSExcel button runs Activar, while pay
        ' and cancel are hidden.
        CargarCuentasporPagar()
        TSInsertar.Visible = False
        TSEliminar.Visible = False
        TSExcel.Visible = True
    End Sub

    Private Sub RadioActivos_CheckedChanged(sender As Object, e As EventArgs) Handles RadioActivos.CheckedChanged
        ' Active accounts can be paid or cancelled; reactivation is hidden.
        CargarCuentasporPagar()
        TSInsertar.Visible = True
        TSEliminar.Visible = True
        TSExcel.Visible = False
    End Sub

    Private Sub FormCuentasporPagar_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Permissions are applied before anything loads. Checking RadioActivos raises its handler,
        ' which already reloads the grid once before the explicit reload below.
        perfil.PermisosVentana(Me)
        RadioActivos.Checked = True
        LimpiarCheck()
        lblIDProveedor.Text = ""
        txtProveedor.Text = ""
        CargarCuentasporPagar()
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        Activar()
    End Sub

    ''' <summary>
    ''' Sets status 1 and the update stamp on every checked account, matching by id alone, then
    ''' reloads the list.
    ''' </summary>
    Private Sub Activar()
        Try
            If funciones.MensajeRespuesta("¿Desea ACTIVAR las cuentas por pagar seleccionadas?") = MsgBoxResult.Ok Then
                For Each Fila As DataGridViewRow In DataGridFacturas.Rows
                    'Si el valor de la celda es verdadero.
                    If Convert.ToBoolean(CType(Fila.Cells("PAGADO"), DataGridViewCheckBoxCell).Value) = True Then
                        Dim iIDCuentaporpagar As Integer = Fila.Cells("ID_CUENTAPORPAGAR").Value
                        'Actualizar
                        cnx.manipuladorDatos(" update cuentaporpagar set " &
                                         " status = 1, " &
                                         " actualizacion = now(), " &
                                         "id_usuarioactualiza = " & IDUsuario & "  where " &
                                         " id_cuentaporpagar = " & iIDCuentaporpagar & " ;", False)
                    End If
                Next
                CargarCuentasporPagar()
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Activar")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Activar")
        End Try
    End Sub
    Private Sub DataGridBusquedaProveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaProveedor.KeyPress
        Try
            ' Letters, digits, spaces and Backspace typed while focus is in the suggestion grid
            ' are forwarded to txtProveedor, so the search keeps refining. For example, "ab"
            ' followed by Backspace becomes "a" and searches again.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) = True Then
                txtProveedor.Text = txtProveedor.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then 'BORRAMOS
                If txtProveedor.Text.Length > 0 Then
                    txtProveedor.Text = Mid$(txtProveedor.Text, 1, Len(txtProveedor.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then 'ESPACIOS EN BLANCO
                txtProveedor.Text = txtProveedor.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridBusquedaProveedor_KeyPress")
        End Try
    End Sub

    Private Sub CheckTodas_CheckedChanged(sender As Object, e As EventArgs) Handles CheckTodas.CheckedChanged
        Dim bExam As Boolean = False
        If CheckTodas.Checked Then
            bExam = True
        End If
        For Each Fila As DataGridViewRow In DataGridFacturas.Rows
            ' Each value set raises CellValueChanged, so the total is recounted once per row.
            Fila.Cells(0).Value = bExam
        Next
    End Sub

    Private Sub CheckFecha_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFecha.CheckedChanged
        If CheckFecha.Checked = True Then
            DateTimeFecha.Enabled = True
        Else
            ' LimpiarCheck sets CheckFecha.Checked to False again. It is already False on this
            ' path, so the handler is not re-entered.
            LimpiarCheck()
        End If
    End Sub
    Private Sub LimpiarCheck()
        CheckFecha.Checked = False
        DateTimeFecha.Enabled = False
        ' The picker is reset to the server's current date, not the local one.
        DateTimeFecha.Value = CDate(cnx.DevolverCAMPO(Me.Name, "select date(now())"))
    End Sub

    'PARA DISMINUIR DEL SALDO DE ACUERDO A CADA PAGO O TRASLADO SALIENTE
    Private Sub DisminuyeSaldo(ByVal id_cuenta, ByVal importe, ByVal observacion)
        ' Subtracts from the account's open-period row (corte = 0) and resets diferencia, status,
        ' branch and user. The amount is written with the invariant culture, so the decimal
        ' separator is always a dot. For example, 1234,5 on a comma-locale machine becomes 1234.5
        ' in the SQL.
        cnx.manipuladorDatos(" Update tesoreriasaldo set " _
                                       & " id_sucursal = " & IDSucursal & ", " _
                                       & " importe = importe - " & Convert.ToDecimal(importe).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " _
                                       & " diferencia = 0, " _
                                       & " status =1, " _
                                       & " actualizacion = NOW(), " _
                                       & " id_usuario = " & IDUsuario & ", " _
                                       & " id_usuariosucursal = " & IDUsuarioSucursal & ", " _
                                       & " observacion = '" & observacion & "'" _
                                       & " Where corte = 0 and id_tesoreriacuenta = " & id_cuenta & ";", False)
    End Sub

End Class
