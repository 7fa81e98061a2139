Imports MySql.Data.MySqlClient
Imports System.Data
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
''' <summary>
''' Builds a credit note against a supplier purchase: the user picks a recent purchase, types
''' quantities to return in the grid, and saving records the note and adjusts stock, the purchase
''' and its account payable. btnBuscarCompra_Click fills txtID and lblIDCompraSuc, then
''' MostrarCompra loads the purchase into DataGridCompra through the shared compra object and looks
''' up its account payable and any active note. Editing the return column runs CellEndEdit, which
''' recomputes that row and then CalcularTotales, which refreshes the total textboxes from compra.
''' TSGuardar_Click validates and opens panelDetalles; btnGuardar_Click then writes everything from
''' those textbox totals and prints through imprimirNotaCredito, which TSReimprimir_Click also uses.
''' </summary>
Public Class FormNotaCredito

    Dim cnx As New ClassConexion
    Dim inventario As New ClassInventario
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Shared by MostrarCompra, which loads the purchase through it, and CalcularTotales, which
    ''' zeroes and re-accumulates its dSUBTOTAL, dDESCUENTO and dIVA on every recalculation.
    ''' </summary>
    Dim compra As New ClassCompra

    ''' <summary>
    ''' Returns the form to its empty state: reprint hidden, save shown, detail panel closed, grid
    ''' emptied and every total reset to "0.00". It runs on Shown, on btnNuevo, before each search,
    ''' after a successful save or reprint, and when a purchase fails to load.
    ''' </summary>
    Private Sub Limpiar()

        TSReimprimir.Visible = False
        TSGuardar.Visible = True

        panelDetalles.Visible = False
        DataGridCompra.Rows.Clear()
        txtID.Clear()
        txtProveedor.Clear()
        txtFecha.Clear()
        txtFactura.Clear()
        txtStatus.Clear()
        txtDescuentoCompra.Text = "0.00"
        txtIVACompra.Text = "0.00"
        txtSubtotalCompra.Text = "0.00"
        txtTotalCompra.Text = "0.00"
        txtMotivo.Text = ""
        txtContrarecibo.Clear()
        ' lbIDCxp and lbIDCxpSucursal hold the account payable keys that btnGuardar_Click uses in
        ' its cuentaporpagar update.
        lbIDCxp.Clear()
        lbIDCxpSucursal.Text = ""

        ' txtPagada holds "SI" or "NO" from the account payable query, and TSGuardar_Click refuses
        ' to continue when it reads "SI".
        txtPagada.Clear()
    End Sub

    ''' <summary>
    ''' Expects txtID and lblIDCompraSuc to be filled already, normally by the search dialog. The
    ''' purchase id is passed both as folio and as id to the compra loader.
    ''' </summary>
    Sub MostrarCompra()
        Dim Reader As MySqlDataReader = Nothing

        Try

            With compra
                .sFOLIO = txtID.Text
                .iID_SUCURSAL = lblIDCompraSuc.Text
                .iID_COMPRA = txtID.Text
                ' The loader fills the grid and the compra properties; when it returns False the
                ' form is cleared and nothing else runs.
                If .CargarCompraNotaCredito(DataGridCompra, compra.CompraTable) = True Then
                    TSGuardar.Visible = True
                    txtID.Text = .iID_COMPRA
                    txtFecha.Text = .daFECHACOMPRA
                    txtTotalCompra.Text = .dTotal
                    txtSubtotalCompra.Text = .dSUBTOTAL
                    txtDescuentoCompra.Text = .dDESCUENTO
                    txtIVACompra.Text = .dIVA
                    txtFactura.Text = .sFACTURA
                    txtProveedor.Text = .sNOMBREPROVEEDOR
                    txtFecha.Text = .daFECHACOMPRA
                    ' A status of 0 marks a cancelled purchase and hides save; otherwise the
                    ' status text depends on whether it was invoiced.
                    If .iSTATUS = 0 Then
                        txtStatus.Text = "CANCELADA"
                        TSGuardar.Visible = False
                    Else
                        If .iFACTURADO = 1 Then
                            txtStatus.Text = "FACTURADA"
                        Else
                            txtStatus.Text = "PENDIENTE"
                        End If
                    End If


                    ' se activan las columnas de captura 
                    CANTIDAD.ReadOnly = False
                    PIEZAS.ReadOnly = False
                    RANGO.ReadOnly = False
                    txtID.Enabled = False
                Else
                    ShowMessage.ShowMsg("El número de factura no existe", ShowMsgImage.Info)
                    Limpiar()
                    Exit Sub
                End If
            End With
            ' Only account payable rows with a nonzero status are read. If several match, each
            ' pass of the loop overwrites the fields, so the last row returned is the one kept.
            Reader = cnx.consulta("select  id_cuentaporpagar,id_sucursal,if(contrarecibo=1,'REALIZADO','PENDIENTE') as contrarecibo,if(pagado=1,'SI','NO') as pagado from cuentaporpagar where id_compra='" & Trim(txtID.Text) & "' and id_comprasucursal='" & Trim(lblIDCompraSuc.Text) & "' and status<>0;")
            If Reader.HasRows Then
                While Reader.Read
                    lbIDCxp.Text = If(Not IsNothing(Reader.GetValue(0)), Reader.GetValue(0), "")
                    lbIDCxpSucursal.Text = If(Not IsNothing(Reader.GetValue(1)), Reader.GetValue(1), "")
                    txtContrarecibo.Text = If(Not IsNothing(Reader.GetValue(2)), Reader.GetValue(2), "")
                    txtPagada.Text = If(Not IsNothing(Reader.GetValue(3)), Reader.GetValue(3), "")

                End While
            End If
            ' The reader is closed and the connection released before devolverRegistro opens its
            ' own query.
            Reader.Close()
            cnx.Desconectar()


            ' An active note (status=1) for this purchase switches the form to reprint-only mode
            ' with a read-only grid. This check runs after the status branch, so its TSGuardar
            ' setting is the one that stands.
            If cnx.devolverRegistro(Name, "select id_notacredito from notacredito where id_compra='" & Trim(txtID.Text) & "' and id_comprasucursal='" & Trim(lblIDCompraSuc.Text) & "' and status=1 limit 1;") Then
                TSReimprimir.Visible = True
                DataGridCompra.ReadOnly = True
                TSGuardar.Visible = False
            Else
                TSReimprimir.Visible = False
                DataGridCompra.ReadOnly = False
                TSGuardar.Visible = True

            End If

            'alterna los colores del grid
            funciones.AlternarColoresGrid(DataGridCompra)
            DataGridCompra.Focus()
        Catch ex As MySqlException
            ' Both catch blocks close the reader if it was opened and then log under the form
            ' name. No message is shown to the user.
            If Reader IsNot Nothing Then Reader.Close()
            cnx.Log(ex.Message, Name, "MostrarCompra")
        Catch ex As Exception
            If Reader IsNot Nothing Then Reader.Close()
            cnx.Log(ex.Message, Name, "MostrarCompra")
        End Try
    End Sub

    ''' <summary>
    ''' Fills a DataSetNotaCredito with the note header and its detail lines and binds it to the
    ''' report. It returns True only when a printer name was available and one copy was sent to it.
    ''' </summary>
    Private Function imprimirNotaCredito(ByVal idNota As Integer, ByVal idNotaSuc As Integer) As Boolean
        Dim crNota As New CRNotaCredito
        Dim dtNota As DataSet = New DataSetNotaCredito
        ' This value is overwritten by selecImpresora before it is checked, so the printer
        ' actually used is the one that call returns.
        Dim Impresora As String = cnx.DevolverCAMPO(Name, "select NOMBRETERMICA from impresora;")

        Try
            dtNota.Reset()
            cnx.DataAdapter("SELECT n.id_notacredito as folio,n.fechaalta as fecha,c.folio as folio_compra,c.factura, p.nombre as proveedor, n.importe as totalnota, concat(u.nombre,' ',ifnull(u.apellido,'')) as usuario,c.total as totalfactura FROM notacredito n  inner join compra c on (c.id_compra=n.id_compra and c.id_sucursal=n.id_comprasucursal)  inner join proveedor p on (c.id_proveedor=p.id_proveedor) inner join usuario u on (u.id_usuario=n.id_usuario and u.id_sucursal =n.id_usuariosucursal) where n.id_notacredito='" & idNota & "' and n.id_sucursal='" & idNotaSuc & "'").Fill(dtNota, "notacredito")
            ' Quantities with a fractional part are truncated to three decimals and whole
            ' quantities to none, so the report shows 2.5 as 2.500 and 3.000 as 3.
            cnx.DataAdapter("SELECT id_notacreditodetalle as foliodetalle,n.id_notacredito as folio,if(mod(n.cantidad,1) > 0 ,truncate(n.cantidad,3),truncate(n.cantidad,0)) as cantidad, a.nombre as articulo,n.importe from  notacreditodetalle n inner join articulo a on (a.id_articulo=n.id_articulo) where n.id_notacredito='" & idNota & "' and n.id_notacreditosucursal='" & idNotaSuc & "'").Fill(dtNota, "notacreditodetalle")

            crNota.Refresh()
            crNota.SetDataSource(dtNota)

            ' The report is also handed to FormReporte's viewer, although this method only prints
            ' it and does not show that form.
            FormReporte.CrystalReportViewer1.ReportSource = crNota


            Impresora = funciones.selecImpresora(Nothing)


            ' A blank printer name skips printing and returns False. In both branches the report
            ' and dataset are disposed before returning.
            If Trim(Impresora).Length > 0 Then
                crNota.PrintOptions.PrinterName = Impresora
                ' Prints one copy, without collating, with 0 and 0 as the page range.
                crNota.PrintToPrinter(1, False, 0, 0)
                crNota.Refresh()
                crNota.Dispose()
                dtNota.Dispose()
                crNota.Close()
                Return True
            Else
                crNota.Refresh()
                crNota.Dispose()
                dtNota.Dispose()
                crNota.Close()
                Return False
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "imprimirNotaCredito(" & idNota & ")")
            Return False
        End Try
    End Function

    Private Sub FormNotaCredito_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Also reached through the Escape key, because KeyDown calls PerformClick on this button.
    ''' </summary>
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnBuscarCompra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarCompra.Click
        Try
            Limpiar()
            Dim filtroFechas As String = ""
            ' Limits the search to purchases made on or after the most recent Thursday strictly
            ' before today. MySQL DAYOFWEEK counts Sunday as 1, so subtracting (DAYOFWEEK-5) days
            ' lands on this week's Thursday; if that is today or later, seven more days go back.
            ' On a Wednesday this gives the previous day's Thursday plus 6 more days back, on a
            ' Friday it gives yesterday, and on a Thursday it gives a week ago.
            filtroFechas = " and date(c.fechaalta) >=  if(DATE_ADD(date(now()), INTERVAL -(DAYOFWEEK(date(now()))-5) DAY) >=  date(now()) ,   DATE_ADD(date(now()), INTERVAL -(DAYOFWEEK(date(now()))-5) - 7 DAY) ,  DATE_ADD(date(now()), INTERVAL -(DAYOFWEEK(date(now()))-5) DAY) ) "
            ' The search dialog writes the chosen purchase's branch into lblIDCompraSuc and its id
            ' into txtID. An empty txtID afterwards means nothing was picked, so nothing is
            ' loaded.
            ClassBusquedas.MuestraProveedor(cnx.DataTable("select c.id_compra as no,c.id_sucursal as sucursal,nombre, c.factura, date(c.fechaalta) as fecha,  c.total, c.folio  from compra c  inner join proveedor p on (p.id_proveedor = c.id_proveedor)  where c.status <> 0 and p.proveedorsucursal=0  " & filtroFechas & " order by id_compra desc;"), lblIDCompraSuc, txtID, 1, 0, Me, 5)
            If txtID.Text.Length > 0 Then
                MostrarCompra()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "btnBuscarProveedor_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "btnBuscarProveedor_Click")
        End Try
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        Limpiar()
    End Sub

    ''' <summary>
    ''' Only edits to column 20 are handled; the inline comment marks it as the return column. Any
    ''' other column is ignored here.
    ''' </summary>
    Private Sub DataGridCompra_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridCompra.CellEndEdit
        Dim columna As Integer = DataGridCompra.CurrentCell.ColumnIndex
        Dim RegistroActual As DataGridViewRow
        Dim Cantidad, Piezas, Rango, Devolver As Decimal
        Devolver = 0
        Try
            If columna = 20 Then 'si se edito la columna de los devolucion
                Dim Devuelto As Decimal
                Devuelto = 0
                If Not DataGridCompra.CurrentCell.Value Is Nothing Then
                    ' An empty cell becomes 0, and the normalized decimal is written back so later
                    ' reads of the cell get a number.
                    Devuelto = CDec(DataGridCompra.CurrentCell.Value.ToString)
                End If
                DataGridCompra.CurrentCell.Value = Devuelto
                RegistroActual = DataGridCompra.CurrentRow
                ' The quantity, pieces and range factors each default to 1 when their cell is
                ' DBNull or blank. When a cell has a value, it is read by column index rather than
                ' by name.
                If RegistroActual.Cells("CANTIDAD").Value IsNot DBNull.Value Then
                    If Trim(RegistroActual.Cells("CANTIDAD").Value) <> "" Then
                        Cantidad = DataGridCompra.Item(2, DataGridCompra.CurrentRow.Index).Value
                    Else
                        Cantidad = 1
                    End If
                Else
                    Cantidad = 1
                End If

                If RegistroActual.Cells("PIEZAS").Value IsNot DBNull.Value Then
                    If Trim(RegistroActual.Cells("PIEZAS").Value) <> "" Then
                        Piezas = DataGridCompra.Item(5, DataGridCompra.CurrentRow.Index).Value
                    Else
                        Piezas = 1
                    End If
                Else
                    Piezas = 1
                End If

                If RegistroActual.Cells("RANGO").Value IsNot DBNull.Value Then
                    If Trim(RegistroActual.Cells("RANGO").Value) <> "" Then
                        Rango = DataGridCompra.Item(8, DataGridCompra.CurrentRow.Index).Value
                    Else
                        Rango = 1
                    End If
                Else
                    Rango = 1
                End If


                'calculamos las  unidades a devolver a partir de la captura del devuelto
                If RegistroActual.Cells("DEVOLVER").Value IsNot DBNull.Value Then
                    If Trim(RegistroActual.Cells("DEVOLVER").Value) <> "" Then
                        Devolver = DataGridCompra.Item(20, DataGridCompra.CurrentRow.Index).Value
                    Else
                        Devolver = 0
                    End If
                Else
                    Devolver = 0
                End If

                ' The return cannot exceed the row's total units. For example, quantity 2, pieces
                ' 12 and range 1 give 24 units, so 30 is rejected, the cell is blanked and the
                ' handler exits before recalculating.
                If Devolver > (Cantidad * Piezas * Rango) Then

                    ShowMessage.ShowMsg("LA CANTIDAD A DEVOLVER NO PUEDE SER MAYOR " & vbNewLine & "A LA CANTIDAD DE LA FACTURA", ShowMsgImage.Alert)

                    DataGridCompra.Item(20, DataGridCompra.CurrentRow.Index).Value = ""

                    Exit Sub
                End If

                'actualizamos las unidades de inventario
                DataGridCompra.Item(9, DataGridCompra.CurrentRow.Index).Value = Format((Cantidad * Piezas * Rango), "##,####0.0000")
                'calculamos el costo unitario para actualizar el precio unitario y el importe correcto.
                DataGridCompra.Item(10, DataGridCompra.CurrentRow.Index).Value = CDec(DataGridCompra.Item(13, DataGridCompra.CurrentRow.Index).Value.ToString) / CDec(DataGridCompra.Item(9, DataGridCompra.CurrentRow.Index).Value.ToString)
                Dim CostoUnitario As Decimal = DataGridCompra.Item(10, DataGridCompra.CurrentRow.Index).Value
                DataGridCompra.Item(10, DataGridCompra.CurrentRow.Index).Value = Format(CostoUnitario, "##,####0.0000")
                DataGridCompra.Item(16, DataGridCompra.CurrentRow.Index).Value = 1 ' ponemos la bandera de editado 
                ' Column 12 becomes column 23 plus unit cost times the returned quantity. For
                ' example, a return of 3 at 20.0000 adds 60 to column 23's value. Column 16 set to
                ' 1 just above marks the row as edited.
                DataGridCompra.Item(12, DataGridCompra.CurrentRow.Index).Value = DataGridCompra.Item(23, DataGridCompra.CurrentRow.Index).Value + (DataGridCompra.Item(10, DataGridCompra.CurrentRow.Index).Value * Devolver)

                'Calcular Totales De Todo 
                CalcularTotales()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "DataGridCompra_CellEndEdit")

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridCompra_CellEndEdit")

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the purchase totals from the grid. It zeroes compra's accumulators, lets
    ''' compra.CalcularTotales add each row whose ELIMINADO is 0, then copies the sums into the
    ''' textboxes with two decimals. btnGuardar_Click later saves those textbox values as the new
    ''' purchase and account payable totals.
    ''' </summary>
    Private Sub CalcularTotales()
        Dim Fila As Object
        Try
            compra.dSUBTOTAL = 0
            compra.dDESCUENTO = 0
            compra.dIVA = 0
            ' sumar el total de la factura 
            For Each Fila In DataGridCompra.Rows
                If Fila.cells("ELIMINADO").value = 0 Then
                    compra.CalcularTotales(Fila.Cells("IMPORTE").Value, Fila.Cells("IVA").Value, Fila.Cells("TIPODESCUENTO").Value, Fila.cells("DESCUENTO").value)
                End If
            Next
            txtSubtotalCompra.Text = Format(compra.dSUBTOTAL, "##,##0.00")
            txtDescuentoCompra.Text = Format(compra.dDESCUENTO, "##,##0.00")
            txtIVACompra.Text = Format(compra.dIVA, "##,##0.00")
            ' Total is subtotal plus IVA minus discount. For example, 1,000.00 + 160.00 − 50.00
            ' shows 1,110.00.
            txtTotalCompra.Text = Format(compra.dSUBTOTAL + compra.dIVA - compra.dDESCUENTO, "##,##0.00")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "CalcularTotales()")
        End Try
    End Sub

    ''' <summary>
    ''' Commits each change to the current cell as soon as it becomes dirty, so the value is pushed
    ''' into the cell without waiting for the user to leave it.
    ''' </summary>
    Private Sub DataGridCompra_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridCompra.CurrentCellDirtyStateChanged
        If DataGridCompra.IsCurrentCellDirty Then
            DataGridCompra.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub DataGridCompra_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridCompra.EditingControlShowing
        Dim columna As Integer = DataGridCompra.CurrentCell.ColumnIndex
        If columna = 20 Then 'si se edito la columna de los devolucion

            ' DataGridView reuses its editing TextBox between edits, so the handler is removed
            ' before it is added to keep it from being attached more than once.
            Dim validar As TextBox = e.Control
            RemoveHandler validar.KeyPress, AddressOf validar_Keypress
            AddHandler validar.KeyPress, AddressOf validar_Keypress
        End If

    End Sub

    ''' <summary>
    ''' Lets only digits, backspace and one decimal point into the return column. After "2.5" is
    ''' typed, a second "." is swallowed because the text already contains one.
    ''' </summary>
    Private Sub validar_Keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim columna As Integer = DataGridCompra.CurrentCell.ColumnIndex
        If columna = 20 Then
            Dim key As Char = e.KeyChar
            Dim textbox As TextBox = sender

            If Char.IsNumber(key) Or key = ChrW(Keys.Back) Or (key = "." And Not textbox.Text.Contains(".")) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the first stage of saving. It refuses when inventory capture is pending, when no
    ''' purchase or no grid rows are loaded, when an active note already exists, when the account is
    ''' paid, or when no row has a positive return. If every check passes, it locks the form and
    ''' opens panelDetalles, where btnGuardar_Click completes the save and btnRegresar_Click cancels
    ''' it.
    ''' </summary>
    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        If inventario.fnInventarioCapturado(Name, IDSucursal, NombreSucursal) = False Then Exit Sub
        Dim registro As DataGridViewRow
        Dim devuelveAlgo As Boolean = False
        Try
            If Trim(txtID.Text).Length = 0 Then
                ShowMessage.ShowMsg("NO SE HA SELECCIONADO LA COMPRA CORRECTAMENTE.", ShowMsgImage.Alert)
                Exit Sub
            End If

            If DataGridCompra.RowCount <= 0 Then
                ShowMessage.ShowMsg("NO SE HAN CARGADO CORRECTAMENTE LOS DATOS DE LA COMPRA", ShowMsgImage.Alert)
                Exit Sub
            End If

            If cnx.devolverRegistro(Name, "select id_notacredito from notacredito where id_compra='" & Trim(txtID.Text) & "' and id_comprasucursal='" & Trim(lblIDCompraSuc.Text) & "' and status=1 limit 1;") Then
                ShowMessage.ShowMsg("YA SE HA CREADO UNA NOTA DE CRÉDITO " & vbNewLine & "PARA LA FACTURA QUE ESTA CONSULTANDO.", ShowMsgImage.Alert)
                Exit Sub
            End If

            For Each registro In DataGridCompra.Rows


                ' Convert.ToString turns a null or DBNull cell into "", so blank return cells are
                ' skipped before the numeric comparison. The loop stops at the first positive
                ' return.
                If Trim(Convert.ToString(registro.Cells("DEVOLVER").Value)) <> "" Then
                    If registro.Cells("DEVOLVER").Value > 0 Then
                        devuelveAlgo = True
                        Exit For
                    End If
                End If
            Next

            '''''  VALIDAR PAGO CUENTA 
            If Trim(txtPagada.Text) = "SI" Then
                ShowMessage.ShowMsg("LA CUENTA POR PAGAR YA SE HA PAGADO, NO SE PUEDE CONTINUAR. LO SENTIMOS.", ShowMsgImage.Alert)
                Exit Sub
            End If

            If Not devuelveAlgo Then
                ShowMessage.ShowMsg("NO SE HA DEVUELTO NINGÚN PRODUCTO DE LA FACTURA.", ShowMsgImage.Alert)
                DataGridCompra.Focus()
                Exit Sub
            End If

            ' Keeps the grid, new, save and exit controls disabled while the motive panel is open.
            ' btnGuardar_Click and btnRegresar_Click both turn them back on.
            DataGridCompra.Enabled = False
            btnNuevo.Enabled = False

            TSGuardar.Enabled = False
            TSSalir.Enabled = False

            funciones.Centrar(panelDetalles)
            panelDetalles.Visible = True
            txtMotivo.Focus()

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TSGuardar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the writes in this order: note header, inventory adjustment header, one note detail and
    ''' one inventory detail per returned row, the note total, the purchase totals, the purchase
    ''' detail rows, and the account payable. Each statement is sent on its own call. comentario
    ''' records the last step reached, and the catch log includes it so a failure shows how far the
    ''' sequence went.
    ''' </summary>
    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Dim idNota As Integer = 0
        Dim FOLIOMOVIMIENTO As String = ""
        Dim idmovimiento As Integer = 0
        Dim descuento As Decimal = 0
        Dim comentario As String = ""
        Dim importenc As Decimal = 0
        Try
            If Trim(txtMotivo.Text).Length = 0 Then
                ShowMessage.ShowMsg("ESCRIBA EL MOTIVO POR EL CUAL " & vbNewLine & "SE CREA LA NOTA DE CRÉDITO." & vbNewLine & "POR FAVOR", ShowMsgImage.Alert)
                txtMotivo.Focus()
                Exit Sub
            End If

            If ShowMessage.ShowMsg("SE REGISTRARÁ UNA NOTA DE CRÉDITO " & vbNewLine & "A LA COMPRA CON FOLIO: " & Trim(txtID.Text) & vbNewLine & "SE ACTUALIZARÁ EL IMPORTE TOTAL DE LA COMPRA, " & vbNewLine & "Y EL IMPORTE TOTAL DE LA CUENTA POR PAGAR." & vbNewLine & "REVISE QUE LOS DATOS SEAN CORRECTOS " & vbNewLine & "ANTES DE CONTINUAR.", "¿DESEA CONTINUAR?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1, "Corfimación Nota de Crédito") = Windows.Forms.DialogResult.No Then
                btnRegresar.Focus()
                Exit Sub
            End If
            ' The note is inserted with importe 0 first so that its returned id can key the detail
            ' rows. The real amount is written once the loop has summed it.
            idNota = cnx.manipuladorDatos("insert into notacredito set id_sucursal='" & IDSucursal & "', id_compra='" & Trim(txtID.Text) & "',id_comprasucursal='" & Trim(lblIDCompraSuc.Text) & "',importe='0.00',fechaentrega=now(),justificacion='" & MySqlHelper.EscapeString(Trim(txtMotivo.Text)) & "', id_usuario='" & IDUsuario & "', id_usuariosucursal='" & IDUsuarioSucursal & "', fechaalta=now(),status=1;", True)
            comentario = "SE INSERTO LA NOTA DE CREDITO CON ID: " & idNota


            ' se inserta el movimiento de inventario de ajuste 
            FOLIOMOVIMIENTO = cnx.DevolverCAMPO(Name, "select ID_TIPOMOVIMIENTOINVENTARIO from tipomovimientoinventario where tipooperacion=2 and ajuste=1 limit 1;")
            If Trim(FOLIOMOVIMIENTO).Length = 0 Then
                FOLIOMOVIMIENTO = "0"
            End If
            ' The inventory movement uses the purchase's branch, while the note uses the current
            ' IDSucursal. It links back to the note through tabla and id_tabla.
            idmovimiento = cnx.manipuladorDatos("insert into inventariomovimiento set id_sucursal='" & Trim(lblIDCompraSuc.Text) & "', id_tipomovimientoinventario='" & FOLIOMOVIMIENTO & "',fechaalta=now(), id_usuario='" & IDUsuario & "', id_usuariosucursal='" & IDUsuarioSucursal & "', status=1,detalles='" & MySqlHelper.EscapeString(Trim(txtMotivo.Text)) & "',tabla='NOTACREDITO',id_tabla='" & idNota & "';", True)
            comentario = "SE INSERTÓ EL MOVIMIENTO DE INVENTARIO DE AJUSTE CON ID: " & idmovimiento


            ' se inserta la nota detalle 
            For Each row As DataGridViewRow In DataGridCompra.Rows
                If Trim(Convert.ToString(row.Cells("DEVOLVER").Value)) <> "" Then
                    If row.Cells("DEVOLVER").Value > 0 Then

                        Try
                            ' The line amount is the row's unit price times the returned quantity,
                            ' for example 20.0000 × 3 = 60. If the conversion fails, the line is
                            ' still inserted with an amount of 0.
                            descuento = CDec(row.Cells("PRECIOUNITARIO").Value) * CDec(row.Cells("DEVOLVER").Value)

                            comentario = "SE CALCULO DESCUENTO " & descuento
                        Catch ex As Exception
                            descuento = 0
                            comentario = "SURGIO ERROR AL CALCULAR DESCUENTO Y SE DESCUENTA 0 PESOS "
                        End Try

                        cnx.manipuladorDatos("insert into notacreditodetalle set id_sucursal='" & IDSucursal & "'," &
                                             "id_notacredito='" & idNota & "',id_notacreditosucursal='" & IDSucursal & "'," &
                                             "cantidad='" & CDec(row.Cells("DEVOLVER").Value) & "',importe='" & descuento & "', " &
                                             "id_articulo='" & row.Cells("id_articulo").Value & "'," &
                                             "id_compradetalle='" & row.Cells("id_compradetalle").Value & "', " &
                                             "id_compradetallesucursal='" & row.Cells("id_sucursal").Value & "', " &
                                             "fechaalta=now(),status=1;", False)
                        comentario = "SE INSERTO NOTACREDITODETALLE "

                        cnx.manipuladorDatos("insert into inventariomovimientodetalle set id_sucursal='" & Trim(lblIDCompraSuc.Text) & "', " &
                                             "id_inventariomovimiento='" & idmovimiento & "', " &
                                             "id_inventariomovimientosucursal='" & Trim(lblIDCompraSuc.Text) & "', " &
                                             "id_articulo='" & row.Cells("id_articulo").Value & "',cantidad='" & CDec(row.Cells("DEVOLVER").Value) & "', " &
                                             "status=1,fechaalta=now();", False)
                        comentario = "SE INSERTO MOVIMIENTO INVENTARIO DETALLE"

                        ' Sums the line amounts into the note total. Two lines of 60 and 40 give
                        ' an importe of 100.
                        importenc = importenc + descuento
                    End If
                End If
            Next
            cnx.manipuladorDatos("update notacredito set importe='" & importenc & "' where id_notacredito='" & idNota & "' and id_sucursal='" & IDSucursal & "';", False)
            comentario = "SE ACTUALIZÓ LA NOTA DE CREDITO "

            ' se actualiza la compra
            cnx.manipuladorDatos("update compra set subtotal='" & Format(CDec(Trim(txtSubtotalCompra.Text)), "###0.00") & "', descuento='" & Format(CDec(Trim(txtDescuentoCompra.Text)), "###0.00") & "', iva='" & Format(CDec(Trim(txtIVACompra.Text)), "###0.00") & "', total='" & Format(CDec(Trim(txtTotalCompra.Text)), "###0.00") & "' where id_compra='" & Trim(txtID.Text) & "' and id_sucursal='" & Trim(lblIDCompraSuc.Text) & "';", False)

            comentario = "ACTUALIZO LA COMPRA"

            ' Only rows with a positive return have their amount, IVA and discount written back,
            ' taken from the grid's current cell values.
            For Each row As DataGridViewRow In DataGridCompra.Rows
                If Trim(Convert.ToString(row.Cells("DEVOLVER").Value)) <> "" Then
                    If row.Cells("DEVOLVER").Value > 0 Then
                        cnx.manipuladorDatos("update compradetalle set importe='" & Format(CDec(row.Cells("IMPORTE").Value), "###0.00") & "',  " &
                                             "iva='" & Format(CDec(row.Cells("IVA").Value), "###0.00") & "', " &
                                             "descuento='" & Format(CDec(row.Cells("DESCUENTO").Value), "###0.00") & "' " &
                                             "where id_compradetalle='" & row.Cells("id_compradetalle").Value & "' " &
                                             "and id_sucursal='" & row.Cells("id_sucursal").Value & "';", False)
                    End If
                End If
            Next
            comentario = "SE ACTUALIZARON LOS DETALLES DE LA COMPRA"

            ' actualizar la cuentaporpagar 
            cnx.manipuladorDatos("update cuentaporpagar set importe='" & Format(CDec(Trim(txtSubtotalCompra.Text)), "###0.00") & "', descuento='" & Format(CDec(Trim(txtDescuentoCompra.Text)), "###0.00") & "', iva='" & Format(CDec(Trim(txtIVACompra.Text)), "###0.00") & "', total='" & Format(CDec(Trim(txtTotalCompra.Text)), "###0.00") & "', id_usuarioactualiza='" & IDUsuario & "', id_usuarioactualizasucursal='" & IDUsuarioSucursal & "', actualizacion=now() where id_cuentaporpagar='" & Trim(lbIDCxp.Text) & "' and id_sucursal='" & Trim(lbIDCxpSucursal.Text) & "';", False)

            comentario = "SE ACTUALIZO LA CUENTA POR PAGAR"

            ' The print result is not checked here. The form is reset and unlocked whether or not
            ' a printer was chosen.
            imprimirNotaCredito(idNota, IDSucursal)
            Limpiar()
            DataGridCompra.Enabled = True
            btnNuevo.Enabled = True

            TSGuardar.Enabled = True
            TSSalir.Enabled = True
            comentario = "SE LIMPIO Y SALE TODO CORRECTO"

        Catch ex As Exception
            ShowMessage.ShowMsg("SURGIÓ UN ERROR AL ACTUALIZAR LA INFORMACIÓN, " & vbNewLine & "POR FAVOR, CONTÁCTE A SISTEMAS", ShowMsgImage.Critical)
            cnx.Log(ex.Message & " ERROR:" & comentario, Name, "TSGuardar_Click")
        End Try
    End Sub

    Private Sub btnRegresar_Click(sender As Object, e As EventArgs) Handles btnRegresar.Click
        panelDetalles.Visible = False
        DataGridCompra.Enabled = True
        btnNuevo.Enabled = True

        TSGuardar.Enabled = True
        TSSalir.Enabled = True
    End Sub

    Private Sub FormNotaCredito_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Limpiar()
    End Sub

    ''' <summary>
    ''' Reprints the active note of the loaded purchase. It closes the motive panel if it is open,
    ''' repeats the purchase and grid checks of TSGuardar_Click, requires an active note, and then
    ''' reads that note's id and branch before printing.
    ''' </summary>
    Private Sub TSReimprimir_Click(sender As Object, e As EventArgs) Handles TSReimprimir.Click
        Dim idnota As String = ""
        Dim sucursal As String = ""
        Try

            If panelDetalles.Visible Then
                panelDetalles.Visible = False
            End If


            If Trim(txtID.Text).Length = 0 Then
                ShowMessage.ShowMsg("NO SE HA SELECCIONADO LA COMPRA CORRECTAMENTE.", ShowMsgImage.Alert)
                Exit Sub
            End If

            If DataGridCompra.RowCount <= 0 Then
                ShowMessage.ShowMsg("NO SE HAN CARGADO CORRECTAMENTE LOS DATOS DE LA COMPRA", ShowMsgImage.Alert)
                Exit Sub
            End If
            If Not cnx.devolverRegistro(Name, "select id_notacredito from notacredito where id_compra='" & Trim(txtID.Text) & "' and id_comprasucursal='" & Trim(lblIDCompraSuc.Text) & "' and status=1 limit 1;") Then
                ShowMessage.ShowMsg("NO SE HA REALIZADO UNA NOTA DE CRÉDITO " & vbNewLine & "PARA LA FACTURA QUE ESTA CONSULTANDO.", ShowMsgImage.Alert)
                Exit Sub
            End If

            idnota = cnx.DevolverCAMPO(Name, "select id_notacredito from notacredito where id_compra='" & Trim(txtID.Text) & "' and id_comprasucursal='" & Trim(lblIDCompraSuc.Text) & "' and status=1 limit 1;")
            sucursal = cnx.DevolverCAMPO(Name, "select id_sucursal from notacredito where id_compra='" & Trim(txtID.Text) & "' and id_comprasucursal='" & Trim(lblIDCompraSuc.Text) & "' and status=1 limit 1;")

            If Trim(idnota).Length > 0 And Trim(sucursal).Length > 0 Then
                ' The success message appears only when a printer was used. The form is cleared in
                ' either case once both ids were found.
                If imprimirNotaCredito(Trim(idnota), Trim(sucursal)) Then
                    ShowMessage.ShowMsg("SE REIMPRIMIÓ CON ÉXITO", ShowMsgImage.Info)
                End If
                Limpiar()
            Else
                ShowMessage.ShowMsg("NO SE ENCONTRÓ LA NOTA DE CRÉDITO " & vbNewLine & "QUE DESEA REIMPRIMIR.", ShowMsgImage.Alert)
            End If


        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TSReimprimir_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Loads every image row with status 1. Each pass overwrites imglogo, so the last row returned
    ''' is the one shown, and with no rows PictureBox2 gets whatever imglogo already held.
    ''' </summary>
    Private Sub FormNotaCredito_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtImg As New DataTable
        dtImg = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        For Each dr As Object In dtImg.Rows
            imglogo = funciones.Bytes_Imagen(dr(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
End Class
