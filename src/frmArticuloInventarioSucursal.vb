' Lists active articles with one checkbox column for each active selling branch, showing each
' article's status per branch, and writes the changed statuses back. The filters (type combo, sale
' checkbox, name box) become SQL fragments that cargarArticulos joins into consultaFinal before it
' rebuilds and rebinds dtgSucursal. A click on a branch cell sets the row's hidden editado column
' to 1. Save then sends every branch cell of those rows to guardar, which updates or inserts one
' row at a time and reports failures through errorGuardar.
Imports MySql.Data.MySqlClient
Public Class frmArticuloInventarioSucursal
#Region "Declaraciones Globales"
    ''' <summary>
    ''' Written by crearConsultaSQL and read straight after by cargarArticulos, so it always holds
    ''' the most recently built query.
    ''' </summary>
    Public consultaFinal As String = ""
    ''' <summary>
    ''' Name-filter fragment appended as is to the end of the WHERE clause; an empty value means no
    ''' name filter.
    ''' </summary>
    Public nombreArticulo As String = ""
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim lector As MySqlDataReader
    ''' <summary>
    ''' Starts False, so the resets in the Shown handler do not load the grid; the first Enter in
    ''' txtArticulo sets it True.
    ''' </summary>
    Dim bandera As Boolean = False
    ''' <summary>
    ''' Reset before each save pass, set by guardar on any exception, and read once the loop ends.
    ''' </summary>
    Dim errorGuardar As Boolean = False

#End Region
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim cant As Integer = 0
        Try
            If dtgSucursal.RowCount > 0 Then
                errorGuardar = False
                For a As Integer = 0 To dtgSucursal.Rows.Count - 1
                    ' Column 0 is editado: the query returns 0 for every row, and only
                    ' dtgSucursal_CellClick sets it to 1.
                    If dtgSucursal.Rows(a).Cells(0).Value = 1 Then
                        ' From index 4 on, each column is a branch whose header is that branch's
                        ' clave, following the query's layout (editado, ID_ARTICULO, Nombre, TIPO,
                        ' branches). Every branch of a marked row is sent, not only the clicked
                        ' one, because guardar skips values that have not changed.
                        For x As Integer = 4 To dtgSucursal.Columns.Count - 1
                            If dtgSucursal.Rows(a).Cells(x).Value Is DBNull.Value Then
                                ' An empty cell is saved as status 0.
                                cant = 0
                            Else
                                cant = dtgSucursal.Rows(a).Cells(x).Value
                            End If
                            ' guardar catches and logs its own errors, so one failed item and
                            ' branch pair does not stop the loop; it sets errorGuardar instead.
                            guardar(dtgSucursal.Rows(a).Cells(1).Value, dtgSucursal.Columns(x).HeaderText, cant)
                        Next
                    End If
                Next
                If errorGuardar Then
                    MsgBox("No se pudieron actualizar todos los registros", vbExclamation + vbOKOnly + vbDefaultButton1, "RELACION ARTICULO INVENTARIO SUCURSAL")
                Else
                    MsgBox("Se actualizarón los registros con éxito", vbInformation + vbOKOnly + vbDefaultButton1, "RELACION ARTICULO INVENTARIO SUCURSAL")
                End If
                ' Reloading brings back editado = 0 for all rows, so a later save sends only rows
                ' clicked after this one.
                cargarArticulos()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub

    Private Sub frmArticuloInventarioSucursal_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then TSSalir_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Returns False after logging when any step fails, and True otherwise. The branch list must be
    ''' filled before the query is built, and the grid columns must exist before binding.
    ''' </summary>
    Private Function cargarArticulos() As Boolean
        Dim dtpprecio As New DataTable("Articulos")
        Dim sucursalTable As New DataTable("SucursalTable")
        Dim tipoInventario As String = ""
        Dim venta As String = ""
        tipoInventario = validarStringSegunOpcionComboBox()
        venta = validarStringSegunCheckBox()
        Try
            dtpprecio.Rows.Clear()
            ' A new table is made on each call, so branches added or deactivated since the last
            ' load change the columns.
            inicializarColumnasSucursalTable(sucursalTable)
            llenarDatosSucursalTable(sucursalTable)
            crearConsultaSQL(tipoInventario, venta, sucursalTable)
            dtpprecio = cnx.DataTable(consultaFinal)
            acomodarCheckBoxATabla(dtpprecio)
            dtgSucursal.DataSource = dtpprecio
            darFormatoAlDataGrid(dtgSucursal)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cargarArticulos()")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns an escaped ID_TIPOINVENTARIO condition when a type is selected, or an empty string
    ''' when none is.
    ''' </summary>
    Private Function validarStringSegunOpcionComboBox()
        Dim tipoInventario As String = ""
        If cmbTipo.SelectedIndex <> -1 Then
            tipoInventario = " and a.ID_TIPOINVENTARIO = '" & MySqlHelper.EscapeString(cmbTipo.SelectedValue.ToString()) & "' "
        Else
            tipoInventario = ""
        End If
        Return tipoInventario
    End Function

    ''' <summary>
    ''' Checked adds no condition and shows all articles; unchecked keeps only articles with venta =
    ''' 0.
    ''' </summary>
    Private Function validarStringSegunCheckBox()
        Dim venta As String = ""
        If ckVenta.Checked Then
            venta = "  "
        Else
            venta = " and a.venta=0 "
        End If
        Return venta
    End Function
    ''' <summary>
    ''' Adds the two columns when they are missing and otherwise only clears the rows. The return
    ''' value is always False and is not used.
    ''' </summary>
    Private Function inicializarColumnasSucursalTable(sucursalTable As DataTable)
        'Creamos las columnas que tendra la tabla SucursalTable.
        If Not sucursalTable.Columns.Contains("ID_SUCURSAL") Then
            With sucursalTable
                .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                .Columns.Add("CLAVE", Type.GetType("System.String"))
            End With
        Else
            sucursalTable.Rows.Clear()
        End If
        Return False
    End Function
    Private Function llenarDatosSucursalTable(sucursalTable As DataTable)
        'Ponemos los valores que nos arrojara la consulta en la base de datos.
        lector = cnx.consulta("select id_sucursal,clave from sucursal where status = 1 and venta=1;")
        If lector.HasRows Then
            While lector.Read
                With sucursalTable.Rows
                    .Add(lector.GetValue(0), lector.GetValue(1))
                End With
            End While
        End If
        ' The reader is closed and the connection released before cargarArticulos runs its own
        ' query.
        lector.Close()
        cnx.Desconectar()
        Return False
    End Function
    Private Function crearConsultaSQL(tipoinventario As String, venta As String, sucursalTable As DataTable)
        'En esta funcion creamos la consuilta sql que se ejecutara en la base de datos para llenar el datagrid.
        Dim columnas As String = ""
        ' Each branch adds a correlated subquery that takes the first matching status, or 0 when
        ' there is no relation row. Its alias is the branch clave, which becomes the grid column
        ' name and, when saving, the header that guardar looks up. For claves C1 and C2 this gives
        ' "..., ti.TIPO, ifnull(...) as C1, ifnull(...) as C2 from ...".
        For Each fila As DataRow In sucursalTable.Rows
            columnas &= ", ifnull((select ais.status from articuloinventariosucursal  ais INNER JOIN " &
                        " sucursal s ON ais.ID_SUCURSALINVENTARIO = s.ID_SUCURSAL where id_articulo=a.id_articulo and s.id_sucursal='" & fila.Item(0) & "'" &
                        " limit 1),0) as " & fila.Item(1) & " "
        Next
        ' Each filter fragment starts with "and" (or is blank), so any of them can be empty after
        ' "a.status=1".
        Me.consultaFinal = "select 0 as editado, a.ID_ARTICULO, a.Nombre, ti.TIPO " & columnas &
                "from articulo a INNER Join tipoinventario ti ON a.ID_TIPOINVENTARIO = ti.ID_TIPOINVENTARIO where a.status=1 " & tipoinventario & " " & venta & " " & nombreArticulo & ";"
        Return False
    End Function
    Public Function acomodarCheckBoxATabla(ByVal tablas As DataTable)
        Dim cont As Integer = 0
        For Each columna As DataColumn In tablas.Columns
            ' Columns are counted by position: 0 to 3 become text columns and 4 onward become
            ' checkboxes bound to the 0/1 status.
            If cont > 3 Then 'Si es mayor que tres ponemos la columna como checkbox:
                Dim chbColumn As New DataGridViewCheckBoxColumn
                ' Matching by name means a reload never duplicates a column already in the grid.
                If Not dtgSucursal.Columns.Contains(columna.ColumnName) Then
                    chbColumn.Name = columna.ColumnName
                    chbColumn.HeaderText = columna.ColumnName
                    chbColumn.DataPropertyName = columna.ColumnName
                    chbColumn.Width = 60
                    dtgSucursal.Columns.Add(chbColumn)
                End If
            Else 'Sino dejamos la columna normal:
                Dim txtColumn As New DataGridViewTextBoxColumn
                If Not dtgSucursal.Columns.Contains(columna.ColumnName) Then
                    txtColumn.Name = columna.ColumnName
                    txtColumn.HeaderText = columna.ColumnName
                    txtColumn.DataPropertyName = columna.ColumnName
                    txtColumn.Width = 60
                    dtgSucursal.Columns.Add(txtColumn)
                End If
            End If
            cont += 1
        Next
    End Function

    ''' <summary>
    ''' The parameter has the same name as the form's grid and is that grid. Only when there are
    ''' rows, editado and ID_ARTICULO are hidden and the first four columns are frozen, so the name
    ''' and type stay in view while scrolling across branches.
    ''' </summary>
    Private Function darFormatoAlDataGrid(dtgSucursal As DataGridView)
        With dtgSucursal
            If .RowCount > 0 Then
                .Columns(0).Frozen = True
                .Columns(0).Visible = False
                .Columns(1).Frozen = True
                .Columns(1).Visible = False
                .Columns(2).Frozen = True
                .Columns(2).Visible = True
                .Columns(2).ReadOnly = True
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                .Columns(3).Frozen = True
                .Columns(3).ReadOnly = True
                .RowsDefaultCellStyle.BackColor = Color.LightBlue
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            End If
        End With

        Return False
    End Function

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub txtArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtArticulo.KeyDown
        ' KeyDown runs before the pressed key reaches the box, so Text does not yet include it.
        If txtArticulo.Text <> "" Then
            bandera = True
        Else
            bandera = False
        End If
        ' bandera reflects whether the box held text before this key, and is also set by Enter on
        ' an empty box. Combo and checkbox changes reload only while it is True.
        If (bandera And e.KeyCode = Keys.Enter) Then
            ' Enter with text filters by a LIKE match on the escaped name.
            nombreArticulo = " and a.nombre LIKE'%" & MySqlHelper.EscapeString(txtArticulo.Text) & "%' "
            cargarArticulos()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter on an empty box clears the name filter and loads every article.
            nombreArticulo = ""
            bandera = True
            cargarArticulos()
        End If
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub cmbTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipo.SelectedIndexChanged
        ' Reloads only after the first Enter, keeping the current name filter.
        If bandera Then
            cargarArticulos()
        End If
    End Sub

    Private Sub ckVenta_CheckedChanged(sender As Object, e As EventArgs) Handles ckVenta.CheckedChanged
        If bandera Then
            cargarArticulos()
        End If
    End Sub

    Private Sub dtgSucursal_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dtgSucursal.CurrentCellDirtyStateChanged
        ' Commits a checkbox edit at once, so the bound value matches the click before Save reads
        ' it.
        If dtgSucursal.IsCurrentCellDirty Then
            dtgSucursal.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub dtgSucursal_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtgSucursal.CellClick
        Try
            ' A click on the header row (index -1) does nothing.
            If e.RowIndex = -1 Then
                Exit Sub
            End If
            ' Any column past Nombre counts as an edit, including TIPO at index 3; the current
            ' row's editado is set to 1.
            If e.ColumnIndex > 2 Then
                Dim DGCheck As DataGridViewRow
                Dim DGChecKBox As DataGridViewCheckBoxCell
                DGCheck = dtgSucursal.Rows(e.RowIndex)
                DGChecKBox = TryCast(DGCheck.Cells(e.ColumnIndex), DataGridViewCheckBoxCell)
                dtgSucursal(0, dtgSucursal.CurrentRow.Index).Value = 1
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "dtgSucursal_CellClick()")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the branch id by clave, then checks for an existing relation row. If one exists, it
    ''' updates only when the stored status differs and the branch id is not empty, setting reporte
    ''' to 0 and the update time. If none exists, it inserts only when status is 1. Examples: stored
    ''' 1 and cell 0 gives an update to 0; no row and cell 0 writes nothing; no row and cell 1 gives
    ''' an insert.
    ''' </summary>
    Private Sub guardar(ByVal idArt As String, ByVal Suc As String, ByVal status As Integer)
        Dim ais As String
        Dim idSucInventario As String
        Dim status2 As Integer = 0
        Try
            'Obtener el id_sucursal:
            idSucInventario = cnx.DevolverCAMPO(Me.Name, "select id_sucursal from sucursal where venta=1 and status=1 and clave='" & MySqlHelper.EscapeString(Suc) & "' limit 1;")

            'Verificamos:
            ais = cnx.DevolverCAMPO(Me.Name, "select id_articuloinventariosucursal from articuloinventariosucursal where " &
            "id_articulo= " & idArt & " and id_sucursalinventario= " & idSucInventario & ";")

            'Vemos si ya existe el registro en la tabla para no duplicar:
            If revisarExisteArticuloInventarioSucursal(ais) Then
                'Si existe entonces hay que ver si el valor es diferente al que se va a actualizar:
                status2 = Integer.Parse(cnx.DevolverCAMPO(Me.Name, "select status from articuloinventariosucursal where " &
                "id_articulo= " & idArt & " and id_sucursalinventario= " & idSucInventario & ";"))
                'Si es diferente entonces lo actualizamos:
                If (status <> status2) And idSucInventario.Length > 0 Then
                    cnx.manipuladorDatos("update articuloinventariosucursal set status='" & status & "', reporte='0', actualizacion=now() where id_articulo='" & idArt & "' " &
                        " and id_sucursalinventario='" & idSucInventario & "';", False)
                End If
            Else
                'Si no existe y el valor es positivo entonces lo insertamos:
                If status = 1 Then
                    cnx.manipuladorDatos("insert into articuloinventariosucursal set id_sucursal=" & IDSucursal & ", id_articulo=" & idArt & ", id_sucursalinventario=" & idSucInventario & ", reporte=0, status=1, fechaalta=now();", True)
                End If
            End If
        Catch ex As MySqlException
            ' Failures are logged and flagged here rather than passed up, so the save loop carries
            ' on with the next cell.
            errorGuardar = True
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "guardar()")
        Catch ex As Exception
            errorGuardar = True
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "guardar()")
        End Try
    End Sub

    Private Function revisarExisteArticuloInventarioSucursal(ais As String) As Boolean
        'Verificamos si existe un registro con el mismo id o no:
        If ais = "" Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub frmArticuloInventarioSucursal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Fills the type combo and clears the filters; bandera is still False here, so these
        ' changes do not load the grid.
        cnx.LlenarCombo("select ID_TIPOINVENTARIO, TIPO from tipoinventario where status=1", Me.cmbTipo, "TIPO", "ID_TIPOINVENTARIO")
        cmbTipo.SelectedIndex = -1
        txtArticulo.Text = ""
        ckVenta.Checked = False
    End Sub

    Private Sub frmArticuloInventarioSucursal_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Datos As New DataTable
        Datos = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' Each active image row is converted in turn, so the last one read is the one shown.
        For Each row In Datos.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox1.Image = imglogo
    End Sub

End Class
