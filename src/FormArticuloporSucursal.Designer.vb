<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormArticuloporSucursal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormArticuloporSucursal))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.DataGridSucursal = New System.Windows.Forms.DataGridView()
        Me.seleccionsucursal = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ID_SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MODIFICADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckTodasSucursales = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ComboArticulo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboSucursal = New System.Windows.Forms.ComboBox()
        Me.DataGridArticulo = New System.Windows.Forms.DataGridView()
        Me.seleccionarticulo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BDART = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MODIFICADOART = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckTodosArticulos = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtArticulo = New System.Windows.Forms.TextBox()
        Me.dtgSucursal = New System.Windows.Forms.DataGridView()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridSucursal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgSucursal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-10, 99)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1524, 5)
        Me.Panel2.TabIndex = 87
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-10, 86)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1524, 13)
        Me.Panel1.TabIndex = 86
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSGuardar, Me.TSEliminar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-12, -5)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip.Size = New System.Drawing.Size(1526, 93)
        Me.ToolStrip.TabIndex = 85
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = CType(resources.GetObject("TSInsertar.Image"), System.Drawing.Image)
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(65, 90)
        Me.TSInsertar.Text = "Alta"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Alta de Registro"
        Me.TSInsertar.Visible = False
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources.Save_as
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(87, 90)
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
        Me.TSEliminar.Size = New System.Drawing.Size(68, 90)
        Me.TSEliminar.Text = "Eliminar"
        Me.TSEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSEliminar.ToolTipText = "Eliminar Registro"
        Me.TSEliminar.Visible = False
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 90)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'DataGridSucursal
        '
        Me.DataGridSucursal.AllowUserToAddRows = False
        Me.DataGridSucursal.AllowUserToDeleteRows = False
        Me.DataGridSucursal.AllowUserToOrderColumns = True
        Me.DataGridSucursal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridSucursal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.seleccionsucursal, Me.ID_SUCURSAL, Me.SUCURSAL, Me.BD, Me.MODIFICADO})
        Me.DataGridSucursal.Location = New System.Drawing.Point(1428, 288)
        Me.DataGridSucursal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridSucursal.Name = "DataGridSucursal"
        Me.DataGridSucursal.RowHeadersVisible = False
        Me.DataGridSucursal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridSucursal.Size = New System.Drawing.Size(645, 617)
        Me.DataGridSucursal.TabIndex = 90
        '
        'seleccionsucursal
        '
        Me.seleccionsucursal.DataPropertyName = "seleccionsucursal"
        Me.seleccionsucursal.HeaderText = ""
        Me.seleccionsucursal.Name = "seleccionsucursal"
        Me.seleccionsucursal.Width = 50
        '
        'ID_SUCURSAL
        '
        Me.ID_SUCURSAL.DataPropertyName = "ID_SUCURSAL"
        Me.ID_SUCURSAL.HeaderText = "ID_SUCURSAL"
        Me.ID_SUCURSAL.Name = "ID_SUCURSAL"
        Me.ID_SUCURSAL.Visible = False
        '
        'SUCURSAL
        '
        Me.SUCURSAL.DataPropertyName = "SUCURSAL"
        Me.SUCURSAL.HeaderText = "SUCURSAL"
        Me.SUCURSAL.Name = "SUCURSAL"
        Me.SUCURSAL.ReadOnly = True
        Me.SUCURSAL.Width = 350
        '
        'BD
        '
        Me.BD.DataPropertyName = "BD"
        Me.BD.HeaderText = "BD"
        Me.BD.Name = "BD"
        Me.BD.Visible = False
        '
        'MODIFICADO
        '
        Me.MODIFICADO.DataPropertyName = "MODIFICADO"
        Me.MODIFICADO.HeaderText = "MODIFICADO"
        Me.MODIFICADO.Name = "MODIFICADO"
        Me.MODIFICADO.Visible = False
        '
        'CheckTodasSucursales
        '
        Me.CheckTodasSucursales.AutoSize = True
        Me.CheckTodasSucursales.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckTodasSucursales.Location = New System.Drawing.Point(1428, 254)
        Me.CheckTodasSucursales.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckTodasSucursales.Name = "CheckTodasSucursales"
        Me.CheckTodasSucursales.Size = New System.Drawing.Size(169, 25)
        Me.CheckTodasSucursales.TabIndex = 91
        Me.CheckTodasSucursales.Text = "Todas las sucursales"
        Me.CheckTodasSucursales.UseVisualStyleBackColor = True
        Me.CheckTodasSucursales.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Location = New System.Drawing.Point(1035, 11)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(174, 65)
        Me.PictureBox1.TabIndex = 88
        Me.PictureBox1.TabStop = False
        '
        'ComboArticulo
        '
        Me.ComboArticulo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboArticulo.FormattingEnabled = True
        Me.ComboArticulo.Location = New System.Drawing.Point(1428, 186)
        Me.ComboArticulo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ComboArticulo.Name = "ComboArticulo"
        Me.ComboArticulo.Size = New System.Drawing.Size(643, 29)
        Me.ComboArticulo.TabIndex = 92
        Me.ComboArticulo.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1422, 147)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 21)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "Elegir Articulo:"
        Me.Label1.Visible = False
        '
        'ComboSucursal
        '
        Me.ComboSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboSucursal.FormattingEnabled = True
        Me.ComboSucursal.Location = New System.Drawing.Point(18, 114)
        Me.ComboSucursal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ComboSucursal.Name = "ComboSucursal"
        Me.ComboSucursal.Size = New System.Drawing.Size(674, 29)
        Me.ComboSucursal.TabIndex = 96
        Me.ComboSucursal.Visible = False
        '
        'DataGridArticulo
        '
        Me.DataGridArticulo.AllowUserToAddRows = False
        Me.DataGridArticulo.AllowUserToDeleteRows = False
        Me.DataGridArticulo.AllowUserToOrderColumns = True
        Me.DataGridArticulo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridArticulo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.seleccionarticulo, Me.ID_ARTICULO, Me.ARTICULO, Me.BDART, Me.MODIFICADOART})
        Me.DataGridArticulo.Location = New System.Drawing.Point(-2, 288)
        Me.DataGridArticulo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridArticulo.Name = "DataGridArticulo"
        Me.DataGridArticulo.RowHeadersVisible = False
        Me.DataGridArticulo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridArticulo.Size = New System.Drawing.Size(716, 651)
        Me.DataGridArticulo.TabIndex = 94
        Me.DataGridArticulo.Visible = False
        '
        'seleccionarticulo
        '
        Me.seleccionarticulo.DataPropertyName = "seleccionarticulo"
        Me.seleccionarticulo.HeaderText = ""
        Me.seleccionarticulo.Name = "seleccionarticulo"
        Me.seleccionarticulo.Width = 50
        '
        'ID_ARTICULO
        '
        Me.ID_ARTICULO.DataPropertyName = "ID_ARTICULO"
        Me.ID_ARTICULO.HeaderText = "ID_ARTICULO"
        Me.ID_ARTICULO.Name = "ID_ARTICULO"
        Me.ID_ARTICULO.Visible = False
        '
        'ARTICULO
        '
        Me.ARTICULO.DataPropertyName = "ARTICULO"
        Me.ARTICULO.HeaderText = "ARTICULO"
        Me.ARTICULO.Name = "ARTICULO"
        Me.ARTICULO.ReadOnly = True
        Me.ARTICULO.Width = 400
        '
        'BDART
        '
        Me.BDART.DataPropertyName = "BD"
        Me.BDART.HeaderText = "BD"
        Me.BDART.Name = "BDART"
        Me.BDART.Visible = False
        '
        'MODIFICADOART
        '
        Me.MODIFICADOART.DataPropertyName = "MODIFICADO"
        Me.MODIFICADOART.HeaderText = "MODIFICADO"
        Me.MODIFICADOART.Name = "MODIFICADOART"
        Me.MODIFICADOART.Visible = False
        '
        'CheckTodosArticulos
        '
        Me.CheckTodosArticulos.AutoSize = True
        Me.CheckTodosArticulos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckTodosArticulos.Location = New System.Drawing.Point(18, 249)
        Me.CheckTodosArticulos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CheckTodosArticulos.Name = "CheckTodosArticulos"
        Me.CheckTodosArticulos.Size = New System.Drawing.Size(158, 25)
        Me.CheckTodosArticulos.TabIndex = 95
        Me.CheckTodosArticulos.Text = "Todos los articulos"
        Me.CheckTodosArticulos.UseVisualStyleBackColor = True
        Me.CheckTodosArticulos.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 114)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 21)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "Nombre Articulo:"
        '
        'txtArticulo
        '
        Me.txtArticulo.Location = New System.Drawing.Point(161, 111)
        Me.txtArticulo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(177, 29)
        Me.txtArticulo.TabIndex = 153
        '
        'dtgSucursal
        '
        Me.dtgSucursal.AllowUserToAddRows = False
        Me.dtgSucursal.AllowUserToDeleteRows = False
        Me.dtgSucursal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtgSucursal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgSucursal.Location = New System.Drawing.Point(-2, 146)
        Me.dtgSucursal.Name = "dtgSucursal"
        Me.dtgSucursal.RowHeadersVisible = False
        Me.dtgSucursal.RowTemplate.DividerHeight = 2
        Me.dtgSucursal.RowTemplate.Height = 35
        Me.dtgSucursal.Size = New System.Drawing.Size(1224, 436)
        Me.dtgSucursal.TabIndex = 155
        '
        'FormArticuloporSucursal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1222, 594)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtgSucursal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtArticulo)
        Me.Controls.Add(Me.ComboSucursal)
        Me.Controls.Add(Me.DataGridArticulo)
        Me.Controls.Add(Me.CheckTodosArticulos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboArticulo)
        Me.Controls.Add(Me.DataGridSucursal)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.CheckTodasSucursales)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormArticuloporSucursal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Articulo por Sucursal"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridSucursal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgSucursal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridSucursal As System.Windows.Forms.DataGridView
    Friend WithEvents CheckTodasSucursales As System.Windows.Forms.CheckBox
    Friend WithEvents ComboArticulo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents seleccionsucursal As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ID_SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFICADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridArticulo As System.Windows.Forms.DataGridView
    Friend WithEvents CheckTodosArticulos As System.Windows.Forms.CheckBox
    Friend WithEvents seleccionarticulo As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BDART As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFICADOART As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtArticulo As System.Windows.Forms.TextBox
    Friend WithEvents dtgSucursal As System.Windows.Forms.DataGridView
End Class
