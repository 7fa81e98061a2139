<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCorteDiario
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCorteDiario))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.fecha = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gridCorte = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSFaltante = New System.Windows.Forms.ToolStripButton()
        Me.TSSobrantes = New System.Windows.Forms.ToolStripButton()
        Me.TSCobrarFaltantes = New System.Windows.Forms.ToolStripButton()
        Me.TSNominaSucursal = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.checkDetalles = New System.Windows.Forms.CheckBox()
        Me.PanelDetalles = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.btnCerrar = New System.Windows.Forms.Button()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.chkNominaSucursal = New System.Windows.Forms.CheckBox()
        Me.lblCantidadRollos = New System.Windows.Forms.Label()
        Me.lblRollosDisponibles = New System.Windows.Forms.Label()
        Me.NUM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VENTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CORTESIAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VENTAREAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SOBRANTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FALTANTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GASTOS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TARJETA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RAPPIEFECT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RAPPIEFECTCOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RAPPITC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RAPPITCCOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AntiEvent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AntiEventTC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AntiEventEFETC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AntiRollo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AntiRolloTC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AntiRolloEFETC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DETALLES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OBSERVACIONESGASTOS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gridCorte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.PanelDetalles.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(74, 598)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(13, 13)
        Me.lblPorcentaje.TabIndex = 195
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarAreas.Location = New System.Drawing.Point(118, 599)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(784, 13)
        Me.ProgressBarAreas.TabIndex = 194
        Me.ProgressBarAreas.Visible = False
        '
        'fecha
        '
        Me.fecha.CalendarFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecha.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecha.Location = New System.Drawing.Point(125, 125)
        Me.fecha.Name = "fecha"
        Me.fecha.Size = New System.Drawing.Size(299, 29)
        Me.fecha.TabIndex = 193
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 21)
        Me.Label2.TabIndex = 192
        Me.Label2.Text = "Corte del día:"
        '
        'gridCorte
        '
        Me.gridCorte.AllowUserToAddRows = False
        Me.gridCorte.AllowUserToDeleteRows = False
        Me.gridCorte.AllowUserToResizeRows = False
        Me.gridCorte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridCorte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridCorte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NUM, Me.SUCURSAL, Me.VENTA, Me.CORTESIAS, Me.VENTAREAL, Me.SOBRANTE, Me.FALTANTE, Me.GASTOS, Me.TARJETA, Me.RAPPIEFECT, Me.RAPPIEFECTCOM, Me.RAPPITC, Me.RAPPITCCOM, Me.AntiEvent, Me.AntiEventTC, Me.AntiEventEFETC, Me.AntiRollo, Me.AntiRolloTC, Me.AntiRolloEFETC, Me.TOTAL, Me.DETALLES, Me.OBSERVACIONESGASTOS})
        Me.gridCorte.Location = New System.Drawing.Point(2, 164)
        Me.gridCorte.MultiSelect = False
        Me.gridCorte.Name = "gridCorte"
        Me.gridCorte.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridCorte.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridCorte.RowHeadersVisible = False
        Me.gridCorte.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.gridCorte.RowTemplate.Height = 25
        Me.gridCorte.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridCorte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridCorte.Size = New System.Drawing.Size(1005, 429)
        Me.gridCorte.TabIndex = 190
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(2, 108)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1005, 5)
        Me.Panel2.TabIndex = 188
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(2, 99)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1005, 9)
        Me.Panel1.TabIndex = 187
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSFaltante, Me.TSSobrantes, Me.TSCobrarFaltantes, Me.TSNominaSucursal, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1003, 110)
        Me.ToolStrip.TabIndex = 186
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSFaltante
        '
        Me.TSFaltante.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSFaltante.Image = My.Resources.Resources.falta
        Me.TSFaltante.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSFaltante.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFaltante.Margin = New System.Windows.Forms.Padding(0, 1, 15, 2)
        Me.TSFaltante.Name = "TSFaltante"
        Me.TSFaltante.Size = New System.Drawing.Size(68, 107)
        Me.TSFaltante.Text = "Faltantes"
        Me.TSFaltante.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSFaltante.ToolTipText = "Agregar faltantes al corte"
        '
        'TSSobrantes
        '
        Me.TSSobrantes.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSobrantes.Image = My.Resources.Resources.sobra
        Me.TSSobrantes.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSobrantes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSobrantes.Margin = New System.Windows.Forms.Padding(0, 1, 15, 2)
        Me.TSSobrantes.Name = "TSSobrantes"
        Me.TSSobrantes.Size = New System.Drawing.Size(74, 107)
        Me.TSSobrantes.Text = "Sobrantes"
        Me.TSSobrantes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSobrantes.ToolTipText = "Agregar Sobrantes "
        '
        'TSCobrarFaltantes
        '
        Me.TSCobrarFaltantes.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSCobrarFaltantes.Image = My.Resources.Resources.Actions_view_pim_tasks_icon__1_1
        Me.TSCobrarFaltantes.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSCobrarFaltantes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCobrarFaltantes.Margin = New System.Windows.Forms.Padding(0, 1, 15, 2)
        Me.TSCobrarFaltantes.Name = "TSCobrarFaltantes"
        Me.TSCobrarFaltantes.Size = New System.Drawing.Size(112, 107)
        Me.TSCobrarFaltantes.Text = "Cobrar Faltantes"
        Me.TSCobrarFaltantes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSCobrarFaltantes.ToolTipText = "Guardar faltante"
        '
        'TSNominaSucursal
        '
        Me.TSNominaSucursal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSNominaSucursal.Image = My.Resources.Resources.nomina_2
        Me.TSNominaSucursal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSNominaSucursal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSNominaSucursal.Name = "TSNominaSucursal"
        Me.TSNominaSucursal.Size = New System.Drawing.Size(136, 107)
        Me.TSNominaSucursal.Text = "Nómina por Sucursal"
        Me.TSNominaSucursal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Margin = New System.Windows.Forms.Padding(0, 1, 15, 2)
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
        'checkDetalles
        '
        Me.checkDetalles.AutoSize = True
        Me.checkDetalles.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkDetalles.Location = New System.Drawing.Point(838, 130)
        Me.checkDetalles.Name = "checkDetalles"
        Me.checkDetalles.Size = New System.Drawing.Size(257, 25)
        Me.checkDetalles.TabIndex = 196
        Me.checkDetalles.Text = "Mostrar detalles de movimientos"
        Me.checkDetalles.UseVisualStyleBackColor = True
        Me.checkDetalles.Visible = False
        '
        'PanelDetalles
        '
        Me.PanelDetalles.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PanelDetalles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelDetalles.Controls.Add(Me.lblTitulo)
        Me.PanelDetalles.Controls.Add(Me.txtObservaciones)
        Me.PanelDetalles.Controls.Add(Me.btnCerrar)
        Me.PanelDetalles.Location = New System.Drawing.Point(265, 337)
        Me.PanelDetalles.Name = "PanelDetalles"
        Me.PanelDetalles.Size = New System.Drawing.Size(448, 138)
        Me.PanelDetalles.TabIndex = 215
        Me.PanelDetalles.Visible = False
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(18, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(0, 13)
        Me.lblTitulo.TabIndex = 3
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Location = New System.Drawing.Point(14, 28)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.ReadOnly = True
        Me.txtObservaciones.Size = New System.Drawing.Size(423, 63)
        Me.txtObservaciones.TabIndex = 2
        '
        'btnCerrar
        '
        Me.btnCerrar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCerrar.Location = New System.Drawing.Point(350, 97)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(87, 36)
        Me.btnCerrar.TabIndex = 1
        Me.btnCerrar.Text = "Cerrar"
        Me.btnCerrar.UseVisualStyleBackColor = True
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(725, 119)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(89, 40)
        Me.btnBuscar.TabIndex = 191
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(875, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 189
        Me.PictureBox2.TabStop = False
        '
        'chkNominaSucursal
        '
        Me.chkNominaSucursal.AutoSize = True
        Me.chkNominaSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNominaSucursal.Location = New System.Drawing.Point(441, 139)
        Me.chkNominaSucursal.Name = "chkNominaSucursal"
        Me.chkNominaSucursal.Size = New System.Drawing.Size(230, 25)
        Me.chkNominaSucursal.TabIndex = 216
        Me.chkNominaSucursal.Text = "Mostrar nómina por sucursal"
        Me.chkNominaSucursal.UseVisualStyleBackColor = True
        '
        'lblCantidadRollos
        '
        Me.lblCantidadRollos.AutoSize = True
        Me.lblCantidadRollos.BackColor = System.Drawing.Color.Gold
        Me.lblCantidadRollos.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantidadRollos.ForeColor = System.Drawing.Color.Red
        Me.lblCantidadRollos.Location = New System.Drawing.Point(588, 113)
        Me.lblCantidadRollos.Name = "lblCantidadRollos"
        Me.lblCantidadRollos.Size = New System.Drawing.Size(0, 25)
        Me.lblCantidadRollos.TabIndex = 498
        Me.lblCantidadRollos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCantidadRollos.Visible = False
        '
        'lblRollosDisponibles
        '
        Me.lblRollosDisponibles.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRollosDisponibles.ForeColor = System.Drawing.Color.Red
        Me.lblRollosDisponibles.Location = New System.Drawing.Point(438, 117)
        Me.lblRollosDisponibles.Name = "lblRollosDisponibles"
        Me.lblRollosDisponibles.Size = New System.Drawing.Size(150, 19)
        Me.lblRollosDisponibles.TabIndex = 497
        Me.lblRollosDisponibles.Text = "ROLLOS DISPONIBLES:"
        Me.lblRollosDisponibles.Visible = False
        '
        'NUM
        '
        Me.NUM.HeaderText = "NUM"
        Me.NUM.Name = "NUM"
        Me.NUM.ReadOnly = True
        Me.NUM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.NUM.Visible = False
        '
        'SUCURSAL
        '
        Me.SUCURSAL.HeaderText = "SUCURSAL"
        Me.SUCURSAL.Name = "SUCURSAL"
        Me.SUCURSAL.ReadOnly = True
        Me.SUCURSAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.SUCURSAL.Width = 200
        '
        'VENTA
        '
        Me.VENTA.HeaderText = "VENTA"
        Me.VENTA.Name = "VENTA"
        Me.VENTA.ReadOnly = True
        '
        'CORTESIAS
        '
        Me.CORTESIAS.HeaderText = "CORTESIAS"
        Me.CORTESIAS.Name = "CORTESIAS"
        Me.CORTESIAS.ReadOnly = True
        Me.CORTESIAS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'VENTAREAL
        '
        Me.VENTAREAL.HeaderText = "VENTA REAL"
        Me.VENTAREAL.Name = "VENTAREAL"
        Me.VENTAREAL.ReadOnly = True
        Me.VENTAREAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'SOBRANTE
        '
        Me.SOBRANTE.HeaderText = "SOBRANTE"
        Me.SOBRANTE.Name = "SOBRANTE"
        Me.SOBRANTE.ReadOnly = True
        Me.SOBRANTE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'FALTANTE
        '
        Me.FALTANTE.HeaderText = "FALTANTE"
        Me.FALTANTE.Name = "FALTANTE"
        Me.FALTANTE.ReadOnly = True
        Me.FALTANTE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'GASTOS
        '
        Me.GASTOS.HeaderText = "GASTOS"
        Me.GASTOS.Name = "GASTOS"
        Me.GASTOS.ReadOnly = True
        Me.GASTOS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'TARJETA
        '
        Me.TARJETA.HeaderText = "PAGO TARJETA"
        Me.TARJETA.Name = "TARJETA"
        Me.TARJETA.ReadOnly = True
        Me.TARJETA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'RAPPIEFECT
        '
        Me.RAPPIEFECT.HeaderText = "RAPPI EFECTIVO"
        Me.RAPPIEFECT.Name = "RAPPIEFECT"
        Me.RAPPIEFECT.ReadOnly = True
        '
        'RAPPIEFECTCOM
        '
        Me.RAPPIEFECTCOM.HeaderText = "RAPPI EFECTIVO COMISION"
        Me.RAPPIEFECTCOM.Name = "RAPPIEFECTCOM"
        Me.RAPPIEFECTCOM.ReadOnly = True
        '
        'RAPPITC
        '
        Me.RAPPITC.HeaderText = "RAPPI TARJETA"
        Me.RAPPITC.Name = "RAPPITC"
        Me.RAPPITC.ReadOnly = True
        '
        'RAPPITCCOM
        '
        Me.RAPPITCCOM.HeaderText = "RAPPI TARJETA COMISION"
        Me.RAPPITCCOM.Name = "RAPPITCCOM"
        Me.RAPPITCCOM.ReadOnly = True
        '
        'AntiEvent
        '
        Me.AntiEvent.HeaderText = "ANTICIPO EVENT. EFECTIVO"
        Me.AntiEvent.Name = "AntiEvent"
        Me.AntiEvent.ReadOnly = True
        Me.AntiEvent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AntiEvent.Width = 68
        '
        'AntiEventTC
        '
        Me.AntiEventTC.HeaderText = "ANTICIPO EVENT. TARJETA"
        Me.AntiEventTC.Name = "AntiEventTC"
        Me.AntiEventTC.ReadOnly = True
        Me.AntiEventTC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AntiEventTC.Width = 68
        '
        'AntiEventEFETC
        '
        Me.AntiEventEFETC.HeaderText = "ANTICIPO EVENT. EFECTIVO - TARJETA"
        Me.AntiEventEFETC.Name = "AntiEventEFETC"
        Me.AntiEventEFETC.ReadOnly = True
        Me.AntiEventEFETC.Width = 68
        '
        'AntiRollo
        '
        Me.AntiRollo.HeaderText = "ANTICIPO ROLLO EFECTIVO"
        Me.AntiRollo.Name = "AntiRollo"
        Me.AntiRollo.ReadOnly = True
        Me.AntiRollo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AntiRollo.Width = 68
        '
        'AntiRolloTC
        '
        Me.AntiRolloTC.HeaderText = "ANTICIPO ROLLO TARJETA"
        Me.AntiRolloTC.Name = "AntiRolloTC"
        Me.AntiRolloTC.ReadOnly = True
        Me.AntiRolloTC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.AntiRolloTC.Width = 68
        '
        'AntiRolloEFETC
        '
        Me.AntiRolloEFETC.HeaderText = "ANTICIPO ROLLO EFECTIVO - TARJETA"
        Me.AntiRolloEFETC.Name = "AntiRolloEFETC"
        Me.AntiRolloEFETC.ReadOnly = True
        '
        'TOTAL
        '
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TOTAL.DefaultCellStyle = DataGridViewCellStyle2
        Me.TOTAL.HeaderText = "TOTAL"
        Me.TOTAL.Name = "TOTAL"
        Me.TOTAL.ReadOnly = True
        Me.TOTAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.TOTAL.Width = 68
        '
        'DETALLES
        '
        Me.DETALLES.HeaderText = "DETALLES"
        Me.DETALLES.Name = "DETALLES"
        Me.DETALLES.ReadOnly = True
        Me.DETALLES.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DETALLES.Width = 250
        '
        'OBSERVACIONESGASTOS
        '
        Me.OBSERVACIONESGASTOS.HeaderText = "OBSERVACIONESGASTOS"
        Me.OBSERVACIONESGASTOS.Name = "OBSERVACIONESGASTOS"
        Me.OBSERVACIONESGASTOS.ReadOnly = True
        Me.OBSERVACIONESGASTOS.Visible = False
        '
        'FormCorteDiario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 617)
        Me.Controls.Add(Me.lblCantidadRollos)
        Me.Controls.Add(Me.lblRollosDisponibles)
        Me.Controls.Add(Me.chkNominaSucursal)
        Me.Controls.Add(Me.PanelDetalles)
        Me.Controls.Add(Me.checkDetalles)
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarAreas)
        Me.Controls.Add(Me.fecha)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.gridCorte)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.Name = "FormCorteDiario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Corte Diario"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.gridCorte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.PanelDetalles.ResumeLayout(False)
        Me.PanelDetalles.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents fecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents gridCorte As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSFaltante As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSobrantes As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSCobrarFaltantes As System.Windows.Forms.ToolStripButton
    Friend WithEvents checkDetalles As System.Windows.Forms.CheckBox
    Friend WithEvents PanelDetalles As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents btnCerrar As System.Windows.Forms.Button
    Friend WithEvents TSNominaSucursal As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkNominaSucursal As System.Windows.Forms.CheckBox
    Friend WithEvents lblCantidadRollos As Label
    Friend WithEvents lblRollosDisponibles As Label
    Friend WithEvents NUM As DataGridViewTextBoxColumn
    Friend WithEvents SUCURSAL As DataGridViewTextBoxColumn
    Friend WithEvents VENTA As DataGridViewTextBoxColumn
    Friend WithEvents CORTESIAS As DataGridViewTextBoxColumn
    Friend WithEvents VENTAREAL As DataGridViewTextBoxColumn
    Friend WithEvents SOBRANTE As DataGridViewTextBoxColumn
    Friend WithEvents FALTANTE As DataGridViewTextBoxColumn
    Friend WithEvents GASTOS As DataGridViewTextBoxColumn
    Friend WithEvents TARJETA As DataGridViewTextBoxColumn
    Friend WithEvents RAPPIEFECT As DataGridViewTextBoxColumn
    Friend WithEvents RAPPIEFECTCOM As DataGridViewTextBoxColumn
    Friend WithEvents RAPPITC As DataGridViewTextBoxColumn
    Friend WithEvents RAPPITCCOM As DataGridViewTextBoxColumn
    Friend WithEvents AntiEvent As DataGridViewTextBoxColumn
    Friend WithEvents AntiEventTC As DataGridViewTextBoxColumn
    Friend WithEvents AntiEventEFETC As DataGridViewTextBoxColumn
    Friend WithEvents AntiRollo As DataGridViewTextBoxColumn
    Friend WithEvents AntiRolloTC As DataGridViewTextBoxColumn
    Friend WithEvents AntiRolloEFETC As DataGridViewTextBoxColumn
    Friend WithEvents TOTAL As DataGridViewTextBoxColumn
    Friend WithEvents DETALLES As DataGridViewTextBoxColumn
    Friend WithEvents OBSERVACIONESGASTOS As DataGridViewTextBoxColumn
End Class
