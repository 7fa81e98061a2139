<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAnalisisDetallesVenta
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAnalisisDetallesVenta))
        Me.DataGridAnalisisVenta = New System.Windows.Forms.DataGridView()
        Me.CLAVE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FRECUENCIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VENTATOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MOSTRADOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MOSTRADORTARJETA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONOTARJETA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONSUMO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONSUMOTARJETA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TODOPAGADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TODOPAGADOSUC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TODOPAGADOTARJETA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TODOPAGADOTARJETASUC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CORTESIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ComboSucursal = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimeFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPorcentaje = New System.Windows.Forms.Label()
        Me.ProgressBarAreas = New System.Windows.Forms.ProgressBar()
        Me.CheckPorTicket = New System.Windows.Forms.CheckBox()
        Me.DataGridporTicket = New System.Windows.Forms.DataGridView()
        Me.TICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MOSTRADORTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MOSTRADORTARJETATICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONOTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TELEFONOTARJETATICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONSUMOTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CONSUMOTARJETATICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TODOPAGADOTICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TODOPAGADOTARJETATICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CORTESIATICKET = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblCorte = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSImprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSImprimirTodo = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        CType(Me.DataGridAnalisisVenta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.DataGridporTicket, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridAnalisisVenta
        '
        Me.DataGridAnalisisVenta.AllowUserToAddRows = False
        Me.DataGridAnalisisVenta.AllowUserToDeleteRows = False
        Me.DataGridAnalisisVenta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridAnalisisVenta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CLAVE, Me.ARTICULO, Me.FRECUENCIA, Me.VENTATOTAL, Me.MOSTRADOR, Me.MOSTRADORTARJETA, Me.TELEFONO, Me.TELEFONOTARJETA, Me.CONSUMO, Me.CONSUMOTARJETA, Me.TODOPAGADO, Me.TODOPAGADOSUC, Me.TODOPAGADOTARJETA, Me.TODOPAGADOTARJETASUC, Me.CORTESIA})
        Me.DataGridAnalisisVenta.Location = New System.Drawing.Point(-3, 202)
        Me.DataGridAnalisisVenta.Name = "DataGridAnalisisVenta"
        Me.DataGridAnalisisVenta.ReadOnly = True
        Me.DataGridAnalisisVenta.RowHeadersVisible = False
        Me.DataGridAnalisisVenta.Size = New System.Drawing.Size(1049, 421)
        Me.DataGridAnalisisVenta.TabIndex = 0
        '
        'CLAVE
        '
        Me.CLAVE.DataPropertyName = "CLAVE"
        Me.CLAVE.Frozen = True
        Me.CLAVE.HeaderText = "CLAVE"
        Me.CLAVE.Name = "CLAVE"
        Me.CLAVE.ReadOnly = True
        Me.CLAVE.Width = 80
        '
        'ARTICULO
        '
        Me.ARTICULO.DataPropertyName = "ARTICULO"
        Me.ARTICULO.Frozen = True
        Me.ARTICULO.HeaderText = "ARTICULO"
        Me.ARTICULO.Name = "ARTICULO"
        Me.ARTICULO.ReadOnly = True
        Me.ARTICULO.Width = 205
        '
        'FRECUENCIA
        '
        Me.FRECUENCIA.DataPropertyName = "FRECUENCIA"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FRECUENCIA.DefaultCellStyle = DataGridViewCellStyle1
        Me.FRECUENCIA.HeaderText = "FREC."
        Me.FRECUENCIA.Name = "FRECUENCIA"
        Me.FRECUENCIA.ReadOnly = True
        Me.FRECUENCIA.Width = 70
        '
        'VENTATOTAL
        '
        Me.VENTATOTAL.DataPropertyName = "ventaTotal"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VENTATOTAL.DefaultCellStyle = DataGridViewCellStyle2
        Me.VENTATOTAL.HeaderText = "VENTA"
        Me.VENTATOTAL.Name = "VENTATOTAL"
        Me.VENTATOTAL.ReadOnly = True
        Me.VENTATOTAL.Width = 85
        '
        'MOSTRADOR
        '
        Me.MOSTRADOR.DataPropertyName = "Mostrador"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MOSTRADOR.DefaultCellStyle = DataGridViewCellStyle7
        Me.MOSTRADOR.HeaderText = "MOSTRADOR"
        Me.MOSTRADOR.Name = "MOSTRADOR"
        Me.MOSTRADOR.ReadOnly = True
        Me.MOSTRADOR.Width = 85
        '
        'MOSTRADORTARJETA
        '
        Me.MOSTRADORTARJETA.DataPropertyName = "MOSTRADORTARJETA"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MOSTRADORTARJETA.DefaultCellStyle = DataGridViewCellStyle8
        Me.MOSTRADORTARJETA.HeaderText = "MOSTRADOR TARJETA"
        Me.MOSTRADORTARJETA.Name = "MOSTRADORTARJETA"
        Me.MOSTRADORTARJETA.ReadOnly = True
        Me.MOSTRADORTARJETA.Width = 85
        '
        'TELEFONO
        '
        Me.TELEFONO.DataPropertyName = "Telefono"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TELEFONO.DefaultCellStyle = DataGridViewCellStyle9
        Me.TELEFONO.HeaderText = "TELEFONO"
        Me.TELEFONO.Name = "TELEFONO"
        Me.TELEFONO.ReadOnly = True
        Me.TELEFONO.Width = 85
        '
        'TELEFONOTARJETA
        '
        Me.TELEFONOTARJETA.DataPropertyName = "TELEFONOTARJETA"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TELEFONOTARJETA.DefaultCellStyle = DataGridViewCellStyle10
        Me.TELEFONOTARJETA.HeaderText = "TELEFONO TARJETA"
        Me.TELEFONOTARJETA.Name = "TELEFONOTARJETA"
        Me.TELEFONOTARJETA.ReadOnly = True
        Me.TELEFONOTARJETA.Width = 85
        '
        'CONSUMO
        '
        Me.CONSUMO.DataPropertyName = "Consumos"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CONSUMO.DefaultCellStyle = DataGridViewCellStyle11
        Me.CONSUMO.HeaderText = "CONSUMO"
        Me.CONSUMO.Name = "CONSUMO"
        Me.CONSUMO.ReadOnly = True
        Me.CONSUMO.Width = 85
        '
        'CONSUMOTARJETA
        '
        Me.CONSUMOTARJETA.DataPropertyName = "ConsumosTarjeta"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CONSUMOTARJETA.DefaultCellStyle = DataGridViewCellStyle12
        Me.CONSUMOTARJETA.HeaderText = "CONSUMO TARJETA"
        Me.CONSUMOTARJETA.Name = "CONSUMOTARJETA"
        Me.CONSUMOTARJETA.ReadOnly = True
        '
        'TODOPAGADO
        '
        Me.TODOPAGADO.DataPropertyName = "TodoPagados"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TODOPAGADO.DefaultCellStyle = DataGridViewCellStyle13
        Me.TODOPAGADO.HeaderText = "TODOPAGADO"
        Me.TODOPAGADO.Name = "TODOPAGADO"
        Me.TODOPAGADO.ReadOnly = True
        Me.TODOPAGADO.Width = 85
        '
        'TODOPAGADOSUC
        '
        Me.TODOPAGADOSUC.DataPropertyName = "TODOPAGADOSSUC"
        Me.TODOPAGADOSUC.HeaderText = "TODOPAGADOSUC"
        Me.TODOPAGADOSUC.Name = "TODOPAGADOSUC"
        Me.TODOPAGADOSUC.ReadOnly = True
        '
        'TODOPAGADOTARJETA
        '
        Me.TODOPAGADOTARJETA.DataPropertyName = "TodoPagadosTarjeta"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TODOPAGADOTARJETA.DefaultCellStyle = DataGridViewCellStyle14
        Me.TODOPAGADOTARJETA.HeaderText = "TODOPAGADO TARJETA"
        Me.TODOPAGADOTARJETA.Name = "TODOPAGADOTARJETA"
        Me.TODOPAGADOTARJETA.ReadOnly = True
        '
        'TODOPAGADOTARJETASUC
        '
        Me.TODOPAGADOTARJETASUC.DataPropertyName = "TODOPAGADOSTARJETASUC"
        Me.TODOPAGADOTARJETASUC.HeaderText = "TODOPAGADOTARJETASUC"
        Me.TODOPAGADOTARJETASUC.Name = "TODOPAGADOTARJETASUC"
        Me.TODOPAGADOTARJETASUC.ReadOnly = True
        '
        'CORTESIA
        '
        Me.CORTESIA.DataPropertyName = "Cortesia"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CORTESIA.DefaultCellStyle = DataGridViewCellStyle15
        Me.CORTESIA.HeaderText = "CORTESIA"
        Me.CORTESIA.Name = "CORTESIA"
        Me.CORTESIA.ReadOnly = True
        Me.CORTESIA.Width = 85
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-3, 111)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1183, 5)
        Me.Panel2.TabIndex = 151
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-3, 99)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1183, 13)
        Me.Panel1.TabIndex = 150
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSImprimir, Me.TSImprimirTodo, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-6, 2)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1183, 110)
        Me.ToolStrip.TabIndex = 149
        Me.ToolStrip.Text = "ToolStrip"
        '
        'ComboSucursal
        '
        Me.ComboSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboSucursal.FormattingEnabled = True
        Me.ComboSucursal.Location = New System.Drawing.Point(522, 20)
        Me.ComboSucursal.Name = "ComboSucursal"
        Me.ComboSucursal.Size = New System.Drawing.Size(381, 29)
        Me.ComboSucursal.TabIndex = 153
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(452, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 21)
        Me.Label1.TabIndex = 154
        Me.Label1.Text = "Sucursal:"
        '
        'DateTimeFecha
        '
        Me.DateTimeFecha.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimeFecha.Location = New System.Drawing.Point(65, 22)
        Me.DateTimeFecha.Name = "DateTimeFecha"
        Me.DateTimeFecha.Size = New System.Drawing.Size(281, 29)
        Me.DateTimeFecha.TabIndex = 155
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 21)
        Me.Label2.TabIndex = 156
        Me.Label2.Text = "Fecha"
        '
        'lblPorcentaje
        '
        Me.lblPorcentaje.AutoSize = True
        Me.lblPorcentaje.BackColor = System.Drawing.Color.Transparent
        Me.lblPorcentaje.Location = New System.Drawing.Point(8, 629)
        Me.lblPorcentaje.Name = "lblPorcentaje"
        Me.lblPorcentaje.Size = New System.Drawing.Size(13, 13)
        Me.lblPorcentaje.TabIndex = 158
        Me.lblPorcentaje.Text = "0"
        Me.lblPorcentaje.Visible = False
        '
        'ProgressBarAreas
        '
        Me.ProgressBarAreas.Location = New System.Drawing.Point(32, 629)
        Me.ProgressBarAreas.Name = "ProgressBarAreas"
        Me.ProgressBarAreas.Size = New System.Drawing.Size(959, 13)
        Me.ProgressBarAreas.TabIndex = 157
        Me.ProgressBarAreas.Visible = False
        '
        'CheckPorTicket
        '
        Me.CheckPorTicket.AutoSize = True
        Me.CheckPorTicket.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckPorTicket.Location = New System.Drawing.Point(349, 24)
        Me.CheckPorTicket.Name = "CheckPorTicket"
        Me.CheckPorTicket.Size = New System.Drawing.Size(94, 25)
        Me.CheckPorTicket.TabIndex = 159
        Me.CheckPorTicket.Text = "Por ticket"
        Me.CheckPorTicket.UseVisualStyleBackColor = True
        '
        'DataGridporTicket
        '
        Me.DataGridporTicket.AllowUserToAddRows = False
        Me.DataGridporTicket.AllowUserToDeleteRows = False
        Me.DataGridporTicket.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridporTicket.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TICKET, Me.MOSTRADORTICKET, Me.MOSTRADORTARJETATICKET, Me.TELEFONOTICKET, Me.TELEFONOTARJETATICKET, Me.CONSUMOTICKET, Me.CONSUMOTARJETATICKET, Me.TODOPAGADOTICKET, Me.TODOPAGADOTARJETATICKET, Me.CORTESIATICKET})
        Me.DataGridporTicket.Location = New System.Drawing.Point(-3, 202)
        Me.DataGridporTicket.Name = "DataGridporTicket"
        Me.DataGridporTicket.ReadOnly = True
        Me.DataGridporTicket.RowHeadersVisible = False
        Me.DataGridporTicket.Size = New System.Drawing.Size(1049, 421)
        Me.DataGridporTicket.TabIndex = 160
        '
        'TICKET
        '
        Me.TICKET.DataPropertyName = "FOLIO"
        Me.TICKET.HeaderText = "TICKET"
        Me.TICKET.Name = "TICKET"
        Me.TICKET.ReadOnly = True
        Me.TICKET.Width = 150
        '
        'MOSTRADORTICKET
        '
        Me.MOSTRADORTICKET.DataPropertyName = "MOSTRADOR"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MOSTRADORTICKET.DefaultCellStyle = DataGridViewCellStyle3
        Me.MOSTRADORTICKET.HeaderText = "MOSTRADOR"
        Me.MOSTRADORTICKET.Name = "MOSTRADORTICKET"
        Me.MOSTRADORTICKET.ReadOnly = True
        Me.MOSTRADORTICKET.Width = 130
        '
        'MOSTRADORTARJETATICKET
        '
        Me.MOSTRADORTARJETATICKET.DataPropertyName = "MOSTRADORTARJETA"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MOSTRADORTARJETATICKET.DefaultCellStyle = DataGridViewCellStyle4
        Me.MOSTRADORTARJETATICKET.HeaderText = "MOSTRADOR TARJETA"
        Me.MOSTRADORTARJETATICKET.Name = "MOSTRADORTARJETATICKET"
        Me.MOSTRADORTARJETATICKET.ReadOnly = True
        '
        'TELEFONOTICKET
        '
        Me.TELEFONOTICKET.DataPropertyName = "TELEFONO"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TELEFONOTICKET.DefaultCellStyle = DataGridViewCellStyle5
        Me.TELEFONOTICKET.HeaderText = "TELEFONO"
        Me.TELEFONOTICKET.Name = "TELEFONOTICKET"
        Me.TELEFONOTICKET.ReadOnly = True
        Me.TELEFONOTICKET.Width = 130
        '
        'TELEFONOTARJETATICKET
        '
        Me.TELEFONOTARJETATICKET.DataPropertyName = "TELEFONOTARJETA"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TELEFONOTARJETATICKET.DefaultCellStyle = DataGridViewCellStyle6
        Me.TELEFONOTARJETATICKET.HeaderText = "TELEFONO TARJETA"
        Me.TELEFONOTARJETATICKET.Name = "TELEFONOTARJETATICKET"
        Me.TELEFONOTARJETATICKET.ReadOnly = True
        '
        'CONSUMOTICKET
        '
        Me.CONSUMOTICKET.DataPropertyName = "CONSUMO"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CONSUMOTICKET.DefaultCellStyle = DataGridViewCellStyle16
        Me.CONSUMOTICKET.HeaderText = "CONSUMO"
        Me.CONSUMOTICKET.Name = "CONSUMOTICKET"
        Me.CONSUMOTICKET.ReadOnly = True
        Me.CONSUMOTICKET.Width = 130
        '
        'CONSUMOTARJETATICKET
        '
        Me.CONSUMOTARJETATICKET.DataPropertyName = "CONSUMOTARJETA"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CONSUMOTARJETATICKET.DefaultCellStyle = DataGridViewCellStyle17
        Me.CONSUMOTARJETATICKET.HeaderText = "CONSUMO TARJETA"
        Me.CONSUMOTARJETATICKET.Name = "CONSUMOTARJETATICKET"
        Me.CONSUMOTARJETATICKET.ReadOnly = True
        '
        'TODOPAGADOTICKET
        '
        Me.TODOPAGADOTICKET.DataPropertyName = "TODOPAGADO"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TODOPAGADOTICKET.DefaultCellStyle = DataGridViewCellStyle18
        Me.TODOPAGADOTICKET.HeaderText = "TODOPAGADO"
        Me.TODOPAGADOTICKET.Name = "TODOPAGADOTICKET"
        Me.TODOPAGADOTICKET.ReadOnly = True
        Me.TODOPAGADOTICKET.Width = 130
        '
        'TODOPAGADOTARJETATICKET
        '
        Me.TODOPAGADOTARJETATICKET.DataPropertyName = "TODOPAGADOTARJETA"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TODOPAGADOTARJETATICKET.DefaultCellStyle = DataGridViewCellStyle19
        Me.TODOPAGADOTARJETATICKET.HeaderText = "TODOPAGADO TARJETA"
        Me.TODOPAGADOTARJETATICKET.Name = "TODOPAGADOTARJETATICKET"
        Me.TODOPAGADOTARJETATICKET.ReadOnly = True
        '
        'CORTESIATICKET
        '
        Me.CORTESIATICKET.DataPropertyName = "CORTESIA"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CORTESIATICKET.DefaultCellStyle = DataGridViewCellStyle20
        Me.CORTESIATICKET.HeaderText = "CORTESIA"
        Me.CORTESIATICKET.Name = "CORTESIATICKET"
        Me.CORTESIATICKET.ReadOnly = True
        '
        'lblCorte
        '
        Me.lblCorte.AutoSize = True
        Me.lblCorte.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorte.Location = New System.Drawing.Point(12, 179)
        Me.lblCorte.Name = "lblCorte"
        Me.lblCorte.Size = New System.Drawing.Size(0, 21)
        Me.lblCorte.TabIndex = 161
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboSucursal)
        Me.GroupBox1.Controls.Add(Me.btnBuscar)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CheckPorTicket)
        Me.GroupBox1.Controls.Add(Me.DateTimeFecha)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(-1, 118)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1035, 57)
        Me.GroupBox1.TabIndex = 179
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filtrar Busqueda"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(917, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(129, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 179
        Me.PictureBox2.TabStop = False
        '
        'btnBuscar
        '
        Me.btnBuscar.BackgroundImage = CType(resources.GetObject("btnBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBuscar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(911, 17)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(90, 36)
        Me.btnBuscar.TabIndex = 178
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = CType(resources.GetObject("TSInsertar.Image"), System.Drawing.Image)
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(65, 107)
        Me.TSInsertar.Text = "Alta"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Alta de Registro"
        Me.TSInsertar.Visible = False
        '
        'TSImprimir
        '
        Me.TSImprimir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSImprimir.Image = CType(resources.GetObject("TSImprimir.Image"), System.Drawing.Image)
        Me.TSImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSImprimir.Name = "TSImprimir"
        Me.TSImprimir.Size = New System.Drawing.Size(79, 107)
        Me.TSImprimir.Text = "Imprimir"
        Me.TSImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSImprimir.ToolTipText = "Modificar Registro"
        '
        'TSImprimirTodo
        '
        Me.TSImprimirTodo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSImprimirTodo.Image = CType(resources.GetObject("TSImprimirTodo.Image"), System.Drawing.Image)
        Me.TSImprimirTodo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSImprimirTodo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSImprimirTodo.Name = "TSImprimirTodo"
        Me.TSImprimirTodo.Size = New System.Drawing.Size(97, 107)
        Me.TSImprimirTodo.Text = "Imprimir Todo"
        Me.TSImprimirTodo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSImprimirTodo.ToolTipText = "Imprimir Todos los Reportes"
        Me.TSImprimirTodo.Visible = False
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(69, 107)
        Me.TSExcel.Text = "Excel"
        Me.TSExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSExcel.ToolTipText = "Exportar información en pantalla a Excel"
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 107)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'FormAnalisisDetallesVenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1046, 645)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblCorte)
        Me.Controls.Add(Me.lblPorcentaje)
        Me.Controls.Add(Me.ProgressBarAreas)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DataGridAnalisisVenta)
        Me.Controls.Add(Me.DataGridporTicket)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAnalisisDetallesVenta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Analisis de Detalles de Venta"
        CType(Me.DataGridAnalisisVenta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.DataGridporTicket, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridAnalisisVenta As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSImprimirTodo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimeFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents CheckPorTicket As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridporTicket As System.Windows.Forms.DataGridView
    Friend WithEvents lblCorte As System.Windows.Forms.Label
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents TICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MOSTRADORTICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MOSTRADORTARJETATICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONOTICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONOTARJETATICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CONSUMOTICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CONSUMOTARJETATICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TODOPAGADOTICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TODOPAGADOTARJETATICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CORTESIATICKET As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CLAVE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FRECUENCIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VENTATOTAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MOSTRADOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MOSTRADORTARJETA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TELEFONOTARJETA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CONSUMO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CONSUMOTARJETA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TODOPAGADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TODOPAGADOSUC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TODOPAGADOTARJETA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TODOPAGADOTARJETASUC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CORTESIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
