' Shows one article's inventory movements over a date range for a single branch, or for all active
' non-sales branches, with a running balance that starts from the stock held the day before the
' range. Load and Shown prepare the form: logo, incremental search list, permissions, the branch
' combo and an audit entry. Typing in txtNombreArticulo refilters candidate articles for the
' selected branch, and changing the branch clears the current article. MostrarMovimiento queries
' only once lblIDArticulo holds an article id, and fills DataGridMovimientoArticulo, which the
' Excel button can then export.
Imports MySql.Data.MySqlClient

Public Class FormMovimientosArticulo
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    Dim venta As New ClassVenta
    Private WithEvents mClassArticulo As BusquedaGrid

    Private Sub FormMovimientosArticulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As DataTable = New DataTable
        ' Every image with status 1 is read and each overwrites imglogo, so the last row returned
        ' is shown; with no rows imglogo keeps whatever value it already held.
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each dr In dt.Rows
            imglogo = funciones.Bytes_Imagen(dr(0))

        Next
        PictureBox2.Image = imglogo
        ' The dropdown search is bound to txtNombreArticulo as its input and
        ' DataGridBusquedaCodigo as its list; txtNombreArticulo_TextChanged later feeds it rows
        ' through LlenarGrid and showList.
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 23

        End With
    End Sub
    Private Sub LlenarCombo()
        ' With Servidor = 1 the combo gets an extra entry with id 0 for all areas, plus active
        ' branches that are neither sales nor administrative, and the current IDSucursal is always
        ' included; otherwise only the current branch is offered. Other handlers treat
        ' SelectedValue 0 as all branches.
        If Servidor = 1 Then
            cnx.LlenarCombo("select 'MOSTRAR TODAS LAS AREAS' as nombre, 0 as id_sucursal union select nombre,id_sucursal from sucursal where (status=1 and venta=0 and administrativo=0) or id_sucursal=" & IDSucursal & ";", ComboSucursal, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select * from sucursal where  id_sucursal=" & IDSucursal & ";", ComboSucursal, "nombre", "id_sucursal")
        End If
    End Sub
    Private Sub btnBusquedaArticulo_Click(sender As Object, e As EventArgs) Handles btnBusquedaArticulo.Click
        ' For all branches the search spans every active non-sales branch and groups by article so
        ' each article is listed once; for a single branch it uses venta.DataInventario with no
        ' extra filter after setting the branch id.
        If ComboSucursal.SelectedValue = 0 Then
            ClassBusquedas.MuestraArticulo(cnx.DataTable("select " &
                              "  i.id_articulo as num, nombre, clave, " &
                              "  existencia, u.unidad  " &
                              "from " &
                              " articulo a  " &
                              "inner join  " &
                              "inventario i on  (a.id_articulo = i.id_articulo)   " &
                              " /* inner join articulodetalle d on (d.id_articulo = a.id_articulo)  */ " &
                              " left join unidad u on (u.id_unidad = a.id_unidad)  " &
                              "where i.status = 1 and  i.id_sucursal in(select id_sucursal from sucursal where venta = 0 and status = 1) group by i.id_articulo;") _
                              , Me.lblIDArticulo, Me.txtNombreArticulo, 0, 1, Me, 5, Nothing, 0)
        Else
            venta.iID_SUCURSAL = ComboSucursal.SelectedValue
            ClassBusquedas.MuestraArticulo(venta.DataInventario(""), lblIDArticulo, txtNombreArticulo, 0, 1, Me, 5, Nothing, 0)
        End If
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clears the grid first, so a search with no article selected leaves an empty grid and only
    ''' the grid is refreshed.
    ''' </summary>
    Sub MostrarMovimiento()
        Dim rango As String = ""
        Dim sucursales As String = ""
        Dim dateConsulta As String = ""
        Dim existanciaDate As Double = 0
        Dim sumaGrid As Double = 0
        Dim entradas As Double = 0
        Dim salidas As Double = 0
        Try
            DataGridMovimientoArticulo.Rows.Clear()
            If lblIDArticulo.Text.Length > 0 Then
                Dim fechaDesde As String = funciones.ConvertirFechaaMysql(DateInicio.Text)
                Dim fechaHasta As String = funciones.ConvertirFechaaMysql(DateFinal.Text)
                ' The opening balance is the stock at the close of the day before DateInicio: a
                ' start date of the 10th asks cantidadInventarioPorFecha for the 9th, passing the
                ' branch id (0 for all), the article id and that date.
                dateConsulta = funciones.ConvertirFechaaMysql(DateInicio.Value.AddDays(-1))
                existanciaDate = CDec(cnx.DevolverCAMPO(Me.Name, "select cantidadInventarioPorFecha('" & ComboSucursal.SelectedValue & "','" & Trim(lblIDArticulo.Text) & "','" & dateConsulta & "')"))

                If existanciaDate Mod 1 = 0 Then
                    existanciaDate = Math.Truncate(existanciaDate)
                End If
                txtInicial.Text = existanciaDate
                ' The branch filter is applied to both the movement header and the detail rows,
                ' matching the join on id_sucursal between them.
                If ComboSucursal.SelectedValue = 0 Then
                    sucursales = " AND im.id_sucursal in(select id_sucursal from sucursal where venta = 0 and status = 1) AND imd.id_sucursal in(select id_sucursal from sucursal where venta = 0 and status = 1) "
                Else
                    sucursales = " And im.id_sucursal = " & ComboSucursal.SelectedValue & " And imd.id_sucursal = " & ComboSucursal.SelectedValue & " "
                End If

                ' The start is inclusive and the end is the day after DateFinal, exclusive, so a
                ' range ending on the 15th keeps movements up to any time on the 15th and drops
                ' those from the 16th at 00:00.
                rango = " and im.fechaalta >= date('" & fechaDesde & "') and im.fechaalta < date_add(date('" & fechaHasta & "'), interval 1 day)"

                ' Folio is id_tabla when present, else the movement id. A quantity lands in
                ' entradas for operation type 1, for type 0 without production, conversion or area
                ' consumption, or for type 0 with production; it lands in salidas for type 2, any
                ' area consumption, or type 0 conversion. Fractional quantities are truncated to 3
                ' decimals and whole ones to 0. The sucursal column names the counterpart branch
                ' for internal sales and purchases. Ordering by fechaalta lets the loop build the
                ' balance in time order.
                Dim dr As MySqlDataReader = cnx.consulta("select ifnull(im.id_tabla,im.id_inventariomovimiento )" &
                " as folio ,im.fechaalta  as fecha,a.nombre as articulo, " &
                 "case when tm.tipooperacion = 1 then if(MOD(imd.cantidad,1) > 0,truncate(imd.cantidad,3),truncate(imd.cantidad,0))" &
                " when tm.tipooperacion=0 and imd.produccion = 0 and imd.conversion = 0 and tm.consumoarea = 0 then if(MOD(imd.cantidad,1) > 0,truncate(imd.cantidad,3),truncate(imd.cantidad,0))" &
                " when tm.tipooperacion=0 and imd.produccion = 1  and imd.conversion = 0 then if(MOD(imd.cantidad,1) > 0,truncate(imd.cantidad,3),truncate(imd.cantidad,0))" &
                 " else null end as entradas, " &
                  "case when tm.tipooperacion = 2 then if(MOD(imd.cantidad,1) > 0,truncate(imd.cantidad,3),truncate(imd.cantidad,0))" &
                  " when tm.consumoarea = 1 then if(MOD(imd.cantidad,1) > 0,truncate(imd.cantidad,3),truncate(imd.cantidad,0))" &
                  " when tm.tipooperacion=0 and imd.produccion = 0  and imd.conversion = 1 then  if(MOD(imd.cantidad,1) > 0,truncate(imd.cantidad,3),truncate(imd.cantidad,0))" &
                   " else null end as salidas, " &
                    "null as saldos, tm.tipo as tipomovimiento " &
                ", s.nombre, if(im.tabla is null, '',  " &
                " case " &
                " WHEN  im.tabla = 'VENTAINTERNA'" &
                " THEN  " &
                " (select nombre from sucursal s inner join ventainterna vi on (vi.id_sucursalventa = s.id_sucursal) " &
                " where id_ventainterna = im.id_tabla and vi.id_sucursal = im.id_sucursal )  " &
                " WHEN im.tabla = 'COMPRAINTERNA' or im.tabla = 'COMPRA'" &
                " THEN " &
                " (select nombre from sucursal s inner join comprainterna ci on (ci.id_ventainternasucursal = s.id_sucursal)" &
                " where id_comprainterna = im.id_tabla and ci.id_sucursal = im.id_sucursal ) " &
                " Else '' " &
                " END) as sucursal" &
                " from inventariomovimientodetalle imd" &
                " inner join  inventariomovimiento im on imd.id_inventariomovimiento = im.id_inventariomovimiento and imd.id_sucursal = im.id_sucursal inner join tipomovimientoinventario tm on im.id_tipomovimientoinventario = tm.id_tipomovimientoinventario" &
                " inner join articulo a on (a.id_articulo = imd.id_articulo)" &
                " inner join sucursal s on(imd.ID_INVENTARIOMOVIMIENTOSUCURSAL = s.id_sucursal)  " &
                " where imd.id_articulo = '" & Trim(lblIDArticulo.Text) & "' " & sucursales & rango & "and im.status=1 and imd.status =1 order by im.fechaalta;")
                If dr.HasRows = True Then

                    While dr.Read

                        ' A null side counts as 0, so each row moves the balance only by the side
                        ' its movement type filled.
                        If (dr.GetValue(3) IsNot DBNull.Value) Then
                            entradas = dr.GetValue(3)
                        Else
                            entradas = 0
                        End If
                        If (dr.GetValue(4) IsNot DBNull.Value) Then
                            salidas = dr.GetValue(4)
                        Else
                            salidas = 0
                        End If

                        ' The balance carries forward row by row: opening 10, an entry of 5 gives
                        ' 15, then an exit of 3 gives 12. The unrounded sum is carried, while the
                        ' grid shows it rounded to 4 decimals.
                        sumaGrid = existanciaDate + entradas - salidas
                        ' Reader column 5 is the null saldos placeholder and is skipped; grid
                        ' column 5 receives the computed balance instead.
                        DataGridMovimientoArticulo.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), funciones.redondearDecimal(sumaGrid, 4), dr.GetValue(6), dr.GetValue(7), dr.GetValue(8))
                        existanciaDate = sumaGrid
                    End While
                End If
                ' The reader is closed before the connection is released.
                dr.Close()
                cnx.Desconectar()
                funciones.AlternarColoresGrid(DataGridMovimientoArticulo)
                With DataGridMovimientoArticulo
                    ' The balance column is hidden when all branches are shown together and
                    ' visible for a single branch.
                    If ComboSucursal.SelectedValue = 0 Then
                        .Columns(5).Visible = False
                    Else
                        .Columns(5).Visible = True
                    End If
                End With

            End If
        Catch ex As MySqlException
            ' Only MySqlException is caught and logged here; other exception types propagate out
            ' of the method.
            cnx.Log(ex.Message, Me.Name, "MostrarMovimiento()")
        End Try

    End Sub

    Private Sub CheckFecha_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub DateInicio_ValueChanged(sender As Object, e As EventArgs) Handles DateInicio.ValueChanged

    End Sub

    Private Sub DateFinal_ValueChanged(sender As Object, e As EventArgs) Handles DateFinal.ValueChanged

    End Sub

    ''' <summary>
    ''' Keys typed while the result list has focus are forwarded to txtNombreArticulo: letters and
    ''' digits are appended, char 8 (backspace) drops the last character when there is one, and char
    ''' 32 appends a space. Each change raises TextChanged, which refreshes the list.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text + e.KeyChar
            ElseIf e.KeyChar = (Convert.ToChar(8)) Then
                If txtNombreArticulo.Text.Length > 0 Then
                    txtNombreArticulo.Text = Mid(txtNombreArticulo.Text, 1, Len(txtNombreArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = (Convert.ToChar(32)) Then
                txtNombreArticulo.Text = txtNombreArticulo.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub txtNombreArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtNombreArticulo.TextChanged
        Try
            With mClassArticulo
                ' Non-empty text is escaped with MySqlHelper.EscapeString and used as a LIKE
                ' '%text%' name filter, with the same branch split as btnBusquedaArticulo_Click.
                If txtNombreArticulo.Text.Length > 0 Then
                    If ComboSucursal.SelectedValue = 0 Then
                        .LlenarGrid(cnx.DataTable("select " &
                                  "  i.id_articulo as num, nombre, clave, " &
                                  "  existencia, u.unidad  " &
                                  "from " &
                                  " articulo a  " &
                                  "inner join  " &
                                  "inventario i on  (a.id_articulo = i.id_articulo)   " &
                                  " /* inner join articulodetalle d on (d.id_articulo = a.id_articulo)  */ " &
                                  " left join unidad u on (u.id_unidad = a.id_unidad)  " &
                                  "where i.status = 1 and  i.id_sucursal in(select id_sucursal from sucursal where venta = 0 and status = 1) and NOMBRE like '%" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "%' group by i.id_articulo;"))
                        .showList()
                    Else
                        venta.iID_SUCURSAL = ComboSucursal.SelectedValue
                        .LlenarGrid(venta.DataInventario(" and NOMBRE like '%" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "%' "))
                        .showList()
                    End If
                Else
                    ' Emptied text clears the article id, passes False to RecorrerControles for
                    ' GroupArticulos and resets the form; Limpiar setting the text to "" again
                    ' does not raise TextChanged a second time, because the value is unchanged.
                    lblIDArticulo.Text = ""
                    funciones.RecorrerControles(GroupArticulos, False)
                    Limpiar()
                End If
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "txtNombreArticulo_TextChanged")
        End Try
    End Sub
    ''' <summary>
    ''' LimpiarTodo = True also reloads the branch combo, which only the Shown handler requests;
    ''' every call clears the article name, the id and the movement grid, then focuses the name box.
    ''' </summary>
    Private Sub Limpiar(Optional LimpiarTodo As Boolean = False)
        If LimpiarTodo = True Then
            LlenarCombo()
        End If
        txtNombreArticulo.Text = ""
        lblIDArticulo.Text = ""
        DataGridMovimientoArticulo.Rows.Clear()
        txtNombreArticulo.Focus()
    End Sub

    Private Sub FormMovimientosArticulo_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Permissions are applied before the combo is filled and the form is cleared, and the
        ' audit entry is written last.
        perfil.PermisosVentana(Me)
        Limpiar(True)
        cnx.auditoriaSystem(Me.Name, "ADMINISTRATIVO", "ENTRAR A VENTANA MOVIMIENTOS DE ARTICULO")
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        MostrarMovimiento()
    End Sub

    Private Sub ComboSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        ' The article list depends on the branch, so a committed branch change clears the selected
        ' article and the grid.
        Limpiar()
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Export runs only when the grid has at least one row.
        If DataGridMovimientoArticulo.RowCount > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridMovimientoArticulo, lblPorcentaje, "", True, True)
        End If
    End Sub

    Private Sub FormMovimientosArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape goes through the TSSalir button, so it closes the form the same way as the exit
        ' button.
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()
        End Select
    End Sub
End Class
