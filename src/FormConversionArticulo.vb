Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Drawing.Font

Public Class FormConversionArticulo
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    Dim venta As New ClassVenta
    Dim Inventario As New ClassInventario
    Dim compra As New ClassCompra
    ''' <summary>
    ''' When True, the next change to txtNombreArticulo skips the article search.
    ''' txtNombreArticulo_TextChanged sets it back to False at the end of every change, so it only
    ''' affects a single change.
    ''' </summary>
    Public Busqueda As Boolean = False
#Region "Vars"
    ''' <summary>
    ''' Set in DataGridConversion_EditingControlShowing to the text box the grid is using for the
    ''' cell being edited. Because it is declared WithEvents, cellTextBox_KeyPress receives the keys
    ''' typed into that cell.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
#End Region
#Region "Busqueda"
    ''' <summary>
    ''' Drop-down search helper tied to txtNombreArticulo and DataGridBusquedaCodigo. It is created
    ''' in the Load handler and refilled on every change to the article name.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
#End Region
#Region "DataTables"
    ''' <summary>
    ''' Scratch table used while resolving a recipe cost. RecorrerCompuestos and TieneCompuesto add
    ''' the non-compound ingredients here, and their cost column is what gets summed.
    ''' </summary>
    Private ArticuloTable As New DataTable("Articulo")
    ''' <summary>
    ''' Scratch table holding the compound ingredients that still need to be expanded. It is cleared
    ''' together with ArticuloTable after each cost calculation.
    ''' </summary>
    Private CompuestosTable As New DataTable("Articulo")
