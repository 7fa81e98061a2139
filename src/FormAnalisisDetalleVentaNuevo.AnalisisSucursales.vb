' Builds a per-day sales breakdown for one branch over a date range and shows it in
' DataGridAnalisisVenta. IniciarAnalisis zeroes its running sums and reads the branch and dates
' from the form controls. It then writes an audit entry, runs the query text returned by
' DevolverConsulta and copies each result row into AnalisisTable, with the money values already
' formatted as currency text. After that it walks the filled table by column name to accumulate
' totals, appends a "TOTALES:" row, binds the table and calls PintarGrid. The order of these steps
' matters: the table is prepared before rows are added, the sums are zeroed before anything adds
' into them, and the totals row is added only after every data row has been counted.
Imports MySql.Data.MySqlClient

Partial Public Class FormAnalisisDetalleVentaNuevo
    Inherits Form

    Private Sub IniciarAnalisis()
        Dim consumo As Decimal = 0.0
        Dim reg As String = ""
        ' reg holds the SQL text from DevolverConsulta, and an empty string means there is no
        ' query to run.
        Dim consumoTotal As Decimal = 0.0

        ' These values are read fresh from each result row but declared outside the loop. Every
        ' row assigns them in both the null and non-null branch, so nothing carries over from one
        ' row to the next.
        Dim efec_con As Decimal
        Dim tcCHAO As Decimal
        Dim tcSIN As Decimal
        Dim tcCON As Decimal
        Dim comisionChao As Decimal
        Dim comisionSin As Decimal

        ' These locals exist only for the totals pass. They start at zero and are only ever added
        ' to while the table rows are walked.
        Dim anticipoRollo As Decimal
        Dim anticipo_tc As Decimal
        Dim anticipo_efe_tc As Decimal
        Dim tarjetaANTRollo As Decimal
        Dim efectivoTCANTRollo As Decimal
        Dim efectivoANTRollo As Decimal

        ' Each of these four is overwritten for every reader row from columns 18 to 21.
        Dim anticipo As Decimal
        Dim comision As Decimal
        Dim efec_chao As Decimal
        Dim efec_sin As Decimal

        Dim efectivoRappi As Decimal
        Dim comision_tel_app As Decimal
        Dim rappiTarjeta As Decimal
        Dim kfcrollo_efe_tc As Decimal
        Try

            CrearDataTableAnalisis()
            ' These running sums are not locals, so they are reset here. Without the reset, a
            ' second run would add onto the previous run's totals.
            dVentaTotalSuma = 0.0
            dVentaSuma = 0.0
            dMostradorSuma = 0.0
            dMostradorTarjetaSuma = 0.0
            dTelefonoSuma = 0.0
            dTelefonoTarjetaSuma = 0.0
            dConsumoSuma = 0.0
            dConsumoTarjetaSuma = 0.0
            dTodoPagadoSuma = 0.0
            dTodoPagadoTarjetaSuma = 0.0
            dCortesiaSuma = 0.0
            danticiposSuma = 0.0
            dTelefonoAPPTarjetaSuma = 0.0
            dTelefonoAPPTarjetaComisionSuma = 0.0
            dTelefonoSumaAPP = 0.0

            ' Every call starts its own totals from zero, because the loop below only adds into
            ' these values.
            efec_con = 0.0
            tcCHAO = 0.0
            tcSIN = 0.0
            tcCON = 0.0
            comisionChao = 0.0
            comisionSin = 0.0
            anticipoRollo = 0.0
            anticipo_tc = 0.0
            anticipo_efe_tc = 0.0
            tarjetaANTRollo = 0.0
            efectivoTCANTRollo = 0.0
            efectivoANTRollo = 0.0
            anticipo = 0.0
            comision = 0.0
            efec_chao = 0.0
            efec_sin = 0.0
            efectivoRappi = 0.0
            comision_tel_app = 0.0
            rappiTarjeta = 0.0
            kfcrollo_efe_tc = 0.0


            ' The branch is taken two ways: IDSucursal comes from the combo's bound value, and
            ' Sucursal from its display text. The two dates pass through
            ' funciones.ConvertirFechaaMysql and are reused in the audit text and the header
            ' label.
            IDSucursal = ComboSucursal.SelectedValue

            FechaA = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
            FechaAFin = funciones.ConvertirFechaaMysql(DateTimeFechaFin.Text)
            Sucursal = ComboSucursal.Text

            ' The audit entry is written before the query runs, so it is recorded even if the
            ' query later throws.
            cnx.auditoriaSystem(Me.Name, "ADMINISTRATIVO", "ANALISIS DETALLE VENTA DE " & Sucursal & " de la Fecha: " & FechaA & " a la fecha: '" & FechaAFin & "'")

            ' The per-ticket grid is hidden so that only the analysis grid is visible after this
            ' run.
            DataGridporTicket.Visible = False
            DataGridAnalisisVenta.Visible = True

            reg = DevolverConsulta()

            ' With an empty query nothing is read, and the label explains that the branch's cut
            ' for the start date has not been done.
            If reg.Length > 0 Then
                Dim rs As MySqlDataReader = cnx.consulta(reg)

                ' The header label is updated only when rows exist. With no rows it keeps its
                ' previous text and no data rows are added.
                If rs.HasRows Then
                    lblCorte.Text = " Información de la Fecha: '" & FechaA & " '  a la fecha: '" & FechaAFin & "'"
                    lblCorte.ForeColor = Color.Black

                    ' Each reader row becomes exactly one AnalisisTable row.
                    While rs.Read
                        ' These locals are declared inside the loop, and each one is assigned in
                        ' both branches below. No value can leak from the previous row.
                        Dim efectivo As Decimal
                        Dim telefono As Decimal
                        Dim tarjeta As Decimal
                        Dim telefonoTarjeta As Decimal

                        Dim domicilios As Decimal
                        Dim domiciliosTarjeta As Decimal
                        Dim rappi As Decimal
                        Dim consumos As Decimal

                        Dim consumosTarjeta As Decimal
                        Dim ventaTotal As Decimal
                        Dim envoltura As Decimal
                        Dim anticipos As Decimal

                        Dim telefono_APP As Decimal
                        Dim telefono_APP_tarjetas As Decimal

                        Dim json As String
                        Dim comentario As String
                        Dim ticket As String = ""


                        ' Columns are read by position, from 1 up to 27. A null amount becomes 0,
                        ' null text becomes an empty string, and a null ticket becomes "0".
                        ' Reordering the SELECT columns would shift every one of these mappings.
                        If rs.GetValue(1) Is DBNull.Value Then
                            envoltura = 0.0
                        Else
                            envoltura = rs.GetValue(1)
                        End If

                        If rs.GetValue(2) Is DBNull.Value Then
                            efectivo = 0
                        Else
                            efectivo = rs.GetValue(2)
                        End If

                        If rs.GetValue(3) Is DBNull.Value Then
                            consumos = 0
                        Else
                            consumos = rs.GetValue(3)
                        End If

                        If rs.GetValue(4) Is DBNull.Value Then
                            telefono = 0
                        Else
                            telefono = rs.GetValue(4)
                        End If

                        If rs.GetValue(5) Is DBNull.Value Then
                            consumosTarjeta = 0
                        Else
                            consumosTarjeta = rs.GetValue(5)
                        End If


                        If rs.GetValue(6) Is DBNull.Value Then
                            telefonoTarjeta = 0.0
                        Else
                            telefonoTarjeta = rs.GetValue(6)
                        End If


                        If rs.GetValue(7) Is DBNull.Value Then
                            telefono_APP = 0
                        Else
                            telefono_APP = rs.GetValue(7)
                        End If

                        If rs.GetValue(8) Is DBNull.Value Then
                            tarjeta = 0
                        Else
                            tarjeta = rs.GetValue(8)
                        End If

                        If rs.GetValue(9) Is DBNull.Value Then
                            domicilios = 0
                        Else
                            domicilios = rs.GetValue(9)
                        End If

                        If rs.GetValue(10) Is DBNull.Value Then
                            domiciliosTarjeta = 0
                        Else
                            domiciliosTarjeta = rs.GetValue(10)
                        End If


                        If rs.GetValue(11) Is DBNull.Value Then
                            rappi = 0
                        Else
                            rappi = rs.GetValue(11)
                        End If


                        If rs.GetValue(12) Is DBNull.Value Then
                            ventaTotal = 0
                        Else
                            ventaTotal = rs.GetValue(12)
                        End If


                        If rs.GetValue(13) Is DBNull.Value Then
                            anticipos = 0
                        Else
                            anticipos = rs.GetValue(13)
                        End If
                        ' Column 14 is kept as plain text and is not formatted like the amounts.
                        If rs.GetValue(14) Is DBNull.Value Then
                            json = ""
                        Else
                            json = rs.GetValue(14)
                        End If

                        If rs.GetValue(15) Is DBNull.Value Then
                            telefono_APP_tarjetas = 0
                        Else
                            telefono_APP_tarjetas = rs.GetValue(15)
                        End If
                        If rs.GetValue(16) Is DBNull.Value Then
                            comentario = ""
                        Else
                            ' Column 16 is passed through as plain text, empty when null.
                            comentario = rs.GetValue(16)
                        End If

                        ' The ticket stays a string, so the "0" default is text and not a number.
                        If rs.GetValue(17) Is DBNull.Value Then
                            ticket = "0"
                        Else
                            ticket = rs.GetValue(17)
                        End If

                        ' Assigning the string "0" to a Decimal relies on VB's implicit
                        ' conversion, which gives 0.
                        If rs.GetValue(18) Is DBNull.Value Then
                            anticipo = "0"
                        Else
                            anticipo = rs.GetValue(18)
                        End If

                        If rs.GetValue(19) Is DBNull.Value Then
                            comision = "0"
                        Else
                            comision = rs.GetValue(19)
                        End If

                        If rs.GetValue(20) Is DBNull.Value Then
                            efec_chao = "0"
                        Else
                            efec_chao = rs.GetValue(20)
                        End If

                        If rs.GetValue(21) Is DBNull.Value Then
                            efec_sin = "0"
                        Else
                            efec_sin = rs.GetValue(21)
                        End If


                        ' From here to column 27 the targets are the method-level locals declared
                        ' above, and each row overwrites them.
                        If rs.GetValue(22) Is DBNull.Value Then
                            efec_con = "0"
                        Else
                            efec_con = rs.GetValue(22)
                        End If

                        If rs.GetValue(23) Is DBNull.Value Then
                            tcCHAO = "0"
                        Else
                            tcCHAO = rs.GetValue(23)
                        End If

                        If rs.GetValue(24) Is DBNull.Value Then
                            tcSIN = "0"
                        Else
                            tcSIN = rs.GetValue(24)
                        End If

                        If rs.GetValue(25) Is DBNull.Value Then
                            tcCON = "0"
                        Else
                            tcCON = rs.GetValue(25)
                        End If

                        If rs.GetValue(26) Is DBNull.Value Then
                            comisionChao = "0"
                        Else
                            comisionChao = rs.GetValue(26)
                        End If

                        If rs.GetValue(27) Is DBNull.Value Then
                            comisionSin = "0"
                        Else
                            comisionSin = rs.GetValue(27)
                        End If


                        ' Column 0 goes in unchanged, and the other values follow the reader's
                        ' column order, with the two text columns, comentario and ticket placed in
                        ' their positions. Each amount is formatted with a literal "$" and the
                        ' culture's separators: in a culture with comma grouping and a period
                        ' decimal, 1234.5 becomes "$1,234.50".
                        AnalisisTable.Rows.Add(rs.GetValue(0), Format(envoltura, "$#,##,##0.00"), Format(efectivo, "$#,##,##0.00"), Format(consumos, "$#,##,##0.00"), Format(telefono, "$#,##,##0.00"), Format(consumosTarjeta, "$#,##,##0.00"), Format(telefonoTarjeta, "$#,##,##0.00"), Format(telefono_APP, "$#,##,##0.00"), Format(tarjeta, "$#,##,##0.00"), Format(domicilios, "$#,##,##0.00"), Format(domiciliosTarjeta, "$#,##,##0.00"), Format(rappi, "$#,##,##0.00"), Format(ventaTotal, "$#,##,##0.00"), Format(anticipos, "$#,##,##0.00"), json, Format(telefono_APP_tarjetas, "$#,##,##0.00"), comentario, ticket, Format(anticipo, "$#,##,##0.00"), Format(comision, "$#,##,##0.00"), Format(efec_chao, "$#,##,##0.00"), Format(efec_sin, "$#,##,##0.00"), Format(efec_con, "$#,##,##0.00"), Format(tcCHAO, "$#,##,##0.00"), Format(tcSIN, "$#,##,##0.00"), Format(tcCON, "$#,##,##0.00"), Format(comisionChao, "$#,##,##0.00"), Format(comisionSin, "$#,##,##0.00"))

                    End While
                End If
                ' The reader is closed and the connection released only on this path, after the
                ' last row has been read.
                rs.Close()
                cnx.Desconectar()
            Else
                lblCorte.Text = "No se ha realizado el corte de " & ComboSucursal.Text & " del dia " & funciones.ConvertirFechaaMysql(DateTimeFecha.Text)
            End If

            consumo = 0.0
            consumoTotal = 0.0

            ' This loop covers every row now in AnalisisTable and looks cells up by name, so each
            ' name must exist as a column or the lookup throws into the catch. The "TOTALES:" row
            ' is added after the loop, so it is never counted. With no rows, all sums stay at
            ' zero.
            For Each dr As Object In AnalisisTable.Rows
                dVentaTotalSuma += dr.Item("ventaTotal")
                dCortesiaSuma += dr.Item("Cortesia")
                dVentaSuma += dr.Item("Venta")
                dMostradorSuma += dr.Item("Mostrador")
                dMostradorTarjetaSuma += dr.Item("MOSTRADORTARJETA")
                dTelefonoSuma += dr.Item("Telefono")
                dTelefonoTarjetaSuma += dr.Item("TELEFONOTARJETA")
                dTelefonoSumaAPP += dr.Item("TelefonoAPP")
                dConsumoSuma += dr.Item("Consumos")
                dConsumoTarjetaSuma += dr.Item("ConsumosTarjeta")
                dTodoPagadoSuma += dr.Item("TodoPagados")
                dTodoPagadoTarjetaSuma += dr.Item("TodoPagadosTarjeta")
                dTelefonoAPPTarjetaSuma += dr.Item("TELEFONOAPPTARJETA")
                dTelefonoAPPTarjetaComisionSuma += dr.Item("TELEFONOAPPCOMISION")

                ' These method-level locals collect the per-row delivery and advance-payment
                ' columns for the totals row.
                efectivoRappi += dr.Item("RAPPI EFECTIVO")
                comision_tel_app += dr.Item("RAPPI EFECTIVO COMISION")
                rappiTarjeta += dr.Item("RAPPI TARJETA")
                kfcrollo_efe_tc += dr.Item("RAPPI TARJETA COMISION")
                anticipoRollo += dr.Item("ANTICIPO EVENT.")
                anticipo_tc += dr.Item("ANTICIPO EVENT. TC")
                anticipo_efe_tc += dr.Item("ANTICIPO EVENT. EFE-TC")
                tarjetaANTRollo += dr.Item("ANTICIPO ROLLO")
                efectivoTCANTRollo += dr.Item("ANTICIPO ROLLO TC")
                efectivoANTRollo += dr.Item("ANTICIPO ROLLO EFE-TC")
            Next

            ' The totals row uses "TOTALES:" as its label in the first cell. It leaves text
            ' columns empty and formats every sum with the same currency pattern as the data rows.
            AnalisisTable.Rows.Add("TOTALES:", Format(dVentaTotalSuma, "$#,##,##0.00"), Format(dCortesiaSuma, "$#,##,##0.00"), Format(dVentaSuma, "$#,##,##0.00"), Format(dMostradorSuma, "$#,##,##0.00"), Format(dMostradorTarjetaSuma, "$#,##,##0.00"), Format(dTelefonoSuma, "$#,##,##0.00"), Format(dTelefonoTarjetaSuma, "$#,##,##0.00"), Format(dTelefonoSumaAPP, "$#,##,##0.00"), Format(dTelefonoAPPTarjetaSuma, "$#,##,##0.00"), Format(dTelefonoAPPTarjetaComisionSuma, "$#,##,##0.00"), Format(dConsumoSuma, "$#,##,##0.00"), Format(dConsumoTarjetaSuma, "$#,##,##0.00"), Format(dTodoPagadoSuma, "$#,##,##0.00"), "", Format(dTodoPagadoTarjetaSuma, "$#,##,##0.00"), "", "", Format(efectivoRappi, "$#,##,##0.00"), Format(comision_tel_app, "$#,##,##0.00"), Format(rappiTarjeta, "$#,##,##0.00"), Format(kfcrollo_efe_tc, "$#,##,##0.00"), Format(anticipoRollo, "$#,##,##0.00"), Format(anticipo_tc, "$#,##,##0.00"), Format(anticipo_efe_tc, "$#,##,##0.00"), Format(tarjetaANTRollo, "$#,##,##0.00"), Format(efectivoTCANTRollo, "$#,##,##0.00"), Format(efectivoANTRollo, "$#,##,##0.00"))
            ' The table is bound only after the totals row exists, so the grid shows data rows and
            ' totals together.
            DataGridAnalisisVenta.DataSource = AnalisisTable

            ' PintarGrid runs after binding, so it works on the final row set, including the
            ' totals row.
            PintarGrid()
        Catch ex As MySqlException
            ' Errors are logged and shown, and the grid is not rebound.
            cnx.Log(ex.Message, Me.Name, "IniciarAnalisis")
            ' The MySqlException clause sits before the general Exception clause because VB tests
            ' Catch clauses in order, and the more specific type must come first to be reached.
            MessageBox.Show("Error al realizar el análisis: " & ex.Message, "Análisis", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            ' Any other failure, including a cell lookup or conversion in the totals pass, is
            ' logged and reported the same way.
            cnx.Log(ex.Message, Me.Name, "IniciarAnalisis")
            MessageBox.Show("Error al realizar el análisis: " & ex.Message, "Análisis", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
