<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormContraRecibos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormContraRecibos))
        Me.DataGridFacturas = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSPagar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnBuscarContraRecibo = New System.Windows.Forms.Button()
        Me.lblIDContraRecibo = New System.Windows.Forms.Label()
        Me.NumericDias = New System.Windows.Forms.NumericUpDown()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFechaPago = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFecha = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboFacturacion = New System.Windows.Forms.ComboBox()
        Me.lblIDProveedor = New System.Windows.Forms.Label()
        Me.txtProveedor = New System.Windows.Forms.TextBox()
        Me.btnBuscarProveedor = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateIngresoFin = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DateIngresoInicio = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DataGridBusquedaProveedor = New System.Windows.Forms.DataGridView()
        Me.CheckBusqueda = New System.Windows.Forms.CheckBox()
        Me.gbBusqueda = New System.Windows.Forms.GroupBox()
        Me.btnBuscaxFecha = New System.Windows.Forms.Button()
        Me.CheckTodos = New System.Windows.Forms.CheckBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.groupPagos = New System.Windows.Forms.GroupBox()
        Me.ComboCuenta = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CONTRARECIBO = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FOLIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FACTURA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FECHA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MONTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_CUENTAPORPAGAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_COMPRA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_CUENTAPORPAGARSUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pagado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.valor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridFacturas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericDias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridBusquedaProveedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbBusqueda.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupPagos.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridFacturas
        '
        Me.DataGridFacturas.AllowUserToAddRows = False
        Me.DataGridFacturas.AllowUserToDeleteRows = False
        Me.DataGridFacturas.AllowUserToResizeRows = False
        Me.DataGridFacturas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridFacturas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CONTRARECIBO, Me.FOLIO, Me.FACTURA, Me.FECHA, Me.MONTO, Me.ID_CUENTAPORPAGAR, Me.ID_COMPRA, Me.ID_CUENTAPORPAGARSUCURSAL, Me.pagado, Me.valor})
        Me.DataGridFacturas.Location = New System.Drawing.Point(1, 387)
        Me.DataGridFacturas.Name = "DataGridFacturas"
        Me.DataGridFacturas.RowHeadersVisible = False
        Me.DataGridFacturas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridFacturas.Size = New System.Drawing.Size(931, 311)
        Me.DataGridFacturas.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-5, 97)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(948, 5)
        Me.Panel2.TabIndex = 43
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-3, 86)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(948, 12)
        Me.Panel1.TabIndex = 42
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSGuardar, Me.TSPagar, Me.TSExcel, Me.TSEliminar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-5, -3)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(948, 96)
        Me.ToolStrip.TabIndex = 41
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = CType(resources.GetObject("TSInsertar.Image"), System.Drawing.Image)
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(65, 93)
        Me.TSInsertar.Text = "Alta"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Alta a Compra"
        '
        'TSGuardar
        '
        Me.TSGuardar.Enabled = False
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources.floppy
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(87, 93)
        Me.TSGuardar.Text = "Modificación"
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Guardar Area"
        Me.TSGuardar.Visible = False
        '
        'TSPagar
        '
        Me.TSPagar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSPagar.Image = My.Resources.Resources.dolar
        Me.TSPagar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSPagar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSPagar.Name = "TSPagar"
        Me.TSPagar.Size = New System.Drawing.Size(96, 93)
        Me.TSPagar.Text = "Pagar"
        Me.TSPagar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSPagar.ToolTipText = "Salir de ventana"
        Me.TSPagar.Visible = False
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(93, 93)
        Me.TSExcel.Text = "Re-Impresion"
        Me.TSExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSExcel.ToolTipText = "ReImpresion"
        Me.TSExcel.Visible = False
        '
        'TSEliminar
        '
        Me.TSEliminar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSEliminar.Image = My.Resources.Resources.delete
        Me.TSEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSEliminar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSEliminar.Name = "TSEliminar"
        Me.TSEliminar.Size = New System.Drawing.Size(68, 93)
        Me.TSEliminar.Text = "Cancelar"
        Me.TSEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSEliminar.ToolTipText = "Dar de baja Contra Recibo"
        Me.TSEliminar.Visible = False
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
        Me.TSSalir.ToolTipText = "Salir de ventana"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnBuscarContraRecibo)
        Me.GroupBox1.Controls.Add(Me.lblIDContraRecibo)
        Me.GroupBox1.Controls.Add(Me.NumericDias)
        Me.GroupBox1.Controls.Add(Me.btnNuevo)
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtFechaPago)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtFecha)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtTotal)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.ComboFacturacion)
        Me.GroupBox1.Controls.Add(Me.lblIDProveedor)
        Me.GroupBox1.Controls.Add(Me.txtProveedor)
        Me.GroupBox1.Controls.Add(Me.btnBuscarProveedor)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 105)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(910, 122)
        Me.GroupBox1.TabIndex = 45
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Proveedor"
        '
        'btnBuscarContraRecibo
        '
        Me.btnBuscarContraRecibo.BackgroundImage = CType(resources.GetObject("btnBuscarContraRecibo.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarContraRecibo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarContraRecibo.Location = New System.Drawing.Point(229, 17)
        Me.btnBuscarContraRecibo.Name = "btnBuscarContraRecibo"
        Me.btnBuscarContraRecibo.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarContraRecibo.TabIndex = 120
        Me.btnBuscarContraRecibo.TabStop = False
        Me.btnBuscarContraRecibo.UseVisualStyleBackColor = True
        '
        'lblIDContraRecibo
        '
        Me.lblIDContraRecibo.AutoSize = True
        Me.lblIDContraRecibo.Location = New System.Drawing.Point(296, 26)
        Me.lblIDContraRecibo.Name = "lblIDContraRecibo"
        Me.lblIDContraRecibo.Size = New System.Drawing.Size(0, 13)
        Me.lblIDContraRecibo.TabIndex = 118
        Me.lblIDContraRecibo.Visible = False
        '
        'NumericDias
        '
        Me.NumericDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericDias.Location = New System.Drawing.Point(862, 53)
        Me.NumericDias.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericDias.Name = "NumericDias"
        Me.NumericDias.Size = New System.Drawing.Size(42, 26)
        Me.NumericDias.TabIndex = 117
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(269, 18)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(55, 29)
        Me.btnNuevo.TabIndex = 116
        Me.btnNuevo.TabStop = False
        Me.btnNuevo.Text = ">>>"
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'txtID
        '
        Me.txtID.AccessibleName = "1"
        Me.txtID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.Location = New System.Drawing.Point(76, 18)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(147, 29)
        Me.txtID.TabIndex = 1
        Me.txtID.Tag = "FOLIO"
        Me.txtID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(30, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 21)
        Me.Label9.TabIndex = 115
        Me.Label9.Text = "Folio:"
        '
        'txtFechaPago
        '
        Me.txtFechaPago.AccessibleName = "1"
        Me.txtFechaPago.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFechaPago.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFechaPago.Location = New System.Drawing.Point(599, 87)
        Me.txtFechaPago.Name = "txtFechaPago"
        Me.txtFechaPago.ReadOnly = True
        Me.txtFechaPago.Size = New System.Drawing.Size(257, 29)
        Me.txtFechaPago.TabIndex = 112
        Me.txtFechaPago.TabStop = False
        Me.txtFechaPago.Tag = "FOLIO"
        Me.txtFechaPago.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(510, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 21)
        Me.Label8.TabIndex = 113
        Me.Label8.Text = "Fecha Pago:"
        '
        'txtFecha
        '
        Me.txtFecha.AccessibleName = "1"
        Me.txtFecha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFecha.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFecha.Location = New System.Drawing.Point(599, 52)
        Me.txtFecha.Name = "txtFecha"
        Me.txtFecha.ReadOnly = True
        Me.txtFecha.Size = New System.Drawing.Size(257, 29)
        Me.txtFecha.TabIndex = 109
        Me.txtFecha.TabStop = False
        Me.txtFecha.Tag = "FOLIO"
        Me.txtFecha.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(455, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(147, 21)
        Me.Label7.TabIndex = 110
        Me.Label7.Text = "Fecha Contrarecibo:"
        '
        'txtTotal
        '
        Me.txtTotal.AccessibleName = "1"
        Me.txtTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(599, 13)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(257, 29)
        Me.txtTotal.TabIndex = 107
        Me.txtTotal.TabStop = False
        Me.txtTotal.Tag = "FOLIO"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(543, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 21)
        Me.Label6.TabIndex = 108
        Me.Label6.Text = "Total: $"
        '
        'ComboFacturacion
        '
        Me.ComboFacturacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFacturacion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboFacturacion.FormattingEnabled = True
        Me.ComboFacturacion.Location = New System.Drawing.Point(76, 87)
        Me.ComboFacturacion.Name = "ComboFacturacion"
        Me.ComboFacturacion.Size = New System.Drawing.Size(300, 29)
        Me.ComboFacturacion.TabIndex = 3
        '
        'lblIDProveedor
        '
        Me.lblIDProveedor.AutoSize = True
        Me.lblIDProveedor.Location = New System.Drawing.Point(420, 48)
        Me.lblIDProveedor.Name = "lblIDProveedor"
        Me.lblIDProveedor.Size = New System.Drawing.Size(0, 13)
        Me.lblIDProveedor.TabIndex = 98
        Me.lblIDProveedor.Visible = False
        '
        'txtProveedor
        '
        Me.txtProveedor.AccessibleName = "1"
        Me.txtProveedor.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProveedor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProveedor.Location = New System.Drawing.Point(76, 51)
        Me.txtProveedor.Name = "txtProveedor"
        Me.txtProveedor.Size = New System.Drawing.Size(300, 29)
        Me.txtProveedor.TabIndex = 2
        Me.txtProveedor.Tag = "FOLIO"
        '
        'btnBuscarProveedor
        '
        Me.btnBuscarProveedor.BackgroundImage = CType(resources.GetObject("btnBuscarProveedor.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarProveedor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarProveedor.Location = New System.Drawing.Point(379, 50)
        Me.btnBuscarProveedor.Name = "btnBuscarProveedor"
        Me.btnBuscarProveedor.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarProveedor.TabIndex = 96
        Me.btnBuscarProveedor.TabStop = False
        Me.btnBuscarProveedor.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 21)
        Me.Label2.TabIndex = 97
        Me.Label2.Text = "Nombre:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 21)
        Me.Label3.TabIndex = 103
        Me.Label3.Text = "R. Social"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(862, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 21)
        Me.Label1.TabIndex = 119
        Me.Label1.Text = "Dias"
        '
        'DateIngresoFin
        '
        Me.DateIngresoFin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateIngresoFin.Location = New System.Drawing.Point(547, 19)
        Me.DateIngresoFin.Name = "DateIngresoFin"
        Me.DateIngresoFin.Size = New System.Drawing.Size(301, 29)
        Me.DateIngresoFin.TabIndex = 104
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(533, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 21)
        Me.Label4.TabIndex = 105
        Me.Label4.Text = "a"
        '
        'DateIngresoInicio
        '
        Me.DateIngresoInicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateIngresoInicio.Location = New System.Drawing.Point(222, 19)
        Me.DateIngresoInicio.Name = "DateIngresoInicio"
        Me.DateIngresoInicio.Size = New System.Drawing.Size(305, 29)
        Me.DateIngresoInicio.TabIndex = 100
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(199, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 21)
        Me.Label5.TabIndex = 106
        Me.Label5.Text = "de"
        '
        'DataGridBusquedaProveedor
        '
        Me.DataGridBusquedaProveedor.AllowUserToAddRows = False
        Me.DataGridBusquedaProveedor.AllowUserToDeleteRows = False
        Me.DataGridBusquedaProveedor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaProveedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaProveedor.Location = New System.Drawing.Point(949, 148)
        Me.DataGridBusquedaProveedor.Name = "DataGridBusquedaProveedor"
        Me.DataGridBusquedaProveedor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaProveedor.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaProveedor.TabIndex = 59
        '
        'CheckBusqueda
        '
        Me.CheckBusqueda.AutoSize = True
        Me.CheckBusqueda.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBusqueda.Location = New System.Drawing.Point(47, 23)
        Me.CheckBusqueda.Name = "CheckBusqueda"
        Me.CheckBusqueda.Size = New System.Drawing.Size(146, 25)
        Me.CheckBusqueda.TabIndex = 111
        Me.CheckBusqueda.Text = "Fecha de Ingreso"
        Me.CheckBusqueda.UseVisualStyleBackColor = True
        '
        'gbBusqueda
        '
        Me.gbBusqueda.Controls.Add(Me.btnBuscaxFecha)
        Me.gbBusqueda.Controls.Add(Me.DateIngresoInicio)
        Me.gbBusqueda.Controls.Add(Me.CheckBusqueda)
        Me.gbBusqueda.Controls.Add(Me.Label5)
        Me.gbBusqueda.Controls.Add(Me.DateIngresoFin)
        Me.gbBusqueda.Controls.Add(Me.Label4)
        Me.gbBusqueda.Enabled = False
        Me.gbBusqueda.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbBusqueda.Location = New System.Drawing.Point(11, 231)
        Me.gbBusqueda.Name = "gbBusqueda"
        Me.gbBusqueda.Size = New System.Drawing.Size(910, 56)
        Me.gbBusqueda.TabIndex = 60
        Me.gbBusqueda.TabStop = False
        Me.gbBusqueda.Text = "Busqueda por:"
        '
        'btnBuscaxFecha
        '
        Me.btnBuscaxFecha.BackgroundImage = CType(resources.GetObject("btnBuscaxFecha.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscaxFecha.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscaxFecha.Location = New System.Drawing.Point(854, 18)
        Me.btnBuscaxFecha.Name = "btnBuscaxFecha"
        Me.btnBuscaxFecha.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscaxFecha.TabIndex = 112
        Me.btnBuscaxFecha.TabStop = False
        Me.btnBuscaxFecha.UseVisualStyleBackColor = True
        '
        'CheckTodos
        '
        Me.CheckTodos.AutoSize = True
        Me.CheckTodos.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckTodos.Location = New System.Drawing.Point(12, 360)
        Me.CheckTodos.Name = "CheckTodos"
        Me.CheckTodos.Size = New System.Drawing.Size(149, 24)
        Me.CheckTodos.TabIndex = 113
        Me.CheckTodos.Text = "Seleccionar Todos"
        Me.CheckTodos.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(811, -3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 116
        Me.PictureBox2.TabStop = False
        '
        'groupPagos
        '
        Me.groupPagos.Controls.Add(Me.ComboCuenta)
        Me.groupPagos.Controls.Add(Me.Label10)
        Me.groupPagos.Enabled = False
        Me.groupPagos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupPagos.Location = New System.Drawing.Point(12, 291)
        Me.groupPagos.Name = "groupPagos"
        Me.groupPagos.Size = New System.Drawing.Size(910, 61)
        Me.groupPagos.TabIndex = 131
        Me.groupPagos.TabStop = False
        Me.groupPagos.Text = "Información de pagos"
        '
        'ComboCuenta
        '
        Me.ComboCuenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCuenta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboCuenta.FormattingEnabled = True
        Me.ComboCuenta.Location = New System.Drawing.Point(66, 24)
        Me.ComboCuenta.Name = "ComboCuenta"
        Me.ComboCuenta.Size = New System.Drawing.Size(267, 29)
        Me.ComboCuenta.TabIndex = 131
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 21)
        Me.Label10.TabIndex = 132
        Me.Label10.Text = "Cuenta"
        '
        'CONTRARECIBO
        '
        Me.CONTRARECIBO.DataPropertyName = "CONTRARECIBO"
        Me.CONTRARECIBO.HeaderText = "CONTRARECIBO"
        Me.CONTRARECIBO.Name = "CONTRARECIBO"
        '
        'FOLIO
        '
        Me.FOLIO.DataPropertyName = "FOLIO"
        Me.FOLIO.HeaderText = "FOLIO"
        Me.FOLIO.Name = "FOLIO"
        Me.FOLIO.ReadOnly = True
        Me.FOLIO.Width = 150
        '
        'FACTURA
        '
        Me.FACTURA.DataPropertyName = "FACTURA"
        Me.FACTURA.HeaderText = "FACTURA"
        Me.FACTURA.Name = "FACTURA"
        Me.FACTURA.ReadOnly = True
        Me.FACTURA.Width = 120
        '
        'FECHA
        '
        Me.FECHA.DataPropertyName = "FECHAALTA"
        Me.FECHA.HeaderText = "FECHA"
        Me.FECHA.Name = "FECHA"
        Me.FECHA.ReadOnly = True
        '
        'MONTO
        '
        Me.MONTO.DataPropertyName = "TOTAL"
        Me.MONTO.HeaderText = "MONTO"
        Me.MONTO.Name = "MONTO"
        Me.MONTO.ReadOnly = True
        Me.MONTO.Width = 150
        '
        'ID_CUENTAPORPAGAR
        '
        Me.ID_CUENTAPORPAGAR.DataPropertyName = "ID_CUENTAPORPAGAR"
        Me.ID_CUENTAPORPAGAR.HeaderText = "FOLIO CXP"
        Me.ID_CUENTAPORPAGAR.Name = "ID_CUENTAPORPAGAR"
        '
        'ID_COMPRA
        '
        Me.ID_COMPRA.DataPropertyName = "ID_COMPRA"
        Me.ID_COMPRA.HeaderText = "ID_COMPRA"
        Me.ID_COMPRA.Name = "ID_COMPRA"
        Me.ID_COMPRA.ReadOnly = True
        Me.ID_COMPRA.Visible = False
        '
        'ID_CUENTAPORPAGARSUCURSAL
        '
        Me.ID_CUENTAPORPAGARSUCURSAL.DataPropertyName = "ID_CUENTAPORPAGARSUCURSAL"
        Me.ID_CUENTAPORPAGARSUCURSAL.HeaderText = "ID_CUENTAPORPAGARSUCURSAL"
        Me.ID_CUENTAPORPAGARSUCURSAL.Name = "ID_CUENTAPORPAGARSUCURSAL"
        Me.ID_CUENTAPORPAGARSUCURSAL.ReadOnly = True
        Me.ID_CUENTAPORPAGARSUCURSAL.Visible = False
        '
        'pagado
        '
        Me.pagado.DataPropertyName = "pagado"
        Me.pagado.HeaderText = "Pagado"
        Me.pagado.Name = "pagado"
        Me.pagado.Visible = False
        '
        'valor
        '
        Me.valor.DataPropertyName = "valor"
        Me.valor.HeaderText = "valor"
        Me.valor.Name = "valor"
        Me.valor.Visible = False
        '
        'FormContraRecibos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(932, 707)
        Me.ControlBox = False
        Me.Controls.Add(Me.groupPagos)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.gbBusqueda)
        Me.Controls.Add(Me.DataGridBusquedaProveedor)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DataGridFacturas)
        Me.Controls.Add(Me.CheckTodos)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormContraRecibos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contra Recibos"
        CType(Me.DataGridFacturas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericDias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridBusquedaProveedor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbBusqueda.ResumeLayout(False)
        Me.gbBusqueda.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupPagos.ResumeLayout(False)
        Me.groupPagos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridFacturas As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblIDProveedor As System.Windows.Forms.Label
    Friend WithEvents txtProveedor As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscarProveedor As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateIngresoInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboFacturacion As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DataGridBusquedaProveedor As System.Windows.Forms.DataGridView
    Friend WithEvents DateIngresoFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFecha As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBusqueda As System.Windows.Forms.CheckBox
    Friend WithEvents txtFechaPago As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents gbBusqueda As System.Windows.Forms.GroupBox
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents NumericDias As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckTodos As System.Windows.Forms.CheckBox
    Friend WithEvents lblIDContraRecibo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnBuscarContraRecibo As System.Windows.Forms.Button
    Friend WithEvents btnBuscaxFecha As System.Windows.Forms.Button
    Friend WithEvents TSPagar As System.Windows.Forms.ToolStripButton
    Friend WithEvents groupPagos As System.Windows.Forms.GroupBox
    Friend WithEvents ComboCuenta As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CONTRARECIBO As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents FOLIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FACTURA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FECHA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MONTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_CUENTAPORPAGAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_COMPRA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_CUENTAPORPAGARSUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pagado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents valor As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
