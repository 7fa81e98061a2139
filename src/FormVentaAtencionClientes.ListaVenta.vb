' Runs the sale-list side of the customer-service sales form. The pay button opens the final sale
' panel and the back button returns to the grid. The clear routine resets the grid, the customer
' fields and the per-sale form state. The navigation buttons move the selection between grid rows,
' mostly skipping hidden ones. Quantity changes and deletions rewrite the current row and then
' call CalcularTotalVenta, and deletions can take a whole promotion group with them. Every method
' shares form-level fields such as promocion, encontrado, registroNuevo, Digito and
' abortaValueChanged, and most catch any exception by calling cnx.Desconectar and logging through
' cnx.Log.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar
Imports MegaApiClient
Imports System.Drawing
Imports Newtonsoft.Json
Imports FluentFTP
Imports System.Threading

Partial Public Class FormVentaAtencionClientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the promotion and product-change fields on every click, even when the grid is
    ''' disabled and no panel is shown.
    ''' </summary>
    Private Sub btnPagar_Click(sender As Object, e As EventArgs) Handles btnPagar.Click
        Try

            Call HoradeEntrega()
            promocion = False
            id_producto_cambio = 0
            id_padre = 0
            ' The final panel and focus logic only run while the grid is enabled; btnVolver turns
            ' it back on after the panel closes.
            If DataGridVenta.Enabled = True Then

                Call MostrarBotonesFamilia(0)

                PanelVentaFinal.BringToFront()
                PanelVentaFinal.Visible = True
                ' Focus goes to the pending button when the customer was found, or is a new
                ' registration with a non-blank phone; otherwise it goes to the phone box only
                ' when that text is exactly empty.
                If encontrado = True Then
                    btnPendiente.Focus()
                ElseIf encontrado = False And registroNuevo = True And Trim(txtTelefono.Text).Length > 0 Then
                    btnPendiente.Focus()
                Else
                    ' A phone of only spaces is not "", so it lands here and focus goes to
                    ' btnPendiente rather than txtTelefono.
                    If txtTelefono.Text = "" Then
                        txtTelefono.Focus()
                    Else
                        btnPendiente.Focus()
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Desconectar()
            Call cnx.Log(ex.Message, Me.Name, "btnPagar_Click()")

        End Try
    End Sub

    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click

        ' Only an explicit Yes clears anything; Limpiar runs with EsPlataforma False, so the
        ' customer data is wiped as well.
        If ShowMessage.ShowMsg("SE LIMPIARÁN LOS DATOS DE LA VENTA" & vbNewLine & "INCLUYENDO LOS DATOS DEL CLIENTE" & vbNewLine & "¿DESEA CONTINUAR?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
            Call Limpiar()
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' With EsPlataforma True, the customer fields, the branch, locality and media combos, and the
    ''' final-panel display are left alone, and only the per-sale state is reset.
    ''' </summary>
    Sub Limpiar(Optional EsPlataforma As Boolean = False)
        Try
            ' The grid is rebound to ventas.VentaTable and that bound table's rows are cleared, so
            ' the grid empties through its data source rather than row by row.
            DataGridVenta.DataSource = ventas.VentaTable
            Dim dt_aux As DataTable = DataGridVenta.DataSource
            dt_aux.Rows.Clear()

            If EsPlataforma = False Then
                Call limpiaDatosCliente()
                ' abortaValueChanged stays True while the combos are reset and refilled and is set
                ' back to False afterwards; the Catch also resets it, so an exception cannot leave
                ' it stuck.
                abortaValueChanged = True
                lbIDCliente.Text = "" 'limpiando el id del cliente
                lbIDClienteSuc.Text = ""
                lbIDColonia.Text = ""
                lbIDColSuc.Text = ""
                txtTelefono.Text = ""
                cmbSucursales.SelectedValue = 0
                cmbMedios.SelectedIndex = -1
                cnx.LlenarCombo("select * from ciudad where status=1;", cmbLocalidad, "ciudad", "id_ciudad")
                ' Only branches with status=1 and venta=1 are offered, so a previously selected
                ' branch may be missing after the refill.
                cnx.LlenarCombo("select * from sucursal where status=1 and venta=1;", cmbSucursales, "nombre", "id_sucursal")
                cnx.LlenarCombo("select medio,id_tipomedio from tipomedio where status=1;", cmbMedios, "medio", "id_tipomedio")

                txtObservacion.Text = ""

                checkPasoporel.Checked = False
                checkPasoporel.Enabled = True
                funciones.RecorrerControles(PanelVentaFinal, False)

                With cliente
                    ' If the refill leaves no branch selected, the customer falls back to
                    ' IDSucursal; the closing time is then read for whichever branch was set.
                    If cmbSucursales.SelectedValue Is Nothing Then
                        .idSucursal = IDSucursal
                    Else
                        .idSucursal = cmbSucursales.SelectedValue
                    End If

                    horaCierreSucursal = .HorarioCierreSucursal()

                End With

                abortaValueChanged = False
            End If

            ' From here on the reset applies in both modes and returns the form to its state for a
            ' new sale.
            registroNuevo = False
            lblD_Venta.Text = ""
            lbIDVentaSuc.Text = ""
            actualizar = False
            encontrado = False
            lblPedidosMes.Visible = False
            id_producto_cambio = 0 'limpiando para proximas ventas
            id_padre = 0
            num_tarjeta = "0"
            Digito = ""
            palabra = ""
            promocion = False
            consumo = False
            DataGridVenta.Enabled = True
            btnPendiente.Enabled = True
            txtTotalVenta.Text = "0.00"
            LimpiarPanelArticulos()
            Call CrearBotonesFamilia()
            PanelBotonesArribaAbajo.Enabled = True
            ArregloIdArticulo = "'0'"
            lbTipoVenta.Text = "2" ' Tipo de la venta
            codigoCortesia = ""
            panelModal(True)
            PanelVentasPendientes.Visible = False
            Call HabilitaDeshabilitaInfoCliente(True)
            busquedaGrid = False
            btnPendientes.BackColor = Color.White
            cantidadPromo = 0
            panelNotas.Visible = False
            ' The notes panel is hidden, put back at (5,105), and its movement timer is stopped so
            ' it does not keep moving.
            panelNotas.Location = New Point(5, 105)
            TimerMoverPanel.Stop()
            panelHora.Enabled = False
            checkHora.Checked = False
            checkSucursales.Checked = False
            comboSucursal.SelectedValue = 0
            ListaPrecios = 0
            CrearBotonesFamilia()


            ' The platform list is loaded only while the combo is empty, so later clears keep the
            ' existing items.
            If cmbPlataformas.Items.Count = 0 Then

                Call cnx.LlenarCombo("SELECT id_plataforma, nombre as plataforma FROM plataforma WHERE status = 1;", cmbPlataformas, "plataforma", "id_plataforma")

            End If


            ' Platform 2 is selected under the abortaValueChanged guard, and the platform combo is
            ' disabled when no branch is selected.
            If EsPlataforma = False Then
                abortaValueChanged = True
                cmbPlataformas.SelectedValue = 2
                abortaValueChanged = False
                If cmbSucursales.SelectedValue Is Nothing Then
                    cmbPlataformas.Enabled = False
                End If

                PanelVentaFinal.Visible = True
                PanelVentaFinal.BringToFront()
            End If

        Catch ex As Exception
            abortaValueChanged = False
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "Limpiar")

        End Try
    End Sub


    ''' <summary>
    ''' The four navigation buttons map to MoverRegistro codes: 1 first row, 2 last row, 3 up, 4
    ''' down.
    ''' </summary>
    Private Sub btnPrimero_Click(sender As Object, e As EventArgs) Handles btnPrimero.Click
        Call MoverRegistro(1)
    End Sub

    Private Sub btnUltimo_Click(sender As Object, e As EventArgs) Handles btnUltimo.Click
        Call MoverRegistro(2)
    End Sub

    Private Sub btnArriba_Click(sender As Object, e As EventArgs) Handles btnArriba.Click
        Call MoverRegistro(3)
    End Sub

    Private Sub btnAbajo_Click(sender As Object, e As EventArgs) Handles btnAbajo.Click
        Call MoverRegistro(4)
    End Sub

    Private Sub btnAgrega_Click(sender As Object, e As EventArgs) Handles btnAgrega.Click

        ' The add and remove buttons do nothing on an empty grid.
        If DataGridVenta.RowCount > 0 Then
            Call AumentaDisminuyeCantidad(1, True)
        End If

    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If DataGridVenta.RowCount > 0 Then
            Call AumentaDisminuyeCantidad(1, False)
        End If

    End Sub

    ''' <summary>
    ''' Moves the grid selection and current cell; it does nothing when the grid has no rows and
    ''' relies on CurrentRow being set otherwise.
    ''' </summary>
    Private Sub MoverRegistro(ByVal Mover As Integer)
        Try

            Dim bandera As Boolean
            Dim fila_actual, fila_mover As Integer
            Dim aux As Integer
            Dim paso As Integer
            Dim ultima As Integer = DataGridVenta.RowCount

            If ultima > 0 Then
                fila_actual = DataGridVenta.CurrentRow.Index
                Select Case Mover
                    Case 1
                        ' The first and last moves select row 0 or the final row without checking
                        ' whether that row is visible.
                        DataGridVenta.Rows(0).Selected = True
                        DataGridVenta.CurrentCell = DataGridVenta.Item(0, 0)
                    Case 2
                        fila_mover = ultima - 1
                        DataGridVenta.Rows(fila_mover).Selected = True
                        DataGridVenta.CurrentCell = DataGridVenta.Item(0, fila_mover)
                    ' Moving up from row 0 keeps the target at row 0.
                    Case 3
                        If fila_actual > 0 Then
                            fila_mover = fila_actual - 1
                        Else
                            fila_mover = 0
                        End If

                        If DataGridVenta.Rows(fila_mover).Visible = True Then
                            DataGridVenta.Rows(fila_mover).Selected = True
                            DataGridVenta.CurrentCell = DataGridVenta.Item(0, fila_mover)
                        Else
                            ' Traced with the current row 3 and row 2 hidden: the first pass only
                            ' sets bandera, the second selects row 1, and the third sets bandera
                            ' again. Row 1 ends up selected whether or not it is visible, because
                            ' fila_mover never changes inside the loop.
                            aux = fila_actual - 1
                            While aux >= 0
                                If DataGridVenta.Rows(fila_mover).Visible = True Or bandera = True Then
                                    DataGridVenta.Rows(fila_mover - 1).Selected = True
                                    DataGridVenta.CurrentCell = DataGridVenta.Item(0, fila_mover - 1)
                                    bandera = False
                                Else
                                    bandera = True
                                End If
                                aux -= 1
                            End While
                        End If

                    Case 4
                        ' Moving down from a row that is not the last tries the next row, then
                        ' scans forward for the first visible one; if none is visible, the
                        ' selection stays put.
                        If fila_actual < ultima - 1 Then
                            fila_mover = fila_actual + 1
                            If DataGridVenta.Rows(fila_mover).Visible = True Then
                                DataGridVenta.Rows(fila_mover).Selected = True
                                DataGridVenta.CurrentCell = DataGridVenta.Item(0, fila_mover)
                            Else
                                For paso = fila_mover + 1 To ultima - 1
                                    If DataGridVenta.Rows(paso).Visible = True Then
                                        DataGridVenta.Rows(paso).Selected = True
                                        DataGridVenta.CurrentCell = DataGridVenta.Item(0, paso)
                                        Exit For
                                    End If
                                Next
                            End If
                        Else
                            ' Already on the last row, so that row is simply reselected.
                            fila_mover = ultima - 1
                            DataGridVenta.Rows(fila_mover).Selected = True
                            DataGridVenta.CurrentCell = DataGridVenta.Item(0, fila_mover)
                        End If

                End Select

            End If

        Catch ex As MySqlException
            cnx.Desconectar()
            Call cnx.Log(ex.Message, Me.Name, "MoverRegistro")

        Catch ex As Exception
            cnx.Desconectar()
            Call cnx.Log(ex.Message, Me.Name, "MoverRegistro")

        End Try

    End Sub
    ''' <summary>
    ''' Reads the current row's quantity (column 0, blank counts as 0), id (column 2), unit price
    ''' (column 5) and promotion flag (column 11). It then rewrites the quantity and line total
    ''' (column 4) and recalculates the sale total. Non-numeric cells throw on conversion and end up
    ''' in the log.
    ''' </summary>
    Private Sub PrecioTotalArticulo(ByVal Aumenta As Boolean, Optional ByVal AumentaCantidad As Integer = 1)

        Try
            Dim Cantidad As Integer
            If Not DataGridVenta(0, DataGridVenta.CurrentRow.Index).Value.ToString = "" Then
                Cantidad = DataGridVenta(0, DataGridVenta.CurrentRow.Index).Value.ToString
            Else
                Cantidad = 0
            End If

            Dim IDP As Integer = DataGridVenta(2, DataGridVenta.CurrentRow.Index).Value.ToString
            Dim PrecioUnitario As Decimal = DataGridVenta(5, DataGridVenta.CurrentRow.Index).Value.ToString
            Dim promoUp As Integer = DataGridVenta(11, DataGridVenta.CurrentRow.Index).Value.ToString

            ' Rows with quantity 0 or blank are left unchanged.
            If Cantidad >= 1 Then

                ' AumentaCantidad 1 steps the quantity by one, 0 asks to delete the row, and any
                ' other value, including negatives, replaces the quantity outright.
                If AumentaCantidad = 1 Then
                    If Aumenta = True Then
                        Cantidad += AumentaCantidad
                    ElseIf Aumenta = False Then
                        ' Decreasing from 1 asks to delete instead of reaching 0; if the user
                        ' declines, the code falls through and rewrites the same quantity and
                        ' total.
                        If Cantidad > 1 Then
                            Cantidad -= AumentaCantidad
                        ElseIf Cantidad <= 1 Then
                            If funciones.MensajeRespuesta("¿Desea eliminar este articulo?") = MsgBoxResult.Ok Then
                                EliminaProductoLista(IDP, promoUp)
                                Call CalcularTotalVenta()
                                Return
                            End If
                        End If
                    End If
                ElseIf AumentaCantidad = 0 Then

                    If funciones.MensajeRespuesta("¿Desea eliminar este articulo?") = MsgBoxResult.Ok Then
                        EliminaProductoLista(IDP, promoUp)
                        Call CalcularTotalVenta()
                        Return
                    End If
                Else
                    ' Example: quantity 2, unit price 35.50 and AumentaCantidad 5 give quantity 5
                    ' and a line total of 177.50.
                    Cantidad = AumentaCantidad
                End If

                DataGridVenta(0, DataGridVenta.CurrentRow.Index).Value = Cantidad
                DataGridVenta(4, DataGridVenta.CurrentRow.Index).Value = Cantidad * PrecioUnitario
                Call CalcularTotalVenta()
            End If


        Catch ex As MySqlException
            cnx.Desconectar()
            Call cnx.Log(ex.Message, Me.Name, "PrecioTotalArticulo")

        Catch ex As Exception
            cnx.Desconectar()
            Call cnx.Log(ex.Message, Me.Name, "PrecioTotalArticulo")

        End Try


    End Sub
    ''' <summary>
    ''' Walks the rows from last to first so that RemoveAt does not shift rows still to be checked.
    ''' </summary>
    Private Sub EliminaProductoLista(ByVal id As Integer, ByVal promo As Integer, Optional ByVal promoID As String = "", Optional ByVal idDepende As String = "")
        Try

            ' With idDepende set, only rows whose column 7 equals idDepende and whose promotion
            ' flag (column 11) and promotion id (column 12) both match are removed.
            If Trim(idDepende) <> "" Then
                For i As Integer = DataGridVenta.Rows.Count - 1 To 0 Step -1
                    If DataGridVenta.Rows(i).Cells(7).Value.ToString = idDepende And DataGridVenta.Rows(i).Cells(11).Value = promo And DataGridVenta.Rows(i).Cells(12).Value.ToString = promoID Then
                        If DataGridVenta.Rows(i).Cells("COMPUESTO").Value.ToString() = "puntos" Then
                            DataGridVenta.Rows.RemoveAt(i)
                        Else
                            DataGridVenta.Rows.RemoveAt(i)
                        End If
                    End If
                Next
            Else
                ' Without idDepende, rows are matched on column 7 against the passed id, with the
                ' same promotion flag and promotion id. Rows with that column 7 value and flag 1
                ' are also removed whatever their promotion id.
                For i As Integer = DataGridVenta.Rows.Count - 1 To 0 Step -1
                    If DataGridVenta.Rows(i).Cells(7).Value.ToString = id And DataGridVenta.Rows(i).Cells(11).Value = promo And DataGridVenta.Rows(i).Cells(12).Value.ToString = promoID Then
                        If DataGridVenta.Rows(i).Cells("COMPUESTO").Value.ToString() = "puntos" Then
                            DataGridVenta.Rows.RemoveAt(i)
                        Else
                            DataGridVenta.Rows.RemoveAt(i)
                        End If
                    ElseIf DataGridVenta.Rows(i).Cells(7).Value.ToString = id And DataGridVenta.Rows(i).Cells(11).Value = 1 Then
                        DataGridVenta.Rows.RemoveAt(i)
                    End If
                Next
            End If

        Catch ex As Exception
            cnx.Desconectar()
            Call cnx.Log(ex.Message, Me.Name, "EliminaProductoLista()")

        End Try

    End Sub

    ''' <summary>
    ''' Wired to btnPendientes.Click; it opens FormBusquedaVentaCallCenter's default instance as a
    ''' modal dialog, so this form waits until it closes.
    ''' </summary>
    Private Sub btnPuntos_Click(sender As Object, e As EventArgs) Handles btnPendientes.Click
        FormBusquedaVentaCallCenter.ShowDialog()
    End Sub

    Private Sub DataGridVenta_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridVenta.KeyUp

        ' Only the Delete key is handled. Deletion needs the final panel hidden, Digito empty, at
        ' least one row, a non-blank quantity and an Ok confirmation.
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
            If PanelVentaFinal.Visible = False Then
                If Digito = "" Then
                    If DataGridVenta.RowCount > 0 Then
                        If DataGridVenta(0, DataGridVenta.CurrentRow.Index).Value.ToString <> "" Then
                            If funciones.MensajeRespuesta("¿Desea eliminar este producto?") = MsgBoxResult.Ok Then
                                ' For promotion rows (flag 1), the promotion id and column 7 are
                                ' passed, so every row of that group sharing the column 7 value is
                                ' removed together.
                                If DataGridVenta(11, DataGridVenta.CurrentRow.Index).Value = 1 Then
                                    EliminaProductoLista(DataGridVenta(2, DataGridVenta.CurrentRow.Index).Value, DataGridVenta(11, DataGridVenta.CurrentRow.Index).Value, DataGridVenta(12, DataGridVenta.CurrentRow.Index).Value, DataGridVenta(7, DataGridVenta.CurrentRow.Index).Value)
                                Else
                                    EliminaProductoLista(DataGridVenta(2, DataGridVenta.CurrentRow.Index).Value, DataGridVenta(11, DataGridVenta.CurrentRow.Index).Value)
                                End If
                                ' After a deletion, the total is recalculated and the family
                                ' buttons are redrawn with 0.
                                Call CalcularTotalVenta()
                                Call MostrarBotonesFamilia(0)
                            Else
                            End If
                        Else
                        End If
                    Else
                    End If
                Else
                    ' A pending Digito swallows this Delete press: it is cleared and nothing is
                    ' removed.
                    Digito = ""
                End If
            Else
            End If
        Else
        End If

    End Sub

    ''' <summary>
    ''' The reverse of btnPagar: it requires a shipping branch and a passing
    ''' fnValidaSucursalPlataforma check before it re-enables and focuses the grid and hides the
    ''' final panel.
    ''' </summary>
    Private Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        If cmbSucursales.SelectedValue Is Nothing Then
            ShowMessage.ShowMsg("ES NECESARIO CAPTURAR UNA SUCURSAL DE ENVIO, VERIFIQUE FAVOR...")
            Exit Sub
        End If

        If Not fnValidaSucursalPlataforma() Then

            Exit Sub
        End If

        DataGridVenta.Enabled = True
        DataGridVenta.Focus()
        PanelVentaFinal.Visible = False
    End Sub



End Class
