''' <summary>
''' Shows a report of check-in and check-out records for operational supervisors, filtered by a date
''' range, a branch and a supervisor. The constructor sets both dates to today and fills the two
''' filter combos. The search button builds a query from those filters and binds the result to the
''' grid. The Excel button exports the grid, so it does nothing until a search has loaded rows. Each
''' method catches its own errors and logs them with the form and method name instead of rethrowing.
''' </summary>
Public Class FormReporteChecadorEncargadosOP
    Dim cnx As New ClassConexion()
    Dim funciones As New ClassFunciones()
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' This has to run after InitializeComponent, because it writes to the date pickers and
        ' combos.
        sbLimpiar()
    End Sub
    Private Sub sbLimpiar()
        Try
            dtFechaInicio.Value = Date.Now
            dtFechaFinal.Value = Date.Now

            sbLlenarCombos()
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "sbLimpiar")
        End Try
    End Sub
    Private Sub sbLlenarCombos()
        Try
            ' The configured value is pasted unquoted into the IN (...) clause below, so it must
            ' be a comma-separated list of numeric user IDs.
            Dim ids As String = cnx.DevolverCAMPO(Me.Name, "SELECT VALOR FROM CONFIGURACIONESAUDITORIA WHERE CONFIGURACION = 'ENCARGADOS OPERATIVOS';")
            ' The leading row with ID 0 acts as an "all" choice, and sbObtenerChecadas adds no
            ' filter for a value of 0.
            cnx.LlenarCombo("SELECT 0 ID_SUCURSAL,'TODAS LAS SUCURSALES' NOMBRE UNION ALL SELECT ID_SUCURSAL,NOMBRE FROM SUCURSAL WHERE STATUS = 1 AND VENTA = 1;", ComboSucursal, "NOMBRE", "ID_SUCURSAL")
            cnx.LlenarCombo("SELECT 0 ID_USUARIO,'TODOS LOS ENCARGADOS' NOMBRE UNION ALL SELECT ID_USUARIO,CONCAT(NOMBRE,' ',APELLIDO) NOMBRE FROM USUARIO WHERE STATUS = 1 AND ID_USUARIO IN (" & ids & ");", ComboEncargados, "NOMBRE", "ID_USUARIO")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "sbLlenarCombos")
        End Try
    End Sub
    Private Sub sbObtenerChecadas()
        Try
            Dim dt As New DataTable
            Dim filtroSucursal As String = ""
            Dim filtroUsuario As String = ""
            gridChecador.Focus()
            ' For example, if branch 5 is chosen, " AND A.ID_SUCURSAL = 5" is appended; choosing 0
            ' leaves the filter empty.
            If ComboSucursal.SelectedValue <> 0 Then
                filtroSucursal &= " AND A.ID_SUCURSAL = " & ComboSucursal.SelectedValue
            End If
            If ComboEncargados.SelectedValue <> 0 Then
                filtroUsuario &= " AND A.ID_USUARIO = " & ComboEncargados.SelectedValue
            End If
            ' Comparing DATE(FECHAALTA) includes both end days in full. LPAD zero-pads each time
            ' part, so a time of 8:5:3 is shown as 08:05:03.
            Dim query = "SELECT A.ID_ASISTENCIAS_ENCARGADOOP,A.ID_SUCURSAL,S.NOMBRE SUCURSAL
		 ,A.ID_USUARIO,CONCAT(U.NOMBRE,' ',U.APELLIDO) `ENCARGADO OPERATIVO`
        ,DATE(A.FECHAALTA) FECHAALTA
        ,CONCAT(LPAD(HOUR(A.HORA_ENTRADA),2,'0'),':',LPAD(MINUTE(A.HORA_ENTRADA),2,'0'),':',LPAD(SECOND(A.HORA_ENTRADA),2,'0')) HORA_ENTRADA
        ,CONCAT(LPAD(HOUR(A.HORA_SALIDA),2,'0'),':',LPAD(MINUTE(A.HORA_SALIDA),2,'0'),':',LPAD(SECOND(A.HORA_SALIDA),2,'0')) HORA_SALIDA
FROM ASISTENCIAS_ENCARGADOOP A
INNER JOIN SUCURSAL S ON S.ID_SUCURSAL = A.ID_SUCURSAL
INNER JOIN USUARIO U ON U.ID_USUARIO = A.ID_USUARIO
WHERE DATE(A.FECHAALTA) BETWEEN '" & funciones.ConvertirFechaaMysql(dtFechaInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFechaFinal.Value) & "'" & filtroUsuario & filtroSucursal & " ORDER BY A.FECHAALTA;"
            dt = cnx.DataTable(query)
            gridChecador.DataSource = dt
            ' Column indexes follow the SELECT order. Columns 0, 1 and 3 are the ID columns and
            ' are hidden, while the branch name (2) and supervisor name (4) are widened.
            If gridChecador.RowCount > 0 Then
                gridChecador.Columns(0).Visible = False
                gridChecador.Columns(1).Visible = False
                gridChecador.Columns(3).Visible = False
                gridChecador.Columns(2).ReadOnly = True
                gridChecador.Columns(2).Width = 200
                gridChecador.Columns(4).ReadOnly = True
                gridChecador.Columns(4).Width = 200
                gridChecador.Columns(5).ReadOnly = True
                gridChecador.Columns(6).ReadOnly = True
                gridChecador.Columns(7).ReadOnly = True
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "sbObtenerChecadas")
        End Try
    End Sub
    Private Sub sbExcel()
        Try
            If gridChecador.RowCount > 0 Then
                ' The Contains checks let a second export run without error after these ID columns
                ' have already been removed.
                If gridChecador.Columns.Contains("ID_ASISTENCIAS_ENCARGADOOP") Then gridChecador.Columns.Remove("ID_ASISTENCIAS_ENCARGADOOP")
                If gridChecador.Columns.Contains("ID_SUCURSAL") Then gridChecador.Columns.Remove("ID_SUCURSAL")
                If gridChecador.Columns.Contains("ID_USUARIO") Then gridChecador.Columns.Remove("ID_USUARIO")
                ' The panel holds the progress bar and percentage label that GuardarExcel
                ' receives, and it stays visible only while the export runs.
                pnlExcel.Visible = True
                funciones.Centrar(pnlExcel)
                funciones.GuardarExcel(ProgressBarAreas, gridChecador, lblPorcentaje, "", True, True)
                pnlExcel.Visible = False
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "sbExcel")
        End Try
    End Sub

    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        sbObtenerChecadas()
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        sbExcel()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Close()
    End Sub
End Class
