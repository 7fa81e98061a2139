<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAltaQuejas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAltaQuejas))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFolio = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtConsumo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtInconformidad = New System.Windows.Forms.RichTextBox()
        Me.txtSolucion = New System.Windows.Forms.RichTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbIDCliente = New System.Windows.Forms.Label()
        Me.lbIDVenta = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtQueja = New System.Windows.Forms.TextBox()
        Me.lbIDQuejaSuc = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbTipoQueja = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbTiempo = New System.Windows.Forms.ComboBox()
        Me.date1 = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnBuscarQueja = New System.Windows.Forms.Button()
        Me.btnBuscarCliente = New System.Windows.Forms.Button()
        Me.btnBuscarFolio = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSActualizar = New System.Windows.Forms.ToolStripButton()
        Me.TSFinalizar = New System.Windows.Forms.ToolStripButton()
        Me.TSLimpiar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(1, 100)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1007, 5)
        Me.Panel2.TabIndex = 145
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(1, 91)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1007, 9)
        Me.Panel1.TabIndex = 144
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSGuardar, Me.TSActualizar, Me.TSFinalizar, Me.TSLimpiar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(1, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1005, 96)
        Me.ToolStrip.TabIndex = 143
        Me.ToolStrip.Text = "ToolStrip"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 294)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 21)
        Me.Label1.TabIndex = 147
        Me.Label1.Text = "Teléfono:"
        '
        'txtTelefono
        '
        Me.txtTelefono.Location = New System.Drawing.Point(117, 290)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(113, 29)
        Me.txtTelefono.TabIndex = 4
        '
        'txtNombre
        '
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Location = New System.Drawing.Point(117, 332)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(285, 29)
        Me.txtNombre.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(51, 335)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 21)
        Me.Label2.TabIndex = 149
        Me.Label2.Text = "Cliente:"
        '
        'txtFolio
        '
        Me.txtFolio.Location = New System.Drawing.Point(117, 209)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(114, 29)
        Me.txtFolio.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 197)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 42)
        Me.Label3.TabIndex = 151
        Me.Label3.Text = "Folio de Confirmación:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 255)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 21)
        Me.Label4.TabIndex = 153
        Me.Label4.Text = "Sucursal:"
        '
        'cmbSucursal
        '
        Me.cmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursal.FormattingEnabled = True
        Me.cmbSucursal.Location = New System.Drawing.Point(117, 250)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(285, 29)
        Me.cmbSucursal.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(51, 374)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 21)
        Me.Label5.TabIndex = 155
        Me.Label5.Text = "Pedido:"
        '
        'txtConsumo
        '
        Me.txtConsumo.Location = New System.Drawing.Point(117, 374)
        Me.txtConsumo.Multiline = True
        Me.txtConsumo.Name = "txtConsumo"
        Me.txtConsumo.Size = New System.Drawing.Size(285, 109)
        Me.txtConsumo.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(414, 159)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(209, 21)
        Me.Label6.TabIndex = 157
        Me.Label6.Text = "Inconformidad o Sugerencia:"
        '
        'txtInconformidad
        '
        Me.txtInconformidad.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInconformidad.Location = New System.Drawing.Point(415, 190)
        Me.txtInconformidad.Name = "txtInconformidad"
        Me.txtInconformidad.Size = New System.Drawing.Size(581, 150)
        Me.txtInconformidad.TabIndex = 8
        Me.txtInconformidad.Text = ""
        '
        'txtSolucion
        '
        Me.txtSolucion.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSolucion.Location = New System.Drawing.Point(415, 367)
        Me.txtSolucion.Name = "txtSolucion"
        Me.txtSolucion.Size = New System.Drawing.Size(581, 150)
        Me.txtSolucion.TabIndex = 9
        Me.txtSolucion.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(417, 343)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(175, 21)
        Me.Label7.TabIndex = 159
        Me.Label7.Text = "Respuesta y/o Solución:"
        '
        'lbIDCliente
        '
        Me.lbIDCliente.AutoSize = True
        Me.lbIDCliente.Location = New System.Drawing.Point(284, 294)
        Me.lbIDCliente.Name = "lbIDCliente"
        Me.lbIDCliente.Size = New System.Drawing.Size(86, 21)
        Me.lbIDCliente.TabIndex = 163
        Me.lbIDCliente.Text = "lbIDCliente"
        Me.lbIDCliente.Visible = False
        '
        'lbIDVenta
        '
        Me.lbIDVenta.AutoSize = True
        Me.lbIDVenta.Location = New System.Drawing.Point(278, 213)
        Me.lbIDVenta.Name = "lbIDVenta"
        Me.lbIDVenta.Size = New System.Drawing.Size(78, 21)
        Me.lbIDVenta.TabIndex = 164
        Me.lbIDVenta.Text = "lbIDVenta"
        Me.lbIDVenta.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(19, 166)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 21)
        Me.Label8.TabIndex = 165
        Me.Label8.Text = "Num. queja:"
        '
        'txtQueja
        '
        Me.txtQueja.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtQueja.Location = New System.Drawing.Point(117, 162)
        Me.txtQueja.Name = "txtQueja"
        Me.txtQueja.ReadOnly = True
        Me.txtQueja.Size = New System.Drawing.Size(113, 29)
        Me.txtQueja.TabIndex = 166
        Me.txtQueja.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbIDQuejaSuc
        '
        Me.lbIDQuejaSuc.AutoSize = True
        Me.lbIDQuejaSuc.Location = New System.Drawing.Point(284, 165)
        Me.lbIDQuejaSuc.Name = "lbIDQuejaSuc"
        Me.lbIDQuejaSuc.Size = New System.Drawing.Size(104, 21)
        Me.lbIDQuejaSuc.TabIndex = 168
        Me.lbIDQuejaSuc.Text = "lbIDQuejaSuc"
        Me.lbIDQuejaSuc.Visible = False
        '
        'txtUsuario
        '
        Me.txtUsuario.Location = New System.Drawing.Point(117, 522)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.ReadOnly = True
        Me.txtUsuario.Size = New System.Drawing.Size(285, 29)
        Me.txtUsuario.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(45, 525)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 21)
        Me.Label9.TabIndex = 170
        Me.Label9.Text = "Usuario:"
        '
        'cmbTipoQueja
        '
        Me.cmbTipoQueja.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoQueja.FormattingEnabled = True
        Me.cmbTipoQueja.Location = New System.Drawing.Point(514, 118)
        Me.cmbTipoQueja.Name = "cmbTipoQueja"
        Me.cmbTipoQueja.Size = New System.Drawing.Size(482, 29)
        Me.cmbTipoQueja.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(413, 122)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 21)
        Me.Label10.TabIndex = 171
        Me.Label10.Text = "Clasificación:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(413, 526)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(161, 21)
        Me.Label11.TabIndex = 173
        Me.Label11.Text = "Tiempo de Respuesta:"
        '
        'cmbTiempo
        '
        Me.cmbTiempo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTiempo.FormattingEnabled = True
        Me.cmbTiempo.Location = New System.Drawing.Point(577, 523)
        Me.cmbTiempo.Name = "cmbTiempo"
        Me.cmbTiempo.Size = New System.Drawing.Size(418, 29)
        Me.cmbTiempo.TabIndex = 10
        '
        'date1
        '
        Me.date1.Location = New System.Drawing.Point(117, 114)
        Me.date1.Name = "date1"
        Me.date1.Size = New System.Drawing.Size(285, 29)
        Me.date1.TabIndex = 174
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(59, 118)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 21)
        Me.Label12.TabIndex = 175
        Me.Label12.Text = "Fecha:"
        '
        'btnBuscarQueja
        '
        Me.btnBuscarQueja.BackgroundImage = CType(resources.GetObject("btnBuscarQueja.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarQueja.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarQueja.Location = New System.Drawing.Point(235, 161)
        Me.btnBuscarQueja.Name = "btnBuscarQueja"
        Me.btnBuscarQueja.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarQueja.TabIndex = 167
        Me.btnBuscarQueja.TabStop = False
        Me.btnBuscarQueja.UseVisualStyleBackColor = True
        '
        'btnBuscarCliente
        '
        Me.btnBuscarCliente.BackgroundImage = CType(resources.GetObject("btnBuscarCliente.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarCliente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarCliente.Location = New System.Drawing.Point(238, 289)
        Me.btnBuscarCliente.Name = "btnBuscarCliente"
        Me.btnBuscarCliente.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarCliente.TabIndex = 162
        Me.btnBuscarCliente.TabStop = False
        Me.btnBuscarCliente.UseVisualStyleBackColor = True
        '
        'btnBuscarFolio
        '
        Me.btnBuscarFolio.BackgroundImage = CType(resources.GetObject("btnBuscarFolio.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarFolio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnBuscarFolio.Location = New System.Drawing.Point(238, 207)
        Me.btnBuscarFolio.Name = "btnBuscarFolio"
        Me.btnBuscarFolio.Size = New System.Drawing.Size(34, 31)
        Me.btnBuscarFolio.TabIndex = 161
        Me.btnBuscarFolio.TabStop = False
        Me.btnBuscarFolio.UseVisualStyleBackColor = True
        Me.btnBuscarFolio.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(887, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(120, 87)
        Me.PictureBox1.TabIndex = 146
        Me.PictureBox1.TabStop = False
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources.edit_add1
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Margin = New System.Windows.Forms.Padding(0, 1, 15, 2)
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(65, 93)
        Me.TSGuardar.Text = "Alta (F1)"
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Alta de quejas y sugerencias de clientes"
        '
        'TSActualizar
        '
        Me.TSActualizar.Enabled = False
        Me.TSActualizar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSActualizar.Image = My.Resources.Resources._1390967628_save
        Me.TSActualizar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSActualizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSActualizar.Margin = New System.Windows.Forms.Padding(0, 1, 15, 2)
        Me.TSActualizar.Name = "TSActualizar"
        Me.TSActualizar.Size = New System.Drawing.Size(99, 93)
        Me.TSActualizar.Text = "Actualizar (F2)"
        Me.TSActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSActualizar.ToolTipText = "Modificar queja y/o sugerencia"
        '
        'TSFinalizar
        '
        Me.TSFinalizar.Enabled = False
        Me.TSFinalizar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSFinalizar.Image = My.Resources.Resources.button_ok
        Me.TSFinalizar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSFinalizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSFinalizar.Margin = New System.Windows.Forms.Padding(0, 1, 15, 2)
        Me.TSFinalizar.Name = "TSFinalizar"
        Me.TSFinalizar.Size = New System.Drawing.Size(87, 93)
        Me.TSFinalizar.Text = "Finalizar (F3)"
        Me.TSFinalizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSFinalizar.ToolTipText = "Dar por concluida la queja o sugerencia"
        '
        'TSLimpiar
        '
        Me.TSLimpiar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSLimpiar.Image = My.Resources.Resources.clear
        Me.TSLimpiar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSLimpiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLimpiar.Margin = New System.Windows.Forms.Padding(0, 1, 15, 2)
        Me.TSLimpiar.Name = "TSLimpiar"
        Me.TSLimpiar.Size = New System.Drawing.Size(68, 93)
        Me.TSLimpiar.Text = "Limpiar"
        Me.TSLimpiar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSLimpiar.ToolTipText = "Limpiar los datos."
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(74, 93)
        Me.TSSalir.Text = "Salir (ESC)"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Cerrar la venta"
        '
        'FormAltaQuejas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 565)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.date1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmbTiempo)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbTipoQueja)
        Me.Controls.Add(Me.txtUsuario)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lbIDQuejaSuc)
        Me.Controls.Add(Me.btnBuscarQueja)
        Me.Controls.Add(Me.txtQueja)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lbIDVenta)
        Me.Controls.Add(Me.lbIDCliente)
        Me.Controls.Add(Me.btnBuscarCliente)
        Me.Controls.Add(Me.btnBuscarFolio)
        Me.Controls.Add(Me.txtSolucion)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtInconformidad)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtConsumo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbSucursal)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtFolio)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTelefono)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormAltaQuejas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSActualizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFolio As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtConsumo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtInconformidad As System.Windows.Forms.RichTextBox
    Friend WithEvents txtSolucion As System.Windows.Forms.RichTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TSLimpiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBuscarFolio As System.Windows.Forms.Button
    Friend WithEvents btnBuscarCliente As System.Windows.Forms.Button
    Friend WithEvents lbIDCliente As System.Windows.Forms.Label
    Friend WithEvents lbIDVenta As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtQueja As System.Windows.Forms.TextBox
    Friend WithEvents btnBuscarQueja As System.Windows.Forms.Button
    Friend WithEvents lbIDQuejaSuc As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoQueja As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbTiempo As System.Windows.Forms.ComboBox
    Friend WithEvents TSFinalizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents date1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
