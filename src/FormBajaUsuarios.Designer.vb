<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBajaUsuarios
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBajaUsuarios))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSAlta = New System.Windows.Forms.ToolStripButton()
        Me.TSBaja = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.gridUsuarios = New System.Windows.Forms.DataGridView()
        Me.CHECK = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ID_USUARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.USUARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PERFIL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSALACTIVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.checkTodos = New System.Windows.Forms.CheckBox()
        Me.cmbArea = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.checkBajas = New System.Windows.Forms.CheckBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.gridUsuarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(2, 88)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(970, 9)
        Me.Panel1.TabIndex = 202
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(2, 96)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(970, 5)
        Me.Panel2.TabIndex = 203
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(858, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(113, 88)
        Me.PictureBox1.TabIndex = 201
        Me.PictureBox1.TabStop = False
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSAlta, Me.TSBaja, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(970, 91)
        Me.ToolStrip.TabIndex = 200
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSAlta
        '
        Me.TSAlta.Enabled = False
        Me.TSAlta.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSAlta.Image = Global.WindowsApplication1.My.Resources.Resources.button_ok
        Me.TSAlta.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSAlta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSAlta.Margin = New System.Windows.Forms.Padding(0, 1, 15, 2)
        Me.TSAlta.Name = "TSAlta"
        Me.TSAlta.Size = New System.Drawing.Size(108, 88)
        Me.TSAlta.Text = "Dar de Alta (F1)"
        Me.TSAlta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSAlta.ToolTipText = "alta de usuario para utilizar el sistema"
        '
        'TSBaja
        '
        Me.TSBaja.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSBaja.Image = Global.WindowsApplication1.My.Resources.Resources.delete
        Me.TSBaja.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBaja.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBaja.Margin = New System.Windows.Forms.Padding(0, 1, 15, 2)
        Me.TSBaja.Name = "TSBaja"
        Me.TSBaja.Size = New System.Drawing.Size(109, 88)
        Me.TSBaja.Text = "Dar de Baja (F2)"
        Me.TSBaja.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSBaja.ToolTipText = "Baja de usuario para utilizar el sistema"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = Global.WindowsApplication1.My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 88)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'gridUsuarios
        '
        Me.gridUsuarios.AllowUserToAddRows = False
        Me.gridUsuarios.AllowUserToDeleteRows = False
        Me.gridUsuarios.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridUsuarios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridUsuarios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CHECK, Me.ID_USUARIO, Me.ID_SUCURSAL, Me.NOMBRE, Me.USUARIO, Me.tipo, Me.PERFIL, Me.SUCURSALACTIVA, Me.status})
        Me.gridUsuarios.Location = New System.Drawing.Point(2, 195)
        Me.gridUsuarios.Name = "gridUsuarios"
        Me.gridUsuarios.ReadOnly = True
        Me.gridUsuarios.RowHeadersVisible = False
        Me.gridUsuarios.RowTemplate.Height = 35
        Me.gridUsuarios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridUsuarios.Size = New System.Drawing.Size(969, 383)
        Me.gridUsuarios.TabIndex = 2
        '
        'CHECK
        '
        Me.CHECK.HeaderText = ""
        Me.CHECK.Name = "CHECK"
        Me.CHECK.ReadOnly = True
        Me.CHECK.Width = 50
        '
        'ID_USUARIO
        '
        Me.ID_USUARIO.HeaderText = "ID"
        Me.ID_USUARIO.Name = "ID_USUARIO"
        Me.ID_USUARIO.ReadOnly = True
        Me.ID_USUARIO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ID_USUARIO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ID_USUARIO.Visible = False
        '
        'ID_SUCURSAL
        '
        Me.ID_SUCURSAL.HeaderText = "IDSUC"
        Me.ID_SUCURSAL.Name = "ID_SUCURSAL"
        Me.ID_SUCURSAL.ReadOnly = True
        Me.ID_SUCURSAL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ID_SUCURSAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ID_SUCURSAL.Visible = False
        '
        'NOMBRE
        '
        Me.NOMBRE.HeaderText = "NOMBRE"
        Me.NOMBRE.Name = "NOMBRE"
        Me.NOMBRE.ReadOnly = True
        Me.NOMBRE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NOMBRE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NOMBRE.Width = 150
        '
        'USUARIO
        '
        Me.USUARIO.HeaderText = "USUARIO"
        Me.USUARIO.Name = "USUARIO"
        Me.USUARIO.ReadOnly = True
        Me.USUARIO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.USUARIO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'tipo
        '
        Me.tipo.HeaderText = "TIPO DE USUARIO"
        Me.tipo.Name = "tipo"
        Me.tipo.ReadOnly = True
        Me.tipo.Width = 150
        '
        'PERFIL
        '
        Me.PERFIL.HeaderText = "PERFIL DE USUARIO"
        Me.PERFIL.Name = "PERFIL"
        Me.PERFIL.ReadOnly = True
        Me.PERFIL.Width = 200
        '
        'SUCURSALACTIVA
        '
        Me.SUCURSALACTIVA.HeaderText = "SUCURSAL ACTIVA"
        Me.SUCURSALACTIVA.Name = "SUCURSALACTIVA"
        Me.SUCURSALACTIVA.ReadOnly = True
        Me.SUCURSALACTIVA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SUCURSALACTIVA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SUCURSALACTIVA.Width = 200
        '
        'status
        '
        Me.status.HeaderText = "ESTADO"
        Me.status.Name = "status"
        Me.status.ReadOnly = True
        '
        'checkTodos
        '
        Me.checkTodos.AutoSize = True
        Me.checkTodos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkTodos.Location = New System.Drawing.Point(462, 119)
        Me.checkTodos.Name = "checkTodos"
        Me.checkTodos.Size = New System.Drawing.Size(281, 25)
        Me.checkTodos.TabIndex = 208
        Me.checkTodos.Text = "Mostrar Todas las areas y sucursales"
        Me.checkTodos.UseVisualStyleBackColor = True
        '
        'cmbArea
        '
        Me.cmbArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbArea.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbArea.FormattingEnabled = True
        Me.cmbArea.Location = New System.Drawing.Point(137, 117)
        Me.cmbArea.Name = "cmbArea"
        Me.cmbArea.Size = New System.Drawing.Size(297, 29)
        Me.cmbArea.TabIndex = 205
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 121)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 21)
        Me.Label3.TabIndex = 207
        Me.Label3.Text = "Área o sucursal:"
        '
        'btnBuscar
        '
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Image = CType(resources.GetObject("btnBuscar.Image"), System.Drawing.Image)
        Me.btnBuscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBuscar.Location = New System.Drawing.Point(804, 133)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(131, 36)
        Me.btnBuscar.TabIndex = 206
        Me.btnBuscar.Text = "Buscar (F3)"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(61, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 21)
        Me.Label1.TabIndex = 209
        Me.Label1.Text = "Nombre:"
        '
        'txtNombre
        '
        Me.txtNombre.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombre.Location = New System.Drawing.Point(136, 157)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(297, 29)
        Me.txtNombre.TabIndex = 210
        '
        'checkBajas
        '
        Me.checkBajas.AutoSize = True
        Me.checkBajas.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkBajas.Location = New System.Drawing.Point(462, 159)
        Me.checkBajas.Name = "checkBajas"
        Me.checkBajas.Size = New System.Drawing.Size(124, 25)
        Me.checkBajas.TabIndex = 211
        Me.checkBajas.Text = "Mostrar Bajas"
        Me.checkBajas.UseVisualStyleBackColor = True
        '
        'FormBajaUsuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(972, 579)
        Me.Controls.Add(Me.checkBajas)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.checkTodos)
        Me.Controls.Add(Me.cmbArea)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.gridUsuarios)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.Name = "FormBajaUsuarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Baja de Usuarios"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.gridUsuarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSBaja As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents gridUsuarios As System.Windows.Forms.DataGridView
    Friend WithEvents checkTodos As System.Windows.Forms.CheckBox
    Friend WithEvents cmbArea As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents TSAlta As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents checkBajas As System.Windows.Forms.CheckBox
    Friend WithEvents CHECK As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ID_USUARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOMBRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents USUARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PERFIL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCURSALACTIVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents status As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
