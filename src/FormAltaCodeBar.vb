Imports MySql.Data.MySqlClient
Imports MySql.Data
''' <summary>
''' Form for registering label settings (quantity, range and label type) for an article within a
''' branch. The user picks a branch, then finds an article either by typing, which searches live, or
''' with the search button, which fills lblIDArticulo. Saved values are then loaded into the form,
''' and the Alta button inserts a rangoetiqueta row and flags the article in filtroarticulos.
''' lblIDArticulo.Text is the shared selected-article key read by rango, rangoetiqueta and
''' TSAlta_Click.
''' </summary>
Public Class FormAltaCodeBar
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' DT holds the two fixed label types used as the ComboTipoEtiqueta source; the ID value is
    ''' what rango compares against and what the insert stores as id_tipoetiqueta.
    ''' </summary>
    Dim DT As New DataTable
    Dim funciones As New ClassFunciones
    Public IDproveedor As Integer
    Public IDArticulo As Integer
    Public NombreProveedor As String = ""
    Public NombreArticulo As String = ""
    ''' <summary>
    ''' When True, the next text change in txtArticulo skips the search query; the handler resets it
    ''' to False, so it suppresses exactly one change.
    ''' </summary>
    Public busqueda As Boolean = False
    Public BusquedaPedido As Boolean = False
    Private UltimoID As Integer
    ''' <summary>
    ''' Assigned only in the Load handler, which the TextChanged search depends on.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    Private WithEvents mClassProveedor As BusquedaGrid
    Public Sub New()
        InitializeComponent()

        ' Columns added without a type hold strings, so SelectedValue yields "1" or "2" as text;
        ' the comparison with 2 in rango relies on VB's implicit conversion.
        DT.Columns.Add("ID")
        DT.Columns.Add("Value")
        DT.Rows.Add(1, "INDIVIDUAL")
        DT.Rows.Add(2, "MASTER")

        ComboTipoEtiqueta.DataSource = DT
        ComboTipoEtiqueta.ValueMember = "ID"
        ComboTipoEtiqueta.DisplayMember = "Value"
    End Sub
    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        Dim sql As String
        Dim CondicionPresentacion As String = ""
        Try
            If busqueda = False Then
                With mClassArticulo
                    If txtArticulo.Text.Length > 0 Then
                        ' Matches the typed text anywhere in the article name, limited to active
                        ' filtroarticulos rows of the branch selected in ComboArea;
                        ' CondicionPresentacion is always empty here.
                        sql = "select fa.id_articulo, a.nombre, unidad from filtroarticulos fa inner Join articulo a ON fa.id_articulo = a.ID_ARTICULO inner Join unidad u ON a.id_unidad = u.id_unidad where fa.STATUS = 1 and fa.id_sucursal = " & ComboArea.SelectedValue & " and nombre like '%" & MySqlHelper.EscapeString(txtArticulo.Text) & "%'" & "order by id_articulo;" & CondicionPresentacion & ";"
                        .LlenarGrid(cnx.DataTable(sql))
                        .showList()
                    Else
                        ' Emptying the box clears the selected article ID, so later steps see no
                        ' selection.
                        limpiarSecundario()
                    End If

                End With
            End If

            busqueda = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtArticulo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtArticulo_TextChanged")
        End Try
    End Sub
    Private Sub FormAltaCodeBar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ComboArea lists only branches with venta = 0 and status = 1; its id_sucursal filters the
        ' article search and the filtroarticulos update.
        cnx.LlenarCombo("Select id_sucursal, nombre From sucursal where venta = 0 and status = 1", ComboArea, "nombre", "id_sucursal")
        cnx.LlenarCombo("Select id_familia, familia from familia where status = 1", ComboFamilia, "familia", "id_familia")



        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 69
        End With
    End Sub
    Private Sub limpiarSecundario()
        lblIDArticulo.Text = ""
        txtArticulo.Focus()
    End Sub
    ''' <summary>
    ''' Lets the user keep typing while the grid has focus. Letters, digits and spaces are appended
    ''' to txtArticulo and backspace removes the last character, and each change re-runs the search
    ''' through TextChanged. Enter moves on to txtCantidad.
    ''' </summary>
    Private Sub DataGridBusquedaProveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticulo.Text += e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtArticulo.Text.Length > 0 Then
                    ' Drops the last character, e.g. "ABC" gives Mid("ABC", 1, 2) = "AB"; the
                    ' length guard keeps the count from going negative.
                    txtArticulo.Text = Mid(txtArticulo.Text, 1, Len(txtArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtArticulo.Text += " "
            End If
            If e.KeyChar = ChrW(13) Then
                txtCantidad.Focus()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaProveedor_KeyPress")
        End Try
    End Sub
    Private Sub txtArticulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtArticulo.KeyPress
        funciones.TAB(e)
    End Sub
    ''' <summary>
    ''' Order matters. The search dialog sets lblIDArticulo first, rango then fills the range for
    ''' the current label type, and rangoetiqueta loads saved rows, which may change the type and
    ''' call rango again.
    ''' </summary>
    Private Sub txtBuscar_Click(sender As Object, e As EventArgs) Handles txtBuscar.Click
        BusquedaPrincipalSecundaria()
        rango()
        rangoetiqueta()
    End Sub
    Private Sub BusquedaPrincipalSecundaria()
        Dim CondicionPresentacion As String = ""
        Try
            ' Passes the full active article list of the selected branch to MuestraArticulo
            ' together with lblIDArticulo and txtArticulo, which receive the chosen article.
            ClassBusquedas.MuestraArticulo(cnx.DataTable("select fa.id_articulo, a.nombre, unidad from filtroarticulos fa inner Join articulo a ON fa.id_articulo = a.ID_ARTICULO inner Join unidad u ON a.id_unidad = u.id_unidad where fa.STATUS = 1 and fa.id_sucursal = " & ComboArea.SelectedValue & " " & "order by id_articulo;" & CondicionPresentacion & "; "),
                                           lblIDArticulo,
                                          txtArticulo, 0, 1, Me, 5, Nothing, 2)

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "BusquedaPrincipalSecundaria")
        End Try
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Dispose()
        Me.Close()
    End Sub
    Sub rangoetiqueta()
        Dim CADENA As String = "select id_articulo,cantidad,id_tipoetiqueta from rangoetiqueta where id_articulo = " & lblIDArticulo.Text & " and status = 1"
        Try
            Dim TablaRango As DataTable = cnx.DataTable(CADENA)
            If TablaRango.Rows.Count > 0 Then
                ' Each saved row overwrites the label type and quantity and recomputes the range,
                ' so when both label types are saved, the last row returned is what stays on
                ' screen.
                For Each ROW As DataRow In TablaRango.Rows
                    ComboTipoEtiqueta.SelectedValue = ROW.Item(2)
                    txtCantidad.Text = ROW.Item(1)
                    rango()
                Next
            End If
            ' When the article has no family, the warning is shown, the method stops, and
            ' ComboFamilia keeps its previous selection.
            Dim Familia As String = cnx.DevolverCAMPO(Me.Name, "Select id_familia from articulo where id_articulo = " & lblIDArticulo.Text)
            If Familia <> "" Then
                ComboFamilia.SelectedValue = Familia
            Else
                ShowMessage.ShowMsg("El articulo seleccionado no tiene asignada una familia, es necesario que se le asigne una. " + vbCrLf + _
                                    "Si continua con el proceso la información sera registrada pero no podra realizar impresiones " + vbCrLf + _
                                    "de etiquetas de este articulo ya que no le sera mostrado en el apartado de generación de etiquetas." + vbCrLf + _
                                    "Para realizar este proceso comuniquese al departamento de sistemas.", ShowMsgImage.Alert)
                Exit Sub
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "rangoetiqueta()")
        End Try


    End Sub

    ''' <summary>
    ''' Prefers the range stored in rangoetiqueta for this article and label type; IFNULL falls back
    ''' to the articulorango range only when that stored range is null. If no rangoetiqueta row
    ''' exists, the result is empty and the articulorango range is fetched only for type 2 (MASTER),
    ''' so type 1 with no saved row leaves txtRango empty.
    ''' </summary>
    Sub rango()
        ' Does nothing until an article is selected, e.g. when the label type is changed before
        ' any search.
        If lblIDArticulo.Text.Length > 0 Then
            Dim sql As String = "SELECT IFNULL(rango, (SELECT rango FROM articulo a INNER JOIN unidad u ON a.id_unidad = u.id_unidad INNER JOIN articulorango r ON a.id_articulo = r.id_articulo WHERE a.status = 1 AND a.id_articulo = " & lblIDArticulo.Text & ")) AS Rango " & "FROM rangoetiqueta r WHERE id_Articulo = " & lblIDArticulo.Text & " AND id_tipoetiqueta = " & ComboTipoEtiqueta.SelectedValue & ";"
            Dim rango As String = cnx.DevolverCAMPO(Me.Name, sql)
            If rango = "" Then
                If ComboTipoEtiqueta.SelectedValue = 2 Then
                    rango = cnx.DevolverCAMPO(Me.Name, "SELECT rango FROM articulo a INNER JOIN unidad u ON a.id_unidad = u.id_unidad INNER JOIN articulorango r ON a.id_articulo = r.id_articulo WHERE a.status = 1 AND a.id_articulo = " & lblIDArticulo.Text)
                End If
            End If
            txtRango.Text = rango
            txtCantidad.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Validates selection, quantity and range in that order, then rejects a duplicate article and
    ''' label type pair whatever its status. It inserts with now() timestamps and status 1, then
    ''' sets etiqueta = 1 for the article in the selected branch. The two statements run separately,
    ''' so an exception after the insert skips the flag update and the clearing.
    ''' </summary>
    Private Sub TSAlta_Click(sender As Object, e As EventArgs) Handles TSAlta.Click
        Dim SQL As String
        If lblIDArticulo.Text = "" Then
            ShowMessage.ShowMsg("No se ha seleccionado ningún articulo. Favor de Verificar", ShowMsgImage.Alert)
        ElseIf txtCantidad.Text = "" Then
            ShowMessage.ShowMsg("El campo Cantidad es Requerido. Favor de Verificar", ShowMsgImage.Alert)
        ElseIf txtRango.Text = "" Then
            ShowMessage.ShowMsg("El campo Rango es Requerido. Favor de Verificar", ShowMsgImage.Alert)
        Else
            Try
                ' A true result means a row already exists for this article and label type.
                If cnx.devolverRegistro(Me.Name, "select * from rangoetiqueta where id_articulo = " & lblIDArticulo.Text & " and id_tipoetiqueta = " & ComboTipoEtiqueta.SelectedValue) Then
                    ShowMessage.ShowMsg("Ya se encuentra registrado este articulo para etiqueta", ShowMsgImage.Info)
                    Exit Sub
                End If
                SQL = "INSERT INTO rangoetiqueta(id_articulo,cantidad,rango,id_tipoetiqueta,fechaalta,actualizacion,status) VALUES(" & lblIDArticulo.Text & ",'" & MySqlHelper.EscapeString(txtCantidad.Text) & "','" & MySqlHelper.EscapeString(txtRango.Text) & "'," & ComboTipoEtiqueta.SelectedValue & ",now(),now(),1)"
                cnx.manipuladorDatos(SQL, False)
                cnx.Desconectar()
                SQL = "Update filtroarticulos set etiqueta = 1 Where id_articulo = " & lblIDArticulo.Text & " and id_sucursal = " & ComboArea.SelectedValue
                cnx.manipuladorDatos(SQL, False)
                cnx.Desconectar()
                ' Clearing txtArticulo fires TextChanged, which with busqueda False calls
                ' limpiarSecundario and empties lblIDArticulo, unless the box was already empty.
                limpiar()
                ShowMessage.ShowMsg("Información Guardada Correctamente", ShowMsgImage.Info)

            Catch ex As Exception
                MsgBox(ex.Message())     'Se despliega un mensaje de error
            End Try
        End If
    End Sub
    Sub limpiar()
        txtArticulo.Text = ""
        txtCantidad.Text = ""
        txtRango.Text = ""
    End Sub
    Private Sub TSLimpiar_Click(sender As Object, e As EventArgs) Handles TSLimpiar.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' Recomputes the range whenever the user commits a different label type.
    ''' </summary>
    Private Sub ComboTipoEtiqueta_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboTipoEtiqueta.SelectionChangeCommitted
        rango()
    End Sub

    Private Sub txtRango_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRango.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' The article list depends on the branch, so switching branch clears the inputs and, through
    ''' txtArticulo's TextChanged, the selected article.
    ''' </summary>
    Private Sub ComboArea_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboArea.SelectionChangeCommitted
        TSLimpiar_Click(sender, e)
    End Sub
End Class
