Imports MySql.Data.MySqlClient
Imports System.Globalization
Public Class FormArticuloRangoProduccion
    ''' <summary>
    ''' The connection helper does the combo filling, the queries, the inserts and updates, and the
    ''' logging of every caught exception in this form.
    ''' </summary>
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private perfil As New ClassPerfiles
    ''' <summary>
    ''' MostrarRango sets this flag. It is False when the stored range is active (status 1) or when
    ''' no range exists, and True when the range is inactive. Cancelar reads it to choose status 0
    ''' or 1, and Limpiar resets it to False.
    ''' </summary>
    Private STATUSRANGO As Boolean
    ''' <summary>
    ''' This table holds the pending ranges shown in DataGridUnidades. Insertar reads them through
    ''' the grid rows, and limpiargrid empties it after a successful batch.
    ''' </summary>
    Dim ArticuloTable As New System.Data.DataTable("Articulo")
    Dim ArticuloRow As DataRow = ArticuloTable.NewRow

    ''' <summary>
    ''' Drives the search-as-you-type list that links txtNombre with DataGridBusquedaCodigo.
    ''' </summary>
    Private WithEvents mClassArticulo As New BusquedaGrid

    Private Sub FormArticuloRangoProduccion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The field instance is replaced on Load before Iniciar binds the list to the text box and
        ' the grid.
        mClassArticulo = New BusquedaGrid()
        With mClassArticulo
            .Iniciar(txtNombre, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 40
        End With
        CrearDataTableArticulo()
    End Sub

    Private Sub FormArticuloRangoProduccion_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Limpiar runs first, so the form opens in insert mode. The combo then gets only units
        ' with contenedor = 1, showing unidad and using id_unidad as the selected value.
        Me.Limpiar()
        cnx.LlenarCombo("select * from unidad where contenedor = 1;", Me.ComboUnidadSalida, "unidad", "id_unidad")
        txtNombre.Focus()
    End Sub
    Private Sub CrearDataTableArticulo()
        ' Adding an existing column name throws, so this guard builds the columns only once, no
        ' matter how often it is called.
        If ArticuloTable.Columns.Contains("ID_ARTICULO") Then Exit Sub

        With ArticuloTable
            ' Every column is text, even the ids and VENTA. The order must match the positional
            ' Rows.Add in AgregarArticulo.
            .Columns.Add("ID_RANGO", Type.GetType("System.String"))
            .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
            .Columns.Add("ARTICULO", Type.GetType("System.String"))
            .Columns.Add("CANTIDADSALIDA", Type.GetType("System.String"))
            .Columns.Add("ID_UNIDAD", Type.GetType("System.String"))
            .Columns.Add("UNIDAD", Type.GetType("System.String"))
            .Columns.Add("RANGOSALIDA", Type.GetType("System.String"))
            .Columns.Add("UNIDADARTICULO", Type.GetType("System.String"))
            .Columns.Add("VENTA", Type.GetType("System.String"))
        End With
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub txtNombre_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNombre.KeyDown
        Try
            With mClassArticulo
                ' All three keys do the same thing here: they close the suggestion list.
                If (e.KeyCode = Keys.Escape) Then
                    .closeList()
                ElseIf (e.KeyCode = Keys.Enter) Then
                    .closeList()
                ElseIf (e.KeyCode = Keys.F1) Then
                    .closeList()
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_KeyDown")
        End Try
    End Sub

    Private Sub txtNombre_TextChanged(sender As Object, e As EventArgs) Handles txtNombre.TextChanged
        Try
            With mClassArticulo
                If (txtNombre.Text.Length > 0) Then
                    ' Each change re-queries active articles whose name contains the text.
                    ' Backslashes are doubled before quotes, so typing O'Ne becomes '%O''Ne%'
                    ' inside the LIKE.
                    .LlenarGrid(cnx.DataTable("select id_articulo as num, nombre, clave,unidad from articulo a left join unidad u on (u.id_unidad = a.id_unidad)  where a.status=1 and nombre like '%" & txtNombre.Text.Replace("\", "\\").Replace("'", "''") & "%';"))
                    .showList()
                Else
                    ' Emptying the name clears the selected article and its dependent fields and
                    ' returns the toolbar to insert mode.
                    lblIDArticulo.Text = ""
                    txtUnidad.Text = ""
                    txtRangoSalida.Text = ""
                    CheckVenta.Checked = False
                    MostrarBotonesModificacion(False)
                End If
            End With
        Catch sqlExc As MySqlException
            cnx.Log(sqlExc.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            ' Letters, digits and the hyphen (char 45) typed on the grid are appended to
            ' txtNombre, which fires TextChanged and runs the search again.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Or e.KeyChar = Convert.ToChar(45) Then
                txtNombre.Text = txtNombre.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                ' Without this check, Backspace on empty text would call Mid with a length of -1.
                If txtNombre.Text.Length > 0 Then
                    txtNombre.Text = Mid(txtNombre.Text, 1, Len(txtNombre.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtNombre.Text = txtNombre.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaFolio_KeyPress")
        End Try
    End Sub

    Private Sub btnBuscarProveedor_Click(sender As Object, e As EventArgs) Handles btnBuscarProveedor.Click
        ' The picker fills lblIDArticulo and txtNombre. Only when an article was chosen does
        ' MostrarRango load its stored range.
        ClassBusquedas.MuestraArticulo(cnx.DataTable(" select id_articulo as num, nombre, clave,unidad from articulo a left join unidad u on (u.id_unidad = a.id_unidad) where a.status=1;"), lblIDArticulo, txtNombre, 0, 1, Me, 5, Nothing, 0)
        If lblIDArticulo.Text.Length > 0 Then MostrarRango()
    End Sub

    Sub Mostrarunidad()
        ' CInt needs lblIDArticulo to hold an integer. Callers reach here after an article id has
        ' been set.
        Dim sUnidad As String = DevolverUnidadPrincipal(CInt(lblIDArticulo.Text))
        txtUnidad.Text = sUnidad
    End Sub

    Function DevolverUnidadPrincipal(ByVal iID_ARTICULO As Integer) As String
        Dim sNombre As String
        Try
            ' On a MySqlException the error is logged and an empty name comes back, so txtUnidad
            ' is blanked. Other exceptions propagate to the caller.
            sNombre = cnx.DevolverCAMPO("classcompra", "select unidad from articulo a  inner join unidad u on (a.id_unidad = u.id_unidad)  where id_articulo = " & iID_ARTICULO & "; ")
        Catch ms As MySqlException
            cnx.Log(ms.Message, "ClassCompra", "DevolverUnidadPrincipal")
            sNombre = ""
        End Try
        Return sNombre
    End Function

    Private Sub txtRangoSalida_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRangoSalida.KeyPress
        ' All three filters receive the same event args, so each later filter sees any change an
        ' earlier one made to e.
        funciones.TAB(e)
        funciones.SoloUnPunto(Me.txtRangoSalida.Text, e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        ' The TAB handling applies only once the name has some text.
        If Me.txtNombre.Text.Length > 0 Then
            funciones.TAB(e)
        End If
    End Sub
    Private Sub ComboUnidadSalida_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboUnidadSalida.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub TSInsertar_Click(sender As System.Object, e As System.EventArgs) Handles TSInsertar.Click
        Insertar()
    End Sub

    Private Sub Insertar()
        Try
            ' Only an Ok answer proceeds. Each grid row becomes one insert with fechaalta = now()
            ' and status 1. If an insert throws, the catch logs it and limpiargrid is skipped, so
            ' the grid still lists every row, including any already inserted.
            If (funciones.MensajeRespuesta("¿Desea dar de alta los rangos de articulos?") = MsgBoxResult.Ok) Then
                Dim row As DataGridViewRow
                For Each row In DataGridUnidades.Rows
                    ' The venta cell holds 1 or 0 from CheckVenta. The captured rango text passes
                    ' through FormatoRango before it enters the statement.
                    cnx.manipuladorDatos("insert into articulorangoproduccion set id_articulo = " & row.Cells("id_articulo").Value & ", " & " id_unidad = " & row.Cells("id_unidad").Value & ", " & " rango = " & FormatoRango(row.Cells("rangosalida").Value) & ", " & " fechaalta = now(), " & " ventaalmacen =" & row.Cells("venta").Value & "," & " status = 1" & ";", False)
                Next
                limpiargrid()
            End If
        Catch sqlExc As MySqlException
            cnx.Log(sqlExc.Message, Me.Name, "Insertar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Insertar")
        End Try
    End Sub
    Private Function FormatoRango(ByVal valor As Object) As String
        ' The parse uses the invariant culture, so the SQL always gets a dot separator. " 12.50 "
        ' gives "12.50", because Decimal keeps its scale. A sign or a thousands separator raises
        ' FormatException, which Insertar's general catch logs.
        Dim rango As Decimal = Decimal.Parse(Convert.ToString(valor).Trim(), NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture)
        Return rango.ToString(CultureInfo.InvariantCulture)
    End Function
    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        AgregarArticulo()
    End Sub
    Private Sub AgregarArticulo()
        Dim ventarango As Integer = 0
        ' RecorrerControles runs over GroupRango with True. When validar is True it is reset and
        ' this attempt stops, so the flag blocks only one add.
        funciones.RecorrerControles(GroupRango, True)
        If validar = True Then
            validar = False
            Return
        End If
        If CheckVenta.Checked = True Then
            ventarango = 1
        Else
            ventarango = 0
        End If

        If lblIDArticulo.Text.Length > 0 Then
            ' An article may appear only once in the pending list, matched on the grid's
            ' ID_ARTICULO column.
            If (funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", DataGridUnidades) = False) Then
                ' Values go in by position. ID_RANGO is always 0, the unit comes as id then text,
                ' rango stays raw text, and VENTA is 1 or 0.
                ArticuloTable.Rows.Add(0, lblIDArticulo.Text, txtNombre.Text, txtCantidadSalida.Text, ComboUnidadSalida.SelectedValue, ComboUnidadSalida.Text, txtRangoSalida.Text, txtUnidad.Text, ventarango)
                DataGridUnidades.DataSource = ArticuloTable
                Limpiar()
            Else
                'mostrar mensaje q el producto ya esta en la lista
                funciones.Mensaje("El articulo ya se encuentra en la lista", 1)
            End If
        Else
            funciones.Mensaje("Favor de elegir el articulo del rango", 1)
        End If
    End Sub
    Private Sub Limpiar()
        ' RecorrerControles is called with False over the whole form. The article id, the check
        ' box, the toolbar mode and STATUSRANGO are then reset explicitly.
        funciones.RecorrerControles(Me, False)
        lblIDArticulo.Text = ""
        txtNombre.Focus()
        CheckVenta.Checked = False
        MostrarBotonesModificacion(False)
        STATUSRANGO = False
    End Sub

    Private Sub limpiargrid()
        ' The grid is bound to ArticuloTable before the cast, so the cast always succeeds.
        ' Clearing removes the rows but keeps the columns.
        DataGridUnidades.DataSource = ArticuloTable
        Dim dt As System.Data.DataTable = DirectCast(DataGridUnidades.DataSource, System.Data.DataTable)
        dt.Rows.Clear()
        Limpiar()
    End Sub

    Private Sub Modificar()
        Dim ventarango As Integer
        If Me.CheckVenta.Checked = True Then
            ventarango = 1
        Else
            ventarango = 0
        End If
        Dim rango As Decimal
        ' The format rule matches FormatoRango, but an invalid value shows a message instead of
        ' throwing. For example, "3,5" fails because only a decimal point is allowed.
        If Not Decimal.TryParse(Me.txtRangoSalida.Text.Trim(), NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, rango) Then
            funciones.Mensaje("Favor de capturar un rango valido", 1)
            Return
        End If
        If (funciones.MensajeRespuesta("¿Desea modificar el rango del articulo?") = MsgBoxResult.Ok) Then
            ' The WHERE clause filters only by id_articulo, so every range row of the article gets
            ' the new unit, rango, ventaalmacen and actualizacion.
            cnx.manipuladorDatos(" update articulorangoproduccion set  id_unidad = " & Me.ComboUnidadSalida.SelectedValue & ", " & " rango = " & rango.ToString(CultureInfo.InvariantCulture) & ", " & " ventaalmacen= " & ventarango & ", " & " actualizacion = now()" & " where id_articulo = " & Me.lblIDArticulo.Text & " " & ";", False)
            Limpiar()
        End If
    End Sub
    Private Sub Cancelar()
        Dim mensaje As String = ""
        Dim estado As Integer
        ' STATUSRANGO False means the stored range is active, so status 0 is written. True
        ' reactivates with status 1. The flag comes only from MostrarRango, and Limpiar resets it
        ' afterwards.
        If (STATUSRANGO = False) Then
            mensaje = "¿Desea dar de BAJA el rango del articulo?"
            estado = 0
        ElseIf (STATUSRANGO = True) Then
            mensaje = "¿Desea ACTIVAR el rango del articulo?"
            estado = 1
        End If
        If (funciones.MensajeRespuesta(mensaje) = MsgBoxResult.Ok) Then
            cnx.manipuladorDatos(" update articulorangoproduccion set  status = " & estado & ",  actualizacion = now() where id_articulo = " & lblIDArticulo.Text & "  ;", False)
            Limpiar()
        End If
    End Sub
    Public Sub MostrarRango()
        Dim status As Integer
        Dim ventarango As Integer = 0
        ' Only the first matching row is read, and its columns are taken by ordinal: 1 is
        ' id_unidad, 2 rango, 3 status, 4 ventaalmacen.
        Dim dr As MySqlDataReader = cnx.consulta("select id_articulo,id_unidad,rango,status,ventaalmacen  from articulorangoproduccion where id_articulo = " & lblIDArticulo.Text & "; ")
        dr.Read()
        If (dr.HasRows) Then
            If (dr.GetValue(1) IsNot DBNull.Value) Then ComboUnidadSalida.SelectedValue = dr.GetValue(1)
            If (dr.GetValue(2) IsNot DBNull.Value) Then txtRangoSalida.Text = CStr(dr.GetValue(2))
            ' A null status leaves the status at 0, so the range is treated as inactive and the
            ' button offers Activar.
            If (dr.GetValue(3) IsNot DBNull.Value) Then status = CInt(dr.GetValue(3))
            If (status = 1) Then
                ' Image 0 goes with Desactivar and image 1 with Activar, both taken from
                ' FormAltaSucursales' ImageList.
                TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
                TSEliminar.Text = "Desactivar"
                STATUSRANGO = False
            Else
                TSEliminar.Image = FormAltaSucursales.ImageList.Images(1)
                TSEliminar.Text = "Activar"
                STATUSRANGO = True
            End If
            If (dr.GetValue(4) IsNot DBNull.Value) Then ventarango = CInt(dr.GetValue(4))
            If (ventarango = 1) Then
                CheckVenta.Checked = True
            Else
                CheckVenta.Checked = False
            End If
            ' A stored range switches the form to edit mode.
            MostrarBotonesModificacion(True)
        Else
            STATUSRANGO = False
            txtRangoSalida.Text = ""
            MostrarBotonesModificacion(False)
        End If
        ' The reader is closed and the connection released before Mostrarunidad runs its own
        ' query.
        dr.Close()
        cnx.Desconectar()
        Mostrarunidad()
    End Sub
    ''' <summary>
    ''' True is edit mode for a stored range: Guardar and Eliminar are shown, while Insertar is
    ''' hidden and Agregar is disabled. False is batch-insert mode.
    ''' </summary>
    Private Sub MostrarBotonesModificacion(Optional ByVal Mostrar As Boolean = False)
        TSGuardar.Visible = Mostrar
        TSEliminar.Visible = Mostrar
        TSInsertar.Visible = Not Mostrar
        btnAgregar.Enabled = Not Mostrar
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Modificar()
    End Sub
    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Cancelar()
    End Sub
    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        ' limpiargrid calls Limpiar again after clearing the pending table.
        Limpiar()
        limpiargrid()

    End Sub

End Class
