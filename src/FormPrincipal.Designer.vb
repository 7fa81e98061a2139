Partial Class FormPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuPrincipal As System.Windows.Forms.MenuStrip
    Friend WithEvents CatalogosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaProveedores As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArticulosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaAreas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaFamilia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaLineas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaArticulos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DireccionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaColonias As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaCP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UtileriasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaDeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripFecha As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tFormProduccion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormConversion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaUsuarios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaPerfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaDeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripNombreUsuario As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ReportesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaInventario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSVentasInternas As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSContrarecibos As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSGastos As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSCompras As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents InventarioToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaUnidades As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaTipoInventario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaTipoMovimientoInventario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaTipoCompra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaTipoPagoVenta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaTipoPlazoCompra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaSucursales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaSucursalFactura As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tFormAltaCiudad As System.Windows.Forms.ToolStripMenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuPrincipal = New System.Windows.Forms.MenuStrip()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSCompras = New System.Windows.Forms.ToolStripButton()
        Me.TSContrarecibos = New System.Windows.Forms.ToolStripButton()
        Me.TSGastos = New System.Windows.Forms.ToolStripButton()
        Me.TSVentasInternas = New System.Windows.Forms.ToolStripButton()
        Me.TSAclientes = New System.Windows.Forms.ToolStripButton()
        Me.TSProduccion = New System.Windows.Forms.ToolStripButton()
        Me.TSHorneados = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSCalculadora = New System.Windows.Forms.ToolStripButton()
        Me.TSAvisos = New System.Windows.Forms.ToolStripButton()
        Me.TSCambiarUsuario = New System.Windows.Forms.ToolStripButton()
        Me.TSActualizarPermisos = New System.Windows.Forms.ToolStripButton()
        Me.TSPendientes = New System.Windows.Forms.ToolStripButton()
        Me.TSCronometro = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripNombreSucursal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripFecha = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripNombreUsuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblSaludo = New System.Windows.Forms.Label()
        Me.DataGridPagos = New System.Windows.Forms.DataGridView()
        Me.ID_GASTODETALLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GASTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIAPAGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.INICIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PASO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelPendiente = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pbtnRefrescar = New System.Windows.Forms.PictureBox()
        Me.pbtn_cerrar = New System.Windows.Forms.PictureBox()
        Me.gridPendientes = New System.Windows.Forms.DataGridView()
        Me.pendiente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PnlProyeccionSucursales = New System.Windows.Forms.Panel()
        Me.lblProySuc = New System.Windows.Forms.Label()
        Me.btnBuscarProySuc = New System.Windows.Forms.PictureBox()
        Me.btnCerrarProySuc = New System.Windows.Forms.PictureBox()
        Me.dgvProyeccionSucursales = New System.Windows.Forms.DataGridView()
        Me.pnlCronometro = New System.Windows.Forms.Panel()
        Me.pcbImagenCronometro = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMinutos = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSegundos = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblMilisegundos = New System.Windows.Forms.Label()
        Me.pcbPlay = New System.Windows.Forms.PictureBox()
        Me.pcbPause = New System.Windows.Forms.PictureBox()
        Me.pcbStop = New System.Windows.Forms.PictureBox()
        Me.pcbCerrarCronometro = New System.Windows.Forms.PictureBox()
        Me.lblAlarmaMin = New System.Windows.Forms.Label()
        Me.lblAlarmaSeg = New System.Windows.Forms.Label()
        Me.lblAlarmaMili = New System.Windows.Forms.Label()
        Me.nudMinutos = New System.Windows.Forms.NumericUpDown()
        Me.nudSegundos = New System.Windows.Forms.NumericUpDown()
        Me.nudMilisegundos = New System.Windows.Forms.NumericUpDown()
        Me.btnAlarma = New System.Windows.Forms.Button()
        Me.TimerPermisos = New System.Windows.Forms.Timer(Me.components)
        Me.timerReporteAutomatico = New System.Windows.Forms.Timer(Me.components)
        Me.timerEvento = New System.Windows.Forms.Timer(Me.components)
        Me.TimerInvCorreo = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCorreoSucesos = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAlertaRollos = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCronometro = New System.Windows.Forms.Timer(Me.components)
        Me.bgwEspera = New System.ComponentModel.BackgroundWorker()
        Me.ToolStrip.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.DataGridPagos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridPendientes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvProyeccionSucursales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPendiente.SuspendLayout()
        Me.PnlProyeccionSucursales.SuspendLayout()
        Me.pnlCronometro.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuPrincipal
        '
        Me.MenuPrincipal.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.MenuPrincipal.Name = "MenuPrincipal"
        Me.MenuPrincipal.TabIndex = 0
        CrearMenu()
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSCompras, Me.TSContrarecibos, Me.TSGastos, Me.TSVentasInternas, Me.TSAclientes, Me.TSProduccion, Me.TSHorneados, Me.TSSalir})
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1008, 90)
        Me.ToolStrip.TabIndex = 1
        Me.TSCompras.Name = "TSCompras"
        Me.TSCompras.Text = "Compras"
        Me.TSContrarecibos.Name = "TSContrarecibos"
        Me.TSContrarecibos.Text = "Contrarecibos"
        Me.TSGastos.Name = "TSGastos"
        Me.TSGastos.Text = "Gastos"
        Me.TSVentasInternas.Name = "TSVentasInternas"
        Me.TSVentasInternas.Text = "Ventas Internas"
        Me.TSAclientes.Name = "TSAclientes"
        Me.TSAclientes.Text = "Atención a Clientes"
        Me.TSProduccion.Name = "TSProduccion"
        Me.TSProduccion.Text = "Producción"
        Me.TSHorneados.Name = "TSHorneados"
        Me.TSHorneados.Text = "Horneados"
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.ToolTipText = "Salir del Sistema"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSCalculadora, Me.TSAvisos, Me.TSCambiarUsuario, Me.TSActualizarPermisos, Me.TSPendientes, Me.TSCronometro})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.TabIndex = 2
        Me.TSCalculadora.Name = "TSCalculadora"
        Me.TSCalculadora.Text = "Calculadora"
        Me.TSAvisos.Name = "TSAvisos"
        Me.TSAvisos.Text = "Avisos"
        Me.TSCambiarUsuario.Name = "TSCambiarUsuario"
        Me.TSCambiarUsuario.Text = "Cambiar Usuario"
        Me.TSActualizarPermisos.Name = "TSActualizarPermisos"
        Me.TSActualizarPermisos.Text = "Actualizar Permisos"
        Me.TSPendientes.Name = "TSPendientes"
        Me.TSPendientes.Text = "Pendientes (F10)"
        Me.TSCronometro.Name = "TSCronometro"
        Me.TSCronometro.Text = "Cronómetro"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripNombreSucursal, Me.ToolStripFecha, Me.ToolStripNombreUsuario})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.TabIndex = 3
        Me.ToolStripNombreSucursal.Name = "ToolStripNombreSucursal"
        Me.ToolStripNombreSucursal.Spring = True
        Me.ToolStripNombreSucursal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripFecha.Name = "ToolStripFecha"
        Me.ToolStripNombreUsuario.Name = "ToolStripNombreUsuario"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 9)
        Me.Panel1.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1008, 5)
        Me.Panel2.TabIndex = 5
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.Location = New System.Drawing.Point(860, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(147, 90)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Location = New System.Drawing.Point(250, 200)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(508, 420)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabStop = False
        '
        'lblSaludo
        '
        Me.lblSaludo.AutoSize = True
        Me.lblSaludo.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblSaludo.ForeColor = System.Drawing.Color.Navy
        Me.lblSaludo.Location = New System.Drawing.Point(12, 140)
        Me.lblSaludo.Name = "lblSaludo"
        Me.lblSaludo.TabIndex = 6
        '
        'DataGridPagos
        '
        Me.DataGridPagos.AllowUserToAddRows = False
        Me.DataGridPagos.AllowUserToDeleteRows = False
        Me.DataGridPagos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridPagos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridPagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_GASTODETALLE, Me.GASTO, Me.SUCURSAL, Me.DIAPAGO, Me.INICIA, Me.PASO})
        Me.DataGridPagos.Location = New System.Drawing.Point(12, 175)
        Me.DataGridPagos.MultiSelect = False
        Me.DataGridPagos.Name = "DataGridPagos"
        Me.DataGridPagos.ReadOnly = True
        Me.DataGridPagos.RowHeadersVisible = False
        Me.DataGridPagos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridPagos.Size = New System.Drawing.Size(600, 220)
        Me.DataGridPagos.TabIndex = 7
        Me.ID_GASTODETALLE.DataPropertyName = "ID_GASTODETALLE"
        Me.ID_GASTODETALLE.Name = "ID_GASTODETALLE"
        Me.ID_GASTODETALLE.Visible = False
        Me.GASTO.DataPropertyName = "GASTO"
        Me.GASTO.HeaderText = "GASTO"
        Me.GASTO.Name = "GASTO"
        Me.SUCURSAL.DataPropertyName = "SUCURSAL"
        Me.SUCURSAL.HeaderText = "SUCURSAL"
        Me.SUCURSAL.Name = "SUCURSAL"
        Me.DIAPAGO.DataPropertyName = "DIAPAGO"
        Me.DIAPAGO.HeaderText = "DÍA DE PAGO"
        Me.DIAPAGO.Name = "DIAPAGO"
        Me.INICIA.DataPropertyName = "INICIA"
        Me.INICIA.HeaderText = "MES"
        Me.INICIA.Name = "INICIA"
        Me.PASO.DataPropertyName = "PASO"
        Me.PASO.Name = "PASO"
        Me.PASO.Visible = False
        '
        'PanelPendiente
        '
        Me.PanelPendiente.BackColor = System.Drawing.SystemColors.Window
        Me.PanelPendiente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelPendiente.Controls.Add(Me.gridPendientes)
        Me.PanelPendiente.Controls.Add(Me.pbtn_cerrar)
        Me.PanelPendiente.Controls.Add(Me.pbtnRefrescar)
        Me.PanelPendiente.Controls.Add(Me.Label1)
        Me.PanelPendiente.Location = New System.Drawing.Point(640, 145)
        Me.PanelPendiente.Name = "PanelPendiente"
        Me.PanelPendiente.Size = New System.Drawing.Size(325, 250)
        Me.PanelPendiente.TabIndex = 8
        Me.PanelPendiente.Visible = False
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(255, 30)
        Me.Label1.Text = "PENDIENTES"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pbtnRefrescar.BackColor = System.Drawing.Color.SteelBlue
        Me.pbtnRefrescar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbtnRefrescar.Location = New System.Drawing.Point(259, 2)
        Me.pbtnRefrescar.Name = "pbtnRefrescar"
        Me.pbtnRefrescar.Size = New System.Drawing.Size(26, 26)
        Me.pbtnRefrescar.TabStop = False
        Me.pbtn_cerrar.BackColor = System.Drawing.Color.Red
        Me.pbtn_cerrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbtn_cerrar.Location = New System.Drawing.Point(291, 2)
        Me.pbtn_cerrar.Name = "pbtn_cerrar"
        Me.pbtn_cerrar.Size = New System.Drawing.Size(26, 26)
        Me.pbtn_cerrar.TabStop = False
        Me.gridPendientes.AllowUserToAddRows = False
        Me.gridPendientes.AllowUserToDeleteRows = False
        Me.gridPendientes.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridPendientes.ColumnHeadersVisible = False
        Me.gridPendientes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.pendiente})
        Me.gridPendientes.Location = New System.Drawing.Point(3, 33)
        Me.gridPendientes.Name = "gridPendientes"
        Me.gridPendientes.ReadOnly = True
        Me.gridPendientes.RowHeadersVisible = False
        Me.gridPendientes.Size = New System.Drawing.Size(317, 210)
        Me.gridPendientes.TabIndex = 0
        Me.pendiente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.pendiente.Name = "pendiente"
        '
        'PnlProyeccionSucursales
        '
        Me.PnlProyeccionSucursales.BackColor = System.Drawing.SystemColors.Window
        Me.PnlProyeccionSucursales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlProyeccionSucursales.Controls.Add(Me.dgvProyeccionSucursales)
        Me.PnlProyeccionSucursales.Controls.Add(Me.btnCerrarProySuc)
        Me.PnlProyeccionSucursales.Controls.Add(Me.btnBuscarProySuc)
        Me.PnlProyeccionSucursales.Controls.Add(Me.lblProySuc)
        Me.PnlProyeccionSucursales.Location = New System.Drawing.Point(640, 145)
        Me.PnlProyeccionSucursales.Name = "PnlProyeccionSucursales"
        Me.PnlProyeccionSucursales.Size = New System.Drawing.Size(325, 534)
        Me.PnlProyeccionSucursales.TabIndex = 9
        Me.PnlProyeccionSucursales.Visible = False
        Me.lblProySuc.BackColor = System.Drawing.Color.Navy
        Me.lblProySuc.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblProySuc.ForeColor = System.Drawing.Color.White
        Me.lblProySuc.Location = New System.Drawing.Point(0, 0)
        Me.lblProySuc.Name = "lblProySuc"
        Me.lblProySuc.Size = New System.Drawing.Size(255, 45)
        Me.lblProySuc.Text = "HORNEADOS DISPONIBLES POR SUCURSAL"
        Me.lblProySuc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBuscarProySuc.BackColor = System.Drawing.Color.SteelBlue
        Me.btnBuscarProySuc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBuscarProySuc.Location = New System.Drawing.Point(259, 10)
        Me.btnBuscarProySuc.Name = "btnBuscarProySuc"
        Me.btnBuscarProySuc.Size = New System.Drawing.Size(26, 26)
        Me.btnBuscarProySuc.TabStop = False
        Me.btnCerrarProySuc.BackColor = System.Drawing.Color.Red
        Me.btnCerrarProySuc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCerrarProySuc.Location = New System.Drawing.Point(291, 10)
        Me.btnCerrarProySuc.Name = "btnCerrarProySuc"
        Me.btnCerrarProySuc.Size = New System.Drawing.Size(26, 26)
        Me.btnCerrarProySuc.TabStop = False
        Me.dgvProyeccionSucursales.AllowUserToAddRows = False
        Me.dgvProyeccionSucursales.AllowUserToDeleteRows = False
        Me.dgvProyeccionSucursales.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvProyeccionSucursales.Location = New System.Drawing.Point(10, 55)
        Me.dgvProyeccionSucursales.Name = "dgvProyeccionSucursales"
        Me.dgvProyeccionSucursales.ReadOnly = True
        Me.dgvProyeccionSucursales.RowHeadersVisible = False
        Me.dgvProyeccionSucursales.Size = New System.Drawing.Size(302, 470)
        Me.dgvProyeccionSucursales.TabIndex = 0
        '
        'pnlCronometro
        '
        Me.pnlCronometro.BackColor = System.Drawing.SystemColors.Window
        Me.pnlCronometro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCronometro.Controls.AddRange(New System.Windows.Forms.Control() {Me.pcbImagenCronometro, Me.Label2, Me.lblMinutos, Me.Label4, Me.lblSegundos, Me.Label6, Me.lblMilisegundos, Me.pcbPlay, Me.pcbPause, Me.pcbStop, Me.pcbCerrarCronometro, Me.lblAlarmaMin, Me.lblAlarmaSeg, Me.lblAlarmaMili, Me.nudMinutos, Me.nudSegundos, Me.nudMilisegundos, Me.btnAlarma})
        Me.pnlCronometro.Location = New System.Drawing.Point(12, 152)
        Me.pnlCronometro.Name = "pnlCronometro"
        Me.pnlCronometro.Size = New System.Drawing.Size(475, 324)
        Me.pnlCronometro.TabIndex = 10
        Me.pnlCronometro.Visible = False
        Me.pcbImagenCronometro.Location = New System.Drawing.Point(10, 10)
        Me.pcbImagenCronometro.Name = "pcbImagenCronometro"
        Me.pcbImagenCronometro.Size = New System.Drawing.Size(40, 40)
        Me.pcbImagenCronometro.TabStop = False
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(60, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(300, 30)
        Me.Label2.Text = "CRONÓMETRO"
        Me.lblMinutos.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold)
        Me.lblMinutos.Location = New System.Drawing.Point(60, 70)
        Me.lblMinutos.Name = "lblMinutos"
        Me.lblMinutos.Size = New System.Drawing.Size(90, 70)
        Me.lblMinutos.Text = "00"
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(150, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 70)
        Me.Label4.Text = ":"
        Me.lblSegundos.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold)
        Me.lblSegundos.Location = New System.Drawing.Point(190, 70)
        Me.lblSegundos.Name = "lblSegundos"
        Me.lblSegundos.Size = New System.Drawing.Size(90, 70)
        Me.lblSegundos.Text = "00"
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(280, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 70)
        Me.Label6.Text = ":"
        Me.lblMilisegundos.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold)
        Me.lblMilisegundos.Location = New System.Drawing.Point(320, 70)
        Me.lblMilisegundos.Name = "lblMilisegundos"
        Me.lblMilisegundos.Size = New System.Drawing.Size(90, 70)
        Me.lblMilisegundos.Text = "00"
        Me.pcbPlay.BackColor = System.Drawing.Color.Green
        Me.pcbPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pcbPlay.Location = New System.Drawing.Point(110, 160)
        Me.pcbPlay.Name = "pcbPlay"
        Me.pcbPlay.Size = New System.Drawing.Size(50, 50)
        Me.pcbPlay.TabStop = False
        Me.pcbPause.BackColor = System.Drawing.Color.Orange
        Me.pcbPause.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pcbPause.Location = New System.Drawing.Point(210, 160)
        Me.pcbPause.Name = "pcbPause"
        Me.pcbPause.Size = New System.Drawing.Size(50, 50)
        Me.pcbPause.TabStop = False
        Me.pcbStop.BackColor = System.Drawing.Color.Red
        Me.pcbStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pcbStop.Location = New System.Drawing.Point(310, 160)
        Me.pcbStop.Name = "pcbStop"
        Me.pcbStop.Size = New System.Drawing.Size(50, 50)
        Me.pcbStop.TabStop = False
        Me.pcbCerrarCronometro.BackColor = System.Drawing.Color.DarkRed
        Me.pcbCerrarCronometro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pcbCerrarCronometro.Location = New System.Drawing.Point(440, 5)
        Me.pcbCerrarCronometro.Name = "pcbCerrarCronometro"
        Me.pcbCerrarCronometro.Size = New System.Drawing.Size(26, 26)
        Me.pcbCerrarCronometro.TabStop = False
        Me.lblAlarmaMin.Location = New System.Drawing.Point(60, 235)
        Me.lblAlarmaMin.Name = "lblAlarmaMin"
        Me.lblAlarmaMin.Size = New System.Drawing.Size(90, 20)
        Me.lblAlarmaMin.Text = "Minutos"
        Me.lblAlarmaSeg.Location = New System.Drawing.Point(160, 235)
        Me.lblAlarmaSeg.Name = "lblAlarmaSeg"
        Me.lblAlarmaSeg.Size = New System.Drawing.Size(90, 20)
        Me.lblAlarmaSeg.Text = "Segundos"
        Me.lblAlarmaMili.Location = New System.Drawing.Point(260, 235)
        Me.lblAlarmaMili.Name = "lblAlarmaMili"
        Me.lblAlarmaMili.Size = New System.Drawing.Size(90, 20)
        Me.lblAlarmaMili.Text = "Centésimas"
        Me.nudMinutos.Location = New System.Drawing.Point(60, 260)
        Me.nudMinutos.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudMinutos.Name = "nudMinutos"
        Me.nudMinutos.Size = New System.Drawing.Size(90, 20)
        Me.nudSegundos.Location = New System.Drawing.Point(160, 260)
        Me.nudSegundos.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudSegundos.Name = "nudSegundos"
        Me.nudSegundos.Size = New System.Drawing.Size(90, 20)
        Me.nudMilisegundos.Location = New System.Drawing.Point(260, 260)
        Me.nudMilisegundos.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudMilisegundos.Name = "nudMilisegundos"
        Me.nudMilisegundos.Size = New System.Drawing.Size(90, 20)
        Me.btnAlarma.Location = New System.Drawing.Point(360, 256)
        Me.btnAlarma.Name = "btnAlarma"
        Me.btnAlarma.Size = New System.Drawing.Size(90, 27)
        Me.btnAlarma.Text = "Alarma"
        Me.btnAlarma.UseVisualStyleBackColor = True
        '
        'Timers. TimerCronometro's labels count 60 ticks to the second; TimerAlertaRollos matches
        'exact minutes, so it ticks twice a minute; recordatorio() sets timerEvento's hours.
        'FormPrincipal_Load starts all of them but TimerCronometro, which pcbPlay starts.
        '
        Me.TimerPermisos.Interval = 60000
        Me.timerReporteAutomatico.Interval = 300000
        Me.timerEvento.Interval = 3600000
        Me.TimerInvCorreo.Interval = 60000
        Me.TimerCorreoSucesos.Interval = 600000
        Me.TimerAlertaRollos.Interval = 30000
        Me.TimerCronometro.Interval = 16
        Me.bgwEspera.WorkerSupportsCancellation = True
        '
        'FormPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.pnlCronometro)
        Me.Controls.Add(Me.PnlProyeccionSucursales)
        Me.Controls.Add(Me.PanelPendiente)
        Me.Controls.Add(Me.DataGridPagos)
        Me.Controls.Add(Me.lblSaludo)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuPrincipal)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuPrincipal
        Me.Name = "FormPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sistema Administrativo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.DataGridPagos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridPendientes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvProyeccionSucursales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPendiente.ResumeLayout(False)
        Me.PnlProyeccionSucursales.ResumeLayout(False)
        Me.pnlCronometro.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>
    ''' The main menu, one item a line, indented two spaces a level under its parent. A line holds
    ''' the item's field name and, after "=", its caption where the words of the name do not give
    ''' it. Items named "t" plus a form name are the ones ClassPerfiles.ValidaPermisos switches.
    ''' </summary>
    Private Const ArbolMenu As String = "
