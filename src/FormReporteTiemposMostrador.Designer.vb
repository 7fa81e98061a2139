<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReporteTiemposMostrador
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormReporteTiemposMostrador))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSGenerar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.rbMostrador = New System.Windows.Forms.RadioButton()
        Me.rbDomicilio = New System.Windows.Forms.RadioButton()
        Me.gridReporte = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMinutos = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtHoraFin = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtHoraInicio = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtFin = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtInicio = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ckHora = New System.Windows.Forms.CheckBox()
        Me.txtRegistros = New System.Windows.Forms.TextBox()
        Me.lblMinutos = New System.Windows.Forms.Label()
        Me.txtPorcentajeTotal = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTotalPedidos = New System.Windows.Forms.TextBox()
        Me.lblTotalPedidos = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridReporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSGenerar, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(3, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(764, 95)
        Me.ToolStrip.TabIndex = 88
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
        Me.TSGenerar.Size = New System.Drawing.Size(68, 92)
        Me.TSGenerar.Text = "Generar"
        Me.TSGenerar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGenerar.ToolTipText = "Generar Concentrador de Pedidos de Sucursal"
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
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(571, 12)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(146, 85)
        Me.PictureBox1.TabIndex = 187
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-1, 113)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(717, 8)
        Me.Panel2.TabIndex = 189
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-1, 95)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(717, 21)
        Me.Panel1.TabIndex = 188
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(51, 745)
        Me.lblPorcentaje.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(19, 21)
        Me.lblPorcentaje.TabIndex = 192
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Location = New System.Drawing.Point(80, 752)
        Me.ProgressBarAreas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(586, 10)
        Me.ProgressBarAreas.TabIndex = 191
        Me.ProgressBarAreas.Visible = False
        '
        'rbMostrador
        '
        Me.rbMostrador.AutoSize = True
        Me.rbMostrador.Checked = True
        Me.rbMostrador.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.rbMostrador.Location = New System.Drawing.Point(7, 267)
        Me.rbMostrador.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbMostrador.Name = "rbMostrador"
        Me.rbMostrador.Size = New System.Drawing.Size(96, 24)
        Me.rbMostrador.TabIndex = 197
        Me.rbMostrador.TabStop = True
        Me.rbMostrador.Text = "Mostrador"
        Me.rbMostrador.UseVisualStyleBackColor = True
        '
        'rbDomicilio
        '
        Me.rbDomicilio.AutoSize = True
        Me.rbDomicilio.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.rbDomicilio.Location = New System.Drawing.Point(160, 267)
        Me.rbDomicilio.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rbDomicilio.Name = "rbDomicilio"
        Me.rbDomicilio.Size = New System.Drawing.Size(92, 24)
        Me.rbDomicilio.TabIndex = 198
        Me.rbDomicilio.Text = "Domicilio"
        Me.rbDomicilio.UseVisualStyleBackColor = True
        '
        'gridReporte
        '
        Me.gridReporte.AllowUserToAddRows = False
        Me.gridReporte.AllowUserToDeleteRows = False
        Me.gridReporte.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.gridReporte.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridReporte.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.gridReporte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridReporte.Location = New System.Drawing.Point(6, 301)
        Me.gridReporte.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gridReporte.MultiSelect = False
        Me.gridReporte.Name = "gridReporte"
        Me.gridReporte.ReadOnly = True
        Me.gridReporte.RowHeadersVisible = False
        Me.gridReporte.RowTemplate.Height = 30
        Me.gridReporte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridReporte.Size = New System.Drawing.Size(706, 352)
        Me.gridReporte.TabIndex = 199
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label3.Location = New System.Drawing.Point(2, 236)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 20)
        Me.Label3.TabIndex = 200
        Me.Label3.Text = "SUCURSAL : "
        '
        'cmbSucursal
        '
        Me.cmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursal.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmbSucursal.FormattingEnabled = True
        Me.cmbSucursal.Location = New System.Drawing.Point(93, 229)
        Me.cmbSucursal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(233, 28)
        Me.cmbSucursal.TabIndex = 201
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label4.Location = New System.Drawing.Point(422, 232)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 20)
        Me.Label4.TabIndex = 202
        Me.Label4.Text = "MINUTOS : "
        '
        'txtMinutos
        '
        Me.txtMinutos.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtMinutos.Location = New System.Drawing.Point(512, 229)
        Me.txtMinutos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtMinutos.Name = "txtMinutos"
        Me.txtMinutos.Size = New System.Drawing.Size(133, 27)
        Me.txtMinutos.TabIndex = 203
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label5.Location = New System.Drawing.Point(40, 65)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 20)
        Me.Label5.TabIndex = 212
        Me.Label5.Text = "A :"
        '
        'dtHoraFin
        '
        Me.dtHoraFin.Enabled = False
        Me.dtHoraFin.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.dtHoraFin.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtHoraFin.Location = New System.Drawing.Point(76, 58)
        Me.dtHoraFin.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dtHoraFin.Name = "dtHoraFin"
        Me.dtHoraFin.ShowUpDown = True
        Me.dtHoraFin.Size = New System.Drawing.Size(135, 27)
        Me.dtHoraFin.TabIndex = 211
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label6.Location = New System.Drawing.Point(15, 27)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 20)
        Me.Label6.TabIndex = 210
        Me.Label6.Text = "HORA:"
        '
        'dtHoraInicio
        '
        Me.dtHoraInicio.Enabled = False
        Me.dtHoraInicio.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.dtHoraInicio.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtHoraInicio.Location = New System.Drawing.Point(76, 22)
        Me.dtHoraInicio.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dtHoraInicio.Name = "dtHoraInicio"
        Me.dtHoraInicio.ShowUpDown = True
        Me.dtHoraInicio.Size = New System.Drawing.Size(135, 27)
        Me.dtHoraInicio.TabIndex = 209
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtFin)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtInicio)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 128)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(373, 91)
        Me.GroupBox1.TabIndex = 213
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fecha"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label2.Location = New System.Drawing.Point(15, 59)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 20)
        Me.Label2.TabIndex = 200
        Me.Label2.Text = "AL  DIA :"
        '
        'dtFin
        '
        Me.dtFin.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.dtFin.Location = New System.Drawing.Point(89, 59)
        Me.dtFin.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dtFin.Name = "dtFin"
        Me.dtFin.Size = New System.Drawing.Size(265, 27)
        Me.dtFin.TabIndex = 199
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label1.Location = New System.Drawing.Point(10, 26)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 20)
        Me.Label1.TabIndex = 198
        Me.Label1.Text = "DEL DIA :"
        '
        'dtInicio
        '
        Me.dtInicio.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.dtInicio.Location = New System.Drawing.Point(89, 22)
        Me.dtInicio.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(265, 27)
        Me.dtInicio.TabIndex = 197
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ckHora)
        Me.GroupBox2.Controls.Add(Me.dtHoraInicio)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.dtHoraFin)
        Me.GroupBox2.Location = New System.Drawing.Point(422, 128)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(223, 91)
        Me.GroupBox2.TabIndex = 214
        Me.GroupBox2.TabStop = False
        '
        'ckHora
        '
        Me.ckHora.AutoSize = True
        Me.ckHora.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ckHora.Location = New System.Drawing.Point(11, -3)
        Me.ckHora.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ckHora.Name = "ckHora"
        Me.ckHora.Size = New System.Drawing.Size(134, 24)
        Me.ckHora.TabIndex = 215
        Me.ckHora.Text = "Buscar Por Hora"
        Me.ckHora.UseVisualStyleBackColor = True
        '
        'txtRegistros
        '
        Me.txtRegistros.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtRegistros.Location = New System.Drawing.Point(645, 686)
        Me.txtRegistros.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtRegistros.Name = "txtRegistros"
        Me.txtRegistros.ReadOnly = True
        Me.txtRegistros.Size = New System.Drawing.Size(65, 27)
        Me.txtRegistros.TabIndex = 216
        Me.txtRegistros.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMinutos
        '
        Me.lblMinutos.AutoSize = True
        Me.lblMinutos.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblMinutos.Location = New System.Drawing.Point(365, 689)
        Me.lblMinutos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMinutos.Name = "lblMinutos"
        Me.lblMinutos.Size = New System.Drawing.Size(273, 20)
        Me.lblMinutos.TabIndex = 215
        Me.lblMinutos.Text = "# DE PEDIDOS MAYORES A X MINUTOS"
        Me.lblMinutos.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtPorcentajeTotal
        '
        Me.txtPorcentajeTotal.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtPorcentajeTotal.Location = New System.Drawing.Point(645, 717)
        Me.txtPorcentajeTotal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtPorcentajeTotal.Name = "txtPorcentajeTotal"
        Me.txtPorcentajeTotal.ReadOnly = True
        Me.txtPorcentajeTotal.Size = New System.Drawing.Size(65, 27)
        Me.txtPorcentajeTotal.TabIndex = 218
        Me.txtPorcentajeTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label8.Location = New System.Drawing.Point(564, 720)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 20)
        Me.Label8.TabIndex = 217
        Me.Label8.Text = "% TOTAL"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtTotalPedidos
        '
        Me.txtTotalPedidos.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtTotalPedidos.Location = New System.Drawing.Point(645, 655)
        Me.txtTotalPedidos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtTotalPedidos.Name = "txtTotalPedidos"
        Me.txtTotalPedidos.ReadOnly = True
        Me.txtTotalPedidos.Size = New System.Drawing.Size(65, 27)
        Me.txtTotalPedidos.TabIndex = 222
        Me.txtTotalPedidos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalPedidos
        '
        Me.lblTotalPedidos.AutoSize = True
        Me.lblTotalPedidos.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.lblTotalPedidos.Location = New System.Drawing.Point(492, 658)
        Me.lblTotalPedidos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTotalPedidos.Name = "lblTotalPedidos"
        Me.lblTotalPedidos.Size = New System.Drawing.Size(141, 20)
        Me.lblTotalPedidos.TabIndex = 221
        Me.lblTotalPedidos.Text = "TOTAL DE PEDIDOS"
        Me.lblTotalPedidos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FormReporteTiemposMostrador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(717, 772)
        Me.Controls.Add(Me.txtTotalPedidos)
        Me.Controls.Add(Me.lblTotalPedidos)
        Me.Controls.Add(Me.txtPorcentajeTotal)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtRegistros)
        Me.Controls.Add(Me.lblMinutos)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtMinutos)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbSucursal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.gridReporte)
        Me.Controls.Add(Me.rbDomicilio)
        Me.Controls.Add(Me.rbMostrador)
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarAreas)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormReporteTiemposMostrador"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte de tiempos de mostrador"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridReporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents rbMostrador As System.Windows.Forms.RadioButton
    Friend WithEvents rbDomicilio As System.Windows.Forms.RadioButton
    Friend WithEvents gridReporte As System.Windows.Forms.DataGridView
    Friend WithEvents TSGenerar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMinutos As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtHoraFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtHoraInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ckHora As System.Windows.Forms.CheckBox
    Friend WithEvents txtRegistros As System.Windows.Forms.TextBox
    Friend WithEvents lblMinutos As System.Windows.Forms.Label
    Friend WithEvents txtPorcentajeTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTotalPedidos As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalPedidos As System.Windows.Forms.Label
End Class
