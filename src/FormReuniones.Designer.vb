<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormReuniones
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
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAsunto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtParticipantes = New System.Windows.Forms.TextBox()
        Me.btnAgendar = New System.Windows.Forms.Button()
        Me.dgvReuniones = New System.Windows.Forms.DataGridView()
        CType(Me.dgvReuniones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Fecha:"
        Me.dtpFecha.Location = New System.Drawing.Point(120, 12)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(200, 29)
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.Label2.Location = New System.Drawing.Point(12, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Asunto:"
        Me.txtAsunto.Location = New System.Drawing.Point(120, 49)
        Me.txtAsunto.Name = "txtAsunto"
        Me.txtAsunto.Size = New System.Drawing.Size(430, 29)
        Me.Label3.Location = New System.Drawing.Point(12, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Participantes:"
        Me.txtParticipantes.Location = New System.Drawing.Point(120, 86)
        Me.txtParticipantes.Name = "txtParticipantes"
        Me.txtParticipantes.Size = New System.Drawing.Size(430, 29)
        Me.btnAgendar.Location = New System.Drawing.Point(560, 84)
        Me.btnAgendar.Name = "btnAgendar"
        Me.btnAgendar.Size = New System.Drawing.Size(110, 33)
        Me.btnAgendar.Text = "Agendar"
        Me.dgvReuniones.Location = New System.Drawing.Point(12, 126)
        Me.dgvReuniones.Name = "dgvReuniones"
        Me.dgvReuniones.Size = New System.Drawing.Size(660, 324)
        Me.dgvReuniones.AllowUserToAddRows = False
        Me.dgvReuniones.AllowUserToDeleteRows = False
        Me.dgvReuniones.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvReuniones.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvReuniones.ReadOnly = True
        Me.dgvReuniones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(684, 462)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.dtpFecha, Me.Label2, Me.txtAsunto, Me.Label3, Me.txtParticipantes, Me.btnAgendar, Me.dgvReuniones})
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Name = "FormReuniones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agendar Reuniones"
        CType(Me.dgvReuniones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAsunto As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtParticipantes As System.Windows.Forms.TextBox
    Friend WithEvents btnAgendar As System.Windows.Forms.Button
    Friend WithEvents dgvReuniones As System.Windows.Forms.DataGridView
End Class
