Imports MySql.Data.MySqlClient
''' <summary>
''' Contents of a master code: the individual codes FormCodigosMaster put in it
''' (codigobarra_detalle), which can be printed again as labels after the master's own.
''' </summary>
Public Class FormReporteMaster
    Dim cnx As New ClassConexion

    ''' <summary>
    ''' Pressing Enter (character 13) in the box runs the search.
    ''' </summary>
    Private Sub txtMaster_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMaster.KeyPress
        If e.KeyChar = ChrW(13) Then Buscar()
    End Sub

    Private Sub Buscar()
        Try
            ' Only a code with id_tipoetiqueta 2 counts as a master. The scanned text is trimmed
            ' before the lookup.
            Dim master As DataTable = cnx.DataTableParametros("select c.id_codigobarra, a.nombre from codigobarra c inner join articulo a on (a.id_articulo = c.id_articulo) where c.codigo = ?p0 and c.id_tipoetiqueta = 2;", Trim(txtMaster.Text))
            ' The grid and label are cleared before the check, so a failed lookup does not leave
            ' the previous master's contents on screen.
            DataGridContenido.DataSource = Nothing
            lblArticulo.Text = ""
            If master.Rows.Count = 0 Then
                ShowMessage.ShowMsg("El código escaneado no existe o no es un código Master", ShowMsgImage.Alert)
                Exit Sub
            End If
            lblArticulo.Text = master.Rows(0)(1)
            ' The left joins keep component codes that have no codigobarra or article row, and
            ' their product shows as empty. Only active detail rows are listed, in the order they
            ' were added.
            DataGridContenido.DataSource = cnx.DataTableParametros("select d.codigobarracompone as CODIGO, ifnull(a.nombre, '') as PRODUCTO, d.fechaalta as FECHA from codigobarra_detalle d " &
                "left join codigobarra c on (c.id_codigobarra = d.id_codigobarracompone) left join articulo a on (a.id_articulo = c.id_articulo) " &
                "where d.id_codigobarra = ?p0 and d.status = 1 order by d.fechaalta;", master.Rows(0)(0))
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Buscar")
        End Try
    End Sub

    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        Dim etiquetas As New List(Of String)
        ' The master's own label goes first, and only when it has contents. A master with no
        ' contents therefore gives an empty list, and ImprimirEtiquetas shows its warning.
        If DataGridContenido.Rows.Count > 0 Then etiquetas.Add(Trim(txtMaster.Text) & "|" & lblArticulo.Text)
        For Each fila As DataGridViewRow In DataGridContenido.Rows
            etiquetas.Add(fila.Cells("CODIGO").Value & "|" & fila.Cells("PRODUCTO").Value)
        Next
        ' The shared method pairs the items two to a line, so the master label shares its line
        ' with the first component.
        FormReporteCodigosBarra.ImprimirEtiquetas(etiquetas)
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
