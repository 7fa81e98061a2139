' Lets the user mark, for each active sale article, which active sales or server branches carry
' it, and saves those marks to articuloporsucursal. cargarArticulos builds one query with a 0/1
' column per branch and binds it to the grid, rebuilding it whenever the name filter changes.
' Clicking a branch cell flags the row as edited in hidden column 0. On save, each flagged row's
' branch columns go through guardar, which maps the column header (the branch clave) back to its
' id and updates or inserts the relation.
Imports MySql.Data.MySqlClient
Public Class FormArticuloporSucursal
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Last generated SELECT; it is rebuilt on every load from the branch list and nombreArticulo.
    ''' </summary>
    Public consultaFinal As String = ""
    ''' <summary>
    ''' Extra WHERE fragment appended to the article query; it stays empty until the search box
    ''' changes.
    ''' </summary>
    Public nombreArticulo As String = ""
    Dim bBD As Boolean

    Private Sub FormArticuloporSucursal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cargarArticulos()
    End Sub

    Private Sub FormArticuloporSucursal_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim status As Integer = 0
        Try
            If dtgSucursal.RowCount > 0 Then
                ' Only rows flagged in column 0 are saved, and only columns from index 3 on,
                ' because columns 0 to 2 are editado, ID_ARTICULO and Nombre.
                For r = 0 To dtgSucursal.Rows.Count - 1
                    If dtgSucursal.Rows(r).Cells(0).Value = 1 Then
                        For c = 3 To dtgSucursal.Columns.Count - 1
                            If dtgSucursal.Rows(r).Cells(c).Value Is DBNull.Value Then
                                status = 0
                            Else
                                status = dtgSucursal.Rows(r).Cells(c).Value
                            End If
                            ' The column header is the branch clave, so guardar has to look the
                            ' branch id up again for every cell.
                            guardar(dtgSucursal.Rows(r).Cells(1).Value, dtgSucursal.Columns.Item(c).HeaderText, status)
                        Next
                    End If
                Next
                ' Shown only when every save succeeded, because guardar logs its errors and
                ' raises them again.
                MsgBox("Se actualizarón los registros con éxito", vbInformation, "RELACION ARTICULO POR SUCURSAL")

                ' Clearing the box raises TextChanged, which sets a filter matching every name and
                ' reloads; the explicit call below then reloads the grid a second time.
                txtArticulo.Text = ""
                Call cargarArticulos()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
            MsgBox("No se pudieron actualizar todos los registros", vbCritical, "RELACION ARTICULO POR SUCURSAL")
        End Try

    End Sub


    Private Sub FormArticuloporSucursal_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Call TSSalir_Click(sender, e)
        End If
    End Sub

    Private Sub cargarArticulos()
        Dim dtr As MySqlDataReader
        Dim dtArticulos As New DataTable("Articulos")
        Dim dtSucursal As New DataTable("SucursalTable")
        Dim consulta As String = ""
        Try
            dtArticulos.Rows.Clear()
            '           CONSULTA QUE TRAE LAS SUCURSALES
            If Not dtSucursal.Columns.Contains("ID_SUCURSAL") Then
                With dtSucursal
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                    .Columns.Add("CLAVE", Type.GetType("System.String"))
                End With
            Else
                dtSucursal.Rows.Clear()
            End If

            ' Only active branches that sell or act as server become columns.
            dtr = cnx.consulta("select id_sucursal,clave from sucursal where status = 1 and (venta=1 or servidor =1);")
            If dtr.HasRows Then
                Do While dtr.Read
                    dtSucursal.Rows.Add(dtr.GetValue(0), dtr.GetValue(1))
                Loop
            End If
            dtr.Close()
            cnx.Desconectar()

            '           CONSULTA QUE CARGA EL GRID
            For Each drSuc As DataRow In dtSucursal.Rows
                ' Adds one correlated subquery per branch, aliased by its clave, giving that
                ' branch's stored status or 0 when no relation row exists. With branches A and B
                ' the result columns are editado, ID_ARTICULO, Nombre, A, B.
                consulta &= ", ifnull((select aps.status from articuloporsucursal aps" & _
                " INNER JOIN " & _
                " sucursal s " & _
                "ON aps.ID_SUCURSAL = s.ID_SUCURSAL " & _
                "where id_articulo=a.id_articulo and s.id_sucursal='" & drSuc(0) & "'" & _
                " limit 1),0) as `" & drSuc(1) & "` "
            Next

            consultaFinal = " select 0 as editado, a.ID_ARTICULO, a.Nombre " & consulta & " from articulo a " & _
            " where a.status=1 and a.venta=1 " & nombreArticulo & ";"

            dtArticulos = cnx.DataTable(consultaFinal)

            Dim f As Integer = 0
            For Each dc As DataColumn In dtArticulos.Columns
                ' Result columns after the first three are branch columns and become checkboxes;
                ' the Contains checks keep columns from being added twice across reloads.
                If f > 2 Then
                    '                                                       para crear columnas checkbox
                    Dim colCheckBox As New DataGridViewCheckBoxColumn
                    If Not dtgSucursal.Columns.Contains(dc.ColumnName) Then
                        colCheckBox.Name = dc.ColumnName
                        colCheckBox.HeaderText = dc.ColumnName
                        colCheckBox.DataPropertyName = dc.ColumnName
                        colCheckBox.Width = 60
                        dtgSucursal.Columns.Add(colCheckBox)
                    End If
                Else
                    Dim colBandera As New DataGridViewTextBoxColumn
                    If Not dtgSucursal.Columns.Contains(dc.ColumnName) Then
                        colBandera.Name = dc.ColumnName
                        colBandera.HeaderText = dc.ColumnName
                        colBandera.DataPropertyName = dc.ColumnName
                        colBandera.Width = 60
                        dtgSucursal.Columns.Add(colBandera)
                    End If

                End If
                f += 1
            Next

            ' Grid columns are created before binding, and DataPropertyName ties each one to its
            ' result column.
            dtgSucursal.DataSource = dtArticulos
            With dtgSucursal
                If .RowCount > 0 Then
                    ' The edit flag and article id stay hidden but remain readable by the save
                    ' loop; the name stays frozen and read-only while branch columns scroll.
                    .Columns.Item(0).Frozen = True
                    .Columns.Item(0).Visible = False
                    .Columns.Item(1).Frozen = True
                    .Columns.Item(1).Visible = False
                    .Columns.Item(2).Frozen = True
                    .Columns.Item(2).Visible = True
                    dtgSucursal.Columns.Item(2).ReadOnly = True
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cargarArticulos()")
        End Try
    End Sub

    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        ' The typed text is escaped before it goes inside the LIKE pattern, and the grid reloads
        ' on every keystroke.
        nombreArticulo = " and a.nombre LIKE'%" + MySqlHelper.EscapeString(txtArticulo.Text) + "%' "
        cargarArticulos()
    End Sub

    Private Sub dtgSucursal_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dtgSucursal.CurrentCellDirtyStateChanged
        ' Commits a checkbox toggle at once instead of waiting for the cell to lose focus, so the
        ' saved value is the one just clicked.
        If dtgSucursal.IsCurrentCellDirty Then
            dtgSucursal.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub dtgSucursal_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtgSucursal.CellClick
        Dim row As DataGridViewRow
        Dim chkcell As DataGridViewCheckBoxCell

        Try
            ' A header click has row index -1 and is ignored.
            If e.RowIndex = -1 Then Exit Sub
            If e.ColumnIndex > 2 Then
                row = dtgSucursal.Rows(e.RowIndex)
                chkcell = TryCast(row.Cells(e.ColumnIndex), DataGridViewCheckBoxCell)
                '                Si esta seleccionada la sucursal agregar la palomita al articulo en la columna 0
                dtgSucursal(0, dtgSucursal.CurrentRow.Index).Value = 1
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "dtgSucursal_CellClick()")
        End Try
    End Sub

    Private Sub guardar(ByVal idArt As String, ByVal Suc As String, ByVal status As Integer)
        Dim id_suc As String
        Try
            ' An unknown or inactive clave gives an empty id, and that cell is skipped without a
            ' message.
            id_suc = cnx.DevolverCAMPO(Me.Name, "select id_sucursal from sucursal where status=1 and clave='" & MySqlHelper.EscapeString(Suc) & "' limit 1;")
            If id_suc.Length > 0 Then
                ' Updates the existing relation's status and timestamp, or inserts a new row with
                ' fechaalta when none exists yet.
                If cnx.devolverRegistro(Me.Name, "select id_articuloporsucursal from articuloporsucursal where id_articulo='" & idArt & "' " & _
                                        " and id_sucursal='" & id_suc & "';") Then
                    cnx.manipuladorDatos("update articuloporsucursal set status='" & status & "', actualizacion=now() " & _
                "where id_articulo='" & idArt & "' " & _
                " and id_sucursal='" & id_suc & "';", False)
                Else
                    cnx.manipuladorDatos("insert into articuloporsucursal set id_sucursal = " & id_suc & _
                    "  , id_articulo=" & idArt & ", fechaalta=now(), status=" & status & " ;", False)
                End If
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "guardar()")
            ' Rethrown so TSGuardar shows its failure message instead of the success message.
            Throw
        End Try

    End Sub

End Class
