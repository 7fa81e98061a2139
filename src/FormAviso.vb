Imports MySql.Data.MySqlClient

Public Class FormAviso

    Dim cnx As New ClassConexion()
    Dim funciones As New ClassFunciones()
    Dim perfil As New ClassPerfiles()


    Private Sub FormAviso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MostrarRecordatorioPagos()
        MostrarMinimosInventario()
    End Sub


    'Muestra los pagos pendientes que tiene que hacer la empresa en el actual mes
    Private Sub MostrarRecordatorioPagos()
        Try
            ' Paso is 0 once today's day has reached the payment day, else 1. With diapago 15 it
            ' is 0 on the 20th and 1 on the 10th. The month of inicia is matched, in this year or an
            ' earlier one, against now(); a start moved into a later year waits for it.
            DataGridPagos.DataSource = cnx.DataTable(" select gd.id_gastodetalle,g.gasto,s.nombre as sucursal,gd.diapago,month(inicia) as inicia, if(day(now()) >= gd.diapago,0,1) as paso  from gastodetalle gd " &
                                                     " inner join gasto g on (gd.id_gasto = g.id_gasto)  " &
                                                     " inner join sucursal s on (gd.id_sucursal = s.id_sucursal)  " &
                                                     " where month(inicia) = month(now()) and year(inicia) <= year(now()) and gd.status = 1 order by diapago;")
            ' The panel is hidden when nothing is pending.
            If DataGridPagos.RowCount > 0 Then
                PanelPagosPendientes.Visible = True
            Else
                PanelPagosPendientes.Visible = False
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "MostrarRecordatorio")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "MostrarRecordatorio")
        End Try
    End Sub

    'Si seleccionas un gasto por su fila se te pedira confirmar si quieres pagarlo y actualizara el mes para que ya no se muestre en el recordatorio de pagos
    Private Sub DataGridPagos_DoubleClick(sender As Object, e As EventArgs) Handles DataGridPagos.DoubleClick
        Try
            ' The columns are read by position: 0 is the hidden id, 1 the expense and 2 the
            ' branch. This depends on the designer's column order.
            If funciones.MensajeRespuesta("¿Desea quitar el gasto: " & DataGridPagos(1, DataGridPagos.CurrentRow.Index).Value &
                                    " de " & DataGridPagos(2, DataGridPagos.CurrentRow.Index).Value & " de la lista de Recordatorio?") = MsgBoxResult.Ok Then
                Dim ID_GASTODETALLE As Integer = DataGridPagos(0, DataGridPagos.CurrentRow.Index).Value
                ' Moving inicia forward by periodo months takes it out of the current month, so
                ' the reload drops it. With periodo 1, a March start becomes April.
                cnx.manipuladorDatos("update gastodetalle set inicia = date_add(inicia, interval periodo  month), actualizacion=now() where id_gastodetalle = " & ID_GASTODETALLE & " ;", False)
                MostrarRecordatorioPagos()

            End If

        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "DataGridPagos_DoubleClick")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridPagos_DoubleClick")
        End Try
    End Sub

    'Se muestran los articulos de la sucursal cuyas existencias es menor que el reorden establecido para pedirles mas
    Private Sub MostrarMinimosInventario()
        ' Pedido is reorden minus existencia. With reorden 20 and existencia 5 it is 15. It is
        ' always above zero because of the filter.
        DataGridPedidos.DataSource = cnx.DataTable("select i.id_articulo,nombre as articulo,existencia,minimo ,reorden - existencia as pedido from inventario i  " &
                                                " inner join articulo a on (a.id_articulo = i.id_articulo)  " &
                                                " where existencia < reorden and i.id_sucursal = " & IDSucursal & "  order by pedido desc;")
    End Sub

    'Da estilo rojo a los gastos cuyo paso es 0 lo que indica que no se ha pagado ese mes
    Private Sub DataGridPagos_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridPagos.CellFormatting
        funciones.GridRojo(DataGridPagos, "PASO")
    End Sub

    'Se ejecura luego de que el Load y todos los recursos se hayan desplegado
    Private Sub FormAviso_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        perfil.PermisosVentana(Me)
    End Sub
End Class
