' Handles the article-entry part of a supplier purchase on this form: picking a supplier, then one
' of that supplier's articles stocked in the selected area, loading its main unit, unit and piece
' combos, ranges and supplier price, checking that the origin area may sell it and the destination
' area may buy it, and then adding it to the purchase grid and recomputing the totals. The shared
' Compra object gets article, area and supplier ids just before each of its lookups, and the
' labels lblIDArticulo and lblIDProveedor hold those ids as text for every query. UnidadTable and
' UnidadPiezasTable back the two unit combos and are emptied together with them when the entry is
' cleared. The usual order is supplier search, article search, MostrarArticulo, btnAgregar,
' limpiarArticulo. Errors inside Try blocks are logged through cnx.Log with the method name and
' are not rethrown.
Imports MySql.Data.MySqlClient
Partial Public Class FormCompraProveedores
    Inherits System.Windows.Forms.Form

    Private Sub btnBuscarUnidad_Click(sender As Object, e As EventArgs) Handles btnBuscarUnidad.Click
        Try
            ' Lists only active container units, so the computed status text is always 'activo'
            ' here; the chosen unit lands in comboUnidad, and ModificarTitulos runs afterwards so
            ' the captions follow the new unit.
            ClassBusquedas.MuestraUnidad(cnx.DataTable("select id_unidad as num, unidad, if(status=0,'inactivo','activo')  as status from unidad where status = 1 and contenedor = 1;"), txtUnidadCantidadUnitaria, comboUnidad, 0, 1, Me, 5, True, False, False)
            ModificarTitulos()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBuscarUnidad_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarUnidad_Click")
        End Try
    End Sub
    Private Sub btnBuscarUnidadPiezas_Click(sender As Object, e As EventArgs) Handles btnBuscarUnidadPiezas.Click
        Try
            ' Same unit filter as the main-unit search, but returns all columns and targets the
            ' piece combo, with the eighth flag False instead of True.
            ClassBusquedas.MuestraUnidad(cnx.DataTable("select * from unidad where status = 1 and contenedor = 1;"), txtUnidadCantidadUnitaria, ComboUnidadPieza, 0, 1, Me, 5, False, False, False)
            ModificarTitulos()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBuscarUnidadPiezas_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarUnidadPiezas_Click")
        End Try
    End Sub
    ''' <summary>
    ''' The label set here is the article id that every later lookup reads. Desbloquear(True) runs
    ''' only if the unit and price lookups return without an exception, so a failed load leaves the
    ''' entry controls locked.
    ''' </summary>
    Public Sub MostrarArticulo(ByVal IDArticulo As Integer)
        Try
            lblIDArticulo.Text = IDArticulo
            BuscarUnidadPrincipal()
            Desbloquear(True)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarArticulo()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarArticulo()")
        End Try
    End Sub
    ''' <summary>
    ''' Has no Try block, so an exception from the validation queries or from AgregarArticulo is not
    ''' caught in this method.
    ''' </summary>
    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        '==================== VALIDACION DE AREA DE PEDIDO =================
        If CheckAreaVenta.Checked And cmbAreaVenta.SelectedValue > 0 Then
            Dim sErrores As String = ""
            Dim sql As String = ""
            ' A single join that returns a row only when the origin area sells the article and the
            ' destination area buys it, with both inventory rows active.
            sql = " SELECT i.id_articulo" & _
" FROM inventario i" & _
" INNER JOIN inventario i2 on (i2.id_articulo = i.id_articulo)" & _
" WHERE i.id_sucursal = '" & ComboArea.SelectedValue & "' " & _
" AND i.id_articulo = '" & lblIDArticulo.Text & "'" & _
" AND i2.id_articulo = '" & lblIDArticulo.Text & "'" & _
" AND i.status = 1" & _
" AND i2.id_sucursal = '" & cmbAreaVenta.SelectedValue & "'" & _
" AND i2.status = 1" & _
" AND i.venta = 1" & _
" AND i2.compra = 1"

            ' An empty result means the pair failed; the two follow-up queries only decide which
            ' message to show, and the add is blocked whatever they find.
            If (cnx.DevolverCAMPO(Me.Name, sql) = "") Then
                sql = "SELECT id_articulo FROM inventario WHERE id_sucursal = '" & ComboArea.SelectedValue & "' AND id_articulo = '" & lblIDArticulo.Text & "' AND venta = 1" ' Se verifica la venta del area origen
                If (cnx.DevolverCAMPO(Me.Name, sql) = "") Then
                    ' Origin cannot sell: the destination is still checked, so both reasons can
                    ' appear, joined by a line break.
                    sErrores = "EL AREA DE " & ComboArea.Text & " NO PUEDE VENDER  EL ARTICULO : " & txtCodigo.Text

                    '============= VERIFICAR LA COMPRA  DEL AREA DESTINO =================
                    sql = "SELECT id_articulo FROM inventario WHERE id_sucursal = '" & cmbAreaVenta.SelectedValue & "' AND id_articulo = '" & lblIDArticulo.Text & "' AND compra = 1"
                    If (cnx.DevolverCAMPO(Me.Name, sql) = "") Then
                        sErrores = sErrores & vbNewLine & "EL AREA DE " & cmbAreaVenta.Text & " NO PUEDE COMPRAR  EL ARTICULO : " & txtCodigo.Text
                    End If
                    '============= VERIFICAR LA COMPRA  DEL AREA DESTINO =================
                Else
                    ' Origin can sell, so sErrores is still empty here and the destination message
                    ' starts with a line break.
                    sql = "SELECT id_articulo FROM inventario WHERE id_sucursal = '" & cmbAreaVenta.SelectedValue & "' AND id_articulo = '" & lblIDArticulo.Text & "' AND compra = 1" ' Se verifica la COMPRA del area destino
                    If (cnx.DevolverCAMPO(Me.Name, sql) = "") Then
                        sErrores = sErrores & vbNewLine & "EL AREA " & cmbAreaVenta.Text & " NO PUEDE COMPRAR  EL ARTICULO : " & txtCodigo.Text
                    End If
                End If

                ' Exit Sub keeps AgregarArticulo from running after any failed area check.
                ShowMessage.ShowMsg(sErrores, ShowMsgImage.Alert)
                Exit Sub
            End If
        End If
        '==================== VALIDACION DE AREA DE PEDIDO =================
        If AgregarArticulo() Then
            CalcularTotales()
            limpiarArticulo()
            txtCodigo.Focus()
            ComboArea.Enabled = False
        Else
            txtCodigo.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Resets the article and totals groups, unbinds both unit combos before emptying their backing
    ''' tables, and locks the entry until the next MostrarArticulo.
    ''' </summary>
    Public Sub limpiarArticulo()
        Try
            funciones.RecorrerControles(GroupArticulo, False)
            funciones.RecorrerControles(GroupTotales, False)
            comboUnidad.DataSource = Nothing
            ComboUnidadPieza.DataSource = Nothing
            UnidadPiezasTable.Rows.Clear()
            UnidadTable.Rows.Clear()
            Desbloquear(False)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiar()")
        End Try
    End Sub
    Private Sub btnBuscarProveedor_Click(sender As Object, e As EventArgs) Handles btnBuscarProveedor.Click
        Try
            ' Column 0 (the supplier id) goes to lblIDProveedor and column 1 (the name) to
            ' txtProveedor; a homoclave is then generated and the cursor moves to the invoice
            ' folio.
            ClassBusquedas.MuestraProveedor(cnx.DataTable("select id_proveedor as num,  nombre, homoclave, rfc, email from proveedor where status=1 ;"), lblIDProveedor, txtProveedor, 0, 1, Me, 5)
            GenerarHomoclave()
            txtFolioFacturaProveedor.Focus()
        Catch em As MySql.Data.MySqlClient.MySqlException
            cnx.Log(em.Message, Me.Name, "btnBuscarProveedor_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarProveedor_Click")
        End Try
    End Sub
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Try
            ' An article search needs a chosen supplier. It lists only articles linked to that
            ' supplier with active inventory in the selected area.
            If lblIDProveedor.Text <> "" Then
                ClassBusquedas.MuestraInventario(cnx.DataTable("SELECT ap.id_articulo, a.nombre AS nombre, a.clave AS clave from articuloproveedor ap INNER JOIN articulo a ON a.id_articulo = ap.id_articulo INNER JOIN proveedor p on p.id_proveedor=ap.id_proveedor  INNER JOIN inventario i on i.id_articulo=a.id_articulo WHERE ap.id_proveedor = " & lblIDProveedor.Text & " AND ap.status = 1  and i.id_sucursal=" & ComboArea.SelectedValue & " and i.status=1 ORDER BY id_articulo ASC" & ";"), txtNombreArticulo, txtCodigo, 0, 1, Me, 5)
                ' The search leaves the article id in txtNombreArticulo; it is copied to the label
                ' and passed on. Text that is not numeric fails the Integer conversion, and the
                ' handler logs it.
                lblIDArticulo.Text = txtNombreArticulo.Text
                MostrarArticulo(lblIDArticulo.Text)
            End If
        Catch em As MySql.Data.MySqlClient.MySqlException
            cnx.Log(em.Message, Me.Name, "btnBuscar_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Compra gets the article and area ids before its lookups. The main unit's name is shown on
    ''' the three unit boxes and the range label, then units and ranges load, then the price.
    ''' </summary>
    Private Sub BuscarUnidadPrincipal()
        Try
            With Compra
                .iID_ARTICULO = lblIDArticulo.Text
                .iID_SUCURSAL = ComboArea.SelectedValue
                Dim Unidad As String = .DevolverUnidadPrincipal
                ' The merma column of the article becomes the selected value of ComboIVA at the
                ' end. If it is empty, CInt throws after the unit and price fields are already
                ' filled.
                Dim sIVA As String = cnx.DevolverCAMPO(Me.Name, "select merma from articulo where id_articulo=" & lblIDArticulo.Text & ";")
                txtUnidadRango.Text = Unidad
                txtUnidadCantidadUnitaria.Text = Unidad
                txtUnidadPrecioUnitario.Text = Unidad

                lblRango.Text = Unidad
                BuscarUnidadesRangos()
                BuscarPrecioUnitarioBD()
                ComboIVA.SelectedValue = CInt(sIVA)
            End With
        Catch em As MySql.Data.MySqlClient.MySqlException
            cnx.Log(em.Message, Me.Name, "BuscarUnidadPrincipal")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "BuscarUnidadPrincipal")
        End Try
    End Sub
    Public Sub BuscarPrecioUnitarioBD()
        Try
            With Compra
                ' Runs only when both an article and a supplier are set; otherwise the price box
                ' keeps its current value.
                If lblIDArticulo.Text.Length > 0 And lblIDProveedor.Text.Length > 0 Then
                    .iID_ARTICULO = lblIDArticulo.Text
                    .iID_PROVEEDOR = lblIDProveedor.Text
                    txtPrecioUnitario.Text = .BuscarPrecioUnitario
                End If
            End With
        Catch em As MySql.Data.MySqlClient.MySqlException
            cnx.Log(em.Message, Me.Name, "BuscarPrecioUnitarioBD")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "BuscarPrecioUnitarioBD")
        End Try
    End Sub
    Private Sub BuscarUnidadesRangos()
        Try
            With Compra
                .iID_ARTICULO = lblIDArticulo.Text
                .iID_SUCURSAL = ComboArea.SelectedValue
                ' Fills both unit combos and their tables. COMPRAUNIDAD then loads the stored unit
                ' ids, pieces and range that select the combo items below.
                .LlenarCombosUnidades(comboUnidad, UnidadTable, ComboUnidadPieza, UnidadPiezasTable, "")
                .COMPRAUNIDAD("")
                comboUnidad.SelectedValue = .iID_UNIDAD
                ComboUnidadPieza.SelectedValue = .iID_UNIDADPIEZAS
                ' A zero is shown as an empty box rather than "0", for both pieces and range.
                If .dPIEZAS = 0 Then
                    txtPiezas.Text = ""
                Else
                    txtPiezas.Text = .dPIEZAS
                End If
                If .dRANGO = 0 Then
                    txtRango.Text = ""
                Else
                    txtRango.Text = .dRANGO
                End If
            End With
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "BuscarUnidadesRangos")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "BuscarUnidadesRangos")
        End Try

    End Sub
    ''' <summary>
    ''' The three Compra accumulators are zeroed first because Compra.CalcularTotales adds each row
    ''' to them; without the reset, totals would pile up across calls.
    ''' </summary>
    Private Sub CalcularTotales()
        Try
            Compra.dSUBTOTAL = 0
            Compra.dDESCUENTO = 0
            Compra.dIVA = 0
            For Each elemento In DataGridCompra.Rows
                ' Rows marked as deleted (ELIMINADO not 0) stay in the grid but are left out of
                ' every total.
                If elemento.cells("ELIMINADO").value = 0 Then
                    ' An empty IVA cell is written back as 0 so the calculation always gets a
                    ' number.
                    If elemento.Cells("IVA").Value = Nothing Then
                        elemento.Cells("IVA").Value = 0
                    End If
                    Compra.CalcularTotales(elemento.Cells("IMPORTE").Value, elemento.Cells("IVA").Value, elemento.Cells("TIPODESCUENTO").Value, elemento.cells("DESCUENTO").value)
                End If
            Next
            txtSubtotalCompra.Text = Format(Compra.dSUBTOTAL, "##,##0.00")
            txtDescuentoCompra.Text = Format(Compra.dDESCUENTO, "##,##0.00")
            txtIVACompra.Text = Format(Compra.dIVA, "##,##0.00")
            ' Total is subtotal plus IVA minus discount; for example 100 + 16 − 10 gives "106.00",
            ' and 1234.5 would show as "1,234.50".
            txtTotalCompra.Text = Format(Compra.dSUBTOTAL + Compra.dIVA - Compra.dDESCUENTO, "##,##0.00")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalcularTotales()")
        End Try
    End Sub
    Private Sub Eliminar()
        Try
            ' When column 18 holds 1, the row is only marked (column 17 set to 1, painted red) and
            ' stays in the grid; any other row is removed outright. Totals are recomputed in both
            ' cases.
            If DataGridCompra.Item(18, DataGridCompra.CurrentRow.Index).Value = 1 Then
                If ShowMessage.ShowMsg("¿Desea MARCAR este articulo para eliminar de la compra?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    DataGridCompra.Item(17, DataGridCompra.CurrentRow.Index).Value = 1
                    DataGridCompra.CurrentRow.DefaultCellStyle.BackColor = Color.Red
                    CalcularTotales()
                End If
            Else
                If ShowMessage.ShowMsg("¿Desea eliminar este articulo de la compra?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    DataGridCompra.Rows.RemoveAt(DataGridCompra.CurrentRow.Index)
                    CalcularTotales()
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Eliminar")
        End Try
    End Sub
    ''' <summary>
    ''' Appends the new unit to UnidadTable, rebinds the combo to it with UNIDAD shown and ID_UNIDAD
    ''' as value, then selects the new entry by its text.
    ''' </summary>
    Public Sub AgregarUnidad(ByVal ID_UNIDAD As Integer, ByVal Unidad As String)
        Try
            UnidadTable.Rows.Add(ID_UNIDAD, Unidad)
            comboUnidad.DataSource = UnidadTable
            comboUnidad.DisplayMember = "UNIDAD"
            comboUnidad.ValueMember = "ID_UNIDAD"
            funciones.BuscaTextoCombo(comboUnidad, Unidad)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AgregarUnidad")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarUnidad")
        End Try
    End Sub
    ''' <summary>
    ''' Same as AgregarUnidad, but for the piece combo and its UnidadPiezasTable.
    ''' </summary>
    Public Sub AgregarUnidadPiezas(ByVal ID_UNIDAD As Integer, ByVal Unidad As String)
        Try
            UnidadPiezasTable.Rows.Add(ID_UNIDAD, Unidad)
            ComboUnidadPieza.DataSource = UnidadPiezasTable
            ComboUnidadPieza.DisplayMember = "UNIDAD"
            ComboUnidadPieza.ValueMember = "ID_UNIDAD"
            funciones.BuscaTextoCombo(ComboUnidadPieza, Unidad)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AgregarUnidadPiezas")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarUnidadPiezas")
        End Try
    End Sub
    Private Sub comboUnidad_KeyDown(sender As Object, e As KeyEventArgs) Handles comboUnidad.KeyDown
        Try
            ' F1 on the unit combo opens the same unit search as its button.
            If e.KeyCode = Keys.F1 Then
                btnBuscarUnidad_Click(sender, e)
            End If
        Catch em As MySql.Data.MySqlClient.MySqlException
            cnx.Log(em.Message, Me.Name, "AgregarUnidad")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarUnidad")
        End Try
    End Sub
    Private Sub ComboUnidadPieza_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboUnidadPieza.KeyDown
        Try
            ' F1 on the piece combo opens the piece-unit search.
            If e.KeyCode = Keys.F1 Then
                btnBuscarUnidadPiezas_Click(sender, e)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ComboUnidadPieza_KeyDown")
        End Try
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Try
            ' An enabled txtID takes the new-folio path: set the folio flag, load the folio, then
            ' clear. Otherwise both AccessibleName values are 0 only while Limpiar runs and go
            ' back to 1 right after, so the order of these lines matters.
            If txtID.Enabled Then
                folio = True
                CargarFolio()
                Limpiar()
                ComboArea.Enabled = True
            Else
                txtProveedor.AccessibleName = 0
                txtID.AccessibleName = 0
                Limpiar()
                txtID.AccessibleName = 1
                txtProveedor.AccessibleName = 1
                txtProveedor.Focus()
                ComboArea.Enabled = True
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")
        End Try
    End Sub

    ''' <summary>
    ''' With no Handles clause, this runs only if AddHandler attaches it; F1 then opens the supplier
    ''' search.
    ''' </summary>
    Private Sub ComboProveedor_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            If e.KeyCode = Keys.F1 Then
                btnBuscarProveedor_Click(sender, e)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ComboProveedor_KeyDown")
        End Try
    End Sub

End Class
