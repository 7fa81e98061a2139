' Handles follow-up work on a special order already loaded in the form: reprinting its ticket,
' listing its advance payments, editing product quantities, checking a delivery time and marking
' the order as sent. Order keys come from the text boxes and labels filled elsewhere in the class,
' and every database read or write goes through cnx. The product grid's modificado column is state
' shared by several handlers. The quantity buttons set it, deleteArticulo reads it to decide
' whether charging stays enabled, and TerminarVenta refuses to save while any row holds a nonzero
' value. A timer keeps the shown count of rolls for sale current while the window is open.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports BarcodeLib
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class FormPedidosEspeciales
    Inherits System.Windows.Forms.Form

    Private Sub txtTelefono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTelefono.KeyDown
    End Sub



#Region "para el nuevo toolstrip"
    Private Sub ToolStrip_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip.ItemClicked

    End Sub



    ''' <summary>
    ''' Reprints through imprimirTicket using the order id and its branch id, passing True as the
    ''' third argument; the success message appears only when that call returns True.
    ''' </summary>
    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        'reimpresion de pedido
        If imprimirTicket(txtOrden.Text, txtIdOrdenSucursal.Text, True) Then
            ShowMessage.ShowMsg("RE-IMPRESION EXITOSA", ShowMsgImage.Info)
        End If
    End Sub

