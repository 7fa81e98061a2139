Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine


''' <summary>
''' Shows one branch's sales for one day in one of two ways: grouped by article, or one line per
''' ticket. CheckPorTicket picks the way. A search reads the branch and date into fields and asks
''' DevolverConsulta for the SQL. It then fills a DataTable of text columns, appends a TOTALES row
''' and keeps each column's sum in the d...Suma fields. The print routines read those tables, sums
''' and fields, so a search has to come before any print.
''' </summary>
Public Class FormAnalisisDetallesVenta
    ''' <summary>
    ''' cnx does every database read, audit entry and error log in this form. Each reader opened
    ''' through cnx.consulta is closed and followed by cnx.Desconectar before the next query opens
    ''' its own.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' funciones turns the picker text into the date string used in the SQL. It also converts image
    ''' bytes, exports to Excel and shows the prompt and message boxes.
    ''' </summary>
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    Dim Parametros As New CrystalDecisions.Shared.ParameterFields
    ''' <summary>
    ''' These running totals cover the last search. IniciarAnalisis zeroes all ten of them and
    ''' IniciarAnalisisporTicket zeroes every one except this one. The print routines format them as
    ''' the report's total parameters.
    ''' </summary>
    Dim dVentaTotalSuma As Decimal
    Dim dMostradorSuma As Decimal
    Dim dMostradorTarjetaSuma As Decimal
    Dim dTelefonoSuma As Decimal
    Dim dTelefonoTarjetaSuma As Decimal
    Dim dConsumoSuma As Decimal
    Dim dConsumoTarjetaSuma As Decimal
    Dim dTodoPagadoSuma As Decimal
    Dim dTodoPagadoTarjetaSuma As Decimal
    Dim dCortesiaSuma As Decimal
    ''' <summary>
    ''' These three fields are captured from the combo and picker when a search runs.
    ''' DevolverConsulta builds its SQL from IDSucursal and FechaA. The print headers use Sucursal
    ''' and FechaA, so a print shows the last searched branch and day even if the combo has changed
    ''' since.
    ''' </summary>
    Dim IDSucursal As Integer = 0
    Dim FechaA As String = ""
    Dim Sucursal As String = ""

    ''' <summary>
    ''' Both tables are created once with the form and reused across searches; only their rows are
    ''' rebuilt. AnalisisTable is bound to DataGridAnalisisVenta and AnalisisTableTicket to
    ''' DataGridporTicket. They share a table name but are separate objects.
    ''' </summary>
    Dim AnalisisTable As New DataTable("UnidadPiezas")
    Dim AnalisisTableTicket As New DataTable("UnidadPiezas")
    Private Sub FormAnalisisDetallesVenta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The query result replaces this empty table, and each row's first column holds the image
        ' bytes that Bytes_Imagen converts.
        Dim dt As New DataTable
        ' If several images have status 1, the last one read wins. If there are none, imglogo
        ' keeps whatever it held before.
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In dt.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        ' The logo is shown as soon as the form loads, before the branch list is filled in Shown.
        PictureBox2.Image = imglogo

    End Sub


    ''' <summary>
    ''' Columns are created on the first call only; later calls just clear the rows. Rows.Add is
    ''' positional, so this column order must match the argument order of the row Add and the
    ''' TOTALES Add in IniciarAnalisis. Every column is String, so amounts are stored as text and
    ''' converted back when they are summed.
    ''' </summary>
    Private Sub CrearDataTableAnalisis()
        Try
            ' The CLAVE column stands for the whole column set, because the columns are only ever
            ' added together in the Else branch below.
            If AnalisisTable.Columns.Contains("CLAVE") = True Then
                AnalisisTable.Rows.Clear()
            Else
                With AnalisisTable
                    .Columns.Add("CLAVE", Type.GetType("System.String"))
                    .Columns.Add("ARTICULO", Type.GetType("System.String"))
                    .Columns.Add("FRECUENCIA", Type.GetType("System.String"))
                    .Columns.Add("ventaTotal", Type.GetType("System.String"))
                    .Columns.Add("Mostrador", Type.GetType("System.String"))
                    .Columns.Add("MOSTRADORTARJETA", Type.GetType("System.String"))
                    .Columns.Add("Telefono", Type.GetType("System.String"))
                    .Columns.Add("TELEFONOTARJETA", Type.GetType("System.String"))
                    .Columns.Add("Consumos", Type.GetType("System.String"))
                    .Columns.Add("ConsumosTarjeta", Type.GetType("System.String"))
                    .Columns.Add("TodoPagados", Type.GetType("System.String"))
                    .Columns.Add("TODOPAGADOSSUC", Type.GetType("System.String"))
                    .Columns.Add("TodoPagadosTarjeta", Type.GetType("System.String"))
                    .Columns.Add("TODOPAGADOSTARJETASUC", Type.GetType("System.String"))
                    .Columns.Add("Cortesia", Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception
            ' A failure is only logged. The caller goes on with whatever columns the table already
            ' has, so a later positional Rows.Add may then fail and be logged in turn.
            cnx.Log(ex.Message, Me.Name, "CrearDataTableAnalisis()")
        End Try
    End Sub
    ''' <summary>
    ''' Same rule as CrearDataTableAnalisis: the column order here must match the Add calls in
    ''' IniciarAnalisisporTicket.
    ''' </summary>
    Private Sub CrearDataTableAnalisisTicket()
        Try
            ' FOLIO is the marker that the ticket columns already exist, in the same way CLAVE is
            ' for the per-item table.
            If AnalisisTableTicket.Columns.Contains("FOLIO") = True Then
                AnalisisTableTicket.Rows.Clear()
            Else
                With AnalisisTableTicket
                    .Columns.Add("FOLIO", Type.GetType("System.String"))
                    .Columns.Add("MOSTRADOR", Type.GetType("System.String"))
                    .Columns.Add("MOSTRADORTARJETA", Type.GetType("System.String"))
                    .Columns.Add("TELEFONO", Type.GetType("System.String"))
                    .Columns.Add("TELEFONOTARJETA", Type.GetType("System.String"))
                    .Columns.Add("CONSUMO", Type.GetType("System.String"))
                    .Columns.Add("CONSUMOTARJETA", Type.GetType("System.String"))
                    .Columns.Add("TODOPAGADO", Type.GetType("System.String"))
                    .Columns.Add("TODOPAGADOTARJETA", Type.GetType("System.String"))
                    .Columns.Add("CORTESIA", Type.GetType("System.String"))
                End With
            End If
        Catch ex As Exception
            ' As with the per-item table, the error is logged and the caller continues without
            ' knowing it happened.
            cnx.Log(ex.Message, Me.Name, "CrearDataTableAnalisisTicket")
        End Try
    End Sub

    Private Sub CargarSucursal()
        ' Only branches with venta=1 and status=1 are listed. nombre is displayed and id_sucursal
        ' becomes SelectedValue, which the searches copy into IDSucursal. The print-all loop walks
        ' the combo in this same order.
        cnx.LlenarCombo("select id_sucursal,nombre from sucursal where venta=1 and status=1;", ComboSucursal, "nombre", "id_sucursal")
    End Sub
    ''' <summary>
    ''' The data sources are bound before any search so both grids show their headers. Both grids
    ''' have the same location and size, so only their Visible flags decide which one is seen.
    ''' </summary>
    Private Sub FormAnalisisDetallesVenta_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The branch list is loaded in Shown, not Load, so the logo query in Load runs first. The
        ' tables get their columns here, before they are bound below, so each grid has columns
        ' from the start.
        CargarSucursal()
        CrearDataTableAnalisisTicket()
        CrearDataTableAnalisis()
        DataGridAnalisisVenta.DataSource = AnalisisTable
        ' Reading DataSource back returns the same AnalisisTable object that was just bound, so
        ' clearing Table clears the form's table and the grid together.
        Dim Table As DataTable = DataGridAnalisisVenta.DataSource
        Table.Rows.Clear()

        DataGridporTicket.DataSource = AnalisisTableTicket
        ' TableTicket is the AnalisisTableTicket object itself, so this clear empties the
        ' per-ticket grid's bound rows.
        Dim TableTicket As DataTable = DataGridporTicket.DataSource
        TableTicket.Rows.Clear()

        ' The label stays blank until a search writes either the information header or the
        ' no-corte text.
        lblCorte.Text = ""
        ' The audit entry is written each time the window is shown, before any search runs.
        cnx.auditoriaSystem(Me.Name, "ADMINISTRATIVO", "ENTRAR A VENTANA ANALISIS DETALLE DE VENTA")
    End Sub
    ''' <summary>
    ''' Fills AnalisisTable for the selected branch and day and appends a TOTALES row. The column
    ''' sums are kept in the d...Suma fields, which the print routines read later. Errors are only
    ''' logged; the grid keeps whatever rows were added before the failure.
    ''' </summary>
    Private Sub IniciarAnalisis()
        ' Each local stands for one column of the per-item query. Every row sets every local
        ' through one branch or the other of its If, so no value carries over from the previous
        ' row.
        Dim iFrecuencia As Integer
        Dim _ventaTotal As Decimal
        Dim _Mostrador As Decimal
        Dim _MostradorTarjeta As Decimal
        Dim _telefono As Decimal
        Dim _telefonotarjeta As Decimal
        Dim _consumo As Decimal
        Dim _consumotarjeta As Decimal
        Dim _TodoPagado As Decimal
        Dim sTodoPagadoSuc As String
        Dim _TodoPagadoTarjeta As Decimal
        Dim sTodoPagadoTarjetaSuc As String
        Dim _Cortesia As Decimal

        Dim sSql As String = ""
        Dim dr As MySqlDataReader
        Try

            ' Clearing the rows first means a failed or empty search never leaves rows from an
            ' earlier search under the new header.
            CrearDataTableAnalisis()

            ' These sums are form fields shared with the per-ticket path and the print routines,
            ' so they must start at zero on every search.
            dVentaTotalSuma = 0
            dMostradorSuma = 0
            dMostradorTarjetaSuma = 0
            dTelefonoSuma = 0
            dTelefonoTarjetaSuma = 0
            dConsumoSuma = 0
            dConsumoTarjetaSuma = 0
            dTodoPagadoSuma = 0
            dTodoPagadoTarjetaSuma = 0
            dCortesiaSuma = 0
            ' SelectedValue is the id_sucursal bound by CargarSucursal and is converted to Integer
            ' here. If nothing is selected, Nothing converts to 0.
            IDSucursal = ComboSucursal.SelectedValue
            ' FechaA is the picker's text run through ConvertirFechaaMysql. It is placed inside
            ' quoted date comparisons in every query DevolverConsulta builds.
            FechaA = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
            Sucursal = ComboSucursal.Text
            ' The audit entry is written before the query runs, so it is recorded even when the
            ' search later fails or finds no corte.
            cnx.auditoriaSystem(Me.Name, "ADMINISTRATIVO", "ANALISIS DETALLE VENTA DE " & Sucursal & " de la Fecha: " & FechaA & " ")

            ' The grids swap before the query runs, so the per-item grid is already showing even
            ' if the query fails.
            DataGridporTicket.Visible = False
            DataGridAnalisisVenta.Visible = True

            ' DevolverConsulta reads IDSucursal and FechaA, so this call must come after they are
            ' set above.
            sSql = DevolverConsulta()
            If sSql.Length > 0 Then
                ' DevolverConsulta has already closed its caja reader and called Desconectar, so
                ' this reader starts on a fresh call to cnx.consulta.
                dr = cnx.consulta(sSql)
                ' With no rows, lblCorte keeps its previous text and the table ends up holding
                ' only a TOTALES row of zeros.
                If dr.HasRows Then
                    ' The header quotes the branch name and the converted date that were captured
                    ' above, not the combo's current state.
                    lblCorte.Text = " Información de: " & Sucursal & " de la Fecha: '" & FechaA & " '"
                    While dr.Read()
                        ' The reader indexes follow the per-item select list: 0 clave, 1 articulo,
                        ' 2 frecuencia, 3 ventatotal, up to 14 cortesia.
                        If dr.GetValue(2) Is DBNull.Value Then
                            iFrecuencia = 0
                        Else
                            ' The query gives a summed quantity. CType to Integer rounds a
                            ' fractional value to the nearest whole number, with halves going to
                            ' the even number, so 2.5 becomes 2 and 3.5 becomes 4.
                            iFrecuencia = CType(dr.GetValue(2), Integer)
                        End If

                        If dr.GetValue(3) Is DBNull.Value Then
                            ' Assigning Nothing to a Decimal gives 0. A NULL sum is therefore
                            ' stored as "0", and the sum loop below never meets DBNull or an empty
                            ' string.
                            _ventaTotal = Nothing
                        Else
                            ' ventatotal is the article's sum of cantidad times costo across all
                            ' active lines of the day, whatever the sale type. The columns after
                            ' it split that amount by sale type and payment.
                            _ventaTotal = CType(dr.GetValue(3), Decimal)
                        End If

                        If dr.GetValue(4) Is DBNull.Value Then
                            _Mostrador = Nothing
                        Else
                            _Mostrador = CType(dr.GetValue(4), Decimal)
                        End If

                        If dr.GetValue(5) Is DBNull.Value Then
                            _MostradorTarjeta = Nothing
                        Else
                            _MostradorTarjeta = CType(dr.GetValue(5), Decimal)
                        End If

                        If dr.GetValue(6) Is DBNull.Value Then
                            _telefono = Nothing
                        Else
                            _telefono = CType(dr.GetValue(6), Decimal)
                        End If

                        If dr.GetValue(7) Is DBNull.Value Then
                            _telefonotarjeta = Nothing
                        Else
                            _telefonotarjeta = CType(dr.GetValue(7), Decimal)
                        End If

                        If dr.GetValue(8) Is DBNull.Value Then
                            _consumo = Nothing
                        Else
                            _consumo = CType(dr.GetValue(8), Decimal)
                        End If

                        If dr.GetValue(9) Is DBNull.Value Then
                            _consumotarjeta = Nothing
                        Else
                            _consumotarjeta = CType(dr.GetValue(9), Decimal)
                        End If

                        If dr.GetValue(10) Is DBNull.Value Then
                            _TodoPagado = Nothing
                        Else
                            _TodoPagado = CType(dr.GetValue(10), Decimal)
                        End If

                        If dr.GetValue(11) Is DBNull.Value Then
                            ' These are text lists, not amounts. They become "" when null and are
                            ' left out of the totals.
                            sTodoPagadoSuc = ""
                        Else
                            sTodoPagadoSuc = CType(dr.GetValue(11), String)
                        End If

                        If dr.GetValue(12) Is DBNull.Value Then
                            _TodoPagadoTarjeta = Nothing
                        Else
                            _TodoPagadoTarjeta = CType(dr.GetValue(12), Decimal)
                        End If

                        If dr.GetValue(13) Is DBNull.Value Then
                            sTodoPagadoTarjetaSuc = ""
                        Else
                            sTodoPagadoTarjetaSuc = CType(dr.GetValue(13), String)
                        End If

                        If dr.GetValue(14) Is DBNull.Value Then
                            _Cortesia = Nothing
                        Else
                            _Cortesia = CType(dr.GetValue(14), Decimal)
                        End If

                        With AnalisisTable.Rows
                            ' Rows.Add fills the String columns by position, so every Decimal is
                            ' stored as its text form. For example, a ventatotal of 135.00 becomes
                            ' the cell "135.00".
                            .Add(dr.GetValue(0), dr.GetValue(1), iFrecuencia, _ventaTotal, _Mostrador, _MostradorTarjeta, _telefono, _telefonotarjeta, _consumo, _consumotarjeta, _TodoPagado, sTodoPagadoSuc, _TodoPagadoTarjeta, sTodoPagadoTarjetaSuc, _Cortesia)
                        End With
                    End While
                End If
                ' The reader is closed before cnx.Desconectar releases the connection.
                dr.Close()
                ' Desconectar follows dr.Close, so the next query in this form opens on a released
                ' connection.
                cnx.Desconectar()
            Else
                ' The table was already cleared at the top, so this case also ends with a TOTALES
                ' row of zeros.
                lblCorte.Text = "No se ha realizado el corte de " + ComboSucursal.Text + " del dia " + funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
            End If

            ' This loop must run before the TOTALES row is added, or the totals would count
            ' themselves. FRECUENCIA and the SUC lists are not summed.
            For Each drCotizacion In AnalisisTable.Rows
                ' Each cell is text, so the addition converts it back to a number. Two rows
                ' holding "135.00" and "40.00" leave dVentaTotalSuma at 175.00. A cell that cannot
                ' be read as a number throws, and the error goes to the Catch below.
                dVentaTotalSuma = dVentaTotalSuma + drCotizacion("ventaTotal")
                dMostradorSuma = dMostradorSuma + drCotizacion("Mostrador")
                dMostradorTarjetaSuma = dMostradorTarjetaSuma + drCotizacion("MOSTRADORTARJETA")
                dTelefonoSuma = dTelefonoSuma + drCotizacion("Telefono")
                dTelefonoTarjetaSuma = dTelefonoTarjetaSuma + drCotizacion("TELEFONOTARJETA")
                dConsumoSuma = dConsumoSuma + drCotizacion("Consumos")
                dConsumoTarjetaSuma = dConsumoTarjetaSuma + drCotizacion("ConsumosTarjeta")
                dTodoPagadoSuma = dTodoPagadoSuma + drCotizacion("TodoPagados")
                dTodoPagadoTarjetaSuma = dTodoPagadoTarjetaSuma + drCotizacion("TodoPagadosTarjeta")
                dCortesiaSuma = dCortesiaSuma + drCotizacion("Cortesia")
            Next

            With AnalisisTable.Rows
                ' The totals sit under ARTICULO as "TOTALES:", and CLAVE, FRECUENCIA and the two
                ' SUC list columns are left empty. Both print routines copy this row along with
                ' the data rows.
                .Add("", "TOTALES:", "", dVentaTotalSuma, dMostradorSuma, dMostradorTarjetaSuma, dTelefonoSuma, dTelefonoTarjetaSuma, dConsumoSuma, dConsumoTarjetaSuma, dTodoPagadoSuma, "", dTodoPagadoTarjetaSuma, "", dCortesiaSuma)
            End With

            ' AnalisisTable is already bound since Shown, so this sets the same object again.
            DataGridAnalisisVenta.DataSource = AnalisisTable

        Catch myex As MySqlException
            ' Database and other errors are handled the same way, only logged under the method's
            ' name. The sum fields may then be partly added up.
            cnx.Log(myex.Message, Me.Name, "IniciarAnalisis")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "IniciarAnalisis")
        End Try

    End Sub


    ''' <summary>
    ''' This is the per-ticket counterpart of IniciarAnalisis. It leaves dVentaTotalSuma as is,
    ''' because the per-ticket report does not read it.
    ''' </summary>
    Private Sub IniciarAnalisisporTicket()
        ' Each local stands for one amount column of the per-ticket query. FOLIO is read straight
        ' from the reader at index 0 and never goes through a local.
        Dim sSql As String = ""
        Dim _Mostrador As Decimal
        Dim _MostradorTarjeta As Decimal
        Dim _telefono As Decimal
        Dim _telefonoTarjeta As Decimal
        Dim _consumo As Decimal
        Dim _consumoTarjeta As Decimal
        Dim _TodoPagado As Decimal
        Dim _TodoPagadoTarjeta As Decimal
        Dim _Cortesia As Decimal

        ' These sums are zeroed before the Try, so they are zero even if the query below fails.
        ' dVentaTotalSuma is left out because the per-ticket query has no total column.
        dMostradorSuma = 0
        dMostradorTarjetaSuma = 0
        dTelefonoSuma = 0
        dTelefonoTarjetaSuma = 0
        dConsumoSuma = 0
        dConsumoTarjetaSuma = 0
        dTodoPagadoSuma = 0
        dTodoPagadoTarjetaSuma = 0
        dCortesiaSuma = 0

        ' The ticket table's rows are cleared here, so a failed search shows an empty grid and not
        ' the previous branch's tickets.
        CrearDataTableAnalisisTicket()

        ' The same three fields as in the per-item path are captured here, so DevolverConsulta and
        ' the print routines see the branch and day of this search.
        IDSucursal = ComboSucursal.SelectedValue
        FechaA = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
        Sucursal = ComboSucursal.Text

        ' This is the reverse of the per-item path. Only the per-ticket grid is visible, and it
        ' sits in the same spot as the other grid.
        DataGridporTicket.Visible = True
        DataGridAnalisisVenta.Visible = False

        Try
            ' The audit text is the same one the per-item path writes, so the audit log does not
            ' record which view was asked for.
            cnx.auditoriaSystem(Me.Name, "ADMINISTRATIVO", "ANALISIS DETALLE VENTA DE " & Sucursal & " de la Fecha: " & FechaA & " ")

            sSql = DevolverConsulta()
            If sSql.Length > 0 Then
                ' The reader is declared inside the If, so it exists only when DevolverConsulta
                ' returned SQL. It is closed at the end of the same branch.
                Dim dr As MySqlDataReader = cnx.consulta(sSql)
                If dr.HasRows Then
                    ' The header says "por Ticket" so a printout or screenshot shows which view
                    ' produced the rows.
                    lblCorte.Text = " Información por Ticket de: " & Sucursal & " de la Fecha: '" & FechaA & " '"
                    While dr.Read()
                        ' The reader indexes follow the per-ticket select list: 0 folio, 1
                        ' mostrador, up to 9 cortesia. A NULL means the ticket is not of that kind
                        ' and is stored as 0.
                        If dr.GetValue(1) Is DBNull.Value Then
                            _Mostrador = 0
                        Else
                            ' Each column is if(status=1, pagototal, 0) of the ticket, taken only
                            ' when the ticket is of that kind. A cancelled cash counter ticket of
                            ' 80.00 shows 0 here, not 80.00 and not NULL.
                            _Mostrador = CType(dr.GetValue(1), Decimal)
                        End If

                        If dr.GetValue(2) Is DBNull.Value Then
                            _MostradorTarjeta = 0
                        Else
                            _MostradorTarjeta = CType(dr.GetValue(2), Decimal)
                        End If

                        If dr.GetValue(3) Is DBNull.Value Then
                            _telefono = 0
                        Else
                            _telefono = CType(dr.GetValue(3), Decimal)
                        End If

                        If dr.GetValue(4) Is DBNull.Value Then
                            _telefonoTarjeta = 0
                        Else
                            _telefonoTarjeta = CType(dr.GetValue(4), Decimal)
                        End If

                        If dr.GetValue(5) Is DBNull.Value Then
                            _consumo = 0
                        Else
                            _consumo = CType(dr.GetValue(5), Decimal)
                        End If

                        If dr.GetValue(6) Is DBNull.Value Then
                            _consumoTarjeta = 0
                        Else
                            _consumoTarjeta = CType(dr.GetValue(6), Decimal)
                        End If

                        If dr.GetValue(7) Is DBNull.Value Then
                            _TodoPagado = 0
                        Else
                            _TodoPagado = CType(dr.GetValue(7), Decimal)
                        End If

                        If dr.GetValue(8) Is DBNull.Value Then
                            _TodoPagadoTarjeta = 0
                        Else
                            _TodoPagadoTarjeta = CType(dr.GetValue(8), Decimal)
                        End If

                        If dr.GetValue(9) Is DBNull.Value Then
                            _Cortesia = 0
                        Else
                            _Cortesia = CType(dr.GetValue(9), Decimal)
                        End If

                        With AnalisisTableTicket.Rows
                            ' FOLIO is the id_venta padded with zeros to eight digits. Because
                            ' every column is String, the padding is kept in the grid and in the
                            ' report.
                            .Add(dr.GetValue(0), _Mostrador, _MostradorTarjeta, _telefono, _telefonoTarjeta, _consumo, _consumoTarjeta, _TodoPagado, _TodoPagadoTarjeta, _Cortesia)
                        End With
                    End While
                End If
                ' The reader is closed before Desconectar, the same order used in the per-item
                ' path.
                dr.Close()
                cnx.Desconectar()
            Else
                ' With no corte, the cleared table gets only the TOTALES row of zeros added below.
                lblCorte.Text = "No se ha realizado el corte de " + ComboSucursal.Text + " del dia " + funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
            End If


            ' This loop runs before the TOTALES row is added, so the totals do not count
            ' themselves.
            For Each drCotizacionTicket In AnalisisTableTicket.Rows
                ' The cells are text and are converted back to numbers as they are added. Two
                ' tickets with MOSTRADOR "80.00" and "0" give dMostradorSuma 80.00.
                dMostradorSuma = dMostradorSuma + drCotizacionTicket("MOSTRADOR")
                dMostradorTarjetaSuma = dMostradorTarjetaSuma + drCotizacionTicket("MOSTRADORTARJETA")
                dTelefonoSuma = dTelefonoSuma + drCotizacionTicket("TELEFONO")
                dTelefonoTarjetaSuma = dTelefonoTarjetaSuma + drCotizacionTicket("TELEFONOTARJETA")
                dConsumoSuma = dConsumoSuma + drCotizacionTicket("CONSUMO")
                dConsumoTarjetaSuma = dConsumoTarjetaSuma + drCotizacionTicket("CONSUMOTARJETA")
                dTodoPagadoSuma = dTodoPagadoSuma + drCotizacionTicket("TODOPAGADO")
                dTodoPagadoTarjetaSuma = dTodoPagadoTarjetaSuma + drCotizacionTicket("TODOPAGADOTARJETA")
                dCortesiaSuma = dCortesiaSuma + drCotizacionTicket("CORTESIA")
            Next

            With AnalisisTableTicket.Rows
                ' In this table the FOLIO column carries the "TOTALES:" label, and each sum fills
                ' the column it was added up from.
                .Add("TOTALES:", dMostradorSuma, dMostradorTarjetaSuma, dTelefonoSuma, dTelefonoTarjetaSuma, dConsumoSuma, dConsumoTarjetaSuma, dTodoPagadoSuma, dTodoPagadoTarjetaSuma, dCortesiaSuma)
            End With

            ' The table is already bound since Shown, so rebinding here keeps the same object as
            ' the grid's source.
            DataGridporTicket.DataSource = AnalisisTableTicket
        Catch myex As MySqlException
            cnx.Log(myex.Message, Me.Name, "IniciarAnalisisporTicket")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "IniciarAnalisisporTicket")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the SQL for the IDSucursal and FechaA fields, so callers must set those fields first.
    ''' CheckPorTicket chooses between the per-item and per-ticket shapes. Returns "" when the
    ''' register has no corte for that day, or on any error.
    ''' </summary>
    Private Function DevolverConsulta() As String
        ' sSql stays "" unless a corte is found. FechaCorte starting as "" is what the length test
        ' below reads as no corte.
        Dim sSql As String = ""
        Dim Mostrador As Decimal = 0.0
        Dim FechaCorte As String = ""
        Try
            Dim dr As MySqlDataReader

            ' Only the first active caja row of the day is read. A non-null fechacorte is what
            ' counts as a closed register.
            dr = cnx.consulta("select totalmostrador,fechacorte from  caja where date(fechaalta)='" & FechaA & "' and id_sucursal=" & IDSucursal & " and status=1; ")
            If dr.HasRows Then
                ' The result of Read is not checked, since HasRows has just shown that at least
                ' one row exists.
                dr.Read()
                If dr.GetValue(0) Is DBNull.Value Then
                Else
                    Mostrador = CType(dr.GetValue(0), Decimal)
                End If
                If dr.GetValue(1) Is DBNull.Value Then
                Else
                    ' The value is converted to text on assignment. Any non-null fechacorte gives
                    ' non-empty text, so the length test below passes.
                    FechaCorte = dr.GetValue(1)
                End If
            End If
            ' The caja reader has to be closed and the connection released here, because the
            ' caller opens its own reader with the SQL returned below.
            dr.Close()
            cnx.Desconectar()

            ' Without fechacorte no query is built, and callers show the "No se ha realizado el
            ' corte" text.
            If FechaCorte.Length > 0 Then
                If CheckPorTicket.Checked = False Then
                    ' Per-item query. It returns one row per article that has at least one active
                    ' ventadetalle line for this branch and day, with the most-sold articles
                    ' first. Each amount column is the sum of cantidad times costo, so 3 units at
                    ' 45.00 give 135.00.
                    sSql = "  select a.clave, " & _
                                "a.nombre as articulo, " & _
                                "/*a.precioventa,*/ " & _
                                " (select " & _
                                "sum(vd.cantidad) " & _
                                "from ventadetalle vd " & _
                                " where vd.id_articulo = a.id_articulo and vd.id_sucursal=" & IDSucursal & " and date(vd.fechaalta)='" & FechaA & "' and vd.status=1) as frecuencia,  " & _
                                "(select " & _
                                "sum(vd.cantidad * vd.costo) " & _
                                "from ventadetalle vd   " & _
                                " inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)  " & _
                                " where vd.id_articulo = a.id_articulo and vd.id_sucursal = " & IDSucursal & " " & _
                                " /*and if(v.todopagado = 1,v.id_suctodopagado, vd2.id_sucursal )=vd2.id_sucursal*/ " & _
                                "   and date(vd.fechaalta)='" & FechaA & "' and vd.status=1) as ventatotal,    " & _
                                "(select " & _
                                "sum(vd.cantidad * vd.costo) " & _
                                "from ventadetalle vd   " & _
                                " inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)  " & _
                                " where vd.id_articulo = a.id_articulo and vd.id_sucursal = " & IDSucursal & " " & _
                                " and  v.todopagado=0 and date(vd.fechaalta)='" & FechaA & "' and vd.status=1 " & _
                                "  and v.id_tipoventa=(select id_tipoventa from tipoventa where mostrador=1 and status=1 limit 1) " & _
                                " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where efectivo = 1 and status=1)) as mostrador,  " & _
                                " (select " & _
                                "sum(vd.cantidad * vd.costo) " & _
                                "from ventadetalle vd   " & _
                                " inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)  " & _
                                " where" & _
                                "(vd.id_articulo = a.id_articulo and vd.id_sucursal = " & IDSucursal & ") " & _
                                " and  v.todopagado=0 and date(vd.fechaalta)='" & FechaA & "' and vd.status=1 " & _
                                "  and v.id_tipoventa=(select id_tipoventa from tipoventa where mostrador=1 and status=1 limit 1) " & _
                                " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where credito = 1 and status=1)) as mostradortarjeta, " & _
                                "  (select " & _
                                "sum(vd.cantidad * vd.costo) " & _
                                "from ventadetalle vd " & _
                                " inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)  " & _
                                " where vd.id_articulo = a.id_articulo and vd.id_sucursal = " & IDSucursal & " " & _
                                " and date(vd.fechaalta)='" & FechaA & "' and vd.status=1  " & _
                                " and v.id_tipoventa=(select id_tipoventa from tipoventa where domicilio=1 and v.todopagado=0 and status=1 limit 1) " & _
                                " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where efectivo = 1 and status=1))  as telefono, " & _
                                "   (select " & _
                                "sum(vd.cantidad * vd.costo) " & _
                                "from ventadetalle vd " & _
                                " inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)  " & _
                                "where vd.id_articulo = a.id_articulo and vd.id_sucursal = " & IDSucursal & " " & _
                                "and date(vd.fechaalta)='" & FechaA & "' and vd.status=1 " & _
                                " and v.id_tipoventa=(select id_tipoventa from tipoventa where domicilio=1 and v.todopagado=0 and status=1 limit 1) " & _
                                "and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where credito = 1 and status=1)) as telefonotarjeta," & _
                                "  (select " & _
                                "sum(vd.cantidad * vd.costo) " & _
                                " from ventadetalle vd " & _
                                " inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)  " & _
                                "where vd.id_articulo = a.id_articulo and vd.id_sucursal = " & IDSucursal & " and v.todopagado = 0 " & _
                                " and date(vd.fechaalta)='" & FechaA & "' and vd.status=1  " & _
                                " and v.id_tipoventa=(select id_tipoventa from tipoventa where consumo=1 and status=1 limit 0,1) " & _
                                " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where efectivo = 1 and status=1)) as consumos, " & _
                                "   (select " & _
                                "sum(vd.cantidad * vd.costo) " & _
                                " from ventadetalle vd " & _
                                " inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)  " & _
                                "where vd.id_articulo = a.id_articulo and vd.id_sucursal = " & IDSucursal & " and v.todopagado = 0 " & _
                                " and date(vd.fechaalta)='" & FechaA & "' and vd.status=1  " & _
                                " and v.id_tipoventa=(select id_tipoventa from tipoventa where consumo=1 and status=1 limit 1) " & _
                                " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where credito = 1 and status=1)) as consumostarjeta,  " & _
                                " (select " & _
                                "sum(vd.cantidad * vd.costo) " & _
                                " from ventadetalle vd  " & _
                                " inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)  " & _
                                "where vd.id_articulo = a.id_articulo and vd.id_sucursal = " & IDSucursal & " " & _
                                " and v.todopagado=1 and date(vd.fechaalta)=date'" & FechaA & "'  and  vd.status=1 /*and v.id_suctodopagado =  vd2.id_sucursal*/ " & _
                                " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where efectivo = 1 and status=1)) as todopagados,   " & _
                                " (select " & _
                                "group_concat(clave) " & _
                                " from ventadetalle vd    " & _
                                " inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)  " & _
                                " inner join sucursal s on (s.id_sucursal=v.id_suctodopagado) " & _
                                " where vd.id_articulo = a.id_articulo and vd.id_sucursal = " & IDSucursal & " " & _
                                "  and v.todopagado=1 and date(vd.fechaalta)='" & FechaA & "'  and  vd.status=1  " & _
                                " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where efectivo = 1 and status=1 )) as todopagadossuc, " & _
                                " (select " & _
                                "sum(vd.cantidad * vd.costo) " & _
                                " from ventadetalle vd  " & _
                                " inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)  " & _
                                "where vd.id_articulo = a.id_articulo and vd.id_sucursal = " & IDSucursal & " " & _
                                " and v.todopagado=1 and date(vd.fechaalta)='" & FechaA & "'  and  vd.status=1 /*and v.id_suctodopagado =  vd2.id_sucursal*/ " & _
                                " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where credito = 1 and status=1)) as todopagadostarjeta, " & _
                                "  (select " & _
                                "group_concat(clave) " & _
                                " from ventadetalle vd   " & _
                                " inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)  " & _
                                " inner join sucursal s on (s.id_sucursal=v.id_suctodopagado) " & _
                                " where vd.id_articulo = a.id_articulo and vd.id_sucursal = " & IDSucursal & " " & _
                                " and v.todopagado=1 and date(vd.fechaalta)='" & FechaA & "'  and  vd.status=1  " & _
                                " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where credito = 1 and status=1 )) as todopagadostarjetasuc, " & _
                                " (select " & _
                                "sum(vd.cantidad * vd.costo) " & _
                                " from ventadetalle vd    " & _
                                " inner join venta v on (v.id_venta = vd.id_venta and v.id_sucursal=vd.id_sucursal)  " & _
                                "where vd.id_articulo = a.id_articulo and vd.id_sucursal = " & IDSucursal & " " & _
                                " and  v.todopagado=0 and date(vd.fechaalta)='" & FechaA & "'" & _
                                " and vd.status=1  " & _
                                " and v.id_tipoventa=(select id_tipoventa from tipoventa where cortesia=1 and status=1 limit 0,1)) as cortesia   " & _
                                " from articulo a " & _
                                " /*inner join ventadetalle vd2 on (vd2.id_articulo = a.id_articulo)*/ " & _
                                " where " & _
                                " (select" & _
                                " sum(vd.cantidad)" & _
                                " from ventadetalle vd " & _
                                " where vd.id_articulo = a.id_articulo and vd.id_sucursal=" & IDSucursal & " and date(vd.fechaalta)='" & FechaA & "' and vd.status=1" & _
                                ") is not null" & _
                                " /*a.venta=1 and date(vd2.fechaalta) = '" & FechaA & "' " & _
                                " and vd2.id_sucursal=" & IDSucursal & " " & _
                                " and vd2.status=1*/  " & _
                                " group by a.id_articulo" & _
                                " order by frecuencia desc;  "

                Else
                    ' Per-ticket query. It returns one row for every venta of the branch and day,
                    ' whatever its status, in id_venta order. lpad pads the id to eight digits, so
                    ' 123 becomes 00000123.
                    sSql = " select lpad(v2.id_venta,8,'0') as folio," & _
                            " (select  if(status=1 ,pagototal, 0) as total" & _
                            " from venta v " & _
                            " where date(fechaalta)= date(v2.fechaalta) and v.todopagado=0 " & _
                            " and id_tipoventa = (select id_tipoventa from tipoventa where mostrador =1 and status=1) " & _
                            "  and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where efectivo = 1 and status=1) " & _
                            "  and id_sucursal=v2.id_sucursal and id_venta=v2.id_venta) as mostrador, " & _
                            " (select  if(status=1 ,pagototal, 0) as total" & _
                            " from venta v " & _
                            " where date(fechaalta)= date(v2.fechaalta) and v.todopagado=0 " & _
                            " and id_tipoventa = (select id_tipoventa from tipoventa where mostrador =1 and status=1) " & _
                            " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where credito = 1 and status=1)" & _
                            "  and id_sucursal=v2.id_sucursal and id_venta=v2.id_venta) as mostradortarjeta, " & _
                            " (select  if(status=1 ,pagototal, 0) as total" & _
                            " from venta v " & _
                            " where date(fechaalta)= date(v2.fechaalta) and v.todopagado=0 " & _
                            " and id_tipoventa = (select id_tipoventa from tipoventa where domicilio =1 and status=1) " & _
                            " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where efectivo = 1 and status=1) " & _
                            " and id_sucursal=v2.id_sucursal and id_venta=v2.id_venta) as telefono,   " & _
                            "  (select  if(status=1 ,pagototal, 0) as total" & _
                            " from venta v " & _
                            " where date(fechaalta)= date(v2.fechaalta) and v.todopagado=0 " & _
                            " and id_tipoventa = (select id_tipoventa from tipoventa where domicilio =1 and status=1) " & _
                            " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where credito = 1 and status=1) " & _
                            "  and id_sucursal=v2.id_sucursal and id_venta=v2.id_venta) as telefonotarjeta,  " & _
                            "  (select  if(status=1 ,pagototal, 0) as total" & _
                            " from venta v  where date(fechaalta)= date(v2.fechaalta) and v.todopagado=0 " & _
                            " and id_tipoventa = (select id_tipoventa from tipoventa where consumo =1 and status=1) " & _
                            "  and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where efectivo = 1 and status=1) " & _
                            " and id_sucursal=v2.id_sucursal and id_venta=v2.id_venta) as consumo,  " & _
                            " (select  if(status=1 ,pagototal, 0) as total" & _
                            " from venta v " & _
                            " where date(fechaalta)= date(v2.fechaalta) and v.todopagado=0 " & _
                            " and id_tipoventa = (select id_tipoventa from tipoventa where consumo =1 and status=1) " & _
                            " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where credito = 1 and status=1) " & _
                            "  and id_sucursal=v2.id_sucursal and id_venta=v2.id_venta) as consumotarjeta, " & _
                            " (select  if(status=1 ,pagototal, 0) as total" & _
                            " from venta v " & _
                            " where date(fechaalta)= date(v2.fechaalta)  and v.todopagado=1 /*and id_suctodopagado=7 */ " & _
                            " and id_sucursal=v2.id_sucursal and id_venta=v2.id_venta " & _
                            " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where efectivo = 1 and status=1)) as todopagado, " & _
                            " (select  if(status=1 ,pagototal, 0) as total" & _
                            " from venta v " & _
                            " where date(fechaalta)= date(v2.fechaalta)  and v.todopagado=1 /*and id_suctodopagado=7 */ " & _
                            " and id_sucursal=v2.id_sucursal and id_venta=v2.id_venta " & _
                            " and v.id_tipopagoventa=(select id_tipopagoventa from tipopagoventa where credito = 1 and status=1)) as todopagadotarjeta, " & _
                            " (select  if(status=1 ,pagototal, 0) as total" & _
                            " from venta v " & _
                            "  where date(fechaalta)= date(v2.fechaalta) and v.todopagado=0 " & _
                            " and id_tipoventa = (select id_tipoventa from tipoventa where cortesia =1 and status=1) " & _
                            " and id_sucursal=v2.id_sucursal and id_venta=v2.id_venta) as cortesia " & _
                            " from venta v2 where v2.id_sucursal = " & IDSucursal & " and date(v2.fechaalta)='" & FechaA & "' order by v2.id_venta asc; "
                End If

                ' The returned SQL already holds IDSucursal and FechaA as literal text, so the
                ' caller runs it through cnx.consulta as it is.
                Return sSql
            Else
                ' An empty string is the signal that makes both analysis routines show the "No se
                ' ha realizado el corte" text.
                Return ""
            End If

        Catch myex As MySqlException
            cnx.Log(myex.Message, Me.Name, "DevolverConsulta")
            ' A failed caja lookup also returns "", so the caller shows the no-corte text and the
            ' real cause is found only in the log.
            Return ""
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DevolverConsulta")
            Return ""
        End Try
    End Function


    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        ' Escape in the KeyDown handler goes through this same close.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changing the branch does nothing by itself. The grids change only when the search button
    ''' runs an analysis.
    ''' </summary>
    Private Sub ComboSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
    End Sub

    ''' <summary>
    ''' Changing the date does not refresh the grids either. A new search is needed, and until then
    ''' printing uses the previous day in FechaA.
    ''' </summary>
    Private Sub DateTimeFecha_ValueChanged(sender As Object, e As EventArgs) Handles DateTimeFecha.ValueChanged

    End Sub

    ''' <summary>
    ''' The grid is chosen by the checkbox, not by which grid is visible. Toggling the box after a
    ''' search exports the other grid.
    ''' </summary>
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If CheckPorTicket.Checked = True Then
            ' The same helper and arguments are used for both grids. Only the grid passed differs,
            ' so the export follows the columns of the chosen table.
            funciones.GuardarExcel(ProgressBarAreas, DataGridporTicket, lblPorcentaje, "", True, True)
        Else
            funciones.GuardarExcel(ProgressBarAreas, DataGridAnalisisVenta, lblPorcentaje, "", True, True)
        End If

    End Sub

    ''' <summary>
    ''' This handler is wired to TSImprimir.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        ' Printing takes whichever table CheckPorTicket points to right now, so it should match
        ' the last search.
        ImprimirTicket()
    End Sub
    ''' <summary>
    ''' These locals shadow the form field Sucursal, which is why the field is written Me.Sucursal
    ''' below.
    ''' </summary>
    Private Sub ImprimirTicket()
        'sucursal
        Dim Sucursal As New CrystalDecisions.Shared.ParameterDiscreteValue

        'Fecha
        Dim Fecha As New CrystalDecisions.Shared.ParameterDiscreteValue
        Try
            ' CheckPorTicket decides which table and report are printed, not which grid is
            ' showing. Toggling the box after a search can print a table from an older search.
            If CheckPorTicket.Checked = False Then
                ' The per-item header uses the branch and date saved by the last search. Printing
                ' happens only when the helper returns vbOK.
                If funciones.MensajeRespuesta("Desea Imprimir el Analisis de Venta de Sucursal " + Me.Sucursal + " de la fecha " + FechaA) = vbOK Then
                    ' The typed dataset is created new each time, so rows from an earlier print
                    ' never build up in it.
                    Dim AnalisisDetalleDataSet As New DataSetAnalisisDetallesVenta
                    ' The TOTALES row is copied too. Names on the left belong to the typed
                    ' ANALISIS table; names on the right resolve against AnalisisTable, ignoring
                    ' case.
                    For Each FilaAnalisis As DataRow In AnalisisTable.Rows
                        ' NewRow gives a row with the ANALISIS table's schema, and it only joins
                        ' that table at Rows.Add at the end of the loop.
                        Dim row As DataRow = AnalisisDetalleDataSet.Tables("ANALISIS").NewRow
                        row.Item("CLAVE") = FilaAnalisis.Item("CLAVE")
                        row.Item("ARTICULO") = FilaAnalisis.Item("ARTICULO")
                        row.Item("FRECUENCIA") = FilaAnalisis.Item("FRECUENCIA")
                        row.Item("ventaTotal") = FilaAnalisis.Item("ventaTotal")
                        row.Item("Mostrador") = FilaAnalisis.Item("Mostrador")
                        row.Item("MOSTRADORTARJETA") = FilaAnalisis.Item("MOSTRADORTARJETA")
                        row.Item("Telefono") = FilaAnalisis.Item("Telefono")
                        row.Item("TELEFONOTARJETA") = FilaAnalisis.Item("TELEFONOTARJETA")
                        row.Item("Consumos") = FilaAnalisis.Item("Consumos")
                        ' The report field is ConsumoTarjeta, without the s, while the form's
                        ' column is ConsumosTarjeta. The two names are not the same.
                        row.Item("ConsumoTarjeta") = FilaAnalisis.Item("ConsumosTarjeta")
                        row.Item("TodoPagados") = FilaAnalisis.Item("TodoPagados")
                        row.Item("TodoPagadosSuc") = FilaAnalisis.Item("TodoPagadosSUC")
                        row.Item("TodoPagadosTarjeta") = FilaAnalisis.Item("TodoPagadosTarjeta")
                        row.Item("TodoPagadosTarjetaSUC") = FilaAnalisis.Item("TodoPagadosTarjetaSUC")
                        row.Item("Cortesia") = FilaAnalisis.Item("Cortesia")
                        AnalisisDetalleDataSet.Tables("ANALISIS").Rows.Add(row)
                    Next

                    ' A new report object is created for each print and disposed after printing,
                    ' so no parameter values carry over from one print to the next.
                    Dim report As New CrystalReportAnalisisVenta

                    ' Refresh comes before the data source and parameters are set, so the values
                    ' set below are not lost.
                    report.Refresh()

                    Sucursal.Value = Me.Sucursal
                    Fecha.Value = FechaA
                    ' The data source is set before the parameters. The copied rows supply the
                    ' detail lines and the parameters supply the header and totals.
                    report.SetDataSource(AnalisisDetalleDataSet)
                    report.SetParameterValue("SUCURSAL", Sucursal)
                    report.SetParameterValue("FECHA", Fecha)
                    ' "##,##0.00" turns 1234.5 into 1,234.50 where the culture groups digits with
                    ' commas.
                    report.SetParameterValue("TOTALVENTATOTAL", Format(dVentaTotalSuma, "##,##0.00"))
                    report.SetParameterValue("TOTALMOSTRADOR", Format(dMostradorSuma, "##,##0.00"))
                    report.SetParameterValue("TOTALMOSTRADORTARJETA", Format(dMostradorTarjetaSuma, "##,##0.00"))
                    report.SetParameterValue("TOTALTELEFONO", Format(dTelefonoSuma, "##,##0.00"))
                    report.SetParameterValue("TOTALTELEFONOTARJETA", Format(dTelefonoTarjetaSuma, "##,##0.00"))
                    report.SetParameterValue("TOTALCONSUMOS", Format(dConsumoSuma, "##,##0.00"))
                    report.SetParameterValue("TOTALCONSUMOTARJETA", Format(dConsumoTarjetaSuma, "##,##0.00"))
                    report.SetParameterValue("TOTALTODOPAGADO", Format(dTodoPagadoSuma, "##,##0.00"))
                    report.SetParameterValue("TODOPAGADOSTARJETA", Format(dTodoPagadoTarjetaSuma, "##,##0.00"))
                    report.SetParameterValue("TOTALCORTESIA", Format(dCortesiaSuma, "##,##0.00"))


                    ' The report is set as the viewer's source on FormReporte, but that form is
                    ' not shown here. The printout comes from PrintToPrinter.
                    FormReporte.CrystalReportViewer1.ReportSource = report
                    ' Prints one copy, uncollated; a start and end page of 0 print every page.
                    report.PrintToPrinter(1, False, 0, 0)
                    report.Close()
                    report.Dispose()

                    ' The success message is shown only after PrintToPrinter returns without
                    ' throwing. A failure goes to the Catch and is logged.
                    funciones.Mensaje("Analisis Impreso Correctamente", 1)
                End If

            Else
                ' This prompt uses the same saved Me.Sucursal and FechaA as the per-item branch,
                ' so it names the last searched branch.
                If funciones.MensajeRespuesta("Desea Imprimir el Analisis por Ticket de Sucursal " + Me.Sucursal + " de la fecha " + FechaA) = vbOK Then
                    Dim AnalisisDetalleTicketDataSet As New DataSetAnalisisDetallesVentaTicket
                    ' The TOTALES row, with "TOTALES:" in FOLIO, is copied along with the tickets.
                    For Each FilaAnalisisTicket As DataRow In AnalisisTableTicket.Rows
                        Dim rowTicket As DataRow = AnalisisDetalleTicketDataSet.Tables("ANALISISTICKET").NewRow
                        rowTicket.Item("FOLIO") = FilaAnalisisTicket.Item("FOLIO")
                        rowTicket.Item("MOSTRADOR") = FilaAnalisisTicket.Item("MOSTRADOR")
                        rowTicket.Item("MOSTRADORTARJETA") = FilaAnalisisTicket.Item("MOSTRADORTARJETA")
                        rowTicket.Item("TELEFONO") = FilaAnalisisTicket.Item("TELEFONO")
                        rowTicket.Item("TELEFONOTARJETA") = FilaAnalisisTicket.Item("TELEFONOTARJETA")
                        rowTicket.Item("CONSUMO") = FilaAnalisisTicket.Item("CONSUMO")
                        rowTicket.Item("CONSUMOTARJETA") = FilaAnalisisTicket.Item("CONSUMOTARJETA")
                        rowTicket.Item("TODOPAGADO") = FilaAnalisisTicket.Item("TODOPAGADO")
                        rowTicket.Item("TODOPAGADOTARJETA") = FilaAnalisisTicket.Item("TODOPAGADOTARJETA")
                        rowTicket.Item("CORTESIA") = FilaAnalisisTicket.Item("CORTESIA")
                        AnalisisDetalleTicketDataSet.Tables("ANALISISTICKET").Rows.Add(rowTicket)
                    Next

                    ' The per-ticket report is also created new and disposed after printing, just
                    ' as the per-item one is.
                    Dim reportTicket As New CrystalReportAnalisisVentaTicket

                    reportTicket.Refresh()


                    ' The per-ticket header uses the branch and date saved by the last search.
                    Sucursal.Value = Me.Sucursal
                    Fecha.Value = FechaA
                    ' The ANALISISTICKET rows go in before the parameters, in the same order used
                    ' by the per-item report.
                    reportTicket.SetDataSource(AnalisisDetalleTicketDataSet)
                    reportTicket.SetParameterValue("SUCURSAL", Sucursal)
                    reportTicket.SetParameterValue("FECHA", Fecha)
                    reportTicket.SetParameterValue("TOTALMOSTRADOR", Format(dMostradorSuma, "##,##0.00"))
                    reportTicket.SetParameterValue("TOTALMOSTRADORTARJETA", Format(dMostradorTarjetaSuma, "##,##0.00"))
                    reportTicket.SetParameterValue("TOTALTELEFONO", Format(dTelefonoSuma, "##,##0.00"))
                    reportTicket.SetParameterValue("TOTALTELEFONOTARJETA", Format(dTelefonoTarjetaSuma, "##,##0.00"))
                    reportTicket.SetParameterValue("TOTALCONSUMOS", Format(dConsumoSuma, "##,##0.00"))
                    reportTicket.SetParameterValue("TOTALCONSUMOTARJETA", Format(dConsumoTarjetaSuma, "##,##0.00"))
                    reportTicket.SetParameterValue("TOTALTODOPAGADO", Format(dTodoPagadoSuma, "##,##0.00"))
                    reportTicket.SetParameterValue("TOTALTODOPAGADOTARJETA", Format(dTodoPagadoTarjetaSuma, "##,##0.00"))
                    reportTicket.SetParameterValue("TOTALCORTESIA", Format(dCortesiaSuma, "##,##0.00"))

                    ' TOTALGENERAL adds every column, cortesia included, so 100 + 50 + 20 gives
                    ' 170.00.
                    reportTicket.SetParameterValue("TOTALGENERAL", Format(dMostradorSuma + dMostradorTarjetaSuma + dTelefonoSuma + dTelefonoTarjetaSuma + dConsumoSuma + dConsumoTarjetaSuma + dTodoPagadoSuma + dTodoPagadoTarjetaSuma + dCortesiaSuma, "##,##0.00"))

                    ' This has the same viewer assignment as the per-item branch. The printout
                    ' itself comes from the next line.
                    FormReporte.CrystalReportViewer1.ReportSource = reportTicket
                    reportTicket.PrintToPrinter(1, False, 0, 0)
                    reportTicket.Close()
                    reportTicket.Dispose()

                    funciones.Mensaje("Analisis Impreso Correctamente", 1)
                End If
            End If

        Catch myex As MySqlException
            ' Errors from the dataset copy, the report or the printer are logged, and no message
            ' is shown to the user.
            cnx.Log(myex.Message, Me.Name, "ImprimirTicket")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ImprimirTicket")
        End Try
    End Sub
    ''' <summary>
    ''' The same click reads CheckPorTicket here and again in DevolverConsulta, so the chosen
    ''' routine always matches the query shape it reads.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' The checkbox picks the routine. The same checkbox then picks the query shape inside
        ' DevolverConsulta during this call.
        If CheckPorTicket.Checked = False Then
            IniciarAnalisis()
        Else
            IniciarAnalisisporTicket()
        End If
    End Sub
    ''' <summary>
    ''' With KeyPreview on, these keys reach the form before the focused control. TSImprimirTodo is
    ''' hidden in the designer, so F12 is the way to reach print-all.
    ''' </summary>
    Private Sub FormAnalisisDetallesVenta_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' The key's arguments are passed on as the click's EventArgs, and TSSalir_Click
            ' ignores them.
            TSSalir_Click(sender, e)
        End If

        If e.KeyCode = Keys.F12 Then
            ' F12 starts the print-all loop at once. Unlike a single print, it asks for no
            ' confirmation per branch.
            TSImprimirTodo_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Walks every branch in the combo. It prints silently only when a caja row with corte=1 exists
    ''' for that day; otherwise it still runs the analysis without printing. The combo is left on
    ''' the last branch.
    ''' </summary>
    Private Sub TSImprimirTodo_Click(sender As Object, e As EventArgs) Handles TSImprimirTodo.Click
        ' i indexes the combo items from 0. existefecha holds the result of the corte=1 check for
        ' the current branch.
        Dim i As Integer = 0
        Dim existefecha As Boolean = False

        Try
            ' The loop runs once per combo item. With an empty combo it skips straight to the
            ' final message.
            While (i <= ComboSucursal.Items.Count - 1)
                ' Setting SelectedIndex from code does not raise SelectionChangeCommitted. The
                ' analysis reads SelectedValue and Text directly.
                ComboSucursal.SelectedIndex = i 'Vamos recorriendo todas las sucursales

                ' This closed-register test uses corte=1, while DevolverConsulta checks
                ' fechacorte. A branch that passes here but has no fechacorte prints a report
                ' holding only a zero TOTALES row.
                existefecha = cnx.devolverRegistro(Me.Name, "select id_caja from caja where corte =1 and id_sucursal='" & ComboSucursal.SelectedValue & "' and status=1 " & " and date(fechaalta)=date('" & funciones.ConvertirFechaaMysql(DateTimeFecha.Text) & "') limit 1;")
                ' A branch whose check fails still has its analysis run here, so the grid and
                ' label update but nothing is printed for it.
                If existefecha = True Then
                    If CheckPorTicket.Checked = False Then 'No esta seleccionado, Poe tanto se va a imprimir analisis agrupado
                        IniciarAnalisis()

                    Else 'viaje, tenemos que imprimir analisis por ticket
                        IniciarAnalisisporTicket()
                    End If
                    ' The print follows the analysis of the same branch, so it reads the tables
                    ' and sums just filled for this index.
                    ImprimirTicketSinMensajes()
                Else
                    If CheckPorTicket.Checked = False Then 'No esta seleccionado, Poe tanto se va a imprimir analisis agrupado
                        IniciarAnalisis()

                    Else 'viaje, tenemos que imprimir analisis por ticket
                        IniciarAnalisisporTicket()
                    End If
                End If
                ' The index goes up on both paths, so every branch is visited whether or not it
                ' printed.
                i = i + 1
            End While
            ' This message appears even if no branch was printed.
            MsgBox("Reportes impresos correctamente", MsgBoxStyle.Information, "ANALISIS DETALLES DE VENTA")
        Catch ex As Exception
            ' Any exception that reaches here ends the loop. The data currently on screen is
            ' printed once more and the final message is skipped. The analysis and print routines
            ' log their own errors, so those errors do not get here.
            ImprimirTicketSinMensajes()
        End Try
    End Sub

    ''' <summary>
    ''' Same as ImprimirTicket but with no confirmation and no closing message, for use inside the
    ''' print-all loop.
    ''' </summary>
    Private Sub ImprimirTicketSinMensajes()
        'sucursal
        Dim Sucursal As New CrystalDecisions.Shared.ParameterDiscreteValue

        'Fecha
        Dim Fecha As New CrystalDecisions.Shared.ParameterDiscreteValue
        Try
            ' As in ImprimirTicket, CheckPorTicket picks the table. In the print-all loop the same
            ' checkbox also picked the analysis routine, so the two match.
            If CheckPorTicket.Checked = False Then

                ' A new typed dataset is built for each branch, so one branch's rows never appear
                ' in the next branch's report.
                Dim AnalisisDetalleDataSet As New DataSetAnalisisDetallesVenta
                For Each FilaAnalisis As DataRow In AnalisisTable.Rows
                    Dim row As DataRow = AnalisisDetalleDataSet.Tables("ANALISIS").NewRow
                    row.Item("CLAVE") = FilaAnalisis.Item("CLAVE")
                    row.Item("ARTICULO") = FilaAnalisis.Item("ARTICULO")
                    row.Item("FRECUENCIA") = FilaAnalisis.Item("FRECUENCIA")
                    row.Item("ventaTotal") = FilaAnalisis.Item("ventaTotal")
                    row.Item("Mostrador") = FilaAnalisis.Item("Mostrador")
                    row.Item("MOSTRADORTARJETA") = FilaAnalisis.Item("MOSTRADORTARJETA")
                    row.Item("Telefono") = FilaAnalisis.Item("Telefono")
                    row.Item("TELEFONOTARJETA") = FilaAnalisis.Item("TELEFONOTARJETA")
                    row.Item("Consumos") = FilaAnalisis.Item("Consumos")
                    row.Item("ConsumoTarjeta") = FilaAnalisis.Item("ConsumosTarjeta")
                    row.Item("TodoPagados") = FilaAnalisis.Item("TodoPagados")
                    row.Item("TodoPagadosSuc") = FilaAnalisis.Item("TodoPagadosSUC")
                    row.Item("TodoPagadosTarjeta") = FilaAnalisis.Item("TodoPagadosTarjeta")
                    row.Item("TodoPagadosTarjetaSUC") = FilaAnalisis.Item("TodoPagadosTarjetaSUC")
                    row.Item("Cortesia") = FilaAnalisis.Item("Cortesia")
                    AnalisisDetalleDataSet.Tables("ANALISIS").Rows.Add(row)
                Next

                ' The report is created, printed and disposed once per branch inside the loop.
                Dim report As New CrystalReportAnalisisVenta

                report.Refresh()

                ' Me.Sucursal and FechaA were set by the analysis that just ran for this branch,
                ' so the header matches the printed rows.
                Sucursal.Value = Me.Sucursal
                Fecha.Value = FechaA
                report.SetDataSource(AnalisisDetalleDataSet)
                report.SetParameterValue("SUCURSAL", Sucursal)
                report.SetParameterValue("FECHA", Fecha)
                report.SetParameterValue("TOTALVENTATOTAL", Format(dVentaTotalSuma, "##,##0.00"))
                report.SetParameterValue("TOTALMOSTRADOR", Format(dMostradorSuma, "##,##0.00"))
                report.SetParameterValue("TOTALMOSTRADORTARJETA", Format(dMostradorTarjetaSuma, "##,##0.00"))
                report.SetParameterValue("TOTALTELEFONO", Format(dTelefonoSuma, "##,##0.00"))
                report.SetParameterValue("TOTALTELEFONOTARJETA", Format(dTelefonoTarjetaSuma, "##,##0.00"))
                report.SetParameterValue("TOTALCONSUMOS", Format(dConsumoSuma, "##,##0.00"))
                report.SetParameterValue("TOTALCONSUMOTARJETA", Format(dConsumoTarjetaSuma, "##,##0.00"))
                report.SetParameterValue("TOTALTODOPAGADO", Format(dTodoPagadoSuma, "##,##0.00"))
                report.SetParameterValue("TODOPAGADOSTARJETA", Format(dTodoPagadoTarjetaSuma, "##,##0.00"))
                report.SetParameterValue("TOTALCORTESIA", Format(dCortesiaSuma, "##,##0.00"))

                ' This has the same viewer assignment as ImprimirTicket, and printing does not
                ' depend on it.
                FormReporte.CrystalReportViewer1.ReportSource = report
                report.PrintToPrinter(1, False, 0, 0)
                report.Close()
                report.Dispose()

            Else

                Dim AnalisisDetalleTicketDataSet As New DataSetAnalisisDetallesVentaTicket
                For Each FilaAnalisisTicket As DataRow In AnalisisTableTicket.Rows
                    Dim rowTicket As DataRow = AnalisisDetalleTicketDataSet.Tables("ANALISISTICKET").NewRow
                    rowTicket.Item("FOLIO") = FilaAnalisisTicket.Item("FOLIO")
                    rowTicket.Item("MOSTRADOR") = FilaAnalisisTicket.Item("MOSTRADOR")
                    rowTicket.Item("MOSTRADORTARJETA") = FilaAnalisisTicket.Item("MOSTRADORTARJETA")
                    rowTicket.Item("TELEFONO") = FilaAnalisisTicket.Item("TELEFONO")
                    rowTicket.Item("TELEFONOTARJETA") = FilaAnalisisTicket.Item("TELEFONOTARJETA")
                    rowTicket.Item("CONSUMO") = FilaAnalisisTicket.Item("CONSUMO")
                    rowTicket.Item("CONSUMOTARJETA") = FilaAnalisisTicket.Item("CONSUMOTARJETA")
                    rowTicket.Item("TODOPAGADO") = FilaAnalisisTicket.Item("TODOPAGADO")
                    rowTicket.Item("TODOPAGADOTARJETA") = FilaAnalisisTicket.Item("TODOPAGADOTARJETA")
                    rowTicket.Item("CORTESIA") = FilaAnalisisTicket.Item("CORTESIA")
                    AnalisisDetalleTicketDataSet.Tables("ANALISISTICKET").Rows.Add(rowTicket)
                Next
                Dim reportTicket As New CrystalReportAnalisisVentaTicket
                reportTicket.Refresh()


                ' The per-ticket branch reads the combo and picker directly, not the saved fields.
                ' Inside the print-all loop they hold the same branch and day that the analysis
                ' just captured.
                Sucursal.Value = ComboSucursal.Text
                Fecha.Value = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
                reportTicket.SetDataSource(AnalisisDetalleTicketDataSet)
                reportTicket.SetParameterValue("SUCURSAL", Sucursal)
                reportTicket.SetParameterValue("FECHA", Fecha)
                reportTicket.SetParameterValue("TOTALMOSTRADOR", Format(dMostradorSuma, "##,##0.00"))
                reportTicket.SetParameterValue("TOTALMOSTRADORTARJETA", Format(dMostradorTarjetaSuma, "##,##0.00"))
                reportTicket.SetParameterValue("TOTALTELEFONO", Format(dTelefonoSuma, "##,##0.00"))
                reportTicket.SetParameterValue("TOTALTELEFONOTARJETA", Format(dTelefonoTarjetaSuma, "##,##0.00"))
                reportTicket.SetParameterValue("TOTALCONSUMOS", Format(dConsumoSuma, "##,##0.00"))
                reportTicket.SetParameterValue("TOTALCONSUMOTARJETA", Format(dConsumoTarjetaSuma, "##,##0.00"))
                reportTicket.SetParameterValue("TOTALTODOPAGADO", Format(dTodoPagadoSuma, "##,##0.00"))
                reportTicket.SetParameterValue("TOTALTODOPAGADOTARJETA", Format(dTodoPagadoTarjetaSuma, "##,##0.00"))
                reportTicket.SetParameterValue("TOTALCORTESIA", Format(dCortesiaSuma, "##,##0.00"))

                ' TOTALGENERAL is the sum of all nine ticket totals. For example, 100 cash
                ' counter, 50 phone and 20 courtesy give 170.00.
                reportTicket.SetParameterValue("TOTALGENERAL", Format(dMostradorSuma + dMostradorTarjetaSuma + dTelefonoSuma + dTelefonoTarjetaSuma + dConsumoSuma + dConsumoTarjetaSuma + dTodoPagadoSuma + dTodoPagadoTarjetaSuma + dCortesiaSuma, "##,##0.00"))

                FormReporte.CrystalReportViewer1.ReportSource = reportTicket
                ' One uncollated copy of every page is printed, with no message afterwards, so the
                ' loop goes straight on to the next branch.
                reportTicket.PrintToPrinter(1, False, 0, 0)
                reportTicket.Close()
                reportTicket.Dispose()
            End If

        Catch myex As MySqlException
            ' A print failure here is logged and not rethrown, so TSImprimirTodo_Click's loop
            ' moves on to the next branch.
            cnx.Log(myex.Message, Me.Name, "ImprimirTicketSinMensajes")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ImprimirTicketSinMensajes")
        End Try
    End Sub
End Class
