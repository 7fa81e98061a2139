Imports MySql.Data.MySqlClient
Public Class ClassSucursal
    ''' <summary>
    ''' Shared by every method here, so each query goes through this one instance; BuscarSucursal
    ''' calls its Desconectar after reading the header row.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' The public fields act as the input and output of each call: callers fill them before
    ''' Alta/Modificar, and BuscarSucursal overwrites them from the database.
    ''' </summary>
    Public sRFC As String
    Public sRAZONSOCIAL As String
    Public sCALLE As String
    Public sNUMEROINT As String
    Public sNUMEROEXT As String
    Public sCOLONIA As String
    Public iCP As Integer
    Public sCIUDAD As String
    Public iID_CIUDAD As Integer
    ''' <summary>
    ''' Key of the sucursalfactura row, which links the other methods. AltaFacturaSucursal sets it
    ''' and BuscarSucursal reads by it. The detail methods need it already set, together with
    ''' iID_SUCURSAL.
    ''' </summary>
    Public iID_SUCURSALFACTURA As Integer
    Public iID_SUCURSALFACTURADETALLE As Integer
    Public iID_SUCURSAL As Integer
    Public iSTATUS As Integer
    ''' <summary>
    ''' Escapes quotes and backslashes with MySqlHelper.EscapeString, because the text fields are
    ''' spliced into single-quoted SQL literals. A Nothing field stays Nothing, and VB's &amp; turns
    ''' that into an empty literal.
    ''' </summary>
    Private Function Escapar(ByVal valor As String) As String
        If valor Is Nothing Then Return Nothing
        Return MySqlHelper.EscapeString(valor)
    End Function
    ''' <summary>
    ''' Returns the value given back by manipuladorDatos, called with True, and also stores it in
    ''' iID_SUCURSALFACTURA for the detail methods. Returning Nothing from an Integer function
    ''' yields 0, so 0 signals a failed insert.
    ''' </summary>
    Public Function AltaFacturaSucursal() As Integer
        Try
            iID_SUCURSALFACTURA = cnx.manipuladorDatos("insert into sucursalfactura set  rfc = '" & Escapar(sRFC) & "' , razonsocial = '" & Escapar(sRAZONSOCIAL) & "', calle = '" & Escapar(sCALLE) & "', numeroint = '" & Escapar(sNUMEROINT) & "', numeroext = '" & Escapar(sNUMEROEXT) & "', colonia = '" & Escapar(sCOLONIA) & "', cp = '" & iCP & "', id_ciudad= '" & iID_CIUDAD & "', fechaalta=now() ; ", True)
            ' The audit entry is written only after the insert succeeds, using the value just
            ' returned.
            cnx.Bitacora(iID_SUCURSALFACTURA, "sucursalfactura", "insert")
            Return iID_SUCURSALFACTURA
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassSucursal", "AltaFacturaSucursal()")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Links iID_SUCURSAL to iID_SUCURSALFACTURA as an active row (status 1). A MySqlException is
    ''' logged and swallowed, so callers learn of failure only through iID_SUCURSALFACTURADETALLE.
    ''' </summary>
    Public Sub AltaDetallesFacturaSucursal()
        Try
            iID_SUCURSALFACTURADETALLE = cnx.manipuladorDatos("insert into sucursalfacturadetalle set  id_sucursal =" & iID_SUCURSAL & " , id_sucursalfactura = " & iID_SUCURSALFACTURA & ",   status =1, fechaalta = now() ;", True)
            cnx.Bitacora(iID_SUCURSALFACTURADETALLE, "SUCURSALFACTURADETALLE", "INSERT")
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassSucursal", "AltaDetallesFacturaSucursal")
        End Try
    End Sub
    ''' <summary>
    ''' Updates the row chosen by iID_SUCURSALFACTURA and stamps actualizacion. It returns False
    ''' only when a MySqlException is caught.
    ''' </summary>
    Public Function ModificarFacturaSucursal() As Boolean
        Try
            cnx.manipuladorDatos("update sucursalfactura set  rfc = '" & Escapar(sRFC) & "' , razonsocial = '" & Escapar(sRAZONSOCIAL) & "', calle = '" & Escapar(sCALLE) & "', numeroint = '" & Escapar(sNUMEROINT) & "', numeroext = '" & Escapar(sNUMEROEXT) & "', colonia = '" & Escapar(sCOLONIA) & "', cp = '" & iCP & "', actualizacion = now(),  id_ciudad= '" & iID_CIUDAD & "' where id_sucursalfactura= '" & iID_SUCURSALFACTURA & "'; ", False)
            cnx.Bitacora(iID_SUCURSALFACTURA, "SUCURSALFACTURA", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassSucursal", "ModificarFacturaSucursal")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Ensures an active link between the branch and the invoice data. An existing link with status
    ''' 0 is reactivated, and a missing link is inserted.
    ''' </summary>
    Public Function ModificarDetallesFacturaSucursal() As Boolean
        Try
            If ExisteSucursalDetalleFactura() = True Then
                ' Updates only when status reads 0, so an already active link is left untouched.
                If cnx.DevolverCAMPO("classsucursal", "select status from sucursalfacturadetalle where  id_sucursal = " & iID_SUCURSAL & "  and id_sucursalfactura= " & iID_SUCURSALFACTURA & "; ") = 0 Then
                    cnx.manipuladorDatos(" update sucursalfacturadetalle set   status = 1  where  id_sucursal = " & iID_SUCURSAL & "  and id_sucursalfactura= " & iID_SUCURSALFACTURA & " ;", False)
                End If
            Else
                ' Reset first, because AltaDetallesFacturaSucursal swallows its errors. If the
                ' field is still 0 after the call, nothing was assigned to it and the insert is
                ' taken as failed.
                iID_SUCURSALFACTURADETALLE = 0
                AltaDetallesFacturaSucursal()
                If iID_SUCURSALFACTURADETALLE = 0 Then Return False
            End If
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message(), "ClassSucursal", "ModificarDetallesFacturaSucursal")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' A soft delete that sets status to 0 rather than removing the row. It returns True even when
    ''' no link exists.
    ''' </summary>
    Public Function BajaDetallesFacturaSucursal() As Boolean
        Try
            If ExisteSucursalDetalleFactura() = True Then
                cnx.manipuladorDatos("update sucursalfacturadetalle set status = 0  where  id_sucursal = " & iID_SUCURSAL & "  and id_sucursalfactura = " & iID_SUCURSALFACTURA & " ; ", False)
            Else
            End If
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message(), "ClassSucursal", "BajaDetallesFacturaSucursal")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Lists every invoice record with its city name from the inner join. On a MySqlException it
    ''' returns an empty table, not Nothing.
    ''' </summary>
    Public Function RegresaBusquedaFactura() As DataTable
        Try
            Return cnx.DataTable("select id_sucursalfactura, rfc, razonsocial, calle, numeroint, numeroext, colonia, ciudad, cp,sf.fechaalta  from sucursalfactura sf inner join ciudad c on (sf.id_ciudad = c.id_ciudad) ;")
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassSucursal", "RegresaBusquedaFactura")
            Return New DataTable
        End Try
    End Function
    ''' <summary>
    ''' Has no declared return type, so it returns a boxed Boolean. Errors of any kind are logged
    ''' and reported as False.
    ''' </summary>
    Public Function ExisteSucursalDetalleFactura()
        Try
            If cnx.devolverRegistro("classsucursal", "select id_sucursal from sucursalfacturadetalle where id_sucursal = " & iID_SUCURSAL & "  and id_sucursalfactura= " & iID_SUCURSALFACTURA & "; ") Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassSucursal", "ExisteSucursalDetalleFactura")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Loads the record for iID_SUCURSALFACTURA into the fields and ticks, in check, every branch
    ''' with an active link to it.
    ''' </summary>
    Public Function BuscarSucursal(ByVal check As CheckedListBox) As Boolean
        Try
            ' Cleared first so NULL columns do not keep values from a previous record. For the
            ' Integer fields, Nothing means 0.
            sRFC = Nothing
            sRAZONSOCIAL = Nothing
            sCALLE = Nothing
            sNUMEROINT = Nothing
            sNUMEROEXT = Nothing
            sCOLONIA = Nothing
            iCP = Nothing
            iID_CIUDAD = Nothing
            iSTATUS = Nothing
            Dim registro As MySql.Data.MySqlClient.MySqlDataReader = cnx.consulta(" select id_sucursalfactura, rfc ,razonsocial ,calle ,numeroint ,numeroext ,colonia ,  cp ,id_ciudad, sf.status from sucursalfactura sf  where id_sucursalfactura ='" & iID_SUCURSALFACTURA & "'")
            registro.Read()
            Dim retorno As Boolean
            If registro.HasRows = True Then
                If registro.GetValue(0) IsNot DBNull.Value Then iID_SUCURSALFACTURA = registro.GetValue(0)
                If registro.GetValue(1) IsNot DBNull.Value Then sRFC = registro.GetValue(1)
                If registro.GetValue(2) IsNot DBNull.Value Then sRAZONSOCIAL = registro.GetValue(2)
                If registro.GetValue(3) IsNot DBNull.Value Then sCALLE = registro.GetValue(3)
                If registro.GetValue(4) IsNot DBNull.Value Then sNUMEROINT = registro.GetValue(4)
                If registro.GetValue(5) IsNot DBNull.Value Then sNUMEROEXT = registro.GetValue(5)
                If registro.GetValue(6) IsNot DBNull.Value Then sCOLONIA = registro.GetValue(6)
                If registro.GetValue(7) IsNot DBNull.Value Then iCP = registro.GetValue(7)
                If registro.GetValue(8) IsNot DBNull.Value Then iID_CIUDAD = registro.GetValue(8)
                If registro.GetValue(9) IsNot DBNull.Value Then iSTATUS = registro.GetValue(9)
                retorno = True
            Else
                ' The item loop below still runs after this message, using the unchanged
                ' iID_SUCURSALFACTURA.
                MsgBox("La sucursal no existe", MsgBoxStyle.OkOnly, "Puro Pollo")
                retorno = False
            End If
            registro.Close()
            cnx.Desconectar()
            funciones.limpiarchecklistbox(check)
            Dim registro2 As Object
            registro2 = cnx.consulta("select * from sucursalfacturadetalle where id_sucursalfactura ='" & iID_SUCURSALFACTURA & "' and status=1;")
            While registro2.Read
                ' Selects each item in turn so that SelectedValue reflects it. For example, with 3
                ' items, index runs 1..3 and positions 0..2 are compared with the row's
                ' ID_SUCURSAL.
                For index As Integer = 1 To check.Items.Count
                    check.SelectedIndex = index - 1
                    If check.SelectedValue = registro2.GetString("ID_SUCURSAL") Then
                        check.SetItemChecked(index - 1, True)
                    End If
                Next
            End While
            registro2.Close()
            Return retorno
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassSucursal", "BuscarSucursal")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassSucursal", "BuscarSucursal")
            Return False
        End Try
    End Function

End Class
