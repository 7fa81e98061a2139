<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReporteTraspasos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormReporteTraspasos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridTraspaso = New System.Windows.Forms.DataGridView()
        Me.FECHA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RECIBE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ARTICULOS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DETALLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TSMenu = New System.Windows.Forms.ToolStrip()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.DateFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboSucursal = New System.Windows.Forms.ComboBox()
        Me.DateFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.lblTraspasos = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rbGeneral = New System.Windows.Forms.RadioButton()
        Me.rbDetallado = New System.Windows.Forms.RadioButton()
        Me.gridConcentrado = New System.Windows.Forms.DataGridView()
        Me.TRASPADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSAL_TRASPASO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PRECIOUNITARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COLORES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_TIPOMOVIMIENTOINVENTARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panelDetalles = New System.Windows.Forms.Panel()
        Me.pSalir = New System.Windows.Forms.PictureBox()
        Me.lbDetalles = New System.Windows.Forms.Label()
        Me.gridDetalles = New System.Windows.Forms.DataGridView()
        Me.SALIDA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ENTRADA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TRASPASO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PRODUCTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FECHATRASPASO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.groupCriterios = New System.Windows.Forms.GroupBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        CType(Me.DataGridTraspaso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSMenu.SuspendLayout()
        CType(Me.gridConcentrado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelDetalles.SuspendLayout()
        CType(Me.pSalir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridDetalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupCriterios.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridTraspaso
        '
        Me.DataGridTraspaso.AllowUserToAddRows = False
        Me.DataGridTraspaso.AllowUserToDeleteRows = False
        Me.DataGridTraspaso.AllowUserToResizeRows = False
        Me.DataGridTraspaso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridTraspaso.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridTraspaso.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FECHA, Me.SUCURSAL, Me.RECIBE, Me.ARTICULOS, Me.DETALLE})
        Me.DataGridTraspaso.Location = New System.Drawing.Point(1, 224)
        Me.DataGridTraspaso.Name = "DataGridTraspaso"
        Me.DataGridTraspaso.ReadOnly = True
        Me.DataGridTraspaso.RowHeadersVisible = False
        Me.DataGridTraspaso.Size = New System.Drawing.Size(1044, 472)
        Me.DataGridTraspaso.TabIndex = 0
        '
        'FECHA
        '
        Me.FECHA.DataPropertyName = "FECHA"
        Me.FECHA.HeaderText = "FECHA"
        Me.FECHA.Name = "FECHA"
        Me.FECHA.ReadOnly = True
        Me.FECHA.Width = 125
        '
        'SUCURSAL
        '
        Me.SUCURSAL.DataPropertyName = "SUCURSAL"
        Me.SUCURSAL.HeaderText = "SUCURSAL"
        Me.SUCURSAL.Name = "SUCURSAL"
        Me.SUCURSAL.ReadOnly = True
        '
        'RECIBE
        '
        Me.RECIBE.DataPropertyName = "RECIBE"
        Me.RECIBE.HeaderText = "RECIBE"
        Me.RECIBE.Name = "RECIBE"
        Me.RECIBE.ReadOnly = True
        '
        'ARTICULOS
        '
        Me.ARTICULOS.DataPropertyName = "ARTICULOS"
        Me.ARTICULOS.HeaderText = "ARTICULOS"
        Me.ARTICULOS.Name = "ARTICULOS"
        Me.ARTICULOS.ReadOnly = True
        Me.ARTICULOS.Width = 500
        '
        'DETALLE
        '
        Me.DETALLE.DataPropertyName = "DETALLE"
        Me.DETALLE.HeaderText = "DETALLE"
        Me.DETALLE.Name = "DETALLE"
        Me.DETALLE.ReadOnly = True
        Me.DETALLE.Width = 250
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-2, 98)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1051, 5)
        Me.Panel2.TabIndex = 155
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-2, 91)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1051, 7)
        Me.Panel1.TabIndex = 154
        '
        'TSMenu
        '
        Me.TSMenu.AutoSize = False
        Me.TSMenu.BackColor = System.Drawing.Color.White
        Me.TSMenu.Dock = System.Windows.Forms.DockStyle.None
        Me.TSMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSExcel, Me.TSSalir})
        Me.TSMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.TSMenu.Location = New System.Drawing.Point(-5, -6)
        Me.TSMenu.Name = "TSMenu"
        Me.TSMenu.Size = New System.Drawing.Size(1051, 110)
        Me.TSMenu.TabIndex = 153
        Me.TSMenu.Text = "ToolStrip"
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
        'DateFecha
        '
        Me.DateFecha.CalendarFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFecha.Location = New System.Drawing.Point(107, 62)
        Me.DateFecha.Name = "DateFecha"
        Me.DateFecha.Size = New System.Drawing.Size(359, 27)
        Me.DateFecha.TabIndex = 177
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(55, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 21)
        Me.Label1.TabIndex = 178
        Me.Label1.Text = "Inicio:"
        '
        'ComboSucursal
        '
        Me.ComboSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboSucursal.FormattingEnabled = True
        Me.ComboSucursal.Location = New System.Drawing.Point(517, 30)
        Me.ComboSucursal.Name = "ComboSucursal"
        Me.ComboSucursal.Size = New System.Drawing.Size(372, 29)
        Me.ComboSucursal.TabIndex = 181
        '
        'DateFechaFin
        '
        Me.DateFechaFin.CalendarFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFechaFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFechaFin.Location = New System.Drawing.Point(517, 64)
        Me.DateFechaFin.Name = "DateFechaFin"
        Me.DateFechaFin.Size = New System.Drawing.Size(372, 27)
        Me.DateFechaFin.TabIndex = 182
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(477, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 21)
        Me.Label2.TabIndex = 183
        Me.Label2.Text = "Fin:"
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(7, 600)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(13, 13)
        Me.lblPorcentaje.TabIndex = 185
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Location = New System.Drawing.Point(31, 600)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(1003, 13)
        Me.ProgressBarAreas.TabIndex = 184
        Me.ProgressBarAreas.Visible = False
        '
        'lblTraspasos
        '
        Me.lblTraspasos.AutoSize = True
        Me.lblTraspasos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTraspasos.ForeColor = System.Drawing.Color.Red
        Me.lblTraspasos.Location = New System.Drawing.Point(55, 91)
        Me.lblTraspasos.Name = "lblTraspasos"
        Me.lblTraspasos.Size = New System.Drawing.Size(0, 21)
        Me.lblTraspasos.TabIndex = 187
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(37, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 21)
        Me.Label3.TabIndex = 188
        Me.Label3.Text = "Reporte:"
        '
        'rbGeneral
        '
        Me.rbGeneral.AutoSize = True
        Me.rbGeneral.Checked = True
        Me.rbGeneral.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbGeneral.Location = New System.Drawing.Point(129, 31)
        Me.rbGeneral.Name = "rbGeneral"
        Me.rbGeneral.Size = New System.Drawing.Size(82, 25)
        Me.rbGeneral.TabIndex = 189
        Me.rbGeneral.TabStop = True
        Me.rbGeneral.Text = "General"
        Me.rbGeneral.UseVisualStyleBackColor = True
        '
        'rbDetallado
        '
        Me.rbDetallado.AutoSize = True
        Me.rbDetallado.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDetallado.Location = New System.Drawing.Point(255, 31)
        Me.rbDetallado.Name = "rbDetallado"
        Me.rbDetallado.Size = New System.Drawing.Size(94, 25)
        Me.rbDetallado.TabIndex = 190
        Me.rbDetallado.TabStop = True
        Me.rbDetallado.Text = "Detallado"
        Me.rbDetallado.UseVisualStyleBackColor = True
        '
        'gridConcentrado
        '
        Me.gridConcentrado.AllowUserToAddRows = False
        Me.gridConcentrado.AllowUserToDeleteRows = False
        Me.gridConcentrado.AllowUserToResizeRows = False
        Me.gridConcentrado.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridConcentrado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridConcentrado.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TRASPADO, Me.SUCURSAL_TRASPASO, Me.ARTICULO, Me.CANTIDAD, Me.PRECIOUNITARIO, Me.TOTAL, Me.COLORES, Me.ID_SUCURSAL, Me.ID_ARTICULO, Me.ID_TIPOMOVIMIENTOINVENTARIO})
        Me.gridConcentrado.Location = New System.Drawing.Point(1, 223)
        Me.gridConcentrado.Name = "gridConcentrado"
        Me.gridConcentrado.ReadOnly = True
        Me.gridConcentrado.RowHeadersVisible = False
        Me.gridConcentrado.Size = New System.Drawing.Size(1044, 472)
        Me.gridConcentrado.TabIndex = 191
        '
        'TRASPADO
        '
        Me.TRASPADO.DataPropertyName = "TRASPADO"
        Me.TRASPADO.HeaderText = "TRASPADO"
        Me.TRASPADO.Name = "TRASPADO"
        Me.TRASPADO.ReadOnly = True
        Me.TRASPADO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.TRASPADO.Width = 150
        '
        'SUCURSAL_TRASPASO
        '
        Me.SUCURSAL_TRASPASO.DataPropertyName = "SUCURSAL"
        Me.SUCURSAL_TRASPASO.HeaderText = "SUCURSAL"
        Me.SUCURSAL_TRASPASO.Name = "SUCURSAL_TRASPASO"
        Me.SUCURSAL_TRASPASO.ReadOnly = True
        Me.SUCURSAL_TRASPASO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.SUCURSAL_TRASPASO.Width = 180
        '
        'ARTICULO
        '
        Me.ARTICULO.DataPropertyName = "ARTICULOS"
        Me.ARTICULO.HeaderText = "ARTICULOS"
        Me.ARTICULO.Name = "ARTICULO"
        Me.ARTICULO.ReadOnly = True
        Me.ARTICULO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.ARTICULO.Width = 400
        '
        'CANTIDAD
        '
        Me.CANTIDAD.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CANTIDAD.DefaultCellStyle = DataGridViewCellStyle1
        Me.CANTIDAD.HeaderText = "CANTIDAD"
        Me.CANTIDAD.Name = "CANTIDAD"
        Me.CANTIDAD.ReadOnly = True
        Me.CANTIDAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'PRECIOUNITARIO
        '
        Me.PRECIOUNITARIO.DataPropertyName = "PRECIO"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PRECIOUNITARIO.DefaultCellStyle = DataGridViewCellStyle2
        Me.PRECIOUNITARIO.HeaderText = "PRECIO"
        Me.PRECIOUNITARIO.Name = "PRECIOUNITARIO"
        Me.PRECIOUNITARIO.ReadOnly = True
        Me.PRECIOUNITARIO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'TOTAL
        '
        Me.TOTAL.DataPropertyName = "TOTAL"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL.DefaultCellStyle = DataGridViewCellStyle3
        Me.TOTAL.HeaderText = "TOTAL"
        Me.TOTAL.Name = "TOTAL"
        Me.TOTAL.ReadOnly = True
        '
        'COLORES
        '
        Me.COLORES.HeaderText = "COLOR"
        Me.COLORES.Name = "COLORES"
        Me.COLORES.ReadOnly = True
        Me.COLORES.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.COLORES.Visible = False
        '
        'ID_SUCURSAL
        '
        Me.ID_SUCURSAL.DataPropertyName = "ID_SUCURSAL"
        Me.ID_SUCURSAL.HeaderText = "ID_SUCURSAL"
        Me.ID_SUCURSAL.Name = "ID_SUCURSAL"
        Me.ID_SUCURSAL.ReadOnly = True
        Me.ID_SUCURSAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.ID_SUCURSAL.Visible = False
        '
        'ID_ARTICULO
        '
        Me.ID_ARTICULO.DataPropertyName = "ID_ARTICULO"
        Me.ID_ARTICULO.HeaderText = "ID_ARTICULO"
        Me.ID_ARTICULO.Name = "ID_ARTICULO"
        Me.ID_ARTICULO.ReadOnly = True
        Me.ID_ARTICULO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.ID_ARTICULO.Visible = False
        '
        'ID_TIPOMOVIMIENTOINVENTARIO
        '
        Me.ID_TIPOMOVIMIENTOINVENTARIO.DataPropertyName = "ID_TIPOMOVIMIENTOINVENTARIO"
        Me.ID_TIPOMOVIMIENTOINVENTARIO.HeaderText = "ID_TIPOMOVIMIENTOINVENTARIO"
        Me.ID_TIPOMOVIMIENTOINVENTARIO.Name = "ID_TIPOMOVIMIENTOINVENTARIO"
        Me.ID_TIPOMOVIMIENTOINVENTARIO.ReadOnly = True
        Me.ID_TIPOMOVIMIENTOINVENTARIO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.ID_TIPOMOVIMIENTOINVENTARIO.Visible = False
        '
        'panelDetalles
        '
        Me.panelDetalles.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panelDetalles.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelDetalles.Controls.Add(Me.pSalir)
        Me.panelDetalles.Controls.Add(Me.lbDetalles)
        Me.panelDetalles.Controls.Add(Me.gridDetalles)
        Me.panelDetalles.Location = New System.Drawing.Point(112, 188)
        Me.panelDetalles.Name = "panelDetalles"
        Me.panelDetalles.Size = New System.Drawing.Size(749, 425)
        Me.panelDetalles.TabIndex = 192
        Me.panelDetalles.Visible = False
        '
        'pSalir
        '
        Me.pSalir.Image = My.Resources.Resources.salir_black
        Me.pSalir.Location = New System.Drawing.Point(710, 4)
        Me.pSalir.Name = "pSalir"
        Me.pSalir.Size = New System.Drawing.Size(30, 30)
        Me.pSalir.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pSalir.TabIndex = 2
        Me.pSalir.TabStop = False
        '
        'lbDetalles
        '
        Me.lbDetalles.AutoSize = True
        Me.lbDetalles.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDetalles.Location = New System.Drawing.Point(16, 13)
        Me.lbDetalles.Name = "lbDetalles"
        Me.lbDetalles.Size = New System.Drawing.Size(201, 21)
        Me.lbDetalles.TabIndex = 1
        Me.lbDetalles.Text = "Detalles de Trapasos de "
        '
        'gridDetalles
        '
        Me.gridDetalles.AllowUserToAddRows = False
        Me.gridDetalles.AllowUserToDeleteRows = False
        Me.gridDetalles.AllowUserToResizeRows = False
        Me.gridDetalles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridDetalles.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridDetalles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridDetalles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDetalles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SALIDA, Me.ENTRADA, Me.TRASPASO, Me.PRODUCTO, Me.FECHATRASPASO})
        Me.gridDetalles.GridColor = System.Drawing.SystemColors.ControlDarkDark
        Me.gridDetalles.Location = New System.Drawing.Point(6, 42)
        Me.gridDetalles.Name = "gridDetalles"
        Me.gridDetalles.ReadOnly = True
        Me.gridDetalles.RowHeadersVisible = False
        Me.gridDetalles.RowTemplate.DividerHeight = 1
        Me.gridDetalles.RowTemplate.Height = 28
        Me.gridDetalles.Size = New System.Drawing.Size(732, 368)
        Me.gridDetalles.TabIndex = 0
        '
        'SALIDA
        '
        Me.SALIDA.DataPropertyName = "SALIDA"
        Me.SALIDA.HeaderText = "SALE DE"
        Me.SALIDA.Name = "SALIDA"
        Me.SALIDA.ReadOnly = True
        Me.SALIDA.Width = 120
        '
        'ENTRADA
        '
        Me.ENTRADA.DataPropertyName = "ENTRADA"
        Me.ENTRADA.HeaderText = "ENTRA A"
        Me.ENTRADA.Name = "ENTRADA"
        Me.ENTRADA.ReadOnly = True
        Me.ENTRADA.Width = 120
        '
        'TRASPASO
        '
        Me.TRASPASO.DataPropertyName = "TRASPASO"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TRASPASO.DefaultCellStyle = DataGridViewCellStyle4
        Me.TRASPASO.HeaderText = "TRASPASO"
        Me.TRASPASO.Name = "TRASPASO"
        Me.TRASPASO.ReadOnly = True
        Me.TRASPASO.Width = 80
        '
        'PRODUCTO
        '
        Me.PRODUCTO.DataPropertyName = "PRODUCTO"
        Me.PRODUCTO.HeaderText = "PRODUCTO"
        Me.PRODUCTO.Name = "PRODUCTO"
        Me.PRODUCTO.ReadOnly = True
        Me.PRODUCTO.Width = 300
        '
        'FECHATRASPASO
        '
        Me.FECHATRASPASO.DataPropertyName = "FECHATRASPASO"
        Me.FECHATRASPASO.HeaderText = "F. TRASPASO"
        Me.FECHATRASPASO.Name = "FECHATRASPASO"
        Me.FECHATRASPASO.ReadOnly = True
        '
        'groupCriterios
        '
        Me.groupCriterios.Controls.Add(Me.DateFecha)
        Me.groupCriterios.Controls.Add(Me.Label1)
        Me.groupCriterios.Controls.Add(Me.btnBuscar)
        Me.groupCriterios.Controls.Add(Me.rbDetallado)
        Me.groupCriterios.Controls.Add(Me.ComboSucursal)
        Me.groupCriterios.Controls.Add(Me.rbGeneral)
        Me.groupCriterios.Controls.Add(Me.Label2)
        Me.groupCriterios.Controls.Add(Me.Label3)
        Me.groupCriterios.Controls.Add(Me.DateFechaFin)
        Me.groupCriterios.Controls.Add(Me.lblTraspasos)
        Me.groupCriterios.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupCriterios.Location = New System.Drawing.Point(5, 105)
        Me.groupCriterios.Name = "groupCriterios"
        Me.groupCriterios.Size = New System.Drawing.Size(1033, 115)
        Me.groupCriterios.TabIndex = 193
        Me.groupCriterios.TabStop = False
        Me.groupCriterios.Text = "Criterios de búsqueda"
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(895, 27)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(39, 37)
        Me.btnBuscar.TabIndex = 179
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(917, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 186
        Me.PictureBox2.TabStop = False
        '
        'FormReporteTraspasos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1046, 719)
        Me.ControlBox = False
        Me.Controls.Add(Me.panelDetalles)
        Me.Controls.Add(Me.groupCriterios)
        Me.Controls.Add(Me.gridConcentrado)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarAreas)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TSMenu)
        Me.Controls.Add(Me.DataGridTraspaso)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormReporteTraspasos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte Traspasos"
        CType(Me.DataGridTraspaso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSMenu.ResumeLayout(False)
        Me.TSMenu.PerformLayout()
        CType(Me.gridConcentrado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelDetalles.ResumeLayout(False)
        Me.panelDetalles.PerformLayout()
        CType(Me.pSalir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridDetalles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupCriterios.ResumeLayout(False)
        Me.groupCriterios.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridTraspaso As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TSMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents DateFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents DateFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTraspasos As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rbGeneral As System.Windows.Forms.RadioButton
    Friend WithEvents rbDetallado As System.Windows.Forms.RadioButton
    Friend WithEvents gridConcentrado As System.Windows.Forms.DataGridView
    Friend WithEvents FECHA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RECIBE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ARTICULOS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DETALLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents panelDetalles As System.Windows.Forms.Panel
    Friend WithEvents gridDetalles As System.Windows.Forms.DataGridView
    Friend WithEvents lbDetalles As System.Windows.Forms.Label
    Friend WithEvents SALIDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ENTRADA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TRASPASO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PRODUCTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FECHATRASPASO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents groupCriterios As System.Windows.Forms.GroupBox
    Friend WithEvents pSalir As System.Windows.Forms.PictureBox
    Friend WithEvents TRASPADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCURSAL_TRASPASO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PRECIOUNITARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COLORES As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_TIPOMOVIMIENTOINVENTARIO As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
