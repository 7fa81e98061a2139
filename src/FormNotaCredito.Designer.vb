<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormNotaCredito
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormNotaCredito))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSReimprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.DataGridCompra = New System.Windows.Forms.DataGridView()
        Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_UNIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PIEZAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADPIEZAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_UNIDADPIEZAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RANGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PRECIOUNITARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DESCUENTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMPORTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TIPODESCUENTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_IVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EDITADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ELIMINADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEVOLVER = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_COMPRADETALLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DESCUENTOORIGINAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblIDCompraSuc = New System.Windows.Forms.Label()
        Me.txtProveedor = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFactura = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTotalCompra = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDescuentoCompra = New System.Windows.Forms.TextBox()
        Me.txtIVACompra = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSubtotalCompra = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtFecha = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.label787 = New System.Windows.Forms.Label()
        Me.panelDetalles = New System.Windows.Forms.Panel()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.btnRegresar = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.lbIDCxpSucursal = New System.Windows.Forms.Label()
        Me.txtContrarecibo = New System.Windows.Forms.TextBox()
        Me.txtPagada = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbIDCxp = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnBuscarCompra = New System.Windows.Forms.Button()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridCompra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.panelDetalles.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(1, 93)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(958, 5)
        Me.Panel2.TabIndex = 100
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(1, 85)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(958, 8)
        Me.Panel1.TabIndex = 99
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSGuardar, Me.TSReimprimir, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(1, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(958, 93)
        Me.ToolStrip.TabIndex = 98
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources._1390967628_save
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(68, 90)
        Me.TSGuardar.Text = "Guardar"
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Guardar Nota de Crédito"
        '
        'TSReimprimir
        '
        Me.TSReimprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSReimprimir.Image = My.Resources.Resources.impresora64x64
        Me.TSReimprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSReimprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSReimprimir.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSReimprimir.Name = "TSReimprimir"
        Me.TSReimprimir.Size = New System.Drawing.Size(76, 90)
        Me.TSReimprimir.Text = "Reimprimir"
        Me.TSReimprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSReimprimir.ToolTipText = "Reimprimir Nota de crédito"
        Me.TSReimprimir.Visible = False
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
        'DataGridCompra
        '
        Me.DataGridCompra.AllowUserToAddRows = False
        Me.DataGridCompra.AllowUserToDeleteRows = False
        Me.DataGridCompra.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridCompra.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridCompra.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridCompra.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_ARTICULO, Me.ARTICULO, Me.CANTIDAD, Me.UNIDAD, Me.ID_UNIDAD, Me.PIEZAS, Me.UNIDADPIEZAS, Me.ID_UNIDADPIEZAS, Me.RANGO, Me.TOTAL, Me.PRECIOUNITARIO, Me.IVA, Me.DESCUENTO, Me.IMPORTE, Me.TIPODESCUENTO, Me.ID_IVA, Me.EDITADO, Me.ELIMINADO, Me.BD, Me.UNIDADE, Me.DEVOLVER, Me.ID_COMPRADETALLE, Me.ID_SUCURSAL, Me.DESCUENTOORIGINAL})
        Me.DataGridCompra.Location = New System.Drawing.Point(12, 174)
        Me.DataGridCompra.Name = "DataGridCompra"
        Me.DataGridCompra.RowHeadersVisible = False
        Me.DataGridCompra.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridCompra.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridCompra.Size = New System.Drawing.Size(937, 367)
        Me.DataGridCompra.TabIndex = 101
        '
        'ID_ARTICULO
        '
        Me.ID_ARTICULO.DataPropertyName = "ID_ARTICULO"
        Me.ID_ARTICULO.HeaderText = "ID_ARTICULO"
        Me.ID_ARTICULO.Name = "ID_ARTICULO"
        Me.ID_ARTICULO.ReadOnly = True
        Me.ID_ARTICULO.Visible = False
        '
        'ARTICULO
        '
        Me.ARTICULO.DataPropertyName = "ARTICULO"
        Me.ARTICULO.HeaderText = "ARTICULO"
        Me.ARTICULO.Name = "ARTICULO"
        Me.ARTICULO.ReadOnly = True
        Me.ARTICULO.Width = 200
        '
        'CANTIDAD
        '
        Me.CANTIDAD.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CANTIDAD.DefaultCellStyle = DataGridViewCellStyle1
        Me.CANTIDAD.HeaderText = "CANTIDAD"
        Me.CANTIDAD.Name = "CANTIDAD"
        Me.CANTIDAD.ReadOnly = True
        Me.CANTIDAD.Visible = False
        Me.CANTIDAD.Width = 70
        '
        'UNIDAD
        '
        Me.UNIDAD.DataPropertyName = "UNIDAD"
        Me.UNIDAD.HeaderText = "UNIDAD"
        Me.UNIDAD.Name = "UNIDAD"
        Me.UNIDAD.ReadOnly = True
        Me.UNIDAD.Visible = False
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
        Me.PIEZAS.HeaderText = "PIEZAS"
        Me.PIEZAS.Name = "PIEZAS"
        Me.PIEZAS.ReadOnly = True
        Me.PIEZAS.Visible = False
        Me.PIEZAS.Width = 70
        '
        'UNIDADPIEZAS
        '
        Me.UNIDADPIEZAS.DataPropertyName = "UNIDADPIEZAS"
        Me.UNIDADPIEZAS.HeaderText = "UNIDAD"
        Me.UNIDADPIEZAS.Name = "UNIDADPIEZAS"
        Me.UNIDADPIEZAS.ReadOnly = True
        Me.UNIDADPIEZAS.Visible = False
        Me.UNIDADPIEZAS.Width = 80
        '
        'ID_UNIDADPIEZAS
        '
        Me.ID_UNIDADPIEZAS.DataPropertyName = "ID_UNIDADPIEZAS"
        Me.ID_UNIDADPIEZAS.HeaderText = "ID_UNIDADPIEZAS"
        Me.ID_UNIDADPIEZAS.Name = "ID_UNIDADPIEZAS"
        Me.ID_UNIDADPIEZAS.ReadOnly = True
        Me.ID_UNIDADPIEZAS.Visible = False
        '
        'RANGO
        '
        Me.RANGO.DataPropertyName = "RANGO"
        Me.RANGO.HeaderText = "RANGO"
        Me.RANGO.Name = "RANGO"
        Me.RANGO.ReadOnly = True
        Me.RANGO.Visible = False
        Me.RANGO.Width = 70
        '
        'TOTAL
        '
        Me.TOTAL.DataPropertyName = "TOTAL"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL.DefaultCellStyle = DataGridViewCellStyle2
        Me.TOTAL.HeaderText = "TOTAL"
        Me.TOTAL.Name = "TOTAL"
        Me.TOTAL.ReadOnly = True
        Me.TOTAL.Width = 130
        '
        'PRECIOUNITARIO
        '
        Me.PRECIOUNITARIO.DataPropertyName = "PRECIOUNITARIO"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PRECIOUNITARIO.DefaultCellStyle = DataGridViewCellStyle3
        Me.PRECIOUNITARIO.HeaderText = "PRECIO UNITARIO"
        Me.PRECIOUNITARIO.Name = "PRECIOUNITARIO"
        Me.PRECIOUNITARIO.ReadOnly = True
        Me.PRECIOUNITARIO.Width = 120
        '
        'IVA
        '
        Me.IVA.DataPropertyName = "IVA"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.IVA.DefaultCellStyle = DataGridViewCellStyle5
        Me.IVA.HeaderText = "IVA"
        Me.IVA.Name = "IVA"
        Me.IVA.ReadOnly = True
        Me.IVA.Width = 60
        '
        'DESCUENTO
        '
        Me.DESCUENTO.DataPropertyName = "DESCUENTO"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DESCUENTO.DefaultCellStyle = DataGridViewCellStyle6
        Me.DESCUENTO.HeaderText = "DESCUENTO"
        Me.DESCUENTO.Name = "DESCUENTO"
        Me.DESCUENTO.ReadOnly = True
        Me.DESCUENTO.Width = 120
        '
        'IMPORTE
        '
        Me.IMPORTE.DataPropertyName = "IMPORTE"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.IMPORTE.DefaultCellStyle = DataGridViewCellStyle7
        Me.IMPORTE.HeaderText = "IMPORTE"
        Me.IMPORTE.Name = "IMPORTE"
        Me.IMPORTE.ReadOnly = True
        Me.IMPORTE.Width = 130
        '
        'TIPODESCUENTO
        '
        Me.TIPODESCUENTO.DataPropertyName = "TIPODESCUENTO"
        Me.TIPODESCUENTO.HeaderText = "TIPODESCUENTO"
        Me.TIPODESCUENTO.Name = "TIPODESCUENTO"
        Me.TIPODESCUENTO.ReadOnly = True
        Me.TIPODESCUENTO.Visible = False
        '
        'ID_IVA
        '
        Me.ID_IVA.DataPropertyName = "ID_IVA"
        Me.ID_IVA.HeaderText = "ID_IVA"
        Me.ID_IVA.Name = "ID_IVA"
        Me.ID_IVA.ReadOnly = True
        Me.ID_IVA.Visible = False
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
        'UNIDADE
        '
        Me.UNIDADE.HeaderText = "UNIDADE"
        Me.UNIDADE.Name = "UNIDADE"
        Me.UNIDADE.ReadOnly = True
        Me.UNIDADE.Visible = False
        '
        'DEVOLVER
        '
        Me.DEVOLVER.DataPropertyName = "DEVOLVER"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DEVOLVER.DefaultCellStyle = DataGridViewCellStyle8
        Me.DEVOLVER.HeaderText = "UNIDADES A DEVOLVER"
        Me.DEVOLVER.Name = "DEVOLVER"
        Me.DEVOLVER.Width = 150
        '
        'ID_COMPRADETALLE
        '
        Me.ID_COMPRADETALLE.DataPropertyName = "ID_COMPRADETALLE"
        Me.ID_COMPRADETALLE.HeaderText = "ID_COMPRADETALLE"
        Me.ID_COMPRADETALLE.Name = "ID_COMPRADETALLE"
        Me.ID_COMPRADETALLE.ReadOnly = True
        Me.ID_COMPRADETALLE.Visible = False
        '
        'ID_SUCURSAL
        '
        Me.ID_SUCURSAL.DataPropertyName = "ID_SUCURSAL"
        Me.ID_SUCURSAL.HeaderText = "ID_SUCURSAL"
        Me.ID_SUCURSAL.Name = "ID_SUCURSAL"
        Me.ID_SUCURSAL.ReadOnly = True
        Me.ID_SUCURSAL.Visible = False
        '
        'DESCUENTOORIGINAL
        '
        Me.DESCUENTOORIGINAL.DataPropertyName = "DESCUENTOORIGINAL"
        Me.DESCUENTOORIGINAL.HeaderText = "DESCUENTOORIGINAL"
        Me.DESCUENTOORIGINAL.Name = "DESCUENTOORIGINAL"
        Me.DESCUENTOORIGINAL.ReadOnly = True
        Me.DESCUENTOORIGINAL.Visible = False
        '
        'txtID
        '
        Me.txtID.AccessibleName = "1"
        Me.txtID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.Location = New System.Drawing.Point(123, 104)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(114, 29)
        Me.txtID.TabIndex = 103
        Me.txtID.TabStop = False
        Me.txtID.Tag = "FOLIO"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(74, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 21)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "Folio:"
        '
        'lblIDCompraSuc
        '
        Me.lblIDCompraSuc.AutoSize = True
        Me.lblIDCompraSuc.Location = New System.Drawing.Point(631, 142)
        Me.lblIDCompraSuc.Name = "lblIDCompraSuc"
        Me.lblIDCompraSuc.Size = New System.Drawing.Size(123, 21)
        Me.lblIDCompraSuc.TabIndex = 106
        Me.lblIDCompraSuc.Text = "lblIDCompraSuc"
        '
        'txtProveedor
        '
        Me.txtProveedor.AccessibleName = "1"
        Me.txtProveedor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProveedor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProveedor.Location = New System.Drawing.Point(123, 139)
        Me.txtProveedor.Name = "txtProveedor"
        Me.txtProveedor.ReadOnly = True
        Me.txtProveedor.Size = New System.Drawing.Size(495, 29)
        Me.txtProveedor.TabIndex = 108
        Me.txtProveedor.TabStop = False
        Me.txtProveedor.Tag = "PROVEEDOR"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(35, 142)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 21)
        Me.Label2.TabIndex = 107
        Me.Label2.Text = "Proveedor:"
        '
        'txtFactura
        '
        Me.txtFactura.AccessibleName = "1"
        Me.txtFactura.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFactura.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFactura.Location = New System.Drawing.Point(424, 105)
        Me.txtFactura.Name = "txtFactura"
        Me.txtFactura.ReadOnly = True
        Me.txtFactura.Size = New System.Drawing.Size(194, 29)
        Me.txtFactura.TabIndex = 110
        Me.txtFactura.TabStop = False
        Me.txtFactura.Tag = "FACTURA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(354, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 21)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "Factura:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTotalCompra)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Location = New System.Drawing.Point(716, 547)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(233, 85)
        Me.GroupBox1.TabIndex = 126
        Me.GroupBox1.TabStop = False
        '
        'txtTotalCompra
        '
        Me.txtTotalCompra.BackColor = System.Drawing.Color.Gold
        Me.txtTotalCompra.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCompra.Location = New System.Drawing.Point(60, 46)
        Me.txtTotalCompra.Name = "txtTotalCompra"
        Me.txtTotalCompra.ReadOnly = True
        Me.txtTotalCompra.Size = New System.Drawing.Size(166, 29)
        Me.txtTotalCompra.TabIndex = 51
        Me.txtTotalCompra.Tag = "Total"
        Me.txtTotalCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 21)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Total:"
        '
        'txtDescuentoCompra
        '
        Me.txtDescuentoCompra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuentoCompra.Location = New System.Drawing.Point(544, 581)
        Me.txtDescuentoCompra.Name = "txtDescuentoCompra"
        Me.txtDescuentoCompra.ReadOnly = True
        Me.txtDescuentoCompra.Size = New System.Drawing.Size(166, 23)
        Me.txtDescuentoCompra.TabIndex = 125
        Me.txtDescuentoCompra.Tag = "Descuento"
        Me.txtDescuentoCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIVACompra
        '
        Me.txtIVACompra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIVACompra.Location = New System.Drawing.Point(544, 609)
        Me.txtIVACompra.Name = "txtIVACompra"
        Me.txtIVACompra.ReadOnly = True
        Me.txtIVACompra.Size = New System.Drawing.Size(166, 23)
        Me.txtIVACompra.TabIndex = 123
        Me.txtIVACompra.Tag = "IVA"
        Me.txtIVACompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(481, 584)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 15)
        Me.Label16.TabIndex = 124
        Me.Label16.Text = "Descuento:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(520, 612)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 15)
        Me.Label14.TabIndex = 121
        Me.Label14.Text = "IVA:"
        '
        'txtSubtotalCompra
        '
        Me.txtSubtotalCompra.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubtotalCompra.Location = New System.Drawing.Point(544, 553)
        Me.txtSubtotalCompra.Name = "txtSubtotalCompra"
        Me.txtSubtotalCompra.ReadOnly = True
        Me.txtSubtotalCompra.Size = New System.Drawing.Size(166, 23)
        Me.txtSubtotalCompra.TabIndex = 122
        Me.txtSubtotalCompra.Tag = "Sub Total"
        Me.txtSubtotalCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(485, 556)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 15)
        Me.Label15.TabIndex = 120
        Me.Label15.Text = "Sub-Total:"
        '
        'txtFecha
        '
        Me.txtFecha.AccessibleName = "1"
        Me.txtFecha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFecha.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFecha.Location = New System.Drawing.Point(689, 105)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.ReadOnly = True
        Me.txtFecha.Size = New System.Drawing.Size(194, 29)
        Me.txtFecha.TabIndex = 128
        Me.txtFecha.TabStop = False
        Me.txtFecha.Tag = "FACTURA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(631, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 21)
        Me.Label4.TabIndex = 127
        Me.Label4.Text = "Fecha:"
        '
        'txtStatus
        '
        Me.txtStatus.AccessibleName = "1"
        Me.txtStatus.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(688, 139)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(195, 29)
        Me.txtStatus.TabIndex = 129
        Me.txtStatus.TabStop = False
        Me.txtStatus.Tag = "Status"
        Me.txtStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'label787
        '
        Me.label787.AutoSize = True
        Me.label787.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label787.Location = New System.Drawing.Point(636, 143)
        Me.label787.Name = "label787"
        Me.label787.Size = New System.Drawing.Size(53, 21)
        Me.label787.TabIndex = 130
        Me.label787.Text = "Status"
        '
        'panelDetalles
        '
        Me.panelDetalles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelDetalles.Controls.Add(Me.btnGuardar)
        Me.panelDetalles.Controls.Add(Me.btnRegresar)
        Me.panelDetalles.Controls.Add(Me.Label9)
        Me.panelDetalles.Controls.Add(Me.txtMotivo)
        Me.panelDetalles.Location = New System.Drawing.Point(264, 265)
        Me.panelDetalles.Name = "panelDetalles"
        Me.panelDetalles.Size = New System.Drawing.Size(470, 207)
        Me.panelDetalles.TabIndex = 132
        Me.panelDetalles.Visible = False
        '
        'btnGuardar
        '
        Me.btnGuardar.Location = New System.Drawing.Point(341, 156)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(110, 40)
        Me.btnGuardar.TabIndex = 10
        Me.btnGuardar.Text = "Guardar"
        Me.btnGuardar.UseVisualStyleBackColor = True
        '
        'btnRegresar
        '
        Me.btnRegresar.Location = New System.Drawing.Point(208, 156)
        Me.btnRegresar.Name = "btnRegresar"
        Me.btnRegresar.Size = New System.Drawing.Size(110, 40)
        Me.btnRegresar.TabIndex = 9
        Me.btnRegresar.Text = "Regresar"
        Me.btnRegresar.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(17, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(251, 21)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "MOTIVO DE LA NOTA DE CRÉDITO"
        '
        'txtMotivo
        '
        Me.txtMotivo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMotivo.Location = New System.Drawing.Point(14, 40)
        Me.txtMotivo.MaxLength = 200
        Me.txtMotivo.Multiline = True
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.Size = New System.Drawing.Size(436, 108)
        Me.txtMotivo.TabIndex = 5
        '
        'lbIDCxpSucursal
        '
        Me.lbIDCxpSucursal.AutoSize = True
        Me.lbIDCxpSucursal.Location = New System.Drawing.Point(295, 553)
        Me.lbIDCxpSucursal.Name = "lbIDCxpSucursal"
        Me.lbIDCxpSucursal.Size = New System.Drawing.Size(123, 21)
        Me.lbIDCxpSucursal.TabIndex = 134
        Me.lbIDCxpSucursal.Text = "lbIDCxpSucursal"
        Me.lbIDCxpSucursal.Visible = False
        '
        'txtContrarecibo
        '
        Me.txtContrarecibo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContrarecibo.Location = New System.Drawing.Point(123, 581)
        Me.txtContrarecibo.Name = "txtContrarecibo"
        Me.txtContrarecibo.ReadOnly = True
        Me.txtContrarecibo.Size = New System.Drawing.Size(166, 23)
        Me.txtContrarecibo.TabIndex = 140
        Me.txtContrarecibo.Tag = "Descuento"
        Me.txtContrarecibo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPagada
        '
        Me.txtPagada.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPagada.Location = New System.Drawing.Point(123, 609)
        Me.txtPagada.Name = "txtPagada"
        Me.txtPagada.ReadOnly = True
        Me.txtPagada.Size = New System.Drawing.Size(166, 23)
        Me.txtPagada.TabIndex = 138
        Me.txtPagada.Tag = "IVA"
        Me.txtPagada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(22, 584)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 15)
        Me.Label10.TabIndex = 139
        Me.Label10.Text = "CONTRARECIBO:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(63, 613)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 15)
        Me.Label11.TabIndex = 136
        Me.Label11.Text = "PAGADA:"
        '
        'lbIDCxp
        '
        Me.lbIDCxp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIDCxp.Location = New System.Drawing.Point(123, 553)
        Me.lbIDCxp.Name = "lbIDCxp"
        Me.lbIDCxp.ReadOnly = True
        Me.lbIDCxp.Size = New System.Drawing.Size(166, 23)
        Me.lbIDCxp.TabIndex = 137
        Me.lbIDCxp.Tag = "Cuenta por pagar"
        Me.lbIDCxp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(88, 557)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 15)
        Me.Label12.TabIndex = 135
        Me.Label12.Text = "CXP:"
        '
        'btnBuscarCompra
        '
        Me.btnBuscarCompra.BackgroundImage = CType(resources.GetObject("btnBuscarCompra.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarCompra.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarCompra.Location = New System.Drawing.Point(244, 103)
        Me.btnBuscarCompra.Name = "btnBuscarCompra"
        Me.btnBuscarCompra.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarCompra.TabIndex = 105
        Me.btnBuscarCompra.TabStop = False
        Me.btnBuscarCompra.UseVisualStyleBackColor = True
        '
        'btnNuevo
        '
        Me.btnNuevo.Image = My.Resources.Resources.limpiar_icon2_fw
        Me.btnNuevo.Location = New System.Drawing.Point(279, 104)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(55, 29)
        Me.btnNuevo.TabIndex = 104
        Me.btnNuevo.TabStop = False
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(827, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 131
        Me.PictureBox2.TabStop = False
        '
        'FormNotaCredito
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(957, 639)
        Me.Controls.Add(Me.txtContrarecibo)
        Me.Controls.Add(Me.txtPagada)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lbIDCxp)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lbIDCxpSucursal)
        Me.Controls.Add(Me.panelDetalles)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.label787)
        Me.Controls.Add(Me.txtFecha)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtDescuentoCompra)
        Me.Controls.Add(Me.txtIVACompra)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtSubtotalCompra)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtFactura)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtProveedor)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblIDCompraSuc)
        Me.Controls.Add(Me.btnBuscarCompra)
        Me.Controls.Add(Me.btnNuevo)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridCompra)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormNotaCredito"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NOTA DE CRÉDITO"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridCompra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.panelDetalles.ResumeLayout(False)
        Me.panelDetalles.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridCompra As System.Windows.Forms.DataGridView
    Friend WithEvents btnBuscarCompra As System.Windows.Forms.Button
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblIDCompraSuc As System.Windows.Forms.Label
    Friend WithEvents txtProveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFactura As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalCompra As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDescuentoCompra As System.Windows.Forms.TextBox
    Friend WithEvents txtIVACompra As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSubtotalCompra As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtFecha As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents label787 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents panelDetalles As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMotivo As System.Windows.Forms.TextBox
    Friend WithEvents lbIDCxpSucursal As System.Windows.Forms.Label
    Friend WithEvents txtContrarecibo As System.Windows.Forms.TextBox
    Friend WithEvents txtPagada As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbIDCxp As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents btnRegresar As System.Windows.Forms.Button
    Friend WithEvents ID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_UNIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PIEZAS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDADPIEZAS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_UNIDADPIEZAS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RANGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PRECIOUNITARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DESCUENTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMPORTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TIPODESCUENTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_IVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EDITADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ELIMINADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDADE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEVOLVER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_COMPRADETALLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DESCUENTOORIGINAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TSReimprimir As System.Windows.Forms.ToolStripButton
End Class
