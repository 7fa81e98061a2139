''' <summary>
''' Lets a user build or edit a composite article: pick a parent article flagged compuesto, add
''' component articles with quantities, optionally attach substitution rows chosen in the extras
''' grid, and save the list together with a manual cost. Component rows live in
''' COMPUESTO.ArticuloTable, which is bound to DataGridArticuloCompuesto. Each row carries a
''' substitution id and edited, deleted and from-database flags, and Alta or Modifica turns those
''' flags into insert, update or delete calls on COMPUESTO, walking the grid top to bottom. A
''' suggested cost per component comes from EsCompuesto, which expands nested composites through
''' RecorrerCompuestos and TieneCompuesto in the form's own scratch tables, using each article's
''' latest active purchase price divided by its production range. COMPUESTO's properties serve as
''' shared call parameters, so each caller sets them immediately before the call that reads them.
''' </summary>
Public Class FormAltaCompuestos
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Shared parameter object: iID_ARTICULO, iID_ARTICULOCOMPUESTO, iID_COMPUESTODETALLE and
    ''' Cantidad are assigned just before each COMPUESTO call, and several methods here overwrite
    ''' iID_ARTICULO, so never rely on a value left over from another handler.
    ''' </summary>
    Dim COMPUESTO As New ClassCompuesto
    Dim perfil As New ClassPerfiles
    Public IDArticulo As Integer
    Public INSERTAR As Boolean
    ''' <summary>
    ''' When True, the next TextChanged of either search box skips the lookup; both handlers reset
    ''' it to False afterwards, so it suppresses exactly one search.
    ''' </summary>
    Public Busqueda As Boolean
    Private WithEvents mClassArticulo As BusquedaGrid
    Private WithEvents mClassArticuloCompuesto As BusquedaGrid
    Dim ExtrasTable As New DataTable("ExtraTable")
    ''' <summary>
    ''' Scratch table of leaf (non-composite) components used only by the cost expansion; it is
    ''' separate from COMPUESTO.ArticuloTable, which feeds the grid, and is emptied after every
    ''' expansion.
    ''' </summary>
    Dim ArticuloTable As New DataTable("Articulo")
    ''' <summary>
    ''' Scratch queue of composite components still to be expanded by TieneCompuesto; emptied
    ''' together with ArticuloTable.
    ''' </summary>
    Dim CompuestosTable As New DataTable("Articulo")
    Private Sub FormAltaCompuestos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before limpiar, which binds COMPUESTO.ArticuloTable to the grid and clears its
        ' rows.
        COMPUESTO.CrearDataTableArticulo()
        limpiar()

        ' Iniciar receives the search box and its results grid; txtNombreArticulo_TextChanged
        ' later fills that grid through LlenarGrid and opens it with showList.
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 16
        End With

        'Instancia
        mClassArticuloCompuesto = New BusquedaGrid
        ' Same setup for the component search box, filled by txtArticuloCompuesto_TextChanged.
        With mClassArticuloCompuesto
            .Iniciar(txtArticuloCompuesto, DataGridBusquedaCompuesto)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 17
        End With
        ' Guarded by a column check, so repeated calls leave the table unchanged.
        CrearDataTableExtra()
    End Sub
    Private Sub btnBuscarArticulo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscarArticulo.Click
        Try
            ' The list passed here comes from MostrarArticulosCompuesto(True), with lblID and
            ' txtNombreArticulo as targets; CargarDetallesCompuesto then reloads the component
            ' grid from whatever lblID now holds.
            ClassBusquedas.MuestraArticulo(COMPUESTO.MostrarArticulosCompuesto(True), lblID, txtNombreArticulo, 0, 2, Me, 5, Nothing, 0)
            CargarDetallesCompuesto()
        Catch ex As MySql.Data.MySqlClient.MySqlException

            cnx.Log(ex.Message, Name, "btnBuscarArticulo_Click")
        End Try
    End Sub

    Private Sub btnBuscarDetalleCompuesto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscarDetalleCompuesto.Click
        Try
            ' A parent must be chosen first, because its id is stored in COMPUESTO.iID_ARTICULO
            ' before the component list is requested.
            If Trim(lblID.Text).Length > 0 Then
                COMPUESTO.iID_ARTICULO = CInt(lblID.Text)
                ClassBusquedas.MuestraArticulo(COMPUESTO.MostrarArticulosCompuesto(False), lblIDCompuesto, txtArticuloCompuesto, 0, 1, Me, 5, Nothing, 0)
                ' Fills the unit and, when applicable, the extras grid for the component just
                ' picked.
                Mostrarunidad()
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "btnBuscarDetalleCompuesto_Click")
        End Try
    End Sub
    Private Sub TSSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Close()
    End Sub
    Private Sub MostrarFamilia() '(EXTRAS)
        Dim bebida As Integer = 0, extra As Integer = 0, drs As MySql.Data.MySqlClient.MySqlDataReader

        Try
            ' Without a parent the venta lookup below would get an incomplete query, so it returns
            ' early.
            If Trim(lblID.Text).Length = 0 Then Return
            Dim Venta As Integer = CInt(cnx.DevolverCAMPO(Name, "select venta from articulo where id_articulo = " & lblID.Text & ""))
            ' Extras are offered only when the parent article has venta = 1; otherwise
            ' DataGridCambios keeps whatever it already held.
            If Venta = 1 Then
                ' Reads the extra and bebida flags of the selected component's family; a DBNull
                ' leaves the flag at 0.
                drs = cnx.consulta("select f.extra, f.bebida from articulo a " & _
                 " inner join familia f on (a.id_familia = f.id_familia) " & _
                 " where a.id_articulo = " & lblIDCompuesto.Text & " ")

                If drs.HasRows Then
                    drs.Read()
                    If Not drs.GetValue(0) Is DBNull.Value Then
                        extra = CInt(drs.GetValue(0))
                    End If
                    If Not drs.GetValue(1) Is DBNull.Value Then
                        bebida = CInt(drs.GetValue(1))
                    End If
                End If

                drs.Close()
                cnx.Desconectar()
                ' If either flag is 1, every active article in family 7 or 3 except the component
                ' itself is listed, each starting unselected with quantity 1 and ordered by family
                ' and then name; AgregarCompuesto later reads the checked rows.
                If extra = 1 Or bebida = 1 Then
                    DataGridCambios.DataSource = cnx.DataTable(" select 0 as seleccion, a.id_articulo, a.nombre, 1 as cantidad, unidad  from articulo a  " & _
                    " inner join familia f on (a.id_familia = f.id_familia) " & _
                    " inner join unidad u on (u.id_unidad = a.id_unidad)" & _
                    " where /*(f.extra = 1 or f.bebida = 1) and*/ id_articulo <> " & lblIDCompuesto.Text & " and a.status=1 and f.status = 1 and f.id_familia in (7,3)" & _
                    " ORDER BY f.id_familia,a.NOMBRE; ;")
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "MostrarFamilia()")
        End Try
    End Sub
    Private Sub CrearDataTableExtra() 'EXTRAS 
        Try

            ' Idempotent: the table keeps its columns across calls.
            If ExtrasTable.Columns.Contains("ID_ARTICULO") Then Return

            With ExtrasTable
                .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                .Columns.Add("ID_COMPUESTOBASE", Type.GetType("System.String"))
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "CrearDataTableCompra()")
        End Try

    End Sub
    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub
    Private Sub txtIDArticuloCompuesto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub
    Private Sub txtIDArticulo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        funciones.SoloNumeros(e)
    End Sub
    Private Sub txtIDArticulo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnBuscarArticulo_Click(sender, e)
        End If
    End Sub
    Private Sub txtIDArticuloCompuesto_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F1 Then
            btnBuscarDetalleCompuesto_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Reloads the saved components of the parent in lblID and recomputes their costs; the result
    ''' of the load also decides whether saving goes through Modifica or Alta.
    ''' </summary>
    Public Sub CargarDetallesCompuesto()

        Try
            With COMPUESTO
                ' limpiar() without argument clears only the component group and empties the bound
                ' table before the reload.
                limpiar()
                .iID_ARTICULO = CInt(lblID.Text)
                If (.CargarDetallesCompuesto(DataGridArticuloCompuesto)) Then
                    txtCosto.Text = cnx.DevolverCAMPO(Name, "select costo from articulo where id_articulo = " & lblID.Text & "; ")
                    ' Each row's cost is EsCompuesto's unit cost times a quantity: CANTIDAD for
                    ' main rows, CAMBIO for substitution rows. Example: unit cost 4.5 and quantity
                    ' 2 give COSTO 9.
                    For Each fila As DataGridViewRow In DataGridArticuloCompuesto.Rows
                        If Not fila.Cells("CANTIDAD").Value Is DBNull.Value Then
                            If Not fila.Cells("CANTIDAD").Value Is "" Then
                                fila.Cells("COSTO").Value = EsCompuesto(CInt(fila.Cells("ID_ARTICULO").Value), CDec(fila.Cells("CANTIDAD").Value)) * fila.Cells("CANTIDAD").Value
                            ElseIf Not fila.Cells("CAMBIO").Value Is "" Then
                                fila.Cells("COSTO").Value = EsCompuesto(CInt(fila.Cells("ID_ARTICULO").Value), CDec(fila.Cells("CAMBIO").Value)) * fila.Cells("CAMBIO").Value
                            End If
                        End If
                    Next
                    ' Only rows with an empty CAMBIO and no delete mark count toward the suggested
                    ' total.
                    CostoTotal()
                    ' A parent that already has components is edited, so Guardar is shown;
                    ' otherwise Insertar is shown.
                    MostrarBotones(True)
                Else
                    MostrarBotones(False)
                End If
            End With
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "CargarDetallesCompuesto")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "CargarDetallesCompuesto")
        End Try
    End Sub
    ''' <summary>
    ''' Guardar and Insertar are always shown one at a time, never both.
    ''' </summary>
    Private Sub MostrarBotones(ByVal Mostrar As Boolean)
        TSGuardar.Visible = Mostrar
        TSInsertar.Visible = Not Mostrar
    End Sub
    ''' <summary>
    ''' Inserts every grid row as a new compound, in grid order, then stores the manual cost on the
    ''' parent; nothing is written unless the user confirms.
    ''' </summary>
    Private Sub Alta()
        Dim IDArticuloCompuesto As Integer
        Dim precio As Decimal
        Try
            If funciones.MensajeRespuesta("¿Desea guardar el compuesto?") = MsgBoxResult.Ok Then
                If lblID.Text.Length > 0 Then

                    For Each fila As DataGridViewRow In DataGridArticuloCompuesto.Rows  'Recorremos Grid Compuesto para Guardar
                        With COMPUESTO
                            ' A main row is inserted and its new detail id kept in
                            ' IDArticuloCompuesto for the substitution rows that follow it.
                            If fila.Cells("ID_CAMBIO").Value = 0 Then
                                .iID_ARTICULO = CInt(lblID.Text)
                                .iID_ARTICULOCOMPUESTO = CInt(fila.Cells("ID_ARTICULO").Value)
                                .Cantidad = CStr(fila.Cells("CANTIDAD").Value)
                                IDArticuloCompuesto = .AltaCompuesto()
                            ElseIf fila.Cells("ID_CAMBIO").Value > 0 Then  'GUARDAR EL CAMBIO
                                .iID_COMPUESTODETALLE = IDArticuloCompuesto
                                .iID_ARTICULO = CInt(fila.Cells("ID_CAMBIO").Value)
                                .Cantidad = CStr(fila.Cells("CAMBIO").Value)
                                .AltaCompuestoCambio()
                            End If
                        End With
                    Next

                    precio = 0
                    ' precio stays 0 when the box is empty or does not parse, so the parent's cost
                    ' is then written as 0.
                    If Trim(txtCosto.Text).Length > 0 Then Decimal.TryParse(Trim(txtCosto.Text), precio)
                    cnx.manipuladorDatos("update articulo set costo = " & precio & ", actualizacion=now() where id_articulo = '" & lblID.Text & "';", False)
                    ' Clears the whole form, including lblID, after saving.
                    limpiar(True)
                End If
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "FormAltaCompuestos", "Alta()")
        End Try
    End Sub
    ''' <summary>
    ''' Applies each row's edited, deleted and from-database flags to the database, then saves the
    ''' manual cost. Returns True also when there is no parent or the user cancels; False only after
    ''' a logged exception.
    ''' </summary>
    Private Function Modifica() As Boolean
        Dim articulo As Boolean
        Dim precio As Decimal
        precio = 0
        Try
            If lblID.Text.Length > 0 Then
                If funciones.MensajeRespuesta("¿Desea guardar los cambios?") = MsgBoxResult.Ok Then
                    For Each fila As DataGridViewRow In DataGridArticuloCompuesto.Rows  'Recorremos Grid Compuesto para Guardar
                        With COMPUESTO
                            ' Main row: its stored detail id is loaded first so that update and
                            ' delete target the right record.
                            If fila.Cells("ID_CAMBIO").Value = 0 Then
                                .iID_COMPUESTODETALLE = CInt(fila.Cells("ID_COMPUESTODETALLE").Value)
                                .iID_ARTICULO = CInt(lblID.Text)
                                .iID_ARTICULOCOMPUESTO = CInt(fila.Cells("ID_ARTICULO").Value)
                                .Cantidad = CStr(fila.Cells("CANTIDAD").Value)
                                ' Branch order matters: edited, stored and not deleted means
                                ' update; not yet stored means insert; stored and marked deleted
                                ' means delete. Stored rows that were neither edited nor deleted
                                ' are left alone.
                                If CBool(fila.Cells("EDITADO").Value = 1 And fila.Cells("BD").Value = 1 And fila.Cells("ELIMINADO").Value = 0) Then
                                    articulo = COMPUESTO.ModificaCompuesto()
                                ElseIf fila.Cells("BD").Value = 0 Then
                                    ' The new id is kept in COMPUESTO so the substitution rows
                                    ' that follow, which never set iID_COMPUESTODETALLE
                                    ' themselves, attach to this fresh record.
                                    .iID_COMPUESTODETALLE = COMPUESTO.AltaCompuesto()
                                ElseIf fila.Cells("ELIMINADO").Value = 1 Then
                                    articulo = COMPUESTO.BajaCompuesto()
                                End If
                            ElseIf fila.Cells("ID_CAMBIO").Value > 0 Then  'GUARDAR EL CAMBIO
                                .iID_ARTICULO = CInt(fila.Cells("ID_CAMBIO").Value)
                                .Cantidad = CStr(fila.Cells("CAMBIO").Value)

                                If CBool(fila.Cells("EDITADO").Value = 1 And fila.Cells("BD").Value = 1 And fila.Cells("ELIMINADO").Value = 0) Then
                                    .CambioCompuestoCambio()
                                ElseIf fila.Cells("BD").Value = 0 Then
                                    .AltaCompuestoCambio()
                                ElseIf fila.Cells("ELIMINADO").Value = 1 Then
                                    .BajaCompuestoCambio()
                                End If
                            End If
                        End With
                    Next

                    ' Same cost rule as Alta: empty or unparsable text saves 0.
                    If Trim(txtCosto.Text).Length > 0 Then Decimal.TryParse(Trim(txtCosto.Text), precio)
                    cnx.manipuladorDatos("update articulo set costo = " & precio & ", actualizacion=now() where id_articulo = '" & lblID.Text & "';", False)
                    limpiar(True)
                    txtNombreArticulo.Focus()
                End If
            End If
            Return True
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Modifica")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Modifica")
            Return False
        End Try
    End Function
    Private Sub TSInsertar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        Alta()
    End Sub
    Private Sub TSGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        Modifica()
    End Sub
    Private Sub txtArticuloCompuesto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArticuloCompuesto.KeyPress
        funciones.TAB(e)
    End Sub
    ''' <summary>
    ''' Typing while focus is on the results grid is forwarded to the search box, whose TextChanged
    ''' reruns the search; letters, digits, backspace and space are handled, and other keys are
    ''' ignored.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtNombreArticulo.Text.Length > 0 Then
                    ' Drops the last character, mirroring backspace in the text box.
                    txtNombreArticulo.Text = Mid(txtNombreArticulo.Text, 1, Len(txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombreArticulo.Text = (txtNombreArticulo.Text & " ")
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub
    Private Sub txtNombreArticulo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            ' A True Busqueda skips this lookup once; the flag is reset at the end either way.
            If Busqueda = False Then
                With mClassArticulo

                    If txtNombreArticulo.Text.Length > 0 Then
                        ' Backslashes are doubled before quotes so the user text is matched
                        ' literally inside the LIKE pattern; only active articles flagged
                        ' compuesto = 1 are listed, as possible parents.
                        .LlenarGrid(cnx.DataTable(" select id_articulo as num,  nombre, clave from  " & _
                                                  " articulo  " & _
                                                  " where status=1 and  nombre like '%" & txtNombreArticulo.Text.Replace("\", "\\").Replace("'", "''") & "%' and compuesto=1 order by id_articulo;"))

                        .showList()
                    Else
                        ' An emptied search box resets the form to a new, empty compound.
                        lblID.Text = ""
                        limpiar(True)
                        MostrarBotones(False)
                    End If
                End With
            End If
            Busqueda = False
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "txtNombreArticulo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "txtNombreArticulo_TextChanged")
        End Try
    End Sub

    Private Sub txtArticuloCompuesto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtArticuloCompuesto.TextChanged

        Dim Consulta As String = ""
        Try
            If Busqueda = False Then
                With mClassArticuloCompuesto
                    ' The parent itself is excluded from the candidate components, so an article
                    ' cannot be added as its own direct component.
                    If Trim(lblID.Text).Length > 0 Then Consulta = " and id_articulo <> '" & lblID.Text & "' "
                    If txtArticuloCompuesto.Text.Length > 0 Then
                        ' Unlike the parent search, any active article qualifies here, composite
                        ' or not.
                        .LlenarGrid(cnx.DataTable(" select id_articulo as num, nombre,clave  " & _
                        " from articulo   " & _
                        " where status=1 and  nombre like '%" & txtArticuloCompuesto.Text.Replace("\", "\\").Replace("'", "''") & "%'  " & Consulta & " order by id_articulo;"))
                        .showList()
                    Else
                        ' Emptying the component box also clears its unit and the extras grid.
                        lblIDCompuesto.Text = ""
                        txtUnidad.Text = ""
                        LimpiarExtras()
                    End If
                End With
            End If
            Busqueda = False
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "txtArticuloCompuesto_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "txtArticuloCompuesto_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Same key forwarding as DataGridBusquedaCodigo_KeyPress, for the component search.
    ''' </summary>
    Private Sub DataGridBusquedaCompuesto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCompuesto.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticuloCompuesto.Text = txtArticuloCompuesto.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtArticuloCompuesto.Text.Length > 0 Then
                    txtArticuloCompuesto.Text = Mid(txtArticuloCompuesto.Text, 1, Len(txtArticuloCompuesto.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtArticuloCompuesto.Text = (txtArticuloCompuesto.Text & " ")
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub
    ''' <summary>
    ''' Sets COMPUESTO.iID_ARTICULO to the component, replacing the parent id stored earlier; the
    ''' save methods assign it again per row before using it.
    ''' </summary>
    Public Sub Mostrarunidad()
        Try
            With COMPUESTO
                .iID_ARTICULO = CInt(lblIDCompuesto.Text)
                Dim Unidad As String = .MostrarUnidad()
                txtUnidad.Text = Unidad
                MostrarFamilia() 'EXTRAS
            End With

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Mostrarunidad")
        End Try
    End Sub
    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        AgregarCompuesto()
    End Sub
    ''' <summary>
    ''' Adds the chosen component plus any checked extras as rows of COMPUESTO.ArticuloTable.
    ''' Returns False only after a logged exception; a duplicate or a missing quantity shows a
    ''' message and still returns True.
    ''' </summary>
    Private Function AgregarCompuesto() As Boolean

        Dim cbcell As DataGridViewCheckBoxCell

        Try
            ' The component is added only when BuscarTextoGrid returns False for its id in the
            ' ID_ARTICULO column.
            If funciones.BuscarTextoGrid(lblIDCompuesto.Text, "ID_ARTICULO", DataGridArticuloCompuesto) = False Then
                If txtCantidad.Text.Length > 0 Then
                    ' Costo is unit cost times quantity; for a component costing 1.6 per unit with
                    ' quantity 3, Costo is 4.8.
                    Dim Costo As Decimal = EsCompuesto(CInt(lblIDCompuesto.Text), CDec(txtCantidad.Text)) * CDbl(txtCantidad.Text)
                    ' Values by position: 0 detail id, 1 parent, 2 component, 3 quantity, 4 empty
                    ' substitution quantity, 5 name, 6 unit, 7 substitution id 0, 8 edited, 9
                    ' deleted, 10 stored (all 0), 11 cost. The grid code reads these positions by
                    ' index as well.
                    COMPUESTO.ArticuloTable.Rows.Add(0, lblID.Text, lblIDCompuesto.Text, txtCantidad.Text, "", txtArticuloCompuesto.Text, txtUnidad.Text, 0, 0, 0, 0, Costo)

                    ' Each checked extra becomes a substitution row right after the main row: the
                    ' component id stays at position 2, the quantity moves to position 4, the
                    ' extra's id goes to position 7, and no cost is set.
                    For Each row As DataGridViewRow In DataGridCambios.Rows
                        cbcell = TryCast(row.Cells("seleccion"), DataGridViewCheckBoxCell)
                        If Convert.ToBoolean(cbcell.Value) Then
                            COMPUESTO.ArticuloTable.Rows.Add(0, lblID.Text, lblIDCompuesto.Text, "", row.Cells("cCANTIDAD").Value, row.Cells("cNOMBRE").Value, row.Cells("cUNIDAD").Value, row.Cells("cID_ARTICULO").Value, 0, 0, 0)
                        End If
                    Next
                    ' Clears the component inputs so the next component starts empty.
                    funciones.RecorrerControles(GroupArticulosCompuesto, False)
                    lblIDCompuesto.Text = ""

                    txtArticuloCompuesto.Focus()
                Else
                    funciones.Mensaje("Favor de escribir la cantidad", 1)
                    txtCantidad.Focus()
                    'Mostrar mensaje de cantidad
                End If
            Else
                funciones.Mensaje("El articulo ya se encuentra en la lista de Compuestos", 1)
                txtArticuloCompuesto.Focus()
            End If
            ' Runs even when nothing was added, and the grid is rebound to the shared table
            ' afterwards.
            CostoTotal()

            DataGridArticuloCompuesto.DataSource = COMPUESTO.ArticuloTable

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "AgregarCompuesto()")
            Return False
        End Try
        Return True
    End Function
    Private Sub txtNombreArticulo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombreArticulo.KeyPress
        funciones.TAB(e)
    End Sub
    '_____________________________________________________________________________/
    ' Llaves Municipio numérico
    Private Sub validar_Keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Key filter attached to the grid's editing TextBox. Column 3 is the main quantity and
        ' column 4 the substitution quantity, with column 7 holding the substitution id (0 for
        ' main rows).
        Try
            Dim num As Integer
            num = DataGridArticuloCompuesto.CurrentCell.ColumnIndex
            ' Main rows (column 7 = 0) cannot edit the substitution quantity.
            If num = 4 And DataGridArticuloCompuesto.Rows(DataGridArticuloCompuesto.CurrentRow.Index).Cells(7).Value = 0 Then
                e.Handled = True
                Exit Sub
            End If
            ' Substitution rows cannot edit the main quantity.
            If num = 3 And DataGridArticuloCompuesto.Rows(DataGridArticuloCompuesto.CurrentRow.Index).Cells(7).Value > 0 Then
                e.Handled = True
                Exit Sub
            End If
            If num = 4 Or num = 3 Then
                Dim number = e.KeyChar
                Dim text_box = CType(sender, TextBox)
                ' Allows digits, backspace and a single decimal point; a second "." is rejected
                ' because the text already contains one.
                If Char.IsNumber(number) Or (number = ChrW(Keys.Back)) Or ((number = ".") And Not text_box.Text.Contains(".")) Then
                    ' allow the key
                    e.Handled = False
                Else
                    ' don't allow this character 
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "validar_Keypress")
        End Try
    End Sub
    Private Sub validarGridCambios_Keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            Dim num As Integer
            num = DataGridCambios.CurrentCell.ColumnIndex

            ' Only column 3, the extra's quantity, is filtered; it uses the same digits, backspace
            ' and single-point rule.
            If num = 3 Then
                Dim number = e.KeyChar
                Dim text_box = CType(sender, TextBox)
                If Char.IsNumber(number) Or (number = ChrW(Keys.Back)) Or ((number = ".") And Not text_box.Text.Contains(".")) Then
                    ' allow the key
                    e.Handled = False
                Else
                    ' don't allow this character 
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "validar_Keypress")
        End Try
    End Sub
    Private Sub DataGridArticuloCompuesto_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridArticuloCompuesto.EditingControlShowing

        Dim num As Integer
        num = DataGridArticuloCompuesto.CurrentCell.ColumnIndex

        ' The grid reuses its editing TextBox, so the handler is removed before it is added to
        ' keep it from firing twice; validar_Keypress rechecks the column itself, so leaving it
        ' attached while other columns are edited has no effect.
        If num = 4 Or num = 3 Then

            Dim tbCantidad As TextBox = e.Control
            RemoveHandler tbCantidad.KeyPress, AddressOf validar_Keypress
            AddHandler tbCantidad.KeyPress, AddressOf validar_Keypress
        End If

    End Sub
    Private Sub DataGridArticuloCompuesto_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridArticuloCompuesto.CellEndEdit
        ' Column 8 is the edited flag that Modifica reads as EDITADO; any finished edit sets it,
        ' even one that leaves the value unchanged.
        DataGridArticuloCompuesto.Item(8, DataGridArticuloCompuesto.CurrentRow.Index).Value = 1 ' Se identifica editado
    End Sub
    ''' <summary>
    ''' Deletes the current grid row. Rows already stored (column 10 = 1) are only marked deleted
    ''' (column 9 = 1, shown red) so that Modifica can delete them later; unstored rows are removed
    ''' from the grid right away.
    ''' </summary>
    Private Sub Eliminar()
        Dim IDARTICULO_MARCASELECCIONADO As Integer
        Dim INDEX_MARCASELECCIONADO As Integer


        Try
            If DataGridArticuloCompuesto.Item(10, DataGridArticuloCompuesto.CurrentRow.Index).Value = 1 Then
                If (funciones.MensajeRespuesta("¿Desea MARCAR este articulo para eliminar de la lista de compuesto?") = MsgBoxResult.Ok) Then
                    ' For a main row (column 7 = 0), every row with the same component id in
                    ' column 2 is marked, which covers the main row and its substitution rows.
                    If DataGridArticuloCompuesto.Item(7, DataGridArticuloCompuesto.CurrentRow.Index).Value = 0 Then

                        IDARTICULO_MARCASELECCIONADO = CInt(DataGridArticuloCompuesto.Item(2, DataGridArticuloCompuesto.CurrentRow.Index).Value) 'CAPTURA ID DEL CAMBIO SELECCIONADO

                        ' The loop runs from the last row down to 0.
                        For INDEX_MARCASELECCIONADO = DataGridArticuloCompuesto.Rows.Count - 1 To 0 Step -1

                            If CDbl(DataGridArticuloCompuesto.Rows(INDEX_MARCASELECCIONADO).Cells(2).Value.ToString) = IDARTICULO_MARCASELECCIONADO Then
                                DataGridArticuloCompuesto.Item(9, INDEX_MARCASELECCIONADO).Value = 1
                                DataGridArticuloCompuesto.Rows(INDEX_MARCASELECCIONADO).DefaultCellStyle.BackColor = Color.Red
                            End If

                        Next
                    Else
                        ' For a substitution row, only that row is marked.
                        DataGridArticuloCompuesto.Item(9, DataGridArticuloCompuesto.CurrentRow.Index).Value = 1
                        DataGridArticuloCompuesto.CurrentRow.DefaultCellStyle.BackColor = (Color.Red)
                    End If
                End If
            Else

                If (funciones.MensajeRespuesta("¿Desea eliminar este articulo de la lista de compuesto?") = MsgBoxResult.Ok) Then
                    If DataGridArticuloCompuesto.Item(7, DataGridArticuloCompuesto.CurrentRow.Index).Value = 0 Then

                        IDARTICULO_MARCASELECCIONADO = CInt(DataGridArticuloCompuesto.Item(2, DataGridArticuloCompuesto.CurrentRow.Index).Value)  'CAPTURA ID DEL CAMBIO SELECCIONADO
                        ' Runs backwards so that RemoveAt does not shift rows that have not been
                        ' visited yet.
                        For INDEX_MARCASELECCIONADO = DataGridArticuloCompuesto.Rows.Count - 1 To 0 Step -1
                            If CDbl(DataGridArticuloCompuesto.Rows(INDEX_MARCASELECCIONADO).Cells(2).Value.ToString) = IDARTICULO_MARCASELECCIONADO Then
                                DataGridArticuloCompuesto.Rows.RemoveAt(INDEX_MARCASELECCIONADO)
                            End If
                        Next
                    Else
                        DataGridArticuloCompuesto.Rows.RemoveAt(DataGridArticuloCompuesto.CurrentRow.Index)
                    End If
                End If

            End If
            ' Marked and removed rows both drop out of the suggested total.
            CostoTotal()
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Eliminar")
        End Try
    End Sub
    Private Sub DataGridArticuloCompuesto_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridArticuloCompuesto.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                Eliminar()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridArticuloCompuesto_KeyDown")
        End Try


    End Sub

    ''' <summary>
    ''' Clears the component group, or the whole form when LimpiarForm is True, and in both cases
    ''' empties COMPUESTO.ArticuloTable and the extras grid.
    ''' </summary>
    Private Sub limpiar(Optional ByVal LimpiarForm As Boolean = False)
        Try
            If (Not LimpiarForm) Then
                funciones.RecorrerControles(GroupArticulosCompuesto, False)
            Else
                funciones.RecorrerControles(Me, False)
            End If

            ' Rebinding before clearing makes sure the rows removed belong to the shared table
            ' that the save methods walk.
            DataGridArticuloCompuesto.DataSource = COMPUESTO.ArticuloTable
            Dim MyTable As DataTable
            MyTable = DataGridArticuloCompuesto.DataSource
            MyTable.Rows.Clear()
            LimpiarExtras()
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "limpiar")
        End Try
    End Sub
    ''' <summary>
    ''' Each call binds a new, empty five-column table to the extras grid, replacing any extras list
    ''' from MostrarFamilia.
    ''' </summary>
    Private Sub LimpiarExtras()
        Dim MyTable As DataTable
        Dim MyDT = New DataTable("ExtraTableL")
        With MyDT
            .Columns.Add("SELECCION", Type.GetType("System.String"))
            .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
            .Columns.Add("NOMBRE", Type.GetType("System.String"))
            .Columns.Add("CANTIDAD", Type.GetType("System.String"))
            .Columns.Add("UNIDAD", Type.GetType("System.String"))
        End With

        DataGridCambios.DataSource = MyDT

        MyTable = DataGridCambios.DataSource
        MyTable.Rows.Clear()
    End Sub

    Private Sub DataGridCambios_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridCambios.CellEndEdit
        Dim num As Integer
        num = DataGridCambios.CurrentCell.ColumnIndex
        If num = 3 Then
            ' An emptied quantity falls back to 1, the same default MostrarFamilia gives.
            If DataGridCambios.Item(3, DataGridCambios.CurrentRow.Index).Value Is Nothing Or DataGridCambios.Item(3, DataGridCambios.CurrentRow.Index).Value Is DBNull.Value Then
                DataGridCambios.Item(3, DataGridCambios.CurrentRow.Index).Value = 1
            End If

        End If
    End Sub

    Private Sub DataGridCambios_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridCambios.EditingControlShowing
        Dim num As Integer
        num = DataGridCambios.CurrentCell.ColumnIndex
        If num = 3 Then
            Dim tbCambios As TextBox = e.Control
            RemoveHandler tbCambios.KeyPress, AddressOf validarGridCambios_Keypress
            AddHandler tbCambios.KeyPress, AddressOf validarGridCambios_Keypress
        End If
    End Sub
    ''' <summary>
    ''' Column order matches the SELECT in RecorrerCompuestos and TieneCompuesto, so position 4 is
    ''' the scaled quantity, 6 the unit price and 7 the compuesto flag; the column check makes
    ''' repeated calls no-ops.
    ''' </summary>
    Public Sub CrearDataTableArticulo()

        If ArticuloTable.Columns.Contains("ID_ARTICULO") Then Return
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
    Public Sub CrearDataTableCompuestos()
        If CompuestosTable.Columns.Contains("ID_ARTICULO") Then Return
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
    ''' Returns the material cost of one unit of a composite article, or 0 after a logged failure.
    ''' Direct components are read with their quantity divided by Rango; composite ones are queued
    ''' in CompuestosTable and expanded by TieneCompuesto; leaf rows are then summed as quantity
    ''' times latest price.
    ''' </summary>
    Private Function RecorrerCompuestos(ByVal iID_ARTICULO As Integer, Optional ByVal Rango As Decimal = 1, Optional ByVal cantidadArt As Decimal = 1) As Decimal
        Dim drs As MySql.Data.MySqlClient.MySqlDataReader
        Dim i As Integer = 0
        Dim cantidadFila As Decimal = 0

        Try
            CrearDataTableArticulo()
            CrearDataTableCompuestos()
            ' Each component's price is its most recent active preciounitario, or 0.00 when it has
            ' none.
            drs = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, (c.cantidad / " & Rango & ") as cantidad, u.unidad, " &
                               " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo  " &
                               " and status = 1 order by fechaalta desc limit 1) is null, 0.00," &
                               " (select preciounitario from " &
                               " compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo   " &
                               " and status = 1 order by fechaalta desc limit 1)) as costo, a.compuesto  " &
                               " from compuestodetalle c " &
                               " inner join articulo a on (a.id_articulo = c.id_articulo)  " &
                               " left join unidad u on (a.id_unidad = u.id_unidad) " &
                               " where c.id_articulocompuesto=" & iID_ARTICULO & " and a.status=1 and c.status=1;")
            If drs.HasRows Then
                While drs.Read
                    ' Flag 0 marks a leaf component whose price is used directly; any other value
                    ' queues the row for expansion.
                    If drs.GetValue(7) = 0 Then

                        ArticuloTable.Rows.Add(drs.GetValue(0), drs.GetValue(1), drs.GetValue(2), drs.GetValue(3), drs.GetValue(4), drs.GetValue(5), drs.GetValue(6), drs.GetValue(7))
                    Else

                        CompuestosTable.Rows.Add(drs.GetValue(0), drs.GetValue(1), drs.GetValue(2), drs.GetValue(3), drs.GetValue(4), drs.GetValue(5), drs.GetValue(6), drs.GetValue(7))
                    End If
                End While
            End If

            drs.Close()
            cnx.Desconectar()

            TieneCompuesto(0, cantidadArt, Rango)

            ' Example: range 10 with leaf Y (quantity 2, price 5) and composite Z (quantity 4,
            ' range 2, containing leaf W with quantity 1 and price 3) gives Y 0.2 and W (1/2)·0.4
            ' = 0.2, so the total is 0.2·5 + 0.2·3 = 1.6.
            For Each fila As DataRow In ArticuloTable.Rows
                cantidadFila += fila(4) * fila(6)
            Next

            ' Both scratch tables are emptied so the next EsCompuesto call, made once per grid
            ' row, starts empty.
            ArticuloTable.Rows.Clear()
            CompuestosTable.Rows.Clear()

            Return cantidadFila

        Catch ex As Exception
            ' Emptied on failure too, so a failed expansion does not leave rows behind for the
            ' next one.
            ArticuloTable.Rows.Clear()
            CompuestosTable.Rows.Clear()
            cnx.Log(ex.Message, Name, "RecorrerCompuestos")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Expands queued composites one level per pass, starting at index Inicio. Each component's
    ''' quantity is divided by that composite's own range and multiplied by the composite row's
    ''' already scaled quantity, so scaling compounds through every level.
    ''' </summary>
    Private Sub TieneCompuesto(Optional ByVal Inicio As Integer = 0, Optional ByVal CantidadArt As Decimal = 1, Optional ByVal ranArt As Decimal = 1)
        Dim cantidadFila As Decimal = 0
        Dim cantidadCmp As Integer
        Dim drs As MySql.Data.MySqlClient.MySqlDataReader
        Dim rango As String = ""
        If CompuestosTable.Rows.Count > 0 Then
            cantidadCmp = CompuestosTable.Rows.Count
            For I As Integer = Inicio To cantidadCmp - 1
                ' The composite row's quantity already includes all scaling from the levels above
                ' it.
                cantidadFila = CompuestosTable.Rows(I)(4)
                rango = cnx.DevolverCAMPO(Name, "select rango from articulorangoproduccion where id_articulo  = " & CompuestosTable.Rows(I)(2) & " and status=1;")
                ' A composite with no active range counts as range 1.
                If Trim(rango).Length = 0 Then
                    ranArt = 1
                Else
                    ranArt = CDec(rango)
                End If
                drs = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, (c.cantidad/ " & ranArt & ") * " & cantidadFila & " as cantidad, u.unidad, " &
                                   " if((select preciounitario from compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " &
                                   " and status = 1 order by fechaalta desc limit 1) is null, 0.00, (select preciounitario from " &
                                   " compraprecioarticulo cpa where cpa.id_articulo = c.id_articulo " &
                                   " and status = 1 order by fechaalta desc limit 1)) as costo, a.compuesto  " &
                                   " from compuestodetalle c " &
                                   " inner join articulo a on (a.id_articulo = c.id_articulo)  " &
                                   " left join unidad u on (a.id_unidad = u.id_unidad) " &
                                   " where c.id_articulocompuesto=" & CompuestosTable.Rows(I)(2) & " and a.status=1 and c.status=1;")
                If drs.HasRows Then
                    While drs.Read
                        If drs.GetValue(7) = 1 Then
                            CompuestosTable.Rows.Add(drs.GetValue(0), drs.GetValue(1), drs.GetValue(2), drs.GetValue(3), drs.GetValue(4), drs.GetValue(5), drs.GetValue(6), drs.GetValue(7))
                        Else
                            ArticuloTable.Rows.Add(drs.GetValue(0), drs.GetValue(1), drs.GetValue(2), drs.GetValue(3), drs.GetValue(4), drs.GetValue(5), drs.GetValue(6), drs.GetValue(7))
                        End If
                    End While
                End If
                drs.Close()
                cnx.Desconectar()
            Next
            ' Composites found during this pass were appended after index cantidadCmp - 1, so the
            ' recursion continues from there; ranArt is passed as 1 but is recomputed per row
            ' anyway.
            If cantidadCmp < CompuestosTable.Rows.Count Then
                TieneCompuesto(cantidadCmp, 1, 1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns a per-unit cost: the expanded material cost for a composite, or the latest active
    ''' purchase price (0 if none) for a plain article; callers multiply it by the quantity.
    ''' </summary>
    Private Function EsCompuesto(ByVal IDArticulo As Integer, ByVal cantidadArt As Decimal) As Decimal
        Dim cantidadFila As Decimal
        If cnx.DevolverCAMPO(Name, "select compuesto from articulo where id_articulo = " & IDArticulo & "; ") = 1 Then
            Dim rango As String = cnx.DevolverCAMPO(Name, "select rango from articulorangoproduccion where id_articulo  = " & IDArticulo & " and status=1;")
            ' With no active range, RecorrerCompuestos uses its default divisor of 1.
            If rango.Length > 0 Then
                cantidadFila = RecorrerCompuestos(IDArticulo, rango, cantidadArt)
            Else
                cantidadFila = RecorrerCompuestos(IDArticulo, , cantidadArt)
            End If
        Else
            Dim Precio As String = cnx.DevolverCAMPO(Name, "select  if(preciounitario is null, 0, preciounitario) as costo from compraprecioarticulo cpa where cpa.id_articulo = " & IDArticulo & "     and status = 1 order by fechaalta desc limit 1  ; ")
            If Precio.Length > 0 Then
                Return CDec(Precio)
            Else
                Return 0
            End If
        End If
        Return cantidadFila
    End Function
    ''' <summary>
    ''' Sums COSTO over rows that are not marked deleted and have an empty CAMBIO, so only main
    ''' components count. Example: 12.5 and 3.25 display as 15.750.
    ''' </summary>
    Private Sub CostoTotal()
        txtCostoSugerido.Text = 0
        Dim Total As Decimal = 0
        For Each fila As DataGridViewRow In DataGridArticuloCompuesto.Rows
            If fila.Cells("ELIMINADO").Value = 0 Then
                If fila.Cells("CAMBIO").Value = "" Then Total += CDec(fila.Cells("COSTO").Value)
            End If
        Next
        Me.txtCostoSugerido.Text = Format(Total, "##,##0.000")
    End Sub
    Private Sub FormAltaCompuestos_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Clears the whole form once it is shown, so it always opens empty.
        limpiar(True)
    End Sub
    Private Sub txtCosto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCosto.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCosto.Text, e)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnRangos.Click
        ' Opens the default instance of FormArticuloRangoProduccion modally.
        My.Forms.FormArticuloRangoProduccion.ShowDialog()
    End Sub
End Class
