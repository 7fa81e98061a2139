' Shows inventory differences for a chosen branch and date, and totals their value as shortages
' and surpluses. On load it shows the logo image. Once the form is shown, the branch combo is
' filled. Changing the branch or closing the date picker clears the grid and totals, so results
' appear only after the search button runs Consulta. Consulta fills the grid and then calls
' MostrarTotales.
Imports MySql.Data.MySqlClient

Public Class FormConsultaAjustes
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub FormConsultaAjustes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim taimg As New DataTable
        taimg = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' When several active images exist, the last row read is the one displayed.
        For Each x As Object In taimg.Rows
            imglogo = funciones.Bytes_Imagen(x(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
    Private Sub Consulta()
        Dim f As String = ""
        f = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
        Limpiar()
        ' Matches the calendar day of fechainventario, so time of day is ignored; grid columns
        ' receive name, cost and difference in that order.
        Dim dr As MySqlDataReader = cnx.consulta(" select nombre,id.costo,diferencia  from inventariodiferencias id inner join articulo a on (a.id_articulo=id.ID_ARTICULO)  where id_sucursal = " & CLng(ComboArea.SelectedValue) & " and date(id.fechainventario)=date('" & f & "') and id.status=1 ")
        If dr.HasRows Then
            While dr.Read
                DataGridAjustes.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2))
            End While
        End If
        ' The reader is closed before disconnecting, so the connection is released only after the
        ' rows are read.
        dr.Close()
        cnx.Desconectar()
        MostrarTotales()
    End Sub
    Private Sub MostrarTotales()
        Dim Ajustes As Decimal = 0, AjustesSobrante As Decimal = 0

        Try

            For Each row As DataGridViewRow In DataGridAjustes.Rows
                ' Negative adjustments add to shortages and positive ones to surpluses; zero adds
                ' to neither. For example, a cost of 10.5 and an adjustment of -2 adds 21.000 to
                ' the shortages.
                If CDec(row.Cells("AJUSTE").Value) < 0 Then
                    Ajustes += Format(row.Cells("COSTO").Value * Math.Abs(row.Cells("AJUSTE").Value), "##,##0.000")
                Else
                    If CDec(row.Cells("AJUSTE").Value) > 0 Then
                        AjustesSobrante += Format(row.Cells("COSTO").Value * Math.Abs(row.Cells("AJUSTE").Value), "##,##0.000")
                    End If
                End If
            Next
            txtAjusteFaltantes.Text = Ajustes
            txtAjusteSobrantes.Text = AjustesSobrante
        Catch ex As Exception
            ' A conversion failure leaves the totals at the zeros set by Limpiar.
            cnx.Log(ex.Message, Me.Name, "MostrarTotales")
        End Try
    End Sub
    Private Sub LlenarCombo()
        cnx.LlenarCombo("select * from sucursal where venta = 0 and administrativo= 0 and status=1; ", ComboArea, "NOMBRE", "ID_SUCURSAL")
        Limpiar()
    End Sub
    Private Sub ComboArea_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboArea.SelectionChangeCommitted
        Limpiar()
    End Sub

    Private Sub Limpiar()
        DataGridAjustes.Rows.Clear()
        txtAjusteSobrantes.Text = 0
        txtAjusteFaltantes.Text = 0
    End Sub

    Private Sub DateTimeFecha_CloseUp(sender As Object, e As EventArgs) Handles DateTimeFecha.CloseUp
        Limpiar()
    End Sub
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Consulta()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormConsultaAjustes_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LlenarCombo()
    End Sub
End Class
