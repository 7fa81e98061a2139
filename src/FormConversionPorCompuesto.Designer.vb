<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConversionPorCompuesto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConversionPorCompuesto))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.lblArea = New System.Windows.Forms.Label()
        Me.cmbArea = New System.Windows.Forms.ComboBox()
        Me.lblMateriaPrima = New System.Windows.Forms.Label()
        Me.txtMateriaPrima = New System.Windows.Forms.TextBox()
        Me.lblTotalMateriaPrima = New System.Windows.Forms.Label()
        Me.txtTotalMateriaPrima = New System.Windows.Forms.TextBox()
        Me.lblArticuloFinal = New System.Windows.Forms.Label()
        Me.lblTotalArticuloFinal = New System.Windows.Forms.Label()
        Me.txtArticuloFinal = New System.Windows.Forms.TextBox()
        Me.txtTotalArticuloFinal = New System.Windows.Forms.TextBox()
        Me.grpCompuestos = New System.Windows.Forms.GroupBox()
        Me.grdCompuestos = New System.Windows.Forms.DataGridView()
        Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COSTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COMPUESTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PORCCONVPORCOMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CANTIDADCOMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnBusquedaArticuloFinal = New System.Windows.Forms.Button()
        Me.btnBusquedaMateriaPrima = New System.Windows.Forms.Button()
        Me.grdBusquedaCodigoArticuloFinal = New System.Windows.Forms.DataGridView()
        Me.grdBusquedaCodigoArticuloMateriaPrima = New System.Windows.Forms.DataGridView()
        Me.txtIDArticuloFinal = New System.Windows.Forms.TextBox()
        Me.txtIDMateriaPrima = New System.Windows.Forms.TextBox()
        Me.ErrorP = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.chkProduccion = New System.Windows.Forms.CheckBox()
        Me.txtPrecioMateriaPrima = New System.Windows.Forms.TextBox()
        Me.lblCompuestoMateriaPrima = New System.Windows.Forms.Label()
        Me.lblCompuestoArticuloFinal = New System.Windows.Forms.Label()
        Me.txtMaximoArticuloFinal = New System.Windows.Forms.TextBox()
        Me.txtMaximoMateriaPrima = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.grpCompuestos.SuspendLayout()
        CType(Me.grdCompuestos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdBusquedaCodigoArticuloFinal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdBusquedaCodigoArticuloMateriaPrima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(0, 94)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(829, 5)
        Me.Panel2.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(0, 88)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(832, 6)
        Me.Panel1.TabIndex = 15
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(514, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 175
        Me.PictureBox2.TabStop = False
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
        Me.ToolStrip.Location = New System.Drawing.Point(-3, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(954, 96)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = My.Resources.Resources._1390967628_save
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(68, 93)
        Me.TSInsertar.Text = "Convertir"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Realizar Conversion"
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
        'lblArea
        '
        Me.lblArea.AutoSize = True
        Me.lblArea.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArea.Location = New System.Drawing.Point(12, 106)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.Size = New System.Drawing.Size(45, 21)
        Me.lblArea.TabIndex = 2
        Me.lblArea.Text = "Área:"
        '
        'cmbArea
        '
        Me.cmbArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbArea.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbArea.FormattingEnabled = True
        Me.cmbArea.Location = New System.Drawing.Point(12, 130)
        Me.cmbArea.Name = "cmbArea"
        Me.cmbArea.Size = New System.Drawing.Size(390, 29)
        Me.cmbArea.TabIndex = 3
        '
        'lblMateriaPrima
        '
        Me.lblMateriaPrima.AutoSize = True
        Me.lblMateriaPrima.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMateriaPrima.Location = New System.Drawing.Point(12, 223)
        Me.lblMateriaPrima.Name = "lblMateriaPrima"
        Me.lblMateriaPrima.Size = New System.Drawing.Size(111, 21)
        Me.lblMateriaPrima.TabIndex = 9
        Me.lblMateriaPrima.Text = "Materia Prima:"
        '
        'txtMateriaPrima
        '
        Me.txtMateriaPrima.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMateriaPrima.Location = New System.Drawing.Point(12, 247)
        Me.txtMateriaPrima.Name = "txtMateriaPrima"
        Me.txtMateriaPrima.Size = New System.Drawing.Size(390, 29)
        Me.txtMateriaPrima.TabIndex = 10
        '
        'lblTotalMateriaPrima
        '
        Me.lblTotalMateriaPrima.AutoSize = True
        Me.lblTotalMateriaPrima.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalMateriaPrima.Location = New System.Drawing.Point(481, 223)
        Me.lblTotalMateriaPrima.Name = "lblTotalMateriaPrima"
        Me.lblTotalMateriaPrima.Size = New System.Drawing.Size(147, 21)
        Me.lblTotalMateriaPrima.TabIndex = 12
        Me.lblTotalMateriaPrima.Text = "Total Materia Prima:"
        '
        'txtTotalMateriaPrima
        '
        Me.txtTotalMateriaPrima.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalMateriaPrima.Location = New System.Drawing.Point(484, 247)
        Me.txtTotalMateriaPrima.Name = "txtTotalMateriaPrima"
        Me.txtTotalMateriaPrima.Size = New System.Drawing.Size(144, 29)
        Me.txtTotalMateriaPrima.TabIndex = 13
        Me.txtTotalMateriaPrima.Text = "0.00"
        Me.txtTotalMateriaPrima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblArticuloFinal
        '
        Me.lblArticuloFinal.AutoSize = True
        Me.lblArticuloFinal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArticuloFinal.Location = New System.Drawing.Point(12, 167)
        Me.lblArticuloFinal.Name = "lblArticuloFinal"
        Me.lblArticuloFinal.Size = New System.Drawing.Size(104, 21)
        Me.lblArticuloFinal.TabIndex = 4
        Me.lblArticuloFinal.Text = "Artículo Final:"
        '
        'lblTotalArticuloFinal
        '
        Me.lblTotalArticuloFinal.AutoSize = True
        Me.lblTotalArticuloFinal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalArticuloFinal.Location = New System.Drawing.Point(481, 167)
        Me.lblTotalArticuloFinal.Name = "lblTotalArticuloFinal"
        Me.lblTotalArticuloFinal.Size = New System.Drawing.Size(140, 21)
        Me.lblTotalArticuloFinal.TabIndex = 7
        Me.lblTotalArticuloFinal.Text = "Total Artículo Final:"
        '
        'txtArticuloFinal
        '
        Me.txtArticuloFinal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArticuloFinal.Location = New System.Drawing.Point(12, 191)
        Me.txtArticuloFinal.Name = "txtArticuloFinal"
        Me.txtArticuloFinal.Size = New System.Drawing.Size(390, 29)
        Me.txtArticuloFinal.TabIndex = 5
        '
        'txtTotalArticuloFinal
        '
        Me.txtTotalArticuloFinal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalArticuloFinal.Location = New System.Drawing.Point(484, 191)
        Me.txtTotalArticuloFinal.Name = "txtTotalArticuloFinal"
        Me.txtTotalArticuloFinal.Size = New System.Drawing.Size(144, 29)
        Me.txtTotalArticuloFinal.TabIndex = 8
        Me.txtTotalArticuloFinal.Text = "0.00"
        Me.txtTotalArticuloFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpCompuestos
        '
        Me.grpCompuestos.Controls.Add(Me.grdCompuestos)
        Me.grpCompuestos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCompuestos.Location = New System.Drawing.Point(12, 281)
        Me.grpCompuestos.Name = "grpCompuestos"
        Me.grpCompuestos.Size = New System.Drawing.Size(616, 237)
        Me.grpCompuestos.TabIndex = 14
        Me.grpCompuestos.TabStop = False
        Me.grpCompuestos.Text = "Compuestos"
        '
        'grdCompuestos
        '
        Me.grdCompuestos.AllowUserToAddRows = False
        Me.grdCompuestos.AllowUserToDeleteRows = False
        Me.grdCompuestos.AllowUserToResizeColumns = False
        Me.grdCompuestos.AllowUserToResizeRows = False
        Me.grdCompuestos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCompuestos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_ARTICULO, Me.NOMBRE, Me.UNIDAD, Me.CANTIDAD, Me.COSTO, Me.COMPUESTO, Me.PORCCONVPORCOMP, Me.CANTIDADCOMP})
        Me.grdCompuestos.Location = New System.Drawing.Point(11, 24)
        Me.grdCompuestos.Name = "grdCompuestos"
        Me.grdCompuestos.RowHeadersVisible = False
        Me.grdCompuestos.Size = New System.Drawing.Size(587, 205)
        Me.grdCompuestos.TabIndex = 0
        '
        'ID_ARTICULO
        '
        Me.ID_ARTICULO.DataPropertyName = "ID_ARTICULO"
        Me.ID_ARTICULO.HeaderText = "ID_ARTICULO"
        Me.ID_ARTICULO.Name = "ID_ARTICULO"
        Me.ID_ARTICULO.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ID_ARTICULO.Visible = False
        '
        'NOMBRE
        '
        Me.NOMBRE.DataPropertyName = "NOMBRE"
        Me.NOMBRE.HeaderText = "ARTICULO"
        Me.NOMBRE.Name = "NOMBRE"
        Me.NOMBRE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.NOMBRE.Width = 300
        '
        'UNIDAD
        '
        Me.UNIDAD.DataPropertyName = "UNIDAD"
        Me.UNIDAD.HeaderText = "UNIDAD"
        Me.UNIDAD.Name = "UNIDAD"
        Me.UNIDAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.UNIDAD.Width = 140
        '
        'CANTIDAD
        '
        Me.CANTIDAD.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N4"
        DataGridViewCellStyle1.NullValue = "0"
        Me.CANTIDAD.DefaultCellStyle = DataGridViewCellStyle1
        Me.CANTIDAD.HeaderText = "CANTIDAD"
        Me.CANTIDAD.Name = "CANTIDAD"
        Me.CANTIDAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CANTIDAD.Width = 140
        '
        'COSTO
        '
        Me.COSTO.DataPropertyName = "COSTO"
        Me.COSTO.HeaderText = "COSTO"
        Me.COSTO.Name = "COSTO"
        Me.COSTO.ReadOnly = True
        Me.COSTO.Visible = False
        '
        'COMPUESTO
        '
        Me.COMPUESTO.DataPropertyName = "COMPUESTO"
        Me.COMPUESTO.HeaderText = "COMPUESTO"
        Me.COMPUESTO.Name = "COMPUESTO"
        Me.COMPUESTO.ReadOnly = True
        Me.COMPUESTO.Visible = False
        '
        'PORCCONVPORCOMP
        '
        Me.PORCCONVPORCOMP.DataPropertyName = "PORCCONVPORCOMP"
        Me.PORCCONVPORCOMP.HeaderText = "PORCCONVPORCOMP"
        Me.PORCCONVPORCOMP.Name = "PORCCONVPORCOMP"
        Me.PORCCONVPORCOMP.ReadOnly = True
        Me.PORCCONVPORCOMP.Visible = False
        '
        'CANTIDADCOMP
        '
        Me.CANTIDADCOMP.DataPropertyName = "CANTIDADCOMP"
        Me.CANTIDADCOMP.HeaderText = "CANTIDADCOMP"
        Me.CANTIDADCOMP.Name = "CANTIDADCOMP"
        Me.CANTIDADCOMP.ReadOnly = True
        Me.CANTIDADCOMP.Visible = False
        '
        'btnBusquedaArticuloFinal
        '
        Me.btnBusquedaArticuloFinal.BackgroundImage = CType(resources.GetObject("btnBusquedaArticuloFinal.BackgroundImage"), System.Drawing.Image)
        Me.btnBusquedaArticuloFinal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBusquedaArticuloFinal.Location = New System.Drawing.Point(420, 189)
        Me.btnBusquedaArticuloFinal.Name = "btnBusquedaArticuloFinal"
        Me.btnBusquedaArticuloFinal.Size = New System.Drawing.Size(45, 31)
        Me.btnBusquedaArticuloFinal.TabIndex = 6
        Me.btnBusquedaArticuloFinal.TabStop = False
        Me.btnBusquedaArticuloFinal.UseVisualStyleBackColor = True
        '
        'btnBusquedaMateriaPrima
        '
        Me.btnBusquedaMateriaPrima.BackgroundImage = CType(resources.GetObject("btnBusquedaMateriaPrima.BackgroundImage"), System.Drawing.Image)
        Me.btnBusquedaMateriaPrima.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBusquedaMateriaPrima.Location = New System.Drawing.Point(420, 245)
        Me.btnBusquedaMateriaPrima.Name = "btnBusquedaMateriaPrima"
        Me.btnBusquedaMateriaPrima.Size = New System.Drawing.Size(45, 31)
        Me.btnBusquedaMateriaPrima.TabIndex = 11
        Me.btnBusquedaMateriaPrima.TabStop = False
        Me.btnBusquedaMateriaPrima.UseVisualStyleBackColor = True
        '
        'grdBusquedaCodigoArticuloFinal
        '
        Me.grdBusquedaCodigoArticuloFinal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdBusquedaCodigoArticuloFinal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBusquedaCodigoArticuloFinal.Location = New System.Drawing.Point(727, 130)
        Me.grdBusquedaCodigoArticuloFinal.Name = "grdBusquedaCodigoArticuloFinal"
        Me.grdBusquedaCodigoArticuloFinal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBusquedaCodigoArticuloFinal.Size = New System.Drawing.Size(30, 20)
        Me.grdBusquedaCodigoArticuloFinal.TabIndex = 189
        '
        'grdBusquedaCodigoArticuloMateriaPrima
        '
        Me.grdBusquedaCodigoArticuloMateriaPrima.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdBusquedaCodigoArticuloMateriaPrima.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBusquedaCodigoArticuloMateriaPrima.Location = New System.Drawing.Point(804, 130)
        Me.grdBusquedaCodigoArticuloMateriaPrima.Name = "grdBusquedaCodigoArticuloMateriaPrima"
        Me.grdBusquedaCodigoArticuloMateriaPrima.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBusquedaCodigoArticuloMateriaPrima.Size = New System.Drawing.Size(30, 20)
        Me.grdBusquedaCodigoArticuloMateriaPrima.TabIndex = 190
        '
        'txtIDArticuloFinal
        '
        Me.txtIDArticuloFinal.Enabled = False
        Me.txtIDArticuloFinal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDArticuloFinal.Location = New System.Drawing.Point(727, 191)
        Me.txtIDArticuloFinal.Name = "txtIDArticuloFinal"
        Me.txtIDArticuloFinal.Size = New System.Drawing.Size(30, 29)
        Me.txtIDArticuloFinal.TabIndex = 192
        Me.txtIDArticuloFinal.Visible = False
        '
        'txtIDMateriaPrima
        '
        Me.txtIDMateriaPrima.Enabled = False
        Me.txtIDMateriaPrima.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDMateriaPrima.Location = New System.Drawing.Point(727, 247)
        Me.txtIDMateriaPrima.Name = "txtIDMateriaPrima"
        Me.txtIDMateriaPrima.Size = New System.Drawing.Size(30, 29)
        Me.txtIDMateriaPrima.TabIndex = 191
        Me.txtIDMateriaPrima.Visible = False
        '
        'ErrorP
        '
        Me.ErrorP.ContainerControl = Me
        '
        'chkProduccion
        '
        Me.chkProduccion.AutoSize = True
        Me.chkProduccion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkProduccion.Location = New System.Drawing.Point(420, 132)
        Me.chkProduccion.Name = "chkProduccion"
        Me.chkProduccion.Size = New System.Drawing.Size(126, 25)
        Me.chkProduccion.TabIndex = 193
        Me.chkProduccion.Text = "Es Producción"
        Me.chkProduccion.UseVisualStyleBackColor = True
        '
        'txtPrecioMateriaPrima
        '
        Me.txtPrecioMateriaPrima.Enabled = False
        Me.txtPrecioMateriaPrima.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrecioMateriaPrima.Location = New System.Drawing.Point(763, 247)
        Me.txtPrecioMateriaPrima.Name = "txtPrecioMateriaPrima"
        Me.txtPrecioMateriaPrima.Size = New System.Drawing.Size(31, 29)
        Me.txtPrecioMateriaPrima.TabIndex = 194
        Me.txtPrecioMateriaPrima.Visible = False
        '
        'lblCompuestoMateriaPrima
        '
        Me.lblCompuestoMateriaPrima.AutoSize = True
        Me.lblCompuestoMateriaPrima.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompuestoMateriaPrima.Location = New System.Drawing.Point(800, 250)
        Me.lblCompuestoMateriaPrima.Name = "lblCompuestoMateriaPrima"
        Me.lblCompuestoMateriaPrima.Size = New System.Drawing.Size(19, 21)
        Me.lblCompuestoMateriaPrima.TabIndex = 195
        Me.lblCompuestoMateriaPrima.Text = "0"
        Me.lblCompuestoMateriaPrima.Visible = False
        '
        'lblCompuestoArticuloFinal
        '
        Me.lblCompuestoArticuloFinal.AutoSize = True
        Me.lblCompuestoArticuloFinal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompuestoArticuloFinal.Location = New System.Drawing.Point(763, 194)
        Me.lblCompuestoArticuloFinal.Name = "lblCompuestoArticuloFinal"
        Me.lblCompuestoArticuloFinal.Size = New System.Drawing.Size(19, 21)
        Me.lblCompuestoArticuloFinal.TabIndex = 196
        Me.lblCompuestoArticuloFinal.Text = "0"
        Me.lblCompuestoArticuloFinal.Visible = False
        '
        'txtMaximoArticuloFinal
        '
        Me.txtMaximoArticuloFinal.Enabled = False
        Me.txtMaximoArticuloFinal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaximoArticuloFinal.Location = New System.Drawing.Point(788, 189)
        Me.txtMaximoArticuloFinal.Name = "txtMaximoArticuloFinal"
        Me.txtMaximoArticuloFinal.Size = New System.Drawing.Size(31, 29)
        Me.txtMaximoArticuloFinal.TabIndex = 199
        Me.txtMaximoArticuloFinal.Visible = False
        '
        'txtMaximoMateriaPrima
        '
        Me.txtMaximoMateriaPrima.Enabled = False
        Me.txtMaximoMateriaPrima.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaximoMateriaPrima.Location = New System.Drawing.Point(825, 247)
        Me.txtMaximoMateriaPrima.Name = "txtMaximoMateriaPrima"
        Me.txtMaximoMateriaPrima.Size = New System.Drawing.Size(31, 29)
        Me.txtMaximoMateriaPrima.TabIndex = 201
        Me.txtMaximoMateriaPrima.Visible = False
        '
        'FormConversionPorCompuesto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(646, 525)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtMaximoMateriaPrima)
        Me.Controls.Add(Me.txtMaximoArticuloFinal)
        Me.Controls.Add(Me.lblCompuestoArticuloFinal)
        Me.Controls.Add(Me.lblCompuestoMateriaPrima)
        Me.Controls.Add(Me.txtPrecioMateriaPrima)
        Me.Controls.Add(Me.chkProduccion)
        Me.Controls.Add(Me.txtIDArticuloFinal)
        Me.Controls.Add(Me.txtIDMateriaPrima)
        Me.Controls.Add(Me.grdBusquedaCodigoArticuloMateriaPrima)
        Me.Controls.Add(Me.grdBusquedaCodigoArticuloFinal)
        Me.Controls.Add(Me.btnBusquedaMateriaPrima)
        Me.Controls.Add(Me.btnBusquedaArticuloFinal)
        Me.Controls.Add(Me.grpCompuestos)
        Me.Controls.Add(Me.txtTotalArticuloFinal)
        Me.Controls.Add(Me.txtArticuloFinal)
        Me.Controls.Add(Me.lblTotalArticuloFinal)
        Me.Controls.Add(Me.lblArticuloFinal)
        Me.Controls.Add(Me.txtTotalMateriaPrima)
        Me.Controls.Add(Me.lblTotalMateriaPrima)
        Me.Controls.Add(Me.txtMateriaPrima)
        Me.Controls.Add(Me.lblMateriaPrima)
        Me.Controls.Add(Me.cmbArea)
        Me.Controls.Add(Me.lblArea)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FormConversionPorCompuesto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Conversión Por Compuesto"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.grpCompuestos.ResumeLayout(False)
        CType(Me.grdCompuestos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdBusquedaCodigoArticuloFinal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdBusquedaCodigoArticuloMateriaPrima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblArea As System.Windows.Forms.Label
    Friend WithEvents cmbArea As System.Windows.Forms.ComboBox
    Friend WithEvents lblMateriaPrima As System.Windows.Forms.Label
    Friend WithEvents txtMateriaPrima As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalMateriaPrima As System.Windows.Forms.Label
    Friend WithEvents txtTotalMateriaPrima As System.Windows.Forms.TextBox
    Friend WithEvents lblArticuloFinal As System.Windows.Forms.Label
    Friend WithEvents lblTotalArticuloFinal As System.Windows.Forms.Label
    Friend WithEvents txtArticuloFinal As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalArticuloFinal As System.Windows.Forms.TextBox
    Friend WithEvents grpCompuestos As System.Windows.Forms.GroupBox
    Friend WithEvents grdCompuestos As System.Windows.Forms.DataGridView
    Friend WithEvents btnBusquedaArticuloFinal As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaMateriaPrima As System.Windows.Forms.Button
    Friend WithEvents grdBusquedaCodigoArticuloFinal As System.Windows.Forms.DataGridView
    Friend WithEvents grdBusquedaCodigoArticuloMateriaPrima As System.Windows.Forms.DataGridView
    Friend WithEvents txtIDArticuloFinal As System.Windows.Forms.TextBox
    Friend WithEvents txtIDMateriaPrima As System.Windows.Forms.TextBox
    Friend WithEvents ErrorP As System.Windows.Forms.ErrorProvider
    Friend WithEvents chkProduccion As System.Windows.Forms.CheckBox
    Friend WithEvents txtPrecioMateriaPrima As System.Windows.Forms.TextBox
    Friend WithEvents lblCompuestoMateriaPrima As System.Windows.Forms.Label
    Friend WithEvents lblCompuestoArticuloFinal As System.Windows.Forms.Label
    Friend WithEvents ID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOMBRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COSTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COMPUESTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PORCCONVPORCOMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDADCOMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtMaximoMateriaPrima As System.Windows.Forms.TextBox
    Friend WithEvents txtMaximoArticuloFinal As System.Windows.Forms.TextBox
End Class
