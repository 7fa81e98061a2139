' Adjusts item quantities in the sale grid DataGridVenta and checks promotions linked to those
' items. AumentaDisminuyeCantidad reads the current row's dependency, promotion flag and promotion
' id, then takes one of three paths: a promotion row being increased, an ordinary increase, or a
' decrease or removal. Each path rewrites column 0 and recomputes column 4 as column 0 times
' column 5, so CalcularTotalVenta must run after every change to keep the total in step.
' eliminarArtPromocionRelacionadoACompuestoPadre asks before dropping promotions whose APLICA list
' includes the current article. buscarPromocion checks whether a promotion is still open for the
' current sale total and articles.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Data.OleDb
Imports System.Math
Imports MySql.Data.MySqlClient

Partial Public Class FormVentaAtencionClientes
    Inherits System.Windows.Forms.Form


#Region "R E A L I Z A   V E N T A"
    ''' <summary>
    ''' cantidad is the step and suma picks increase (True) or decrease. Everything works on
    ''' DataGridVenta.CurrentRow, so a missing current row raises an exception, which the Catch
    ''' logs.
    ''' </summary>
    Private Sub AumentaDisminuyeCantidad(cantidad As Integer, Optional suma As Boolean = True)
        ' Set the first time a negative child quantity is moved onto another row, so that move
        ' happens at most once per call.
        Dim cEliminadosCompuesto As Boolean = False
        Try
            'CODIGO AGREGADO-----------------------------------------------
            Dim iddepende As Integer = DataGridVenta.Item(2, DataGridVenta.CurrentRow.Index).Value
            Dim Posicion_eliminar As Integer
            ' Column 7 holds the dependency id shared by a promotion row and its items, while
            ' column 2 holds this row's own id. When they are equal, the row is the promotion
            ' header.
            Dim id_depende_promocion As Integer = CInt(DataGridVenta.Item(7, DataGridVenta.CurrentRow.Index).Value)
            Dim promocion As Integer = CInt(DataGridVenta.Item(11, DataGridVenta.CurrentRow.Index).Value)
            Dim id_promocion As String = DataGridVenta.Item(12, DataGridVenta.CurrentRow.Index).Value.ToString
            Dim compuestoo As String = DataGridVenta.Item(8, DataGridVenta.CurrentRow.Index).Value.ToString
            Dim articulo As String = DataGridVenta.Item(3, DataGridVenta.CurrentRow.Index).Value.ToString
            ' When promocion is 1 and suma is True, the method returns at the end of this block. A
            ' promotion row being decreased goes on to the shared decrease path below.
            If promocion = 1 Then
                Dim promo_padre As Decimal = 0
                ' maximo_hijos is this promotion row's current quantity. promo_padre becomes the
                ' quantity of the first non-promotion row (column 11 = 0) whose column 2 equals
                ' this row's column 7.
                Dim maximo_hijos As Decimal = CDec(DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value)
                If suma = True Then
                    For r As Integer = 0 To DataGridVenta.RowCount - 1
                        If Trim(DataGridVenta.Item(0, r).Value.ToString) <> "" And DataGridVenta.Item(2, r).Value = id_depende_promocion And DataGridVenta.Item(11, r).Value = 0 Then
                            promo_padre = CDec(DataGridVenta.Item(0, r).Value)
                            Exit For

                        End If
                    Next
                    ' This is the promotion header. An increase is allowed only while
                    ' buscarPromocion still finds the promotion valid. If it does not, nothing
                    ' changes here, but column 4 and the total are still recomputed below.
                    If id_depende_promocion = iddepende Then
                        If buscarPromocion(id_promocion) = True Then

                            Dim art_aplica_anterior As String
                            Dim cant_ticket As Integer = 0
                            If DataGridVenta.Item("APLICA", DataGridVenta.CurrentRow.Index).Value.ToString = "" Then
                                art_aplica_anterior = ""
                            Else
                                art_aplica_anterior = DataGridVenta.Item("APLICA", DataGridVenta.CurrentRow.Index).Value
                            End If

                            ' APLICA is a comma-separated list of article ids, such as "10,12". An
                            ' empty cell splits into a single empty entry, which matches no
                            ' ID_ARTICULO.
                            Dim APLICA_arreglo() As String = art_aplica_anterior.Split({","c})
                            If DataGridVenta.Item("CANTIDADXTICKET", DataGridVenta.CurrentRow.Index).Value.ToString <> "" Then
                                cant_ticket = DataGridVenta.Item("CANTIDADXTICKET", DataGridVenta.CurrentRow.Index).Value
                            End If

                            ' existe_en_grid adds up CANTIDAD over "padre" rows whose article is
                            ' listed in APLICA. For example, rows for article 10 with quantity 2
                            ' and article 12 with quantity 1 give 3.
                            Dim existe_en_grid As Integer = 0
                            For Each row As DataGridViewRow In DataGridVenta.Rows
                                If row.Cells("COMPUESTO").Value = "padre" And APLICA_arreglo.Contains(row.Cells("ID_ARTICULO").Value.ToString) Then
                                    existe_en_grid = existe_en_grid + row.Cells("CANTIDAD").Value
                                End If
                            Next
                            ' While the promotion count is below existe_en_grid, the step is
                            ' added, scaled by cantidadProducto. With CANTIDAD 2, cantidadProducto
                            ' 1, a step of 1 and no ticket limit, it becomes 3. The next increase
                            ' fails this test.
                            If DataGridVenta.Item("CANTIDAD", DataGridVenta.CurrentRow.Index).Value < existe_en_grid Then
                                If cant_ticket = 0 Then
                                    DataGridVenta.Item("CANTIDAD", DataGridVenta.CurrentRow.Index).Value = DataGridVenta.Item("CANTIDAD", DataGridVenta.CurrentRow.Index).Value + cantidad * DataGridVenta.Item("cantidadProducto", DataGridVenta.CurrentRow.Index).Value

                                Else
                                    ' A nonzero CANTIDADXTICKET caps the result. With a cap of 4,
                                    ' a count of 3 and a step of 2 would give 5, so the limit
                                    ' message is shown and nothing changes.
                                    If DataGridVenta.Item("CANTIDAD", DataGridVenta.CurrentRow.Index).Value + cantidad * DataGridVenta.Item("cantidadProducto", DataGridVenta.CurrentRow.Index).Value <= cant_ticket Then
                                        DataGridVenta.Item("CANTIDAD", DataGridVenta.CurrentRow.Index).Value = DataGridVenta.Item("CANTIDAD", DataGridVenta.CurrentRow.Index).Value + cantidad * DataGridVenta.Item("cantidadProducto", DataGridVenta.CurrentRow.Index).Value
                                    Else
                                        ShowMessage.ShowMsg("SE LLEGO AL LIMITE DE " & articulo & " PERMITIDOS", ShowMsgImage.Info)
                                    End If
                                End If
                            Else
                                ' Once the count has reached the listed articles' total, an APLICA
                                ' list always blocks further increases. Without a list, only the
                                ' ticket cap applies.
                                If art_aplica_anterior <> "" Then
                                    ShowMessage.ShowMsg("SE LLEGO AL LIMITE DE " & articulo & " PERMITIDOS", ShowMsgImage.Info)
                                Else
                                    If cant_ticket = 0 Then
                                        DataGridVenta.Item("CANTIDAD", DataGridVenta.CurrentRow.Index).Value = DataGridVenta.Item("CANTIDAD", DataGridVenta.CurrentRow.Index).Value + cantidad * DataGridVenta.Item("cantidadProducto", DataGridVenta.CurrentRow.Index).Value

                                    Else
                                        If DataGridVenta.Item("CANTIDAD", DataGridVenta.CurrentRow.Index).Value + cantidad * DataGridVenta.Item("cantidadProducto", DataGridVenta.CurrentRow.Index).Value <= cant_ticket Then
                                            DataGridVenta.Item("CANTIDAD", DataGridVenta.CurrentRow.Index).Value = DataGridVenta.Item("CANTIDAD", DataGridVenta.CurrentRow.Index).Value + cantidad * DataGridVenta.Item("cantidadProducto", DataGridVenta.CurrentRow.Index).Value
                                        Else
                                            ShowMessage.ShowMsg("SE LLEGO AL LIMITE DE " & articulo & " PERMITIDOS", ShowMsgImage.Info)
                                        End If
                                    End If
                                End If
                            End If

                        Else
                            'Validación no debe agregarse la promoción por que en las que se esta validando el monto no esta disponible la promoción
                        End If
                    Else
                        ' A promotion item that is not the header grows only while the matching
                        ' base row's quantity is still larger than its own. This keeps items from
                        ' exceeding what they depend on.
                        If promo_padre > maximo_hijos Then
                            DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value = DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value + cantidad
                        End If

                    End If
                    ' Column 4 is rebuilt from quantity (column 0) times column 5 before the total
                    ' is recalculated and the method returns early.
                    DataGridVenta.Item(4, DataGridVenta.CurrentRow.Index).Value = DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value * DataGridVenta.Item(5, DataGridVenta.CurrentRow.Index).Value
                    CalcularTotalVenta()
                    Exit Sub
                End If

            End If


            'CODIGO AGREGADO-----------------------------------------------
            If DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value.ToString <> "" Then
                'CODIGO AGREGADO-----------------------------------------------
                If suma = True Then
                    ' The step is scaled by column 9 of the same row. For example, quantity 2 with
                    ' step 1 and column 9 equal to 3 gives 5.
                    DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value = DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value + (cantidad * DataGridVenta.Item(9, DataGridVenta.CurrentRow.Index).Value)
                    DataGridVenta.Item(4, DataGridVenta.CurrentRow.Index).Value = DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value * DataGridVenta.Item(5, DataGridVenta.CurrentRow.Index).Value

                    'aumenta cantidad de articulos al expandir compuestos
                    For Each row As DataGridViewRow In DataGridVenta.Rows
                        ' Child rows of a composite in the same group get column 1 raised by the
                        ' step times their own column 9. A group means the same id_depende, promo
                        ' flag and id_promocion, with a non-empty cantidad_extra.
                        If Not row.Cells("cantidad_extra").Value.ToString = "" And row.Cells("compuesto").Value.ToString = "hijo" _
                                And row.Cells("id_depende").Value.ToString() = id_depende_promocion And row.Cells("promo").Value = promocion And row.Cells("id_promocion").Value.ToString() = id_promocion Then
                            DataGridVenta.Item(1, row.Index).Value = DataGridVenta.Item(1, row.Index).Value + (cantidad * DataGridVenta.Item(9, row.Index).Value)
                        End If
                    Next
                Else
                    ' A quantity of 1 or less, or a zero step, means the row would be emptied, so
                    ' the user is asked to remove it.
                    If DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value <= 1 Or cantidad = 0 Then
                        Dim resp As MsgBoxResult
                        resp = funciones.MensajeRespuesta("¿Desea eliminar este articulo?")
                        If resp = MsgBoxResult.Ok Then
                            ' A promotion row is removed together with its dependency id. An
                            ' ordinary row is removed only after any promotions that apply to it
                            ' have been confirmed for deletion. Otherwise the method stops without
                            ' recalculating.
                            If promocion = 1 Then
                                EliminaProductoLista(iddepende, promocion, id_promocion, id_depende_promocion)
                            Else
                                If eliminarArtPromocionRelacionadoACompuestoPadre() = True Then
                                    EliminaProductoLista(iddepende, promocion,
                            id_promocion, "")
                                Else
                                    Exit Sub
                                End If
                            End If
                            CalcularTotalVenta()
                            MostrarBotonesFamilia(0)
                        End If
                    Else

                        ' The decrease goes ahead only if the user accepts removing any linked
                        ' promotions. Refusing leaves the row unchanged.
                        If eliminarArtPromocionRelacionadoACompuestoPadre() = True Then
                            'CODIGO AGREGADO-----------------------------------------------
                            DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value = DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value - (cantidad * DataGridVenta.Item(9, DataGridVenta.CurrentRow.Index).Value)
                            DataGridVenta.Item(4, DataGridVenta.CurrentRow.Index).Value = DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value * DataGridVenta.Item(5, DataGridVenta.CurrentRow.Index).Value

                            'DISMINUYE CANTIDAD DE ARTICULOS AL EXPANDIR COMPUESTOS
                            For Each row As DataGridViewRow In DataGridVenta.Rows
                                If Not row.Cells("cantidad_extra").Value.ToString = "" And row.Cells("compuesto").Value.ToString = "hijo" _
                                        And row.Cells("id_depende").Value.ToString() = id_depende_promocion And row.Cells("promo").Value = promocion And row.Cells("id_promocion").Value.ToString() = id_promocion Then
                                    DataGridVenta.Item(1, row.Index).Value = DataGridVenta.Item(1, row.Index).Value - (cantidad * DataGridVenta.Item(9, row.Index).Value)
                                    ' If a child's column 1 would drop below zero,
                                    ' regresarPosicionBusqueda looks for another row. When it
                                    ' returns a nonzero index, the subtraction is undone here and
                                    ' applied to that row instead, once per call.
                                    If DataGridVenta.Item(1, row.Index).Value < 0 Then
                                        If cEliminadosCompuesto = False Then
                                            Posicion_eliminar = funciones.regresarPosicionBusqueda(row.Cells("id_articulo").Value.ToString, "id_cambio", "id_depende", id_depende_promocion, Nothing, DataGridVenta, promocion)
                                            If Not Posicion_eliminar = 0 Then
                                                DataGridVenta.Item(1, row.Index).Value = DataGridVenta.Item(1, row.Index).Value + (cantidad * DataGridVenta.Item(9, row.Index).Value)
                                                DataGridVenta.Item(1, Posicion_eliminar).Value = DataGridVenta.Item(1, Posicion_eliminar).Value - (cantidad * DataGridVenta.Item(9, Posicion_eliminar).Value)
                                                cEliminadosCompuesto = True
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        Else
                            Exit Sub
                        End If
                        ' After the decrease, this row's quantity is compared with the quantity of
                        ' the first promotion row (column 11 = 1) that shares its dependency id.
                        Dim maximo_hijos As Decimal = CDec(DataGridVenta.Item(0, DataGridVenta.CurrentRow.Index).Value)
                        Dim promo_padre As Decimal = 0
                        Dim iRow As Integer
                        For r As Integer = 0 To DataGridVenta.RowCount - 1
                            If Trim(DataGridVenta.Item(0, r).Value.ToString) <> "" And DataGridVenta.Item(7, r).Value = id_depende_promocion And DataGridVenta.Item(11, r).Value = 1 Then
                                promo_padre = CDec(DataGridVenta.Item(0, r).Value)
                                iRow = r
                                Exit For
                            End If
                        Next
                        ' If the promotion now exceeds its base item, the promotion row is reduced
                        ' by the same step and its column 4 is recomputed. iRow is set only when
                        ' that row was found.
                        If maximo_hijos < promo_padre Then
                            DataGridVenta.Item(0, iRow).Value = DataGridVenta.Item(0, iRow).Value - cantidad

                            DataGridVenta.Item(4, iRow).Value = DataGridVenta.Item(0, iRow).Value * DataGridVenta.Item(5, iRow).Value
                        End If

                    End If

                End If

            End If
            'aqui se obtiene el total
            CalcularTotalVenta()
            ' The total is refreshed, the grid is recoloured by quantity, and the row is searched
            ' again by article text. That search uses the form-level Me.promocion flag, not the
            ' local integer.
            ventas.colorearGrid("cantidad", DataGridVenta)
            funciones.BuscarTextoGridVenta(articulo, "articulo", "id_depende", id_depende_promocion, DataGridVenta, Me.promocion)
        Catch ex As Exception
            ' Any failure closes the connection and logs the message under this method's name. The
            ' grid keeps whatever changes were made before the error.
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "AumentaDisminuyeCantidad")
        End Try
    End Sub
    ''' <summary>
    ''' Returns False only if some promotion lists the current article in APLICA and the last such
    ''' prompt was refused. In every other case it returns True, including when no promotion
    ''' applies.
    ''' </summary>
    Private Function eliminarArtPromocionRelacionadoACompuestoPadre()
        Dim eliminado As Boolean = False
        Dim promocionbool As Boolean = False 'si el lo que mando a llamar no es promoción
        For Each row As DataGridViewRow In DataGridVenta.Rows
            ' Only composite promotion rows (promo "1") with a non-empty id_promocion are checked
            ' against the current row's ID_ARTICULO.
            If row.Cells("COMPUESTO").Value = "padre" And row.Cells("promo").Value = "1" And Not row.Cells("id_promocion").Value.ToString = "" Then
                Dim art As String = row.Cells("APLICA").Value
                Dim arreglo_art() As String = art.Split({","c})
                If (arreglo_art.Contains(DataGridVenta.Item("ID_ARTICULO", DataGridVenta.CurrentRow.Index).Value)) Then
                    promocionbool = True

                    ' Accepting removes the whole promotion row through EliminaProductoLista. The
                    ' result reflects only the answer to the last matching promotion.
                    If ShowMessage.ShowMsg("SE ELIMINARA EL " & row.Cells("ARTICULO").Value & " DE LA LISTA " & ControlChars.NewLine & "¿DESEA CONTINUAR?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
                        EliminaProductoLista(row.Cells("ID_ARTICULO").Value, row.Cells("promo").Value, row.Cells("id_promocion").Value, row.Cells("ID_DEPENDE").Value)
                        eliminado = True
                    Else
                        eliminado = False
                    End If
                End If
            End If
        Next
        If promocionbool = True And eliminado = True Then
            Return True
        ElseIf promocionbool = True And eliminado = False Then
            Return False
        ElseIf promocionbool = False And eliminado = False Then
            Return True
        End If
        Return True
    End Function
#End Region
#Region "PROMOCIONES"
    ''' <summary>
    ''' Returns True when promoID is among the promotions the query returns. Those promotions are
    ''' active today with status 1, have a minimum purchase no higher than txtTotalVenta, have
    ''' ligadoarticulo = 1, and either have no aplica rows or have an aplica article in
    ''' ArregloIdArticulo.
    ''' </summary>
    Public Function buscarPromocion(promoID As String) As Boolean
        Dim existe As Boolean = False
        Dim sql As DataTable
        Dim rows() As DataRow
        Dim tarjeta As String
        If Not num_tarjeta = "0" Then
            tarjeta = " or p.solotarjeta=1"
        Else
            tarjeta = ""
        End If
        Try
            ' The sale total and ArregloIdArticulo are inserted directly into the SQL, so
            ' txtTotalVenta must hold a valid decimal. ArregloIdArticulo must be a comma-separated
            ' list of ids that is valid inside IN (...).
            sql = cnx.DataTable("SELECT p.id_promocion, p.nombre, p.imagen " &
                                " FROM promocion p  " &
                             " /*INNER JOIN promocionsucursal ps ON (p.id_promocion = ps.id_promocion)*/ " &
                                " left join promocionaplica pa on (pa.ID_PROMOCION = p.ID_PROMOCION) " &
                                " WHERE (curdate() BETWEEN p.FECHAINICIO AND p.FECHAFIN) AND p.status=1 " &
                         " /*AND ps.status=1 AND ps.id_sucursal='" & IDSucursal & "'*/ " &
                                " AND '" & CDec(txtTotalVenta.Text) & "' >= p.compraminima AND  if(pa.ID_ARTICULO IS NULL, 1, pa.ID_ARTICULO IN (" & ArregloIdArticulo & ")) = 1 and ligadoarticulo=1 " &
                                " GROUP BY p.id_promocion;")
            ' The id filter is applied to the returned DataTable rather than in SQL. A non-numeric
            ' promoID throws in CInt, and the Catch then leaves the result False.
            rows = sql.Select("id_promocion=" & CInt(promoID))
            If rows.Length > 0 Then
                existe = True
            End If
            Return existe
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AumentaDisminuyeCantidad")
        End Try
        Return existe
    End Function
    ''' <summary>
    ''' Switches the form into promotion selection: it leaves the final payment panel if it is open,
    ''' clears the change and parent ids, and builds the promotion buttons starting at 0.
    ''' </summary>
    Private Sub btnPromociones_Click(sender As Object, e As EventArgs) Handles btnPromociones.Click
        Try
            ' Returning from the payment panel first keeps the promotion buttons from being built
            ' while the final sale view is showing.
            If PanelVentaFinal.Visible = True And DataGridVenta.Enabled = True Then
                btnVolver_Click(sender, e)
            End If
            promocion = True
            id_producto_cambio = 0
            id_padre = 0
            CrearBotonesPromocion(0)
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "btnPromociones_Click")
        End Try
    End Sub
#End Region
End Class
