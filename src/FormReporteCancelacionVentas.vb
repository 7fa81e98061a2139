' Lists sales with status 0 within a date range, optionally narrowed by branch and sale type. On
' load, the form shows the logo from the image table and fills both filter combos, each with a
' leading "show all" entry whose id is 0. The generate button runs LlenarGrid, which builds the
' SQL, binds the result to the grid and alternates row colours. Changing either date clears the
' grid, and the Excel button exports whatever the grid holds.
Imports MySql.Data.MySqlClient
Public Class FormReporteCancelacionVentas
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub FormReporteCancelacionVentas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim tablaimg As New DataTable

        tablaimg = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' If several images have status 1, the last row wins; with none, imglogo keeps its earlier
        ' value.
        For Each dr In tablaimg.Rows
            ModuloVariablesGlobales.imglogo = funciones.Bytes_Imagen(dr(0))

        Next
        Me.PictureBox2.Image = ModuloVariablesGlobales.imglogo

        ' The union puts id 0 "MOSTRAR TODAS" at the top, and LlenarGrid reads 0 as no filter.
        cnx.LlenarCombo("select 0 as id_sucursal,'MOSTRAR TODAS' as nombre union select id_sucursal,nombre from sucursal where venta=1 and status=1;", cmbSucursal, "nombre", "id_sucursal")
        cnx.LlenarCombo("select 0 as id_tipoventa,'MOSTRAR TODAS' as nombre union select id_tipoventa,tipo from tipoventa where status > 0;", cmbTipoventa, "nombre", "id_tipoventa")
    End Sub

    Private Sub LlenarGrid(Optional PorDinero As Boolean = False)
        Dim fechaInicio As Date
        Dim fechafinal As Date
        Dim consulta As String
        Dim select_sucursal As String
        Dim select_tipoventa As String



        ' The start date is cut to midnight while the end keeps its time, so the check compares
        ' against the end's date. A start of the 5th and an end of the 5th at 14:30 give 5th >
        ' 5th, which is false, so same-day reports pass.
        fechaInicio = DateInicio.Value.Date
        fechafinal = DateFin.Value

        If fechaInicio > fechafinal.Date Then
            ShowMessage.ShowMsg("Las fecha de Inicio no puede ser mayor a la de Fin. Favor de verificar")
            Exit Sub
        End If

        ' A real id adds an AND clause with the id converted to Long.
        If cmbSucursal.SelectedValue = 0 Then
            select_sucursal = ""
        Else
            select_sucursal = " AND V.ID_SUCURSAL = " & CLng(cmbSucursal.SelectedValue)
        End If

        If cmbTipoventa.SelectedValue = 0 Then
            select_tipoventa = ""
        Else
            select_tipoventa = " AND T.ID_TIPOVENTA = " & CLng(cmbTipoventa.SelectedValue)
        End If

        ' GROUP BY yields one row per sale. group_concat joins each detail as "quantity name", and
        ' coalesce prefers the promotion name over the article name. Both bounds are compared by
        ' date only and are inclusive.
        consulta = "SELECT V.id_venta AS FOLIO, group_concat(VD.CANTIDAD,' ',coalesce(P.NOMBRE, A.NOMBRE)) AS ARTICULO," +
            "V.ACTUALIZACION,T.TIPO, S.NOMBRE,V.OBSERVACION" &
           " FROM	VENTA V" &
           " INNER JOIN ventadetalle VD ON V.ID_VENTA = VD.ID_VENTA AND VD.ID_VENTASUCURSAL = V.ID_SUCURSAL" &
           " INNER JOIN articulo A ON A.ID_ARTICULO = VD.ID_ARTICULO" &
           " INNER JOIN tipoventa T ON T.ID_TIPOVENTA = V.ID_TIPOVENTA" &
           " INNER JOIN sucursal S ON S.ID_SUCURSAL = V.ID_SUCURSAL" &
           " LEFT JOIN promocion P ON P.ID_PROMOCION = VD.ID_PROMOCION " &
           "WHERE date(V.FECHAALTA) BETWEEN '" & funciones.ConvertirFechaaMysql(DateInicio.Value) & "' AND" &
           "'" & funciones.ConvertirFechaaMysql(DateFin.Value) & "' " &
           "AND V.STATUS = 0 " & select_tipoventa & select_sucursal &
           " GROUP By V.ID_VENTA ORDER BY V.ID_SUCURSAL, VD.ID_VENTASUCURSAL"
        ' On failure the message is shown and the connection is closed, so errors do not reach the
        ' caller's log.
        Try
            dgv_cancelacion.DataSource = cnx.DataTable(consulta)
            funciones.AlternarColoresGrid(dgv_cancelacion)
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
            cnx.Desconectar()
        End Try
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        funciones.GuardarExcel(ProgressBarAreas, dgv_cancelacion, lblPorcentaje, "", True, True)
    End Sub

    Private Sub DateInicio_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateInicio.ValueChanged
        ' Clears the old results so they are not shown against a different start date.
        funciones.limpiarGrid(dgv_cancelacion)
    End Sub

    Private Sub DateFin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateFin.ValueChanged
        funciones.limpiarGrid(dgv_cancelacion)
    End Sub

    Private Sub TSGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGenerar.Click
        Try
            LlenarGrid()
        Catch ex As Exception
            ' Only exceptions that escape LlenarGrid are logged here, without being shown to the
            ' user.
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
        End Try

    End Sub

    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
    End Sub

    Private Sub FormReporteCancelacionVentas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape closes the form through the same handler as the exit button.
            TSSalir_Click(sender, e)
        End If
    End Sub
End Class
