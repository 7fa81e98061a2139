Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar
Imports Newtonsoft.Json
Imports DevComponents.DotNetBar.Controls

Partial Public Class FormVentaAtencionClientes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The clicked button carries the article id in its Name and the article text in its Tag, so
    ''' every button created for this handler must set both.
    ''' </summary>
    Private Sub BotonArticuloClick(ByVal sender As Object, ByVal e As EventArgs)

        Dim IdArticuloClickeado As String = ""
        Dim actualizarID_Depende As Boolean = False
        Dim cantidadBuscarID_Depende As Decimal = 0


        Try
            IdArticuloClickeado = CType(sender, Button).Name
            Dim nombreArticuloClickeado As String = CType(sender, Button).Tag


            ' When the button's name is 1311 and fnValidarSAD returns True, the click is refused.
            ' The alert is shown only when the selected platform value is 2 or less. The click is
            ' also ignored when checkPasoporel is checked.
            If IdArticuloClickeado = 1311 Then
                If fnValidarSAD() = True Then
                    If cmbPlataformas.SelectedValue > 2 Then
                        Exit Sub
                    Else
                        ShowMessage.ShowMsg("YA ESTA CAPTURADO EL SERVICIO A DOMICILIO", ShowMsgImage.Alert)
                        Exit Sub
                    End If

                ElseIf checkPasoporel.Checked = True Then
                    Exit Sub
                End If
            End If

            ' A non-zero id_producto_cambio means a component of parent id_padre is being replaced
            ' by the clicked article. Declining the prompt clears id_producto_cambio and id_padre,
            ' which leaves swap mode.
            If id_producto_cambio <> 0 Then
                Dim cantidadIncrementa As Decimal = 1
                ' This branch runs when the clicked article is not yet under this parent. A
                ' "hijoCambio" row is added for it, then the original component row is found again
                ' and its quantity in column 1 is lowered.
                If funciones.BuscarGridVentaCambio(IdArticuloClickeado, "ID_ARTICULO", "ID_DEPENDE", id_padre, IDPromo, DataGridVenta, promocion) = False Then
                    If funciones.MensajeRespuesta("¿Desea hacer cambio del producto?") = MsgBoxResult.Ok Then
                        AgregaCompuestoCambio(IdArticuloClickeado, id_padre, IDPromo)
                        funciones.BuscarGridVentaCambio(id_producto_cambio, "ID_ARTICULO", "ID_DEPENDE", id_padre, IDPromo, DataGridVenta, promocion)
                        ' The decrement comes from column 9. Any value above 1 divides by itself,
                        ' so 3 gives 3/3 = 1. A value of 1 or less is used as is, so 0.5 gives
                        ' 0.5.
                        If DataGridVenta.Item(9, DataGridVenta.CurrentRow.Index).Value > 1 Then
                            cantidadIncrementa = DataGridVenta.Item(9, DataGridVenta.CurrentRow.Index).Value / DataGridVenta.Item(9, DataGridVenta.CurrentRow.Index).Value
                        Else
                            cantidadIncrementa = DataGridVenta.Item(9, DataGridVenta.CurrentRow.Index).Value
                        End If
                        DataGridVenta.Item(1, DataGridVenta.CurrentRow.Index).Value -= cantidadIncrementa
                        actualizarID_Depende = True

                    Else
                        id_producto_cambio = 0
                        id_padre = 0
                    End If
                Else
                    ' The replacement is already in the grid. Its quantity goes up by the same
                    ' rule, column 8 records the replaced article id, and the original row is then
                    ' found and lowered.
                    If funciones.MensajeRespuesta("¿Desea hacer cambio del producto?") = MsgBoxResult.Ok Then
                        funciones.BuscarGridVentaCambio(IdArticuloClickeado, "ID_ARTICULO", "ID_DEPENDE", id_padre, IDPromo, DataGridVenta, promocion)
                        If DataGridVenta.Item(9, DataGridVenta.CurrentRow.Index).Value > 1 Then
                            cantidadIncrementa = DataGridVenta.Item(9, DataGridVenta.CurrentRow.Index).Value / DataGridVenta.Item(9, DataGridVenta.CurrentRow.Index).Value
                        Else
                            cantidadIncrementa = DataGridVenta.Item(9, DataGridVenta.CurrentRow.Index).Value

                        End If
                        DataGridVenta.Item(1, DataGridVenta.CurrentRow.Index).Value += cantidadIncrementa
                        DataGridVenta.Item(8, DataGridVenta.CurrentRow.Index).Value = id_producto_cambio
                        funciones.BuscarGridVentaCambio(id_producto_cambio, "ID_ARTICULO", "ID_DEPENDE", id_padre, IDPromo, DataGridVenta, promocion)
                        If DataGridVenta.Item(9, DataGridVenta.CurrentRow.Index).Value > 1 Then
                            cantidadIncrementa = DataGridVenta.Item(9, DataGridVenta.CurrentRow.Index).Value / DataGridVenta.Item(9, DataGridVenta.CurrentRow.Index).Value
                        Else
                            cantidadIncrementa = DataGridVenta.Item(9, DataGridVenta.CurrentRow.Index).Value
                        End If
                        DataGridVenta.Item(1, DataGridVenta.CurrentRow.Index).Value -= cantidadIncrementa
                        actualizarID_Depende = True
                    Else
                        id_producto_cambio = 0
                        id_padre = 0
                    End If
                End If
                MostrarBotonesFamilia(0)
                CalcularTotalVenta()
                ventas.colorearGrid("CANTIDAD", DataGridVenta)

                ' The clicked row is searched again so that the grid selection lands on the
                ' replacement after recolouring.
                If actualizarID_Depende = True Then
                    funciones.BuscarGridVentaCambio(IdArticuloClickeado, "ID_ARTICULO", "ID_DEPENDE", id_padre, IDPromo, DataGridVenta, promocion)
                End If

                IDPromo = ""
                Exit Sub
            End If

            ' In normal mode, a False result means the article is not yet in the sale under the
            ' current id_padre.
            Dim buscadorArticulo = funciones.BuscarTextoGridVenta(IdArticuloClickeado, "ID_ARTICULO", "ID_DEPENDE", id_padre, DataGridVenta, promocion)
            If buscadorArticulo = False Then
                If promocion = True And promocion And Not consumo Then
                    'Se verifica si esta en modo hijo
                    If id_padre <> 0 Then
                        '*****************Se crea un identificador especial para cada combo de la promoción************************
                        Dim id_padre_promo As Integer = id_padre

                        'Se verifica que el elemento del combo no exista en la venta
                        If funciones.BuscarPromocion(nombreArticuloClickeado, "ARTICULO", "id_depende", id_padre_promo, DataGridVenta, promocion) = False Then
                            Me.AgregaArticuloyCompuesto(IdArticuloClickeado, id_producto_cambio, 1)
                        Else
                            'Si existe aumenta la cantidad 1
                            cantidadBuscarID_Depende = DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value

                            If cantidadPromo > cantidadBuscarID_Depende Then
                                AumentaDisminuyeCantidad(1, True)
                            End If

                        End If

                    Else
                        'Se verifica que el articulo no exista en la venta
                        If funciones.BuscarTextoGridVenta(nombreArticuloClickeado, "ARTICULO", Nothing, 0, DataGridVenta, promocion) = False Then
                            Me.AgregaArticuloyCompuesto(IdArticuloClickeado, id_producto_cambio, 1)
                        Else
                            cantidadBuscarID_Depende = DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value
                            ' A row whose column 2 equals column 7 was added as its own parent, as
                            ' at the Rows.Add calls below. That row is raised without checking
                            ' cantidadPromo.
                            If DataGridVenta.Item(2, DataGridVenta.CurrentRow.Index).Value = DataGridVenta.Item(7, DataGridVenta.CurrentRow.Index).Value Then
                                AumentaDisminuyeCantidad(1, True)
                            ElseIf cantidadPromo > cantidadBuscarID_Depende Then
                                AumentaDisminuyeCantidad(1, True)
                            End If
                        End If
                    End If
                    ' Once one element of a promotion combo has been chosen, promotion mode ends
                    ' and the family buttons are rebuilt for ordinary articles.
                    If id_padre <> 0 Then
                        id_padre = 0
                        promocion = False
                        Me.CrearBotonesFamilia()

                    End If

                ElseIf consumo Then

                Else

                    Me.AgregaArticuloyCompuesto(IdArticuloClickeado, id_producto_cambio, 1)

                End If

                Me.CalcularTotalVenta()


                ventas.colorearGrid("CANTIDAD", DataGridVenta)

                ' The row is searched by its text after the grid is rebound, so that CurrentRow
                ' points at the article just added.
                funciones.BuscarTextoGridVenta(nombreArticuloClickeado, "ARTICULO", "ID_DEPENDE", id_padre, DataGridVenta, promocion)
            Else
                If consumo Then

                Else
                    ' The article is already present, so its quantity goes up by one unless
                    ' consumo is set.
                    Me.AumentaDisminuyeCantidad(1, True)
                End If

            End If

        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "BotonArticuloClick")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "BotonArticuloClick")
        End Try
    End Sub
    Public Sub CalcularTotalVenta()

        Try

            ' An empty sale hides the final payment panel. The total below then comes out as 0.00.
            If DataGridVenta.RowCount <= 0 Then
                If PanelVentaFinal.Visible = True Then
                    PanelVentaFinal.Visible = False
                End If
            End If

            Dim TotalVenta As Decimal = 0
            Dim contador As Integer = 0

            ' PRECIO is summed as stored, with no multiplication by a quantity. Cells whose text
            ' is empty, such as DBNull values, are skipped. Component rows are added with price 0,
            ' so they add nothing.
            For Each Items In DataGridVenta.Rows
                If Items.Cells("PRECIO").Value.ToString() <> "" Then
                    TotalVenta += Items.Cells("PRECIO").Value
                End If
            Next

            ' For example, rows of 45.00, 0 and 1189.50 sum to 1234.50 and display as "1,234.50".
            txtTotalVenta.Text = Format(TotalVenta, "##,##0.00")
            ' The list of article ids is rebuilt from the grid before EliminaPromoVenta receives
            ' it, so it always reflects the rows just totalled.
            ArregloIdArticulo = ventas.arregloArticulosVenta(DataGridVenta)
            EliminaPromoVenta(ArregloIdArticulo)

        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "CalcularTotalVenta")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "CalcularTotalVenta")
        End Try
    End Sub
    ''' <summary>
    ''' This routine adds one parent row for an article or promotion, followed by that article's
    ''' components. id_articulo is a promotion id when promocion is True. Only the first row
    ''' returned is used.
    ''' </summary>
    Private Sub AgregaArticuloyCompuesto(ByVal id_articulo As Integer, ByVal id_cambio As Integer, Optional ByVal cantidad As Double = 1)
        Dim rs As MySqlDataReader

        Dim contador_padre As New ArrayList
        Dim id_depende As String = ""
        Dim padre As String = ""
        Dim id_articulo_local As Integer = 0
        Try
            ' id_articulo_local starts as the selected platform, which feeds the price join. In
            ' promotion mode it is later reused as the parent id.
            If cmbPlataformas.SelectedValue > 0 Then
                id_articulo_local = cmbPlataformas.SelectedValue
            End If

            Dim sql As String
            If promocion = True Then

                ' The promotion price is p.precio when that is non-zero. Otherwise, with a
                ' discount, it is the summed detail price minus the rounded percentage: 2×50 +
                ' 1×30 = 130 at 10% gives 130 − 13.00 = 117.00. Otherwise it is the
                ' quantity-weighted sum. The puntos column is always 0.
                rs = cnx.consulta(" SELECT pd.id_articulo, p.nombre, a.compuesto, " _
                                   & " case " _
                                   & " when p.precio != 0.00  then p.precio " _
                                   & " when p.descuento != 0.00  " _
                                   & " then sum(pd.cantidad*a.precioventa) - ROUND((sum(pd.cantidad*a.precioventa) * (p.descuento/100)), 2) " _
                                   & " Else " _
                                   & " sum(pd.cantidad*ifnull(p.precio,a.precioventa)) " _
                                   & " End" _
                                   & " as precio, if(a.puntos is not null,0,0) as puntos, p.id_promocion, p.compraminima, " _
                                   & " (SELECT GROUP_CONCAT(id_articulo) FROM promocionaplica where id_promocion='" & id_articulo & "') as aplica, p.especial, p.cantidadespecial,p.cantidadxticket,p.SOLOMOST " _
                                   & " FROM promocion p  " _
                                   & " inner join promociondetalle pd on (pd.id_promocion = p.id_promocion) " _
                                   & " inner join articulo a on (pd.ID_ARTICULO = a.ID_ARTICULO) " _
                                   & " where p.status=1 AND a.status=1 AND p.id_promocion='" & id_articulo & "';")
                id_depende = id_articulo

            Else
                ' With ListaPrecios 30, the price comes from listadeprecios, and 0.00 is used when
                ' the article has no entry there.
                If ListaPrecios = 30 Then
                    sql = "SELECT a.ID_ARTICULO, " _
                        & "IFNULL(DESCRIPCION_TICKET, NOMBRE) as NOMBRE, " _
                        & "compuesto, " _
                        & "if(lp.precioventa is null,0.00,lp.precioventa) as precio, " _
                        & "PUNTOS " _
                        & "FROM articulo a left join listadeprecios lp on a.id_articulo = lp.id_articulo " _
                        & "WHERE a.ID_ARTICULO = " & id_articulo & " AND a.status=1 LIMIT 0,1"
                Else
                    ' An active platform price wins. Otherwise precioventa is raised by porcentaje
                    ' and rounded to a whole number, so 85 at 15% gives ROUND(97.75) = 98. A null
                    ' porcentaje nulls that expression and falls back to plain precioventa.
                    sql = "SELECT a.ID_ARTICULO, " _
              & "IFNULL(a.DESCRIPCION_TICKET, a.NOMBRE) as NOMBRE, " _
              & "a.compuesto, " _
              & "IFNULL(p.precio,IfNULL(ROUND((if(precioventa is null,0.00,precioventa) * (porcentaje/100))+if(precioventa is null,0.00,precioventa)),if(precioventa is null,0.00,precioventa))) PRECIO, " _
              & "a.PUNTOS " _
              & "FROM articulo a " _
              & "LEFT JOIN plataforma_articulo_precio p on p.id_articulo = a.id_articulo AND p.id_plataforma = " & id_articulo_local & " AND p.status = 1 " _
              & "WHERE a.ID_ARTICULO = " & id_articulo & " AND a.status=1 LIMIT 0,1;"
                End If


                rs = cnx.consulta(sql)
            End If

            If rs.HasRows Then
                rs.Read()

                If promocion = True Then

                    ' A promotion chosen at top level is its own parent. Inside a combo, id_padre
                    ' becomes the parent so that the element groups under it.
                    If id_padre = 0 Then
                        id_articulo_local = rs.GetValue(0)
                    Else
                        id_articulo_local = id_padre
                    End If

                    ' Column 11 is SOLOMOST. A value of 1 blocks the promotion unless the sale is
                    ' marked with checkPasoporel. The reader is closed before exiting.
                    If rs.GetValue(11).ToString() <> "" Then
                        If rs.GetValue(11) = 1 Then
                            If checkPasoporel.Checked = False Then
                                ShowMessage.ShowMsg("PARA CAPTURAR ÉSTA PROMOCIÓN LA VENTA DEBE MARCARSE COMO PASO POR EL", ShowMsgImage.Info)
                                rs.Close()
                                cnx.Desconectar()
                                Exit Sub
                            End If

                        End If
                    End If

                    ' Promotion rows also carry compraminima, aplica, cantidadxticket and
                    ' SOLOMOST. They are not added to contador_padre, so they get no component
                    ' rows.
                    ventas.VentaTable.Rows.Add(cantidad, Nothing, rs.GetValue(0), rs.GetValue(1), rs.GetValue(3), rs.GetValue(3), "padre", _
                                               id_articulo_local, Nothing, 1, rs.GetValue(4), Convert.ToInt32(promocion), id_depende, "", rs.GetValue(6), rs.GetValue(7), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, rs.GetValue(10), rs.GetValue(11))

                Else

                    ' Only ordinary articles queue their id for the component lookup that follows.
                    contador_padre.Add(rs.GetValue(0))
                    ventas.VentaTable.Rows.Add(cantidad, Nothing, rs.GetValue(0), rs.GetValue(1), rs.GetValue(3), rs.GetValue(3), "padre", _
                                                rs.GetValue(0), Nothing, 1, rs.GetValue(4), Convert.ToInt32(promocion), id_depende, "", Nothing, Nothing)

                End If

            End If


            rs.Close()
            cnx.Desconectar()
            ' Se buscan los compuestos asignados al artículo
            For Each Item As String In contador_padre
                ' Components are limited to active, sellable articles in families flagged extra or
                ' bebida. Each child quantity is the recipe quantity times cantidad, so a recipe
                ' quantity of 2 with cantidad 3 gives 6, at price 0.
                rs = cnx.consulta(" SELECT a2.ID_ARTICULO, IFNULL(a2.DESCRIPCION_TICKET, a2.NOMBRE) as compuesto, ac.CANTIDAD " _
                                & " FROM compuestodetalle ac " _
                                & " INNER JOIN articulo a ON (a.id_articulo=ac.ID_ARTICULOCOMPUESTO) " _
                                & " INNER JOIN articulo a2 ON (a2.ID_ARTICULO = ac.id_articulo) " _
                                & " INNER JOIN familia f ON (a2.id_familia = f.id_familia ) " _
                                & "WHERE a.id_articulo= " & Item & " AND ( f.extra=1 OR f.bebida=1)  AND a.STATUS=1 AND a2.status=1 AND ac.status=1 AND a2.venta=1;")
                If rs.HasRows Then
                    While rs.Read
                        ventas.VentaTable.Rows.Add(Nothing, rs.GetValue(2) * cantidad, rs.GetValue(0), rs.GetValue(1), 0, 0, "hijo",
                                                   Item, Nothing, rs.GetValue(2), 0, Convert.ToInt32(promocion), id_depende, Nothing, Nothing, Nothing)
                    End While
                End If
                rs.Close()
                cnx.Desconectar()
            Next

            ' The grid is rebound after every insert, so it shows the new rows sorted by
            ' id_depende and then promo.
            Dim myDataView As New DataView(ventas.VentaTable)
            myDataView.Sort = "id_depende ASC, promo asc"
            DataGridVenta.DataSource = myDataView
            ArregloIdArticulo = ventas.arregloArticulosVenta(DataGridVenta)

        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "AgregaArticuloyCompuesto()")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "AgregaArticuloyCompuesto()")
        End Try

    End Sub
    ''' <summary>
    ''' This routine looks up whether id_articulo is an allowed replacement for a component of
    ''' parent id_padre. When it is, one "hijoCambio" row is added carrying the parent id and the
    ''' replaced component id, and id_promo is used as its id_depende.
    ''' </summary>
    Private Sub AgregaCompuestoCambio(ByVal id_articulo As Integer, ByVal id_padre As Integer, Optional id_promo As String = "")
        Dim rs As MySqlDataReader
        Try

            rs = cnx.consulta("SELECT cdc.CANTIDAD, cdc.ID_ARTICULO as art_cambiar, IFNULL(a.DESCRIPCION_TICKET, a.NOMBRE) as NOMBRE," _
                              & " cd.ID_ARTICULOCOMPUESTO as id_depende, cd.id_articulo as id_cambio" _
                              & " FROM compuestodetallecambio cdc" _
                              & " INNER JOIN compuestodetalle cd ON (cdc.ID_COMPUESTODETALLE=cd.id_compuestodetalle)" _
                              & " INNER JOIN articulo a ON (cdc.ID_ARTICULO=a.id_articulo)" _
                              & " WHERE cdc.status=1 AND a.status=1 and cdc.ID_ARTICULO='" & id_articulo & "' AND cd.ID_ARTICULOCOMPUESTO='" & id_padre & "';")

            If rs.HasRows Then
                rs.Read()
                ' Only the first matching replacement is read. The quantity from cdc.CANTIDAD goes
                ' in both the quantity column and column 9, and the price is 0.
                ventas.VentaTable.Rows.Add(Nothing, rs(0), rs.GetValue(1), rs.GetValue(2), 0, 0, "hijoCambio", _
                                           rs.GetValue(3), rs.GetValue(4), rs(0), 0, Convert.ToInt32(promocion), id_promo, Nothing, Nothing)

            End If


            rs.Close()
            Dim myDataView As New DataView(ventas.VentaTable)
            myDataView.Sort = "id_depende ASC, promo asc"
            DataGridVenta.DataSource = myDataView
            ArregloIdArticulo = ventas.arregloArticulosVenta(DataGridVenta)
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "AgregaArticuloyCompuesto()")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "AgregaArticuloyCompuesto()")
        End Try

    End Sub
    ''' <summary>
    ''' The shared Recorrer offset moves by one page step, and the family buttons are redrawn from
    ''' it.
    ''' </summary>
    Private Sub btnRecorrerIzq_Click(sender As Object, e As EventArgs)
        Recorrer -= 1
        Me.MostrarBotonesFamilia(Recorrer)
    End Sub
    Private Sub btnRecorrerDer_Click(sender As Object, e As EventArgs)
        Recorrer += 1
        Me.MostrarBotonesFamilia(Recorrer)
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        ' A sale in progress is discarded on close, so confirmation is asked only when the grid
        ' has rows.
        If DataGridVenta.RowCount > 0 Then
            If ShowMessage.ShowMsg("TIENE UNA VENTA EN PROCESO, " & vbNewLine & " SE LIMPIARÁ LA INFORMACIÓN DE LA VENTA " & vbNewLine & "¿DESEA CONTINUAR?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub
End Class
