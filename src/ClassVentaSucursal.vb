' Handles sale checks and cancellations for one branch cash register by running SQL through the
' branch connection passed to the constructor. The branch, register and branch-register ids stored
' at construction are filtered on by the queries. cajaTieneCorte and VerificarTurnoAbierto answer
' yes/no questions about today's records, logging any exception and returning False.
' cancelacionFolioPendiente marks a sale and its linked time and delivery rows cancelled, records
' an event, then calls cancelacionTarjetaPuntos to reverse the loyalty card points of that sale.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

''' <summary>
''' 02-02-2019
''' ClassVentaSucursal.vb
''' Clases para el manejo de ventas en sucursal
''' </summary>
Public Class ClassVentaSucursal
    ''' <summary>
    ''' Used here only for logging errors; every query goes through cnxSucursal.
    ''' </summary>
    Private cnx As New ClassConexion
    Private cnxSucursal As ClassConexionSucursal

    Public id_sucursal As Integer
    Public id_caja As Integer
    Public id_cajasuc As Integer

    ''' <summary>
    ''' The ids stored here are concatenated as quoted literals into every query in this class.
    ''' </summary>
    Sub New(conexion As ClassConexionSucursal, idsucursal As Integer, idcaja As Integer, idcajasuc As Integer)
        cnxSucursal = conexion
        id_caja = idcaja
        id_cajasuc = idcajasuc
        id_sucursal = idsucursal

    End Sub

    ''' <summary>
    ''' Returns True when any register of the branch (id_caja is not filtered) is active, was
    ''' created today by the database clock and has corte=1; any exception also yields False, so a
    ''' failure reads the same as "no cut".
    ''' </summary>
    Function cajaTieneCorte(form As String)
        Dim resp As Boolean = False
        Try
            If Not cnxSucursal.devolverRegistro(form, "SELECT id_caja FROM caja WHERE id_sucursal='" & id_sucursal & "' AND status=1 AND date(fechaalta)=date(now()) AND corte=1 LIMIT 1;") Then
                resp = False
            Else
                resp = True
            End If
        Catch ex As MySqlException
            resp = False
            cnx.Log(ex.Message, form, "cajaTieneCorte")
        Catch ex As Exception
            resp = False
            cnx.Log(ex.Message, form, "cajaTieneCorte")
        End Try
        Return resp
    End Function

    ''' <summary>
    ''' VERIFICAR SI CAJA TIENE UN TURNO ABIERTO
    ''' </summary>
    Function VerificarTurnoAbierto(form As String) As Boolean
        Dim resp As Boolean = False

        ' Three queries narrow step by step: first any active shift of the branch today, then one
        ' for this register and branch register still open (finturno=0), and finally the same row
        ' is read through a data reader.
        Try
            'Verificamos que exista caja para sucursal existe
            If cnxSucursal.devolverRegistro(form, "select id_cajaturno from cajaturno where date(fechaalta)=date(now()) and status=1 and id_sucursal='" & id_sucursal & "' limit 1; ") Then

                If cnxSucursal.devolverRegistro(form, "select ID_CAJATURNO from cajaturno where date(fechaalta)=date(now())  and id_sucursal='" & id_sucursal & "' and finturno=0  and status=1 and id_caja='" & id_caja & "' and id_cajasucursal='" & id_cajasuc & "' limit 1;") Then
                    ' Same filters as the previous check but using curdate(); resp becomes True
                    ' only if a row is actually read.
                    Dim dr As MySqlDataReader = cnxSucursal.consulta("select id_cajaturno, id_sucursal from cajaturno where date(fechaalta)=curdate() and id_sucursal='" & id_sucursal & "' and status=1 AND finturno=0 and id_caja='" & id_caja & "' and id_cajasucursal='" & id_cajasuc & "' limit 1;")
                    If dr.HasRows Then
                        Do While dr.Read
                            resp = True
                        Loop
                    Else
                        resp = False
                    End If

                    dr.Close()
                Else
                    resp = False
                End If
            Else
                resp = False
            End If

        Catch ex As MySqlException
            resp = False
            cnx.Log(ex.Message, form, "VerificarTurnoAbierto")
        Catch ex As Exception
            resp = False
            cnx.Log(ex.Message, form, "VerificarTurnoAbierto")
        End Try

        Return resp
    End Function

    ''' <summary>
    ''' No Try here, so a database error propagates to the caller, and the statements that already
    ''' ran stay applied.
    ''' </summary>
    Sub cancelacionFolioPendiente(folio As Integer, cliente As String, tipoventa As String, fecha As String, sucursal As String, Optional IDMotivo As Integer = 0)

        'CANCELAMOS VENTA
        cnxSucursal.manipuladorDatos("update venta set status=3, actualizacion=now() where id_venta='" & folio & "' and id_sucursal='" & id_sucursal & "' ", False)

        'CANCELAMOS PUNTOS PARA RESERVACION DE MESAS
        cnxSucursal.manipuladorDatos(" UPDATE tiempo SET status=3, actualizacion=now() WHERE id_venta='" & folio & "'  AND id_ventasucursal ='" & id_sucursal & "'  AND id_sucursal='" & id_sucursal & "';", False)

        'CANCELAMOS DELIVERY PARA VENTA
        cnxSucursal.manipuladorDatos("UPDATE VENTATMP SET STATUS=0, DETALLE='VENTA CANCELADA. TEMPORALMENTE', COBRADO=0, actualizacion=now(),  ID_SUCURSALACTUALIZA='" & id_sucursal & "' WHERE ID_TABLA='" & folio & "' AND ID_TABLASUCURSAL='" & id_sucursal & "' ", False)


        ' Looks up the acceptance criterion for event type SucesosID; the scalar result is
        ' converted implicitly to Integer.
        Dim IDCriterioAceptacion As Integer = cnxSucursal.DevolverCAMPO("ClassVenta", "Select id_criterioaceptacion From tipo_suceso Where id_tiposuceso = " & SucesosID)
        ' Records the cancellation event with the global motive and current user ids; the
        ' description carries folio and sale type, e.g. folio 15 of type "MESA" gives "CANCELACION
        ' DE VENTA CON FOLIO: 15-MESA".
        cnxSucursal.GuardarSuceso(id_sucursal, "PUNTO DE VENTA", "cancelacionFolioPendiente", "Cancelacion Folio Pendiente", IDCriterioAceptacion, ModuloVariablesGlobales.IDSucesosMotivo, "CANCELACION DE VENTA CON FOLIO: " & folio & "-" & tipoventa, IDUsuario, IDUsuarioSucursal)

        ''Cancelamos los puntos vinculados a la tarjeta
        cancelacionTarjetaPuntos(folio, id_sucursal, Nothing)
    End Sub

    ''' <summary>
    ''' suc acts as both the sale's branch and the movements' branch, while the instance id_sucursal
    ''' is written as the updating branch; cancelacionFolioPendiente passes its own id_sucursal for
    ''' suc.
    ''' </summary>
    Function cancelacionTarjetaPuntos(ID_venta As Integer, suc As Integer, grid As DataGridView, Optional observacion As String = "")

        ' Restores each card touched by the sale's active movements: balance plus its own points redeemed
        ' minus its own points earned. For example, balance 100, redeemed 30 and earned 5 gives 125.
        ' movimientos drops by one per card, however many movements it had. This must run before
        ' the next statement, which sets those movements to status 0 and would make both sums
        ' zero.
        cnxSucursal.manipuladorDatos(" update tarjetapuntos set  saldo = saldo + ifnull((select sum(puntoscanjeados) from tarjetapuntosmovimiento where id_venta='" & ID_venta & "'  AND id_ventasucursal='" & suc & "' and id_sucursal ='" & suc & "' and status=1 and id_tarjetapuntos=tarjetapuntos.id_tarjetapuntos and id_tarjetapuntossucursal=tarjetapuntos.id_sucursal),0)  - ifnull((select sum(puntosgenerados) from tarjetapuntosmovimiento where id_venta='" & ID_venta & "'  and id_ventasucursal='" & suc & "' and id_sucursal ='" & suc & "' and status=1 and id_tarjetapuntos=tarjetapuntos.id_tarjetapuntos and id_tarjetapuntossucursal=tarjetapuntos.id_sucursal),0),  id_sucursalactualiza='" & id_sucursal & "', movimientos=movimientos-1  where id_tarjetapuntos in (select ID_TARJETAPUNTOS from tarjetapuntosmovimiento where id_venta='" & ID_venta & "'  AND id_ventasucursal='" & suc & "' and id_sucursal ='" & suc & "' and status=1)  AND id_sucursal in (select ID_TARJETAPUNTOSSUCURSAL from tarjetapuntosmovimiento where id_venta='" & ID_venta & "'  AND id_ventasucursal='" & suc & "' and id_sucursal ='" & suc & "' and status=1);", False)
        ' Setting the movements to status 0 makes a repeat call find no status=1 rows, so the
        ' balance update above then matches no card and changes nothing.
        cnxSucursal.manipuladorDatos(" update tarjetapuntosmovimiento set  status=0, actualizacion=now(), id_sucursalactualiza='" & id_sucursal & "'  where id_venta='" & ID_venta & "' AND ID_VENTASUCURSAL='" & suc & "' and status=1 AND id_sucursal ='" & suc & "';", False)

        ' The results of manipuladorDatos are not checked, so True is returned whatever the
        ' updates did.
        Return True

    End Function

End Class
