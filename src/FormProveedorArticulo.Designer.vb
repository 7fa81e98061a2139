<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormProveedorArticulo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormProveedorArticulo))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.RadioProveedor = New System.Windows.Forms.RadioButton()
        Me.RadioArticulo = New System.Windows.Forms.RadioButton()
        Me.txtPrincipal = New System.Windows.Forms.TextBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblIDSecundario = New System.Windows.Forms.Label()
        Me.txtSecundario = New System.Windows.Forms.TextBox()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.lblExtra = New System.Windows.Forms.Label()
        Me.DataGridProveedorArticulo = New System.Windows.Forms.DataGridView()
        Me.ID_PROVEEDOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ELIMINADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_UNIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PIEZAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_UNIDADPIEZAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADPIEZAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RANGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_PROVEEDORARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TIPOPROVEEDORARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.DataGridBusquedaProveedor = New System.Windows.Forms.DataGridView()
        Me.DataGridBusquedaCodigo = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.GroupArticulo = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CheckPrincipal = New System.Windows.Forms.CheckBox()
        Me.ComboTipoArticuloProveedor = New System.Windows.Forms.ComboBox()
        Me.btnBuscarUnidad = New System.Windows.Forms.Button()
        Me.comboUnidad = New System.Windows.Forms.ComboBox()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboUnidadPieza = New System.Windows.Forms.ComboBox()
        Me.btnBuscarUnidadPiezas = New System.Windows.Forms.Button()
        Me.txtUnidadRango = New System.Windows.Forms.TextBox()
        Me.txtRango = New System.Windows.Forms.TextBox()
        Me.txtUnidadTotal = New System.Windows.Forms.TextBox()
        Me.txtPiezas = New System.Windows.Forms.TextBox()
        Me.lblRango = New System.Windows.Forms.Label()
        Me.lblPiezas = New System.Windows.Forms.Label()
        Me.btnBuscarProvArt = New System.Windows.Forms.Button()
        Me.txtExtra = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridProveedorArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridBusquedaProveedor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupArticulo.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-6, 95)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(841, 5)
        Me.Panel2.TabIndex = 97
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-6, 83)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(841, 13)
        Me.Panel1.TabIndex = 96
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-9, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(841, 96)
        Me.ToolStrip.TabIndex = 95
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = CType(resources.GetObject("TSInsertar.Image"), System.Drawing.Image)
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(65, 93)
        Me.TSInsertar.Text = "Guardar"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Guardar Relación"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 93)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'RadioProveedor
        '
        Me.RadioProveedor.AutoSize = True
        Me.RadioProveedor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioProveedor.Location = New System.Drawing.Point(6, 22)
        Me.RadioProveedor.Name = "RadioProveedor"
        Me.RadioProveedor.Size = New System.Drawing.Size(100, 25)
        Me.RadioProveedor.TabIndex = 1
        Me.RadioProveedor.TabStop = True
        Me.RadioProveedor.Text = "Proveedor"
        Me.RadioProveedor.UseVisualStyleBackColor = True
        '
        'RadioArticulo
        '
        Me.RadioArticulo.AutoSize = True
        Me.RadioArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioArticulo.Location = New System.Drawing.Point(123, 22)
        Me.RadioArticulo.Name = "RadioArticulo"
        Me.RadioArticulo.Size = New System.Drawing.Size(82, 25)
        Me.RadioArticulo.TabIndex = 2
        Me.RadioArticulo.TabStop = True
        Me.RadioArticulo.Text = "Articulo"
        Me.RadioArticulo.UseVisualStyleBackColor = True
        Me.RadioArticulo.Visible = False
        '
        'txtPrincipal
        '
        Me.txtPrincipal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPrincipal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrincipal.Location = New System.Drawing.Point(8, 50)
        Me.txtPrincipal.Name = "txtPrincipal"
        Me.txtPrincipal.Size = New System.Drawing.Size(389, 29)
        Me.txtPrincipal.TabIndex = 3
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(382, 27)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(0, 21)
        Me.lblID.TabIndex = 102
        '
        'lblIDSecundario
        '
        Me.lblIDSecundario.AutoSize = True
        Me.lblIDSecundario.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDSecundario.Location = New System.Drawing.Point(371, 12)
        Me.lblIDSecundario.Name = "lblIDSecundario"
        Me.lblIDSecundario.Size = New System.Drawing.Size(0, 21)
        Me.lblIDSecundario.TabIndex = 105
        '
        'txtSecundario
        '
        Me.txtSecundario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSecundario.Enabled = False
        Me.txtSecundario.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSecundario.Location = New System.Drawing.Point(8, 33)
        Me.txtSecundario.Name = "txtSecundario"
        Me.txtSecundario.Size = New System.Drawing.Size(389, 29)
        Me.txtSecundario.TabIndex = 1
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(437, 51)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(74, 28)
        Me.btnNuevo.TabIndex = 5
        Me.btnNuevo.TabStop = False
        Me.btnNuevo.Text = ">>>"
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'lblExtra
        '
        Me.lblExtra.AutoSize = True
        Me.lblExtra.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtra.Location = New System.Drawing.Point(2, 10)
        Me.lblExtra.Name = "lblExtra"
        Me.lblExtra.Size = New System.Drawing.Size(64, 21)
        Me.lblExtra.TabIndex = 108
        Me.lblExtra.Text = "Articulo"
        '
        'DataGridProveedorArticulo
        '
        Me.DataGridProveedorArticulo.AllowUserToAddRows = False
        Me.DataGridProveedorArticulo.AllowUserToDeleteRows = False
        Me.DataGridProveedorArticulo.AllowUserToResizeRows = False
        Me.DataGridProveedorArticulo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridProveedorArticulo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridProveedorArticulo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_PROVEEDOR, Me.ID_ARTICULO, Me.NOMBRE, Me.BD, Me.ELIMINADO, Me.CANTIDAD, Me.UNIDAD, Me.ID_UNIDAD, Me.PIEZAS, Me.ID_UNIDADPIEZAS, Me.UNIDADPIEZAS, Me.RANGO, Me.TOTAL, Me.ID_PROVEEDORARTICULO, Me.TIPOPROVEEDORARTICULO})
        Me.DataGridProveedorArticulo.Location = New System.Drawing.Point(7, 361)
        Me.DataGridProveedorArticulo.Name = "DataGridProveedorArticulo"
        Me.DataGridProveedorArticulo.ReadOnly = True
        Me.DataGridProveedorArticulo.RowHeadersVisible = False
        Me.DataGridProveedorArticulo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridProveedorArticulo.Size = New System.Drawing.Size(795, 256)
        Me.DataGridProveedorArticulo.TabIndex = 110
        '
        'ID_PROVEEDOR
        '
        Me.ID_PROVEEDOR.DataPropertyName = "ID_PROVEEDOR"
        Me.ID_PROVEEDOR.HeaderText = "ID_PROVEEDOR"
        Me.ID_PROVEEDOR.Name = "ID_PROVEEDOR"
        Me.ID_PROVEEDOR.ReadOnly = True
        Me.ID_PROVEEDOR.Visible = False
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
        Me.NOMBRE.HeaderText = "NOMBRE"
        Me.NOMBRE.Name = "NOMBRE"
        Me.NOMBRE.ReadOnly = True
        Me.NOMBRE.Width = 190
        '
        'BD
        '
        Me.BD.DataPropertyName = "BD"
        Me.BD.HeaderText = "BD"
        Me.BD.Name = "BD"
        Me.BD.ReadOnly = True
        Me.BD.Visible = False
        '
        'ELIMINADO
        '
        Me.ELIMINADO.DataPropertyName = "ELIMINADO"
        Me.ELIMINADO.HeaderText = "ELIMINADO"
        Me.ELIMINADO.Name = "ELIMINADO"
        Me.ELIMINADO.ReadOnly = True
        Me.ELIMINADO.Visible = False
        '
        'CANTIDAD
        '
        Me.CANTIDAD.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CANTIDAD.DefaultCellStyle = DataGridViewCellStyle1
        Me.CANTIDAD.HeaderText = "CANT."
        Me.CANTIDAD.Name = "CANTIDAD"
        Me.CANTIDAD.ReadOnly = True
        Me.CANTIDAD.Width = 60
        '
        'UNIDAD
        '
        Me.UNIDAD.DataPropertyName = "UNIDAD"
        Me.UNIDAD.HeaderText = "UNIDAD"
        Me.UNIDAD.Name = "UNIDAD"
        Me.UNIDAD.ReadOnly = True
        Me.UNIDAD.Width = 80
        '
        'ID_UNIDAD
        '
        Me.ID_UNIDAD.DataPropertyName = "ID_UNIDAD"
        Me.ID_UNIDAD.HeaderText = "ID_UNIDAD"
        Me.ID_UNIDAD.Name = "ID_UNIDAD"
        Me.ID_UNIDAD.ReadOnly = True
        Me.ID_UNIDAD.Visible = False
        '
        'PIEZAS
        '
        Me.PIEZAS.DataPropertyName = "PIEZAS"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PIEZAS.DefaultCellStyle = DataGridViewCellStyle2
        Me.PIEZAS.HeaderText = "PIEZAS"
        Me.PIEZAS.Name = "PIEZAS"
        Me.PIEZAS.ReadOnly = True
        Me.PIEZAS.Width = 60
        '
        'ID_UNIDADPIEZAS
        '
        Me.ID_UNIDADPIEZAS.DataPropertyName = "ID_UNIDADPIEZAS"
        Me.ID_UNIDADPIEZAS.HeaderText = "ID_UNIDADPIEZAS"
        Me.ID_UNIDADPIEZAS.Name = "ID_UNIDADPIEZAS"
        Me.ID_UNIDADPIEZAS.ReadOnly = True
        Me.ID_UNIDADPIEZAS.Visible = False
        '
        'UNIDADPIEZAS
        '
        Me.UNIDADPIEZAS.DataPropertyName = "UNIDADPIEZAS"
        Me.UNIDADPIEZAS.HeaderText = "UNIDAD"
        Me.UNIDADPIEZAS.Name = "UNIDADPIEZAS"
        Me.UNIDADPIEZAS.ReadOnly = True
        Me.UNIDADPIEZAS.Width = 80
        '
        'RANGO
        '
        Me.RANGO.DataPropertyName = "RANGO"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.RANGO.DefaultCellStyle = DataGridViewCellStyle3
        Me.RANGO.HeaderText = "RANGO"
        Me.RANGO.Name = "RANGO"
        Me.RANGO.ReadOnly = True
        Me.RANGO.Width = 60
        '
        'TOTAL
        '
        Me.TOTAL.DataPropertyName = "TOTAL"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL.DefaultCellStyle = DataGridViewCellStyle4
        Me.TOTAL.HeaderText = "TOTAL"
        Me.TOTAL.Name = "TOTAL"
        Me.TOTAL.ReadOnly = True
        Me.TOTAL.Width = 60
        '
        'ID_PROVEEDORARTICULO
        '
        Me.ID_PROVEEDORARTICULO.DataPropertyName = "ID_PROVEEDORARTICULO"
        Me.ID_PROVEEDORARTICULO.HeaderText = "ID_PROVEEDORARTICULO"
        Me.ID_PROVEEDORARTICULO.Name = "ID_PROVEEDORARTICULO"
        Me.ID_PROVEEDORARTICULO.ReadOnly = True
        Me.ID_PROVEEDORARTICULO.Visible = False
        '
        'TIPOPROVEEDORARTICULO
        '
        Me.TIPOPROVEEDORARTICULO.DataPropertyName = "TIPOPROVEEDORARTICULO"
        Me.TIPOPROVEEDORARTICULO.HeaderText = "TIPO ART."
        Me.TIPOPROVEEDORARTICULO.Name = "TIPOPROVEEDORARTICULO"
        Me.TIPOPROVEEDORARTICULO.ReadOnly = True
        Me.TIPOPROVEEDORARTICULO.Width = 130
        '
        'btnAgregar
        '
        Me.btnAgregar.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgregar.Location = New System.Drawing.Point(590, 80)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(137, 58)
        Me.btnAgregar.TabIndex = 8
        Me.btnAgregar.Text = "Agregar"
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'DataGridBusquedaProveedor
        '
        Me.DataGridBusquedaProveedor.AllowUserToAddRows = False
        Me.DataGridBusquedaProveedor.AllowUserToDeleteRows = False
        Me.DataGridBusquedaProveedor.AllowUserToOrderColumns = True
        Me.DataGridBusquedaProveedor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaProveedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaProveedor.Location = New System.Drawing.Point(807, 221)
        Me.DataGridBusquedaProveedor.Name = "DataGridBusquedaProveedor"
        Me.DataGridBusquedaProveedor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaProveedor.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaProveedor.TabIndex = 113
        '
        'DataGridBusquedaCodigo
        '
        Me.DataGridBusquedaCodigo.AllowUserToAddRows = False
        Me.DataGridBusquedaCodigo.AllowUserToDeleteRows = False
        Me.DataGridBusquedaCodigo.AllowUserToOrderColumns = True
        Me.DataGridBusquedaCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaCodigo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaCodigo.Location = New System.Drawing.Point(807, 177)
        Me.DataGridBusquedaCodigo.Name = "DataGridBusquedaCodigo"
        Me.DataGridBusquedaCodigo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaCodigo.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaCodigo.TabIndex = 112
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtPrincipal)
        Me.GroupBox1.Controls.Add(Me.RadioProveedor)
        Me.GroupBox1.Controls.Add(Me.RadioArticulo)
        Me.GroupBox1.Controls.Add(Me.lblID)
        Me.GroupBox1.Controls.Add(Me.btnNuevo)
        Me.GroupBox1.Controls.Add(Me.btnBuscar)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 105)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(795, 92)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Relación Articulo - Proveedor"
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscar.Location = New System.Drawing.Point(400, 51)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(34, 28)
        Me.btnBuscar.TabIndex = 4
        Me.btnBuscar.TabStop = False
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'GroupArticulo
        '
        Me.GroupArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupArticulo.Controls.Add(Me.Button1)
        Me.GroupArticulo.Controls.Add(Me.CheckPrincipal)
        Me.GroupArticulo.Controls.Add(Me.ComboTipoArticuloProveedor)
        Me.GroupArticulo.Controls.Add(Me.btnBuscarUnidad)
        Me.GroupArticulo.Controls.Add(Me.comboUnidad)
        Me.GroupArticulo.Controls.Add(Me.txtCantidad)
        Me.GroupArticulo.Controls.Add(Me.Label4)
        Me.GroupArticulo.Controls.Add(Me.Label5)
        Me.GroupArticulo.Controls.Add(Me.Label1)
        Me.GroupArticulo.Controls.Add(Me.ComboUnidadPieza)
        Me.GroupArticulo.Controls.Add(Me.btnBuscarUnidadPiezas)
        Me.GroupArticulo.Controls.Add(Me.txtUnidadRango)
        Me.GroupArticulo.Controls.Add(Me.txtRango)
        Me.GroupArticulo.Controls.Add(Me.txtUnidadTotal)
        Me.GroupArticulo.Controls.Add(Me.txtPiezas)
        Me.GroupArticulo.Controls.Add(Me.lblRango)
        Me.GroupArticulo.Controls.Add(Me.lblPiezas)
        Me.GroupArticulo.Controls.Add(Me.txtSecundario)
        Me.GroupArticulo.Controls.Add(Me.lblExtra)
        Me.GroupArticulo.Controls.Add(Me.lblIDSecundario)
        Me.GroupArticulo.Controls.Add(Me.btnBuscarProvArt)
        Me.GroupArticulo.Controls.Add(Me.btnAgregar)
        Me.GroupArticulo.Controls.Add(Me.txtExtra)
        Me.GroupArticulo.Location = New System.Drawing.Point(7, 199)
        Me.GroupArticulo.Name = "GroupArticulo"
        Me.GroupArticulo.Size = New System.Drawing.Size(795, 156)
        Me.GroupArticulo.TabIndex = 2
        Me.GroupArticulo.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(437, 33)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(74, 28)
        Me.Button1.TabIndex = 132
        Me.Button1.TabStop = False
        Me.Button1.Text = ">>>"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CheckPrincipal
        '
        Me.CheckPrincipal.AutoSize = True
        Me.CheckPrincipal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckPrincipal.Location = New System.Drawing.Point(608, 12)
        Me.CheckPrincipal.Name = "CheckPrincipal"
        Me.CheckPrincipal.Size = New System.Drawing.Size(182, 25)
        Me.CheckPrincipal.TabIndex = 131
        Me.CheckPrincipal.Text = "Presentación Principal"
        Me.CheckPrincipal.UseVisualStyleBackColor = True
        '
        'ComboTipoArticuloProveedor
        '
        Me.ComboTipoArticuloProveedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoArticuloProveedor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTipoArticuloProveedor.FormattingEnabled = True
        Me.ComboTipoArticuloProveedor.Location = New System.Drawing.Point(548, 39)
        Me.ComboTipoArticuloProveedor.Name = "ComboTipoArticuloProveedor"
        Me.ComboTipoArticuloProveedor.Size = New System.Drawing.Size(242, 29)
        Me.ComboTipoArticuloProveedor.TabIndex = 2
        '
        'btnBuscarUnidad
        '
        Me.btnBuscarUnidad.BackgroundImage = CType(resources.GetObject("btnBuscarUnidad.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarUnidad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarUnidad.Location = New System.Drawing.Point(174, 109)
        Me.btnBuscarUnidad.Name = "btnBuscarUnidad"
        Me.btnBuscarUnidad.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarUnidad.TabIndex = 127
        Me.btnBuscarUnidad.TabStop = False
        Me.btnBuscarUnidad.UseVisualStyleBackColor = True
        '
        'comboUnidad
        '
        Me.comboUnidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboUnidad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboUnidad.FormattingEnabled = True
        Me.comboUnidad.Location = New System.Drawing.Point(87, 110)
        Me.comboUnidad.Name = "comboUnidad"
        Me.comboUnidad.Size = New System.Drawing.Size(86, 29)
        Me.comboUnidad.TabIndex = 4
        '
        'txtCantidad
        '
        Me.txtCantidad.Enabled = False
        Me.txtCantidad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantidad.Location = New System.Drawing.Point(8, 110)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(77, 29)
        Me.txtCantidad.TabIndex = 3
        Me.txtCantidad.Tag = "Cantidad"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 21)
        Me.Label4.TabIndex = 125
        Me.Label4.Text = "Cant."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(83, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 21)
        Me.Label5.TabIndex = 126
        Me.Label5.Text = "Unidad"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 21)
        Me.Label1.TabIndex = 122
        Me.Label1.Text = "Presentación:"
        '
        'ComboUnidadPieza
        '
        Me.ComboUnidadPieza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboUnidadPieza.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboUnidadPieza.FormattingEnabled = True
        Me.ComboUnidadPieza.ItemHeight = 21
        Me.ComboUnidadPieza.Location = New System.Drawing.Point(298, 109)
        Me.ComboUnidadPieza.Name = "ComboUnidadPieza"
        Me.ComboUnidadPieza.Size = New System.Drawing.Size(86, 29)
        Me.ComboUnidadPieza.TabIndex = 6
        '
        'btnBuscarUnidadPiezas
        '
        Me.btnBuscarUnidadPiezas.BackgroundImage = CType(resources.GetObject("btnBuscarUnidadPiezas.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarUnidadPiezas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarUnidadPiezas.Location = New System.Drawing.Point(385, 108)
        Me.btnBuscarUnidadPiezas.Name = "btnBuscarUnidadPiezas"
        Me.btnBuscarUnidadPiezas.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarUnidadPiezas.TabIndex = 121
        Me.btnBuscarUnidadPiezas.TabStop = False
        Me.btnBuscarUnidadPiezas.UseVisualStyleBackColor = True
        '
        'txtUnidadRango
        '
        Me.txtUnidadRango.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadRango.Location = New System.Drawing.Point(521, 108)
        Me.txtUnidadRango.Name = "txtUnidadRango"
        Me.txtUnidadRango.ReadOnly = True
        Me.txtUnidadRango.Size = New System.Drawing.Size(63, 29)
        Me.txtUnidadRango.TabIndex = 119
        Me.txtUnidadRango.TabStop = False
        Me.txtUnidadRango.Tag = "Unidad. Favor de verificar en el catalogo de Articulos"
        '
        'txtRango
        '
        Me.txtRango.Enabled = False
        Me.txtRango.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRango.Location = New System.Drawing.Point(433, 108)
        Me.txtRango.Name = "txtRango"
        Me.txtRango.Size = New System.Drawing.Size(85, 29)
        Me.txtRango.TabIndex = 7
        Me.txtRango.Tag = "Rango"
        Me.txtRango.Text = "1"
        '
        'txtUnidadTotal
        '
        Me.txtUnidadTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidadTotal.Location = New System.Drawing.Point(298, 109)
        Me.txtUnidadTotal.Name = "txtUnidadTotal"
        Me.txtUnidadTotal.ReadOnly = True
        Me.txtUnidadTotal.Size = New System.Drawing.Size(53, 29)
        Me.txtUnidadTotal.TabIndex = 115
        Me.txtUnidadTotal.TabStop = False
        '
        'txtPiezas
        '
        Me.txtPiezas.Enabled = False
        Me.txtPiezas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPiezas.Location = New System.Drawing.Point(219, 109)
        Me.txtPiezas.Name = "txtPiezas"
        Me.txtPiezas.Size = New System.Drawing.Size(77, 29)
        Me.txtPiezas.TabIndex = 5
        Me.txtPiezas.Tag = "Piezas"
        '
        'lblRango
        '
        Me.lblRango.AutoSize = True
        Me.lblRango.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRango.Location = New System.Drawing.Point(429, 89)
        Me.lblRango.Name = "lblRango"
        Me.lblRango.Size = New System.Drawing.Size(45, 21)
        Me.lblRango.TabIndex = 120
        Me.lblRango.Text = "Cant."
        '
        'lblPiezas
        '
        Me.lblPiezas.AutoSize = True
        Me.lblPiezas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPiezas.Location = New System.Drawing.Point(218, 89)
        Me.lblPiezas.Name = "lblPiezas"
        Me.lblPiezas.Size = New System.Drawing.Size(45, 21)
        Me.lblPiezas.TabIndex = 118
        Me.lblPiezas.Text = "Cant."
        '
        'btnBuscarProvArt
        '
        Me.btnBuscarProvArt.BackgroundImage = CType(resources.GetObject("btnBuscarProvArt.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarProvArt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarProvArt.Location = New System.Drawing.Point(400, 33)
        Me.btnBuscarProvArt.Name = "btnBuscarProvArt"
        Me.btnBuscarProvArt.Size = New System.Drawing.Size(34, 29)
        Me.btnBuscarProvArt.TabIndex = 3
        Me.btnBuscarProvArt.TabStop = False
        Me.btnBuscarProvArt.UseVisualStyleBackColor = True
        '
        'txtExtra
        '
        Me.txtExtra.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtra.Location = New System.Drawing.Point(340, 110)
        Me.txtExtra.Name = "txtExtra"
        Me.txtExtra.Size = New System.Drawing.Size(16, 27)
        Me.txtExtra.TabIndex = 130
        Me.txtExtra.Tag = "Rango"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(682, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(123, 89)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 133
        Me.PictureBox2.TabStop = False
        '
        'FormProveedorArticulo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(807, 625)
        Me.Controls.Add(Me.GroupArticulo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DataGridBusquedaProveedor)
        Me.Controls.Add(Me.DataGridBusquedaCodigo)
        Me.Controls.Add(Me.DataGridProveedorArticulo)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormProveedorArticulo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Proveedor Articulo"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridProveedorArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridBusquedaProveedor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupArticulo.ResumeLayout(False)
        Me.GroupArticulo.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents RadioProveedor As System.Windows.Forms.RadioButton
    Friend WithEvents RadioArticulo As System.Windows.Forms.RadioButton
    Friend WithEvents txtPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents lblIDSecundario As System.Windows.Forms.Label
    Friend WithEvents txtSecundario As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents lblExtra As System.Windows.Forms.Label
    Friend WithEvents btnBuscarProvArt As System.Windows.Forms.Button
    Friend WithEvents DataGridProveedorArticulo As System.Windows.Forms.DataGridView
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents DataGridBusquedaProveedor As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridBusquedaCodigo As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupArticulo As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboUnidadPieza As System.Windows.Forms.ComboBox
    Friend WithEvents btnBuscarUnidadPiezas As System.Windows.Forms.Button
    Friend WithEvents txtUnidadRango As System.Windows.Forms.TextBox
    Friend WithEvents txtRango As System.Windows.Forms.TextBox
    Friend WithEvents txtUnidadTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtPiezas As System.Windows.Forms.TextBox
    Friend WithEvents lblRango As System.Windows.Forms.Label
    Friend WithEvents lblPiezas As System.Windows.Forms.Label
    Friend WithEvents btnBuscarUnidad As System.Windows.Forms.Button
    Friend WithEvents comboUnidad As System.Windows.Forms.ComboBox
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtExtra As System.Windows.Forms.TextBox
    Friend WithEvents ComboTipoArticuloProveedor As System.Windows.Forms.ComboBox
    Friend WithEvents ID_PROVEEDOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOMBRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ELIMINADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_UNIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PIEZAS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_UNIDADPIEZAS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDADPIEZAS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RANGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_PROVEEDORARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TIPOPROVEEDORARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckPrincipal As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
