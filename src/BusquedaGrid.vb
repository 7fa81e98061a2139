' Turns a caller's TextBox and DataGridView into a drop-down search list. Iniciar moves the grid
' onto a borderless floating form with a close button, LlenarGrid binds a DataTable and sets
' column widths and captions, and showList places that form just under the text box. The row the
' user picks with Enter or a double-click is read through ValueColumn, IDColumn and the other
' column readers, then written into one of many screens chosen by the public Forma number, which
' the caller sets beforehand. closeList, the Deactivate handler and the Escape key hide the form
' again, and closeList also rebuilds a balloon tooltip from the selected row when ShowToolTip is
' on. Iniciar must run before showList, closeList, LlenarGrid or AnchoLista, since they use the
' controls it stores.
Option Explicit On
Option Strict On
Imports System.Windows.Forms
Public Class BusquedaGrid
    ''' <summary>
    ''' Balloon tooltip shown on the text box; MostrarToolTip disposes the previous one and creates
    ''' a new one on every call, and Dispose frees the last one.
    ''' </summary>
    Dim tooltip As ToolTip
    Private Const CB_SHOWDROPDOWN As Integer = &H14F

    ''' <summary>
    ''' Win32 PostMessage through its ANSI alias: it queues the message on the window's thread and
    ''' returns at once, without waiting for it to be handled.
    ''' </summary>
    Private Declare Function PostMessage Lib "user32" _
     Alias "PostMessageA" _
     (ByVal hwnd As IntPtr, _
      ByVal wMsg As Integer, _
      ByVal wParam As Integer, _
      ByVal lParam As Integer) _
     As Integer

    ''' <summary>
    ''' Raised only by the close button's Click; the helper does not hide the list on that click, so
    ''' hiding it is up to the handler, for example by calling closeList.
    ''' </summary>
    Public Event onButtonClose()
    ''' <summary>
    ''' Raised on every closeList call, even when the floating form is already hidden; the
    ''' Deactivate handler hides the form without raising it.
    ''' </summary>
    Public Event onCloseList()
    ''' <summary>
    ''' Raised by showList after the form has been sized and placed but before Show, so handlers run
    ''' while the list is still hidden.
    ''' </summary>
    Public Event onOpenList()

    'Definicion de constantes de la ventana flotante, inicializadas por defecto
    Private m_Ancho_Lista As Integer = 500
    ''' <summary>
    ''' Grid height in pixels; showList makes the floating form 25 pixels taller than this to leave
    ''' room for the close button.
    ''' </summary>
    Private m_Alto_Lista As Integer = 130
    ''' <summary>
    ''' Index of the grid column that ValueColumn returns and that the tooltip takes its title from;
    ''' the default of 0 is the same column that IDColumn reads.
    ''' </summary>
    Private m_Columna As Integer = 0
    Private mShowToolTip As Boolean = False
    Private mShowDialog As Boolean = False
    ''' <summary>
    ''' Index of the column read by ValueExtColumn, which the Enter handler uses for Forma 26.
    ''' </summary>
    Private m_ColumnaExt As Integer = 0

    ''' <summary>
    ''' Selects which screen receives the chosen row in the Enter and double-click handlers; a value
    ''' with no branch there only sets the text box text on Enter.
    ''' </summary>
    Public Forma As Integer

    Public Property ColumnaDefault() As Integer
        Get
            Return Me.m_Columna
        End Get
        Set(ByVal value As Integer)
            Me.m_Columna = value
        End Set
    End Property
    Public Property ColumnaExt() As Integer
        Get
            Return Me.m_ColumnaExt
        End Get
        Set(ByVal value As Integer)
            Me.m_ColumnaExt = value
        End Set
    End Property

    Public Property AltoLista() As Integer
        Get
            Return Me.m_Alto_Lista
        End Get
        Set(ByVal value As Integer)
            ' Any height below 100 is replaced by 200, not by 100: 80 becomes 200, while 150 is
            ' kept as is.
            If value < 100 Then
                Me.m_Alto_Lista = 200
            Else
                Me.m_Alto_Lista = value
            End If
        End Set
    End Property

    Public Property AnchoLista() As Integer
        Get
            Return Me.m_Ancho_Lista
        End Get
        Set(ByVal value As Integer)
            ' The list never gets narrower than the text box: with a 300-pixel text box, 250 or
            ' 300 become 310 and 400 stays 400. The setter reads m_TextBox.Width, so it is used
            ' after Iniciar has stored the text box.
            If value <= Me.m_TextBox.Width Then
                Me.m_Ancho_Lista = Me.m_TextBox.Width + 10
            Else
                Me.m_Ancho_Lista = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read only by MostrarToolTip, which does nothing while this is False.
    ''' </summary>
    Public Property ShowToolTip() As Boolean
        Get
            Return Me.mShowToolTip
        End Get
        Set(ByVal value As Boolean)
            Me.mShowToolTip = value
        End Set
    End Property

    Public Property ShowDialog() As Boolean
        Get
            Return Me.mShowDialog
        End Get
        Set(ByVal value As Boolean)
            Me.mShowDialog = value
        End Set
    End Property

    ''' <summary>
    ''' Public and WithEvents, so assigning another control here moves the MouseDown handler to that
    ''' control as well.
    ''' </summary>
    Public WithEvents m_TextBox As TextBox
    Public WithEvents m_DataGridView As DataGridView
    ''' <summary>
    ''' Borderless floating form that holds the grid and the close button; it exists only after
    ''' Iniciar has run.
    ''' </summary>
    Private WithEvents m_frm_Container As Form
    Private WithEvents m_ButtonClose As Button

    ''' <summary>
    ''' Binds the helper to one text box and one grid, once: the later steps of showList and the
    ''' handlers all use the controls stored here.
    ''' </summary>
    Public Sub Iniciar(ByVal txt As TextBox, ByVal DataGridView As DataGridView)

        ' Both fields are empty only before the first call, so a second call reaches the message
        ' box and changes nothing.
        If (Me.m_TextBox Is Nothing) And (Me.m_DataGridView Is Nothing) Then

            'Referencia al TextBox

            Me.m_TextBox = txt


            'Creo el contenedor flotante
            Me.m_frm_Container = New Form

            With Me.m_frm_Container

                ' No border and no taskbar entry, so the form looks like a drop-down under the
                ' text box; it stays hidden until showList.
                .FormBorderStyle = FormBorderStyle.None
                .ShowInTaskbar = False
                .Visible = False

            End With

            Me.m_DataGridView = DataGridView
            With Me.m_DataGridView
                ' The grids given are small placeholders, and Mono's DataGridView throws while painting a grid with
                ' no columns that is narrower than its row headers (then hides it for good); showList sizes it again.
                .Size = New Size(Me.m_Ancho_Lista, Me.m_Alto_Lista)
                ' Setting Parent moves the caller's grid out of its own screen and onto the
                ' floating form.
                .Parent = Me.m_frm_Container
                .Visible = True
                ' Read-only full-row selection with no new-row line keeps the grid a pick list, so
                ' CurrentRow is always a real data row.
                .ReadOnly = True
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .AllowUserToAddRows = False
            End With

            ' Only created and parented here; showList sets its text, size and position each time
            ' the list opens.
            Me.m_ButtonClose = New Button
            With Me.m_ButtonClose

                .Parent = Me.m_frm_Container

            End With

        Else
            MsgBox("Ya se han indicado los controles")
            Exit Sub

        End If


    End Sub

    Private Sub m_TextBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_TextBox.MouseDown
        ' Queues the message on the text box's own handle each time it is clicked, so it is
        ' handled after this MouseDown handler returns.
        PostMessage(Me.m_TextBox.Handle, _
                CB_SHOWDROPDOWN, 0, 0)


    End Sub

    ''' <summary>
    ''' Hides the floating form and gives focus back to the text box; onCloseList is raised even
    ''' when the form was already hidden.
    ''' </summary>
    Public Sub closeList()

        ' Runs first so the tooltip is built from the grid's current row before the form is
        ' hidden.
        MostrarToolTip()
        RaiseEvent onCloseList()

        ' Focus goes back to the text box only when the list was actually open.
        If Me.m_frm_Container.Visible Then

            Me.m_frm_Container.Visible = False
            Me.m_TextBox.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Hides the list as soon as the floating form loses activation, such as on a click elsewhere;
    ''' unlike closeList it builds no tooltip, raises no event and moves no focus.
    ''' </summary>
    Private Sub m_frm_Container_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_frm_Container.Deactivate
        If Me.m_frm_Container.Visible Then
            Me.m_frm_Container.Visible = False
        End If
    End Sub

    Public Sub showList()
        ' When the list is already open nothing changes: no resizing, no event and no focus
        ' change.
        If Me.m_frm_Container.Visible Then

        Else

            Dim SZ As SizeF
            Dim GR As Graphics
            Dim Pt As Point
            Dim PtCliente As Point
            Dim dummyPoint As Point

            ' dummyPoint keeps its default (0, 0), so this is the screen position of the text
            ' box's top-left corner.
            PtCliente = Me.m_TextBox.PointToScreen(dummyPoint)
            Pt = Me.m_frm_Container.PointToClient(PtCliente)

            With Me.m_frm_Container

                ' The form goes right under the text box: with the text box at screen (100, 200)
                ' and 20 pixels tall, and a 500 by 130 list, the bounds become (100, 220, 500,
                ' 155).
                .SetBounds(PtCliente.X, PtCliente.Y + Me.m_TextBox.Height, Me.m_Ancho_Lista, Me.m_Alto_Lista + 25)
                .BringToFront()

            End With


            With Me.m_TextBox

                ' These colours stay on the text box after the list closes; closeList does not
                ' restore them.
                .BackColor = Color.AliceBlue
                .ForeColor = Color.Black

            End With

            With Me.m_ButtonClose
                .Text = "Cerrar"
                ' The caption is measured with the form's Graphics, which is disposed right after
                ' measuring, to size the button to its text.
                GR = Me.m_frm_Container.CreateGraphics
                SZ = New SizeF
                SZ = GR.MeasureString(.Text, .Font)
                GR.Dispose()
                'Defino un tamaño razonable
                .Size = New Size(CInt(SZ.Width * 1.21), 22)

                'Posicionamiento
                .Location = New Point(Me.m_frm_Container.Width - (Me.m_ButtonClose.Width + 2), Me.m_frm_Container.Height - Me.m_ButtonClose.Height - 2)

            End With

            With Me.m_DataGridView

                ' Puts the grid back on the form when its Parent has been cleared, as Dispose
                ' does, because the next line sizes it from the Parent.
                If .Parent Is Nothing Then
                    .Parent = Me.m_frm_Container
                End If

                ' Leaves a border and the button strip: on a 500 by 155 form the grid gets (2, 3,
                ' 495, 121), so it ends at 124, above the button at 131.
                .SetBounds(2, 3, .Parent.Width - 5, .Parent.Height - 34)
            End With

            RaiseEvent onOpenList()

            Me.m_frm_Container.Show()
            ' Focus on the grid sends Enter and Escape to the grid's KeyDown handler.
            Me.m_DataGridView.Focus()

        End If


    End Sub

    ''' <summary>
    ''' Only raises onButtonClose; the list stays open unless a handler closes it.
    ''' </summary>
    Private Sub m_button_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_ButtonClose.Click

        RaiseEvent onButtonClose()
    End Sub

    ''' <summary>
    ''' Double-click acts only for Forma 35 to 37, 85 and 86; any other value does nothing here and
    ''' leaves the list open.
    ''' </summary>
    Private Sub m_DataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles m_DataGridView.CellDoubleClick

        Dim tbox As TextBox
        tbox = Me.m_TextBox
        ' ValueColumn gives Nothing when there is no current row or the cell in ColumnaDefault is
        ' empty.
        If ValueColumn() IsNot Nothing Then


            ' Each branch fills the chosen screen's ID fields from IDColumn and IDSucColumn, then
            ' runs that screen's lookup.
            Select Case Forma
                Case 35 'FormVentaAtencionClientes buscar colonia
                    FormVentaAtencionClientes.busquedaGrid = True
                    tbox.Text = ValueColumn()
                    FormVentaAtencionClientes.lbIDColonia.Text = CStr(IDColumn)
                    FormVentaAtencionClientes.lbIDColSuc.Text = CStr(IDSucColumn)
                    FormVentaAtencionClientes.BuscarCP()
                Case 36 'FormVentaAtencionClientes buscar cliente por nombre
                    FormVentaAtencionClientes.busquedaGrid = True
                    tbox.Text = ValueColumn()
                    FormVentaAtencionClientes.lbIDCliente.Text = CStr(IDColumn)
                    FormVentaAtencionClientes.lbIDClienteSuc.Text = CStr(IDSucColumn)
                    FormVentaAtencionClientes.buscarCliente(FormVentaAtencionClientes.txtTelefono.Text)


                Case 37 'FormVentaAtencionClientes buscar cliente por Domicilio
                    FormVentaAtencionClientes.busquedaGrid = True
                    tbox.Text = ValueColumn()

                ' For 85 and 86 the list stays open after the double-click, since only 35 to 37
                ' close it below.
                Case 85
                    FormConversionPorCompuesto.txtIDArticuloFinal.Text = CStr(IDColumn)
                    tbox.Text = ValueColumn()
                    FormConversionPorCompuesto.sbObtenerDetalle()
                Case 86
                    FormConversionPorCompuesto.txtIDMateriaPrima.Text = CStr(IDColumn)
                    tbox.Text = ValueColumn()
                    FormConversionPorCompuesto.sbObtenerCosto(IDColumn)

            End Select


        Else
            ' With nothing to read, most values clear the text box, while 35 to 37 only close the
            ' list and keep what was typed.
            If Not (Forma = 35 Or Forma = 36 Or Forma = 37) Then
                tbox.Text = ""
            Else
                Me.closeList()
            End If

        End If
        ' For 35 to 37 a double-click always ends with the list closed, with or without a value.
        If Forma = 35 Or Forma = 36 Or Forma = 37 Then
        Me.closeList()
        End If
        tbox = Nothing
    End Sub
    ''' <summary>
    ''' Escape closes the list; Enter writes the chosen row into the screen selected by Forma, sets
    ''' the text box text, then closes the list.
    ''' </summary>
    Private Sub m_DataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_DataGridView.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.closeList()
            ' For these values Escape also wipes the typed search text.
            If Forma = 48 Or Forma = 85 Or Forma = 86 Then Me.m_TextBox.Text = ""
        ElseIf e.KeyCode = Keys.Enter Then
            With Me.m_TextBox
                ' Inside this With, a bare .Text means the text box text.
                If Not ValueColumn() Is Nothing Then

                    ' Branches with an empty body, such as 7, 8, 21 and 22, update no screen; for
                    ' them only the text box text is set after the chain.
                    If Forma = 1 Then
                        FormCompraProveedores.limpiarArticulo()
                        FormCompraProveedores.MostrarArticulo(CInt(IDColumn()))

                    ElseIf Forma = 2 Then
                        FormCompraProveedores.lblIDProveedor.Text = CStr(IDColumn)

                    ElseIf Forma = 3 Then
                        ' Forma 3 is the only branch that sends the displayed value instead of the
                        ' ID as the screen's key.
                        FormCompraProveedores.txtID.Text = CStr(ValueColumn)
                        FormCompraProveedores.MostrarCompra()

                    ElseIf Forma = 4 Then
                        FormContraRecibos.lblIDProveedor.Text = CStr(IDColumn)
                        FormContraRecibos.MostrarFacturas()

                    ElseIf Forma = 5 Then
                        FormCompraGastos.lblIDProveedor.Text = CStr(IDColumn)

                    ElseIf Forma = 6 Then
                        FormCompraGastos.lblIDservicio.Text = CStr(IDColumn)
                        FormCompraGastos.GastoArt = True
                        FormCompraGastos.Activar(True)

                    ElseIf Forma = 7 Or Forma = 8 Then


                    ElseIf Forma = 9 Then
                        FormAltaGastoRecordatorio.txtID.Text = CStr(IDColumn())
                        FormAltaGastoRecordatorio.MostrarGastos()

                    ElseIf Forma = 10 Then
                        FormCuentasporPagar.lblIDProveedor.Text = CStr(IDColumn)
                        FormCuentasporPagar.BusquedaArt = True
                        FormCuentasporPagar.CargarCuentasporPagar()

                    ElseIf Forma = 11 Then
                        FormReporteCompras.lblIDProveedor.Text = CStr(IDColumn)
                        FormReporteCompras.MostrarReporte()

                    ElseIf Forma = 12 Then
                        FormMovimientoInventarioEntrada.lblIDArticulo.Text = CStr(IDColumn)
                        FormMovimientoInventarioEntrada.Mostrarunidad()

                    ElseIf Forma = 13 Then
                        FormMovimientoInventarioSalida.lblIDArticulo.Text = CStr(IDColumn)
                        FormMovimientoInventarioSalida.Mostrarunidad()

                    ElseIf Forma = 14 Then
                        FormRangoArticulo.lblIDArticulo.Text = CStr(IDColumn)
                        FormRangoArticulo.MostrarRango()

                    ElseIf Forma = 15 Then 'FormProduccion buscador compuesto
                        FormProduccion.lblIDCompuesto.Text = CStr(IDColumn)
                        FormProduccion.MostrarArticulosCompuesto()

                    ElseIf Forma = 16 Then
                        FormAltaCompuestos.lblID.Text = CStr(IDColumn())
                        FormAltaCompuestos.Busqueda = True
                        FormAltaCompuestos.CargarDetallesCompuesto()

                    ElseIf Forma = 17 Then
                        FormAltaCompuestos.lblIDCompuesto.Text = CStr(IDColumn)
                        FormAltaCompuestos.Busqueda = True
                        FormAltaCompuestos.Mostrarunidad()

                    ElseIf Forma = 18 Then

                        FormAltaSucursales.lblIDColonia.Text = CStr(IDColumn())
                        FormAltaSucursales.lblIDColoniaSucursal.Text = CStr(IDSucColumn)
                        FormAltaSucursales.bColonia = True

                    ElseIf Forma = 19 Then

                        FormAltaClientesAdministrativo.busquedaGrid = True
                        .Text = ValueColumn()
                        FormAltaClientesAdministrativo.lblIDCliente.Text = CStr(IDColumn)
                        FormAltaClientesAdministrativo.lblIDClienteSuc.Text = CStr(IDSucColumn)
                        FormAltaClientesAdministrativo.Buscarcliente()

                    ElseIf Forma = 20 Then
                        FormVentasInternas.lblIDArticulo.Text = CStr(IDColumn)
                        FormVentasInternas.MostrarUnidad(CInt(IDColumn), True)
                        FormVentasInternas.BusquedaArt = True
                        ' The price lookup runs after MostrarUnidad and reads back the ID just
                        ' written to the label, so the label must be set first.
                        FormVentasInternas.txtPrecioVenta.Text = FormVentasInternas.ObtenerPrecio(CInt(FormVentasInternas.lblIDArticulo.Text))


                    ElseIf Forma = 21 Or Forma = 22 Then



                    ElseIf Forma = 23 Then
                        FormMovimientosArticulo.lblIDArticulo.Text = CStr(IDColumn())
                    ElseIf Forma = 24 Then
                        FormPromociones.lblIDArticulo.Text = CStr(IDColumn)

                    ElseIf Forma = 25 Then
                        FormProveedorArticulo.lblID.Text = CStr(IDColumn)
                        FormProveedorArticulo.txtSecundario.Enabled = True
                        FormProveedorArticulo.MostrarConsultaGrid()
                    ElseIf Forma = 26 Then
                        FormProveedorArticulo.lblIDSecundario.Text = CStr(IDColumn)
                        ' Takes its value from the ColumnaExt column, so the caller must set
                        ' ColumnaExt to the unit column for this search.
                        FormProveedorArticulo.txtUnidadRango.Text = CStr(ValueExtColumn)
                        FormProveedorArticulo.BuscarUnidadesRangos()
                    ElseIf Forma = 27 Then
                        FormPedidos.lblID.Text = CStr(IDColumn)
                        FormPedidos.Busqueda(IDSucursal)
                    ElseIf Forma = 28 Then
                        FormCortesias.lblIDArticulo.Text = CStr(IDColumn)
                    ElseIf Forma = 29 Then

                        FormCortesias.lblIDProductoGrupo.Text = CStr(IDColumn)
                    ElseIf Forma = 30 Then
                        FormAltaSucursales.txtID.Text = CStr(IDColumn)
                        FormAltaSucursales.bSucursal = True
                        FormAltaSucursales.BuscarSucursal()
                    ElseIf Forma = 31 Then

                        FormAjustesInventario.lblIDArticulo.Text = CStr(IDColumn)

                        'FormSurtirPedido tomar articulo id
                    ElseIf Forma = 32 Then
                        FormSurtirPedido.BusquedaArt = True
                        FormSurtirPedido.lblIDArticulo.Text = CStr(IDColumn)
                        FormSurtirPedido.MostrarUnidad(CInt(IDColumn), True)
                    ElseIf Forma = 33 Then
                        FormAjustesInventarioSucursal.lblIDArticulo.Text = CStr(IDColumn)
                    ElseIf Forma = 34 Then
                        FormAltaInventario.txtID.Text = CStr(IDColumn)
                        FormAltaInventario.MostrarUnidadArticulo()
                        FormAltaInventario.LimpiarNuevo()
                        'FormVentaAtencionClientes buscar colonia
                    ElseIf Forma = 35 Then
                        FormVentaAtencionClientes.busquedaGrid = True
                        .Text = ValueColumn()
                        FormVentaAtencionClientes.lbIDColonia.Text = CStr(IDColumn)
                        FormVentaAtencionClientes.lbIDColSuc.Text = CStr(IDSucColumn)
                        FormVentaAtencionClientes.BuscarCP()

                        'FormVentaAtencionClientes buscar cliente por nombre
                    ElseIf Forma = 36 Then
                        FormVentaAtencionClientes.busquedaGrid = True
                        .Text = ValueColumn()
                        FormVentaAtencionClientes.lbIDCliente.Text = CStr(IDColumn)
                        FormVentaAtencionClientes.lbIDClienteSuc.Text = CStr(IDSucColumn)
                        FormVentaAtencionClientes.buscarCliente(FormVentaAtencionClientes.txtTelefono.Text)

                        'FormVentaAtencionClientes buscar cliente por Domicilio
                    ElseIf Forma = 37 Then
                        FormVentaAtencionClientes.busquedaGrid = True
                        .Text = ValueColumn()
                    ElseIf Forma = 38 Then
                        FormCompraManual.lblIDArticulo.Text = CStr(IDColumn)
                        FormCompraManual.Mostrarunidad()

                    ElseIf Forma = 39 Then
                        'FormAjusteInventarioArticulos buscar Articulo
                        FormAjusteInventarioArticulos.lblIDArticulo.Text = CStr(IDColumn)
                        FormAjusteInventarioArticulos.UnidadArticulo(CInt(IDColumn))
                    ElseIf Forma = 40 Then
                        'FormArticuloRangoProduccion buscar Articulo
                        FormArticuloRangoProduccion.lblIDArticulo.Text = CStr(IDColumn)
                        FormArticuloRangoProduccion.MostrarRango()

                    ElseIf Forma = 41 Then
                        'FormConversion buscar Articulo
                        FormConversion.txtIDArticulo.Text = CStr(IDColumn)
                        FormConversion.MostrarArticulosConversion()
                        FormConversion.Busqueda = True

                    ElseIf Forma = 42 Then
                        'FormConversionArticulo buscar articulo
                        FormConversionArticulo.txtIDArticulo.Text = CStr(IDColumn)
                        FormConversionArticulo.MostrarArticulosConversion()
                        FormConversionArticulo.Busqueda = True

                    ElseIf Forma = 43 Then
                        'FormProduccionCocina buscador compuesto
                        FormProduccionCocina.lblIDCompuesto.Text = CStr(IDColumn)
                        FormProduccionCocina.MostrarArticulosCompuesto()


                    ElseIf Forma = 44 Then
                        'FormConversionTres buscar Articulo
                        FormConversionTres.txtIDArticulo.Text = CStr(IDColumn)
                        FormConversionTres.MostrarArticulosConversion()
                        FormConversionTres.Busqueda = True

                    ElseIf Forma = 45 Then
                        'FormConversionCompuestos buscar Articulo
                        FormConversionCompuestos.txtIDArticulo.Text = CStr(IDColumn)
                        FormConversionCompuestos.LlenarComboCompuesto()
                        FormConversionCompuestos.Busqueda = True

                    ElseIf Forma = 46 Then
                        'FormPedidoSucursal buscar Articulo
                        FormPedidosDeSucursal.lblIDArticulo.Text = CStr(IDColumn)
                        FormPedidosDeSucursal.MostrarUnidad(CInt(IDColumn))
                        .Text = ValueColumn()


                    ElseIf Forma = 47 Then

                        FormAltaClientesAdministrativo.busquedaGrid = True
                        .Text = ValueColumn()
                        FormAltaClientesAdministrativo.lblIDColonia.Text = CStr(IDColumn)
                        FormAltaClientesAdministrativo.lblIDColoniaSuc.Text = CStr(IDSucColumn)
                        FormAltaClientesAdministrativo.BuscarCP()

                    ElseIf Forma = 48 Then
                        FormCompraGastosProveedor.lblIDProveedor.Text = CStr(IDColumn)
                        FormCompraGastosProveedor.folio = True
                        FormCompraGastosProveedor.GenerarHomoclave()

                    ElseIf Forma = 49 Then
                        FormCompraGastosProveedor.lblIDservicio.Text = CStr(IDColumn)
                        FormCompraGastosProveedor.Activar(True)

                    ElseIf Forma = 50 Then
                        FormAbonosProveedor.lblIDProveedor.Text = CStr(IDColumn)
                        FormAbonosProveedor.BusquedaProv = True
                        FormAbonosProveedor.Buscar()

                    ElseIf Forma = 51 Then
                        FormVentasProcesos.lblIDArticulo.Text = CStr(IDColumn)
                        FormVentasProcesos.MostrarUnidad(CInt(IDColumn), True)
                        FormVentasProcesos.BusquedaArt = True
                        FormVentasProcesos.txtPrecioVenta.Text = FormVentasProcesos.ObtenerPrecio(CInt(FormVentasProcesos.lblIDArticulo.Text))

                        'FormAbonoFaltantes
                    ElseIf Forma = 52 Then
                        FormAbonoFaltantes.lblIDUsuario.Text = CStr(IDColumn)
                        FormAbonoFaltantes.lbIDUsuarioSuc.Text = CStr(IDSucColumn)
                        FormAbonoFaltantes.BusquedaUsuario = True
                        FormAbonoFaltantes.BuscarUsuario()
                    ElseIf Forma = 53 Then
                        'Busqueda de la colonia a actualizar
                        FormColoniasActualizacion.busquedaGrid = True
                        .Text = ValueColumn()
                        FormColoniasActualizacion.lbIDColoniaActual.Text = CStr(IDColumn)
                        FormColoniasActualizacion.lblIDColoniaActualSuc.Text = CStr(IDSucColumn)
                        ' Both IDs are passed as trimmed text, not as Integer.
                        FormColoniasActualizacion.BuscarClientesxColonia(Trim(CStr(IDColumn())), Trim(CStr(IDSucColumn)))
                    ElseIf Forma = 54 Then
                        'Busqueda de la nueva colonia
                        FormColoniasActualizacion.busquedaGrid = True
                        .Text = ValueColumn()
                        FormColoniasActualizacion.lbIDColoniaNueva.Text = CStr(IDColumn)
                        FormColoniasActualizacion.lblIDColoniaNuevaSuc.Text = CStr(IDSucColumn)
                    ElseIf Forma = 55 Then  'FormGastosCorteDiario buscar servicio
                        FormGastosCorteDiario.lblIDservicio.Text = CStr(IDColumn)
                        FormGastosCorteDiario.GastoArt = True
                        FormGastosCorteDiario.Activar(True)
                    ElseIf Forma = 56 Then 'FormVentasInternas
                        frmVentasInternasV2.lblIDArticulo.Text = CStr(IDColumn)
                        frmVentasInternasV2.MostrarUnidad(CInt(IDColumn), True)
                        frmVentasInternasV2.BusquedaArt = True
                        frmVentasInternasV2.txtPrecioVenta.Text = frmVentasInternasV2.ObtenerPrecio(CInt(frmVentasInternasV2.lblIDArticulo.Text))

                    ElseIf Forma = 57 Then
                        FormRegistrosHuella.Busqueda = True
                        .Text = ValueColumn()
                        FormRegistrosHuella.txtId.Text = CStr(IDColumn)
                        FormRegistrosHuella.lbIDUsuarioSucursal.Text = CStr(IDSucColumn)

                        FormRegistrosHuella.BuscarUsuario()
                        closeList()
                        ' Forma 57 closes the list itself and leaves early, so the text overwrite
                        ' and the closing after this chain are skipped.
                        Exit Sub
                    ElseIf Forma = 58 Then
                        FormReporteCxP.lblIdProveedor.Text = CStr(IDColumn)
                        FormReporteCxP.BusquedaArt = True
                    ElseIf Forma = 59 Then
                        FormFaltanteInventario.Busqueda = True
                        .Text = ValueColumn()
                        FormFaltanteInventario.txtIDUsuario.Text = CType(IDColumn, String)
                        FormFaltanteInventario.lbIDUsuarioSuc.Text = CStr(IDSucColumn)
                        closeList()
                        FormFaltanteInventario.txtCantidad.Focus()
                        ' As with 57, leaving here skips the overwrite below, so focus stays on
                        ' the quantity box set just above.
                        Exit Sub
                ElseIf Forma = 60 Then
                    '		{"FormPlataformaDescuentoInventario", buscar articulo
                    FormPlataformaDescuentoInventario.BusquedaArt = True
                    FormPlataformaDescuentoInventario.lbIdArticulo.Text = CType(IDColumn, String)
                    FormPlataformaDescuentoInventario.mostrarDatos()
                ElseIf Forma = 61 Then
                    '{"FormActualizarCompuestos", buscar articulo
                    FormActualizarCompuestos.busqueda1 = True
                    FormActualizarCompuestos.buscarCompuestos(CType(IDColumn, String))
                    ElseIf Forma = 62 Then

                        FormVentasExternas.lblIDArticulo.Text = CStr(IDColumn)
                        FormVentasExternas.BusquedaArt = True
                        FormVentasExternas.txtPrecioUnitario.Text = FormVentasExternas.ObtenerPrecio(CInt(FormVentasExternas.lblIDArticulo.Text))
                        FormVentasExternas.txtPrecioVenta.Text = FormVentasExternas.obtenerPrecioVenta(CInt(FormVentasExternas.lblIDArticulo.Text))
                        FormVentasExternas.txtCantidad.Focus()
                    ElseIf Forma = 63 Then
                        FormReporteVentasExternas.BusquedaArt = True

                    ElseIf Forma = 64 Then
                        FormReporteCuentasPagadas.lblIDProveedor.Text = CStr(IDColumn)
                    ElseIf Forma = 65 Then
                        FormOrdenServicio.lblIdSucursal.Text = CStr(IDColumn)
                    ElseIf Forma = 66 Then
                        FormPedidosEspeciales.lblIdArticulo.Text = CStr(IDColumn)
                        FormPedidosEspeciales.BusquedaArt = True
                        FormPedidosEspeciales.txtPrecio.Text = CStr(FormPedidosEspeciales.obtenerPrecioArticulo)
                    ElseIf Forma = 67 Then 'FormPedidosEspeciales buscar cliente por Telefono
                        FormPedidosEspeciales.lblIdCliente.Text = CStr(IDColumn)
                        FormPedidosEspeciales.lblIdClienteSucursal.Text = CStr(IDSucColumn)
                        FormPedidosEspeciales.buscarCliente(False)

                    ElseIf Forma = 68 Then
                        FormReportePedidosEspeciales.lblIDArt.Text = CStr(IDColumn)
                        FormReportePedidoEspecialAnticipos.lblIDArt.Text = CStr(IDColumn)
                        FormReportePedidosEspeciales.BusquedaArt = True
                    ElseIf Forma = 69 Then
                        FormAltaCodeBar.lblIDArticulo.Text = CStr(IDColumn)
                        FormAltaCodeBar.rango()
                        FormAltaCodeBar.rangoetiqueta()
                        FormAltaCodeBar.busqueda = True
                    ElseIf Forma = 70 Then
                        FormLotesPasados.lblIDArticulo.Text = CStr(IDColumn)
                        ' IDFamColumn reads the fourth column, so this search's table needs at
                        ' least four columns in that order.
                        FormLotesPasados.txtFamilia.Text = CStr(IDFamColumn)
                        FormLotesPasados.Cons()
                        FormLotesPasados.TSImprimir.Visible = True
                        FormLotesPasados.busqueda = True
                    ElseIf Forma = 71 Then
                        FormAltaCategorias.lblIdArticulo.Text = CStr(IDColumn)
                        FormAltaCategorias.BusquedaArt = True
                    ElseIf Forma = 72 Then
                        FormCapturaMermaLote.lblIDArticulo.Text = CStr(IDColumn)
                        FormCapturaMermaLote.Mostrarunidad()
                    ElseIf Forma = 73 Then
                        FormAltaInventarioTransferencia.lblIdArticulo.Text = CStr(IDColumn)
                        FormAltaInventarioTransferencia.BusquedaArt = True
                    ElseIf Forma = 74 Then
                        FormTransferenciaInterna.lblIdArticulo.Text = CStr(IDColumn)
                        FormTransferenciaInterna.BusquedaArt = True

                    ElseIf Forma = 75 Then
                        'FormConsumoArea buscar articulo
                        FormConsumoArea.lblIDArticulo.Text = CStr(IDColumn)
                        FormConsumoArea.MostrarUnidad(CInt(IDColumn), True)
                        FormConsumoArea.BusquedaArt = True
                        FormConsumoArea.txtPrecioVenta.Text = FormConsumoArea.ObtenerPrecio(CInt(FormConsumoArea.lblIDArticulo.Text))
                    ElseIf Forma = 76 Then
                        FormReporteMermaArea.lbl_idArticulo.Text = CStr(IDColumn)
                        FormReporteMermaArea.BusquedaArt = True
                    ElseIf Forma = 77 Then
                        'FormExistenciaArticulos buscar Articulo
                        FormExistenciaArticulos.id_articulo.Text = CStr(IDColumn)
                        FormExistenciaArticulos.BusquedaArt = True
                    ElseIf Forma = 78 Then
                        FormMermaACocina.lbl_IDArticuloMerma.Text = CStr(IDColumn)
                        FormMermaACocina.BusquedaArt = True
                    ElseIf Forma = 79 Then
                        FormMermaACocina.lbl_IDArticuloSuma.Text = CStr(IDColumn)
                        FormMermaACocina.BusquedaArtSuma = True
                    ElseIf Forma = 80 Then
                        FormDescripcionTicket.lbl_IDArticulo.Text = CStr(IDColumn)
                        FormDescripcionTicket.BuscarDescripcion()
                        FormDescripcionTicket.BusquedaArt = True

                    ElseIf Forma = 81 Then
                        FormArticulosPedidoAutomatico.lbl_IDArticulo.Text = CStr(IDColumn)
                        FormArticulosPedidoAutomatico.BuscarArticulo()
                        FormArticulosPedidoAutomatico.BusquedaArt = True

                    ElseIf Forma = 82 Then
                        FormArticulosExluidos.lbl_IDArticulo.Text = CStr(IDColumn)
                        FormArticulosExluidos.BusquedaArt = True
                    ElseIf Forma = 83 Then
                        FormEventos.lblIDCliente.Text = CStr(IDColumn)
                        FormEventos.lblIDClienteSucursal.Text = CStr(IDSucColumn)
                        FormEventos.buscarCliente(False)
                    ElseIf Forma = 84 Then
                        FormAjusteInventarioArticulosSucursal.lblIDArticulo.Text = CStr(IDColumn)
                        FormAjusteInventarioArticulosSucursal.UnidadArticulo(CInt(IDColumn))
                    ElseIf Forma = 85 Then
                        FormConversionPorCompuesto.txtIDArticuloFinal.Text = CStr(IDColumn)
                        FormConversionPorCompuesto.sbObtenerDetalle()
                        FormConversionPorCompuesto.Busqueda = True
                    ElseIf Forma = 86 Then
                        FormConversionPorCompuesto.txtIDMateriaPrima.Text = CStr(IDColumn)
                        FormConversionPorCompuesto.sbObtenerCosto(CInt(IDColumn))
                        FormConversionPorCompuesto.Busqueda = True
                    End If

                    ' Runs for every branch that does not leave early, so it replaces any text a
                    ' branch set before with the ColumnaDefault value.
                    .Text = ValueColumn()
                Else
                    ' With no value, 35, 36, 53 and 54 keep the typed text and close the list;
                    ' every other value clears the text box.
                    If Forma = 35 Or Forma = 36 Or Forma = 53 Or Forma = 54 Then
                        Me.closeList()
                    Else
                        .Text = ""
                    End If
                End If
            End With

            ' The list is closed after every Enter except 57 and 59; with no value, 35, 36, 53 and
            ' 54 reach closeList twice, raising onCloseList twice.
            Me.closeList()
            ' For 2 and 5 the folio work runs only after the list has closed.
            If Forma = 2 Then
                FormCompraProveedores.folio = True
                FormCompraProveedores.GenerarHomoclave()
            ElseIf Forma = 5 Then
                FormCompraGastos.folio = True
                FormCompraGastos.GenerarHomoclave()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Binds the table to the grid, colours its rows, and sets widths and captions through
    ''' Encabezados.
    ''' </summary>
    Public Sub LlenarGrid(ByVal DataTable As DataTable)

        Me.m_DataGridView.DataSource = DataTable


        With Me.m_DataGridView

            ' Row colours are set only when there are rows; an empty table leaves the styles from
            ' an earlier fill.
            If .RowCount > 0 Then

                .RowsDefaultCellStyle.BackColor = Color.LightBlue

                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            Else

            End If

        End With
        Encabezados(Me.m_DataGridView, DataTable)
    End Sub

    ''' <summary>
    ''' Sets alignment and width by data type and swaps each header for the DataTable column
    ''' Caption.
    ''' </summary>
    Friend Shared Sub Encabezados(ByVal dgv As DataGridView, ByVal dt As DataTable)

        For i As Integer = 0 To dgv.ColumnCount - 1

            ' The header text is used as the DataTable column name, so this works only while
            ' headers still hold column names; after the Caption swap a second call finds a
            ' caption instead.
            Dim T As String = dt.Columns(dgv.Columns(i).HeaderText).DataType.ToString()

            ' Decimal columns are right-aligned at 100 pixels, Int32 and Int16 right-aligned at
            ' 60, String at 192; columns of any other type keep their width and alignment.
            If T.Equals("System.Decimal") Then
                dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgv.Columns(i).Width = 100
            ElseIf T.Equals("System.Int32") Or T.Equals("System.Int16") Then
                dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgv.Columns(i).Width = 60
            ElseIf T.Equals("System.String") Then
                dgv.Columns(i).Width = 192
            End If

            ' Caption equals the column name unless the table sets its own, so headers change only
            ' where a caption was given.
            dgv.Columns(i).HeaderText = dt.Columns(dgv.Columns(i).HeaderText).Caption


        Next

    End Sub
    ''' <summary>
    ''' Returns the current row's cell in ColumnaDefault as text, or Nothing when there is no
    ''' current row.
    ''' </summary>
    Public Function ValueColumn() As String
        If Me.m_DataGridView Is Nothing Or Me.m_DataGridView.CurrentRow Is Nothing Then
            Return Nothing
        Else

            With Me.m_DataGridView
                Try
                    ' When the cell value is Nothing, or reading it throws and the message box is
                    ' shown, the function ends without a Return and so gives Nothing.
                    If .Item(Me.m_Columna, .CurrentRow.Index).Value IsNot Nothing Then
                        Return CType(Me.m_DataGridView.Item(Me.m_Columna, .CurrentRow.Index).Value.ToString, String)
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message.ToString)
                End Try
            End With
        End If

    End Function

    ''' <summary>
    ''' Same as ValueColumn, but reads the ColumnaExt column.
    ''' </summary>
    Public Function ValueExtColumn() As String
        If Me.m_DataGridView Is Nothing Or Me.m_DataGridView.CurrentRow Is Nothing Then
            Return Nothing
        Else

            With Me.m_DataGridView
                Try
                    If .Item(Me.m_ColumnaExt, .CurrentRow.Index).Value IsNot Nothing Then
                        Return CType(Me.m_DataGridView.Item(Me.m_ColumnaExt, .CurrentRow.Index).Value.ToString, String)
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message.ToString)
                End Try
            End With
        End If

    End Function
    ''' <summary>
    ''' Returns the first column of the current row as an Integer; Return Nothing here gives 0, the
    ''' default for Integer.
    ''' </summary>
    Public Function IDColumn() As Integer
        If Me.m_DataGridView Is Nothing Or Me.m_DataGridView.CurrentRow Is Nothing Then
            Return Nothing
        Else

            With Me.m_DataGridView
                Try
                    If .Item(0, .CurrentRow.Index).Value IsNot Nothing Then
                        ' The cell's text is converted: "12" becomes 12, while text that is not a
                        ' number throws, the message box shows and the result is 0.
                        Return CType(Me.m_DataGridView.Item(0, .CurrentRow.Index).Value.ToString, Integer)
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message.ToString)
                End Try
            End With
        End If

    End Function

    ''' <summary>
    ''' Same as IDColumn, but reads the second column; the screens use it as the branch part of a
    ''' two-part key.
    ''' </summary>
    Public Function IDSucColumn() As Integer
        If Me.m_DataGridView Is Nothing Or Me.m_DataGridView.CurrentRow Is Nothing Then
            Return Nothing
        Else

            With Me.m_DataGridView
                Try
                    If .Item(1, .CurrentRow.Index).Value IsNot Nothing Then
                        Return CType(Me.m_DataGridView.Item(1, .CurrentRow.Index).Value.ToString, Integer)
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message.ToString)
                End Try
            End With
        End If
    End Function

    ''' <summary>
    ''' Same as IDColumn, but reads the fourth column, which only Forma 70 uses.
    ''' </summary>
    Public Function IDFamColumn() As Integer
        If Me.m_DataGridView Is Nothing Or Me.m_DataGridView.CurrentRow Is Nothing Then
            Return Nothing
        Else

            With Me.m_DataGridView
                Try
                    If .Item(3, .CurrentRow.Index).Value IsNot Nothing Then
                        Return CType(Me.m_DataGridView.Item(3, .CurrentRow.Index).Value.ToString, Integer)
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message.ToString)
                End Try
            End With
        End If
    End Function

    ''' <summary>
    ''' Builds a balloon tooltip on the text box that lists every non-empty cell of the current row,
    ''' titled with the ColumnaDefault value.
    ''' </summary>
    Private Sub MostrarToolTip(Optional ByVal delay As Integer = 3000)
        If Me.m_DataGridView.CurrentRow Is Nothing Or Not Me.mShowToolTip Then
            Exit Sub
        End If

        Dim message As String = String.Empty
        Dim column As String
        With Me.m_DataGridView

            For c As Integer = 0 To .ColumnCount - 1

                column = .Columns(c).HeaderText

                ' Empty cells are skipped, so a column whose value is Nothing or an empty string
                ' leaves no line.
                If .Item(c, .CurrentRow.Index).Value IsNot Nothing Then
                    If .Item(c, .CurrentRow.Index).Value.ToString <> String.Empty Then
                        Dim text As String = _
                            .Item(c, .CurrentRow.Index).Value.ToString

                        ' Each cell adds one line, header then value: a header "Clave" with value
                        ' 12 adds "Clave: 12" and a line break.
                        message += column + ": " + text + vbCrLf
                    End If
                End If

            Next

        End With

        ' Dispose the previous tooltip first, so only one tooltip is attached to the text box.
        If Not Me.tooltip Is Nothing Then
            Me.tooltip.Dispose()
        End If

        Me.tooltip = New ToolTip

        With Me.tooltip

            ' AutomaticDelay sets the show and hide delays in one step, 3000 ms by default here.
            .AutomaticDelay = delay
            .IsBalloon = True
            .ToolTipIcon = ToolTipIcon.Info
            ' The title is the ColumnaDefault cell's text; unlike the loop above, it is read
            ' without checking the value for Nothing.
            .ToolTipTitle = CType(Me.m_DataGridView.Item(Me.m_Columna, Me.m_DataGridView.CurrentRow.Index).Value.ToString, String)

            .SetToolTip(Me.m_TextBox, message)

        End With
    End Sub

    ''' <summary>
    ''' Draws a one-pixel silver border around the borderless floating form.
    ''' </summary>
    Private Sub m_frm_Container_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles m_frm_Container.Paint


        With e.Graphics

            .DrawRectangle(Pens.Silver, New Rectangle(0, 1, Me.m_frm_Container.Width - 2, Me.m_frm_Container.Height - 2))

        End With


    End Sub

    ''' <summary>
    ''' Frees the tooltip and the floating form; the grid is detached first, so it is not disposed
    ''' along with its parent form.
    ''' </summary>
    Public Sub Dispose()
        If Me.tooltip IsNot Nothing Then Me.tooltip.Dispose()
        ' The grid belongs to the calling screen, which hands it to a new helper when it opens
        ' again, so it is taken out before the floating form and its button are disposed.
        If Me.m_DataGridView IsNot Nothing Then Me.m_DataGridView.Parent = Nothing
        ' Disposing the form also disposes the close button, since it is a child control of the
        ' form.
        If Me.m_frm_Container IsNot Nothing Then Me.m_frm_Container.Dispose()
        Me.Finalize()
    End Sub
End Class
