' Windows Forms screen that lets the user create, edit and deactivate treasury bank accounts. When
' the form is shown, limpiar resets it to insert mode. The search button fills txtID and
' txtCuenta, and MostrarCuentas loads the bank and description and switches the toolbar to
' save/delete. Guardar inserts the account and its opening-balance row together in one
' transaction. Modificar updates the account or sets its status to 0, but first refuses to
' deactivate it if SaldoPrincipal computes a positive balance. txtID is the shared state: every
' query about the selected account reads its id from it.
Imports MySql.Data.MySqlClient
Public Class FormCuentasCatalogo
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub FormCuentasCatalogo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub FormCuentasCatalogo_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        limpiar()

    End Sub

    ''' <summary>
    ''' Puts the form back in insert mode. It runs on Shown, from the Nuevo button, and after each
    ''' successful save or update.
    ''' </summary>
    Private Sub limpiar()
        LlenarCombo()
        txtCuenta.Text = ""
        txtDescripcion.Text = ""
        txtSaldoInicial.Text = "0.00"
        ' Guardar does not read this id. It uses the id returned by the insert itself.
        UltimoID()
        lblSaldoActual.Text = "0.00"

        ' Re-enabled because selecting an existing account disables it. The opening balance is
        ' written only when an account is created.
        txtSaldoInicial.Enabled = True


        LlenarCombo()
        chkPrincipal.Checked = False
        MostrarBotones(True)
        txtCuenta.Focus()
    End Sub

    Private Sub UltimoID()
        txtID.Text = cnx.ultimo_id("tesoreriacuenta", "lannenexadministrativo")
    End Sub

    Private Sub LlenarCombo()
        ' Lists only banks with status 1, showing banco and keeping id_tesoreriabanco as the
        ' value. Guardar and Modificar both require SelectedValue > 0, so the combo must have a
        ' selection before saving.
        cnx.LlenarCombo("select * from tesoreriabanco where status=1 ;", ComboBanco, "banco", "id_tesoreriabanco")
    End Sub

    Private Sub btnBusquedaArticulo_Click(sender As Object, e As EventArgs) Handles btnBusquedaArticulo.Click
        ' Search grid of active accounts joined to their bank. The chosen row's id and account
        ' number are written into txtID and txtCuenta.
        ClassBusquedas.MuestraInventario(cnx.DataTable(" select tc.id_tesoreriacuenta as id, cuenta, tb.banco,   tc.fechaalta as alta from tesoreriacuenta tc " &
                                        " inner join tesoreriabanco tb on (tc.id_tesoreriabanco = tb.id_tesoreriabanco) where tc.status=1; "), txtID, txtCuenta, 0, 1, Me, 5)
        ' A positive id means an existing account was picked. The balance is then locked and the
        ' remaining fields are loaded from the database.
        If txtID.Text > 0 Then
            txtSaldoInicial.Enabled = False
            MostrarCuentas()

        End If
    End Sub

    Private Sub MostrarCuentas()
        Dim consulta As MySqlDataReader
        consulta = cnx.consulta("select id_tesoreriabanco,descripcion from tesoreriacuenta where id_tesoreriacuenta =" & txtID.Text & "; ")
        If consulta.HasRows Then
            consulta.Read()

            ' A null bank leaves the combo on its current selection. A null description clears the
            ' text box, so no text from an earlier account stays behind.
            If Not consulta.GetValue(0) Is DBNull.Value Then
                ComboBanco.SelectedValue = consulta.GetValue(0)
            End If
            If Not consulta.GetValue(1) Is DBNull.Value Then
                txtDescripcion.Text = consulta.GetValue(1)
            Else
                txtDescripcion.Text = ""
            End If


            ' Edit mode is entered only when the row exists. If no row is found, the toolbar stays
            ' in insert mode.
            MostrarBotones(False)

        End If
        consulta.Close()
        cnx.Desconectar()
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        limpiar()
    End Sub
    ''' <summary>
    ''' True shows only TSInsertar (insert mode). False shows TSGuardar and TSEliminar (edit mode).
    ''' </summary>
    Private Sub MostrarBotones(Optional Mostrar As Boolean = True)
        TSInsertar.Visible = Mostrar
        TSGuardar.Visible = Not Mostrar
        TSEliminar.Visible = Not Mostrar
    End Sub
    Private Sub Guardar()
        Dim id_cuentas As Long = 0
        Dim trans = False
        Dim principal As Integer = 0

        Try
            ' Returns true if any active account already has Principal = 1. For example, if such
            ' an account exists and the box is checked, the save stops; if the box is unchecked,
            ' the account is saved with principal 0.
            trans = cnx.devolverRegistro(Me.Name, "Select * From tesoreriacuenta Where Principal = 1 And Status = 1")
            If trans And chkPrincipal.Checked Then
                ShowMessage.ShowMsg("YA EXISTE UNA CUENTA PRINCIPAL. FAVOR DE VERIFICAR", ShowMsgImage.Security)
                Exit Sub

            End If
            If chkPrincipal.Checked = True Then principal = 1

            ' The user confirms before the account name and bank are validated. A validation
            ' failure exits without clearing the form.
            If ShowMessage.ShowMsg("¿Desea guardar la cuenta?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                If Trim(txtCuenta.Text).Length > 0 Then
                    If ComboBanco.SelectedValue > 0 Then
                        ' Parsed with the invariant culture and NumberStyles.Number, so "1,234.50"
                        ' becomes 1234.50. TSInsertar_Click has already turned an empty or lone
                        ' "." entry into "0.00".
                        Dim saldoInicial As Decimal = Decimal.Parse(Trim(txtSaldoInicial.Text), Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture)

                        ' The account and its balance row are written in one transaction, so a
                        ' failing balance insert leaves no account behind.
                        cnx.ConectarTransaccion()
                        cnx.iniciarTransaccion()
                        ' The value returned by this insert is kept in id_cuentas and becomes
                        ' id_tesoreriacuenta of the balance row below.
                        id_cuentas = cnx.manipuladorDatosConTransaccion(" insert into tesoreriacuenta set " &
                                                        " CUENTA = '" & MySqlHelper.EscapeString(Trim(txtCuenta.Text)) & "', " &
                                                        " DESCRIPCION = '" & MySqlHelper.EscapeString(Trim(txtDescripcion.Text)) & "', " &
                                                        " FECHAALTA = now(), " &
                                                        " ID_TESORERIABANCO = " & ComboBanco.SelectedValue & "," &
                                                        " PRINCIPAL = " & principal & ", " &
                                                        " STATUS = 1 " &
                                                        " ; ", True)
                        ' The opening balance becomes the account's first snapshot, with
                        ' diferencia and corte set to 0. It is formatted with the invariant
                        ' culture so the decimal separator is always a dot, for example 1500.5
                        ' gives "1500.5".
                        cnx.manipuladorDatosConTransaccion(" insert into tesoreriasaldo set  id_sucursal = " & IDSucursal & ",  id_tesoreriacuenta = " & id_cuentas & ",  importe = " & saldoInicial.ToString(Globalization.CultureInfo.InvariantCulture) & ",  diferencia = 0 , status = 1 ,  fechaalta = now(),  fechareal = now(), corte = 0,  id_usuario = " & IDUsuario & ",  id_usuariosucursal = " & IDUsuarioSucursal & "  ;", False)
                        cnx.finalizarTransaccion()
                        cnx.DesconectarTransaccion()
                    Else
                        ShowMessage.ShowMsg("Favor de seleccionar un banco para guardar la cuenta.", ShowMsgImage.Alert)
                        Exit Sub
                    End If
                Else
                    ShowMessage.ShowMsg("Favor de escribir la cuenta.", ShowMsgImage.Alert)
                    txtCuenta.Focus()
                    Exit Sub
                End If
                ' Reached only after the transaction has been committed and closed.
                limpiar()
            End If


        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Both handlers roll back, close the transactional connection, log the error and show
            ' it to the user.
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "Guardar")
            ShowMessage.ShowMsg("No se pudo guardar la cuenta: " & ex.Message, ShowMsgImage.Alert)
        Catch ex As Exception
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "Guardar")
            ShowMessage.ShowMsg("No se pudo guardar la cuenta: " & ex.Message, ShowMsgImage.Alert)
        End Try
    End Sub

    ''' <summary>
    ''' estatus 1 saves edits and estatus 0 deactivates. Both send the same UPDATE, which changes
    ''' STATUS but never PRINCIPAL or any balance.
    ''' </summary>
    Private Sub Modificar(Optional estatus As Integer = 1)
        Dim transaccion As String
        Try
            If estatus = 1 Then
                transaccion = " modificar "
            Else
                transaccion = " dar de baja "

            End If
            If estatus = 0 Then
                ' SaldoPrincipal writes the computed balance into lblSaldoActual. Only a positive
                ' balance blocks deactivation; zero or negative balances are allowed.
                SaldoPrincipal()
                If CDec(lblSaldoActual.Text) > 0 Then
                    ShowMessage.ShowMsg("No se puede dar de baja la cuenta por que tiene saldo disponible.", ShowMsgImage.Critical)
                    lblSaldoActual.Text = "0.00"
                    Exit Sub
                End If

            End If


            If ShowMessage.ShowMsg("¿Desea " & transaccion & " la cuenta?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                If Trim(txtCuenta.Text).Length > 0 Then
                    If ComboBanco.SelectedValue > 0 Then

                        cnx.manipuladorDatos(" update tesoreriacuenta set " &
                                           " CUENTA = '" & MySqlHelper.EscapeString(Trim(txtCuenta.Text)) & "', " &
                                           " ID_TESORERIABANCO = " & ComboBanco.SelectedValue & "," &
                                           " DESCRIPCION = '" & MySqlHelper.EscapeString(Trim(txtDescripcion.Text)) & "', " &
                                           " actualizacion = now(), " &
                                           " STATUS = " & estatus & " " &
                                           " where id_tesoreriacuenta = " & txtID.Text & " " &
                                           " ; ", False)
                    Else
                        ShowMessage.ShowMsg("Favor de seleccionar un banco para guardar la cuenta.", ShowMsgImage.Alert)
                        Exit Sub
                    End If
                Else
                    ShowMessage.ShowMsg("Favor de escribir la cuenta.", ShowMsgImage.Alert)
                    Exit Sub
                End If
                limpiar()
            End If

        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Failures here are only logged under "Guardar"; no message is shown and the form
            ' keeps its contents.
            cnx.Log(ex.Message, Me.Name, "Guardar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Guardar")
        End Try
    End Sub
    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        ' Normalises an empty entry or a lone point so that Decimal.Parse in Guardar receives a
        ' number.
        If Trim(txtSaldoInicial.Text) = "" Or Trim(txtSaldoInicial.Text) = "." Then
            txtSaldoInicial.Text = "0.00"
        End If
        Guardar()

    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Modificar(1)
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Modificar(0)
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnAlta_Click(sender As Object, e As EventArgs) Handles btnAlta.Click
        ' The combo is reloaded after the bank dialog closes so that a bank added there can be
        ' selected.
        FormBancos.ShowDialog()
        LlenarCombo()
    End Sub

    Private Sub ComboBanco_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBanco.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtCuenta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCuenta.KeyPress
        funciones.TAB(e)
        ' Uses the same key handlers as the balance field except SoloUnPunto.
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtSaldoInicial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSaldoInicial.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        ' SoloUnPunto is given the text as it is before the typed key is applied.
        funciones.SoloUnPunto(txtSaldoInicial.Text, e)
    End Sub

    Private Sub txtSaldoInicial_Leave(sender As Object, e As EventArgs) Handles txtSaldoInicial.Leave
        ' A lone point left in the field on exit becomes "0.00".
        If Trim(txtSaldoInicial.Text) = "." Then
            txtSaldoInicial.Text = "0.00"

        End If
    End Sub


    ''' <summary>
    ''' Computes the current balance as the newest active snapshot in tesoreriasaldo, plus deposits
    ''' into the account, minus type-1 movements and plus type-2 movements dated after that
    ''' snapshot's day. For example, a snapshot of 1000 followed by deposits of 300, type-1
    ''' movements of 200 and type-2 movements of 50 gives 1150.00.
    ''' </summary>
    Private Sub SaldoPrincipal()
        Dim cadena As String = ""
        Dim fecha As String = ""
        Dim fecha_where As String = ""
        Dim reader As String = ""
        Dim saldo As Decimal = 0
        ' Gets the date of the account's newest active snapshot, meaning the one with the highest
        ' id.
        cadena = cnx.DevolverCAMPO(Me.Name, " select date(fechaalta) from tesoreriasaldo ts where ts.id_tesoreriacuenta =  " & txtID.Text & " and status=1 " &
                                    " and id_tesoreriasaldo=(select MAX(id_tesoreriasaldo)  " &
                                                             "from tesoreriasaldo where  id_tesoreriacuenta = " & txtID.Text & " and status=1 ) ")
        ' Without a snapshot both filters stay empty, so the snapshot term is 0 and every active
        ' movement is summed.
        If cadena.Length > 0 Then
            ' Movements on the snapshot's own day are left out of the sums. The snapshot subquery
            ' is limited to that same day.
            fecha = " and date(fechaalta) > '" & funciones.ConvertirFechaaMysql(cadena) & "' "
            fecha_where = " and date(fechaalta) = '" & funciones.ConvertirFechaaMysql(cadena) & "' "

        End If
        ' truncate(...,2) cuts off digits rather than rounding, so 1150.567 becomes 1150.56.
        ' IFNULL turns a missing snapshot or sum into 0.
        reader = cnx.DevolverCAMPO(Me.Name, " select  truncate(ifnull((select importe from tesoreriasaldo ts where ts.id_tesoreriacuenta = tc.id_tesoreriacuenta and status=1  " &
                  " and id_tesoreriasaldo=(select MAX(id_tesoreriasaldo)  " &
                                                             "from tesoreriasaldo where  id_tesoreriacuenta = tc.id_tesoreriacuenta and status=1 " & fecha_where & ")),0) " &
                  " +  ifnull((select sum(importe) from tesoreriamovimientocuenta tmc where tmc.id_tesoreriacuentadeposito = " &
                  "tc.ID_TESORERIACUENTA and status=1 " & fecha & " ), 0) " &
                  " -  ifnull((select sum(importe) from tesoreriamovimientocuenta tmc where tmc.id_tesoreriacuentamovimiento = " &
                  "tc.id_tesoreriacuenta and status=1 " & fecha & " AND  id_tesoreriatipomovimiento = 1),0) " &
                  " +  ifnull((select sum(importe) from tesoreriamovimientocuenta tmc where tmc.id_tesoreriacuentamovimiento = " &
                  "tc.id_tesoreriacuenta and status=1 " & fecha & " AND  id_tesoreriatipomovimiento = 2),0) " &
                  " ,2) as saldo  from  tesoreriacuenta tc " &
                  " where status = 1 and id_tesoreriacuenta = " & txtID.Text & "  order by principal desc; ")
        ' An empty result, for example when the account is inactive, counts as a zero balance.
        If reader.Length > 0 Then
            saldo = CDec(reader)

        Else
            saldo = 0
        End If
        ' Formats the balance as "##,##0.00", so 1234.5 becomes "1,234.50" with the current
        ' culture's separators. Modificar reads this text back with CDec.
        lblSaldoActual.Text = Format((saldo), "##,##0.00")


    End Sub

End Class
