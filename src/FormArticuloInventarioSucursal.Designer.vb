<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormArticuloInventarioSucursal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormArticuloInventarioSucursal))
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.txtArticulo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckReporte = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSModificar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.gridArticulos = New System.Windows.Forms.DataGridView()
        Me.ID_ARTICULOINVENTARIOSUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REPORTE = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ACTIVO = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.boton = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.lbIDArticulo = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip.SuspendLayout()
        CType(Me.gridArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnNuevo
        '
        Me.btnNuevo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevo.Location = New System.Drawing.Point(553, 113)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(55, 31)
        Me.btnNuevo.TabIndex = 112
        Me.btnNuevo.Text = ">>>"
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(506, 113)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(45, 31)
        Me.btnBuscar.TabIndex = 111
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'txtArticulo
        '
        Me.txtArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArticulo.Location = New System.Drawing.Point(76, 114)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(428, 29)
        Me.txtArticulo.TabIndex = 110
        Me.txtArticulo.Tag = "Nombre de Articulo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 21)
        Me.Label3.TabIndex = 113
        Me.Label3.Text = "Articulo:"
        '
        'CheckReporte
        '
        Me.CheckReporte.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckReporte.Location = New System.Drawing.Point(75, 150)
        Me.CheckReporte.Name = "CheckReporte"
        Me.CheckReporte.Size = New System.Drawing.Size(232, 24)
        Me.CheckReporte.TabIndex = 114
        Me.CheckReporte.Text = "Artículo en Reporte"
        Me.CheckReporte.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(2, 97)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(751, 5)
        Me.Panel2.TabIndex = 117
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(2, 85)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(751, 13)
        Me.Panel1.TabIndex = 116
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSModificar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-1, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(751, 96)
        Me.ToolStrip.TabIndex = 115
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSModificar
        '
        Me.TSModificar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSModificar.Image = Global.WindowsApplication1.My.Resources.Resources._1390967628_save
        Me.TSModificar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSModificar.Margin = New System.Windows.Forms.Padding(0, 1, 20, 2)
        Me.TSModificar.Name = "TSModificar"
        Me.TSModificar.Size = New System.Drawing.Size(68, 93)
        Me.TSModificar.Text = "Modificar"
        Me.TSModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSModificar.ToolTipText = "Modificar Artículo"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = Global.WindowsApplication1.My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 93)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'btnAgregar
        '
        Me.btnAgregar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgregar.Image = CType(resources.GetObject("btnAgregar.Image"), System.Drawing.Image)
        Me.btnAgregar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAgregar.Location = New System.Drawing.Point(617, 114)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(121, 56)
        Me.btnAgregar.TabIndex = 118
        Me.btnAgregar.Text = "Agregar"
        Me.btnAgregar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'gridArticulos
        '
        Me.gridArticulos.AllowUserToAddRows = False
        Me.gridArticulos.AllowUserToDeleteRows = False
        Me.gridArticulos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridArticulos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_ARTICULOINVENTARIOSUCURSAL, Me.ID_ARTICULO, Me.NOMBRE, Me.REPORTE, Me.ACTIVO, Me.boton})
        Me.gridArticulos.Location = New System.Drawing.Point(2, 182)
        Me.gridArticulos.Name = "gridArticulos"
        Me.gridArticulos.ReadOnly = True
        Me.gridArticulos.RowHeadersVisible = False
        Me.gridArticulos.RowTemplate.Height = 32
        Me.gridArticulos.Size = New System.Drawing.Size(743, 337)
        Me.gridArticulos.TabIndex = 119
        '
        'ID_ARTICULOINVENTARIOSUCURSAL
        '
        Me.ID_ARTICULOINVENTARIOSUCURSAL.HeaderText = "ID_ARTICULOINVENTARIOSUCURSAL"
        Me.ID_ARTICULOINVENTARIOSUCURSAL.Name = "ID_ARTICULOINVENTARIOSUCURSAL"
        Me.ID_ARTICULOINVENTARIOSUCURSAL.ReadOnly = True
        Me.ID_ARTICULOINVENTARIOSUCURSAL.Visible = False
        '
        'ID_ARTICULO
        '
        Me.ID_ARTICULO.HeaderText = "ID_ARTICULO"
        Me.ID_ARTICULO.Name = "ID_ARTICULO"
        Me.ID_ARTICULO.ReadOnly = True
        Me.ID_ARTICULO.Visible = False
        '
        'NOMBRE
        '
        Me.NOMBRE.HeaderText = "NOMBRE"
        Me.NOMBRE.Name = "NOMBRE"
        Me.NOMBRE.ReadOnly = True
        Me.NOMBRE.Width = 300
        '
        'REPORTE
        '
        Me.REPORTE.HeaderText = "REPORTE"
        Me.REPORTE.Name = "REPORTE"
        Me.REPORTE.ReadOnly = True
        Me.REPORTE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.REPORTE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ACTIVO
        '
        Me.ACTIVO.HeaderText = "STATUS"
        Me.ACTIVO.Name = "ACTIVO"
        Me.ACTIVO.ReadOnly = True
        Me.ACTIVO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ACTIVO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'boton
        '
        Me.boton.HeaderText = ""
        Me.boton.Name = "boton"
        Me.boton.ReadOnly = True
        Me.boton.Text = "Actualizar Registro"
        Me.boton.ToolTipText = "Actualizar Registro"
        Me.boton.UseColumnTextForButtonValue = True
        '
        'lbIDArticulo
        '
        Me.lbIDArticulo.AutoSize = True
        Me.lbIDArticulo.Location = New System.Drawing.Point(263, 157)
        Me.lbIDArticulo.Name = "lbIDArticulo"
        Me.lbIDArticulo.Size = New System.Drawing.Size(0, 13)
        Me.lbIDArticulo.TabIndex = 120
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(614, -2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(131, 95)
        Me.PictureBox1.TabIndex = 139
        Me.PictureBox1.TabStop = False
        '
        'FormArticuloInventarioSucursal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(747, 519)
        Me.Controls.Add(Me.lbIDArticulo)
        Me.Controls.Add(Me.gridArticulos)
        Me.Controls.Add(Me.btnAgregar)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnNuevo)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.txtArticulo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CheckReporte)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Name = "FormArticuloInventarioSucursal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Artículos de Inventario de Sucursales"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.gridArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents txtArticulo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckReporte As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents gridArticulos As System.Windows.Forms.DataGridView
    Friend WithEvents lbIDArticulo As System.Windows.Forms.Label
    Friend WithEvents TSModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ID_ARTICULOINVENTARIOSUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOMBRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents REPORTE As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ACTIVO As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents boton As System.Windows.Forms.DataGridViewButtonColumn
End Class
