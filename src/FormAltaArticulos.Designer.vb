<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAltaArticulos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAltaArticulos))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkMostrarPantalla = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTicket = New System.Windows.Forms.TextBox()
        Me.checkInventarioSucursal = New System.Windows.Forms.CheckBox()
        Me.ComboIVA = New System.Windows.Forms.ComboBox()
        Me.CheckProdSucursal = New System.Windows.Forms.CheckBox()
        Me.CheckProduccion = New System.Windows.Forms.CheckBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.ComboUnidad = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPuntos = New System.Windows.Forms.TextBox()
        Me.CheckPuntos = New System.Windows.Forms.CheckBox()
        Me.txtIdentificador = New System.Windows.Forms.TextBox()
        Me.label111 = New System.Windows.Forms.Label()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.CheckCompuesto = New System.Windows.Forms.CheckBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.txtClave = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CheckProdComisariato = New System.Windows.Forms.CheckBox()
        Me.CheckVenta = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.checkMerma = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.comboMedida = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSCompuestos = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnAlta = New System.Windows.Forms.Button()
        Me.txtPrecioVenta = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnImagen = New System.Windows.Forms.Button()
        Me.txtPrecioCompra = New System.Windows.Forms.TextBox()
        Me.PictureArticulo = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboFamilia = New System.Windows.Forms.ComboBox()
        Me.lblFamilia = New System.Windows.Forms.Label()
        Me.ComboTipoArticulo = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboTipoInventario = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.comboGrupos = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkMostrarPantalla)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtCantidad)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtTicket)
        Me.GroupBox1.Controls.Add(Me.checkInventarioSucursal)
        Me.GroupBox1.Controls.Add(Me.ComboIVA)
        Me.GroupBox1.Controls.Add(Me.CheckProdSucursal)
        Me.GroupBox1.Controls.Add(Me.CheckProduccion)
        Me.GroupBox1.Controls.Add(Me.btnBuscar)
        Me.GroupBox1.Controls.Add(Me.ComboUnidad)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtPuntos)
        Me.GroupBox1.Controls.Add(Me.CheckPuntos)
        Me.GroupBox1.Controls.Add(Me.txtIdentificador)
        Me.GroupBox1.Controls.Add(Me.label111)
        Me.GroupBox1.Controls.Add(Me.btnNuevo)
        Me.GroupBox1.Controls.Add(Me.CheckCompuesto)
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.txtNombre)
        Me.GroupBox1.Controls.Add(Me.txtClave)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.CheckProdComisariato)
        Me.GroupBox1.Controls.Add(Me.CheckVenta)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 104)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(492, 412)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Articulo"
        '
        'chkMostrarPantalla
        '
        Me.chkMostrarPantalla.AutoSize = True
        Me.chkMostrarPantalla.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMostrarPantalla.Location = New System.Drawing.Point(234, 303)
        Me.chkMostrarPantalla.Name = "chkMostrarPantalla"
        Me.chkMostrarPantalla.Size = New System.Drawing.Size(245, 25)
        Me.chkMostrarPantalla.TabIndex = 127
        Me.chkMostrarPantalla.Text = "Mostrar en Pantalla Producción"
        Me.chkMostrarPantalla.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(176, 166)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 21)
        Me.Label11.TabIndex = 126
        Me.Label11.Text = "-"
        '
        'txtCantidad
        '
        Me.txtCantidad.AccessibleName = "1"
        Me.txtCantidad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCantidad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantidad.ForeColor = System.Drawing.Color.Black
        Me.txtCantidad.Location = New System.Drawing.Point(104, 162)
        Me.txtCantidad.MaxLength = 45
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(67, 29)
        Me.txtCantidad.TabIndex = 125
        Me.txtCantidad.Tag = "CLAVE"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(9, 160)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 42)
        Me.Label10.TabIndex = 124
        Me.Label10.Text = "Descripción " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ticket:"
        '
        'txtTicket
        '
        Me.txtTicket.AccessibleName = "1"
        Me.txtTicket.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTicket.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTicket.ForeColor = System.Drawing.Color.Black
        Me.txtTicket.Location = New System.Drawing.Point(198, 162)
        Me.txtTicket.MaxLength = 45
        Me.txtTicket.Name = "txtTicket"
        Me.txtTicket.Size = New System.Drawing.Size(275, 29)
        Me.txtTicket.TabIndex = 123
        Me.txtTicket.Tag = "CLAVE"
        '
        'checkInventarioSucursal
        '
        Me.checkInventarioSucursal.AutoSize = True
        Me.checkInventarioSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkInventarioSucursal.Location = New System.Drawing.Point(72, 204)
        Me.checkInventarioSucursal.Name = "checkInventarioSucursal"
        Me.checkInventarioSucursal.Size = New System.Drawing.Size(274, 25)
        Me.checkInventarioSucursal.TabIndex = 122
        Me.checkInventarioSucursal.Text = "Artículo de inventario para sucursal"
        Me.checkInventarioSucursal.UseVisualStyleBackColor = True
        '
        'ComboIVA
        '
        Me.ComboIVA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboIVA.FormattingEnabled = True
        Me.ComboIVA.Location = New System.Drawing.Point(382, 206)
        Me.ComboIVA.Name = "ComboIVA"
        Me.ComboIVA.Size = New System.Drawing.Size(91, 29)
        Me.ComboIVA.TabIndex = 120
        '
        'CheckProdSucursal
        '
        Me.CheckProdSucursal.AutoSize = True
        Me.CheckProdSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckProdSucursal.Location = New System.Drawing.Point(89, 302)
        Me.CheckProdSucursal.Name = "CheckProdSucursal"
        Me.CheckProdSucursal.Size = New System.Drawing.Size(125, 25)
        Me.CheckProdSucursal.TabIndex = 119
        Me.CheckProdSucursal.Text = "Prod Sucursal"
        Me.CheckProdSucursal.UseVisualStyleBackColor = True
        '
        'CheckProduccion
        '
        Me.CheckProduccion.AutoSize = True
        Me.CheckProduccion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckProduccion.Location = New System.Drawing.Point(72, 252)
        Me.CheckProduccion.Name = "CheckProduccion"
        Me.CheckProduccion.Size = New System.Drawing.Size(107, 25)
        Me.CheckProduccion.TabIndex = 113
        Me.CheckProduccion.Text = "Producción"
        Me.CheckProduccion.UseVisualStyleBackColor = True
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(166, 23)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(45, 29)
        Me.btnBuscar.TabIndex = 111
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'ComboUnidad
        '
        Me.ComboUnidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboUnidad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboUnidad.FormattingEnabled = True
        Me.ComboUnidad.Location = New System.Drawing.Point(74, 127)
        Me.ComboUnidad.Name = "ComboUnidad"
        Me.ComboUnidad.Size = New System.Drawing.Size(399, 29)
        Me.ComboUnidad.TabIndex = 109
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 21)
        Me.Label4.TabIndex = 110
        Me.Label4.Text = "Unidad:"
        '
        'txtPuntos
        '
        Me.txtPuntos.Enabled = False
        Me.txtPuntos.Location = New System.Drawing.Point(170, 357)
        Me.txtPuntos.MaxLength = 11
        Me.txtPuntos.Name = "txtPuntos"
        Me.txtPuntos.Size = New System.Drawing.Size(102, 29)
        Me.txtPuntos.TabIndex = 104
        Me.txtPuntos.Tag = "Puntos"
        Me.txtPuntos.Text = "0"
        '
        'CheckPuntos
        '
        Me.CheckPuntos.AutoSize = True
        Me.CheckPuntos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckPuntos.Location = New System.Drawing.Point(72, 359)
        Me.CheckPuntos.Name = "CheckPuntos"
        Me.CheckPuntos.Size = New System.Drawing.Size(99, 25)
        Me.CheckPuntos.TabIndex = 103
        Me.CheckPuntos.Text = "Canje por:"
        Me.CheckPuntos.UseVisualStyleBackColor = True
        '
        'txtIdentificador
        '
        Me.txtIdentificador.AccessibleName = "1"
        Me.txtIdentificador.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdentificador.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdentificador.ForeColor = System.Drawing.Color.Black
        Me.txtIdentificador.Location = New System.Drawing.Point(317, 590)
        Me.txtIdentificador.MaxLength = 1
        Me.txtIdentificador.Name = "txtIdentificador"
        Me.txtIdentificador.Size = New System.Drawing.Size(47, 29)
        Me.txtIdentificador.TabIndex = 4
        Me.txtIdentificador.Tag = "NOMBRE"
        Me.txtIdentificador.Visible = False
        '
        'label111
        '
        Me.label111.AutoSize = True
        Me.label111.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label111.Location = New System.Drawing.Point(221, 582)
        Me.label111.Name = "label111"
        Me.label111.Size = New System.Drawing.Size(100, 21)
        Me.label111.TabIndex = 102
        Me.label111.Text = "Identificador:"
        Me.label111.Visible = False
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(217, 23)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(55, 29)
        Me.btnNuevo.TabIndex = 84
        Me.btnNuevo.TabStop = False
        Me.btnNuevo.Text = ">>>"
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'CheckCompuesto
        '
        Me.CheckCompuesto.AutoSize = True
        Me.CheckCompuesto.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckCompuesto.Location = New System.Drawing.Point(72, 227)
        Me.CheckCompuesto.Name = "CheckCompuesto"
        Me.CheckCompuesto.Size = New System.Drawing.Size(109, 25)
        Me.CheckCompuesto.TabIndex = 98
        Me.CheckCompuesto.Text = "Compuesto"
        Me.CheckCompuesto.UseVisualStyleBackColor = True
        '
        'txtID
        '
        Me.txtID.AccessibleName = "1"
        Me.txtID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.ForeColor = System.Drawing.Color.Black
        Me.txtID.Location = New System.Drawing.Point(72, 24)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(89, 29)
        Me.txtID.TabIndex = 1
        Me.txtID.Tag = "ID"
        '
        'txtNombre
        '
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombre.ForeColor = System.Drawing.Color.Black
        Me.txtNombre.Location = New System.Drawing.Point(74, 58)
        Me.txtNombre.MaxLength = 45
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(399, 29)
        Me.txtNombre.TabIndex = 2
        Me.txtNombre.Tag = "NOMBRE"
        '
        'txtClave
        '
        Me.txtClave.AccessibleName = "1"
        Me.txtClave.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtClave.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClave.ForeColor = System.Drawing.Color.Black
        Me.txtClave.Location = New System.Drawing.Point(74, 92)
        Me.txtClave.MaxLength = 45
        Me.txtClave.Name = "txtClave"
        Me.txtClave.Size = New System.Drawing.Size(399, 29)
        Me.txtClave.TabIndex = 3
        Me.txtClave.Tag = "CLAVE"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 21)
        Me.Label2.TabIndex = 65
        Me.Label2.Text = "Nombre:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 21)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Clave:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(278, 362)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 21)
        Me.Label9.TabIndex = 114
        Me.Label9.Text = "Puntos"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(27, 27)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 21)
        Me.Label20.TabIndex = 81
        Me.Label20.Text = "Núm:"
        '
        'CheckProdComisariato
        '
        Me.CheckProdComisariato.AutoSize = True
        Me.CheckProdComisariato.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckProdComisariato.Location = New System.Drawing.Point(89, 276)
        Me.CheckProdComisariato.Name = "CheckProdComisariato"
        Me.CheckProdComisariato.Size = New System.Drawing.Size(150, 25)
        Me.CheckProdComisariato.TabIndex = 118
        Me.CheckProdComisariato.Text = "Prod Comisariato"
        Me.CheckProdComisariato.UseVisualStyleBackColor = True
        '
        'CheckVenta
        '
        Me.CheckVenta.AutoSize = True
        Me.CheckVenta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckVenta.Location = New System.Drawing.Point(72, 331)
        Me.CheckVenta.Name = "CheckVenta"
        Me.CheckVenta.Size = New System.Drawing.Size(147, 25)
        Me.CheckVenta.TabIndex = 112
        Me.CheckVenta.Text = "Articulo de Venta"
        Me.CheckVenta.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(349, 210)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 21)
        Me.Label3.TabIndex = 121
        Me.Label3.Text = "IVA:"
        '
        'checkMerma
        '
        Me.checkMerma.AutoSize = True
        Me.checkMerma.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkMerma.Location = New System.Drawing.Point(12, 733)
        Me.checkMerma.Name = "checkMerma"
        Me.checkMerma.Size = New System.Drawing.Size(79, 25)
        Me.checkMerma.TabIndex = 115
        Me.checkMerma.Text = "Merma"
        Me.checkMerma.UseVisualStyleBackColor = True
        Me.checkMerma.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(98, 185)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 21)
        Me.Label22.TabIndex = 108
        Me.Label22.Text = "Medida:"
        '
        'comboMedida
        '
        Me.comboMedida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMedida.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboMedida.FormattingEnabled = True
        Me.comboMedida.Location = New System.Drawing.Point(160, 181)
        Me.comboMedida.Name = "comboMedida"
        Me.comboMedida.Size = New System.Drawing.Size(259, 29)
        Me.comboMedida.TabIndex = 107
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-2, 97)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1008, 5)
        Me.Panel2.TabIndex = 83
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-2, 85)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 13)
        Me.Panel1.TabIndex = 82
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSGuardar, Me.TSEliminar, Me.TSCompuestos, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-3, -1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1009, 96)
        Me.ToolStrip.TabIndex = 81
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = CType(resources.GetObject("TSInsertar.Image"), System.Drawing.Image)
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(65, 93)
        Me.TSInsertar.Text = "Alta"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Alta de Registro"
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources.floppy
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
        'TSCompuestos
        '
        Me.TSCompuestos.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSCompuestos.Image = My.Resources.Resources.compuestos64x64
        Me.TSCompuestos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSCompuestos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCompuestos.Name = "TSCompuestos"
        Me.TSCompuestos.Size = New System.Drawing.Size(87, 93)
        Me.TSCompuestos.Text = "Compuestos"
        Me.TSCompuestos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSCompuestos.ToolTipText = "Alta de Compuestos a un artículo"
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
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.Yellow
        Me.Panel3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel3.Location = New System.Drawing.Point(-3, 539)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1018, 5)
        Me.Panel3.TabIndex = 97
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.Navy
        Me.Panel4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel4.Location = New System.Drawing.Point(-3, 527)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1018, 13)
        Me.Panel4.TabIndex = 96
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.comboGrupos)
        Me.GroupBox2.Controls.Add(Me.btnAlta)
        Me.GroupBox2.Controls.Add(Me.txtPrecioVenta)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.btnImagen)
        Me.GroupBox2.Controls.Add(Me.comboMedida)
        Me.GroupBox2.Controls.Add(Me.txtPrecioCompra)
        Me.GroupBox2.Controls.Add(Me.PictureArticulo)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.ComboFamilia)
        Me.GroupBox2.Controls.Add(Me.lblFamilia)
        Me.GroupBox2.Controls.Add(Me.ComboTipoArticulo)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.ComboTipoInventario)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(510, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(488, 411)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Detalles"
        '
        'btnAlta
        '
        Me.btnAlta.Location = New System.Drawing.Point(422, 74)
        Me.btnAlta.Name = "btnAlta"
        Me.btnAlta.Size = New System.Drawing.Size(46, 29)
        Me.btnAlta.TabIndex = 111
        Me.btnAlta.Text = "+"
        Me.btnAlta.UseVisualStyleBackColor = True
        '
        'txtPrecioVenta
        '
        Me.txtPrecioVenta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPrecioVenta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrecioVenta.ForeColor = System.Drawing.Color.Black
        Me.txtPrecioVenta.Location = New System.Drawing.Point(160, 39)
        Me.txtPrecioVenta.MaxLength = 12
        Me.txtPrecioVenta.Name = "txtPrecioVenta"
        Me.txtPrecioVenta.Size = New System.Drawing.Size(257, 29)
        Me.txtPrecioVenta.TabIndex = 109
        Me.txtPrecioVenta.Tag = "CLAVE"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(157, 258)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(292, 15)
        Me.Label7.TabIndex = 142
        Me.Label7.Text = "Nota: La imagen debe tener una altura de aprox 100px"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(63, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 21)
        Me.Label8.TabIndex = 110
        Me.Label8.Text = "Precio Venta:"
        '
        'btnImagen
        '
        Me.btnImagen.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImagen.Location = New System.Drawing.Point(54, 346)
        Me.btnImagen.Name = "btnImagen"
        Me.btnImagen.Size = New System.Drawing.Size(105, 48)
        Me.btnImagen.TabIndex = 141
        Me.btnImagen.Text = "Buscar Imagen"
        Me.btnImagen.UseVisualStyleBackColor = True
        '
        'txtPrecioCompra
        '
        Me.txtPrecioCompra.AccessibleName = "1"
        Me.txtPrecioCompra.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPrecioCompra.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrecioCompra.ForeColor = System.Drawing.Color.Navy
        Me.txtPrecioCompra.Location = New System.Drawing.Point(518, 247)
        Me.txtPrecioCompra.Name = "txtPrecioCompra"
        Me.txtPrecioCompra.Size = New System.Drawing.Size(217, 29)
        Me.txtPrecioCompra.TabIndex = 5
        Me.txtPrecioCompra.Tag = "PRECIO DE COMPRA"
        Me.txtPrecioCompra.Visible = False
        '
        'PictureArticulo
        '
        Me.PictureArticulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureArticulo.Location = New System.Drawing.Point(160, 276)
        Me.PictureArticulo.Name = "PictureArticulo"
        Me.PictureArticulo.Size = New System.Drawing.Size(274, 118)
        Me.PictureArticulo.TabIndex = 140
        Me.PictureArticulo.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(492, 208)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(113, 21)
        Me.Label17.TabIndex = 94
        Me.Label17.Text = "Precio compra:"
        Me.Label17.Visible = False
        '
        'ComboFamilia
        '
        Me.ComboFamilia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFamilia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboFamilia.ForeColor = System.Drawing.Color.Black
        Me.ComboFamilia.FormattingEnabled = True
        Me.ComboFamilia.Location = New System.Drawing.Point(160, 74)
        Me.ComboFamilia.Name = "ComboFamilia"
        Me.ComboFamilia.Size = New System.Drawing.Size(261, 29)
        Me.ComboFamilia.TabIndex = 2
        '
        'lblFamilia
        '
        Me.lblFamilia.AutoSize = True
        Me.lblFamilia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFamilia.Location = New System.Drawing.Point(100, 77)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(62, 21)
        Me.lblFamilia.TabIndex = 90
        Me.lblFamilia.Text = "Familia:"
        Me.lblFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboTipoArticulo
        '
        Me.ComboTipoArticulo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTipoArticulo.ForeColor = System.Drawing.Color.Black
        Me.ComboTipoArticulo.FormattingEnabled = True
        Me.ComboTipoArticulo.Location = New System.Drawing.Point(160, 111)
        Me.ComboTipoArticulo.Name = "ComboTipoArticulo"
        Me.ComboTipoArticulo.Size = New System.Drawing.Size(259, 29)
        Me.ComboTipoArticulo.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(42, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 21)
        Me.Label5.TabIndex = 91
        Me.Label5.Text = "Tipo de Articulo:"
        '
        'ComboTipoInventario
        '
        Me.ComboTipoInventario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoInventario.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTipoInventario.ForeColor = System.Drawing.Color.Black
        Me.ComboTipoInventario.FormattingEnabled = True
        Me.ComboTipoInventario.Location = New System.Drawing.Point(160, 146)
        Me.ComboTipoInventario.Name = "ComboTipoInventario"
        Me.ComboTipoInventario.Size = New System.Drawing.Size(259, 29)
        Me.ComboTipoInventario.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(26, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(138, 21)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "Tipo de Inventario:"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(874, -3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 143
        Me.PictureBox2.TabStop = False
        '
        'comboGrupos
        '
        Me.comboGrupos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboGrupos.FormattingEnabled = True
        Me.comboGrupos.Location = New System.Drawing.Point(160, 216)
        Me.comboGrupos.Name = "comboGrupos"
        Me.comboGrupos.Size = New System.Drawing.Size(257, 29)
        Me.comboGrupos.TabIndex = 143
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(107, 219)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 21)
        Me.Label12.TabIndex = 144
        Me.Label12.Text = "Grupo:"
        '
        'FormAltaArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1008, 546)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.checkMerma)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAltaArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Articulos"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents txtClave As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSCompuestos As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents CheckCompuesto As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPrecioCompra As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboFamilia As System.Windows.Forms.ComboBox
    Friend WithEvents lblFamilia As System.Windows.Forms.Label
    Friend WithEvents ComboTipoArticulo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoInventario As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtIdentificador As System.Windows.Forms.TextBox
    Friend WithEvents label111 As System.Windows.Forms.Label
    Friend WithEvents txtPuntos As System.Windows.Forms.TextBox
    Friend WithEvents CheckPuntos As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents comboMedida As System.Windows.Forms.ComboBox
    Friend WithEvents ComboUnidad As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents PictureArticulo As System.Windows.Forms.PictureBox
    Friend WithEvents btnImagen As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPrecioVenta As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckVenta As System.Windows.Forms.CheckBox
    Friend WithEvents CheckProduccion As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnAlta As System.Windows.Forms.Button
    Friend WithEvents checkMerma As System.Windows.Forms.CheckBox
    Friend WithEvents CheckProdSucursal As System.Windows.Forms.CheckBox
    Friend WithEvents CheckProdComisariato As System.Windows.Forms.CheckBox
    Friend WithEvents ComboIVA As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents checkInventarioSucursal As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTicket As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents chkMostrarPantalla As System.Windows.Forms.CheckBox
    Friend WithEvents comboGrupos As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
