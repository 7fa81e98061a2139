<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMermaACocina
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
        Me.dgvMerma = New System.Windows.Forms.DataGridView()
        Me.tabla = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_inventariomovimientodetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_articulomerma = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.merma = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.modificado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtArticuloMerma = New System.Windows.Forms.TextBox()
        Me.txtArticuloSuma = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnBuscarArticuloMerma = New System.Windows.Forms.Button()
        Me.btnBuscarArticuloSuma = New System.Windows.Forms.Button()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_IDArticuloSuma = New System.Windows.Forms.Label()
        Me.lbl_IDArticuloMerma = New System.Windows.Forms.Label()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.dgvBusquedaArticuloMerma = New System.Windows.Forms.DataGridView()
        Me.dgvBusquedaArticuloSuma = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.comboArea = New System.Windows.Forms.ComboBox()
        CType(Me.dgvMerma, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvBusquedaArticuloMerma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvBusquedaArticuloSuma, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvMerma
        '
        Me.dgvMerma.AllowUserToAddRows = False
        Me.dgvMerma.AllowUserToDeleteRows = False
        Me.dgvMerma.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMerma.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tabla, Me.id_inventariomovimientodetalle, Me.id_sucursal, Me.sucursal, Me.id_articulomerma, Me.merma, Me.cantidad, Me.modificado})
        Me.dgvMerma.Location = New System.Drawing.Point(6, 269)
        Me.dgvMerma.Name = "dgvMerma"
        Me.dgvMerma.RowHeadersVisible = False
        Me.dgvMerma.Size = New System.Drawing.Size(519, 265)
        Me.dgvMerma.TabIndex = 0
        '
        'tabla
        '
        Me.tabla.DataPropertyName = "tabla"
        Me.tabla.HeaderText = "tabla"
        Me.tabla.Name = "tabla"
        Me.tabla.Visible = False
        '
        'id_inventariomovimientodetalle
        '
        Me.id_inventariomovimientodetalle.DataPropertyName = "id_inventariomovimientodetalle"
        Me.id_inventariomovimientodetalle.HeaderText = "id_inventariomovimientodetalle"
        Me.id_inventariomovimientodetalle.Name = "id_inventariomovimientodetalle"
        Me.id_inventariomovimientodetalle.Visible = False
        '
        'id_sucursal
        '
        Me.id_sucursal.DataPropertyName = "id_sucursal"
        Me.id_sucursal.HeaderText = "id_sucursal"
        Me.id_sucursal.Name = "id_sucursal"
        Me.id_sucursal.ReadOnly = True
        Me.id_sucursal.Visible = False
        '
        'sucursal
        '
        Me.sucursal.DataPropertyName = "sucursal"
        Me.sucursal.HeaderText = "SUCURSAL"
        Me.sucursal.Name = "sucursal"
        Me.sucursal.ReadOnly = True
        Me.sucursal.Width = 250
        '
        'id_articulomerma
        '
        Me.id_articulomerma.DataPropertyName = "id_articulomerma"
        Me.id_articulomerma.HeaderText = "id_articulomerma"
        Me.id_articulomerma.Name = "id_articulomerma"
        Me.id_articulomerma.ReadOnly = True
        Me.id_articulomerma.Visible = False
        '
        'merma
        '
        Me.merma.DataPropertyName = "merma"
        Me.merma.HeaderText = "MERMA"
        Me.merma.Name = "merma"
        Me.merma.ReadOnly = True
        Me.merma.Width = 115
        '
        'cantidad
        '
        Me.cantidad.DataPropertyName = "cantidad"
        Me.cantidad.HeaderText = "CANTIDAD"
        Me.cantidad.Name = "cantidad"
        Me.cantidad.ReadOnly = True
        Me.cantidad.Width = 130
        '
        'modificado
        '
        Me.modificado.DataPropertyName = "modificado"
        Me.modificado.HeaderText = "modificado"
        Me.modificado.Name = "modificado"
        Me.modificado.ReadOnly = True
        Me.modificado.Visible = False
        '
        'txtArticuloMerma
        '
        Me.txtArticuloMerma.Location = New System.Drawing.Point(63, 86)
        Me.txtArticuloMerma.Name = "txtArticuloMerma"
        Me.txtArticuloMerma.Size = New System.Drawing.Size(323, 26)
        Me.txtArticuloMerma.TabIndex = 1
        '
        'txtArticuloSuma
        '
        Me.txtArticuloSuma.Location = New System.Drawing.Point(63, 118)
        Me.txtArticuloSuma.Name = "txtArticuloSuma"
        Me.txtArticuloSuma.Size = New System.Drawing.Size(323, 26)
        Me.txtArticuloSuma.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "De:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "A:"
        '
        'dtpFecha
        '
        Me.dtpFecha.Location = New System.Drawing.Point(63, 54)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(298, 26)
        Me.dtpFecha.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Fecha"
        '
        'btnBuscarArticuloMerma
        '
        Me.btnBuscarArticuloMerma.Location = New System.Drawing.Point(389, 86)
        Me.btnBuscarArticuloMerma.Name = "btnBuscarArticuloMerma"
        Me.btnBuscarArticuloMerma.Size = New System.Drawing.Size(45, 26)
        Me.btnBuscarArticuloMerma.TabIndex = 7
        Me.btnBuscarArticuloMerma.Text = "..."
        Me.btnBuscarArticuloMerma.UseVisualStyleBackColor = True
        '
        'btnBuscarArticuloSuma
        '
        Me.btnBuscarArticuloSuma.Location = New System.Drawing.Point(389, 118)
        Me.btnBuscarArticuloSuma.Name = "btnBuscarArticuloSuma"
        Me.btnBuscarArticuloSuma.Size = New System.Drawing.Size(45, 26)
        Me.btnBuscarArticuloSuma.TabIndex = 8
        Me.btnBuscarArticuloSuma.Text = "..."
        Me.btnBuscarArticuloSuma.UseVisualStyleBackColor = True
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSGuardar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(582, 96)
        Me.ToolStrip.TabIndex = 42
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = Global.WindowsApplication1.My.Resources.Resources.floppy
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(68, 93)
        Me.TSGuardar.Text = "Guardar"
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Guardar Area"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = Global.WindowsApplication1.My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 93)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de ventana"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.comboArea)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lbl_IDArticuloSuma)
        Me.GroupBox1.Controls.Add(Me.lbl_IDArticuloMerma)
        Me.GroupBox1.Controls.Add(Me.btnBuscar)
        Me.GroupBox1.Controls.Add(Me.dtpFecha)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnBuscarArticuloSuma)
        Me.GroupBox1.Controls.Add(Me.txtArticuloMerma)
        Me.GroupBox1.Controls.Add(Me.btnBuscarArticuloMerma)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtArticuloSuma)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 101)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(519, 156)
        Me.GroupBox1.TabIndex = 43
        Me.GroupBox1.TabStop = False
        '
        'lbl_IDArticuloSuma
        '
        Me.lbl_IDArticuloSuma.AutoSize = True
        Me.lbl_IDArticuloSuma.Location = New System.Drawing.Point(435, 51)
        Me.lbl_IDArticuloSuma.Name = "lbl_IDArticuloSuma"
        Me.lbl_IDArticuloSuma.Size = New System.Drawing.Size(0, 20)
        Me.lbl_IDArticuloSuma.TabIndex = 11
        Me.lbl_IDArticuloSuma.Visible = False
        '
        'lbl_IDArticuloMerma
        '
        Me.lbl_IDArticuloMerma.AutoSize = True
        Me.lbl_IDArticuloMerma.Location = New System.Drawing.Point(367, 51)
        Me.lbl_IDArticuloMerma.Name = "lbl_IDArticuloMerma"
        Me.lbl_IDArticuloMerma.Size = New System.Drawing.Size(0, 20)
        Me.lbl_IDArticuloMerma.TabIndex = 10
        Me.lbl_IDArticuloMerma.Visible = False
        '
        'btnBuscar
        '
        Me.btnBuscar.Location = New System.Drawing.Point(437, 113)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(77, 32)
        Me.btnBuscar.TabIndex = 9
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'dgvBusquedaArticuloMerma
        '
        Me.dgvBusquedaArticuloMerma.AllowUserToAddRows = False
        Me.dgvBusquedaArticuloMerma.AllowUserToDeleteRows = False
        Me.dgvBusquedaArticuloMerma.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvBusquedaArticuloMerma.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBusquedaArticuloMerma.Location = New System.Drawing.Point(602, 142)
        Me.dgvBusquedaArticuloMerma.Name = "dgvBusquedaArticuloMerma"
        Me.dgvBusquedaArticuloMerma.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvBusquedaArticuloMerma.Size = New System.Drawing.Size(30, 20)
        Me.dgvBusquedaArticuloMerma.TabIndex = 154
        '
        'dgvBusquedaArticuloSuma
        '
        Me.dgvBusquedaArticuloSuma.AllowUserToAddRows = False
        Me.dgvBusquedaArticuloSuma.AllowUserToDeleteRows = False
        Me.dgvBusquedaArticuloSuma.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvBusquedaArticuloSuma.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBusquedaArticuloSuma.Location = New System.Drawing.Point(602, 174)
        Me.dgvBusquedaArticuloSuma.Name = "dgvBusquedaArticuloSuma"
        Me.dgvBusquedaArticuloSuma.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvBusquedaArticuloSuma.Size = New System.Drawing.Size(30, 20)
        Me.dgvBusquedaArticuloSuma.TabIndex = 155
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 20)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Area"
        '
        'comboArea
        '
        Me.comboArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboArea.FormattingEnabled = True
        Me.comboArea.Location = New System.Drawing.Point(63, 19)
        Me.comboArea.Name = "comboArea"
        Me.comboArea.Size = New System.Drawing.Size(298, 28)
        Me.comboArea.TabIndex = 13
        '
        'FormMermaACocina
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(529, 546)
        Me.Controls.Add(Me.dgvBusquedaArticuloSuma)
        Me.Controls.Add(Me.dgvBusquedaArticuloMerma)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.dgvMerma)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormMermaACocina"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Conversión de Merma Sucursal"
        CType(Me.dgvMerma, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvBusquedaArticuloMerma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvBusquedaArticuloSuma, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvMerma As System.Windows.Forms.DataGridView
    Friend WithEvents txtArticuloMerma As System.Windows.Forms.TextBox
    Friend WithEvents txtArticuloSuma As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnBuscarArticuloMerma As System.Windows.Forms.Button
    Friend WithEvents btnBuscarArticuloSuma As System.Windows.Forms.Button
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents lbl_IDArticuloSuma As System.Windows.Forms.Label
    Friend WithEvents lbl_IDArticuloMerma As System.Windows.Forms.Label
    Friend WithEvents dgvBusquedaArticuloMerma As System.Windows.Forms.DataGridView
    Friend WithEvents dgvBusquedaArticuloSuma As System.Windows.Forms.DataGridView
    Friend WithEvents tabla As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_inventariomovimientodetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_articulomerma As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents merma As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents modificado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents comboArea As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
