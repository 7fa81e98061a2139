' Lists a supplier's unpaid payables with their remaining balances, spreads a typed payment across
' them, and records it against a treasury account. Load sets up the logo and the supplier search
' helper, and Shown fills the account list and resets the date option. Typing in txtProveedor
' drives the search, and Buscar uses the supplier id held in lblIDProveedor to fill DataGridAbonos
' and the total box. Aplicar fills each row's APLICAR and PAGADO cells from txtAbono. Insertar
' asks for a reason, and only when Sucesos comes back True does Guardar write every row in one
' transaction, log an event and reload through Buscar.
Imports MySql.Data.MySqlClient
Public Class FormAbonosProveedor
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private WithEvents mClassProveedor As BusquedaGrid
    ''' <summary>
    ''' Only read and reset here: setting it True before changing txtProveedor.Text makes the next
    ''' TextChanged skip the search once, because that handler always sets it back to False.
    ''' </summary>
    Public BusquedaProv As Boolean = False
    Private Sub FormAbonosProveedor_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each row overwrites imglogo, so the last active image wins; with no row, imglogo keeps
        ' whatever it held before.
        For Each valor In dt.Rows
            imglogo = funciones.Bytes_Imagen(valor(0))
        Next
        PictureBox2.Image = imglogo
        mClassProveedor = New BusquedaGrid
        With mClassProveedor
            .Iniciar(txtProveedor, DataGridBusquedaProveedor)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 50
        End With
    End Sub
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        funciones.GuardarExcel(ProgressBarAreas, DataGridAbonos, lblPorcentaje, "", True, True)
    End Sub

    Public Sub Buscar()

        Try
            Dim dato As MySqlDataReader
            DataGridAbonos.Rows.Clear()

            ' The label text is converted to Integer, so an empty or non-numeric id throws; the
            ' catch only logs it, leaving the grid cleared and the total box unchanged.
            Dim proveedor As Integer = lblIDProveedor.Text
            ' DEUDA is the payable's total less the sum of its active abonos, both truncated to 2
            ' decimals. With a total of 150.00 and abonos of 40.00 and 10.00, anticipo is 50.00
            ' and DEUDA is 100.00. Only unpaid, active payables of this supplier are returned.
            dato = cnx.consulta(" select razonsocial,date(c.fechaalta), co.factura as factura, " & _
                " c.id_cuentaporpagar, " & _
                " @total := truncate(c.total,2) as TOTAL,  " & _
" @abono := ifnull((select truncate(sum(abono),2) from cuentaporpagarabono " & _
" where id_cuentaporpagar=c.id_cuentaporpagar and id_sucursal = c.id_sucursal and status=1 ),0) as anticipo, " & _
" truncate((@total - @abono),2) as DEUDA, c.id_sucursal  " & _
" from cuentaporpagar c " & _
" inner join proveedor p on (c.id_proveedor =p.id_proveedor) " & _
" inner join compra co on (co.id_compra = c.id_compra and co.id_sucursal = c.id_sucursal) " & _
" /*left join compragasto cg on (cg.id_compragasto = c.id_compragasto and cg.id_sucursal = c.id_sucursal)*/ " & _
" where pagado = 0 " & _
" and c.id_proveedor = " & proveedor & " " & _
" and c.status=1 order by c.id_cuentaporpagar;")

            If (dato.HasRows = True) Then
                While dato.Read
                    ' Values go in by position, so the grid's column order must match this list;
                    ' id_sucursal, at reader index 7, goes before the amounts, and the two
                    ' trailing zeros start each row with nothing applied.
                    DataGridAbonos.Rows.Add(proveedor, dato.GetValue(0), dato.GetValue(1), dato.GetValue(2), dato.GetValue(3), dato.GetValue(7), dato.GetValue(4), dato.GetValue(5), dato.GetValue(6), 0, 0)
                End While
            End If
            dato.Close()
            cnx.Desconectar()
            ' Reached only after a successful load, so txtTotalDeuda always reflects the rows now
            ' in the grid.
            MostrarTotales()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Buscar()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Buscar()")
        End Try
    End Sub
    ''' <summary>
    ''' Adds the TOTAL cell of every row with late binding. Rows of 100 and 50 give 150, and an
    ''' empty grid gives 0. AplicarAbono checks the payment against this figure.
    ''' </summary>
    Private Sub MostrarTotales()
        Dim total As Decimal = 0
        For Each row In DataGridAbonos.Rows
            total = total + row.Cells("TOTAL").Value
        Next
        txtTotalDeuda.Text = total
    End Sub
    Private Sub AplicarAbono()
        Dim abono As Decimal = 0
        Dim total As Decimal = 0
        ' Empty text leaves the payment at 0, so applying then sets every row's APLICAR and PAGADO
        ' to 0.
        If txtAbono.Text.Length > 0 Then
            abono = txtAbono.Text
            total = abono
        End If
        ' An empty total is treated as 0 so the comparison below has a number to convert.
        If txtTotalDeuda.Text.Length = 0 Then
            txtTotalDeuda.Text = 0
        End If

        ' The text is converted for the comparison, and a payment equal to the total passes. With
        ' a total of 150, a payment of 150 marks both the 100 row and the 50 row as paid.
        If abono <= txtTotalDeuda.Text Then
            ' Spreads the payment over rows in grid order, which is id_cuentaporpagar order,
            ' against each row's remaining balance. With balances 100 and 50 and a payment of 120,
            ' the first row gets 100 with PAGADO 1, and the second gets 20 with PAGADO 0. Rows the
            ' payment does not reach are set back to 0, so an earlier, larger payment leaves nothing.
            For Each row In DataGridAbonos.Rows
                If total > 0 Then
                    ' The test is strict, so a payment that exactly matches the row goes to the
                    ' Else branch and marks the row paid.
                    If total < row.Cells("TOTAL").Value Then
                        row.Cells("APLICAR").Value = total
                        total = total - row.Cells("APLICAR").Value
                        row.Cells("PAGADO").Value = 0
                    Else
                        row.Cells("APLICAR").Value = row.Cells("TOTAL").Value
                        total = total - row.Cells("TOTAL").Value
                        row.Cells("PAGADO").Value = 1
                    End If
                Else
                    row.Cells("APLICAR").Value = 0
                    row.Cells("PAGADO").Value = 0
                End If
            Next
        Else
            ' The grid keeps its earlier APLICAR and PAGADO values when the payment is refused.
            funciones.Mensaje("El abono no puede ser mayor a la deuda, favor de verificar", 1)
            txtAbono.Focus()
        End If
    End Sub
    Private Sub btnAplicar_Click(sender As Object, e As EventArgs) Handles btnAplicar.Click
        AplicarAbono()
    End Sub
    ''' <summary>
    ''' Only the rows are cleared; txtTotalDeuda keeps its last value.
    ''' </summary>
    Private Sub Limpiar()
        DataGridAbonos.Rows.Clear()

    End Sub
    Private Sub txtProveedor_TextChanged(sender As Object, e As EventArgs) Handles txtProveedor.TextChanged
        If BusquedaProv = False Then
            With mClassProveedor
                ' Whitespace-only text counts as empty and drops the supplier id and the listed
                ' payables.
                If Trim(txtProveedor.Text).Length > 0 Then
                    ' Lists active suppliers with insumo = 1 whose razonsocial contains the typed
                    ' text anywhere; the text is escaped before it goes into the quoted pattern.
                    .LlenarGrid(cnx.DataTable(" select id_proveedor as clave,razonsocial, nombre,homoclave from proveedor " & _
                                        " where status=1 and insumo = 1 and  razonsocial like '%" & MySqlHelper.EscapeString(txtProveedor.Text) & "%' order by id_proveedor;"))
                    .showList()
                Else
                    lblIDProveedor.Text = ""
                    Limpiar()
                End If
            End With
        End If
        BusquedaProv = False
    End Sub

    Private Sub txtAbono_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAbono.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtAbono.Text, e)
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keys typed while the result grid has focus are copied into txtProveedor, so its TextChanged
    ''' reruns the search. Letters and digits are appended, Backspace drops the last character and
    ''' Space adds a space. Other keys change nothing.
    ''' </summary>
    Private Sub DataGridBusquedaProveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaProveedor.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtProveedor.Text = txtProveedor.Text & e.KeyChar
            ElseIf (e.KeyChar = Convert.ToChar(Keys.Back)) Then
                If (txtProveedor.Text.Length > 0) Then
                    txtProveedor.Text = Mid(txtProveedor.Text, 1, Len(txtProveedor.Text) - 1)
                End If
            ElseIf (e.KeyChar = Convert.ToChar(Keys.Space)) Then
                txtProveedor.Text = txtProveedor.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaProveedor_KeyPress")
        End Try
    End Sub
    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        MostrarMotivo(False)
    End Sub
    Private Sub MostrarMotivo(_Cancelar As Boolean)
        Try
            ' The reason types are those whose clave equals this form's name.
            FormMotivoSucesos.llenadoCombos("Select id_tiposuceso as ID, descripcion From tipo_suceso Where clave = '" & Me.Name & "'", _
                           "Select id_motivo as ID, motivo as descripcion From sucesos_motivos ")
            If _Cancelar = True Then
                FormMotivoSucesos.Titulo = "Motivo de la cancelación del Abono"
            Else
                FormMotivoSucesos.Titulo = "Motivo del Abono"
            End If
            FormMotivoSucesos.ShowDialog()
            ' Guardar runs only for a normal payment after the dialog has set Sucesos; the
            ' cancellation branch does nothing. An exception rethrown by Guardar is logged here
            ' and shown as a generic alert.
            If (Sucesos = True) Then
                If _Cancelar = True Then
                Else
                    Guardar()
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarMotivo")
            ShowMessage.ShowMsg("Error al cargar la información", ShowMsgImage.Alert)
        End Try
    End Sub
    Private Sub Guardar()
        Dim sql As String = ""
        Dim idSucSuc As Integer
        Dim importe As Double

        If funciones.MensajeRespuesta("¿Desea guardar el abono a proveedor?. (NOTA: El abono que sea igual a la deuda se guardara como pagada)") = MsgBoxResult.Ok Then

            ' The open balance (corte = 0) of the chosen account, read once before any row is
            ' written.
            importe = cnx.DevolverCAMPO(Me.Name, "Select importe From tesoreriaSaldo Where id_tesoreriacuenta = " & ComboCuenta.SelectedValue & " And corte = 0 And status = 1")


            ' This fragment goes into every abono insert, giving either the picked date or the
            ' server's now().
            If CheckFecha.Checked = True Then
                sql = " FECHAABONO = '" & funciones.ConvertirFechaaMysql(DateTimeFecha.Text) & "',  "
            Else
                sql = " FECHAABONO = now(), "
            End If


            ' importe is read once before the loop. Each row is checked against it before that
            ' row's update and insert run, and what the row takes from the account comes off it.
            ' All rows are written in one transaction: a refused row or a failed write undoes the
            ' rows before it, so nothing is paid unless every row is.
            cnx.ConectarTransaccion()
            cnx.iniciarTransaccion()
            Try
                For Each Fila In DataGridAbonos.Rows
                    ' Rows with nothing applied are skipped, so they add no abono, no balance
                    ' change and no payment mark.
                    If Fila.cells("APLICAR").value > 0 Then
                        If importe < Fila.cells("APLICAR").value Then
                            ShowMessage.ShowMsg("No tiene saldo suficiente en la cuenta " & ComboCuenta.Text & " para realizar el pago", ShowMsgImage.Critical)
                            cnx.deshacerTransaccion()
                            cnx.DesconectarTransaccion()
                            ' Reloading replaces the rows and drops the APLICAR values just typed.
                            Buscar()
                            Exit Sub
                        End If

                        'Disminuimos el saldo de la cuenta 
                        cnx.manipuladorDatosConTransaccion("Update tesoreriasaldo Set importe = importe - " & Fila.cells("APLICAR").value & " Where id_tesoreriacuenta = " & ComboCuenta.SelectedValue & " And corte = 0", False)
                        ' With 120 in the account and rows applying 100 and 20, importe goes to
                        ' 20, then to 0, and both rows pass. With 110, the second row fails the
                        ' check and the first row's update is undone.
                        importe = importe - Fila.cells("APLICAR").value

                        ' TOTAL stores the row's balance before this payment, and ABONO stores the
                        ' amount taken off it.
                        cnx.manipuladorDatosConTransaccion(" INSERT INTO cuentaporpagarabono set " & _
                        " id_sucursal =" & Fila.cells("ID_SUCURSAL").value & ", " & _
                        " TOTAL = " & Fila.cells("DEUDA").value & ", " & _
                        " ABONO = " & Fila.cells("APLICAR").value & "," & sql & _
                        " ID_CUENTAPORPAGAR = " & Fila.cells("CXP").value & ", " & _
                        " ID_CUENTAPORPAGARSUCURSAL = " & Fila.cells("ID_SUCURSAL").value & ",  " & _
                        " ID_USUARIO = " & IDUsuario & ", " & _
                        " ID_USUARIOSUCURSAL = " & IDUsuarioSucursal & ", " & _
                        " STATUS = 1,   " & _
                        " FECHAALTA = now()" & _
                        " ;", False)
                        ' PAGADO is 1 only when AplicarAbono covered the whole row; the payable is
                        ' then closed, so the next Buscar leaves it out.
                        If Fila.cells("PAGADO").value > 0 Then
                            cnx.manipuladorDatosConTransaccion("UPDATE cuentaporpagar set " & _
                            " PAGADO = 1, " & _
                            " FECHAPAGO = NOW(), " & _
                            " ID_USUARIOPAGA = " & IDUsuario & ", " & _
                            " ID_USUARIOPAGASUCURSAL =" & IDUsuarioSucursal & ", " & _
                            " ACTUALIZACION  = NOW()" & _
                            " WHERE " & _
                            " ID_CUENTAPORPAGAR = " & Fila.cells("CXP").value & " AND " & _
                            " ID_SUCURSAL = " & Fila.cells("ID_SUCURSAL").value & "  " & _
                            " ;", False)
                        End If
                    End If
                Next
                cnx.finalizarTransaccion()
                cnx.DesconectarTransaccion()
            Catch ex As Exception
                cnx.deshacerTransaccion()
                cnx.DesconectarTransaccion()
                Throw
            End Try

            ' This runs after the commit, so a failure here or in GuardarSuceso leaves the
            ' payments saved and unlogged.
            idSucSuc = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion from tipo_suceso where id_tiposuceso = " & SucesosID)


            cnx.GuardarSuceso(IDSucursal, _
                              "ADMINISTRATIVO", _
                              Me.Name, _
                              "ABONOS A PROVEEDOR", _
                              idSucSuc, _
                              IDSucesosMotivo, _
                              "ABONO A PROVEEDOR: " & txtProveedor.Text, _
                              IDUsuario, _
                              IDUsuarioSucursal)


            ' The reload drops fully paid payables and shows the new balances of the rest.
            Buscar()
        End If
    End Sub

    Private Sub CheckFecha_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFecha.CheckedChanged
        If CheckFecha.Checked = True Then
            DateTimeFecha.Enabled = True
        Else
            ' Unchecking goes through LimpiarCheck, which also puts the picker back to today.
            LimpiarCheck()
        End If
    End Sub
    Private Sub LimpiarCheck()
        CheckFecha.Checked = False
        DateTimeFecha.Enabled = False
        ' Today's date comes from the database server, not the local clock.
        DateTimeFecha.Value = CDate(cnx.DevolverCAMPO(Me.Name, "select date(now())"))
    End Sub

    Private Sub FormAbonosProveedor_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        cnx.LlenarCombo("Select id_tesoreriacuenta,descripcion from tesoreriacuenta where status = 1", ComboCuenta, "descripcion", "id_tesoreriacuenta")
        ' Sets the starting state: no chosen date, picker disabled and showing the server's date.
        LimpiarCheck()
    End Sub

    Private Sub txtProveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProveedor.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub btnAplicar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles btnAplicar.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub btnBuscarProveedor_Click(sender As Object, e As EventArgs) Handles btnBuscarProveedor.Click

    End Sub
End Class
