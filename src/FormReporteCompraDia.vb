' Builds a purchase report from filters the user turns on: a date range, invoice text and a
' supplier. A search turns the checked filters into a SQL WHERE clause, runs it through the shared
' connection object and adds the rows to the purchase grid. Double-clicking a purchase reads the
' ids stored in that row and loads its line items into a detail panel. Each check box enables its
' input and clears old results when unchecked, and the form resets all filters when shown. After
' every query the code closes the reader and then calls Desconectar.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class FormReporteCompraDia

    ''' <summary>
    ''' Shared by every query in the form, each of which closes its reader and calls Desconectar
    ''' after use.
    ''' </summary>
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones

    Private Sub FormReporteCompraDia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '图标
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' If several rows match, the last row's image is used; with no rows, imglogo keeps its
        ' earlier value.
        For Each dr In dt.Rows
            imglogo = funciones.Bytes_Imagen(dr(0))
        Next
        PictureBox2.Image = imglogo

        With DataGridCompra
            'Alterna colores de renglones
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With

    End Sub

    Private Sub FormReporteCompraDia_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Resetting here, after Load, means each display starts with empty grids and the filter
        ' inputs disabled.
        Limpiar()

    End Sub

    Private Sub MostrarCompra()

        Dim fechaInicio As String = ""
        Dim fechaFin As String = ""
        Dim sql As String = ""
        Dim reader As MySqlDataReader
        Dim condicion As String = ""

        fechaInicio = funciones.ConvertirFechaaMysql(DateInicio.Text)
        fechaFin = funciones.ConvertirFechaaMysql(DateFin.Text)
        ' Clearing first makes a search replace the earlier results instead of adding to them.
        DataGridCompra.Rows.Clear()

        If CheckFecha.Checked = True Then
            ' date() drops the time part, so a purchase made at any hour of the end day still
            ' matches.
            sql = "  date(c.fechaalta) between '" & fechaInicio & "' and '" & fechaFin & "'  "
        End If

        If CheckFolio.Checked = True Then
            If sql.Length > 0 Then
                ' condicion becomes " and " only when an earlier filter exists, so folio alone
                ' yields just the like clause with no leading and.
                condicion = " and "
            End If
            ' The escaped text is wrapped in % so it matches anywhere in the invoice, e.g. "12"
            ' matches "A-1203".
            sql = sql & condicion & "  c.factura like '%" & MySqlHelper.EscapeString(txtFolio.Text) & "%'  "
        End If

        If CheckProveedor.Checked = True Then
            If sql.Length > 0 Then
                condicion = " and "
            End If
            ' With the supplier box checked but nothing selected, the search stops here, leaving
            ' the grid already cleared and empty.
            If ComboProveedor.SelectedValue Is Nothing Then
                Exit Sub
            End If
            sql = sql & condicion & "  p.id_proveedor = " & ComboProveedor.SelectedValue & "  "
        End If

        ' With no filter checked, only today's purchases are listed.
        If CheckProveedor.Checked = False And CheckFolio.Checked = False And CheckFecha.Checked = False Then
            sql = "  date(c.fechaalta) = date(now())  "
        End If

        ' The query adds " and s.venta=0" after sql, so sql must hold a condition. Status 1, 2 and
        ' 3 get labels and any other value shows as CANCELADA. Columns 1, 2, 7 and 8 are read back
        ' by the double-click handler.
        reader = cnx.consulta(" select c.fechaalta, p.NOMBRE ,c.FACTURA, c.SUBTOTAL,c.descuento,c.iva,c.total,c.id_compra,c.id_proveedor, " & _
                              " if(c.status = 1 , 'ACTIVA',if(c.status =2,'REVISADA (INV)',if(c.status=3,'PENDIENTE','CANCELADA')) ), s.nombre" & _
                              " from compra c " & _
                              " inner join proveedor p on (c.ID_PROVEEDOR = p.ID_PROVEEDOR) " & _
                              " inner join sucursal s on (c.id_sucursal = s.id_sucursal) " & _
                              " where " & sql & _
                              " and /*p.proveedorsucursal = 0*/ s.venta=0" & _
                              " order by c.id_compra; ")

        If reader.HasRows = True Then

            While reader.Read
                ' Eleven values in select order, filling the grid's columns by position.
                DataGridCompra.Rows.Add(reader.GetValue(0), reader.GetValue(1), reader.GetValue(2), reader.GetValue(3), reader.GetValue(4), reader.GetValue(5), reader.GetValue(6), reader.GetValue(7), reader.GetValue(8), reader.GetValue(9), reader.GetValue(10))
            End While
        End If

        reader.Close()
        cnx.Desconectar()

    End Sub


    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click

        ' Hides the previous purchase's details so they are not shown next to the new results.
        PanelDetalles.Visible = False
        MostrarCompra()
    End Sub

    Private Sub Limpiar()

        DataGridCompra.Rows.Clear()
        DataDetalles.Rows.Clear()
        lblDetalles.Text = ""
        lblDetalles2.Text = ""
        PanelDetalles.Visible = False

        txtFolio.Text = ""
        txtFolio.Enabled = False
        ' The supplier list is refilled only when CheckProveedor is checked again.
        ComboProveedor.DataSource = Nothing
        CheckFolio.Checked = False
        txtFolio.Text = ""
        txtFolio.Enabled = False
        CheckProveedor.Checked = False
        DateInicio.Enabled = False
        DateFin.Enabled = False

    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Close()
    End Sub

    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        ' Exports whatever rows the grid currently holds, reporting progress through the bar and
        ' label.
        funciones.GuardarExcel(ProgressBarAreas, DataGridCompra, lblPorcentaje, "", True, True)
    End Sub

    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        PanelDetalles.Visible = False
    End Sub

    Private Sub DataGridCompra_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridCompra.CellDoubleClick
        'Muestra los articulos comprados de la compra seleccionada
        If DataGridCompra.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Dim readerDetalles As MySqlDataReader
        ' Columns 7 and 8 hold id_compra and id_proveedor as placed by MostrarCompra.
        Dim id_compra As Integer = CInt(DataGridCompra.Item(7, DataGridCompra.CurrentRow.Index).Value)
        Dim id_proveedor As Integer = CInt(DataGridCompra.Item(8, DataGridCompra.CurrentRow.Index).Value)

        DataDetalles.Rows.Clear()
        lblDetalles.Text = ""
        lblDetalles2.Text = ""
        Try
            ' Matches both purchase and supplier ids and keeps only detail lines with status 1.
            readerDetalles = cnx.consulta("select nombre,cd.cantidadtotal,cd.iva,cd.importe " & _
                                          " from compradetalle cd " & _
                                          " inner join compra c on (c.id_compra = cd.id_compra and cd.id_sucursal = c.id_sucursal) " & _
                                          " inner join articulo a on (cd.id_articulo=a.id_articulo) " & _
                                          " where cd.id_compra=" & id_compra & "  and id_proveedor=" & id_proveedor & " AND cd.status = 1; ")

            If readerDetalles.HasRows Then
                While readerDetalles.Read
                    DataDetalles.Rows.Add(readerDetalles.GetValue(0), readerDetalles.GetValue(1), readerDetalles.GetValue(2), readerDetalles.GetValue(3))
                End While

            End If

            readerDetalles.Close()
            cnx.Desconectar()

            lblDetalles.Text = "Compra con factura: " & DataGridCompra.Item(2, DataGridCompra.CurrentRow.Index).Value
            lblDetalles2.Text = "Proveedor: " & DataGridCompra.Item(1, DataGridCompra.CurrentRow.Index).Value
            PanelDetalles.Visible = True

        Catch ex As MySqlException
            ' Errors are logged with the form and handler name, and this call does not open the
            ' panel.
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_CellDoubleClick")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_CellDoubleClick")
        End Try

    End Sub

    Private Sub DateInicio_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateInicio.CloseUp

    End Sub

    Private Sub DateFin_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateFin.CloseUp

    End Sub

    Private Sub CheckFolio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckFolio.CheckedChanged
        If CheckFolio.Checked = True Then
            txtFolio.Enabled = True
        Else
            txtFolio.Enabled = False
            ' Unchecking clears the text and the grid so the shown rows never reflect a filter
            ' that is off.
            txtFolio.Clear()
            DataGridCompra.Rows.Clear()
        End If
    End Sub

    Private Sub CheckProveedor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckProveedor.CheckedChanged

        If CheckProveedor.Checked = True Then
            ' Reloads active suppliers sorted by name each time. ID_PROVEEDOR becomes
            ' SelectedValue, which MostrarCompra puts into its query.
            cnx.LlenarCombo("select ID_PROVEEDOR,NOMBRE from proveedor where status=1 /*and proveedorsucursal=0*/ order by nombre", ComboProveedor, "NOMBRE", "ID_PROVEEDOR")
        Else
            ComboProveedor.DataSource = Nothing
            DataGridCompra.Rows.Clear()
        End If
    End Sub

    Private Sub CheckFecha_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckFecha.CheckedChanged
        If CheckFecha.Checked = True Then
            DateInicio.Enabled = True
            DateFin.Enabled = True
        Else
            DateInicio.Enabled = False
            DateFin.Enabled = False
            ' Clears the grid for the same reason as the other filter boxes.
            DataGridCompra.Rows.Clear()
        End If
    End Sub
End Class
