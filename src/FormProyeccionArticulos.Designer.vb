<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormProyeccionArticulos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormProyeccionArticulos))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSReporte = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.fechaProyeccion = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.gridProyeccion = New System.Windows.Forms.DataGridView()
        Me.id_sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.proyeccion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.porcentaje30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.porcentaje50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.porcentaje20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fecha2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtArticulo = New System.Windows.Forms.TextBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.lbIDArticulo = New System.Windows.Forms.TextBox()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.panelDias = New System.Windows.Forms.Panel()
        Me.checkDias = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnDias = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fecha1 = New System.Windows.Forms.DateTimePicker()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.gridProyeccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelDias.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(2, 95)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1006, 5)
        Me.Panel2.TabIndex = 186
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(1, 88)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1010, 7)
        Me.Panel1.TabIndex = 185
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(882, 1)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(124, 89)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 187
        Me.PictureBox2.TabStop = False
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSReporte, Me.TSGuardar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(2, 1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip.Size = New System.Drawing.Size(1009, 89)
        Me.ToolStrip.TabIndex = 184
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSReporte
        '
        Me.TSReporte.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSReporte.Image = My.Resources.Resources.GRAFICO
        Me.TSReporte.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSReporte.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSReporte.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSReporte.Name = "TSReporte"
        Me.TSReporte.Size = New System.Drawing.Size(68, 86)
        Me.TSReporte.Text = "Generar"
        Me.TSReporte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSReporte.ToolTipText = "Generar Información de ventas"
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources._1390967628_save
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(68, 86)
        Me.TSGuardar.Text = "Guardar"
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Guardar"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 86)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 177)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(581, 523)
        Me.GroupBox1.TabIndex = 188
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ventas "
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Location = New System.Drawing.Point(8, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(567, 489)
        Me.TabControl1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.fechaProyeccion)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.gridProyeccion)
        Me.GroupBox2.Location = New System.Drawing.Point(595, 177)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(407, 523)
        Me.GroupBox2.TabIndex = 189
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Proyecciones"
        '
        'fechaProyeccion
        '
        Me.fechaProyeccion.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fechaProyeccion.Location = New System.Drawing.Point(270, 21)
        Me.fechaProyeccion.Name = "fechaProyeccion"
        Me.fechaProyeccion.Size = New System.Drawing.Size(130, 29)
        Me.fechaProyeccion.TabIndex = 193
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(129, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(137, 21)
        Me.Label6.TabIndex = 192
        Me.Label6.Text = "Día de proyección:"
        '
        'gridProyeccion
        '
        Me.gridProyeccion.AllowUserToAddRows = False
        Me.gridProyeccion.AllowUserToDeleteRows = False
        Me.gridProyeccion.AllowUserToResizeRows = False
        Me.gridProyeccion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridProyeccion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridProyeccion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id_sucursal, Me.sucursal, Me.clave, Me.proyeccion, Me.porcentaje30, Me.porcentaje50, Me.porcentaje20})
        Me.gridProyeccion.Location = New System.Drawing.Point(7, 54)
        Me.gridProyeccion.Name = "gridProyeccion"
        Me.gridProyeccion.RowHeadersVisible = False
        Me.gridProyeccion.RowTemplate.Height = 30
        Me.gridProyeccion.Size = New System.Drawing.Size(394, 462)
        Me.gridProyeccion.TabIndex = 0
        '
        'id_sucursal
        '
        Me.id_sucursal.DataPropertyName = "id_sucursal"
        Me.id_sucursal.Frozen = True
        Me.id_sucursal.HeaderText = "id_sucursal"
        Me.id_sucursal.Name = "id_sucursal"
        Me.id_sucursal.ReadOnly = True
        Me.id_sucursal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.id_sucursal.Visible = False
        '
        'sucursal
        '
        Me.sucursal.DataPropertyName = "sucursal"
        Me.sucursal.Frozen = True
        Me.sucursal.HeaderText = "Sucursal"
        Me.sucursal.Name = "sucursal"
        Me.sucursal.ReadOnly = True
        Me.sucursal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.sucursal.Visible = False
        '
        'clave
        '
        Me.clave.DataPropertyName = "clave"
        Me.clave.Frozen = True
        Me.clave.HeaderText = "Sucursales"
        Me.clave.Name = "clave"
        Me.clave.ReadOnly = True
        Me.clave.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'proyeccion
        '
        Me.proyeccion.DataPropertyName = "proyeccion"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.proyeccion.DefaultCellStyle = DataGridViewCellStyle7
        Me.proyeccion.Frozen = True
        Me.proyeccion.HeaderText = "Proyección"
        Me.proyeccion.Name = "proyeccion"
        Me.proyeccion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.proyeccion.Width = 90
        '
        'porcentaje30
        '
        Me.porcentaje30.DataPropertyName = "porcentaje30"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.porcentaje30.DefaultCellStyle = DataGridViewCellStyle8
        Me.porcentaje30.HeaderText = "30%"
        Me.porcentaje30.Name = "porcentaje30"
        Me.porcentaje30.ReadOnly = True
        Me.porcentaje30.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.porcentaje30.Width = 60
        '
        'porcentaje50
        '
        Me.porcentaje50.DataPropertyName = "porcentaje50"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.porcentaje50.DefaultCellStyle = DataGridViewCellStyle9
        Me.porcentaje50.HeaderText = "50%"
        Me.porcentaje50.Name = "porcentaje50"
        Me.porcentaje50.ReadOnly = True
        Me.porcentaje50.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.porcentaje50.Width = 60
        '
        'porcentaje20
        '
        Me.porcentaje20.DataPropertyName = "porcentaje20"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.porcentaje20.DefaultCellStyle = DataGridViewCellStyle10
        Me.porcentaje20.HeaderText = "20%"
        Me.porcentaje20.Name = "porcentaje20"
        Me.porcentaje20.ReadOnly = True
        Me.porcentaje20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.porcentaje20.Width = 60
        '
        'fecha2
        '
        Me.fecha2.Location = New System.Drawing.Point(102, 141)
        Me.fecha2.Name = "fecha2"
        Me.fecha2.Size = New System.Drawing.Size(284, 29)
        Me.fecha2.TabIndex = 193
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(74, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 21)
        Me.Label2.TabIndex = 192
        Me.Label2.Text = "al:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(399, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 21)
        Me.Label3.TabIndex = 195
        Me.Label3.Text = "Artículo:"
        '
        'txtArticulo
        '
        Me.txtArticulo.Location = New System.Drawing.Point(469, 143)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(441, 29)
        Me.txtArticulo.TabIndex = 196
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(916, 141)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(45, 31)
        Me.btnBuscar.TabIndex = 198
        Me.btnBuscar.TabStop = False
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'lbIDArticulo
        '
        Me.lbIDArticulo.Location = New System.Drawing.Point(469, 143)
        Me.lbIDArticulo.Name = "lbIDArticulo"
        Me.lbIDArticulo.Size = New System.Drawing.Size(49, 29)
        Me.lbIDArticulo.TabIndex = 199
        '
        'cmbSucursal
        '
        Me.cmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursal.FormattingEnabled = True
        Me.cmbSucursal.Location = New System.Drawing.Point(725, 106)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(236, 29)
        Me.cmbSucursal.TabIndex = 200
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 21
        Me.ListBox1.Location = New System.Drawing.Point(6, 41)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ListBox1.Size = New System.Drawing.Size(220, 193)
        Me.ListBox1.TabIndex = 201
        '
        'panelDias
        '
        Me.panelDias.BackColor = System.Drawing.Color.LightSkyBlue
        Me.panelDias.Controls.Add(Me.checkDias)
        Me.panelDias.Controls.Add(Me.PictureBox1)
        Me.panelDias.Controls.Add(Me.ListBox1)
        Me.panelDias.Location = New System.Drawing.Point(403, 108)
        Me.panelDias.Name = "panelDias"
        Me.panelDias.Size = New System.Drawing.Size(232, 243)
        Me.panelDias.TabIndex = 203
        Me.panelDias.Visible = False
        '
        'checkDias
        '
        Me.checkDias.AutoSize = True
        Me.checkDias.Location = New System.Drawing.Point(11, 11)
        Me.checkDias.Name = "checkDias"
        Me.checkDias.Size = New System.Drawing.Size(125, 25)
        Me.checkDias.TabIndex = 203
        Me.checkDias.Text = "Todos los días"
        Me.checkDias.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.cancel1
        Me.PictureBox1.Location = New System.Drawing.Point(193, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(35, 35)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 202
        Me.PictureBox1.TabStop = False
        '
        'btnDias
        '
        Me.btnDias.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDias.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDias.Location = New System.Drawing.Point(403, 106)
        Me.btnDias.Name = "btnDias"
        Me.btnDias.Size = New System.Drawing.Size(232, 31)
        Me.btnDias.TabIndex = 204
        Me.btnDias.TabStop = False
        Me.btnDias.Text = "Selecciona día de la semana"
        Me.btnDias.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(650, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 21)
        Me.Label5.TabIndex = 205
        Me.Label5.Text = "Sucursal:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 21)
        Me.Label1.TabIndex = 190
        Me.Label1.Text = "Periodo del:"
        '
        'fecha1
        '
        Me.fecha1.Location = New System.Drawing.Point(102, 106)
        Me.fecha1.Name = "fecha1"
        Me.fecha1.Size = New System.Drawing.Size(284, 29)
        Me.fecha1.TabIndex = 191
        '
        'FormProyeccionArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 703)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.panelDias)
        Me.Controls.Add(Me.btnDias)
        Me.Controls.Add(Me.cmbSucursal)
        Me.Controls.Add(Me.txtArticulo)
        Me.Controls.Add(Me.lbIDArticulo)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.fecha2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fecha1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormProyeccionArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Proyecciones de Ventas de Sucursal"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.gridProyeccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelDias.ResumeLayout(False)
        Me.panelDias.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSReporte As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents gridProyeccion As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents fecha2 As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtArticulo As TextBox
    Friend WithEvents btnBuscar As Button
    Friend WithEvents lbIDArticulo As TextBox
    Friend WithEvents cmbSucursal As ComboBox
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents panelDias As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents btnDias As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents id_sucursal As DataGridViewTextBoxColumn
    Friend WithEvents sucursal As DataGridViewTextBoxColumn
    Friend WithEvents clave As DataGridViewTextBoxColumn
    Friend WithEvents proyeccion As DataGridViewTextBoxColumn
    Friend WithEvents porcentaje30 As DataGridViewTextBoxColumn
    Friend WithEvents porcentaje50 As DataGridViewTextBoxColumn
    Friend WithEvents porcentaje20 As DataGridViewTextBoxColumn
    Friend WithEvents fechaProyeccion As DateTimePicker
    Friend WithEvents Label6 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents fecha1 As DateTimePicker
    Friend WithEvents checkDias As CheckBox
End Class
