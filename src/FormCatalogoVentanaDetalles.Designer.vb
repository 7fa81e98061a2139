<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCatalogoVentanaDetalles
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCatalogoVentanaDetalles))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCatalogo = New System.Windows.Forms.TextBox()
        Me.btnAltaCatalogo = New System.Windows.Forms.Button()
        Me.ComboCatalogo = New System.Windows.Forms.ComboBox()
        Me.txtVentana = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFormName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnAltaVentana = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbP = New System.Windows.Forms.RadioButton()
        Me.rbA = New System.Windows.Forms.RadioButton()
        Me.listCatalogos = New System.Windows.Forms.ListBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.checkPerfiles = New System.Windows.Forms.CheckBox()
        Me.gridPerfiles = New System.Windows.Forms.DataGridView()
        Me.CHECK = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ID_PERFIL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PERFIL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.USUARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DETALLES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rbPuntoVenta = New System.Windows.Forms.RadioButton()
        Me.rbAdministrativo = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.rbVenta = New System.Windows.Forms.RadioButton()
        Me.rbAdmin = New System.Windows.Forms.RadioButton()
        Me.cmbCatalogos = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblCatalogo = New System.Windows.Forms.Label()
        Me.DataGridBotones = New System.Windows.Forms.DataGridView()
        Me.NOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOMBREOBJETO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TIPOOBJETO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAltaBotones = New System.Windows.Forms.Button()
        Me.ComboVentana = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.gridPerfiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridBotones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-5, 97)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(659, 5)
        Me.Panel2.TabIndex = 93
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-5, 89)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(659, 8)
        Me.Panel1.TabIndex = 92
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 21)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "Catalogo"
        '
        'txtCatalogo
        '
        Me.txtCatalogo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCatalogo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCatalogo.Location = New System.Drawing.Point(98, 19)
        Me.txtCatalogo.Name = "txtCatalogo"
        Me.txtCatalogo.Size = New System.Drawing.Size(324, 29)
        Me.txtCatalogo.TabIndex = 96
        '
        'btnAltaCatalogo
        '
        Me.btnAltaCatalogo.Location = New System.Drawing.Point(428, 17)
        Me.btnAltaCatalogo.Name = "btnAltaCatalogo"
        Me.btnAltaCatalogo.Size = New System.Drawing.Size(137, 31)
        Me.btnAltaCatalogo.TabIndex = 97
        Me.btnAltaCatalogo.Text = "Alta Catalogo"
        Me.btnAltaCatalogo.UseVisualStyleBackColor = True
        '
        'ComboCatalogo
        '
        Me.ComboCatalogo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCatalogo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboCatalogo.FormattingEnabled = True
        Me.ComboCatalogo.Location = New System.Drawing.Point(116, 50)
        Me.ComboCatalogo.Name = "ComboCatalogo"
        Me.ComboCatalogo.Size = New System.Drawing.Size(355, 29)
        Me.ComboCatalogo.TabIndex = 98
        '
        'txtVentana
        '
        Me.txtVentana.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVentana.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVentana.Location = New System.Drawing.Point(116, 87)
        Me.txtVentana.MaxLength = 80
        Me.txtVentana.Name = "txtVentana"
        Me.txtVentana.Size = New System.Drawing.Size(355, 29)
        Me.txtVentana.TabIndex = 100
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 21)
        Me.Label2.TabIndex = 99
        Me.Label2.Text = "Descripción:"
        '
        'txtFormName
        '
        Me.txtFormName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormName.Location = New System.Drawing.Point(116, 122)
        Me.txtFormName.Name = "txtFormName"
        Me.txtFormName.Size = New System.Drawing.Size(355, 29)
        Me.txtFormName.TabIndex = 102
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(25, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 21)
        Me.Label3.TabIndex = 101
        Me.Label3.Text = "Formulario:"
        '
        'btnAltaVentana
        '
        Me.btnAltaVentana.Location = New System.Drawing.Point(483, 92)
        Me.btnAltaVentana.Name = "btnAltaVentana"
        Me.btnAltaVentana.Size = New System.Drawing.Size(89, 59)
        Me.btnAltaVentana.TabIndex = 103
        Me.btnAltaVentana.Text = "Alta Ventana"
        Me.btnAltaVentana.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbP)
        Me.GroupBox1.Controls.Add(Me.rbA)
        Me.GroupBox1.Controls.Add(Me.listCatalogos)
        Me.GroupBox1.Controls.Add(Me.txtCatalogo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnAltaCatalogo)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(595, 450)
        Me.GroupBox1.TabIndex = 104
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Catalogos"
        '
        'rbP
        '
        Me.rbP.AutoSize = True
        Me.rbP.Location = New System.Drawing.Point(250, 54)
        Me.rbP.Name = "rbP"
        Me.rbP.Size = New System.Drawing.Size(134, 25)
        Me.rbP.TabIndex = 100
        Me.rbP.TabStop = True
        Me.rbP.Text = "Punto de Venta"
        Me.rbP.UseVisualStyleBackColor = True
        '
        'rbA
        '
        Me.rbA.AutoSize = True
        Me.rbA.Location = New System.Drawing.Point(100, 55)
        Me.rbA.Name = "rbA"
        Me.rbA.Size = New System.Drawing.Size(130, 25)
        Me.rbA.TabIndex = 99
        Me.rbA.TabStop = True
        Me.rbA.Text = "Administrativo"
        Me.rbA.UseVisualStyleBackColor = True
        '
        'listCatalogos
        '
        Me.listCatalogos.FormattingEnabled = True
        Me.listCatalogos.ItemHeight = 21
        Me.listCatalogos.Location = New System.Drawing.Point(29, 97)
        Me.listCatalogos.Name = "listCatalogos"
        Me.listCatalogos.Size = New System.Drawing.Size(539, 340)
        Me.listCatalogos.TabIndex = 98
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.checkPerfiles)
        Me.GroupBox2.Controls.Add(Me.gridPerfiles)
        Me.GroupBox2.Controls.Add(Me.rbPuntoVenta)
        Me.GroupBox2.Controls.Add(Me.rbAdministrativo)
        Me.GroupBox2.Controls.Add(Me.txtVentana)
        Me.GroupBox2.Controls.Add(Me.ComboCatalogo)
        Me.GroupBox2.Controls.Add(Me.btnAltaVentana)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtFormName)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(612, 460)
        Me.GroupBox2.TabIndex = 105
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ventana"
        '
        'checkPerfiles
        '
        Me.checkPerfiles.AutoSize = True
        Me.checkPerfiles.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkPerfiles.Location = New System.Drawing.Point(8, 160)
        Me.checkPerfiles.Name = "checkPerfiles"
        Me.checkPerfiles.Size = New System.Drawing.Size(238, 21)
        Me.checkPerfiles.TabIndex = 108
        Me.checkPerfiles.Text = "SELECCIONAR TODOS LOS PERFILES"
        Me.checkPerfiles.UseVisualStyleBackColor = True
        '
        'gridPerfiles
        '
        Me.gridPerfiles.AllowUserToAddRows = False
        Me.gridPerfiles.AllowUserToDeleteRows = False
        Me.gridPerfiles.AllowUserToResizeRows = False
        Me.gridPerfiles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridPerfiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPerfiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CHECK, Me.ID_PERFIL, Me.PERFIL, Me.USUARIO, Me.DETALLES})
        Me.gridPerfiles.Location = New System.Drawing.Point(5, 184)
        Me.gridPerfiles.Name = "gridPerfiles"
        Me.gridPerfiles.RowHeadersVisible = False
        Me.gridPerfiles.Size = New System.Drawing.Size(600, 269)
        Me.gridPerfiles.TabIndex = 107
        '
        'CHECK
        '
        Me.CHECK.DataPropertyName = "CHECK"
        Me.CHECK.HeaderText = "CHECK"
        Me.CHECK.Name = "CHECK"
        Me.CHECK.ReadOnly = True
        Me.CHECK.Width = 70
        '
        'ID_PERFIL
        '
        Me.ID_PERFIL.DataPropertyName = "ID_PERFIL"
        Me.ID_PERFIL.HeaderText = "ID_PERFIL"
        Me.ID_PERFIL.Name = "ID_PERFIL"
        Me.ID_PERFIL.ReadOnly = True
        Me.ID_PERFIL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ID_PERFIL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ID_PERFIL.Visible = False
        '
        'PERFIL
        '
        Me.PERFIL.DataPropertyName = "PERFIL"
        Me.PERFIL.HeaderText = "PERFIL"
        Me.PERFIL.Name = "PERFIL"
        Me.PERFIL.ReadOnly = True
        Me.PERFIL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PERFIL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PERFIL.Width = 200
        '
        'USUARIO
        '
        Me.USUARIO.DataPropertyName = "USUARIO"
        Me.USUARIO.HeaderText = "USUARIO"
        Me.USUARIO.Name = "USUARIO"
        Me.USUARIO.ReadOnly = True
        Me.USUARIO.Width = 150
        '
        'DETALLES
        '
        Me.DETALLES.DataPropertyName = "DETALLES"
        Me.DETALLES.HeaderText = "DETALLES"
        Me.DETALLES.Name = "DETALLES"
        Me.DETALLES.ReadOnly = True
        Me.DETALLES.Width = 300
        '
        'rbPuntoVenta
        '
        Me.rbPuntoVenta.AutoSize = True
        Me.rbPuntoVenta.Location = New System.Drawing.Point(279, 19)
        Me.rbPuntoVenta.Name = "rbPuntoVenta"
        Me.rbPuntoVenta.Size = New System.Drawing.Size(134, 25)
        Me.rbPuntoVenta.TabIndex = 106
        Me.rbPuntoVenta.Text = "Punto de Venta"
        Me.rbPuntoVenta.UseVisualStyleBackColor = True
        '
        'rbAdministrativo
        '
        Me.rbAdministrativo.AutoSize = True
        Me.rbAdministrativo.Checked = True
        Me.rbAdministrativo.Location = New System.Drawing.Point(117, 19)
        Me.rbAdministrativo.Name = "rbAdministrativo"
        Me.rbAdministrativo.Size = New System.Drawing.Size(130, 25)
        Me.rbAdministrativo.TabIndex = 105
        Me.rbAdministrativo.TabStop = True
        Me.rbAdministrativo.Text = "Administrativo"
        Me.rbAdministrativo.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(39, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 21)
        Me.Label4.TabIndex = 104
        Me.Label4.Text = "Catalogo:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.rbVenta)
        Me.GroupBox3.Controls.Add(Me.rbAdmin)
        Me.GroupBox3.Controls.Add(Me.cmbCatalogos)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.lblCatalogo)
        Me.GroupBox3.Controls.Add(Me.DataGridBotones)
        Me.GroupBox3.Controls.Add(Me.btnAltaBotones)
        Me.GroupBox3.Controls.Add(Me.ComboVentana)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(612, 461)
        Me.GroupBox3.TabIndex = 106
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Botones / Detalles"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 153)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 21)
        Me.Label10.TabIndex = 116
        Me.Label10.Text = "Descripción:"
        '
        'rbVenta
        '
        Me.rbVenta.AutoSize = True
        Me.rbVenta.Location = New System.Drawing.Point(269, 41)
        Me.rbVenta.Name = "rbVenta"
        Me.rbVenta.Size = New System.Drawing.Size(134, 25)
        Me.rbVenta.TabIndex = 115
        Me.rbVenta.Text = "Punto de Venta"
        Me.rbVenta.UseVisualStyleBackColor = True
        '
        'rbAdmin
        '
        Me.rbAdmin.AutoSize = True
        Me.rbAdmin.Checked = True
        Me.rbAdmin.Location = New System.Drawing.Point(107, 41)
        Me.rbAdmin.Name = "rbAdmin"
        Me.rbAdmin.Size = New System.Drawing.Size(130, 25)
        Me.rbAdmin.TabIndex = 114
        Me.rbAdmin.TabStop = True
        Me.rbAdmin.Text = "Administrativo"
        Me.rbAdmin.UseVisualStyleBackColor = True
        '
        'cmbCatalogos
        '
        Me.cmbCatalogos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCatalogos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCatalogos.FormattingEnabled = True
        Me.cmbCatalogos.Location = New System.Drawing.Point(106, 72)
        Me.cmbCatalogos.Name = "cmbCatalogos"
        Me.cmbCatalogos.Size = New System.Drawing.Size(355, 29)
        Me.cmbCatalogos.TabIndex = 112
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(29, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 21)
        Me.Label9.TabIndex = 113
        Me.Label9.Text = "Catalogo:"
        '
        'lblCatalogo
        '
        Me.lblCatalogo.AutoSize = True
        Me.lblCatalogo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCatalogo.Location = New System.Drawing.Point(113, 156)
        Me.lblCatalogo.Name = "lblCatalogo"
        Me.lblCatalogo.Size = New System.Drawing.Size(0, 17)
        Me.lblCatalogo.TabIndex = 111
        '
        'DataGridBotones
        '
        Me.DataGridBotones.AllowUserToOrderColumns = True
        Me.DataGridBotones.AllowUserToResizeColumns = False
        Me.DataGridBotones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBotones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NOMBRE, Me.NOMBREOBJETO, Me.TIPOOBJETO, Me.BD})
        Me.DataGridBotones.Location = New System.Drawing.Point(3, 206)
        Me.DataGridBotones.Name = "DataGridBotones"
        Me.DataGridBotones.RowHeadersVisible = False
        Me.DataGridBotones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBotones.Size = New System.Drawing.Size(603, 249)
        Me.DataGridBotones.TabIndex = 110
        '
        'NOMBRE
        '
        Me.NOMBRE.DataPropertyName = "NOMBRE"
        Me.NOMBRE.HeaderText = "NOMBRE"
        Me.NOMBRE.Name = "NOMBRE"
        Me.NOMBRE.Width = 180
        '
        'NOMBREOBJETO
        '
        Me.NOMBREOBJETO.DataPropertyName = "NOMBREOBJETO"
        Me.NOMBREOBJETO.HeaderText = "NOMBREOBJETO"
        Me.NOMBREOBJETO.Name = "NOMBREOBJETO"
        Me.NOMBREOBJETO.Width = 180
        '
        'TIPOOBJETO
        '
        Me.TIPOOBJETO.DataPropertyName = "TIPOOBJETO"
        Me.TIPOOBJETO.HeaderText = "TIPOOBJETO"
        Me.TIPOOBJETO.Name = "TIPOOBJETO"
        Me.TIPOOBJETO.Width = 180
        '
        'BD
        '
        Me.BD.DataPropertyName = "BD"
        Me.BD.HeaderText = "BD"
        Me.BD.Name = "BD"
        '
        'btnAltaBotones
        '
        Me.btnAltaBotones.Location = New System.Drawing.Point(474, 72)
        Me.btnAltaBotones.Name = "btnAltaBotones"
        Me.btnAltaBotones.Size = New System.Drawing.Size(137, 68)
        Me.btnAltaBotones.TabIndex = 109
        Me.btnAltaBotones.Text = "Alta Botones"
        Me.btnAltaBotones.UseVisualStyleBackColor = True
        '
        'ComboVentana
        '
        Me.ComboVentana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVentana.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboVentana.FormattingEnabled = True
        Me.ComboVentana.Location = New System.Drawing.Point(106, 111)
        Me.ComboVentana.Name = "ComboVentana"
        Me.ComboVentana.Size = New System.Drawing.Size(355, 29)
        Me.ComboVentana.TabIndex = 99
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(34, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 21)
        Me.Label5.TabIndex = 100
        Me.Label5.Text = "Ventana:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(3, 106)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(629, 506)
        Me.TabControl1.TabIndex = 109
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(621, 472)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Alta de Catalogos"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 30)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(621, 472)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Alta de Ventana"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 30)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(621, 472)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Alta de Botones de Ventana"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(514, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(120, 87)
        Me.PictureBox1.TabIndex = 147
        Me.PictureBox1.TabStop = False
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
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-8, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(659, 96)
        Me.ToolStrip.TabIndex = 91
        Me.ToolStrip.Text = "ToolStrip"
        '
        'FormCatalogoVentanaDetalles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(636, 615)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormCatalogoVentanaDetalles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alta de Catalogos, Ventanas y Botones"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.gridPerfiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DataGridBotones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCatalogo As System.Windows.Forms.TextBox
    Friend WithEvents btnAltaCatalogo As System.Windows.Forms.Button
    Friend WithEvents ComboCatalogo As System.Windows.Forms.ComboBox
    Friend WithEvents txtVentana As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFormName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnAltaVentana As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridBotones As System.Windows.Forms.DataGridView
    Friend WithEvents btnAltaBotones As System.Windows.Forms.Button
    Friend WithEvents ComboVentana As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NOMBRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOMBREOBJETO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TIPOOBJETO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblCatalogo As System.Windows.Forms.Label
    Friend WithEvents listCatalogos As System.Windows.Forms.ListBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents rbPuntoVenta As System.Windows.Forms.RadioButton
    Friend WithEvents rbAdministrativo As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents rbVenta As System.Windows.Forms.RadioButton
    Friend WithEvents rbAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents cmbCatalogos As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rbP As System.Windows.Forms.RadioButton
    Friend WithEvents rbA As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents gridPerfiles As System.Windows.Forms.DataGridView
    Friend WithEvents CHECK As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ID_PERFIL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PERFIL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents USUARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DETALLES As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents checkPerfiles As System.Windows.Forms.CheckBox
End Class
