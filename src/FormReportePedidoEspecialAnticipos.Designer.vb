<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReportePedidoEspecialAnticipos
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormReportePedidoEspecialAnticipos))
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rbTodos = New System.Windows.Forms.RadioButton()
        Me.rbEnviados = New System.Windows.Forms.RadioButton()
        Me.rbEntregados = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.gbFecha = New System.Windows.Forms.GroupBox()
        Me.dtFechaFinal = New System.Windows.Forms.DateTimePicker()
        Me.dtFechaInicio = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkFecha = New System.Windows.Forms.CheckBox()
        Me.gbHoras = New System.Windows.Forms.GroupBox()
        Me.cmbFinal = New System.Windows.Forms.ComboBox()
        Me.cmbInicio = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkHora = New System.Windows.Forms.CheckBox()
        Me.btnLimpiar = New System.Windows.Forms.Button()
        Me.btnbuscarPedido = New System.Windows.Forms.Button()
        Me.txtArticulo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblAviso = New System.Windows.Forms.Label()
        Me.gridEspecifico = New System.Windows.Forms.DataGridView()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSBuscar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.DataGridBusquedaCodigo = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblIDArt = New System.Windows.Forms.Label()
        Me.GroupBox7.SuspendLayout()
        Me.gbFecha.SuspendLayout()
        Me.gbHoras.SuspendLayout()
        CType(Me.gridEspecifico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rbTodos)
        Me.GroupBox7.Controls.Add(Me.rbEnviados)
        Me.GroupBox7.Controls.Add(Me.rbEntregados)
        Me.GroupBox7.Location = New System.Drawing.Point(321, 227)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(462, 46)
        Me.GroupBox7.TabIndex = 483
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
        'rbEntregados
        '
        Me.rbEntregados.AutoSize = True
        Me.rbEntregados.Location = New System.Drawing.Point(113, 15)
        Me.rbEntregados.Name = "rbEntregados"
        Me.rbEntregados.Size = New System.Drawing.Size(163, 25)
        Me.rbEntregados.TabIndex = 469
        Me.rbEntregados.Text = "Total de entregados"
        Me.rbEntregados.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(11, 181)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(198, 21)
        Me.Label14.TabIndex = 480
        Me.Label14.Text = "Buscar Sucursal enviado:"
        '
        'cmbSucursal
        '
        Me.cmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursal.FormattingEnabled = True
        Me.cmbSucursal.Location = New System.Drawing.Point(13, 209)
        Me.cmbSucursal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(255, 29)
        Me.cmbSucursal.TabIndex = 479
        '
        'gbFecha
        '
        Me.gbFecha.Controls.Add(Me.dtFechaFinal)
        Me.gbFecha.Controls.Add(Me.dtFechaInicio)
        Me.gbFecha.Controls.Add(Me.Label12)
        Me.gbFecha.Controls.Add(Me.Label13)
        Me.gbFecha.Enabled = False
        Me.gbFecha.Location = New System.Drawing.Point(630, 126)
        Me.gbFecha.Name = "gbFecha"
        Me.gbFecha.Size = New System.Drawing.Size(424, 100)
        Me.gbFecha.TabIndex = 478
        Me.gbFecha.TabStop = False
        '
        'dtFechaFinal
        '
        Me.dtFechaFinal.Location = New System.Drawing.Point(109, 65)
        Me.dtFechaFinal.Name = "dtFechaFinal"
        Me.dtFechaFinal.Size = New System.Drawing.Size(298, 29)
        Me.dtFechaFinal.TabIndex = 458
        '
        'dtFechaInicio
        '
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
        'chkFecha
        '
        Me.chkFecha.AutoSize = True
        Me.chkFecha.Location = New System.Drawing.Point(632, 108)
        Me.chkFecha.Name = "chkFecha"
        Me.chkFecha.Size = New System.Drawing.Size(151, 25)
        Me.chkFecha.TabIndex = 460
        Me.chkFecha.Text = "Buscar por fecha :"
        Me.chkFecha.UseVisualStyleBackColor = True
        '
        'gbHoras
        '
        Me.gbHoras.Controls.Add(Me.cmbFinal)
        Me.gbHoras.Controls.Add(Me.cmbInicio)
        Me.gbHoras.Controls.Add(Me.Label10)
        Me.gbHoras.Controls.Add(Me.Label9)
        Me.gbHoras.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.gbHoras.Location = New System.Drawing.Point(350, 127)
        Me.gbHoras.Name = "gbHoras"
        Me.gbHoras.Size = New System.Drawing.Size(270, 100)
        Me.gbHoras.TabIndex = 477
        Me.gbHoras.TabStop = False
        Me.gbHoras.Text = "Hora"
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
        'chkHora
        '
        Me.chkHora.AutoSize = True
        Me.chkHora.Location = New System.Drawing.Point(350, 108)
        Me.chkHora.Name = "chkHora"
        Me.chkHora.Size = New System.Drawing.Size(151, 25)
        Me.chkHora.TabIndex = 489
        Me.chkHora.Text = "Buscar por fecha :"
        Me.chkHora.UseVisualStyleBackColor = True
        '
        'btnLimpiar
        '
        Me.btnLimpiar.BackgroundImage = My.Resources.Resources.limpiar_icon2_fw
        Me.btnLimpiar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLimpiar.Location = New System.Drawing.Point(294, 142)
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Size = New System.Drawing.Size(34, 31)
        Me.btnLimpiar.TabIndex = 475
        Me.btnLimpiar.TabStop = False
        Me.btnLimpiar.UseVisualStyleBackColor = True
        '
        'btnbuscarPedido
        '
        Me.btnbuscarPedido.BackgroundImage = CType(resources.GetObject("btnbuscarPedido.BackgroundImage"), System.Drawing.Image)
        Me.btnbuscarPedido.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnbuscarPedido.Location = New System.Drawing.Point(254, 142)
        Me.btnbuscarPedido.Name = "btnbuscarPedido"
        Me.btnbuscarPedido.Size = New System.Drawing.Size(34, 31)
        Me.btnbuscarPedido.TabIndex = 474
        Me.btnbuscarPedido.TabStop = False
        Me.btnbuscarPedido.UseVisualStyleBackColor = True
        '
        'txtArticulo
        '
        Me.txtArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArticulo.Location = New System.Drawing.Point(13, 144)
        Me.txtArticulo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(234, 29)
        Me.txtArticulo.TabIndex = 472
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 120)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(157, 21)
        Me.Label11.TabIndex = 473
        Me.Label11.Text = "Buscar por articulo:"
        '
        'lblAviso
        '
        Me.lblAviso.AutoSize = True
        Me.lblAviso.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblAviso.ForeColor = System.Drawing.Color.Red
        Me.lblAviso.Location = New System.Drawing.Point(392, 383)
        Me.lblAviso.Name = "lblAviso"
        Me.lblAviso.Size = New System.Drawing.Size(256, 19)
        Me.lblAviso.TabIndex = 471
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
        Me.gridEspecifico.Location = New System.Drawing.Point(6, 276)
        Me.gridEspecifico.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gridEspecifico.Name = "gridEspecifico"
        Me.gridEspecifico.ReadOnly = True
        Me.gridEspecifico.RowHeadersVisible = False
        Me.gridEspecifico.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridEspecifico.Size = New System.Drawing.Size(1048, 311)
        Me.gridEspecifico.TabIndex = 470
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
        Me.ToolStrip.Location = New System.Drawing.Point(-1, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1065, 95)
        Me.ToolStrip.TabIndex = 484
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
        'DataGridBusquedaCodigo
        '
        Me.DataGridBusquedaCodigo.AllowUserToAddRows = False
        Me.DataGridBusquedaCodigo.AllowUserToDeleteRows = False
        Me.DataGridBusquedaCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaCodigo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaCodigo.Location = New System.Drawing.Point(975, 233)
        Me.DataGridBusquedaCodigo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridBusquedaCodigo.Name = "DataGridBusquedaCodigo"
        Me.DataGridBusquedaCodigo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaCodigo.Size = New System.Drawing.Size(45, 32)
        Me.DataGridBusquedaCodigo.TabIndex = 487
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(1, 92)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1129, 8)
        Me.Panel1.TabIndex = 485
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(1, 100)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1126, 5)
        Me.Panel2.TabIndex = 486
        '
        'lblIDArt
        '
        Me.lblIDArt.AutoSize = True
        Me.lblIDArt.BackColor = System.Drawing.Color.Transparent
        Me.lblIDArt.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDArt.Location = New System.Drawing.Point(11, 244)
        Me.lblIDArt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIDArt.Name = "lblIDArt"
        Me.lblIDArt.Size = New System.Drawing.Size(70, 21)
        Me.lblIDArt.TabIndex = 488
        Me.lblIDArt.Text = "lblIDArt"
        Me.lblIDArt.Visible = False
        '
        'FormReportePedidoEspecialAnticipos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1067, 593)
        Me.Controls.Add(Me.lblIDArt)
        Me.Controls.Add(Me.DataGridBusquedaCodigo)
        Me.Controls.Add(Me.chkFecha)
        Me.Controls.Add(Me.chkHora)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbSucursal)
        Me.Controls.Add(Me.gbFecha)
        Me.Controls.Add(Me.gbHoras)
        Me.Controls.Add(Me.btnLimpiar)
        Me.Controls.Add(Me.btnbuscarPedido)
        Me.Controls.Add(Me.txtArticulo)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblAviso)
        Me.Controls.Add(Me.gridEspecifico)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormReportePedidoEspecialAnticipos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FormReportePedidoEspecialAnticipos"
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.gbFecha.ResumeLayout(False)
        Me.gbFecha.PerformLayout()
        Me.gbHoras.ResumeLayout(False)
        Me.gbHoras.PerformLayout()
        CType(Me.gridEspecifico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTodos As System.Windows.Forms.RadioButton
    Friend WithEvents rbEnviados As System.Windows.Forms.RadioButton
    Friend WithEvents rbEntregados As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents gbFecha As System.Windows.Forms.GroupBox
    Friend WithEvents chkFecha As System.Windows.Forms.CheckBox
    Friend WithEvents dtFechaFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtFechaInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents gbHoras As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnLimpiar As System.Windows.Forms.Button
    Friend WithEvents btnbuscarPedido As System.Windows.Forms.Button
    Friend WithEvents txtArticulo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblAviso As System.Windows.Forms.Label
    Friend WithEvents gridEspecifico As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridBusquedaCodigo As System.Windows.Forms.DataGridView
    Friend WithEvents chkHora As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFinal As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInicio As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblIDArt As System.Windows.Forms.Label
End Class
