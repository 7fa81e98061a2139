' Builds a per-product inventory movement report for one chosen area over a date range. For each
' product it shows the stock on the day before the start date, the entries and exits inside the
' range, the resulting stock, and the latest active purchase price. Load and Shown fill the logo,
' the date limit and both combo boxes. The generate button checks the area, runs one SQL query,
' sorts the rows by product name and fills the grid, which the Excel button can export. A wait
' splash starts before the query and is removed on both the success path and the error path.
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient

Public Class FormEntrasSalidasDeInventario

    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones

    Private Sub FormEntrasSalidasDeInventario_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()
        End Select
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnGenerar_Click(sender As Object, e As EventArgs) Handles btnGenerar.Click
        Dim fechaInicio As String = ""
        Dim fechaFinal As String = ""
        Dim filtro2 As String = ""
        Dim dtInventarios As New DataTable

        Try
            ' Value 0 is the "SELECCIONE UN ÁREA" placeholder row added by the union in Shown, so
            ' nothing is queried until a real area is chosen.
            If cmbSucursal.SelectedValue = 0 Then
                ShowMessage.ShowMsg("Seleccione el área que desea consultar.", ShowMsgImage.Alert)
                cmbSucursal.Focus()
                Return
            End If

            ' Value 0 is the "show all" row added in Load; only a positive type id adds the filter
            ' on a.id_tipoarticulo.
            If cmbTipo.SelectedValue > 0 Then
                filtro2 = " and a.id_tipoarticulo='" & cmbTipo.SelectedValue & "' "
            End If

            formulario = Me

            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()

            ' Clearing first means the grid holds only this run's rows, even when the query
            ' returns none.
            limpiar()

            fechaInicio = funciones.ConvertirFechaaMysql(DateFecha.Value)
            fechaFinal = funciones.ConvertirFechaaMysql(DateFecha2.Value)

            ' The MySQL user variables are assigned per row and reused to compute EXISTENCIA. For
            ' example, a start date of the 10th reads the stock on the 9th; with 5 initial, 2
            ' entries and 3 exits the result is 4. The price subquery keeps, for each article, the
            ' active row with the latest fechaalta on or before the day before fechaFinal. A
            ' product with no such row gets cost 0.
            dtInventarios = (cnx.DataTable("select a.nombre as PRODUCTO," +
                    "@inicial := existencia(i.id_sucursal,a.id_articulo,date_add('" & fechaInicio & "',INTERVAL -1 DAY)) as INICIAL , " +
                    "@entradas := EntradasInventario(i.id_sucursal,a.id_articulo,'" & fechaInicio & "','" & fechaFinal & "') as ENTRADAS, " +
                    "@salidas := SalidasInventario(i.id_sucursal,a.id_articulo,'" & fechaInicio & "','" & fechaFinal & "') as SALIDAS, " +
                    "(@inicial + @entradas) - @salidas as EXISTENCIA, " +
                    "ifnull(c.preciounitario,0) as COSTO " +
                    "from inventario i " +
                    "inner join articulo a on a.id_articulo=i.id_articulo  " +
                    "left join (SELECT p.id_articulo, p.preciounitario, p.fechaalta " +
                    "FROM compraprecioarticulo p inner join ( " +
                    "SELECT ID_ARTICULO, MAX(FECHAALTA) as FECHAALTA " +
                    "FROM compraprecioarticulo where status=1 " +
                    "and date(fechaalta) <= date(date_add('" & fechaFinal & "', interval -1 day)) " +
                    "group by id_articulo) as ids on ids.id_articulo=p.id_articulo and ids.fechaalta=p.fechaalta " +
                    "where p.status=1 group by p.id_articulo) " +
                    "as c on c.id_articulo=a.id_articulo " +
                    "where i.id_sucursal='" & cmbSucursal.SelectedValue & "' and i.status=1 " & filtro2 & ";"))

            ' The sort names the PRODUCTO alias from the query; ToTable copies the rows in sorted
            ' order.
            Dim dv As New DataView(dtInventarios)
            dv.Sort = " producto ASC"
            dtInventarios = dv.ToTable

            If dtInventarios.Rows.Count > 0 Then
                For Each row As DataRow In dtInventarios.Rows
                    ' Cells follow the query's column order: quantities are rounded to 4 decimals,
                    ' and the cost is rounded to 2 and shown as currency.
                    gridInventarios.Rows.Add({row(0), funciones.redondearDecimal(row(1), 4), funciones.redondearDecimal(row(2), 4), funciones.redondearDecimal(row(3), 4), funciones.redondearDecimal(row(4), 4), Format(funciones.redondearDecimal(row(5), 2), "$#,##0.00")})
                Next

                gridInventarios.Focus()
                funciones.AlternarColoresGrid(gridInventarios)
                With gridInventarios
                    .ScrollBars = ScrollBars.Both
                End With
            End If

            funciones.quitarSplashEspera()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnGenerar_Click")
            funciones.quitarSplashEspera()
            Me.Enabled = True
            ShowMessage.ShowMsg("No se pudo generar el reporte.", ShowMsgImage.Alert)
        Finally
            ' Runs on both the success path and the error path.
            cnx.FlushMemory()
        End Try
    End Sub

    Private Sub limpiar()
        Try
            gridInventarios.Rows.Clear()

            With gridInventarios
                .ScrollBars = ScrollBars.None
            End With

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiar()")
        End Try
    End Sub

    Private Sub FormEntrasSalidasDeInventario_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The venta=0 condition leaves out the areas flagged for sales; the placeholder with id 0
        ' gives the combo a neutral first choice.
        cnx.LlenarCombo("select 0 as id_sucursal, 'SELECCIONE UN ÁREA' as nombre union select id_sucursal,nombre from sucursal where status=1 and venta=0;", cmbSucursal, "nombre", "id_sucursal")
        ' Resetting both combos to their id-0 rows makes the user pick an area before Generar runs
        ' a query.
        cmbSucursal.SelectedValue = 0
        cmbTipo.SelectedValue = 0

        cmbSucursal.Focus()
        limpiar()
    End Sub

    Private Sub cmbSucursal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbSucursal.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub DateFecha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DateFecha.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If gridInventarios.Rows.Count > 0 Then
            ' The file title uses only the start date, not DateFecha2.
            funciones.GuardarExcel(ProgressBarAreas, gridInventarios, lblPorcentaje, "Reporte de Inventario " + cmbSucursal.Text + " del día " + DateFecha.Value.Date.ToString, True, True)
        End If
    End Sub

    Private Sub FormEntrasSalidasDeInventario_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' When several active images exist, the last row read becomes the logo.
        For Each row In dt.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo
        ' The start date is capped at the current date taken from fechaHora.
        DateFecha.MaxDate = fechaHora.Date
        DateFecha.Value = fechaHora.Date

        cnx.LlenarCombo("select 0 as id_tipoarticulo,'MOSTRAR TODOS LOS ARTICULOS' as tipo union select id_tipoarticulo,tipo from tipoarticulo where status=1;", cmbTipo, "tipo", "id_tipoarticulo")

    End Sub
End Class
