' Lets the user replace one article with another inside composite definitions. The user picks an
' article that appears in active compuestodetalle rows, and its rows load into DataGridView1 with
' every row pre-checked. The user then picks a replacement article, and saving rewrites
' id_articulo and cantidad on each checked row. The selected IDs live in lbIDArticuloCompuesto and
' lbIDReemplazo, which the search dialogs and the BusquedaGrid helpers fill. Load must create
' mClassBusca1 and mClassBusca2 before either TextChanged handler uses them. Shown and a
' successful save both reset the form.
Imports MySql.Data.MySqlClient

Public Class FormActualizarCompuestos
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    ''' <summary>
    ''' When one of these is True, the next TextChanged of its textbox skips the search query. The
    ''' handler then sets it back to False, so it suppresses exactly one change.
    ''' </summary>
    Public busqueda1 As Boolean = False
    Public busqueda2 As Boolean = False
    Private WithEvents mClassBusca1 As BusquedaGrid
    Private WithEvents mClassBusca2 As BusquedaGrid

    ''' <summary>
    ''' Clears only the rows of the bound DataTable and keeps its columns. When nothing is bound
    ''' yet, dt is Nothing and the grid is left unbound.
    ''' </summary>
    Private Sub limpiar()
        Dim dt As DataTable
        Me.txtArticulo.Clear()
        Me.lbIDArticuloCompuesto.Text = ""
        dt = CType(DataGridView1.DataSource, DataTable)
        If Not dt Is Nothing Then
            dt.Rows.Clear()
        End If
        Me.DataGridView1.DataSource = dt


        Me.txtArticulo.Focus()
    End Sub

    ''' <summary>
    ''' Loads the active detail rows whose id_articulo equals idCompuesto. The ARTICULO column shows
    ''' the name of id_articulocompuesto, and COMPUESTO shows the name of the selected article. The
    ''' constant 1 in column 0 makes every row start checked. Any failure is only logged, and the
    ''' grid keeps its previous contents.
    ''' </summary>
    Public Sub buscarCompuestos(ByVal idCompuesto As String)
        Try
            Me.DataGridView1.DataSource = cnx.DataTable("select 1 as 'check', cd.id_compuestodetalle,a2.nombre as ARTICULO,cd.cantidad,a.nombre as COMPUESTO from compuestodetalle cd inner join articulo a on (a.id_articulo=cd.id_articulo) inner join articulo a2 on (a2.id_articulo=cd.id_articulocompuesto) where cd.status=1 and cd.id_articulo='" & MySqlHelper.EscapeString(If(idCompuesto, "")) & "' order by a.nombre;")

            funciones.AlternarColoresGrid(DataGridView1)
            DataGridView1.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "buscarCompuestos()")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' Offers only articles that occur in active detail rows. Detail rows load only if the
        ' dialog call leaves a non-blank ID in lbIDArticuloCompuesto.
        ClassBusquedas.MuestraMovimientoInventario(cnx.DataTable("select distinct(a.nombre),if(a.status=1,'ACTIVO','BAJA') as status, cd.id_articulo from compuestodetalle cd inner join articulo a on (a.id_articulo=cd.id_articulo) where cd.status=1 order by a.nombre;"), Me.lbIDArticuloCompuesto, Me.txtArticulo, 2, 0, Me, 5)
        If Trim(Me.lbIDArticuloCompuesto.Text).Length > 0 Then
            buscarCompuestos(Trim(Me.lbIDArticuloCompuesto.Text))
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The replacement list excludes the current article, so the current article must be chosen
        ' first.
        If Trim(Me.lbIDArticuloCompuesto.Text).Length = 0 Then
            ShowMessage.ShowMsg("SELECCIONE PRIMERO EL ARTÍCULO COMPUESTO QUE SE VA REEMPLAZAR", ShowMsgImage.Alert) : Me.txtArticulo.Focus() : Exit Sub
        End If

        ClassBusquedas.MuestraMovimientoInventario(cnx.DataTable("select a.id_articulo,a.nombre,if(a.status=1,'ACTIVO','BAJA') as status from articulo a where a.status=1 and a.id_articulo <> '" & MySqlHelper.EscapeString(Trim(Me.lbIDArticuloCompuesto.Text)) & "' order by a.nombre;"), Me.lbIDReemplazo, Me.txtArticuloReemplazo, 0, 1, Me, 5)
        DataGridView1.Focus()
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        limpiar()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.txtArticuloReemplazo.Clear()
        Me.lbIDReemplazo.Text = ""
    End Sub

    Private Sub FormActualizarCompuestos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        limpiar()
        Me.txtArticuloReemplazo.Clear()
        Me.lbIDReemplazo.Text = ""
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim val As Boolean = False
        Dim cantArticulos As String = "0"
        Try
            ' The checks run in this order: current article text, replacement text and ID, then
            ' that the two IDs differ. Each failure shows a message and returns without touching
            ' the database.
            If Trim(Me.txtArticulo.Text).Length = 0 Then : ShowMessage.ShowMsg("SELECCIONA EL ARTÍCULO DEL COMPUESTO QUE SE CAMBIARÁ", ShowMsgImage.Alert) : Me.txtArticulo.Focus() : Exit Sub
            End If
            If Trim(Me.txtArticuloReemplazo.Text).Length = 0 OrElse Trim(Me.lbIDReemplazo.Text).Length = 0 Then : ShowMessage.ShowMsg("SELECCIONA EL ARTÍCULO QUE SE REEMPLAZARÁ", ShowMsgImage.Alert) : Me.txtArticuloReemplazo.Focus() : Exit Sub
            End If

            If Trim(Me.lbIDArticuloCompuesto.Text) = Trim(Me.lbIDReemplazo.Text) Then : ShowMessage.ShowMsg("EL ARTÍCULO COMPUESTO ACTUAL Y EL DE REEMPLAZO NO PUEDE SER IGUAL.", ShowMsgImage.Alert) : Me.txtArticuloReemplazo.Focus() : Exit Sub
            End If
            With Me.DataGridView1
                ' With no rows, val stays False, so neither the confirmation nor the success
                ' message appears.
                If .Rows.Count > 0 Then
                    For Each row As DataGridViewRow In .Rows
                        If Not row.Cells(0).Value Is DBNull.Value Then
                            ' Only rows whose column 0 equals 1 count as selected. Editing a
                            ' quantity also sets that cell to 1.
                            If row.Cells(0).Value = 1 Then
                                val = True
                            End If
                        End If
                    Next
                    If val = False Then ShowMessage.ShowMsg("NO HAS SELECCIONADO NINGÚN ARTÍCULO DE LA LISTA.", ShowMsgImage.Alert) : .Focus() : Exit Sub


                    'Aqui se realiza el cambio
                    If ShowMessage.ShowMsg("SE ACTUALIZARÁ EL PRODUCTO: " & vbCrLf & Trim(Me.txtArticulo.Text) & vbCrLf & vbCrLf & "POR EL SIGUIENTE PRODUCTO: " & vbCrLf & Trim(Me.txtArticuloReemplazo.Text) & vbCrLf & vbCrLf & " * RECUERDA QUE SOLO LOS ARTÍCULOS SELECCIONADOS " & vbCrLf & "EN LA LISTA SON LOS QUE SE ACTUALIZARÁN " & vbCrLf & vbCrLf & "¿DESEA CONTINUAR?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                        .Focus()
                        Exit Sub
                    Else
                        For Each row As DataGridViewRow In .Rows
                            If Not row.Cells(0).Value Is DBNull.Value Then
                                If row.Cells(0).Value = 1 Then
                                    ' The quantity comes from the grid, so an edited cell is saved
                                    ' as typed. A DBNull or blank cell is saved as "0".
                                    cantArticulos = "0"
                                    If Not row.Cells("cantidad").Value Is DBNull.Value Then
                                        cantArticulos = row.Cells("cantidad").Value
                                        If Trim(cantArticulos).Length <= 0 Then
                                            cantArticulos = "0"
                                        End If
                                    End If

                                    ' Each checked row is updated by its own statement, which also
                                    ' stamps actualizacion. An exception part-way through jumps to
                                    ' the Catch, and rows already updated stay updated. For
                                    ' example, with checks 1,0,1, two rows change and the middle
                                    ' one is untouched.
                                    cnx.manipuladorDatos("update compuestodetalle set id_articulo='" & MySqlHelper.EscapeString(Trim(Me.lbIDReemplazo.Text)) & "', " & "cantidad='" & MySqlHelper.EscapeString(If(cantArticulos, "")) & "', actualizacion=now() " & "where id_compuestodetalle='" & MySqlHelper.EscapeString(Convert.ToString(row.Cells("id_compuestodetalle").Value)) & "';", False)
                                    val = True
                                End If

                            End If
                        Next
                    End If
                End If


                If val = True Then


                    ShowMessage.ShowMsg("SE GUARDÓ CORRECTAMENTE LA INFORMACIÓN", ShowMsgImage.Info)
                    ' Reuses the Shown handler to clear both selections and the grid after saving.
                    FormActualizarCompuestos_Shown(sender, e)
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click()")
        End Try
    End Sub

    ''' <summary>
    ''' Commits a checkbox or cell edit as soon as the cell is dirty. Without this, the value would
    ''' not reach the cell until the user leaves it, and the save loop could read a stale value.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        If DataGridView1.IsCurrentCellDirty Then
            DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub DataGridView1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        ' This holds the column index, not a row index. Column 3 is cantidad in the query from
        ' buscarCompuestos.
        Dim _currentGridRow As Int32 = DataGridView1.CurrentCell.ColumnIndex

        If _currentGridRow = 3 Then
            Dim _TextBox1 As TextBox = CType(e.Control, TextBox)
            ' Removing the handler before adding it stops handlers from piling up, because the
            ' grid reuses its editing TextBox for each edit.
            RemoveHandler _TextBox1.KeyPress, AddressOf validar_Keypress
            AddHandler _TextBox1.KeyPress, AddressOf validar_Keypress
            ' Editing a quantity checks that row, so the row is included in the next save.
            DataGridView1(0, DataGridView1.CurrentRow.Index).Value = 1
        End If
    End Sub

    Private Sub validar_Keypress(sender As Object, e As KeyPressEventArgs)
        Dim _currentGridRow As Int32 = DataGridView1.CurrentCell.ColumnIndex

        If _currentGridRow = 3 Then
            Dim texto As Char
            Dim txt As TextBox
            texto = e.KeyChar
            txt = sender
            ' And binds tighter than Or, so a dot is accepted only when the text has none yet.
            ' Digits and backspace are always accepted. For example, typing "." into "1.5" is
            ' rejected, while typing "5" is accepted.
            If Char.IsNumber(texto) Or texto = ChrW(Keys.Back) Or texto = "." And Not txt.Text.Contains(".") Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub FormActualizarCompuestos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' F9 saves only while the save button is enabled, since PerformClick runs the same
                ' handler as a mouse click.
                TSSalir.PerformClick()

            Case Keys.F9
                If TSGuardar.Enabled = True Then
                    TSGuardar.PerformClick()
                End If

        End Select
    End Sub

    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        If busqueda1 = False Then
            With mClassBusca1
                If Me.txtArticulo.Text.Length > 0 Then
                    ' Each non-empty change runs a LIKE search on the trimmed name and opens the
                    ' helper's list. Only articles present in active detail rows are offered.
                    .LlenarGrid(cnx.DataTable("select distinct cd.id_articulo as ID,a.NOMBRE,if(a.status=1,'ACTIVO','BAJA') as STATUS from compuestodetalle cd inner join articulo a on (a.id_articulo=cd.id_articulo) where cd.status=1 and a.nombre like '%" & MySqlHelper.EscapeString(Trim(Me.txtArticulo.Text)) & "%';"))
                    .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .m_DataGridView.Focus()
                    .showList()
                Else
                    ' Emptying the text drops the selected ID and the loaded rows.
                    Me.lbIDArticuloCompuesto.Text = ""
                    limpiar()
                End If
            End With
        End If
        busqueda1 = False
    End Sub

    Private Sub FormActualizarCompuestos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Only the last row returned ends up in imglogo. With no rows, imglogo keeps whatever
        ' value it had before.
        For Each row As Object In dt.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo


        ' Both helpers share the same list height, default column and dialog settings. They differ
        ' only in the textbox and grid they attach to and in Forma.
        mClassBusca1 = New BusquedaGrid
        With mClassBusca1
            .Iniciar(txtArticulo, gridBusca1)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 61
        End With


        mClassBusca2 = New BusquedaGrid
        With mClassBusca2
            .Iniciar(txtArticuloReemplazo, gridBusca2)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 0
        End With
    End Sub

    Private Sub txtArticuloReemplazo_TextChanged(sender As Object, e As EventArgs) Handles txtArticuloReemplazo.TextChanged
        If busqueda2 = False Then
            With mClassBusca2
                If Me.txtArticuloReemplazo.Text.Length > 0 Then
                    ' Applies the same exclusion as Button1, so the current article cannot be
                    ' picked as its own replacement.
                    .LlenarGrid(cnx.DataTable("select a.id_articulo as ID,a.NOMBRE,if(a.status=1,'ACTIVO','BAJA') as STATUS from articulo a where a.status=1 and a.id_articulo <> '" & MySqlHelper.EscapeString(Trim(Me.lbIDArticuloCompuesto.Text)) & "' and a.nombre like '%" & MySqlHelper.EscapeString(Trim(Me.txtArticuloReemplazo.Text)) & "%';"))
                    .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .m_DataGridView.Focus()
                    .showList()
                Else
                    Me.lbIDReemplazo.Text = ""

                    ' Clear on an already-empty textbox does not raise TextChanged again, so this
                    ' does not recurse.
                    Me.txtArticuloReemplazo.Clear()
                    Me.lbIDReemplazo.Text = ""
                End If
            End With
        End If
        busqueda2 = False
    End Sub

    Private Sub gridBusca1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles gridBusca1.KeyPress
        Try
            ' Keys typed while the list grid has focus go into the textbox. Each change fires
            ' TextChanged and re-runs the search, so the user can keep refining without moving
            ' focus.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                Me.txtArticulo.Text = Me.txtArticulo.Text + CType(e.KeyChar, String)
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If Me.txtArticulo.Text.Length > 0 Then
                    ' Backspace drops the last character through Mid. The length check avoids
                    ' calling Mid with a length of -1.
                    Me.txtArticulo.Text = Microsoft.VisualBasic.Mid(Me.txtArticulo.Text, 1, Len(Me.txtArticulo.Text) - 1)
                End If
            ElseIf (e.KeyChar = Convert.ToChar(Keys.Space)) Then
                Me.txtArticulo.Text = Me.txtArticulo.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub gridBusca2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles gridBusca2.KeyPress
        Try
            ' This mirrors gridBusca1_KeyPress for the replacement textbox.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                Me.txtArticuloReemplazo.Text = Me.txtArticuloReemplazo.Text + CType(e.KeyChar, String)
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If Me.txtArticuloReemplazo.Text.Length > 0 Then
                    Me.txtArticuloReemplazo.Text = Microsoft.VisualBasic.Mid(Me.txtArticuloReemplazo.Text, 1, Len(Me.txtArticuloReemplazo.Text) - 1)
                End If
            ElseIf (e.KeyChar = Convert.ToChar(Keys.Space)) Then
                Me.txtArticuloReemplazo.Text = Me.txtArticuloReemplazo.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub
End Class
