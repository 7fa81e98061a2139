Imports MySql.Data.MySqlClient
Imports System.Globalization
''' <summary>
''' Form that converts a base article, chosen through the name search, into the article picked in
''' comboArticuloCovertir, and optionally on into the linked articles listed in DataGridConvertir,
''' for the branch in ComboArea. The grids and text boxes hold all working values until TSInsertar
''' runs GuardarMovimiento, which writes the stock movements, conversion rows, production records
''' and prices from them.
''' </summary>
Public Class FormConversionCompuestos
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' One Inventario object serves every save step: its properties (branch, article, quantities,
    ''' movement id, flags) are set and then a method is called, so any value not reassigned carries
    ''' over from the previous step. The order of assignments in the save methods therefore matters.
    ''' </summary>
    Dim Inventario As New ClassInventario
    ''' <summary>
    ''' When True, the next txtNombreArticulo change skips the search; TextChanged sets it back to
    ''' False at its end, so the suppression lasts for a single change.
    ''' </summary>
    Public Busqueda As Boolean = False
    ''' <summary>
    ''' Holds the text editing control of whichever grid last began editing a cell, so one KeyPress
    ''' handler (cellTextBox_KeyPress) filters typing for both grids.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' True while the editing control belongs to DataGridConvertir and False for
    ''' DataGridCompuestos; cellTextBox_KeyPress uses it to read the current column from the right
    ''' grid.
    ''' </summary>
    Dim DataConversion As Boolean = False
    Dim compra As New ClassCompra
    ''' <summary>
    ''' Working tables for the cost roll-up in RecorrerCompuestos and TieneCompuesto. Both carry the
    ''' same table name but are separate instances: ArticuloTable collects plain components whose
    ''' costs are summed, CompuestosTable collects compound components still to be expanded.
    ''' </summary>
    Private ArticuloTable As DataTable = New DataTable("Articulo")
    Private CompuestosTable As DataTable = New DataTable("Articulo")
    Private WithEvents mClassArticulo As BusquedaGrid
    Private Sub FormConversionCompuestos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The search helper is bound to the name box and the result grid; the settings below are
        ' passed straight to BusquedaGrid, which defines what they mean.
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 45

        End With
        'Alternating
        With DataGridConvertir
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With
    End Sub
    ''' <summary>
    ''' Shown runs after Load, so the branch combo is filled once the search helper exists. When
    ''' ModuloVariablesGlobales.Servidor is 1 the combo lists every active branch with venta = 0;
    ''' otherwise it lists only the current branch, so the user cannot pick another one.
    ''' </summary>
    Private Sub FormConversionCompuestos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If ModuloVariablesGlobales.Servidor = 1 Then
            cnx.LlenarCombo("select * from sucursal where venta = 0 /*and administrativo= 0*/ and status=1;", ComboArea, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select * from sucursal where id_sucursal=" & ModuloVariablesGlobales.IDSucursal & ";", ComboArea, "nombre", "id_sucursal")
        End If
        ' Starts from empty grids and controls after the branch list is loaded.
        Limpiar()
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged
        ' Typing a name fills the search list with conversion articles for the selected branch;
        ' clearing the box clears the whole form through Limpiar.
        Try
            If txtNombreArticulo.Text.Length > 0 Then
                If Not Busqueda Then
                    With mClassArticulo
                        If txtNombreArticulo.Text.Length > 0 Then
                            ' The branch id is handed to Inventario before the query so the
                            ' article list is taken for the branch currently selected in
                            ' ComboArea.
                            Inventario.iID_SUCURSAL = ComboArea.SelectedValue
                            ' Backslashes and single quotes are doubled so the typed text stays
                            ' inside the quoted LIKE pattern; for example O'Neil becomes O''Neil.
                            ' The % on each side matches the text anywhere in the name.
                            .LlenarGrid(Inventario.DataArticuloConversion(" and nombre like '%" & txtNombreArticulo.Text.Replace("\", "\\").Replace("'", "''") & "%'"))
                            .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                            ' Column 0 of the result is hidden; the list shows the remaining
                            ' columns only.
                            .m_DataGridView.Columns(0).Visible = False
                            .showList()
                        Else
                            txtIDArticulo.Text = ""
                            Busqueda = True
                            txtNombreArticulo.Text = ""
                        End If
                    End With
                End If
            Else
                Limpiar()
            End If
            ' Reset after every change, whichever branch ran, so a True value set elsewhere
            ' suppresses only one search.
            Busqueda = False
        Catch sqlex As MySqlException
            cnx.Log(sqlex.Message, Me.Name, "txtNombre_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtNombre_TextChanged")
        End Try
    End Sub
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Limpiar()
    End Sub
    ''' <summary>
    ''' Resets the form: RecorrerControles is called with False here (GuardarMovimiento calls it
    ''' with True before saving), the conversion combo loses its data source and both grids are
    ''' emptied.
    ''' </summary>
    Private Sub Limpiar()
        funciones.RecorrerControles(Me, False)
        comboArticuloCovertir.DataSource = Nothing
        DataGridCompuestos.Rows.Clear()
        DataGridConvertir.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Fills comboArticuloCovertir with the articles the current base article can be converted into
    ''' (active articuloconversion rows for txtIDArticulo) that also have an inventory row in the
    ''' selected branch, then loads the grids for the entry the combo now selects. CInt raises an
    ''' exception if txtIDArticulo does not hold a number.
    ''' </summary>
    Sub LlenarComboCompuesto()
        cnx.LlenarCombo(" select a.ID_ARTICULO,a.NOMBRE " & _
" from articuloconversion ac " & _
" INNER JOIN articulo a on (a.id_articulo=ac.id_articuloconvertir) " & _
" inner join unidad u on (u.id_unidad = a.id_unidad) " & _
" inner join inventario i on (a.id_articulo = i.id_articulo ) " & _
" where ac.status=1 and ac.id_articulo=" & CInt(txtIDArticulo.Text) & " and i.id_sucursal = " & ComboArea.SelectedValue & ";", comboArticuloCovertir, "nombre", "id_articulo")
        MostrarCompuestos()

    End Sub
    ''' <summary>
    ''' Loads both grids for the selected target article. DataGridCompuestos receives the target's
    ''' active recipe components with their latest price and quantity 0; DataGridConvertir receives
    ''' the target's active linked articles with their rango and quantities 0. The base quantity and
    ''' price totals are refreshed in between.
    ''' </summary>
    Private Sub MostrarCompuestos()
        Dim IDArticuloCambio As Integer
        Dim IDArtProduccion As String = ""
        Dim ArtCambio As String = ""
        Dim IDArtConvertir As Integer
        IDArtConvertir = comboArticuloCovertir.SelectedValue
        IDArticuloCambio = txtIDArticulo.Text
        Try
            Dim dr As MySqlDataReader
            DataGridCompuestos.Rows.Clear()
            IDArtProduccion = cnx.DevolverCAMPO(Me.Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & IDArtConvertir & " ")
            ' Looks up which component of the target's recipe is swapped out when the target is
            ' made from this base article (articuloproduccioncambio keyed by target and base).
            ArtCambio = cnx.DevolverCAMPO(Me.Name, " select id_articulo " & _
" from articuloproduccioncambio  " & _
" where   ID_ARTICULOPRODUCCION =" & IDArtConvertir & " and id_articulocambio = " & IDArticuloCambio & ";")
            ' With no substitution row the value becomes 0, so the query below still gets a number
            ' to compare against.
            If ArtCambio.Length = 0 Then
                ArtCambio = 0
            End If
            ' For each recipe component the first column is the substitute article when the
            ' component equals ArtCambio, otherwise the component itself. That id is stored in the
            ' session variable @id and read by the price subquery of the same row, so the price
            ' shown is the latest active purchase price of the article actually used, or 0 when it
            ' has none.
            dr = cnx.consulta(" select /*a.ID_ARTICULO,*/  @id := if(cd.id_articulo = " & ArtCambio & " ,  " & _
        " (select ifnull(id_articulocambio,cd.id_articulo)  " & _
        " from articuloproduccioncambio  " & _
        " where id_articulo = " & ArtCambio & "  " & _
        " and ID_ARTICULOPRODUCCION = " & IDArtConvertir & "  " & _
        " and id_articulocambio = " & IDArticuloCambio & "),cd.id_articulo) as cambio, " & _
        " a.nombre,u.unidad, " & _
        " ifnull((select preciounitario from compraprecioarticulo where id_articulo= @id and status = 1 order by fechaalta desc limit 1),0) " & _
        " from compuestodetalle cd   " & _
        " inner join articulo a on (a.id_articulo = cd.id_articulo) " & _
        " inner join unidad u on (u.id_unidad = a.id_unidad)  " & _
        " where cd.id_articulocompuesto=" & comboArticuloCovertir.SelectedValue & " and cd.status=1 ")
            If dr.HasRows Then
                While dr.Read
                    ' Column order follows the select list: id, name, a quantity of 0 (filled by
                    ' CantidadEnGrid), unit and price.
                    DataGridCompuestos.Rows.Add(dr.GetValue(0), dr.GetValue(1), 0, dr.GetValue(2), dr.GetValue(3))
                End While
            End If
            ' The reader is closed and the connection released before the next helpers and the
            ' second consulta use cnx.
            dr.Close()
            cnx.Desconectar()
            ' Quantity is written first because MostrarPrecio multiplies PRECIO by CANTIDAD; in
            ' the other order the totals would use the zero placeholder.
            CantidadEnGrid()
            MostrarPrecio()
            DataGridConvertir.Rows.Clear()
            dr = cnx.consulta(" select ID_ARTICULOLIGADO,a.nombre , u.UNIDAD,acl.rango " & _
            " from articuloconversionligado acl " & _
            " inner join articulo a on (a.id_articulo = acl.ID_ARTICULOLIGADO)  " & _
            " inner join unidad u on (u.id_unidad = a.id_unidad) " & _
            " where id_articuloconversion =" & comboArticuloCovertir.SelectedValue & " and acl.status=1;")
            If dr.HasRows Then
                While dr.Read
                    ' Linked-article rows: id, name, conversion quantity 0, unit, rango, extra 0.
                    ' Columns 2 and 5 are the two zero placeholders the user edits, which is why
                    ' cellTextBox_KeyPress filters exactly those indexes.
                    DataGridConvertir.Rows.Add(dr.GetValue(0), dr.GetValue(1), 0, dr.GetValue(2), dr.GetValue(3), 0)
                End While
            End If
            dr.Close()
            cnx.Desconectar()
        Catch sqlex As MySqlException
            ' Each failure path also releases the connection; the error is only logged, so the
            ' grids may stay partly filled.
            cnx.Desconectar()
            cnx.Log(sqlex.Message, Me.Name, "MostrarCompuestos")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "MostrarCompuestos")
        End Try
    End Sub
    ''' <summary>
    ''' Computes the cost of the recipe as the sum of PRECIO × CANTIDAD over DataGridCompuestos into
    ''' txtTotal (4 decimals), then divides it by the quantity to convert, or by 1 when that box is
    ''' empty, into txtUnitario (3 decimals). Example: rows 2 × 10.5 and 0.5 × 4 give 23.0000, and 4
    ''' units to convert give 5.750. ProduccionCombo later records txtUnitario as the purchase price
    ''' of the target.
    ''' </summary>
    Private Sub MostrarPrecio()
        Dim ImporteNormal As Decimal = 0
        Dim cantidad As Decimal
        Dim ImporteConversion As Decimal = 0
        For Each Row In DataGridCompuestos.Rows
            ImporteNormal = ImporteNormal + (Row.Cells("PRECIO").Value * Row.Cells("CANTIDAD").Value)
        Next
        If txtCantidadConvertir.Text.Length > 0 Then
            cantidad = txtCantidadConvertir.Text
        Else
            cantidad = 1
        End If
        txtTotal.Text = Format(ImporteNormal, "######0.0000")
        ' The division reads the already formatted txtTotal, so the total is rounded to 4 decimals
        ' before the unit price is taken.
        txtUnitario.Text = Format(CDbl(txtTotal.Text) / Convert.ToDouble(cantidad), "######0.000")
    End Sub
    ''' <summary>
    ''' The three numeric boxes (txtCantidad, txtMerma, txtCantidadConvertir) share the same chain
    ''' of ClassFunciones key filters, called in the same order.
    ''' </summary>
    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.SoloUnPunto(txtCantidad.Text, e)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub
    Private Sub txtMerma_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMerma.KeyPress
        funciones.SoloUnPunto(txtMerma.Text, e)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub
    Private Sub txtCantidadConvertir_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidadConvertir.KeyPress
        funciones.SoloUnPunto(txtCantidadConvertir.Text, e)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub
    Private Sub txtNombreArticulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombreArticulo.KeyPress
        funciones.TAB(e)
    End Sub
    ''' <summary>
    ''' Commits the edit as soon as the cell becomes dirty, so the cell Value read by the other
    ''' handlers already holds what was typed.
    ''' </summary>
    Private Sub DataGridCompuestos_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridCompuestos.CurrentCellDirtyStateChanged
        If DataGridCompuestos.IsCurrentCellDirty = True Then
            DataGridCompuestos.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub DataGridConvertir_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridConvertir.CurrentCellDirtyStateChanged
        If DataGridConvertir.IsCurrentCellDirty = True Then
            DataGridConvertir.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    ''' <summary>
    ''' Captures the editing control for the shared KeyPress handler, marks the component grid as
    ''' the source (DataConversion = False) and shows the cell being edited in bold 10 pt on beige.
    ''' TryCast leaves cellTextBox as Nothing when the editor is not a text box.
    ''' </summary>
    Private Sub DataGridCompuestos_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridCompuestos.EditingControlShowing
        Try
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim cellStyle As DataGridViewCellStyle = e.CellStyle
            DataConversion = False
            With cellStyle
                .Font = New Font(cellStyle.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridConversion_EditingControlShowing")
        End Try
    End Sub
    ''' <summary>
    ''' Same as the component grid's handler, but sets DataConversion to True so key filtering reads
    ''' DataGridConvertir's current column.
    ''' </summary>
    Private Sub DataGridConvertir_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridConvertir.EditingControlShowing
        Try
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            Dim cellStyle As DataGridViewCellStyle = e.CellStyle
            DataConversion = True
            With cellStyle
                .Font = New Font(cellStyle.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridConversion_EditingControlShowing")
        End Try
    End Sub
    ''' <summary>
    ''' Filters typing in the quantity columns (indexes 2 and 5) of the grid that owns the editor:
    ''' digits, control keys and one decimal point pass, anything else is dropped. Other columns are
    ''' not filtered.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim valor As Integer
        If DataConversion = True Then
            valor = DataGridConvertir.CurrentCell.ColumnIndex
        Else
            valor = DataGridCompuestos.CurrentCell.ColumnIndex

        End If
        Dim txt As TextBox = TryCast(sender, TextBox)
        Try
            ' Without a text box to inspect, the key is discarded.
            If valor = 2 Or valor = 5 Then
                If txt Is Nothing Then
                    e.Handled = True
                    Return
                End If

                Dim separator As [String] = Nothing
                Dim keyPressAllowed As [Boolean] = False
                Dim match As Boolean = False

                If e.KeyChar = "."c Then
                    separator = "."
                    ' A point typed into an empty cell is replaced by "0." via SendKeys. Both sent
                    ' keys re-enter this handler: "0" passes as a digit and "." then arrives with
                    ' one character in the box, so it is accepted.
                    If txt.TextLength = 0 Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" & separator & "}")
                        e.Handled = True
                        Return
                    End If
                    match = True
                    keyPressAllowed = True
                Else
                    If Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then
                        keyPressAllowed = True
                    Else
                        e.Handled = True
                        Return
                    End If
                End If

                ' When the whole text is selected, an allowed key first clears it so the key
                ' replaces the value instead of being appended; this also happens for Backspace.
                If keyPressAllowed And txt.SelectionLength = txt.TextLength Then txt.Text = [String].Empty


                If match Then
                    ' Covers a point typed over a fully selected value: the clear above left the
                    ' box empty, so it becomes "0." just as in an empty cell.
                    If txt.Text.Length <= 0 And separator = "." Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" & separator & "}")
                        e.Handled = True
                        Return
                    End If

                    ' A second point is rejected; for example "12.5" followed by "." stays "12.5".
                    If txt.Text.IndexOf(separator) >= 0 Then
                        e.Handled = True
                        Return
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only for a choice made by the user, so clearing the combo's
    ''' data source in Limpiar does not reload the grids.
    ''' </summary>
    Private Sub comboArticuloCovertir_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles comboArticuloCovertir.SelectionChangeCommitted
        MostrarCompuestos()
    End Sub
    ''' <summary>
    ''' After any edit in the current linked-article row, both CANTIDADCONVERSION and EXTRA are
    ''' normalised: a blank cell becomes 0 and text that parses with the current culture becomes a
    ''' Decimal. Text that does not parse is left as typed. ConversionSegundaParte later compares
    ''' and multiplies these values.
    ''' </summary>
    Private Sub DataGridConvertir_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridConvertir.CellEndEdit
        Dim row As DataGridViewRow
        Dim numero As Decimal
        row = DataGridConvertir.CurrentRow
        If Not Trim(row.Cells("CANTIDADCONVERSION").Value) = "" Then
            If Decimal.TryParse(row.Cells("CANTIDADCONVERSION").Value.ToString, numero) Then row.Cells("CANTIDADCONVERSION").Value = numero
        Else
            row.Cells("CANTIDADCONVERSION").Value = 0
        End If
        If Not Trim(row.Cells("EXTRA").Value) = "" Then
            If Decimal.TryParse(row.Cells("EXTRA").Value.ToString, numero) Then row.Cells("EXTRA").Value = numero
        Else
            row.Cells("EXTRA").Value = 0
        End If
    End Sub
    ''' <summary>
    ''' A blank CANTIDAD becomes 0. When the edited row is the base article, its quantity is copied
    ''' back to txtCantidad so the text box and the grid agree, and the totals are recomputed.
    ''' </summary>
    Private Sub DataGridCompuestos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridCompuestos.CellEndEdit
        Dim row As DataGridViewRow
        row = DataGridCompuestos.CurrentRow
        If Not Trim(row.Cells("CANTIDAD").Value) = "" Then
        Else
            row.Cells("CANTIDAD").Value = 0
        End If
        If row.Cells("ID_ARTICULO").Value = txtIDArticulo.Text Then
            txtCantidad.Text = row.Cells("CANTIDAD").Value
        End If
        MostrarPrecio()
    End Sub
  
    ''' <summary>
    ''' Enter pushes the base quantity into the grid, then recomputes the rango and the price; the
    ''' grid update must come first for MostrarPrecio to use the new quantity.
    ''' </summary>
    Private Sub txtCantidad_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCantidad.KeyDown
        If e.KeyCode = Keys.Enter Then
            CantidadEnGrid()
            MostrarRango()
            MostrarPrecio()
        End If
    End Sub
    ''' <summary>
    ''' txtRango = base quantity / quantity obtained, with 4 decimals, or 0 when either box is
    ''' empty. Example: 10 units of base giving 4 units gives 2.5000. GuardarMovimiento stores this
    ''' value as RANGO in conversiondetalle.
    ''' </summary>
    Private Sub MostrarRango()
        If txtCantidad.Text.Length > 0 And txtCantidadConvertir.Text.Length > 0 Then
            txtRango.Text = Format(CDbl(txtCantidad.Text) / CDbl(txtCantidadConvertir.Text), "######0.0000")
        Else
            txtRango.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Writes the text of txtCantidad, or 0 when it is empty, into CANTIDAD of every component row
    ''' whose ID_ARTICULO matches txtIDArticulo; rows are compared by value against the text. The
    ''' cell receives the text itself, not a number.
    ''' </summary>
    Private Sub CantidadEnGrid()
        For Each row In DataGridCompuestos.Rows
            If row.Cells("ID_ARTICULO").Value = txtIDArticulo.Text Then
                If txtCantidad.Text.Length > 0 Then
                    row.Cells("CANTIDAD").Value = txtCantidad.Text
                Else
                    row.Cells("CANTIDAD").Value = 0

                End If
            End If
        Next
    End Sub

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        GuardarMovimiento()
    End Sub
    ''' <summary>
    ''' Saves the whole conversion after confirmation. In order: a conversion movement header; the
    ''' conversion header row; an outgoing detail and stock decrease for the base article; an
    ''' incoming detail and stock increase for the target (or the production article linked to it);
    ''' the conversiondetalle row; then ProduccionCombo, ConversionSegundaParte and GuardarMerma,
    ''' which all reuse the same Inventario and log then rethrow on error. Limpiar runs only when
    ''' every step succeeded, so after a failure the form keeps its values.
    ''' </summary>
    Private Sub GuardarMovimiento()
        Dim respuesta As Integer
        Dim Merma As Decimal = 0
        Dim PorcentajeMerma As Decimal = 0
        Dim IDInventarioMovimiento As Integer
        Dim IDConversion As String = 0
        Try
            If funciones.MensajeRespuesta("¿Desea guardar la conversion?") = MsgBoxResult.Ok Then
                ' RecorrerControles is run with True before saving; the global validar flag is
                ' checked right after it and reset, so a blocked save returns without writing and
                ' the next attempt starts clean.
                funciones.RecorrerControles(Me, True)
                If ModuloVariablesGlobales.validar Then ModuloVariablesGlobales.validar = False : Return
                Dim IDTipoMovCompra As Integer
                IDTipoMovCompra = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where conversion = 1;")

                With Inventario

                    .iID_TIPOMOVIMIENTOINVENTARIO = IDTipoMovCompra
                    .iID_SUCURSAL = ComboArea.SelectedValue
                    ' The returned header id links every detail and the waste movements of this
                    ' conversion.
                    IDInventarioMovimiento = .AltaMovimientoInventario("", "", 0, "", 1, 0)
                    If txtMerma.Text.Length > 0 Then Merma = txtMerma.Text Else Merma = 0
                    If txtPorcentajeMerma.Text.Length > 0 Then PorcentajeMerma = txtPorcentajeMerma.Text Else PorcentajeMerma = 0
                    ' The value returned for this insert is used below as ID_CONVERSION of the
                    ' detail row. NumeroSql writes the quantity with a point as decimal separator,
                    ' e.g. "2.5".
                    respuesta = cnx.manipuladorDatos(" insert into conversion set " & _
                         " ID_SUCURSAL = " & ModuloVariablesGlobales.IDSucursal & ", " & _
                         " TOTAL = " & NumeroSql(txtCantidad.Text) & ", " & _
                         " ID_USUARIO = " & ModuloVariablesGlobales.IDUsuario & ", " & _
                         " ID_USUARIOSUCURSAL = " & ModuloVariablesGlobales.IDUsuarioSucursal & ", " & _
                         " FECHAALTA = now(), MERMA = " & Merma & ", " & _
                         " ID_ARTICULO =" & CInt(txtIDArticulo.Text) & ", " & _
                         " PORCENTAJEMERMA = " & PorcentajeMerma & ", " & _
                         " STATUS = 1 ;", True)

                    ' The base article is written with iCONVERSION = 1 and the stock is then
                    ' decreased.
                    .iID_INVENTARIOMOVIMIENTO = IDInventarioMovimiento
                    .iID_ARTICULO = txtIDArticulo.Text
                    .dCANTIDAD = txtCantidad.Text
                    .dCANTIDADTOTAL = txtCantidad.Text
                    .iCONVERSION = 1
                    .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                    .ActualizaDisminuyeInventario()
                    ' The header id is set again and iCONVERSION cleared so the target's detail is
                    ' recorded under the same header as a plain entry.
                    .iID_INVENTARIOMOVIMIENTO = IDInventarioMovimiento
                    .iCONVERSION = 0
                    Dim IDArtProduccion As String
                    IDArtProduccion = ""
                    IDArtProduccion = cnx.DevolverCAMPO(Me.Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & comboArticuloCovertir.SelectedValue & " ")

                    ' When the target has a linked production article, that article's stock is the
                    ' one increased; otherwise the target's own stock is.
                    If IDArtProduccion.Length > 0 Then
                        .iID_ARTICULO = IDArtProduccion
                    Else
                        .iID_ARTICULO = comboArticuloCovertir.SelectedValue
                    End If

                    .dCANTIDAD = txtCantidadConvertir.Text
                    .dCANTIDADTOTAL = txtCantidadConvertir.Text
                    .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                    .ActualizaAumentaInventario()
                    cnx.manipuladorDatos(" insert into conversiondetalle  set ID_SUCURSAL = " & ModuloVariablesGlobales.IDSucursal & ", " & _
                                         " ID_CONVERSION = " & respuesta & ", " & _
                                         " ID_CONVERSIONSUCURSAL =" & ModuloVariablesGlobales.IDSucursal & ", " & _
                                         " ID_ARTICULOBASE = " & CInt(txtIDArticulo.Text) & ", " & _
                                         " CANTIDAD = " & NumeroSql(txtCantidad.Text) & ", " & _
                                         " TOTAL  = " & NumeroSql(txtCantidadConvertir.Text) & ", " & _
                                         " FECHAALTA = now(), " & _
                                         " STATUS = 1, " & _
                                         " ID_ARTICULOCONVERSION = " & comboArticuloCovertir.SelectedValue & ", " & _
                                         " RANGO = " & NumeroSql(txtRango.Text) & " " & _
                                         ";", False)
                    ' The order matters: ProduccionCombo registers the target's price before
                    ' ConversionSegundaParte reads the latest price of the target, and
                    ' GuardarMerma needs the header id created above.
                    ProduccionCombo()
                    ConversionSegundaParte()
                    GuardarMerma(IDInventarioMovimiento)

                    Limpiar()
                End With
            End If
        Catch sqlex As MySqlException
            cnx.Log(sqlex.Message, Me.Name, "GuardarMovimiento")
            funciones.Mensaje("Hubo un error al guardar, favor de comunicarse al departamento de Sistemas, Ext. 110", 1)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "GuardarMovimiento")
            funciones.Mensaje("Hubo un error al guardar, favor de comunicarse al departamento de Sistemas, Ext. 110", 1)
        End Try
    End Sub
    ''' <summary>
    ''' Records a production of the target (or its linked production article) for the quantity
    ''' obtained, with dRango 1. A production header is saved, then a movement of kind "produccion"
    ''' referencing it, then one detail per component of DataGridCompuestos with its grid quantity.
    ''' Finally the target's purchase price is registered from txtUnitario. Errors are logged and
    ''' rethrown to GuardarMovimiento.
    ''' </summary>
    Private Sub ProduccionCombo()
        Dim IDArt As String = ""
        Try
            With Inventario
                .iID_TIPOMOVIMIENTOINVENTARIO = .DevolverIDproduccion()
                IDArt = cnx.DevolverCAMPO(Me.Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & CInt(comboArticuloCovertir.SelectedValue) & " ")
                If IDArt.Length > 0 Then
                    .iID_ARTICULO = IDArt
                Else
                    .iID_ARTICULO = comboArticuloCovertir.SelectedValue
                End If
                .iID_SUCURSAL = ComboArea.SelectedValue
                .dCANTIDAD = Trim(txtCantidadConvertir.Text)
                Dim CantidadConversion As Decimal = 0
                .dRango = 1
                Dim IDProd As Integer
                IDProd = .GuardarProduccion(0)
                .sDETALLES = ""
                ' Details below are added after this "produccion" movement, which is tied to the
                ' production id returned by GuardarProduccion.
                .AltaMovimientoInventario("", "produccion", IDProd, "", 1, 0)
                For Each Row As DataGridViewRow In DataGridCompuestos.Rows
                    ' The base article is skipped here; GuardarMovimiento already wrote its
                    ' outgoing detail.
                    If Row.Cells("ID_ARTICULO").Value <> txtIDArticulo.Text Then
                        .iID_ARTICULO = Row.Cells("ID_ARTICULO").Value
                        ' A component with no inventory row in this branch gets one with zero
                        ' stock and default limits before its detail is written.
                        If Not cnx.devolverRegistro(Me.Name, " select * from inventario where id_articulo = " & Row.Cells("ID_ARTICULO").Value & " " & _
                                                    " and id_sucursal = " & ComboArea.SelectedValue & ";") Then
                            cnx.manipuladorDatos(" insert into inventario set  id_articulo = " & Row.Cells("ID_ARTICULO").Value & ", " & _
                                                        " id_sucursal = " & ComboArea.SelectedValue & ", " & _
                                                        " existencia= 0,id_tiposalida=1,reorden=1,minimo=1,maximo=1,status=1,fechaalta=now(),recordar=0 ;", False)
                        End If
                        .dCANTIDAD = Row.Cells("CANTIDAD").Value
                        .dCANTIDADTOTAL = .dCANTIDAD
                        .iPRODUCCION = 0
                        .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                    End If
                Next
                ' The registered price is the unit cost from MostrarPrecio and the quantity is the
                ' amount obtained, so the target's latest price reflects this conversion.
                compra.iID_ARTICULO = comboArticuloCovertir.SelectedValue
                compra.dPRECIOUNITARIO = txtUnitario.Text
                compra.dCANTIDADTOTAL = txtCantidadConvertir.Text
                compra.iID_SUCURSAL = ComboArea.SelectedValue
                Dim IDcompra As Integer
                IDcompra = compra.AltaPrecioArticulo("", 1)
            End With
        Catch sqlex As MySqlException
            cnx.Log(sqlex.Message, Me.Name, "ProduccionCombo")
            Throw
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ProduccionCombo")
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Records waste as separate movements: one for the base article when txtMerma has text and one
    ''' for the target when txtMermaConvertir has text, each under the active waste movement type.
    ''' The detail text ties the waste to the conversion movement, e.g. "MERMA DEL ARTICULO 15 DEL
    ''' MOVIMIENTO: 320". Errors are logged and rethrown.
    ''' </summary>
    Private Sub GuardarMerma(ByVal IDInventarioMovimiento As Integer)

        Dim IDTipoMerma As String
        Dim IDTipoMermaConv As String
        Try
            With Inventario
                If txtMerma.Text.Length > 0 Then
                    IDTipoMerma = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where merma=1 and status=1;")
                    .iID_TIPOMOVIMIENTOINVENTARIO = IDTipoMerma
                    .iID_SUCURSAL = ComboArea.SelectedValue
                    .sDETALLES = "MERMA DEL ARTICULO " & txtIDArticulo.Text & " DEL MOVIMIENTO: " & IDInventarioMovimiento
                    .AltaMovimientoInventario("", "", 0, "", 1, 0)
                    ' Both flags are cleared because earlier steps on the shared Inventario may
                    ' have left them at 1.
                    .iCONVERSION = 0
                    .iPRODUCCION = 0
                    .iID_ARTICULO = txtIDArticulo.Text
                    .dCANTIDAD = txtMerma.Text
                    .dCANTIDADTOTAL = txtMerma.Text
                    .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")

                End If
                If txtMermaConvertir.Text.Length > 0 Then
                    IDTipoMermaConv = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where merma=1 and status=1;")
                    .iID_TIPOMOVIMIENTOINVENTARIO = IDTipoMermaConv
                    .iID_SUCURSAL = ComboArea.SelectedValue
                    .sDETALLES = "MERMA DEL ARTICULO " & comboArticuloCovertir.SelectedValue & " DEL MOVIMIENTO: " & IDInventarioMovimiento
                    .AltaMovimientoInventario("", "", 0, "", 1, 0)
                    .iCONVERSION = 0
                    .iPRODUCCION = 0
                    .iID_ARTICULO = comboArticuloCovertir.SelectedValue
                    .dCANTIDAD = txtMermaConvertir.Text
                    .dCANTIDADTOTAL = txtMermaConvertir.Text
                    .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")

                End If

            End With
        Catch sqlex As MySqlException
            cnx.Log(sqlex.Message, Me.Name, "GuardarMerma")
            Throw
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "GuardarMerma")
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Second stage, run only when some linked article has a positive conversion quantity. It opens
    ''' its own conversion movement and conversion header for the target, then for each such row
    ''' records a conversiondetalle line, an outgoing detail of the target and an incoming detail of
    ''' the linked article, priced either by Producir or from the target's latest price. Errors are
    ''' logged and rethrown.
    ''' </summary>
    Private Sub ConversionSegundaParte()
        Dim IDProd As String = 0
        Dim IDCompra As String = 0
        Dim IDInventarioMovimiento As Integer
        Dim CantidadMovimiento As Decimal = 0
        Dim IDConversion As Integer = 0
        Dim Rango As Decimal = 0

        Try
            If DataGridConvertir.RowCount > 0 Then
                ' Nothing is written when the grid has rows but all conversion quantities are
                ' zero.
                If Not ExistenCantidad() Then Return
                With Inventario
                    Dim IDTipoMovConversion As Integer
                    IDTipoMovConversion = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where conversion = 1;")

                    .iID_TIPOMOVIMIENTOINVENTARIO = IDTipoMovConversion
                    .iID_SUCURSAL = ComboArea.SelectedValue
                    IDInventarioMovimiento = .AltaMovimientoInventario("", "", 0, "", 1, 0)
                    If txtCantidadConvertir.Text.Length > 0 Then CantidadMovimiento = txtCantidadConvertir.Text Else CantidadMovimiento = 0
                    ' The returned id becomes ID_CONVERSION for every detail row of this stage;
                    ' TOTAL is the quantity of the target obtained in the first stage.
                    IDConversion = cnx.manipuladorDatos("insert into conversion set " & _
                    " ID_SUCURSAL = " & ModuloVariablesGlobales.IDSucursal & ", " & _
                    " TOTAL = " & CantidadMovimiento & ", " & _
                    " ID_USUARIO = " & ModuloVariablesGlobales.IDUsuario & ", " & _
                    " ID_USUARIOSUCURSAL = " & ModuloVariablesGlobales.IDUsuarioSucursal & ", " & _
                    " FECHAALTA = now()," & _
                    " ID_ARTICULO =" & comboArticuloCovertir.SelectedValue & ", " & _
                    " MERMA = 0, " & _
                    " PORCENTAJEMERMA = 0, " & _
                    " STATUS = 1 " & _
                    ";", True)


                    For Each Row In DataGridConvertir.Rows
                        ' Rows with a zero or negative conversion quantity are skipped entirely.
                        If Row.cells("CANTIDADCONVERSION").value > 0 Then
                            Rango = Row.cells("CANTIDADCONVERSION").value * Row.cells("RANGO").value
                            cnx.manipuladorDatos(" insert into conversiondetalle  set ID_SUCURSAL = " & ModuloVariablesGlobales.IDSucursal & ", " & _
                                         " ID_CONVERSION = " & IDConversion & ", " & _
                                         " ID_CONVERSIONSUCURSAL =" & ModuloVariablesGlobales.IDSucursal & ", " & _
                                         " ID_ARTICULOBASE = " & comboArticuloCovertir.SelectedValue & ", " & _
                                         " CANTIDAD = " & NumeroSql(Row.cells("CANTIDADCONVERSION").value) & ", " & _
                                         " TOTAL  = " & NumeroSql(Row.cells("CANTIDADCONVERSION").value) & ", " & _
                                         " FECHAALTA = now(), " & _
                                         " STATUS = 1, " & _
                                         " ID_ARTICULOCONVERSION = " & Row.cells("ID_ARTICULOCONVERSION").value & ", " & _
                                         " RANGO = " & Row.cells("RANGO").value & " " & _
                                         ";", False)
                            .iID_INVENTARIOMOVIMIENTO = IDInventarioMovimiento
                            .iID_ARTICULO = comboArticuloCovertir.SelectedValue
                            ' Target consumed = (conversion quantity + extra) × rango. Example: 3
                            ' + 1 with rango 0.5 takes 2 units of the target and gives 4 units of
                            ' the linked article.
                            .dCANTIDAD = (Row.cells("CANTIDADCONVERSION").value + Row.cells("EXTRA").value) * Row.cells("RANGO").value
                            .dCANTIDADTOTAL = (Row.cells("CANTIDADCONVERSION").value + Row.cells("EXTRA").value) * Row.cells("RANGO").value
                            .iCONVERSION = 1
                            .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                            .iCONVERSION = 0
                            .iID_ARTICULO = Row.Cells("ID_ARTICULOCONVERSION").Value
                            .dCANTIDAD = Row.Cells("CANTIDADCONVERSION").Value + Row.cells("EXTRA").value
                            .dCANTIDADTOTAL = Row.Cells("CANTIDADCONVERSION").Value + Row.cells("EXTRA").value
                            ' DevolverProduccion is asked after the linked article and its
                            ' quantity have been set on Inventario, and the answer picks how the
                            ' price is obtained.
                            If .DevolverProduccion() Then
                                .iPRODUCCION = 1
                                ' Producir returns the total component cost for this quantity and
                                ' is stored in IDProd; dividing by the quantity gives the unit
                                ' price, e.g. a cost of 12 for 4 units gives 3.
                                IDProd = Producir(Row.Cells("ID_ARTICULOCONVERSION").Value, Row.Cells("CANTIDADCONVERSION").Value + Row.cells("EXTRA").value, IDInventarioMovimiento, comboArticuloCovertir.SelectedValue)
                                If IDProd.Length = 0 Then IDProd = 0
                                compra.dPRECIOUNITARIO = IDProd / (Row.Cells("CANTIDADCONVERSION").Value + Row.cells("EXTRA").value)
                                compra.dCANTIDADTOTAL = Row.Cells("CANTIDADCONVERSION").Value + Row.cells("EXTRA").value
                                compra.iID_SUCURSAL = ComboArea.SelectedValue
                                compra.iID_ARTICULO = Row.Cells("ID_ARTICULOCONVERSION").Value
                                IDCompra = compra.AltaPrecioArticulo("", 1)
                                ' Producir leaves iID_INVENTARIOMOVIMIENTO pointing at its own
                                ' production movement, so it is set back to this conversion's
                                ' movement before the linked article's detail.
                                .iID_INVENTARIOMOVIMIENTO = IDInventarioMovimiento
                                .iID_COMPRAPRECIOARTICULO = IDCompra
                                .dPRECIOUNITARIO = compra.dPRECIOUNITARIO

                            Else
                                Dim Porcentaje As String
                                Dim costo As String
                                ' Without production, the price is the target's latest active
                                ' purchase price (0 when none) raised by its active waste
                                ' percentage, if one exists. Example: cost 20 and percentage 10
                                ' give a factor 1.1 and a price of 22.
                                Porcentaje = cnx.DevolverCAMPO(Me.Name, " select porcentaje from articuloporcentajemerma where id_articulo=" & comboArticuloCovertir.SelectedValue & " and status=1;")
                                costo = cnx.DevolverCAMPO(Me.Name, " select preciounitario from compraprecioarticulo where status=1 and id_articulo=" & comboArticuloCovertir.SelectedValue & " order by fechaalta desc limit 1 ")
                                Dim Precio As Decimal = 0
                                If costo.Length = 0 Then costo = 0
                                If Porcentaje.ToString.Length > 0 Then
                                    Porcentaje = 1 + (Porcentaje / 100)
                                    Precio = (costo * Porcentaje)
                                Else
                                    Precio = costo

                                End If
                                compra.dPRECIOUNITARIO = Precio
                                compra.dCANTIDADTOTAL = Row.Cells("CANTIDADCONVERSION").Value + Row.cells("EXTRA").value
                                compra.iID_SUCURSAL = ComboArea.SelectedValue
                                compra.iID_ARTICULO = Row.Cells("ID_ARTICULOCONVERSION").Value
                                IDCompra = compra.AltaPrecioArticulo("", 1)
                                .iID_COMPRAPRECIOARTICULO = IDCompra
                                .dPRECIOUNITARIO = Precio
                            End If
                            ' The incoming detail of the linked article is written last, after its
                            ' price record, with the same quantity used for the price.
                            .iCONVERSION = 0
                            .iID_ARTICULO = Row.Cells("ID_ARTICULOCONVERSION").Value
                            .dCANTIDAD = (Row.Cells("CANTIDADCONVERSION").Value + Row.cells("EXTRA").value)
                            .dCANTIDADTOTAL = (Row.Cells("CANTIDADCONVERSION").Value + Row.cells("EXTRA").value)
                            .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                        End If
                    Next
                End With
            End If
        Catch sqlex As MySqlException
            cnx.Log(sqlex.Message, Me.Name, "ConversionSegundaParte")
            Throw
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ConversionSegundaParte")
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' True at the first linked-article row with a positive conversion quantity; an empty grid
    ''' gives False.
    ''' </summary>
    Private Function ExistenCantidad() As Boolean
        For Each Row In DataGridConvertir.Rows
            If Row.cells("CANTIDADCONVERSION").value > 0 Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Converts a text or numeric value to Decimal and back to text with the invariant culture, so
    ''' SQL always receives a point as decimal separator ("2.5" stays "2.5"). An empty string raises
    ''' FormatException, which the save methods' Catch blocks log.
    ''' </summary>
    Private Function NumeroSql(valor As Object) As String
        Return Convert.ToDecimal(valor, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Records the production of Cantidad units of IdArticulo (or its linked production article)
    ''' and the consumption of its recipe, and returns the total cost of the components used. Recipe
    ''' quantities are scaled by Cantidad / rango, with the same substitution of one component as
    ''' MostrarCompuestos. Each component is priced through EsCompuesto.
    ''' </summary>
    Function Producir(IdArticulo As Integer, Cantidad As Decimal, IDInventarioMovimiento As Integer, IDArtBase As Integer) As Decimal
        Dim IDProdArt As String = ""
        Dim ProduccionTable As DataTable
        Dim IDProduccion As Integer
        Dim dr As MySqlDataReader
        Dim Costo As Decimal = 0
        Dim ArtCambio As String = ""
        Try
            ProduccionTable = New DataTable("ProduccionTable")
            If Not ProduccionTable.Columns.Contains("ID_ARTICULO") Then
                With ProduccionTable
                    .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                    .Columns.Add("PRECIO", Type.GetType("System.String"))
                End With
            Else
                ProduccionTable.Rows.Clear()
            End If
            With Inventario
                .iID_TIPOMOVIMIENTOINVENTARIO = .DevolverIDproduccion()
                IDProdArt = cnx.DevolverCAMPO(Me.Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & IdArticulo & " ")
                If IDProdArt.Length > 0 Then
                    .iID_ARTICULO = IDProdArt
                Else
                    .iID_ARTICULO = IdArticulo
                End If
                .iID_SUCURSAL = ComboArea.SelectedValue
                .dCANTIDAD = Trim(Cantidad)
                Dim CantidadConversion As Decimal
                ' The production rango of the article, or 1 when it has no active range row,
                ' thanks to the left join and ifnull.
                CantidadConversion = cnx.DevolverCAMPO(Me.Name, "select ifnull(rango,1) from articulo a left join articulorangoproduccion ar on (a.id_articulo = ar.id_Articulo) where a.id_articulo=" & IdArticulo & " and ifnull(ar.status,1)=1 ")
                .dRango = Trim(CantidadConversion)
                ' The production id links the movement created below; the details then use that
                ' movement's id.
                IDProduccion = .GuardarProduccion(0)
                .sDETALLES = "PRODUCCIÓN DE CONVERSION CON ID: " & IDInventarioMovimiento & " DEL ARTICULO: " & IdArticulo
                Dim IDProd As Integer
                IDProd = .AltaMovimientoInventario("", "produccion", IDProduccion, "", 1, 0)
                ArtCambio = cnx.DevolverCAMPO(Me.Name, " select id_articulo " & _
" from articuloproduccioncambio  " & _
" where   ID_ARTICULOPRODUCCION =" & IdArticulo & " and id_articulocambio = " & IDArtBase & ";")
                If ArtCambio.Length = 0 Then
                    ArtCambio = 0
                End If
                dr = cnx.consulta("  select /*c.id_articulo, */  if(c.id_articulo = " & ArtCambio & " ,  " & _
        " (select ifnull(id_articulocambio,c.id_articulo)  " & _
        " from articuloproduccioncambio  " & _
        " where id_articulo = " & ArtCambio & "  " & _
        " and ID_ARTICULOPRODUCCION = " & IdArticulo & "  " & _
        " and id_articulocambio = " & IDArtBase & "),c.id_articulo) as cambio, " & _
        " (cantidad / " & CantidadConversion & ") * " & Cantidad & " as cantidad  " & _
        " from compuestodetalle c    " & _
        " inner join  articulo a on (a.id_articulo = c.id_articulo)     " & _
        " where c.id_articulocompuesto =" & IdArticulo & "  " & _
        " and c.status=1 /*and c.id_articulo<>" & IDArtBase & "*/; ")

                If dr.HasRows Then
                    While dr.Read
                        ProduccionTable.Rows.Add(dr.GetValue(0), dr.GetValue(1), 0)
                    End While
                End If
                dr.Close()
                cnx.Desconectar()
                For Each row As DataRow In ProduccionTable.Rows
                    ' EsCompuesto gives a unit cost, so PRECIO becomes the cost of the quantity
                    ' actually used; e.g. a unit cost of 3 and a quantity of 1 give 3.
                    row.Item(2) = EsCompuesto(row.Item(0)) * row.Item(1)
                Next
                ' The summed cost includes every component, including IDArtBase, since that
                ' article is left out only when the details are written.
                For Each row As DataRow In ProduccionTable.Rows
                    Costo = Costo + row.Item(2)
                Next
                For Each row As DataRow In ProduccionTable.Rows
                    .iID_ARTICULO = row.Item(0)
                    ' A component with no inventory row in this branch gets one with zero stock
                    ' before its detail.
                    If Not cnx.devolverRegistro(Me.Name, " select * from inventario where id_articulo = " & row.Item(0) & " " & _
                                                    " and id_sucursal = " & ComboArea.SelectedValue & ";") Then
                        cnx.manipuladorDatos(" insert into inventario set  id_articulo = " & row.Item(0) & ", " & _
                                             " id_sucursal = " & ComboArea.SelectedValue & ", " & _
                                             " existencia= 0,id_tiposalida=1,reorden=1,minimo=1,maximo=1,status=1,fechaalta=now(),recordar=0 ;", False)
                    End If
                    .iID_INVENTARIOMOVIMIENTO = IDProd

                    .dCANTIDAD = row.Item(1)
                    .dCANTIDADTOTAL = .dCANTIDAD
                    .iPRODUCCION = 0
                    ' IDArtBase is not written as a consumption here; ConversionSegundaParte
                    ' already recorded its outgoing detail.
                    If .iID_ARTICULO <> IDArtBase Then .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                Next

            End With
        Catch sqlex As MySqlException
            cnx.Log(sqlex.Message, Me.Name, "Producir")
            Throw
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Producir")
            Throw
        End Try
        Return Costo
    End Function
    ''' <summary>
    ''' Unit cost of an article. A compound article is costed by rolling up its recipe and dividing
    ''' by its active rango (1 when it has none); any other article takes its latest active purchase
    ''' price, or 0 when none exists. Errors are logged and give 0.
    ''' </summary>
    Private Function EsCompuesto(IDArticulo As Integer) As Decimal
        Dim Rango As String
        Dim ArtCost As String
        Try
            If cnx.DevolverCAMPO(Me.Name, "select compuesto from articulo where id_articulo = " & IDArticulo & "; ") = 1 Then
                Rango = cnx.DevolverCAMPO(Me.Name, "select rango from articulorangoproduccion where id_articulo  = " & IDArticulo & " and status=1;")
                If Rango.Length > 0 Then
                    Return RecorrerCompuestos(IDArticulo, Rango)
                Else
                    Return RecorrerCompuestos(IDArticulo)
                End If
            Else
                ArtCost = cnx.DevolverCAMPO(Me.Name, "select  if(preciounitario is null, 0, preciounitario) as costo from compraprecioarticulo cpa where cpa.id_articulo = " & IDArticulo & "  /*and  cantidad >0*/ and status = 1 order by fechaalta desc limit 1  ; ")
                If ArtCost.Length > 0 Then
                    Return ArtCost
                Else
                    Return 0
                End If
            End If
        Catch sqlex As MySqlException
            cnx.Log(sqlex.Message, Me.Name, "EsCompuesto()")
            Return 0
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "EsCompuesto()")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Costs one recipe of iID_ARTICULO divided by Rango. Each component's quantity and cost
    ''' (latest price × quantity, 0 without a price) are divided by Rango; plain components go to
    ''' ArticuloTable and compound ones to CompuestosTable, which TieneCompuesto expands into their
    ''' own parts. Only ArticuloTable is summed, so compound rows count through their expanded
    ''' leaves. Example: 2 units at 5 and 1 unit at 3 with Rango 4 give (10 + 3) / 4 = 3.25.
    ''' </summary>
    Private Function RecorrerCompuestos(iID_ARTICULO As Integer, Optional Rango As Decimal = 1) As Decimal
        Dim costoProducto As Integer = 0
        Dim dr As MySqlDataReader
        Dim sumaCosto As Decimal = 0
        CrearDataTableArticulo()
        CrearDataTableCompuestos()
        Try
            dr = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, c.cantidad / " & Rango & " as cantidad, u.unidad,  " & _
"if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo /*and  cantidad >0*/ and status = 1 " & _
"order by fechaalta desc limit 1) is null, 0.00, " & _
"(select preciounitario from  compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo  " & _
" and status = 1 order by fechaalta desc limit 1) * c.cantidad) / " & Rango & " as costo, a.compuesto  " & _
" from compuestodetalle c " & _
" inner join articulo a on (a.id_articulo = c.id_articulo)  " & _
" left join unidad u on (a.id_unidad = u.id_unidad) " & _
" where c.id_articulocompuesto=" & iID_ARTICULO & " and a.status=1 and c.status=1;")

            If dr.HasRows Then
                While dr.Read
                    ' Column 7 is articulo.compuesto: 0 sends the row to the leaf table, anything
                    ' else to the table awaiting expansion.
                    If dr.GetValue(7) = 0 Then
                        ArticuloTable.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7))
                    Else
                        CompuestosTable.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7))
                    End If
                End While
            End If
            dr.Close()
            cnx.Desconectar()
            TieneCompuesto()
            For Each row As DataRow In ArticuloTable.Rows
                sumaCosto = sumaCosto + row(6)
            Next
            ' Both tables are form fields shared between calls, so they are emptied before
            ' returning to give the next article a fresh start.
            ArticuloTable.Rows.Clear()
            CompuestosTable.Rows.Clear()
            Return sumaCosto
        Catch sqlex As MySqlException
            cnx.Log(sqlex.Message, Me.Name, "RecorrerCompuestos")
            Return 0
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "RecorrerCompuestos")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Expands compound rows of CompuestosTable breadth-first. Each row from Inicio up to the count
    ''' at entry loads its own recipe scaled by factor = row quantity / its rango (1 when none);
    ''' plain parts go to ArticuloTable and compound parts are appended for the next pass. Example:
    ''' a row quantity of 0.5 with rango 2 gives factor 0.25, so 4 units at 2 become quantity 1 and
    ''' cost 2.
    ''' </summary>
    Private Sub TieneCompuesto(Optional Inicio As Integer = 0)
        Dim TAutual As Integer
        Dim dr As MySqlDataReader
        Dim i As Integer
        Try
            If CompuestosTable.Rows.Count > 0 Then
                TAutual = CompuestosTable.Rows.Count()
                For i = Inicio To TAutual - 1
                    Dim Rango As String = cnx.DevolverCAMPO(Me.Name, "select rango from articulorangoproduccion where id_articulo  = " & CompuestosTable.Rows(i).Item(2) & " and status=1;")
                    Dim factor As Decimal = CDec(CompuestosTable.Rows(i).Item(4)) / If(Rango.Length > 0, CDec(Rango), 1D)
                    dr = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, c.cantidad * " & factor & " as cantidad, u.unidad, " & _
     " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo /*and  cantidad >0*/ and status = 1 " & _
     "order by fechaalta desc limit 1) is null, 0.00, " & _
     "(select preciounitario from  compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " & _
      "/*and  cantidad >0*/ and status = 1 " & _
     "order by fechaalta desc limit 1) * c.cantidad) * " & factor & " as costo, a.compuesto  " & _
     " from compuestodetalle c " & _
     " inner join articulo a on (a.id_articulo = c.id_articulo)  " & _
     " left join unidad u on (a.id_unidad = u.id_unidad) " & _
     " where c.id_articulocompuesto=" & CompuestosTable.Rows(i).Item(2) & " and a.status=1 and c.status=1;")
                    If dr.HasRows Then
                        While dr.Read
                            If dr.GetValue(7) = 1 Then
                                CompuestosTable.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7))
                            Else
                                ArticuloTable.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7))
                            End If
                        End While
                    End If
                    dr.Close()
                    cnx.Desconectar()
                Next
                ' Rows appended during this pass are handled by a recursive call that starts at
                ' the old count, so each compound row is expanded once; expansion stops when a
                ' pass appends nothing.
                If TAutual < CompuestosTable.Rows.Count() Then
                    TieneCompuesto(TAutual)
                End If
            End If

        Catch sqlex As MySqlException
            ' Errors are only logged; RecorrerCompuestos then sums whatever leaves were collected.
            cnx.Log(sqlex.Message, Me.Name, "TieneCompuesto")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TieneCompuesto")
        End Try
    End Sub
    ''' <summary>
    ''' Adds the eight string columns only once. Their order matches the select list of
    ''' RecorrerCompuestos and TieneCompuesto, so Rows.Add with GetValue(0) to GetValue(7) fills
    ''' them by position and COSTO is column 6.
    ''' </summary>
    Sub CrearDataTableArticulo()
        If Not ArticuloTable.Columns.Contains("ID_ARTICULO") Then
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
        End If
    End Sub
    Sub CrearDataTableCompuestos()
        If Not CompuestosTable.Columns.Contains("ID_ARTICULO") Then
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
        End If
    End Sub

    ''' <summary>
    ''' Enter in the quantity obtained refreshes the rango, the waste percentage and the unit price.
    ''' </summary>
    Private Sub txtCantidadConvertir_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCantidadConvertir.KeyDown
        If e.KeyCode = Keys.Enter Then
            MostrarRango()
            MostrarPorcentajeMerma()
            MostrarPrecio()
        End If
    End Sub
    ''' <summary>
    ''' Leaving the base quantity refreshes the rango, copies the quantity into the component grid
    ''' and recomputes the waste percentage.
    ''' </summary>
    Private Sub txtCantidad_Leave(sender As Object, e As EventArgs) Handles txtCantidad.Leave
        MostrarRango()
        CantidadEnGrid()
        MostrarPorcentajeMerma()
    End Sub
    Private Sub txtCantidadConvertir_Leave(sender As Object, e As EventArgs) Handles txtCantidadConvertir.Leave
        MostrarRango()
        CantidadEnGrid()
        MostrarPrecio()
    End Sub
    Private Sub txtMerma_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMerma.KeyDown
        If e.KeyCode = Keys.Enter Then
            MostrarPorcentajeMerma()
        End If
    End Sub
    ''' <summary>
    ''' Waste percentage = waste × 100 / base quantity, with 3 decimals; e.g. 0.5 out of 10 gives
    ''' 5.000. With an empty base quantity the Decimal division by 0 raises an exception, which is
    ''' logged, and the box keeps its previous value.
    ''' </summary>
    Private Sub MostrarPorcentajeMerma()
        Dim Merma As Decimal = 0
        Dim Cantidad As Decimal = 0
        Try
            If txtCantidad.Text.Length > 0 Then
                Cantidad = txtCantidad.Text
            Else
                Cantidad = 0
            End If
            If txtMerma.Text.Length > 0 Then
                Merma = txtMerma.Text
            Else
                Merma = 0
            End If
            txtPorcentajeMerma.Text = Format((Merma * 100) / Cantidad, "######0.000")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarPorcentajeMerma")
        End Try
    End Sub
    Private Sub txtMerma_Leave(sender As Object, e As EventArgs) Handles txtMerma.Leave
        MostrarPorcentajeMerma()
    End Sub
    Private Sub comboArticuloCovertir_KeyPress(sender As Object, e As KeyPressEventArgs) Handles comboArticuloCovertir.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Keys typed while the search list has focus still edit the name box: letters and digits are
    ''' appended, Backspace drops the last character ("pan" becomes "pa") and Space adds a space.
    ''' Each change runs the search again through TextChanged.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombreArticulo.Text += e.KeyChar
            ElseIf (e.KeyChar = Convert.ToChar(Keys.Back)) Then
                If txtNombreArticulo.Text.Length > 0 Then
                    txtNombreArticulo.Text = Mid(txtNombreArticulo.Text, 1, Len(txtNombreArticulo.Text) - 1)
                End If
            ElseIf (e.KeyChar = Convert.ToChar(Keys.Space)) Then
                txtNombreArticulo.Text += " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub
End Class
