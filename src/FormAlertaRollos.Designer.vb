<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAlertaRollos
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAlertaRollos))
        Me.pbAlerta = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TSTitulo = New System.Windows.Forms.ToolStrip()
        Me.pbtn_cerrar = New System.Windows.Forms.PictureBox()
        Me.pbtnRefrescar = New System.Windows.Forms.PictureBox()
        Me.TimerColorFondo = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pbAlerta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbtn_cerrar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbtnRefrescar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbAlerta
        '
        Me.pbAlerta.BackColor = System.Drawing.Color.Transparent
        Me.pbAlerta.Image = CType(resources.GetObject("pbAlerta.Image"), System.Drawing.Image)
        Me.pbAlerta.Location = New System.Drawing.Point(142, 81)
        Me.pbAlerta.Name = "pbAlerta"
        Me.pbAlerta.Size = New System.Drawing.Size(256, 235)
        Me.pbAlerta.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbAlerta.TabIndex = 0
        Me.pbAlerta.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Maroon
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(87, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(361, 25)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ALERTA DE ROLLOS PENDIENTES"
        '
        'TSTitulo
        '
        Me.TSTitulo.AutoSize = False
        Me.TSTitulo.BackColor = System.Drawing.Color.Transparent
        Me.TSTitulo.BackgroundImage = My.Resources.Resources.bgazul2
        Me.TSTitulo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TSTitulo.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.TSTitulo.Location = New System.Drawing.Point(0, 0)
        Me.TSTitulo.Name = "TSTitulo"
        Me.TSTitulo.Size = New System.Drawing.Size(563, 55)
        Me.TSTitulo.TabIndex = 2
        Me.TSTitulo.Text = "ToolStrip1"
        '
        'pbtn_cerrar
        '
        Me.pbtn_cerrar.BackColor = System.Drawing.Color.Maroon
        Me.pbtn_cerrar.ErrorImage = Nothing
        Me.pbtn_cerrar.Image = My.Resources.Resources.cerrar24x24
        Me.pbtn_cerrar.Location = New System.Drawing.Point(522, 12)
        Me.pbtn_cerrar.Name = "pbtn_cerrar"
        Me.pbtn_cerrar.Size = New System.Drawing.Size(30, 28)
        Me.pbtn_cerrar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbtn_cerrar.TabIndex = 7
        Me.pbtn_cerrar.TabStop = False
        '
        'pbtnRefrescar
        '
        Me.pbtnRefrescar.BackColor = System.Drawing.Color.MidnightBlue
        Me.pbtnRefrescar.Image = My.Resources.Resources.refrescar24x24
        Me.pbtnRefrescar.Location = New System.Drawing.Point(491, 12)
        Me.pbtnRefrescar.Name = "pbtnRefrescar"
        Me.pbtnRefrescar.Size = New System.Drawing.Size(29, 28)
        Me.pbtnRefrescar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbtnRefrescar.TabIndex = 6
        Me.pbtnRefrescar.TabStop = False
        Me.pbtnRefrescar.Visible = False
        '
        'TimerColorFondo
        '
        Me.TimerColorFondo.Interval = 1000
        '
        'FormAlertaRollos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.BackgroundImage = My.Resources.Resources.bgazul2
        Me.ClientSize = New System.Drawing.Size(563, 359)
        Me.Controls.Add(Me.pbtn_cerrar)
        Me.Controls.Add(Me.pbtnRefrescar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TSTitulo)
        Me.Controls.Add(Me.pbAlerta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormAlertaRollos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FormAlertaRollos"
        CType(Me.pbAlerta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbtn_cerrar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbtnRefrescar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbAlerta As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TSTitulo As System.Windows.Forms.ToolStrip
    Friend WithEvents pbtn_cerrar As System.Windows.Forms.PictureBox
    Friend WithEvents pbtnRefrescar As System.Windows.Forms.PictureBox
    Friend WithEvents TimerColorFondo As System.Windows.Forms.Timer
End Class
