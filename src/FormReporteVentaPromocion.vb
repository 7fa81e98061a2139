' Builds a per-branch sales report for the articles of a chosen promotion and measure type, with
' one row for sales outside the promotion and one for promotion sales, and shows each cell as a
' share of its column. The search button runs MostrarReporte, which passes the checked article ids
' to MostrarInfo twice. Each pass reloads the active selling branches into SucursalTable, resets
' VentaPromoTable, and has LlenarGrid run one or two of the three SQL builders, whose per-branch
' columns are generated from the SucursalTable rows. MostrarInfo totals VentaPromoTable into one
' grid row, and MostrarReporte then rewrites every grid cell as its percentage of the column
' total, followed by the raw value. The combo boxes are filled before the article list because the
' list query and every report query read their SelectedValue.
Imports MySql.Data.MySqlClient

Public Class FormReporteVentaPromocion
    ''' <summary>
    ''' Shared by every query in the form. In the normal flow, each reader it returns is closed and
    ''' Desconectar is called before the next query is issued.
    ''' </summary>
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    ''' <summary>
    ''' Holds id_sucursal and clave for each active selling branch. Its row order sets the order of
    ''' the per-branch columns in every generated query. Clave is used both as an SQL user variable
    ''' name and as a column alias.
    ''' </summary>
    Private SucursalTable As New DataTable("SucursalTable")
    ''' <summary>
    ''' Collects the result rows of one MostrarInfo pass. Every column is a string, so the decimals
    ''' added by LlenarGrid are stored as text and are converted back when MostrarInfo sums them.
    ''' </summary>
    Private VentaPromoTable As New DataTable("UnidadPiezas")
    'variables vista ventas por promocion totales 
    Dim dTotalGP As Decimal
    ''' <summary>
    ''' Class-level totals that MostrarInfo resets and sums. The variables with the same names
    ''' inside LlenarGrid are locals, so filling the table does not change these fields.
    ''' </summary>
    Dim dTotalGalerias As Decimal
    Dim dTotalCamion As Decimal
    Dim dTotalBi As Decimal
    Dim dTotalZD As Decimal
    Dim dTotalAl As Decimal
    Dim dTotalLo As Decimal
    Dim dTotalCe As Decimal
    Dim dTotalJu As Decimal
    Dim dTotalVV As Decimal
    Dim dTotalCa As Decimal
    Dim dTotalSr As Decimal
    Dim dTotalVG As Decimal
    Dim dTotalVu As Decimal
    Dim dTotalPs As Decimal
    Dim dTotalTmp As Decimal
    Dim dACUMULADOTotal As Decimal

    ''' <summary>
    ''' Reads every image row with status 1 and converts each one to an image. The loop overwrites
    ''' imglogo each time, so with several matches the last row read is shown. With no matches, the
    ''' picture box gets whatever imglogo already held.
    ''' </summary>
    Private Sub FormReporteVentaPromocion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ImagenTable As New DataTable
        Dim Row As Object
        ImagenTable = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each Row In ImagenTable.Rows
            imglogo = funciones.Bytes_Imagen(Row(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
    ''' <summary>
    ''' Reloads the active branches that are flagged for sale. On the first call the two string
    ''' columns are created. Later calls keep the schema and only clear the rows, so branches are
    ''' never duplicated and branches removed from the database drop out of the report.
    ''' </summary>
    Private Sub LlenarTableSucursales()
        'Recorremos la tabla y asignamos los valores
        Dim mdataread As MySqlDataReader
        If Not SucursalTable.Columns.Contains("ID_SUCURSAL") Then
            With SucursalTable
                .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                .Columns.Add("CLAVE", Type.GetType("System.String"))
            End With
        Else
            SucursalTable.Rows.Clear()
        End If
        'Conectamos y hacemos lectura de datos
        mdataread = cnx.consulta("select id_sucursal,clave from sucursal where status = 1 and venta = 1;")
        ' An empty result leaves the table with no rows, and the reader is still closed below.
        If mdataread.HasRows = True Then
            While mdataread.Read = True
                SucursalTable.Rows.Add(mdataread.GetValue(0), mdataread.GetValue(1))
            End While
        End If
        'Cerramos base de datos
        mdataread.Close()
        ' Releasing the connection here lets LlenarGrid open its own reader right after this
        ' method returns.
        cnx.Desconectar()
    End Sub
    ''' <summary>
    ''' Creates the report table schema once: key, article name, the sixteen SUC columns and
    ''' ACUMULADO, in the same order LlenarGrid adds its values. Later calls only remove the rows.
    ''' Failures are logged and not rethrown, so the caller continues with whatever schema already
    ''' exists.
    ''' </summary>
    Private Sub CrearDataTableAnalisis()
        Try
            ' The presence of the first SUC column is taken to mean that the whole schema is
            ' already there.
            If Not VentaPromoTable.Columns.Contains("SUCLO") Then
                With VentaPromoTable
                    .Columns.Add("CLAVE", Type.GetType("System.String"))
                    .Columns.Add("ARTICULO", Type.GetType("System.String"))
                    .Columns.Add("SUCLO", Type.GetType("System.String"))
                    .Columns.Add("SUCCE", Type.GetType("System.String"))
                    .Columns.Add("SUCJU", Type.GetType("System.String"))
                    .Columns.Add("SUCVV", Type.GetType("System.String"))
                    .Columns.Add("SUCCA", Type.GetType("System.String"))
                    .Columns.Add("SUCZD", Type.GetType("System.String"))
                    .Columns.Add("SUCSR", Type.GetType("System.String"))
                    .Columns.Add("SUCBI", Type.GetType("System.String"))
                    .Columns.Add("SUCVG", Type.GetType("System.String"))
                    .Columns.Add("SUCVU", Type.GetType("System.String"))
                    .Columns.Add("SUCAL", Type.GetType("System.String"))
                    .Columns.Add("SUCPS", Type.GetType("System.String"))
                    .Columns.Add("SUCGP", Type.GetType("System.String"))
                    .Columns.Add("SUCGA", Type.GetType("System.String"))
                    .Columns.Add("SUCMO", Type.GetType("System.String"))
                    .Columns.Add("SUCTMP", Type.GetType("System.String"))
                    .Columns.Add("ACUMULADO", Type.GetType("System.String"))
                End With
            Else
                VentaPromoTable.Rows.Clear()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "CrearDataTableAnalisis()")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the checklist with the articles of the selected measure type that belong to the
    ''' selected promotion. It shows nombre and keeps id_articulo as the value, which MostrarReporte
    ''' later reads back to build its id list.
    ''' </summary>
    Private Sub LlenarList()
        cnx.LlenarList(" select * from articulo a inner join promocionaplica pm on (pm.id_articulo =a.id_articulo)  where id_tipomedidaarticulo=" & ComboMedida.SelectedValue & " and pm.id_promocion =" & ComboPromocion.SelectedValue & "; ", CheckListArticulos, "nombre", "id_articulo")
    End Sub
    ''' <summary>
    ''' Returns SQL that produces one row per active article in the IN list, with one column per
    ''' branch of sales net of promotion movement, plus ACUMULADO. ConsultaWhere is the content of
    ''' that IN list. It is either a comma-separated list of ids or, when empty, a subquery.
    ''' </summary>
    Private Function MostrarConcentrado(Optional ByVal PorDinero As Boolean = False, Optional ByVal ConsultaWhere As String = "") As String
        Dim Consulta As String = ""
        Dim sumaPromoAcumul As String = ""
        Dim additionalString As String = ""
        Dim TipoDato As String = "truncate"
        Dim Lenght As Integer = 0
        Dim SuDatos, Suma, separador As String

        ' The dates are converted once and reused in every subquery. Each range test is fechaalta
        ' >= the start day and < the day after the end day, so the whole end day is included
        ' regardless of the time of day.
        Dim FechaInicioStr As String = funciones.ConvertirFechaaMysql(DateInicio.Text)
        Dim FechaFinStr As String = funciones.ConvertirFechaaMysql(DateFin.Text)

        'QUITAR PROMOCIONES de VENTA DE ITEM en VENTA

        If ConsultaWhere.Length = 0 Then
            ' Default used when no article is checked: every article of the selected measure type
            ' that belongs to the selected promotion. This is the same set LlenarList shows.
            ConsultaWhere = " select a2.ID_ARTICULO from articulo a2 inner join promocionaplica pm on (pm.id_articulo =a2.id_articulo)  where a2.id_tipomedidaarticulo=" & ComboMedida.SelectedValue & " and pm.id_promocion =" & ComboPromocion.SelectedValue & ""
        End If

        ' In money mode, quantities are multiplied by costo and truncated to two decimals, and
        ' ACUMULADO goes through format with two decimals. In unit mode, quantities are summed and
        ' truncated to whole units, and ACUMULADO uses truncate with 0 decimals. TipoDato and
        ' Lenght only affect the ACUMULADO column.
        If PorDinero = True Then
            SuDatos = "ifnull(truncate(sum(vd.cantidad*vd.costo),2),0)"
            Suma = "ifnull(truncate(sum(vd2.cantidad*vd2.costo),2),0)"
            ' In money mode, each promotion line is valued at the costo of the ventadetalle row in
            ' the same branch for the article named in id_articulopromo. That row is matched on
            ' the id_venta of the outer vd row.
            sumaPromoAcumul = " ifnull(truncate(sum(" & "vd2.cantidad*(select costo from ventadetalle vd3 where vd3.id_sucursal = vd2.id_sucursal and vd3.id_venta = vd.id_venta and vd3.id_articulo = vd2.id_articulopromo)" & "),2),0) "
            Lenght = 2
            TipoDato = "format"
        Else
            SuDatos = "ifnull(truncate(sum(vd.cantidad),0),0)"
            Suma = "ifnull(truncate(sum(vd2.cantidad),0),0)"
            sumaPromoAcumul = "ifnull(truncate(sum(" & "vd2.cantidad" & "),0),0)"
        End If

        ' Each branch adds "@clave := (...) as clave" to the select list. The value is the
        ' article's quantity sold in that branch and date range, minus its own lines sold under a
        ' promotion, minus lines of other articles whose id_articulopromo points to it, plus those
        ' pointing lines whose promotion has ligadoarticulo = 1. Example: 10 sold, 4 of them on
        ' promotion, 2 pointing units under an unlinked promotion and 3 under a linked one gives
        ' 10 − 4 − 5 + 3 = 4. Each if(x is null, 0, x) repeats its subquery so that an empty sum
        ' counts as 0.
        For Each Sucursal As DataRow In SucursalTable.Rows
            'consulta base para unidades descontando y sumando las piezas vendidas en promoción
            Consulta = Consulta & ", @" & Sucursal.Item(1) & " := (select " & SuDatos & " " & _
                        " -" & _
                        " /*restar articulos promocion */ " & _
                        " if((select " & Suma & " " & _
                        " from ventadetalle vd2 where status=1 and vd2.id_articulo=vd.id_articulo " & _
                        " and vd2.fechaalta >= date('" & FechaInicioStr & "') and vd2.fechaalta < date_add(date('" & FechaFinStr & "'), interval 1 day) " & _
                        " and vd2.id_sucursal=" & Sucursal.Item(0) & " and id_promocion is not null) " & _
                        " is null, 0 , " & _
                        " (select " & Suma & " " & _
                        " from ventadetalle vd2 where status=1 and vd2.id_articulo=vd.id_articulo " & _
                        " and vd2.fechaalta >= date('" & FechaInicioStr & "') and vd2.fechaalta < date_add(date('" & FechaFinStr & "'), interval 1 day) " & _
                        " and vd2.id_sucursal=" & Sucursal.Item(0) & " and id_promocion is not null)) " & _
                        " /*  ******  */ " & _
                        " - " & _
                        " /*restar articulos promocion */ " & _
                        " if((select " & sumaPromoAcumul & " " & _
                        " from ventadetalle vd2 where status=1 and vd2.id_articulopromo=vd.id_articulo and vd2.id_articulopromo <> vd2.id_articulo " & _
                        " and vd2.fechaalta >= date('" & FechaInicioStr & "') and vd2.fechaalta < date_add(date('" & FechaFinStr & "'), interval 1 day) " & _
                        " and vd2.id_sucursal=" & Sucursal.Item(0) & " and id_promocion is not null) is null, 0 , " & _
                        " (select " & sumaPromoAcumul & " " & _
                        " from ventadetalle vd2 where status=1 and vd2.id_articulopromo=vd.id_articulo and vd2.id_articulopromo <> vd2.id_articulo " & _
                        " and vd2.fechaalta >= date('" & FechaInicioStr & "') and vd2.fechaalta < date_add(date('" & FechaFinStr & "'), interval 1 day)  " & _
                        " and vd2.id_sucursal=" & Sucursal.Item(0) & " and id_promocion is not null)) " & _
                        " /* ****** */ " & _
                        " + " & _
                        " /*aumentar articulos promocion */  " & _
                        " if((select " & sumaPromoAcumul & "  " & _
                        " from ventadetalle vd2 inner join promocion p on (p.id_promocion=vd2.id_promocion) where vd2.status=1 and vd2.id_articulopromo=vd.id_articulo " & _
                        " and vd2.id_articulopromo <> vd2.id_articulo  and vd2.fechaalta >= date('" & FechaInicioStr & "') and vd2.fechaalta < date_add(date('" & FechaFinStr & "'), interval 1 day)  " & _
                        " and vd2.id_sucursal=" & Sucursal.Item(0) & " and vd2.id_promocion is not null and ligadoarticulo=1) is null, 0 , " & _
                        " (select " & sumaPromoAcumul & " " & _
                        " from ventadetalle vd2 inner join promocion p on (p.id_promocion=vd2.id_promocion) where vd2.status=1 and vd2.id_articulopromo=vd.id_articulo " & _
                        " and vd2.id_articulopromo <> vd2.id_articulo  and vd2.fechaalta >= date('" & FechaInicioStr & "') and vd2.fechaalta < date_add(date('" & FechaFinStr & "'), interval 1 day)  " & _
                        " and vd2.id_sucursal=" & Sucursal.Item(0) & " and vd2.id_promocion is not null and ligadoarticulo=1)) " & _
                        " /* ****** */ " & _
                        " from ventadetalle vd where status=1 and vd.id_articulo=a.id_articulo  " & _
                        " and vd.fechaalta >= date('" & FechaInicioStr & "') and vd.fechaalta < date_add(date('" & FechaFinStr & "'), interval 1 day) and id_sucursal=" & Sucursal.Item(0) & ") " & _
                        " as " & Sucursal.Item(1) & " "

            ' Builds the ACUMULADO expression as a sum of the branch variables, with null treated
            ' as 0. The " + " separator is only added after the first term. For example, branches
            ' A and B give if(@A is null,0,@A) + if(@B is null,0,@B).
            If additionalString.Length > 0 Then separador = " + " Else separador = ""
            additionalString = additionalString & separador & " if(@" & Sucursal.Item(1) & " is null,0,@" & Sucursal.Item(1) & ") "
        Next
        ' ACUMULADO is placed after every branch column so that it reads variables already
        ' assigned in the same row. This relies on MySQL evaluating the select list from left to
        ' right.
        Consulta = Consulta & ", " & TipoDato & "(" & additionalString & "," & Lenght & ") as ACUMULADO"
        Consulta = " select clave,nombre as articulo " & Consulta &
             " from articulo a where status=1 /*" &
             " and precioventa>0 " &
             " and a.id_tipomedidaarticulo = " & ComboMedida.SelectedValue & "*/ " &
             " and  a.id_articulo in (" & ConsultaWhere & ")" &
             " order by nombre; "
        Return Consulta
    End Function
    ''' <summary>
    ''' Returns SQL for the selected promotion when ligadoarticulo = 0. Each article from
    ''' promocionaplica is paired with each promociondetalle row of that promotion and labelled with
    ''' the article name followed by the promotion name. For each branch, it counts the cantidad of
    ''' sale lines in the date range whose id_articulo is the detail article, whose id_articulopromo
    ''' is the report article, and whose promotion is this one.
    ''' </summary>
    Private Function MostrarConcentradoPromocion(Optional ByVal PorDinero As Boolean = False, Optional ByVal ConsultaWhere As String = "") As String
        Dim separador As String
        Dim ConsultaPrincipal As String = ""
        'Sucursales
        Dim ConsultaSucursales As String = ""
        Dim ConsultaAcumuladoUnidades As String = ""
        'fechas
        Dim FechaInicioStr, FechaFinStr As String

        '############## PROMOCIONES LIGADAS A ARTICULOS
        'Proceso de consulta PROMOCION (por articulos)
        Dim TipoDato As String = "truncate"
        Dim Lenght As Integer = 0
        Dim sumaPromoAcumul As String = ""

        '****** ARTICULOS LIGADOS 

        If ConsultaWhere.Length = 0 Then
            ConsultaWhere = " select a2.ID_ARTICULO from articulo a2 inner join promocionaplica pm on (pm.id_articulo =a2.id_articulo)  where a2.id_tipomedidaarticulo=" & ComboMedida.SelectedValue & " and pm.id_promocion =" & ComboPromocion.SelectedValue & ""
        End If
        ' In money mode, the prefix is a price expression placed before sum(cantidad), so that sum
        ' is multiplied by it. In unit mode, the prefix is a blank, which leaves truncate(
        ' sum(cantidad),0).
        If PorDinero = True Then
            sumaPromoAcumul = " if(apromo.id_articulo = a.id_articulo, vd.costo ,apromo.precioventa  + vd.costo) * "
            TipoDato = "format"
            Lenght = 2
        Else

            sumaPromoAcumul = " "
        End If
        '*******
        FechaInicioStr = funciones.ConvertirFechaaMysql(DateInicio.Text)
        FechaFinStr = funciones.ConvertirFechaaMysql(DateFin.Text)

        ' Uses the same variable pattern as MostrarConcentrado. Example: if the detail article
        ' sold 6 units in a branch with id_articulopromo pointing to the report article under this
        ' promotion, that branch column is 6. With no matching lines, it is 0.
        For Each Sucursal As DataRow In SucursalTable.Rows
            '###########  PROCESO de consulta PROMOCION (por articulos)
            ConsultaSucursales = ConsultaSucursales & " , @" & Sucursal.Item(1) & " :=  " & _
                        " if((select " & TipoDato & "( " & sumaPromoAcumul & " sum(cantidad)," & Lenght & ")  " & _
                        " from ventadetalle vd2   " & _
                        " where vd2.id_sucursal = " & Sucursal.Item(0) & " " & _
                        " and vd2.id_articulo = pd.id_articulo " & _
                        " and vd2.id_articulopromo = a.id_articulo " & _
                        " and vd2.status=1 " & _
                        " and vd2.ID_PROMOCION = p.id_promocion " & _
                        " and  vd2.fechaalta >= date('" & FechaInicioStr & "') and vd2.fechaalta < date_add(date('" & FechaFinStr & "'), interval 1 day)) is null, 0,   " & _
                        " (select " & TipoDato & "( " & sumaPromoAcumul & " sum(cantidad)," & Lenght & ") " & _
                        " from ventadetalle vd2   " & _
                        " where vd2.id_sucursal = " & Sucursal.Item(0) & "" & _
                        " and vd2.id_articulo = pd.id_articulo " & _
                        " and vd2.id_articulopromo = a.id_articulo " & _
                        " and vd2.status=1 " & _
                        " and  vd2.ID_PROMOCION = p.id_promocion and" & _
                        " vd2.fechaalta >= date('" & FechaInicioStr & "') and vd2.fechaalta < date_add(date('" & FechaFinStr & "'), interval 1 day)))  " & _
                        " as " & Sucursal.Item(1) & " "
            '############ 
            If ConsultaAcumuladoUnidades.Length > 0 Then
                separador = " + "
            Else
                separador = ""
            End If
            ConsultaAcumuladoUnidades = ConsultaAcumuladoUnidades & separador & " if(@" & Sucursal.Item(1) & " is null,0,@" & Sucursal.Item(1) & ") "
        Next
        ' ACUMULADO adds the branch variables assigned earlier in the same row, using truncate
        ' with 0 decimals in unit mode or format with 2 in money mode.
        ConsultaSucursales = ConsultaSucursales & ", " & TipoDato & "(" & ConsultaAcumuladoUnidades & "," & Lenght & ") as ACUMULADO"
        'se arma la consulta concentrada de la promoción comparando articulo con articulo 
        ConsultaPrincipal = " select a.clave,concat(a.nombre,' ',p.nombre) as articulo  " & ConsultaSucursales &
                                " from articulo a " &
                                 " inner join promocionaplica pa on (pa.id_articulo = a.id_articulo) " &
                                 " inner join promocion p on (pa.id_promocion = p.id_promocion) " &
                                 " inner join promociondetalle pd on (pd.id_promocion=p.id_promocion) " &
                                 " where ligadoarticulo=0 " &
                                 " /*and a.id_tipomedidaarticulo = " & ComboMedida.SelectedValue & "*/ " &
                                 " and p.id_promocion = " & ComboPromocion.SelectedValue & " " &
                                 " and a.id_articulo in (" & ConsultaWhere & ")" &
                                 " and p.status=1; "

        ' There is no GROUP BY, so a promotion with three detail rows yields three rows per
        ' article. Each becomes its own line in VentaPromoTable, and MostrarInfo adds all of them
        ' into the promotion totals.
        Return ConsultaPrincipal
    End Function
    ''' <summary>
    ''' Returns SQL for promotions with ligadoarticulo = 1 whose detail article is in the IN list,
    ''' labelled by promotion name. Rows are grouped by detail article, so each article gives one
    ''' row. Each branch column sums that article's sale lines sold under any promotion in the date
    ''' range. The filter on the selected promotion sits inside an SQL comment and does not apply.
    ''' </summary>
    Private Function MostrarConcentradoPromocionLigado(Optional ByVal PorDinero As Boolean = False, Optional ByVal ConsultaWhere As String = "") As String
        'Sucursales
        Dim ConsultaSucursales As String = ""

        Dim ConsultaAcumuladaAdicional As String = ""
        Dim separador As String
        'fechas
        Dim FechaInicioStr, FechaFinStr As String
        Dim sumaPromoDirectoAcumul As String
        '############## PROMOCIONES LIGADAS A ARTICULOS
        'Proceso de consulta PROMOCION (por articulos)
        Dim TipoDato As String = "truncate"
        ' Lenght is never changed and TipoDato is always truncate, so in both modes ACUMULADO here
        ' is truncated to one decimal place.
        Dim Lenght As Integer = 1
        '****** ARTICULOS LIGADOS 
        If PorDinero = True Then
            ' Money mode multiplies cantidad by costo per line and truncates to two decimals. Unit
            ' mode truncates the plain sum to whole units. Neither form has ifnull; the if(... is
            ' null, 0, ...) below supplies the zero.
            sumaPromoDirectoAcumul = "truncate" & "(sum(vd2.cantidad*vd2.costo),2)"
        Else
            sumaPromoDirectoAcumul = "truncate" & "(sum(vd2.cantidad),0)"
        End If
        '*******
        If ConsultaWhere.Length = 0 Then
            ConsultaWhere = " select a2.ID_ARTICULO from articulo a2 inner join promocionaplica pm on (pm.id_articulo =a2.id_articulo)  where a2.id_tipomedidaarticulo=" & ComboMedida.SelectedValue & " and pm.id_promocion =" & ComboPromocion.SelectedValue & ""
        End If
        FechaInicioStr = funciones.ConvertirFechaaMysql(DateInicio.Text)
        FechaFinStr = funciones.ConvertirFechaaMysql(DateFin.Text)
        ' The subquery filters only on branch, article, status, non-null promotion and dates. So
        ' when an article is linked to two promotions, its grouped row carries the sales of both.
        For Each Sucursal As DataRow In SucursalTable.Rows
            '###########  PROCESO de consulta PROMOCION LIGADO (por articulos)
            ConsultaSucursales = ConsultaSucursales & " , @" & Sucursal.Item(1) & " :=  " & _
                        " if((select " & sumaPromoDirectoAcumul & "  " & _
                        " from ventadetalle vd2    " & _
                        " where vd2.id_sucursal = " & Sucursal.Item(0) & " " & _
                        " and vd2.id_articulo = pd.id_articulo    " & _
                        " and vd2.status=1 and vd2.id_promocion is not null " & _
                        " and  vd2.fechaalta >= date('" & FechaInicioStr & "') and vd2.fechaalta < date_add(date('" & FechaFinStr & "'), interval 1 day) ) is null, 0,   " & _
                        " (select " & sumaPromoDirectoAcumul & "   " & _
                        " from ventadetalle vd2    " & _
                        " where vd2.id_sucursal = " & Sucursal.Item(0) & "" & _
                        " and vd2.id_articulo = pd.id_articulo   " & _
                        " and vd2.status=1 and vd2.id_promocion is not null" & _
                        " and  vd2.fechaalta >= date('" & FechaInicioStr & "') and vd2.fechaalta < date_add(date('" & FechaFinStr & "'), interval 1 day)) )      " & _
                        " as " & Sucursal.Item(1) & " "
            '############ 
            If ConsultaAcumuladaAdicional.Length > 0 Then
                separador = " + "
            Else
                separador = ""
            End If
            ConsultaAcumuladaAdicional = ConsultaAcumuladaAdicional & separador & " if(@" & Sucursal.Item(1) & " is null,0,@" & Sucursal.Item(1) & ") "
        Next

        ' Sums the branch variables of the row into ACUMULADO, treating null as 0.
        ConsultaSucursales = ConsultaSucursales & ", " & TipoDato & "(" & ConsultaAcumuladaAdicional & "," & Lenght & ") as ACUMULADO"

        'se arma la consulta concentrada de la promoción comparando articulo con articulo 
        ConsultaSucursales = " select a.clave,p.nombre  " & ConsultaSucursales &
                                " " &
                                 " from articulo a " &
                                 " inner join promociondetalle pd on (pd.id_articulo=a.id_articulo) " &
                                 " inner join promocion p on (pd.id_promocion = p.id_promocion) " &
                                " where ligadoarticulo=1 " &
                                " /*and a.id_tipomedidaarticulo = " & ComboMedida.SelectedValue & " " &
                                " and p.id_promocion = " & ComboPromocion.SelectedValue & "*/ " &
                                " and a.id_articulo in (" & ConsultaWhere & ")" &
                                " and p.status=1 group by pd.id_articulo; "

        ' GROUP BY pd.id_articulo collapses several promotion rows for the same article into one
        ' row, and p.nombre is then taken from one of the grouped rows.
        Return ConsultaSucursales
    End Function
    ''' <summary>
    ''' With Promo False, runs the non-promotion query. With Promo True, runs the unlinked promotion
    ''' query and then the linked one, appending both result sets to VentaPromoTable. Readers are
    ''' read by position: 0 is the key, 1 the label, 2 to 17 the branches, and 18 ACUMULADO. This
    ''' requires the branch query to return exactly sixteen branches in the order that matches SUCLO
    ''' through SUCTMP. Otherwise the values shift to other columns.
    ''' </summary>
    Private Sub LlenarGrid(Optional ByVal Promo As Boolean = False, Optional ByVal Consulta As String = "")
        Dim MDataRecord As MySqlDataReader
        Try
            Dim dTotalGP As Decimal = 0
            Dim dTotalGalerias As Decimal = 0
            Dim dTotalCamion As Decimal = 0
            Dim dTotalBi As Decimal = 0
            Dim dTotalZD As Decimal = 0
            Dim dTotalAl As Decimal = 0
            Dim dTotalLo As Decimal = 0
            Dim dTotalCe As Decimal = 0
            Dim dTotalJu As Decimal = 0
            Dim dTotalVV As Decimal = 0
            Dim dTotalCa As Decimal = 0
            Dim dTotalSr As Decimal = 0
            Dim dTotalVG As Decimal = 0
            Dim dTotalVu As Decimal = 0
            Dim dTotalPs As Decimal = 0
            Dim dTotalTmp As Decimal = 0
            ' PorDinero is fixed at False, so every query built from this method counts units.
            Dim PorDinero As Boolean = False
            If Promo = False Then
                MDataRecord = cnx.consulta(MostrarConcentrado(PorDinero, Consulta))
                If MDataRecord.HasRows Then
                    While MDataRecord.Read
                        ' Each DBNull is turned into 0 before the row is added. Indexes 0, 1 and
                        ' 18 are passed through unchanged.
                        If MDataRecord.GetValue(2) Is DBNull.Value Then dTotalLo = 0 Else dTotalLo = MDataRecord.GetValue(2)
                        If MDataRecord.GetValue(3) Is DBNull.Value Then dTotalCe = 0 Else dTotalCe = MDataRecord.GetValue(3)
                        If MDataRecord.GetValue(4) Is DBNull.Value Then dTotalJu = 0 Else dTotalJu = MDataRecord.GetValue(4)
                        If MDataRecord.GetValue(5) Is DBNull.Value Then dTotalVV = 0 Else dTotalVV = MDataRecord.GetValue(5)
                        If MDataRecord.GetValue(6) Is DBNull.Value Then dTotalCa = 0 Else dTotalCa = MDataRecord.GetValue(6)
                        If MDataRecord.GetValue(7) Is DBNull.Value Then dTotalZD = 0 Else dTotalZD = MDataRecord.GetValue(7)
                        If MDataRecord.GetValue(8) Is DBNull.Value Then dTotalSr = 0 Else dTotalSr = MDataRecord.GetValue(8)
                        If MDataRecord.GetValue(9) Is DBNull.Value Then dTotalBi = 0 Else dTotalBi = MDataRecord.GetValue(9)
                        If MDataRecord.GetValue(10) Is DBNull.Value Then dTotalVG = 0 Else dTotalVG = MDataRecord.GetValue(10)
                        If MDataRecord.GetValue(11) Is DBNull.Value Then dTotalVu = 0 Else dTotalVu = MDataRecord.GetValue(11)
                        If MDataRecord.GetValue(12) Is DBNull.Value Then dTotalAl = 0 Else dTotalAl = MDataRecord.GetValue(12)
                        If MDataRecord.GetValue(13) Is DBNull.Value Then dTotalPs = 0 Else dTotalPs = MDataRecord.GetValue(13)
                        If MDataRecord.GetValue(14) Is DBNull.Value Then dTotalGP = 0 Else dTotalGP = MDataRecord.GetValue(14)
                        If MDataRecord.GetValue(15) Is DBNull.Value Then dTotalGalerias = 0 Else dTotalGalerias = MDataRecord.GetValue(15)
                        If MDataRecord.GetValue(16) Is DBNull.Value Then dTotalCamion = 0 Else dTotalCamion = MDataRecord.GetValue(16)
                        If MDataRecord.GetValue(17) Is DBNull.Value Then dTotalTmp = 0 Else dTotalTmp = MDataRecord.GetValue(17)
                        VentaPromoTable.Rows.Add(MDataRecord.GetValue(0), MDataRecord.GetValue(1), dTotalLo, dTotalCe, dTotalJu, dTotalVV, dTotalCa, dTotalZD, dTotalSr, dTotalBi, dTotalVG, dTotalVu, dTotalAl, dTotalPs, dTotalGP, dTotalGalerias, dTotalCamion, dTotalTmp, MDataRecord.GetValue(18))
                    End While
                End If
                ' Closing the reader and releasing the connection must happen before MostrarInfo
                ' sums the table and before any other query runs.
                MDataRecord.Close()
                cnx.Desconectar()
            Else
                'Busqueda de promociones ligadas al articulo excluyendo la promoción normal 
                MDataRecord = cnx.consulta(MostrarConcentradoPromocion(PorDinero, Consulta))
                If MDataRecord.HasRows Then
                    While MDataRecord.Read
                        If MDataRecord.GetValue(2) Is DBNull.Value Then dTotalLo = 0 Else dTotalLo = MDataRecord.GetValue(2)
                        If MDataRecord.GetValue(3) Is DBNull.Value Then dTotalCe = 0 Else dTotalCe = MDataRecord.GetValue(3)
                        If MDataRecord.GetValue(4) Is DBNull.Value Then dTotalJu = 0 Else dTotalJu = MDataRecord.GetValue(4)
                        If MDataRecord.GetValue(5) Is DBNull.Value Then dTotalVV = 0 Else dTotalVV = MDataRecord.GetValue(5)
                        If MDataRecord.GetValue(6) Is DBNull.Value Then dTotalCa = 0 Else dTotalCa = MDataRecord.GetValue(6)
                        If MDataRecord.GetValue(7) Is DBNull.Value Then dTotalZD = 0 Else dTotalZD = MDataRecord.GetValue(7)
                        If MDataRecord.GetValue(8) Is DBNull.Value Then dTotalSr = 0 Else dTotalSr = MDataRecord.GetValue(8)
                        If MDataRecord.GetValue(9) Is DBNull.Value Then dTotalBi = 0 Else dTotalBi = MDataRecord.GetValue(9)
                        If MDataRecord.GetValue(10) Is DBNull.Value Then dTotalVG = 0 Else dTotalVG = MDataRecord.GetValue(10)
                        If MDataRecord.GetValue(11) Is DBNull.Value Then dTotalVu = 0 Else dTotalVu = MDataRecord.GetValue(11)
                        If MDataRecord.GetValue(12) Is DBNull.Value Then dTotalAl = 0 Else dTotalAl = MDataRecord.GetValue(12)
                        If MDataRecord.GetValue(13) Is DBNull.Value Then dTotalPs = 0 Else dTotalPs = MDataRecord.GetValue(13)
                        If MDataRecord.GetValue(14) Is DBNull.Value Then dTotalGP = 0 Else dTotalGP = MDataRecord.GetValue(14)
                        If MDataRecord.GetValue(15) Is DBNull.Value Then dTotalGalerias = 0 Else dTotalGalerias = MDataRecord.GetValue(15)
                        If MDataRecord.GetValue(16) Is DBNull.Value Then dTotalCamion = 0 Else dTotalCamion = MDataRecord.GetValue(16)
                        If MDataRecord.GetValue(17) Is DBNull.Value Then dTotalTmp = 0 Else dTotalTmp = MDataRecord.GetValue(17)
                        VentaPromoTable.Rows.Add(MDataRecord.GetValue(0), MDataRecord.GetValue(1), dTotalLo, dTotalCe, dTotalJu, dTotalVV, dTotalCa, dTotalZD, dTotalSr, dTotalBi, dTotalVG, dTotalVu, dTotalAl, dTotalPs, dTotalGP, dTotalGalerias, dTotalCamion, dTotalTmp, MDataRecord.GetValue(18))
                    End While

                End If
                ' The first reader must be closed before the linked-promotion query opens another
                ' one on the same connection.
                MDataRecord.Close()
                cnx.Desconectar()
                'Busqueda de promociones ligadas directamente al articulo
                MDataRecord = cnx.consulta(MostrarConcentradoPromocionLigado(PorDinero, Consulta))
                If MDataRecord.HasRows Then
                    While MDataRecord.Read
                        If MDataRecord.GetValue(2) Is DBNull.Value Then dTotalLo = 0 Else dTotalLo = MDataRecord.GetValue(2)
                        If MDataRecord.GetValue(3) Is DBNull.Value Then dTotalCe = 0 Else dTotalCe = MDataRecord.GetValue(3)
                        If MDataRecord.GetValue(4) Is DBNull.Value Then dTotalJu = 0 Else dTotalJu = MDataRecord.GetValue(4)
                        If MDataRecord.GetValue(5) Is DBNull.Value Then dTotalVV = 0 Else dTotalVV = MDataRecord.GetValue(5)
                        If MDataRecord.GetValue(6) Is DBNull.Value Then dTotalCa = 0 Else dTotalCa = MDataRecord.GetValue(6)
                        If MDataRecord.GetValue(7) Is DBNull.Value Then dTotalZD = 0 Else dTotalZD = MDataRecord.GetValue(7)
                        If MDataRecord.GetValue(8) Is DBNull.Value Then dTotalSr = 0 Else dTotalSr = MDataRecord.GetValue(8)
                        If MDataRecord.GetValue(9) Is DBNull.Value Then dTotalBi = 0 Else dTotalBi = MDataRecord.GetValue(9)
                        If MDataRecord.GetValue(10) Is DBNull.Value Then dTotalVG = 0 Else dTotalVG = MDataRecord.GetValue(10)
                        If MDataRecord.GetValue(11) Is DBNull.Value Then dTotalVu = 0 Else dTotalVu = MDataRecord.GetValue(11)
                        If MDataRecord.GetValue(12) Is DBNull.Value Then dTotalAl = 0 Else dTotalAl = MDataRecord.GetValue(12)
                        If MDataRecord.GetValue(13) Is DBNull.Value Then dTotalPs = 0 Else dTotalPs = MDataRecord.GetValue(13)
                        If MDataRecord.GetValue(14) Is DBNull.Value Then dTotalGP = 0 Else dTotalGP = MDataRecord.GetValue(14)
                        If MDataRecord.GetValue(15) Is DBNull.Value Then dTotalGalerias = 0 Else dTotalGalerias = MDataRecord.GetValue(15)
                        If MDataRecord.GetValue(16) Is DBNull.Value Then dTotalCamion = 0 Else dTotalCamion = MDataRecord.GetValue(16)
                        If MDataRecord.GetValue(17) Is DBNull.Value Then dTotalTmp = 0 Else dTotalTmp = MDataRecord.GetValue(17)
                        ' Rows from the linked query are appended after the unlinked rows, and all
                        ' of them go into the same promotion total.
                        VentaPromoTable.Rows.Add(MDataRecord.GetValue(0), MDataRecord.GetValue(1), dTotalLo, dTotalCe, dTotalJu, dTotalVV, dTotalCa, dTotalZD, dTotalSr, dTotalBi, dTotalVG, dTotalVu, dTotalAl, dTotalPs, dTotalGP, dTotalGalerias, dTotalCamion, dTotalTmp, MDataRecord.GetValue(18))
                    End While
                End If
                MDataRecord.Close()
                cnx.Desconectar()
            End If

        Catch ex As MySqlException
            ' A MySqlException is logged and rethrown so that MostrarReporte can show its alert.
            ' Other exceptions pass up to the caller without being logged here.
            cnx.Log(ex.Message, Name, "LlenarGrid()")
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Resets the class totals, reloads the branches and the table, fills the table, then sums each
    ''' SUC column down its rows and appends one grid row with an empty key, a label and the totals.
    ''' LlenarTableSucursales must run before LlenarGrid because the query columns are generated
    ''' from its rows.
    ''' </summary>
    Private Sub MostrarInfo(Optional ByVal Promocion As Boolean = False, Optional ByVal Condicion As String = "")
        dTotalBi = 0
        dTotalGP = 0
        dTotalGalerias = 0
        dTotalCamion = 0
        dTotalZD = 0
        dTotalAl = 0
        dTotalLo = 0
        dTotalCe = 0
        dTotalJu = 0
        dTotalVV = 0
        dTotalCa = 0
        dTotalSr = 0
        dTotalVG = 0
        dTotalVu = 0
        dTotalPs = 0
        dTotalTmp = 0
        dACUMULADOTotal = 0
        LlenarTableSucursales()
        CrearDataTableAnalisis()
        LlenarGrid(Promocion, Condicion)
        ' The cells are strings, and += converts them to Decimal through Visual Basic late
        ' binding. Example: rows with SUCZD "3" and "5" give dTotalZD = 8.
        For Each row In VentaPromoTable.Rows
            dTotalZD += row.Item("SUCZD")
            dTotalBi += row.Item("SUCBI")
            dTotalAl += row.Item("SUCAL")
            dTotalGP += row.Item("SUCGP")
            dTotalGalerias += row.Item("SUCGA")
            dTotalCamion += row.Item("SUCMO")
            dTotalLo += row.Item("SUCLO")
            dTotalCe += row.Item("SUCCE")
            dTotalJu += row.Item("SUCJU")
            dTotalVV += row.Item("SUCVV")
            dTotalCa += row.Item("SUCCA")
            dTotalSr += row.Item("SUCSR")
            dTotalVG += row.Item("SUCVG")
            dTotalVu += row.Item("SUCVU")
            dTotalPs += row.Item("SUCPS")
            dTotalTmp += row.Item("SUCTMP")
            dACUMULADOTotal += row.Item("ACUMULADO")
        Next
        Dim desc As String
        ' The non-promotion pass is labelled with the measure text plus " SIN PROMO". The
        ' promotion pass is labelled with the displayed promotion name.
        If Promocion = False Then
            desc = ComboMedida.Text & " SIN PROMO"
        Else
            desc = ComboPromocion.Text
        End If
        ' Values are passed in the grid's column order. MostrarReporte later looks them up by grid
        ' column names such as SUCZD and ACUMULADO.
        DataGridConcentradoPedidos.Rows.Add("", desc, dTotalLo, dTotalCe, dTotalJu, dTotalVV, dTotalCa, dTotalZD, dTotalSr, dTotalBi, dTotalVG, dTotalVu, dTotalAl, dTotalPs, dTotalGP, dTotalGalerias, dTotalCamion, dTotalTmp, dACUMULADOTotal)
    End Sub
    ''' <summary>
    ''' Builds the checked id list, clears the grid, and adds the two summary rows. It then totals
    ''' each grid column over those rows and rewrites every cell as its share of that total.
    ''' </summary>
    Private Sub MostrarReporte()
        Dim Condicion As String = ""
        Dim Separador As String = ""
        Try
            Dim SUCZD, SUCBI, SUCAL, SUCGP, SUCGA, SUCMO, SUCLO, SUCCE, SUCJU, SUCVV, SUCCA, SUCSR, SUCVG, SUCVU, SUCPS, SUCTMP, ACUM As New Decimal
            ' Each checked index is selected in turn so its SelectedValue can be read, which
            ' leaves the last checked item selected. Example: checked ids 5, 9 and 12 give
            ' "5,9,12". With nothing checked, Condicion stays empty and the builders fall back to
            ' their default subquery.
            For Each iCell In CheckListArticulos.CheckedIndices
                CheckListArticulos.SelectedIndex = iCell
                Dim value As String = CStr(CheckListArticulos.SelectedValue)
                If Condicion.Length > 0 Then Separador = "," Else Separador = ""
                Condicion = Condicion & Separador & value
            Next
            ' Clearing before the two passes limits the column totals to these two rows and keeps
            ' the percentage text from an earlier run out of the sums.
            DataGridConcentradoPedidos.Rows.Clear()
            MostrarInfo(False, Condicion)
            MostrarInfo(True, Condicion)
            ' Column totals over both grid rows. Example: SUCZD values of 30 and 10 give SUCZD =
            ' 40.
            For Each row As DataGridViewRow In DataGridConcentradoPedidos.Rows()
                SUCZD += row.Cells("SUCZD").Value
                SUCBI += row.Cells("SUCBI").Value
                SUCAL += row.Cells("SUCAL").Value
                SUCGP += row.Cells("SUCGP").Value
                SUCGA += row.Cells("SUCGA").Value
                SUCMO += row.Cells("SUCMO").Value
                SUCLO += row.Cells("SUCLO").Value
                SUCCE += row.Cells("SUCCE").Value
                SUCJU += row.Cells("SUCJU").Value
                SUCVV += row.Cells("SUCVV").Value
                SUCCA += row.Cells("SUCCA").Value
                SUCSR += row.Cells("SUCSR").Value
                SUCVG += row.Cells("SUCVG").Value
                SUCVU += row.Cells("SUCVU").Value
                SUCPS += row.Cells("SUCPS").Value
                SUCTMP += row.Cells("SUCTMP").Value
                ACUM += row.Cells("ACUMULADO").Value
            Next
            ' Each cell becomes "share% - value". With a total of 40, the value 30 becomes "75.00%
            ' - 30" and 10 becomes "25.00% - 10". A zero total gives "0 % - " plus the value,
            ' which avoids dividing by zero. After this step the cells hold text.
            For Each row As DataGridViewRow In DataGridConcentradoPedidos.Rows()
                If SUCZD = 0 Then
                    row.Cells("SUCZD").Value = "0 % - " & row.Cells("SUCZD").Value
                Else
                    row.Cells("SUCZD").Value = Format((row.Cells("SUCZD").Value * 100) / SUCZD, "##,##0.00") & "% - " & row.Cells("SUCZD").Value
                End If
                If SUCBI = 0 Then
                    row.Cells("SUCBI").Value = "0 % - " & row.Cells("SUCBI").Value
                Else
                    row.Cells("SUCBI").Value = Format((row.Cells("SUCBI").Value * 100) / SUCBI, "##,##0.00") & "% - " & row.Cells("SUCBI").Value
                End If
                If SUCAL = 0 Then
                    row.Cells("SUCAL").Value = "0 % - " & row.Cells("SUCAL").Value
                Else
                    row.Cells("SUCAL").Value = Format((row.Cells("SUCAL").Value * 100) / SUCAL, "##,##0.00") & "% - " & row.Cells("SUCAL").Value
                End If
                If SUCGP = 0 Then
                    row.Cells("SUCGP").Value = "0 % - " & row.Cells("SUCGP").Value
                Else
                    row.Cells("SUCGP").Value = Format((row.Cells("SUCGP").Value * 100) / SUCGP, "##,##0.00") & "% - " & row.Cells("SUCGP").Value
                End If
                If SUCGA = 0 Then
                    row.Cells("SUCGA").Value = "0 % - " & row.Cells("SUCGA").Value
                Else
                    row.Cells("SUCGA").Value = Format((row.Cells("SUCGA").Value * 100) / SUCGA, "##,##0.00") & "% - " & row.Cells("SUCGA").Value
                End If
                If SUCMO = 0 Then
                    row.Cells("SUCMO").Value = "0 % - " & row.Cells("SUCMO").Value
                Else
                    row.Cells("SUCMO").Value = Format((row.Cells("SUCMO").Value * 100) / SUCMO, "##,##0.00") & "% - " & row.Cells("SUCMO").Value
                End If
                If SUCLO = 0 Then
                    row.Cells("SUCLO").Value = "0 % - " & row.Cells("SUCLO").Value
                Else
                    row.Cells("SUCLO").Value = Format((row.Cells("SUCLO").Value * 100) / SUCLO, "##,##0.00") & "% - " & row.Cells("SUCLO").Value
                End If
                If SUCCE = 0 Then
                    row.Cells("SUCCE").Value = "0 % - " & row.Cells("SUCCE").Value
                Else
                    row.Cells("SUCCE").Value = Format((row.Cells("SUCCE").Value * 100) / SUCCE, "##,##0.00") & "% - " & row.Cells("SUCCE").Value
                End If
                If SUCJU = 0 Then
                    row.Cells("SUCJU").Value = "0 % - " & row.Cells("SUCJU").Value
                Else
                    row.Cells("SUCJU").Value = Format((row.Cells("SUCJU").Value * 100) / SUCJU, "##,##0.00") & "% - " & row.Cells("SUCJU").Value
                End If
                If SUCVV = 0 Then
                    row.Cells("SUCVV").Value = "0 % - " & row.Cells("SUCVV").Value
                Else
                    row.Cells("SUCVV").Value = Format((row.Cells("SUCVV").Value * 100) / SUCVV, "##,##0.00") & "% - " & row.Cells("SUCVV").Value
                End If
                If SUCCA = 0 Then
                    row.Cells("SUCCA").Value = "0 % - " & row.Cells("SUCCA").Value
                Else
                    row.Cells("SUCCA").Value = Format((row.Cells("SUCCA").Value * 100) / SUCCA, "##,##0.00") & "% - " & row.Cells("SUCCA").Value
                End If
                If SUCSR = 0 Then
                    row.Cells("SUCSR").Value = "0 % - " & row.Cells("SUCSR").Value
                Else
                    row.Cells("SUCSR").Value = Format((row.Cells("SUCSR").Value * 100) / SUCSR, "##,##0.00") & "% - " & row.Cells("SUCSR").Value
                End If
                If SUCVG = 0 Then
                    row.Cells("SUCVG").Value = "0 % - " & row.Cells("SUCVG").Value
                Else
                    row.Cells("SUCVG").Value = Format((row.Cells("SUCVG").Value * 100) / SUCVG, "##,##0.00") & "% - " & row.Cells("SUCVG").Value
                End If
                If SUCVU = 0 Then
                    row.Cells("SUCVU").Value = "0 % - " & row.Cells("SUCVU").Value
                Else
                    row.Cells("SUCVU").Value = Format((row.Cells("SUCVU").Value * 100) / SUCVU, "##,##0.00") & "% - " & row.Cells("SUCVU").Value
                End If
                If SUCPS = 0 Then
                    row.Cells("SUCPS").Value = "0 % - " & row.Cells("SUCPS").Value
                Else
                    row.Cells("SUCPS").Value = Format((row.Cells("SUCPS").Value * 100) / SUCPS, "##,##0.00") & "% - " & row.Cells("SUCPS").Value
                End If
                If SUCTMP = 0 Then
                    row.Cells("SUCTMP").Value = "0 % - " & row.Cells("SUCTMP").Value
                Else
                    row.Cells("SUCTMP").Value = Format((row.Cells("SUCTMP").Value * 100) / SUCTMP, "##,##0.00") & "% - " & row.Cells("SUCTMP").Value
                End If
                If ACUM = 0 Then
                    row.Cells("ACUMULADO").Value = "0 % - " & row.Cells("ACUMULADO").Value
                Else
                    row.Cells("ACUMULADO").Value = Format((row.Cells("ACUMULADO").Value * 100) / ACUM, "##,##0.00") & "% - " & row.Cells("ACUMULADO").Value
                End If
            Next
        Catch ex As MySqlException
            ' This catch also handles the exception LlenarGrid rethrows: it is logged and the user
            ' sees an alert. Other exceptions are only logged, and any grid rows already added
            ' stay on screen.
            cnx.Log(ex.Message, Name, "MostrarReporte")
            ShowMessage.ShowMsg("OCURRIÓ UN ERROR AL GENERAR EL REPORTE.", ShowMsgImage.Alert)
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "MostrarReporte")
        End Try
    End Sub
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' Every search rebuilds the whole report from the current combos, dates and checked
        ' articles.
        MostrarReporte()
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Close()
    End Sub
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) _
        Handles TSExcel.Click
        ' Exports the grid as shown, including the percentage text, through GuardarExcel, passing
        ' the progress bar and label.
        funciones.GuardarExcel(ProgressBarAreas, DataGridConcentradoPedidos, lblPorcentaje, "", True, True)
    End Sub
    Private Sub FormReporteVentaPromocion_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Clears any leftover rows, then fills the combos and the article list.
        DataGridConcentradoPedidos.Rows.Clear()
        LlenarCombos()
    End Sub
    Private Sub LlenarCombos()
        ' Promotions and measure types are loaded first because LlenarList builds its query from
        ' both SelectedValue properties.
        cnx.LlenarCombo("select * from promocion where status=1;", ComboPromocion, "nombre", "id_promocion")
        cnx.LlenarCombo("select * from tipomedidaarticulo where status=1;", ComboMedida, "tipo", "id_tipomedidaarticulo")
        LlenarList()
    End Sub
    Private Sub ComboMedida_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboMedida.SelectionChangeCommitted
        ' SelectionChangeCommitted fires on a user change, so the checklist is refilled to match
        ' the measure type the report queries will use.
        LlenarList()
    End Sub
    Private Sub ComboPromocion_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboPromocion.SelectionChangeCommitted
        ' Refills the checklist so it lists only articles of the newly chosen promotion.
        LlenarList()
    End Sub
End Class
