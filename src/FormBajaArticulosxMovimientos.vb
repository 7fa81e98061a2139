''' <summary>
''' Lists active articles of article type 1 together with how many active inventory movements each
''' has, the branches those movements belong to and the latest movement date, then lets the user
''' retire the checked articles. TSGenerar_Click builds optional SQL filters from the four
''' checkboxes and runs one summary query per article to fill the grid. TSBaja_Click needs at least
''' one checked row; it shows panelCancelar and locks the rest of the form through
''' desbloquearBotones(False). btnCancelar_Click then asks for a reason and a confirmation, sets the
''' status of the article and its inventory rows to 0, writes an audit entry and resets the form
''' through limpiar. The cnx and funciones fields are shared by every handler for queries, updates,
''' logging and grid utilities.
''' </summary>
Public Class FormBajaArticulosxMovimientos
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim inventario As New ClassInventario

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormBajaArticulosxMovimientos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape has two roles: while the reason panel is open it closes the panel and unlocks the
        ' form, otherwise it acts as the Exit button. Both Escape and F1 act only when their
        ' toolbar button is enabled, so they do nothing while desbloquearBotones(False) has locked
        ' the toolbar.
        Select Case e.KeyCode
            Case Keys.Escape
                If panelCancelar.Visible = True Then
                    txtMovimiento.Clear()
                    desbloquearBotones(True)
                Else
                    If TSSalir.Enabled = True Then TSSalir.PerformClick()
                End If
            Case Keys.F1
                If TSGenerar.Enabled = True Then TSGenerar.PerformClick()
        End Select
    End Sub

    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        ' An empty grid is skipped so no export is attempted.
        If DataGridView1.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridView1, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub txtMovimiento_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMovimiento.KeyPress
        ' TSGenerar_Click later converts this text with CInt, so each keystroke first passes
        ' through the two funciones helpers.
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub checkArticulo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkArticulo.CheckedChanged
        ' Each filter checkbox clears its inputs in both directions, so a value left from an
        ' earlier search never carries into the next query. Clearing lbIdArticulo matters because
        ' TSGenerar_Click reads the id from that label and raises an alert while it is blank.
        If checkArticulo.Checked = True Then
            txtArticulo.Clear()
            txtArticulo.Enabled = True
            lbIdArticulo.Text = ""
            btnBuscar.Enabled = True
            btnNuevo.Enabled = True
            txtArticulo.Focus()
        Else
            txtArticulo.Clear()
            txtArticulo.Enabled = False
            lbIdArticulo.Text = ""
            btnBuscar.Enabled = False
            btnNuevo.Enabled = False
        End If
    End Sub

    Private Sub checkFecha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkFecha.CheckedChanged
        ' Both dates go back to today on every toggle, whichever way the box is switched.
        If checkFecha.Checked = True Then
            date1.Value = Now.Date
            date2.Value = Now.Date
            date1.Enabled = True
            date2.Enabled = True
            date1.Focus()
        Else
            date1.Value = Now.Date
            date2.Value = Now.Date
            date1.Enabled = False
            date2.Enabled = False
        End If
    End Sub

    Private Sub checkMovimiento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkMovimiento.CheckedChanged
        If checkMovimiento.Checked = True Then
            txtMovimiento.Clear()
            txtMovimiento.Enabled = True
            txtMovimiento.Focus()
        Else
            txtMovimiento.Clear()
            txtMovimiento.Enabled = False
        End If
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        ' Clearing the id label removes the chosen article, so another one has to be picked
        ' through btnBuscar.
        lbIdArticulo.Text = ""
        txtArticulo.Text = ""
    End Sub

    Private Sub TSGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGenerar.Click
        ' Each enabled filter becomes a SQL fragment that starts with " and ", so it can be
        ' appended directly after the fixed WHERE conditions.
        Dim dt As New DataTable("articulos")

        Dim rowItm As DataRow
        Try
            Dim tab As MySql.Data.MySqlClient.MySqlDataReader
            Dim articulo As String = ""
            Dim fecha As String = ""
            Dim movimientos As String = ""
            Dim linea As String = ""

            '------------------------------------------- BÚSQUEDA POR ARTÍCULO ----------------------------------------------
            dt.Rows.Clear()
            DataGridView1.Rows.Clear()

            If checkArticulo.Checked Then
                ' If the article filter is on but no article has been picked, the method stops
                ' before any query runs.
                If Trim(lbIdArticulo.Text).Length > 0 Then

                    articulo = " and id_articulo='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(lbIdArticulo.Text) & "' "

                Else

                    ShowMessage.ShowMsg("ESPECIFICA EL ARTÍCULO QUE DESEAS BUSCAR, POR FAVOR", ShowMsgImage.Alert)
                    txtArticulo.Focus()
                    Exit Sub

                End If
            End If

            '------------------------------------------- BÚSQUEDA POR FECHAS ----------------------------------------------
            If checkFecha.Checked Then

                ' This fragment is used only in the per-article movement query, not in the article
                ' list.
                fecha = " and i.fechaalta between '" & funciones.ConvertirFechaaMysql(date1.Value) & "' and '" & funciones.ConvertirFechaaMysql(date2.Value) & "' "

            End If

            '------------------------------------------- BÚSQUEDA POR MOVIMIENTOS ----------------------------------------------
            If checkMovimiento.Checked Then

                ' The text acts as an upper limit on the movement count. For example, 0 keeps only
                ' articles with no counted movements, and 5 keeps articles with 0 to 5.
                movimientos = Trim(txtMovimiento.Text)

            End If
            '------------------------------------------- BÚSQUEDA POR LÍNEAS ----------------------------------------------
            If checkLinea.Checked Then

                linea = " AND ID_LINEA='" & cmbLineas.SelectedValue & "' "

            End If


            ' The first half of the UNION returns sale articles that are not composite, and the
            ' second returns non-sale articles whatever their compuesto value. The article and
            ' line fragments are placed in both halves so the two halves are filtered the same
            ' way. The combined result is sorted by name.
            dt = cnx.DataTable("select id_articulo,nombre,venta from articulo where status=1 and venta=1 and compuesto=0 and ID_TIPOARTICULO=1 " & articulo & linea & "union select id_articulo,nombre,venta from articulo where status=1 and venta=0 and ID_TIPOARTICULO=1 " & articulo & linea & "order by nombre;")
            For Each rowItm In dt.Rows
                ' This runs one query per article. Its aggregates have no GROUP BY, so each query
                ' yields a single summary row; the id and name shown come from the article itself, since an article
                ' without movements gives NULL there. The date filter limits which movements are counted
                ' and dated, not which articles are listed.
                tab = cnx.consulta("select a.id_articulo,a.nombre,group_concat(distinct s.nombre), count(i.id_inventariomovimientodetalle) as movimientos, max(i.fechaalta) from inventariomovimientodetalle i inner join articulo a on (a.id_articulo=i.id_articulo) inner join sucursal s on (s.id_sucursal=i.id_sucursal) where i.status=1 and a.id_articulo='" & rowItm(0) & "' " & fecha & ";")
                ' Grid columns are filled in this order: check flag starting at 0, id, name,
                ' concatenated branch names, movement count, and latest movement date.
                If tab.HasRows Then
                    Do While tab.Read

                        If Trim(movimientos).Length > 0 Then

                            ' Example: with a limit of 3, an article whose count is 2 is added and
                            ' one whose count is 7 is skipped.
                            If CInt(tab.GetValue(3)) <= CInt(movimientos) Then
                                DataGridView1.Rows.Add(0, rowItm(0), rowItm(1), tab.GetValue(2), tab.GetValue(3), tab.GetValue(4))
                            End If

                        Else

                            DataGridView1.Rows.Add(0, rowItm(0), rowItm(1), tab.GetValue(2), tab.GetValue(3), tab.GetValue(4))

                        End If

                    Loop
                End If
                ' The reader is closed and the connection released after each article, before the
                ' next article's query is run.
                tab.Close()
                cnx.Desconectar()
            Next
            funciones.AlternarColoresGrid(DataGridView1)

        Catch ex As Exception
            ' Errors are only logged, with no message to the user, so the grid can stay partly
            ' filled.
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub FormBajaArticulosxMovimientos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable

        ' Each active image row overwrites imglogo, so the last row read becomes the logo.
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In dt.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo

        '--------------------------------------------------- LLENADO DE COMBO-----------------------------------------------------------
        cnx.LlenarCombo("SELECT ID_LINEA,LINEA FROM LINEA WHERE STATUS=1 ORDER BY LINEA;", cmbLineas, "LINEA", "ID_LINEA")
        cmbLineas.SelectedValue = 0
    End Sub

    Private Sub checkLinea_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkLinea.CheckedChanged
        If checkLinea.Checked = True Then
            cmbLineas.SelectedValue = 0
            cmbLineas.Enabled = True
            cmbLineas.Focus()
        Else
            cmbLineas.SelectedValue = 0
            cmbLineas.Enabled = False
        End If
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        ' The article picker uses the same unfiltered base list as TSGenerar_Click. The chosen
        ' article reaches the search through lbIdArticulo and txtArticulo.
        ClassBusquedas.MuestraArticulo(cnx.DataTable("select id_articulo,nombre,venta from articulo where status=1 and venta=1 and compuesto=0 and ID_TIPOARTICULO=1 union select id_articulo,nombre,venta from articulo where status=1 and venta=0 and ID_TIPOARTICULO=1 order by nombre;"), lbIdArticulo, txtArticulo, 0, 1, Me, 5, Nothing, 0)
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' Clicks on the header row are ignored.
            If e.RowIndex = -1 Then Exit Sub

            If e.ColumnIndex = 0 Then

                Dim Fila As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
                Dim celda As DataGridViewCheckBoxCell = TryCast(Fila.Cells(e.ColumnIndex), DataGridViewCheckBoxCell)

                ' The check cell is toggled by hand between 1 and 0, the same values TSBaja_Click
                ' and btnCancelar_Click compare against.
                If DataGridView1(0, DataGridView1.CurrentRow.Index).Value = 1 Then
                    DataGridView1(0, DataGridView1.CurrentRow.Index).Value = 0
                Else
                    DataGridView1(0, DataGridView1.CurrentRow.Index).Value = 1
                End If

            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "DataGridView1_CellClick()")
        End Try
    End Sub

    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        ' Committing right away stores the checkbox change in the cell at once, instead of leaving
        ' it pending until the cell loses focus.
        If DataGridView1.IsCurrentCellDirty Then
            DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub TSBaja_Click(sender As System.Object, e As System.EventArgs) Handles TSBaja.Click
        Dim activado As Boolean = False
        Try
            If DataGridView1.Rows.Count > 0 Then


                ' Every row is scanned, so a single checked row is enough to open the panel. An
                ' empty grid does nothing and shows no message.
                For Each r In DataGridView1.Rows
                    If r.cells("check").value = 1 Then
                        activado = True
                    End If
                Next


                If activado = True Then
                    ' The reason panel is centred and shown, while the toolbar, the filters and
                    ' the grid are disabled until the user either confirms or presses Escape.
                    funciones.Centrar(panelCancelar)
                    desbloquearBotones(False)
                    txtMotivo.Focus()
                Else
                    ShowMessage.ShowMsg("NO SE HA SELECCIONADO NINGÚN REGISTRO", ShowMsgImage.Alert)
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSBaja_Click")
        End Try
    End Sub

    Private Sub btnCancelar_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelar.Click
        Try
            ' A blank or whitespace-only reason blocks the operation before the confirmation
            ' prompt appears.
            If Trim(txtMotivo.Text).Length = 0 Then
                ShowMessage.ShowMsg("ES NECESARIO ESPECIFICAR EL " & vbNewLine & "MOTIVO DE CANCELACIÓN, POR FAVOR.", ShowMsgImage.Alert)
                txtMotivo.Focus()
                Exit Sub
            End If
            ' Answering No leaves the panel open and the form locked, so the user can edit the
            ' reason or press Escape.
            If ShowMessage.ShowMsg("TODOS LOS ARTÍCULOS SELECCIONADOS " & vbNewLine & "SERÁN DADOS DE BAJA." & vbNewLine & "¿DESEA CONTINUAR?", "", ShowMsgButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

                For Each rw In DataGridView1.Rows
                    If rw.cells("check").value = 1 Then
                        ' Both the article and its inventory rows get status 0, so the article no
                        ' longer appears in the status=1 queries used on this form.
                        cnx.manipuladorDatos("update articulo set status=0 where id_articulo='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(rw.cells("id_articulo").value)) & "'; ", False)
                        cnx.manipuladorDatos("update inventario set status=0 where id_articulo='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(rw.cells("id_articulo").value)) & "'; ", False)
                        ' One audit entry is written per retired article, recording its grid name
                        ' and the trimmed, upper-cased reason.
                        cnx.auditoriaSystem(Me.Name, "ADMINISTRATIVO", "BAJA ARTÍCULO: " & rw.cells("nombre").VALUE & ", MOTIVO: " & Trim(txtMotivo.Text).ToUpper)
                    End If
                Next

                desbloquearBotones(True)

                ' The grid is cleared after the updates, so a new search is needed to see the
                ' remaining articles.
                Call limpiar()

            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "TSBaja_Click()")
        End Try
    End Sub

    Private Sub FormBajaArticulosxMovimientos_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' This gives the starting state: panel hidden, reason empty, every filter off and the grid
        ' empty.
        Call limpiar()
    End Sub

    Private Sub limpiar()
        panelCancelar.Visible = False
        txtMotivo.Clear()
        ' Unchecking a box that was checked runs its CheckedChanged handler, which also clears and
        ' disables that filter's inputs.
        checkArticulo.Checked = False
        checkFecha.Checked = False
        checkLinea.Checked = False
        checkMovimiento.Checked = False
        DataGridView1.Rows.Clear()
    End Sub

    ''' <summary>
    ''' The panel is always shown when the other controls are disabled and hidden when they are
    ''' enabled. Passing True therefore unlocks the form and closes the reason panel, and passing
    ''' False does the reverse.
    ''' </summary>
    Private Sub desbloquearBotones(ByVal bloquear As Boolean)
        TSGenerar.Enabled = bloquear
        TSBaja.Enabled = bloquear
        TSExcel.Enabled = bloquear
        TSSalir.Enabled = bloquear

        GroupBox1.Enabled = bloquear
        DataGridView1.Enabled = bloquear

        If bloquear = True Then
            panelCancelar.Visible = False
        Else
            panelCancelar.Visible = True
        End If
    End Sub
End Class
