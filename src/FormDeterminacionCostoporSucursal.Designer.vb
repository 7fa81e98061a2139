<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDeterminacionCostoporSucursal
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDeterminacionCostoporSucursal))
        Me.DataGridCosto = New System.Windows.Forms.DataGridView()
        Me.SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.INVENTARIOINICIAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COMPRASTOTALES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TRASPASOENTRADA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TRASPASOSALIDA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.INVENTARIOFINAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.INVENTARIOCONSUMIDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VENTASTOTALES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COSTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.DateFin = New System.Windows.Forms.DateTimePicker()
        Me.DateInicio = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.ChkIva = New System.Windows.Forms.CheckBox()
        CType(Me.DataGridCosto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridCosto
        '
        Me.DataGridCosto.AllowUserToAddRows = False
        Me.DataGridCosto.AllowUserToDeleteRows = False
        Me.DataGridCosto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridCosto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SUCURSAL, Me.INVENTARIOINICIAL, Me.COMPRASTOTALES, Me.TRASPASOENTRADA, Me.TRASPASOSALIDA, Me.INVENTARIOFINAL, Me.INVENTARIOCONSUMIDO, Me.VENTASTOTALES, Me.COSTO})
        Me.DataGridCosto.Location = New System.Drawing.Point(4, 156)
        Me.DataGridCosto.Name = "DataGridCosto"
        Me.DataGridCosto.ReadOnly = True
        Me.DataGridCosto.RowHeadersVisible = False
        Me.DataGridCosto.Size = New System.Drawing.Size(1027, 431)
        Me.DataGridCosto.TabIndex = 0
        '
        'SUCURSAL
        '
        Me.SUCURSAL.DataPropertyName = "SUCURSAL"
        Me.SUCURSAL.HeaderText = "SUCURSAL"
        Me.SUCURSAL.Name = "SUCURSAL"
        Me.SUCURSAL.ReadOnly = True
        Me.SUCURSAL.Width = 200
        '
        'INVENTARIOINICIAL
        '
        Me.INVENTARIOINICIAL.DataPropertyName = "INVENTARIOINICIAL"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.INVENTARIOINICIAL.DefaultCellStyle = DataGridViewCellStyle1
        Me.INVENTARIOINICIAL.HeaderText = "INV INICIAL"
        Me.INVENTARIOINICIAL.Name = "INVENTARIOINICIAL"
        Me.INVENTARIOINICIAL.ReadOnly = True
        '
        'COMPRASTOTALES
        '
        Me.COMPRASTOTALES.DataPropertyName = "COMPRASTOTALES"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.COMPRASTOTALES.DefaultCellStyle = DataGridViewCellStyle2
        Me.COMPRASTOTALES.HeaderText = "COMPRAS"
        Me.COMPRASTOTALES.Name = "COMPRASTOTALES"
        Me.COMPRASTOTALES.ReadOnly = True
        '
        'TRASPASOENTRADA
        '
        Me.TRASPASOENTRADA.DataPropertyName = "TRASPASOENTRADA"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TRASPASOENTRADA.DefaultCellStyle = DataGridViewCellStyle3
        Me.TRASPASOENTRADA.HeaderText = "TRASP ENTRADA"
        Me.TRASPASOENTRADA.Name = "TRASPASOENTRADA"
        Me.TRASPASOENTRADA.ReadOnly = True
        '
        'TRASPASOSALIDA
        '
        Me.TRASPASOSALIDA.DataPropertyName = "TRASPASOSALIDA"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TRASPASOSALIDA.DefaultCellStyle = DataGridViewCellStyle4
        Me.TRASPASOSALIDA.HeaderText = "TRAS SALIDA"
        Me.TRASPASOSALIDA.Name = "TRASPASOSALIDA"
        Me.TRASPASOSALIDA.ReadOnly = True
        '
        'INVENTARIOFINAL
        '
        Me.INVENTARIOFINAL.DataPropertyName = "INVENTARIOFINAL"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.INVENTARIOFINAL.DefaultCellStyle = DataGridViewCellStyle5
        Me.INVENTARIOFINAL.HeaderText = "INV FINAL"
        Me.INVENTARIOFINAL.Name = "INVENTARIOFINAL"
        Me.INVENTARIOFINAL.ReadOnly = True
        '
        'INVENTARIOCONSUMIDO
        '
        Me.INVENTARIOCONSUMIDO.DataPropertyName = "INVENTARIOCONSUMIDO"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.INVENTARIOCONSUMIDO.DefaultCellStyle = DataGridViewCellStyle6
        Me.INVENTARIOCONSUMIDO.HeaderText = "INV CONSUMIDO"
        Me.INVENTARIOCONSUMIDO.Name = "INVENTARIOCONSUMIDO"
        Me.INVENTARIOCONSUMIDO.ReadOnly = True
        '
        'VENTASTOTALES
        '
        Me.VENTASTOTALES.DataPropertyName = "VENTASTOTALES"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VENTASTOTALES.DefaultCellStyle = DataGridViewCellStyle7
        Me.VENTASTOTALES.HeaderText = "VENTAS TOTALES"
        Me.VENTASTOTALES.Name = "VENTASTOTALES"
        Me.VENTASTOTALES.ReadOnly = True
        '
        'COSTO
        '
        Me.COSTO.DataPropertyName = "COSTO"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.COSTO.DefaultCellStyle = DataGridViewCellStyle8
        Me.COSTO.HeaderText = "COSTO (%)"
        Me.COSTO.Name = "COSTO"
        Me.COSTO.ReadOnly = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(1, 110)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1030, 5)
        Me.Panel2.TabIndex = 155
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-5, 98)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1033, 14)
        Me.Panel1.TabIndex = 154
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-8, 1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1010, 110)
        Me.ToolStrip.TabIndex = 153
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(69, 107)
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
        Me.TSSalir.Size = New System.Drawing.Size(68, 107)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'DateFin
        '
        Me.DateFin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFin.Location = New System.Drawing.Point(491, 121)
        Me.DateFin.Name = "DateFin"
        Me.DateFin.Size = New System.Drawing.Size(295, 29)
        Me.DateFin.TabIndex = 161
        '
        'DateInicio
        '
        Me.DateInicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateInicio.Location = New System.Drawing.Point(106, 121)
        Me.DateInicio.Name = "DateInicio"
        Me.DateInicio.Size = New System.Drawing.Size(298, 29)
        Me.DateInicio.TabIndex = 160
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 21)
        Me.Label1.TabIndex = 162
        Me.Label1.Text = "Inicio Periodo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(408, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 21)
        Me.Label2.TabIndex = 163
        Me.Label2.Text = "Fin Periodo"
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(798, 115)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(89, 40)
        Me.btnBuscar.TabIndex = 183
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(899, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 184
        Me.PictureBox2.TabStop = False
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(23, 595)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(13, 13)
        Me.lblPorcentaje.TabIndex = 186
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarAreas.Location = New System.Drawing.Point(47, 593)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(888, 15)
        Me.ProgressBarAreas.TabIndex = 185
        Me.ProgressBarAreas.Visible = False
        '
        'ChkIva
        '
        Me.ChkIva.AutoSize = True
        Me.ChkIva.Location = New System.Drawing.Point(912, 138)
        Me.ChkIva.Name = "ChkIva"
        Me.ChkIva.Size = New System.Drawing.Size(61, 17)
        Me.ChkIva.TabIndex = 187
        Me.ChkIva.Text = "Sin IVA"
        Me.ChkIva.UseVisualStyleBackColor = True
        '
        'FormDeterminacionCostoporSucursal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1030, 615)
        Me.ControlBox = False
        Me.Controls.Add(Me.ChkIva)
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarAreas)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.DateFin)
        Me.Controls.Add(Me.DateInicio)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DataGridCosto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormDeterminacionCostoporSucursal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Determinación de Costo por Sucursal"
        CType(Me.DataGridCosto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridCosto As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents DateFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents ChkIva As System.Windows.Forms.CheckBox
    Friend WithEvents SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents INVENTARIOINICIAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COMPRASTOTALES As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TRASPASOENTRADA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TRASPASOSALIDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents INVENTARIOFINAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents INVENTARIOCONSUMIDO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VENTASTOTALES As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COSTO As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
