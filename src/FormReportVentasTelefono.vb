''' <summary>
''' Counts active sales of type 2 for each customer telephone in a date range, either for all
''' branches or for one. When the form is shown, the branch combo gets a zero-valued "show all"
''' entry plus the active selling branches. Searching checks the dates, adds a branch filter, binds
''' the grouped result to the grid, stripes its rows and shows the Excel button, which sends the
''' grid to a shared export helper.
''' </summary>
Public Class FormReportVentasTelefono
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub FormReportVentasTelefono_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub TSBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBuscar.Click
        ' Only the date parts are compared, so the same day for start and end is accepted.
        If dtpInicio.Value.Date > dtpFin.Value.Date Then
            Call ShowMessage.ShowMsg("La fecha de inicio no puede ser mayor a la de Fin. Favor de Verificar")
            Exit Sub
        End If
        Dim sucursal As String
        ' Zero is the "MOSTRAR TODAS" entry added on Shown. The clause's trailing space keeps it
        ' apart from "group by".
        If ComboSucursal.SelectedValue <> 0 Then
            sucursal = "and v.id_sucursal = " & ComboSucursal.SelectedValue & " "
        Else
            sucursal = ""
        End If
        ' Joins match on id plus branch columns. The inner join to colonia also drops customers
        ' without a matching colonia row.
        Dim consulta As String = "select t.telefono as Telefono, count(t.telefono) as Cantidad from venta v inner Join cliente c ON v.id_cliente = c.id_cliente and v.ID_CLIENTESUCURSAL = c.id_sucursal inner Join telefono t ON c.id_telefono = t.id_telefono and t.id_sucursal = c.id_telefonosucursal inner Join colonia co ON c.id_colonia = co.id_colonia and c.id_coloniasucursal = co.id_sucursal where v.status = 1 and date(v.fechaalta) between '" & funciones.ConvertirFechaaMysql(CStr(dtpInicio.Value.Date)) & "' and '" & funciones.ConvertirFechaaMysql(CStr(dtpFin.Value.Date)) & "' and v.status = 1 AND v.id_tipoventa = 2 " & sucursal & "group by t.telefono order by t.telefono;"
        Dim dt As DataTable = cnx.DataTable(consulta)
        dgv1.DataSource = dt
        If dgv1.Rows.Count > 0 Then
            TSExcel.Visible = True
            For i As Integer = 0 To dgv1.Rows.Count - 1
                ' Even indexes are light blue and odd ones light yellow, so row 0 is blue and row
                ' 1 is yellow.
                If i Mod 2 = 0 Then
                    dgv1.Rows(i).DefaultCellStyle.BackColor = Color.LightBlue
                Else
                    dgv1.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
                End If
            Next
        End If
    End Sub

    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        If dgv1.Rows.Count > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, dgv1, lblPorcentaje, "", True, True)
        End If
    End Sub


    Private Sub FormReportVentasTelefono_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        cnx.LlenarCombo("select 0 as id_sucursal,'MOSTRAR TODAS' as nombre union select id_sucursal,nombre from sucursal where venta=1 and status=1;", ComboSucursal, "nombre", "id_sucursal")
    End Sub
End Class
