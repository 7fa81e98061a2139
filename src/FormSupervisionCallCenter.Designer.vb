<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSupervisionCallCenter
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
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSBuscar = New System.Windows.Forms.ToolStripButton()
        Me.TSGrafica = New System.Windows.Forms.ToolStripButton()
        Me.TSLimpiar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkAplicacion = New System.Windows.Forms.CheckBox()
        Me.cmbUsuario = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dpFechaEntrega = New System.Windows.Forms.DateTimePicker()
        Me.txtFolioTmp = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFolio = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.checkNoMostrar = New System.Windows.Forms.CheckBox()
        Me.checkTodoPagado = New System.Windows.Forms.CheckBox()
        Me.checkPasoPorEl = New System.Windows.Forms.CheckBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCancelada = New System.Windows.Forms.Button()
        Me.btnFinalizada = New System.Windows.Forms.Button()
        Me.btnRuta = New System.Windows.Forms.Button()
        Me.btnCobrada = New System.Windows.Forms.Button()
        Me.btnRecibida = New System.Windows.Forms.Button()
        Me.btnProceso = New System.Windows.Forms.Button()
        Me.TimerRefresca = New System.Windows.Forms.Timer(Me.components)
        Me.PanelGrafica = New System.Windows.Forms.Panel()
        Me.lbTotalVentas = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PanelTitulo = New System.Windows.Forms.Panel()
        Me.pMinimizar = New System.Windows.Forms.PictureBox()
        Me.pCerrar = New System.Windows.Forms.PictureBox()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TimerMoverPanel = New System.Windows.Forms.Timer(Me.components)
        Me.btnBolsa = New System.Windows.Forms.Button()
        Me.PanelVentas3 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PanelVentas4 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PanelVentas1 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PanelVentas5 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PanelVentas2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnEnvioTelefono = New System.Windows.Forms.Button()
        Me.btnAplicacion = New System.Windows.Forms.Button()
        Me.btnRappi = New System.Windows.Forms.Button()
        Me.chkRappi = New System.Windows.Forms.CheckBox()
        Me.ToolStrip.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelGrafica.SuspendLayout()
        Me.PanelTitulo.SuspendLayout()
        CType(Me.pMinimizar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pCerrar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(2, 93)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1357, 4)
        Me.Panel2.TabIndex = 141
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(2, 87)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1357, 6)
        Me.Panel1.TabIndex = 140
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBuscar, Me.TSGrafica, Me.TSLimpiar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(3, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1350, 83)
        Me.ToolStrip.TabIndex = 139
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSBuscar
        '
        Me.TSBuscar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSBuscar.Image = My.Resources.Resources.google_web_search_64
        Me.TSBuscar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBuscar.Name = "TSBuscar"
        Me.TSBuscar.Size = New System.Drawing.Size(79, 80)
        Me.TSBuscar.Text = "Buscar (F1)"
        Me.TSBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSBuscar.ToolTipText = "Cerrar la venta"
        '
        'TSGrafica
        '
        Me.TSGrafica.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGrafica.Image = My.Resources.Resources.GRAFICO
        Me.TSGrafica.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGrafica.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGrafica.Margin = New System.Windows.Forms.Padding(10, 0, 0, 2)
        Me.TSGrafica.Name = "TSGrafica"
        Me.TSGrafica.Size = New System.Drawing.Size(81, 81)
        Me.TSGrafica.Text = "Gráfico (F2)"
        Me.TSGrafica.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGrafica.ToolTipText = "Ventas por Usuarios Call Center"
        '
        'TSLimpiar
        '
        Me.TSLimpiar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSLimpiar.Image = My.Resources.Resources.refresh
        Me.TSLimpiar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSLimpiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLimpiar.Margin = New System.Windows.Forms.Padding(15, 1, 0, 2)
        Me.TSLimpiar.Name = "TSLimpiar"
        Me.TSLimpiar.Size = New System.Drawing.Size(96, 80)
        Me.TSLimpiar.Text = "Refrescar (F5)"
        Me.TSLimpiar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSLimpiar.ToolTipText = "Cerrar la venta"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.logout_icon
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Margin = New System.Windows.Forms.Padding(15, 1, 0, 2)
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(70, 80)
        Me.TSSalir.Text = "Salir (Esc)"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Cerrar la venta"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Location = New System.Drawing.Point(1, 98)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1357, 100)
        Me.Panel3.TabIndex = 143
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.Navy
        Me.Panel6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel6.Location = New System.Drawing.Point(0, 91)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1357, 5)
        Me.Panel6.TabIndex = 142
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.Yellow
        Me.Panel5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel5.Location = New System.Drawing.Point(0, 96)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1357, 4)
        Me.Panel5.TabIndex = 143
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupBox1.Controls.Add(Me.chkRappi)
        Me.GroupBox1.Controls.Add(Me.chkAplicacion)
        Me.GroupBox1.Controls.Add(Me.cmbUsuario)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.cmbSucursal)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.dpFechaEntrega)
        Me.GroupBox1.Controls.Add(Me.txtFolioTmp)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtFolio)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.checkNoMostrar)
        Me.GroupBox1.Controls.Add(Me.checkTodoPagado)
        Me.GroupBox1.Controls.Add(Me.checkPasoPorEl)
        Me.GroupBox1.Controls.Add(Me.txtNombre)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtTelefono)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1348, 89)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opciones de búsqueda"
        '
        'chkAplicacion
        '
        Me.chkAplicacion.AutoSize = True
        Me.chkAplicacion.Location = New System.Drawing.Point(1068, 60)
        Me.chkAplicacion.Name = "chkAplicacion"
        Me.chkAplicacion.Size = New System.Drawing.Size(122, 21)
        Me.chkAplicacion.TabIndex = 23
        Me.chkAplicacion.Text = "Aplicación Móvil"
        Me.chkAplicacion.UseVisualStyleBackColor = True
        '
        'cmbUsuario
        '
        Me.cmbUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUsuario.FormattingEnabled = True
        Me.cmbUsuario.Location = New System.Drawing.Point(72, 56)
        Me.cmbUsuario.Name = "cmbUsuario"
        Me.cmbUsuario.Size = New System.Drawing.Size(277, 25)
        Me.cmbUsuario.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 17)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Usuario:"
        '
        'cmbSucursal
        '
        Me.cmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursal.FormattingEnabled = True
        Me.cmbSucursal.Location = New System.Drawing.Point(419, 57)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(277, 25)
        Me.cmbSucursal.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(356, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 17)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Sucursal:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(779, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 17)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Fecha:"
        '
        'dpFechaEntrega
        '
        Me.dpFechaEntrega.Location = New System.Drawing.Point(825, 26)
        Me.dpFechaEntrega.Name = "dpFechaEntrega"
        Me.dpFechaEntrega.Size = New System.Drawing.Size(268, 25)
        Me.dpFechaEntrega.TabIndex = 10
        '
        'txtFolioTmp
        '
        Me.txtFolioTmp.Location = New System.Drawing.Point(479, 26)
        Me.txtFolioTmp.Name = "txtFolioTmp"
        Me.txtFolioTmp.Size = New System.Drawing.Size(74, 25)
        Me.txtFolioTmp.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(422, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "F. Temp:"
        '
        'txtFolio
        '
        Me.txtFolio.Location = New System.Drawing.Point(699, 27)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(74, 25)
        Me.txtFolio.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(558, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Folio de Confirmación:"
        '
        'checkNoMostrar
        '
        Me.checkNoMostrar.AutoSize = True
        Me.checkNoMostrar.Location = New System.Drawing.Point(921, 59)
        Me.checkNoMostrar.Name = "checkNoMostrar"
        Me.checkNoMostrar.Size = New System.Drawing.Size(141, 21)
        Me.checkNoMostrar.TabIndex = 6
        Me.checkNoMostrar.Text = "Mostrar Finalizadas"
        Me.checkNoMostrar.UseVisualStyleBackColor = True
        '
        'checkTodoPagado
        '
        Me.checkTodoPagado.AutoSize = True
        Me.checkTodoPagado.Location = New System.Drawing.Point(809, 59)
        Me.checkTodoPagado.Name = "checkTodoPagado"
        Me.checkTodoPagado.Size = New System.Drawing.Size(106, 21)
        Me.checkTodoPagado.TabIndex = 5
        Me.checkTodoPagado.Text = "Todo Pagado"
        Me.checkTodoPagado.UseVisualStyleBackColor = True
        '
        'checkPasoPorEl
        '
        Me.checkPasoPorEl.AutoSize = True
        Me.checkPasoPorEl.Location = New System.Drawing.Point(709, 59)
        Me.checkPasoPorEl.Name = "checkPasoPorEl"
        Me.checkPasoPorEl.Size = New System.Drawing.Size(94, 21)
        Me.checkPasoPorEl.TabIndex = 4
        Me.checkPasoPorEl.Text = "Paso por el"
        Me.checkPasoPorEl.UseVisualStyleBackColor = True
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(235, 26)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(182, 25)
        Me.txtNombre.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(173, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Nombre:"
        '
        'txtTelefono
        '
        Me.txtTelefono.Location = New System.Drawing.Point(72, 26)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(94, 25)
        Me.txtTelefono.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Teléfono:"
        '
        'btnCancelada
        '
        Me.btnCancelada.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelada.Location = New System.Drawing.Point(900, 27)
        Me.btnCancelada.Name = "btnCancelada"
        Me.btnCancelada.Size = New System.Drawing.Size(76, 35)
        Me.btnCancelada.TabIndex = 18
        Me.btnCancelada.Text = "Cancelada"
        Me.btnCancelada.UseVisualStyleBackColor = True
        '
        'btnFinalizada
        '
        Me.btnFinalizada.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinalizada.Location = New System.Drawing.Point(818, 27)
        Me.btnFinalizada.Name = "btnFinalizada"
        Me.btnFinalizada.Size = New System.Drawing.Size(76, 35)
        Me.btnFinalizada.TabIndex = 17
        Me.btnFinalizada.Text = "Finalizada"
        Me.btnFinalizada.UseVisualStyleBackColor = True
        '
        'btnRuta
        '
        Me.btnRuta.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRuta.Location = New System.Drawing.Point(741, 27)
        Me.btnRuta.Name = "btnRuta"
        Me.btnRuta.Size = New System.Drawing.Size(71, 35)
        Me.btnRuta.TabIndex = 16
        Me.btnRuta.Text = "En Ruta"
        Me.btnRuta.UseVisualStyleBackColor = True
        '
        'btnCobrada
        '
        Me.btnCobrada.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCobrada.Location = New System.Drawing.Point(587, 27)
        Me.btnCobrada.Name = "btnCobrada"
        Me.btnCobrada.Size = New System.Drawing.Size(71, 35)
        Me.btnCobrada.TabIndex = 15
        Me.btnCobrada.Text = "Cobrada"
        Me.btnCobrada.UseVisualStyleBackColor = True
        '
        'btnRecibida
        '
        Me.btnRecibida.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecibida.Location = New System.Drawing.Point(499, 27)
        Me.btnRecibida.Name = "btnRecibida"
        Me.btnRecibida.Size = New System.Drawing.Size(82, 35)
        Me.btnRecibida.TabIndex = 14
        Me.btnRecibida.Text = "Recibida"
        Me.btnRecibida.UseVisualStyleBackColor = True
        '
        'btnProceso
        '
        Me.btnProceso.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProceso.Location = New System.Drawing.Point(411, 27)
        Me.btnProceso.Name = "btnProceso"
        Me.btnProceso.Size = New System.Drawing.Size(82, 35)
        Me.btnProceso.TabIndex = 13
        Me.btnProceso.Text = "En proceso"
        Me.btnProceso.UseVisualStyleBackColor = True
        '
        'TimerRefresca
        '
        Me.TimerRefresca.Interval = 30000
        '
        'PanelGrafica
        '
        Me.PanelGrafica.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.PanelGrafica.Controls.Add(Me.lbTotalVentas)
        Me.PanelGrafica.Controls.Add(Me.Label11)
        Me.PanelGrafica.Controls.Add(Me.PanelTitulo)
        Me.PanelGrafica.Controls.Add(Me.Chart1)
        Me.PanelGrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelGrafica.Location = New System.Drawing.Point(768, -1)
        Me.PanelGrafica.Name = "PanelGrafica"
        Me.PanelGrafica.Size = New System.Drawing.Size(543, 532)
        Me.PanelGrafica.TabIndex = 149
        '
        'lbTotalVentas
        '
        Me.lbTotalVentas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTotalVentas.Location = New System.Drawing.Point(437, 499)
        Me.lbTotalVentas.Name = "lbTotalVentas"
        Me.lbTotalVentas.ReadOnly = True
        Me.lbTotalVentas.Size = New System.Drawing.Size(100, 29)
        Me.lbTotalVentas.TabIndex = 3
        Me.lbTotalVentas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.Window
        Me.Label11.Location = New System.Drawing.Point(284, 504)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 21)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "TOTAL DE VENTAS:"
        '
        'PanelTitulo
        '
        Me.PanelTitulo.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.PanelTitulo.Controls.Add(Me.pMinimizar)
        Me.PanelTitulo.Controls.Add(Me.pCerrar)
        Me.PanelTitulo.Location = New System.Drawing.Point(1, 1)
        Me.PanelTitulo.Name = "PanelTitulo"
        Me.PanelTitulo.Size = New System.Drawing.Size(542, 36)
        Me.PanelTitulo.TabIndex = 1
        '
        'pMinimizar
        '
        Me.pMinimizar.Image = My.Resources.Resources.minimizar
        Me.pMinimizar.Location = New System.Drawing.Point(457, 3)
        Me.pMinimizar.Name = "pMinimizar"
        Me.pMinimizar.Size = New System.Drawing.Size(32, 29)
        Me.pMinimizar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pMinimizar.TabIndex = 1
        Me.pMinimizar.TabStop = False
        '
        'pCerrar
        '
        Me.pCerrar.Image = My.Resources.Resources.cancel1
        Me.pCerrar.Location = New System.Drawing.Point(503, 3)
        Me.pCerrar.Name = "pCerrar"
        Me.pCerrar.Size = New System.Drawing.Size(32, 30)
        Me.pCerrar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pCerrar.TabIndex = 0
        Me.pCerrar.TabStop = False
        '
        'Chart1
        '
        ChartArea.AxisX.TitleFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea.AxisX2.TitleFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea.AxisY.TitleFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea.AxisY2.TitleFont = New System.Drawing.Font("Segoe UI", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea)
        Me.Chart1.Cursor = System.Windows.Forms.Cursors.Arrow
        Legend.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend)
        Me.Chart1.Location = New System.Drawing.Point(6, 38)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Berry
        Series.ChartArea = "ChartArea1"
        Series.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series.Legend = "Legend1"
        Series.Name = "Series1"
        Me.Chart1.Series.Add(Series)
        Me.Chart1.Size = New System.Drawing.Size(531, 457)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        Title.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title.Name = "Title1"
        Title.Text = "VENTAS POR USUARIOS CALL CENTER"
        Me.Chart1.Titles.Add(Title)
        '
        'TimerMoverPanel
        '
        '
        'btnBolsa
        '
        Me.btnBolsa.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBolsa.Location = New System.Drawing.Point(664, 27)
        Me.btnBolsa.Name = "btnBolsa"
        Me.btnBolsa.Size = New System.Drawing.Size(71, 35)
        Me.btnBolsa.TabIndex = 150
        Me.btnBolsa.Text = "Bolsa"
        Me.btnBolsa.UseVisualStyleBackColor = True
        '
        'PanelVentas3
        '
        Me.PanelVentas3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelVentas3.AutoScroll = True
        Me.PanelVentas3.BackColor = System.Drawing.Color.White
        Me.PanelVentas3.Location = New System.Drawing.Point(541, 23)
        Me.PanelVentas3.Name = "PanelVentas3"
        Me.PanelVentas3.Size = New System.Drawing.Size(270, 503)
        Me.PanelVentas3.TabIndex = 146
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 17)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Label6"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(273, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 17)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Label7"
        '
        'PanelVentas4
        '
        Me.PanelVentas4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelVentas4.AutoScroll = True
        Me.PanelVentas4.BackColor = System.Drawing.Color.White
        Me.PanelVentas4.Location = New System.Drawing.Point(810, 23)
        Me.PanelVentas4.Name = "PanelVentas4"
        Me.PanelVentas4.Size = New System.Drawing.Size(270, 503)
        Me.PanelVentas4.TabIndex = 145
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(547, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 17)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Label8"
        '
        'PanelVentas1
        '
        Me.PanelVentas1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelVentas1.AutoScroll = True
        Me.PanelVentas1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.PanelVentas1.Location = New System.Drawing.Point(3, 23)
        Me.PanelVentas1.Name = "PanelVentas1"
        Me.PanelVentas1.Size = New System.Drawing.Size(271, 503)
        Me.PanelVentas1.TabIndex = 144
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(817, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 17)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Label9"
        '
        'PanelVentas5
        '
        Me.PanelVentas5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelVentas5.AutoScroll = True
        Me.PanelVentas5.BackColor = System.Drawing.Color.White
        Me.PanelVentas5.Location = New System.Drawing.Point(1079, 23)
        Me.PanelVentas5.Name = "PanelVentas5"
        Me.PanelVentas5.Size = New System.Drawing.Size(270, 503)
        Me.PanelVentas5.TabIndex = 147
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(1087, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 17)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Label10"
        '
        'PanelVentas2
        '
        Me.PanelVentas2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelVentas2.AutoScroll = True
        Me.PanelVentas2.BackColor = System.Drawing.Color.White
        Me.PanelVentas2.Location = New System.Drawing.Point(272, 23)
        Me.PanelVentas2.Name = "PanelVentas2"
        Me.PanelVentas2.Size = New System.Drawing.Size(270, 503)
        Me.PanelVentas2.TabIndex = 145
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.PanelGrafica)
        Me.Panel4.Controls.Add(Me.PanelVentas4)
        Me.Panel4.Controls.Add(Me.PanelVentas3)
        Me.Panel4.Controls.Add(Me.PanelVentas2)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.PanelVentas5)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.PanelVentas1)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Location = New System.Drawing.Point(3, 200)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1354, 528)
        Me.Panel4.TabIndex = 148
        '
        'btnEnvioTelefono
        '
        Me.btnEnvioTelefono.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnvioTelefono.Location = New System.Drawing.Point(1150, 27)
        Me.btnEnvioTelefono.Name = "btnEnvioTelefono"
        Me.btnEnvioTelefono.Size = New System.Drawing.Size(118, 35)
        Me.btnEnvioTelefono.TabIndex = 151
        Me.btnEnvioTelefono.Text = "Enviado Teléfono"
        Me.btnEnvioTelefono.UseVisualStyleBackColor = True
        '
        'btnAplicacion
        '
        Me.btnAplicacion.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAplicacion.Location = New System.Drawing.Point(982, 27)
        Me.btnAplicacion.Name = "btnAplicacion"
        Me.btnAplicacion.Size = New System.Drawing.Size(78, 35)
        Me.btnAplicacion.TabIndex = 152
        Me.btnAplicacion.Text = "Aplicación"
        Me.btnAplicacion.UseVisualStyleBackColor = True
        '
        'btnRappi
        '
        Me.btnRappi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRappi.Location = New System.Drawing.Point(1066, 27)
        Me.btnRappi.Name = "btnRappi"
        Me.btnRappi.Size = New System.Drawing.Size(78, 35)
        Me.btnRappi.TabIndex = 153
        Me.btnRappi.Text = "Rappi"
        Me.btnRappi.UseVisualStyleBackColor = True
        '
        'chkRappi
        '
        Me.chkRappi.AutoSize = True
        Me.chkRappi.Location = New System.Drawing.Point(1196, 60)
        Me.chkRappi.Name = "chkRappi"
        Me.chkRappi.Size = New System.Drawing.Size(61, 21)
        Me.chkRappi.TabIndex = 24
        Me.chkRappi.Text = "Rappi"
        Me.chkRappi.UseVisualStyleBackColor = True
        '
        'FormSupervisionCallCenter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1356, 729)
        Me.Controls.Add(Me.btnRappi)
        Me.Controls.Add(Me.btnAplicacion)
        Me.Controls.Add(Me.btnEnvioTelefono)
        Me.Controls.Add(Me.btnBolsa)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnFinalizada)
        Me.Controls.Add(Me.btnCancelada)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnRuta)
        Me.Controls.Add(Me.btnCobrada)
        Me.Controls.Add(Me.btnProceso)
        Me.Controls.Add(Me.btnRecibida)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.Name = "FormSupervisionCallCenter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supervisión Call Center"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelGrafica.ResumeLayout(False)
        Me.PanelGrafica.PerformLayout()
        Me.PanelTitulo.ResumeLayout(False)
        CType(Me.pMinimizar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pCerrar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TSBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents checkTodoPagado As System.Windows.Forms.CheckBox
    Friend WithEvents checkPasoPorEl As System.Windows.Forms.CheckBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TSLimpiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents checkNoMostrar As System.Windows.Forms.CheckBox
    Friend WithEvents txtFolio As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dpFechaEntrega As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFolioTmp As System.Windows.Forms.TextBox
    Friend WithEvents TimerRefresca As System.Windows.Forms.Timer
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnFinalizada As System.Windows.Forms.Button
    Friend WithEvents btnRuta As System.Windows.Forms.Button
    Friend WithEvents btnCobrada As System.Windows.Forms.Button
    Friend WithEvents btnRecibida As System.Windows.Forms.Button
    Friend WithEvents btnProceso As System.Windows.Forms.Button
    Friend WithEvents btnCancelada As System.Windows.Forms.Button
    Friend WithEvents PanelGrafica As System.Windows.Forms.Panel
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents TSGrafica As System.Windows.Forms.ToolStripButton
    Friend WithEvents TimerMoverPanel As System.Windows.Forms.Timer
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbTotalVentas As System.Windows.Forms.TextBox
    Friend WithEvents cmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbUsuario As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnBolsa As System.Windows.Forms.Button
    Friend WithEvents PanelTitulo As System.Windows.Forms.Panel
    Friend WithEvents pMinimizar As System.Windows.Forms.PictureBox
    Friend WithEvents pCerrar As System.Windows.Forms.PictureBox
    Friend WithEvents PanelVentas3 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PanelVentas4 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PanelVentas1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PanelVentas5 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PanelVentas2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents chkAplicacion As System.Windows.Forms.CheckBox
    Friend WithEvents btnEnvioTelefono As System.Windows.Forms.Button
    Friend WithEvents btnAplicacion As System.Windows.Forms.Button
    Friend WithEvents btnRappi As System.Windows.Forms.Button
    Friend WithEvents chkRappi As System.Windows.Forms.CheckBox
End Class