CatalogosToolStripMenuItem=Catálogos
  tFormAltaProveedores
  tFormProveedorArticulo
  ArticulosToolStripMenuItem=Artículos
    tFormAltaAreas
    tFormAltaFamilia
    tFormAltaLineas
    tFormAltaArticulos
    tFormAltaArticulosConversion
    tFormAltaCompuestos
    tFormRangoArticulo
    tFormArticuloporSucursal
    tFormCambiarArticulos
    tFormAltaColores
    CodigosDeBarraToolStripMenuItem
  DireccionesToolStripMenuItem
    tFormAltaCiudad
    tFormAltaColonias
    tFormAltaCP
    tFormColoniasporSucursal
    tFormColoniasActualizacion
  InventarioToolStripMenuItem2
    tFormAltaInventario
    tFormAltaUnidades
    tFormAltaTipoInventario
    tFormAltaTipoMovimientoInventario
  CompraToolStripMenuItem
    tFormAltaTipoCompra
    tFormAltaTipoPagoCompra
    tFormAltaTipoPlazoCompra
  VentaToolStripMenuItem1
    tFormAltaTipoVenta
    tFormAltaTipoPagoVenta
    tFormPromociones
    tFormAltaTarjetaCortesia
    tFormAltaMensajeTicket=Mensaje Ticket Sucursal
    tFormDescripcionTicket=Descripción Ticket Detalle
    tFormCodigosVenta=Códigos De Venta
  GastosToolStripMenuItem
    tFormAltaGastos
    tFormAltaGastoRecordatorio
  tFormAltaSucursales
  tFormAltaSucursalFactura
  tFormAltaEmpresa
  tFormAltaClientesAdministrativo=Clientes
  tFormDirectorioSucursales
  tFormRepartidoresSucursalAdmin
  tForm_CriteriosAceptacion=Criterios De Aceptación
  tForm_CatalogoSucesos=Catálogo De Sucesos
  tForm_CatalogoMotivos=Catálogo De Motivos
