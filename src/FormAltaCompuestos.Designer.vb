<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAltaCompuestos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAltaCompuestos))
        Me.GroupArticulosCompuesto = New System.Windows.Forms.GroupBox()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.lblIDCompuestoDetalle = New System.Windows.Forms.Label()
        Me.txtUnidad = New System.Windows.Forms.TextBox()
        Me.lblIDCompuesto = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtArticuloCompuesto = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnRangos = New System.Windows.Forms.Button()
        Me.txtCosto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCostoSugerido = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.txtNombreArticulo = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.DataGridBusquedaCodigo = New System.Windows.Forms.DataGridView()
        Me.DataGridBusquedaCompuesto = New System.Windows.Forms.DataGridView()
        Me.DataGridArticuloCompuesto = New System.Windows.Forms.DataGridView()
        Me.ID_COMPUESTODETALLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_ARTICULOCOMPUESTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CAMBIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADINVENTARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_CAMBIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EDITADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ELIMINADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COSTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGridCambios = New System.Windows.Forms.DataGridView()
        Me.seleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cUNIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.btnBuscarArticulo = New System.Windows.Forms.Button()
        Me.btnBuscarDetalleCompuesto = New System.Windows.Forms.Button()
        Me.GroupArticulosCompuesto.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridBusquedaCompuesto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridArticuloCompuesto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridCambios, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupArticulosCompuesto
        '
        Me.GroupArticulosCompuesto.Controls.Add(Me.btnAgregar)
        Me.GroupArticulosCompuesto.Controls.Add(Me.lblIDCompuestoDetalle)
        Me.GroupArticulosCompuesto.Controls.Add(Me.txtUnidad)
        Me.GroupArticulosCompuesto.Controls.Add(Me.lblIDCompuesto)
        Me.GroupArticulosCompuesto.Controls.Add(Me.txtCantidad)
        Me.GroupArticulosCompuesto.Controls.Add(Me.Label4)
        Me.GroupArticulosCompuesto.Controls.Add(Me.txtArticuloCompuesto)
        Me.GroupArticulosCompuesto.Controls.Add(Me.Label1)
        Me.GroupArticulosCompuesto.Controls.Add(Me.btnBuscarDetalleCompuesto)
        Me.GroupArticulosCompuesto.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupArticulosCompuesto.Location = New System.Drawing.Point(6, 246)
        Me.GroupArticulosCompuesto.Name = "GroupArticulosCompuesto"
        Me.GroupArticulosCompuesto.Size = New System.Drawing.Size(580, 112)
        Me.GroupArticulosCompuesto.TabIndex = 2
        Me.GroupArticulosCompuesto.TabStop = False
        Me.GroupArticulosCompuesto.Text = "Detalles de Compuesto"
        '
        'btnAgregar
        '
        Me.btnAgregar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAgregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgregar.Location = New System.Drawing.Point(393, 70)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(178, 29)
        Me.btnAgregar.TabIndex = 3
        Me.btnAgregar.Text = "Agregar"
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'lblIDCompuestoDetalle
        '
        Me.lblIDCompuestoDetalle.AutoSize = True
        Me.lblIDCompuestoDetalle.Location = New System.Drawing.Point(290, 15)
        Me.lblIDCompuestoDetalle.Name = "lblIDCompuestoDetalle"
        Me.lblIDCompuestoDetalle.Size = New System.Drawing.Size(0, 21)
        Me.lblIDCompuestoDetalle.TabIndex = 92
        Me.lblIDCompuestoDetalle.Visible = False
        '
        'txtUnidad
        '
        Me.txtUnidad.Location = New System.Drawing.Point(229, 70)
        Me.txtUnidad.Name = "txtUnidad"
        Me.txtUnidad.ReadOnly = True
        Me.txtUnidad.Size = New System.Drawing.Size(79, 29)
        Me.txtUnidad.TabIndex = 5
        Me.txtUnidad.TabStop = False
        '
        'lblIDCompuesto
        '
        Me.lblIDCompuesto.AutoSize = True
        Me.lblIDCompuesto.Location = New System.Drawing.Point(8, 18)
        Me.lblIDCompuesto.Name = "lblIDCompuesto"
        Me.lblIDCompuesto.Size = New System.Drawing.Size(0, 21)
        Me.lblIDCompuesto.TabIndex = 91
        Me.lblIDCompuesto.Visible = False
        '
        'txtCantidad
        '
        Me.txtCantidad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantidad.Location = New System.Drawing.Point(80, 70)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(143, 29)
        Me.txtCantidad.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 21)
        Me.Label4.TabIndex = 89
        Me.Label4.Text = "Cantidad:"
        '
        'txtArticuloCompuesto
        '
        Me.txtArticuloCompuesto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArticuloCompuesto.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArticuloCompuesto.Location = New System.Drawing.Point(80, 35)
        Me.txtArticuloCompuesto.Name = "txtArticuloCompuesto"
        Me.txtArticuloCompuesto.Size = New System.Drawing.Size(442, 29)
        Me.txtArticuloCompuesto.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 21)
        Me.Label1.TabIndex = 87
        Me.Label1.Text = "Articulo:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnRangos)
        Me.GroupBox2.Controls.Add(Me.txtCosto)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtCostoSugerido)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.lblID)
        Me.GroupBox2.Controls.Add(Me.btnBuscarArticulo)
        Me.GroupBox2.Controls.Add(Me.txtNombreArticulo)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 106)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(580, 142)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Articulo"
        '
        'btnRangos
        '
        Me.btnRangos.Location = New System.Drawing.Point(317, 107)
        Me.btnRangos.Name = "btnRangos"
        Me.btnRangos.Size = New System.Drawing.Size(203, 29)
        Me.btnRangos.TabIndex = 101
        Me.btnRangos.Text = "Rangos de Produccion"
        Me.btnRangos.UseVisualStyleBackColor = True
        '
        'txtCosto
        '
        Me.txtCosto.Location = New System.Drawing.Point(75, 72)
        Me.txtCosto.MaxLength = 10
        Me.txtCosto.Name = "txtCosto"
        Me.txtCosto.Size = New System.Drawing.Size(132, 29)
        Me.txtCosto.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(26, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 21)
        Me.Label5.TabIndex = 100
        Me.Label5.Text = "Costo:"
        '
        'txtCostoSugerido
        '
        Me.txtCostoSugerido.Location = New System.Drawing.Point(364, 72)
        Me.txtCostoSugerido.Name = "txtCostoSugerido"
        Me.txtCostoSugerido.ReadOnly = True
        Me.txtCostoSugerido.Size = New System.Drawing.Size(156, 29)
        Me.txtCostoSugerido.TabIndex = 97
        Me.txtCostoSugerido.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(249, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 21)
        Me.Label3.TabIndex = 98
        Me.Label3.Text = "Costo sugerido:"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(8, 19)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(0, 21)
        Me.lblID.TabIndex = 92
        Me.lblID.Visible = False
        '
        'txtNombreArticulo
        '
        Me.txtNombreArticulo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombreArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreArticulo.ForeColor = System.Drawing.Color.Navy
        Me.txtNombreArticulo.Location = New System.Drawing.Point(75, 37)
        Me.txtNombreArticulo.Name = "txtNombreArticulo"
        Me.txtNombreArticulo.Size = New System.Drawing.Size(445, 29)
        Me.txtNombreArticulo.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(13, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(67, 21)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Articulo:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-3, 97)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(816, 5)
        Me.Panel2.TabIndex = 85
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-3, 85)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(816, 13)
        Me.Panel1.TabIndex = 84
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSGuardar, Me.TSEliminar, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-6, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(816, 96)
        Me.ToolStrip.TabIndex = 83
        Me.ToolStrip.Text = "ToolStrip"
        '
        'DataGridBusquedaCodigo
        '
        Me.DataGridBusquedaCodigo.AllowUserToAddRows = False
        Me.DataGridBusquedaCodigo.AllowUserToDeleteRows = False
        Me.DataGridBusquedaCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaCodigo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaCodigo.Location = New System.Drawing.Point(892, 284)
        Me.DataGridBusquedaCodigo.Name = "DataGridBusquedaCodigo"
        Me.DataGridBusquedaCodigo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaCodigo.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaCodigo.TabIndex = 87
        '
        'DataGridBusquedaCompuesto
        '
        Me.DataGridBusquedaCompuesto.AllowUserToAddRows = False
        Me.DataGridBusquedaCompuesto.AllowUserToDeleteRows = False
        Me.DataGridBusquedaCompuesto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaCompuesto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaCompuesto.Location = New System.Drawing.Point(891, 311)
        Me.DataGridBusquedaCompuesto.Name = "DataGridBusquedaCompuesto"
        Me.DataGridBusquedaCompuesto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaCompuesto.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaCompuesto.TabIndex = 88
        '
        'DataGridArticuloCompuesto
        '
        Me.DataGridArticuloCompuesto.AllowUserToAddRows = False
        Me.DataGridArticuloCompuesto.AllowUserToDeleteRows = False
        Me.DataGridArticuloCompuesto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridArticuloCompuesto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_COMPUESTODETALLE, Me.ID_ARTICULOCOMPUESTO, Me.ID_ARTICULO, Me.CANTIDAD, Me.CAMBIO, Me.NOMBRE, Me.UNIDADINVENTARIO, Me.ID_CAMBIO, Me.EDITADO, Me.ELIMINADO, Me.BD, Me.COSTO})
        Me.DataGridArticuloCompuesto.Location = New System.Drawing.Point(6, 362)
        Me.DataGridArticuloCompuesto.Name = "DataGridArticuloCompuesto"
        Me.DataGridArticuloCompuesto.RowHeadersVisible = False
        Me.DataGridArticuloCompuesto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridArticuloCompuesto.Size = New System.Drawing.Size(779, 373)
        Me.DataGridArticuloCompuesto.TabIndex = 89
        '
        'ID_COMPUESTODETALLE
        '
        Me.ID_COMPUESTODETALLE.DataPropertyName = "ID_COMPUESTODETALLE"
        Me.ID_COMPUESTODETALLE.HeaderText = "ID"
        Me.ID_COMPUESTODETALLE.Name = "ID_COMPUESTODETALLE"
        Me.ID_COMPUESTODETALLE.Visible = False
        '
        'ID_ARTICULOCOMPUESTO
        '
        Me.ID_ARTICULOCOMPUESTO.DataPropertyName = "ID_ARTICULOCOMPUESTO"
        Me.ID_ARTICULOCOMPUESTO.HeaderText = "ID COMPUESTO"
        Me.ID_ARTICULOCOMPUESTO.Name = "ID_ARTICULOCOMPUESTO"
        Me.ID_ARTICULOCOMPUESTO.Visible = False
        Me.ID_ARTICULOCOMPUESTO.Width = 130
        '
        'ID_ARTICULO
        '
        Me.ID_ARTICULO.DataPropertyName = "ID_ARTICULO"
        Me.ID_ARTICULO.HeaderText = "NUM"
        Me.ID_ARTICULO.Name = "ID_ARTICULO"
        Me.ID_ARTICULO.ReadOnly = True
        Me.ID_ARTICULO.Visible = False
        Me.ID_ARTICULO.Width = 60
        '
        'CANTIDAD
        '
        Me.CANTIDAD.DataPropertyName = "CANTIDAD"
        Me.CANTIDAD.HeaderText = "CANTIDAD"
        Me.CANTIDAD.Name = "CANTIDAD"
        Me.CANTIDAD.Width = 80
        '
        'CAMBIO
        '
        Me.CAMBIO.DataPropertyName = "CAMBIO"
        Me.CAMBIO.HeaderText = "CAMBIO"
        Me.CAMBIO.Name = "CAMBIO"
        Me.CAMBIO.Width = 80
        '
        'NOMBRE
        '
        Me.NOMBRE.DataPropertyName = "NOMBRE"
        Me.NOMBRE.HeaderText = "NOMBRE"
        Me.NOMBRE.Name = "NOMBRE"
        Me.NOMBRE.ReadOnly = True
        Me.NOMBRE.Width = 350
        '
        'UNIDADINVENTARIO
        '
        Me.UNIDADINVENTARIO.DataPropertyName = "UNIDADINVENTARIO"
        Me.UNIDADINVENTARIO.HeaderText = "UNIDAD"
        Me.UNIDADINVENTARIO.Name = "UNIDADINVENTARIO"
        Me.UNIDADINVENTARIO.ReadOnly = True
        Me.UNIDADINVENTARIO.Width = 120
        '
        'ID_CAMBIO
        '
        Me.ID_CAMBIO.DataPropertyName = "ID_CAMBIO"
        Me.ID_CAMBIO.HeaderText = "ID_CAMBIO"
        Me.ID_CAMBIO.Name = "ID_CAMBIO"
        Me.ID_CAMBIO.Visible = False
        '
        'EDITADO
        '
        Me.EDITADO.DataPropertyName = "EDITADO"
        Me.EDITADO.HeaderText = "EDITADO"
        Me.EDITADO.Name = "EDITADO"
        Me.EDITADO.ReadOnly = True
        Me.EDITADO.Visible = False
        '
        'ELIMINADO
        '
        Me.ELIMINADO.DataPropertyName = "ELIMINADO"
        Me.ELIMINADO.HeaderText = "ELIMINADO"
        Me.ELIMINADO.Name = "ELIMINADO"
        Me.ELIMINADO.ReadOnly = True
        Me.ELIMINADO.Visible = False
        '
        'BD
        '
        Me.BD.DataPropertyName = "BD"
        Me.BD.HeaderText = "BD"
        Me.BD.Name = "BD"
        Me.BD.ReadOnly = True
        Me.BD.Visible = False
        '
        'COSTO
        '
        Me.COSTO.DataPropertyName = "COSTO"
        Me.COSTO.HeaderText = "COSTO"
        Me.COSTO.Name = "COSTO"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(588, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 21)
        Me.Label2.TabIndex = 96
        Me.Label2.Text = "Intercambiable por:"
        '
        'DataGridCambios
        '
        Me.DataGridCambios.AllowUserToAddRows = False
        Me.DataGridCambios.AllowUserToDeleteRows = False
        Me.DataGridCambios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridCambios.ColumnHeadersVisible = False
        Me.DataGridCambios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.seleccion, Me.cID_ARTICULO, Me.cNOMBRE, Me.cCANTIDAD, Me.cUNIDAD})
        Me.DataGridCambios.Location = New System.Drawing.Point(592, 129)
        Me.DataGridCambios.Name = "DataGridCambios"
        Me.DataGridCambios.RowHeadersVisible = False
        Me.DataGridCambios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridCambios.Size = New System.Drawing.Size(193, 216)
        Me.DataGridCambios.TabIndex = 97
        '
        'seleccion
        '
        Me.seleccion.DataPropertyName = "seleccion"
        Me.seleccion.HeaderText = "seleccion"
        Me.seleccion.Name = "seleccion"
        Me.seleccion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.seleccion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.seleccion.Width = 30
        '
        'cID_ARTICULO
        '
        Me.cID_ARTICULO.DataPropertyName = "ID_ARTICULO"
        Me.cID_ARTICULO.HeaderText = "ID_ARTICULO"
        Me.cID_ARTICULO.Name = "cID_ARTICULO"
        Me.cID_ARTICULO.Visible = False
        '
        'cNOMBRE
        '
        Me.cNOMBRE.DataPropertyName = "NOMBRE"
        Me.cNOMBRE.HeaderText = "NOMBRE"
        Me.cNOMBRE.Name = "cNOMBRE"
        '
        'cCANTIDAD
        '
        Me.cCANTIDAD.DataPropertyName = "CANTIDAD"
        Me.cCANTIDAD.HeaderText = "CANTIDAD"
        Me.cCANTIDAD.Name = "cCANTIDAD"
        Me.cCANTIDAD.Width = 40
        '
        'cUNIDAD
        '
        Me.cUNIDAD.DataPropertyName = "UNIDAD"
        Me.cUNIDAD.HeaderText = "UNIDAD"
        Me.cUNIDAD.Name = "cUNIDAD"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Location = New System.Drawing.Point(608, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(177, 65)
        Me.PictureBox1.TabIndex = 86
        Me.PictureBox1.TabStop = False
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = CType(resources.GetObject("TSInsertar.Image"), System.Drawing.Image)
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(65, 93)
        Me.TSInsertar.Text = "Alta"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Alta de Registro"
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources.floppy
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(87, 93)
        Me.TSGuardar.Text = "Modificación"
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Modificar Registro"
        Me.TSGuardar.Visible = False
        '
        'TSEliminar
        '
        Me.TSEliminar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSEliminar.Image = My.Resources.Resources.delete
        Me.TSEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSEliminar.Name = "TSEliminar"
        Me.TSEliminar.Size = New System.Drawing.Size(68, 93)
        Me.TSEliminar.Text = "Eliminar"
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
        Me.TSExcel.Size = New System.Drawing.Size(69, 93)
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
        Me.TSSalir.Size = New System.Drawing.Size(68, 93)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'btnBuscarArticulo
        '
        Me.btnBuscarArticulo.BackgroundImage = CType(resources.GetObject("btnBuscarArticulo.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarArticulo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarArticulo.Location = New System.Drawing.Point(526, 37)
        Me.btnBuscarArticulo.Name = "btnBuscarArticulo"
        Me.btnBuscarArticulo.Size = New System.Drawing.Size(45, 29)
        Me.btnBuscarArticulo.TabIndex = 87
        Me.btnBuscarArticulo.TabStop = False
        Me.btnBuscarArticulo.UseVisualStyleBackColor = True
        '
        'btnBuscarDetalleCompuesto
        '
        Me.btnBuscarDetalleCompuesto.BackgroundImage = CType(resources.GetObject("btnBuscarDetalleCompuesto.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarDetalleCompuesto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarDetalleCompuesto.Location = New System.Drawing.Point(526, 34)
        Me.btnBuscarDetalleCompuesto.Name = "btnBuscarDetalleCompuesto"
        Me.btnBuscarDetalleCompuesto.Size = New System.Drawing.Size(45, 29)
        Me.btnBuscarDetalleCompuesto.TabIndex = 2
        Me.btnBuscarDetalleCompuesto.TabStop = False
        Me.btnBuscarDetalleCompuesto.UseVisualStyleBackColor = True
        '
        'FormAltaCompuestos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(797, 737)
        Me.ControlBox = False
        Me.Controls.Add(Me.DataGridCambios)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DataGridArticuloCompuesto)
        Me.Controls.Add(Me.DataGridBusquedaCompuesto)
        Me.Controls.Add(Me.DataGridBusquedaCodigo)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupArticulosCompuesto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FormAltaCompuestos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alta Compuestos"
        Me.GroupArticulosCompuesto.ResumeLayout(False)
        Me.GroupArticulosCompuesto.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridBusquedaCompuesto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridArticuloCompuesto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridCambios, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupArticulosCompuesto As System.Windows.Forms.GroupBox
    Friend WithEvents btnBuscarDetalleCompuesto As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNombreArticulo As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtArticuloCompuesto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnBuscarArticulo As System.Windows.Forms.Button
    Friend WithEvents lblIDCompuesto As System.Windows.Forms.Label
    Friend WithEvents txtUnidad As System.Windows.Forms.TextBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents lblIDCompuestoDetalle As System.Windows.Forms.Label
    Friend WithEvents DataGridBusquedaCodigo As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridBusquedaCompuesto As System.Windows.Forms.DataGridView
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents DataGridArticuloCompuesto As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGridCambios As System.Windows.Forms.DataGridView
    Friend WithEvents seleccion As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNOMBRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cUNIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtCosto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCostoSugerido As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ID_COMPUESTODETALLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_ARTICULOCOMPUESTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CAMBIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOMBRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDADINVENTARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_CAMBIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EDITADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ELIMINADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COSTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnRangos As System.Windows.Forms.Button
End Class
