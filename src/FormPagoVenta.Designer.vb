<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPagoVenta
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTotalVenta = New System.Windows.Forms.TextBox()
        Me.cmbTipoPago = New System.Windows.Forms.ComboBox()
        Me.txtImporte = New System.Windows.Forms.TextBox()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.gridPagos = New System.Windows.Forms.DataGridView()
        Me.ID_TIPOPAGOVENTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FORMADEPAGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMPORTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMPORTEREAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbResumen = New System.Windows.Forms.Label()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        CType(Me.gridPagos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Text = "TOTAL VENTA:"
        Me.txtTotalVenta.Location = New System.Drawing.Point(140, 12)
        Me.txtTotalVenta.Name = "txtTotalVenta"
        Me.txtTotalVenta.ReadOnly = True
        Me.txtTotalVenta.Size = New System.Drawing.Size(150, 29)
        Me.txtTotalVenta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.cmbTipoPago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoPago.Location = New System.Drawing.Point(12, 52)
        Me.cmbTipoPago.Name = "cmbTipoPago"
        Me.cmbTipoPago.Size = New System.Drawing.Size(220, 29)
        Me.txtImporte.Location = New System.Drawing.Point(240, 52)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Size = New System.Drawing.Size(120, 29)
        Me.txtImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.btnAgregar.Location = New System.Drawing.Point(368, 50)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(100, 33)
        Me.btnAgregar.Text = "Agregar"
        Me.gridPagos.AllowUserToAddRows = False
        Me.gridPagos.AllowUserToDeleteRows = False
        Me.gridPagos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_TIPOPAGOVENTA, Me.FORMADEPAGO, Me.IMPORTE, Me.IMPORTEREAL})
        Me.gridPagos.Location = New System.Drawing.Point(12, 92)
        Me.gridPagos.MultiSelect = False
        Me.gridPagos.Name = "gridPagos"
        Me.gridPagos.ReadOnly = True
        Me.gridPagos.RowHeadersVisible = False
        Me.gridPagos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPagos.Size = New System.Drawing.Size(456, 150)
        Me.ID_TIPOPAGOVENTA.Name = "ID_TIPOPAGOVENTA"
        Me.ID_TIPOPAGOVENTA.Visible = False
        Me.FORMADEPAGO.HeaderText = "FORMA DE PAGO"
        Me.FORMADEPAGO.Name = "FORMADEPAGO"
        Me.FORMADEPAGO.Width = 220
        Me.IMPORTE.HeaderText = "IMPORTE"
        Me.IMPORTE.Name = "IMPORTE"
        Me.IMPORTEREAL.HeaderText = "APLICADO"
        Me.IMPORTEREAL.Name = "IMPORTEREAL"
        Me.lbResumen.AutoSize = True
        Me.lbResumen.Location = New System.Drawing.Point(12, 252)
        Me.lbResumen.Name = "lbResumen"
        Me.btnGuardar.Location = New System.Drawing.Point(262, 282)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(100, 36)
        Me.btnGuardar.Text = "Guardar"
        Me.btnCancelar.Location = New System.Drawing.Point(368, 282)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(100, 36)
        Me.btnCancelar.Text = "Cancelar"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(480, 330)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtTotalVenta, Me.cmbTipoPago, Me.txtImporte, Me.btnAgregar, Me.gridPagos, Me.lbResumen, Me.btnGuardar, Me.btnCancelar})
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormPagoVenta"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pago de la Venta"
        CType(Me.gridPagos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTotalVenta As System.Windows.Forms.TextBox
    Friend WithEvents cmbTipoPago As System.Windows.Forms.ComboBox
    Friend WithEvents txtImporte As System.Windows.Forms.TextBox
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents gridPagos As System.Windows.Forms.DataGridView
    Friend WithEvents ID_TIPOPAGOVENTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FORMADEPAGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMPORTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMPORTEREAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbResumen As System.Windows.Forms.Label
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
End Class
