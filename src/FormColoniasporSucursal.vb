''' <summary>
''' Lets the user mark, for each active colony, the selling branches where it is enabled, and saves
''' those marks to coloniaporsucursal. btnGenerar_Click first calls llenarColonias, which builds
''' consultaFinal with one 0/1 column per branch and adds the matching grid columns. It then gives
''' that query to a ClassPaginador that feeds the grid page by page, and the navigation buttons move
''' through those pages. Clicking a branch cell sets the hidden flag in column 0, and
''' TSGuardar_Click sends every branch value of each flagged row to guardar. consultaFinal is the
''' state the query builder and the paginator share, so llenarColonias must run before the paginator
''' is created.
''' </summary>
Public Class FormColoniasporSucursal
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim paginador As ClassPaginador
    Private totalRegistros As Integer = 0
    Private inicio As Integer = 0
    Private fin As Integer = 0
    ''' <summary>
    ''' Default page size; it is shown in txtCantidad on load and given to the paginator when it is
    ''' built.
    ''' </summary>
    Public maximo_x_pagina As Integer = 50
    Public totalPaginas As Integer
    ''' <summary>
    ''' Set by llenarColonias and read by btnGenerar_Click; it holds the full unpaged query.
    ''' </summary>
    Public consultaFinal As String = ""

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim valor As Integer = 0
        Try
            ' Only rows whose hidden column 0 holds 1 are saved; gridColonias_CellClick sets that
            ' flag, so rows the user never touched are skipped.
            If gridColonias.RowCount > 0 Then
                For z As Integer = 0 To gridColonias.Rows.Count - 1
                    If gridColonias.Rows(z).Cells(0).Value = 1 Then
                        ' Columns from index 4 on are branch columns. Indexes 0 to 3 are editado,
                        ' id_colonia, id_sucursal and COLONIA, in the order set by consultaFinal.
                        For y As Integer = 4 To gridColonias.Columns.Count - 1
                            ' A null cell is saved as unchecked (0).
                            If gridColonias.Rows(z).Cells(y).Value Is System.DBNull.Value Then
                                valor = 0
                            Else
                                valor = gridColonias.Rows(z).Cells(y).Value
                            End If
                            ' The header text is the branch clave, which guardar turns back into
                            ' the branch id.
                            guardar(gridColonias.Rows(z).Cells(1).Value, gridColonias.Rows(z).Cells(2).Value, gridColonias.Columns(y).HeaderText, valor)
                        Next
                    End If
                Next
                MsgBox("Se actualizarón los registros con éxito", MsgBoxStyle.Information, "RELACIÓN DE COLONIAS POR SUCURSAL")
                ' Rebuilds consultaFinal and adds any grid columns that are missing after the
                ' save.
                llenarColonias()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
            MsgBox("No se pudieron actualizar los registros", MsgBoxStyle.Critical, "RELACIÓN DE COLONIAS POR SUCURSAL")
        End Try

    End Sub

    Private Sub llenarColonias()
        Dim tabla As DataTable = New DataTable("colonias")
        Dim dtSucursal As DataTable = New DataTable("SucursalTable")
        Dim consulta As String = ""
        Dim startAt As Integer = 4
        Dim where As String = ""
        Try
            tabla.Rows.Clear()
            ' dtSucursal has just been created, so this branch adds the two columns on each call.
            If (dtSucursal.Columns.Contains("ID_SUCURSAL") = False) Then
                With dtSucursal
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                    .Columns.Add("CLAVE", Type.GetType("System.String"))
                End With
            Else
                dtSucursal.Rows.Clear()
            End If
            '-------------------------------------------aqui cargamos los datos de las sucursales --------------------------------------------------
            Dim rs As MySql.Data.MySqlClient.MySqlDataReader
            ' Only branches with status 1 and venta 1 become grid columns.
            rs = cnx.consulta("select id_sucursal,clave from sucursal where status = 1 and venta=1;")
            If (rs.HasRows) Then
                While rs.Read
                    dtSucursal.Rows.Add(rs.GetValue(0), rs.GetValue(1))
                End While
            End If
            rs.Close()
            cnx.Desconectar()
            ' A blank or all-space filter gives an empty where prefix, so every active colony is
            ' listed.
            If Trim(txtcolonia.Text).Length > 0 Then
                where = " nombre like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtcolonia.Text)) & "%' and "
            Else
                where = ""
            End If
            '-------------------------------------------------aqui configuramos los campos de la consulta en el grid -----------------
            'recorremos el datatable para obtener las columnas que vamos a necesitar
            For Each _Row As DataRow In dtSucursal.Rows
                ' Each branch adds a subquery that returns its status for the colony, or 0 when no
                ' coloniaporsucursal row exists yet. The alias is the branch clave with backticks
                ' doubled, so a clave of CEN becomes column `CEN`.
                consulta &= ", " &
                            "ifnull((select status from coloniaporsucursal where id_colonia=c.id_colonia " &
                            "and id_coloniasucursal=c.id_sucursal and id_sucursal='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(CStr(_Row.Item(0))) & "' limit 1),0) as `" & CStr(_Row.Item(1)).Replace("`", "``") & "` "
            Next
            ' consulta starts with ", " and ends with a space, so the text before it and "from"
            ' join cleanly. With no filter the tail reads "from colonia c where  c.status=1;".
            consultaFinal = "select 0 as editado, c.id_colonia,c.id_sucursal, UPPER(c.nombre) as COLONIA" & consulta & "from colonia c where " & where & " c.status=1;"

            '-------------------------------------------------------------------cargamos los datos en el datatable principal ----------------------
            tabla = cnx.DataTable(Me.consultaFinal)
            '------------------------------------------------------- aqui contruimos las columnas del datagrid ------------------------------------
            Dim x As Integer = 0
            ' The first four result columns become text columns and the rest become checkbox
            ' columns. Names already in the grid are skipped, so repeated calls add no duplicates.
            ' DataPropertyName binds each one to the paginator's table by the same name.
            For Each column As DataColumn In tabla.Columns
                If x > 3 Then
                    Dim checkcolumn As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn()
                    If gridColonias.Columns.Contains(column.ColumnName) = False Then
                        checkcolumn.Name = column.ColumnName
                        checkcolumn.HeaderText = column.ColumnName
                        checkcolumn.DataPropertyName = column.ColumnName
                        checkcolumn.Width = 60
                        gridColonias.Columns.Add(checkcolumn)
                    End If
                Else
                    Dim txtbox As New DataGridViewTextBoxColumn()
                    If gridColonias.Columns.Contains(column.ColumnName) = False Then
                        txtbox.Name = column.ColumnName
                        txtbox.HeaderText = column.ColumnName
                        txtbox.DataPropertyName = column.ColumnName
                        txtbox.Width = 60
                        gridColonias.Columns.Add(txtbox)
                    End If
                End If
                x += 1
            Next

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenarColonias()")
        End Try
    End Sub

    Private Sub FormColoniasporSucursal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Datos As New DataTable
        Datos = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' If several images are active, the last one read is the one shown.
        For Each Fila As Object In Datos.Rows
            imglogo = funciones.Bytes_Imagen(Fila(0))
        Next
        PictureBox2.Image = imglogo
        txtCantidad.Text = maximo_x_pagina
    End Sub


    Private Sub FormColoniasporSucursal_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir_Click(sender, e)
        End If
    End Sub


    Private Sub gridColonias_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridColonias.CellClick
        Try
            Dim currentRow As DataGridViewRow
            ' Clicks on the column header row have no row to flag.
            If e.RowIndex = -1 Then
                Exit Sub
            End If
            ' Any column past the hidden ids flags the row, including the read-only COLONIA
            ' column.
            If e.ColumnIndex > 2 Then
                currentRow = gridColonias.Rows(e.RowIndex)
                Dim cell As DataGridViewCheckBoxCell = TryCast(currentRow.Cells(e.ColumnIndex), DataGridViewCheckBoxCell)
                ' A value of 1 in hidden column 0 is what TSGuardar_Click reads to decide which
                ' rows to save.
                gridColonias.Item(0, gridColonias.CurrentRow.Index).Value = 1
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "gridColonias_CellClick()")
        End Try
    End Sub

    ''' <summary>
    ''' Suc is a branch clave taken from a column header. If no active selling branch has that
    ''' clave, the lookup returns an empty string and nothing is written.
    ''' </summary>
    Private Sub guardar(ByVal idCol As String, ByVal idColSuc As String, ByVal Suc As String, ByVal status As Integer)
        Dim ids As String
        Try
            Dim col As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(idCol)
            Dim colSuc As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(idColSuc)
            ids = cnx.DevolverCAMPO(Me.Name, "select id_sucursal from sucursal where venta=1 and status=1 and clave='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Suc) & "' limit 1;")
            If ids.Length > 0 Then
                ids = MySql.Data.MySqlClient.MySqlHelper.EscapeString(ids)
                ' If a row already exists for this colony, colony branch and branch, its status
                ' and actualizacion are updated; otherwise a new row is inserted with fechaalta.
                If cnx.devolverRegistro(Me.Name, "select id_coloniaporsucursal from coloniaporsucursal where id_colonia='" & col & "' and id_coloniasucursal='" & colSuc & "' and id_sucursal='" & ids & "';") Then
                    cnx.manipuladorDatos("update coloniaporsucursal set status='" & status & "', actualizacion=now() where id_colonia='" & col & "' and id_coloniasucursal='" & colSuc & "' and id_sucursal='" & ids & "';", False)
                Else
                    cnx.manipuladorDatos("insert into coloniaporsucursal set id_sucursal = '" & ids & "'  , id_colonia='" & col & "', id_coloniasucursal = '" & colSuc & "', fechaalta=now(), status=" & status & " ;", False)
                End If
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "guardar()")
            ' Rethrowing lets TSGuardar_Click show its failure message and stop saving.
            Throw
        End Try
    End Sub

    Private Sub gridColonias_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles gridColonias.CurrentCellDirtyStateChanged
        ' Commits a checkbox change at once, so the cell holds its new value before the click
        ' handler runs or a save starts.
        If gridColonias.IsCurrentCellDirty Then
            gridColonias.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub


    Private Sub btnGenerar_Click(sender As Object, e As EventArgs) Handles btnGenerar.Click
        ' Must run first: it sets consultaFinal and creates the columns the paginator's table
        ' binds to.
        llenarColonias()
        paginador = New ClassPaginador(consultaFinal, "DataMember1", maximo_x_pagina)
        gridColonias.DataSource = paginador.cargar
        gridColonias.DataMember = "DataMember1"
        Dim cantidad As Integer
        ' A non-numeric entry leaves the page size at maximo_x_pagina.
        If Integer.TryParse(txtCantidad.Text, cantidad) Then paginador.actualizaTope(cantidad)
        actualizar()
    End Sub

    Private Sub btnPrimero_Click(sender As Object, e As EventArgs) Handles btnPrimero.Click
        ' The navigation buttons do nothing until Generar has built the paginator.
        If paginador Is Nothing Then Exit Sub
        paginador.primeraPagina()
        actualizar()
    End Sub

    Private Sub btnAnterior_Click(sender As Object, e As EventArgs) Handles btnAnterior.Click
        If paginador Is Nothing Then Exit Sub
        paginador.atras()
        actualizar()
    End Sub

    Private Sub btnSiguiente_Click(sender As Object, e As EventArgs) Handles btnSiguiente.Click
        If paginador Is Nothing Then Exit Sub
        paginador.adelante()
        actualizar()
    End Sub

    Private Sub btnUltimo_Click(sender As Object, e As EventArgs) Handles btnUltimo.Click
        If paginador Is Nothing Then Exit Sub
        paginador.ultimaPagina()
        actualizar()
    End Sub
    ''' <summary>
    ''' Reads paginador without a null check, so it is only called after btnGenerar_Click has set
    ''' it.
    ''' </summary>
    Sub actualizar()
        lbInicio.Text = "Pagina: " & paginador.numPag().ToString & " de " & paginador.countPag.ToString()
        With gridColonias
            If .RowCount > 0 Then
                ' Columns 0 to 2 are hidden, and columns 0 to 3 are frozen so the colony name
                ' stays visible while the user scrolls across branch columns. This runs only when
                ' the page has rows.
                .Columns(0).Frozen = True
                .Columns(0).Visible = False
                .Columns(1).Frozen = True
                .Columns(1).Visible = False
                .Columns(2).Frozen = True
                .Columns(2).Visible = False

                .Columns(3).Frozen = True
                .Columns(3).ReadOnly = True
                .Columns(3).MinimumWidth = 300

                .RowsDefaultCellStyle.BackColor = Color.LightBlue
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            End If
        End With
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' Key handling is passed to ClassFunciones helpers so that the page-size box accepts only
        ' numeric input.
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub
End Class