#End Region

    Private Sub chkPagados_CheckedChanged(sender As Object, e As EventArgs) Handles chkEntregados.CheckedChanged
    End Sub

    Private Sub btnAnticipos_Click(sender As Object, e As EventArgs) Handles btnAnticipos.Click
        anticiposClientes()
    End Sub
    ''' <summary>
    ''' Shows the advance payments panel and fills its grid with the active advances of the current
    ''' order; the panel is made visible before the query, so it stays open even if loading fails
    ''' and the error is only logged.
    ''' </summary>
    Private Sub anticiposClientes()

        Try
            pnlAnticipos.Visible = True
            funciones.Centrar(pnlAnticipos)
            ' Only active advances of an active order match, joined by both order id and branch
            ' id, with the newest advance first by descending id; both keys are escaped before
            ' being placed in the SQL text.
            Dim query As String = "SELECT a.anticipo AS ANTICIPO," &
                                                     "DATE(a.fechaalta) AS FECHA," &
                                                     "TIME(a.fechaalta) AS HORA," &
                                                    "tp.tipo AS 'TIPO PAGO' " &
                                                    " FROM pedidoespecial p " &
                                                    " INNER JOIN anticipos a ON a.id_pedidoespecial = p.id_pedidoespecial AND a.id_pedidoespecialsucursal = p.id_sucursal " &
                                                    "INNER JOIN tipopagoventa tp ON tp.id_tipopagoventa = a.id_tipopagoventa " &
                                                    " WHERE a.status = 1 AND p.status = 1 " &
                                                    " AND a.id_pedidoespecial = '" & MySqlHelper.EscapeString(lblIdOrden.Text) & "' AND a.id_pedidoespecialsucursal= '" & MySqlHelper.EscapeString(txtIdOrdenSucursal.Text) & "'" &
                                                    " ORDER BY a.id_anticipos DESC;"

            Dim dt As DataTable = cnx.DataTable(query)
            gridAnticipos.DataSource = dt
            funciones.AlternarColoresGrid(gridAnticipos)
            gridAnticipos.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "anticiposClientes")
        End Try
    End Sub

    Private Sub TSTerminarVenta_Click(sender As Object, e As EventArgs) Handles TSTerminarVenta.Click
        Call TerminarVenta()
    End Sub

    ''' <summary>
    ''' Returns True only after the user confirms, no grid row is marked modified and the update
    ''' runs; declining the dialog, a modified row or any exception returns False without writing.
    ''' </summary>
    Private Function TerminarVenta() As Boolean
        Try
            Dim Hora As String
            Dim actualizado As String

            If ShowMessage.ShowMsg("ENVIAR PRODUCTO", "¿DESEA MARCAR COMO ENVIADO PEDIDO?" & vbNewLine & vbNewLine &
                           "EL PEDIDO SERA MARCADO COMO ENVIADO A LA SUCURSAL " & cmbSucursal.Text & " " & vbNewLine &
                           "PARA ENTREGA AL CLIENTE", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then
                Return False
            End If

            Dim actualizadoMod As String
            Dim campoAdicional As String
            actualizado = ""
            Hora = ""

            Dim campoIDCliente As String
            campoIDCliente = " ID_CLIENTE =  '" & lblIdCliente.Text & "', ID_CLIENTESUCURSAL='" & lblIdClienteSucursal.Text & "', "

            actualizadoMod = " ALIAS_CLIENTE = '" & Trim(txtCliente.Text) & "', "

            '---------------->validar modificacion
            'si hay modificado en 1 o mas articulos no permite guardar y manda mensaje en que si guarda se pierden las oiginales
            Dim validaModificar As Boolean = False
            ' Any nonzero modificado value blocks saving: 1, the "2" written by the quantity
            ' buttons, or 3.
            For Each dw As DataGridViewRow In gridProducto.Rows
                If dw.Cells.Item("MODIFICADO").Value <> 0 Then
                    validaModificar = True
                End If
            Next
            If validaModificar = True Then
                ShowMessage.ShowMsg("ATENCION,HUBO UNA MODIFICACION EN LOS PRODUCTOS Y NO SE PUEDE GUARDAR PORFAVOR VUELVA A CARGAR EL PEDIDO.")
                Return False
            End If

            ' Sets entregado to 1 and stamps the update time, user and branch, matching the row by
            ' order id and branch id together.
            campoAdicional = "UPDATE pedidoespecial SET " &
                        "entregado = 1, " &
                        "actualizacion = NOW(), " &
                        "id_usuarioactualiza = '" & IDUsuario & "' ," &
                        "id_sucursalactualiza = '" & IDSucursal & "' " &
                        "WHERE id_pedidoespecial = '" & MySqlHelper.EscapeString(txtOrden.Text) & "' AND id_sucursal = '" & MySqlHelper.EscapeString(txtIdOrdenSucursal.Text) & "'"
            cnx.manipuladorDatos(campoAdicional, False)
            ShowMessage.ShowMsg("EL PEDIDO HA SIDO MARCADO COMO ENVIADO")
            ' The form is cleared only after the update call and the message, so a failure leaves
            ' the loaded order in place.
            limpiar()
            Return True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TerminarVenta")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Example: at 10:00 with today's date, "11:30" gives a limit of 12:00 and returns True, while
    ''' "13:00" is later than 12:00 and returns False; True therefore means the chosen time is no
    ''' later than two hours from now.
    ''' </summary>
    Public Function ValidateHora()
        Try
            Dim Hora As Date
            Dim fechatemp As String
            Dim fechaActual As DateTime

            ' The combo box text is converted to Date here, so text that is not a time raises and
            ' ends in the Catch block.
            Hora = cmbHorarios.Text
            'validando fechas
            If dtFechaEntrega.Value.Year > DateTime.Now.Year Then
                Return False
            End If

            If dtFechaEntrega.Value.Month > DateTime.Now.Month Then
                Return False
            End If

            ' Only a delivery date equal to today's date reaches the time check.
            ' Any other day, or a later month or year, returns False.
            If dtFechaEntrega.Value.Date = DateTime.Now.Date Then
                fechaActual = DateTime.Now
                fechaActual = fechaActual.AddHours(2)
                ' Builds today's date as year/month/day followed by the chosen time text, so the
                ' comparison below uses today's date with the chosen hour.
                fechatemp = DateTime.Now.Year & "/" & DateTime.Now.Month & "/" & DateTime.Now.Day & " " & Hora
                Hora = DateTime.Parse(fechatemp)

                If fechaActual < Hora Then
                    'SI LA FECHA FUTURA ES IGUAL Y MAYOR A LA FECHA ACTUAL SE PUEDE ENCARGAR
                    Return False
                End If

                Return True
            End If

            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "validateHora")

        End Try

    End Function

    ''' <summary>
    ''' Column 6 is the plus button and column 7 the minus button; RowIndex &gt; -1 skips the
    ''' header, and the edits act on CurrentRow, which the click has already moved to the clicked
    ''' row.
    ''' </summary>
    Private Sub gridProducto_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridProducto.CellClick

        'boton mas
        If e.ColumnIndex = 6 And e.RowIndex > -1 Then

            ' The check receives the quantity as it would be after adding one, and a True result
            ' cancels the increase.
            If validarExistenciaGrid(gridProducto.Rows(gridProducto.CurrentRow.Index).Cells.Item("Cantidad").Value + 1) Then
                Exit Sub

            End If

            gridProducto.Rows(gridProducto.CurrentRow.Index).Cells.Item("Cantidad").Value += 1
            ' A row already marked 1 keeps that mark; any other row becomes "2".
            If Not gridProducto.Rows(gridProducto.CurrentRow.Index).Cells.Item("modificado").Value = 1 Then
                gridProducto.Rows(gridProducto.CurrentRow.Index).Cells.Item("modificado").Value = "2"
            End If
            ' Line total is price times quantity, e.g. price 25 and quantity going from 2 to 3
            ' gives 75.
            gridProducto.Rows(gridProducto.CurrentRow.Index).Cells.Item("precioTotal").Value = gridProducto.Rows(gridProducto.CurrentRow.Index).Cells.Item("precio").Value * gridProducto.Rows(gridProducto.CurrentRow.Index).Cells.Item("cantidad").Value
            calcularTotal()

        End If

        'boton menos
        If e.ColumnIndex = 7 And e.RowIndex > -1 Then

            ' At a quantity of 1 or less the minus button asks to delete the row instead of
            ' reaching zero.
            If gridProducto.Rows(gridProducto.CurrentRow.Index).Cells.Item("Cantidad").Value <= 1 Then
                deleteArticulo()
                calcularTotal()
            Else
                gridProducto.Rows(gridProducto.CurrentRow.Index).Cells.Item("Cantidad").Value -= 1
                gridProducto.Rows(gridProducto.CurrentRow.Index).Cells.Item("precioTotal").Value = gridProducto.Rows(gridProducto.CurrentRow.Index).Cells.Item("precio").Value * gridProducto.Rows(gridProducto.CurrentRow.Index).Cells.Item("cantidad").Value
                calcularTotal()
                If Not gridProducto.Rows(gridProducto.CurrentRow.Index).Cells.Item("modificado").Value = 1 Then
                    gridProducto.Rows(gridProducto.CurrentRow.Index).Cells.Item("modificado").Value = "2"
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Returns True when the requested quantity exceeds the allowed limit and the caller must
    ''' cancel; only the current row with id_articulo "598" is checked, so any other row always
    ''' returns False.
    ''' </summary>
    Private Function validarExistenciaGrid(ByVal cantidad As String) As Boolean
        Dim id_articulo As String = lblIdArticulo.Text
        Dim rollosTotalesDisponibles As String '' VER SI HAY ROLLOS DISPONIBLES PARA VENTA ++++++++++++++++++
        rollosTotalesDisponibles = cnx.DevolverCAMPO(Me.Name, "SELECT valor FROM variablessistemaglobales WHERE configuracion LIKE '%ROLLOS PARA VENTA%' AND status = 1;")

        ' The limit is the stored rolls for sale plus ValorOriginalRollos; both must be numeric
        ' for CInt.
        Dim rollosRestantesVentaFinal As Integer = CInt(rollosTotalesDisponibles) + CInt(ValorOriginalRollos)

        For Each row As DataGridViewRow In gridProducto.Rows
            If row.Index = gridProducto.CurrentRow.Index AndAlso row.Cells.Item("id_articulo").Value = "598" Then
                ''busca en el grid los rollos que hay actualmente y los resta
                Dim rollosEnGrid As Integer = CInt(rollosTotalesDisponibles) - CInt(row.Cells.Item("cantidad").Value)
                If rollosEnGrid < 0 Then
                    rollosEnGrid = 0
                End If

                If cantidad > rollosRestantesVentaFinal Then
                    ShowMessage.ShowMsg("ATENCION, EL NUMERO DE ROLLOS QUE SE QUIERE VENDER " & vbLf &
                                "ES MAYOR AL NUMERO DE ROLLOS DISPONIBLES." & vbLf &
                                "                     ROLLOS DISPONIBLES : " & rollosEnGrid)

                    Return True ''<------retorna true cuando la cantidad pedida es mayor a lo que hay disponible

                End If
            End If
        Next row

        Return False 'retorna false cuando es menor o igual a lo disponible
    End Function

    ''' <summary>
    ''' The delete runs only after the user answers Yes; afterwards charging is disabled when every
    ''' remaining row has modificado 3, which also holds when the grid is left empty.
    ''' </summary>
    Private Sub deleteArticulo()
        Dim resp As DialogResult
        resp = ShowMessage.ShowMsg("ELIMINAR ARTICULO", "¿DESEA ELIMINAR ESTE ARTICULO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1)
        If resp = DialogResult.No Then
            Exit Sub
        End If
        borrarArticulo()
        Dim validaTodos As Boolean = True
        For Each dw As DataGridViewRow In gridProducto.Rows
            If dw.Cells.Item("modificado").Value <> 3 Then
                validaTodos = False
            End If
        Next

        If validaTodos = True Then
            btnCobrar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Both checks are independent, so one Enter with payments listed and text typed first saves
    ''' and then registers the cash amount.
    ''' </summary>
    Private Sub txtEfectivo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtEfectivo.KeyDown
        If e.KeyCode = Keys.Enter And gridPagos.RowCount > 0 Then
            btnGuardar_Click(sender, e)
        End If

        If e.KeyCode = Keys.Enter And txtEfectivo.Text <> "" Then
            btnEfectivo_Click(sender, e)
        End If

    End Sub
    ''' <summary>
    ''' Reads the rolls-for-sale setting by exact name and updates the label only on a non-empty
    ''' result, so an empty lookup leaves the last shown count.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ''---------------------------------- VALIDA LOS ROLLOS DISPONIBLES -----------------------------------------
        '(solo validara que haya rollos disponibles mientras la ventana se encuentre abierta)
        Try
            Dim rollos As String = ""
            rollos = cnx.DevolverCAMPO(Me.Name, "SELECT valor FROM variablessistemaglobales WHERE configuracion = 'ROLLOS PARA VENTA';")

            If rollos <> "" Then
                lblCantidadRollos.Text = rollos
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Timer1_Tick")
        End Try
    End Sub

    ''' <summary>
    ''' The operation label and text box are shown only while the check box is ticked.
    ''' </summary>
    Private Sub chkOxxo_CheckedChanged(sender As Object, e As EventArgs) Handles chkOxxo.CheckedChanged
        Try
            If chkOxxo.Checked Then
                lbOperacion.Visible = True
                txtOperacion.Visible = True
            Else
                lbOperacion.Visible = False
                txtOperacion.Visible = False
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "chkOxxo_CheckedChanged")
        End Try

    End Sub

End Class
