''' <summary>
''' Records inventory shortages charged to the staff of one branch, with one amount per person. When
''' the form is shown, the branch combo is filled and mostrarUsuarios loads the eligible users of
''' the chosen branch into DataGridView1 with an amount of 0. Amounts are typed straight into column
''' 3, or another person is found through the name search (txtNombre feeding the BusquedaGrid set up
''' in Load, or the btnNombre dialog) and added with btnAgregar. guardarFaltante inserts one
''' faltante record for each grid row whose amount is above zero and then resets the form. The
''' public Busqueda flag is shared between the search paths and txtNombre_TextChanged; while it is
''' True, the next text change skips the live search.
''' </summary>
Public Class FormFaltanteInventario

    ''' <summary>
    ''' Connection helper used by every query, insert, combo fill and error log in the form; several
    ''' handlers call Desconectar on it before logging a failure.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    'procedimiento que guarda el faltante
    Private Sub guardarFaltante(Optional actualiza As Boolean = False)
        ' Every record saved by this form is written with tipofaltante 2.
        Dim tipo As Int32 = 2
        Dim datosTabla As String = ""
        ' Becomes True as soon as any row has an amount above zero; if it stays False, nothing is
        ' saved.
        Dim actualizacion As Boolean = False
        Dim fechaFal As String = ""
        Try
            'preparamos las fechas  a que formato MYSQL.
            fechaFal = funciones.ConvertirFechaHoraaMysql(fechaFaltante.Value)


            'recorremos la tabla para saber si hay cambios
            For i As Integer = Me.DataGridView1.Rows.Count - 1 To 0 Step -1
                ' This pass runs from bottom to top only to build the confirmation text, so the
                ' dialog lists people in reverse grid order; cells holding DBNull are skipped
                ' before the numeric comparison.
                If Not DataGridView1.Rows(i).Cells(3).Value Is DBNull.Value Then

                    'solo si hay datos en la celda
                    If DataGridView1.Rows(i).Cells(3).Value > 0 Then
                        actualizacion = True

                        ' Example: a row named ANA with amount 150 adds " - ANA, CANTIDAD: $ 150"
                        ' and a line break to the summary.
                        datosTabla = datosTabla & " - " & Me.DataGridView1.Rows(i).Cells(2).Value & ", CANTIDAD: $ " & Me.DataGridView1.Rows(i).Cells(3).Value & vbNewLine

                    End If

                End If
            Next

            ' A grid where every amount is still 0, as mostrarUsuarios leaves it, stops here and
            ' nothing is written.
            If Not actualizacion Then
                ShowMessage.ShowMsg("NO SE HA REGISTRADO NINGUNA CANTIDAD MAYOR A 0 " & Chr(34) & "CERO" & Chr(34) & " ", ShowMsgImage.Alert)
                Me.DataGridView1.Focus()
                Exit Sub
            End If

            ' Trim makes a detail made only of spaces count as empty; limpiar and the date and
            ' branch handlers normally prefill this box, so this mostly catches a detail the user
            ' erased.
            If Trim(Me.txtDetalle.Text).Length = 0 Then
                ShowMessage.ShowMsg("ESPECIFIQUE EL DETALLE DEL FALTANTE POR FAVOR", ShowMsgImage.Alert)
                Me.txtDetalle.Focus()
                Exit Sub
            End If

            'si llego aqui es por que si tiene cantidades, preguntamos de nuevo
            If ShowMessage.ShowMsg("Se registrarán los siguientes faltantes de INVENTARIO " & vbNewLine & "de la sucursal " & Me.cmbSucursal.Text & vbNewLine & datosTabla & vbNewLine & "Verifique que los datos sean correctos." & vbNewLine & "¿Desea continuar?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                ' The insert pass repeats the same DBNull and > 0 filter, so exactly the rows
                ' shown in the confirmation are inserted; answering No leaves the grid and the
                ' database untouched.
                For i As Integer = 0 To Me.DataGridView1.Rows.Count - 1
                    If Not DataGridView1.Rows(i).Cells(3).Value Is DBNull.Value Then

                        'solo si hay datos en la celda
                        If DataGridView1.Rows(i).Cells(3).Value > 0 Then

                            ' Columns 0 and 1 supply id_usuario and id_usuariosucursal, while the
                            ' combo gives id_sucursalfaltante; id_sucursal comes from IDSucursal,
                            ' which is not declared in this class. Every value goes through
                            ' valorSql, and the detail is trimmed, uppercased and escaped. Each
                            ' row is a separate call, so if one call throws, the loop stops
                            ' partway.
                            cnx.manipuladorDatos("insert into faltante set id_sucursal='" & valorSql(IDSucursal) & "', " & _
                                                 "cantidad='" & valorSql(Me.DataGridView1.Rows(i).Cells(3).Value) & "', " & _
                                                 "id_usuario='" & valorSql(Me.DataGridView1.Rows(i).Cells(0).Value) & "', " & _
                                                 "id_usuariosucursal='" & valorSql(Me.DataGridView1.Rows(i).Cells(1).Value) & "', " & _
                                                 "id_sucursalfaltante='" & valorSql(Me.cmbSucursal.SelectedValue) & "', " & _
                                                 "observacionfaltante='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(Me.txtDetalle.Text).ToUpper()) & "'," & _
                                                 "tipofaltante='" & tipo & "', " & _
                                                 "fechafaltante='" & valorSql(fechaFal) & "', " & _
                                                 "cobrado=0,fechaalta=now(),status=1,sobrante=0;", False)
                            ' Zeroing the amount right after its insert means that, when a later
                            ' row throws, the rows already processed show 0 and only the remaining
                            ' rows keep their amounts.
                            Me.DataGridView1.Rows(i).Cells(3).Value = 0

                        End If
                    End If
                Next

                'limpiamos los datos y el combo
                Me.limpiar()
                Me.txtNombre.Focus()
                ShowMessage.ShowMsg("SE GUARDO CORRECTAMENTE LA INFORMACIÓN", ShowMsgImage.Info)
                ' Setting the placeholder value 0 makes mostrarUsuarios clear the grid and return
                ' without querying, so the form ends empty until a branch is chosen again.
                Me.cmbSucursal.SelectedValue = 0
                Me.mostrarUsuarios(Me.cmbSucursal.SelectedValue)

            End If

        Catch ex As Exception
            ' Errors are logged after the connection is closed and the user is notified.
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "guardarFaltante()")
            ShowMessage.ShowMsg("OCURRIÓ UN ERROR AL GUARDAR LA INFORMACIÓN, VERIFIQUE LOS DATOS POR FAVOR", ShowMsgImage.Alert)
        End Try
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing and DBNull into an empty string and numbers into their
    ''' current-culture text; the result is escaped with MySqlHelper.EscapeString so it can sit
    ''' inside the single quotes of the SQL text built by the callers.
    ''' </summary>
    Private Function valorSql(ByVal valor As Object) As String
        Dim texto As String = Convert.ToString(valor)
        If texto Is Nothing Then Return ""
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(texto)
    End Function

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        ' Saving requires at least one grid row; the F1 shortcut also arrives here through this
        ' handler.
        If Me.DataGridView1.RowCount > 0 Then
            guardarFaltante()
        End If
    End Sub

    Private Sub btnNombre_Click(sender As Object, e As EventArgs) Handles btnNombre.Click
        Dim sql As String = ""
        Try
            Me.txtIDUsuario.Text = ""
            Me.lbIDUsuarioSuc.Text = ""
            Me.txtNombre.Text = ""
            ' The flag is raised only after the three fields are cleared, so the clearing still
            ' runs txtNombre_TextChanged normally, and only the next change of txtNombre skips the
            ' live search; that handler lowers the flag again.
            Busqueda = True
            ' Lists every active user whose type is not excluded by the subquery, one row per user
            ' and home branch pair, with that pair's branch names joined by group_concat; ifnull
            ' keeps a missing surname from turning the whole name NULL.
            sql = "select u.id_usuario,u.id_sucursal,concat(u.nombre,' ',ifnull(u.apellido,'')) as NOMBRE, " & _
                  "/*t.tipo as CARGO,*/ group_concat(s.nombre) as SUCURSAL " & _
                  "from usuario u " & _
                  "inner join usuariosucursal us on (us.ID_USUARIO = u.id_usuario and us.ID_USUARIOSUCURSALALTA=u.id_sucursal) " & _
                  "inner join tipousuario t on (t.id_tipousuario=u.id_tipousuario) " & _
                  "inner join sucursal s on (s.id_sucursal=us.id_sucursal) " & _
                  "where u.status=1 and us.status=1 and " & _
                  "u.id_tipousuario not in (select ID_TIPOUSUARIO from tipousuario where ADMINISTRATIVO=1 or repartidor=1 and status=1)  " & _
                  "group by concat(u.id_usuario,'-',u.id_sucursal) " & _
                  "order by s.nombre, u.nombre"

            ' Column indexes 0, 1 and 2 match id_usuario, id_sucursal and NOMBRE in the query
            ' above and are passed alongside the three controls in that order.
            ClassBusquedas.MuestraEntradaInventario(cnx.DataTable(sql), Me.txtIDUsuario, Me.lbIDUsuarioSuc, Me.txtNombre, 0, 1, 2, Me, 5)

            Me.txtCantidad.Focus()
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "btnNombre_Click")
        End Try
    End Sub

    Private Sub FormFaltanteInventario_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The first row is a placeholder with id 0; every check of SelectedValue <= 0 in the form
        ' treats it as "no branch chosen". Only branches with venta=1 and status=1 are offered.
        cnx.LlenarCombo("select 0 as id_sucursal,'SELECCION LA SUCURSAL POR FAVOR' as nombre union select id_sucursal,nombre from sucursal where venta=1 and status=1;", Me.cmbSucursal, "nombre", "id_sucursal")
        ' limpiar runs after the combo is filled so that the default detail text can include the
        ' combo's current text.
        Me.limpiar()
        Me.mostrarUsuarios(Me.cmbSucursal.SelectedValue)
    End Sub

    Private Sub FormFaltanteInventario_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.F1
                ' F1 saves only while the toolbar button is enabled, so the shortcut cannot bypass
                ' a disabled save.
                If Me.TSGuardar.Enabled Then
                    TSGuardar_Click(sender, e)
                End If
        End Select
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' Enter adds the pending person; the same key press still goes through the digit and
        ' single-point filters below.
        If e.KeyChar = Chr(13) Then
            Me.btnAgregar.PerformClick()
        End If
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(Trim(Me.txtCantidad.Text), e)
    End Sub

    Private Sub fechaFaltante_ValueChanged(sender As Object, e As EventArgs) Handles fechaFaltante.ValueChanged
        ' Each date change rebuilds the default detail, replacing anything the user typed there.
        Me.txtDetalle.Text = "FALTANTE DE INVENTARIO DE SUC. " & Me.cmbSucursal.Text & " DEL DÍA " & Me.fechaFaltante.Value
    End Sub


    Private Sub cmbSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbSucursal.SelectionChangeCommitted
        ' A branch change rebuilds the detail in the same way and reloads the grid, which discards
        ' any amounts already entered for the previous branch.
        Me.txtDetalle.Text = "FALTANTE DE INVENTARIO DE SUC. " & Me.cmbSucursal.Text & " DEL DÍA " & Me.fechaFaltante.Value
        'actualizamos los usuarios de la sucursal
        Me.mostrarUsuarios(Me.cmbSucursal.SelectedValue)
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Me.limpiar()
        Me.mostrarUsuarios(Me.cmbSucursal.SelectedValue)
    End Sub

    ''' <summary>
    ''' Resets the search flag, the chosen person, the amount and the detail, and caps the date
    ''' picker at fechaHora.Date so later dates cannot be picked; it does not touch the grid, so
    ''' callers follow it with mostrarUsuarios.
    ''' </summary>
    Private Sub limpiar()
        Busqueda = False
        Me.txtCantidad.Text = ""
        Me.fechaFaltante.MaxDate = fechaHora.Date
        Me.txtIDUsuario.Text = ""
        Me.lbIDUsuarioSuc.Text = ""
        Me.txtNombre.Text = ""

        Me.txtDetalle.Text = "FALTANTE DE INVENTARIO DE SUC. " & Me.cmbSucursal.Text & " DEL DÍA " & Me.fechaFaltante.Value
    End Sub

    ''' <summary>
    ''' Live search helper bound to txtNombre and DataGridBusquedaUsuario in Load;
    ''' txtNombre_TextChanged fills it with results.
    ''' </summary>
    Private WithEvents mClassUsuario As BusquedaGrid
    ''' <summary>
    ''' When True, the next txtNombre_TextChanged skips the search; that handler resets it on every
    ''' call, so one raise affects one change only.
    ''' </summary>
    Public Busqueda As Boolean = False

    Private Sub txtNombre_TextChanged(sender As Object, e As EventArgs) Handles txtNombre.TextChanged
        Try
            ' Each real edit of the name clears the chosen ids, so a new name never pairs with an
            ' old id, and btnAgregar refuses to add anyone until a result is picked again.
            If Not Busqueda Then
                Me.txtIDUsuario.Text = ""
                Me.lbIDUsuarioSuc.Text = ""
                With mClassUsuario
                    If Me.txtNombre.Text.Length > 0 Then
                        ' Same eligibility rules as the btnNombre query, plus a CARGO column and a
                        ' contains-match on the full name, e.g. typing "ana" matches "MARIANA
                        ' LOPEZ".
                        .LlenarGrid(cnx.DataTable("select u.id_usuario,u.id_sucursal,concat(u.nombre,' ',ifnull(u.apellido,'')) as NOMBRE, t.tipo as CARGO, group_concat(s.nombre) as SUCURSAL " & _
                                                  "from usuario u " & _
                                                  "inner join usuariosucursal us on (us.ID_USUARIO = u.id_usuario and us.ID_USUARIOSUCURSALALTA=u.id_sucursal) " & _
                                                  "inner join tipousuario t on (t.id_tipousuario=u.id_tipousuario) " & _
                                                  "inner join sucursal s on (s.id_sucursal=us.id_sucursal) " & _
                                                  "where u.status=1 and us.status=1 and " & _
                                                  "concat(u.nombre,' ',ifnull(u.apellido,'')) like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(Me.txtNombre.Text)) & "%' and " & _
                                                  "u.id_tipousuario not in (select ID_TIPOUSUARIO from tipousuario where ADMINISTRATIVO=1 or repartidor=1 and status=1)  " & _
                                                  "group by concat(u.id_usuario,'-',u.id_sucursal) " & _
                                                  "order by s.nombre, u.nombre"))


                        ' The two id columns stay hidden; Load set ColumnaDefault to 2, the NOMBRE
                        ' column.
                        .m_DataGridView.Columns(0).Visible = False
                        .m_DataGridView.Columns(1).Visible = False
                        .showList()
                    Else
                        Me.txtNombre.Text = ""
                    End If
                End With
            End If
            ' Reached for every change, including ones skipped because Busqueda was True.
            Busqueda = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtUsuario_TextChanged")
        End Try
    End Sub

    Private Sub FormFaltanteInventario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'mostramos el LOGOTIPO
        Dim tablaImg As New DataTable
        ' Every returned row overwrites imglogo, so the last row with status 1 becomes the logo;
        ' with no rows, imglogo keeps whatever value it already held.
        tablaImg = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row As Object In tablaImg.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        Me.PictureBox2.Image = imglogo

        ' Inicializamos la clase busquedagrid con este formulario 
        mClassUsuario = New BusquedaGrid
        With mClassUsuario
            ' From here on, typing in txtNombre is shown through DataGridBusquedaUsuario, with a
            ' 400-pixel list and a dialog.
            .Iniciar(Me.txtNombre, Me.DataGridBusquedaUsuario)
            .AltoLista = 400
            .ColumnaDefault = 2
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 59
        End With
    End Sub

    Private Sub fechaFaltante_KeyPress(sender As Object, e As KeyPressEventArgs) Handles fechaFaltante.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub cmbSucursal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbSucursal.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub cmbTipo_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub DataGridBusquedaUsuario_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaUsuario.KeyPress
        Try
            ' Letters, digits, Backspace and Space typed while the result grid has focus are
            ' forwarded to txtNombre, and each change re-runs the live search; e.g. Backspace
            ' turns "ANA" into "AN".
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                Me.txtNombre.Text = Me.txtNombre.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If Me.txtNombre.Text.Length > 0 Then
                    Me.txtNombre.Text = Mid(Me.txtNombre.Text, 1, Len(Me.txtNombre.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                Me.txtNombre.Text = Me.txtNombre.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaUsuario_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Loads everyone assigned to the branch through usuariosucursal, one row per assignment, with
    ''' columns user id, the user's home branch, full name and an amount of 0. These are the
    ''' positions guardarFaltante reads back. The grid is cleared first, so the placeholder branch
    ''' leaves it empty.
    ''' </summary>
    Private Sub mostrarUsuarios(ByVal idSuc As String)
        Dim consulta As MySql.Data.MySqlClient.MySqlDataReader
        Try
            Me.DataGridView1.Rows.Clear()
            ' idSuc arrives as text and is compared numerically, so "0" from the placeholder exits
            ' before any query.
            If idSuc <= 0 Then Exit Sub

            'agregamos los usuarios de la sucursal al gridView
            consulta = cnx.consulta("select u.id_usuario,u.id_sucursal,concat(u.nombre,' ',ifnull(u.apellido,'')) as NOMBRE, " & _
                                    "0 as cantidad " & _
                                    "from usuario u " & _
                                    "inner join usuariosucursal us on (us.ID_USUARIO = u.id_usuario and us.ID_USUARIOSUCURSALALTA=u.id_sucursal) " & _
                                    "inner join tipousuario t on (t.id_tipousuario=u.id_tipousuario) " & _
                                    "inner join sucursal s on (s.id_sucursal=us.id_sucursal) " & _
                                    "where u.status=1 and us.status=1 and us.id_sucursal='" & valorSql(idSuc) & "' and " & _
                                    "u.id_tipousuario not in (select ID_TIPOUSUARIO from tipousuario where ADMINISTRATIVO=1 or repartidor=1 and status=1)  " & _
                                    "group by us.id_usuariosucursal " & _
                                    "order by s.nombre, u.nombre")

            If consulta.HasRows() Then
                While consulta.Read()
                    Me.DataGridView1.Rows.Add(consulta.GetValue(0), consulta.GetValue(1), consulta.GetValue(2), consulta.GetValue(3))
                End While
            End If
            ' The reader is closed and the connection released only on this success path; the
            ' Catch block below only logs.
            consulta.Close()
            cnx.Desconectar()
            ' Row colors are reapplied after the reload because the grid was rebuilt from scratch.
            funciones.AlternarColoresGrid(Me.DataGridView1)
            Me.DataGridView1.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "mostrarUsuarios()")
        End Try


    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        Dim tieneExistencia As Boolean = False
        Try
            ' Checks run in this order: branch, chosen person, non-empty non-zero amount, numeric
            ' amount; the first failure shows its message and focuses the field to correct.
            If Me.cmbSucursal.SelectedValue <= 0 Then
                ShowMessage.ShowMsg("SELECCIONE LA SUCURSAL POR FAVOR", ShowMsgImage.Alert)
                Me.cmbSucursal.Focus()
                Exit Sub
            End If

            If Trim(Me.txtIDUsuario.Text).Length = 0 Or Trim(Me.lbIDUsuarioSuc.Text).Length = 0 Then
                ShowMessage.ShowMsg("NO SE HA SELECCIONADO EL USUARIO CORRECTAMENTE.", ShowMsgImage.Alert)
                Me.txtNombre.Focus()
                Exit Sub
            End If

            ' OrElse and AndAlso short-circuit, so "abc" is never compared with 0 here and falls
            ' to the numeric check below, while "0.00" is numeric, equals 0 and is rejected.
            If Trim(Me.txtCantidad.Text).Length = 0 OrElse (IsNumeric(Trim(Me.txtCantidad.Text)) AndAlso Trim(Me.txtCantidad.Text) = 0) Then
                ShowMessage.ShowMsg("INTRODUCE LA CANTIDAD DEL FALTANTE POR FAVOR", ShowMsgImage.Alert)
                Me.txtCantidad.Focus()
                Exit Sub
            End If

            If Not IsNumeric(Me.txtCantidad.Text) Then
                ShowMessage.ShowMsg("LA CANTIDAD NO ES CORRECTA.", ShowMsgImage.Alert)
                Me.txtCantidad.Focus()
                Exit Sub
            End If

            ' A person counts as already listed when the user id and the branch id are found
            ' together in the same row.
            For Each fila As DataGridViewRow In Me.DataGridView1.Rows
                ' A person counts as a duplicate only on matching user id and home branch, so user
                ' 15 from branch 3 and user 15 from branch 4 can both be listed; the whole list is
                ' scanned even after a match.
                If Trim(Convert.ToString(fila.Cells(0).Value)) = Trim(Me.txtIDUsuario.Text) AndAlso Trim(Convert.ToString(fila.Cells(1).Value)) = Trim(Me.lbIDUsuarioSuc.Text) Then
                    tieneExistencia = True
                End If
            Next

            If Not tieneExistencia Then
                ' CDec stores the amount as Decimal, so column 3 holds a number that the > 0 tests
                ' in guardarFaltante compare directly.
                Me.DataGridView1.Rows.Add(Trim(Me.txtIDUsuario.Text), Trim(Me.lbIDUsuarioSuc.Text), Trim(Me.txtNombre.Text), CDec(Me.txtCantidad.Text))
                Me.txtIDUsuario.Text = ""
                Me.lbIDUsuarioSuc.Text = ""
                Me.txtCantidad.Text = ""
                Me.txtNombre.Text = ""
            Else
                ShowMessage.ShowMsg("YA SE ENCUENTRA EL USUARIO EN LA LISTA.", ShowMsgImage.Alert)
            End If

            Exit Sub
        Catch ex As Exception
            ' Failures here are logged with an empty method name.
            cnx.Log(ex.Message, Me.Name, "")
        End Try
    End Sub

    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Try
            ' Confirma el valor modificado de una celda.
            If (DataGridView1.IsCurrentCellDirty) Then
                ' Hace un commit al cambio de valor.
                DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "gridInventarioFisico_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridInventarioFisico_CurrentCellDirtyStateChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Holds the text editor of the cell being edited; it is reassigned on each
    ''' EditingControlShowing, so the KeyPress handler below follows the active cell, and TryCast
    ''' leaves it Nothing for editors that are not text boxes.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    Private Sub DataGridView1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        Try
            Me.cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
            ' Tomamos una referencia al estilo de la celda que se esta editando y le ponemos los colores y fuentes que nos interesan
            Dim cellStyle As DataGridViewCellStyle = e.CellStyle
            With cellStyle
                ' The bold 10-point font and beige background apply to the editing style, so they
                ' show only while a cell is being edited.
                .Font = New System.Drawing.Font(cellStyle.Font.FontFamily, 10, FontStyle.Bold)
                .BackColor = Color.Beige
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "gridInventarioFisico_EditingControlShowing")
        End Try
    End Sub

    ''' <summary>
    ''' Filters typing in the amount column (index 3) only: digits and control keys pass, other
    ''' characters are dropped, a point typed into an empty box becomes "0." through SendKeys, and a
    ''' second point is refused.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim myColumnIndex As Int32
        Dim myDecimalIndex, myKeyPress As Boolean
        myColumnIndex = Me.DataGridView1.CurrentCell.ColumnIndex
        Try
            Dim myTextbox As TextBox = TryCast(sender, TextBox)
            If myColumnIndex = 3 Then
                If myTextbox Is Nothing Then
                    e.Handled = True
                    Exit Sub
                End If
                Dim myDecimalSeparator As [String] = Nothing
                Select Case e.KeyChar
                    Case "."c
                        myDecimalSeparator = "."
                        If myTextbox.TextLength = 0 Then
                            SendKeys.Send("{0}")
                            SendKeys.Send("{" + myDecimalSeparator + "}")
                            e.Handled = True
                            Exit Sub
                        End If
                        myDecimalIndex = True
                        myKeyPress = True
                    Case Else
                        If Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then
                            myKeyPress = True
                        Else
                            e.Handled = True
                            Exit Sub
                        End If
                End Select
                ' If the whole text is selected, an accepted key first empties the box so that it
                ' replaces the selection; e.g. "2.5" fully selected and then "." gives "0."
                ' instead of being refused as a second point.
                If myKeyPress And myTextbox.SelectionLength = myTextbox.TextLength Then myTextbox.Text = [String].Empty
                If myDecimalIndex Then
                    If myTextbox.Text.Length <= 0 And myDecimalSeparator = "." Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" + myDecimalSeparator + "}")
                        e.Handled = True
                        Exit Sub
                    End If
                    ' Any point already present blocks another one, which keeps at most one
                    ' decimal point in the cell text.
                    If myTextbox.Text.IndexOf(myDecimalSeparator) >= 0 Then
                        e.Handled = True
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try
    End Sub
End Class
