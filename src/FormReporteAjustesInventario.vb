''' <summary>
''' Lists the inventory movement detail lines of one area and one day, limited to movement types 14
''' and 17 and optionally to one user, and shows them in a grid that can then be printed as a
''' Crystal Report. The Shown handler fills the area and user combos. The toolbar buttons run the
''' search and the print, and each reads the current combo and date values. The search must run
''' first because printing is refused while the grid is empty. Printing then re-runs the same query
''' on its own instead of reusing the grid's rows.
''' </summary>
Public Class FormReporteAjustesInventario
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub sbBuscar()
        Try
            Dim fecha As String = ""
            Dim dt As New DataTable()

            Dim usuario As String = ""
            If cmbUsuario.SelectedValue = 0 Then
                usuario = ""
            Else
                usuario = " AND i.ID_USUARIO = " & cmbUsuario.SelectedValue
            End If

            dt.Rows.Clear()

            ' The date goes into the query as text and is compared with DATE(i.FECHAALTA), so
            ' every movement on that calendar day matches whatever its time.
            fecha = funciones.ConvertirFechaaMysql(dtpFecha.Value)

            ' The join on both movement id and branch gives one row per detail line. HORA comes
            ' from the header's FECHAALTA, so every line of one movement shows the same time.
            dt = cnx.DataTable("SELECT imd.ID_ARTICULO, a.NOMBRE ARTICULO, imd.CANTIDAD, t.TIPO, " & _
                               "DATE_FORMAT(i.FECHAALTA,'%H:%i:%S') HORA, CONCAT(u.NOMBRE,' ',u.APELLIDO) USUARIO" & vbCrLf & _
                               "FROM inventariomovimiento i" & vbCrLf & _
                               "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbCrLf & _
                               "INNER JOIN articulo a ON a.ID_ARTICULO = imd.ID_ARTICULO" & vbCrLf & _
                               "INNER JOIN usuario u ON u.ID_USUARIO = i.ID_USUARIO" & vbCrLf & _
                               "INNER JOIN tipomovimientoinventario t ON t.ID_TIPOMOVIMIENTOINVENTARIO = i.ID_TIPOMOVIMIENTOINVENTARIO" & vbCrLf & _
                               "WHERE i.STATUS = 1 AND i.ID_SUCURSAL = " & cmbArea.SelectedValue & " AND DATE(i.FECHAALTA) = '" & fecha & "' AND i.ID_TIPOMOVIMIENTOINVENTARIO IN (14,17)" & usuario & vbCrLf & _
                               "ORDER BY a.NOMBRE;")

            grdAjustes.DataSource = dt

            ' The colours are reapplied after every rebind because the grid now holds a new set of
            ' rows.
            funciones.AlternarColoresGrid(grdAjustes)

        Catch ex As Exception
            ' On failure the error is logged and the grid is emptied, so no earlier results stay
            ' on screen.
            grdAjustes.DataSource = Nothing
            cnx.Log(ex.ToString, Me.Name, "sbBuscar")
        End Try
    End Sub

    Private Sub sbImprimir()
        Try
            ' An empty grid stops the print. The printed data still comes from a fresh query, so
            ' it can differ from the grid if the date or combos changed after the search.
            If Not grdAjustes.RowCount <> 0 Then
                Return
            End If

            Dim fecha As String = ""
            Dim dt As New DataTable
            dt.TableName = "DTReporteAjustes"

            Dim usuario As String = ""
            If cmbUsuario.SelectedValue = 0 Then
                usuario = ""
            Else
                usuario = " AND i.ID_USUARIO = " & cmbUsuario.SelectedValue
            End If

            fecha = funciones.ConvertirFechaaMysql(dtpFecha.Value)
            dt.Rows.Clear()

            ' This is the same query as in sbBuscar, and a change to one must be copied to the
            ' other or the report will stop matching the grid.
            dt = cnx.DataTable("SELECT imd.ID_ARTICULO, a.NOMBRE ARTICULO, imd.CANTIDAD, t.TIPO, " & _
                               "DATE_FORMAT(i.FECHAALTA,'%H:%i:%S') HORA, CONCAT(u.NOMBRE,' ',u.APELLIDO) USUARIO" & vbCrLf & _
                               "FROM inventariomovimiento i" & vbCrLf & _
                               "INNER JOIN inventariomovimientodetalle imd ON imd.ID_INVENTARIOMOVIMIENTO = i.ID_INVENTARIOMOVIMIENTO AND imd.ID_SUCURSAL = i.ID_SUCURSAL" & vbCrLf & _
                               "INNER JOIN articulo a ON a.ID_ARTICULO = imd.ID_ARTICULO" & vbCrLf & _
                               "INNER JOIN usuario u ON u.ID_USUARIO = i.ID_USUARIO" & vbCrLf & _
                               "INNER JOIN tipomovimientoinventario t ON t.ID_TIPOMOVIMIENTOINVENTARIO = i.ID_TIPOMOVIMIENTOINVENTARIO" & vbCrLf & _
                               "WHERE i.STATUS = 1 AND i.ID_SUCURSAL = " & cmbArea.SelectedValue & " AND DATE(i.FECHAALTA) = '" & fecha & "' AND i.ID_TIPOMOVIMIENTOINVENTARIO IN (14,17)" & usuario & vbCrLf & _
                               "ORDER BY a.NOMBRE;")

            Dim rp As New CRReporteAjustesInventario
            rp.Refresh()
            rp.SetDataSource(dt)
            ' The report must contain text objects named txtFecha and txtArea. If either is
            ' missing, the lookup throws and the catch below only logs the error.
            CType(rp.ReportDefinition.ReportObjects("txtFecha"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = dtpFecha.Value.ToShortDateString
            CType(rp.ReportDefinition.ReportObjects("txtArea"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = cmbArea.Text

            FormReporte.CrystalReportViewer1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
            FormReporte.CrystalReportViewer1.ReportSource = rp
            ' ShowDialog blocks until the viewer closes. Only then is the source detached and the
            ' report closed and disposed, so the viewer never holds a disposed document.
            FormReporte.ShowDialog()
            FormReporte.CrystalReportViewer1.ReportSource = Nothing
            rp.Close()
            rp.Dispose()

        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "sbImprimir")
        End Try
    End Sub

    Private Sub FormReporteAjustesInventario_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' UNION ALL joins active areas that are neither administrative nor sales with active
            ' sales areas. The combo lists the first group before the second.
            cnx.LlenarCombo("SELECT ID_SUCURSAL, NOMBRE " & _
                            "FROM SUCURSAL " & _
                            "WHERE STATUS = 1 AND ADMINISTRATIVO = 0 AND VENTA = 0 " & _
                            "UNION ALL " & _
                            "SELECT ID_SUCURSAL, NOMBRE " & _
                            "FROM SUCURSAL " & _
                            "WHERE STATUS = 1 AND VENTA = 1;", cmbArea, "NOMBRE", "ID_SUCURSAL")

            ' The leading row with id 0 is the "all users" choice that the search and print check
            ' for. The other rows come from a fixed list of user ids.
            cnx.LlenarCombo("SELECT 0 ID_USUARIO,'TODOS' NOMBRE " & _
                            "UNION ALL " & _
                            "SELECT ID_USUARIO, CONCAT(NOMBRE, ' ', APELLIDO) NOMBRE " & _
                            "FROM USUARIO " & _
                            "WHERE ID_USUARIO IN (5,2472,2073) AND STATUS = 1;", cmbUsuario, "NOMBRE", "ID_USUARIO")

        Catch ex As Exception
            cnx.Log(ex.ToString(), Me.Name, "FormReporteAjustesInventario_Shown")
        End Try
    End Sub

    ''' <summary>
    ''' sbBuscar catches its own errors, so this handler only logs what escapes that catch.
    ''' </summary>
    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        Try
            sbBuscar()
        Catch ex As Exception
            cnx.Log(ex.ToString(), Me.Name, "TSBuscar_Click")
        End Try
    End Sub

    Private Sub TSImpresion_Click(sender As Object, e As EventArgs) Handles TSImpresion.Click
        Try
            sbImprimir()
        Catch ex As Exception
            cnx.Log(ex.ToString(), Me.Name, "TSImpresion_Click")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

End Class
