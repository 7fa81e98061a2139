' Builds a one-day grid that compares two sets of quantities for the supplier branch picked in the
' combo. For each selling branch, it sets what the supplier sent by internal sale against what
' that branch recorded as an internal purchase. Loading the form sets the logo, and showing it
' fills the supplier choices and the branch list that becomes pairs of grid columns. Generating
' rebuilds the columns, queries sales, purchases and article rows for the picked date, then fills
' cells row by row and highlights pairs that disagree. The sales and purchase tables are fields
' because the filler reads them only after the report step loads them.
Imports MySql.Data.MySqlClient

Public Class FormReporteComparativoComprasVentas
    ' global
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Selling branches loaded when the form is shown; each row becomes one pair of grid columns,
    ''' so it must be filled before the grid is built.
    ''' </summary>
    Dim tablaSucursales As DataTable
    ''' <summary>
    ''' Purchase lines (branch, article, quantity) for the chosen date, loaded by generarReporte and
    ''' searched by generarDatos.
    ''' </summary>
    Dim tablaCompra As DataTable
    ''' <summary>
    ''' Sales lines (destination branch, article, quantity) for the chosen date, loaded by
    ''' generarReporte and searched by generarDatos.
    ''' </summary>
    Dim tablaVenta As DataTable


    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        ' Zero is the placeholder row added by the combo query, so it means no branch has been
        ' chosen yet.
        If cmbSucursal.SelectedValue = 0 Then
            ShowMessage.ShowMsg("DEBE SELECCIONAR UN VENDEDOR")
            cmbSucursal.Focus()
        Else
            creargrid()
        End If
    End Sub

    Private Sub FormReporteComparativoComprasVentas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Only branches 16 and 17 are offered as supplier, with the 0 placeholder added through
        ' the union.
        cnx.LlenarCombo("select 0 as id_sucursal, 'SELECCIONE ' as nombre union select id_sucursal, clave as nombre from sucursal where status = 1 and id_sucursal in (16,17);", cmbSucursal, "nombre", "id_sucursal")
        ' Branch 26 is left out, and ordering by id fixes the left-to-right order of the column
        ' pairs.
        tablaSucursales = cnx.DataTable("SELECT id_sucursal,clave as nombre FROM sucursal where venta=1 and status=1 and id_sucursal<>26 order by id_sucursal ")
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds every column on each run, so a new supplier or date never keeps stale columns. The
    ''' result depends on position: column 0 is the hidden article id, 1 the name, then two columns
    ''' per branch, then two totals. generarDatos relies on those positions.
    ''' </summary>
    Private Sub creargrid()
        Dim contador As Integer = 0
        ' limpiar datagrid
        DataGridComprasVentas.DataSource = Nothing
        DataGridComprasVentas.Columns.Clear()

        ' crear columnas

        DataGridComprasVentas.Columns.Add("ID_ARTICULO", "ID_ARTICULO")
        DataGridComprasVentas.Columns("ID_ARTICULO").Visible = False
        DataGridComprasVentas.Columns("ID_ARTICULO").Frozen = True
        DataGridComprasVentas.Columns("ID_ARTICULO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        DataGridComprasVentas.Columns("ID_ARTICULO").DataPropertyName = "ID_ARTICULO"

        DataGridComprasVentas.Columns.Add("ARTICULO", "ARTICULO")
        DataGridComprasVentas.Columns("ARTICULO").Visible = True
        DataGridComprasVentas.Columns("ARTICULO").Width = 100
        DataGridComprasVentas.Columns("ARTICULO").Frozen = True
        DataGridComprasVentas.Columns("ARTICULO").DefaultCellStyle.Font = (New Font(DataGridComprasVentas.Font, FontStyle.Bold))
        DataGridComprasVentas.Columns("ARTICULO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        DataGridComprasVentas.Columns("ARTICULO").DataPropertyName = "ARTICULO"

        ' With two branches, the pairs take columns 2–3 and 4–5, and the totals take 6 and 7.
        For Each sucursal In tablaSucursales.Rows
            Dim columna As New DataGridViewTextBoxColumn
            ' cabecera columnas
            columna.Name = cmbSucursal.SelectedItem("NOMBRE").ToString
            columna.HeaderText = cmbSucursal.SelectedItem("NOMBRE").ToString
            columna.DataPropertyName = "V" + sucursal(0).ToString
            columna.Frozen = False
            columna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            columna.SortMode = DataGridViewColumnSortMode.NotSortable
            columna.DefaultCellStyle.Format = "###,###.##00"
            DataGridComprasVentas.Columns.Add(columna)

            columna = New DataGridViewTextBoxColumn
            columna.Name = sucursal(1).ToString
            columna.HeaderText = sucursal(1).ToString
            ' The second column's DataPropertyName is the bare branch id, which generarDatos uses
            ' as the branch filter for both lookups.
            columna.DataPropertyName = sucursal(0).ToString
            columna.Frozen = False
            columna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            columna.SortMode = DataGridViewColumnSortMode.NotSortable
            columna.DefaultCellStyle.Format = "###,###.##00"
            DataGridComprasVentas.Columns.Add(columna)
        Next

        DataGridComprasVentas.Columns.Add("ACUMULADO", "ACUMULADO")
        DataGridComprasVentas.Columns("ACUMULADO").Visible = True
        DataGridComprasVentas.Columns("ACUMULADO").Frozen = False
        DataGridComprasVentas.Columns("ACUMULADO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        DataGridComprasVentas.Columns("ACUMULADO").DataPropertyName = "ACUMULADO"
        DataGridComprasVentas.Columns("ACUMULADO").SortMode = DataGridViewColumnSortMode.NotSortable

        DataGridComprasVentas.Columns.Add("ACUMULADOSUC", "ACUMULADOSUC")
        DataGridComprasVentas.Columns("ACUMULADOSUC").Visible = True
        DataGridComprasVentas.Columns("ACUMULADOSUC").Frozen = False
        DataGridComprasVentas.Columns("ACUMULADOSUC").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        DataGridComprasVentas.Columns("ACUMULADOSUC").DataPropertyName = "ACUMULADOSUC"
        DataGridComprasVentas.Columns("ACUMULADOSUC").SortMode = DataGridViewColumnSortMode.NotSortable

        ' datos

        DataGridComprasVentas.RowsDefaultCellStyle.BackColor = Color.SkyBlue
        DataGridComprasVentas.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow

        DataGridComprasVentas.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        ' Rows can only be added once the columns exist, so the data step runs last.
        generarReporte()
    End Sub
    ''' <summary>
    ''' Loads three result sets for the chosen date and supplier, adds one grid row per article,
    ''' then hands off to generarDatos.
    ''' </summary>
    Private Sub generarReporte()
        Dim fecha As String = ""
        ' The date is passed as MySQL text and compared through date(), so the time of day in
        ' fechaalta is ignored.
        fecha = funciones.ConvertirFechaaMysql(DateFecha.Value)

        Try
            Dim tablaRenglones As DataTable

            ' Active sale headers and lines from the chosen supplier on that day, restricted to
            ' active selling branches as destination.
            tablaVenta = cnx.DataTable("select v.id_sucursalventa,vd.id_articulo,vd.cantidadtotal " +
                                      " from ventainterna v inner join ventainternadetalle vd" +
                                      " on vd.id_ventainterna=v.id_ventainterna and vd.id_ventainternasucursal=v.id_sucursal" +
                                      " where v.id_sucursal='" + cmbSucursal.SelectedValue.ToString + "'" +
                                      " and date(v.fechaalta)=date('" + fecha + "') and v.status=1 and vd.status=1" +
                                      " and v.id_sucursalventa in (select id_sucursal from sucursal where venta=1 and status=1)")

            ' Purchases are movements of types 16 and 18 tied to 'COMPRAINTERNA' at selling
            ' branches. They are limited to articles whose area names the chosen branch as
            ' supplier and whose produccionsucursal and COMPRAPROVEEDORSUC are both 0.
            tablaCompra = cnx.DataTable("select i.id_sucursal,imd.ID_articulo,imd.CANTIDAD from " +
                                         " inventariomovimiento i inner join inventariomovimientodetalle imd " +
                                        " on imd.id_inventariomovimiento=i.id_inventariomovimiento and imd.id_inventariomovimientosucursal=i.id_sucursal " +
                                        " where date(i.fechaalta)=date('" + fecha + "') and i.status=1 and imd.status=1" +
                                        " and i.id_sucursal in (select id_sucursal from sucursal where venta=1 and status=1)" +
                                        " and i.id_tipomovimientoinventario in (16,18) and i.tabla='COMPRAINTERNA'" +
                                        " and imd.id_articulo in " +
                                        " (select I.ID_ARTICULO from inventario I " +
                                        " inner join articulo a on (a.ID_ARTICULO = i.ID_ARTICULO) " +
                                        " inner join linea l on (l.ID_LINEA = a.ID_linea)  " +
                                        " inner join area are on (are.id_area = l.id_area)  " +
                                        " where i.ID_SUCURSAL in (select id_sucursal from sucursal where venta=1 and status=1)" +
                                        " and a.produccionsucursal=0 and i.status=1  and are.id_sucursalproveedor='" + cmbSucursal.SelectedValue.ToString() + "'   " +
                                        " AND A.COMPRAPROVEEDORSUC = 0  " +
                                        " group by i.id_articulo ) " +
                                        " order by id_sucursal")


            ' Uses the same article filter, but inner-joined to that day's sales. An article
            ' purchased but never sent that day gets no row, so such purchases never show.
            tablaRenglones = cnx.DataTable("select I.ID_ARTICULO,NOMBRE as ARTICULO from inventario I   " +
                                 " inner join articulo a on (a.ID_ARTICULO = i.ID_ARTICULO) " +
                                 " inner join linea l on (l.ID_LINEA = a.ID_linea)  " +
                                 " inner join area are on (are.id_area = l.id_area)    " +
                                 " inner join (select v.id_sucursalventa,vd.id_articulo,vd.cantidadtotal " +
                                      " from ventainterna v inner join ventainternadetalle vd" +
                                      " on vd.id_ventainterna=v.id_ventainterna and vd.id_ventainternasucursal=v.id_sucursal" +
                                      " where v.id_sucursal='" + cmbSucursal.SelectedValue.ToString + "'" +
                                      " and date(v.fechaalta)=date('" + fecha + "') and v.status=1 and vd.status=1" +
                                      " and v.id_sucursalventa in (select id_sucursal from sucursal where venta=1 and status=1)) ventas on (ventas.id_articulo=i.id_articulo)" +
                                 " where i.ID_SUCURSAL in (select id_sucursal from sucursal where venta=1 and status=1)  " +
                                 " and a.produccionsucursal=0 and i.status=1  and are.id_sucursalproveedor='" + cmbSucursal.SelectedValue.ToString() + "'   " +
                                 " AND A.COMPRAPROVEEDORSUC = 0  " +
                                 " group by i.id_articulo order by a.nombre ")

            Dim renglon As Integer = 0
            ' Rows are appended in order starting at 0, so a counter gives each new row's index.
            For Each articulo In tablaRenglones.Rows
                Dim row As New DataGridViewRow
                DataGridComprasVentas.Rows.Add(row)
                DataGridComprasVentas.Rows(renglon).Cells("ID_ARTICULO").Value = articulo(0).ToString
                DataGridComprasVentas.Rows(renglon).Cells("ARTICULO").Value = articulo(1).ToString
                renglon = renglon + 1
            Next

            generarDatos()

        Catch ex As Exception
            ' A failure is logged with the form name and method, and the grid stays as far as it
            ' was built.
            cnx.Log(ex.Message, Name, "generarReporte()")
        End Try

    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If DataGridComprasVentas.RowCount > 0 Then
            ' The export name is the form caption, the supplier name and the date as dd-MM-yyyy.
            funciones.GuardarExcel(ProgressBar1, DataGridComprasVentas, lblPorcentaje, Text + "-" + cmbSucursal.SelectedItem("NOMBRE").ToString + " " + Format(DateFecha.Value, "dd-MM-yyyy"), True, True)
        End If
    End Sub
    ''' <summary>
    ''' Fills one row per call and then calls itself for the next, starting at 0, so call depth
    ''' equals the number of rows. It stops once rowa passes the last row.
    ''' </summary>
    Private Sub generarDatos(Optional rowa As Integer = 0)
        Dim acumulado As Double = Double.Parse("0.0000")
        Dim acumuladoSuc As Double = Double.Parse("0.0000")
        ' Starts at 3, the second column of the first pair, and steps by 2 up to Count-3, so each
        ' step covers one branch pair. For example, with 8 columns it visits 3 and 5, touching 2–3
        ' and 4–5.
        Dim columna As Integer = 3
        Try

            If rowa <= DataGridComprasVentas.Rows.Count - 1 Then
                While columna <= DataGridComprasVentas.Columns.Count - 3
                    Dim tablaVentas As DataRow()
                    Dim tablaCompras As DataRow()
                    ' Both lookups use the article id from hidden column 0 and the branch id from
                    ' the column's DataPropertyName. Only the first matching line of each is used.
                    tablaVentas = tablaVenta.Select("Id_Articulo = '" + DataGridComprasVentas.Rows(rowa).Cells(0).Value.ToString() + "' And ID_SUCURSALVENTA = '" + DataGridComprasVentas.Columns(columna).DataPropertyName.ToString() + "'")
                    tablaCompras = tablaCompra.Select("Id_Articulo = '" + DataGridComprasVentas.Rows(rowa).Cells(0).Value.ToString() + "' And ID_SUCURSAL= '" + DataGridComprasVentas.Columns(columna).DataPropertyName.ToString() + "'")
                    ' With no sale, both cells get 0.0000 and no highlight, even if the branch
                    ' recorded a purchase, and neither total grows.
                    If tablaVentas.Length > 0 Then
                        DataGridComprasVentas.Rows(rowa).Cells(columna - 1).Value = tablaVentas(0)(2).ToString()
                        acumulado += tablaVentas(0)(2)
                        If tablaCompras.Length > 0 Then
                            DataGridComprasVentas.Rows(rowa).Cells(columna).Value = tablaCompras(0)(2).ToString()
                            acumuladoSuc += tablaCompras(0)(2)
                        Else
                            DataGridComprasVentas.Rows(rowa).Cells(columna).Value = "0.0000"
                        End If
                        ' Compares the text placed in the cells. Sent "10.0000" against purchased
                        ' "8.0000" turns both red, and a missing purchase ("0.0000") mismatches
                        ' any nonzero sale.
                        If (DataGridComprasVentas.Rows(rowa).Cells(columna - 1).Value <> DataGridComprasVentas.Rows(rowa).Cells(columna).Value) Then
                            DataGridComprasVentas.Rows(rowa).Cells(columna - 1).Style.BackColor = Color.OrangeRed
                            DataGridComprasVentas.Rows(rowa).Cells(columna - 1).Style.ForeColor = Color.White
                            DataGridComprasVentas.Rows(rowa).Cells(columna).Style.BackColor = Color.OrangeRed
                            DataGridComprasVentas.Rows(rowa).Cells(columna).Style.ForeColor = Color.White
                        End If
                    Else
                        DataGridComprasVentas.Rows(rowa).Cells(columna - 1).Value = "0.0000"
                        DataGridComprasVentas.Rows(rowa).Cells(columna).Value = "0.0000"
                    End If
                    columna += 2
                End While
                ' Totals add only the first matching line per branch, and purchases count only
                ' when a sale was also found.
                DataGridComprasVentas.Rows(rowa).Cells("ACUMULADO").Value = acumulado
                DataGridComprasVentas.Rows(rowa).Cells("ACUMULADOSUC").Value = acumuladoSuc
                rowa = rowa + 1
                generarDatos(rowa)
            End If
        Catch ex As Exception
            ' An exception here skips the recursive call, so this row and every later one stay
            ' unfilled.
            cnx.Log(ex.Message, Name, "generarDatos()")
        End Try
    End Sub

    Private Sub FormReporteComparativoComprasVentas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tablaimg As New DataTable
        tablaimg = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In tablaimg.Rows
            ' Each active image is converted in turn, so the last row returned sets the logo.
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
End Class
