' Edits and prints monthly sales budgets for each branch. Searching loads one month's column for
' every active selling branch, plus a TOTAL row, into the grid and locks the date until the grid
' is cleared. Cell edits are filtered to numeric input and keep the TOTAL row recalculated. Saving
' writes each branch's figure into that month's column of the budgets table, inserting or updating
' per branch, and then clears the form. Printing reads all twelve months of the selected year into
' a report shown modally. In both the search and the save, the month column name is built inside
' MySQL and run as a prepared statement, because a column name cannot be bound as a value.
Imports MySql.Data
Imports System.Math

Public Class FormPresupuestos

    ''' <summary>
    ''' Shared by every method for queries, commands and error logging; all failures in this form
    ''' are reported through its Log call rather than rethrown.
    ''' </summary>
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private dtPresupuestos As New DataTable
    ''' <summary>
    ''' Holds the text box the grid is currently editing with; it is reassigned in
    ''' EditingControlShowing so that the KeyDown and KeyPress handlers below attach to whichever
    ''' editor is active.
    ''' </summary>
    Private WithEvents celltextbox As DataGridViewTextBoxEditingControl

    ''' <summary>
    ''' Returns the form to its searchable state: unbinding the grid drops all rows, and re-enabling
    ''' the date and search button lets a different month be loaded. Guardar and the New button both
    ''' end here.
    ''' </summary>
    Private Sub Limpiar()
        dtpFecha.Enabled = True
        btnBuscar.Enabled = True
        grdPresupuestos.DataSource = Nothing
        grdPresupuestos.Refresh()
    End Sub

    ''' <summary>
    ''' Loads the selected month into the grid. The grid reads columns by position: 0 Orden, 1
    ''' id_sucursal, 2 SUCURSAL, 3 the month amount. Other methods depend on the TOTAL row being the
    ''' second to last grid row.
    ''' </summary>
    Private Sub Buscar()
        Try
            If dtpFecha.Value.ToString <> "" Then
                Dim año As Integer = dtpFecha.Value.Year
                Dim numeromes As Int16 = dtpFecha.Value.Month
                ' Everything runs as one batch. MySQL maps the month number to its Spanish name
                ' and splices that name in as both the column read and its alias. For example,
                ' month 3 yields IFNULL(p.MARZO,0)MARZO. The union adds a TOTAL row with Orden 1,
                ' so the ORDER BY places it after every branch. Its doubled quotes become 'TOTAL'
                ' in the generated statement.
                grdPresupuestos.DataSource = cnx.DataTable("SET @numeromes = " & numeromes & ";" & vbNewLine & vbNewLine & _
                                                           "SELECT (CASE @numeromes" & vbNewLine & _
                                                           "WHEN 1 THEN 'ENERO'" & vbNewLine & _
                                                           "WHEN 2 THEN 'FEBRERO'" & vbNewLine & _
                                                           "WHEN 3 THEN 'MARZO'" & vbNewLine & _
                                                           "WHEN 4 THEN 'ABRIL'" & vbNewLine & _
                                                           "WHEN 5 THEN 'MAYO'" & vbNewLine & _
                                                           "WHEN 6 THEN 'JUNIO'" & vbNewLine & _
                                                           "WHEN 7 THEN 'JULIO'" & vbNewLine & _
                                                           "WHEN 8 THEN 'AGOSTO'" & vbNewLine & _
                                                           "WHEN 9 THEN 'SEPTIEMBRE'" & vbNewLine & _
                                                           "WHEN 10 THEN 'OCTUBRE'" & vbNewLine & _
                                                           "WHEN 11 THEN 'NOVIEMBRE'" & vbNewLine & _
                                                           "WHEN 12 THEN 'DICIEMBRE'" & vbNewLine & _
                                                           "END) INTO @mes;" & vbNewLine & vbNewLine & _
                                                           "SET @consulta = (SELECT CONCAT('SELECT 0 Orden, s.id_sucursal, s.nombre SUCURSAL, IFNULL(p.', @mes,',0)',@mes,'" & vbNewLine & _
                                                           vbTab & vbTab & vbTab & vbTab & "FROM sucursal s" & vbNewLine & _
                                                           vbTab & vbTab & vbTab & vbTab & "LEFT JOIN presupuestos p ON p.id_sucursal = s.id_sucursal AND p.status = 1 AND p.año = " & año & vbNewLine & _
                                                           vbTab & vbTab & vbTab & vbTab & "WHERE s.STATUS = 1  AND s.venta = 1" & vbNewLine & _
                                                           vbTab & vbTab & vbTab & vbTab & "UNION ALL " & vbNewLine & _
                                                           vbTab & vbTab & vbTab & vbTab & "SELECT 1 Orden, 0 id_sucursal, ''TOTAL'' SUCURSAL, 0.00 ',@mes,'" & vbNewLine & _
                                                           vbTab & vbTab & vbTab & vbTab & "ORDER BY Orden, id_sucursal;'));" & vbNewLine & vbNewLine & _
                                                           "PREPARE statement FROM @consulta;" & vbNewLine & _
                                                           "EXECUTE statement;" & vbNewLine & _
                                                           "DEALLOCATE PREPARE statement;")
                ' Hides the sort key and branch id, then fixes the name and amount columns.
                ' Sorting is disabled because a sort would move the TOTAL row out of the position
                ' that the index arithmetic below and in CalcularTotal expects.
                If grdPresupuestos.Columns.Count > 0 Then
                    grdPresupuestos.Columns(0).Visible = False
                    grdPresupuestos.Columns(1).Visible = False
                    grdPresupuestos.Columns(2).ReadOnly = True
                    grdPresupuestos.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
                    grdPresupuestos.Columns(2).Width = 200
                    grdPresupuestos.Columns(3).DefaultCellStyle.Format = "###,##0.00"
                    grdPresupuestos.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    grdPresupuestos.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
                    grdPresupuestos.Columns(3).Width = 180
                End If
                If grdPresupuestos.Rows.Count > 0 Then
                    ' Count minus 2 is the TOTAL row and Count minus 1 is the blank entry row.
                    ' Both are painted green and made read-only so the user cannot type a total or
                    ' start a new row.
                    grdPresupuestos.Rows(grdPresupuestos.Rows.Count - 2).Cells(2).Style.BackColor = Color.Green
                    grdPresupuestos.Rows(grdPresupuestos.Rows.Count - 2).Cells(3).Style.BackColor = Color.Green
                    grdPresupuestos.Rows(grdPresupuestos.Rows.Count - 2).Cells(3).ReadOnly = True
                    grdPresupuestos.Rows(grdPresupuestos.Rows.Count - 1).Cells(2).Style.BackColor = Color.Green
                    grdPresupuestos.Rows(grdPresupuestos.Rows.Count - 1).Cells(3).Style.BackColor = Color.Green
                    grdPresupuestos.Rows(grdPresupuestos.Rows.Count - 1).Cells(3).ReadOnly = True
                    grdPresupuestos.Rows(grdPresupuestos.Rows.Count - 2).DefaultCellStyle.Font = New Font(grdPresupuestos.Font, FontStyle.Bold)
                    ' Locking the date keeps the month being edited equal to the month that
                    ' Guardar will write, since Guardar reads dtpFecha again rather than reading
                    ' the loaded column.
                    dtpFecha.Enabled = False
                    btnBuscar.Enabled = False
                    ' Fills the TOTAL row right away, because the query always returns it as 0.00.
                    CalcularTotal()
                End If
                grdPresupuestos.Refresh()
            End If
        Catch es As MySql.Data.MySqlClient.MySqlException
            cnx.Log(es.Message, Me.Name, "Buscar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Buscar")
        End Try
    End Sub

    ''' <summary>
    ''' Sums the amount column of every branch row into the TOTAL row. The loop bound Count minus 3
    ''' skips the TOTAL row and the blank entry row.
    ''' </summary>
    Private Sub CalcularTotal()
        Try
            Dim total As Decimal = 0.0
            If grdPresupuestos.Rows.Count > 0 Then
                For i = 0 To grdPresupuestos.Rows.Count - 3 Step 1
                    ' Empty or non-numeric cells are overwritten with 0 so the addition cannot
                    ' fail. For example, branches with 100, 250.50 and an empty cell give 0 for
                    ' the empty cell and a total of 350.50. Writing that 0 raises
                    ' CellValueChanged, which calls this method again before this pass finishes.
                    If grdPresupuestos.Rows(i).Cells(3).Value Is DBNull.Value Or IsNumeric(grdPresupuestos.Rows(i).Cells(3).Value) = False Then
                        grdPresupuestos.Rows(i).Cells(3).Value = 0
                    End If
                    total += grdPresupuestos.Rows(i).Cells(3).Value
                Next
                ' This assignment also raises CellValueChanged. That handler skips the TOTAL row's
                ' index, which stops a recalculation loop.
                grdPresupuestos.Rows(grdPresupuestos.Rows.Count - 2).Cells(3).Value = total
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalcularTotal")
        End Try
    End Sub

    ''' <summary>
    ''' Saves column 3 of every grid row into the month's column for the selected year, then
    ''' confirms and clears the form. Any exception is logged and the form is left as it was, so
    ''' some branches may already be written while others are not.
    ''' </summary>
    Private Sub Guardar()
        Try
            Dim año As Integer = dtpFecha.Value.Year
            Dim numeromes As Integer = dtpFecha.Value.Month
            Dim id_sucursal As Integer = 0
            Dim importe As Decimal = 0.0
            ' Existence is checked by year first. If any row for the year exists, each branch is
            ' checked again below and is updated, or gets a new row when it has none; otherwise
            ' every branch gets a new row.
            Dim existepresupuesto As String = cnx.DevolverCAMPO(Me.Name, "SELECT id_presupuesto FROM presupuestos WHERE año = " & año & ";")
            ' An empty result means no row exists for this year, so no per-branch lookup is needed
            ' and every branch is inserted.
            If existepresupuesto = "" Then
                ' The bound Count minus 2 includes the TOTAL row, which the id check below skips.
                For i = 0 To grdPresupuestos.Rows.Count - 2 Step 1
                    If grdPresupuestos.Rows(i).Cells(3).Value Is DBNull.Value Or IsNumeric(grdPresupuestos.Rows(i).Cells(3).Value) = False Then
                        grdPresupuestos.Rows(i).Cells(3).Value = 0
                    End If
                    id_sucursal = grdPresupuestos.Rows(i).Cells(1).Value
                    ' The amount cell was normalized to 0 on the line above, so this conversion to
                    ' Decimal does not meet DBNull or text.
                    importe = grdPresupuestos.Rows(i).Cells(3).Value
                    ' The loop stops before the blank new row; the TOTAL row has no branch id and
                    ' converts to 0, so it is never written.
                    If id_sucursal <> 0 Then
                        ' The amount is written with the invariant culture so the decimal
                        ' separator is always a period in the SQL. The same month CASE as in
                        ' Buscar chooses the target column. For example, month 5 and amount 1500.5
                        ' insert a row with MAYO = 1500.5 for that branch and year, stamped with
                        ' the current date and IDUsuario.
                        cnx.manipuladorDatos("SET @numeromes = " & numeromes & ";" & vbNewLine & _
                                             "SET @id_sucursal = " & id_sucursal & ";" & vbNewLine & _
                                             "SET @anio = " & año & ";" & vbNewLine & _
                                             "SET @importe = " & importe.ToString(System.Globalization.CultureInfo.InvariantCulture) & ";" & vbNewLine & vbNewLine & _
                                             "SELECT (CASE @numeromes" & vbNewLine & _
                                             vbTab & vbTab & vbTab & vbTab & "WHEN 1 THEN 'ENERO'" & vbNewLine & _
                                             "                WHEN 2 THEN 'FEBRERO'" & vbNewLine & _
                                             "                WHEN 3 THEN 'MARZO'" & vbNewLine & _
                                             "                WHEN 4 THEN 'ABRIL'" & vbNewLine & _
                                             "                WHEN 5 THEN 'MAYO'" & vbNewLine & _
                                             "                WHEN 6 THEN 'JUNIO'" & vbNewLine & _
                                             "                WHEN 7 THEN 'JULIO'" & vbNewLine & _
                                             "                WHEN 8 THEN 'AGOSTO'" & vbNewLine & _
                                             "                WHEN 9 THEN 'SEPTIEMBRE'" & vbNewLine & _
                                             "                WHEN 10 THEN 'OCTUBRE'" & vbNewLine & _
                                             "                WHEN 11 THEN 'NOVIEMBRE'" & vbNewLine & _
                                             "                WHEN 12 THEN 'DICIEMBRE'" & vbNewLine & _
                                             vbTab & vbTab & "END) INTO @mes;" & vbNewLine & vbNewLine & _
                                             "SET @consulta = (SELECT CONCAT('INSERT INTO presupuestos SET id_sucursal = ',@id_sucursal,', año = ' ,@anio,', ',@mes,' = ',@importe,', fechaalta = CURDATE(), status = 1, id_usuarioalta = " & IDUsuario & ";'));" & vbNewLine & vbNewLine & _
                                             "PREPARE statement FROM @consulta;" & vbNewLine & _
                                             "EXECUTE statement;" & vbNewLine & _
                                             "DEALLOCATE PREPARE statement;", True)
                    End If
                Next
            Else
                ' The year already has rows, but a given branch may not, so each branch is looked
                ' up on its own.
                For i = 0 To grdPresupuestos.Rows.Count - 2 Step 1
                    If grdPresupuestos.Rows(i).Cells(3).Value Is DBNull.Value Or IsNumeric(grdPresupuestos.Rows(i).Cells(3).Value) = False Then
                        grdPresupuestos.Rows(i).Cells(3).Value = 0
                    End If
                    id_sucursal = grdPresupuestos.Rows(i).Cells(1).Value
                    importe = grdPresupuestos.Rows(i).Cells(3).Value
                    If id_sucursal <> 0 Then
                        ' A parameterized lookup by year and branch. An empty result selects the
                        ' INSERT text below, and any found id selects the UPDATE text, which
                        ' changes only the current month's column and the modification stamp.
                        existepresupuesto = cnx.DevolverCampoParametros("SELECT id_presupuesto FROM presupuestos WHERE año = ?p0 AND id_sucursal = ?p1;", año, id_sucursal)
                        cnx.manipuladorDatos("SET @numeromes = " & numeromes & ";" & vbNewLine & _
                                             "SET @id_sucursal = " & id_sucursal & ";" & vbNewLine & _
                                             "SET @anio = " & año & ";" & vbNewLine & _
                                             "SET @importe = " & importe.ToString(System.Globalization.CultureInfo.InvariantCulture) & ";" & vbNewLine & vbNewLine & _
                                             "SELECT (CASE @numeromes" & vbNewLine & _
                                             vbTab & vbTab & vbTab & vbTab & "WHEN 1 THEN 'ENERO'" & vbNewLine & _
                                             "                WHEN 2 THEN 'FEBRERO'" & vbNewLine & _
                                             "                WHEN 3 THEN 'MARZO'" & vbNewLine & _
                                             "                WHEN 4 THEN 'ABRIL'" & vbNewLine & _
                                             "                WHEN 5 THEN 'MAYO'" & vbNewLine & _
                                             "                WHEN 6 THEN 'JUNIO'" & vbNewLine & _
                                             "                WHEN 7 THEN 'JULIO'" & vbNewLine & _
                                             "                WHEN 8 THEN 'AGOSTO'" & vbNewLine & _
                                             "                WHEN 9 THEN 'SEPTIEMBRE'" & vbNewLine & _
                                             "                WHEN 10 THEN 'OCTUBRE'" & vbNewLine & _
                                             "                WHEN 11 THEN 'NOVIEMBRE'" & vbNewLine & _
                                             "                WHEN 12 THEN 'DICIEMBRE'" & vbNewLine & _
                                             vbTab & vbTab & "END) INTO @mes;" & vbNewLine & vbNewLine & _
                                             If(existepresupuesto = "", "SET @consulta = (SELECT CONCAT('INSERT INTO presupuestos SET id_sucursal = ',@id_sucursal,', año = ' ,@anio,', ',@mes,' = ',@importe,', fechaalta = CURDATE(), status = 1, id_usuarioalta = " & IDUsuario & ";'));", _
                                                "SET @consulta = (SELECT CONCAT('UPDATE presupuestos SET ',@mes,' = ',@importe,', fechamodificacion = CURDATE(), id_usuariomodificacion = " & IDUsuario & " WHERE id_sucursal = ',@id_sucursal,' AND año = ' ,@anio,';'));") & vbNewLine & vbNewLine & _
                                             "PREPARE statement FROM @consulta;" & vbNewLine & _
                                             "EXECUTE statement;" & vbNewLine & _
                                             "DEALLOCATE PREPARE statement;", True)
                    End If
                Next
            End If
            ' Runs only if no statement above threw. Limpiar then empties the grid, so the user
            ' must search again to see the saved values.
            ShowMessage.ShowMsg("Se guardó exitosamente el presupuesto.", ShowMsgImage.Info)
            Limpiar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Guardar")
        End Try
    End Sub

    ''' <summary>
    ''' Builds and shows a yearly report, with one row per active selling branch, each month read
    ''' with IFNULL so branches without a budget show zeros, and a TOTAL column that adds the twelve
    ''' months.
    ''' </summary>
    Private Sub Imprimir()
        Try
            If dtpFecha.Value.ToString <> "" Then
                Dim año As Integer = dtpFecha.Value.Year
                ' Nothing is queried unless the user answers Yes.
                If ShowMessage.ShowMsg("Reporte de Presupuesto del año " & año & vbNewLine & "¿Desea continuar?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button3) = DialogResult.Yes Then
                    Dim dtReporte As New DataTable
                    dtReporte = cnx.DataTable("SELECT s.nombre SUCURSAL, IFNULL(p.ENERO,0) ENERO, IFNULL(p.FEBRERO,0) FEBRERO," & vbNewLine & _
                                              "IFNULL(p.MARZO,0) MARZO, IFNULL(p.ABRIL,0) ABRIL, IFNULL(p.MAYO,0) MAYO," & vbNewLine & _
                                              "IFNULL(p.JUNIO,0) JUNIO, IFNULL(p.JULIO,0) JULIO, IFNULL(p.AGOSTO,0) AGOSTO," & vbNewLine & _
                                              "IFNULL(p.SEPTIEMBRE,0) SEPTIEMBRE, IFNULL(p.OCTUBRE,0) OCTUBRE, IFNULL(p.NOVIEMBRE,0) NOVIEMBRE," & vbNewLine & _
                                              "IFNULL(p.DICIEMBRE,0) DICIEMBRE," & vbNewLine & _
                                              "IFNULL(p.ENERO,0)+IFNULL(p.FEBRERO,0)+IFNULL(p.MARZO,0)+IFNULL(p.ABRIL,0)+IFNULL(p.MAYO,0)+IFNULL(p.JUNIO,0)+IFNULL(p.JULIO,0)+IFNULL(p.AGOSTO,0)+IFNULL(p.SEPTIEMBRE,0)+IFNULL(p.OCTUBRE,0)+IFNULL(p.NOVIEMBRE,0)+IFNULL(p.DICIEMBRE,0) TOTAL" & vbNewLine & _
                                              "FROM sucursal s" & vbNewLine & _
                                              "LEFT JOIN presupuestos p ON p.id_sucursal = s.id_sucursal AND p.status = 1 and p.año = " & año & vbNewLine & _
                                              "WHERE s.status = 1 AND s.venta = 1" & vbNewLine & _
                                              "ORDER BY s.id_sucursal;")
                    ' The table name is set before it becomes the report's data source.
                    dtReporte.TableName = "Presupuesto"
                    ' Zero rows means no active selling branch exists; a branch with no budget
                    ' still appears through the LEFT JOIN, with zeros.
                    If dtReporte.Rows.Count > 0 Then
                        Dim presupuesto As New CrystalReportPresupuesto
                        presupuesto.Refresh()
                        ' The title and user text objects are looked up by name in the report
                        ' definition, so renaming them in the report breaks these casts.
                        CType(presupuesto.ReportDefinition.ReportObjects("txtTitulo"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "PRESUPUESTO DEL AÑO: " & año
                        CType(presupuesto.ReportDefinition.ReportObjects("txtUsuario"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Usuario
                        presupuesto.SetDataSource(dtReporte)
                        FormReporte.CrystalReportViewer1.ReportSource = presupuesto
                        ' ShowDialog blocks until the viewer closes. Only then is the source
                        ' detached and the report closed and disposed, so the viewer never holds a
                        ' disposed document.
                        FormReporte.ShowDialog()
                        FormReporte.CrystalReportViewer1.ReportSource = Nothing
                        presupuesto.Close()
                        presupuesto.Dispose()
                        ShowMessage.ShowMsg("Presupuesto Impreso Correctamente", ShowMsgImage.Info)
                    Else
                        ShowMessage.ShowMsg("No existe información para el año seleccionado.", ShowMsgImage.Alert)
                    End If
                End If
            Else
                ShowMessage.ShowMsg("Es necesario seleccionar una fecha válida.", ShowMsgImage.Alert)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Imprimir")
            ' Logs the full exception text as well as the message, which keeps the stack trace of
            ' report engine failures.
            cnx.Log(ex.ToString, Me.Name, "Imprimir")
        End Try
    End Sub

    ''' <summary>
    ''' Runs each time the form appears. It clears any earlier grid and defaults the date to today,
    ''' so a search loads the current month.
    ''' </summary>
    Private Sub FormPresupuestos_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Limpiar()
        dtpFecha.Value = Date.Now
        grdPresupuestos.RowsDefaultCellStyle.BackColor = Color.LightBlue
        grdPresupuestos.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As System.EventArgs) Handles btnBuscar.Click
        Buscar()
    End Sub

    ''' <summary>
    ''' Ctrl+V is swallowed because pasted text would bypass the per-character filter in KeyPress.
    ''' </summary>
    Private Sub celltextbox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles celltextbox.KeyDown
        If (e.Control = True) Then
            If (e.KeyCode = Keys.V) Then ' If Ctrl + V pressed.
                e.Handled = True
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Filters typing in the amount column only. Digits and control keys such as Backspace pass,
    ''' one period is allowed, and everything else is dropped. The column is read outside the Try,
    ''' so a missing current cell is not caught here.
    ''' </summary>
    Private Sub celltextbox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles celltextbox.KeyPress
        'Filtro para las celdas numericas
        Dim columnSender As Integer = grdPresupuestos.CurrentCell.ColumnIndex ' get the senders column index

        Dim ctbox As TextBox = TryCast(sender, TextBox)
        Try
            If columnSender = 3 Then
                If ctbox Is Nothing Then
                    e.Handled = True
                    Exit Sub
                End If

                Dim SeparadorDecimal As String
                Dim vDecimal As Boolean
                Dim vPermitido As Boolean

                SeparadorDecimal = Nothing

                vDecimal = False
                vPermitido = False

                Select Case e.KeyChar
                    Case "."
                        SeparadorDecimal = "."

                        ' A period typed into an empty cell is replaced by sending 0 followed by a
                        ' period, so the value never starts with a bare separator. The original
                        ' keystroke is discarded.
                        If ctbox.TextLength = 0 Then
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" & SeparadorDecimal & "}")
                            e.Handled = True
                            Exit Sub
                        End If

                        vDecimal = True
                        vPermitido = True

                    Case Else
                        If Char.IsDigit(e.KeyChar) = True OrElse Char.IsControl(e.KeyChar) = True Then
                            vPermitido = True
                        Else
                            e.Handled = True
                            Exit Sub
                        End If

                End Select

                If vPermitido = True AndAlso Char.IsControl(e.KeyChar) = False Then
                    ' When the whole text is selected, a typed digit or period first clears it, so
                    ' it replaces the value instead of being rejected by the checks below.
                    If ctbox.SelectionLength = ctbox.TextLength Then
                        ctbox.Text = String.Empty
                    End If
                End If

                If vDecimal = True Then
                    ' Reached when the period cleared a fully selected cell. For example, with
                    ' 12.5 fully selected, typing a period clears the text and this branch sends 0
                    ' and a period.
                    If ctbox.Text.Length <= 0 And SeparadorDecimal = "." Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" & SeparadorDecimal & "}")
                        e.Handled = True
                        Exit Sub
                    Else
                        ' A second period is refused. For example, typing a period in 12 gives
                        ' 12., but typing one in 12.5 does nothing.
                        If ctbox.Text.IndexOf(SeparadorDecimal) >= 0 Then
                            e.Handled = True
                            Exit Sub
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub

    Private Sub grdPresupuestos_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grdPresupuestos.EditingControlShowing
        Try
            ' TryCast leaves the field as Nothing for non-text editors, which detaches the key
            ' handlers. Each edit session gets a bold beige style so the cell being typed in
            ' stands out.
            celltextbox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            With e.CellStyle
                .Font = New Font(.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "grdPresupuestos_EditingControlShowing")
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates on every committed edit except in the TOTAL row, whose own update from
    ''' CalcularTotal would otherwise call it again without end.
    ''' </summary>
    Private Sub grdPresupuestos_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPresupuestos.CellValueChanged
        If grdPresupuestos.Rows.Count > 0 Then
            If e.RowIndex <> grdPresupuestos.Rows.Count - 2 Then
                CalcularTotal()
            End If
        End If
    End Sub

    Private Sub TSNuevo_Click(sender As Object, e As System.EventArgs) Handles TSNuevo.Click
        ' Clearing discards unsaved edits, so it asks first.
        If ShowMessage.ShowMsg("¿DESEA LIMPIAR EL PRESUPUESTO?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then Limpiar()
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As System.EventArgs) Handles TSGuardar.Click
        ' Commits a cell still being edited, so its value and the recalculated total are in the
        ' grid before Guardar reads it.
        grdPresupuestos.EndEdit()
        ' An unbound grid has no rows, so saving is offered only after a search has loaded data.
        If grdPresupuestos.Rows.Count > 0 Then
            If ShowMessage.ShowMsg("¿DESEA GUARDAR EL PRESUPUESTO?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then Guardar()
        End If
    End Sub

    Private Sub TSImprimir_Click(sender As Object, e As System.EventArgs) Handles TSImprimir.Click
        Imprimir()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

End Class
