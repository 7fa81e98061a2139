Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Records articles taken from an area's stock for its own consumption. Each line is priced at the
''' article's latest purchase price and checked against current stock. Saving writes a VentaConsumo
''' header and its detail rows, a matching inventory movement and its details, then prints a ticket.
''' Saved records can be found again, reprinted or cancelled.
''' </summary>
Public Class FormConsumoArea

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Public Sub New()
        InitializeComponent()
    End Sub

    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    Private WithEvents mClassArticulo As BusquedaGrid
    ''' <summary>
    ''' While True, the next change to txtNombreArticulo does not run the search.
    ''' txtNombreArticulo_TextChanged sets it back to False after every change, so it only ever
    ''' skips one.
    ''' </summary>
    Public BusquedaArt As Boolean = False
    Private ArticuloTable As New DataTable("Articulo")
    Private InventarioTable As New DataTable("Inventario")

    ''' <summary>
    ''' The areas listed depend on Servidor. When it is 1, the list holds every active area that is
    ''' neither a sales point nor administrative, plus the user's own branch. Otherwise it holds
    ''' only the user's branch. The folio shown is one above the highest existing VentaConsumo ID;
    ''' for example, 41 becomes 42.
    ''' </summary>
    Private Sub FormConsumoArea_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            If Servidor = 1 Then
                cnx.LlenarCombo("select * from sucursal where (status=1 and venta=0 and administrativo=0) or id_sucursal = " & IDSucursal & ";", comboArea, "nombre", "id_sucursal")
            Else
                cnx.LlenarCombo("select * from sucursal where id_sucursal = " & IDSucursal & ";", comboArea, "nombre", "id_sucursal")
            End If

            txtID.Text = cnx.DevolverCAMPO(Me.Name, "Select ID_VentaConsumo From VentaConsumo Order By ID_VentaConsumo Desc Limit 1")
            ' With no rows the query returns an empty string, so it is set to 0 first and the
            ' late-bound addition below turns it into 1.
            If txtID.Text = "" Then txtID.Text = 0
            txtID.Text = txtID.Text + 1

            'cargamos la busqueda si es que lo lleva
            Me.mClassArticulo = New BusquedaGrid
            With mClassArticulo
                .Iniciar(Me.txtNombreArticulo, Me.DataGridBusquedaCodigo)
                .AltoLista = 400
                .ColumnaDefault = 1 'Columna Clave
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 75
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormConsumoArea_Shown")
        End Try
    End Sub

    ''' <summary>
    ''' Finds a saved, active consumption record of the selected area. When one is chosen, the form
    ''' loads its lines and switches from save mode to cancel/reprint mode.
    ''' </summary>
    Private Sub btnBuscarVenta_Click(sender As Object, e As EventArgs) Handles btnBuscarVenta.Click
        Dim FechaInventarioFisico As String = ""
        Dim StringInventarioFisico As String = ""
        Dim DiferenciaUltimoInventario As String = ""

        Try

            'Seleccionamos la fecha (si existe) del ultimo inventario.
            txtID.Text = ""
            Limpiar()
            FechaInventarioFisico = cnx.DevolverCAMPO(Me.Name, "select max(date(fechaalta)) from inventariofisico where id_sucursal='" & Me.comboArea.SelectedValue & "' " & _
                              "and date(fechaalta) < ifnull((select max(date(fechaalta)) from inventariofisico where id_sucursal='" & Me.comboArea.SelectedValue & "' limit 1),date(now()))")


            If Trim(FechaInventarioFisico).Length > 0 Then StringInventarioFisico = " and date(vi.fechaalta) >= '" & funciones.ConvertirFechaaMysql(FechaInventarioFisico) & "' "

            ' txtID is emptied just before this call, so the check below only loads a record when
            ' the picker wrote a folio into it. The picker also fills lblIDSucursal with the
            ' record's branch.
            ClassBusquedas.MuestraVentaInterna(cnx.DataTable("select vc.id_sucursal, id_ventaconsumo as Folio, nombre as Sucursal, vc.FechaAlta as Fecha from ventaconsumo vc inner Join sucursal s ON vc.id_sucursal = s.id_sucursal where vc.status = 1 and vc.id_sucursal = " & comboArea.SelectedValue), lblIDSucursal, txtID, 0, 1, Me, 5, False)

            If txtID.Text.Length > 0 Then
                MostrarVenta()
                'habilitamos el boton de Eliminar y re-imprimir
                TSEliminar.Visible = True
                btnReimprimir.Visible = True
                TSGuardar.Visible = False
                TSLimpiar.Visible = True
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarVenta_Click")
        End Try
    End Sub

    Private Sub Limpiar()
        Me.lblIDArticulo.Text = ""
        Me.lblIDSucursal.Text = ""
        txtID.Text = ""
        Me.dgvArticulos.Rows.Clear()
        txtRango.Text = ""
        txtCantidad.Text = ""
        txtDetalleArticulo.Text = ""
        txtPrecioVenta.Text = ""
        txtNombreArticulo.Text = ""
        txtUnidad.Text = ""
        txtImporte.Text = ""
        TSEliminar.Visible = False
        btnReimprimir.Visible = False
        TSGuardar.Visible = True
        TSLimpiar.Visible = False
        txtID.Focus()
    End Sub


    ''' <summary>
    ''' Returns the active inventory items of the selected area that are marked for sale, newest
    ''' article ID first. With Filtrar, it keeps only names containing the search text, escaped
    ''' before it is spliced into the SQL. A MySqlException is logged and yields an empty table; any
    ''' other exception reaches the caller.
    ''' </summary>
    Private Function DataTableArticulos(Optional ByVal Filtrar As Boolean = False) As DataTable
        Dim dt As New DataTable
        Dim Sql As String = ""
        Dim FiltroTexto As String

        Try
            If Filtrar = True Then
                FiltroTexto = " and a.nombre like '%" & MySqlHelper.EscapeString(Me.txtNombreArticulo.Text) & "%'"
            Else
                FiltroTexto = ""
            End If
            Sql = "SELECT i.id_articulo, a.nombre,a.clave FROM inventario i INNER JOIN articulo a ON (i.id_articulo=a.id_articulo) WHERE i.id_sucursal='" & comboArea.SelectedValue & "' AND i.status=1 " & FiltroTexto & " AND i.venta = 1 ORDER BY i.id_articulo DESC"

            Return cnx.DataTable(Sql)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos.. CONSULTA: " & Sql)
            Return dt
        End Try
    End Function

    ''' <summary>
    ''' After an article is picked, its unit and range are filled in and its price is taken from
    ''' ObtenerPrecio. Focus then moves to the quantity box so it can be typed straight away.
    ''' </summary>
    Private Sub btnBusquedaArticulo_Click(sender As Object, e As EventArgs) Handles btnBusquedaArticulo.Click
        ClassBusquedas.MuestraArticulo(Me.DataTableArticulos(False), Me.lblIDArticulo, Me.txtNombreArticulo, 0, 1, Me, 5, Nothing, 0)
        If Me.lblIDArticulo.Text.Length > 0 Then
            MostrarUnidad(Me.lblIDArticulo.Text, True)
            Me.txtPrecioVenta.Text = ObtenerPrecio(Me.lblIDArticulo.Text)
            txtCantidad.Clear()
            txtCantidad.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reads the article's unit name. When Text is True, it writes the unit and a range into the
    ''' entry boxes. When Text is False, it looks up the unit but changes nothing on screen.
    ''' </summary>
    Sub MostrarUnidad(ByVal ID_Articulo As Integer, Optional ByVal Text As Boolean = True)
        Dim Seguir As Boolean = False
        Dim campo As String

        Try
            Dim Unidad As String = cnx.DevolverCAMPO(Me.Name, " select unidad from articulo a inner join unidad u on   (a.id_unidad = u.id_unidad) where id_articulo = " & ID_Articulo & ";")

            If Text = True Then
                If Seguir = True Then
                    campo = cnx.DevolverCAMPO(Me.Name, " select rango from articulorangosucursal  where id_articulo=" & ID_Articulo & " " & " and id_sucursal=" & comboArea.SelectedValue & " and status=1;")
                    If campo.Length = 0 Then
                        campo = cnx.DevolverCAMPO(Me.Name, "select ifnull(rango,1) from articulorango where id_articulo=" & ID_Articulo & " and status=1;")
                        If campo.Length > 0 Then
                            txtRango.Text = campo
                        Else
                            txtRango.Text = 1
                        End If
                    Else
                        txtRango.Text = campo
                    End If
                Else
                    ' This yields 1 in three cases: the left join finds no production-range row,
                    ' that row has status 0, or its ventaalmacen is not 1. Otherwise it yields the
                    ' stored range; a row with rango 5, status 1 and ventaalmacen 1 gives 5.
                    campo = cnx.DevolverCAMPO(Me.Name, " select if(ar.rango is null, 1 ,  if(ar.status=0,1,if(ar.ventaalmacen=1,ar.rango,1))) from articulo a  left join articulorangoproduccion ar on (ar.id_articulo = a.id_articulo)  where a.id_articulo=" & ID_Articulo & " ")
                    txtRango.Text = campo
                End If

                txtUnidad.Text = Unidad
            End If
        Catch em As MySqlException
            cnx.Log(em.Message, Me.Name, "MostrarUnidad")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarUnidad")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the unit price of the most recent active purchase-price row for the article. Only
    ''' the article ID and status filter the rows, because the branch and quantity conditions sit
    ''' inside SQL comments. With no price row the result is whatever DevolverCAMPO gives for an
    ''' empty result. On a MySqlException the result is "0".
    ''' </summary>
    Function ObtenerPrecio(ByVal IDArticulo As Integer) As String
        Dim Campo As String
        Try

            Campo = cnx.DevolverCAMPO(Me.Name, " select preciounitario from  " & _
                    "compraprecioarticulo where /*id_sucursal = " & comboArea.SelectedValue & " " & _
                    " and */ id_articulo = " & IDArticulo & " /*and cantidad > 0*/ and status=1 order by fechaalta desc limit 1; ")

            Return Campo
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ObtenerPrecio()")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Adds the pending article as a grid line after checking the entry. An article and a quantity
    ''' are both required, and the quantity may not exceed today's stock in the selected area.
    ''' </summary>
    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Dim Importe As Double
        Dim Total As Double
        If lblIDArticulo.Text = "" Then
            ShowMessage.ShowMsg("Es necesario capturar un articulo. Favor de Verificar")
            txtNombreArticulo.Focus()
            Exit Sub
        End If
        If txtCantidad.Text = "" Then
            ShowMessage.ShowMsg("Es necesario capturar la cantidad. Favor de Verificar")
            txtCantidad.Focus()
            Exit Sub
        End If

        ' Stock comes from the database function Existencia for this area, article and today's
        ' date. This call sits outside the Try, so a failure here is not logged by this handler.
        Dim cantidadExistencia As Double = cnx.DevolverCAMPO(Me.Name, "Select Existencia(" & Me.comboArea.SelectedValue & "," & lblIDArticulo.Text & ",date(now()))")

        Try
            ' The text is converted to a number for this comparison. Asking for 3 when 2 are in
            ' stock rejects the line and clears the entry boxes.
            If txtCantidad.Text > cantidadExistencia Then
                ShowMessage.ShowMsg("No existe la cantidad suficiente de este articulo en existencia")
                limpiar2()
                Exit Sub
            End If

            ' For example, 3 units at 12.5 give a Total of 37.5. The cells are added in this
            ' order: ID, name, quantity, unit, price, total. TSGuardar reads them back by index 0,
            ' 2, 4 and 5, so the order must not change.
            Total = CDbl(txtCantidad.Text) * CDbl(txtPrecioVenta.Text)
            'agregamos el detalle
            Me.dgvArticulos.Rows.Add(Me.lblIDArticulo.Text, Me.txtNombreArticulo.Text, Me.txtCantidad.Text, Me.txtUnidad.Text, Me.txtPrecioVenta.Text, Total)
            limpiar2()

            ' The importe is re-summed over all lines rather than adding only this line's total.
            Importe = CalculaImporte()
            txtImporte.Text = Importe
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnAgregar_Click")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The importe is recalculated on every key press in the grid, not only on Delete.
    ''' </summary>
    Private Sub dgvArticulos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvArticulos.KeyDown
        If e.KeyCode = Keys.Delete AndAlso Me.dgvArticulos.CurrentRow IsNot Nothing Then
            Me.dgvArticulos.Rows.Remove(Me.dgvArticulos.CurrentRow)
        End If

        'sumamos el total
        Me.txtImporte.Text = CalculaImporte()
    End Sub

    Private Sub limpiar2()
        txtCantidad.Text = ""
        txtNombreArticulo.Text = ""
        txtPrecioVenta.Text = ""
        txtUnidad.Text = ""
        txtRango.Text = ""
        Me.lblIDArticulo.Text = ""
        txtNombreArticulo.Focus()
    End Sub

    ''' <summary>
    ''' Adds up the "Total" cell of every grid row, so an empty grid gives 0. The result is a Double
    ''' returned through an untyped function.
    ''' </summary>
    Private Function CalculaImporte()
        Dim Suma As Double = 0
        If dgvArticulos.Rows.Count > 0 Then
            For i As Integer = 0 To dgvArticulos.Rows.Count - 1
                Suma += dgvArticulos.Rows(i).Cells.Item("Total").Value
            Next
        End If
        Return Suma
    End Function

    ''' <summary>
    ''' Saves in dependency order. The header insert supplies ID_VentaConsumo, which links the
    ''' movement header. Each detail insert then supplies its own ID, which links its movement
    ''' detail row to the movement header.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim cmd As MySqlCommand
        Dim ID_VentaConsumo As Integer
        Dim ID_Detalle As Integer
        Dim Sql As String
        Dim IDInventarioMovimiento As Integer

        Try
            'validamos 
            If dgvArticulos.Rows.Count <= 0 Then
                ShowMessage.ShowMsg("Es necesario capturar por lo menos un articulo")
                txtNombreArticulo.Focus()
                Exit Sub
            End If


            Sql = "Insert Into VentaConsumo (ID_Sucursal, FechaAlta, ID_Usuario, ID_UsuarioSucursal, Status) Values (@ID_Sucursal,date(now()),@ID_Usuario,@ID_UsuarioSucursal, @Status)"

            cmd = New MySqlCommand(Sql, cnx.conexion)
            cmd.Parameters.AddWithValue("@ID_Sucursal", comboArea.SelectedValue)
            cmd.Parameters.AddWithValue("@ID_Usuario", IDUsuario)
            cmd.Parameters.AddWithValue("@ID_UsuarioSucursal", IDUsuarioSucursal)
            cmd.Parameters.AddWithValue("@Status", 1)
            cnx.Conectar()
            cmd.ExecuteNonQuery()
            ' This must be read before InsertaInventario runs, because that call inserts another
            ' row and the last insert ID would then belong to it.
            ID_VentaConsumo = cnx.GetLastInsertId
            'Guardamos en el inventariomovimiento
            IDInventarioMovimiento = InsertaInventario(ID_VentaConsumo)
            cnx.Desconectar()

            Sql = "Insert Into VentaConsumoDetalle (ID_Sucursal, ID_VentaConsumo, ID_Articulo,Cantidad, PrecioU, Total, FechaAlta,Status) " & _
              "Values (@ID_Sucursal, @ID_VentaConsumo,@ID_Articulo,@Cantidad, @PrecioU, @Total,date(now()),@Status)"


            'guardamos los articulos
            For i As Integer = 0 To dgvArticulos.Rows.Count - 1
                cmd = New MySqlCommand(Sql, cnx.conexion)
                cmd.Parameters.AddWithValue("@ID_Sucursal", comboArea.SelectedValue)
                cmd.Parameters.AddWithValue("@ID_VentaConsumo", ID_VentaConsumo)
                cmd.Parameters.AddWithValue("@ID_Articulo", dgvArticulos.Rows(i).Cells(0).Value)
                cmd.Parameters.AddWithValue("@Cantidad", dgvArticulos.Rows(i).Cells(2).Value)
                cmd.Parameters.AddWithValue("@PrecioU", dgvArticulos.Rows(i).Cells(4).Value)
                cmd.Parameters.AddWithValue("@Total", dgvArticulos.Rows(i).Cells(5).Value)
                cmd.Parameters.AddWithValue("@Status", 1)
                cnx.Conectar()
                cmd.ExecuteNonQuery()
                ID_Detalle = cnx.GetLastInsertId()
                'Agregamos al inventariomovimientodetalle
                Me.InsertaInventarioDetalle(dgvArticulos.Rows(i).Cells(0).Value, ID_Detalle, dgvArticulos.Rows(i).Cells(2).Value, IDInventarioMovimiento)
                cnx.Desconectar()
            Next
            ' The ticket is built by reading the saved rows back from the database, not from the
            ' grid.
            ImprimirTicket(ID_VentaConsumo, comboArea.SelectedValue)
            ShowMessage.ShowMsg("Información Guardada Correctamente")


            Limpiar()
            limpiar2()


            'generamos los nuevos ID
            txtID.Text = cnx.DevolverCAMPO(Me.Name, "Select ID_VentaConsumo From VentaConsumo Order By ID_VentaConsumo Desc Limit 1")
            txtID.Text = txtID.Text + 1

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub


    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Limpiar()
        limpiar2()
        'generamos los nuevos ID
        txtID.Text = cnx.DevolverCAMPO(Me.Name, "Select id_inventariomovimiento From InventarioMovimiento Order By id_inventariomovimiento Desc Limit 1")
        txtID.Text = txtID.Text + 1
        txtNombreArticulo.Focus()
    End Sub

    ''' <summary>
    ''' Typing in the article box refreshes the dropdown with items whose names contain the text.
    ''' Clearing the box drops the chosen article and its price and importe. It also calls
    ''' RecorrerControles on GroupArticulos with False.
    ''' </summary>
    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            If Me.BusquedaArt = False Then
                Me.ArticuloTable.Rows.Clear()
                Me.InventarioTable.Rows.Clear()
                With mClassArticulo
                    If Me.txtNombreArticulo.Text.Length > 0 Then
                        .LlenarGrid(DataTableArticulos(True))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .m_DataGridView.Focus()
                        .showList()
                    Else
                        Me.lblIDArticulo.Text = ""
                        Me.txtPrecioVenta.Text = ""
                        Me.txtImporte.Text = ""
                        Me.funciones.RecorrerControles(GroupArticulos, False)
                    End If
                End With
            End If
            Me.BusquedaArt = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try

    End Sub
    ''' <summary>
    ''' Letters, digits, space and backspace typed while the dropdown grid has focus are copied into
    ''' the article box. Each copy fires TextChanged again, so the search keeps narrowing while the
    ''' user types in the grid.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                Me.txtNombreArticulo.Text = Me.txtNombreArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                ' The length check keeps Mid from being asked for a negative length when the box
                ' is already empty.
                If Me.txtNombreArticulo.Text.Length > 0 Then _
                    Me.txtNombreArticulo.Text = Mid(Me.txtNombreArticulo.Text, 1, Len(Me.txtNombreArticulo.Text) - 1)
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                Me.txtNombreArticulo.Text = Me.txtNombreArticulo.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the "Consumo" table of DSConsumo with the saved lines, recomputing each total as
    ''' Cantidad times PrecioU. The report takes three parameters by position: 0 the date, 1 the
    ''' folio, 2 the user name. It prints one copy only when a printer is chosen. The result is True
    ''' when a printer was chosen and False when none was chosen or any exception occurs.
    ''' </summary>
    Function ImprimirTicket(ByVal ID_VentaConsumo As Integer, ByVal ID_SUCURSAL As Integer)
        Dim dtConsumo As New DSConsumo
        Dim Fecha As String
        Dim Impresora As String = ""
        Dim Usuario As String
        Try
            cnx.DataAdapter("Select a.nombre As Articulo, vcd.Cantidad, vcd.preciou As Precio, (vcd.Cantidad * vcd.PrecioU) As Total From VentaConsumoDetalle vcd Inner Join Articulo a ON vcd.ID_Articulo = a.ID_Articulo Where ID_VentaConsumo = " & ID_VentaConsumo & " And vcd.ID_Sucursal = " & ID_SUCURSAL).Fill(dtConsumo, "Consumo")

            ' The user is matched on both id_usuario and the user's branch, since both columns are
            ' needed to match the VentaConsumo record to a Usuario row.
            Usuario = cnx.DevolverCAMPO(Me.Name, "Select U.nombre from VentaConsumo vc Inner Join Usuario U on vc.id_usuario = u.id_usuario and vc.id_usuariosucursal = u.id_sucursal where id_ventaconsumo = " & ID_VentaConsumo)

            Fecha = cnx.DevolverCAMPO(Me.Name, "Select FechaAlta from VentaConsumo vc where id_ventaconsumo = " & ID_VentaConsumo)

            Dim MyCRVentaConsumo As New CRTicketConsumo

            MyCRVentaConsumo.SetDataSource(dtConsumo)
            MyCRVentaConsumo.SetParameterValue(0, Fecha)
            MyCRVentaConsumo.SetParameterValue(1, ID_VentaConsumo)
            MyCRVentaConsumo.SetParameterValue(2, Usuario)

            ' The report is also handed to the shared FormReporte viewer, even though printing
            ' goes straight to the chosen printer below.
            FormReporte.CrystalReportViewer1.ReportSource = MyCRVentaConsumo
            Impresora = funciones.selecImpresora(Nothing)

            If Trim(Impresora).Length > 0 Then
                MyCRVentaConsumo.PrintOptions.PrinterName = Impresora
                MyCRVentaConsumo.PrintToPrinter(1, False, 0, 0)
            End If


            MyCRVentaConsumo.Refresh()
            MyCRVentaConsumo.Dispose()
            dtConsumo.Dispose()
            MyCRVentaConsumo.Close()

            If Trim(Impresora).Length > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As MySqlException
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Creates the inventory movement header of type 21 for a consumption record. Tabla and
    ''' ID_Tabla point back to the VentaConsumo row, and TSEliminar uses that link to find the
    ''' movement again. Returns the new movement ID. On error it logs and returns False, which
    ''' becomes 0 when TSGuardar stores it as an Integer.
    ''' </summary>
    Function InsertaInventario(ByVal IDTabla As Integer)
        Dim cmd As MySqlCommand
        Dim IDMovimiento As Integer
        Dim Sql As String
        Try


            Sql = "Insert Into InventarioMovimiento (ID_Sucursal, ID_TipoMovimientoInventario, FechaAlta,ID_Usuario, ID_UsuarioSucursal, Status, Detalles, Tabla, ID_Tabla) " & _
                  "Values (@ID_Sucursal, @ID_TipoMovimientoInventario,date(now()),@ID_Usuario,@ID_UsuarioSucursal, @Status,@Detalles,@Tabla, @ID_Tabla)"

            cmd = New MySqlCommand(Sql, cnx.conexion)
            cmd.Parameters.AddWithValue("@ID_Sucursal", comboArea.SelectedValue)
            cmd.Parameters.AddWithValue("@ID_TipoMovimientoInventario", 21)
            cmd.Parameters.AddWithValue("@ID_Usuario", IDUsuario)
            cmd.Parameters.AddWithValue("@ID_UsuarioSucursal", IDUsuarioSucursal)
            cmd.Parameters.AddWithValue("@Status", 1)
            cmd.Parameters.AddWithValue("@Detalles", "Venta Para Consumo en Area")
            cmd.Parameters.AddWithValue("@Tabla", "VentaConsumo")
            cmd.Parameters.AddWithValue("@ID_Tabla", IDTabla) 'Observacion: guardar folio del inventario
            cnx.Conectar()
            cmd.ExecuteNonQuery()
            IDMovimiento = cnx.GetLastInsertId
            cnx.Desconectar()

            Return IDMovimiento
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes one movement line for an article. It is linked to its movement header through
    ''' IDInventario and to its VentaConsumoDetalle row through Tabla and ID_Tabla. There is no Try
    ''' here, so a failure reaches the Try in TSGuardar_Click.
    ''' </summary>
    Sub InsertaInventarioDetalle(ByVal IDArticulo As Integer, ByVal IDVentaConsumoDetalle As Integer, ByVal Cantidad As Double, ByVal IDInventario As Integer)
        Dim cmd As MySqlCommand
        Dim Sql As String

        'Insertamos en la Tabla InventarioMovimientosDetalle
        Sql = "Insert Into InventarioMovimientoDetalle (ID_Sucursal, ID_InventarioMovimiento, ID_InventarioMovimientoSucursal,ID_Articulo, Cantidad, Produccion, Conversion, Tabla,ID_Tabla, Status, FechaAlta) " & _
              "Values (@ID_Sucursal, @ID_InventarioMovimiento,@ID_InventarioMovimientoSucursal,@ID_Articulo,@Cantidad, @Produccion, @Conversion, @Tabla, @ID_Tabla,@Status, date(now()))"

        cmd = New MySqlCommand(Sql, cnx.conexion)
        cmd.Parameters.AddWithValue("@ID_Sucursal", comboArea.SelectedValue)
        cmd.Parameters.AddWithValue("@ID_InventarioMovimiento", IDInventario)
        cmd.Parameters.AddWithValue("@ID_InventarioMovimientoSucursal", comboArea.SelectedValue)
        cmd.Parameters.AddWithValue("@ID_Articulo", IDArticulo)
        cmd.Parameters.AddWithValue("@Cantidad", Cantidad)
        cmd.Parameters.AddWithValue("@Produccion", 0)
        cmd.Parameters.AddWithValue("@Conversion", 0)
        cmd.Parameters.AddWithValue("@Tabla", "VentaConsumoDetalle")
        cmd.Parameters.AddWithValue("@ID_Tabla", IDVentaConsumoDetalle)
        cmd.Parameters.AddWithValue("@Status", 1)
        cnx.Conectar()
        cmd.ExecuteNonQuery()
        cnx.Desconectar()

    End Sub


    ''' <summary>
    ''' Loads the lines of the folio in txtID into the grid using the same six-column order as
    ''' btnAgregar_Click, so the importe and the save indexes still match.
    ''' </summary>
    Private Sub MostrarVenta()
        Try
            Dim dt As DataTable = cnx.DataTable("Select vcd.id_articulo, a.nombre, Cantidad, Unidad, preciou, Total From VentaConsumoDetalle vcd Inner Join Articulo a On vcd.ID_Articulo = a.ID_Articulo Inner Join Unidad u On a.ID_Unidad = u.ID_Unidad Where ID_VentaConsumo  = " & Trim(txtID.Text))

            If dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    dgvArticulos.Rows.Add(dr(0), dr(1), dr(2), dr(3), dr(4), dr(5))
                Next
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarVenta")
        End Try
    End Sub

    ''' <summary>
    ''' Resets both entry areas and shows the next folio, computed the same way as after a save.
    ''' </summary>
    Private Sub TSLimpiar_Click(sender As Object, e As EventArgs) Handles TSLimpiar.Click
        Limpiar()
        limpiar2()
        'generamos los nuevos ID
        txtID.Text = cnx.DevolverCAMPO(Me.Name, "Select ID_VentaConsumo From VentaConsumo Order By ID_VentaConsumo Desc Limit 1")
        txtID.Text = txtID.Text + 1
    End Sub

    Private Sub btnReimprimir_Click(sender As Object, e As EventArgs) Handles btnReimprimir.Click
        ' txtID.Text is converted to the Integer folio when the ticket is printed.
        ImprimirTicket(txtID.Text, comboArea.SelectedValue)
    End Sub

    ''' <summary>
    ''' Cancels a consumption record by setting status 0 on its header, its details, its inventory
    ''' movement and the movement's lines; no rows are deleted.
    ''' </summary>
    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Dim IdInventarioMovimiento As Integer

        Try
            If Not txtID.Text = "" Then
                cnx.manipuladorDatos("update ventaconsumo set status = 0, actualizacion = now(), ID_UsuarioActualiza = " & IDUsuario & " where id_ventaconsumo = " & txtID.Text & " and id_sucursal = " & comboArea.SelectedValue, False)
                cnx.manipuladorDatos("update ventaconsumodetalle set status = 0 where id_ventaconsumo = " & txtID.Text & " and id_sucursal = " & comboArea.SelectedValue, False)

                ' The movement ID has to be looked up through the Tabla/ID_Tabla link, because the
                ' movement lines are matched by that ID rather than by the folio.
                IdInventarioMovimiento = cnx.DevolverCAMPO(Me.Name, "Select ID_InventarioMovimiento From InventarioMovimiento Where ID_Tabla = " & txtID.Text & " And ID_Sucursal = " & comboArea.SelectedValue & " And Tabla = 'VentaConsumo'")

                cnx.manipuladorDatos("update inventariomovimiento set status = 0, actualizacion = now() where id_tabla = " & txtID.Text & " and id_sucursal = " & comboArea.SelectedValue & " And Tabla = 'VentaConsumo'", False)

                cnx.manipuladorDatos("update inventariomovimientodetalle set status = 0, actualizacion = now() where id_inventariomovimiento = " & IdInventarioMovimiento & " and id_sucursal = " & comboArea.SelectedValue & " And Tabla = 'VentaConsumoDetalle'", False)
            End If

            ShowMessage.ShowMsg("Venta Cancelada exitosamente")

            Limpiar()
            limpiar2()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSEliminar_Click")
        End Try
    End Sub
End Class
