<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEncuestas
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lbIDsucursal = New System.Windows.Forms.Label()
        Me.lbIDCliente = New System.Windows.Forms.Label()
        Me.lbSucursal = New System.Windows.Forms.Label()
        Me.lbTelefono = New System.Windows.Forms.Label()
        Me.lbNombre = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbEncuesta = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.btnFinalizada = New System.Windows.Forms.Button()
        Me.btnAplicar = New System.Windows.Forms.Button()
        Me.PanelCentrar = New System.Windows.Forms.Panel()
        Me.Panel3.SuspendLayout()
        Me.PanelCentrar.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-2, 90)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1008, 4)
        Me.Panel2.TabIndex = 145
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-2, 84)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 6)
        Me.Panel1.TabIndex = 144
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.SystemColors.Window
        Me.Panel3.Controls.Add(Me.PanelCentrar)
        Me.Panel3.Location = New System.Drawing.Point(-1, -2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1007, 86)
        Me.Panel3.TabIndex = 147
        '
        'lbIDsucursal
        '
        Me.lbIDsucursal.AutoSize = True
        Me.lbIDsucursal.Location = New System.Drawing.Point(906, 12)
        Me.lbIDsucursal.Name = "lbIDsucursal"
        Me.lbIDsucursal.Size = New System.Drawing.Size(65, 13)
        Me.lbIDsucursal.TabIndex = 10
        Me.lbIDsucursal.Text = "lbIDsucursal"
        Me.lbIDsucursal.Visible = False
        '
        'lbIDCliente
        '
        Me.lbIDCliente.AutoSize = True
        Me.lbIDCliente.Location = New System.Drawing.Point(843, 11)
        Me.lbIDCliente.Name = "lbIDCliente"
        Me.lbIDCliente.Size = New System.Drawing.Size(58, 13)
        Me.lbIDCliente.TabIndex = 9
        Me.lbIDCliente.Text = "lbIDCliente"
        Me.lbIDCliente.Visible = False
        '
        'lbSucursal
        '
        Me.lbSucursal.AutoSize = True
        Me.lbSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSucursal.Location = New System.Drawing.Point(648, 11)
        Me.lbSucursal.Name = "lbSucursal"
        Me.lbSucursal.Size = New System.Drawing.Size(89, 21)
        Me.lbSucursal.TabIndex = 8
        Me.lbSucursal.Text = "lbSucursal"
        '
        'lbTelefono
        '
        Me.lbTelefono.AutoSize = True
        Me.lbTelefono.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTelefono.Location = New System.Drawing.Point(435, 11)
        Me.lbTelefono.Name = "lbTelefono"
        Me.lbTelefono.Size = New System.Drawing.Size(92, 21)
        Me.lbTelefono.TabIndex = 7
        Me.lbTelefono.Text = "lbTelefono"
        '
        'lbNombre
        '
        Me.lbNombre.AutoSize = True
        Me.lbNombre.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNombre.Location = New System.Drawing.Point(198, 10)
        Me.lbNombre.Name = "lbNombre"
        Me.lbNombre.Size = New System.Drawing.Size(88, 21)
        Me.lbNombre.TabIndex = 6
        Me.lbNombre.Text = "lbNombre"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(356, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 21)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Teléfono:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(570, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 21)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Sucursal:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(47, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 21)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Nombre del cliente:"
        '
        'cmbEncuesta
        '
        Me.cmbEncuesta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEncuesta.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEncuesta.FormattingEnabled = True
        Me.cmbEncuesta.Items.AddRange(New Object() {"ENCUESTA DE SERVICIO"})
        Me.cmbEncuesta.Location = New System.Drawing.Point(201, 46)
        Me.cmbEncuesta.Name = "cmbEncuesta"
        Me.cmbEncuesta.Size = New System.Drawing.Size(332, 29)
        Me.cmbEncuesta.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(181, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Selecciona una encuesta:"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 97)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(1006, 475)
        Me.WebBrowser1.TabIndex = 148
        '
        'btnSalir
        '
        Me.btnSalir.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalir.Image = My.Resources.Resources.salir32x32
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalir.Location = New System.Drawing.Point(903, 41)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(91, 40)
        Me.btnSalir.TabIndex = 12
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnFinalizada
        '
        Me.btnFinalizada.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinalizada.Image = My.Resources.Resources.finalizar32x32
        Me.btnFinalizada.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFinalizada.Location = New System.Drawing.Point(734, 41)
        Me.btnFinalizada.Name = "btnFinalizada"
        Me.btnFinalizada.Size = New System.Drawing.Size(136, 40)
        Me.btnFinalizada.TabIndex = 11
        Me.btnFinalizada.Text = "Finalizar (F9)"
        Me.btnFinalizada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFinalizada.UseVisualStyleBackColor = True
        '
        'btnAplicar
        '
        Me.btnAplicar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAplicar.Image = My.Resources.Resources.continue32x32
        Me.btnAplicar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicar.Location = New System.Drawing.Point(574, 41)
        Me.btnAplicar.Name = "btnAplicar"
        Me.btnAplicar.Size = New System.Drawing.Size(125, 40)
        Me.btnAplicar.TabIndex = 2
        Me.btnAplicar.Text = "Aplicar (F1)"
        Me.btnAplicar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAplicar.UseVisualStyleBackColor = True
        '
        'PanelCentrar
        '
        Me.PanelCentrar.Controls.Add(Me.cmbEncuesta)
        Me.PanelCentrar.Controls.Add(Me.btnSalir)
        Me.PanelCentrar.Controls.Add(Me.Label1)
        Me.PanelCentrar.Controls.Add(Me.btnFinalizada)
        Me.PanelCentrar.Controls.Add(Me.btnAplicar)
        Me.PanelCentrar.Controls.Add(Me.lbIDsucursal)
        Me.PanelCentrar.Controls.Add(Me.Label2)
        Me.PanelCentrar.Controls.Add(Me.lbIDCliente)
        Me.PanelCentrar.Controls.Add(Me.Label3)
        Me.PanelCentrar.Controls.Add(Me.lbSucursal)
        Me.PanelCentrar.Controls.Add(Me.Label4)
        Me.PanelCentrar.Controls.Add(Me.lbTelefono)
        Me.PanelCentrar.Controls.Add(Me.lbNombre)
        Me.PanelCentrar.Location = New System.Drawing.Point(3, 1)
        Me.PanelCentrar.Name = "PanelCentrar"
        Me.PanelCentrar.Size = New System.Drawing.Size(1002, 86)
        Me.PanelCentrar.TabIndex = 13
        '
        'FormEncuestas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 574)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEncuestas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Encuestas Call Center"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel3.ResumeLayout(False)
        Me.PanelCentrar.ResumeLayout(False)
        Me.PanelCentrar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents btnAplicar As System.Windows.Forms.Button
    Friend WithEvents cmbEncuesta As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbSucursal As System.Windows.Forms.Label
    Friend WithEvents lbTelefono As System.Windows.Forms.Label
    Friend WithEvents lbNombre As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbIDsucursal As System.Windows.Forms.Label
    Friend WithEvents lbIDCliente As System.Windows.Forms.Label
    Friend WithEvents btnFinalizada As System.Windows.Forms.Button
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents PanelCentrar As System.Windows.Forms.Panel
End Class
