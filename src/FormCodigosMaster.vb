Imports MySql.Data.MySqlClient

Public Class FormCodigosMaster
    ''' <summary>
    ''' Shared query text. btnBuscar_Click and txtMaster_KeyPress set it before
    ''' BusquedaPrincipalSecundaria or cnx.DataTable reads it. txtUnitario_KeyPress overwrites it
    ''' with the unit-label query, so it has to be set again before each master search.
    ''' </summary>
    Private SQLString As String
    Private cnx As ClassConexion = New ClassConexion
    ''' <summary>
    ''' IDCode, ArticuloUnitario, ArticuloCode and FechaaltaCode keep the values of the last
    ''' accepted unit row. AddGrid reads them, so txtUnitario_KeyPress assigns them before calling
    ''' it.
    ''' </summary>
    Dim IDCode As Integer
    Dim ArticuloUnitario As String
    Dim ArticuloCode As String
    Dim FechaaltaCode As String
    Private funciones As ClassFunciones = New ClassFunciones
    Dim CodigoC As String
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' Lists active master labels (id_tipoetiqueta = 2, status = 1). Column positions 0, 1 and
        ' 4 are passed by number to ClassBusquedas.MuestraArticulo, so reordering this select list
        ' changes what those arguments point at.
        SQLString = "select id_codigobarra, a.nombre, codigo, cb.fechaalta,a.id_articulo from codigobarra cb inner Join articulo a ON cb.id_articulo = a.id_articulo where id_tipoetiqueta = 2 and cb.status = 1"
        BusquedaPrincipalSecundaria()
        ' A filled txtIDArticulo is taken to mean that a master was picked. When it is empty,
        ' focus goes back to txtMaster and nothing else is loaded.
        If txtIDArticulo.Text <> "" Then
            ' lblRango holds how many unit codes this article's master label needs. TSGuardar
            ' refuses to save until the grid has at least that many rows.
            lblRango.Text = cnx.DevolverCAMPO(Me.Name, "select cantidad from rangoetiqueta where id_articulo = " & txtIDArticulo.Text & " and id_tipoetiqueta = 2")
            ' Loads the units already linked to this master. The aliases (id_codigosdebarras,
            ' codigo) match the column names TSGuardar reads. The column order (id, article, code,
            ' date) matches the order AddGrid adds values in.
            Dim df As DataTable = cnx.DataTable("select id_codigobarracompone as id_codigosdebarras,a.nombre as articulo,codigobarracompone as codigo,cbd.fechaalta from codigobarra_detalle cbd inner join codigobarra cb on cbd.id_codigobarra = cb.id_codigobarra inner join articulo a on cb.id_articulo = a.id_articulo where cbd.id_codigobarra = " & lbl_id_codigosdebarras.Text)
            Dim CodigoCB As String = cnx.DevolverCAMPO(Me.Name, "Select codigo From codigobarra where id_codigobarra = " & lbl_id_codigosdebarras.Text)
            ' When no links exist, the grid keeps whatever DataSource or rows it had before.
            If df.Rows.Count > 0 Then
                dgvChild.DataSource = df
            End If
            ' Locks master selection and opens unit scanning. TSGuardar and TSLimpiar reverse
            ' this.
            gpb1.Enabled = False
            Panel1.Enabled = True
            txtUnitario.Focus()
        Else
            txtMaster.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub BusquedaPrincipalSecundaria()
        Dim cod As String = ""
        Try
            ClassBusquedas.MuestraArticulo(cnx.DataTable(SQLString), lbl_id_codigosdebarras, txtMaster, 0, 1, Me, 5, txtIDArticulo, 4)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "BusquedaPrincipalSecundaria")
        End Try
    End Sub

    Private Function TextoSql(ByVal valor As String) As String
        ' Escapes a value for a single-quoted MySQL literal. For example, a\b'c becomes a\\b''c.
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub txtUnitario_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUnitario.KeyPress
        Try
            ' Character 13 is Enter, so each scanned or typed code is handled once, when Enter is
            ' pressed.
            If Asc(e.KeyChar) = 13 Then
                ' The grid is checked first, so a code already in the list is rejected without a
                ' database query.
                If funciones.BuscarTextoGrid(txtUnitario.Text, "codigo", dgvChild) Then
                    PlayBackgroundSoundResource()
                    ShowMessage.ShowMsg("El Código escaneado ya se encuentra en la lista", ShowMsgImage.Alert)
                    txtUnitario.Text = ""
                    txtUnitario.Focus()
                    Exit Sub
                End If
                ' Rejects a code that is already listed in codigobarra_detalle under any master.
                If cnx.devolverRegistro(Me.Name, "select * from codigobarra_detalle where codigobarracompone = '" & TextoSql(txtUnitario.Text) & "'") Then
                    PlayBackgroundSoundResource()
                    ShowMessage.ShowMsg("El código ingresado ya pertenece aún Master", ShowMsgImage.Alert)
                    txtUnitario.Text = ""
                    txtUnitario.Focus()
                    Exit Sub
                End If
                SQLString = "select id_codigobarra, a.nombre, codigo, cb.fechaalta from codigobarra cb inner Join articulo a ON cb.id_articulo = a.id_articulo where id_tipoetiqueta = 1 and cb.status = 1 and codigo = '" & TextoSql(txtUnitario.Text) & "'"
                ' The code must exist as an active unit label (type 1). Master labels and inactive
                ' codes fail here.
                If Not cnx.devolverRegistro(Me.Name, "select * from codigobarra where codigo = '" & TextoSql(txtUnitario.Text) & "' and status = 1 and id_tipoetiqueta = 1") Then
                    PlayBackgroundSoundResource()
                    ShowMessage.ShowMsg("El código escaneado no existe o ya fue utilizado o se refiere a un código Master", ShowMsgImage.Alert)
                    txtUnitario.Text = ""
                    txtUnitario.Focus()
                    Exit Sub
                End If
                Dim df As DataTable = cnx.DataTable(SQLString)
                If df.Rows.Count > 0 Then
                    For Each row As DataRow In df.Rows
                        ' row(1) is the article name. After a master lookup, txtMaster shows the
                        ' article name, so units are matched by name. On a mismatch the method
                        ' exits without clearing txtUnitario.
                        If txtMaster.Text <> row(1) Then
                            PlayBackgroundSoundResource()
                            ShowMessage.ShowMsg("El código ingresado no pertenece a la Familia del Código Master", ShowMsgImage.Alert)
                            Exit Sub
                        Else

                            ' If several rows match, the last one's values are kept.
                            ArticuloCode = row(2)
                            ArticuloUnitario = row(1)
                            IDCode = row(0)
                            FechaaltaCode = row(3)
                        End If
                    Next
                End If
                AddGrid()
                txtUnitario.Text = ""
                txtUnitario.Focus()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtUnitario_KeyPress")
            PlayBackgroundSoundResource()
            ShowMessage.ShowMsg("No se pudo agregar el código escaneado: " & ex.Message, ShowMsgImage.Alert)
        End Try
    End Sub

    Private Sub txtMaster_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMaster.KeyPress
        If Asc(e.KeyChar) = 13 Then
            ' The same master query as btnBuscar_Click, narrowed to the scanned code.
            SQLString = "select id_codigobarra, a.nombre, codigo, cb.fechaalta,a.id_articulo from codigobarra cb inner Join articulo a ON cb.id_articulo = a.id_articulo where id_tipoetiqueta = 2 and cb.status = 1 and codigo = '" & TextoSql(txtMaster.Text) & "'"
            ' txtCodigo keeps the raw scanned code, because txtMaster is replaced below with the
            ' article name.
            txtCodigo.Text = txtMaster.Text
            If Not cnx.devolverRegistro(Me.Name, "select * from codigobarra where codigo = '" & TextoSql(txtMaster.Text) & "' and status = 1 and id_tipoetiqueta = 2") Then
                PlayBackgroundSoundResource()
                ShowMessage.ShowMsg("El código escaneado no existe o ya fue utilizado", ShowMsgImage.Alert)
                txtMaster.Text = ""
                txtMaster.Focus()
                Exit Sub
            End If
            Dim df As DataTable = cnx.DataTable(SQLString)
            If df.Rows.Count > 0 Then

                For Each row As DataRow In df.Rows
                    ' The last row wins. txtMaster now holds the article name that
                    ' txtUnitario_KeyPress compares unit rows against.
                    lbl_id_codigosdebarras.Text = row(0)
                    txtMaster.Text = row(1)
                    txtIDArticulo.Text = row(4)
                Next
            End If
            ' An empty id label means no master row was read. Focus returns to txtMaster.
            If lbl_id_codigosdebarras.Text <> "" Then
                lblRango.Text = cnx.DevolverCAMPO(Me.Name, "select cantidad from rangoetiqueta where id_articulo = " & txtIDArticulo.Text & " and id_tipoetiqueta = 2")
                ' Same existing-links query as in btnBuscar_Click, with the same aliases and
                ' column order that AddGrid and TSGuardar depend on.
                Dim df1 As DataTable = cnx.DataTable("select id_codigobarracompone as id_codigosdebarras,a.nombre as articulo,codigobarracompone as codigo,cbd.fechaalta from codigobarra_detalle cbd inner join codigobarra cb on cbd.id_codigobarra = cb.id_codigobarra inner join articulo a on cb.id_articulo = a.id_articulo where cbd.id_codigobarra = " & lbl_id_codigosdebarras.Text)
                If df1.Rows.Count > 0 Then
                    dgvChild.DataSource = df1
                End If
                gpb1.Enabled = False
                Panel1.Enabled = True
                txtUnitario.Focus()
            Else
                txtMaster.Focus()
                Exit Sub
            End If
            ' This is reached only through the branch above that found a master. It repeats that
            ' branch's range lookup and panel switch.
            lblRango.Text = cnx.DevolverCAMPO(Me.Name, "select cantidad from rangoetiqueta where id_articulo = " & txtIDArticulo.Text & " and id_tipoetiqueta = 2")
            gpb1.Enabled = False
            Panel1.Enabled = True
            txtUnitario.Focus()
        End If
    End Sub
    Sub AddGrid()
        ' The grid is either bound to a DataTable (after existing links were loaded) or unbound. A
        ' bound DataGridView does not accept Rows.Add, so rows go into the DataTable in that case.
        ' Values follow the order id, article, code, date.
        Dim dt As DataTable = TryCast(dgvChild.DataSource, DataTable)
        If dt IsNot Nothing Then
            dt.Rows.Add(IDCode, ArticuloUnitario, ArticuloCode, FechaaltaCode)
        Else
            dgvChild.Rows.Add(IDCode, ArticuloUnitario, ArticuloCode, FechaaltaCode)
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Dispose()
        Me.Close()
    End Sub
    Sub PlayBackgroundSoundResource()
        ' Plays in the background, so the alert message appears without waiting for the sound to
        ' finish.
        My.Computer.Audio.Play(My.Resources.Alarma,
            AudioPlayMode.Background)
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        ' Saving needs both a master id and its required quantity.
        If lbl_id_codigosdebarras.Text = "" OrElse lblRango.Text = "" Then
            ShowMessage.ShowMsg("No se ha seleccionado ningún Master", ShowMsgImage.Alert)
            Exit Sub
        ElseIf dgvChild.Rows.Count < lblRango.Text Then
            ShowMessage.ShowMsg("La cantidad de la etiqueta Master aún no se completa", ShowMsgImage.Alert)
            Exit Sub
        ElseIf cnx.devolverRegistro(Me.Name, "select * from codigobarra_detalle where id_codigobarra = " & lbl_id_codigosdebarras.Text) Then
            If dgvChild.Rows.Count > 0 Then
                For i = 0 To dgvChild.Rows.Count - 1
                    Try
                        ' fechaalta = fechaalta keeps the original creation date, and only
                        ' actualizacion is refreshed.
                        If cnx.manipuladorDatos("update codigobarra_detalle set id_codigobarracompone = " & dgvChild.Rows(i).Cells("id_codigosdebarras").Value & ",id_codigobarra = " & lbl_id_codigosdebarras.Text & ",codigobarracompone = '" & TextoSql(Convert.ToString(dgvChild.Rows(i).Cells("codigo").Value)) & "',fechaalta = fechaalta,actualizacion = now(),status = 1 where id_codigobarra = " & lbl_id_codigosdebarras.Text & " and id_codigobarracompone = " & dgvChild.Rows(i).Cells("id_codigosdebarras").Value, False) = 0 Then
                            cnx.manipuladorDatos("insert into codigobarra_detalle(id_sucursal,id_codigobarracompone,id_codigobarra,codigobarracompone,fechaalta,actualizacion,status) VALUES (" & IDSucursal & "," & dgvChild.Rows(i).Cells("id_codigosdebarras").Value & "," & lbl_id_codigosdebarras.Text & ",'" & TextoSql(Convert.ToString(dgvChild.Rows(i).Cells("codigo").Value)) & "'," & "now(),now(),1)", False)
                        End If
                    Catch ex As Exception
                        cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
                        ShowMessage.ShowMsg("No se pudo guardar la información: " & ex.Message, ShowMsgImage.Alert)
                        ' The loop stops at the first failure. Rows written before it stay saved,
                        ' and the form is not reset.
                        Exit Sub
                    End Try
                Next
            Else
                ShowMessage.ShowMsg("No se ha registrado ningún código", ShowMsgImage.Alert)
                Exit Sub
            End If
            ' The bound grid is emptied by unbinding. The unbound grid is emptied with Rows.Clear
            ' instead.
            dgvChild.DataSource = Nothing
        Else
            If dgvChild.Rows.Count > 0 Then
                For i = 0 To dgvChild.Rows.Count - 1
                    Try
                        ' A master with no details gets every grid row inserted, with now() as
                        ' both its creation and update time.
                        cnx.manipuladorDatos("insert into codigobarra_detalle(id_sucursal,id_codigobarracompone,id_codigobarra,codigobarracompone,fechaalta,actualizacion,status) VALUES (" & IDSucursal & "," & dgvChild.Rows(i).Cells("id_codigosdebarras").Value & "," & lbl_id_codigosdebarras.Text & ",'" & TextoSql(Convert.ToString(dgvChild.Rows(i).Cells("codigo").Value)) & "'," & "now(),now(),1)", False)
                    Catch ex As Exception
                        cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
                        ShowMessage.ShowMsg("No se pudo guardar la información: " & ex.Message, ShowMsgImage.Alert)
                        Exit Sub
                    End Try
                Next
            Else
                ShowMessage.ShowMsg("No se ha registrado ningún código", ShowMsgImage.Alert)
                Exit Sub
            End If
            dgvChild.Rows.Clear()
        End If
        ' Resets the form to master entry. Unlike TSLimpiar, this leaves txtIDArticulo and
        ' txtCodigo as they are.
        Panel1.Enabled = False
        gpb1.Enabled = True
        txtMaster.Text = ""
        lbl_id_codigosdebarras.Text = ""
        lblRango.Text = ""
        txtMaster.Focus()
        ShowMessage.ShowMsg("Información Guardada Correctamente", ShowMsgImage.Info)
    End Sub

    Private Sub FormCodigosMaster_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        Me.Close()
    End Sub
    Private Sub dgvChild_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvChild.KeyDown
        ' Delete removes the selected unit from the list after the user confirms.
        If e.KeyCode = Keys.Delete Then
            EliminarArticuloGrid()
        End If
    End Sub
    Private Sub EliminarArticuloGrid()
        Try
            If ShowMessage.ShowMsg("Se quitará este código de la lista", "¿Desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                ' This changes only the grid. TSGuardar only updates or inserts, so a code already
                ' stored under the master stays linked after it is removed here. With no current
                ' row, the error is caught and logged.
                dgvChild.Rows.RemoveAt(dgvChild.CurrentRow.Index)
                txtUnitario.Text = ""
                txtUnitario.Focus()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "EliminarArticuloGrid")
        End Try
    End Sub

    Private Sub TSLimpiar_Click(sender As Object, e As EventArgs) Handles TSLimpiar.Click
        ' Unbinding comes first because Rows.Clear throws on a bound grid. The Rows.Clear that
        ' follows then empties an unbound grid.
        dgvChild.DataSource = Nothing
        dgvChild.Rows.Clear()
        lbl_id_codigosdebarras.Text = ""
        lblRango.Text = ""
        gpb1.Enabled = True
        txtCodigo.Clear()
        txtUnitario.Clear()
        txtMaster.Clear()
        txtIDArticulo.Clear()
        txtMaster.Focus()
    End Sub
End Class
