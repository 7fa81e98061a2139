<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAltaArticulosCodigosBarra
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAltaArticulosCodigosBarra))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.chkVentaInterna = New System.Windows.Forms.CheckBox()
        Me.chkVentaExterna = New System.Windows.Forms.CheckBox()
        Me.chkCompraInterna = New System.Windows.Forms.CheckBox()
        Me.chkCompraExterna = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbUnidad = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.grdCodigosBarra = New System.Windows.Forms.DataGridView()
        Me.txtUnidad = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.DSUnidades = New WindowsApplication1.DSUnidades()
        Me.DSUnidadesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DtUnidadesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.id_articulocodigobarra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODIGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADBARRA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CANTIDADBARRA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COMPRAEXTERNA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.COMPRAINTERNA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.VENTAEXTERNA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.VENTAINTERNA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.STATUS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GUARDADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.modificado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdCodigosBarra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSUnidades, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSUnidadesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtUnidadesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-4, 88)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(877, 13)
        Me.Panel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-4, 100)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(877, 5)
        Me.Panel2.TabIndex = 2
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSGuardar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-5, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(878, 96)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "ToolStrip"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnAgregar)
        Me.GroupBox1.Controls.Add(Me.chkVentaInterna)
        Me.GroupBox1.Controls.Add(Me.chkVentaExterna)
        Me.GroupBox1.Controls.Add(Me.chkCompraInterna)
        Me.GroupBox1.Controls.Add(Me.chkCompraExterna)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmbUnidad)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtCantidad)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtCodigo)
        Me.GroupBox1.Controls.Add(Me.grdCodigosBarra)
        Me.GroupBox1.Controls.Add(Me.txtUnidad)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnBuscar)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btnNuevo)
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.txtNombre)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 111)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(815, 477)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'btnAgregar
        '
        Me.btnAgregar.Enabled = False
        Me.btnAgregar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgregar.Location = New System.Drawing.Point(653, 125)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(92, 39)
        Me.btnAgregar.TabIndex = 14
        Me.btnAgregar.Text = "Agregar"
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'chkVentaInterna
        '
        Me.chkVentaInterna.AutoSize = True
        Me.chkVentaInterna.Enabled = False
        Me.chkVentaInterna.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVentaInterna.Location = New System.Drawing.Point(653, 95)
        Me.chkVentaInterna.Name = "chkVentaInterna"
        Me.chkVentaInterna.Size = New System.Drawing.Size(104, 25)
        Me.chkVentaInterna.TabIndex = 18
        Me.chkVentaInterna.Text = "Venta Area"
        Me.chkVentaInterna.UseVisualStyleBackColor = True
        '
        'chkVentaExterna
        '
        Me.chkVentaExterna.AutoSize = True
        Me.chkVentaExterna.Enabled = False
        Me.chkVentaExterna.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVentaExterna.Location = New System.Drawing.Point(579, 95)
        Me.chkVentaExterna.Name = "chkVentaExterna"
        Me.chkVentaExterna.Size = New System.Drawing.Size(68, 25)
        Me.chkVentaExterna.TabIndex = 17
        Me.chkVentaExterna.Text = "Venta"
        Me.chkVentaExterna.UseVisualStyleBackColor = True
        '
        'chkCompraInterna
        '
        Me.chkCompraInterna.AutoSize = True
        Me.chkCompraInterna.Enabled = False
        Me.chkCompraInterna.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCompraInterna.Location = New System.Drawing.Point(452, 93)
        Me.chkCompraInterna.Name = "chkCompraInterna"
        Me.chkCompraInterna.Size = New System.Drawing.Size(121, 25)
        Me.chkCompraInterna.TabIndex = 16
        Me.chkCompraInterna.Text = "Compra Area"
        Me.chkCompraInterna.UseVisualStyleBackColor = True
        '
        'chkCompraExterna
        '
        Me.chkCompraExterna.AutoSize = True
        Me.chkCompraExterna.Enabled = False
        Me.chkCompraExterna.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCompraExterna.Location = New System.Drawing.Point(325, 93)
        Me.chkCompraExterna.Name = "chkCompraExterna"
        Me.chkCompraExterna.Size = New System.Drawing.Size(121, 25)
        Me.chkCompraExterna.TabIndex = 15
        Me.chkCompraExterna.Text = "Compra Prov"
        Me.chkCompraExterna.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(321, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 21)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Unidad:"
        '
        'cmbUnidad
        '
        Me.cmbUnidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnidad.Enabled = False
        Me.cmbUnidad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUnidad.FormattingEnabled = True
        Me.cmbUnidad.Location = New System.Drawing.Point(390, 130)
        Me.cmbUnidad.Name = "cmbUnidad"
        Me.cmbUnidad.Size = New System.Drawing.Size(170, 29)
        Me.cmbUnidad.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 21)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Cantidad:"
        '
        'txtCantidad
        '
        Me.txtCantidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCantidad.Enabled = False
        Me.txtCantidad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantidad.ForeColor = System.Drawing.Color.Black
        Me.txtCantidad.Location = New System.Drawing.Point(83, 132)
        Me.txtCantidad.MaxLength = 5
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(76, 29)
        Me.txtCantidad.TabIndex = 11
        Me.txtCantidad.Tag = "NOMBRE"
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 21)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Código:"
        '
        'txtCodigo
        '
        Me.txtCodigo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigo.Enabled = False
        Me.txtCodigo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigo.ForeColor = System.Drawing.Color.Black
        Me.txtCodigo.Location = New System.Drawing.Point(83, 93)
        Me.txtCodigo.MaxLength = 20
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(200, 29)
        Me.txtCodigo.TabIndex = 9
        Me.txtCodigo.Tag = "NOMBRE"
        '
        'grdCodigosBarra
        '
        Me.grdCodigosBarra.AllowUserToAddRows = False
        Me.grdCodigosBarra.AllowUserToDeleteRows = False
        Me.grdCodigosBarra.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCodigosBarra.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id_articulocodigobarra, Me.id_articulo, Me.CODIGO, Me.id_unidad, Me.UNIDADBARRA, Me.CANTIDADBARRA, Me.COMPRAEXTERNA, Me.COMPRAINTERNA, Me.VENTAEXTERNA, Me.VENTAINTERNA, Me.STATUS, Me.GUARDADO, Me.modificado})
        Me.grdCodigosBarra.Enabled = False
        Me.grdCodigosBarra.Location = New System.Drawing.Point(10, 175)
        Me.grdCodigosBarra.Name = "grdCodigosBarra"
        Me.grdCodigosBarra.Size = New System.Drawing.Size(799, 284)
        Me.grdCodigosBarra.TabIndex = 19
        '
        'txtUnidad
        '
        Me.txtUnidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnidad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnidad.ForeColor = System.Drawing.Color.Black
        Me.txtUnidad.Location = New System.Drawing.Point(574, 52)
        Me.txtUnidad.MaxLength = 45
        Me.txtUnidad.Name = "txtUnidad"
        Me.txtUnidad.ReadOnly = True
        Me.txtUnidad.Size = New System.Drawing.Size(183, 29)
        Me.txtUnidad.TabIndex = 7
        Me.txtUnidad.Tag = "NOMBRE"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 21)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Nombre:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(505, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 21)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Unidad:"
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(228, 12)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(55, 29)
        Me.btnNuevo.TabIndex = 3
        Me.btnNuevo.TabStop = False
        Me.btnNuevo.Text = ">>>"
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'txtID
        '
        Me.txtID.AccessibleName = "1"
        Me.txtID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.ForeColor = System.Drawing.Color.Black
        Me.txtID.Location = New System.Drawing.Point(83, 13)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(89, 29)
        Me.txtID.TabIndex = 1
        Me.txtID.Tag = "ID"
        '
        'txtNombre
        '
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombre.ForeColor = System.Drawing.Color.Black
        Me.txtNombre.Location = New System.Drawing.Point(83, 52)
        Me.txtNombre.MaxLength = 45
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.ReadOnly = True
        Me.txtNombre.Size = New System.Drawing.Size(399, 29)
        Me.txtNombre.TabIndex = 5
        Me.txtNombre.Tag = "NOMBRE"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(29, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 21)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Núm:"
        '
        'DSUnidades
        '
        Me.DSUnidades.DataSetName = "DSUnidades"
        Me.DSUnidades.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DSUnidadesBindingSource
        '
        Me.DSUnidadesBindingSource.DataSource = Me.DSUnidades
        Me.DSUnidadesBindingSource.Position = 0
        '
        'DtUnidadesBindingSource
        '
        Me.DtUnidadesBindingSource.DataMember = "dtUnidades"
        Me.DtUnidadesBindingSource.DataSource = Me.DSUnidadesBindingSource
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(177, 12)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(45, 29)
        Me.btnBuscar.TabIndex = 2
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(708, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 148
        Me.PictureBox2.TabStop = False
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources.floppy
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(68, 93)
        Me.TSGuardar.Text = "Guardar"
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Modificar Registro"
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
        'id_articulocodigobarra
        '
        Me.id_articulocodigobarra.DataPropertyName = "id_articulocodigobarra"
        Me.id_articulocodigobarra.Frozen = True
        Me.id_articulocodigobarra.HeaderText = "id_articulocodigobarra"
        Me.id_articulocodigobarra.Name = "id_articulocodigobarra"
        Me.id_articulocodigobarra.Visible = False
        '
        'id_articulo
        '
        Me.id_articulo.DataPropertyName = "id_articulo"
        Me.id_articulo.Frozen = True
        Me.id_articulo.HeaderText = "id_articulo"
        Me.id_articulo.Name = "id_articulo"
        Me.id_articulo.Visible = False
        '
        'CODIGO
        '
        Me.CODIGO.DataPropertyName = "codigo"
        Me.CODIGO.Frozen = True
        Me.CODIGO.HeaderText = "CODIGO"
        Me.CODIGO.Name = "CODIGO"
        Me.CODIGO.Width = 130
        '
        'id_unidad
        '
        Me.id_unidad.DataPropertyName = "id_unidad"
        Me.id_unidad.Frozen = True
        Me.id_unidad.HeaderText = "id_unidad"
        Me.id_unidad.Name = "id_unidad"
        Me.id_unidad.Visible = False
        '
        'UNIDADBARRA
        '
        Me.UNIDADBARRA.DataPropertyName = "UNIDAD"
        Me.UNIDADBARRA.Frozen = True
        Me.UNIDADBARRA.HeaderText = "UNIDAD"
        Me.UNIDADBARRA.Name = "UNIDADBARRA"
        Me.UNIDADBARRA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UNIDADBARRA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.UNIDADBARRA.Width = 150
        '
        'CANTIDADBARRA
        '
        Me.CANTIDADBARRA.DataPropertyName = "cantidad"
        Me.CANTIDADBARRA.Frozen = True
        Me.CANTIDADBARRA.HeaderText = "CANTIDAD"
        Me.CANTIDADBARRA.Name = "CANTIDADBARRA"
        '
        'COMPRAEXTERNA
        '
        Me.COMPRAEXTERNA.DataPropertyName = "compraexterna"
        Me.COMPRAEXTERNA.Frozen = True
        Me.COMPRAEXTERNA.HeaderText = "COMPRAPROV"
        Me.COMPRAEXTERNA.Name = "COMPRAEXTERNA"
        Me.COMPRAEXTERNA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.COMPRAEXTERNA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'COMPRAINTERNA
        '
        Me.COMPRAINTERNA.DataPropertyName = "comprainterna"
        Me.COMPRAINTERNA.Frozen = True
        Me.COMPRAINTERNA.HeaderText = "COMPRAAREA"
        Me.COMPRAINTERNA.Name = "COMPRAINTERNA"
        Me.COMPRAINTERNA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.COMPRAINTERNA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'VENTAEXTERNA
        '
        Me.VENTAEXTERNA.DataPropertyName = "ventaexterna"
        Me.VENTAEXTERNA.Frozen = True
        Me.VENTAEXTERNA.HeaderText = "VENTA"
        Me.VENTAEXTERNA.Name = "VENTAEXTERNA"
        Me.VENTAEXTERNA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VENTAEXTERNA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.VENTAEXTERNA.Width = 80
        '
        'VENTAINTERNA
        '
        Me.VENTAINTERNA.DataPropertyName = "ventainterna"
        Me.VENTAINTERNA.Frozen = True
        Me.VENTAINTERNA.HeaderText = "VENTAAREA"
        Me.VENTAINTERNA.Name = "VENTAINTERNA"
        Me.VENTAINTERNA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VENTAINTERNA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'STATUS
        '
        Me.STATUS.DataPropertyName = "status"
        Me.STATUS.Frozen = True
        Me.STATUS.HeaderText = "STATUS"
        Me.STATUS.Name = "STATUS"
        Me.STATUS.Visible = False
        Me.STATUS.Width = 30
        '
        'GUARDADO
        '
        Me.GUARDADO.DataPropertyName = "GUARDADO"
        Me.GUARDADO.HeaderText = "GUARDADO"
        Me.GUARDADO.Name = "GUARDADO"
        Me.GUARDADO.ReadOnly = True
        Me.GUARDADO.Visible = False
        '
        'modificado
        '
        Me.modificado.HeaderText = "modificado"
        Me.modificado.Name = "modificado"
        Me.modificado.ReadOnly = True
        Me.modificado.Visible = False
        '
        'FormAltaArticulosCodigosBarra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(839, 599)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FormAltaArticulosCodigosBarra"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registro de Códigos de Barra"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grdCodigosBarra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSUnidades, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSUnidadesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtUnidadesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents grdCodigosBarra As System.Windows.Forms.DataGridView
    Friend WithEvents txtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DtUnidadesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DSUnidadesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DSUnidades As WindowsApplication1.DSUnidades
    Friend WithEvents chkVentaInterna As System.Windows.Forms.CheckBox
    Friend WithEvents chkVentaExterna As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompraInterna As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompraExterna As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbUnidad As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents id_articulocodigobarra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_articulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CODIGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDADBARRA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDADBARRA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COMPRAEXTERNA As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents COMPRAINTERNA As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents VENTAEXTERNA As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents VENTAINTERNA As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents STATUS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GUARDADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents modificado As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
