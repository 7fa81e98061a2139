<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormApartadosRollos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormApartadosRollos))
        Me.gridInformacion = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtInicio = New System.Windows.Forms.DateTimePicker()
        Me.dtFinal = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSBuscar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSModificar = New System.Windows.Forms.ToolStripButton()
        Me.TSTerminarVenta = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSImprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.pnlExcel = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkOcultar = New System.Windows.Forms.CheckBox()
        Me.rbFechaApartado = New System.Windows.Forms.RadioButton()
        Me.rbPorFechaEntrega = New System.Windows.Forms.RadioButton()
        Me.lblCantidadRollos = New System.Windows.Forms.Label()
        Me.lblRollosDisponibles = New System.Windows.Forms.Label()
        CType(Me.gridInformacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.pnlExcel.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridInformacion
        '
        Me.gridInformacion.AllowUserToAddRows = False
        Me.gridInformacion.AllowUserToDeleteRows = False
        Me.gridInformacion.AllowUserToResizeColumns = False
        Me.gridInformacion.AllowUserToResizeRows = False
        Me.gridInformacion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridInformacion.BackgroundColor = System.Drawing.Color.White
        Me.gridInformacion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridInformacion.Location = New System.Drawing.Point(3, 164)
        Me.gridInformacion.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gridInformacion.Name = "gridInformacion"
        Me.gridInformacion.ReadOnly = True
        Me.gridInformacion.RowHeadersVisible = False
        Me.gridInformacion.Size = New System.Drawing.Size(943, 491)
        Me.gridInformacion.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(12, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Fecha Inicio:"
        '
        'dtInicio
        '
        Me.dtInicio.CalendarFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtInicio.Location = New System.Drawing.Point(16, 130)
        Me.dtInicio.Margin = New System.Windows.Forms.Padding(2)
        Me.dtInicio.Name = "dtInicio"
        Me.dtInicio.Size = New System.Drawing.Size(259, 25)
        Me.dtInicio.TabIndex = 2
        '
        'dtFinal
        '
        Me.dtFinal.CalendarFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.dtFinal.Location = New System.Drawing.Point(297, 130)
        Me.dtFinal.Margin = New System.Windows.Forms.Padding(2)
        Me.dtFinal.Name = "dtFinal"
        Me.dtFinal.Size = New System.Drawing.Size(248, 25)
        Me.dtFinal.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(293, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 19)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Fecha Inicio:"
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBuscar, Me.TSExcel, Me.TSModificar, Me.TSTerminarVenta, Me.TSEliminar, Me.TSImprimir, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1300, 96)
        Me.ToolStrip.TabIndex = 229
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSBuscar
        '
        Me.TSBuscar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSBuscar.Image = Global.WindowsApplication1.My.Resources.Resources.google_web_search_64
        Me.TSBuscar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBuscar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSBuscar.Name = "TSBuscar"
        Me.TSBuscar.Size = New System.Drawing.Size(68, 93)
        Me.TSBuscar.Text = "Buscar"
        Me.TSBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSBuscar.ToolTipText = "Generar Reporte"
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(69, 93)
        Me.TSExcel.Text = "Excel"
        Me.TSExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSExcel.ToolTipText = "Exportar información en pantalla a Excel"
        '
        'TSModificar
        '
        Me.TSModificar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSModificar.Image = Global.WindowsApplication1.My.Resources.Resources.Save_as
        Me.TSModificar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSModificar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSModificar.Name = "TSModificar"
        Me.TSModificar.Size = New System.Drawing.Size(87, 93)
        Me.TSModificar.Text = "Modificación"
        Me.TSModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSModificar.ToolTipText = "Modificar Registro"
        Me.TSModificar.Visible = False
        '
        'TSTerminarVenta
        '
        Me.TSTerminarVenta.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSTerminarVenta.Image = Global.WindowsApplication1.My.Resources.Resources._1425008430_autoship
        Me.TSTerminarVenta.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSTerminarVenta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSTerminarVenta.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSTerminarVenta.Name = "TSTerminarVenta"
        Me.TSTerminarVenta.Size = New System.Drawing.Size(141, 93)
        Me.TSTerminarVenta.Text = "Marcar como enviado"
        Me.TSTerminarVenta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSTerminarVenta.ToolTipText = "Modificar Registro"
        Me.TSTerminarVenta.Visible = False
        '
        'TSEliminar
        '
        Me.TSEliminar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSEliminar.Image = Global.WindowsApplication1.My.Resources.Resources.delete
        Me.TSEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSEliminar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSEliminar.Name = "TSEliminar"
        Me.TSEliminar.Size = New System.Drawing.Size(68, 93)
        Me.TSEliminar.Text = "Eliminar"
        Me.TSEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSEliminar.ToolTipText = "Modificar Registro"
        Me.TSEliminar.Visible = False
        '
        'TSImprimir
        '
        Me.TSImprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSImprimir.Image = Global.WindowsApplication1.My.Resources.Resources.impresora64x64
        Me.TSImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSImprimir.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSImprimir.Name = "TSImprimir"
        Me.TSImprimir.Size = New System.Drawing.Size(123, 93)
        Me.TSImprimir.Text = "Re-Imprimir Ticket"
        Me.TSImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSImprimir.ToolTipText = "Alta de Registro"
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
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'pnlExcel
        '
        Me.pnlExcel.Controls.Add(Me.Label15)
        Me.pnlExcel.Controls.Add(Me.ProgressBarAreas)
        Me.pnlExcel.Controls.Add(Me.lblPorcentaje)
        Me.pnlExcel.Location = New System.Drawing.Point(247, 258)
        Me.pnlExcel.Margin = New System.Windows.Forms.Padding(2)
        Me.pnlExcel.Name = "pnlExcel"
        Me.pnlExcel.Size = New System.Drawing.Size(380, 81)
        Me.pnlExcel.TabIndex = 468
        Me.pnlExcel.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(78, 11)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(318, 21)
        Me.Label15.TabIndex = 416
        Me.Label15.Text = "GENERANDO EXCEL.. PORFAVOR ESPERE."
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Location = New System.Drawing.Point(51, 37)
        Me.ProgressBarAreas.Margin = New System.Windows.Forms.Padding(2)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(311, 11)
        Me.ProgressBarAreas.TabIndex = 414
        Me.ProgressBarAreas.Visible = False
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(187, 50)
        Me.lblPorcentaje.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(17, 19)
        Me.lblPorcentaje.TabIndex = 415
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(3, 101)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1169, 5)
        Me.Panel2.TabIndex = 491
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(3, 93)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1172, 8)
        Me.Panel1.TabIndex = 490
        '
        'chkOcultar
        '
        Me.chkOcultar.AutoSize = True
        Me.chkOcultar.Checked = True
        Me.chkOcultar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOcultar.Location = New System.Drawing.Point(753, 134)
        Me.chkOcultar.Name = "chkOcultar"
        Me.chkOcultar.Size = New System.Drawing.Size(193, 23)
        Me.chkOcultar.TabIndex = 492
        Me.chkOcultar.Text = "Ocultar dias sin actividades"
        Me.chkOcultar.UseVisualStyleBackColor = True
        '
        'rbFechaApartado
        '
        Me.rbFechaApartado.AutoSize = True
        Me.rbFechaApartado.Checked = True
        Me.rbFechaApartado.Location = New System.Drawing.Point(752, 109)
        Me.rbFechaApartado.Name = "rbFechaApartado"
        Me.rbFechaApartado.Size = New System.Drawing.Size(161, 23)
        Me.rbFechaApartado.TabIndex = 493
        Me.rbFechaApartado.TabStop = True
        Me.rbFechaApartado.Text = "Por fecha de apartado"
        Me.rbFechaApartado.UseVisualStyleBackColor = True
        '
        'rbPorFechaEntrega
        '
        Me.rbPorFechaEntrega.AutoSize = True
        Me.rbPorFechaEntrega.Location = New System.Drawing.Point(558, 131)
        Me.rbPorFechaEntrega.Name = "rbPorFechaEntrega"
        Me.rbPorFechaEntrega.Size = New System.Drawing.Size(153, 23)
        Me.rbPorFechaEntrega.TabIndex = 494
        Me.rbPorFechaEntrega.Text = "Por fecha de entrega"
        Me.rbPorFechaEntrega.UseVisualStyleBackColor = True
        Me.rbPorFechaEntrega.Visible = False
        '
        'lblCantidadRollos
        '
        Me.lblCantidadRollos.AutoSize = True
        Me.lblCantidadRollos.BackColor = System.Drawing.Color.Gold
        Me.lblCantidadRollos.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCantidadRollos.ForeColor = System.Drawing.Color.Red
        Me.lblCantidadRollos.Location = New System.Drawing.Point(680, 109)
        Me.lblCantidadRollos.Name = "lblCantidadRollos"
        Me.lblCantidadRollos.Size = New System.Drawing.Size(0, 25)
        Me.lblCantidadRollos.TabIndex = 496
        Me.lblCantidadRollos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRollosDisponibles
        '
        Me.lblRollosDisponibles.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRollosDisponibles.ForeColor = System.Drawing.Color.Red
        Me.lblRollosDisponibles.Location = New System.Drawing.Point(552, 113)
        Me.lblRollosDisponibles.Name = "lblRollosDisponibles"
        Me.lblRollosDisponibles.Size = New System.Drawing.Size(123, 19)
        Me.lblRollosDisponibles.TabIndex = 495
        Me.lblRollosDisponibles.Text = "ROLLOS DISPONIBLES:"
        '
        'FormApartadosRollos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(947, 658)
        Me.Controls.Add(Me.lblCantidadRollos)
        Me.Controls.Add(Me.lblRollosDisponibles)
        Me.Controls.Add(Me.rbPorFechaEntrega)
        Me.Controls.Add(Me.rbFechaApartado)
        Me.Controls.Add(Me.chkOcultar)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlExcel)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.dtFinal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtInicio)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gridInformacion)
        Me.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "FormApartadosRollos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Apartados Rollos Navideños"
        CType(Me.gridInformacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.pnlExcel.ResumeLayout(False)
        Me.pnlExcel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gridInformacion As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSTerminarVenta As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlExcel As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkOcultar As System.Windows.Forms.CheckBox
    Friend WithEvents rbFechaApartado As System.Windows.Forms.RadioButton
    Friend WithEvents rbPorFechaEntrega As System.Windows.Forms.RadioButton
    Friend WithEvents lblCantidadRollos As System.Windows.Forms.Label
    Friend WithEvents lblRollosDisponibles As System.Windows.Forms.Label
End Class
