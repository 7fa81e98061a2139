Imports MySql.Data.MySqlClient
Public Class FormAbonoFaltantes
#Region "declaraciones"
    ''' <summary>
    ''' Shared connection helper: every query, the transaction in Guardar and the error log go
    ''' through this one instance.
    ''' </summary>
    Dim cnx As New ClassConexion()
    Dim funciones As New ClassFunciones()
    ''' <summary>
    ''' Drives the user search popup over DataGridBusquedaUsuario; it is created in the Load
    ''' handler, so it is Nothing until the form loads.
    ''' </summary>
    Dim WithEvents mClassUsuario As BusquedaGrid
    ''' <summary>
    ''' When True, the next change to txtUsuario skips the name search; txtUsuario_TextChanged sets
    ''' it back to False after every change, so it suppresses only one search.
    ''' </summary>
    Public BusquedaUsuario As Boolean = False
    ''' <summary>
    ''' Rebound in EditingControlShowing to whatever text editor the grid is showing; a combo editor
    ''' casts to Nothing, which leaves no KeyPress handler attached.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Records which search last filled the grid: 0 after BuscarUsuario, 1 after BuscarPorSucursal;
    ''' Guardar uses it to reload the grid the same way after saving.
    ''' </summary>
    Dim busqueda As Integer
    ''' <summary>
    ''' Evaluated once, when the form object is built and before Load runs; it holds the id of the
    ''' active tesoreriacuenta row whose principal is 2, and Guardar adds every saved payment to
    ''' that account's open saldo.
    ''' </summary>
    Dim IDCuentaCorte = cnx.DevolverCAMPO(Me.Name, "Select id_tesoreriacuenta From tesoreriacuenta Where principal = 2 and status = 1")
