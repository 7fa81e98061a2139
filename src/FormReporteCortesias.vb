''' <summary>
''' Shows a filterable grid of courtesy records and can export it to Excel. Every checkbox, date
''' picker and branch-combo handler calls ReporteCortesia, which rebuilds the SQL filter from the
''' controls' current state and replaces the grid's data. MostrarCanjeados and the checkbox handlers
''' keep contradictory filters from being combined. The two date pickers supply one shared range for
''' whichever date filter is active.
''' </summary>
Public Class FormReporteCortesias

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles

    Private Sub FormReporteCortesias_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The first query runs on Shown, so the grid fills once the controls exist and hold their
    ''' default values.
    ''' </summary>
    Private Sub FormReporteCortesias_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ReporteCortesia()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub CheckNoCanjeado_CheckedChanged(sender As Object, e As EventArgs) Handles CheckNoCanjeado.CheckedChanged
        MostrarCanjeados()
    End Sub

    Private Sub MostrarCanjeados()
        If CheckNoCanjeado.Checked = False Then
            CheckFechaCanje.Enabled = True
            CheckSucursal.Enabled = True
        ElseIf CheckNoCanjeado.Checked Then
            CheckFechaCanje.Enabled = False
            CheckSucursal.Enabled = False
            CheckFechaCanje.Checked = False
            CheckSucursal.Checked = False
            CheckCanjeado.Checked = False
        End If
        If CheckSucursal.Checked Then
            ' The active branches are reloaded each time the branch filter is turned on.
            cnx.LlenarCombo("select * from sucursal where status = 1;", ComboSucursal, "nombre", "id_sucursal")
            If (ComboSucursal.Items.Count > 0) Then
                ' Selecting the first branch gives the query a SelectedValue to use. Setting it in
                ' code does not raise SelectionChangeCommitted, so no extra reload happens.
                ComboSucursal.SelectedIndex = 0
            End If
        Else
            ComboSucursal.DataSource = Nothing
        End If

        ReporteCortesia()
    End Sub
    Private Sub ReporteCortesia()
        Dim whereadicional As String = ""
        Dim fechafin As String
        Dim fechainicio As String
        Dim TotalMonto, TotalPuntos As Decimal
        TotalPuntos = 0
        TotalMonto = 0

        ' The handlers uncheck the opposite box, so both canjeado conditions are not normally
        ' applied together, which would return no rows.
        If CheckCanjeado.Checked Then whereadicional += " and c.canjeado=1 "
        If CheckNoCanjeado.Checked Then whereadicional += " and c.canjeado=0 "

        fechainicio = funciones.ConvertirFechaaMysql(DateInicio.Text)
        fechafin = funciones.ConvertirFechaaMysql(DateFin.Text)

        ' The end bound is the day after the picked end date, excluded, so picking day 10 ends the range
        ' before midnight starting day 11 and keeps every hour of day 10.
        If CheckFechaAlta.Checked Then whereadicional += "  and c.fechaalta >= date('" + fechainicio + "') and c.fechaalta < date_add(date('" + fechafin + "'), interval 1 day) "
        ' This shares the end-bound rule with the signup-date filter. The handlers at 86 and 93
        ' keep only one of the two date filters checked.
        If CheckFechaCanje.Checked Then whereadicional += "  and c.fechacanje >= date('" + fechainicio + "') and c.fechacanje < date_add(date('" + fechafin + "'), interval 1 day) "

        If CheckSucursal.Checked Then whereadicional = whereadicional & " and c.id_sucursalcanje = " & ComboSucursal.SelectedValue & " "

        ' The left joins keep courtesies that have no matching article or no redemption branch,
        ' leaving those columns empty. Only rows with status=1 are listed.
        DataGridCortesia.DataSource = cnx.DataTable(" select c.id_cortesia,c.id_articulo,cantidad,empresa, a.nombre,canjeado, s.nombre as sucursalcanje,s.id_sucursal as id_sucursalcanje, c.fechacanje  from cortesia c  " & _
                                                    " left join articulo a on (c.id_articulo = a.id_articulo)  left join sucursal s on (s.id_sucursal = c.id_sucursalcanje) where c.status=1 " & whereadicional & " ;")

    End Sub

    Private Sub CheckSucursal_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSucursal.CheckedChanged
        MostrarCanjeados()
    End Sub

    Private Sub CheckCanjeado_CheckedChanged(sender As Object, e As EventArgs) Handles CheckCanjeado.CheckedChanged
        If CheckCanjeado.Checked = True Then
            ' Unchecking CheckNoCanjeado runs MostrarCanjeados, which also reloads the grid before
            ' the call below.
            CheckNoCanjeado.Checked = False
            CheckFechaCanje.Enabled = True
            CheckSucursal.Enabled = True
        End If

        ReporteCortesia()
    End Sub

    Private Sub CheckFechaAlta_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFechaAlta.CheckedChanged
        If CheckFechaAlta.Checked = True Then
            CheckFechaCanje.Checked = False
        End If
        ReporteCortesia()
    End Sub

    Private Sub CheckFechaCanje_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFechaCanje.CheckedChanged
        If CheckFechaCanje.Checked Then
            CheckFechaAlta.Checked = False
        End If

        ReporteCortesia()
    End Sub

    Private Sub DateInicio_ValueChanged(sender As Object, e As EventArgs) Handles DateInicio.ValueChanged
        ReporteCortesia()
    End Sub

    Private Sub DateFin_ValueChanged(sender As Object, e As EventArgs) Handles DateFin.ValueChanged
        ReporteCortesia()
    End Sub


    Private Sub ComboSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        ReporteCortesia()
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' Exports whatever rows the grid currently shows, passing along the progress bar and
        ' percentage label.
        funciones.GuardarExcel(ProgressBarAreas, DataGridCortesia, lblPorcentaje, "", True, True)
    End Sub


End Class
