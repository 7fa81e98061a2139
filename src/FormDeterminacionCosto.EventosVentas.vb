Imports MySql.Data.MySqlClient 'LLAMAMOS LA LIBRERIA MYSQL

Partial Public Class FormDeterminacionCosto
    Inherits System.Windows.Forms.Form

    Friend WithEvents TSSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAreas As System.Windows.Forms.ProgressBar

    Private Sub TSSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Export only when the grid has rows.
        If Me.DataGridCosto.Rows.Count > 0 Then
            funciones.GuardarExcel(ProgressBarAreas, DataGridCosto, lblPorcentaje, "", True, True)
        End If


    End Sub

    ''' <summary>
    ''' Each time the window is shown, the grid is emptied and both date pickers are capped at
    ''' fechaHora's date, so no range can end after it.
    ''' </summary>
    Private Sub FormDeterminacionCosto_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Limpiar()
        Me.DateInicio.MaxDate = fechaHora.Date
        Me.DateFin.MaxDate = fechaHora.Date
    End Sub

    Private Sub Limpiar()
        ' Rows.Clear works here because the grid is filled with Rows.Add. On a grid bound to a
        ' data source it would throw.
        Me.DataGridCosto.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Adds one VENTAS DEL PERIODO line tagged 5. It holds the summed importereal of active sales
    ''' and payment lines whose creation date falls between fecha1 and fecha2 inclusive. Sales of
    ''' the first active courtesy type are left out. If no such type exists, the subquery is NULL,
    ''' the &lt;&gt; test is never true and the total comes out 0.
    ''' </summary>
    Private Sub ventas(ByVal fecha1 As String, ByVal fecha2 As String)
        Dim dato As MySqlDataReader
        Dim fecha1prod As String = ""
        Dim fecha2prod As String = ""
        Dim idprod As String = ""

        Dim id As String = 0

        Try

            ' The dates are escaped because they are joined into the quoted SQL text.
            fecha1prod = MySqlHelper.EscapeString(fecha1 & "")
            fecha2prod = MySqlHelper.EscapeString(fecha2 & "")

            If Me.ChKIva.Checked Then
                ' With ChKIva checked the sum is divided by 1.10, so 1,100.00 shows as 1,000.00.
                ' TRUNCATE cuts to 2 decimals without rounding, so 1,000.009 gives 1,000.00.
                ' IFNULL turns an empty range into 0.
                dato = cnx.consulta("select truncate(ifnull((SELECT (sum(vd.importereal)/1.10) FROM venta v " &
                                 " inner join ventadetallepago vd on (vd.id_venta = v.id_venta and vd.id_ventasucursal=v.id_sucursal) " &
                                 " where v.status=1 and vd.status=1 and date(v.fechaalta) " &
                                 " between date('" & fecha1prod & "') and date('" & fecha2prod & "') " &
                                 " and v.id_tipoventa <> (select id_tipoventa from tipoventa where status=1 and cortesia=1 limit 0,1)),0),2) as VENTASTOTALES;")

                ' The outer SELECT has no FROM, so it yields exactly one row and the loop runs
                ' once. The Else line is not reached by this query.
                If dato.HasRows Then

                    While dato.Read


                        ' Tag 5 keeps this line out of InventarioFinal's sum, which adds only rows
                        ' tagged 3. A value of 1234.5 shows as $1,234.50.
                        Me.DataGridCosto.Rows.Add("VENTAS DEL PERIODO", "", Format((dato.GetValue(0)), "$#,#0.00"), 5)

                    End While
                Else
                    Me.DataGridCosto.Rows.Add("VENTAS DEL PERIODO", "", 0.0, 5)
                End If
            Else
                ' Same query without the 1.10 division. importereal is summed as stored and cut to
                ' two decimals.
                dato = cnx.consulta("select truncate(ifnull((SELECT (sum(vd.importereal)) FROM venta v " &
                                   " inner join ventadetallepago vd on (vd.id_venta = v.id_venta and vd.id_ventasucursal=v.id_sucursal) " &
                                   " where v.status=1 and vd.status=1 and date(v.fechaalta) " &
                                   " between date('" & fecha1prod & "') and date('" & fecha2prod & "') " &
                                   " and v.id_tipoventa <> (select id_tipoventa from tipoventa where status=1 and cortesia=1 limit 0,1)),0),2) as VENTASTOTALES;")

                If dato.HasRows Then

                    While dato.Read


                        Me.DataGridCosto.Rows.Add("VENTAS DEL PERIODO", "", Format((dato.GetValue(0)), "$#,#0.00"), 5)

                    End While
                Else
                    Me.DataGridCosto.Rows.Add("VENTAS DEL PERIODO", "", 0.0, 5)
                End If
            End If

            dato.Close()
            cnx.Desconectar()

        Catch ex As Exception
            ' A failure during the query is logged under ventas() and leaves no sales line in the
            ' grid.
            cnx.Log(ex.Message, Me.Name, "ventas()")
        End Try
    End Sub

    Private Sub TSGenerar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSGenerar.Click

        Try

            formulario = Me

            ' The form is disabled before the wait worker starts.
            Me.Enabled = False

            ' RunWorkerAsync throws InvalidOperationException when the worker is still busy. That
            ' lands in the Catch below, which logs it and removes the splash.
            FormPrincipal.bgwEspera.RunWorkerAsync()

            ' DeterminarCosto runs on the UI thread. The splash is removed only after it returns.
            DeterminarCosto()

            funciones.quitarSplashEspera()


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGenerar_Click")
            funciones.quitarSplashEspera()
        Finally
            ' Runs after both success and failure.
            cnx.FlushMemory()

        End Try
    End Sub

    Private Sub FormDeterminacionCosto_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                ' F1 only acts when the button is enabled and visible, so the shortcut can't
                ' trigger a hidden or disabled generate.
                If TSGenerar.Enabled = True And TSGenerar.Visible = True Then
                    TSGenerar.PerformClick()
                End If
            Case Keys.Escape
                ' Escape closes the form through the same path as the Salir button.
                TSSalir.PerformClick()
        End Select
    End Sub

    Private Sub FormDeterminacionCosto_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim tabla As DataTable = New DataTable

        ' The loop below reads only the img column, by position.
        tabla = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' If several images are active, the last one read wins. If none are, imglogo keeps its
        ' previous value.
        For Each item In tabla.Rows
            imglogo = funciones.Bytes_Imagen(item(0))
        Next

        Me.PictureBox2.Image = imglogo
    End Sub

End Class
