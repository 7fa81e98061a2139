' Pushes an edited purchase's article lines into the internal sales linked to it, runs the
' purchase and supplier search controls, and prints the purchase ticket. ActualizarVentaInterna
' reads the internal sales tied to the purchase in lblIDCompra for the branch chosen in ComboArea.
' For each one not yet fulfilled, it writes every row of DataGridCompra into that sale's detail
' table and the matching inventory movement detail. Folio search runs through txtID, whose
' TextChanged handler fills the mClassFolio list, while the results grid feeds keystrokes back
' into txtID. ImprimirTicket loads the purchase header and lines into a typed dataset and prints a
' Crystal report on the printer chosen at run time.
Imports MySql.Data.MySqlClient

Partial Public Class FormCompraProveedores
    Inherits System.Windows.Forms.Form

#Region "Busqueda"
#End Region

#Region "DESCARTAR COMPRA"
    ''' <summary>
    ''' Reads the purchase id from lblIDCompra and the branch from ComboArea, so both must be set
    ''' before calling; fulfilled sales are skipped and reported in one message at the end.
    ''' </summary>
    Private Sub ActualizarVentaInterna()
        Dim tablaDeVenta As DataTable = New DataTable("a")

        Dim query As String = ""
        Dim ids As String = ""
        Dim DatosVentaInterna As VentaInterna

        ' Column order matters below: 0 is the fulfilled flag, 1 the internal sale id, 2 the
        ' origin branch name (id_sucursal) and 3 the destination branch name (id_sucursalventa).
        query = "SELECT surtido,id_ventainterna,s.nombre,s2.nombre FROM ventainterna v INNER JOIN sucursal s ON s.id_sucursal = v.id_sucursal INNER JOIN sucursal s2 ON s2.id_sucursal = v.id_sucursalventa WHERE id_compra = '" & lblIDCompra.Text & "' AND id_comprasucursal = '" & ComboArea.SelectedValue & "'"
        tablaDeVenta = cnx.DataTable(query)
        For Each row As DataRow In tablaDeVenta.Rows
            ' A sale flagged as fulfilled is left untouched; only its folio and branches are added
            ' to the text shown to the user afterwards.
            If row(0) = "1" Then
                ids = ids & "FOLIO : " & row(1) & " HECHA DE  " & row(2) & " HACIA " & row(3) & "" & vbCrLf
            Else
                ' Every grid row is written to each unfulfilled internal sale, so a purchase
                ' linked to two sales updates both with the same lines.
                For Each Regrow As DataGridViewRow In DataGridCompra.Rows
                    DatosVentaInterna.IDVENTAINTERNA = row(1)
                    DatosVentaInterna.ID_ARTICULO = Regrow.Cells("ID_ARTICULO").Value
                    ' Finds the existing detail for this sale, branch and article; the result
                    ' feeds the existence check below and the update's where clause.
                    DatosVentaInterna.ID_VENTADETALLE = cnx.DevolverCAMPO(Me.Name, " select id_ventainternadetalle from ventainternadetalle where id_ventainterna = " & DatosVentaInterna.IDVENTAINTERNA & " and id_sucursal = " & ComboArea.SelectedValue & "  and id_articulo = " & ValorSql(DatosVentaInterna.ID_ARTICULO) & ";")
                    DatosVentaInterna.CANTIDADTOTAL = CDec(Regrow.Cells("TOTAL").Value)
                    DatosVentaInterna.PRECIOUNITARIO = CDec(Regrow.Cells("PRECIOUNITARIO").Value)
                    DatosVentaInterna.IMPORTE = CDec(Regrow.Cells("IMPORTE").Value)
                    DatosVentaInterna.ID_IVA = Regrow.Cells("ID_IVA").Value
                    ' Tax is derived from the line amount and the grid's percentage, e.g. IMPORTE
                    ' 200 with IVA 16 gives 200 * 0.16 = 32.
                    DatosVentaInterna.IVAARTICULO = CDec(Regrow.Cells("IMPORTE").Value) * (CInt(Regrow.Cells("IVA").Value) / 100)
                    DatosVentaInterna.DESCUENTOARTICULO = CDec(Regrow.Cells("DESCUENTO").Value)
                    DatosVentaInterna.ID_TIPODESCUENTO = Regrow.Cells("TIPODESCUENTO").Value
                    DatosVentaInterna.ELIMINADO = Regrow.Cells("Eliminado").Value

                    ' Optional numeric fields default to zero and are overwritten only when the
                    ' cell is neither DBNull nor blank.
                    DatosVentaInterna.CANTIDADART = 0
                    If Not Regrow.Cells("CANTIDAD").Value Is DBNull.Value Then
                        If Not Trim(Regrow.Cells("CANTIDAD").Value) Is "" Then
                            DatosVentaInterna.CANTIDADART = Regrow.Cells("CANTIDAD").Value
                        End If
                    End If
                    DatosVentaInterna.ID_UNIDAD = 0
                    DatosVentaInterna.ID_UNIDADPIEZAS = 0
                    DatosVentaInterna.PIEZAS = 0
                    DatosVentaInterna.RANGO = 0
                    If Not Regrow.Cells("ID_UNIDAD").Value Is DBNull.Value Then
                        If Not Trim(Regrow.Cells("ID_UNIDAD").Value) Is "" Then
                            DatosVentaInterna.ID_UNIDAD = Regrow.Cells("ID_UNIDAD").Value
                        End If
                    End If
                    If Not Regrow.Cells("ID_UNIDADPIEZAS").Value Is DBNull.Value Then
                        If Not Trim(Regrow.Cells("ID_UNIDADPIEZAS").Value) Is "" Then
                            DatosVentaInterna.ID_UNIDADPIEZAS = Regrow.Cells("ID_UNIDADPIEZAS").Value
                        End If
                    End If
                    If Not Regrow.Cells("PIEZAS").Value Is DBNull.Value Then
                        If Not Trim(Regrow.Cells("PIEZAS").Value) Is "" Then
                            DatosVentaInterna.PIEZAS = Regrow.Cells("PIEZAS").Value
                        End If
                    End If
                    If Not Regrow.Cells("RANGO").Value Is DBNull.Value Then
                        If Not Trim(Regrow.Cells("RANGO").Value) Is "" Then
                            DatosVentaInterna.RANGO = Regrow.Cells("RANGO").Value
                        End If
                    End If
                    DatosVentaInterna.ID_SUCURSAL = ComboArea.SelectedValue
                    Dim Status As Integer

                    Dim ExisteDetalleVentaInterna As Boolean
                    ' A row marked as deleted in the grid is still written, but with status 0
                    ' instead of 1, so it stays in the table as inactive.
                    If DatosVentaInterna.ELIMINADO = 0 Then
                        Status = 1
                    Else
                        Status = 0
                    End If

                    ' A detail counts as existing whatever its status. A line whose detail was
                    ' set to status 0 earlier is updated in place, not inserted again.
                    ExisteDetalleVentaInterna = cnx.devolverRegistro(Me.Name, "Select id_articulo From ventainternadetalle where id_ventainternadetalle = " & DatosVentaInterna.ID_VENTADETALLE & " and id_sucursal = " & DatosVentaInterna.ID_SUCURSAL & " and id_articulo = " & ValorSql(DatosVentaInterna.ID_ARTICULO))
                    If ExisteDetalleVentaInterna = True Then
                        ' The left join also updates the linked inventory movement detail (matched
                        ' by branch, table name and detail id), keeping its quantity and status in
                        ' step; a detail with no movement row is still updated.
                        cnx.manipuladorDatos("update ventainternadetalle v left join inventariomovimientodetalle i on (i.id_sucursal=v.id_sucursal and i.tabla='ventainternadetalle' and i.id_tabla=v.id_ventainternadetalle) set v.cantidad=" & ValorSql(DatosVentaInterna.CANTIDADART) & ",v.cantidadtotal='" & DatosVentaInterna.CANTIDADTOTAL & "', v.preciototal='" & DatosVentaInterna.IMPORTE & "', i.cantidad='" & DatosVentaInterna.CANTIDADTOTAL & "',v.status=" & Status & ",i.status=" & Status & ", v.actualizacion=now(),i.actualizacion=now(), v.id_sucursalactualiza='" & IDSucursal & "' where v.id_ventainternadetalle='" & DatosVentaInterna.ID_VENTADETALLE & "' and v.id_sucursal='" & Trim(DatosVentaInterna.ID_SUCURSAL) & "';", False)
                    Else
                        ' The inserted detail is written with the status taken from ELIMINADO.
                        ' id_sucursal and id_ventainternasucursal both take the selected
                        ' branch.
                        query = "insert into ventainternadetalle set " _
                                                     & " id_ventainterna = " & DatosVentaInterna.IDVENTAINTERNA & ", " _
                                                     & " id_sucursal = " & DatosVentaInterna.ID_SUCURSAL & ", " _
                                                     & " id_ventainternasucursal = " & DatosVentaInterna.ID_SUCURSAL & ", " _
                                                     & " id_articulo = " & ValorSql(DatosVentaInterna.ID_ARTICULO) & ", " _
                                                     & " cantidad = " & ValorSql(DatosVentaInterna.CANTIDADART) & ", " _
                                                     & " cantidadtotal = " & DatosVentaInterna.CANTIDADTOTAL & ", " _
                                                     & " preciounitario='" & DatosVentaInterna.PRECIOUNITARIO & "', " _
                                                     & " preciototal = " & DatosVentaInterna.IMPORTE & ", " _
                                                     & " status = " & Status & ", fechaalta = now(); "

                        Dim ID_DETALLE As Integer
                        Dim ID_INVENTARIOMOVIMIENTO As Integer
                        ' The value returned for the insert is kept as the new detail id and
                        ' written below as id_tabla, which is what links the movement detail back
                        ' to this row.
                        ID_DETALLE = cnx.manipuladorDatos(query, True)
                        ' The movement header is found by the internal sale id and branch, so a
                        ' new detail line joins the movement already created for that sale.
                        ID_INVENTARIOMOVIMIENTO = cnx.DevolverCAMPO(Me.Name, "Select id_inventariomovimiento from inventariomovimiento where id_tabla = " & DatosVentaInterna.IDVENTAINTERNA & " and id_sucursal = " & DatosVentaInterna.ID_SUCURSAL)
                        cnx.manipuladorDatos(" insert into inventariomovimientodetalle set " _
                                               & " cantidad = " & DatosVentaInterna.CANTIDADTOTAL & "," _
                                               & " id_sucursal = " & DatosVentaInterna.ID_SUCURSAL & "," _
                                               & "id_inventariomovimiento = " & ID_INVENTARIOMOVIMIENTO & "," _
                                               & " fechaalta = now()," _
                                               & " status = " & Status & ", " _
                                               & " id_inventariomovimientosucursal = " & DatosVentaInterna.ID_SUCURSAL & " ," _
                                               & "id_articulo = " & ValorSql(DatosVentaInterna.ID_ARTICULO) & " ," _
                                               & "tabla = '" & "VENTAINTERNADETALLE" & "' " _
                                               & " ,id_tabla = " & ID_DETALLE & " ;", False)
                    End If

                Next
            End If
        Next
        ' Shown once after all sales are processed, listing every fulfilled sale that could not be
        ' changed.
        If ids <> "" Then
            ShowMessage.ShowMsg("LA SIGUIENTES VENTAS NO SE HAN PODIDO ACTUALIZAR DEBIDO A QUE YA SE SURTIERON" + vbCrLf + ids)
        End If
    End Sub

    ''' <summary>
    ''' Converts the value to text, escapes it with MySqlHelper.EscapeString and wraps it in single
    ''' quotes so it can be placed directly in a query string.
    ''' </summary>
    Private Function ValorSql(valor As Object) As String
        Return "'" & MySqlHelper.EscapeString(CStr(valor)) & "'"
    End Function

