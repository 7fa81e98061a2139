Partial Class FormReporteAnual
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormReporteAnual))
        Dim DataGridViewCellStyle100 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataVentaDesplazamiento = New System.Windows.Forms.DataGridView()
        Me.PRODUCTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ENERO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEBRERO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MARZO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ABRIL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MAYO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JUNIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JULIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AGOSTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SEPTIEMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OCTUBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOVIEMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DICIEMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALVENTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RadioVentaDes = New System.Windows.Forms.RadioButton()
        Me.RadioTicketPromedio = New System.Windows.Forms.RadioButton()
        Me.RadioColonia = New System.Windows.Forms.RadioButton()
        Me.ComboAnio = New System.Windows.Forms.ComboBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.CheckMostrador = New System.Windows.Forms.CheckBox()
        Me.CheckTelefono = New System.Windows.Forms.CheckBox()
        Me.DataTicketPromedio = New System.Windows.Forms.DataGridView()
        Me.SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ENEROTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALMEDIAE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIAE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEBREROTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALMEDIAEF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIAF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MARZOTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALMEDIAM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIAMA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ABRILTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALMEDIAA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIAAB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MAYOTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALMEDIAMA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIAMAY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JUNIOTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALMEDIAJUN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIAJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JULIOTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALMEDIAJUL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIAJUL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AGOSTOTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALMEDIAag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIAAG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SEPTIEMBRETICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALMEDIASEP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIASEP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OCTUBRETICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALMEDIAOC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIAOC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOVIEMBRETICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALMEDIANOV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIANO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DICIEMBRETICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALMEDIADIC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIADIC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ckbTodas = New System.Windows.Forms.CheckBox()
        Me.cmbSucursal2 = New System.Windows.Forms.ComboBox()
        Me.ckbSucursal2 = New System.Windows.Forms.CheckBox()
        Me.ComboSucursal = New System.Windows.Forms.ComboBox()
        Me.CheckSucursal = New System.Windows.Forms.CheckBox()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.DataColonia = New System.Windows.Forms.DataGridView()
        Me.COLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ENEROCOLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FEBREROCOLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MARZOCOLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ABRILCOLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MAYOCOLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JUNIOCOLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JULIOCOLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AGOSTOCOLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SEPTIEMBRECOLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OCTUBRECOLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOVIEMBRECOLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DICIEMBRECOLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALCOLONIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckMes = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboMes = New System.Windows.Forms.ComboBox()
        Me.DataMes = New System.Windows.Forms.DataGridView()
        Me.dtgSucursalAnual = New System.Windows.Forms.DataGridView()
        Me.articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.checkPeriodo = New System.Windows.Forms.CheckBox()
        Me.date1 = New System.Windows.Forms.DateTimePicker()
        Me.date2 = New System.Windows.Forms.DateTimePicker()
        CType(Me.DataVentaDesplazamiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTicketPromedio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataColonia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataMes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgSucursalAnual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataVentaDesplazamiento
        '
        Me.DataVentaDesplazamiento.AllowUserToAddRows = False
        Me.DataVentaDesplazamiento.AllowUserToDeleteRows = False
        Me.DataVentaDesplazamiento.AllowUserToResizeColumns = False
        Me.DataVentaDesplazamiento.AllowUserToResizeRows = False
        Me.DataVentaDesplazamiento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.DataVentaDesplazamiento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataVentaDesplazamiento.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PRODUCTO, Me.ENERO, Me.FEBRERO, Me.MARZO, Me.ABRIL, Me.MAYO, Me.JUNIO, Me.JULIO, Me.AGOSTO, Me.SEPTIEMBRE, Me.OCTUBRE, Me.NOVIEMBRE, Me.DICIEMBRE, Me.TOTALVENTA})
        Me.DataVentaDesplazamiento.Location = New System.Drawing.Point(1, 266)
        Me.DataVentaDesplazamiento.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataVentaDesplazamiento.Name = "DataVentaDesplazamiento"
        Me.DataVentaDesplazamiento.ReadOnly = True
        Me.DataVentaDesplazamiento.RowHeadersVisible = False
        Me.DataVentaDesplazamiento.RowTemplate.DividerHeight = 1
        Me.DataVentaDesplazamiento.RowTemplate.Height = 30
        Me.DataVentaDesplazamiento.Size = New System.Drawing.Size(1111, 366)
        Me.DataVentaDesplazamiento.TabIndex = 0
        '
        'PRODUCTO
        '
        Me.PRODUCTO.DataPropertyName = "PRODUCTO"
        Me.PRODUCTO.HeaderText = "PRODUCTO"
        Me.PRODUCTO.Name = "PRODUCTO"
        Me.PRODUCTO.ReadOnly = True
        Me.PRODUCTO.Width = 200
        '
        'ENERO
        '
        Me.ENERO.DataPropertyName = "ENERO"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ENERO.DefaultCellStyle = DataGridViewCellStyle1
        Me.ENERO.HeaderText = "ENERO"
        Me.ENERO.Name = "ENERO"
        Me.ENERO.ReadOnly = True
        Me.ENERO.Width = 80
        '
        'FEBRERO
        '
        Me.FEBRERO.DataPropertyName = "FEBRERO"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.FEBRERO.DefaultCellStyle = DataGridViewCellStyle32
        Me.FEBRERO.HeaderText = "FEBRERO"
        Me.FEBRERO.Name = "FEBRERO"
        Me.FEBRERO.ReadOnly = True
        Me.FEBRERO.Width = 80
        '
        'MARZO
        '
        Me.MARZO.DataPropertyName = "MARZO"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MARZO.DefaultCellStyle = DataGridViewCellStyle31
        Me.MARZO.HeaderText = "MARZO"
        Me.MARZO.Name = "MARZO"
        Me.MARZO.ReadOnly = True
        Me.MARZO.Width = 80
        '
        'ABRIL
        '
        Me.ABRIL.DataPropertyName = "ABRIL"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ABRIL.DefaultCellStyle = DataGridViewCellStyle30
        Me.ABRIL.HeaderText = "ABRIL"
        Me.ABRIL.Name = "ABRIL"
        Me.ABRIL.ReadOnly = True
        Me.ABRIL.Width = 80
        '
        'MAYO
        '
        Me.MAYO.DataPropertyName = "MAYO"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MAYO.DefaultCellStyle = DataGridViewCellStyle29
        Me.MAYO.HeaderText = "MAYO"
        Me.MAYO.Name = "MAYO"
        Me.MAYO.ReadOnly = True
        Me.MAYO.Width = 80
        '
        'JUNIO
        '
        Me.JUNIO.DataPropertyName = "JUNIO"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.JUNIO.DefaultCellStyle = DataGridViewCellStyle28
        Me.JUNIO.HeaderText = "JUNIO"
        Me.JUNIO.Name = "JUNIO"
        Me.JUNIO.ReadOnly = True
        Me.JUNIO.Width = 80
        '
        'JULIO
        '
        Me.JULIO.DataPropertyName = "JULIO"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.JULIO.DefaultCellStyle = DataGridViewCellStyle27
        Me.JULIO.HeaderText = "JULIO"
        Me.JULIO.Name = "JULIO"
        Me.JULIO.ReadOnly = True
        Me.JULIO.Width = 80
        '
        'AGOSTO
        '
        Me.AGOSTO.DataPropertyName = "AGOSTO"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AGOSTO.DefaultCellStyle = DataGridViewCellStyle26
        Me.AGOSTO.HeaderText = "AGOSTO"
        Me.AGOSTO.Name = "AGOSTO"
        Me.AGOSTO.ReadOnly = True
        Me.AGOSTO.Width = 80
        '
        'SEPTIEMBRE
        '
        Me.SEPTIEMBRE.DataPropertyName = "SEPTIEMBRE"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SEPTIEMBRE.DefaultCellStyle = DataGridViewCellStyle25
        Me.SEPTIEMBRE.HeaderText = "SEPTIEMBRE"
        Me.SEPTIEMBRE.Name = "SEPTIEMBRE"
        Me.SEPTIEMBRE.ReadOnly = True
        Me.SEPTIEMBRE.Width = 80
        '
        'OCTUBRE
        '
        Me.OCTUBRE.DataPropertyName = "OCTUBRE"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.OCTUBRE.DefaultCellStyle = DataGridViewCellStyle24
        Me.OCTUBRE.HeaderText = "OCTUBRE"
        Me.OCTUBRE.Name = "OCTUBRE"
        Me.OCTUBRE.ReadOnly = True
        Me.OCTUBRE.Width = 80
        '
        'NOVIEMBRE
        '
        Me.NOVIEMBRE.DataPropertyName = "NOVIEMBRE"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NOVIEMBRE.DefaultCellStyle = DataGridViewCellStyle23
        Me.NOVIEMBRE.HeaderText = "NOVIEMBRE"
        Me.NOVIEMBRE.Name = "NOVIEMBRE"
        Me.NOVIEMBRE.ReadOnly = True
        Me.NOVIEMBRE.Width = 80
        '
        'DICIEMBRE
        '
        Me.DICIEMBRE.DataPropertyName = "DICIEMBRE"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DICIEMBRE.DefaultCellStyle = DataGridViewCellStyle22
        Me.DICIEMBRE.HeaderText = "DICIEMBRE"
        Me.DICIEMBRE.Name = "DICIEMBRE"
        Me.DICIEMBRE.ReadOnly = True
        Me.DICIEMBRE.Width = 80
        '
        'TOTALVENTA
        '
        Me.TOTALVENTA.DataPropertyName = "TOTALVENTA"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.NullValue = Nothing
        Me.TOTALVENTA.DefaultCellStyle = DataGridViewCellStyle21
        Me.TOTALVENTA.HeaderText = "TOTAL"
        Me.TOTALVENTA.Name = "TOTALVENTA"
        Me.TOTALVENTA.ReadOnly = True
        Me.TOTALVENTA.Width = 80
        '
        'RadioVentaDes
        '
        Me.RadioVentaDes.AutoSize = True
        Me.RadioVentaDes.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioVentaDes.Location = New System.Drawing.Point(9, 84)
        Me.RadioVentaDes.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RadioVentaDes.Name = "RadioVentaDes"
        Me.RadioVentaDes.Size = New System.Drawing.Size(202, 24)
        Me.RadioVentaDes.TabIndex = 1
        Me.RadioVentaDes.TabStop = True
        Me.RadioVentaDes.Text = "Venta por desplazamiento"
        Me.RadioVentaDes.UseVisualStyleBackColor = True
        '
        'RadioTicketPromedio
        '
        Me.RadioTicketPromedio.AutoSize = True
        Me.RadioTicketPromedio.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioTicketPromedio.Location = New System.Drawing.Point(185, 24)
        Me.RadioTicketPromedio.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RadioTicketPromedio.Name = "RadioTicketPromedio"
        Me.RadioTicketPromedio.Size = New System.Drawing.Size(135, 24)
        Me.RadioTicketPromedio.TabIndex = 2
        Me.RadioTicketPromedio.TabStop = True
        Me.RadioTicketPromedio.Text = "Ticket Promedio"
        Me.RadioTicketPromedio.UseVisualStyleBackColor = True
        '
        'RadioColonia
        '
        Me.RadioColonia.AutoSize = True
        Me.RadioColonia.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioColonia.Location = New System.Drawing.Point(9, 49)
        Me.RadioColonia.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RadioColonia.Name = "RadioColonia"
        Me.RadioColonia.Size = New System.Drawing.Size(153, 24)
        Me.RadioColonia.TabIndex = 3
        Me.RadioColonia.TabStop = True
        Me.RadioColonia.Text = "Venta por Colonias"
        Me.RadioColonia.UseVisualStyleBackColor = True
        '
        'ComboAnio
        '
        Me.ComboAnio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAnio.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboAnio.FormattingEnabled = True
        Me.ComboAnio.Items.AddRange(New Object() {"2014", "2015", "2016", "2017"})
        Me.ComboAnio.Location = New System.Drawing.Point(15, 55)
        Me.ComboAnio.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ComboAnio.Name = "ComboAnio"
        Me.ComboAnio.Size = New System.Drawing.Size(136, 28)
        Me.ComboAnio.TabIndex = 4
        '
        'btnBuscar
        '
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(1002, 161)
        Me.btnBuscar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(94, 38)
        Me.btnBuscar.TabIndex = 5
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'CheckMostrador
        '
        Me.CheckMostrador.AutoSize = True
        Me.CheckMostrador.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckMostrador.Location = New System.Drawing.Point(328, 27)
        Me.CheckMostrador.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckMostrador.Name = "CheckMostrador"
        Me.CheckMostrador.Size = New System.Drawing.Size(91, 21)
        Me.CheckMostrador.TabIndex = 6
        Me.CheckMostrador.Text = "Mostrador"
        Me.CheckMostrador.UseVisualStyleBackColor = True
        '
        'CheckTelefono
        '
        Me.CheckTelefono.AutoSize = True
        Me.CheckTelefono.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckTelefono.Location = New System.Drawing.Point(427, 27)
        Me.CheckTelefono.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckTelefono.Name = "CheckTelefono"
        Me.CheckTelefono.Size = New System.Drawing.Size(78, 21)
        Me.CheckTelefono.TabIndex = 7
        Me.CheckTelefono.Text = "Telefono"
        Me.CheckTelefono.UseVisualStyleBackColor = True
        '
        'DataTicketPromedio
        '
        Me.DataTicketPromedio.AllowUserToAddRows = False
        Me.DataTicketPromedio.AllowUserToDeleteRows = False
        Me.DataTicketPromedio.AllowUserToResizeColumns = False
        Me.DataTicketPromedio.AllowUserToResizeRows = False
        Me.DataTicketPromedio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.DataTicketPromedio.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataTicketPromedio.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SUCURSAL, Me.ENEROTICKET, Me.TOTALMEDIAE, Me.MEDIAE, Me.FEBREROTICKET, Me.TOTALMEDIAEF, Me.MEDIAF, Me.MARZOTICKET, Me.TOTALMEDIAM, Me.MEDIAMA, Me.ABRILTICKET, Me.TOTALMEDIAA, Me.MEDIAAB, Me.MAYOTICKET, Me.TOTALMEDIAMA, Me.MEDIAMAY, Me.JUNIOTICKET, Me.TOTALMEDIAJUN, Me.MEDIAJ, Me.JULIOTICKET, Me.TOTALMEDIAJUL, Me.MEDIAJUL, Me.AGOSTOTICKET, Me.TOTALMEDIAag, Me.MEDIAAG, Me.SEPTIEMBRETICKET, Me.TOTALMEDIASEP, Me.MEDIASEP, Me.OCTUBRETICKET, Me.TOTALMEDIAOC, Me.MEDIAOC, Me.NOVIEMBRETICKET, Me.TOTALMEDIANOV, Me.MEDIANO, Me.DICIEMBRETICKET, Me.TOTALMEDIADIC, Me.MEDIADIC})
        Me.DataTicketPromedio.Location = New System.Drawing.Point(1, 265)
        Me.DataTicketPromedio.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataTicketPromedio.Name = "DataTicketPromedio"
        Me.DataTicketPromedio.ReadOnly = True
        Me.DataTicketPromedio.RowHeadersVisible = False
        Me.DataTicketPromedio.RowTemplate.DividerHeight = 1
        Me.DataTicketPromedio.RowTemplate.Height = 30
        Me.DataTicketPromedio.Size = New System.Drawing.Size(1112, 367)
        Me.DataTicketPromedio.TabIndex = 8
        '
        'SUCURSAL
        '
        Me.SUCURSAL.DataPropertyName = "SUCURSAL"
        Me.SUCURSAL.HeaderText = "SUCURSAL"
        Me.SUCURSAL.Name = "SUCURSAL"
        Me.SUCURSAL.ReadOnly = True
        Me.SUCURSAL.Width = 150
        '
        'ENEROTICKET
        '
        Me.ENEROTICKET.DataPropertyName = "ENERO"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ENEROTICKET.DefaultCellStyle = DataGridViewCellStyle8
        Me.ENEROTICKET.HeaderText = "ENE"
        Me.ENEROTICKET.Name = "ENEROTICKET"
        Me.ENEROTICKET.ReadOnly = True
        Me.ENEROTICKET.Width = 55
        '
        'TOTALMEDIAE
        '
        Me.TOTALMEDIAE.DataPropertyName = "TOTALMEDIAE"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALMEDIAE.DefaultCellStyle = DataGridViewCellStyle9
        Me.TOTALMEDIAE.HeaderText = "TOTAL"
        Me.TOTALMEDIAE.Name = "TOTALMEDIAE"
        Me.TOTALMEDIAE.ReadOnly = True
        Me.TOTALMEDIAE.Width = 70
        '
        'MEDIAE
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MEDIAE.DefaultCellStyle = DataGridViewCellStyle10
        Me.MEDIAE.HeaderText = "MEDIA"
        Me.MEDIAE.Name = "MEDIAE"
        Me.MEDIAE.ReadOnly = True
        Me.MEDIAE.Width = 70
        '
        'FEBREROTICKET
        '
        Me.FEBREROTICKET.DataPropertyName = "FEBRERO"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FEBREROTICKET.DefaultCellStyle = DataGridViewCellStyle11
        Me.FEBREROTICKET.HeaderText = "FEB"
        Me.FEBREROTICKET.Name = "FEBREROTICKET"
        Me.FEBREROTICKET.ReadOnly = True
        Me.FEBREROTICKET.Width = 55
        '
        'TOTALMEDIAEF
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALMEDIAEF.DefaultCellStyle = DataGridViewCellStyle12
        Me.TOTALMEDIAEF.HeaderText = "TOTAL"
        Me.TOTALMEDIAEF.Name = "TOTALMEDIAEF"
        Me.TOTALMEDIAEF.ReadOnly = True
        Me.TOTALMEDIAEF.Width = 70
        '
        'MEDIAF
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MEDIAF.DefaultCellStyle = DataGridViewCellStyle13
        Me.MEDIAF.HeaderText = "MEDIA"
        Me.MEDIAF.Name = "MEDIAF"
        Me.MEDIAF.ReadOnly = True
        Me.MEDIAF.Width = 70
        '
        'MARZOTICKET
        '
        Me.MARZOTICKET.DataPropertyName = "MARZO"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MARZOTICKET.DefaultCellStyle = DataGridViewCellStyle14
        Me.MARZOTICKET.HeaderText = "MAR"
        Me.MARZOTICKET.Name = "MARZOTICKET"
        Me.MARZOTICKET.ReadOnly = True
        Me.MARZOTICKET.Width = 55
        '
        'TOTALMEDIAM
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALMEDIAM.DefaultCellStyle = DataGridViewCellStyle15
        Me.TOTALMEDIAM.HeaderText = "TOTAL"
        Me.TOTALMEDIAM.Name = "TOTALMEDIAM"
        Me.TOTALMEDIAM.ReadOnly = True
        Me.TOTALMEDIAM.Width = 70
        '
        'MEDIAMA
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MEDIAMA.DefaultCellStyle = DataGridViewCellStyle16
        Me.MEDIAMA.HeaderText = "MEDIA"
        Me.MEDIAMA.Name = "MEDIAMA"
        Me.MEDIAMA.ReadOnly = True
        Me.MEDIAMA.Width = 70
        '
        'ABRILTICKET
        '
        Me.ABRILTICKET.DataPropertyName = "ABRIL"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ABRILTICKET.DefaultCellStyle = DataGridViewCellStyle17
        Me.ABRILTICKET.HeaderText = "ABR"
        Me.ABRILTICKET.Name = "ABRILTICKET"
        Me.ABRILTICKET.ReadOnly = True
        Me.ABRILTICKET.Width = 55
        '
        'TOTALMEDIAA
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALMEDIAA.DefaultCellStyle = DataGridViewCellStyle18
        Me.TOTALMEDIAA.HeaderText = "TOTAL"
        Me.TOTALMEDIAA.Name = "TOTALMEDIAA"
        Me.TOTALMEDIAA.ReadOnly = True
        Me.TOTALMEDIAA.Width = 70
        '
        'MEDIAAB
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MEDIAAB.DefaultCellStyle = DataGridViewCellStyle19
        Me.MEDIAAB.HeaderText = "MEDIA"
        Me.MEDIAAB.Name = "MEDIAAB"
        Me.MEDIAAB.ReadOnly = True
        Me.MEDIAAB.Width = 70
        '
        'MAYOTICKET
        '
        Me.MAYOTICKET.DataPropertyName = "MAYO"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MAYOTICKET.DefaultCellStyle = DataGridViewCellStyle20
        Me.MAYOTICKET.HeaderText = "MAY"
        Me.MAYOTICKET.Name = "MAYOTICKET"
        Me.MAYOTICKET.ReadOnly = True
        Me.MAYOTICKET.Width = 55
        '
        'TOTALMEDIAMA
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALMEDIAMA.DefaultCellStyle = DataGridViewCellStyle2
        Me.TOTALMEDIAMA.HeaderText = "TOTAL"
        Me.TOTALMEDIAMA.Name = "TOTALMEDIAMA"
        Me.TOTALMEDIAMA.ReadOnly = True
        Me.TOTALMEDIAMA.Width = 70
        '
        'MEDIAMAY
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MEDIAMAY.DefaultCellStyle = DataGridViewCellStyle3
        Me.MEDIAMAY.HeaderText = "MEDIA"
        Me.MEDIAMAY.Name = "MEDIAMAY"
        Me.MEDIAMAY.ReadOnly = True
        Me.MEDIAMAY.Width = 70
        '
        'JUNIOTICKET
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JUNIOTICKET.DefaultCellStyle = DataGridViewCellStyle4
        Me.JUNIOTICKET.HeaderText = "JUN"
        Me.JUNIOTICKET.Name = "JUNIOTICKET"
        Me.JUNIOTICKET.ReadOnly = True
        Me.JUNIOTICKET.Width = 55
        '
        'TOTALMEDIAJUN
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALMEDIAJUN.DefaultCellStyle = DataGridViewCellStyle5
        Me.TOTALMEDIAJUN.HeaderText = "TOTAL"
        Me.TOTALMEDIAJUN.Name = "TOTALMEDIAJUN"
        Me.TOTALMEDIAJUN.ReadOnly = True
        Me.TOTALMEDIAJUN.Width = 70
        '
        'MEDIAJ
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MEDIAJ.DefaultCellStyle = DataGridViewCellStyle6
        Me.MEDIAJ.HeaderText = "MEDIA"
        Me.MEDIAJ.Name = "MEDIAJ"
        Me.MEDIAJ.ReadOnly = True
        Me.MEDIAJ.Width = 70
        '
        'JULIOTICKET
        '
        Me.JULIOTICKET.DataPropertyName = "JULIO"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JULIOTICKET.DefaultCellStyle = DataGridViewCellStyle7
        Me.JULIOTICKET.HeaderText = "JUL"
        Me.JULIOTICKET.Name = "JULIOTICKET"
        Me.JULIOTICKET.ReadOnly = True
        Me.JULIOTICKET.Width = 55
        '
        'TOTALMEDIAJUL
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALMEDIAJUL.DefaultCellStyle = DataGridViewCellStyle33
        Me.TOTALMEDIAJUL.HeaderText = "TOTAL"
        Me.TOTALMEDIAJUL.Name = "TOTALMEDIAJUL"
        Me.TOTALMEDIAJUL.ReadOnly = True
        Me.TOTALMEDIAJUL.Width = 70
        '
        'MEDIAJUL
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MEDIAJUL.DefaultCellStyle = DataGridViewCellStyle34
        Me.MEDIAJUL.HeaderText = "MEDIA"
        Me.MEDIAJUL.Name = "MEDIAJUL"
        Me.MEDIAJUL.ReadOnly = True
        Me.MEDIAJUL.Width = 70
        '
        'AGOSTOTICKET
        '
        Me.AGOSTOTICKET.DataPropertyName = "AGOSTO"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AGOSTOTICKET.DefaultCellStyle = DataGridViewCellStyle35
        Me.AGOSTOTICKET.HeaderText = "AGO"
        Me.AGOSTOTICKET.Name = "AGOSTOTICKET"
        Me.AGOSTOTICKET.ReadOnly = True
        Me.AGOSTOTICKET.Width = 55
        '
        'TOTALMEDIAag
        '
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALMEDIAag.DefaultCellStyle = DataGridViewCellStyle36
        Me.TOTALMEDIAag.HeaderText = "TOTAL"
        Me.TOTALMEDIAag.Name = "TOTALMEDIAag"
        Me.TOTALMEDIAag.ReadOnly = True
        Me.TOTALMEDIAag.Width = 70
        '
        'MEDIAAG
        '
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MEDIAAG.DefaultCellStyle = DataGridViewCellStyle37
        Me.MEDIAAG.HeaderText = "MEDIA"
        Me.MEDIAAG.Name = "MEDIAAG"
        Me.MEDIAAG.ReadOnly = True
        Me.MEDIAAG.Width = 70
        '
        'SEPTIEMBRETICKET
        '
        Me.SEPTIEMBRETICKET.DataPropertyName = "SEPTIEMBRE"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle60.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SEPTIEMBRETICKET.DefaultCellStyle = DataGridViewCellStyle60
        Me.SEPTIEMBRETICKET.HeaderText = "SEP"
        Me.SEPTIEMBRETICKET.Name = "SEPTIEMBRETICKET"
        Me.SEPTIEMBRETICKET.ReadOnly = True
        Me.SEPTIEMBRETICKET.Width = 55
        '
        'TOTALMEDIASEP
        '
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALMEDIASEP.DefaultCellStyle = DataGridViewCellStyle38
        Me.TOTALMEDIASEP.HeaderText = "TOTAL"
        Me.TOTALMEDIASEP.Name = "TOTALMEDIASEP"
        Me.TOTALMEDIASEP.ReadOnly = True
        Me.TOTALMEDIASEP.Width = 70
        '
        'MEDIASEP
        '
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MEDIASEP.DefaultCellStyle = DataGridViewCellStyle39
        Me.MEDIASEP.HeaderText = "MEDIA"
        Me.MEDIASEP.Name = "MEDIASEP"
        Me.MEDIASEP.ReadOnly = True
        Me.MEDIASEP.Width = 70
        '
        'OCTUBRETICKET
        '
        Me.OCTUBRETICKET.DataPropertyName = "OCTUBRE"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OCTUBRETICKET.DefaultCellStyle = DataGridViewCellStyle40
        Me.OCTUBRETICKET.HeaderText = "OCT"
        Me.OCTUBRETICKET.Name = "OCTUBRETICKET"
        Me.OCTUBRETICKET.ReadOnly = True
        Me.OCTUBRETICKET.Width = 55
        '
        'TOTALMEDIAOC
        '
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALMEDIAOC.DefaultCellStyle = DataGridViewCellStyle41
        Me.TOTALMEDIAOC.HeaderText = "TOTAL"
        Me.TOTALMEDIAOC.Name = "TOTALMEDIAOC"
        Me.TOTALMEDIAOC.ReadOnly = True
        Me.TOTALMEDIAOC.Width = 70
        '
        'MEDIAOC
        '
        Me.MEDIAOC.HeaderText = "MEDIA"
        Me.MEDIAOC.Name = "MEDIAOC"
        Me.MEDIAOC.ReadOnly = True
        Me.MEDIAOC.Width = 70
        '
        'NOVIEMBRETICKET
        '
        Me.NOVIEMBRETICKET.DataPropertyName = "NOVIEMBRE"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NOVIEMBRETICKET.DefaultCellStyle = DataGridViewCellStyle42
        Me.NOVIEMBRETICKET.HeaderText = "NOV"
        Me.NOVIEMBRETICKET.Name = "NOVIEMBRETICKET"
        Me.NOVIEMBRETICKET.ReadOnly = True
        Me.NOVIEMBRETICKET.Width = 55
        '
        'TOTALMEDIANOV
        '
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALMEDIANOV.DefaultCellStyle = DataGridViewCellStyle43
        Me.TOTALMEDIANOV.HeaderText = "TOTAL"
        Me.TOTALMEDIANOV.Name = "TOTALMEDIANOV"
        Me.TOTALMEDIANOV.ReadOnly = True
        Me.TOTALMEDIANOV.Width = 70
        '
        'MEDIANO
        '
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MEDIANO.DefaultCellStyle = DataGridViewCellStyle44
        Me.MEDIANO.HeaderText = "MEDIA"
        Me.MEDIANO.Name = "MEDIANO"
        Me.MEDIANO.ReadOnly = True
        Me.MEDIANO.Width = 70
        '
        'DICIEMBRETICKET
        '
        Me.DICIEMBRETICKET.DataPropertyName = "DICIEMBRE"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DICIEMBRETICKET.DefaultCellStyle = DataGridViewCellStyle45
        Me.DICIEMBRETICKET.HeaderText = "DIC"
        Me.DICIEMBRETICKET.Name = "DICIEMBRETICKET"
        Me.DICIEMBRETICKET.ReadOnly = True
        Me.DICIEMBRETICKET.Width = 55
        '
        'TOTALMEDIADIC
        '
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALMEDIADIC.DefaultCellStyle = DataGridViewCellStyle46
        Me.TOTALMEDIADIC.HeaderText = "TOTAL"
        Me.TOTALMEDIADIC.Name = "TOTALMEDIADIC"
        Me.TOTALMEDIADIC.ReadOnly = True
        Me.TOTALMEDIADIC.Width = 70
        '
        'MEDIADIC
        '
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MEDIADIC.DefaultCellStyle = DataGridViewCellStyle47
        Me.MEDIADIC.HeaderText = "MEDIA"
        Me.MEDIADIC.Name = "MEDIADIC"
        Me.MEDIADIC.ReadOnly = True
        Me.MEDIADIC.Width = 70
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(972, -1)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(137, 95)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 206
        Me.PictureBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(3, 99)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1110, 6)
        Me.Panel2.TabIndex = 205
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(3, 94)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1110, 6)
        Me.Panel1.TabIndex = 204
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
        Me.ToolStrip.Location = New System.Drawing.Point(-2, 3)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip.Size = New System.Drawing.Size(1115, 94)
        Me.ToolStrip.TabIndex = 203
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
        Me.TSExcel.Size = New System.Drawing.Size(69, 91)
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
        Me.TSSalir.Size = New System.Drawing.Size(68, 91)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 21)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 21)
        Me.Label1.TabIndex = 207
        Me.Label1.Text = "1. Seleccionar Año"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(2, 21)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 21)
        Me.Label2.TabIndex = 208
        Me.Label2.Text = "2. Elegir Reporte"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(998, 121)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 21)
        Me.Label3.TabIndex = 209
        Me.Label3.Text = "4. Buscar"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ComboAnio)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 100)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(170, 158)
        Me.GroupBox1.TabIndex = 210
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ckbTodas)
        Me.GroupBox2.Controls.Add(Me.cmbSucursal2)
        Me.GroupBox2.Controls.Add(Me.ckbSucursal2)
        Me.GroupBox2.Controls.Add(Me.ComboSucursal)
        Me.GroupBox2.Controls.Add(Me.CheckTelefono)
        Me.GroupBox2.Controls.Add(Me.CheckMostrador)
        Me.GroupBox2.Controls.Add(Me.RadioColonia)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.RadioTicketPromedio)
        Me.GroupBox2.Controls.Add(Me.RadioVentaDes)
        Me.GroupBox2.Controls.Add(Me.CheckSucursal)
        Me.GroupBox2.Location = New System.Drawing.Point(184, 100)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(507, 159)
        Me.GroupBox2.TabIndex = 211
        Me.GroupBox2.TabStop = False
        '
        'ckbTodas
        '
        Me.ckbTodas.AutoSize = True
        Me.ckbTodas.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbTodas.Location = New System.Drawing.Point(9, 124)
        Me.ckbTodas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ckbTodas.Name = "ckbTodas"
        Me.ckbTodas.Size = New System.Drawing.Size(152, 21)
        Me.ckbTodas.TabIndex = 213
        Me.ckbTodas.Text = "Todas Las Sucursales"
        Me.ckbTodas.UseVisualStyleBackColor = True
        '
        'cmbSucursal2
        '
        Me.cmbSucursal2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursal2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSucursal2.FormattingEnabled = True
        Me.cmbSucursal2.Location = New System.Drawing.Point(295, 119)
        Me.cmbSucursal2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbSucursal2.Name = "cmbSucursal2"
        Me.cmbSucursal2.Size = New System.Drawing.Size(173, 29)
        Me.cmbSucursal2.TabIndex = 211
        '
        'ckbSucursal2
        '
        Me.ckbSucursal2.AutoSize = True
        Me.ckbSucursal2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbSucursal2.Location = New System.Drawing.Point(185, 124)
        Me.ckbSucursal2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ckbSucursal2.Name = "ckbSucursal2"
        Me.ckbSucursal2.Size = New System.Drawing.Size(102, 21)
        Me.ckbSucursal2.TabIndex = 212
        Me.ckbSucursal2.Text = "Por Sucursal"
        Me.ckbSucursal2.UseVisualStyleBackColor = True
        '
        'ComboSucursal
        '
        Me.ComboSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboSucursal.FormattingEnabled = True
        Me.ComboSucursal.Location = New System.Drawing.Point(295, 49)
        Me.ComboSucursal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ComboSucursal.Name = "ComboSucursal"
        Me.ComboSucursal.Size = New System.Drawing.Size(173, 29)
        Me.ComboSucursal.TabIndex = 209
        '
        'CheckSucursal
        '
        Me.CheckSucursal.AutoSize = True
        Me.CheckSucursal.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckSucursal.Location = New System.Drawing.Point(185, 53)
        Me.CheckSucursal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckSucursal.Name = "CheckSucursal"
        Me.CheckSucursal.Size = New System.Drawing.Size(102, 21)
        Me.CheckSucursal.TabIndex = 210
        Me.CheckSucursal.Text = "Por Sucursal"
        Me.CheckSucursal.UseVisualStyleBackColor = True
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(18, 1129)
        Me.lblPorcentaje.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(19, 21)
        Me.lblPorcentaje.TabIndex = 213
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Location = New System.Drawing.Point(51, 1134)
        Me.ProgressBarAreas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(1242, 21)
        Me.ProgressBarAreas.TabIndex = 212
        Me.ProgressBarAreas.Visible = False
        '
        'DataColonia
        '
        Me.DataColonia.AllowUserToAddRows = False
        Me.DataColonia.AllowUserToDeleteRows = False
        Me.DataColonia.AllowUserToResizeColumns = False
        Me.DataColonia.AllowUserToResizeRows = False
        Me.DataColonia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.DataColonia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataColonia.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.COLONIA, Me.ENEROCOLONIA, Me.FEBREROCOLONIA, Me.MARZOCOLONIA, Me.ABRILCOLONIA, Me.MAYOCOLONIA, Me.JUNIOCOLONIA, Me.JULIOCOLONIA, Me.AGOSTOCOLONIA, Me.SEPTIEMBRECOLONIA, Me.OCTUBRECOLONIA, Me.NOVIEMBRECOLONIA, Me.DICIEMBRECOLONIA, Me.TOTALCOLONIA})
        Me.DataColonia.Location = New System.Drawing.Point(1, 266)
        Me.DataColonia.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataColonia.Name = "DataColonia"
        Me.DataColonia.ReadOnly = True
        Me.DataColonia.RowHeadersVisible = False
        Me.DataColonia.RowTemplate.DividerHeight = 1
        Me.DataColonia.RowTemplate.Height = 30
        Me.DataColonia.Size = New System.Drawing.Size(1112, 366)
        Me.DataColonia.TabIndex = 214
        '
        'COLONIA
        '
        Me.COLONIA.DataPropertyName = "COLONIA"
        Me.COLONIA.HeaderText = "COLONIA"
        Me.COLONIA.Name = "COLONIA"
        Me.COLONIA.ReadOnly = True
        Me.COLONIA.Width = 200
        '
        'ENEROCOLONIA
        '
        Me.ENEROCOLONIA.DataPropertyName = "ENERO"
        Me.ENEROCOLONIA.HeaderText = "ENE"
        Me.ENEROCOLONIA.Name = "ENEROCOLONIA"
        Me.ENEROCOLONIA.ReadOnly = True
        Me.ENEROCOLONIA.Width = 70
        '
        'FEBREROCOLONIA
        '
        Me.FEBREROCOLONIA.DataPropertyName = "FEBRERO"
        Me.FEBREROCOLONIA.HeaderText = "FEB"
        Me.FEBREROCOLONIA.Name = "FEBREROCOLONIA"
        Me.FEBREROCOLONIA.ReadOnly = True
        Me.FEBREROCOLONIA.Width = 70
        '
        'MARZOCOLONIA
        '
        Me.MARZOCOLONIA.DataPropertyName = "MARZO"
        Me.MARZOCOLONIA.HeaderText = "MAR"
        Me.MARZOCOLONIA.Name = "MARZOCOLONIA"
        Me.MARZOCOLONIA.ReadOnly = True
        Me.MARZOCOLONIA.Width = 70
        '
        'ABRILCOLONIA
        '
        Me.ABRILCOLONIA.DataPropertyName = "ABRIL"
        Me.ABRILCOLONIA.HeaderText = "ABR"
        Me.ABRILCOLONIA.Name = "ABRILCOLONIA"
        Me.ABRILCOLONIA.ReadOnly = True
        Me.ABRILCOLONIA.Width = 70
        '
        'MAYOCOLONIA
        '
        Me.MAYOCOLONIA.DataPropertyName = "MAYO"
        Me.MAYOCOLONIA.HeaderText = "MAY"
        Me.MAYOCOLONIA.Name = "MAYOCOLONIA"
        Me.MAYOCOLONIA.ReadOnly = True
        Me.MAYOCOLONIA.Width = 70
        '
        'JUNIOCOLONIA
        '
        Me.JUNIOCOLONIA.DataPropertyName = "JUNIO"
        Me.JUNIOCOLONIA.HeaderText = "JUN"
        Me.JUNIOCOLONIA.Name = "JUNIOCOLONIA"
        Me.JUNIOCOLONIA.ReadOnly = True
        Me.JUNIOCOLONIA.Width = 70
        '
        'JULIOCOLONIA
        '
        Me.JULIOCOLONIA.DataPropertyName = "JULIO"
        Me.JULIOCOLONIA.HeaderText = "JUL"
        Me.JULIOCOLONIA.Name = "JULIOCOLONIA"
        Me.JULIOCOLONIA.ReadOnly = True
        Me.JULIOCOLONIA.Width = 70
        '
        'AGOSTOCOLONIA
        '
        Me.AGOSTOCOLONIA.DataPropertyName = "AGOSTO"
        Me.AGOSTOCOLONIA.HeaderText = "AGO"
        Me.AGOSTOCOLONIA.Name = "AGOSTOCOLONIA"
        Me.AGOSTOCOLONIA.ReadOnly = True
        Me.AGOSTOCOLONIA.Width = 70
        '
        'SEPTIEMBRECOLONIA
        '
        Me.SEPTIEMBRECOLONIA.DataPropertyName = "SEPTIEMBRE"
        Me.SEPTIEMBRECOLONIA.HeaderText = "SEP"
        Me.SEPTIEMBRECOLONIA.Name = "SEPTIEMBRECOLONIA"
        Me.SEPTIEMBRECOLONIA.ReadOnly = True
        Me.SEPTIEMBRECOLONIA.Width = 70
        '
        'OCTUBRECOLONIA
        '
        Me.OCTUBRECOLONIA.DataPropertyName = "OCTUBRE"
        Me.OCTUBRECOLONIA.HeaderText = "OCT"
        Me.OCTUBRECOLONIA.Name = "OCTUBRECOLONIA"
        Me.OCTUBRECOLONIA.ReadOnly = True
        Me.OCTUBRECOLONIA.Width = 70
        '
        'NOVIEMBRECOLONIA
        '
        Me.NOVIEMBRECOLONIA.DataPropertyName = "NOVIEMBRE"
        Me.NOVIEMBRECOLONIA.HeaderText = "NOV"
        Me.NOVIEMBRECOLONIA.Name = "NOVIEMBRECOLONIA"
        Me.NOVIEMBRECOLONIA.ReadOnly = True
        Me.NOVIEMBRECOLONIA.Width = 70
        '
        'DICIEMBRECOLONIA
        '
        Me.DICIEMBRECOLONIA.DataPropertyName = "DICIEMBRE"
        Me.DICIEMBRECOLONIA.HeaderText = "DIC"
        Me.DICIEMBRECOLONIA.Name = "DICIEMBRECOLONIA"
        Me.DICIEMBRECOLONIA.ReadOnly = True
        Me.DICIEMBRECOLONIA.Width = 70
        '
        'TOTALCOLONIA
        '
        DataGridViewCellStyle100.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALCOLONIA.DefaultCellStyle = DataGridViewCellStyle100
        Me.TOTALCOLONIA.HeaderText = "TOTAL"
        Me.TOTALCOLONIA.Name = "TOTALCOLONIA"
        Me.TOTALCOLONIA.ReadOnly = True
        Me.TOTALCOLONIA.Width = 70
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.date2)
        Me.GroupBox3.Controls.Add(Me.date1)
        Me.GroupBox3.Controls.Add(Me.checkPeriodo)
        Me.GroupBox3.Controls.Add(Me.CheckMes)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.ComboMes)
        Me.GroupBox3.Location = New System.Drawing.Point(696, 101)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Size = New System.Drawing.Size(298, 158)
        Me.GroupBox3.TabIndex = 211
        Me.GroupBox3.TabStop = False
        '
        'CheckMes
        '
        Me.CheckMes.AutoSize = True
        Me.CheckMes.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckMes.Location = New System.Drawing.Point(12, 49)
        Me.CheckMes.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckMes.Name = "CheckMes"
        Me.CheckMes.Size = New System.Drawing.Size(103, 17)
        Me.CheckMes.TabIndex = 208
        Me.CheckMes.Text = "Seleccione Mes"
        Me.CheckMes.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 21)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 21)
        Me.Label4.TabIndex = 207
        Me.Label4.Text = "3. Opcional"
        '
        'ComboMes
        '
        Me.ComboMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMes.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboMes.FormattingEnabled = True
        Me.ComboMes.Items.AddRange(New Object() {"ENERO", "FEBRERO", "MARZO", "ABRIL", "MAYO", "JUNIO", "JULIO", "AGOSTO", "SEPTIEMBRE", "OCTUBRE", "NOVIEMBRE", "DICIEMBRE"})
        Me.ComboMes.Location = New System.Drawing.Point(123, 42)
        Me.ComboMes.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ComboMes.Name = "ComboMes"
        Me.ComboMes.Size = New System.Drawing.Size(133, 28)
        Me.ComboMes.TabIndex = 4
        '
        'DataMes
        '
        Me.DataMes.AllowUserToAddRows = False
        Me.DataMes.AllowUserToDeleteRows = False
        Me.DataMes.AllowUserToResizeColumns = False
        Me.DataMes.AllowUserToResizeRows = False
        Me.DataMes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.DataMes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataMes.Location = New System.Drawing.Point(0, 264)
        Me.DataMes.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataMes.Name = "DataMes"
        Me.DataMes.ReadOnly = True
        Me.DataMes.RowHeadersVisible = False
        Me.DataMes.RowTemplate.DividerHeight = 1
        Me.DataMes.RowTemplate.Height = 30
        Me.DataMes.Size = New System.Drawing.Size(1113, 369)
        Me.DataMes.TabIndex = 215
        '
        'dtgSucursalAnual
        '
        Me.dtgSucursalAnual.AllowUserToAddRows = False
        Me.dtgSucursalAnual.AllowUserToDeleteRows = False
        Me.dtgSucursalAnual.AllowUserToResizeColumns = False
        Me.dtgSucursalAnual.AllowUserToResizeRows = False
        Me.dtgSucursalAnual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.dtgSucursalAnual.ColumnHeadersHeight = 30
        Me.dtgSucursalAnual.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.articulo})
        Me.dtgSucursalAnual.Location = New System.Drawing.Point(1, 265)
        Me.dtgSucursalAnual.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dtgSucursalAnual.Name = "dtgSucursalAnual"
        Me.dtgSucursalAnual.RowHeadersVisible = False
        Me.dtgSucursalAnual.Size = New System.Drawing.Size(1112, 367)
        Me.dtgSucursalAnual.TabIndex = 216
        '
        'articulo
        '
        Me.articulo.DataPropertyName = "articulo"
        Me.articulo.HeaderText = "Articulo"
        Me.articulo.Name = "articulo"
        Me.articulo.Width = 200
        '
        'checkPeriodo
        '
        Me.checkPeriodo.AutoSize = True
        Me.checkPeriodo.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkPeriodo.Location = New System.Drawing.Point(12, 76)
        Me.checkPeriodo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.checkPeriodo.Name = "checkPeriodo"
        Me.checkPeriodo.Size = New System.Drawing.Size(87, 17)
        Me.checkPeriodo.TabIndex = 209
        Me.checkPeriodo.Text = "Por periodo"
        Me.checkPeriodo.UseVisualStyleBackColor = True
        Me.checkPeriodo.Visible = False
        '
        'date1
        '
        Me.date1.CalendarFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date1.Enabled = False
        Me.date1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date1.Location = New System.Drawing.Point(10, 97)
        Me.date1.Name = "date1"
        Me.date1.Size = New System.Drawing.Size(282, 25)
        Me.date1.TabIndex = 210
        Me.date1.Visible = False
        '
        'date2
        '
        Me.date2.CalendarFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date2.Enabled = False
        Me.date2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date2.Location = New System.Drawing.Point(10, 127)
        Me.date2.Name = "date2"
        Me.date2.Size = New System.Drawing.Size(282, 25)
        Me.date2.TabIndex = 211
        Me.date2.Visible = False
        '
        'FormReporteAnual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1113, 634)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DataMes)
        Me.Controls.Add(Me.DataColonia)
        Me.Controls.Add(Me.DataVentaDesplazamiento)
        Me.Controls.Add(Me.dtgSucursalAnual)
        Me.Controls.Add(Me.DataTicketPromedio)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarAreas)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.btnBuscar)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormReporteAnual"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte Anual"
        CType(Me.DataVentaDesplazamiento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTicketPromedio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DataColonia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DataMes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgSucursalAnual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
