<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSurtidoPedidoAutomatico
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvSurtido = New System.Windows.Forms.DataGridView()
        Me.id_sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lunes = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Martes = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Miercoles = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Jueves = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Viernes = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Sabado = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Domingo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Sabamingo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.chkTodo = New System.Windows.Forms.CheckBox()
        Me.ToolStrip.SuspendLayout()
        CType(Me.dgvSurtido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSGuardar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(955, 90)
        Me.ToolStrip.TabIndex = 137
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources.floppy
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(68, 87)
        Me.TSGuardar.Text = "Guardar"
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Guardar Registro"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 87)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'dgvSurtido
        '
        Me.dgvSurtido.AllowUserToAddRows = False
        Me.dgvSurtido.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSurtido.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSurtido.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSurtido.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id_sucursal, Me.Sucursal, Me.Lunes, Me.Martes, Me.Miercoles, Me.Jueves, Me.Viernes, Me.Sabado, Me.Domingo, Me.Sabamingo})
        Me.dgvSurtido.Location = New System.Drawing.Point(2, 129)
        Me.dgvSurtido.Name = "dgvSurtido"
        Me.dgvSurtido.RowHeadersVisible = False
        Me.dgvSurtido.Size = New System.Drawing.Size(912, 368)
        Me.dgvSurtido.TabIndex = 138
        '
        'id_sucursal
        '
        Me.id_sucursal.HeaderText = "id_sucursal"
        Me.id_sucursal.Name = "id_sucursal"
        Me.id_sucursal.Visible = False
        '
        'Sucursal
        '
        Me.Sucursal.HeaderText = "Sucursal"
        Me.Sucursal.Name = "Sucursal"
        Me.Sucursal.Width = 200
        '
        'Lunes
        '
        Me.Lunes.HeaderText = "Lunes"
        Me.Lunes.Name = "Lunes"
        Me.Lunes.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lunes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Martes
        '
        Me.Martes.HeaderText = "Martes"
        Me.Martes.Name = "Martes"
        Me.Martes.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Martes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Miercoles
        '
        Me.Miercoles.HeaderText = "Miercoles"
        Me.Miercoles.Name = "Miercoles"
        Me.Miercoles.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Miercoles.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Jueves
        '
        Me.Jueves.HeaderText = "Jueves"
        Me.Jueves.Name = "Jueves"
        Me.Jueves.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Jueves.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Viernes
        '
        Me.Viernes.HeaderText = "Viernes"
        Me.Viernes.Name = "Viernes"
        '
        'Sabado
        '
        Me.Sabado.HeaderText = "Sabado"
        Me.Sabado.Name = "Sabado"
        Me.Sabado.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sabado.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Domingo
        '
        Me.Domingo.HeaderText = "Domingo"
        Me.Domingo.Name = "Domingo"
        Me.Domingo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Domingo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Sabamingo
        '
        Me.Sabamingo.HeaderText = "Sabamingo"
        Me.Sabamingo.Name = "Sabamingo"
        Me.Sabamingo.Visible = False
        '
        'chkTodo
        '
        Me.chkTodo.AutoSize = True
        Me.chkTodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTodo.Location = New System.Drawing.Point(7, 100)
        Me.chkTodo.Name = "chkTodo"
        Me.chkTodo.Size = New System.Drawing.Size(151, 24)
        Me.chkTodo.TabIndex = 139
        Me.chkTodo.Text = "Seleccionar Todo"
        Me.chkTodo.UseVisualStyleBackColor = True
        '
        'FormSurtidoPedidoAutomatico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(917, 500)
        Me.Controls.Add(Me.chkTodo)
        Me.Controls.Add(Me.dgvSurtido)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSurtidoPedidoAutomatico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dias Surtido Pedido Automatico"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.dgvSurtido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvSurtido As System.Windows.Forms.DataGridView
    Friend WithEvents id_sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lunes As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Martes As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Miercoles As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Jueves As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Viernes As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Sabado As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Domingo As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents chkTodo As System.Windows.Forms.CheckBox
    Friend WithEvents Sabamingo As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
