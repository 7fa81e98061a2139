Partial Class FormVentaAtencionClientes
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormVentaAtencionClientes))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panelBotonesMenu = New System.Windows.Forms.Panel()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnCerrarCaja = New System.Windows.Forms.Button()
        Me.btnApartado = New System.Windows.Forms.Button()
        Me.btnNotas = New System.Windows.Forms.Button()
        Me.BTN1 = New System.Windows.Forms.Button()
        Me.btnPromociones = New System.Windows.Forms.Button()
        Me.btnQuejas = New System.Windows.Forms.Button()
        Me.btnPendientes = New System.Windows.Forms.Button()
        Me.btnPagar = New System.Windows.Forms.Button()
        Me.panelListaVenta = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtObservacion = New System.Windows.Forms.TextBox()
        Me.DataGridVenta = New System.Windows.Forms.DataGridView()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cantidad_extra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PRECIOUNITARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.compuesto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_depende = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_cambio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cantidadProducto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.puntos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.promo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_promocion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.observacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COMPRAMINIMA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APLICA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelSaldoVenta = New System.Windows.Forms.Panel()
        Me.txtTotalVenta = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PanelBotonesArribaAbajo = New System.Windows.Forms.Panel()
        Me.btnLimpiaLista = New System.Windows.Forms.Button()
        Me.btnInicio = New System.Windows.Forms.Button()
        Me.btnLimpiar = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnUltimo = New System.Windows.Forms.Button()
        Me.btnArriba = New System.Windows.Forms.Button()
        Me.btnAbajo = New System.Windows.Forms.Button()
        Me.btnPrimero = New System.Windows.Forms.Button()
        Me.btnAgrega = New System.Windows.Forms.Button()
        Me.PanelArticulos = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.PanelVentaFinal = New System.Windows.Forms.Panel()
        Me.cmbPlataformas = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblPromocionMes = New System.Windows.Forms.Label()
        Me.lblPedidosMes = New System.Windows.Forms.Label()
        Me.lblPedidos = New System.Windows.Forms.Label()
        Me.btnColonias = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.checkHora = New System.Windows.Forms.CheckBox()
        Me.checkSucursales = New System.Windows.Forms.CheckBox()
        Me.cmbMedios = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtComentarios = New System.Windows.Forms.RichTextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtDetalles = New System.Windows.Forms.RichTextBox()
        Me.btnNewCliente = New System.Windows.Forms.Button()
        Me.panelHora = New System.Windows.Forms.Panel()
        Me.txtMinutos = New System.Windows.Forms.TextBox()
        Me.cmbampm = New System.Windows.Forms.ComboBox()
        Me.txtHora = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lbIDVentaSuc = New System.Windows.Forms.Label()
        Me.lbIDColSuc = New System.Windows.Forms.Label()
        Me.lbIDClienteSuc = New System.Windows.Forms.Label()
        Me.checkPasoporel = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.gridCalles = New System.Windows.Forms.DataGridView()
        Me.cmbSucursales = New System.Windows.Forms.ComboBox()
        Me.lblD_Venta = New System.Windows.Forms.Label()
        Me.txtExtension = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnLimpiarCliente = New System.Windows.Forms.Button()
        Me.lbIDColonia = New System.Windows.Forms.Label()
        Me.lbIDCliente = New System.Windows.Forms.Label()
        Me.gridColonia = New System.Windows.Forms.DataGridView()
        Me.gridTelefono = New System.Windows.Forms.DataGridView()
        Me.btnPendiente = New System.Windows.Forms.Button()
        Me.btnVolver = New System.Windows.Forms.Button()
        Me.txtnumInt = New System.Windows.Forms.TextBox()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbLocalidad = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtColonia = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.txtCalle = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtApellido = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbTipoVenta = New System.Windows.Forms.Label()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelVentasPendientes = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.imgCerrarVentasPendientes = New System.Windows.Forms.PictureBox()
        Me.panelMuestraVentasPendientes = New System.Windows.Forms.Panel()
        Me.panelArticulosGral = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbTitulo = New System.Windows.Forms.Label()
        Me.TimerMoverPanel = New System.Windows.Forms.Timer(Me.components)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.panelNotas = New System.Windows.Forms.Panel()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.comboSucursal = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.panelBotonesMenu.SuspendLayout()
        Me.panelListaVenta.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridVenta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSaldoVenta.SuspendLayout()
        Me.PanelBotonesArribaAbajo.SuspendLayout()
        Me.PanelVentaFinal.SuspendLayout()
        Me.panelHora.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridCalles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridColonia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridTelefono, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVentasPendientes.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.imgCerrarVentasPendientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelArticulosGral.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panelNotas.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelBotonesMenu
        '
        Me.panelBotonesMenu.BackColor = System.Drawing.Color.Transparent
        Me.panelBotonesMenu.Controls.Add(Me.btnSalir)
        Me.panelBotonesMenu.Controls.Add(Me.btnCerrarCaja)
        Me.panelBotonesMenu.Controls.Add(Me.btnApartado)
        Me.panelBotonesMenu.Controls.Add(Me.btnNotas)
        Me.panelBotonesMenu.Controls.Add(Me.BTN1)
        Me.panelBotonesMenu.Controls.Add(Me.btnPromociones)
        Me.panelBotonesMenu.Controls.Add(Me.btnQuejas)
        Me.panelBotonesMenu.Controls.Add(Me.btnPendientes)
        Me.panelBotonesMenu.Controls.Add(Me.btnPagar)
        Me.panelBotonesMenu.Location = New System.Drawing.Point(0, 618)
        Me.panelBotonesMenu.Name = "panelBotonesMenu"
        Me.panelBotonesMenu.Size = New System.Drawing.Size(1028, 87)
        Me.panelBotonesMenu.TabIndex = 3
        '
        'btnSalir
        '
        Me.btnSalir.BackColor = System.Drawing.Color.White
        Me.btnSalir.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnSalir.Image = My.Resources.Resources.salir
        Me.btnSalir.Location = New System.Drawing.Point(942, 4)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(83, 76)
        Me.btnSalir.TabIndex = 30
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'btnCerrarCaja
        '
        Me.btnCerrarCaja.BackColor = System.Drawing.Color.White
        Me.btnCerrarCaja.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnCerrarCaja.ForeColor = System.Drawing.Color.Black
        Me.btnCerrarCaja.Image = CType(resources.GetObject("btnCerrarCaja.Image"), System.Drawing.Image)
        Me.btnCerrarCaja.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCerrarCaja.Location = New System.Drawing.Point(828, 4)
        Me.btnCerrarCaja.Name = "btnCerrarCaja"
        Me.btnCerrarCaja.Size = New System.Drawing.Size(109, 76)
        Me.btnCerrarCaja.TabIndex = 28
        Me.btnCerrarCaja.Text = "Cerrar sesión"
        Me.btnCerrarCaja.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCerrarCaja.UseVisualStyleBackColor = False
        '
        'btnApartado
        '
        Me.btnApartado.BackColor = System.Drawing.Color.White
        Me.btnApartado.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnApartado.Image = My.Resources.Resources.calendar_time_management_48
        Me.btnApartado.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnApartado.Location = New System.Drawing.Point(465, 5)
        Me.btnApartado.Name = "btnApartado"
        Me.btnApartado.Size = New System.Drawing.Size(117, 76)
        Me.btnApartado.TabIndex = 27
        Me.btnApartado.Text = "Apartado"
        Me.btnApartado.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnApartado.UseVisualStyleBackColor = False
        '
        'btnNotas
        '
        Me.btnNotas.BackColor = System.Drawing.Color.White
        Me.btnNotas.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnNotas.Image = CType(resources.GetObject("btnNotas.Image"), System.Drawing.Image)
        Me.btnNotas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNotas.Location = New System.Drawing.Point(706, 5)
        Me.btnNotas.Name = "btnNotas"
        Me.btnNotas.Size = New System.Drawing.Size(117, 76)
        Me.btnNotas.TabIndex = 26
        Me.btnNotas.Text = "Venta a"
        Me.btnNotas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNotas.UseVisualStyleBackColor = False
        '
        'BTN1
        '
        Me.BTN1.BackColor = System.Drawing.Color.White
        Me.BTN1.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BTN1.Image = My.Resources.Resources.consumoo
        Me.BTN1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BTN1.Location = New System.Drawing.Point(234, 3)
        Me.BTN1.Name = "BTN1"
        Me.BTN1.Size = New System.Drawing.Size(104, 76)
        Me.BTN1.TabIndex = 25
        Me.BTN1.Text = "Produccion(F1)"
        Me.BTN1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTN1.UseVisualStyleBackColor = False
        '
        'btnPromociones
        '
        Me.btnPromociones.BackColor = System.Drawing.Color.White
        Me.btnPromociones.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPromociones.Image = CType(resources.GetObject("btnPromociones.Image"), System.Drawing.Image)
        Me.btnPromociones.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPromociones.Location = New System.Drawing.Point(111, 3)
        Me.btnPromociones.Name = "btnPromociones"
        Me.btnPromociones.Size = New System.Drawing.Size(117, 76)
        Me.btnPromociones.TabIndex = 24
        Me.btnPromociones.Text = "Promos (F9)"
        Me.btnPromociones.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPromociones.UseVisualStyleBackColor = False
        '
        'btnQuejas
        '
        Me.btnQuejas.BackColor = System.Drawing.Color.White
        Me.btnQuejas.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnQuejas.Image = My.Resources.Resources.callcenter
        Me.btnQuejas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnQuejas.Location = New System.Drawing.Point(343, 4)
        Me.btnQuejas.Name = "btnQuejas"
        Me.btnQuejas.Size = New System.Drawing.Size(117, 76)
        Me.btnQuejas.TabIndex = 23
        Me.btnQuejas.Text = "Alta Quejas"
        Me.btnQuejas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnQuejas.UseVisualStyleBackColor = False
        '
        'btnPendientes
        '
        Me.btnPendientes.BackColor = System.Drawing.Color.White
        Me.btnPendientes.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPendientes.Image = CType(resources.GetObject("btnPendientes.Image"), System.Drawing.Image)
        Me.btnPendientes.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPendientes.Location = New System.Drawing.Point(586, 4)
        Me.btnPendientes.Name = "btnPendientes"
        Me.btnPendientes.Size = New System.Drawing.Size(114, 76)
        Me.btnPendientes.TabIndex = 22
        Me.btnPendientes.Text = "Ventas"
        Me.btnPendientes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPendientes.UseVisualStyleBackColor = False
        '
        'btnPagar
        '
        Me.btnPagar.BackColor = System.Drawing.Color.White
        Me.btnPagar.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnPagar.Image = CType(resources.GetObject("btnPagar.Image"), System.Drawing.Image)
        Me.btnPagar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPagar.Location = New System.Drawing.Point(3, 3)
        Me.btnPagar.Name = "btnPagar"
        Me.btnPagar.Size = New System.Drawing.Size(104, 76)
        Me.btnPagar.TabIndex = 21
        Me.btnPagar.Text = "Datos (F5)"
        Me.btnPagar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPagar.UseVisualStyleBackColor = False
        '
        'panelListaVenta
        '
        Me.panelListaVenta.Controls.Add(Me.GroupBox1)
        Me.panelListaVenta.Controls.Add(Me.DataGridVenta)
        Me.panelListaVenta.Location = New System.Drawing.Point(2, 100)
        Me.panelListaVenta.Name = "panelListaVenta"
        Me.panelListaVenta.Size = New System.Drawing.Size(382, 499)
        Me.panelListaVenta.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtObservacion)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 416)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(375, 79)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Observación de la Venta"
        '
        'txtObservacion
        '
        Me.txtObservacion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObservacion.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.txtObservacion.Location = New System.Drawing.Point(5, 18)
        Me.txtObservacion.Multiline = True
        Me.txtObservacion.Name = "txtObservacion"
        Me.txtObservacion.Size = New System.Drawing.Size(365, 56)
        Me.txtObservacion.TabIndex = 0
        '
        'DataGridVenta
        '
        Me.DataGridVenta.AllowUserToAddRows = False
        Me.DataGridVenta.AllowUserToDeleteRows = False
        Me.DataGridVenta.AllowUserToOrderColumns = True
        Me.DataGridVenta.AllowUserToResizeColumns = False
        Me.DataGridVenta.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridVenta.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridVenta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridVenta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cantidad, Me.cantidad_extra, Me.ID_ARTICULO, Me.Articulo, Me.Precio, Me.PRECIOUNITARIO, Me.compuesto, Me.id_depende, Me.id_cambio, Me.cantidadProducto, Me.puntos, Me.promo, Me.id_promocion, Me.observacion, Me.COMPRAMINIMA, Me.APLICA})
        Me.DataGridVenta.Location = New System.Drawing.Point(2, 0)
        Me.DataGridVenta.MultiSelect = False
        Me.DataGridVenta.Name = "DataGridVenta"
        Me.DataGridVenta.RowHeadersVisible = False
        Me.DataGridVenta.RowHeadersWidth = 70
        Me.DataGridVenta.RowTemplate.DividerHeight = 1
        Me.DataGridVenta.RowTemplate.Height = 30
        Me.DataGridVenta.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridVenta.Size = New System.Drawing.Size(382, 411)
        Me.DataGridVenta.TabIndex = 0
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cantidad.HeaderText = "Cant."
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cantidad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Cantidad.Width = 40
        '
        'cantidad_extra
        '
        Me.cantidad_extra.DataPropertyName = "cantidad_extra"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.cantidad_extra.DefaultCellStyle = DataGridViewCellStyle3
        Me.cantidad_extra.HeaderText = "Extra"
        Me.cantidad_extra.Name = "cantidad_extra"
        Me.cantidad_extra.ReadOnly = True
        Me.cantidad_extra.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cantidad_extra.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.cantidad_extra.Width = 40
        '
        'ID_ARTICULO
        '
        Me.ID_ARTICULO.DataPropertyName = "ID_ARTICULO"
        Me.ID_ARTICULO.HeaderText = "id_articulo"
        Me.ID_ARTICULO.Name = "ID_ARTICULO"
        Me.ID_ARTICULO.ReadOnly = True
        Me.ID_ARTICULO.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ID_ARTICULO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.ID_ARTICULO.Visible = False
        '
        'Articulo
        '
        Me.Articulo.DataPropertyName = "Articulo"
        Me.Articulo.HeaderText = "Articulo"
        Me.Articulo.Name = "Articulo"
        Me.Articulo.ReadOnly = True
        Me.Articulo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Articulo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Articulo.Width = 245
        '
        'Precio
        '
        Me.Precio.DataPropertyName = "Precio"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.NullValue = "0"
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle4
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        Me.Precio.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Precio.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Precio.Width = 50
        '
        'PRECIOUNITARIO
        '
        Me.PRECIOUNITARIO.DataPropertyName = "PRECIOUNITARIO"
        DataGridViewCellStyle5.NullValue = "0"
        Me.PRECIOUNITARIO.DefaultCellStyle = DataGridViewCellStyle5
        Me.PRECIOUNITARIO.HeaderText = "PRECIOUNITARIO"
        Me.PRECIOUNITARIO.Name = "PRECIOUNITARIO"
        Me.PRECIOUNITARIO.ReadOnly = True
        Me.PRECIOUNITARIO.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PRECIOUNITARIO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.PRECIOUNITARIO.Visible = False
        '
        'compuesto
        '
        Me.compuesto.DataPropertyName = "compuesto"
        Me.compuesto.HeaderText = "compuesto"
        Me.compuesto.Name = "compuesto"
        Me.compuesto.ReadOnly = True
        Me.compuesto.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.compuesto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.compuesto.Visible = False
        '
        'id_depende
        '
        Me.id_depende.DataPropertyName = "id_depende"
        Me.id_depende.HeaderText = "id_depende"
        Me.id_depende.Name = "id_depende"
        Me.id_depende.ReadOnly = True
        Me.id_depende.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.id_depende.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.id_depende.Visible = False
        '
        'id_cambio
        '
        Me.id_cambio.DataPropertyName = "id_cambio"
        Me.id_cambio.HeaderText = "id_cambio"
        Me.id_cambio.Name = "id_cambio"
        Me.id_cambio.ReadOnly = True
        Me.id_cambio.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.id_cambio.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.id_cambio.Visible = False
        '
        'cantidadProducto
        '
        Me.cantidadProducto.DataPropertyName = "cantidadProducto"
        DataGridViewCellStyle6.NullValue = "1"
        Me.cantidadProducto.DefaultCellStyle = DataGridViewCellStyle6
        Me.cantidadProducto.HeaderText = "cantidadProducto"
        Me.cantidadProducto.Name = "cantidadProducto"
        Me.cantidadProducto.ReadOnly = True
        Me.cantidadProducto.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cantidadProducto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.cantidadProducto.Visible = False
        Me.cantidadProducto.Width = 80
        '
        'puntos
        '
        Me.puntos.DataPropertyName = "puntos"
        Me.puntos.HeaderText = "Puntos"
        Me.puntos.Name = "puntos"
        Me.puntos.ReadOnly = True
        Me.puntos.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.puntos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.puntos.Visible = False
        Me.puntos.Width = 60
        '
        'promo
        '
        Me.promo.DataPropertyName = "promo"
        Me.promo.HeaderText = "promo"
        Me.promo.Name = "promo"
        Me.promo.ReadOnly = True
        Me.promo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.promo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.promo.Visible = False
        '
        'id_promocion
        '
        Me.id_promocion.DataPropertyName = "id_promocion"
        Me.id_promocion.HeaderText = "id_promocion"
        Me.id_promocion.Name = "id_promocion"
        Me.id_promocion.ReadOnly = True
        Me.id_promocion.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.id_promocion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.id_promocion.Visible = False
        '
        'observacion
        '
        Me.observacion.DataPropertyName = "observacion"
        Me.observacion.HeaderText = "observacion"
        Me.observacion.Name = "observacion"
        Me.observacion.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.observacion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'COMPRAMINIMA
        '
        Me.COMPRAMINIMA.DataPropertyName = "compraminima"
        Me.COMPRAMINIMA.HeaderText = "COMPRAMINIMA"
        Me.COMPRAMINIMA.Name = "COMPRAMINIMA"
        Me.COMPRAMINIMA.ReadOnly = True
        Me.COMPRAMINIMA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.COMPRAMINIMA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.COMPRAMINIMA.Visible = False
        '
        'APLICA
        '
        Me.APLICA.DataPropertyName = "aplica"
        Me.APLICA.HeaderText = "APLICA"
        Me.APLICA.Name = "APLICA"
        Me.APLICA.ReadOnly = True
        Me.APLICA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.APLICA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.APLICA.Visible = False
        '
        'PanelSaldoVenta
        '
        Me.PanelSaldoVenta.Controls.Add(Me.txtTotalVenta)
        Me.PanelSaldoVenta.Controls.Add(Me.TextBox1)
        Me.PanelSaldoVenta.Location = New System.Drawing.Point(5, 9)
        Me.PanelSaldoVenta.Name = "PanelSaldoVenta"
        Me.PanelSaldoVenta.Size = New System.Drawing.Size(381, 91)
        Me.PanelSaldoVenta.TabIndex = 5
        '
        'txtTotalVenta
        '
        Me.txtTotalVenta.BackColor = System.Drawing.SystemColors.WindowText
        Me.txtTotalVenta.Font = New System.Drawing.Font("Segoe UI", 34.0!, System.Drawing.FontStyle.Bold)
        Me.txtTotalVenta.ForeColor = System.Drawing.SystemColors.Window
        Me.txtTotalVenta.Location = New System.Drawing.Point(2, 29)
        Me.txtTotalVenta.Multiline = True
        Me.txtTotalVenta.Name = "txtTotalVenta"
        Me.txtTotalVenta.ReadOnly = True
        Me.txtTotalVenta.Size = New System.Drawing.Size(377, 60)
        Me.txtTotalVenta.TabIndex = 1
        Me.txtTotalVenta.TabStop = False
        Me.txtTotalVenta.Text = "00.00"
        Me.txtTotalVenta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Highlight
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(2, 2)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(377, 27)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "TOTAL DE LA VENTA:"
        '
        'PanelBotonesArribaAbajo
        '
        Me.PanelBotonesArribaAbajo.Controls.Add(Me.btnLimpiaLista)
        Me.PanelBotonesArribaAbajo.Controls.Add(Me.btnInicio)
        Me.PanelBotonesArribaAbajo.Controls.Add(Me.btnLimpiar)
        Me.PanelBotonesArribaAbajo.Controls.Add(Me.btnElimina)
        Me.PanelBotonesArribaAbajo.Controls.Add(Me.btnUltimo)
        Me.PanelBotonesArribaAbajo.Controls.Add(Me.btnArriba)
        Me.PanelBotonesArribaAbajo.Controls.Add(Me.btnAbajo)
        Me.PanelBotonesArribaAbajo.Controls.Add(Me.btnPrimero)
        Me.PanelBotonesArribaAbajo.Controls.Add(Me.btnAgrega)
        Me.PanelBotonesArribaAbajo.Location = New System.Drawing.Point(389, 14)
        Me.PanelBotonesArribaAbajo.Name = "PanelBotonesArribaAbajo"
        Me.PanelBotonesArribaAbajo.Size = New System.Drawing.Size(85, 584)
        Me.PanelBotonesArribaAbajo.TabIndex = 7
        '
        'btnLimpiaLista
        '
        Me.btnLimpiaLista.BackColor = System.Drawing.Color.DimGray
        Me.btnLimpiaLista.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnLimpiaLista.Image = CType(resources.GetObject("btnLimpiaLista.Image"), System.Drawing.Image)
        Me.btnLimpiaLista.Location = New System.Drawing.Point(3, 442)
        Me.btnLimpiaLista.Name = "btnLimpiaLista"
        Me.btnLimpiaLista.Size = New System.Drawing.Size(79, 63)
        Me.btnLimpiaLista.TabIndex = 32
        Me.btnLimpiaLista.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLimpiaLista.UseVisualStyleBackColor = False
        '
        'btnInicio
        '
        Me.btnInicio.BackColor = System.Drawing.Color.DimGray
        Me.btnInicio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInicio.Image = CType(resources.GetObject("btnInicio.Image"), System.Drawing.Image)
        Me.btnInicio.Location = New System.Drawing.Point(3, -2)
        Me.btnInicio.Name = "btnInicio"
        Me.btnInicio.Size = New System.Drawing.Size(80, 77)
        Me.btnInicio.TabIndex = 31
        Me.btnInicio.UseVisualStyleBackColor = False
        '
        'btnLimpiar
        '
        Me.btnLimpiar.BackColor = System.Drawing.Color.DimGray
        Me.btnLimpiar.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
        Me.btnLimpiar.Image = CType(resources.GetObject("btnLimpiar.Image"), System.Drawing.Image)
        Me.btnLimpiar.Location = New System.Drawing.Point(2, 508)
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Size = New System.Drawing.Size(80, 75)
        Me.btnLimpiar.TabIndex = 29
        Me.btnLimpiar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLimpiar.UseVisualStyleBackColor = False
        '
        'btnElimina
        '
        Me.btnElimina.BackColor = System.Drawing.Color.DimGray
        Me.btnElimina.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnElimina.Image = CType(resources.GetObject("btnElimina.Image"), System.Drawing.Image)
        Me.btnElimina.Location = New System.Drawing.Point(3, 380)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(80, 60)
        Me.btnElimina.TabIndex = 9
        Me.btnElimina.UseVisualStyleBackColor = False
        '
        'btnUltimo
        '
        Me.btnUltimo.BackColor = System.Drawing.Color.DimGray
        Me.btnUltimo.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUltimo.Image = CType(resources.GetObject("btnUltimo.Image"), System.Drawing.Image)
        Me.btnUltimo.Location = New System.Drawing.Point(1, 256)
        Me.btnUltimo.Name = "btnUltimo"
        Me.btnUltimo.Size = New System.Drawing.Size(80, 60)
        Me.btnUltimo.TabIndex = 8
        Me.btnUltimo.UseVisualStyleBackColor = False
        '
        'btnArriba
        '
        Me.btnArriba.BackColor = System.Drawing.Color.DimGray
        Me.btnArriba.Image = CType(resources.GetObject("btnArriba.Image"), System.Drawing.Image)
        Me.btnArriba.Location = New System.Drawing.Point(2, 137)
        Me.btnArriba.Name = "btnArriba"
        Me.btnArriba.Size = New System.Drawing.Size(80, 57)
        Me.btnArriba.TabIndex = 6
        Me.btnArriba.UseVisualStyleBackColor = False
        '
        'btnAbajo
        '
        Me.btnAbajo.BackColor = System.Drawing.Color.DimGray
        Me.btnAbajo.Image = CType(resources.GetObject("btnAbajo.Image"), System.Drawing.Image)
        Me.btnAbajo.Location = New System.Drawing.Point(2, 195)
        Me.btnAbajo.Name = "btnAbajo"
        Me.btnAbajo.Size = New System.Drawing.Size(80, 57)
        Me.btnAbajo.TabIndex = 3
        Me.btnAbajo.UseVisualStyleBackColor = False
        '
        'btnPrimero
        '
        Me.btnPrimero.BackColor = System.Drawing.Color.DimGray
        Me.btnPrimero.Image = CType(resources.GetObject("btnPrimero.Image"), System.Drawing.Image)
        Me.btnPrimero.Location = New System.Drawing.Point(2, 77)
        Me.btnPrimero.Name = "btnPrimero"
        Me.btnPrimero.Size = New System.Drawing.Size(80, 59)
        Me.btnPrimero.TabIndex = 2
        Me.btnPrimero.UseVisualStyleBackColor = False
        '
        'btnAgrega
        '
        Me.btnAgrega.BackColor = System.Drawing.Color.DimGray
        Me.btnAgrega.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgrega.Image = CType(resources.GetObject("btnAgrega.Image"), System.Drawing.Image)
        Me.btnAgrega.Location = New System.Drawing.Point(2, 318)
        Me.btnAgrega.Name = "btnAgrega"
        Me.btnAgrega.Size = New System.Drawing.Size(80, 60)
        Me.btnAgrega.TabIndex = 7
        Me.btnAgrega.UseVisualStyleBackColor = False
        '
        'PanelArticulos
        '
        Me.PanelArticulos.AutoScroll = True
        Me.PanelArticulos.BackColor = System.Drawing.SystemColors.Control
        Me.PanelArticulos.Location = New System.Drawing.Point(4, 36)
        Me.PanelArticulos.Name = "PanelArticulos"
        Me.PanelArticulos.Size = New System.Drawing.Size(544, 546)
        Me.PanelArticulos.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(60, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 21)
        Me.Label1.TabIndex = 94
        Me.Label1.Text = "Nombre:"
        '
        'txtNombre
        '
        Me.txtNombre.AccessibleName = ""
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtNombre.Location = New System.Drawing.Point(132, 118)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(171, 29)
        Me.txtNombre.TabIndex = 3
        Me.txtNombre.Tag = "NOMBRE"
        '
        'PanelVentaFinal
        '
        Me.PanelVentaFinal.AutoScroll = True
        Me.PanelVentaFinal.Controls.Add(Me.cmbPlataformas)
        Me.PanelVentaFinal.Controls.Add(Me.Label9)
        Me.PanelVentaFinal.Controls.Add(Me.lblPromocionMes)
        Me.PanelVentaFinal.Controls.Add(Me.lblPedidosMes)
        Me.PanelVentaFinal.Controls.Add(Me.lblPedidos)
        Me.PanelVentaFinal.Controls.Add(Me.btnColonias)
        Me.PanelVentaFinal.Controls.Add(Me.Label3)
        Me.PanelVentaFinal.Controls.Add(Me.checkHora)
        Me.PanelVentaFinal.Controls.Add(Me.checkSucursales)
        Me.PanelVentaFinal.Controls.Add(Me.cmbMedios)
        Me.PanelVentaFinal.Controls.Add(Me.Label41)
        Me.PanelVentaFinal.Controls.Add(Me.txtComentarios)
        Me.PanelVentaFinal.Controls.Add(Me.Label40)
        Me.PanelVentaFinal.Controls.Add(Me.txtDetalles)
        Me.PanelVentaFinal.Controls.Add(Me.btnNewCliente)
        Me.PanelVentaFinal.Controls.Add(Me.panelHora)
        Me.PanelVentaFinal.Controls.Add(Me.lbIDVentaSuc)
        Me.PanelVentaFinal.Controls.Add(Me.lbIDColSuc)
        Me.PanelVentaFinal.Controls.Add(Me.lbIDClienteSuc)
        Me.PanelVentaFinal.Controls.Add(Me.checkPasoporel)
        Me.PanelVentaFinal.Controls.Add(Me.Panel3)
        Me.PanelVentaFinal.Controls.Add(Me.gridCalles)
        Me.PanelVentaFinal.Controls.Add(Me.cmbSucursales)
        Me.PanelVentaFinal.Controls.Add(Me.lblD_Venta)
        Me.PanelVentaFinal.Controls.Add(Me.txtExtension)
        Me.PanelVentaFinal.Controls.Add(Me.Label14)
        Me.PanelVentaFinal.Controls.Add(Me.btnLimpiarCliente)
        Me.PanelVentaFinal.Controls.Add(Me.lbIDColonia)
        Me.PanelVentaFinal.Controls.Add(Me.lbIDCliente)
        Me.PanelVentaFinal.Controls.Add(Me.gridColonia)
        Me.PanelVentaFinal.Controls.Add(Me.gridTelefono)
        Me.PanelVentaFinal.Controls.Add(Me.btnPendiente)
        Me.PanelVentaFinal.Controls.Add(Me.btnVolver)
        Me.PanelVentaFinal.Controls.Add(Me.txtnumInt)
        Me.PanelVentaFinal.Controls.Add(Me.txtNumero)
        Me.PanelVentaFinal.Controls.Add(Me.Label5)
        Me.PanelVentaFinal.Controls.Add(Me.Label6)
        Me.PanelVentaFinal.Controls.Add(Me.cmbLocalidad)
        Me.PanelVentaFinal.Controls.Add(Me.Label29)
        Me.PanelVentaFinal.Controls.Add(Me.txtColonia)
        Me.PanelVentaFinal.Controls.Add(Me.Label30)
        Me.PanelVentaFinal.Controls.Add(Me.txtCP)
        Me.PanelVentaFinal.Controls.Add(Me.txtCalle)
        Me.PanelVentaFinal.Controls.Add(Me.Label33)
        Me.PanelVentaFinal.Controls.Add(Me.Label34)
        Me.PanelVentaFinal.Controls.Add(Me.Label35)
        Me.PanelVentaFinal.Controls.Add(Me.txtApellido)
        Me.PanelVentaFinal.Controls.Add(Me.Label4)
        Me.PanelVentaFinal.Controls.Add(Me.txtTelefono)
        Me.PanelVentaFinal.Controls.Add(Me.Label2)
        Me.PanelVentaFinal.Controls.Add(Me.txtNombre)
        Me.PanelVentaFinal.Controls.Add(Me.Label1)
        Me.PanelVentaFinal.Controls.Add(Me.lbTipoVenta)
        Me.PanelVentaFinal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelVentaFinal.Location = New System.Drawing.Point(476, 10)
        Me.PanelVentaFinal.Name = "PanelVentaFinal"
        Me.PanelVentaFinal.Size = New System.Drawing.Size(551, 588)
        Me.PanelVentaFinal.TabIndex = 8
        Me.PanelVentaFinal.Visible = False
        '
        'cmbPlataformas
        '
        Me.cmbPlataformas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlataformas.Enabled = False
        Me.cmbPlataformas.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmbPlataformas.FormattingEnabled = True
        Me.cmbPlataformas.Location = New System.Drawing.Point(130, 518)
        Me.cmbPlataformas.Name = "cmbPlataformas"
        Me.cmbPlataformas.Size = New System.Drawing.Size(245, 29)
        Me.cmbPlataformas.TabIndex = 166
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label9.Location = New System.Drawing.Point(38, 521)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 21)
        Me.Label9.TabIndex = 167
        Me.Label9.Text = "Plataforma:"
        '
        'lblPromocionMes
        '
        Me.lblPromocionMes.AutoSize = True
        Me.lblPromocionMes.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPromocionMes.ForeColor = System.Drawing.Color.Red
        Me.lblPromocionMes.Location = New System.Drawing.Point(83, 45)
        Me.lblPromocionMes.Name = "lblPromocionMes"
        Me.lblPromocionMes.Size = New System.Drawing.Size(470, 39)
        Me.lblPromocionMes.TabIndex = 165
        Me.lblPromocionMes.Text = "* SI EL CLIENTE CUENTA CON 2 PEDIDOS EN EL MES Y PIDE UN PAQUETE PARA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  DOS EN ADELANTE Y NO LE ARROJA EL MENSAJE DE GANADOR. " & _
            "FAVOR DE CAPTURAR " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  DE NUEVO SU TELEFONO."
        '
        'lblPedidosMes
        '
        Me.lblPedidosMes.BackColor = System.Drawing.Color.Gold
        Me.lblPedidosMes.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPedidosMes.Location = New System.Drawing.Point(237, 541)
        Me.lblPedidosMes.Name = "lblPedidosMes"
        Me.lblPedidosMes.Size = New System.Drawing.Size(163, 44)
        Me.lblPedidosMes.TabIndex = 164
        Me.lblPedidosMes.Text = "Promoción del Mes:"
        Me.lblPedidosMes.Visible = False
        '
        'lblPedidos
        '
        Me.lblPedidos.BackColor = System.Drawing.Color.Gold
        Me.lblPedidos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPedidos.Location = New System.Drawing.Point(4, 541)
        Me.lblPedidos.Name = "lblPedidos"
        Me.lblPedidos.Size = New System.Drawing.Size(227, 45)
        Me.lblPedidos.TabIndex = 163
        Me.lblPedidos.Text = "Pedidos Totales por Cliente:"
        Me.lblPedidos.Visible = False
        '
        'btnColonias
        '
        Me.btnColonias.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnColonias.Image = My.Resources.Resources.maps32x32
        Me.btnColonias.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnColonias.Location = New System.Drawing.Point(494, 214)
        Me.btnColonias.Name = "btnColonias"
        Me.btnColonias.Size = New System.Drawing.Size(41, 32)
        Me.btnColonias.TabIndex = 162
        Me.btnColonias.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnColonias.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(83, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(388, 13)
        Me.Label3.TabIndex = 161
        Me.Label3.Text = "* INGRESA EL TELÉFONO Y PRESIONA ""ENTER"" PARA BUSCAR EL CLIENTE"
        '
        'checkHora
        '
        Me.checkHora.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkHora.Location = New System.Drawing.Point(16, 436)
        Me.checkHora.Name = "checkHora"
        Me.checkHora.Size = New System.Drawing.Size(114, 47)
        Me.checkHora.TabIndex = 160
        Me.checkHora.Text = "Pedido para más tarde:"
        Me.checkHora.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.checkHora.UseVisualStyleBackColor = True
        '
        'checkSucursales
        '
        Me.checkSucursales.AutoSize = True
        Me.checkSucursales.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkSucursales.Location = New System.Drawing.Point(13, 409)
        Me.checkSucursales.Name = "checkSucursales"
        Me.checkSucursales.Size = New System.Drawing.Size(114, 25)
        Me.checkSucursales.TabIndex = 159
        Me.checkSucursales.Text = "Enviar a suc:"
        Me.checkSucursales.UseVisualStyleBackColor = True
        '
        'cmbMedios
        '
        Me.cmbMedios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMedios.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmbMedios.FormattingEnabled = True
        Me.cmbMedios.Location = New System.Drawing.Point(131, 483)
        Me.cmbMedios.Name = "cmbMedios"
        Me.cmbMedios.Size = New System.Drawing.Size(245, 29)
        Me.cmbMedios.TabIndex = 15
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label41.Location = New System.Drawing.Point(9, 486)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(121, 21)
        Me.Label41.TabIndex = 157
        Me.Label41.Text = "Medio de Venta:"
        '
        'txtComentarios
        '
        Me.txtComentarios.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComentarios.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComentarios.Location = New System.Drawing.Point(130, 346)
        Me.txtComentarios.MaxLength = 400
        Me.txtComentarios.Name = "txtComentarios"
        Me.txtComentarios.Size = New System.Drawing.Size(404, 55)
        Me.txtComentarios.TabIndex = 12
        Me.txtComentarios.Text = ""
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(26, 350)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(101, 45)
        Me.Label40.TabIndex = 156
        Me.Label40.Text = "Comentarios del Cliente:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDetalles
        '
        Me.txtDetalles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDetalles.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetalles.Location = New System.Drawing.Point(131, 279)
        Me.txtDetalles.MaxLength = 400
        Me.txtDetalles.Name = "txtDetalles"
        Me.txtDetalles.Size = New System.Drawing.Size(404, 63)
        Me.txtDetalles.TabIndex = 11
        Me.txtDetalles.Text = ""
        '
        'btnNewCliente
        '
        Me.btnNewCliente.Image = CType(resources.GetObject("btnNewCliente.Image"), System.Drawing.Image)
        Me.btnNewCliente.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNewCliente.Location = New System.Drawing.Point(7, 55)
        Me.btnNewCliente.Name = "btnNewCliente"
        Me.btnNewCliente.Size = New System.Drawing.Size(50, 66)
        Me.btnNewCliente.TabIndex = 138
        Me.btnNewCliente.Text = "Nuevo"
        Me.btnNewCliente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNewCliente.UseVisualStyleBackColor = True
        '
        'panelHora
        '
        Me.panelHora.Controls.Add(Me.txtMinutos)
        Me.panelHora.Controls.Add(Me.cmbampm)
        Me.panelHora.Controls.Add(Me.txtHora)
        Me.panelHora.Controls.Add(Me.Label11)
        Me.panelHora.Controls.Add(Me.Label39)
        Me.panelHora.Enabled = False
        Me.panelHora.Location = New System.Drawing.Point(132, 441)
        Me.panelHora.Name = "panelHora"
        Me.panelHora.Size = New System.Drawing.Size(243, 38)
        Me.panelHora.TabIndex = 14
        '
        'txtMinutos
        '
        Me.txtMinutos.AccessibleName = "1"
        Me.txtMinutos.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtMinutos.Location = New System.Drawing.Point(104, 5)
        Me.txtMinutos.MaxLength = 2
        Me.txtMinutos.Name = "txtMinutos"
        Me.txtMinutos.Size = New System.Drawing.Size(34, 29)
        Me.txtMinutos.TabIndex = 2
        Me.txtMinutos.Tag = "MINUTOS"
        Me.txtMinutos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbampm
        '
        Me.cmbampm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbampm.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmbampm.FormattingEnabled = True
        Me.cmbampm.Items.AddRange(New Object() {"AM", "PM"})
        Me.cmbampm.Location = New System.Drawing.Point(143, 5)
        Me.cmbampm.Name = "cmbampm"
        Me.cmbampm.Size = New System.Drawing.Size(69, 29)
        Me.cmbampm.TabIndex = 3
        '
        'txtHora
        '
        Me.txtHora.AccessibleName = "1"
        Me.txtHora.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtHora.Location = New System.Drawing.Point(50, 5)
        Me.txtHora.MaxLength = 2
        Me.txtHora.Name = "txtHora"
        Me.txtHora.Size = New System.Drawing.Size(34, 29)
        Me.txtHora.TabIndex = 1
        Me.txtHora.Tag = "HORA"
        Me.txtHora.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label11.Location = New System.Drawing.Point(4, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 21)
        Me.Label11.TabIndex = 145
        Me.Label11.Text = "Hora:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label39.Location = New System.Drawing.Point(88, 9)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(13, 21)
        Me.Label39.TabIndex = 147
        Me.Label39.Text = ":"
        '
        'lbIDVentaSuc
        '
        Me.lbIDVentaSuc.AutoSize = True
        Me.lbIDVentaSuc.Location = New System.Drawing.Point(10, 174)
        Me.lbIDVentaSuc.Name = "lbIDVentaSuc"
        Me.lbIDVentaSuc.Size = New System.Drawing.Size(75, 13)
        Me.lbIDVentaSuc.TabIndex = 137
        Me.lbIDVentaSuc.Text = "lbIDVentaSuc"
        Me.lbIDVentaSuc.Visible = False
        '
        'lbIDColSuc
        '
        Me.lbIDColSuc.AutoSize = True
        Me.lbIDColSuc.Location = New System.Drawing.Point(27, 274)
        Me.lbIDColSuc.Name = "lbIDColSuc"
        Me.lbIDColSuc.Size = New System.Drawing.Size(63, 13)
        Me.lbIDColSuc.TabIndex = 136
        Me.lbIDColSuc.Text = "lbIDColSuc"
        Me.lbIDColSuc.Visible = False
        '
        'lbIDClienteSuc
        '
        Me.lbIDClienteSuc.AutoSize = True
        Me.lbIDClienteSuc.Location = New System.Drawing.Point(14, 331)
        Me.lbIDClienteSuc.Name = "lbIDClienteSuc"
        Me.lbIDClienteSuc.Size = New System.Drawing.Size(82, 13)
        Me.lbIDClienteSuc.TabIndex = 135
        Me.lbIDClienteSuc.Text = "lbIDClienteSuc"
        Me.lbIDClienteSuc.Visible = False
        '
        'checkPasoporel
        '
        Me.checkPasoporel.AutoSize = True
        Me.checkPasoporel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkPasoporel.Location = New System.Drawing.Point(384, 399)
        Me.checkPasoporel.Name = "checkPasoporel"
        Me.checkPasoporel.Size = New System.Drawing.Size(148, 29)
        Me.checkPasoporel.TabIndex = 16
        Me.checkPasoporel.Text = "PASO POR EL"
        Me.checkPasoporel.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Highlight
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(553, 27)
        Me.Panel3.TabIndex = 133
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(5, 5)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(138, 17)
        Me.Label38.TabIndex = 1
        Me.Label38.Text = "DATOS DEL CLIENTE."
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources.delete
        Me.PictureBox1.Location = New System.Drawing.Point(517, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 22)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'gridCalles
        '
        Me.gridCalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridCalles.Location = New System.Drawing.Point(408, 190)
        Me.gridCalles.Name = "gridCalles"
        Me.gridCalles.Size = New System.Drawing.Size(28, 20)
        Me.gridCalles.TabIndex = 132
        '
        'cmbSucursales
        '
        Me.cmbSucursales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursales.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmbSucursales.FormattingEnabled = True
        Me.cmbSucursales.Location = New System.Drawing.Point(130, 407)
        Me.cmbSucursales.Name = "cmbSucursales"
        Me.cmbSucursales.Size = New System.Drawing.Size(245, 29)
        Me.cmbSucursales.TabIndex = 13
        '
        'lblD_Venta
        '
        Me.lblD_Venta.AutoSize = True
        Me.lblD_Venta.Location = New System.Drawing.Point(10, 145)
        Me.lblD_Venta.Name = "lblD_Venta"
        Me.lblD_Venta.Size = New System.Drawing.Size(62, 13)
        Me.lblD_Venta.TabIndex = 128
        Me.lblD_Venta.Text = "lblD_Venta"
        Me.lblD_Venta.Visible = False
        '
        'txtExtension
        '
        Me.txtExtension.AccessibleName = "1"
        Me.txtExtension.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtExtension.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtExtension.Location = New System.Drawing.Point(380, 86)
        Me.txtExtension.MaxLength = 10
        Me.txtExtension.Name = "txtExtension"
        Me.txtExtension.Size = New System.Drawing.Size(94, 29)
        Me.txtExtension.TabIndex = 2
        Me.txtExtension.Tag = "EXTENSIÓN"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(302, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 21)
        Me.Label14.TabIndex = 125
        Me.Label14.Text = "Extensión:"
        '
        'btnLimpiarCliente
        '
        Me.btnLimpiarCliente.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnLimpiarCliente.Image = CType(resources.GetObject("btnLimpiarCliente.Image"), System.Drawing.Image)
        Me.btnLimpiarCliente.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLimpiarCliente.Location = New System.Drawing.Point(487, 83)
        Me.btnLimpiarCliente.Name = "btnLimpiarCliente"
        Me.btnLimpiarCliente.Size = New System.Drawing.Size(46, 32)
        Me.btnLimpiarCliente.TabIndex = 18
        Me.btnLimpiarCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLimpiarCliente.UseVisualStyleBackColor = True
        '
        'lbIDColonia
        '
        Me.lbIDColonia.AutoSize = True
        Me.lbIDColonia.Location = New System.Drawing.Point(13, 158)
        Me.lbIDColonia.Name = "lbIDColonia"
        Me.lbIDColonia.Size = New System.Drawing.Size(68, 13)
        Me.lbIDColonia.TabIndex = 122
        Me.lbIDColonia.Text = "lbIDColonia"
        Me.lbIDColonia.Visible = False
        '
        'lbIDCliente
        '
        Me.lbIDCliente.AutoSize = True
        Me.lbIDCliente.Location = New System.Drawing.Point(32, 239)
        Me.lbIDCliente.Name = "lbIDCliente"
        Me.lbIDCliente.Size = New System.Drawing.Size(64, 13)
        Me.lbIDCliente.TabIndex = 121
        Me.lbIDCliente.Text = "lbIDCliente"
        Me.lbIDCliente.Visible = False
        '
        'gridColonia
        '
        Me.gridColonia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridColonia.Location = New System.Drawing.Point(447, 190)
        Me.gridColonia.Name = "gridColonia"
        Me.gridColonia.Size = New System.Drawing.Size(28, 20)
        Me.gridColonia.TabIndex = 120
        '
        'gridTelefono
        '
        Me.gridTelefono.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridTelefono.Location = New System.Drawing.Point(501, 190)
        Me.gridTelefono.Name = "gridTelefono"
        Me.gridTelefono.Size = New System.Drawing.Size(28, 20)
        Me.gridTelefono.TabIndex = 119
        '
        'btnPendiente
        '
        Me.btnPendiente.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnPendiente.Image = CType(resources.GetObject("btnPendiente.Image"), System.Drawing.Image)
        Me.btnPendiente.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPendiente.Location = New System.Drawing.Point(404, 430)
        Me.btnPendiente.Name = "btnPendiente"
        Me.btnPendiente.Size = New System.Drawing.Size(128, 71)
        Me.btnPendiente.TabIndex = 16
        Me.btnPendiente.Text = "Enviar Pedido"
        Me.btnPendiente.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPendiente.UseVisualStyleBackColor = True
        '
        'btnVolver
        '
        Me.btnVolver.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnVolver.Image = CType(resources.GetObject("btnVolver.Image"), System.Drawing.Image)
        Me.btnVolver.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVolver.Location = New System.Drawing.Point(404, 502)
        Me.btnVolver.Name = "btnVolver"
        Me.btnVolver.Size = New System.Drawing.Size(130, 64)
        Me.btnVolver.TabIndex = 18
        Me.btnVolver.Text = "Más productos"
        Me.btnVolver.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVolver.UseVisualStyleBackColor = True
        '
        'txtnumInt
        '
        Me.txtnumInt.AccessibleName = "1"
        Me.txtnumInt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnumInt.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnumInt.ForeColor = System.Drawing.Color.Black
        Me.txtnumInt.Location = New System.Drawing.Point(308, 182)
        Me.txtnumInt.MaxLength = 12
        Me.txtnumInt.Name = "txtnumInt"
        Me.txtnumInt.Size = New System.Drawing.Size(92, 29)
        Me.txtnumInt.TabIndex = 7
        Me.txtnumInt.Tag = "NUM. INTERIOR"
        Me.txtnumInt.Visible = False
        '
        'txtNumero
        '
        Me.txtNumero.AccessibleName = ""
        Me.txtNumero.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumero.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.ForeColor = System.Drawing.Color.Black
        Me.txtNumero.Location = New System.Drawing.Point(133, 182)
        Me.txtNumero.MaxLength = 12
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(106, 29)
        Me.txtNumero.TabIndex = 6
        Me.txtNumero.Tag = "NUMERO"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(245, 186)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 21)
        Me.Label5.TabIndex = 112
        Me.Label5.Text = "Interior:"
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(59, 185)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 21)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "Numero:"
        '
        'cmbLocalidad
        '
        Me.cmbLocalidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocalidad.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmbLocalidad.ForeColor = System.Drawing.Color.Black
        Me.cmbLocalidad.FormattingEnabled = True
        Me.cmbLocalidad.Location = New System.Drawing.Point(132, 247)
        Me.cmbLocalidad.Name = "cmbLocalidad"
        Me.cmbLocalidad.Size = New System.Drawing.Size(267, 29)
        Me.cmbLocalidad.TabIndex = 10
        Me.cmbLocalidad.Tag = "LOCALIDAD"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(50, 251)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(79, 21)
        Me.Label29.TabIndex = 110
        Me.Label29.Text = "Localidad:"
        '
        'txtColonia
        '
        Me.txtColonia.AccessibleName = ""
        Me.txtColonia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtColonia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColonia.ForeColor = System.Drawing.Color.Black
        Me.txtColonia.Location = New System.Drawing.Point(133, 215)
        Me.txtColonia.Name = "txtColonia"
        Me.txtColonia.Size = New System.Drawing.Size(358, 29)
        Me.txtColonia.TabIndex = 8
        Me.txtColonia.Tag = "COLONIA"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(64, 218)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(66, 21)
        Me.Label30.TabIndex = 108
        Me.Label30.Text = "Colonia:"
        '
        'txtCP
        '
        Me.txtCP.AccessibleName = "1"
        Me.txtCP.Enabled = False
        Me.txtCP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCP.ForeColor = System.Drawing.Color.Black
        Me.txtCP.Location = New System.Drawing.Point(441, 246)
        Me.txtCP.MaxLength = 7
        Me.txtCP.Name = "txtCP"
        Me.txtCP.ReadOnly = True
        Me.txtCP.Size = New System.Drawing.Size(93, 29)
        Me.txtCP.TabIndex = 9
        Me.txtCP.Tag = "CODIGO POSTAL"
        '
        'txtCalle
        '
        Me.txtCalle.AccessibleName = ""
        Me.txtCalle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCalle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalle.ForeColor = System.Drawing.Color.Black
        Me.txtCalle.Location = New System.Drawing.Point(132, 150)
        Me.txtCalle.MaxLength = 180
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(403, 29)
        Me.txtCalle.TabIndex = 5
        Me.txtCalle.Tag = "CALLE"
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(20, 287)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(109, 44)
        Me.Label33.TabIndex = 106
        Me.Label33.Text = "Referencias del domicilio:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(82, 153)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 21)
        Me.Label34.TabIndex = 107
        Me.Label34.Text = "Calle:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(402, 251)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(32, 21)
        Me.Label35.TabIndex = 109
        Me.Label35.Text = "CP:"
        '
        'txtApellido
        '
        Me.txtApellido.AccessibleName = "1"
        Me.txtApellido.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtApellido.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtApellido.Location = New System.Drawing.Point(379, 118)
        Me.txtApellido.Name = "txtApellido"
        Me.txtApellido.Size = New System.Drawing.Size(155, 29)
        Me.txtApellido.TabIndex = 4
        Me.txtApellido.Tag = "APELLIDO"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(311, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 21)
        Me.Label4.TabIndex = 98
        Me.Label4.Text = "Apellido:"
        '
        'txtTelefono
        '
        Me.txtTelefono.AccessibleName = ""
        Me.txtTelefono.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelefono.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtTelefono.Location = New System.Drawing.Point(132, 86)
        Me.txtTelefono.MaxLength = 10
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(170, 29)
        Me.txtTelefono.TabIndex = 1
        Me.txtTelefono.Tag = "TELÉFONO"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(57, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 21)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "Teléfono:"
        '
        'lbTipoVenta
        '
        Me.lbTipoVenta.AutoSize = True
        Me.lbTipoVenta.Location = New System.Drawing.Point(5, 37)
        Me.lbTipoVenta.Name = "lbTipoVenta"
        Me.lbTipoVenta.Size = New System.Drawing.Size(13, 13)
        Me.lbTipoVenta.TabIndex = 101
        Me.lbTipoVenta.Text = "1"
        Me.lbTipoVenta.Visible = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.Transparent
        Me.ListaImagenes.Images.SetKeyName(0, "busqueda.png")
        Me.ListaImagenes.Images.SetKeyName(1, "cajafuerte.png")
        Me.ListaImagenes.Images.SetKeyName(2, "cosumoo.png")
        Me.ListaImagenes.Images.SetKeyName(3, "free-icon.png")
        '
        'PanelVentasPendientes
        '
        Me.PanelVentasPendientes.BackColor = System.Drawing.SystemColors.Highlight
        Me.PanelVentasPendientes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelVentasPendientes.Controls.Add(Me.Panel2)
        Me.PanelVentasPendientes.Controls.Add(Me.panelMuestraVentasPendientes)
        Me.PanelVentasPendientes.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelVentasPendientes.Location = New System.Drawing.Point(477, 10)
        Me.PanelVentasPendientes.Name = "PanelVentasPendientes"
        Me.PanelVentasPendientes.Size = New System.Drawing.Size(550, 583)
        Me.PanelVentasPendientes.TabIndex = 104
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Highlight
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.imgCerrarVentasPendientes)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(548, 34)
        Me.Panel2.TabIndex = 3
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(5, 7)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(173, 21)
        Me.Label46.TabIndex = 1
        Me.Label46.Text = "VENTAS PENDIENTES"
        '
        'imgCerrarVentasPendientes
        '
        Me.imgCerrarVentasPendientes.Image = My.Resources.Resources.delete
        Me.imgCerrarVentasPendientes.Location = New System.Drawing.Point(508, 1)
        Me.imgCerrarVentasPendientes.Name = "imgCerrarVentasPendientes"
        Me.imgCerrarVentasPendientes.Size = New System.Drawing.Size(36, 33)
        Me.imgCerrarVentasPendientes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCerrarVentasPendientes.TabIndex = 0
        Me.imgCerrarVentasPendientes.TabStop = False
        '
        'panelMuestraVentasPendientes
        '
        Me.panelMuestraVentasPendientes.BackColor = System.Drawing.SystemColors.Control
        Me.panelMuestraVentasPendientes.Location = New System.Drawing.Point(3, 34)
        Me.panelMuestraVentasPendientes.Name = "panelMuestraVentasPendientes"
        Me.panelMuestraVentasPendientes.Size = New System.Drawing.Size(542, 543)
        Me.panelMuestraVentasPendientes.TabIndex = 4
        '
        'panelArticulosGral
        '
        Me.panelArticulosGral.BackColor = System.Drawing.SystemColors.Highlight
        Me.panelArticulosGral.Controls.Add(Me.PanelArticulos)
        Me.panelArticulosGral.Controls.Add(Me.Panel1)
        Me.panelArticulosGral.Location = New System.Drawing.Point(475, 9)
        Me.panelArticulosGral.Name = "panelArticulosGral"
        Me.panelArticulosGral.Size = New System.Drawing.Size(553, 587)
        Me.panelArticulosGral.TabIndex = 105
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Highlight
        Me.Panel1.Controls.Add(Me.lbTitulo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(553, 34)
        Me.Panel1.TabIndex = 100
        '
        'lbTitulo
        '
        Me.lbTitulo.AutoSize = True
        Me.lbTitulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitulo.Location = New System.Drawing.Point(5, 7)
        Me.lbTitulo.Name = "lbTitulo"
        Me.lbTitulo.Size = New System.Drawing.Size(144, 21)
        Me.lbTitulo.TabIndex = 1
        Me.lbTitulo.Text = "MENÚ PRINCIPAL"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.DimGray
        Me.Panel4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel4.Location = New System.Drawing.Point(0, 611)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1032, 5)
        Me.Panel4.TabIndex = 108
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Panel6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel6.Location = New System.Drawing.Point(0, 602)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1032, 9)
        Me.Panel6.TabIndex = 107
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Panel11.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel11.Location = New System.Drawing.Point(2, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1034, 8)
        Me.Panel11.TabIndex = 109
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Lee con atención."
        '
        'panelNotas
        '
        Me.panelNotas.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.panelNotas.BackgroundImage = CType(resources.GetObject("panelNotas.BackgroundImage"), System.Drawing.Image)
        Me.panelNotas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panelNotas.Controls.Add(Me.btnCancelar)
        Me.panelNotas.Controls.Add(Me.btnAceptar)
        Me.panelNotas.Controls.Add(Me.Label8)
        Me.panelNotas.Controls.Add(Me.comboSucursal)
        Me.panelNotas.Controls.Add(Me.Label7)
        Me.panelNotas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.panelNotas.Location = New System.Drawing.Point(5, 108)
        Me.panelNotas.Name = "panelNotas"
        Me.panelNotas.Size = New System.Drawing.Size(377, 140)
        Me.panelNotas.TabIndex = 106
        '
        'btnCancelar
        '
        Me.btnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.Location = New System.Drawing.Point(133, 78)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(116, 42)
        Me.btnCancelar.TabIndex = 4
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Location = New System.Drawing.Point(11, 78)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(116, 42)
        Me.btnAceptar.TabIndex = 3
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(295, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 13)
        Me.Label8.TabIndex = 2
        '
        'comboSucursal
        '
        Me.comboSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboSucursal.FormattingEnabled = True
        Me.comboSucursal.Location = New System.Drawing.Point(132, 7)
        Me.comboSucursal.Name = "comboSucursal"
        Me.comboSucursal.Size = New System.Drawing.Size(210, 28)
        Me.comboSucursal.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Lista de Precios:"
        '
        'FormVentaAtencionClientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1031, 708)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.PanelVentaFinal)
        Me.Controls.Add(Me.panelNotas)
        Me.Controls.Add(Me.PanelVentasPendientes)
        Me.Controls.Add(Me.PanelBotonesArribaAbajo)
        Me.Controls.Add(Me.PanelSaldoVenta)
        Me.Controls.Add(Me.panelListaVenta)
        Me.Controls.Add(Me.panelBotonesMenu)
        Me.Controls.Add(Me.panelArticulosGral)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FormVentaAtencionClientes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VENTAS CALL CENTER"
        Me.panelBotonesMenu.ResumeLayout(False)
        Me.panelListaVenta.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridVenta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSaldoVenta.ResumeLayout(False)
        Me.PanelSaldoVenta.PerformLayout()
        Me.PanelBotonesArribaAbajo.ResumeLayout(False)
        Me.PanelVentaFinal.ResumeLayout(False)
        Me.PanelVentaFinal.PerformLayout()
        Me.panelHora.ResumeLayout(False)
        Me.panelHora.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridCalles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridColonia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridTelefono, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelVentasPendientes.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.imgCerrarVentasPendientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelArticulosGral.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panelNotas.ResumeLayout(False)
        Me.panelNotas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
