Imports MySql.Data.MySqlClient


''' <summary>
''' Windows form for receiving an internal sale from another branch as an internal purchase. It
''' shows the sale's lines and total. On save it records the purchase header, its detail lines and
''' inventory increases for the buying branch, then prints a ticket. The caller must set ID_SUCURSAL
''' and ID_SUCURSALCOMPRA before the form is shown, because Shown reads them to fill the branch
''' combos.
''' </summary>
Public Class FormComprasInterna
    Private cnx As New ClassConexion()
    Private funciones As New ClassFunciones()
    Private compra As New ClassCompra
    Private inventario As New ClassInventario
    Private perfil As New ClassPerfiles

    ''' <summary>
    ''' Limpiar binds this table to DataGridCompra. CrearDataTableCompra adds its columns once and
    ''' only clears its rows on later calls.
    ''' </summary>
    Dim VentaTable As New DataTable("Venta")
    Dim VentaRow As DataRow = VentaTable.NewRow()
    ''' <summary>
    ''' Selling branch. It fills ComboSucursal, whose value filters the sale lookup, the price
    ''' breakdown query and the purchase's iID_SUCURSALVENTA.
    ''' </summary>
    Public ID_SUCURSAL As Integer
    ''' <summary>
    ''' Buying branch. It becomes the purchase header's branch, and it is the branch whose inventory
    ''' rows are created and increased on save.
    ''' </summary>
    Public ID_SUCURSALCOMPRA As Integer
    ''' <summary>
    ''' Popup search grid that MostrarPrecioVentaBD fills with a sale line's price breakdown and
    ''' then shows.
    ''' </summary>
    Dim WithEvents mClassVentaCancelada As BusquedaGrid

    Private Sub FormComprasInterna_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim mDatatable As New DataTable
        ' Each active image row overwrites imglogo, so with several rows the last one returned is
        ' displayed; with no rows imglogo keeps its previous value.
        mDatatable = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each mrowImg In mDatatable.Rows
            imglogo = funciones.Bytes_Imagen(mrowImg(0))
        Next
        PictureBox2.Image = imglogo

        ' The popup is bound to txtDetalleArticulo and DataGridDetalles and configured once per
        ' load; MostrarPrecioVentaBD depends on this instance existing.
        mClassVentaCancelada = New BusquedaGrid
        With mClassVentaCancelada
            .Iniciar(txtDetalleArticulo, DataGridDetalles)
            .AltoLista = 250
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 22
        End With
    End Sub

    Private Sub FormComprasInterna_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            ' Permissions are applied first. A MySqlException from here through CargarCompra is
            ' logged, and the form stays open with whatever had loaded.
            perfil.PermisosVentana(Me)
            ' The next purchase id is only displayed; the id actually saved comes from
            ' compra.AltaCompraInterna.
            txtIDCompra.Text = cnx.ultimo_id("comprainterna", "lannenexadministrativo")
            CargarCompra()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "FormComprasInterna_Shown")
        End Try

    End Sub
    ''' <summary>
    ''' Holds price rows per sale detail; CrearArticuloVentaPrecioTable either defines its columns
    ''' or empties it.
    ''' </summary>
    Dim ArticuloVentaPrecioTable As New DataTable("ArticuloVentaPrecioTable")
    Public Sub CrearArticuloVentaPrecioTable()
        Try

            ' The column check keeps repeated calls safe: the first call defines six columns, and
            ' later calls only drop rows. Without it, a second Columns.Add with the same name
            ' would throw.
            If Not ArticuloVentaPrecioTable.Columns.Contains("ID_COMPRAPRECIOARTICULO") Then
                With ArticuloVentaPrecioTable
                    .Columns.Add("ID_VENTAINTERNADETALLE", Type.GetType("System.Int32"))
                    .Columns.Add("ID_COMPRAPRECIOARTICULO", Type.GetType("System.String"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                    .Columns.Add("PRECIOUNITARIO", Type.GetType("System.String"))
                    .Columns.Add("PRECIOTOTAL", Type.GetType("System.String"))
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                End With
            Else
                ArticuloVentaPrecioTable.Rows.Clear()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "CrearArticuloVentaPrecioTable")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearArticuloVentaPrecioTable")
        End Try

    End Sub

    Public Sub CargarCompra()
        Try
            ' Each query selects a single branch row, so each combo's value is just that branch
            ' id; an id with no matching row leaves the combo with no selection.
            cnx.LlenarCombo("select * from sucursal where id_sucursal=" & ID_SUCURSAL & ";", ComboSucursal, "nombre", "id_sucursal")
            cnx.LlenarCombo("select * from sucursal where id_sucursal =" & ID_SUCURSALCOMPRA & "", comboSucursalCompra, "nombre", "id_sucursal")

            ' Loads the sale lines for the selling branch into DataGridCompra. The total is
            ' computed only after this, because CalcularPrecioTotal reads the grid rows.
            With compra
                .iID_SUCURSAL = ComboSucursal.SelectedValue
                .iID_COMPRAINTERNA = txtIDVenta.Text
                .CargarCompraInterna(DataGridCompra)
            End With
            CalcularPrecioTotal()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "CargarCompra")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CargarCompra")
        End Try
    End Sub

    ''' <summary>
    ''' Sums the PRECIOTOTAL cell of every grid row into both subtotal and total, which are equal
    ''' because no tax or discount is applied here. Example: rows of 10.50 and 4.50 show 15 in both
    ''' boxes. An empty or non-numeric cell throws, is logged and leaves both boxes unchanged.
    ''' </summary>
    Private Sub CalcularPrecioTotal()
        Try
            Dim ImporteTotal As Decimal = 0
            For Each row In DataGridCompra.Rows
                ImporteTotal += row.Cells("PRECIOTOTAL").Value
            Next
            txtSubtotal.Text = ImporteTotal
            txtTotal.Text = ImporteTotal
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalcularPrecioTotal")
        End Try

    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        ' When the inventory check for this form and branch returns False, nothing is validated or
        ' saved.
        If inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) = False Then
            Exit Sub
        End If
        AltaCompraInterna()
    End Sub

    Private Sub AltaCompraInterna()
        Try
            Dim Sabado As String = ""
            Dim Fecha As String = ""
            Dim FechaServidor As String = ""
            Dim FechaInicioUltimoPeriodo As String = ""
            Dim DiaCorte As String

            'Obtenemos el Valor para que Dayofweek , me de de Sábado a Viernes
            'MySql Dayofweek. Return the weekday index for date (1 = Sunday, 2 = Monday, …​, 7 = Saturday).
            Sabado = cnx.DevolverCAMPO(Me.Name, "select DIACORTE from configuraciones;")

            ' Maps DIACORTE 0–6 to an offset so that the two always add up to 7: "0" gives 7, "1"
            ' gives 6, and so on to "6" giving 1. Any other value leaves DiaCorte unset. The
            ' offset is used only in the period-start query below.
            Select Case Sabado
                Case "0" : DiaCorte = 7
                Case "1" : DiaCorte = 6
                Case "2" : DiaCorte = 5
                Case "3" : DiaCorte = 4
                Case "4" : DiaCorte = 3
                Case "5" : DiaCorte = 2
                Case "6" : DiaCorte = 1
            End Select

            'Obtener Fecha de Compra Interna en la que se esta cargando.
            Fecha = cnx.DevolverCAMPO(Me.Name, "select date(fechaalta) from ventainterna where id_ventainterna= " & txtIDVenta.Text & "  and id_sucursal = " & ComboSucursal.SelectedValue & " and status=1; ;")

            'Obtener la fecha de Servidor Actual.
            FechaServidor = cnx.DevolverCAMPO(Me.Name, "SELECT DATE(NOW());")

            'Obtenemos Fecha de Inicio de Reporte de la Semana Actual.
            FechaInicioUltimoPeriodo = cnx.DevolverCAMPO(Me.Name, "select  if (DATEDIFF(date(date_sub(curdate(), interval dayofweek(curdate()) -" & Sabado & " day)),date(curdate()) ) >= 0  ,date_sub(curdate(), interval dayofweek(curdate()) +" & DiaCorte & " day)  ,date_sub(curdate(), interval dayofweek(curdate()) -" & Sabado & " day)  ); ")

            ' Each date is converted only when the server returned something. An empty Fecha means
            ' no active sale matched that id and branch.
            If Not Fecha.Length <= 0 Then
                Fecha = funciones.ConvertirFechaaMysql(Fecha)
            End If


            If Not FechaInicioUltimoPeriodo.Length <= 0 Then
                FechaInicioUltimoPeriodo = funciones.ConvertirFechaaMysql(FechaInicioUltimoPeriodo)
            End If


            If Not FechaServidor.Length <= 0 Then
                FechaServidor = funciones.ConvertirFechaaMysql(FechaServidor)
            End If

            'Validamos que la Fecha del Compra pueda ser modificada, validando que sea una Fecha Mayor, igual a la Fecha de Inicio de Ultimo Periodo.
            If Fecha = FechaServidor Then
                'Puede Modificarse, puesto que es Fecha Actual.
            Else

                ' A sale dated today always passes. Otherwise, a sale dated on or before the
                ' period start blocks the save before any confirmation or write.
                If Fecha <= FechaInicioUltimoPeriodo Then
                    ShowMessage.ShowMsg("NO SE PUEDE ACEPTAR UNA VENTA " & vbNewLine & "QUE ESTÁ EN PERIODOS PASADOS")
                    Exit Sub
                End If

            End If

            ' Only an Ok answer continues; any other answer returns with nothing written.
            Dim res As MsgBoxResult = funciones.MensajeRespuesta("¿Está seguro de guardar la compra?")
            If res = MsgBoxResult.Ok Then
                CrearArticuloVentaPrecioTable()
                With compra
                    ' Every purchase field is reset before the new values are set, so values from
                    ' an earlier use of the shared compra object do not carry into this header or
                    ' its lines.
                    .iID_SUCURSAL = 0
                    .iID_VENTAINTERNA = 0
                    .iID_SUCURSALVENTA = 0
                    .sDETALLE = Nothing
                    .dTotal = 0
                    .iID_ARTICULO = 0
                    .iID_COMPRAINTERNA = 0
                    .dCANTIDADTOTAL = 0
                    .dCANTIDADENTRADA = 0

                    .iID_SUCURSAL = ID_SUCURSALCOMPRA
                    .iID_VENTAINTERNA = txtIDVenta.Text
                    .iID_SUCURSALVENTA = ComboSucursal.SelectedValue
                    .sDETALLE = txtDetalles.Text
                    .dTotal = txtTotal.Text
                    Dim id_comprainterna As Integer
                    If Not id_comprainterna = 0 Then
                        cnx.Log("INTENTO GUARDAR COMPRA INTERNA CABECERO REPETIDO: " & id_comprainterna, Me.Name, "GuardarVentaInterna")
                        Limpiar()
                        FormConfirmarCompra.MostrarVentas()
                        Me.Close()
                        Exit Sub
                    End If

                    ' Inserts the header and returns its id; zero or less is treated as failure,
                    ' and no detail or inventory write follows.
                    id_comprainterna = .AltaCompraInterna()
                    If id_comprainterna > 0 Then
                        ' The header is read back by buying branch and new id before any line is
                        ' written; if it is not found, no lines or inventory changes are made and
                        ' an error is shown.
                        If cnx.devolverRegistro(Me.Name, "select * from comprainterna where id_sucursal = " & ID_SUCURSALCOMPRA & " and id_comprainterna=" & id_comprainterna & " ") Then
                            Dim reglon As Boolean
                            ' For each sale line, the buying branch's inventory row is ensured
                            ' first, then the detail is recorded and stock is increased, so the
                            ' increase always has a row to work on.
                            For Each itm As DataGridViewRow In DataGridCompra.Rows
                                'INventario para Sucursal que Recibe Compra Interna.
                                reglon = Not cnx.devolverRegistro(Me.Name, "select * from inventario where id_articulo=" & itm.Cells("ID_ARTICULO").Value & " and id_sucursal=" & ID_SUCURSALCOMPRA & ";")
                                ' A missing inventory row is created with zero stock and limits of
                                ' 1, so the increase that follows starts from zero.
                                If reglon = True Then
                                    cnx.manipuladorDatos(" insert into inventario set  id_sucursal = " & ID_SUCURSALCOMPRA & ", " & _
                                                              " id_articulo = " & itm.Cells("ID_ARTICULO").Value & ", " & _
                                                              " existencia = 0, " & _
                                                              " id_tiposalida=1," & _
                                                              " reorden = 1, " & _
                                                              " minimo = 1," & _
                                                              " maximo = 1," & _
                                                              " status=1," & _
                                                              " fechaalta=now() ;", False)
                                End If

                                ' These compra fields are overwritten on every row; the detail
                                ' insert and the inventory increase must run before the next
                                ' iteration replaces them.
                                .iID_ARTICULO = itm.Cells("ID_ARTICULO").Value
                                .iID_COMPRAINTERNA = id_comprainterna
                                .dCANTIDADTOTAL = itm.Cells("CANTIDAD").Value
                                .dCANTIDADENTRADA = itm.Cells("CANTIDAD").Value

                                .AltaCompraInternaDetalle()
                                inventario.ActualizaAumentaInventario()
                            Next
                            ' Runs once after all lines, while the header fields set above are
                            ' still on compra.
                            .ActualizarVentaSurtido()
                            Dim Sucursal_Vende As String = ComboSucursal.Text
                            ' Printing must come before Limpiar, because the ticket arguments are
                            ' read from the branch combos and Limpiar detaches ComboSucursal's
                            ' data source.
                            ImprimirCompraInterna(CStr(.iID_COMPRAINTERNA), CStr(comboSucursalCompra.SelectedValue), CStr(ComboSucursal.SelectedValue), Sucursal_Vende)
                            Limpiar()
                            ShowMessage.ShowMsg("COMPRA GUARDADA CORRECTAMENTE", ShowMsgImage.Info)
                            ' Refreshes the list on the confirmation form before this form closes,
                            ' so the received sale's new state is shown there.
                            FormConfirmarCompra.MostrarVentas()
                            Me.Close()
                        Else
                            ShowMessage.ShowMsg("HUBO UN ERROR AL GUARDAR LA COMPRA." & vbNewLine & "FAVOR DE CONTACTAR AL DEPARTAMENTO DE SISTEMAS.", ShowMsgImage.Critical)
                        End If
                    Else
                        ShowMessage.ShowMsg("HUBO UN ERROR AL GUARDAR LA COMPRA. " & vbNewLine & "FAVOR DE CONTACTAR AL DEPARTAMENTO DE SISTEMAS.", ShowMsgImage.Critical)
                    End If
                End With

            End If
        Catch ex As MySqlException
            ' Database errors are only logged; no message is shown, and writes made before the
            ' failure are not undone here.
            cnx.Log(ex.Message, Me.Name, "AltaCompraInterna()")

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AltaCompra")
        End Try

    End Sub

    ''' <summary>
    ''' Resets the form's controls, empties VentaTable, rebinds the grid to it and detaches the
    ''' selling branch combo.
    ''' </summary>
    Private Sub Limpiar()
        Try
            funciones.RecorrerControles(Me, False)
            CrearDataTableCompra()
            DataGridCompra.DataSource = VentaTable
            Dim I As DataTable = DataGridCompra.DataSource()
            I.Rows.Clear()
            ComboSucursal.DataSource = Nothing

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same create-once pattern: ID_ARTICULO decides whether the seven columns already
    ''' exist, and if so only the rows are dropped.
    ''' </summary>
    Private Sub CrearDataTableCompra()
        Try
            If VentaTable.Columns.Contains("ID_ARTICULO") Then
                VentaTable.Rows.Clear()
            Else
                With VentaTable
                    .Columns.Add("ID_COMPRAPRECIOARTICULO", Type.GetType("System.String"))
                    .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                    .Columns.Add("NOMBRE", Type.GetType("System.String"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                    .Columns.Add("UNIDAD", Type.GetType("System.String"))
                    .Columns.Add("PRECIO", Type.GetType("System.String"))
                    .Columns.Add("PRECIOTOTAL", Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearDataTableCompra")
        End Try
    End Sub


    Private Sub MostrarPrecioVentaBD(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            ' Only clicks in the DETALLES column open the popup; clicks in any other column do
            ' nothing.
            If DataGridCompra.Columns(e.ColumnIndex).Name = "DETALLES" Then
                Dim row As DataGridViewRow = DataGridCompra.Rows(e.RowIndex)
                Dim id_ventainternadetalle As Integer = row.Cells("ID_VENTAINTERNADETALLE").Value
                With mClassVentaCancelada
                    ' Lists the article name, quantity, unit price and line total for each price
                    ' entry of the clicked sale detail, limited to the selling branch, and shows
                    ' them in the popup.
                    .LlenarGrid(cnx.DataTable("select /*vidp.id_ventainternadetalle,*/" & _
                                       "nombre," & _
                                       " /*vidp.id_compraprecioarticulo,*/ " & _
                                       " vidp.cantidad," & _
                                       " vidp.preciounitario," & _
                                       "vidp.preciototal   " & _
                                       "from ventainternadetalleprecio vidp  " & _
                                        " inner join ventainternadetalle vid on (vidp.id_ventainternadetalle=vid.id_ventainternadetalle) " & _
                                        " inner join articulo a on (vid.id_articulo = a.id_articulo) " & _
                                        " where vidp.id_ventainternadetalle = " & id_ventainternadetalle & " " & _
                                        " and vidp.id_sucursal = " & ComboSucursal.SelectedValue & " "))
                    .showList()
                End With
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarPrecioVentaBD")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarPrecioVentaBD")
        End Try
    End Sub

    Private Sub DataGridCompra_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridCompra.CellClick
        MostrarPrecioVentaBD(sender, e)
    End Sub

    Private Sub FormComprasInterna_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape goes through the exit button, so closing always follows the same path.
        If e.KeyCode = Keys.Escape Then
            TSSalir.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Prints the purchase ticket. The query also requires the purchase to be dated today, so a
    ''' purchase from an earlier day prints with no rows. SucursalVende fills report parameter 0.
    ''' </summary>
    Sub ImprimirCompraInterna(ByVal IDCompra As String, _
                        ByVal id_sucursal As String, _
                        ByVal idSucursalVenta As String, _
                        Optional ByVal SucursalVende As String = "")
        Dim ticket As New CRTicketComprasInternas
        Dim Ds As New DataSetCompraInterna
        Dim Impresora As String = ""
        Dim Sql As String = "select ci.id_comprainterna as Folio, s.nombre as 'SucursalCompra', ci.fechaalta as Fecha, a.nombre as Articulo, cid.cantidad as Cantidad " & _
                            "from comprainterna ci " & _
                            "inner Join comprainternadetalle cid ON ci.id_comprainterna = cid.id_comprainterna and ci.id_sucursal = cid.id_sucursal " & _
                            "inner Join articulo a on cid.id_articulo = a.id_articulo " & _
                            "inner Join sucursal s on ci.id_sucursal = s.id_sucursal " & _
                            "where ci.id_comprainterna = " & IDCompra & " " & _
                            "and ci.id_sucursal = " & id_sucursal & " " & _
                            "and ci.id_ventainternasucursal = " & idSucursalVenta & " " & _
                            "and date(ci.fechaalta) = date(now());"
        ' The table name given to Fill is the one the report reads its rows from.
        cnx.DataAdapter(Sql).Fill(Ds, "DataTable1")
        ticket.SetDataSource(Ds)
        ticket.SetParameterValue(0, SucursalVende)

        FormReporte.CrystalReportViewer1.ReportSource = ticket

        ' A blank or empty printer choice skips printing, but the report is still assigned to
        ' FormReporte's viewer.
        Impresora = funciones.selecImpresora(Nothing)
        If Trim(Impresora).Length > 0 Then
            ticket.PrintOptions.PrinterName = Impresora
            ticket.PrintToPrinter(1, False, 0, 0)
        End If
        ticket.Refresh()

        ' The report and dataset are released right after printing, so the viewer does not keep
        ' usable data afterwards.
        ticket.Dispose()
        Ds.Dispose()
        ticket.Close()
    End Sub

    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
    End Sub


End Class
