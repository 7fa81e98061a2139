''' <summary>
''' Lets a branch build a same-day order of articles supplied by another branch, save it as a header
''' plus detail lines, or reload a saved order for viewing. When the form is shown, the
''' requesting-branch and supplier combos are filled. Typing in txtArticulo queries inventory
''' filtered by both combos and shows a BusquedaGrid dropdown; picking an article runs
''' MostrarUnidad, and ModificarText derives the total. AgregarArticulo appends grid rows in a fixed
''' column order (id, name, quantity, range, unit, total, supplier id, flag), which CellEndEdit
''' reads by index and guardarPedido reads by column name. The shared cnx object runs every query
''' and log call, and the methods that open a reader close it and then call Desconectar.
''' </summary>
Public Class FormPedidosDeSucursal
    ''' <summary>
    ''' Shared data-access object for every query, combo fill, parameterised update and error log in
    ''' this form.
    ''' </summary>
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private inventario As New ClassInventario
    ''' <summary>
    ''' Created in Load, not here, so it stays Nothing until Load runs; txtArticulo_TextChanged
    ''' depends on it and would only log an error before then.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    Private perfil As New ClassPerfiles

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads every active image row, and each pass overwrites imglogo, so with several active rows
    ''' only the last one becomes the logo; with none, imglogo keeps its previous value.
    ''' </summary>
    Private Sub FormExtras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each reglon In dt.Rows
            imglogo = funciones.Bytes_Imagen(reglon(0))
        Next
        PictureBox1.BackgroundImage = imglogo

        ' Hooks the search helper to txtArticulo and gridArticulos; column index 1 is NOMBRE in
        ' the table DataTableArticulos returns, since column 0 is NUM.
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtArticulo, gridArticulos)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 46
        End With
    End Sub

    ''' <summary>
    ''' Builds a display unit from the article's optional range row and reads only the first row
    ''' returned. For example, range unit CAJA, rango 12 and base unit PZA give "CAJA 12  PZA" with
    ''' range 12. With no range row the left joins yield nulls, so the unit is " PZA" and the range
    ''' defaults to 1.
    ''' </summary>
    Public Sub MostrarUnidad(ByVal ID_Articulo As Integer)
        Try
            Dim myData As MySql.Data.MySqlClient.MySqlDataReader = cnx.consulta("  select  CONCAT(if(ur.unidad is null,'',concat(ur.unidad, ' ')), " & _
                                                                         " if(rango is null,'',concat(rango, ' ')), ' ' , U.unidad) AS UNIDAD, " & _
                                                                         "if(rango is null, 1, rango) as RANGO, A.COSTO " & _
                                                                         " from  articulo a   " & _
                                                                         " inner join linea l on (l.ID_LINEA = a.ID_linea)  " & _
                                                                         " inner join area are on (are.id_area = l.id_area) " & _
                                                                         " inner join unidad u on (a.ID_UNIDAD = u.ID_UNIDAD)   " & _
                                                                         "left join articulorango ar on (ar.ID_ARTICULO = a.ID_ARTICULO) " & _
                                                                         " left join unidad ur on (ur.ID_UNIDAD = AR.id_unidad)  " & _
                                                                         " where A.ID_ARTICULO = " & ID_Articulo & " /*and  IF(ar.status is null,1,ar.status)=1*/ " & _
                                                                         " order by a.ID_LINEA ; ")

            ' An id with no matching article clears unit and range and disables quantity entry.
            ' Either way ModificarText recomputes the total with whatever quantity is already
            ' typed.
            If myData.HasRows Then
                myData.Read()
                txtUnidad.Text = myData.GetValue(0)
                txtRango.Text = myData.GetValue(1)
                ModificarText()
                txtCantidad.Enabled = True
            Else
                txtRango.Text = ""
                txtUnidad.Text = ""
                ModificarText()
                txtCantidad.Enabled = False
            End If

            ' The reader is closed before Desconectar is called, because both use the same cnx
            ' object.
            myData.Close()
            cnx.Desconectar()
        Catch myerror As MySql.Data.MySqlClient.MySqlException
            cnx.Log(myerror.Message, Me.Name, "MostrarUnidad")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarUnidad")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the total to quantity × range, parsing each from its textbox. A blank box counts as 0,
    ''' and unparseable text counts as 0 and its box is reset to "0". Example: quantity "2.5" and
    ''' range "12" give total "30.0000".
    ''' </summary>
    Private Sub ModificarText()
        Dim val_cantidad, val_rango As Decimal
        Dim error_val_cantidad, error_val_rango As Exception

        If Trim(txtCantidad.Text) = "" Then
            val_cantidad = 0
        Else
            Try
                ' The format-and-parse round trip rounds the value to four decimals before
                ' multiplying, so "1.23456" is used as 1.2346.
                val_cantidad = CDec(Format(CDec(Trim(txtCantidad.Text)), "##,####0.0000"))
            Catch error_val_cantidad
                val_cantidad = 0
                txtCantidad.Text = "0"
            End Try
        End If

        If Trim(txtRango.Text) = "" Then
            val_rango = 0
        Else
            Try
                val_rango = CDec(Format(CDec(Trim(txtRango.Text)), "##,####0.0000"))
            Catch error_val_rango
                val_rango = 0
                txtRango.Text = "0"
            End Try
        End If
        txtTotal.Text = Format(val_cantidad * val_rango, "##,####0.0000")
    End Sub

    ''' <summary>
    ''' Searches only when there is some text and the requesting branch value is above zero;
    ''' otherwise the article section is cleared. Each keystroke, including those forwarded from
    ''' gridArticulos_KeyPress, reruns the query.
    ''' </summary>
    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        Try
            With mClassArticulo
                If txtArticulo.Text.Length > 0 And cmbSucursal.SelectedValue > 0 Then
                    .LlenarGrid(DataTableArticulos(True))
                    ' Column 0 holds the article id (NUM), which is hidden but kept in the data;
                    ' column 1 holds the name and is widened for it.
                    .m_DataGridView.Columns(0).Visible = False
                    .m_DataGridView.Columns(1).MinimumWidth = 300
                    .showList()
                Else
                    LimpiarArticulo()
                End If
            End With
        Catch errMySql As MySql.Data.MySqlClient.MySqlException
            cnx.Log(errMySql.Message, Me.Name, "txtArticulo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtArticulo_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Returns articles in active inventory of the requesting branch whose area is supplied by the
    ''' cmbPedido branch, excluding articles flagged produccionsucursal or COMPRAPROVEEDORSUC. With
    ''' Filtrar, the typed text becomes a contains-match on NOMBRE; btnBuscar calls this without it
    ''' to get the full list. On a MySQL error it logs and returns an empty table; other exceptions
    ''' pass to the caller.
    ''' </summary>
    Private Function DataTableArticulos(Optional ByVal Filtrar As Boolean = False) As DataTable
        Dim sFiltrar As String
        Dim dt As New DataTable
        Try
            If Filtrar Then
                ' Backslashes and single quotes are doubled so a typed quote or backslash does not
                ' end the quoted pattern early.
                sFiltrar = " and NOMBRE LIKE '%" & txtArticulo.Text.Replace("\", "\\").Replace("'", "''") & "%'"
            Else
                sFiltrar = ""
            End If

            dt = cnx.DataTable(" SELECT i.ID_ARTICULO AS NUM, NOMBRE, " & _
                               " U.UNIDAD " & _
                               " FROM " & _
                               " articulo a " & _
                               " inner join  inventario i on (a.ID_ARTICULO = i.ID_ARTICULO)   " & _
                               " inner join linea l on (l.ID_LINEA = a.ID_linea) " & _
                               " inner join area are on (are.id_area = l.id_area) " & _
                               " left join unidad u on (u.ID_UNIDAD = a.ID_UNIDAD) " & _
                               " where i.STATUS = 1 and  i.ID_SUCURSAL=" & cmbSucursal.SelectedValue & " and a.produccionsucursal=0 " & _
                               " and are.id_sucursalproveedor=" & cmbPedido.SelectedValue & _
                               "  AND A.COMPRAPROVEEDORSUC = 0 " & _
                               sFiltrar & " ;")
        Catch errMySql As MySql.Data.MySqlClient.MySqlException
            cnx.Log(errMySql.Message, Me.Name, "DataTableArticulos")
            Return dt
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Resets the article group and clears the name and the selected id, then returns focus to the
    ''' name box for the next article.
    ''' </summary>
    Private Sub LimpiarArticulo()
        Try
            funciones.RecorrerControles(GroupArticulos, False)
            txtArticulo.Text = ""
            lblIDArticulo.Text = ""
            txtArticulo.Focus()
            txtArticulo.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "LimpiarArticulo()")
        End Try
    End Sub

    ''' <summary>
    ''' Fills cmbSucursal with active sales branches and cmbPedido with each branch that some area
    ''' names as its supplier, grouped so each appears once. It then preselects the requesting
    ''' branch whose clave is the fixed code. Both Shown and limpiar call it, so starting a new
    ''' order also resets both combos.
    ''' </summary>
    Private Sub MostrarSucursalPedido()
        Try

            cnx.LlenarCombo("select * from sucursal where venta=1 and status=1", Me.cmbSucursal, "nombre", "id_sucursal")

            cnx.LlenarCombo("select s.NOMBRE AS NOMBRE, S.ID_SUCURSAL AS ID_SUCURSAL from area a inner join sucursal s on (a.id_sucursalproveedor = s.ID_SUCURSAL) GROUP BY S.ID_SUCURSAL;", Me.cmbPedido, "NOMBRE", "ID_SUCURSAL")
            cmbSucursal.SelectedValue = cnx.DevolverCAMPO(Me.Name, "select id_sucursal from sucursal where clave='SUCMO' and status=1 and venta=1;")

        Catch errMySql As MySql.Data.MySqlClient.MySqlException
            cnx.Log(errMySql.Message, Me.Name, "MostrarSucursalPedido")
        End Try
    End Sub

    ''' <summary>
    ''' Combos are filled here rather than in Load, after the search helper already exists.
    ''' </summary>
    Private Sub FormExtras_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        MostrarSucursalPedido()
    End Sub

    ''' <summary>
    ''' All rows share one supplier id in AREA, because rows take the current cmbPedido value and
    ''' any change away from it either clears them or is undone. Rows whose AREA differs from the
    ''' new choice are counted. When any differ, OK clears the list and Cancel restores the combo to
    ''' the supplier of the last differing row. Example: two rows with AREA 3 and a new choice of 5
    ''' give tamano 2 and tipo_anterior 3, and Cancel sets the combo back to 3. Picking the same
    ''' supplier again counts 0 and changes nothing.
    ''' </summary>
    Private Sub cmbPedido_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbPedido.SelectionChangeCommitted
        Dim tipo_anterior, tamano As Integer
        tamano = 0

        Try
            If gridPedido.RowCount > 0 Then
                For Each reglon As DataGridViewRow In gridPedido.Rows
                    If reglon.Cells("AREA").Value <> cmbPedido.SelectedValue Then
                        tamano += 1
                        tipo_anterior = reglon.Cells("AREA").Value
                    End If
                Next

                If tamano > 0 Then
                    If MsgBox("Se eliminarán los artículos que has agregado a la lista, ¿Deseas continuar?", vbOKCancel, "PEDIDOS EXTRAS") = MsgBoxResult.Ok Then
                        LimpiarArticulo()
                        gridPedido.Rows.Clear()
                    Else
                        cmbPedido.SelectedValue = tipo_anterior
                    End If
                End If

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cmbPedido_SelectionChangeCommitted")
        End Try
    End Sub

    ''' <summary>
    ''' Forwards letters, digits, space and backspace typed while the dropdown grid has focus into
    ''' txtArticulo, so the search text keeps changing and TextChanged refilters. Backspace drops
    ''' the last character and does nothing on an empty box.
    ''' </summary>
    Private Sub gridArticulos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles gridArticulos.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticulo.Text = txtArticulo.Text + e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtArticulo.Text.Length > 0 Then
                    txtArticulo.Text = Mid(txtArticulo.Text, 1, Len(txtArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtArticulo.Text = txtArticulo.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridArticulos_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the unfiltered article list; when lblIDArticulo holds an id afterwards, its unit and
    ''' range are loaded.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Try
            ClassBusquedas.MuestraArticulo(Me.DataTableArticulos(), lblIDArticulo, txtArticulo, 0, 1, Me, 5, Nothing, 0)
            If lblIDArticulo.Text.Length > 0 Then
                ' The label text is converted to the Integer parameter, so non-numeric text throws
                ' and is logged by the handler below.
                MostrarUnidad(lblIDArticulo.Text)
            End If
        Catch errMySql As MySql.Data.MySqlClient.MySqlException
            cnx.Log(errMySql.Message, Me.Name, "btnBuscar_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        End Try
    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        AgregarArticulo()
    End Sub

    ''' <summary>
    ''' Adds the current article to gridPedido once a name and a quantity above zero are present.
    ''' Unparseable quantity text counts as 0 and is rejected the same way. An id already in the
    ''' ID_ARTICULO column is refused with a message. The total comes from the last ModificarText
    ''' run, which leaving txtCantidad triggers.
    ''' </summary>
    Private Sub AgregarArticulo()
        Dim CantidadArticuloActual As Decimal = 0
        Try

            If Trim(txtArticulo.Text).Length > 0 And Trim(txtCantidad.Text).Length > 0 Then
                Try
                    CantidadArticuloActual = CDec(txtCantidad.Text)
                Catch error_agregar_CantidadArticuloActual As Exception
                    CantidadArticuloActual = 0
                End Try

                If CantidadArticuloActual <= 0 Then
                    MsgBox("La cantidad del artículo debe ser mayor a cero", MsgBoxStyle.Information, "COMPRAS")
                    txtCantidad.Focus()
                    Exit Sub
                End If

                If funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", gridPedido) = False Then
                    ' Values go in the grid's column order: id, name, quantity (Decimal), range
                    ' and unit text, total text, supplier id (AREA), and Nothing for the last
                    ' column.
                    gridPedido.Rows.Add(lblIDArticulo.Text, _
                                        txtArticulo.Text, _
                                        CantidadArticuloActual, _
                                        txtRango.Text, _
                                        txtUnidad.Text, _
                                        txtTotal.Text,
                                        cmbPedido.SelectedValue,
                                        Nothing)

                    ' Clearing after a successful add leaves the form ready for the next article.
                    LimpiarArticulo()
                Else
                    funciones.Mensaje("El articulo que quiere agregar ya se encuentra en la lista", 1)
                End If
            Else
                funciones.Mensaje("Favor de seleccionar un articulo y escribir su cantidad para agregarlo a lista.", 1)
            End If

        Catch err_agregarArt As Exception
            cnx.Log(err_agregarArt.Message, Me.Name, "AgregarArticulo()")
        End Try
    End Sub
    ''' <summary>
    ''' Each of these KeyPress handlers hands the key to funciones.TAB.
    ''' </summary>
    Private Sub cmbPedido_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbPedido.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtArticulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtArticulo.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' TAB is consulted only once the box has some text. SoloNumeros and SoloUnPunto then see every
    ''' key, and the text they receive is still the text before this key is applied.
    ''' </summary>
    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        If txtCantidad.Text.Length > 0 Then
            funciones.TAB(e)
        End If
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCantidad.Text, e)
    End Sub

    Private Sub txtTotal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTotal.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Recomputes the total when leaving the quantity box, so txtTotal is current before
    ''' AgregarArticulo copies it.
    ''' </summary>
    Private Sub txtCantidad_Leave(sender As Object, e As EventArgs) Handles txtCantidad.Leave
        ModificarText()
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' Re-enables saving, which btnBuscarPedido turns off, clears the article section and the grid,
    ''' and reloads both combos. guardarPedido calls this after a successful save.
    ''' </summary>
    Sub limpiar()
        TSGuardar.Enabled = True
        LimpiarArticulo()
        gridPedido.Rows.Clear()
        MostrarSucursalPedido()
    End Sub

    ''' <summary>
    ''' Saving needs a requesting branch and at least one row. It is refused when devolverRegistro
    ''' reports an active ordinary order (extra=0) already sent today from this branch to the same
    ''' supplier.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Try
            If cmbSucursal.SelectedIndex < 0 Then
                MsgBox("Selecciona la sucursal que realiza el pedido, por favor", vbInformation, "Pedido de Sucursales")
                cmbSucursal.Focus()
                Exit Sub
            End If

            If gridPedido.Rows.Count > 0 Then
                If cnx.devolverRegistro(Me.Name, "select id_pedidosucursal from pedidosucursal where extra=0 and id_sucursalpedido='" & cmbPedido.SelectedValue & "' " & _
                                            "and id_sucursal='" & cmbSucursal.SelectedValue & "' and status=1 and date(fechaalta)=date(now());") Then
                    MsgBox("Ya se ha enviado el pedido de " & cmbSucursal.Text & " al área de " & cmbPedido.Text & " del día de hoy", vbCritical, "PEDIDO PREVIO Y EXTRAS")
                    Exit Sub
                Else
                    guardarPedido()
                End If
            Else
                MsgBox("Es necesario agregar artículos al pedido", vbInformation, "PREVIOS Y EXTRAS")
                txtArticulo.Focus()
            End If
        Catch er As Exception
            cnx.Log(er.Message, Me.Name, "guardarPedido()")
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, a header is created through AltaPedido; a positive id means it was
    ''' written. Each grid row is then written with AltaPedidoDetalle. All of these use the shared
    ''' inventario object, so each call runs only after its properties have been set.
    ''' </summary>
    Private Sub guardarPedido()
        Dim contReg As Integer = 0
        Dim idPedido As Integer
        Try
            If cmbSucursal.SelectedIndex < 0 Then
                MsgBox("Selecciona la sucursal que realiza el pedido, por favor", vbInformation, "Pedido de Sucursales")
                cmbSucursal.Focus()
                Exit Sub
            End If
            ' The branch check is repeated here so this method does not rely on its caller for it.
            If funciones.MensajeRespuesta("Una vez enviado el pedido no se podrá modificar, ¿Desea continuar?") = MsgBoxResult.Ok Then
                With inventario
                    .iID_sucursalpedido = cmbPedido.SelectedValue
                    .idSucPedido = cmbSucursal.SelectedValue
                    'AltaPedido(tipopedido,mermaprevia)
                    idPedido = .AltaPedido(1, contReg)
                    If idPedido > 0 Then
                        Try
                        For Each reglon As DataGridViewRow In gridPedido.Rows
                            .iID_PEDIDOSUCURSAL = idPedido
                            .iID_ARTICULO = reglon.Cells("ID_ARTICULO").Value
                            .dCANTIDAD = reglon.Cells("CANTIDAD").Value
                            .sUnidad = reglon.Cells("UNIDAD").Value
                            .dCantidadSugerida = 0
                            ' The line total is recomputed from the quantity and range cells
                            ' rather than read from the TOTAL text. For example, quantity 2.5 and
                            ' range "12" give 30. A range added by AgregarArticulo is still text
                            ' and is converted during the multiplication; after a cell edit it is
                            ' a Decimal.
                            .dCANTIDADTOTAL = reglon.Cells("CANTIDAD").Value * reglon.Cells("RANGO").Value
                            .dRango = reglon.Cells("RANGO").Value
                            .AltaPedidoDetalle(1)
                        Next
                        Catch erDetalle As Exception
                            cnx.Log(erDetalle.Message, Me.Name, "guardarPedido()")
                            funciones.Mensaje("No se guardó correctamente el pedido", 1)
                            ' If any detail line fails, the header is set to status 0. The
                            ' same-day check in TSGuardar_Click, DataTablePedidos and
                            ' MostrarPedido all require status 1, so the partial order no longer
                            ' blocks a new one and is not listed.
                            cnx.manipuladorParametros("update pedidosucursal set status=0 where id_pedidosucursal=?p0 and id_sucursal=?p1;", idPedido, cmbSucursal.SelectedValue)
                            Exit Sub
                        End Try
                        limpiar()
                        funciones.Mensaje("Se guardó correctamente el pedido", 1)
                    Else
                        funciones.Mensaje("No se guardó correctamente el pedido", 1)
                    End If

                End With

            End If
        Catch er As Exception
            cnx.Log(er.Message, Me.Name, "guardarPedido()")
        End Try
    End Sub

    ''' <summary>
    ''' Commits each edit to the cell as soon as it becomes dirty, so the cell holds the typed value
    ''' without waiting for the user to leave it.
    ''' </summary>
    Private Sub gridPedido_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles gridPedido.CurrentCellDirtyStateChanged
        Try
            If gridPedido.IsCurrentCellDirty Then
                gridPedido.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch errMySql As MySql.Data.MySqlClient.MySqlException
            cnx.Log(errMySql.Message, Me.Name, "gridPedido_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridPedido_CurrentCellDirtyStateChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Editing control of the cell being edited, kept so its KeyPress can be filtered. Assigning a
    ''' new control to this WithEvents field moves the handler to it.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl

    ''' <summary>
    ''' TryCast leaves the field Nothing for editors that are not text boxes. The editing cell is
    ''' shown in bold size 10 on beige.
    ''' </summary>
    Private Sub gridPedido_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles gridPedido.EditingControlShowing
        Try
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            With e.CellStyle
                .Font = New Font(.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch errMySql As Exception
            cnx.Log(errMySql.Message, Me.Name, "gridPedido_EditingControlShowing")
        End Try
    End Sub

    ''' <summary>
    ''' Only column 2, the quantity column in AgregarArticulo's order, is filtered. It accepts
    ''' digits, control keys and at most one '.', and other keys are dropped.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim tb As TextBox = TryCast(sender, TextBox)
        Dim strSeparadorDecimal As String
        Dim tieneSeparadorDecimal, esDigito, esOtraTecla As Boolean

        Dim columnaIndex As Integer = gridPedido.CurrentCell.ColumnIndex
        Try
            If columnaIndex = 2 Then
                '----Controlar solo número y punto y que solamente haya 1 punto----
                If tb Is Nothing Then
                    e.Handled = True
                    Return
                End If

                strSeparadorDecimal = Nothing

                Select Case e.KeyChar
                    ' A '.' typed into an empty box is replaced by sending "0" and "." as
                    ' keystrokes. These re-enter this handler: '0' passes as a digit, and '.' then
                    ' finds text "0" and passes, leaving "0.".
                    Case "."c
                        strSeparadorDecimal = "."
                        If tb.TextLength = 0 Then
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" + strSeparadorDecimal + "}")
                            e.Handled = True
                            Return
                        End If
                        tieneSeparadorDecimal = True
                        esOtraTecla = True
                    Case Else
                        esDigito = Char.IsDigit(e.KeyChar)
                        Dim esControl As Boolean = Char.IsControl(e.KeyChar)

                        If esDigito Or esControl Then
                            esOtraTecla = True
                        Else
                            e.Handled = True
                            Return
                        End If
                End Select

                ' When the whole text is selected, it is cleared before the key applies, so typing
                ' replaces the value. Example: "12" fully selected and '.' typed clears it, and
                ' the empty-text branch below then produces "0.".
                If esOtraTecla And (tb.SelectionLength = tb.TextLength) Then
                    tb.Text = String.Empty
                End If

                If tieneSeparadorDecimal Then
                    If (tb.Text.Length <= 0) And (strSeparadorDecimal = ".") Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" + strSeparadorDecimal + "}")
                        e.Handled = True
                        Return
                    End If

                    ' A second separator is dropped, keeping at most one decimal point.
                    If (tb.Text.IndexOf(strSeparadorDecimal) >= 0) Then
                        e.Handled = True
                        Return
                    End If
                End If
            End If
        Catch errMySql As Exception
            cnx.Log(errMySql.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Normalises quantity (column 2) and range (column 3) to Decimal, writing 0 back for DBNull,
    ''' blank or unconvertible values. It then sets total (column 5) to their product, for example 3
    ''' × 12 = 36. Column 7, which rows start with as Nothing, is set to 1 after any edit.
    ''' Exceptions here are silently ignored.
    ''' </summary>
    Private Sub gridPedido_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles gridPedido.CellEndEdit
        Dim CANTIDAD, RANGO As Decimal
        CANTIDAD = 0
        RANGO = 0

        Try
            If gridPedido(2, e.RowIndex).Value Is System.DBNull.Value Or Trim(gridPedido(2, e.RowIndex).Value.ToString) = "" Then
                CANTIDAD = 0
                gridPedido(2, e.RowIndex).Value = CANTIDAD
            Else
                Try
                    CANTIDAD = gridPedido(2, e.RowIndex).Value
                Catch err_CANTIDAD As Exception
                    CANTIDAD = 0
                Finally
                    gridPedido(2, e.RowIndex).Value = CANTIDAD
                End Try
            End If

            If gridPedido(3, e.RowIndex).Value Is System.DBNull.Value Or Trim(gridPedido(3, e.RowIndex).Value.ToString) = "" Then
                RANGO = 0
                gridPedido(3, e.RowIndex).Value = RANGO
            Else
                Try
                    RANGO = gridPedido(3, e.RowIndex).Value
                Catch err_RANGO As Exception
                    RANGO = 0
                Finally
                    gridPedido(3, e.RowIndex).Value = RANGO
                End Try
            End If
            gridPedido(5, e.RowIndex).Value = CANTIDAD * RANGO
            gridPedido(7, e.RowIndex).Value = 1
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Saving is turned off before the search, so a viewed order cannot be saved again. It stays
    ''' off even if no order is picked, until Nuevo calls limpiar.
    ''' </summary>
    Private Sub btnBuscarPedido_Click(sender As Object, e As EventArgs) Handles btnBuscarPedido.Click
        Try
            If cmbSucursal.SelectedIndex < 0 Then
                cmbSucursal.Focus()
                MsgBox("Selecciona la sucursal que realiza el pedido, por favor", vbInformation, "Pedido de Sucursales")
                Exit Sub
            End If
            TSGuardar.Enabled = False
            ClassBusquedas.MuestraArticulo(Me.DataTablePedidos(), lbIDPedido, txtPedido, 0, 0, Me, 5, Nothing, 0)
            If lbIDPedido.Text.Length > 0 Then
                MostrarPedido(lbIDPedido.Text)
            End If
        Catch errMySql As MySql.Data.MySqlClient.MySqlException
            cnx.Log(errMySql.Message, Me.Name, "btnBuscar_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Lists today's active orders of the selected requesting branch with their supplier-branch
    ''' name. TIPO shows EXTRA for extra=1, PREVIO for extra=2 and blank otherwise, including
    ''' ordinary orders. On a MySQL error it returns an empty table.
    ''' </summary>
    Private Function DataTablePedidos() As DataTable
        Dim dt As New DataTable
        Try
            dt = cnx.DataTable(" select id_pedidosucursal as FOLIO, s.nombre as AREA, " & _
                               "case when extra=1 then 'EXTRA' when extra=2 then 'PREVIO' else '' end as TIPO from pedidosucursal p " & _
                               " inner join sucursal s on (s.id_sucursal = p.id_sucursalpedido) " & _
                               " where date(p.fechaalta)=date(now()) and p.status=1 " & _
                               " and p.id_sucursal='" & Me.cmbSucursal.SelectedValue & "';")
        Catch errMySql As MySql.Data.MySqlClient.MySqlException
            cnx.Log(errMySql.Message, Me.Name, "DataTablePedidos")
            Return dt
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Replaces the grid with the detail lines of one order. Header and detail must both be active
    ''' and dated today. Details are matched on both order id and requesting branch, so an order id
    ''' from another branch loads no rows. Rows are added in the same column order AgregarArticulo
    ''' uses, with the order's supplier id in AREA.
    ''' </summary>
    Private Sub MostrarPedido(ByVal idPedido As Integer)
        Dim sdata As MySql.Data.MySqlClient.MySqlDataReader
        Dim tipoAreaAnterior As Integer 'guardara el tipo de área del pedido que se va a previsualizar
        Dim tipoPedido As Integer
        Try
            LimpiarArticulo()
            gridPedido.Rows.Clear()
            sdata = cnx.consulta("select a.id_articulo, a.nombre, pd.cantidad, pd.rango, pd.unidad, pd.total, p.id_sucursalpedido, p.extra " & _
                                  " from pedidosucursal p " & _
                                  " inner join sucursal s on (s.id_sucursal = p.id_sucursalpedido) " & _
                                  " inner join pedidosucursaldetalle pd on " & _
                                  " (pd.id_pedidosucursal = p.id_pedidosucursal and pd.ID_PEDIDOSUCURSALSUCURSAL = p.id_sucursal) " & _
                                  " inner join articulo a on (a.id_articulo = pd.id_articulo) " & _
                                  " where date(p.fechaalta)=date(now()) and p.status=1 and pd.status=1 " & _
                                  " and p.id_sucursal='" & Me.cmbSucursal.SelectedValue & "' and p.id_pedidosucursal='" & idPedido & "';")
            If sdata.HasRows Then
                While sdata.Read
                    tipoAreaAnterior = sdata.GetValue(6)
                    tipoPedido = sdata.GetValue(7)
                    gridPedido.Rows.Add(sdata.GetValue(0), sdata.GetValue(1), sdata.GetValue(2), _
                                        sdata.GetValue(3), sdata.GetValue(4), sdata.GetValue(5), sdata.GetValue(6), Nothing)
                End While
                ' All rows come from one header, so the last row's supplier is the order's
                ' supplier. Setting the combo in code does not raise SelectionChangeCommitted, so
                ' the rows just loaded are not cleared.
                cmbPedido.SelectedValue = tipoAreaAnterior
            End If
            sdata.Close()
            cnx.Desconectar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataTablePedidos")
        End Try
    End Sub

    ''' <summary>
    ''' Key code 27 is Escape, which closes the form like TSSalir.
    ''' </summary>
    Private Sub FormExtras_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyValue = 27 Then
            Me.Close()
        End If
    End Sub
End Class
