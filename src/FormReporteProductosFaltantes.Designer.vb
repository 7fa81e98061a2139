<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReporteProductosFaltantes
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dtpFechaActual = New System.Windows.Forms.DateTimePicker()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.cmbArea = New System.Windows.Forms.ComboBox()
        Me.cboCentroCostos = New System.Windows.Forms.ComboBox()
        Me.chEsquemaRecetas = New System.Windows.Forms.CheckBox()
        Me.chDiaAnterior = New System.Windows.Forms.CheckBox()
        Me.btnSucursales = New System.Windows.Forms.Button()
        Me.btnMostrar = New System.Windows.Forms.Button()
        Me.spcReporteProductos = New System.Windows.Forms.SplitContainer()
        Me.dgvFaltantes = New System.Windows.Forms.DataGridView()
        CType(Me.dgvFaltantes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.dtpFechaActual.Location = New System.Drawing.Point(12, 12)
        Me.dtpFechaActual.Name = "dtpFechaActual"
        Me.dtpFechaActual.Size = New System.Drawing.Size(140, 29)
        Me.dtpFechaActual.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmbSucursal.Location = New System.Drawing.Point(160, 12)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(220, 29)
        Me.cmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbArea.Location = New System.Drawing.Point(390, 12)
        Me.cmbArea.Name = "cmbArea"
        Me.cmbArea.Size = New System.Drawing.Size(170, 29)
        Me.cmbArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbArea.Items.AddRange(New Object() {"OFICINA", "OTRAS ÁREAS", "COCINA"})
        Me.cboCentroCostos.Location = New System.Drawing.Point(570, 12)
        Me.cboCentroCostos.Name = "cboCentroCostos"
        Me.cboCentroCostos.Size = New System.Drawing.Size(200, 29)
        Me.cboCentroCostos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCentroCostos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.chEsquemaRecetas.Location = New System.Drawing.Point(12, 50)
        Me.chEsquemaRecetas.Name = "chEsquemaRecetas"
        Me.chEsquemaRecetas.Size = New System.Drawing.Size(180, 29)
        Me.chEsquemaRecetas.Text = "Esquema de recetas"
        Me.chDiaAnterior.Location = New System.Drawing.Point(200, 50)
        Me.chDiaAnterior.Name = "chDiaAnterior"
        Me.chDiaAnterior.Size = New System.Drawing.Size(180, 29)
        Me.chDiaAnterior.Text = "Del día anterior"
        Me.btnSucursales.Location = New System.Drawing.Point(390, 46)
        Me.btnSucursales.Name = "btnSucursales"
        Me.btnSucursales.Size = New System.Drawing.Size(120, 33)
        Me.btnSucursales.Text = "Sucursales"
        Me.btnMostrar.Location = New System.Drawing.Point(520, 46)
        Me.btnMostrar.Name = "btnMostrar"
        Me.btnMostrar.Size = New System.Drawing.Size(120, 33)
        Me.btnMostrar.Text = "Mostrar"
        Me.spcReporteProductos.Location = New System.Drawing.Point(12, 90)
        Me.spcReporteProductos.Name = "spcReporteProductos"
        Me.spcReporteProductos.Size = New System.Drawing.Size(960, 460)
        Me.spcReporteProductos.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.spcReporteProductos.SplitterDistance = 700
        Me.spcReporteProductos.Panel1.Controls.Add(Me.dgvFaltantes)
        Me.dgvFaltantes.Name = "dgvFaltantes"
        Me.dgvFaltantes.AllowUserToAddRows = False
        Me.dgvFaltantes.AllowUserToDeleteRows = False
        Me.dgvFaltantes.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvFaltantes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvFaltantes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFaltantes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFaltantes.Columns.Add("S", "SUCURSAL")
        Me.dgvFaltantes.Columns.Add("Faltante", "FALTANTE")
        Me.dgvFaltantes.Columns.Add("Articulo", "ARTÍCULO")
        Me.dgvFaltantes.Columns.Add("Faltante Real", "FALTANTE REAL")
        Me.dgvFaltantes.Columns.Add("Costo", "COSTO")
        Me.dgvFaltantes.Columns.Add("costouni", "COSTO UNITARIO")
        Me.dgvFaltantes.Columns.Add("Diferencia", "DIFERENCIA")
        Me.dgvFaltantes.Columns.Add("TOTAL", "TOTAL")
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(984, 562)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtpFechaActual, Me.cmbSucursal, Me.cmbArea, Me.cboCentroCostos, Me.chEsquemaRecetas, Me.chDiaAnterior, Me.btnSucursales, Me.btnMostrar, Me.spcReporteProductos})
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Name = "FormReporteProductosFaltantes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte de Productos Faltantes"
        CType(Me.dgvFaltantes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents dtpFechaActual As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents cmbArea As System.Windows.Forms.ComboBox
    Friend WithEvents cboCentroCostos As System.Windows.Forms.ComboBox
    Friend WithEvents chEsquemaRecetas As System.Windows.Forms.CheckBox
    Friend WithEvents chDiaAnterior As System.Windows.Forms.CheckBox
    Friend WithEvents btnSucursales As System.Windows.Forms.Button
    Friend WithEvents btnMostrar As System.Windows.Forms.Button
    Friend WithEvents spcReporteProductos As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvFaltantes As System.Windows.Forms.DataGridView
End Class
