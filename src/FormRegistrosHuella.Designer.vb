<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRegistrosHuella
    Inherits CaptureForm

    Friend WithEvents lblUsuario As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents lblId As System.Windows.Forms.Label
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents lbIDUsuarioSucursal As System.Windows.Forms.Label
    Friend WithEvents lbNombre As System.Windows.Forms.Label
    Friend WithEvents lblDedo As System.Windows.Forms.Label
    Friend WithEvents cmbDedo As System.Windows.Forms.ComboBox
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents dgvUsuarios As System.Windows.Forms.DataGridView

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblUsuario = New System.Windows.Forms.Label
        Me.txtUsuario = New System.Windows.Forms.TextBox
        Me.lblId = New System.Windows.Forms.Label
        Me.txtId = New System.Windows.Forms.TextBox
        Me.lbIDUsuarioSucursal = New System.Windows.Forms.Label
        Me.lbNombre = New System.Windows.Forms.Label
        Me.lblDedo = New System.Windows.Forms.Label
        Me.cmbDedo = New System.Windows.Forms.ComboBox
        Me.btnGuardar = New System.Windows.Forms.Button
        Me.dgvUsuarios = New System.Windows.Forms.DataGridView
        CType(Me.dgvUsuarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblUsuario
        '
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsuario.Location = New System.Drawing.Point(290, 36)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(74, 16)
        Me.lblUsuario.TabIndex = 16
        Me.lblUsuario.Text = "USUARIO"
        '
        'txtUsuario
        '
        Me.txtUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUsuario.Location = New System.Drawing.Point(293, 55)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(250, 20)
        Me.txtUsuario.TabIndex = 0
        '
        'lblId
        '
        Me.lblId.AutoSize = True
        Me.lblId.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblId.Location = New System.Drawing.Point(290, 88)
        Me.lblId.Name = "lblId"
        Me.lblId.Size = New System.Drawing.Size(22, 16)
        Me.lblId.TabIndex = 17
        Me.lblId.Text = "ID"
        '
        'txtId
        '
        Me.txtId.Location = New System.Drawing.Point(293, 107)
        Me.txtId.Name = "txtId"
        Me.txtId.ReadOnly = True
        Me.txtId.Size = New System.Drawing.Size(80, 20)
        Me.txtId.TabIndex = 18
        Me.txtId.TabStop = False
        '
        'lbIDUsuarioSucursal
        '
        Me.lbIDUsuarioSucursal.AutoSize = True
        Me.lbIDUsuarioSucursal.Location = New System.Drawing.Point(380, 110)
        Me.lbIDUsuarioSucursal.Name = "lbIDUsuarioSucursal"
        Me.lbIDUsuarioSucursal.Size = New System.Drawing.Size(0, 13)
        Me.lbIDUsuarioSucursal.TabIndex = 19
        Me.lbIDUsuarioSucursal.Visible = False
        '
        'lbNombre
        '
        Me.lbNombre.Location = New System.Drawing.Point(290, 140)
        Me.lbNombre.Name = "lbNombre"
        Me.lbNombre.Size = New System.Drawing.Size(256, 32)
        Me.lbNombre.TabIndex = 20
        '
        'lblDedo
        '
        Me.lblDedo.AutoSize = True
        Me.lblDedo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDedo.Location = New System.Drawing.Point(290, 184)
        Me.lblDedo.Name = "lblDedo"
        Me.lblDedo.Size = New System.Drawing.Size(50, 16)
        Me.lblDedo.TabIndex = 21
        Me.lblDedo.Text = "DEDO"
        '
        'cmbDedo
        '
        Me.cmbDedo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDedo.Items.AddRange(New Object() {"PULGAR DERECHO", "ÍNDICE DERECHO", "MEDIO DERECHO", "ANULAR DERECHO", "MEÑIQUE DERECHO", "PULGAR IZQUIERDO", "ÍNDICE IZQUIERDO", "MEDIO IZQUIERDO", "ANULAR IZQUIERDO", "MEÑIQUE IZQUIERDO"})
        Me.cmbDedo.Location = New System.Drawing.Point(293, 203)
        Me.cmbDedo.Name = "cmbDedo"
        Me.cmbDedo.Size = New System.Drawing.Size(250, 21)
        Me.cmbDedo.TabIndex = 1
        '
        'btnGuardar
        '
        Me.btnGuardar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGuardar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.Location = New System.Drawing.Point(448, 356)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(95, 32)
        Me.btnGuardar.TabIndex = 2
        Me.btnGuardar.Text = "Guardar"
        Me.btnGuardar.UseVisualStyleBackColor = True
        '
        'dgvUsuarios
        '
        Me.dgvUsuarios.Location = New System.Drawing.Point(293, 240)
        Me.dgvUsuarios.Name = "dgvUsuarios"
        Me.dgvUsuarios.Size = New System.Drawing.Size(250, 100)
        Me.dgvUsuarios.TabIndex = 22
        Me.dgvUsuarios.Visible = False
        '
        'FormRegistrosHuella
        '
        Me.ClientSize = New System.Drawing.Size(560, 393)
        Me.Controls.Add(Me.lblUsuario)
        Me.Controls.Add(Me.txtUsuario)
        Me.Controls.Add(Me.lblId)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.lbIDUsuarioSucursal)
        Me.Controls.Add(Me.lbNombre)
        Me.Controls.Add(Me.lblDedo)
        Me.Controls.Add(Me.cmbDedo)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.dgvUsuarios)
        Me.Name = "FormRegistrosHuella"
        Me.Text = "Registro de Huellas"
        CType(Me.dgvUsuarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
