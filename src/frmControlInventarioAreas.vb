' Shows a per-day inventory report for one selected area, as one read-only grid per date on its
' own tab, with export to Excel and printing through a Crystal report. A search runs
' btnBuscar_Click, then MostrarInventario, then crearTabsGrid once per day. crearTabsGrid has
' formatearGrid build the tab and its columns, then has llamarPA run two stored-procedure calls in
' one batch and bind the result. The fields dtg and dt track the grid on the selected tab, and the
' name filter and printing read from them. dtCorteDelDia holds the latest result and is replaced
' again when a tab is printed; the Crystal report object info is shared by every print.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Public Class frmControlInventarioAreas
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim busqueda As New ClassBusquedas

    ''' <summary>
    ''' dtg and dt point at the grid on the selected tab and at a table copied from it, and
    ''' currentTab refreshes both. While tabs are being built, crearTabsGrid also reassigns dtg to
    ''' each new grid.
    ''' </summary>
    Dim dtg As DataGridView
    Dim dt As DataTable
    ''' <summary>
    ''' Set by formatearGrid to the tab it creates last. currentTab declares a local with the same
    ''' name, so it leaves this field alone.
    ''' </summary>
    Friend WithEvents myTabPage As TabPage
    ''' <summary>
    ''' Holds the result of the last llamarPA call. Both print routines overwrite it with a table
    ''' rebuilt from a tab's grid, and TSImprimir_Click only offers printing while it has rows.
    ''' </summary>
    Dim dtCorteDelDia As New DataTable
    Dim dv As New DataTable("table")
    ''' <summary>
    ''' Mirrors ckbDiferencias and is sent as the last argument of every PACCorteDelDia call.
    ''' </summary>
    Dim bResultadosDiferencia As Boolean = False

    ''' <summary>
    ''' A single report instance for all printing, so each print must reset its text objects and
    ''' data source before showing it.
    ''' </summary>
    Dim info As New CrystalReportCorteDelDia
    ''' <summary>
    ''' Sets the startup defaults. Checking checkDiario and ckbDiferencias also raises their
    ''' CheckedChanged handlers when the value actually changes, which disables the line and type
    ''' filters and sets bResultadosDiferencia.
    ''' </summary>
    Private Sub frmControlInventarioAreas_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        rbEspecifica.Checked = True
        llenarcombo()
        TabControl1.TabPages.Clear()
        checkDiario.Checked = True
        cmbLinea.Enabled = False
        cmbTipoI.Enabled = False
        txtNombre.Clear()
        ckbDiferencias.Checked = True
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        ' Drops the last result before closing; Escape and Alt+F4 come through here as well via
        ' the KeyDown handler.
        dtCorteDelDia.Clear()
        Me.Close()
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Try
            ' The form is disabled and the wait worker is started before the dates are checked.
            ' For that reason the error exit, the success path and the catch each stop the wait,
            ' through cnx.detenerEspera or funciones.quitarSplashEspera.
            formulario = Me
            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()
            'Comprueba el rango de fechas
            If Format(Me.dtpFechaDesde.Value, "yyyy-MM-dd") > Format(Me.dtpFechaHasta.Value, "yyyy-MM-dd") Then
                ShowMessage.ShowMsg("La fecha desde no puede ser mayor a la fecha hasta")
                cnx.detenerEspera()
                Exit Sub
            Else
                Me.limpiar()
                MostrarInventario()
                funciones.quitarSplashEspera()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
            cnx.detenerEspera()
        End Try

    End Sub

    Private Sub dtpFecha_ValueChanged(sender As Object, e As EventArgs) Handles dtpFecha.ValueChanged
    End Sub

    ''' <summary>
    ''' Choosing another area switches back to single-date mode set to now, and locks the range
    ''' pickers.
    ''' </summary>
    Private Sub cmbArea_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbArea.SelectionChangeCommitted
        Me.rbEspecifica.Checked = True
        dtpFecha.Value = Now
        dtpFechaDesde.Value = Now
        dtpFechaDesde.Value = Now
        dtpFechaDesde.Enabled = False
        dtpFechaHasta.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs whenever this button's state changes, both when it is checked and when it is cleared.
    ''' It enables the single-date picker and resets both range pickers to now.
    ''' </summary>
    Private Sub rbEspecifica_CheckedChanged(sender As Object, e As EventArgs) Handles rbEspecifica.CheckedChanged
        dtpFecha.Enabled = True
        dtpFechaDesde.Enabled = False
        dtpFechaHasta.Enabled = False
        dtpFechaDesde.Value = Now
        dtpFechaHasta.Value = Now
    End Sub

    ''' <summary>
    ''' Range mode resets the single-date picker to now, disables it and enables both range pickers.
    ''' </summary>
    Private Sub rbRango_CheckedChanged(sender As Object, e As EventArgs) Handles rbRango.CheckedChanged
        dtpFecha.Value = Now
        dtpFecha.Enabled = False
        dtpFechaDesde.Enabled = True
        dtpFechaHasta.Enabled = True
    End Sub

    ''' <summary>
    ''' Sends every tab's grid to one Excel workbook, one sheet per tab, and then saves it under a
    ''' name built from the date mode.
    ''' </summary>
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        Try
            If Me.TabControl1.TabCount = 0 Then
                ShowMessage.ShowMsg("No hay datos que envíar a Excel")
                Exit Sub
            End If
            'Creamos el libro de Excel.
            Dim oExcel As Microsoft.Office.Interop.Excel.Application = funciones.crearAppExcel
            Dim oBooks As Microsoft.Office.Interop.Excel.Workbooks = funciones.crearLibrosExcel(oExcel)
            Dim oBook As Microsoft.Office.Interop.Excel.Workbook = funciones.crearLibroExcel(oBooks)

            Dim archivo As String = ""
            With funciones
                'Detecta cada TabPage del Tabcontrol1
                For Each page As TabPage In Me.TabControl1.TabPages
                    'Busca los objetos que contiene el TabControl1
                    For Each obj As Object In page.Controls
                        'Solo se envía a Excel lo que contenga la variable "obj" y sea de tipo DataGridView
                        If TypeOf obj Is DataGridView Then
                            ' The same application, workbook collection and workbook objects are
                            ' passed for every tab, together with the tab title (dd-MM-yyyy), the
                            ' progress bar and the percent label.
                            funciones.GridAExcelPestaña(obj, ProgressBarAreas, lblPorcentaje, oExcel, oBooks, oBook, page.Text, True)
                        End If
                    Next
                Next
                ' The file name shows the single date in specific mode; otherwise it shows both
                ' ends of the range, in dd-MM-yyyy.
                If rbEspecifica.Checked = True Then
                    archivo = "Inventario del día " & Format(dtpFecha.Value, "dd-MM-yyyy").ToString
                Else
                    archivo = "Inventario de los días " & Format(dtpFechaDesde.Value, "dd-MM-yyyy").ToString & " a " & Format(dtpFechaHasta.Value, "dd-MM-yyyy").ToString
                End If
                .GuardarLibroExcel(archivo, oExcel, oBooks, oBook)
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSExcel_Click")
        End Try
    End Sub

    Private Sub frmControlInventarioAreas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Alt+F4 or Escape triggers the Salir button so that its cleanup runs before the form
        ' closes.
        If (e.KeyCode = Keys.F4 And e.Modifiers = Keys.Alt) Or e.KeyCode = Keys.Escape Then
            Me.TSSalir.PerformClick()
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Filters the selected tab's grid on every keystroke, using the dt and dtg that currentTab
    ''' set. A non-empty string returned by the search is shown as an error.
    ''' </summary>
    Private Sub txtNombre_TextChanged(sender As Object, e As EventArgs) Handles txtNombre.TextChanged
        Dim rep As String = ""
        rep = ClassBusquedas.BuscarEnGridConDatatable(dt, txtNombre.Text, dtg)
        If rep <> "" Then
            MessageBox.Show(rep, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    ''' <summary>
    ''' Daily mode disables the line and type filters. llamarPA's daily branch does not use them
    ''' either; it only uses the name.
    ''' </summary>
    Private Sub checkDiario_CheckedChanged(sender As Object, e As EventArgs) Handles checkDiario.CheckedChanged
        If checkDiario.Checked = True Then
            cmbLinea.Enabled = False
            cmbTipoI.Enabled = False
        Else
            cmbLinea.Enabled = True
            cmbTipoI.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Loads the logo from the imagen rows with status 1. Because each row overwrites imglogo, the
    ''' last row returned wins, and with no rows imglogo keeps whatever it held before.
    ''' </summary>
    Private Sub frmControlInventarioAreas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim item As New DataTable
        item = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each i In item.Rows
            imglogo = funciones.Bytes_Imagen(i(0))
        Next
        PictureBox2.Image = imglogo
    End Sub

    ''' <summary>
    ''' Stores the checkbox state for the next search; results that are already shown are not
    ''' reloaded.
    ''' </summary>
    Private Sub ckbDiferencias_CheckedChanged(sender As Object, e As EventArgs) Handles ckbDiferencias.CheckedChanged
        If ckbDiferencias.Checked = True Then
            bResultadosDiferencia = True
        Else
            bResultadosDiferencia = False
        End If
    End Sub

    ''' <summary>
    ''' Handles SelectedIndexChanged and is also attached to each tab's Click in formatearGrid, so
    ''' selecting or clicking a tab refreshes dt and dtg.
    ''' </summary>
    Private Sub tabPageClick(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        currentTab()
    End Sub

    ''' <summary>
    ''' Points dtg at the DataGridView on the selected tab and copies its contents into dt. With no
    ''' tab selected, both keep their old values; if a tab held several grids, the last one found
    ''' would win.
    ''' </summary>
    Private Sub currentTab()
        Dim indice As Integer
        Dim myTabPage As TabPage
        Try

            indice = TabControl1.SelectedIndex
            myTabPage = TabControl1.SelectedTab
            If IsNothing(myTabPage) = False Then
                For Each obj As Object In myTabPage.Controls
                    If TypeOf obj Is DataGridView Then
                        dt = funciones.gridAdatatable(obj)
                        dtg = obj
                    End If
                Next
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "currentTab")
        End Try
    End Sub


    ''' <summary>
    ''' Builds the tab and grid for one date and fills it. A filter counts as set when its combo
    ''' value is not 0 or the name box is not empty.
    ''' </summary>
    Private Sub crearTabsGrid(fecha As Date)
        Dim sFecha As String = ""
        Dim banderaNombre As Boolean = False
        Dim banderaLinea As Boolean = False
        Dim banderaTipoInventarioI As Boolean = False
        Dim banderaDiario As Boolean = False
        Dim iStatus As Integer = 1
        Try
            ' 0 is the value of the SELECCIONE placeholder rows that llenarcombo adds. Leaving
            ' either combo on its placeholder therefore leaves that flag False.
            If cmbLinea.SelectedValue <> 0 Then
                banderaLinea = True
            End If
            If cmbTipoI.SelectedValue <> 0 Then
                banderaTipoInventarioI = True
            End If
            If txtNombre.Text <> "" Then
                banderaNombre = True
            End If
            ' The date goes through its default string form before conversion, and the result is
            ' embedded in quotes in the PACCorteDelDia call.
            sFecha = funciones.ConvertirFechaaMysql(fecha.ToString())
            ' formatearGrid styles and fills the field dtg, not its dgt parameter, so the field
            ' must already hold the new grid at this point.
            dtg = New DataGridView()
            formatearGrid(dtg, fecha)
            ' Daily mode sends status 2 and takes llamarPA's daily branch; otherwise status is 1.
            ' bTipo and bBuscarArticulos receive the same value on both paths.
            If checkDiario.Checked = True Then
                banderaDiario = True
                iStatus = 2
                llamarPA(dtg, True, banderaDiario, banderaNombre, banderaLinea, banderaTipoInventarioI, sFecha, iStatus)
            Else
                iStatus = 1
                banderaDiario = False
                llamarPA(dtg, False, banderaDiario, banderaNombre, banderaLinea, banderaTipoInventarioI, sFecha, iStatus)
            End If
            ' Colors are applied again after binding, now that the grid has rows.
            funciones.AlternarColoresGrid(dtg)
            dtg.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "crearTabsGrid")
        End Try
    End Sub

    ''' <summary>
    ''' Creates a tab whose Text and Name are the date in dd-MM-yyyy. The print routines split that
    ''' Name on hyphens to build the report title. Then sets up the fixed columns of the field dtg,
    ''' each with a DataPropertyName matching a column of the query result.
    ''' </summary>
    Private Sub formatearGrid(dgt As DataGridView, fecha As Date)
        myTabPage = New TabPage()
        myTabPage.Text = Format(fecha, "dd-MM-yyyy").ToString
        myTabPage.Name = Format(fecha, "dd-MM-yyyy").ToString
        Me.TabControl1.TabPages.Add(myTabPage)
        ' Lets a click on the tab refresh the selection state through currentTab.
        AddHandler myTabPage.Click, AddressOf tabPageClick

        dtg.ScrollBars = ScrollBars.Both
        funciones.AlternarColoresGrid(dtg)

        dtg.Name = "dtg" & Format(fecha, "dd-MM-yyyy").ToString
        dtg.Width = 1010
        dtg.Height = 470
        dtg.RowHeadersVisible = False
        dtg.BorderStyle = BorderStyle.FixedSingle
        dtg.AllowUserToAddRows = False
        dtg.AllowUserToDeleteRows = False
        dtg.AllowUserToOrderColumns = False
        dtg.AllowUserToResizeColumns = False
        dtg.AllowUserToResizeRows = False
        dtg.ReadOnly = True
        dtg.Font = New System.Drawing.Font("Segoe UI", 12, FontStyle.Regular)

        ' The article id is kept as a hidden, frozen first column. Together with the frozen
        ' ARTICULO column, this keeps the article in view during horizontal scrolling.
        dtg.Columns.Add("ID_ARTICULO", "ID_ARTICULO")
        dtg.Columns("ID_ARTICULO").Width = 5
        dtg.Columns("ID_ARTICULO").Visible = False
        dtg.Columns("ID_ARTICULO").DisplayIndex = 0
        dtg.Columns("ID_ARTICULO").Frozen = True
        dtg.Columns("ID_ARTICULO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dtg.Columns("ID_ARTICULO").DataPropertyName = "ID_ARTICULO"

        dtg.Columns.Add("ARTICULO", "ARTICULO")
        dtg.Columns("ARTICULO").Width = 250
        dtg.Columns("ARTICULO").Visible = True
        dtg.Columns("ARTICULO").DisplayIndex = 1
        dtg.Columns("ARTICULO").Frozen = True
        dtg.Columns("ARTICULO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
        dtg.Columns("ARTICULO").DefaultCellStyle.Format = "###,##0.00"
        dtg.Columns("ARTICULO").DataPropertyName = "ARTICULO"

        dtg.Columns.Add("INICIAL", "INICIAL")
        dtg.Columns("INICIAL").Width = 100
        dtg.Columns("INICIAL").Visible = True
        dtg.Columns("INICIAL").DisplayIndex = 2
        dtg.Columns("INICIAL").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dtg.Columns("INICIAL").DefaultCellStyle.Format = "###,##0.00"
        dtg.Columns("INICIAL").DataPropertyName = "INICIAL"

        dtg.Columns.Add("COMPRA", "COMPRA")
        dtg.Columns("COMPRA").Width = 100
        dtg.Columns("COMPRA").Visible = True
        dtg.Columns("COMPRA").DisplayIndex = 3
        dtg.Columns("COMPRA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dtg.Columns("COMPRA").DefaultCellStyle.Format = "###,##0.00"
        dtg.Columns("COMPRA").DataPropertyName = "COMPRA"

        dtg.Columns.Add("VENTA", "VENTA")
        dtg.Columns("VENTA").Width = 100
        dtg.Columns("VENTA").Visible = True
        dtg.Columns("VENTA").DisplayIndex = 4
        dtg.Columns("VENTA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dtg.Columns("VENTA").DefaultCellStyle.Format = "###,##0.00"
        dtg.Columns("VENTA").DataPropertyName = "VENTA"

        dtg.Columns.Add("PA", "PRODUCCION AUMENTA")
        dtg.Columns("PA").Width = 120
        dtg.Columns("PA").Visible = True
        dtg.Columns("PA").DisplayIndex = 5
        dtg.Columns("PA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dtg.Columns("PA").DefaultCellStyle.Format = "###,##0.00"
        dtg.Columns("PA").DataPropertyName = "PA"

        dtg.Columns.Add("PD", "PRODUCCION DISMINUYE")
        dtg.Columns("PD").Width = 120
        dtg.Columns("PD").Visible = True
        dtg.Columns("PD").DisplayIndex = 6
        dtg.Columns("PD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dtg.Columns("PD").DefaultCellStyle.Format = "###,##0.00"
        dtg.Columns("PD").DataPropertyName = "PD"

        dtg.Columns.Add("CD", "CONVERSION DISMINUYE")
        dtg.Columns("CD").Width = 120
        dtg.Columns("CD").Visible = True
        dtg.Columns("CD").DisplayIndex = 7
        dtg.Columns("CD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dtg.Columns("CD").DefaultCellStyle.Format = "###,##0.00"
        dtg.Columns("CD").DataPropertyName = "CD"

        dtg.Columns.Add("CA", "CONVERSION AUMENTA")
        dtg.Columns("CA").Width = 120
        dtg.Columns("CA").Visible = True
        dtg.Columns("CA").DisplayIndex = 8
        dtg.Columns("CA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dtg.Columns("CA").DefaultCellStyle.Format = "###,##0.00"
        dtg.Columns("CA").DataPropertyName = "CA"

        dtg.Columns.Add("MERMA", "MERMA")
        dtg.Columns("MERMA").Width = 100
        dtg.Columns("MERMA").Visible = True
        dtg.Columns("MERMA").DisplayIndex = 9
        dtg.Columns("MERMA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dtg.Columns("MERMA").DefaultCellStyle.Format = "###,##0.00"
        dtg.Columns("MERMA").DataPropertyName = "MERMA"

        dtg.Columns.Add("AJUSTESUMA", "A. SUMA")
        dtg.Columns("AJUSTESUMA").Width = 120
        dtg.Columns("AJUSTESUMA").Visible = True
        dtg.Columns("AJUSTESUMA").DisplayIndex = 10
        dtg.Columns("AJUSTESUMA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dtg.Columns("AJUSTESUMA").DefaultCellStyle.Format = "###,##0.00"
        ' Binds to a result column named "A. SUMA", not to the grid column's own name, so the
        ' query must return exactly that name; the same holds for "A. RESTA" below.
        dtg.Columns("AJUSTESUMA").DataPropertyName = "A. SUMA"

        dtg.Columns.Add("AJUSTERESTA", "A. RESTA")
        dtg.Columns("AJUSTERESTA").Width = 120
        dtg.Columns("AJUSTERESTA").Visible = True
        dtg.Columns("AJUSTERESTA").DisplayIndex = 11
        dtg.Columns("AJUSTERESTA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dtg.Columns("AJUSTERESTA").DefaultCellStyle.Format = "###,##0.00"
        dtg.Columns("AJUSTERESTA").DataPropertyName = "A. RESTA"

        dtg.Columns.Add("FINAL", "INVENTARIO FINAL")
        dtg.Columns("FINAL").Width = 120
        dtg.Columns("FINAL").Visible = True
        dtg.Columns("FINAL").DisplayIndex = 12
        dtg.Columns("FINAL").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dtg.Columns("FINAL").DefaultCellStyle.Format = "###,##0.00"
        dtg.Columns("FINAL").DataPropertyName = "FINAL"

        dtg.Columns.Add("FISICO", "FISICO")
        dtg.Columns("FISICO").Width = 120
        dtg.Columns("FISICO").Visible = True
        dtg.Columns("FISICO").DisplayIndex = 13
        dtg.Columns("FISICO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dtg.Columns("FISICO").DefaultCellStyle.Format = "###,##0.00"
        dtg.Columns("FISICO").DataPropertyName = "FISICO"

        dtg.Columns.Add("DIFERENCIA", "DIFERENCIA")
        dtg.Columns("DIFERENCIA").Width = 120
        dtg.Columns("DIFERENCIA").Visible = True
        dtg.Columns("DIFERENCIA").DisplayIndex = 14
        dtg.Columns("DIFERENCIA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        dtg.Columns("DIFERENCIA").DefaultCellStyle.Format = "###,##0.00"
        dtg.Columns("DIFERENCIA").DataPropertyName = "DIFERENCIA"

        ' The grid goes onto the new tab before data is bound. Clearing the rows empties it of any
        ' unbound rows first.
        myTabPage.Controls.Add(dtg)
        dtg.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Escapes the name, then sends one batch with two procedure calls and binds the result to dgt
    ''' and to the report. The first call's leading number is picked from the filters: daily gives 9
    ''' without a name and 10 with one. Otherwise it is 1 with no filters, 2 with a name, 3 with a
    ''' line, 4 with name and line, 5 with a type, 6 with name and type, 7 with line and type, and 8
    ''' with all three. Unused name, line and type slots are sent as '' and 0. Booleans are written
    ''' as True or False.
    ''' </summary>
    Private Sub llamarPA(dgt As DataGridView, bTipo As Boolean, bBuscarArticulos As Boolean, bNombre As Boolean, bLinea As Boolean, bTipoInventario As Boolean, fechaenvio As String, iStatus As Integer)
        Dim sNombre As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtNombre.Text))
        Try
            If bTipo Then
                'diario
                If Not (bNombre) Then
                    ' Daily mode with no name: only the mode number, the area and the flags go
                    ' into the first call.
                    dtCorteDelDia = cnx.DataTable("CALL PACArtCorteDelDia(9," & bBuscarArticulos & ", '',0,0," & cmbArea.SelectedValue & "); " _
                                                  & "CALL PACCorteDelDia(" & cmbArea.SelectedValue & ",'" & fechaenvio & "'," & iStatus & ", " & bResultadosDiferencia & ");")
                Else
                    dtCorteDelDia = cnx.DataTable("CALL PACArtCorteDelDia(10," & bBuscarArticulos & ", '" & sNombre & "',0,0," & cmbArea.SelectedValue & "); " _
                                                  & "CALL PACCorteDelDia(" & cmbArea.SelectedValue & ",'" & fechaenvio & "'," & iStatus & ", " & bResultadosDiferencia & ");")
                End If
            Else
                'NO Diario
                If Not (bNombre) And Not (bLinea) And Not (bTipoInventario) Then
                    ' Non-daily mode with no filters: mode 1, empty name and zeros for line and
                    ' type.
                    dtCorteDelDia = cnx.DataTable("CALL PACArtCorteDelDia(1," & bBuscarArticulos & ", '',0,0," & cmbArea.SelectedValue & "); " _
                                                  & "CALL PACCorteDelDia(" & cmbArea.SelectedValue & ",'" & fechaenvio & "'," & iStatus & ", " & bResultadosDiferencia & "); ")

                Else
                    'lleno sin linea
                    If (bNombre) And Not (bLinea) And Not (bTipoInventario) Then
                        dtCorteDelDia = cnx.DataTable("CALL PACArtCorteDelDia(2," & bBuscarArticulos & ", '" & sNombre & "',0,0," & cmbArea.SelectedValue & "); " _
                                                          & "CALL PACCorteDelDia(" & cmbArea.SelectedValue & ",'" & fechaenvio & "'," & iStatus & ", " & bResultadosDiferencia & ");")
                    Else
                        'lleno con linea
                        If Not (bNombre) And (bLinea) And Not (bTipoInventario) Then
                            dtCorteDelDia = cnx.DataTable("CALL PACArtCorteDelDia(3," & bBuscarArticulos & ", ''," & cmbLinea.SelectedValue & ",0," & cmbArea.SelectedValue & "); " _
                                                           & "CALL PACCorteDelDia(" & cmbArea.SelectedValue & ",'" & fechaenvio & "'," & iStatus & ", " & bResultadosDiferencia & ");")
                        Else
                            If (bNombre) And (bLinea) And Not (bTipoInventario) Then
                                dtCorteDelDia = cnx.DataTable("CALL PACArtCorteDelDia(4," & bBuscarArticulos & ", '" & sNombre & "', " & cmbLinea.SelectedValue & ",0," & cmbArea.SelectedValue & "); " _
                                                           & "CALL PACCorteDelDia(" & cmbArea.SelectedValue & ",'" & fechaenvio & "'," & iStatus & ", " & bResultadosDiferencia & ");")
                            Else
                                If Not (bNombre) And Not (bLinea) And (bTipoInventario) Then
                                    dtCorteDelDia = cnx.DataTable("CALL PACArtCorteDelDia(5," & bBuscarArticulos & ", '',0," & cmbTipoI.SelectedValue & "," & cmbArea.SelectedValue & "); " _
                                                            & "CALL PACCorteDelDia(" & cmbArea.SelectedValue & ",'" & fechaenvio & "'," & iStatus & ", " & bResultadosDiferencia & ");")
                                Else
                                    If (bNombre) And Not (bLinea) And (bTipoInventario) Then
                                        dtCorteDelDia = cnx.DataTable("CALL PACArtCorteDelDia(6," & bBuscarArticulos & ", '" & sNombre & "',0, " & cmbTipoI.SelectedValue & "," & cmbArea.SelectedValue & "); " _
                                                            & "CALL PACCorteDelDia(" & cmbArea.SelectedValue & ",'" & fechaenvio & "'," & iStatus & ", " & bResultadosDiferencia & ");")

                                    Else
                                        If Not (bNombre) And (bLinea) And (bTipoInventario) Then
                                            dtCorteDelDia = cnx.DataTable("CALL PACArtCorteDelDia(7," & bBuscarArticulos & ", '', " & cmbLinea.SelectedValue & ", " & cmbTipoI.SelectedValue & "," & cmbArea.SelectedValue & "); " _
                                                            & "CALL PACCorteDelDia(" & cmbArea.SelectedValue & ",'" & fechaenvio & "'," & iStatus & ", " & bResultadosDiferencia & ");")

                                        Else
                                            ' Only reached when name, line and type are all set,
                                            ' since the previous branches cover the other seven
                                            ' combinations.
                                            dtCorteDelDia = cnx.DataTable("CALL PACArtCorteDelDia(8," & bBuscarArticulos & ", '" & sNombre & "'," & cmbLinea.SelectedValue & ", " & cmbTipoI.SelectedValue & "," & cmbArea.SelectedValue & "); " _
                                               & "CALL PACCorteDelDia(" & cmbArea.SelectedValue & ",'" & fechaenvio & "', " & iStatus & ", " & bResultadosDiferencia & "); ")

                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' The same table feeds both the grid on the tab and the shared report. If the query
            ' throws, the error is logged and the tab stays with an empty grid.
            dgt.DataSource = dtCorteDelDia
            info.SetDataSource(dtCorteDelDia)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "llamarPA()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llamarPA()")
        End Try

    End Sub

    Private Sub llenarcombo()
        ' When Servidor is 1, lists active areas that have venta=0 and administrativo=0, plus the
        ' current branch. Any other value lists only the current branch.
        If Servidor = 1 Then
            cnx.LlenarCombo("select * from sucursal where (status=1 and venta=0 and administrativo=0) or (id_sucursal=" & IDSucursal & ")", cmbArea, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select * from sucursal where id_sucursal=" & IDSucursal & "", cmbArea, "nombre", "id_sucursal")
        End If
        ' The union puts a placeholder row with value 0 ahead of the active lines, and selecting 0
        ' makes it the default. crearTabsGrid reads 0 as no filter; the type combo below works the
        ' same way.
        cnx.LlenarCombo("select 'SELECCIONE LINEA' as linea, 0 as id_linea union select linea,id_linea from linea where status = 1", cmbLinea, "linea", "id_linea")
        cmbLinea.SelectedValue = 0
        cnx.LlenarCombo("select 'SELECCIONE TIPO INVENTARIO' as tipo, 0 as id_tipoinventario union select tipo,id_tipoinventario from tipoinventario where status = 1", cmbTipoI, "tipo", "id_tipoinventario")
        cmbTipoI.SelectedValue = 0
    End Sub

    Private Sub limpiar()
    End Sub
    ''' <summary>
    ''' Clears all tabs and rebuilds them. It makes one tab for a specific date, or one tab per day
    ''' across the inclusive range; for example, a range from the 3rd to the 5th gives three tabs.
    ''' The caller discards the True or False result.
    ''' </summary>
    Private Function MostrarInventario()
        TabControl1.TabPages.Clear()
        Dim fechaunica As Date = dtpFecha.Value
        Dim fechainicio As Date = dtpFechaDesde.Value
        Dim fechafin As Date = dtpFechaHasta.Value
        info.Refresh()
        Try
            'Este detecta el rbFechaEspecifica
            If rbEspecifica.Checked = True Then
                ''creando tab para fecha especifica
                crearTabsGrid(fechaunica)
                ' Building tabs leaves dtg on the last grid created. This call repoints dtg and dt
                ' at the selected tab's grid.
                currentTab()
            Else
                ''crea tab para fechas activas rango
                While Format(fechainicio, "yyyy-MM-dd") <= Format(fechafin, "yyyy-MM-dd")
                    ' Steps one day at a time until the formatted start passes the formatted end,
                    ' so times of day play no part in the count.
                    crearTabsGrid(fechainicio)
                    fechainicio = fechainicio.AddDays(1)
                End While
                currentTab()
            End If
            Return True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarInventario()")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Printing is offered only when the last query returned rows. The panel then asks whether to
    ''' print the current tab or all of them.
    ''' </summary>
    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        If Me.dtCorteDelDia.Rows.Count > 0 Then
            Me.pnlimprimirInforme.Visible = True
        End If

    End Sub
#Region "IMPRESION"
    Private Sub ImprimirGridActual()
        Try
            ' The tab's Name is its dd-MM-yyyy date and is used below for the title.
            Dim nombre_pestaña_actual As String = TabControl1.TabPages(TabControl1.SelectedIndex).Name
            Dim current_page As TabPage = TabControl1.SelectedTab
            ' Rebuilds the report data from the grid on the current tab, so what is printed
            ' matches that tab and not necessarily the last query.
            dtCorteDelDia = funciones.gridAdatatable2(funciones.tabpageAgrid(current_page))
            dtCorteDelDia.TableName = "CorteDelDia"

            Dim fecha As String() = nombre_pestaña_actual.Split("-")
            ' Splitting the tab name on hyphens gives day, month and year, which are joined with
            ' slashes into the report title.
            CType(info.ReportDefinition.ReportObjects("txtTitulo"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "CORTE DEL DIA: " & fecha(0) & "/" & fecha(1) & "/" & fecha(2)
            CType(info.ReportDefinition.ReportObjects("txtUsuario"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Usuario
            CType(info.ReportDefinition.ReportObjects("txtArea"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Me.cmbArea.Text


            ' The viewer only offers PDF export.
            FormReporte.CrystalReportViewer1.AllowedExportFormats = CrystalDecisions.Shared.ViewerExportFormats.PdfFormat


            info.SetDataSource(dtCorteDelDia)
            FormReporte.CrystalReportViewer1.ReportSource = info
            ' ShowDialog blocks until the viewer closes, so the confirmation message appears
            ' afterwards.
            FormReporte.ShowDialog()


            ShowMessage.ShowMsg("Presupuesto Impreso Correctamente", ShowMsgImage.Info)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ImprimirGridActual()")
        End Try


    End Sub

    ''' <summary>
    ''' Prints each tab in tab order, opening one modal viewer per tab. The shared report's title,
    ''' user, area and data are reset before each one.
    ''' </summary>
    Private Sub ImprimirTodo()
        Try
            Dim nombre_pestaña_actual As String = ""
            For Each myTab As TabPage In Me.TabControl1.TabPages
                nombre_pestaña_actual = myTab.Name
                ' dtCorteDelDia ends up holding the last tab's data once the loop finishes.
                dtCorteDelDia = funciones.gridAdatatable2(funciones.tabpageAgrid(myTab))
                Dim fecha As String() = nombre_pestaña_actual.Split("-")
                CType(info.ReportDefinition.ReportObjects("txtTitulo"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "CORTE DEL DIA: " & fecha(0) & "/" & fecha(1) & "/" & fecha(2)
                CType(info.ReportDefinition.ReportObjects("txtUsuario"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Usuario
                CType(info.ReportDefinition.ReportObjects("txtArea"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Me.cmbArea.Text

                FormReporte.CrystalReportViewer1.AllowedExportFormats = CrystalDecisions.Shared.ViewerExportFormats.PdfFormat

                info.SetDataSource(dtCorteDelDia)
                FormReporte.CrystalReportViewer1.ReportSource = info
                FormReporte.ShowDialog()
            Next
            ShowMessage.ShowMsg("Presupuesto Impreso Correctamente", ShowMsgImage.Info)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ImprimirTodo()")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Hides the choice panel and then prints the current tab or all tabs, depending on
    ''' rbPestañaActual.
    ''' </summary>
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        If Me.rbPestañaActual.Checked = True Then
            Me.pnlimprimirInforme.Visible = False
            ImprimirGridActual()
        Else
            Me.pnlimprimirInforme.Visible = False
            ImprimirTodo()
        End If
    End Sub

    ''' <summary>
    ''' Closes the choice panel without printing.
    ''' </summary>
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.pnlimprimirInforme.Visible = False
    End Sub
End Class
