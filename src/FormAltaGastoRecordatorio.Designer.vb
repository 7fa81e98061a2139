<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAltaGastoRecordatorio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAltaGastoRecordatorio))
        Me.DataGridServicios = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.txtGasto = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnNuevo = New System.Windows.Forms.Button()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDiaPago = New System.Windows.Forms.TextBox()
        Me.ComboPeriodo = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboSucursal = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSInsertar = New System.Windows.Forms.ToolStripButton()
        Me.TSGuardar = New System.Windows.Forms.ToolStripButton()
        Me.TSEliminar = New System.Windows.Forms.ToolStripButton()
        Me.TSExcel = New System.Windows.Forms.ToolStripButton()
        Me.TSSalir = New System.Windows.Forms.ToolStripButton()
        Me.DataGridBusquedaGasto = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboInicia = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnGuardar = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ID_GASTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SERVICIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PERIODO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIAPAGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.INICIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_SUCURSAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ELIMINADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EDITADO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID_GASTODETALLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridServicios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataGridBusquedaGasto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridServicios
        '
        Me.DataGridServicios.AllowUserToAddRows = False
        Me.DataGridServicios.AllowUserToDeleteRows = False
        Me.DataGridServicios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridServicios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_GASTO, Me.SERVICIO, Me.SUCURSAL, Me.PERIODO, Me.DIAPAGO, Me.INICIA, Me.MES, Me.ID_SUCURSAL, Me.BD, Me.ELIMINADO, Me.EDITADO, Me.ID_GASTODETALLE})
        resources.ApplyResources(Me.DataGridServicios, "DataGridServicios")
        Me.DataGridServicios.Name = "DataGridServicios"
        Me.DataGridServicios.RowHeadersVisible = False
        Me.DataGridServicios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Yellow
        Me.Panel3.ForeColor = System.Drawing.SystemColors.HotTrack
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Navy
        Me.Panel4.ForeColor = System.Drawing.SystemColors.HotTrack
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnBuscar)
        Me.GroupBox1.Controls.Add(Me.txtGasto)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnNuevo)
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.Label14)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btnBuscar
        '
        resources.ApplyResources(Me.btnBuscar, "btnBuscar")
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.TabStop = False
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'txtGasto
        '
        resources.ApplyResources(Me.txtGasto, "txtGasto")
        Me.txtGasto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGasto.ForeColor = System.Drawing.Color.Navy
        Me.txtGasto.Name = "txtGasto"
        Me.txtGasto.Tag = "ID"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnNuevo
        '
        resources.ApplyResources(Me.btnNuevo, "btnNuevo")
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.TabStop = False
        Me.btnNuevo.UseVisualStyleBackColor = True
        '
        'txtID
        '
        resources.ApplyResources(Me.txtID, "txtID")
        Me.txtID.ForeColor = System.Drawing.Color.Navy
        Me.txtID.Name = "txtID"
        Me.txtID.Tag = "ID"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtDiaPago
        '
        resources.ApplyResources(Me.txtDiaPago, "txtDiaPago")
        Me.txtDiaPago.Name = "txtDiaPago"
        '
        'ComboPeriodo
        '
        Me.ComboPeriodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPeriodo.FormattingEnabled = True
        Me.ComboPeriodo.Items.AddRange(New Object() {resources.GetString("ComboPeriodo.Items"), resources.GetString("ComboPeriodo.Items1"), resources.GetString("ComboPeriodo.Items2"), resources.GetString("ComboPeriodo.Items3"), resources.GetString("ComboPeriodo.Items4"), resources.GetString("ComboPeriodo.Items5"), resources.GetString("ComboPeriodo.Items6"), resources.GetString("ComboPeriodo.Items7"), resources.GetString("ComboPeriodo.Items8"), resources.GetString("ComboPeriodo.Items9"), resources.GetString("ComboPeriodo.Items10"), resources.GetString("ComboPeriodo.Items11")})
        resources.ApplyResources(Me.ComboPeriodo, "ComboPeriodo")
        Me.ComboPeriodo.Name = "ComboPeriodo"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'ComboSucursal
        '
        Me.ComboSucursal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSucursal.FormattingEnabled = True
        resources.ApplyResources(Me.ComboSucursal, "ComboSucursal")
        Me.ComboSucursal.Name = "ComboSucursal"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.SystemColors.InactiveBorder
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Yellow
        Me.Panel6.ForeColor = System.Drawing.SystemColors.HotTrack
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.ForeColor = System.Drawing.SystemColors.HotTrack
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Navy
        Me.Panel5.ForeColor = System.Drawing.SystemColors.HotTrack
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.ForeColor = System.Drawing.SystemColors.HotTrack
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSInsertar, Me.TSGuardar, Me.TSEliminar, Me.TSExcel, Me.TSSalir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'TSInsertar
        '
        resources.ApplyResources(Me.TSInsertar, "TSInsertar")
        Me.TSInsertar.Name = "TSInsertar"
        '
        'TSGuardar
        '
        resources.ApplyResources(Me.TSGuardar, "TSGuardar")
        Me.TSGuardar.Image = My.Resources.Resources.floppy
        Me.TSGuardar.Name = "TSGuardar"
        '
        'TSEliminar
        '
        resources.ApplyResources(Me.TSEliminar, "TSEliminar")
        Me.TSEliminar.Image = My.Resources.Resources.delete
        Me.TSEliminar.Name = "TSEliminar"
        '
        'TSExcel
        '
        resources.ApplyResources(Me.TSExcel, "TSExcel")
        Me.TSExcel.Name = "TSExcel"
        '
        'TSSalir
        '
        resources.ApplyResources(Me.TSSalir, "TSSalir")
        Me.TSSalir.Image = My.Resources.Resources.salir
        Me.TSSalir.Name = "TSSalir"
        '
        'DataGridBusquedaGasto
        '
        Me.DataGridBusquedaGasto.AllowUserToAddRows = False
        Me.DataGridBusquedaGasto.AllowUserToDeleteRows = False
        Me.DataGridBusquedaGasto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridBusquedaGasto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DataGridBusquedaGasto, "DataGridBusquedaGasto")
        Me.DataGridBusquedaGasto.Name = "DataGridBusquedaGasto"
        Me.DataGridBusquedaGasto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboInicia)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.btnGuardar)
        Me.GroupBox2.Controls.Add(Me.txtDiaPago)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.ComboPeriodo)
        Me.GroupBox2.Controls.Add(Me.ComboSucursal)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'ComboInicia
        '
        Me.ComboInicia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboInicia.FormattingEnabled = True
        Me.ComboInicia.Items.AddRange(New Object() {resources.GetString("ComboInicia.Items"), resources.GetString("ComboInicia.Items1"), resources.GetString("ComboInicia.Items2"), resources.GetString("ComboInicia.Items3"), resources.GetString("ComboInicia.Items4"), resources.GetString("ComboInicia.Items5"), resources.GetString("ComboInicia.Items6"), resources.GetString("ComboInicia.Items7"), resources.GetString("ComboInicia.Items8"), resources.GetString("ComboInicia.Items9"), resources.GetString("ComboInicia.Items10"), resources.GetString("ComboInicia.Items11")})
        resources.ApplyResources(Me.ComboInicia, "ComboInicia")
        Me.ComboInicia.Name = "ComboInicia"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'btnGuardar
        '
        resources.ApplyResources(Me.btnGuardar, "btnGuardar")
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'ID_GASTO
        '
        Me.ID_GASTO.DataPropertyName = "ID_GASTO"
        resources.ApplyResources(Me.ID_GASTO, "ID_GASTO")
        Me.ID_GASTO.Name = "ID_GASTO"
        Me.ID_GASTO.ReadOnly = True
        '
        'SERVICIO
        '
        Me.SERVICIO.DataPropertyName = "GASTO"
        resources.ApplyResources(Me.SERVICIO, "SERVICIO")
        Me.SERVICIO.Name = "SERVICIO"
        Me.SERVICIO.ReadOnly = True
        '
        'SUCURSAL
        '
        Me.SUCURSAL.DataPropertyName = "SUCURSAL"
        resources.ApplyResources(Me.SUCURSAL, "SUCURSAL")
        Me.SUCURSAL.Name = "SUCURSAL"
        Me.SUCURSAL.ReadOnly = True
        '
        'PERIODO
        '
        Me.PERIODO.DataPropertyName = "PERIODO"
        resources.ApplyResources(Me.PERIODO, "PERIODO")
        Me.PERIODO.Name = "PERIODO"
        '
        'DIAPAGO
        '
        Me.DIAPAGO.DataPropertyName = "DIAPAGO"
        resources.ApplyResources(Me.DIAPAGO, "DIAPAGO")
        Me.DIAPAGO.Name = "DIAPAGO"
        '
        'INICIA
        '
        Me.INICIA.DataPropertyName = "INICIA"
        resources.ApplyResources(Me.INICIA, "INICIA")
        Me.INICIA.Name = "INICIA"
        '
        'MES
        '
        Me.MES.DataPropertyName = "MES"
        resources.ApplyResources(Me.MES, "MES")
        Me.MES.Name = "MES"
        '
        'ID_SUCURSAL
        '
        Me.ID_SUCURSAL.DataPropertyName = "ID_SUCURSAL"
        resources.ApplyResources(Me.ID_SUCURSAL, "ID_SUCURSAL")
        Me.ID_SUCURSAL.Name = "ID_SUCURSAL"
        Me.ID_SUCURSAL.ReadOnly = True
        '
        'BD
        '
        Me.BD.DataPropertyName = "BD"
        resources.ApplyResources(Me.BD, "BD")
        Me.BD.Name = "BD"
        Me.BD.ReadOnly = True
        '
        'ELIMINADO
        '
        Me.ELIMINADO.DataPropertyName = "ELIMINADO"
        resources.ApplyResources(Me.ELIMINADO, "ELIMINADO")
        Me.ELIMINADO.Name = "ELIMINADO"
        Me.ELIMINADO.ReadOnly = True
        '
        'EDITADO
        '
        Me.EDITADO.DataPropertyName = "EDITADO"
        resources.ApplyResources(Me.EDITADO, "EDITADO")
        Me.EDITADO.Name = "EDITADO"
        Me.EDITADO.ReadOnly = True
        '
        'ID_GASTODETALLE
        '
        Me.ID_GASTODETALLE.DataPropertyName = "ID_GASTODETALLE"
        resources.ApplyResources(Me.ID_GASTODETALLE, "ID_GASTODETALLE")
        Me.ID_GASTODETALLE.Name = "ID_GASTODETALLE"
        '
        'FormAltaGastoRecordatorio
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.DataGridBusquedaGasto)
        Me.Controls.Add(Me.DataGridServicios)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAltaGastoRecordatorio"
        CType(Me.DataGridServicios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataGridBusquedaGasto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridServicios As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDiaPago As System.Windows.Forms.TextBox
    Friend WithEvents ComboPeriodo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboSucursal As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtGasto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSInsertar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
    Friend WithEvents DataGridBusquedaGasto As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnGuardar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboInicia As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ID_GASTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SERVICIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PERIODO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIAPAGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents INICIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MES As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_SUCURSAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ELIMINADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EDITADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_GASTODETALLE As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
