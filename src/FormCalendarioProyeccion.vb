' Shows a month calendar in which each day carries two appointments: "Detalles", which opens a
' panel with that day's sold quantity per article, and "Guardar", which records the day in
' dias_pronostico as a sample day for the forecast date in dtpFecha and the branch in cmbSucursal.
' The carga flag is True while appointments are being built or recolored, and both PropertyChanged
' handlers do nothing while it is True. lblSeleccionado holds how many days are saved, and
' lblTotal holds the configured limit. Inserts, closing the form and changing the date all check
' those two labels. DiaspromedioVenta separately lists earlier dates that fall on the same weekday
' as a given date.
Imports System.ComponentModel
Imports DevComponents.Schedule.Model
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Schedule
Imports DevComponents
Imports MySql.Data.MySqlClient


Public Class FormCalendarioProyeccion
    ''' <summary>
    ''' These fields point at the most recently created pair, so the Handles clauses follow
    ''' whichever instance they hold. Earlier pairs stay wired only through the AddHandler calls in
    ''' AddNewAppointment.
    ''' </summary>
    Friend WithEvents appointment As New Appointment
    Friend WithEvents apSave As New Appointment

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    ''' <summary>
    ''' Starts True so that no handler acts until the Load event has finished building the calendar.
    ''' </summary>
    Dim carga As Boolean = True


    ''' <summary>
    ''' Number of active dias_pronostico rows for the current forecast date and branch, which is
    ''' mirrored into lblSeleccionado.
    ''' </summary>
    Dim NumeroDias As Integer

    ''' <summary>
    ''' Builds one pair for the day span from startDate to endDate and puts the day in Description
    ''' as text. The handlers turn that text back into a MySQL date, so Description must stay a
    ''' parseable date. Only the "Detalles" appointment is returned.
    ''' </summary>
    Private Function AddNewAppointment(startDate As Date, endDate As Date) As Appointment

        appointment = New Appointment
        apSave = New Appointment
        appointment.StartTime = startDate
        appointment.EndTime = endDate
        apSave.StartTime = startDate
        apSave.EndTime = endDate

        appointment.Subject = "Detalles"
        appointment.Description = startDate
        appointment.Tooltip = "Muestra la cantidad de producto vendida del dia"

        apSave.Subject = "Guardar"
        apSave.Description = startDate
        apSave.Tooltip = "Guarda el dia para tomarlo como muestra"

        AddHandler appointment.PropertyChanged, AddressOf appointmentSelected
        AddHandler apSave.PropertyChanged, AddressOf appointmentSave


        CalendarView1.CalendarModel.Appointments.Add(apSave)
        CalendarView1.CalendarModel.Appointments.Add(appointment)

        Return appointment
    End Function

    Private Sub FormCalendarioProyeccion_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' For a 30-day month the loop adds 30 pairs, each running from midnight to the next
        ' midnight. The month comes from the clock, not from the month the calendar is showing.
        Dim totalDaysInMonth As Integer = DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month)
        Dim startDate As DateTime
        Dim endDate As DateTime
        Try


            startDate = New Date(DateTime.Now.Year, DateTime.Now.Month, 1)
            endDate = startDate.AddDays(1)


            ' The limit stays as text because appointmentSave compares it with lblSeleccionado as
            ' a string.
            Me.lblTotal.Text = cnx.DevolverCAMPO(Me.Name, "select valor from configuracionesauditoria where configuracion='DIAS PRONOSTICO' limit 1;")
            cnx.LlenarCombo("Select id_sucursal, nombre from sucursal where venta = 1 and status = 1 order by id_sucursal", cmbSucursal, "nombre", "id_sucursal")

            Dim dia As String
            dia = funciones.ConvertirFechaaMysql(dtpFecha.Value)
            ' This depends on LlenarCombo above having already filled cmbSucursal, because its
            ' SelectedValue goes straight into the SQL.
            NumeroDias = cnx.DevolverCAMPO(Me.Name, "select count(*) from dias_pronostico where diapronostico = '" & dia & "' and status = 1 and id_sucursal = " & cmbSucursal.SelectedValue & ";")
            Me.lblSeleccionado.Text = NumeroDias

            For i As Integer = 1 To totalDaysInMonth
                AddNewAppointment(startDate, endDate)
                startDate = startDate.AddDays(1)
                endDate = startDate.AddDays(1)
            Next

            ' Runs only if nothing above threw. After an exception, carga stays True and neither
            ' handler ever acts.
            carga = False


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormCalendarioProyeccion_Load")
        End Try


    End Sub

    ''' <summary>
    ''' Runs for any property change on a "Detalles" appointment. The details load only once loading
    ''' is finished and the Description holds a date.
    ''' </summary>
    Private Sub appointmentSelected(ByVal sender As Object, ByVal e As EventArgs) Handles appointment.PropertyChanged

        Dim Fecha As String
        Dim Detalles As String = ""
        Try
            ' The appointment is deselected before its details are fetched.
            CType(sender, Appointment).IsSelected = False
            Fecha = CType(sender, Appointment).Description
            If Fecha <> "" And carga = False Then
                GetDetalles(Fecha)
                Me.PanelPendiente.Visible = True
            End If


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "appointmentSelected")
        End Try


    End Sub

    ''' <summary>
    ''' Runs on property changes of a "Guardar" appointment and inserts the day as a sample, unless
    ''' it is already saved or the limit is reached.
    ''' </summary>
    Private Sub appointmentSave(ByVal sender As Object, ByVal e As EventArgs) Handles apSave.PropertyChanged

        Try

            Dim colorsToBlend As Integer() = {&HFF7800, &HE05600, &HB53700}
            Dim blendPositions As Single() = {0.0F, 0.5F, 1.0F}
            Dim gradientColorTable As ColorDef = New ColorDef(colorsToBlend, blendPositions)
            Dim appointmentCategoryRedColor As AppointmentCategoryColor = New AppointmentCategoryColor("MyOrangeColor", Color.White, Color.DarkRed, gradientColorTable)

            Dim dia As String
            dia = funciones.ConvertirFechaaMysql(Me.dtpFecha.Value)


            Dim Fecha As String
            Fecha = CType(sender, Appointment).Description

            ' The orange category is built and added again on every call, including calls that end
            ' up inserting nothing.
            CalendarView1.CategoryColors.Add(appointmentCategoryRedColor)
            If Fecha <> "" Then Fecha = funciones.ConvertirFechaaMysql(Fecha)
            Dim automatico As Integer
            If chkAutomatico.Checked = True Then
                automatico = 1
            Else
                automatico = 0
            End If

            If Fecha <> "" And carga = False Then
                cnx.Desconectar()

                ' Looks for an active row with the same forecast date, sample day and branch. An
                ' empty result means the day is not saved yet, so a day is never inserted twice.
                Dim cuenta As String = cnx.DevolverCAMPO(Me.Name, "Select id_pronostico from dias_pronostico where diapronostico = '" & dia & "' and diasincluye = '" & Fecha & "' and status = 1 and id_sucursal = " & cmbSucursal.SelectedValue)

                If cuenta = "" Then

                    ' Both labels are compared as strings. With a limit of "4" and a count of "4",
                    ' the insert is refused and the message is shown.
                    If Me.lblSeleccionado.Text = Me.lblTotal.Text Then
                        Call ShowMessage.ShowMsg("Ya se han seleccionado todos los dias para el pronostico", ShowMsgImage.Security)
                        Exit Sub
                    End If

                    cnx.Conectar()
                    Call cnx.consulta("Insert into dias_pronostico(diapronostico,id_sucursal,diasincluye,fechaalta,pedidoautomatico,status) values('" & funciones.ConvertirFechaaMysql(dtpFecha.Value) & "'," & cmbSucursal.SelectedValue & ", '" & Fecha & "',now()," & automatico & ",1)")
                    ' The appointment is colored only after the insert, so orange marks the days
                    ' written in this session.
                    CType(sender, Appointment).CategoryColor = "MyOrangeColor"
                    cnx.Desconectar()
                    ' VB turns the text into a number, adds 1 and stores the result back, so "3"
                    ' becomes "4".
                    Me.lblSeleccionado.Text += 1


                End If
            End If
           

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "appointmentSave")
        End Try


    End Sub

    ''' <summary>
    ''' Returns the dates before FechaPedido that fall on the same weekday, newest first. The number
    ''' of dates is the configured "DIAS PRONOSTICO" value, or 1 when that value is empty. Any
    ''' failure returns Nothing.
    ''' </summary>
    Public Function DiaspromedioVenta(ByVal FechaPedido As String) As DataTable

        Dim dt As New DataTable
        Dim dts As String = ""
        Try

            FechaPedido = funciones.ConvertirFechaaMysql(FechaPedido)

            dts = cnx.DevolverCAMPO("", "select valor from configuracionesauditoria where configuracion='DIAS PRONOSTICO' limit 1;")

            If dts.Length = 0 Then
                dts = "1"
            End If

            Dim cantidadDias As Integer = Convert.ToInt32(dts)
            ' Five digit tables are cross-joined into the numbers 0 to 99999, which are added as
            ' days to 1900-01-01. For a Wednesday FechaPedido and a limit of 3, the result is the
            ' dates 7, 14 and 21 days earlier.
            Dim Consulta As String = "select fechas from (select adddate('1900-01-01',t4.i*10000 + t3.i*1000 + t2.i*100 + t1.i*10 + t0.i) fechas " &
                                     "from (select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t0, " &
                                     "(select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t1, " &
                                     "(select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t2, " &
                                     "(select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t3, " &
                                     "(select 0 i union select 1 union select 2 union select 3 union select 4 union select 5 union select 6 union select 7 union select 8 union select 9) t4) v " &
                                     "where fechas <  @FechaPedido and dayofweek(fechas) = dayofweek(@FechaPedido) order by fechas desc limit  @cantidadDias;"

            Dim comando As New MySqlCommand(Consulta, cnx.conexion)

            comando.Parameters.AddWithValue("@FechaPedido", FechaPedido)
            comando.Parameters.AddWithValue("@cantidadDias", cantidadDias)

            Dim adt As New MySqlDataAdapter(comando)
            adt.Fill(dt)
            adt.Dispose()
            comando.Dispose()
            ' The command runs on the shared cnx.conexion, which is disconnected once the table is
            ' filled.
            cnx.Desconectar()
            Return dt

        Catch ex As Exception
            Return Nothing
        End Try


    End Function

    ''' <summary>
    ''' Refills gridPendientes with one row per article: its name and the summed quantity of its
    ''' active type-15 movements on that date for the selected branch. Only articles with
    ''' mostrarpantalla = 1 are included.
    ''' </summary>
    Private Sub GetDetalles(ByVal Fecha As String)

        Dim dt As DataTable

        Dim Consulta As String = ""

        Try

            ' The grid is cleared first, so a day with no movements shows an empty grid and not
            ' the previous day's rows.
            Me.gridPendientes.Rows.Clear()
            Fecha = funciones.ConvertirFechaaMysql(Fecha)

            Consulta = "select a.nombre as Articulo, sum(id.cantidad) as VENTA from inventariomovimiento i" &
               " inner join inventariomovimientodetalle id" &
               " ON id.id_inventariomovimiento = i.ID_INVENTARIOMOVIMIENTO and id.id_inventariomovimientosucursal = i.id_sucursal" &
               " inner join articulo a ON id.id_articulo = a.id_articulo" &
               " where i.status = 1 and id.status =1 and a.status = 1 and a.mostrarpantalla = 1 and date(i.fechaalta) = '" & Fecha & "' " &
               "and i.id_tipomovimientoinventario = 15 " &
               "and i.id_sucursal = " & cmbSucursal.SelectedValue &
               " group by id.id_articulo;"
            dt = cnx.DataTable(Consulta)
            If dt.Rows.Count > 0 Then
                For Each row As DataRow In dt.Rows
                    Me.gridPendientes.Rows.Add(row(0), row(1))
                Next
            End If


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "GetDetalles")

        End Try
    End Sub

    Private Sub FormCalendarioProyeccion_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' The form asks for confirmation only when some but not all days are saved. With zero
        ' saved days, or with the limit reached, it closes straight away.
        If Val(Me.lblSeleccionado.Text) < Val(Me.lblTotal.Text) And Me.lblSeleccionado.Text > 0 Then

            If (ShowMessage.ShowMsg("AÚN NO SE COMPLETA LA SELECCIÓN.", "¿DESEA SALIR DEL FORMULARIO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes) Then
                e.Cancel = False
                Dispose()

            Else
                ' Answering No cancels the close and leaves the form and its saved selection as
                ' they are.
                e.Cancel = True
            End If
        Else
            Dispose()
        End If


    End Sub

    ''' <summary>
    ''' Only hides the details panel. Its grid is cleared the next time GetDetalles runs.
    ''' </summary>
    Private Sub pbtn_cerrar_Click(sender As Object, e As EventArgs) Handles pbtn_cerrar.Click
        Me.PanelPendiente.Visible = False

    End Sub

    ''' <summary>
    ''' Fills the month that CalendarView1 is showing. Days already holding an appointment that
    ''' starts at their midnight are skipped, so going back to a month does not add duplicate pairs.
    ''' </summary>
    Private Sub DateNavigator1_DateChanged(sender As Object, e As DateNavigator.DateChangedEventArgs) Handles DateNavigator1.DateChanged
        Dim totalDaysInMonth As Integer = DateTime.DaysInMonth(CalendarView1.MonthViewStartDate.Year, CalendarView1.MonthViewStartDate.Month)
        Dim startDate As DateTime
        Dim endDate As DateTime

        startDate = New Date(CalendarView1.MonthViewStartDate.Year, CalendarView1.MonthViewStartDate.Month, 1)
        endDate = startDate.AddDays(1)

        ' Keeps the handlers idle while the new appointments are added.
        carga = True

        For i As Integer = 1 To totalDaysInMonth
            If Not DiaConCitas(startDate) Then AddNewAppointment(startDate, endDate)
            startDate = startDate.AddDays(1)
            endDate = startDate.AddDays(1)
        Next

        carga = False

    End Sub

    ''' <summary>
    ''' Scans every appointment for an exact StartTime match. Because all pairs start at midnight, a
    ''' match means the day is already filled.
    ''' </summary>
    Private Function DiaConCitas(ByVal dia As Date) As Boolean
        For Each ap As Appointment In CalendarView1.CalendarModel.Appointments
            If ap.StartTime = dia Then Return True
        Next
        Return False
    End Function


    ''' <summary>
    ''' Recounts the saved days for the new forecast date. When the count is partial, a message is
    ''' shown, but the date change is kept and existing orange markings are left as they are.
    ''' </summary>
    Private Sub dtpFecha_ValueChanged(sender As Object, e As EventArgs) Handles dtpFecha.ValueChanged


        Dim dia As String
        dia = funciones.ConvertirFechaaMysql(Me.dtpFecha.Value)

        NumeroDias = cnx.DevolverCAMPO(Me.Name, "select count(*) from dias_pronostico where diapronostico = '" & dia & "' and status = 1 and id_sucursal = " & cmbSucursal.SelectedValue & ";")
        Me.lblSeleccionado.Text = NumeroDias


        If Me.lblSeleccionado.Text > 0 And Val(Me.lblSeleccionado.Text) < Val(Me.lblTotal.Text) Then
            ShowMessage.ShowMsg("Es necesario completar el número de dias para el pronostico para poder cambiar el dia", ShowMsgImage.Security)
        Else


        End If

    End Sub

    ''' <summary>
    ''' Recounts for the new branch and removes the orange color from every appointment. carga is
    ''' True meanwhile, so the color changes do not trigger inserts.
    ''' </summary>
    Private Sub cmbSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbSucursal.SelectionChangeCommitted

        Dim dia As String
        dia = funciones.ConvertirFechaaMysql(Me.dtpFecha.Value)
        NumeroDias = cnx.DevolverCAMPO(Me.Name, "select count(*) from dias_pronostico where diapronostico = '" & dia & "' and status = 1 and id_sucursal = " & cmbSucursal.SelectedValue & ";")
        Me.lblSeleccionado.Text = NumeroDias

        carga = True

        ' No appointment is colored again for rows that already exist for the new branch. Only the
        ' counter shows them.
        For index = 0 To Me.CalendarView1.CalendarModel.Appointments.Count - 1
            If CalendarView1.CalendarModel.Appointments.Item(index).CategoryColor = "MyOrangeColor" Then
                CalendarView1.CalendarModel.Appointments.Item(index).CategoryColor = Nothing
            End If
        Next index


        carga = False

    End Sub
End Class
