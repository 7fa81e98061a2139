Partial Class FormAltaProveedores
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAltaProveedores))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboCP = New System.Windows.Forms.ComboBox()
        Me.ComboColonias = New System.Windows.Forms.ComboBox()
        Me.comboCiudad = New System.Windows.Forms.ComboBox()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.txtColonia = New System.Windows.Forms.TextBox()
        Me.txtNumInt = New System.Windows.Forms.TextBox()
        Me.txtNumEx = New System.Windows.Forms.TextBox()
        Me.txtCalle = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtRazon = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblIDProveedor = New System.Windows.Forms.Label()
        Me.btnBuscarTelefono = New System.Windows.Forms.Button()
        Me.txtMail = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.txtRFC = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckSucursal = New System.Windows.Forms.CheckBox()
        Me.CheckedTipoArticuloProveedor = New System.Windows.Forms.CheckedListBox()
        Me.RadioServicio = New System.Windows.Forms.RadioButton()
        Me.RadioInsumo = New System.Windows.Forms.RadioButton()
        Me.DataGridTelefono = New System.Windows.Forms.DataGridView()
        Me.telefono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.extension = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.detalles = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_PROVEEDORTELEFONO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.txtExtension = New System.Windows.Forms.TextBox()
        Me.txtDetalle = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckFax = New System.Windows.Forms.CheckBox()
        Me.txtTelefonoOtro = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripInsertar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripGuardar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExcel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ComboCriterio = New System.Windows.Forms.ComboBox()
        Me.txtBuscar = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DataGridProveedores = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HOMOCLAVE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RFC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIUDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EMAIL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STATUS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProgressBarProveedores = New System.Windows.Forms.ProgressBar()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.cbBool = New System.Windows.Forms.ComboBox()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CheckFactura = New System.Windows.Forms.CheckBox()
        Me.txtHomoclave = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmb_bancos = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridTelefono, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DataGridProveedores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboCP)
        Me.GroupBox1.Controls.Add(Me.ComboColonias)
        Me.GroupBox1.Controls.Add(Me.comboCiudad)
        Me.GroupBox1.Controls.Add(Me.txtCP)
        Me.GroupBox1.Controls.Add(Me.txtColonia)
        Me.GroupBox1.Controls.Add(Me.txtNumInt)
        Me.GroupBox1.Controls.Add(Me.txtNumEx)
        Me.GroupBox1.Controls.Add(Me.txtCalle)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(400, 283)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(418, 157)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dirección"
        '
        'ComboCP
        '
        Me.ComboCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboCP.FormattingEnabled = True
        Me.ComboCP.Location = New System.Drawing.Point(60, 56)
        Me.ComboCP.Name = "ComboCP"
        Me.ComboCP.Size = New System.Drawing.Size(101, 29)
        Me.ComboCP.TabIndex = 5
        '
        'ComboColonias
        '
        Me.ComboColonias.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboColonias.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboColonias.FormattingEnabled = True
        Me.ComboColonias.Location = New System.Drawing.Point(221, 56)
        Me.ComboColonias.Name = "ComboColonias"
        Me.ComboColonias.Size = New System.Drawing.Size(190, 29)
        Me.ComboColonias.TabIndex = 4
        '
        'comboCiudad
        '
        Me.comboCiudad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboCiudad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboCiudad.ForeColor = System.Drawing.Color.Black
        Me.comboCiudad.FormattingEnabled = True
        Me.comboCiudad.Location = New System.Drawing.Point(60, 21)
        Me.comboCiudad.Name = "comboCiudad"
        Me.comboCiudad.Size = New System.Drawing.Size(351, 29)
        Me.comboCiudad.TabIndex = 6
        Me.comboCiudad.Tag = "CIUDAD"
        '
        'txtCP
        '
        Me.txtCP.AccessibleName = "1"
        Me.txtCP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCP.ForeColor = System.Drawing.Color.Navy
        Me.txtCP.Location = New System.Drawing.Point(62, 56)
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(99, 29)
        Me.txtCP.TabIndex = 8
        Me.txtCP.TabStop = False
        Me.txtCP.Tag = "CP"
        '
        'txtColonia
        '
        Me.txtColonia.AccessibleName = "1"
        Me.txtColonia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtColonia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColonia.ForeColor = System.Drawing.Color.Navy
        Me.txtColonia.Location = New System.Drawing.Point(242, 56)
        Me.txtColonia.Name = "txtColonia"
        Me.txtColonia.Size = New System.Drawing.Size(169, 29)
        Me.txtColonia.TabIndex = 7
        Me.txtColonia.TabStop = False
        Me.txtColonia.Tag = "COLONIA"
        '
        'txtNumInt
        '
        Me.txtNumInt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumInt.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumInt.ForeColor = System.Drawing.Color.Black
        Me.txtNumInt.Location = New System.Drawing.Point(284, 123)
        Me.txtNumInt.MaxLength = 10
        Me.txtNumInt.Name = "txtNumInt"
        Me.txtNumInt.Size = New System.Drawing.Size(127, 29)
        Me.txtNumInt.TabIndex = 3
        Me.txtNumInt.Tag = "NUMERO INTERIOR"
        '
        'txtNumEx
        '
        Me.txtNumEx.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumEx.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumEx.ForeColor = System.Drawing.Color.Black
        Me.txtNumEx.Location = New System.Drawing.Point(60, 124)
        Me.txtNumEx.MaxLength = 10
        Me.txtNumEx.Name = "txtNumEx"
        Me.txtNumEx.Size = New System.Drawing.Size(119, 29)
        Me.txtNumEx.TabIndex = 2
        Me.txtNumEx.Tag = "NUMERO EXTERIOR"
        '
        'txtCalle
        '
        Me.txtCalle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCalle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalle.ForeColor = System.Drawing.Color.Black
        Me.txtCalle.Location = New System.Drawing.Point(60, 91)
        Me.txtCalle.MaxLength = 45
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(351, 29)
        Me.txtCalle.TabIndex = 1
        Me.txtCalle.Tag = "CALLE"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(32, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 21)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "CP:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(159, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 21)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Colonia:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(212, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 21)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Núm. Int.:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 21)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Núm:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 21)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Calle:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(2, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 21)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Ciudad:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmb_bancos)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtRazon)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtTelefono)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.lblIDProveedor)
        Me.GroupBox2.Controls.Add(Me.btnBuscarTelefono)
        Me.GroupBox2.Controls.Add(Me.txtMail)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.btnNuevo)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.txtID)
        Me.GroupBox2.Controls.Add(Me.txtRFC)
        Me.GroupBox2.Controls.Add(Me.txtNombre)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 101)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(382, 279)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Proveedor / Acreedor"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(5, 239)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 21)
        Me.Label17.TabIndex = 143
        Me.Label17.Text = "Banco"
        '
        'txtRazon
        '
        Me.txtRazon.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRazon.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRazon.ForeColor = System.Drawing.Color.Black
        Me.txtRazon.Location = New System.Drawing.Point(69, 93)
        Me.txtRazon.MaxLength = 300
        Me.txtRazon.Name = "txtRazon"
        Me.txtRazon.Size = New System.Drawing.Size(300, 29)
        Me.txtRazon.TabIndex = 3
        Me.txtRazon.Tag = "RAZON SOCIAL"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 97)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 21)
        Me.Label16.TabIndex = 142
        Me.Label16.Text = "R Social:"
        '
        'txtTelefono
        '
        Me.txtTelefono.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelefono.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono.Location = New System.Drawing.Point(68, 198)
        Me.txtTelefono.MaxLength = 15
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(300, 29)
        Me.txtTelefono.TabIndex = 6
        Me.txtTelefono.Tag = "Teléfono"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(-1, 201)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, 21)
        Me.Label15.TabIndex = 140
        Me.Label15.Text = "Teléfono:"
        '
        'lblIDProveedor
        '
        Me.lblIDProveedor.AutoSize = True
        Me.lblIDProveedor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDProveedor.Location = New System.Drawing.Point(311, 25)
        Me.lblIDProveedor.Name = "lblIDProveedor"
        Me.lblIDProveedor.Size = New System.Drawing.Size(0, 21)
        Me.lblIDProveedor.TabIndex = 138
        Me.lblIDProveedor.Visible = False
        '
        'btnBuscarTelefono
        '
        Me.btnBuscarTelefono.BackgroundImage = CType(resources.GetObject("btnBuscarTelefono.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarTelefono.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarTelefono.Location = New System.Drawing.Point(208, 22)
        Me.btnBuscarTelefono.Name = "btnBuscarTelefono"
        Me.btnBuscarTelefono.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarTelefono.TabIndex = 137
        Me.btnBuscarTelefono.TabStop = False
        Me.btnBuscarTelefono.UseVisualStyleBackColor = True
        '
        'txtMail
        '
        Me.txtMail.AccessibleName = "1"
        Me.txtMail.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMail.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMail.Location = New System.Drawing.Point(69, 163)
        Me.txtMail.MaxLength = 70
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(300, 29)
        Me.txtMail.TabIndex = 5
        Me.txtMail.Tag = "EMAIL"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(21, 167)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 21)
        Me.Label12.TabIndex = 134
        Me.Label12.Text = "Email:"
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(245, 23)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(55, 29)
        Me.btnNuevo.TabIndex = 5
        Me.btnNuevo.TabStop = False
        Me.btnNuevo.Text = ">>>"
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(42, 28)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 21)
        Me.Label20.TabIndex = 85
        Me.Label20.Text = "ID:"
        '
        'txtID
        '
        Me.txtID.AccessibleName = "1"
        Me.txtID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.ForeColor = System.Drawing.Color.Navy
        Me.txtID.Location = New System.Drawing.Point(70, 24)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(133, 29)
        Me.txtID.TabIndex = 1
        Me.txtID.Tag = "ID"
        '
        'txtRFC
        '
        Me.txtRFC.AccessibleName = "1"
        Me.txtRFC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFC.ForeColor = System.Drawing.Color.Black
        Me.txtRFC.Location = New System.Drawing.Point(69, 128)
        Me.txtRFC.MaxLength = 45
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.Size = New System.Drawing.Size(300, 29)
        Me.txtRFC.TabIndex = 4
        Me.txtRFC.Tag = "RFC"
        '
        'txtNombre
        '
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombre.ForeColor = System.Drawing.Color.Black
        Me.txtNombre.Location = New System.Drawing.Point(70, 58)
        Me.txtNombre.MaxLength = 100
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(300, 29)
        Me.txtNombre.TabIndex = 2
        Me.txtNombre.Tag = "NOMBRE"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(32, 131)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 21)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "RFC:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 21)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Nombre:"
        '
        'CheckSucursal
        '
        Me.CheckSucursal.AutoSize = True
        Me.CheckSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckSucursal.Location = New System.Drawing.Point(10, 142)
        Me.CheckSucursal.Name = "CheckSucursal"
        Me.CheckSucursal.Size = New System.Drawing.Size(185, 25)
        Me.CheckSucursal.TabIndex = 138
        Me.CheckSucursal.Text = "Proveedor de Sucursal"
        Me.CheckSucursal.UseVisualStyleBackColor = True
        '
        'CheckedTipoArticuloProveedor
        '
        Me.CheckedTipoArticuloProveedor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedTipoArticuloProveedor.FormattingEnabled = True
        Me.CheckedTipoArticuloProveedor.Location = New System.Drawing.Point(6, 18)
        Me.CheckedTipoArticuloProveedor.Name = "CheckedTipoArticuloProveedor"
        Me.CheckedTipoArticuloProveedor.Size = New System.Drawing.Size(249, 124)
        Me.CheckedTipoArticuloProveedor.TabIndex = 141
        '
        'RadioServicio
        '
        Me.RadioServicio.AutoSize = True
        Me.RadioServicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioServicio.Location = New System.Drawing.Point(291, 91)
        Me.RadioServicio.Name = "RadioServicio"
        Me.RadioServicio.Size = New System.Drawing.Size(91, 25)
        Me.RadioServicio.TabIndex = 136
        Me.RadioServicio.Text = "Acreedor"
        Me.RadioServicio.UseVisualStyleBackColor = True
        '
        'RadioInsumo
        '
        Me.RadioInsumo.AutoSize = True
        Me.RadioInsumo.Checked = True
        Me.RadioInsumo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioInsumo.Location = New System.Drawing.Point(291, 43)
        Me.RadioInsumo.Name = "RadioInsumo"
        Me.RadioInsumo.Size = New System.Drawing.Size(100, 25)
        Me.RadioInsumo.TabIndex = 135
        Me.RadioInsumo.TabStop = True
        Me.RadioInsumo.Text = "Proveedor"
        Me.RadioInsumo.UseVisualStyleBackColor = True
        '
        'DataGridTelefono
        '
        Me.DataGridTelefono.AllowDrop = True
        Me.DataGridTelefono.AllowUserToAddRows = False
        Me.DataGridTelefono.AllowUserToDeleteRows = False
        Me.DataGridTelefono.AllowUserToOrderColumns = True
        Me.DataGridTelefono.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridTelefono.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.telefono, Me.extension, Me.detalles, Me.fax, Me.ID_PROVEEDORTELEFONO})
        Me.DataGridTelefono.Location = New System.Drawing.Point(857, 405)
        Me.DataGridTelefono.Name = "DataGridTelefono"
        Me.DataGridTelefono.ReadOnly = True
        Me.DataGridTelefono.RowHeadersVisible = False
        Me.DataGridTelefono.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridTelefono.Size = New System.Drawing.Size(418, 149)
        Me.DataGridTelefono.TabIndex = 19
        Me.DataGridTelefono.Tag = ""
        Me.DataGridTelefono.Visible = False
        '
        'telefono
        '
        Me.telefono.DataPropertyName = "TELEFONO"
        Me.telefono.HeaderText = "Telefono"
        Me.telefono.Name = "telefono"
        Me.telefono.ReadOnly = True
        Me.telefono.Width = 120
        '
        'extension
        '
        Me.extension.DataPropertyName = "EXTENSION"
        Me.extension.HeaderText = "Extension"
        Me.extension.Name = "extension"
        Me.extension.ReadOnly = True
        '
        'detalles
        '
        Me.detalles.DataPropertyName = "DETALLE"
        Me.detalles.HeaderText = "Detalles"
        Me.detalles.Name = "detalles"
        Me.detalles.ReadOnly = True
        Me.detalles.Width = 170
        '
        'fax
        '
        Me.fax.DataPropertyName = "FAX"
        Me.fax.HeaderText = "Fax"
        Me.fax.Name = "fax"
        Me.fax.ReadOnly = True
        Me.fax.Visible = False
        '
        'ID_PROVEEDORTELEFONO
        '
        Me.ID_PROVEEDORTELEFONO.DataPropertyName = "ID_PROVEEDORTELEFONO"
        Me.ID_PROVEEDORTELEFONO.HeaderText = "ID"
        Me.ID_PROVEEDORTELEFONO.Name = "ID_PROVEEDORTELEFONO"
        Me.ID_PROVEEDORTELEFONO.ReadOnly = True
        Me.ID_PROVEEDORTELEFONO.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnAgregar)
        Me.GroupBox3.Controls.Add(Me.txtExtension)
        Me.GroupBox3.Controls.Add(Me.txtDetalle)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.CheckFax)
        Me.GroupBox3.Controls.Add(Me.txtTelefonoOtro)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(857, 266)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(418, 133)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Agregar otros Teléfonos"
        Me.GroupBox3.Visible = False
        '
        'btnAgregar
        '
        Me.btnAgregar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAgregar.Location = New System.Drawing.Point(332, 96)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(79, 31)
        Me.btnAgregar.TabIndex = 138
        Me.btnAgregar.TabStop = False
        Me.btnAgregar.Text = "+"
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'txtExtension
        '
        Me.txtExtension.AccessibleName = "1"
        Me.txtExtension.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtExtension.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtension.ForeColor = System.Drawing.Color.Black
        Me.txtExtension.Location = New System.Drawing.Point(324, 22)
        Me.txtExtension.MaxLength = 12
        Me.txtExtension.Name = "txtExtension"
        Me.txtExtension.Size = New System.Drawing.Size(87, 29)
        Me.txtExtension.TabIndex = 2
        Me.txtExtension.Tag = "EXTENSION"
        '
        'txtDetalle
        '
        Me.txtDetalle.AccessibleName = "1"
        Me.txtDetalle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDetalle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetalle.ForeColor = System.Drawing.Color.Black
        Me.txtDetalle.Location = New System.Drawing.Point(70, 61)
        Me.txtDetalle.Multiline = True
        Me.txtDetalle.Name = "txtDetalle"
        Me.txtDetalle.Size = New System.Drawing.Size(256, 66)
        Me.txtDetalle.TabIndex = 3
        Me.txtDetalle.Tag = "DETALLE"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 21)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Detalle:"
        '
        'CheckFax
        '
        Me.CheckFax.AutoSize = True
        Me.CheckFax.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckFax.Location = New System.Drawing.Point(332, 65)
        Me.CheckFax.Name = "CheckFax"
        Me.CheckFax.Size = New System.Drawing.Size(52, 25)
        Me.CheckFax.TabIndex = 30
        Me.CheckFax.Text = "Fax"
        Me.CheckFax.UseVisualStyleBackColor = True
        '
        'txtTelefonoOtro
        '
        Me.txtTelefonoOtro.AccessibleName = "1"
        Me.txtTelefonoOtro.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefonoOtro.ForeColor = System.Drawing.Color.Black
        Me.txtTelefonoOtro.Location = New System.Drawing.Point(70, 26)
        Me.txtTelefonoOtro.MaxLength = 15
        Me.txtTelefonoOtro.Name = "txtTelefonoOtro"
        Me.txtTelefonoOtro.Size = New System.Drawing.Size(204, 29)
        Me.txtTelefonoOtro.TabIndex = 1
        Me.txtTelefonoOtro.Tag = "TELEFONO"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(1, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 21)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Teléfono:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(293, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 21)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "Ext.:"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Yellow
        Me.Panel6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel6.Location = New System.Drawing.Point(-3, 94)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(858, 5)
        Me.Panel6.TabIndex = 122
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-3, 94)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(858, 5)
        Me.Panel2.TabIndex = 123
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Navy
        Me.Panel5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel5.Location = New System.Drawing.Point(-3, 82)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(858, 13)
        Me.Panel5.TabIndex = 120
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-3, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(858, 13)
        Me.Panel1.TabIndex = 121
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSGuardar, Me.TSEliminar, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(-6, -1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(861, 96)
        Me.ToolStrip1.TabIndex = 118
        Me.ToolStrip1.Text = "ToolStrip"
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
        Me.TSInsertar.ToolTipText = "Alta Registro"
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
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripInsertar, Me.ToolStripGuardar, Me.ToolStripEliminar, Me.ToolStripExcel, Me.ToolStripSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-6, -1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(861, 96)
        Me.ToolStrip.TabIndex = 119
        Me.ToolStrip.Text = "ToolStrip"
        '
        'ToolStripInsertar
        '
        Me.ToolStripInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripInsertar.Image = CType(resources.GetObject("ToolStripInsertar.Image"), System.Drawing.Image)
        Me.ToolStripInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripInsertar.Name = "ToolStripInsertar"
        Me.ToolStripInsertar.Size = New System.Drawing.Size(65, 93)
        Me.ToolStripInsertar.Text = "Insertar"
        Me.ToolStripInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripInsertar.ToolTipText = "Modificar Area"
        '
        'ToolStripGuardar
        '
        Me.ToolStripGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripGuardar.Image = My.Resources.Resources.floppy
        Me.ToolStripGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripGuardar.Name = "ToolStripGuardar"
        Me.ToolStripGuardar.Size = New System.Drawing.Size(68, 93)
        Me.ToolStripGuardar.Text = "Guardar"
        Me.ToolStripGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripGuardar.ToolTipText = "Guardar Area"
        '
        'ToolStripEliminar
        '
        Me.ToolStripEliminar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripEliminar.Image = My.Resources.Resources.delete
        Me.ToolStripEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripEliminar.Name = "ToolStripEliminar"
        Me.ToolStripEliminar.Size = New System.Drawing.Size(68, 93)
        Me.ToolStripEliminar.Text = "Eliminar"
        Me.ToolStripEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripEliminar.ToolTipText = "Eliminar Area"
        '
        'ToolStripExcel
        '
        Me.ToolStripExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripExcel.Image = CType(resources.GetObject("ToolStripExcel.Image"), System.Drawing.Image)
        Me.ToolStripExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExcel.Name = "ToolStripExcel"
        Me.ToolStripExcel.Size = New System.Drawing.Size(69, 93)
        Me.ToolStripExcel.Text = "Excel"
        Me.ToolStripExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripExcel.ToolTipText = "Exportar información en pantalla a Excel"
        '
        'ToolStripSalir
        '
        Me.ToolStripSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripSalir.Image = My.Resources.Resources.salir
        Me.ToolStripSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSalir.Name = "ToolStripSalir"
        Me.ToolStripSalir.Size = New System.Drawing.Size(68, 93)
        Me.ToolStripSalir.Text = "Salir"
        Me.ToolStripSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripSalir.ToolTipText = "Salir de Ventana"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ComboCriterio)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(20, 665)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(770, 65)
        Me.GroupBox5.TabIndex = 130
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Criterio de Busqueda"
        Me.GroupBox5.Visible = False
        '
        'ComboCriterio
        '
        Me.ComboCriterio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCriterio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboCriterio.ForeColor = System.Drawing.Color.Navy
        Me.ComboCriterio.FormattingEnabled = True
        Me.ComboCriterio.Location = New System.Drawing.Point(9, 24)
        Me.ComboCriterio.Name = "ComboCriterio"
        Me.ComboCriterio.Size = New System.Drawing.Size(729, 29)
        Me.ComboCriterio.TabIndex = 0
        '
        'txtBuscar
        '
        Me.txtBuscar.AccessibleName = "1"
        Me.txtBuscar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuscar.ForeColor = System.Drawing.Color.Navy
        Me.txtBuscar.Location = New System.Drawing.Point(107, 736)
        Me.txtBuscar.Name = "txtBuscar"
        Me.txtBuscar.Size = New System.Drawing.Size(602, 29)
        Me.txtBuscar.TabIndex = 128
        Me.txtBuscar.Tag = "BUSCAR"
        Me.txtBuscar.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(25, 739)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 21)
        Me.Label13.TabIndex = 129
        Me.Label13.Text = "Busqueda:"
        Me.Label13.Visible = False
        '
        'DataGridProveedores
        '
        Me.DataGridProveedores.AllowUserToAddRows = False
        Me.DataGridProveedores.AllowUserToDeleteRows = False
        Me.DataGridProveedores.AllowUserToOrderColumns = True
        Me.DataGridProveedores.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridProveedores.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.HOMOCLAVE, Me.NOMBRE, Me.RFC, Me.CIUDAD, Me.EMAIL, Me.STATUS})
        Me.DataGridProveedores.Location = New System.Drawing.Point(20, 768)
        Me.DataGridProveedores.Name = "DataGridProveedores"
        Me.DataGridProveedores.ReadOnly = True
        Me.DataGridProveedores.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridProveedores.Size = New System.Drawing.Size(770, 167)
        Me.DataGridProveedores.TabIndex = 127
        Me.DataGridProveedores.Visible = False
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID_PROVEEDOR"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Width = 50
        '
        'HOMOCLAVE
        '
        Me.HOMOCLAVE.DataPropertyName = "HOMOCLAVE"
        Me.HOMOCLAVE.HeaderText = "HOMOCLAVE"
        Me.HOMOCLAVE.Name = "HOMOCLAVE"
        Me.HOMOCLAVE.ReadOnly = True
        Me.HOMOCLAVE.Width = 90
        '
        'NOMBRE
        '
        Me.NOMBRE.DataPropertyName = "NOMBRE"
        Me.NOMBRE.HeaderText = "NOMBRE"
        Me.NOMBRE.Name = "NOMBRE"
        Me.NOMBRE.ReadOnly = True
        Me.NOMBRE.Width = 170
        '
        'RFC
        '
        Me.RFC.DataPropertyName = "RFC"
        Me.RFC.HeaderText = "RFC"
        Me.RFC.Name = "RFC"
        Me.RFC.ReadOnly = True
        Me.RFC.Width = 150
        '
        'CIUDAD
        '
        Me.CIUDAD.DataPropertyName = "CIUDAD"
        Me.CIUDAD.HeaderText = "CIUDAD"
        Me.CIUDAD.Name = "CIUDAD"
        Me.CIUDAD.ReadOnly = True
        '
        'EMAIL
        '
        Me.EMAIL.DataPropertyName = "EMAIL"
        Me.EMAIL.HeaderText = "EMAIL"
        Me.EMAIL.Name = "EMAIL"
        Me.EMAIL.ReadOnly = True
        Me.EMAIL.Width = 130
        '
        'STATUS
        '
        Me.STATUS.DataPropertyName = "STATUS"
        Me.STATUS.HeaderText = "STATUS"
        Me.STATUS.Name = "STATUS"
        Me.STATUS.ReadOnly = True
        '
        'ProgressBarProveedores
        '
        Me.ProgressBarProveedores.Location = New System.Drawing.Point(77, 1035)
        Me.ProgressBarProveedores.Name = "ProgressBarProveedores"
        Me.ProgressBarProveedores.Size = New System.Drawing.Size(728, 15)
        Me.ProgressBarProveedores.TabIndex = 132
        Me.ProgressBarProveedores.Visible = False
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(45, 1037)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(13, 13)
        Me.lblPorcentaje.TabIndex = 134
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'btnBuscar
        '
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(715, 736)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(75, 29)
        Me.btnBuscar.TabIndex = 163
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.UseVisualStyleBackColor = True
        Me.btnBuscar.Visible = False
        '
        'cbBool
        '
        Me.cbBool.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBool.FormattingEnabled = True
        Me.cbBool.Items.AddRange(New Object() {"Si", "No"})
        Me.cbBool.Location = New System.Drawing.Point(112, 736)
        Me.cbBool.Name = "cbBool"
        Me.cbBool.Size = New System.Drawing.Size(366, 21)
        Me.cbBool.TabIndex = 172
        Me.cbBool.Visible = False
        '
        'dtpFecha
        '
        Me.dtpFecha.Location = New System.Drawing.Point(112, 741)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(366, 20)
        Me.dtpFecha.TabIndex = 173
        Me.dtpFecha.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CheckFactura)
        Me.GroupBox6.Controls.Add(Me.txtHomoclave)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(12, 386)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(378, 97)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Homoclave Proveedor/Acreedor"
        '
        'CheckFactura
        '
        Me.CheckFactura.AutoSize = True
        Me.CheckFactura.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckFactura.Location = New System.Drawing.Point(114, 67)
        Me.CheckFactura.Name = "CheckFactura"
        Me.CheckFactura.Size = New System.Drawing.Size(243, 25)
        Me.CheckFactura.TabIndex = 137
        Me.CheckFactura.Text = "Utiliza Factura/recibo con Folio"
        Me.CheckFactura.UseVisualStyleBackColor = True
        '
        'txtHomoclave
        '
        Me.txtHomoclave.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHomoclave.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomoclave.Location = New System.Drawing.Point(115, 34)
        Me.txtHomoclave.MaxLength = 6
        Me.txtHomoclave.Name = "txtHomoclave"
        Me.txtHomoclave.Size = New System.Drawing.Size(227, 29)
        Me.txtHomoclave.TabIndex = 7
        Me.txtHomoclave.Tag = "Homoclave"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(18, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(91, 21)
        Me.Label14.TabIndex = 136
        Me.Label14.Text = "Homoclave:"
        '
        'FontDialog1
        '
        Me.FontDialog1.Color = System.Drawing.SystemColors.ControlText
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(691, -4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 138
        Me.PictureBox2.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CheckedTipoArticuloProveedor)
        Me.GroupBox4.Controls.Add(Me.RadioInsumo)
        Me.GroupBox4.Controls.Add(Me.RadioServicio)
        Me.GroupBox4.Controls.Add(Me.CheckSucursal)
        Me.GroupBox4.Location = New System.Drawing.Point(400, 105)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(418, 172)
        Me.GroupBox4.TabIndex = 175
        Me.GroupBox4.TabStop = False
        '
        'cmb_bancos
        '
        Me.cmb_bancos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_bancos.FormattingEnabled = True
        Me.cmb_bancos.Location = New System.Drawing.Point(70, 236)
        Me.cmb_bancos.Name = "cmb_bancos"
        Me.cmb_bancos.Size = New System.Drawing.Size(298, 29)
        Me.cmb_bancos.TabIndex = 144
        '
        'FormAltaProveedores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(823, 499)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.txtBuscar)
        Me.Controls.Add(Me.cbBool)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarProveedores)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.DataGridProveedores)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.DataGridTelefono)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "FormAltaProveedores"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alta Proveedores / Acreedores"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DataGridTelefono, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DataGridProveedores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
