<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPedidos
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPedidos))
        Me.DataGridPedido = New System.Windows.Forms.DataGridView()
        Me.ID_PROVEEDOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PROVEEDOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.INVENTARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MINIMO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PRESENTACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TIPOARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OTROSPROVEEDORES = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.MODIFICADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PROVEEDORCAMBIO = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupBusqueda = New System.Windows.Forms.GroupBox()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.lblID = New System.Windows.Forms.Label()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.txtBusqueda = New System.Windows.Forms.TextBox()
        Me.RadioArticulo = New System.Windows.Forms.RadioButton()
        Me.RadioProveedor = New System.Windows.Forms.RadioButton()
        Me.DataGridBusquedaCodigo = New System.Windows.Forms.DataGridView()
        Me.DataGridDetalles = New System.Windows.Forms.DataGridView()
        Me.txtDetalleArticulo = New System.Windows.Forms.TextBox()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblFolio = New System.Windows.Forms.Label()
        Me.CheckBusquedaPedido = New System.Windows.Forms.CheckBox()
        Me.btnBuscarPedido = New System.Windows.Forms.Button()
        Me.ComboFolio = New System.Windows.Forms.ComboBox()
        Me.DateTimePedido = New System.Windows.Forms.DateTimePicker()
        CType(Me.DataGridPedido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.GroupBusqueda.SuspendLayout()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDetalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridPedido
        '
        Me.DataGridPedido.AllowUserToAddRows = False
        Me.DataGridPedido.AllowUserToDeleteRows = False
        Me.DataGridPedido.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridPedido.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridPedido.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridPedido.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_PROVEEDOR, Me.PROVEEDOR, Me.TELEFONO, Me.ID_ARTICULO, Me.ARTICULO, Me.INVENTARIO, Me.MINIMO, Me.PEDIDO, Me.PRESENTACION, Me.TIPOARTICULO, Me.OTROSPROVEEDORES, Me.MODIFICADO, Me.PROVEEDORCAMBIO})
        Me.DataGridPedido.Location = New System.Drawing.Point(12, 198)
        Me.DataGridPedido.Name = "DataGridPedido"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridPedido.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridPedido.RowHeadersVisible = False
        Me.DataGridPedido.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridPedido.Size = New System.Drawing.Size(1134, 396)
        Me.DataGridPedido.TabIndex = 0
        '
        'ID_PROVEEDOR
        '
        Me.ID_PROVEEDOR.DataPropertyName = "ID_PROVEEDOR"
        Me.ID_PROVEEDOR.HeaderText = "ID_PROVEEDOR"
        Me.ID_PROVEEDOR.Name = "ID_PROVEEDOR"
        Me.ID_PROVEEDOR.ReadOnly = True
        Me.ID_PROVEEDOR.Visible = False
        '
        'PROVEEDOR
        '
        Me.PROVEEDOR.DataPropertyName = "PROVEEDOR"
        Me.PROVEEDOR.HeaderText = "PROVEEDOR"
        Me.PROVEEDOR.Name = "PROVEEDOR"
        Me.PROVEEDOR.ReadOnly = True
        '
        'TELEFONO
        '
        Me.TELEFONO.DataPropertyName = "TELEFONO"
        Me.TELEFONO.HeaderText = "TELEFONO"
        Me.TELEFONO.Name = "TELEFONO"
        Me.TELEFONO.ReadOnly = True
        Me.TELEFONO.Width = 70
        '
        'ID_ARTICULO
        '
        Me.ID_ARTICULO.DataPropertyName = "ID_ARTICULO"
        Me.ID_ARTICULO.HeaderText = "ID_ARTICULO"
        Me.ID_ARTICULO.Name = "ID_ARTICULO"
        Me.ID_ARTICULO.ReadOnly = True
        Me.ID_ARTICULO.Visible = False
        '
        'ARTICULO
        '
        Me.ARTICULO.DataPropertyName = "ARTICULO"
        Me.ARTICULO.HeaderText = "ARTICULO"
        Me.ARTICULO.Name = "ARTICULO"
        Me.ARTICULO.ReadOnly = True
        Me.ARTICULO.Width = 190
        '
        'INVENTARIO
        '
        Me.INVENTARIO.DataPropertyName = "INVENTARIO"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.INVENTARIO.DefaultCellStyle = DataGridViewCellStyle2
        Me.INVENTARIO.HeaderText = "INVENTARIO"
        Me.INVENTARIO.Name = "INVENTARIO"
        Me.INVENTARIO.ReadOnly = True
        Me.INVENTARIO.Width = 75
        '
        'MINIMO
        '
        Me.MINIMO.DataPropertyName = "MINIMO"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MINIMO.DefaultCellStyle = DataGridViewCellStyle3
        Me.MINIMO.HeaderText = "MINIMO"
        Me.MINIMO.Name = "MINIMO"
        Me.MINIMO.ReadOnly = True
        Me.MINIMO.Width = 60
        '
        'PEDIDO
        '
        Me.PEDIDO.DataPropertyName = "PEDIDO"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PEDIDO.DefaultCellStyle = DataGridViewCellStyle4
        Me.PEDIDO.HeaderText = "PEDIDO"
        Me.PEDIDO.Name = "PEDIDO"
        Me.PEDIDO.Width = 60
        '
        'PRESENTACION
        '
        Me.PRESENTACION.DataPropertyName = "PRESENTACION"
        Me.PRESENTACION.HeaderText = "PRESENTACION"
        Me.PRESENTACION.Name = "PRESENTACION"
        Me.PRESENTACION.ReadOnly = True
        Me.PRESENTACION.Width = 250
        '
        'TIPOARTICULO
        '
        Me.TIPOARTICULO.DataPropertyName = "TIPOARTICULO"
        Me.TIPOARTICULO.HeaderText = "TIPOARTICULO"
        Me.TIPOARTICULO.Name = "TIPOARTICULO"
        Me.TIPOARTICULO.ReadOnly = True
        '
        'OTROSPROVEEDORES
        '
        Me.OTROSPROVEEDORES.DataPropertyName = "OTROSPROVEEDORES"
        Me.OTROSPROVEEDORES.HeaderText = "OTROS"
        Me.OTROSPROVEEDORES.Name = "OTROSPROVEEDORES"
        Me.OTROSPROVEEDORES.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OTROSPROVEEDORES.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.OTROSPROVEEDORES.Text = "OTROS"
        '
        'MODIFICADO
        '
        Me.MODIFICADO.DataPropertyName = "MODIFICADO"
        Me.MODIFICADO.HeaderText = "MODIFICADO"
        Me.MODIFICADO.Name = "MODIFICADO"
        Me.MODIFICADO.Visible = False
        '
        'PROVEEDORCAMBIO
        '
        Me.PROVEEDORCAMBIO.DataPropertyName = "PROVEEDORCAMBIO"
        Me.PROVEEDORCAMBIO.HeaderText = "PROVEEDOR"
        Me.PROVEEDORCAMBIO.Name = "PROVEEDORCAMBIO"
        Me.PROVEEDORCAMBIO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PROVEEDORCAMBIO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Location = New System.Drawing.Point(893, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(166, 65)
        Me.PictureBox1.TabIndex = 102
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-6, 94)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1175, 5)
        Me.Panel2.TabIndex = 101
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-6, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1175, 13)
        Me.Panel1.TabIndex = 100
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSGuardar, Me.TSEliminar, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-9, -1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1175, 96)
        Me.ToolStrip.TabIndex = 99
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = CType(resources.GetObject("TSInsertar.Image"), System.Drawing.Image)
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(65, 93)
        Me.TSInsertar.Text = "Alta"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Alta de Registro"
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources.floppy
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(68, 93)
        Me.TSGuardar.Text = "Guardar"
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Guardar Pedido"
        Me.TSGuardar.Visible = False
        '
        'TSEliminar
        '
        Me.TSEliminar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSEliminar.Image = My.Resources.Resources.delete
        Me.TSEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSEliminar.Name = "TSEliminar"
        Me.TSEliminar.Size = New System.Drawing.Size(68, 93)
        Me.TSEliminar.Text = "Eliminar"
        Me.TSEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSEliminar.ToolTipText = "Eliminar Registro"
        Me.TSEliminar.Visible = False
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(69, 93)
        Me.TSExcel.Text = "Excel"
        Me.TSExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSExcel.ToolTipText = "Exportar información en pantalla a Excel"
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
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'GroupBusqueda
        '
        Me.GroupBusqueda.Controls.Add(Me.btnNuevo)
        Me.GroupBusqueda.Controls.Add(Me.lblID)
        Me.GroupBusqueda.Controls.Add(Me.btnBuscar)
        Me.GroupBusqueda.Controls.Add(Me.txtBusqueda)
        Me.GroupBusqueda.Controls.Add(Me.RadioArticulo)
        Me.GroupBusqueda.Controls.Add(Me.RadioProveedor)
        Me.GroupBusqueda.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBusqueda.Location = New System.Drawing.Point(461, 105)
        Me.GroupBusqueda.Name = "GroupBusqueda"
        Me.GroupBusqueda.Size = New System.Drawing.Size(685, 87)
        Me.GroupBusqueda.TabIndex = 103
        Me.GroupBusqueda.TabStop = False
        Me.GroupBusqueda.Text = "Filtrar por"
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(575, 46)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(74, 28)
        Me.btnNuevo.TabIndex = 104
        Me.btnNuevo.TabStop = False
        Me.btnNuevo.Text = ">>>"
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(411, 23)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(0, 21)
        Me.lblID.TabIndex = 103
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscar.Location = New System.Drawing.Point(535, 45)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(34, 28)
        Me.btnBuscar.TabIndex = 5
        Me.btnBuscar.TabStop = False
        Me.btnBuscar.UseVisualStyleBackColor = True
        Me.btnBuscar.Visible = False
        '
        'txtBusqueda
        '
        Me.txtBusqueda.Location = New System.Drawing.Point(16, 46)
        Me.txtBusqueda.Name = "txtBusqueda"
        Me.txtBusqueda.Size = New System.Drawing.Size(513, 27)
        Me.txtBusqueda.TabIndex = 2
        '
        'RadioArticulo
        '
        Me.RadioArticulo.AutoSize = True
        Me.RadioArticulo.Location = New System.Drawing.Point(181, 19)
        Me.RadioArticulo.Name = "RadioArticulo"
        Me.RadioArticulo.Size = New System.Drawing.Size(79, 24)
        Me.RadioArticulo.TabIndex = 1
        Me.RadioArticulo.TabStop = True
        Me.RadioArticulo.Text = "Articulo"
        Me.RadioArticulo.UseVisualStyleBackColor = True
        '
        'RadioProveedor
        '
        Me.RadioProveedor.AutoSize = True
        Me.RadioProveedor.Location = New System.Drawing.Point(16, 19)
        Me.RadioProveedor.Name = "RadioProveedor"
        Me.RadioProveedor.Size = New System.Drawing.Size(95, 24)
        Me.RadioProveedor.TabIndex = 0
        Me.RadioProveedor.TabStop = True
        Me.RadioProveedor.Text = "Proveedor"
        Me.RadioProveedor.UseVisualStyleBackColor = True
        '
        'DataGridBusquedaCodigo
        '
        Me.DataGridBusquedaCodigo.AllowUserToAddRows = False
        Me.DataGridBusquedaCodigo.AllowUserToDeleteRows = False
        Me.DataGridBusquedaCodigo.AllowUserToOrderColumns = True
        Me.DataGridBusquedaCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaCodigo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaCodigo.Location = New System.Drawing.Point(1161, 162)
        Me.DataGridBusquedaCodigo.Name = "DataGridBusquedaCodigo"
        Me.DataGridBusquedaCodigo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaCodigo.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaCodigo.TabIndex = 114
        '
        'DataGridDetalles
        '
        Me.DataGridDetalles.AllowUserToAddRows = False
        Me.DataGridDetalles.AllowUserToDeleteRows = False
        Me.DataGridDetalles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridDetalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridDetalles.Location = New System.Drawing.Point(1161, 199)
        Me.DataGridDetalles.Name = "DataGridDetalles"
        Me.DataGridDetalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridDetalles.Size = New System.Drawing.Size(30, 20)
        Me.DataGridDetalles.TabIndex = 158
        '
        'txtDetalleArticulo
        '
        Me.txtDetalleArticulo.AccessibleName = "1"
        Me.txtDetalleArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetalleArticulo.Location = New System.Drawing.Point(529, 252)
        Me.txtDetalleArticulo.Name = "txtDetalleArticulo"
        Me.txtDetalleArticulo.Size = New System.Drawing.Size(11, 29)
        Me.txtDetalleArticulo.TabIndex = 159
        Me.txtDetalleArticulo.Tag = "Nombre Articulo"
        Me.txtDetalleArticulo.Visible = False
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(177, 604)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(13, 13)
        Me.lblPorcentaje.TabIndex = 161
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Location = New System.Drawing.Point(201, 602)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(771, 15)
        Me.ProgressBarAreas.TabIndex = 160
        Me.ProgressBarAreas.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblFolio)
        Me.GroupBox1.Controls.Add(Me.CheckBusquedaPedido)
        Me.GroupBox1.Controls.Add(Me.btnBuscarPedido)
        Me.GroupBox1.Controls.Add(Me.ComboFolio)
        Me.GroupBox1.Controls.Add(Me.DateTimePedido)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 105)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(442, 87)
        Me.GroupBox1.TabIndex = 162
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Busqueda de Pedidos"
        '
        'lblFolio
        '
        Me.lblFolio.AutoSize = True
        Me.lblFolio.Location = New System.Drawing.Point(23, 57)
        Me.lblFolio.Name = "lblFolio"
        Me.lblFolio.Size = New System.Drawing.Size(0, 21)
        Me.lblFolio.TabIndex = 4
        '
        'CheckBusquedaPedido
        '
        Me.CheckBusquedaPedido.AutoSize = True
        Me.CheckBusquedaPedido.Location = New System.Drawing.Point(9, 30)
        Me.CheckBusquedaPedido.Name = "CheckBusquedaPedido"
        Me.CheckBusquedaPedido.Size = New System.Drawing.Size(15, 14)
        Me.CheckBusquedaPedido.TabIndex = 3
        Me.CheckBusquedaPedido.UseVisualStyleBackColor = True
        '
        'btnBuscarPedido
        '
        Me.btnBuscarPedido.Enabled = False
        Me.btnBuscarPedido.Location = New System.Drawing.Point(331, 23)
        Me.btnBuscarPedido.Name = "btnBuscarPedido"
        Me.btnBuscarPedido.Size = New System.Drawing.Size(100, 58)
        Me.btnBuscarPedido.TabIndex = 2
        Me.btnBuscarPedido.Text = "Mostrar"
        Me.btnBuscarPedido.UseVisualStyleBackColor = True
        '
        'ComboFolio
        '
        Me.ComboFolio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFolio.FormattingEnabled = True
        Me.ComboFolio.Location = New System.Drawing.Point(167, 54)
        Me.ComboFolio.Name = "ComboFolio"
        Me.ComboFolio.Size = New System.Drawing.Size(147, 29)
        Me.ComboFolio.TabIndex = 1
        '
        'DateTimePedido
        '
        Me.DateTimePedido.Location = New System.Drawing.Point(27, 23)
        Me.DateTimePedido.Name = "DateTimePedido"
        Me.DateTimePedido.Size = New System.Drawing.Size(287, 29)
        Me.DateTimePedido.TabIndex = 0
        '
        'FormPedidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1158, 626)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarAreas)
        Me.Controls.Add(Me.DataGridDetalles)
        Me.Controls.Add(Me.DataGridBusquedaCodigo)
        Me.Controls.Add(Me.GroupBusqueda)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DataGridPedido)
        Me.Controls.Add(Me.txtDetalleArticulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormPedidos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Pedidos a Proveedor"
        CType(Me.DataGridPedido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBusqueda.ResumeLayout(False)
        Me.GroupBusqueda.PerformLayout()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDetalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridPedido As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBusqueda As System.Windows.Forms.GroupBox
    Friend WithEvents txtBusqueda As System.Windows.Forms.TextBox
    Friend WithEvents RadioArticulo As System.Windows.Forms.RadioButton
    Friend WithEvents RadioProveedor As System.Windows.Forms.RadioButton
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents DataGridBusquedaCodigo As System.Windows.Forms.DataGridView
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents DataGridDetalles As System.Windows.Forms.DataGridView
    Friend WithEvents txtDetalleArticulo As System.Windows.Forms.TextBox
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboFolio As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePedido As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnBuscarPedido As System.Windows.Forms.Button
    Friend WithEvents CheckBusquedaPedido As System.Windows.Forms.CheckBox
    Friend WithEvents lblFolio As System.Windows.Forms.Label
    Friend WithEvents ID_PROVEEDOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PROVEEDOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents INVENTARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MINIMO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PRESENTACION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TIPOARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OTROSPROVEEDORES As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents MODIFICADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PROVEEDORCAMBIO As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
