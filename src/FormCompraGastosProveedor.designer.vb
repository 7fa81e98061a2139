<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCompraGastosProveedor
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCompraGastosProveedor))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtAnticipo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTotalCompra = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDescuentoCompra = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.txtIVACompra = New System.Windows.Forms.TextBox()
        Me.txtSubtotalCompra = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DataGridServicio = New System.Windows.Forms.DataGridView()
        Me.CANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_GASTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GASTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_IVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_TIPODESCUENTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DESCUENTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMPORTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MODIFICADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ELIMINADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_EMPRESA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EMPRESA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupGasto = New System.Windows.Forms.GroupBox()
        Me.btnAltaEmpresa = New System.Windows.Forms.Button()
        Me.btnAltaGasto = New System.Windows.Forms.Button()
        Me.ComboTipoDescuento = New System.Windows.Forms.ComboBox()
        Me.txtDescuento = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.ComboSucursal = New System.Windows.Forms.ComboBox()
        Me.ComboIVA = New System.Windows.Forms.ComboBox()
        Me.txtImporte = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblIDservicio = New System.Windows.Forms.Label()
        Me.txtServicio = New System.Windows.Forms.TextBox()
        Me.btnBuscarServicio = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupCompra = New System.Windows.Forms.GroupBox()
        Me.lblIDSuc = New System.Windows.Forms.Label()
        Me.txtIDGasto = New System.Windows.Forms.TextBox()
        Me.btnBuscarFolio = New System.Windows.Forms.Button()
        Me.DatePago = New System.Windows.Forms.DateTimePicker()
        Me.lblIDProveedor = New System.Windows.Forms.Label()
        Me.txtProveedor = New System.Windows.Forms.TextBox()
        Me.ComboTipoPago = New System.Windows.Forms.ComboBox()
        Me.txtFolioFacturaProveedor = New System.Windows.Forms.TextBox()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.btnBuscarProveedor = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckFactura = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CheckFechaAlta = New System.Windows.Forms.CheckBox()
        Me.btnImagen = New System.Windows.Forms.Button()
        Me.PictureFactura = New System.Windows.Forms.PictureBox()
        Me.DataGridBusquedaFolio = New System.Windows.Forms.DataGridView()
        Me.DataGridBusquedaCodigo = New System.Windows.Forms.DataGridView()
        Me.DataGridBusquedaProveedor = New System.Windows.Forms.DataGridView()
        Me.DateTimeAlta = New System.Windows.Forms.DateTimePicker()
        Me.ToolStrip.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridServicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupGasto.SuspendLayout()
        Me.GroupCompra.SuspendLayout()
        CType(Me.PictureFactura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridBusquedaFolio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridBusquedaProveedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-5, 96)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(927, 5)
        Me.Panel2.TabIndex = 48
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-5, 85)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(927, 12)
        Me.Panel1.TabIndex = 47
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSGuardar, Me.TSExcel, Me.TSEliminar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-5, 1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(927, 96)
        Me.ToolStrip.TabIndex = 46
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = My.Resources.Resources._1390967628_save
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(68, 93)
        Me.TSInsertar.Text = "Alta"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Alta a Compra"
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources.Save_as
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(87, 93)
        Me.TSGuardar.Text = "Modificación"
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Guardar Area"
        Me.TSGuardar.Visible = False
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(69, 93)
        Me.TSExcel.Text = "Facturar"
        Me.TSExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSExcel.ToolTipText = "Autorizar Compra"
        Me.TSExcel.Visible = False
        '
        'TSEliminar
        '
        Me.TSEliminar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSEliminar.Image = My.Resources.Resources.delete
        Me.TSEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSEliminar.Name = "TSEliminar"
        Me.TSEliminar.Size = New System.Drawing.Size(68, 93)
        Me.TSEliminar.Text = "Cancelar"
        Me.TSEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSEliminar.ToolTipText = "Eliminar Area"
        Me.TSEliminar.Visible = False
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 93)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de ventana"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Location = New System.Drawing.Point(750, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(166, 65)
        Me.PictureBox1.TabIndex = 49
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtAnticipo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtTotalCompra)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Location = New System.Drawing.Point(664, 531)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(252, 94)
        Me.GroupBox1.TabIndex = 158
        Me.GroupBox1.TabStop = False
        '
        'txtAnticipo
        '
        Me.txtAnticipo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnticipo.Location = New System.Drawing.Point(77, 19)
        Me.txtAnticipo.Name = "txtAnticipo"
        Me.txtAnticipo.Size = New System.Drawing.Size(165, 29)
        Me.txtAnticipo.TabIndex = 64
        Me.txtAnticipo.TabStop = False
        Me.txtAnticipo.Tag = "Total"
        Me.txtAnticipo.Text = "0.00"
        Me.txtAnticipo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(2, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 21)
        Me.Label7.TabIndex = 63
        Me.Label7.Text = "Anticipo:"
        '
        'txtTotalCompra
        '
        Me.txtTotalCompra.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCompra.Location = New System.Drawing.Point(77, 54)
        Me.txtTotalCompra.Name = "txtTotalCompra"
        Me.txtTotalCompra.ReadOnly = True
        Me.txtTotalCompra.Size = New System.Drawing.Size(165, 29)
        Me.txtTotalCompra.TabIndex = 62
        Me.txtTotalCompra.TabStop = False
        Me.txtTotalCompra.Tag = "Total"
        Me.txtTotalCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(27, 57)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 21)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "Total:"
        '
        'txtDescuentoCompra
        '
        Me.txtDescuentoCompra.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuentoCompra.Location = New System.Drawing.Point(492, 568)
        Me.txtDescuentoCompra.Name = "txtDescuentoCompra"
        Me.txtDescuentoCompra.ReadOnly = True
        Me.txtDescuentoCompra.Size = New System.Drawing.Size(166, 25)
        Me.txtDescuentoCompra.TabIndex = 155
        Me.txtDescuentoCompra.TabStop = False
        Me.txtDescuentoCompra.Tag = "Descuento"
        Me.txtDescuentoCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(421, 571)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 17)
        Me.Label16.TabIndex = 154
        Me.Label16.Text = "Descuento:"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservaciones.Location = New System.Drawing.Point(3, 558)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(288, 60)
        Me.txtObservaciones.TabIndex = 152
        Me.txtObservaciones.Tag = "Observaciones"
        '
        'txtIVACompra
        '
        Me.txtIVACompra.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIVACompra.Location = New System.Drawing.Point(492, 599)
        Me.txtIVACompra.Name = "txtIVACompra"
        Me.txtIVACompra.ReadOnly = True
        Me.txtIVACompra.Size = New System.Drawing.Size(166, 25)
        Me.txtIVACompra.TabIndex = 151
        Me.txtIVACompra.TabStop = False
        Me.txtIVACompra.Tag = "IVA"
        Me.txtIVACompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSubtotalCompra
        '
        Me.txtSubtotalCompra.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubtotalCompra.Location = New System.Drawing.Point(492, 538)
        Me.txtSubtotalCompra.Name = "txtSubtotalCompra"
        Me.txtSubtotalCompra.ReadOnly = True
        Me.txtSubtotalCompra.Size = New System.Drawing.Size(166, 25)
        Me.txtSubtotalCompra.TabIndex = 150
        Me.txtSubtotalCompra.TabStop = False
        Me.txtSubtotalCompra.Tag = "Sub Total"
        Me.txtSubtotalCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(463, 603)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(30, 17)
        Me.Label14.TabIndex = 149
        Me.Label14.Text = "IVA:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(426, 543)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 17)
        Me.Label15.TabIndex = 148
        Me.Label15.Text = "Sub-Total:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(4, 534)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(115, 21)
        Me.Label17.TabIndex = 153
        Me.Label17.Text = "Observaciones:"
        '
        'DataGridServicio
        '
        Me.DataGridServicio.AllowDrop = True
        Me.DataGridServicio.AllowUserToAddRows = False
        Me.DataGridServicio.AllowUserToDeleteRows = False
        Me.DataGridServicio.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridServicio.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CANTIDAD, Me.ID_GASTO, Me.GASTO, Me.IVA, Me.ID_IVA, Me.ID_TIPODESCUENTO, Me.DESCUENTO, Me.IMPORTE, Me.BD, Me.MODIFICADO, Me.ELIMINADO, Me.ID_EMPRESA, Me.EMPRESA})
        Me.DataGridServicio.Location = New System.Drawing.Point(0, 309)
        Me.DataGridServicio.Name = "DataGridServicio"
        Me.DataGridServicio.RowHeadersVisible = False
        Me.DataGridServicio.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridServicio.Size = New System.Drawing.Size(919, 216)
        Me.DataGridServicio.TabIndex = 147
        '
        'CANTIDAD
        '
        Me.CANTIDAD.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CANTIDAD.DefaultCellStyle = DataGridViewCellStyle1
        Me.CANTIDAD.HeaderText = "CANT."
        Me.CANTIDAD.Name = "CANTIDAD"
        Me.CANTIDAD.ReadOnly = True
        Me.CANTIDAD.Width = 70
        '
        'ID_GASTO
        '
        Me.ID_GASTO.DataPropertyName = "ID_GASTO"
        Me.ID_GASTO.HeaderText = "ID_GASTO"
        Me.ID_GASTO.Name = "ID_GASTO"
        Me.ID_GASTO.ReadOnly = True
        Me.ID_GASTO.Visible = False
        '
        'GASTO
        '
        Me.GASTO.DataPropertyName = "GASTO"
        Me.GASTO.HeaderText = "GASTO"
        Me.GASTO.Name = "GASTO"
        Me.GASTO.ReadOnly = True
        Me.GASTO.Width = 360
        '
        'IVA
        '
        Me.IVA.DataPropertyName = "IVA"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.IVA.DefaultCellStyle = DataGridViewCellStyle2
        Me.IVA.HeaderText = "IVA"
        Me.IVA.Name = "IVA"
        Me.IVA.ReadOnly = True
        Me.IVA.Width = 70
        '
        'ID_IVA
        '
        Me.ID_IVA.DataPropertyName = "ID_IVA"
        Me.ID_IVA.HeaderText = "ID_IVA"
        Me.ID_IVA.Name = "ID_IVA"
        Me.ID_IVA.ReadOnly = True
        Me.ID_IVA.Visible = False
        '
        'ID_TIPODESCUENTO
        '
        Me.ID_TIPODESCUENTO.DataPropertyName = "ID_TIPODESCUENTO"
        Me.ID_TIPODESCUENTO.HeaderText = "ID_TIPODESCUENTO"
        Me.ID_TIPODESCUENTO.Name = "ID_TIPODESCUENTO"
        Me.ID_TIPODESCUENTO.ReadOnly = True
        Me.ID_TIPODESCUENTO.Visible = False
        '
        'DESCUENTO
        '
        Me.DESCUENTO.DataPropertyName = "DESCUENTO"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DESCUENTO.DefaultCellStyle = DataGridViewCellStyle3
        Me.DESCUENTO.HeaderText = "DESCUENTO"
        Me.DESCUENTO.Name = "DESCUENTO"
        Me.DESCUENTO.ReadOnly = True
        Me.DESCUENTO.Width = 80
        '
        'IMPORTE
        '
        Me.IMPORTE.DataPropertyName = "IMPORTE"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.IMPORTE.DefaultCellStyle = DataGridViewCellStyle4
        Me.IMPORTE.HeaderText = "IMPORTE"
        Me.IMPORTE.Name = "IMPORTE"
        Me.IMPORTE.Width = 120
        '
        'BD
        '
        Me.BD.DataPropertyName = "BD"
        Me.BD.HeaderText = "BD"
        Me.BD.Name = "BD"
        Me.BD.Visible = False
        '
        'MODIFICADO
        '
        Me.MODIFICADO.DataPropertyName = "MODIFICADO"
        Me.MODIFICADO.HeaderText = "MODIFICADO"
        Me.MODIFICADO.Name = "MODIFICADO"
        Me.MODIFICADO.Visible = False
        '
        'ELIMINADO
        '
        Me.ELIMINADO.DataPropertyName = "ELIMINADO"
        Me.ELIMINADO.HeaderText = "ELIMINADO"
        Me.ELIMINADO.Name = "ELIMINADO"
        Me.ELIMINADO.Visible = False
        '
        'ID_EMPRESA
        '
        Me.ID_EMPRESA.DataPropertyName = "ID_EMPRESA"
        Me.ID_EMPRESA.HeaderText = "ID_EMPRESA"
        Me.ID_EMPRESA.Name = "ID_EMPRESA"
        Me.ID_EMPRESA.Visible = False
        '
        'EMPRESA
        '
        Me.EMPRESA.DataPropertyName = "EMPRESA"
        Me.EMPRESA.HeaderText = "EMPRESA"
        Me.EMPRESA.Name = "EMPRESA"
        Me.EMPRESA.ReadOnly = True
        Me.EMPRESA.Width = 200
        '
        'GroupGasto
        '
        Me.GroupGasto.Controls.Add(Me.btnAltaEmpresa)
        Me.GroupGasto.Controls.Add(Me.btnAltaGasto)
        Me.GroupGasto.Controls.Add(Me.ComboTipoDescuento)
        Me.GroupGasto.Controls.Add(Me.txtDescuento)
        Me.GroupGasto.Controls.Add(Me.Label21)
        Me.GroupGasto.Controls.Add(Me.btnAgregar)
        Me.GroupGasto.Controls.Add(Me.ComboSucursal)
        Me.GroupGasto.Controls.Add(Me.ComboIVA)
        Me.GroupGasto.Controls.Add(Me.txtImporte)
        Me.GroupGasto.Controls.Add(Me.Label9)
        Me.GroupGasto.Controls.Add(Me.Label20)
        Me.GroupGasto.Controls.Add(Me.lblIDservicio)
        Me.GroupGasto.Controls.Add(Me.txtServicio)
        Me.GroupGasto.Controls.Add(Me.btnBuscarServicio)
        Me.GroupGasto.Controls.Add(Me.Label5)
        Me.GroupGasto.Controls.Add(Me.Label6)
        Me.GroupGasto.Location = New System.Drawing.Point(5, 237)
        Me.GroupGasto.Name = "GroupGasto"
        Me.GroupGasto.Size = New System.Drawing.Size(917, 66)
        Me.GroupGasto.TabIndex = 146
        Me.GroupGasto.TabStop = False
        '
        'btnAltaEmpresa
        '
        Me.btnAltaEmpresa.BackgroundImage = My.Resources.Resources.edit_add
        Me.btnAltaEmpresa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAltaEmpresa.Location = New System.Drawing.Point(655, 28)
        Me.btnAltaEmpresa.Name = "btnAltaEmpresa"
        Me.btnAltaEmpresa.Size = New System.Drawing.Size(26, 31)
        Me.btnAltaEmpresa.TabIndex = 114
        Me.btnAltaEmpresa.TabStop = False
        Me.btnAltaEmpresa.UseVisualStyleBackColor = True
        '
        'btnAltaGasto
        '
        Me.btnAltaGasto.BackgroundImage = My.Resources.Resources.edit_add
        Me.btnAltaGasto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAltaGasto.Location = New System.Drawing.Point(2, 28)
        Me.btnAltaGasto.Name = "btnAltaGasto"
        Me.btnAltaGasto.Size = New System.Drawing.Size(26, 31)
        Me.btnAltaGasto.TabIndex = 113
        Me.btnAltaGasto.TabStop = False
        Me.btnAltaGasto.UseVisualStyleBackColor = True
        '
        'ComboTipoDescuento
        '
        Me.ComboTipoDescuento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoDescuento.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTipoDescuento.FormattingEnabled = True
        Me.ComboTipoDescuento.Location = New System.Drawing.Point(596, 28)
        Me.ComboTipoDescuento.Name = "ComboTipoDescuento"
        Me.ComboTipoDescuento.Size = New System.Drawing.Size(45, 29)
        Me.ComboTipoDescuento.TabIndex = 6
        Me.ComboTipoDescuento.TabStop = False
        '
        'txtDescuento
        '
        Me.txtDescuento.Enabled = False
        Me.txtDescuento.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuento.Location = New System.Drawing.Point(489, 28)
        Me.txtDescuento.MaxLength = 15
        Me.txtDescuento.Name = "txtDescuento"
        Me.txtDescuento.Size = New System.Drawing.Size(105, 29)
        Me.txtDescuento.TabIndex = 5
        Me.txtDescuento.Tag = "Descuento"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(485, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 21)
        Me.Label21.TabIndex = 111
        Me.Label21.Text = "Descuento"
        '
        'btnAgregar
        '
        Me.btnAgregar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAgregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgregar.Location = New System.Drawing.Point(841, 26)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(70, 31)
        Me.btnAgregar.TabIndex = 7
        Me.btnAgregar.Text = "Agregar"
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'ComboSucursal
        '
        Me.ComboSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboSucursal.FormattingEnabled = True
        Me.ComboSucursal.Location = New System.Drawing.Point(683, 27)
        Me.ComboSucursal.Name = "ComboSucursal"
        Me.ComboSucursal.Size = New System.Drawing.Size(152, 29)
        Me.ComboSucursal.TabIndex = 6
        '
        'ComboIVA
        '
        Me.ComboIVA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboIVA.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboIVA.FormattingEnabled = True
        Me.ComboIVA.Location = New System.Drawing.Point(411, 28)
        Me.ComboIVA.Name = "ComboIVA"
        Me.ComboIVA.Size = New System.Drawing.Size(74, 29)
        Me.ComboIVA.TabIndex = 4
        '
        'txtImporte
        '
        Me.txtImporte.Enabled = False
        Me.txtImporte.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte.Location = New System.Drawing.Point(303, 28)
        Me.txtImporte.MaxLength = 15
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Size = New System.Drawing.Size(106, 29)
        Me.txtImporte.TabIndex = 3
        Me.txtImporte.Tag = "Importe"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(299, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 21)
        Me.Label9.TabIndex = 105
        Me.Label9.Text = "Importe"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(407, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 21)
        Me.Label20.TabIndex = 106
        Me.Label20.Text = "IVA"
        '
        'lblIDservicio
        '
        Me.lblIDservicio.AutoSize = True
        Me.lblIDservicio.Location = New System.Drawing.Point(281, 13)
        Me.lblIDservicio.Name = "lblIDservicio"
        Me.lblIDservicio.Size = New System.Drawing.Size(0, 13)
        Me.lblIDservicio.TabIndex = 98
        Me.lblIDservicio.Visible = False
        '
        'txtServicio
        '
        Me.txtServicio.AccessibleName = ""
        Me.txtServicio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtServicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServicio.Location = New System.Drawing.Point(29, 29)
        Me.txtServicio.MaxLength = 400
        Me.txtServicio.Name = "txtServicio"
        Me.txtServicio.Size = New System.Drawing.Size(233, 29)
        Me.txtServicio.TabIndex = 1
        Me.txtServicio.Tag = "GASTO"
        '
        'btnBuscarServicio
        '
        Me.btnBuscarServicio.BackgroundImage = CType(resources.GetObject("btnBuscarServicio.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarServicio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarServicio.Location = New System.Drawing.Point(263, 27)
        Me.btnBuscarServicio.Name = "btnBuscarServicio"
        Me.btnBuscarServicio.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarServicio.TabIndex = 96
        Me.btnBuscarServicio.TabStop = False
        Me.btnBuscarServicio.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 21)
        Me.Label5.TabIndex = 97
        Me.Label5.Text = "Gasto"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(650, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 21)
        Me.Label6.TabIndex = 104
        Me.Label6.Text = "Empresa"
        '
        'GroupCompra
        '
        Me.GroupCompra.Controls.Add(Me.lblIDSuc)
        Me.GroupCompra.Controls.Add(Me.txtIDGasto)
        Me.GroupCompra.Controls.Add(Me.btnBuscarFolio)
        Me.GroupCompra.Controls.Add(Me.DatePago)
        Me.GroupCompra.Controls.Add(Me.lblIDProveedor)
        Me.GroupCompra.Controls.Add(Me.txtProveedor)
        Me.GroupCompra.Controls.Add(Me.ComboTipoPago)
        Me.GroupCompra.Controls.Add(Me.txtFolioFacturaProveedor)
        Me.GroupCompra.Controls.Add(Me.btnNuevo)
        Me.GroupCompra.Controls.Add(Me.btnBuscarProveedor)
        Me.GroupCompra.Controls.Add(Me.Label2)
        Me.GroupCompra.Controls.Add(Me.txtID)
        Me.GroupCompra.Controls.Add(Me.Label1)
        Me.GroupCompra.Controls.Add(Me.Label22)
        Me.GroupCompra.Controls.Add(Me.Label3)
        Me.GroupCompra.Controls.Add(Me.CheckFactura)
        Me.GroupCompra.Controls.Add(Me.Label4)
        Me.GroupCompra.Controls.Add(Me.Label18)
        Me.GroupCompra.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupCompra.Location = New System.Drawing.Point(5, 128)
        Me.GroupCompra.Name = "GroupCompra"
        Me.GroupCompra.Size = New System.Drawing.Size(914, 106)
        Me.GroupCompra.TabIndex = 145
        Me.GroupCompra.TabStop = False
        Me.GroupCompra.Text = "1. Capture los Acreedores del Gasto"
        '
        'lblIDSuc
        '
        Me.lblIDSuc.AutoSize = True
        Me.lblIDSuc.Location = New System.Drawing.Point(431, 38)
        Me.lblIDSuc.Name = "lblIDSuc"
        Me.lblIDSuc.Size = New System.Drawing.Size(0, 21)
        Me.lblIDSuc.TabIndex = 112
        Me.lblIDSuc.Visible = False
        '
        'txtIDGasto
        '
        Me.txtIDGasto.AccessibleName = ""
        Me.txtIDGasto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIDGasto.Enabled = False
        Me.txtIDGasto.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDGasto.Location = New System.Drawing.Point(369, 35)
        Me.txtIDGasto.Name = "txtIDGasto"
        Me.txtIDGasto.ReadOnly = True
        Me.txtIDGasto.Size = New System.Drawing.Size(47, 29)
        Me.txtIDGasto.TabIndex = 111
        Me.txtIDGasto.TabStop = False
        Me.txtIDGasto.Tag = ""
        Me.txtIDGasto.Visible = False
        '
        'btnBuscarFolio
        '
        Me.btnBuscarFolio.BackgroundImage = CType(resources.GetObject("btnBuscarFolio.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarFolio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarFolio.Location = New System.Drawing.Point(329, 35)
        Me.btnBuscarFolio.Name = "btnBuscarFolio"
        Me.btnBuscarFolio.Size = New System.Drawing.Size(34, 27)
        Me.btnBuscarFolio.TabIndex = 108
        Me.btnBuscarFolio.TabStop = False
        Me.btnBuscarFolio.UseVisualStyleBackColor = True
        '
        'DatePago
        '
        Me.DatePago.CalendarFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatePago.Location = New System.Drawing.Point(634, 153)
        Me.DatePago.Name = "DatePago"
        Me.DatePago.Size = New System.Drawing.Size(265, 29)
        Me.DatePago.TabIndex = 4
        '
        'lblIDProveedor
        '
        Me.lblIDProveedor.AutoSize = True
        Me.lblIDProveedor.Location = New System.Drawing.Point(433, 78)
        Me.lblIDProveedor.Name = "lblIDProveedor"
        Me.lblIDProveedor.Size = New System.Drawing.Size(0, 21)
        Me.lblIDProveedor.TabIndex = 94
        Me.lblIDProveedor.Visible = False
        '
        'txtProveedor
        '
        Me.txtProveedor.AccessibleName = ""
        Me.txtProveedor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProveedor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProveedor.Location = New System.Drawing.Point(98, 69)
        Me.txtProveedor.MaxLength = 300
        Me.txtProveedor.Name = "txtProveedor"
        Me.txtProveedor.Size = New System.Drawing.Size(265, 29)
        Me.txtProveedor.TabIndex = 1
        Me.txtProveedor.Tag = "FOLIO"
        '
        'ComboTipoPago
        '
        Me.ComboTipoPago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoPago.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTipoPago.FormattingEnabled = True
        Me.ComboTipoPago.Location = New System.Drawing.Point(634, 68)
        Me.ComboTipoPago.Name = "ComboTipoPago"
        Me.ComboTipoPago.Size = New System.Drawing.Size(265, 29)
        Me.ComboTipoPago.TabIndex = 5
        '
        'txtFolioFacturaProveedor
        '
        Me.txtFolioFacturaProveedor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolioFacturaProveedor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolioFacturaProveedor.Location = New System.Drawing.Point(634, 28)
        Me.txtFolioFacturaProveedor.MaxLength = 50
        Me.txtFolioFacturaProveedor.Name = "txtFolioFacturaProveedor"
        Me.txtFolioFacturaProveedor.Size = New System.Drawing.Size(171, 29)
        Me.txtFolioFacturaProveedor.TabIndex = 3
        Me.txtFolioFacturaProveedor.Tag = "Folio de Factura"
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(271, 34)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(55, 29)
        Me.btnNuevo.TabIndex = 85
        Me.btnNuevo.TabStop = False
        Me.btnNuevo.Text = ">>>"
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'btnBuscarProveedor
        '
        Me.btnBuscarProveedor.BackgroundImage = CType(resources.GetObject("btnBuscarProveedor.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarProveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarProveedor.Location = New System.Drawing.Point(365, 68)
        Me.btnBuscarProveedor.Name = "btnBuscarProveedor"
        Me.btnBuscarProveedor.Size = New System.Drawing.Size(34, 29)
        Me.btnBuscarProveedor.TabIndex = 3
        Me.btnBuscarProveedor.TabStop = False
        Me.btnBuscarProveedor.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(30, 150)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 21)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Acreedor"
        '
        'txtID
        '
        Me.txtID.AccessibleName = ""
        Me.txtID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtID.Enabled = False
        Me.txtID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.Location = New System.Drawing.Point(98, 35)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(171, 29)
        Me.txtID.TabIndex = 1
        Me.txtID.TabStop = False
        Me.txtID.Tag = "FOLIO"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(57, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Folio"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(533, 71)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(100, 21)
        Me.Label22.TabIndex = 88
        Me.Label22.Text = "Tipo de Pago"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(535, 157)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 21)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "Fecha de fact."
        '
        'CheckFactura
        '
        Me.CheckFactura.AutoSize = True
        Me.CheckFactura.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckFactura.Location = New System.Drawing.Point(471, 30)
        Me.CheckFactura.Name = "CheckFactura"
        Me.CheckFactura.Size = New System.Drawing.Size(167, 25)
        Me.CheckFactura.TabIndex = 91
        Me.CheckFactura.TabStop = False
        Me.CheckFactura.Text = "Trae Factura/Recibo"
        Me.CheckFactura.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 21)
        Me.Label4.TabIndex = 115
        Me.Label4.Text = "Acreedor:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(537, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 21)
        Me.Label18.TabIndex = 86
        Me.Label18.Text = "Factura/Folio"
        '
        'CheckFechaAlta
        '
        Me.CheckFechaAlta.AutoSize = True
        Me.CheckFechaAlta.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckFechaAlta.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.CheckFechaAlta.Location = New System.Drawing.Point(530, 109)
        Me.CheckFechaAlta.Name = "CheckFechaAlta"
        Me.CheckFechaAlta.Size = New System.Drawing.Size(113, 21)
        Me.CheckFechaAlta.TabIndex = 157
        Me.CheckFechaAlta.Text = "Cambiar Fecha"
        Me.CheckFechaAlta.UseVisualStyleBackColor = True
        '
        'btnImagen
        '
        Me.btnImagen.Location = New System.Drawing.Point(978, 500)
        Me.btnImagen.Name = "btnImagen"
        Me.btnImagen.Size = New System.Drawing.Size(148, 24)
        Me.btnImagen.TabIndex = 163
        Me.btnImagen.Text = "Buscar Img de Factura"
        Me.btnImagen.UseVisualStyleBackColor = True
        '
        'PictureFactura
        '
        Me.PictureFactura.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureFactura.Location = New System.Drawing.Point(977, 106)
        Me.PictureFactura.Name = "PictureFactura"
        Me.PictureFactura.Size = New System.Drawing.Size(149, 390)
        Me.PictureFactura.TabIndex = 162
        Me.PictureFactura.TabStop = False
        '
        'DataGridBusquedaFolio
        '
        Me.DataGridBusquedaFolio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaFolio.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaFolio.Location = New System.Drawing.Point(1075, 197)
        Me.DataGridBusquedaFolio.Name = "DataGridBusquedaFolio"
        Me.DataGridBusquedaFolio.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaFolio.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaFolio.TabIndex = 161
        '
        'DataGridBusquedaCodigo
        '
        Me.DataGridBusquedaCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaCodigo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaCodigo.Location = New System.Drawing.Point(1075, 152)
        Me.DataGridBusquedaCodigo.Name = "DataGridBusquedaCodigo"
        Me.DataGridBusquedaCodigo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaCodigo.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaCodigo.TabIndex = 160
        '
        'DataGridBusquedaProveedor
        '
        Me.DataGridBusquedaProveedor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaProveedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaProveedor.Location = New System.Drawing.Point(1075, 105)
        Me.DataGridBusquedaProveedor.Name = "DataGridBusquedaProveedor"
        Me.DataGridBusquedaProveedor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaProveedor.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaProveedor.TabIndex = 159
        '
        'DateTimeAlta
        '
        Me.DateTimeAlta.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimeAlta.Location = New System.Drawing.Point(660, 109)
        Me.DateTimeAlta.Name = "DateTimeAlta"
        Me.DateTimeAlta.Size = New System.Drawing.Size(244, 25)
        Me.DateTimeAlta.TabIndex = 164
        '
        'FormCompraGastosProveedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(922, 629)
        Me.ControlBox = False
        Me.Controls.Add(Me.DateTimeAlta)
        Me.Controls.Add(Me.btnImagen)
        Me.Controls.Add(Me.PictureFactura)
        Me.Controls.Add(Me.DataGridBusquedaFolio)
        Me.Controls.Add(Me.DataGridBusquedaCodigo)
        Me.Controls.Add(Me.DataGridBusquedaProveedor)
        Me.Controls.Add(Me.txtDescuentoCompra)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(Me.txtIVACompra)
        Me.Controls.Add(Me.txtSubtotalCompra)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.DataGridServicio)
        Me.Controls.Add(Me.GroupGasto)
        Me.Controls.Add(Me.GroupCompra)
        Me.Controls.Add(Me.CheckFechaAlta)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormCompraGastosProveedor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gastos por Proveedor"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridServicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupGasto.ResumeLayout(False)
        Me.GroupGasto.PerformLayout()
        Me.GroupCompra.ResumeLayout(False)
        Me.GroupCompra.PerformLayout()
        CType(Me.PictureFactura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridBusquedaFolio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridBusquedaProveedor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalCompra As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDescuentoCompra As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents txtIVACompra As System.Windows.Forms.TextBox
    Friend WithEvents txtSubtotalCompra As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents DataGridServicio As System.Windows.Forms.DataGridView
    Friend WithEvents GroupGasto As System.Windows.Forms.GroupBox
    Friend WithEvents btnAltaGasto As System.Windows.Forms.Button
    Friend WithEvents ComboTipoDescuento As System.Windows.Forms.ComboBox
    Friend WithEvents txtDescuento As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents ComboIVA As System.Windows.Forms.ComboBox
    Friend WithEvents txtImporte As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblIDservicio As System.Windows.Forms.Label
    Friend WithEvents txtServicio As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscarServicio As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupCompra As System.Windows.Forms.GroupBox
    Friend WithEvents btnAltaEmpresa As System.Windows.Forms.Button
    Friend WithEvents lblIDSuc As System.Windows.Forms.Label
    Friend WithEvents txtIDGasto As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscarFolio As System.Windows.Forms.Button
    Friend WithEvents DatePago As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents lblIDProveedor As System.Windows.Forms.Label
    Friend WithEvents txtProveedor As System.Windows.Forms.TextBox
    Friend WithEvents ComboTipoPago As System.Windows.Forms.ComboBox
    Friend WithEvents txtFolioFacturaProveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents btnBuscarProveedor As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckFechaAlta As System.Windows.Forms.CheckBox
    Friend WithEvents btnImagen As System.Windows.Forms.Button
    Friend WithEvents PictureFactura As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridBusquedaFolio As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridBusquedaCodigo As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridBusquedaProveedor As System.Windows.Forms.DataGridView
    Friend WithEvents CheckFactura As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAnticipo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_GASTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GASTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_IVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_TIPODESCUENTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DESCUENTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMPORTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFICADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ELIMINADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_EMPRESA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EMPRESA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateTimeAlta As System.Windows.Forms.DateTimePicker
End Class
