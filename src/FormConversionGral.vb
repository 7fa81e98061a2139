Imports MySql.Data.MySqlClient
Imports System.Windows.Forms

Public Class FormConversionGral
    ''' <summary>
    ''' Database helper behind the form's direct SQL: grid loads, single-value lookups, inserts,
    ''' readers, combo fills and error logging. Some methods close a reader and call Desconectar
    ''' before running the next query.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Used only in the Load handler, to turn the stored logo bytes into an image.
    ''' </summary>
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' One shared internal-sale object for every destination handled in AltaVentas. Its fields are
    ''' reset before each header because the same instance still holds the previous destination's
    ''' values.
    ''' </summary>
    Dim venta As New ClassVenta
    ''' <summary>
    ''' Set in EditingControlShowing to the text box of the cell being edited, so that
    ''' cellTextBox_KeyPress filters its keys. WithEvents moves the handler whenever a new editor is
    ''' assigned.
    ''' </summary>
    Dim WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Working table of non-composite components, filled by RecorrerCompuestos and TieneCompuesto.
    ''' Its cantidad × costo rows are summed into a cost, and it is cleared before
    ''' RecorrerCompuestos returns so the next costing starts empty.
    ''' </summary>
    Dim ArticuloTable As New DataTable("Articulo")
    ''' <summary>
    ''' Working queue of composite components that still need to be expanded. TieneCompuesto appends
    ''' nested composites to its end and walks them level by level, and RecorrerCompuestos clears it
    ''' on both success and error.
    ''' </summary>
    Dim CompuestosTable As New DataTable("Articulo")
    ''' <summary>
    ''' Shared price-record object. Alta sets unit price, quantity, branch and article on it before
    ''' each AltaPrecioArticulo call, then reads the resulting price and id back into inventario.
    ''' </summary>
    Dim compra As New ClassCompra
    ''' <summary>
    ''' Shared inventory-movement object used by Alta, AltaMerma and Producir. A value one caller
    ''' sets stays on it for the next caller, so each caller assigns the fields it relies on before
    ''' calling AltaMovimientoInventario or AltaDetallesMovimientoInventario.
    ''' </summary>
    Dim inventario As New ClassInventario
    ''' <summary>
    ''' Result of the tableConversion procedure. It is both the grid's data source and the table
    ''' that Buscar filters, and it stays Nothing until listaArticulos has run at least once
    ''' successfully.
    ''' </summary>
    Dim tablaBuscar As DataTable = Nothing

    ''' <summary>
    ''' Builds the eight string columns once. Rows are later added by position from reader columns
    ''' 0–7, and the cost sum reads Item(4) as quantity and Item(6) as cost, so the column order
    ''' must match the SELECT lists in RecorrerCompuestos and TieneCompuesto.
    ''' </summary>
    Sub CrearDataTableArticulo()
        ' Makes the method safe to call on every RecorrerCompuestos run: once the columns exist,
        ' it returns without adding duplicates, which would throw.
        If ArticuloTable.Columns.Contains("ID_ARTICULO") = True Then Exit Sub

        With ArticuloTable
            .Columns.Add("ID_COMPUESTODETALLE", Type.GetType("System.String"))
            .Columns.Add("ID_ARTICULOCOMPUESTO", Type.GetType("System.String"))
            .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
            .Columns.Add("NOMBRE", Type.GetType("System.String"))
            .Columns.Add("CANTIDAD", Type.GetType("System.String"))
            .Columns.Add("UNIDAD", Type.GetType("System.String"))
            .Columns.Add("COSTO", Type.GetType("System.String"))
            .Columns.Add("COMPUESTO", Type.GetType("System.String"))
        End With
    End Sub
    ''' <summary>
    ''' Same layout as ArticuloTable. TieneCompuesto reads Item(2) as the composite article id and
    ''' Item(4) as its already-scaled quantity, so the column positions must stay aligned with the
    ''' reader output.
    ''' </summary>
    Sub CrearDataTableCompuestos()
        If CompuestosTable.Columns.Contains("ID_ARTICULO") = True Then Exit Sub

        With CompuestosTable
            .Columns.Add("ID_COMPUESTODETALLE", Type.GetType("System.String"))
            .Columns.Add("ID_ARTICULOCOMPUESTO", Type.GetType("System.String"))
            .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
            .Columns.Add("NOMBRE", Type.GetType("System.String"))
            .Columns.Add("CANTIDAD", Type.GetType("System.String"))
            .Columns.Add("UNIDAD", Type.GetType("System.String"))
            .Columns.Add("COSTO", Type.GetType("System.String"))
            .Columns.Add("COMPUESTO", Type.GetType("System.String"))
        End With
    End Sub

    ''' <summary>
    ''' Form-level shortcuts. Escape first empties the search box (which removes the filter), and a
    ''' second Escape goes through the exit confirmation. F1 saves only when the save button is both
    ''' enabled and visible.
    ''' </summary>
    Private Sub FormConversionGral_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                If Trim(txtArticulo.Text).Length > 0 Then
                    txtArticulo.Clear()
                Else
                    TSSalir.PerformClick()
                End If
            Case Keys.F1
                If TSGuardar.Enabled And TSGuardar.Visible Then TSGuardar.PerformClick()
        End Select
    End Sub
    ''' <summary>
    ''' Closes the form only after the user confirms. The first button (Yes) is the default, so
    ''' Enter confirms leaving.
    ''' </summary>
    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        If ShowMsg("¿Realmente desea salir de la captura de conversiones?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Runs after Load has filled the combos. It selects the user's global branch, loads the grid
    ''' for that branch and the current line, then clears the search box; clearing it triggers a
    ''' search that leaves every non-null PRODUCTOBASE row visible.
    ''' </summary>
    Private Sub FormConversionGral_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        cmbSucursal.SelectedValue = IDSucursal
        listaArticulos(cmbSucursal.SelectedValue, cmbLinea.SelectedValue)
        txtArticulo.Clear()
    End Sub

    ''' <summary>
    ''' Reloads the conversion grid for a branch and product line by calling the tableConversion
    ''' procedure. It rebinds DataGridView1 to the result, stores it in tablaBuscar for searching,
    ''' and applies fonts, auto-sizing and alternating row colours. Errors are only logged, so a
    ''' failed load leaves the previous data and tablaBuscar in place.
    ''' </summary>
    Private Sub listaArticulos(ByVal idSuc As Integer, ByVal idLinea As Integer)
        Try

            Dim dataGridCellStyle1 As New DataGridViewCellStyle
            Dim dataGridCellStyle2 As New DataGridViewCellStyle

            ' The ids are Integer parameters, so they are concatenated as plain numbers into the
            ' procedure call. An id of 0 comes from the combos' placeholder rows.
            tablaBuscar = cnx.DataTable("call tableConversion(" & idSuc & "," & idLinea & ");")
            With DataGridView1
                .DataSource = tablaBuscar
                With dataGridCellStyle1
                    .Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Font = New Font("Segoe UI", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                End With
                .ColumnHeadersDefaultCellStyle = dataGridCellStyle1
                With dataGridCellStyle2
                    .Font = New Font("Segoe UI", 11, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                End With
                .RowHeadersDefaultCellStyle = dataGridCellStyle2

                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                .DefaultCellStyle.WrapMode = DataGridViewTriState.True

                .RowsDefaultCellStyle.BackColor = System.Drawing.Color.LightBlue
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow

                ' Columns are generated from the procedure result, so their formatting is set here
                ' after each bind and depends on column position, not name.
                For Each col As DataGridViewColumn In .Columns
                    ' Programmatic sort mode stops a header click from re-sorting the rows. Row
                    ' order then stays as the procedure returned it.
                    col.SortMode = DataGridViewColumnSortMode.Programmatic
                    ' Columns 2, 5 and 9 onward are right-aligned. cellTextBox_KeyPress uses a
                    ' related index set (2, 6 and 9 onward) to decide which cells take numeric
                    ' input.
                    If col.Index = 2 Or col.Index = 5 Or col.Index >= 9 Then
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If

                Next

            End With
            DataGridView1.Focus()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormConversionGral_Shown")
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the row's RANGO cell as CANTIDAD1 / CANTIDAD2 after any edit. Empty or null
    ''' quantities are written back as 0. Example: CANTIDAD1 = 10 and CANTIDAD2 = 4 gives "2.500";
    ''' CANTIDAD2 empty makes that cell 0 and RANGO 0. Alta later writes RANGO into
    ''' conversiondetalle exactly as stored here.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Dim dgvRow = DataGridView1.CurrentRow
        Dim cantidad2, cantidad1 As Decimal
        ' These starting values are overwritten in every branch below, so the division never uses
        ' the 1 defaults.
        cantidad1 = 1 : cantidad2 = 1
        Dim merma As Decimal = 0
        Dim porcentaje As Decimal = 0
        Dim rango As Integer = 0
        Dim RangoArticulo As Decimal = 0
        Try
            ' Guards the case where the current row has no index, before any cell is read.
            If dgvRow.Index = -1 Then
                Exit Sub
            End If

            If dgvRow.Cells("RANGO").Value IsNot DBNull.Value Then
                RangoArticulo = dgvRow.Cells("RANGO").Value
            End If
            If dgvRow.Cells("CANTIDAD1").Value IsNot DBNull.Value Then
                If Trim(dgvRow.Cells("CANTIDAD1").Value) <> "" Then
                    ' The trimmed text is converted to Decimal on assignment. Text that is not a
                    ' number throws, and the catch below logs it, leaving RANGO as it was.
                    cantidad1 = Trim(dgvRow.Cells("CANTIDAD1").Value)
                Else
                    dgvRow.Cells("CANTIDAD1").Value = 0
                    cantidad1 = 0
                End If
            Else
                dgvRow.Cells("CANTIDAD1").Value = 0
                cantidad1 = 0
            End If

            If dgvRow.Cells("CANTIDAD2").Value IsNot DBNull.Value Then
                If Trim(dgvRow.Cells("CANTIDAD2").Value) <> "" Then
                    cantidad2 = Trim(dgvRow.Cells("CANTIDAD2").Value)
                Else
                    dgvRow.Cells("CANTIDAD2").Value = 0
                    cantidad2 = 0
                End If
            Else
                dgvRow.Cells("CANTIDAD2").Value = 0
                cantidad2 = 0
            End If

            ' A zero on either side forces RANGO to 0, which avoids division by zero when
            ' CANTIDAD2 is 0 or blank.
            If cantidad1 = 0 Or cantidad2 = 0 Then
                dgvRow.Cells("RANGO").Value = 0
            Else
                ' The pattern keeps at least one integer digit and three decimals, and the result
                ' is a string. Example: 1 / 3 is stored as "0.333", and 25 / 2 as "12.500".
                dgvRow.Cells("RANGO").Value = Format(cantidad1 / cantidad2, "######0.000")
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridView1_CellEndEdit")
        End Try
    End Sub

    ''' <summary>
    ''' Commits the pending edit as soon as the cell becomes dirty, so code reading the cell's Value
    ''' sees the typed value without waiting for the user to leave the cell.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        If Me.DataGridView1.IsCurrentCellDirty Then
            Me.DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    ''' <summary>
    ''' Captures the editing control each time a cell enters edit mode. For editors that are not
    ''' text boxes, TryCast returns Nothing, which detaches the KeyPress handler. The editor shows
    ''' in bold 10-point on a beige background.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) _
        Handles DataGridView1.EditingControlShowing
        Try
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim style As DataGridViewCellStyle = e.CellStyle
            With style
                .Font = New Font(style.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridConversion_EditingControlShowing")
        End Try
    End Sub
    ''' <summary>
    ''' Filters keys typed into grid cells by column position. Columns 1, 3, 4, 5 and 7 reject every
    ''' key. Columns 2, 6 and 9 onward accept only digits, control keys and a single decimal point.
    ''' Columns 0 and 8 fall through both checks and are not filtered.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim columnIndex As Integer = DataGridView1.CurrentCell.ColumnIndex
        Dim textbox As TextBox = TryCast(sender, TextBox)
        Dim separador As String
        Dim allowDecPoint As Boolean = False
        Dim allowOtherKeys As Boolean

        Try
            If columnIndex = 1 Or columnIndex = 3 Or columnIndex = 4 Or columnIndex = 5 Or columnIndex = 7 Then
                e.Handled = True
                Exit Sub
            End If

            If columnIndex = 2 Or columnIndex = 6 Or columnIndex >= 9 Then
                ' If the editor is not a TextBox, there is nothing to inspect, so the key is
                ' swallowed in a numeric column.
                If textbox Is Nothing Then
                    e.Handled = True
                    Exit Sub
                End If

                separador = Nothing
                Select Case e.KeyChar
                    Case "."c
                        separador = "."
                        ' A leading point in an empty box is turned into "0.". The real key is
                        ' swallowed and SendKeys types "0" then ".", and those keys come back
                        ' through this handler: "0" passes as a digit, and "." then sees a
                        ' non-empty box.
                        If textbox.TextLength = 0 Then
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" + separador + "}")
                            e.Handled = True
                            Exit Sub
                        End If

                        allowDecPoint = True
                        allowOtherKeys = True
                    Case Else
                        ' Backspace and other control characters are allowed here, so deleting
                        ' still works in numeric cells.
                        allowOtherKeys = Char.IsDigit(e.KeyChar) OrElse _
                                         Char.IsControl(e.KeyChar)
                        If Not allowOtherKeys Then
                            e.Handled = True
                            Exit Sub
                        End If
                End Select

                ' When the whole text is selected, as right after editing begins, it is cleared so
                ' the new key replaces it. This must happen before the decimal check. Example:
                ' with "12.5" fully selected, typing "." clears the box and then produces "0."
                ' instead of being rejected as a second point.
                If allowOtherKeys And textbox.SelectionLength = textbox.TextLength Then
                    textbox.Text = String.Empty
                End If

                If allowDecPoint Then
                    ' Reached when the box was just cleared by the full-selection rule above. The
                    ' point is turned into "0." the same way as an empty start.
                    If textbox.Text.Length <= 0 And separador = "." Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" + separador + "}")
                        e.Handled = True
                        Exit Sub
                    ElseIf textbox.Text.IndexOf(separador) >= 0 Then
                        e.Handled = True
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the grid in three stages: conversions, then waste, then internal sales. It then
    ''' reloads the grid, which discards the typed quantities. The Boolean results are not checked,
    ''' so each stage runs even if an earlier one reported failure.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As System.Object, e As System.EventArgs) Handles TSGuardar.Click
        ' Clearing the search box rebinds the grid with an empty LIKE '%%' filter, which matches
        ' every non-null value. The save loops walk DataGridView1.Rows, which holds only rows that
        ' pass the current filter, so rows hidden by a search would otherwise be skipped.
        If Trim(txtArticulo.Text).Length > 0 Then
            txtArticulo.Clear()
        End If
        Alta()
        AltaMerma()
        AltaVentas()

        listaArticulos(cmbSucursal.SelectedValue, cmbLinea.SelectedValue)
    End Sub
    ''' <summary>
    ''' For each row with CANTIDAD1 &gt; 0, records one conversion. It creates an inventory movement
    ''' of the conversion type and a conversion header, books the base article out, prices the
    ''' target article, books the target (or its linked article) in, and writes a conversiondetalle
    ''' row. Each row has its own Try, so a failed row shows its index and the loop continues,
    ''' leaving earlier rows' writes in place.
    ''' </summary>
    Private Function Alta() As Boolean
        Try
            Dim IDMovimiento As Integer = 0
            Dim ID_CONVERSION As Integer = 0
            Dim merma As Decimal = 0
            Dim porcentaje As String = 0
            Dim costo As String = 0
            Dim cantidadproducir As String

            porcentaje = CStr(0)
            costo = CStr(0)

            Dim idcompra As Integer
            Dim PorcentajeMerma, SumaTotal, Prod_Convertir, Prod_Base As Decimal
            Dim ID_TipoMovimiento As Integer
            SumaTotal = 0
            PorcentajeMerma = 0
            cantidadproducir = ""

            ' Movement type for conversions, looked up once and reused for every row's movement.
            ID_TipoMovimiento = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where conversion = 1;")

            Dim costoarticulo As String

            costoarticulo = ""
            Prod_Convertir = 0
            Prod_Base = 0
            For Each dgvRow As DataGridViewRow In DataGridView1.Rows
                Try

                    ' A row is processed only when CANTIDAD1 is not null, not blank, and
                    ' numerically above 0. The string-to-number comparison throws on non-numeric
                    ' text, and the row's catch then reports it.
                    If dgvRow.Cells("CANTIDAD1").Value IsNot DBNull.Value Then
                        If Trim(dgvRow.Cells("CANTIDAD1").Value).Length > 0 Then
                            If Trim(dgvRow.Cells("CANTIDAD1").Value) > 0 Then

                                With inventario
                                    ' Details and branch are set before each movement, because
                                    ' inventario still holds values from the previous row or from
                                    ' Producir.
                                    .sDETALLES = ""
                                    .iID_TIPOMOVIMIENTOINVENTARIO = ID_TipoMovimiento
                                    .iID_SUCURSAL = cmbSucursal.SelectedValue
                                    ' Each qualifying row gets its own movement. The returned id
                                    ' links both detail rows and appears in Producir's production
                                    ' description.
                                    IDMovimiento = .AltaMovimientoInventario("", "", 0, "", 1, 0)

                                    ' The second argument True makes manipuladorDatos return a
                                    ' value that is kept as ID_CONVERSION and written into
                                    ' conversiondetalle below. In this method TOTAL, MERMA and
                                    ' PORCENTAJEMERMA are always 0, because SumaTotal, merma and
                                    ' PorcentajeMerma are never changed after their initial 0.
                                    ID_CONVERSION = cnx.manipuladorDatos("insert into conversion set  ID_SUCURSAL = " & cmbSucursal.SelectedValue & ", " & " TOTAL = " & SumaTotal & ", " & " ID_ARTICULO = " & dgvRow.Cells("ID_ARTICULOBASE").Value & ", " & " ID_USUARIO = " & IDUsuario & ", " & " ID_USUARIOSUCURSAL = " & IDUsuarioSucursal & ", " & " FECHAALTA = now()," & " MERMA = " & merma & ", " & " PORCENTAJEMERMA = " & PorcentajeMerma & ", " & " STATUS = 1 " & ";", True)

                                    .iID_INVENTARIOMOVIMIENTO = IDMovimiento
                                    .iID_ARTICULO = dgvRow.Cells("ID_ARTICULOBASE").Value
                                    .dCANTIDAD = dgvRow.Cells("CANTIDAD1").Value
                                    .dCANTIDADTOTAL = .dCANTIDAD
                                    ' iCONVERSION is 1 only for the base-article detail and is
                                    ' reset right after the call, so later details on the shared
                                    ' object do not carry the flag.
                                    .iCONVERSION = 1
                                    .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                                    .iCONVERSION = 0

                                    ' The target article and CANTIDAD2 are set before
                                    ' DevolverProduccion, so that check runs with the target
                                    ' article loaded on inventario.
                                    .iID_ARTICULO = dgvRow.Cells("ID_ARTICULOCONVERTIR").Value
                                    .dCANTIDAD = dgvRow.Cells("CANTIDAD2").Value
                                    .dCANTIDADTOTAL = dgvRow.Cells("CANTIDAD2").Value

                                    ' Chooses how the target article is priced: by producing it
                                    ' from its recipe (Producir), or from the base article's
                                    ' latest cost.
                                    If .DevolverProduccion Then
                                        .iPRODUCCION = 1
                                        ' Producir returns the total component cost for CANTIDAD2
                                        ' units; dividing by CANTIDAD2 below gives the unit price.
                                        ' Example: a cost of 150 for 30 units gives 5.
                                        cantidadproducir = CStr(Producir(dgvRow.Cells("ID_ARTICULOCONVERTIR").Value, dgvRow.Cells("CANTIDAD2").Value, IDMovimiento, dgvRow.Cells("ID_ARTICULOBASE").Value))
                                        If cantidadproducir.Length = 0 Then
                                            cantidadproducir = CStr(0)
                                        End If

                                        ' Guards against division by zero when CANTIDAD2 is 0,
                                        ' pricing the result at 0.
                                        If CDec(dgvRow.Cells("CANTIDAD2").Value) <> 0 Then
                                            compra.dPRECIOUNITARIO = cantidadproducir / dgvRow.Cells("CANTIDAD2").Value
                                        Else
                                            compra.dPRECIOUNITARIO = 0
                                        End If
                                        compra.dCANTIDADTOTAL = dgvRow.Cells("CANTIDAD2").Value
                                        compra.iID_SUCURSAL = cmbSucursal.SelectedValue
                                        compra.iID_ARTICULO = dgvRow.Cells("ID_ARTICULOCONVERTIR").Value
                                        idcompra = 0
                                        ' Here the call's result is used as a success flag, and
                                        ' the price-record id is then read from compra.iID_COMPRA.
                                        ' When it fails, idcompra stays 0.
                                        If (compra.AltaPrecioArticulo("", 2)) Then
                                            .iID_INVENTARIOMOVIMIENTO = IDMovimiento

                                            idcompra = compra.iID_COMPRA


                                        End If

                                        .iID_COMPRAPRECIOARTICULO = idcompra
                                        .dPRECIOUNITARIO = compra.dPRECIOUNITARIO
                                    Else

                                        ' porcentaje is the base article's active waste
                                        ' percentage, if one exists. costo is the base article's
                                        ' most recent active unit price. The code treats an empty
                                        ' result as no row found.
                                        porcentaje = cnx.DevolverCAMPO(Me.Name, " select porcentaje from articuloporcentajemerma where id_articulo=" & dgvRow.Cells("ID_ARTICULOBASE").Value & " and status=1 LIMIT 1;")

                                        costo = cnx.DevolverCAMPO(Me.Name, " select preciounitario from compraprecioarticulo where status=1 and id_articulo=" & dgvRow.Cells("ID_ARTICULOBASE").Value & " " & _
                                                                  "order by fechaalta desc limit 1 ")

                                        Prod_Base = dgvRow.Cells("CANTIDAD1").Value
                                        Prod_Convertir = dgvRow.Cells("CANTIDAD2").Value

                                        Dim CPU As Decimal = 0

                                        If costo.Length = 0 Then
                                            costo = CStr(0)
                                        End If

                                        ' With a waste percentage, the cost is marked up by it.
                                        ' Example: costo 20 and porcentaje 10 give a factor of
                                        ' 1.10 and a CPU of 22. Otherwise the cost is scaled by
                                        ' CANTIDAD1 / CANTIDAD2: costo 20, CANTIDAD1 10 and
                                        ' CANTIDAD2 8 give 20 × 1.25 = 25. If neither applies, CPU
                                        ' stays 0.
                                        If porcentaje.ToString.Length > 0 Then
                                            porcentaje = CStr(1 + (porcentaje / 100))
                                            CPU = CStr(costo) * CStr(porcentaje)
                                        ElseIf Prod_Convertir <> 0 Then
                                            CPU = CStr(costo) * Convert.ToDouble(Prod_Base / Prod_Convertir)
                                        End If

                                        compra.dPRECIOUNITARIO = CPU

                                        compra.dCANTIDADTOTAL = dgvRow.Cells("CANTIDAD2").Value

                                        compra.iID_SUCURSAL = cmbSucursal.SelectedValue
                                        compra.iID_ARTICULO = dgvRow.Cells("ID_ARTICULOCONVERTIR").Value
                                        ' In this branch, the return value of AltaPrecioArticulo
                                        ' is stored directly as the price-record id.
                                        idcompra = compra.AltaPrecioArticulo("", 2)
                                        .iID_COMPRAPRECIOARTICULO = idcompra
                                        .dPRECIOUNITARIO = CPU

                                    End If

                                    ' Producir reuses the same inventario object and sets its own
                                    ' movement id, so the conversion movement id is restored
                                    ' before the target-article detail is written.
                                    .iID_INVENTARIOMOVIMIENTO = IDMovimiento
                                    .iCONVERSION = 0

                                    Dim idartdesc As String = ""
                                    ' If the base article has an active linked article, the
                                    ' incoming quantity is booked to that linked article instead
                                    ' of the target article.
                                    idartdesc = cnx.DevolverCAMPO(Me.Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & dgvRow.Cells("ID_ARTICULOBASE").Value & " AND STATUS=1 LIMIT 1;")
                                    If idartdesc.Length > 0 Then
                                        .iID_ARTICULO = idartdesc
                                    Else
                                        .iID_ARTICULO = dgvRow.Cells("ID_ARTICULOCONVERTIR").Value
                                    End If
                                    .dCANTIDAD = dgvRow.Cells("CANTIDAD2").Value
                                    .dCANTIDADTOTAL = dgvRow.Cells("CANTIDAD2").Value
                                    .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                                    ' Quantities and RANGO are written from the cell values as
                                    ' they are. RANGO is the string produced in CellEndEdit, for
                                    ' example 2.500. The second argument False is used here
                                    ' because this insert's return value is not needed.
                                    cnx.manipuladorDatos(" insert into conversiondetalle  set ID_SUCURSAL = " & cmbSucursal.SelectedValue & ", " & " ID_CONVERSION = " & ID_CONVERSION & ", " & " ID_CONVERSIONSUCURSAL =" & cmbSucursal.SelectedValue & ", " & " ID_ARTICULOBASE = " & dgvRow.Cells("ID_ARTICULOBASE").Value & ", " & " CANTIDAD = " & dgvRow.Cells("CANTIDAD1").Value & ", " & " TOTAL  = " & dgvRow.Cells("CANTIDAD2").Value & ", " & " FECHAALTA = now(), " & " STATUS = 1, " & " ID_ARTICULOCONVERSION = " & dgvRow.Cells("ID_ARTICULOCONVERTIR").Value & ", " & " RANGO = " & dgvRow.Cells("RANGO").Value & " " & ";", False)
                                End With
                            End If
                        End If
                    End If
                Catch ex As Exception
                    ' Reports which row failed. Anything already written for that row (movement,
                    ' header, details) stays in the database.
                    ShowMsg("Error en el row " & CStr(dgvRow.Index))
                End Try
            Next

            ' Returns True even if some rows failed inside the loop, because each row's errors are
            ' handled inside it.
            Return True

        Catch err As MySql.Data.MySqlClient.MySqlException
            ' This outer catch is reached only by MySQL errors raised outside the per-row Try,
            ' such as the movement-type lookup above.
            ShowMsg("No se pudo guardar los detalles de la conversión correctamente")
            cnx.Log(err.Message, Me.Name, "Alta()")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Records waste. A first pass checks whether any row has MERMA &gt; 0; only then is a single
    ''' waste movement created, with one detail per such row. Each detail books the MERMA quantity
    ''' against the row's target article (ID_ARTICULOCONVERTIR). Only the type, details, branch,
    ''' article and quantities are set here; other fields keep whatever the shared inventario object
    ''' already holds.
    ''' </summary>
    Private Function AltaMerma() As Boolean
        Dim ID_TipoMovimiento As Integer
        Try
            Dim vsVenta As Boolean = False
            If DataGridView1.Rows.Count > 0 Then
                ' The waste movement type is looked up only when the grid has rows.
                ID_TipoMovimiento = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where merma = 1 and status=1 limit 1;")

                With inventario
                    For Each dgvRow As DataGridViewRow In DataGridView1.Rows
                        If dgvRow.Cells("MERMA").Value IsNot DBNull.Value Then
                            If Trim(dgvRow.Cells("MERMA").Value).Length > 0 Then
                                ' The text is compared with 0 numerically, as in Alta.
                                If Trim(dgvRow.Cells("MERMA").Value) > 0 Then
                                    vsVenta = True
                                End If
                            End If
                        End If
                    Next
                    ' Without this flag, an empty waste movement would be created on every save.
                    If vsVenta Then
                        .iID_TIPOMOVIMIENTOINVENTARIO = ID_TipoMovimiento
                        .sDETALLES = "MERMA"
                        .iID_SUCURSAL = cmbSucursal.SelectedValue
                        ' All waste details below belong to this one movement, whatever the number
                        ' of rows.
                        .AltaMovimientoInventario("", "", 0, "", 1, 0)

                        For Each dgvRow As DataGridViewRow In DataGridView1.Rows
                            If dgvRow.Cells("MERMA").Value IsNot DBNull.Value Then
                                If Trim(dgvRow.Cells("MERMA").Value).Length > 0 Then
                                    If Trim(dgvRow.Cells("MERMA").Value) > 0 Then
                                        Try 'De la tabla de conversiones tomaré los datos para hacer  
                                            .iID_ARTICULO = dgvRow.Cells("ID_ARTICULOCONVERTIR").Value
                                            .dCANTIDAD = dgvRow.Cells("MERMA").Value
                                            .dCANTIDADTOTAL = dgvRow.Cells("MERMA").Value
                                            .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                                        Catch ex As Exception
                                            ShowMsg("Error en el row " & CStr(dgvRow.Index))
                                            cnx.Log(ex.Message, Me.Name, "AltaMerma()")

                                        End Try
                                    End If
                                End If
                            End If

                        Next
                    End If
                End With

            End If

            Return True

        Catch err As MySql.Data.MySqlClient.MySqlException
            cnx.Log(err.Message, Me.Name, "Alta()")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Creates internal sales from the grid's destination columns. Each column after index 9 names
    ''' a branch after "VENTA A". For each destination, rows with a positive value are gathered into
    ''' dtArtVenta and shown to the user. After confirmation, a sale header is created, each article
    ''' gets a detail priced at its latest active unit price, and the header is then updated with
    ''' the summed total.
    ''' </summary>
    Private Function AltaVentas() As Boolean
        Dim dtArtVenta As New DataTable
        Try
            Dim idventa As Integer = 0
            Dim idSucVenta As String = "" 'Destino 
            Dim SDestino As String = "" ' Sucursal destino
            Dim subtotal As Decimal
            Dim importe As String
            Dim sDetalleVenta As String = ""

            dtArtVenta.Rows.Clear()
            dtArtVenta.Columns.Clear()
            ' Temporary list of articles for one destination. UNIDAD is always added as an empty
            ' string, so every detail's sUnidad is empty.
            dtArtVenta.Columns.Add("ID_ARTICULO", Type.GetType("System.Int32"))
            dtArtVenta.Columns.Add("ARTICULO", Type.GetType("System.String"))
            dtArtVenta.Columns.Add("CANTIDAD", Type.GetType("System.Decimal"))
            dtArtVenta.Columns.Add("UNIDAD", Type.GetType("System.String"))
            dtArtVenta.Columns.Add("ID_SUCURSAL", Type.GetType("System.Int32"))

            idventa = 0
            importe = "0"
            subtotal = 0

            Dim ID_TipoMovimientoInv As Integer
            ' Movement type for internal sales. It is looked up but not used later in this method.
            ID_TipoMovimientoInv = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where ventainterna = 1 and status=1 limit 1;")

            For Each dcol As DataGridViewColumn In DataGridView1.Columns
                ' Only columns after index 9 are treated as destinations, so column 9 itself is
                ' never sold from.
                If dcol.Index > 9 Then
                    subtotal = 0
                    ' The branch name is the column name with "VENTA A" removed; Replace compares
                    ' case-sensitively by default. Example: a column named "VENTA A NORTE" gives "
                    ' NORTE", which is trimmed to "NORTE" for the lookup.
                    SDestino = Replace(dcol.Name, "VENTA A", "")
                    ' Backslashes and single quotes are doubled so the name stays inside the SQL
                    ' string literal. A name with no matching branch gives an empty result, and
                    ' that column is skipped.
                    idSucVenta = cnx.DevolverCAMPO(Me.Name, "select id_sucursal from sucursal where nombre = '" & Replace(Replace(Trim(SDestino), "\", "\\"), "'", "''") & "' limit 1;")
                    If Trim(idSucVenta).Length > 0 Then
                        sDetalleVenta = ""
                        For Each dgvRow As DataGridViewRow In DataGridView1.Rows
                            If dgvRow.Cells(dcol.Index).Value IsNot DBNull.Value Then
                                If dgvRow.Cells(dcol.Index).Value IsNot Nothing Then 'si venta a X tine algun valor, osease no tiene vacio, imposile pivotear en esta tabla sino simepre ene este punto romperá
                                    ' Only positive quantities are sold; 0 and negative values are
                                    ' ignored.
                                    If CDec(dgvRow.Cells(dcol.Index).Value) > 0 Then
                                        'Se monta la tabla que descontará producto a las sucursales 
                                        dtArtVenta.Rows.Add(dgvRow.Cells("ID_ARTICULOCONVERTIR").Value, dgvRow.Cells("PRODUCTOACONVERTIR").Value, dgvRow.Cells(dcol.Index).Value, "", idSucVenta)

                                        ' Builds the confirmation text, one line per article, as
                                        ' "quantity - product".
                                        sDetalleVenta = sDetalleVenta & dgvRow.Cells(dcol.Index).Value.ToString + " - " + dgvRow.Cells("PRODUCTOACONVERTIR").Value.ToString + vbNewLine
                                    End If
                                End If
                            End If
                        Next

                        If dtArtVenta.Rows.Count > 0 Then
                            ' Declining clears the pending articles and jumps to the next
                            ' destination column without saving anything for this one.
                            If ShowMsg("Se venderá a " & SDestino & " los siguientes productos: " & vbCrLf & vbCrLf & sDetalleVenta, "¿Desea continuar con la venta", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                                With venta
                                    ' The shared venta object is reset because it still holds the
                                    ' previous destination's article, quantities and prices.
                                    .iID_SUCURSALVENTA = 0
                                    .dPAGOTOTAL = 0
                                    .sDETALLE = Nothing
                                    .iID_SUCURSAL = 0
                                    .iID_VENTAINTERNA = 0
                                    .iID_ARTICULO = 0
                                    .dCANTIDAD = 0
                                    .dCANTIDADTOTAL = 0
                                    .dPRECIOUNITARIO = 0
                                    .dPRECIOTOTAL = 0
                                    .sUnidad = Nothing
                                    .iID_SUCURSALVENTA = idSucVenta
                                    .dPAGOTOTAL = 0
                                    .sDETALLE = ""
                                    .iID_SUCURSAL = cmbSucursal.SelectedValue
                                    ' iSurtido is 1 only when the destination branch equals the
                                    ' branch the sale is made from.
                                    If .iID_SUCURSALVENTA = .iID_SUCURSAL Then
                                        .iSurtido = 1
                                    Else
                                        .iSurtido = 0
                                    End If

                                    ' A positive id means the header was created. Anything else
                                    ' goes to the error branch below, which stops all remaining
                                    ' destinations.
                                    idventa = .InsertarVentaInterna(Nothing, False, 0)
                                    If idventa > 0 Then
                                        Try
                                            For Each elem As DataRow In dtArtVenta.Rows
                                                .iID_VENTAINTERNA = idventa
                                                .iID_ARTICULO = elem.Item("ID_ARTICULO")
                                                .dCANTIDAD = elem.Item("CANTIDAD")
                                                .dCANTIDADTOTAL = elem.Item("CANTIDAD")

                                                ' Uses the latest active price dated no later than
                                                ' now. A missing or non-numeric price becomes 0, so
                                                ' the detail is still written at zero cost.
                                                importe = cnx.DevolverCAMPO(Me.Name, "select preciounitario from compraprecioarticulo where status=1 and id_articulo='" & .iID_ARTICULO & "' and fechaalta <= now() order by fechaalta desc limit 1; ")
                                                If IsNumeric(importe) Then
                                                    .dPRECIOUNITARIO = importe
                                                Else
                                                    .dPRECIOUNITARIO = 0.0
                                                End If

                                                ' Example: 4 units at 12.50 give a line total of
                                                ' 50.00, which is added to the running subtotal for
                                                ' this destination.
                                                .dPRECIOTOTAL = .dCANTIDADTOTAL * .dPRECIOUNITARIO
                                                subtotal = subtotal + .dPRECIOTOTAL
                                                .sUnidad = elem.Item("UNIDAD")
                                                .InsertarVentaInternaDetalle(False, 0, 0, 1, "", "")
                                            Next
                                        Catch ex As Exception
                                            ' If a detail fails, the pending articles are cleared
                                            ' and the jump skips the total update below, so the
                                            ' header is not finalised with status 1.
                                            ShowMsg("No se pudo guardar el detalle de la venta a " & SDestino)
                                            cnx.Log(ex.Message, Me.Name, "AltaVentas()")
                                            dtArtVenta.Rows.Clear()
                                            GoTo SaltoFuera
                                        End Try
                                        ' Finalises the header: status 1, the summed total, and
                                        ' the global IDSucursal as the updating branch. The update
                                        ' matches only a header for this sale and branch that is
                                        ' still at status 0.
                                        cnx.manipuladorDatos("update ventainterna set status=1, actualizacion=now(), pagototal='" & CStr(subtotal) & "', " & "id_sucursalactualiza='" & IDSucursal & "' " & " where id_ventainterna='" & CStr(idventa) & "' " & "and id_sucursal='" & cmbSucursal.SelectedValue & "' and status=0; ", False)

                                    Else
                                        ShowMsg("Hubo un error al guardar la venta, " & vbCrLf & "favor de re-iniciar nuevamente el sistema SIA," & vbCrLf & "y contactar al departamento de sistemas.", ShowMsgImage.Critical)
                                        cnx.Log("Error al guardar la venta a la suc " & CStr(idSucVenta) & " del área " & cmbSucursal.SelectedValue, Me.Name, "AltaVenta")
                                        ' Exit For leaves the loop over destination columns, so no
                                        ' later destination is processed after a header fails.
                                        Exit For
                                    End If

                                End With
                            Else
                                dtArtVenta.Rows.Clear()
                                GoTo SaltoFuera
                            End If
                        End If
                    End If
                End If
                ' Empties the article list after every column, so each destination starts clean.
                ' The paths that jump to SaltoFuera clear it themselves.
                dtArtVenta.Rows.Clear()
SaltoFuera:
            Next
            ' Returns True even when the user declined or a detail failed. Only MySQL errors
            ' outside the inner handlers return False.
            Return True

        Catch err As MySql.Data.MySqlClient.MySqlException
            cnx.Log(err.Message, Me.Name, "AltaVentas()")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Records the production of Cantidad units of IdArticulo (or its linked article) as a separate
    ''' production movement, and returns the total component cost. It scales the recipe by Cantidad
    ''' / rango and can swap one recipe component for the base article. Each component is costed
    ''' through EsCompuesto, and an outgoing detail is booked for every component except the base
    ''' article. Any error is logged and returns 0, so Alta then prices the output at 0.
    ''' </summary>
    Function Producir(ByVal IdArticulo As Integer, ByVal Cantidad As Decimal, ByVal IDInventarioMovimiento As Integer, _
                      ByVal IDArtBase As Integer) As Decimal
        Dim idinvmov As Integer
        Dim idartligado As String = ""
        Dim IDProduccion As Integer
        Dim dtProd As MySqlDataReader = Nothing
        Dim CostoTotal As Decimal = 0
        Dim IDTipoArticCambio As String = ""
        Dim ProductoIngreso As Decimal
        Dim ProductoBase As Decimal


        IDTipoArticCambio = ""

        Dim ProduccionTable As New DataTable("ProduccionTable")
        Try
            With ProduccionTable
                If Not .Columns.Contains("ID_ARTICULO") Then
                    .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                    .Columns.Add("PRECIO", Type.GetType("System.String"))
                Else
                    .Rows.Clear()
                End If
            End With

            With inventario
                ' Switches the shared inventario object to the production movement type. This
                ' overwrites the conversion type that Alta set earlier.
                .iID_TIPOMOVIMIENTOINVENTARIO = .DevolverIDproduccion()
                idartligado = cnx.DevolverCAMPO(Me.Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & IdArticulo & " ")

                ' A linked article, when present, receives the production instead of the requested
                ' article.
                If idartligado.Length > 0 Then
                    .iID_ARTICULO = idartligado
                Else
                    .iID_ARTICULO = IdArticulo
                End If

                .iID_SUCURSAL = cmbSucursal.SelectedValue
                .dCANTIDAD = Trim(Cantidad)
                ' ProductoIngreso is the recipe's yield: the article's production rango, or 1 if
                ' none. The recipe quantities below are divided by it and multiplied by Cantidad.
                ' Example: rango 10, recipe quantity 2 and Cantidad 30 give (2 / 10) × 30 = 6
                ' units of that component.
                ProductoIngreso = cnx.DevolverCAMPO(Me.Name, "select ifnull(rango,1) from articulo a left join articulorangoproduccion ar on (a.id_articulo = ar.id_Articulo) where a.id_articulo=" & IdArticulo & " and ifnull(ar.status,1)=1 ")
                .dRango = Trim(ProductoIngreso)
                ' The production record's id ties the movement below to it through the
                ' "produccion" argument.
                IDProduccion = .GuardarProduccion(0)
                .sDETALLES = "PRODUCCIÓN DE CONVERSION CON ID: " & IDInventarioMovimiento & " DEL ARTICULO: " & IdArticulo
                idinvmov = .AltaMovimientoInventario("", "produccion", IDProduccion, "", 1, 0)

                ' Finds the recipe component that articuloproduccioncambio replaces with the base
                ' article for this production. With no mapping it falls back to 0, and the query
                ' below then compares components against 0.
                IDTipoArticCambio = cnx.DevolverCAMPO(Me.Name, " select id_articulo " & _
                                                                " from articuloproduccioncambio " & _
                                                                " where   ID_ARTICULOPRODUCCION =" & IdArticulo & _
                                                                " and id_articulocambio = " & IDArtBase & " and status=1 limit 1;")
                If IDTipoArticCambio.Length = 0 Then
                    IDTipoArticCambio = CStr(0)
                End If
                ' Each recipe row yields a component id (swapped for the mapped replacement when
                ' it matches IDTipoArticCambio) and its scaled quantity.
                dtProd = cnx.consulta(" " & _
                                      " select  if(c.id_articulo = " & IDTipoArticCambio & " , " & _
                                      "  (select ifnull(id_articulocambio,c.id_articulo) " & _
                                      "  from articuloproduccioncambio " & _
                                      "  where id_articulo = " & IDTipoArticCambio & _
                                      "   and ID_ARTICULOPRODUCCION = " & IdArticulo & _
                                      "   and id_articulocambio = " & IDArtBase & ")" & _
                                      ",c.id_articulo) as cambio, " & _
                                      " (cantidad / " & ProductoIngreso & ") * " & Cantidad & " as cantidad " & _
                                      "  from compuestodetalle c   " & _
                                      "  inner join  articulo a on (a.id_articulo = c.id_articulo)  " & _
                                      "    where c.id_articulocompuesto =" & IdArticulo & _
                                      "   and c.status=1 " & _
                                      "/*and c.id_articulo<>" & IDArtBase & _
                                      "*/; ")

                If dtProd.HasRows() Then
                    While dtProd.Read
                        ' The price column starts at 0 and is filled after the reader is closed.
                        ProduccionTable.Rows.Add(dtProd.GetValue(0), dtProd.GetValue(1), 0)
                    End While
                End If
                ' The reader is closed and the connection released before the costing loop,
                ' because EsCompuesto runs its own queries through cnx.
                dtProd.Close()
                cnx.Desconectar()

                For Each Row As DataRow In ProduccionTable.Rows
                    ' The price column becomes the line cost. Example: 6 units of a simple
                    ' component at 3.00 give 18.
                    Row(2) = EsCompuesto(Row(0), Row(1)) * Row(1)
                Next

                For Each row As DataRow In ProduccionTable.Rows
                    CostoTotal = CostoTotal + row(2)
                Next

                For Each row As DataRow In ProduccionTable.Rows

                    .iID_ARTICULO = row(0)
                    ' Creates an inventario row with zero stock for the component at this branch
                    ' if none exists, before a detail is booked against it.
                    If Not cnx.devolverRegistro(Me.Name, " select * from inventario where id_articulo = " & row(0) & " " & _
                                                         " and id_sucursal = " & cmbSucursal.SelectedValue & ";") Then
                        cnx.manipuladorDatos(" insert into inventario set  id_articulo = " & row(0) & ", " & " id_sucursal = " & cmbSucursal.SelectedValue & ", " & " existencia= 0,id_tiposalida=1,reorden=1,minimo=1,maximo=1,status=1,fechaalta=now(),recordar=0 ;", False)
                    End If


                    .iID_INVENTARIOMOVIMIENTO = idinvmov
                    .dCANTIDAD = row(1)
                    .dCANTIDADTOTAL = .dCANTIDAD
                    .iPRODUCCION = 0
                    ' The base article is skipped because Alta has already booked it out with its
                    ' own detail.
                    If .iID_ARTICULO <> IDArtBase Then
                        .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                    End If

                Next
            End With
            ' The sum of all component line costs. Alta divides it by CANTIDAD2 to get a unit
            ' price.
            Return CostoTotal
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Producir")
            Return (0)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Producir")
            Return (0)
        End Try

    End Function
    ''' <summary>
    ''' Returns a cost for one article. For a composite article, it rolls up its components through
    ''' RecorrerCompuestos using the article's production rango, or 1 if none. For any other
    ''' article, it returns the latest active unit price, or 0 when there is none.
    ''' </summary>
    Private Function EsCompuesto(ByVal IDArticulo As Integer, ByVal cantidadArt As Decimal) As Decimal
        Dim rangoArticulo As String
        Dim costoArt As String

        ' The compuesto flag returned for the article is compared numerically with 1.
        If cnx.DevolverCAMPO(Me.Name, "select compuesto from articulo where id_articulo = " & IDArticulo & "; ") = 1 Then
            rangoArticulo = cnx.DevolverCAMPO(Me.Name, "select rango from articulorangoproduccion where id_articulo  = " & IDArticulo & " and status=1;")
            If rangoArticulo.Length > 0 Then
                Return RecorrerCompuestos(IDArticulo, CDec(rangoArticulo), cantidadArt)
            Else
                Return RecorrerCompuestos(IDArticulo, 1, cantidadArt)
            End If
        Else
            costoArt = cnx.DevolverCAMPO(Me.Name, "select  if(preciounitario is null, 0, preciounitario) as costo from compraprecioarticulo cpa where cpa.id_articulo = " & IDArticulo & " " & _
                                   "    and status = 1 order by fechaalta desc limit 1  ; ")
            If costoArt.Length > 0 Then
                Return CDec(costoArt)
            Else
                Return 0.0
            End If
        End If
    End Function
    ''' <summary>
    ''' Costs a composite article. It loads its direct components with quantity c.cantidad / Rango
    ''' and their latest active price (0.00 if none), putting composites in CompuestosTable and the
    ''' rest in ArticuloTable. TieneCompuesto then expands the composites, and the method sums
    ''' cantidad × costo over ArticuloTable. Example: a component with quantity 4, Rango 2 and price
    ''' 5.00 adds 2 × 5.00 = 10.
    ''' </summary>
    Private Function RecorrerCompuestos(ByVal iID_ARTICULO As Integer, Optional ByVal Rango As Decimal = 1, Optional ByVal cantidadArt As Decimal = 1) As Decimal
        Dim compuestosproceso As MySqlDataReader
        Dim ID_SUCCOMPRA, ID_SUCFIN2, ID_SUCFIN3, ID_SUCFINAL As String
        Dim porcentaje As String
        Dim idalta As String
        Dim idsucsurt As String
        Dim eliminado, compuesto As String
        Dim cantidadSur, costo As String
        Dim idprod As String
        Dim contador As Integer = 0
        Dim suma As String
        Dim merma As String
        Dim unidad As String
        Dim costos As Decimal = 0

        Try
            ' Ensures both shared tables have their columns before rows are added by position.
            CrearDataTableArticulo()
            CrearDataTableCompuestos()
            compuestosproceso = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo" & _
                                             ", nombre, (c.cantidad / " & Rango & ") as cantidad, u.unidad, " & _
                                             " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " & _
                                                  "  and status = 1 order by fechaalta desc limit 1) is null, 0.00, (select preciounitario from " & _
                                                  " compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " & _
                                                  "   and status = 1 order by fechaalta desc limit 1)) as costo, a.compuesto  " & _
                                             " from compuestodetalle c " & _
                                             " inner join articulo a on (a.id_articulo = c.id_articulo)  " & _
                                             " left join unidad u on (a.id_unidad = u.id_unidad) " & _
                                             " where c.id_articulocompuesto=" & iID_ARTICULO & _
                                             " and a.status=1 and c.status=1;")

            If compuestosproceso.HasRows() Then
                While compuestosproceso.Read
                    ' Column 7 is the article's compuesto flag. A value of 0 marks a component
                    ' that is costed directly.
                    If compuestosproceso.GetValue(7) = 0 Then
                        ArticuloTable.Rows.Add(compuestosproceso.GetValue(0), compuestosproceso.GetValue(1), _
                                             compuestosproceso.GetValue(2), compuestosproceso.GetValue(3), _
                                             compuestosproceso.GetValue(4), compuestosproceso.GetValue(5), _
                                             compuestosproceso.GetValue(6), compuestosproceso.GetValue(7))
                    Else
                        CompuestosTable.Rows.Add(compuestosproceso.GetValue(0), compuestosproceso.GetValue(1), _
                                             compuestosproceso.GetValue(2), compuestosproceso.GetValue(3), _
                                              compuestosproceso.GetValue(4), compuestosproceso.GetValue(5), _
                                             compuestosproceso.GetValue(6), compuestosproceso.GetValue(7))
                    End If
                End While
            End If
            compuestosproceso.Close()
            cnx.Desconectar()

            ' Starts expansion at the first queued composite. Every composite found at this level
            ' is then expanded down to its non-composite components.
            TieneCompuesto(0, cantidadArt, Rango)

            For Each dTable As DataRow In ArticuloTable.Rows
                ' Both cells are stored as strings and converted to numbers by the multiplication.
                ' Item(4) is the scaled quantity and Item(6) the unit cost.
                costos = costos + (dTable.Item(4) * dTable.Item(6))
            Next
            ' Clearing both form-level tables here, and in the catch, keeps one article's
            ' components out of the next costing.
            ArticuloTable.Rows.Clear()
            CompuestosTable.Rows.Clear()
            Return costos
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "RecorrerCompuestos")
            ArticuloTable.Rows.Clear()
            CompuestosTable.Rows.Clear()
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Expands the composite rows of CompuestosTable from index Inicio onward, one level per call.
    ''' For each row it uses that article's rango (1 if none) and multiplies the child quantities by
    ''' the row's own quantity. Nested composites are appended to the queue and other components go
    ''' to ArticuloTable. It calls itself for the newly appended rows and stops once a level adds no
    ''' composites.
    ''' </summary>
    Private Sub TieneCompuesto(Optional ByVal Inicio As Integer = 0, Optional ByVal CantidadArt As Decimal = 1, Optional ByVal ranArt As Decimal = 1)
        Dim CantArt, costo As Decimal
        Dim compuestoproceso As MySqlDataReader
        Dim rangoArticulo As String = ""

        CantArt = 0
        If CompuestosTable.Rows.Count > 0 Then
            ' The row count is taken before the loop, so composites appended during this pass are
            ' not visited until the recursive call.
            Dim idx2 As Integer = CompuestosTable.Rows.Count
            For i As Integer = Inicio To idx2 - 1


                ' The parent's already-scaled quantity. It multiplies into every child quantity,
                ' so deeper levels inherit the whole chain of factors.
                CantArt = CompuestosTable.Rows(i).Item(4)

                rangoArticulo = cnx.DevolverCAMPO(Me.Name, "select rango from articulorangoproduccion where id_articulo  = " & CompuestosTable.Rows(i).Item(2) & " and status=1;")

                If Trim(rangoArticulo).Length = 0 Then
                    ranArt = 1
                Else
                    ranArt = CDec(rangoArticulo)
                End If

                ' Example: a composite at quantity 2 with rango 4 and a child quantity of 8 gives
                ' (8 / 4) × 2 = 4 units of the child.
                compuestoproceso = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo" & _
                                                ", nombre, (c.cantidad/ " & ranArt & ") * " & CantArt & " as cantidad, u.unidad, " & _
                                                " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " & _
                                                " and status = 1 order by fechaalta desc limit 1) is null, 0.00, (select preciounitario from " & _
                                                " compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " & _
                                                " and status = 1 order by fechaalta desc limit 1)) as costo, a.compuesto  " & _
                                                " from compuestodetalle c " & _
                                                " inner join articulo a on (a.id_articulo = c.id_articulo)  " & _
                                                " left join unidad u on (a.id_unidad = u.id_unidad) " & _
                                                " where c.id_articulocompuesto=" & CompuestosTable.Rows(i).Item(2) & _
                                                " and a.status=1 and c.status=1;")

                If compuestoproceso.HasRows() Then
                    While compuestoproceso.Read
                        If compuestoproceso.GetValue(7) = 1 Then
                            CompuestosTable.Rows.Add(compuestoproceso.GetValue(0), compuestoproceso.GetValue(1), _
                                                 compuestoproceso.GetValue(2), compuestoproceso.GetValue(3), _
                                                  compuestoproceso.GetValue(4), compuestoproceso.GetValue(5), _
                                                 compuestoproceso.GetValue(6), compuestoproceso.GetValue(7))

                        Else
                            ArticuloTable.Rows.Add(compuestoproceso.GetValue(0), compuestoproceso.GetValue(1), _
                                                 compuestoproceso.GetValue(2), compuestoproceso.GetValue(3), _
                                                 compuestoproceso.GetValue(4), compuestoproceso.GetValue(5), _
                                                 compuestoproceso.GetValue(6), compuestoproceso.GetValue(7))

                        End If
                    End While

                End If
                ' Closed and disconnected inside the loop, because the next row's rango lookup
                ' runs another query.
                compuestoproceso.Close()
                cnx.Desconectar()
            Next

            If idx2 < CompuestosTable.Rows.Count Then
                ' Continues with only the rows appended in this pass. The 1, 1 arguments do not
                ' affect the result, because CantArt and ranArt are read again for each row.
                TieneCompuesto(idx2, 1, 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the logo, fills the branch combo, selects the user's branch and then fills the lines
    ''' for it. Shown runs afterwards and loads the grid.
    ''' </summary>
    Private Sub FormConversionGral_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim i As DataTable = New DataTable()
        i = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' Each image row overwrites imglogo, so the last row returned wins. With no rows, imglogo
        ' keeps its previous value.
        For Each elem In i.Rows
            imglogo = funciones.Bytes_Imagen(elem(0))
        Next

        PictureBox2.Image = imglogo
        ' The list holds a placeholder with id 0 plus the active branches with venta = 0 that the
        ' current user is assigned to.
        cnx.LlenarCombo("select 0 as id_sucursal,'SELECCIONE UN ÁREA' as nombre union select s.id_sucursal, s.nombre from sucursal s " & _
                        " inner join usuariosucursal u on u.id_sucursal=s.id_sucursal " & _
                        " where s.venta = 0 And s.status = 1 And u.status = 1 " & _
                        "and u.id_usuario='" & IDUsuario & "' " & _
                        "and u.id_usuariosucursalalta='" & IDUsuarioSucursal & "'; ", _
                        cmbSucursal, "nombre", "id_sucursal")
        cmbSucursal.SelectedValue = IDSucursal
        llenarLineas()

    End Sub
    ''' <summary>
    ''' Fills the line combo with a placeholder, id 0, covering all lines, plus every line that has
    ''' active inventory at the selected branch. UNION removes duplicate lines that come from
    ''' multiple articles.
    ''' </summary>
    Private Sub llenarLineas()
        Try
            cnx.LlenarCombo("select 0 as id_linea,'TODAS LAS LÍNEAS' as linea " & _
                                       "union select l.id_linea,l.linea " & _
                                       "from linea l " & _
                                       "inner join articulo a on a.id_linea=l.id_linea " & _
                                       "inner join inventario i on i.id_articulo=a.id_articulo " & _
                                       "where i.status=1 and i.id_sucursal='" & cmbSucursal.SelectedValue & "';", cmbLinea, "linea", "id_linea")

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenarLineas")

        End Try
    End Sub
    ''' <summary>
    ''' A new branch changes which lines exist, so the lines are reloaded before the grid.
    ''' </summary>
    Private Sub cmbSucursal_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSucursal.SelectionChangeCommitted
        llenarLineas()
        listaArticulos(cmbSucursal.SelectedValue, cmbLinea.SelectedValue)
    End Sub
    ''' <summary>
    ''' Filters the grid by one column. It wraps dt in a new BindingSource and rebinds the grid to
    ''' it. String columns use LIKE '%text%'. Integer and Decimal columns are converted to text and
    ''' matched the same way, but only for numeric input; otherwise no filter is applied and the
    ''' grid is left as it is. It returns an error message, or an empty string when there is none.
    ''' </summary>
    Public Function Buscar(ByVal columna As String, ByVal dt As DataTable, ByVal sBuscar As String, ByVal bs As DataGridView, Optional ByVal Condicion As String = "") As String
        Try
            Dim bindingSource As New BindingSource
            bindingSource.DataSource = dt
            Dim sfilter As String = ""
            sfilter = dt.Columns(columna).ColumnName
            Dim DATA_TYPE As String
            DATA_TYPE = dt.Columns(columna).DataType.ToString

            Select Case DATA_TYPE
                Case "System.String"
                    ' A blank search gives LIKE '%%', which keeps every non-null value in the
                    ' column.
                    sfilter = sfilter & " like '%" & sBuscar.Trim & "%'"

                Case "System.Boolean"

                Case "System.Integer", "System.Int32", "System.Decimal"
                    If IsNumeric(sBuscar) = True Then
                        sfilter = "Convert(" & sfilter & ",'System.String') "
                        sfilter = sfilter & " like '%" & sBuscar.Trim & "%'"
                    Else
                        sfilter = ""

                    End If

                Case "System.DateTime"
            End Select
            If sfilter <> "" Then
                ' The grid is rebound on every search, so it always shows dt through the latest
                ' filter.
                bs.DataSource = bindingSource
                bindingSource.Filter = sfilter.ToString

                If bs.Rows.Count > 0 Then
                    ' Selects the searched column's cell in the first matching row and widens
                    ' columns 1 and 4 so the product names are readable.
                    bs(columna, 0).Selected = True
                    With bs
                        .Columns(1).MinimumWidth = 250
                        .Columns(4).MinimumWidth = 250
                    End With
                End If
            End If

        Catch ex As Exception
            Return ex.Message
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Searches as the user types. It uses the current column if that is PRODUCTOBASE or
    ''' PRODUCTOACONVERTIR, and otherwise falls back to PRODUCTOBASE. Before the first grid load
    ''' tablaBuscar is Nothing, and the resulting error is only logged.
    ''' </summary>
    Private Sub txtArticulo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtArticulo.TextChanged
        Dim cColumna As String = ""

        Try
            If tablaBuscar.Rows.Count > 0 Then
                If DataGridView1.CurrentRow IsNot Nothing Then
                    cColumna = DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name.ToString
                Else
                    cColumna = tablaBuscar.Columns("PRODUCTOBASE").ColumnName.ToString
                End If

                If cColumna <> "PRODUCTOBASE" And cColumna <> "PRODUCTOACONVERTIR" Then
                    cColumna = "PRODUCTOBASE"
                End If

                Buscar(cColumna, tablaBuscar, Trim(txtArticulo.Text), Me.DataGridView1, "")
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtArticulo_TextChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Type-to-search from the grid. Letters, digits, space and backspace are copied into the
    ''' search box when the current cell is in column 1 or 5, or when there is no current row. Each
    ''' change then fires txtArticulo_TextChanged and refilters the grid.
    ''' </summary>
    Private Sub DataGridView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView1.KeyPress
        Try
            If (DataGridView1.CurrentRow IsNot Nothing) Then
                If DataGridView1.CurrentCell.ColumnIndex = 1 Or DataGridView1.CurrentCell.ColumnIndex = 5 Then

                    If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                        txtArticulo.Text = txtArticulo.Text & e.KeyChar

                    ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                        If txtArticulo.Text.Length > 0 Then
                            ' Removes the last character, mirroring a backspace in the search box.
                            txtArticulo.Text = Mid(txtArticulo.Text, 1, Len(txtArticulo.Text) - 1)
                        End If
                    ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                        txtArticulo.Text = txtArticulo.Text & " "
                    End If
                End If
            Else
                If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                    txtArticulo.Text = txtArticulo.Text & e.KeyChar

                ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                    If txtArticulo.Text.Length > 0 Then
                        txtArticulo.Text = Mid(txtArticulo.Text, 1, Len(txtArticulo.Text) - 1)
                    End If
                ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                    txtArticulo.Text = txtArticulo.Text & " "
                End If

            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub
    Private Sub TSImprimir_Click(sender As System.Object, e As System.EventArgs) Handles TSImprimir.Click
        ' Prints the grid as it is currently shown, including any active search filter.
        PrintDGV.PRINT_DATAGRIDVIEW(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' Changing the line reloads the grid for the current branch and the new line.
    ''' </summary>
    Private Sub cmbLinea_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbLinea.SelectionChangeCommitted
        listaArticulos(cmbSucursal.SelectedValue, cmbLinea.SelectedValue)
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        For Each dgvRow As DataGridViewRow In DataGridView1.Rows
            Dim colorx As Color = dgvRow.DefaultCellStyle.BackColor
        Next
    End Sub
End Class
