<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCobroFaltantes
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
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCobroFaltantes))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTotalFaltante = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.checkTodos = New System.Windows.Forms.CheckBox()
        Me.gridFaltantes = New System.Windows.Forms.DataGridView()
        Me.check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.id_faltante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.faltante = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.observacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmbFiltroSucursal = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSCobrar = New System.Windows.Forms.ToolStripButton()
        Me.TSLimpiar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.txtDetalle = New System.Windows.Forms.RichTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fechaCobro = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.checkSucursal = New System.Windows.Forms.CheckBox()
        Me.btnLimpiarDetalle = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gridFaltantes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTotalFaltante)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.checkTodos)
        Me.GroupBox1.Controls.Add(Me.gridFaltantes)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 224)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(989, 481)
        Me.GroupBox1.TabIndex = 195
        Me.GroupBox1.TabStop = False
        '
        'txtTotalFaltante
        '
        Me.txtTotalFaltante.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotalFaltante.Location = New System.Drawing.Point(866, 19)
        Me.txtTotalFaltante.MaxLength = 10
        Me.txtTotalFaltante.Name = "txtTotalFaltante"
        Me.txtTotalFaltante.Size = New System.Drawing.Size(110, 29)
        Me.txtTotalFaltante.TabIndex = 192
        Me.txtTotalFaltante.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(722, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 21)
        Me.Label7.TabIndex = 193
        Me.Label7.Text = "Total de Faltante $:"
        '
        'checkTodos
        '
        Me.checkTodos.AutoSize = True
        Me.checkTodos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkTodos.Location = New System.Drawing.Point(13, 22)
        Me.checkTodos.Name = "checkTodos"
        Me.checkTodos.Size = New System.Drawing.Size(134, 21)
        Me.checkTodos.TabIndex = 1
        Me.checkTodos.Text = "Seleccionar Todos"
        Me.checkTodos.UseVisualStyleBackColor = True
        '
        'gridFaltantes
        '
        Me.gridFaltantes.AllowUserToAddRows = False
        Me.gridFaltantes.AllowUserToDeleteRows = False
        Me.gridFaltantes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridFaltantes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridFaltantes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.check, Me.id_faltante, Me.id_sucursal, Me.faltante, Me.nombre, Me.sucursal, Me.tipo, Me.Fecha, Me.observacion})
        Me.gridFaltantes.Location = New System.Drawing.Point(9, 54)
        Me.gridFaltantes.MultiSelect = False
        Me.gridFaltantes.Name = "gridFaltantes"
        Me.gridFaltantes.ReadOnly = True
        Me.gridFaltantes.RowHeadersVisible = False
        Me.gridFaltantes.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.gridFaltantes.RowTemplate.Height = 30
        Me.gridFaltantes.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridFaltantes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridFaltantes.Size = New System.Drawing.Size(974, 420)
        Me.gridFaltantes.TabIndex = 0
        '
        'check
        '
        Me.check.HeaderText = ""
        Me.check.Name = "check"
        Me.check.ReadOnly = True
        Me.check.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.check.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.check.Width = 50
        '
        'id_faltante
        '
        Me.id_faltante.HeaderText = "id_faltante"
        Me.id_faltante.Name = "id_faltante"
        Me.id_faltante.ReadOnly = True
        Me.id_faltante.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.id_faltante.Visible = False
        '
        'id_sucursal
        '
        Me.id_sucursal.HeaderText = "id_sucursal"
        Me.id_sucursal.Name = "id_sucursal"
        Me.id_sucursal.ReadOnly = True
        Me.id_sucursal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.id_sucursal.Visible = False
        '
        'faltante
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "C2"
        DataGridViewCellStyle24.NullValue = "0"
        Me.faltante.DefaultCellStyle = DataGridViewCellStyle24
        Me.faltante.HeaderText = "Faltante"
        Me.faltante.Name = "faltante"
        Me.faltante.ReadOnly = True
        Me.faltante.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'nombre
        '
        Me.nombre.HeaderText = "Nombre"
        Me.nombre.Name = "nombre"
        Me.nombre.ReadOnly = True
        Me.nombre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.nombre.Width = 250
        '
        'sucursal
        '
        Me.sucursal.HeaderText = "Sucursal"
        Me.sucursal.Name = "sucursal"
        Me.sucursal.ReadOnly = True
        Me.sucursal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.sucursal.Width = 150
        '
        'tipo
        '
        Me.tipo.HeaderText = "Tipo"
        Me.tipo.Name = "tipo"
        Me.tipo.ReadOnly = True
        Me.tipo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.tipo.Width = 70
        '
        'Fecha
        '
        Me.Fecha.HeaderText = "Fecha"
        Me.Fecha.Name = "Fecha"
        Me.Fecha.ReadOnly = True
        Me.Fecha.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'observacion
        '
        Me.observacion.HeaderText = "Observación"
        Me.observacion.Name = "observacion"
        Me.observacion.ReadOnly = True
        Me.observacion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.observacion.Width = 250
        '
        'cmbFiltroSucursal
        '
        Me.cmbFiltroSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroSucursal.Enabled = False
        Me.cmbFiltroSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFiltroSucursal.FormattingEnabled = True
        Me.cmbFiltroSucursal.Location = New System.Drawing.Point(592, 121)
        Me.cmbFiltroSucursal.Name = "cmbFiltroSucursal"
        Me.cmbFiltroSucursal.Size = New System.Drawing.Size(257, 29)
        Me.cmbFiltroSucursal.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(2, 103)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, 6)
        Me.Panel2.TabIndex = 198
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(2, 96)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 7)
        Me.Panel1.TabIndex = 197
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSCobrar, Me.TSLimpiar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip.Size = New System.Drawing.Size(1002, 92)
        Me.ToolStrip.TabIndex = 196
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSCobrar
        '
        Me.TSCobrar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSCobrar.Image = My.Resources.Resources.button_ok
        Me.TSCobrar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSCobrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCobrar.Margin = New System.Windows.Forms.Padding(0, 1, 15, 2)
        Me.TSCobrar.Name = "TSCobrar"
        Me.TSCobrar.Size = New System.Drawing.Size(80, 89)
        Me.TSCobrar.Text = "Cobrar (F1)"
        Me.TSCobrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSCobrar.ToolTipText = "Cobramos el Faltante"
        '
        'TSLimpiar
        '
        Me.TSLimpiar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSLimpiar.Image = My.Resources.Resources.clear
        Me.TSLimpiar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSLimpiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLimpiar.Margin = New System.Windows.Forms.Padding(0, 1, 15, 2)
        Me.TSLimpiar.Name = "TSLimpiar"
        Me.TSLimpiar.Size = New System.Drawing.Size(83, 89)
        Me.TSLimpiar.Text = "Limpiar (F4)"
        Me.TSLimpiar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSLimpiar.ToolTipText = "Cancelar Faltante"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.logout_icon
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 89)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'txtDetalle
        '
        Me.txtDetalle.Location = New System.Drawing.Point(85, 161)
        Me.txtDetalle.MaxLength = 250
        Me.txtDetalle.Name = "txtDetalle"
        Me.txtDetalle.Size = New System.Drawing.Size(764, 52)
        Me.txtDetalle.TabIndex = 201
        Me.txtDetalle.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 162)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 21)
        Me.Label4.TabIndex = 203
        Me.Label4.Text = "Detalle:"
        '
        'fechaCobro
        '
        Me.fechaCobro.Location = New System.Drawing.Point(88, 121)
        Me.fechaCobro.Name = "fechaCobro"
        Me.fechaCobro.Size = New System.Drawing.Size(316, 29)
        Me.fechaCobro.TabIndex = 200
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 123)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 21)
        Me.Label1.TabIndex = 202
        Me.Label1.Text = "Fecha:"
        '
        'checkSucursal
        '
        Me.checkSucursal.AutoSize = True
        Me.checkSucursal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkSucursal.Location = New System.Drawing.Point(453, 125)
        Me.checkSucursal.Name = "checkSucursal"
        Me.checkSucursal.Size = New System.Drawing.Size(139, 21)
        Me.checkSucursal.TabIndex = 191
        Me.checkSucursal.Text = "Filtrar por sucursal:"
        Me.checkSucursal.UseVisualStyleBackColor = True
        '
        'btnLimpiarDetalle
        '
        Me.btnLimpiarDetalle.BackColor = System.Drawing.Color.White
        Me.btnLimpiarDetalle.Image = My.Resources.Resources.clean
        Me.btnLimpiarDetalle.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLimpiarDetalle.Location = New System.Drawing.Point(857, 161)
        Me.btnLimpiarDetalle.Name = "btnLimpiarDetalle"
        Me.btnLimpiarDetalle.Size = New System.Drawing.Size(105, 54)
        Me.btnLimpiarDetalle.TabIndex = 204
        Me.btnLimpiarDetalle.Text = "Limpiar Detalle"
        Me.btnLimpiarDetalle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLimpiarDetalle.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(874, 2)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(130, 96)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 199
        Me.PictureBox2.TabStop = False
        '
        'FormCobroFaltantes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 708)
        Me.Controls.Add(Me.btnLimpiarDetalle)
        Me.Controls.Add(Me.txtDetalle)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.checkSucursal)
        Me.Controls.Add(Me.fechaCobro)
        Me.Controls.Add(Me.cmbFiltroSucursal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormCobroFaltantes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cobro de Faltantes de Sucursal"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.gridFaltantes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalFaltante As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbFiltroSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents checkTodos As System.Windows.Forms.CheckBox
    Friend WithEvents gridFaltantes As System.Windows.Forms.DataGridView
    Friend WithEvents check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents id_faltante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents faltante As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents observacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSCobrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSLimpiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtDetalle As System.Windows.Forms.RichTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fechaCobro As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents checkSucursal As System.Windows.Forms.CheckBox
    Friend WithEvents btnLimpiarDetalle As System.Windows.Forms.Button
End Class
