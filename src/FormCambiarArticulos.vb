''' <summary>
''' Lets the user edit active articles in bulk in one of two grids, chosen by a radio button: sale
''' articles (venta=1) with cost, sale price, points, unit, family and inventory type, or
''' raw-material articles (venta=0) with cost, unit, line, inventory type, article type and merma.
''' MostrarArticulos reloads the visible grid in three steps: it loads rows from articulo, binds the
''' lookup lists of the combo columns, then fills those combo cells with one query per field per
''' row. Editing a cell sets the row's hidden modified flag. Guardar writes one UPDATE per flagged
''' row and then reloads, which clears every flag. The cnx object is shared by every query and every
''' error log.
''' </summary>
Public Class FormCambiarArticulos
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub FormCambiarArticulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Runs the first load once the form is displayed; whichever radio button is checked at that
    ''' moment decides which grid is filled.
    ''' </summary>
    Private Sub FormCambiarArticulos_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        MostrarArticulos()
    End Sub
    ''' <summary>
    ''' Reloads the grid that matches the radio selection and hides the other. Keep the steps in
    ''' this order: rows first, then the combo columns' lookup lists, then RecorrerGrid, which
    ''' assigns ids into those combo cells so each can show its display text. Any unsaved edits in
    ''' the reloaded grid are discarded.
    ''' </summary>
    Private Sub MostrarArticulos()
        If RadioArticulosVenta.Checked Then
            DataGridArticulosVenta.Visible = True
            DataGridMateriaPrima.Visible = False
            'llamaremos a las funciones para llenar el gridde articulosde venta
            llenarDataArticuloVenta()
            ComboBoxArticuloVenta()
            RecorrerGridArticuloVenta()
        Else
            DataGridMateriaPrima.Visible = True
            DataGridArticulosVenta.Visible = False
            'llamaremos a las funciones para llenar el grid de materiaprima
            llenarDataArticuloMateriaPrima()
            ComboBoxMateriaPrima()
            RecorrerGridMateriaPrima()
        End If
    End Sub

    ''' <summary>
    ''' Returns only active (status=1) non-sale articles. A null cost comes back as 0. The constant
    ''' modificado column starts every row at 0, so CellEndEdit can mark edits and Guardar can find
    ''' them. On a MySQL error the message is logged and the grid keeps its previous DataSource.
    ''' </summary>
    Private Sub llenarDataArticuloMateriaPrima()
        Try
            DataGridMateriaPrima.DataSource =
                    cnx.DataTable("select" +
                                  " id_articulo," +
                                  "nombre," +
                                  "if(costo is null,0,costo) as costo, " +
                                  "0 as modificado " +
                                  "from articulo" +
                                  " where status=1 and venta=0;")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "llenarDataArticuloMateriaPrima")
        End Try

    End Sub
    ''' <summary>
    ''' Same shape as the raw-material query but for sale articles, sorted by name and adding
    ''' precioventa and puntos; modificadoventa plays the role of modificado.
    ''' </summary>
    Private Sub llenarDataArticuloVenta()
        Try
            DataGridArticulosVenta.DataSource =
                    cnx.DataTable("select " +
                                  "id_articulo," +
                                  "nombre," +
                                  "if(costo is null,0,costo) as costo," +
                                  "precioventa,puntos, " +
                                  "0 as modificadoventa " +
                                  "from articulo where status=1 and venta=1 order by nombre;")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "llenarDataArticuloVenta")
        End Try

    End Sub
    ''' <summary>
    ''' Binds each raw-material combo column to its active lookup table, showing the name column and
    ''' storing the id, which RecorrerGridMateriaPrima assigns and Guardar writes back. Any
    ''' exception is logged, and the columns after the failing one stay unbound.
    ''' </summary>
    Private Sub ComboBoxMateriaPrima()
        Try
            UNIDAD.DataSource = cnx.DataTable("select * from unidad where status=1;")
            UNIDAD.DisplayMember = "unidad"
            UNIDAD.ValueMember = "id_unidad"

            LINEA.DataSource = cnx.DataTable("select * from linea where status=1;")
            LINEA.DisplayMember = "linea"
            LINEA.ValueMember = "id_linea"

            TIPOINVENTARIO.DataSource = cnx.DataTable("select * from tipoinventario where status=1;")
            TIPOINVENTARIO.DisplayMember = "tipo"
            TIPOINVENTARIO.ValueMember = "id_tipoinventario"

            IVA.DataSource = cnx.DataTable("select * from iva where status=1;")
            IVA.DisplayMember = "iva"
            IVA.ValueMember = "id_iva"

            TIPOARTICULO.DataSource = cnx.DataTable("select * from tipoarticulo where status=1;")
            TIPOARTICULO.DisplayMember = "tipo"
            TIPOARTICULO.ValueMember = "id_tipoarticulo"
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "ComboBoxMateriaPrima")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ComboBoxMateriaPrima")
        End Try
    End Sub

    ''' <summary>
    ''' Sale-grid counterpart covering unit, family and inventory type; unlike the raw-material
    ''' version, only MySQL exceptions are caught here.
    ''' </summary>
    Private Sub ComboBoxArticuloVenta()
        Try
            UNIDADVENTA.DataSource = cnx.DataTable("select * from unidad where status=1;")
            UNIDADVENTA.DisplayMember = "unidad"
            UNIDADVENTA.ValueMember = "id_unidad"

            FAMILIA.DataSource = cnx.DataTable("select * from familia where status=1;")
            FAMILIA.DisplayMember = "FAMILIA"
            FAMILIA.ValueMember = "ID_FAMILIA"

            TIPOINVENTARIOVENTA.DataSource = cnx.DataTable("select * from tipoinventario where status=1;")
            TIPOINVENTARIOVENTA.DisplayMember = "tipo"
            TIPOINVENTARIOVENTA.ValueMember = "id_tipoinventario"
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "ComboBoxArticuloVenta")
        End Try
    End Sub


    ''' <summary>
    ''' Copies each row's stored foreign keys into its combo cells, issuing five single-value
    ''' queries per row. Val turns an empty or non-numeric result into 0, and any id of 0 or less
    ''' becomes DBNull so the combo shows blank. For example, an article with no line gets '' from
    ''' DevolverCAMPO, Val gives 0, and LINEA is set to DBNull.
    ''' </summary>
    Private Sub RecorrerGridMateriaPrima()
        Try
            For Each row As DataGridViewRow In DataGridMateriaPrima.Rows
                Dim articulo As Integer
                articulo = row.Cells("id_articulo").Value

                Dim unidad As Integer = CInt(Val(cnx.DevolverCAMPO(Me.Name, "select id_unidad from articulo where id_articulo=" & articulo & ";")))
                Dim linea As Integer = CInt(Val(cnx.DevolverCAMPO(Me.Name, "select id_linea from articulo where id_articulo=" & articulo & ";")))
                Dim tipoinventario As Integer = CInt(Val(cnx.DevolverCAMPO(Me.Name, "select id_tipoinventario from articulo where id_articulo=" & articulo & ";")))
                ' The IVA cell is filled from the article's merma column, and Guardar writes that
                ' cell back to merma; the cell is left untouched when merma is empty or 0.
                Dim iva As String = cnx.DevolverCAMPO(Me.Name, "select merma from articulo where id_articulo = " & articulo & "; ")
                Dim tipoarticulo As Integer = CInt(Val(cnx.DevolverCAMPO(Me.Name, "select id_tipoarticulo from articulo where id_articulo = " & articulo & ";")))

                row.Cells("UNIDAD").Value = If(unidad > 0, CObj(unidad), DBNull.Value)
                row.Cells("LINEA").Value = If(linea > 0, CObj(linea), DBNull.Value)
                row.Cells("TIPOINVENTARIO").Value = If(tipoinventario > 0, CObj(tipoinventario), DBNull.Value)
                If Val(iva) > 0 Then
                    row.Cells("IVA").Value = CInt(iva)
                End If
                row.Cells("TIPOARTICULO").Value = If(tipoarticulo > 0, CObj(tipoarticulo), DBNull.Value)
            Next
        Catch ex As DataException
            cnx.Log(ex.Message, Me.Name, "RecorrerGridMateriaPrima")
            funciones.Mensaje("ERROR EN GRID DE MATERIA PRIMA", 1)
        End Try
    End Sub

    ''' <summary>
    ''' Same per-row lookup as the raw-material grid, but for three fields. Instead of Val it treats
    ''' a blank result as 0 and otherwise converts with CInt. The counters are reset at the start of
    ''' each row so one article's ids never carry over to the next.
    ''' </summary>
    Private Sub RecorrerGridArticuloVenta()
        Dim unidad As Integer = 0
        Dim familia As Integer = 0
        Dim tipoinventarioventa As Integer = 0

        Try
            For Each row As DataGridViewRow In DataGridArticulosVenta.Rows
                unidad = 0
                familia = 0
                tipoinventarioventa = 0
                Dim articulo As Integer
                articulo = row.Cells("id_articuloventa").Value
                Dim unidadstring As String = cnx.DevolverCAMPO(Me.Name, "select id_unidad from articulo where id_articulo=" & articulo & ";")
                If Trim(unidadstring).Length > 0 Then unidad = CInt(unidadstring)
                Dim familiastring As String = cnx.DevolverCAMPO(Me.Name, "select id_familia from articulo where id_articulo=" & articulo & ";")
                If Trim(familiastring).Length > 0 Then familia = CInt(familiastring)
                Dim tipoinventariovtstr As String = cnx.DevolverCAMPO(Me.Name, "select id_tipoinventario from articulo where id_articulo=" & articulo & ";")
                If Trim(tipoinventariovtstr).Length > 0 Then tipoinventarioventa = CInt(tipoinventariovtstr)

                If unidad > 0 Then
                    row.Cells("UNIDADVENTA").Value = unidad
                Else
                    row.Cells("UNIDADVENTA").Value = DBNull.Value
                End If

                If familia > 0 Then
                    row.Cells("FAMILIA").Value = familia
                Else
                    row.Cells("FAMILIA").Value = DBNull.Value
                End If

                If tipoinventarioventa > 0 Then
                    row.Cells("TIPOINVENTARIOVENTA").Value = tipoinventarioventa
                Else
                    row.Cells("TIPOINVENTARIOVENTA").Value = DBNull.Value
                End If
            Next
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "RecorrerGridArticuloVenta")
            funciones.Mensaje("ERROR EN GRID DE ARTICULO VENTA", 1)
        End Try
    End Sub

    ''' <summary>
    ''' KeyPress filter for the grid's editing TextBox. The grid reuses one TextBox across text
    ''' cells, so once this handler is attached it also sees keys typed in other columns;
    ''' re-checking the current column limits filtering to positions 4 to 7. Accepted keys are
    ''' digits, backspace, and a dot only while the text has none: with '3.5' a second '.' is
    ''' suppressed by setting Handled, while with '35' it is allowed.
    ''' </summary>
    Private Sub validar_Keypress(sender As Object, e As KeyPressEventArgs)
        Dim IndexColumn As Integer
        If RadioArticulosVenta.Checked Then
            IndexColumn = DataGridArticulosVenta.CurrentCell.ColumnIndex
        Else
            IndexColumn = DataGridMateriaPrima.CurrentCell.ColumnIndex
        End If

        If IndexColumn = 4 Or IndexColumn = 5 Or IndexColumn = 6 Or IndexColumn = 7 Then
            Dim c As Char = e.KeyChar
            Dim txt As TextBox = CType(sender, TextBox)
            ' And binds tighter than Or, so the dot test is (c = "." And no dot yet), while digits
            ' and backspace are always allowed.
            If Char.IsNumber(c) Or c = ChrW(Keys.Back) Or c = "." And Not txt.Text.Contains(".") Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Close()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both radios when the selection moves, once for the one being cleared
    ''' and once for the one being set. The Checked test makes only the newly checked side reload,
    ''' so each switch reloads once.
    ''' </summary>
    Private Sub RadioArticulosVenta_CheckedChanged(sender As Object, e As EventArgs) Handles RadioArticulosVenta.CheckedChanged
        If RadioArticulosVenta.Checked = True Then
            MostrarArticulos()
        End If
    End Sub

    Private Sub RadioMateriaPrima_CheckedChanged(sender As Object, e As EventArgs) Handles RadioMateriaPrima.CheckedChanged
        If RadioMateriaPrima.Checked = True Then
            MostrarArticulos()
        End If
    End Sub

    ''' <summary>
    ''' Attaches the numeric filter when editing begins in columns 4 to 6. Removing before adding
    ''' keeps exactly one subscription on the reused TextBox; adding alone would stack another
    ''' handler every time a cell is edited.
    ''' </summary>
    Private Sub DataGridArticulosVenta_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridArticulosVenta.EditingControlShowing
        Dim IndexColumn As Integer
        IndexColumn = DataGridArticulosVenta.CurrentCell.ColumnIndex

        If IndexColumn = 4 Or IndexColumn = 5 Or IndexColumn = 6 Then
            Dim txt As TextBox = CType(e.Control, TextBox)
            RemoveHandler txt.KeyPress, AddressOf validar_Keypress
            AddHandler txt.KeyPress, New KeyPressEventHandler(AddressOf validar_Keypress)
        End If
    End Sub

    ''' <summary>
    ''' Raw-material counterpart: only column 7 gets the numeric filter.
    ''' </summary>
    Private Sub DataGridMateriaPrima_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridMateriaPrima.EditingControlShowing
        Dim IndexColumn As Integer
        IndexColumn = DataGridMateriaPrima.CurrentCell.ColumnIndex

        If IndexColumn = 7 Then
            Dim txt As TextBox = CType(e.Control, TextBox)
            RemoveHandler txt.KeyPress, AddressOf validar_Keypress
            AddHandler txt.KeyPress, New KeyPressEventHandler(AddressOf validar_Keypress)
        End If
    End Sub

    ''' <summary>
    ''' Marks the current row as changed so Guardar will update it, then replaces DBNull in columns
    ''' 4 to 6 with 0. Numero turns DBNull into an empty string, which would leave nothing after an
    ''' '=' in the UPDATE.
    ''' </summary>
    Private Sub DataGridArticulosVenta_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridArticulosVenta.CellEndEdit
        DataGridArticulosVenta.Item("MODIFICADOVENTA", DataGridArticulosVenta.CurrentRow.Index).Value = 1
        If DataGridArticulosVenta.Item(4, DataGridArticulosVenta.CurrentRow.Index).Value Is DBNull.Value Then
            DataGridArticulosVenta.Item(4, DataGridArticulosVenta.CurrentRow.Index).Value = 0
        End If

        If DataGridArticulosVenta.Item(5, DataGridArticulosVenta.CurrentRow.Index).Value Is DBNull.Value Then
            DataGridArticulosVenta.Item(5, DataGridArticulosVenta.CurrentRow.Index).Value = 0
        End If

        If DataGridArticulosVenta.Item(6, DataGridArticulosVenta.CurrentRow.Index).Value Is DBNull.Value Then
            DataGridArticulosVenta.Item(6, DataGridArticulosVenta.CurrentRow.Index).Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Marks the row for saving and replaces DBNull at column 4 with 0, for the same reason as in
    ''' the sale grid.
    ''' </summary>
    Private Sub DataGridMateriaPrima_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridMateriaPrima.CellEndEdit
        DataGridMateriaPrima.Item("MODIFICADO", DataGridMateriaPrima.CurrentRow.Index).Value = 1
        If DataGridMateriaPrima.Item(4, DataGridMateriaPrima.CurrentRow.Index).Value Is DBNull.Value Then DataGridMateriaPrima.Item(4, DataGridMateriaPrima.CurrentRow.Index).Value = 0
    End Sub

    ''' <summary>
    ''' For the first three columns a change is committed at once rather than when the cell loses
    ''' focus, so CellEndEdit fires and flags the row immediately.
    ''' </summary>
    Private Sub DataGridArticulosVenta_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridArticulosVenta.CurrentCellDirtyStateChanged
        Dim IndexColumn As Integer
        IndexColumn = DataGridArticulosVenta.CurrentCell.ColumnIndex

        If IndexColumn = 0 Or IndexColumn = 1 Or IndexColumn = 2 Then
            DataGridArticulosVenta.EndEdit()
        End If
    End Sub

    ''' <summary>
    ''' Same immediate commit, here for columns 0 to 4.
    ''' </summary>
    Private Sub DataGridMateriaPrima_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridMateriaPrima.CurrentCellDirtyStateChanged
        Dim IndexColumn As Integer
        IndexColumn = DataGridMateriaPrima.CurrentCell.ColumnIndex

        If IndexColumn = 0 Or IndexColumn = 1 Or IndexColumn = 2 Or IndexColumn = 3 Or IndexColumn = 4 Then
            DataGridMateriaPrima.EndEdit()
        End If
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click

        Guardar()
    End Sub

    ''' <summary>
    ''' After a Yes confirmation, builds one UPDATE per flagged row in the visible grid. A combo
    ''' holding DBNull contributes no fragment, so that column keeps its stored value. Each present
    ''' fragment ends in ', ', and the fixed last assignment (puntos or merma) closes the SET list.
    ''' For example, a sale row with unit 3 and no family gives 'costo = 10.5, precioventa = 20,
    ''' id_unidad = 3, ... puntos = 0 where id_articulo =7'. The success message follows the loop
    ''' even when no row was flagged.
    ''' </summary>
    Private Sub Guardar()
        Try
            Dim str_update_articulo_venta As String = ""
            Dim str_update_unidad As String = ""
            Dim str_update_tipoinventario As String = ""
            Dim str_update_linea As String = ""
            Dim str_update_tipoarticulo As String = ""
            If ShowMessage.ShowMsg("¿Desea guardar los cambios?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                If RadioArticulosVenta.Checked Then
                    For Each row As DataGridViewRow In DataGridArticulosVenta.Rows
                        If row.Cells("MODIFICADOVENTA").Value = 1 Then
                            ' The fragments are cleared for each row so a value from a previous
                            ' row is never reused.
                            str_update_unidad = ""
                            str_update_articulo_venta = ""
                            str_update_tipoinventario = ""
                            If Not row.Cells("unidadventa").Value Is DBNull.Value Then str_update_unidad = " id_unidad = " & Numero(row.Cells("unidadventa").Value) & ", "
                            If Not row.Cells("familia").Value Is DBNull.Value Then str_update_articulo_venta = " id_familia= " & Numero(row.Cells("familia").Value) & ", "
                            If Not row.Cells("tipoinventarioventa").Value Is DBNull.Value Then str_update_tipoinventario = " id_tipoinventario= " & Numero(row.Cells("tipoinventarioventa").Value) & ", "
                            cnx.manipuladorDatos(" update articulo set  costo = " & Numero(row.Cells("costoventa").Value) & "," & " precioventa = " & Numero(row.Cells("precioventa").Value) & "," & str_update_unidad & str_update_articulo_venta & str_update_tipoinventario & " puntos = " & Numero(row.Cells("puntos").Value) & " " & " where id_articulo =" & Numero(row.Cells("id_articuloventa").Value) & " " & " ; ", False)
                        End If
                    Next
                    ShowMessage.ShowMsg("Actualización con éxito")
                Else
                    For Each row As DataGridViewRow In DataGridMateriaPrima.Rows
                        If row.Cells("MODIFICADO").Value = 1 Then
                            str_update_unidad = ""
                            str_update_tipoinventario = ""
                            str_update_linea = ""
                            str_update_tipoarticulo = ""
                            If Not row.Cells("unidad").Value Is DBNull.Value Then str_update_unidad = " id_unidad = " & Numero(row.Cells("unidad").Value) & ", "
                            If Not row.Cells("tipoinventario").Value Is DBNull.Value Then str_update_tipoinventario = " id_tipoinventario= " & Numero(row.Cells("tipoinventario").Value) & ", "
                            If Not row.Cells("linea").Value Is DBNull.Value Then str_update_linea = " id_linea= " & Numero(row.Cells("linea").Value) & ", "
                            If Not row.Cells("tipoarticulo").Value Is DBNull.Value Then str_update_tipoarticulo = " id_tipoarticulo= " & Numero(row.Cells("tipoarticulo").Value) & ", "
                            ' When the IVA cell is empty, Numero returns '' and the SQL becomes
                            ' 'merma= merma', which leaves merma unchanged.
                            cnx.manipuladorDatos(" update articulo set  costo = " & Numero(row.Cells("costo").Value) & ", " & str_update_unidad & str_update_linea & str_update_tipoinventario & str_update_tipoarticulo & " merma= " & If(Numero(row.Cells("iva").Value) = "", "merma", Numero(row.Cells("iva").Value)) & "  " & " where id_articulo =" & Numero(row.Cells("id_articulo").Value) & " " & " ; ", False)
                        End If

                    Next
                    ShowMessage.ShowMsg("Actualización con éxito")
                End If
                ' Reloading resets every modified flag to 0 and refreshes the combo cells from the
                ' database.
                MostrarArticulos()
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Guardar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Guardar")
        End Try
    End Sub

    ''' <summary>
    ''' Formats a cell value for SQL text. Nothing or DBNull become an empty string, and anything
    ''' else goes through Decimal and the invariant culture so the decimal separator is always a
    ''' dot. For example, a cost of 12.5 is written '12.5' even where the system culture would show
    ''' '12,5'.
    ''' </summary>
    Private Function Numero(valor As Object) As String
        If valor Is Nothing OrElse valor Is DBNull.Value Then Return ""
        Return Convert.ToDecimal(valor).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function


End Class
