' Drives the entry side of a supplier purchase form: Load shows the active logo image and runs
' Iniciar, which fills the lookup combos, builds the purchase and unit tables, and wires
' incremental search lists for article, supplier and folio. Shown then handles a purchase opened
' without FOLIOCOMPRA by clearing the fields and generating a folio from the chosen supplier,
' while a purchase with a folio is loaded in Iniciar instead. The quantity, pieces, range and
' amount boxes recompute the total and unit price on Enter. AgregarArticulo rejects duplicates,
' can demand authorization when the unit cost exceeds the agreed supplier cost by more than a
' configured tolerance, and then appends the row to DataGridCompra.
Imports MySql.Data.MySqlClient

Partial Public Class FormCompraProveedores
    Inherits System.Windows.Forms.Form

#Region "Declarar Variables"
    '/**** CLASE ****/

#End Region
    'CERRAR LA FORMA
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        CerrarForma()
    End Sub
    'IMAGEN
    Private Sub FormCompraProveedores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each row with status 1 overwrites imglogo, so with several active images the last row
        ' returned is shown; with none, imglogo keeps whatever it already held.
        For Each dato In dt.Rows
            imglogo = funciones.Bytes_Imagen(dato(0))
        Next
        PictureBox2.Image = imglogo
        ' Iniciar runs inside Load, which precedes Shown, so combos, tables and search lists exist
        ' before the Shown handler may call CargarFolio.
        Iniciar(sender, e)
    End Sub
    '/** FORM SHOWN
    Private Sub FormCompraProveedores_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Only a new purchase, with no folio passed in, is cleared and given a folio; an existing
        ' folio was already loaded by Iniciar during Load.
        If FOLIOCOMPRA Is Nothing Then
            Limpiar() 'LIMPIANDO LAS VARIABLES 
            funciones.RecorrerControles(Me.GroupCompra, False)
            CargarFolio()
            IDSuc = ""
        End If
    End Sub
    'sub iniciar 
    Private Sub Iniciar(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            'permisos
            perfil.PermisosVentana(Me)
            'llenamos los combos requeridos
            cnx.LlenarCombo("select * from iva where status=1 order by iva desc", Me.ComboIVA, "iva", "id_iva")
            cnx.LlenarCombo("select * from tipodescuento where status=1;", Me.ComboTipoDescuento, "simbolo", "id_tipodescuento")
            cnx.LlenarCombo("select * from tipopagocompra where status=1;", Me.ComboTipoPago, "tipo", "id_tipopagocompra")
            'este comboArea contendra a la sucursal en donde esta habilitada la seccion de remisiones
            cnx.LlenarCombo("select * from sucursal where id_sucursal=16;", Me.ComboArea, "nombre", "id_sucursal")
            'este comboArea contendra a las sucursales de ventas ya sea foraneas o propias de la empresa
            cnx.LlenarCombo("select 0 as id_sucursal,'Seleccione sucursal' as nombre union select id_sucursal,nombre from sucursal where venta = 0 and administrativo= 0 and status=1 and id_sucursal !=16;", Me.cmbAreaVenta, "nombre", "id_sucursal")


            'LLAMAMOS A LOS MÉTODOS QUE CREAN LOS DATATABLES USADOS PARA GUARDAR LOS DATOS DE COMPRA EN GRID
            Compra.CrearDataTableCompra()
            'LLAMAMOS AL MÉTODO QUE CREA LAS COLUMNAS PARA EL DATAGRID DE UNIDADES 
            CrearDataTableUnidad()
            'LLAMAMOS AL MÉTODO QUE CREA LAS COLUMNAS PARA EL DATAGRID DE UNIDADES PIEZAS
            CrearDataTableUnidadPiezas()

            'ABRIMOS LA CLASE 
            mClassArticulo = New BusquedaGrid

            ' Each BusquedaGrid pairs a text box with the grid that lists its matches; the three
            ' searches share a list height of 400 and differ only in default column and Forma
            ' (article 2 and 1, supplier 1 and 2, folio 0 and 3).
            With mClassArticulo
                .Iniciar(Me.txtCodigo, Me.DataGridBusquedaCodigo) 'Paso el datagrid que voy a ocupar y el textbox con el que voy a buscar
                .AltoLista = 400
                .ColumnaDefault = 2
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 1
            End With
            mClassProveedor = New BusquedaGrid
            With mClassProveedor
                .Iniciar(Me.txtProveedor, Me.DataGridBusquedaProveedor)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 2
            End With
            mClassFolio = New BusquedaGrid
            With mClassFolio
                .Iniciar(Me.txtID, Me.DataGridBusquedaFolio) 'Paso el datagrid que voy a ocupar y el textbox con el que voy a buscar
                .AltoLista = 400
                .ColumnaDefault = 0
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 3
            End With
            ' The date comes from the database server's NOW(), not from the local clock.
            txtFecha.Text = cnx.DevolverCAMPO(Name, "select NOW();")
            ' A folio set before opening loads that stored purchase and disables the article code
            ' box, so no article search can be typed for it.
            If Not FOLIOCOMPRA Is Nothing Then
                If FOLIOCOMPRA.Length > 0 Then
                    txtID.Text = FOLIOCOMPRA
                    'ClassCompra cargamos la compra(donde se mandan los datos guardados de la base de datos)
                    Call MostrarCompra()
                    txtCodigo.Enabled = False
                    MostrarAutorizar()
                End If

            End If


        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "FormCompraProveedores_Load")
        End Try
    End Sub

    Private Sub CargarFolio()
        Try
            ' A folio is generated only once a supplier id sits in lblIDProveedor, because Compra
            ' needs iID_PROVEEDOR set before GenerarHomoclave; with or without a supplier, txtID
            ' ends up disabled.
            If lblIDProveedor.Text.Length > 0 Then
                Compra.iID_PROVEEDOR = CInt(lblIDProveedor.Text)
                folio = True
                txtID.Text = Compra.GenerarHomoclave()
                txtID.Enabled = False
                ' Clearing runs after the new folio is written to txtID, and the invoice folio is
                ' filled only after the clear.
                Limpiar()
                ' When the supplier does not use invoices, the generated folio is reused as the
                ' supplier invoice folio.
                If Not Compra.UtilizaFactura() Then
                    Me.txtFolioFacturaProveedor.Text = txtID.Text
                End If

                Me.txtFolioFacturaProveedor.Focus()
            End If
            txtID.Enabled = False

        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "CargarFolio")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "CargarFolio")
        End Try
    End Sub
    'KEY DOWN = NOS INDICA CUANDO SE PRESIONAN UNA TECLA
    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        Try
            With mClassArticulo
                ' Escape closes the match list and stops; Enter only closes it; F1 closes it and
                ' opens the full search through btnBuscar_Click. The Nothing checks cover keys
                ' that arrive before Iniciar has created the search.
                If e.KeyCode = Keys.Escape Then 'KeyCode = teclas alfanumericas y de movimientos 
                    If Not mClassArticulo Is Nothing Then
                        .closeList()
                    End If
                    Exit Sub
                ElseIf e.KeyCode = Keys.Enter Then 'Salir del datagridview cuando se utilice Enter
                    If Not mClassArticulo Is Nothing Then .closeList()
                ElseIf e.KeyCode = Keys.F1 Then
                    If Not mClassArticulo Is Nothing Then .closeList()
                    btnBuscar_Click(sender, e)
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "txtCodigo_KeyDown")
        End Try
    End Sub

    'EVENTO DE CAMBIO DE CODIGO
    Private Sub txtCodigo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.TextChanged
        Try
            With mClassArticulo
                ' Every text change requeries active articles in the branch selected in ComboArea
                ' whose name contains the typed text, leaving out production articles; the text is
                ' escaped before it goes into the LIKE pattern. An empty box clears the chosen
                ' article instead of searching.
                If txtCodigo.Text.Length > 0 Then
                    .LlenarGrid(cnx.DataTable(" SELECT I.ID_ARTICULO as NUM, " & _
                                 "CLAVE, NOMBRE   FROM inventario I " & _
                                 " INNER JOIN ARTICULO A ON (I.ID_ARTICULO = A.ID_ARTICULO) " & _
                                 " WHERE I.ID_SUCURSAL = " & ComboArea.SelectedValue & _
                                 " and I.STATUS=1 " & _
                                 " AND NOMBRE like '%" & MySqlHelper.EscapeString(Me.txtCodigo.Text) & "%' " & _
                                 " and a.produccion=0 " & _
                                 " ORDER BY I.ID_ARTICULO;"))
                    .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells 'Agranda al dataGridView
                    .showList()
                Else
                    lblIDArticulo.Text = ""
                    limpiarArticulo()
                End If
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "txtCodigo_TextChanged")
        End Try
    End Sub
    'PressEnter para salir del datagridview
    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            ' Keys typed while the match grid has focus are forwarded to txtCodigo, which fires
            ' TextChanged and refilters the list; Backspace drops the last character and does
            ' nothing when the box is already empty.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtCodigo.Text = txtCodigo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtCodigo.Text.Length > 0 Then
                    txtCodigo.Text = Mid(txtCodigo.Text, 1, Len(txtCodigo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtCodigo.Text = txtCodigo.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub
    'Evento Leave
    Private Sub DataGridBusquedaCodigo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridBusquedaCodigo.Leave
        ' Leaving the grid returns focus to the search box so typing continues there.
        txtCodigo.Focus()
    End Sub

    Private Sub txtCantidad_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCantidad.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' The total is recomputed first because CalcularImporteUnitario reads txtTotal; F1
                ' opens the unit search instead.
                CalcularTotalUnidad()
                CalcularImporteUnitario()
            ElseIf e.KeyCode = Keys.F1 Then
                btnBuscarUnidad_Click(sender, e)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "txtCantidad_KeyDown")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "txtCantidad_KeyDown")
        End Try
    End Sub


    Private Sub txtPiezas_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPiezas.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Same order as for quantity; F1 here opens the piece-unit search.
                CalcularTotalUnidad()
                CalcularImporteUnitario()
            ElseIf e.KeyCode = Keys.F1 Then
                btnBuscarUnidadPiezas_Click(sender, e)
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "txtPiezas_KeyDown")
        End Try
    End Sub

    Private Sub txtRango_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRango.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter recomputes total then unit price, in the same order as the other boxes.
                CalcularTotalUnidad()
                CalcularImporteUnitario()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "txtRango_KeyDown")
        End Try
    End Sub

    Private Sub txtImporte_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtImporte.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Changing the amount also refreshes the unit price, again after the total.
                CalcularTotalUnidad()
                CalcularImporteUnitario()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "txtImporte_KeyDown")
        End Try
    End Sub
    '/**** Obtenemos el valor total en la unidad principal e inventario
    Private Sub CalcularTotalUnidad()
        Try
            Dim cantidad, piezas, rango, total As Decimal
            ' Blank boxes count as 1 so one empty field does not zero the product. Example:
            ' cantidad 3, piezas 12, rango blank gives 3 * 12 * 1 = 36, shown as 36.0000. Text
            ' that is not a number makes CDec throw, which is logged and leaves txtTotal
            ' unchanged.
            If Trim(txtCantidad.Text).Length > 0 Then cantidad = CDec(Trim(txtCantidad.Text)) Else cantidad = 1
            If Trim(txtPiezas.Text).Length > 0 Then piezas = CDec(Trim(txtPiezas.Text)) Else piezas = 1
            If Trim(txtRango.Text).Length > 0 Then rango = CDec(Trim(txtRango.Text)) Else rango = 1
            total = (cantidad * piezas) * rango

            txtTotal.Text = Format(total, "##,####0.0000")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "CalcularTotalUnidad")
        End Try
    End Sub
    Private Sub CalcularImporteUnitario()
        Try
            With Compra
                ' Both the amount and the total must be filled; the total is parsed back from its
                ' formatted text, and Compra computes the per-unit price from the two.
                If (Trim(txtImporte.Text).Length > 0 And Trim(txtTotal.Text).Length > 0) Then
                    txtPrecioUnitario.Text = .CalcularImporteUnitario(CDec(Trim(txtImporte.Text)), CDec(Trim(txtTotal.Text)))
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "CalcularImporteUnitario")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when the article may be added at this price. An empty id gives False; no agreed
    ''' cost (0 or less) or a rise within the tolerance gives True; a larger rise shows the recent
    ''' prices and needs both confirmation and an AUTORIZACOSTOPROVEEDOR authorization.
    ''' </summary>
    Private Function fnVerificaVariacionCosto(ByVal id_articulo As String, ByVal preciounitario As Decimal) As Boolean
        Dim bandera As Boolean = False
        Dim nombrearticulo As String = ""
        Dim costopactado As Decimal = Nothing
        Dim variacioncosto As Decimal = Nothing
        Dim costohorgura As Decimal = Nothing
        Dim mensaje As String = ""
        Dim datos As DataTable
        Try

            If id_articulo = "" Then
                Return False
            End If
            costohorgura = cnx.DevolverCAMPO(Name, "SELECT VALOR FROM configuracionesauditoria WHERE CONFIGURACION = 'COSTO HOLGURA EN COMPRAS';")
            costopactado = cnx.DevolverCAMPO(Name, "SELECT COSTOPACTOPROV FROM ARTICULO WHERE ID_ARTICULO = " & id_articulo)
            nombrearticulo = cnx.DevolverCAMPO(Name, "SELECT NOMBRE FROM ARTICULO WHERE ID_ARTICULO = " & id_articulo)
            If costopactado > 0 Then
                ' Only a price above the agreed cost can trigger a check, since a lower price
                ' gives a negative variation. Example: agreed 10.00, tolerance 0.50, price 10.80
                ' gives 0.80 > 0.50, so authorization is asked; at 10.40 the article passes.
                variacioncosto = preciounitario - costopactado
                If variacioncosto > costohorgura Then
                    mensaje = "EXISTE UNA DIFERENCIA EN COSTO EN EL ARTÍCULO " & nombrearticulo & " POR: $" & variacioncosto & ", POR TANTO SE NECESITA AUTORIZACIÓN." & vbNewLine & vbNewLine & "COSTO UNITARIO PACTADO: $" & costopactado & vbNewLine & "COSTO UNITARIO ACTUAL: $" & preciounitario & vbNewLine
                    ' Up to four of the most recent active prices are appended, newest first, each
                    ' as its date followed by its price.
                    datos = cnx.DataTable("SELECT PRECIOUNITARIO,FECHAALTA FROM compraprecioarticulo WHERE ID_ARTICULO = " & id_articulo & " AND STATUS = 1 ORDER BY FECHAALTA DESC LIMIT 4;")
                    For i As Integer = 0 To datos.Rows.Count - 1
                        mensaje &= vbNewLine & "COSTO " & datos.Rows(i)(1) & ": $" & datos.Rows(i)(0)
                    Next

                    Dim mMsgV = New formMsgValidar(mensaje, 2000, "AUTORIZACION DE VARIACIÓN DE PRECIO")
                    mMsgV.ShowDialog()
                    ' Declining the dialog rejects at once; accepting still needs an authorizing
                    ' user, whose id is kept in idusuarioAutorizaCosto and later stored in the
                    ' grid row.
                    If Not mMsgV.bValor Then
                        Return False
                    Else
                        If Autorizar("AUTORIZACOSTOPROVEEDOR") Then
                            bandera = True
                            idusuarioAutorizaCosto = IDUsuarioTesoreria
                        Else
                            bandera = False
                        End If
                    End If
                Else
                    bandera = True
                End If
            Else
                bandera = True
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "fnVerificaVariacionCosto")
            ' On any error the flag is returned as it stood, which is False unless a branch had
            ' already set it.
            Return bandera
        End Try
        Return bandera
    End Function
    ''' <summary>
    ''' Success is read from IDUsuarioTesoreria after the modal authorization dialog closes: 0 means
    ''' nobody authorized.
    ''' </summary>
    Private Function Autorizar(ByVal permiso As String)
        Try
            FormAutorizacionesSimples.opcion = permiso
            FormAutorizacionesSimples.ShowDialog()
            If IDUsuarioTesoreria = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "Autorizar")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Autorizar")
            Return False
        End Try
    End Function
    Private Function AgregarArticulo() As Boolean
        Dim qdcoia As String = "0"
        Dim preciodiffcosto As String
        Dim pd As Decimal = 0
        Dim dsd As String = ""
        Try
            ' Reset first so a row added without a cost authorization records 0 rather than an
            ' earlier article's authorizer.
            idusuarioAutorizaCosto = 0
            'VERIFICA QUE SE AUTORICE EL COSTO
            If txtImporte.Enabled = True Then
                ' After GroupTotales is walked, a raised validar flag is reset and the add is
                ' refused.
                funciones.RecorrerControles(GroupTotales, True)
                If validar Then validar = False : Return False
                ' The cost variation check runs only when this audit setting holds "1".
                qdcoia = cnx.DevolverCAMPO(Name, "SELECT VALOR FROM configuracionesauditoria WHERE CONFIGURACION = 'ACTIVAR AUTORIZACION DE VARIACION DE COSTO';")
                ' An article whose ID_ARTICULO is already in DataGridCompra is refused with a
                ' message, so each article appears once per purchase.
                If Not funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", Me.DataGridCompra) Then
                    If qdcoia = "1" Then
                        pd = txtPrecioUnitario.Text
                        If (ComboIVA.Text <> 0) Then
                            If (ComboIVA.Text.Length < 2) Then dsd = "1.0" & ComboIVA.Text Else dsd = "1." & ComboIVA.Text
                            pd = (pd * dsd)
                        End If
                        If Not fnVerificaVariacionCosto(lblIDArticulo.Text, CDec(txtPrecioUnitario.Text)) Then Return False
                        ' Once the cost passes, the user may make the current unit price the
                        ' agreed supplier cost; it is written with invariant culture so the SQL
                        ' always gets a period as decimal separator.
                        If (ShowMessage.ShowMsg("¿DESEA ACTUALIZAR EL PRECIO COMO PACTADO POR PROVEEDOR?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button2, "EMPRESA DEMO") = Windows.Forms.DialogResult.Yes) Then
                            Dim costoPactadoNuevo As Decimal = CDec(Trim(txtPrecioUnitario.Text))
                            cnx.manipuladorDatos("UPDATE articulo SET COSTOPACTOPROV = " & costoPactadoNuevo.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE ID_ARTICULO = " & lblIDArticulo.Text & ";", False)
                            ShowMessage.ShowMsg("PRECIO ACTUALIZADO CON ÉXITO")
                        End If
                    End If
                    ' cmbAreaVenta's first entry is the placeholder with id 0 from Iniciar's union
                    ' query, so 0 means no sales branch was chosen and the row gets an empty
                    ' branch name.
                    If cmbAreaVenta.SelectedValue = 0 Then
                        preciodiffcosto = ""
                    Else
                        preciodiffcosto = cmbAreaVenta.Text
                    End If

                    ' Values must follow DataGridCompra's column order; the row ends with the
                    ' sales branch id, its name and the cost authorizer id.
                    DataGridCompra.Rows.Add(lblIDArticulo.Text, txtCodigo.Text, txtCantidad.Text, comboUnidad.Text, comboUnidad.SelectedValue, txtPiezas.Text, ComboUnidadPieza.Text, ComboUnidadPieza.SelectedValue, txtRango.Text, txtTotal.Text, txtPrecioUnitario.Text, ComboIVA.Text, txtDescuento.Text, txtImporte.Text, ComboTipoDescuento.SelectedValue, ComboIVA.SelectedValue, 0, 0, 0, txtUnidadRango.Text, cmbAreaVenta.SelectedValue, preciodiffcosto, idusuarioAutorizaCosto)
                    'Si el renglon tiene sucursal de venta lo pintamos para que se diferencie de los demas
                    If DataGridCompra.Rows(DataGridCompra.Rows.Count - 1).Cells("id_sucursalventa").Value > 0 Then
                        ' Rows bound for a sales branch (id above 0) are painted sea green with
                        ' white text to set them apart.
                        DataGridCompra.Rows(DataGridCompra.Rows.Count - 1).DefaultCellStyle.BackColor = Color.SeaGreen
                        DataGridCompra.Rows(DataGridCompra.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White
                    End If

                Else
                    Call ShowMessage.ShowMsg("El articulo que quiere agregar ya se encuentra en la lista.", ShowMsgImage.Alert)
                    Return False
                End If
            Else
                ' With txtImporte disabled nothing is checked and the article is not added.
                Return False
            End If
            Return True
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "AgregarArticulo")
            Return False
        End Try
    End Function


End Class
