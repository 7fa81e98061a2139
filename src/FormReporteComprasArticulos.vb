' Builds a purchases report for a date range from a MySQL database, grouped either by article or
' by supplier. On load, the form puts the active logo in PictureBox2 and gives both grids
' alternating row colours. Both grids are emptied when the form is shown and again before each
' search. A search runs one of two queries, chosen by RadioArticulo, and fills the matching grid
' while hiding the other. Totales then appends a totals row, and the Excel toolbar button exports
' whichever grid the last search left visible.
Imports System
Imports DevComponents.DotNetBar
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data
Imports DevComponents.DotNetBar.SuperGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class FormReporteComprasArticulos
    Dim cnx As New ClassConexion 'realizar la conexion hacia la bd
    Dim funciones As New ClassFunciones

    Private Sub FormReporteComprasArticulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tablaImagen As New DataTable
        tablaImagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each active image row is converted in turn, so if there are several, the last one is the
        ' image that ends up in PictureBox2.
        For Each row In tablaImagen.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
            ' Utilizar row
        Next
        PictureBox2.Image = (imglogo)

        'Personalizamos el grid de articulos
        With DataGridArt
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With

        'Personalizamos el grid de proveedores
        With DataGridProveedor
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With
    End Sub

    Private Sub FormReporteComprasArticulos_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The grids start empty until the first search fills them.
        Limpiar()
    End Sub

    ''' <summary>
    ''' Removes every row, including the previous TOTALES row, so results from one search never mix
    ''' with the next.
    ''' </summary>
    Private Sub Limpiar()
        DataGridArt.Rows.Clear()
        DataGridProveedor.Rows.Clear()
    End Sub


    Private Sub MostrarReporte()
        Dim FechaInicio As String = ""
        Dim FechaFin As String = ""
        Limpiar()
        ' Both dates pass through ConvertirFechaaMysql and are then joined into the SQL text. The
        ' range keeps fechaalta from the start of FechaInicio up to, but not including, the day
        ' after FechaFin. This means the whole end day counts, even when fechaalta carries a time.
        FechaInicio = funciones.ConvertirFechaaMysql(DateTimeInicio.Text)
        FechaFin = funciones.ConvertirFechaaMysql(DateTimeFin.Text)
        Dim dr As MySqlDataReader
        ' Declared here so that the Catch clause below reuses this variable.
        Dim ex As MySqlException
        Try
            If RadioArticulo.Checked = True Then
                DataGridArt.Visible = True
                DataGridProveedor.Visible = False
                ' Returns one row per active article with at least one line on an active purchase
                ' (c.status=1) in range; the final IS NOT NULL subquery drops articles with none.
                ' FRECUENCIA is the summed cantidadtotal, kept to 4 decimals when fractional (12.5
                ' becomes 12.5000) and whole otherwise. IMPORTE is importe plus iva truncated to 2
                ' decimals. MEDIA reuses @importe and @frecuencia from the same row, e.g. 250 / 4
                ' = 62.5, shown as 62.5000.
                dr = cnx.consulta(" SELECT ID_ARTICULO,CLAVE, NOMBRE, " & _
                                  " @frecuencia := " & _
                                  " (SELECT   " & _
                                  "if(mod(sum(cantidadtotal),1) > 0,truncate(sum(cantidadtotal),4),truncate(sum(cantidadtotal),0))  " & _
                                  " from compradetalle cd " & _
                                  " inner join compra c on (cd.id_compra = c.id_compra and c.id_sucursal=cd.id_sucursal)" & _
                                  " where  c.status=1 and ID_ARTICULO=a.id_articulo " & _
                                  " AND c.fechaalta >= date('" & FechaInicio & "') and c.fechaalta <" & _
                                  " date_add(date('" & FechaFin & "'), interval 1 day) )" & _
                                  " as FRECUENCIA, " & _
                                  " @importe := " & _
                                  " (SELECT truncate(sum(importe + cd.iva),2) from compradetalle cd " & _
                                  " inner join compra c on (cd.id_compra = c.id_compra and c.id_sucursal=cd.id_sucursal)" & _
                                  " where  c.status=1 and ID_ARTICULO=a.id_articulo " & _
                                  " AND c.fechaalta >= date('" & FechaInicio & "') and c.fechaalta <" & _
                                  " date_add(date('" & FechaFin & "'), interval 1 day))" & _
                                  " as IMPORTE, " & _
                                  " @media := if(mod(@importe / @frecuencia,1) > 0,truncate(@importe / @frecuencia,4),truncate(@importe / @frecuencia,0)) as MEDIA " & _
                                  " FROM articulo a" & _
                                  " WHERE a.STATUS=1 " & _
                                  " and ((SELECT sum(cantidadtotal) from compradetalle cd  " & _
                                  " inner join compra c on (cd.id_compra = c.id_compra and c.id_sucursal=cd.id_sucursal) " & _
                                  "where  c.status=1 and ID_ARTICULO=a.id_articulo  " & _
                                  " AND c.fechaalta >= date('" & FechaInicio & "') and c.fechaalta <" & _
                                  " date_add(date('" & FechaFin & "'), interval 1 day))) is not null " & _
                                  " order by a.id_tipoarticulo,a.clave; ")
                If dr.HasRows Then
                    While dr.Read()
                        ' Column 0 (the id) is skipped, so the five grid cells get CLAVE, NOMBRE,
                        ' FRECUENCIA, IMPORTE and MEDIA in that order.
                        DataGridArt.Rows.Add(dr.GetValue(1),
                                             dr.GetValue(2),
                                             dr.GetValue(3),
                                             dr.GetValue(4),
                                             dr.GetValue(5))
                    End While
                End If
                dr.Close()
                cnx.Desconectar()
                ' Totales runs only after every data row is in, so the TOTALES row lands last and
                ' its sum covers all of them.
                Totales()
            Else
                DataGridArt.Visible = False
                DataGridProveedor.Visible = True
                ' Only suppliers with INSUMO = 1 and at least one active purchase in range appear.
                ' FRECUENCIA counts those purchases, and TOTAL sums their TOTAL truncated to 2
                ' decimals in both branches of the if. MEDIA divides the two, e.g. 1000 / 3 =
                ' 333.333... truncated to 333.33. There is no ORDER BY, so rows come in whatever
                ' order MySQL returns them.
                dr = cnx.consulta(" SELECT p.id_proveedor,p.HOMOCLAVE,p.NOMBRE , " & _
                                  " @FRECUENCIA := (select count(id_compra) from compra where id_proveedor=p.id_proveedor and status=1 AND fechaalta " & _
                                  ">= date('" & FechaInicio & "') and fechaalta <" & _
                                  " date_add(date('" & FechaFin & "'), interval 1 day)) as FRECUENCIA, " & _
                                  " @TOTAL := (select if(mod(SUM(TOTAL),1) > 0,truncate(SUM(TOTAL),2),truncate(SUM(TOTAL),2)) from compra where id_proveedor=p.id_proveedor and status=1 " & _
                                  " AND fechaalta >= date('" & FechaInicio & "') and fechaalta <" & _
                                  " date_add(date('" & FechaFin & "'), interval 1 day)) as TOTAL, " & _
                                  " @MEDIA := if(mod((@TOTAL / @FRECUENCIA),1) > 0,truncate((@TOTAL / @FRECUENCIA),2),truncate((@TOTAL / @FRECUENCIA),2)) AS MEDIA " & _
                                  " FROM PROVEEDOR p WHERE p.INSUMO = 1 AND  (select if(mod(SUM(TOTAL),1) > 0,truncate(SUM(TOTAL),2),truncate(SUM(TOTAL),2)) from compra where id_proveedor=p.id_proveedor and status=1 " & _
                                  " AND fechaalta >= date('" & FechaInicio & "') and fechaalta <" & _
                                  " date_add(date('" & FechaFin & "'), interval 1 day)) " & _
                                  " IS NOT NULL  ;")
                If dr.HasRows Then
                    While dr.Read()
                        ' As in the article branch, the id in column 0 is skipped and the next
                        ' five columns fill the grid.
                        DataGridProveedor.Rows.Add(dr.GetValue(1),
                                                   dr.GetValue(2),
                                                   dr.GetValue(3),
                                                   dr.GetValue(4),
                                                   dr.GetValue(5))
                    End While
                End If
                dr.Close()
                cnx.Desconectar()
                ' Passing True makes Totales sum and extend the supplier grid instead of the
                ' article grid.
                Totales(True)
            End If
        Catch ex
            ' Errors are logged and shown to the user, and the grids stay cleared.
            cnx.Log(ex.Message, Me.Name, "MostrarReporte")
            ShowMessage.ShowMsg("Error al generar el reporte: " & ex.Message, ShowMsgImage.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Adds up the TOTALPROVEEDOR or TOTAL cell of every row already in the chosen grid, then
    ''' appends one row with TOTALES: in the second cell and the sum in the fourth. On an empty grid
    ''' the loop adds nothing, so the appended total is 0. The sum relies on each cell value
    ''' converting to Decimal.
    ''' </summary>
    Private Sub Totales(Optional Proveedor As Boolean = False)
        Dim total As Decimal = 0
        If Proveedor = True Then
            For Each row In DataGridProveedor.Rows
                total = total + row.Cells("TOTALPROVEEDOR").Value
            Next
            DataGridProveedor.Rows.Add("", "TOTALES:", "", total, "")
        Else
            For Each row In DataGridArt.Rows
                total = total + row.Cells("TOTAL").Value
            Next
            DataGridArt.Rows.Add("", "TOTALES:", "", total, "")
        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' Each click reruns the whole report from the current date pickers and radio choice.
        MostrarReporte()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' The grid to export is the one currently shown, set by the last search.
        If DataGridArt.Visible = True Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridArt, lblPorcentaje, "", True, True)
        Else
            funciones.GuardarExcel(ProgressBarAreas, DataGridProveedor, lblPorcentaje, "", True, True)
        End If
    End Sub


End Class
