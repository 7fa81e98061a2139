Imports WindowsApplication1.ModuloVariablesGlobales
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar.Controls

Partial Public Class FormSurtirPedido
    Inherits System.Windows.Forms.Form

#Region "FUNCIONES GLOBALES DEL FORM"

#Region "buscar codigo con barras"
    Private Sub validar_Keypress(sender As Object, e As KeyPressEventArgs)
        ' The name fila holds a column index, not a row. Only edits in column 3 are filtered:
        ' digits, Backspace and a first "." pass, and anything else is swallowed. In other columns
        ' e.Handled is left as it came. No Handles clause is shown here, so the handler must be
        ' attached elsewhere.
        Dim fila As Integer = DataGridSurtirPedido.CurrentCell.ColumnIndex
        If fila = 3 Then
            Dim kb As Char = e.KeyChar
            Dim tb As System.Windows.Forms.TextBox = DirectCast(sender, System.Windows.Forms.TextBox)
            If (Char.IsNumber(kb)) Or (kb = ChrW(Keys.Back)) Or (kb = "." And Not tb.Text.Contains(".")) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub
#End Region

    Private Sub DataGridSurtirPedido_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridSurtirPedido.EditingControlShowing
        Try
            ' cellTextBox is declared WithEvents, so assigning it moves the KeyPress handler to
            ' whichever editor is now showing. TryCast yields Nothing for an editor that is not a
            ' text box, which detaches the handler until the next text editor appears.
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            ' e.CellStyle is the style of the editing control, so the bold 10pt beige look lasts
            ' only while the cell is being edited.
            Dim Fuente As DataGridViewCellStyle = e.CellStyle
            With Fuente
                .Font = New Font(Fuente.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridSurtirPedido_EditingControlShowing")
        End Try
    End Sub

    Private Sub cellTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        ' Only column 3 is restricted, as in validar_Keypress. Keys typed in every other column go
        ' through untouched.
        Dim Columna As Integer = DataGridSurtirPedido.CurrentCell.ColumnIndex
        Dim txtCellPrecio As System.Windows.Forms.TextBox = TryCast(sender, System.Windows.Forms.TextBox)
        Dim sndCurrencySymbol As String, keyDotAdded As Boolean, keyAdded As Boolean
        Try
            If Columna = 3 Then
                ' A null sender means the editor is not a text box, so the key is rejected
                ' outright.
                If txtCellPrecio Is Nothing Then
                    e.Handled = True
                    Exit Sub
                End If
                sndCurrencySymbol = Nothing
                If e.KeyChar = "."c Then
                    sndCurrencySymbol = "."
                    ' A "." typed into an empty cell is swallowed and replaced by a queued "0" and
                    ' ".". The cell then reads "0." instead of ".". The queued "." comes back
                    ' through this handler, sees the text "0" and is accepted.
                    If txtCellPrecio.TextLength = 0 Then
                        System.Windows.Forms.SendKeys.Send("{0}")
                        System.Windows.Forms.SendKeys.Send("{" & sndCurrencySymbol & "}")
                        e.Handled = True
                        Exit Sub
                    Else
                        keyDotAdded = True
                        keyAdded = True
                    End If
                ElseIf Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then
                    keyAdded = True
                Else
                    e.Handled = True
                    Exit Sub
                End If
                If keyAdded Then
                    ' When the whole text is selected, it is cleared before the key applies, so
                    ' typing replaces the selection. An empty cell also matches here, since 0 = 0,
                    ' and clearing it changes nothing.
                    If txtCellPrecio.SelectionLength = txtCellPrecio.TextLength Then
                        txtCellPrecio.Text = String.Empty
                    End If
                End If
                If keyDotAdded Then
                    ' This catches a "." typed over a fully selected value. The text was just
                    ' cleared, so "0." is sent instead, even if the old value held a dot. For
                    ' example, with "12.5" fully selected, pressing "." leaves "0.".
                    If txtCellPrecio.Text.Length <= 0 And sndCurrencySymbol = "." Then
                        System.Windows.Forms.SendKeys.Send("{0}")
                        System.Windows.Forms.SendKeys.Send("{" & sndCurrencySymbol & "}")
                        e.Handled = True
                        Exit Sub
                    End If
                    ' A second decimal point is refused, so "3.2" cannot become "3.2.".
                    If txtCellPrecio.Text.IndexOf(sndCurrencySymbol) >= 0 Then
                        e.Handled = True
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub

    Private Sub GuardarVentaInterna()

        Dim filtro() As DataRow
        Dim congelado As Integer = 1
        Dim Resultado As Integer
        Dim iResultado As Integer, ifiltro As Integer
        Dim strQuery As String = ""
        Try
            If DataGridSurtirPedido.RowCount > 0 Then
                Dim Validacion As DialogResult = ShowMessage.ShowMsg("Verifique que los datos de la venta sean correctos. ", "¿Desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1)
                If Validacion = Windows.Forms.DialogResult.Yes Then

                    Dim _hora As Date, _horaStandard As String = ""
                    Dim thisDay As DateTime = DateTime.Now
                    Dim horaActual As TimeSpan = thisDay.TimeOfDay
                    Dim _mananaTarde As Integer = 1
                    ' TimeSpan.ToString starts with hh:mm, so 14:37:05.123 gives "14:37", which
                    ' converts to a Date holding only that time. The configured value is also
                    ' converted implicitly from text. A value that cannot be read as a time throws
                    ' and ends in the general Catch.
                    _hora = horaActual.ToString().Substring(0, 5)

                    _horaStandard = cnx.DevolverCAMPO(Me.Name, "Select valor from configuracionesauditoria where configuracion = 'HORARIO PARA VENTAS MANANA Y TARDE';")

                    ''Comparar la hora
                    If DateTime.Compare(_hora, _horaStandard) < 0 Then
                        _mananaTarde = 1
                    Else
                        _mananaTarde = 2
                    End If

                    ' Saving and leaving are disabled for the whole save. Each error path
                    ' re-enables them before returning, and the success path closes the form.
                    TSGuardar.Enabled = False : TSSalir.Enabled = False
                    venta = New ClassVenta()

                    With venta
                        .iID_PEDIDO = txtID.Text
                        .iID_SUCURSAL = ComboPedidoPara.SelectedValue
                        .iID_SUCURSALVENTA = ComboSucursal.SelectedValue
                        .iID_SUCURSALSURTE = ComboPedidoPara.SelectedValue
                        .dPAGOTOTAL = Trim(txtTotal.Text)
                        .sDETALLE = Trim(txtObservaciones.Text)
                        .imananaTarde = _mananaTarde
                        ' Resultado is used as the id of the new sale header. A value of zero or
                        ' less falls to the "folio no es correcto" branch, and no detail is
                        ' written.
                        Resultado = .InsertarVentaInterna("", False, congelado)

                        .iID_PEDIDOSUCURSAL = txtID.Text
                        ' The header is read back by its id and the supplying branch before any
                        ' detail row is inserted. The detail loop only runs when that row is
                        ' found.
                        strQuery = "select id_ventainterna from VENTAINTERNA where id_sucursal  =" & ComboPedidoPara.SelectedValue & " and ID_VENTAINTERNA = " & Resultado & "  "
                        If Resultado > 0 Then
                            If cnx.devolverRegistro(Me.Name, strQuery) Then
                                For Each DGR As DataGridViewRow In DataGridSurtirPedido.Rows

                                    ' One ClassVenta instance carries every row's values, so all
                                    ' fields used by the Insertar and Actualizar calls are
                                    ' overwritten before each call.
                                    .iID_VENTAINTERNA = Resultado
                                    .iID_ARTICULO = DGR.Cells("ID_ARTICULO").Value
                                    .dCANTIDAD = DGR.Cells("CANTIDAD").Value
                                    .dCANTIDADTOTAL = DGR.Cells("TOTAL").Value
                                    .dPRECIOUNITARIO = DGR.Cells("COSTO").Value
                                    .iSUPERVISOR = DGR.Cells("SUPERVISOR1").Value
                                    .sIDUNICO = DGR.Cells("IDUNICO1").Value

                                    ' Rows whose first cell holds "0" skip the DTCodigos lookup
                                    ' and are saved as a single detail line taken from the grid.
                                    If DGR.Cells(0).Value <> "0" Then
                                        ' Every DTCodigos row for the article becomes its own
                                        ' detail line. Item 0 gives the article, item 2 the
                                        ' quantity and item 4 the total. Item 6 and item 5 serve
                                        ' as the codigobarra id and lote in the updates below.
                                        filtro = DTCodigos.Select("ID_ARTICULO = " & .iID_ARTICULO)
                                        If filtro.Length > 0 Then
                                            For ifiltro = 0 To filtro.Length - 1
                                                .iID_VENTAINTERNA = Resultado
                                                .iID_ARTICULO = filtro(ifiltro).ItemArray(0)
                                                .dCANTIDAD = filtro(ifiltro).ItemArray(2)
                                                .dCANTIDADTOTAL = filtro(ifiltro).ItemArray(4)
                                                .dPRECIOUNITARIO = DGR.Cells("COSTO").Value
                                                ' The price total uses the code row's total, not the
                                                ' grid's. For example, a total of 2.5 at a COSTO of
                                                ' 40 gives 100. This path does not call
                                                ' ActualizarPedidoDetalle, unlike the two
                                                ' single-line paths.
                                                .dPRECIOTOTAL = filtro(ifiltro).ItemArray(4) * DGR.Cells("COSTO").Value

                                                iResultado = .InsertarVentaInternaDetalle(False, 0, 0, 1, filtro(ifiltro).ItemArray(6), filtro(ifiltro).ItemArray(5))

                                                ' The scanned code is only retired when both a lote
                                                ' and a code id are present. The update sets status
                                                ' 2 on the codigobarra row matching both values.
                                                If filtro(ifiltro).ItemArray(5) <> Nothing And filtro(ifiltro).ItemArray(6) <> Nothing Then
                                                    cnx.Desconectar()
                                                    Dim tipoEtiqueta As String = cnx.DevolverCAMPO(Me.Name, "select id_tipoetiqueta from codigobarra where id_codigobarra = " & filtro(ifiltro).ItemArray(6) & " and id_lote = " & filtro(ifiltro).ItemArray(5))
                                                    cnx.consulta("update codigobarra set status = 2 where id_codigobarra = " & filtro(ifiltro).ItemArray(6) & " and id_lote = " & filtro(ifiltro).ItemArray(5))
                                                    ' For label type 2, the codigobarra_detalle rows of
                                                    ' that code are also set to status 2.
                                                    If tipoEtiqueta = 2 Then
                                                        cnx.Desconectar()
                                                        cnx.consulta("update codigobarra_detalle set status = 2 where id_codigobarra = " & filtro(ifiltro).ItemArray(6))
                                                    End If
                                                End If
                                            Next
                                        Else
                                            ' The product sits in its own Try, so an empty or
                                            ' non-numeric TOTAL or COSTO cell saves a price total
                                            ' of 0 instead of aborting the whole sale.
                                            Try
                                                .dPRECIOTOTAL = DGR.Cells("TOTAL").Value * DGR.Cells("COSTO").Value
                                            Catch ex As Exception
                                                .dPRECIOTOTAL = 0
                                            End Try
                                            iResultado = .InsertarVentaInternaDetalle(False, 0, 0, 1, "", "")
                                            .ActualizarPedidoDetalle()

                                        End If
                                    Else 'NO EXISTE EL REGISTRO EN LA TABLA DE CODIGOS
                                        Try
                                            .dPRECIOTOTAL = DGR.Cells("TOTAL").Value * DGR.Cells("COSTO").Value
                                        Catch ex As Exception
                                            .dPRECIOTOTAL = 0
                                        End Try
                                        iResultado = .InsertarVentaInternaDetalle(False, 0, 0, 1, "", "")
                                        .ActualizarPedidoDetalle()

                                    End If

                                Next

                                cnx.Desconectar()

                                ' One statement activates the sale and its inventariomovimiento
                                ' rows for this sale and branch, and stamps the updating branch.
                                ' The LEFT JOIN still activates a sale with no movements. The
                                ' v.status=0 condition makes a repeat run change nothing.
                                cnx.manipuladorDatos("update ventainterna v " &
                                                     "left join inventariomovimiento i on i.id_sucursal=v.id_sucursal " &
                                                     "and id_tabla=v.id_ventainterna and tabla='ventainterna'  " &
                                                     "set v.status=1, v.actualizacion=now(), i.status=1, i.actualizacion=now(), v.id_sucursalactualiza='" & IDSucursal & "' " &
                                                     " where v.id_ventainterna='" & Resultado & "' " &
                                                     "and v.id_sucursal='" & ComboPedidoPara.SelectedValue & "' and v.status=0; ", False)

                                ' The order on screen is marked first, with the id set from txtID
                                ' before the loop. Then each ticked folio in grdFolios is updated
                                ' with its own id, supervisor and IDUNICO.
                                .ActualizarPedido()
                                If grdFolios.Rows.Count > 0 Then
                                    For i As Integer = 0 To grdFolios.Rows.Count - 1
                                        If grdFolios.Rows(i).Cells("CHK").Value Then
                                            .iID_PEDIDOSUCURSAL = grdFolios.Rows(i).Cells("ID_PEDIDOSUCURSAL").Value
                                            .iSUPERVISOR = grdFolios.Rows(i).Cells("SUPERVISOR").Value
                                            .sIDUNICO = grdFolios.Rows(i).Cells("IDUNICO").Value
                                            ' A folio ticked as CHKSOLOCONGELADO only has its
                                            ' frozen-article detail marked as supplied. This
                                            ' matches ConsultaOptimizada, where such folios
                                            ' contribute only CONGELADO articles.
                                            If Not grdFolios.Rows(i).Cells("CHKSOLOCONGELADO").Value Then
                                                .ActualizarPedido()
                                            Else
                                                .ActualizarSurtidoPedidoDetalleCongelado()
                                            End If
                                        End If
                                    Next
                                End If

                            Else
                                ShowMessage.ShowMsg("HUBO UN ERROR AL GUARDAR LA VENTA, " & vbNewLine & "FAVOR DE RE-INICIAR NUEVAMENTE EL SISTEMA SIA, " & vbNewLine & "Y CONTACTAR AL DEPARTAMENTO DE SISTEMAS.", ShowMsgImage.Critical)
                                cnx.Log(strQuery, Me.Name, "GuardarVentaInterna(1)")
                                TSGuardar.Enabled = True : TSSalir.Enabled = True
                                Exit Sub ''No continuar por que hubo un error
                            End If
                            ' Branch 17 prints two tickets, frozen articles first and then the
                            ' rest, passing the DIVIDIR PRODUCTOS CONGELADOS setting. Every other
                            ' branch prints one unfiltered ticket with 1.
                            If ComboPedidoPara.SelectedValue = 17 Then
                                Dim iDivideCarnica As Integer = 1
                                iDivideCarnica = cnx.DevolverCAMPO(Me.Name, "Select valor from configuracionesauditoria where configuracion = 'DIVIDIR PRODUCTOS CONGELADOS';")
                                venta.ImprimirTicketVentaInterna(Resultado, ComboPedidoPara.SelectedValue, iDivideCarnica, "AND a.CONGELADO = 1")
                                venta.ImprimirTicketVentaInterna(Resultado, ComboPedidoPara.SelectedValue, iDivideCarnica, "AND a.CONGELADO = 0")
                            Else
                                venta.ImprimirTicketVentaInterna(Resultado, ComboPedidoPara.SelectedValue, 1, "")
                            End If
                            ' The order list on the consultation form is refreshed before this
                            ' form closes, so the supplied folios show their new state there.
                            FormConsultaPedidoSucursal.MostrarPedidos()
                            Me.Close()
                        Else
                            ShowMessage.ShowMsg("EL FOLIO DE LA VENTA NO ES CORRECTO, " & vbNewLine &
                                                "INTENTELO DE NUEVO POR FAVOR, ", ShowMsgImage.Critical)

                            cnx.Log(strQuery, Me.Name, "GuardarVentaInterna(2)")
                            TSGuardar.Enabled = True : TSSalir.Enabled = True
                            Exit Sub ''No continuar por que hubo un error
                        End If

                    End With
                    Me.Close()
                End If
            End If
            TSGuardar.Enabled = True : TSSalir.Enabled = True
        Catch myEx As MySqlException
            cnx.Log(myEx.Message, Me.Name, "GuardarVentaInterna")
            ShowMessage.ShowMsg("HUBO UN ERROR AL GUARDAR LA VENTA, " & vbNewLine & "FAVOR DE CONTACTAR AL DEPARTAMENTO DE SISTEMAS.", ShowMsgImage.Critical)
            TSGuardar.Enabled = True : TSSalir.Enabled = True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "GuardarVentaInterna")
            ShowMessage.ShowMsg("HUBO UN ERROR AL GUARDAR LA VENTA, " & vbNewLine & "FAVOR DE CONTACTAR AL DEPARTAMENTO DE SISTEMAS.", ShowMsgImage.Critical)
            TSGuardar.Enabled = True : TSSalir.Enabled = True
        End Try

    End Sub


    Private Sub DataGridSurtirPedido_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridSurtirPedido.CellEndEdit

        ' fila holds the column index of the current cell. Only a finished edit of column 4
        ' triggers the recalculation.
        Dim fila As Integer = DataGridSurtirPedido.CurrentCell.ColumnIndex
        If fila = 4 Then
            ' Restriccion is read again from the database on every edit, so a change to the branch
            ' setting applies without reopening the form.
            Restriccion = cnx.DevolverCAMPO(Me.Name, "select restriccion from sucursal where id_sucursal = " & PedidoPara & "; ")
            Dim Actual As Integer
            Actual = DataGridSurtirPedido.CurrentRow.Index

            ' Column 7 becomes column 4 times column 6. For example, 3 and 12 give 36.
            DataGridSurtirPedido(7, Actual).Value = DataGridSurtirPedido(4, Actual).Value * DataGridSurtirPedido(6, Actual).Value

            If Restriccion = 1 Then
                ' This repeats ConsultaOptimizada's existemayor test of total against stock, with
                ' negative stock counted as 0. A total of 36 against stock 30 gives 0, and a total
                ' of 0 against stock -2 gives 1. Without restriction, column 10 keeps its loaded
                ' value.
                If CDec(DataGridSurtirPedido(7, Actual).Value) <= IIf(CDec(DataGridSurtirPedido(9, Actual).Value) > 0, CDec(DataGridSurtirPedido(9, Actual).Value), 0) Then
                    DataGridSurtirPedido(10, Actual).Value = 1
                Else
                    DataGridSurtirPedido(10, Actual).Value = 0
                End If

            End If
            ActivarBotones()


            ' The total and colours are refreshed after column 10 is set, because cambiarColores
            ' reads EXISTEMAYOR.
            txtTotal.Text = calcularTotal()

            ''Para cambiarel color de fondo de las celdas
            cambiarColores()
        End If


    End Sub

    Public Sub cambiarColores()

        ' Every row is restyled on each call because DefaultCellStyle persists. A row that stops
        ' being flagged therefore loses its red and gets its stripe back.
        For Each row As DataGridViewRow In DataGridSurtirPedido.Rows

            ' Rows flagged 0 are shown white on red. All other rows alternate light blue on even
            ' indexes and light goldenrod on odd ones, and row 0 gets the even colour.
            If row.Cells("EXISTEMAYOR").Value = 0 Then
                row.DefaultCellStyle.BackColor = Color.Red
                row.DefaultCellStyle.ForeColor = Color.White
            Else
                If row.Index = 0 Then
                    row.DefaultCellStyle.BackColor = Color.LightBlue
                    row.DefaultCellStyle.ForeColor = Color.Black
                End If
                ''Aqui para todos los demas registros
                If row.Index > 0 Then
                    If row.Index Mod 2 = 0 Then
                        row.DefaultCellStyle.BackColor = Color.LightBlue
                        row.DefaultCellStyle.ForeColor = Color.Black
                    Else
                        row.DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                        row.DefaultCellStyle.ForeColor = Color.Black
                    End If
                End If

            End If

        Next
    End Sub

#Region "GESTION DE EXCEL"


    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Exporting is skipped when the grid is empty.
        If DataGridSurtirPedido.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridSurtirPedido, lblPorcentaje, "", True, True)
        End If
    End Sub

