Partial Class FormPedidosEspeciales
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPedidosEspeciales))
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCliente = New System.Windows.Forms.TextBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSModificar = New System.Windows.Forms.ToolStripButton()
        Me.TSTerminarVenta = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSImprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtOrden = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.gridProducto = New System.Windows.Forms.DataGridView()
        Me.id_articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precioTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.modificado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.agregar = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.quitar = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.lblIdCliente = New System.Windows.Forms.Label()
        Me.lblIdClienteSucursal = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblIdOrden = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DataGridBusquedaCodigo = New System.Windows.Forms.DataGridView()
        Me.gridTelefono = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtColonia = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCalle = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblAvisoTel = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblCantidadRollos = New System.Windows.Forms.Label()
        Me.lblRollosDisponibles = New System.Windows.Forms.Label()
        Me.btnAgregarProducto = New System.Windows.Forms.Button()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPrecio = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnProducto = New System.Windows.Forms.Button()
        Me.txtProducto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAnticipoDado = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblTotalPagado = New System.Windows.Forms.Label()
        Me.lblIdTipoPago = New System.Windows.Forms.Label()
        Me.txtIdOrdenSucursal = New System.Windows.Forms.TextBox()
        Me.lblIdPedidoSucursal = New System.Windows.Forms.Label()
        Me.lblIdArticulo = New System.Windows.Forms.Label()
        Me.dtFechaEntrega = New System.Windows.Forms.DateTimePicker()
        Me.chkEntrega = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.chkEntregados = New System.Windows.Forms.CheckBox()
        Me.txtAnticipoTotales = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.chkEnviados = New System.Windows.Forms.CheckBox()
        Me.btnAnticipos = New System.Windows.Forms.Button()
        Me.pnlAnticipos = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.gridAnticipos = New System.Windows.Forms.DataGridView()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.pnlFormaPago = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnEfectivoTarjeta = New System.Windows.Forms.Button()
        Me.btnPagoSalir = New System.Windows.Forms.Button()
        Me.btnPagoTarjeta = New System.Windows.Forms.Button()
        Me.btnPagoEfectivo = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.pnlTarjeta = New System.Windows.Forms.Panel()
        Me.gbPago = New System.Windows.Forms.GroupBox()
        Me.pbOxxo = New System.Windows.Forms.PictureBox()
        Me.gridPagos = New System.Windows.Forms.DataGridView()
        Me.ID_TIPOPAGOVENTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FORMADEPAGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMPORTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMPORTEREAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkOxxo = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFaltante = New System.Windows.Forms.TextBox()
        Me.txtOperacion = New System.Windows.Forms.TextBox()
        Me.lbOperacion = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTotalVenta = New System.Windows.Forms.TextBox()
        Me.txtTotalRecibido = New System.Windows.Forms.TextBox()
        Me.txtCambio = New System.Windows.Forms.TextBox()
        Me.btnTarjeta = New System.Windows.Forms.Button()
        Me.btnEfectivo = New System.Windows.Forms.Button()
        Me.txtEfectivo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnLimpiarPago = New System.Windows.Forms.Button()
        Me.btnRegresar = New System.Windows.Forms.Button()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblFormaPago = New System.Windows.Forms.Label()
        Me.btnCobrar = New System.Windows.Forms.Button()
        Me.btnLimpiar = New System.Windows.Forms.Button()
        Me.btnbuscarPedido = New System.Windows.Forms.Button()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.btnAgregarCliente = New System.Windows.Forms.Button()
        Me.cmbHorarios = New System.Windows.Forms.ComboBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip.SuspendLayout()
        CType(Me.gridProducto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridTelefono, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.pnlAnticipos.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.gridAnticipos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFormaPago.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.pnlTarjeta.SuspendLayout()
        Me.gbPago.SuspendLayout()
        CType(Me.pbOxxo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridPagos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(903, 145)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Cliente: "
        '
        'txtCliente
        '
        Me.txtCliente.AccessibleName = ""
        Me.txtCliente.Location = New System.Drawing.Point(974, 143)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(171, 29)
        Me.txtCliente.TabIndex = 1
        Me.txtCliente.Tag = "Cliente"
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSGuardar, Me.TSModificar, Me.TSTerminarVenta, Me.TSEliminar, Me.TSImprimir, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(1, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1375, 94)
        Me.ToolStrip.TabIndex = 228
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources._1390967628_save
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(68, 91)
        Me.TSGuardar.Text = "Guardar"
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Generar Reporte"
        '
        'TSModificar
        '
        Me.TSModificar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSModificar.Image = My.Resources.Resources.Save_as
        Me.TSModificar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSModificar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSModificar.Name = "TSModificar"
        Me.TSModificar.Size = New System.Drawing.Size(87, 91)
        Me.TSModificar.Text = "Modificación"
        Me.TSModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSModificar.ToolTipText = "Modificar Registro"
        Me.TSModificar.Visible = False
        '
        'TSTerminarVenta
        '
        Me.TSTerminarVenta.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSTerminarVenta.Image = My.Resources.Resources._1425008430_autoship
        Me.TSTerminarVenta.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSTerminarVenta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSTerminarVenta.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSTerminarVenta.Name = "TSTerminarVenta"
        Me.TSTerminarVenta.Size = New System.Drawing.Size(141, 91)
        Me.TSTerminarVenta.Text = "Marcar como enviado"
        Me.TSTerminarVenta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSTerminarVenta.ToolTipText = "Modificar Registro"
        Me.TSTerminarVenta.Visible = False
        '
        'TSEliminar
        '
        Me.TSEliminar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSEliminar.Image = My.Resources.Resources.delete
        Me.TSEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSEliminar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSEliminar.Name = "TSEliminar"
        Me.TSEliminar.Size = New System.Drawing.Size(68, 91)
        Me.TSEliminar.Text = "Eliminar"
        Me.TSEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSEliminar.ToolTipText = "Modificar Registro"
        Me.TSEliminar.Visible = False
        '
        'TSImprimir
        '
        Me.TSImprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSImprimir.Image = My.Resources.Resources.impresora64x64
        Me.TSImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSImprimir.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSImprimir.Name = "TSImprimir"
        Me.TSImprimir.Size = New System.Drawing.Size(123, 91)
        Me.TSImprimir.Text = "Re-Imprimir Ticket"
        Me.TSImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSImprimir.ToolTipText = "Alta de Registro"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 91)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(1, 97)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(2250, 5)
        Me.Panel2.TabIndex = 231
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(1, 89)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(2250, 7)
        Me.Panel1.TabIndex = 230
        '
        'txtOrden
        '
        Me.txtOrden.AccessibleName = ""
        Me.txtOrden.Location = New System.Drawing.Point(78, 116)
        Me.txtOrden.Name = "txtOrden"
        Me.txtOrden.ReadOnly = True
        Me.txtOrden.Size = New System.Drawing.Size(71, 29)
        Me.txtOrden.TabIndex = 255
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 21)
        Me.Label2.TabIndex = 254
        Me.Label2.Text = "Orden:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1193, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 21)
        Me.Label4.TabIndex = 258
        Me.Label4.Text = "*Opcional"
        '
        'gridProducto
        '
        Me.gridProducto.AllowUserToAddRows = False
        Me.gridProducto.AllowUserToDeleteRows = False
        Me.gridProducto.AllowUserToResizeColumns = False
        Me.gridProducto.AllowUserToResizeRows = False
        Me.gridProducto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridProducto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id_articulo, Me.articulo, Me.cantidad, Me.precio, Me.precioTotal, Me.modificado, Me.agregar, Me.quitar})
        Me.gridProducto.Location = New System.Drawing.Point(15, 101)
        Me.gridProducto.Name = "gridProducto"
        Me.gridProducto.ReadOnly = True
        Me.gridProducto.RowHeadersVisible = False
        Me.gridProducto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridProducto.Size = New System.Drawing.Size(556, 164)
        Me.gridProducto.TabIndex = 265
        '
        'id_articulo
        '
        Me.id_articulo.HeaderText = "ID_ARTICULO"
        Me.id_articulo.Name = "id_articulo"
        Me.id_articulo.ReadOnly = True
        Me.id_articulo.Visible = False
        '
        'articulo
        '
        Me.articulo.HeaderText = "ARTICULO"
        Me.articulo.Name = "articulo"
        Me.articulo.ReadOnly = True
        Me.articulo.Width = 250
        '
        'cantidad
        '
        Me.cantidad.HeaderText = "CANTI"
        Me.cantidad.Name = "cantidad"
        Me.cantidad.ReadOnly = True
        Me.cantidad.Width = 70
        '
        'precio
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.precio.DefaultCellStyle = DataGridViewCellStyle1
        Me.precio.HeaderText = "PRECIO"
        Me.precio.Name = "precio"
        Me.precio.ReadOnly = True
        Me.precio.Width = 70
        '
        'precioTotal
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.precioTotal.DefaultCellStyle = DataGridViewCellStyle2
        Me.precioTotal.HeaderText = "TOTAL"
        Me.precioTotal.Name = "precioTotal"
        Me.precioTotal.ReadOnly = True
        Me.precioTotal.Width = 80
        '
        'modificado
        '
        Me.modificado.HeaderText = "MODIFICADO"
        Me.modificado.Name = "modificado"
        Me.modificado.ReadOnly = True
        Me.modificado.Visible = False
        Me.modificado.Width = 20
        '
        'agregar
        '
        Me.agregar.HeaderText = ""
        Me.agregar.Name = "agregar"
        Me.agregar.ReadOnly = True
        Me.agregar.Width = 40
        '
        'quitar
        '
        Me.quitar.HeaderText = ""
        Me.quitar.Name = "quitar"
        Me.quitar.ReadOnly = True
        Me.quitar.Width = 40
        '
        'lblIdCliente
        '
        Me.lblIdCliente.AutoSize = True
        Me.lblIdCliente.Location = New System.Drawing.Point(56, 37)
        Me.lblIdCliente.Name = "lblIdCliente"
        Me.lblIdCliente.Size = New System.Drawing.Size(0, 21)
        Me.lblIdCliente.TabIndex = 266
        Me.lblIdCliente.Visible = False
        '
        'lblIdClienteSucursal
        '
        Me.lblIdClienteSucursal.AutoSize = True
        Me.lblIdClienteSucursal.Location = New System.Drawing.Point(128, 25)
        Me.lblIdClienteSucursal.Name = "lblIdClienteSucursal"
        Me.lblIdClienteSucursal.Size = New System.Drawing.Size(0, 21)
        Me.lblIdClienteSucursal.TabIndex = 270
        Me.lblIdClienteSucursal.Visible = False
        '
        'txtTotal
        '
        Me.txtTotal.AccessibleName = ""
        Me.txtTotal.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(740, 508)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(94, 29)
        Me.txtTotal.TabIndex = 272
        Me.txtTotal.Tag = "Cliente"
        Me.txtTotal.Text = "0.00"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(663, 511)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 21)
        Me.Label8.TabIndex = 271
        Me.Label8.Text = "TOTAL : $"
        '
        'lblIdOrden
        '
        Me.lblIdOrden.AutoSize = True
        Me.lblIdOrden.Location = New System.Drawing.Point(1126, 107)
        Me.lblIdOrden.Name = "lblIdOrden"
        Me.lblIdOrden.Size = New System.Drawing.Size(0, 21)
        Me.lblIdOrden.TabIndex = 273
        Me.lblIdOrden.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(1366, 107)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 21)
        Me.Label10.TabIndex = 276
        Me.Label10.Text = "*Opcional"
        '
        'DataGridBusquedaCodigo
        '
        Me.DataGridBusquedaCodigo.AllowUserToAddRows = False
        Me.DataGridBusquedaCodigo.AllowUserToDeleteRows = False
        Me.DataGridBusquedaCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaCodigo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaCodigo.Location = New System.Drawing.Point(827, 406)
        Me.DataGridBusquedaCodigo.Name = "DataGridBusquedaCodigo"
        Me.DataGridBusquedaCodigo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaCodigo.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaCodigo.TabIndex = 403
        '
        'gridTelefono
        '
        Me.gridTelefono.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridTelefono.Location = New System.Drawing.Point(1594, 111)
        Me.gridTelefono.Name = "gridTelefono"
        Me.gridTelefono.Size = New System.Drawing.Size(28, 20)
        Me.gridTelefono.TabIndex = 405
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtObservaciones)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtNumero)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtColonia)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtCalle)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtNombre)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtTelefono)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 192)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(269, 310)
        Me.GroupBox1.TabIndex = 406
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informacion Cliente"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.AccessibleName = ""
        Me.txtObservaciones.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtObservaciones.Location = New System.Drawing.Point(15, 234)
        Me.txtObservaciones.MaxLength = 100
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(238, 63)
        Me.txtObservaciones.TabIndex = 17
        Me.txtObservaciones.Tag = "Cliente"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(11, 210)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(233, 21)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Observaciones sobre el pedidos:"
        '
        'txtNumero
        '
        Me.txtNumero.AccessibleName = ""
        Me.txtNumero.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtNumero.Location = New System.Drawing.Point(84, 174)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.ReadOnly = True
        Me.txtNumero.Size = New System.Drawing.Size(52, 29)
        Me.txtNumero.TabIndex = 13
        Me.txtNumero.Tag = "Cliente"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(13, 176)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 21)
        Me.Label21.TabIndex = 12
        Me.Label21.Text = "Numero:"
        '
        'txtColonia
        '
        Me.txtColonia.AccessibleName = ""
        Me.txtColonia.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtColonia.Location = New System.Drawing.Point(82, 100)
        Me.txtColonia.Name = "txtColonia"
        Me.txtColonia.ReadOnly = True
        Me.txtColonia.Size = New System.Drawing.Size(171, 29)
        Me.txtColonia.TabIndex = 11
        Me.txtColonia.Tag = "Cliente"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(11, 102)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(66, 21)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Colonia:"
        '
        'txtCalle
        '
        Me.txtCalle.AccessibleName = ""
        Me.txtCalle.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtCalle.Location = New System.Drawing.Point(84, 139)
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.ReadOnly = True
        Me.txtCalle.Size = New System.Drawing.Size(171, 29)
        Me.txtCalle.TabIndex = 9
        Me.txtCalle.Tag = "Cliente"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(13, 141)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 21)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "Calle:"
        '
        'txtNombre
        '
        Me.txtNombre.AccessibleName = ""
        Me.txtNombre.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtNombre.Location = New System.Drawing.Point(82, 64)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.ReadOnly = True
        Me.txtNombre.Size = New System.Drawing.Size(171, 29)
        Me.txtNombre.TabIndex = 5
        Me.txtNombre.Tag = "Cliente"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 66)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 21)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Nombre:"
        '
        'txtTelefono
        '
        Me.txtTelefono.AccessibleName = ""
        Me.txtTelefono.Location = New System.Drawing.Point(82, 28)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(171, 29)
        Me.txtTelefono.TabIndex = 3
        Me.txtTelefono.Tag = "Cliente"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 30)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 21)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Telefono:"
        '
        'lblAvisoTel
        '
        Me.lblAvisoTel.AutoSize = True
        Me.lblAvisoTel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblAvisoTel.ForeColor = System.Drawing.Color.Red
        Me.lblAvisoTel.Location = New System.Drawing.Point(291, 178)
        Me.lblAvisoTel.Name = "lblAvisoTel"
        Me.lblAvisoTel.Size = New System.Drawing.Size(253, 19)
        Me.lblAvisoTel.TabIndex = 15
        Me.lblAvisoTel.Text = "NO HAY REGISTRO DE ESTE TELEFONO."
        Me.lblAvisoTel.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblCantidadRollos)
        Me.GroupBox3.Controls.Add(Me.lblRollosDisponibles)
        Me.GroupBox3.Controls.Add(Me.btnAgregarProducto)
        Me.GroupBox3.Controls.Add(Me.txtCantidad)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtPrecio)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.btnProducto)
        Me.GroupBox3.Controls.Add(Me.txtProducto)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.gridProducto)
        Me.GroupBox3.Location = New System.Drawing.Point(288, 200)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(577, 302)
        Me.GroupBox3.TabIndex = 407
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Informacion Articulo"
        '
        'lblCantidadRollos
        '
        Me.lblCantidadRollos.AutoSize = True
        Me.lblCantidadRollos.BackColor = System.Drawing.Color.Gold
        Me.lblCantidadRollos.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantidadRollos.ForeColor = System.Drawing.Color.Red
        Me.lblCantidadRollos.Location = New System.Drawing.Point(472, 58)
        Me.lblCantidadRollos.Name = "lblCantidadRollos"
        Me.lblCantidadRollos.Size = New System.Drawing.Size(65, 37)
        Me.lblCantidadRollos.TabIndex = 287
        Me.lblCantidadRollos.Text = "500"
        Me.lblCantidadRollos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCantidadRollos.Visible = False
        '
        'lblRollosDisponibles
        '
        Me.lblRollosDisponibles.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblRollosDisponibles.ForeColor = System.Drawing.Color.Red
        Me.lblRollosDisponibles.Location = New System.Drawing.Point(451, 17)
        Me.lblRollosDisponibles.Name = "lblRollosDisponibles"
        Me.lblRollosDisponibles.Size = New System.Drawing.Size(117, 42)
        Me.lblRollosDisponibles.TabIndex = 286
        Me.lblRollosDisponibles.Text = "ROLLOS DISPONIBLES:"
        Me.lblRollosDisponibles.Visible = False
        '
        'btnAgregarProducto
        '
        Me.btnAgregarProducto.Image = My.Resources.Resources.add_1_icon
        Me.btnAgregarProducto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAgregarProducto.Location = New System.Drawing.Point(339, 30)
        Me.btnAgregarProducto.Name = "btnAgregarProducto"
        Me.btnAgregarProducto.Size = New System.Drawing.Size(106, 49)
        Me.btnAgregarProducto.TabIndex = 285
        Me.btnAgregarProducto.Text = "Agregar"
        Me.btnAgregarProducto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAgregarProducto.UseVisualStyleBackColor = True
        '
        'txtCantidad
        '
        Me.txtCantidad.AccessibleName = ""
        Me.txtCantidad.Location = New System.Drawing.Point(245, 63)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(73, 29)
        Me.txtCantidad.TabIndex = 284
        Me.txtCantidad.Tag = "Cantidad"
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(166, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 21)
        Me.Label6.TabIndex = 283
        Me.Label6.Text = "Cantidad :"
        '
        'txtPrecio
        '
        Me.txtPrecio.AccessibleName = ""
        Me.txtPrecio.Location = New System.Drawing.Point(87, 63)
        Me.txtPrecio.Name = "txtPrecio"
        Me.txtPrecio.ReadOnly = True
        Me.txtPrecio.Size = New System.Drawing.Size(73, 29)
        Me.txtPrecio.TabIndex = 282
        Me.txtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 21)
        Me.Label7.TabIndex = 281
        Me.Label7.Text = "Precio :"
        '
        'btnProducto
        '
        Me.btnProducto.BackgroundImage = CType(resources.GetObject("btnProducto.BackgroundImage"), System.Drawing.Image)
        Me.btnProducto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnProducto.Location = New System.Drawing.Point(284, 28)
        Me.btnProducto.Name = "btnProducto"
        Me.btnProducto.Size = New System.Drawing.Size(34, 31)
        Me.btnProducto.TabIndex = 280
        Me.btnProducto.TabStop = False
        Me.btnProducto.UseVisualStyleBackColor = True
        '
        'txtProducto
        '
        Me.txtProducto.AccessibleName = ""
        Me.txtProducto.Location = New System.Drawing.Point(87, 28)
        Me.txtProducto.Name = "txtProducto"
        Me.txtProducto.Size = New System.Drawing.Size(191, 29)
        Me.txtProducto.TabIndex = 279
        Me.txtProducto.Tag = "Articulo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 21)
        Me.Label5.TabIndex = 278
        Me.Label5.Text = "Articulo :"
        '
        'txtAnticipoDado
        '
        Me.txtAnticipoDado.AccessibleName = "1"
        Me.txtAnticipoDado.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnticipoDado.Location = New System.Drawing.Point(442, 506)
        Me.txtAnticipoDado.Name = "txtAnticipoDado"
        Me.txtAnticipoDado.ReadOnly = True
        Me.txtAnticipoDado.Size = New System.Drawing.Size(95, 29)
        Me.txtAnticipoDado.TabIndex = 409
        Me.txtAnticipoDado.Text = "0.00"
        Me.txtAnticipoDado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(279, 510)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(158, 21)
        Me.Label3.TabIndex = 408
        Me.Label3.Text = "Anticipo Entregado: $"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblTotalPagado)
        Me.GroupBox4.Controls.Add(Me.lblIdCliente)
        Me.GroupBox4.Controls.Add(Me.lblIdTipoPago)
        Me.GroupBox4.Controls.Add(Me.lblIdClienteSucursal)
        Me.GroupBox4.Controls.Add(Me.txtIdOrdenSucursal)
        Me.GroupBox4.Controls.Add(Me.lblIdPedidoSucursal)
        Me.GroupBox4.Controls.Add(Me.lblIdArticulo)
        Me.GroupBox4.Location = New System.Drawing.Point(753, 711)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox4.TabIndex = 411
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GroupBox4"
        Me.GroupBox4.Visible = False
        '
        'lblTotalPagado
        '
        Me.lblTotalPagado.AutoSize = True
        Me.lblTotalPagado.Location = New System.Drawing.Point(18, 25)
        Me.lblTotalPagado.Name = "lblTotalPagado"
        Me.lblTotalPagado.Size = New System.Drawing.Size(0, 21)
        Me.lblTotalPagado.TabIndex = 405
        Me.lblTotalPagado.Visible = False
        '
        'lblIdTipoPago
        '
        Me.lblIdTipoPago.AutoSize = True
        Me.lblIdTipoPago.Location = New System.Drawing.Point(108, 48)
        Me.lblIdTipoPago.Name = "lblIdTipoPago"
        Me.lblIdTipoPago.Size = New System.Drawing.Size(0, 21)
        Me.lblIdTipoPago.TabIndex = 413
        '
        'txtIdOrdenSucursal
        '
        Me.txtIdOrdenSucursal.Location = New System.Drawing.Point(50, 36)
        Me.txtIdOrdenSucursal.Name = "txtIdOrdenSucursal"
        Me.txtIdOrdenSucursal.Size = New System.Drawing.Size(100, 29)
        Me.txtIdOrdenSucursal.TabIndex = 407
        Me.txtIdOrdenSucursal.Visible = False
        '
        'lblIdPedidoSucursal
        '
        Me.lblIdPedidoSucursal.AutoSize = True
        Me.lblIdPedidoSucursal.Location = New System.Drawing.Point(100, 40)
        Me.lblIdPedidoSucursal.Name = "lblIdPedidoSucursal"
        Me.lblIdPedidoSucursal.Size = New System.Drawing.Size(0, 21)
        Me.lblIdPedidoSucursal.TabIndex = 406
        '
        'lblIdArticulo
        '
        Me.lblIdArticulo.AutoSize = True
        Me.lblIdArticulo.Location = New System.Drawing.Point(154, 25)
        Me.lblIdArticulo.Name = "lblIdArticulo"
        Me.lblIdArticulo.Size = New System.Drawing.Size(0, 21)
        Me.lblIdArticulo.TabIndex = 267
        Me.lblIdArticulo.Visible = False
        '
        'dtFechaEntrega
        '
        Me.dtFechaEntrega.CalendarFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFechaEntrega.Enabled = False
        Me.dtFechaEntrega.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.dtFechaEntrega.Location = New System.Drawing.Point(589, 136)
        Me.dtFechaEntrega.Name = "dtFechaEntrega"
        Me.dtFechaEntrega.Size = New System.Drawing.Size(276, 29)
        Me.dtFechaEntrega.TabIndex = 274
        '
        'chkEntrega
        '
        Me.chkEntrega.AutoSize = True
        Me.chkEntrega.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.chkEntrega.Location = New System.Drawing.Point(590, 109)
        Me.chkEntrega.Name = "chkEntrega"
        Me.chkEntrega.Size = New System.Drawing.Size(133, 25)
        Me.chkEntrega.TabIndex = 277
        Me.chkEntrega.Text = "Fecha entrega :"
        Me.chkEntrega.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(364, 111)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(129, 21)
        Me.Label22.TabIndex = 412
        Me.Label22.Text = "Enviar a sucursal:"
        '
        'cmbSucursal
        '
        Me.cmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursal.FormattingEnabled = True
        Me.cmbSucursal.Location = New System.Drawing.Point(368, 136)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(216, 29)
        Me.cmbSucursal.TabIndex = 413
        '
        'chkEntregados
        '
        Me.chkEntregados.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.chkEntregados.Location = New System.Drawing.Point(238, 112)
        Me.chkEntregados.Name = "chkEntregados"
        Me.chkEntregados.Size = New System.Drawing.Size(127, 24)
        Me.chkEntregados.TabIndex = 414
        Me.chkEntregados.Text = "Entregados"
        Me.chkEntregados.UseVisualStyleBackColor = True
        '
        'txtAnticipoTotales
        '
        Me.txtAnticipoTotales.AccessibleName = ""
        Me.txtAnticipoTotales.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnticipoTotales.Location = New System.Drawing.Point(181, 508)
        Me.txtAnticipoTotales.Name = "txtAnticipoTotales"
        Me.txtAnticipoTotales.ReadOnly = True
        Me.txtAnticipoTotales.Size = New System.Drawing.Size(95, 29)
        Me.txtAnticipoTotales.TabIndex = 439
        Me.txtAnticipoTotales.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(53, 510)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(126, 21)
        Me.Label23.TabIndex = 438
        Me.Label23.Text = "Total Anticipos: $"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(554, 173)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(108, 21)
        Me.Label24.TabIndex = 449
        Me.Label24.Text = "Hora Entrega :"
        '
        'chkEnviados
        '
        Me.chkEnviados.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.chkEnviados.Location = New System.Drawing.Point(238, 135)
        Me.chkEnviados.Name = "chkEnviados"
        Me.chkEnviados.Size = New System.Drawing.Size(127, 24)
        Me.chkEnviados.TabIndex = 450
        Me.chkEnviados.Text = "Enviados"
        Me.chkEnviados.UseVisualStyleBackColor = True
        '
        'btnAnticipos
        '
        Me.btnAnticipos.BackgroundImage = My.Resources.Resources.cash_icon
        Me.btnAnticipos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAnticipos.Enabled = False
        Me.btnAnticipos.Location = New System.Drawing.Point(13, 501)
        Me.btnAnticipos.Name = "btnAnticipos"
        Me.btnAnticipos.Size = New System.Drawing.Size(34, 31)
        Me.btnAnticipos.TabIndex = 447
        Me.btnAnticipos.TabStop = False
        Me.btnAnticipos.UseVisualStyleBackColor = True
        '
        'pnlAnticipos
        '
        Me.pnlAnticipos.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnlAnticipos.BackColor = System.Drawing.Color.Transparent
        Me.pnlAnticipos.BackgroundImage = My.Resources.Resources.bgazul2
        Me.pnlAnticipos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlAnticipos.Controls.Add(Me.PictureBox4)
        Me.pnlAnticipos.Controls.Add(Me.GroupBox6)
        Me.pnlAnticipos.Controls.Add(Me.Label25)
        Me.pnlAnticipos.Controls.Add(Me.PictureBox5)
        Me.pnlAnticipos.Controls.Add(Me.GroupBox7)
        Me.pnlAnticipos.Controls.Add(Me.Label26)
        Me.pnlAnticipos.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlAnticipos.Location = New System.Drawing.Point(871, 535)
        Me.pnlAnticipos.Name = "pnlAnticipos"
        Me.pnlAnticipos.Size = New System.Drawing.Size(626, 394)
        Me.pnlAnticipos.TabIndex = 446
        Me.pnlAnticipos.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.ErrorImage = Nothing
        Me.PictureBox4.Image = My.Resources.Resources.cerrar24x24
        Me.PictureBox4.Location = New System.Drawing.Point(588, 11)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(30, 28)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 10
        Me.PictureBox4.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.White
        Me.GroupBox6.Controls.Add(Me.gridAnticipos)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 56)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(610, 328)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        '
        'gridAnticipos
        '
        Me.gridAnticipos.AllowUserToAddRows = False
        Me.gridAnticipos.AllowUserToDeleteRows = False
        Me.gridAnticipos.AllowUserToResizeColumns = False
        Me.gridAnticipos.AllowUserToResizeRows = False
        Me.gridAnticipos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridAnticipos.Location = New System.Drawing.Point(4, 21)
        Me.gridAnticipos.Name = "gridAnticipos"
        Me.gridAnticipos.ReadOnly = True
        Me.gridAnticipos.RowHeadersVisible = False
        Me.gridAnticipos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridAnticipos.Size = New System.Drawing.Size(600, 299)
        Me.gridAnticipos.TabIndex = 266
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.Window
        Me.Label25.Location = New System.Drawing.Point(137, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(305, 25)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "ANTICIPOS DADOS POR CLIENTE"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.ErrorImage = Nothing
        Me.PictureBox5.Image = My.Resources.Resources.cerrar24x24
        Me.PictureBox5.Location = New System.Drawing.Point(1198, 16)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(30, 28)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox5.TabIndex = 7
        Me.PictureBox5.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.White
        Me.GroupBox7.Location = New System.Drawing.Point(902, 60)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(321, 328)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.Window
        Me.Label26.Location = New System.Drawing.Point(921, 14)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(280, 25)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "SELECCIONE EL TIPO DE PAGO"
        '
        'pnlFormaPago
        '
        Me.pnlFormaPago.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnlFormaPago.BackColor = System.Drawing.Color.Transparent
        Me.pnlFormaPago.BackgroundImage = My.Resources.Resources.bgazul2
        Me.pnlFormaPago.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlFormaPago.Controls.Add(Me.PictureBox2)
        Me.pnlFormaPago.Controls.Add(Me.GroupBox2)
        Me.pnlFormaPago.Controls.Add(Me.Label20)
        Me.pnlFormaPago.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlFormaPago.Location = New System.Drawing.Point(871, -3)
        Me.pnlFormaPago.Name = "pnlFormaPago"
        Me.pnlFormaPago.Size = New System.Drawing.Size(342, 394)
        Me.pnlFormaPago.TabIndex = 402
        Me.pnlFormaPago.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = My.Resources.Resources.cerrar24x24
        Me.PictureBox2.Location = New System.Drawing.Point(304, 13)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 28)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.btnEfectivoTarjeta)
        Me.GroupBox2.Controls.Add(Me.btnPagoSalir)
        Me.GroupBox2.Controls.Add(Me.btnPagoTarjeta)
        Me.GroupBox2.Controls.Add(Me.btnPagoEfectivo)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 57)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(321, 328)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        '
        'btnEfectivoTarjeta
        '
        Me.btnEfectivoTarjeta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEfectivoTarjeta.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEfectivoTarjeta.Image = My.Resources.Resources.credit_money1
        Me.btnEfectivoTarjeta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEfectivoTarjeta.Location = New System.Drawing.Point(6, 173)
        Me.btnEfectivoTarjeta.Name = "btnEfectivoTarjeta"
        Me.btnEfectivoTarjeta.Size = New System.Drawing.Size(298, 53)
        Me.btnEfectivoTarjeta.TabIndex = 124
        Me.btnEfectivoTarjeta.Text = "Efectivo y Tarjeta (F12)"
        Me.btnEfectivoTarjeta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEfectivoTarjeta.UseVisualStyleBackColor = True
        '
        'btnPagoSalir
        '
        Me.btnPagoSalir.BackColor = System.Drawing.SystemColors.Control
        Me.btnPagoSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPagoSalir.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnPagoSalir.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPagoSalir.Image = My.Resources.Resources.close
        Me.btnPagoSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPagoSalir.Location = New System.Drawing.Point(6, 253)
        Me.btnPagoSalir.Name = "btnPagoSalir"
        Me.btnPagoSalir.Size = New System.Drawing.Size(298, 54)
        Me.btnPagoSalir.TabIndex = 123
        Me.btnPagoSalir.Text = "&Regresar (Esc)"
        Me.btnPagoSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPagoSalir.UseVisualStyleBackColor = False
        '
        'btnPagoTarjeta
        '
        Me.btnPagoTarjeta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPagoTarjeta.Font = New System.Drawing.Font("Segoe UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPagoTarjeta.Image = My.Resources.Resources.credit_cards_icon
        Me.btnPagoTarjeta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPagoTarjeta.Location = New System.Drawing.Point(6, 93)
        Me.btnPagoTarjeta.Name = "btnPagoTarjeta"
        Me.btnPagoTarjeta.Size = New System.Drawing.Size(298, 56)
        Me.btnPagoTarjeta.TabIndex = 122
        Me.btnPagoTarjeta.Text = "&Tarjeta (F9)"
        Me.btnPagoTarjeta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPagoTarjeta.UseVisualStyleBackColor = True
        '
        'btnPagoEfectivo
        '
        Me.btnPagoEfectivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPagoEfectivo.Font = New System.Drawing.Font("Segoe UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPagoEfectivo.Image = My.Resources.Resources.cash_icon
        Me.btnPagoEfectivo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPagoEfectivo.Location = New System.Drawing.Point(6, 22)
        Me.btnPagoEfectivo.Name = "btnPagoEfectivo"
        Me.btnPagoEfectivo.Size = New System.Drawing.Size(298, 56)
        Me.btnPagoEfectivo.TabIndex = 121
        Me.btnPagoEfectivo.Text = "&Efectivo (F1)"
        Me.btnPagoEfectivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPagoEfectivo.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.Window
        Me.Label20.Location = New System.Drawing.Point(27, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(280, 25)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "SELECCIONE EL TIPO DE PAGO"
        '
        'pnlTarjeta
        '
        Me.pnlTarjeta.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnlTarjeta.BackColor = System.Drawing.Color.Transparent
        Me.pnlTarjeta.BackgroundImage = My.Resources.Resources.bgazul2
        Me.pnlTarjeta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlTarjeta.Controls.Add(Me.gbPago)
        Me.pnlTarjeta.Controls.Add(Me.PictureBox1)
        Me.pnlTarjeta.Controls.Add(Me.lblFormaPago)
        Me.pnlTarjeta.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTarjeta.Location = New System.Drawing.Point(871, 523)
        Me.pnlTarjeta.Name = "pnlTarjeta"
        Me.pnlTarjeta.Size = New System.Drawing.Size(598, 532)
        Me.pnlTarjeta.TabIndex = 401
        Me.pnlTarjeta.Visible = False
        '
        'gbPago
        '
        Me.gbPago.BackColor = System.Drawing.SystemColors.Window
        Me.gbPago.Controls.Add(Me.pbOxxo)
        Me.gbPago.Controls.Add(Me.gridPagos)
        Me.gbPago.Controls.Add(Me.chkOxxo)
        Me.gbPago.Controls.Add(Me.Label9)
        Me.gbPago.Controls.Add(Me.txtFaltante)
        Me.gbPago.Controls.Add(Me.txtOperacion)
        Me.gbPago.Controls.Add(Me.lbOperacion)
        Me.gbPago.Controls.Add(Me.Label12)
        Me.gbPago.Controls.Add(Me.Label13)
        Me.gbPago.Controls.Add(Me.Label14)
        Me.gbPago.Controls.Add(Me.txtTotalVenta)
        Me.gbPago.Controls.Add(Me.txtTotalRecibido)
        Me.gbPago.Controls.Add(Me.txtCambio)
        Me.gbPago.Controls.Add(Me.btnTarjeta)
        Me.gbPago.Controls.Add(Me.btnEfectivo)
        Me.gbPago.Controls.Add(Me.txtEfectivo)
        Me.gbPago.Controls.Add(Me.Label11)
        Me.gbPago.Controls.Add(Me.btnLimpiarPago)
        Me.gbPago.Controls.Add(Me.btnRegresar)
        Me.gbPago.Controls.Add(Me.btnGuardar)
        Me.gbPago.Location = New System.Drawing.Point(7, 48)
        Me.gbPago.Name = "gbPago"
        Me.gbPago.Size = New System.Drawing.Size(582, 471)
        Me.gbPago.TabIndex = 285
        Me.gbPago.TabStop = False
        Me.gbPago.Text = "DETALLES DE PAGO"
        '
        'pbOxxo
        '
        Me.pbOxxo.Image = CType(resources.GetObject("pbOxxo.Image"), System.Drawing.Image)
        Me.pbOxxo.Location = New System.Drawing.Point(21, 408)
        Me.pbOxxo.Name = "pbOxxo"
        Me.pbOxxo.Size = New System.Drawing.Size(132, 54)
        Me.pbOxxo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbOxxo.TabIndex = 452
        Me.pbOxxo.TabStop = False
        '
        'gridPagos
        '
        Me.gridPagos.AllowUserToAddRows = False
        Me.gridPagos.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridPagos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridPagos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPagos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridPagos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPagos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.gridPagos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_TIPOPAGOVENTA, Me.FORMADEPAGO, Me.IMPORTE, Me.IMPORTEREAL})
        Me.gridPagos.GridColor = System.Drawing.SystemColors.Control
        Me.gridPagos.Location = New System.Drawing.Point(4, 87)
        Me.gridPagos.MultiSelect = False
        Me.gridPagos.Name = "gridPagos"
        Me.gridPagos.ReadOnly = True
        Me.gridPagos.RowHeadersVisible = False
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridPagos.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.gridPagos.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.gridPagos.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridPagos.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.gridPagos.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.gridPagos.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.gridPagos.RowTemplate.DividerHeight = 1
        Me.gridPagos.RowTemplate.Height = 40
        Me.gridPagos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPagos.Size = New System.Drawing.Size(552, 120)
        Me.gridPagos.TabIndex = 332
        '
        'ID_TIPOPAGOVENTA
        '
        Me.ID_TIPOPAGOVENTA.DataPropertyName = "id_tipopagoventa"
        Me.ID_TIPOPAGOVENTA.HeaderText = "ID_TIPOPAGOVENTA"
        Me.ID_TIPOPAGOVENTA.Name = "ID_TIPOPAGOVENTA"
        Me.ID_TIPOPAGOVENTA.ReadOnly = True
        Me.ID_TIPOPAGOVENTA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ID_TIPOPAGOVENTA.Visible = False
        '
        'FORMADEPAGO
        '
        Me.FORMADEPAGO.DataPropertyName = "formadepago"
        Me.FORMADEPAGO.HeaderText = "FORMA DE PAGO"
        Me.FORMADEPAGO.MinimumWidth = 350
        Me.FORMADEPAGO.Name = "FORMADEPAGO"
        Me.FORMADEPAGO.ReadOnly = True
        Me.FORMADEPAGO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FORMADEPAGO.Width = 350
        '
        'IMPORTE
        '
        Me.IMPORTE.DataPropertyName = "importe"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IMPORTE.DefaultCellStyle = DataGridViewCellStyle6
        Me.IMPORTE.HeaderText = "IMPORTE"
        Me.IMPORTE.MinimumWidth = 195
        Me.IMPORTE.Name = "IMPORTE"
        Me.IMPORTE.ReadOnly = True
        Me.IMPORTE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IMPORTE.Width = 195
        '
        'IMPORTEREAL
        '
        Me.IMPORTEREAL.DataPropertyName = "importereal"
        Me.IMPORTEREAL.HeaderText = "IMPORTEREAL"
        Me.IMPORTEREAL.Name = "IMPORTEREAL"
        Me.IMPORTEREAL.ReadOnly = True
        Me.IMPORTEREAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IMPORTEREAL.Visible = False
        '
        'chkOxxo
        '
        Me.chkOxxo.AutoSize = True
        Me.chkOxxo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.chkOxxo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOxxo.Location = New System.Drawing.Point(5, 427)
        Me.chkOxxo.Name = "chkOxxo"
        Me.chkOxxo.Size = New System.Drawing.Size(15, 14)
        Me.chkOxxo.TabIndex = 451
        Me.chkOxxo.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(287, 336)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 23)
        Me.Label9.TabIndex = 331
        Me.Label9.Text = "FALTANTE: $"
        '
        'txtFaltante
        '
        Me.txtFaltante.AccessibleName = "1"
        Me.txtFaltante.BackColor = System.Drawing.Color.Gold
        Me.txtFaltante.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.txtFaltante.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtFaltante.Location = New System.Drawing.Point(401, 335)
        Me.txtFaltante.Multiline = True
        Me.txtFaltante.Name = "txtFaltante"
        Me.txtFaltante.ReadOnly = True
        Me.txtFaltante.Size = New System.Drawing.Size(142, 30)
        Me.txtFaltante.TabIndex = 330
        Me.txtFaltante.TabStop = False
        Me.txtFaltante.Text = "00.00"
        Me.txtFaltante.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOperacion
        '
        Me.txtOperacion.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperacion.Location = New System.Drawing.Point(401, 372)
        Me.txtOperacion.MaxLength = 16
        Me.txtOperacion.Name = "txtOperacion"
        Me.txtOperacion.Size = New System.Drawing.Size(142, 33)
        Me.txtOperacion.TabIndex = 327
        Me.txtOperacion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOperacion.Visible = False
        '
        'lbOperacion
        '
        Me.lbOperacion.AutoSize = True
        Me.lbOperacion.Font = New System.Drawing.Font("Segoe UI", 12.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lbOperacion.ForeColor = System.Drawing.Color.Red
        Me.lbOperacion.Location = New System.Drawing.Point(182, 377)
        Me.lbOperacion.Name = "lbOperacion"
        Me.lbOperacion.Size = New System.Drawing.Size(218, 23)
        Me.lbOperacion.TabIndex = 328
        Me.lbOperacion.Text = "NÚMERO DE OPERACIÓN:"
        Me.lbOperacion.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(273, 300)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(125, 23)
        Me.Label12.TabIndex = 326
        Me.Label12.Text = "SU CAMBIO: $"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(234, 260)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(164, 23)
        Me.Label13.TabIndex = 325
        Me.Label13.Text = "TOTAL RECIBIDO: $"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(206, 223)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(193, 23)
        Me.Label14.TabIndex = 324
        Me.Label14.Text = "TOTAL DE LA VENTA: $"
        '
        'txtTotalVenta
        '
        Me.txtTotalVenta.AccessibleName = "1"
        Me.txtTotalVenta.BackColor = System.Drawing.Color.Gold
        Me.txtTotalVenta.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalVenta.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtTotalVenta.Location = New System.Drawing.Point(401, 219)
        Me.txtTotalVenta.Multiline = True
        Me.txtTotalVenta.Name = "txtTotalVenta"
        Me.txtTotalVenta.ReadOnly = True
        Me.txtTotalVenta.Size = New System.Drawing.Size(142, 30)
        Me.txtTotalVenta.TabIndex = 321
        Me.txtTotalVenta.TabStop = False
        Me.txtTotalVenta.Text = "00.00"
        Me.txtTotalVenta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalRecibido
        '
        Me.txtTotalRecibido.AccessibleName = "1"
        Me.txtTotalRecibido.BackColor = System.Drawing.Color.Gold
        Me.txtTotalRecibido.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotalRecibido.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtTotalRecibido.Location = New System.Drawing.Point(401, 257)
        Me.txtTotalRecibido.Multiline = True
        Me.txtTotalRecibido.Name = "txtTotalRecibido"
        Me.txtTotalRecibido.ReadOnly = True
        Me.txtTotalRecibido.Size = New System.Drawing.Size(142, 30)
        Me.txtTotalRecibido.TabIndex = 323
        Me.txtTotalRecibido.TabStop = False
        Me.txtTotalRecibido.Text = "00.00"
        Me.txtTotalRecibido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCambio
        '
        Me.txtCambio.AccessibleName = "1"
        Me.txtCambio.BackColor = System.Drawing.Color.Gold
        Me.txtCambio.Font = New System.Drawing.Font("Segoe UI", 12.25!, System.Drawing.FontStyle.Bold)
        Me.txtCambio.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtCambio.Location = New System.Drawing.Point(401, 296)
        Me.txtCambio.Multiline = True
        Me.txtCambio.Name = "txtCambio"
        Me.txtCambio.ReadOnly = True
        Me.txtCambio.Size = New System.Drawing.Size(142, 30)
        Me.txtCambio.TabIndex = 322
        Me.txtCambio.TabStop = False
        Me.txtCambio.Text = "00.00"
        Me.txtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnTarjeta
        '
        Me.btnTarjeta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTarjeta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnTarjeta.Image = My.Resources.Resources.credit_cards_icon
        Me.btnTarjeta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTarjeta.Location = New System.Drawing.Point(431, 28)
        Me.btnTarjeta.Name = "btnTarjeta"
        Me.btnTarjeta.Size = New System.Drawing.Size(120, 56)
        Me.btnTarjeta.TabIndex = 312
        Me.btnTarjeta.Text = "&Tarjeta"
        Me.btnTarjeta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTarjeta.UseVisualStyleBackColor = True
        '
        'btnEfectivo
        '
        Me.btnEfectivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEfectivo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnEfectivo.Image = My.Resources.Resources.cash_icon
        Me.btnEfectivo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEfectivo.Location = New System.Drawing.Point(285, 28)
        Me.btnEfectivo.Name = "btnEfectivo"
        Me.btnEfectivo.Size = New System.Drawing.Size(128, 55)
        Me.btnEfectivo.TabIndex = 311
        Me.btnEfectivo.Text = "&Efectivo"
        Me.btnEfectivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEfectivo.UseVisualStyleBackColor = True
        '
        'txtEfectivo
        '
        Me.txtEfectivo.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEfectivo.Location = New System.Drawing.Point(136, 40)
        Me.txtEfectivo.MaxLength = 10
        Me.txtEfectivo.Name = "txtEfectivo"
        Me.txtEfectivo.Size = New System.Drawing.Size(121, 33)
        Me.txtEfectivo.TabIndex = 309
        Me.txtEfectivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(2, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(130, 30)
        Me.Label11.TabIndex = 310
        Me.Label11.Text = "IMPORTE: $"
        '
        'btnLimpiarPago
        '
        Me.btnLimpiarPago.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnLimpiarPago.BackColor = System.Drawing.SystemColors.Control
        Me.btnLimpiarPago.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLimpiarPago.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnLimpiarPago.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpiarPago.Image = My.Resources.Resources.clear
        Me.btnLimpiarPago.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLimpiarPago.Location = New System.Drawing.Point(295, 408)
        Me.btnLimpiarPago.Name = "btnLimpiarPago"
        Me.btnLimpiarPago.Size = New System.Drawing.Size(115, 54)
        Me.btnLimpiarPago.TabIndex = 308
        Me.btnLimpiarPago.Text = "&Limpiar"
        Me.btnLimpiarPago.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLimpiarPago.UseVisualStyleBackColor = False
        '
        'btnRegresar
        '
        Me.btnRegresar.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnRegresar.BackColor = System.Drawing.SystemColors.Control
        Me.btnRegresar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRegresar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnRegresar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegresar.Image = My.Resources.Resources.close
        Me.btnRegresar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRegresar.Location = New System.Drawing.Point(157, 408)
        Me.btnRegresar.Name = "btnRegresar"
        Me.btnRegresar.Size = New System.Drawing.Size(132, 54)
        Me.btnRegresar.TabIndex = 307
        Me.btnRegresar.Text = "&Regresar"
        Me.btnRegresar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRegresar.UseVisualStyleBackColor = False
        '
        'btnGuardar
        '
        Me.btnGuardar.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnGuardar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGuardar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnGuardar.Image = My.Resources.Resources.pendiente
        Me.btnGuardar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGuardar.Location = New System.Drawing.Point(416, 408)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(127, 54)
        Me.btnGuardar.TabIndex = 306
        Me.btnGuardar.Text = "&Guardar"
        Me.btnGuardar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGuardar.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.Image = My.Resources.Resources.cerrar24x24
        Me.PictureBox1.Location = New System.Drawing.Point(559, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(30, 28)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'lblFormaPago
        '
        Me.lblFormaPago.AutoSize = True
        Me.lblFormaPago.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormaPago.ForeColor = System.Drawing.SystemColors.Window
        Me.lblFormaPago.Location = New System.Drawing.Point(168, 11)
        Me.lblFormaPago.Name = "lblFormaPago"
        Me.lblFormaPago.Size = New System.Drawing.Size(0, 25)
        Me.lblFormaPago.TabIndex = 0
        '
        'btnCobrar
        '
        Me.btnCobrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCobrar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnCobrar.Image = My.Resources.Resources.credit_cards_icon
        Me.btnCobrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCobrar.Location = New System.Drawing.Point(543, 503)
        Me.btnCobrar.Name = "btnCobrar"
        Me.btnCobrar.Size = New System.Drawing.Size(117, 37)
        Me.btnCobrar.TabIndex = 410
        Me.btnCobrar.Text = "Cobrar"
        Me.btnCobrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCobrar.UseVisualStyleBackColor = True
        '
        'btnLimpiar
        '
        Me.btnLimpiar.BackgroundImage = My.Resources.Resources.limpiar_icon2_fw
        Me.btnLimpiar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLimpiar.Location = New System.Drawing.Point(195, 114)
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Size = New System.Drawing.Size(34, 31)
        Me.btnLimpiar.TabIndex = 253
        Me.btnLimpiar.TabStop = False
        Me.btnLimpiar.UseVisualStyleBackColor = True
        '
        'btnbuscarPedido
        '
        Me.btnbuscarPedido.BackgroundImage = CType(resources.GetObject("btnbuscarPedido.BackgroundImage"), System.Drawing.Image)
        Me.btnbuscarPedido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnbuscarPedido.Location = New System.Drawing.Point(155, 114)
        Me.btnbuscarPedido.Name = "btnbuscarPedido"
        Me.btnbuscarPedido.Size = New System.Drawing.Size(34, 31)
        Me.btnbuscarPedido.TabIndex = 252
        Me.btnbuscarPedido.TabStop = False
        Me.btnbuscarPedido.UseVisualStyleBackColor = True
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = My.Resources.Resources.user
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBuscar.Enabled = False
        Me.btnBuscar.Location = New System.Drawing.Point(50, 155)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscar.TabIndex = 250
        Me.btnBuscar.TabStop = False
        Me.btnBuscar.Tag = "Buscar Cliente"
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'btnAgregarCliente
        '
        Me.btnAgregarCliente.BackgroundImage = My.Resources.Resources.usuarios_control_3___copia
        Me.btnAgregarCliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAgregarCliente.Location = New System.Drawing.Point(12, 155)
        Me.btnAgregarCliente.Name = "btnAgregarCliente"
        Me.btnAgregarCliente.Size = New System.Drawing.Size(34, 31)
        Me.btnAgregarCliente.TabIndex = 251
        Me.btnAgregarCliente.TabStop = False
        Me.btnAgregarCliente.Tag = "Agregar Cliente"
        Me.btnAgregarCliente.UseVisualStyleBackColor = True
        '
        'cmbHorarios
        '
        Me.cmbHorarios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHorarios.Enabled = False
        Me.cmbHorarios.FormattingEnabled = True
        Me.cmbHorarios.Location = New System.Drawing.Point(673, 171)
        Me.cmbHorarios.Name = "cmbHorarios"
        Me.cmbHorarios.Size = New System.Drawing.Size(192, 29)
        Me.cmbHorarios.TabIndex = 286
        '
        'Timer1
        '
        Me.Timer1.Interval = 30000
        '
        'FormPedidosEspeciales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 546)
        Me.Controls.Add(Me.lblAvisoTel)
        Me.Controls.Add(Me.btnAnticipos)
        Me.Controls.Add(Me.pnlAnticipos)
        Me.Controls.Add(Me.pnlFormaPago)
        Me.Controls.Add(Me.pnlTarjeta)
        Me.Controls.Add(Me.txtAnticipoTotales)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.chkEntregados)
        Me.Controls.Add(Me.cmbSucursal)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnCobrar)
        Me.Controls.Add(Me.txtAnticipoDado)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gridTelefono)
        Me.Controls.Add(Me.DataGridBusquedaCodigo)
        Me.Controls.Add(Me.chkEntrega)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.dtFechaEntrega)
        Me.Controls.Add(Me.lblIdOrden)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtOrden)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnLimpiar)
        Me.Controls.Add(Me.btnbuscarPedido)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.btnAgregarCliente)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkEnviados)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.cmbHorarios)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormPedidosEspeciales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pedidos Especiales"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.gridProducto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridTelefono, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.pnlAnticipos.ResumeLayout(False)
        Me.pnlAnticipos.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.gridAnticipos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFormaPago.ResumeLayout(False)
        Me.pnlFormaPago.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.pnlTarjeta.ResumeLayout(False)
        Me.pnlTarjeta.PerformLayout()
        Me.gbPago.ResumeLayout(False)
        Me.gbPago.PerformLayout()
        CType(Me.pbOxxo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridPagos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
