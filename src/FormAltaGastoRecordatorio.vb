' Lets the user pick an expense, list its active reminder details per branch, add new ones, mark
' stored ones for deletion or edit them in a grid, and write the changes to the gastodetalle
' table. All grid work goes through one shared DataTable, GastoTable, whose column order is set in
' CrearDataTableCompra and fixes the indices 3, 4, 8, 9 and 10 used by the editing and deletion
' handlers. Each row carries the flags BD (already stored), ELIMINADO and EDITADO, and Guardar
' reads them to choose an insert, a soft delete or an update before Limpiar empties the table.
' Iniciar runs on Load and must come first, since it creates the connection and helper objects
' that every handler uses, including in its error logging.
Imports System.Windows.Forms.DataGridView

Public Class FormAltaGastoRecordatorio
    Dim cnx As ClassConexion
    Dim funciones As ClassFunciones
    Dim perfil As New ClassPerfiles
    Dim WithEvents mClassGasto As BusquedaGrid
    ''' <summary>
    ''' Shared by the grid, AgregarAGrid, MostrarGastos and limpiargrid; since the grid is bound to
    ''' it, clearing its rows empties the grid too.
    ''' </summary>
    Dim GastoTable As New DataTable("Gasto")
    Dim GastoRow As DataRow = GastoTable.NewRow

