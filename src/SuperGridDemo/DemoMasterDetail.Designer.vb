Namespace SuperGridDemo
Partial Class DemoMasterDetail
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DemoMasterDetail))
        Me.styleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.superGridControl1 = New DevComponents.DotNetBar.SuperGrid.SuperGridControl
        Me.gpb1 = New System.Windows.Forms.GroupBox
        Me.dgvBusqueda = New System.Windows.Forms.DataGridView
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpInicio = New System.Windows.Forms.DateTimePicker
        Me.dtpFin = New System.Windows.Forms.DateTimePicker
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnBuscar_Lote = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtLote = New System.Windows.Forms.TextBox
        Me.lblID_lote = New System.Windows.Forms.Label
        Me.rbFecha = New System.Windows.Forms.RadioButton
        Me.rbLote = New System.Windows.Forms.RadioButton
        Me.CircularProgress = New DevComponents.DotNetBar.Controls.CircularProgress
        Me.lblCircular = New System.Windows.Forms.Label
        Me.PanelProgress = New System.Windows.Forms.Panel
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.TSGenerar = New System.Windows.Forms.ToolStripButton
        Me.TSLimpiar = New System.Windows.Forms.ToolStripButton
        Me.TSExcel = New System.Windows.Forms.ToolStripButton
        Me.TSSalir = New System.Windows.Forms.ToolStripButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.dgvReporte = New System.Windows.Forms.DataGridView
        Me.Lote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gpb1.SuspendLayout()
        CType(Me.dgvBusqueda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelProgress.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.dgvReporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'styleManager1
        '
        Me.styleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2010Black
        Me.styleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(26, Byte), Integer)))
        '
        'superGridControl1
        '
        Me.superGridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.superGridControl1.FilterExprColors.SysFunction = System.Drawing.Color.DarkRed
        Me.superGridControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.superGridControl1.Location = New System.Drawing.Point(0, 222)
        Me.superGridControl1.Name = "superGridControl1"
        '
        '
        '
        Me.superGridControl1.PrimaryGrid.GroupByRow.Visible = True
        Me.superGridControl1.PrimaryGrid.RowHeaderWidth = 0
        Me.superGridControl1.PrimaryGrid.Title.RowHeaderVisibility = DevComponents.DotNetBar.SuperGrid.RowHeaderVisibility.Never
        Me.superGridControl1.Size = New System.Drawing.Size(1097, 475)
        Me.superGridControl1.TabIndex = 0
        Me.superGridControl1.Text = "superGridControl1"
        '
        'gpb1
        '
        Me.gpb1.Controls.Add(Me.dgvBusqueda)
        Me.gpb1.Controls.Add(Me.Line1)
        Me.gpb1.Controls.Add(Me.Panel2)
        Me.gpb1.Controls.Add(Me.Panel1)
        Me.gpb1.Controls.Add(Me.lblID_lote)
        Me.gpb1.Controls.Add(Me.rbFecha)
        Me.gpb1.Controls.Add(Me.rbLote)
        Me.gpb1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpb1.Location = New System.Drawing.Point(5, 111)
        Me.gpb1.Name = "gpb1"
        Me.gpb1.Size = New System.Drawing.Size(1085, 105)
        Me.gpb1.TabIndex = 1
        Me.gpb1.TabStop = False
        Me.gpb1.Text = "Buscar Por"
        '
        'dgvBusqueda
        '
        Me.dgvBusqueda.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBusqueda.Location = New System.Drawing.Point(768, 15)
        Me.dgvBusqueda.Name = "dgvBusqueda"
        Me.dgvBusqueda.Size = New System.Drawing.Size(88, 30)
        Me.dgvBusqueda.TabIndex = 13
        Me.dgvBusqueda.Visible = False
        '
        'Line1
        '
        Me.Line1.ForeColor = System.Drawing.Color.LightGray
        Me.Line1.Location = New System.Drawing.Point(78, 22)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(23, 74)
        Me.Line1.TabIndex = 12
        Me.Line1.Text = "Line1"
        Me.Line1.VerticalLine = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.dtpInicio)
        Me.Panel2.Controls.Add(Me.dtpFin)
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(113, 55)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(743, 41)
        Me.Panel2.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(372, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 20)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Al"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 20)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Del"
        '
        'dtpInicio
        '
        Me.dtpInicio.Location = New System.Drawing.Point(68, 6)
        Me.dtpInicio.Name = "dtpInicio"
        Me.dtpInicio.Size = New System.Drawing.Size(298, 26)
        Me.dtpInicio.TabIndex = 6
        '
        'dtpFin
        '
        Me.dtpFin.Location = New System.Drawing.Point(401, 5)
        Me.dtpFin.Name = "dtpFin"
        Me.dtpFin.Size = New System.Drawing.Size(298, 26)
        Me.dtpFin.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnBuscar_Lote)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtLote)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(113, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(563, 34)
        Me.Panel1.TabIndex = 10
        '
        'btnBuscar_Lote
        '
        Me.btnBuscar_Lote.BackColor = System.Drawing.Color.White
        Me.btnBuscar_Lote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuscar_Lote.Location = New System.Drawing.Point(308, 2)
        Me.btnBuscar_Lote.Name = "btnBuscar_Lote"
        Me.btnBuscar_Lote.Size = New System.Drawing.Size(76, 29)
        Me.btnBuscar_Lote.TabIndex = 10
        Me.btnBuscar_Lote.Text = "Buscar"
        Me.btnBuscar_Lote.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Lote"
        '
        'txtLote
        '
        Me.txtLote.Location = New System.Drawing.Point(69, 3)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(233, 26)
        Me.txtLote.TabIndex = 6
        '
        'lblID_lote
        '
        Me.lblID_lote.AutoSize = True
        Me.lblID_lote.Location = New System.Drawing.Point(682, 25)
        Me.lblID_lote.Name = "lblID_lote"
        Me.lblID_lote.Size = New System.Drawing.Size(0, 20)
        Me.lblID_lote.TabIndex = 9
        Me.lblID_lote.Visible = False
        '
        'rbFecha
        '
        Me.rbFecha.AutoSize = True
        Me.rbFecha.Location = New System.Drawing.Point(7, 62)
        Me.rbFecha.Name = "rbFecha"
        Me.rbFecha.Size = New System.Drawing.Size(72, 24)
        Me.rbFecha.TabIndex = 8
        Me.rbFecha.Text = "Fecha"
        Me.rbFecha.UseVisualStyleBackColor = True
        '
        'rbLote
        '
        Me.rbLote.AutoSize = True
        Me.rbLote.Checked = True
        Me.rbLote.Location = New System.Drawing.Point(7, 26)
        Me.rbLote.Name = "rbLote"
        Me.rbLote.Size = New System.Drawing.Size(59, 24)
        Me.rbLote.TabIndex = 7
        Me.rbLote.TabStop = True
        Me.rbLote.Text = "Lote"
        Me.rbLote.UseVisualStyleBackColor = True
        '
        'CircularProgress
        '
        Me.CircularProgress.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CircularProgress.Location = New System.Drawing.Point(64, 3)
        Me.CircularProgress.Name = "CircularProgress"
        Me.CircularProgress.Size = New System.Drawing.Size(123, 97)
        Me.CircularProgress.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.CircularProgress.TabIndex = 2
        '
        'lblCircular
        '
        Me.lblCircular.AutoSize = True
        Me.lblCircular.BackColor = System.Drawing.Color.Transparent
        Me.lblCircular.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCircular.Location = New System.Drawing.Point(27, 110)
        Me.lblCircular.Name = "lblCircular"
        Me.lblCircular.Size = New System.Drawing.Size(199, 20)
        Me.lblCircular.TabIndex = 3
        Me.lblCircular.Text = "Generando Información"
        '
        'PanelProgress
        '
        Me.PanelProgress.BackColor = System.Drawing.Color.Transparent
        Me.PanelProgress.Controls.Add(Me.CircularProgress)
        Me.PanelProgress.Controls.Add(Me.lblCircular)
        Me.PanelProgress.Location = New System.Drawing.Point(415, 328)
        Me.PanelProgress.Name = "PanelProgress"
        Me.PanelProgress.Size = New System.Drawing.Size(241, 131)
        Me.PanelProgress.TabIndex = 4
        Me.PanelProgress.Visible = False
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSGenerar, Me.TSLimpiar, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(2, 1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1131, 87)
        Me.ToolStrip.TabIndex = 182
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
        Me.TSGenerar.Size = New System.Drawing.Size(68, 84)
        Me.TSGenerar.Text = "Generar"
        Me.TSGenerar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGenerar.ToolTipText = "Exportar información en pantalla a Excel"
        '
        'TSLimpiar
        '
        Me.TSLimpiar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSLimpiar.Image = My.Resources.Resources.clear
        Me.TSLimpiar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSLimpiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLimpiar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSLimpiar.Name = "TSLimpiar"
        Me.TSLimpiar.Size = New System.Drawing.Size(68, 84)
        Me.TSLimpiar.Text = "Limpiar"
        Me.TSLimpiar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSLimpiar.ToolTipText = "Exportar información en pantalla a Excel"
        Me.TSLimpiar.Visible = False
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(69, 84)
        Me.TSExcel.Text = "Excel"
        Me.TSExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSExcel.ToolTipText = "Exportar información en pantalla a Excel"
        Me.TSExcel.Visible = False
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 84)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Navy
        Me.Panel3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel3.Location = New System.Drawing.Point(1, 89)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1183, 13)
        Me.Panel3.TabIndex = 184
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Yellow
        Me.Panel4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel4.Location = New System.Drawing.Point(1, 101)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1183, 5)
        Me.Panel4.TabIndex = 185
        '
        'dgvReporte
        '
        Me.dgvReporte.AllowUserToDeleteRows = False
        Me.dgvReporte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReporte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Lote})
        Me.dgvReporte.Location = New System.Drawing.Point(30, 293)
        Me.dgvReporte.Name = "dgvReporte"
        Me.dgvReporte.ReadOnly = True
        Me.dgvReporte.Size = New System.Drawing.Size(240, 85)
        Me.dgvReporte.TabIndex = 186
        '
        'Lote
        '
        Me.Lote.HeaderText = "Lote"
        Me.Lote.Name = "Lote"
        Me.Lote.ReadOnly = True
        '
        'DemoMasterDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1097, 696)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.PanelProgress)
        Me.Controls.Add(Me.gpb1)
        Me.Controls.Add(Me.superGridControl1)
        Me.Controls.Add(Me.dgvReporte)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DemoMasterDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte Trazabilidad / Dinámico"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.gpb1.ResumeLayout(False)
        Me.gpb1.PerformLayout()
        CType(Me.dgvBusqueda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelProgress.ResumeLayout(False)
        Me.PanelProgress.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.dgvReporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private superGridControl1 As DevComponents.DotNetBar.SuperGrid.SuperGridControl
    Private styleManager1 As DevComponents.DotNetBar.StyleManager
    Friend WithEvents gpb1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbFecha As System.Windows.Forms.RadioButton
    Friend WithEvents rbLote As System.Windows.Forms.RadioButton
    Friend WithEvents txtLote As System.Windows.Forms.TextBox
    Friend WithEvents lblID_lote As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents dgvBusqueda As System.Windows.Forms.DataGridView
    Friend WithEvents btnBuscar_Lote As System.Windows.Forms.Button
    Friend WithEvents CircularProgress As DevComponents.DotNetBar.Controls.CircularProgress
    Friend WithEvents lblCircular As System.Windows.Forms.Label
    Friend WithEvents PanelProgress As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSGenerar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSLimpiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents dgvReporte As System.Windows.Forms.DataGridView
    Friend WithEvents Lote As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
