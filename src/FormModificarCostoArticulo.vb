' Shows, per date, the latest recorded unit cost of articles in a product line, or of articles
' whose name matches a keyword, and lets the user type new costs and save them as new price
' records. MostrarCosto fills the grid, and bloqueargrid decides beforehand whether the new-price
' column may be edited. Editing a cell sets the row's MODIFICADO flag to 1. TSGuardar checks that
' at least one row is flagged and opens the justification panel, and btnAceptar inserts one price
' row per flagged article, writes an audit entry and reloads the grid.
Imports MySql.Data.MySqlClient

Public Class FormModificarCostoArticulo
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Declared WithEvents so the KeyPress handler follows whichever editing control
    ''' EditingControlShowing assigns; a non-textbox editor makes TryCast yield Nothing, which
    ''' detaches the handler.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Holds the keyword matches between the name search and the per-article cost queries; each
    ''' keyword search replaces it.
    ''' </summary>
    Dim tablaArticulo As New DataTable("")

    Private Sub FormModificarCostoArticulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim dt As New DataTable
        ' Every active logo row is converted in turn, so with several active rows the last one
        ' read is shown; with none, imglogo keeps whatever value it already had.
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each dr In dt.Rows
            imglogo = funciones.Bytes_Imagen(dr(0))
        Next
        PictureBox2.Image = imglogo

    End Sub

    Private Sub FormModificarCostoArticulo_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Clears the grid first, then loads the line list, which is left with no selection so that
        ' no line is loaded until the user commits a choice.
        limpiar()
        llenarCombo()
    End Sub

    Private Sub llenarCombo()

        cnx.LlenarCombo("select id_linea, linea from  linea where status = 1 ", cmbLinea, "linea", "id_linea")
        cmbLinea.SelectedIndex = -1
    End Sub

    Private Sub limpiar()
        DataGridModificarCosto.Rows.Clear()
        txtPalabra.Text = ""
        dtpFecha.Value = Now
    End Sub

    ''' <summary>
    ''' Two modes: with an empty keyword and a positive line id it lists every article of that line;
    ''' otherwise it runs one query per article whose name contains the keyword. In each row CS is
    ''' the latest price with status other than 0 on or before the picked date, CA the latest with
    ''' status 1, and FA the date of the newest qualifying price record. Errors are only logged, so
    ''' a failed query leaves the grid partly filled or empty.
    ''' </summary>
    Private Sub MostrarCosto(ByRef id_linea As Integer)

        Dim fecha As String = ""
        Dim Valor As String = ""
        Dim Valor2 As String = ""
        'Buscar costo de articulos
        Try
            fecha = funciones.ConvertirFechaaMysql(dtpFecha.Value)
            DataGridModificarCosto.Rows.Clear()

            ' Runs before either branch, so the read-only state of NUEVOPRECIO follows the picked
            ' date even when the keyword branch exits early.
            bloqueargrid()
            ' SelectedValue of -1 or nothing selected fails the positive-id test and falls to the
            ' keyword branch.
            If Trim(txtPalabra.Text).Length = 0 And cmbLinea.SelectedValue > 0 Then
                'insertar auditoria
                cnx.manipuladorDatos(" insert into auditoria set id_sucursal= " & IDUsuarioSucursal & ", ventana = 'MODIFICAR COSTO ARTICULO', " &
                                       " id_usuario = " & IDUsuario & ", id_usuariosucursal= " & IDUsuarioSucursal & ", " &
                                       " sistema = 'ADMINISTRATIVO', movimiento = 'Consulta de precios de la fecha: " & fecha & " de la linea: " & MySqlHelper.EscapeString(cmbLinea.Text) & " ', fechaalta = now(), status = 1;", False)

                Dim dr As MySqlDataReader = cnx.consulta("SELECT cpa.ID_ARTICULO, a.nombre, " &
                                    " (SELECT PRECIOUNITARIO FROM  compraprecioarticulo WHERE date(fechaalta) <= '" & fecha & "' and status <> 0 AND id_articulo = cpa.id_articulo " &
                                    " ORDER BY fechaalta DESC LIMIT 1) AS CS," &
                                    " u.unidad, DATE(MAX(cpa.fechaalta)) AS FA, " &
                                    " (SELECT PRECIOUNITARIO FROM  compraprecioarticulo WHERE date(fechaalta) <= '" & fecha & "' and status = 1 AND id_articulo = cpa.id_articulo " &
                                    " ORDER BY fechaalta DESC LIMIT 1) AS CA " &
                                    " FROM compraprecioarticulo cpa" &
                                    " INNER Join articulo a ON (a.ID_ARTICULO = cpa.ID_ARTICULO) " &
                                    " INNER Join  unidad u ON (u.id_unidad = a.id_unidad) " &
                                    " INNER Join linea l on (a.ID_LINEA = l.ID_LINEA) " &
                                    " WHERE cpa.status <> 0 and date(cpa.fechaalta) <='" & fecha & "' and l.ID_LINEA =" & id_linea &
                                    " GROUP BY cpa.id_articulo" &
                                    " ORDER BY nombre;")
                If dr.HasRows Then
                    While dr.Read()
                        If dr.GetValue(2) Is DBNull.Value Then
                            ' Valor is a String, so a missing price is stored as "0", and the
                            ' grid's number format then shows it as 0.00.
                            Valor = 0.0
                        Else
                            'a su vez rellenamos el DatagridView
                            Valor = dr.GetValue(2)
                        End If
                        If dr.GetValue(5) Is DBNull.Value Then
                            Valor2 = 0.0
                        Else
                            'a su vez rellenamos el DatagridView
                            Valor2 = dr.GetValue(5)
                        End If

                        ' The MODIFICADO position gets 0 so a freshly loaded row counts as
                        ' unchanged; CA is placed both in the fifth position and in the last one.
                        Me.DataGridModificarCosto.Rows.Add(dr.GetValue(0), dr.GetValue(1), "$", Valor, Valor2, dr.GetValue(3), dr.GetValue(4), 0, Valor2)


                    End While
                End If
                ' Four-decimal format that always shows at least two, e.g. 12.5 is shown as 12.50
                ' and 12.34567 as 12.3457.
                Me.DataGridModificarCosto.Columns("NUEVOPRECIO").DefaultCellStyle.Format = "#0.00##"
                Me.DataGridModificarCosto.Columns("COSTO").DefaultCellStyle.Format = "#0.00##"
                Me.DataGridModificarCosto.Columns("COSTOANTERIOR").DefaultCellStyle.Format = "#0.00##"
                dr.Close()
                cnx.Desconectar()
                funciones.AlternarColoresGrid(DataGridModificarCosto)
                txtPalabra.Text = ""
                '///busqueda por palabra clave
            Else
                ' Reached when no line is selected and no keyword is given, for example on date
                ' changes before any search; the grid has already been cleared.
                If Trim(txtPalabra.Text) = "" Then Exit Sub
                'insertar auditoria
                cnx.manipuladorDatos(" insert into auditoria set id_sucursal= " & IDUsuarioSucursal & ", ventana = 'MODIFICAR COSTO ARTICULO', " &
                                   " id_usuario = " & IDUsuario & ", id_usuariosucursal= " & IDUsuarioSucursal & ", " &
                                   " sistema = 'ADMINISTRATIVO', movimiento = 'Consulta de precios de la fecha: " & fecha & " palabra clave: " & MySqlHelper.EscapeString(txtPalabra.Text) & " ', fechaalta = now(), status = 1;", False)

                tablaArticulo.Rows.Clear()
                ' The keyword is escaped and wrapped in % wildcards, so "ace" matches any active
                ' article containing it.
                tablaArticulo = cnx.DataTable("select id_articulo, nombre from articulo where nombre like '%" & MySqlHelper.EscapeString(Trim(txtPalabra.Text)) & "%' and status = 1")


                For Each item In tablaArticulo.Rows()

                    ' The aggregate MAX with no GROUP BY makes MySQL return one row per article,
                    ' even when it has no qualifying price, in which case the price columns come
                    ' back null and are shown as 0. The name is escaped again because it is put
                    ' back into the SQL as a literal.
                    Dim dr As MySqlDataReader = cnx.consulta("SELECT " & item(0) & " as id_articulo, '" & MySqlHelper.EscapeString(item(1).ToString()) & "' as nombre, " &
                                      " (SELECT PRECIOUNITARIO FROM  compraprecioarticulo WHERE date(fechaalta) <= '" & fecha & "' and status <> 0 AND id_articulo = " & item(0) & " " &
                                       " ORDER BY fechaalta DESC LIMIT 1) AS CS, " &
                                       " (Select unidad from unidad u inner join articulo a on (a.id_unidad = u.id_unidad) " &
                                       " where u.id_unidad = a.id_unidad and a.id_articulo = " & item(0) & ")as unidad, " &
                                       " DATE(MAX(cpa.fechaalta)) AS FA, " &
                                       " (SELECT PRECIOUNITARIO FROM  compraprecioarticulo WHERE date(fechaalta) <= '" & fecha & "' and status = 1 AND id_articulo = " & item(0) & " " &
                                       " ORDER BY fechaalta DESC LIMIT 1) AS CA " &
                                       " FROM compraprecioarticulo cpa " &
                                       " WHERE cpa.id_articulo = " & item(0) & " and cpa.status = 1 and date(cpa.fechaalta) <='" & fecha & "' ORDER BY nombre;")
                    If dr.HasRows Then
                        While dr.Read()
                            If dr.GetValue(2) Is DBNull.Value Then
                                Valor = 0.0
                            Else
                                'a su vez rellenamos el DatagridView
                                Valor = dr.GetValue(2)
                            End If
                            If dr.GetValue(5) Is DBNull.Value Then
                                Valor2 = 0.0
                            Else
                                'a su vez rellenamos el DatagridView
                                Valor2 = dr.GetValue(5)
                            End If

                            Me.DataGridModificarCosto.Rows.Add(dr.GetValue(0), dr.GetValue(1), "$", Valor, Valor2, dr.GetValue(3), dr.GetValue(4), 0, Valor2)


                        End While
                    End If
                    Me.DataGridModificarCosto.Columns("NUEVOPRECIO").DefaultCellStyle.Format = "#0.00##"
                    Me.DataGridModificarCosto.Columns("COSTO").DefaultCellStyle.Format = "#0.00##"
                    Me.DataGridModificarCosto.Columns("COSTOANTERIOR").DefaultCellStyle.Format = "#0.00##"
                    dr.Close()
                    cnx.Desconectar()
                Next
                funciones.AlternarColoresGrid(DataGridModificarCosto)
                ' Clears the line selection so that a later date change or search stays in keyword
                ' mode.
                cmbLinea.SelectedValue = -1
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarCosto")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarCosto")
        End Try
    End Sub
    Private Sub DataGridModificarCosto_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If (DataGridModificarCosto.IsCurrentCellDirty) Then
            DataGridModificarCosto.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub


    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click

        Me.Close()
    End Sub


    ''' <summary>
    ''' Highlights the cell being edited with a bold 10-point font on a beige background, and hands
    ''' the text editor to cellTextBox so that the key filter applies.
    ''' </summary>
    Private Sub DataGridModificarCosto_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridModificarCosto.EditingControlShowing

        Try
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim defaultStyle As DataGridViewCellStyle = e.CellStyle

            With defaultStyle
                .Font = New Font(defaultStyle.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridPedidos_EditingControlShowing")
        End Try

    End Sub


    ''' <summary>
    ''' Applies only to the grid column at index 4. It lets through digits, control keys and a
    ''' single decimal point.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cellTextBox.KeyPress

        Dim columna As Integer
        columna = DataGridModificarCosto.CurrentCell.ColumnIndex
        Dim tb As TextBox = TryCast(sender, TextBox)
        Dim verificarpuntos As Boolean
        Dim verificarnumero As Boolean
        'evaluar si estamos en una columna específica
        Try
            If columna = 4 Then
                'Si el control que lanzó el evento no es un TextBox terminamos
                If tb Is Nothing Then
                    e.Handled = True
                    Return
                End If
                Dim CarComp As String = Nothing
                Select Case (e.KeyChar)
                    Case "."c
                        CarComp = "."
                        If (tb.TextLength = 0) Then
                            ' A point typed into an empty box is blocked and replaced by sending
                            ' "0" and "." as keystrokes, so the text becomes "0.".
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" & CarComp & "}")
                            e.Handled = True
                            Return
                        End If
                        verificarpuntos = True
                        verificarnumero = True
                    Case Else
                        If (Char.IsDigit(e.KeyChar) _
                        OrElse Char.IsControl(e.KeyChar)) Then
                            verificarnumero = True
                        Else
                            e.Handled = True
                            Return
                        End If
                End Select

                ' When the whole text is selected, it is cleared before the accepted key lands, so
                ' typing replaces the old value instead of being blocked by an existing point.
                If (verificarnumero And (tb.SelectionLength = tb.TextLength)) Then
                    tb.Text = String.Empty
                End If

                If verificarpuntos Then 'para validar los puntos
                    If tb.Text.Length <= 0 And CarComp = "." Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" & CarComp & "}")
                        e.Handled = True
                        Return
                    End If

                    ' A second decimal point is refused, e.g. "12.5" stays "12.5" when "." is
                    ' pressed again.
                    If (tb.Text.IndexOf(CarComp) >= 0) Then
                        e.Handled = True
                        Return
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try

    End Sub

    Private Sub DataGridModificarCosto_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridModificarCosto.CellEndEdit

        Dim dr As DataGridViewRow
        dr = Me.DataGridModificarCosto.Rows(e.RowIndex)
        Dim dc As DataGridViewTextBoxCell = TryCast(dr.Cells(e.ColumnIndex), DataGridViewTextBoxCell)
        ' Any finished edit, even one that leaves the value unchanged, sets column index 7 of the
        ' current row to 1; the save paths treat 1 in MODIFICADO as a changed row.
        Me.DataGridModificarCosto.Item(7, Me.DataGridModificarCosto.CurrentRow.Index).Value = 1

    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click

        Dim guarda As Decimal = 0
        ' Moving focus off the grid ends any cell still being edited, so its CellEndEdit sets the
        ' flag before the flags are summed.
        PictureBox2.Focus()
        If DataGridModificarCosto.Rows.Count = 0 Then
            ShowMessage.ShowMsg("Elija primero una linea", ShowMsgImage.Alert)
            Exit Sub
        Else
            ' Stops only when no row is flagged in MODIFICADO.
            For Each fila In DataGridModificarCosto.Rows
                ' Adds the 0/1 flags, e.g. rows flagged 0, 1 and 1 give 2, so the justification
                ' panel opens; a sum of 0 shows the warning instead.
                guarda = guarda + fila.cells("MODIFICADO").value
            Next
        End If
        If Convert.ToDouble(guarda) = 0 Then
            ShowMessage.ShowMsg("No ha modificado ningun precio", ShowMsgImage.Alert)
        Else
            Modificar()
        End If

    End Sub

    Private Sub Modificar()

        ' Saving is deferred to btnAceptar; this only reveals the panel where the justification is
        ' entered.
        PanelModificar.Visible = True

    End Sub

    Private Sub DataGridModificarCosto_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridModificarCosto.CellLeave

    End Sub

    ''' <summary>
    ''' Fires only on a user choice, not when the code sets the selection, and clears the keyword so
    ''' that MostrarCosto takes the line branch.
    ''' </summary>
    Private Sub cmbLinea_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbLinea.SelectionChangeCommitted

        Dim id_linea = cmbLinea.SelectedValue
        txtPalabra.Text = ""
        MostrarCosto(id_linea)

    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim fechacostoactual As String = ""
        Dim fecha As String = ""

        Try
            ' For today the picked date and time are used. For an earlier day the record is
            ' stamped at 23:59:59, so it becomes that day's latest price, which the date-bounded
            ' queries then pick. For example, choosing the previous day stores that date with
            ' 23:59:59.
            If dtpFecha.Value.Date() = Today Then
                fechacostoactual = funciones.ConvertirFechaHoraaMysql(dtpFecha.Value)
            Else
                fecha = funciones.ConvertirFechaaMysql(dtpFecha.Value)
                fechacostoactual = fecha & " " & "23:59:59"
            End If
            ' A blank or whitespace-only justification stops the save before any confirmation is
            ' asked.
            If Trim(txtJustificacion.Text).Length = 0 Then
                ShowMessage.ShowMsg("Debe justificar la modificación de los costos", ShowMsgImage.Alert)
                Exit Sub
            End If
            If ShowMessage.ShowMsg("¿Desea modificar los costos de los articulos?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                For Each dr In DataGridModificarCosto.Rows
                    If dr.Cells("MODIFICADO").Value = 1 Then
                        ' Inserts one new active price record per flagged row, with quantity 1.
                        ' The price is written with invariant culture so the decimal separator is
                        ' always a point. The justification text records the old cost, the user id
                        ' and the line id.
                        cnx.manipuladorDatos(" insert into compraprecioarticulo set id_sucursal=" & IDSucursal & ", " &
                                            " id_articulo=" & dr.cells("ID_ARTICULO").Value & ", cantidad=1, preciounitario = " & Convert.ToDecimal(dr.Cells("NUEVOPRECIO").Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " &
                                             " fechaalta = '" & fechacostoactual & "', status=1, justificacion = concat(ifnull(justificacion,''),'" & MySqlHelper.EscapeString(txtJustificacion.Text) & ". Precio anterior: " & dr.cells("COSTOANTERIOR").value & ". Modicado por usuario: " & IDUsuario & " Articulo de la linea: " & cmbLinea.SelectedValue & "')", False)
                    End If
                Next

                cnx.manipuladorDatos(" insert into auditoria set id_sucursal= " & IDUsuarioSucursal & ", ventana = 'MODIFICAR COSTO ARTICULO', " &
                                      " id_usuario = " & IDUsuario & ", id_usuariosucursal= " & IDUsuarioSucursal & ", " &
                                      " sistema = 'ADMINISTRATIVO', movimiento = 'Modificó los costos de la fecha: " & fechacostoactual & " de la linea: " & cmbLinea.SelectedValue & "', fechaalta = now(), status = 1;", False)

                ' Reloads using the current line value, which also resets every MODIFICADO flag to
                ' 0.
                MostrarCosto(cmbLinea.SelectedValue)
                PanelModificar.Visible = False

                txtJustificacion.Text = ""

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnAceptar_Click")
            ShowMessage.ShowMsg("No se pudieron guardar todos los costos", ShowMsgImage.Alert)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the panel without saving; the flags and edited values stay in the grid, so Guardar
    ''' can reopen the panel.
    ''' </summary>
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        PanelModificar.Visible = False
        txtJustificacion.Text = ""
    End Sub

    ''' <summary>
    ''' Reloads for the newly picked date, using the line branch or the keyword branch depending on
    ''' the current inputs.
    ''' </summary>
    Private Sub dtpFecha_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha.CloseUp
        Dim id_linea = cmbLinea.SelectedValue
        MostrarCosto(id_linea)
    End Sub
    ''' <summary>
    ''' Locks NUEVOPRECIO and disables Aceptar when the picked date is on or before the date of the
    ''' latest active inventory movement of type 20; later dates unlock both.
    ''' </summary>
    Private Sub bloqueargrid()
        Dim fechacompra As String = ""
        Dim fechaultimomovimiento As String = ""

        fechacompra = funciones.ConvertirFechaaMysql(dtpFecha.Text)
        fechaultimomovimiento = funciones.ConvertirFechaaMysql(cnx.DevolverCAMPO(Me.Name, "select date(fechaalta) from inventariomovimiento where  id_tipomovimientoinventario=20  and status = 1 order by fechaalta desc limit 1; "))

        ' The check compares the two converted strings as text, so it follows date order only when
        ' the converter's output puts the year first and uses fixed widths.
        If fechacompra <= fechaultimomovimiento Then
            Me.DataGridModificarCosto.Columns("NUEVOPRECIO").ReadOnly = True
            btnAceptar.Enabled = False
        Else
            Me.DataGridModificarCosto.Columns("NUEVOPRECIO").ReadOnly = False
            btnAceptar.Enabled = True
        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Dim id_linea = cmbLinea.SelectedValue
        MostrarCosto(id_linea)
    End Sub

    Private Sub txtPalabra_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPalabra.KeyDown
        If e.KeyCode = Keys.Enter And Trim(txtPalabra.Text).Length > 0 Then
            ' Passes 0 as the line id; with a non-empty keyword the line branch is skipped anyway,
            ' so the keyword search runs.
            MostrarCosto(0)
        End If
    End Sub

End Class
