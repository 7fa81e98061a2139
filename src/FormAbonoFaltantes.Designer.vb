<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAbonoFaltantes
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
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAbonoFaltantes))
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridBusquedaUsuario = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtResto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTotalDeuda = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbTipoPago = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnAplicar = New System.Windows.Forms.Button()
        Me.txtAbono = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataGridAbonos = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CancelarFaltanteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.checkSucursal = New System.Windows.Forms.CheckBox()
        Me.cmbFiltroSucursal = New System.Windows.Forms.ComboBox()
        Me.lbIDUsuarioSuc = New System.Windows.Forms.Label()
        Me.CheckFecha = New System.Windows.Forms.CheckBox()
        Me.DateTimeFecha = New System.Windows.Forms.DateTimePicker()
        Me.txtFechaPago = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblIDUsuario = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.btnBuscarUsuario = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSLimpiar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.txtObservacion = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ID_FALTANTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.USUARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FECHA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEUDA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ABONOS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TIPO = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.APLICAR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PAGADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDSUCURSALFALTANTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridBusquedaUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridAbonos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridBusquedaUsuario
        '
        Me.DataGridBusquedaUsuario.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaUsuario.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaUsuario.Location = New System.Drawing.Point(12, 552)
        Me.DataGridBusquedaUsuario.Name = "DataGridBusquedaUsuario"
        Me.DataGridBusquedaUsuario.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaUsuario.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaUsuario.TabIndex = 207
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtResto)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtTotalDeuda)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(436, 629)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(653, 52)
        Me.GroupBox3.TabIndex = 206
        Me.GroupBox3.TabStop = False
        '
        'txtResto
        '
        Me.txtResto.AccessibleName = ""
        Me.txtResto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtResto.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResto.Location = New System.Drawing.Point(481, 19)
        Me.txtResto.MaxLength = 300
        Me.txtResto.Name = "txtResto"
        Me.txtResto.ReadOnly = True
        Me.txtResto.Size = New System.Drawing.Size(166, 29)
        Me.txtResto.TabIndex = 119
        Me.txtResto.TabStop = False
        Me.txtResto.Tag = ""
        Me.txtResto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(338, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 21)
        Me.Label5.TabIndex = 120
        Me.Label5.Text = "Resta por pagar $: "
        '
        'txtTotalDeuda
        '
        Me.txtTotalDeuda.AccessibleName = ""
        Me.txtTotalDeuda.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotalDeuda.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDeuda.Location = New System.Drawing.Point(129, 19)
        Me.txtTotalDeuda.MaxLength = 300
        Me.txtTotalDeuda.Name = "txtTotalDeuda"
        Me.txtTotalDeuda.ReadOnly = True
        Me.txtTotalDeuda.Size = New System.Drawing.Size(166, 29)
        Me.txtTotalDeuda.TabIndex = 116
        Me.txtTotalDeuda.TabStop = False
        Me.txtTotalDeuda.Tag = ""
        Me.txtTotalDeuda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 21)
        Me.Label2.TabIndex = 118
        Me.Label2.Text = "Deuda total  $: "
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbTipoPago)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.btnAplicar)
        Me.GroupBox2.Controls.Add(Me.txtAbono)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(633, 105)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(366, 126)
        Me.GroupBox2.TabIndex = 204
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'cmbTipoPago
        '
        Me.cmbTipoPago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoPago.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoPago.FormattingEnabled = True
        Me.cmbTipoPago.Location = New System.Drawing.Point(75, 33)
        Me.cmbTipoPago.Name = "cmbTipoPago"
        Me.cmbTipoPago.Size = New System.Drawing.Size(279, 29)
        Me.cmbTipoPago.TabIndex = 120
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 21)
        Me.Label3.TabIndex = 119
        Me.Label3.Text = "Pago:"
        '
        'btnAplicar
        '
        Me.btnAplicar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAplicar.Location = New System.Drawing.Point(260, 68)
        Me.btnAplicar.Name = "btnAplicar"
        Me.btnAplicar.Size = New System.Drawing.Size(96, 31)
        Me.btnAplicar.TabIndex = 3
        Me.btnAplicar.Text = "Aplicar"
        Me.btnAplicar.UseVisualStyleBackColor = True
        '
        'txtAbono
        '
        Me.txtAbono.AccessibleName = ""
        Me.txtAbono.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAbono.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAbono.Location = New System.Drawing.Point(73, 69)
        Me.txtAbono.MaxLength = 300
        Me.txtAbono.Name = "txtAbono"
        Me.txtAbono.Size = New System.Drawing.Size(182, 29)
        Me.txtAbono.TabIndex = 2
        Me.txtAbono.Tag = "FOLIO"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 21)
        Me.Label1.TabIndex = 118
        Me.Label1.Text = "Abono:"
        '
        'DataGridAbonos
        '
        Me.DataGridAbonos.AllowUserToAddRows = False
        Me.DataGridAbonos.AllowUserToDeleteRows = False
        Me.DataGridAbonos.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridAbonos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridAbonos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridAbonos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridAbonos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_FALTANTE, Me.ID_SUCURSAL, Me.USUARIO, Me.FECHA, Me.SUCURSAL, Me.DEUDA, Me.ABONOS, Me.TOTAL, Me.TIPO, Me.APLICAR, Me.PAGADO, Me.IDSUCURSALFALTANTE})
        Me.DataGridAbonos.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridAbonos.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridAbonos.Location = New System.Drawing.Point(7, 270)
        Me.DataGridAbonos.Name = "DataGridAbonos"
        Me.DataGridAbonos.RowHeadersVisible = False
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.LightBlue
        Me.DataGridAbonos.RowsDefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridAbonos.RowTemplate.Height = 30
        Me.DataGridAbonos.Size = New System.Drawing.Size(1083, 353)
        Me.DataGridAbonos.TabIndex = 205
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CancelarFaltanteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(197, 30)
        '
        'CancelarFaltanteToolStripMenuItem
        '
        Me.CancelarFaltanteToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelarFaltanteToolStripMenuItem.Name = "CancelarFaltanteToolStripMenuItem"
        Me.CancelarFaltanteToolStripMenuItem.Size = New System.Drawing.Size(196, 26)
        Me.CancelarFaltanteToolStripMenuItem.Text = "Cancelar Faltante"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.checkSucursal)
        Me.GroupBox1.Controls.Add(Me.cmbFiltroSucursal)
        Me.GroupBox1.Controls.Add(Me.lbIDUsuarioSuc)
        Me.GroupBox1.Controls.Add(Me.CheckFecha)
        Me.GroupBox1.Controls.Add(Me.DateTimeFecha)
        Me.GroupBox1.Controls.Add(Me.txtFechaPago)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lblIDUsuario)
        Me.GroupBox1.Controls.Add(Me.txtUsuario)
        Me.GroupBox1.Controls.Add(Me.btnBuscarUsuario)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 105)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1073, 98)
        Me.GroupBox1.TabIndex = 203
        Me.GroupBox1.TabStop = False
        '
        'checkSucursal
        '
        Me.checkSucursal.AutoSize = True
        Me.checkSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.checkSucursal.Location = New System.Drawing.Point(684, 16)
        Me.checkSucursal.Name = "checkSucursal"
        Me.checkSucursal.Size = New System.Drawing.Size(162, 25)
        Me.checkSucursal.TabIndex = 209
        Me.checkSucursal.Text = "Filtrar por sucursal:"
        Me.checkSucursal.UseVisualStyleBackColor = True
        '
        'cmbFiltroSucursal
        '
        Me.cmbFiltroSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroSucursal.Enabled = False
        Me.cmbFiltroSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFiltroSucursal.FormattingEnabled = True
        Me.cmbFiltroSucursal.Location = New System.Drawing.Point(684, 50)
        Me.cmbFiltroSucursal.Name = "cmbFiltroSucursal"
        Me.cmbFiltroSucursal.Size = New System.Drawing.Size(305, 29)
        Me.cmbFiltroSucursal.TabIndex = 208
        '
        'lbIDUsuarioSuc
        '
        Me.lbIDUsuarioSuc.AutoSize = True
        Me.lbIDUsuarioSuc.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIDUsuarioSuc.Location = New System.Drawing.Point(585, 20)
        Me.lbIDUsuarioSuc.Name = "lbIDUsuarioSuc"
        Me.lbIDUsuarioSuc.Size = New System.Drawing.Size(0, 21)
        Me.lbIDUsuarioSuc.TabIndex = 207
        Me.lbIDUsuarioSuc.Visible = False
        '
        'CheckFecha
        '
        Me.CheckFecha.AutoSize = True
        Me.CheckFecha.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckFecha.Location = New System.Drawing.Point(439, 16)
        Me.CheckFecha.Name = "CheckFecha"
        Me.CheckFecha.Size = New System.Drawing.Size(88, 25)
        Me.CheckFecha.TabIndex = 206
        Me.CheckFecha.TabStop = False
        Me.CheckFecha.Text = "Cambiar"
        Me.CheckFecha.UseVisualStyleBackColor = True
        '
        'DateTimeFecha
        '
        Me.DateTimeFecha.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimeFecha.Location = New System.Drawing.Point(106, 14)
        Me.DateTimeFecha.Name = "DateTimeFecha"
        Me.DateTimeFecha.Size = New System.Drawing.Size(322, 29)
        Me.DateTimeFecha.TabIndex = 205
        Me.DateTimeFecha.TabStop = False
        '
        'txtFechaPago
        '
        Me.txtFechaPago.AccessibleName = "1"
        Me.txtFechaPago.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFechaPago.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFechaPago.Location = New System.Drawing.Point(106, 14)
        Me.txtFechaPago.Name = "txtFechaPago"
        Me.txtFechaPago.ReadOnly = True
        Me.txtFechaPago.Size = New System.Drawing.Size(264, 29)
        Me.txtFechaPago.TabIndex = 203
        Me.txtFechaPago.TabStop = False
        Me.txtFechaPago.Tag = "FOLIO"
        Me.txtFechaPago.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 21)
        Me.Label8.TabIndex = 204
        Me.Label8.Text = "Fecha Pago:"
        '
        'lblIDUsuario
        '
        Me.lblIDUsuario.AutoSize = True
        Me.lblIDUsuario.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDUsuario.Location = New System.Drawing.Point(569, 20)
        Me.lblIDUsuario.Name = "lblIDUsuario"
        Me.lblIDUsuario.Size = New System.Drawing.Size(0, 21)
        Me.lblIDUsuario.TabIndex = 119
        Me.lblIDUsuario.Visible = False
        '
        'txtUsuario
        '
        Me.txtUsuario.AccessibleName = ""
        Me.txtUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUsuario.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuario.Location = New System.Drawing.Point(106, 50)
        Me.txtUsuario.MaxLength = 300
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(460, 29)
        Me.txtUsuario.TabIndex = 1
        Me.txtUsuario.Tag = "FOLIO"
        '
        'btnBuscarUsuario
        '
        Me.btnBuscarUsuario.BackgroundImage = CType(resources.GetObject("btnBuscarUsuario.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarUsuario.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarUsuario.Location = New System.Drawing.Point(574, 49)
        Me.btnBuscarUsuario.Name = "btnBuscarUsuario"
        Me.btnBuscarUsuario.Size = New System.Drawing.Size(35, 29)
        Me.btnBuscarUsuario.TabIndex = 117
        Me.btnBuscarUsuario.TabStop = False
        Me.btnBuscarUsuario.UseVisualStyleBackColor = True
        Me.btnBuscarUsuario.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(35, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 21)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "Usuario:"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-4, 90)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1099, 7)
        Me.Panel1.TabIndex = 201
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-4, 96)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1099, 5)
        Me.Panel2.TabIndex = 202
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(969, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(123, 89)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 200
        Me.PictureBox2.TabStop = False
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSExcel, Me.TSLimpiar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(1, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1089, 91)
        Me.ToolStrip.TabIndex = 199
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = My.Resources.Resources.dolar
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(96, 88)
        Me.TSInsertar.Text = "Cobrar"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Pagar"
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(69, 88)
        Me.TSExcel.Text = "Excel"
        Me.TSExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSExcel.ToolTipText = "Exportar información en pantalla a Excel"
        Me.TSExcel.Visible = False
        '
        'TSLimpiar
        '
        Me.TSLimpiar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSLimpiar.Image = My.Resources.Resources.clear
        Me.TSLimpiar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSLimpiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLimpiar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSLimpiar.Name = "TSLimpiar"
        Me.TSLimpiar.Size = New System.Drawing.Size(68, 88)
        Me.TSLimpiar.Text = "Limpiar"
        Me.TSLimpiar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSLimpiar.ToolTipText = "Limpiar datos"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 88)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'txtObservacion
        '
        Me.txtObservacion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservacion.Location = New System.Drawing.Point(117, 210)
        Me.txtObservacion.Multiline = True
        Me.txtObservacion.Name = "txtObservacion"
        Me.txtObservacion.Size = New System.Drawing.Size(966, 52)
        Me.txtObservacion.TabIndex = 208
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 213)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 21)
        Me.Label6.TabIndex = 209
        Me.Label6.Text = "Observación:"
        '
        'ID_FALTANTE
        '
        Me.ID_FALTANTE.DataPropertyName = "ID_FALTANTE"
        Me.ID_FALTANTE.HeaderText = "ID_FALTANTE"
        Me.ID_FALTANTE.Name = "ID_FALTANTE"
        Me.ID_FALTANTE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ID_FALTANTE.Visible = False
        '
        'ID_SUCURSAL
        '
        Me.ID_SUCURSAL.DataPropertyName = "ID_SUCURSAL"
        Me.ID_SUCURSAL.HeaderText = "ID_SUCURSAL"
        Me.ID_SUCURSAL.Name = "ID_SUCURSAL"
        Me.ID_SUCURSAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ID_SUCURSAL.Visible = False
        '
        'USUARIO
        '
        Me.USUARIO.DataPropertyName = "USUARIO"
        Me.USUARIO.HeaderText = "USUARIO"
        Me.USUARIO.Name = "USUARIO"
        Me.USUARIO.ReadOnly = True
        Me.USUARIO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.USUARIO.Width = 350
        '
        'FECHA
        '
        Me.FECHA.DataPropertyName = "FECHA"
        Me.FECHA.HeaderText = "FECHA"
        Me.FECHA.Name = "FECHA"
        Me.FECHA.ReadOnly = True
        Me.FECHA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'SUCURSAL
        '
        Me.SUCURSAL.DataPropertyName = "SUCURSAL"
        Me.SUCURSAL.HeaderText = "SUCURSAL"
        Me.SUCURSAL.Name = "SUCURSAL"
        Me.SUCURSAL.ReadOnly = True
        Me.SUCURSAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SUCURSAL.Width = 150
        '
        'DEUDA
        '
        Me.DEUDA.DataPropertyName = "DEUDA"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DEUDA.DefaultCellStyle = DataGridViewCellStyle22
        Me.DEUDA.HeaderText = "DEUDA"
        Me.DEUDA.Name = "DEUDA"
        Me.DEUDA.ReadOnly = True
        Me.DEUDA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ABONOS
        '
        Me.ABONOS.DataPropertyName = "ABONOS"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.NullValue = "0"
        Me.ABONOS.DefaultCellStyle = DataGridViewCellStyle23
        Me.ABONOS.HeaderText = "ABONOS"
        Me.ABONOS.Name = "ABONOS"
        Me.ABONOS.ReadOnly = True
        Me.ABONOS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TOTAL
        '
        Me.TOTAL.DataPropertyName = "TOTAL"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL.DefaultCellStyle = DataGridViewCellStyle24
        Me.TOTAL.HeaderText = "TOTAL"
        Me.TOTAL.Name = "TOTAL"
        Me.TOTAL.ReadOnly = True
        Me.TOTAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TIPO
        '
        Me.TIPO.DataPropertyName = "TIPO"
        Me.TIPO.FillWeight = 120.0!
        Me.TIPO.HeaderText = "TIPO DE PAGO"
        Me.TIPO.Name = "TIPO"
        '
        'APLICAR
        '
        Me.APLICAR.DataPropertyName = "APLICAR"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.NullValue = "0"
        Me.APLICAR.DefaultCellStyle = DataGridViewCellStyle27
        Me.APLICAR.HeaderText = "APLICAR"
        Me.APLICAR.Name = "APLICAR"
        Me.APLICAR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.APLICAR.Width = 70
        '
        'PAGADO
        '
        Me.PAGADO.DataPropertyName = "PAGADO"
        Me.PAGADO.HeaderText = "PAGADO"
        Me.PAGADO.Name = "PAGADO"
        Me.PAGADO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PAGADO.Visible = False
        '
        'IDSUCURSALFALTANTE
        '
        Me.IDSUCURSALFALTANTE.HeaderText = "id_sucursalfaltante"
        Me.IDSUCURSALFALTANTE.Name = "IDSUCURSALFALTANTE"
        Me.IDSUCURSALFALTANTE.Visible = False
        '
        'FormAbonoFaltantes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1095, 692)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtObservacion)
        Me.Controls.Add(Me.DataGridBusquedaUsuario)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.DataGridAbonos)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.Name = "FormAbonoFaltantes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Faltantes Cuentas por Cobrar"
        CType(Me.DataGridBusquedaUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DataGridAbonos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridBusquedaUsuario As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalDeuda As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAplicar As System.Windows.Forms.Button
    Friend WithEvents txtAbono As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridAbonos As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckFecha As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimeFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFechaPago As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblIDUsuario As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscarUsuario As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbTipoPago As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbIDUsuarioSuc As System.Windows.Forms.Label
    Friend WithEvents txtResto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TSLimpiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtObservacion As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents checkSucursal As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFiltroSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CancelarFaltanteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ID_FALTANTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents USUARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FECHA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEUDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ABONOS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TIPO As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents APLICAR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PAGADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDSUCURSALFALTANTE As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
