<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReportePedidosEspeciales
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormReportePedidosEspeciales))
        Me.txtProducto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataGridBusquedaCodigo = New System.Windows.Forms.DataGridView()
        Me.lblIdArticulo = New System.Windows.Forms.Label()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSBuscar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblContadorBusqueda = New System.Windows.Forms.Label()
        Me.tbReportes = New System.Windows.Forms.TabControl()
        Me.tpGeneral = New System.Windows.Forms.TabPage()
        Me.pnlTotalVentas = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.gridVentasSucursal = New System.Windows.Forms.DataGridView()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnVentasSucursal = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkEnviados = New System.Windows.Forms.CheckBox()
        Me.chkEntregados = New System.Windows.Forms.CheckBox()
        Me.chkSinPagar = New System.Windows.Forms.CheckBox()
        Me.chkPagados = New System.Windows.Forms.CheckBox()
        Me.ChkporFecha = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtFinal = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtInicio = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.gridArticulosApartados = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbEntregados = New System.Windows.Forms.RadioButton()
        Me.rbTodo = New System.Windows.Forms.RadioButton()
        Me.rbNoPagado = New System.Windows.Forms.RadioButton()
        Me.rbPagado = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtBuscar = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboCriterio = New System.Windows.Forms.ComboBox()
        Me.gridReporte = New System.Windows.Forms.DataGridView()
        Me.tpEspecifico = New System.Windows.Forms.TabPage()
        Me.gbHoras = New System.Windows.Forms.GroupBox()
        Me.cmbFinal = New System.Windows.Forms.ComboBox()
        Me.cmbInicio = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rbTodos = New System.Windows.Forms.RadioButton()
        Me.rbEnviados = New System.Windows.Forms.RadioButton()
        Me.rbEntregados2 = New System.Windows.Forms.RadioButton()
        Me.chkAlta = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbSucursal2 = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbAlta = New System.Windows.Forms.RadioButton()
        Me.rbEntrega = New System.Windows.Forms.RadioButton()
        Me.chkFecha = New System.Windows.Forms.CheckBox()
        Me.dtFechaFinal = New System.Windows.Forms.DateTimePicker()
        Me.dtFechaInicio = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnLimpiar = New System.Windows.Forms.Button()
        Me.lblIDArt = New System.Windows.Forms.Label()
        Me.btnbuscarPedido = New System.Windows.Forms.Button()
        Me.txtArticulo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblAviso = New System.Windows.Forms.Label()
        Me.gridEspecifico = New System.Windows.Forms.DataGridView()
        Me.pnlArticulos = New System.Windows.Forms.Panel()
        Me.gridArticulos = New System.Windows.Forms.DataGridView()
        Me.pbtn_cerrar = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnProducto = New System.Windows.Forms.Button()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.pnlExcel = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.tbReportes.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.pnlTotalVentas.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.gridVentasSucursal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.gridArticulosApartados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.gridReporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpEspecifico.SuspendLayout()
        Me.gbHoras.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.gridEspecifico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlArticulos.SuspendLayout()
        CType(Me.gridArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbtn_cerrar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExcel.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtProducto
        '
        Me.txtProducto.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProducto.Location = New System.Drawing.Point(1101, 123)
        Me.txtProducto.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtProducto.Name = "txtProducto"
        Me.txtProducto.Size = New System.Drawing.Size(350, 29)
        Me.txtProducto.TabIndex = 131
        Me.txtProducto.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(1077, 109)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 21)
        Me.Label3.TabIndex = 132
        Me.Label3.Text = "Articulo:"
        Me.Label3.Visible = False
        '
        'DataGridBusquedaCodigo
        '
        Me.DataGridBusquedaCodigo.AllowUserToAddRows = False
        Me.DataGridBusquedaCodigo.AllowUserToDeleteRows = False
        Me.DataGridBusquedaCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaCodigo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaCodigo.Location = New System.Drawing.Point(1196, 432)
        Me.DataGridBusquedaCodigo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridBusquedaCodigo.Name = "DataGridBusquedaCodigo"
        Me.DataGridBusquedaCodigo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaCodigo.Size = New System.Drawing.Size(45, 32)
        Me.DataGridBusquedaCodigo.TabIndex = 404
        '
        'lblIdArticulo
        '
        Me.lblIdArticulo.AutoSize = True
        Me.lblIdArticulo.Location = New System.Drawing.Point(554, 322)
        Me.lblIdArticulo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIdArticulo.Name = "lblIdArticulo"
        Me.lblIdArticulo.Size = New System.Drawing.Size(0, 21)
        Me.lblIdArticulo.TabIndex = 406
        Me.lblIdArticulo.Visible = False
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBuscar, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(3, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1065, 95)
        Me.ToolStrip.TabIndex = 411
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSBuscar
        '
        Me.TSBuscar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSBuscar.Image = My.Resources.Resources.google_web_search_64
        Me.TSBuscar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBuscar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSBuscar.Name = "TSBuscar"
        Me.TSBuscar.Size = New System.Drawing.Size(78, 92)
        Me.TSBuscar.Text = "Buscar - F1"
        Me.TSBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSBuscar.ToolTipText = "Buscar Información del Reporte de Tiempos"
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(69, 92)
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
        Me.TSSalir.Size = New System.Drawing.Size(68, 92)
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
        Me.Panel2.Location = New System.Drawing.Point(-61, 98)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1126, 5)
        Me.Panel2.TabIndex = 413
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-61, 90)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1129, 8)
        Me.Panel1.TabIndex = 412
        '
        'lblContadorBusqueda
        '
        Me.lblContadorBusqueda.AutoSize = True
        Me.lblContadorBusqueda.BackColor = System.Drawing.Color.Transparent
        Me.lblContadorBusqueda.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContadorBusqueda.Location = New System.Drawing.Point(331, 206)
        Me.lblContadorBusqueda.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblContadorBusqueda.Name = "lblContadorBusqueda"
        Me.lblContadorBusqueda.Size = New System.Drawing.Size(0, 21)
        Me.lblContadorBusqueda.TabIndex = 423
        '
        'tbReportes
        '
        Me.tbReportes.Controls.Add(Me.tpGeneral)
        Me.tbReportes.Controls.Add(Me.tpEspecifico)
        Me.tbReportes.Location = New System.Drawing.Point(3, 109)
        Me.tbReportes.Name = "tbReportes"
        Me.tbReportes.SelectedIndex = 0
        Me.tbReportes.Size = New System.Drawing.Size(1062, 534)
        Me.tbReportes.TabIndex = 425
        '
        'tpGeneral
        '
        Me.tpGeneral.Controls.Add(Me.pnlTotalVentas)
        Me.tpGeneral.Controls.Add(Me.btnVentasSucursal)
        Me.tpGeneral.Controls.Add(Me.Label8)
        Me.tpGeneral.Controls.Add(Me.GroupBox3)
        Me.tpGeneral.Controls.Add(Me.ChkporFecha)
        Me.tpGeneral.Controls.Add(Me.lblContadorBusqueda)
        Me.tpGeneral.Controls.Add(Me.Label7)
        Me.tpGeneral.Controls.Add(Me.dtFinal)
        Me.tpGeneral.Controls.Add(Me.Label6)
        Me.tpGeneral.Controls.Add(Me.dtInicio)
        Me.tpGeneral.Controls.Add(Me.Label5)
        Me.tpGeneral.Controls.Add(Me.cmbSucursal)
        Me.tpGeneral.Controls.Add(Me.Label4)
        Me.tpGeneral.Controls.Add(Me.gridArticulosApartados)
        Me.tpGeneral.Controls.Add(Me.GroupBox1)
        Me.tpGeneral.Controls.Add(Me.GroupBox2)
        Me.tpGeneral.Controls.Add(Me.gridReporte)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 30)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGeneral.Size = New System.Drawing.Size(1054, 500)
        Me.tpGeneral.TabIndex = 0
        Me.tpGeneral.Text = "Reporte General"
        Me.tpGeneral.UseVisualStyleBackColor = True
        '
        'pnlTotalVentas
        '
        Me.pnlTotalVentas.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnlTotalVentas.BackColor = System.Drawing.Color.Transparent
        Me.pnlTotalVentas.BackgroundImage = My.Resources.Resources.bgazul2
        Me.pnlTotalVentas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlTotalVentas.Controls.Add(Me.PictureBox2)
        Me.pnlTotalVentas.Controls.Add(Me.GroupBox6)
        Me.pnlTotalVentas.Controls.Add(Me.Label20)
        Me.pnlTotalVentas.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTotalVentas.Location = New System.Drawing.Point(992, 54)
        Me.pnlTotalVentas.Name = "pnlTotalVentas"
        Me.pnlTotalVentas.Size = New System.Drawing.Size(552, 394)
        Me.pnlTotalVentas.TabIndex = 468
        Me.pnlTotalVentas.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = My.Resources.Resources.cerrar24x24
        Me.PictureBox2.Location = New System.Drawing.Point(509, 15)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 28)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.White
        Me.GroupBox6.Controls.Add(Me.gridVentasSucursal)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 57)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(532, 328)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        '
        'gridVentasSucursal
        '
        Me.gridVentasSucursal.AllowUserToAddRows = False
        Me.gridVentasSucursal.AllowUserToDeleteRows = False
        Me.gridVentasSucursal.AllowUserToResizeColumns = False
        Me.gridVentasSucursal.AllowUserToResizeRows = False
        Me.gridVentasSucursal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridVentasSucursal.Location = New System.Drawing.Point(2, 5)
        Me.gridVentasSucursal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gridVentasSucursal.Name = "gridVentasSucursal"
        Me.gridVentasSucursal.ReadOnly = True
        Me.gridVentasSucursal.RowHeadersVisible = False
        Me.gridVentasSucursal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridVentasSucursal.Size = New System.Drawing.Size(528, 318)
        Me.gridVentasSucursal.TabIndex = 2
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.Window
        Me.Label20.Location = New System.Drawing.Point(117, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(319, 25)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "TOTAL DE VENTAS POR SUCURSAL"
        '
        'btnVentasSucursal
        '
        Me.btnVentasSucursal.Location = New System.Drawing.Point(816, 200)
        Me.btnVentasSucursal.Name = "btnVentasSucursal"
        Me.btnVentasSucursal.Size = New System.Drawing.Size(210, 29)
        Me.btnVentasSucursal.TabIndex = 443
        Me.btnVentasSucursal.Text = "Ventas por sucursal"
        Me.btnVentasSucursal.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(812, 202)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 21)
        Me.Label8.TabIndex = 442
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkEnviados)
        Me.GroupBox3.Controls.Add(Me.chkEntregados)
        Me.GroupBox3.Controls.Add(Me.chkSinPagar)
        Me.GroupBox3.Controls.Add(Me.chkPagados)
        Me.GroupBox3.Location = New System.Drawing.Point(838, 7)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Size = New System.Drawing.Size(118, 120)
        Me.GroupBox3.TabIndex = 441
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Estado"
        '
        'chkEnviados
        '
        Me.chkEnviados.AutoSize = True
        Me.chkEnviados.Location = New System.Drawing.Point(7, 68)
        Me.chkEnviados.Name = "chkEnviados"
        Me.chkEnviados.Size = New System.Drawing.Size(91, 25)
        Me.chkEnviados.TabIndex = 3
        Me.chkEnviados.Text = "Enviados"
        Me.chkEnviados.UseVisualStyleBackColor = True
        '
        'chkEntregados
        '
        Me.chkEntregados.AutoSize = True
        Me.chkEntregados.Location = New System.Drawing.Point(7, 93)
        Me.chkEntregados.Name = "chkEntregados"
        Me.chkEntregados.Size = New System.Drawing.Size(107, 25)
        Me.chkEntregados.TabIndex = 2
        Me.chkEntregados.Text = "Entregados"
        Me.chkEntregados.UseVisualStyleBackColor = True
        '
        'chkSinPagar
        '
        Me.chkSinPagar.AutoSize = True
        Me.chkSinPagar.Location = New System.Drawing.Point(7, 47)
        Me.chkSinPagar.Name = "chkSinPagar"
        Me.chkSinPagar.Size = New System.Drawing.Size(94, 25)
        Me.chkSinPagar.TabIndex = 1
        Me.chkSinPagar.Text = "Sin Pagar"
        Me.chkSinPagar.UseVisualStyleBackColor = True
        '
        'chkPagados
        '
        Me.chkPagados.AutoSize = True
        Me.chkPagados.Location = New System.Drawing.Point(7, 25)
        Me.chkPagados.Name = "chkPagados"
        Me.chkPagados.Size = New System.Drawing.Size(87, 25)
        Me.chkPagados.TabIndex = 0
        Me.chkPagados.Text = "Pagados"
        Me.chkPagados.UseVisualStyleBackColor = True
        '
        'ChkporFecha
        '
        Me.ChkporFecha.AutoSize = True
        Me.ChkporFecha.Location = New System.Drawing.Point(289, 141)
        Me.ChkporFecha.Name = "ChkporFecha"
        Me.ChkporFecha.Size = New System.Drawing.Size(150, 25)
        Me.ChkporFecha.TabIndex = 440
        Me.ChkporFecha.Text = "Fecha de entrega:"
        Me.ChkporFecha.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(701, 169)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 21)
        Me.Label7.TabIndex = 439
        Me.Label7.Text = "Final:"
        '
        'dtFinal
        '
        Me.dtFinal.Enabled = False
        Me.dtFinal.Location = New System.Drawing.Point(757, 166)
        Me.dtFinal.Name = "dtFinal"
        Me.dtFinal.Size = New System.Drawing.Size(298, 29)
        Me.dtFinal.TabIndex = 438
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(285, 172)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 21)
        Me.Label6.TabIndex = 437
        Me.Label6.Text = "Fecha Inicio:"
        '
        'dtInicio
        '
        Me.dtInicio.Enabled = False
        Me.dtInicio.Location = New System.Drawing.Point(392, 169)
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(298, 29)
        Me.dtInicio.TabIndex = 436
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 142)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(198, 21)
        Me.Label5.TabIndex = 435
        Me.Label5.Text = "Buscar Sucursal enviado:"
        '
        'cmbSucursal
        '
        Me.cmbSucursal.FormattingEnabled = True
        Me.cmbSucursal.Location = New System.Drawing.Point(12, 172)
        Me.cmbSucursal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(255, 29)
        Me.cmbSucursal.TabIndex = 434
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(447, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(157, 21)
        Me.Label4.TabIndex = 433
        Me.Label4.Text = "Buscar por articulo:"
        '
        'gridArticulosApartados
        '
        Me.gridArticulosApartados.AllowUserToAddRows = False
        Me.gridArticulosApartados.AllowUserToDeleteRows = False
        Me.gridArticulosApartados.AllowUserToResizeColumns = False
        Me.gridArticulosApartados.AllowUserToResizeRows = False
        Me.gridArticulosApartados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridArticulosApartados.Location = New System.Drawing.Point(447, 26)
        Me.gridArticulosApartados.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gridArticulosApartados.Name = "gridArticulosApartados"
        Me.gridArticulosApartados.ReadOnly = True
        Me.gridArticulosApartados.RowHeadersVisible = False
        Me.gridArticulosApartados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridArticulosApartados.Size = New System.Drawing.Size(383, 129)
        Me.gridArticulosApartados.TabIndex = 432
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbEntregados)
        Me.GroupBox1.Controls.Add(Me.rbTodo)
        Me.GroupBox1.Controls.Add(Me.rbNoPagado)
        Me.GroupBox1.Controls.Add(Me.rbPagado)
        Me.GroupBox1.Location = New System.Drawing.Point(288, 7)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(118, 120)
        Me.GroupBox1.TabIndex = 431
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Estado"
        Me.GroupBox1.Visible = False
        '
        'rbEntregados
        '
        Me.rbEntregados.AutoSize = True
        Me.rbEntregados.Location = New System.Drawing.Point(10, 94)
        Me.rbEntregados.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbEntregados.Name = "rbEntregados"
        Me.rbEntregados.Size = New System.Drawing.Size(106, 25)
        Me.rbEntregados.TabIndex = 126
        Me.rbEntregados.Text = "Entregados"
        Me.rbEntregados.UseVisualStyleBackColor = True
        '
        'rbTodo
        '
        Me.rbTodo.AutoSize = True
        Me.rbTodo.Checked = True
        Me.rbTodo.Location = New System.Drawing.Point(10, 24)
        Me.rbTodo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbTodo.Name = "rbTodo"
        Me.rbTodo.Size = New System.Drawing.Size(68, 25)
        Me.rbTodo.TabIndex = 125
        Me.rbTodo.TabStop = True
        Me.rbTodo.Text = "Todos"
        Me.rbTodo.UseVisualStyleBackColor = True
        '
        'rbNoPagado
        '
        Me.rbNoPagado.AutoSize = True
        Me.rbNoPagado.Location = New System.Drawing.Point(10, 47)
        Me.rbNoPagado.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbNoPagado.Name = "rbNoPagado"
        Me.rbNoPagado.Size = New System.Drawing.Size(94, 25)
        Me.rbNoPagado.TabIndex = 124
        Me.rbNoPagado.Text = "Sin pagar"
        Me.rbNoPagado.UseVisualStyleBackColor = True
        '
        'rbPagado
        '
        Me.rbPagado.AutoSize = True
        Me.rbPagado.Location = New System.Drawing.Point(10, 71)
        Me.rbPagado.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbPagado.Name = "rbPagado"
        Me.rbPagado.Size = New System.Drawing.Size(79, 25)
        Me.rbPagado.TabIndex = 123
        Me.rbPagado.Text = "Pagado"
        Me.rbPagado.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtBuscar)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.ComboCriterio)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(273, 129)
        Me.GroupBox2.TabIndex = 430
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Criterio de Busqueda"
        '
        'txtBuscar
        '
        Me.txtBuscar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuscar.Location = New System.Drawing.Point(10, 90)
        Me.txtBuscar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtBuscar.Name = "txtBuscar"
        Me.txtBuscar.Size = New System.Drawing.Size(234, 29)
        Me.txtBuscar.TabIndex = 128
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 66)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 21)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "Buscar:"
        '
        'ComboCriterio
        '
        Me.ComboCriterio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCriterio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboCriterio.FormattingEnabled = True
        Me.ComboCriterio.Location = New System.Drawing.Point(10, 32)
        Me.ComboCriterio.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ComboCriterio.Name = "ComboCriterio"
        Me.ComboCriterio.Size = New System.Drawing.Size(234, 29)
        Me.ComboCriterio.TabIndex = 0
        '
        'gridReporte
        '
        Me.gridReporte.AllowUserToAddRows = False
        Me.gridReporte.AllowUserToDeleteRows = False
        Me.gridReporte.AllowUserToResizeColumns = False
        Me.gridReporte.AllowUserToResizeRows = False
        Me.gridReporte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridReporte.Location = New System.Drawing.Point(2, 232)
        Me.gridReporte.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gridReporte.Name = "gridReporte"
        Me.gridReporte.ReadOnly = True
        Me.gridReporte.RowHeadersVisible = False
        Me.gridReporte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridReporte.Size = New System.Drawing.Size(1048, 263)
        Me.gridReporte.TabIndex = 1
        '
        'tpEspecifico
        '
        Me.tpEspecifico.Controls.Add(Me.gbHoras)
        Me.tpEspecifico.Controls.Add(Me.GroupBox7)
        Me.tpEspecifico.Controls.Add(Me.chkAlta)
        Me.tpEspecifico.Controls.Add(Me.Label14)
        Me.tpEspecifico.Controls.Add(Me.cmbSucursal2)
        Me.tpEspecifico.Controls.Add(Me.GroupBox5)
        Me.tpEspecifico.Controls.Add(Me.btnLimpiar)
        Me.tpEspecifico.Controls.Add(Me.lblIDArt)
        Me.tpEspecifico.Controls.Add(Me.btnbuscarPedido)
        Me.tpEspecifico.Controls.Add(Me.txtArticulo)
        Me.tpEspecifico.Controls.Add(Me.Label11)
        Me.tpEspecifico.Controls.Add(Me.lblAviso)
        Me.tpEspecifico.Controls.Add(Me.gridEspecifico)
        Me.tpEspecifico.Location = New System.Drawing.Point(4, 30)
        Me.tpEspecifico.Name = "tpEspecifico"
        Me.tpEspecifico.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEspecifico.Size = New System.Drawing.Size(1054, 500)
        Me.tpEspecifico.TabIndex = 1
        Me.tpEspecifico.Text = "Reporte Entrega de articulo"
        Me.tpEspecifico.UseVisualStyleBackColor = True
        '
        'gbHoras
        '
        Me.gbHoras.Controls.Add(Me.cmbFinal)
        Me.gbHoras.Controls.Add(Me.cmbInicio)
        Me.gbHoras.Controls.Add(Me.Label10)
        Me.gbHoras.Controls.Add(Me.Label9)
        Me.gbHoras.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.gbHoras.Location = New System.Drawing.Point(349, 1)
        Me.gbHoras.Name = "gbHoras"
        Me.gbHoras.Size = New System.Drawing.Size(270, 100)
        Me.gbHoras.TabIndex = 478
        Me.gbHoras.TabStop = False
        Me.gbHoras.Text = "Buscar por Hora"
        '
        'cmbFinal
        '
        Me.cmbFinal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFinal.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmbFinal.FormattingEnabled = True
        Me.cmbFinal.Location = New System.Drawing.Point(57, 66)
        Me.cmbFinal.Name = "cmbFinal"
        Me.cmbFinal.Size = New System.Drawing.Size(207, 29)
        Me.cmbFinal.TabIndex = 491
        '
        'cmbInicio
        '
        Me.cmbInicio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInicio.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmbInicio.FormattingEnabled = True
        Me.cmbInicio.Location = New System.Drawing.Point(57, 29)
        Me.cmbInicio.Name = "cmbInicio"
        Me.cmbInicio.Size = New System.Drawing.Size(207, 29)
        Me.cmbInicio.TabIndex = 490
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(2, 32)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 21)
        Me.Label10.TabIndex = 448
        Me.Label10.Text = "Inicio:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 69)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 21)
        Me.Label9.TabIndex = 450
        Me.Label9.Text = "Final:"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rbTodos)
        Me.GroupBox7.Controls.Add(Me.rbEnviados)
        Me.GroupBox7.Controls.Add(Me.rbEntregados2)
        Me.GroupBox7.Location = New System.Drawing.Point(319, 103)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(462, 46)
        Me.GroupBox7.TabIndex = 469
        Me.GroupBox7.TabStop = False
        '
        'rbTodos
        '
        Me.rbTodos.AutoSize = True
        Me.rbTodos.Checked = True
        Me.rbTodos.Location = New System.Drawing.Point(8, 15)
        Me.rbTodos.Name = "rbTodos"
        Me.rbTodos.Size = New System.Drawing.Size(68, 25)
        Me.rbTodos.TabIndex = 471
        Me.rbTodos.TabStop = True
        Me.rbTodos.Text = "Todos"
        Me.rbTodos.UseVisualStyleBackColor = True
        '
        'rbEnviados
        '
        Me.rbEnviados.AutoSize = True
        Me.rbEnviados.Location = New System.Drawing.Point(306, 15)
        Me.rbEnviados.Name = "rbEnviados"
        Me.rbEnviados.Size = New System.Drawing.Size(147, 25)
        Me.rbEnviados.TabIndex = 470
        Me.rbEnviados.Text = "Total de enviados"
        Me.rbEnviados.UseVisualStyleBackColor = True
        '
        'rbEntregados2
        '
        Me.rbEntregados2.AutoSize = True
        Me.rbEntregados2.Location = New System.Drawing.Point(113, 15)
        Me.rbEntregados2.Name = "rbEntregados2"
        Me.rbEntregados2.Size = New System.Drawing.Size(163, 25)
        Me.rbEntregados2.TabIndex = 469
        Me.rbEntregados2.Text = "Total de entregados"
        Me.rbEntregados2.UseVisualStyleBackColor = True
        '
        'chkAlta
        '
        Me.chkAlta.AutoSize = True
        Me.chkAlta.Location = New System.Drawing.Point(915, 219)
        Me.chkAlta.Name = "chkAlta"
        Me.chkAlta.Size = New System.Drawing.Size(56, 25)
        Me.chkAlta.TabIndex = 461
        Me.chkAlta.Text = "Alta"
        Me.chkAlta.UseVisualStyleBackColor = True
        Me.chkAlta.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 86)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(198, 21)
        Me.Label14.TabIndex = 464
        Me.Label14.Text = "Buscar Sucursal enviado:"
        '
        'cmbSucursal2
        '
        Me.cmbSucursal2.BackColor = System.Drawing.Color.White
        Me.cmbSucursal2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursal2.FormattingEnabled = True
        Me.cmbSucursal2.Location = New System.Drawing.Point(11, 114)
        Me.cmbSucursal2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbSucursal2.Name = "cmbSucursal2"
        Me.cmbSucursal2.Size = New System.Drawing.Size(255, 29)
        Me.cmbSucursal2.TabIndex = 463
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbAlta)
        Me.GroupBox5.Controls.Add(Me.rbEntrega)
        Me.GroupBox5.Controls.Add(Me.chkFecha)
        Me.GroupBox5.Controls.Add(Me.dtFechaFinal)
        Me.GroupBox5.Controls.Add(Me.dtFechaInicio)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Location = New System.Drawing.Point(624, 2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(424, 100)
        Me.GroupBox5.TabIndex = 462
        Me.GroupBox5.TabStop = False
        '
        'rbAlta
        '
        Me.rbAlta.AutoSize = True
        Me.rbAlta.Location = New System.Drawing.Point(279, 0)
        Me.rbAlta.Name = "rbAlta"
        Me.rbAlta.Size = New System.Drawing.Size(55, 25)
        Me.rbAlta.TabIndex = 469
        Me.rbAlta.Text = "Alta"
        Me.rbAlta.UseVisualStyleBackColor = True
        '
        'rbEntrega
        '
        Me.rbEntrega.AutoSize = True
        Me.rbEntrega.Checked = True
        Me.rbEntrega.Location = New System.Drawing.Point(174, -2)
        Me.rbEntrega.Name = "rbEntrega"
        Me.rbEntrega.Size = New System.Drawing.Size(81, 25)
        Me.rbEntrega.TabIndex = 468
        Me.rbEntrega.TabStop = True
        Me.rbEntrega.Text = "Entrega"
        Me.rbEntrega.UseVisualStyleBackColor = True
        '
        'chkFecha
        '
        Me.chkFecha.AutoSize = True
        Me.chkFecha.Location = New System.Drawing.Point(6, -1)
        Me.chkFecha.Name = "chkFecha"
        Me.chkFecha.Size = New System.Drawing.Size(151, 25)
        Me.chkFecha.TabIndex = 460
        Me.chkFecha.Text = "Buscar por fecha :"
        Me.chkFecha.UseVisualStyleBackColor = True
        '
        'dtFechaFinal
        '
        Me.dtFechaFinal.Enabled = False
        Me.dtFechaFinal.Location = New System.Drawing.Point(109, 65)
        Me.dtFechaFinal.Name = "dtFechaFinal"
        Me.dtFechaFinal.Size = New System.Drawing.Size(298, 29)
        Me.dtFechaFinal.TabIndex = 458
        '
        'dtFechaInicio
        '
        Me.dtFechaInicio.Enabled = False
        Me.dtFechaInicio.Location = New System.Drawing.Point(109, 31)
        Me.dtFechaInicio.Name = "dtFechaInicio"
        Me.dtFechaInicio.Size = New System.Drawing.Size(298, 29)
        Me.dtFechaInicio.TabIndex = 456
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(53, 68)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 21)
        Me.Label12.TabIndex = 459
        Me.Label12.Text = "Final:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(2, 34)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 21)
        Me.Label13.TabIndex = 457
        Me.Label13.Text = "Fecha Inicio:"
        '
        'btnLimpiar
        '
        Me.btnLimpiar.BackgroundImage = My.Resources.Resources.limpiar_icon2_fw
        Me.btnLimpiar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLimpiar.Location = New System.Drawing.Point(292, 23)
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Size = New System.Drawing.Size(34, 31)
        Me.btnLimpiar.TabIndex = 455
        Me.btnLimpiar.TabStop = False
        Me.btnLimpiar.UseVisualStyleBackColor = True
        '
        'lblIDArt
        '
        Me.lblIDArt.AutoSize = True
        Me.lblIDArt.BackColor = System.Drawing.Color.Transparent
        Me.lblIDArt.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDArt.Location = New System.Drawing.Point(7, 36)
        Me.lblIDArt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIDArt.Name = "lblIDArt"
        Me.lblIDArt.Size = New System.Drawing.Size(0, 21)
        Me.lblIDArt.TabIndex = 454
        Me.lblIDArt.Visible = False
        '
        'btnbuscarPedido
        '
        Me.btnbuscarPedido.BackgroundImage = CType(resources.GetObject("btnbuscarPedido.BackgroundImage"), System.Drawing.Image)
        Me.btnbuscarPedido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnbuscarPedido.Location = New System.Drawing.Point(252, 23)
        Me.btnbuscarPedido.Name = "btnbuscarPedido"
        Me.btnbuscarPedido.Size = New System.Drawing.Size(34, 31)
        Me.btnbuscarPedido.TabIndex = 453
        Me.btnbuscarPedido.TabStop = False
        Me.btnbuscarPedido.UseVisualStyleBackColor = True
        '
        'txtArticulo
        '
        Me.txtArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArticulo.Location = New System.Drawing.Point(11, 25)
        Me.txtArticulo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(234, 29)
        Me.txtArticulo.TabIndex = 451
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 1)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(157, 21)
        Me.Label11.TabIndex = 452
        Me.Label11.Text = "Buscar por articulo:"
        '
        'lblAviso
        '
        Me.lblAviso.AutoSize = True
        Me.lblAviso.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblAviso.ForeColor = System.Drawing.Color.Red
        Me.lblAviso.Location = New System.Drawing.Point(390, 264)
        Me.lblAviso.Name = "lblAviso"
        Me.lblAviso.Size = New System.Drawing.Size(256, 19)
        Me.lblAviso.TabIndex = 16
        Me.lblAviso.Text = "NO HAY REGISTRO EN ESTA BUSQUEDA"
        Me.lblAviso.Visible = False
        '
        'gridEspecifico
        '
        Me.gridEspecifico.AllowUserToAddRows = False
        Me.gridEspecifico.AllowUserToDeleteRows = False
        Me.gridEspecifico.AllowUserToResizeColumns = False
        Me.gridEspecifico.AllowUserToResizeRows = False
        Me.gridEspecifico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridEspecifico.Location = New System.Drawing.Point(4, 154)
        Me.gridEspecifico.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gridEspecifico.Name = "gridEspecifico"
        Me.gridEspecifico.ReadOnly = True
        Me.gridEspecifico.RowHeadersVisible = False
        Me.gridEspecifico.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridEspecifico.Size = New System.Drawing.Size(1048, 311)
        Me.gridEspecifico.TabIndex = 2
        '
        'pnlArticulos
        '
        Me.pnlArticulos.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnlArticulos.BackColor = System.Drawing.Color.Transparent
        Me.pnlArticulos.BackgroundImage = My.Resources.Resources.bgazul2
        Me.pnlArticulos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlArticulos.Controls.Add(Me.gridArticulos)
        Me.pnlArticulos.Controls.Add(Me.pbtn_cerrar)
        Me.pnlArticulos.Controls.Add(Me.Label1)
        Me.pnlArticulos.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlArticulos.Location = New System.Drawing.Point(1070, 220)
        Me.pnlArticulos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlArticulos.Name = "pnlArticulos"
        Me.pnlArticulos.Size = New System.Drawing.Size(629, 350)
        Me.pnlArticulos.TabIndex = 121
        Me.pnlArticulos.Visible = False
        '
        'gridArticulos
        '
        Me.gridArticulos.AllowUserToAddRows = False
        Me.gridArticulos.AllowUserToDeleteRows = False
        Me.gridArticulos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridArticulos.Location = New System.Drawing.Point(16, 73)
        Me.gridArticulos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gridArticulos.Name = "gridArticulos"
        Me.gridArticulos.ReadOnly = True
        Me.gridArticulos.RowHeadersVisible = False
        Me.gridArticulos.Size = New System.Drawing.Size(596, 264)
        Me.gridArticulos.TabIndex = 6
        '
        'pbtn_cerrar
        '
        Me.pbtn_cerrar.BackColor = System.Drawing.Color.Transparent
        Me.pbtn_cerrar.ErrorImage = Nothing
        Me.pbtn_cerrar.Image = My.Resources.Resources.cerrar24x24
        Me.pbtn_cerrar.Location = New System.Drawing.Point(567, 18)
        Me.pbtn_cerrar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pbtn_cerrar.Name = "pbtn_cerrar"
        Me.pbtn_cerrar.Size = New System.Drawing.Size(45, 45)
        Me.pbtn_cerrar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbtn_cerrar.TabIndex = 5
        Me.pbtn_cerrar.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Location = New System.Drawing.Point(217, 21)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Articulos del pedido"
        '
        'btnProducto
        '
        Me.btnProducto.BackgroundImage = CType(resources.GetObject("btnProducto.BackgroundImage"), System.Drawing.Image)
        Me.btnProducto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnProducto.Location = New System.Drawing.Point(1462, 123)
        Me.btnProducto.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnProducto.Name = "btnProducto"
        Me.btnProducto.Size = New System.Drawing.Size(51, 50)
        Me.btnProducto.TabIndex = 405
        Me.btnProducto.TabStop = False
        Me.btnProducto.UseVisualStyleBackColor = True
        Me.btnProducto.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Location = New System.Drawing.Point(65, 46)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(400, 13)
        Me.ProgressBarAreas.TabIndex = 414
        Me.ProgressBarAreas.Visible = False
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(241, 62)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(19, 21)
        Me.lblPorcentaje.TabIndex = 415
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'pnlExcel
        '
        Me.pnlExcel.Controls.Add(Me.Label15)
        Me.pnlExcel.Controls.Add(Me.ProgressBarAreas)
        Me.pnlExcel.Controls.Add(Me.lblPorcentaje)
        Me.pnlExcel.Location = New System.Drawing.Point(1086, 0)
        Me.pnlExcel.Name = "pnlExcel"
        Me.pnlExcel.Size = New System.Drawing.Size(489, 100)
        Me.pnlExcel.TabIndex = 467
        Me.pnlExcel.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(100, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(318, 21)
        Me.Label15.TabIndex = 416
        Me.Label15.Text = "GENERANDO EXCEL.. PORFAVOR ESPERE."
        '
        'FormReportePedidosEspeciales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1067, 642)
        Me.Controls.Add(Me.pnlExcel)
        Me.Controls.Add(Me.tbReportes)
        Me.Controls.Add(Me.pnlArticulos)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.lblIdArticulo)
        Me.Controls.Add(Me.btnProducto)
        Me.Controls.Add(Me.DataGridBusquedaCodigo)
        Me.Controls.Add(Me.txtProducto)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormReportePedidosEspeciales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte Pedidos Especiales"
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.tbReportes.ResumeLayout(False)
        Me.tpGeneral.ResumeLayout(False)
        Me.tpGeneral.PerformLayout()
        Me.pnlTotalVentas.ResumeLayout(False)
        Me.pnlTotalVentas.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.gridVentasSucursal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.gridArticulosApartados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.gridReporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpEspecifico.ResumeLayout(False)
        Me.tpEspecifico.PerformLayout()
        Me.gbHoras.ResumeLayout(False)
        Me.gbHoras.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.gridEspecifico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlArticulos.ResumeLayout(False)
        Me.pnlArticulos.PerformLayout()
        CType(Me.gridArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbtn_cerrar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExcel.ResumeLayout(False)
        Me.pnlExcel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlArticulos As System.Windows.Forms.Panel
    Friend WithEvents pbtn_cerrar As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gridArticulos As System.Windows.Forms.DataGridView
    Friend WithEvents txtProducto As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DataGridBusquedaCodigo As System.Windows.Forms.DataGridView
    Friend WithEvents btnProducto As System.Windows.Forms.Button
    Friend WithEvents lblIdArticulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblContadorBusqueda As System.Windows.Forms.Label
    Friend WithEvents tbReportes As System.Windows.Forms.TabControl
    Friend WithEvents tpGeneral As System.Windows.Forms.TabPage
    Friend WithEvents gridReporte As System.Windows.Forms.DataGridView
    Friend WithEvents tpEspecifico As System.Windows.Forms.TabPage
    Friend WithEvents gridEspecifico As System.Windows.Forms.DataGridView
    Friend WithEvents lblAviso As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkEntregados As System.Windows.Forms.CheckBox
    Friend WithEvents chkSinPagar As System.Windows.Forms.CheckBox
    Friend WithEvents chkPagados As System.Windows.Forms.CheckBox
    Friend WithEvents ChkporFecha As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents gridArticulosApartados As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbEntregados As System.Windows.Forms.RadioButton
    Friend WithEvents rbTodo As System.Windows.Forms.RadioButton
    Friend WithEvents rbNoPagado As System.Windows.Forms.RadioButton
    Friend WithEvents rbPagado As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBuscar As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboCriterio As System.Windows.Forms.ComboBox
    Friend WithEvents txtArticulo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnbuscarPedido As System.Windows.Forms.Button
    Friend WithEvents lblIDArt As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents btnLimpiar As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtFechaFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dtFechaInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkFecha As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbSucursal2 As System.Windows.Forms.ComboBox
    Friend WithEvents chkEnviados As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlta As System.Windows.Forms.CheckBox
    Friend WithEvents pnlExcel As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents rbAlta As System.Windows.Forms.RadioButton
    Friend WithEvents rbEntrega As System.Windows.Forms.RadioButton
    Friend WithEvents gridVentasSucursal As System.Windows.Forms.DataGridView
    Friend WithEvents btnVentasSucursal As System.Windows.Forms.Button
    Friend WithEvents pnlTotalVentas As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbEnviados As System.Windows.Forms.RadioButton
    Friend WithEvents rbEntregados2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbTodos As System.Windows.Forms.RadioButton
    Friend WithEvents gbHoras As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFinal As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInicio As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
