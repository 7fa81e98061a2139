<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAltaClientesAdministrativo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAltaClientesAdministrativo))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSActualizar = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupCliente = New System.Windows.Forms.GroupBox()
        Me.txtIDClienteSuc = New System.Windows.Forms.TextBox()
        Me.lblIDClienteSuc = New System.Windows.Forms.Label()
        Me.txtTarjetaPuntos = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtExtension = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblIDCliente = New System.Windows.Forms.Label()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtApellido = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtComentarios = New System.Windows.Forms.RichTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblIDColoniaSuc = New System.Windows.Forms.Label()
        Me.txtnumInt = New System.Windows.Forms.TextBox()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbLocalidad = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblIDColonia = New System.Windows.Forms.Label()
        Me.txtColonia = New System.Windows.Forms.TextBox()
        Me.txtDetalles = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.txtCalle = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DataGridBusquedaProveedor = New System.Windows.Forms.DataGridView()
        Me.GridBuscaTelefono = New System.Windows.Forms.DataGridView()
        Me.GroupDireccion = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip.SuspendLayout()
        Me.GroupCliente.SuspendLayout()
        CType(Me.DataGridBusquedaProveedor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridBuscaTelefono, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupDireccion.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Yellow
        Me.Panel3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel3.Location = New System.Drawing.Point(0, 656)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(837, 5)
        Me.Panel3.TabIndex = 52
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Navy
        Me.Panel4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel4.Location = New System.Drawing.Point(0, 647)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(814, 14)
        Me.Panel4.TabIndex = 51
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-4, 95)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(841, 5)
        Me.Panel2.TabIndex = 89
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-4, 83)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(841, 13)
        Me.Panel1.TabIndex = 88
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSActualizar, Me.TSEliminar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-7, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(844, 96)
        Me.ToolStrip.TabIndex = 87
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
        'TSActualizar
        '
        Me.TSActualizar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSActualizar.Image = My.Resources.Resources.floppy
        Me.TSActualizar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSActualizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSActualizar.Name = "TSActualizar"
        Me.TSActualizar.Size = New System.Drawing.Size(87, 93)
        Me.TSActualizar.Text = "Modificación"
        Me.TSActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSActualizar.ToolTipText = "Modificar Registro"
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
        'GroupCliente
        '
        Me.GroupCliente.BackColor = System.Drawing.Color.Transparent
        Me.GroupCliente.Controls.Add(Me.txtIDClienteSuc)
        Me.GroupCliente.Controls.Add(Me.lblIDClienteSuc)
        Me.GroupCliente.Controls.Add(Me.txtTarjetaPuntos)
        Me.GroupCliente.Controls.Add(Me.Label13)
        Me.GroupCliente.Controls.Add(Me.txtExtension)
        Me.GroupCliente.Controls.Add(Me.Label12)
        Me.GroupCliente.Controls.Add(Me.lblIDCliente)
        Me.GroupCliente.Controls.Add(Me.btnBuscar)
        Me.GroupCliente.Controls.Add(Me.txtEmail)
        Me.GroupCliente.Controls.Add(Me.Label8)
        Me.GroupCliente.Controls.Add(Me.btnNuevo)
        Me.GroupCliente.Controls.Add(Me.Label20)
        Me.GroupCliente.Controls.Add(Me.txtApellido)
        Me.GroupCliente.Controls.Add(Me.Label2)
        Me.GroupCliente.Controls.Add(Me.txtNombre)
        Me.GroupCliente.Controls.Add(Me.Label1)
        Me.GroupCliente.Controls.Add(Me.txtTelefono)
        Me.GroupCliente.Controls.Add(Me.Label7)
        Me.GroupCliente.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupCliente.Location = New System.Drawing.Point(9, 102)
        Me.GroupCliente.Name = "GroupCliente"
        Me.GroupCliente.Size = New System.Drawing.Size(533, 220)
        Me.GroupCliente.TabIndex = 0
        Me.GroupCliente.TabStop = False
        Me.GroupCliente.Text = "Datos de Cliente"
        '
        'txtIDClienteSuc
        '
        Me.txtIDClienteSuc.AccessibleName = "1"
        Me.txtIDClienteSuc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIDClienteSuc.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDClienteSuc.ForeColor = System.Drawing.Color.Black
        Me.txtIDClienteSuc.Location = New System.Drawing.Point(316, 179)
        Me.txtIDClienteSuc.MaxLength = 12
        Me.txtIDClienteSuc.Name = "txtIDClienteSuc"
        Me.txtIDClienteSuc.Size = New System.Drawing.Size(93, 29)
        Me.txtIDClienteSuc.TabIndex = 105
        Me.txtIDClienteSuc.Tag = "NUMERO"
        Me.txtIDClienteSuc.Visible = False
        '
        'lblIDClienteSuc
        '
        Me.lblIDClienteSuc.AutoSize = True
        Me.lblIDClienteSuc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblIDClienteSuc.Location = New System.Drawing.Point(8, 60)
        Me.lblIDClienteSuc.Name = "lblIDClienteSuc"
        Me.lblIDClienteSuc.Size = New System.Drawing.Size(100, 19)
        Me.lblIDClienteSuc.TabIndex = 104
        Me.lblIDClienteSuc.Text = "lblIDClienteSuc"
        Me.lblIDClienteSuc.Visible = False
        '
        'txtTarjetaPuntos
        '
        Me.txtTarjetaPuntos.AccessibleName = "1"
        Me.txtTarjetaPuntos.AllowDrop = True
        Me.txtTarjetaPuntos.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtTarjetaPuntos.ForeColor = System.Drawing.Color.Black
        Me.txtTarjetaPuntos.Location = New System.Drawing.Point(114, 177)
        Me.txtTarjetaPuntos.MaxLength = 10
        Me.txtTarjetaPuntos.Name = "txtTarjetaPuntos"
        Me.txtTarjetaPuntos.Size = New System.Drawing.Size(166, 29)
        Me.txtTarjetaPuntos.TabIndex = 5
        Me.txtTarjetaPuntos.Tag = "MONEDERO"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(27, 179)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 21)
        Me.Label13.TabIndex = 103
        Me.Label13.Text = "Monedero:"
        '
        'txtExtension
        '
        Me.txtExtension.AccessibleName = "1"
        Me.txtExtension.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtExtension.ForeColor = System.Drawing.Color.Black
        Me.txtExtension.Location = New System.Drawing.Point(316, 36)
        Me.txtExtension.MaxLength = 10
        Me.txtExtension.Name = "txtExtension"
        Me.txtExtension.Size = New System.Drawing.Size(92, 29)
        Me.txtExtension.TabIndex = 1
        Me.txtExtension.Tag = "EXTENSION"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label12.Location = New System.Drawing.Point(281, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(33, 21)
        Me.Label12.TabIndex = 102
        Me.Label12.Text = "Ext."
        '
        'lblIDCliente
        '
        Me.lblIDCliente.AutoSize = True
        Me.lblIDCliente.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDCliente.Location = New System.Drawing.Point(395, 20)
        Me.lblIDCliente.Name = "lblIDCliente"
        Me.lblIDCliente.Size = New System.Drawing.Size(0, 21)
        Me.lblIDCliente.TabIndex = 101
        Me.lblIDCliente.Visible = False
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscar.Location = New System.Drawing.Point(415, 35)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscar.TabIndex = 100
        Me.btnBuscar.TabStop = False
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'txtEmail
        '
        Me.txtEmail.AccessibleName = "1"
        Me.txtEmail.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.Location = New System.Drawing.Point(113, 142)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(397, 29)
        Me.txtEmail.TabIndex = 4
        Me.txtEmail.Tag = "EMAIL"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(61, 145)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 21)
        Me.Label8.TabIndex = 98
        Me.Label8.Text = "Email:"
        '
        'btnNuevo
        '
        Me.btnNuevo.Location = New System.Drawing.Point(454, 36)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(55, 29)
        Me.btnNuevo.TabIndex = 200
        Me.btnNuevo.Text = ">>>"
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(46, 251)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 21)
        Me.Label20.TabIndex = 94
        Me.Label20.Text = "ID:"
        Me.Label20.Visible = False
        '
        'txtApellido
        '
        Me.txtApellido.AccessibleName = "1"
        Me.txtApellido.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtApellido.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApellido.ForeColor = System.Drawing.Color.Black
        Me.txtApellido.Location = New System.Drawing.Point(113, 107)
        Me.txtApellido.Name = "txtApellido"
        Me.txtApellido.Size = New System.Drawing.Size(397, 29)
        Me.txtApellido.TabIndex = 3
        Me.txtApellido.Tag = "APELLIDO"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(42, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 21)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "Apellido:"
        '
        'txtNombre
        '
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombre.ForeColor = System.Drawing.Color.Black
        Me.txtNombre.Location = New System.Drawing.Point(113, 72)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(397, 29)
        Me.txtNombre.TabIndex = 2
        Me.txtNombre.Tag = "NOMBRE"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(42, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 21)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "Nombre:"
        '
        'txtTelefono
        '
        Me.txtTelefono.AccessibleName = "1"
        Me.txtTelefono.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelefono.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono.ForeColor = System.Drawing.Color.Black
        Me.txtTelefono.Location = New System.Drawing.Point(113, 36)
        Me.txtTelefono.MaxLength = 10
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(165, 29)
        Me.txtTelefono.TabIndex = 0
        Me.txtTelefono.Tag = "TELEFONO"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(42, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 21)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "Teléfono:"
        '
        'txtComentarios
        '
        Me.txtComentarios.AccessibleName = "1"
        Me.txtComentarios.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComentarios.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComentarios.Location = New System.Drawing.Point(113, 241)
        Me.txtComentarios.MaxLength = 400
        Me.txtComentarios.Name = "txtComentarios"
        Me.txtComentarios.Size = New System.Drawing.Size(399, 55)
        Me.txtComentarios.TabIndex = 13
        Me.txtComentarios.Text = ""
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(1, 241)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(115, 45)
        Me.Label14.TabIndex = 83
        Me.Label14.Text = "Comentarios del Cliente:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIDColoniaSuc
        '
        Me.lblIDColoniaSuc.AutoSize = True
        Me.lblIDColoniaSuc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblIDColoniaSuc.Location = New System.Drawing.Point(3, 131)
        Me.lblIDColoniaSuc.Name = "lblIDColoniaSuc"
        Me.lblIDColoniaSuc.Size = New System.Drawing.Size(104, 19)
        Me.lblIDColoniaSuc.TabIndex = 81
        Me.lblIDColoniaSuc.Text = "lblIDColoniaSuc"
        Me.lblIDColoniaSuc.Visible = False
        '
        'txtnumInt
        '
        Me.txtnumInt.AccessibleName = "1"
        Me.txtnumInt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnumInt.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnumInt.ForeColor = System.Drawing.Color.Black
        Me.txtnumInt.Location = New System.Drawing.Point(295, 75)
        Me.txtnumInt.MaxLength = 12
        Me.txtnumInt.Name = "txtnumInt"
        Me.txtnumInt.Size = New System.Drawing.Size(93, 29)
        Me.txtnumInt.TabIndex = 8
        Me.txtnumInt.Tag = "NUMERO"
        '
        'txtNumero
        '
        Me.txtNumero.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumero.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.ForeColor = System.Drawing.Color.Black
        Me.txtNumero.Location = New System.Drawing.Point(115, 75)
        Me.txtNumero.MaxLength = 12
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(93, 29)
        Me.txtNumero.TabIndex = 7
        Me.txtNumero.Tag = "NUMERO"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(234, 79)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 21)
        Me.Label11.TabIndex = 80
        Me.Label11.Text = "Interior:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(46, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 21)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "Numero:"
        '
        'cmbLocalidad
        '
        Me.cmbLocalidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocalidad.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.cmbLocalidad.ForeColor = System.Drawing.Color.Black
        Me.cmbLocalidad.FormattingEnabled = True
        Me.cmbLocalidad.Location = New System.Drawing.Point(358, 148)
        Me.cmbLocalidad.Name = "cmbLocalidad"
        Me.cmbLocalidad.Size = New System.Drawing.Size(151, 29)
        Me.cmbLocalidad.TabIndex = 11
        Me.cmbLocalidad.Tag = "LOCALIDAD"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(281, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 21)
        Me.Label9.TabIndex = 76
        Me.Label9.Text = "Localidad:"
        '
        'lblIDColonia
        '
        Me.lblIDColonia.AutoSize = True
        Me.lblIDColonia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDColonia.Location = New System.Drawing.Point(20, 31)
        Me.lblIDColonia.Name = "lblIDColonia"
        Me.lblIDColonia.Size = New System.Drawing.Size(0, 21)
        Me.lblIDColonia.TabIndex = 73
        Me.lblIDColonia.Visible = False
        '
        'txtColonia
        '
        Me.txtColonia.AccessibleName = ""
        Me.txtColonia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtColonia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColonia.ForeColor = System.Drawing.Color.Black
        Me.txtColonia.Location = New System.Drawing.Point(113, 112)
        Me.txtColonia.Name = "txtColonia"
        Me.txtColonia.Size = New System.Drawing.Size(397, 29)
        Me.txtColonia.TabIndex = 9
        Me.txtColonia.Tag = "Colonia"
        '
        'txtDetalles
        '
        Me.txtDetalles.AccessibleName = "1"
        Me.txtDetalles.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDetalles.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetalles.ForeColor = System.Drawing.Color.Black
        Me.txtDetalles.Location = New System.Drawing.Point(113, 183)
        Me.txtDetalles.Multiline = True
        Me.txtDetalles.Name = "txtDetalles"
        Me.txtDetalles.Size = New System.Drawing.Size(397, 51)
        Me.txtDetalles.TabIndex = 12
        Me.txtDetalles.Tag = "DETALLES"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(49, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 21)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "Colonia:"
        '
        'txtCP
        '
        Me.txtCP.AccessibleName = ""
        Me.txtCP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCP.ForeColor = System.Drawing.Color.Black
        Me.txtCP.Location = New System.Drawing.Point(113, 147)
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(151, 29)
        Me.txtCP.TabIndex = 10
        Me.txtCP.Tag = "CODIGO POSTAL"
        '
        'txtCalle
        '
        Me.txtCalle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCalle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalle.ForeColor = System.Drawing.Color.Black
        Me.txtCalle.Location = New System.Drawing.Point(113, 37)
        Me.txtCalle.Name = "txtCalle"
        Me.txtCalle.Size = New System.Drawing.Size(397, 29)
        Me.txtCalle.TabIndex = 6
        Me.txtCalle.Tag = "CALLE"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(1, 184)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(115, 48)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = "Referencias del domicilio:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(68, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 21)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Calle:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 21)
        Me.Label6.TabIndex = 71
        Me.Label6.Text = "Codigo Postal:"
        '
        'DataGridBusquedaProveedor
        '
        Me.DataGridBusquedaProveedor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaProveedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridBusquedaProveedor.Location = New System.Drawing.Point(829, 173)
        Me.DataGridBusquedaProveedor.Name = "DataGridBusquedaProveedor"
        Me.DataGridBusquedaProveedor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridBusquedaProveedor.Size = New System.Drawing.Size(30, 20)
        Me.DataGridBusquedaProveedor.TabIndex = 177
        '
        'GridBuscaTelefono
        '
        Me.GridBuscaTelefono.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridBuscaTelefono.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridBuscaTelefono.Location = New System.Drawing.Point(829, 217)
        Me.GridBuscaTelefono.Name = "GridBuscaTelefono"
        Me.GridBuscaTelefono.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridBuscaTelefono.Size = New System.Drawing.Size(30, 20)
        Me.GridBuscaTelefono.TabIndex = 178
        '
        'GroupDireccion
        '
        Me.GroupDireccion.BackColor = System.Drawing.Color.Transparent
        Me.GroupDireccion.Controls.Add(Me.txtComentarios)
        Me.GroupDireccion.Controls.Add(Me.Label14)
        Me.GroupDireccion.Controls.Add(Me.lblIDColoniaSuc)
        Me.GroupDireccion.Controls.Add(Me.txtnumInt)
        Me.GroupDireccion.Controls.Add(Me.txtNumero)
        Me.GroupDireccion.Controls.Add(Me.Label11)
        Me.GroupDireccion.Controls.Add(Me.Label4)
        Me.GroupDireccion.Controls.Add(Me.cmbLocalidad)
        Me.GroupDireccion.Controls.Add(Me.Label9)
        Me.GroupDireccion.Controls.Add(Me.lblIDColonia)
        Me.GroupDireccion.Controls.Add(Me.txtColonia)
        Me.GroupDireccion.Controls.Add(Me.txtDetalles)
        Me.GroupDireccion.Controls.Add(Me.Label5)
        Me.GroupDireccion.Controls.Add(Me.txtCP)
        Me.GroupDireccion.Controls.Add(Me.txtCalle)
        Me.GroupDireccion.Controls.Add(Me.Label10)
        Me.GroupDireccion.Controls.Add(Me.Label3)
        Me.GroupDireccion.Controls.Add(Me.Label6)
        Me.GroupDireccion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupDireccion.Location = New System.Drawing.Point(9, 332)
        Me.GroupDireccion.Name = "GroupDireccion"
        Me.GroupDireccion.Size = New System.Drawing.Size(533, 312)
        Me.GroupDireccion.TabIndex = 1
        Me.GroupDireccion.TabStop = False
        Me.GroupDireccion.Text = "Dirección"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(417, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(136, 90)
        Me.PictureBox1.TabIndex = 179
        Me.PictureBox1.TabStop = False
        '
        'FormAltaClientesAdministrativo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.Resources.gold
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(555, 661)
        Me.ControlBox = False
        Me.Controls.Add(Me.GridBuscaTelefono)
        Me.Controls.Add(Me.DataGridBusquedaProveedor)
        Me.Controls.Add(Me.GroupDireccion)
        Me.Controls.Add(Me.GroupCliente)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FormAltaClientesAdministrativo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alta Clientes"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupCliente.ResumeLayout(False)
        Me.GroupCliente.PerformLayout()
        CType(Me.DataGridBusquedaProveedor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridBuscaTelefono, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupDireccion.ResumeLayout(False)
        Me.GroupDireccion.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSActualizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupCliente As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtApellido As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDetalles As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCP As System.Windows.Forms.TextBox
    Friend WithEvents txtCalle As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtColonia As System.Windows.Forms.TextBox
    Friend WithEvents lblIDColonia As System.Windows.Forms.Label
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents lblIDCliente As System.Windows.Forms.Label
    Friend WithEvents DataGridBusquedaProveedor As System.Windows.Forms.DataGridView
    Friend WithEvents cmbLocalidad As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GridBuscaTelefono As System.Windows.Forms.DataGridView
    Friend WithEvents txtnumInt As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtExtension As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTarjetaPuntos As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblIDColoniaSuc As System.Windows.Forms.Label
    Friend WithEvents lblIDClienteSuc As System.Windows.Forms.Label
    Friend WithEvents txtIDClienteSuc As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtComentarios As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupDireccion As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
