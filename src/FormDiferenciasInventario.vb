Imports MySql.Data.MySqlClient
''' <summary>
''' Differences between an area's physical count of a date and the stock that the day's movements
''' leave (ClassInventario.ReporteInventarioDiferencias). Guardar corte keeps them in
''' inventariodiferencias, after which FormInventarioFisicoPlanta no longer changes that count.
''' </summary>
Public Class FormDiferenciasInventario
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim inventario As New ClassInventario

    Private Sub FormDiferenciasInventario_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' ?p0 takes Servidor, so the combo lists all active branches when it is 1, and otherwise
        ' only the branch whose id is IDSucursal.
        cnx.LlenarComboParametros(ComboArea, "nombre", "id_sucursal", "select id_sucursal, nombre from sucursal where status = 1 and (?p0 = 1 or id_sucursal = ?p1) order by nombre;", Servidor, IDSucursal)
        ComboArea.SelectedValue = IDSucursal
        DateFecha.MaxDate = Date.Today
    End Sub

    Private Sub btnGenerar_Click(sender As Object, e As EventArgs) Handles btnGenerar.Click
        ' Appending "" before Val turns a missing selection into 0 rather than an error.
        inventario.ReporteInventarioDiferencias(DataGridDiferencias, funciones.ConvertirFechaaMysql(DateFecha.Value), Val(ComboArea.SelectedValue & ""))
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        ' An empty grid, e.g. before Generar is pressed, saves nothing.
        If DataGridDiferencias.Rows.Count = 0 Then Exit Sub
        ' Only one active cut per area and date is allowed; the count compares just the date part
        ' of fechainventario.
        If cnx.DevolverCampoParametros("select count(*) from inventariodiferencias where id_sucursal = ?p0 and date(fechainventario) = ?p1 and status = 1;", ComboArea.SelectedValue, DateFecha.Value.Date) <> "0" Then
            ShowMessage.ShowMsg("Ya se ha realizado el corte del área seleccionada.", ShowMsgImage.Alert)
            Exit Sub
        End If
        If ShowMessage.ShowMsg("¿Desea guardar el corte de inventario de " & ComboArea.Text & "?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Try
            ' Each grid row becomes its own insert. The grid's final column goes to cantidad, and
            ' costo is the newest status-1 price of the article, or 0 when it has none. Rows
            ' inserted before a failure stay saved, and the check above then counts them as an
            ' existing cut.
            For Each fila As DataGridViewRow In DataGridDiferencias.Rows
                cnx.manipuladorParametros("insert into inventariodiferencias set id_sucursal = ?p0, id_articulo = ?p1, cantidad = ?p2, fisico = ?p3, diferencia = ?p4, " &
                    "costo = ifnull((select preciounitario from compraprecioarticulo where id_articulo = ?p1 and status = 1 order by fechaalta desc limit 1), 0), fechainventario = ?p5, status = 1;",
                    ComboArea.SelectedValue, fila.Cells("id_articulo").Value, fila.Cells("final").Value, fila.Cells("fisico").Value, fila.Cells("diferencia").Value, DateFecha.Value.Date)
            Next
            ShowMessage.ShowMsg("Corte guardado correctamente.", ShowMsgImage.Info)
        Catch ex As MySqlException
            ' Only MySQL errors are caught here, and they are logged without a message to the
            ' user.
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
