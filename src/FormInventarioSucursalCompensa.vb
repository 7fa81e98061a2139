' Loads one branch's per-day inventory differences for a date range into gridInventarios, offsets
' shortages against surpluses, prices what remains and saves or prints the result. btnBuscar
' rejects ranges that overlap an active saved compensation, then LlenadoDeGrid and
' llenadoDeFaltantes fill and total the grid. btnCompensar runs adjacent-day offsets inside each
' row, then same-day offsets across configured article groups, each followed by
' llenadoDeFaltantesAutomatico to refresh FALTANTES and COBRO. TSGuardar writes a compensacion
' header plus detail rows, and TSImprimir pivots the grid for a Crystal report. Flags bCompensar,
' bImprimir and bCompensado gate repeat compensation and label the report.
#Region "Importaciones"
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
#End Region

Public Class FormInventarioSucursalCompensa
#Region "Declaraciones"
    ''' <summary>
    ''' Shared helper for every query, insert, combo fill and error log in this form; btnBuscar
    ''' calls Desconectar on it after reading the overlap check.
    ''' </summary>
    Dim cnx As New ClassConexion()
    Dim funciones As New ClassFunciones()
    ''' <summary>
    ''' Supplies ConsultaInventarioNuevo, which builds the grid's rows and columns in LlenadoDeGrid.
    ''' </summary>
    Dim inventario As New ClassInventario()
    ''' <summary>
    ''' Row (x) and column (y) of the first cell in the manual cross compensation; compensacion
    ''' moves them to the second cell when it finishes, and btnBuscar resets both to 0 before
    ''' loading new data.
    ''' </summary>
    Dim x As Integer = 0
    Dim y As Integer = 0
    ''' <summary>
    ''' pvalor is the first cell's value captured by primernumero and svalor the second cell's value
    ''' read in compensacion; their rounded sum decides which of the two cells keeps the remainder.
    ''' </summary>
    Dim pvalor, svalor As Double
    ''' <summary>
    ''' True while the manual routine waits for a first cell; primernumero clears it once it
    ''' captures a nonzero cell, and cambioSigno and btnBuscar set it back.
    ''' </summary>
    Dim ban As Boolean = True
    ''' <summary>
    ''' Flipped by primernumero when the captured first value is negative; compensacion, cambioSigno
    ''' and btnBuscar reset it to True.
    ''' </summary>
    Dim signo As Boolean = True
    ''' <summary>
    ''' One report instance reused for every print; Imprimir overwrites its text objects and data
    ''' source each time, so nothing from an earlier print carries over.
    ''' </summary>
    Dim info As New CrystalReportCompensacionesSucursal 'Formato del reporte de compensaciones
    Dim bCompensar As Boolean = False 'si true, si se puede compensar, si false ya está compensado
    ''' <summary>
    ''' Both btnBuscar and Button1_Click set this to True; TSImprimir reads it to choose between
    ''' printing and showing a message.
    ''' </summary>
    Dim bImprimir As Boolean = True 'Bandera para identificar si ya se puede imprimir un reporte de las compemsaciones
    Dim strTotales As String 'Variable para guardar el inventario y los totales de compensacion para su impresion
    ''' <summary>
    ''' Imprimir prints "COMPENSADO" or "SIN COMPENSAR" from this flag; btnBuscar resets it to False
    ''' and Button1_Click sets it to True after the automatic run.
    ''' </summary>
    Dim bCompensado As Boolean = False ' Bandera para identificar si una compensaciòn esta guarda o aùn no se compensa

#End Region

#Region "Load"

    ''' <summary>
    ''' Loads the logo, clears the grid and caps both date pickers at the day before fechaHora, so
    ''' neither end of the period can be that day or later. Save starts disabled; only a
    ''' compensation routine turns it on.
    ''' </summary>
    Private Sub FormInventarioSucursalCompensa_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Traer Logo
        Dim qry As New DataTable
        qry = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' With several active images the loop leaves the last row's bytes in imglogo; with none,
        ' imglogo keeps whatever value it already had.
        For Each row In qry.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo
        gridInventarios.DataSource = Nothing
        inicioPeriodo.MaxDate = fechaHora.AddDays(-1)
        finPeriodo.MaxDate = fechaHora.AddDays(-1)
        TSGuardar.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs after the form is first displayed, so the combo is filled once the window exists;
    ''' errors are only logged and the form stays open.
    ''' </summary>
    Private Sub FormInventarioSucursalCompensa_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        Try
            ' The union adds a placeholder with id 0 ahead of the branches that have status 1 and
            ' venta 1; selecting it lets btnBuscar reject SelectedValue <= 0.
            cnx.LlenarCombo("select 0 as id_sucursal,'Seleccione una sucursal' as nombre union select id_sucursal,nombre from sucursal where status=1 and venta=1;", cmbSucursales, "nombre", "id_sucursal")
            cmbSucursales.SelectedValue = 0
            ' Only the user whose IDUsuario equals this fixed value sees btnCompensar, so only
            ' that user can start the automatic compensation; everyone else can still search,
            ' export and print.
            If IDUsuario = 152 Then
                btnCompensar.Visible = True
            Else
                btnCompensar.Visible = False
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormInventarioSucursalCompensa_Shown()")
        End Try
    End Sub

#End Region

#Region "Botones: Salir,TecladoRapido"

    ''' <summary>
    ''' Unbinds the grid before closing so no data source stays attached to a closed form.
    ''' </summary>
    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        gridInventarios.DataSource = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape takes the same path as the exit button. A form receives KeyDown while a child control
    ''' has focus only when its KeyPreview property is on.
    ''' </summary>
    Private Sub FormInventarioSucursalCompensa_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir_Click(sender, e)
        End If
    End Sub

#End Region

