''' <summary>
''' Builds a per-branch report of articles for a date range, listing for each article its sales,
''' consumption, difference, cost, money difference and waste (merma). mostrarReporte picks the
''' branches to report, builds shared article filters from the search box and combos, then runs one
''' grouped query per branch and writes its rows into DataGridView1. Load fills the combos, each
''' with a leading 0 "all" entry. Shown then runs limpiar, which selects 0 in every combo, so that
''' entry must already exist. TSGenerar (or F1) runs the report, and TSExcel exports whatever the
''' grid holds.
''' </summary>
Public Class FormReporteProduccionSucursales
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
   
    ''' <summary>
    ''' Setting SelectedValue to 0 selects the "all" row that Load adds to each combo through a
    ''' union with id 0.
    ''' </summary>
    Private Sub limpiar()
        DataGridView1.Rows.Clear()
        txtID.Clear()
        txtNombre.Clear()
        date1.Value = Now
        date2.Value = Now
        cmbSucursal.SelectedValue = 0
        cmbLinea.SelectedValue = 0
        cmbTipo.SelectedValue = 0
        cmbTipoInventario.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Returns True once the grid is filled and False after logging an exception. Rows are added
    ''' branch by branch, so a failure part way leaves the branches already processed on screen.
    ''' </summary>
    Private Function mostrarReporte() As Boolean

        Dim articulos As New DataTable("articulos")
        Dim filtro_sucursal As String = ""
        Dim filtro_sucursal2 As String = ""
        Dim filtro_articulo As String = ""
        Dim filtro_fecha1 As String = ""
        Dim filtro_fecha2 As String = ""
        Dim articulosMovimientos As New DataTable("articulos")
        Dim id_inventario1 As String = ""
        Dim sql_agrega As String = ""
        Dim sucursales As New DataTable("sucursales")

        Try
            DataGridView1.Rows.Clear()
            ' These two date strings bound the movement range and also serve as the inventory
            ' count dates used in the consumption formula.
            filtro_fecha1 = funciones.ConvertirFechaaMysql(date1.Value)
            filtro_fecha2 = funciones.ConvertirFechaaMysql(date2.Value)

            ' 0 is the "MOSTRAR TODAS LAS SUCURSALES" entry, so every active sales branch is
            ' reported; otherwise the branch table is narrowed to the selected id only.
            If cmbSucursal.SelectedValue = 0 Then
                sucursales = cnx.DataTable("select id_sucursal,nombre from sucursal where venta=1 and status=1;")
            Else
                filtro_sucursal = " and i.id_sucursal = '" & cmbSucursal.SelectedValue & "' "
                filtro_sucursal2 = " and f.id_sucursal = '" & cmbSucursal.SelectedValue & "' "
                sucursales = cnx.DataTable("select id_sucursal,nombre from sucursal where venta=1 and status=1 and id_sucursal='" & cmbSucursal.SelectedValue & "';")
            End If

            ' An article ID takes priority and the name is used only when the ID box is empty.
            ' Backslashes are doubled and then quotes doubled, so a name like O'Neil is sent as
            ' O''Neil inside the quoted literal.
            If Trim(txtID.Text).Length > 0 Then
                filtro_articulo = " and a.id_articulo='" & Trim(txtID.Text).Replace("\", "\\").Replace("'", "''") & "' "
            Else : If Trim(txtNombre.Text).Length > 0 Then
                    filtro_articulo = " and a.nombre like '%" & Trim(txtNombre.Text).Replace("\", "\\").Replace("'", "''") & "%' "
                End If
            End If


            ' A combo value of 0 means no filter; each value above 0 appends one more AND
            ' condition to the same filter string.
            If cmbLinea.SelectedValue > 0 Then
                filtro_articulo &= " and a.id_linea='" & cmbLinea.SelectedValue & "' "
            End If
            If cmbTipo.SelectedValue > 0 Then
                filtro_articulo &= " and a.id_tipoarticulo='" & cmbTipo.SelectedValue & "'  "
            End If
            If cmbTipoInventario.SelectedValue > 0 Then
                filtro_articulo &= " and a.id_tipoinventario='" & cmbTipoInventario.SelectedValue & "' "
            End If

            For Each r_sucursales As DataRow In sucursales.Rows
                ' Adds a blank spacer row between branch blocks, but not before the first one.
                If DataGridView1.RowCount > 0 Then
                    DataGridView1.Rows.Add()
                End If
                ' The green header row naming the branch appears only in the all-branches view.
                If cmbSucursal.SelectedValue = 0 Then
                    DataGridView1.Rows.Add("SUCURSAL " & r_sucursales(1))
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.ForestGreen
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White
                End If
                ' Finds the latest physical count date for this branch on or before the day before
                ' the start date. For example, a start of the 10th looks at counts up to the 9th.
                ' An empty result means no earlier count exists.
                id_inventario1 = cnx.DevolverCAMPO(Me.Name, "select max(date(f.fechaalta)) from inventariofisico f  where f.status=1 and f.id_sucursal= '" & r_sucursales(0) & "' " & " and date(f.fechaalta) <= date(date_add('" & filtro_fecha1 & "', interval -1 day)) limit 1;")

                ' sql_agrega becomes the opening stock term of the CONSUMO expression: the counted
                ' quantity on that date per article, or the constant 0 when no earlier count
                ' exists.
                If Trim(id_inventario1).Length > 0 Then
                    sql_agrega = " ifnull((select sum(f.fisico) from inventariofisico f  where f.id_articulo=a.id_articulo and date(f.fechaalta)='" & funciones.ConvertirFechaaMysql(id_inventario1) & "' " & " and f.status=1 and f.id_sucursal= '" & r_sucursales(0) & "'),0) "
                Else
                    sql_agrega = " 0 "
                End If
                articulos.Rows.Clear()

                ' One row per article with qualifying movements in the range, in column order
                ' ARTICULO, VENTA, CONSUMO, DIFERENCIA, COSTO, $DIFERENCIA, MERMA. CONSUMO is
                ' opening count plus signed movements minus the count dated on the end date. Type
                ' 1 adds, type 2 subtracts unless it is a sale or waste, and type 0 adds for
                ' production and subtracts otherwise. Example: opening 10, +5 production, −2
                ' transfer, closing 8 gives 5. COSTO is the newest active purchase price dated on
                ' or before the end date.
                articulos = cnx.DataTable(
                    "select a.nombre as ARTICULO, @venta := ifnull(sum(if(t.venta=1,imd.cantidad,0)),0) as VENTA, @consumo := " & sql_agrega & "+ " &
                    "ifnull(sum( " &
                    "CASE WHEN t.tipooperacion=1 THEN imd.cantidad " &
                    "WHEN t.TIPOOPERACION=2 and t.venta=0 and t.merma=0 then imd.cantidad * -1  " &
                    "when t.tipooperacion=0 and imd.produccion=1 then imd.cantidad " &
                    "when t.tipooperacion=0 and imd.produccion=0 then imd.cantidad * -1 " &
                    "else 0 " &
                    "End " &
                    "),0) - ifnull((select sum(f.fisico) from inventariofisico f " &
                    "where f.id_articulo=a.id_articulo and date(f.fechaalta)='" & filtro_fecha2 & "' " &
                    "and f.status=1 and f.id_sucursal= '" & r_sucursales(0) & "'),0) as CONSUMO, " &
                    "0 as DIFERENCIA, " &
                    "ifnull((select c.preciounitario from compraprecioarticulo c " &
                    "where c.id_articulo=a.id_articulo and date(c.fechaalta) <= '" & filtro_fecha2 & "' " &
                    "and c.status=1 order by c.fechaalta desc limit 1),0) as COSTO, " &
                    "0 as '$DIFERENCIA', " &
                    "@merma := ifnull(sum(if(t.merma=1,imd.cantidad,0)),0) as MERMA " &
                    "from inventariomovimiento i  " &
                    "inner join inventariomovimientodetalle imd on " &
                    "imd.id_inventariomovimiento=i.id_inventariomovimiento and imd.id_inventariomovimientosucursal=i.ID_SUCURSAL " &
                    "inner join tipomovimientoinventario t on t.ID_TIPOMOVIMIENTOINVENTARIO=i.ID_TIPOMOVIMIENTOINVENTARIO " &
                    "inner join articulo a on a.id_articulo=imd.id_articulo " &
                    "where i.id_sucursal= '" & r_sucursales(0) & "' and date(i.fechaalta) " &
                    "between '" & filtro_fecha1 & "' and '" & filtro_fecha2 & "' " & filtro_articulo &
                    "and i.status=1 and imd.status=1 and t.status=1 " &
                    "and (t.compra=1 or t.comprainterna=1 or t.produccion=1 or t.traspaso=1 or t.venta=1 or t.merma=1) " &
                    "group by a.id_articulo " &
                    "order by a.nombre")

                ' Values are read by position, so reordering the query's columns changes what each
                ' index means. Columns 3 and 5 come back as 0 and are recomputed below.
                For Each r As DataRow In articulos.Rows
                    ' Each amount with a fractional part is rounded to 3 decimals and whole
                    ' amounts are kept as integers, so 2.34567 becomes 2.346 and 4.0 becomes 4.
                    Dim venta As Decimal = 0
                    Dim consumo As Decimal = 0
                    Dim diferencia As Decimal = 0
                    Dim costo As Decimal = 0
                    Dim dif_costo As Decimal = 0
                    Dim merma As Decimal = 0

                    'FORMATEA LA CANTIDAD SIEMPRE CON 3 DECIMALES
                    If CDec(r(1)) Mod 1 <> 0 Then
                        venta = Math.Round(CDec(r(1)), 3)
                    Else
                        venta = Math.Round(CDec(r(1)), 0)
                    End If
                    If CDec(r(2)) Mod 1 <> 0 Then
                        consumo = Math.Round(CDec(r(2)), 3)
                    Else
                        consumo = Math.Round(CDec(r(2)), 0)
                    End If

                    ' Calculated from the already rounded figures, for example venta 12 and
                    ' consumo 10.5 give 1.5.
                    diferencia = venta - consumo
                    If diferencia Mod 1 <> 0 Then
                        diferencia = Math.Round(diferencia, 3)
                    Else
                        diferencia = Math.Round(diferencia, 0)
                    End If
                    If CDec(r(4)) Mod 1 <> 0 Then
                        costo = Math.Round(CDec(r(4)), 3)
                    Else
                        costo = Math.Round(CDec(r(4)), 0)
                    End If
                    ' The money difference is the quantity difference times the unit cost, so 1.5
                    ' × 20 gives 30.
                    dif_costo = diferencia * costo
                    If dif_costo Mod 1 <> 0 Then
                        dif_costo = Math.Round(dif_costo, 3)
                    Else
                        dif_costo = Math.Round(dif_costo, 0)
                    End If
                    If CDec(r(6)) Mod 1 <> 0 Then
                        merma = Math.Round(CDec(r(6)), 3)
                    Else
                        merma = Math.Round(CDec(r(6)), 0)
                    End If

                    ' The two money columns are stored as formatted text, for example 1234.5
                    ' becomes "$ 1,234.50", while the quantity columns stay numeric.
                    DataGridView1.Rows.Add(r(0), venta, consumo, diferencia, Format(costo, "$ #,###,##0.00"), Format(dif_costo, "$ #,###,##0.00"), merma)
                Next
            Next

            'GENERAL
            With DataGridView1
                ' Indexes 0 to 6 match the seven values added per row. Only the article name is
                ' left aligned; all figures are right aligned.
                If .RowCount > 0 Then
                    .AllowUserToResizeRows = False
                    .Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns.Item(1).MinimumWidth = 80
                    .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns.Item(2).MinimumWidth = 80 : .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns.Item(3).MinimumWidth = 80 : .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns.Item(4).MinimumWidth = 80 : .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns.Item(5).MinimumWidth = 80 : .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns.Item(6).MinimumWidth = 80 : .Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
            End With

            ' Called once, after every branch block, header and spacer row has been added.
            funciones.AlternarColoresGrid(DataGridView1)
            Return True

        Catch ex As Exception
            ' The message is logged with the form and method name. The caller then shows the
            ' warning about incomplete data.
            cnx.Log(ex.Message, Me.Name, "mostrarReporte")
            Return False
        End Try

    End Function

    Private Sub FormReporteProduccionSucursales_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()
            Case Keys.F1
                ' The shortcut fires only when the button itself is enabled and visible, so it
                ' follows the same state as the toolbar.
                If TSGenerar.Enabled = True And TSGenerar.Visible = True Then
                    TSGenerar.PerformClick()
                End If
        End Select

    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shown fires after Load, so the combos already hold their 0 rows when limpiar selects them.
    ''' </summary>
    Private Sub FormReporteProduccionSucursales_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        limpiar()
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        If Not mostrarReporte() Then
            ShowMessage.ShowMsg("OCURRIO UN ERROR AL GENERAR EL REPORTE, LA INFORMACION MOSTRADA PUEDE ESTAR INCOMPLETA.", ShowMsgImage.Alert)
        End If
    End Sub

    ''' <summary>
    ''' The ID is cleared first so an old ID cannot outrank a newly chosen name in the filter. The
    ''' search lists only active articles flagged produccionsucursal=1, and the selection is written
    ''' back into txtID and txtNombre using result columns 0 and 1.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        txtID.Clear()
        ClassBusquedas.MuestraInventario(cnx.DataTable("select a.id_articulo,a.nombre,a.clave,  if(a.compuesto=0,'NO','SI') as compuesto, if(a.status=0,'INACTIVO','ACTIVO') as status,  u.unidad  from articulo a  inner join unidad u on (u.id_unidad = a.id_unidad) where a.status=1 and a.produccionsucursal=1 order by a.id_articulo desc;"), txtID, txtNombre, 0, 1, Me, 5)
    End Sub

    Private Sub FormReporteProduccionSucursales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt_foto As New DataTable()
        ' Each active image row is converted and assigned in turn, so the last row returned is the
        ' one shown. With no rows, imglogo keeps whatever value it already had.
        dt_foto = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each r2 As Object In dt_foto.Rows()
            imglogo = funciones.Bytes_Imagen(r2(0)) 'Asigna la imagen de la BD a la global
        Next
        PictureBox2.Image = imglogo 'Muestra la imagen 

        ' The union adds a 0 row to each list, which serves as the "all" value tested in limpiar
        ' and mostrarReporte.
        cnx.LlenarCombo("select 0 as id_sucursal, 'MOSTRAR TODAS LAS SUCURSALES' as nombre union select id_sucursal,nombre from sucursal where venta=1 and status=1;", cmbSucursal, "nombre", "id_sucursal")
        cnx.LlenarCombo("select 0 as id_linea,'INCLUIR TODAS' AS linea union select id_linea,linea from linea where status=1;", cmbLinea, "linea", "id_linea")
        cnx.LlenarCombo("select 0 as id_tipoinventario,'TODO EL INVENTARIO' AS tipo union select id_tipoinventario,tipo from tipoinventario where status=1;", cmbTipoInventario, "tipo", "id_tipoinventario")
        cnx.LlenarCombo("select 0 as id_tipoarticulo,'INCLUIR TODOS' AS tipo union select id_tipoarticulo,tipo from tipoarticulo where status=1;", cmbTipo, "tipo", "id_tipoarticulo")
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Export runs only when the grid has at least one row.
        If DataGridView1.Rows.Count > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridView1, lblPorcentaje, "", True, True)
        End If
    End Sub
End Class