MovimientosToolStripMenuItem
  tFormMovimientoInventarioEntrada
  tFormMovimientoInventarioSalida
  tFormVentasInternas
  tFormVentasExternas
  tFormCortesias
  tFormNotaCredito
  tFormConsumoArea=Consumo En Área
  tFormBajaArticulosxMovimientos
  tInventarioTranspaso
    tFormAltaInventarioTransferencia
    tFormTransferenciaInterna
  PedidosDeSucursalPorVentaToolStripMenuItem
    tFormPedidos
    tFormPedidosDeSucursal
    tFormConsultaPedidoSucursal
    tFormConcentradoPedido
    tFormHistoricoPedidos
    tFormPedidosAreas
    tFormConcentradoPedidoAreas
  PedidoAutomaticoToolStripMenuItem
    tFormArticulosPedidoAutomatico=Artículos De Captura Manual
    tFormStockSucursal=Máximos Mínimos Sucursal
    tFormSurtidoPedidoAutomatico
    tFormAumentoPedidos=Aumento Pedido Automático
    tFormArticulosExluidos=Artículos Excluidos
    AumentoPedidoPanToolStripMenuItem
  PedidosEspecialesToolStripMenuItem
    tFormPedidosEspeciales
    tFormPedidosEspecialesSucursal
    tFormReportePedidosEspeciales
    tFormReportePedidosEspecialesAnticipos2=Reporte Pedidos Especiales Anticipos
    tFormReporteAnticiposRollos
    tFormQuienEntregoPedidosEspeciales=Quién Entregó
    tFormApartadoRollos
    SupervisorDeRollosToolStripMenuItem
  tFormRuta
  tFormConsultaRuta
  tFormRegresoRuta
