' Maps one row of the articulo table onto a mutable object and runs its MySQL statements through a
' ClassConexion helper. Callers fill the properties and public fields, then call Alta or Modifica
' to write them, DevolverDatosArticulo to load them back, or Baja and Activa to change the status.
' Other methods write the related articuloporsucursal and articuloconversion rows, or return lists
' for grids and lookups. Methods read the instance's fields at call time, so the ids must be set
' first. Two ids are in play: iID addresses the article row itself, and iID_ARTICULO is used by
' the branch, conversion and unit methods.
Imports MySql.Data.MySqlClient
Public Class ClassArticulo
    ''' <summary>
    ''' One helper instance is shared by every method of this object; the methods call Conectar and
    ''' Desconectar around their own commands and readers.
    ''' </summary>
    Private cnx As New ClassConexion
    ' Campos en tabla
    Private sNombreValue As String
    Private sClaveValue As String
    Private sIdentificadorValue As String

    Property sNombre() As String
        Get
            Return sNombreValue
        End Get
        Set(ByVal value As String)
            sNombreValue = value
        End Set
    End Property

    Property sClave() As String
        Get
            Return sClaveValue
        End Get
        Set(ByVal value As String)
            sClaveValue = value
        End Set
    End Property

    Property sIdentificador() As String
        Get
            Return sIdentificadorValue
        End Get
        Set(ByVal value As String)
            sIdentificadorValue = value
        End Set
    End Property

    ' Puntos asigandos por articulo
    Private iPuntosValue As Integer
    ''' <summary>
    ''' Exposed as String but stored as Integer, so the value is converted on both get and set;
    ''' assigning a non-numeric string throws InvalidCastException.
    ''' </summary>
    Property sPuntos() As String
        Get
            Return iPuntosValue
        End Get
        Set(ByVal value As String)
            iPuntosValue = value
        End Set
    End Property

    'Tipo de medida de este articulo (TipoMedidaArticulos)
    Private iTipoMedidaArticuloValue As Integer
    ''' <summary>
    ''' A value of 0 makes Alta and Modifica leave id_tipomedidaarticulo out of the statement.
    ''' DevolverDatosArticulo sets -1 when the stored column is null.
    ''' </summary>
    Property iTipoMedidaArticulo() As Integer
        Get
            Return iTipoMedidaArticuloValue
        End Get
        Set(ByVal value As Integer)
            iTipoMedidaArticuloValue = value
        End Set
    End Property

    'Identificador unico en la bd
    Private iIDValue As Integer
    ''' <summary>
    ''' Key of the article row. Used by Modifica, Baja, Activa, DevolverDatosArticulo,
    ''' MostrarArticulosConversion and MostrarListadoArticulosConversion; it is not the same field
    ''' as iID_ARTICULO.
    ''' </summary>
    Property iID() As Integer
        Get
            Return iIDValue
        End Get
        Set(ByVal value As Integer)
            iIDValue = value
        End Set
    End Property

    'estos campos son nuevos 
    Public iID_UNIDAD, iProduccion, iProdComisariato, iProdSucursal, iVenta, iCompuesto, iStatus, iID_FAMILIA, iID_TIPOARTICULO, iID_TIPOINVENTARIO As Integer
    Public dPRECIOCOMPRA, dPRECIOVENTA As Decimal
    ''' <summary>
    ''' iID_ARTICULO keys GuardarArticuloVentaporSucursal, the articuloconversion methods and
    ''' MostrarUnidad. iID_SUCURSAL is only read by MostrarArticulosNoenInventario.
    ''' </summary>
    Public iID_SUCURSAL, iID_ARTICULO, iID_ARTICULOCONVERTIR, iMerma As Integer
    ''' <summary>
    ''' Alta overwrites this with 1000 before inserting; Modifica writes whatever value the field
    ''' holds.
    ''' </summary>
    Public ID_GRUPOARTICULO As Integer
    'campos para el producto en tickt
    Public DescripcionTicket As String = ""
    Public CantidadTicket As String = ""
    Public MostrarPantalla As Integer

    ''' <summary>
    ''' Image bytes. DevolverDatosArticulo loads them and Alta inserts them, but Modifica never
    ''' writes the imagen column.
    ''' </summary>
    Public Imag As Byte()
    '/nuevos

    Public Function Alta() As Integer 'Devuelve ID del nuevo
        ' Every new article gets group 1000, replacing any value the caller set.
        ID_GRUPOARTICULO = 1000
        Dim consulta As MySqlCommand
        ' These locals share names with the ticket fields and shadow them, which is why the field
        ' values below are read through Me.
        Dim TipoMedidaArticulo, DescripcionTicket, CantidadTicket, Linea As String
        ' Each of these fragments either ends in a comma or is empty, so the pieces can be
        ' concatenated straight into the SET list.
        If iTipoMedidaArticuloValue = 0 Then
            TipoMedidaArticulo = ""
        Else
            TipoMedidaArticulo = "id_tipomedidaarticulo ='" & iTipoMedidaArticuloValue & "', "
        End If
        ' Example: iVenta = 1 and iID_FAMILIA = 7 give " id_familia = 7, "; any other iVenta gives
        ' " id_linea = 7, ".
        If iVenta = 1 Then
            Linea = " id_familia = " & iID_FAMILIA & ", "
        Else
            Linea = " id_linea = " & iID_FAMILIA & ", "
        End If
        ' A blank text becomes a literal null in the SQL; the matching parameter is still added
        ' below but the statement no longer references it.
        If Me.DescripcionTicket.Trim = "" Then
            DescripcionTicket = " descripcion_ticket = null, "
        Else
            DescripcionTicket = " descripcion_ticket=?descripcion_ticket, "
        End If

        If Me.CantidadTicket.Trim = "" Then
            CantidadTicket = " cantidad_ticket = null, "
        Else
            CantidadTicket = " cantidad_ticket =?cantidad_ticket, "
        End If
        Try
            ' Clave, nombre, identificador, the ticket texts and the image are sent as parameters;
            ' the numeric and flag fields are concatenated into the SQL text.
            consulta = cnx.creadorSentencia("insert into articulo set  clave =?clave,  nombre =?nombre,  compuesto ='" & iCompuesto & "',  identificador = ?identificador,  venta =" & iVenta & ",  produccion = " & iProduccion & ",  merma = " & iMerma & ",  puntos ='" & iPuntosValue & "', " & TipoMedidaArticulo & " actualizacion =now(),  status ='1',  id_unidad = " & iID_UNIDAD & ",   fechaalta =now(),  precioventa = " & dPRECIOVENTA & ", " & Linea & " id_tipoarticulo= " & iID_TIPOARTICULO & " , id_tipoinventario = " & iID_TIPOINVENTARIO & ",  produccionsucursal = " & iProdSucursal & ",  produccioncomisariato= " & iProdComisariato & ", " & DescripcionTicket & CantidadTicket & " mostrarpantalla=" & MostrarPantalla & ",  imagen = ?imagen , ID_GRUPOARTICULO = " & ID_GRUPOARTICULO & " ; ")
            ' If(..., "") turns a Nothing property into an empty string, so these three columns
            ' receive "" rather than NULL.
            consulta.Parameters.AddWithValue("?clave", If(sClaveValue, ""))
            consulta.Parameters.AddWithValue("?nombre", If(sNombreValue, ""))
            consulta.Parameters.AddWithValue("?identificador", If(sIdentificadorValue, ""))
            consulta.Parameters.AddWithValue("?descripcion_ticket", Me.DescripcionTicket)
            consulta.Parameters.AddWithValue("?cantidad_ticket", Me.CantidadTicket)
            consulta.Parameters.AddWithValue("?imagen", Imag)
            cnx.Conectar()
            consulta.ExecuteNonQuery()
            cnx.Desconectar()
            ' Returns what the helper's GetLastInsertId reports after the insert. A MySqlException
            ' is logged and yields 0; other exception types are not caught here.
            Alta = cnx.GetLastInsertId
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "Alta()")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Gives the article in iID_ARTICULO one articuloporsucursal row for each branch with STATUS =
    ''' 1 and VENTA = 1. No existence check is made, so calling it twice inserts the rows again.
    ''' </summary>
    Public Sub GuardarArticuloVentaporSucursal()
        Dim consulta As MySqlDataReader
        ' The branch ids are first copied into this table, so the reader can be closed and the
        ' connection released before any insert is issued.
        Dim Recorerdort As DataTable = New DataTable("PrecioArticulo")

        Try
            If Recorerdort.Columns.Contains("ID_SUCURSAL") = False Then
                With Recorerdort
                    .Columns.Add("ID_SUCURSAL", System.Type.GetType("System.String"))
                End With
            End If

            consulta = cnx.consulta("select ID_SUCURSAL FROM SUCURSAL WHERE STATUS = 1 AND VENTA = 1;")
            ' recorrer resultado
            If consulta.HasRows Then
                While consulta.Read()
                    'Precio
                    Recorerdort.Rows.Add(New Object() {consulta.GetValue(0)})
                End While
            End If
            consulta.Close()
            cnx.Desconectar()

            ' ROW.Item(0) is the single ID_SUCURSAL column filled above; with no qualifying branch
            ' the loop runs zero times and nothing is written.
            For Each ROW As DataRow In Recorerdort.Rows
                cnx.manipuladorDatos(" insert into articuloporsucursal set  id_sucursal= " & ROW.Item(0) & "," & " id_articulo = " & iID_ARTICULO & ", " & " status = 1," & " fechaalta = now()" & " ;", False)
            Next

        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "GuardarArticuloVentaporSucursal()")
        End Try
    End Sub

    ''' <summary>
    ''' Soft delete: the article row gets status 0 and its active articuloinventariosucursal rows
    ''' are deactivated. Both statements use iID and run as separate calls.
    ''' </summary>
    Public Sub Baja()
        Try
            cnx.manipuladorDatos("update articulo set  status =0, actualizacion =now()  where id_articulo =" & iIDValue & "  ; ", False)
            ' Only rows still active are touched, and their reporte flag is cleared as well.
            cnx.manipuladorDatos("update articuloinventariosucursal set status=0, reporte=0, actualizacion=now() where id_articulo='" & iIDValue & "' and status=1;", False)
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "Baja()")
        End Try
    End Sub

    ''' <summary>
    ''' Reverses Baja for the rows keyed by iID, but reporte is not set back, so rows cleared by
    ''' Baja keep reporte = 0.
    ''' </summary>
    Public Sub Activa()
        Try
            cnx.manipuladorDatos("update articulo set  status =1, actualizacion =now()  where id_articulo =" & iIDValue & "  ; ", False)
            cnx.manipuladorDatos("update articuloinventariosucursal set status=1, actualizacion=now() where id_articulo='" & iIDValue & "' and status=0;", False)
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "Activa()")
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the row whose id_articulo equals iID. Status is always set to 1, so saving an
    ''' inactive article reactivates it; imagen and fechaalta are not part of the statement and keep
    ''' their stored values.
    ''' </summary>
    Public Sub Modifica()
        Dim consulta As MySqlCommand
        Dim TipoMedidaArticulo As String

        Dim Linea As String = ""
        Dim DescripcionTicket As String = ""
        Dim CantidadTicket As String = ""
        ' As in Alta, 0 omits the column, so the stored id_tipomedidaarticulo is kept unchanged.
        If iTipoMedidaArticuloValue = 0 Then
            TipoMedidaArticulo = ""
        Else
            TipoMedidaArticulo = " id_tipomedidaarticulo =" & iTipoMedidaArticuloValue.ToString & ", "
        End If
        If iVenta = 1 Then
            Linea = " id_familia = " & iID_FAMILIA & ",  "
        Else
            ' For a non-sale article the id goes to id_linea and id_familia is nulled, so an
            ' article switched away from sale keeps only one of the two columns set.
            Linea = " id_linea = " & iID_FAMILIA & ", id_familia = null, "
        End If
        If Me.DescripcionTicket.Trim = "" Then
            DescripcionTicket = " descripcion_ticket = null, "
        Else
            DescripcionTicket = " descripcion_ticket=?descripcion_ticket, "
        End If

        If Me.CantidadTicket.Trim = "" Then
            CantidadTicket = " cantidad_ticket = null, "
        Else
            CantidadTicket = " cantidad_ticket=?cantidad_ticket, "
        End If

        Try
            ' Only text values go as parameters. If no row matches iID, the update changes nothing
            ' and no error is raised here.
            consulta = cnx.creadorSentencia("update articulo set  clave =?clave,  nombre =?nombre,  compuesto =" & iCompuesto.ToString & ",  identificador = ?identificador,  venta =" & iVenta & ",  produccion = " & iProduccion & ",  puntos =" & iPuntosValue & ", " & TipoMedidaArticulo & " actualizacion =now(),  status =1,  merma = " & iMerma & ",  id_unidad = " & iID_UNIDAD & ",  " & Linea & " id_tipoarticulo =" & iID_TIPOARTICULO & ",   id_tipoinventario =" & iID_TIPOINVENTARIO & ",   ID_GRUPOARTICULO = " & ID_GRUPOARTICULO & ",  precioventa = " & dPRECIOVENTA & ",  produccionsucursal = " & iProdSucursal & ", " & DescripcionTicket & CantidadTicket & " mostrarpantalla=" & MostrarPantalla & ", produccioncomisariato= " & iProdComisariato & "  where id_articulo =" & iIDValue.ToString & "; ")
            consulta.Parameters.AddWithValue("?clave", If(sClaveValue, ""))
            consulta.Parameters.AddWithValue("?nombre", If(sNombreValue, ""))
            consulta.Parameters.AddWithValue("?identificador", If(sIdentificadorValue, ""))
            consulta.Parameters.AddWithValue("?descripcion_ticket", Me.DescripcionTicket)
            consulta.Parameters.AddWithValue("?cantidad_ticket", Me.CantidadTicket)
            cnx.Conectar()
            consulta.ExecuteNonQuery()
            cnx.Desconectar()
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "Modifica()")
        End Try
    End Sub

    ''' <summary>
    ''' Adds the pair (iID_ARTICULO, iID_ARTICULOCONVERTIR) to articuloconversion. If
    ''' devolverRegistro finds the pair already stored, it is reactivated instead, so this method
    ''' never inserts a second row for the same pair.
    ''' </summary>
    Public Sub AgregarArticuloConversion()
        Try
            If cnx.devolverRegistro("classarticulo", " select * from articuloconversion where  id_articulo= " & iID_ARTICULO & " and  id_articuloconvertir=" & iID_ARTICULOCONVERTIR & "; ") = False Then
                cnx.manipuladorDatos("insert into articuloconversion set id_articulo= " & iID_ARTICULO & " ,  id_articuloconvertir=" & iID_ARTICULOCONVERTIR & ",  actualizacion = now(),  fechaalta= now(),   status= 1; ", False)
            Else
                ModificaAltaArticuloConversion()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "AgregarArticuloConversion()")
        End Try
    End Sub

    ''' <summary>
    ''' Sets status 1 on the pair without checking that it exists; a missing pair leaves no row
    ''' changed.
    ''' </summary>
    Public Sub ModificaAltaArticuloConversion()
        Try
            cnx.manipuladorDatos(" update articuloconversion set  status = 1, actualizacion=now() where id_articuloconvertir = " & iID_ARTICULOCONVERTIR & "  and id_articulo = " & iID_ARTICULO & " ;", False)
        Catch ex As MySqlException
            ' The log label is "ModificaArticuloConversion()", the same label
            ' ModificaBajaArticuloConversion uses.
            cnx.Log(ex.Message, "ClassArticulo", "ModificaArticuloConversion()")
        End Try
    End Sub


    ''' <summary>
    ''' Counterpart of ModificaAltaArticuloConversion: marks the same pair inactive rather than
    ''' deleting it.
    ''' </summary>
    Public Sub ModificaBajaArticuloConversion()
        Try
            cnx.manipuladorDatos(" update articuloconversion set  status = 0, actualizacion=now() where id_articuloconvertir = " & iID_ARTICULOCONVERTIR & "  and id_articulo = " & iID_ARTICULO & " ;", False)
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "ModificaArticuloConversion()")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the row keyed by iID into this object. Returns True when a row was read, and False
    ''' when there is no row or a MySqlException is caught. Null columns are handled unevenly: some
    ''' fields are reset to a default, while others keep whatever the instance held before.
    ''' </summary>
    Public Function DevolverDatosArticulo() As Boolean
        Dim consulta As MySqlDataReader
        Try
            consulta = cnx.consulta(" select imagen, a.id_articulo,a.clave,a.nombre,a.identificador, a.id_familia,  " & _
                                    " a.id_tipoarticulo, a.id_tipoinventario, /*ad.preciocompra,*/ a.compuesto," & _
                                    " a.status, a.venta, a.puntos, /*a.consumo,*/  a.id_tipomedidaarticulo, a.id_unidad, " & _
                                    " a.precioventa, produccion, a.id_linea,  merma," & _
                                    " produccionsucursal, produccioncomisariato, descripcion_ticket, cantidad_ticket, ID_GRUPOARTICULO " & _
                                    " from articulo a /*inner join articulodetalle ad on (a.id_articulo = ad.id_articulo)*/ " & _
                                    " where a.id_articulo='" & iID & "';")
            If consulta.HasRows Then
                consulta.Read()
                ' Ordinal 0 is imagen in the select list; a null image clears Imag so a previous
                ' image does not linger.
                If consulta.GetValue(0) IsNot DBNull.Value Then
                    Me.Imag = CType(consulta.GetValue(0), Byte())
                Else
                    Me.Imag = Nothing
                End If
                ' Clave and nombre are only assigned when not null, so a reused instance keeps its
                ' old values for them.
                If consulta("CLAVE") IsNot DBNull.Value Then
                    Me.sClave = consulta.GetString("CLAVE")
                End If
                If consulta("NOMBRE") IsNot DBNull.Value Then
                    Me.sNombre = consulta.GetString("NOMBRE")
                End If
                If consulta("IDENTIFICADOR") IsNot DBNull.Value Then
                    Me.sIdentificador = consulta.GetString("IDENTIFICADOR")
                Else
                    Me.sIdentificador = ""
                End If
                If consulta("ID_TIPOARTICULO") IsNot DBNull.Value Then
                    Me.iID_TIPOARTICULO = consulta.GetString("ID_TIPOARTICULO")
                End If
                If consulta("ID_TIPOINVENTARIO") IsNot DBNull.Value Then
                    Me.iID_TIPOINVENTARIO = consulta.GetString("ID_TIPOINVENTARIO")
                End If
                If consulta("ID_GRUPOARTICULO") IsNot DBNull.Value Then
                    Me.ID_GRUPOARTICULO = consulta.GetString("ID_GRUPOARTICULO")
                End If
                If consulta("COMPUESTO") IsNot DBNull.Value Then
                    Me.iCompuesto = consulta.GetString("COMPUESTO")
                End If
                If consulta("STATUS") IsNot DBNull.Value Then
                    Me.iStatus = consulta.GetString("STATUS")
                End If
                ' The family is read inside the venta check because venta decides which column
                ' feeds iID_FAMILIA, mirroring Alta and Modifica. If venta is null, iID_FAMILIA is
                ' left untouched.
                If consulta("VENTA") IsNot DBNull.Value Then
                    Me.iVenta = consulta.GetString("VENTA")
                    If Me.iVenta = 1 Then
                        If consulta("ID_FAMILIA") IsNot DBNull.Value Then
                            Me.iID_FAMILIA = consulta.GetString("ID_FAMILIA")
                        End If
                    Else
                        If consulta("ID_LINEA") IsNot DBNull.Value Then
                            Me.iID_FAMILIA = consulta.GetString("ID_LINEA")
                        End If
                    End If
                End If
                If consulta("PUNTOS") IsNot DBNull.Value Then
                    Me.sPuntos = consulta.GetString("PUNTOS")
                End If
                ' Ordinals follow the select list, where the commented-out columns count for
                ' nothing: 12 is id_tipomedidaarticulo, 14 precioventa, 15 produccion, 17 merma,
                ' 18 produccionsucursal, 19 produccioncomisariato, 20 descripcion_ticket and 21
                ' cantidad_ticket. Adding a column before these shifts every later index.
                If consulta.GetValue(12) IsNot DBNull.Value Then
                    Me.iTipoMedidaArticulo = consulta.GetString("ID_TIPOMEDIDAARTICULO")
                Else
                    Me.iTipoMedidaArticulo = -1
                End If
                If consulta("ID_UNIDAD") IsNot DBNull.Value Then
                    Me.iID_UNIDAD = consulta.GetString("ID_UNIDAD")
                Else
                    Me.iID_UNIDAD = -1
                End If
                If consulta.GetValue(14) IsNot DBNull.Value Then
                    Me.dPRECIOVENTA = consulta.GetString("PRECIOVENTA")
                Else
                    Me.dPRECIOVENTA = 0
                End If
                If consulta.GetValue(15) IsNot DBNull.Value Then
                    Me.iProduccion = consulta.GetString("PRODUCCION")
                Else
                    Me.iProduccion = 0
                End If

                If consulta.GetValue(17) IsNot DBNull.Value Then
                    Me.iMerma = consulta.GetValue(17)
                Else
                    Me.iMerma = 0
                End If
                If consulta.GetValue(18) IsNot DBNull.Value Then
                    ' Any non-null value other than 1 becomes 0; a null leaves the previous value
                    ' in place.
                    If consulta.GetValue(18) = 1 Then
                        Me.iProdSucursal = 1
                    Else
                        Me.iProdSucursal = 0
                    End If
                End If
                If consulta.GetValue(19) IsNot DBNull.Value Then
                    If consulta.GetValue(19) = 1 Then
                        Me.iProdComisariato = 1
                    Else
                        Me.iProdComisariato = 0
                    End If
                End If
                If consulta.GetValue(20) IsNot DBNull.Value Then
                    Me.DescripcionTicket = consulta.GetValue(20)
                Else
                    Me.DescripcionTicket = ""
                End If
                If consulta.GetValue(21) IsNot DBNull.Value Then
                    Me.CantidadTicket = consulta.GetValue(21)
                Else
                    Me.CantidadTicket = ""
                End If
            Else
                ' The reader is closed and the helper disconnected on both the empty and the found
                ' path before returning.
                consulta.Close()
                cnx.Desconectar()
                Return False
            End If
            consulta.Close()
            cnx.Desconectar()
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "DevolverDatosArticulo()")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns active articles that have no active inventario row for iID_SUCURSAL. When Buscar is
    ''' True, the results are narrowed to names containing Articulo; when it is False, Articulo is
    ''' ignored. On a MySqlException it logs, shows a message box and returns an empty table.
    ''' </summary>
    Public Function MostrarArticulosNoenInventario(Optional Buscar As Boolean = False, Optional Articulo As String = "") As DataTable
        Dim buscaArticulo As String = ""
        Dim tabla As DataTable = New DataTable()
        Try
            If Buscar = True Then
                ' The search text is escaped with MySqlHelper.EscapeString and wrapped in % on
                ' both sides, so it matches anywhere in the name; Nothing is treated as "".
                buscaArticulo = " and nombre like '%" & MySqlHelper.EscapeString(If(Articulo, "")) & "%'"
            End If
            MostrarArticulosNoenInventario = cnx.DataTable(" select a.id_articulo as clave,a.nombre, a.clave, if(a.compuesto=1,'si','no') as compuesto,  " & _
                                                           " a.identificador,  if(a.produccion=1,'si','no') as produccion, if(a.venta=1,'si','no') as venta,  " & _
                                                           " ti.tipo as tipoinventario, ta.tipo as tipoarticulo,  /*f.familia ,*/ if(a.status=0,'inactivo','activo') as status  " & _
                                                           " from articulo a  /*inner join articulodetalle ad on (a.id_articulo = ad.id_articulo)*/ " & _
                                                           " inner join tipoinventario ti on  (a.id_tipoinventario = ti.id_tipoinventario)  " & _
                                                           " inner join tipoarticulo ta on  (a.id_tipoarticulo = ta.id_tipoarticulo)  " & _
                                                           " /*inner join familia f on (f.id_familia = a.id_familia)*/ " & _
                                                           " where a.id_articulo not in " & _
                                                           " (select id_articulo from inventario where id_sucursal = " & iID_SUCURSAL & " " & _
                                                           " and status=1) and a.status=1 " & buscaArticulo & ";")
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "MostrarArticulos")
            MsgBox("ClassArticulo : MostrarArticulos")
            Return tabla
        End Try
    End Function

    ''' <summary>
    ''' No return type is declared, so callers receive the DataTable typed as Object. Lists active
    ''' articles ordered by id, for choosing conversion targets.
    ''' </summary>
    Public Function MostrarListadoArticulosConversion(Optional ByVal Conversion As Boolean = False)
        Dim Sentencia As String
        Dim tabla As DataTable = New DataTable()
        Try
            Sentencia = ""
            If Conversion = True Then
                ' With Conversion set, the current article (iID) is excluded from the list so it
                ' cannot be chosen as its own conversion.
                Sentencia = "and id_articulo <> " & iID
            End If
            Return cnx.DataTable("select id_articulo as num,nombre,clave  from  articulo  where status = 1 " & Sentencia & " order by id_articulo  ;")
        Catch ex As MySqlException
            MsgBox(ex.Message + " MostrarListadoArticulosConversion")
            cnx.Log(ex.Message, "ClassArticulo", "MostrarListadoArticulosConversion")
            Return tabla
        End Try
    End Function

    ''' <summary>
    ''' Appends the active conversions of the article in iID to the grid, which needs at least five
    ''' columns: the source id, the target id, the target name, then the constants 1 and 0. Rows
    ''' already in the grid are not cleared first.
    ''' </summary>
    Public Sub MostrarArticulosConversion(ByVal datatable As DataTable, ByVal datagrid As DataGridView)
        Dim consulta As MySqlDataReader
        Try
            consulta = cnx.consulta(" select ac.id_articulo as id_articuloconversion,ac.id_articuloconvertir as id_articulo, a.nombre" & _
                                    " from articuloconversion ac " & _
                                    " inner join articulo a on (ac.id_articuloconvertir= a.id_articulo) " & _
                                    " where ac.id_articulo=" & iIDValue & " and ac.status=1;")

            While consulta.Read()
                Dim row As DataGridViewRowCollection = datagrid.Rows
                row.Add(New Object() {consulta.GetValue(0), consulta.GetValue(1), consulta.GetValue(2), 1, 0})
            End While
            consulta.Close()
            cnx.Desconectar()
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "MostrarArticulosConversion")
            MsgBox(ex.Message + " : MostrarArticulosConversion")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the unit name joined from unidad for the article in iID_ARTICULO. This method has no
    ''' exception handler of its own.
    ''' </summary>
    Public Function MostrarUnidad() As String
        Dim Unidad As String

        Unidad = cnx.DevolverCAMPO("classarticulo", "select u.unidad from articulo a " & _
                                 " inner join unidad u on (a.id_unidad = u.id_unidad) " & _
                                 " where a.id_articulo = " & Me.iID_ARTICULO & " ; ")
        Return Unidad
    End Function
End Class
