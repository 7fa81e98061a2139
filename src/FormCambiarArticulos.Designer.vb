<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCambiarArticulos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCambiarArticulos))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripInsertar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripGuardar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExcel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSalir = New System.Windows.Forms.ToolStripButton()
        Me.DataGridMateriaPrima = New System.Windows.Forms.DataGridView()
        Me.RadioArticulosVenta = New System.Windows.Forms.RadioButton()
        Me.RadioMateriaPrima = New System.Windows.Forms.RadioButton()
        Me.DataGridArticulosVenta = New System.Windows.Forms.DataGridView()
        Me.ID_ARTICULOVENTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ARTICULOVENTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COSTOVENTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PRECIOVENTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PUNTOS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MODIFICADOVENTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADVENTA = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.FAMILIA = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.TIPOINVENTARIOVENTA = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COSTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MODIFICADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDAD = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.LINEA = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.TIPOINVENTARIO = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.IVA = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.TIPOARTICULO = New System.Windows.Forms.DataGridViewComboBoxColumn()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridMateriaPrima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridArticulosVenta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Location = New System.Drawing.Point(788, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(166, 65)
        Me.PictureBox1.TabIndex = 124
        Me.PictureBox1.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Yellow
        Me.Panel6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel6.Location = New System.Drawing.Point(-3, 96)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(970, 5)
        Me.Panel6.TabIndex = 122
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-3, 96)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(970, 5)
        Me.Panel2.TabIndex = 123
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Navy
        Me.Panel5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel5.Location = New System.Drawing.Point(-3, 84)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(970, 13)
        Me.Panel5.TabIndex = 120
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-3, 84)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(970, 13)
        Me.Panel1.TabIndex = 121
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSGuardar, Me.TSEliminar, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(-6, 1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(973, 96)
        Me.ToolStrip1.TabIndex = 118
        Me.ToolStrip1.Text = "ToolStrip"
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
        Me.TSInsertar.ToolTipText = "Alta Registro"
        Me.TSInsertar.Visible = False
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
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripInsertar, Me.ToolStripGuardar, Me.ToolStripEliminar, Me.ToolStripExcel, Me.ToolStripSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-6, 1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(973, 96)
        Me.ToolStrip.TabIndex = 119
        Me.ToolStrip.Text = "ToolStrip"
        '
        'ToolStripInsertar
        '
        Me.ToolStripInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripInsertar.Image = CType(resources.GetObject("ToolStripInsertar.Image"), System.Drawing.Image)
        Me.ToolStripInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripInsertar.Name = "ToolStripInsertar"
        Me.ToolStripInsertar.Size = New System.Drawing.Size(65, 93)
        Me.ToolStripInsertar.Text = "Insertar"
        Me.ToolStripInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripInsertar.ToolTipText = "Modificar Area"
        '
        'ToolStripGuardar
        '
        Me.ToolStripGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripGuardar.Image = My.Resources.Resources.floppy
        Me.ToolStripGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripGuardar.Name = "ToolStripGuardar"
        Me.ToolStripGuardar.Size = New System.Drawing.Size(68, 93)
        Me.ToolStripGuardar.Text = "Guardar"
        Me.ToolStripGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripGuardar.ToolTipText = "Guardar Area"
        '
        'ToolStripEliminar
        '
        Me.ToolStripEliminar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEliminar.Image = My.Resources.Resources.delete
        Me.ToolStripEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripEliminar.Name = "ToolStripEliminar"
        Me.ToolStripEliminar.Size = New System.Drawing.Size(68, 93)
        Me.ToolStripEliminar.Text = "Eliminar"
        Me.ToolStripEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripEliminar.ToolTipText = "Eliminar Area"
        '
        'ToolStripExcel
        '
        Me.ToolStripExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripExcel.Image = CType(resources.GetObject("ToolStripExcel.Image"), System.Drawing.Image)
        Me.ToolStripExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExcel.Name = "ToolStripExcel"
        Me.ToolStripExcel.Size = New System.Drawing.Size(69, 93)
        Me.ToolStripExcel.Text = "Excel"
        Me.ToolStripExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripExcel.ToolTipText = "Exportar información en pantalla a Excel"
        '
        'ToolStripSalir
        '
        Me.ToolStripSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripSalir.Image = My.Resources.Resources.salir
        Me.ToolStripSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSalir.Name = "ToolStripSalir"
        Me.ToolStripSalir.Size = New System.Drawing.Size(68, 93)
        Me.ToolStripSalir.Text = "Salir"
        Me.ToolStripSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripSalir.ToolTipText = "Salir de Ventana"
        '
        'DataGridMateriaPrima
        '
        Me.DataGridMateriaPrima.AllowUserToAddRows = False
        Me.DataGridMateriaPrima.AllowUserToDeleteRows = False
        Me.DataGridMateriaPrima.AllowUserToOrderColumns = True
        Me.DataGridMateriaPrima.AllowUserToResizeColumns = False
        Me.DataGridMateriaPrima.AllowUserToResizeRows = False
        Me.DataGridMateriaPrima.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridMateriaPrima.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_ARTICULO, Me.ARTICULO, Me.COSTO, Me.MODIFICADO, Me.UNIDAD, Me.LINEA, Me.TIPOINVENTARIO, Me.IVA, Me.TIPOARTICULO})
        Me.DataGridMateriaPrima.Location = New System.Drawing.Point(-1, 129)
        Me.DataGridMateriaPrima.Name = "DataGridMateriaPrima"
        Me.DataGridMateriaPrima.RowHeadersVisible = False
        Me.DataGridMateriaPrima.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridMateriaPrima.Size = New System.Drawing.Size(968, 494)
        Me.DataGridMateriaPrima.TabIndex = 125
        '
        'RadioArticulosVenta
        '
        Me.RadioArticulosVenta.AutoSize = True
        Me.RadioArticulosVenta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioArticulosVenta.Location = New System.Drawing.Point(144, 107)
        Me.RadioArticulosVenta.Name = "RadioArticulosVenta"
        Me.RadioArticulosVenta.Size = New System.Drawing.Size(154, 25)
        Me.RadioArticulosVenta.TabIndex = 126
        Me.RadioArticulosVenta.Text = "Articulos de Venta"
        Me.RadioArticulosVenta.UseVisualStyleBackColor = True
        '
        'RadioMateriaPrima
        '
        Me.RadioMateriaPrima.AutoSize = True
        Me.RadioMateriaPrima.Checked = True
        Me.RadioMateriaPrima.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioMateriaPrima.Location = New System.Drawing.Point(12, 107)
        Me.RadioMateriaPrima.Name = "RadioMateriaPrima"
        Me.RadioMateriaPrima.Size = New System.Drawing.Size(126, 25)
        Me.RadioMateriaPrima.TabIndex = 127
        Me.RadioMateriaPrima.TabStop = True
        Me.RadioMateriaPrima.Text = "Materia Prima"
        Me.RadioMateriaPrima.UseVisualStyleBackColor = True
        '
        'DataGridArticulosVenta
        '
        Me.DataGridArticulosVenta.AllowUserToAddRows = False
        Me.DataGridArticulosVenta.AllowUserToDeleteRows = False
        Me.DataGridArticulosVenta.AllowUserToOrderColumns = True
        Me.DataGridArticulosVenta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridArticulosVenta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_ARTICULOVENTA, Me.ARTICULOVENTA, Me.COSTOVENTA, Me.PRECIOVENTA, Me.PUNTOS, Me.MODIFICADOVENTA, Me.UNIDADVENTA, Me.FAMILIA, Me.TIPOINVENTARIOVENTA})
        Me.DataGridArticulosVenta.Location = New System.Drawing.Point(-1, 129)
        Me.DataGridArticulosVenta.Name = "DataGridArticulosVenta"
        Me.DataGridArticulosVenta.RowHeadersVisible = False
        Me.DataGridArticulosVenta.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridArticulosVenta.Size = New System.Drawing.Size(968, 494)
        Me.DataGridArticulosVenta.TabIndex = 128
        '
        'ID_ARTICULOVENTA
        '
        Me.ID_ARTICULOVENTA.DataPropertyName = "ID_ARTICULO"
        Me.ID_ARTICULOVENTA.HeaderText = "ID_ARTICULO"
        Me.ID_ARTICULOVENTA.Name = "ID_ARTICULOVENTA"
        Me.ID_ARTICULOVENTA.ReadOnly = True
        Me.ID_ARTICULOVENTA.Visible = False
        '
        'ARTICULOVENTA
        '
        Me.ARTICULOVENTA.DataPropertyName = "NOMBRE"
        Me.ARTICULOVENTA.HeaderText = "ARTICULO"
        Me.ARTICULOVENTA.Name = "ARTICULOVENTA"
        Me.ARTICULOVENTA.ReadOnly = True
        Me.ARTICULOVENTA.Width = 250
        '
        'COSTOVENTA
        '
        Me.COSTOVENTA.DataPropertyName = "COSTO"
        Me.COSTOVENTA.HeaderText = "COSTO"
        Me.COSTOVENTA.Name = "COSTOVENTA"
        Me.COSTOVENTA.Width = 80
        '
        'PRECIOVENTA
        '
        Me.PRECIOVENTA.DataPropertyName = "PRECIOVENTA"
        Me.PRECIOVENTA.HeaderText = "PRECIO"
        Me.PRECIOVENTA.Name = "PRECIOVENTA"
        Me.PRECIOVENTA.Width = 80
        '
        'PUNTOS
        '
        Me.PUNTOS.DataPropertyName = "PUNTOS"
        Me.PUNTOS.HeaderText = "PUNTOS"
        Me.PUNTOS.Name = "PUNTOS"
        Me.PUNTOS.Width = 80
        '
        'MODIFICADOVENTA
        '
        Me.MODIFICADOVENTA.DataPropertyName = "MODIFICADOVENTA"
        Me.MODIFICADOVENTA.HeaderText = "MODIFICADOVENTA"
        Me.MODIFICADOVENTA.Name = "MODIFICADOVENTA"
        '
        'UNIDADVENTA
        '
        Me.UNIDADVENTA.DataPropertyName = "UNIDADMATERIAPRIMA"
        Me.UNIDADVENTA.HeaderText = "UNIDAD"
        Me.UNIDADVENTA.Name = "UNIDADVENTA"
        Me.UNIDADVENTA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UNIDADVENTA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.UNIDADVENTA.Width = 90
        '
        'FAMILIA
        '
        Me.FAMILIA.DataPropertyName = "FAMILIA"
        Me.FAMILIA.HeaderText = "FAMILIA"
        Me.FAMILIA.Name = "FAMILIA"
        Me.FAMILIA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FAMILIA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.FAMILIA.Width = 150
        '
        'TIPOINVENTARIOVENTA
        '
        Me.TIPOINVENTARIOVENTA.DataPropertyName = "TIPOINVENTARIOVENTA"
        Me.TIPOINVENTARIOVENTA.HeaderText = "TIPOINVENTARIOVENTA"
        Me.TIPOINVENTARIOVENTA.Name = "TIPOINVENTARIOVENTA"
        Me.TIPOINVENTARIOVENTA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TIPOINVENTARIOVENTA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ID_ARTICULO
        '
        Me.ID_ARTICULO.DataPropertyName = "ID_ARTICULO"
        Me.ID_ARTICULO.HeaderText = "ID_ARTICULO"
        Me.ID_ARTICULO.Name = "ID_ARTICULO"
        Me.ID_ARTICULO.ReadOnly = True
        Me.ID_ARTICULO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ID_ARTICULO.Visible = False
        '
        'ARTICULO
        '
        Me.ARTICULO.DataPropertyName = "NOMBRE"
        Me.ARTICULO.HeaderText = "ARTICULO"
        Me.ARTICULO.Name = "ARTICULO"
        Me.ARTICULO.ReadOnly = True
        Me.ARTICULO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ARTICULO.Width = 250
        '
        'COSTO
        '
        Me.COSTO.DataPropertyName = "COSTO"
        Me.COSTO.HeaderText = "COSTO"
        Me.COSTO.Name = "COSTO"
        Me.COSTO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.COSTO.Width = 70
        '
        'MODIFICADO
        '
        Me.MODIFICADO.DataPropertyName = "MODIFICADO"
        Me.MODIFICADO.HeaderText = "MODIFICADO"
        Me.MODIFICADO.Name = "MODIFICADO"
        Me.MODIFICADO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MODIFICADO.Width = 50
        '
        'UNIDAD
        '
        Me.UNIDAD.DataPropertyName = "UNIDAD"
        Me.UNIDAD.HeaderText = "UNIDAD"
        Me.UNIDAD.Name = "UNIDAD"
        Me.UNIDAD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UNIDAD.Width = 90
        '
        'LINEA
        '
        Me.LINEA.DataPropertyName = "LINEA"
        Me.LINEA.HeaderText = "LINEA"
        Me.LINEA.Name = "LINEA"
        Me.LINEA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LINEA.Width = 150
        '
        'TIPOINVENTARIO
        '
        Me.TIPOINVENTARIO.DataPropertyName = "TIPOINVENTARIO"
        Me.TIPOINVENTARIO.HeaderText = "TIPOINVENTARIO"
        Me.TIPOINVENTARIO.Name = "TIPOINVENTARIO"
        Me.TIPOINVENTARIO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TIPOINVENTARIO.Width = 150
        '
        'IVA
        '
        Me.IVA.DataPropertyName = "IVA"
        Me.IVA.HeaderText = "IVA"
        Me.IVA.Name = "IVA"
        '
        'TIPOARTICULO
        '
        Me.TIPOARTICULO.DataPropertyName = "TIPOARTICULO"
        Me.TIPOARTICULO.HeaderText = "TIPOARTICULO"
        Me.TIPOARTICULO.Name = "TIPOARTICULO"
        Me.TIPOARTICULO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TIPOARTICULO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'FormCambiarArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(966, 624)
        Me.ControlBox = False
        Me.Controls.Add(Me.DataGridMateriaPrima)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DataGridArticulosVenta)
        Me.Controls.Add(Me.RadioArticulosVenta)
        Me.Controls.Add(Me.RadioMateriaPrima)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormCambiarArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modificar Articulos"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridMateriaPrima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridArticulosVenta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridMateriaPrima As System.Windows.Forms.DataGridView
    Friend WithEvents RadioArticulosVenta As System.Windows.Forms.RadioButton
    Friend WithEvents RadioMateriaPrima As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridArticulosVenta As System.Windows.Forms.DataGridView
    Friend WithEvents ID_ARTICULOVENTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ARTICULOVENTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COSTOVENTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PRECIOVENTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PUNTOS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFICADOVENTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDADVENTA As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents FAMILIA As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents TIPOINVENTARIOVENTA As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COSTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFICADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDAD As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents LINEA As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents TIPOINVENTARIO As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents IVA As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents TIPOARTICULO As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
