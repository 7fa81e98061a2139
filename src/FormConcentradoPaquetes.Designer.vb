Partial Class FormConcentradoPaquetes
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConcentradoPaquetes))
        DataGridViewCellStyle19 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.DataGridConcentradoPedidos = New System.Windows.Forms.DataGridView()
        Me.CLAVE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCLO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCCE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCJU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCVV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCCA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCZD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCSR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCBI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCVG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCVU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCPS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCGP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCGA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCMO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCTMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ACUMULADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSGenerar = New System.Windows.Forms.ToolStripButton()
        Me.TSImprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.DateInicio = New System.Windows.Forms.DateTimePicker()
        Me.DateFin = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.checkArticulo = New System.Windows.Forms.CheckBox()
        Me.txtArticulo = New System.Windows.Forms.TextBox()
        Me.cmbFamilia = New System.Windows.Forms.ComboBox()
        Me.checkFamilia = New System.Windows.Forms.CheckBox()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.checkSucursal = New System.Windows.Forms.CheckBox()
        Me.txtIDArticulo = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.rbPaquetes = New System.Windows.Forms.RadioButton()
        Me.rbDinero = New System.Windows.Forms.RadioButton()
        Me.checkMeses = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbDia = New System.Windows.Forms.ComboBox()
        Me.checkDia = New System.Windows.Forms.CheckBox()
        Me.hora2 = New System.Windows.Forms.DateTimePicker()
        Me.hora1 = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.checkHorario = New System.Windows.Forms.CheckBox()
        Me.checkIntervalos = New System.Windows.Forms.CheckBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pnlExcel = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbTipoVenta = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.DataGridConcentradoPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExcel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPorcentaje.Location = New System.Drawing.Point(237, 74)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(14, 13)
        Me.lblPorcentaje.TabIndex = 151
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Location = New System.Drawing.Point(29, 98)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(428, 13)
        Me.ProgressBarAreas.TabIndex = 150
        '
        'DataGridConcentradoPedidos
        '
        Me.DataGridConcentradoPedidos.AllowUserToAddRows = False
        Me.DataGridConcentradoPedidos.AllowUserToDeleteRows = False
        Me.DataGridConcentradoPedidos.AllowUserToOrderColumns = True
        Me.DataGridConcentradoPedidos.AllowUserToResizeRows = False
        Me.DataGridConcentradoPedidos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridConcentradoPedidos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridConcentradoPedidos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridConcentradoPedidos.ColumnHeadersHeight = 25
        Me.DataGridConcentradoPedidos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CLAVE, Me.ARTICULO, Me.SUCLO, Me.SUCCE, Me.SUCJU, Me.SUCVV, Me.SUCCA, Me.SUCZD, Me.SUCSR, Me.SUCBI, Me.SUCVG, Me.SUCVU, Me.SUCAL, Me.SUCPS, Me.SUCGP, Me.SUCGA, Me.SUCMO, Me.SUCTMP, Me.ACUMULADO})
        Me.DataGridConcentradoPedidos.Location = New System.Drawing.Point(-1, 342)
        Me.DataGridConcentradoPedidos.Name = "DataGridConcentradoPedidos"
        Me.DataGridConcentradoPedidos.ReadOnly = True
        Me.DataGridConcentradoPedidos.RowHeadersVisible = False
        Me.DataGridConcentradoPedidos.RowTemplate.Height = 30
        Me.DataGridConcentradoPedidos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridConcentradoPedidos.Size = New System.Drawing.Size(1038, 213)
        Me.DataGridConcentradoPedidos.TabIndex = 149
        '
        'CLAVE
        '
        Me.CLAVE.DataPropertyName = "CLAVE"
        Me.CLAVE.Frozen = True
        Me.CLAVE.HeaderText = "CLAVE"
        Me.CLAVE.Name = "CLAVE"
        Me.CLAVE.ReadOnly = True
        Me.CLAVE.Visible = False
        '
        'ARTICULO
        '
        Me.ARTICULO.DataPropertyName = "ARTICULO"
        Me.ARTICULO.Frozen = True
        Me.ARTICULO.HeaderText = "ARTICULO"
        Me.ARTICULO.Name = "ARTICULO"
        Me.ARTICULO.ReadOnly = True
        Me.ARTICULO.Width = 320
        '
        'SUCLO
        '
        Me.SUCLO.DataPropertyName = "SUCLO"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCLO.DefaultCellStyle = DataGridViewCellStyle2
        Me.SUCLO.HeaderText = "SUCLO"
        Me.SUCLO.Name = "SUCLO"
        Me.SUCLO.ReadOnly = True
        Me.SUCLO.Width = 90
        '
        'SUCCE
        '
        Me.SUCCE.DataPropertyName = "SUCCE"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCCE.DefaultCellStyle = DataGridViewCellStyle3
        Me.SUCCE.HeaderText = "SUCCE"
        Me.SUCCE.Name = "SUCCE"
        Me.SUCCE.ReadOnly = True
        Me.SUCCE.Width = 90
        '
        'SUCJU
        '
        Me.SUCJU.DataPropertyName = "SUCJU"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCJU.DefaultCellStyle = DataGridViewCellStyle4
        Me.SUCJU.HeaderText = "SUCJU"
        Me.SUCJU.Name = "SUCJU"
        Me.SUCJU.ReadOnly = True
        Me.SUCJU.Width = 90
        '
        'SUCVV
        '
        Me.SUCVV.DataPropertyName = "SUCVV"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCVV.DefaultCellStyle = DataGridViewCellStyle5
        Me.SUCVV.HeaderText = "SUCVV"
        Me.SUCVV.Name = "SUCVV"
        Me.SUCVV.ReadOnly = True
        Me.SUCVV.Width = 90
        '
        'SUCCA
        '
        Me.SUCCA.DataPropertyName = "SUCCA"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCCA.DefaultCellStyle = DataGridViewCellStyle6
        Me.SUCCA.HeaderText = "SUCCA"
        Me.SUCCA.Name = "SUCCA"
        Me.SUCCA.ReadOnly = True
        Me.SUCCA.Width = 90
        '
        'SUCZD
        '
        Me.SUCZD.DataPropertyName = "SUCZD"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCZD.DefaultCellStyle = DataGridViewCellStyle7
        Me.SUCZD.HeaderText = "SUCZD"
        Me.SUCZD.Name = "SUCZD"
        Me.SUCZD.ReadOnly = True
        Me.SUCZD.Width = 90
        '
        'SUCSR
        '
        Me.SUCSR.DataPropertyName = "SUCSR"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCSR.DefaultCellStyle = DataGridViewCellStyle8
        Me.SUCSR.HeaderText = "SUCSR"
        Me.SUCSR.Name = "SUCSR"
        Me.SUCSR.ReadOnly = True
        Me.SUCSR.Width = 90
        '
        'SUCBI
        '
        Me.SUCBI.DataPropertyName = "SUCBI"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCBI.DefaultCellStyle = DataGridViewCellStyle9
        Me.SUCBI.HeaderText = "SUCBI"
        Me.SUCBI.Name = "SUCBI"
        Me.SUCBI.ReadOnly = True
        Me.SUCBI.Width = 90
        '
        'SUCVG
        '
        Me.SUCVG.DataPropertyName = "SUCVG"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCVG.DefaultCellStyle = DataGridViewCellStyle10
        Me.SUCVG.HeaderText = "SUCVG"
        Me.SUCVG.Name = "SUCVG"
        Me.SUCVG.ReadOnly = True
        Me.SUCVG.Width = 90
        '
        'SUCVU
        '
        Me.SUCVU.DataPropertyName = "SUCVU"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCVU.DefaultCellStyle = DataGridViewCellStyle11
        Me.SUCVU.HeaderText = "SUCVU"
        Me.SUCVU.Name = "SUCVU"
        Me.SUCVU.ReadOnly = True
        '
        'SUCAL
        '
        Me.SUCAL.DataPropertyName = "SUCAL"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCAL.DefaultCellStyle = DataGridViewCellStyle12
        Me.SUCAL.HeaderText = "SUCAL"
        Me.SUCAL.Name = "SUCAL"
        Me.SUCAL.ReadOnly = True
        '
        'SUCPS
        '
        Me.SUCPS.DataPropertyName = "SUCPS"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCPS.DefaultCellStyle = DataGridViewCellStyle13
        Me.SUCPS.HeaderText = "SUCPS"
        Me.SUCPS.Name = "SUCPS"
        Me.SUCPS.ReadOnly = True
        Me.SUCPS.Width = 90
        '
        'SUCGP
        '
        Me.SUCGP.DataPropertyName = "SUCGP"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCGP.DefaultCellStyle = DataGridViewCellStyle14
        Me.SUCGP.HeaderText = "SUCGP"
        Me.SUCGP.Name = "SUCGP"
        Me.SUCGP.ReadOnly = True
        Me.SUCGP.Width = 90
        '
        'SUCGA
        '
        Me.SUCGA.DataPropertyName = "SUCGA"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCGA.DefaultCellStyle = DataGridViewCellStyle15
        Me.SUCGA.HeaderText = "SUCGA"
        Me.SUCGA.Name = "SUCGA"
        Me.SUCGA.ReadOnly = True
        Me.SUCGA.Width = 90
        '
        'SUCMO
        '
        Me.SUCMO.DataPropertyName = "SUCMO"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCMO.DefaultCellStyle = DataGridViewCellStyle16
        Me.SUCMO.HeaderText = "SUCMO"
        Me.SUCMO.Name = "SUCMO"
        Me.SUCMO.ReadOnly = True
        Me.SUCMO.Width = 90
        '
        'SUCTMP
        '
        Me.SUCTMP.DataPropertyName = "SUCTMP"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCTMP.DefaultCellStyle = DataGridViewCellStyle17
        Me.SUCTMP.HeaderText = "SUCTMP"
        Me.SUCTMP.Name = "SUCTMP"
        Me.SUCTMP.ReadOnly = True
        Me.SUCTMP.Width = 90
        '
        'ACUMULADO
        '
        Me.ACUMULADO.DataPropertyName = "ACUMULADO"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ACUMULADO.DefaultCellStyle = DataGridViewCellStyle18
        Me.ACUMULADO.HeaderText = "ACUMULADO"
        Me.ACUMULADO.Name = "ACUMULADO"
        Me.ACUMULADO.ReadOnly = True
        Me.ACUMULADO.Width = 90
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-1, 93)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1049, 5)
        Me.Panel2.TabIndex = 147
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-1, 86)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1049, 7)
        Me.Panel1.TabIndex = 146
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSGenerar, Me.TSImprimir, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-4, 1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1049, 88)
        Me.ToolStrip.TabIndex = 145
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSGenerar
        '
        Me.TSGenerar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGenerar.Image = My.Resources.Resources.generar64x64
        Me.TSGenerar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGenerar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGenerar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSGenerar.Name = "TSGenerar"
        Me.TSGenerar.Size = New System.Drawing.Size(68, 85)
        Me.TSGenerar.Text = "Generar"
        Me.TSGenerar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGenerar.ToolTipText = "Generar Reporte"
        '
        'TSImprimir
        '
        Me.TSImprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSImprimir.Image = My.Resources.Resources.impresora64x64
        Me.TSImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSImprimir.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSImprimir.Name = "TSImprimir"
        Me.TSImprimir.Size = New System.Drawing.Size(68, 85)
        Me.TSImprimir.Text = "Imprimir"
        Me.TSImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSImprimir.ToolTipText = "Modificar Registro"
        Me.TSImprimir.Visible = False
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(69, 85)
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
        Me.TSSalir.Size = New System.Drawing.Size(68, 85)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'DateInicio
        '
        Me.DateInicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateInicio.Location = New System.Drawing.Point(146, 138)
        Me.DateInicio.Name = "DateInicio"
        Me.DateInicio.Size = New System.Drawing.Size(319, 29)
        Me.DateInicio.TabIndex = 156
        '
        'DateFin
        '
        Me.DateFin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFin.Location = New System.Drawing.Point(567, 138)
        Me.DateFin.Name = "DateFin"
        Me.DateFin.Size = New System.Drawing.Size(295, 29)
        Me.DateFin.TabIndex = 157
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(476, 142)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 21)
        Me.Label2.TabIndex = 159
        Me.Label2.Text = "Fin Periodo"
        '
        'checkArticulo
        '
        Me.checkArticulo.AutoSize = True
        Me.checkArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkArticulo.Location = New System.Drawing.Point(57, 210)
        Me.checkArticulo.Name = "checkArticulo"
        Me.checkArticulo.Size = New System.Drawing.Size(86, 25)
        Me.checkArticulo.TabIndex = 164
        Me.checkArticulo.Text = "Artículo:"
        Me.checkArticulo.UseVisualStyleBackColor = True
        '
        'txtArticulo
        '
        Me.txtArticulo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArticulo.Enabled = False
        Me.txtArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArticulo.Location = New System.Drawing.Point(146, 208)
        Me.txtArticulo.MaxLength = 500
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(281, 29)
        Me.txtArticulo.TabIndex = 165
        '
        'cmbFamilia
        '
        Me.cmbFamilia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFamilia.Enabled = False
        Me.cmbFamilia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFamilia.FormattingEnabled = True
        Me.cmbFamilia.Location = New System.Drawing.Point(567, 208)
        Me.cmbFamilia.Name = "cmbFamilia"
        Me.cmbFamilia.Size = New System.Drawing.Size(295, 29)
        Me.cmbFamilia.TabIndex = 169
        '
        'checkFamilia
        '
        Me.checkFamilia.AutoSize = True
        Me.checkFamilia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkFamilia.Location = New System.Drawing.Point(483, 210)
        Me.checkFamilia.Name = "checkFamilia"
        Me.checkFamilia.Size = New System.Drawing.Size(81, 25)
        Me.checkFamilia.TabIndex = 168
        Me.checkFamilia.Text = "Familia:"
        Me.checkFamilia.UseVisualStyleBackColor = True
        '
        'cmbSucursal
        '
        Me.cmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursal.Enabled = False
        Me.cmbSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSucursal.FormattingEnabled = True
        Me.cmbSucursal.Location = New System.Drawing.Point(146, 173)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(319, 29)
        Me.cmbSucursal.TabIndex = 171
        '
        'checkSucursal
        '
        Me.checkSucursal.AutoSize = True
        Me.checkSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkSucursal.Location = New System.Drawing.Point(51, 175)
        Me.checkSucursal.Name = "checkSucursal"
        Me.checkSucursal.Size = New System.Drawing.Size(91, 25)
        Me.checkSucursal.TabIndex = 170
        Me.checkSucursal.Text = "Sucursal:"
        Me.checkSucursal.UseVisualStyleBackColor = True
        '
        'txtIDArticulo
        '
        Me.txtIDArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDArticulo.Location = New System.Drawing.Point(12, 206)
        Me.txtIDArticulo.Name = "txtIDArticulo"
        Me.txtIDArticulo.Size = New System.Drawing.Size(39, 29)
        Me.txtIDArticulo.TabIndex = 172
        Me.txtIDArticulo.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 312)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 30
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1038, 358)
        Me.DataGridView1.TabIndex = 175
        '
        'rbPaquetes
        '
        Me.rbPaquetes.AutoSize = True
        Me.rbPaquetes.Checked = True
        Me.rbPaquetes.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPaquetes.Location = New System.Drawing.Point(146, 105)
        Me.rbPaquetes.Name = "rbPaquetes"
        Me.rbPaquetes.Size = New System.Drawing.Size(202, 25)
        Me.rbPaquetes.TabIndex = 176
        Me.rbPaquetes.TabStop = True
        Me.rbPaquetes.Text = "Por cantidad de paquetes"
        Me.rbPaquetes.UseVisualStyleBackColor = True
        '
        'rbDinero
        '
        Me.rbDinero.AutoSize = True
        Me.rbDinero.Enabled = False
        Me.rbDinero.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDinero.Location = New System.Drawing.Point(361, 105)
        Me.rbDinero.Name = "rbDinero"
        Me.rbDinero.Size = New System.Drawing.Size(100, 25)
        Me.rbDinero.TabIndex = 177
        Me.rbDinero.Text = "Por dinero"
        Me.rbDinero.UseVisualStyleBackColor = True
        '
        'checkMeses
        '
        Me.checkMeses.AutoSize = True
        Me.checkMeses.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkMeses.Location = New System.Drawing.Point(867, 141)
        Me.checkMeses.Name = "checkMeses"
        Me.checkMeses.Size = New System.Drawing.Size(165, 25)
        Me.checkMeses.TabIndex = 178
        Me.checkMeses.Text = "Agrupar por meses."
        Me.checkMeses.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 21)
        Me.Label1.TabIndex = 179
        Me.Label1.Text = "Inicio de periodo:"
        '
        'cmbDia
        '
        Me.cmbDia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDia.Enabled = False
        Me.cmbDia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDia.FormattingEnabled = True
        Me.cmbDia.Location = New System.Drawing.Point(567, 172)
        Me.cmbDia.Name = "cmbDia"
        Me.cmbDia.Size = New System.Drawing.Size(295, 29)
        Me.cmbDia.TabIndex = 181
        '
        'checkDia
        '
        Me.checkDia.AutoSize = True
        Me.checkDia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkDia.Location = New System.Drawing.Point(509, 174)
        Me.checkDia.Name = "checkDia"
        Me.checkDia.Size = New System.Drawing.Size(55, 25)
        Me.checkDia.TabIndex = 180
        Me.checkDia.Text = "Día:"
        Me.checkDia.UseVisualStyleBackColor = True
        '
        'hora2
        '
        Me.hora2.Enabled = False
        Me.hora2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hora2.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.hora2.Location = New System.Drawing.Point(324, 248)
        Me.hora2.Name = "hora2"
        Me.hora2.ShowUpDown = True
        Me.hora2.Size = New System.Drawing.Size(143, 29)
        Me.hora2.TabIndex = 183
        '
        'hora1
        '
        Me.hora1.Enabled = False
        Me.hora1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hora1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.hora1.Location = New System.Drawing.Point(148, 247)
        Me.hora1.Name = "hora1"
        Me.hora1.ShowUpDown = True
        Me.hora1.Size = New System.Drawing.Size(141, 29)
        Me.hora1.TabIndex = 182
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(301, 252)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 21)
        Me.Label4.TabIndex = 184
        Me.Label4.Text = "a:"
        '
        'checkHorario
        '
        Me.checkHorario.AutoSize = True
        Me.checkHorario.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkHorario.Location = New System.Drawing.Point(39, 249)
        Me.checkHorario.Name = "checkHorario"
        Me.checkHorario.Size = New System.Drawing.Size(106, 25)
        Me.checkHorario.TabIndex = 186
        Me.checkHorario.Text = "Horario de:"
        Me.checkHorario.UseVisualStyleBackColor = True
        '
        'checkIntervalos
        '
        Me.checkIntervalos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.checkIntervalos.AutoSize = True
        Me.checkIntervalos.Enabled = False
        Me.checkIntervalos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkIntervalos.Location = New System.Drawing.Point(39, 284)
        Me.checkIntervalos.Name = "checkIntervalos"
        Me.checkIntervalos.Size = New System.Drawing.Size(188, 25)
        Me.checkIntervalos.TabIndex = 187
        Me.checkIntervalos.Text = "En intervalos de 1 hora"
        Me.checkIntervalos.UseVisualStyleBackColor = True
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscar.Enabled = False
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(431, 208)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(36, 29)
        Me.btnBuscar.TabIndex = 173
        Me.btnBuscar.TabStop = False
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(911, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(124, 88)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 163
        Me.PictureBox2.TabStop = False
        '
        'pnlExcel
        '
        Me.pnlExcel.Controls.Add(Me.Label3)
        Me.pnlExcel.Controls.Add(Me.ProgressBarAreas)
        Me.pnlExcel.Controls.Add(Me.lblPorcentaje)
        Me.pnlExcel.Location = New System.Drawing.Point(1020, 175)
        Me.pnlExcel.Name = "pnlExcel"
        Me.pnlExcel.Size = New System.Drawing.Size(470, 145)
        Me.pnlExcel.TabIndex = 188
        Me.pnlExcel.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(36, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(423, 30)
        Me.Label3.TabIndex = 152
        Me.Label3.Text = "GENERANDO EXCEL...PORFAVOR ESPERE."
        '
        'cmbTipoVenta
        '
        Me.cmbTipoVenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoVenta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoVenta.FormattingEnabled = True
        Me.cmbTipoVenta.Location = New System.Drawing.Point(567, 249)
        Me.cmbTipoVenta.Name = "cmbTipoVenta"
        Me.cmbTipoVenta.Size = New System.Drawing.Size(295, 29)
        Me.cmbTipoVenta.TabIndex = 189
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(476, 252)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 21)
        Me.Label5.TabIndex = 190
        Me.Label5.Text = "Tipo Venta:"
        '
        'FormConcentradoPaquetes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1038, 679)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbTipoVenta)
        Me.Controls.Add(Me.pnlExcel)
        Me.Controls.Add(Me.checkIntervalos)
        Me.Controls.Add(Me.checkHorario)
        Me.Controls.Add(Me.hora2)
        Me.Controls.Add(Me.hora1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbDia)
        Me.Controls.Add(Me.checkDia)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.checkMeses)
        Me.Controls.Add(Me.rbDinero)
        Me.Controls.Add(Me.rbPaquetes)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.txtIDArticulo)
        Me.Controls.Add(Me.cmbSucursal)
        Me.Controls.Add(Me.checkSucursal)
        Me.Controls.Add(Me.cmbFamilia)
        Me.Controls.Add(Me.checkFamilia)
        Me.Controls.Add(Me.txtArticulo)
        Me.Controls.Add(Me.checkArticulo)
        Me.Controls.Add(Me.DateFin)
        Me.Controls.Add(Me.DateInicio)
        Me.Controls.Add(Me.DataGridConcentradoPedidos)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormConcentradoPaquetes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Concentrado de  Paquetes"
        CType(Me.DataGridConcentradoPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExcel.ResumeLayout(False)
        Me.pnlExcel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