ComprasToolStripMenuItem
  ProveedoresToolStripMenuItem
    tFormCompraProveedores
    tFormFacturarCompras
    tFormRevisionCompras
    tFormRevisionComprasCXP=Revisión Compras CXP
    tFormMisComprasProveedor
    tFormCompraPrecioProveedor=Modificar Precio Pactado
    tFormAsignarFacturaCompraProveedor
    tFormAsignarFactura=Asignar Facturas Proveedor Sucursal
    tFormCorteFacturaCompras
  ComprasInternasToolStripMenuItem
    tFormConfirmarCompra
    tFormCompraManual
  ContrarecibosToolStripMenuItem
    tFormContraRecibos
    tFormReporteContrareciboFactura
  tFormCuentasporPagar
  tFormCuentasporPagarSucursal
  tFormAbonosProveedor=Abonos A Proveedor
  ReportesToolStripMenuItem1
    tFormReporteCompras
    tFormReporteCxP=Reporte CxP
    tFormReporteCxPSucursal=Reporte CxP Sucursal
    tFormReporteCuentasPagadas=Reporte De Cuentas Por Pagar
AaToolStripMenuItem=Almacén
  InventarioSucursalesToolStripMenuItem
    tFormAjustesInventarioSucursal
    tFormInventarioFisico
    tFormReporteMermaSucursal
    tFormInventarioSucursalCompensa
    tFormArticuloInventarioSucursal
    tfrmArticulosInventarioSucursal
    tFormExistenciaArticulos
    AjusteInventarioArticulosSucursalToolStripMenuItem
  ReporteInventarioPlantaToolStripMenuItem
    tFormInventario
    tFormMovimientosArticulo
    tFormMovimientosInventarioFecha
    tFormMinimosInventario
    tFormEntrasSalidasDeInventario
  InventarioFisicoToolStripMenuItem
    tFormInventarioFisicoDiario
    tFormInventarioFisicoPlantaArea
    tfrmControlInventarioAreas
  AuditoriaPlantaToolStripMenuItem
    tFormInventarioFisicoPlanta
    tFormDiferenciasInventario
    tFormAjusteInventarioArticulos
    tFormConsultaAjustes
  tEtiquetado
    tFormAltaCodeBar=Alta Artículo Etiqueta
    tFormEtiquetas=Generación De Etiqueta
    GeneraciónDeLotesToolStripMenuItem
    tFormLotesPasados=Impresión Lotes Pasados
    tFormReimpresionCodigos=Reimpresión De Etiquetas
    tFormCodigosMaster=Asignación De Códigos A Master
    ImpresiónDeCódigosDeBarrasToolStripMenuItem
    tFormAltaCategorias
    tDemoMasterDetail=Códigos Master
      SeguimientoDeCódigosToolStripMenuItem
      ContenidoDeCódigosMasterToolStripMenuItem
  tFormCapturaMermaLote
  tFormMermaACocina=Captura Merma Sucursal A Área
  tFormConcentradoExtras
  tFormConcentradoVentasInternas
  tFormPlataformaDescuentoInventario
