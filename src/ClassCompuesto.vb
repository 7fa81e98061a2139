''' <summary>
''' Keeps the component list of a composite article in the compuestodetalle table, and alternates
''' for each component in compuestodetallecambio, running every query through one ClassConexion.
''' Callers set the public ID fields and Cantidad first, then call the Alta, Baja, Modifica or
''' Cambio methods, which build their SQL from those fields. Deletions are soft: they set status to
''' 0. CargarDetallesCompuesto reads the active components into CompuestoTable, copies each one into
''' ArticuloTable followed by its active alternates, and binds that table to a grid.
''' ArticuloCompuestoDetalle fills the fields from one detail row, while MostrarArticulosCompuesto
''' and MostrarUnidad return data for article pickers and unit labels.
''' </summary>
Public Class ClassCompuesto

    ''' <summary>
    ''' Connection helper shared by every method; the reading methods close their reader and call
    ''' Desconectar after each query.
    ''' </summary>
    Private cnx As ClassConexion


    ''' <summary>
    ''' Backing value of Cantidad, held as Double and concatenated into the SQL text by the insert
    ''' and update methods.
    ''' </summary>
    Private dCantidadValue As Double

    Public iID_COMPUESTODETALLE As Integer
    ''' <summary>
    ''' Its role depends on the method. It is the composite article in CargarDetallesCompuesto, in
    ''' MostrarArticulosCompuesto and in the id_articulocompuesto column of AltaCompuesto, but the
    ''' alternate article in the compuestodetallecambio methods.
    ''' </summary>
    Public iID_ARTICULO As Integer
    Public sARTICULO As String
    Public sCLAVE As String
    ''' <summary>
    ''' AltaCompuesto writes it to the id_articulo column, and ArticuloCompuestoDetalle fills it
    ''' from the detail's c.id_articulo.
    ''' </summary>
    Public iID_ARTICULOCOMPUESTO As Integer
    Public sARTICULOCOMPUESTO As String
    Public sUNIDAD As String

    ''' <summary>
    ''' Table bound to the grid. CargarDetallesCompuesto appends component rows and their alternate
    ''' rows here, but it does not create the columns, so CrearDataTableArticulo must run before
    ''' loading.
    ''' </summary>
    Public ArticuloTable As DataTable = New DataTable("Articulo")
    Public ArticuloRow As DataRow = ArticuloTable.NewRow

    ''' <summary>
    ''' Staging table for component rows read from compuestodetalle. Each load ends by clearing its
    ''' rows, but its columns stay.
    ''' </summary>
    Public CompuestoTable As DataTable = New DataTable("Articulo")

    ''' <summary>
    ''' Exposed as String but held as Double. The setter uses VB implicit conversion, so "2.5" is
    ''' stored as 2.5 under the current culture, and a non-numeric value throws
    ''' InvalidCastException.
    ''' </summary>
    Public Property Cantidad As String
        Get
            Return dCantidadValue
        End Get
        Set(ByVal value As String)
            dCantidadValue = value
        End Set
    End Property

    Public Sub New()
        cnx = New ClassConexion
    End Sub

    ''' <summary>
    ''' Uses ID_ARTICULO as a marker so the twelve columns are added only once and later calls do
    ''' nothing. Order matters because rows are added by position. CargarDetallesCompuesto passes
    ''' eleven values, which leaves the last column, COSTO, empty.
    ''' </summary>
    Public Sub CrearDataTableArticulo()
        If Not ArticuloTable.Columns.Contains("ID_ARTICULO") Then
            With ArticuloTable
                .Columns.Add("ID_COMPUESTODETALLE", Type.GetType("System.String"))
                .Columns.Add("ID_ARTICULOCOMPUESTO", Type.GetType("System.String"))
                .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                .Columns.Add("CAMBIO", Type.GetType("System.String"))
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
                .Columns.Add("UNIDADINVENTARIO", Type.GetType("System.String"))
                .Columns.Add("ID_CAMBIO", Type.GetType("System.Int32"))
                .Columns.Add("EDITADO", Type.GetType("System.String"))
                .Columns.Add("ELIMINADO", Type.GetType("System.String"))
                .Columns.Add("BD", Type.GetType("System.String"))
                .Columns.Add("COSTO", Type.GetType("System.String"))
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same layout as ArticuloTable without COSTO, so each row maps position by position onto
    ''' ArticuloTable's first eleven columns.
    ''' </summary>
    Public Sub CrearDataTableCompuesto()
        If Not CompuestoTable.Columns.Contains("ID_ARTICULO") Then
            With CompuestoTable
                .Columns.Add("ID_COMPUESTODETALLE", Type.GetType("System.String"))
                .Columns.Add("ID_ARTICULOCOMPUESTO", Type.GetType("System.String"))
                .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                .Columns.Add("CANTIDAD", Type.GetType("System.String"))
                .Columns.Add("CAMBIO", Type.GetType("System.String"))
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
                .Columns.Add("UNIDADINVENTARIO", Type.GetType("System.String"))
                .Columns.Add("ID_CAMBIO", Type.GetType("System.Int32"))
                .Columns.Add("EDITADO", Type.GetType("System.String"))
                .Columns.Add("ELIMINADO", Type.GetType("System.String"))
                .Columns.Add("BD", Type.GetType("System.String"))
            End With
        End If
    End Sub

    ''' <summary>
    ''' Inserts an active component row with creation and update times set by the server.
    ''' iID_ARTICULO goes to id_articulocompuesto and iID_ARTICULOCOMPUESTO goes to id_articulo.
    ''' Returns what manipuladorDatos returns for the call with True, or 0 after logging a
    ''' MySqlException.
    ''' </summary>
    Public Function AltaCompuesto() As Integer
        Try
            Return cnx.manipuladorDatos(" insert into compuestodetalle set " & _
                                             " id_articulocompuesto = '" & iID_ARTICULO & "', " & _
                                             " id_articulo = '" & iID_ARTICULOCOMPUESTO & "'," & _
                                             " cantidad = '" & dCantidadValue & "', actualizacion = now(), status = 1, fechaalta = now()  ;", True)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "AltaCompuesto")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Soft delete: setting status 0 on the iID_COMPUESTODETALLE row drops it from the status=1
    ''' filters in the load queries. Returns False only when a MySqlException is caught.
    ''' </summary>
    Public Function BajaCompuesto() As Boolean
        Try
            cnx.manipuladorDatos(" update compuestodetalle set  actualizacion = now(), status = 0 " & _
            "where id_compuestodetalle='" & iID_COMPUESTODETALLE & "' ;", False)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "Baja")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Changes only the quantity and timestamp of the detail row; the articles it links stay as
    ''' they are.
    ''' </summary>
    Public Function ModificaCompuesto() As Boolean
        Try
            cnx.manipuladorDatos(" update compuestodetalle set " & _
                                     " cantidad = '" & dCantidadValue & "', actualizacion = now() " & _
                                     " where id_compuestodetalle='" & iID_COMPUESTODETALLE & "' ;", False)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "Modifica()")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Adds an alternate to detail iID_COMPUESTODETALLE, with iID_ARTICULO as the alternate
    ''' article. As in AltaCompuesto, it returns the manipuladorDatos result, or 0 on
    ''' MySqlException.
    ''' </summary>
    Public Function AltaCompuestoCambio() As Integer
        Try
            Return cnx.manipuladorDatos(" insert into compuestodetallecambio set " & _
                                             " id_compuestodetalle = '" & iID_COMPUESTODETALLE & "', " & _
                                             " id_articulo = '" & iID_ARTICULO & "'," & _
                                             " cantidad = '" & dCantidadValue & "', fechaalta = now(), status = 1 ;", True)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "AltaCompuestoCambio")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Matches the alternate on the pair of detail id and article id, so every row with that pair
    ''' gets the new quantity. Cantidad is read as text through the property and placed in the SQL
    ''' without quotes.
    ''' </summary>
    Public Function CambioCompuestoCambio() As Boolean
        Try
            cnx.manipuladorDatos(" update compuestodetallecambio set " & _
                                 " cantidad = " & Cantidad & ", " & _
                                 " actualizacion = now() " & _
                                 " where id_compuestodetalle = " & iID_COMPUESTODETALLE & " " & _
                                 " and id_articulo = " & iID_ARTICULO & "  ;", False)
            Return True
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "CambioCompuestoCambio")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Soft-deletes the alternate by the same key as CambioCompuestoCambio. CargarDetallesCompuesto
    ''' then leaves it out because it reads only status 1.
    ''' </summary>
    Public Function BajaCompuestoCambio() As Boolean
        Try
            cnx.manipuladorDatos(" update compuestodetallecambio set " & _
                                 " status = 0, " & _
                                 " actualizacion = now() " & _
                                 " where id_compuestodetalle = " & iID_COMPUESTODETALLE & " " & _
                                 " and id_articulo = " & iID_ARTICULO & "  ;", False)
            Return True
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "CambioCompuestoCambio")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when at least one active component was read.
    ''' </summary>
    Public Function CargarDetallesCompuesto(ByVal DataGrid As DataGridView) As Boolean
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader = Nothing
        Try
            Dim Status As Boolean = False

            CrearDataTableCompuesto()

            ' The left join on unidad keeps components that have no unit. The inner join on
            ' articulo with a.status=1 drops components whose article is inactive.
            dr = cnx.consulta(" select c.id_compuestodetalle,c.id_articulocompuesto,c.id_articulo, nombre, cantidad, u.unidad  from compuestodetalle c " & _
                                                                            " inner join articulo a on (a.id_articulo = c.id_articulo)  " & _
                                                                            " left join unidad u on (a.id_unidad = u.id_unidad) " & _
                                                                            " where c.id_articulocompuesto=" & iID_ARTICULO & " and a.status=1 and c.status=1;")
            While dr.Read
                ' Filled by position: CANTIDAD from column 4, CAMBIO empty, NOMBRE from column 3
                ' and UNIDADINVENTARIO from column 5, then ID_CAMBIO 0, EDITADO 0, ELIMINADO 0 and
                ' BD 1.
                CompuestoTable.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(4), "", _
                                        dr.GetValue(3), dr.GetValue(5), 0, 0, 0, 1)
                Status = True
            End While

            ' The component reader is closed before the loop, so each per-component query below
            ' opens its own reader with no other reader still open.
            dr.Close()
            cnx.Desconectar()

            For Each RowMain As DataRow In CompuestoTable.Rows

                ' The parent row is added first, so its alternates, added next, come directly
                ' below it.
                ArticuloTable.Rows.Add(RowMain(0), RowMain(1), RowMain(2), RowMain(3), RowMain(4), RowMain(5), RowMain(6), RowMain(7), RowMain(8), RowMain(9), RowMain(10))


                ' Fetches the alternates whose detail row matches both this component's detail id
                ' and its article. The inner join on unidad leaves out any alternate whose article
                ' has no unit.
                dr = cnx.consulta(" select cdc.id_compuestodetalle, cdc.id_articulo, a.nombre, cdc.cantidad, u.unidad, cd.id_articulo " & _
                                  "  from compuestodetallecambio cdc " & _
                                  " inner join compuestodetalle cd on (cdc.id_compuestodetalle = cd.id_compuestodetalle) " & _
                                  " inner join articulo a on (a.id_articulo = cdc.id_articulo) " & _
                                  " inner join unidad u on (u.id_unidad = a.id_unidad)" & _
                                  " where cdc.status = 1 and cd.id_articulo = " & RowMain(2) & " and cd.id_compuestodetalle = " & RowMain(0) & " ")
                If dr.HasRows Then
                    While dr.Read

                        ' In an alternate row, ID_ARTICULOCOMPUESTO and CANTIDAD are empty, and
                        ' ID_ARTICULO holds the parent component. CAMBIO holds the alternate's
                        ' quantity, NOMBRE and UNIDADINVENTARIO describe the alternate article,
                        ' and ID_CAMBIO holds its id. For example, alternate article 7 with
                        ' quantity 3 gives CAMBIO 3 and ID_CAMBIO 7.
                        ArticuloTable.Rows.Add(dr.GetValue(0), "", dr.GetValue(5), "", dr.GetValue(3), dr.GetValue(2), dr.GetValue(4), dr.GetValue(1), 0, 0, 1)

                    End While
                End If

                dr.Close()
                cnx.Desconectar()
            Next

            ' ArticuloTable is not cleared here, so a second call appends to the rows already
            ' bound.
            DataGrid.DataSource = ArticuloTable

            ' Clear removes only the rows; the columns remain, so CrearDataTableCompuesto skips
            ' adding them on the next call.
            CompuestoTable.Clear()

            Return Status
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "CargarDetallesCompuesto")
            Return False
        Finally
            ' If an exception leaves a reader open, this closes it and disconnects. Exceptions
            ' other than MySqlException still reach the caller after this block runs.
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then
                dr.Close()
                cnx.Desconectar()
            End If
        End Try
    End Function

    ''' <summary>
    ''' With Compuesto False, it lists every active article except iID_ARTICULO, so an article is
    ''' never offered as its own component. With True, it lists only active articles with
    ''' compuesto=1. On MySqlException it returns an empty table.
    ''' </summary>
    Public Function MostrarArticulosCompuesto(Optional ByVal Compuesto As Boolean = False) As DataTable
        Dim res As New DataTable
        Dim sql As String
        Try
            sql = ""
            If Compuesto = False Then
                sql = " and id_articulo <> " & iID_ARTICULO & " "
            Else
                sql = " and compuesto=1 "
            End If
            Return cnx.DataTable(" select id_articulo as num,clave, nombre from " & _
                                      "  articulo " & _
                                      "  where status=1  " & sql & " order by id_articulo;")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "MostrarArticulosCompuesto")
            Return res
        End Try
    End Function

    ''' <summary>
    ''' Loads one detail row, chosen by iID_COMPUESTODETALLE, into the fields. The unit comes from
    ''' an active articulosunidadesventa row: the secondary entry unit when one is set, otherwise
    ''' the primary one. Without such a row, nothing matches.
    ''' </summary>
    Public Sub ArticuloCompuestoDetalle()
        Try
            Dim dr As MySql.Data.MySqlClient.MySqlDataReader = cnx.consulta(" select c.id_compuestodetalle,c.id_articulo,c.cantidad, a.nombre, if " & _
                                                                            "(id_unidadentradasecundario is not null, un.unidad, u.unidad) as unidadinventario " & _
                                                                            " from compuestodetalle c " & _
                                                                            " inner join articulo a on (a.id_articulo = c.id_articulo ) " & _
                                                                            " inner join articulosunidadesventa au on (c.id_articulo =au.id_articulo)  " & _
                                                                            " inner join unidad u on (u.id_unidad = au.id_unidadentradaprincipal)  " & _
                                                                            " left join unidad un on (un.id_unidad = au.id_unidadentradasecundario) " & _
                                                                            " where id_compuestodetalle=" & iID_COMPUESTODETALLE & " and au.status=1;")
            dr.Read()
            ' When no row matches, the fields keep the values they already held.
            If dr.HasRows Then
                iID_ARTICULOCOMPUESTO = dr.GetValue(1)
                ' Goes through the String setter, which converts the database quantity to Double.
                Cantidad = dr.GetValue(2)
                sARTICULOCOMPUESTO = dr.GetValue(3)
                sUNIDAD = dr.GetValue(4)
            End If
            dr.Close()
            cnx.Desconectar()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "Busqueda")
        End Try
    End Sub

    ''' <summary>
    ''' Returns, as DevolverCAMPO gives it, the name of the unit linked to iID_ARTICULO through
    ''' articulo.id_unidad. There is no exception handling here, so errors reach the caller.
    ''' </summary>
    Public Function MostrarUnidad() As String
        Dim dr As String = cnx.DevolverCAMPO("classarticulo", "select u.unidad from articulo a " & _
                                                                    " inner join unidad u on (a.id_unidad = u.id_unidad) " & _
                                                                    " where a.id_articulo = " & iID_ARTICULO & " ; ")
        Return dr
    End Function

End Class
