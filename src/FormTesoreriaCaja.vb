''' <summary>
''' Opens the treasury cash box for a past date chosen by the user. When the form is shown, a worker
''' thread runs MontoInicial, which adds up a per-branch total computed in SQL for that date. It
''' then hands the sum back to the UI thread through the Firma2 and Firma delegates, which fill the
''' amount, enable the buttons and hide the spinner. On accept, the amount is validated and
''' cajaAbierta checks that no active box exists for the date. iniciarCaja then makes sure an open
''' balance row exists, asks for confirmation, and writes the box, its opening movement and the
''' balance, setting the shared IDCaja and IDcajaSuc.
''' </summary>
Public Class FormTesoreriaCaja



    ''' <summary>
    ''' Worker started in Shown; TSSalir_Click aborts it, which also covers leaving with Escape
    ''' while the load is still running.
    ''' </summary>
    Dim Hilo As System.Threading.Thread

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim ventas As New ClassVentaAC

    ''' <summary>
    ''' Filters keys through the shared helpers: TAB handling, digits only, and at most one decimal
    ''' point judged against the current trimmed text.
    ''' </summary>
    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(Trim(txtCantidad.Text), e)
    End Sub

    ''' <summary>
    ''' Runs on the UI thread via Firma2; the Double is converted to text implicitly, and the
    ''' buttons that Shown disabled are enabled again.
    ''' </summary>
    Private Sub Inicio(ByVal Total As Double)
        txtCantidad.Text = Total
        TSAceptar.Enabled = True
        TSSalir.Enabled = True
    End Sub
    ''' <summary>
    ''' The spinner and its panel are always switched together; Shown calls this with True, and the
    ''' worker calls it with False through Firma.
    ''' </summary>
    Private Sub Progress(ByVal Bandera As Boolean)
        If Bandera = True Then
            CircularProgress.IsRunning = True
            PanelProgress.Visible = True
        Else
            CircularProgress.IsRunning = False
            PanelProgress.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Buttons stay disabled until the worker reports back, so the amount cannot be accepted before
    ''' it is computed.
    ''' </summary>
    Private Sub FormCaja_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtCantidad.Text = ""
        TSAceptar.Enabled = False
        TSSalir.Enabled = False
        txtUsuario.Text = Usuario

        ' Only dates up to the day before fechaHora can be picked. The worker reads date1 once, so
        ' changing the date afterwards does not recompute the amount.
        date1.MaxDate = fechaHora.AddDays(-1)
        Hilo = New Threading.Thread(AddressOf MontoInicial)
        Hilo.Start()
        Progress(True)
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Hilo.Abort()
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub FormCaja_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir_Click(sender, e)
        End If
    End Sub


    ''' <summary>
    ''' True when any tesoreriacaja row exists for the current user and user-branch, with no filter
    ''' on date or status; any error is logged and reported as False.
    ''' </summary>
    Public Function verificarIniciodeCaja() As Boolean
        Try

            If cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where id_usuario='" & IDUsuario & "' and id_usuariosucursal='" & IDUsuarioSucursal & "';") = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "verificarIniciodeCaja()")
            Return False
        End Try
    End Function

    Private Sub TSAceptar_Click(sender As Object, e As EventArgs) Handles TSAceptar.Click
        ' IsNumeric rechecks the text because the key filter does not see pasted input.
        If (Trim(txtCantidad.Text).Length = 0) Then
            ShowMessage.ShowMsg("ES NECESARIO CAPTURAR EL IMPORTE INICIAL, POR FAVOR", ShowMsgImage.Alert, "Puro Pollo")
            txtCantidad.Focus()
            Return
        End If
        If Not IsNumeric(Trim(txtCantidad.Text)) Then
            ShowMessage.ShowMsg("EL IMPORTE INICIAL DEBE SER NUMÉRICO, POR FAVOR", ShowMsgImage.Alert, "Puro Pollo")
            txtCantidad.Focus()
            Return
        End If
        ' If an active box already exists for the selected date, the click ends here without a
        ' message.
        If cajaAbierta(funciones.ConvertirFechaaMysql(date1.Value)) = False Then
            iniciarCaja()
        End If
    End Sub

    Private Sub iniciarCaja()
        Try
            ' A result of 0 is taken to mean that no active account with principal = 2 exists.
            Dim idTesoreriaCuenta As Integer = cnx.DevolverCAMPO(Me.Name, "Select id_tesoreriacuenta From tesoreriacuenta Where principal = 2 and status = 1")

            If idTesoreriaCuenta = 0 Then
                ShowMessage.ShowMsg("No existe la cuenta de corte comuniquese al dpto. de sistemas", ShowMsgImage.Info)
                Return
            End If

            ' Creates a zero balance row with corte = 0 when the account has none, so the Update
            ' after the inserts has a row to change.
            If Not cnx.devolverRegistro(Me.Name, "Select id_tesoreriacuenta From tesoreriasaldo Where id_tesoreriacuenta = " & idTesoreriaCuenta & " and corte = 0") Then
                cnx.manipuladorDatos("Insert Into tesoreriasaldo set id_sucursal=" & IDSucursal & " ,id_tesoreriacuenta = " & idTesoreriaCuenta & ",importe = 0,diferencia=0,status = 1 ,fechaalta = now(),id_usuario = " & IDUsuario & " ,id_usuariosucursal = " & IDUsuarioSucursal & " ,fechareal = now(),corte = 0", False)
            End If

            If ShowMessage.ShowMsg("SE INICIARÁ CAJA DEL DÍA " & funciones.ConvertirFechaaMysql(date1.Value) & vbCrLf & "USUARIO RESPONSABLE: " & Trim(txtUsuario.Text) & ", " & vbCrLf & "CANTIDAD INICIAL DE EFECTIVO: $ " & Trim(txtCantidad.Text) & "," & vbCrLf & "REVISE QUE LOS DATOS SEAN CORRECTOS. ¿DESEA CONTINUAR?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' The amount is written with a point as decimal separator whatever the UI culture,
                ' e.g. 1500.5 becomes "1500.5".
                Dim importe As String = CDbl(Trim(txtCantidad.Text)).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ' Whatever this insert call returns is stored as IDCaja; the box's branch is the
                ' current branch.
                IDCaja = cnx.manipuladorDatos("insert into tesoreriacaja set id_sucursal='" & IDSucursal & "', id_usuario='" & IDUsuario & "', id_usuariosucursal='" & IDUsuarioSucursal & "', importe='" & importe & "',corte=0,fechaalta=now(), fechacaja='" & funciones.ConvertirFechaHoraaMysql(date1.Value) & "',status=1;", True)
                IDcajaSuc = IDSucursal
                ' A zero IDCaja skips the opening movement (type 3), the balance update and the
                ' close, so the form stays open.
                If Not IDCaja = 0 Then
                    '//Insersión en el detalle de tesoreriacajamovimiento
                    cnx.manipuladorDatos(" insert into tesoreriacajamovimiento set  id_tesoreriacaja='" & IDCaja & "',  id_tesoreriacajasucursal='" & IDcajaSuc & "',  id_sucursal='" & IDSucursal & "',  status=1,fechaalta=NOW(), fechamovimiento = '" & funciones.ConvertirFechaHoraaMysql(date1.Value) & "',  id_usuario='" & IDUsuario & "',  id_usuariosucursal='" & IDUsuarioSucursal & "',  detalle='INICIO DE CAJA',  importe='" & importe & "',id_tesoreriatipomovimiento=3;", False)
                    ' Overwrites the open balance with the opening amount instead of adding to it.
                    cnx.manipuladorDatos("Update tesoreriasaldo set importe = " & importe & ",actualizacion = now() Where corte = 0 and status = 1 and id_tesoreriacuenta = " & idTesoreriaCuenta, False)
                    ShowMessage.ShowMsg("SE INICIÓ CAJA CORRECTAMENTE.", ShowMsgImage.Info)
                    Me.Close()
                End If
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "iniciarCaja()")
        End Try
    End Sub

    ''' <summary>
    ''' Matches only the date part of fechacaja against the given string, for any user's box with
    ''' status 1. An error returns False, which lets iniciarCaja proceed.
    ''' </summary>
    Public Function cajaAbierta(ByVal fechaCaja As String) As Boolean
        Try
            '//Si existe regreso true
            '//Si noe existe regreso false
            Return cnx.devolverRegistro(Me.Name, "select id_tesoreriacaja from tesoreriacaja where date(fechacaja)='" & Trim(fechaCaja) & "' and status=1;")

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cajaAbierta()")
            Return False
        End Try
    End Function
 
    ''' <summary>
    ''' Firma and Firma2 let the worker reach Progress and Inicio through Me.Invoke, so controls are
    ''' only changed on the UI thread.
    ''' </summary>
    Public Delegate Sub Panel(ByVal Stado As Boolean)
    Private Firma As Panel = New Panel(AddressOf Progress)


    Public Delegate Sub InicioCaja(ByVal Total As Double)
    Private Firma2 As InicioCaja = New InicioCaja(AddressOf Inicio)
    Private Sub MontoInicial()
        Dim Fecha As String = funciones.ConvertirFechaaMysql(date1.Value)
        Dim total As Double = 0
        Try
            Dim r As MySql.Data.MySqlClient.MySqlDataReader
            ' One row per active selling branch. MySQL session variables let later columns reuse
            ' earlier ones within the row, giving TOTAL = ventaReal + sobrante - faltante -
            ' deposito - gasto - tarjeta. For example, sales 1000, courtesies 100, surplus 20,
            ' shortage 50, deposit 0, expenses 200 and card 300 give 900 + 20 - 50 - 0 - 200 - 300
            ' = 370. Shortages and deposits are net of payments collected the same day, and card
            ' payments include card surpluses.
            r = cnx.consulta("select s.id_sucursal,s.nombre, " & _
                " @venta := ifnull((select sum(pagototal) from venta v " & _
                " inner join caja c on (c.id_caja=v.id_caja and c.id_sucursal=v.id_cajasucursal) " & _
                " where v.status=1 and date(v.fechaalta)='" & Fecha & "' and v.id_sucursal=s.id_sucursal " & _
                " and c.corte=1 and c.status=1),0) as ventaSistema, " & _
                " @cortesia := (select sum(pagototal) from venta v " & _
                " inner join caja c on (c.id_caja=v.id_caja and c.id_sucursal=v.id_cajasucursal) " & _
                " where v.status=1 and date(v.fechaalta)='" & Fecha & "' and v.id_sucursal=s.id_sucursal " & _
                " and v.id_tipoventa=6 " & _
                " and c.corte=1 and c.status=1) as cortesias, " & _
                " @ventareal := ifnull(@venta,0) - ifnull(@cortesia,0) as ventaReal, " & _
                " @sobrante := (select sum(cantidad) from faltante where sobrante=1 and status=1 " & _
                " and date(fechafaltante)='" & Fecha & "' and id_sucursalfaltante=s.id_sucursal) AS SOBRANTE, " & _
                " @faltante := (select ifnull(sum(f.cantidad), 0) - ifnull(sum(fp.cantidad), 0) from faltante f left join faltantedetallepago fp ON f.id_faltante = fp.ID_FALTANTE " & _
                " and f.ID_SUCURSALFALTANTE = fp.id_faltantesucursal and date(f.fechafaltante) = date(fp.fechacobro) and fp.status = 1 where sobrante=0 and f.status=1 " & _
                " and date(fechafaltante)='" & Fecha & "' and id_sucursalfaltante=s.id_sucursal and tipofaltante=1) AS FALTANTE, " & _
                " @deposito := (select ifnull(sum(f.cantidad), 0) - ifnull(sum(fdp.cantidad), 0) from faltante f " & _
                " Left Join faltantedetallepago fdp ON (f.id_faltante = fdp.id_faltante and f.id_sucursalfaltante = fdp.id_faltantesucursal " & _
                " and date(f.fechafaltante) = date(fdp.fechacobro) and fdp.status = 1) where sobrante = 0 And f.status = 1 " & _
                " and date(fechafaltante) = '" & Fecha & "' and id_sucursalfaltante = s.id_sucursal and (tipofaltante = 3 or tipofaltante = 4)) AS DEPOSITO, " & _
                " @gasto := (select sum(co.gasto) from caja c " & _
                " inner join corte co on (co.id_caja = c.id_caja and co.id_sucursal=c.id_sucursal) " & _
                " where c.status=1 and co.status=1 and c.corte=1 and date(c.fechaalta)='" & Fecha & "' " & _
                " and c.id_sucursal=s.id_sucursal) as GASTOS, " & _
                " @tarjeta := ifnull((select sum(importereal) + (ifnull((select sum(cantidad) " & _
                " from faltante where sobrante = 1 And status = 1 and date(fechafaltante) = '" & Fecha & "' " & _
                " and id_sucursalfaltante = s.id_sucursal and tarjeta = 1), 0)) from venta v " & _
                " inner Join ventadetallepago vdp ON (vdp.id_venta = v.id_venta and vdp.id_ventasucursal = v.id_sucursal) " & _
                " inner Join caja c ON (c.id_caja = v.id_caja and c.id_sucursal = v.id_cajasucursal)" & _
                " where  v.status = 1 And vdp.status = 1 and date(v.fechaalta) = '" & Fecha & "'" & _
                " and v.id_sucursal = s.id_sucursal " & _
                " and vdp.ID_TIPOPAGOVENTA = 2 and c.corte = 1 and c.status = 1), 0) as PAGOTARJETA, " & _
                " @total := ifnull(@ventareal,0) + ifnull(@sobrante,0) - ifnull(@faltante,0) - ifnull(@deposito,0) " & _
                " - ifnull(@gasto,0) - ifnull(@tarjeta,0) as TOTAL " & _
                " from sucursal s " & _
                " where s.status=1 and s.venta=1;")
            If r.HasRows Then
                While r.Read
                    ' Column 10 is TOTAL, counting from id_sucursal at 0; the branch totals are
                    ' summed, and no rows leave 0.
                    total += r.GetValue(10)
                End While
            End If
            r.Close()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MontoInicial()")
        End Try

        ' These calls run even after a logged exception, so the form still unlocks, with 0 or the
        ' partial sum reached so far.
        Me.Invoke(Firma2, {total})
        Me.Invoke(Firma, {False})

    End Sub
End Class
