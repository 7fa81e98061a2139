' Lists the delivery routes opened on a chosen date and shows per-stop detail for one of them. On
' load the form sets the logo and stripes the grid rows. Buscar fills DataGridRuta from a query
' joining each route with the user who accepted it. Double-clicking a row takes its first-column
' route ID, fills DataDetalles with that route's stops and shows PanelDetalles, which btnCerrar
' hides again. Each query's reader is closed before cnx.Desconectar is called.
Imports MySql.Data.MySqlClient

Public Class FormReporteReparto
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Buscar()
    End Sub

    Private Sub FormReporteReparto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dthImagen As New DataTable
        dthImagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' When several images have status 1, the loop keeps the last one; when none do, imglogo
        ' keeps whatever value it already had.
        For Each item As Object In dthImagen.Rows
            imglogo = funciones.Bytes_Imagen(item(0))
        Next
        PictureBox2.Image = imglogo

        With DataGridRuta
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With

    End Sub

    Private Sub Buscar()
        Dim dia1 As String = ""
        
        ' Clearing first keeps repeated searches from appending onto earlier results.
        DataGridRuta.Rows.Clear()
        
        ' Only the calendar day is compared, because the query applies date() to fechaalta, so any
        ' time of day on that date matches.
        dia1 = funciones.ConvertirFechaaMysql(DateFecha.Value)

        ' Column order must match the grid's columns 0 to 7. The subquery gathers the route's
        ' branch names into one comma-separated cell. The user is matched on both its ID and its
        ' branch. For example, fechaalta 10:00 and fechallegada 10:45 give "45 min.".
        Dim sdr As MySqlDataReader = cnx.consulta(" select R.ID_RUTA,U.ID_USUARIO,U.ID_SUCURSAL,concat(nombre,' ',apellido) as repartidor, " & _
                                                  " (select group_concat(nombre) from sucursal s inner join rutadetalle rd on (rd.id_sucursal = s.id_sucursal) where ID_RUTA=r.ID_RUTA and rd.id_rutasucursal=r.id_rutasucursal) as sucursales, " & _
                                                  " R.FECHAALTA,R.FECHALLEGADA, CONCAT(/*round((*/TIMESTAMPDIFF(MINUTE,R.fechaalta,R.fechallegada)/*/60),2)*/,' ','min.') as diferencia " & _
                                                  " from ruta r inner join usuario u on (r.id_usuarioacepta = u.id_usuario and r.id_usuarioaceptasucursal = u.id_sucursal)  " & _
                                                  " where date(r.fechaalta) = '" & dia1 & "' /*AND R.STATUS=2*/;")

        ' With no rows the grid is simply left empty.
        If sdr.HasRows = True Then
            While sdr.Read
                DataGridRuta.Rows.Add(
                                        sdr.GetValue(0),
                                        sdr.GetValue(1),
                                        sdr.GetValue(2),
                                        sdr.GetValue(3),
                                        sdr.GetValue(4),
                                        sdr.GetValue(5),
                                        sdr.GetValue(6),
                                        sdr.GetValue(7)
                                     )
            End While
        End If
        sdr.Close()
        cnx.Desconectar()

    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        PanelDetalles.Visible = False
    End Sub

    Private Sub DataGridRuta_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridRuta.CellDoubleClick
        If DataGridRuta.CurrentRow Is Nothing Then Exit Sub
        ' Column 0 holds ID_RUTA as loaded by Buscar, and it is used to select this route's stops.
        Dim row As Integer = DataGridRuta(0, DataGridRuta.CurrentRow.Index).Value
        DataDetalles.Rows.Clear()
        lblRuta.Text = ""
        lblRepartidor.Text = ""
        Try
            ' Stops are sorted by arrival time. A missing arrival or departure shows as text, and
            ' if either is missing the difference becomes an empty string.
            Dim sdr As MySqlDataReader = cnx.consulta(" select nombre, ifnull(fechallegada,'SIN LLEGADA') AS LLEGADA, ifnull(fechasalida,'SIN SALIDA') AS SALIDA, " & _
                                                      " IFNULL(CONCAT(/*round((*/TIMESTAMPDIFF(MINUTE,rd.fechallegada,rd.fechasalida)/*/60),2)*/,' ','min.'),'') as diferencia " & _
                                                      " from rutadetalle rd inner join sucursal s on (rd.id_sucursal = s.id_sucursal)" & _
                                                      " WHERE rd.id_ruta = " & row & " order by rd.fechallegada asc ;  ")

            If sdr.HasRows = True Then
                While sdr.Read
                    DataDetalles.Rows.Add(
                                            sdr.GetValue(0),
                                            sdr.GetValue(1),
                                            sdr.GetValue(2),
                                            sdr.GetValue(3)
                                         )
                End While
            End If
            sdr.Close()
            cnx.Desconectar()
            ' Labels and the panel are updated only after the query succeeds; if an exception
            ' occurs, the panel stays hidden and the labels stay blank.
            lblRuta.Text = "Ruta: " & DataGridRuta(0, DataGridRuta.CurrentRow.Index).Value
            lblRepartidor.Text = "Repartidor: " & DataGridRuta(3, DataGridRuta.CurrentRow.Index).Value
            PanelDetalles.Visible = True

        Catch ex As MySqlException
            ' Both handlers log the message under the form name with the same method label.
            cnx.Log(ex.Message, Me.Name, "DataGridRuta_CellContentDoubleClick")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridRuta_CellContentDoubleClick")
        End Try
    End Sub
End Class
