' Lets a user collect stock adjustments for one branch and post them to that branch's own
' database. Articles are found by name through a search grid tied to the name box, then added to a
' pending grid with quantity, unit and adjustment type. The save runs only after a confirmation, a
' reason text and a permission check. It reads the branch IP through the central connection, opens
' a branch connection, and inside one transaction writes one movement header per adjustment type
' present in the grid, each followed by its detail rows; any exception rolls the transaction back.
' Limpiar resets the form on show, branch change, New and after a successful save.
Imports MySql.Data.MySqlClient
Public Class FormAjusteInventarioArticulosSucursal
    ''' <summary>
    ''' The central connection serves lookups, combos, logging and the folio, while cnxSuc is
    ''' created on each save from the selected branch's IP.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim cnxSuc As ClassConexionSucursal
    Dim funciones As New ClassFunciones
    Private WithEvents mClassArticulo As BusquedaGrid
    ''' <summary>
    ''' This one instance is reused for every header and detail row, so only the properties assigned
    ''' in GuardarAjuste change between rows and the others keep their last value.
    ''' </summary>
    Dim inventario As New ClassInventario

    Private Sub FormAjusteInventarioArticulosSucursal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable

        ' When several images have status 1, the loop leaves imglogo holding the last one
        ' returned; with no rows it keeps whatever value it already had.
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        For Each Row In dt.Rows
            imglogo = funciones.Bytes_Imagen(Row(0))
        Next

        PictureBox2.Image = imglogo

        ' ColumnaDefault 2 points at the nombre column of the search query in
        ' txtNombreArticulo_TextChanged, whose columns are id_articulo, clave and nombre.
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 2
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 84
        End With
    End Sub
    Private Sub FormAjusteInventarioArticulosSucursal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Limpiar runs before llenarCombo, so on first show the default adjustment type is set
        ' before the type combo has been filled.
        Limpiar()
        llenarCombo()
    End Sub
    Private Sub IDAjuste()
        ' The folio shown comes from ultimo_id on inventariomovimiento in lannenexadministrativo,
        ' while the save writes to the branch database.
        txtID.Text = cnx.ultimo_id("inventariomovimiento", "lannenexadministrativo")
    End Sub
    Private Sub llenarCombo()
        ' With Servidor = 1 any selling, active, perpetual-inventory branch except id 26 can be
        ' chosen; otherwise the combo is locked to the current IDSucursal, and only if that branch
        ' has INVPERPETUO = 1.
        If Servidor = 1 Then 'LLENA COMBO DE SUCURSALES
            Dim consulta As String = "select * from sucursal where venta = 1 and status = 1 and id_sucursal <> 26 and INVPERPETUO = 1; "
            cnx.LlenarCombo(consulta, ComboSucursal, "nombre", "id_sucursal")
            ComboSucursal.Enabled = True
        Else
            cnx.LlenarCombo("select * from sucursal where  id_sucursal = " & IDSucursal & " and INVPERPETUO = 1; ", ComboSucursal, "nombre", "id_sucursal")
            ComboSucursal.Enabled = False
        End If

        ' Only movement types flagged ajuste = 1 are listed, and GuardarAjuste groups the pending
        ' rows by walking exactly these items.
        cnx.LlenarCombo("select * from tipomovimientoinventario where status=1 and ajuste=1;", ComboTipoAjuste, "TIPO", "ID_TIPOMOVIMIENTOINVENTARIO")
    End Sub


    ''' <summary>
    ''' Fills txtUnidad with the unit name reached through the article's ID_UNIDAD.
    ''' </summary>
    Public Sub UnidadArticulo(ByVal IDArticulo As Integer)
        Dim Unidad As String = ""
        Unidad = cnx.DevolverCAMPO(Me.Name, "select UNIDAD from articulo a inner join unidad u on (a.ID_UNIDAD = u.ID_UNIDAD) where a.ID_ARTICULO = " & IDArticulo & " ")
        txtUnidad.Text = Unidad

    End Sub
    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            With mClassArticulo
                ' Each change of the text reruns the search against the selected branch's active
                ' inventory. The name is escaped and the branch id is concatenated as it stands;
                ' empty text only clears the article fields.
                If txtNombreArticulo.Text.Length > 0 Then
                    .LlenarGrid(cnx.DataTable(" select a.id_articulo,a.clave,a.nombre from inventario i inner join articulo a on (i.id_articulo = a.id_articulo)  where i.status=1 and nombre like '%" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "%' and i.id_sucursal=" & ComboSucursal.SelectedValue & ""))
                    .showList()
                Else
                    lblIDArticulo.Text = ""
                    txtUnidad.Text = ""
                    txtCantidad.Text = ""
                End If
            End With

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress

        Try
            ' Keys typed while the result grid has focus go back to the name box, whose
            ' TextChanged reruns the search. For example, text "TOR" plus Backspace gives
            ' Mid("TOR", 1, 2) = "TO".
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then     'Si se presion una letra
                txtNombreArticulo.Text = txtNombreArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtNombreArticulo.Text.Length > 0 Then txtNombreArticulo.Text = Mid(txtNombreArticulo.Text, 1, Len(txtNombreArticulo.Text) - 1)         'Si se presiona borrar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub GuardarAjuste()
        Dim Respuesta As String
        Dim IDTIPOAJUSTE As Integer
        Dim PrecioUnitario As Decimal = 0
        Dim IDPRECIOPROVEEDOR As Integer = 0
        Dim iOperacion As Integer

        Try
            ' The guards run in order: at least one row, a non-empty reason, the user's
            ' confirmation, then the authorization dialog.
            If DataGridMovimientoInventario.RowCount > 0 Then
                If txtDetalles.Text.Length > 0 Then
                    If funciones.MensajeRespuesta("¿Desea guardar el ajuste de inventario?") = vbOK Then

                        If Not Autorizar("AUTORIZAAJUSTE") Then
                            ShowMessage.ShowMsg("ES NECESARIO AUTORIZAR EL AJUSTE", ShowMsgImage.Alert)
                            Exit Sub
                        End If

                        ''''CONSULTAR PARAMETROS PARA CONEXION PUNTA DE VENTA'''''
                        Respuesta = cnx.DevolverCAMPO(Me.Name, "SELECT IP FROM SUCURSAL WHERE ID_SUCURSAL = " & ComboSucursal.SelectedValue & ";")

                        ' The branch connection targets the "lannenex" database on the IP stored
                        ' for the selected branch in the central SUCURSAL table.
                        cnxSuc = New ClassConexionSucursal(Respuesta, "lannenex")

                        ' If today's physical inventory for this branch is already captured and
                        ' sent (ENVIADO = 1), the save stops before any transaction opens.
                        If cnxSuc.devolverRegistro("FormMovimientoInventarioSalida", "SELECT ID_INVENTARIOFISICO FROM INVENTARIOFISICO " &
                                    "WHERE DATE(FECHAALTA)=CURDATE()  " &
                                    "AND STATUS=1 AND ID_SUCURSAL='" & ComboSucursal.SelectedValue & "' " &
                                    " AND ENVIADO = 1  limit 1;") = True Then

                            ShowMessage.ShowMsg("EL INVENTARIO FISICO YA SE CAPTURÓ EN SUCURSAL " & ComboSucursal.Text & vbNewLine & "POR TANTO YA NO SE PUEDEN REALIZAR MOVIMIENTOS DE INVENTARIO.", ShowMsgImage.Info)
                            Exit Sub
                        End If

                        cnxSuc.Conectar()
                        ' Everything written through cnxSuc from here on belongs to one
                        ' transaction, which is committed only after all adjustment types are
                        ' processed.
                        cnxSuc.iniciarTransaccion()

                        ' Each type is selected in the combo in turn, which changes the visible
                        ' selection, and a header is written only when the grid holds a row of
                        ' that type. Example: rows of types 14, 14 and 9 give two headers, one
                        ' with two detail rows and one with one.
                        For i = 0 To ComboTipoAjuste.Items.Count - 1
                            ComboTipoAjuste.SelectedIndex = i
                            IDTIPOAJUSTE = ComboTipoAjuste.SelectedValue
                            ' A tipooperacion of 1 marks an entry, and only entries look up a
                            ' purchase price.
                            iOperacion = cnx.DevolverCAMPO(Me.Name, "select tipooperacion from tipomovimientoinventario where id_tipomovimientoinventario = " & IDTIPOAJUSTE & " ")
                            If funciones.BuscarTextoGrid(IDTIPOAJUSTE, "ID_TIPOAJUSTE", DataGridMovimientoInventario) Then

                                With inventario
                                    .cnxSucursal = cnxSuc
                                    .iID_TIPOMOVIMIENTOINVENTARIO = IDTIPOAJUSTE
                                    .iID_SUCURSAL = ComboSucursal.SelectedValue
                                    .sDETALLES = txtDetalles.Text
                                    ' The header for this type is written before the detail loop
                                    ' that follows.
                                    .AltaMovimientoInventarioSucursal("", "", 0, "", 1, 0)

                                    For Each movimientos In DataGridMovimientoInventario.Rows
                                        If movimientos.cells("ID_TIPOAJUSTE").value = IDTIPOAJUSTE Then
                                            .iID_ARTICULO = movimientos.Cells("ID_ARTICULO").Value
                                            .dCANTIDAD = movimientos.Cells("CANTIDAD").Value
                                            ' Both quantity fields take the same grid value.
                                            .dCANTIDADTOTAL = movimientos.Cells("CANTIDAD").Value
                                            .iPRODUCCION = 0
                                            .iCONVERSION = 0

                                            If iOperacion = 1 Then 'ENTRADA
                                                'BUSCAR PRECIO Y PROVEEDOR EN COMPRAPRECIOARTICULO
                                                Dim consulta As MySqlDataReader
                                                ' This takes the latest purchase price for the
                                                ' article at this branch, ordered by fechaalta
                                                ' descending, and reads it through the central
                                                ' connection rather than cnxSuc. A missing row or a
                                                ' null column yields 0.
                                                consulta = cnx.consulta(" select id_compraprecioarticulo,preciounitario from compraprecioarticulo where id_articulo = " & movimientos.Cells("ID_ARTICULO").Value & " and " & " id_sucursal = " & ComboSucursal.SelectedValue & " order by fechaalta desc limit 1;")

                                                If consulta.HasRows Then
                                                    consulta.Read()
                                                    If Not consulta.GetValue(0) Is DBNull.Value Then
                                                        IDPRECIOPROVEEDOR = consulta.GetValue(0)
                                                    Else
                                                        IDPRECIOPROVEEDOR = 0
                                                    End If
                                                    .iID_COMPRAPRECIOARTICULO = IDPRECIOPROVEEDOR
                                                    If Not consulta.GetValue(1) Is DBNull.Value Then
                                                        PrecioUnitario = consulta.GetValue(1)
                                                    Else
                                                        PrecioUnitario = 0
                                                    End If
                                                    .dPRECIOUNITARIO = PrecioUnitario
                                                Else
                                                    .iID_COMPRAPRECIOARTICULO = 0
                                                    .dPRECIOUNITARIO = 0
                                                End If

                                                consulta.Close()

                                                ' The central connection is closed after each entry
                                                ' lookup.
                                                cnx.Desconectar()
                                            End If

                                            .AltaDetallesMovimientoInventarioSucursal("", 0, False, "", "", 1, "", "")
                                        End If
                                    Next
                                End With
                            End If
                        Next

                        ' The commit comes first, then the disconnect; Limpiar then empties the
                        ' grid and shows a new folio.
                        cnxSuc.finalizarTransaccion()
                        cnxSuc.Desconectar()
                        ShowMessage.ShowMsg("LA INFROMACIÓN SE HA REGISTRADO EXITOSAMENTE.", ShowMsgImage.Info)
                        Limpiar()
                    End If
                Else
                    ShowMessage.ShowMsg("DEBE AGREGAR EL MOTIVO DEL AJUSTE.", ShowMsgImage.Info)
                    txtDetalles.Focus()
                End If
            Else
                ShowMessage.ShowMsg("DEBE AGREGAR AL MENOS UN ARTÍCULO PARA PODER GUARDAR LA INFORMACIÓN.", ShowMsgImage.Info)

            End If


        Catch ex As MySqlException
            ' cnxSuc is Nothing when no save has yet reached its creation, so rollback and
            ' disconnect are skipped in that case.
            If cnxSuc IsNot Nothing Then
                cnxSuc.deshacerTransaccion()
                cnxSuc.Desconectar()
            End If
            cnx.Log(ex.Message, Me.Name, "GuardarAjuste()")
            MsgBox("SE GENERÓ UN PROBLEMA AL REGISTRAR LA INFORMACIÓN EN SUCURSAL" & vbNewLine &
                       "FAVOR DE INTENTAR DE NUEVO", MsgBoxStyle.Information, "LANNENEX")
        Catch ex As Exception
            If cnxSuc IsNot Nothing Then
                cnxSuc.deshacerTransaccion()
                cnxSuc.Desconectar()
            End If
            cnx.Log(ex.Message, Me.Name, "GuardarAjuste()")
            MsgBox("SE GENERÓ UN PROBLEMA AL REGISTRAR LA INFORMACIÓN EN SUCURSAL" & vbNewLine &
                       "FAVOR DE INTENTAR DE NUEVO", MsgBoxStyle.Information, "LANNENEX")
        End Try
    End Sub

    Private Sub Limpiar()
        ' AgregarArticulo calls the same helper with 1 on the article group and then checks the
        ' validar flag.
        funciones.RecorrerControles(Me, 0)
        DataGridMovimientoInventario.Rows.Clear()
        IDAjuste()
        ' The type with id 14 is preselected after every reset.
        ComboTipoAjuste.SelectedValue = 14
        txtNombreArticulo.Focus()
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        GuardarAjuste()
    End Sub

    Private Sub txtNombreArticulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombreArticulo.KeyPress
        funciones.TAB(e)
    End Sub


    Private Sub DataGridMovimientoInventario_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridMovimientoInventario.KeyDown
        If e.KeyCode = Keys.Delete Then
            If funciones.MensajeRespuesta("¿Desea eliminar este articulo del ajuste?") = vbOK Then
                ' Removes only the current row, and only after the user confirms.
                DataGridMovimientoInventario.Rows.RemoveAt(DataGridMovimientoInventario.CurrentRow.Index)
            End If
        End If
    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        AgregarArticulo()
    End Sub

    Private Sub AgregarArticulo()
        funciones.RecorrerControles(GroupArticulos, 1)

        ' validar is read after RecorrerControles(GroupArticulos, 1); when it is set, the add is
        ' abandoned and the flag is reset so the next attempt starts clear.
        If validar Then
            validar = False
            Exit Sub
        End If

        ' The duplicate check is by article id alone, so one article cannot appear under two
        ' adjustment types.
        If Not funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", DataGridMovimientoInventario) Then
            ' Values are added by position, and GuardarAjuste reads them back by the column names
            ' ID_ARTICULO, CANTIDAD and ID_TIPOAJUSTE.
            DataGridMovimientoInventario.Rows.Add(lblIDArticulo.Text, txtNombreArticulo.Text, txtCantidad.Text, txtUnidad.Text, ComboTipoAjuste.SelectedValue, ComboTipoAjuste.Text)
            txtNombreArticulo.Focus()
            funciones.RecorrerControles(GroupArticulos, 0)
            lblIDArticulo.Text = ""
        Else
            funciones.Mensaje("El articulo ya se encuentra en la lista", 1)
            txtNombreArticulo.Focus()
        End If
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.TAB(e)
        ' One decimal point at most and digits only are allowed in the quantity.
        funciones.SoloUnPunto(txtCantidad.Text, e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub ComboArea_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        ' Pending rows are discarded on a branch change because they were picked from the previous
        ' branch's inventory.
        Limpiar()
    End Sub

    Private Sub btnBusquedaArticulo_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ComboTipoAjuste_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboTipoAjuste.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Limpiar()
    End Sub

    Private Sub txtUnidad_TextChanged(sender As Object, e As EventArgs) Handles txtUnidad.TextChanged
        Dim txtNombreArti As String = txtNombreArticulo.Text
        txtNombreArti = txtNombreArti + txtNombreArti

    End Sub

    ''' <summary>
    ''' Returns articles of the selected branch's inventory with status 1 and venta 1 that also have
    ''' an inventory row with compra = 1. i2 is joined on article id only, so that row may belong to
    ''' any branch. Filtrar adds the escaped name filter, and a MySqlException returns an empty
    ''' table.
    ''' </summary>
    Private Function DataTableArticulos(Optional ByVal Filtrar As Boolean = False) As DataTable
        Dim dtArticulos As New DataTable
        Dim Consulta As String = ""
        Dim f As String

        Try
            If Filtrar Then
                f = " and a.nombre like '%" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "%'"
            Else
                f = ""
            End If

            Consulta = "SELECT i.id_articulo, a.nombre,a.clave FROM inventario i INNER JOIN inventario i2 ON (i2.id_articulo=i.id_articulo) INNER JOIN articulo a ON (i.id_articulo=a.id_articulo) WHERE i.id_sucursal='" & ComboSucursal.SelectedValue & "' AND i.status=1" & f & " AND i.venta = 1 AND i2.compra = 1 ORDER BY i.id_articulo DESC"
            Return cnx.DataTable(Consulta)

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos.. CONSULTA: " & Consulta)
            Return dtArticulos
        End Try

    End Function

    ''' <summary>
    ''' Shows the authorization dialog modally for the given permission code and reads the outcome
    ''' from IDUsuarioAjuste, where 0 means not authorized. The return type is undeclared, so the
    ''' Boolean comes back as Object, and any exception gives False.
    ''' </summary>
    Private Function Autorizar(permiso As String)

        Try
            FormAutorizacionesSimples.opcion = permiso
            FormAutorizacionesSimples.ShowDialog()

            If IDUsuarioAjuste = 0 Then
                Return False
            Else
                Return True
            End If

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Autorizar")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Autorizar")
            Return False
        End Try

    End Function

End Class
