' Saves an internal sale of the grid's articles to another branch and keeps the sale total and the
' article lookup current. GuardarVentaInterna validates the form, asks for confirmation and saves
' a header through the shared venta object. It then saves one detail per row marked VENDER2, and
' finally lowers or zeroes each sold row's temporalventa quantity inside the cnx transaction. The
' grid events keep VENDER2 and MANDAR exclusive on a row and rebuild txtTotal from the checked
' rows. The search button lists articles stocked in both comboArea and ComboSucursal, then fills
' unit, range and latest price for the pick.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Imports BarcodeLib
Imports System.Net.Mail
Imports DevComponents.DotNetBar


Partial Public Class frmVentasInternasV2
    Inherits System.Windows.Forms.Form

#Region "-FUNCIONES-"
    Private Sub GuardarVentaInterna()
        ' Mover defaults to 1 and becomes 2 only when the surtir checkbox is both checked and
        ' enabled; it is passed as the third argument of InsertarVentaInterna.
        Dim Mover As Integer = 1
        Try
            ' Index 0 is treated as "no branch chosen", so the sale cannot start without a
            ' destination branch.
            If ComboSucursal.SelectedIndex = 0 Then
                ShowMessage.ShowMsg("Favor de seleccionar la sucursal a la que vendera ", ShowMsgImage.Alert)
                ComboSucursal.Focus()
                Exit Sub
            End If
            If DataGridVentas.Rows.Count = 0 Then
                ShowMessage.ShowMsg("No hay nada que vender. Genere producciones y conversiones primero o agregue un articulo por separado.")
                Exit Sub
            End If
            ' The text is converted implicitly for the comparison, so "0.00" counts as zero and
            ' stops the sale.
            If txtTotal.Text = 0 Then
                ShowMessage.ShowMsg("Verifique su venta, debe seleccionar al menos un articulo para vender", ShowMsgImage.Alert)
                Exit Sub
            End If
            ' Every grid row is checked, not only those marked VENDER2. For example, CANTIDAD 5
            ' with VENDER 7, or any VENDER of 0, rejects the whole sale before anything is
            ' written.
            For Each row As DataGridViewRow In DataGridVentas.Rows
                If row.Cells("CANTIDAD").Value < row.Cells("VENDER").Value Or row.Cells("VENDER").Value = 0.0 Then
                    ShowMessage.ShowMsg("Favor de verificar sus cantidades en el articulo: " & row.Cells("Nombre").Value & "", ShowMsgImage.Alert)
                    Exit Sub
                End If
            Next

            If ShowMessage.ShowMsg("Verifique que los datos sean correctos. " & vbCrLf & "¿Desea continuar con la venta?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                ' The pending-stock updates below are written in one transaction, so a failing one
                ' leaves none of them saved. The header and details are saved by ClassVenta on its
                ' own connection, outside this transaction.
                cnx.ConectarTransaccion()
                ' The transaction is opened only after the user answers Yes, so declining leaves
                ' no open connection.
                cnx.iniciarTransaccion()
                With venta
                    ' venta is reused between sales, so every header and detail field is reset
                    ' before this sale's values are assigned.
                    .iID_SUCURSALVENTA = 0
                    .dPAGOTOTAL = Nothing
                    .sDETALLE = Nothing

                    .iID_SUCURSAL = 0
                    .iID_VENTAINTERNA = 0
                    .iID_ARTICULO = 0
                    .dCANTIDAD = Nothing
                    .dCANTIDADTOTAL = Nothing
                    .dPRECIOTOTAL = Nothing
                    .sUnidad = Nothing

                    .iID_SUCURSALVENTA = Me.ComboSucursal.SelectedValue
                    .dPAGOTOTAL = Me.txtTotal.Text
                    .sDETALLE = Me.txtDetalles.Text

                    .iID_SUCURSAL = Me.comboArea.SelectedValue
                    ' iSurtido is 1 when the destination branch equals the selling area, and 0
                    ' otherwise.
                    If .iID_SUCURSALVENTA = .iID_SUCURSAL Then
                        .iSurtido = 1
                    Else
                        .iSurtido = 0
                    End If
                    If CheckSurtir.Checked And CheckSurtir.Enabled = True Then
                        Mover = 2
                    Else
                        Mover = 1
                    End If

                    Dim IDVentaInterna As Integer = .InsertarVentaInterna("", False, Mover)
                    ' A header ID of 0 or less skips the details and stock updates, but the code
                    ' still reaches the commit, the combo reload and the form clear below.
                    If IDVentaInterna > 0 Then
                        ' The header is read back by area and ID before details are written. If it
                        ' is not found, only the error message is shown and no details are saved.
                        If cnx.devolverRegistro(Me.Name, "select * from VENTAINTERNA where id_sucursal  =" & comboArea.SelectedValue & " and ID_VENTAINTERNA = " & (IDVentaInterna) & "  ") Then
                            For Each row As DataGridViewRow In DataGridVentas.Rows
                                ' Only rows marked VENDER2 produce a detail. The header ID is set
                                ' again on each pass because the same venta fields carry each row.
                                If row.Cells("VENDER2").Value = 1 Then
                                    .iID_VENTAINTERNA = IDVentaInterna
                                    .iID_ARTICULO = row.Cells("ID_ARTICULO").Value

                                    .dCANTIDAD = row.Cells("VENDER").Value
                                    .dCANTIDADTOTAL = row.Cells("TOTAL").Value
                                    .dPRECIOTOTAL = row.Cells("PRECIOTOTAL").Value
                                    .sUnidad = row.Cells("UNIDAD").Value
                                    Dim IDVentaInternaDetalle As Integer = .InsertarVentaInternaDetalle(False, Nothing, Nothing, 1, "", "")
                                    ' The new detail ID is written back into the grid row, so the
                                    ' row stays linked to its saved detail.
                                    row.Cells("ID_VENTAINTERNADETALLE").Value = IDVentaInternaDetalle
                                End If
                            Next


                            For Each row As DataGridViewRow In DataGridVentas.Rows
                                ' Two cases per sold row. If the whole pending quantity is sold,
                                ' the temporalventa row is set to 0 with STATUS 0. If only part is
                                ' sold, the remainder is stored, for example CANTIDAD 10, VENDER 4
                                ' leaves 6. Both cases append the previous quantity to
                                ' justificacion. Unmarked rows are not touched.
                                If row.Cells("CANTIDAD").Value = row.Cells("VENDER").Value And Convert.ToInt32(row.Cells("VENDER2").Value) = 1 Then
                                    cnx.manipuladorDatosConTransaccion("UPDATE temporalventa SET CANTIDAD = 0.00, STATUS = 0, " & _
                                                         "ID_USUARIOACTUALIZA = " & IDUsuario & ",  " & _
                                                         " ID_USUARIOACTUALIZASUCURSAL = " & IDUsuarioSucursal & ", " & _
                                                         " fechaactualiza = now(), " & _
                                                         " ID_SUCURSALACTUALIZA = " & ModuloVariablesGlobales.IDSucursal & ", " & _
                                                         " justificacion = concat(ifnull(justificacion,''), ', Cantidad anterior: " & row.Cells("CANTIDAD").Value.ToString & "') " & _
                                                         " WHERE ID_TEMPORALVENTA = " & row.Cells("ID_TEMPORALVENTA").Value & "; ", False)
                                ElseIf row.Cells("CANTIDAD").Value > row.Cells("VENDER").Value And Convert.ToInt32(row.Cells("VENDER2").Value) = 1 Then
                                    Dim total As Decimal = 0.0
                                    Dim resta As Decimal = 0.0

                                    resta = row.Cells("CANTIDAD").Value - row.Cells("VENDER").Value
                                    cnx.manipuladorDatosConTransaccion("UPDATE temporalventa SET CANTIDAD = " & resta & " , ID_USUARIOACTUALIZA = " & ModuloVariablesGlobales.IDUsuario & ",  " & _
                                                         " ID_USUARIOACTUALIZASUCURSAL = " & IDUsuarioSucursal & ", " & _
                                                         " ID_SUCURSALACTUALIZA = " & ModuloVariablesGlobales.IDSucursal & ", " & _
                                                         " fechaactualiza = now(),  " & _
                                                         " justificacion = concat(ifnull(justificacion,''), ', Cantidad anterior: " & row.Cells("CANTIDAD").Value.ToString & "') " & _
                                                         " WHERE ID_TEMPORALVENTA = " & row.Cells("ID_TEMPORALVENTA").Value & "; ", False)
                                End If
                            Next
                        Else
                            ShowMessage.ShowMsg("Hubo un error al guardar la venta, " & vbCrLf & "favor de re-iniciar nuevamente el sistema SIA, " & vbCrLf & "y contactar al departamento de sistemas.", ShowMsgImage.Critical)
                        End If
                    End If
                    ' Commit and close run after both the success and the not-found paths; the
                    ' combo reload and Limpiar then reset the form for the next sale.
                    cnx.finalizarTransaccion()
                    cnx.DesconectarTransaccion()
                    LlenaComboSucursal()
                    Limpiar()
                End With
            Else
                Exit Sub
            End If
        Catch ex As MySqlException
            ' The rollback covers only the statements sent through the cnx transaction, which is
            ' why the message warns that the sale may be partly saved.
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "GuardarVentaInterna")
            ShowMessage.ShowMsg("Hubo un error al guardar la venta, pudo quedar guardada en parte: " & ex.Message, ShowMsgImage.Critical)
        Catch ex As Exception
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "GuardarVentaInterna")
            ShowMessage.ShowMsg("Hubo un error al guardar la venta, pudo quedar guardada en parte: " & ex.Message, ShowMsgImage.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Adds PRECIOTOTAL over the rows marked VENDER2. With no marked rows, both boxes show 0.00.
    ''' </summary>
    Private Sub CalculaSubTotal()    ' SUMA DE LA COLUMNA PRECIO DEL DATAGRIDVIEW
        Try
            Dim suma As Decimal = 0
            For Each row In DataGridVentas.Rows
                If row.Cells("VENDER2").Value = 1 Then
                    suma += row.Cells("PRECIOTOTAL").Value
                    ' This intermediate write is overwritten by the final formatting after the
                    ' loop.
                    txtTotal.Text = Format(suma, "######.00")
                End If
            Next

            ' The comma in the pattern turns on the current culture's group separator. For
            ' example, 1200.50 plus 300 becomes "1,500.50" in a culture using commas, while the
            ' grid click handler writes txtTotal without separators.
            txtSubtotal.Text = Format(suma, "##,####0.00")
            txtTotal.Text = Format(suma, "##,####0.00")

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "CalculaSubTotal")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalculaSubTotal")
        End Try
    End Sub

    ''' <summary>
    ''' Defines the price table's columns once. The check on ID_COMPRAPRECIOARTICULO makes repeat
    ''' calls do nothing instead of adding duplicate columns. Quantities and prices are stored as
    ''' text columns, IDs as Int32.
    ''' </summary>
    Public Sub CrearArticuloVentaPrecioTable()
        Try
            If Not ArticuloVentaPrecioTable.Columns.Contains("ID_COMPRAPRECIOARTICULO") Then
                With ArticuloVentaPrecioTable
                    .Columns.Add("ID_VENTAINTERNADETALLE", System.Type.GetType("System.Int32"))
                    .Columns.Add("ID_COMPRAPRECIOARTICULO", System.Type.GetType("System.Int32"))
                    .Columns.Add("CANTIDAD", System.Type.GetType("System.String"))
                    .Columns.Add("PRECIOUNITARIO", System.Type.GetType("System.String"))
                    .Columns.Add("PRECIOTOTAL", System.Type.GetType("System.String"))
                    .Columns.Add("ID_SUCURSAL", System.Type.GetType("System.Int32"))
                End With
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "CrearArticuloVentaPrecioTable")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearArticuloVentaPrecioTable")
        End Try
    End Sub

