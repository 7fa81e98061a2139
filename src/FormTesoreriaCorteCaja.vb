''' <summary>
''' Computes and records the cash closing for the open till identified by IDCaja and IDcajaSuc. When
''' the form is shown, limpiar resets the entry fields, fills the account list and loads the till
''' date and responsible user. mostrarValoresCorte then reads that date back and gathers the opening
''' balance, collected shortages, cash entries and exits, expenses, surpluses and uncollected
''' shortages for that day, and combines them into txtTotal. guardarCorte requires an account and a
''' detail, then sends the account, the date in txtCaja and txtTotal to ventas.corteCaja. Errors in
''' each step go to cnx.Log and are not shown to the user.
''' </summary>
Public Class FormTesoreriaCorteCaja
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim ventas As New ClassVentaAC
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Empties the typed fields and reloads the lookups, but leaves txtGastos, txtSobrante,
    ''' txtFaltante and txtTotal alone, since mostrarValoresCorte writes those.
    ''' </summary>
    Sub limpiar()
        Try
            txtInicial.Text = ""
            txtCortes.Text = ""
            txtFaltantes.Text = ""
            txtEntradas.Text = ""
            txtSalidas.Text = ""
            txtdetalle.Text = ""
            ' The union puts a row with id 0 first as a prompt, followed by active principal
            ' accounts; guardarCorte refuses to save while id 0 is selected.
            cnx.LlenarCombo("select 0 as id_tesoreriacuenta, 'SELECCIONA LA CUENTA A DEPOSITAR EL CORTE' as descripcion union select id_tesoreriacuenta,descripcion from tesoreriacuenta WHERE PRINCIPAL=1 AND STATUS=1", CmbCuenta, "descripcion", "id_tesoreriacuenta")
            ' The query only matches a till with status=1 and corte=0, so a till that has already
            ' been cut yields no date or responsible name.
            txtCaja.Text = cnx.DevolverCAMPO(Me.Name, "select date(fechacaja) as caja from tesoreriacaja t inner join usuario u on (u.id_usuario=t.id_usuario and u.id_sucursal=t.id_usuariosucursal) where t.status=1 and t.corte=0 and t.id_tesoreriacaja='" & IDCaja & "' and t.id_sucursal='" & IDcajaSuc & "';")
            txtResponsable.Text = cnx.DevolverCAMPO(Me.Name, "select concat(U.NOMBRE,' ',IFNULL(U.APELLIDO,'')) as responsable from tesoreriacaja t inner join usuario u on (u.id_usuario=t.id_usuario and u.id_sucursal=t.id_usuariosucursal) where t.status=1 and t.corte=0 and t.id_tesoreriacaja='" & IDCaja & "' and t.id_sucursal='" & IDcajaSuc & "';")
            CmbCuenta.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiar()")
        End Try
    End Sub

    Private Sub FormTesoreriaCorteCaja_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        TSGuardar.Enabled = True
        limpiar()
        mostrarValoresCorte()
    End Sub
    ''' <summary>
    ''' Every amount is fetched for a single day, the open till's date, and most of them also for
    ''' the current branch.
    ''' </summary>
    Private Sub mostrarValoresCorte()
        Try
            Dim fechacaja As String = ""
        Dim fechaconv As String = ""
        Dim inicialCaja As Decimal
        Dim faltantesCobrado As Decimal
        Dim entradasEfectivo As Decimal
            Dim cortesCaja As Decimal
        Dim faltante As String
        Dim salidasEfectivo As Decimal


            fechacaja = cnx.DevolverCAMPO(Me.Name, "select date(fechacaja) from tesoreriacaja t where t.status=1 and t.corte=0 and t.id_tesoreriacaja='" & IDCaja & "' and t.id_sucursal='" & IDcajaSuc & "' limit 1;")

            fechaconv = funciones.ConvertirFechaaMysql(fechacaja)
            ' If no open till date is found, no field is written and the form keeps what limpiar
            ' left.
            If Trim(fechaconv).Length > 0 Then 'ya existe el inicio de caja con el punto de venta y el usuario firmados
                inicialCaja = ventas.inicialCaja(fechaconv)
            ' Val turns an empty or NULL sum into 0. This amount is subtracted in the final total.
            Dim corteCajaSucursal As Decimal = Val(cnx.DevolverCAMPO(Me.Name, "SELECT SUM(IFNULL(importereal,0)) importereal" & vbCrLf & _
                                         "FROM ventadetallepago" & vbCrLf & _
                                         "WHERE DATE(fechaalta) = '" & fechaconv & "'" & vbCrLf & _
                                         "AND ID_TIPOPAGOVENTA = 2 AND STATUS = 1" & vbCrLf & _
                                         "AND id_remoto = 0" & vbCrLf & _
                                         "AND (codigoout IS NULL" & vbCrLf & _
                                         "OR codigoout = '');"))
            faltantesCobrado = ventas.faltantesCobrados(fechaconv)
            entradasEfectivo = ventas.entradasEfectivo(fechaconv)
            ' This is kept as text; an empty result becomes "0" further down, before CDec reads
            ' it.
            faltante = cnx.DevolverCAMPO(Me.Name, "select sum(cantidad) from faltante where date(fechafaltante) = '" & fechaconv & "' and id_sucursal = " & IDSucursal & " and cobrado = 0 and sobrante = 0 and status = 1;")
            ' This query filters only by date, with no branch filter. An empty result is replaced
            ' by "0" so the CDec below does not throw.
            txtGastos.Text = cnx.DevolverCAMPO(Me.Name, "select sum(ifnull(cd.importe,0)) as importe from compragastosucursal c inner join compragastosucursaldetalle cd on (c.id_compragastosucursal=cd.id_compragastosucursal and c.id_sucursal=cd.ID_COMPRAGASTOSUCURSALALTA) inner join gasto g on (g.id_gasto=cd.id_gasto) inner join gastoempresa ge on (ge.id_gastoempresa=cd.id_gastoempresa) where c.status=1 and cd.status=1 and date(c.fechaalta)='" & fechaconv & "';")
            If txtGastos.Text = "" Then
                txtGastos.Text = "0"
            End If
            salidasEfectivo = ventas.salidasEfectivo(fechaconv)
            txtInicial.Text = CStr(inicialCaja)
            txtCortes.Text = CStr(cortesCaja)
          
            ' Grouping by branch while filtering on a single IDSucursal gives at most one row.
            ' When there are no surplus rows the result is empty, which is handled below.
            txtSobrante.Text = cnx.DevolverCAMPO(Me.Name, "select ifnull(sum(f.cantidad),0) as cantidad, " & _
                                             "concat(ifnull(f.OBSERVACIONFALTANTE, ''), ' - ', s.nombre) as DETALLE " & _
                                             "from  faltante f " & _
                                             "inner Join sucursal s ON (f.id_sucursalfaltante = s.id_sucursal) " & _
                                             "where f.status = 1 " & _
                                             "and date(f.fechafaltante) = '" & fechaconv & "' " & _
                                             "and f.id_sucursal = " & IDSucursal & _
                                             " and f.sobrante = 1 " & _
                                             "group by f.id_sucursal;")

            txtFaltante.Text = faltante
            If txtSobrante.Text = "" Then
                txtSobrante.Text = CStr(0)
            End If
            txtFaltantes.Text = CStr(faltantesCobrado)
            txtEntradas.Text = CStr(entradasEfectivo)
            txtSalidas.Text = CStr(salidasEfectivo)
            If txtFaltante.Text = "" Then
                txtFaltante.Text = CStr(0)
            End If
            Dim gastos As Decimal = CDec(txtGastos.Text)
            ' Worked example: inicial 1000, faltante 50, cobrados 20, entradas 300, gastos 100,
            ' salidas 70, sobrante 10, corteCajaSucursal 400 gives 1000-50+20+300-100-70+10-400 =
            ' 710.
            txtTotal.Text = CStr(inicialCaja + cortesCaja - CDec(txtFaltante.Text) + faltantesCobrado + entradasEfectivo - gastos - salidasEfectivo + CDec(txtSobrante.Text) - corteCajaSucursal)
        End If
        Catch ex As Exception
            ' A failure partway through leaves some fields filled and others empty.
            cnx.Log(ex.Message, Me.Name, "mostrarValoresCorte()")
        End Try
    End Sub

    Private Sub FormTesoreriaCorteCaja_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape takes the same path as the exit button.
            TSSalir_Click(sender, e)
        End If
    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        guardarCorte()
    End Sub
    Sub guardarCorte()
        Try
            ' A value of 0 is the prompt row added in limpiar.
            If CmbCuenta.SelectedValue = 0 Then
                ShowMessage.ShowMsg("Seleccione una cuenta para depositar el dinero del corte, porfavor", ShowMsgImage.Alert, "Mi Negocio")
                CmbCuenta.Focus()
                Exit Sub
            End If
            If Trim(txtdetalle.Text).Length = 0 Then
                ShowMessage.ShowMsg("Especifique un detalle del corte, porfavor", ShowMsgImage.Alert, "Mi Negocio")
                txtdetalle.Focus()
                Exit Sub
            End If
            ' The date is re-parsed from the text shown in txtCaja. If txtTotal is empty, CDec
            ' throws and the error is only logged.
            If ventas.corteCaja(CInt(CmbCuenta.SelectedValue), funciones.ConvertirFechaaMysql(txtCaja.Text), CDec(Trim(txtTotal.Text)), Trim(txtdetalle.Text).ToUpper) = True Then
                ShowMessage.ShowMsg("Se realizó correctamente el corte.", ShowMsgImage.Alert, "Mi Negocio")
                ' Disabling save after success stops a second closing of the same till from this
                ' form.
                TSGuardar.Enabled = False
            Else
                ShowMessage.ShowMsg("Surgió un error al intentar guardar el corte, vuelva a intentarlo por favor", ShowMsgImage.Alert, "Mi Negocio")
                ' After a failed save the button stays usable so the user can retry.
                TSGuardar.Enabled = True
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "guardarCorte()")
        End Try
    End Sub

    Private Sub txtdetalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtdetalle.KeyPress
        ' The clipboard is emptied on every keystroke, and the key event is passed to SinComillas
        ' together with the current text.
        Clipboard.Clear()
        funciones.SinComillas(Trim(txtdetalle.Text), e)
    End Sub

    Private Sub FormTesoreriaCorteCaja_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The clipboard is also emptied when the form loads, before any typing happens.
        Clipboard.Clear()
    End Sub
End Class
