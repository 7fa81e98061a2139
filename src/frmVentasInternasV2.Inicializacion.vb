' Runs the internal-sales form: it sets up the area and branch combos, loads pending items into
' DataGridVentas, recalculates amounts as quantities are edited, and gates saving. Control starts
' at Shown, which calls Iniciar; Iniciar clears the form, fills comboArea, then fills
' ComboSucursal from the chosen area, so that order must hold. Changing the area clears the form
' and reloads the branches. mostrarArticulos filters on both combos' SelectedValue. Saving passes
' several checks before GuardarVentaInterna runs.
Imports MySql.Data.MySqlClient

Partial Public Class frmVentasInternasV2
    Inherits System.Windows.Forms.Form

    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    Private WithEvents mClassArticulo As BusquedaGrid
    Private WithEvents mClassVentaCancelada As BusquedaGrid

    Private Sub frmVentasInternasV2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub MostrarComboSucursal()
        ' When Servidor is 1, the list has a placeholder with id 0, every active branch with
        ' venta=0 and administrativo=0, and the current IDSucursal. On any other server it holds
        ' only the current branch. TSGuardar treats id 0 as nothing chosen.
        If Servidor = 1 Then

            cnx.LlenarCombo("select 'SELECCIONE AREA' as nombre, 0 as id_sucursal union select nombre, id_sucursal from sucursal " +
                 "where (status=1 and venta=0 and administrativo=0) or id_sucursal = " & IDSucursal & ";", comboArea, "nombre", "id_sucursal")

        Else
            cnx.LlenarCombo("select * from sucursal where id_sucursal = " & IDSucursal & ";", comboArea, "nombre", "id_sucursal")
        End If


    End Sub

    Private Sub LlenaComboSucursal()
        Try
            ' Lists branches linked to the chosen area through active relacionventasucursal rows,
            ' after a placeholder with id 0. The list depends on comboArea.SelectedValue, so
            ' comboArea must be filled first.
            cnx.LlenarCombo("select 0 as id_sucursalventa,'SELECCIONA SUCURSAL' as nombre union (select id_sucursalventa,  nombre from relacionventasucursal rvs  " &
                            " inner join sucursal s on (s.id_sucursal = rvs.id_sucursalventa)  " &
                            " where rvs.id_sucursal= " & comboArea.SelectedValue & " and rvs.status = 1)", ComboSucursal, "nombre", "id_sucursalventa")
            ComboSucursal.SelectedIndex = 0
        Catch ex As MySqlException
            ' Only MySqlException is logged here; other exceptions reach the caller.
            cnx.Log(ex.Message, Name, "LlenaComboSucursal")
        End Try
    End Sub

    Private Sub mostrarArticulos()
        Dim TablaArticulo As New DataTable("")
        Dim row As DataGridViewRow
        Dim consulta As MySqlDataReader
        Dim subtotal As Decimal = 0
        Dim total As Decimal = 0
        Dim addColor As Object

        ' rango comes from the branch-specific articulorangosucursal row, then from articulorango,
        ' and otherwise defaults to 1. pu is the most recent active purchase price by fechaalta.
        ' The final IF keeps a row only when the branch has compra=1 and the area has venta=1 for
        ' that article. If either subquery returns no row, the comparison is NULL and IF gives 0,
        ' so the row is excluded.
        consulta = cnx.consulta("SELECT " &
                                    "tv.id_articulo, a.nombre, tv.cantidad, ifnull((" &
                                        "select rango" &
                                            " from articulorangosucursal " &
                                            " where id_articulo = tv.id_articulo and id_sucursal=" & comboArea.SelectedValue & " and status=1 " &
                                    "),ifnull((select ifnull(rango,1) " &
                                                " from articulorango where id_articulo= tv.id_articulo and status=1),1)) as rango, u.UNIDAD, " &
                                    " (select preciounitario from compraprecioarticulo where id_articulo = tv.id_articulo and status = 1 order by fechaalta desc limit 1) as pu, tv.TIPOARTICULO, " &
                                    " tv.ID_TEMPORALVENTA " &
                                    "FROM temporalventa tv " &
                                    " inner join articulo a on (a.ID_ARTICULO = tv.ID_ARTICULO) " &
                                    " inner join unidad u on (u.id_unidad = a.ID_UNIDAD) " &
                                    " inner join inventario i on (i.ID_ARTICULO = tv.ID_articulo)" &
                                    " where tv.status = 1 and tv.id_area = " & comboArea.SelectedValue &
                                    " and i.ID_SUCURSAL =" & ComboSucursal.SelectedValue & " and i.status = 1" &
                                    " AND (IF((SELECT compra FROM inventario WHERE compra = 1 AND id_articulo = tv.id_articulo AND status = 1 AND id_sucursal = " & ComboSucursal.SelectedValue & ") = " &
                                    " (SELECT venta FROM inventario WHERE venta = 1 AND id_articulo = tv.id_articulo AND status = 1 AND id_sucursal = " & comboArea.SelectedValue & "),1,0));")


        Try
        If consulta.HasRows Then
            While consulta.Read()
                ' Line amount is cantidad times pu, for example 3 × 12.50 = 37.50, and it is added
                ' to the running total.
                subtotal = CDec(consulta(2) * consulta(5))
                total = total + subtotal
                ' Values are placed by position, so they must match the grid's column order.
                ' cantidad fills columns 2, 3 and 5, the subtotal goes in column 8, and tipo and
                ' the temporalventa id are last.
                DataGridVentas.Rows.Add(consulta(0), consulta(1), consulta(2), consulta(2), consulta(3), consulta(2), consulta(4),
                                    consulta(5), subtotal, 0, 1, 0, consulta(6), consulta(7))
            End While
        End If
        ' Colours every row in the grid, not only the rows just added. A type-3 row gets the
        ' "EXTRA DE: " prefix each time this loop runs over it, and types other than 1 to 3 keep
        ' the default colour.
        For Each addColor In DataGridVentas.Rows
            Select Case addColor.Cells("TIPO").Value
                Case 1 'ARTICULO NORMAL
                    addColor.DefaultCellStyle.BackColor = Color.LightGreen
                Case 2 'EXTRA
                    addColor.DefaultCellStyle.BackColor = Color.LightSalmon
                Case 3
                    addColor.DefaultCellStyle.BackColor = Color.LightCoral
                    addColor.Cells("NOMBRE").Value = "EXTRA DE: " & addColor.Cells("NOMBRE").Value

            End Select
        Next
        ' The quantity columns (2, 3, 5) and the amount column 8 show four decimals, while the
        ' total box shows two.
        DataGridVentas.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        DataGridVentas.Columns(2).DefaultCellStyle.Format = ("###,##0.0000")
        DataGridVentas.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        DataGridVentas.Columns(3).DefaultCellStyle.Format = ("###,##0.0000")
        DataGridVentas.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        DataGridVentas.Columns(5).DefaultCellStyle.Format = ("###,##0.0000")
        DataGridVentas.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        DataGridVentas.Columns(8).DefaultCellStyle.Format = ("###,##0.0000")
        txtTotal.Text = Format(total, "#####0.00")
        Finally
            ' Runs even if reading fails, closing the reader and disconnecting. There is no Catch,
            ' so the error still reaches the caller.
            consulta.Close()
            cnx.Desconectar()
        End Try
    End Sub

    Private Sub comboArea_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles comboArea.SelectionChangeCommitted
        ' Clearing first stops the grid from keeping items loaded for the previous area before the
        ' branch list is rebuilt.
        Limpiar()
        LlenaComboSucursal()
    End Sub


    Private Sub frmVentasInternasV2_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Setup runs on Shown because the Load handler is empty, so the panel is centred against
        ' the form's final size.
        funciones.Centrar(PanelJustificar)
        lblNota.Text = "**Nota: Para mandar a inventario es necesario marcar los articulos en" & vbNewLine & _
        " la sección '¿MANDAR A INVENTARIO?' y después presionar la tecla(SUPR)"
        Iniciar()
    End Sub

    Private Sub Iniciar()
        Try
            Limpiar()

            MostrarComboSucursal()

            ' The date comes from the server's CURDATE, not from the local clock.
            txtFecha.Text = cnx.DevolverCAMPO(Me.Name, "select CURDATE();")
            LlenaComboSucursal()
            'instanciar la tabla para almacenar los articulos adquiridos
            CrearArticuloVentaPrecioTable()

            ' The search helper is tied to txtNombreArticulo and DataGridBusquedaCodigo. It is
            ' declared WithEvents so the form can handle what it raises.
            mClassArticulo = New BusquedaGrid
            With mClassArticulo
                .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 56
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "Iniciar")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Iniciar")
        End Try
    End Sub

    Private Sub MostrarID()
        Try
            ' Shows the value returned by ultimo_id for ventainterna and disables the box so the
            ' user cannot edit it.
            txtID.Text = cnx.ultimo_id("ventainterna", "lannenexadministrativo")
            txtID.Enabled = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "MostrarID")
        End Try
    End Sub

    Private Sub Limpiar()
        Try
            ' txtID's AccessibleName is 0 while RecorrerControles walks the form and is set back
            ' to 1 afterward, so this pair must stay around that call.
            txtID.AccessibleName = 0

            funciones.RecorrerControles(Me, False)

            txtID.AccessibleName = 1

            txtFecha.Text = cnx.DevolverCAMPO(Me.Name, "select CURDATE();")

            DataGridVentas.Rows.Clear()

            lblIDSucursal.Text = ""
            txtPrecioVenta.Text = ""
            txtID.Text = ""
            ArticuloTable.Rows.Clear()
            InventarioTable.Rows.Clear()
            ' The id is fetched again on every clear, so it is refreshed after each area change as
            ' well as at start.
            MostrarID()
            CheckSurtir.Checked = False
            ComboSucursal.Enabled = True
            comboArea.Enabled = True
            DataGridVentas.Rows.Clear()

        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "Limpiar")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Limpiar")
        End Try
    End Sub


    Private Sub DataGridVentas_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridVentas.CellEndEdit
        Dim rExistenciaArticulos As DataGridViewRow = DataGridVentas.CurrentRow
        Dim SumaTotalVender As Decimal = 0
        Dim CantidadVender As Decimal = 0
        Dim subTotal As Decimal = 0
        Dim TOTALVENDER As Decimal = 0
        Dim TOTALCOMPRADO As Decimal = 0
        Dim totalCompra2 As Decimal = 0
        Dim total As Decimal = 0
        Dim total2 As Decimal = 0
        Dim subTotal2 As Decimal = 0
        Dim sumaTotal As Decimal = 0
        Dim totalC As Decimal = 0

        Try
            ' Only edits to column 3, the quantity to sell, trigger a recalculation.
            If e.ColumnIndex = 3 Then 'Vender

                ' A blank cell becomes "0.0000" so the comparison and multiplication below get a
                ' number.
                If rExistenciaArticulos.Cells("VENDER").Value = Nothing Then
                    rExistenciaArticulos.Cells("VENDER").Value = "0.0000"
                End If

                ' A quantity above CANTIDAD shows an alert and leaves TOTAL and PRECIOTOTAL
                ' unchanged. An equal amount is accepted.
                If rExistenciaArticulos.Cells("VENDER").Value <= rExistenciaArticulos.Cells("CANTIDAD").Value Then
                    rExistenciaArticulos.Cells("TOTAL").Value = rExistenciaArticulos.Cells("VENDER").Value

                    TOTALVENDER = CDec(rExistenciaArticulos.Cells("VENDER").Value)
                    TOTALCOMPRADO = CDec(rExistenciaArticulos.Cells("RANGO").Value)
                    subTotal = 0
                    ' PRECIOTOTAL is VENDER times PU, for example 2 × 15 = 30.
                    subTotal = CDec(rExistenciaArticulos.Cells("VENDER").Value * rExistenciaArticulos.Cells("PU").Value)

                    rExistenciaArticulos.Cells("PRECIOTOTAL").Value = subTotal

                    sumaTotal = 0
                    txtTotal.Text = "0.00"
                    ' The total is rebuilt from scratch over rows whose VENDER2 is 1. With rows of
                    ' 30 (VENDER2=1) and 20 (VENDER2=0) it shows 30.00. If no row qualifies it
                    ' stays "0.00".
                    For Each FilaNueva As Object In DataGridVentas.Rows
                        If FilaNueva.Cells("VENDER2").Value = 1 Then
                            sumaTotal += FilaNueva.Cells("PRECIOTOTAL").Value
                            txtTotal.Text = Format(sumaTotal, "######.00")
                        End If
                    Next
                Else
                    ShowMessage.ShowMsg("La cantidad a vender no puede ser mayor a la cantidad total", ShowMsgImage.Alert)
                    Exit Sub
                End If


            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridVentas_CellEndEdit")
            ' Any failure is both logged and shown to the user with its message.
            ShowMessage.ShowMsg("No se pudo calcular el importe de la venta:" & vbNewLine & ex.Message, ShowMsgImage.Alert)
        End Try
    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        ' Id 0 is the combo's placeholder row, so saving needs a real area.
        If comboArea.SelectedValue = 0 Then
            ShowMessage.ShowMsg("Favor de seleccionar la sucursal " & vbNewLine & "que realizará la venta", ShowMsgImage.Alert)
            comboArea.Focus()
        Else
            ' The checks run in order: operating hours, then a physical-count stop for the selling
            ' area, then the same stop for the receiving branch. The first one that fails ends the
            ' click without saving.
            If inventario.checarHoraOperacion(Me.Name, comboArea.SelectedValue, "") = False Then
                Exit Sub
            End If
            If inventario.pararOperaciones(Me.Name, comboArea.SelectedValue, "YA NO PUEDES REALIZAR MAS VENTAS POR HOY, " & vbNewLine & "YA HAS CAPTURADO TU INVENTARIO FISICO") = True Then
                Exit Sub
            End If
            If inventario.pararOperaciones(Me.Name, ComboSucursal.SelectedValue, ComboSucursal.Text & " YA HA CAPTURADO SU INVENTARIO FISICO, " & vbNewLine & "NO PUEDE REALIZARLE MÁS VENTAS POR HOY") = True Then
                Exit Sub
            End If
            GuardarVentaInterna()
        End If
    End Sub

End Class
