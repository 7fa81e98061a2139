<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReporteAnticiposRollos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormReporteAnticiposRollos))
        Me.gridEspecifico = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSBuscar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.dtFechaFinal = New System.Windows.Forms.DateTimePicker()
        Me.dtFechaInicio = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pnlExcel = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.chkEfectivo = New System.Windows.Forms.CheckBox()
        Me.chkTarjeta = New System.Windows.Forms.CheckBox()
        Me.chkEfectivoTarjeta = New System.Windows.Forms.CheckBox()
        Me.chkOxxo = New System.Windows.Forms.CheckBox()
        Me.rbEventos = New System.Windows.Forms.RadioButton()
        Me.rbRollos = New System.Windows.Forms.RadioButton()
        CType(Me.gridEspecifico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.pnlExcel.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridEspecifico
        '
        Me.gridEspecifico.AllowUserToAddRows = False
        Me.gridEspecifico.AllowUserToDeleteRows = False
        Me.gridEspecifico.AllowUserToResizeColumns = False
        Me.gridEspecifico.AllowUserToResizeRows = False
        Me.gridEspecifico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridEspecifico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridEspecifico.Location = New System.Drawing.Point(8, 174)
        Me.gridEspecifico.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.gridEspecifico.Name = "gridEspecifico"
        Me.gridEspecifico.ReadOnly = True
        Me.gridEspecifico.RowHeadersVisible = False
        Me.gridEspecifico.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridEspecifico.Size = New System.Drawing.Size(1097, 452)
        Me.gridEspecifico.TabIndex = 471
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(3, 98)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1169, 5)
        Me.Panel2.TabIndex = 489
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(3, 90)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1172, 8)
        Me.Panel1.TabIndex = 488
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBuscar, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(1, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1108, 95)
        Me.ToolStrip.TabIndex = 487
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
        Me.TSBuscar.Size = New System.Drawing.Size(78, 92)
        Me.TSBuscar.Text = "Buscar - F1"
        Me.TSBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSBuscar.ToolTipText = "Buscar Información del Reporte de Tiempos"
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(69, 92)
        Me.TSExcel.Text = "Excel"
        Me.TSExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSExcel.ToolTipText = "Exportar información en pantalla a Excel"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = Global.WindowsApplication1.My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 92)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'dtFechaFinal
        '
        Me.dtFechaFinal.Location = New System.Drawing.Point(325, 132)
        Me.dtFechaFinal.Name = "dtFechaFinal"
        Me.dtFechaFinal.Size = New System.Drawing.Size(298, 29)
        Me.dtFechaFinal.TabIndex = 492
        '
        'dtFechaInicio
        '
        Me.dtFechaInicio.Location = New System.Drawing.Point(12, 132)
        Me.dtFechaInicio.Name = "dtFechaInicio"
        Me.dtFechaInicio.Size = New System.Drawing.Size(298, 29)
        Me.dtFechaInicio.TabIndex = 490
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(326, 108)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(99, 21)
        Me.Label12.TabIndex = 493
        Me.Label12.Text = "Fecha Final:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 108)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 21)
        Me.Label13.TabIndex = 491
        Me.Label13.Text = "Fecha Inicio:"
        '
        'pnlExcel
        '
        Me.pnlExcel.Controls.Add(Me.Label1)
        Me.pnlExcel.Controls.Add(Me.lblPorcentaje)
        Me.pnlExcel.Controls.Add(Me.ProgressBarAreas)
        Me.pnlExcel.Location = New System.Drawing.Point(40, 243)
        Me.pnlExcel.Name = "pnlExcel"
        Me.pnlExcel.Size = New System.Drawing.Size(505, 146)
        Me.pnlExcel.TabIndex = 494
        Me.pnlExcel.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(495, 21)
        Me.Label1.TabIndex = 174
        Me.Label1.Text = "CONVIRTIENDO LA INFORMACION A EXCEL...PORFAVOR ESPERE."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(247, 73)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(19, 21)
        Me.lblPorcentaje.TabIndex = 173
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarAreas.Location = New System.Drawing.Point(41, 97)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(450, 15)
        Me.ProgressBarAreas.TabIndex = 172
        Me.ProgressBarAreas.Visible = False
        '
        'chkEfectivo
        '
        Me.chkEfectivo.AutoSize = True
        Me.chkEfectivo.Checked = True
        Me.chkEfectivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEfectivo.Location = New System.Drawing.Point(752, 112)
        Me.chkEfectivo.Name = "chkEfectivo"
        Me.chkEfectivo.Size = New System.Drawing.Size(150, 25)
        Me.chkEfectivo.TabIndex = 495
        Me.chkEfectivo.Text = "Pago con efectivo"
        Me.chkEfectivo.UseVisualStyleBackColor = True
        '
        'chkTarjeta
        '
        Me.chkTarjeta.AutoSize = True
        Me.chkTarjeta.Checked = True
        Me.chkTarjeta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTarjeta.Location = New System.Drawing.Point(752, 137)
        Me.chkTarjeta.Name = "chkTarjeta"
        Me.chkTarjeta.Size = New System.Drawing.Size(140, 25)
        Me.chkTarjeta.TabIndex = 496
        Me.chkTarjeta.Text = "Pago con tarjeta"
        Me.chkTarjeta.UseVisualStyleBackColor = True
        '
        'chkEfectivoTarjeta
        '
        Me.chkEfectivoTarjeta.AutoSize = True
        Me.chkEfectivoTarjeta.Checked = True
        Me.chkEfectivoTarjeta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEfectivoTarjeta.Location = New System.Drawing.Point(908, 114)
        Me.chkEfectivoTarjeta.Name = "chkEfectivoTarjeta"
        Me.chkEfectivoTarjeta.Size = New System.Drawing.Size(134, 25)
        Me.chkEfectivoTarjeta.TabIndex = 497
        Me.chkEfectivoTarjeta.Text = "Efectivo/Tarjeta"
        Me.chkEfectivoTarjeta.UseVisualStyleBackColor = True
        '
        'chkOxxo
        '
        Me.chkOxxo.AutoSize = True
        Me.chkOxxo.Checked = True
        Me.chkOxxo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOxxo.Location = New System.Drawing.Point(908, 137)
        Me.chkOxxo.Name = "chkOxxo"
        Me.chkOxxo.Size = New System.Drawing.Size(122, 25)
        Me.chkOxxo.TabIndex = 498
        Me.chkOxxo.Text = "Efectivo Oxxo"
        Me.chkOxxo.UseVisualStyleBackColor = True
        '
        'rbEventos
        '
        Me.rbEventos.AutoSize = True
        Me.rbEventos.Checked = True
        Me.rbEventos.Location = New System.Drawing.Point(648, 111)
        Me.rbEventos.Name = "rbEventos"
        Me.rbEventos.Size = New System.Drawing.Size(82, 25)
        Me.rbEventos.TabIndex = 499
        Me.rbEventos.TabStop = True
        Me.rbEventos.Text = "Eventos"
        Me.rbEventos.UseVisualStyleBackColor = True
        '
        'rbRollos
        '
        Me.rbRollos.AutoSize = True
        Me.rbRollos.Location = New System.Drawing.Point(648, 141)
        Me.rbRollos.Name = "rbRollos"
        Me.rbRollos.Size = New System.Drawing.Size(71, 25)
        Me.rbRollos.TabIndex = 500
        Me.rbRollos.Text = "Rollos"
        Me.rbRollos.UseVisualStyleBackColor = True
        '
        'FormReporteAnticiposRollos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1110, 630)
        Me.Controls.Add(Me.rbRollos)
        Me.Controls.Add(Me.rbEventos)
        Me.Controls.Add(Me.chkOxxo)
        Me.Controls.Add(Me.chkEfectivoTarjeta)
        Me.Controls.Add(Me.chkTarjeta)
        Me.Controls.Add(Me.chkEfectivo)
        Me.Controls.Add(Me.pnlExcel)
        Me.Controls.Add(Me.dtFechaFinal)
        Me.Controls.Add(Me.dtFechaInicio)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.gridEspecifico)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FormReporteAnticiposRollos"
        Me.Text = "Reporte de Anticipos"
        CType(Me.gridEspecifico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.pnlExcel.ResumeLayout(False)
        Me.pnlExcel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gridEspecifico As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtFechaFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtFechaInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents pnlExcel As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents chkEfectivo As System.Windows.Forms.CheckBox
    Friend WithEvents chkTarjeta As System.Windows.Forms.CheckBox
    Friend WithEvents chkEfectivoTarjeta As System.Windows.Forms.CheckBox
    Friend WithEvents chkOxxo As System.Windows.Forms.CheckBox
    Friend WithEvents rbEventos As System.Windows.Forms.RadioButton
    Friend WithEvents rbRollos As System.Windows.Forms.RadioButton
End Class
