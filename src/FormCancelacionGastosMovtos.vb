' Lets a user pick a date and a movement kind, list that day's active branch expense details or
' shortage collections in a checkbox grid, and cancel the checked rows by setting their status to
' 0. The type combo (0 expenses, 1 shortages) decides which loader fills the grid. The delete
' button opens the reason panel and records in CancelarModificar which cancel routine the accept
' button will run. Each cancel routine asks for confirmation, updates the checked rows, records
' one event with the chosen reason, and reloads the grid.
Imports MySql.Data.MySqlClient


Public Class FormCancelacionGastosMovtos
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim CuentaTable As New DataTable("cuenta")
    Dim SaldosTable As New DataTable("cuenta")
    ''' <summary>
    ''' True when the reason panel was opened for expenses, False for shortages. btnAceptar uses it
    ''' to choose Cancelar or CancelarFaltantes, so MostrarMotivo must have set it before Accept is
    ''' pressed.
    ''' </summary>
    Dim CancelarModificar As Boolean


    Private Sub FormCancelacionMovimientoCuenta_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        limpiar()
        ' The combo values come back as the strings '0' and '1'. Handlers compare SelectedValue
        ' with 0, so '0' means expenses and any other value means shortages.
        cnx.LlenarCombo("select '0' as id, 'GASTO DE SUCURSAL' as Movimiento UNION SELECT '1' as id, 'COBRO DE FALTANTE' as Movimiento", cmbTipo, "Movimiento", "id")
        ' The grid starts with expenses for the date currently in the picker.
        BuscarGastos()
    End Sub

    Private Sub limpiar()
        DataGridCancelacion.Rows.Clear()
        PanelCancelar.Visible = False
    End Sub

    Private Sub BuscarGastos()
        Dim sql, s, campo As String
        sql = ""
        s = ""
        campo = ""
        DataGridCancelacion.Rows.Clear()
        Try
            Dim dr As MySql.Data.MySqlClient.MySqlDataReader

            ' Lists detail rows only when both the header and the detail have status 1 and the
            ' header's registration date equals the picker date. The inner join on gasto drops
            ' details that have no matching expense, although neither that join nor the iva join
            ' adds a selected column.
            dr = cnx.consulta("select cgsd.id_compragastosucursaldetalle, folio, cgs.fechaalta, tp.tipo, cgs.fechapago, cgsd.importe, 'GASTO DE CORTE' as Movimiento, cgs.observaciones from compragastosucursal cgs " & _
                                      "inner Join compragastosucursaldetalle cgsd ON cgs.id_compragastosucursal = cgsd.id_compragastosucursal and cgs.id_sucursal = cgsd.id_sucursal " & _
                                      "inner Join tipopagocompra tp ON cgs.ID_TIPOPAGOCOMPRA = tp.ID_TIPOPAGOCOMPRA inner Join gasto g ON cgsd.id_gasto = g.id_gasto Left Join iva ON cgsd.id_iva = iva.id_iva " & _
                                      "where cgs.status = 1  and cgsd.status = 1 and cgs.fechaalta = '" & funciones.ConvertirFechaaMysql(CStr(dtpFecha.Value)) & "';")
            If dr.HasRows Then
                While dr.Read
                    ' Cell order is an unchecked flag, detail id, folio, registration date,
                    ' payment type, payment date, amount, fixed movement label and observations.
                    ' The cancel routines read the id back from the cell named
                    ' id_compragastosucursal and match it to the detail id.
                    DataGridCancelacion.Rows.Add(0, dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7))
                End While
            End If

            dr.Close()
            cnx.Desconectar()
            With DataGridCancelacion
                If (.RowCount > 0) Then
                    ' Banding colours are applied only when rows exist. A checked row's own style
                    ' overrides them.
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With
            PanelCancelar.Visible = False
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Buscar")
            ShowMessage.ShowMsg("Error al cargar la información", ShowMsgImage.Alert)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Buscar")
            ShowMessage.ShowMsg("Error al cargar la información", ShowMsgImage.Alert)
        End Try
    End Sub

    Private Sub BuscarCobroFaltantes()
        Dim sql, s, campo As String
        sql = ""
        s = ""
        campo = ""
        DataGridCancelacion.Rows.Clear()
        Try
            Dim dr As MySql.Data.MySqlClient.MySqlDataReader

            ' Lists active payments on active shortages whose collection day equals the picker
            ' date, leaving out records flagged as surplus. The payment id fills both the id and
            ' folio cells, and the user's full name takes the payment-type position. The
            ' observation falls back to the shortage's collection note when the payment has none.
            dr = cnx.consulta("select fdp.id_faltantedetalle, fdp.id_faltantedetalle as folio, fdp.fechaalta, concat(u.nombre,' ',u.apellido) as Usuario, " &
                   "fdp.fechacobro, fdp.cantidad as cantidad, 'COBRO DE FALTANTE' as Movimiento, ifnull(fdp.OBSERVACION, f.OBSERVACIONCOBRO) as DETALLE " &
                   "from faltante f inner join usuario u on f.id_usuario = u.id_usuario and f.id_usuariosucursal = u.id_sucursal " &
                   "inner Join faltantedetallepago fdp ON (fdp.id_faltante = f.id_faltante and fdp.id_faltantesucursal = f.id_sucursal) " &
                   "inner Join tipopagofaltante tp ON fdp.id_tipopagofaltante = tp.id_tipopagofaltante " &
                   "where f.status = 1 And fdp.status = 1 and date(fdp.fechacobro) = '" & funciones.ConvertirFechaaMysql(CStr(dtpFecha.Value)) & "' and f.sobrante = 0;")
            If dr.HasRows Then
                While dr.Read
                    DataGridCancelacion.Rows.Add(0, dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7))
                End While
            End If

            dr.Close()
            cnx.Desconectar()
            With DataGridCancelacion
                If (.RowCount > 0) Then
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With

        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Unlike BuscarGastos, failures here are only logged, so the user sees an empty grid
            ' and no message.
            cnx.Log(ex.Message, Me.Name, "Buscar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Buscar")
        End Try
    End Sub

    Private Sub MostrarMotivo(ByVal Gasto As Boolean)
        Try
            ' Remembered for btnAceptar, which runs the matching cancel routine once a reason is
            ' chosen.
            CancelarModificar = Gasto
            'Centrar contenedor
            funciones.Centrar(PanelCancelar)

            'Cargar Combos 
            If Gasto Then
                ' The type combo must be filled before the motive query, because that query reads
                ' its SelectedValue. Both branches load event type 2 and its motives and differ
                ' only in the label text.
                cnx.LlenarCombo("Select id_tiposuceso, descripcion From tipo_suceso Where id_tiposuceso = 2", ComboTipoSuceso, "descripcion", "id_tiposuceso")
                cnx.LlenarCombo("Select id_motivo, motivo From sucesos_motivos Where id_tiposuceso = " & ComboTipoSuceso.SelectedValue, comboMotivo, "motivo", "id_motivo")
                Label19.Text = "Motivo de la cancelación del Gasto"
            Else
                cnx.LlenarCombo("Select id_tiposuceso, descripcion From tipo_suceso Where id_tiposuceso = 2", ComboTipoSuceso, "descripcion", "id_tiposuceso")
                cnx.LlenarCombo("Select id_motivo, motivo From sucesos_motivos Where id_tiposuceso = " & ComboTipoSuceso.SelectedValue, comboMotivo, "motivo", "id_motivo")
                Label19.Text = "Motivo de la cancelación del faltante"
            End If
            'Mostrar el Panel 
            PanelCancelar.Visible = True
            comboMotivo.Focus()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarMotivo")
            ShowMessage.ShowMsg("Error al cargar la información", ShowMsgImage.Alert)
        End Try

    End Sub


    Private Sub Cancelar()
        ' Only an Ok answer cancels anything, but afterwards the grid is cleared and expenses are
        ' reloaded in every case, which drops any checks.
        If funciones.MensajeRespuesta("¿Desea CANCELAR los movimientos?") = MsgBoxResult.Ok Then
            Try
                Dim folio As Integer
                Dim checkCell As DataGridViewCheckBoxCell
                For Each fila In DataGridCancelacion.Rows
                    checkCell = TryCast(fila.Cells("Seleccion"), DataGridViewCheckBoxCell)
                    If Convert.ToBoolean(checkCell.Value) = True Then
                        folio = fila.Cells("id_compragastosucursal").Value
                        ' Each checked row gets its own UPDATE and nothing here groups them. An
                        ' exception partway stops the loop after the earlier rows have already
                        ' been sent.
                        cnx.manipuladorDatos("update compragastosucursaldetalle set  status = 0, actualizacion = now()  where  id_compragastosucursaldetalle = " & folio & " ;", False)
                    End If
                Next

                'Creacion y Guardado del Suceso
                Dim criterio As Integer
                ' One event is recorded per confirmation, even when no row was checked. Its
                ' acceptance criterion is looked up from the selected event type.
                criterio = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion from tipo_suceso where id_tiposuceso = " & ComboTipoSuceso.SelectedValue)
                cnx.GuardarSuceso(ModuloVariablesGlobales.IDSucursal, "ADMINISTRATIVO", Me.Name, "Cancelación de Gastos", criterio, comboMotivo.SelectedValue, "", ModuloVariablesGlobales.IDUsuario, ModuloVariablesGlobales.IDUsuarioSucursal)

            Catch ex As Exception
                ShowMessage.ShowMsg(ex.Message)
            End Try
        End If
        limpiar()
        BuscarGastos()
    End Sub
    
    Private Sub CancelarFaltantes()
        ' A non-Ok answer leaves the grid and the reason panel as they are. The reload happens
        ' only after the updates and the event record succeed.
        If funciones.MensajeRespuesta("¿Desea CANCELAR los movimientos seleccionados?") = MsgBoxResult.Ok Then
            Try
                Dim folio As Integer
                Dim checkCell As DataGridViewCheckBoxCell
                For Each fila In DataGridCancelacion.Rows
                    checkCell = TryCast(fila.Cells("Seleccion"), DataGridViewCheckBoxCell)
                    If Convert.ToBoolean(checkCell.Value) = True Then
                        folio = fila.Cells("id_compragastosucursal").Value
                        ' Besides the status and timestamp, the payment stores which user and
                        ' which user branch cancelled it.
                        cnx.manipuladorDatos("update faltantedetallepago set  status = 0, id_usuarioactualiza = " & CStr(ModuloVariablesGlobales.IDUsuario) & ",  id_usuarioactualizasucursal =" & CStr(ModuloVariablesGlobales.IDUsuarioSucursal) & ",  actualizacion = now()  where  id_faltantedetalle = " & folio & " ;", False)
                    End If
                Next
                'Creacion y Guardado del Suceso
                Dim criterio As Integer
                criterio = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion from tipo_suceso where id_tiposuceso = " & ComboTipoSuceso.SelectedValue)
                cnx.GuardarSuceso(ModuloVariablesGlobales.IDSucursal, "ADMINISTRATIVO", Me.Name, "Cancelación de Faltantes", criterio, comboMotivo.SelectedValue, "", ModuloVariablesGlobales.IDUsuario, ModuloVariablesGlobales.IDUsuarioSucursal)
                limpiar()
                BuscarCobroFaltantes()
            Catch ex As Exception
                cnx.Log(ex.Message, Me.Name, "CancelarFaltantes")
                ShowMessage.ShowMsg("Surgio un error al cancelat el Faltante", ShowMsgImage.Critical)
            End Try
        End If
    End Sub

    Private Sub DataGridCancelacion_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridCancelacion.CurrentCellDirtyStateChanged
      
        ' A checkbox click stays pending until the cell is left. Committing it at once makes
        ' CellValueChanged fire on the click, so the row colour changes immediately.
        If DataGridCancelacion.IsCurrentCellDirty = True Then
            DataGridCancelacion.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If


    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub DataGridCancelacion_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridCancelacion.CellValueChanged
        ' Index -1 is the header row, which has no checkbox to read.
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        Dim fila As DataGridViewRow
        Dim checkCell As DataGridViewCheckBoxCell
        If DataGridCancelacion.Columns(e.ColumnIndex).Name = "Seleccion" Then
            fila = Me.DataGridCancelacion.Rows(e.RowIndex)
            checkCell = TryCast(fila.Cells("Seleccion"), DataGridViewCheckBoxCell)
            If CBool(checkCell.Value) Then
                ' The colour goes on the current row, which is the clicked one after a checkbox
                ' click. Unchecking paints the row white rather than restoring the banding
                ' colours.
                DataGridCancelacion.CurrentRow.DefaultCellStyle.BackColor = Color.DarkCyan
            Else
                DataGridCancelacion.CurrentRow.DefaultCellStyle.BackColor = Color.White
            End If
        End If
    End Sub

    Private Sub TSEliminar_Click(sender As System.Object, e As System.EventArgs) Handles TSEliminar.Click
        
        ' Type 0 opens the panel for expenses, and any other value opens it for shortages.
        If cmbTipo.SelectedValue = 0 Then
            MostrarMotivo(True)
        Else
            MostrarMotivo(False)
        End If
    End Sub

    
    Private Sub FormCancelacionMovimientoCuenta_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim data As New DataTable
        data = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' When several active images exist, the last row read supplies the logo.
        For Each row In data.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        Me.PictureBox2.Image = imglogo

    End Sub

    Private Sub cmbTipo_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles cmbTipo.SelectionChangeCommitted
        ' Switching the kind clears the grid and reloads it with the matching query for the
        ' current picker date.
        If cmbTipo.SelectedValue = 0 Then
            limpiar()
            BuscarGastos()
        Else
            limpiar()
            BuscarCobroFaltantes()
        End If
    End Sub

    Private Sub bnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles bnBuscar.Click
        ' Searching reruns the loader for the selected kind, so a changed date takes effect only
        ' here or on a kind change.
        If cmbTipo.SelectedValue = 0 Then
            limpiar()
            BuscarGastos()
        Else
            limpiar()
            BuscarCobroFaltantes()
        End If
    End Sub

    Private Sub btnAceptar_Click(sender As System.Object, e As System.EventArgs) Handles btnAceptar.Click
        ' The flag reflects the last panel opened, not the current combo, so changing the kind
        ' after opening the panel still runs the earlier routine.
        If CancelarModificar Then
            Cancelar()
        Else
            CancelarFaltantes()
        End If
    End Sub
End Class
