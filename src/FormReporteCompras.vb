' Windows form that totals purchases per active supplier over a date range, split into cost items
' and expense items, and can export the result grid to Excel. On load it reads the logo and sets
' up an incremental supplier search on txtProveedor. Typing fills a dropdown grid; the search
' button or F1 opens a selection dialog that sets lblIDProveedor and then runs the report.
' MostrarReporte reads the two date pickers and the optional selected supplier id, fills
' DataGridCompras, and then appends a blank row and a totals row. Every query on the form goes
' through the shared cnx connection.
Imports System.Drawing.SystemIcons
Imports System.Drawing.Bitmap
Imports System.Drawing.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Public Class FormReporteCompras
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private perfil As New ClassPerfiles
    ''' <summary>
    ''' Created in Load; the key and text handlers below use it, so they rely on Load having already
    ''' run.
    ''' </summary>
    Private WithEvents mClassProveedor As BusquedaGrid

    Private Sub FormReporteCompras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Cargar imagen---usado en mi reporte
        Dim dtb As New DataTable
        dtb = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each returned row overwrites imglogo, so the last active image wins; with no rows,
        ' imglogo keeps whatever value it held before.
        For Each dtr In dtb.Rows
            imglogo = funciones.Bytes_Imagen(dtr(0))
        Next
        PictureBox2.Image = imglogo
        mClassProveedor = New BusquedaGrid
        With mClassProveedor
            .Iniciar(txtProveedor, DataGridBusquedaProveedor)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 11
        End With
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnBuscarProveedor_Click(sender As Object, e As EventArgs) Handles btnBuscarProveedor.Click
        ClassBusquedas.MuestraProveedor(cnx.DataTable("select id_proveedor as num," &
                                                                      "  nombre, homoclave, rfc, email from proveedor " &
                                                                       "where status = 1  and insumo = 1 ;"),
                                                                       lblIDProveedor, txtProveedor, 0, 1, Me, 5)
        ' The report runs only when lblIDProveedor holds an id after the dialog closes.
        If lblIDProveedor.Text.Length > 0 Then
            MostrarReporte()
        End If
    End Sub
    Private Sub txtProveedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProveedor.KeyDown
        Try
            With mClassProveedor
                ' Escape and Enter only hide the dropdown; F1 also opens the full supplier dialog.
                If e.KeyCode = Keys.Escape Then
                    .closeList()
                ElseIf e.KeyCode = Keys.Enter Then
                    .closeList()
                ElseIf e.KeyCode = Keys.F1 Then
                    .closeList()
                    btnBuscarProveedor_Click(sender, e)
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_KeyDown")
        End Try
    End Sub
    Private Sub txtProveedor_TextChanged(sender As Object, e As EventArgs) Handles txtProveedor.TextChanged
        Try
            With mClassProveedor
                ' Clearing the text also clears the selected id, so the next report covers every
                ' active supplier instead of one.
                If txtProveedor.Text.Length > 0 Then
                    .LlenarGrid(cnx.DataTable(" select id_proveedor" &
                                              " as clave,nombre,rfc,homoclave,email from proveedor " &
                                              " where status=1 and  nombre like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtProveedor.Text) & "%'" &
                                              " and insumo=1  order by id_proveedor;"))
                    .showList()
                Else
                    lblIDProveedor.Text = ""
                End If
            End With
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    Private Sub FormReporteCompras_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Permissions are applied in Shown, after Load has built the controls, and then focus
        ' moves to the supplier box for typing.
        perfil.PermisosVentana(Me)
        txtProveedor.Focus()
    End Sub

    ''' <summary>
    ''' Builds one row per active supplier (only the selected one when a supplier is chosen): cost items (tipoarticulo.costo = 1) and expense items
    ''' (costo = 0), each summed as importe + iva. Suppliers with no purchases in the range get 0.
    ''' </summary>
    Public Sub MostrarReporte()
        ' Both picker values are converted to the text format that the date() calls in the query
        ' expect.
        Dim fechainicial As String = funciones.ConvertirFechaaMysql(DateIngresoInicio.Text)
        Dim fechafinal As String = funciones.ConvertirFechaaMysql(DateIngresoFin.Text)
        Dim total_costo, total_gasto As Double
        Limpiar()
        ' The upper bound is date_add(date(fechafinal), 1 day), so purchases stamped at any time
        ' on the end day are included. @costo and @gasto are session variables that carry the two
        ' subtotals into the total column. Total is truncated to 4 decimals, and ifnull turns a
        ' missing sum into 0.
        With cnx.consulta("select p.id_proveedor, p.nombre as proveedor, " & _
                          "  @costo := ifnull((select  sum(cd2.importe + cd2.iva)" & _
                          "     from compradetalle cd2" & _
                          "     inner join compra c2 on (c2.id_compra = cd2.id_compra and c2.ID_SUCURSAL=cd2.id_comprasucursal) " & _
                          " inner join articulo a2 on a2.id_articulo = cd2.id_articulo" & _
                          " inner join tipoarticulo t2 on (a2.id_tipoarticulo  = t2.id_tipoarticulo )  " & _
                          " where t2.costo = 1 and c2.id_proveedor =p.id_proveedor and c2.status=1 and cd2.status=1 " & _
                          " and c2.fechaalta between date('" & fechainicial & "') and date_add(date('" & fechafinal & "'), interval 1 day)" & _
                          " ),0) as costo, " & _
                          "   @gasto := ifnull((select sum(cd3.importe + cd3.iva)   " & _
                          " from compradetalle cd3  " & _
                          " inner join compra c3 on (c3.id_compra = cd3.id_compra and c3.ID_SUCURSAL=cd3.id_comprasucursal) " & _
                          " inner join articulo a3 on a3.id_articulo = cd3.id_articulo" & _
                          " inner join tipoarticulo t3 on (a3.id_tipoarticulo  = t3.id_tipoarticulo )   " & _
                          " where t3.costo = 0 and c3.id_proveedor = p.id_proveedor and c3.status=1 and cd3.status=1 " & _
                          " and c3.fechaalta between date('" & fechainicial & "') and date_add(date('" & fechafinal & "'), interval 1 day) " & _
                          " ),0) /* + " & _
                          " ifnull((select sum(cgd.importe + cgd.iva)   " & _
                          " from compragastodetalle cgd  " & _
                          " inner join compragasto cg on (cg.id_compragasto = cgd.id_compragasto and cg.ID_SUCURSAL=cgd.id_compragastosucursal) " & _
                          " where cg.id_proveedor = p.id_proveedor and cg.status=1 and cgd.status=1 " & _
                          " and cg.fechaalta between date('" & fechainicial & "') and date_add(date('" & fechafinal & "'), interval 1 day) " & _
                          " ),0)*/ " & _
                          " as gasto, " & _
                          "  ifnull(truncate(@costo + @gasto,4),0) as total " & _
                          " from  proveedor p " & _
                          " where p.STATUS=1" & If(lblIDProveedor.Text.Length > 0, " and p.id_proveedor = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(lblIDProveedor.Text) & "'", "") & ";")
            If .HasRows Then
                Do While .Read
                    ' Column 4 is total, so suppliers with no positive total in the range are
                    ' dropped here even though the query returns them.
                    If .GetValue(4) > 0 Then
                        DataGridCompras.Rows.Add(.GetValue(0), .GetValue(1), .GetValue(2), .GetValue(3), .GetValue(4))
                    End If
                Loop
            End If
            ' The reader is closed before Desconectar so the connection is not released while it
            ' is still reading.
            .Close()
        End With
        cnx.Desconectar()

        'Sumat los totales
        For i = 0 To (DataGridCompras.Rows.Count - 1)
            total_costo += DataGridCompras.Rows(i).Cells(2).Value
            total_gasto += DataGridCompras.Rows(i).Cells(3).Value
        Next
        ' The empty row separates the supplier rows from the totals row.
        DataGridCompras.Rows.Add()
        DataGridCompras.Rows.Add("", "", "TOTAL COSTO: " & total_costo, "TOTAL GASTO:" & total_gasto, "TOTAL: " & total_costo + total_gasto)

        funciones.AlternarColoresGrid(DataGridCompras)
    End Sub

    ''' <summary>
    ''' Keys pressed while the dropdown grid has focus are forwarded to txtProveedor, which fires
    ''' TextChanged and refreshes the list. Letters, digits, space and the Insert code are appended,
    ''' and Backspace removes the last character.
    ''' </summary>
    Private Sub DataGridBusquedaProveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaProveedor.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Or e.KeyChar = Convert.ToChar(Keys.Insert) Then
                txtProveedor.Text = txtProveedor.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtProveedor.Text.Length > 0 Then
                    ' Mid keeps the first Len-1 characters; the length check above prevents a
                    ' negative length on empty text.
                    txtProveedor.Text = Mid(txtProveedor.Text, 1, Len(txtProveedor.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtProveedor.Text = txtProveedor.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaFolio_KeyPress")
        End Try
    End Sub

    Private Sub CheckBusqueda_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBusqueda.CheckedChanged

    End Sub

    Private Sub DateIngresoInicio_ValueChanged(sender As Object, e As EventArgs) Handles DateIngresoInicio.ValueChanged

    End Sub

    Private Sub DateIngresoFin_ValueChanged(sender As Object, e As EventArgs) Handles DateIngresoFin.ValueChanged

    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Exports the grid as currently shown, including the blank and totals rows, with progress
        ' reported on ProgressBarAreas and lblPorcentaje.
        funciones.GuardarExcel(ProgressBarAreas, DataGridCompras, lblPorcentaje, "", True, True)
    End Sub
    Private Sub Limpiar()
        DataGridCompras.Rows.Clear()
    End Sub

    Private Sub FormReporteCompras_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir_Click(sender, e)
        ElseIf e.KeyCode = Keys.F1 Then
            ' F1 only triggers the search when TSBuscar is both visible and enabled, so the
            ' shortcut respects the button's current state.
            If TSBuscar.Visible = True And TSBuscar.Enabled = True Then
                TSBuscar.PerformClick()
            End If
        End If
    End Sub

    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        ' Uses whatever dates and supplier id are currently set; with no supplier selected, every
        ' active supplier is included.
        MostrarReporte()
    End Sub
End Class
