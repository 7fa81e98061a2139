' Builds a per-branch report of orders whose time from sale to packaging exceeds a minute
' threshold, and shows a total count and percentage for each branch. On show, the branch combo is
' filled with an extra entry of id 0 that stands for all branches. Generar calls busqueda, which
' checks the filters and runs two queries: one for the late-order details and one that counts all
' orders per branch. It then merges them into a DataTable of detail rows, each branch followed by
' labelled summary rows, and binds it to the grid. colorearFilas then finds those summary rows by
' their label text and highlights them. buscar builds the same layout with one count query and one
' reader query per branch.
Imports MySql.Data.MySqlClient
Public Class FormReporteTiemposMostrador
    'INSTANCIAS A CLASES
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' funciones supplies the MySQL date and time text, grid colouring, Excel export and the
    ''' byte-to-image conversion used below; cnx runs the queries and logs errors.
    ''' </summary>
    Dim funciones As New ClassFunciones

    Private Sub FormReporteTiemposMostrador_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'SI SE PRECIONA LA TECLA ESCAPE (ESC), SE CIERRA LA VENTANA
        If e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Close()
    End Sub

    ''' <summary>
    ''' The UNION adds a first entry with id 0, which busqueda and buscar read as "all branches";
    ''' only branches with venta = 1 are listed.
    ''' </summary>
    Private Sub FormReporteTiemposMostrador_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            'LLENAMOS EL COMBO DE SUCURSALES EN DATASOURCE
            cnx.LlenarCombo("SELECT 0 AS id_sucursal,'TODAS LAS SUCURSALES' AS nombre " &
                            "UNION SELECT id_sucursal,nombre FROM sucursal WHERE venta = 1",
                            cmbSucursal, "nombre", "id_sucursal")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "FormReporteTiemposMostrador_Shown")
        End Try
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        Try
            busqueda()
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TSGenerar_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Flow: check the filters, load the branch list, run the detail query and the per-branch count
    ''' query, then fill dt branch by branch in the order of d. The filter strings are built first
    ''' because both queries use them.
    ''' </summary>
    Private Sub busqueda()
        Try
            Dim cont2 As Integer
            Dim dr As DataRow()
            Label1.Focus()
            Dim contRow As Integer
            Dim wher1, where2, it As String
            Dim dt As New DataTable("datos")
            Dim d As New DataTable("sucursales")
            Dim d2 = New DataTable("todo")
            Dim d3 = New DataTable("todo2")
            Dim consulta As String
            it = ""
            wher1 = ""
            where2 = ""
            Dim enc As Boolean = False
            Dim cont As Integer = 0
            Dim totalMinutos As Integer
            Dim TotalMinutosSucursal As Integer = 0

            ' Only the date parts are compared, so the time of day held by the date pickers has no
            ' effect.
            If dtInicio.Value.Date > dtFin.Value.Date Then
                ShowMessage.ShowMsg("LA FECHA DE INICIO TIENE QUE SER MENOR QUE LA FINAL", ShowMsgImage.Alert)
                dtInicio.Focus()
                Exit Sub
            End If


            ' Zero-padded 24-hour text sorts the same way as the times, e.g. "09:30:00" <
            ' "14:00:00", so the text comparison orders the two times.
            If dtHoraInicio.Value.ToString("HH:mm:ss") > dtHoraFin.Value.ToString("HH:mm:ss") Then
                ShowMessage.ShowMsg("LA HORA DE INICIO TIENE QUE SER MAYOR QUE LA HORA FINAL", ShowMsgImage.Alert)
                dtHoraInicio.Focus()
                Exit Sub
            End If
            ' SelectedValue 0 is the all-branches entry. All branches means every selling branch
            ' with status = 1; a single branch is loaded by id alone, without the status filter.
            If cmbSucursal.SelectedValue = 0 Then
                d = cnx.DataTable("select id_sucursal,nombre from sucursal where venta= 1 and status = 1;")
            Else
                d = cnx.DataTable("select id_sucursal,nombre from sucursal where venta= 1 and id_sucursal = '" & cmbSucursal.SelectedValue & "';")
                where2 = "AND v.id_sucursal = " & cmbSucursal.SelectedValue
            End If

            ' The sale type is 1 when rbMostrador is checked and 2 otherwise. wher1 is reused
            ' further down as a DataTable.Select filter, which only works because both SQL strings
            ' are built before that point.
            If rbMostrador.Checked = True Then
                wher1 = " AND v.id_tipoventa = 1"
            Else
                wher1 = " AND v.id_tipoventa = 2"
            End If
            If Trim(txtMinutos.Text) = "" Then
                ShowMessage.ShowMsg("PORFAVOR, SELECCIONE LOS MINUTOS A BUSCAR", ShowMsgImage.Alert)
                txtMinutos.Focus()
                Exit Sub
            End If
            ' With the hour filter on, both the sale time and the package time must fall inside
            ' the chosen hour range.
            If ckHora.Checked = True Then
                it = " AND TIME(t.horaventa) BETWEEN '" & funciones.ConvertirHoraaMysql(dtHoraInicio.Value) & "' AND '" & funciones.ConvertirHoraaMysql(dtHoraFin.Value) & "'" &
                     " AND TIME(t.horapaquete) BETWEEN '" & funciones.ConvertirHoraaMysql(dtHoraInicio.Value) & "' AND '" & funciones.ConvertirHoraaMysql(dtHoraFin.Value) & "'"
            End If
            ' Every column is text so that summary rows can hold a label in HORAPAQUETE and a
            ' number or percentage in DIF ALTA-BOLSA.
            dt.Columns.Add("SUCURSAL", Type.GetType("System.String"))
            dt.Columns.Add("HORAVENTA", Type.GetType("System.String"))
            dt.Columns.Add("HORAPAQUETE", Type.GetType("System.String"))
            dt.Columns.Add("DIF ALTA-BOLSA", Type.GetType("System.String"))


            ' Detail query for all branches at once. Branch filtering happens later in memory,
            ' which is why id_sucursal is selected as column 0. A row is kept when the time gap in
            ' minutes is strictly above the threshold, e.g. 10:00:00 to 10:12:30 is 750 s / 60 =
            ' 12.5, which passes a threshold of 10. The displayed difference formats both values
            ' to H:i:s first, so only their time parts are subtracted.
            consulta = " SELECT s.id_sucursal,s.NOMBRE AS SUCURSAL,t.HORAVENTA,t.HORAPAQUETE,TIMEDIFF(DATE_FORMAT(t.horapaquete,'%H:%i:%s'),DATE_FORMAT(t.horaventa,'%H:%i:%s')) AS 'DIF ALTA-BOLSA' FROM venta  v " &
                "INNER JOIN sucursal s USING(id_sucursal) " &
                "INNER JOIN tiempo t ON(t.id_venta = v.id_venta AND t.id_ventasucursal = v.id_sucursal) WHERE DATE(v.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" &
                funciones.ConvertirFechaaMysql(dtFin.Value) & "' " &
                " AND v.status = 1" &
                " AND TIME_TO_SEC(TIMEDIFF(t.horapaquete,t.horaventa)) / 60 > '" & Val(Trim(txtMinutos.Text)) & "'" &
                 it & wher1 & ";"
            d2 = cnx.DataTable(consulta)


            Dim sumasucursal As String = ""


            ' Builds one counting column per branch, aliased with the branch id. For branches 3
            ' and 7 this gives "ifnull(sum(CASE v.id_sucursal WHEN 3 then 1 END),0) as
            ' '3',ifnull(... WHEN 7 ...) as '7'", and the trailing comma is trimmed below.
            For Each o As DataRow In d.Rows

                sumasucursal += "ifnull(sum(CASE v.id_sucursal WHEN " & o(0) & " then 1 END),0) as '" & o(0) & "',"

            Next
            sumasucursal = sumasucursal.TrimEnd(",")



            ' The count query applies neither the minute threshold nor the hour filter. It counts
            ' every active order of the chosen type in the date range and returns a single row,
            ' which serves as each branch's denominator.
            consulta = " SELECT " & sumasucursal & " FROM venta  v " &
             "INNER JOIN sucursal s USING(id_sucursal) " &
            "INNER JOIN tiempo t ON(t.id_venta = v.id_venta AND t.id_ventasucursal = v.id_sucursal) WHERE DATE(v.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" &
            funciones.ConvertirFechaaMysql(dtFin.Value) & "' AND v.status = 1" & wher1
            d3 = cnx.DataTable(consulta)
            For Each sucursall As DataRow In d.Rows

                ' The column named after the branch id holds that branch's total order count.
                TotalMinutosSucursal = d3.Rows(0).Item("" & sucursall(0) & "")
                wher1 = "id_sucursal = '" & sucursall(0) & "'"

                ' Selects this branch's late orders from the detail query. In d2, columns 1 to 4
                ' are name, sale time, package time and difference.
                dr = d2.Select(wher1)
                For cont2 = 0 To dr.Length - 1

                    ' dt always ends in a blank row. The first detail row is created here, and
                    ' each later step fills the last row and then appends a fresh blank one.
                    If dt.Rows.Count = 0 Then
                        dt.Rows.Add()
                    End If
                    dt.Rows(dt.Rows.Count - 1).Item("SUCURSAL") = dr(cont2)(1)
                    dt.Rows(dt.Rows.Count - 1).Item("HORAVENTA") = dr(cont2)(2)
                    dt.Rows(dt.Rows.Count - 1).Item("HORAPAQUETE") = dr(cont2)(3)
                    dt.Rows(dt.Rows.Count - 1).Item("DIF ALTA-BOLSA") = dr(cont2)(4)

                    dt.Rows.Add()
                    enc = True
                    contRow += 1
                    cont += 1
                Next
                ' Summary rows appear only for branches with at least one late order. They fill
                ' the pending blank row and then add three more rows, ending with a blank
                ' separator plus the new blank row the next branch will fill. Example: 3 late out
                ' of 40 gives "7.50 %".
                If enc = True Then
                    dt.Rows(dt.Rows.Count - 1).Item("HORAPAQUETE") = "TOTAL DE PEDIDOS:"
                    dt.Rows(dt.Rows.Count - 1).Item("DIF ALTA-BOLSA") = TotalMinutosSucursal
                    dt.Rows.Add()
                    dt.Rows(dt.Rows.Count - 1).Item("HORAPAQUETE") = "# PEDIDOS MAYORES A " & txtMinutos.Text & " MINUTOS:"
                    dt.Rows(dt.Rows.Count - 1).Item("DIF ALTA-BOLSA") = cont
                    dt.Rows.Add()
                    dt.Rows(dt.Rows.Count - 1).Item("HORAPAQUETE") = "% RELACION TIEMPO:"
                    dt.Rows(dt.Rows.Count - 1).Item("DIF ALTA-BOLSA") = Format((cont / TotalMinutosSucursal * 100), "###0.00") & " %"
                    dt.Rows.Add()
                    dt.Rows.Add()
                End If
                enc = False
                cont = 0
                ' Despite its name, totalMinutos adds up the total order counts of every branch,
                ' including branches with no late orders.
                totalMinutos += TotalMinutosSucursal

            Next
            ' contRow counts only detail rows, across all branches.
            txtRegistros.Text = contRow
            txtTotalPedidos.Text = totalMinutos


            ' When both totals are 0 the Double division gives NaN, which is shown as 0 instead.
            txtPorcentajeTotal.Text = Format(CDbl(txtRegistros.Text) / CDbl(txtTotalPedidos.Text) * 100, "###0.00")
            If txtPorcentajeTotal.Text = "NaN" Then
                txtPorcentajeTotal.Text = "0"
            End If
            gridReporte.DataSource = dt
            funciones.AlternarColoresGrid(gridReporte)
            colorearFilas()

            ' Sorting is turned off so that summary rows stay directly under their branch's
            ' details. Widths are set by index: 0 is SUCURSAL, 1 is HORAVENTA and 3 is the
            ' difference.
            If gridReporte.Rows.Count > 0 Then

                For Each columnas As DataGridViewColumn In gridReporte.Columns
                    columnas.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                Dim gr As DataGridView
                funciones.AlternarColoresGrid(gridReporte)
                gr = gridReporte


                gr.Columns(0).Width = 160
                gr.Columns(1).Width = 100
                gr.Columns(3).Width = 130

                gr = Nothing
                txtRegistros.Text = contRow
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "busqueda")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the same report one branch at a time. For each branch it counts all orders, reads the
    ''' late ones through a data reader, and writes the rows at the index held in contRow.
    ''' </summary>
    Private Sub buscar()

        Try

            Label1.Focus()
            Dim wher1, where2, it As String
            Dim dt As New DataTable("datos")
            Dim d As New DataTable("sucursales")
            Dim consulta As String
            it = ""
            wher1 = ""
            where2 = ""
            Dim VACIOS As String
            Dim totalMinutos As Integer
            Dim cont As Integer

            ' Unlike busqueda, the status = 1 filter also applies when a single branch is chosen.
            If cmbSucursal.SelectedValue = 0 Then
                d = cnx.DataTable("select id_sucursal,nombre from sucursal where venta= 1 and status = 1;")
            Else
                d = cnx.DataTable("select id_sucursal,nombre from sucursal where venta= 1 and status = 1 and id_sucursal = '" & cmbSucursal.SelectedValue & "';")
                where2 = "AND v.id_sucursal = " & cmbSucursal.SelectedValue
            End If

            If Trim(txtMinutos.Text) = "" Then
                ShowMessage.ShowMsg("PORFAVOR, SELECCIONE LOS MINUTOS A BUSCAR", ShowMsgImage.Alert)
                txtMinutos.Focus()
                Exit Sub
            End If
            If rbMostrador.Checked = True Then
                wher1 = " AND v.id_tipoventa = 1"
            Else
                wher1 = " AND v.id_tipoventa = 2"
            End If

            ' Here the full DateTime values are compared, including their time of day.
            If dtInicio.Value > dtFin.Value Then
                ShowMessage.ShowMsg("LA FECHA DE INICIO TIENE QUE SER MENOR QUE LA FINAL", ShowMsgImage.Alert)
                dtInicio.Focus()
                Exit Sub
            End If


            If dtHoraInicio.Value > dtHoraFin.Value Then
                ShowMessage.ShowMsg("LA HORA DE INICIO TIENE QUE SER MAYOR QUE LA HORA FINAL", ShowMsgImage.Alert)
                dtHoraInicio.Focus()
                Exit Sub
            End If
            If ckHora.Checked Then

                it = " AND TIME(t.horaventa) AND TIME(t.horapaquete) BETWEEN '" & funciones.ConvertirHoraaMysql(dtHoraInicio.Value) & "' AND '" & funciones.ConvertirHoraaMysql(dtHoraFin.Value) & "'"

            End If

            dt.Columns.Add("SUCURSAL", Type.GetType("System.String"))
            dt.Columns.Add("HORAVENTA", Type.GetType("System.String"))
            dt.Columns.Add("HORAPAQUETE", Type.GetType("System.String"))
            dt.Columns.Add("DIF ALTA-BOLSA", Type.GetType("System.String"))
            Dim contRow As Integer
            Dim rd As MySqlDataReader
            contRow = 0
            Dim totalRegistros As Integer = 0
            For Each sucursal As DataRow In d.Rows
                ' This count of all active orders of the chosen type for the branch becomes the
                ' denominator, kept as text in VACIOS and converted with CDbl for the percentage.
                consulta = (" SELECT count(*) FROM venta  v " &
            "INNER JOIN sucursal s USING(id_sucursal) " &
            "INNER JOIN tiempo t ON(t.id_venta = v.id_venta AND t.id_ventasucursal = v.id_sucursal) WHERE DATE(v.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" &
            funciones.ConvertirFechaaMysql(dtFin.Value) & "' AND v.status = 1 AND v.id_sucursal =" & sucursal(0) & "" & wher1)


                VACIOS = cnx.DevolverCAMPO(Me.Name, consulta)

                consulta = " SELECT s.NOMBRE AS SUCURSAL,t.HORAVENTA,t.HORAPAQUETE,TIMEDIFF(DATE_FORMAT(t.horapaquete,'%H:%i:%s'),DATE_FORMAT(t.horaventa,'%H:%i:%s')) AS 'DIF ALTA-BOLSA' FROM venta  v " &
            "INNER JOIN sucursal s USING(id_sucursal) " &
            "INNER JOIN tiempo t ON(t.id_venta = v.id_venta AND t.id_ventasucursal = v.id_sucursal) WHERE DATE(v.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" &
            funciones.ConvertirFechaaMysql(dtFin.Value) & "' AND v.id_sucursal = '" & sucursal(0) & " ' AND v.status = 1" &
             " AND TIME_TO_SEC(TIMEDIFF(t.horapaquete,t.horaventa)) / 60 > '" & Val(Trim(txtMinutos.Text)) & "'" &
             it & wher1 & ";"
                cont = 0

                rd = cnx.consulta(consulta)
                If rd.HasRows Then

                    While rd.Read = True

                        ' A row is added only when contRow has reached the end of dt, so contRow
                        ' is always the index of the next row to fill.
                        If dt.Rows.Count <= contRow Then
                            dt.Rows.Add()

                        End If
                        dt.Rows(contRow)("SUCURSAL") = rd.GetValue(0)
                        dt.Rows(contRow)("HORAVENTA") = rd.GetValue(1)
                        dt.Rows(contRow)("HORAPAQUETE") = rd.GetValue(2)
                        dt.Rows(contRow)("DIF ALTA-BOLSA") = rd.GetValue(3)
                        totalRegistros += 1
                        cont += 1
                        contRow += 1
                    End While
                    dt.Rows.Add()
                    dt.Rows(dt.Rows.Count - 1).Item("HORAPAQUETE") = "TOTAL DE PEDIDOS:"
                    dt.Rows(dt.Rows.Count - 1).Item("DIF ALTA-BOLSA") = VACIOS


                    dt.Rows.Add()
                    dt.Rows(dt.Rows.Count - 1).Item("HORAPAQUETE") = "# PEDIDOS MAYORES A " & txtMinutos.Text & " MINUTOS:"
                    dt.Rows(dt.Rows.Count - 1).Item("DIF ALTA-BOLSA") = cont

                    dt.Rows.Add()
                    dt.Rows(dt.Rows.Count - 1).Item("HORAPAQUETE") = "% RELACION TIEMPO:"

                    dt.Rows(dt.Rows.Count - 1).Item("DIF ALTA-BOLSA") = Format(cont / CDbl(VACIOS) * 100, "###0.00") & " %"
                    dt.Rows.Add()
                    ' Four rows were added just above (three summary rows and one blank), so
                    ' adding 4 keeps contRow equal to dt.Rows.Count.
                    contRow += 4
                    totalMinutos += VACIOS
                    cont = 0
                End If
                ' The reader is closed and the connection released before the next branch's
                ' queries run.
                rd.Close()

                cnx.Desconectar()
                ' This runs after each branch, so the grid and the totals are refreshed step by
                ' step and hold the full figures only after the last branch.
                gridReporte.DataSource = dt
                txtRegistros.Text = totalRegistros
                txtTotalPedidos.Text = totalMinutos
                txtPorcentajeTotal.Text = Format(CDbl(txtRegistros.Text) / CDbl(txtTotalPedidos.Text) * 100, "###0.00")

                If dt.Rows.Count > 0 Then

                    For Each columnas As DataGridViewColumn In gridReporte.Columns
                        columnas.SortMode = DataGridViewColumnSortMode.NotSortable
                    Next
                    Dim gr As DataGridView
                    funciones.AlternarColoresGrid(gridReporte)
                    gr = gridReporte


                    gr.Columns(0).Width = 160
                    gr.Columns(1).Width = 100
                    gr.Columns(3).Width = 130

                    gr = Nothing
                    txtRegistros.Text = totalRegistros
                End If
            Next
            colorearFilas()
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TSGenerar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Summary rows are recognised only by their label text in HORAPAQUETE. Blank separator rows
    ''' hold DBNull and are skipped.
    ''' </summary>
    Private Sub colorearFilas()

        Try

            For Each row As DataGridViewRow In gridReporte.Rows
                If Not row.Cells("HORAPAQUETE").Value Is DBNull.Value Then
                    If row.Cells("HORAPAQUETE").Value = "% RELACION TIEMPO:" Then
                        row.DefaultCellStyle.BackColor = Color.Green
                        row.DefaultCellStyle.ForeColor = Color.White
                        row.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    End If
                    If row.Cells("HORAPAQUETE").Value = "TOTAL DE PEDIDOS:" Then
                        row.DefaultCellStyle.BackColor = Color.Green
                        row.DefaultCellStyle.ForeColor = Color.White
                        row.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    End If
                    ' The label includes txtMinutos.Text, so it matches only if the box still
                    ' holds the value used when the rows were built.
                    If row.Cells("HORAPAQUETE").Value = "# PEDIDOS MAYORES A " & txtMinutos.Text & " MINUTOS:" Then
                        row.DefaultCellStyle.BackColor = Color.Green
                        row.DefaultCellStyle.ForeColor = Color.White
                        row.DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    End If
                End If
            Next
            lblMinutos.Text = "# DE PEDIDOS MAYORES A " & txtMinutos.Text & " MINUTOS"
        Catch ex As Exception
            cnx.Log(ex.Message, Menu.Name, "colorearfilas")
        End Try
    End Sub

    Private Sub ckHora_CheckedChanged(sender As Object, e As EventArgs) Handles ckHora.CheckedChanged
        Try
            ' The hour pickers are usable only while the hour filter is on.
            dtHoraInicio.Enabled = ckHora.Checked
            dtHoraFin.Enabled = ckHora.Checked
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "ckHora_CheckedChanged")
        End Try
    End Sub

    Private Sub txtMinutos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMinutos.KeyPress
        Try
            ' Only digits and backspace (Chr(8)) get through; any other typed key is replaced
            ' before it reaches the box.
            If InStr(1, "0123456789" & Chr(8), e.KeyChar) = 0 Then
                e.KeyChar = ""
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "txtMinutos_KeyPress")
        End Try
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        Try
            'SI HAY DATOS EN EL GRID
            If gridReporte.Rows.Count > 0 Then funciones.GuardarExcel(ProgressBarAreas, gridReporte, lblPorcentaje, "", True, True)
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "TSExcel_Click")
        End Try
    End Sub

    Private Sub FormReporteTiemposMostrador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' =========================== MOSTRAR LOGO ======================================
        Dim dtlg As New DataTable
        ' Each row with status = 1 overwrites imglogo, so the last row returned sets the logo.
        dtlg = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each rowsl In dtlg.Rows
            imglogo = funciones.Bytes_Imagen(rowsl(0))
        Next
        PictureBox1.BackgroundImage = imglogo
    End Sub
End Class
