<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfiguracionMediciones2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfiguracionMediciones2))
        Me.grpSucursales = New System.Windows.Forms.GroupBox()
        Me.CheckTodo = New System.Windows.Forms.CheckBox()
        Me.CheckedListSucursal = New System.Windows.Forms.CheckedListBox()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.lblSucursal = New System.Windows.Forms.Label()
        Me.grpTarde = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCostoTardeLuz = New System.Windows.Forms.TextBox()
        Me.txtHolguraTardeLuz = New System.Windows.Forms.TextBox()
        Me.txtConsumoTardeLuz = New System.Windows.Forms.TextBox()
        Me.txtCostoTardeGas = New System.Windows.Forms.TextBox()
        Me.txtHolguraTardeGas = New System.Windows.Forms.TextBox()
        Me.txtConsumoTardeGas = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCostoTardeAgua = New System.Windows.Forms.TextBox()
        Me.txtConsumoTardeAgua = New System.Windows.Forms.TextBox()
        Me.txtHolguraTardeAgua = New System.Windows.Forms.TextBox()
        Me.grpMañana = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCostoMañanaLuz = New System.Windows.Forms.TextBox()
        Me.txtHolguraMañanaLuz = New System.Windows.Forms.TextBox()
        Me.txtConsumoMañanaLuz = New System.Windows.Forms.TextBox()
        Me.txtCostoMañanaGas = New System.Windows.Forms.TextBox()
        Me.txtHolguraMañanaGas = New System.Windows.Forms.TextBox()
        Me.txtConsumoMañanaGas = New System.Windows.Forms.TextBox()
        Me.lblConsumoMañana = New System.Windows.Forms.Label()
        Me.lblCostoMañana = New System.Windows.Forms.Label()
        Me.lblAgua = New System.Windows.Forms.Label()
        Me.lblHolguraMañana = New System.Windows.Forms.Label()
        Me.lblGas = New System.Windows.Forms.Label()
        Me.lblLuz = New System.Windows.Forms.Label()
        Me.txtCostoMañanaAgua = New System.Windows.Forms.TextBox()
        Me.txtConsumoMañanaAgua = New System.Windows.Forms.TextBox()
        Me.txtHolguraMañanaAgua = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSBuscar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSImprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.grpSucursales.SuspendLayout()
        Me.grpTarde.SuspendLayout()
        Me.grpMañana.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSucursales
        '
        Me.grpSucursales.Controls.Add(Me.CheckTodo)
        Me.grpSucursales.Controls.Add(Me.CheckedListSucursal)
        Me.grpSucursales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSucursales.Location = New System.Drawing.Point(414, 167)
        Me.grpSucursales.Name = "grpSucursales"
        Me.grpSucursales.Size = New System.Drawing.Size(213, 340)
        Me.grpSucursales.TabIndex = 275
        Me.grpSucursales.TabStop = False
        Me.grpSucursales.Text = "Sucursales que aplica"
        '
        'CheckTodo
        '
        Me.CheckTodo.AutoSize = True
        Me.CheckTodo.BackColor = System.Drawing.Color.Transparent
        Me.CheckTodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckTodo.Location = New System.Drawing.Point(16, 21)
        Me.CheckTodo.Name = "CheckTodo"
        Me.CheckTodo.Size = New System.Drawing.Size(142, 20)
        Me.CheckTodo.TabIndex = 259
        Me.CheckTodo.Text = "Seleccionar Todas"
        Me.CheckTodo.UseVisualStyleBackColor = False
        '
        'CheckedListSucursal
        '
        Me.CheckedListSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListSucursal.FormattingEnabled = True
        Me.CheckedListSucursal.Location = New System.Drawing.Point(14, 42)
        Me.CheckedListSucursal.Name = "CheckedListSucursal"
        Me.CheckedListSucursal.Size = New System.Drawing.Size(187, 276)
        Me.CheckedListSucursal.TabIndex = 260
        '
        'cmbSucursal
        '
        Me.cmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSucursal.FormattingEnabled = True
        Me.cmbSucursal.Location = New System.Drawing.Point(80, 130)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(317, 24)
        Me.cmbSucursal.TabIndex = 274
        '
        'lblSucursal
        '
        Me.lblSucursal.AutoSize = True
        Me.lblSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSucursal.Location = New System.Drawing.Point(11, 133)
        Me.lblSucursal.Name = "lblSucursal"
        Me.lblSucursal.Size = New System.Drawing.Size(63, 16)
        Me.lblSucursal.TabIndex = 273
        Me.lblSucursal.Text = "Sucursal:"
        '
        'grpTarde
        '
        Me.grpTarde.Controls.Add(Me.Label13)
        Me.grpTarde.Controls.Add(Me.Label12)
        Me.grpTarde.Controls.Add(Me.Label11)
        Me.grpTarde.Controls.Add(Me.txtCostoTardeLuz)
        Me.grpTarde.Controls.Add(Me.txtHolguraTardeLuz)
        Me.grpTarde.Controls.Add(Me.txtConsumoTardeLuz)
        Me.grpTarde.Controls.Add(Me.txtCostoTardeGas)
        Me.grpTarde.Controls.Add(Me.txtHolguraTardeGas)
        Me.grpTarde.Controls.Add(Me.txtConsumoTardeGas)
        Me.grpTarde.Controls.Add(Me.Label1)
        Me.grpTarde.Controls.Add(Me.Label2)
        Me.grpTarde.Controls.Add(Me.Label3)
        Me.grpTarde.Controls.Add(Me.Label4)
        Me.grpTarde.Controls.Add(Me.Label5)
        Me.grpTarde.Controls.Add(Me.Label6)
        Me.grpTarde.Controls.Add(Me.txtCostoTardeAgua)
        Me.grpTarde.Controls.Add(Me.txtConsumoTardeAgua)
        Me.grpTarde.Controls.Add(Me.txtHolguraTardeAgua)
        Me.grpTarde.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTarde.Location = New System.Drawing.Point(11, 345)
        Me.grpTarde.Name = "grpTarde"
        Me.grpTarde.Size = New System.Drawing.Size(386, 162)
        Me.grpTarde.TabIndex = 272
        Me.grpTarde.TabStop = False
        Me.grpTarde.Text = "Configuración para la tarde"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(257, 107)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 13)
        Me.Label13.TabIndex = 261
        Me.Label13.Text = "%"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(257, 77)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 13)
        Me.Label12.TabIndex = 260
        Me.Label12.Text = "%"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(257, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 259
        Me.Label11.Text = "%"
        '
        'txtCostoTardeLuz
        '
        Me.txtCostoTardeLuz.Location = New System.Drawing.Point(282, 104)
        Me.txtCostoTardeLuz.Name = "txtCostoTardeLuz"
        Me.txtCostoTardeLuz.Size = New System.Drawing.Size(88, 22)
        Me.txtCostoTardeLuz.TabIndex = 255
        Me.txtCostoTardeLuz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHolguraTardeLuz
        '
        Me.txtHolguraTardeLuz.Location = New System.Drawing.Point(182, 104)
        Me.txtHolguraTardeLuz.Name = "txtHolguraTardeLuz"
        Me.txtHolguraTardeLuz.Size = New System.Drawing.Size(69, 22)
        Me.txtHolguraTardeLuz.TabIndex = 254
        Me.txtHolguraTardeLuz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConsumoTardeLuz
        '
        Me.txtConsumoTardeLuz.Location = New System.Drawing.Point(55, 104)
        Me.txtConsumoTardeLuz.Name = "txtConsumoTardeLuz"
        Me.txtConsumoTardeLuz.Size = New System.Drawing.Size(100, 22)
        Me.txtConsumoTardeLuz.TabIndex = 253
        Me.txtConsumoTardeLuz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCostoTardeGas
        '
        Me.txtCostoTardeGas.Location = New System.Drawing.Point(282, 74)
        Me.txtCostoTardeGas.Name = "txtCostoTardeGas"
        Me.txtCostoTardeGas.Size = New System.Drawing.Size(88, 22)
        Me.txtCostoTardeGas.TabIndex = 252
        Me.txtCostoTardeGas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHolguraTardeGas
        '
        Me.txtHolguraTardeGas.Location = New System.Drawing.Point(182, 74)
        Me.txtHolguraTardeGas.Name = "txtHolguraTardeGas"
        Me.txtHolguraTardeGas.Size = New System.Drawing.Size(69, 22)
        Me.txtHolguraTardeGas.TabIndex = 251
        Me.txtHolguraTardeGas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConsumoTardeGas
        '
        Me.txtConsumoTardeGas.Location = New System.Drawing.Point(55, 74)
        Me.txtConsumoTardeGas.Name = "txtConsumoTardeGas"
        Me.txtConsumoTardeGas.Size = New System.Drawing.Size(100, 22)
        Me.txtConsumoTardeGas.TabIndex = 250
        Me.txtConsumoTardeGas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(49, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 16)
        Me.Label1.TabIndex = 247
        Me.Label1.Text = "Consumo Promedio"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(279, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 16)
        Me.Label2.TabIndex = 249
        Me.Label2.Text = "Costo Unidad"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 16)
        Me.Label3.TabIndex = 241
        Me.Label3.Text = "Agua:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(178, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 16)
        Me.Label4.TabIndex = 248
        Me.Label4.Text = "% Holgura"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 16)
        Me.Label5.TabIndex = 242
        Me.Label5.Text = "Gas:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 16)
        Me.Label6.TabIndex = 243
        Me.Label6.Text = "Luz:"
        '
        'txtCostoTardeAgua
        '
        Me.txtCostoTardeAgua.Location = New System.Drawing.Point(282, 44)
        Me.txtCostoTardeAgua.Name = "txtCostoTardeAgua"
        Me.txtCostoTardeAgua.Size = New System.Drawing.Size(88, 22)
        Me.txtCostoTardeAgua.TabIndex = 246
        Me.txtCostoTardeAgua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConsumoTardeAgua
        '
        Me.txtConsumoTardeAgua.Location = New System.Drawing.Point(55, 44)
        Me.txtConsumoTardeAgua.Name = "txtConsumoTardeAgua"
        Me.txtConsumoTardeAgua.Size = New System.Drawing.Size(100, 22)
        Me.txtConsumoTardeAgua.TabIndex = 244
        Me.txtConsumoTardeAgua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHolguraTardeAgua
        '
        Me.txtHolguraTardeAgua.Location = New System.Drawing.Point(182, 44)
        Me.txtHolguraTardeAgua.Name = "txtHolguraTardeAgua"
        Me.txtHolguraTardeAgua.Size = New System.Drawing.Size(69, 22)
        Me.txtHolguraTardeAgua.TabIndex = 245
        Me.txtHolguraTardeAgua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpMañana
        '
        Me.grpMañana.Controls.Add(Me.Label10)
        Me.grpMañana.Controls.Add(Me.Label8)
        Me.grpMañana.Controls.Add(Me.Label7)
        Me.grpMañana.Controls.Add(Me.txtCostoMañanaLuz)
        Me.grpMañana.Controls.Add(Me.txtHolguraMañanaLuz)
        Me.grpMañana.Controls.Add(Me.txtConsumoMañanaLuz)
        Me.grpMañana.Controls.Add(Me.txtCostoMañanaGas)
        Me.grpMañana.Controls.Add(Me.txtHolguraMañanaGas)
        Me.grpMañana.Controls.Add(Me.txtConsumoMañanaGas)
        Me.grpMañana.Controls.Add(Me.lblConsumoMañana)
        Me.grpMañana.Controls.Add(Me.lblCostoMañana)
        Me.grpMañana.Controls.Add(Me.lblAgua)
        Me.grpMañana.Controls.Add(Me.lblHolguraMañana)
        Me.grpMañana.Controls.Add(Me.lblGas)
        Me.grpMañana.Controls.Add(Me.lblLuz)
        Me.grpMañana.Controls.Add(Me.txtCostoMañanaAgua)
        Me.grpMañana.Controls.Add(Me.txtConsumoMañanaAgua)
        Me.grpMañana.Controls.Add(Me.txtHolguraMañanaAgua)
        Me.grpMañana.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMañana.Location = New System.Drawing.Point(11, 167)
        Me.grpMañana.Name = "grpMañana"
        Me.grpMañana.Size = New System.Drawing.Size(386, 155)
        Me.grpMañana.TabIndex = 271
        Me.grpMañana.TabStop = False
        Me.grpMañana.Text = "Configuración para la mañana"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(256, 110)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.TabIndex = 258
        Me.Label10.Text = "%"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(256, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 13)
        Me.Label8.TabIndex = 257
        Me.Label8.Text = "%"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(256, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 13)
        Me.Label7.TabIndex = 256
        Me.Label7.Text = "%"
        '
        'txtCostoMañanaLuz
        '
        Me.txtCostoMañanaLuz.Location = New System.Drawing.Point(281, 107)
        Me.txtCostoMañanaLuz.Name = "txtCostoMañanaLuz"
        Me.txtCostoMañanaLuz.Size = New System.Drawing.Size(88, 22)
        Me.txtCostoMañanaLuz.TabIndex = 255
        Me.txtCostoMañanaLuz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHolguraMañanaLuz
        '
        Me.txtHolguraMañanaLuz.Location = New System.Drawing.Point(181, 107)
        Me.txtHolguraMañanaLuz.Name = "txtHolguraMañanaLuz"
        Me.txtHolguraMañanaLuz.Size = New System.Drawing.Size(69, 22)
        Me.txtHolguraMañanaLuz.TabIndex = 254
        Me.txtHolguraMañanaLuz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConsumoMañanaLuz
        '
        Me.txtConsumoMañanaLuz.Location = New System.Drawing.Point(55, 107)
        Me.txtConsumoMañanaLuz.Name = "txtConsumoMañanaLuz"
        Me.txtConsumoMañanaLuz.Size = New System.Drawing.Size(100, 22)
        Me.txtConsumoMañanaLuz.TabIndex = 253
        Me.txtConsumoMañanaLuz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCostoMañanaGas
        '
        Me.txtCostoMañanaGas.Location = New System.Drawing.Point(281, 77)
        Me.txtCostoMañanaGas.Name = "txtCostoMañanaGas"
        Me.txtCostoMañanaGas.Size = New System.Drawing.Size(88, 22)
        Me.txtCostoMañanaGas.TabIndex = 252
        Me.txtCostoMañanaGas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHolguraMañanaGas
        '
        Me.txtHolguraMañanaGas.Location = New System.Drawing.Point(181, 77)
        Me.txtHolguraMañanaGas.Name = "txtHolguraMañanaGas"
        Me.txtHolguraMañanaGas.Size = New System.Drawing.Size(69, 22)
        Me.txtHolguraMañanaGas.TabIndex = 251
        Me.txtHolguraMañanaGas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConsumoMañanaGas
        '
        Me.txtConsumoMañanaGas.Location = New System.Drawing.Point(55, 77)
        Me.txtConsumoMañanaGas.Name = "txtConsumoMañanaGas"
        Me.txtConsumoMañanaGas.Size = New System.Drawing.Size(100, 22)
        Me.txtConsumoMañanaGas.TabIndex = 250
        Me.txtConsumoMañanaGas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblConsumoMañana
        '
        Me.lblConsumoMañana.AutoSize = True
        Me.lblConsumoMañana.Location = New System.Drawing.Point(52, 21)
        Me.lblConsumoMañana.Name = "lblConsumoMañana"
        Me.lblConsumoMañana.Size = New System.Drawing.Size(127, 16)
        Me.lblConsumoMañana.TabIndex = 247
        Me.lblConsumoMañana.Text = "Consumo Promedio"
        '
        'lblCostoMañana
        '
        Me.lblCostoMañana.AutoSize = True
        Me.lblCostoMañana.Location = New System.Drawing.Point(279, 21)
        Me.lblCostoMañana.Name = "lblCostoMañana"
        Me.lblCostoMañana.Size = New System.Drawing.Size(90, 16)
        Me.lblCostoMañana.TabIndex = 249
        Me.lblCostoMañana.Text = "Costo Unidad"
        '
        'lblAgua
        '
        Me.lblAgua.AutoSize = True
        Me.lblAgua.Location = New System.Drawing.Point(6, 47)
        Me.lblAgua.Name = "lblAgua"
        Me.lblAgua.Size = New System.Drawing.Size(43, 16)
        Me.lblAgua.TabIndex = 241
        Me.lblAgua.Text = "Agua:"
        '
        'lblHolguraMañana
        '
        Me.lblHolguraMañana.AutoSize = True
        Me.lblHolguraMañana.Location = New System.Drawing.Point(179, 21)
        Me.lblHolguraMañana.Name = "lblHolguraMañana"
        Me.lblHolguraMañana.Size = New System.Drawing.Size(71, 16)
        Me.lblHolguraMañana.TabIndex = 248
        Me.lblHolguraMañana.Text = "% Holgura"
        '
        'lblGas
        '
        Me.lblGas.AutoSize = True
        Me.lblGas.Location = New System.Drawing.Point(6, 80)
        Me.lblGas.Name = "lblGas"
        Me.lblGas.Size = New System.Drawing.Size(36, 16)
        Me.lblGas.TabIndex = 242
        Me.lblGas.Text = "Gas:"
        '
        'lblLuz
        '
        Me.lblLuz.AutoSize = True
        Me.lblLuz.Location = New System.Drawing.Point(6, 110)
        Me.lblLuz.Name = "lblLuz"
        Me.lblLuz.Size = New System.Drawing.Size(31, 16)
        Me.lblLuz.TabIndex = 243
        Me.lblLuz.Text = "Luz:"
        '
        'txtCostoMañanaAgua
        '
        Me.txtCostoMañanaAgua.Location = New System.Drawing.Point(281, 47)
        Me.txtCostoMañanaAgua.Name = "txtCostoMañanaAgua"
        Me.txtCostoMañanaAgua.Size = New System.Drawing.Size(88, 22)
        Me.txtCostoMañanaAgua.TabIndex = 246
        Me.txtCostoMañanaAgua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConsumoMañanaAgua
        '
        Me.txtConsumoMañanaAgua.Location = New System.Drawing.Point(55, 47)
        Me.txtConsumoMañanaAgua.Name = "txtConsumoMañanaAgua"
        Me.txtConsumoMañanaAgua.Size = New System.Drawing.Size(100, 22)
        Me.txtConsumoMañanaAgua.TabIndex = 244
        Me.txtConsumoMañanaAgua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHolguraMañanaAgua
        '
        Me.txtHolguraMañanaAgua.Location = New System.Drawing.Point(181, 47)
        Me.txtHolguraMañanaAgua.Name = "txtHolguraMañanaAgua"
        Me.txtHolguraMañanaAgua.Size = New System.Drawing.Size(69, 22)
        Me.txtHolguraMañanaAgua.TabIndex = 245
        Me.txtHolguraMañanaAgua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(497, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(147, 97)
        Me.PictureBox1.TabIndex = 270
        Me.PictureBox1.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.Yellow
        Me.Panel4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel4.Location = New System.Drawing.Point(0, 106)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(713, 5)
        Me.Panel4.TabIndex = 269
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.Navy
        Me.Panel3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel3.Location = New System.Drawing.Point(0, 97)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(713, 9)
        Me.Panel3.TabIndex = 268
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBuscar, Me.TSGuardar, Me.TSImprimir, Me.TSSalir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(644, 96)
        Me.ToolStrip1.TabIndex = 267
        Me.ToolStrip1.Text = "ToolStrip"
        '
        'TSBuscar
        '
        Me.TSBuscar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSBuscar.Image = My.Resources.Resources.google_web_search_64
        Me.TSBuscar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBuscar.Name = "TSBuscar"
        Me.TSBuscar.Size = New System.Drawing.Size(68, 93)
        Me.TSBuscar.Text = "Buscar"
        Me.TSBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.ForeColor = System.Drawing.Color.Black
        Me.TSGuardar.Image = My.Resources.Resources._1390967628_save
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(68, 93)
        Me.TSGuardar.Text = "Guardar"
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Guarda o actualiza la información del presupuesto"
        '
        'TSImprimir
        '
        Me.TSImprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSImprimir.ForeColor = System.Drawing.Color.Black
        Me.TSImprimir.Image = My.Resources.Resources.print
        Me.TSImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSImprimir.Name = "TSImprimir"
        Me.TSImprimir.Size = New System.Drawing.Size(68, 93)
        Me.TSImprimir.Text = "Imprimir"
        Me.TSImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSImprimir.ToolTipText = "Imprime el presupuesto del año seleccionado"
        Me.TSImprimir.Visible = False
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.ForeColor = System.Drawing.Color.Black
        Me.TSSalir.Image = My.Resources.Resources.logout_icon
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 93)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'FormConfiguracionMediciones2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(641, 529)
        Me.Controls.Add(Me.grpSucursales)
        Me.Controls.Add(Me.cmbSucursal)
        Me.Controls.Add(Me.lblSucursal)
        Me.Controls.Add(Me.grpTarde)
        Me.Controls.Add(Me.grpMañana)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormConfiguracionMediciones2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración de Mediciones"
        Me.grpSucursales.ResumeLayout(False)
        Me.grpSucursales.PerformLayout()
        Me.grpTarde.ResumeLayout(False)
        Me.grpTarde.PerformLayout()
        Me.grpMañana.ResumeLayout(False)
        Me.grpMañana.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpSucursales As System.Windows.Forms.GroupBox
    Friend WithEvents CheckTodo As System.Windows.Forms.CheckBox
    Friend WithEvents CheckedListSucursal As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents lblSucursal As System.Windows.Forms.Label
    Friend WithEvents grpTarde As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCostoTardeLuz As System.Windows.Forms.TextBox
    Friend WithEvents txtHolguraTardeLuz As System.Windows.Forms.TextBox
    Friend WithEvents txtConsumoTardeLuz As System.Windows.Forms.TextBox
    Friend WithEvents txtCostoTardeGas As System.Windows.Forms.TextBox
    Friend WithEvents txtHolguraTardeGas As System.Windows.Forms.TextBox
    Friend WithEvents txtConsumoTardeGas As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCostoTardeAgua As System.Windows.Forms.TextBox
    Friend WithEvents txtConsumoTardeAgua As System.Windows.Forms.TextBox
    Friend WithEvents txtHolguraTardeAgua As System.Windows.Forms.TextBox
    Friend WithEvents grpMañana As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCostoMañanaLuz As System.Windows.Forms.TextBox
    Friend WithEvents txtHolguraMañanaLuz As System.Windows.Forms.TextBox
    Friend WithEvents txtConsumoMañanaLuz As System.Windows.Forms.TextBox
    Friend WithEvents txtCostoMañanaGas As System.Windows.Forms.TextBox
    Friend WithEvents txtHolguraMañanaGas As System.Windows.Forms.TextBox
    Friend WithEvents txtConsumoMañanaGas As System.Windows.Forms.TextBox
    Friend WithEvents lblConsumoMañana As System.Windows.Forms.Label
    Friend WithEvents lblCostoMañana As System.Windows.Forms.Label
    Friend WithEvents lblAgua As System.Windows.Forms.Label
    Friend WithEvents lblHolguraMañana As System.Windows.Forms.Label
    Friend WithEvents lblGas As System.Windows.Forms.Label
    Friend WithEvents lblLuz As System.Windows.Forms.Label
    Friend WithEvents txtCostoMañanaAgua As System.Windows.Forms.TextBox
    Friend WithEvents txtConsumoMañanaAgua As System.Windows.Forms.TextBox
    Friend WithEvents txtHolguraMañanaAgua As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
End Class
