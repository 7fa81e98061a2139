<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCortesias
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCortesias))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupUnaCortesia = New System.Windows.Forms.GroupBox()
        Me.CheckSinProducto = New System.Windows.Forms.CheckBox()
        Me.lblFolio = New System.Windows.Forms.Label()
        Me.btnBuscarFolio = New System.Windows.Forms.Button()
        Me.lblIDArticulo = New System.Windows.Forms.Label()
        Me.txtFolio = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.txtArticulo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupGrupoCortesia = New System.Windows.Forms.GroupBox()
        Me.txtFin = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtFolioGrupo = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CheckSinProductoGrupo = New System.Windows.Forms.CheckBox()
        Me.lblIDProductoGrupo = New System.Windows.Forms.Label()
        Me.txtNombreGrupo = New System.Windows.Forms.TextBox()
        Me.txtCantidadCortesias = New System.Windows.Forms.TextBox()
        Me.txtCantidadGrupo = New System.Windows.Forms.TextBox()
        Me.btnNuevoGrupo = New System.Windows.Forms.Button()
        Me.btnBuscarGrupo = New System.Windows.Forms.Button()
        Me.txtArticuloGrupo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.RadioGrupoCortesia = New System.Windows.Forms.RadioButton()
        Me.RadioUnaCortesia = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DataGridDetalles = New System.Windows.Forms.DataGridView()
        Me.DataGridBusquedaCodigo = New System.Windows.Forms.DataGridView()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CheckTodas = New System.Windows.Forms.CheckBox()
        Me.BD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MODIFICACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDSUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APLICA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridSucursal = New System.Windows.Forms.DataGridView()
        Me.comboUsuario = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        Me.GroupUnaCortesia.SuspendLayout()
        Me.GroupGrupoCortesia.SuspendLayout()
        CType(Me.DataGridDetalles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridSucursal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-4, 94)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(776, 5)
        Me.Panel2.TabIndex = 105
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-4, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(776, 13)
        Me.Panel1.TabIndex = 104
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSGuardar, Me.TSEliminar, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-7, -1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(776, 96)
        Me.ToolStrip.TabIndex = 103
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = My.Resources.Resources._1390967628_save
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(68, 93)
        Me.TSInsertar.Text = "Alta"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Alta de Registro"
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources.Save_as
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
        'GroupUnaCortesia
        '
        Me.GroupUnaCortesia.Controls.Add(Me.CheckSinProducto)
        Me.GroupUnaCortesia.Controls.Add(Me.lblFolio)
        Me.GroupUnaCortesia.Controls.Add(Me.btnBuscarFolio)
        Me.GroupUnaCortesia.Controls.Add(Me.lblIDArticulo)
        Me.GroupUnaCortesia.Controls.Add(Me.txtFolio)
        Me.GroupUnaCortesia.Controls.Add(Me.txtNombre)
        Me.GroupUnaCortesia.Controls.Add(Me.txtCantidad)
        Me.GroupUnaCortesia.Controls.Add(Me.btnNuevo)
        Me.GroupUnaCortesia.Controls.Add(Me.btnBuscar)
        Me.GroupUnaCortesia.Controls.Add(Me.txtArticulo)
        Me.GroupUnaCortesia.Controls.Add(Me.Label3)
        Me.GroupUnaCortesia.Controls.Add(Me.Label5)
        Me.GroupUnaCortesia.Controls.Add(Me.Label1)
        Me.GroupUnaCortesia.Controls.Add(Me.Label4)
        Me.GroupUnaCortesia.Controls.Add(Me.Label2)
        Me.GroupUnaCortesia.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupUnaCortesia.Location = New System.Drawing.Point(9, 197)
        Me.GroupUnaCortesia.Name = "GroupUnaCortesia"
        Me.GroupUnaCortesia.Size = New System.Drawing.Size(440, 179)
        Me.GroupUnaCortesia.TabIndex = 3
        Me.GroupUnaCortesia.TabStop = False
        Me.GroupUnaCortesia.Text = "Generar 1 cortesía"
        '
        'CheckSinProducto
        '
        Me.CheckSinProducto.AutoSize = True
        Me.CheckSinProducto.Location = New System.Drawing.Point(266, 131)
        Me.CheckSinProducto.Name = "CheckSinProducto"
        Me.CheckSinProducto.Size = New System.Drawing.Size(112, 24)
        Me.CheckSinProducto.TabIndex = 117
        Me.CheckSinProducto.Text = "Sin Producto"
        Me.CheckSinProducto.UseVisualStyleBackColor = True
        '
        'lblFolio
        '
        Me.lblFolio.AutoSize = True
        Me.lblFolio.Location = New System.Drawing.Point(249, 29)
        Me.lblFolio.Name = "lblFolio"
        Me.lblFolio.Size = New System.Drawing.Size(0, 20)
        Me.lblFolio.TabIndex = 116
        '
        'btnBuscarFolio
        '
        Me.btnBuscarFolio.BackgroundImage = CType(resources.GetObject("btnBuscarFolio.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarFolio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarFolio.Location = New System.Drawing.Point(207, 25)
        Me.btnBuscarFolio.Name = "btnBuscarFolio"
        Me.btnBuscarFolio.Size = New System.Drawing.Size(34, 28)
        Me.btnBuscarFolio.TabIndex = 115
        Me.btnBuscarFolio.TabStop = False
        Me.btnBuscarFolio.UseVisualStyleBackColor = True
        '
        'lblIDArticulo
        '
        Me.lblIDArticulo.AutoSize = True
        Me.lblIDArticulo.Location = New System.Drawing.Point(350, 127)
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Size = New System.Drawing.Size(0, 20)
        Me.lblIDArticulo.TabIndex = 114
        '
        'txtFolio
        '
        Me.txtFolio.Location = New System.Drawing.Point(71, 26)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.ReadOnly = True
        Me.txtFolio.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFolio.Size = New System.Drawing.Size(130, 27)
        Me.txtFolio.TabIndex = 112
        Me.txtFolio.TabStop = False
        '
        'txtNombre
        '
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Location = New System.Drawing.Point(71, 59)
        Me.txtNombre.MaxLength = 480
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(303, 27)
        Me.txtNombre.TabIndex = 2
        Me.txtNombre.Tag = "Persona"
        '
        'txtCantidad
        '
        Me.txtCantidad.Location = New System.Drawing.Point(71, 132)
        Me.txtCantidad.MaxLength = 10
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(79, 27)
        Me.txtCantidad.TabIndex = 4
        Me.txtCantidad.Tag = "Cantidad"
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(154, 131)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(74, 28)
        Me.btnNuevo.TabIndex = 104
        Me.btnNuevo.TabStop = False
        Me.btnNuevo.Text = ">>>"
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscar.Location = New System.Drawing.Point(375, 95)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(34, 28)
        Me.btnBuscar.TabIndex = 5
        Me.btnBuscar.TabStop = False
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'txtArticulo
        '
        Me.txtArticulo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArticulo.Location = New System.Drawing.Point(71, 95)
        Me.txtArticulo.MaxLength = 480
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.Size = New System.Drawing.Size(303, 27)
        Me.txtArticulo.TabIndex = 3
        Me.txtArticulo.Tag = "Producto"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 20)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "Cantidad:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(29, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 20)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = "Folio:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 233)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 20)
        Me.Label1.TabIndex = 106
        Me.Label1.Text = "Sucursal:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 20)
        Me.Label4.TabIndex = 111
        Me.Label4.Text = "Persona:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 20)
        Me.Label2.TabIndex = 107
        Me.Label2.Text = "Producto:"
        '
        'GroupGrupoCortesia
        '
        Me.GroupGrupoCortesia.Controls.Add(Me.txtFin)
        Me.GroupGrupoCortesia.Controls.Add(Me.Label15)
        Me.GroupGrupoCortesia.Controls.Add(Me.txtFolioGrupo)
        Me.GroupGrupoCortesia.Controls.Add(Me.Label14)
        Me.GroupGrupoCortesia.Controls.Add(Me.CheckSinProductoGrupo)
        Me.GroupGrupoCortesia.Controls.Add(Me.lblIDProductoGrupo)
        Me.GroupGrupoCortesia.Controls.Add(Me.txtNombreGrupo)
        Me.GroupGrupoCortesia.Controls.Add(Me.txtCantidadCortesias)
        Me.GroupGrupoCortesia.Controls.Add(Me.txtCantidadGrupo)
        Me.GroupGrupoCortesia.Controls.Add(Me.btnNuevoGrupo)
        Me.GroupGrupoCortesia.Controls.Add(Me.btnBuscarGrupo)
        Me.GroupGrupoCortesia.Controls.Add(Me.txtArticuloGrupo)
        Me.GroupGrupoCortesia.Controls.Add(Me.Label10)
        Me.GroupGrupoCortesia.Controls.Add(Me.Label8)
        Me.GroupGrupoCortesia.Controls.Add(Me.Label7)
        Me.GroupGrupoCortesia.Controls.Add(Me.Label11)
        Me.GroupGrupoCortesia.Controls.Add(Me.Label9)
        Me.GroupGrupoCortesia.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupGrupoCortesia.Location = New System.Drawing.Point(9, 382)
        Me.GroupGrupoCortesia.Name = "GroupGrupoCortesia"
        Me.GroupGrupoCortesia.Size = New System.Drawing.Size(440, 178)
        Me.GroupGrupoCortesia.TabIndex = 4
        Me.GroupGrupoCortesia.TabStop = False
        Me.GroupGrupoCortesia.Text = "Generar grupo de cortesías"
        '
        'txtFin
        '
        Me.txtFin.Location = New System.Drawing.Point(319, 30)
        Me.txtFin.Name = "txtFin"
        Me.txtFin.ReadOnly = True
        Me.txtFin.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFin.Size = New System.Drawing.Size(71, 27)
        Me.txtFin.TabIndex = 121
        Me.txtFin.TabStop = False
        Me.txtFin.Tag = "Fin"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(289, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 20)
        Me.Label15.TabIndex = 122
        Me.Label15.Text = "Fin:"
        '
        'txtFolioGrupo
        '
        Me.txtFolioGrupo.Location = New System.Drawing.Point(87, 30)
        Me.txtFolioGrupo.Name = "txtFolioGrupo"
        Me.txtFolioGrupo.ReadOnly = True
        Me.txtFolioGrupo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtFolioGrupo.Size = New System.Drawing.Size(79, 27)
        Me.txtFolioGrupo.TabIndex = 119
        Me.txtFolioGrupo.TabStop = False
        Me.txtFolioGrupo.Tag = "Inicia"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(45, 33)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 20)
        Me.Label14.TabIndex = 120
        Me.Label14.Text = "Inicia:"
        '
        'CheckSinProductoGrupo
        '
        Me.CheckSinProductoGrupo.AutoSize = True
        Me.CheckSinProductoGrupo.Location = New System.Drawing.Point(253, 139)
        Me.CheckSinProductoGrupo.Name = "CheckSinProductoGrupo"
        Me.CheckSinProductoGrupo.Size = New System.Drawing.Size(112, 24)
        Me.CheckSinProductoGrupo.TabIndex = 118
        Me.CheckSinProductoGrupo.Text = "Sin Producto"
        Me.CheckSinProductoGrupo.UseVisualStyleBackColor = True
        '
        'lblIDProductoGrupo
        '
        Me.lblIDProductoGrupo.AutoSize = True
        Me.lblIDProductoGrupo.Location = New System.Drawing.Point(398, 63)
        Me.lblIDProductoGrupo.Name = "lblIDProductoGrupo"
        Me.lblIDProductoGrupo.Size = New System.Drawing.Size(0, 20)
        Me.lblIDProductoGrupo.TabIndex = 116
        Me.lblIDProductoGrupo.Visible = False
        '
        'txtNombreGrupo
        '
        Me.txtNombreGrupo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombreGrupo.Location = New System.Drawing.Point(87, 63)
        Me.txtNombreGrupo.MaxLength = 480
        Me.txtNombreGrupo.Name = "txtNombreGrupo"
        Me.txtNombreGrupo.Size = New System.Drawing.Size(303, 27)
        Me.txtNombreGrupo.TabIndex = 2
        Me.txtNombreGrupo.Tag = "Empresa"
        '
        'txtCantidadCortesias
        '
        Me.txtCantidadCortesias.Location = New System.Drawing.Point(221, 30)
        Me.txtCantidadCortesias.MaxLength = 10
        Me.txtCantidadCortesias.Name = "txtCantidadCortesias"
        Me.txtCantidadCortesias.Size = New System.Drawing.Size(56, 27)
        Me.txtCantidadCortesias.TabIndex = 1
        Me.txtCantidadCortesias.Tag = "Numero de cortesias"
        '
        'txtCantidadGrupo
        '
        Me.txtCantidadGrupo.Location = New System.Drawing.Point(87, 136)
        Me.txtCantidadGrupo.MaxLength = 10
        Me.txtCantidadGrupo.Name = "txtCantidadGrupo"
        Me.txtCantidadGrupo.Size = New System.Drawing.Size(79, 27)
        Me.txtCantidadGrupo.TabIndex = 4
        Me.txtCantidadGrupo.Tag = "Cantidad"
        '
        'btnNuevoGrupo
        '
        Me.btnNuevoGrupo.Location = New System.Drawing.Point(170, 135)
        Me.btnNuevoGrupo.Name = "btnNuevoGrupo"
        Me.btnNuevoGrupo.Size = New System.Drawing.Size(74, 28)
        Me.btnNuevoGrupo.TabIndex = 104
        Me.btnNuevoGrupo.TabStop = False
        Me.btnNuevoGrupo.Text = ">>>"
        Me.btnNuevoGrupo.UseVisualStyleBackColor = True
        '
        'btnBuscarGrupo
        '
        Me.btnBuscarGrupo.BackgroundImage = CType(resources.GetObject("btnBuscarGrupo.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarGrupo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarGrupo.Location = New System.Drawing.Point(396, 99)
        Me.btnBuscarGrupo.Name = "btnBuscarGrupo"
        Me.btnBuscarGrupo.Size = New System.Drawing.Size(34, 28)
        Me.btnBuscarGrupo.TabIndex = 5
        Me.btnBuscarGrupo.TabStop = False
        Me.btnBuscarGrupo.UseVisualStyleBackColor = True
        '
        'txtArticuloGrupo
        '
        Me.txtArticuloGrupo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtArticuloGrupo.Location = New System.Drawing.Point(87, 99)
        Me.txtArticuloGrupo.MaxLength = 480
        Me.txtArticuloGrupo.Name = "txtArticuloGrupo"
        Me.txtArticuloGrupo.Size = New System.Drawing.Size(303, 27)
        Me.txtArticuloGrupo.TabIndex = 3
        Me.txtArticuloGrupo.Tag = "Producto (Grupo Cortesía)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(179, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 20)
        Me.Label10.TabIndex = 113
        Me.Label10.Text = "Cant.:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(23, 202)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 20)
        Me.Label8.TabIndex = 106
        Me.Label8.Text = "Sucursal:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 103)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 20)
        Me.Label7.TabIndex = 107
        Me.Label7.Text = "Producto:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(20, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 20)
        Me.Label11.TabIndex = 115
        Me.Label11.Text = "Empresa:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(17, 139)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 20)
        Me.Label9.TabIndex = 109
        Me.Label9.Text = "Cantidad:"
        '
        'RadioGrupoCortesia
        '
        Me.RadioGrupoCortesia.AutoSize = True
        Me.RadioGrupoCortesia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioGrupoCortesia.Location = New System.Drawing.Point(202, 166)
        Me.RadioGrupoCortesia.Name = "RadioGrupoCortesia"
        Me.RadioGrupoCortesia.Size = New System.Drawing.Size(216, 25)
        Me.RadioGrupoCortesia.TabIndex = 2
        Me.RadioGrupoCortesia.TabStop = True
        Me.RadioGrupoCortesia.Text = "Generar grupo de cortesías"
        Me.RadioGrupoCortesia.UseVisualStyleBackColor = True
        '
        'RadioUnaCortesia
        '
        Me.RadioUnaCortesia.AutoSize = True
        Me.RadioUnaCortesia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioUnaCortesia.Location = New System.Drawing.Point(15, 166)
        Me.RadioUnaCortesia.Name = "RadioUnaCortesia"
        Me.RadioUnaCortesia.Size = New System.Drawing.Size(155, 25)
        Me.RadioUnaCortesia.TabIndex = 1
        Me.RadioUnaCortesia.TabStop = True
        Me.RadioUnaCortesia.Text = "Generar 1 cortesía"
        Me.RadioUnaCortesia.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 142)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 21)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "Elegir:"
        '
        'DataGridDetalles
        '
        Me.DataGridDetalles.AllowUserToAddRows = False
        Me.DataGridDetalles.AllowUserToDeleteRows = False
        Me.DataGridDetalles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridDetalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridDetalles.Location = New System.Drawing.Point(742, 214)
        Me.DataGridDetalles.Name = "DataGridDetalles"
        Me.DataGridDetalles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridDetalles.Size = New System.Drawing.Size(30, 20)
        Me.DataGridDetalles.TabIndex = 160
        '
        'DataGridBusquedaCodigo
        '
        Me.DataGridBusquedaCodigo.AllowUserToAddRows = False
        Me.DataGridBusquedaCodigo.AllowUserToDeleteRows = False
        Me.DataGridBusquedaCodigo.AllowUserToOrderColumns = True
        Me.DataGridBusquedaCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaCodigo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaCodigo.Location = New System.Drawing.Point(742, 177)
        Me.DataGridBusquedaCodigo.Name = "DataGridBusquedaCodigo"
        Me.DataGridBusquedaCodigo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaCodigo.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaCodigo.TabIndex = 159
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(455, 152)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(139, 21)
        Me.Label12.TabIndex = 163
        Me.Label12.Text = "Aplica en Sucursal:"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Location = New System.Drawing.Point(527, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(166, 65)
        Me.PictureBox1.TabIndex = 106
        Me.PictureBox1.TabStop = False
        '
        'CheckTodas
        '
        Me.CheckTodas.AutoSize = True
        Me.CheckTodas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckTodas.Location = New System.Drawing.Point(627, 152)
        Me.CheckTodas.Name = "CheckTodas"
        Me.CheckTodas.Size = New System.Drawing.Size(73, 25)
        Me.CheckTodas.TabIndex = 162
        Me.CheckTodas.Text = "Todas:"
        Me.CheckTodas.UseVisualStyleBackColor = True
        '
        'BD
        '
        Me.BD.DataPropertyName = "BD"
        Me.BD.HeaderText = "BD"
        Me.BD.Name = "BD"
        Me.BD.Visible = False
        '
        'MODIFICACION
        '
        Me.MODIFICACION.DataPropertyName = "MODIFICACION"
        Me.MODIFICACION.HeaderText = "MODIFICACION"
        Me.MODIFICACION.Name = "MODIFICACION"
        Me.MODIFICACION.ReadOnly = True
        Me.MODIFICACION.Visible = False
        '
        'SUCURSAL
        '
        Me.SUCURSAL.DataPropertyName = "NOMBRE"
        Me.SUCURSAL.HeaderText = "SUCURSAL"
        Me.SUCURSAL.Name = "SUCURSAL"
        Me.SUCURSAL.ReadOnly = True
        Me.SUCURSAL.Width = 200
        '
        'IDSUCURSAL
        '
        Me.IDSUCURSAL.DataPropertyName = "ID_SUCURSAL"
        Me.IDSUCURSAL.HeaderText = "IDSUCURSAL"
        Me.IDSUCURSAL.Name = "IDSUCURSAL"
        Me.IDSUCURSAL.ReadOnly = True
        Me.IDSUCURSAL.Visible = False
        '
        'APLICA
        '
        Me.APLICA.HeaderText = ""
        Me.APLICA.Name = "APLICA"
        Me.APLICA.Width = 30
        '
        'DataGridSucursal
        '
        Me.DataGridSucursal.AllowUserToAddRows = False
        Me.DataGridSucursal.AllowUserToDeleteRows = False
        Me.DataGridSucursal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridSucursal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.APLICA, Me.IDSUCURSAL, Me.SUCURSAL, Me.MODIFICACION, Me.BD})
        Me.DataGridSucursal.Location = New System.Drawing.Point(455, 173)
        Me.DataGridSucursal.Name = "DataGridSucursal"
        Me.DataGridSucursal.RowHeadersVisible = False
        Me.DataGridSucursal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridSucursal.Size = New System.Drawing.Size(238, 387)
        Me.DataGridSucursal.TabIndex = 161
        '
        'comboUsuario
        '
        Me.comboUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboUsuario.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboUsuario.FormattingEnabled = True
        Me.comboUsuario.Location = New System.Drawing.Point(189, 112)
        Me.comboUsuario.Name = "comboUsuario"
        Me.comboUsuario.Size = New System.Drawing.Size(260, 29)
        Me.comboUsuario.TabIndex = 164
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 115)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(183, 21)
        Me.Label13.TabIndex = 165
        Me.Label13.Text = "Responsable de Cortesia:"
        '
        'FormCortesias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 565)
        Me.ControlBox = False
        Me.Controls.Add(Me.comboUsuario)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.DataGridSucursal)
        Me.Controls.Add(Me.DataGridDetalles)
        Me.Controls.Add(Me.DataGridBusquedaCodigo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.RadioUnaCortesia)
        Me.Controls.Add(Me.RadioGrupoCortesia)
        Me.Controls.Add(Me.GroupGrupoCortesia)
        Me.Controls.Add(Me.GroupUnaCortesia)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.CheckTodas)
        Me.Controls.Add(Me.Label13)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormCortesias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cortesias de Articulos de Venta"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupUnaCortesia.ResumeLayout(False)
        Me.GroupUnaCortesia.PerformLayout()
        Me.GroupGrupoCortesia.ResumeLayout(False)
        Me.GroupGrupoCortesia.PerformLayout()
        CType(Me.DataGridDetalles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridSucursal, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupUnaCortesia As System.Windows.Forms.GroupBox
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents txtArticulo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents txtFolio As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupGrupoCortesia As System.Windows.Forms.GroupBox
    Friend WithEvents txtCantidadCortesias As System.Windows.Forms.TextBox
    Friend WithEvents txtCantidadGrupo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnNuevoGrupo As System.Windows.Forms.Button
    Friend WithEvents btnBuscarGrupo As System.Windows.Forms.Button
    Friend WithEvents txtArticuloGrupo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RadioGrupoCortesia As System.Windows.Forms.RadioButton
    Friend WithEvents RadioUnaCortesia As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNombreGrupo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblIDArticulo As System.Windows.Forms.Label
    Friend WithEvents lblIDProductoGrupo As System.Windows.Forms.Label
    Friend WithEvents btnBuscarFolio As System.Windows.Forms.Button
    Friend WithEvents DataGridDetalles As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridBusquedaCodigo As System.Windows.Forms.DataGridView
    Friend WithEvents lblFolio As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CheckTodas As System.Windows.Forms.CheckBox
    Friend WithEvents BD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFICACION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDSUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents APLICA As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridSucursal As System.Windows.Forms.DataGridView
    Friend WithEvents comboUsuario As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CheckSinProducto As System.Windows.Forms.CheckBox
    Friend WithEvents CheckSinProductoGrupo As System.Windows.Forms.CheckBox
    Friend WithEvents txtFolioGrupo As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtFin As TextBox
    Friend WithEvents Label15 As Label
End Class
