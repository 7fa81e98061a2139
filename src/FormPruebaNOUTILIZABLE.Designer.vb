<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPruebaNOUTILIZABLE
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
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Clientes", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5})
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cliente Factura", New System.Windows.Forms.TreeNode() {TreeNode7, TreeNode8, TreeNode9, TreeNode10, TreeNode11})
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Proveedores", New System.Windows.Forms.TreeNode() {TreeNode13, TreeNode14, TreeNode15, TreeNode16, TreeNode17})
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Articulos", New System.Windows.Forms.TreeNode() {TreeNode19, TreeNode20, TreeNode21, TreeNode22, TreeNode23})
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Area", New System.Windows.Forms.TreeNode() {TreeNode25, TreeNode26, TreeNode27, TreeNode28, TreeNode29})
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Familia", New System.Windows.Forms.TreeNode() {TreeNode31, TreeNode32, TreeNode33, TreeNode34, TreeNode35})
        Dim TreeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Linea", New System.Windows.Forms.TreeNode() {TreeNode37, TreeNode38, TreeNode39, TreeNode40, TreeNode41})
        Dim TreeNode43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Articulos", New System.Windows.Forms.TreeNode() {TreeNode24, TreeNode30, TreeNode36, TreeNode42})
        Dim TreeNode44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode49 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Colonias", New System.Windows.Forms.TreeNode() {TreeNode44, TreeNode45, TreeNode46, TreeNode47, TreeNode48})
        Dim TreeNode50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode52 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode53 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar ")
        Dim TreeNode54 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode55 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Codigo Postal", New System.Windows.Forms.TreeNode() {TreeNode50, TreeNode51, TreeNode52, TreeNode53, TreeNode54})
        Dim TreeNode56 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode57 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode58 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode59 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode60 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode61 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ciudad", New System.Windows.Forms.TreeNode() {TreeNode56, TreeNode57, TreeNode58, TreeNode59, TreeNode60})
        Dim TreeNode62 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Direcciones", New System.Windows.Forms.TreeNode() {TreeNode49, TreeNode55, TreeNode61})
        Dim TreeNode63 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode64 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode65 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode66 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode67 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode68 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unidades", New System.Windows.Forms.TreeNode() {TreeNode63, TreeNode64, TreeNode65, TreeNode66, TreeNode67})
        Dim TreeNode69 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode70 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode71 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode72 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode73 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode74 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tipo de Inventario", New System.Windows.Forms.TreeNode() {TreeNode69, TreeNode70, TreeNode71, TreeNode72, TreeNode73})
        Dim TreeNode75 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode76 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode77 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode78 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode79 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode80 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tipo de Movimiento", New System.Windows.Forms.TreeNode() {TreeNode75, TreeNode76, TreeNode77, TreeNode78, TreeNode79})
        Dim TreeNode81 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Inventario", New System.Windows.Forms.TreeNode() {TreeNode68, TreeNode74, TreeNode80})
        Dim TreeNode82 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode83 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode84 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode85 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode86 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode87 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tipo de Compra", New System.Windows.Forms.TreeNode() {TreeNode82, TreeNode83, TreeNode84, TreeNode85, TreeNode86})
        Dim TreeNode88 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode89 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode90 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode91 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode92 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode93 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Plazo", New System.Windows.Forms.TreeNode() {TreeNode88, TreeNode89, TreeNode90, TreeNode91, TreeNode92})
        Dim TreeNode94 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode95 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode96 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode97 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode98 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode99 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tipo de Pago", New System.Windows.Forms.TreeNode() {TreeNode94, TreeNode95, TreeNode96, TreeNode97, TreeNode98})
        Dim TreeNode100 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Compra", New System.Windows.Forms.TreeNode() {TreeNode87, TreeNode93, TreeNode99})
        Dim TreeNode101 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode102 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode103 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode104 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode105 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode106 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tipo de Venta", New System.Windows.Forms.TreeNode() {TreeNode101, TreeNode102, TreeNode103, TreeNode104, TreeNode105})
        Dim TreeNode107 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode108 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode109 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode110 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode111 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode112 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tipo de Pago", New System.Windows.Forms.TreeNode() {TreeNode107, TreeNode108, TreeNode109, TreeNode110, TreeNode111})
        Dim TreeNode113 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Venta", New System.Windows.Forms.TreeNode() {TreeNode106, TreeNode112})
        Dim TreeNode114 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Entrar")
        Dim TreeNode115 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insertar")
        Dim TreeNode116 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guardar")
        Dim TreeNode117 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eliminar")
        Dim TreeNode118 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Excel")
        Dim TreeNode119 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tipo de Cancelación", New System.Windows.Forms.TreeNode() {TreeNode114, TreeNode115, TreeNode116, TreeNode117, TreeNode118})
        Dim TreeNode120 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cancelacion", New System.Windows.Forms.TreeNode() {TreeNode119})
        Dim TreeNode121 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Catalogos", New System.Windows.Forms.TreeNode() {TreeNode6, TreeNode12, TreeNode18, TreeNode43, TreeNode62, TreeNode81, TreeNode100, TreeNode113, TreeNode120})
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnAbrir = New System.Windows.Forms.Button()
        Me.BtnGuardar = New System.Windows.Forms.Button()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.BtnBuscarBD = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TreeView1
        '
        Me.TreeView1.CheckBoxes = True
        Me.TreeView1.Location = New System.Drawing.Point(1155, 221)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = "Nodo0"
        TreeNode1.Text = "Entrar"
        TreeNode2.Name = "INSERTARCLIENTES"
        TreeNode2.Text = "Insertar"
        TreeNode3.Name = "GUARDARCLIENTES"
        TreeNode3.Text = "Guardar"
        TreeNode4.Name = "ELIMINARCLIENTES"
        TreeNode4.Text = "Eliminar"
        TreeNode5.Name = "EXCELCLIENTES"
        TreeNode5.Text = "Excel"
        TreeNode6.Name = "6"
        TreeNode6.Text = "Clientes"
        TreeNode7.Name = "Nodo1"
        TreeNode7.Text = "Entrar"
        TreeNode8.Name = "Nodo9"
        TreeNode8.Text = "Insertar"
        TreeNode9.Name = "Nodo10"
        TreeNode9.Text = "Guardar"
        TreeNode10.Name = "Nodo11"
        TreeNode10.Text = "Eliminar"
        TreeNode11.Name = "Nodo12"
        TreeNode11.Text = "Excel"
        TreeNode12.Name = "7"
        TreeNode12.Text = "Cliente Factura"
        TreeNode13.Name = "Nodo2"
        TreeNode13.Text = "Entrar"
        TreeNode14.Name = "Nodo5"
        TreeNode14.Text = "Insertar"
        TreeNode15.Name = "Nodo6"
        TreeNode15.Text = "Guardar"
        TreeNode16.Name = "Nodo2"
        TreeNode16.Text = "Eliminar"
        TreeNode17.Name = "Nodo3"
        TreeNode17.Text = "Excel"
        TreeNode18.Name = "8"
        TreeNode18.Text = "Proveedores"
        TreeNode19.Name = "Nodo9"
        TreeNode19.Text = "Entrar"
        TreeNode20.Name = "Nodo4"
        TreeNode20.Text = "Insertar"
        TreeNode21.Name = "Nodo5"
        TreeNode21.Text = "Guardar"
        TreeNode22.Name = "Nodo6"
        TreeNode22.Text = "Eliminar"
        TreeNode23.Name = "Nodo7"
        TreeNode23.Text = "Excel"
        TreeNode24.Name = "9"
        TreeNode24.Text = "Articulos"
        TreeNode25.Name = "Nodo10"
        TreeNode25.Text = "Entrar"
        TreeNode26.Name = "Nodo13"
        TreeNode26.Text = "Insertar"
        TreeNode27.Name = "Nodo14"
        TreeNode27.Text = "Guardar"
        TreeNode28.Name = "Nodo15"
        TreeNode28.Text = "Eliminar"
        TreeNode29.Name = "Nodo16"
        TreeNode29.Text = "Excel"
        TreeNode30.Name = "10"
        TreeNode30.Text = "Area"
        TreeNode31.Name = "Nodo11"
        TreeNode31.Text = "Entrar"
        TreeNode32.Name = "Nodo17"
        TreeNode32.Text = "Insertar"
        TreeNode33.Name = "Nodo18"
        TreeNode33.Text = "Guardar"
        TreeNode34.Name = "Nodo19"
        TreeNode34.Text = "Eliminar"
        TreeNode35.Name = "Nodo20"
        TreeNode35.Text = "Excel"
        TreeNode36.Name = "11"
        TreeNode36.Text = "Familia"
        TreeNode37.Name = "Nodo3"
        TreeNode37.Text = "Entrar"
        TreeNode38.Name = "Nodo21"
        TreeNode38.Text = "Insertar"
        TreeNode39.Name = "Nodo22"
        TreeNode39.Text = "Guardar"
        TreeNode40.Name = "Nodo23"
        TreeNode40.Text = "Eliminar"
        TreeNode41.Name = "Nodo24"
        TreeNode41.Text = "Excel"
        TreeNode42.Name = "12"
        TreeNode42.Text = "Linea"
        TreeNode43.Checked = True
        TreeNode43.Name = "ARTICULOS"
        TreeNode43.Text = "Articulos"
        TreeNode44.Name = "Nodo4"
        TreeNode44.Text = "Entrar"
        TreeNode45.Name = "Nodo1"
        TreeNode45.Text = "Insertar"
        TreeNode46.Name = "Nodo25"
        TreeNode46.Text = "Guardar"
        TreeNode47.Name = "Nodo26"
        TreeNode47.Text = "Eliminar"
        TreeNode48.Name = "Nodo27"
        TreeNode48.Text = "Excel"
        TreeNode49.Name = "13"
        TreeNode49.Text = "Colonias"
        TreeNode50.Name = "Nodo5"
        TreeNode50.Text = "Entrar"
        TreeNode51.Name = "Nodo28"
        TreeNode51.Text = "Insertar"
        TreeNode52.Name = "Nodo29"
        TreeNode52.Text = "Guardar"
        TreeNode53.Name = "Nodo30"
        TreeNode53.Text = "Eliminar "
        TreeNode54.Name = "Nodo31"
        TreeNode54.Text = "Excel"
        TreeNode55.Name = "14"
        TreeNode55.Text = "Codigo Postal"
        TreeNode56.Name = "Nodo6"
        TreeNode56.Text = "Entrar"
        TreeNode57.Name = "Nodo32"
        TreeNode57.Text = "Insertar"
        TreeNode58.Name = "Nodo33"
        TreeNode58.Text = "Guardar"
        TreeNode59.Name = "Nodo34"
        TreeNode59.Text = "Eliminar"
        TreeNode60.Name = "Nodo35"
        TreeNode60.Text = "Excel"
        TreeNode61.Name = "15"
        TreeNode61.Text = "Ciudad"
        TreeNode62.Name = "DIRECCIONES"
        TreeNode62.Text = "Direcciones"
        TreeNode63.Name = "Nodo7"
        TreeNode63.Text = "Entrar"
        TreeNode64.Name = "Nodo36"
        TreeNode64.Text = "Insertar"
        TreeNode65.Name = "Nodo37"
        TreeNode65.Text = "Guardar"
        TreeNode66.Name = "Nodo38"
        TreeNode66.Text = "Eliminar"
        TreeNode67.Name = "Nodo39"
        TreeNode67.Text = "Excel"
        TreeNode68.Name = "16"
        TreeNode68.Text = "Unidades"
        TreeNode69.Name = "Nodo8"
        TreeNode69.Text = "Entrar"
        TreeNode70.Name = "Nodo40"
        TreeNode70.Text = "Insertar"
        TreeNode71.Name = "Nodo41"
        TreeNode71.Text = "Guardar"
        TreeNode72.Name = "Nodo42"
        TreeNode72.Text = "Eliminar"
        TreeNode73.Name = "Nodo43"
        TreeNode73.Text = "Excel"
        TreeNode74.Name = "17"
        TreeNode74.Text = "Tipo de Inventario"
        TreeNode75.Name = "Nodo12"
        TreeNode75.Text = "Entrar"
        TreeNode76.Name = "Nodo44"
        TreeNode76.Text = "Insertar"
        TreeNode77.Name = "Nodo45"
        TreeNode77.Text = "Guardar"
        TreeNode78.Name = "Nodo46"
        TreeNode78.Text = "Eliminar"
        TreeNode79.Name = "Nodo47"
        TreeNode79.Text = "Excel"
        TreeNode80.Name = "18"
        TreeNode80.Text = "Tipo de Movimiento"
        TreeNode81.Name = "INVENTARIO"
        TreeNode81.Text = "Inventario"
        TreeNode82.Name = "Nodo13"
        TreeNode82.Text = "Entrar"
        TreeNode83.Name = "Nodo48"
        TreeNode83.Text = "Insertar"
        TreeNode84.Name = "Nodo49"
        TreeNode84.Text = "Guardar"
        TreeNode85.Name = "Nodo50"
        TreeNode85.Text = "Eliminar"
        TreeNode86.Name = "Nodo51"
        TreeNode86.Text = "Excel"
        TreeNode87.Name = "19"
        TreeNode87.Text = "Tipo de Compra"
        TreeNode88.Name = "Nodo14"
        TreeNode88.Text = "Entrar"
        TreeNode89.Name = "Nodo52"
        TreeNode89.Text = "Insertar"
        TreeNode90.Name = "Nodo53"
        TreeNode90.Text = "Guardar"
        TreeNode91.Name = "Nodo54"
        TreeNode91.Text = "Eliminar"
        TreeNode92.Name = "Nodo55"
        TreeNode92.Text = "Excel"
        TreeNode93.Name = "20"
        TreeNode93.Text = "Plazo"
        TreeNode94.Name = "Nodo15"
        TreeNode94.Text = "Entrar"
        TreeNode95.Name = "Nodo56"
        TreeNode95.Text = "Insertar"
        TreeNode96.Name = "Nodo57"
        TreeNode96.Text = "Guardar"
        TreeNode97.Name = "Nodo58"
        TreeNode97.Text = "Eliminar"
        TreeNode98.Name = "Nodo59"
        TreeNode98.Text = "Excel"
        TreeNode99.Name = "21"
        TreeNode99.Text = "Tipo de Pago"
        TreeNode100.Name = "COMPRA"
        TreeNode100.Text = "Compra"
        TreeNode101.Name = "Nodo16"
        TreeNode101.Text = "Entrar"
        TreeNode102.Name = "Nodo60"
        TreeNode102.Text = "Insertar"
        TreeNode103.Name = "Nodo61"
        TreeNode103.Text = "Guardar"
        TreeNode104.Name = "Nodo62"
        TreeNode104.Text = "Eliminar"
        TreeNode105.Name = "Nodo63"
        TreeNode105.Text = "Excel"
        TreeNode106.Name = "23"
        TreeNode106.Text = "Tipo de Venta"
        TreeNode107.Name = "Nodo17"
        TreeNode107.Text = "Entrar"
        TreeNode108.Name = "Nodo64"
        TreeNode108.Text = "Insertar"
        TreeNode109.Name = "Nodo65"
        TreeNode109.Text = "Guardar"
        TreeNode110.Name = "Nodo66"
        TreeNode110.Text = "Eliminar"
        TreeNode111.Name = "Nodo67"
        TreeNode111.Text = "Excel"
        TreeNode112.Name = "22"
        TreeNode112.Text = "Tipo de Pago"
        TreeNode113.Checked = True
        TreeNode113.Name = "VENTA"
        TreeNode113.Text = "Venta"
        TreeNode114.Name = "Nodo18"
        TreeNode114.Text = "Entrar"
        TreeNode115.Name = "Nodo68"
        TreeNode115.Text = "Insertar"
        TreeNode116.Name = "Nodo69"
        TreeNode116.Text = "Guardar"
        TreeNode117.Name = "Nodo70"
        TreeNode117.Text = "Eliminar"
        TreeNode118.Name = "Nodo71"
        TreeNode118.Text = "Excel"
        TreeNode119.Name = "24"
        TreeNode119.Text = "Tipo de Cancelación"
        TreeNode120.Name = "CANCELACION"
        TreeNode120.Text = "Cancelacion"
        TreeNode121.Name = "CATALOGOS"
        TreeNode121.Text = "Catalogos"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode121})
        Me.TreeView1.Size = New System.Drawing.Size(92, 344)
        Me.TreeView1.TabIndex = 68
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(928, 162)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(176, 94)
        Me.Button1.TabIndex = 69
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(775, 659)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(354, 10)
        Me.ProgressBar1.TabIndex = 70
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(44, 462)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(104, 63)
        Me.Button2.TabIndex = 71
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(564, 362)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(176, 94)
        Me.Button3.TabIndex = 72
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(746, 362)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(176, 94)
        Me.Button4.TabIndex = 73
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(928, 362)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(176, 94)
        Me.Button5.TabIndex = 74
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(564, 262)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(176, 94)
        Me.Button6.TabIndex = 75
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(564, 162)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(176, 94)
        Me.Button7.TabIndex = 76
        Me.Button7.Text = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(746, 262)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(176, 94)
        Me.Button8.TabIndex = 77
        Me.Button8.Text = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(746, 162)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(176, 94)
        Me.Button9.TabIndex = 78
        Me.Button9.Text = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(928, 262)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(176, 94)
        Me.Button10.TabIndex = 79
        Me.Button10.Text = "Button10"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(384, 600)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(104, 63)
        Me.Button11.TabIndex = 80
        Me.Button11.Text = "Button11"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(274, 600)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(104, 63)
        Me.Button12.TabIndex = 81
        Me.Button12.Text = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(164, 606)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(104, 63)
        Me.Button13.TabIndex = 82
        Me.Button13.Text = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(44, 606)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(104, 63)
        Me.Button14.TabIndex = 83
        Me.Button14.Text = "Button14"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(274, 531)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(104, 63)
        Me.Button15.TabIndex = 84
        Me.Button15.Text = "Button15"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(164, 531)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(104, 63)
        Me.Button16.TabIndex = 85
        Me.Button16.Text = "Button16"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(44, 531)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(104, 63)
        Me.Button17.TabIndex = 86
        Me.Button17.Text = "Button17"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(274, 462)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(104, 63)
        Me.Button18.TabIndex = 87
        Me.Button18.Text = "Button18"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(164, 462)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(104, 63)
        Me.Button19.TabIndex = 88
        Me.Button19.Text = "Button19"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(28, 74)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(381, 382)
        Me.DataGridView1.TabIndex = 89
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(415, 36)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(73, 63)
        Me.Button23.TabIndex = 93
        Me.Button23.Text = "Button23"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(415, 381)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(73, 63)
        Me.Button21.TabIndex = 95
        Me.Button21.Text = "Button21"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(415, 312)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(73, 63)
        Me.Button22.TabIndex = 96
        Me.Button22.Text = "Button22"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(415, 243)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(73, 63)
        Me.Button24.TabIndex = 97
        Me.Button24.Text = "Button24"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(415, 174)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(73, 63)
        Me.Button25.TabIndex = 98
        Me.Button25.Text = "Button25"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(415, 105)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(73, 63)
        Me.Button26.TabIndex = 99
        Me.Button26.Text = "Button26"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(28, 36)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(381, 32)
        Me.TextBox1.TabIndex = 100
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(685, 511)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(154, 142)
        Me.PictureBox1.TabIndex = 101
        Me.PictureBox1.TabStop = False
        '
        'btnAbrir
        '
        Me.btnAbrir.Location = New System.Drawing.Point(845, 590)
        Me.btnAbrir.Name = "btnAbrir"
        Me.btnAbrir.Size = New System.Drawing.Size(104, 63)
        Me.btnAbrir.TabIndex = 102
        Me.btnAbrir.Text = "Button20"
        Me.btnAbrir.UseVisualStyleBackColor = True
        '
        'BtnGuardar
        '
        Me.BtnGuardar.Location = New System.Drawing.Point(955, 590)
        Me.BtnGuardar.Name = "BtnGuardar"
        Me.BtnGuardar.Size = New System.Drawing.Size(104, 63)
        Me.BtnGuardar.TabIndex = 103
        Me.BtnGuardar.Text = "Button20"
        Me.BtnGuardar.UseVisualStyleBackColor = True
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(845, 522)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(100, 20)
        Me.txtID.TabIndex = 104
        '
        'BtnBuscarBD
        '
        Me.BtnBuscarBD.Location = New System.Drawing.Point(955, 511)
        Me.BtnBuscarBD.Name = "BtnBuscarBD"
        Me.BtnBuscarBD.Size = New System.Drawing.Size(104, 63)
        Me.BtnBuscarBD.TabIndex = 105
        Me.BtnBuscarBD.Text = "Button20"
        Me.BtnBuscarBD.UseVisualStyleBackColor = True
        '
        'FormPruebaNOUTILIZABLE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1141, 681)
        Me.Controls.Add(Me.BtnBuscarBD)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.BtnGuardar)
        Me.Controls.Add(Me.btnAbrir)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TreeView1)
        Me.Name = "FormPrueba"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FormPrueba"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnAbrir As System.Windows.Forms.Button
    Friend WithEvents BtnGuardar As System.Windows.Forms.Button
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents BtnBuscarBD As System.Windows.Forms.Button
End Class
