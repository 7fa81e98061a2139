''' <summary>
''' A Windows form that reports, per article, the total quantity moved out of one chosen area under
''' inventory movement type 10 within a date range, with a cost column taken from the latest
''' purchase price. When the form is shown it fills the area list and attaches a search grid to the
''' article text box. Typing there runs DataTableArticulos and shows the matches. TSGenerar builds
''' and runs the report query, optionally filtered to the article id held in lbl_idArticulo. The
''' result can then be exported to Excel.
''' </summary>
Public Class FormReporteMermaArea

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' When True, the next text change in txtArticulo skips the article search;
    ''' txtArticulo_TextChanged resets it to False on every change, so it suppresses exactly one
    ''' search.
    ''' </summary>
    Public BusquedaArt As Boolean = False
    Private WithEvents mClassArticulo As BusquedaGrid

    Private Sub FormReporteMermaArea_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The union adds a placeholder row with id 0 ahead of the real areas (venta=0, status=1);
        ' the article search treats SelectedIndex 0 as no area chosen.
        cnx.LlenarCombo("select 0 as id_sucursal,'SELECCIONE UN ÁREA' as nombre from sucursal union select id_sucursal,nombre from sucursal where venta=0 and status=1;", ComboArea, "nombre", "id_sucursal")
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 76
        End With
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Dim cad As String = ""
        ' The date check runs before the article check, so only one message appears per click.
        If DateInicio.Value > DateFinal.Value Then
            ShowMessage.ShowMsg("La fecha de Inicio no puede ser mayor a la final")
        ElseIf chkArticulo.Checked = True And lbl_idArticulo.Text = "" Then
            ShowMessage.ShowMsg("Es necesario capturar un articulo o desmarcar la casilla ""Articulo""")
        Else
            If chkArticulo.Checked = True And lbl_idArticulo.Text <> "" Then
                ' The article filter is spliced into the WHERE clause only when the box is checked
                ' and an id has been captured; otherwise every article of the area is grouped.
                cad = "and imd.id_articulo = " & lbl_idArticulo.Text & " "
            End If

            Try
                Dim tabla As DataTable
                ' COSTO multiplies the newest active purchase price dated on or before the end
                ' date by the article's summed quantity, e.g. price 12.5 and total 4 gives 50;
                ' with no such price row it comes back NULL. Grouping by imd.id_articulo yields
                ' one row per article.
                Dim consulta As String = "select a.nombre as ARTICULO, sum(imd.cantidad) as CANTIDAD,u.UNIDAD,  " & _
                                         "(SELECT (PRECIOUNITARIO * sum(imd.cantidad)) FROM compraprecioarticulo WHERE date(fechaalta) <= '" & funciones.ConvertirFechaaMysql(DateFinal.Value) & "' and status = 1 AND id_articulo = imd.id_articulo " & _
                                         "ORDER BY fechaalta DESC LIMIT 1) AS COSTO " & _
                                         "from " & _
                                         "inventariomovimiento im " & _
                                         "inner Join " & _
                                         "inventariomovimientodetalle imd ON im.id_inventariomovimiento = imd.id_inventariomovimiento " & _
                                         "and im.id_sucursal = imd.id_sucursal " & _
                                         "inner Join " & _
                                         "articulo a ON imd.id_articulo = a.id_articulo " & _
                                         "inner join Unidad u on a.id_unidad = u.id_unidad " & _
                                         "where " & _
                                         "ID_TIPOMOVIMIENTOINVENTARIO = 10 " & _
                                         "and im.id_sucursal = " & ComboArea.SelectedValue & " " & _
                                         "and im.status = 1 " & _
                                         "and imd.status = 1 " & _
                                         cad & _
                                         "and date(im.fechaalta) between '" & funciones.ConvertirFechaaMysql(DateInicio.Value) & "' and '" & funciones.ConvertirFechaaMysql(DateFinal.Value) & "' " & _
                                         "group by imd.id_articulo;;"

                tabla = cnx.DataTable(consulta)
                dgvMerma.DataSource = tabla
                ' Colors are applied after binding because the rows only exist once DataSource is
                ' set.
                AlternarColores()
            Catch ex As Exception
                cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
                ' Clearing the grid keeps an earlier result from being mistaken for this failed
                ' run.
                dgvMerma.DataSource = Nothing
                ShowMessage.ShowMsg("No se pudo generar el reporte.", ShowMsgImage.Alert)
            End Try
        End If
    End Sub

    Private Sub AlternarColores()
        If dgvMerma.Rows.Count > 0 Then 'para que tenga palabras se ejecute y si no nada
            For i = 0 To dgvMerma.Rows.Count - 1

                ' Even rows are light blue and odd rows light yellow, so row 0 is blue and row 1
                ' yellow.
                If i Mod 2 = 0 Then
                    dgvMerma.Rows(i).DefaultCellStyle.BackColor = Color.LightBlue
                Else
                    dgvMerma.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
                End If
            Next
        End If
    End Sub


    Private Sub chkArticulo_CheckedChanged(sender As Object, e As EventArgs) Handles chkArticulo.CheckedChanged
        If chkArticulo.Checked Then
            ' Unchecking only disables the box; lbl_idArticulo keeps any id captured earlier.
            txtArticulo.Enabled = True
        Else
            txtArticulo.Enabled = False
        End If
    End Sub


    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try

            ' Keys typed while the result grid has focus are copied into txtArticulo, which fires
            ' TextChanged and refreshes the search.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticulo.Text = txtArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtArticulo.Text.Length > 0 Then
                    ' Drops the last character, e.g. "abc" becomes "ab"; an empty box is left
                    ' alone.
                    txtArticulo.Text = Mid(txtArticulo.Text, 1, Len(txtArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtArticulo.Text = txtArticulo.Text & " "
            Else
                'ignore key
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        Try
            With mClassArticulo
                ' Requires an area first because the search query filters inventory by
                ' ComboArea.SelectedValue. Clearing the text re-enters this handler with empty
                ' text, which is why the message is guarded by the non-empty check.
                If ComboArea.SelectedIndex <= 0 Then ' Si no ha seleccionado el sucursal a la que hará la venta ...
                    If txtArticulo.Text <> "" Then ' Asegura que si no ha seleccionado contenga algo antes de mostrar el mensaje
                        ShowMessage.ShowMsg("Seleccione la sucursal a la que se hará la venta interna. Por favor.", ShowMsgImage.Alert)
                        txtArticulo.Text = "" ' Borra el mensaje del cuadro de texto Nombre Articulo
                        ComboArea.Focus() ' Entra al objeto combo de Sucursal
                    End If
                Else
                    If BusquedaArt = False Then
                        If txtArticulo.Text.Length > 0 Then
                            ' Passing True filters articles by the typed text.
                            .LlenarGrid(DataTableArticulos(True))
                            .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                            .m_DataGridView.Focus()
                            .showList()
                        Else
                            ' Emptying the box forgets the captured article id.
                            lbl_idArticulo.Text = ""
                        End If
                    End If
                End If
                BusquedaArt = False
            End With
        Catch m As MySql.Data.MySqlClient.MySqlException
            cnx.Log(m.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    Private Function DataTableArticulos(Optional Filtrar As Boolean = False) As DataTable
        Dim dt As New DataTable
        Dim cad As String
        Dim consulta As String = ""

        Try
            Dim tabla As DataTable
            ' Backslashes and single quotes are doubled before going inside the LIKE pattern, e.g.
            ' a'b becomes like '%a''b%'.
            If Filtrar Then cad = " and a.nombre like '%" + txtArticulo.Text.Replace("\", "\\").Replace("'", "''") + "%'" Else cad = ""

            ' Only articles with an active inventory row in the selected area are listed, newest
            ' id first.
            consulta = "SELECT i.id_articulo, a.nombre,a.clave FROM inventario i " & _
                       "INNER JOIN articulo a ON (i.id_articulo=a.id_articulo) " & _
                       "WHERE i.id_sucursal='" & ComboArea.SelectedValue & "' AND i.status=1 " & _
                       cad & _
                       " ORDER BY i.id_articulo DESC"

            tabla = cnx.DataTable(consulta)
            Return tabla
        Catch m As MySql.Data.MySqlClient.MySqlException
            ' A MySQL error is logged with the query text and an empty table is returned. Other
            ' exceptions reach the caller's handler.
            cnx.Log(m.Message, Me.Name, "DataTableArticulos.. CONSULTA: " & consulta) : Return dt
        End Try
    End Function

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Export runs only when the report has rows; the title carries the area's displayed name.
        If dgvMerma.Rows.Count > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, dgvMerma, lblPorcentaje, "Reporte de Merma " & ComboArea.Text, True, True)
        End If
    End Sub

End Class
