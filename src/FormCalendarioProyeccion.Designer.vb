<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCalendarioProyeccion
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
        Me.components = New System.ComponentModel.Container()
        Me.CalendarView1 = New DevComponents.DotNetBar.Schedule.CalendarView()
        Me.DateNavigator1 = New DevComponents.DotNetBar.Schedule.DateNavigator()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.PanelPendiente = New System.Windows.Forms.Panel()
        Me.gridPendientes = New System.Windows.Forms.DataGridView()
        Me.articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.venta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pbtn_cerrar = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.lblSeleccionado = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.chkAutomatico = New System.Windows.Forms.CheckBox()
        Me.PanelPendiente.SuspendLayout()
        CType(Me.gridPendientes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbtn_cerrar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CalendarView1
        '
        Me.CalendarView1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CalendarView1.ContainerControlProcessDialogKey = True
        Me.CalendarView1.Location = New System.Drawing.Point(1, 67)
        Me.CalendarView1.MultiUserTabHeight = 19
        Me.CalendarView1.Name = "CalendarView1"
        Me.CalendarView1.SelectedView = DevComponents.DotNetBar.Schedule.eCalendarView.Month
        Me.CalendarView1.Size = New System.Drawing.Size(963, 648)
        Me.CalendarView1.TabIndex = 0
        Me.CalendarView1.Text = "CalendarView1"
        Me.CalendarView1.TimeIndicator.BorderColor = System.Drawing.Color.Empty
        Me.CalendarView1.TimeIndicator.Tag = Nothing
        Me.CalendarView1.TimeSlotDuration = 30
        '
        'DateNavigator1
        '
        Me.DateNavigator1.CalendarView = Me.CalendarView1
        Me.DateNavigator1.CanvasColor = System.Drawing.SystemColors.Control
        Me.DateNavigator1.DisabledBackColor = System.Drawing.Color.Empty
        Me.DateNavigator1.Location = New System.Drawing.Point(1, 36)
        Me.DateNavigator1.Name = "DateNavigator1"
        Me.DateNavigator1.Size = New System.Drawing.Size(963, 30)
        Me.DateNavigator1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DateNavigator1.TabIndex = 1
        Me.DateNavigator1.Text = "DateNavigator1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'PanelPendiente
        '
        Me.PanelPendiente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelPendiente.BackColor = System.Drawing.Color.Transparent
        Me.PanelPendiente.BackgroundImage = Global.WindowsApplication1.My.Resources.Resources.bgazul2
        Me.PanelPendiente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelPendiente.Controls.Add(Me.gridPendientes)
        Me.PanelPendiente.Controls.Add(Me.pbtn_cerrar)
        Me.PanelPendiente.Controls.Add(Me.Label1)
        Me.PanelPendiente.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelPendiente.Location = New System.Drawing.Point(296, 109)
        Me.PanelPendiente.Name = "PanelPendiente"
        Me.PanelPendiente.Size = New System.Drawing.Size(529, 490)
        Me.PanelPendiente.TabIndex = 121
        Me.PanelPendiente.Visible = False
        '
        'gridPendientes
        '
        Me.gridPendientes.AllowUserToAddRows = False
        Me.gridPendientes.AllowUserToDeleteRows = False
        Me.gridPendientes.AllowUserToResizeColumns = False
        Me.gridPendientes.AllowUserToResizeRows = False
        Me.gridPendientes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPendientes.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridPendientes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridPendientes.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.gridPendientes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPendientes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.articulo, Me.venta})
        Me.gridPendientes.Location = New System.Drawing.Point(19, 45)
        Me.gridPendientes.MultiSelect = False
        Me.gridPendientes.Name = "gridPendientes"
        Me.gridPendientes.ReadOnly = True
        Me.gridPendientes.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.gridPendientes.RowHeadersVisible = False
        Me.gridPendientes.RowHeadersWidth = 30
        Me.gridPendientes.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.gridPendientes.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.gridPendientes.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridPendientes.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(5)
        Me.gridPendientes.RowTemplate.Height = 30
        Me.gridPendientes.RowTemplate.ReadOnly = True
        Me.gridPendientes.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPendientes.Size = New System.Drawing.Size(495, 430)
        Me.gridPendientes.TabIndex = 6
        '
        'articulo
        '
        Me.articulo.HeaderText = "ARTICULO"
        Me.articulo.Name = "articulo"
        Me.articulo.ReadOnly = True
        Me.articulo.Width = 340
        '
        'venta
        '
        Me.venta.HeaderText = "VENTA"
        Me.venta.Name = "venta"
        Me.venta.ReadOnly = True
        Me.venta.Width = 150
        '
        'pbtn_cerrar
        '
        Me.pbtn_cerrar.BackColor = System.Drawing.Color.Transparent
        Me.pbtn_cerrar.ErrorImage = Nothing
        Me.pbtn_cerrar.Image = Global.WindowsApplication1.My.Resources.Resources.cerrar24x24
        Me.pbtn_cerrar.Location = New System.Drawing.Point(487, 11)
        Me.pbtn_cerrar.Name = "pbtn_cerrar"
        Me.pbtn_cerrar.Size = New System.Drawing.Size(30, 28)
        Me.pbtn_cerrar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbtn_cerrar.TabIndex = 5
        Me.pbtn_cerrar.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Location = New System.Drawing.Point(25, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Detalles de Venta"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(32, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 20)
        Me.Label2.TabIndex = 123
        Me.Label2.Text = "Dia"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(390, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 20)
        Me.Label3.TabIndex = 124
        Me.Label3.Text = "Sucursal"
        '
        'cmbSucursal
        '
        Me.cmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSucursal.FormattingEnabled = True
        Me.cmbSucursal.Location = New System.Drawing.Point(467, 4)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(226, 28)
        Me.cmbSucursal.TabIndex = 125
        '
        'dtpFecha
        '
        Me.dtpFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFecha.Location = New System.Drawing.Point(69, 4)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(298, 26)
        Me.dtpFecha.TabIndex = 126
        '
        'lblSeleccionado
        '
        Me.lblSeleccionado.AutoSize = True
        Me.lblSeleccionado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeleccionado.Location = New System.Drawing.Point(877, 9)
        Me.lblSeleccionado.Name = "lblSeleccionado"
        Me.lblSeleccionado.Size = New System.Drawing.Size(18, 20)
        Me.lblSeleccionado.TabIndex = 127
        Me.lblSeleccionado.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(901, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 20)
        Me.Label5.TabIndex = 128
        Me.Label5.Text = "DE"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(942, 9)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(18, 20)
        Me.lblTotal.TabIndex = 129
        Me.lblTotal.Text = "0"
        '
        'chkAutomatico
        '
        Me.chkAutomatico.AutoSize = True
        Me.chkAutomatico.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutomatico.Location = New System.Drawing.Point(698, 7)
        Me.chkAutomatico.Name = "chkAutomatico"
        Me.chkAutomatico.Size = New System.Drawing.Size(162, 24)
        Me.chkAutomatico.TabIndex = 130
        Me.chkAutomatico.Text = "Pedido Autómatico"
        Me.chkAutomatico.UseVisualStyleBackColor = True
        '
        'FormCalendarioProyeccion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(969, 713)
        Me.Controls.Add(Me.chkAutomatico)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblSeleccionado)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.cmbSucursal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PanelPendiente)
        Me.Controls.Add(Me.DateNavigator1)
        Me.Controls.Add(Me.CalendarView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormCalendarioProyeccion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calendario Proyección"
        Me.PanelPendiente.ResumeLayout(False)
        Me.PanelPendiente.PerformLayout()
        CType(Me.gridPendientes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbtn_cerrar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CalendarView1 As DevComponents.DotNetBar.Schedule.CalendarView
    Friend WithEvents DateNavigator1 As DevComponents.DotNetBar.Schedule.DateNavigator
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents PanelPendiente As System.Windows.Forms.Panel
    Friend WithEvents gridPendientes As System.Windows.Forms.DataGridView
    Friend WithEvents pbtn_cerrar As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents articulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents venta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSeleccionado As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents chkAutomatico As System.Windows.Forms.CheckBox

End Class