#End Region

    ''' <summary>
    ''' Escape and Enter only close the supplier suggestion list; F1 closes it and opens the full
    ''' supplier search.
    ''' </summary>
    Private Sub txtProveedor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtProveedor.KeyDown
        Try
            With mClassProveedor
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
    Private Sub txtID_TextChanged(sender As Object, e As System.EventArgs) Handles txtID.TextChanged
        ' The folio flag suppresses the search for one text change, letting other code set txtID
        ' without reopening the result list.
        If Not folio Then
            With mClassFolio
                If txtID.Text.Length > 0 Then
                    'Llena el grid con la consulta dada
                    .LlenarGrid(cnx.DataTable("select folio,factura, total, fechaalta  from compra where status = 1 and  folio like  '" & txtID.Text.Replace("\", "\\").Replace("'", "''") & "%' and id_sucursal=" & ComboArea.SelectedValue & ";"))
                    'Muestra la lista de resultados
                    .showList()
                Else
                    txtID.Text = ""
                    Limpiar()

                End If
            End With
        End If
        ' Reset after every change, so the flag skips only the single change that follows setting
        ' it.
        folio = False
    End Sub
    ''' <summary>
    ''' Keys typed while the result grid has focus are forwarded to txtID, which re-runs the search
    ''' through its TextChanged handler: letters, digits and hyphen are appended, backspace drops
    ''' the last character, and space adds a space.
    ''' </summary>
    Private Sub DataGridBusquedaFolio_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaFolio.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Or e.KeyChar = Convert.ToChar(45) Then
                txtID.Text = txtID.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtID.Text.Length > 0 Then
                    txtID.Text = Mid(txtID.Text, 1, Len(txtID.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtID.Text = txtID.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaFolio_KeyPress")
        End Try
    End Sub
    Private Sub ComboArea_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboArea.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub mClassProveedor_ButtonClose() Handles mClassProveedor.onButtonClose
        mClassProveedor.closeList()
    End Sub

    Private Sub btnBuscarCompra_Click(sender As Object, e As System.EventArgs) Handles btnBuscarCompra.Click
        Try
            Dim consultaFecha As String = ""
            ' User type 5 sees purchases of any date; every other type is limited to the window
            ' computed below.
            If cnx.TipoUsuario = 5 Then
                consultaFecha = ""
            Else
                ' DAYOFWEEK counts Sunday as 1, so day 5 is Thursday and the expression finds this
                ' week's Thursday; if that is today or later, the previous Thursday is used. On a
                ' Saturday the filter keeps purchases after the Thursday two days back, while on a
                ' Monday or a Thursday it keeps purchases after the Thursday of the week before.
                consultaFecha = " and date(c.fechaalta) >  if(DATE_ADD(date(now()), INTERVAL -(DAYOFWEEK(date(now()))-5) DAY) >=  date(now()) ,   DATE_ADD(date(now()), INTERVAL -(DAYOFWEEK(date(now()))-5) - 7 DAY) ,  DATE_ADD(date(now()), INTERVAL -(DAYOFWEEK(date(now()))-5) DAY) ) "
            End If

            ClassBusquedas.MuestraProveedor(cnx.DataTable("select id_compra as no,nombre, c.factura, date(c.fechaalta) as fecha,  c.total, c.folio  from compra c " _
                                       & " inner join proveedor p on p.id_proveedor = c.id_proveedor " _
                                       & " where c.status in (1,2,3)  " _
                                       & " and c.id_sucursal=" & ComboArea.SelectedValue & " " & consultaFecha & " order by id_compra desc;"),
                                       lblIDCompra, txtID, 0, 2, Me, 5)

            ' A folio written into txtID by the search dialog means a purchase was picked, so it
            ' is loaded into the form.
            If txtID.Text.Length > 0 Then
                MostrarCompra()
            End If
        Catch ms As MySqlException
            cnx.Log(ms.Message, Me.Name, "btnBuscarProveedor_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarProveedor_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Committing as soon as a cell turns dirty makes checkbox and combo edits reach the cell value
    ''' at once instead of waiting for the cell to lose focus.
    ''' </summary>
    Private Sub DataGridCompra_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridCompra.CurrentCellDirtyStateChanged
        If DataGridCompra.IsCurrentCellDirty Then
            DataGridCompra.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub btnAltaEmpresa_Click(sender As Object, e As System.EventArgs) Handles btnAltaEmpresa.Click
        FormAltaProveedores.ShowDialog()
    End Sub

    Private Sub CheckFechaAlta_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckFechaAlta.CheckedChanged
        If CheckFechaAlta.Checked Then
            DateTimeAlta.Enabled = True
        Else
            DateTimeAlta.Enabled = False
        End If
    End Sub

#Region "IMPRIMIR TICKET"
    ''' <summary>
    ''' Returns False only when a query or the report raises an exception; it still returns True
    ''' when no printer is chosen and nothing is printed.
    ''' </summary>
    Private Function ImprimirTicket(ID_COMPRA As Integer, ID_SUCURSAL As Integer) As Boolean
        Dim dataset As New DataSetCompraProveedor
        Dim sucursal As String = cmbAreaVenta.Text

        Dim impresora As String = cnx.DevolverCAMPO(Me.Name, "select NOMBRETERMICA from impresora;")
        Dim report As CrystalReportCompraProveedor = Nothing
        Try
            ' Both fills target tables named COMPRA and COMPRADETALLE in the typed dataset, which
            ' the report binds to, so the table names must match.
            cnx.DataAdapter(" select c.id_compra as ID_COMPRA,c.id_sucursal as ID_SUCURSAL,p.nombre AS PROVEEDOR,c.FACTURA as FACTURA, " _
                                       & " c.fechaalta as FECHAALTA,truncate(c.subtotal,2) as SUBTOTAL,truncate(c.iva,2) as IVA,truncate(c.DESCUENTO,2) AS DESCUENTO, " _
                                       & "truncate(c.total,2) as TOTAL, s.NOMBRE AS SUCURSAL " _
                                       & " from compra c inner join proveedor p on (p.id_proveedor = c.id_proveedor) " _
                                       & " inner join sucursal s on (s.id_sucursal = c.id_sucursal) " _
                                       & " and c.id_sucursal=" & ID_SUCURSAL & " and c.id_compra=" & ID_COMPRA & " and (c.status=1 or c.status=3 or c.status=2); ").Fill(dataset, "COMPRA")
            cnx.DataAdapter(" select a.nombre as ARTICULO,cd.id_compra as ID_COMPRA,cd.id_Sucursal as ID_SUCURSAL,CD.CANTIDADTOTAL as CANTIDADTOTAL, " _
                                      & " CD.PRECIOUNITARIO as PRECIOUNITARIO,CD.IMPORTE as IMPORTE,CD.IVA as IVA,CD.DESCUENTO as DESCUENTO " _
                                      & " from compradetalle CD " _
                                      & "INNER JOIN ARTICULO a on (a.ID_ARTICULO = cd.id_articulo)  " _
                                      & " where cd.id_compra=" & ID_COMPRA & " and cd.id_sucursal=" & ID_SUCURSAL & " and cd.status in (1,2,3); ").Fill(dataset, "COMPRADETALLE")

            report = New CrystalReportCompraProveedor
            report.SetDataSource(dataset)
            FormReporte.CrystalReportViewer1.ReportSource = report

            impresora = funciones.selecImpresora(Nothing)
            ' The placeholder text of cmbAreaVenta is passed to the report as an empty branch
            ' name.
            If cmbAreaVenta.Text = "Seleccione sucursal" Then
                sucursal = ""
            End If
            ' A blank printer name from the selection dialog skips printing altogether.
            If Trim(impresora).Length > 0 Then
                report.SetParameterValue("Suc_compra", sucursal)
                report.SetParameterValue("ID_VENTA", folioDeVentaInterna)
                report.PrintOptions.PrinterName = impresora
                ' Two separate calls print two single copies of the ticket.
                report.PrintToPrinter(1, False, 0, 0)
                report.PrintToPrinter(1, False, 0, 0)
            End If
            Return True

        Catch ms As MySqlException
            cnx.Log(ms.Message, Me.Name, "ImprimirTicket")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ImprimirTicket")
            Return False
        Finally
            ' Runs on success and on failure, so the report document is closed and released
            ' whatever the outcome.
            If report IsNot Nothing Then
                report.Close()
                report.Dispose()
            End If
        End Try
    End Function

#End Region
    Private Sub TSReImpresion_Click(sender As Object, e As System.EventArgs) Handles TSReImpresion.Click
        ' Only a Yes answer reprints; lblIDCompra.Text is converted to an integer for the purchase
        ' id.
        If ShowMessage.ShowMsg("¿Desea re-imprimir la factura?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            If Not ImprimirTicket(lblIDCompra.Text, ComboArea.SelectedValue) Then
                ShowMessage.ShowMsg("Hubo un problema al imprimir, lo sentimos.", ShowMsgImage.Critical)
            End If
        End If
    End Sub
    Private Sub txtCancelacion_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        funciones.nom_KeyPress(sender, e)
    End Sub

    Private Sub TSContrarecibos_Click(sender As Object, e As System.EventArgs) Handles TSContrarecibos.Click
        FormContraRecibos.ShowDialog()
    End Sub
    Private Sub CheckAreaVenta_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAreaVenta.CheckedChanged
        resetearComboVenta()
    End Sub
    Private Sub resetearComboVenta()
        If CheckAreaVenta.Checked Then
            cmbAreaVenta.Enabled = True
        Else
            cmbAreaVenta.Enabled = False
            ' Unchecking the option also clears the chosen sale branch by setting its value to 0.
            cmbAreaVenta.SelectedValue = 0
        End If
    End Sub
    Private Sub TSModificar_Click(sender As Object, e As System.EventArgs) Handles TSModificar.Click

        ' Editing is allowed only when this check returns True; otherwise the handler ends without
        ' showing the reason form.
        If Not inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then
            Exit Sub
        End If

        MostrarMotivo(False)
    End Sub
End Class
