<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRuta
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRuta))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSRefrescar = New System.Windows.Forms.ToolStripButton()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSCancelarRuta = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.DataGridRuta = New System.Windows.Forms.DataGridView()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.CheckExtra = New System.Windows.Forms.CheckBox()
        Me.ACEPTAR = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ID_SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FOLIOALMACEN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FOLIOCOMISARIATO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FOLIOPAPELERIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip.SuspendLayout
        CType(Me.DataGridRuta,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-2, 108)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(887, 6)
        Me.Panel2.TabIndex = 161
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-2, 100)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(887, 10)
        Me.Panel1.TabIndex = 160
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = false
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSRefrescar, Me.TSInsertar, Me.TSCancelarRuta, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-5, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(910, 110)
        Me.ToolStrip.TabIndex = 159
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSRefrescar
        '
        Me.TSRefrescar.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TSRefrescar.Image = My.Resources.Resources.refresh
        Me.TSRefrescar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSRefrescar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSRefrescar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSRefrescar.Name = "TSRefrescar"
        Me.TSRefrescar.Size = New System.Drawing.Size(96, 107)
        Me.TSRefrescar.Text = "Refrescar (F5)"
        Me.TSRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSRefrescar.ToolTipText = "Refresca la información de las ventas internas realizadas"
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TSInsertar.Image = My.Resources.Resources.diagram_v2_321
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(93, 107)
        Me.TSInsertar.Text = "Guardar Ruta"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Alta de Registro"
        '
        'TSCancelarRuta
        '
        Me.TSCancelarRuta.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TSCancelarRuta.Image = My.Resources.Resources.hand_truck_icon__1_
        Me.TSCancelarRuta.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSCancelarRuta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCancelarRuta.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSCancelarRuta.Name = "TSCancelarRuta"
        Me.TSCancelarRuta.Size = New System.Drawing.Size(96, 107)
        Me.TSCancelarRuta.Text = "Cancelar Ruta"
        Me.TSCancelarRuta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSCancelarRuta.ToolTipText = "Cancelar Ruta"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 107)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'DataGridRuta
        '
        Me.DataGridRuta.AllowUserToAddRows = false
        Me.DataGridRuta.AllowUserToDeleteRows = false
        Me.DataGridRuta.AllowUserToResizeColumns = false
        Me.DataGridRuta.AllowUserToResizeRows = false
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridRuta.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridRuta.BackgroundColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridRuta.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridRuta.ColumnHeadersHeight = 40
        Me.DataGridRuta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ACEPTAR, Me.ID_SUCURSAL, Me.SUCURSAL, Me.FOLIOALMACEN, Me.FOLIOCOMISARIATO, Me.FOLIOPAPELERIA})
        Me.DataGridRuta.Location = New System.Drawing.Point(1, 116)
        Me.DataGridRuta.Name = "DataGridRuta"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridRuta.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridRuta.RowHeadersVisible = false
        Me.DataGridRuta.RowTemplate.DividerHeight = 2
        Me.DataGridRuta.RowTemplate.Height = 30
        Me.DataGridRuta.Size = New System.Drawing.Size(876, 460)
        Me.DataGridRuta.TabIndex = 168
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"),System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(747, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 162
        Me.PictureBox2.TabStop = false
        '
        'CheckExtra
        '
        Me.CheckExtra.AutoSize = true
        Me.CheckExtra.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CheckExtra.Checked = true
        Me.CheckExtra.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckExtra.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CheckExtra.Location = New System.Drawing.Point(407, 59)
        Me.CheckExtra.Name = "CheckExtra"
        Me.CheckExtra.Size = New System.Drawing.Size(162, 34)
        Me.CheckExtra.TabIndex = 169
        Me.CheckExtra.Text = "Ventas Extras"
        Me.CheckExtra.UseVisualStyleBackColor = false
        Me.CheckExtra.Visible = false
        '
        'ACEPTAR
        '
        Me.ACEPTAR.HeaderText = ""
        Me.ACEPTAR.Name = "ACEPTAR"
        Me.ACEPTAR.Width = 50
        '
        'ID_SUCURSAL
        '
        Me.ID_SUCURSAL.HeaderText = "ID_SUCURSAL"
        Me.ID_SUCURSAL.Name = "ID_SUCURSAL"
        Me.ID_SUCURSAL.Visible = false
        '
        'SUCURSAL
        '
        Me.SUCURSAL.HeaderText = "SUCURSAL"
        Me.SUCURSAL.Name = "SUCURSAL"
        Me.SUCURSAL.ReadOnly = true
        Me.SUCURSAL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SUCURSAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SUCURSAL.Width = 280
        '
        'FOLIOALMACEN
        '
        Me.FOLIOALMACEN.HeaderText = "FOLIO ALMACEN"
        Me.FOLIOALMACEN.Name = "FOLIOALMACEN"
        Me.FOLIOALMACEN.ReadOnly = true
        Me.FOLIOALMACEN.Width = 180
        '
        'FOLIOCOMISARIATO
        '
        Me.FOLIOCOMISARIATO.HeaderText = "FOLIO COMISARIATO"
        Me.FOLIOCOMISARIATO.Name = "FOLIOCOMISARIATO"
        Me.FOLIOCOMISARIATO.ReadOnly = true
        Me.FOLIOCOMISARIATO.Width = 180
        '
        'FOLIOPAPELERIA
        '
        Me.FOLIOPAPELERIA.HeaderText = "FOLIO PAPELERIA"
        Me.FOLIOPAPELERIA.Name = "FOLIOPAPELERIA"
        Me.FOLIOPAPELERIA.ReadOnly = true
        Me.FOLIOPAPELERIA.Width = 180
        '
        'FormRuta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(881, 576)
        Me.ControlBox = false
        Me.Controls.Add(Me.CheckExtra)
        Me.Controls.Add(Me.DataGridRuta)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "FormRuta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asignar Ruta Repartidor"
        Me.ToolStrip.ResumeLayout(false)
        Me.ToolStrip.PerformLayout
        CType(Me.DataGridRuta,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox2,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridRuta As System.Windows.Forms.DataGridView
    Friend WithEvents TSCancelarRuta As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckExtra As System.Windows.Forms.CheckBox
    Friend WithEvents TSRefrescar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ACEPTAR As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ID_SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FOLIOALMACEN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FOLIOCOMISARIATO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FOLIOPAPELERIA As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
