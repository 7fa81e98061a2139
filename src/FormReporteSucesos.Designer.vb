<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReporteSucesos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormReporteSucesos))
        Me.GroupFiltros = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboMotivo = New System.Windows.Forms.ComboBox()
        Me.comboSistema = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dtpFin = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpInicio = New System.Windows.Forms.DateTimePicker()
        Me.chkTodos = New System.Windows.Forms.CheckBox()
        Me.comboCriterio = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.comboSucursal = New System.Windows.Forms.ComboBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSGenerar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSExportar = New System.Windows.Forms.ToolStripButton()
        Me.TSCorreo = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvSucesos = New System.Windows.Forms.DataGridView()
        Me.SUCURSAL_AREA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SISTEMA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCESO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.USUARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MOTIVO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DETALLES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FECHA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.GroupFiltros.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.dgvSucesos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupFiltros
        '
        Me.GroupFiltros.Controls.Add(Me.Label6)
        Me.GroupFiltros.Controls.Add(Me.Label2)
        Me.GroupFiltros.Controls.Add(Me.ComboMotivo)
        Me.GroupFiltros.Controls.Add(Me.comboSistema)
        Me.GroupFiltros.Controls.Add(Me.Panel1)
        Me.GroupFiltros.Controls.Add(Me.chkTodos)
        Me.GroupFiltros.Controls.Add(Me.comboCriterio)
        Me.GroupFiltros.Controls.Add(Me.Label3)
        Me.GroupFiltros.Controls.Add(Me.Label1)
        Me.GroupFiltros.Controls.Add(Me.comboSucursal)
        Me.GroupFiltros.Location = New System.Drawing.Point(12, 101)
        Me.GroupFiltros.Name = "GroupFiltros"
        Me.GroupFiltros.Size = New System.Drawing.Size(1055, 123)
        Me.GroupFiltros.TabIndex = 0
        Me.GroupFiltros.TabStop = False
        Me.GroupFiltros.Text = "Filtros"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(526, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 20)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Tipo de Suceso"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(571, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Sistema"
        '
        'ComboMotivo
        '
        Me.ComboMotivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMotivo.FormattingEnabled = True
        Me.ComboMotivo.Location = New System.Drawing.Point(645, 88)
        Me.ComboMotivo.Name = "ComboMotivo"
        Me.ComboMotivo.Size = New System.Drawing.Size(404, 28)
        Me.ComboMotivo.TabIndex = 11
        '
        'comboSistema
        '
        Me.comboSistema.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboSistema.FormattingEnabled = True
        Me.comboSistema.Location = New System.Drawing.Point(645, 56)
        Me.comboSistema.Name = "comboSistema"
        Me.comboSistema.Size = New System.Drawing.Size(404, 28)
        Me.comboSistema.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dtpFin)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.dtpInicio)
        Me.Panel1.Location = New System.Drawing.Point(48, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(715, 34)
        Me.Panel1.TabIndex = 1
        '
        'dtpFin
        '
        Me.dtpFin.Location = New System.Drawing.Point(409, 4)
        Me.dtpFin.Name = "dtpFin"
        Me.dtpFin.Size = New System.Drawing.Size(300, 26)
        Me.dtpFin.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(383, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Al"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Del"
        '
        'dtpInicio
        '
        Me.dtpInicio.Location = New System.Drawing.Point(74, 4)
        Me.dtpInicio.Name = "dtpInicio"
        Me.dtpInicio.Size = New System.Drawing.Size(304, 26)
        Me.dtpInicio.TabIndex = 7
        '
        'chkTodos
        '
        Me.chkTodos.AutoSize = True
        Me.chkTodos.Location = New System.Drawing.Point(768, 25)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(114, 24)
        Me.chkTodos.TabIndex = 10
        Me.chkTodos.Text = "Incluir todos"
        Me.chkTodos.UseVisualStyleBackColor = True
        '
        'comboCriterio
        '
        Me.comboCriterio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboCriterio.FormattingEnabled = True
        Me.comboCriterio.Location = New System.Drawing.Point(121, 88)
        Me.comboCriterio.Name = "comboCriterio"
        Me.comboCriterio.Size = New System.Drawing.Size(404, 28)
        Me.comboCriterio.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(53, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 20)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Criterio"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Sucursal/Area"
        '
        'comboSucursal
        '
        Me.comboSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboSucursal.FormattingEnabled = True
        Me.comboSucursal.Location = New System.Drawing.Point(121, 57)
        Me.comboSucursal.Name = "comboSucursal"
        Me.comboSucursal.Size = New System.Drawing.Size(404, 28)
        Me.comboSucursal.TabIndex = 0
        '
        'ToolStrip
        '
        Me.ToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSGenerar, Me.ToolStripSeparator1, Me.TSExportar, Me.TSCorreo, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1373, 96)
        Me.ToolStrip.TabIndex = 10
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSGenerar
        '
        Me.TSGenerar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGenerar.Image = My.Resources.Resources.generar64x64
        Me.TSGenerar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGenerar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGenerar.Name = "TSGenerar"
        Me.TSGenerar.Size = New System.Drawing.Size(68, 93)
        Me.TSGenerar.Text = "Generar"
        Me.TSGenerar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGenerar.ToolTipText = "Realizar Ventas"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 96)
        '
        'TSExportar
        '
        Me.TSExportar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExportar.Image = My.Resources.Resources.icon_excel_0
        Me.TSExportar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExportar.Name = "TSExportar"
        Me.TSExportar.Size = New System.Drawing.Size(69, 93)
        Me.TSExportar.Text = "Exportar"
        Me.TSExportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSExportar.ToolTipText = "Consulta de Puntos"
        '
        'TSCorreo
        '
        Me.TSCorreo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSCorreo.Image = My.Resources.Resources.enviar
        Me.TSCorreo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSCorreo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCorreo.Name = "TSCorreo"
        Me.TSCorreo.Size = New System.Drawing.Size(118, 93)
        Me.TSCorreo.Text = "Enviar por Correo"
        Me.TSCorreo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSCorreo.ToolTipText = "Verificar tiempos de Venta"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = CType(resources.GetObject("TSSalir.Image"), System.Drawing.Image)
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 93)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir del Sistema"
        '
        'dgvSucesos
        '
        Me.dgvSucesos.AllowUserToAddRows = False
        Me.dgvSucesos.AllowUserToDeleteRows = False
        Me.dgvSucesos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvSucesos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSucesos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SUCURSAL_AREA, Me.SISTEMA, Me.SUCESO, Me.USUARIO, Me.MOTIVO, Me.DETALLES, Me.FECHA})
        Me.dgvSucesos.Location = New System.Drawing.Point(12, 230)
        Me.dgvSucesos.Name = "dgvSucesos"
        Me.dgvSucesos.ReadOnly = True
        Me.dgvSucesos.RowHeadersVisible = False
        Me.dgvSucesos.Size = New System.Drawing.Size(1353, 387)
        Me.dgvSucesos.TabIndex = 11
        '
        'SUCURSAL_AREA
        '
        Me.SUCURSAL_AREA.DataPropertyName = "SUCURSAL_AREA"
        Me.SUCURSAL_AREA.HeaderText = "SUCURSAL/AREA"
        Me.SUCURSAL_AREA.Name = "SUCURSAL_AREA"
        Me.SUCURSAL_AREA.ReadOnly = True
        Me.SUCURSAL_AREA.Width = 200
        '
        'SISTEMA
        '
        Me.SISTEMA.DataPropertyName = "SISTEMA"
        Me.SISTEMA.HeaderText = "SISTEMA"
        Me.SISTEMA.Name = "SISTEMA"
        Me.SISTEMA.ReadOnly = True
        Me.SISTEMA.Width = 170
        '
        'SUCESO
        '
        Me.SUCESO.DataPropertyName = "SUCESO"
        Me.SUCESO.HeaderText = "SUCESO"
        Me.SUCESO.Name = "SUCESO"
        Me.SUCESO.ReadOnly = True
        Me.SUCESO.Width = 250
        '
        'USUARIO
        '
        Me.USUARIO.DataPropertyName = "USUARIO"
        Me.USUARIO.HeaderText = "USUARIO"
        Me.USUARIO.Name = "USUARIO"
        Me.USUARIO.ReadOnly = True
        Me.USUARIO.Width = 150
        '
        'MOTIVO
        '
        Me.MOTIVO.DataPropertyName = "MOTIVO"
        Me.MOTIVO.HeaderText = "MOTIVO"
        Me.MOTIVO.Name = "MOTIVO"
        Me.MOTIVO.ReadOnly = True
        Me.MOTIVO.Width = 250
        '
        'DETALLES
        '
        Me.DETALLES.DataPropertyName = "DETALLES"
        Me.DETALLES.HeaderText = "DETALLES"
        Me.DETALLES.Name = "DETALLES"
        Me.DETALLES.ReadOnly = True
        Me.DETALLES.Width = 300
        '
        'FECHA
        '
        Me.FECHA.DataPropertyName = "FECHA"
        Me.FECHA.HeaderText = "FECHA"
        Me.FECHA.Name = "FECHA"
        Me.FECHA.ReadOnly = True
        Me.FECHA.Width = 200
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(10, 623)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(18, 20)
        Me.lblPorcentaje.TabIndex = 189
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Location = New System.Drawing.Point(34, 627)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(1331, 13)
        Me.ProgressBarAreas.TabIndex = 188
        Me.ProgressBarAreas.Visible = False
        '
        'FormReporteSucesos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1373, 627)
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarAreas)
        Me.Controls.Add(Me.dgvSucesos)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.GroupFiltros)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "FormReporteSucesos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte de Sucesos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupFiltros.ResumeLayout(False)
        Me.GroupFiltros.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.dgvSucesos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupFiltros As System.Windows.Forms.GroupBox
    Friend WithEvents dtpFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents comboCriterio As System.Windows.Forms.ComboBox
    Friend WithEvents comboSistema As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkTodos As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboMotivo As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSGenerar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSCorreo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvSucesos As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SUCURSAL_AREA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SISTEMA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCESO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents USUARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MOTIVO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DETALLES As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FECHA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
End Class
