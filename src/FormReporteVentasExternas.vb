' Builds a report of external-sale payments from MySQL, filtered by client alias, folio and an
' optional date range, and shows it in gridReporte with a totals row appended. The client box
' drives a drop-down search grid: typing, or keys pressed inside that grid, rewrites txtCliente,
' and each change refills the list with active sales whose alias matches. From the report, a
' non-total row can be reprinted as a ticket through a Crystal report, and the grid can be
' exported to Excel. The search grid is created in the Shown handler after limpiar, so text-change
' handling relies on the form having been shown.
Imports MySql.Data.MySqlClient
Public Class FormReporteVentasExternas
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    ''' <summary>
    ''' Resets both filters and unbinds the grid; the date checkbox and pickers keep their current
    ''' state.
    ''' </summary>
    Private Sub limpiar()
        Try
            txtCliente.Text = ""
            txtFolio.Text = ""
            gridReporte.DataSource = Nothing
            chkCliente.Checked = False
            chkFolio.Checked = False

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiar")
        End Try
    End Sub
#Region "impresiones"
    ''' <summary>
    ''' Returns True only when a printer name was chosen and the ticket was sent to it; no printer,
    ''' or any error, gives False.
    ''' </summary>
    Public Function ImprimirTicketVentaExterna(idVenta As Integer, sucursal As Integer) As Boolean
        Dim DSTicketVentaExterna As New DSTicketVentaExterna
        Dim ticketVentaExterna As ticketVentasExternas
        Dim strsql As String
        Dim impresora As String
        impresora = ""
        Dim datosVentaExterna As String
        datosVentaExterna = ""

        ' The joins give one row per detail line, each repeating the payment columns. TRUNCATE
        ' cuts rather than rounds, so cantidad 3 at costo 12.345 gives importe 37.03 rather than
        ' 37.04. CAMBIO is pago minus total, so 200 paid on 185.50 gives 14.50.
        Try
            datosVentaExterna = "SELECT v.id_ventaexterna AS id_ventaexterna," & _
            "v.fechaalta AS fechaalta ,tp.tipo AS tipoventa,v.alias_cliente AS cliente ," & _
            "TRUNCATE(vd.cantidad,0) AS cantidad,a.nombre AS articulo,vd.costo AS costo, TRUNCATE(vd.costo*vd.cantidad,2) AS importe ," & _
            "vdp.importe AS pago, vdp.importereal AS total, (vdp.importe - vdp.importereal) AS CAMBIO FROM ventaexterna v " & _
            "INNER JOIN tipoventa tp ON(v.id_tipoventa = tp.id_tipoventa) " & _
            "INNER JOIN ventaexternadetallepago vdp ON(vdp.id_ventaexterna = v.id_ventaexterna AND vdp.id_ventaexternasucursal = v.id_sucursal) " & _
            "INNER JOIN ventaexternadetalle vd ON(v.id_ventaexterna = vd.id_ventaexterna AND vd.id_ventaexternasucursal = v.id_sucursal) " & _
            "INNER JOIN articulo a ON(a.id_articulo = vd.id_articulo)" & _
            " WHERE v.id_ventaexterna = '" & idVenta & "' AND v.id_sucursal = '" & sucursal & "' ;"
            cnx.DataAdapter(datosVentaExterna).Fill(DSTicketVentaExterna, "VENTAEXTERNA")
            ticketVentaExterna = New ticketVentasExternas
            ticketVentaExterna.SetDataSource(DSTicketVentaExterna)

            ' The report is also handed to the shared viewer form, so it can be previewed there.
            FormReporte.CrystalReportViewer1.ReportSource = ticketVentaExterna
            impresora = funciones.selecImpresora(Nothing)
            ' A blank printer name means nothing is printed; otherwise two copies are sent.
            If Trim(impresora).Length > 0 Then
                ticketVentaExterna.PrintOptions.PrinterName = impresora
                ticketVentaExterna.PrintToPrinter(2, False, 0, 0)
            End If
            ticketVentaExterna.Refresh()
            ticketVentaExterna.Dispose()
            DSTicketVentaExterna.Dispose()
            ticketVentaExterna.Close()
            If Trim(impresora).Length > 0 Then
                Return True
            Else
                Return False
            End If


        Catch ex As Exception
            ' The report object may not exist yet if the query failed, hence the Nothing check
            ' before disposing it.
            cnx.Log(ex.Message, Me.Name, "ImprimirTicketVentaExterna")
            If ticketVentaExterna IsNot Nothing Then
                ticketVentaExterna.Dispose()
            End If
            DSTicketVentaExterna.Dispose()
            Return False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Feeds the drop-down search list. When filtering, backslashes are doubled and quotes repeated
    ''' so the alias sits inside the MySQL string literal, e.g. O'Brien becomes O''Brien.
    ''' </summary>
    Private Function DataTableArticulos(Optional Filtrar As Boolean = False) As DataTable
        Dim tabla As New DataTable
        Dim sql As String = ""
        Dim filtros As String

        Try
            If Filtrar Then
                filtros = " and alias_cliente like '%" & txtCliente.Text.Replace("\", "\\").Replace("'", "''") & "%'"
            Else
                filtros = ""
            End If

            sql = "SELECT id_ventaexterna AS FOLIO,alias_cliente AS CLIENTE  FROM ventaexterna WHERE status = 1 " & filtros & " ORDER BY id_ventaexterna ASC;"
            tabla = cnx.DataTable(sql)
            Return tabla
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos.. CONSULTA: " & sql)
            Return tabla
        End Try
    End Function

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormReporteVentasExternas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Close()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormReporteVentasExternas_KeyDown")
        End Try
    End Sub

    Private Sub FormReporteVentasExternas_Shown(ByVal sender As Object, ByVal e As System.EventArgs)
        limpiar()

    End Sub

    ''' <summary>
    ''' Runs the search. Buttons and the Enter key in either filter box also call this.
    ''' </summary>
    Private Sub TSBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBuscar.Click
        Try
            Dim total As Decimal
            Dim sqlstring As String
            Label1.Focus()
            sqlstring = ""
            Dim sql As String
            ' Both the payment's branch and the sale's branch are pinned to this one value, so
            ' only that branch's sales are listed.
            Dim idSucursal As Integer = 17
            Dim filtros As String
            Dim filtroFecha As String
            filtros = ""
            filtroFecha = ""
            Dim Tabla As New DataTable("ventaexterna")

            ' The check runs even when the date filter is off, so a reversed range blocks every
            ' search until the pickers are corrected.
            If funciones.ConvertirFechaaMysql(CDate(dtInicio.Value)) > funciones.ConvertirFechaaMysql(CDate(dtFinal.Value)) Then
                ShowMessage.ShowMsg("LA PRIMERA FECHA TIENE QUE SER MENOR QUE LA SEGUNDA", ShowMsgImage.Info)
                Exit Sub
            End If

            ' Client matches exactly here, unlike the partial LIKE match used by the drop-down
            ' list.
            If Trim(txtCliente.Text).Length > 0 And chkCliente.Checked Then
                filtros = " AND alias_cliente = '" + Trim(txtCliente.Text).Replace("\", "\\").Replace("'", "''") + "' "
            End If

            If Trim(txtFolio.Text).Length > 0 And chkFolio.Checked Then
                filtros = filtros + " AND v.id_ventaexterna = '" + Trim(txtFolio.Text).Replace("\", "\\").Replace("'", "''") + "'  "
            End If
            If chkTiempo.Checked Then
                filtroFecha = " WHERE DATE(v.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(CDate(dtInicio.Value)) & "' AND '" & funciones.ConvertirFechaaMysql(CDate(dtFinal.Value)) & "'"
            End If
            ' The clauses are joined in a fixed order: the date WHERE, then the client and folio
            ' conditions, then the status and branch conditions.
            sql = " SELECT v.id_sucursal,vp.id_ventaexterna AS FOLIO,v.alias_cliente AS CLIENTE,vp.importe AS PAGADO,vp.importereal AS TOTAL,vp.detalle AS DETALLE,DATE(vp.fechaalta) AS FECHA, s.nombre AS SUCURSAL  FROM ventaexternadetallepago vp INNER JOIN ventaexterna v ON v.id_ventaexterna = vp.id_ventaexterna INNER JOIN sucursal s on s.id_sucursal = v.id_sucursal" & filtroFecha & filtros & " AND v.status = 1 AND vp.id_ventaexternasucursal = " & idSucursal & " AND v.id_sucursal = " & idSucursal
            Tabla = cnx.DataTable(sql)

            ' A total row is added only for two or more results; a single row stands alone and
            ' stays reprintable. The blank row is added before the loop, and its DBNull PAGADO is
            ' skipped, so PAGADO values 100, 50.5 and null give a total of 150.5.
            If Tabla.Rows.Count > 1 Then
                Tabla.Rows.Add()
                Tabla.Rows(Tabla.Rows.Count - 1)("CLIENTE") = "TOTAL"

                For Each fila As DataRow In Tabla.Rows
                    If fila("PAGADO") IsNot DBNull.Value Then
                        total += fila("PAGADO")
                    End If
                Next
                Tabla.Rows(Tabla.Rows.Count - 1)("PAGADO") = total
            End If

            gridReporte.DataSource = Tabla
            funciones.AlternarColoresGrid(gridReporte)
            gridReporte.ClearSelection()
            ' Column 0 is id_sucursal, hidden but still read on reprint. Columns 3 and 4 are the
            ' PAGADO and TOTAL amounts.
            With gridReporte
                .Columns(0).Visible = False
                .Columns(1).Width = 50
                .Columns(5).Width = 150
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            End With
            ' Sorting is turned off so the total row stays last, as the reprint-button logic
            ' expects.
            For Each columna As DataGridViewColumn In gridReporte.Columns
                columna.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormReporteVentasExternas_Shown")
        End Try

    End Sub

    Private Sub btnCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCliente.Click
        Try
            ' Lookup list of active sales in ascending folio order, shown through the shared
            ' search helper with the alias label and client box.
            ClassBusquedas.MuestraVentaInterna(cnx.DataTable(" SELECT id_ventaexterna AS FOLIO,alias_cliente AS CLIENTE  FROM ventaexterna WHERE status = 1 ORDER BY id_ventaexterna ASC;"), lblAliasCliente, txtCliente, 0, 1, Me, 5, True)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnCliente_Click")
        End Try
    End Sub
    Private Sub btnFolio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolio.Click
        Try
            ' Folio lookup lists the newest sales first and adds the creation date.
            ClassBusquedas.MuestraVentaInterna(cnx.DataTable(" SELECT id_ventaexterna AS FOLIO,alias_cliente AS CLIENTE,date(fechaalta) AS 'FECHA ALTA'  FROM ventaexterna WHERE status = 1 ORDER BY id_ventaexterna DESC;"), lblFolio, txtFolio, 0, 0, Me, 5, True)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnFolio_Click")
        End Try
    End Sub
    ''' <summary>
    ''' The date pickers are usable only while the date filter is on.
    ''' </summary>
    Private Sub chkTiempo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTiempo.CheckedChanged
        dtInicio.Enabled = chkTiempo.Checked
        dtFinal.Enabled = chkTiempo.Checked
    End Sub
    ''' <summary>
    ''' Keys pressed in the drop-down grid are copied into the client box. Each change there
    ''' triggers the refilter in txtCliente_TextChanged. Backspace drops the last character, e.g.
    ''' "ANA" becomes "AN".
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtCliente.Text = txtCliente.Text + e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then 'BACKSPACE
                If txtCliente.Text.Length > 0 Then 'Para no eliminar más caracteres de los existentes
                    txtCliente.Text = Mid(txtCliente.Text, 1, Len(txtCliente.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtCliente.Text = txtCliente.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try

    End Sub

    ''' <summary>
    ''' Folio box and lookup button follow the folio checkbox, just as the client controls follow
    ''' theirs.
    ''' </summary>
    Private Sub chkFolio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFolio.CheckedChanged
        txtFolio.Enabled = chkFolio.Checked
        btnFolio.Enabled = chkFolio.Checked
    End Sub


    Private WithEvents mClassArticulo As BusquedaGrid
    ''' <summary>
    ''' Sets up the drop-down search tied to txtCliente and DataGridBusquedaCodigo. It is created
    ''' after limpiar, which has already cleared the box.
    ''' </summary>
    Private Sub FormReporteVentasExternas_Shown_1(sender As Object, e As EventArgs) Handles Me.Shown
        limpiar()
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtCliente, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = False
            .Forma = 63
        End With
    End Sub
    Private Sub chkCliente_CheckedChanged(sender As Object, e As EventArgs) Handles chkCliente.CheckedChanged
        txtCliente.Enabled = chkCliente.Checked
        btnCliente.Enabled = chkCliente.Checked
    End Sub
    ''' <summary>
    ''' Exports only when the grid has rows; the totals row goes out with them.
    ''' </summary>
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If gridReporte.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, gridReporte, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub txtCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCliente.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub

    Private Sub txtFolio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFolio.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Leaving the grid hides reprint, so it is only offered while a row in the report is selected.
    ''' </summary>
    Private Sub gridReporte_Leave(sender As Object, e As EventArgs) Handles gridReporte.Leave
        btnReimprimir.Visible = False
        gridReporte.ClearSelection()
    End Sub

    ''' <summary>
    ''' Reprints using the folio and branch of the current row; the printing result is ignored.
    ''' </summary>
    Private Sub btnReimprimir_Click(sender As Object, e As EventArgs) Handles btnReimprimir.Click
        ImprimirTicketVentaExterna(gridReporte.Rows(gridReporte.CurrentCell.RowIndex).Cells("FOLIO").Value, gridReporte.Rows(gridReporte.CurrentCell.RowIndex).Cells("ID_SUCURSAL").Value)
    End Sub

    Private Sub gridReporte_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles gridReporte.CellEnter
        ' The last row is treated as the total row, so reprint is hidden there. A single result
        ' gets no total row, so that one row can be reprinted.
        If gridReporte.CurrentCell.RowIndex < gridReporte.Rows.Count - 1 Or gridReporte.Rows.Count = 1 Then
            btnReimprimir.Visible = True
        Else
            btnReimprimir.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' When True, the next text change skips one refill of the search list. It is reset after every
    ''' change.
    ''' </summary>
    Public BusquedaArt As Boolean = False
    ''' <summary>
    ''' Any non-empty text refills the drop-down with partial alias matches, then moves focus into
    ''' that grid and shows it.
    ''' </summary>
    Private Sub txtCliente_TextChanged(sender As Object, e As EventArgs) Handles txtCliente.TextChanged
        If Not BusquedaArt Then
            With mClassArticulo
                If txtCliente.Text.Length > 0 Then
                    .LlenarGrid(DataTableArticulos(True))
                    .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .m_DataGridView.Focus()
                    .showList()
                Else
                    txtCliente.Text = ""
                End If
            End With
        End If
        BusquedaArt = False
    End Sub

    ''' <summary>
    ''' Enter in either filter box runs the search directly.
    ''' </summary>
    Private Sub txtCliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCliente.KeyDown
        If e.KeyCode = Keys.Enter Then
            TSBuscar_Click(sender, e)
        End If
    End Sub

    Private Sub txtFolio_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFolio.KeyDown
        If e.KeyCode = Keys.Enter Then
            TSBuscar_Click(sender, e)
        End If
    End Sub
End Class