AcercaDeToolStripMenuItem=Producción
  tFormProduccion
  tFormProduccionCocina
  tFormConversion
  tFormConversionArticulo
  ConversiónPorCompuestoToolStripMenuItem
  tFormConversionCompuestos
  tFormActualizarCompuestos
  tFormCancelarConversion
  tFormArticuloRangoProduccion
  SupervisorDeHorneadosToolStripMenuItem
  ProyecciónToolStripMenuItem
    tFormCalendarioProyeccion=Días De Pronóstico Tiempos De Producción
    tFormTiemposProduccion=Artículos Tiempo Producción
    tFormProyeccionArticulos
CostosToolStripMenuItem
  tFormDeterminacionCosto
  tFormDeterminacionCostoporSucursal
  tFormModificarCostoArticulo=Modificar Costo
  DefiniciónDeCostosToolStripMenuItem
TesoreriaToolStripMenuItem=Tesorería
  GastosToolStripMenuItem2
    tFormCompraGastos
    tFormFacturarGastos
    tFormCompraGastosProveedor
    tFormCancelacionGastosMovtos=Cancelar Movimientos
    tFormReporteGastos
    tFormReporteGastoDiario=Reporte De Gastos Por Día
    tFormReporteGastosAcreedores
  CuentasDeBancosToolStripMenuItem
    tFormDepositoCuentas
    tFormDepositoPrincipal=Depositar A Cuenta Tesorería
    tFormEntradaCuenta=Abonos A Cuentas Fiscales
    tFormSalidaCuenta
    tFormSalidaTesoreria=Salida De Cuentas Bancarias
    tFormCancelacionMovimientoCuenta=Cancelar Movimientos De Cuentas
    tFormCancelacionCorteCuenta
    RecalcularSaldosDeCuentasToolStripMenuItem
    CatalogosToolStripMenuItem1=Catálogos
      tFormBancos
      tFormCuentasCatalogo
    SaldosToolStripMenuItem
      tFormSaldosCuentas
      tFormSaldosIniciales
    ReportesToolStripMenuItem2
      tFormReporteDepositos
      tFormReporteMovimientodeCuentas
      tFormReporteCorteCuenta=Reporte De Cortes
  CajaToolStripMenuItem
    tFormTesoreriaCaja
    tFormTesoreriaMovimientosCaja
    tFormTesoreriaCorteCaja
    tFormGastosCorteDiario
    tFormReporteGastosCorteDiario
    tFormCorteDiario
    tFormFaltantes
    tFormSobrantes
    tFormCobroFaltantes
    tFormFaltantesPendientesCobrar
  tFormReporteRetirosdeValores
  tFormVentasVsRetiros
  HojaCorteToolStripMenuItem
  PresupuestosToolStripMenuItem
    PresupuestoToolStripMenuItem
    PeriodosPresupuestoToolStripMenuItem
    PresupuestoDeVentaToolStripMenuItem
    NóminaPorSucursalToolStripMenuItem
