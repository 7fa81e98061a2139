<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReporteVentaPromocion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormReporteVentaPromocion))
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
        Me.DateFin = New System.Windows.Forms.DateTimePicker()
        Me.DateInicio = New System.Windows.Forms.DateTimePicker()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSImprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.DataGridConcentradoPedidos = New System.Windows.Forms.DataGridView()
        Me.ComboPromocion = New System.Windows.Forms.ComboBox()
        Me.ComboMedida = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.CheckListArticulos = New System.Windows.Forms.CheckedListBox()
        Me.PROMOCION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIDA = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridConcentradoPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DateFin
        '
        Me.DateFin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFin.Location = New System.Drawing.Point(477, 133)
        Me.DateFin.Name = "DateFin"
        Me.DateFin.Size = New System.Drawing.Size(274, 29)
        Me.DateFin.TabIndex = 170
        '
        'DateInicio
        '
        Me.DateInicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateInicio.Location = New System.Drawing.Point(108, 133)
        Me.DateInicio.Name = "DateInicio"
        Me.DateInicio.Size = New System.Drawing.Size(274, 29)
        Me.DateInicio.TabIndex = 169
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(6, 587)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(13, 13)
        Me.lblPorcentaje.TabIndex = 168
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Location = New System.Drawing.Point(25, 585)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(1153, 15)
        Me.ProgressBarAreas.TabIndex = 167
        Me.ProgressBarAreas.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-4, 110)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1198, 5)
        Me.Panel2.TabIndex = 164
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-4, 98)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1198, 13)
        Me.Panel1.TabIndex = 163
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSImprimir, Me.TSEliminar, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-7, 1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1198, 110)
        Me.ToolStrip.TabIndex = 162
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = CType(resources.GetObject("TSInsertar.Image"), System.Drawing.Image)
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(65, 107)
        Me.TSInsertar.Text = "Alta"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Alta de Registro"
        Me.TSInsertar.Visible = False
        '
        'TSImprimir
        '
        Me.TSImprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSImprimir.Image = CType(resources.GetObject("TSImprimir.Image"), System.Drawing.Image)
        Me.TSImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSImprimir.Name = "TSImprimir"
        Me.TSImprimir.Size = New System.Drawing.Size(79, 107)
        Me.TSImprimir.Text = "Imprimir"
        Me.TSImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSImprimir.ToolTipText = "Modificar Registro"
        Me.TSImprimir.Visible = False
        '
        'TSEliminar
        '
        Me.TSEliminar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSEliminar.Image = My.Resources.Resources.delete
        Me.TSEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSEliminar.Name = "TSEliminar"
        Me.TSEliminar.Size = New System.Drawing.Size(84, 107)
        Me.TSEliminar.Text = "Baja Tarjeta"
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 137)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 21)
        Me.Label1.TabIndex = 171
        Me.Label1.Text = "Inicio Periodo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(392, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 21)
        Me.Label2.TabIndex = 172
        Me.Label2.Text = "Fin Periodo"
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(663, 171)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(88, 42)
        Me.btnBuscar.TabIndex = 177
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'DataGridConcentradoPedidos
        '
        Me.DataGridConcentradoPedidos.AllowUserToAddRows = False
        Me.DataGridConcentradoPedidos.AllowUserToDeleteRows = False
        Me.DataGridConcentradoPedidos.AllowUserToOrderColumns = True
        Me.DataGridConcentradoPedidos.AllowUserToResizeRows = False
        Me.DataGridConcentradoPedidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridConcentradoPedidos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PROMOCION, Me.MEDIDA, Me.SUCLO, Me.SUCCE, Me.SUCJU, Me.SUCVV, Me.SUCCA, Me.SUCZD, Me.SUCSR, Me.SUCBI, Me.SUCVG, Me.SUCVU, Me.SUCAL, Me.SUCPS, Me.SUCGP, Me.SUCGA, Me.SUCMO, Me.SUCTMP, Me.ACUMULADO})
        Me.DataGridConcentradoPedidos.Location = New System.Drawing.Point(-1, 307)
        Me.DataGridConcentradoPedidos.Name = "DataGridConcentradoPedidos"
        Me.DataGridConcentradoPedidos.ReadOnly = True
        Me.DataGridConcentradoPedidos.RowHeadersVisible = False
        Me.DataGridConcentradoPedidos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridConcentradoPedidos.Size = New System.Drawing.Size(1185, 293)
        Me.DataGridConcentradoPedidos.TabIndex = 178
        '
        'ComboPromocion
        '
        Me.ComboPromocion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPromocion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboPromocion.FormattingEnabled = True
        Me.ComboPromocion.Location = New System.Drawing.Point(108, 168)
        Me.ComboPromocion.Name = "ComboPromocion"
        Me.ComboPromocion.Size = New System.Drawing.Size(274, 29)
        Me.ComboPromocion.TabIndex = 179
        '
        'ComboMedida
        '
        Me.ComboMedida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMedida.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboMedida.FormattingEnabled = True
        Me.ComboMedida.Location = New System.Drawing.Point(108, 208)
        Me.ComboMedida.Name = "ComboMedida"
        Me.ComboMedida.Size = New System.Drawing.Size(274, 29)
        Me.ComboMedida.TabIndex = 180
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 171)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 21)
        Me.Label3.TabIndex = 181
        Me.Label3.Text = "Promoción"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(50, 212)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 21)
        Me.Label4.TabIndex = 182
        Me.Label4.Text = "Medida"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(1055, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 183
        Me.PictureBox2.TabStop = False
        '
        'CheckListArticulos
        '
        Me.CheckListArticulos.FormattingEnabled = True
        Me.CheckListArticulos.Location = New System.Drawing.Point(821, 121)
        Me.CheckListArticulos.Name = "CheckListArticulos"
        Me.CheckListArticulos.Size = New System.Drawing.Size(357, 184)
        Me.CheckListArticulos.TabIndex = 184
        '
        'PROMOCION
        '
        Me.PROMOCION.DataPropertyName = "PROMOCION"
        Me.PROMOCION.HeaderText = "PROMOCION"
        Me.PROMOCION.Name = "PROMOCION"
        Me.PROMOCION.ReadOnly = True
        Me.PROMOCION.Visible = False
        Me.PROMOCION.Width = 150
        '
        'MEDIDA
        '
        Me.MEDIDA.DataPropertyName = "MEDIDA"
        Me.MEDIDA.HeaderText = "TIPO PROMO"
        Me.MEDIDA.Name = "MEDIDA"
        Me.MEDIDA.ReadOnly = True
        Me.MEDIDA.Width = 210
        '
        'SUCLO
        '
        Me.SUCLO.DataPropertyName = "SUCLO"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCLO.DefaultCellStyle = DataGridViewCellStyle1
        Me.SUCLO.HeaderText = "SUCLO"
        Me.SUCLO.Name = "SUCLO"
        Me.SUCLO.ReadOnly = True
        Me.SUCLO.Width = 90
        '
        'SUCCE
        '
        Me.SUCCE.DataPropertyName = "SUCCE"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCCE.DefaultCellStyle = DataGridViewCellStyle2
        Me.SUCCE.HeaderText = "SUCCE"
        Me.SUCCE.Name = "SUCCE"
        Me.SUCCE.ReadOnly = True
        Me.SUCCE.Width = 90
        '
        'SUCJU
        '
        Me.SUCJU.DataPropertyName = "SUCJU"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCJU.DefaultCellStyle = DataGridViewCellStyle3
        Me.SUCJU.HeaderText = "SUCJU"
        Me.SUCJU.Name = "SUCJU"
        Me.SUCJU.ReadOnly = True
        Me.SUCJU.Width = 90
        '
        'SUCVV
        '
        Me.SUCVV.DataPropertyName = "SUCVV"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCVV.DefaultCellStyle = DataGridViewCellStyle4
        Me.SUCVV.HeaderText = "SUCVV"
        Me.SUCVV.Name = "SUCVV"
        Me.SUCVV.ReadOnly = True
        Me.SUCVV.Width = 90
        '
        'SUCCA
        '
        Me.SUCCA.DataPropertyName = "SUCCA"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCCA.DefaultCellStyle = DataGridViewCellStyle5
        Me.SUCCA.HeaderText = "SUCCA"
        Me.SUCCA.Name = "SUCCA"
        Me.SUCCA.ReadOnly = True
        Me.SUCCA.Width = 90
        '
        'SUCZD
        '
        Me.SUCZD.DataPropertyName = "SUCZD"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCZD.DefaultCellStyle = DataGridViewCellStyle6
        Me.SUCZD.HeaderText = "SUCZD"
        Me.SUCZD.Name = "SUCZD"
        Me.SUCZD.ReadOnly = True
        Me.SUCZD.Width = 90
        '
        'SUCSR
        '
        Me.SUCSR.DataPropertyName = "SUCSR"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCSR.DefaultCellStyle = DataGridViewCellStyle7
        Me.SUCSR.HeaderText = "SUCSR"
        Me.SUCSR.Name = "SUCSR"
        Me.SUCSR.ReadOnly = True
        Me.SUCSR.Width = 90
        '
        'SUCBI
        '
        Me.SUCBI.DataPropertyName = "SUCBI"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCBI.DefaultCellStyle = DataGridViewCellStyle8
        Me.SUCBI.HeaderText = "SUCBI"
        Me.SUCBI.Name = "SUCBI"
        Me.SUCBI.ReadOnly = True
        Me.SUCBI.Width = 90
        '
        'SUCVG
        '
        Me.SUCVG.DataPropertyName = "SUCVG"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCVG.DefaultCellStyle = DataGridViewCellStyle9
        Me.SUCVG.HeaderText = "SUCVG"
        Me.SUCVG.Name = "SUCVG"
        Me.SUCVG.ReadOnly = True
        Me.SUCVG.Width = 90
        '
        'SUCVU
        '
        Me.SUCVU.DataPropertyName = "SUCVU"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCVU.DefaultCellStyle = DataGridViewCellStyle10
        Me.SUCVU.HeaderText = "SUCVU"
        Me.SUCVU.Name = "SUCVU"
        Me.SUCVU.ReadOnly = True
        '
        'SUCAL
        '
        Me.SUCAL.DataPropertyName = "SUCAL"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCAL.DefaultCellStyle = DataGridViewCellStyle11
        Me.SUCAL.HeaderText = "SUCAL"
        Me.SUCAL.Name = "SUCAL"
        Me.SUCAL.ReadOnly = True
        '
        'SUCPS
        '
        Me.SUCPS.DataPropertyName = "SUCPS"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCPS.DefaultCellStyle = DataGridViewCellStyle12
        Me.SUCPS.HeaderText = "SUCPS"
        Me.SUCPS.Name = "SUCPS"
        Me.SUCPS.ReadOnly = True
        Me.SUCPS.Width = 90
        '
        'SUCGP
        '
        Me.SUCGP.DataPropertyName = "SUCGP"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCGP.DefaultCellStyle = DataGridViewCellStyle13
        Me.SUCGP.HeaderText = "SUCGP"
        Me.SUCGP.Name = "SUCGP"
        Me.SUCGP.ReadOnly = True
        Me.SUCGP.Width = 90
        '
        'SUCGA
        '
        Me.SUCGA.DataPropertyName = "SUCGA"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCGA.DefaultCellStyle = DataGridViewCellStyle14
        Me.SUCGA.HeaderText = "SUCGA"
        Me.SUCGA.Name = "SUCGA"
        Me.SUCGA.ReadOnly = True
        Me.SUCGA.Width = 90
        '
        'SUCMO
        '
        Me.SUCMO.DataPropertyName = "SUCMO"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCMO.DefaultCellStyle = DataGridViewCellStyle15
        Me.SUCMO.HeaderText = "SUCMO"
        Me.SUCMO.Name = "SUCMO"
        Me.SUCMO.ReadOnly = True
        Me.SUCMO.Width = 90
        '
        'SUCTMP
        '
        Me.SUCTMP.DataPropertyName = "SUCTMP"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUCTMP.DefaultCellStyle = DataGridViewCellStyle16
        Me.SUCTMP.HeaderText = "SUCTMP"
        Me.SUCTMP.Name = "SUCTMP"
        Me.SUCTMP.ReadOnly = True
        Me.SUCTMP.Width = 90
        '
        'ACUMULADO
        '
        Me.ACUMULADO.DataPropertyName = "ACUMULADO"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ACUMULADO.DefaultCellStyle = DataGridViewCellStyle17
        Me.ACUMULADO.HeaderText = "ACUMULADO"
        Me.ACUMULADO.Name = "ACUMULADO"
        Me.ACUMULADO.ReadOnly = True
        Me.ACUMULADO.Width = 90
        '
        'FormReporteVentaPromocion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1184, 602)
        Me.ControlBox = False
        Me.Controls.Add(Me.CheckListArticulos)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ComboMedida)
        Me.Controls.Add(Me.ComboPromocion)
        Me.Controls.Add(Me.DataGridConcentradoPedidos)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.DateFin)
        Me.Controls.Add(Me.DateInicio)
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarAreas)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormReporteVentaPromocion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte de Venta por Promocion"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridConcentradoPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DateFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents DataGridConcentradoPedidos As System.Windows.Forms.DataGridView
    Friend WithEvents ComboPromocion As System.Windows.Forms.ComboBox
    Friend WithEvents ComboMedida As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckListArticulos As System.Windows.Forms.CheckedListBox
    Friend WithEvents PROMOCION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MEDIDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCLO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCCE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCJU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCVV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCCA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCZD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCSR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCBI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCVG As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCVU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCGP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCGA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCMO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCTMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ACUMULADO As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