#Region "Botones: Buscar"

    ''' <summary>
    ''' Checks for an overlapping saved compensation first, then validates the branch, then fills
    ''' the grid and computes totals. The order matters: the overlap query runs even for the
    ''' placeholder branch, and the branch check can only stop the load afterwards.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscar.Click
        Dim reader As MySqlDataReader
        Try
            'Validar que no se hayan hecho ya compensaciones en las mismas fechas seleccionadas anteriormente
            reader = cnx.consulta("SELECT fechainicio, fechafinal FROM compensacion WHERE id_sucursalcompensacion = '" & cmbSucursales.SelectedValue & "' AND ('" & funciones.ConvertirFechaaMysql(inicioPeriodo.Value) & "' BETWEEN fechainicio AND fechafinal OR '" & funciones.ConvertirFechaaMysql(finPeriodo.Value) & "' BETWEEN fechainicio AND fechafinal) and status=1 LIMIT 1;")
            ' Resets the manual cross-compensation state so a pending first cell from the previous
            ' grid cannot be paired with a cell in the new one.
            If Not reader.HasRows Then
                reader.Close()
                x = 0
                y = 0
                ban = True
                signo = True
                pvalor = 0
                svalor = 0
                gridInventarios.DataSource = Nothing
                ' Exit Sub here also skips the later bCompensar = True, so picking the placeholder
                ' never enables compensation.
                If cmbSucursales.SelectedValue <= 0 Then
                    ShowMsg("Selecciona la sucursal que deseas consultar", ShowMsgImage.Alert)
                    cmbSucursales.Focus()
                    cnx.Desconectar()
                    Exit Sub
                End If
                ' Registers this form as the one to wait on and disables it while bgwEspera runs;
                ' quitarSplashEspera is called once both fills finish. Nothing in this method sets
                ' Me.Enabled back to True.
                formulario = Me
                Me.Enabled = False
                FormPrincipal.bgwEspera.RunWorkerAsync()
                ' LlenadoDeGrid must run first because llenadoDeFaltantes reads the date, COSTO,
                ' FALTANTES and COBRO columns that the inventory query creates.
                LlenadoDeGrid()
                llenadoDeFaltantes()
                ' A fresh grid counts as uncompensated, so the report prints "SIN COMPENSAR" until
                ' Button1_Click runs.
                bImprimir = True 'Activas el boton de impresion de inventario para poder imprimir la compensacion
                bCompensado = False
                funciones.quitarSplashEspera()
                If gridInventarios.Rows.Count <= 0 Then
                    ShowMsg("NO HAY REGISTROS PARA MOSTRAR")
                End If
            Else
                ' Shows the first overlapping saved period (LIMIT 1) so the user can pick dates
                ' outside it.
                reader.Read()
                ShowMsg("YA SE HAN REALIZADO COMPENSACIONES ENTRE LAS FECHAS : " + funciones.ConvertirFechaaMysql(reader.GetValue(0)) + " Y " + funciones.ConvertirFechaaMysql(reader.GetValue(1)) + vbCrLf + "POR FAVOR SELECCIONE OTRO PERIODO DE FECHAS")
            End If
            reader.Close()
            cnx.Desconectar()
            ' Reached after both branches, so even a search rejected for overlap arms
            ' Button1_Click; bCompensar keeps its old value only when the branch check exits early
            ' or an exception is caught.
            bCompensar = True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click()")
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, inserts one compensacion header and then detail rows for every article
    ''' row except the last (the TOTALES row). The value manipuladorDatos returns for the header is
    ''' written as id_compensacion on each detail, linking them. Any exception is logged and shows a
    ''' failure message.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As System.Object, e As System.EventArgs) Handles TSGuardar.Click
        Dim i As Integer
        Dim fila As Integer
        Dim columna As Integer
        Try
            If ShowMsg("SE GUARDARAN LAS COMPENSACIONES" & vbCrLf &
                  "DEL DIA: " & inicioPeriodo.Value & " AL DIA " & finPeriodo.Value & vbCrLf &
                  "DE LA SUCURSAL: " & cmbSucursales.Text, "¿DESEA CONTINUAR?", ShowMsgButtons.YesNo,
                  ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                i = cnx.manipuladorDatos(" insert into compensacion set id_sucursal='" & IDSucursal & "', " &
                                         " fechainicio='" & funciones.ConvertirFechaaMysql(inicioPeriodo.Value) & "', " &
                                         " fechafinal='" & funciones.ConvertirFechaaMysql(finPeriodo.Value) & "', " &
                                         " id_usuario='" & IDUsuario & "', " &
                                         " id_sucursalcompensacion='" & cmbSucursales.SelectedValue & "', " &
                                         " id_usuariosucursal='" & IDUsuarioSucursal & "', " &
                                         " fechaalta=now();", True)
                ' RowCount - 2 stops before the final TOTALES row, so the grand total is never
                ' saved as an article.
                For fila = 0 To gridInventarios.RowCount - 2
                    ' An article with no shortage gets one detail row with only its cost, without
                    ' cantidad or fechacompensacion.
                    If gridInventarios.Rows(fila).Cells("FALTANTES").Value = 0 Then
                        cnx.manipuladorDatos(" insert into compensaciondetalle set id_articulo='" & gridInventarios("ID_ARTICULO", fila).Value & "', " &
                                    " costo='" & gridInventarios.Rows(fila).Cells("COSTO").Value & "', " &
                                    " id_usuario='" & IDUsuario & "', " &
                                    " id_usuariosucursal='" & IDUsuarioSucursal & "', " &
                                    " id_sucursal='" & IDSucursal & "', " &
                                    " id_compensacion='" & i & "', " &
                                    " id_compensacionsucursal='" & IDSucursal & "', " &
                                    " fechaalta=now();", False)
                    Else
                        ' Every negative date cell becomes its own detail row with the quantity
                        ' made positive and the column name as fechacompensacion. Example: cells
                        ' -2, 3, -1.5 give two details with cantidad 2 and 1.5. The DBNull test
                        ' comes first with AndAlso so empty cells are never compared.
                        For columna = 5 To gridInventarios.ColumnCount - 3
                            If Not gridInventarios.Rows(fila).Cells(columna).Value Is DBNull.Value AndAlso gridInventarios.Rows(fila).Cells(columna).Value < 0 Then
                                cnx.manipuladorDatos(" insert into compensaciondetalle set id_articulo='" & gridInventarios("ID_ARTICULO", fila).Value & "', " &
                                        " cantidad='" & gridInventarios.Rows(fila).Cells(columna).Value * (-1) & "', " &
                                        " costo='" & gridInventarios.Rows(fila).Cells("COSTO").Value & "', " &
                                        " fechacompensacion='" & gridInventarios.Columns(columna).Name.ToString & "', " &
                                        " id_usuario='" & IDUsuario & "', " &
                                        " id_usuariosucursal='" & IDUsuarioSucursal & "', " &
                                        " id_sucursal='" & IDSucursal & "', " &
                                        " id_compensacion='" & i & "', " &
                                        " id_compensacionsucursal='" & IDSucursal & "', " &
                                        " fechaalta=now();", False)
                            End If
                        Next
                    End If
                Next
                ShowMsg("LA COMPENSACION HA SIDO GUARDADA EXITOSAMENTE", ShowMsgImage.Info)
                ' Disabling save after success means this grid can be saved again only after
                ' another compensation routine re-enables the button.
                TSGuardar.Enabled = False
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
            ShowMsg("NO SE HA PODIDO GUARDAR LA COMPENSACION", ShowMsgImage.Info)
        End Try
    End Sub
#End Region

#Region "Reportes: Excel, Egresos"

    ''' <summary>
    ''' Exports only when the grid has rows; the progress bar and label passed in show the export's
    ''' progress.
    ''' </summary>
    Private Sub TSExcel_Click(sender As System.Object, e As System.EventArgs) Handles TSExcel.Click
        If gridInventarios.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, gridInventarios, lblPorcentaje, "", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Rewrites every date cell (indexes 5 through ColumnCount - 3) of every row, TOTALES included:
    ''' zero and positive values are blanked and painted white, and negatives are made positive.
    ''' Example: -3 becomes 3 and 4 becomes empty. TSGuardar and the faltantes routines treat
    ''' negatives as shortages, so they see different data once this has run.
    ''' </summary>
    Private Sub btnFormato_Click(sender As System.Object, e As System.EventArgs) Handles btnFormato.Click
        Dim fila As Integer
        Dim columna As Integer
        For fila = 0 To gridInventarios.RowCount - 1
            For columna = 5 To gridInventarios.ColumnCount - 3
                If gridInventarios.Rows(fila).Cells(columna).Value >= 0 Then
                    gridInventarios.Rows(fila).Cells(columna).Value = DBNull.Value
                    gridInventarios.Rows(fila).Cells(columna).Style.BackColor = Color.White
                Else
                    gridInventarios.Rows(fila).Cells(columna).Value *= -1
                End If
            Next
        Next
    End Sub

#End Region

#Region "Eventos: SelectionChangeCommitted, CurrentCellDirtyStateChanged"

    ''' <summary>
    ''' Unbinds the grid whenever the user commits a new branch, so the grid never shows one
    ''' branch's data under another branch's name.
    ''' </summary>
    Private Sub cmbSucursales_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles cmbSucursales.SelectionChangeCommitted
        gridInventarios.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Commits a pending edit as soon as the current cell becomes dirty, so the new value reaches
    ''' the cell without the user leaving it; failures are logged.
    ''' </summary>
    Private Sub DatagridCompensacion_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DatagridCompensacion.CurrentCellDirtyStateChanged
        Try
            If DatagridCompensacion.IsCurrentCellDirty() Then
                DatagridCompensacion.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "gridSalidas_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridSalidas_CurrentCellDirtyStateChanged")
        End Try
    End Sub

#End Region

#Region "Buscar Inventarios: Grid"

    ''' <summary>
    ''' Rebuilds the grid from scratch for the chosen branch and period; the fixed filter passes "
    ''' and a.cobro = 1 " to the inventory query, limiting it to articles whose cobro flag is set.
    ''' </summary>
    Public Sub LlenadoDeGrid()
        Dim filtros As String = ""
        Try
            gridInventarios.DataSource = Nothing
            filtros += " and a.cobro = 1 "

            inventario.ConsultaInventarioNuevo(gridInventarios, funciones.ConvertirFechaaMysql(inicioPeriodo.Value), funciones.ConvertirFechaaMysql(finPeriodo.Value), cmbSucursales.SelectedValue, filtros)

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "LlenadoDeGrid()")
        End Try
    End Sub

    ''' <summary>
    ''' For each article row (the last, TOTALES, row excluded), adds up the non-null date cells
    ''' whose column falls inside the period, stores the net sum rounded to 4 decimals in FALTANTES
    ''' and its absolute value times COSTO in COBRO. Example: cells -2, 5, -1 with COSTO 10 give
    ''' FALTANTES 2 and COBRO "$20.0000". Positives count too, unlike llenadoDeFaltantesAutomatico.
    ''' </summary>
    Private Sub llenadoDeFaltantes()
        'Suma todos los datos de un articulo dentro del periodo seleccionado y los coloca en la columna faltantes del grid
        Dim dblTotal As Double = 0
        Dim dblTotalCobro As Double = 0
        Try
            ' The start is cut to midnight while the end keeps the picker's time of day, so a
            ' column dated on the end day still compares as less than or equal to fin.
            Dim inicio As Date = inicioPeriodo.Value.Date
            Dim fin As Date = finPeriodo.Value
            For fila = 0 To gridInventarios.RowCount - 2
                For columna = 5 To gridInventarios.ColumnCount - 3
                    ' Column names are parsed as dates, so every column from index 5 through
                    ' ColumnCount - 3 must have a date as its Name or the conversion throws and
                    ' the whole pass stops in the Catch.
                    If Convert.ToDateTime(gridInventarios.Columns(columna).Name) >= inicio And Convert.ToDateTime(gridInventarios.Columns(columna).Name) <= fin Then
                        If Not gridInventarios.Rows(fila).Cells(columna).Value Is DBNull.Value Then
                            If gridInventarios.Rows(fila).Cells(columna).Value <> 0 Then
                                dblTotal += gridInventarios.Rows(fila).Cells(columna).Value
                            Else
                                gridInventarios.Item("FALTANTES", fila).Value = 0
                            End If
                        Else
                            gridInventarios.Item("FALTANTES", fila).Value = 0
                        End If
                    End If
                Next
                ' This assignment overwrites any 0 written inside the column loop, so FALTANTES
                ' always ends up holding the rounded sum.
                gridInventarios.Item("FALTANTES", fila).Value = Math.Round(dblTotal, 4)
                ' A null cost is replaced with 0 so the multiplication below yields a zero charge
                ' instead of failing.
                If gridInventarios.Item("COSTO", fila).Value Is DBNull.Value Then
                    gridInventarios.Item("COSTO", fila).Value = 0
                End If

                ' The sign only chooses how COBRO is computed: a sum of -3 with COSTO 4 gives
                ' "$12.0000", and a surplus of 2 with COSTO 4 gives "$8.0000".
                If dblTotal < 0 Then
                    gridInventarios.Item("COBRO", fila).Value = Format(Math.Round((-1 * (dblTotal * gridInventarios.Item("COSTO", fila).Value)), 4), "$##,##0.0000")
                Else
                    gridInventarios.Item("COBRO", fila).Value = Format(Math.Round((dblTotal * gridInventarios.Item("COSTO", fila).Value), 4), "$##,##0.0000")
                End If

                dblTotalCobro += gridInventarios.Item("COBRO", fila).Value
                ' Resetting here keeps each article's sum separate.
                dblTotal = 0
                ' Written on every pass, so the value left in the last row's last column is the
                ' running charge total after the final article.
                gridInventarios.Rows(gridInventarios.Rows.Count - 1).Cells(gridInventarios.Columns.Count - 1).Value = Format(Math.Round(dblTotalCobro, 4), "$##,##0.0000")
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenadoDeFaltantes()")
        End Try
    End Sub

#End Region

#Region "Compensar: Automatica 1 Dia, Automatica 2 días"

    ''' <summary>
    ''' Recomputes FALTANTES and COBRO for each row other than TOTALES from only the negative date
    ''' cells in range, each rounded to 2 decimals. Example: cells -1.234, 3, -0.5 with COSTO 10
    ''' give FALTANTES 1.73 and COBRO "$17.30". TOTALES receives the running sum, so it must come
    ''' after every article row.
    ''' </summary>
    Public Sub llenadoDeFaltantesAutomatico()
        'Metodo que se utiliza para el calculo de los faltantes en las celdas de "faltantes" "total" 
        Dim inicio As Date = inicioPeriodo.Value.Date
        Dim fin As Date = finPeriodo.Value
        ' Single precision is enough for the running sum, which is rounded to 2 decimals before it
        ' is shown.
        Dim dblTotal As Single = 0
        Try
            For Each fila As DataGridViewRow In gridInventarios.Rows
                If fila.Cells("NOMBRE").Value <> "TOTALES" Then
                    'Variables de inicio de variables
                    fila.Cells("FALTANTES").Value = 0
                    fila.Cells("COBRO").Value = 0
                    'calculo del faltantes
                    For Each Column As DataGridViewTextBoxColumn In gridInventarios.Columns
                        ' Date columns are detected by HeaderText here, not by fixed indexes, so
                        ' non-date columns are skipped no matter where they sit.
                        If IsDate(Column.HeaderText) Then
                            If Convert.ToDateTime(Column.HeaderText) >= inicio And Convert.ToDateTime(Column.HeaderText) <= fin AndAlso Not fila.Cells(Column.Index).Value Is DBNull.Value AndAlso CSng(fila.Cells(Column.Index).Value) < 0 Then
                                fila.Cells("FALTANTES").Value += Math.Round(fila.Cells(Column.Index).Value, 2)
                            End If
                        End If
                    Next

                    ' Shortages are summed as negatives and flipped, so FALTANTES is a positive
                    ' quantity and COBRO a positive charge.
                    fila.Cells("FALTANTES").Value *= -1
                    'Calculo de la columna cobro
                    fila.Cells("COBRO").Value = Format(Math.Round((fila.Cells("COSTO").Value * fila.Cells("FALTANTES").Value), 2), "$##,##0.00")

                    dblTotal += fila.Cells("COBRO").Value
                Else
                    fila.Cells("COBRO").Value = Format(Math.Round(dblTotal, 2), "$##,##0.00")
                End If
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenadoDeFaltantesAutomatico()")
        End Try
    End Sub

    ''' <summary>
    ''' For each row, sums the cells at indexes 5 through Columns.Count - 2 and writes the result
    ''' into the TOTAL column.
    ''' </summary>
    Private Sub calculaTotal()
        'Calcula el total de las filas
        Dim columna As Integer
        Dim dblTotal As Double = 0
        Try
            For Each fila As DataGridViewRow In gridInventarios.Rows
                dblTotal = 0
                For columna = 5 To gridInventarios.Columns.Count - 2
                    dblTotal += gridInventarios.Item(columna, fila.Index).Value
                Next
                gridInventarios.Item("TOTAL", fila.Index).Value = dblTotal
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "calculaTotal()")
        End Try
    End Sub

    ''' <summary>
    ''' Walks the columns left to right, offsetting each row's day against the next day only. A
    ''' remainder left in day 2 is then offset against day 3. Example: -3, 2, 4 becomes -1, 0, 4;
    ''' the -1 and the 4 are not neighbours, so they stay unmatched. The FALTANTES column stops the
    ''' walk, then totals are recomputed and save is enabled.
    ''' </summary>
    Private Sub compensacionAutomatica_1Dia()
        'Proceso largo para calcular compensaciones, cambiar valores positivos y negativos según corresponde y así dejar las 
        '  tablas list para compensacionAutomaticaCruzada
        Try
            'calculo de cruzada de 1 dia
            For Each columna As DataGridViewTextBoxColumn In gridInventarios.Columns
                ' Exiting at FALTANTES keeps the Columns(Index + 1) look-ahead from running past
                ' the last column.
                If IsDate(columna.HeaderText) And IsDate(gridInventarios.Columns(columna.Index + 1).HeaderText) Then
                    For Each fila As DataGridViewRow In gridInventarios.Rows
                        calcularCeldasCompensacion(columna, fila)
                    Next
                ElseIf IsDate(columna.HeaderText) And gridInventarios.Columns(columna.Index + 1).HeaderText = "FALTANTES" Then
                    For Each fila1 As DataGridViewRow In gridInventarios.Rows
                        If Not fila1.Cells(columna.Index).Value Is DBNull.Value And Not fila1.Cells(columna.Index).Value Is Nothing Then
                            fila1.Cells(columna.Index).Value = Math.Round(fila1.Cells(columna.Index).Value, 2)
                        End If
                    Next
                ElseIf columna.HeaderText = "FALTANTES" Then
                    Exit For
                End If
            Next

            llenadoDeFaltantesAutomatico()

            TSGuardar.Enabled = True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "compensacionAutomatica_1Dia()")
        End Try
    End Sub

    ''' <summary>
    ''' Null or missing cells are left untouched. A negative followed by a positive, or a positive
    ''' followed by a negative, is offset by the matching helper; zeros and same-sign pairs are only
    ''' rounded to 2 decimals.
    ''' </summary>
    Private Sub calcularCeldasCompensacion(ByVal columna As DataGridViewTextBoxColumn, fila As DataGridViewRow)
        Try
            If Not fila.Cells(columna.Index).Value Is DBNull.Value And Not fila.Cells(columna.Index).Value Is Nothing Then
                If fila.Cells(columna.Index).Value < 0 And fila.Cells(columna.Index + 1).Value > 0 Then
                    'Si la primera columna es negativa y la segunda positiva
                    celdasPrimeraNegativaSegundaPositiva(columna, fila)
                ElseIf fila.Cells(columna.Index).Value > 0 And fila.Cells(columna.Index + 1).Value < 0 And (Not fila.Cells(columna.Index + 1) Is DBNull.Value And Not fila.Cells(columna.Index + 1) Is Nothing) Then
                    celdasPrimeraPositivaSegundaNegativa(columna, fila)
                Else
                    fila.Cells(columna.Index).Value = Math.Round(fila.Cells(columna.Index).Value, 2)
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "calcularCeldasCompensacion()")
        End Try
    End Sub

    ''' <summary>
    ''' Flips the negative first cell to compare magnitudes, moves the difference into the larger
    ''' side and zeroes the other, so the pair's sum is unchanged. Examples: -2, 5 gives 0, 3; -5, 2
    ''' gives -3, 0; -2, 2 gives 0, 0.
    ''' </summary>
    Private Sub celdasPrimeraNegativaSegundaPositiva(ByVal columna As DataGridViewTextBoxColumn, ByVal fila As DataGridViewRow)
        'Metodo que cambia las celdas de compensacion de dos columnas continuas de negativos a positivos o viceversa
        Try
            fila.Cells(columna.Index).Value *= -1
            If fila.Cells(columna.Index).Value > fila.Cells(columna.Index + 1).Value Then
                fila.Cells(columna.Index).Value = Math.Round(CDbl(fila.Cells(columna.Index).Value) - CDbl(fila.Cells(columna.Index + 1).Value), 2)
                fila.Cells(columna.Index + 1).Value = 0
                fila.Cells(columna.Index).Value *= -1
                ' The first value is negated again after subtraction so a leftover shortage stays
                ' negative before it is painted.
                pintarCeldasCompensadas(columna, fila)
            ElseIf fila.Cells(columna.Index).Value < fila.Cells(columna.Index + 1).Value Then
                fila.Cells(columna.Index + 1).Value = Math.Round(CDbl(fila.Cells(columna.Index + 1).Value) - CDbl(fila.Cells(columna.Index).Value), 2)
                fila.Cells(columna.Index).Value = 0
                pintarCeldasCompensadas(columna, fila)
            Else
                fila.Cells(columna.Index).Value = 0
                fila.Cells(columna.Index + 1).Value = 0
                pintarCeldasCompensadas(columna, fila)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "celdasPrimeraNegativaSegundaPositiva()")
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the negative-first case: flips the negative second cell, subtracts the smaller
    ''' magnitude and restores the sign of whichever side remains. Examples: 4, -1 gives 3, 0; 1, -4
    ''' gives 0, -3; 2, -2 gives 0, 0.
    ''' </summary>
    Private Sub celdasPrimeraPositivaSegundaNegativa(ByVal columna As DataGridViewTextBoxColumn, ByVal fila As DataGridViewRow)
        'Metodo para compensar las celdas que tengan valor positivo seguido de una celda con valor negativo y viceversa
        Try
            fila.Cells(columna.Index + 1).Value *= -1
            If fila.Cells(columna.Index).Value > fila.Cells(columna.Index + 1).Value Then
                fila.Cells(columna.Index).Value = Math.Round(CDbl(fila.Cells(columna.Index).Value) - CDbl(fila.Cells(columna.Index + 1).Value), 2)
                fila.Cells(columna.Index + 1).Value = 0
                pintarCeldasCompensadas(columna, fila)
            ElseIf fila.Cells(columna.Index).Value < fila.Cells(columna.Index + 1).Value Then
                fila.Cells(columna.Index + 1).Value = Math.Round(CDbl(fila.Cells(columna.Index + 1).Value) - CDbl(fila.Cells(columna.Index).Value), 2)
                fila.Cells(columna.Index).Value = 0
                fila.Cells(columna.Index + 1).Value *= -1
                pintarCeldasCompensadas(columna, fila)
            Else
                fila.Cells(columna.Index).Value = 0
                fila.Cells(columna.Index + 1).Value = 0
                pintarCeldasCompensadas(columna, fila)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "celdasPrimeraPositivaSegundaNegativa()")
        End Try
    End Sub

    ''' <summary>
    ''' Colors the pair after an offset: a remaining shortage is orange-red, a remaining surplus
    ''' green, and the zeroed partner white with black text; if both end at zero, both are reset to
    ''' white.
    ''' </summary>
    Private Sub pintarCeldasCompensadas(ByVal columna As DataGridViewTextBoxColumn, ByVal fila As DataGridViewRow)
        If fila.Cells(columna.Index).Value < 0 And fila.Cells(columna.Index + 1).Value = 0 Then
            fila.Cells(columna.Index).Style.BackColor = Color.OrangeRed
            fila.Cells(columna.Index + 1).Style.ForeColor = Color.Black
            fila.Cells(columna.Index + 1).Style.BackColor = Color.White
        ElseIf fila.Cells(columna.Index).Value > 0 And fila.Cells(columna.Index + 1).Value = 0 Then
            fila.Cells(columna.Index).Style.BackColor = Color.Green
            fila.Cells(columna.Index + 1).Style.ForeColor = Color.Black
            fila.Cells(columna.Index + 1).Style.BackColor = Color.White
        ElseIf fila.Cells(columna.Index).Value = 0 And fila.Cells(columna.Index + 1).Value < 0 Then
            fila.Cells(columna.Index + 1).Style.BackColor = Color.OrangeRed
            fila.Cells(columna.Index).Style.ForeColor = Color.Black
            fila.Cells(columna.Index).Style.BackColor = Color.White
        ElseIf fila.Cells(columna.Index).Value = 0 And fila.Cells(columna.Index + 1).Value > 0 Then
            fila.Cells(columna.Index + 1).Style.BackColor = Color.Green
            fila.Cells(columna.Index).Style.ForeColor = Color.Black
            fila.Cells(columna.Index).Style.BackColor = Color.White
        Else
            fila.Cells(columna.Index).Style.ForeColor = Color.Black
            fila.Cells(columna.Index).Style.BackColor = Color.White
            fila.Cells(columna.Index + 1).Style.ForeColor = Color.Black
            fila.Cells(columna.Index + 1).Style.BackColor = Color.White
        End If
    End Sub

    '2 dias
    Private Sub compensacionAutomatica_2Dias()
        'Proceso largo para calcular compensaciones, cambiar valores positivos y negativos según corresponde y así dejar las 
        '  tablas list para compensacionAutomaticaCruzada
        'calculo de cruzada de 1 dia
        Try
            ' Same left-to-right walk as the one-day pass, but each row is first offset against
            ' the next day and then, when it is also a date, against the day after that. Example:
            ' -3, 0, 4 is unchanged by the one-day step and becomes 0, 0, 1 after the two-day
            ' step.
            For Each columna As DataGridViewTextBoxColumn In gridInventarios.Columns
                If IsDate(columna.HeaderText) And IsDate(gridInventarios.Columns(columna.Index + 1).HeaderText) Then
                    For Each fila As DataGridViewRow In gridInventarios.Rows
                        calcularCeldasCompensacion_2Dias(columna, fila, 1)

                        ' When the current column is the second-to-last date, Index + 2 lands on
                        ' FALTANTES and the two-day step is skipped.
                        If IsDate(gridInventarios.Columns(columna.Index + 2).HeaderText) Then
                            'calculo de cruzada de 2 dias
                            calcularCeldasCompensacion_2Dias(columna, fila, 2)
                        End If
                    Next
                ElseIf IsDate(columna.HeaderText) And gridInventarios.Columns(columna.Index + 1).HeaderText = "FALTANTES" Then
                    For Each fila1 As DataGridViewRow In gridInventarios.Rows
                        If Not fila1.Cells(columna.Index).Value Is DBNull.Value And Not fila1.Cells(columna.Index).Value Is Nothing Then
                            fila1.Cells(columna.Index).Value = Math.Round(fila1.Cells(columna.Index).Value, 2)
                        End If
                    Next
                ElseIf columna.HeaderText = "FALTANTES" Then
                    Exit For
                End If
            Next

            llenadoDeFaltantesAutomatico()

            TSGuardar.Enabled = True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "compensacionAutomatica_2Dias()")
        End Try
    End Sub

    ''' <summary>
    ''' Same decision as calcularCeldasCompensacion, but compares with the column dias positions to
    ''' the right (1 or 2).
    ''' </summary>
    Private Sub calcularCeldasCompensacion_2Dias(ByVal columna As DataGridViewTextBoxColumn, fila As DataGridViewRow, ByVal dias As Integer)
        Try
            If Not fila.Cells(columna.Index).Value Is DBNull.Value And Not fila.Cells(columna.Index).Value Is Nothing Then
                If fila.Cells(columna.Index).Value < 0 And fila.Cells(columna.Index + dias).Value > 0 Then
                    'Si la primera columna es negativa y la segunda positiva
                    celdasPrimeraNegativaSegundaPositiva_2Dias(columna, fila, dias)
                ElseIf fila.Cells(columna.Index).Value > 0 And fila.Cells(columna.Index + dias).Value < 0 And (Not fila.Cells(columna.Index + dias) Is DBNull.Value And Not fila.Cells(columna.Index + dias) Is Nothing) Then
                    celdasPrimeraPositivaSegundaNegativa_2Dias(columna, fila, dias)
                Else
                    fila.Cells(columna.Index).Value = Math.Round(fila.Cells(columna.Index).Value, 2)
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "calcularCeldasCompensacion_2Dias()")
        End Try
    End Sub

    ''' <summary>
    ''' Negative-first offset between the cell and the one dias columns away; the pair's sum is
    ''' kept, as in the one-day version.
    ''' </summary>
    Private Sub celdasPrimeraNegativaSegundaPositiva_2Dias(ByVal columna As DataGridViewTextBoxColumn, ByVal fila As DataGridViewRow, ByVal dias As Integer)
        'Metodo que cambia las celdas de compensacion de dos columnas continuas de negativos a positivos o viceversa
        Try
            fila.Cells(columna.Index).Value *= -1
            If fila.Cells(columna.Index).Value > fila.Cells(columna.Index + dias).Value Then
                fila.Cells(columna.Index).Value = Math.Round(CDbl(fila.Cells(columna.Index).Value) - CDbl(fila.Cells(columna.Index + dias).Value), 2)
                fila.Cells(columna.Index + dias).Value = 0
                fila.Cells(columna.Index).Value *= -1
                pintarCeldasCompensadas_2Dias(columna, fila, dias)
            ElseIf fila.Cells(columna.Index).Value < fila.Cells(columna.Index + dias).Value Then
                fila.Cells(columna.Index + dias).Value = Math.Round(CDbl(fila.Cells(columna.Index + dias).Value) - CDbl(fila.Cells(columna.Index).Value), 2)
                fila.Cells(columna.Index).Value = 0
                pintarCeldasCompensadas_2Dias(columna, fila, dias)
            Else
                fila.Cells(columna.Index).Value = 0
                fila.Cells(columna.Index + dias).Value = 0
                pintarCeldasCompensadas_2Dias(columna, fila, dias)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "celdasPrimeraNegativaSegundaPositiva_2Dias()")
        End Try
    End Sub

    ''' <summary>
    ''' Positive-first offset between the cell and the one dias columns away, restoring the negative
    ''' sign when the later cell keeps the remainder.
    ''' </summary>
    Private Sub celdasPrimeraPositivaSegundaNegativa_2Dias(ByVal columna As DataGridViewTextBoxColumn, ByVal fila As DataGridViewRow, ByVal dias As Integer)
        'Metodo para compensar las celdas que tengan valor positivo seguido de una celda con valor negativo y viceversa
        Try
            fila.Cells(columna.Index + dias).Value *= -1
            If fila.Cells(columna.Index).Value > fila.Cells(columna.Index + dias).Value Then
                fila.Cells(columna.Index).Value = Math.Round(CDbl(fila.Cells(columna.Index).Value) - CDbl(fila.Cells(columna.Index + dias).Value), 2)
                fila.Cells(columna.Index + dias).Value = 0
                pintarCeldasCompensadas_2Dias(columna, fila, dias)
            ElseIf fila.Cells(columna.Index).Value < fila.Cells(columna.Index + dias).Value Then
                fila.Cells(columna.Index + dias).Value = Math.Round(CDbl(fila.Cells(columna.Index + dias).Value) - CDbl(fila.Cells(columna.Index).Value), 2)
                fila.Cells(columna.Index).Value = 0
                fila.Cells(columna.Index + dias).Value *= -1
                pintarCeldasCompensadas_2Dias(columna, fila, dias)
            Else
                fila.Cells(columna.Index).Value = 0
                fila.Cells(columna.Index + dias).Value = 0
                pintarCeldasCompensadas_2Dias(columna, fila, dias)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "celdasPrimeraPositivaSegundaNegativa_2Dias()")
        End Try
    End Sub

    ''' <summary>
    ''' Same coloring rule as pintarCeldasCompensadas, applied to the cell and the one dias columns
    ''' away.
    ''' </summary>
    Private Sub pintarCeldasCompensadas_2Dias(ByVal columna As DataGridViewTextBoxColumn, ByVal fila As DataGridViewRow, ByVal dias As Integer)
        If fila.Cells(columna.Index).Value < 0 And fila.Cells(columna.Index + dias).Value = 0 Then
            fila.Cells(columna.Index).Style.BackColor = Color.OrangeRed
            fila.Cells(columna.Index + dias).Style.ForeColor = Color.Black
            fila.Cells(columna.Index + dias).Style.BackColor = Color.White
        ElseIf fila.Cells(columna.Index).Value > 0 And fila.Cells(columna.Index + dias).Value = 0 Then
            fila.Cells(columna.Index).Style.BackColor = Color.Green
            fila.Cells(columna.Index + dias).Style.ForeColor = Color.Black
            fila.Cells(columna.Index + dias).Style.BackColor = Color.White
        ElseIf fila.Cells(columna.Index).Value = 0 And fila.Cells(columna.Index + dias).Value < 0 Then
            fila.Cells(columna.Index + dias).Style.BackColor = Color.OrangeRed
            fila.Cells(columna.Index).Style.ForeColor = Color.Black
            fila.Cells(columna.Index).Style.BackColor = Color.White
        ElseIf fila.Cells(columna.Index).Value = 0 And fila.Cells(columna.Index + dias).Value > 0 Then
            fila.Cells(columna.Index + dias).Style.BackColor = Color.Green
            fila.Cells(columna.Index).Style.ForeColor = Color.Black
            fila.Cells(columna.Index).Style.BackColor = Color.White
        Else
            fila.Cells(columna.Index).Style.ForeColor = Color.Black
            fila.Cells(columna.Index).Style.BackColor = Color.White
            fila.Cells(columna.Index + dias).Style.ForeColor = Color.Black
            fila.Cells(columna.Index + dias).Style.BackColor = Color.White
        End If
    End Sub

#End Region

#Region "Compensacion Cruzada"

    ''' <summary>
    ''' Captures the first cell of a manual pair only if it is nonzero, storing its position and
    ''' value and clearing ban; a negative value flips signo. A zero cell is just deselected, so the
    ''' routine keeps waiting for a first cell.
    ''' </summary>
    Private Sub primernumero(ex As Integer, ey As Integer)
        If gridInventarios.Rows(ex).Cells(ey).Value <> 0 Then
            If gridInventarios.Rows(ex).Cells(ey).Value < 0 Then
                signo = Not signo
            End If
            x = ex
            y = ey
            pvalor = gridInventarios.Rows(x).Cells(y).Value
            ban = False
        Else
            gridInventarios.Rows(ex).Cells(ey).Selected = False
        End If
    End Sub

    ''' <summary>
    ''' Offsets the stored first cell against this one, then clears the pending pair so the next
    ''' pick starts a new one.
    ''' </summary>
    Private Sub cambioSigno(ex As Integer, ey As Integer)
        compensacion(ex, ey)
        ban = True
        signo = True
    End Sub

    ''' <summary>
    ''' Adds the second cell to the stored first one and leaves the rounded sum in one cell and zero
    ''' in the other. Example: first 5, second -2 gives total 3, and 5 &gt;= -2, so the first keeps
    ''' 3. First -2, second 5 gives total 3 but -2 &lt; 5, so the second keeps 3. Then refreshes the
    ''' first row's totals and the grand charge.
    ''' </summary>
    Private Sub compensacion(ex As Integer, ey As Integer)
        Dim acumulado As Double
        Dim acumulaCobro As Double
        Dim acum, i As Integer
        Dim total As Double
        Try
            gridInventarios.Rows(x).Cells(y).Selected = True
            ' Item(column, row) indexing, so ey is the column and ex the row, matching
            ' Rows(ex).Cells(ey).
            svalor = gridInventarios(ey, ex).Value
            total = pvalor + svalor
            total = Math.Round(total, 2)
            If (total > 0 And pvalor >= svalor) Or (total < 0 And pvalor < svalor) Then
                gridInventarios.Rows(x).Cells(y).Value = total
                gridInventarios.Rows(ex).Cells(ey).Value = pvalor + (-1 * pvalor)
            Else
                gridInventarios.Rows(ex).Cells(ey).Value = total
                gridInventarios.Rows(x).Cells(y).Value = pvalor + (-1 * pvalor)
            End If

            colorear(x, y)
            colorear(ex, ey)

            ' actualizar faltantes primer dia
            acumulado = 0
            ' Rebuilds shortages for the row at x only, counting negative date cells whose column
            ' date lies between the two picker dates (both cut to midnight here).
            For acum = 5 To gridInventarios.ColumnCount - 3
                If Convert.ToDateTime(gridInventarios.Columns(acum).Name) >= inicioPeriodo.Value.Date And Convert.ToDateTime(gridInventarios.Columns(acum).Name) <= finPeriodo.Value.Date Then
                    If gridInventarios.Rows(x).Cells(acum).Value < 0 Then
                        acumulado = acumulado + gridInventarios.Rows(x).Cells(acum).Value
                    End If
                End If
            Next
            gridInventarios.Item("FALTANTES", x).Value = acumulado * -1
            ' Here COBRO is stored as a rounded number, not as the currency-formatted text the
            ' other routines write.
            gridInventarios.Item("COBRO", x).Value = Math.Round((-1 * (acumulado * gridInventarios.Item("COSTO", x).Value)), 2)

            ' The second cell becomes the current position, so a later call continues from it.
            x = ex
            y = ey
            signo = True
            'actualizar el faltantes segundo dia
            For i = 0 To gridInventarios.Rows.Count() - 2
                acumulaCobro += gridInventarios.Rows(i).Cells("COBRO").Value
            Next i
            gridInventarios.Rows(gridInventarios.Rows.Count() - 1).Cells("COBRO").Value = Math.Round(acumulaCobro, 2)
            TSGuardar.Enabled = True
        Catch exc As Exception
            cnx.Log(exc.Message, Me.Name, "compensacion()")
        End Try
    End Sub

    ''' <summary>
    ''' Zero resets the cell to white on black; positives are painted green and negatives
    ''' orange-red, and their text color is left as is.
    ''' </summary>
    Private Sub colorear(x As Integer, y As Integer)
        If gridInventarios.Rows(x).Cells(y).Value = 0 Then
            gridInventarios.Rows(x).Cells(y).Style.BackColor = Color.White
            gridInventarios.Rows(x).Cells(y).Style.ForeColor = Color.Black
        ElseIf gridInventarios.Rows(x).Cells(y).Value > 0 Then
            gridInventarios.Rows(x).Cells(y).Style.BackColor = Color.Green
        Else
            gridInventarios.Rows(x).Cells(y).Style.BackColor = Color.OrangeRed
        End If
    End Sub

