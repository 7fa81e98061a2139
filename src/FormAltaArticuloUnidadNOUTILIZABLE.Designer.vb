<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAltaArticuloUnidadNOUTILIZABLE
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAltaArticuloUnidadNOUTILIZABLE))
        Me.DataGridUnidades = New System.Windows.Forms.DataGridView()
        Me.ID_ARTICULOSUNIDADESVENTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CANTIDADENTRADA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_UNIDADENTRADAPRINCIPAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADENTRADA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RANGOENTRADA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_UNIDADENTRADASECUNDARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADENTRADASECUNDARIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CANTIDADSALIDA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_UNIDADSALIDAPRINCIPAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADSALIDA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RANGOSALIDA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_UNIDADSALIDASECUNDARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADSALIDASECUNDARIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtClave = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAgregarUnidades = New System.Windows.Forms.Button()
        Me.comboSalida = New System.Windows.Forms.ComboBox()
        Me.comboEntrada = New System.Windows.Forms.ComboBox()
        Me.txtCantidadSalida = New System.Windows.Forms.TextBox()
        Me.txtCantidadEntrada = New System.Windows.Forms.TextBox()
        Me.ComboSucursal = New System.Windows.Forms.ComboBox()
        Me.txtRangoSalida = New System.Windows.Forms.TextBox()
        Me.txtRangoEntrada = New System.Windows.Forms.TextBox()
        Me.ComboUnidadSalida = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboUnidadEntrada = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        CType(Me.DataGridUnidades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridUnidades
        '
        Me.DataGridUnidades.AllowUserToAddRows = False
        Me.DataGridUnidades.AllowUserToDeleteRows = False
        Me.DataGridUnidades.AllowUserToOrderColumns = True
        Me.DataGridUnidades.AllowUserToResizeRows = False
        Me.DataGridUnidades.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridUnidades.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_ARTICULOSUNIDADESVENTA, Me.ID_SUCURSAL, Me.SUCURSAL, Me.CANTIDADENTRADA, Me.ID_UNIDADENTRADAPRINCIPAL, Me.UNIDADENTRADA, Me.RANGOENTRADA, Me.ID_UNIDADENTRADASECUNDARIO, Me.UNIDADENTRADASECUNDARIA, Me.CANTIDADSALIDA, Me.ID_UNIDADSALIDAPRINCIPAL, Me.UNIDADSALIDA, Me.RANGOSALIDA, Me.ID_UNIDADSALIDASECUNDARIO, Me.UNIDADSALIDASECUNDARIA})
        Me.DataGridUnidades.Location = New System.Drawing.Point(7, 324)
        Me.DataGridUnidades.MultiSelect = False
        Me.DataGridUnidades.Name = "DataGridUnidades"
        Me.DataGridUnidades.ReadOnly = True
        Me.DataGridUnidades.RowHeadersVisible = False
        Me.DataGridUnidades.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridUnidades.Size = New System.Drawing.Size(738, 174)
        Me.DataGridUnidades.TabIndex = 105
        '
        'ID_ARTICULOSUNIDADESVENTA
        '
        Me.ID_ARTICULOSUNIDADESVENTA.DataPropertyName = "ID_ARTICULOSUNIDADESVENTA"
        Me.ID_ARTICULOSUNIDADESVENTA.HeaderText = "ID UNIDAD"
        Me.ID_ARTICULOSUNIDADESVENTA.Name = "ID_ARTICULOSUNIDADESVENTA"
        Me.ID_ARTICULOSUNIDADESVENTA.ReadOnly = True
        Me.ID_ARTICULOSUNIDADESVENTA.Visible = False
        '
        'ID_SUCURSAL
        '
        Me.ID_SUCURSAL.DataPropertyName = "ID_SUCURSAL"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ID_SUCURSAL.DefaultCellStyle = DataGridViewCellStyle4
        Me.ID_SUCURSAL.HeaderText = "ID_SUCURSAL"
        Me.ID_SUCURSAL.Name = "ID_SUCURSAL"
        Me.ID_SUCURSAL.ReadOnly = True
        Me.ID_SUCURSAL.Visible = False
        '
        'SUCURSAL
        '
        Me.SUCURSAL.DataPropertyName = "SUCURSAL"
        Me.SUCURSAL.HeaderText = "SUCURSAL"
        Me.SUCURSAL.Name = "SUCURSAL"
        Me.SUCURSAL.ReadOnly = True
        '
        'CANTIDADENTRADA
        '
        Me.CANTIDADENTRADA.DataPropertyName = "CANTIDADENTRADA"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CANTIDADENTRADA.DefaultCellStyle = DataGridViewCellStyle5
        Me.CANTIDADENTRADA.HeaderText = "CANTIDAD ENTRADA"
        Me.CANTIDADENTRADA.Name = "CANTIDADENTRADA"
        Me.CANTIDADENTRADA.ReadOnly = True
        Me.CANTIDADENTRADA.Width = 80
        '
        'ID_UNIDADENTRADAPRINCIPAL
        '
        Me.ID_UNIDADENTRADAPRINCIPAL.DataPropertyName = "ID_UNIDADENTRADAPRINCIPAL"
        Me.ID_UNIDADENTRADAPRINCIPAL.HeaderText = "IDUNIDADENTRADA"
        Me.ID_UNIDADENTRADAPRINCIPAL.Name = "ID_UNIDADENTRADAPRINCIPAL"
        Me.ID_UNIDADENTRADAPRINCIPAL.ReadOnly = True
        Me.ID_UNIDADENTRADAPRINCIPAL.Visible = False
        Me.ID_UNIDADENTRADAPRINCIPAL.Width = 80
        '
        'UNIDADENTRADA
        '
        Me.UNIDADENTRADA.DataPropertyName = "UNIDADENTRADA"
        Me.UNIDADENTRADA.HeaderText = "UNIDAD ENTRADA"
        Me.UNIDADENTRADA.Name = "UNIDADENTRADA"
        Me.UNIDADENTRADA.ReadOnly = True
        Me.UNIDADENTRADA.Width = 80
        '
        'RANGOENTRADA
        '
        Me.RANGOENTRADA.DataPropertyName = "RANGOENTRADA"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.RANGOENTRADA.DefaultCellStyle = DataGridViewCellStyle6
        Me.RANGOENTRADA.HeaderText = "RANGO ENTRADA"
        Me.RANGOENTRADA.Name = "RANGOENTRADA"
        Me.RANGOENTRADA.ReadOnly = True
        Me.RANGOENTRADA.Width = 80
        '
        'ID_UNIDADENTRADASECUNDARIO
        '
        Me.ID_UNIDADENTRADASECUNDARIO.DataPropertyName = "ID_UNIDADENTRADASECUNDARIO"
        Me.ID_UNIDADENTRADASECUNDARIO.HeaderText = "UNIDADSECUN"
        Me.ID_UNIDADENTRADASECUNDARIO.Name = "ID_UNIDADENTRADASECUNDARIO"
        Me.ID_UNIDADENTRADASECUNDARIO.ReadOnly = True
        Me.ID_UNIDADENTRADASECUNDARIO.Visible = False
        Me.ID_UNIDADENTRADASECUNDARIO.Width = 80
        '
        'UNIDADENTRADASECUNDARIA
        '
        Me.UNIDADENTRADASECUNDARIA.DataPropertyName = "UNIDADENTRADASECUNDARIA"
        Me.UNIDADENTRADASECUNDARIA.HeaderText = "UNIDAD ENTRADA "
        Me.UNIDADENTRADASECUNDARIA.Name = "UNIDADENTRADASECUNDARIA"
        Me.UNIDADENTRADASECUNDARIA.ReadOnly = True
        Me.UNIDADENTRADASECUNDARIA.Width = 80
        '
        'CANTIDADSALIDA
        '
        Me.CANTIDADSALIDA.DataPropertyName = "CANTIDADSALIDA"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CANTIDADSALIDA.DefaultCellStyle = DataGridViewCellStyle7
        Me.CANTIDADSALIDA.HeaderText = "CANTIDAD SALIDA"
        Me.CANTIDADSALIDA.Name = "CANTIDADSALIDA"
        Me.CANTIDADSALIDA.ReadOnly = True
        Me.CANTIDADSALIDA.Width = 80
        '
        'ID_UNIDADSALIDAPRINCIPAL
        '
        Me.ID_UNIDADSALIDAPRINCIPAL.DataPropertyName = "ID_UNIDADSALIDAPRINCIPAL"
        Me.ID_UNIDADSALIDAPRINCIPAL.HeaderText = "UNIDADSALIDAPRINCIPAL"
        Me.ID_UNIDADSALIDAPRINCIPAL.Name = "ID_UNIDADSALIDAPRINCIPAL"
        Me.ID_UNIDADSALIDAPRINCIPAL.ReadOnly = True
        Me.ID_UNIDADSALIDAPRINCIPAL.Visible = False
        Me.ID_UNIDADSALIDAPRINCIPAL.Width = 80
        '
        'UNIDADSALIDA
        '
        Me.UNIDADSALIDA.DataPropertyName = "UNIDADSALIDA"
        Me.UNIDADSALIDA.HeaderText = "UNIDAD SALIDA"
        Me.UNIDADSALIDA.Name = "UNIDADSALIDA"
        Me.UNIDADSALIDA.ReadOnly = True
        Me.UNIDADSALIDA.Width = 80
        '
        'RANGOSALIDA
        '
        Me.RANGOSALIDA.DataPropertyName = "RANGOSALIDA"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.RANGOSALIDA.DefaultCellStyle = DataGridViewCellStyle8
        Me.RANGOSALIDA.HeaderText = "RANGO SALIDA"
        Me.RANGOSALIDA.Name = "RANGOSALIDA"
        Me.RANGOSALIDA.ReadOnly = True
        Me.RANGOSALIDA.Width = 80
        '
        'ID_UNIDADSALIDASECUNDARIO
        '
        Me.ID_UNIDADSALIDASECUNDARIO.DataPropertyName = "ID_UNIDADSALIDASECUNDARIO"
        Me.ID_UNIDADSALIDASECUNDARIO.HeaderText = "UNIDADSECUN"
        Me.ID_UNIDADSALIDASECUNDARIO.Name = "ID_UNIDADSALIDASECUNDARIO"
        Me.ID_UNIDADSALIDASECUNDARIO.ReadOnly = True
        Me.ID_UNIDADSALIDASECUNDARIO.Visible = False
        Me.ID_UNIDADSALIDASECUNDARIO.Width = 80
        '
        'UNIDADSALIDASECUNDARIA
        '
        Me.UNIDADSALIDASECUNDARIA.DataPropertyName = "UNIDADSALIDASECUNDARIA"
        Me.UNIDADSALIDASECUNDARIA.HeaderText = "UNIDAD SALIDA "
        Me.UNIDADSALIDASECUNDARIA.Name = "UNIDADSALIDASECUNDARIA"
        Me.UNIDADSALIDASECUNDARIA.ReadOnly = True
        Me.UNIDADSALIDASECUNDARIA.Width = 80
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtClave)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.txtNombre)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.txtID)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.btnAgregarUnidades)
        Me.GroupBox6.Controls.Add(Me.comboSalida)
        Me.GroupBox6.Controls.Add(Me.comboEntrada)
        Me.GroupBox6.Controls.Add(Me.txtCantidadSalida)
        Me.GroupBox6.Controls.Add(Me.txtCantidadEntrada)
        Me.GroupBox6.Controls.Add(Me.ComboSucursal)
        Me.GroupBox6.Controls.Add(Me.txtRangoSalida)
        Me.GroupBox6.Controls.Add(Me.txtRangoEntrada)
        Me.GroupBox6.Controls.Add(Me.ComboUnidadSalida)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.ComboUnidadEntrada)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(7, 103)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(738, 215)
        Me.GroupBox6.TabIndex = 104
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Unidades de Entrada y Salida"
        '
        'txtClave
        '
        Me.txtClave.AccessibleName = "1"
        Me.txtClave.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtClave.Enabled = False
        Me.txtClave.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClave.ForeColor = System.Drawing.Color.Navy
        Me.txtClave.Location = New System.Drawing.Point(600, 30)
        Me.txtClave.Name = "txtClave"
        Me.txtClave.ReadOnly = True
        Me.txtClave.Size = New System.Drawing.Size(117, 29)
        Me.txtClave.TabIndex = 103
        Me.txtClave.Tag = "ID Articulo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(553, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 21)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "Clave:"
        '
        'txtNombre
        '
        Me.txtNombre.AccessibleName = "1"
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Enabled = False
        Me.txtNombre.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombre.ForeColor = System.Drawing.Color.Navy
        Me.txtNombre.Location = New System.Drawing.Point(226, 30)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.ReadOnly = True
        Me.txtNombre.Size = New System.Drawing.Size(304, 29)
        Me.txtNombre.TabIndex = 101
        Me.txtNombre.Tag = "ID Articulo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(160, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 21)
        Me.Label2.TabIndex = 100
        Me.Label2.Text = "Nombre:"
        '
        'txtID
        '
        Me.txtID.AccessibleName = "1"
        Me.txtID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtID.Enabled = False
        Me.txtID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.ForeColor = System.Drawing.Color.Navy
        Me.txtID.Location = New System.Drawing.Point(79, 31)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(75, 29)
        Me.txtID.TabIndex = 99
        Me.txtID.Tag = "ID Articulo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 21)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "ID Articulo:"
        '
        'btnAgregarUnidades
        '
        Me.btnAgregarUnidades.BackColor = System.Drawing.Color.Transparent
        Me.btnAgregarUnidades.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgregarUnidades.Location = New System.Drawing.Point(243, 173)
        Me.btnAgregarUnidades.Name = "btnAgregarUnidades"
        Me.btnAgregarUnidades.Size = New System.Drawing.Size(273, 36)
        Me.btnAgregarUnidades.TabIndex = 8
        Me.btnAgregarUnidades.Text = "Agregar"
        Me.btnAgregarUnidades.UseVisualStyleBackColor = False
        '
        'comboSalida
        '
        Me.comboSalida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboSalida.Enabled = False
        Me.comboSalida.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboSalida.FormattingEnabled = True
        Me.comboSalida.Location = New System.Drawing.Point(499, 132)
        Me.comboSalida.Name = "comboSalida"
        Me.comboSalida.Size = New System.Drawing.Size(105, 29)
        Me.comboSalida.TabIndex = 7
        '
        'comboEntrada
        '
        Me.comboEntrada.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboEntrada.Enabled = False
        Me.comboEntrada.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboEntrada.FormattingEnabled = True
        Me.comboEntrada.Location = New System.Drawing.Point(136, 133)
        Me.comboEntrada.Name = "comboEntrada"
        Me.comboEntrada.Size = New System.Drawing.Size(95, 29)
        Me.comboEntrada.TabIndex = 4
        '
        'txtCantidadSalida
        '
        Me.txtCantidadSalida.AccessibleName = "1"
        Me.txtCantidadSalida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCantidadSalida.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantidadSalida.ForeColor = System.Drawing.Color.Navy
        Me.txtCantidadSalida.Location = New System.Drawing.Point(447, 97)
        Me.txtCantidadSalida.Name = "txtCantidadSalida"
        Me.txtCantidadSalida.Size = New System.Drawing.Size(46, 29)
        Me.txtCantidadSalida.TabIndex = 93
        Me.txtCantidadSalida.Tag = "RANGO DE SALIDA"
        Me.txtCantidadSalida.Text = "1"
        '
        'txtCantidadEntrada
        '
        Me.txtCantidadEntrada.AccessibleName = "1"
        Me.txtCantidadEntrada.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCantidadEntrada.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCantidadEntrada.ForeColor = System.Drawing.Color.Navy
        Me.txtCantidadEntrada.Location = New System.Drawing.Point(79, 98)
        Me.txtCantidadEntrada.Name = "txtCantidadEntrada"
        Me.txtCantidadEntrada.Size = New System.Drawing.Size(51, 29)
        Me.txtCantidadEntrada.TabIndex = 91
        Me.txtCantidadEntrada.Tag = "RANGO DE ENTRADA"
        Me.txtCantidadEntrada.Text = "1"
        '
        'ComboSucursal
        '
        Me.ComboSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSucursal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboSucursal.ForeColor = System.Drawing.Color.Navy
        Me.ComboSucursal.FormattingEnabled = True
        Me.ComboSucursal.Location = New System.Drawing.Point(79, 64)
        Me.ComboSucursal.Name = "ComboSucursal"
        Me.ComboSucursal.Size = New System.Drawing.Size(273, 29)
        Me.ComboSucursal.TabIndex = 1
        '
        'txtRangoSalida
        '
        Me.txtRangoSalida.AccessibleName = "1"
        Me.txtRangoSalida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRangoSalida.Enabled = False
        Me.txtRangoSalida.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRangoSalida.ForeColor = System.Drawing.Color.Navy
        Me.txtRangoSalida.Location = New System.Drawing.Point(447, 132)
        Me.txtRangoSalida.Name = "txtRangoSalida"
        Me.txtRangoSalida.Size = New System.Drawing.Size(46, 29)
        Me.txtRangoSalida.TabIndex = 6
        Me.txtRangoSalida.Tag = "RANGO DE SALIDA"
        Me.txtRangoSalida.Text = "0"
        '
        'txtRangoEntrada
        '
        Me.txtRangoEntrada.AccessibleName = "1"
        Me.txtRangoEntrada.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRangoEntrada.Enabled = False
        Me.txtRangoEntrada.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRangoEntrada.ForeColor = System.Drawing.Color.Navy
        Me.txtRangoEntrada.Location = New System.Drawing.Point(79, 134)
        Me.txtRangoEntrada.Name = "txtRangoEntrada"
        Me.txtRangoEntrada.Size = New System.Drawing.Size(51, 29)
        Me.txtRangoEntrada.TabIndex = 3
        Me.txtRangoEntrada.Tag = "RANGO DE ENTRADA"
        Me.txtRangoEntrada.Text = "0"
        '
        'ComboUnidadSalida
        '
        Me.ComboUnidadSalida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboUnidadSalida.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboUnidadSalida.ForeColor = System.Drawing.Color.Navy
        Me.ComboUnidadSalida.FormattingEnabled = True
        Me.ComboUnidadSalida.Location = New System.Drawing.Point(499, 97)
        Me.ComboUnidadSalida.Name = "ComboUnidadSalida"
        Me.ComboUnidadSalida.Size = New System.Drawing.Size(218, 29)
        Me.ComboUnidadSalida.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(386, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 21)
        Me.Label13.TabIndex = 87
        Me.Label13.Text = "Salida:"
        '
        'ComboUnidadEntrada
        '
        Me.ComboUnidadEntrada.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboUnidadEntrada.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboUnidadEntrada.ForeColor = System.Drawing.Color.Navy
        Me.ComboUnidadEntrada.FormattingEnabled = True
        Me.ComboUnidadEntrada.Location = New System.Drawing.Point(136, 98)
        Me.ComboUnidadEntrada.Name = "ComboUnidadEntrada"
        Me.ComboUnidadEntrada.Size = New System.Drawing.Size(216, 29)
        Me.ComboUnidadEntrada.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 21)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = "Entrada:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(383, 136)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 21)
        Me.Label19.TabIndex = 97
        Me.Label19.Text = "Rango:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(17, 140)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 21)
        Me.Label18.TabIndex = 92
        Me.Label18.Text = "Rango:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 67)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 21)
        Me.Label16.TabIndex = 90
        Me.Label16.Text = "Sucursal:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(110, 321)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 21)
        Me.Label15.TabIndex = 89
        Me.Label15.Text = "Cantidad:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(29, 321)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 21)
        Me.Label14.TabIndex = 88
        Me.Label14.Text = "Cantidad:"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Location = New System.Drawing.Point(572, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(166, 65)
        Me.PictureBox1.TabIndex = 109
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Location = New System.Drawing.Point(-3, 96)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(775, 5)
        Me.Panel2.TabIndex = 108
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(-3, 84)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(775, 13)
        Me.Panel1.TabIndex = 107
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSGuardar, Me.TSEliminar, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip.Location = New System.Drawing.Point(-6, 1)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(775, 96)
        Me.ToolStrip.TabIndex = 106
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSInsertar
        '
        Me.TSInsertar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSInsertar.Image = CType(resources.GetObject("TSInsertar.Image"), System.Drawing.Image)
        Me.TSInsertar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSInsertar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSInsertar.Name = "TSInsertar"
        Me.TSInsertar.Size = New System.Drawing.Size(65, 93)
        Me.TSInsertar.Text = "Alta"
        Me.TSInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSInsertar.ToolTipText = "Modificar Registro"
        '
        'TSGuardar
        '
        Me.TSGuardar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSGuardar.Image = My.Resources.Resources.floppy
        Me.TSGuardar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSGuardar.Name = "TSGuardar"
        Me.TSGuardar.Size = New System.Drawing.Size(87, 93)
        Me.TSGuardar.Text = "Modificación"
        Me.TSGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSGuardar.ToolTipText = "Modificar Registro"
        Me.TSGuardar.Visible = False
        '
        'TSEliminar
        '
        Me.TSEliminar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSEliminar.Image = My.Resources.Resources.delete
        Me.TSEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSEliminar.Name = "TSEliminar"
        Me.TSEliminar.Size = New System.Drawing.Size(68, 93)
        Me.TSEliminar.Text = "Eliminar"
        Me.TSEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSEliminar.ToolTipText = "Eliminar Registro"
        Me.TSEliminar.Visible = False
        '
        'TSExcel
        '
        Me.TSExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSExcel.Image = CType(resources.GetObject("TSExcel.Image"), System.Drawing.Image)
        Me.TSExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSExcel.Name = "TSExcel"
        Me.TSExcel.Size = New System.Drawing.Size(69, 93)
        Me.TSExcel.Text = "Excel"
        Me.TSExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSExcel.ToolTipText = "Exportar información en pantalla a Excel"
        Me.TSExcel.Visible = False
        '
        'TSSalir
        '
        Me.TSSalir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSalir.Name = "TSSalir"
        Me.TSSalir.Size = New System.Drawing.Size(68, 93)
        Me.TSSalir.Text = "Salir"
        Me.TSSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TSSalir.ToolTipText = "Salir de Ventana"
        '
        'FormAltaArticuloUnidad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(750, 502)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DataGridUnidades)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "FormAltaArticuloUnidad"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unidades de Articulo"
        CType(Me.DataGridUnidades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridUnidades As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAgregarUnidades As System.Windows.Forms.Button
    Friend WithEvents comboSalida As System.Windows.Forms.ComboBox
    Friend WithEvents comboEntrada As System.Windows.Forms.ComboBox
    Friend WithEvents txtCantidadSalida As System.Windows.Forms.TextBox
    Friend WithEvents txtCantidadEntrada As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents txtRangoSalida As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtRangoEntrada As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboUnidadSalida As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboUnidadEntrada As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtClave As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ID_ARTICULOSUNIDADESVENTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDADENTRADA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_UNIDADENTRADAPRINCIPAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDADENTRADA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RANGOENTRADA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_UNIDADENTRADASECUNDARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDADENTRADASECUNDARIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDADSALIDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_UNIDADSALIDAPRINCIPAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDADSALIDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RANGOSALIDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_UNIDADSALIDASECUNDARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDADSALIDASECUNDARIA As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