#End Region
    Private Sub TSSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The search helper is bound to txtUsuario and its results grid here; the results grid's first
    ''' two columns are hidden later, after each fill, in txtUsuario_TextChanged.
    ''' </summary>
    Private Sub FormAbonoFaltantes_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Busqueda Personalizada de usuarios'
        mClassUsuario = New BusquedaGrid
        With mClassUsuario
            .Iniciar(txtUsuario, DataGridBusquedaUsuario)
            .AltoLista = 400
            .ColumnaDefault = 2
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 52
        End With
    End Sub
    ''' <summary>
    ''' Returns the form to its start state: no shortages listed, no user chosen, totals at zero,
    ''' and search by name rather than by branch. Setting txtUsuario to empty also fires
    ''' txtUsuario_TextChanged, which clears the grid once more. SelectedValue 0 picks the
    ''' 'SELECCIONE SUCURSAL' row that the Shown handler unions into the combo.
    ''' </summary>
    Private Sub Limpiar()
        DataGridAbonos.Rows.Clear()
        lblIDUsuario.Text = ""
        lbIDUsuarioSuc.Text = ""
        txtUsuario.Text = ""
        txtAbono.Text = ""
        txtTotalDeuda.Text = "0"
        txtResto.Text = "0"
        ' The default observation carries the chosen date; DateTimeFecha_ValueChanged rewrites it
        ' whenever that date changes.
        txtObservacion.Text = "FALTANTE COBRADO EL DIA " & DateTimeFecha.Value
        txtUsuario.Focus()
        txtUsuario.Enabled = True
        checkSucursal.Checked = False
        cmbFiltroSucursal.Enabled = False
        cmbFiltroSucursal.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Spreads one amount typed in txtAbono across the listed shortages, top row first, filling
    ''' each unpaid row up to its DEUDA before moving on. A row filled to its DEUDA gets PAGADO = 1,
    ''' and later rows only see what remains. The amount is refused when it exceeds txtResto, the
    ''' still unpaid part of the whole list as computed by MostrarTotales. Text that doesn't convert
    ''' to Decimal throws and is only logged.
    ''' </summary>
    Private Sub AplicarAbono()
        Dim abono As Decimal = 0, resto As Decimal = 0, sobranteAux As Decimal = 0
        Try
            ' Both assignments sit inside the single-line If, so with an empty box abono and resto
            ' stay 0 and the loop below changes no row.
            If txtAbono.Text.Length > 0 Then abono = txtAbono.Text : resto = abono
            If txtTotalDeuda.Text.Length = 0 Then txtTotalDeuda.Text = 0
            If txtResto.Text.Length = 0 Then txtResto.Text = 0
            ' txtResto is text, and the comparison converts it to a number. Example: totals of 150
            ' with 50 already paid or applied leave txtResto at 100, so 120 is refused and 100 is
            ' accepted.
            If abono <= txtResto.Text Then
                ' row is declared As Object, so the cell reads and the arithmetic below are late
                ' bound; APLICAR holds text such as "0" and is converted to a number when it is
                ' added to.
                For Each row As Object In DataGridAbonos.Rows
                    If resto > 0 Then
                        'la deuda vs el resto
                        If row.Cells("PAGADO").Value = 0 Then
                            If resto <= row.Cells("DEUDA").Value - row.Cells("APLICAR").Value Then 'si el resto es mangor a lo que falta por pagar'
                                row.Cells("APLICAR").Value = row.Cells("APLICAR").Value + resto
                                resto = resto - row.Cells("APLICAR").Value
                                If row.cells("APLICAR").Value = row.cells("DEUDA").value Then
                                    row.cells("PAGADO").Value = 1
                                Else
                                    row.Cells("PAGADO").Value = 0
                                End If
                            Else
                                ' The amount covers at least this row's remaining debt, so the row
                                ' is filled exactly to DEUDA and marked paid. Example: resto 80,
                                ' DEUDA 50, APLICAR 0 gives sobranteAux 50, APLICAR 50, and resto
                                ' 30 carried to the next row.
                                sobranteAux = row.Cells("DEUDA").Value - row.Cells("APLICAR").Value
                                row.Cells("APLICAR").Value = row.Cells("APLICAR").Value + sobranteAux
                                resto = resto - sobranteAux
                                row.Cells("PAGADO").Value = 1
                            End If
                        End If
                    Else
                        ' Nothing is left to spread, so later rows keep their values.
                        Exit For
                    End If
                Next
            Else
                ShowMessage.ShowMsg("El abono no puede ser mayor a la deuda, favor de verificar", ShowMsgImage.Alert, "ABONOS A FALTANTES")
                txtAbono.Focus()
            End If
            ' Totals are recomputed and the box cleared even when the amount was refused.
            MostrarTotales()
            txtAbono.Text = ""
            txtAbono.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AplicarAbono")
        End Try
    End Sub
    Private Sub btnAplicar_Click(sender As Object, e As EventArgs) Handles btnAplicar.Click
        AplicarAbono()
    End Sub
    ''' <summary>
    ''' Checking the box only enables the date picker; unchecking runs LimpiarCheck, which puts the
    ''' picker back to fechaHora.
    ''' </summary>
    Private Sub CheckFecha_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFecha.CheckedChanged
        If CheckFecha.Checked = True Then
            DateTimeFecha.Enabled = True
        Else
            LimpiarCheck()
        End If
    End Sub
    ''' <summary>
    ''' When CheckFecha was checked, setting it False fires CheckFecha_CheckedChanged, which calls
    ''' this method once more; the inner call finds the box already False, so it goes no deeper.
    ''' Changing DateTimeFecha.Value fires DateTimeFecha_ValueChanged, which rewrites
    ''' txtObservacion. cmbTipoPago is reloaded with the active payment types on every call.
    ''' </summary>
    Private Sub LimpiarCheck()
        CheckFecha.Checked = False
        DateTimeFecha.Enabled = False
        DateTimeFecha.Value = fechaHora
        cnx.LlenarCombo("select id_tipopagofaltante,tipo from tipopagofaltante where status=1", cmbTipoPago, "tipo", "id_tipopagofaltante")
    End Sub
    ''' <summary>
    ''' The branch combo is filled before Limpiar so that Limpiar's SelectedValue = 0 can find the
    ''' placeholder row; ComboGrid then binds the grid's TIPO column.
    ''' </summary>
    Private Sub FormAbonoFaltantes_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' A row with id 0 and 'SELECCIONE SUCURSAL' heads the list; BuscarPorSucursal treats any
        ' value not above 0 as no branch chosen.
        cnx.LlenarCombo("select 0 as id_sucursal, 'SELECCIONE SUCURSAL' as nombre union select id_sucursal,nombre from sucursal where venta=1 and status=1;", cmbFiltroSucursal, "nombre", "id_sucursal")
        Call Limpiar()
        Call LimpiarCheck()
        ComboGrid()
    End Sub
    ''' <summary>
    ''' Binds the TIPO grid column to the active payment types, shown by name with
    ''' id_tipopagofaltante as the value. Guardar checks and stores that id for each row, and
    ''' DataGridAbonos_CellEndEdit maps a leftover name back to its id through this same DataTable.
    ''' </summary>
    Private Sub ComboGrid()
        TIPO.DisplayMember = "tipo"
        TIPO.ValueMember = "id_tipopagofaltante"
        TIPO.DataSource = cnx.DataTable("/*Select 0 as id_tipopagofaltante, 'SELECCIONA TIPO DE PAGO' as tipo union */select id_tipopagofaltante,tipo from tipopagofaltante where status=1;")
    End Sub
    ''' <summary>
    ''' Each key goes through three ClassFunciones filters in turn; which keys they let through is
    ''' decided there.
    ''' </summary>
    Private Sub txtAbono_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAbono.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtAbono.Text, e)
    End Sub
    ''' <summary>
    ''' Any edit to the name clears the chosen user's ids, so BuscarUsuario finds nothing to load
    ''' until a user is picked again. A non-blank name lists, one row per user, active users who
    ''' have at least one active shortage that is neither collected nor marked sobrante. Backslashes
    ''' and single quotes in the name are doubled so the text stays inside its quoted LIKE pattern.
    ''' </summary>
    Private Sub txtUsuario_TextChanged(sender As Object, e As EventArgs) Handles txtUsuario.TextChanged
        lblIDUsuario.Text = ""
        lbIDUsuarioSuc.Text = ""
        If BusquedaUsuario = False Then
            With Me.mClassUsuario
                If Trim(txtUsuario.Text).Length > 0 Then ' Si la longitud es mayor a 0
                    .LlenarGrid(cnx.DataTable(" SELECT f.id_usuario as clave, id_usuariosucursal, nombre, apellido FROM faltante f " &
                                              " inner join usuario u on (f.id_usuario = u.id_usuario) " &
                                              " where cobrado <> 1 and sobrante <> 1 and f.status=1 and u.status = 1 and nombre like '%" & Trim(txtUsuario.Text).Replace("\", "\\").Replace("'", "''") & "%' group by f.id_usuario"))
                    ' The first two result columns are the user's ids (clave and
                    ' id_usuariosucursal); hiding them leaves the name and surname visible.
                    .m_DataGridView.Columns(0).Visible = False
                    .m_DataGridView.Columns(1).Visible = False
                    .showList()
                Else
                    ' A blank name empties the shortage grid.
                    DataGridAbonos.Rows.Clear()
                End If
            End With
        End If
        ' Reset after every change, so a True value set before a change suppresses only that one
        ' search.
        BusquedaUsuario = False
    End Sub
    ''' <summary>
    ''' Reloads the grid with every uncollected, active, non-sobrante shortage of the user whose ids
    ''' sit in lblIDUsuario and lbIDUsuarioSuc, then refreshes the totals. With no user id it only
    ''' clears the grid and zeros the totals.
    ''' </summary>
    Public Sub BuscarUsuario()
        Dim dr As MySqlDataReader
        Try
            DataGridAbonos.Rows.Clear()
            If Trim(lblIDUsuario.Text).Length > 0 Then
                ' MySQL user variables carry each row's TOTAL into DEUDA: @total is the shortage
                ' amount and @abono is the sum of its active payments, both truncated to two
                ' decimals. Example: cantidad 150.459 with payments of 50 gives TOTAL 150.45,
                ' abonos 50 and DEUDA 100.45.
                dr = cnx.consulta("select f.id_faltante,f.id_sucursal,concat(u.nombre,' ',ifnull(u.apellido,'')) as usuario, f.fechafaltante as fecha, @total := ifnull(truncate(f.cantidad,2),0) as TOTAL, @abono := ifnull((select truncate(sum(cantidad),2) from faltantedetallepago where id_faltante=f.id_faltante and id_faltantesucursal = f.id_sucursal and status=1),0) as abonos, ifnull(truncate((@total - @abono),2),0) as DEUDA, s.nombre as sucursal, f.id_sucursalfaltante from faltante f inner join usuario u on (u.id_usuario=f.id_usuario and u.id_sucursal=f.id_usuariosucursal) inner join sucursal s on (s.id_sucursal=f.id_sucursalfaltante) where f.status=1 and f.cobrado=0 and f.id_usuario='" & Trim(lblIDUsuario.Text) & "' and f.id_usuariosucursal='" & Trim(lbIDUsuarioSuc.Text) & "' and f.sobrante=0;")
                If dr.HasRows Then
                    ' Values are added by reader position: the branch name, DEUDA, abonos and
                    ' TOTAL go in the reverse of their query order, followed by an empty TIPO, "0"
                    ' in APLICAR, 0 in PAGADO and the shortage's branch id; the other methods
                    ' reach these cells by column name.
                    While dr.Read
                        ' APLICAR holds text, as typed: Mono parses an edit into the type of the value the cell holds.
                        DataGridAbonos.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(7), dr.GetValue(6), dr.GetValue(5), dr.GetValue(4), Nothing, "0", 0, dr.GetValue(8))
                    End While
                End If
                dr.Close()
                cnx.Desconectar()
            End If
            MostrarTotales()
            ' This is set even when no user was chosen, so a later save reloads through this
            ' method.
            busqueda = 0
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Buscar()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Buscar()")
        End Try
    End Sub
    ''' <summary>
    ''' Derives both totals from the grid alone. txtTotalDeuda is the sum of TOTAL, and txtResto is
    ''' that sum less every row's earlier ABONOS and newly typed APLICAR. Example: rows with TOTAL
    ''' 100 and 50, ABONOS 20 and 0, and APLICAR 30 and 0 give 150 and 150 - 50 = 100. If an APLICAR
    ''' text fails to convert, the error is logged and both boxes keep their old values.
    ''' </summary>
    Private Sub MostrarTotales()
        Dim g As Decimal = 0, sum As Decimal = 0
        Try
            For Each row In DataGridAbonos.Rows
                g = g + row.Cells("TOTAL").Value
                sum = sum + row.Cells("APLICAR").Value + row.Cells("ABONOS").Value
            Next
            txtTotalDeuda.Text = g
            txtResto.Text = g - sum
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarTotales()")
        End Try
    End Sub
    ''' <summary>
    ''' Keys typed while the result list has focus are forwarded into txtUsuario, so the name grows
    ''' or shrinks there and each change reruns the search through txtUsuario_TextChanged. Other
    ''' keys are ignored.
    ''' </summary>
    Private Sub DataGridBusquedaUsuario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaUsuario.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtUsuario.Text = txtUsuario.Text & e.KeyChar
            ElseIf (e.KeyChar = Chr(Keys.Back)) Then
                If txtUsuario.Text.Length > 0 Then
                    txtUsuario.Text = Mid(txtUsuario.Text, 1, Len(txtUsuario.Text) - 1)
                End If
            ElseIf e.KeyChar = Chr(Keys.Space) Then
                txtUsuario.Text = txtUsuario.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaUsuario_KeyPress")
        End Try
    End Sub
    ''' <summary>
    ''' Runs the same reset as the Shown handler, without reloading the branch combo or the grid's
    ''' payment types.
    ''' </summary>
    Private Sub TSLimpiar_Click(sender As Object, e As EventArgs) Handles TSLimpiar.Click
        Call Limpiar()
        Call LimpiarCheck()
    End Sub
    Private Sub txtUsuario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUsuario.KeyPress
        funciones.TAB(e)
    End Sub
    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        Guardar()
    End Sub
    ''' <summary>
    ''' Saves every row with a positive APLICAR as a payment. Each of these checks stops the save
    ''' with a message: the grid must have rows, a cash box must be open for the date in
    ''' DateTimeFecha and not yet closed by its corte, an observation must be given, every paying
    ''' row needs a TIPO, and the applied sum must be above zero. The user then confirms a summary
    ''' that lists each payment.
    ''' </summary>
    Private Sub Guardar()
        Dim fechacobro As String = "", fechaActual As String = "", fechaCaja As String = "", abono As Decimal = 0, MMSG As String = "", msgGuardar As Boolean = False
        Try
            If DataGridAbonos.RowCount <= 0 Then
                ShowMessage.ShowMsg("NO SE HAN APLICADO ABONOS A USUARIOS.", ShowMsgImage.Alert, "Puro Pollo")
                txtUsuario.Focus()
                Exit Sub
            End If

            ' The cash box is looked up by the picker's date even when CheckFecha is unchecked and
            ' the payment itself is stamped with now().
            fechaCaja = funciones.ConvertirFechaaMysql(DateTimeFecha.Value)

            ' A True result is taken to mean the day's box exists; the second query narrows the
            ' search to a box whose corte is 1.
            If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)='" & fechaCaja & "' and status=1;") Then

                If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)='" & fechaCaja & "' and status=1 and corte=1;") Then
                    ShowMessage.ShowMsg("Ya se ha realizado el corte del día ", ShowMsgImage.Alert, "ABONOS A FALTANTES")
                    Exit Sub
                End If

            Else

                ShowMessage.ShowMsg("Es necesario iniciar caja del día " & fechaCaja & " para registrar los abonos a faltantes por favor.", ShowMsgImage.Alert, "ABONOS A FALTANTES")
                Exit Sub

            End If

            If Trim(txtObservacion.Text).Length = 0 Then

                ShowMessage.ShowMsg("Especifique un detalle al pago o abono por favor.", ShowMsgImage.Alert, "ABONOS A FALTANTES")
                txtObservacion.Focus()
                Exit Sub

            End If

            ' This first pass only validates and builds the confirmation text; nothing is written
            ' yet. A row with an amount but no TIPO stops the save here, before any transaction
            ' starts.
            For Each row In DataGridAbonos.Rows
                Dim tipoPago As String = ""
                ' APLICAR holds text, and comparing it with 0 converts it, so "0" and "0.00" are
                ' both skipped.
                If row.cells("APLICAR").value > 0 Then
                    abono = abono + row.cells("APLICAR").value
                    If row.cells("TIPO").value <> Nothing Then
                        ' The type's name is fetched only to show it in the confirmation.
                        tipoPago = cnx.DevolverCAMPO(Me.Name, "select tipo from tipopagofaltante where status=1 and id_tipopagofaltante = " & row.cells("TIPO").value & "")
                        MMSG = MMSG & row.cells("USUARIO").value & " se hará en " & tipoPago & " con un abono de " & row.cells("APLICAR").value & vbNewLine
                    Else
                        ShowMessage.ShowMsg("Debe especificar que tipo de pago se realizó en" & vbNewLine & "todos los movimientos a los que se les ingreso un abono.", ShowMsgImage.Alert)
                        Exit Sub
                    End If
                End If
            Next

            ' abono is the sum of every positive APLICAR from the loop above.
            If abono > 0 Then
                'si el usuario tiene un abono'
                msgGuardar = ShowMessage.ShowMsg("El pago y/o abonos de los faltantes a los usuarios: " & vbNewLine &
                                                 MMSG & vbNewLine & "¿Es correcta la información?. " & vbNewLine &
                                                 "(NOTA: El abono que sea igual al faltante se guardará como pagado)", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes

                If msgGuardar = True Then
                    'Si se le acepto el cambio del fecha ingresado manualmente'
                    If CheckFecha.Checked = True Then
                        ' The fragment ends with a comma so it can sit in the middle of the SET
                        ' lists of both the INSERT and the faltante UPDATE. With CheckFecha
                        ' checked, the picker's date is stored; otherwise the database's now() is
                        ' used.
                        fechacobro = " fechacobro = '" & funciones.ConvertirFechaaMysql(DateTimeFecha.Text) & "',  "
                    Else
                        fechacobro = " fechacobro = now(), "
                    End If

                    ' All payments are saved in one transaction, so a failing row leaves nothing saved.
                    cnx.ConectarTransaccion()
                    ' Every write below uses manipuladorDatosConTransaccion, so each one joins the
                    ' transaction opened here.
                    cnx.iniciarTransaccion()
                    For Each row In DataGridAbonos.Rows
                        'si el usuario tiene un abono'
                        If row.cells("APLICAR").value > 0 Then
                            'si se tiene tipo de pago seleccionada como pago'
                            If row.cells("TIPO").value <> Nothing Then
                                Dim observacion As String = ""
                                ' A partial payment gets a generated observation holding only the
                                ' date; a row paid in full gets the text typed in txtObservacion.
                                ' The observation is upper-cased and its backslashes and quotes
                                ' doubled before it goes into the quoted SQL value.
                                If row.cells("PAGADO").value = 0 Then
                                    observacion = "ABONO COBRADO EL DIA " & CDate(DateTimeFecha.Value).Date & " "
                                Else
                                    observacion = Trim(txtObservacion.Text)
                                End If
                                'Registrar detalle del faltante si es abono o pago'
                                cnx.manipuladorDatosConTransaccion(" INSERT INTO faltantedetallepago set id_faltantedetallesucursal='" & IDSucursal & "', " &
                                                     "id_faltante='" & row.cells("ID_FALTANTE").value & "', " &
                                                     "id_faltantesucursal='" & row.cells("ID_SUCURSAL").Value & "', " &
                                                     "cantidad='" & row.cells("APLICAR").value & "', " & fechacobro &
                                                     "id_tipopagofaltante='" & row.cells("TIPO").value & "', " &
                                                     "id_usuario = '" & ModuloVariablesGlobales.IDUsuario & "', " &
                                                     "id_usuariosucursal ='" & ModuloVariablesGlobales.IDUsuarioSucursal & "', " &
                                                     "fechaalta= now(), " &
                                                     "observacion='" & observacion.ToUpper().Replace("\", "\\").Replace("'", "''") & "', " &
                                                     "status=1, area= 0" & " ;", False)
                                ' Each payment is also added to the account held in IDCuentaCorte;
                                ' only that account's rows with corte = 0 and status 1 are raised.
                                cnx.manipuladorDatosConTransaccion("Update tesoreriasaldo set importe = importe + " & row.cells("APLICAR").value & " " &
                                                    "Where id_tesoreriacuenta = " & IDCuentaCorte & " and corte = 0 and status = 1", False)


                                abono = abono + row.cells("APLICAR").value
                            Else
                                ' Rolls back what this pass has written, then reloads the grid
                                ' through the search that filled it, which discards the typed
                                ' amounts.
                                cnx.deshacerTransaccion()
                                cnx.DesconectarTransaccion()
                                ShowMessage.ShowMsg("Debe especificar que tipo de pago se realizó.", ShowMsgImage.Alert)
                                If busqueda = 0 Then
                                    BuscarUsuario()
                                Else
                                    BuscarPorSucursal()
                                End If
                                Exit Sub
                            End If

                            ' A row whose APLICAR reached its DEUDA is also closed: the shortage
                            ' is marked cobrado with the collector's ids, the same fechacobro and
                            ' the typed observation, so later searches no longer list it.
                            If row.cells("PAGADO").value = 1 Then
                                cnx.manipuladorDatosConTransaccion("UPDATE faltante set " & _
                                                     " cobrado = 1, " & _
                                                     fechacobro & _
                                                     " ID_USUARIOCOBRA = " & IDUsuario & ", " & _
                                                     " ID_USUARIOCOBRASUCURSAL =" & IDUsuarioSucursal & ", " & _
                                                     " ACTUALIZACION  = NOW(), " & _
                                                     " OBSERVACIONCOBRO = '" & Trim(txtObservacion.Text).Replace("\", "\\").Replace("'", "''") & "', " & _
                                                     " ID_SUCURSALACTUALIZA='" & IDSucursal & "' " & _
                                                     " WHERE " & _
                                                     " ID_FALTANTE = " & row.cells("ID_FALTANTE").value & " AND " & _
                                                     " ID_SUCURSAL = " & row.cells("ID_SUCURSAL").value & "  " & _
                                                     " ;", False)
                            End If
                        End If
                    Next
                    ' Commits, then reloads the grid through whichever search filled it, so the
                    ' new payments show up in ABONOS and DEUDA and APLICAR is back at "0".
                    cnx.finalizarTransaccion()
                    cnx.DesconectarTransaccion()
                    If busqueda = 0 Then
                        BuscarUsuario()
                    Else
                        BuscarPorSucursal()
                    End If
                End If
            Else
                ShowMessage.ShowMsg("No ha aplicado ningun cobro.", ShowMsgImage.Alert)
            End If
        Catch ex As Exception
            ' Any failure during the checks or the writes lands here; the rollback and disconnect
            ' calls run even when the failure came before the transaction was opened.
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "Guardar()")
            ShowMessage.ShowMsg("No se pudieron guardar los abonos; no se guardó ningún abono.", ShowMsgImage.Alert, "ABONOS A FALTANTES")
        End Try
    End Sub
    Private Sub FormAbonoFaltantes_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    ''' <summary>
    ''' Keeps the default observation in step with the chosen date, replacing whatever was typed
    ''' into txtObservacion.
    ''' </summary>
    Private Sub DateTimeFecha_ValueChanged(sender As Object, e As EventArgs) Handles DateTimeFecha.ValueChanged
        txtObservacion.Text = "FALTANTE COBRADO EL DIA " & DateTimeFecha.Value
    End Sub
    ''' <summary>
    ''' Switches between the two searches. Checking clears txtUsuario, whose TextChanged handler
    ''' then empties the grid; unchecking puts the branch combo back on its placeholder row without
    ''' reloading the grid.
    ''' </summary>
    Private Sub checkSucursal_CheckedChanged(sender As Object, e As EventArgs) Handles checkSucursal.CheckedChanged
        If checkSucursal.Checked = False Then
            txtUsuario.Enabled = True
            cmbFiltroSucursal.Enabled = False
            cmbFiltroSucursal.SelectedValue = 0
        Else
            txtUsuario.Text = ""
            txtUsuario.Enabled = False
            cmbFiltroSucursal.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Lists every uncollected, active, non-sobrante shortage charged to the branch picked in
    ''' cmbFiltroSucursal, oldest entry first. It computes TOTAL, abonos and DEUDA as BuscarUsuario
    ''' does and adds rows in the same column order. The placeholder value 0 clears the grid without
    ''' running a query.
    ''' </summary>
    Private Sub BuscarPorSucursal()
        Dim dr As MySqlDataReader
        Try
            DataGridAbonos.Rows.Clear()
            If cmbFiltroSucursal.SelectedValue > 0 Then
                ' Grouping by id_faltante and f.id_sucursal gives one grid row per shortage,
                ' however many usuariosucursal rows the join matches.
                dr = cnx.consulta("select f.id_faltante, f.id_sucursal, concat(u.nombre, ' ', ifnull(u.apellido, '')) as usuario, f.fechafaltante as fecha, " &
                                "@total:=ifnull(truncate(f.cantidad, 2), 0) as TOTAL, @abono:=ifnull((select truncate(sum(cantidad), 2) from faltantedetallepago " &
                                "where id_faltante = f.id_faltante and id_faltantesucursal = f.id_sucursal and status = 1), 0) as abonos, " &
                                "ifnull(truncate((@total - @abono), 2), 0) as DEUDA, s.nombre as sucursal, f.id_sucursalfaltante " &
                                "from faltante f inner join usuario u ON (f.id_usuario = u.id_usuario and u.id_sucursal = f.id_usuariosucursal) " &
                                "inner join usuariosucursal us ON (us.id_usuario = u.id_usuario and us.id_usuariosucursalalta = u.id_sucursal) " &
                                "inner join sucursal s ON (s.id_sucursal = f.id_sucursalfaltante) " &
                                "where f.status = 1 and f.cobrado = 0 and f.id_sucursalfaltante = '" & cmbFiltroSucursal.SelectedValue & "' and f.sobrante = 0 group by id_faltante, f.id_sucursal " &
                                "order by f.fechaalta;")
                If dr.HasRows Then
                    While dr.Read
                        DataGridAbonos.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(7), dr.GetValue(6), dr.GetValue(5), dr.GetValue(4), Nothing, "0", 0, dr.GetValue(8))
                    End While
                End If
                dr.Close()
                cnx.Desconectar()
            End If
            MostrarTotales()
            ' Marks the branch search as the one Guardar reloads through.
            busqueda = 1
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Buscar()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Buscar()")
        End Try
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks a branch, so setting SelectedValue
    ''' in code, as Limpiar and checkSucursal_CheckedChanged do, starts no search.
    ''' </summary>
    Private Sub cmbFiltroSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbFiltroSucursal.SelectionChangeCommitted
        BuscarPorSucursal()
    End Sub
    ''' <summary>
    ''' Runs after an edit ends in either editable column: column 8 is TIPO and column 9 is APLICAR.
    ''' Edits in column 9 are checked against the row's DEUDA, and then the totals are refreshed.
    ''' </summary>
    Private Sub DataGridAbonos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridAbonos.CellEndEdit
        Dim row As DataGridViewRow = DataGridAbonos.CurrentRow
        ' Mono's combo column leaves the picked type's text in the cell: the cell takes the type's id, as on Windows,
        ' kept as text because Mono parses a later pick into the type of the value the cell holds.
        If e.ColumnIndex = 8 AndAlso TypeOf row.Cells("TIPO").Value Is String Then
            ' DataTable.Select matches the picked name in the TIPO column's own data source, with
            ' quotes doubled for the filter expression; when nothing matches, the cell keeps the
            ' text.
            For Each tipoPago As DataRow In CType(TIPO.DataSource, DataTable).Select("tipo = '" & row.Cells("TIPO").Value.Replace("'", "''") & "'")
                row.Cells("TIPO").Value = CStr(tipoPago("id_tipopagofaltante"))
            Next
        End If
        If e.ColumnIndex = 9 Then
            Dim abono As Decimal = 0, resto As Decimal = 0, sobrante As Decimal = 0
            Try
                ' An emptied cell becomes "0" so the comparisons below and the sums in
                ' MostrarTotales can convert it.
                If Convert.ToString(row.Cells("APLICAR").Value).Length = 0 Then row.Cells("APLICAR").Value = "0"

                If txtTotalDeuda.Text.Length = 0 Then txtTotalDeuda.Text = 0
                If txtResto.Text.Length = 0 Then txtResto.Text = 0
                ' The comparisons convert APLICAR's text to a number. Example: with DEUDA 100.45,
                ' typing 100.45 marks the row paid, 60 leaves it unpaid, and 120 shows the alert
                ' and puts "0" back.
                If row.Cells("APLICAR").Value <= row.Cells("DEUDA").Value Then
                    If row.Cells("APLICAR").Value = row.Cells("DEUDA").Value Then
                        row.Cells("PAGADO").Value = 1
                    Else
                        row.Cells("PAGADO").Value = 0
                    End If
                Else
                    ShowMessage.ShowMsg("El abono no puede ser mayor a la deuda, favor de verificar", ShowMsgImage.Alert, "ABONOS A FALTANTES")
                    row.Cells("APLICAR").Selected = True
                    row.Cells("APLICAR").Value = "0"
                End If
                MostrarTotales()
            Catch ex As Exception
                cnx.Log(ex.Message, Me.Name, "datagridabonos_cellendedit columnindex.e = 9")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Commits the edit as soon as the cell turns dirty, so a TIPO pick is stored in the cell
    ''' without the user having to leave it.
    ''' </summary>
    Private Sub DataGridAbonos_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridAbonos.CurrentCellDirtyStateChanged
        Try
            If DataGridAbonos.IsCurrentCellDirty Then
                DataGridAbonos.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridVentas_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridVentas_CurrentCellDirtyStateChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Limits keys typed into the APLICAR editor (column 9) to digits, control keys and one '.'
    ''' separator; editors in other columns are left untouched. The same editor is reused across
    ''' cells, so the current column is checked on each key.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim columnName As Integer = DataGridAbonos.CurrentCell.ColumnIndex
        Dim tb As TextBox = TryCast(sender, TextBox)
        Dim separator As String
        Dim IsSeparator As Boolean
        Dim isDigit As Boolean
        Dim IsControl As Boolean
        Dim IsAcceptable As Boolean

        Try
            If columnName = 9 Then
                If tb Is Nothing Then
                    e.Handled = True
                    Return
                End If
                separator = Nothing
                ' A '.' typed into an empty editor is replaced by sending "0." as keystrokes. The
                ' sent keys come back through this handler, where the '.' then finds text and is
                ' accepted.
                If e.KeyChar = "." Then
                    separator = "."
                    If tb.TextLength = 0 Then
                        System.Windows.Forms.SendKeys.Send("{0}")
                        System.Windows.Forms.SendKeys.Send("{" + separator + "}")
                        e.Handled = True
                        Return
                    End If
                    IsSeparator = True
                    IsAcceptable = True
                Else
                    isDigit = Char.IsDigit(e.KeyChar)
                    IsControl = Char.IsControl(e.KeyChar)
                    If isDigit OrElse IsControl Then
                        IsAcceptable = True
                    Else
                        e.Handled = True
                        Return
                    End If
                End If
                ' When the whole text is selected, an accepted key replaces it: the text is
                ' cleared first and the key then lands in the empty box. Example: with "25" fully
                ' selected, typing '7' leaves "7".
                If (IsAcceptable) And (tb.SelectionLength = tb.TextLength) Then tb.Text = String.Empty
                If IsSeparator Then
                    ' After that clearing, a '.' would start an empty box, so "0." is sent, as in
                    ' the earlier check.
                    If tb.Text.Length <= 0 And separator = "." Then
                        System.Windows.Forms.SendKeys.Send("{0}")
                        System.Windows.Forms.SendKeys.Send("{" + separator + "}")
                        e.Handled = True
                        Return
                    End If
                    ' A second separator is refused: with "12.5" in the box, another '.' is
                    ' ignored.
                    If tb.Text.IndexOf(separator) >= 0 Then
                        e.Handled = True
                        Return
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub
    ''' <summary>
    ''' The grid can reuse one editing control for several cells; rebinding cellTextBox here moves
    ''' the KeyPress handler onto the control now shown.
    ''' </summary>
    Private Sub DataGridAbonos_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridAbonos.EditingControlShowing
        Try
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim cellStyle As DataGridViewCellStyle = e.CellStyle
            With cellStyle
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridSurtirPedido_EditingControlShowing")
        End Try
    End Sub
    ''' <summary>
    ''' Cancels the selected shortage by setting its status to 0, but only when it has no active
    ''' payment in faltantedetallepago; any such payments must be cancelled first. Cells 0 and 1
    ''' hold ID_FALTANTE and ID_SUCURSAL, the order in which both searches add them. The update runs
    ''' on its own, outside any transaction.
    ''' </summary>
    Private Sub CancelarFaltanteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CancelarFaltanteToolStripMenuItem.Click
        If DataGridAbonos.CurrentRow Is Nothing Then Exit Sub
        Dim row As Integer = DataGridAbonos.CurrentRow.Index
        Try
            If ShowMessage.ShowMsg("¿Desea cancelar el faltante seleccionado?. ", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' A non-empty result from this parameterized lookup means at least one active
                ' payment exists for the shortage.
                Dim msgGuardar As Boolean = cnx.DevolverCampoParametros("Select id_faltantedetalle From faltantedetallepago Where id_faltante  = ?p0 and id_faltantesucursal = ?p1 and status = 1", DataGridAbonos.Rows(row).Cells(0).Value, DataGridAbonos.Rows(row).Cells(1).Value) <> ""
                If msgGuardar Then
                    ShowMessage.ShowMsg("El faltante seleccionado tiene abonos realizados para realizar " & vbNewLine &
                                        "la cancelación es necesario que primero se cancelen los abonos", ShowMsgImage.Security)
                    Exit Sub
                End If
                cnx.manipuladorDatos("UPDATE faltante set " &
                                 " status = 0, " &
                                 " cobrado = 0, " &
                                 " ID_USUARIOCANCELA     = " & IDUsuario & ", " &
                                 " ID_USUARIOCANCELASUCURSAL =" & IDUsuarioSucursal & ", " &
                                 " ACTUALIZACION  = NOW(), " &
                                 " ID_SUCURSALACTUALIZA='" & IDSucursal & "' " &
                                 " WHERE " &
                                 " ID_FALTANTE = " & DataGridAbonos.Rows(row).Cells(0).Value & " AND " &
                                 " ID_SUCURSAL = " & DataGridAbonos.Rows(row).Cells(1).Value & "  " &
                                 " ;", False)
                ' Reloads through the search that matches the current checkbox state.
                If checkSucursal.Checked Then
                    BuscarPorSucursal()
                Else
                    BuscarUsuario()
                End If
            Else
                Exit Sub
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CancelarFaltanteToolStripMenuItem_Click")
        End Try
    End Sub
End Class
