<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAviso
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
        Me.PanelPagosPendientes = New System.Windows.Forms.Panel()
        Me.DataGridPagos = New System.Windows.Forms.DataGridView()
        Me.ID_GASTODETALLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GASTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIAPAGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.INICIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PASO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelInventario = New System.Windows.Forms.Panel()
        Me.DataGridPedidos = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EXISTENCIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MINIMO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEDIDO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelPagosPendientes.SuspendLayout()
        CType(Me.DataGridPagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInventario.SuspendLayout()
        CType(Me.DataGridPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelPagosPendientes
        '
        Me.PanelPagosPendientes.BackColor = System.Drawing.Color.Transparent
        Me.PanelPagosPendientes.Controls.Add(Me.DataGridPagos)
        Me.PanelPagosPendientes.Controls.Add(Me.Label1)
        Me.PanelPagosPendientes.Location = New System.Drawing.Point(12, 12)
        Me.PanelPagosPendientes.Name = "PanelPagosPendientes"
        Me.PanelPagosPendientes.Size = New System.Drawing.Size(331, 496)
        Me.PanelPagosPendientes.TabIndex = 47
        '
        'DataGridPagos
        '
        Me.DataGridPagos.AllowUserToAddRows = False
        Me.DataGridPagos.AllowUserToDeleteRows = False
        Me.DataGridPagos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridPagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_GASTODETALLE, Me.GASTO, Me.SUCURSAL, Me.DIAPAGO, Me.INICIA, Me.PASO})
        Me.DataGridPagos.Location = New System.Drawing.Point(7, 31)
        Me.DataGridPagos.Name = "DataGridPagos"
        Me.DataGridPagos.ReadOnly = True
        Me.DataGridPagos.RowHeadersVisible = False
        Me.DataGridPagos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridPagos.Size = New System.Drawing.Size(314, 456)
        Me.DataGridPagos.TabIndex = 1
        '
        'ID_GASTODETALLE
        '
        Me.ID_GASTODETALLE.DataPropertyName = "ID_GASTODETALLE"
        Me.ID_GASTODETALLE.HeaderText = "ID_GASTODETALLE"
        Me.ID_GASTODETALLE.Name = "ID_GASTODETALLE"
        Me.ID_GASTODETALLE.ReadOnly = True
        Me.ID_GASTODETALLE.Visible = False
        '
        'GASTO
        '
        Me.GASTO.DataPropertyName = "GASTO"
        Me.GASTO.HeaderText = "GASTO"
        Me.GASTO.Name = "GASTO"
        Me.GASTO.ReadOnly = True
        Me.GASTO.Width = 150
        '
        'SUCURSAL
        '
        Me.SUCURSAL.DataPropertyName = "SUCURSAL"
        Me.SUCURSAL.HeaderText = "SUCURSAL"
        Me.SUCURSAL.Name = "SUCURSAL"
        Me.SUCURSAL.ReadOnly = True
        '
        'DIAPAGO
        '
        Me.DIAPAGO.DataPropertyName = "DIAPAGO"
        Me.DIAPAGO.HeaderText = "DIA"
        Me.DIAPAGO.Name = "DIAPAGO"
        Me.DIAPAGO.ReadOnly = True
        Me.DIAPAGO.Width = 60
        '
        'INICIA
        '
        Me.INICIA.DataPropertyName = "INICIA"
        Me.INICIA.HeaderText = "INICIA"
        Me.INICIA.Name = "INICIA"
        Me.INICIA.ReadOnly = True
        Me.INICIA.Visible = False
        '
        'PASO
        '
        Me.PASO.DataPropertyName = "PASO"
        Me.PASO.HeaderText = "PASO"
        Me.PASO.Name = "PASO"
        Me.PASO.ReadOnly = True
        Me.PASO.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Pagos Pendientes del Mes:"
        '
        'PanelInventario
        '
        Me.PanelInventario.BackColor = System.Drawing.Color.Transparent
        Me.PanelInventario.Controls.Add(Me.DataGridPedidos)
        Me.PanelInventario.Controls.Add(Me.Label2)
        Me.PanelInventario.Location = New System.Drawing.Point(349, 12)
        Me.PanelInventario.Name = "PanelInventario"
        Me.PanelInventario.Size = New System.Drawing.Size(481, 496)
        Me.PanelInventario.TabIndex = 48
        '
        'DataGridPedidos
        '
        Me.DataGridPedidos.AllowUserToAddRows = False
        Me.DataGridPedidos.AllowUserToDeleteRows = False
        Me.DataGridPedidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridPedidos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_ARTICULO, Me.ARTICULO, Me.EXISTENCIA, Me.MINIMO, Me.PEDIDO})
        Me.DataGridPedidos.Location = New System.Drawing.Point(7, 31)
        Me.DataGridPedidos.Name = "DataGridPedidos"
        Me.DataGridPedidos.ReadOnly = True
        Me.DataGridPedidos.RowHeadersVisible = False
        Me.DataGridPedidos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridPedidos.Size = New System.Drawing.Size(462, 456)
        Me.DataGridPedidos.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 21)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Inventario"
        '
        'ID_ARTICULO
        '
        Me.ID_ARTICULO.DataPropertyName = "ID_ARTICULO"
        Me.ID_ARTICULO.HeaderText = "ID_ARTICULO"
        Me.ID_ARTICULO.Name = "ID_ARTICULO"
        Me.ID_ARTICULO.ReadOnly = True
        Me.ID_ARTICULO.Visible = False
        '
        'ARTICULO
        '
        Me.ARTICULO.DataPropertyName = "ARTICULO"
        Me.ARTICULO.HeaderText = "ARTICULO"
        Me.ARTICULO.Name = "ARTICULO"
        Me.ARTICULO.ReadOnly = True
        Me.ARTICULO.Width = 160
        '
        'EXISTENCIA
        '
        Me.EXISTENCIA.DataPropertyName = "EXISTENCIA"
        Me.EXISTENCIA.HeaderText = "EXISTENCIA"
        Me.EXISTENCIA.Name = "EXISTENCIA"
        Me.EXISTENCIA.ReadOnly = True
        Me.EXISTENCIA.Width = 80
        '
        'MINIMO
        '
        Me.MINIMO.DataPropertyName = "MINIMO"
        Me.MINIMO.HeaderText = "MINIMO"
        Me.MINIMO.Name = "MINIMO"
        Me.MINIMO.ReadOnly = True
        Me.MINIMO.Width = 80
        '
        'PEDIDO
        '
        Me.PEDIDO.DataPropertyName = "PEDIDO"
        Me.PEDIDO.HeaderText = "PEDIDO UNITARIO"
        Me.PEDIDO.Name = "PEDIDO"
        Me.PEDIDO.ReadOnly = True
        '
        'FormAviso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(844, 514)
        Me.Controls.Add(Me.PanelInventario)
        Me.Controls.Add(Me.PanelPagosPendientes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FormAviso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aviso"
        Me.PanelPagosPendientes.ResumeLayout(False)
        Me.PanelPagosPendientes.PerformLayout()
        CType(Me.DataGridPagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInventario.ResumeLayout(False)
        Me.PanelInventario.PerformLayout()
        CType(Me.DataGridPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelPagosPendientes As System.Windows.Forms.Panel
    Friend WithEvents DataGridPagos As System.Windows.Forms.DataGridView
    Friend WithEvents ID_GASTODETALLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GASTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIAPAGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents INICIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PASO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelInventario As System.Windows.Forms.Panel
    Friend WithEvents DataGridPedidos As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EXISTENCIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MINIMO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEDIDO As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