#Region "Metodos"

    Private Sub FormAltaGastoRecordatorio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Iniciar()
    End Sub

    Private Sub Iniciar()
        cnx = New ClassConexion
        funciones = New ClassFunciones
        ' Only MySqlException is caught, so any other kind of failure in the search setup, the
        ' combos or CrearDataTableCompra propagates out of Load.
        Try
            mClassGasto = New BusquedaGrid
            With mClassGasto
                .Iniciar(txtGasto, DataGridBusquedaGasto)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 9
            End With
            ' Only branches with status 1 are listed; the combo shows nombre, and its
            ' SelectedValue is id_sucursal, which AgregarAGrid copies into each new row.
            cnx.LlenarCombo("select * from sucursal where status=1;", ComboSucursal, "nombre", "id_sucursal")
            ComboPeriodo.SelectedIndex = 0
            ComboInicia.SelectedIndex = 0

            'Funciones Grid
            CrearDataTableCompra()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Iniciar")
        End Try
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Try
            ' MuestraSucursal is given the active expenses as folio and gasto columns, together
            ' with txtID and txtGasto and the column indices 0 and 1. MostrarGastos then reloads
            ' the grid for whatever txtID holds, and its limpiargrid call discards any rows not
            ' yet saved.
            ClassBusquedas.MuestraSucursal(cnx.DataTable("select id_gasto as folio, gasto /*, nombre as proveedor*/  from gasto g   /*inner join proveedor p on (g.id_proveedor = p.id_proveedor) */  where g.status = 1;"), txtID, txtGasto, 0, 1, Me, 5)
            MostrarGastos()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Walks the grid rows in order and acts on each one's flags. A row with BD 0 is inserted and
    ''' then flagged BD 1, a stored row marked ELIMINADO gets status 0, and a stored row marked only
    ''' EDITADO has its periodo and diapago updated. The branches are exclusive, so a stored row
    ''' that is both edited and eliminated is only soft deleted.
    ''' </summary>
    Private Sub Guardar()
        Try
            If DataGridServicios.Rows.Count > 0 Then
                ' Nothing is written unless the answer is Ok.
                If funciones.MensajeRespuesta("¿Desea guardar el recordatorio?") = MsgBoxResult.Ok Then
                    For Each row As DataGridViewRow In DataGridServicios.Rows
                        If row.Cells("BD").Value = 0 Then
                            ' inicia is built on the server from the current year, the row's month
                            ' number and day 01; for example, INICIA 3 yields the year, '-', '3',
                            ' '-01'. id_gasto is read from txtID at save time, not from the row,
                            ' so every new row is filed under the expense currently selected.
                            cnx.manipuladorDatos(" insert into gastodetalle set detalle = " & TextoSql(row.Cells("SERVICIO").Value) & ", " & " id_gasto = " & TextoSql(txtID.Text) & ", " & " id_sucursal = " & TextoSql(row.Cells("id_sucursal").Value) & ", " & " periodo = " & TextoSql(row.Cells("periodo").Value) & ", " & " diapago = " & TextoSql(row.Cells("diapago").Value) & ", " &
                            " inicia = concat(year(now()),'-'," & TextoSql(row.Cells("inicia").Value) & ",'-01'), " & " fechaalta  = now() " & ";", True)
                            ' Flagging BD 1 right after the insert means that a later Guardar, run
                            ' after a failure left the grid intact, skips this row instead of
                            ' inserting it again.
                            row.Cells("BD").Value = 1
                        ElseIf row.Cells("ELIMINADO").Value = 1 And row.Cells("BD").Value = 1 Then
                            ' This is a soft delete: the record stays in the table with status 0,
                            ' which MostrarGastos filters out through gd.status=1.
                            cnx.manipuladorDatos(" update gastodetalle set  status = 0,  actualizacion = now() where id_gastodetalle = " & TextoSql(row.Cells("id_gastodetalle").Value) & " " & "; ", False)
                        ElseIf row.Cells("EDITADO").Value = 1 And row.Cells("BD").Value = 1 Then
                            ' Only periodo and diapago are written, the two columns (3 and 4)
                            ' whose typing validar_Keypress restricts; CellEndEdit flags EDITADO
                            ' for an edit to any column.
                            cnx.manipuladorDatos("update gastodetalle set periodo= " & TextoSql(row.Cells("periodo").Value) & "  ," & "diapago=" & TextoSql(row.Cells("diapago").Value) & " " & " where " & "id_gastodetalle = " & TextoSql(row.Cells("id_gastodetalle").Value) & " " & ";", False)
                        End If
                    Next
                    ' On a MySqlException inside the loop, Limpiar is skipped and the grid keeps
                    ' every row; rows already inserted are marked BD 1.
                    Limpiar()
                End If
            Else
                funciones.Mensaje("Favor de agregar al menos 1 recordatorio", 1)
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Guardar")
        End Try
    End Sub

    Private Function TextoSql(ByVal valor As Object) As String
        ' Every value placed in SQL text goes through here. It is turned into a string, escaped by
        ' MySqlHelper.EscapeString and wrapped in single quotes, so numbers arrive quoted as well:
        ' 5 becomes '5', and Nothing or DBNull becomes ''.
        Return "'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(valor)) & "'"
    End Function

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Limpiar()
    End Sub

    Private Sub txtGasto_TextChanged(sender As Object, e As EventArgs) Handles txtGasto.TextChanged
    End Sub

    Private Sub txtGasto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGasto.KeyDown
    End Sub

    Private Sub DataGridBusquedaGasto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaGasto.KeyPress
        Try
            ' Typing in the results grid is forwarded to txtGasto so the search text keeps
            ' growing; letters, digits and the character whose code equals Keys.Insert are
            ' appended.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Or e.KeyChar = Convert.ToChar(Keys.Insert) Then
                txtGasto.Text = txtGasto.Text & CType(e.KeyChar, String)
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                ' Backspace trims one character and does nothing on empty text, so Mid never gets
                ' a negative length.
                If txtGasto.Text.Length > 0 Then
                    txtGasto.Text = Mid(txtGasto.Text, 1, Len(txtGasto.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtGasto.Text = txtGasto.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaFolio_KeyPress")
        End Try
    End Sub

    Private Sub txtDiaPago_Leave(sender As Object, e As EventArgs) Handles txtDiaPago.Leave
        Try
            If txtDiaPago.Text.Length > 0 Then
                ' The comparison converts the text to a number, so '32' shows the message and
                ' sends focus back. Text that cannot be converted raises an exception, which is
                ' logged, and only values above 31 are rejected.
                If txtDiaPago.Text > 31 Then
                    funciones.Mensaje("Favor de proporcionar un dia valido.", 1)
                    txtDiaPago.Focus()
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtDiaPago_Leave")
        End Try
    End Sub

    Private Sub txtDiaPago_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDiaPago.KeyPress
        funciones.TAB(e)
        funciones.SinPunto(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtGasto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGasto.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub ComboSucursal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboSucursal.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub ComboPeriodo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboPeriodo.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Resets the form's controls through RecorrerControles, returns the branch and period combos
    ''' to their first items and empties the grid; ComboInicia keeps its selection.
    ''' </summary>
    Private Sub Limpiar()
        Try
            funciones.RecorrerControles(Me, False)
            If ComboSucursal.Items.Count > 0 Then ComboSucursal.SelectedIndex = 0
            ComboPeriodo.SelectedIndex = 0
            limpiargrid()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        End Try
    End Sub

    Private Sub limpiargrid()
        Try
            ' Rebinding to GastoTable first means the cast below yields that same table, so
            ' Rows.Clear empties the shared table and every unsaved row with it.
            DataGridServicios.DataSource = GastoTable
            Dim Table As DataTable = DataGridServicios.DataSource
            Table.Rows.Clear()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiargrid")
        End Try
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        AgregarAGrid()
    End Sub

    Private Sub AgregarAGrid()
        Try
            If txtGasto.Text.Length = 0 Then
                funciones.Mensaje("Favor de escribir el GASTO", 1)
                txtGasto.Focus()
                Exit Sub
            End If
            If txtDiaPago.Text.Length = 0 Then
                funciones.Mensaje("Favor de escribir el DIA de PAGO", 1)
                txtDiaPago.Focus()
                Exit Sub
            End If
            ' The values follow the column order of CrearDataTableCompra: an empty ID_GASTO, the
            ' typed name, the branch name, the period text, the day, the month number from
            ' SelectedIndex + 1 (the first item gives 1), the month text and the branch id, then
            ' BD, ELIMINADO, EDITADO and ID_GASTODETALLE all at 0.
            GastoTable.Rows.Add("", txtGasto.Text, ComboSucursal.Text, ComboPeriodo.Text, txtDiaPago.Text, ComboInicia.SelectedIndex + 1, ComboInicia.Text, ComboSucursal.SelectedValue, 0, 0, 0, 0)
            DataGridServicios.DataSource = GastoTable
            txtDiaPago.Text = ""
            txtGasto.Clear()
            txtGasto.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarAGrid")
        End Try
    End Sub

    Private Sub CrearDataTableCompra()
        Try
            ' Columns are added only once; checking for ID_GASTO keeps a second call from raising
            ' a duplicate-column error. Every column is String, so checks elsewhere such as BD = 0
            ' rely on Visual Basic converting '0' and '1' for the comparison.
            If GastoTable.Columns.Contains("ID_GASTO") = True Then
            Else
                With GastoTable
                    .Columns.Add("ID_GASTO", Type.GetType("System.String"))
                    .Columns.Add("GASTO", Type.GetType("System.String"))
                    .Columns.Add("SUCURSAL", Type.GetType("System.String"))
                    .Columns.Add("PERIODO", Type.GetType("System.String"))
                    .Columns.Add("DIAPAGO", Type.GetType("System.String"))
                    .Columns.Add("INICIA", Type.GetType("System.String"))
                    .Columns.Add("MES", Type.GetType("System.String"))
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                    ' BD sits at index 8, with ELIMINADO and EDITADO at 9 and 10; Eliminar and
                    ' CellEndEdit address these positions by number.
                    .Columns.Add("BD", Type.GetType("System.String"))
                    .Columns.Add("ELIMINADO", Type.GetType("System.String"))
                    .Columns.Add("EDITADO", Type.GetType("System.String"))
                    .Columns.Add("ID_GASTODETALLE", Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearDataTableCompra()")
        End Try
    End Sub

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        Guardar()
    End Sub

    ''' <summary>
    ''' Reloads the grid with the active detail rows of the expense in txtID, joined to the expense
    ''' name and the branch name.
    ''' </summary>
    Public Sub MostrarGastos()
        Try
            Dim idGastoDetalle As Integer = 0
            Dim idGasto As Integer = 0
            Dim idSucursal As Integer = 0
            Dim periodoGasto As Integer = 0
            Dim diaPagoGasto As Integer = 0
            Dim gasto As String = Nothing
            Dim nombreSucursal As String = Nothing
            Dim mesInicia As Integer = 0
            Dim nombreMes As String = ""
            limpiargrid()

            Dim reader As MySql.Data.MySqlClient.MySqlDataReader = cnx.consulta(" select id_gastodetalle,gd.id_gasto,gd.id_sucursal,periodo,diapago,gasto,nombre,month(inicia) from gastodetalle gd " & " inner join gasto g on (gd.id_gasto = g.id_gasto) " & " inner join sucursal s on (s.id_sucursal = gd.id_sucursal)" & " where gd.id_gasto = " & TextoSql(txtID.Text) & " and gd.status=1 ;")
            Do While reader.Read
                ' The fields are declared outside the loop, so a NULL column keeps the previous
                ' row's value instead of resetting.
                If reader.GetValue(0) IsNot DBNull.Value Then idGastoDetalle = reader.GetValue(0)
                If reader.GetValue(1) IsNot DBNull.Value Then idGasto = reader.GetValue(1)
                If reader.GetValue(2) IsNot DBNull.Value Then idSucursal = reader.GetValue(2)
                If reader.GetValue(3) IsNot DBNull.Value Then periodoGasto = reader.GetValue(3)
                If reader.GetValue(4) IsNot DBNull.Value Then diaPagoGasto = reader.GetValue(4)
                If reader.GetValue(5) IsNot DBNull.Value Then gasto = reader.GetValue(5)
                If reader.GetValue(6) IsNot DBNull.Value Then nombreSucursal = reader.GetValue(6)
                If reader.GetValue(7) IsNot DBNull.Value Then mesInicia = reader.GetValue(7)

                ' month(inicia) is mapped to its Spanish name. Any value outside 1 to 12,
                ' including the initial 0 when the first row's month is NULL, gives an empty name.
                Select Case mesInicia
                    Case 1
                        nombreMes = "Enero"
                    Case 2
                        nombreMes = "Febrero"
                    Case 3
                        nombreMes = "Marzo"
                    Case 4
                        nombreMes = "Abril"
                    Case 5
                        nombreMes = "Mayo"
                    Case 6
                        nombreMes = "Junio"
                    Case 7
                        nombreMes = "Julio"
                    Case 8
                        nombreMes = "Agosto"
                    Case 9
                        nombreMes = "Septiembre"
                    Case 10
                        nombreMes = "Octubre"
                    Case 11
                        nombreMes = "Noviembre"
                    Case 12
                        nombreMes = "Diciembre"
                    Case Else
                        nombreMes = ""
                End Select

                ' Rows loaded from the database get BD 1 and their id_gastodetalle, so Guardar
                ' updates them instead of inserting them.
                GastoTable.Rows.Add(idGasto, gasto, nombreSucursal, periodoGasto, diaPagoGasto, mesInicia, nombreMes, idSucursal, 1, 0, 0, idGastoDetalle)
            Loop
            reader.Close()
            cnx.Desconectar()
            DataGridServicios.DataSource = GastoTable

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarGastos")
        End Try
    End Sub

    Private Sub DataGridServicios_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridServicios.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                Eliminar()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridServicios_KeyDown")
        End Try
    End Sub

    Private Sub Eliminar()
        Try
            ' Column 8 is BD. A stored row is only marked, with ELIMINADO set to 1 and the row
            ' painted red, so that Guardar can soft delete it later; a row never saved is removed
            ' from the grid outright. With no current row, the resulting exception is caught and
            ' logged.
            If DataGridServicios.Item(8, DataGridServicios.CurrentRow.Index).Value = 1 Then
                If funciones.MensajeRespuesta("¿Desea MARCAR este GASTO para eliminar ?") = MsgBoxResult.Ok Then
                    DataGridServicios.Item(9, DataGridServicios.CurrentRow.Index).Value = 1
                    DataGridServicios.CurrentRow.DefaultCellStyle.BackColor = Color.Red
                End If
            ElseIf DataGridServicios.Item(8, DataGridServicios.CurrentRow.Index).Value = 0 Then
                If funciones.MensajeRespuesta("¿Desea eliminar el GASTO?") = MsgBoxResult.Ok Then
                    DataGridServicios.Rows.RemoveAt(DataGridServicios.CurrentRow.Index)
                End If
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Eliminar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Eliminar")
        End Try
    End Sub

    Private Sub DataGridServicios_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridServicios.CellEndEdit
        Try
            ' Any finished cell edit sets column 10, EDITADO, on the current row; Guardar acts on
            ' it only for rows with BD 1.
            DataGridServicios.Item(10, DataGridServicios.CurrentRow.Index).Value = 1
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridServicios_CellEndEdit")
        End Try
    End Sub

    Private Sub validar_Keypress(sender As Object, e As KeyPressEventArgs)
        Try
            Dim columna As Integer = DataGridServicios.CurrentCell.ColumnIndex
            ' Only PERIODO (3) and DIAPAGO (4) are filtered. Digits, backspace and a single
            ' decimal point pass, so typing '.' into '1.5' is blocked.
            If columna = 3 Or columna = 4 Then
                Dim car As Char = e.KeyChar
                Dim txt As TextBox = CType(sender, TextBox)
                If (Char.IsNumber(car) Or car = ControlChars.Back) Or
                (car = "." And Not txt.Text.Contains(".")) Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "validar_Keypress")
        End Try
    End Sub


    Private Sub DataGridServicios_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridServicios.EditingControlShowing
        Try
            Dim columna As Integer = DataGridServicios.CurrentCell.ColumnIndex
            If columna = 3 Or columna = 4 Then
                Dim txt As TextBox = CType(e.Control, TextBox)
                ' The grid reuses its editing TextBox across cells, so the handler is removed
                ' before it is added to keep subscriptions from stacking. It stays attached when
                ' other columns are edited, which is why validar_Keypress checks the column again.
                RemoveHandler txt.KeyPress, AddressOf validar_Keypress
                AddHandler txt.KeyPress, AddressOf validar_Keypress
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridServicios_EditingControlShowing")
        End Try
    End Sub

    Private Sub ComboInicia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboInicia.KeyPress
        funciones.TAB(e)
    End Sub

#End Region

    Private Sub FormAltaGastoRecordatorio_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Load has already run Iniciar, so by now the table columns and combo items exist; Limpiar
        ' then starts the form with an empty grid after the profile permissions are applied.
        perfil.PermisosVentana(Me)
        Limpiar()
    End Sub
End Class
