Imports MySql.Data.MySqlClient
''' <summary>
''' Form that converts stock of one base article into its linked conversion articles for a selected
''' branch. The conversion is written as inventory movements, a conversion header with detail rows,
''' an optional production of the converted article from its components, and an optional waste
''' (merma) movement. It also computes the waste percentage shown while the user edits quantities.
''' </summary>
Public Class FormConversion
    ''' <summary>
    ''' Helper instances are created once per form and reused by every handler, so any property set
    ''' on them persists between calls.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    Dim venta As New ClassVenta
    ''' <summary>
    ''' Shared inventory helper: Alta, Producir and the search handlers all set its properties
    ''' (branch, article, quantities, movement ids) before calling its methods, so each call sees
    ''' whatever the previous step left in it.
    ''' </summary>
    Dim Inventario As New ClassInventario
    Dim compra As New ClassCompra
    ''' <summary>
    ''' When True, the next txtNombreArticulo_TextChanged skips the autocomplete search; that
    ''' handler resets it to False at the end of every run, so one assignment suppresses exactly one
    ''' search.
    ''' </summary>
    Public Busqueda As Boolean = False
    ''' <summary>
    ''' Holds the grid's current text editor, assigned in DataGridConversion_EditingControlShowing,
    ''' so that cellTextBox_KeyPress receives the keys typed into grid cells.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl

    ''' <summary>
    ''' Autocomplete helper bound to txtNombreArticulo and DataGridBusquedaCodigo in the Load
    ''' handler; its grid is refilled on every name change.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    ''' <summary>
    ''' Scratch tables for the cost roll-up: ArticuloTable collects non-composite components and
    ''' CompuestosTable collects composite ones still to be expanded; RecorrerCompuestos empties
    ''' both after each use.
    ''' </summary>
    Dim ArticuloTable As New DataTable("Articulo")
    Dim CompuestosTable As New DataTable("Articulo")

    Private Sub FormConversion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The autocomplete helper is created and attached here at load time, before
        ' txtNombreArticulo_TextChanged can use it.
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 41
        End With

    End Sub

    Private Sub FormConversion_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' Permissions are applied and the form is cleared (which also fetches the next folio)
        ' before the branch list is filled.
        perfil.PermisosVentana(Me)
        Limpiar()

        ' With Servidor = 1 the combo lists every active branch whose venta flag is 0; otherwise
        ' only the current session branch IDSucursal is offered.
        If Servidor = 1 Then
            cnx.LlenarCombo("select * from sucursal where venta = 0 /*and administrativo= 0*/" _
                            & " and status=" & 1 & ";", ComboArea, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select * from sucursal where id_sucursal=" & IDSucursal & ";", ComboArea, "nombre", "id_sucursal")
        End If
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

#Region "Alta de conversion"
    ''' <summary>
    ''' The Boolean result of Alta is not used here; any error message is shown inside Alta itself.
    ''' </summary>
    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        Alta()

    End Sub

    ''' <summary>
    ''' Saves a conversion. Once the user confirms and an article, name and total are present, it
    ''' opens one inventory movement of the conversion type. For each grid row with a positive base
    ''' quantity it writes an outbound detail for the base article, an inbound detail for the
    ''' converted article (produced from components first when applicable) and a conversiondetalle
    ''' row. A separate waste movement is added when merma was typed.
    ''' </summary>
    Private Function Alta() As Boolean
        Try
            Dim r As Integer
            ' Nothing is saved unless the confirmation returns Ok; in that case the method still
            ' reaches Return True.
            If funciones.MensajeRespuesta("¿Desea dar Conversión a los articulos?") = MsgBoxResult.Ok Then
                ' Validation only checks that the three boxes are non-empty; the grid rows
                ' themselves are filtered later by their base quantity.
                If txtIDArticulo.Text.Length > 0 And txtNombreArticulo.Text.Length > 0 And txtSumaTotal.Text.Length > 0 Then
                    Dim IdInventarioMovimiento As Integer
                    ' Picks the movement type whose conversion flag is 1; the returned field text
                    ' is converted implicitly to Integer.
                    Dim iTIPOMOVIMIENTOINVENTARIO As Integer = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where conversion = 1;")
                    With Inventario
                        .iID_TIPOMOVIMIENTOINVENTARIO = iTIPOMOVIMIENTOINVENTARIO
                        ' Inventory movements use the branch chosen in ComboArea, while the
                        ' conversion and conversiondetalle rows below are stored with the session
                        ' branch IDSucursal.
                        .iID_SUCURSAL = ComboArea.SelectedValue
                        'folio, folioFabricante, iCliente, Fecha, sTipo, iPagado, sTipoMov
                        IdInventarioMovimiento = .AltaMovimientoInventario("", "", 0, "", 1, 0)
                        Dim decMerma As Decimal
                        If txtMerma.Text.Length > 0 Then
                            ' The text is converted implicitly to Decimal; txtMerma_KeyPress
                            ' limits typing to digits and one point, so a typed value normally
                            ' converts.
                            decMerma = txtMerma.Text
                        Else
                            decMerma = 0
                        End If
                        Dim decPorcentajeMerma As Decimal
                        If txtPorcentajeMerma.Text.Length > 0 Then
                            decPorcentajeMerma = txtPorcentajeMerma.Text
                        Else
                            decPorcentajeMerma = 0
                        End If

                        ' The header insert is passed True and its return value r is later stored
                        ' as ID_CONVERSION in every detail row, linking the details to this
                        ' header.
                        Dim decTotal As Decimal
                        If txtSumaTotal.Text.Length > 0 Then
                            decTotal = txtSumaTotal.Text
                        Else
                            decTotal = 0
                        End If
                        'Guardamos los detalles
                        r = cnx.manipuladorDatos("insert into conversion set " & _
                                        " ID_SUCURSAL = " & IDSucursal & "," & _
                                        " TOTAL = " & decTotal & "," & _
                                        " ID_USUARIO = " & IDUsuario & "," & _
                                        " ID_USUARIOSUCURSAL = " & IDUsuarioSucursal & "," & _
                                        " FECHAALTA = now()," & _
                                        " MERMA = " & decMerma & "," & _
                                        " PORCENTAJEMERMA = " & decPorcentajeMerma & "," & _
                                        " STATUS = 1 ;", True)

                        ' Rows whose base quantity is 0 are skipped entirely: no inventory detail
                        ' and no conversiondetalle row is written for them.
                        For Each Row As DataGridViewRow In DataGridConversion.Rows
                            ' CellEndEdit writes 0 into a blank quantity cell, so the comparison
                            ' works on a number rather than on an empty cell.
                            If Row.Cells.Item("CANTIDAD1").Value > 0 Then
                                'Disminuimos la materia prima
                                .iID_INVENTARIOMOVIMIENTO = IdInventarioMovimiento
                                .iID_ARTICULO = Row.Cells.Item("ID_ARTICULO1").Value
                                .dCANTIDAD = Row.Cells.Item("CANTIDAD1").Value
                                ' The total quantity mirrors the quantity, because each detail
                                ' covers exactly one grid row.
                                .dCANTIDADTOTAL = .dCANTIDAD
                                .iCONVERSION = 1
                                ' Outbound detail for the base article: iCONVERSION is 1 and the
                                ' third argument is True, while the inbound detail further down
                                ' passes iCONVERSION 0 and False.
                                .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                                'Disminuimos la materia prima de la sucursal 
                                .ActualizaDisminuyeInventario()

                                'Damos entrada al articulo convertido uego de convertido
                                .iCONVERSION = 0
                                ' The shared Inventario object is switched from the base article
                                ' to the converted article of the same row.
                                .iID_ARTICULO = Row.Cells.Item("ID_ARTICULO").Value
                                .dCANTIDAD = Row.Cells.Item("CANTIDAD").Value
                                .dCANTIDADTOTAL = Row.Cells.Item("CANTIDAD").Value
                                ' When the converted article is flagged for production, its
                                ' components are consumed and a purchase price is registered so
                                ' that the inbound detail carries a unit cost.
                                If .DevolverProduccion() Then
                                    .iPRODUCCION = 1
                                    ' Producir returns the total component cost for the whole
                                    ' quantity, or 0 if it failed; the Decimal is held here as
                                    ' text.
                                    Dim PRECIOUNITARIO As String = Producir(Row.Cells.Item("ID_ARTICULO").Value, Row.Cells.Item("CANTIDAD").Value, IdInventarioMovimiento, Row.Cells.Item("ID_ARTICULO1").Value)
                                    ' An empty result is turned into 0 so the division below has a
                                    ' number to work with.
                                    If PRECIOUNITARIO.Length = 0 Then PRECIOUNITARIO = 0
                                    ' Unit price is total cost over converted quantity, e.g. a
                                    ' component cost of 50 for a quantity of 10 gives 5; a
                                    ' quantity of 0 gives a price of 0 instead of dividing.
                                    compra.dPRECIOUNITARIO = If(CDec(Row.Cells.Item("CANTIDAD").Value) > 0, PRECIOUNITARIO / Row.Cells.Item("CANTIDAD").Value, 0)
                                    compra.dCANTIDADTOTAL = Row.Cells.Item("CANTIDAD").Value
                                    compra.iID_SUCURSAL = ComboArea.SelectedValue
                                    compra.iID_ARTICULO = Row.Cells.Item("ID_ARTICULO").Value
                                    ' The price record's id is linked to the inbound detail
                                    ' through iID_COMPRAPRECIOARTICULO, together with the unit
                                    ' price just computed.
                                    Dim IDPRECIOARTICULO As Integer = compra.AltaPrecioArticulo("", 1)
                                    .iID_INVENTARIOMOVIMIENTO = IdInventarioMovimiento
                                    .iID_COMPRAPRECIOARTICULO = IDPRECIOARTICULO
                                    .dPRECIOUNITARIO = compra.dPRECIOUNITARIO
                                End If

                                ' Producir overwrites the movement id, article and quantities on
                                ' the shared Inventario, so they are set again here before the
                                ' inbound detail is written.
                                .iID_INVENTARIOMOVIMIENTO = IdInventarioMovimiento
                                .iCONVERSION = 0
                                Dim articuloLigado As String = ""
                                ' If the converted article has a linked article in
                                ' articuloproduccionligado, the stock entry goes to that linked
                                ' article; the conversiondetalle row still records the grid's own
                                ' article id.
                                articuloLigado = cnx.DevolverCAMPO(Me.Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & Row.Cells.Item("ID_ARTICULO").Value & " ")
                                If articuloLigado.Length > 0 Then
                                    .iID_ARTICULO = Integer.Parse(articuloLigado)
                                Else
                                    .iID_ARTICULO = Row.Cells.Item("ID_ARTICULO").Value
                                End If
                                .dCANTIDAD = Row.Cells.Item("CANTIDAD").Value
                                .dCANTIDADTOTAL = Row.Cells.Item("CANTIDAD").Value
                                ' Inbound detail for the converted article, under the same header
                                ' movement as the outbound base detail; the conversiondetalle
                                ' insert that follows stores both quantities and the row's range.
                                .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                                'Guardamos los detalles
                                cnx.manipuladorDatos(" insert into conversiondetalle  set ID_SUCURSAL = " & IDSucursal & ", " &
                                                   " ID_CONVERSION = " & r & ", " &
                                                   " ID_CONVERSIONSUCURSAL =" & IDSucursal & ", " &
                                                   " ID_ARTICULOBASE = " & Row.Cells.Item("ID_ARTICULO1").Value & ", " &
                                                   " CANTIDAD = " & Row.Cells.Item("CANTIDAD1").Value & ", " &
                                                   " TOTAL  = " & Row.Cells.Item("CANTIDAD").Value & ", " &
                                                   " FECHAALTA = now(), " &
                                                   " STATUS = 1, " &
                                                   " ID_ARTICULOCONVERSION = " & Row.Cells.Item("ID_ARTICULO").Value & ", " &
                                                   " RANGO = " & Row.Cells.Item("RANGO").Value & " " & ";", False)

                            End If
                        Next

                        ' Waste is recorded only when merma was typed, as a second movement of the
                        ' type flagged merma = 1 and status = 1.
                        If txtMerma.Text.Length > 0 Then
                            'Damos entrada a la merma
                            Dim IDTIPOMOVIMIENTOMERMA As String = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where merma=1 and status=1;")
                            .iID_TIPOMOVIMIENTOINVENTARIO = IDTIPOMOVIMIENTOMERMA
                            .iID_SUCURSAL = ComboArea.SelectedValue
                            ' The description is built before IdInventarioMovimiento is
                            ' overwritten, so it names the conversion movement rather than the
                            ' waste movement.
                            .sDETALLES = "MERMA DEL ARTICULO " & txtIDArticulo.Text & " DEL MOVIMIENTO: " & IdInventarioMovimiento
                            'folio, folioFabricante, iCliente, Fecha, sTipo, iPagado, sTipoMov
                            IdInventarioMovimiento = .AltaMovimientoInventario("", "", 0, "", 1, 0)
                            .iCONVERSION = 0
                            .iPRODUCCION = 0
                            ' The waste is charged to the base article chosen in the header, not
                            ' to any converted article.
                            .iID_ARTICULO = txtIDArticulo.Text
                            .dCANTIDAD = txtMerma.Text
                            .dCANTIDADTOTAL = txtMerma.Text
                            .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                        End If
                    End With
                    ' After a save the form is cleared and the next folio is fetched, ready for a
                    ' new conversion.
                    Limpiar()
                Else
                    ShowMessage.ShowMsg("Favor de seleccionar un articulo y poner las cantidades correspondientes.", ShowMsgImage.Alert)
                End If
            End If
            ' True is returned for a save, a cancellation or a failed validation alike; only a
            ' MySqlException leads to False.
            Return True
        Catch ex As MySqlException
            ' Any statements that already ran before the exception stay in the database.
            ShowMessage.ShowMsg("No se pudo guardar los detalles de la conversión correctamente", ShowMsgImage.Critical)
            cnx.Log(ex.Message, Me.Name, "Alta()")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Registers the production of Cantidad units of IdArticulo. It creates a production movement,
    ''' lists the recipe components scaled to the quantity, prices each one through EsCompuesto and
    ''' records an outbound detail for every component except the base article. It returns the
    ''' summed component cost, or 0 when any exception occurs.
    ''' </summary>
    Public Function Producir(ByVal IdArticulo As Integer, ByVal Cantidad As Decimal, IDInventarioMovimiento As Integer, IDArtBase As Integer) As Decimal
        Dim articuloLigado As String = ""
        Dim idInventarioProduccion As Integer
        Dim rs As MySqlDataReader
        Dim SumaPrecio As Decimal = 0
        Dim Parcial As Integer
        Try
            ' A new table is created on every call, so each production starts with an empty
            ' component list.
            Dim ProduccionTable As New DataTable("ProduccionTable")
            If Not ProduccionTable.Columns.Contains("ID_ARTICULO") Then
                With ProduccionTable
                    ' All three columns are strings, so the quantity and price arithmetic below
                    ' relies on implicit conversion.
                    .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                    .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                    .Columns.Add("PRECIO", Type.GetType("System.String"))
                End With
            Else
                ProduccionTable.Rows.Clear()
            End If

            With Inventario
                ' Switches the shared inventory object to the production movement type before the
                ' production movement is created.
                .iID_TIPOMOVIMIENTOINVENTARIO = .DevolverIDproduccion

                articuloLigado = cnx.DevolverCAMPO(Me.Name, "select id_articuloligado from articuloproduccionligado where id_articuloproduccion = " & IdArticulo & " ")
                ' As in Alta, a linked article, when present, replaces the requested one as the
                ' article being produced.
                If articuloLigado.Length > 0 Then
                    .iID_ARTICULO = Integer.Parse(articuloLigado)
                Else
                    .iID_ARTICULO = IdArticulo
                End If
                .iID_SUCURSAL = ComboArea.SelectedValue
                .dCANTIDAD = Trim(Cantidad)

                ' The left join with ifnull gives a range of 1 when the article has no active
                ' range row, so the division in the component query never uses a missing value.
                Dim rango As Decimal = cnx.DevolverCAMPO(Me.Name, "select ifnull(rango,1) from articulo a " &
                                            "left join articulorangoproduccion ar on (a.id_articulo = ar.id_Articulo) " &
                                            "where a.id_articulo=" & IdArticulo & " and ifnull(ar.status,1)=1 ")
                .dRango = Trim(rango)

                ' GuardarProduccion returns a value that is passed as the third argument of
                ' AltaMovimientoInventario for the production movement.
                Parcial = .GuardarProduccion(0)
                .sDETALLES = "PRODUCCIÓN DE CONVERSION CON ID: " & IDInventarioMovimiento & " DEL ARTICULO: " & IdArticulo
                idInventarioProduccion = .AltaMovimientoInventario("", "produccion", Parcial, "", 1, 0)

                ' Each component quantity is scaled from the recipe to the requested amount: a
                ' recipe line of 2 with range 4, producing 10, gives (2 / 4) * 10 = 5.
                rs = cnx.consulta(" select c.id_articulo, " & _
                                  " (cantidad / " & rango & ") * " & Cantidad & " as cantidad" & _
                                  " from compuestodetalle c " & _
                                  "    inner join  articulo a on (a.id_articulo = c.id_articulo) " & _
                                  "   where c.id_articulocompuesto =" & IdArticulo & "  " & _
                                  " and c.status=" & 1 & " /*and c.id_articulo<>" & IDArtBase & "*/;")

                If rs.HasRows Then
                    While rs.Read()
                        ProduccionTable.Rows.Add(rs.GetValue(0), rs.GetValue(1), 0)
                    End While
                End If
                ' The reader is closed and the connection released before EsCompuesto runs its own
                ' queries, because a MySQL connection allows only one open reader at a time.
                rs.Close()
                cnx.Desconectar()

                'recorremos y revisamos si es compuesto cada artículo de la producción
                For Each dr As DataRow In ProduccionTable.Rows
                    ' Column 2 becomes the line cost: EsCompuesto's unit cost times the scaled
                    ' quantity, e.g. 3.5 * 5 = 17.5.
                    dr(2) = (EsCompuesto(dr(0)) * dr(1))

                Next


                For Each dr As DataRow In ProduccionTable.Rows
                    ' The line costs are summed into the value returned to Alta.
                    SumaPrecio += dr(2)
                Next

                For Each dr As DataRow In ProduccionTable.Rows
                    'AGREGAR EL ARTICULO CREADO

                    .iID_ARTICULO = dr(0)
                    ' Makes sure the component has an inventory row in the selected branch,
                    ' creating one with zero stock and default settings when missing, before a
                    ' movement detail is written for it.
                    If Not cnx.devolverRegistro(Me.Name, " select * from inventario where id_articulo = " & dr(0) & " " &
                                          " and id_sucursal = " & ComboArea.SelectedValue & ";") Then
                        cnx.manipuladorDatos(" insert into inventario set  id_articulo = " & dr(0) & ", " &
                                         " id_sucursal = " & ComboArea.SelectedValue & ", " &
                                         " existencia= 0,id_tiposalida=1,reorden=1,minimo=1,maximo=1,status=1,fechaalta=now(),recordar=0 ;", False)
                    End If

                    'AGREGAMOS AL DETALLE EL ARTÍCULO ORIGINAL - PARA LLEVAR EL CONTROL DE KARDEX
                    .iID_INVENTARIOMOVIMIENTO = idInventarioProduccion
                    ' The scaled component quantity is what leaves stock for this production.
                    .dCANTIDAD = dr(1)
                    .dCANTIDADTOTAL = .dCANTIDAD
                    .iPRODUCCION = 0
                    'Agregamos al movimiento el artículo utilizado para la producción
                    If .iID_ARTICULO <> IDArtBase Then .AltaDetallesMovimientoInventario("", 0, True, "", "", 1, "", "")
                Next
            End With
        Catch ex As MySqlException
            ' Failures are logged and 0 is returned, which Alta then turns into a unit price of 0.
            cnx.Log(ex.Message, "FormProduccion", "Producir")
            Return 0
        Catch ex As Exception
            cnx.Log(ex.Message, "FormProduccion", "Producir")
            Return 0
        End Try
        Return SumaPrecio
    End Function


    Private Sub AgregarArticulo()
        ' RecorrerControles runs the field checks over GroupArticulos and reports through the
        ' shared validar flag.
        funciones.RecorrerControles(GroupArticulos, True)


        'validamos los campos obligatorios comprobando que la variable de validacion este vacia
        If validar = True Then
            ' The flag is reset before leaving so that the next check does not start already
            ' failed.
            validar = False
            Exit Sub
        End If

        Try

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AgregarArticulo")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarArticulo")
        End Try
    End Sub
