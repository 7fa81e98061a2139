<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConcentradoPedido
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConcentradoPedido))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSGenerar = New System.Windows.Forms.ToolStripButton()
        Me.TSImprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.DataGridConcentradoPedidos = New System.Windows.Forms.DataGridView()
        Me.AREA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.ComboConcentrado = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblFechaPedido = New System.Windows.Forms.Label()
        Me.DateTimePedido = New System.Windows.Forms.DateTimePicker()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.chekSurtido = New System.Windows.Forms.CheckBox()
        Me.chkExtra = New System.Windows.Forms.CheckBox()
        Me.cmbSurtir = New System.Windows.Forms.ComboBox()
        Me.lblSurtir = New System.Windows.Forms.Label()
        Me.btnSucursales = New System.Windows.Forms.Button()
        Me.PanelSucursales = New System.Windows.Forms.Panel()
        Me.chkTodos = New System.Windows.Forms.CheckBox()
        Me.grdSucursales = New System.Windows.Forms.DataGridView()
        Me.CHK = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ID_SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.chkSolocongelados = New System.Windows.Forms.CheckBox()
        Me.cmbRutas = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TSProduccion = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridConcentradoPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSucursales.SuspendLayout()
        CType(Me.grdSucursales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-2, 101)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1215, 5)
        Me.Panel2.TabIndex = 113
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-2, 89)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1215, 13)
        Me.Panel1.TabIndex = 112
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSGenerar, Me.TSImprimir, Me.TSProduccion, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-5, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1215, 89)
        Me.ToolStrip.TabIndex = 111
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
        Me.TSGenerar.Size = New System.Drawing.Size(86, 86)
        Me.TSGenerar.Text = "Generar (F1)"
        Me.TSGenerar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGenerar.ToolTipText = "Generar Concentrador de Pedidos de Sucursal"
        '
        'TSImprimir
        '
        Me.TSImprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSImprimir.Image = My.Resources.Resources.impresora64x64
        Me.TSImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSImprimir.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSImprimir.Name = "TSImprimir"
        Me.TSImprimir.Size = New System.Drawing.Size(68, 86)
        Me.TSImprimir.Text = "Pedido"
        Me.TSImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSImprimir.ToolTipText = "Imprimir el Pedido Consultado"
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.TSExcel.Size = New System.Drawing.Size(79, 86)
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
        Me.TSSalir.Size = New System.Drawing.Size(68, 86)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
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
        Me.DataGridConcentradoPedidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridConcentradoPedidos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AREA, Me.ARTICULO, Me.UNIDAD})
        Me.DataGridConcentradoPedidos.Location = New System.Drawing.Point(3, 195)
        Me.DataGridConcentradoPedidos.Name = "DataGridConcentradoPedidos"
        Me.DataGridConcentradoPedidos.ReadOnly = True
        Me.DataGridConcentradoPedidos.RowHeadersVisible = False
        Me.DataGridConcentradoPedidos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridConcentradoPedidos.Size = New System.Drawing.Size(1195, 420)
        Me.DataGridConcentradoPedidos.TabIndex = 115
        '
        'AREA
        '
        Me.AREA.DataPropertyName = "AREA"
        Me.AREA.Frozen = True
        Me.AREA.HeaderText = "AREA"
        Me.AREA.Name = "AREA"
        Me.AREA.ReadOnly = True
        Me.AREA.Width = 70
        '
        'ARTICULO
        '
        Me.ARTICULO.DataPropertyName = "ARTICULO"
        Me.ARTICULO.Frozen = True
        Me.ARTICULO.HeaderText = "ARTICULO"
        Me.ARTICULO.Name = "ARTICULO"
        Me.ARTICULO.ReadOnly = True
        Me.ARTICULO.Width = 260
        '
        'UNIDAD
        '
        Me.UNIDAD.DataPropertyName = "UNIDAD"
        Me.UNIDAD.HeaderText = "UNIDAD"
        Me.UNIDAD.Name = "UNIDAD"
        Me.UNIDAD.ReadOnly = True
        Me.UNIDAD.Width = 150
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(110, 625)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(13, 13)
        Me.lblPorcentaje.TabIndex = 140
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ProgressBarAreas.Location = New System.Drawing.Point(134, 625)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(959, 13)
        Me.ProgressBarAreas.TabIndex = 139
        Me.ProgressBarAreas.Visible = False
        '
        'ComboConcentrado
        '
        Me.ComboConcentrado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboConcentrado.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboConcentrado.FormattingEnabled = True
        Me.ComboConcentrado.Location = New System.Drawing.Point(498, 118)
        Me.ComboConcentrado.Name = "ComboConcentrado"
        Me.ComboConcentrado.Size = New System.Drawing.Size(254, 29)
        Me.ComboConcentrado.TabIndex = 141
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(419, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 21)
        Me.Label1.TabIndex = 142
        Me.Label1.Text = "Pedido de:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 21)
        Me.Label2.TabIndex = 143
        Me.Label2.Text = "Pedido del dia:"
        '
        'lblFechaPedido
        '
        Me.lblFechaPedido.AutoSize = True
        Me.lblFechaPedido.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFechaPedido.Location = New System.Drawing.Point(134, 119)
        Me.lblFechaPedido.Name = "lblFechaPedido"
        Me.lblFechaPedido.Size = New System.Drawing.Size(0, 21)
        Me.lblFechaPedido.TabIndex = 144
        '
        'DateTimePedido
        '
        Me.DateTimePedido.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePedido.Location = New System.Drawing.Point(128, 119)
        Me.DateTimePedido.Name = "DateTimePedido"
        Me.DateTimePedido.Size = New System.Drawing.Size(284, 27)
        Me.DateTimePedido.TabIndex = 145
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(1059, -4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(141, 107)
        Me.PictureBox2.TabIndex = 146
        Me.PictureBox2.TabStop = False
        '
        'chekSurtido
        '
        Me.chekSurtido.AutoSize = True
        Me.chekSurtido.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chekSurtido.Location = New System.Drawing.Point(859, 134)
        Me.chekSurtido.Name = "chekSurtido"
        Me.chekSurtido.Size = New System.Drawing.Size(162, 25)
        Me.chekSurtido.TabIndex = 160
        Me.chekSurtido.Text = "Incluir lo ya surtido"
        Me.chekSurtido.UseVisualStyleBackColor = True
        '
        'chkExtra
        '
        Me.chkExtra.AutoSize = True
        Me.chkExtra.Checked = True
        Me.chkExtra.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExtra.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExtra.Location = New System.Drawing.Point(859, 110)
        Me.chkExtra.Name = "chkExtra"
        Me.chkExtra.Size = New System.Drawing.Size(117, 25)
        Me.chkExtra.TabIndex = 161
        Me.chkExtra.Text = "Incluir Extras"
        Me.chkExtra.UseVisualStyleBackColor = True
        '
        'cmbSurtir
        '
        Me.cmbSurtir.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSurtir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSurtir.FormattingEnabled = True
        Me.cmbSurtir.Items.AddRange(New Object() {"Mañana y Tarde", "Mañana", "Tarde"})
        Me.cmbSurtir.Location = New System.Drawing.Point(498, 159)
        Me.cmbSurtir.Name = "cmbSurtir"
        Me.cmbSurtir.Size = New System.Drawing.Size(254, 29)
        Me.cmbSurtir.TabIndex = 162
        Me.cmbSurtir.Visible = False
        '
        'lblSurtir
        '
        Me.lblSurtir.AutoSize = True
        Me.lblSurtir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSurtir.Location = New System.Drawing.Point(419, 162)
        Me.lblSurtir.Name = "lblSurtir"
        Me.lblSurtir.Size = New System.Drawing.Size(52, 21)
        Me.lblSurtir.TabIndex = 163
        Me.lblSurtir.Text = "Surtir:"
        Me.lblSurtir.Visible = False
        '
        'btnSucursales
        '
        Me.btnSucursales.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSucursales.Location = New System.Drawing.Point(758, 108)
        Me.btnSucursales.Name = "btnSucursales"
        Me.btnSucursales.Size = New System.Drawing.Size(92, 51)
        Me.btnSucursales.TabIndex = 164
        Me.btnSucursales.Text = "Elegir Sucursales"
        Me.btnSucursales.UseVisualStyleBackColor = True
        '
        'PanelSucursales
        '
        Me.PanelSucursales.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PanelSucursales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSucursales.Controls.Add(Me.chkTodos)
        Me.PanelSucursales.Controls.Add(Me.grdSucursales)
        Me.PanelSucursales.Controls.Add(Me.lblTitulo)
        Me.PanelSucursales.Controls.Add(Me.btnAceptar)
        Me.PanelSucursales.Location = New System.Drawing.Point(306, 226)
        Me.PanelSucursales.Name = "PanelSucursales"
        Me.PanelSucursales.Size = New System.Drawing.Size(361, 368)
        Me.PanelSucursales.TabIndex = 234
        Me.PanelSucursales.Visible = False
        '
        'chkTodos
        '
        Me.chkTodos.AutoSize = True
        Me.chkTodos.Location = New System.Drawing.Point(21, 45)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(15, 14)
        Me.chkTodos.TabIndex = 5
        Me.chkTodos.UseVisualStyleBackColor = True
        '
        'grdSucursales
        '
        Me.grdSucursales.AllowUserToAddRows = False
        Me.grdSucursales.AllowUserToDeleteRows = False
        Me.grdSucursales.AllowUserToOrderColumns = True
        Me.grdSucursales.AllowUserToResizeRows = False
        Me.grdSucursales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSucursales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CHK, Me.ID_SUCURSAL, Me.SUCURSAL})
        Me.grdSucursales.Location = New System.Drawing.Point(12, 41)
        Me.grdSucursales.Name = "grdSucursales"
        Me.grdSucursales.ReadOnly = True
        Me.grdSucursales.RowHeadersVisible = False
        Me.grdSucursales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSucursales.Size = New System.Drawing.Size(307, 280)
        Me.grdSucursales.TabIndex = 4
        '
        'CHK
        '
        Me.CHK.HeaderText = ""
        Me.CHK.Name = "CHK"
        Me.CHK.ReadOnly = True
        Me.CHK.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHK.Width = 30
        '
        'ID_SUCURSAL
        '
        Me.ID_SUCURSAL.HeaderText = "ID_SUCURSAL"
        Me.ID_SUCURSAL.Name = "ID_SUCURSAL"
        Me.ID_SUCURSAL.ReadOnly = True
        Me.ID_SUCURSAL.Visible = False
        '
        'SUCURSAL
        '
        Me.SUCURSAL.HeaderText = "SUCURSAL"
        Me.SUCURSAL.Name = "SUCURSAL"
        Me.SUCURSAL.ReadOnly = True
        Me.SUCURSAL.Width = 255
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(16, 11)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(250, 17)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "SELECCIONE LAS SUCURSALES:"
        '
        'btnAceptar
        '
        Me.btnAceptar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Location = New System.Drawing.Point(270, 327)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(87, 36)
        Me.btnAceptar.TabIndex = 1
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'chkSolocongelados
        '
        Me.chkSolocongelados.AutoSize = True
        Me.chkSolocongelados.Enabled = False
        Me.chkSolocongelados.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSolocongelados.Location = New System.Drawing.Point(1027, 110)
        Me.chkSolocongelados.Name = "chkSolocongelados"
        Me.chkSolocongelados.Size = New System.Drawing.Size(146, 25)
        Me.chkSolocongelados.TabIndex = 235
        Me.chkSolocongelados.Text = "Solo Congelados"
        Me.chkSolocongelados.UseVisualStyleBackColor = True
        '
        'cmbRutas
        '
        Me.cmbRutas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRutas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRutas.FormattingEnabled = True
        Me.cmbRutas.Items.AddRange(New Object() {"Mañana y Tarde", "Mañana", "Tarde"})
        Me.cmbRutas.Location = New System.Drawing.Point(128, 159)
        Me.cmbRutas.Name = "cmbRutas"
        Me.cmbRutas.Size = New System.Drawing.Size(284, 29)
        Me.cmbRutas.TabIndex = 236
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 162)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 21)
        Me.Label3.TabIndex = 237
        Me.Label3.Text = "Rutas:"
        '
        'TSProduccion
        '
        Me.TSProduccion.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSProduccion.Image = My.Resources.Resources.impresora64x64
        Me.TSProduccion.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSProduccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSProduccion.Name = "TSProduccion"
        Me.TSProduccion.Size = New System.Drawing.Size(79, 86)
        Me.TSProduccion.Text = "Producción"
        Me.TSProduccion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSProduccion.ToolTipText = "Imprimir la Producción del Día"
        '
        'FormConcentradoPedido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1201, 642)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbRutas)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkSolocongelados)
        Me.Controls.Add(Me.PanelSucursales)
        Me.Controls.Add(Me.btnSucursales)
        Me.Controls.Add(Me.cmbSurtir)
        Me.Controls.Add(Me.lblSurtir)
        Me.Controls.Add(Me.chkExtra)
        Me.Controls.Add(Me.chekSurtido)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.DateTimePedido)
        Me.Controls.Add(Me.lblFechaPedido)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboConcentrado)
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarAreas)
        Me.Controls.Add(Me.DataGridConcentradoPedidos)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormConcentradoPedido"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Concentrado de Pedidos"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridConcentradoPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSucursales.ResumeLayout(False)
        Me.PanelSucursales.PerformLayout()
        CType(Me.grdSucursales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridConcentradoPedidos As System.Windows.Forms.DataGridView
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents ComboConcentrado As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblFechaPedido As System.Windows.Forms.Label
    Friend WithEvents DateTimePedido As System.Windows.Forms.DateTimePicker
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents AREA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TSGenerar As System.Windows.Forms.ToolStripButton
    Friend WithEvents chekSurtido As System.Windows.Forms.CheckBox
    Friend WithEvents chkExtra As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSurtir As System.Windows.Forms.ComboBox
    Friend WithEvents lblSurtir As System.Windows.Forms.Label
    Friend WithEvents btnSucursales As System.Windows.Forms.Button
    Friend WithEvents PanelSucursales As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents grdSucursales As System.Windows.Forms.DataGridView
    Friend WithEvents chkTodos As System.Windows.Forms.CheckBox
    Friend WithEvents CHK As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ID_SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkSolocongelados As System.Windows.Forms.CheckBox
    Friend WithEvents cmbRutas As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TSProduccion As System.Windows.Forms.ToolStripButton
End Class
