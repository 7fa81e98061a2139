<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPromociones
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPromociones))
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.GroupPromo = New System.Windows.Forms.GroupBox()
    Me.CheckedListDias = New System.Windows.Forms.CheckedListBox()
    Me.chkAplicaDias = New System.Windows.Forms.CheckBox()
    Me.chkTodosDias = New System.Windows.Forms.CheckBox()
    Me.chkAplicaHora = New System.Windows.Forms.CheckBox()
    Me.dtpHoraFin = New System.Windows.Forms.DateTimePicker()
    Me.dtpHoraInicio = New System.Windows.Forms.DateTimePicker()
    Me.lblHoraInicio = New System.Windows.Forms.Label()
    Me.lblHoraFin = New System.Windows.Forms.Label()
    Me.chkEspecial = New System.Windows.Forms.CheckBox()
    Me.txtCantidadEspecial = New System.Windows.Forms.TextBox()
    Me.lblCantidadEspecial = New System.Windows.Forms.Label()
    Me.CheckTarjeta = New System.Windows.Forms.CheckBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.btnImagen = New System.Windows.Forms.Button()
    Me.PicturePromocion = New System.Windows.Forms.PictureBox()
    Me.btnBuscarPromo = New System.Windows.Forms.Button()
    Me.txtDescuento = New System.Windows.Forms.TextBox()
    Me.txtCompraMinima = New System.Windows.Forms.TextBox()
    Me.txtPrecio = New System.Windows.Forms.TextBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.CheckedListSucursal = New System.Windows.Forms.CheckedListBox()
    Me.CheckTodas = New System.Windows.Forms.CheckBox()
    Me.CheckedListArticulo = New System.Windows.Forms.CheckedListBox()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.DateTimeFin = New System.Windows.Forms.DateTimePicker()
    Me.DateTimeInicio = New System.Windows.Forms.DateTimePicker()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.txtID = New System.Windows.Forms.TextBox()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.btnNuevo = New System.Windows.Forms.Button()
    Me.txtNombre = New System.Windows.Forms.TextBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.RadioPrecio = New System.Windows.Forms.RadioButton()
    Me.RadioDescuento = New System.Windows.Forms.RadioButton()
    Me.CheckCompraMinima = New System.Windows.Forms.CheckBox()
    Me.CheckAplica = New System.Windows.Forms.CheckBox()
    Me.DataGridPromociones = New System.Windows.Forms.DataGridView()
    Me.ID_PRECIODETALLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.NOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.CANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.txtArticulo = New System.Windows.Forms.TextBox()
    Me.btnBuscar = New System.Windows.Forms.Button()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.ToolStrip = New System.Windows.Forms.ToolStrip()
    Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
    Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
    Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripExcel = New System.Windows.Forms.ToolStripButton()
    Me.TSSalir = New System.Windows.Forms.ToolStripButton()
    Me.txtCantidad = New System.Windows.Forms.TextBox()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.btnAgregar = New System.Windows.Forms.Button()
    Me.lblIDArticulo = New System.Windows.Forms.Label()
    Me.DataGridBusquedaCodigo = New System.Windows.Forms.DataGridView()
    Me.GroupArticulos = New System.Windows.Forms.GroupBox()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.GroupPromo.SuspendLayout()
    CType(Me.PicturePromocion, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DataGridPromociones, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.ToolStrip.SuspendLayout()
    CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupArticulos.SuspendLayout()
    Me.SuspendLayout()
    '
    'GroupPromo
    '
    Me.GroupPromo.Controls.Add(Me.CheckedListDias)
    Me.GroupPromo.Controls.Add(Me.chkAplicaDias)
    Me.GroupPromo.Controls.Add(Me.chkTodosDias)
    Me.GroupPromo.Controls.Add(Me.chkAplicaHora)
    Me.GroupPromo.Controls.Add(Me.dtpHoraFin)
    Me.GroupPromo.Controls.Add(Me.dtpHoraInicio)
    Me.GroupPromo.Controls.Add(Me.lblHoraInicio)
    Me.GroupPromo.Controls.Add(Me.lblHoraFin)
    Me.GroupPromo.Controls.Add(Me.chkEspecial)
    Me.GroupPromo.Controls.Add(Me.txtCantidadEspecial)
    Me.GroupPromo.Controls.Add(Me.lblCantidadEspecial)
    Me.GroupPromo.Controls.Add(Me.CheckTarjeta)
    Me.GroupPromo.Controls.Add(Me.Label5)
    Me.GroupPromo.Controls.Add(Me.btnImagen)
    Me.GroupPromo.Controls.Add(Me.PicturePromocion)
    Me.GroupPromo.Controls.Add(Me.btnBuscarPromo)
    Me.GroupPromo.Controls.Add(Me.txtDescuento)
    Me.GroupPromo.Controls.Add(Me.txtCompraMinima)
    Me.GroupPromo.Controls.Add(Me.txtPrecio)
    Me.GroupPromo.Controls.Add(Me.Label6)
    Me.GroupPromo.Controls.Add(Me.CheckedListSucursal)
    Me.GroupPromo.Controls.Add(Me.CheckTodas)
    Me.GroupPromo.Controls.Add(Me.CheckedListArticulo)
    Me.GroupPromo.Controls.Add(Me.Label7)
    Me.GroupPromo.Controls.Add(Me.DateTimeFin)
    Me.GroupPromo.Controls.Add(Me.DateTimeInicio)
    Me.GroupPromo.Controls.Add(Me.Label1)
    Me.GroupPromo.Controls.Add(Me.Label2)
    Me.GroupPromo.Controls.Add(Me.txtID)
    Me.GroupPromo.Controls.Add(Me.Label8)
    Me.GroupPromo.Controls.Add(Me.btnNuevo)
    Me.GroupPromo.Controls.Add(Me.txtNombre)
    Me.GroupPromo.Controls.Add(Me.Label3)
    Me.GroupPromo.Controls.Add(Me.RadioPrecio)
    Me.GroupPromo.Controls.Add(Me.RadioDescuento)
    Me.GroupPromo.Controls.Add(Me.CheckCompraMinima)
    Me.GroupPromo.Controls.Add(Me.CheckAplica)
    Me.GroupPromo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupPromo.Location = New System.Drawing.Point(12, 102)
    Me.GroupPromo.Name = "GroupPromo"
    Me.GroupPromo.Size = New System.Drawing.Size(847, 544)
    Me.GroupPromo.TabIndex = 1
    Me.GroupPromo.TabStop = False
    Me.GroupPromo.Text = "Promoción"
    '
    'CheckedListDias
    '
    Me.CheckedListDias.Enabled = False
    Me.CheckedListDias.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckedListDias.FormattingEnabled = True
    Me.CheckedListDias.Location = New System.Drawing.Point(72, 358)
    Me.CheckedListDias.Name = "CheckedListDias"
    Me.CheckedListDias.ScrollAlwaysVisible = True
    Me.CheckedListDias.Size = New System.Drawing.Size(274, 76)
    Me.CheckedListDias.TabIndex = 156
    '
    'chkAplicaDias
    '
    Me.chkAplicaDias.AutoSize = True
    Me.chkAplicaDias.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkAplicaDias.Location = New System.Drawing.Point(5, 334)
    Me.chkAplicaDias.Name = "chkAplicaDias"
    Me.chkAplicaDias.Size = New System.Drawing.Size(202, 25)
    Me.chkAplicaDias.TabIndex = 157
    Me.chkAplicaDias.Text = "Aplica Días de la Semana"
    Me.chkAplicaDias.UseVisualStyleBackColor = True
    '
    'chkTodosDias
    '
    Me.chkTodosDias.AutoSize = True
    Me.chkTodosDias.Enabled = False
    Me.chkTodosDias.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkTodosDias.Location = New System.Drawing.Point(4, 360)
    Me.chkTodosDias.Name = "chkTodosDias"
    Me.chkTodosDias.Size = New System.Drawing.Size(71, 25)
    Me.chkTodosDias.TabIndex = 155
    Me.chkTodosDias.Text = "Todas:"
    Me.chkTodosDias.UseVisualStyleBackColor = True
    '
    'chkAplicaHora
    '
    Me.chkAplicaHora.AutoSize = True
    Me.chkAplicaHora.Location = New System.Drawing.Point(362, 441)
    Me.chkAplicaHora.Name = "chkAplicaHora"
    Me.chkAplicaHora.Size = New System.Drawing.Size(211, 25)
    Me.chkAplicaHora.TabIndex = 154
    Me.chkAplicaHora.Text = "Aplica Horario Promoción:"
    Me.chkAplicaHora.UseVisualStyleBackColor = True
    '
    'dtpHoraFin
    '
    Me.dtpHoraFin.CustomFormat = "hh:mm tt"
    Me.dtpHoraFin.Enabled = False
    Me.dtpHoraFin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dtpHoraFin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtpHoraFin.Location = New System.Drawing.Point(457, 507)
    Me.dtpHoraFin.Name = "dtpHoraFin"
    Me.dtpHoraFin.ShowUpDown = True
    Me.dtpHoraFin.Size = New System.Drawing.Size(101, 29)
    Me.dtpHoraFin.TabIndex = 151
    '
    'dtpHoraInicio
    '
    Me.dtpHoraInicio.CustomFormat = "hh:mm tt"
    Me.dtpHoraInicio.Enabled = False
    Me.dtpHoraInicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.dtpHoraInicio.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtpHoraInicio.Location = New System.Drawing.Point(457, 466)
    Me.dtpHoraInicio.Name = "dtpHoraInicio"
    Me.dtpHoraInicio.ShowUpDown = True
    Me.dtpHoraInicio.Size = New System.Drawing.Size(101, 29)
    Me.dtpHoraInicio.TabIndex = 150
    '
    'lblHoraInicio
    '
    Me.lblHoraInicio.AutoSize = True
    Me.lblHoraInicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblHoraInicio.Location = New System.Drawing.Point(363, 472)
    Me.lblHoraInicio.Name = "lblHoraInicio"
    Me.lblHoraInicio.Size = New System.Drawing.Size(88, 21)
    Me.lblHoraInicio.TabIndex = 152
    Me.lblHoraInicio.Text = "Hora Inicio:"
    '
    'lblHoraFin
    '
    Me.lblHoraFin.AutoSize = True
    Me.lblHoraFin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblHoraFin.Location = New System.Drawing.Point(363, 513)
    Me.lblHoraFin.Name = "lblHoraFin"
    Me.lblHoraFin.Size = New System.Drawing.Size(72, 21)
    Me.lblHoraFin.TabIndex = 153
    Me.lblHoraFin.Text = "Hora Fin:"
    '
    'chkEspecial
    '
    Me.chkEspecial.AutoSize = True
    Me.chkEspecial.Location = New System.Drawing.Point(277, 20)
    Me.chkEspecial.Name = "chkEspecial"
    Me.chkEspecial.Size = New System.Drawing.Size(84, 25)
    Me.chkEspecial.TabIndex = 149
    Me.chkEspecial.Text = "Especial"
    Me.chkEspecial.UseVisualStyleBackColor = True
    '
    'txtCantidadEspecial
    '
    Me.txtCantidadEspecial.Enabled = False
    Me.txtCantidadEspecial.Location = New System.Drawing.Point(471, 116)
    Me.txtCantidadEspecial.MaxLength = 1
    Me.txtCantidadEspecial.Name = "txtCantidadEspecial"
    Me.txtCantidadEspecial.Size = New System.Drawing.Size(137, 29)
    Me.txtCantidadEspecial.TabIndex = 148
    Me.txtCantidadEspecial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'lblCantidadEspecial
    '
    Me.lblCantidadEspecial.AutoSize = True
    Me.lblCantidadEspecial.Location = New System.Drawing.Point(467, 92)
    Me.lblCantidadEspecial.Name = "lblCantidadEspecial"
    Me.lblCantidadEspecial.Size = New System.Drawing.Size(134, 21)
    Me.lblCantidadEspecial.TabIndex = 147
    Me.lblCantidadEspecial.Text = "Cantidad Especial:"
    '
    'CheckTarjeta
    '
    Me.CheckTarjeta.AutoSize = True
    Me.CheckTarjeta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckTarjeta.Location = New System.Drawing.Point(362, 20)
    Me.CheckTarjeta.Name = "CheckTarjeta"
    Me.CheckTarjeta.Size = New System.Drawing.Size(234, 25)
    Me.CheckTarjeta.TabIndex = 146
    Me.CheckTarjeta.Text = "Aplica solo con Tarjeta Puntos"
    Me.CheckTarjeta.UseVisualStyleBackColor = True
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(367, 158)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(145, 21)
    Me.Label5.TabIndex = 145
    Me.Label5.Text = "Imagen Promoción:"
    '
    'btnImagen
    '
    Me.btnImagen.Location = New System.Drawing.Point(367, 305)
    Me.btnImagen.Name = "btnImagen"
    Me.btnImagen.Size = New System.Drawing.Size(105, 34)
    Me.btnImagen.TabIndex = 144
    Me.btnImagen.Text = "Buscar Imagen"
    Me.btnImagen.UseVisualStyleBackColor = True
    '
    'PicturePromocion
    '
    Me.PicturePromocion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PicturePromocion.Location = New System.Drawing.Point(367, 182)
    Me.PicturePromocion.Name = "PicturePromocion"
    Me.PicturePromocion.Size = New System.Drawing.Size(231, 118)
    Me.PicturePromocion.TabIndex = 143
    Me.PicturePromocion.TabStop = False
    '
    'btnBuscarPromo
    '
    Me.btnBuscarPromo.BackgroundImage = CType(resources.GetObject("btnBuscarPromo.BackgroundImage"), System.Drawing.Image)
    Me.btnBuscarPromo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.btnBuscarPromo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnBuscarPromo.Location = New System.Drawing.Point(167, 20)
    Me.btnBuscarPromo.Name = "btnBuscarPromo"
    Me.btnBuscarPromo.Size = New System.Drawing.Size(45, 30)
    Me.btnBuscarPromo.TabIndex = 131
    Me.btnBuscarPromo.TabStop = False
    Me.btnBuscarPromo.UseVisualStyleBackColor = True
    '
    'txtDescuento
    '
    Me.txtDescuento.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDescuento.Location = New System.Drawing.Point(199, 115)
    Me.txtDescuento.Name = "txtDescuento"
    Me.txtDescuento.Size = New System.Drawing.Size(121, 29)
    Me.txtDescuento.TabIndex = 126
    Me.txtDescuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txtCompraMinima
    '
    Me.txtCompraMinima.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtCompraMinima.Location = New System.Drawing.Point(325, 116)
    Me.txtCompraMinima.Name = "txtCompraMinima"
    Me.txtCompraMinima.Size = New System.Drawing.Size(140, 29)
    Me.txtCompraMinima.TabIndex = 3
    Me.txtCompraMinima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txtPrecio
    '
    Me.txtPrecio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPrecio.Location = New System.Drawing.Point(72, 115)
    Me.txtPrecio.Name = "txtPrecio"
    Me.txtPrecio.Size = New System.Drawing.Size(121, 29)
    Me.txtPrecio.TabIndex = 2
    Me.txtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(1, 158)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(115, 21)
    Me.Label6.TabIndex = 121
    Me.Label6.Text = "Elegir Sucursal:"
    '
    'CheckedListSucursal
    '
    Me.CheckedListSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckedListSucursal.FormattingEnabled = True
    Me.CheckedListSucursal.Location = New System.Drawing.Point(72, 182)
    Me.CheckedListSucursal.Name = "CheckedListSucursal"
    Me.CheckedListSucursal.ScrollAlwaysVisible = True
    Me.CheckedListSucursal.Size = New System.Drawing.Size(274, 148)
    Me.CheckedListSucursal.TabIndex = 120
    '
    'CheckTodas
    '
    Me.CheckTodas.AutoSize = True
    Me.CheckTodas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckTodas.Location = New System.Drawing.Point(4, 182)
    Me.CheckTodas.Name = "CheckTodas"
    Me.CheckTodas.Size = New System.Drawing.Size(71, 25)
    Me.CheckTodas.TabIndex = 4
    Me.CheckTodas.Text = "Todas:"
    Me.CheckTodas.UseVisualStyleBackColor = True
    '
    'CheckedListArticulo
    '
    Me.CheckedListArticulo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckedListArticulo.FormattingEnabled = True
    Me.CheckedListArticulo.Items.AddRange(New Object() {""})
    Me.CheckedListArticulo.Location = New System.Drawing.Point(622, 46)
    Me.CheckedListArticulo.Name = "CheckedListArticulo"
    Me.CheckedListArticulo.ScrollAlwaysVisible = True
    Me.CheckedListArticulo.Size = New System.Drawing.Size(219, 484)
    Me.CheckedListArticulo.TabIndex = 117
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.Location = New System.Drawing.Point(1, 442)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(135, 21)
    Me.Label7.TabIndex = 111
    Me.Label7.Text = "Promoción Válida:"
    '
    'DateTimeFin
    '
    Me.DateTimeFin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DateTimeFin.Location = New System.Drawing.Point(71, 505)
    Me.DateTimeFin.Name = "DateTimeFin"
    Me.DateTimeFin.Size = New System.Drawing.Size(275, 29)
    Me.DateTimeFin.TabIndex = 6
    '
    'DateTimeInicio
    '
    Me.DateTimeInicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DateTimeInicio.Location = New System.Drawing.Point(71, 466)
    Me.DateTimeInicio.Name = "DateTimeInicio"
    Me.DateTimeInicio.Size = New System.Drawing.Size(275, 29)
    Me.DateTimeInicio.TabIndex = 5
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(17, 470)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(56, 21)
    Me.Label1.TabIndex = 104
    Me.Label1.Text = "Desde:"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(17, 511)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(52, 21)
    Me.Label2.TabIndex = 105
    Me.Label2.Text = "Hasta:"
    '
    'txtID
    '
    Me.txtID.AccessibleName = "1"
    Me.txtID.Location = New System.Drawing.Point(74, 21)
    Me.txtID.Name = "txtID"
    Me.txtID.Size = New System.Drawing.Size(89, 29)
    Me.txtID.TabIndex = 97
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(26, 25)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(48, 21)
    Me.Label8.TabIndex = 96
    Me.Label8.Text = "Num:"
    '
    'btnNuevo
    '
    Me.btnNuevo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnNuevo.Location = New System.Drawing.Point(216, 20)
    Me.btnNuevo.Name = "btnNuevo"
    Me.btnNuevo.Size = New System.Drawing.Size(55, 30)
    Me.btnNuevo.TabIndex = 95
    Me.btnNuevo.Text = ">>>"
    Me.btnNuevo.UseVisualStyleBackColor = True
    '
    'txtNombre
    '
    Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtNombre.Location = New System.Drawing.Point(72, 55)
    Me.txtNombre.Name = "txtNombre"
    Me.txtNombre.Size = New System.Drawing.Size(536, 29)
    Me.txtNombre.TabIndex = 1
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(5, 59)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(71, 21)
    Me.Label3.TabIndex = 0
    Me.Label3.Text = "Nombre:"
    '
    'RadioPrecio
    '
    Me.RadioPrecio.AutoSize = True
    Me.RadioPrecio.Location = New System.Drawing.Point(71, 91)
    Me.RadioPrecio.Name = "RadioPrecio"
    Me.RadioPrecio.Size = New System.Drawing.Size(74, 25)
    Me.RadioPrecio.TabIndex = 128
    Me.RadioPrecio.TabStop = True
    Me.RadioPrecio.Text = "Precio:"
    Me.RadioPrecio.UseVisualStyleBackColor = True
    '
    'RadioDescuento
    '
    Me.RadioDescuento.AutoSize = True
    Me.RadioDescuento.Location = New System.Drawing.Point(199, 91)
    Me.RadioDescuento.Name = "RadioDescuento"
    Me.RadioDescuento.Size = New System.Drawing.Size(121, 25)
    Me.RadioDescuento.TabIndex = 129
    Me.RadioDescuento.TabStop = True
    Me.RadioDescuento.Text = "Descuento %:"
    Me.RadioDescuento.UseVisualStyleBackColor = True
    '
    'CheckCompraMinima
    '
    Me.CheckCompraMinima.AutoSize = True
    Me.CheckCompraMinima.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckCompraMinima.Location = New System.Drawing.Point(326, 92)
    Me.CheckCompraMinima.Name = "CheckCompraMinima"
    Me.CheckCompraMinima.Size = New System.Drawing.Size(142, 25)
    Me.CheckCompraMinima.TabIndex = 130
    Me.CheckCompraMinima.Text = "Compra mínima"
    Me.CheckCompraMinima.UseVisualStyleBackColor = True
    '
    'CheckAplica
    '
    Me.CheckAplica.AutoSize = True
    Me.CheckAplica.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckAplica.Location = New System.Drawing.Point(622, 14)
    Me.CheckAplica.Name = "CheckAplica"
    Me.CheckAplica.Size = New System.Drawing.Size(189, 25)
    Me.CheckAplica.TabIndex = 118
    Me.CheckAplica.Text = "Aplica en la compra de:"
    Me.CheckAplica.UseVisualStyleBackColor = True
    '
    'DataGridPromociones
    '
    Me.DataGridPromociones.AllowUserToAddRows = False
    Me.DataGridPromociones.AllowUserToDeleteRows = False
    Me.DataGridPromociones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.DataGridPromociones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_PRECIODETALLE, Me.ID_ARTICULO, Me.NOMBRE, Me.CANTIDAD})
    Me.DataGridPromociones.Location = New System.Drawing.Point(12, 720)
    Me.DataGridPromociones.Name = "DataGridPromociones"
    Me.DataGridPromociones.Size = New System.Drawing.Size(847, 142)
    Me.DataGridPromociones.TabIndex = 6
    '
    'ID_PRECIODETALLE
    '
    Me.ID_PRECIODETALLE.DataPropertyName = "ID_PROMOCIONDETALLE"
    Me.ID_PRECIODETALLE.HeaderText = "ID_PRECIODETALLE"
    Me.ID_PRECIODETALLE.Name = "ID_PRECIODETALLE"
    Me.ID_PRECIODETALLE.Visible = False
    '
    'ID_ARTICULO
    '
    Me.ID_ARTICULO.DataPropertyName = "ID_ARTICULO"
    Me.ID_ARTICULO.HeaderText = "NUM ART"
    Me.ID_ARTICULO.Name = "ID_ARTICULO"
    '
    'NOMBRE
    '
    Me.NOMBRE.DataPropertyName = "NOMBRE"
    Me.NOMBRE.HeaderText = "NOMBRE"
    Me.NOMBRE.Name = "NOMBRE"
    Me.NOMBRE.Width = 400
    '
    'CANTIDAD
    '
    Me.CANTIDAD.DataPropertyName = "CANTIDAD"
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    Me.CANTIDAD.DefaultCellStyle = DataGridViewCellStyle1
    Me.CANTIDAD.HeaderText = "CANTIDAD"
    Me.CANTIDAD.Name = "CANTIDAD"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(-168, 30)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(67, 21)
    Me.Label4.TabIndex = 7
    Me.Label4.Text = "Articulo:"
    '
    'txtArticulo
    '
    Me.txtArticulo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtArticulo.Location = New System.Drawing.Point(74, 27)
    Me.txtArticulo.Name = "txtArticulo"
    Me.txtArticulo.Size = New System.Drawing.Size(388, 29)
    Me.txtArticulo.TabIndex = 1
    '
    'btnBuscar
    '
    Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
    Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnBuscar.Location = New System.Drawing.Point(468, 24)
    Me.btnBuscar.Name = "btnBuscar"
    Me.btnBuscar.Size = New System.Drawing.Size(45, 33)
    Me.btnBuscar.TabIndex = 52
    Me.btnBuscar.TabStop = False
    Me.btnBuscar.UseVisualStyleBackColor = True
    '
    'PictureBox1
    '
    Me.PictureBox1.BackColor = System.Drawing.SystemColors.InactiveBorder
    Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
    Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.PictureBox1.Location = New System.Drawing.Point(693, 12)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(166, 65)
    Me.PictureBox1.TabIndex = 98
    Me.PictureBox1.TabStop = False
    '
    'Panel2
    '
    Me.Panel2.BackColor = System.Drawing.Color.Yellow
    Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.Panel2.Location = New System.Drawing.Point(-2, 95)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(877, 5)
    Me.Panel2.TabIndex = 97
    '
    'Panel1
    '
    Me.Panel1.BackColor = System.Drawing.Color.Navy
    Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
    Me.Panel1.Location = New System.Drawing.Point(-2, 83)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(877, 13)
    Me.Panel1.TabIndex = 96
    '
    'ToolStrip
    '
    Me.ToolStrip.AutoSize = False
    Me.ToolStrip.BackColor = System.Drawing.Color.White
    Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
    Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSGuardar, Me.TSEliminar, Me.ToolStripExcel, Me.TSSalir})
    Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
    Me.ToolStrip.Location = New System.Drawing.Point(-5, 0)
    Me.ToolStrip.Name = "ToolStrip"
    Me.ToolStrip.Size = New System.Drawing.Size(877, 96)
    Me.ToolStrip.TabIndex = 95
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
    Me.TSInsertar.Text = "Insertar"
    Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.TSInsertar.ToolTipText = "Modificar Area"
    '
    'TSGuardar
    '
    Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TSGuardar.Image = My.Resources.Resources.floppy
    Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.TSGuardar.Name = "TSGuardar"
    Me.TSGuardar.Size = New System.Drawing.Size(68, 93)
    Me.TSGuardar.Text = "Guardar"
    Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    Me.TSGuardar.ToolTipText = "Guardar Area"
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
    Me.TSEliminar.ToolTipText = "Eliminar Area"
    Me.TSEliminar.Visible = False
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
    Me.ToolStripExcel.Visible = False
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
    'txtCantidad
    '
    Me.txtCantidad.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtCantidad.Location = New System.Drawing.Point(622, 26)
    Me.txtCantidad.Name = "txtCantidad"
    Me.txtCantidad.Size = New System.Drawing.Size(121, 29)
    Me.txtCantidad.TabIndex = 2
    Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.Location = New System.Drawing.Point(548, 30)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(75, 21)
    Me.Label9.TabIndex = 100
    Me.Label9.Text = "Cantidad:"
    '
    'btnAgregar
    '
    Me.btnAgregar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnAgregar.Location = New System.Drawing.Point(756, 22)
    Me.btnAgregar.Name = "btnAgregar"
    Me.btnAgregar.Size = New System.Drawing.Size(80, 35)
    Me.btnAgregar.TabIndex = 3
    Me.btnAgregar.Text = "Agregar"
    Me.btnAgregar.UseVisualStyleBackColor = True
    '
    'lblIDArticulo
    '
    Me.lblIDArticulo.AutoSize = True
    Me.lblIDArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblIDArticulo.Location = New System.Drawing.Point(462, 31)
    Me.lblIDArticulo.Name = "lblIDArticulo"
    Me.lblIDArticulo.Size = New System.Drawing.Size(0, 21)
    Me.lblIDArticulo.TabIndex = 103
    '
    'DataGridBusquedaCodigo
    '
    Me.DataGridBusquedaCodigo.AllowUserToAddRows = False
    Me.DataGridBusquedaCodigo.AllowUserToDeleteRows = False
    Me.DataGridBusquedaCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.DataGridBusquedaCodigo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.DataGridBusquedaCodigo.Location = New System.Drawing.Point(881, 166)
    Me.DataGridBusquedaCodigo.Name = "DataGridBusquedaCodigo"
    Me.DataGridBusquedaCodigo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.DataGridBusquedaCodigo.Size = New System.Drawing.Size(30, 20)
    Me.DataGridBusquedaCodigo.TabIndex = 154
    '
    'GroupArticulos
    '
    Me.GroupArticulos.Controls.Add(Me.txtArticulo)
    Me.GroupArticulos.Controls.Add(Me.Label4)
    Me.GroupArticulos.Controls.Add(Me.lblIDArticulo)
    Me.GroupArticulos.Controls.Add(Me.btnBuscar)
    Me.GroupArticulos.Controls.Add(Me.btnAgregar)
    Me.GroupArticulos.Controls.Add(Me.txtCantidad)
    Me.GroupArticulos.Controls.Add(Me.Label9)
    Me.GroupArticulos.Controls.Add(Me.Label11)
    Me.GroupArticulos.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupArticulos.Location = New System.Drawing.Point(12, 652)
    Me.GroupArticulos.Name = "GroupArticulos"
    Me.GroupArticulos.Size = New System.Drawing.Size(847, 62)
    Me.GroupArticulos.TabIndex = 155
    Me.GroupArticulos.TabStop = False
    Me.GroupArticulos.Text = "Articulos"
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.Location = New System.Drawing.Point(6, 31)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(71, 21)
    Me.Label11.TabIndex = 104
    Me.Label11.Text = "Nombre:"
    '
    'FormPromociones
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.ClientSize = New System.Drawing.Size(876, 872)
    Me.ControlBox = False
    Me.Controls.Add(Me.GroupArticulos)
    Me.Controls.Add(Me.DataGridBusquedaCodigo)
    Me.Controls.Add(Me.PictureBox1)
    Me.Controls.Add(Me.Panel2)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.ToolStrip)
    Me.Controls.Add(Me.DataGridPromociones)
    Me.Controls.Add(Me.GroupPromo)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FormPromociones"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Promociones"
    Me.GroupPromo.ResumeLayout(False)
    Me.GroupPromo.PerformLayout()
    CType(Me.PicturePromocion, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DataGridPromociones, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ToolStrip.ResumeLayout(False)
    Me.ToolStrip.PerformLayout()
    CType(Me.DataGridBusquedaCodigo, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupArticulos.ResumeLayout(False)
    Me.GroupArticulos.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents GroupPromo As System.Windows.Forms.GroupBox
  Friend WithEvents txtNombre As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents DataGridPromociones As System.Windows.Forms.DataGridView
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents txtArticulo As System.Windows.Forms.TextBox
  Friend WithEvents btnBuscar As System.Windows.Forms.Button
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
  Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
  Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
  Friend WithEvents TSEliminar As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripExcel As System.Windows.Forms.ToolStripButton
  Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
  Friend WithEvents txtID As System.Windows.Forms.TextBox
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents btnNuevo As System.Windows.Forms.Button
  Friend WithEvents DateTimeFin As System.Windows.Forms.DateTimePicker
  Friend WithEvents DateTimeInicio As System.Windows.Forms.DateTimePicker
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents btnAgregar As System.Windows.Forms.Button
  Friend WithEvents CheckedListArticulo As System.Windows.Forms.CheckedListBox
  Friend WithEvents CheckAplica As System.Windows.Forms.CheckBox
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents CheckedListSucursal As System.Windows.Forms.CheckedListBox
  Friend WithEvents CheckTodas As System.Windows.Forms.CheckBox
  Friend WithEvents txtCompraMinima As System.Windows.Forms.TextBox
  Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
  Friend WithEvents lblIDArticulo As System.Windows.Forms.Label
  Friend WithEvents DataGridBusquedaCodigo As System.Windows.Forms.DataGridView
  Friend WithEvents GroupArticulos As System.Windows.Forms.GroupBox
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents txtDescuento As System.Windows.Forms.TextBox
  Friend WithEvents RadioPrecio As System.Windows.Forms.RadioButton
  Friend WithEvents RadioDescuento As System.Windows.Forms.RadioButton
  Friend WithEvents CheckCompraMinima As System.Windows.Forms.CheckBox
  Friend WithEvents btnBuscarPromo As System.Windows.Forms.Button
  Friend WithEvents ID_PRECIODETALLE As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents NOMBRE As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents CANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents btnImagen As System.Windows.Forms.Button
  Friend WithEvents PicturePromocion As System.Windows.Forms.PictureBox
  Friend WithEvents CheckTarjeta As System.Windows.Forms.CheckBox
  Friend WithEvents txtCantidadEspecial As System.Windows.Forms.TextBox
  Friend WithEvents lblCantidadEspecial As System.Windows.Forms.Label
  Friend WithEvents chkEspecial As System.Windows.Forms.CheckBox
  Friend WithEvents chkAplicaHora As System.Windows.Forms.CheckBox
  Friend WithEvents dtpHoraFin As DateTimePicker
  Friend WithEvents dtpHoraInicio As DateTimePicker
  Friend WithEvents lblHoraInicio As Label
  Friend WithEvents lblHoraFin As Label
  Friend WithEvents CheckedListDias As System.Windows.Forms.CheckedListBox
  Friend WithEvents chkTodosDias As System.Windows.Forms.CheckBox
  Friend WithEvents chkAplicaDias As System.Windows.Forms.CheckBox
End Class