#End Region

#Region "EVENTOS"

    ''' <summary>
    ''' Keeps VENDER2 and MANDAR exclusive on a row, then rebuilds the sale total. It reads the new
    ''' checkbox state because CurrentCellDirtyStateChanged commits the edit first.
    ''' </summary>
    Private Sub DataGridVentas_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridVentas.CellContentClick
        Dim TOTAL As Decimal = 0
        Dim CheckBox As DataGridViewCheckBoxCell
        Dim CheckBox2 As DataGridViewCheckBoxCell
        Dim row As DataGridViewRow = DataGridVentas.CurrentRow
        CheckBox = TryCast(row.Cells("VENDER2"), DataGridViewCheckBoxCell)
        CheckBox2 = TryCast(row.Cells("MANDAR"), DataGridViewCheckBoxCell)
        Try
            ' Clicks on the row header report column -1 and change nothing.
            If e.ColumnIndex = -1 Then Exit Sub
            ' A click in column 10 that leaves VENDER2 checked clears MANDAR. A click in column 11
            ' that leaves MANDAR checked clears VENDER2.
            If e.ColumnIndex = 10 Then
                If Convert.ToInt32(row.Cells("VENDER2").Value) = 1 Then
                    row.Cells("MANDAR").Value = 0
                End If
            End If
            If e.ColumnIndex = 11 Then
                If Convert.ToBoolean(CheckBox2.Value) = True Then
                    row.Cells("VENDER2").Value = 0
                End If

            End If
            ' The total is recomputed from scratch over all rows, so it stays correct whichever
            ' checkbox changed.
            TOTAL = 0
            txtTotal.Text = "0.00"
            For Each fila In DataGridVentas.Rows
                If Convert.ToInt32(fila.Cells("VENDER2").Value) = 1 Then
                    TOTAL += fila.Cells("PRECIOTOTAL").Value
                    txtTotal.Text = Format(TOTAL, "#####0.00")
                End If
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridVentas_CellContentClick")
        End Try
    End Sub
    ''' <summary>
    ''' Checkbox cells stay in edit mode after a click until committed. Committing at once lets the
    ''' click handler read the new value instead of the old one.
    ''' </summary>
    Private Sub DataGridVentas_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridVentas.CurrentCellDirtyStateChanged
        Try
            If DataGridVentas.IsCurrentCellDirty Then
                DataGridVentas.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridVentas_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridVentas_CurrentCellDirtyStateChanged")
        End Try
    End Sub


    ''' <summary>
    ''' Changing the destination branch empties the grid and reloads it through mostrarArticulos,
    ''' but only once an area is selected; otherwise the grid is left as is.
    ''' </summary>
    Private Sub ComboSucursal_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        If comboArea.SelectedValue <> 0 Then
            DataGridVentas.Rows.Clear()
            mostrarArticulos()
            txtNombreArticulo.Focus()
        Else
            ShowMessage.ShowMsg("Por favor, seleccione una area", ShowMsgImage.Critical)
        End If
    End Sub


    ''' <summary>
    ''' Clears the article and inventory tables, then opens the search over the unfiltered list of
    ''' articles shared by both branches.
    ''' </summary>
    Private Sub btnBusquedaArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaArticulo.Click
        Try
            ArticuloTable.Rows.Clear()
            InventarioTable.Rows.Clear()
            ClassBusquedas.MuestraArticulo(Me.DataTableArticulos(False), lblIDArticulo, txtNombreArticulo, 0, 1, Me, 5, Nothing, 0)
            ' Unit, range and price are loaded only when the search left an article ID in
            ' lblIDArticulo.
            If lblIDArticulo.Text.Length > 0 Then
                MostrarUnidad(lblIDArticulo.Text, True)
                txtPrecioVenta.Text = ObtenerPrecio(lblIDArticulo.Text)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        End Try
    End Sub


    ''' <summary>
    ''' Returns the unit price of the newest active purchase price row, ordered by fechaalta. A
    ''' MySqlException is logged and returns 0, which reaches the caller as "0"; other exceptions go
    ''' to the caller.
    ''' </summary>
    Public Function ObtenerPrecio(ByVal IDArticulo As Integer) As String
        Try
            Dim precio As String = cnx.DevolverCAMPO(Me.Name, " select preciounitario from  compraprecioarticulo where id_articulo = " & IDArticulo & "  and status=1 order by fechaalta desc limit 1; ")
            Return precio
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ObtenerPrecio()")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Looks up the article's unit, and when Text is True also fills txtRango and txtUnidad. When
    ''' Text is False, the unit query still runs but nothing on the form changes.
    ''' </summary>
    Public Sub MostrarUnidad(ByVal ID_Articulo As Integer, Optional ByVal Text As Boolean = True)

        Dim Rangotxt As String
        Dim Unidad As String
        Try
            Unidad = cnx.DevolverCAMPO(Me.Name, " select unidad from articulo a inner join unidad u on  " & _
                                   " (a.id_unidad = u.id_unidad) where id_articulo = " & ID_Articulo & ";")

            If Text Then

                ' When bSucursal is set, the branch-specific range for ComboSucursal is used
                ' first, then the general articulorango range, then 1.
                If bSucursal = True Then

                    Rangotxt = cnx.DevolverCAMPO(Me.Name, "" & _
                            " select rango from articulorangosucursal " & _
                            " where id_articulo=" & ID_Articulo & " " & _
                            " and id_sucursal=" & ComboSucursal.SelectedValue & " and status=1;")

                    ' An empty result means there is no active branch-specific range, which
                    ' triggers the fallback to the general range.
                    If Rangotxt.Length = 0 Then
                        Rangotxt = cnx.DevolverCAMPO(Me.Name, "select ifnull(rango,1) from articulorango where id_articulo=" & ID_Articulo & " and status=1;")
                        If Rangotxt.Length > 0 Then
                            txtRango.Text = Rangotxt
                        Else
                            txtRango.Text = 1
                        End If

                    Else
                        txtRango.Text = Rangotxt
                    End If

                Else

                    ' Without bSucursal, the production range is used only when a row exists, its
                    ' status is not 0 and ventaalmacen is 1; every other case yields 1.
                    Rangotxt = cnx.DevolverCAMPO(Me.Name, "" & _
                            " select if(ar.rango is null, 1 ,  if(ar.status=0,1,if(ar.ventaalmacen=1,ar.rango,1))) from articulo a " & _
                            " left join articulorangoproduccion ar on (ar.id_articulo = a.id_articulo) " & _
                            " where a.id_articulo=" & ID_Articulo & " ")

                    txtRango.Text = Rangotxt

                End If

                txtUnidad.Text = Unidad
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarUnidad")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarUnidad")
        End Try

    End Sub

    ''' <summary>
    ''' Lists articles with active inventory in both comboArea and ComboSucursal. The IF keeps a row
    ''' only when the destination's compra = 1 subquery equals the area's venta = 1 subquery, so
    ''' both must return 1. A missing row gives NULL and excludes the article.
    ''' </summary>
    Private Function DataTableArticulos(Optional Filtrar As Boolean = False) As DataTable
        Dim filtxt As String
        Dim myDT As New DataTable

        Try
            If Filtrar Then
                ' The search text is escaped with MySqlHelper before being placed inside the LIKE
                ' pattern.
                filtxt = " and a.nombre like '%" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "%'"
            Else
                filtxt = ""
            End If

            Return cnx.DataTable("select a.id_articulo,a.nombre,a.clave from inventario i1 " & _
                                 "  inner join inventario i2 on ( i1.id_articulo = i2.id_articulo ) " & _
                                 " inner join articulo a on ( a.id_articulo = i1.id_articulo) " & _
                                 " where i1.id_sucursal=" & comboArea.SelectedValue & _
                                 " and i2.id_sucursal=" & ComboSucursal.SelectedValue & " and i1.status=1 and i2.status=1 " & filtxt & " AND (IF((SELECT compra FROM inventario WHERE compra = 1 AND id_articulo = I1.ID_ARTICULO AND status = 1 AND id_sucursal = " & ComboSucursal.SelectedValue & ") = " & _
                                 " (SELECT venta FROM inventario WHERE venta = 1 AND id_articulo = I1.ID_ARTICULO AND status = 1 AND id_sucursal = " & comboArea.SelectedValue & "),1,0)) order by a.id_articulo desc;")

        Catch ex As MySqlException
            ' On a MySqlException, the empty table created above is returned, so the search opens
            ' with no rows.
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos")
            Return myDT
        End Try

    End Function


#End Region


End Class