#End Region

#Region "Boton nuevo"

    ''' <summary>
    ''' Resets the form for a new conversion: fetches the next folio from the conversion table,
    ''' empties the grid and the text boxes, and puts focus on the article name.
    ''' </summary>
    Private Sub Limpiar()
        Try
            txtFolio.Text = cnx.ultimo_id("conversion", "lannenexadministrativo")
            txtFolio.Enabled = False
            DataGridConversion.Rows.Clear()
            ' Emptying the name raises txtNombreArticulo_TextChanged, which calls Limpiar once
            ' more; on that pass the name is already empty, so the text does not change and the
            ' chain stops.
            txtNombreArticulo.Text = ""
            txtSumaTotal.Text = ""
            txtUnidad.Text = ""
            txtMerma.Text = ""
            txtUnidadMerma.Text = ""
            txtNombreArticulo.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Limpiar")
        End Try
    End Sub
    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        Try
            ' The folio is fetched here and fetched again inside Limpiar.
            txtFolio.Text = cnx.ultimo_id("conversion", "lannenexadministrativo")
            txtFolio.Enabled = False
            ' AccessibleName is 1 only while Limpiar runs and is set back to 0 right after it.
            txtFolio.AccessibleName = 1
            Limpiar()
            txtFolio.AccessibleName = 0

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")
        End Try
    End Sub
