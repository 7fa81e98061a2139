' Builds a branch's daily order from past sales and saves or sends it. Past dates come from DTDias
' (automatic) or four date pickers (manual). LlenarGrid adds one tab of per-article sales for each
' date, and General averages those dates and expands each sold composite article into its
' components. The merged component lines go to the table d, which is bound to dtgCompuesto. The
' user can scale them to a target amount, and GuardarPedido then inserts or updates the
' pedidosucursal header and detail rows. MostrarArticulosPedido reloads today's order whenever the
' branch or area changes and sets which buttons are available.
Imports MySql.Data.MySqlClient

Public Class FormPedidoPorPrecio
    ''' <summary>
    ''' Shared by every query in the form; MostrarArticulosPedido calls Desconectar on it before and
    ''' after reading.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim inventario As New ClassInventario
    ''' <summary>
    ''' Holds the latest sales result. DynamicTabs binds whatever it holds when called, and
    ''' btnGenerar_Click reads its row count after General to choose which tab to select.
    ''' </summary>
    Dim DTVentas As DataTable
    Dim DTCompuestos As DataTable
    ''' <summary>
    ''' Replaced with a new grid on each DynamicTabs call, so each tab page owns its own grid
    ''' control.
    ''' </summary>
    Dim dtgVentas As New DataGridView
    ''' <summary>
    ''' Working rows from General: one per sold-composite/component pair, with column 3
    ''' ("recorrido") marking rows already merged.
    ''' </summary>
    Dim DT As New DataTable
    ''' <summary>
    ''' Merged order lines (one per component article) built by General and bound to dtgCompuesto.
    ''' </summary>
    Dim d As New DataTable
    Dim DTDias As DataTable
    Public Sub New()
        InitializeComponent()
        ' The cross join of five 0–9 digit tables yields offsets 0–99999 added to 1900-01-01. The
        ' filter keeps dates before tomorrow on tomorrow's weekday, and "desc limit 4" takes the
        ' latest four. For example, if tomorrow is a Tuesday and today is Monday, these are the
        ' Tuesdays 6, 13, 20 and 27 days ago.
        Dim Query As String = "select fechas from (select adddate('1900-01-01',t4.i*10000 + t3.i*1000 + t2.i*100 + t1.i*10 + t0.i) fechas from (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t0, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t1, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t2, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t3, (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t4) v where fechas <  DATE_ADD(date(now()),INTERVAL 1 day) and dayofweek(fechas) = dayofweek(DATE_ADD(date(now()),INTERVAL 1 day)) order by fechas desc limit 4;"
        DTDias = cnx.DataTable(Query)
    End Sub

    ''' <summary>
    ''' Adds a tab holding a new grid bound to the current DTVentas. When General is True, it also
    ''' binds the merged order table d to dtgCompuesto.
    ''' </summary>
    Public Sub DynamicTabs(ByVal TabPageName As String, ByVal TextPage As String, ByVal General As Boolean)
        Dim NewTabPage As New TabPage
        dtgVentas = New DataGridView
        NewTabPage.Text = TextPage
        NewTabPage.Name = TabPageName
        tbc.TabPages.Add(NewTabPage)
        dtgVentas = Grid(dtgVentas, TabPageName)
        ' Binds to the field as it stands now, so callers must assign DTVentas before calling.
        dtgVentas.DataSource = DTVentas
        dtgVentas.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        NewTabPage.Controls.Add(dtgVentas)
        ' Both sales queries return id_articulo and id_sucursal as their first two columns; these
        ' are hidden so the article name leads.
        dtgVentas.Columns(0).Visible = False
        dtgVentas.Columns(1).Visible = False
        dtgVentas.BackgroundColor = Color.White

        If General = True Then
            dtgCompuesto.DataSource = d
            dtgCompuesto.Font = New Font("Segoe UI", 12, FontStyle.Regular)
        End If
    End Sub

    ''' <summary>
    ''' Applies a fixed, read-only layout to the grid passed in and returns that same instance,
    ''' which DynamicTabs assigns back to dtgVentas.
    ''' </summary>
    Public Function Grid(ByVal dgv As DataGridView, ByVal Name As String)
        dgv.ScrollBars = ScrollBars.Vertical
        dgv.Name = "dtg" + Name
        dgv.Width = 1178
        dgv.Height = 350
        dgv.ColumnHeadersHeight = 30
        dgv.RowHeadersVisible = False 'False The # of ROW is hidden
        dgv.ColumnHeadersVisible = True
        dgv.BorderStyle = BorderStyle.FixedSingle
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToOrderColumns = False
        dgv.AllowUserToResizeColumns = False
        dgv.AllowUserToResizeRows = False
        dgv.ReadOnly = True
        dgv.Font = New Font("Segoe UI", 12, FontStyle.Regular)
        Return dgv
    End Function

    ''' <summary>
    ''' The combos must be filled first, because MostrarArticulosPedido reads both SelectedValue
    ''' properties.
    ''' </summary>
    Private Sub FormPedidoPorPrecio_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        MostrarSucursalPedido()
        MostrarArticulosPedido()
    End Sub

    ''' <summary>
    ''' Loads today's active, non-extra order for the selected branch and area, sets the folio, and
    ''' shows or hides Save, Send and Generate. It then appends the order's lines to dtgCompuesto.
    ''' Errors are only logged.
    ''' </summary>
    Private Sub MostrarArticulosPedido()
        Dim enviado As Integer
        Dim tienepedido As Boolean
        Dim FechaAlta As String = ""
        Dim ID As Integer
        Dim Status As Integer

        Try
            cnx.Desconectar()
            Dim da As MySql.Data.MySqlClient.MySqlDataReader
            ' Only the first matching row is read; later rows are ignored.
            da = cnx.consulta("SELECT ID_PEDIDOSUCURSAL,ENVIADO,STATUS,SURTIDO,FECHAALTA FROM pedidosucursal WHERE DATE(FECHAALTA) = DATE(NOW()) AND ID_SUCURSALPEDIDO=" & cmbArea.SelectedValue & " and status=1 " & "and extra=0 and id_sucursal='" & cmbSucursal.SelectedValue & "';")
            If da.HasRows Then
                da.Read()
                ID = da.GetValue(0)
                enviado = da.GetValue(1)
                Status = da.GetValue(2)
                FechaAlta = da.GetValue(4)
                tienepedido = True
                txtFolio.Text = ID
            End If
            da.Close()
            cnx.Desconectar()



            ' Sent order: nothing can be changed. Saved but unsent: Save and Send stay available,
            ' but regeneration is blocked. No order: Save and Generate are available.
            If enviado = 1 And tienepedido = True Then
                TSEnviar.Visible = False
                TSGuardar.Visible = False
                btnGenerar.Enabled = False
            ElseIf tienepedido = True Then
                TSGuardar.Visible = True
                TSEnviar.Visible = True
                btnGenerar.Enabled = False

            Else
                TSGuardar.Visible = True
                btnGenerar.Enabled = True
            End If

            If tienepedido = True Then
                ' enviado stays 0 when the reader returns no row, but that case never reaches here
                ' because tienepedido is then False.
                If enviado = 0 Then
                    lblPedidoEnviado.Text = "Pedido guardado, con el folio: " + txtFolio.Text + ", Si ya termino su pedido de click en: ENVIAR"
                    TSEnviar.Visible = True
                    PedidoHistorico(ID, 0)
                Else

                    lblPedidoEnviado.Text = "Pedido Enviado el dia de hoy: " + FechaAlta + ", con el folio: " + txtFolio.Text
                    PedidoHistorico(ID, 1)
                End If
            Else

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarArticulosPedido")
        End Try
    End Sub

    ''' <summary>
    ''' Appends the stored lines of order ID for the selected branch to dtgCompuesto as unbound
    ''' rows. The grid therefore must not have a DataSource, which Limpiar clears beforehand.
    ''' </summary>
    Private Sub PedidoHistorico(ByVal ID As Integer, ByVal Enviado As Integer)
        Dim PrecioVenta As String
        Try
            PrecioVenta = " CANTIDADSUGERIDA,"
            Dim da As MySql.Data.MySqlClient.MySqlDataReader
            da = cnx.consulta("  select psd.ID_ARTICULO,NOMBRE,CANTIDAD, " & PrecioVenta & " UNIDAD, psd.rango " & " from pedidosucursal ps  " & " inner join pedidosucursaldetalle psd on (ps.ID_PEDIDOSUCURSAL = psd.ID_PEDIDOSUCURSAL)  " & " INNER JOIN articulo a on (a.ID_ARTICULO = psd.ID_aRTICULO)  where ps.id_pedidosucursal= " & ID & " and extra=0 and ps.id_sucursal='" & cmbSucursal.SelectedValue & "';")
            If da.HasRows Then
                While da.Read = True
                    ' The reader's columns are article, name, quantity, suggested quantity, unit
                    ' and rango. The stored quantity (index 2) fills both the third and fourth
                    ' grid cells; suggested quantity (index 3) is not used; and the last cell is
                    ' 0.
                    dtgCompuesto.Rows.Add(da(0), da(1), da(2), da(2), da(4), da(5), 0)

                End While
            End If
            da.Close()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "PedidoHistorico")
        End Try
    End Sub
    Private Sub MostrarSucursalPedido()
        Try
            ' The first SELECT repeats one constant row per sucursal row, and UNION's duplicate
            ' removal collapses it to a single "all branches" entry with id 0.
            cnx.LlenarCombo("select 0 as id_sucursal,'TODAS LAS SUCURSALES' as nombre from sucursal union SELECT id_sucursal,nombre FROM sucursal WHERE status = 1 and venta = 1 order by id_sucursal", cmbSucursal, "nombre", "id_sucursal")
            ' Lists each branch that some area supplies from, once, thanks to the GROUP BY.
            cnx.LlenarCombo("select s.NOMBRE AS NOMBRE, S.ID_SUCURSAL AS ID_SUCURSAL from area a inner join sucursal s on (a.id_sucursalproveedor = s.ID_SUCURSAL) GROUP BY S.ID_SUCURSAL;", cmbArea, "NOMBRE", "ID_SUCURSAL")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarSucursalPedido")
        End Try
    End Sub
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The two radio buttons only toggle GpbEvaluar; each handler acts when its own button becomes
    ''' checked.
    ''' </summary>
    Private Sub rdBAutomatico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBAutomatico.CheckedChanged
        If rdBAutomatico.Checked = True Then
            GpbEvaluar.Enabled = False
        End If
    End Sub
    Private Sub rdBManual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBManual.CheckedChanged
        If rdBManual.Checked = True Then
            GpbEvaluar.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Loads one date's sales per article for the selected branch into DTVentas and shows them in a
    ''' new tab whose text is that date.
    ''' </summary>
    Public Sub LlenarGrid(ByVal Fecha As String)

        Dim Query As String = ""
        Dim Tab As String = "Tabpage"
        Dim TabIndex As Integer = 0

        ' Fecha is embedded as a quoted literal, so it must already be in a form MySQL's date()
        ' comparison accepts.
        Query = "select vd.id_articulo, v.id_sucursal, a.nombre as Articulo, sum(vd.cantidad) as Cantidad, sum(truncate(vd.cantidad * vd.costo, 2)) as Total " & _
                "from venta v " & _
                "inner Join ventadetalle vd ON (v.id_venta = vd.id_venta and v.id_sucursal = vd.id_sucursal) " & _
                "inner Join articulo a ON vd.id_articulo = a.id_articulo " & _
                "where v.id_sucursal = " & cmbSucursal.SelectedValue & " " & _
                "and date(v.fechaalta) = '" & Fecha & "' " & _
                "and v.status = 1 " & _
                "group by vd.id_articulo " & _
                "order by vd.id_articulo;"
        DTVentas = cnx.DataTable(Query)
        ' TabIndex is local and starts at 0, so every page created here is named "Tabpage0"; the
        ' pages are told apart by their text.
        Tab = Tab & TabIndex

        DynamicTabs(Tab, Fecha, False)
        TabIndex = TabIndex + 1
    End Sub

    ''' <summary>
    ''' Fecha is a comma-separated list of quoted dates. The method averages sales over those dates,
    ''' expands composites into components, adds the branch's stock, merges lines per component, and
    ''' binds the result to dtgCompuesto through a "General" tab.
    ''' </summary>
    Public Sub General(ByVal Fecha As String)
        Dim piezastotales As Double
        Dim totalpromedio As Double
        Dim Articulos As String = ""
        Dim Query As String = ""
        Dim Tab As String = "Tabpage"
        Dim TabIndex As Integer = 0

        ' Both tables are rebuilt on each call, so a new generation never mixes with earlier
        ' results.
        DT = New DataTable
        d = New DataTable
        DT.Columns.Add("id_articulo", GetType(String))
        DT.Columns.Add("nombre", GetType(String))
        DT.Columns.Add("Cantidad", GetType(String))
        DT.Columns.Add("recorrido", GetType(Integer)).DefaultValue = 0
        DT.Columns.Add("Existencia", GetType(String))
        DT.Columns.Add("unidad", GetType(String))
        DT.Columns.Add("rango", GetType(String))

        d.Columns.Add("id_articulo", GetType(String))
        d.Columns.Add("nombre", GetType(String))
        d.Columns.Add("Cantidad", GetType(String))
        d.Columns.Add("existencia", GetType(String))
        d.Columns.Add("cantidad2", GetType(String))
        d.Columns.Add("unidad", GetType(String))
        d.Columns.Add("rango", GetType(String))


        ' The average divides by 4 on each sale line (truncated to two decimals), sums, and rounds
        ' up. Sale lines of 3, 5 and 6 give 0.75 + 1.25 + 1.5 = 3.5, which becomes 4. Total is
        ' that figure times costo, returned as text with a "$" prefix.
        Query = "select vd.id_articulo, v.id_sucursal, a.nombre as Articulo, ceiling(sum(truncate(vd.cantidad / 4,2))) as 'Promedio', concat('$',ceiling(sum(truncate(vd.cantidad / 4,2))) * vd.costo) as Total " & _
                 "from venta v " & _
                 "inner Join ventadetalle vd ON (v.id_venta = vd.id_venta and v.id_sucursal = vd.id_sucursal) " & _
                 "inner Join articulo a ON vd.id_articulo = a.id_articulo " & _
                 "where v.id_sucursal = " & cmbSucursal.SelectedValue & " " & _
                 "and date(v.fechaalta) in (" & Fecha & ") " & _
                 "and v.status = 1 " & _
                 "group by vd.id_articulo " & _
                 "order by vd.id_articulo;"

        DTVentas = cnx.DataTable(Query)

        ' Builds the unquoted id list for the component query and adds each "$" Total into the
        ' Double through VB's implicit string conversion.
        For Each dw As DataRow In DTVentas.Rows
            Articulos = Articulos & CStr(dw(0)) & ","
            totalpromedio = totalpromedio + dw(4)
        Next

        lblTotalPromedio.Text = totalpromedio.ToString("C")
        txtPedir.Text = totalpromedio.ToString("C")

        ' Count - 1 <= 0 exits for zero rows and also for exactly one row, leaving only the date
        ' tabs. btnGenerar_Click relies on this when choosing the tab index.
        If DTVentas.Rows.Count - 1 <= 0 Then
            Exit Sub
        End If

        Articulos = Articulos.TrimEnd(",")
        ' Component stock and units come from the inventory of the area's supplying branch
        ' (cmbArea). The rango uses the branch-specific articulorangosucursal value, then falls
        ' back to articulorango, then to 1. UNIDADC joins the chosen unit, the rango and the base
        ' unit into one label.
        Query = "select cd.id_articulocompuesto, cd.id_articulo, truncate(cantidad, 2) as cantidad, a.nombre, 0 as existencia, truncate(a.costo, 2) as costo, ifnull(urs.unidad, ur.unidad) as UNIDAD, if(ars.rango is null, ifnull(ar.rango, 1), ars.rango) as rango, U.unidad as unidad2, trim(CONCAT(ifnull(urs.unidad, ifnull(ur.unidad, '')), ' ', if(ars.rango is null, ifnull(ar.rango, ''), concat(ifnull(ars.rango, ar.rango), ' ')), ' ', U.unidad)) AS UNIDADC from compuestodetalle cd " & _
                "inner Join articulo a ON cd.id_articulo = a.id_articulo " & _
                "inner Join inventario i ON cd.id_articulo = i.id_articulo " & _
                "inner Join linea l ON (l.ID_LINEA = a.ID_linea) " & _
                "inner Join area are ON (are.id_area = l.id_area) " & _
                "inner Join unidad u ON (a.ID_UNIDAD = u.ID_UNIDAD) " & _
                "Left Join articulorangosucursal ars ON (ars.id_articulo = i.id_articulo and ars.status = 1 and ars.id_sucursal = i.id_sucursal) " & _
                "Left Join unidad urs ON (urs.ID_UNIDAD = ars.id_unidad) " & _
                "Left Join articulorango ar ON (ar.ID_ARTICULO = i.ID_ARTICULO) " & _
                "Left Join unidad ur ON (ur.ID_UNIDAD = AR.id_unidad) " & _
                "where cd.status = 1 And i.id_sucursal = " & cmbArea.SelectedValue & " and i.status = 1 " & " " & _
                "and id_articulocompuesto in (" & Articulos & ")" & " " & _
                "Order By id_articulocompuesto "
        Articulos = ""
        DTCompuestos = cnx.DataTable(Query)

        For Each ventafila As DataRow In DTVentas.Rows
            For Each dw As DataRow In DTCompuestos.Rows
                ' Articulos is reused to collect distinct component ids. Wrapping both sides in
                ' commas prevents partial matches; for example, ",112," does not contain ",12,".
                If Not ("," & Articulos).Contains("," & CStr(dw("id_articulo")) & ",") Then
                    Articulos = Articulos & CStr(dw("id_articulo")) & ","
                End If
                If ventafila("id_articulo") = dw("id_articulocompuesto") Then
                    ' Pieces needed equal the composite's average sales times the component
                    ' quantity per composite; for example, a Promedio of 4 and cantidad 0.5 give
                    ' 2. UNIDADC is stored in the "unidad" column.
                    DT.Rows.Add(dw("id_articulo"), dw("nombre"), ventafila("Promedio") * dw("cantidad"), 0, dw("Existencia"), dw("UNIDADC"), dw("rango"))
                End If
            Next


        Next


        Articulos = Articulos.TrimEnd(",")
        Dim Existencia As DataTable
        ' Stock here comes from the selected branch (cmbSucursal), not the area's supplier, and
        ' replaces the 0 placeholder. Column lookups by name are case-insensitive, so "existencia"
        ' finds "Existencia".
        Existencia = cnx.DataTable("select * from inventario where id_articulo in (" & Articulos & ") and id_sucursal = " & cmbSucursal.SelectedValue & " and status = 1")
        For Each dw As DataRow In DT.Rows
            For Each dw2 As DataRow In Existencia.Rows
                If dw("id_articulo") = dw2("id_articulo") Then
                    dw("existencia") = dw2("existencia")
                End If
            Next
        Next
        Dim idarticulo As Integer
        ' Merges rows that share a component id. The first unmerged row starts the sum, and the
        ' inner loop adds and marks every unmerged row with that id, including the first row
        ' itself. Each component is therefore emitted exactly once.
        For Each DS As DataRow In DT.Rows
            idarticulo = DS(0)
            If DS(3) = 0 Then
                For Each SD As DataRow In DT.Rows
                    If SD(3) = 0 Then
                        If idarticulo = SD(0) Then
                            piezastotales = piezastotales + SD("cantidad")
                        Else
                            Continue For
                        End If
                        SD(3) = 1
                    End If
                Next

                ' Converts pieces to order units by dividing by rango and rounding up. For
                ' example, 2.5 + 4 = 6.5 pieces with rango 3 gives 2.17, which becomes 3. The
                ' value is stored both as the editable quantity and as cantidad2, the base that
                ' txtPedir_KeyPress scales from.
                d.Rows.Add(idarticulo, DS("nombre"), Math.Ceiling(piezastotales / DS("rango")), DS("existencia"), Math.Ceiling(piezastotales / DS("rango")), DS("UNIDAD"), DS("rango"))
                piezastotales = 0
            End If
        Next
        Tab = Tab & "General"
        DynamicTabs(Tab, "General", True)
        TabIndex = TabIndex + 1
    End Sub
    ''' <summary>
    ''' Returns True only when the four pickers are non-decreasing by calendar date, with equal
    ''' dates allowed. Otherwise it shows a message and returns False.
    ''' </summary>
    Public Function ValidarDtp()
        Dim Valid As Boolean = False
        If dtp1.Value.Date > dtp2.Value.Date Or dtp1.Value.Date > dtp3.Value.Date Or dtp1.Value.Date > dtp4.Value.Date Then
            ShowMessage.ShowMsg("Las fechas capturadas no siguen un ordern ascendente. Favor de Verificar")
        ElseIf dtp2.Value.Date > dtp3.Value.Date Or dtp2.Value.Date > dtp4.Value.Date Then
            ShowMessage.ShowMsg("Las fechas capturadas no siguen un ordern ascendente. Favor de Verificar")
        ElseIf dtp3.Value.Date > dtp4.Value.Date Then
            ShowMessage.ShowMsg("Las fechas capturadas no siguen un ordern ascendente. Favor de Verificar")
        Else
            Valid = True
        End If
        Return Valid
    End Function

    ''' <summary>
    ''' On Enter, rescales every order quantity so the order moves toward the amount typed, by the
    ''' percentage gap from the average total. Each row is always computed from cantidad2, so
    ''' pressing Enter again does not compound the previous adjustment.
    ''' </summary>
    Private Sub txtPedir_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPedir.KeyPress
        Dim Porcentaje As Double
        Dim TipoPorcentaje As Integer

        funciones.SoloNumeros(e)

        If e.KeyChar = Chr(13) Then
            If lblTotalPromedio.Text = "" OrElse txtPedir.Text = "" OrElse CDbl(lblTotalPromedio.Text) = 0 Then Exit Sub
            ' The gap is relative to the average. With an average of 1000 and a request of 1200,
            ' (1000 - 1200) / 1000 * 100 = -20; a negative value means the request is larger.
            Porcentaje = ((CDbl(lblTotalPromedio.Text) - CDbl(txtPedir.Text)) / CDbl(lblTotalPromedio.Text)) * 100
            Porcentaje = Math.Round(Porcentaje, 2)
            If Porcentaje < 0 Then
                Porcentaje = Porcentaje * -1

                TipoPorcentaje = 1
            Else
                TipoPorcentaje = 0
            End If
            If TipoPorcentaje = 1 Then
                For r = 0 To dtgCompuesto.RowCount - 1
                    ' Increase: ceiling(cantidad2 * p/100 + cantidad2). With p = 20 and cantidad2
                    ' = 10, the result is 12.
                    dtgCompuesto.Rows(r).Cells("cantidad").Value = Math.Ceiling(((dtgCompuesto.Rows(r).Cells("cantidad2").Value / 100) * Porcentaje) + dtgCompuesto.Rows(r).Cells("cantidad2").Value)
                Next
            Else
                For r = 0 To dtgCompuesto.RowCount - 1
                    ' Decrease: ceiling(cantidad2 * p/100 - cantidad2) gives a negative number,
                    ' which is then flipped. With p = 15 and cantidad2 = 7, 1.05 - 7 = -5.95; the
                    ' ceiling of that is -5, so the result is 5. Rounding up a negative value
                    ' trims toward zero.
                    dtgCompuesto.Rows(r).Cells("cantidad").Value = Math.Ceiling(((dtgCompuesto.Rows(r).Cells("cantidad2").Value / 100) * Porcentaje) - dtgCompuesto.Rows(r).Cells("cantidad2").Value)
                    If dtgCompuesto.Rows(r).Cells("cantidad").Value < 0 Then
                        dtgCompuesto.Rows(r).Cells("cantidad").Value = Math.Ceiling(dtgCompuesto.Rows(r).Cells("cantidad").Value * -1)
                    End If
                Next

            End If

        End If

    End Sub
    Private Sub btnGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerar.Click
        Dim Query As String = ""
        Dim Fechas(3) As String
        Dim ValidDates As Boolean = False
        ' Always removes index 0, so after Count iterations every earlier tab is gone before new
        ' ones are added.
        If tbc.TabPages.Count > 0 Then
            For tab As Integer = 0 To tbc.TabPages.Count - 1
                tbc.TabPages.Remove(tbc.TabPages.Item(0))
            Next
        End If
        If rdBAutomatico.Checked = True Then

            ' Each date gets its own tab, and the same dates are collected as a quoted list for
            ' General.
            For Each Dias As DataRow In DTDias.Rows
                LlenarGrid(Dias(0))
                Query = Query & "'" & Dias(0) & "',"
            Next
            Query = Query.TrimEnd(",")
            General(Query)
            ' DTDias yields four dates, so tabs 0–3 are the per-date tabs and index 4 exists only
            ' when General did not exit early. The Count check matches that exit condition.
            If DTVentas.Rows.Count - 1 <= 0 Then
                tbc.SelectedTab = tbc.TabPages(3)
            Else
                tbc.SelectedTab = tbc.TabPages(4)
            End If
        Else
            ValidDates = ValidarDtp()
            If ValidDates = False Then Exit Sub
            Fechas(0) = funciones.ConvertirFechaaMysql(dtp1.Value.Date)
            Fechas(1) = funciones.ConvertirFechaaMysql(dtp2.Value.Date)
            Fechas(2) = funciones.ConvertirFechaaMysql(dtp3.Value.Date)
            Fechas(3) = funciones.ConvertirFechaaMysql(dtp4.Value.Date)
            ' ConvertirFechaaMysql formats each picker date, and the dates are quoted into the
            ' list General embeds in an IN clause.
            Query = "'" & Fechas(0) & "','" & Fechas(1) & "','" & Fechas(2) & "','" & Fechas(3) & "'"
            For i = 0 To Fechas.Count - 1
                LlenarGrid(Fechas(i))
            Next
            General(Query)
            If DTVentas.Rows.Count - 1 <= 0 Then
                tbc.SelectedTab = tbc.TabPages(3)
            Else
                tbc.SelectedTab = tbc.TabPages(4)
            End If
            TSEnviar.Visible = True
        End If

    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        GuardarPedido(False)
    End Sub

    ''' <summary>
    ''' Stamps each order in DTPedido with the update time and the current branch, then rewrites
    ''' every order's detail quantities from the grid. All headers are updated before any detail
    ''' rows.
    ''' </summary>
    Public Sub ActualizaPedido(ByVal DTPedido As DataTable)
        For Each r As DataRow In DTPedido.Rows
            cnx.consulta("update pedidosucursal set actualizacion = '" & Date.Now & "', id_sucursalactualiza = " & IDSucursal & " where id_pedidosucursal = " & r(0))
        Next
        For Each r As DataRow In DTPedido.Rows
            ActualizaPedidoDetalles(r(0))
        Next

    End Sub

    ''' <summary>
    ''' Writes each grid row's current quantity into the detail row with the same article id in the
    ''' given order.
    ''' </summary>
    Public Sub ActualizaPedidoDetalles(ByVal PedidoSucursal As String)
        For r = 0 To dtgCompuesto.RowCount - 1
            cnx.consulta("update pedidosucursaldetalle set cantidad = " & dtgCompuesto.Rows(r).Cells("cantidad").Value & ", actualizacion = '" & DateTime.Now & "' where id_articulo = " & dtgCompuesto.Rows(r).Cells("id_articulo").Value & " and id_pedidosucursal = " & PedidoSucursal)
        Next
    End Sub

    ''' <summary>
    ''' Saves the grid as today's order, or sends it when Enviado is True. It creates the order if
    ''' devolverRegistro reports False for today's open order query; otherwise it updates the folio
    ''' in txtFolio. Errors are logged, and True is returned on every path.
    ''' </summary>
    Private Function GuardarPedido(ByVal Enviado As Boolean) As Boolean
        Dim id As Integer
        Dim id_pedidosucursal As Integer = 0
        Dim strMsg As String = ""
        Dim r As DataGridViewRow
        Dim guardado As Boolean = False

        Try
            If Enviado = True Then
                ' id_pedidosucursal carries the sent flag (1 = send, 0 = save). It is passed to
                ' AltaPedido and AltaPedidoDetalle, and to ActualizarPedido as iEnviando, where it
                ' becomes the ENVIADO column.
                id_pedidosucursal = 1
                strMsg = "UNA VEZ ENVIADO EL PEDIDO YA NO PODRÁ SER MODIFICADO, ¿DESEA ENVIARLO?"
            Else
                strMsg = "¿DESEA GUARDAR EL PEDIDO?"
            End If

            If cnx.devolverRegistro(Me.Name, "SELECT ID_PEDIDOSUCURSAL,ENVIADO,STATUS,SURTIDO,FECHAALTA FROM pedidosucursal WHERE DATE(FECHAALTA) = DATE(NOW()) AND ID_SUCURSALPEDIDO = " & cmbArea.SelectedValue & " and status=1 and enviado = 0 and surtido=0 and extra=0 and id_sucursal = " & cmbSucursal.SelectedValue & ";") = False Then
                If ShowMessage.ShowMsg(strMsg, "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                    With inventario
                        .idSucPedido = cmbSucursal.SelectedValue
                        .iID_sucursalpedido = cmbArea.SelectedValue
                        id = .AltaPedido(id_pedidosucursal, 0)
                        ' AltaPedido returning an id of 0 or less is treated as failure, and no
                        ' details are written.
                        If id > 0 Then
                            txtFolio.Text = id
                            For Each r In dtgCompuesto.Rows

                                ' The same inventario object is reused for every row, so each
                                ' detail field is reassigned before each AltaPedidoDetalle call.
                                .iID_PEDIDOSUCURSAL = id
                                .iID_ARTICULO = r.Cells("ID_ARTICULO").Value
                                If r.Cells("cantidad").Value Is DBNull.Value Then
                                    .dCANTIDAD = 0
                                Else
                                    .dCANTIDAD = r.Cells("cantidad").Value
                                End If
                                If r.Cells("UNIDAD").Value Is DBNull.Value Then
                                    .sUnidad = ""
                                Else
                                    .sUnidad = r.Cells("UNIDAD").Value
                                End If
                                .dCantidadSugerida = 0
                                If r.Cells("cantidad").Value Is DBNull.Value Then
                                    .dCANTIDADTOTAL = 0
                                Else
                                    ' Total pieces equal order units times rango; for example, 3
                                    ' units at rango 12 give 36. RANGO is read here before its own
                                    ' DBNull check below.
                                    .dCANTIDADTOTAL = r.Cells("RANGO").Value * .dCANTIDAD
                                End If
                                If r.Cells("RANGO").Value Is DBNull.Value Then
                                    .dRango = 1
                                Else
                                    .dRango = r.Cells("RANGO").Value
                                End If
                                .AltaPedidoDetalle(id_pedidosucursal)
                            Next
                            guardado = True
                            TSEnviar.Visible = Not Enviado
                            TSGuardar.Visible = Not Enviado
                        Else
                            ShowMessage.ShowMsg("SURGIÓ UN ERROR: NO SE GUARDÓ EL PEDIDO", ShowMsgImage.Critical)
                        End If
                    End With

                End If
            Else
                If ShowMessage.ShowMsg(strMsg, "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                    With inventario
                        .iID_sucursalpedido = cmbArea.SelectedValue
                        ' Requires a numeric folio in txtFolio; if it is empty, CInt throws and
                        ' the outer Catch logs the error.
                        .iID_PEDIDOSUCURSAL = CInt(txtFolio.Text)

                        ' Header first: this sets the ENVIADO flag and the update stamp before the
                        ' detail rows are rewritten.
                        ActualizarPedido(.iID_PEDIDOSUCURSAL, cmbSucursal.SelectedValue, id_pedidosucursal)

                        For Each r In dtgCompuesto.Rows


                            .iID_ARTICULO = r.Cells("ID_ARTICULO").Value
                            If r.Cells("cantidad").Value Is DBNull.Value Then
                                .dCANTIDAD = 0
                            Else
                                .dCANTIDAD = r.Cells("cantidad").Value
                            End If
                            If r.Cells("UNIDAD").Value Is DBNull.Value Then
                                .sUnidad = ""
                            Else
                                .sUnidad = r.Cells("UNIDAD").Value
                            End If
                            .dCantidadSugerida = 0
                            If r.Cells("cantidad").Value Is DBNull.Value Then
                                .dCANTIDADTOTAL = 0
                            Else
                                .dCANTIDADTOTAL = r.Cells("RANGO").Value * .dCANTIDAD
                            End If
                            If r.Cells("RANGO").Value Is DBNull.Value Then
                                .dRango = 1
                            Else
                                .dRango = r.Cells("RANGO").Value
                            End If
                            .ActualizarPedidoDetalle(0)
                        Next
                        guardado = True
                        TSEnviar.Visible = Not Enviado
                        TSGuardar.Visible = Not Enviado

                    End With

                End If
            End If
            ' The confirmation appears only when one of the branches completed; declining the
            ' prompt shows nothing.
            If guardado Then ShowMessage.ShowMsg("Información Guardada Correctamente")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "GuardarPedido(" & Enviado & ")")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "GuardarPedido(" & Enviado & ")")
        End Try
        Return True
    End Function

    Private Sub TSEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEnviar.Click
        GuardarPedido(True)
    End Sub

    Private Sub cmbSucursal_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSucursal.SelectionChangeCommitted
        ' Clearing first unbinds the grid and removes old rows, because PedidoHistorico appends
        ' rows and cannot add them to a bound grid.
        Limpiar()
        MostrarArticulosPedido()
    End Sub

    Private Sub cmbArea_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbArea.SelectionChangeCommitted
        ' The average and target fields are also reset, because they belonged to the previous
        ' area's generation.
        lblTotalPromedio.Text = ""
        txtPedir.Text = ""
        Limpiar()
        MostrarArticulosPedido()
    End Sub

    ''' <summary>
    ''' Updates the order header's update time, sent flag and updating branch, matching on both the
    ''' order id and the branch. The parameter IDSucursal shadows the global, so the updating branch
    ''' is read explicitly from ModuloVariablesGlobales.
    ''' </summary>
    Public Sub ActualizarPedido(ByVal iID_PedidoSucursal As Integer, ByVal IDSucursal As Integer, Optional ByVal iEnviando As Integer = 0)
        Try
            cnx.manipuladorDatos(" UPDATE PEDIDOSUCURSAL SET " & _
                                 " ACTUALIZACION = '" & funciones.ConvertirFechaHoraaMysql(fechaHora) & "', " & _
                                 " ENVIADO = " & iEnviando & ",  " & _
                                 " ID_SUCURSALACTUALIZA = '" & ModuloVariablesGlobales.IDSucursal & "' " & _
                                 " WHERE ID_PEDIDOSUCURSAL= " & iID_PedidoSucursal & " " & _
                                 " and ID_SUCURSAL = " & IDSucursal & " " & _
                                 " ;", False)
        Catch ex As MySqlException
            ' The log entry is tagged "ClassInventario"/"ActualizarPedidoDetalle" rather than this
            ' form and method.
            cnx.Desconectar()
            cnx.Log(ex.Message, "ClassInventario", "ActualizarPedidoDetalle")
        End Try
    End Sub

    Public Sub Limpiar()
        txtFolio.Text = ""
        lblPedidoEnviado.Text = ""
        ' DataSource must be cleared before Rows.Clear, because a bound DataGridView does not
        ' allow its rows to be cleared directly.
        dtgCompuesto.DataSource = Nothing
        dtgCompuesto.Rows.Clear()
    End Sub
End Class
