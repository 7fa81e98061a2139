<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGastosCorteDiario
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGastosCorteDiario))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTotalCompra = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DateTimeAlta = New System.Windows.Forms.DateTimePicker()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupGasto = New System.Windows.Forms.GroupBox()
        Me.btnAltaEmpresa = New System.Windows.Forms.Button()
        Me.ComboEmpresa = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnAltaGasto = New System.Windows.Forms.Button()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.txtImporte = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblIDservicio = New System.Windows.Forms.Label()
        Me.txtServicio = New System.Windows.Forms.TextBox()
        Me.btnBuscarServicio = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupCompra = New System.Windows.Forms.GroupBox()
        Me.idcompragasto = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGridBusquedaGasto = New System.Windows.Forms.DataGridView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboCuenta = New System.Windows.Forms.ComboBox()
        Me.lblIDSuc = New System.Windows.Forms.Label()
        Me.lblIDProveedor = New System.Windows.Forms.Label()
        Me.ComboTipoPago = New System.Windows.Forms.ComboBox()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.DataGridServicio = New System.Windows.Forms.DataGridView()
        Me.CANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_GASTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GASTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_IVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_TIPODESCUENTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DESCUENTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMPORTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MODIFICADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ELIMINADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_EMPRESA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EMPRESA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupGasto.SuspendLayout()
        Me.GroupCompra.SuspendLayout()
        CType(Me.DataGridBusquedaGasto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridServicio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTotalCompra)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Location = New System.Drawing.Point(662, 549)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 94)
        Me.GroupBox1.TabIndex = 162
        Me.GroupBox1.TabStop = False
        '
        'txtTotalCompra
        '
        Me.txtTotalCompra.BackColor = System.Drawing.Color.Gold
        Me.txtTotalCompra.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCompra.Location = New System.Drawing.Point(96, 33)
        Me.txtTotalCompra.Name = "txtTotalCompra"
        Me.txtTotalCompra.ReadOnly = True
        Me.txtTotalCompra.Size = New System.Drawing.Size(160, 39)
        Me.txtTotalCompra.TabIndex = 62
        Me.txtTotalCompra.TabStop = False
        Me.txtTotalCompra.Tag = "Total"
        Me.txtTotalCompra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 30)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "Total: $"
        '
        'DateTimeAlta
        '
        Me.DateTimeAlta.CalendarFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimeAlta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimeAlta.Location = New System.Drawing.Point(75, 26)
        Me.DateTimeAlta.Name = "DateTimeAlta"
        Me.DateTimeAlta.Size = New System.Drawing.Size(304, 29)
        Me.DateTimeAlta.TabIndex = 160
        Me.DateTimeAlta.Value = New Date(2015, 3, 7, 0, 0, 0, 0)
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservaciones.Location = New System.Drawing.Point(6, 572)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(648, 60)
        Me.txtObservaciones.TabIndex = 156
        Me.txtObservaciones.Tag = "Observaciones"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(7, 548)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(115, 21)
        Me.Label17.TabIndex = 157
        Me.Label17.Text = "Observaciones:"
        '
        'GroupGasto
        '
        Me.GroupGasto.Controls.Add(Me.btnAltaEmpresa)
        Me.GroupGasto.Controls.Add(Me.ComboEmpresa)
        Me.GroupGasto.Controls.Add(Me.Label4)
        Me.GroupGasto.Controls.Add(Me.btnAltaGasto)
        Me.GroupGasto.Controls.Add(Me.btnAgregar)
        Me.GroupGasto.Controls.Add(Me.txtImporte)
        Me.GroupGasto.Controls.Add(Me.Label9)
        Me.GroupGasto.Controls.Add(Me.lblIDservicio)
        Me.GroupGasto.Controls.Add(Me.txtServicio)
        Me.GroupGasto.Controls.Add(Me.btnBuscarServicio)
        Me.GroupGasto.Controls.Add(Me.Label5)
        Me.GroupGasto.Location = New System.Drawing.Point(5, 211)
        Me.GroupGasto.Name = "GroupGasto"
        Me.GroupGasto.Size = New System.Drawing.Size(925, 79)
        Me.GroupGasto.TabIndex = 150
        Me.GroupGasto.TabStop = False
        '
        'btnAltaEmpresa
        '
        Me.btnAltaEmpresa.BackgroundImage = My.Resources.Resources.edit_add
        Me.btnAltaEmpresa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAltaEmpresa.Location = New System.Drawing.Point(454, 41)
        Me.btnAltaEmpresa.Name = "btnAltaEmpresa"
        Me.btnAltaEmpresa.Size = New System.Drawing.Size(26, 31)
        Me.btnAltaEmpresa.TabIndex = 117
        Me.btnAltaEmpresa.TabStop = False
        Me.btnAltaEmpresa.UseVisualStyleBackColor = True
        '
        'ComboEmpresa
        '
        Me.ComboEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboEmpresa.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboEmpresa.FormattingEnabled = True
        Me.ComboEmpresa.Location = New System.Drawing.Point(482, 40)
        Me.ComboEmpresa.Name = "ComboEmpresa"
        Me.ComboEmpresa.Size = New System.Drawing.Size(325, 29)
        Me.ComboEmpresa.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(449, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 21)
        Me.Label4.TabIndex = 116
        Me.Label4.Text = "Empresa"
        '
        'btnAltaGasto
        '
        Me.btnAltaGasto.BackgroundImage = My.Resources.Resources.edit_add
        Me.btnAltaGasto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAltaGasto.Location = New System.Drawing.Point(6, 42)
        Me.btnAltaGasto.Name = "btnAltaGasto"
        Me.btnAltaGasto.Size = New System.Drawing.Size(26, 31)
        Me.btnAltaGasto.TabIndex = 113
        Me.btnAltaGasto.TabStop = False
        Me.btnAltaGasto.UseVisualStyleBackColor = True
        '
        'btnAgregar
        '
        Me.btnAgregar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAgregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgregar.Location = New System.Drawing.Point(833, 26)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(88, 45)
        Me.btnAgregar.TabIndex = 8
        Me.btnAgregar.Text = "Agregar"
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'txtImporte
        '
        Me.txtImporte.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImporte.Location = New System.Drawing.Point(319, 42)
        Me.txtImporte.MaxLength = 15
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Size = New System.Drawing.Size(99, 29)
        Me.txtImporte.TabIndex = 3
        Me.txtImporte.Tag = "Importe"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(315, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 21)
        Me.Label9.TabIndex = 105
        Me.Label9.Text = "Importe"
        '
        'lblIDservicio
        '
        Me.lblIDservicio.AutoSize = True
        Me.lblIDservicio.Location = New System.Drawing.Point(281, 26)
        Me.lblIDservicio.Name = "lblIDservicio"
        Me.lblIDservicio.Size = New System.Drawing.Size(0, 21)
        Me.lblIDservicio.TabIndex = 98
        Me.lblIDservicio.Visible = False
        '
        'txtServicio
        '
        Me.txtServicio.AccessibleName = ""
        Me.txtServicio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtServicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServicio.Location = New System.Drawing.Point(36, 42)
        Me.txtServicio.MaxLength = 400
        Me.txtServicio.Name = "txtServicio"
        Me.txtServicio.Size = New System.Drawing.Size(228, 29)
        Me.txtServicio.TabIndex = 1
        Me.txtServicio.Tag = "GASTO"
        '
        'btnBuscarServicio
        '
        Me.btnBuscarServicio.BackgroundImage = CType(resources.GetObject("btnBuscarServicio.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarServicio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarServicio.Location = New System.Drawing.Point(266, 40)
        Me.btnBuscarServicio.Name = "btnBuscarServicio"
        Me.btnBuscarServicio.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarServicio.TabIndex = 96
        Me.btnBuscarServicio.TabStop = False
        Me.btnBuscarServicio.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 21)
        Me.Label5.TabIndex = 97
        Me.Label5.Text = "Gasto"
        '
        'GroupCompra
        '
        Me.GroupCompra.Controls.Add(Me.idcompragasto)
        Me.GroupCompra.Controls.Add(Me.Label2)
        Me.GroupCompra.Controls.Add(Me.DateTimeAlta)
        Me.GroupCompra.Controls.Add(Me.DataGridBusquedaGasto)
        Me.GroupCompra.Controls.Add(Me.Label7)
        Me.GroupCompra.Controls.Add(Me.ComboCuenta)
        Me.GroupCompra.Controls.Add(Me.lblIDSuc)
        Me.GroupCompra.Controls.Add(Me.lblIDProveedor)
        Me.GroupCompra.Controls.Add(Me.ComboTipoPago)
        Me.GroupCompra.Controls.Add(Me.btnNuevo)
        Me.GroupCompra.Controls.Add(Me.txtID)
        Me.GroupCompra.Controls.Add(Me.Label1)
        Me.GroupCompra.Controls.Add(Me.Label22)
        Me.GroupCompra.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupCompra.Location = New System.Drawing.Point(6, 102)
        Me.GroupCompra.Name = "GroupCompra"
        Me.GroupCompra.Size = New System.Drawing.Size(925, 109)
        Me.GroupCompra.TabIndex = 145
        Me.GroupCompra.TabStop = False
        Me.GroupCompra.Text = "Gastos de Corte Diario"
        '
        'idcompragasto
        '
        Me.idcompragasto.AutoSize = True
        Me.idcompragasto.Location = New System.Drawing.Point(404, 35)
        Me.idcompragasto.Name = "idcompragasto"
        Me.idcompragasto.Size = New System.Drawing.Size(56, 21)
        Me.idcompragasto.TabIndex = 166
        Me.idcompragasto.Text = "Label3"
        Me.idcompragasto.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(25, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 21)
        Me.Label2.TabIndex = 165
        Me.Label2.Text = "Fecha"
        '
        'DataGridBusquedaGasto
        '
        Me.DataGridBusquedaGasto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaGasto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaGasto.Location = New System.Drawing.Point(410, 72)
        Me.DataGridBusquedaGasto.Name = "DataGridBusquedaGasto"
        Me.DataGridBusquedaGasto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaGasto.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaGasto.TabIndex = 164
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(585, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 21)
        Me.Label7.TabIndex = 117
        Me.Label7.Text = "Cuenta:"
        '
        'ComboCuenta
        '
        Me.ComboCuenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCuenta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboCuenta.FormattingEnabled = True
        Me.ComboCuenta.Location = New System.Drawing.Point(651, 67)
        Me.ComboCuenta.Name = "ComboCuenta"
        Me.ComboCuenta.Size = New System.Drawing.Size(265, 29)
        Me.ComboCuenta.TabIndex = 116
        '
        'lblIDSuc
        '
        Me.lblIDSuc.AutoSize = True
        Me.lblIDSuc.Location = New System.Drawing.Point(431, 34)
        Me.lblIDSuc.Name = "lblIDSuc"
        Me.lblIDSuc.Size = New System.Drawing.Size(0, 21)
        Me.lblIDSuc.TabIndex = 112
        Me.lblIDSuc.Visible = False
        '
        'lblIDProveedor
        '
        Me.lblIDProveedor.AutoSize = True
        Me.lblIDProveedor.Location = New System.Drawing.Point(434, 163)
        Me.lblIDProveedor.Name = "lblIDProveedor"
        Me.lblIDProveedor.Size = New System.Drawing.Size(0, 21)
        Me.lblIDProveedor.TabIndex = 94
        Me.lblIDProveedor.Visible = False
        '
        'ComboTipoPago
        '
        Me.ComboTipoPago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoPago.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTipoPago.FormattingEnabled = True
        Me.ComboTipoPago.Location = New System.Drawing.Point(651, 26)
        Me.ComboTipoPago.Name = "ComboTipoPago"
        Me.ComboTipoPago.Size = New System.Drawing.Size(265, 29)
        Me.ComboTipoPago.TabIndex = 5
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(248, 65)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(55, 31)
        Me.btnNuevo.TabIndex = 85
        Me.btnNuevo.TabStop = False
        Me.btnNuevo.Text = ">>>"
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'txtID
        '
        Me.txtID.AccessibleName = ""
        Me.txtID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtID.Enabled = False
        Me.txtID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.Location = New System.Drawing.Point(75, 66)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(171, 29)
        Me.txtID.TabIndex = 1
        Me.txtID.TabStop = False
        Me.txtID.Tag = "FOLIO"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Folio:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(544, 29)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(103, 21)
        Me.Label22.TabIndex = 88
        Me.Label22.Text = "Tipo de Pago:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-3, 92)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1168, 5)
        Me.Panel2.TabIndex = 148
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-3, 85)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1168, 7)
        Me.Panel1.TabIndex = 147
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-3, 1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(934, 96)
        Me.ToolStrip.TabIndex = 146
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
        Me.TSInsertar.ToolTipText = "Alta a Compra"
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
        'DataGridServicio
        '
        Me.DataGridServicio.AllowDrop = True
        Me.DataGridServicio.AllowUserToAddRows = False
        Me.DataGridServicio.AllowUserToDeleteRows = False
        Me.DataGridServicio.AllowUserToResizeColumns = False
        Me.DataGridServicio.AllowUserToResizeRows = False
        Me.DataGridServicio.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridServicio.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CANTIDAD, Me.ID_GASTO, Me.GASTO, Me.IVA, Me.ID_IVA, Me.ID_TIPODESCUENTO, Me.DESCUENTO, Me.IMPORTE, Me.BD, Me.MODIFICADO, Me.ELIMINADO, Me.ID_EMPRESA, Me.EMPRESA})
        Me.DataGridServicio.Location = New System.Drawing.Point(2, 294)
        Me.DataGridServicio.Name = "DataGridServicio"
        Me.DataGridServicio.RowHeadersVisible = False
        Me.DataGridServicio.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridServicio.Size = New System.Drawing.Size(928, 252)
        Me.DataGridServicio.TabIndex = 163
        '
        'CANTIDAD
        '
        Me.CANTIDAD.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CANTIDAD.DefaultCellStyle = DataGridViewCellStyle3
        Me.CANTIDAD.HeaderText = "CANT."
        Me.CANTIDAD.Name = "CANTIDAD"
        Me.CANTIDAD.ReadOnly = True
        Me.CANTIDAD.Width = 70
        '
        'ID_GASTO
        '
        Me.ID_GASTO.DataPropertyName = "ID_GASTO"
        Me.ID_GASTO.HeaderText = "ID_GASTO"
        Me.ID_GASTO.Name = "ID_GASTO"
        Me.ID_GASTO.ReadOnly = True
        Me.ID_GASTO.Visible = False
        '
        'GASTO
        '
        Me.GASTO.DataPropertyName = "GASTO"
        Me.GASTO.HeaderText = "GASTO"
        Me.GASTO.Name = "GASTO"
        Me.GASTO.ReadOnly = True
        Me.GASTO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.GASTO.Width = 350
        '
        'IVA
        '
        Me.IVA.DataPropertyName = "IVA"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.IVA.DefaultCellStyle = DataGridViewCellStyle4
        Me.IVA.HeaderText = "IVA"
        Me.IVA.Name = "IVA"
        Me.IVA.ReadOnly = True
        Me.IVA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.IVA.Visible = False
        Me.IVA.Width = 70
        '
        'ID_IVA
        '
        Me.ID_IVA.DataPropertyName = "ID_IVA"
        Me.ID_IVA.HeaderText = "ID_IVA"
        Me.ID_IVA.Name = "ID_IVA"
        Me.ID_IVA.ReadOnly = True
        Me.ID_IVA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.ID_IVA.Visible = False
        '
        'ID_TIPODESCUENTO
        '
        Me.ID_TIPODESCUENTO.DataPropertyName = "ID_TIPODESCUENTO"
        Me.ID_TIPODESCUENTO.HeaderText = "ID_TIPODESCUENTO"
        Me.ID_TIPODESCUENTO.Name = "ID_TIPODESCUENTO"
        Me.ID_TIPODESCUENTO.ReadOnly = True
        Me.ID_TIPODESCUENTO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.ID_TIPODESCUENTO.Visible = False
        '
        'DESCUENTO
        '
        Me.DESCUENTO.DataPropertyName = "DESCUENTO"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DESCUENTO.DefaultCellStyle = DataGridViewCellStyle5
        Me.DESCUENTO.HeaderText = "DESCUENTO"
        Me.DESCUENTO.Name = "DESCUENTO"
        Me.DESCUENTO.ReadOnly = True
        Me.DESCUENTO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DESCUENTO.Visible = False
        Me.DESCUENTO.Width = 80
        '
        'IMPORTE
        '
        Me.IMPORTE.DataPropertyName = "IMPORTE"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.IMPORTE.DefaultCellStyle = DataGridViewCellStyle6
        Me.IMPORTE.HeaderText = "IMPORTE"
        Me.IMPORTE.Name = "IMPORTE"
        Me.IMPORTE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.IMPORTE.Width = 120
        '
        'BD
        '
        Me.BD.DataPropertyName = "BD"
        Me.BD.HeaderText = "BD"
        Me.BD.Name = "BD"
        Me.BD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.BD.Visible = False
        '
        'MODIFICADO
        '
        Me.MODIFICADO.DataPropertyName = "MODIFICADO"
        Me.MODIFICADO.HeaderText = "MODIFICADO"
        Me.MODIFICADO.Name = "MODIFICADO"
        Me.MODIFICADO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.MODIFICADO.Visible = False
        '
        'ELIMINADO
        '
        Me.ELIMINADO.DataPropertyName = "ELIMINADO"
        Me.ELIMINADO.HeaderText = "ELIMINADO"
        Me.ELIMINADO.Name = "ELIMINADO"
        Me.ELIMINADO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.ELIMINADO.Visible = False
        '
        'ID_EMPRESA
        '
        Me.ID_EMPRESA.DataPropertyName = "ID_EMPRESA"
        Me.ID_EMPRESA.HeaderText = "ID_EMPRESA"
        Me.ID_EMPRESA.Name = "ID_EMPRESA"
        Me.ID_EMPRESA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.ID_EMPRESA.Visible = False
        '
        'EMPRESA
        '
        Me.EMPRESA.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.EMPRESA.DataPropertyName = "EMPRESA"
        Me.EMPRESA.HeaderText = "EMPRESA"
        Me.EMPRESA.Name = "EMPRESA"
        Me.EMPRESA.ReadOnly = True
        Me.EMPRESA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EMPRESA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(807, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(123, 89)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 201
        Me.PictureBox2.TabStop = False
        '
        'FormGastosCorteDiario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(931, 647)
        Me.Controls.Add(Me.DataGridServicio)
        Me.Controls.Add(Me.GroupCompra)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.GroupGasto)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormGastosCorteDiario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gastos de Corte Diario"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupGasto.ResumeLayout(False)
        Me.GroupGasto.PerformLayout()
        Me.GroupCompra.ResumeLayout(False)
        Me.GroupCompra.PerformLayout()
        CType(Me.DataGridBusquedaGasto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridServicio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalCompra As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DateTimeAlta As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupGasto As System.Windows.Forms.GroupBox
    Friend WithEvents btnAltaEmpresa As System.Windows.Forms.Button
    Friend WithEvents ComboEmpresa As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnAltaGasto As System.Windows.Forms.Button
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents txtImporte As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblIDservicio As System.Windows.Forms.Label
    Friend WithEvents txtServicio As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscarServicio As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupCompra As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboCuenta As System.Windows.Forms.ComboBox
    Friend WithEvents lblIDSuc As System.Windows.Forms.Label
    Friend WithEvents lblIDProveedor As System.Windows.Forms.Label
    Friend WithEvents ComboTipoPago As System.Windows.Forms.ComboBox
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridBusquedaGasto As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridServicio As System.Windows.Forms.DataGridView
    Friend WithEvents CANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_GASTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GASTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_IVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_TIPODESCUENTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DESCUENTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMPORTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODIFICADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ELIMINADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_EMPRESA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EMPRESA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents idcompragasto As System.Windows.Forms.Label
End Class
