Partial Class FormAltaPerfiles
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSReplica As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPermisos As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents T1 As System.Windows.Forms.TabPage
    Friend WithEvents T2 As System.Windows.Forms.TabPage
    Friend WithEvents T3 As System.Windows.Forms.TabPage
    Friend WithEvents T4 As System.Windows.Forms.TabPage
    Friend WithEvents T5 As System.Windows.Forms.TabPage
    Friend WithEvents T6 As System.Windows.Forms.TabPage
    Friend WithEvents T7 As System.Windows.Forms.TabPage
    Friend WithEvents T10 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridConfiguracion As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridCatalogos As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridCompras As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridInventario As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridVentas As System.Windows.Forms.DataGridView
    Friend WithEvents txtDetalles As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents T9 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridUtilerias As System.Windows.Forms.DataGridView
    Friend WithEvents CheckSeleccionarTodos As System.Windows.Forms.CheckBox
    Friend WithEvents T11 As System.Windows.Forms.TabPage
    Friend WithEvents T12 As System.Windows.Forms.TabPage
    Friend WithEvents T13 As System.Windows.Forms.TabPage
    Friend WithEvents T14 As System.Windows.Forms.TabPage
    Friend WithEvents T15 As System.Windows.Forms.TabPage
    Friend WithEvents T16 As System.Windows.Forms.TabPage
    Friend WithEvents T17 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridTraspasoPV As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridInventarioPV As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridCatalogosPV As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridComprasPV As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridVentasPV As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridCajaPV As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridPrincipalPV As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridConfiguracionPV As System.Windows.Forms.DataGridView
    Friend WithEvents comboTipoUsuario As System.Windows.Forms.ComboBox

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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSReplica = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDetalles = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.comboTipoUsuario = New System.Windows.Forms.ComboBox()
        Me.CheckSeleccionarTodos = New System.Windows.Forms.CheckBox()
        Me.CheckSeleccionarActiva = New System.Windows.Forms.CheckBox()
        Me.TabPermisos = New System.Windows.Forms.TabControl()
        Me.T1 = New System.Windows.Forms.TabPage()
        Me.DataGridConfiguracion = New System.Windows.Forms.DataGridView()
        Me.cSELECCION = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cID_VENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cID_VENTANADETALLES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cVENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cBD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMODIFICACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T2 = New System.Windows.Forms.TabPage()
        Me.DataGridCatalogos = New System.Windows.Forms.DataGridView()
        Me.caSELECCION = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.caID_VENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.caID_VENTANADETALLES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.caVENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.caNOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.caBD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.caMODIFICACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T3 = New System.Windows.Forms.TabPage()
        Me.DataGridCompras = New System.Windows.Forms.DataGridView()
        Me.coSELECCION = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.coID_VENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coID_VENTANADETALLES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coVENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coNOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coBD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.coMODIFICACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T4 = New System.Windows.Forms.TabPage()
        Me.DataGridInventario = New System.Windows.Forms.DataGridView()
        Me.iSELECCION = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.iID_VENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iID_VENTANADETALLES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iVENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iNOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iBD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iMODIFICACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T5 = New System.Windows.Forms.TabPage()
        Me.DataGridVentas = New System.Windows.Forms.DataGridView()
        Me.vSELECCION = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.vID_VENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vID_VENTANADETALLES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vVENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vNOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vBD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vMODIFICACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T6 = New System.Windows.Forms.TabPage()
        Me.DataGridReportes = New System.Windows.Forms.DataGridView()
        Me.reSeleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.reID_VENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.reID_VENTANADETALLES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.reVENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.reNOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.reBD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.reMODIFICACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T7 = New System.Windows.Forms.TabPage()
        Me.DataGridCostos = New System.Windows.Forms.DataGridView()
        Me.cosseleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cosID_VENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cosID_VENTANADETALLES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cosVENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cosNOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cosBD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cosMODIFICACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T9 = New System.Windows.Forms.TabPage()
        Me.DataGridUtilerias = New System.Windows.Forms.DataGridView()
        Me.uSeleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.uID_VENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.uID_VENTANADETALLES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.uVENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.uNOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.uBD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.uMODIFICACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T10 = New System.Windows.Forms.TabPage()
        Me.DataGridTraspasoPV = New System.Windows.Forms.DataGridView()
        Me.tpvSeleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T11 = New System.Windows.Forms.TabPage()
        Me.DataGridInventarioPV = New System.Windows.Forms.DataGridView()
        Me.ipvSeleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T12 = New System.Windows.Forms.TabPage()
        Me.DataGridCatalogosPV = New System.Windows.Forms.DataGridView()
        Me.cpvSeleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T13 = New System.Windows.Forms.TabPage()
        Me.DataGridComprasPV = New System.Windows.Forms.DataGridView()
        Me.coPVSeleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T14 = New System.Windows.Forms.TabPage()
        Me.DataGridVentasPV = New System.Windows.Forms.DataGridView()
        Me.vePVSeleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T15 = New System.Windows.Forms.TabPage()
        Me.DataGridCajaPV = New System.Windows.Forms.DataGridView()
        Me.caPVSeleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T16 = New System.Windows.Forms.TabPage()
        Me.DataGridPrincipalPV = New System.Windows.Forms.DataGridView()
        Me.pPVSeleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T17 = New System.Windows.Forms.TabPage()
        Me.DataGridConfiguracionPV = New System.Windows.Forms.DataGridView()
        Me.conPVSeleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T18 = New System.Windows.Forms.TabPage()
        Me.DataGridAuditoria = New System.Windows.Forms.DataGridView()
        Me.AuPVSeleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn51 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn52 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn53 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn54 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T19 = New System.Windows.Forms.TabPage()
        Me.DataGridAtencionClientes = New System.Windows.Forms.DataGridView()
        Me.atSELECCION = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.atID_VENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.atID_VENTANADETALLES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.atVENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.atNOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.atBD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.atMODIFICACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T20 = New System.Windows.Forms.TabPage()
        Me.DataGridTesoreria = New System.Windows.Forms.DataGridView()
        Me.tesSELECCION = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.tesID_VENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tesID_VENTANADETALLES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tesVENTANA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tesNOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tesBD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tesMODIFICACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T23 = New System.Windows.Forms.TabPage()
        Me.gridCatalogosRH = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn55 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn58 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn59 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn60 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPermisos.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSGuardar, Me.TSEliminar, Me.TSReplica, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-5, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(851, 96)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "ToolStrip"
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(65, 93)
        Me.TSInsertar.Text = "Alta"
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(87, 93)
        Me.TSGuardar.Text = "Modificación"
        Me.TSEliminar.Name = "TSEliminar"
        Me.TSEliminar.Size = New System.Drawing.Size(68, 93)
        Me.TSEliminar.Text = "Eliminar"
        Me.TSEliminar.Visible = False
        Me.TSReplica.Name = "TSReplica"
        Me.TSReplica.Size = New System.Drawing.Size(68, 93)
        Me.TSReplica.Text = "Replicar"
        Me.TSReplica.ToolTipText = "Dar de alta una copia del perfil"
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 93)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(-2, 83)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(851, 13)
        Me.Panel1.TabIndex = 1
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.Location = New System.Drawing.Point(0, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(851, 5)
        Me.Panel2.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Location = New System.Drawing.Point(700, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(140, 80)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.txtID, Me.btnBuscar, Me.btnNuevo, Me.Label1, Me.txtNombre, Me.Label3, Me.txtDetalles, Me.Label4, Me.comboTipoUsuario})
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 100)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(834, 105)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Perfil"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Num:"
        Me.txtID.Location = New System.Drawing.Point(55, 29)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(90, 29)
        Me.txtID.TabIndex = 0
        Me.txtID.Tag = "ID de Perfil"
        Me.btnBuscar.Location = New System.Drawing.Point(150, 28)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(80, 31)
        Me.btnBuscar.TabIndex = 1
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.UseVisualStyleBackColor = True
        Me.btnNuevo.Location = New System.Drawing.Point(235, 28)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(80, 31)
        Me.btnNuevo.TabIndex = 2
        Me.btnNuevo.Text = "Nuevo"
        Me.btnNuevo.UseVisualStyleBackColor = True
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(330, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Perfil:"
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Location = New System.Drawing.Point(385, 29)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(440, 29)
        Me.txtNombre.TabIndex = 3
        Me.txtNombre.Tag = "Nombre de Perfil"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Detalles:"
        Me.txtDetalles.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDetalles.Location = New System.Drawing.Point(80, 64)
        Me.txtDetalles.Name = "txtDetalles"
        Me.txtDetalles.Size = New System.Drawing.Size(420, 29)
        Me.txtDetalles.TabIndex = 4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(510, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Tipo de usuario:"
        Me.comboTipoUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTipoUsuario.Location = New System.Drawing.Point(635, 64)
        Me.comboTipoUsuario.Name = "comboTipoUsuario"
        Me.comboTipoUsuario.Size = New System.Drawing.Size(190, 29)
        Me.comboTipoUsuario.TabIndex = 5
        '
        'CheckSeleccionarTodos
        '
        Me.CheckSeleccionarTodos.AutoSize = True
        Me.CheckSeleccionarTodos.Location = New System.Drawing.Point(12, 212)
        Me.CheckSeleccionarTodos.Name = "CheckSeleccionarTodos"
        Me.CheckSeleccionarTodos.TabIndex = 3
        Me.CheckSeleccionarTodos.Text = "Seleccionar todos los permisos"
        Me.CheckSeleccionarTodos.UseVisualStyleBackColor = True
        '
        'CheckSeleccionarActiva
        '
        Me.CheckSeleccionarActiva.AutoSize = True
        Me.CheckSeleccionarActiva.Location = New System.Drawing.Point(250, 212)
        Me.CheckSeleccionarActiva.Name = "CheckSeleccionarActiva"
        Me.CheckSeleccionarActiva.TabIndex = 4
        Me.CheckSeleccionarActiva.Text = "Seleccionar la pestaña activa"
        Me.CheckSeleccionarActiva.UseVisualStyleBackColor = True
        '
        'TabPermisos: one page a catalog, named "T" and the catalog id that RecorrerControles
        'reads back from the name, each holding only its permission grid
        '
        Me.TabPermisos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPermisos.Location = New System.Drawing.Point(6, 235)
        Me.TabPermisos.Multiline = True
        Me.TabPermisos.Name = "TabPermisos"
        Me.TabPermisos.SelectedIndex = 0
        Me.TabPermisos.Size = New System.Drawing.Size(834, 455)
        Me.TabPermisos.TabIndex = 5
        PaginaPermisos(Me.T1, "T1", "Configuración", Me.DataGridConfiguracion, "DataGridConfiguracion", "cSELECCION", Me.cSELECCION, Me.cID_VENTANA, Me.cID_VENTANADETALLES, Me.cVENTANA, Me.cNOMBRE, Me.cBD, Me.cMODIFICACION)
        PaginaPermisos(Me.T2, "T2", "Catálogos", Me.DataGridCatalogos, "DataGridCatalogos", "caSELECCION", Me.caSELECCION, Me.caID_VENTANA, Me.caID_VENTANADETALLES, Me.caVENTANA, Me.caNOMBRE, Me.caBD, Me.caMODIFICACION)
        PaginaPermisos(Me.T3, "T3", "Compras", Me.DataGridCompras, "DataGridCompras", "coSELECCION", Me.coSELECCION, Me.coID_VENTANA, Me.coID_VENTANADETALLES, Me.coVENTANA, Me.coNOMBRE, Me.coBD, Me.coMODIFICACION)
        PaginaPermisos(Me.T4, "T4", "Inventario", Me.DataGridInventario, "DataGridInventario", "iSELECCION", Me.iSELECCION, Me.iID_VENTANA, Me.iID_VENTANADETALLES, Me.iVENTANA, Me.iNOMBRE, Me.iBD, Me.iMODIFICACION)
        PaginaPermisos(Me.T5, "T5", "Ventas", Me.DataGridVentas, "DataGridVentas", "vSELECCION", Me.vSELECCION, Me.vID_VENTANA, Me.vID_VENTANADETALLES, Me.vVENTANA, Me.vNOMBRE, Me.vBD, Me.vMODIFICACION)
        PaginaPermisos(Me.T6, "T6", "Reportes", Me.DataGridReportes, "DataGridReportes", "reSeleccion", Me.reSeleccion, Me.reID_VENTANA, Me.reID_VENTANADETALLES, Me.reVENTANA, Me.reNOMBRE, Me.reBD, Me.reMODIFICACION)
        PaginaPermisos(Me.T7, "T7", "Costos", Me.DataGridCostos, "DataGridCostos", "cosseleccion", Me.cosseleccion, Me.cosID_VENTANA, Me.cosID_VENTANADETALLES, Me.cosVENTANA, Me.cosNOMBRE, Me.cosBD, Me.cosMODIFICACION)
        PaginaPermisos(Me.T9, "T9", "Utilerías", Me.DataGridUtilerias, "DataGridUtilerias", "uSeleccion", Me.uSeleccion, Me.uID_VENTANA, Me.uID_VENTANADETALLES, Me.uVENTANA, Me.uNOMBRE, Me.uBD, Me.uMODIFICACION)
        PaginaPermisos(Me.T10, "T10", "Traspaso PV", Me.DataGridTraspasoPV, "DataGridTraspasoPV", "tpvSeleccion", Me.tpvSeleccion, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6)
        PaginaPermisos(Me.T11, "T11", "Inventario PV", Me.DataGridInventarioPV, "DataGridInventarioPV", "ipvSeleccion", Me.ipvSeleccion, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12)
        PaginaPermisos(Me.T12, "T12", "Catálogos PV", Me.DataGridCatalogosPV, "DataGridCatalogosPV", "cpvSeleccion", Me.cpvSeleccion, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18)
        PaginaPermisos(Me.T13, "T13", "Compras PV", Me.DataGridComprasPV, "DataGridComprasPV", "coPVSeleccion", Me.coPVSeleccion, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24)
        PaginaPermisos(Me.T14, "T14", "Ventas PV", Me.DataGridVentasPV, "DataGridVentasPV", "vePVSeleccion", Me.vePVSeleccion, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30)
        PaginaPermisos(Me.T15, "T15", "Caja PV", Me.DataGridCajaPV, "DataGridCajaPV", "caPVSeleccion", Me.caPVSeleccion, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36)
        PaginaPermisos(Me.T16, "T16", "Principal PV", Me.DataGridPrincipalPV, "DataGridPrincipalPV", "pPVSeleccion", Me.pPVSeleccion, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42)
        PaginaPermisos(Me.T17, "T17", "Configuración PV", Me.DataGridConfiguracionPV, "DataGridConfiguracionPV", "conPVSeleccion", Me.conPVSeleccion, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48)
        PaginaPermisos(Me.T18, "T18", "Auditoría", Me.DataGridAuditoria, "DataGridAuditoria", "AuPVSeleccion", Me.AuPVSeleccion, Me.DataGridViewTextBoxColumn49, Me.DataGridViewTextBoxColumn50, Me.DataGridViewTextBoxColumn51, Me.DataGridViewTextBoxColumn52, Me.DataGridViewTextBoxColumn53, Me.DataGridViewTextBoxColumn54)
        PaginaPermisos(Me.T19, "T19", "Atención a Clientes", Me.DataGridAtencionClientes, "DataGridAtencionClientes", "atSELECCION", Me.atSELECCION, Me.atID_VENTANA, Me.atID_VENTANADETALLES, Me.atVENTANA, Me.atNOMBRE, Me.atBD, Me.atMODIFICACION)
        PaginaPermisos(Me.T20, "T20", "Tesorería", Me.DataGridTesoreria, "DataGridTesoreria", "tesSELECCION", Me.tesSELECCION, Me.tesID_VENTANA, Me.tesID_VENTANADETALLES, Me.tesVENTANA, Me.tesNOMBRE, Me.tesBD, Me.tesMODIFICACION)
        PaginaPermisos(Me.T23, "T23", "Catálogos RH", Me.gridCatalogosRH, "gridCatalogosRH", "DataGridViewCheckBoxColumn1", Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn55, Me.DataGridViewTextBoxColumn56, Me.DataGridViewTextBoxColumn57, Me.DataGridViewTextBoxColumn58, Me.DataGridViewTextBoxColumn59, Me.DataGridViewTextBoxColumn60)
        '
        'FormAltaPerfiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(846, 696)
        Me.Controls.Add(Me.TabPermisos)
        Me.Controls.Add(Me.CheckSeleccionarActiva)
        Me.Controls.Add(Me.CheckSeleccionarTodos)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAltaPerfiles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Perfiles"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPermisos.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Lays out one permission page: its grid fills the page and holds the columns selection,
    ''' ID_VENTANA, ID_VENTANADETALLES, VENTANA, NOMBRE, BD and MODIFICACION in that order, since
    ''' ClassPerfiles and this form read the cells by position. Only the selection and the window
    ''' name are shown. Text columns take the prefix of the selection column's name.
    ''' </summary>
    Private Sub PaginaPermisos(ByVal pagina As System.Windows.Forms.TabPage, ByVal nombrePagina As String, ByVal texto As String, ByVal grid As System.Windows.Forms.DataGridView, ByVal nombreGrid As String, ByVal seleccion As String, ByVal ParamArray columnas() As System.Windows.Forms.DataGridViewColumn)
        Dim prefijo As String = If(seleccion.ToUpper().EndsWith("SELECCION"), seleccion.Substring(0, seleccion.Length - 9), "")
        Dim nombres() As String = {seleccion, prefijo & "ID_VENTANA", prefijo & "ID_VENTANADETALLES", prefijo & "VENTANA", prefijo & "NOMBRE", prefijo & "BD", prefijo & "MODIFICACION"}
        CType(grid, System.ComponentModel.ISupportInitialize).BeginInit()
        For i As Integer = 0 To 6
            columnas(i).Name = nombres(i)
            columnas(i).HeaderText = nombres(i).Substring(prefijo.Length)
            columnas(i).Visible = (i = 0 Or i = 3)
            columnas(i).ReadOnly = (i > 0)
        Next
        columnas(0).HeaderText = ""
        columnas(0).Width = 30
        columnas(3).AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        grid.AllowUserToAddRows = False
        grid.AllowUserToDeleteRows = False
        grid.BackgroundColor = System.Drawing.Color.White
        grid.Columns.AddRange(columnas)
        grid.Dock = System.Windows.Forms.DockStyle.Fill
        grid.Name = nombreGrid
        grid.RowHeadersVisible = False
        CType(grid, System.ComponentModel.ISupportInitialize).EndInit()
        pagina.Controls.Add(grid)
        pagina.Name = nombrePagina
        pagina.Text = texto
        pagina.UseVisualStyleBackColor = True
        Me.TabPermisos.Controls.Add(pagina)
    End Sub

End Class
