' Builds a lot traceability report and shows it as nested panels in a SuperGrid. On request it
' loads lots, either one lot by id or all lots created in a date range, plus the articles tied to
' each lot and the barcode detail from a stored procedure, into one DataSet joined by two
' relations. The load runs on a worker thread started by TSGenerar_Click, which shows the progress
' panel; the grid's DataBindingComplete handler, or the load's error handler, later marshals
' Progress(False) back to the form to hide it and reveal the export and clear buttons.
' TSExcel_Click then walks the shared _DataSet in nested loops and writes a flat worksheet through
' Excel automation. Limpiar resets the inputs and unbinds the grid before a new load.
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports System.Threading
Imports Excel = Microsoft.Office.Interop.Excel

Namespace SuperGridDemo
    Public Class DemoMasterDetail
        ''' <summary>
        ''' Delegate shape for Progress so it can be passed to Control.Invoke from the worker
        ''' thread.
        ''' </summary>
        Public Delegate Sub Panel(ByVal Stado As Boolean)
        Dim funciones As New ClassFunciones
        Dim cnx As New ClassConexion
        Dim Hilo As Thread
        ''' <summary>
        ''' Bound once to Progress; Me.Invoke(Firma, False) runs it on the UI thread, which owns the
        ''' progress controls.
        ''' </summary>
        Dim Firma As New Panel(AddressOf Progress)
        ''' <summary>
        ''' Filled by each BindCustomerData run and kept afterwards as the source for the Excel
        ''' export; table order is Lote (0), articulo (1), codigos (2), then any further result sets
        ''' from the stored procedure.
        ''' </summary>
        Dim _DataSet As DataSet
        ''' <summary>
        ''' Two-colour group-by row background for the top-level Lote panel; the other two
        ''' backgrounds go to the article and code panels in their Customize methods.
        ''' </summary>
        Private _Background1 As New DevComponents.DotNetBar.SuperGrid.Style.Background(Color.White,
                                        Color.FromArgb(238, 244, 251), 45)
        Private _Background2 As New DevComponents.DotNetBar.SuperGrid.Style.Background(Color.FromArgb(249, 249, 234))
        Private _Background3 As New DevComponents.DotNetBar.SuperGrid.Style.Background(Color.FromArgb(255, 247, 250))

        Public Sub New()
            InitializeComponent()
            ' Grid setup must follow InitializeComponent, which creates superGridControl1.
            InitializeGrid()
        End Sub
        Private Sub InitializeGrid()
            Dim gridPanel As DevComponents.DotNetBar.SuperGrid.GridPanel = Me.superGridControl1.PrimaryGrid
            gridPanel.Name = "Lote"
            gridPanel.ShowToolTips = True
            gridPanel.MinRowHeight = 20
            ' Columns are generated from the bound tables, so the Customize methods address
            ' columns by their position in each query's select list.
            gridPanel.AutoGenerateColumns = True
            gridPanel.DefaultVisualStyles.GroupByStyles.Default.Background = Me._Background1
            gridPanel.SelectionGranularity = SelectionGranularity.Cell
            AddHandler superGridControl1.CellValueChanged, AddressOf Me.SuperGridControl1CellValueChanged
            AddHandler superGridControl1.GetCellStyle, AddressOf Me.SuperGridControl1GetCellStyle
            AddHandler superGridControl1.DataBindingComplete, AddressOf Me.SuperGridControl1DataBindingComplete
        End Sub
        ''' <summary>
        ''' Runs on the worker thread. The lot filter comes from lblID_lote, which holds the
        ''' selected lot's id, not from the lot number shown in txtLote.
        ''' </summary>
        Private Sub BindCustomerData()
            Dim daCustomers As New MySqlDataAdapter
            Dim SQL, Where As String
            Dim i As Integer
            Dim Relacion As DataRelation

            ' i becomes the @tipo argument of RTrazabilidad: 1 for a single-lot search, 2 for a
            ' date-range search.
            If rbLote.Checked Then
                Where = "and imd.id_lote = " & lblID_lote.Text
                i = 1
            Else
                Where = ""
                i = 2
            End If

            SQL = "select imd.id_codigobarra, imd.id_lote, " _
            & "s.nombre, s2.nombre, imd.fechaalta as 'fecha', imd.id_articulo, " _
            & "imd.cantidad, im.tabla as MOVIMIENTO, im.id_tabla from inventariomovimiento im inner Join inventariomovimientodetalle " _
            & "imd ON (im.ID_INVENTARIOMOVIMIENTO = imd.ID_INVENTARIOMOVIMIENTO and im.id_sucursal = imd.id_sucursal) " _
            & "inner join tipomovimientoinventario tmi ON im.id_tipomovimientoinventario = tmi.id_tipomovimientoinventario " _
            & "inner Join lote l ON imd.ID_lote = l.id_lote inner join sucursal s ON " _
            & "im.id_sucursal = s.id_sucursal left join sucursal s2 on im.id_sucursalreferencia = s2.id_sucursal where " _
            & "(imd.id_codigobarra is not null or imd.id_codigobarra <> '') and imd.id_lote is not null " & Where & ";"

            ' Where is reused for the lot query. Date mode compares only the date part of
            ' fechaalta, and BETWEEN includes both ends, so a start and end on the same day return
            ' that day's lots.
            If rbLote.Checked Then Where = "where id_lote = @id_lote" Else Where = " where date(fechaalta) between @inicio and @fin"

            ' A fresh DataSet on each run, so tables and relations from an earlier search never
            ' collide with the names added below.
            _DataSet = New DataSet

            Try
                ' Lote keeps id_lote as column 0; the relations and the export depend on that
                ' position.
                daCustomers = cnx.DataAdapter("select id_lote,num_lote as LOTE,fechaalta as FECHA from lote " & Where & ";")
                If rbLote.Checked Then
                    daCustomers.SelectCommand.Parameters.AddWithValue("@id_lote", lblID_lote.Text)
                Else
                    daCustomers.SelectCommand.Parameters.AddWithValue("@inicio", funciones.ConvertirFechaaMysql(dtpInicio.Value.Date))
                    daCustomers.SelectCommand.Parameters.AddWithValue("@fin", funciones.ConvertirFechaaMysql(dtpFin.Value.Date))
                End If
                daCustomers.Fill(_DataSet, "Lote")

                ' Grouping by article and lot gives one row per (id_articulo, id_lote) pair, which
                ' relation "2" needs because it puts a unique constraint on that pair. This query
                ' is not filtered by the chosen lots, so rows for other lots have no parent in the
                ' grid.
                Dim daOrders As New MySqlDataAdapter("select cb.id_articulo, cb.id_lote, a.NOMBRE, FAMILIA from codigobarra cb inner join " _
            & "articulo a on cb.id_articulo = a.id_articulo inner join familia f on a.id_familia = f.id_familia inner join lote l on " _
            & "cb.id_lote = l.id_lote group by cb.id_articulo,cb.id_lote;", cnx.conexion)

                daOrders.Fill(_DataSet, "articulo")

                ' In date mode Limpiar has emptied the label, so "0" is sent as the lot id; the
                ' update goes through Invoke because the label belongs to the UI thread.
                If lblID_lote.Text = "" Then lblID_lote.Invoke(New System.Windows.Forms.MethodInvoker(Sub() lblID_lote.Text = "0"))

                ' When the procedure returns more than one result set, Fill names them codigos,
                ' codigos1 and so on; the export reads the second one as Tables(3).
                Dim daOrders1 As New MySqlDataAdapter("call RTrazabilidad(@id_lote, @tipo);", cnx.conexion)
                daOrders1.SelectCommand.Parameters.AddWithValue("@id_lote", lblID_lote.Text)
                daOrders1.SelectCommand.Parameters.AddWithValue("@tipo", i)

                daOrders1.Fill(_DataSet, "codigos")

                ' Created without constraints, so duplicate lot ids in Lote, or articles whose lot
                ' is not in Lote, do not make the add fail.
                _DataSet.Relations.Add("1", _DataSet.Tables("Lote").Columns("id_lote"), _DataSet.Tables("articulo").Columns("id_lote"), False)
                ' The parent key (id_articulo, id_lote) of articulo is matched to columns 1 and 0
                ' of codigos, in that order. This constructor creates constraints: the pair must
                ' be unique in articulo, and every pair in codigos must exist there, or Add throws
                ' and the catch below reports the load as failed.
                Relacion = New DataRelation("2", New DataColumn() {_DataSet.Tables(1).Columns(0), _DataSet.Tables(1).Columns(1)}, New DataColumn() {_DataSet.Tables(2).Columns(1), _DataSet.Tables(2).Columns(0)})
                _DataSet.Relations.Add(Relacion)

                ' Binding is marshalled to the UI thread; DataMember "Lote" makes that table the
                ' top panel, and the relations supply the nested levels.
                Me.Invoke(New System.Windows.Forms.MethodInvoker(Sub()
                                                                     superGridControl1.PrimaryGrid.DataSource = _DataSet
                                                                     superGridControl1.PrimaryGrid.DataMember = "Lote"
                                                                 End Sub))

            Catch ex As Exception
                ShowMessage.ShowMsg("Error al cargar el informe", ShowMsgImage.Critical)
                ' Only the exception message is logged, with the form name and this method's name
                ' as context.
                cnx.Log(ex.Message, Me.Name, "BindCustomerData")
                ' A window closed during the load has no handle left to run Progress on.
                If Me.IsHandleCreated Then Me.Invoke(Firma, False)
            End Try
        End Sub

        Private Sub SuperGridControl1CellValueChanged(ByVal sender As Object, ByVal e As GridCellValueChangedEventArgs)
            Dim gridPanel As GridPanel = e.GridPanel

            If gridPanel.Name.Equals("codigos") Then
            End If
        End Sub
        ''' <summary>
        ''' Applied to each cell as it is styled: in the Lote panel, a cell in a column named
        ''' "ContactTitle" whose value is "Owner" gets red text, and every other cell keeps its
        ''' style.
        ''' </summary>
        Private Sub SuperGridControl1GetCellStyle(ByVal sender As Object, ByVal e As GridGetCellStyleEventArgs)
            Dim gridPanel As GridPanel = e.GridPanel
            If gridPanel.Name.Equals("Lote") Then
                If e.GridCell.GridColumn.Name.Equals("ContactTitle") Then
                    If CType(e.GridCell.Value, String).Equals("Owner") Then
                        Dim style As VisualStyle = CType(e.Style, VisualStyle)
                        style.TextColor = Color.Red
                    End If
                End If
            End If
        End Sub
        ''' <summary>
        ''' Runs for each panel that finishes binding. Every run hides the progress panel through
        ''' Firma, which has no further effect once it is hidden, then shows the group-by row and
        ''' styles the panel according to the table it shows.
        ''' </summary>
        Private Sub SuperGridControl1DataBindingComplete(ByVal sender As Object, ByVal e As GridDataBindingCompleteEventArgs)
            Dim gridPanel As GridPanel = e.GridPanel
            Me.Invoke(Firma, False)
            gridPanel.GroupByRow.Visible = True
            ' A panel whose DataMember matches none of the three table names gets only the
            ' group-by row.
            Select Case gridPanel.DataMember
                Case "Lote"
                    CustomizeCustomerPanel(gridPanel)
                Case "articulo"
                    CustomizeOrdersPanel(gridPanel)
                Case "codigos"
                    CustomizeDetailsPanel(gridPanel)
            End Select
        End Sub
        ''' <summary>
        ''' Expects the Lote columns id_lote, LOTE and FECHA in that order.
        ''' </summary>
        Private Sub CustomizeCustomerPanel(ByVal panel As GridPanel)
            ' Keeps the id column in view while scrolling horizontally.
            panel.FrozenColumnCount = 1
            panel.ColumnHeader.RowHeight = 30

            panel.Columns(0).Width = 200
            panel.Columns(1).Width = 300
            panel.Columns(2).Width = 300
            panel.Columns(0).GroupBoxEffects = GroupBoxEffects.None
            panel.Columns(0).HeaderText = "IDENTIFICADOR"
            ' Shows placeholder text instead of an empty cell when a lot has no number.
            panel.Columns("LOTE").NullString = "<no locale>"
            panel.Columns(0).CellStyles.Default.Background = New Background(Color.AliceBlue)

            ' Makes every column read-only and colours even-indexed columns light yellow and odd
            ' ones white.
            For count As Integer = 0 To panel.Columns.Count - 1
                panel.Columns(count).ReadOnly = True
                If count Mod 2 = 0 Then
                    panel.Columns(count).CellStyles.Default.Background = New Background(Color.LightYellow)
                Else
                    panel.Columns(count).CellStyles.Default.Background = New Background(Color.White)
                End If
            Next
            Dim col As GridColumn
            ' Multiple sort mode allows sorting by several columns at once.
            For Each col In panel.Columns
                col.ColumnSortMode = ColumnSortMode.Multiple
            Next col
        End Sub
        ''' <summary>
        ''' Expects the articulo columns id_articulo, id_lote, NOMBRE and FAMILIA.
        ''' </summary>
        Private Sub CustomizeOrdersPanel(ByVal panel As GridPanel)
            panel.ShowRowGridIndex = True
            panel.ShowRowDirtyMarker = True
            panel.ColumnHeader.RowHeight = 30
            panel.Columns(0).HeaderText = "IDENTIFICADOR"
            panel.Columns(0).Width = 200
            panel.Columns(2).Width = 350
            panel.Columns(3).Width = 200
            ' Hides id_lote, which only links the row to its parent lot.
            panel.Columns(1).Visible = False
            panel.Columns(0).CellStyles.Default.Background = New Background(Color.Beige)
            ' An empty caption still gives the panel a caption bar, left-aligned further down.
            panel.Caption = New GridCaption
            panel.Caption.Text = ""

            ' Same alternating scheme; these columns are not made read-only, unlike those of the
            ' lot and code panels.
            For item As Integer = 0 To panel.Columns.Count - 1
                If item Mod 2 = 0 Then
                    panel.Columns(item).CellStyles.Default.Background = New Background(Color.LightYellow)
                Else
                    panel.Columns(item).CellStyles.Default.Background = New Background(Color.White)
                End If
            Next

            panel.DefaultVisualStyles.CaptionStyles.Default.Alignment = DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleLeft
            panel.DefaultVisualStyles.GroupByStyles.Default.Background = Me._Background2
        End Sub
        ''' <summary>
        ''' Indexes follow the column order of RTrazabilidad's first result set, which the grid
        ''' generates automatically; columns 0, 1 and 4 are hidden.
        ''' </summary>
        Private Sub CustomizeDetailsPanel(ByVal panel As GridPanel)
            panel.ColumnHeader.RowHeight = 30
            panel.Columns(1).HeaderText = "CÓDIGO"
            panel.Columns(0).Visible = False
            panel.Columns(1).Visible = False
            panel.Columns(4).Visible = False
            panel.Columns(2).Width = 250
            panel.Columns(3).Width = 150
            panel.Columns(5).Width = 200
            panel.Columns(6).Width = 200
            panel.Columns(7).Width = 250
            ' Column 9 is sized only when the result set has at least ten columns, so a shorter
            ' result does not fail here.
            If panel.Columns.Count > 9 Then
                panel.Columns(9).Width = 150
            End If

            ' Needs a column named id_lote in that result set, because this lookup is by name,
            ' unlike the widths above.
            panel.Columns("id_lote").CellStyles.Default.Alignment = DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleLeft
            panel.DefaultVisualStyles.CaptionStyles.Default.Alignment = DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleLeft
            ' Cells default to right alignment; id_lote is set to left alignment above.
            panel.DefaultVisualStyles.CellStyles.Default.Alignment = DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleRight
            panel.DefaultVisualStyles.GroupByStyles.Default.Background = Me._Background3

            For count As Integer = 0 To panel.Columns.Count - 1
                panel.Columns(count).ReadOnly = True
                If count Mod 2 = 0 Then
                    panel.Columns(count).CellStyles.Default.Background = New Background(Color.LightYellow)
                Else
                    panel.Columns(count).CellStyles.Default.Background = New Background(Color.White)
                End If
            Next
        End Sub
        Private Sub CustomizeDetails(ByVal panel As GridPanel)
            panel.ColumnHeader.RowHeight = 30
            panel.Columns(0).HeaderText = "IDENTIFICADOR"
            panel.Columns(1).HeaderText = "LOTE"
            panel.Columns(2).HeaderText = "SUCURSAL SALIDA"
            panel.Columns(3).HeaderText = "SUCURSAL DESTINO"
            panel.Columns(4).HeaderText = "FECHA DE SALIDA"
            panel.Columns(6).HeaderText = "CANTIDAD"

            panel.Columns(0).Width = 200
            panel.Columns(1).Visible = False
            panel.Columns(2).Width = 200
            panel.Columns(3).Width = 200
            panel.Columns(4).Width = 200
            panel.Columns(5).Visible = False
            panel.Columns(6).Width = 150
            panel.Columns(7).Width = 150
            panel.Columns(8).Visible = False

            panel.Columns("id_codigobarra").CellStyles.Default.Alignment = DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleLeft
            panel.DefaultVisualStyles.CaptionStyles.Default.Alignment = DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleLeft
            panel.DefaultVisualStyles.CellStyles.Default.Alignment = DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleRight
            panel.DefaultVisualStyles.GroupByStyles.Default.Background = Me._Background3

            For count As Integer = 0 To panel.Columns.Count - 1
                If count Mod 2 = 0 Then
                    panel.Columns(count).CellStyles.Default.Background = New Background(Color.LightYellow)
                Else
                    panel.Columns(count).CellStyles.Default.Background = New Background(Color.White)
                End If
            Next

            UpdateDetailsFooter(panel)
        End Sub
        Private Sub UpdateDetailsFooter(ByVal panel As GridPanel)
            If panel.Footer Is Nothing Then
                panel.Footer = New GridFooter()
            End If
            Dim totalValue As Decimal = TotalRows(panel.Rows)
            panel.Footer.Text = String.Format("Cantidad Total <font color=""Green""><i>{0}</i></font>", totalValue)
        End Sub
        Private Function TotalRows(ByVal rows As IEnumerable(Of GridElement)) As Decimal
            Dim retVal As Decimal = Decimal.Zero
            For Each elem As GridContainer In rows
                If TypeOf elem Is GridRow Then
                    Dim row1 As GridRow = CType(elem, GridRow)
                    Dim cantidad As Decimal = IIf(row1(6).Value Is Nothing, Decimal.Zero, row1(6).Value)
                    Dim OrderQty As Short = Fix(IIf(row1(6).Value Is Nothing, Decimal.Zero, row1(6).Value))
                    retVal += cantidad
                End If
                If elem.Rows.Count > 0 Then
                    retVal += TotalRows(elem.Rows)
                End If
            Next elem
            Return retVal
        End Function

        Private Sub DemoMasterDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
            Me.Dispose()
            Me.Close()
        End Sub
        ''' <summary>
        ''' Clears the grid, checks the dates, starts the load on a worker thread and then shows the
        ''' progress panel.
        ''' </summary>
        Private Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            Limpiar()
            If dtpInicio.Value > dtpFin.Value Then
                ShowMessage.ShowMsg("La fecha de Inicio no puede ser mayor a la Final. Favor de Verificar", ShowMsgImage.Alert)
            Else
                Hilo = New Thread(AddressOf BindCustomerData)
                Hilo.Start()
                Progress(True)
            End If
        End Sub
        ''' <summary>
        ''' Switching mode clears the current results and enables only the input panel for the
        ''' chosen mode.
        ''' </summary>
        Private Sub rbLote_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLote.CheckedChanged
            Limpiar()

            If rbLote.Checked Then
                Panel1.Enabled = True
                Panel2.Enabled = False
            ElseIf rbFecha.Checked Then
                Panel2.Enabled = True
                Panel1.Enabled = False
            End If
        End Sub
        ''' <summary>
        ''' Same logic as rbLote_CheckedChanged, so a change on either button updates the panels.
        ''' </summary>
        Private Sub rbFecha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFecha.CheckedChanged
            Limpiar()

            If rbLote.Checked Then
                Panel1.Enabled = True
                Panel2.Enabled = False
            ElseIf rbFecha.Checked Then
                Panel2.Enabled = True
                Panel1.Enabled = False
            End If
        End Sub
        ''' <summary>
        ''' Returns the form to its pre-search state: empties the lot inputs, shows only the
        ''' generate button, and unbinds the grid and removes its columns so the next binding
        ''' generates them again.
        ''' </summary>
        Public Sub Limpiar()
            txtLote.Text = ""
            lblID_lote.Text = ""
            TSGenerar.Visible = True
            TSLimpiar.Visible = False
            TSExcel.Visible = False
            superGridControl1.DataBindings.Clear()
            superGridControl1.PrimaryGrid.DataSource = Nothing
            superGridControl1.PrimaryGrid.Columns.Clear()
        End Sub
        ''' <summary>
        ''' Loads every lot and hands it, with lblID_lote and txtLote, to
        ''' ClassBusquedas.MuestraArticulo. Only MySqlException is caught and logged; other
        ''' exceptions reach the caller.
        ''' </summary>
        Private Sub BusquedaPrincipalSecundaria()
            Dim SQL As String = ""
            Try
                ClassBusquedas.MuestraArticulo(cnx.DataTable("select id_lote as IDENTIFICADOR,num_lote as LOTE,FECHAALTA as FECHA from lote;"), lblID_lote, txtLote, 0, 1, Me, 5, Nothing, 2)
            Catch sqlEx As MySqlException
                cnx.Log(sqlEx.Message, Me.Name, "BusquedaPrincipalSecundaria")
            End Try
        End Sub
        Private Sub btnBuscar_Lote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar_Lote.Click
            BusquedaPrincipalSecundaria()
        End Sub
        ''' <summary>
        ''' True starts the spinner; False stops it and swaps the toolbar to the export and clear
        ''' buttons. Called directly on the UI thread and through Firma from the worker.
        ''' </summary>
        Private Sub Progress(ByVal Bandera As Boolean)
            If Bandera Then
                CircularProgress.IsRunning = True
                PanelProgress.Visible = True
            Else
                CircularProgress.IsRunning = False
                PanelProgress.Visible = False
                TSExcel.Visible = True
                TSLimpiar.Visible = True
                TSGenerar.Visible = False
            End If
        End Sub
        Private Sub TSGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGenerar.Click
            ' Ignores the click while an earlier load is still running, so this button does not
            ' start a second fill of _DataSet over a running one.
            If Hilo IsNot Nothing AndAlso Hilo.IsAlive Then Exit Sub
            If rbFecha.Checked = True Then
                ' Date mode clears first. Lot mode must not, because Limpiar would empty
                ' lblID_lote, the id the load filters on.
                Limpiar()
                ' Equal dates pass; only a start date after the end date is rejected.
                If dtpInicio.Value > dtpFin.Value Then
                    ShowMessage.ShowMsg("La fecha de Inicio no puede ser mayor a la Final. Favor de Verificar", ShowMsgImage.Alert)
                    Exit Sub
                End If
                Hilo = New Thread(AddressOf BindCustomerData)
                Hilo.Start()
                ' Progress(True) follows Start. The worker reaches the form only through Invoke,
                ' which waits for the UI thread, so Progress(False) cannot run before this handler
                ' returns.
                Progress(True)
            ElseIf rbLote.Checked Then
                ' Lot mode needs a lot chosen through the search, shown in txtLote.
                If txtLote.Text = "" Then Exit Sub
                Hilo = New Thread(AddressOf BindCustomerData)
                Hilo.Start()
                Progress(True)
            End If
        End Sub
        Private Sub TSLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSLimpiar.Click
            Limpiar()
        End Sub
        Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
            Me.Dispose()
            Me.Close()
        End Sub
        ''' <summary>
        ''' The Excel instance exists before the file is chosen, so every exit path below quits it
        ''' and releases it through NAR.
        ''' </summary>
        Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click

            Dim appExcel As New Microsoft.Office.Interop.Excel.Application
            Dim libro As Microsoft.Office.Interop.Excel.Workbook
            Dim hoja As Microsoft.Office.Interop.Excel.Worksheet

            Dim contFilas As Integer = 0
            'inicializamos el contador de filas
            Dim contFilas1 As Integer = 0
            'inicializamos el contador de filas
            Dim contRegistroDetalleEnMasterDetail As Integer = 0
            ' contFilas, contFilas1 and contRegistroDetalleEnMasterDetail are always incremented
            ' together, so they hold the same value; contFilas2 holds the worksheet row of the
            ' latest code line.
            Dim contFilas2 As Integer = -1


            Dim dlg As New System.Windows.Forms.SaveFileDialog

            dlg.FileName = "Trazabilidad." & DateTime.Now
            dlg.Filter = "Archivo Excel | *.xlsx"
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Paths over 218 characters are turned down before any workbook is created.
                If dlg.FileName.Length > 218 Then
                    ShowMessage.ShowMsg("LA RUTA DE ACCESO ES DEMASIADO LARGA, LIMITE MAXIMO DE CARACTERES :218")
                    appExcel.Quit()
                    NAR(appExcel)
                    Exit Sub
                End If
            Else
                appExcel.Quit()
                NAR(appExcel)
                Exit Sub
            End If

            GC.Collect()
            Try
                'Libro
                libro = appExcel.Workbooks.Add
                'Hoja de datos
                hoja = libro.Worksheets.Add()
                ' Row 1 holds the headers: the column names for lot number and article name from
                ' the DataSet, two column names from the codes table, then fixed titles for the
                ' movement columns.
                hoja.Cells(1, 1) = _DataSet.Tables(0).Columns(1).ColumnName.ToString
                hoja.Cells(1, 2) = _DataSet.Tables(1).Columns(2).ColumnName.ToString
                hoja.Cells(1, 3) = _DataSet.Tables(2).Columns(2).ColumnName.ToString
                hoja.Cells(1, 4) = _DataSet.Tables(2).Columns(3).ColumnName.ToString
                hoja.Cells(1, 5) = "SUCURSAL SALIDA"
                hoja.Cells(1, 6) = "SUCURSAL DESTINO"
                hoja.Cells(1, 7) = "FECHA"
                hoja.Cells(1, 8) = "CANTIDAD"
                hoja.Cells(1, 9) = "MOVIMIENTO"
                Me.CircularProgress.IsRunning = True
                lblCircular.Text = "Exportando Información"
                Me.PanelProgress.Visible = True

                ' Each lot writes its number and each matching article its name; each matching
                ' code starts a new row, and its movements fill columns 5 to 9 of that same row.
                ' Example: a lot with one article that has two codes puts the lot and article in
                ' row 2 and the codes in rows 2 and 3. The counters reach 2, the end-of-lot
                ' increment makes them 3, row 4 stays empty and the next lot starts in row 5.
                For Each Row As System.Data.DataRow In _DataSet.Tables(0).Rows

                    hoja.Cells(contFilas + 2, 1) = Row(1)

                    For Each Row2 As System.Data.DataRow In _DataSet.Tables(1).Rows

                        ' An article belongs to the lot when its id_lote (column 1) equals the
                        ' lot's id_lote (column 0).
                        If Row(0) = Row2(1) Then
                            hoja.Cells(contFilas1 + 2, 2) = CStr(Row2(2))

                            For Each Row3 As System.Data.DataRow In _DataSet.Tables(2).Rows

                                ' A code matches the article when its column 5 equals the
                                ' article's lot and its column 1 equals the article id.
                                If Row2(1) = Row3(5) And Row2(0) = Row3(1) Then
                                    hoja.Cells(contRegistroDetalleEnMasterDetail + 2, 3) = CStr(Row3(2))
                                    hoja.Cells(contRegistroDetalleEnMasterDetail + 2, 4) = CStr(Row3(3))
                                    contFilas1 += 1
                                    contRegistroDetalleEnMasterDetail += 1
                                    contFilas += 1

                                    ' The counter was already incremented, so subtracting one
                                    ' points back at the row just written.
                                    contFilas2 = contRegistroDetalleEnMasterDetail - 1
                                    ' Movement rows come from the procedure's second result set
                                    ' and are matched on column 0; when several match, each writes
                                    ' to the same row and the last one remains.
                                    For Each Row4 As System.Data.DataRow In _DataSet.Tables(3).Rows
                                        If Row3(0) = Row4(0) Then

                                            hoja.Cells(contFilas2 + 2, 5) = CStr(Row4(2))
                                            hoja.Cells(contFilas2 + 2, 6) = CStr(Row4(3))
                                            hoja.Cells(contFilas2 + 2, 7) = CStr(Row4(4))
                                            hoja.Cells(contFilas2 + 2, 8) = CType(Row4(6), String)
                                            hoja.Cells(contFilas2 + 2, 9) = CType(Row4(7), String)

                                        End If

                                    Next

                                End If

                            Next

                        End If

                    Next
                    ' Leaves a blank row after each lot; a lot with no matching articles or codes
                    ' still moves the next lot down by one row.
                    contFilas1 += 1
                    contRegistroDetalleEnMasterDetail += 1
                    contFilas += 1
                Next


                ' Saves to the chosen path; the other arguments take Excel's defaults.
                libro.SaveAs(dlg.FileName, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Excel.XlSaveAsAccessMode.xlNoChange, Type.Missing, Type.Missing, Type.Missing, Type.Missing, Type.Missing)
                Me.CircularProgress.IsRunning = False
                Me.PanelProgress.Visible = False

                ' Yes leaves Excel running and visible with the workbook open and releases only
                ' the COM references; No closes Excel.
                If ShowMessage.ShowMsg("LA EXPORTACIÓN A EXCEL SE HA CONCRETADO CORRECTAMENTE", "¿DESEA VISUALIZAR EL ARCHIVO GENERADO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    appExcel.Application.Visible = True
                    NAR(libro)
                    NAR(appExcel)
                Else
                    NAR(libro)
                    appExcel.Quit()
                    NAR(appExcel)
                End If


            Catch ex As Exception
                ' On any failure while writing or saving, the progress panel is hidden and Excel
                ' is quit and released.
                cnx.Log(ex.Message, Me.Name, "TSExcel_Click")
                Me.CircularProgress.IsRunning = False
                Me.PanelProgress.Visible = False
                ShowMessage.ShowMsg("Error al exportar a Excel", ShowMsgImage.Critical)
                appExcel.Quit()
                NAR(appExcel)
            End Try
        End Sub
        ''' <summary>
        ''' Calls ReleaseComObject until the reference count reaches zero, so the runtime wrapper no
        ''' longer keeps the Excel object alive; any error during release is ignored.
        ''' </summary>
        Private Sub NAR(ByVal o As Object)
            Try
                While (System.Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0)
                End While
            Catch
            Finally
                o = Nothing
            End Try
        End Sub
    End Class
End Namespace
