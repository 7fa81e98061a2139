' Builds a purchases report split by area from two MySQL sources, supplier purchases and internal
' purchases, into one grid, and shows the line items of a row on double-click. The search button
' runs MostrarCompra first, which clears the grid, and then MostrarCompraInterna, which only
' appends, so the order matters. Both build their WHERE text from the same checkboxes. The last
' grid column holds a literal type tag that the double-click handler reads to pick the detail
' query. Unchecking a filter clears the grid so old results never sit under filters that no longer
' apply.
Imports MySql.Data.MySqlClient
Public Class FormReporteComprasPorAreas
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub FormReporteCompraDia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtimg As New DataTable
        ' Each row returned replaces imglogo in turn, so when several images have status 1 the
        ' last row read is the logo shown.
        dtimg = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each files As Object In dtimg.Rows
            imglogo = funciones.Bytes_Imagen(files(0))
        Next
        PictureBox2.Image = imglogo

        'ESTILO DE GRID PRINCIPAL
        With DataGridCompra
            ' Alternating row colours make long result lists easier to follow across columns.
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With
    End Sub


    Private Sub FormReporteCompraDia_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Runs once the form is visible and resets every filter and both grids to their starting
        ' state.
        Call Limpiar()
    End Sub
    ''' <summary>
    ''' Fills the grid with supplier purchases; each row carries 12 values, with the purchase id at
    ''' index 7, the supplier id at 8 and the tag 'compra' at 11.
    ''' </summary>
    Private Sub MostrarCompra()
        Dim fechaInicio As String = ""
        Dim fechaFinal As String = ""
        Dim reader As MySqlDataReader
        Dim where As String = ""
        Dim where1 As String = ""
        Try
            fechaInicio = funciones.ConvertirFechaaMysql(Me.DateInicio.Text)
            fechaFinal = funciones.ConvertirFechaaMysql(Me.DateFin.Text)
            ' Only this method clears the grid; the internal-purchase query that follows appends
            ' below these rows.
            DataGridCompra.Rows.Clear()
            If CheckFecha.Checked = True Then
                ' where1 turns into " and " once any condition exists and stays that way, so each
                ' later condition is joined correctly.
                If where.Length > 0 Then where1 = " and "
                where &= where1 & "  date(c.fechaalta) between '" & fechaInicio & "' and '" & fechaFinal & "'  "
            End If

            ' The folio is a partial match on the invoice number: typing A12 adds c.factura like
            ' '%A12%'.
            If CheckFolio.Checked = True Then
                If where.Length > 0 Then where1 = " and "
                where &= where1 & "  c.factura like '%" & MySqlHelper.EscapeString(txtFolio.Text) & "%'  "
            End If
            If CheckProveedor.Checked = True Then
                If where.Length > 0 Then where1 = " and "
                where &= where1 & "  p.id_proveedor = " & ComboProveedor.SelectedValue & "  "
            End If
            ' The area branch always adds a condition, either one chosen branch or every active
            ' non-sales branch, so where is never empty when the query is built.
            If checkArea.Checked = True Then
                If where.Length > 0 Then where1 = " and "
                where &= where1 & "  s.id_sucursal = " & Me.cmbArea.SelectedValue & "  "
            Else
                If where.Length > 0 Then where1 = " and "
                where &= where1 & "  s.id_sucursal in (select id_sucursal from sucursal where venta=0 and status=1)  "
            End If
            ' With no date, folio or supplier filter the report falls back to today's purchases.
            ' Example: only the area checked gives s.id_sucursal = X and date(c.fechaalta) =
            ' date(now()).
            If CheckProveedor.Checked = False And CheckFolio.Checked = False And CheckFecha.Checked = False Then
                If where.Length > 0 Then where1 = " and "
                where &= where1 & "  date(c.fechaalta) = date(now())  "
            End If
            ' Status codes map as 1 ACTIVA, 2 REVISADA (INV), 3 PENDIENTE; any other value reads
            ' CANCELADA.
            reader = cnx.consulta(" select c.fechaalta, p.NOMBRE ,c.FACTURA, c.SUBTOTAL,c.descuento,c.iva,c.total,c.id_compra,c.id_proveedor, if(c.status = 1 , 'ACTIVA',if(c.status =2,'REVISADA (INV)',if(c.status=3,'PENDIENTE','CANCELADA'))) as status, s.nombre, 'compra' as TIPO  from compra c " &
                                 " inner join proveedor p on (c.ID_PROVEEDOR = p.ID_PROVEEDOR) " &
                                 " inner join sucursal s on (c.id_sucursal = s.id_sucursal) " &
                                 " where " & where & " /*and p.proveedorsucursal = 0*/ order by c.id_compra; ")
            If reader.HasRows = True Then
                While reader.Read
                    DataGridCompra.Rows.Add(reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3), reader.GetValue(4), reader.GetValue(5), reader.GetValue(6), reader.GetValue(7), reader.GetValue(8), reader.GetValue(9), reader.GetValue(10), reader.GetValue(11))
                End While
            End If
            ' The reader is closed before disconnecting, and this runs only when no exception was
            ' thrown.
            reader.Close()
            cnx.Desconectar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarCompra()")
            ' A failed query is logged and also reported to the user, and the grid is left as it
            ' was after the clear.
            ShowMessage.ShowMsg("No se pudo consultar las compras: " & ex.Message, ShowMsgImage.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Appends internal purchases between areas to the grid, using the same 12-column layout so
    ''' both kinds share one table and one export.
    ''' </summary>
    Private Sub MostrarCompraInterna()
        Dim fechaInicio As String = ""
        Dim fechaFinal As String = ""
        Dim reader As MySqlDataReader
        Dim where As String = ""
        Dim mostrar As Boolean = True
        Dim where1 As String = ""
        Try
            fechaInicio = funciones.ConvertirFechaaMysql(Me.DateInicio.Text)
            fechaFinal = funciones.ConvertirFechaaMysql(Me.DateFin.Text)

            If CheckFecha.Checked = True Then
                If where.Length > 0 Then where1 = " and "
                where &= where1 & "  date(c.fechaalta) between '" & fechaInicio & "' and '" & fechaFinal & "'  "
            End If

            ' Here the folio is compared exactly against the internal purchase id, not as a
            ' partial match as in MostrarCompra.
            If CheckFolio.Checked = True Then
                If where.Length > 0 Then where1 = " and "
                where &= where1 & "  c.id_comprainterna = '" & MySqlHelper.EscapeString(txtFolio.Text) & "'  "
            End If
            ' Internal purchases have no supplier; the search button skips this method whenever
            ' the supplier filter is checked.
            If CheckProveedor.Checked = True Then
                mostrar = False
            End If
            If checkArea.Checked = True Then
                If where.Length > 0 Then where1 = " and "
                where &= where1 & "  s.id_sucursal = " & Me.cmbArea.SelectedValue & "  "
            Else
                If where.Length > 0 Then where1 = " and "
                where &= where1 & " c.id_sucursal in (select id_sucursal from sucursal where venta=0 and status=1) "
            End If
            ' Same fallback to today's records as in MostrarCompra, so both halves of the grid
            ' cover the same day.
            If CheckProveedor.Checked = False And CheckFolio.Checked = False And CheckFecha.Checked = False Then
                If where.Length > 0 Then where1 = " and "
                where &= where1 & "  date(c.fechaalta) = date(now())  "
            End If
            ' Column 1 is the name of the supplying area, or an empty string when there is none.
            ' Invoice, subtotal, discount, IVA and supplier id are null to keep the column
            ' positions. The extra c.id_sucursal at index 12 is selected but never copied to the
            ' grid.
            reader = cnx.consulta("select c.fechaalta, ifnull(s2.nombre,'') as 'PROVEEDOR O AREA', null as 'FACTURA', null AS 'SUBTOTAL'," &
                                  "null AS 'DESCUENTO',null AS 'IVA',c.pagototal AS 'TOTAL',c.id_comprainterna,null, " &
                                  "if(c.status = 1 , 'ACTIVA', if(c.status =2,'REVISADA (INV)',if(c.status=3,'PENDIENTE','CANCELADA')) ) as 'STATUS', " &
                                  "s.nombre AS 'AREA', 'comprainterna' as TIPO , c.id_sucursal from comprainterna c inner join sucursal s on (c.id_sucursal = s.id_sucursal) left join sucursal s2 on (s2.id_sucursal=c.id_ventainternasucursal)" &
                                  " where " & where & " order by c.id_comprainterna; ")
            If reader.HasRows = True Then
                While reader.Read
                    DataGridCompra.Rows.Add(reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3), reader.GetValue(4), reader.GetValue(5), reader.GetValue(6), reader.GetValue(7), reader.GetValue(8), reader.GetValue(9), reader.GetValue(10), reader.GetValue(11))
                End While
            End If
            reader.Close()
            cnx.Desconectar()
        Catch ex As Exception
            ' Failures here are only logged; no message is shown, so an empty internal section can
            ' also mean an error.
            cnx.Log(ex.Message, Me.Name, "MostrarCompra()")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the screen. Clearing the combo's data source before unchecking the supplier box means
    ''' its change handler sets SelectedValue on an unbound combo. Unchecking the folio and supplier
    ''' boxes also fires their handlers, which clear the grid again. The date and area checkboxes
    ''' keep their state.
    ''' </summary>
    Private Sub Limpiar()
        DataGridCompra.Rows.Clear()
        DataDetalles.Rows.Clear()
        Me.lblDetalles.Text = ""
        lblDetalles2.Text = ""
        PanelDetalles.Visible = False
        txtFolio.Text = ""
        txtFolio.Enabled = False
        ComboProveedor.DataSource = Nothing
        CheckFolio.Checked = False
        txtFolio.Text = ""
        txtFolio.Enabled = False
        CheckProveedor.Checked = False
        DateInicio.Enabled = False
        DateFin.Enabled = False
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Exports whatever rows the main grid holds at the moment, showing progress in the area
        ' progress bar and percentage label.
        funciones.GuardarExcel(ProgressBarAreas, DataGridCompra, lblPorcentaje, "", True, True)
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        PanelDetalles.Visible = False
    End Sub
    Private Sub DataGridCompra_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridCompra.CellDoubleClick
        Dim reader As MySqlDataReader
        Try
            ' A row index of -1 is the header row, which has no purchase behind it.
            If e.RowIndex = -1 Then
                Exit Sub
            End If
            ' The tag in the last column decides whether the row came from compra or comprainterna
            ' and so which detail tables to query.
            If DataGridCompra.Item("tipo", DataGridCompra.CurrentRow.Index).Value = "compra" Then
                Dim idcompra As Integer = DataGridCompra.Item(7, DataGridCompra.CurrentRow.Index).Value
                ' The supplier id, taken from the hidden index 8, narrows the detail query
                ' alongside the purchase id.
                Dim idproveedor As Integer = DataGridCompra.Item(8, DataGridCompra.CurrentRow.Index).Value
                DataDetalles.Rows.Clear()
                lblDetalles.Text = ""
                lblDetalles2.Text = ""
                reader = cnx.consulta("select nombre,cd.cantidadtotal,cd.iva,cd.importe " &
                                      " from compradetalle cd " &
                                      " inner join compra c on (c.id_compra = cd.id_compra and cd.id_sucursal = c.id_sucursal) " &
                                      " inner join articulo a on (cd.id_articulo=a.id_articulo) " &
                                      " where cd.id_compra=" & idcompra & "  and id_proveedor=" & idproveedor & "; ")
                If reader.HasRows = True Then
                    While reader.Read
                        DataDetalles.Rows.Add(reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3))
                    End While
                End If
                reader.Close()
                cnx.Desconectar()
                ' Supplier purchases carry tax and amount per line, so those columns are shown;
                ' the internal branch hides them again.
                DataDetalles.Columns("ivadet").Visible = True
                DataDetalles.Columns("importe").Visible = True
                lblDetalles.Text = "Compra con factura: " & DataGridCompra.Item(2, DataGridCompra.CurrentRow.Index).Value
                lblDetalles2.Text = "Proveedor: " & DataGridCompra.Item(1, DataGridCompra.CurrentRow.Index).Value
                PanelDetalles.Visible = True
            ElseIf DataGridCompra.Item("tipo", DataGridCompra.CurrentRow.Index).Value = "comprainterna" Then
                Dim idcompra As Integer = DataGridCompra.Item(7, DataGridCompra.CurrentRow.Index).Value
                ' This value is read from the area combo rather than from the row and is not used
                ' in the query below.
                Dim idproveedor As Integer = cmbArea.SelectedValue
                DataDetalles.Rows.Clear()
                lblDetalles.Text = ""
                lblDetalles2.Text = ""
                ' Internal detail lines return constant zeros for IVA and amount so the
                ' four-column detail grid can be filled the same way as for supplier purchases.
                reader = cnx.consulta("select nombre,cd.cantidadtotal,0 as IVA,0 as IMPORTE" &
                                      " from comprainternadetalle cd " &
                                      " inner join comprainterna c on (c.id_comprainterna = cd.id_comprainterna and cd.id_sucursal = c.id_sucursal)" &
                                      " inner join articulo a on (cd.id_articulo=a.id_articulo)" &
                                      " where cd.id_comprainterna='" & idcompra & "'; ")
                If reader.HasRows = True Then
                    While reader.Read
                        DataDetalles.Rows.Add(reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3))
                    End While
                End If
                reader.Close()
                cnx.Desconectar()
                DataDetalles.Columns("ivadet").Visible = False
                DataDetalles.Columns("importe").Visible = False
                lblDetalles.Text = "CompraInterna con folio : " & DataGridCompra.Item(7, DataGridCompra.CurrentRow.Index).Value
                ' Column 1 holds the supplying area name for internal rows, which is why it is
                ' labelled as the area that supplies.
                lblDetalles2.Text = "Surte el área: " & DataGridCompra.Item(1, DataGridCompra.CurrentRow.Index).Value
                PanelDetalles.Visible = True
            End If

        Catch myex As MySqlException
            ' Database errors and other errors are logged the same way; the detail panel simply
            ' stays hidden or unchanged.
            cnx.Log(myex.Message, Me.Name, "DataGridCompra_CellDoubleClick")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_CellDoubleClick")
        End Try
    End Sub

    Private Sub CheckFolio_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFolio.CheckedChanged
        If CheckFolio.Checked = True Then
            txtFolio.Enabled = True
        Else
            ' Turning the folio filter off clears the text and the stale results, so the next
            ' search starts clean.
            txtFolio.Enabled = False
            txtFolio.Clear()
            DataGridCompra.Rows.Clear()
        End If
    End Sub

    Private Sub CheckProveedor_CheckedChanged(sender As Object, e As EventArgs) Handles CheckProveedor.CheckedChanged
        If CheckProveedor.Checked = True Then
            ' The list is filled only when the filter is turned on, and only active suppliers that
            ' are not branches are offered.
            cnx.LlenarCombo("select ID_PROVEEDOR,NOMBRE from proveedor where status=1 and proveedorsucursal=0 order by nombre", ComboProveedor,
                            "NOMBRE", "ID_PROVEEDOR")
            ComboProveedor.Enabled = True
        Else
            ComboProveedor.Enabled = False
            ComboProveedor.SelectedValue = 0
            DataGridCompra.Rows.Clear()
        End If
    End Sub

    Private Sub CheckFecha_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFecha.CheckedChanged
        If CheckFecha.Checked = True Then
            DateInicio.Enabled = True
            DateFin.Enabled = True
        Else
            DateInicio.Enabled = False
            DateFin.Enabled = False
            ' Disabling the date pickers alone does not reset their values; the next search just
            ' ignores them while the box is unchecked.
            DataGridCompra.Rows.Clear()
        End If
    End Sub
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        PanelDetalles.Visible = False
        ' Supplier purchases come first because MostrarCompra clears the grid before filling it.
        MostrarCompra()
        ' A supplier filter cannot apply to internal purchases, so they are left out instead of
        ' being shown unfiltered.
        If CheckProveedor.Checked = False Then
            MostrarCompraInterna()
        End If
    End Sub

    Private Sub checkArea_CheckedChanged(sender As Object, e As EventArgs) Handles checkArea.CheckedChanged
        If checkArea.Checked Then
            ' Offers the same set of branches, active with venta=0, that both queries use when no
            ' single area is chosen.
            cnx.LlenarCombo("select id_sucursal,nombre from sucursal where status=1 and venta=0 order by nombre", cmbArea, "nombre", "id_sucursal")
            cmbArea.Enabled = True
            cmbArea.Focus()
        Else
            cmbArea.Enabled = False
            cmbArea.SelectedValue = 0
            DataGridCompra.Rows.Clear()
        End If
    End Sub

    Private Sub FormReporteComprasPorAreas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape closes the form through the same path as the exit button.
                TSSalir.PerformClick()
        End Select
    End Sub
End Class
