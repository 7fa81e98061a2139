<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReporteVentaTicket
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormReporteVentaTicket))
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
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbZona = New System.Windows.Forms.ComboBox()
        Me.DateTimeFin = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimeInicio = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSGenerar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.DataGridVentaPorTicket = New System.Windows.Forms.DataGridView()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TICKETMOSTRADOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALMOSTRADOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIAMOSTRADOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PARTICIPACIONMOSTRADOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TICKETTELEFONO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALTELEFONO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIATELEFONO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PARTICIPACIONDOMICILIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TICKETGRAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTALGRAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEDIAGRAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LLEVAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COMER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridVentaPorTicket, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(878, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 183
        Me.PictureBox2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbZona)
        Me.GroupBox1.Controls.Add(Me.DateTimeFin)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DateTimeInicio)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 111)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1000, 63)
        Me.GroupBox1.TabIndex = 184
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filtrar Búsqueda"
        '
        'cmbZona
        '
        Me.cmbZona.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZona.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbZona.FormattingEnabled = True
        Me.cmbZona.Location = New System.Drawing.Point(722, 26)
        Me.cmbZona.Name = "cmbZona"
        Me.cmbZona.Size = New System.Drawing.Size(272, 29)
        Me.cmbZona.TabIndex = 181
        '
        'DateTimeFin
        '
        Me.DateTimeFin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimeFin.Location = New System.Drawing.Point(413, 25)
        Me.DateTimeFin.Name = "DateTimeFin"
        Me.DateTimeFin.Size = New System.Drawing.Size(300, 29)
        Me.DateTimeFin.TabIndex = 179
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(378, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 21)
        Me.Label1.TabIndex = 180
        Me.Label1.Text = "Fin"
        '
        'DateTimeInicio
        '
        Me.DateTimeInicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimeInicio.Location = New System.Drawing.Point(69, 25)
        Me.DateTimeInicio.Name = "DateTimeInicio"
        Me.DateTimeInicio.Size = New System.Drawing.Size(297, 29)
        Me.DateTimeInicio.TabIndex = 155
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 21)
        Me.Label2.TabIndex = 156
        Me.Label2.Text = "Inicio"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-7, 97)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1065, 5)
        Me.Panel2.TabIndex = 182
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-7, 90)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1065, 7)
        Me.Panel1.TabIndex = 181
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
        Me.ToolStrip.Location = New System.Drawing.Point(-10, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1017, 94)
        Me.ToolStrip.TabIndex = 180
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
        Me.TSGenerar.Size = New System.Drawing.Size(76, 91)
        Me.TSGenerar.Text = "Generar F1"
        Me.TSGenerar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGenerar.ToolTipText = "Generar Reporte"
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
        'DataGridVentaPorTicket
        '
        Me.DataGridVentaPorTicket.AllowUserToAddRows = False
        Me.DataGridVentaPorTicket.AllowUserToDeleteRows = False
        Me.DataGridVentaPorTicket.AllowUserToResizeColumns = False
        Me.DataGridVentaPorTicket.AllowUserToResizeRows = False
        Me.DataGridVentaPorTicket.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridVentaPorTicket.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.DataGridVentaPorTicket.ColumnHeadersHeight = 35
        Me.DataGridVentaPorTicket.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SUCURSAL, Me.TICKETMOSTRADOR, Me.TOTALMOSTRADOR, Me.MEDIAMOSTRADOR, Me.PARTICIPACIONMOSTRADOR, Me.TICKETTELEFONO, Me.TOTALTELEFONO, Me.MEDIATELEFONO, Me.PARTICIPACIONDOMICILIO, Me.TICKETGRAL, Me.TOTALGRAL, Me.MEDIAGRAL, Me.LLEVAR, Me.COMER})
        Me.DataGridVentaPorTicket.Location = New System.Drawing.Point(0, 179)
        Me.DataGridVentaPorTicket.Name = "DataGridVentaPorTicket"
        Me.DataGridVentaPorTicket.ReadOnly = True
        Me.DataGridVentaPorTicket.RowHeadersVisible = False
        Me.DataGridVentaPorTicket.RowTemplate.DividerHeight = 1
        Me.DataGridVentaPorTicket.RowTemplate.Height = 30
        Me.DataGridVentaPorTicket.Size = New System.Drawing.Size(1007, 438)
        Me.DataGridVentaPorTicket.TabIndex = 185
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(2, 621)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(13, 13)
        Me.lblPorcentaje.TabIndex = 187
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Location = New System.Drawing.Point(26, 621)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(1095, 13)
        Me.ProgressBarAreas.TabIndex = 186
        Me.ProgressBarAreas.Visible = False
        '
        'SUCURSAL
        '
        Me.SUCURSAL.DataPropertyName = "SUCURSAL"
        Me.SUCURSAL.HeaderText = "SUCURSAL"
        Me.SUCURSAL.Name = "SUCURSAL"
        Me.SUCURSAL.ReadOnly = True
        Me.SUCURSAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.SUCURSAL.Width = 150
        '
        'TICKETMOSTRADOR
        '
        Me.TICKETMOSTRADOR.DataPropertyName = "TICKETMOSTRADOR"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TICKETMOSTRADOR.DefaultCellStyle = DataGridViewCellStyle7
        Me.TICKETMOSTRADOR.HeaderText = "TICKET M."
        Me.TICKETMOSTRADOR.Name = "TICKETMOSTRADOR"
        Me.TICKETMOSTRADOR.ReadOnly = True
        Me.TICKETMOSTRADOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'TOTALMOSTRADOR
        '
        Me.TOTALMOSTRADOR.DataPropertyName = "TOTALMOSTRADOR"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALMOSTRADOR.DefaultCellStyle = DataGridViewCellStyle8
        Me.TOTALMOSTRADOR.HeaderText = "TOTAL M."
        Me.TOTALMOSTRADOR.Name = "TOTALMOSTRADOR"
        Me.TOTALMOSTRADOR.ReadOnly = True
        Me.TOTALMOSTRADOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'MEDIAMOSTRADOR
        '
        Me.MEDIAMOSTRADOR.DataPropertyName = "MEDIAMOSTRADOR"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MEDIAMOSTRADOR.DefaultCellStyle = DataGridViewCellStyle9
        Me.MEDIAMOSTRADOR.HeaderText = "MEDIA M."
        Me.MEDIAMOSTRADOR.Name = "MEDIAMOSTRADOR"
        Me.MEDIAMOSTRADOR.ReadOnly = True
        Me.MEDIAMOSTRADOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'PARTICIPACIONMOSTRADOR
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PARTICIPACIONMOSTRADOR.DefaultCellStyle = DataGridViewCellStyle10
        Me.PARTICIPACIONMOSTRADOR.HeaderText = "% PART. MOSTRADOR"
        Me.PARTICIPACIONMOSTRADOR.Name = "PARTICIPACIONMOSTRADOR"
        Me.PARTICIPACIONMOSTRADOR.ReadOnly = True
        Me.PARTICIPACIONMOSTRADOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'TICKETTELEFONO
        '
        Me.TICKETTELEFONO.DataPropertyName = "TICKETTELEFONO"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TICKETTELEFONO.DefaultCellStyle = DataGridViewCellStyle11
        Me.TICKETTELEFONO.HeaderText = "TICKET T."
        Me.TICKETTELEFONO.Name = "TICKETTELEFONO"
        Me.TICKETTELEFONO.ReadOnly = True
        Me.TICKETTELEFONO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'TOTALTELEFONO
        '
        Me.TOTALTELEFONO.DataPropertyName = "TOTALTELEFONO"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALTELEFONO.DefaultCellStyle = DataGridViewCellStyle12
        Me.TOTALTELEFONO.HeaderText = "TOTAL T."
        Me.TOTALTELEFONO.Name = "TOTALTELEFONO"
        Me.TOTALTELEFONO.ReadOnly = True
        Me.TOTALTELEFONO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'MEDIATELEFONO
        '
        Me.MEDIATELEFONO.DataPropertyName = "MEDIATELEFONO"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MEDIATELEFONO.DefaultCellStyle = DataGridViewCellStyle13
        Me.MEDIATELEFONO.HeaderText = "MEDIA T."
        Me.MEDIATELEFONO.Name = "MEDIATELEFONO"
        Me.MEDIATELEFONO.ReadOnly = True
        Me.MEDIATELEFONO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'PARTICIPACIONDOMICILIO
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PARTICIPACIONDOMICILIO.DefaultCellStyle = DataGridViewCellStyle14
        Me.PARTICIPACIONDOMICILIO.HeaderText = "% PART. DOMICILIO"
        Me.PARTICIPACIONDOMICILIO.Name = "PARTICIPACIONDOMICILIO"
        Me.PARTICIPACIONDOMICILIO.ReadOnly = True
        Me.PARTICIPACIONDOMICILIO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'TICKETGRAL
        '
        Me.TICKETGRAL.DataPropertyName = "TICKETGRAL"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TICKETGRAL.DefaultCellStyle = DataGridViewCellStyle15
        Me.TICKETGRAL.HeaderText = "TICKET GRAL"
        Me.TICKETGRAL.Name = "TICKETGRAL"
        Me.TICKETGRAL.ReadOnly = True
        Me.TICKETGRAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'TOTALGRAL
        '
        Me.TOTALGRAL.DataPropertyName = "TOTALGRAL"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTALGRAL.DefaultCellStyle = DataGridViewCellStyle16
        Me.TOTALGRAL.HeaderText = "TOTAL GRAL"
        Me.TOTALGRAL.Name = "TOTALGRAL"
        Me.TOTALGRAL.ReadOnly = True
        Me.TOTALGRAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'MEDIAGRAL
        '
        Me.MEDIAGRAL.DataPropertyName = "MEDIAGRAL"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MEDIAGRAL.DefaultCellStyle = DataGridViewCellStyle17
        Me.MEDIAGRAL.HeaderText = "MEDIA GRAL"
        Me.MEDIAGRAL.Name = "MEDIAGRAL"
        Me.MEDIAGRAL.ReadOnly = True
        Me.MEDIAGRAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'LLEVAR
        '
        Me.LLEVAR.HeaderText = "ORDEN PARA LLEVAR"
        Me.LLEVAR.Name = "LLEVAR"
        Me.LLEVAR.ReadOnly = True
        '
        'COMER
        '
        Me.COMER.HeaderText = "ORDEN PARA COMER"
        Me.COMER.Name = "COMER"
        Me.COMER.ReadOnly = True
        '
        'FormReporteVentaTicket
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 635)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarAreas)
        Me.Controls.Add(Me.DataGridVentaPorTicket)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormReporteVentaTicket"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte de Venta por Ticket"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridVentaPorTicket, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimeFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimeInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSGenerar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridVentaPorTicket As System.Windows.Forms.DataGridView
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents cmbZona As System.Windows.Forms.ComboBox
    Friend WithEvents SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TICKETMOSTRADOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTALMOSTRADOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MEDIAMOSTRADOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PARTICIPACIONMOSTRADOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TICKETTELEFONO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTALTELEFONO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MEDIATELEFONO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PARTICIPACIONDOMICILIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TICKETGRAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTALGRAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MEDIAGRAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LLEVAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COMER As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
