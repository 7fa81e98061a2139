<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReporteMovimientodeCuentas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormReporteMovimientodeCuentas))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.DataGridMovimientos = New System.Windows.Forms.DataGridView()
        Me.FECHA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BANCO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CUENTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEPOSITO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ABONO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CARGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SALDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OBSERVACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateInicio = New System.Windows.Forms.DateTimePicker()
        Me.DateFin = New System.Windows.Forms.DateTimePicker()
        Me.ComboCuenta = New System.Windows.Forms.ComboBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckCuenta = New System.Windows.Forms.CheckBox()
        Me.DataGridConcentrado = New System.Windows.Forms.DataGridView()
        Me.FECHA2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BANCO2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CUENTA2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.INICIAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ENTRADA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SALIDA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FINAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckConcentrado = New System.Windows.Forms.CheckBox()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.chkCorte = New System.Windows.Forms.CheckBox()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridMovimientos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridConcentrado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-1, 93)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1173, 13)
        Me.Panel1.TabIndex = 152
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(1040, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 154
        Me.PictureBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-1, 105)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1173, 5)
        Me.Panel2.TabIndex = 153
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-4, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1173, 96)
        Me.ToolStrip.TabIndex = 151
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(69, 93)
        Me.TSExcel.Text = "Excel"
        Me.TSExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSExcel.ToolTipText = "Exportar información en pantalla a Excel"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 93)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'DataGridMovimientos
        '
        Me.DataGridMovimientos.AllowUserToAddRows = False
        Me.DataGridMovimientos.AllowUserToDeleteRows = False
        Me.DataGridMovimientos.AllowUserToResizeRows = False
        Me.DataGridMovimientos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridMovimientos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridMovimientos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridMovimientos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FECHA, Me.BANCO, Me.CUENTA, Me.DEPOSITO, Me.ABONO, Me.CARGO, Me.SALDO, Me.OBSERVACION})
        Me.DataGridMovimientos.Location = New System.Drawing.Point(1, 186)
        Me.DataGridMovimientos.Name = "DataGridMovimientos"
        Me.DataGridMovimientos.ReadOnly = True
        Me.DataGridMovimientos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        Me.DataGridMovimientos.RowHeadersVisible = False
        Me.DataGridMovimientos.RowTemplate.DividerHeight = 1
        Me.DataGridMovimientos.RowTemplate.Height = 30
        Me.DataGridMovimientos.Size = New System.Drawing.Size(1165, 493)
        Me.DataGridMovimientos.TabIndex = 155
        '
        'FECHA
        '
        Me.FECHA.HeaderText = "FECHA"
        Me.FECHA.Name = "FECHA"
        Me.FECHA.ReadOnly = True
        Me.FECHA.Width = 180
        '
        'BANCO
        '
        Me.BANCO.HeaderText = "BANCO"
        Me.BANCO.Name = "BANCO"
        Me.BANCO.ReadOnly = True
        Me.BANCO.Visible = False
        Me.BANCO.Width = 180
        '
        'CUENTA
        '
        Me.CUENTA.HeaderText = "CUENTA ORIGEN"
        Me.CUENTA.Name = "CUENTA"
        Me.CUENTA.ReadOnly = True
        Me.CUENTA.Width = 200
        '
        'DEPOSITO
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DEPOSITO.DefaultCellStyle = DataGridViewCellStyle3
        Me.DEPOSITO.HeaderText = "CUENTA DESTINO"
        Me.DEPOSITO.Name = "DEPOSITO"
        Me.DEPOSITO.ReadOnly = True
        Me.DEPOSITO.Width = 200
        '
        'ABONO
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.Format = "N2"
        DataGridViewCellStyle29.NullValue = Nothing
        Me.ABONO.DefaultCellStyle = DataGridViewCellStyle29
        Me.ABONO.HeaderText = "ABONO"
        Me.ABONO.Name = "ABONO"
        Me.ABONO.ReadOnly = True
        Me.ABONO.Width = 115
        '
        'CARGO
        '
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.Format = "N2"
        DataGridViewCellStyle30.NullValue = Nothing
        Me.CARGO.DefaultCellStyle = DataGridViewCellStyle30
        Me.CARGO.HeaderText = "CARGO"
        Me.CARGO.Name = "CARGO"
        Me.CARGO.ReadOnly = True
        Me.CARGO.Width = 115
        '
        'SALDO
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.Format = "N2"
        DataGridViewCellStyle31.NullValue = Nothing
        Me.SALDO.DefaultCellStyle = DataGridViewCellStyle31
        Me.SALDO.HeaderText = "SALDO"
        Me.SALDO.Name = "SALDO"
        Me.SALDO.ReadOnly = True
        Me.SALDO.Width = 115
        '
        'OBSERVACION
        '
        Me.OBSERVACION.HeaderText = "OBSERVACION"
        Me.OBSERVACION.Name = "OBSERVACION"
        Me.OBSERVACION.ReadOnly = True
        Me.OBSERVACION.Width = 250
        '
        'DateInicio
        '
        Me.DateInicio.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateInicio.Location = New System.Drawing.Point(160, 120)
        Me.DateInicio.Name = "DateInicio"
        Me.DateInicio.Size = New System.Drawing.Size(268, 27)
        Me.DateInicio.TabIndex = 156
        '
        'DateFin
        '
        Me.DateFin.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFin.Location = New System.Drawing.Point(448, 119)
        Me.DateFin.Name = "DateFin"
        Me.DateFin.Size = New System.Drawing.Size(272, 27)
        Me.DateFin.TabIndex = 157
        '
        'ComboCuenta
        '
        Me.ComboCuenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCuenta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboCuenta.FormattingEnabled = True
        Me.ComboCuenta.Location = New System.Drawing.Point(726, 118)
        Me.ComboCuenta.Name = "ComboCuenta"
        Me.ComboCuenta.Size = New System.Drawing.Size(213, 29)
        Me.ComboCuenta.TabIndex = 158
        '
        'btnBuscar
        '
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(1059, 112)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(97, 36)
        Me.btnBuscar.TabIndex = 159
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(132, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 20)
        Me.Label1.TabIndex = 160
        Me.Label1.Text = "De"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(433, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 20)
        Me.Label2.TabIndex = 161
        Me.Label2.Text = "a"
        '
        'CheckCuenta
        '
        Me.CheckCuenta.AutoSize = True
        Me.CheckCuenta.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckCuenta.Location = New System.Drawing.Point(742, 120)
        Me.CheckCuenta.Name = "CheckCuenta"
        Me.CheckCuenta.Size = New System.Drawing.Size(74, 24)
        Me.CheckCuenta.TabIndex = 162
        Me.CheckCuenta.Text = "Cuenta"
        Me.CheckCuenta.UseVisualStyleBackColor = True
        Me.CheckCuenta.Visible = False
        '
        'DataGridConcentrado
        '
        Me.DataGridConcentrado.AllowUserToAddRows = False
        Me.DataGridConcentrado.AllowUserToDeleteRows = False
        Me.DataGridConcentrado.AllowUserToResizeRows = False
        Me.DataGridConcentrado.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridConcentrado.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridConcentrado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridConcentrado.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FECHA2, Me.BANCO2, Me.CUENTA2, Me.INICIAL, Me.ENTRADA, Me.SALIDA, Me.FINAL})
        Me.DataGridConcentrado.Location = New System.Drawing.Point(1, 186)
        Me.DataGridConcentrado.Name = "DataGridConcentrado"
        Me.DataGridConcentrado.ReadOnly = True
        Me.DataGridConcentrado.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        Me.DataGridConcentrado.RowHeadersVisible = False
        Me.DataGridConcentrado.RowTemplate.Height = 30
        Me.DataGridConcentrado.Size = New System.Drawing.Size(1165, 493)
        Me.DataGridConcentrado.TabIndex = 163
        '
        'FECHA2
        '
        Me.FECHA2.HeaderText = "FECHA"
        Me.FECHA2.Name = "FECHA2"
        Me.FECHA2.ReadOnly = True
        Me.FECHA2.Width = 250
        '
        'BANCO2
        '
        Me.BANCO2.HeaderText = "BANCO"
        Me.BANCO2.Name = "BANCO2"
        Me.BANCO2.ReadOnly = True
        Me.BANCO2.Width = 200
        '
        'CUENTA2
        '
        Me.CUENTA2.HeaderText = "CUENTA ORIGEN"
        Me.CUENTA2.Name = "CUENTA2"
        Me.CUENTA2.ReadOnly = True
        Me.CUENTA2.Width = 180
        '
        'INICIAL
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "N2"
        DataGridViewCellStyle32.NullValue = Nothing
        Me.INICIAL.DefaultCellStyle = DataGridViewCellStyle32
        Me.INICIAL.HeaderText = "SALDO INICIAL"
        Me.INICIAL.Name = "INICIAL"
        Me.INICIAL.ReadOnly = True
        '
        'ENTRADA
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.Format = "N2"
        DataGridViewCellStyle33.NullValue = Nothing
        Me.ENTRADA.DefaultCellStyle = DataGridViewCellStyle33
        Me.ENTRADA.HeaderText = "ENTRADA"
        Me.ENTRADA.Name = "ENTRADA"
        Me.ENTRADA.ReadOnly = True
        Me.ENTRADA.Width = 115
        '
        'SALIDA
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.Format = "N2"
        DataGridViewCellStyle34.NullValue = Nothing
        Me.SALIDA.DefaultCellStyle = DataGridViewCellStyle34
        Me.SALIDA.HeaderText = "SALIDA"
        Me.SALIDA.Name = "SALIDA"
        Me.SALIDA.ReadOnly = True
        Me.SALIDA.Width = 150
        '
        'FINAL
        '
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.NullValue = Nothing
        Me.FINAL.DefaultCellStyle = DataGridViewCellStyle35
        Me.FINAL.HeaderText = "SALDO FINAL"
        Me.FINAL.Name = "FINAL"
        Me.FINAL.ReadOnly = True
        Me.FINAL.Width = 150
        '
        'CheckConcentrado
        '
        Me.CheckConcentrado.AutoSize = True
        Me.CheckConcentrado.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckConcentrado.Location = New System.Drawing.Point(9, 122)
        Me.CheckConcentrado.Name = "CheckConcentrado"
        Me.CheckConcentrado.Size = New System.Drawing.Size(127, 25)
        Me.CheckConcentrado.TabIndex = 165
        Me.CheckConcentrado.Text = "Concentrado"
        Me.CheckConcentrado.UseVisualStyleBackColor = True
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(36, 688)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(13, 13)
        Me.lblPorcentaje.TabIndex = 167
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Location = New System.Drawing.Point(60, 688)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(563, 13)
        Me.ProgressBarAreas.TabIndex = 166
        Me.ProgressBarAreas.Visible = False
        '
        'chkCorte
        '
        Me.chkCorte.AutoSize = True
        Me.chkCorte.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCorte.Location = New System.Drawing.Point(9, 153)
        Me.chkCorte.Name = "chkCorte"
        Me.chkCorte.Size = New System.Drawing.Size(261, 25)
        Me.chkCorte.TabIndex = 168
        Me.chkCorte.Text = "Mostrar Movimientos en Corte"
        Me.chkCorte.UseVisualStyleBackColor = True
        '
        'FormReporteMovimientodeCuentas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1166, 696)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkCorte)
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarAreas)
        Me.Controls.Add(Me.CheckConcentrado)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.ComboCuenta)
        Me.Controls.Add(Me.DateFin)
        Me.Controls.Add(Me.DateInicio)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.CheckCuenta)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DataGridMovimientos)
        Me.Controls.Add(Me.DataGridConcentrado)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormReporteMovimientodeCuentas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte de Movimiento de Cuentas"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridMovimientos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridConcentrado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridMovimientos As System.Windows.Forms.DataGridView
    Friend WithEvents DateInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboCuenta As System.Windows.Forms.ComboBox
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckCuenta As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridConcentrado As System.Windows.Forms.DataGridView
    Friend WithEvents CheckConcentrado As System.Windows.Forms.CheckBox
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents FECHA2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BANCO2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CUENTA2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents INICIAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ENTRADA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SALIDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FINAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FECHA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BANCO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CUENTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEPOSITO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ABONO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CARGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SALDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OBSERVACION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkCorte As System.Windows.Forms.CheckBox
End Class