#End Region

#Region "Bloque Busqueda articulo y cargar conversion"
    Private Sub btnBusquedaArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaArticulo.Click
        Try
            ' The search lists only articles available for conversion in the branch selected in
            ' ComboArea.
            Inventario.iID_SUCURSAL = ComboArea.SelectedValue
            ClassBusquedas.MuestraInventario(Inventario.DataArticuloConversion(""), txtIDArticulo, txtNombreArticulo, 0, 1, Me, 5)
            ' The conversion rows are loaded only when the search filled the article id, after
            ' which focus moves to the waste box.
            If txtIDArticulo.Text.Length > 0 Then
                MostrarArticulosConversion()
                txtMerma.Focus()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBusquedaArticulo_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the conversion grid with every active conversion target of the article in
    ''' txtIDArticulo that has an inventory row in the selected branch. Quantities and range start
    ''' at 0 for the user to fill in.
    ''' </summary>
    Public Sub MostrarArticulosConversion()
        DataGridConversion.Rows.Clear()
        txtMerma.Text = ""

        ' Integer.Parse throws when the id text is empty or not a number, so callers check that
        ' the box has text before calling.
        Dim idArticulo As Integer = Integer.Parse(txtIDArticulo.Text)
        txtUnidad.Text = cnx.DevolverCAMPO(Me.Name, "select unidad from articulo a inner join unidad u on (a.id_unidad = u.id_unidad) where id_articulo = " & idArticulo & " ")
        ' Waste is measured in the base article's unit, so both unit boxes show the same value.
        txtUnidadMerma.Text = txtUnidad.Text

        Dim rsArticulosConversion As MySqlDataReader = cnx.consulta(" select a.id_articulo,a.nombre,u.unidad,a2.nombre " &
                                                                    " from articuloconversion ac " &
                                                                    " inner join articulo a on (a.id_articulo = ac.id_articuloconvertir) " &
                                                                    " inner join articulo a2 on (a2.id_articulo = ac.id_articulo) " &
                                                                    " inner join unidad u on (u.id_unidad = a.id_unidad) " &
                                                                    " inner join inventario i on (a.id_articulo = i.id_articulo ) " &
                                                                    " where ac.status=" & 1 & " and ac.id_articulo=" & idArticulo &
                                                                    " and i.id_sucursal = " & ComboArea.SelectedValue & "; ")
        If rsArticulosConversion.HasRows Then
            While rsArticulosConversion.Read
                ' Values are added by position: base id, base name, first quantity, target id,
                ' target name, second quantity, unit, range; the two quantities land in columns 2
                ' and 5, the only columns whose keys cellTextBox_KeyPress filters.
                DataGridConversion.Rows.Add(txtIDArticulo.Text, rsArticulosConversion.GetValue(3), 0, rsArticulosConversion.GetValue(0), rsArticulosConversion.GetValue(1), 0, rsArticulosConversion.GetValue(2), 0)
            End While

        End If
        ' The reader is closed and the connection released so that later queries can use the
        ' connection.
        rsArticulosConversion.Close()
        cnx.Desconectar()
    End Sub

#End Region

#Region "Funciones Generales"
    Private Sub txtCantidadConversion_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        funciones.SoloNumeros(e)
    End Sub
    Private Sub txtFolio_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFolio.KeyPress
        funciones.SoloNumeros(e)
    End Sub
    Private Sub txtIDArticulo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIDArticulo.KeyUp
        ' F1 in the id box opens the same search as the search button.
        If e.KeyCode = Keys.F1 Then btnBusquedaArticulo_Click(sender, e)
    End Sub

    Private Sub txtMerma_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMerma.KeyPress
        ' The waste box gets, in order, the TAB handling, the digits-only filter and the
        ' single-point filter.
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtMerma.Text, e)
    End Sub


    Private Sub DataGridConversion_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridConversion.CurrentCellDirtyStateChanged
        ' Committing on every change puts the typed value into the cell right away instead of only
        ' when the cell loses focus.
        If DataGridConversion.IsCurrentCellDirty Then
            DataGridConversion.CommitEdit(DataGridViewDataErrorContexts.Commit)

        End If
    End Sub

    Private Sub DataGridConversion_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridConversion.EditingControlShowing
        Try
            ' TryCast gives Nothing for editors that are not text boxes, and cellTextBox then
            ' raises no key events.
            cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)

            Dim defaultStyle As DataGridViewCellStyle = e.CellStyle
            With defaultStyle
                ' The editing cell is shown in bold size 10 on a beige background while it is
                ' being edited.
                .Font = New Font(defaultStyle.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridPedidos_EditingControlShowing")
        End Try
    End Sub

    ''' <summary>
    ''' After a cell edit the row's range is recomputed as first quantity divided by second
    ''' quantity, e.g. 12 / 3 = 4.0000 at four decimals, and the totals are refreshed.
    ''' </summary>
    Private Sub DataGridConversion_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridConversion.CellEndEdit
        Dim row As DataGridViewRow
        row = DataGridConversion.CurrentRow
        Dim cantidadDadaEntrada, cantidadConvertida As Decimal
        cantidadDadaEntrada = 1
        cantidadConvertida = 1
        Dim rango As Decimal = 0
        ' A blank cell is written back as 0 so that later sums and comparisons see a number.
        If Trim(row.Cells.Item("CANTIDAD1").Value) <> "" Then cantidadDadaEntrada = Trim(row.Cells.Item("CANTIDAD1").Value) Else row.Cells.Item("CANTIDAD1").Value = 0
        If Trim(row.Cells.Item("CANTIDAD").Value) <> "" Then cantidadConvertida = Trim(row.Cells.Item("CANTIDAD").Value) Else row.Cells.Item("CANTIDAD").Value = 0
        ' A zero quantity gives a range of 0 instead of dividing by zero.
        If cantidadDadaEntrada = 0 Or cantidadConvertida = 0 Then
            row.Cells.Item("RANGO").Value = 0
        Else
            row.Cells.Item("RANGO").Value = Format(cantidadDadaEntrada / cantidadConvertida, "######0.0000")
        End If

        ' Totals and the waste percentage follow every cell edit.
        MostrarCantidadesTotal()
    End Sub

    Private Sub txtMerma_Leave(sender As Object, e As System.EventArgs) Handles txtMerma.Leave
        ' Leaving the waste box refreshes the totals, because the waste is part of the total.
        MostrarCantidadesTotal()
    End Sub
    ''' <summary>
    ''' The total is the sum of every row's first quantity plus the waste: rows of 10 and 5 with
    ''' waste 1 give 16.
    ''' </summary>
    Private Sub MostrarCantidadesTotal()

        Dim SumaGrid As Decimal = 0
        For Each row As DataGridViewRow In DataGridConversion.Rows
            SumaGrid += row.Cells.Item("CANTIDAD1").Value
        Next
        ' The waste text is converted implicitly to Decimal and added only when it is present.
        If txtMerma.Text.Length > 0 Then SumaGrid += txtMerma.Text
        txtSumaTotal.Text = SumaGrid
        ' The percentage depends on the new total, so it is recomputed last.
        CalcularMerma()
    End Sub

    ''' <summary>
    ''' Se calcula el porcentaje de merma en la conversion
    ''' </summary>
    Private Sub CalcularMerma()
        ' The waste percentage is waste * 100 / total at three decimals: waste 1 over total 16
        ' gives 6.250. With no total or a total of 0 the percentage box is left as it was, and an
        ' empty waste box sets it to 0.
        If txtSumaTotal.Text.Length > 0 Then
            If CDec(txtSumaTotal.Text) > 0 Then
                If txtMerma.Text.Length > 0 Then
                    txtPorcentajeMerma.Text = Format(CDec(txtMerma.Text) * 100 / CDbl(txtSumaTotal.Text), "######0.000")
                Else
                    txtPorcentajeMerma.Text = 0
                End If
            End If
        End If
    End Sub

    Private Sub ComboArea_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboArea.SelectionChangeCommitted
        ' Switching branch clears the form, because the grid rows were loaded for the previous
        ' branch's inventory.
        Limpiar()
    End Sub

    'Validación de datos en la tabla
    Private Sub cellTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cellTextBox.KeyPress
        ' Key filter for the two quantity columns (indexes 2 and 5): only digits, control keys and
        ' a single point get through, a point typed first becomes "0.", and typing over a fully
        ' selected text replaces it.
        Dim currentCol As Integer = DataGridConversion.CurrentCell.ColumnIndex
        Dim currentTextBox As TextBox = TryCast(sender, TextBox)

        Try
            If currentCol = 2 Or currentCol = 5 Then


                ' Without a text box there is nothing to check, so the key is rejected.
                If (currentTextBox Is Nothing) Then
                    e.Handled = True
                    Exit Sub
                End If
                Dim decimalSeparator As String = Nothing
                Dim okKey As Boolean
                Dim checkDecimals As Boolean
                Select Case e.KeyChar
                    Case "."c
                        decimalSeparator = "."

                        ' No permitir cuando la primer tecla sea el punto decimal
                        If currentTextBox.TextLength = 0 Then
                            ' A leading point is replaced by sending "0" and "." as keystrokes, so
                            ' ".5" ends up as "0.5"; the original key is discarded.
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" & decimalSeparator & "}")
                            e.Handled = True
                            Exit Sub
                        End If

                        checkDecimals = True
                        okKey = True

                    Case Else
                        ' Digits and control keys such as backspace pass; any other character is
                        ' swallowed.
                        okKey = Char.IsDigit(e.KeyChar()) OrElse Char.IsControl(e.KeyChar())
                        If (okKey) Then
                            okKey = True
                        Else
                            e.Handled = True
                            Exit Sub
                        End If
                End Select

                ' Reemplazar el texto completo
                If okKey And (currentTextBox.SelectionLength = currentTextBox.TextLength) Then
                    currentTextBox.Text = String.Empty
                End If

                If (checkDecimals) Then
                    ' Solo se permite un simbolo decimal
                    ' No se permite el punto decimal para la primera tecla presionada
                    If (currentTextBox.Text.Length <= 0) And (decimalSeparator = ".") Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" & decimalSeparator & "}")
                        e.Handled = True
                        Exit Sub
                        ' Solo se permite una ocurrencia del sumbolo decimal
                    ElseIf (currentTextBox.Text.IndexOf(decimalSeparator) >= 0) Then
                        e.Handled = True
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub

    Private Sub validar_Keypress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim currentCol As Integer = DataGridConversion.CurrentCell.ColumnIndex

        If currentCol = 2 Or currentCol = 5 Then
            Dim key As Char = e.KeyChar
            Dim txt As TextBox = DirectCast(sender, TextBox)
            If (Char.IsNumber(key) Or key = ChrW(Keys.Back) Or key = "." And txt.Text.Contains(".") = False) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtNombreArticulo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombreArticulo.KeyPress
        ' The TAB handling applies only once a name has been typed.
        If txtNombreArticulo.Text.Length > 0 Then
            funciones.TAB(e)
        End If
    End Sub

