' Deducts the components of a composite article from the inventory of the area chosen in
' comboArea, and checks whether an article is a produced composite. DisminuyeCompuestos reads
' component rows from DTCompuesto and drives the shared inventario object, setting its fields
' before each update call. Any component missing from inventario is created first, so the
' deduction has a row to act on. EsProduccion only queries and reports whether a match exists.
Imports MySql.Data.MySqlClient
Partial Public Class FormVentasInternas
    Inherits System.Windows.Forms.Form

    Public Function DisminuyeCompuestos(Rango As Double, IDInventarioMovimiento As Integer, IDTabla As Integer) As Boolean
        Try
            With inventario
                ' With no component rows nothing is written and the function still returns True.
                If (DTCompuesto.Rows.Count > 0) Then
                    .iID_TIPOMOVIMIENTOINVENTARIO = 17
                    For Each dr As DataRow In DTCompuesto.Rows
                        .iID_ARTICULO = dr("ID_ARTICULO")
                        ' An article with no inventory row in this area gets one with zero stock,
                        ' so the decrement that follows has a row to update.
                        If Not cnx.devolverRegistro(Me.Name, " select * from inventario where id_articulo = " & dr("id_articulo") & " " & " and id_sucursal = " & comboArea.SelectedValue & ";") Then
                            cnx.manipuladorDatos(" insert into inventario set  id_articulo = " & dr("id_articulo") & ", " & " id_sucursal = " & comboArea.SelectedValue & ", " & " existencia= 0,id_tiposalida=1,reorden=1,minimo=1,maximo=1,status=1,fechaalta=now(),recordar=0 ;", False)
                        End If
                        .iID_INVENTARIOMOVIMIENTO = IDInventarioMovimiento
                        .dCANTIDAD = dr("CANTIDAD")
                        ' The total equals the row quantity; nothing scales it here.
                        .dCANTIDADTOTAL = .dCANTIDAD
                        .iPRODUCCION = 0
                        .iID_SUCURSAL = comboArea.SelectedValue
                        ' Stock is decreased before the movement detail is recorded against the
                        ' same IDTabla.
                        .ActualizaDisminuyeInventario()
                        .AltaDetallesMovimientoInventario("ventainternadetalle", IDTabla, True, "ventainternadetalleprecio", "", 1, "", "")

                    Next
                End If
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, "FormProduccion", "Producir")
            ' Rows processed before the error stay deducted; the caller only receives False.
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, "FormProduccion", "Producir")
            Return False
        End Try
        Return True
    End Function
    Public Function EsProduccion(IID_Articulo As Integer)


        ' The query matches only active inventory rows of sucursal 19 for an article flagged both
        ' compuesto and produccion.
        Dim Descrip As String = (" select  i.id_articulo,nombre/*,clave,   u.unidad */" & _
                " from  articulo a  inner join  inventario i on" & _
                "  (a.id_articulo = i.id_articulo)   " & _
                " inner join unidad u" & _
                " on (u.id_unidad = a.id_unidad)  " & _
                " where i.status = 1  and i.id_sucursal = " & 19 & _
                  "  and a.compuesto=1 " & _
                  " and a.id_articulo = " & IID_Articulo & _
                  " and a.produccion=1;")
        Dim Resp As Boolean = False
        Try
            ' Resp becomes True only when devolverRegistro reports a record; an exception is
            ' logged and leaves it False.
            If cnx.devolverRegistro(Me.Name, Descrip) Then
                Resp = True
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "EsProduccion")
        End Try
        Return Resp
    End Function
End Class