#End Region

#Region "Impresión"

    ''' <summary>
    ''' Does nothing on an empty grid; otherwise prints when bImprimir is set and shows a message
    ''' when it is not.
    ''' </summary>
    Private Sub TSImprimir_Click(sender As System.Object, e As System.EventArgs) Handles TSImprimir.Click
        If gridInventarios.Rows.Count > 0 Then
            If bImprimir Then
                Imprimir()
            Else
                ShowMsg("FAVOR DE REALIZAR LA COMPENSACIÓN ANTES DE IMPRIMIR", ShowMsgImage.Info)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Pivots the grid into one row per article and date, fills the title, user, branch and status
    ''' text objects, binds the data and shows the viewer modally. The success message appears after
    ''' the viewer closes; exceptions are only logged.
    ''' </summary>
    Private Sub Imprimir()
        Dim dt As DataTable
        Dim usuario As String = "" 'Variable para guardar el usuario que hizo las compensaciones.
        Try
            dt = pivotDataTable(funciones.gridAdatatable2(gridInventarios))
            ' Reads the current user's full name for the report header.
            usuario = cnx.DevolverCAMPO(Me.Name, "SELECT CONCAT(nombre,' ',apellido) nombre from usuario where id_usuario=" & IDUsuario & ";")
            CType(info.ReportDefinition.ReportObjects("txtTitulo"), TextObject).Text = "COMPENSACIONES DEL DIA: " & inicioPeriodo.Value & " AL DIA " & finPeriodo.Value
            CType(info.ReportDefinition.ReportObjects("txtUsuario"), TextObject).Text = usuario
            CType(info.ReportDefinition.ReportObjects("txtSucursal"), TextObject).Text = "SUCURSAL: " & cmbSucursales.Text
            If bCompensado = False Then
                CType(info.ReportDefinition.ReportObjects("txtCompensado"), TextObject).Text = "SIN COMPENSAR"
            Else
                CType(info.ReportDefinition.ReportObjects("txtCompensado"), TextObject).Text = "COMPENSADO"
            End If
            FormReporte.CrystalReportViewer1.AllowedExportFormats = 1
            info.SetDataSource(dt)
            FormReporte.CrystalReportViewer1.ReportSource = info
            FormReporte.ShowDialog()
            ShowMsg("COMPENSACIÓN IMPRESA CORRECTAMENTE", ShowMsgImage.Info)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Imprimir()")
        End Try

    End Sub

    ''' <summary>
    ''' Returns a flat table with one row per article per date column, only for articles whose COBRO
    ''' is nonzero, carrying the article's FALTANTES and COBRO on each row. The TOTALES row instead
    ''' yields one row per date with CLAVE "ZZZZZ" and its own COBRO. Cost and charge become
    ''' 2-decimal currency text.
    ''' </summary>
    Private Function pivotDataTable(ByVal dt As DataTable)
        Dim dtFecha As New DataTable("compensacionSucursal")
        dtFecha.Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
        dtFecha.Columns.Add("CLAVE", Type.GetType("System.String"))
        dtFecha.Columns.Add("NOMBRE", Type.GetType("System.String"))
        dtFecha.Columns.Add("COSTO", Type.GetType("System.String"))
        dtFecha.Columns.Add("ID_TIPO", Type.GetType("System.String"))
        dtFecha.Columns.Add("FECHA", Type.GetType("System.DateTime"))
        dtFecha.Columns.Add("CANTIDAD", Type.GetType("System.Double"))
        dtFecha.Columns.Add("FALTANTES", Type.GetType("System.String"))
        dtFecha.Columns.Add("COBRO", Type.GetType("System.String"))


        Dim fechaPart() As String
        Dim mifechaString As String
        For Each drArticulos As DataRow In dt.Rows
            If drArticulos("NOMBRE") <> "TOTALES" Then
                For Each dcFechas As DataColumn In dt.Columns
                    ' A date column is recognised by IsDate on its name, so non-date columns such
                    ' as FALTANTES and COBRO never become rows.
                    If IsDate(dcFechas.ColumnName) And drArticulos("COBRO") <> 0.0 Then

                        'agregamos la fila a compensacionSucursal
                        dtFecha.Rows.Add()
                        'copiamos los valores del datatab original para llenar nuestra nueva tabla
                        dtFecha.Rows(dtFecha.Rows.Count - 1)("ID_ARTICULO") = drArticulos("ID_ARTICULO")
                        dtFecha.Rows(dtFecha.Rows.Count - 1)("CLAVE") = drArticulos("CLAVE")
                        dtFecha.Rows(dtFecha.Rows.Count - 1)("NOMBRE") = drArticulos("NOMBRE")
                        dtFecha.Rows(dtFecha.Rows.Count - 1)("COSTO") = Format(Math.Round(CDbl(drArticulos("COSTO")), 2), "$##,##0.00")
                        dtFecha.Rows(dtFecha.Rows.Count - 1)("ID_TIPO") = drArticulos("ID_TIPO")
                        'Convertimos la fecha DD-MM-YYYY a YYYY-MM-DD
                        mifechaString = dcFechas.ColumnName
                        ' Column names arrive as day-month-year split on "-"; parts 2, 1 and 0 are
                        ' rejoined as year-month-day before they go into the DateTime column.
                        fechaPart = mifechaString.Split("-")
                        dtFecha.Rows(dtFecha.Rows.Count - 1)("FECHA") = fechaPart(2) & "-" & fechaPart(1) & "-" & fechaPart(0)

                        dtFecha.Rows(dtFecha.Rows.Count - 1)("CANTIDAD") = drArticulos.Item(dcFechas.ColumnName)
                        dtFecha.Rows(dtFecha.Rows.Count - 1)("FALTANTES") = drArticulos.Item("FALTANTES")
                        dtFecha.Rows(dtFecha.Rows.Count - 1)("COBRO") = Format(Math.Round(CDbl(drArticulos.Item("COBRO")), 2), "$##,##0.00")

                    End If
                Next
            Else
                For Each dcFechas As DataColumn In dt.Columns
                    If IsDate(dcFechas.ColumnName) Then
                        dtFecha.Rows.Add()
                        dtFecha.Rows(dtFecha.Rows.Count - 1)("CLAVE") = "ZZZZZ"
                        dtFecha.Rows(dtFecha.Rows.Count - 1)("NOMBRE") = drArticulos.Item("NOMBRE")

                        mifechaString = dcFechas.ColumnName
                        fechaPart = mifechaString.Split("-")
                        dtFecha.Rows(dtFecha.Rows.Count - 1)("FECHA") = fechaPart(2) & "-" & fechaPart(1) & "-" & fechaPart(0)
                        dtFecha.Rows(dtFecha.Rows.Count - 1)("CANTIDAD") = drArticulos(dcFechas.ColumnName)
                        dtFecha.Rows(dtFecha.Rows.Count - 1)("COBRO") = Format(Math.Round(CDbl(drArticulos.Item("COBRO")), 2), "$##,##0.00")
                    End If
                Next
            End If
        Next

        Return dtFecha
    End Function


#End Region

#Region "Compensar: Cruzada Automatica"

    ''' <summary>
    ''' Needs rows in the grid and an armed bCompensar. Runs the one-day pass first and the
    ''' cross-article pass second, so same-day offsets between articles use what remains after each
    ''' article has been offset against its own neighbouring days.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles btnCompensar.Click
        If gridInventarios.Rows.Count > 0 Then
            If bCompensar Then 'Inicia el proceso de compensaciones automaticas y asi monstrarlas en el grid
                compensacionAutomatica_1Dia()
                compensacionAutomaticaCruzada() 'Funcion para agrupar las compensaciones similares de articulos con sabores repetidos
                bCompensar = False 'Unas vez compensado el inventario, se vuelve a apagar la bandera para no permitir  compensar 2 veces
                bImprimir = True 'Enciende la bandera que permite imprimir las compensaciones
                bCompensado = True
            Else
                ShowMsg("LOS REGISTROS YA HAN SIDO COMPENSADOS")
            End If
        Else
            ShowMsg("NO HAY REGISTROS PARA REALIZAR COMPENSACIÓN")
        End If
    End Sub

    ''' <summary>
    ''' Loads the configured article groups, keeps for each group only its ids marked cobro=1, and
    ''' runs same-day offsets on the grid's bound table. Totals and colors are refreshed afterwards,
    ''' and only if at least one group had matching articles.
    ''' </summary>
    Private Sub compensacionAutomaticaCruzada()
        'Consulta en la tabla configuraciones los grupos de articulos que harán compensacion entre sí
        Dim tablaDeArticulos As New DataTable
        Dim dtInventario As New DataTable
        Dim alArticulos As New ArrayList
        Dim gruposDeArticulos() As String = buscarGruposParaCompCruzada()
        Try
            For i = 0 To gruposDeArticulos.Length - 1
                ' Each group string goes straight inside IN (...), so it must be a comma-separated
                ' list of article ids.
                tablaDeArticulos = cnx.DataTable("SELECT id_articulo FROM articulo WHERE cobro=1 AND id_articulo IN (" & gruposDeArticulos(i) & ");")

                If tablaDeArticulos.Rows.Count > 0 Then
                    alArticulos.Add(tablaDeArticulos)
                End If
            Next
            If alArticulos.Count > 0 Then
                'codigo compensacion cruzada de diferentes articulos en el grid
                dtInventario = gridInventarios.DataSource
                prepararCompensacionCruzada(alArticulos, dtInventario)
                llenadoDeFaltantesAutomatico()
                pintarCeldasCompensadasCruzadas()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "compensacionAutomaticaCruzada()")
            ShowMsg("ERROR HACER EL PROCESO DE COMPENSACION CRUZADA.")
        End Try
    End Sub

    ''' <summary>
    ''' Reads VALOR from the configuration row whose name contains the cross-compensation label and
    ''' splits it on "|", one group per element. Example: "1,2,3|7,8" gives {"1,2,3", "7,8"}. On
    ''' error it logs, shows a message and returns two empty strings.
    ''' </summary>
    Private Function buscarGruposParaCompCruzada() As String()
        Dim gruposDeArticulos As String
        Try
            gruposDeArticulos = cnx.DevolverCAMPO(Me.Name, "SELECT VALOR FROM CONFIGURACIONESAUDITORIA WHERE CONFIGURACION LIKE '%ARTICULOS COMPENSACION CRUZADA%';")
            Dim strArray() As String = gruposDeArticulos.Split("|")
            Return strArray
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "buscarGruposParaCompCruzada()")
            ShowMsg("ERROR AL BUSCAR LOS GRUPOS DE ARTICULOS DE COMPENSACION CRUZADA.")
            Dim strArray() As String = {"", ""}
            Return strArray
        End Try
    End Function

    ''' <summary>
    ''' For each group, joins its article ids with commas, selects the matching rows from the
    ''' inventory table and offsets them against one another. Example: ids 4 and 9 give the filter
    ''' id_articulo IN (4,9). Only non-empty tables reach this method, so the list is never empty.
    ''' </summary>
    Private Sub prepararCompensacionCruzada(ByVal alArticulos As ArrayList, ByVal dtInventario As DataTable)
        'Se recorre cada arraylist con los grupos de articulos para filtrar los datos del DT 
        Dim dtSelect As New DataTable
        Dim strfiltro As String
        Dim drFiltro() As DataRow
        Try
            For i = 0 To alArticulos.Count - 1
                strfiltro = ""
                dtSelect = alArticulos.Item(i)

                'Preparar los articulos para el filtro 
                For Each drSelect As DataRow In dtSelect.Rows
                    strfiltro += drSelect.Item("id_articulo") & ","
                Next
                'se hace el filtro malabarista
                drFiltro = dtInventario.Select("id_articulo IN (" & strfiltro.TrimEnd(","c) & ")")
                calcularCruzada_MismoDia(drFiltro)
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "prepararCompensacionCruzada()")
            ShowMsg("ERROR AL BUSCAR LOS GRUPOS DE ARTICULOS DE COMPENSACION CRUZADA.")
        End Try
    End Sub

    ''' <summary>
    ''' Compares every pair of the group's rows once (i before y, in selection order) on each date
    ''' column where both cells are non-null, offsetting opposite signs on the same day. Example: A
    ''' -3, B 2, C 4 becomes A -1, B 0, then A 0, C 3, and B at zero is skipped. The loop variables
    ''' x and y are local and shadow the form's fields, which stay untouched.
    ''' </summary>
    Private Sub calcularCruzada_MismoDia(ByVal dr() As DataRow)
        Try
            If dr.Length > 0 Then 'Solo si existe informacion enviada en el datatable se realizan operaciones con la informacion
                For i = 0 To dr.Length - 1 'Recorre dataRows a DataTables
                    For y As Integer = i + 1 To dr.Length - 1 'Para articulos ( ver en cual columna me encuentro y el valor de la celda)
                        For x As Integer = 0 To dr(i).Table.Columns.Count - 1 'recorrer los datatables en busca de las columnas con fechas
                            If IsDate(dr(i).Table.Columns(x).ColumnName) AndAlso Not dr(i)(x) Is DBNull.Value AndAlso Not dr(y)(x) Is DBNull.Value Then 'ver que la columna sea una fecha 
                                ' A zero or empty cell has nothing to offset.
                                If dr(i)(x) = 0 Then
                                ElseIf dr(i)(x) < 0 And dr(y)(x) > 0 Then
                                    celdasPrimeraNegativaSegundaPositivaNCruzada_MismoDias(dr(i), dr(y), x)
                                ElseIf dr(i)(x) > 0 And dr(y)(x) < 0 Then
                                    celdasPrimeraPositivaSegundaNegativaCruzada_MismoDia(dr(i), dr(y), x)
                                End If
                            End If
                        Next
                    Next
                Next
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "calcularCruzada_MismoDia()")
            ShowMsg("ERROR AL CALCULAR LAS COMPENSACIONES CRUZADAS.")
        End Try
    End Sub

    ''' <summary>
    ''' Same-day version of the positive-then-negative offset, working on DataRows without painting:
    ''' 4 and -1 give 3 and 0, and 1 and -4 give 0 and -3.
    ''' </summary>
    Private Sub celdasPrimeraPositivaSegundaNegativaCruzada_MismoDia(ByVal art1 As DataRow, ByVal art2 As DataRow, ByVal columna As Integer)
        'Metodo para compensar las celdas que tengan valor positivo seguido de una celda con valor negativo y viceversa
        Try
            art2.Item(columna) *= -1
            If art1.Item(columna) > art2.Item(columna) Then
                art1.Item(columna) = Math.Round(CDbl(art1.Item(columna)) - CDbl(art2.Item(columna)), 2)
                art2.Item(columna) = 0
            ElseIf art1.Item(columna) < art2.Item(columna) Then
                art2.Item(columna) = Math.Round(CDbl(art2.Item(columna)) - CDbl(art1.Item(columna)), 2)
                art1.Item(columna) = 0
                art2.Item(columna) *= -1
            Else
                art1.Item(columna) = 0
                art2.Item(columna) = 0
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "celdasPrimeraPositivaSegundaNegativa_2Dias()")
        End Try
    End Sub
    ''' <summary>
    ''' Same-day version of the negative-then-positive offset: -5 and 2 give -3 and 0, and -2 and 5
    ''' give 0 and 3; the pair's sum is kept.
    ''' </summary>
    Private Sub celdasPrimeraNegativaSegundaPositivaNCruzada_MismoDias(ByVal art1 As DataRow, ByVal art2 As DataRow, ByVal columna As Integer)
        'Metodo que cambia las celdas de compensacion de dos columnas continuas de negativos a positivos o viceversa
        Try
            art1.Item(columna) *= -1
            If art1.Item(columna) > art2.Item(columna) Then
                art1.Item(columna) = Math.Round(CDbl(art1.Item(columna)) - CDbl(art2.Item(columna)), 2)
                art2.Item(columna) = 0
                art1.Item(columna) *= -1
            ElseIf art1.Item(columna) < art2.Item(columna) Then
                art2.Item(columna) = Math.Round(CDbl(art2.Item(columna)) - CDbl(art1.Item(columna)), 2)
                art1.Item(columna) = 0
            Else
                art1.Item(columna) = 0
                art2.Item(columna) = 0
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "celdasPrimeraNegativaSegundaPositiva_2Dias()")
        End Try
    End Sub

    ''' <summary>
    ''' Recolors date columns by sign after the cross pass: green for surplus, orange-red for
    ''' shortage, white on black for zero. Scanning a column stops at its first null cell, so cells
    ''' below it keep their earlier colors.
    ''' </summary>
    Private Sub pintarCeldasCompensadasCruzadas()
        'Metodo para colorear las celdas compensadas 
        For Each columnas As DataGridViewTextBoxColumn In gridInventarios.Columns
            If IsDate(columnas.Name) Then
                For Each fila As DataGridViewRow In gridInventarios.Rows
                    If fila.Cells(columnas.Name).Value Is DBNull.Value Or fila.Cells(columnas.Name).Value Is Nothing Then
                        Exit For
                    ElseIf fila.Cells(columnas.Name).Value > 0 Then
                        fila.Cells(columnas.Name).Style.BackColor = Color.Green
                    ElseIf fila.Cells(columnas.Name).Value < 0 Then
                        fila.Cells(columnas.Name).Style.BackColor = Color.OrangeRed
                    Else
                        fila.Cells(columnas.Name).Style.BackColor = Color.White
                        fila.Cells(columnas.Name).Style.ForeColor = Color.Black
                    End If
                Next
            End If
        Next
    End Sub

#End Region


End Class