#End Region
#End Region

#Region "BUSQUEDA GLOBAL"

    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            ' BusquedaArt suppresses exactly one search. When it is True, the change is ignored,
            ' and it is reset to False below either way.
            If BusquedaArt = False Then
                With mClassArticulo
                    ' Non-empty text reloads the results grid from DataTableArticulos(True) and
                    ' shows the list. Clearing the text instead drops the selected article id held
                    ' in lblIDArticulo.
                    If txtNombreArticulo.Text.Length > 0 Then
                        ''1. Ponemos como datasource el datasource de la consulta
                        .LlenarGrid(DataTableArticulos(True))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        ''2. Mostramos la lista
                        .showList()
                    Else
                        lblIDArticulo.Text = ""
                        funciones.RecorrerControles(GroupArticulos, False)
                    End If
                End With
            End If
            BusquedaArt = False

        Catch myex As MySqlException
            cnx.Log(myex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try


    End Sub

    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try

            ' Keys typed while the results grid has focus go into the search box. Each change
            ' raises its TextChanged and runs the search again. Keys other than letters, digits,
            ' Backspace and Space are ignored.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text & (e.KeyChar)
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtNombreArticulo.Text.Length > 0 Then
                    ' Backspace removes the last character, and only when there is one, so Mid
                    ' never gets a negative length.
                    txtNombreArticulo.Text = Mid(txtNombreArticulo.Text, 1, Len(txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text & " "
            End If


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub txtNombreArticulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombreArticulo.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' The key passes through three helpers in this order before it reaches the box.
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCantidad.Text, e)
    End Sub

    Public Sub MostrarUnidad(ID_Articulo As Integer, Optional Text As Boolean = True)
        Try
            Dim strArea, strRango, strUnidad As String
            ''BUSCAMOS A QUE AREA PERTENECE EL ARTICULO
            strArea = cnx.DevolverCAMPO(Me.Name, "select area from articulo a " &
                                        " inner join linea l on (a.id_linea = l.id_linea) " &
                                        " inner join area ar on (ar.id_area = l.id_area) " &
                                        " where id_articulo=" & ID_Articulo & " and a.status=1; ")

            ''OBTENER LA UNIDAD DEL PRODUCTO
            strUnidad = cnx.DevolverCAMPO(Me.Name, " select unidad from articulo a " & _
                                                   "inner join unidad u on  " & _
                                                   " (a.id_unidad = u.id_unidad) where id_articulo = " & ID_Articulo & ";")

            ' Area and unit are always queried, but the text boxes are filled only when Text is
            ' True.
            If Text = True Then ''Por si se ocupara hacer una reutilizacion
                ''OBTENER  EL RANGO DEL PRODUCTO
                If cnx.DevolverCAMPO(Me.Name, "select venta from sucursal where id_sucursal=" & ComboSucursal.SelectedValue & "") = 1 Then
                    strRango = cnx.DevolverCAMPO(Me.Name, " select rango from articulorangosucursal " & _
                                                                " where id_articulo=" & ID_Articulo & " " & _
                                                                " and id_sucursal=" & ComboSucursal.SelectedValue & " and status=1;")

                    ' An empty result is treated as no active branch-specific rango. Only then
                    ' does the general table get queried.
                    If strRango.Length = 0 Then
                        ' IFNULL covers a row whose rango is null. When no row exists at all, the
                        ' result is empty and the box falls back to 1.
                        strRango = cnx.DevolverCAMPO(Me.Name, "select ifnull(rango,1) from articulorango where id_articulo=" & ID_Articulo & " and status=1;")
                        If strRango.Length > 0 Then
                            txtRango.Text = strRango
                        Else
                            txtRango.Text = 1
                        End If
                    Else
                        txtRango.Text = strRango
                    End If
                Else
                    ' This query gives 1 when the article has no production rango or when that
                    ' row's status is 0.
                    strRango = cnx.DevolverCAMPO(Me.Name, "select if(ar.rango is null, 1 ,  if(ar.status=0,1,ar.rango)) from articulo a " & _
                                                               "left join articulorangoproduccion ar on (ar.id_articulo = a.id_articulo) " & _
                                                               " where a.id_articulo=" & ID_Articulo & " ")
                    txtRango.Text = strRango
                End If


                ''SE LLEVA EL REGISTRO DE LA UNIDAD AL CUADRO DE TEXT
                txtUnidad.Text = strUnidad
                ''SE LLEVA EL REGISTRO DEL AREA AL CUADRO DE TEXT
                txtArea.Text = strArea
                ' The price is the newest active purchase price by fechaalta. It is looked up with
                ' lblIDArticulo, not the ID_Articulo argument, so the label must already hold the
                ' same id.
                txtPrecio.Text = cnx.DevolverCAMPO(Me.Name, "select preciounitario from compraprecioarticulo where id_articulo='" & Trim(lblIDArticulo.Text) & "' and status=1 order by fechaalta desc limit 1;")
            End If
        Catch myEx As MySqlException
            cnx.Log(myEx.Message, Me.Name, "MostrarUnidad")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarUnidad")
        End Try
    End Sub
#End Region

#Region "FUNCIONES PARTICULARES DEL FORMUALRIO"

#Region "BOTONES DE ACCION"

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        ' Agregar runs before the quantity box is cleared, so it still sees the typed quantity.
        Agregar()
        txtCantidad.Clear()
    End Sub

#End Region
#End Region
End Class
