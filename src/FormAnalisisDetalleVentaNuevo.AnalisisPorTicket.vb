' Builds a per-ticket sales breakdown for the branch and date range chosen on the form and shows
' it in DataGridporTicket. IniciarAnalisisporTicket resets the form-level running sums, rebuilds
' AnalisisTableTicket, and reads the query from DevolverConsulta row by row, turning null amounts
' into zero. It then adds up the table's columns into a "TOTALES:" row, binds the table to the
' grid and calls colorearceldas. colorearceldas must run after binding, because it reads the
' grid's rows rather than the table's.
Imports WindowsApplication1.ClassFunciones
Imports WindowsApplication1.ClassConexion

Imports MySql.Data.MySqlClient
Partial Public Class FormAnalisisDetalleVentaNuevo
    Inherits System.Windows.Forms.Form

    Private Sub IniciarAnalisisporTicket()
        Dim sqlConsulta As String = ""

        ' The sums are form-level fields, so they are zeroed on every run; without this, a second
        ' analysis would add onto the previous totals.
        dMostradorSuma = 0
        dMostradorTarjetaSuma = 0
        dTelefonoSuma = 0
        dTelefonoTarjetaSuma = 0
        dTelefonoSumaAPP = 0
        dConsumoSuma = 0
        dConsumoTarjetaSuma = 0
        dTodoPagadoSuma = 0
        dTodoPagadoTarjetaSuma = 0
        dCortesiaSuma = 0
        dTelefonoAPPTarjetaSuma = 0
        dTelefonoAPPTarjetaComisionSuma = 0
        ' The table is rebuilt before any rows are added, because both the per-ticket rows and the
        ' totals row are added to it by position.
        CrearDataTableAnalisisTicket()
        IDSucursal = ComboSucursal.SelectedValue
        ' FechaA and FechaAFin are converted for MySQL, and the same values are also used in the
        ' audit entry and the label text.
        FechaA = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
        FechaAFin = funciones.ConvertirFechaaMysql(DateTimeFechaFin.Text)
        Sucursal = ComboSucursal.Text
        DataGridporTicket.Visible = True
        DataGridAnalisisVenta.Visible = False

        Try

            cnx.auditoriaSystem(Name, "ADMINISTRATIVO", "ANALISIS DETALLE VENTA DE " & Sucursal & " de la Fecha: " & FechaA & " a la fecha: " & FechaAFin)

            sqlConsulta = DevolverConsulta()

            ' An empty query string skips the reader entirely and only sets the label text, but
            ' the totals row is still added below.
            If sqlConsulta.Length > 0 Then
                Dim rs As MySqlDataReader = cnx.consulta(sqlConsulta)
                If rs.HasRows Then
                    lblCorte.Text = " Información por Ticket de: " & Sucursal & " de la Fecha: '" & FechaA & "' a la fecha: '" & FechaAFin & "'"
                    Do While rs.Read()
                        Dim dMostrador As Decimal
                        Dim dMostradorTarjeta As Decimal
                        ' This local has the same name as the form-level dTelefonoSuma field, so
                        ' inside the loop it hides the field and holds only the current ticket's
                        ' phone amount.
                        Dim dTelefonoSuma As Decimal
                        Dim dTelefonoTarjetan As Decimal
                        Dim dTelefonoAPP As Decimal
                        Dim dConsumo As Decimal
                        Dim dConsumoTarjeta As Decimal
                        Dim dTodoPagado As Decimal
                        Dim dTodoPagadoTarjeta As Decimal
                        Dim dCortesia As Decimal
                        Dim telefonoATPtarjeta As Decimal
                        Dim telefonoATPtarjetacomision As Decimal
                        ' Each nullable amount column becomes 0 when it is DBNull, so the later
                        ' column sums always add Decimals; a ticket with no counter sale adds 0 to
                        ' MOSTRADOR.
                        If rs.GetValue(1) Is DBNull.Value Then
                            dMostrador = 0
                        Else
                            dMostrador = CDec(rs.GetValue(1))
                        End If

                        If rs.GetValue(2) Is DBNull.Value Then
                            dMostradorTarjeta = 0
                        Else
                            dMostradorTarjeta = CDec(rs.GetValue(2))
                        End If

                        If rs.GetValue(3) Is DBNull.Value Then
                            dTelefonoSuma = 0
                        Else
                            dTelefonoSuma = CDec(rs.GetValue(3))
                        End If

                        If rs.GetValue(4) Is DBNull.Value Then
                            dTelefonoTarjetan = 0
                        Else
                            dTelefonoTarjetan = CDec(rs.GetValue(4))
                        End If


                        If rs.GetValue(5) Is DBNull.Value Then
                            dTelefonoAPP = 0
                        Else
                            dTelefonoAPP = CDec(rs.GetValue(5))
                        End If

                        If rs.GetValue(6) Is DBNull.Value Then
                            telefonoATPtarjeta = 0
                        Else
                            telefonoATPtarjeta = CDec(rs.GetValue(6))
                        End If


                        If rs.GetValue(7) Is DBNull.Value Then
                            telefonoATPtarjetacomision = 0
                        Else
                            telefonoATPtarjetacomision = CDec(rs.GetValue(7))
                        End If

                        If rs.GetValue(8) Is DBNull.Value Then
                            dConsumo = 0
                        Else
                            dConsumo = CDec(rs.GetValue(8))
                        End If

                        If rs.GetValue(9) Is DBNull.Value Then
                            dConsumoTarjeta = 0
                        Else
                            dConsumoTarjeta = CDec(rs.GetValue(9))
                        End If


                        If rs.GetValue(10) Is DBNull.Value Then
                            dTodoPagado = 0
                        Else
                            dTodoPagado = CDec(rs.GetValue(10))
                        End If

                        If rs.GetValue(11) Is DBNull.Value Then
                            dTodoPagadoTarjeta = 0
                        Else
                            dTodoPagadoTarjeta = CDec(rs.GetValue(11))
                        End If

                        If rs.GetValue(12) Is DBNull.Value Then
                            dCortesia = 0
                        Else
                            dCortesia = CDec(rs.GetValue(12))
                        End If


                        ' Values are placed by position, so their order must match the column
                        ' order of AnalisisTableTicket. The final value is reader column 13 (ESTADO)
                        ' taken as read, without the DBNull-to-zero step, so it can hold DBNull.
                        AnalisisTableTicket.Rows.Add(rs.GetValue(0), dMostrador, dMostradorTarjeta, dTelefonoSuma, dTelefonoTarjetan, dTelefonoAPP, telefonoATPtarjeta, telefonoATPtarjetacomision, dConsumo, dConsumoTarjeta, dTodoPagado, dTodoPagadoTarjeta, dCortesia, rs.GetValue(13))
                    Loop

                End If

                ' The reader is closed before disconnecting, and only after the loop has consumed
                ' every row.
                rs.Close()
                cnx.Desconectar()
            Else
                lblCorte.Text = "No se ha realizado el corte de " & ComboSucursal.Text & " del dia " & funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
            End If
            ' The sums read cells by column name, so these names must match the ones
            ' CrearDataTableAnalisisTicket gives the columns. Here dTelefonoSuma refers to the
            ' form-level field again, because the loop's local is out of scope.
            For Each venta As Object In AnalisisTableTicket.Rows
                dMostradorSuma = dMostradorSuma + (venta.Item("MOSTRADOR"))
                dMostradorTarjetaSuma = dMostradorTarjetaSuma + (venta.Item("MOSTRADORTARJETA"))
                dTelefonoSuma = dTelefonoSuma + (venta.Item("TELEFONO"))
                dTelefonoTarjetaSuma = dTelefonoTarjetaSuma + (venta.Item("TELEFONOTARJETA"))
                dTelefonoSumaAPP = dTelefonoSumaAPP + (venta.Item("TELEFONOAPP"))
                dConsumoSuma = dConsumoSuma + (venta.Item("CONSUMO"))
                dConsumoTarjetaSuma = dConsumoTarjetaSuma + (venta.Item("CONSUMOTARJETA"))
                dTodoPagadoSuma = dTodoPagadoSuma + (venta.Item("TODOPAGADO"))
                dTodoPagadoTarjetaSuma = dTodoPagadoTarjetaSuma + (venta.Item("TODOPAGADOTARJETA"))
                dCortesiaSuma = dCortesiaSuma + (venta.Item("CORTESIA"))
                dTelefonoAPPTarjetaSuma = dTelefonoAPPTarjetaSuma + (venta.Item("TELEFONOAPPTARJETA"))
                dTelefonoAPPTarjetaComisionSuma = dTelefonoAPPTarjetaComisionSuma + (venta.Item("TELEFONOAPPCOMISION"))

            Next
            ' The totals are added as formatted strings in the same positional order as the ticket
            ' rows, and the last value is left empty. Two tickets with MOSTRADOR 100 and 50.5 give
            ' 150.5, shown as "$150.50".
            AnalisisTableTicket.Rows.Add("TOTALES:", Format(dMostradorSuma, "$#,##,##0.00"), Format(dMostradorTarjetaSuma, "$#,##,##0.00"), Format(dTelefonoSuma, "$#,##,##0.00"), Format(dTelefonoTarjetaSuma, "$#,##,##0.00"), Format(dTelefonoSumaAPP, "$#,##,##0.00"), Format(dTelefonoAPPTarjetaSuma, "$#,##,##0.00"), Format(dTelefonoAPPTarjetaComisionSuma, "$#,##,##0.00"), Format(dConsumoSuma, "$#,##,##0.00"), Format(dConsumoTarjetaSuma, "$#,##,##0.00"), Format(dTodoPagadoSuma, "$#,##,##0.00"), Format(dTodoPagadoTarjetaSuma, "$#,##,##0.00"), Format(dCortesiaSuma, "$#,##,##0.00"), Nothing)

            ' Coloring comes after binding and after the alternating colors, so that the red rows
            ' are applied to the grid's existing rows.
            DataGridporTicket.DataSource = AnalisisTableTicket

            funciones.AlternarColoresGrid(DataGridporTicket)
            colorearceldas()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "IniciarAnalisisporTicket")
            MessageBox.Show("Error al realizar el análisis: " & ex.Message, "Análisis", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "IniciarAnalisisporTicket")
            MessageBox.Show("Error al realizar el análisis: " & ex.Message, "Análisis", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' A failure while coloring is only logged and not shown, so the grid stays visible without the
    ''' highlighting.
    ''' </summary>
    Private Sub colorearceldas()
        Try

            ' Every grid row is checked, the totals row included.
            For i = 0 To DataGridporTicket.Rows.Count - 1
                ' A row turns red when its cell at index 13 holds anything other than DBNull. A
                ' zero counts as a value. The cell index follows the grid's column order, not the
                ' column names.
                If DataGridporTicket.Rows(i).Cells(13).Value IsNot DBNull.Value Then
                    ' Every cell of a matching row gets a red background and white text, which
                    ' marks the whole ticket.
                    For Each cell As DataGridViewCell In DataGridporTicket.Rows(i).Cells
                        cell.Style.BackColor = Color.Red
                        cell.Style.ForeColor = Color.White
                    Next
                End If
            Next

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "colorearceldas")
        End Try
    End Sub
End Class