TSAtencionaClientes=Atención A Clientes
  tFormVentaAtencionClientes
  tFormBusquedaVentaCallCenter
  tFormDatosVentasPendientes
  tFormAltaQuejas
  tFormOrdenServicio=Mensajes Internos
  tFormClientesEncuestas
  tFormProgramacionEvento
  CreadorDeEventosToolStripMenuItem
  CallCenterToolStripMenuItem
    tFormCallCenterConfiguracion
    tFormSupervisionCallCenter
  ReportesToolStripMenuItem3
    tFormReporteVentasAC
    tFormReporteQuejas
    tResultadosEncuestas
    tFormReporteGraficoVentasCallCenter
    tFormReporteVentasCallCenter
    tFormReportVentasTelefono=Reporte Número De Ventas Por Teléfono
    tFormReporteOrdenesServicio
ReportesToolStripMenuItem
  ReporteDeVentasToolStripMenuItem
    tFormReporteVentaTicket
    tFormVentasDiarias
    tFormElegirArea=Ventas De Productos
    tFormAnalisisDetalleVentaNuevo
    tFormAnalisisDetalleVentaTarjeta
    tFormConcentradoPaquetes
    tFormReporteCortesias
    tFormReporteVentaPromocion
    tFormReporteVentasDeSucursalPorPiezas
    tFormReporteVentasExternas
    tFormPronosticoVentas
    tFormReporteCancelacionVentas
    tFormReporteVentasComparativas
    tFrmRelacionVentaSucursal=Relación Sucursal Venta
    tFormReporteTicketPromedioComparativo
    tFormReporteTarjetaPuntos
    tFormTendenciaArticulo
    tFormReporteComparativoComprasVentas
    tFormReporteAnual
  ReporteDeInventariosToolStripMenuItem
    tFormReporteInventarioSucursales
    ReporteDeSucursalesConcentradoToolStripMenuItem
    ReporteDeAjustesDeInventarioToolStripMenuItem
    tFormReporteTraspasos
    tFormReporteComprasArticulos
    tFormReporteCompraDia
    tFormReporteComprasPorAreas
    tFormReporteMermaArea
    tFormFiltroArticulos=Filtro De Artículos Para Reporte
  ReporteDeFaltantesDeSucursalToolStripMenuItem
    tFormFaltanteInventario
    tFormReporteFaltantes
    tFormReporteFaltantesInventario
    tFormReporteFaltanteGrafico
  ReporteDeTiemposToolStripMenuItem
    tFormReporteTiempos
    tFormReporteTiemposMostrador
    tFormReporteSatisfacionTiempos
    tFormReporteTiemposCallcenter
    tFormReporteTiempoReparto=Reporte Entrega De Pedidos Tiempos
  MedicionesToolStripMenuItem
    ConfiguraciónDeMedicionesToolStripMenuItem
    ReporteDeMedicionesToolStripMenuItem
  tFormCortesdeSucursales
  tFormCorteSucursalDetalles
  tFormReporteProduccionSucursales
  tFormReporteCompensaciones
  tFormReporteRepartidores
  tFormReporteReparto
  tFormReporteIncidenciasSucursal
  tfrmFactorProductividad
  tFormReporteSucesos
  ReporteChecadorDeEncargadosOperativosToolStripMenuItem
  ReporteDeProveedoresToolStripMenuItem
  tFormReporteProveedores
  ReportePanColchonToolStripMenuItem
  ReporteDePunteroToolStripMenuItem
