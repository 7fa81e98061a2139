Partial Class FormHojaCorte
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormHojaCorte))
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.lblSucursal = New System.Windows.Forms.Label()
        Me.txtRetiroEfectivoMostrador = New System.Windows.Forms.TextBox()
        Me.txtRecoleccionFinal = New System.Windows.Forms.TextBox()
        Me.txtGasto1 = New System.Windows.Forms.TextBox()
        Me.txtGasto2 = New System.Windows.Forms.TextBox()
        Me.txtGasto3 = New System.Windows.Forms.TextBox()
        Me.txtTotalGastos = New System.Windows.Forms.TextBox()
        Me.txtTotalRecoleccionMostrador = New System.Windows.Forms.TextBox()
        Me.txtEfectivoTelemarketing = New System.Windows.Forms.TextBox()
        Me.txtRecoleccionFinalTelemarketing = New System.Windows.Forms.TextBox()
        Me.txtTotalCorteTelemarketing = New System.Windows.Forms.TextBox()
        Me.lblTotalCorteTelemarketing = New System.Windows.Forms.Label()
        Me.lblRecoleccionFinalTelemarketing = New System.Windows.Forms.Label()
        Me.lblEfectivoTelemarketing = New System.Windows.Forms.Label()
        Me.grpTelemarketing = New System.Windows.Forms.GroupBox()
        Me.lblTotalGastos = New System.Windows.Forms.Label()
        Me.lblTotalRecoleccionMostrador = New System.Windows.Forms.Label()
        Me.grpTotales = New System.Windows.Forms.GroupBox()
        Me.lblGasto3 = New System.Windows.Forms.Label()
        Me.lblGasto2 = New System.Windows.Forms.Label()
        Me.lblGasto1 = New System.Windows.Forms.Label()
        Me.grpGastos = New System.Windows.Forms.GroupBox()
        Me.lblRetiroEfectivoMostrador = New System.Windows.Forms.Label()
        Me.lblRecoleccionFinal = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSMostrar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSImprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.grpMostrador = New System.Windows.Forms.GroupBox()
        Me.grpPrincipal = New System.Windows.Forms.GroupBox()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.grdHojaCorteVirtual = New System.Windows.Forms.DataGridView()
        Me.concepto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.importes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pbHojaCorteVirtual = New System.Windows.Forms.ProgressBar()
        Me.lblHojaCorteVirtual = New System.Windows.Forms.Label()
        Me.PanelDetalles = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.btnPruebaFacturacion = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblTotalGlobal = New System.Windows.Forms.Label()
        Me.txtTotalGlobal = New System.Windows.Forms.TextBox()
        Me.lblFaltanteSobrante = New System.Windows.Forms.Label()
        Me.txtFaltanteSobrante = New System.Windows.Forms.TextBox()
        Me.grpTotalGlobal = New System.Windows.Forms.GroupBox()
        Me.txtPagoTarjeta = New System.Windows.Forms.TextBox()
        Me.lblPagoTarjeta = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grdHojaCorteVirtual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDetalles.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTotalGlobal.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFecha
        '
        Me.lblFecha.AutoSize = True
        Me.lblFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecha.Location = New System.Drawing.Point(13, 122)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(63, 17)
        Me.lblFecha.TabIndex = 3
        Me.lblFecha.Text = "FECHA:"
        '
        'lblSucursal
        '
        Me.lblSucursal.AutoSize = True
        Me.lblSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSucursal.Location = New System.Drawing.Point(13, 152)
        Me.lblSucursal.Name = "lblSucursal"
        Me.lblSucursal.Size = New System.Drawing.Size(95, 17)
        Me.lblSucursal.TabIndex = 5
        Me.lblSucursal.Text = "SUCURSAL:"
        '
        'txtRetiroEfectivoMostrador
        '
        Me.txtRetiroEfectivoMostrador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetiroEfectivoMostrador.Location = New System.Drawing.Point(332, 219)
        Me.txtRetiroEfectivoMostrador.Name = "txtRetiroEfectivoMostrador"
        Me.txtRetiroEfectivoMostrador.Size = New System.Drawing.Size(100, 20)
        Me.txtRetiroEfectivoMostrador.TabIndex = 7
        Me.txtRetiroEfectivoMostrador.Tag = "Retiro de Efectivo de Mostrador"
        Me.txtRetiroEfectivoMostrador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRecoleccionFinal
        '
        Me.txtRecoleccionFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecoleccionFinal.Location = New System.Drawing.Point(332, 245)
        Me.txtRecoleccionFinal.Name = "txtRecoleccionFinal"
        Me.txtRecoleccionFinal.Size = New System.Drawing.Size(100, 20)
        Me.txtRecoleccionFinal.TabIndex = 8
        Me.txtRecoleccionFinal.Tag = "Recolección Final de Mostrador"
        Me.txtRecoleccionFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGasto1
        '
        Me.txtGasto1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGasto1.Location = New System.Drawing.Point(332, 301)
        Me.txtGasto1.Name = "txtGasto1"
        Me.txtGasto1.Size = New System.Drawing.Size(100, 20)
        Me.txtGasto1.TabIndex = 9
        Me.txtGasto1.Tag = "Gasto 1"
        Me.txtGasto1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGasto2
        '
        Me.txtGasto2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGasto2.Location = New System.Drawing.Point(332, 327)
        Me.txtGasto2.Name = "txtGasto2"
        Me.txtGasto2.Size = New System.Drawing.Size(100, 20)
        Me.txtGasto2.TabIndex = 10
        Me.txtGasto2.Tag = "Gasto 2"
        Me.txtGasto2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGasto3
        '
        Me.txtGasto3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGasto3.Location = New System.Drawing.Point(332, 353)
        Me.txtGasto3.Name = "txtGasto3"
        Me.txtGasto3.Size = New System.Drawing.Size(100, 20)
        Me.txtGasto3.TabIndex = 11
        Me.txtGasto3.Tag = "Gasto 3"
        Me.txtGasto3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalGastos
        '
        Me.txtTotalGastos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalGastos.Location = New System.Drawing.Point(332, 411)
        Me.txtTotalGastos.Name = "txtTotalGastos"
        Me.txtTotalGastos.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalGastos.TabIndex = 12
        Me.txtTotalGastos.Tag = "Total de Gastos"
        Me.txtTotalGastos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalRecoleccionMostrador
        '
        Me.txtTotalRecoleccionMostrador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalRecoleccionMostrador.Location = New System.Drawing.Point(332, 437)
        Me.txtTotalRecoleccionMostrador.Name = "txtTotalRecoleccionMostrador"
        Me.txtTotalRecoleccionMostrador.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalRecoleccionMostrador.TabIndex = 13
        Me.txtTotalRecoleccionMostrador.Tag = "Total de Recolección de Mostrador"
        Me.txtTotalRecoleccionMostrador.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEfectivoTelemarketing
        '
        Me.txtEfectivoTelemarketing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEfectivoTelemarketing.Location = New System.Drawing.Point(332, 497)
        Me.txtEfectivoTelemarketing.Name = "txtEfectivoTelemarketing"
        Me.txtEfectivoTelemarketing.Size = New System.Drawing.Size(100, 20)
        Me.txtEfectivoTelemarketing.TabIndex = 14
        Me.txtEfectivoTelemarketing.Tag = "Retiro de Efectivo de Telemárketing"
        Me.txtEfectivoTelemarketing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRecoleccionFinalTelemarketing
        '
        Me.txtRecoleccionFinalTelemarketing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecoleccionFinalTelemarketing.Location = New System.Drawing.Point(332, 523)
        Me.txtRecoleccionFinalTelemarketing.Name = "txtRecoleccionFinalTelemarketing"
        Me.txtRecoleccionFinalTelemarketing.Size = New System.Drawing.Size(100, 20)
        Me.txtRecoleccionFinalTelemarketing.TabIndex = 15
        Me.txtRecoleccionFinalTelemarketing.Tag = "Recolección Final de Telemárketing"
        Me.txtRecoleccionFinalTelemarketing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalCorteTelemarketing
        '
        Me.txtTotalCorteTelemarketing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCorteTelemarketing.Location = New System.Drawing.Point(332, 549)
        Me.txtTotalCorteTelemarketing.Name = "txtTotalCorteTelemarketing"
        Me.txtTotalCorteTelemarketing.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalCorteTelemarketing.TabIndex = 16
        Me.txtTotalCorteTelemarketing.Tag = "Total de Corte de Telemárketing"
        Me.txtTotalCorteTelemarketing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalCorteTelemarketing
        '
        Me.lblTotalCorteTelemarketing.AutoSize = True
        Me.lblTotalCorteTelemarketing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalCorteTelemarketing.Location = New System.Drawing.Point(52, 552)
        Me.lblTotalCorteTelemarketing.Name = "lblTotalCorteTelemarketing"
        Me.lblTotalCorteTelemarketing.Size = New System.Drawing.Size(97, 13)
        Me.lblTotalCorteTelemarketing.TabIndex = 228
        Me.lblTotalCorteTelemarketing.Text = "TOTAL CORTE:"
        '
        'lblRecoleccionFinalTelemarketing
        '
        Me.lblRecoleccionFinalTelemarketing.AutoSize = True
        Me.lblRecoleccionFinalTelemarketing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecoleccionFinalTelemarketing.Location = New System.Drawing.Point(52, 526)
        Me.lblRecoleccionFinalTelemarketing.Name = "lblRecoleccionFinalTelemarketing"
        Me.lblRecoleccionFinalTelemarketing.Size = New System.Drawing.Size(137, 13)
        Me.lblRecoleccionFinalTelemarketing.TabIndex = 227
        Me.lblRecoleccionFinalTelemarketing.Text = "RECOLECCION FINAL:"
        '
        'lblEfectivoTelemarketing
        '
        Me.lblEfectivoTelemarketing.AutoSize = True
        Me.lblEfectivoTelemarketing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEfectivoTelemarketing.Location = New System.Drawing.Point(52, 500)
        Me.lblEfectivoTelemarketing.Name = "lblEfectivoTelemarketing"
        Me.lblEfectivoTelemarketing.Size = New System.Drawing.Size(143, 13)
        Me.lblEfectivoTelemarketing.TabIndex = 226
        Me.lblEfectivoTelemarketing.Text = "RETIRO DE EFECTIVO:"
        '
        'grpTelemarketing
        '
        Me.grpTelemarketing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTelemarketing.Location = New System.Drawing.Point(22, 475)
        Me.grpTelemarketing.Name = "grpTelemarketing"
        Me.grpTelemarketing.Size = New System.Drawing.Size(459, 100)
        Me.grpTelemarketing.TabIndex = 225
        Me.grpTelemarketing.TabStop = False
        Me.grpTelemarketing.Text = "TELEMARKETING"
        '
        'lblTotalGastos
        '
        Me.lblTotalGastos.AutoSize = True
        Me.lblTotalGastos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalGastos.Location = New System.Drawing.Point(52, 414)
        Me.lblTotalGastos.Name = "lblTotalGastos"
        Me.lblTotalGastos.Size = New System.Drawing.Size(126, 13)
        Me.lblTotalGastos.TabIndex = 223
        Me.lblTotalGastos.Text = "TOTAL DE GASTOS:"
        '
        'lblTotalRecoleccionMostrador
        '
        Me.lblTotalRecoleccionMostrador.AutoSize = True
        Me.lblTotalRecoleccionMostrador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalRecoleccionMostrador.Location = New System.Drawing.Point(52, 440)
        Me.lblTotalRecoleccionMostrador.Name = "lblTotalRecoleccionMostrador"
        Me.lblTotalRecoleccionMostrador.Size = New System.Drawing.Size(225, 13)
        Me.lblTotalRecoleccionMostrador.TabIndex = 224
        Me.lblTotalRecoleccionMostrador.Text = "TOTAL RECOLECCION MOSTRADOR:"
        '
        'grpTotales
        '
        Me.grpTotales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTotales.Location = New System.Drawing.Point(22, 391)
        Me.grpTotales.Name = "grpTotales"
        Me.grpTotales.Size = New System.Drawing.Size(459, 78)
        Me.grpTotales.TabIndex = 222
        Me.grpTotales.TabStop = False
        Me.grpTotales.Text = "TOTALES MOSTRADOR Y GASTOS"
        '
        'lblGasto3
        '
        Me.lblGasto3.AutoSize = True
        Me.lblGasto3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGasto3.Location = New System.Drawing.Point(49, 353)
        Me.lblGasto3.Name = "lblGasto3"
        Me.lblGasto3.Size = New System.Drawing.Size(64, 13)
        Me.lblGasto3.TabIndex = 221
        Me.lblGasto3.Text = "GASTO 3:"
        '
        'lblGasto2
        '
        Me.lblGasto2.AutoSize = True
        Me.lblGasto2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGasto2.Location = New System.Drawing.Point(49, 330)
        Me.lblGasto2.Name = "lblGasto2"
        Me.lblGasto2.Size = New System.Drawing.Size(64, 13)
        Me.lblGasto2.TabIndex = 220
        Me.lblGasto2.Text = "GASTO 2:"
        '
        'lblGasto1
        '
        Me.lblGasto1.AutoSize = True
        Me.lblGasto1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGasto1.Location = New System.Drawing.Point(49, 306)
        Me.lblGasto1.Name = "lblGasto1"
        Me.lblGasto1.Size = New System.Drawing.Size(64, 13)
        Me.lblGasto1.TabIndex = 219
        Me.lblGasto1.Text = "GASTO 1:"
        '
        'grpGastos
        '
        Me.grpGastos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGastos.Location = New System.Drawing.Point(22, 283)
        Me.grpGastos.Name = "grpGastos"
        Me.grpGastos.Size = New System.Drawing.Size(459, 100)
        Me.grpGastos.TabIndex = 218
        Me.grpGastos.TabStop = False
        Me.grpGastos.Text = "GASTOS"
        '
        'lblRetiroEfectivoMostrador
        '
        Me.lblRetiroEfectivoMostrador.AutoSize = True
        Me.lblRetiroEfectivoMostrador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRetiroEfectivoMostrador.Location = New System.Drawing.Point(50, 222)
        Me.lblRetiroEfectivoMostrador.Name = "lblRetiroEfectivoMostrador"
        Me.lblRetiroEfectivoMostrador.Size = New System.Drawing.Size(143, 13)
        Me.lblRetiroEfectivoMostrador.TabIndex = 216
        Me.lblRetiroEfectivoMostrador.Text = "RETIRO DE EFECTIVO:"
        '
        'lblRecoleccionFinal
        '
        Me.lblRecoleccionFinal.AutoSize = True
        Me.lblRecoleccionFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecoleccionFinal.Location = New System.Drawing.Point(50, 245)
        Me.lblRecoleccionFinal.Name = "lblRecoleccionFinal"
        Me.lblRecoleccionFinal.Size = New System.Drawing.Size(137, 13)
        Me.lblRecoleccionFinal.TabIndex = 217
        Me.lblRecoleccionFinal.Text = "RECOLECCION FINAL:"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.Yellow
        Me.Panel4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel4.Location = New System.Drawing.Point(2, 109)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(506, 5)
        Me.Panel4.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.Navy
        Me.Panel3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel3.Location = New System.Drawing.Point(2, 101)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(506, 9)
        Me.Panel3.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMostrar, Me.TSGuardar, Me.TSExcel, Me.TSImprimir, Me.TSSalir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(2, 5)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(507, 96)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip"
        '
        'TSMostrar
        '
        Me.TSMostrar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSMostrar.ForeColor = System.Drawing.Color.Black
        Me.TSMostrar.Image = My.Resources.Resources.dolar
        Me.TSMostrar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSMostrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSMostrar.Name = "TSMostrar"
        Me.TSMostrar.Size = New System.Drawing.Size(96, 93)
        Me.TSMostrar.Text = "Mostrar"
        Me.TSMostrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.ForeColor = System.Drawing.Color.Black
        Me.TSGuardar.Image = My.Resources.Resources.button_ok
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(71, 93)
        Me.TSGuardar.Text = "Autorizar"
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Autorizar la Modificación a la Hoja de Corte Virtual"
        Me.TSGuardar.Visible = False
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.ForeColor = System.Drawing.Color.Black
        Me.TSExcel.Image = My.Resources.Resources.icon_excel_0
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(69, 93)
        Me.TSExcel.Text = "Excel"
        Me.TSExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSExcel.Visible = False
        '
        'TSImprimir
        '
        Me.TSImprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSImprimir.ForeColor = System.Drawing.Color.Black
        Me.TSImprimir.Image = My.Resources.Resources.print
        Me.TSImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSImprimir.Name = "TSImprimir"
        Me.TSImprimir.Size = New System.Drawing.Size(68, 93)
        Me.TSImprimir.Text = "Imprimir"
        Me.TSImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSImprimir.Visible = False
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.ForeColor = System.Drawing.Color.Black
        Me.TSSalir.Image = My.Resources.Resources.logout_icon
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 93)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'grpMostrador
        '
        Me.grpMostrador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMostrador.Location = New System.Drawing.Point(20, 199)
        Me.grpMostrador.Name = "grpMostrador"
        Me.grpMostrador.Size = New System.Drawing.Size(459, 73)
        Me.grpMostrador.TabIndex = 215
        Me.grpMostrador.TabStop = False
        Me.grpMostrador.Text = "MOSTRADOR"
        '
        'grpPrincipal
        '
        Me.grpPrincipal.Location = New System.Drawing.Point(12, 179)
        Me.grpPrincipal.Name = "grpPrincipal"
        Me.grpPrincipal.Size = New System.Drawing.Size(483, 516)
        Me.grpPrincipal.TabIndex = 204
        Me.grpPrincipal.TabStop = False
        '
        'cmbSucursal
        '
        Me.cmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSucursal.FormattingEnabled = True
        Me.cmbSucursal.Location = New System.Drawing.Point(114, 151)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(318, 24)
        Me.cmbSucursal.TabIndex = 6
        '
        'dtpFecha
        '
        Me.dtpFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFecha.Location = New System.Drawing.Point(114, 122)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(318, 23)
        Me.dtpFecha.TabIndex = 4
        '
        'grdHojaCorteVirtual
        '
        Me.grdHojaCorteVirtual.AllowUserToAddRows = False
        Me.grdHojaCorteVirtual.AllowUserToDeleteRows = False
        Me.grdHojaCorteVirtual.AllowUserToResizeRows = False
        Me.grdHojaCorteVirtual.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdHojaCorteVirtual.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.concepto, Me.importes})
        Me.grdHojaCorteVirtual.Location = New System.Drawing.Point(407, 218)
        Me.grdHojaCorteVirtual.Name = "grdHojaCorteVirtual"
        Me.grdHojaCorteVirtual.ReadOnly = True
        Me.grdHojaCorteVirtual.RowHeadersVisible = False
        Me.grdHojaCorteVirtual.Size = New System.Drawing.Size(544, 305)
        Me.grdHojaCorteVirtual.TabIndex = 230
        Me.grdHojaCorteVirtual.Visible = False
        '
        'concepto
        '
        Me.concepto.HeaderText = "CONCEPTO"
        Me.concepto.Name = "concepto"
        Me.concepto.ReadOnly = True
        Me.concepto.Width = 400
        '
        'importes
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.importes.DefaultCellStyle = DataGridViewCellStyle1
        Me.importes.HeaderText = "IMPORTE"
        Me.importes.Name = "importes"
        Me.importes.ReadOnly = True
        Me.importes.Width = 120
        '
        'pbHojaCorteVirtual
        '
        Me.pbHojaCorteVirtual.Location = New System.Drawing.Point(374, 490)
        Me.pbHojaCorteVirtual.Name = "pbHojaCorteVirtual"
        Me.pbHojaCorteVirtual.Size = New System.Drawing.Size(100, 23)
        Me.pbHojaCorteVirtual.TabIndex = 231
        Me.pbHojaCorteVirtual.Visible = False
        '
        'lblHojaCorteVirtual
        '
        Me.lblHojaCorteVirtual.AutoSize = True
        Me.lblHojaCorteVirtual.Location = New System.Drawing.Point(381, 157)
        Me.lblHojaCorteVirtual.Name = "lblHojaCorteVirtual"
        Me.lblHojaCorteVirtual.Size = New System.Drawing.Size(39, 13)
        Me.lblHojaCorteVirtual.TabIndex = 232
        Me.lblHojaCorteVirtual.Text = "Label2"
        Me.lblHojaCorteVirtual.Visible = False
        '
        'PanelDetalles
        '
        Me.PanelDetalles.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PanelDetalles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelDetalles.Controls.Add(Me.lblTitulo)
        Me.PanelDetalles.Controls.Add(Me.txtObservaciones)
        Me.PanelDetalles.Controls.Add(Me.btnAceptar)
        Me.PanelDetalles.Location = New System.Drawing.Point(33, 236)
        Me.PanelDetalles.Name = "PanelDetalles"
        Me.PanelDetalles.Size = New System.Drawing.Size(448, 138)
        Me.PanelDetalles.TabIndex = 233
        Me.PanelDetalles.Visible = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(18, 7)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(212, 17)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "¿Qué se modificó y porque?"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Location = New System.Drawing.Point(14, 28)
        Me.txtObservaciones.MaxLength = 500
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(423, 63)
        Me.txtObservaciones.TabIndex = 2
        Me.txtObservaciones.Tag = "Detalle de modificación"
        '
        'btnAceptar
        '
        Me.btnAceptar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Location = New System.Drawing.Point(350, 97)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(87, 36)
        Me.btnAceptar.TabIndex = 1
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnPruebaFacturacion
        '
        Me.btnPruebaFacturacion.Location = New System.Drawing.Point(434, 124)
        Me.btnPruebaFacturacion.Name = "btnPruebaFacturacion"
        Me.btnPruebaFacturacion.Size = New System.Drawing.Size(75, 23)
        Me.btnPruebaFacturacion.TabIndex = 234
        Me.btnPruebaFacturacion.Text = "PruebaFacturacion"
        Me.btnPruebaFacturacion.UseVisualStyleBackColor = True
        Me.btnPruebaFacturacion.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(362, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(147, 97)
        Me.PictureBox1.TabIndex = 229
        Me.PictureBox1.TabStop = False
        '
        'lblTotalGlobal
        '
        Me.lblTotalGlobal.AutoSize = True
        Me.lblTotalGlobal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalGlobal.Location = New System.Drawing.Point(30, 21)
        Me.lblTotalGlobal.Name = "lblTotalGlobal"
        Me.lblTotalGlobal.Size = New System.Drawing.Size(103, 13)
        Me.lblTotalGlobal.TabIndex = 235
        Me.lblTotalGlobal.Text = "TOTAL GLOBAL:"
        '
        'txtTotalGlobal
        '
        Me.txtTotalGlobal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalGlobal.Location = New System.Drawing.Point(310, 18)
        Me.txtTotalGlobal.Name = "txtTotalGlobal"
        Me.txtTotalGlobal.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalGlobal.TabIndex = 5
        Me.txtTotalGlobal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFaltanteSobrante
        '
        Me.lblFaltanteSobrante.AutoSize = True
        Me.lblFaltanteSobrante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFaltanteSobrante.Location = New System.Drawing.Point(30, 73)
        Me.lblFaltanteSobrante.Name = "lblFaltanteSobrante"
        Me.lblFaltanteSobrante.Size = New System.Drawing.Size(70, 13)
        Me.lblFaltanteSobrante.TabIndex = 237
        Me.lblFaltanteSobrante.Text = "FALTANTE"
        '
        'txtFaltanteSobrante
        '
        Me.txtFaltanteSobrante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaltanteSobrante.Location = New System.Drawing.Point(310, 70)
        Me.txtFaltanteSobrante.Name = "txtFaltanteSobrante"
        Me.txtFaltanteSobrante.Size = New System.Drawing.Size(100, 20)
        Me.txtFaltanteSobrante.TabIndex = 18
        Me.txtFaltanteSobrante.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpTotalGlobal
        '
        Me.grpTotalGlobal.Controls.Add(Me.txtPagoTarjeta)
        Me.grpTotalGlobal.Controls.Add(Me.lblTotalGlobal)
        Me.grpTotalGlobal.Controls.Add(Me.lblPagoTarjeta)
        Me.grpTotalGlobal.Controls.Add(Me.txtTotalGlobal)
        Me.grpTotalGlobal.Controls.Add(Me.lblFaltanteSobrante)
        Me.grpTotalGlobal.Controls.Add(Me.txtFaltanteSobrante)
        Me.grpTotalGlobal.Location = New System.Drawing.Point(22, 581)
        Me.grpTotalGlobal.Name = "grpTotalGlobal"
        Me.grpTotalGlobal.Size = New System.Drawing.Size(459, 103)
        Me.grpTotalGlobal.TabIndex = 239
        Me.grpTotalGlobal.TabStop = False
        '
        'txtPagoTarjeta
        '
        Me.txtPagoTarjeta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPagoTarjeta.Location = New System.Drawing.Point(310, 44)
        Me.txtPagoTarjeta.Name = "txtPagoTarjeta"
        Me.txtPagoTarjeta.Size = New System.Drawing.Size(100, 20)
        Me.txtPagoTarjeta.TabIndex = 241
        Me.txtPagoTarjeta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPagoTarjeta
        '
        Me.lblPagoTarjeta.AutoSize = True
        Me.lblPagoTarjeta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPagoTarjeta.Location = New System.Drawing.Point(30, 47)
        Me.lblPagoTarjeta.Name = "lblPagoTarjeta"
        Me.lblPagoTarjeta.Size = New System.Drawing.Size(104, 13)
        Me.lblPagoTarjeta.TabIndex = 240
        Me.lblPagoTarjeta.Text = "PAGO TARJETA:"
        '
        'FormHojaCorte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 706)
        Me.Controls.Add(Me.PanelDetalles)
        Me.Controls.Add(Me.grpTotalGlobal)
        Me.Controls.Add(Me.btnPruebaFacturacion)
        Me.Controls.Add(Me.grdHojaCorteVirtual)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.cmbSucursal)
        Me.Controls.Add(Me.lblFecha)
        Me.Controls.Add(Me.lblSucursal)
        Me.Controls.Add(Me.txtRetiroEfectivoMostrador)
        Me.Controls.Add(Me.txtRecoleccionFinal)
        Me.Controls.Add(Me.txtGasto1)
        Me.Controls.Add(Me.txtGasto2)
        Me.Controls.Add(Me.txtGasto3)
        Me.Controls.Add(Me.txtTotalGastos)
        Me.Controls.Add(Me.txtTotalRecoleccionMostrador)
        Me.Controls.Add(Me.txtEfectivoTelemarketing)
        Me.Controls.Add(Me.txtRecoleccionFinalTelemarketing)
        Me.Controls.Add(Me.txtTotalCorteTelemarketing)
        Me.Controls.Add(Me.lblTotalCorteTelemarketing)
        Me.Controls.Add(Me.lblRecoleccionFinalTelemarketing)
        Me.Controls.Add(Me.lblEfectivoTelemarketing)
        Me.Controls.Add(Me.grpTelemarketing)
        Me.Controls.Add(Me.lblTotalGastos)
        Me.Controls.Add(Me.lblTotalRecoleccionMostrador)
        Me.Controls.Add(Me.grpTotales)
        Me.Controls.Add(Me.lblGasto3)
        Me.Controls.Add(Me.lblGasto2)
        Me.Controls.Add(Me.lblGasto1)
        Me.Controls.Add(Me.grpGastos)
        Me.Controls.Add(Me.lblRetiroEfectivoMostrador)
        Me.Controls.Add(Me.lblRecoleccionFinal)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.grpMostrador)
        Me.Controls.Add(Me.grpPrincipal)
        Me.Controls.Add(Me.pbHojaCorteVirtual)
        Me.Controls.Add(Me.lblHojaCorteVirtual)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormHojaCorte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hoja de Corte Virtual"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grdHojaCorteVirtual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDetalles.ResumeLayout(False)
        Me.PanelDetalles.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTotalGlobal.ResumeLayout(False)
        Me.grpTotalGlobal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