#End Region

#Region "Autocomplete en datagrid form"

    ''' <summary>
    ''' Each change to the name runs the autocomplete: it refills the helper grid with conversion
    ''' articles of the selected branch whose name contains the text, unless Busqueda suppresses it;
    ''' an empty name clears the whole form.
    ''' </summary>
    Private Sub txtNombreArticulo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            If txtNombreArticulo.Text.Length > 0 Then
                If Not Busqueda Then
                    With mClassArticulo
                        If txtNombreArticulo.Text.Length > 0 Then
                            Inventario.iID_SUCURSAL = ComboArea.SelectedValue
                            ' Backslashes and single quotes are doubled so the typed text stays
                            ' inside the SQL string literal of the LIKE filter.
                            .LlenarGrid(Inventario.DataArticuloConversion(" and nombre like '%" & txtNombreArticulo.Text.Replace("\", "\\").Replace("'", "''") & "%'"))
                            .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                            ' The first column of the result grid is hidden.
                            .m_DataGridView.Columns(0).Visible = False
                            .showList()

                        Else
                            txtIDArticulo.Text = ""
                            Busqueda = True
                            txtNombreArticulo.Text = ""

                        End If

                    End With
                End If
            Else
                Limpiar()
            End If
            ' Reset on every run, so a suppression set by Busqueda lasts for a single change only.
            Busqueda = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtNombre_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtNombre_TextChanged")
        End Try
    End Sub


#End Region

#Region "Autocompletar el datagrid"
    ''' <summary>
    ''' Typing while the result grid has focus goes on editing the name: letters, digits and spaces
    ''' are appended and backspace removes the last character, each change rerunning the search
    ''' through TextChanged.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text + e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtNombreArticulo.Text.Length > 0 Then
                    txtNombreArticulo.Text = Mid(txtNombreArticulo.Text, 1, Len(txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub


    Private Sub DataGridBusquedaCodigo_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridBusquedaCodigo.CurrentCellDirtyStateChanged
        ' Committing at once keeps the search grid's cell value in step with the edit.
        If DataGridBusquedaCodigo.IsCurrentCellDirty Then
            DataGridBusquedaCodigo.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
#End Region

#Region "Produccion"
    ''' <summary>
    ''' Builds the column layout once; later calls return early because the columns already exist.
    ''' Index 2 is ID_ARTICULO, 4 CANTIDAD, 6 COSTO and 7 COMPUESTO, positions that
    ''' RecorrerCompuestos and TieneCompuesto read by number.
    ''' </summary>
    Public Sub CrearDataTableArticulo()
        If ArticuloTable.Columns.Contains("ID_ARTICULO") Then
            Return
        End If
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

    End Sub

    ''' <summary>
    ''' Same layout as ArticuloTable, so rows read from the query can go into either table
    ''' unchanged.
    ''' </summary>
    Public Sub CrearDataTableCompuestos()
        If CompuestosTable.Columns.Contains("ID_ARTICULO") Then
            Return
        End If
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
    End Sub


    ''' <summary>
    ''' Función que recibe un ARTÍCULO y devuelve su suma de costos si es un compuesto, si no es un compuesto,
    ''' devuelve su costo registrado.
    ''' </summary>
    ''' <param name="IDArticulo">ARTÍCULO a evaluar</param>
    ''' <returns>Decimal</returns>
    Private Function EsCompuesto(ByVal IDArticulo As Integer) As Decimal

        ' Returns a unit cost: for a composite article the rolled-up component cost from
        ' RecorrerCompuestos, using its active range when one exists; for any other article the
        ' unit price of its newest active purchase price row, or 0 when it has none.
        If cnx.DevolverCAMPO(Me.Name, "select compuesto from articulo where id_articulo = " & IDArticulo & "; ") = 1 Then
            ' The range text is converted implicitly to Decimal when passed; with no active range
            ' RecorrerCompuestos uses its default of 1.
            Dim rango As String = cnx.DevolverCAMPO(Me.Name, "select rango from articulorangoproduccion where id_articulo  = " & IDArticulo & " and status=1;")
            If rango.Length > 0 Then
                Return RecorrerCompuestos(IDArticulo, rango)
            Else
                Return RecorrerCompuestos(IDArticulo)
            End If
        Else
            Dim CostoArticulo As String = cnx.DevolverCAMPO(Me.Name, "select  if(preciounitario is null, 0, preciounitario) as costo" & _
                                                    " from compraprecioarticulo cpa" & _
                                                    " where cpa.id_articulo = " & IDArticulo & " " & _
                                                    " /*and  cantidad >0*/ and status = " & 1 & " order by fechaalta desc limit 1  ; ")


            ' A missing price record gives an empty string, which is turned into 0.
            If CostoArticulo.Length > 0 Then
                Return CostoArticulo
            Else
                Return 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Función recursiva que devuelve la suma de los precios de compra de los artículos que posee.
    ''' </summary>
    ''' <param name="iID_ARTICULO">Entero representando el ID del artículo a evaluar</param>
    ''' <returns>Decimal</returns>
    Private Function RecorrerCompuestos(ByVal iID_ARTICULO As Integer, Optional Rango As Decimal = 1) As Decimal
        ' Costs one unit of a composite article. Its direct components are read with quantity and
        ' cost divided by the range; plain components go to ArticuloTable and composite ones to
        ' CompuestosTable, which TieneCompuesto expands level by level. The result is the sum of
        ' COSTO over the plain components only.
        Dim rs As MySqlDataReader
        Dim cont As Integer = 0

        Dim SumaArticulos As Decimal = 0
        CrearDataTableArticulo()
        CrearDataTableCompuestos()

        ' Component cost is newest active unit price times recipe quantity, divided by the range:
        ' price 10, quantity 2, range 4 gives 5 for one unit.
        rs = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, c.cantidad / " & Rango & " as cantidad, u.unidad, " &
                                                    " if((select preciounitario from compraprecioarticulo cpa where" &
                                                    " cpa.id_articulo = c.id_articulo /*and  cantidad >0*/ and status = 1 order by fechaalta desc limit 1) is null," &
                                                    " 0.00," &
                                                    " (select preciounitario from  compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo   and status = 1" &
                                                    " order by fechaalta desc limit 1) * c.cantidad) / " & Rango & " as costo, a.compuesto  " &
                                                    " from compuestodetalle c " &
                                                    " inner join articulo a on (a.id_articulo = c.id_articulo)  " &
                                                    " left join unidad u on (a.id_unidad = u.id_unidad) " &
                                                    " where c.id_articulocompuesto=" & iID_ARTICULO & " and a.status=" & 1 & " and c.status=" & 1 & ";")

        If rs.HasRows = True Then
            While rs.Read()
                ' Column 7 is the component's compuesto flag and decides which table the row goes
                ' into.
                If rs.GetValue(7) = 0 Then
                    ArticuloTable.Rows.Add(rs.GetValue(0), _
                                   rs.GetValue(1), _
                                   rs.GetValue(2), _
                                   rs.GetValue(3), _
                                   rs.GetValue(4), _
                                   rs.GetValue(5), _
                                   rs.GetValue(6), _
                                   rs.GetValue(7))
                Else
                    CompuestosTable.Rows.Add(rs.GetValue(0), _
                        rs.GetValue(1), _
                        rs.GetValue(2), _
                        rs.GetValue(3), _
                        rs.GetValue(4), _
                        rs.GetValue(5), _
                        rs.GetValue(6), _
                        rs.GetValue(7))
                End If

            End While
        End If
        ' The reader is closed and the connection released before TieneCompuesto issues more
        ' queries.
        rs.Close()
        cnx.Desconectar()
        ' Expansion must finish before the sum, so that components of nested composites are
        ' already in ArticuloTable.
        TieneCompuesto()
        ' Composite rows are not added to the sum; only their plain components are, so no cost is
        ' counted twice.
        For Each dr As DataRow In ArticuloTable.Rows
            SumaArticulos += dr(6)

        Next


        ' Both tables are form fields reused on every call, so they are emptied here; otherwise
        ' rows from one article would be added again to the next one's cost.
        ArticuloTable.Rows.Clear()
        CompuestosTable.Rows.Clear()

        Return SumaArticulos
    End Function

    ''' <summary>
    ''' Expands composite rows level by level. Each pass handles the CompuestosTable rows from
    ''' Inicio up to the count at the start of the pass, appending their components to the two
    ''' tables; if the pass added more composite rows, it calls itself starting at the old count, so
    ''' every row is expanded exactly once.
    ''' </summary>
    Private Sub TieneCompuesto(Optional Inicio As Integer = 0)
        Dim rs As MySqlDataReader
        Dim es As Integer
        If CompuestosTable.Rows.Count > 0 Then
            es = CompuestosTable.Rows.Count
            For cont = Inicio To es - 1
                Dim rango As String = cnx.DevolverCAMPO(Me.Name, "select rango from articulorangoproduccion where id_articulo  = " & CompuestosTable.Rows(cont)(2) & " and status=1;")
                ' Scale factor for the nested recipe: the composite row's own quantity divided by
                ' its active range, or by 1 when it has none, e.g. 0.5 / 2 = 0.25.
                Dim factor As Decimal = CDec(CompuestosTable.Rows(cont)(4)) / If(rango.Length > 0, CDec(rango), 1D)
                ' Child quantity and cost are the recipe values times the factor: a child line of
                ' 4 at price 3 with factor 0.25 gives quantity 1 and cost 3.
                rs = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, c.cantidad * " & factor & " as cantidad, u.unidad, " &
                                                     " if((select preciounitario from compraprecioarticulo cpa where" &
                                                     " cpa.id_articulo = c.id_articulo /*and  cantidad >0*/ and status = 1 order by fechaalta desc limit 1) is null," &
                                                     " 0.00," &
                                                     " (select preciounitario from  compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo /*and  cantidad >0*/ and status = 1" &
                                                     " order by fechaalta desc limit 1) * c.cantidad) * " & factor & " as costo, a.compuesto  " &
                                                     " from compuestodetalle c " &
                                                     " inner join articulo a on (a.id_articulo = c.id_articulo)  " &
                                                     " left join unidad u on (a.id_unidad = u.id_unidad) " &
                                                     " where c.id_articulocompuesto=" & CompuestosTable.Rows(cont)(2) & " and a.status=" & 1 & " and c.status=" & 1 & ";")
                If rs.HasRows = True Then
                    While rs.Read()
                        ' Composite children go back into CompuestosTable for the next pass; plain
                        ' ones go to ArticuloTable to be summed.
                        If rs.GetValue(7) = 1 Then
                            CompuestosTable.Rows.Add(rs.GetValue(0), _
                            rs.GetValue(1), _
                            rs.GetValue(2), _
                            rs.GetValue(3), _
                            rs.GetValue(4), _
                            rs.GetValue(5), _
                            rs.GetValue(6), _
                            rs.GetValue(7))
                        Else
                            ArticuloTable.Rows.Add(rs.GetValue(0), _
                                                  rs.GetValue(1), _
                                                  rs.GetValue(2), _
                                                  rs.GetValue(3), _
                                                  rs.GetValue(4), _
                                                  rs.GetValue(5), _
                                                  rs.GetValue(6), _
                                                  rs.GetValue(7))

                        End If



                    End While
                End If
                ' Each composite row's reader is closed and the connection released before the
                ' next row's range lookup.
                rs.Close()
                cnx.Desconectar()
            Next cont
            ' Recursion continues only while a pass found new composite rows; a pass that finds
            ' none ends the expansion.
            If es < CompuestosTable.Rows.Count Then
                TieneCompuesto(es)
            End If
        End If
    End Sub
#End Region

End Class
