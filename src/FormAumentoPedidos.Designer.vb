<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAumentoPedidos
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btn_clean = New System.Windows.Forms.Button()
        Me.txtIdFestivo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtpFecha_Inicio = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rdb_General = New System.Windows.Forms.RadioButton()
        Me.rdb_Articulo = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gpb_Articulo = New System.Windows.Forms.GroupBox()
        Me.comboZona = New System.Windows.Forms.ComboBox()
        Me.combo = New System.Windows.Forms.Label()
        Me.cmb_TipoAumento = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboTipoArticulo = New System.Windows.Forms.ComboBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvArticulos = New System.Windows.Forms.DataGridView()
        Me.id_articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.aumento_porcentaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.aumento_cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.dtpFecha_Fin = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel4.SuspendLayout()
        Me.gpb_Articulo.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.dgvArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.dtpFecha_Fin)
        Me.Panel4.Controls.Add(Me.btn_clean)
        Me.Panel4.Controls.Add(Me.txtIdFestivo)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.dtpFecha_Inicio)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Location = New System.Drawing.Point(10, 100)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(702, 82)
        Me.Panel4.TabIndex = 146
        '
        'btn_clean
        '
        Me.btn_clean.Image = My.Resources.Resources.limpiar_icon2_fw
        Me.btn_clean.Location = New System.Drawing.Point(190, 8)
        Me.btn_clean.Name = "btn_clean"
        Me.btn_clean.Size = New System.Drawing.Size(45, 31)
        Me.btn_clean.TabIndex = 144
        Me.btn_clean.UseVisualStyleBackColor = True
        '
        'txtIdFestivo
        '
        Me.txtIdFestivo.AccessibleName = ""
        Me.txtIdFestivo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdFestivo.Enabled = False
        Me.txtIdFestivo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIdFestivo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIdFestivo.Location = New System.Drawing.Point(56, 9)
        Me.txtIdFestivo.Name = "txtIdFestivo"
        Me.txtIdFestivo.Size = New System.Drawing.Size(130, 29)
        Me.txtIdFestivo.TabIndex = 143
        Me.txtIdFestivo.Tag = "Nombre"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 21)
        Me.Label8.TabIndex = 142
        Me.Label8.Text = "Folio"
        '
        'dtpFecha_Inicio
        '
        Me.dtpFecha_Inicio.CalendarFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFecha_Inicio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFecha_Inicio.Location = New System.Drawing.Point(40, 46)
        Me.dtpFecha_Inicio.Name = "dtpFecha_Inicio"
        Me.dtpFecha_Inicio.Size = New System.Drawing.Size(307, 29)
        Me.dtpFecha_Inicio.TabIndex = 141
        Me.dtpFecha_Inicio.Value = New Date(2016, 10, 6, 8, 39, 0, 0)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 21)
        Me.Label4.TabIndex = 140
        Me.Label4.Text = "Del"
        '
        'rdb_General
        '
        Me.rdb_General.AutoSize = True
        Me.rdb_General.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdb_General.Location = New System.Drawing.Point(195, 13)
        Me.rdb_General.Name = "rdb_General"
        Me.rdb_General.Size = New System.Drawing.Size(78, 22)
        Me.rdb_General.TabIndex = 157
        Me.rdb_General.Text = "General"
        Me.rdb_General.UseVisualStyleBackColor = True
        '
        'rdb_Articulo
        '
        Me.rdb_Articulo.AutoSize = True
        Me.rdb_Articulo.Checked = True
        Me.rdb_Articulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdb_Articulo.Location = New System.Drawing.Point(86, 13)
        Me.rdb_Articulo.Name = "rdb_Articulo"
        Me.rdb_Articulo.Size = New System.Drawing.Size(103, 22)
        Me.rdb_Articulo.TabIndex = 156
        Me.rdb_Articulo.TabStop = True
        Me.rdb_Articulo.Text = "Por Articulo"
        Me.rdb_Articulo.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 18)
        Me.Label3.TabIndex = 155
        Me.Label3.Text = "Aumentar:"
        '
        'gpb_Articulo
        '
        Me.gpb_Articulo.Controls.Add(Me.comboZona)
        Me.gpb_Articulo.Controls.Add(Me.combo)
        Me.gpb_Articulo.Controls.Add(Me.Label3)
        Me.gpb_Articulo.Controls.Add(Me.rdb_General)
        Me.gpb_Articulo.Controls.Add(Me.rdb_Articulo)
        Me.gpb_Articulo.Controls.Add(Me.cmb_TipoAumento)
        Me.gpb_Articulo.Controls.Add(Me.Label2)
        Me.gpb_Articulo.Controls.Add(Me.Label1)
        Me.gpb_Articulo.Controls.Add(Me.ComboTipoArticulo)
        Me.gpb_Articulo.Location = New System.Drawing.Point(10, 184)
        Me.gpb_Articulo.Name = "gpb_Articulo"
        Me.gpb_Articulo.Size = New System.Drawing.Size(702, 78)
        Me.gpb_Articulo.TabIndex = 154
        Me.gpb_Articulo.TabStop = False
        '
        'comboZona
        '
        Me.comboZona.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboZona.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboZona.FormattingEnabled = True
        Me.comboZona.Location = New System.Drawing.Point(394, 9)
        Me.comboZona.Name = "comboZona"
        Me.comboZona.Size = New System.Drawing.Size(234, 29)
        Me.comboZona.TabIndex = 160
        '
        'combo
        '
        Me.combo.AutoSize = True
        Me.combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo.Location = New System.Drawing.Point(318, 13)
        Me.combo.Name = "combo"
        Me.combo.Size = New System.Drawing.Size(71, 20)
        Me.combo.TabIndex = 159
        Me.combo.Text = "Sucursal"
        '
        'cmb_TipoAumento
        '
        Me.cmb_TipoAumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_TipoAumento.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_TipoAumento.FormattingEnabled = True
        Me.cmb_TipoAumento.Location = New System.Drawing.Point(394, 40)
        Me.cmb_TipoAumento.Name = "cmb_TipoAumento"
        Me.cmb_TipoAumento.Size = New System.Drawing.Size(234, 29)
        Me.cmb_TipoAumento.TabIndex = 158
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(291, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 18)
        Me.Label2.TabIndex = 157
        Me.Label2.Text = "Tipo Aumento"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 18)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "Area"
        '
        'ComboTipoArticulo
        '
        Me.ComboTipoArticulo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTipoArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTipoArticulo.FormattingEnabled = True
        Me.ComboTipoArticulo.Location = New System.Drawing.Point(47, 39)
        Me.ComboTipoArticulo.Name = "ComboTipoArticulo"
        Me.ComboTipoArticulo.Size = New System.Drawing.Size(222, 29)
        Me.ComboTipoArticulo.TabIndex = 155
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSGuardar, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(745, 96)
        Me.ToolStrip.TabIndex = 155
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources.Save_as
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(68, 93)
        Me.TSGuardar.Text = "Guardar"
        Me.TSGuardar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Modificar Registro"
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
        'dgvArticulos
        '
        Me.dgvArticulos.AllowUserToAddRows = False
        Me.dgvArticulos.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvArticulos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvArticulos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArticulos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id_articulo, Me.articulo, Me.aumento_porcentaje, Me.aumento_cantidad})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvArticulos.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvArticulos.Location = New System.Drawing.Point(10, 301)
        Me.dgvArticulos.Name = "dgvArticulos"
        Me.dgvArticulos.RowHeadersVisible = False
        Me.dgvArticulos.RowTemplate.Height = 30
        Me.dgvArticulos.Size = New System.Drawing.Size(702, 286)
        Me.dgvArticulos.TabIndex = 156
        '
        'id_articulo
        '
        Me.id_articulo.HeaderText = "id_articulo"
        Me.id_articulo.Name = "id_articulo"
        Me.id_articulo.Visible = False
        '
        'articulo
        '
        Me.articulo.HeaderText = "Articulo"
        Me.articulo.Name = "articulo"
        Me.articulo.Width = 400
        '
        'aumento_porcentaje
        '
        Me.aumento_porcentaje.HeaderText = "Aumento Porcentaje"
        Me.aumento_porcentaje.Name = "aumento_porcentaje"
        Me.aumento_porcentaje.Visible = False
        Me.aumento_porcentaje.Width = 200
        '
        'aumento_cantidad
        '
        Me.aumento_cantidad.HeaderText = "Aumento Cantidad"
        Me.aumento_cantidad.Name = "aumento_cantidad"
        Me.aumento_cantidad.Visible = False
        Me.aumento_cantidad.Width = 200
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 270)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 20)
        Me.Label5.TabIndex = 157
        Me.Label5.Text = "Cantidad"
        '
        'txtCantidad
        '
        Me.txtCantidad.Enabled = False
        Me.txtCantidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantidad.Location = New System.Drawing.Point(86, 267)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(100, 26)
        Me.txtCantidad.TabIndex = 158
        '
        'btnAgregar
        '
        Me.btnAgregar.Enabled = False
        Me.btnAgregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgregar.Location = New System.Drawing.Point(190, 266)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(75, 28)
        Me.btnAgregar.TabIndex = 159
        Me.btnAgregar.Text = "Aplicar"
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'dtpFecha_Fin
        '
        Me.dtpFecha_Fin.CalendarFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFecha_Fin.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFecha_Fin.Location = New System.Drawing.Point(378, 46)
        Me.dtpFecha_Fin.Name = "dtpFecha_Fin"
        Me.dtpFecha_Fin.Size = New System.Drawing.Size(307, 29)
        Me.dtpFecha_Fin.TabIndex = 145
        Me.dtpFecha_Fin.Value = New Date(2016, 10, 6, 8, 39, 0, 0)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(351, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 21)
        Me.Label6.TabIndex = 146
        Me.Label6.Text = "Al"
        '
        'FormAumentoPedidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 593)
        Me.Controls.Add(Me.btnAgregar)
        Me.Controls.Add(Me.txtCantidad)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dgvArticulos)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.gpb_Articulo)
        Me.Controls.Add(Me.Panel4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAumentoPedidos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aumento Pedidos"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.gpb_Articulo.ResumeLayout(False)
        Me.gpb_Articulo.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.dgvArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btn_clean As System.Windows.Forms.Button
    Friend WithEvents txtIdFestivo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtpFecha_Inicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rdb_General As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_Articulo As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gpb_Articulo As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_TipoAumento As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboTipoArticulo As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvArticulos As System.Windows.Forms.DataGridView
    Friend WithEvents comboZona As System.Windows.Forms.ComboBox
    Friend WithEvents combo As System.Windows.Forms.Label
    Friend WithEvents id_articulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents articulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents aumento_porcentaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents aumento_cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As Label
    Friend WithEvents txtCantidad As TextBox
    Friend WithEvents btnAgregar As Button
    Friend WithEvents dtpFecha_Fin As DateTimePicker
    Friend WithEvents Label6 As Label
End Class
