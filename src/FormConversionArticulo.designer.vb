<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConversionArticulo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConversionArticulo))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupArticulos = New System.Windows.Forms.GroupBox
        Me.txtFolio = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNombreArticulo = New System.Windows.Forms.TextBox
        Me.btnNuevo = New System.Windows.Forms.Button
        Me.btnBusquedaArticulo = New System.Windows.Forms.Button
        Me.txtIDArticulo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDetalles = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboArea = New System.Windows.Forms.ComboBox
        Me.txtSumaTotal = New System.Windows.Forms.TextBox
        Me.txtUnidad = New System.Windows.Forms.TextBox
        Me.txtUnidadMerma = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMerma = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton
        Me.TSBuscar = New System.Windows.Forms.ToolStripButton
        Me.TSVenta = New System.Windows.Forms.ToolStripButton
        Me.TSSalir = New System.Windows.Forms.ToolStripButton
        Me.DataGridBusquedaCodigo = New System.Windows.Forms.DataGridView
        Me.DataGridConversion = New System.Windows.Forms.DataGridView
        Me.ID_ARTICULO1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MATERIAPRIMA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CANTIDAD1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UNIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RANGO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MERMASU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtPorcentajeMerma = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.gbConversionDia = New System.Windows.Forms.GroupBox
        Me.DataGridConversionHistorico = New System.Windows.Forms.DataGridView
        Me.FECHA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ARTICULOCONVERSION = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CANTIDADCONVERSION = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupArticulos.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridConversion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbConversionDia.SuspendLayout()
        CType(Me.DataGridConversionHistorico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupArticulos
        '
        Me.GroupArticulos.BackColor = System.Drawing.Color.Transparent
        Me.GroupArticulos.Controls.Add(Me.txtFolio)
        Me.GroupArticulos.Controls.Add(Me.Label3)
        Me.GroupArticulos.Controls.Add(Me.txtNombreArticulo)
        Me.GroupArticulos.Controls.Add(Me.btnNuevo)
        Me.GroupArticulos.Controls.Add(Me.btnBusquedaArticulo)
        Me.GroupArticulos.Controls.Add(Me.txtIDArticulo)
        Me.GroupArticulos.Controls.Add(Me.Label5)
        Me.GroupArticulos.Controls.Add(Me.txtDetalles)
        Me.GroupArticulos.Controls.Add(Me.Label1)
        Me.GroupArticulos.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupArticulos.Location = New System.Drawing.Point(3, 104)
        Me.GroupArticulos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupArticulos.Name = "GroupArticulos"
        Me.GroupArticulos.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupArticulos.Size = New System.Drawing.Size(811, 121)
        Me.GroupArticulos.TabIndex = 87
        Me.GroupArticulos.TabStop = False
        Me.GroupArticulos.Text = "Materia Prima"
        '
        'txtFolio
        '
        Me.txtFolio.AccessibleName = "0"
        Me.txtFolio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolio.Location = New System.Drawing.Point(81, 21)
        Me.txtFolio.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(156, 29)
        Me.txtFolio.TabIndex = 3
        Me.txtFolio.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 26)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 21)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "Folio:"
        '
        'txtNombreArticulo
        '
        Me.txtNombreArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreArticulo.Location = New System.Drawing.Point(15, 82)
        Me.txtNombreArticulo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtNombreArticulo.Name = "txtNombreArticulo"
        Me.txtNombreArticulo.Size = New System.Drawing.Size(311, 29)
        Me.txtNombreArticulo.TabIndex = 1
        Me.txtNombreArticulo.Tag = "Nombre Articulo"
        '
        'btnNuevo
        '
        Me.btnNuevo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevo.Image = My.Resources.Resources.limpiar_icon2_fw
        Me.btnNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuevo.Location = New System.Drawing.Point(244, 19)
        Me.btnNuevo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(97, 33)
        Me.btnNuevo.TabIndex = 8
        Me.btnNuevo.TabStop = False
        Me.btnNuevo.Text = "Limpiar"
        Me.btnNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'btnBusquedaArticulo
        '
        Me.btnBusquedaArticulo.BackgroundImage = CType(resources.GetObject("btnBusquedaArticulo.BackgroundImage"), System.Drawing.Image)
        Me.btnBusquedaArticulo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBusquedaArticulo.Location = New System.Drawing.Point(330, 81)
        Me.btnBusquedaArticulo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnBusquedaArticulo.Name = "btnBusquedaArticulo"
        Me.btnBusquedaArticulo.Size = New System.Drawing.Size(40, 30)
        Me.btnBusquedaArticulo.TabIndex = 2
        Me.btnBusquedaArticulo.TabStop = False
        Me.btnBusquedaArticulo.UseVisualStyleBackColor = True
        '
        'txtIDArticulo
        '
        Me.txtIDArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDArticulo.Location = New System.Drawing.Point(17, 82)
        Me.txtIDArticulo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtIDArticulo.Name = "txtIDArticulo"
        Me.txtIDArticulo.Size = New System.Drawing.Size(94, 29)
        Me.txtIDArticulo.TabIndex = 1
        Me.txtIDArticulo.TabStop = False
        Me.txtIDArticulo.Tag = "ID Articulo"
        Me.txtIDArticulo.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 58)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 21)
        Me.Label5.TabIndex = 157
        Me.Label5.Text = "Materia Prima:"
        '
        'txtDetalles
        '
        Me.txtDetalles.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetalles.Location = New System.Drawing.Point(477, 17)
        Me.txtDetalles.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtDetalles.Multiline = True
        Me.txtDetalles.Name = "txtDetalles"
        Me.txtDetalles.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDetalles.Size = New System.Drawing.Size(326, 94)
        Me.txtDetalles.TabIndex = 6
        Me.txtDetalles.Tag = "Nombre Articulo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(399, 50)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 21)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "Detalles:"
        '
        'ComboArea
        '
        Me.ComboArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArea.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboArea.FormattingEnabled = True
        Me.ComboArea.Location = New System.Drawing.Point(882, 202)
        Me.ComboArea.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ComboArea.Name = "ComboArea"
        Me.ComboArea.Size = New System.Drawing.Size(404, 29)
        Me.ComboArea.TabIndex = 7
        Me.ComboArea.TabStop = False
        Me.ComboArea.Visible = False
        '
        'txtSumaTotal
        '
        Me.txtSumaTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSumaTotal.Location = New System.Drawing.Point(78, 560)
        Me.txtSumaTotal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtSumaTotal.Name = "txtSumaTotal"
        Me.txtSumaTotal.ReadOnly = True
        Me.txtSumaTotal.Size = New System.Drawing.Size(121, 29)
        Me.txtSumaTotal.TabIndex = 2
        Me.txtSumaTotal.Tag = "Cantidad del Articulo"
        '
        'txtUnidad
        '
        Me.txtUnidad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidad.Location = New System.Drawing.Point(205, 560)
        Me.txtUnidad.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtUnidad.Name = "txtUnidad"
        Me.txtUnidad.ReadOnly = True
        Me.txtUnidad.Size = New System.Drawing.Size(97, 29)
        Me.txtUnidad.TabIndex = 5
        Me.txtUnidad.TabStop = False
        Me.txtUnidad.Tag = "Cantidad del Articulo"
        '
        'txtUnidadMerma
        '
        Me.txtUnidadMerma.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadMerma.Location = New System.Drawing.Point(1088, 217)
        Me.txtUnidadMerma.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtUnidadMerma.Name = "txtUnidadMerma"
        Me.txtUnidadMerma.ReadOnly = True
        Me.txtUnidadMerma.Size = New System.Drawing.Size(88, 29)
        Me.txtUnidadMerma.TabIndex = 3
        Me.txtUnidadMerma.TabStop = False
        Me.txtUnidadMerma.Tag = "Cantidad del Articulo"
        Me.txtUnidadMerma.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 563)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 21)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Total:"
        '
        'txtMerma
        '
        Me.txtMerma.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMerma.Location = New System.Drawing.Point(954, 217)
        Me.txtMerma.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtMerma.Name = "txtMerma"
        Me.txtMerma.Size = New System.Drawing.Size(128, 29)
        Me.txtMerma.TabIndex = 3
        Me.txtMerma.Tag = "Cantidad del Articulo"
        Me.txtMerma.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(948, 186)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(157, 21)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Merma SIN reutilizar:"
        Me.Label4.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(820, 210)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 21)
        Me.Label6.TabIndex = 161
        Me.Label6.Text = "Area:"
        Me.Label6.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-8, 95)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(826, 5)
        Me.Panel2.TabIndex = 90
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-8, 89)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(826, 6)
        Me.Panel1.TabIndex = 89
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSBuscar, Me.TSVenta, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(0, -2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip.Size = New System.Drawing.Size(816, 90)
        Me.ToolStrip.TabIndex = 88
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = My.Resources.Resources._1390967628_save
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(68, 87)
        Me.TSInsertar.Text = "Alta - F1"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Realizar Conversion"
        '
        'TSBuscar
        '
        Me.TSBuscar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSBuscar.Image = My.Resources.Resources.google_web_search_64
        Me.TSBuscar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBuscar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSBuscar.Name = "TSBuscar"
        Me.TSBuscar.Size = New System.Drawing.Size(117, 87)
        Me.TSBuscar.Text = "Conv. del día - F5"
        Me.TSBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSBuscar.ToolTipText = "Consulta de Conversiones del día"
        '
        'TSVenta
        '
        Me.TSVenta.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSVenta.Image = My.Resources.Resources.Actions_view_pim_tasks_icon__1_1
        Me.TSVenta.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSVenta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSVenta.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSVenta.Name = "TSVenta"
        Me.TSVenta.Size = New System.Drawing.Size(120, 87)
        Me.TSVenta.Text = "Venta Rápida - F9"
        Me.TSVenta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 87)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'DataGridBusquedaCodigo
        '
        Me.DataGridBusquedaCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaCodigo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaCodigo.Location = New System.Drawing.Point(1102, 199)
        Me.DataGridBusquedaCodigo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridBusquedaCodigo.Name = "DataGridBusquedaCodigo"
        Me.DataGridBusquedaCodigo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaCodigo.Size = New System.Drawing.Size(45, 32)
        Me.DataGridBusquedaCodigo.TabIndex = 171
        '
        'DataGridConversion
        '
        Me.DataGridConversion.AllowUserToAddRows = False
        Me.DataGridConversion.AllowUserToDeleteRows = False
        Me.DataGridConversion.AllowUserToOrderColumns = True
        Me.DataGridConversion.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridConversion.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridConversion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridConversion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_ARTICULO1, Me.MATERIAPRIMA, Me.CANTIDAD1, Me.ID_ARTICULO, Me.NOMBRE, Me.CANTIDAD, Me.UNIDAD, Me.RANGO, Me.MERMASU})
        Me.DataGridConversion.Location = New System.Drawing.Point(3, 235)
        Me.DataGridConversion.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridConversion.Name = "DataGridConversion"
        Me.DataGridConversion.RowHeadersVisible = False
        Me.DataGridConversion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridConversion.Size = New System.Drawing.Size(811, 322)
        Me.DataGridConversion.TabIndex = 172
        Me.DataGridConversion.TabStop = False
        '
        'ID_ARTICULO1
        '
        Me.ID_ARTICULO1.DataPropertyName = "ID_ARTICULO1"
        Me.ID_ARTICULO1.HeaderText = "ID_ARTICULO1"
        Me.ID_ARTICULO1.Name = "ID_ARTICULO1"
        Me.ID_ARTICULO1.ReadOnly = True
        Me.ID_ARTICULO1.Visible = False
        '
        'MATERIAPRIMA
        '
        Me.MATERIAPRIMA.DataPropertyName = "MATERIAPRIMA"
        Me.MATERIAPRIMA.HeaderText = "MATERIA PRIMA"
        Me.MATERIAPRIMA.Name = "MATERIAPRIMA"
        Me.MATERIAPRIMA.ReadOnly = True
        Me.MATERIAPRIMA.Visible = False
        Me.MATERIAPRIMA.Width = 200
        '
        'CANTIDAD1
        '
        Me.CANTIDAD1.DataPropertyName = "CANTIDAD1"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CANTIDAD1.DefaultCellStyle = DataGridViewCellStyle2
        Me.CANTIDAD1.HeaderText = "CANTIDAD"
        Me.CANTIDAD1.Name = "CANTIDAD1"
        Me.CANTIDAD1.Visible = False
        Me.CANTIDAD1.Width = 90
        '
        'ID_ARTICULO
        '
        Me.ID_ARTICULO.DataPropertyName = "ID_ARTICULO"
        Me.ID_ARTICULO.HeaderText = "ID_ARTICULO"
        Me.ID_ARTICULO.Name = "ID_ARTICULO"
        Me.ID_ARTICULO.ReadOnly = True
        Me.ID_ARTICULO.Visible = False
        '
        'NOMBRE
        '
        Me.NOMBRE.DataPropertyName = "NOMBRE"
        Me.NOMBRE.HeaderText = "SE CONVIERTE EN:"
        Me.NOMBRE.Name = "NOMBRE"
        Me.NOMBRE.ReadOnly = True
        Me.NOMBRE.Width = 350
        '
        'CANTIDAD
        '
        Me.CANTIDAD.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CANTIDAD.DefaultCellStyle = DataGridViewCellStyle3
        Me.CANTIDAD.HeaderText = "CANTIDAD"
        Me.CANTIDAD.Name = "CANTIDAD"
        Me.CANTIDAD.Width = 90
        '
        'UNIDAD
        '
        Me.UNIDAD.DataPropertyName = "UNIDAD"
        Me.UNIDAD.HeaderText = "UNIDAD"
        Me.UNIDAD.Name = "UNIDAD"
        Me.UNIDAD.ReadOnly = True
        '
        'RANGO
        '
        Me.RANGO.DataPropertyName = "RANGO"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.RANGO.DefaultCellStyle = DataGridViewCellStyle4
        Me.RANGO.HeaderText = "RANGO"
        Me.RANGO.Name = "RANGO"
        Me.RANGO.ReadOnly = True
        Me.RANGO.Visible = False
        '
        'MERMASU
        '
        Me.MERMASU.HeaderText = "MERMASU"
        Me.MERMASU.Name = "MERMASU"
        Me.MERMASU.Visible = False
        '
        'txtPorcentajeMerma
        '
        Me.txtPorcentajeMerma.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPorcentajeMerma.Location = New System.Drawing.Point(672, 560)
        Me.txtPorcentajeMerma.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtPorcentajeMerma.Name = "txtPorcentajeMerma"
        Me.txtPorcentajeMerma.ReadOnly = True
        Me.txtPorcentajeMerma.Size = New System.Drawing.Size(103, 29)
        Me.txtPorcentajeMerma.TabIndex = 173
        Me.txtPorcentajeMerma.TabStop = False
        Me.txtPorcentajeMerma.Tag = "Cantidad del Articulo"
        Me.txtPorcentajeMerma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(496, 565)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(158, 21)
        Me.Label8.TabIndex = 174
        Me.Label8.Text = "Porcentaje de Merma"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(785, 564)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 21)
        Me.Label9.TabIndex = 175
        Me.Label9.Text = "%"
        '
        'gbConversionDia
        '
        Me.gbConversionDia.Controls.Add(Me.DataGridConversionHistorico)
        Me.gbConversionDia.Location = New System.Drawing.Point(3, 230)
        Me.gbConversionDia.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbConversionDia.Name = "gbConversionDia"
        Me.gbConversionDia.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gbConversionDia.Size = New System.Drawing.Size(813, 328)
        Me.gbConversionDia.TabIndex = 176
        Me.gbConversionDia.TabStop = False
        Me.gbConversionDia.Text = "Conversiones del día"
        Me.gbConversionDia.Visible = False
        '
        'DataGridConversionHistorico
        '
        Me.DataGridConversionHistorico.AllowUserToAddRows = False
        Me.DataGridConversionHistorico.AllowUserToDeleteRows = False
        Me.DataGridConversionHistorico.AllowUserToResizeColumns = False
        Me.DataGridConversionHistorico.AllowUserToResizeRows = False
        Me.DataGridConversionHistorico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridConversionHistorico.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridConversionHistorico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridConversionHistorico.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FECHA, Me.ARTICULOCONVERSION, Me.CANTIDADCONVERSION})
        Me.DataGridConversionHistorico.Location = New System.Drawing.Point(2, 25)
        Me.DataGridConversionHistorico.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridConversionHistorico.Name = "DataGridConversionHistorico"
        Me.DataGridConversionHistorico.RowHeadersVisible = False
        Me.DataGridConversionHistorico.Size = New System.Drawing.Size(808, 299)
        Me.DataGridConversionHistorico.TabIndex = 172
        '
        'FECHA
        '
        Me.FECHA.DataPropertyName = "FECHA"
        Me.FECHA.HeaderText = "FECHA"
        Me.FECHA.Name = "FECHA"
        Me.FECHA.Width = 250
        '
        'ARTICULOCONVERSION
        '
        Me.ARTICULOCONVERSION.DataPropertyName = "ARTICULOCONVERSION"
        Me.ARTICULOCONVERSION.HeaderText = "ARTICULO"
        Me.ARTICULOCONVERSION.Name = "ARTICULOCONVERSION"
        Me.ARTICULOCONVERSION.Width = 370
        '
        'CANTIDADCONVERSION
        '
        Me.CANTIDADCONVERSION.DataPropertyName = "CANTIDADCONVERSION"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CANTIDADCONVERSION.DefaultCellStyle = DataGridViewCellStyle6
        Me.CANTIDADCONVERSION.HeaderText = "CANTIDAD"
        Me.CANTIDADCONVERSION.Name = "CANTIDADCONVERSION"
        Me.CANTIDADCONVERSION.Width = 190
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(692, -2)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(124, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 167
        Me.PictureBox2.TabStop = False
        '
        'FormConversionArticulo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(817, 596)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtSumaTotal)
        Me.Controls.Add(Me.txtUnidad)
        Me.Controls.Add(Me.ComboArea)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.gbConversionDia)
        Me.Controls.Add(Me.txtPorcentajeMerma)
        Me.Controls.Add(Me.txtUnidadMerma)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtMerma)
        Me.Controls.Add(Me.DataGridConversion)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DataGridBusquedaCodigo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GroupArticulos)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.Label6)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormConversionArticulo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Conversion Cocina"
        Me.GroupArticulos.ResumeLayout(False)
        Me.GroupArticulos.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridConversion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbConversionDia.ResumeLayout(False)
        CType(Me.DataGridConversionHistorico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupArticulos As System.Windows.Forms.GroupBox
    Friend WithEvents ComboArea As System.Windows.Forms.ComboBox
    Friend WithEvents txtSumaTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtDetalles As System.Windows.Forms.TextBox
    Friend WithEvents txtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents txtUnidadMerma As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFolio As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMerma As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNombreArticulo As System.Windows.Forms.TextBox
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaArticulo As System.Windows.Forms.Button
    Friend WithEvents txtIDArticulo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridBusquedaCodigo As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridConversion As System.Windows.Forms.DataGridView
    Friend WithEvents txtPorcentajeMerma As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TSBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbConversionDia As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridConversionHistorico As System.Windows.Forms.DataGridView
    Friend WithEvents ID_ARTICULO1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MATERIAPRIMA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDAD1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOMBRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RANGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MERMASU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FECHA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ARTICULOCONVERSION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDADCONVERSION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TSVenta As System.Windows.Forms.ToolStripButton
End Class
