Partial Class FormCompraProveedores
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCompraProveedores))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSNuevaCompra = New System.Windows.Forms.ToolStripButton()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSModificar = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSContrarecibos = New System.Windows.Forms.ToolStripButton()
        Me.TSReImpresion = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupCompra = New System.Windows.Forms.GroupBox()
        Me.CheckFactura = New System.Windows.Forms.CheckBox()
        Me.btnAltaEmpresa = New System.Windows.Forms.Button()
        Me.btnBuscarCompra = New System.Windows.Forms.Button()
        Me.ComboArea = New System.Windows.Forms.ComboBox()
        Me.lblIDProveedor = New System.Windows.Forms.Label()
        Me.txtProveedor = New System.Windows.Forms.TextBox()
        Me.lblIDCompra = New System.Windows.Forms.Label()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.label787 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboTipoPago = New System.Windows.Forms.ComboBox()
        Me.txtFolioFacturaProveedor = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.btnBuscarProveedor = New System.Windows.Forms.Button()
        Me.txtFecha = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlValidarImporte = New System.Windows.Forms.Panel()
        Me.btnCancelarImporte = New System.Windows.Forms.Button()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCapturarImporte = New System.Windows.Forms.TextBox()
        Me.GroupArticulo = New System.Windows.Forms.GroupBox()
        Me.CheckAreaVenta = New System.Windows.Forms.CheckBox()
        Me.cmbAreaVenta = New System.Windows.Forms.ComboBox()
        Me.lblIDArticulo = New System.Windows.Forms.Label()
        Me.ComboUnidadPieza = New System.Windows.Forms.ComboBox()
        Me.btnBuscarUnidadPiezas = New System.Windows.Forms.Button()
        Me.txtUnidadRango = New System.Windows.Forms.TextBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.txtRango = New System.Windows.Forms.TextBox()
        Me.txtUnidadTotal = New System.Windows.Forms.TextBox()
        Me.txtPiezas = New System.Windows.Forms.TextBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnBuscarUnidad = New System.Windows.Forms.Button()
        Me.comboUnidad = New System.Windows.Forms.ComboBox()
        Me.txtNombreArticulo = New System.Windows.Forms.TextBox()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblRango = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblPiezas = New System.Windows.Forms.Label()
        Me.GroupTotales = New System.Windows.Forms.GroupBox()
        Me.ComboTipoDescuento = New System.Windows.Forms.ComboBox()
        Me.txtDescuento = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboIVA = New System.Windows.Forms.ComboBox()
        Me.txtImporte = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.txtUnidadPrecioUnitario = New System.Windows.Forms.TextBox()
        Me.txtPrecioUnitario = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtUnidadCantidadUnitaria = New System.Windows.Forms.TextBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtTotalCompra = New System.Windows.Forms.TextBox()
        Me.txtIVACompra = New System.Windows.Forms.TextBox()
        Me.txtSubtotalCompra = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.txtDescuentoCompra = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DataGridCompra = New System.Windows.Forms.DataGridView()
        Me.DataGridBusquedaProveedor = New System.Windows.Forms.DataGridView()
        Me.DataGridBusquedaFolio = New System.Windows.Forms.DataGridView()
        Me.DataGridBusquedaCodigo = New System.Windows.Forms.DataGridView()
        Me.DateTimeAlta = New System.Windows.Forms.DateTimePicker()
        Me.CheckFechaAlta = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_UNIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PIEZAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADPIEZAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_UNIDADPIEZAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RANGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PRECIOUNITARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DESCUENTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMPORTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TIPODESCUENTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_IVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EDITADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ELIMINADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_sucursalventa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vende = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_USUARIOAUTORIZACOSTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip.SuspendLayout()
        Me.GroupCompra.SuspendLayout()
        Me.pnlValidarImporte.SuspendLayout()
        Me.GroupArticulo.SuspendLayout()
        Me.GroupTotales.SuspendLayout()
        CType(Me.DataGridCompra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridBusquedaProveedor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridBusquedaFolio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-5, 105)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(948, 5)
        Me.Panel2.TabIndex = 40
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-5, 94)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(948, 12)
        Me.Panel1.TabIndex = 39
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSNuevaCompra, Me.TSInsertar, Me.TSModificar, Me.TSEliminar, Me.TSContrarecibos, Me.TSReImpresion, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-5, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(948, 106)
        Me.ToolStrip.TabIndex = 38
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSNuevaCompra
        '
        Me.TSNuevaCompra.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSNuevaCompra.Image = CType(resources.GetObject("TSNuevaCompra.Image"), System.Drawing.Image)
        Me.TSNuevaCompra.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSNuevaCompra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSNuevaCompra.Name = "TSNuevaCompra"
        Me.TSNuevaCompra.Size = New System.Drawing.Size(97, 103)
        Me.TSNuevaCompra.Text = "Nueva compra"
        Me.TSNuevaCompra.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSNuevaCompra.ToolTipText = "Nueva Compra"
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = My.Resources.Resources._1390967628_save
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(68, 103)
        Me.TSInsertar.Text = "Alta"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Alta a Compra"
        Me.TSInsertar.Visible = False
        '
        'TSModificar
        '
        Me.TSModificar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSModificar.Image = My.Resources.Resources.refresh
        Me.TSModificar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSModificar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSModificar.Name = "TSModificar"
        Me.TSModificar.Size = New System.Drawing.Size(68, 103)
        Me.TSModificar.Text = "Modificar"
        Me.TSModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSModificar.ToolTipText = "Alta a Compra"
        Me.TSModificar.Visible = False
        '
        'TSEliminar
        '
        Me.TSEliminar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSEliminar.Image = My.Resources.Resources.delete
        Me.TSEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSEliminar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSEliminar.Name = "TSEliminar"
        Me.TSEliminar.Size = New System.Drawing.Size(68, 103)
        Me.TSEliminar.Text = "Cancelar"
        Me.TSEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSEliminar.ToolTipText = "Eliminar Area"
        Me.TSEliminar.Visible = False
        '
        'TSContrarecibos
        '
        Me.TSContrarecibos.Enabled = False
        Me.TSContrarecibos.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSContrarecibos.Image = My.Resources.Resources._1433979802_bill
        Me.TSContrarecibos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSContrarecibos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSContrarecibos.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSContrarecibos.Name = "TSContrarecibos"
        Me.TSContrarecibos.Size = New System.Drawing.Size(125, 103)
        Me.TSContrarecibos.Text = "Ir a ContraRecibos"
        Me.TSContrarecibos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSContrarecibos.ToolTipText = "Acceso directo a contrarecibos"
        '
        'TSReImpresion
        '
        Me.TSReImpresion.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSReImpresion.Image = My.Resources.Resources.impresora64x64
        Me.TSReImpresion.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSReImpresion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSReImpresion.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSReImpresion.Name = "TSReImpresion"
        Me.TSReImpresion.Size = New System.Drawing.Size(93, 103)
        Me.TSReImpresion.Text = "Re-Impresión"
        Me.TSReImpresion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSReImpresion.ToolTipText = "Autorizar Compra"
        Me.TSReImpresion.Visible = False
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(79, 103)
        Me.TSExcel.Text = "Facturar"
        Me.TSExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSExcel.ToolTipText = "Autorizar Compra"
        Me.TSExcel.Visible = False
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 103)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de ventana"
        '
        'GroupCompra
        '
        Me.GroupCompra.Controls.Add(Me.CheckFactura)
        Me.GroupCompra.Controls.Add(Me.btnAltaEmpresa)
        Me.GroupCompra.Controls.Add(Me.btnBuscarCompra)
        Me.GroupCompra.Controls.Add(Me.ComboArea)
        Me.GroupCompra.Controls.Add(Me.lblIDProveedor)
        Me.GroupCompra.Controls.Add(Me.txtProveedor)
        Me.GroupCompra.Controls.Add(Me.lblIDCompra)
        Me.GroupCompra.Controls.Add(Me.txtStatus)
        Me.GroupCompra.Controls.Add(Me.label787)
        Me.GroupCompra.Controls.Add(Me.Label22)
        Me.GroupCompra.Controls.Add(Me.ComboTipoPago)
        Me.GroupCompra.Controls.Add(Me.txtFolioFacturaProveedor)
        Me.GroupCompra.Controls.Add(Me.Label18)
        Me.GroupCompra.Controls.Add(Me.btnNuevo)
        Me.GroupCompra.Controls.Add(Me.btnBuscarProveedor)
        Me.GroupCompra.Controls.Add(Me.txtFecha)
        Me.GroupCompra.Controls.Add(Me.Label3)
        Me.GroupCompra.Controls.Add(Me.Label2)
        Me.GroupCompra.Controls.Add(Me.txtID)
        Me.GroupCompra.Controls.Add(Me.Label1)
        Me.GroupCompra.Controls.Add(Me.Label8)
        Me.GroupCompra.Location = New System.Drawing.Point(10, 131)
        Me.GroupCompra.Name = "GroupCompra"
        Me.GroupCompra.Size = New System.Drawing.Size(915, 126)
        Me.GroupCompra.TabIndex = 1
        Me.GroupCompra.TabStop = False
        Me.GroupCompra.Text = "Compra"
        '
        'CheckFactura
        '
        Me.CheckFactura.AutoSize = True
        Me.CheckFactura.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckFactura.Location = New System.Drawing.Point(398, 21)
        Me.CheckFactura.Name = "CheckFactura"
        Me.CheckFactura.Size = New System.Drawing.Size(191, 25)
        Me.CheckFactura.TabIndex = 91
        Me.CheckFactura.TabStop = False
        Me.CheckFactura.Text = "Trae Factura/Nota Rem."
        Me.CheckFactura.UseVisualStyleBackColor = True
        '
        'btnAltaEmpresa
        '
        Me.btnAltaEmpresa.BackgroundImage = My.Resources.Resources.edit_add
        Me.btnAltaEmpresa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAltaEmpresa.Location = New System.Drawing.Point(6, 53)
        Me.btnAltaEmpresa.Name = "btnAltaEmpresa"
        Me.btnAltaEmpresa.Size = New System.Drawing.Size(26, 31)
        Me.btnAltaEmpresa.TabIndex = 115
        Me.btnAltaEmpresa.TabStop = False
        Me.btnAltaEmpresa.UseVisualStyleBackColor = True
        '
        'btnBuscarCompra
        '
        Me.btnBuscarCompra.BackgroundImage = CType(resources.GetObject("btnBuscarCompra.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarCompra.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarCompra.Location = New System.Drawing.Point(300, 18)
        Me.btnBuscarCompra.Name = "btnBuscarCompra"
        Me.btnBuscarCompra.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarCompra.TabIndex = 97
        Me.btnBuscarCompra.TabStop = False
        Me.btnBuscarCompra.UseVisualStyleBackColor = True
        '
        'ComboArea
        '
        Me.ComboArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArea.Enabled = False
        Me.ComboArea.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboArea.FormattingEnabled = True
        Me.ComboArea.Location = New System.Drawing.Point(641, 14)
        Me.ComboArea.Name = "ComboArea"
        Me.ComboArea.Size = New System.Drawing.Size(261, 29)
        Me.ComboArea.TabIndex = 3
        '
        'lblIDProveedor
        '
        Me.lblIDProveedor.AutoSize = True
        Me.lblIDProveedor.Location = New System.Drawing.Point(443, 62)
        Me.lblIDProveedor.Name = "lblIDProveedor"
        Me.lblIDProveedor.Size = New System.Drawing.Size(0, 13)
        Me.lblIDProveedor.TabIndex = 94
        Me.lblIDProveedor.Visible = False
        '
        'txtProveedor
        '
        Me.txtProveedor.AccessibleName = "1"
        Me.txtProveedor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProveedor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProveedor.Location = New System.Drawing.Point(113, 53)
        Me.txtProveedor.MaxLength = 200
        Me.txtProveedor.Name = "txtProveedor"
        Me.txtProveedor.Size = New System.Drawing.Size(284, 29)
        Me.txtProveedor.TabIndex = 1
        Me.txtProveedor.Tag = "FOLIO"
        '
        'lblIDCompra
        '
        Me.lblIDCompra.AutoSize = True
        Me.lblIDCompra.Location = New System.Drawing.Point(430, 27)
        Me.lblIDCompra.Name = "lblIDCompra"
        Me.lblIDCompra.Size = New System.Drawing.Size(0, 13)
        Me.lblIDCompra.TabIndex = 92
        '
        'txtStatus
        '
        Me.txtStatus.AccessibleName = "1"
        Me.txtStatus.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(641, 53)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(261, 29)
        Me.txtStatus.TabIndex = 4
        Me.txtStatus.TabStop = False
        Me.txtStatus.Tag = "Status"
        Me.txtStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'label787
        '
        Me.label787.AutoSize = True
        Me.label787.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label787.Location = New System.Drawing.Point(589, 57)
        Me.label787.Name = "label787"
        Me.label787.Size = New System.Drawing.Size(52, 21)
        Me.label787.TabIndex = 89
        Me.label787.Text = "Status"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(68, 93)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 21)
        Me.Label22.TabIndex = 88
        Me.Label22.Text = "Pago"
        '
        'ComboTipoPago
        '
        Me.ComboTipoPago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoPago.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTipoPago.FormattingEnabled = True
        Me.ComboTipoPago.Location = New System.Drawing.Point(113, 89)
        Me.ComboTipoPago.Name = "ComboTipoPago"
        Me.ComboTipoPago.Size = New System.Drawing.Size(286, 29)
        Me.ComboTipoPago.TabIndex = 2
        '
        'txtFolioFacturaProveedor
        '
        Me.txtFolioFacturaProveedor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolioFacturaProveedor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolioFacturaProveedor.Location = New System.Drawing.Point(641, 89)
        Me.txtFolioFacturaProveedor.Name = "txtFolioFacturaProveedor"
        Me.txtFolioFacturaProveedor.Size = New System.Drawing.Size(261, 29)
        Me.txtFolioFacturaProveedor.TabIndex = 5
        Me.txtFolioFacturaProveedor.Tag = "Folio de Factura"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(522, 93)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(119, 21)
        Me.Label18.TabIndex = 86
        Me.Label18.Text = "Folio de Factura"
        '
        'btnNuevo
        '
        Me.btnNuevo.Image = My.Resources.Resources.limpiar_icon2_fw
        Me.btnNuevo.Location = New System.Drawing.Point(335, 19)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(55, 29)
        Me.btnNuevo.TabIndex = 85
        Me.btnNuevo.TabStop = False
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'btnBuscarProveedor
        '
        Me.btnBuscarProveedor.BackgroundImage = CType(resources.GetObject("btnBuscarProveedor.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarProveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarProveedor.Location = New System.Drawing.Point(398, 52)
        Me.btnBuscarProveedor.Name = "btnBuscarProveedor"
        Me.btnBuscarProveedor.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarProveedor.TabIndex = 3
        Me.btnBuscarProveedor.TabStop = False
        Me.btnBuscarProveedor.UseVisualStyleBackColor = True
        '
        'txtFecha
        '
        Me.txtFecha.AccessibleName = "1"
        Me.txtFecha.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFecha.Location = New System.Drawing.Point(272, 131)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.ReadOnly = True
        Me.txtFecha.Size = New System.Drawing.Size(261, 29)
        Me.txtFecha.TabIndex = 5
        Me.txtFecha.TabStop = False
        Me.txtFecha.Tag = "Fecha de Compra"
        Me.txtFecha.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(142, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 21)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Fecha de Compra"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 21)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Proveedor"
        '
        'txtID
        '
        Me.txtID.AccessibleName = "1"
        Me.txtID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.Location = New System.Drawing.Point(113, 19)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(185, 29)
        Me.txtID.TabIndex = 1
        Me.txtID.TabStop = False
        Me.txtID.Tag = "FOLIO"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(69, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Folio"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(600, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 21)
        Me.Label8.TabIndex = 96
        Me.Label8.Text = "Area"
        '
        'pnlValidarImporte
        '
        Me.pnlValidarImporte.BackColor = System.Drawing.Color.DodgerBlue
        Me.pnlValidarImporte.Controls.Add(Me.btnCancelarImporte)
        Me.pnlValidarImporte.Controls.Add(Me.btnAceptar)
        Me.pnlValidarImporte.Controls.Add(Me.Label19)
        Me.pnlValidarImporte.Controls.Add(Me.txtCapturarImporte)
        Me.pnlValidarImporte.Location = New System.Drawing.Point(411, 151)
        Me.pnlValidarImporte.Name = "pnlValidarImporte"
        Me.pnlValidarImporte.Size = New System.Drawing.Size(337, 119)
        Me.pnlValidarImporte.TabIndex = 121
        Me.pnlValidarImporte.Visible = False
        '
        'btnCancelarImporte
        '
        Me.btnCancelarImporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelarImporte.Location = New System.Drawing.Point(195, 75)
        Me.btnCancelarImporte.Name = "btnCancelarImporte"
        Me.btnCancelarImporte.Size = New System.Drawing.Size(86, 23)
        Me.btnCancelarImporte.TabIndex = 3
        Me.btnCancelarImporte.Text = "CANCELAR"
        Me.btnCancelarImporte.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Location = New System.Drawing.Point(57, 75)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(86, 23)
        Me.btnAceptar.TabIndex = 2
        Me.btnAceptar.Text = "ACEPTAR"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(26, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(293, 16)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "ESCRIBE EL IMPORTE DE LA FACTURA:"
        '
        'txtCapturarImporte
        '
        Me.txtCapturarImporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapturarImporte.Location = New System.Drawing.Point(42, 41)
        Me.txtCapturarImporte.Name = "txtCapturarImporte"
        Me.txtCapturarImporte.Size = New System.Drawing.Size(254, 26)
        Me.txtCapturarImporte.TabIndex = 0
        Me.txtCapturarImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupArticulo
        '
        Me.GroupArticulo.Controls.Add(Me.CheckAreaVenta)
        Me.GroupArticulo.Controls.Add(Me.cmbAreaVenta)
        Me.GroupArticulo.Controls.Add(Me.lblIDArticulo)
        Me.GroupArticulo.Controls.Add(Me.ComboUnidadPieza)
        Me.GroupArticulo.Controls.Add(Me.btnBuscarUnidadPiezas)
        Me.GroupArticulo.Controls.Add(Me.txtUnidadRango)
        Me.GroupArticulo.Controls.Add(Me.txtCodigo)
        Me.GroupArticulo.Controls.Add(Me.txtRango)
        Me.GroupArticulo.Controls.Add(Me.txtUnidadTotal)
        Me.GroupArticulo.Controls.Add(Me.txtPiezas)
        Me.GroupArticulo.Controls.Add(Me.btnBuscar)
        Me.GroupArticulo.Controls.Add(Me.Label6)
        Me.GroupArticulo.Controls.Add(Me.btnBuscarUnidad)
        Me.GroupArticulo.Controls.Add(Me.comboUnidad)
        Me.GroupArticulo.Controls.Add(Me.txtNombreArticulo)
        Me.GroupArticulo.Controls.Add(Me.txtCantidad)
        Me.GroupArticulo.Controls.Add(Me.Label4)
        Me.GroupArticulo.Controls.Add(Me.lblRango)
        Me.GroupArticulo.Controls.Add(Me.Label5)
        Me.GroupArticulo.Controls.Add(Me.lblPiezas)
        Me.GroupArticulo.Location = New System.Drawing.Point(10, 256)
        Me.GroupArticulo.Name = "GroupArticulo"
        Me.GroupArticulo.Size = New System.Drawing.Size(915, 109)
        Me.GroupArticulo.TabIndex = 2
        Me.GroupArticulo.TabStop = False
        Me.GroupArticulo.Text = "Articulo"
        '
        'CheckAreaVenta
        '
        Me.CheckAreaVenta.AutoSize = True
        Me.CheckAreaVenta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckAreaVenta.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.CheckAreaVenta.Location = New System.Drawing.Point(10, 77)
        Me.CheckAreaVenta.Name = "CheckAreaVenta"
        Me.CheckAreaVenta.Size = New System.Drawing.Size(121, 19)
        Me.CheckAreaVenta.TabIndex = 123
        Me.CheckAreaVenta.Tag = ""
        Me.CheckAreaVenta.Text = "Sucursal a vender:"
        Me.CheckAreaVenta.UseVisualStyleBackColor = True
        '
        'cmbAreaVenta
        '
        Me.cmbAreaVenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAreaVenta.Enabled = False
        Me.cmbAreaVenta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAreaVenta.FormattingEnabled = True
        Me.cmbAreaVenta.Location = New System.Drawing.Point(134, 72)
        Me.cmbAreaVenta.Name = "cmbAreaVenta"
        Me.cmbAreaVenta.Size = New System.Drawing.Size(198, 29)
        Me.cmbAreaVenta.TabIndex = 116
        '
        'lblIDArticulo
        '
        Me.lblIDArticulo.AutoSize = True
        Me.lblIDArticulo.Location = New System.Drawing.Point(133, 18)
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Size = New System.Drawing.Size(0, 13)
        Me.lblIDArticulo.TabIndex = 43
        Me.lblIDArticulo.Visible = False
        '
        'ComboUnidadPieza
        '
        Me.ComboUnidadPieza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboUnidadPieza.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboUnidadPieza.FormattingEnabled = True
        Me.ComboUnidadPieza.ItemHeight = 21
        Me.ComboUnidadPieza.Location = New System.Drawing.Point(618, 37)
        Me.ComboUnidadPieza.Name = "ComboUnidadPieza"
        Me.ComboUnidadPieza.Size = New System.Drawing.Size(86, 29)
        Me.ComboUnidadPieza.TabIndex = 4
        '
        'btnBuscarUnidadPiezas
        '
        Me.btnBuscarUnidadPiezas.BackgroundImage = CType(resources.GetObject("btnBuscarUnidadPiezas.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarUnidadPiezas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarUnidadPiezas.Location = New System.Drawing.Point(705, 36)
        Me.btnBuscarUnidadPiezas.Name = "btnBuscarUnidadPiezas"
        Me.btnBuscarUnidadPiezas.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarUnidadPiezas.TabIndex = 41
        Me.btnBuscarUnidadPiezas.TabStop = False
        Me.btnBuscarUnidadPiezas.UseVisualStyleBackColor = True
        '
        'txtUnidadRango
        '
        Me.txtUnidadRango.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadRango.Location = New System.Drawing.Point(839, 36)
        Me.txtUnidadRango.Name = "txtUnidadRango"
        Me.txtUnidadRango.ReadOnly = True
        Me.txtUnidadRango.Size = New System.Drawing.Size(63, 29)
        Me.txtUnidadRango.TabIndex = 37
        Me.txtUnidadRango.TabStop = False
        Me.txtUnidadRango.Tag = "Unidad. Favor de verificar en el catalogo de Articulos"
        '
        'txtCodigo
        '
        Me.txtCodigo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigo.Enabled = False
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.Location = New System.Drawing.Point(10, 37)
        Me.txtCodigo.MaxLength = 300
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(256, 29)
        Me.txtCodigo.TabIndex = 1
        Me.txtCodigo.Tag = "Articulo"
        '
        'txtRango
        '
        Me.txtRango.Enabled = False
        Me.txtRango.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRango.Location = New System.Drawing.Point(750, 36)
        Me.txtRango.Name = "txtRango"
        Me.txtRango.Size = New System.Drawing.Size(87, 29)
        Me.txtRango.TabIndex = 5
        Me.txtRango.Tag = "Rango"
        '
        'txtUnidadTotal
        '
        Me.txtUnidadTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadTotal.Location = New System.Drawing.Point(618, 37)
        Me.txtUnidadTotal.Name = "txtUnidadTotal"
        Me.txtUnidadTotal.ReadOnly = True
        Me.txtUnidadTotal.Size = New System.Drawing.Size(53, 29)
        Me.txtUnidadTotal.TabIndex = 6
        Me.txtUnidadTotal.TabStop = False
        '
        'txtPiezas
        '
        Me.txtPiezas.Enabled = False
        Me.txtPiezas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPiezas.Location = New System.Drawing.Point(532, 37)
        Me.txtPiezas.Name = "txtPiezas"
        Me.txtPiezas.Size = New System.Drawing.Size(84, 29)
        Me.txtPiezas.TabIndex = 3
        Me.txtPiezas.Tag = "Piezas"
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscar.Location = New System.Drawing.Point(268, 36)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscar.TabIndex = 2
        Me.btnBuscar.TabStop = False
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 21)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Articulo"
        '
        'btnBuscarUnidad
        '
        Me.btnBuscarUnidad.BackgroundImage = CType(resources.GetObject("btnBuscarUnidad.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarUnidad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarUnidad.Location = New System.Drawing.Point(482, 36)
        Me.btnBuscarUnidad.Name = "btnBuscarUnidad"
        Me.btnBuscarUnidad.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarUnidad.TabIndex = 21
        Me.btnBuscarUnidad.TabStop = False
        Me.btnBuscarUnidad.UseVisualStyleBackColor = True
        '
        'comboUnidad
        '
        Me.comboUnidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboUnidad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboUnidad.FormattingEnabled = True
        Me.comboUnidad.Location = New System.Drawing.Point(395, 37)
        Me.comboUnidad.Name = "comboUnidad"
        Me.comboUnidad.Size = New System.Drawing.Size(86, 29)
        Me.comboUnidad.TabIndex = 2
        '
        'txtNombreArticulo
        '
        Me.txtNombreArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreArticulo.Location = New System.Drawing.Point(272, 37)
        Me.txtNombreArticulo.Name = "txtNombreArticulo"
        Me.txtNombreArticulo.ReadOnly = True
        Me.txtNombreArticulo.Size = New System.Drawing.Size(22, 29)
        Me.txtNombreArticulo.TabIndex = 6
        Me.txtNombreArticulo.TabStop = False
        '
        'txtCantidad
        '
        Me.txtCantidad.Enabled = False
        Me.txtCantidad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantidad.Location = New System.Drawing.Point(316, 37)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(77, 29)
        Me.txtCantidad.TabIndex = 1
        Me.txtCantidad.Tag = "Cantidad"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(312, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 21)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Cantidad"
        '
        'lblRango
        '
        Me.lblRango.AutoSize = True
        Me.lblRango.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRango.Location = New System.Drawing.Point(746, 14)
        Me.lblRango.Name = "lblRango"
        Me.lblRango.Size = New System.Drawing.Size(72, 21)
        Me.lblRango.TabIndex = 39
        Me.lblRango.Text = "Cantidad"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(392, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 21)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Unidad"
        '
        'lblPiezas
        '
        Me.lblPiezas.AutoSize = True
        Me.lblPiezas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPiezas.Location = New System.Drawing.Point(528, 15)
        Me.lblPiezas.Name = "lblPiezas"
        Me.lblPiezas.Size = New System.Drawing.Size(72, 21)
        Me.lblPiezas.TabIndex = 34
        Me.lblPiezas.Text = "Cantidad"
        '
        'GroupTotales
        '
        Me.GroupTotales.Controls.Add(Me.ComboTipoDescuento)
        Me.GroupTotales.Controls.Add(Me.txtDescuento)
        Me.GroupTotales.Controls.Add(Me.Label21)
        Me.GroupTotales.Controls.Add(Me.ComboIVA)
        Me.GroupTotales.Controls.Add(Me.txtImporte)
        Me.GroupTotales.Controls.Add(Me.Label9)
        Me.GroupTotales.Controls.Add(Me.Label10)
        Me.GroupTotales.Controls.Add(Me.btnAgregar)
        Me.GroupTotales.Controls.Add(Me.txtUnidadPrecioUnitario)
        Me.GroupTotales.Controls.Add(Me.txtPrecioUnitario)
        Me.GroupTotales.Controls.Add(Me.Label11)
        Me.GroupTotales.Controls.Add(Me.Label12)
        Me.GroupTotales.Controls.Add(Me.txtUnidadCantidadUnitaria)
        Me.GroupTotales.Controls.Add(Me.txtTotal)
        Me.GroupTotales.Controls.Add(Me.Label7)
        Me.GroupTotales.Controls.Add(Me.Label20)
        Me.GroupTotales.Location = New System.Drawing.Point(10, 371)
        Me.GroupTotales.Name = "GroupTotales"
        Me.GroupTotales.Size = New System.Drawing.Size(915, 70)
        Me.GroupTotales.TabIndex = 3
        Me.GroupTotales.TabStop = False
        Me.GroupTotales.Text = "Totales"
        '
        'ComboTipoDescuento
        '
        Me.ComboTipoDescuento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoDescuento.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTipoDescuento.FormattingEnabled = True
        Me.ComboTipoDescuento.Location = New System.Drawing.Point(748, 32)
        Me.ComboTipoDescuento.Name = "ComboTipoDescuento"
        Me.ComboTipoDescuento.Size = New System.Drawing.Size(45, 29)
        Me.ComboTipoDescuento.TabIndex = 90
        Me.ComboTipoDescuento.TabStop = False
        '
        'txtDescuento
        '
        Me.txtDescuento.Enabled = False
        Me.txtDescuento.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuento.Location = New System.Drawing.Point(641, 32)
        Me.txtDescuento.Name = "txtDescuento"
        Me.txtDescuento.Size = New System.Drawing.Size(105, 29)
        Me.txtDescuento.TabIndex = 4
        Me.txtDescuento.Tag = "Descuento"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(637, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 21)
        Me.Label21.TabIndex = 91
        Me.Label21.Text = "Descuento"
        '
        'ComboIVA
        '
        Me.ComboIVA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboIVA.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboIVA.FormattingEnabled = True
        Me.ComboIVA.Location = New System.Drawing.Point(163, 32)
        Me.ComboIVA.Name = "ComboIVA"
        Me.ComboIVA.Size = New System.Drawing.Size(74, 29)
        Me.ComboIVA.TabIndex = 3
        '
        'txtImporte
        '
        Me.txtImporte.Enabled = False
        Me.txtImporte.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte.Location = New System.Drawing.Point(11, 32)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Size = New System.Drawing.Size(146, 29)
        Me.txtImporte.TabIndex = 2
        Me.txtImporte.Tag = "Importe"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 21)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "Importe"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(-15, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 21)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "$"
        '
        'btnAgregar
        '
        Me.btnAgregar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAgregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgregar.Location = New System.Drawing.Point(808, 19)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(101, 45)
        Me.btnAgregar.TabIndex = 5
        Me.btnAgregar.Text = "Agregar"
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'txtUnidadPrecioUnitario
        '
        Me.txtUnidadPrecioUnitario.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadPrecioUnitario.Location = New System.Drawing.Point(573, 32)
        Me.txtUnidadPrecioUnitario.Name = "txtUnidadPrecioUnitario"
        Me.txtUnidadPrecioUnitario.ReadOnly = True
        Me.txtUnidadPrecioUnitario.Size = New System.Drawing.Size(63, 29)
        Me.txtUnidadPrecioUnitario.TabIndex = 42
        Me.txtUnidadPrecioUnitario.TabStop = False
        Me.txtUnidadPrecioUnitario.Tag = "Unidad"
        '
        'txtPrecioUnitario
        '
        Me.txtPrecioUnitario.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrecioUnitario.Location = New System.Drawing.Point(449, 32)
        Me.txtPrecioUnitario.Name = "txtPrecioUnitario"
        Me.txtPrecioUnitario.ReadOnly = True
        Me.txtPrecioUnitario.Size = New System.Drawing.Size(122, 29)
        Me.txtPrecioUnitario.TabIndex = 39
        Me.txtPrecioUnitario.TabStop = False
        Me.txtPrecioUnitario.Tag = "Precio Unitario"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(445, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(113, 21)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Precio Unitario"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(434, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 21)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "$"
        '
        'txtUnidadCantidadUnitaria
        '
        Me.txtUnidadCantidadUnitaria.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadCantidadUnitaria.Location = New System.Drawing.Point(366, 32)
        Me.txtUnidadCantidadUnitaria.Name = "txtUnidadCantidadUnitaria"
        Me.txtUnidadCantidadUnitaria.ReadOnly = True
        Me.txtUnidadCantidadUnitaria.Size = New System.Drawing.Size(63, 29)
        Me.txtUnidadCantidadUnitaria.TabIndex = 32
        Me.txtUnidadCantidadUnitaria.TabStop = False
        Me.txtUnidadCantidadUnitaria.Tag = "Unidad "
        '
        'txtTotal
        '
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(249, 32)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(115, 29)
        Me.txtTotal.TabIndex = 34
        Me.txtTotal.TabStop = False
        Me.txtTotal.Tag = "Total"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(245, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 21)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "Total"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(159, 13)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 21)
        Me.Label20.TabIndex = 88
        Me.Label20.Text = "IVA"
        '
        'txtTotalCompra
        '
        Me.txtTotalCompra.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCompra.Location = New System.Drawing.Point(60, 31)
        Me.txtTotalCompra.Name = "txtTotalCompra"
        Me.txtTotalCompra.ReadOnly = True
        Me.txtTotalCompra.Size = New System.Drawing.Size(166, 29)
        Me.txtTotalCompra.TabIndex = 51
        Me.txtTotalCompra.Tag = "Total"
        Me.txtTotalCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVACompra
        '
        Me.txtIVACompra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIVACompra.Location = New System.Drawing.Point(518, 731)
        Me.txtIVACompra.Name = "txtIVACompra"
        Me.txtIVACompra.ReadOnly = True
        Me.txtIVACompra.Size = New System.Drawing.Size(166, 23)
        Me.txtIVACompra.TabIndex = 50
        Me.txtIVACompra.Tag = "IVA"
        Me.txtIVACompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSubtotalCompra
        '
        Me.txtSubtotalCompra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubtotalCompra.Location = New System.Drawing.Point(518, 675)
        Me.txtSubtotalCompra.Name = "txtSubtotalCompra"
        Me.txtSubtotalCompra.ReadOnly = True
        Me.txtSubtotalCompra.Size = New System.Drawing.Size(166, 23)
        Me.txtSubtotalCompra.TabIndex = 49
        Me.txtSubtotalCompra.Tag = "Sub Total"
        Me.txtSubtotalCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(11, 34)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 21)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Total:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(494, 734)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(27, 15)
        Me.Label14.TabIndex = 47
        Me.Label14.Text = "IVA:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(459, 678)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 15)
        Me.Label15.TabIndex = 46
        Me.Label15.Text = "Sub-Total:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(11, 675)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(115, 21)
        Me.Label17.TabIndex = 53
        Me.Label17.Text = "Observaciones:"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservaciones.Location = New System.Drawing.Point(123, 672)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(271, 81)
        Me.txtObservaciones.TabIndex = 52
        Me.txtObservaciones.Tag = "Observaciones"
        '
        'txtDescuentoCompra
        '
        Me.txtDescuentoCompra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuentoCompra.Location = New System.Drawing.Point(518, 703)
        Me.txtDescuentoCompra.Name = "txtDescuentoCompra"
        Me.txtDescuentoCompra.ReadOnly = True
        Me.txtDescuentoCompra.Size = New System.Drawing.Size(166, 23)
        Me.txtDescuentoCompra.TabIndex = 56
        Me.txtDescuentoCompra.Tag = "Descuento"
        Me.txtDescuentoCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(455, 706)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 15)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "Descuento:"
        '
        'DataGridCompra
        '
        Me.DataGridCompra.AllowUserToAddRows = False
        Me.DataGridCompra.AllowUserToDeleteRows = False
        Me.DataGridCompra.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridCompra.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_ARTICULO, Me.ARTICULO, Me.CANTIDAD, Me.UNIDAD, Me.ID_UNIDAD, Me.PIEZAS, Me.UNIDADPIEZAS, Me.ID_UNIDADPIEZAS, Me.RANGO, Me.TOTAL, Me.PRECIOUNITARIO, Me.IVA, Me.DESCUENTO, Me.IMPORTE, Me.TIPODESCUENTO, Me.ID_IVA, Me.EDITADO, Me.ELIMINADO, Me.BD, Me.UNIDADE, Me.id_sucursalventa, Me.vende, Me.ID_USUARIOAUTORIZACOSTO})
        Me.DataGridCompra.Location = New System.Drawing.Point(-1, 445)
        Me.DataGridCompra.Name = "DataGridCompra"
        Me.DataGridCompra.RowHeadersVisible = False
        Me.DataGridCompra.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridCompra.Size = New System.Drawing.Size(961, 224)
        Me.DataGridCompra.TabIndex = 57
        '
        'DataGridBusquedaProveedor
        '
        Me.DataGridBusquedaProveedor.AllowUserToAddRows = False
        Me.DataGridBusquedaProveedor.AllowUserToDeleteRows = False
        Me.DataGridBusquedaProveedor.AllowUserToOrderColumns = True
        Me.DataGridBusquedaProveedor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaProveedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaProveedor.Location = New System.Drawing.Point(963, 148)
        Me.DataGridBusquedaProveedor.Name = "DataGridBusquedaProveedor"
        Me.DataGridBusquedaProveedor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaProveedor.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaProveedor.TabIndex = 58
        '
        'DataGridBusquedaFolio
        '
        Me.DataGridBusquedaFolio.AllowUserToAddRows = False
        Me.DataGridBusquedaFolio.AllowUserToDeleteRows = False
        Me.DataGridBusquedaFolio.AllowUserToOrderColumns = True
        Me.DataGridBusquedaFolio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaFolio.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaFolio.Location = New System.Drawing.Point(963, 193)
        Me.DataGridBusquedaFolio.Name = "DataGridBusquedaFolio"
        Me.DataGridBusquedaFolio.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaFolio.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaFolio.TabIndex = 59
        '
        'DataGridBusquedaCodigo
        '
        Me.DataGridBusquedaCodigo.AllowUserToAddRows = False
        Me.DataGridBusquedaCodigo.AllowUserToDeleteRows = False
        Me.DataGridBusquedaCodigo.AllowUserToOrderColumns = True
        Me.DataGridBusquedaCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaCodigo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaCodigo.Location = New System.Drawing.Point(963, 104)
        Me.DataGridBusquedaCodigo.Name = "DataGridBusquedaCodigo"
        Me.DataGridBusquedaCodigo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaCodigo.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaCodigo.TabIndex = 54
        '
        'DateTimeAlta
        '
        Me.DateTimeAlta.Enabled = False
        Me.DateTimeAlta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimeAlta.Location = New System.Drawing.Point(686, 112)
        Me.DateTimeAlta.Name = "DateTimeAlta"
        Me.DateTimeAlta.Size = New System.Drawing.Size(226, 23)
        Me.DateTimeAlta.TabIndex = 117
        '
        'CheckFechaAlta
        '
        Me.CheckFechaAlta.AutoSize = True
        Me.CheckFechaAlta.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckFechaAlta.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.CheckFechaAlta.Location = New System.Drawing.Point(596, 114)
        Me.CheckFechaAlta.Name = "CheckFechaAlta"
        Me.CheckFechaAlta.Size = New System.Drawing.Size(81, 19)
        Me.CheckFechaAlta.TabIndex = 118
        Me.CheckFechaAlta.Text = "Fecha Alta"
        Me.CheckFechaAlta.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTotalCompra)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Location = New System.Drawing.Point(690, 669)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(233, 85)
        Me.GroupBox1.TabIndex = 119
        Me.GroupBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(943, 101)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 120
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(814, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 116
        Me.PictureBox2.TabStop = False
        '
        'ID_ARTICULO
        '
        Me.ID_ARTICULO.DataPropertyName = "ID_ARTICULO"
        Me.ID_ARTICULO.Frozen = True
        Me.ID_ARTICULO.HeaderText = "ID_ARTICULO"
        Me.ID_ARTICULO.Name = "ID_ARTICULO"
        Me.ID_ARTICULO.ReadOnly = True
        Me.ID_ARTICULO.Visible = False
        '
        'ARTICULO
        '
        Me.ARTICULO.DataPropertyName = "ARTICULO"
        Me.ARTICULO.Frozen = True
        Me.ARTICULO.HeaderText = "ARTICULO"
        Me.ARTICULO.Name = "ARTICULO"
        Me.ARTICULO.ReadOnly = True
        Me.ARTICULO.Width = 160
        '
        'CANTIDAD
        '
        Me.CANTIDAD.DataPropertyName = "CANTIDAD"
        Me.CANTIDAD.HeaderText = "CANTIDAD"
        Me.CANTIDAD.Name = "CANTIDAD"
        Me.CANTIDAD.Width = 70
        '
        'UNIDAD
        '
        Me.UNIDAD.DataPropertyName = "UNIDAD"
        Me.UNIDAD.HeaderText = "UNIDAD"
        Me.UNIDAD.Name = "UNIDAD"
        Me.UNIDAD.ReadOnly = True
        Me.UNIDAD.Width = 80
        '
        'ID_UNIDAD
        '
        Me.ID_UNIDAD.DataPropertyName = "ID_UNIDAD"
        Me.ID_UNIDAD.HeaderText = "ID_UNIDAD"
        Me.ID_UNIDAD.Name = "ID_UNIDAD"
        Me.ID_UNIDAD.ReadOnly = True
        Me.ID_UNIDAD.Visible = False
        '
        'PIEZAS
        '
        Me.PIEZAS.DataPropertyName = "PIEZAS"
        Me.PIEZAS.HeaderText = "PIEZAS"
        Me.PIEZAS.Name = "PIEZAS"
        Me.PIEZAS.Width = 70
        '
        'UNIDADPIEZAS
        '
        Me.UNIDADPIEZAS.DataPropertyName = "UNIDADPIEZAS"
        Me.UNIDADPIEZAS.HeaderText = "UNIDAD"
        Me.UNIDADPIEZAS.Name = "UNIDADPIEZAS"
        Me.UNIDADPIEZAS.ReadOnly = True
        Me.UNIDADPIEZAS.Width = 80
        '
        'ID_UNIDADPIEZAS
        '
        Me.ID_UNIDADPIEZAS.DataPropertyName = "ID_UNIDADPIEZAS"
        Me.ID_UNIDADPIEZAS.HeaderText = "ID_UNIDADPIEZAS"
        Me.ID_UNIDADPIEZAS.Name = "ID_UNIDADPIEZAS"
        Me.ID_UNIDADPIEZAS.ReadOnly = True
        Me.ID_UNIDADPIEZAS.Visible = False
        '
        'RANGO
        '
        Me.RANGO.DataPropertyName = "RANGO"
        Me.RANGO.HeaderText = "RANGO"
        Me.RANGO.Name = "RANGO"
        Me.RANGO.Width = 70
        '
        'TOTAL
        '
        Me.TOTAL.DataPropertyName = "TOTAL"
        Me.TOTAL.HeaderText = "TOTAL"
        Me.TOTAL.Name = "TOTAL"
        Me.TOTAL.ReadOnly = True
        Me.TOTAL.Width = 80
        '
        'PRECIOUNITARIO
        '
        Me.PRECIOUNITARIO.DataPropertyName = "PRECIOUNITARIO"
        Me.PRECIOUNITARIO.HeaderText = "PRECIO UNITARIO"
        Me.PRECIOUNITARIO.Name = "PRECIOUNITARIO"
        Me.PRECIOUNITARIO.ReadOnly = True
        Me.PRECIOUNITARIO.Width = 90
        '
        'IVA
        '
        Me.IVA.DataPropertyName = "IVA"
        Me.IVA.HeaderText = "IVA"
        Me.IVA.Name = "IVA"
        Me.IVA.ReadOnly = True
        Me.IVA.Width = 60
        '
        'DESCUENTO
        '
        Me.DESCUENTO.DataPropertyName = "DESCUENTO"
        Me.DESCUENTO.HeaderText = "DESC"
        Me.DESCUENTO.Name = "DESCUENTO"
        Me.DESCUENTO.Width = 70
        '
        'IMPORTE
        '
        Me.IMPORTE.DataPropertyName = "IMPORTE"
        Me.IMPORTE.HeaderText = "IMPORTE"
        Me.IMPORTE.Name = "IMPORTE"
        Me.IMPORTE.Width = 80
        '
        'TIPODESCUENTO
        '
        Me.TIPODESCUENTO.DataPropertyName = "TIPODESCUENTO"
        Me.TIPODESCUENTO.HeaderText = "TIPODESCUENTO"
        Me.TIPODESCUENTO.Name = "TIPODESCUENTO"
        Me.TIPODESCUENTO.Visible = False
        '
        'ID_IVA
        '
        Me.ID_IVA.DataPropertyName = "ID_IVA"
        Me.ID_IVA.HeaderText = "ID_IVA"
        Me.ID_IVA.Name = "ID_IVA"
        Me.ID_IVA.Visible = False
        '
        'EDITADO
        '
        Me.EDITADO.DataPropertyName = "EDITADO"
        Me.EDITADO.HeaderText = "EDITADO"
        Me.EDITADO.Name = "EDITADO"
        Me.EDITADO.Visible = False
        '
        'ELIMINADO
        '
        Me.ELIMINADO.DataPropertyName = "ELIMINADO"
        Me.ELIMINADO.HeaderText = "ELIMINADO"
        Me.ELIMINADO.Name = "ELIMINADO"
        Me.ELIMINADO.Visible = False
        '
        'BD
        '
        Me.BD.DataPropertyName = "BD"
        Me.BD.HeaderText = "BD"
        Me.BD.Name = "BD"
        Me.BD.Visible = False
        '
        'UNIDADE
        '
        Me.UNIDADE.HeaderText = "UNIDADE"
        Me.UNIDADE.Name = "UNIDADE"
        Me.UNIDADE.Visible = False
        '
        'id_sucursalventa
        '
        Me.id_sucursalventa.DataPropertyName = "id_sucursalventa"
        Me.id_sucursalventa.HeaderText = "id_sucursalventa"
        Me.id_sucursalventa.Name = "id_sucursalventa"
        Me.id_sucursalventa.ReadOnly = True
        Me.id_sucursalventa.Visible = False
        '
        'vende
        '
        Me.vende.HeaderText = "SE LE VENDE A"
        Me.vende.Name = "vende"
        Me.vende.ReadOnly = True
        '
        'ID_USUARIOAUTORIZACOSTO
        '
        Me.ID_USUARIOAUTORIZACOSTO.HeaderText = "ID_USUARIOAUTORIZACOSTO"
        Me.ID_USUARIOAUTORIZACOSTO.Name = "ID_USUARIOAUTORIZACOSTO"
        Me.ID_USUARIOAUTORIZACOSTO.ReadOnly = True
        Me.ID_USUARIOAUTORIZACOSTO.Visible = False
        '
        'FormCompraProveedores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(942, 763)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlValidarImporte)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtDescuentoCompra)
        Me.Controls.Add(Me.DateTimeAlta)
        Me.Controls.Add(Me.txtIVACompra)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.DataGridBusquedaFolio)
        Me.Controls.Add(Me.DataGridBusquedaProveedor)
        Me.Controls.Add(Me.DataGridCompra)
        Me.Controls.Add(Me.DataGridBusquedaCodigo)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(Me.txtSubtotalCompra)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.GroupTotales)
        Me.Controls.Add(Me.GroupArticulo)
        Me.Controls.Add(Me.GroupCompra)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.CheckFechaAlta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormCompraProveedores"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compra a Proveedores"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupCompra.ResumeLayout(False)
        Me.GroupCompra.PerformLayout()
        Me.pnlValidarImporte.ResumeLayout(False)
        Me.pnlValidarImporte.PerformLayout()
        Me.GroupArticulo.ResumeLayout(False)
        Me.GroupArticulo.PerformLayout()
        Me.GroupTotales.ResumeLayout(False)
        Me.GroupTotales.PerformLayout()
        CType(Me.DataGridCompra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridBusquedaProveedor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridBusquedaFolio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
