' Maintains per-article output ranges in the articulorango table: a name search fills a popup
' grid, and a picked article either loads its stored range or gets staged for insertion. Staged
' entries accumulate in ArticuloTable, bound to DataGridUnidades, and Insertar writes each one
' before clearing the stage. Once MostrarRango finds a stored range the form enters edit mode, and
' Modificar and Cancelar then act on lblIDArticulo. STATUSRANGO, set by MostrarRango and reset by
' Limpiar, decides whether Cancelar deactivates or reactivates. MostrarBotonesModificacion
' switches the toolbar between staging and editing.
Imports MySql.Data.MySqlClient

Public Class FormRangoArticulo
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' False when the loaded range is active or none was found, so Cancelar sets status 0; True
    ''' when the stored status is not 1, so Cancelar sets it back to 1.
    ''' </summary>
    Dim STATUSRANGO As Boolean
    ''' <summary>
    ''' Staging table for new ranges, with every column typed as String; AgregarArticulo's Rows.Add
    ''' arguments must follow the column order set in CrearDataTableArticulo.
    ''' </summary>
    Dim ArticuloTable As New DataTable("Articulo")
    Dim ArticuloRow As DataRow = ArticuloTable.NewRow()
    Private WithEvents mClassArticulo As New BusquedaGrid

    Private Sub FormRangoArticulo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Limpiar()
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            ' Binds the search helper to the name box and its result grid, so text typed in
            ' txtNombre drives the popup list.
            .Iniciar(txtNombre, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 14

        End With
        CrearDataTableArticulo()



    End Sub

    Private Sub CrearDataTableArticulo()

        ' Load runs once per form instance, but the check keeps a second call from adding
        ' duplicate columns, which would throw.
        If ArticuloTable.Columns.Contains("ID_ARTICULO") Then

        Else
            With ArticuloTable

                .Columns.Add("ID_RANGO", Type.GetType("System.String"))
                .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                .Columns.Add("ARTICULO", Type.GetType("System.String"))
                .Columns.Add("CANTIDADSALIDA", Type.GetType("System.String"))
                .Columns.Add("ID_UNIDAD", Type.GetType("System.String"))
                .Columns.Add("UNIDAD", Type.GetType("System.String"))
                .Columns.Add("RANGOSALIDA", Type.GetType("System.String"))
                .Columns.Add("UNIDADARTICULO", Type.GetType("System.String"))

            End With
        End If

    End Sub

    Private Sub TSSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub txtNombre_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtNombre.KeyDown
        Try
            With mClassArticulo
                ' Escape, Enter and F1 all just close the popup list; the choice itself is handled
                ' inside BusquedaGrid.
                If e.KeyCode = Keys.Escape Then
                    .closeList()
                ElseIf e.KeyCode = Keys.Enter Then
                    .closeList()

                ElseIf e.KeyCode = Keys.F1 Then
                    .closeList()

                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_KeyDown")
        End Try
    End Sub

    Private Sub txtNombre_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtNombre.TextChanged
        Try

            With mClassArticulo

                'llenar el grid con los datos
                If txtNombre.Text.Length > 0 Then
                    .LlenarGrid(cnx.DataTable("select id_articulo as num, nombre, clave,unidad from articulo a left join unidad u on (u.id_unidad = a.id_unidad) " & _
                                " where a.status=1 and nombre like '%" & MySqlHelper.EscapeString(txtNombre.Text) & "%';"))

                    .showList()
                Else
                    ' Emptying the box drops the selected article, so the form falls back to
                    ' staging mode with its edit buttons hidden.
                    lblIDArticulo.Text = ""
                    txtUnidad.Text = ""
                    txtRangoSalida.Text = ""
                    MostrarBotonesModificacion()

                End If

            End With
        Catch Mye As MySqlException
            cnx.Log(Mye.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            'LIMITANDO EL TIPO DE ENTRADA DE NUESTRO TEXTBOX

            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Or e.KeyChar = Convert.ToChar(Keys.Insert) Then
                txtNombre.Text = txtNombre.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then

                If txtNombre.Text.Length > 0 Then
                    ' Mid keeps characters 1 to Len-1, so "abc" becomes "ab"; the length check
                    ' avoids Mid with a length of -1 on empty text.
                    txtNombre.Text = Mid(txtNombre.Text, 1, Len(txtNombre.Text) - 1)

                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then

                txtNombre.Text = txtNombre.Text & " "
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaFolio_KeyPress")
        End Try
    End Sub

    Private Sub btnBuscarProveedor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBuscarProveedor.Click
        ' Shows the full active article list and writes the chosen id and name into lblIDArticulo
        ' and txtNombre; an empty label afterwards means nothing was picked.
        ClassBusquedas.MuestraArticulo(cnx.DataTable(" select id_articulo as num, nombre, clave,unidad from articulo a left join unidad u on (u.id_unidad = a.id_unidad)" & _
                                " where a.status=1;"), lblIDArticulo, txtNombre, 0, 1, Me, 5, Nothing, 0)

        If lblIDArticulo.Text.Length > 0 Then MostrarRango()
    End Sub

    Public Sub Mostrarunidad()
        Dim Unidad As String
        ' The Integer parameter forces lblIDArticulo.Text to be converted, so the label must hold
        ' a numeric id when this is called.
        Unidad = DevolverUnidadPrincipal(lblIDArticulo.Text)
        txtUnidad.Text = Unidad
    End Sub

    Public Function DevolverUnidadPrincipal(iID_ARTICULO As Integer) As String
        Try
            ' With the inner join, an article without a matching unit returns no row; a
            ' MySqlException leaves the result as "".
            DevolverUnidadPrincipal = cnx.DevolverCAMPO("classcompra", "select unidad from articulo a  inner join unidad u on (a.id_unidad = u.id_unidad)  where id_articulo = " & iID_ARTICULO & "; ")

        Catch mye As MySqlException
            cnx.Log(mye.Message, "ClassCompra", "DevolverUnidadPrincipal")
            DevolverUnidadPrincipal = ""
        End Try
        Return DevolverUnidadPrincipal
    End Function

    Private Sub FormRangoArticulo_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Only container units fill the output-unit combo. This runs on Shown, after Load, because
        ' a focus request made before the form is visible does not take effect.
        cnx.LlenarCombo("select * from unidad where contenedor = 1;", Me.ComboUnidadSalida, "unidad", "id_unidad")
        Limpiar()
        Me.txtNombre.Focus()

    End Sub

    Private Sub txtRangoSalida_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRangoSalida.KeyPress
        funciones.TAB(e)
        funciones.SoloUnPunto(txtRangoSalida.Text, e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        If txtNombre.Text.Length > 0 Then

            funciones.TAB(e)

        End If
    End Sub

    Private Sub ComboUnidadSalida_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboUnidadSalida.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub TSInsertar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSInsertar.Click
        Insertar()
    End Sub

    Private Sub Insertar()
        Try
            ' Rows are only written after the user confirms; nothing is checked against existing
            ' articulorango rows before inserting.
            If funciones.MensajeRespuesta("¿Desea dar de alta los rangos de articulos?") = MsgBoxResult.Ok Then
                For Each FILA As DataGridViewRow In DataGridUnidades.Rows
                    ' Ids go in unquoted, while the range text is escaped and quoted; every new
                    ' row starts active with status 1.
                    cnx.manipuladorDatos("insert into articulorango set id_articulo = " & FILA.Cells("id_articulo").Value & ", " & " id_unidad = " & FILA.Cells("id_unidad").Value & ", " & " rango = '" & MySqlHelper.EscapeString(Convert.ToString(FILA.Cells("rangosalida").Value)) & "', " & " fechaalta = now(), " & " status = 1" & ";", False)
                Next
                ' Only reached if every insert succeeded; an exception partway through leaves
                ' earlier rows written and the staged grid intact.
                limpiargrid()
            End If

        Catch Mye As MySqlException
            cnx.Log(Mye.Message, Me.Name, "Insertar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Insertar")
        End Try
    End Sub

    Private Sub btnAgregar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregar.Click
        AgregarArticulo()
    End Sub

    Private Sub AgregarArticulo()
        funciones.RecorrerControles(GroupRango, True)
        ' validar is raised during the group's control check to signal invalid input; it is
        ' lowered here so the next attempt starts clean.
        If validar = True Then
            validar = False
            Exit Sub
        End If
        ' At most one staged row per article: the grid is searched by ID_ARTICULO before adding.
        If funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", DataGridUnidades) = False Then

            ' ID_RANGO is 0 because the row does not exist yet; Insertar does not write this
            ' column.
            ArticuloTable.Rows.Add(0, Me.lblIDArticulo.Text, Me.txtNombre.Text, Me.txtCantidadSalida.Text, Me.ComboUnidadSalida.SelectedValue, Me.ComboUnidadSalida.Text, Me.txtRangoSalida.Text, Me.txtUnidad.Text)
            DataGridUnidades.DataSource = ArticuloTable
            Limpiar()
        Else
            funciones.Mensaje("El articulo ya se encuentra en la lista", 1)
        End If
    End Sub

    Private Sub Limpiar()
        funciones.RecorrerControles(Me, False)
        Me.lblIDArticulo.Text = ""
        Me.txtNombre.Focus()
        MostrarBotonesModificacion(False)
        ' Returns Cancelar to its deactivate branch until MostrarRango loads another range.
        STATUSRANGO = False
    End Sub

    Private Sub limpiargrid()
        DataGridUnidades.DataSource = ArticuloTable
        Dim dataTable As DataTable = DataGridUnidades.DataSource
        ' Clears rows but keeps the columns, so ArticuloTable can be reused without calling
        ' CrearDataTableArticulo again.
        dataTable.Rows.Clear()
        Limpiar()
    End Sub


    Private Sub Modificar()
        If funciones.MensajeRespuesta("¿Desea modificar el rango del articulo?") = MsgBoxResult.Ok Then
            ' The WHERE filters only on id_articulo, so every articulorango row for the article
            ' gets the new unit and range.
            cnx.manipuladorDatos(" update articulorango set  id_unidad = " & Me.ComboUnidadSalida.SelectedValue & ", " & _
                                 " rango = '" & MySqlHelper.EscapeString(Me.txtRangoSalida.Text) & "', " & _
                          " actualizacion = now()" & _
                                 " where id_articulo = " & Me.lblIDArticulo.Text & " " & ";", False)
            Limpiar()
        End If
    End Sub

    Private Sub Cancelar()
        Dim Text As String = ""
        Dim EstadoReal As Integer
        ' Example: a stored status of 1 leaves STATUSRANGO False, so the prompt offers BAJA and
        ' status becomes 0; the next load then shows Activar.
        If STATUSRANGO = False Then
            Text = "¿Desea dar de BAJA el rango del articulo?"
            EstadoReal = 0
        ElseIf STATUSRANGO = True Then
            Text = "¿Desea ACTIVAR el rango del articulo?"
            EstadoReal = 1
        End If
        If funciones.MensajeRespuesta(Text) = MsgBoxResult.Ok Then
            cnx.manipuladorDatos(" update articulorango set  status = " & EstadoReal & ", " & _
                                " actualizacion = now()" & _
                                " where id_articulo = " & Me.lblIDArticulo.Text & "  " & ";", False)
            Limpiar()
        End If
    End Sub

    Public Sub MostrarRango()
        Dim Status As Integer
        Dim rs As MySqlDataReader
        ' Only the first returned row is read; columns are taken by ordinal, where 1 is id_unidad,
        ' 2 is rango and 3 is status.
        rs = cnx.consulta("select id_articulo,id_unidad,rango,status  from articulorango where id_articulo = " & Me.lblIDArticulo.Text & "; ")
        rs.Read()
        ' HasRows reports whether the query returned anything, independent of whether the Read
        ' above succeeded.
        If rs.HasRows Then
            If rs.GetValue(1) IsNot DBNull.Value Then
                Me.ComboUnidadSalida.SelectedValue = rs.GetValue(1)
            End If
            If rs.GetValue(2) IsNot DBNull.Value Then
                Me.txtRangoSalida.Text = rs.GetValue(2)
            End If
            ' A NULL status leaves Status at 0, so the range is treated as inactive and offered
            ' for activation.
            If rs.GetValue(3) IsNot DBNull.Value Then
                Status = rs.GetValue(3)
            End If
            If Status = 1 Then
                ' The toolbar button mirrors the status, taking its icons from another form's
                ' ImageList: index 0 for Desactivar, 1 for Activar.
                Me.TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
                Me.TSEliminar.Text = "Desactivar"
                STATUSRANGO = False
            Else
                Me.TSEliminar.Image = FormAltaSucursales.ImageList.Images(1)
                Me.TSEliminar.Text = "Activar"
                STATUSRANGO = True
            End If
            MostrarBotonesModificacion(True)
        Else
            ' With no stored range the form stays in staging mode, so the article can be added to
            ' the grid instead.
            STATUSRANGO = False
            Me.txtRangoSalida.Text = ""

            MostrarBotonesModificacion(False)
        End If
        ' The reader is closed before Desconectar so the shared connection is released; the unit
        ' lookup then runs as a separate query.
        rs.Close()
        cnx.Desconectar()
        Mostrarunidad()
    End Sub

    ''' <summary>
    ''' True means edit mode: save and status buttons shown, insert hidden and staging disabled. The
    ''' default False means the reverse.
    ''' </summary>
    Private Sub MostrarBotonesModificacion(Optional ByVal Mostrar As Boolean = False)
        Me.TSGuardar.Visible = Mostrar
        Me.TSEliminar.Visible = Mostrar
        Me.TSInsertar.Visible = Not Mostrar
        Me.btnAgregar.Enabled = Not Mostrar
    End Sub

    Private Sub TSGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSGuardar.Click
        Modificar()
    End Sub

    Private Sub TSEliminar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSEliminar.Click
        Cancelar()
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Limpiar()
        ' limpiargrid calls Limpiar itself, so the form is reset twice and the staged rows are
        ' discarded.
        limpiargrid()
    End Sub
End Class
