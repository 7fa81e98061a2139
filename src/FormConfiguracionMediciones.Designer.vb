<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConfiguracionMediciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfiguracionMediciones))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TSBuscar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSImprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.txtConsumoMañanaAgua = New System.Windows.Forms.TextBox()
        Me.txtCostoAgua = New System.Windows.Forms.TextBox()
        Me.lblLuz = New System.Windows.Forms.Label()
        Me.lblGas = New System.Windows.Forms.Label()
        Me.lblHolguraMañana = New System.Windows.Forms.Label()
        Me.lblAgua = New System.Windows.Forms.Label()
        Me.lblConsumoMañana = New System.Windows.Forms.Label()
        Me.txtConsumoMañanaGas = New System.Windows.Forms.TextBox()
        Me.txtCostoGas = New System.Windows.Forms.TextBox()
        Me.txtConsumoMañanaLuz = New System.Windows.Forms.TextBox()
        Me.txtCostoLuz = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.grpMañana = New System.Windows.Forms.GroupBox()
        Me.txtHolguraMañanaLuz = New System.Windows.Forms.NumericUpDown()
        Me.txtHolguraMañanaAgua = New System.Windows.Forms.NumericUpDown()
        Me.txtHolguraMañanaGas = New System.Windows.Forms.NumericUpDown()
        Me.txtConsumoTardeAgua = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtConsumoTardeGas = New System.Windows.Forms.TextBox()
        Me.txtConsumoTardeLuz = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.grpTarde = New System.Windows.Forms.GroupBox()
        Me.txtHolguraTardeLuz = New System.Windows.Forms.NumericUpDown()
        Me.txtHolguraTardeGas = New System.Windows.Forms.NumericUpDown()
        Me.txtHolguraTardeAgua = New System.Windows.Forms.NumericUpDown()
        Me.lblSucursal = New System.Windows.Forms.Label()
        Me.cmbSucursal = New System.Windows.Forms.ComboBox()
        Me.CheckedListSucursal = New System.Windows.Forms.CheckedListBox()
        Me.CheckTodo = New System.Windows.Forms.CheckBox()
        Me.grpSucursales = New System.Windows.Forms.GroupBox()
        Me.grpCostoUnidad = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.txtHolguraMañanaLuz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHolguraMañanaAgua, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHolguraMañanaGas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHolguraTardeLuz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHolguraTardeGas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHolguraTardeAgua, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSucursales.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.Navy
        Me.Panel3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel3.Location = New System.Drawing.Point(0, 99)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(602, 9)
        Me.Panel3.TabIndex = 256
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.Yellow
        Me.Panel4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel4.Location = New System.Drawing.Point(0, 108)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(602, 5)
        Me.Panel4.TabIndex = 257
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(386, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(147, 97)
        Me.PictureBox1.TabIndex = 258
        Me.PictureBox1.TabStop = False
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
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBuscar, Me.TSGuardar, Me.TSImprimir, Me.TSSalir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(533, 96)
        Me.ToolStrip1.TabIndex = 17
        Me.ToolStrip1.Text = "ToolStrip"
        '
        'txtConsumoMañanaAgua
        '
        Me.txtConsumoMañanaAgua.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConsumoMañanaAgua.Location = New System.Drawing.Point(66, 218)
        Me.txtConsumoMañanaAgua.MaxLength = 12
        Me.txtConsumoMañanaAgua.Name = "txtConsumoMañanaAgua"
        Me.txtConsumoMañanaAgua.Size = New System.Drawing.Size(100, 22)
        Me.txtConsumoMañanaAgua.TabIndex = 0
        Me.txtConsumoMañanaAgua.Tag = "Consumo Promedio de Agua de la Mañana"
        Me.txtConsumoMañanaAgua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCostoAgua
        '
        Me.txtCostoAgua.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostoAgua.Location = New System.Drawing.Point(69, 523)
        Me.txtCostoAgua.MaxLength = 12
        Me.txtCostoAgua.Name = "txtCostoAgua"
        Me.txtCostoAgua.Size = New System.Drawing.Size(100, 22)
        Me.txtCostoAgua.TabIndex = 12
        Me.txtCostoAgua.Tag = "Costo de Agua"
        Me.txtCostoAgua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLuz
        '
        Me.lblLuz.AutoSize = True
        Me.lblLuz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLuz.Location = New System.Drawing.Point(17, 281)
        Me.lblLuz.Name = "lblLuz"
        Me.lblLuz.Size = New System.Drawing.Size(31, 16)
        Me.lblLuz.TabIndex = 243
        Me.lblLuz.Text = "Luz:"
        '
        'lblGas
        '
        Me.lblGas.AutoSize = True
        Me.lblGas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGas.Location = New System.Drawing.Point(17, 251)
        Me.lblGas.Name = "lblGas"
        Me.lblGas.Size = New System.Drawing.Size(36, 16)
        Me.lblGas.TabIndex = 242
        Me.lblGas.Text = "Gas:"
        '
        'lblHolguraMañana
        '
        Me.lblHolguraMañana.AutoSize = True
        Me.lblHolguraMañana.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHolguraMañana.Location = New System.Drawing.Point(190, 192)
        Me.lblHolguraMañana.Name = "lblHolguraMañana"
        Me.lblHolguraMañana.Size = New System.Drawing.Size(71, 16)
        Me.lblHolguraMañana.TabIndex = 248
        Me.lblHolguraMañana.Text = "% Holgura"
        '
        'lblAgua
        '
        Me.lblAgua.AutoSize = True
        Me.lblAgua.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgua.Location = New System.Drawing.Point(17, 218)
        Me.lblAgua.Name = "lblAgua"
        Me.lblAgua.Size = New System.Drawing.Size(43, 16)
        Me.lblAgua.TabIndex = 241
        Me.lblAgua.Text = "Agua:"
        '
        'lblConsumoMañana
        '
        Me.lblConsumoMañana.AutoSize = True
        Me.lblConsumoMañana.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConsumoMañana.Location = New System.Drawing.Point(63, 192)
        Me.lblConsumoMañana.Name = "lblConsumoMañana"
        Me.lblConsumoMañana.Size = New System.Drawing.Size(127, 16)
        Me.lblConsumoMañana.TabIndex = 247
        Me.lblConsumoMañana.Text = "Consumo Promedio"
        '
        'txtConsumoMañanaGas
        '
        Me.txtConsumoMañanaGas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConsumoMañanaGas.Location = New System.Drawing.Point(66, 248)
        Me.txtConsumoMañanaGas.MaxLength = 12
        Me.txtConsumoMañanaGas.Name = "txtConsumoMañanaGas"
        Me.txtConsumoMañanaGas.Size = New System.Drawing.Size(100, 22)
        Me.txtConsumoMañanaGas.TabIndex = 2
        Me.txtConsumoMañanaGas.Tag = "Consumo Promedio de Gas de la Mañana"
        Me.txtConsumoMañanaGas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCostoGas
        '
        Me.txtCostoGas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostoGas.Location = New System.Drawing.Point(69, 556)
        Me.txtCostoGas.MaxLength = 12
        Me.txtCostoGas.Name = "txtCostoGas"
        Me.txtCostoGas.Size = New System.Drawing.Size(100, 22)
        Me.txtCostoGas.TabIndex = 13
        Me.txtCostoGas.Tag = "Costo de Gas"
        Me.txtCostoGas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConsumoMañanaLuz
        '
        Me.txtConsumoMañanaLuz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConsumoMañanaLuz.Location = New System.Drawing.Point(66, 278)
        Me.txtConsumoMañanaLuz.MaxLength = 12
        Me.txtConsumoMañanaLuz.Name = "txtConsumoMañanaLuz"
        Me.txtConsumoMañanaLuz.Size = New System.Drawing.Size(100, 22)
        Me.txtConsumoMañanaLuz.TabIndex = 4
        Me.txtConsumoMañanaLuz.Tag = "Consumo Promedio de Luz de la Mañana"
        Me.txtConsumoMañanaLuz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCostoLuz
        '
        Me.txtCostoLuz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostoLuz.Location = New System.Drawing.Point(69, 589)
        Me.txtCostoLuz.MaxLength = 12
        Me.txtCostoLuz.Name = "txtCostoLuz"
        Me.txtCostoLuz.Size = New System.Drawing.Size(100, 22)
        Me.txtCostoLuz.TabIndex = 14
        Me.txtCostoLuz.Tag = "Costo de Luz"
        Me.txtCostoLuz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(261, 221)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 16)
        Me.Label7.TabIndex = 256
        Me.Label7.Text = "%"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(261, 251)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 16)
        Me.Label8.TabIndex = 257
        Me.Label8.Text = "%"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(261, 283)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 16)
        Me.Label10.TabIndex = 258
        Me.Label10.Text = "%"
        '
        'grpMañana
        '
        Me.grpMañana.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMañana.Location = New System.Drawing.Point(11, 169)
        Me.grpMañana.Name = "grpMañana"
        Me.grpMañana.Size = New System.Drawing.Size(285, 155)
        Me.grpMañana.TabIndex = 0
        Me.grpMañana.TabStop = False
        Me.grpMañana.Text = "Configuración para la mañana"
        '
        'txtHolguraMañanaLuz
        '
        Me.txtHolguraMañanaLuz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHolguraMañanaLuz.Location = New System.Drawing.Point(192, 281)
        Me.txtHolguraMañanaLuz.Name = "txtHolguraMañanaLuz"
        Me.txtHolguraMañanaLuz.Size = New System.Drawing.Size(71, 22)
        Me.txtHolguraMañanaLuz.TabIndex = 5
        Me.txtHolguraMañanaLuz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHolguraMañanaAgua
        '
        Me.txtHolguraMañanaAgua.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHolguraMañanaAgua.Location = New System.Drawing.Point(193, 217)
        Me.txtHolguraMañanaAgua.Name = "txtHolguraMañanaAgua"
        Me.txtHolguraMañanaAgua.Size = New System.Drawing.Size(70, 22)
        Me.txtHolguraMañanaAgua.TabIndex = 1
        Me.txtHolguraMañanaAgua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHolguraMañanaGas
        '
        Me.txtHolguraMañanaGas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHolguraMañanaGas.Location = New System.Drawing.Point(192, 249)
        Me.txtHolguraMañanaGas.Name = "txtHolguraMañanaGas"
        Me.txtHolguraMañanaGas.Size = New System.Drawing.Size(71, 22)
        Me.txtHolguraMañanaGas.TabIndex = 3
        Me.txtHolguraMañanaGas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConsumoTardeAgua
        '
        Me.txtConsumoTardeAgua.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConsumoTardeAgua.Location = New System.Drawing.Point(69, 375)
        Me.txtConsumoTardeAgua.MaxLength = 12
        Me.txtConsumoTardeAgua.Name = "txtConsumoTardeAgua"
        Me.txtConsumoTardeAgua.Size = New System.Drawing.Size(100, 22)
        Me.txtConsumoTardeAgua.TabIndex = 6
        Me.txtConsumoTardeAgua.Tag = "Consumo Promedio de Agua de la Tarde"
        Me.txtConsumoTardeAgua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(20, 438)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 16)
        Me.Label6.TabIndex = 243
        Me.Label6.Text = "Luz:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(20, 408)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 16)
        Me.Label5.TabIndex = 242
        Me.Label5.Text = "Gas:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(192, 351)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 16)
        Me.Label4.TabIndex = 248
        Me.Label4.Text = "% Holgura"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 375)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 16)
        Me.Label3.TabIndex = 241
        Me.Label3.Text = "Agua:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(63, 351)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 16)
        Me.Label1.TabIndex = 247
        Me.Label1.Text = "Consumo Promedio"
        '
        'txtConsumoTardeGas
        '
        Me.txtConsumoTardeGas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConsumoTardeGas.Location = New System.Drawing.Point(69, 405)
        Me.txtConsumoTardeGas.MaxLength = 12
        Me.txtConsumoTardeGas.Name = "txtConsumoTardeGas"
        Me.txtConsumoTardeGas.Size = New System.Drawing.Size(100, 22)
        Me.txtConsumoTardeGas.TabIndex = 8
        Me.txtConsumoTardeGas.Tag = "Consumo Promedio de Gas de la Tarde"
        Me.txtConsumoTardeGas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtConsumoTardeLuz
        '
        Me.txtConsumoTardeLuz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConsumoTardeLuz.Location = New System.Drawing.Point(69, 435)
        Me.txtConsumoTardeLuz.MaxLength = 12
        Me.txtConsumoTardeLuz.Name = "txtConsumoTardeLuz"
        Me.txtConsumoTardeLuz.Size = New System.Drawing.Size(100, 22)
        Me.txtConsumoTardeLuz.TabIndex = 10
        Me.txtConsumoTardeLuz.Tag = "Consumo Promedio de Luz de la Tarde"
        Me.txtConsumoTardeLuz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(265, 375)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 16)
        Me.Label11.TabIndex = 259
        Me.Label11.Text = "%"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(265, 408)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 16)
        Me.Label12.TabIndex = 260
        Me.Label12.Text = "%"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(265, 440)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 16)
        Me.Label13.TabIndex = 261
        Me.Label13.Text = "%"
        '
        'grpTarde
        '
        Me.grpTarde.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTarde.Location = New System.Drawing.Point(11, 328)
        Me.grpTarde.Name = "grpTarde"
        Me.grpTarde.Size = New System.Drawing.Size(285, 162)
        Me.grpTarde.TabIndex = 11
        Me.grpTarde.TabStop = False
        Me.grpTarde.Text = "Configuración para la tarde"
        '
        'txtHolguraTardeLuz
        '
        Me.txtHolguraTardeLuz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHolguraTardeLuz.Location = New System.Drawing.Point(195, 438)
        Me.txtHolguraTardeLuz.Name = "txtHolguraTardeLuz"
        Me.txtHolguraTardeLuz.Size = New System.Drawing.Size(71, 22)
        Me.txtHolguraTardeLuz.TabIndex = 11
        Me.txtHolguraTardeLuz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHolguraTardeGas
        '
        Me.txtHolguraTardeGas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHolguraTardeGas.Location = New System.Drawing.Point(196, 406)
        Me.txtHolguraTardeGas.Name = "txtHolguraTardeGas"
        Me.txtHolguraTardeGas.Size = New System.Drawing.Size(70, 22)
        Me.txtHolguraTardeGas.TabIndex = 9
        Me.txtHolguraTardeGas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHolguraTardeAgua
        '
        Me.txtHolguraTardeAgua.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHolguraTardeAgua.Location = New System.Drawing.Point(196, 375)
        Me.txtHolguraTardeAgua.Name = "txtHolguraTardeAgua"
        Me.txtHolguraTardeAgua.Size = New System.Drawing.Size(70, 22)
        Me.txtHolguraTardeAgua.TabIndex = 7
        Me.txtHolguraTardeAgua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSucursal
        '
        Me.lblSucursal.AutoSize = True
        Me.lblSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSucursal.Location = New System.Drawing.Point(11, 135)
        Me.lblSucursal.Name = "lblSucursal"
        Me.lblSucursal.Size = New System.Drawing.Size(63, 16)
        Me.lblSucursal.TabIndex = 264
        Me.lblSucursal.Text = "Sucursal:"
        '
        'cmbSucursal
        '
        Me.cmbSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSucursal.FormattingEnabled = True
        Me.cmbSucursal.Location = New System.Drawing.Point(80, 132)
        Me.cmbSucursal.Name = "cmbSucursal"
        Me.cmbSucursal.Size = New System.Drawing.Size(216, 24)
        Me.cmbSucursal.TabIndex = 16
        '
        'CheckedListSucursal
        '
        Me.CheckedListSucursal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListSucursal.FormattingEnabled = True
        Me.CheckedListSucursal.Location = New System.Drawing.Point(14, 42)
        Me.CheckedListSucursal.Name = "CheckedListSucursal"
        Me.CheckedListSucursal.Size = New System.Drawing.Size(187, 395)
        Me.CheckedListSucursal.TabIndex = 1
        '
        'CheckTodo
        '
        Me.CheckTodo.AutoSize = True
        Me.CheckTodo.BackColor = System.Drawing.Color.Transparent
        Me.CheckTodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckTodo.Location = New System.Drawing.Point(16, 21)
        Me.CheckTodo.Name = "CheckTodo"
        Me.CheckTodo.Size = New System.Drawing.Size(142, 20)
        Me.CheckTodo.TabIndex = 0
        Me.CheckTodo.Text = "Seleccionar Todas"
        Me.CheckTodo.UseVisualStyleBackColor = False
        '
        'grpSucursales
        '
        Me.grpSucursales.Controls.Add(Me.CheckTodo)
        Me.grpSucursales.Controls.Add(Me.CheckedListSucursal)
        Me.grpSucursales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSucursales.Location = New System.Drawing.Point(302, 169)
        Me.grpSucursales.Name = "grpSucursales"
        Me.grpSucursales.Size = New System.Drawing.Size(213, 458)
        Me.grpSucursales.TabIndex = 15
        Me.grpSucursales.TabStop = False
        Me.grpSucursales.Text = "Sucursales que aplica"
        '
        'grpCostoUnidad
        '
        Me.grpCostoUnidad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCostoUnidad.Location = New System.Drawing.Point(11, 496)
        Me.grpCostoUnidad.Name = "grpCostoUnidad"
        Me.grpCostoUnidad.Size = New System.Drawing.Size(285, 131)
        Me.grpCostoUnidad.TabIndex = 19
        Me.grpCostoUnidad.TabStop = False
        Me.grpCostoUnidad.Text = "Costo de la Unidad"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 526)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 16)
        Me.Label2.TabIndex = 266
        Me.Label2.Text = "Agua:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(20, 589)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 16)
        Me.Label9.TabIndex = 268
        Me.Label9.Text = "Luz:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(20, 559)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 16)
        Me.Label14.TabIndex = 267
        Me.Label14.Text = "Gas:"
        '
        'FormConfiguracionMediciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(530, 647)
        Me.Controls.Add(Me.txtConsumoMañanaAgua)
        Me.Controls.Add(Me.txtHolguraMañanaAgua)
        Me.Controls.Add(Me.txtConsumoMañanaGas)
        Me.Controls.Add(Me.txtHolguraMañanaGas)
        Me.Controls.Add(Me.txtConsumoMañanaLuz)
        Me.Controls.Add(Me.txtHolguraMañanaLuz)
        Me.Controls.Add(Me.txtConsumoTardeAgua)
        Me.Controls.Add(Me.txtHolguraTardeAgua)
        Me.Controls.Add(Me.txtConsumoTardeGas)
        Me.Controls.Add(Me.txtHolguraTardeGas)
        Me.Controls.Add(Me.txtConsumoTardeLuz)
        Me.Controls.Add(Me.txtHolguraTardeLuz)
        Me.Controls.Add(Me.txtCostoAgua)
        Me.Controls.Add(Me.txtCostoGas)
        Me.Controls.Add(Me.txtCostoLuz)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.grpCostoUnidad)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblConsumoMañana)
        Me.Controls.Add(Me.lblAgua)
        Me.Controls.Add(Me.lblLuz)
        Me.Controls.Add(Me.lblHolguraMañana)
        Me.Controls.Add(Me.lblGas)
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
        Me.Name = "FormConfiguracionMediciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración de Mediciones"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.txtHolguraMañanaLuz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHolguraMañanaAgua, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHolguraMañanaGas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHolguraTardeLuz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHolguraTardeGas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHolguraTardeAgua, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSucursales.ResumeLayout(False)
        Me.grpSucursales.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TSBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents txtConsumoMañanaAgua As System.Windows.Forms.TextBox
    Friend WithEvents txtCostoAgua As System.Windows.Forms.TextBox
    Friend WithEvents lblLuz As System.Windows.Forms.Label
    Friend WithEvents lblGas As System.Windows.Forms.Label
    Friend WithEvents lblHolguraMañana As System.Windows.Forms.Label
    Friend WithEvents lblAgua As System.Windows.Forms.Label
    Friend WithEvents lblConsumoMañana As System.Windows.Forms.Label
    Friend WithEvents txtConsumoMañanaGas As System.Windows.Forms.TextBox
    Friend WithEvents txtCostoGas As System.Windows.Forms.TextBox
    Friend WithEvents txtConsumoMañanaLuz As System.Windows.Forms.TextBox
    Friend WithEvents txtCostoLuz As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents grpMañana As System.Windows.Forms.GroupBox
    Friend WithEvents txtConsumoTardeAgua As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtConsumoTardeGas As System.Windows.Forms.TextBox
    Friend WithEvents txtConsumoTardeLuz As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents grpTarde As System.Windows.Forms.GroupBox
    Friend WithEvents lblSucursal As System.Windows.Forms.Label
    Friend WithEvents cmbSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents CheckedListSucursal As System.Windows.Forms.CheckedListBox
    Friend WithEvents CheckTodo As System.Windows.Forms.CheckBox
    Friend WithEvents grpSucursales As System.Windows.Forms.GroupBox
    Friend WithEvents txtHolguraMañanaAgua As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtHolguraMañanaLuz As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtHolguraMañanaGas As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtHolguraTardeLuz As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtHolguraTardeGas As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtHolguraTardeAgua As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpCostoUnidad As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
