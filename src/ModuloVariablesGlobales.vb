' Keeps process-wide state in one module: session values that any code in the program can read and
' write, plus three shared DataTables. Apart from the few initial defaults given in the
' declarations, nothing here assigns the session fields. The tables start empty and get their
' columns and rows only when the three setup routines are called. The module has no locking, so
' all callers share one copy of each value, and the order of writes is up to them.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Module ModuloVariablesGlobales
    Public Servidor As Integer = 0
    Public Sucesos As Boolean = False
    Public EnvioCorreo As Boolean = False


    ''' <summary>
    ''' The table is named "clientes" but has no columns until crearDatatableClientes runs, so code
    ''' that reads or fills it must call that routine first.
    ''' </summary>
    Public tableClientes As New DataTable("clientes")
    ''' <summary>
    ''' Starts with no columns; LlenarTableComisariato supplies both its schema and its fixed rows.
    ''' </summary>
    Public DTArticulosComisariato As DataTable = New DataTable
    Public DTArticulosAlmacen As DataTable = New DataTable
    ''' <summary>
    ''' Private, so code outside this module cannot use this connection object; it is created as
    ''' soon as the module itself is first used.
    ''' </summary>
    Private cnx As New ClassConexion 'CONEXION APP AL SERVIDOR

#Region "variables_publicas"
    Public bandera_cnx As Boolean
    Public IDUsuario As Integer
    Public IDUsuarioSucursal As Integer
    Public IDPerfil As Integer
    Public IDSucursal As Integer
    Public IDCaja As Integer
    Public IDcajaSuc As Integer
    Public diaCorte As Integer
    Public Usuario As String
    Public IP_System As String
    Public Nombre As String
    Public NombreSucursal As String
    Public fechaHora As Date
    Public validar As Boolean
    Public Monto_Caja As Decimal
    Public IDUsuarioTesoreria As Integer
    Public IDUsuarioProcesadora As Integer
    Public IDUsuarioAuditoria As Integer
    Public IDUsuarioAlmacen As Integer
    Public IDUsuarioCortePeriodoInventario As Integer
    Public IDUsuarioInventarioFisicoPlanta As Integer
    Public formulario As Form
    Public IDUsuarioAlertaRollos As Integer
    Public IDUsuarioCambioDescanso As Integer
    Public IDUsuarioConversionPorCompuesto As Integer
    Public validoHuella As Integer
    Public IDUsuarioAjuste As Integer
    Public imglogo As Image
    Public ApiKey As String
    Public SucesosID As Integer
    Public IDSucesosMotivo As Integer
    Public Version_System As String
    Public VersionSiguiente As String
    ''' <summary>
    ''' Starts at zero; nothing in this module changes it, so any counting happens in the code that
    ''' uses it.
    ''' </summary>
    Public falloConexion As Integer = 0

#End Region

    ''' <summary>
    ''' Defines the customer table's schema: two Int32 key columns followed by six string columns
    ''' for name, address parts, phone and details.
    ''' </summary>
    Public Sub crearDatatableClientes()
        Try
            ' Checking one column makes the routine safe to call repeatedly, because later calls
            ' skip the With block. This assumes the eight columns are only ever added together, as
            ' they are here.
            If Not tableClientes.Columns.Contains("id_cliente") Then
                With tableClientes
                    ' Type.GetType with a full System type name returns the framework type, so
                    ' these columns are typed, unlike the untyped ones in the article tables.
                    .Columns.Add("id_cliente", Type.GetType("System.Int32"))
                    .Columns.Add("id_sucursal", Type.GetType("System.Int32"))
                    .Columns.Add("nombre", Type.GetType("System.String"))
                    .Columns.Add("colonia", Type.GetType("System.String"))
                    .Columns.Add("calle", Type.GetType("System.String"))
                    .Columns.Add("numero", Type.GetType("System.String"))
                    .Columns.Add("telefono", Type.GetType("System.String"))
                    .Columns.Add("detalles", Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds a single column and a fixed list of article ids. It must run at most once per process,
    ''' because adding a second column with the same name makes DataTable throw.
    ''' </summary>
    Public Sub LlenarTableComisariato()

        ' With no type given, the column takes DataTable's default type, String. For example,
        ' Rows.Add(57) stores the text "57", so lookups must compare as strings or convert first.
        DTArticulosComisariato.Columns.Add("id_articulo")
        DTArticulosComisariato.Rows.Add(57)
        DTArticulosComisariato.Rows.Add(58)
        DTArticulosComisariato.Rows.Add(59)
        DTArticulosComisariato.Rows.Add(60)
        DTArticulosComisariato.Rows.Add(61)
        DTArticulosComisariato.Rows.Add(62)
        DTArticulosComisariato.Rows.Add(63)
        DTArticulosComisariato.Rows.Add(69)
        DTArticulosComisariato.Rows.Add(208)
        DTArticulosComisariato.Rows.Add(210)

        DTArticulosComisariato.Rows.Add(211)
        DTArticulosComisariato.Rows.Add(245)
        DTArticulosComisariato.Rows.Add(247)
        DTArticulosComisariato.Rows.Add(248)
        DTArticulosComisariato.Rows.Add(258)
        DTArticulosComisariato.Rows.Add(264)
        DTArticulosComisariato.Rows.Add(265)
        DTArticulosComisariato.Rows.Add(274)
        DTArticulosComisariato.Rows.Add(280)
        DTArticulosComisariato.Rows.Add(282)
        DTArticulosComisariato.Rows.Add(283)
        DTArticulosComisariato.Rows.Add(289)
        DTArticulosComisariato.Rows.Add(408)

        DTArticulosComisariato.Rows.Add(451)
        DTArticulosComisariato.Rows.Add(459)
        DTArticulosComisariato.Rows.Add(470)
        DTArticulosComisariato.Rows.Add(472)
        DTArticulosComisariato.Rows.Add(480)
        DTArticulosComisariato.Rows.Add(521)

        DTArticulosComisariato.Rows.Add(573)
        DTArticulosComisariato.Rows.Add(580)
        DTArticulosComisariato.Rows.Add(590)
        DTArticulosComisariato.Rows.Add(610)
        DTArticulosComisariato.Rows.Add(611)
        DTArticulosComisariato.Rows.Add(671)

    End Sub

    ''' <summary>
    ''' Builds the almacen article list in the same way and with the same run-once limit as
    ''' LlenarTableComisariato. The two lists hold different ids.
    ''' </summary>
    Public Sub LlenarTableAlmacen()

        ' This is also a String column, so each id below is stored as text, for example 1 becomes
        ' "1".
        DTArticulosAlmacen.Columns.Add("id_articulo")
        DTArticulosAlmacen.Rows.Add(1)
        DTArticulosAlmacen.Rows.Add(6)
        DTArticulosAlmacen.Rows.Add(7)
        DTArticulosAlmacen.Rows.Add(8)
        DTArticulosAlmacen.Rows.Add(10)

        DTArticulosAlmacen.Rows.Add(12)
        DTArticulosAlmacen.Rows.Add(13)
        DTArticulosAlmacen.Rows.Add(14)
        DTArticulosAlmacen.Rows.Add(18)
        DTArticulosAlmacen.Rows.Add(19)
        DTArticulosAlmacen.Rows.Add(20)
        DTArticulosAlmacen.Rows.Add(28)
        DTArticulosAlmacen.Rows.Add(35)
        DTArticulosAlmacen.Rows.Add(38)
        DTArticulosAlmacen.Rows.Add(39)
        DTArticulosAlmacen.Rows.Add(40)
        DTArticulosAlmacen.Rows.Add(41)
        DTArticulosAlmacen.Rows.Add(44)
        DTArticulosAlmacen.Rows.Add(46)
        DTArticulosAlmacen.Rows.Add(47)
        DTArticulosAlmacen.Rows.Add(48)
        DTArticulosAlmacen.Rows.Add(50)

        DTArticulosAlmacen.Rows.Add(51)
        DTArticulosAlmacen.Rows.Add(52)
        DTArticulosAlmacen.Rows.Add(53)
        DTArticulosAlmacen.Rows.Add(66)
        DTArticulosAlmacen.Rows.Add(88)
        DTArticulosAlmacen.Rows.Add(89)
        DTArticulosAlmacen.Rows.Add(111)
        DTArticulosAlmacen.Rows.Add(112)
        DTArticulosAlmacen.Rows.Add(113)
        DTArticulosAlmacen.Rows.Add(176)
        DTArticulosAlmacen.Rows.Add(343)
        DTArticulosAlmacen.Rows.Add(478)

        DTArticulosAlmacen.Rows.Add(492)
        DTArticulosAlmacen.Rows.Add(504)
        DTArticulosAlmacen.Rows.Add(529)
        DTArticulosAlmacen.Rows.Add(543)
        DTArticulosAlmacen.Rows.Add(558)
        DTArticulosAlmacen.Rows.Add(560)
        DTArticulosAlmacen.Rows.Add(562)
        DTArticulosAlmacen.Rows.Add(596)
        DTArticulosAlmacen.Rows.Add(603)
        DTArticulosAlmacen.Rows.Add(617)
        DTArticulosAlmacen.Rows.Add(657)


    End Sub

End Module
