<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormComprasSucursal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormComprasSucursal))
        Me.checkProveedores = New System.Windows.Forms.CheckBox()
        Me.cmbProveedor = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fecha2 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fecha1 = New System.Windows.Forms.DateTimePicker()
        Me.gridCompras = New System.Windows.Forms.DataGridView()
        Me.boton = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.importe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.proveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_compra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_comprasucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_compradetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_compradetallesucursal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_articulo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cantidadanterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.precioanterior = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.checkSucursales = New System.Windows.Forms.CheckBox()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        CType(Me.gridCompras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'checkProveedores
        '
        Me.checkProveedores.AutoSize = True
        Me.checkProveedores.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkProveedores.Location = New System.Drawing.Point(402, 52)
        Me.checkProveedores.Name = "checkProveedores"
        Me.checkProveedores.Size = New System.Drawing.Size(242, 25)
        Me.checkProveedores.TabIndex = 197
        Me.checkProveedores.Text = "Mostrar todos los proveedores"
        Me.checkProveedores.UseVisualStyleBackColor = True
        '
        'cmbProveedor
        '
        Me.cmbProveedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProveedor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProveedor.FormattingEnabled = True
        Me.cmbProveedor.Location = New System.Drawing.Point(96, 50)
        Me.cmbProveedor.Name = "cmbProveedor"
        Me.cmbProveedor.Size = New System.Drawing.Size(289, 29)
        Me.cmbProveedor.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 21)
        Me.Label3.TabIndex = 195
        Me.Label3.Text = "Proveedor:"
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Image = CType(resources.GetObject("btnBuscar.Image"), System.Drawing.Image)
        Me.btnBuscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBuscar.Location = New System.Drawing.Point(450, 94)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(89, 50)
        Me.btnBuscar.TabIndex = 194
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(69, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 21)
        Me.Label2.TabIndex = 193
        Me.Label2.Text = "A:"
        '
        'fecha2
        '
        Me.fecha2.CalendarFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecha2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecha2.Location = New System.Drawing.Point(96, 120)
        Me.fecha2.Name = "fecha2"
        Me.fecha2.Size = New System.Drawing.Size(289, 29)
        Me.fecha2.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(61, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 21)
        Me.Label1.TabIndex = 191
        Me.Label1.Text = "De:"
        '
        'fecha1
        '
        Me.fecha1.CalendarFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecha1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecha1.Location = New System.Drawing.Point(96, 85)
        Me.fecha1.Name = "fecha1"
        Me.fecha1.Size = New System.Drawing.Size(289, 29)
        Me.fecha1.TabIndex = 2
        '
        'gridCompras
        '
        Me.gridCompras.AllowUserToAddRows = False
        Me.gridCompras.AllowUserToDeleteRows = False
        Me.gridCompras.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridCompras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridCompras.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.boton, Me.articulo, Me.cantidad, Me.precio, Me.importe, Me.fecha, Me.sucursal, Me.proveedor, Me.id_compra, Me.id_comprasucursal, Me.id_compradetalle, Me.id_compradetallesucursal, Me.id_articulo, Me.cantidadanterior, Me.precioanterior})
        Me.gridCompras.Location = New System.Drawing.Point(2, 172)
        Me.gridCompras.Name = "gridCompras"
        Me.gridCompras.RowHeadersVisible = False
        Me.gridCompras.RowTemplate.DividerHeight = 2
        Me.gridCompras.RowTemplate.Height = 30
        Me.gridCompras.Size = New System.Drawing.Size(812, 483)
        Me.gridCompras.TabIndex = 4
        '
        'boton
        '
        Me.boton.HeaderText = "ACTUALIZAR"
        Me.boton.Name = "boton"
        Me.boton.ReadOnly = True
        Me.boton.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.boton.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.boton.Text = "Actualizar"
        Me.boton.ToolTipText = "Actualiza el registro de la compra seleccionada"
        Me.boton.UseColumnTextForButtonValue = True
        '
        'articulo
        '
        Me.articulo.HeaderText = "ARTICULO"
        Me.articulo.Name = "articulo"
        Me.articulo.ReadOnly = True
        Me.articulo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.articulo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'cantidad
        '
        Me.cantidad.HeaderText = "CANTIDAD"
        Me.cantidad.Name = "cantidad"
        Me.cantidad.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cantidad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'precio
        '
        Me.precio.HeaderText = "PRECIO"
        Me.precio.Name = "precio"
        Me.precio.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.precio.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'importe
        '
        Me.importe.HeaderText = "IMPORTE"
        Me.importe.Name = "importe"
        Me.importe.ReadOnly = True
        Me.importe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'fecha
        '
        Me.fecha.HeaderText = "FECHA"
        Me.fecha.Name = "fecha"
        Me.fecha.ReadOnly = True
        Me.fecha.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'sucursal
        '
        Me.sucursal.HeaderText = "SUCURSAL"
        Me.sucursal.Name = "sucursal"
        Me.sucursal.ReadOnly = True
        Me.sucursal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'proveedor
        '
        Me.proveedor.HeaderText = "PROVEEDOR"
        Me.proveedor.Name = "proveedor"
        Me.proveedor.ReadOnly = True
        Me.proveedor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'id_compra
        '
        Me.id_compra.HeaderText = "COMPRA"
        Me.id_compra.Name = "id_compra"
        Me.id_compra.ReadOnly = True
        Me.id_compra.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'id_comprasucursal
        '
        Me.id_comprasucursal.HeaderText = "COMPRA SUC"
        Me.id_comprasucursal.Name = "id_comprasucursal"
        Me.id_comprasucursal.ReadOnly = True
        Me.id_comprasucursal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'id_compradetalle
        '
        Me.id_compradetalle.HeaderText = "DETALLE"
        Me.id_compradetalle.Name = "id_compradetalle"
        Me.id_compradetalle.ReadOnly = True
        Me.id_compradetalle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'id_compradetallesucursal
        '
        Me.id_compradetallesucursal.HeaderText = "DETALLE SUC"
        Me.id_compradetallesucursal.Name = "id_compradetallesucursal"
        Me.id_compradetallesucursal.ReadOnly = True
        Me.id_compradetallesucursal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'id_articulo
        '
        Me.id_articulo.HeaderText = "ID ARTICULO"
        Me.id_articulo.Name = "id_articulo"
        Me.id_articulo.ReadOnly = True
        Me.id_articulo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'cantidadanterior
        '
        Me.cantidadanterior.HeaderText = "CANTIDAD ANTERIOR"
        Me.cantidadanterior.Name = "cantidadanterior"
        Me.cantidadanterior.ReadOnly = True
        Me.cantidadanterior.Visible = False
        '
        'precioanterior
        '
        Me.precioanterior.HeaderText = "PRECIO ANTERIOR"
        Me.precioanterior.Name = "precioanterior"
        Me.precioanterior.ReadOnly = True
        Me.precioanterior.Visible = False
        '
        'checkSucursales
        '
        Me.checkSucursales.AutoSize = True
        Me.checkSucursales.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkSucursales.Location = New System.Drawing.Point(403, 17)
        Me.checkSucursales.Name = "checkSucursales"
        Me.checkSucursales.Size = New System.Drawing.Size(226, 25)
        Me.checkSucursales.TabIndex = 201
        Me.checkSucursales.Text = "Mostrar todas los sucursales"
        Me.checkSucursales.UseVisualStyleBackColor = True
        '
        'cmbSucursal
        '
        Me.cmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSucursal.FormattingEnabled = True
        Me.cmbSucursal.Location = New System.Drawing.Point(97, 15)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(289, 29)
        Me.cmbSucursal.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 21)
        Me.Label4.TabIndex = 199
        Me.Label4.Text = "Sucursal:"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(2, 166)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(812, 5)
        Me.Panel2.TabIndex = 203
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(2, 155)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(812, 12)
        Me.Panel1.TabIndex = 202
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(650, 18)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(154, 126)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 204
        Me.PictureBox2.TabStop = False
        '
        'FormComprasSucursal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(815, 656)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.checkSucursales)
        Me.Controls.Add(Me.cmbSucursal)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.gridCompras)
        Me.Controls.Add(Me.checkProveedores)
        Me.Controls.Add(Me.cmbProveedor)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fecha2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.fecha1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormComprasSucursal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compras a Proveedores de Sucursal"
        CType(Me.gridCompras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents checkProveedores As System.Windows.Forms.CheckBox
    Friend WithEvents cmbProveedor As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fecha2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fecha1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents gridCompras As System.Windows.Forms.DataGridView
    Friend WithEvents checkSucursales As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents boton As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents articulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents importe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents proveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_compra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_comprasucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_compradetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_compradetallesucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_articulo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cantidadanterior As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents precioanterior As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
