<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRegresoRuta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRegresoRuta))
        Me.DataGridRuta = New System.Windows.Forms.DataGridView()
        Me.ACEPTAR = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ID_RUTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REPARTIDOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSALES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_usuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_usuariosucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_rutasucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_rutadetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_rutadetalleventa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_ventainterna = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.surtido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSTerminar = New System.Windows.Forms.ToolStripButton()
        Me.TSCancelar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TSRefrescar = New System.Windows.Forms.ToolStripButton()
        CType(Me.DataGridRuta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridRuta
        '
        Me.DataGridRuta.AllowUserToAddRows = False
        Me.DataGridRuta.AllowUserToDeleteRows = False
        Me.DataGridRuta.AllowUserToResizeColumns = False
        Me.DataGridRuta.AllowUserToResizeRows = False
        Me.DataGridRuta.BackgroundColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridRuta.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridRuta.ColumnHeadersHeight = 40
        Me.DataGridRuta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ACEPTAR, Me.ID_RUTA, Me.REPARTIDOR, Me.SUCURSALES, Me.id_usuario, Me.id_usuariosucursal, Me.id_rutasucursal, Me.id_rutadetalle, Me.id_rutadetalleventa, Me.id_ventainterna, Me.surtido, Me.NS})
        Me.DataGridRuta.Location = New System.Drawing.Point(2, 115)
        Me.DataGridRuta.Name = "DataGridRuta"
        Me.DataGridRuta.RowHeadersVisible = False
        Me.DataGridRuta.RowTemplate.DividerHeight = 2
        Me.DataGridRuta.RowTemplate.Height = 30
        Me.DataGridRuta.Size = New System.Drawing.Size(930, 385)
        Me.DataGridRuta.TabIndex = 173
        '
        'ACEPTAR
        '
        Me.ACEPTAR.HeaderText = ""
        Me.ACEPTAR.Name = "ACEPTAR"
        Me.ACEPTAR.Visible = False
        Me.ACEPTAR.Width = 50
        '
        'ID_RUTA
        '
        Me.ID_RUTA.HeaderText = "RUTA"
        Me.ID_RUTA.Name = "ID_RUTA"
        Me.ID_RUTA.ReadOnly = True
        '
        'REPARTIDOR
        '
        Me.REPARTIDOR.HeaderText = "REPARTIDOR"
        Me.REPARTIDOR.Name = "REPARTIDOR"
        Me.REPARTIDOR.ReadOnly = True
        '
        'SUCURSALES
        '
        Me.SUCURSALES.HeaderText = "SUCURSALES"
        Me.SUCURSALES.Name = "SUCURSALES"
        Me.SUCURSALES.ReadOnly = True
        Me.SUCURSALES.Width = 350
        '
        'id_usuario
        '
        Me.id_usuario.HeaderText = "id_usuario"
        Me.id_usuario.Name = "id_usuario"
        Me.id_usuario.ReadOnly = True
        Me.id_usuario.Visible = False
        '
        'id_usuariosucursal
        '
        Me.id_usuariosucursal.HeaderText = "id_usuariosucursal"
        Me.id_usuariosucursal.Name = "id_usuariosucursal"
        Me.id_usuariosucursal.ReadOnly = True
        Me.id_usuariosucursal.Visible = False
        '
        'id_rutasucursal
        '
        Me.id_rutasucursal.HeaderText = "id_rutasucursal"
        Me.id_rutasucursal.Name = "id_rutasucursal"
        Me.id_rutasucursal.Visible = False
        '
        'id_rutadetalle
        '
        Me.id_rutadetalle.HeaderText = "id_rutadetalle"
        Me.id_rutadetalle.Name = "id_rutadetalle"
        Me.id_rutadetalle.Visible = False
        '
        'id_rutadetalleventa
        '
        Me.id_rutadetalleventa.HeaderText = "id_rutadetalleventa"
        Me.id_rutadetalleventa.Name = "id_rutadetalleventa"
        Me.id_rutadetalleventa.Visible = False
        '
        'id_ventainterna
        '
        Me.id_ventainterna.HeaderText = "id_ventainterna"
        Me.id_ventainterna.Name = "id_ventainterna"
        Me.id_ventainterna.Visible = False
        '
        'surtido
        '
        Me.surtido.HeaderText = "surtido"
        Me.surtido.Name = "surtido"
        Me.surtido.Visible = False
        '
        'NS
        '
        Me.NS.HeaderText = "NO SURTIDO"
        Me.NS.Name = "NS"
        Me.NS.Width = 380
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-1, 110)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(951, 5)
        Me.Panel2.TabIndex = 171
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-1, 98)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(934, 13)
        Me.Panel1.TabIndex = 170
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSRefrescar, Me.TSTerminar, Me.TSCancelar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-4, 1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(951, 110)
        Me.ToolStrip.TabIndex = 169
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSTerminar
        '
        Me.TSTerminar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSTerminar.Image = My.Resources.Resources._1425008430_autoship
        Me.TSTerminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSTerminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSTerminar.Name = "TSTerminar"
        Me.TSTerminar.Size = New System.Drawing.Size(98, 107)
        Me.TSTerminar.Text = "Terminar Ruta"
        Me.TSTerminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSTerminar.ToolTipText = "Terminar Ruta"
        '
        'TSCancelar
        '
        Me.TSCancelar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSCancelar.Image = My.Resources.Resources.hand_truck_icon__1_
        Me.TSCancelar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCancelar.Name = "TSCancelar"
        Me.TSCancelar.Size = New System.Drawing.Size(96, 107)
        Me.TSCancelar.Text = "Cancelar Ruta"
        Me.TSCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSCancelar.ToolTipText = "Terminar Ruta"
        Me.TSCancelar.Visible = False
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 107)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(798, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 172
        Me.PictureBox2.TabStop = False
        '
        'TSRefrescar
        '
        Me.TSRefrescar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSRefrescar.Image = My.Resources.Resources.refresh
        Me.TSRefrescar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSRefrescar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSRefrescar.Name = "TSRefrescar"
        Me.TSRefrescar.Size = New System.Drawing.Size(68, 107)
        Me.TSRefrescar.Text = "Refrescar"
        Me.TSRefrescar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSRefrescar.ToolTipText = "Refresca la información de las ventas internas realizadas"
        '
        'FormRegresoRuta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(932, 500)
        Me.ControlBox = False
        Me.Controls.Add(Me.DataGridRuta)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormRegresoRuta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Regreso Ruta"
        CType(Me.DataGridRuta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridRuta As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSTerminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ACEPTAR As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ID_RUTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents REPARTIDOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCURSALES As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_usuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_usuariosucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_rutasucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_rutadetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_rutadetalleventa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_ventainterna As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents surtido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TSRefrescar As System.Windows.Forms.ToolStripButton
End Class
