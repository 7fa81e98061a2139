''' <summary>
''' Shows, for today, the quantities still pending delivery per destination branch and per delivery
''' time, as a grid of large buttons under column headers. fnConsultaSQL builds a MySQL script that
''' pivots delivery times into columns, and sbObtenerDatos runs it into dtDatos. It then clears both
''' panels and rebuilds every header, total label and button column by column. The shared fields
''' ETIQUETA, ETIQUETATOTAL and BOTON only point at the control most recently created. The rebuild
''' runs when the form is first shown, on every timer tick and from the TSMostrar menu item.
''' </summary>
Public Class FormSupervisionRollos
    Dim cnx As New ClassConexion
    Friend WithEvents BOTON As System.Windows.Forms.Button
    Friend ETIQUETA As System.Windows.Forms.Label
    Friend ETIQUETATOTAL As Label
    Dim Boton1(,) As String
    Dim Boton2(,) As String
    Dim Boton3(,) As String
    Dim Boton4(,) As String
    Dim Boton5(,) As String
    Dim funciones As New ClassFunciones
    Dim columna1 As Integer
    Dim columna2 As Integer
    Dim columna3 As Integer
    Dim columna4 As Integer
    Dim columna5 As Integer
    Dim colorFilaPar As Integer
    Dim colorFilaInPar As Integer
    Dim dtRollos As DataTable
    Dim dtSucursales As DataTable
    Dim dtDatos As DataTable
    Dim panloc As Point
    Dim curloc As Point

    Private Sub sbObtenerDatos()
        Try

            Dim xttl As New Decimal
            Dim y, alto As Integer
            Dim x, largo As Integer
            Dim y1, x1 As Integer
            x = 10
            y = 45
            x1 = 0
            y1 = 2
            largo = 2
            alto = 0
            xttl = 0

            ' dtDatos is replaced on every refresh. Column 0 is id_sucursal, column 1 is the
            ' branch name aliased 'ENVIADO A', and each later column is one delivery time.
            dtDatos = cnx.DataTable(fnConsultaSQL())
            pnlSucursales.HorizontalScroll.Enabled = True
            pnlSucursales.HorizontalScroll.Visible = True
            pnlSucursales.VerticalScroll.Enabled = True
            pnlSucursales.VerticalScroll.Visible = True

            ' Both panels are emptied before rebuilding, so repeated refreshes replace the grid
            ' instead of stacking new controls on the old ones.
            funciones.LiberarControles(pnlEtiquetas)
            funciones.LiberarControles(pnlSucursales)
            pnlEtiquetas.Controls.Clear()
            pnlSucursales.Controls.Clear()

            ' The loop reads column jj+1 and skips the last index, so id_sucursal is never shown.
            ' For example, with columns id, ENVIADO A, 08:00:00 and 09:00:00, jj=0 shows the
            ' names, jj=1 and jj=2 show the times, and jj=3 does nothing.
            For jj As Integer = 0 To dtDatos.Columns.Count - 1
                xttl = 0
                If jj < dtDatos.Columns.Count - 1 Then
                    ETIQUETA = New Label
                    ETIQUETA.Text = dtDatos.Columns(jj + 1).ColumnName
                    ETIQUETA.Location = New Point(x, y)

                    ETIQUETA.Height = 30
                    ETIQUETA.Width = 300
                    ETIQUETA.TextAlign = ContentAlignment.MiddleCenter
                    ETIQUETA.Font = New Font(New FontFamily("Segoe UI"), 16)
                    ETIQUETA.Font = New Font(ETIQUETA.Font, FontStyle.Bold)
                    pnlEtiquetas.Controls.Add(ETIQUETA)
                    ETIQUETA.Show()

                    ' Only time columns get a TOTAL label, placed 40 px right of the header's left
                    ' edge on the top row. For jj=1 the header sits at x=320 and the label at
                    ' x=360, y=2.
                    If jj > 0 Then
                        x1 = x + 40
                        ETIQUETATOTAL = New Label
                        ETIQUETATOTAL.Text = "TOTAL:"
                        ETIQUETATOTAL.Name = dtDatos.Columns(jj + 1).ColumnName
                        ETIQUETATOTAL.Location = New Point(x1, y1)
                        ETIQUETATOTAL.Height = 60
                        ETIQUETATOTAL.Width = 250
                        ETIQUETATOTAL.TextAlign = ContentAlignment.TopCenter
                        ETIQUETATOTAL.Font = New Font(New FontFamily("Segoe UI"), 28)
                        ETIQUETATOTAL.Font = New Font(ETIQUETATOTAL.Font, FontStyle.Bold)
                        ETIQUETATOTAL.BackColor = Color.Orange
                        pnlEtiquetas.Controls.Add(ETIQUETATOTAL)
                        ETIQUETATOTAL.Show()
                    End If

                    ' Headers advance 310 px per column, matching the button columns below.
                    x = x + 310
                    ' Each row becomes one button per column. Its position is x = 2 + 310*jj and y
                    ' = 5 + 110*ii, and its height of 111 makes adjacent rows overlap by 1 px.
                    For ii As Integer = 0 To dtDatos.Rows.Count - 1
                        BOTON = New System.Windows.Forms.Button
                        BOTON.Name = dtDatos.Rows(ii)("id_sucursal")
                        ' Empty cells, meaning branches with nothing at that time, are displayed
                        ' as "0.00".
                        BOTON.Text = IIf(dtDatos.Rows(ii)(dtDatos.Columns(jj + 1).ColumnName).ToString() = "", "0.00", dtDatos.Rows(ii)(dtDatos.Columns(jj + 1).ColumnName).ToString())
                        BOTON.Tag = dtDatos.Rows(ii)("id_sucursal")
                        ' Rows alternate in colour: row 0 is light blue, row 1 is goldenrod and so
                        ' on.
                        BOTON.BackColor = IIf((ii + 1) Mod 2 <> 0, Color.LightBlue, Color.LightGoldenrodYellow)
                        BOTON.Height = 111
                        BOTON.Width = 300
                        BOTON.Location = New Point(largo, 5 + (ii * 110))
                        BOTON.TextAlign = ContentAlignment.MiddleCenter
                        BOTON.Font = New Font(New FontFamily("Segoe UI"), 28)
                        BOTON.Font = New Font(BOTON.Font, FontStyle.Bold)
                        BOTON.Cursor = Cursors.Hand
                        pnlSucursales.Controls.Add(BOTON)
                        BOTON.Show()
                        If jj > 0 Then
                            ' The column total adds each cell's value, counting empty cells as 0.
                            xttl += (IIf(dtDatos.Rows(ii)(dtDatos.Columns(jj + 1).ColumnName).ToString() = "", 0, dtDatos.Rows(ii)(dtDatos.Columns(jj + 1).ColumnName).ToString()))
                        End If

                    Next
                    ' largo moves the next button column by the same 310 px step as the headers.
                    largo += 310
                    If jj > 0 Then
                        ' The total label is filled in only after all rows of its column have been
                        ' summed.
                        ETIQUETATOTAL.Text = "TOTAL: " & xttl
                    End If
                End If
            Next
        Catch ex As Exception
            ' Any exception stops the rebuild at that point and is logged. Controls already
            ' created stay on the panels.
            cnx.Log(ex.Message, Name, "ObtenerSucursales")
        End Try
    End Sub

    Private Function fnConsultaSQL() As String
        Dim Consulta As String = ""
        Try
            ' The script reads the configured list of delivery times and splits it into rows of
            ' the split table. It then uses GROUP_CONCAT to generate one SUM(CASE ...) expression
            ' per distinct time. The session limit is raised to 65000 so that this generated list
            ' is not cut short.
            Consulta = "SET @cadena = (SELECT valor FROM configuracionesauditoria WHERE configuracion = 'HORARIO VENTA 24H');" & vbCrLf & _
                "" & vbCrLf & _
                "CALL SPLITCADENA(@cadena,',');" & vbCrLf & _
                "" & vbCrLf & _
                "/*SE INCREMENTA EL TAMAÑO DE CARACTERES PARA CONCATENACION POR EL PIVOT*/" & vbCrLf & _
                "SET session group_concat_max_len=65000;" & vbCrLf & _
                "SET @PivotQuery = '';" & vbCrLf & _
                "SET @PivotQueryResultado = '';" & vbCrLf & _
                "" & vbCrLf & _
                "SELECT" & vbCrLf & _
                vbTab & "  GROUP_CONCAT(" & vbCrLf & _
                "        CONCAT(' SUM(CASE WHEN TIME(p.fechaentrega) = ''',cadena,''' THEN pd.cantidad END) AS ''',CASE WHEN HOUR(cadena) > 12 THEN CONCAT(LPAD(HOUR(cadena)-12,2,'0'),':',LPAD(MINUTE(cadena),2,'0'),':',LPAD(SECOND(cadena),2,'0')) ELSE cadena END ,'''')" & vbCrLf & _
                vbTab & "  ) INTO @PivotQuery" & vbCrLf & _
                vbTab & "FROM" & vbCrLf & _
                vbTab & "  (SELECT" & vbCrLf & _
                vbTab & vbTab & " cadena" & vbCrLf & _
                vbTab & "   FROM" & vbCrLf & _
                vbTab & vbTab & " split" & vbCrLf & _
                vbTab & "   GROUP BY" & vbCrLf & _
                vbTab & vbTab & " cadena) t;" & vbCrLf & _
                "" & vbCrLf & _
                "SET @PivotQueryResultado = CONCAT('" & vbCrLf & _
                StrDup(8, vbTab) & "SELECT" & vbCrLf & _
                StrDup(9, vbTab) & "s.id_sucursal, s.nombre AS ''','ENVIADO A',''', ',@PivotQuery,' ','" & vbCrLf & _
                StrDup(8, vbTab) & "FROM pedidoespecial p" & vbCrLf & _
                StrDup(8, vbTab) & "INNER JOIN pedidoespecialdetalle pd ON pd.id_pedidoespecial = p.id_pedidoespecial AND pd.id_pedidoespecialsucursal = p.id_sucursal" & vbCrLf & _
                StrDup(8, vbTab) & "INNER JOIN sucursal s ON s.id_sucursal = p.id_sucursalenviar" & vbCrLf & _
                StrDup(8, vbTab) & "INNER JOIN split sp ON TIME(sp.cadena) = TIME(p.fechaentrega)" & vbCrLf & _
                "                               WHERE s.venta = 1 AND pd.id_articulo = 598 AND p.status = 1 AND pd.status = 1 AND p.entregado = 0 AND p.surtido = 0 AND DATE(p.fechaentrega) = CURDATE()" & vbCrLf & _
                StrDup(8, vbTab) & "#WHERE s.venta = 1 AND pd.id_articulo = 598 AND p.status = 1 AND pd.status = 1 AND p.entregado = 0 AND p.surtido = 0 AND DATE(p.fechaentrega) = ''','2017-12-24','''" & vbCrLf & _
                StrDup(8, vbTab) & "GROUP BY p.id_sucursalenviar;" & vbCrLf & _
                "           ');" & vbCrLf & _
                "" & vbCrLf & _
                "#SELECT @PivotQueryResultado;" & vbCrLf & _
                "" & vbCrLf & _
                "/*SE EJECUTA LA CONSULTA @PivotQueryResultado*/" & vbCrLf & _
                "PREPARE statement FROM @PivotQueryResultado;" & vbCrLf & _
                "EXECUTE statement;" & vbCrLf & _
                "DEALLOCATE PREPARE statement;"


        Catch ex As Exception
            ' If building the string fails, the error is logged and the empty string initialised
            ' above is returned.
            cnx.Log(ex.Message, Name, "fnConsultaSQL")
        End Try
        Return Consulta
    End Function

    Private Sub ObtenerSucursales()
        Try

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "ObtenerSucursales")
        End Try
    End Sub

    Private Sub CrearBotonesVentas(ByVal fecha As String, ByVal condicion As String)
    End Sub

    Private Sub MostrarBotonesVentas(ByVal BotonIniciaList As Integer, ByVal arreglo(,) As String)
    End Sub

    Private Sub TimerActualizar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerActualizar.Tick
        ' Each tick rebuilds the whole grid, so the display follows database changes at the
        ' timer's interval.
        sbObtenerDatos()
    End Sub

    Private Sub FormSupervisionRollos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The data is loaded once before the timer starts, so the first view does not wait for a
        ' tick.
        sbObtenerDatos()
        TimerActualizar.Start()
    End Sub

    Private Sub TSMostrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMostrar.Click
        ' A manual refresh runs the same full rebuild as the timer.
        sbObtenerDatos()
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
