<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormColoniasActualizacion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormColoniasActualizacion))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSActualizar = New System.Windows.Forms.ToolStripButton()
        Me.TSLimpiar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gridClientes = New System.Windows.Forms.DataGridView()
        Me.cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.calle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.interior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colonia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.detalles = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.telefono = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtColoniaActual = New System.Windows.Forms.TextBox()
        Me.txtColoniaNueva = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnColoniaActual = New System.Windows.Forms.Button()
        Me.btnColoniaNueva = New System.Windows.Forms.Button()
        Me.lbIDColoniaActual = New System.Windows.Forms.Label()
        Me.lblIDColoniaActualSuc = New System.Windows.Forms.Label()
        Me.lblIDColoniaNuevaSuc = New System.Windows.Forms.Label()
        Me.lbIDColoniaNueva = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbTotal = New System.Windows.Forms.Label()
        Me.gridColonia = New System.Windows.Forms.DataGridView()
        Me.gridColoniaNueva = New System.Windows.Forms.DataGridView()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.gridClientes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridColonia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridColoniaNueva, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-4, 105)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(958, 6)
        Me.Panel2.TabIndex = 141
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-4, 96)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(958, 9)
        Me.Panel1.TabIndex = 140
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(814, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(140, 105)
        Me.PictureBox1.TabIndex = 142
        Me.PictureBox1.TabStop = False
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSActualizar, Me.TSLimpiar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-3, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(957, 97)
        Me.ToolStrip.TabIndex = 139
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSActualizar
        '
        Me.TSActualizar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSActualizar.Image = My.Resources.Resources.Save_as
        Me.TSActualizar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSActualizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSActualizar.Margin = New System.Windows.Forms.Padding(0, 1, 15, 2)
        Me.TSActualizar.Name = "TSActualizar"
        Me.TSActualizar.Size = New System.Drawing.Size(71, 94)
        Me.TSActualizar.Text = "Actualizar"
        Me.TSActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSActualizar.ToolTipText = "Actualizar colonia de clientes"
        '
        'TSLimpiar
        '
        Me.TSLimpiar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSLimpiar.Image = My.Resources.Resources.clear
        Me.TSLimpiar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSLimpiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSLimpiar.Margin = New System.Windows.Forms.Padding(0, 1, 15, 2)
        Me.TSLimpiar.Name = "TSLimpiar"
        Me.TSLimpiar.Size = New System.Drawing.Size(68, 94)
        Me.TSLimpiar.Text = "Limpiar"
        Me.TSLimpiar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSLimpiar.ToolTipText = "Limpiar el Formulario"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 94)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Cerrar la venta"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 21)
        Me.Label1.TabIndex = 143
        Me.Label1.Text = "Colonia Actual:"
        '
        'gridClientes
        '
        Me.gridClientes.AllowUserToAddRows = False
        Me.gridClientes.AllowUserToDeleteRows = False
        Me.gridClientes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridClientes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridClientes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cliente, Me.calle, Me.numero, Me.interior, Me.colonia, Me.detalles, Me.telefono, Me.status})
        Me.gridClientes.Location = New System.Drawing.Point(1, 198)
        Me.gridClientes.Name = "gridClientes"
        Me.gridClientes.ReadOnly = True
        Me.gridClientes.RowHeadersVisible = False
        Me.gridClientes.RowTemplate.Height = 35
        Me.gridClientes.RowTemplate.ReadOnly = True
        Me.gridClientes.Size = New System.Drawing.Size(949, 463)
        Me.gridClientes.TabIndex = 144
        '
        'cliente
        '
        Me.cliente.DataPropertyName = "cliente"
        Me.cliente.HeaderText = "CLIENTE"
        Me.cliente.Name = "cliente"
        Me.cliente.ReadOnly = True
        Me.cliente.Width = 150
        '
        'calle
        '
        Me.calle.DataPropertyName = "calle"
        Me.calle.HeaderText = "CALLE"
        Me.calle.Name = "calle"
        Me.calle.ReadOnly = True
        Me.calle.Width = 200
        '
        'numero
        '
        Me.numero.DataPropertyName = "numero"
        Me.numero.HeaderText = "NUM"
        Me.numero.Name = "numero"
        Me.numero.ReadOnly = True
        Me.numero.Width = 50
        '
        'interior
        '
        Me.interior.DataPropertyName = "interior"
        Me.interior.HeaderText = "INT."
        Me.interior.Name = "interior"
        Me.interior.ReadOnly = True
        Me.interior.Width = 50
        '
        'colonia
        '
        Me.colonia.DataPropertyName = "colonia"
        Me.colonia.HeaderText = "COLONIA"
        Me.colonia.Name = "colonia"
        Me.colonia.ReadOnly = True
        Me.colonia.Width = 200
        '
        'detalles
        '
        Me.detalles.DataPropertyName = "detalles"
        Me.detalles.HeaderText = "DETALLES"
        Me.detalles.Name = "detalles"
        Me.detalles.ReadOnly = True
        Me.detalles.Width = 300
        '
        'telefono
        '
        Me.telefono.DataPropertyName = "telefono"
        Me.telefono.HeaderText = "TELEFONO"
        Me.telefono.Name = "telefono"
        Me.telefono.ReadOnly = True
        '
        'status
        '
        Me.status.DataPropertyName = "status"
        Me.status.HeaderText = "STATUS"
        Me.status.Name = "status"
        Me.status.ReadOnly = True
        Me.status.Width = 70
        '
        'txtColoniaActual
        '
        Me.txtColoniaActual.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColoniaActual.Location = New System.Drawing.Point(124, 121)
        Me.txtColoniaActual.Name = "txtColoniaActual"
        Me.txtColoniaActual.Size = New System.Drawing.Size(306, 29)
        Me.txtColoniaActual.TabIndex = 145
        '
        'txtColoniaNueva
        '
        Me.txtColoniaNueva.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColoniaNueva.Location = New System.Drawing.Point(620, 122)
        Me.txtColoniaNueva.Name = "txtColoniaNueva"
        Me.txtColoniaNueva.Size = New System.Drawing.Size(276, 29)
        Me.txtColoniaNueva.TabIndex = 147
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(503, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 21)
        Me.Label2.TabIndex = 146
        Me.Label2.Text = "Colonia Nueva:"
        '
        'btnColoniaActual
        '
        Me.btnColoniaActual.BackgroundImage = CType(resources.GetObject("btnColoniaActual.BackgroundImage"), System.Drawing.Image)
        Me.btnColoniaActual.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnColoniaActual.Location = New System.Drawing.Point(436, 121)
        Me.btnColoniaActual.Name = "btnColoniaActual"
        Me.btnColoniaActual.Size = New System.Drawing.Size(34, 31)
        Me.btnColoniaActual.TabIndex = 148
        Me.btnColoniaActual.TabStop = False
        Me.btnColoniaActual.UseVisualStyleBackColor = True
        '
        'btnColoniaNueva
        '
        Me.btnColoniaNueva.BackgroundImage = CType(resources.GetObject("btnColoniaNueva.BackgroundImage"), System.Drawing.Image)
        Me.btnColoniaNueva.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnColoniaNueva.Location = New System.Drawing.Point(902, 122)
        Me.btnColoniaNueva.Name = "btnColoniaNueva"
        Me.btnColoniaNueva.Size = New System.Drawing.Size(34, 31)
        Me.btnColoniaNueva.TabIndex = 149
        Me.btnColoniaNueva.TabStop = False
        Me.btnColoniaNueva.UseVisualStyleBackColor = True
        '
        'lbIDColoniaActual
        '
        Me.lbIDColoniaActual.AutoSize = True
        Me.lbIDColoniaActual.Location = New System.Drawing.Point(673, 159)
        Me.lbIDColoniaActual.Name = "lbIDColoniaActual"
        Me.lbIDColoniaActual.Size = New System.Drawing.Size(91, 13)
        Me.lbIDColoniaActual.TabIndex = 150
        Me.lbIDColoniaActual.Text = "lbIDColoniaActual"
        Me.lbIDColoniaActual.Visible = False
        '
        'lblIDColoniaActualSuc
        '
        Me.lblIDColoniaActualSuc.AutoSize = True
        Me.lblIDColoniaActualSuc.Location = New System.Drawing.Point(769, 158)
        Me.lblIDColoniaActualSuc.Name = "lblIDColoniaActualSuc"
        Me.lblIDColoniaActualSuc.Size = New System.Drawing.Size(112, 13)
        Me.lblIDColoniaActualSuc.TabIndex = 151
        Me.lblIDColoniaActualSuc.Text = "lblIDColoniaActualSuc"
        Me.lblIDColoniaActualSuc.Visible = False
        '
        'lblIDColoniaNuevaSuc
        '
        Me.lblIDColoniaNuevaSuc.AutoSize = True
        Me.lblIDColoniaNuevaSuc.Location = New System.Drawing.Point(548, 157)
        Me.lblIDColoniaNuevaSuc.Name = "lblIDColoniaNuevaSuc"
        Me.lblIDColoniaNuevaSuc.Size = New System.Drawing.Size(114, 13)
        Me.lblIDColoniaNuevaSuc.TabIndex = 153
        Me.lblIDColoniaNuevaSuc.Text = "lblIDColoniaNuevaSuc"
        Me.lblIDColoniaNuevaSuc.Visible = False
        '
        'lbIDColoniaNueva
        '
        Me.lbIDColoniaNueva.AutoSize = True
        Me.lbIDColoniaNueva.Location = New System.Drawing.Point(452, 158)
        Me.lbIDColoniaNueva.Name = "lbIDColoniaNueva"
        Me.lbIDColoniaNueva.Size = New System.Drawing.Size(93, 13)
        Me.lbIDColoniaNueva.TabIndex = 152
        Me.lbIDColoniaNueva.Text = "lbIDColoniaNueva"
        Me.lbIDColoniaNueva.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(273, 21)
        Me.Label3.TabIndex = 154
        Me.Label3.Text = "Total de Registros que se actualizarán:"
        '
        'lbTotal
        '
        Me.lbTotal.AutoSize = True
        Me.lbTotal.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTotal.ForeColor = System.Drawing.Color.Red
        Me.lbTotal.Location = New System.Drawing.Point(285, 156)
        Me.lbTotal.Name = "lbTotal"
        Me.lbTotal.Size = New System.Drawing.Size(25, 30)
        Me.lbTotal.TabIndex = 155
        Me.lbTotal.Text = "0"
        '
        'gridColonia
        '
        Me.gridColonia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridColonia.Location = New System.Drawing.Point(402, 162)
        Me.gridColonia.Name = "gridColonia"
        Me.gridColonia.Size = New System.Drawing.Size(28, 20)
        Me.gridColonia.TabIndex = 157
        '
        'gridColoniaNueva
        '
        Me.gridColoniaNueva.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridColoniaNueva.Location = New System.Drawing.Point(908, 158)
        Me.gridColoniaNueva.Name = "gridColoniaNueva"
        Me.gridColoniaNueva.Size = New System.Drawing.Size(28, 20)
        Me.gridColoniaNueva.TabIndex = 158
        '
        'FormColoniasActualizacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 662)
        Me.Controls.Add(Me.gridColoniaNueva)
        Me.Controls.Add(Me.gridColonia)
        Me.Controls.Add(Me.lbTotal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblIDColoniaNuevaSuc)
        Me.Controls.Add(Me.lbIDColoniaNueva)
        Me.Controls.Add(Me.lblIDColoniaActualSuc)
        Me.Controls.Add(Me.lbIDColoniaActual)
        Me.Controls.Add(Me.btnColoniaNueva)
        Me.Controls.Add(Me.btnColoniaActual)
        Me.Controls.Add(Me.txtColoniaNueva)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtColoniaActual)
        Me.Controls.Add(Me.gridClientes)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.Name = "FormColoniasActualizacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Actualización de Colonias"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.gridClientes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridColonia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridColoniaNueva, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSActualizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gridClientes As System.Windows.Forms.DataGridView
    Friend WithEvents txtColoniaActual As System.Windows.Forms.TextBox
    Friend WithEvents txtColoniaNueva As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnColoniaActual As System.Windows.Forms.Button
    Friend WithEvents btnColoniaNueva As System.Windows.Forms.Button
    Friend WithEvents lbIDColoniaActual As System.Windows.Forms.Label
    Friend WithEvents lblIDColoniaActualSuc As System.Windows.Forms.Label
    Friend WithEvents lblIDColoniaNuevaSuc As System.Windows.Forms.Label
    Friend WithEvents lbIDColoniaNueva As System.Windows.Forms.Label
    Friend WithEvents cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents calle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents interior As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colonia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents detalles As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents telefono As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbTotal As System.Windows.Forms.Label
    Friend WithEvents TSLimpiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gridColonia As System.Windows.Forms.DataGridView
    Friend WithEvents gridColoniaNueva As System.Windows.Forms.DataGridView
End Class
