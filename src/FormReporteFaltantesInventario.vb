' Lists inventory shortages per employee between two chosen dates in a grid, with a closing total
' row, and can export that grid to Excel. The search button converts both pickers with
' funciones.ConvertirFechaaMysql and passes them to generarConcentrado, which queries, fills and
' colors the grid. Load sets the logo and caps both date pickers.
Imports CrystalDecisions.CrystalReports.Engine
Public Class FormReporteFaltantesInventario
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click

        generarConcentrado(funciones.ConvertirFechaaMysql(fecha1.Value), funciones.ConvertirFechaaMysql(fecha2.Value))
    End Sub


    Private Sub generarConcentrado(ByVal date1 As String, ByVal date2 As String)
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader
        Dim totalFaltantes As Decimal = 0
        Try
            gridFaltantes.Rows.Clear()
            ' Keeps only active, unpaid, non-surplus rows of shortage type 2. It groups by user id
            ' plus user branch, so one person with shortages from two branches gives two rows.
            ' Branch names and types are comma-joined distinct values. Two records of 3 and 5 for
            ' the same pair become one row with CANTIDAD 8.
            dr = cnx.consulta("select concat(u.nombre,' ',ifnull(u.apellido,'')) as NOMBRE,group_concat(distinct s.nombre) as SUCURSAL,sum(cantidad) CANTIDAD, group_concat( distinct case f.tipofaltante when 1 then 'CAJA' when 2 then 'INVENTARIO' when 3 then 'DEPOSITO' end) as TIPOFALTANTE  from faltante f inner join usuario u on (u.id_usuario=f.id_usuario and u.id_sucursal=f.ID_USUARIOSUCURSAL) inner join sucursal s on (s.id_sucursal=f.id_sucursalfaltante) where f.status=1 and sobrante=0 and cobrado=0 and tipofaltante in (2) and date(f.fechafaltante) between '" & date1 & "' and '" & date2 & "' group by concat(f.id_usuario,'-',f.id_usuariosucursal) order by s.nombre asc;")
            If dr.HasRows Then
                While dr.Read
                    gridFaltantes.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3))
                    ' Sums the CANTIDAD column, so rows of 8 and 2 give a total of 10.
                    totalFaltantes = totalFaltantes + dr.GetValue(2)
                End While
                ' The blank spacer row and the total row are added only when the query returned
                ' rows, so an empty range leaves the grid cleared.
                gridFaltantes.Rows.Add(Nothing, Nothing, Nothing, Nothing)
                gridFaltantes.Rows.Add(Nothing, "TOTAL DE FALTANTES:", totalFaltantes, Nothing)
            End If
            dr.Close()
            cnx.Desconectar()


            With gridFaltantes
                If .RowCount > 0 Then
                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
            End With

        Catch ex As Exception
            ' Any failure closes the connection and logs the message, which can leave the grid
            ' partly filled.
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "generarConcentrado")

        End Try
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If gridFaltantes.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, gridFaltantes, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub FormReporteFaltantesInventario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' Each active image overwrites imglogo, so the last row returned becomes the logo.
        For Each R In dt.Rows
            imglogo = funciones.Bytes_Imagen(R(0))
        Next
        PictureBox2.Image = imglogo
        ' Neither picker can select a date after fechaHora.
        fecha1.MaxDate = fechaHora
        fecha2.MaxDate = fechaHora
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Close()
    End Sub

    Private Sub FormReporteFaltantesInventario_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub


End Class
