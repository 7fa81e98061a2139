Imports MySql.Data.MySqlClient
''' <summary>
''' Barcodes (codigobarra) generated between two dates; the ones marked are printed again as
''' labels. ImprimirEtiquetas is also how the lot and master windows print.
''' </summary>
Public Class FormReporteCodigosBarra
    ''' <summary>
    ''' One ClassConexion instance serves both the query and the error log of this form.
    ''' </summary>
    Dim cnx As New ClassConexion

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            ' Both dates go in as the ?p0 and ?p1 parameters and are compared with
            ' DATE(c.fechaalta), so both ends are whole days: a range ending on day 5 includes
            ' codes made late on day 5. An id_tipoetiqueta of 1 shows as INDIVIDUAL, and any other
            ' value shows as MASTER.
            Dim codigos As DataTable = cnx.DataTableParametros("select c.codigo as CODIGO, a.nombre as PRODUCTO, if(c.id_tipoetiqueta = 1, 'INDIVIDUAL', 'MASTER') as TIPO, c.fechaalta as FECHA " &
                "from codigobarra c inner join articulo a on (a.id_articulo = c.id_articulo) where date(c.fechaalta) between ?p0 and ?p1 order by c.fechaalta;", DateInicio.Value.Date, DateFinal.Value.Date)
            ' IMPRIMIR is added to the table after the query and set True on every row, so all
            ' codes start marked and the user unticks the ones not to print.
            codigos.Columns.Add("IMPRIMIR", GetType(Boolean))
            For Each fila As DataRow In codigos.Rows
                fila("IMPRIMIR") = True
            Next
            DataGridCodigos.DataSource = codigos
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try
    End Sub

    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        Dim etiquetas As New List(Of String)
        ' EndEdit commits a checkbox that is still being edited, so the loop below counts the last
        ' click.
        DataGridCodigos.EndEdit()
        For Each fila As DataGridViewRow In DataGridCodigos.Rows
            If fila.Cells("IMPRIMIR").Value = True Then etiquetas.Add(fila.Cells("CODIGO").Value & "|" & fila.Cells("PRODUCTO").Value)
        Next
        ImprimirEtiquetas(etiquetas)
    End Sub

    ''' <summary>
    ''' Prints labels as FormReimpresionCodigos does: the "code|text" items go two to a line into
    ''' etiquetas.txt beside the program, and ImpresionEtiquetas.exe prints that file.
    ''' </summary>
    Public Shared Sub ImprimirEtiquetas(etiquetas As List(Of String))
        Dim lineas As New List(Of String)
        ' With no items, only the warning is shown; no file is written and the program is not
        ' started.
        If etiquetas.Count = 0 Then
            ShowMessage.ShowMsg("NO HAY ETIQUETAS PARA IMPRIMIR. FAVOR DE VERIFICAR", ShowMsgImage.Alert)
            Exit Sub
        End If
        ' The "code|text" items are paired: items "1|x", "2|y" and "3|z" give the lines "1|x|2|y"
        ' and "3|z||". The last line of an odd count ends with two empty fields.
        For i As Integer = 0 To etiquetas.Count - 1 Step 2
            lineas.Add(etiquetas(i) & "|" & If(i + 1 < etiquetas.Count, etiquetas(i + 1), "|"))
        Next
        Try
            ' The file is overwritten on each call.
            IO.File.WriteAllLines(IO.Path.Combine(Application.StartupPath, "etiquetas.txt"), lineas)
            Process.Start(IO.Path.Combine(Application.StartupPath, "ImpresionEtiquetas.exe"))
        Catch ex As Exception
            ' The method is Shared, so it cannot reach the form's cnx and creates its own
            ' connection object for the log.
            Dim cnx As New ClassConexion
            cnx.Log(ex.Message, "FormReporteCodigosBarra", "ImprimirEtiquetas")
            ShowMessage.ShowMsg("No se pudieron imprimir las etiquetas.", ShowMsgImage.Critical)
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
