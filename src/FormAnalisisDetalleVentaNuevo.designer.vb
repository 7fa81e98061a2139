Partial Class FormAnalisisDetalleVentaNuevo
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAnalisisDetalleVentaNuevo))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSImprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSImprimirTodo = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DateTimeFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.ComboSucursal = New System.Windows.Forms.ComboBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.CheckPorTicket = New System.Windows.Forms.CheckBox()
        Me.DateTimeFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCorte = New System.Windows.Forms.Label()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DataGridAnalisisVenta = New System.Windows.Forms.DataGridView()
        Me.DataGridporTicket = New System.Windows.Forms.DataGridView()
        Me.TICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MOSTRADORTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MOSTRADORTARJETATICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONOTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONOTARJETATICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONO_APP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONOTARJETAAPP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONOTARJETACOMISIONAPP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONSUMOTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONSUMOTARJETATICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TODOPAGADOTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TODOPAGADOTARJETATICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CORTESIATICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ESTADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSALDETALLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VENTATOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CORTESIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VENTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MOSTRADOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MOSTRADORTARJETA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONOTARJETA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TelefonoAPP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONOAPPTARJETA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONOAPPCOMISION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONSUMO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONSUMOTARJETA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TODOPAGADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TODOPAGADOSUC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TODOPAGADOTARJETA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TODOPAGADOTARJETASUC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CORTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridAnalisisVenta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridporTicket, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(930, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 188
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-7, 94)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1183, 13)
        Me.Panel1.TabIndex = 182
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSImprimir, Me.TSImprimirTodo, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-10, -3)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1183, 110)
        Me.ToolStrip.TabIndex = 181
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSImprimir
        '
        Me.TSImprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSImprimir.Image = CType(resources.GetObject("TSImprimir.Image"), System.Drawing.Image)
        Me.TSImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSImprimir.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSImprimir.Name = "TSImprimir"
        Me.TSImprimir.Size = New System.Drawing.Size(79, 107)
        Me.TSImprimir.Text = "Imprimir"
        Me.TSImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSImprimir.ToolTipText = "Modificar Registro"
        '
        'TSImprimirTodo
        '
        Me.TSImprimirTodo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSImprimirTodo.Image = CType(resources.GetObject("TSImprimirTodo.Image"), System.Drawing.Image)
        Me.TSImprimirTodo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSImprimirTodo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSImprimirTodo.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSImprimirTodo.Name = "TSImprimirTodo"
        Me.TSImprimirTodo.Size = New System.Drawing.Size(97, 107)
        Me.TSImprimirTodo.Text = "Imprimir Todo"
        Me.TSImprimirTodo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSImprimirTodo.ToolTipText = "Imprimir Todos los Reportes"
        Me.TSImprimirTodo.Visible = False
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
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 107)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DateTimeFechaFin)
        Me.GroupBox1.Controls.Add(Me.ComboSucursal)
        Me.GroupBox1.Controls.Add(Me.btnBuscar)
        Me.GroupBox1.Controls.Add(Me.CheckPorTicket)
        Me.GroupBox1.Controls.Add(Me.DateTimeFecha)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(-5, 113)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1060, 58)
        Me.GroupBox1.TabIndex = 189
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filtrar Busqueda"
        '
        'DateTimeFechaFin
        '
        Me.DateTimeFechaFin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimeFechaFin.Location = New System.Drawing.Point(334, 22)
        Me.DateTimeFechaFin.Name = "DateTimeFechaFin"
        Me.DateTimeFechaFin.Size = New System.Drawing.Size(263, 29)
        Me.DateTimeFechaFin.TabIndex = 179
        '
        'ComboSucursal
        '
        Me.ComboSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboSucursal.FormattingEnabled = True
        Me.ComboSucursal.Location = New System.Drawing.Point(699, 19)
        Me.ComboSucursal.Name = "ComboSucursal"
        Me.ComboSucursal.Size = New System.Drawing.Size(260, 29)
        Me.ComboSucursal.TabIndex = 153
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(965, 17)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(90, 36)
        Me.btnBuscar.TabIndex = 178
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'CheckPorTicket
        '
        Me.CheckPorTicket.AutoSize = True
        Me.CheckPorTicket.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckPorTicket.Location = New System.Drawing.Point(607, 22)
        Me.CheckPorTicket.Name = "CheckPorTicket"
        Me.CheckPorTicket.Size = New System.Drawing.Size(93, 25)
        Me.CheckPorTicket.TabIndex = 159
        Me.CheckPorTicket.Text = "Por ticket"
        Me.CheckPorTicket.UseVisualStyleBackColor = True
        '
        'DateTimeFecha
        '
        Me.DateTimeFecha.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimeFecha.Location = New System.Drawing.Point(65, 22)
        Me.DateTimeFecha.Name = "DateTimeFecha"
        Me.DateTimeFecha.Size = New System.Drawing.Size(263, 29)
        Me.DateTimeFecha.TabIndex = 155
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 21)
        Me.Label2.TabIndex = 156
        Me.Label2.Text = "Fecha"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(629, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 21)
        Me.Label1.TabIndex = 154
        Me.Label1.Text = "Sucursal:"
        '
        'lblCorte
        '
        Me.lblCorte.AutoSize = True
        Me.lblCorte.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCorte.Location = New System.Drawing.Point(8, 177)
        Me.lblCorte.Name = "lblCorte"
        Me.lblCorte.Size = New System.Drawing.Size(0, 13)
        Me.lblCorte.TabIndex = 187
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(4, 624)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(13, 13)
        Me.lblPorcentaje.TabIndex = 185
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Location = New System.Drawing.Point(28, 624)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(959, 13)
        Me.ProgressBarAreas.TabIndex = 184
        Me.ProgressBarAreas.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-7, 106)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1183, 5)
        Me.Panel2.TabIndex = 183
        '
        'DataGridAnalisisVenta
        '
        Me.DataGridAnalisisVenta.AllowUserToAddRows = False
        Me.DataGridAnalisisVenta.AllowUserToDeleteRows = False
        Me.DataGridAnalisisVenta.AllowUserToResizeColumns = False
        Me.DataGridAnalisisVenta.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridAnalisisVenta.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridAnalisisVenta.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridAnalisisVenta.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridAnalisisVenta.ColumnHeadersHeight = 38
        Me.DataGridAnalisisVenta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SUCURSALDETALLE, Me.VENTATOTAL, Me.CORTESIA, Me.VENTA, Me.MOSTRADOR, Me.MOSTRADORTARJETA, Me.TELEFONO, Me.TELEFONOTARJETA, Me.TelefonoAPP, Me.TELEFONOAPPTARJETA, Me.TELEFONOAPPCOMISION, Me.CONSUMO, Me.CONSUMOTARJETA, Me.TODOPAGADO, Me.TODOPAGADOSUC, Me.TODOPAGADOTARJETA, Me.TODOPAGADOTARJETASUC, Me.CORTE})
        Me.DataGridAnalisisVenta.Location = New System.Drawing.Point(0, 196)
        Me.DataGridAnalisisVenta.Name = "DataGridAnalisisVenta"
        Me.DataGridAnalisisVenta.ReadOnly = True
        Me.DataGridAnalisisVenta.RowHeadersVisible = False
        Me.DataGridAnalisisVenta.RowTemplate.DividerHeight = 1
        Me.DataGridAnalisisVenta.RowTemplate.Height = 30
        Me.DataGridAnalisisVenta.Size = New System.Drawing.Size(1059, 402)
        Me.DataGridAnalisisVenta.TabIndex = 180
        '
        'DataGridporTicket
        '
        Me.DataGridporTicket.AllowUserToAddRows = False
        Me.DataGridporTicket.AllowUserToDeleteRows = False
        Me.DataGridporTicket.AllowUserToResizeRows = False
        Me.DataGridporTicket.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridporTicket.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TICKET, Me.MOSTRADORTICKET, Me.MOSTRADORTARJETATICKET, Me.TELEFONOTICKET, Me.TELEFONOTARJETATICKET, Me.TELEFONO_APP, Me.TELEFONOTARJETAAPP, Me.TELEFONOTARJETACOMISIONAPP, Me.CONSUMOTICKET, Me.CONSUMOTARJETATICKET, Me.TODOPAGADOTICKET, Me.TODOPAGADOTARJETATICKET, Me.CORTESIATICKET, Me.ESTADO})
        Me.DataGridporTicket.Location = New System.Drawing.Point(0, 196)
        Me.DataGridporTicket.Name = "DataGridporTicket"
        Me.DataGridporTicket.ReadOnly = True
        Me.DataGridporTicket.RowHeadersVisible = False
        Me.DataGridporTicket.RowTemplate.DividerHeight = 1
        Me.DataGridporTicket.RowTemplate.Height = 25
        Me.DataGridporTicket.Size = New System.Drawing.Size(1059, 402)
        Me.DataGridporTicket.TabIndex = 186
        '
        'TICKET
        '
        Me.TICKET.DataPropertyName = "FOLIO"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TICKET.DefaultCellStyle = DataGridViewCellStyle42
        Me.TICKET.HeaderText = "TICKET"
        Me.TICKET.Name = "TICKET"
        Me.TICKET.ReadOnly = True
        Me.TICKET.Width = 130
        '
        'MOSTRADORTICKET
        '
        Me.MOSTRADORTICKET.DataPropertyName = "MOSTRADOR"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MOSTRADORTICKET.DefaultCellStyle = DataGridViewCellStyle43
        Me.MOSTRADORTICKET.HeaderText = "MOSTRADOR"
        Me.MOSTRADORTICKET.Name = "MOSTRADORTICKET"
        Me.MOSTRADORTICKET.ReadOnly = True
        Me.MOSTRADORTICKET.Width = 130
        '
        'MOSTRADORTARJETATICKET
        '
        Me.MOSTRADORTARJETATICKET.DataPropertyName = "MOSTRADORTARJETA"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MOSTRADORTARJETATICKET.DefaultCellStyle = DataGridViewCellStyle44
        Me.MOSTRADORTARJETATICKET.HeaderText = "MOSTRADOR TARJETA"
        Me.MOSTRADORTARJETATICKET.Name = "MOSTRADORTARJETATICKET"
        Me.MOSTRADORTARJETATICKET.ReadOnly = True
        '
        'TELEFONOTICKET
        '
        Me.TELEFONOTICKET.DataPropertyName = "TELEFONO"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TELEFONOTICKET.DefaultCellStyle = DataGridViewCellStyle45
        Me.TELEFONOTICKET.HeaderText = "TELEFONO"
        Me.TELEFONOTICKET.Name = "TELEFONOTICKET"
        Me.TELEFONOTICKET.ReadOnly = True
        Me.TELEFONOTICKET.Width = 130
        '
        'TELEFONOTARJETATICKET
        '
        Me.TELEFONOTARJETATICKET.DataPropertyName = "TELEFONOTARJETA"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TELEFONOTARJETATICKET.DefaultCellStyle = DataGridViewCellStyle46
        Me.TELEFONOTARJETATICKET.HeaderText = "TELEFONO TARJETA"
        Me.TELEFONOTARJETATICKET.Name = "TELEFONOTARJETATICKET"
        Me.TELEFONOTARJETATICKET.ReadOnly = True
        '
        'TELEFONO_APP
        '
        Me.TELEFONO_APP.DataPropertyName = "TELEFONOAPP"
        Me.TELEFONO_APP.HeaderText = "APLICACIÓN"
        Me.TELEFONO_APP.Name = "TELEFONO_APP"
        Me.TELEFONO_APP.ReadOnly = True
        Me.TELEFONO_APP.Visible = False
        '
        'TELEFONOTARJETAAPP
        '
        Me.TELEFONOTARJETAAPP.DataPropertyName = "TELEFONOAPPTARJETA"
        Me.TELEFONOTARJETAAPP.HeaderText = "APP TARJETA"
        Me.TELEFONOTARJETAAPP.Name = "TELEFONOTARJETAAPP"
        Me.TELEFONOTARJETAAPP.ReadOnly = True
        '
        'TELEFONOTARJETACOMISIONAPP
        '
        Me.TELEFONOTARJETACOMISIONAPP.DataPropertyName = "TELEFONOAPPCOMISION"
        Me.TELEFONOTARJETACOMISIONAPP.HeaderText = "APP COMISION"
        Me.TELEFONOTARJETACOMISIONAPP.Name = "TELEFONOTARJETACOMISIONAPP"
        Me.TELEFONOTARJETACOMISIONAPP.ReadOnly = True
        '
        'CONSUMOTICKET
        '
        Me.CONSUMOTICKET.DataPropertyName = "CONSUMO"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CONSUMOTICKET.DefaultCellStyle = DataGridViewCellStyle15
        Me.CONSUMOTICKET.HeaderText = "CONSUMO"
        Me.CONSUMOTICKET.Name = "CONSUMOTICKET"
        Me.CONSUMOTICKET.ReadOnly = True
        Me.CONSUMOTICKET.Width = 130
        '
        'CONSUMOTARJETATICKET
        '
        Me.CONSUMOTARJETATICKET.DataPropertyName = "CONSUMOTARJETA"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CONSUMOTARJETATICKET.DefaultCellStyle = DataGridViewCellStyle16
        Me.CONSUMOTARJETATICKET.HeaderText = "CONSUMO TARJETA"
        Me.CONSUMOTARJETATICKET.Name = "CONSUMOTARJETATICKET"
        Me.CONSUMOTARJETATICKET.ReadOnly = True
        '
        'TODOPAGADOTICKET
        '
        Me.TODOPAGADOTICKET.DataPropertyName = "TODOPAGADO"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TODOPAGADOTICKET.DefaultCellStyle = DataGridViewCellStyle17
        Me.TODOPAGADOTICKET.HeaderText = "TODOPAGADO"
        Me.TODOPAGADOTICKET.Name = "TODOPAGADOTICKET"
        Me.TODOPAGADOTICKET.ReadOnly = True
        Me.TODOPAGADOTICKET.Width = 130
        '
        'TODOPAGADOTARJETATICKET
        '
        Me.TODOPAGADOTARJETATICKET.DataPropertyName = "TODOPAGADOTARJETA"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TODOPAGADOTARJETATICKET.DefaultCellStyle = DataGridViewCellStyle18
        Me.TODOPAGADOTARJETATICKET.HeaderText = "TODOPAGADO TARJETA"
        Me.TODOPAGADOTARJETATICKET.Name = "TODOPAGADOTARJETATICKET"
        Me.TODOPAGADOTARJETATICKET.ReadOnly = True
        '
        'CORTESIATICKET
        '
        Me.CORTESIATICKET.DataPropertyName = "CORTESIA"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CORTESIATICKET.DefaultCellStyle = DataGridViewCellStyle19
        Me.CORTESIATICKET.HeaderText = "CORTESIA"
        Me.CORTESIATICKET.Name = "CORTESIATICKET"
        Me.CORTESIATICKET.ReadOnly = True
        '
        'ESTADO
        '
        Me.ESTADO.DataPropertyName = "ESTADO"
        Me.ESTADO.HeaderText = "ESTADO"
        Me.ESTADO.Name = "ESTADO"
        Me.ESTADO.ReadOnly = True
        '
        'SUCURSALDETALLE
        '
        Me.SUCURSALDETALLE.DataPropertyName = "SUCURSALDETALLE"
        Me.SUCURSALDETALLE.HeaderText = "SUCURSAL"
        Me.SUCURSALDETALLE.Name = "SUCURSALDETALLE"
        Me.SUCURSALDETALLE.ReadOnly = True
        Me.SUCURSALDETALLE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SUCURSALDETALLE.Width = 200
        '
        'VENTATOTAL
        '
        Me.VENTATOTAL.DataPropertyName = "ventaTotal"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VENTATOTAL.DefaultCellStyle = DataGridViewCellStyle20
        Me.VENTATOTAL.HeaderText = "VENTATOTAL"
        Me.VENTATOTAL.Name = "VENTATOTAL"
        Me.VENTATOTAL.ReadOnly = True
        Me.VENTATOTAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.VENTATOTAL.Width = 85
        '
        'CORTESIA
        '
        Me.CORTESIA.DataPropertyName = "Cortesia"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CORTESIA.DefaultCellStyle = DataGridViewCellStyle21
        Me.CORTESIA.HeaderText = "CORTESIA"
        Me.CORTESIA.Name = "CORTESIA"
        Me.CORTESIA.ReadOnly = True
        Me.CORTESIA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CORTESIA.Width = 85
        '
        'VENTA
        '
        Me.VENTA.DataPropertyName = "VENTA"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VENTA.DefaultCellStyle = DataGridViewCellStyle22
        Me.VENTA.HeaderText = "VENTA"
        Me.VENTA.Name = "VENTA"
        Me.VENTA.ReadOnly = True
        '
        'MOSTRADOR
        '
        Me.MOSTRADOR.DataPropertyName = "Mostrador"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MOSTRADOR.DefaultCellStyle = DataGridViewCellStyle23
        Me.MOSTRADOR.HeaderText = "MOSTRADOR"
        Me.MOSTRADOR.Name = "MOSTRADOR"
        Me.MOSTRADOR.ReadOnly = True
        Me.MOSTRADOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MOSTRADOR.Width = 85
        '
        'MOSTRADORTARJETA
        '
        Me.MOSTRADORTARJETA.DataPropertyName = "MOSTRADORTARJETA"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MOSTRADORTARJETA.DefaultCellStyle = DataGridViewCellStyle24
        Me.MOSTRADORTARJETA.HeaderText = "MOSTRADOR TARJETA"
        Me.MOSTRADORTARJETA.Name = "MOSTRADORTARJETA"
        Me.MOSTRADORTARJETA.ReadOnly = True
        Me.MOSTRADORTARJETA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MOSTRADORTARJETA.Width = 85
        '
        'TELEFONO
        '
        Me.TELEFONO.DataPropertyName = "Telefono"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TELEFONO.DefaultCellStyle = DataGridViewCellStyle25
        Me.TELEFONO.HeaderText = "TELEFONO"
        Me.TELEFONO.Name = "TELEFONO"
        Me.TELEFONO.ReadOnly = True
        Me.TELEFONO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TELEFONO.Width = 85
        '
        'TELEFONOTARJETA
        '
        Me.TELEFONOTARJETA.DataPropertyName = "TELEFONOTARJETA"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TELEFONOTARJETA.DefaultCellStyle = DataGridViewCellStyle26
        Me.TELEFONOTARJETA.HeaderText = "TELEFONO TARJETA"
        Me.TELEFONOTARJETA.Name = "TELEFONOTARJETA"
        Me.TELEFONOTARJETA.ReadOnly = True
        Me.TELEFONOTARJETA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TELEFONOTARJETA.Width = 85
        '
        'TelefonoAPP
        '
        Me.TelefonoAPP.DataPropertyName = "TelefonoAPP"
        Me.TelefonoAPP.HeaderText = "APLICACIÓN"
        Me.TelefonoAPP.Name = "TelefonoAPP"
        Me.TelefonoAPP.ReadOnly = True
        '
        'TELEFONOAPPTARJETA
        '
        Me.TELEFONOAPPTARJETA.DataPropertyName = "TELEFONOAPPTARJETA"
        Me.TELEFONOAPPTARJETA.HeaderText = "APP TARJETA"
        Me.TELEFONOAPPTARJETA.Name = "TELEFONOAPPTARJETA"
        Me.TELEFONOAPPTARJETA.ReadOnly = True
        '
        'TELEFONOAPPCOMISION
        '
        Me.TELEFONOAPPCOMISION.DataPropertyName = "TELEFONOAPPCOMISION"
        Me.TELEFONOAPPCOMISION.HeaderText = "APP COMISION"
        Me.TELEFONOAPPCOMISION.Name = "TELEFONOAPPCOMISION"
        Me.TELEFONOAPPCOMISION.ReadOnly = True
        '
        'CONSUMO
        '
        Me.CONSUMO.DataPropertyName = "Consumos"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CONSUMO.DefaultCellStyle = DataGridViewCellStyle2
        Me.CONSUMO.HeaderText = "CONSUMO"
        Me.CONSUMO.Name = "CONSUMO"
        Me.CONSUMO.ReadOnly = True
        Me.CONSUMO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CONSUMO.Width = 85
        '
        'CONSUMOTARJETA
        '
        Me.CONSUMOTARJETA.DataPropertyName = "ConsumosTarjeta"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CONSUMOTARJETA.DefaultCellStyle = DataGridViewCellStyle3
        Me.CONSUMOTARJETA.HeaderText = "CONSUMO TARJETA"
        Me.CONSUMOTARJETA.Name = "CONSUMOTARJETA"
        Me.CONSUMOTARJETA.ReadOnly = True
        Me.CONSUMOTARJETA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TODOPAGADO
        '
        Me.TODOPAGADO.DataPropertyName = "TodoPagados"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TODOPAGADO.DefaultCellStyle = DataGridViewCellStyle4
        Me.TODOPAGADO.HeaderText = "TODOPAGADO"
        Me.TODOPAGADO.Name = "TODOPAGADO"
        Me.TODOPAGADO.ReadOnly = True
        Me.TODOPAGADO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TODOPAGADO.Width = 85
        '
        'TODOPAGADOSUC
        '
        Me.TODOPAGADOSUC.DataPropertyName = "TODOPAGADOSSUC"
        Me.TODOPAGADOSUC.HeaderText = "TODOPAGADOSUC"
        Me.TODOPAGADOSUC.Name = "TODOPAGADOSUC"
        Me.TODOPAGADOSUC.ReadOnly = True
        Me.TODOPAGADOSUC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TODOPAGADOTARJETA
        '
        Me.TODOPAGADOTARJETA.DataPropertyName = "TodoPagadosTarjeta"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TODOPAGADOTARJETA.DefaultCellStyle = DataGridViewCellStyle5
        Me.TODOPAGADOTARJETA.HeaderText = "TODOPAGADO TARJETA"
        Me.TODOPAGADOTARJETA.Name = "TODOPAGADOTARJETA"
        Me.TODOPAGADOTARJETA.ReadOnly = True
        Me.TODOPAGADOTARJETA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TODOPAGADOTARJETASUC
        '
        Me.TODOPAGADOTARJETASUC.DataPropertyName = "TODOPAGADOSTARJETASUC"
        Me.TODOPAGADOTARJETASUC.HeaderText = "TODOPAGADOTARJETASUC"
        Me.TODOPAGADOTARJETASUC.Name = "TODOPAGADOTARJETASUC"
        Me.TODOPAGADOTARJETASUC.ReadOnly = True
        Me.TODOPAGADOTARJETASUC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CORTE
        '
        Me.CORTE.DataPropertyName = "CORTE"
        Me.CORTE.HeaderText = "CORTE"
        Me.CORTE.Name = "CORTE"
        Me.CORTE.ReadOnly = True
        Me.CORTE.Visible = False
        '
        'FormAnalisisDetalleVentaNuevo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1063, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblCorte)
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarAreas)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.DataGridAnalisisVenta)
        Me.Controls.Add(Me.DataGridporTicket)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAnalisisDetalleVentaNuevo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Analisis Detalle Venta Nuevo"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridAnalisisVenta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridporTicket, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
