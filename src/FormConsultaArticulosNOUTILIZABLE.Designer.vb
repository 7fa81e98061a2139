<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConsultaArticulosNOUTILIZABLE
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
        Me.DataGridArticulos = New System.Windows.Forms.DataGridView()
        Me.ID_ARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOMBRE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CLAVE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COMPUESTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDENTIFICADOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PRODUCCION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VENTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TIPOINVENTARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_TIPOINVENTARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TIPOARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_TIPOARTICULO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FAMILIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_FAMILIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STATUS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBuscar = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckTodos = New System.Windows.Forms.CheckBox()
        Me.CheckCompuestos = New System.Windows.Forms.CheckBox()
        Me.ComboCriterio = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckFamilia = New System.Windows.Forms.CheckBox()
        Me.CheckTipoArticulo = New System.Windows.Forms.CheckBox()
        Me.CheckTipoInventario = New System.Windows.Forms.CheckBox()
        Me.ComboFiltrarFamilia = New System.Windows.Forms.ComboBox()
        Me.ComboFiltrarTipoArticulo = New System.Windows.Forms.ComboBox()
        Me.ComboFiltrarTipoInventario = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.DataGridArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridArticulos
        '
        Me.DataGridArticulos.AllowUserToAddRows = False
        Me.DataGridArticulos.AllowUserToDeleteRows = False
        Me.DataGridArticulos.AllowUserToOrderColumns = True
        Me.DataGridArticulos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridArticulos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_ARTICULO, Me.NOMBRE, Me.CLAVE, Me.COMPUESTO, Me.IDENTIFICADOR, Me.PRODUCCION, Me.VENTA, Me.TIPOINVENTARIO, Me.ID_TIPOINVENTARIO, Me.TIPOARTICULO, Me.ID_TIPOARTICULO, Me.FAMILIA, Me.ID_FAMILIA, Me.STATUS})
        Me.DataGridArticulos.Location = New System.Drawing.Point(9, 180)
        Me.DataGridArticulos.MultiSelect = False
        Me.DataGridArticulos.Name = "DataGridArticulos"
        Me.DataGridArticulos.ReadOnly = True
        Me.DataGridArticulos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridArticulos.Size = New System.Drawing.Size(687, 243)
        Me.DataGridArticulos.TabIndex = 0
        '
        'ID_ARTICULO
        '
        Me.ID_ARTICULO.DataPropertyName = "ID_ARTICULO"
        Me.ID_ARTICULO.HeaderText = "ID_ARTICULO"
        Me.ID_ARTICULO.Name = "ID_ARTICULO"
        Me.ID_ARTICULO.ReadOnly = True
        '
        'NOMBRE
        '
        Me.NOMBRE.DataPropertyName = "NOMBRE"
        Me.NOMBRE.HeaderText = "NOMBRE"
        Me.NOMBRE.Name = "NOMBRE"
        Me.NOMBRE.ReadOnly = True
        '
        'CLAVE
        '
        Me.CLAVE.DataPropertyName = "CLAVE"
        Me.CLAVE.HeaderText = "CLAVE"
        Me.CLAVE.Name = "CLAVE"
        Me.CLAVE.ReadOnly = True
        '
        'COMPUESTO
        '
        Me.COMPUESTO.DataPropertyName = "COMPUESTO"
        Me.COMPUESTO.HeaderText = "COMPUESTO"
        Me.COMPUESTO.Name = "COMPUESTO"
        Me.COMPUESTO.ReadOnly = True
        Me.COMPUESTO.Width = 80
        '
        'IDENTIFICADOR
        '
        Me.IDENTIFICADOR.DataPropertyName = "IDENTIFICADOR"
        Me.IDENTIFICADOR.HeaderText = "IDENTIF."
        Me.IDENTIFICADOR.Name = "IDENTIFICADOR"
        Me.IDENTIFICADOR.ReadOnly = True
        Me.IDENTIFICADOR.Width = 60
        '
        'PRODUCCION
        '
        Me.PRODUCCION.DataPropertyName = "PRODUCCION"
        Me.PRODUCCION.HeaderText = "PRODUC."
        Me.PRODUCCION.Name = "PRODUCCION"
        Me.PRODUCCION.ReadOnly = True
        Me.PRODUCCION.Width = 80
        '
        'VENTA
        '
        Me.VENTA.DataPropertyName = "VENTA"
        Me.VENTA.HeaderText = "VENTA"
        Me.VENTA.Name = "VENTA"
        Me.VENTA.ReadOnly = True
        Me.VENTA.Width = 80
        '
        'TIPOINVENTARIO
        '
        Me.TIPOINVENTARIO.DataPropertyName = "TIPOINVENTARIO"
        Me.TIPOINVENTARIO.HeaderText = "TIPOINVENTARIO"
        Me.TIPOINVENTARIO.Name = "TIPOINVENTARIO"
        Me.TIPOINVENTARIO.ReadOnly = True
        '
        'ID_TIPOINVENTARIO
        '
        Me.ID_TIPOINVENTARIO.DataPropertyName = "ID_TIPOINVENTARIO"
        Me.ID_TIPOINVENTARIO.HeaderText = "ID_TIPOINVENTARIO"
        Me.ID_TIPOINVENTARIO.Name = "ID_TIPOINVENTARIO"
        Me.ID_TIPOINVENTARIO.ReadOnly = True
        Me.ID_TIPOINVENTARIO.Visible = False
        '
        'TIPOARTICULO
        '
        Me.TIPOARTICULO.DataPropertyName = "TIPOARTICULO"
        Me.TIPOARTICULO.HeaderText = "TIPOARTICULO"
        Me.TIPOARTICULO.Name = "TIPOARTICULO"
        Me.TIPOARTICULO.ReadOnly = True
        '
        'ID_TIPOARTICULO
        '
        Me.ID_TIPOARTICULO.DataPropertyName = "ID_TIPOARTICULO"
        Me.ID_TIPOARTICULO.HeaderText = "ID_TIPOARTICULO"
        Me.ID_TIPOARTICULO.Name = "ID_TIPOARTICULO"
        Me.ID_TIPOARTICULO.ReadOnly = True
        Me.ID_TIPOARTICULO.Visible = False
        '
        'FAMILIA
        '
        Me.FAMILIA.DataPropertyName = "FAMILIA"
        Me.FAMILIA.HeaderText = "FAMILIA"
        Me.FAMILIA.Name = "FAMILIA"
        Me.FAMILIA.ReadOnly = True
        '
        'ID_FAMILIA
        '
        Me.ID_FAMILIA.DataPropertyName = "ID_FAMILIA"
        Me.ID_FAMILIA.HeaderText = "ID_FAMILIA"
        Me.ID_FAMILIA.Name = "ID_FAMILIA"
        Me.ID_FAMILIA.ReadOnly = True
        Me.ID_FAMILIA.Visible = False
        '
        'STATUS
        '
        Me.STATUS.DataPropertyName = "STATUS"
        Me.STATUS.HeaderText = "STATUS"
        Me.STATUS.Name = "STATUS"
        Me.STATUS.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Buscar:"
        '
        'txtBuscar
        '
        Me.txtBuscar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuscar.Location = New System.Drawing.Point(63, 147)
        Me.txtBuscar.Name = "txtBuscar"
        Me.txtBuscar.Size = New System.Drawing.Size(633, 29)
        Me.txtBuscar.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.CheckTodos)
        Me.GroupBox1.Controls.Add(Me.CheckCompuestos)
        Me.GroupBox1.Controls.Add(Me.ComboCriterio)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(330, 112)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Criterio de Busqueda"
        '
        'CheckTodos
        '
        Me.CheckTodos.AutoSize = True
        Me.CheckTodos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckTodos.Location = New System.Drawing.Point(253, 81)
        Me.CheckTodos.Name = "CheckTodos"
        Me.CheckTodos.Size = New System.Drawing.Size(71, 25)
        Me.CheckTodos.TabIndex = 49
        Me.CheckTodos.Text = "Todos"
        Me.CheckTodos.UseVisualStyleBackColor = True
        Me.CheckTodos.Visible = False
        '
        'CheckCompuestos
        '
        Me.CheckCompuestos.AutoSize = True
        Me.CheckCompuestos.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckCompuestos.Location = New System.Drawing.Point(13, 81)
        Me.CheckCompuestos.Name = "CheckCompuestos"
        Me.CheckCompuestos.Size = New System.Drawing.Size(116, 25)
        Me.CheckCompuestos.TabIndex = 48
        Me.CheckCompuestos.Text = "Compuestos"
        Me.CheckCompuestos.UseVisualStyleBackColor = True
        '
        'ComboCriterio
        '
        Me.ComboCriterio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCriterio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboCriterio.FormattingEnabled = True
        Me.ComboCriterio.Items.AddRange(New Object() {"TODOS", "ID", "CLAVE", "NOMBRE"})
        Me.ComboCriterio.Location = New System.Drawing.Point(13, 34)
        Me.ComboCriterio.Name = "ComboCriterio"
        Me.ComboCriterio.Size = New System.Drawing.Size(311, 29)
        Me.ComboCriterio.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.CheckFamilia)
        Me.GroupBox2.Controls.Add(Me.CheckTipoArticulo)
        Me.GroupBox2.Controls.Add(Me.CheckTipoInventario)
        Me.GroupBox2.Controls.Add(Me.ComboFiltrarFamilia)
        Me.GroupBox2.Controls.Add(Me.ComboFiltrarTipoArticulo)
        Me.GroupBox2.Controls.Add(Me.ComboFiltrarTipoInventario)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(342, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(354, 112)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filtrar por:"
        '
        'CheckFamilia
        '
        Me.CheckFamilia.AutoSize = True
        Me.CheckFamilia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckFamilia.Location = New System.Drawing.Point(6, 83)
        Me.CheckFamilia.Name = "CheckFamilia"
        Me.CheckFamilia.Size = New System.Drawing.Size(79, 25)
        Me.CheckFamilia.TabIndex = 20
        Me.CheckFamilia.Text = "Familia"
        Me.CheckFamilia.UseVisualStyleBackColor = True
        '
        'CheckTipoArticulo
        '
        Me.CheckTipoArticulo.AutoSize = True
        Me.CheckTipoArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckTipoArticulo.Location = New System.Drawing.Point(5, 52)
        Me.CheckTipoArticulo.Name = "CheckTipoArticulo"
        Me.CheckTipoArticulo.Size = New System.Drawing.Size(138, 25)
        Me.CheckTipoArticulo.TabIndex = 19
        Me.CheckTipoArticulo.Text = "Tipo de Articulo"
        Me.CheckTipoArticulo.UseVisualStyleBackColor = True
        '
        'CheckTipoInventario
        '
        Me.CheckTipoInventario.AutoSize = True
        Me.CheckTipoInventario.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckTipoInventario.Location = New System.Drawing.Point(5, 19)
        Me.CheckTipoInventario.Name = "CheckTipoInventario"
        Me.CheckTipoInventario.Size = New System.Drawing.Size(154, 25)
        Me.CheckTipoInventario.TabIndex = 18
        Me.CheckTipoInventario.Text = "Tipo de Inventario"
        Me.CheckTipoInventario.UseVisualStyleBackColor = True
        '
        'ComboFiltrarFamilia
        '
        Me.ComboFiltrarFamilia.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboFiltrarFamilia.FormattingEnabled = True
        Me.ComboFiltrarFamilia.Location = New System.Drawing.Point(159, 79)
        Me.ComboFiltrarFamilia.Name = "ComboFiltrarFamilia"
        Me.ComboFiltrarFamilia.Size = New System.Drawing.Size(189, 29)
        Me.ComboFiltrarFamilia.TabIndex = 13
        '
        'ComboFiltrarTipoArticulo
        '
        Me.ComboFiltrarTipoArticulo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboFiltrarTipoArticulo.FormattingEnabled = True
        Me.ComboFiltrarTipoArticulo.Location = New System.Drawing.Point(159, 48)
        Me.ComboFiltrarTipoArticulo.Name = "ComboFiltrarTipoArticulo"
        Me.ComboFiltrarTipoArticulo.Size = New System.Drawing.Size(189, 29)
        Me.ComboFiltrarTipoArticulo.TabIndex = 12
        '
        'ComboFiltrarTipoInventario
        '
        Me.ComboFiltrarTipoInventario.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboFiltrarTipoInventario.FormattingEnabled = True
        Me.ComboFiltrarTipoInventario.Location = New System.Drawing.Point(159, 17)
        Me.ComboFiltrarTipoInventario.Name = "ComboFiltrarTipoInventario"
        Me.ComboFiltrarTipoInventario.Size = New System.Drawing.Size(189, 29)
        Me.ComboFiltrarTipoInventario.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(255, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(172, 21)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Consulta de Articulos"
        '
        'FormConsultaArticulosAnterior
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackgroundImage = My.Resources.Resources.gold
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(704, 428)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtBuscar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridArticulos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FormConsultaArticulosAnterior"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta Articulos"
        CType(Me.DataGridArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridArticulos As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBuscar As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboCriterio As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboFiltrarFamilia As System.Windows.Forms.ComboBox
    Friend WithEvents ComboFiltrarTipoArticulo As System.Windows.Forms.ComboBox
    Friend WithEvents ComboFiltrarTipoInventario As System.Windows.Forms.ComboBox
    Friend WithEvents CheckCompuestos As System.Windows.Forms.CheckBox
    Friend WithEvents CheckFamilia As System.Windows.Forms.CheckBox
    Friend WithEvents CheckTipoArticulo As System.Windows.Forms.CheckBox
    Friend WithEvents CheckTipoInventario As System.Windows.Forms.CheckBox
    Friend WithEvents CheckTodos As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ID_ARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NOMBRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CLAVE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COMPUESTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDENTIFICADOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PRODUCCION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VENTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TIPOINVENTARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_TIPOINVENTARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TIPOARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_TIPOARTICULO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FAMILIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_FAMILIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STATUS As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
