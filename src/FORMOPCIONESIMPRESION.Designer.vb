<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOpcionesImpresion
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
        Me.CHKLST = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RDOSELECTEDROWS = New System.Windows.Forms.RadioButton()
        Me.RDOALLROWS = New System.Windows.Forms.RadioButton()
        Me.CHKFITTOPAGEWIDTH = New System.Windows.Forms.CheckBox()
        Me.TXTTITLE1 = New System.Windows.Forms.TextBox()
        Me.TXTTITLE2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BTNOK = New System.Windows.Forms.Button()
        Me.BTNMINIMIZAR = New System.Windows.Forms.Button()
        Me.BTNCANCEL = New System.Windows.Forms.Button()
        Me.CHKTOPAGEHOR = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CHKLST
        '
        Me.CHKLST.FormattingEnabled = True
        Me.CHKLST.Location = New System.Drawing.Point(4, 2)
        Me.CHKLST.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CHKLST.Name = "CHKLST"
        Me.CHKLST.Size = New System.Drawing.Size(379, 508)
        Me.CHKLST.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RDOSELECTEDROWS)
        Me.GroupBox1.Controls.Add(Me.RDOALLROWS)
        Me.GroupBox1.Location = New System.Drawing.Point(391, 5)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(436, 146)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filas para imprimir"
        '
        'RDOSELECTEDROWS
        '
        Me.RDOSELECTEDROWS.AutoSize = True
        Me.RDOSELECTEDROWS.Location = New System.Drawing.Point(42, 95)
        Me.RDOSELECTEDROWS.Name = "RDOSELECTEDROWS"
        Me.RDOSELECTEDROWS.Size = New System.Drawing.Size(126, 25)
        Me.RDOSELECTEDROWS.TabIndex = 1
        Me.RDOSELECTEDROWS.TabStop = True
        Me.RDOSELECTEDROWS.Text = "Seleccionados"
        Me.RDOSELECTEDROWS.UseVisualStyleBackColor = True
        '
        'RDOALLROWS
        '
        Me.RDOALLROWS.AutoSize = True
        Me.RDOALLROWS.Location = New System.Drawing.Point(42, 50)
        Me.RDOALLROWS.Name = "RDOALLROWS"
        Me.RDOALLROWS.Size = New System.Drawing.Size(223, 25)
        Me.RDOALLROWS.TabIndex = 0
        Me.RDOALLROWS.TabStop = True
        Me.RDOALLROWS.Text = "Todas las filas seleccionadas"
        Me.RDOALLROWS.UseVisualStyleBackColor = True
        '
        'CHKFITTOPAGEWIDTH
        '
        Me.CHKFITTOPAGEWIDTH.AutoSize = True
        Me.CHKFITTOPAGEWIDTH.Location = New System.Drawing.Point(432, 168)
        Me.CHKFITTOPAGEWIDTH.Name = "CHKFITTOPAGEWIDTH"
        Me.CHKFITTOPAGEWIDTH.Size = New System.Drawing.Size(257, 25)
        Me.CHKFITTOPAGEWIDTH.TabIndex = 2
        Me.CHKFITTOPAGEWIDTH.Text = "AJUSTAR AL ANCHO DE PÁGINA"
        Me.CHKFITTOPAGEWIDTH.UseVisualStyleBackColor = True
        '
        'TXTTITLE1
        '
        Me.TXTTITLE1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXTTITLE1.Location = New System.Drawing.Point(412, 282)
        Me.TXTTITLE1.MaxLength = 200
        Me.TXTTITLE1.Multiline = True
        Me.TXTTITLE1.Name = "TXTTITLE1"
        Me.TXTTITLE1.Size = New System.Drawing.Size(377, 52)
        Me.TXTTITLE1.TabIndex = 3
        '
        'TXTTITLE2
        '
        Me.TXTTITLE2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXTTITLE2.Location = New System.Drawing.Point(412, 364)
        Me.TXTTITLE2.MaxLength = 200
        Me.TXTTITLE2.Multiline = True
        Me.TXTTITLE2.Name = "TXTTITLE2"
        Me.TXTTITLE2.Size = New System.Drawing.Size(377, 57)
        Me.TXTTITLE2.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(408, 258)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 21)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Título del reporte"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(408, 340)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 21)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Subtítulo del reporte"
        '
        'BTNOK
        '
        Me.BTNOK.Location = New System.Drawing.Point(486, 453)
        Me.BTNOK.Name = "BTNOK"
        Me.BTNOK.Size = New System.Drawing.Size(75, 43)
        Me.BTNOK.TabIndex = 7
        Me.BTNOK.Text = "Ok"
        Me.BTNOK.UseVisualStyleBackColor = True
        '
        'BTNMINIMIZAR
        '
        Me.BTNMINIMIZAR.Location = New System.Drawing.Point(576, 453)
        Me.BTNMINIMIZAR.Name = "BTNMINIMIZAR"
        Me.BTNMINIMIZAR.Size = New System.Drawing.Size(93, 43)
        Me.BTNMINIMIZAR.TabIndex = 8
        Me.BTNMINIMIZAR.Text = "Minimizar"
        Me.BTNMINIMIZAR.UseVisualStyleBackColor = True
        '
        'BTNCANCEL
        '
        Me.BTNCANCEL.Location = New System.Drawing.Point(686, 453)
        Me.BTNCANCEL.Name = "BTNCANCEL"
        Me.BTNCANCEL.Size = New System.Drawing.Size(91, 43)
        Me.BTNCANCEL.TabIndex = 9
        Me.BTNCANCEL.Text = "Cancelar"
        Me.BTNCANCEL.UseVisualStyleBackColor = True
        '
        'CHKTOPAGEHOR
        '
        Me.CHKTOPAGEHOR.AutoSize = True
        Me.CHKTOPAGEHOR.Location = New System.Drawing.Point(433, 203)
        Me.CHKTOPAGEHOR.Name = "CHKTOPAGEHOR"
        Me.CHKTOPAGEHOR.Size = New System.Drawing.Size(185, 25)
        Me.CHKTOPAGEHOR.TabIndex = 10
        Me.CHKTOPAGEHOR.Text = "PÁGINA HORIZONTAL"
        Me.CHKTOPAGEHOR.UseVisualStyleBackColor = True
        '
        'FormOpcionesImpresion
        '
        Me.AccessibleName = "chec"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(833, 517)
        Me.Controls.Add(Me.CHKTOPAGEHOR)
        Me.Controls.Add(Me.BTNCANCEL)
        Me.Controls.Add(Me.BTNMINIMIZAR)
        Me.Controls.Add(Me.BTNOK)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TXTTITLE2)
        Me.Controls.Add(Me.TXTTITLE1)
        Me.Controls.Add(Me.CHKFITTOPAGEWIDTH)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CHKLST)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormOpcionesImpresion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CHKLST As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RDOSELECTEDROWS As System.Windows.Forms.RadioButton
    Friend WithEvents RDOALLROWS As System.Windows.Forms.RadioButton
    Friend WithEvents CHKFITTOPAGEWIDTH As System.Windows.Forms.CheckBox
    Friend WithEvents TXTTITLE1 As System.Windows.Forms.TextBox
    Friend WithEvents TXTTITLE2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BTNOK As System.Windows.Forms.Button
    Friend WithEvents BTNMINIMIZAR As System.Windows.Forms.Button
    Friend WithEvents BTNCANCEL As System.Windows.Forms.Button
    Friend WithEvents CHKTOPAGEHOR As System.Windows.Forms.CheckBox
End Class
