<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReporteCuentasPagadas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormReporteCuentasPagadas))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.DataGridCuentasPagadas = New System.Windows.Forms.DataGridView()
        Me.FECHA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PROVEEDOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FACTURA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUBTOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DESCUENTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ANTICIPO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Costo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GASTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FECHAPAGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.USUARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblIDProveedor = New System.Windows.Forms.Label()
        Me.txtProveedor = New System.Windows.Forms.TextBox()
        Me.btnBusquedaProveedor = New System.Windows.Forms.Button()
        Me.CheckResumido = New System.Windows.Forms.CheckBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.DateFin = New System.Windows.Forms.DateTimePicker()
        Me.DateInicio = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.DataResumido = New System.Windows.Forms.DataGridView()
        Me.PROVEEDORRESUMIDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUBTOTALRESUMIDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DESCUENTORESUMIDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IVARESUMIDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALRESUMIDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.costo2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gasto2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridBusquedaProveedor = New System.Windows.Forms.DataGridView()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridCuentasPagadas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataResumido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridBusquedaProveedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(1124, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 183
        Me.PictureBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-3, 110)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1340, 5)
        Me.Panel2.TabIndex = 182
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-3, 98)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1353, 13)
        Me.Panel1.TabIndex = 181
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-6, 1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1442, 110)
        Me.ToolStrip.TabIndex = 180
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(69, 107)
        Me.TSExcel.Text = "Excel"
        Me.TSExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSExcel.ToolTipText = "Exportar información en pantalla a Excel"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = Global.WindowsApplication1.My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 107)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'DataGridCuentasPagadas
        '
        Me.DataGridCuentasPagadas.AllowUserToAddRows = False
        Me.DataGridCuentasPagadas.AllowUserToDeleteRows = False
        Me.DataGridCuentasPagadas.AllowUserToResizeRows = False
        Me.DataGridCuentasPagadas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridCuentasPagadas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FECHA, Me.PROVEEDOR, Me.FACTURA, Me.SUBTOTAL, Me.DESCUENTO, Me.IVA, Me.TOTAL, Me.ANTICIPO, Me.Costo, Me.GASTO, Me.FECHAPAGO, Me.USUARIO})
        Me.DataGridCuentasPagadas.Location = New System.Drawing.Point(0, 195)
        Me.DataGridCuentasPagadas.Name = "DataGridCuentasPagadas"
        Me.DataGridCuentasPagadas.ReadOnly = True
        Me.DataGridCuentasPagadas.RowHeadersVisible = False
        Me.DataGridCuentasPagadas.RowTemplate.DividerHeight = 2
        Me.DataGridCuentasPagadas.RowTemplate.Height = 30
        Me.DataGridCuentasPagadas.Size = New System.Drawing.Size(1256, 452)
        Me.DataGridCuentasPagadas.TabIndex = 184
        '
        'FECHA
        '
        Me.FECHA.DataPropertyName = "FECHA"
        Me.FECHA.HeaderText = "FECHA"
        Me.FECHA.Name = "FECHA"
        Me.FECHA.ReadOnly = True
        Me.FECHA.Width = 130
        '
        'PROVEEDOR
        '
        Me.PROVEEDOR.DataPropertyName = "PROVEEDOR"
        Me.PROVEEDOR.HeaderText = "PROVEEDOR"
        Me.PROVEEDOR.Name = "PROVEEDOR"
        Me.PROVEEDOR.ReadOnly = True
        Me.PROVEEDOR.Width = 230
        '
        'FACTURA
        '
        Me.FACTURA.DataPropertyName = "FACTURA"
        Me.FACTURA.HeaderText = "FACTURA"
        Me.FACTURA.Name = "FACTURA"
        Me.FACTURA.ReadOnly = True
        '
        'SUBTOTAL
        '
        Me.SUBTOTAL.DataPropertyName = "SUBTOTAL"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUBTOTAL.DefaultCellStyle = DataGridViewCellStyle1
        Me.SUBTOTAL.HeaderText = "SUBTOTAL"
        Me.SUBTOTAL.Name = "SUBTOTAL"
        Me.SUBTOTAL.ReadOnly = True
        Me.SUBTOTAL.Width = 80
        '
        'DESCUENTO
        '
        Me.DESCUENTO.DataPropertyName = "DESCUENTO"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DESCUENTO.DefaultCellStyle = DataGridViewCellStyle4
        Me.DESCUENTO.HeaderText = "DESCUENTO"
        Me.DESCUENTO.Name = "DESCUENTO"
        Me.DESCUENTO.ReadOnly = True
        Me.DESCUENTO.Width = 90
        '
        'IVA
        '
        Me.IVA.DataPropertyName = "IVA"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.IVA.DefaultCellStyle = DataGridViewCellStyle5
        Me.IVA.HeaderText = "IVA"
        Me.IVA.Name = "IVA"
        Me.IVA.ReadOnly = True
        Me.IVA.Width = 70
        '
        'TOTAL
        '
        Me.TOTAL.DataPropertyName = "TOTAL"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL.DefaultCellStyle = DataGridViewCellStyle6
        Me.TOTAL.HeaderText = "TOTAL"
        Me.TOTAL.Name = "TOTAL"
        Me.TOTAL.ReadOnly = True
        Me.TOTAL.Width = 90
        '
        'ANTICIPO
        '
        Me.ANTICIPO.DataPropertyName = "ANTICIPO"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ANTICIPO.DefaultCellStyle = DataGridViewCellStyle7
        Me.ANTICIPO.HeaderText = "ANTICIPO"
        Me.ANTICIPO.Name = "ANTICIPO"
        Me.ANTICIPO.ReadOnly = True
        Me.ANTICIPO.Width = 80
        '
        'Costo
        '
        Me.Costo.HeaderText = "COSTO"
        Me.Costo.Name = "Costo"
        Me.Costo.ReadOnly = True
        Me.Costo.Width = 80
        '
        'GASTO
        '
        Me.GASTO.HeaderText = "GASTO"
        Me.GASTO.Name = "GASTO"
        Me.GASTO.ReadOnly = True
        Me.GASTO.Width = 80
        '
        'FECHAPAGO
        '
        Me.FECHAPAGO.DataPropertyName = "FECHAPAGO"
        Me.FECHAPAGO.HeaderText = "FECHAPAGO"
        Me.FECHAPAGO.Name = "FECHAPAGO"
        Me.FECHAPAGO.ReadOnly = True
        Me.FECHAPAGO.Width = 130
        '
        'USUARIO
        '
        Me.USUARIO.HeaderText = "USUARIO"
        Me.USUARIO.Name = "USUARIO"
        Me.USUARIO.ReadOnly = True
        Me.USUARIO.Width = 90
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblIDProveedor)
        Me.GroupBox1.Controls.Add(Me.txtProveedor)
        Me.GroupBox1.Controls.Add(Me.btnBusquedaProveedor)
        Me.GroupBox1.Controls.Add(Me.CheckResumido)
        Me.GroupBox1.Controls.Add(Me.btnBuscar)
        Me.GroupBox1.Controls.Add(Me.DateFin)
        Me.GroupBox1.Controls.Add(Me.DateInicio)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 121)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1249, 70)
        Me.GroupBox1.TabIndex = 185
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filtrar Busqueda de Pago"
        '
        'lblIDProveedor
        '
        Me.lblIDProveedor.AutoSize = True
        Me.lblIDProveedor.Location = New System.Drawing.Point(900, 50)
        Me.lblIDProveedor.Name = "lblIDProveedor"
        Me.lblIDProveedor.Size = New System.Drawing.Size(0, 13)
        Me.lblIDProveedor.TabIndex = 186
        Me.lblIDProveedor.Visible = False
        '
        'txtProveedor
        '
        Me.txtProveedor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProveedor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProveedor.Location = New System.Drawing.Point(738, 22)
        Me.txtProveedor.Name = "txtProveedor"
        Me.txtProveedor.Size = New System.Drawing.Size(162, 29)
        Me.txtProveedor.TabIndex = 184
        Me.txtProveedor.Tag = "Nombre Articulo"
        '
        'btnBusquedaProveedor
        '
        Me.btnBusquedaProveedor.BackgroundImage = CType(resources.GetObject("btnBusquedaProveedor.BackgroundImage"), System.Drawing.Image)
        Me.btnBusquedaProveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBusquedaProveedor.Location = New System.Drawing.Point(902, 22)
        Me.btnBusquedaProveedor.Name = "btnBusquedaProveedor"
        Me.btnBusquedaProveedor.Size = New System.Drawing.Size(45, 29)
        Me.btnBusquedaProveedor.TabIndex = 185
        Me.btnBusquedaProveedor.TabStop = False
        Me.btnBusquedaProveedor.UseVisualStyleBackColor = True
        '
        'CheckResumido
        '
        Me.CheckResumido.AutoSize = True
        Me.CheckResumido.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckResumido.Location = New System.Drawing.Point(950, 25)
        Me.CheckResumido.Name = "CheckResumido"
        Me.CheckResumido.Size = New System.Drawing.Size(98, 24)
        Me.CheckResumido.TabIndex = 181
        Me.CheckResumido.Text = "Resumido"
        Me.CheckResumido.UseVisualStyleBackColor = True
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(1147, 16)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(98, 38)
        Me.btnBuscar.TabIndex = 180
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'DateFin
        '
        Me.DateFin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFin.Location = New System.Drawing.Point(372, 21)
        Me.DateFin.Name = "DateFin"
        Me.DateFin.Size = New System.Drawing.Size(277, 29)
        Me.DateFin.TabIndex = 1
        '
        'DateInicio
        '
        Me.DateInicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateInicio.Location = New System.Drawing.Point(54, 22)
        Me.DateInicio.Name = "DateInicio"
        Me.DateInicio.Size = New System.Drawing.Size(279, 29)
        Me.DateInicio.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(339, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 21)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Fin:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 21)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Inicio:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(657, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 20)
        Me.Label3.TabIndex = 187
        Me.Label3.Text = "Proveedor"
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(5, 653)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(13, 13)
        Me.lblPorcentaje.TabIndex = 195
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Location = New System.Drawing.Point(30, 652)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(1128, 13)
        Me.ProgressBarAreas.TabIndex = 194
        Me.ProgressBarAreas.Visible = False
        '
        'DataResumido
        '
        Me.DataResumido.AllowUserToAddRows = False
        Me.DataResumido.AllowUserToDeleteRows = False
        Me.DataResumido.AllowUserToResizeColumns = False
        Me.DataResumido.AllowUserToResizeRows = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataResumido.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DataResumido.ColumnHeadersHeight = 35
        Me.DataResumido.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PROVEEDORRESUMIDO, Me.SUBTOTALRESUMIDO, Me.DESCUENTORESUMIDO, Me.IVARESUMIDO, Me.TOTALRESUMIDO, Me.costo2, Me.gasto2})
        Me.DataResumido.Location = New System.Drawing.Point(0, 195)
        Me.DataResumido.Name = "DataResumido"
        Me.DataResumido.ReadOnly = True
        Me.DataResumido.RowHeadersVisible = False
        Me.DataResumido.RowTemplate.DividerHeight = 2
        Me.DataResumido.RowTemplate.Height = 30
        Me.DataResumido.Size = New System.Drawing.Size(1163, 452)
        Me.DataResumido.TabIndex = 196
        '
        'PROVEEDORRESUMIDO
        '
        Me.PROVEEDORRESUMIDO.DataPropertyName = "PROVEEDOR"
        Me.PROVEEDORRESUMIDO.HeaderText = "PROVEEDOR"
        Me.PROVEEDORRESUMIDO.Name = "PROVEEDORRESUMIDO"
        Me.PROVEEDORRESUMIDO.ReadOnly = True
        Me.PROVEEDORRESUMIDO.Width = 350
        '
        'SUBTOTALRESUMIDO
        '
        Me.SUBTOTALRESUMIDO.DataPropertyName = "SUBTOTAL"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUBTOTALRESUMIDO.DefaultCellStyle = DataGridViewCellStyle2
        Me.SUBTOTALRESUMIDO.HeaderText = "SUBTOTAL"
        Me.SUBTOTALRESUMIDO.Name = "SUBTOTALRESUMIDO"
        Me.SUBTOTALRESUMIDO.ReadOnly = True
        Me.SUBTOTALRESUMIDO.Width = 150
        '
        'DESCUENTORESUMIDO
        '
        Me.DESCUENTORESUMIDO.DataPropertyName = "DESCUENTO"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DESCUENTORESUMIDO.DefaultCellStyle = DataGridViewCellStyle3
        Me.DESCUENTORESUMIDO.HeaderText = "DESCUENTO"
        Me.DESCUENTORESUMIDO.Name = "DESCUENTORESUMIDO"
        Me.DESCUENTORESUMIDO.ReadOnly = True
        Me.DESCUENTORESUMIDO.Width = 150
        '
        'IVARESUMIDO
        '
        Me.IVARESUMIDO.DataPropertyName = "IVA"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.IVARESUMIDO.DefaultCellStyle = DataGridViewCellStyle9
        Me.IVARESUMIDO.HeaderText = "IVA"
        Me.IVARESUMIDO.Name = "IVARESUMIDO"
        Me.IVARESUMIDO.ReadOnly = True
        Me.IVARESUMIDO.Width = 150
        '
        'TOTALRESUMIDO
        '
        Me.TOTALRESUMIDO.DataPropertyName = "TOTAL"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALRESUMIDO.DefaultCellStyle = DataGridViewCellStyle10
        Me.TOTALRESUMIDO.HeaderText = "TOTAL"
        Me.TOTALRESUMIDO.Name = "TOTALRESUMIDO"
        Me.TOTALRESUMIDO.ReadOnly = True
        Me.TOTALRESUMIDO.Width = 150
        '
        'costo2
        '
        Me.costo2.HeaderText = "COSTO"
        Me.costo2.Name = "costo2"
        Me.costo2.ReadOnly = True
        '
        'gasto2
        '
        Me.gasto2.HeaderText = "GASTO"
        Me.gasto2.Name = "gasto2"
        Me.gasto2.ReadOnly = True
        '
        'DataGridBusquedaProveedor
        '
        Me.DataGridBusquedaProveedor.AllowUserToAddRows = False
        Me.DataGridBusquedaProveedor.AllowUserToDeleteRows = False
        Me.DataGridBusquedaProveedor.AllowUserToOrderColumns = True
        Me.DataGridBusquedaProveedor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaProveedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaProveedor.Location = New System.Drawing.Point(1294, 147)
        Me.DataGridBusquedaProveedor.Name = "DataGridBusquedaProveedor"
        Me.DataGridBusquedaProveedor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaProveedor.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaProveedor.TabIndex = 197
        '
        'FormReporteCuentasPagadas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1262, 671)
        Me.ControlBox = False
        Me.Controls.Add(Me.DataGridBusquedaProveedor)
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarAreas)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DataGridCuentasPagadas)
        Me.Controls.Add(Me.DataResumido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormReporteCuentasPagadas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte de Cuentas Pagadas"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridCuentasPagadas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataResumido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridBusquedaProveedor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridCuentasPagadas As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DateFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents CheckResumido As System.Windows.Forms.CheckBox
    Friend WithEvents DataResumido As System.Windows.Forms.DataGridView
    Friend WithEvents txtProveedor As System.Windows.Forms.TextBox
    Friend WithEvents btnBusquedaProveedor As System.Windows.Forms.Button
    Friend WithEvents lblIDProveedor As System.Windows.Forms.Label
    Friend WithEvents DataGridBusquedaProveedor As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FECHA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PROVEEDOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FACTURA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUBTOTAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DESCUENTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ANTICIPO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Costo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GASTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FECHAPAGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents USUARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PROVEEDORRESUMIDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUBTOTALRESUMIDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DESCUENTORESUMIDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IVARESUMIDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTALRESUMIDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents costo2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gasto2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