UtileriasToolStripMenuItem=Utilerías
  ToolStripMenuItem=Usuarios
    tFormAltaUsuarios
    tFormAltaPerfiles
    tFormMiUsuario
    tFormClaveTemporal
    tFormBajaUsuarios
  SistemasToolStripMenuItem
    tFormCatalogoVentanaDetalles
    tFormAdministracionSync=Administración Sincronización
    tForm1=Subir Actualización Punto De Venta
    tTestService=Rastreo De Pedidos
    ImagenesToolStripMenuItem
  tFormReimpresionDeTickets
  CancelarVentaSucursalToolStripMenuItem
  CambioDiaDescansoToolStripMenuItem
  AgendarReunionesToolStripMenuItem
  AnalisisDeProyectosToolStripMenuItem
AyudaToolStripMenuItem
  AcercaDeToolStripMenuItem1"

    ''' <summary>
    ''' Builds MenuPrincipal from ArbolMenu. Each item is stored through its WithEvents property,
    ''' so the Handles clauses of the other partial files are wired as by the designer.
    ''' </summary>
    Private Sub CrearMenu()
        Dim padres As New List(Of ToolStripItemCollection) From {Me.MenuPrincipal.Items}
        For Each linea As String In ArbolMenu.Split(New Char() {ChrW(10), ChrW(13)}, StringSplitOptions.RemoveEmptyEntries)
            Dim nivel As Integer = (linea.Length - linea.TrimStart().Length) \ 2
            Dim partes() As String = linea.Trim().Split("="c)
            Dim item As New System.Windows.Forms.ToolStripMenuItem()
            item.Name = partes(0)
            If partes.Length > 1 Then
                item.Text = partes(1)
            Else
                item.Text = System.Text.RegularExpressions.Regex.Replace(System.Text.RegularExpressions.Regex.Replace(partes(0), "^(tForm_?|tfrm|tFrm|t)|ToolStripMenuItem\d*$", ""),
                    "(?<=[a-záéíóúñ])(?=[A-ZÁÉÍÓÚ]|(?:por|de|x)[A-Z])|(?<=[A-ZÁÉÍÓÚ])(?=[A-ZÁÉÍÓÚ][a-záéíóúñ])", " ")
            End If
            Me.GetType().GetProperty(partes(0), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(Me, item, Nothing)
            padres(nivel).Add(item)
            padres.RemoveRange(nivel + 1, padres.Count - nivel - 1)
            padres.Add(item.DropDownItems)
        Next
    End Sub
End Class
