' Builds a daily expense report form. On load it reads images with status 1 from the database and
' shows one as the logo. When the form is shown, and again before each search, the grid is
' emptied. The search button runs one query for purchase and expense records registered on the
' picked date and adds each result row to the grid. Query errors are logged with the form and
' method name, then shown to the user.
Imports MySql.Data.MySqlClient


Public Class FormReporteGastoDiario

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub FormReporteGastoDiario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Tabla As New DataTable
        Tabla = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In Tabla.Rows
            ' Each row overwrites imglogo, so the last row returned is the one displayed; with no
            ' rows the assignment never runs and PictureBox2 gets whatever imglogo already held.
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
    Private Sub FormReporteGastoDiario_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        limpiar()
    End Sub
    Private Sub limpiar()
        DataGridGastos.Rows.Clear()
    End Sub
    Private Sub MostrarReporteGasto()
        Try
            ' Clearing first keeps repeated searches from stacking results onto the previous day's
            ' rows.
            limpiar()
            Dim fecha As String
            fecha = funciones.ConvertirFechaaMysql(DateTimePicker1.Text)

            ' The subquery joins all companies linked to a purchase into one comma-separated
            ' value. The left join keeps purchases with no supplier, so the name is null. The
            ' inner join to cuentaporpagar, on the same branch, drops purchases without a payable
            ' record. A purchase with two payable records appears twice. date() on both sides
            ' ignores the time of day.
            Dim Leer As MySqlDataReader
            'Me saca solo la informacion de un día (la fecha se captura en la Busqueda debe ser en una fecha
            Leer = cnx.consulta(" select cg.id_compragasto ,cg.fechaalta, /*ge.empresa,*/  " & _
                                "  (select group_concat(empresa) from compragastodetalle cg2 " & _
                                " inner join gastoempresa ge2 on (ge2.id_gastoempresa = cg2.id_gastoempresa) " & _
                                " where cg2.id_compragasto =  cg.id_compragasto )  as empresa , " & _
                                " nombre,cg.folio,cg.subtotal,cg.descuento,cg.iva,cg.total,tipo,date(cp.fechapago) as Pagado " & _
                                " from compragasto cg " & _
                                " left join proveedor p on (cg.id_proveedor = p.id_proveedor) " & _
                                " /*inner join gastoempresa ge on (ge.ID_GASTOEMPRESA=cg.ID_GASTOEMPRESA)*/ " & _
                                " inner join tipopagocompra tc on (cg.ID_TIPOPAGOCOMPRA = tc.ID_TIPOPAGOCOMPRA) " & _
                                " inner join cuentaporpagar cp on (cp.id_compragasto = cg.id_compragasto and cp.ID_SUCURSAL = cg.id_sucursal) " & _
                                " where date(cg.Fechaalta)=date('" & fecha & "') and cg.status=1 ; ")

            If Leer.HasRows = True Then
                While Leer.Read
                    ' The eleven values follow the select-list order, so the grid's columns must
                    ' match that order.
                    DataGridGastos.Rows.Add(Leer.GetValue(0),
                                            Leer.GetValue(1),
                                            Leer.GetValue(2),
                                            Leer.GetValue(3),
                                            Leer.GetValue(4),
                                            Leer.GetValue(5),
                                            Leer.GetValue(6),
                                            Leer.GetValue(7),
                                            Leer.GetValue(8),
                                            Leer.GetValue(9),
                                            Leer.GetValue(10))
                End While
            End If
            Leer.Close()
            cnx.Desconectar()
        Catch ex As MySqlException
            ' Failures are logged and shown to the user.
            cnx.Log(ex.Message, Me.Name, "MostrarReporteGasto")
            ShowMessage.ShowMsg(ex.Message, ShowMsgImage.Critical)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarReporteGasto")
            ShowMessage.ShowMsg(ex.Message, ShowMsgImage.Critical)
        End Try
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        MostrarReporteGasto()
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