#End Region

    ''' <summary>
    ''' Loads the logo and configures the article search. The grid is filled later, in the Shown
    ''' handler, once the branch combo has a value.
    ''' </summary>
    Private Sub FormConversionArticulo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim imagen As New DataTable : imagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each returned row overwrites imglogo, so the last active image wins. With no rows,
        ' imglogo keeps whatever value it already had.
        For Each bytess As Object In imagen.Rows
            imglogo = funciones.Bytes_Imagen(bytess(0))
        Next
        PictureBox2.Image = imglogo

        ' The helper must be created here, before any typing happens, because
        ' txtNombreArticulo_TextChanged uses mClassArticulo without checking it.
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 42
        End With
    End Sub

    Private Sub FormConversionArticulo_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Loads the branch list before Limpiar and pintarGrid run. Every later query reads
        ' ComboArea.SelectedValue as the branch id.
        cnx.LlenarCombo("select * from sucursal where id_sucursal= 19;", ComboArea, "nombre", "id_sucursal")
        Limpiar()
        pintarGrid()
    End Sub

    ''' <summary>
    ''' Formats both grids. It assumes DataGridConversion already has a column named UNIDAD.
    ''' </summary>
    Private Sub pintarGrid()
        funciones.AlternarColoresGrid(DataGridConversion)
        funciones.AlternarColoresGrid(DataGridConversionHistorico)
        DataGridConversion.Columns("UNIDAD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves a conversion, but only after the inventory-capture check passes for the current
    ''' branch.
    ''' </summary>
    Private Sub TSInsertar_Click(sender As System.Object, e As System.EventArgs) Handles TSInsertar.Click
        If Not Inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then : Exit Sub
        End If

        ' The button is disabled while Alta runs so that a second click, or F1 through the KeyDown
        ' handler (which checks Enabled), cannot start a second save.
        Me.TSInsertar.Enabled = False
        ' Moving focus out of the grid ends any cell still being edited. That lets CellEndEdit
        ' update txtSumaTotal before Alta reads it.
        Me.txtSumaTotal.Focus()
        Alta()
        Me.TSInsertar.Enabled = True
    End Sub
    ''' <summary>
    ''' Records the whole conversion on one inventory movement. First the source article's detail is
    ''' written and its stock is decreased. Then each grid row is written as an increase, priced
    ''' either by producing it through Producir or from the source article's latest purchase price
    ''' plus its waste percentage. Finally the waste row gets its own waste movement. Returns False
    ''' when the user cancels or a MySqlException occurs. Other exception types are not caught here
    ''' and reach the caller.
    ''' </summary>
    Private Function Alta() As Boolean
        Dim IdInventarioMovimientoOrigen As Integer = 0
        Dim IDPrecioArticulo As Integer = 0
        Dim IDTipoMovimiento, PrecioUnitarioCompuesto, PrecioUnitario As String
        PrecioUnitarioCompuesto = 0 : PrecioUnitario = 0
        Dim Proceso As String = ""
        Dim mensaje As String = ""
        Try
            ' Builds the "name quantity unit" summary shown in both confirmations. The waste row
            ' is included.
            For Each rowconv As DataGridViewRow In DataGridConversion.Rows
                Proceso = Proceso & rowconv.Cells("NOMBRE").Value & " " & rowconv.Cells("CANTIDAD").Value & " " & rowconv.Cells("UNIDAD").Value & vbCrLf
            Next
            ' The save needs a chosen article id, its name and a computed total. If any of these
            ' is empty, only the alert at the end of this method is shown.
            If txtIDArticulo.Text.Length > 0 And txtNombreArticulo.Text.Length > 0 And txtSumaTotal.Text.Length > 0 Then
                mensaje = "Articulo a convertir: " & txtNombreArticulo.Text & vbCrLf & "En: " & Proceso & vbCrLf &
                "Cantidad utilizado en total: " & txtSumaTotal.Text & " " & txtUnidad.Text & vbCrLf &
                 "Con porcentaje de merma de: " & txtPorcentajeMerma.Text & " %"
                ' First confirmation. bValor is False when the user rejects the data, and then
                ' nothing is written.
                Dim formMsgValidar As New formMsgValidar(mensaje, 30000, "VERIFIQUE QUE LOS DATOS SEAN CORRECTOS:")
                formMsgValidar.ShowDialog()
                If formMsgValidar.bValor = False Then Return False
                mensaje = "¿Deseas dar Conversión al articulo de la siguente manera?" & vbCrLf & vbCrLf & "Articulo a convertir: " & txtNombreArticulo.Text & vbCrLf & "En: " & Proceso & vbCrLf &
                "Cantidad utilizado en total: " & txtSumaTotal.Text & " " & txtUnidad.Text & vbCrLf &
                 "Con porcentaje de merma de: " & txtPorcentajeMerma.Text & " %"
                ' Second, yes/no confirmation. Answering No also returns before any database
                ' write.
                If ShowMessage.ShowMsg(mensaje, "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.No Then
                    Return False
                End If
                ' Looks up the movement type flagged as conversion. It is used for the header
                ' movement created next.
                IDTipoMovimiento = cnx.DevolverCAMPO(Name, "select id_tipomovimientoinventario from tipomovimientoinventario where conversion = 1;")
                ' Inventario keeps its property values between calls. Each step below therefore
                ' sets every field it relies on, because an earlier call may have left other
                ' values behind.
                With Inventario
                    .sDETALLES = ""
                    .iID_TIPOMOVIMIENTOINVENTARIO = IDTipoMovimiento
                    .iID_SUCURSAL = ComboArea.SelectedValue
                    'alta movimiento inventario
                    IdInventarioMovimientoOrigen = .AltaMovimientoInventario("", "", 0, "", 1, 0)

                    'guardar que se hizo la conversion
                    'guarda los detalles del movimiento
                    .iID_INVENTARIOMOVIMIENTO = IdInventarioMovimientoOrigen
                    ' The header id returned just above is assigned back so that every detail of
                    ' this conversion points to the same movement. The source article's detail
                    ' then records the full total as consumed.
                    .iID_ARTICULO = CInt(txtIDArticulo.Text)
                    .dCANTIDAD = CDec(txtSumaTotal.Text)
                    .dCANTIDADTOTAL = CDec(txtSumaTotal.Text)
                    .iCONVERSION = 1
                    ' The detail for the source article is written before
                    ' ActualizaDisminuyeInventario runs.
                    .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")

                    'actualiza inventario
                    .ActualizaDisminuyeInventario()

                    'crear producto
                    For Each rowAltaArticulo As DataGridViewRow In DataGridConversion.Rows
                        'alta movimiento inventario
                        .iID_INVENTARIOMOVIMIENTO = IdInventarioMovimientoOrigen
                        .iCONVERSION = 0
                        ' Each row starts out as an increase (iCONVERSION = 0) of its own article
                        ' by the quantity typed in the grid.
                        .iID_ARTICULO = rowAltaArticulo.Cells("ID_ARTICULO").Value
                        .dCANTIDAD = rowAltaArticulo.Cells("CANTIDAD").Value
                        .dCANTIDADTOTAL = rowAltaArticulo.Cells("CANTIDAD").Value

                        ' DevolverProduccion decides the pricing path. When it returns True, the
                        ' row's recipe is produced and priced through Producir. Otherwise the row
                        ' is priced from the source article's purchase price.
                        If .DevolverProduccion() = True Then
                            .iPRODUCCION = 1 'producira
                            'valorarlo
                            PrecioUnitarioCompuesto = Producir(rowAltaArticulo.Cells("ID_ARTICULO").Value, rowAltaArticulo.Cells("CANTIDAD").Value, IdInventarioMovimientoOrigen)
                            ' Producir returns a Decimal, and it becomes a string here. The length
                            ' check turns an empty value into 0 before the division.
                            If PrecioUnitarioCompuesto.Length = 0 Then
                                PrecioUnitarioCompuesto = 0
                            End If
                            'guarda precio articulo
                            compra.dPRECIOUNITARIO = If(rowAltaArticulo.Cells("CANTIDAD").Value > 0, CDec(PrecioUnitarioCompuesto / rowAltaArticulo.Cells("CANTIDAD").Value), 0)
                            ' Worked example: if Producir costs 10 units at 120 in total, the unit
                            ' price recorded is 120 / 10 = 12. A quantity of 0 records a price of
                            ' 0 instead of dividing.
                            compra.dCANTIDADTOTAL = rowAltaArticulo.Cells("CANTIDAD").Value
                            compra.iID_SUCURSAL = ComboArea.SelectedValue
                            compra.iID_ARTICULO = CInt(rowAltaArticulo.Cells("ID_ARTICULO").Value)
                            ' The new price row's id is stored on the inventory increase that
                            ' follows.
                            IDPrecioArticulo = compra.AltaPrecioArticulo("", 1)

                            ' Producir reassigns the movement id, article, quantities and
                            ' production flag on Inventario to its own production movement and
                            ' ingredients. These lines restore the values for this row before
                            ' stock is increased.
                            .iID_INVENTARIOMOVIMIENTO = IdInventarioMovimientoOrigen
                            .iID_COMPRAPRECIOARTICULO = IDPrecioArticulo
                            .dPRECIOUNITARIO = compra.dPRECIOUNITARIO
                            .iID_ARTICULO = rowAltaArticulo.Cells("ID_ARTICULO").Value
                            .dCANTIDAD = rowAltaArticulo.Cells("CANTIDAD").Value
                            .dCANTIDADTOTAL = rowAltaArticulo.Cells("CANTIDAD").Value
                            'Actualiza en inventario en relacion a la cantidad dada
                            .ActualizaAumentaInventario()
                        Else   'No es compuesto solo se compra
                            'calculo precio unitario de acuerdo a merma
                            Dim PorcentajeMerma As String = cnx.DevolverCAMPO(Me.Name, " select porcentaje from articuloporcentajemerma where id_articulo=" & txtIDArticulo.Text & " and status=1;")
                            ' The price comes from the source article being converted, not from
                            ' the row's article. Both lookups take only status=1 rows, and the
                            ' price is the newest by fechaalta.
                            PrecioUnitario = cnx.DevolverCAMPO(Me.Name, " select preciounitario from compraprecioarticulo where status=1 and id_articulo=" & txtIDArticulo.Text & " order by fechaalta desc limit 1 ")
                            Dim PrecioMerma As Decimal = 0D

                            ' No purchase price found means the row is valued at 0.
                            If PrecioUnitario.Length = 0 Then
                                PrecioUnitario = 0
                            End If

                            ' An empty waste percentage leaves the price unchanged.
                            If PorcentajeMerma.ToString.Length > 0 Then
                                ' Worked example: a waste of 10 becomes the factor 1.1, so a
                                ' purchase price of 50 is stored as 55.
                                PorcentajeMerma = 1.0 + (PorcentajeMerma / 100)
                                PrecioMerma = PrecioUnitario * PorcentajeMerma
                            Else
                                PrecioMerma = CDec(PrecioUnitario)
                            End If

                            ' The waste-adjusted price is saved as a new price row, and that row's
                            ' id is attached to the inventory increase.
                            compra.dPRECIOUNITARIO = PrecioMerma
                            compra.dCANTIDADTOTAL = rowAltaArticulo.Cells("CANTIDAD").Value
                            compra.iID_SUCURSAL = ComboArea.SelectedValue
                            compra.iID_ARTICULO = CInt(rowAltaArticulo.Cells("ID_ARTICULO").Value)
                            IDPrecioArticulo = compra.AltaPrecioArticulo("", 1)
                            .iID_COMPRAPRECIOARTICULO = IDPrecioArticulo
                            .dPRECIOUNITARIO = PrecioMerma
                            .ActualizaAumentaInventario()
                        End If

                        'guarda los detalles del movimiento
                        .iID_INVENTARIOMOVIMIENTO = IdInventarioMovimientoOrigen
                        ' The detail fields are set again because both pricing branches may have
                        ' changed Inventario's fields. This detail is written with False, while
                        ' the source article's detail used True.
                        .iCONVERSION = 0
                        .iID_ARTICULO = rowAltaArticulo.Cells("ID_ARTICULO").Value
                        .dCANTIDAD = rowAltaArticulo.Cells("CANTIDAD").Value
                        .dCANTIDADTOTAL = rowAltaArticulo.Cells("CANTIDAD").Value
                        .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")

                        ' Only produced rows with a positive quantity that are not the waste row
                        ' take part in the sales-availability adjustment.
                        If rowAltaArticulo.Cells("CANTIDAD").Value > 0 And rowAltaArticulo.Cells("MERMASU").Value = 0 Then

                            Dim trigger As Boolean
                            ' The query returns a row only when the article is marked for sale in
                            ' this branch. In that case conversionTemporalVenta receives the
                            ' branch, article, quantity and RANGO value.
                            trigger = cnx.devolverRegistro(Me.Name, "select venta from inventario where id_sucursal = " & ComboArea.SelectedValue & " and id_articulo = " & rowAltaArticulo.Cells("ID_ARTICULO").Value & " AND VENTA = 1 ")
                            If trigger = True Then
                                'se resta del disponible venta
                                .conversionTemporalVenta(ComboArea.SelectedValue, rowAltaArticulo.Cells("ID_ARTICULO").Value, rowAltaArticulo.Cells("CANTIDAD").Value, rowAltaArticulo.Cells("RANGO").Value)

                            End If

                        End If

                        'GUARDAR LA MERMA CON TIPOMOVIMIENTO INVENTARIO A MERMA
                        If rowAltaArticulo.Cells("MERMASU").Value = 1 And rowAltaArticulo.Cells("CANTIDAD").Value > 0 Then
                            ' The waste row is flagged with MERMASU = 1 by
                            ' MostrarArticulosConversion. It is recorded as a separate movement of
                            ' the waste type when its quantity is positive.
                            Dim TipoMovimientoMerma As String
                            TipoMovimientoMerma = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where merma=1 and status=1;")
                            'id_tipomovimientoinventario disminuiria
                            .iID_TIPOMOVIMIENTOINVENTARIO = TipoMovimientoMerma
                            .iID_SUCURSAL = ComboArea.SelectedValue
                            ' The detail text links this waste movement to the source article and
                            ' to the id of the conversion header movement.
                            .sDETALLES = "MERMA DEL ARTICULO " & txtIDArticulo.Text & " DEL MOVIMIENTO: " & IdInventarioMovimientoOrigen
                            'alta movimiento inventario
                            'funcion alta merma
                            .AltaMovimientoInventario("", "MERMA SIN UTILIZAR", 0, "", 1, 0)

                            .iCONVERSION = 1  'para que descuente inventario compuesto manualmente porque se esta utilizando
                            .iPRODUCCION = 0
                            ' The waste detail is charged against the source article, not against
                            ' the row's own article, which is 0 for the waste row.
                            .iID_ARTICULO = txtIDArticulo.Text
                            .dCANTIDAD = rowAltaArticulo.Cells("CANTIDAD").Value
                            .dCANTIDADTOTAL = .dCANTIDAD
                            .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                        End If
                    Next
                End With
                ' On success the form is cleared, which also reloads the folio for the next
                ' conversion.
                ShowMessage.ShowMsg("Conversión Exitosa", ShowMsgImage.Info) : Limpiar()
            Else
                ShowMessage.ShowMsg("Favor de elegir el articulo a convertir o introduzca los valores", ShowMsgImage.Alert)
            End If
            ' Also reached after the missing-data alert, so True does not guarantee that anything
            ' was saved.
            Return True

        Catch ex As MySqlException
            ' Database errors show a message and are logged with the form name. Any movements
            ' already written before the error are not undone here.
            MsgBox("No se pudo guardar los detalles de la conversión correctamente")
            cnx.Log(ex.Message, Me.Name, "Alta()")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Produces Cantidad units of a compound article under IDInventarioMovimiento and returns the
    ''' total ingredient cost. It saves a production record and its own movement, scales each recipe
    ''' line by Cantidad / rango, costs each ingredient through EsCompuesto, and writes one
    ''' consuming detail per ingredient. Any exception is logged and the method returns 0, so the
    ''' caller then records a price of 0.
    ''' </summary>
    Public Function Producir(ByVal IdArticulo As Integer, ByVal Cantidad As Decimal, ByVal IDInventarioMovimiento As Integer) As Decimal
        Dim IdInventarioMovimientoOrigen As Integer
        Dim IDTipoMovimiento As String = ""
        Dim Rango As Decimal
        Dim mReader As MySqlDataReader
        Dim IDProduccion As Integer
        Dim TotalCosto As Decimal = 0S
        Try
            ' A new table is created on every call, so it always starts without columns and the
            ' column-adding branch is the one that runs.
            Dim ProduccionTable = New DataTable("ProduccionTable")
            If Not ProduccionTable.Columns.Contains("ID_ARTICULO") Then
                With ProduccionTable
                    .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                    .Columns.Add("PRECIO", Type.GetType("System.String"))
                End With
            Else
                ProduccionTable.Rows.Clear()
            End If
            With Inventario

                ' Sets the production movement type on Inventario, the shared object. Alta later
                ' restores only the fields it needs.
                .iID_TIPOMOVIMIENTOINVENTARIO = .DevolverIDproduccion()

                ' If a linked article is configured for this article, the production is recorded
                ' against the linked article instead of IdArticulo.
                IDTipoMovimiento = cnx.DevolverCAMPO(Me.Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & IdArticulo & " ")
                If IDTipoMovimiento.Length > 0 Then
                    .iID_ARTICULO = CInt(IDTipoMovimiento)
                Else
                    .iID_ARTICULO = IdArticulo
                End If

                ' The branch, quantity and rango set here are read by GuardarProduccion in the
                ' next step.
                .iID_SUCURSAL = ComboArea.SelectedValue
                .dCANTIDAD = Trim(Cantidad)

                ' The left join with ifnull yields 1 when the article has no active rango, so the
                ' ingredient quantities below are never divided by a missing value.
                Rango = cnx.DevolverCAMPO(Me.Name, "select ifnull(rango,1) from articulo a left join articulorangoproduccion ar on (a.id_articulo = ar.id_Articulo) where a.id_articulo=" & IdArticulo & " and ifnull(ar.status,1)=1 ")
                .dRango = Trim(Rango)

                ' The production id returned here is stored on the production movement created
                ' next.
                IDProduccion = .GuardarProduccion(0)
                .sDETALLES = "PRODUCCIÓN DE CONVERSION CON ID: " & IDInventarioMovimiento & " DEL ARTICULO: " & IdArticulo
                'alta movimiento inventario
                IdInventarioMovimientoOrigen = .AltaMovimientoInventario("", "produccion", IDProduccion, "", 1, 0)

                'ingredientes del compuesto
                With cnx
                    ' Ingredient quantity is the recipe quantity divided by rango, times the
                    ' amount produced. Example: a recipe line of 2 with rango 4, producing 10,
                    ' gives (2 / 4) * 10 = 5. The price column is filled in after the reader
                    ' closes.
                    mReader = .consulta(" select c.id_articulo,  (cantidad / " & Rango & ") * " & Cantidad & " as cantidad from compuestodetalle c " & _
                    "    inner join  articulo a on (a.id_articulo = c.id_articulo) " & _
                    "   where c.id_articulocompuesto =" & IdArticulo & "   and c.status=1;")
                    If mReader.HasRows Then
                        While (mReader.Read())
                            ProduccionTable.Rows.Add(mReader.GetValue(0), mReader.GetValue(1), 0)
                        End While
                    End If
                    mReader.Close()
                    ' The reader is closed and the connection released before EsCompuesto runs its
                    ' own queries.
                    .Desconectar()
                End With

                'CostoUnitario unidades = Costo Unitario Total Actual de Ingredientes(resolver compuestos)
                For Each RowIngrediente As DataRow In ProduccionTable.Rows
                    ' The unit cost of the ingredient, resolved recursively for compounds, is
                    ' multiplied by the scaled quantity. Example: unit cost 3 × 5 units = 15.
                    RowIngrediente(2) = EsCompuesto(RowIngrediente(0)) * RowIngrediente(1)
                Next

                'Costo Unitario Real en relacion a su ganancia
                For Each RowCosto As DataRow In ProduccionTable.Rows
                    ' TotalCosto is the cost of all ingredients for the whole quantity, not a unit
                    ' cost. Alta divides it by the row quantity.
                    TotalCosto = TotalCosto + RowCosto(2)
                Next


                'Actualiza Inventario 
                For Each Row As DataRow In ProduccionTable.Rows
                    'alta movimiento inventario
                    .iID_ARTICULO = Row(0)

                    'Se actualiza articulo en Inventario si no existe
                    If Not cnx.devolverRegistro(Me.Name, " select * from inventario where id_articulo = " & Row(0) & " " & " and id_sucursal = " & ComboArea.SelectedValue & ";") Then
                        ' An inventory row with zero stock is created for any ingredient that has
                        ' none in this branch, so the consuming detail has a row to update.
                        cnx.manipuladorDatos(" insert into inventario set  id_articulo = " & Row(0) & ", " & " id_sucursal = " & ComboArea.SelectedValue & ", " & " existencia= 0,id_tiposalida=1,reorden=1,minimo=1,maximo=1,status=1,fechaalta=now(),recordar=0 ;", False)
                    End If

                    ' Each ingredient detail belongs to the production movement, not to the
                    ' conversion header. The True argument matches the one Alta passes for the
                    ' consumed source article.
                    .iID_INVENTARIOMOVIMIENTO = IdInventarioMovimientoOrigen
                    .dCANTIDAD = Row(1)
                    .dCANTIDADTOTAL = .dCANTIDAD
                    .iPRODUCCION = 0
                    .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")

                Next
            End With
            Return TotalCosto
        Catch myex As MySqlException
            ' Both handlers log under a fixed form name rather than Me.Name.
            cnx.Log(myex.Message, "FormProduccion", "Producir")
            Return 0
        Catch ex As Exception
            cnx.Log(ex.Message, "FormProduccion", "Producir")
            Return 0
        End Try
    End Function


    ''' <summary>
    ''' Resets the form for a new conversion and hides the daily history panel. It runs on Shown,
    ''' after a save, on a branch change and when the article name is emptied.
    ''' </summary>
    Private Sub Limpiar()
        Try
            gbConversionDia.Visible = False

            ' The folio shown is the value ultimo_id returns for the conversion table. It is read
            ' only and is not passed to Alta.
            txtFolio.Text = cnx.ultimo_id("conversion", "lannenexadministrativo") : txtFolio.Enabled = False
            DataGridConversion.Rows.Clear()
            txtNombreArticulo.Text = ""
            txtSumaTotal.Text = "" : txtUnidad.Text = ""
            txtMerma.Text = "" : txtUnidadMerma.Text = ""
            ' Set to 0 rather than empty, so the confirmation text always shows a number.
            txtPorcentajeMerma.Text = 0
            txtNombreArticulo.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the folio and clears the form. Limpiar loads the folio again itself.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        Try
            txtFolio.Text = cnx.ultimo_id("conversion", "lannenexadministrativo") : txtFolio.Enabled = False
            ' AccessibleName is set to 1 only while Limpiar runs and is set back to 0 afterwards.
            txtFolio.AccessibleName = 1
            Limpiar()
            txtFolio.AccessibleName = 0
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the inventory search restricted to the given line filter for the selected branch. If
    ''' an article is chosen, its possible conversions are loaded and focus moves to the waste
    ''' quantity.
    ''' </summary>
    Private Sub btnBusquedaArticulo_Click(sender As System.Object, e As System.EventArgs) Handles btnBusquedaArticulo.Click
        Try
            If gbConversionDia.Visible = True Then : gbConversionDia.Visible = False
            End If
            Inventario.iID_SUCURSAL = ComboArea.SelectedValue
            ' MuestraInventario writes the chosen article's id and name into txtIDArticulo and
            ' txtNombreArticulo, which the checks below rely on.
            ClassBusquedas.MuestraInventario(Inventario.DataArticuloConversion(" and a.id_linea=10 "), txtIDArticulo, txtNombreArticulo, 0, 1, Me, 5)
            If txtIDArticulo.Text.Length > 0 Then : MostrarArticulosConversion() : txtMerma.Focus()
            End If

        Catch myex As MySqlException
            cnx.Log(myex.Message, Me.Name, "btnBusquedaArticulo_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds DataGridConversion with every active conversion target of the chosen article that
    ''' has an inventory row in the selected branch, followed by one waste row. It also fills
    ''' txtUnidad with the source article's purchase unit.
    ''' </summary>
    Public Sub MostrarArticulosConversion()
        DataGridConversion.Rows.Clear() : txtMerma.Text = ""
        'muestra la unidad medida en la que se compra
        txtUnidad.Text = cnx.DevolverCAMPO(Me.Name, "select unidad from articulo a inner join unidad u on (a.id_unidad = u.id_unidad) where id_articulo = " & txtIDArticulo.Text & " ")
        'para articulos convertidos
        With cnx.consulta(" select a.id_articulo,a.nombre,u.unidad,a2.nombre " & _
                          " from articuloconversion ac " & _
                          " inner join articulo a on (a.id_articulo = ac.id_articuloconvertir) " & _
                          " inner join articulo a2 on (a2.id_articulo = ac.id_articulo) " & _
                          " inner join unidad u on (u.id_unidad = a.id_unidad) " & _
                          " inner join inventario i on (a.id_articulo = i.id_articulo ) " & _
                          " where ac.status=1 and ac.id_articulo=" & txtIDArticulo.Text & " and i.id_sucursal = " & ComboArea.SelectedValue & "; ")
            ' With no targets, the grid stays empty and no waste row is added, so a later save
            ' only records the source article.
            If .HasRows Then
                'muestra los articulos en los que se puede convertir 
                While .Read
                    ' Every target starts with quantity 0 and a last value of 0. Alta and
                    ' CalcularMerma treat 0 in MERMASU as a regular output row.
                    DataGridConversion.Rows.Add(txtIDArticulo.Text, .GetValue(3), 0, .GetValue(0), .GetValue(1), 0, .GetValue(2), 0, 0)
                End While
                'agrega que generara merma sin tranformar
                DataGridConversion.Rows.Add(txtIDArticulo.Text, 0, 0, 0, "MERMA SIN UTILIZAR", 0, txtUnidad.Text, 0, 1)
            End If
            ' The reader and connection are closed once all rows are read.
            .Close() : cnx.Desconectar()
        End With

    End Sub
    ''' <summary>
    ''' Limits the total box to numeric input with one decimal point, and lets funciones.TAB handle
    ''' navigation keys.
    ''' </summary>
    Private Sub txtSumaTotal_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSumaTotal.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtSumaTotal.Text, e)
    End Sub

    Private Sub txtMerma_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMerma.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtMerma.Text, e)
    End Sub

    ''' <summary>
    ''' Commits each change immediately, so cell values are up to date without leaving the cell.
    ''' </summary>
    Private Sub DataGridConversion_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles DataGridConversion.CurrentCellDirtyStateChanged
        If DataGridConversion.IsCurrentCellDirty Then DataGridConversion.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>
    ''' Captures the cell editor for cellTextBox_KeyPress and shows the edited cell in bold 10-point
    ''' text on a beige background.
    ''' </summary>
    Private Sub DataGridConversion_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridConversion.EditingControlShowing
        Try
            'Referencia a textbox del datagridview para validarlo
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            ''fuente y color de las columnas del datagrid
            Dim currentFont = e.CellStyle
            With currentFont
                .Font = New Font(currentFont.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridPedidos_EditingControlShowing")
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes the row's RANGO and the conversion total after any cell edit, then refreshes the
    ''' waste percentage. The total is the sum of all CANTIDAD values, including the waste row, plus
    ''' txtMerma.
    ''' </summary>
    Private Sub DataGridConversion_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridConversion.CellEndEdit
        Dim rowConversion As DataGridViewRow = DataGridConversion.CurrentRow
        Dim decRango As Decimal = 1.0
        Dim decCantidad As Decimal = 1.0
        Dim sumaTotal As Decimal = 0

        ' A blank quantity is stored as 0, but decCantidad keeps its starting value of 1. In that
        ' case CANTIDAD1 becomes 1 and RANGO becomes 1.0000.
        If Trim(rowConversion.Cells("CANTIDAD").Value) <> "" Then
            decCantidad = Trim(rowConversion.Cells("CANTIDAD").Value)
        Else : rowConversion.Cells("CANTIDAD").Value = 0
        End If
        'guarda la cantidad original ingresada en esta celda
        rowConversion.Cells("CANTIDAD1").Value = decCantidad

        'cantidad utilizada en la conversion
        decRango = decCantidad

        'calcula el rango del articulo en la cocina
        If decRango = 0 Or decCantidad = 0 Then : rowConversion.Cells("RANGO").Value = 0
        Else : rowConversion.Cells("RANGO").Value = Format(decRango / decCantidad, "######0.0000")
        End If

        'calcula la suma total de las cantidades
        For Each row As DataGridViewRow In DataGridConversion.Rows
            ' Example: rows of 3, 2 and a waste row of 0.5, with txtMerma empty, give a total of
            ' 5.5.
            sumaTotal = sumaTotal + (row.Cells("CANTIDAD").Value)
        Next
        'calcular con la merma
        If txtMerma.Text.Length > 0 Then
            ' The waste text box is added on top of the grid rows, after the grid sum.
            sumaTotal = sumaTotal + CDec(txtMerma.Text)
        End If

        txtSumaTotal.Text = sumaTotal
        'calculo del porcentaje de merma
        CalcularMerma()
    End Sub

    Private Sub txtMerma_Leave(sender As Object, e As System.EventArgs) Handles txtMerma.Leave
    End Sub

    ''' <summary>
    ''' Sets txtPorcentajeMerma as the waste row's quantity as a percentage of the total. Example:
    ''' 0.5 of 5.5 gives 9.091. Nothing changes when the total is empty or not positive.
    ''' </summary>
    Private Sub CalcularMerma()
        If txtSumaTotal.Text.Length > 0 Then
            If CDec(txtSumaTotal.Text) > 0 Then
                ' Every row overwrites the percentage, so the last row in the grid decides it.
                ' MostrarArticulosConversion adds the waste row last.
                For Each rowmerma As DataGridViewRow In DataGridConversion.Rows
                    If rowmerma.Cells("MERMASU").Value = 1 And rowmerma.Cells("CANTIDAD").Value > 0 Then
                        txtPorcentajeMerma.Text = Format(Convert.ToDouble(CDec(rowmerma.Cells("CANTIDAD").Value) * 100L) / CDbl(txtSumaTotal.Text), "######0.000")
                    Else
                        txtPorcentajeMerma.Text = 0
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Changing the branch clears the form, because the conversion targets depend on the branch's
    ''' inventory.
    ''' </summary>
    Private Sub ComboArea_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboArea.SelectionChangeCommitted
        Limpiar()
    End Sub

    ''' <summary>
    ''' Filters keys typed into grid cells. Only columns 2 and 5 are checked: digits and control
    ''' keys are allowed, plus a single decimal point. A leading point is sent as "0." instead.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim col As Integer = DataGridConversion.CurrentCell.ColumnIndex
        'Si esta validando las columnas difentente a las columnas que contienen cantidad,merc porProb, costo(numeros y punto). 2,5 es que esta validando la cantidad
        Dim txt As TextBox = TryCast(sender, TextBox)
        Dim strDecimal As String
        Dim blnDecimal As Boolean = False
        Dim blnPositivo As Boolean
        Try
            ' Keys for any other column pass through untouched.
            If col = 2 Or col = 5 Then
                If txt Is Nothing Then 'Está validando desde el datagridview, no es textbox
                    e.Handled = True
                    Exit Sub
                Else
                    strDecimal = Nothing 'si no encuentra ningun punto que este nulo valor
                End If
                Select Case e.KeyChar

                    Case "."c ' permite el punto para decimales
                        'validaciones     
                        strDecimal = "."
                        ' A point typed into an empty cell is replaced by sending "0" and "." as
                        ' new keystrokes, and the original key is suppressed.
                        If txt.TextLength = 0 Then
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" & strDecimal & "}")
                            e.Handled = True 'si o si para que no marque error
                            Exit Sub
                        End If
                        blnPositivo = True
                        blnDecimal = True

                    Case Else
                        ' Combinación de char.Isdigit y char.IsControl  para que funcione con caracteres
                        ' extendidos
                        Dim blnCaracterDigito = Char.IsDigit(e.KeyChar)
                        Dim blnCaracterControl = Char.IsControl(e.KeyChar)
                        If blnCaracterDigito = True OrElse blnCaracterControl = True Then
                            blnPositivo = True
                        Else
                            e.Handled = True 'Rechaza todos todos los caracteres excepto los digitos y
                            Exit Sub
                            'caracteres de control
                        End If
                End Select
                ' When the whole text is selected, it is cleared before an accepted key, so the
                ' key replaces the text rather than being blocked by the old decimal point.
                If (blnPositivo) Then
                    If (txt.SelectionLength = txt.TextLength) Then
                        txt.Text = String.Empty
                    End If
                End If
                ' If clearing left the cell empty and the key is a point, "0." is sent again so
                ' the value never starts with a point.
                If blnDecimal = True Then
                    'si es un punto y es el primer caracter
                    If txt.Text.Length <= 0 And strDecimal = "." Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" & strDecimal & "}")
                        e.Handled = True 'si o si para que no marque error
                        Exit Sub
                    End If

                    ' A second point in the same cell is rejected.
                    If txt.Text.IndexOf(strDecimal) >= 0 Then
                        e.Handled = True
                        Exit Sub
                    End If
                End If

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub
    ''' <summary>
    ''' Same rule for columns 2 and 5: digits, backspace and one decimal point are allowed,
    ''' everything else is rejected.
    ''' </summary>
    Private Sub validar_Keypress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        Dim col As Integer = DataGridConversion.CurrentCell.ColumnIndex
        If col = 2 Or col = 5 Then
            Dim cCaracter As Char = e.KeyChar
            Dim cText As TextBox = CType(sender, TextBox)
            If Char.IsNumber(cCaracter) Or cCaracter = ChrW(Keys.Back) Or (cCaracter = "." And Not cText.Text.Contains(".")) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The tab handling only runs once a name has been typed.
    ''' </summary>
    Private Sub txtNombreArticulo_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombreArticulo.KeyPress
        If txtNombreArticulo.Text.Length > 0 Then
            funciones.TAB(e)
        End If
    End Sub

    ''' <summary>
    ''' Searches articles in the given line, by name, as the user types, and shows the matches in
    ''' DataGridBusquedaCodigo. Emptying the box clears the form instead.
    ''' </summary>
    Private Sub txtNombreArticulo_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            If Me.txtNombreArticulo.Text.Length > 0 Then
                ' Busqueda lets code assign text to this box without starting a search.
                If Not Busqueda Then
                    With mClassArticulo
                        If txtNombreArticulo.Text.Length > 0 Then
                            Inventario.iID_SUCURSAL = ComboArea.SelectedValue
                            ' Backslashes and single quotes are doubled before the text is placed
                            ' inside the LIKE pattern.
                            .LlenarGrid(Inventario.DataArticuloConversion(" and a.id_linea = 10 and nombre like '%" & Me.txtNombreArticulo.Text.Replace("\", "\\").Replace("'", "''") & "%'"))
                            .m_DataGridView.AutoSizeColumnsMode = Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
                            .m_DataGridView.Columns(0).Visible = False
                            .showList()
                        Else
                            txtIDArticulo.Text = ""
                            Busqueda = True
                            Me.txtNombreArticulo.Text = ""
                        End If
                    End With
                End If
            Else
                Limpiar()
            End If
            ' Reset on every change, so Busqueda only skips a single change.
            Busqueda = False
        Catch myex As MySqlException
            cnx.Log(myex.Message, Me.Name, "txtNombre_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtNombre_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Forwards typing done in the results grid back to the name box: letters, digits, space and
    ''' backspace. Each change runs the search again.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            'Si es una letra
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                ' Appending to the text raises txtNombreArticulo_TextChanged, which refreshes the
                ' list.
                Me.txtNombreArticulo.Text = Me.txtNombreArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                'Comprobamos si lo que hemos pulsado es la tecla retroceso
                'Si es así, eliminamos el último carácter
                If Me.txtNombreArticulo.Text.Length > 0 Then
                    Me.txtNombreArticulo.Text = Mid(Me.txtNombreArticulo.Text, 1, Len(Me.txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                Me.txtNombreArticulo.Text = Me.txtNombreArticulo.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub DataGridBusquedaCodigo_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles DataGridBusquedaCodigo.CurrentCellDirtyStateChanged
        If DataGridBusquedaCodigo.IsCurrentCellDirty Then DataGridBusquedaCodigo.CommitEdit(DataGridViewDataErrorContexts.Commit)

    End Sub
    ''' <summary>
    ''' Adds the eight columns only once. The table is a form field reused on every cost
    ''' calculation, and RecorrerCompuestos calls this method each time.
    ''' </summary>
    Public Sub CrearDataTableArticulo()
        'Contiene toda la estructura requerida para cada fila(Fila = Producto en Pedido)
        If Not ArticuloTable.Columns.Contains("ID_ARTICULO") Then
            With ArticuloTable
                .Columns.Add("ID_COMPUESTODETALLE", Type.GetType("System.String"))
                .Columns.Add("ID_ARTICULOCOMPUESTO", Type.GetType("System.String"))
                .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                .Columns.Add("UNIDAD", Type.GetType("System.String"))
                .Columns.Add("COSTO", Type.GetType("System.String"))
                .Columns.Add("COMPUESTO", Type.GetType("System.String"))

            End With
        End If
    End Sub
    Public Sub CrearDataTableCompuestos()
        'Contiene toda la estructura requerida para cada fila(Fila = Producto en Pedido)
        If Not CompuestosTable.Columns.Contains("ID_ARTICULO") Then
            With CompuestosTable
                .Columns.Add("ID_COMPUESTODETALLE", Type.GetType("System.String"))
                .Columns.Add("ID_ARTICULOCOMPUESTO", Type.GetType("System.String"))
                .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                .Columns.Add("UNIDAD", Type.GetType("System.String"))
                .Columns.Add("COSTO", Type.GetType("System.String"))
                .Columns.Add("COMPUESTO", Type.GetType("System.String"))
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns a unit cost. For a compound article it is the recipe cost per rango, resolved
    ''' through RecorrerCompuestos. For a simple article it is the latest active purchase price, or
    ''' 0 when there is none.
    ''' </summary>
    Private Function EsCompuesto(ByVal IDArticulo As Integer) As Decimal
        ' Only an article whose compuesto flag equals 1 is expanded. Any other value is priced by
        ' its purchase price.
        If cnx.DevolverCAMPO(Me.Name, "select compuesto from articulo where id_articulo = " & IDArticulo & "; ") = 1 Then
            Dim Rango As String = cnx.DevolverCAMPO(Me.Name, "select rango from articulorangoproduccion where id_articulo  = " & IDArticulo & " and status=1;")
            If Rango.Length > 0 Then
                Return RecorrerCompuestos(IDArticulo, Rango)
            Else
                Return RecorrerCompuestos(IDArticulo)
            End If
        Else
            ' Takes the newest active price by fechaalta. The query itself turns a null price into
            ' 0, and the length check covers the case where there is no price row at all.
            Dim PrecioUnitario = cnx.DevolverCAMPO(Me.Name, "select  if(preciounitario is null, 0, preciounitario) as costo from compraprecioarticulo cpa where cpa.id_articulo = " & IDArticulo & "  /*and  cantidad >0*/ and status = 1 order by fechaalta desc limit 1  ; ")
            If PrecioUnitario.Length > 0 Then
                Return CDec(PrecioUnitario)
            Else
                Return 0S
            End If
        End If
    End Function

    ''' <summary>
    ''' Computes the cost of one unit of a compound. Its direct ingredients are split into simple
    ''' ones and compound ones. TieneCompuesto expands the compounds level by level into simple
    ''' ingredients, and only the simple ingredients' costs are summed. Example: a line of 2 at
    ''' price 3 with rango 2 costs (3 × 2) / 2 = 3.
    ''' </summary>
    Private Function RecorrerCompuestos(ByVal iID_ARTICULO As Integer, Optional ByVal Rango As Decimal = 1D) As Decimal
        Dim mCostoTotal As Decimal
        Dim mReader As MySqlDataReader
        Dim Start As Integer = 0
        mCostoTotal = 0S
        ' Makes sure both scratch tables have their columns before any rows are added.
        CrearDataTableArticulo()
        CrearDataTableCompuestos()
        With cnx
            mReader = .consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, c.cantidad / " & Rango & " as cantidad, u.unidad, " & _
                                " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo /*and  cantidad >0*/ and status = 1 order by fechaalta desc limit 1) is null, 0.00," & _
                                " (select preciounitario from  compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo   and status = 1 order by fechaalta desc limit 1) * c.cantidad) / " & Rango & " as costo," & _
                                " a.compuesto   from compuestodetalle c " & _
                                " inner join articulo a on (a.id_articulo = c.id_articulo) " & _
                                "  left join unidad u on (a.id_unidad = u.id_unidad)  where c.id_articulocompuesto=" & iID_ARTICULO & " and a.status=1 and c.status=1;")
            If mReader.HasRows Then
                While (mReader.Read())
                    ' Column 7 is the ingredient's compuesto flag. A compound's own cost is not
                    ' added directly, because its ingredients are costed when it is expanded.
                    If mReader.GetValue(7) = 0 Then
                        ArticuloTable.Rows.Add(mReader.GetValue(0), mReader.GetValue(1), mReader.GetValue(2), mReader.GetValue(3), mReader.GetValue(4), mReader.GetValue(5), mReader.GetValue(6), mReader.GetValue(7))
                    Else
                        CompuestosTable.Rows.Add(mReader.GetValue(0), mReader.GetValue(1), mReader.GetValue(2), mReader.GetValue(3), mReader.GetValue(4), mReader.GetValue(5), mReader.GetValue(6), mReader.GetValue(7))
                    End If
                End While
            End If

            mReader.Close()
            .Desconectar()
        End With

        ' TieneCompuesto must run before the sum, so that the ingredients of nested compounds are
        ' already in ArticuloTable.
        TieneCompuesto()

        For Each Row As DataRow In ArticuloTable.Rows
            ' CostoUnitario unidades = Costo Unitario Total Actual de Ingredientes(resolver compuestos)

            mCostoTotal = mCostoTotal + Row(6)
        Next
        ' The tables are cleared after summing so the next call, for example for the next
        ' ingredient in Producir, starts empty.
        ArticuloTable.Rows.Clear()
        CompuestosTable.Rows.Clear()
        Return mCostoTotal ' Este es el costo Unitario del Compuesto
    End Function

    ''' <summary>
    ''' Expands the compound rows of CompuestosTable from Inicio to the end. Simple ingredients go
    ''' into ArticuloTable and nested compounds are appended to CompuestosTable. It then calls
    ''' itself starting at the first appended row, so each compound row is expanded exactly once.
    ''' </summary>
    Private Sub TieneCompuesto(Optional ByVal Inicio As Integer = 0)
        Dim fin As Integer
        Dim mReader As MySqlDataReader
        If CompuestosTable.Rows.Count > 0 Then


            fin = CompuestosTable.Rows.Count
            ' The end index is fixed before the loop, so rows appended during the loop are left
            ' for the recursive call.
            For digit As Integer = Inicio To fin - 1
                Dim Rango As String = cnx.DevolverCAMPO(Me.Name, "select rango from articulorangoproduccion where id_articulo  = " & CompuestosTable.Rows(digit)(2) & " and status=1;")
                ' Factor is the compound's required quantity divided by its active rango, or by 1
                ' when it has none. Example: a quantity of 0.5 with rango 2 gives 0.25, so an
                ' ingredient line of 4 becomes 1.
                Dim Factor As Decimal = CDec(CompuestosTable.Rows(digit)(4)) / If(Rango.Length > 0, CDec(Rango), 1D)

                ' Both the quantity and the cost of each ingredient are scaled by Factor.
                mReader = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, c.cantidad * " & Factor & " as cantidad, u.unidad, " & _
                                         " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo /*and  cantidad >0*/ and status = 1 order by fechaalta desc limit 1) is null, 0.00," & _
                                         " (select preciounitario from  compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo /*and  cantidad >0*/ and status = 1 order by fechaalta desc limit 1) * c.cantidad) * " & Factor & " as costo," & _
                                         " a.compuesto   from compuestodetalle c " & _
                                         " inner join articulo a on (a.id_articulo = c.id_articulo) " & _
                                         "  left join unidad u on (a.id_unidad = u.id_unidad)  where c.id_articulocompuesto=" & CompuestosTable.Rows(digit)(2) & " and a.status=1 and c.status=1;")
                If mReader.HasRows Then
                    While (mReader.Read())
                        ' Nested compounds are queued for the next pass instead of being added to
                        ' the cost.
                        If mReader.GetValue(7) = 1 Then
                            CompuestosTable.Rows.Add(mReader.GetValue(0), mReader.GetValue(1), mReader.GetValue(2), mReader.GetValue(3), mReader.GetValue(4), mReader.GetValue(5), mReader.GetValue(6), mReader.GetValue(7))
                        Else
                            ArticuloTable.Rows.Add(mReader.GetValue(0), mReader.GetValue(1), mReader.GetValue(2), mReader.GetValue(3), mReader.GetValue(4), mReader.GetValue(5), mReader.GetValue(6), mReader.GetValue(7))
                        End If
                    End While
                End If
                mReader.Close()
                cnx.Desconectar()
            Next
            ' Recursion happens only when this pass added new compound rows. It starts at the old
            ' count, so no compound row is expanded twice.
            If fin < CompuestosTable.Rows.Count Then
                TieneCompuesto(fin)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows today's conversions for the selected branch: the conversion-type movements whose
    ''' details are flagged CONVERSION=1.
    ''' </summary>
    Private Sub MostrarConversion()
        DataGridConversionHistorico.DataSource = cnx.DataTable(" select im.fechaalta as FECHA,a.nombre AS ARTICULOCONVERSION, imd.CANTIDAD AS CANTIDADCONVERSION from inventariomovimiento im " & _
                                                               " inner join inventariomovimientodetalle imd on (im.id_inventariomovimiento = imd.id_inventariomovimiento and im.id_sucursal = imd.ID_SUCURSAL)  " & _
                                                               " inner join articulo a on (a.id_articulo = imd.id_articulo)  " & _
                                                               " where date(im.fechaalta)=date(now()) " & _
                                                               " and id_tipomovimientoinventario = (select id_tipomovimientoinventario from tipomovimientoinventario where conversion=1 and status=1) " & _
                                                               " and imd.CONVERSION=1 and im.id_sucursal = " & ComboArea.SelectedValue & " and im.status=1; ")
    End Sub

    Private Sub txtDetalles_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDetalles.KeyPress
        funciones.nom_KeyPress(sender, e)
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts. Esc closes the form, while F1, F5 and F9 click their buttons only when
    ''' those buttons are enabled and visible.
    ''' </summary>
    Private Sub FormConversionArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : TSSalir.PerformClick()
            Case Keys.F1 : If TSInsertar.Enabled = True And TSInsertar.Visible = True Then : TSInsertar.PerformClick() : Exit Sub
                End If
            Case Keys.F5 : If TSBuscar.Enabled = True And TSBuscar.Visible = True Then : TSBuscar.PerformClick() : Exit Sub
                End If
            Case Keys.F9 : If TSVenta.Enabled = True And TSVenta.Visible = True Then : TSVenta.PerformClick() : Exit Sub
                End If
        End Select
        ' The Exit Sub statements above mean this check is only reached for Esc and for keys that
        ' have no shortcut.
        If e.KeyCode = Keys.Escape Then : gbConversionDia.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reloads the daily history on every click, then toggles the panel's visibility.
    ''' </summary>
    Private Sub btnConversionDia_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        MostrarConversion()
        If gbConversionDia.Visible = True Then : gbConversionDia.Visible = False
        Else : gbConversionDia.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the internal sales form only after the inventory-capture and operating-hours checks
    ''' succeed and pararOperaciones returns False.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles TSVenta.Click
        'validacion horario laboral
        If Not Inventario.fnInventarioCapturado(Me.Name, IDSucursal, NombreSucursal) Then : Exit Sub
        End If
        ' Any failed check stops here, before the sales form opens.
        If Not Inventario.checarHoraOperacion(Me.Name, IDSucursal, "") Then
            Exit Sub
        End If
        If Not Inventario.pararOperaciones(Me.Name, IDSucursal, "") Then
            frmVentasInternasV2.ShowDialog()
        End If
    End Sub
End Class
