' Handles one branch's daily virtual cash-cut sheet on this form. It loads the branch list, then
' reads the stored sheet row for the chosen branch and date together with a totals row from a
' stored procedure. The two DataTables `dtDatosAnteriores` and `dtTotales` and the key
' `id_hojacortevirtual` are shared state: `ObtieneHojaCorteVirtual` fills them, and
' `CalcularTotales` reads them and the textboxes it has just filled, so that order is required.
' Editing is locked or unlocked by the sheet's age. The sheet can be exported to a spreadsheet, an
' operation can require dialog and fingerprint authorization, and a sale document can be posted to
' a SOAP service.
Imports MySql.Data.MySqlClient
Imports System.Net
Imports System.IO
Imports System.Xml

Partial Public Class FormHojaCorte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wraps a literal sale document in a SOAP envelope that calls `save`, posts it through the
    ''' request from `CreateWebRequest`, and only echoes the reply to the console.
    ''' </summary>
    Private Sub sendToWS()
        Try

            Dim request As HttpWebRequest = CreateWebRequest()

            Dim xmlDoc As New XmlDocument()

            Dim xml As String = ""
            xml = "<venta>     <fecha>2018-01-05 11:59:59</fecha>     <total>300</total>     <formas_pago>         <efectivo>300</efectivo>         <tc></tc>         <td></td>     </formas_pago>     <productos>         <producto>             <nombre>Producto de Venta A001</nombre>             <precio_unitario>129.31</precio_unitario>             <precio_impuestos>150</precio_impuestos>             <cantidad>2</cantidad>             <importe>258.62</importe>             <descuento>0</descuento>             <subtotal>258.62</subtotal>             <iva>0</iva>             <total>300</total>         </producto>     </productos></venta>"

            ' `String.Format` places the sale markup at `{0}`, inside `param0`, which is typed as
            ' a one-element SOAP array of structs; the template has no other braces, so nothing
            ' else is substituted.
            xml = String.Format("<?xml version=""1.0"" encoding=""UTF-8""?>" & _
            "    <SOAP-ENV:Envelope xmlns:SOAP-ENV=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:ns1=""http://wscoral.coralretail.com/ws-ventas.wsdl"" xmlns:SOAP-ENC=""http://schemas.xmlsoap.org/soap/encoding/"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" SOAP-ENV:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"">" & _
            "        <SOAP-ENV:Body>" & _
            "           <ns1:save>" & _
            "               <param0 SOAP-ENC:arrayType=""SOAP-ENC:Struct[1]"" xsi:type=""SOAP-ENC:Array"">" & _
            "                   {0}" & _
            "               </param0>" & _
            "           </ns1:save>" & _
            "       </SOAP-ENV:Body>" & _
            "    </SOAP-ENV:Envelope>", xml)

            ' Parsing into an `XmlDocument` first means malformed markup throws here, before any
            ' connection is opened; `Save` then writes the document with its UTF-8 declaration.
            xmlDoc.LoadXml(xml)

            ' obtain the input stream and embed the SOAP request XML
            Using stream As Stream = request.GetRequestStream()
                ' The body has to be written and the stream closed by `Using` before
                ' `GetResponse`, which sends the request and waits for the reply.
                xmlDoc.Save(stream)
            End Using

            ' Get the response
            Using response As WebResponse = request.GetResponse()
                ' read the result XML and save it to a string
                Using rd As StreamReader = New StreamReader(response.GetResponseStream())
                    ' The whole reply is read as text, but it is neither parsed nor returned, so
                    ' the caller cannot tell whether the service accepted the sale.
                    Dim soapResult As String = rd.ReadToEnd()
                    Console.WriteLine(soapResult)
                End Using
            End Using

        Catch ex As Exception
            Dim resultado As String = ""
            ' Network, HTTP and XML errors all end here and are only logged with the form name and
            ' method; nothing is rethrown.
            cnx.Log(ex.Message, Me.Name, "sendToWS")

        End Try

    End Sub
    ''' <summary>
    ''' Resets the capture fields and the shared state. With `limpiarTodo`, it also moves the branch
    ''' combo to value 0, sets the date to today at midnight, caps the picker at the current moment,
    ''' and reloads the branch list.
    ''' </summary>
    Private Sub Limpiar(limpiarTodo As Boolean)

        If limpiarTodo Then
            cmbSucursal.SelectedValue = 0
            dtpFecha.Value = DateTime.Now.Date
            dtpFecha.MaxDate = DateTime.Now
            Call ObtieneSucursal()
        End If
        ' Zero is the value used when no stored sheet is loaded; `ObtieneHojaCorteVirtual` also
        ' leaves it at 0 when the key column is null.
        id_hojacortevirtual = 0
        txtRetiroEfectivoMostrador.Text = ""
        txtRecoleccionFinal.Text = ""
        txtGasto1.Text = ""
        txtGasto2.Text = ""
        txtGasto3.Text = ""
        txtTotalGastos.Text = ""
        txtTotalRecoleccionMostrador.Text = ""
        txtEfectivoTelemarketing.Text = ""
        txtRecoleccionFinalTelemarketing.Text = ""
        txtTotalCorteTelemarketing.Text = ""
        txtTotalGlobal.Text = ""
        txtFaltanteSobrante.Text = ""
        txtPagoTarjeta.Text = ""
        ' The computed outputs stay disabled so they cannot be typed into; only `CalcularTotales`
        ' writes them.
        txtTotalGlobal.Enabled = False
        txtFaltanteSobrante.Enabled = False
        txtPagoTarjeta.Enabled = False
        txtObservaciones.Text = ""
        txtRetiroEfectivoMostrador.Focus()

        ' A fresh empty table makes `CalcularTotales` skip its work, because it checks for a row
        ' here before reading anything.
        dtDatosAnteriores = Nothing
        dtDatosAnteriores = New DataTable


        ' Locking the inputs and hiding Save/Print means nothing can be saved until a sheet is
        ' loaded again.
        Call Habilitar(False)
    End Sub
    ''' <summary>
    ''' Switches the ten capture textboxes and the Save and Print toolbar items together. The
    ''' computed total, surplus/shortage and card fields are left as they are.
    ''' </summary>
    Private Sub Habilitar(habilita As Boolean)
        If habilita Then
            txtRetiroEfectivoMostrador.Enabled = True
            txtRecoleccionFinal.Enabled = True
            txtGasto1.Enabled = True
            txtGasto2.Enabled = True
            txtGasto3.Enabled = True
            txtTotalGastos.Enabled = True
            txtTotalRecoleccionMostrador.Enabled = True
            txtEfectivoTelemarketing.Enabled = True
            txtRecoleccionFinalTelemarketing.Enabled = True
            txtTotalCorteTelemarketing.Enabled = True
            TSGuardar.Visible = True
            TSImprimir.Visible = True
        Else
            txtRetiroEfectivoMostrador.Enabled = False
            txtRecoleccionFinal.Enabled = False
            txtGasto1.Enabled = False
            txtGasto2.Enabled = False
            txtGasto3.Enabled = False
            txtTotalGastos.Enabled = False
            txtTotalRecoleccionMostrador.Enabled = False
            txtEfectivoTelemarketing.Enabled = False
            txtRecoleccionFinalTelemarketing.Enabled = False
            txtTotalCorteTelemarketing.Enabled = False
            TSGuardar.Visible = False
            TSImprimir.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Fills the combo with a synthetic row, id 0 "all branches", unioned with the active selling
    ''' branches. Sorting by id puts that row at index 0, which `ObtieneHojaCorteVirtual` relies on.
    ''' </summary>
    Private Sub ObtieneSucursal()

        Try

            cnx.LlenarCombo("SELECT 0 AS id_sucursal, 'TODAS LAS SUCURSALES' AS nombre UNION " & _
                            "SELECT id_sucursal, nombre FROM sucursal " & _
                            "WHERE venta = 1 AND status = 1 " & _
                            "AND id_sucursal <> 26 " & _
                            "ORDER BY id_sucursal;", cmbSucursal, "nombre", "id_sucursal")
            ' Closes the connection that `LlenarCombo` used; the two catch blocks below log in the
            ' same way.
            cnx.Desconectar()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ObtieneSucursal")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ObtieneSucursal")
        End Try
    End Sub
    ''' <summary>
    ''' Both tables are replaced before any query, so an empty or failed lookup cannot leave the
    ''' previous branch's data for `CalcularTotales`.
    ''' </summary>
    Private Sub ObtieneHojaCorteVirtual()
        Try
            'LIMPIAR TABLAS DE DATOS
            dtDatosAnteriores = Nothing
            dtDatosAnteriores = New DataTable
            dtTotales = Nothing
            dtTotales = New DataTable

            ' Only a real branch is queried; the id 0 "all branches" row takes the `Else` path.
            If cmbSucursal.SelectedValue > 0 Then
                ' Reads at most one stored row for the branch and day. The column order matters,
                ' because the code below reads it by index 0 to 10.
                dtDatosAnteriores = cnx.DataTable("SELECT retiroefectivomostrador," & vbNewLine &
                                                "recoleccionfinalmostrador," & vbNewLine &
                                                "gasto1," & vbNewLine &
                                                "gasto2," & vbNewLine &
                                                "gasto3," & vbNewLine &
                                                "totalgastos," & vbNewLine &
                                                "totalrecoleccionmostrador," & vbNewLine &
                                                "retiroefectivotelemarketing," & vbNewLine &
                                                "recoleccionfinaltelemarketing," & vbNewLine &
                                                "totalcortetelemarketing," & vbNewLine &
                                            "id_hojacortevirtual" & vbNewLine &
                                            "FROM hojacortevirtual" & vbNewLine &
                                            "WHERE id_sucursal = " & cmbSucursal.SelectedValue & "" & vbNewLine &
                                            "AND DATE(fechaalta) = '" & funciones.ConvertirFechaaMysql(funciones.ConvertirFechaaMysql(dtpFecha.Value.ToString)) & "'" & vbNewLine &
                                            "limit 1;")
                ' The procedure gets the same date and branch. `CalcularTotales` reads its first
                ' row by position: 0 as surplus, 1 as shortage, 2 as card payments, and 3 as an
                ' amount added into the global total.
                dtTotales = cnx.DataTable("CALL HojaCorteVirtualTotales('" & funciones.ConvertirFechaaMysql(funciones.ConvertirFechaaMysql(dtpFecha.Value.ToString)) & "'," & cmbSucursal.SelectedValue & ");")
                If dtDatosAnteriores.Rows.Count > 0 Then
                    Dim row As DataRow = dtDatosAnteriores.Rows(0)
                    'rows de la consulta anterior
                    If row.Item(0) Is DBNull.Value Then
                        txtRetiroEfectivoMostrador.Text = ""
                        row.Item(0) = 0
                    Else
                        txtRetiroEfectivoMostrador.Text = row.Item(0)
                    End If
                    If row.Item(1) Is DBNull.Value Then
                        txtRecoleccionFinal.Text = ""
                        row.Item(1) = 0
                    Else
                        txtRecoleccionFinal.Text = row.Item(1)
                    End If
                    If row.Item(2) Is DBNull.Value Then
                        txtGasto1.Text = ""
                        row.Item(2) = 0
                    Else
                        txtGasto1.Text = row.Item(2)
                    End If
                    If row.Item(3) Is DBNull.Value Then
                        txtGasto2.Text = ""
                        row.Item(3) = 0
                    Else
                        txtGasto2.Text = row.Item(3)
                    End If
                    If row.Item(4) Is DBNull.Value Then
                        txtGasto3.Text = ""
                        row.Item(4) = 0
                    Else
                        txtGasto3.Text = row.Item(4)
                    End If
                    If row.Item(5) Is DBNull.Value Then
                        txtTotalGastos.Text = ""
                        row.Item(5) = 0
                    Else
                        txtTotalGastos.Text = row.Item(5)
                    End If
                    If row.Item(6) Is DBNull.Value Then
                        txtTotalRecoleccionMostrador.Text = ""
                        row.Item(6) = 0
                    Else
                        txtTotalRecoleccionMostrador.Text = row.Item(6)
                    End If
                    If row.Item(7) Is DBNull.Value Then
                        txtEfectivoTelemarketing.Text = ""
                        row.Item(7) = 0
                    Else
                        txtEfectivoTelemarketing.Text = row.Item(7)
                    End If
                    If row.Item(8) Is DBNull.Value Then
                        txtRecoleccionFinalTelemarketing.Text = ""
                        row.Item(8) = 0
                    Else
                        txtRecoleccionFinalTelemarketing.Text = row.Item(8)
                    End If
                    If row.Item(9) Is DBNull.Value Then
                        txtTotalCorteTelemarketing.Text = ""
                        row.Item(9) = 0
                    Else
                        txtTotalCorteTelemarketing.Text = row.Item(9)
                    End If
                    ' Column 10 is the sheet key that is kept in `id_hojacortevirtual`; null
                    ' leaves 0, the same as having no sheet.
                    If row.Item(10) Is DBNull.Value Then
                        id_hojacortevirtual = 0
                    Else
                        id_hojacortevirtual = row.Item(10)
                    End If
                    'CALCULAR TOTALES
                    Call CalcularTotales()

                    row = Nothing
                    'Visualización de los botones
                    If dtpFecha.Value < DateTime.Now.AddDays(-3) Then
                        Call Habilitar(False)
                        TSImprimir.Visible = True
                    Else
                        Call Habilitar(True)
                    End If
                Else
                    ' No stored sheet: warn, then clear only the capture fields and keep the
                    ' branch and date selection.
                    ShowMessage.ShowMsg("No existe información para la sucursal y fecha seleccionada.", ShowMsgImage.Alert)
                    Limpiar(False)
                End If
            Else
                ' This path covers the "all branches" row. `Limpiar` hides Print, and when index 0
                ' is selected Print is shown again.
                ShowMessage.ShowMsg("Es necesario seleccionar una sucursal.", ShowMsgImage.Alert)
                Limpiar(False)
                If cmbSucursal.SelectedIndex = 0 Then
                    TSImprimir.Visible = True
                End If

            End If


        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ObtieneHojaCorteVirtual")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "ObtieneHojaCorteVirtual")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the surplus/shortage, card-payment and global-total outputs. It does nothing unless
    ''' both `dtDatosAnteriores` and `dtTotales` have a row.
    ''' </summary>
    Private Sub CalcularTotales()
        Try
            Dim decDato1 As New Decimal
            decDato1 = 0
            If dtDatosAnteriores.Rows.Count > 0 Then
                Dim row As DataRow = dtDatosAnteriores.Rows(0)
                If dtTotales.Rows.Count > 0 Then


                    ' Nulls become "0.00" in the row, so the `> 0` comparisons below have a value
                    ' to compare.
                    If dtTotales.Rows(0).Item(0) Is DBNull.Value Then
                        dtTotales.Rows(0).Item(0) = "0.00"
                    End If

                    If dtTotales.Rows(0).Item(1) Is DBNull.Value Then
                        dtTotales.Rows(0).Item(1) = "0.00"
                    End If

                    ' Surplus is tested first, so if both are positive only the surplus shows.
                    ' With surplus 0 and shortage 15.50, the label reads FALTANTE and shows 15.50;
                    ' with both at 0, the combined label shows 0.00.
                    If dtTotales.Rows(0).Item(0) > 0 Then
                        lblFaltanteSobrante.Text = "SOBRANTE:"
                        txtFaltanteSobrante.Text = dtTotales.Rows(0).Item(0)
                    ElseIf dtTotales.Rows(0).Item(1) > 0 Then
                        lblFaltanteSobrante.Text = "FALTANTE:"
                        txtFaltanteSobrante.Text = dtTotales.Rows(0).Item(1)
                    Else
                        lblFaltanteSobrante.Text = "SOBRANTE Y FALTANTE:"
                        txtFaltanteSobrante.Text = "0.00"
                    End If
                    If dtTotales.Rows(0).Item(2) Is DBNull.Value Then
                        txtPagoTarjeta.Text = "0.00"
                    Else
                        txtPagoTarjeta.Text = dtTotales.Rows(0).Item(2)
                    End If
                    ' Global total = procedure column 3 (when not null) + counter collection total
                    ' + telemarketing total. For example, 1200 + 850.5 + 300 gives "2,350.50". A
                    ' blank textbox fails the numeric conversion, which is caught and logged
                    ' below, and the global field keeps its old text.
                    If dtTotales.Rows(0).Item(3) Is DBNull.Value Then
                        decDato1 = txtTotalRecoleccionMostrador.Text
                        decDato1 = decDato1 + CDbl(txtTotalCorteTelemarketing.Text)
                        txtTotalGlobal.Text = Format(decDato1, "###,##0.00")
                    Else
                        decDato1 = dtTotales.Rows(0).Item(3)
                        decDato1 = decDato1 + txtTotalRecoleccionMostrador.Text
                        decDato1 = decDato1 + CDbl(txtTotalCorteTelemarketing.Text)
                        txtTotalGlobal.Text = Format(decDato1, "###,##0.00")
                    End If
                End If
                row = Nothing
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CalcularTotales")
        End Try
    End Sub
    ''' <summary>
    ''' Stores the requested permission on `FormAutorizaciones` and shows it modally, then checks
    ''' `IDUsuarioTesoreria`: 0 returns False. If the `LECTOR_HUELLA_PLANTA` setting row with valor
    ''' 1 exists, the result is the fingerprint check for that user and `IDSucursal`; otherwise it
    ''' returns True. Any exception returns False. The function has no declared type, so it returns
    ''' the Boolean as an Object.
    ''' </summary>
    Private Function Autorizar(ByVal permiso As String)
        Try
            FormAutorizaciones.opcion = permiso
            FormAutorizaciones.ShowDialog()
            If IDUsuarioTesoreria = 0 Then
                Return False
            Else
                If cnx.devolverRegistro(Me.Name, "select valor from configuracionesauditoria where configuracion='LECTOR_HUELLA_PLANTA' and valor=1;") Then
                    If huella.validarHuella(IDUsuarioTesoreria, IDSucursal) = False Then
                        Return False
                    Else
                        Return True
                    End If
                End If
            End If

            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "FormHojaCorte", "Autorizar")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, "FormHojaCorte", "Autorizar")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Re-reads the same stored sheet row and lays it out in the grid as label/amount pairs. It
    ''' styles the grid and hands it to `funciones.GuardarExcel`, with a file name built from the
    ''' branch text and the date in dd-MM-yyyy form.
    ''' </summary>
    Private Sub Excel()
        Try
            Dim dr As MySqlDataReader
            dr = cnx.consulta("SELECT retiroefectivomostrador," & vbNewLine &
"recoleccionfinalmostrador," & vbNewLine &
"gasto1," & vbNewLine &
"gasto2," & vbNewLine &
"gasto3," & vbNewLine &
"totalgastos," & vbNewLine &
"totalrecoleccionmostrador," & vbNewLine &
"retiroefectivotelemarketing," & vbNewLine &
"recoleccionfinaltelemarketing," & vbNewLine &
"totalcortetelemarketing," & vbNewLine &
"id_hojacortevirtual" & vbNewLine &
"FROM hojacortevirtual" & vbNewLine &
"WHERE id_sucursal = " & cmbSucursal.SelectedValue & "" & vbNewLine &
"AND DATE(fechaalta) = '" & funciones.ConvertirFechaaMysql(funciones.ConvertirFechaaMysql(dtpFecha.Value.ToString)) & "'" & vbNewLine &
"limit 1;")
            ' Clearing before the read keeps an earlier sheet out of this export.
            grdHojaCorteVirtual.Rows.Clear()
            ' The query has limit 1, so the loop runs at most once and adds 13 grid rows: branch,
            ' date, seven counter lines, a blank separator and three telemarketing lines.
            If dr.HasRows Then
                While dr.Read
                    grdHojaCorteVirtual.Rows.Add(cmbSucursal.Text, "")
                    grdHojaCorteVirtual.Rows.Add("FECHA: " + dtpFecha.Value.ToShortDateString(), "")
                    grdHojaCorteVirtual.Rows.Add("RETIRO DE EFECTIVO MOSTRADOR", Format(dr.GetValue(0), "$##,##0.00"))
                    grdHojaCorteVirtual.Rows.Add("RECOLECCION FINAL MOSTRADOR", Format(dr.GetValue(1), "$##,##0.00"))
                    grdHojaCorteVirtual.Rows.Add("GASTO 1", Format(dr.GetValue(2), "$##,##0.00"))
                    grdHojaCorteVirtual.Rows.Add("GASTO 2", Format(dr.GetValue(3), "$##,##0.00"))
                    grdHojaCorteVirtual.Rows.Add("GASTO 3", Format(dr.GetValue(4), "$##,##0.00"))
                    grdHojaCorteVirtual.Rows.Add("TOTAL DE GASTOS", Format(dr.GetValue(5), "$##,##0.00"))
                    grdHojaCorteVirtual.Rows.Add("TOTAL RECOLECCION MOSTRADOR", Format(dr.GetValue(6), "$##,##0.00"))
                    grdHojaCorteVirtual.Rows.Add("", "")
                    grdHojaCorteVirtual.Rows.Add("RETIRO DE EFECTIVO TELEMARKETING", Format(dr.GetValue(7), "$##,##0.00"))
                    grdHojaCorteVirtual.Rows.Add("RECOLECCION FINAL TELEMARKETING", Format(dr.GetValue(8), "$##,##0.00"))
                    grdHojaCorteVirtual.Rows.Add("TOTAL CORTE TELEMARKETING", Format(dr.GetValue(9), "$##,##0.00"))
                End While
            End If
            ' The reader is closed before disconnecting. If no row matched, the grid stays empty
            ' but is still styled and exported.
            dr.Close()
            cnx.Desconectar()
            With grdHojaCorteVirtual
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                .DefaultCellStyle.WrapMode = DataGridViewTriState.True
                .RowsDefaultCellStyle.BackColor = Color.LightBlue
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            End With
            funciones.GuardarExcel(pbHojaCorteVirtual, grdHojaCorteVirtual, lblHojaCorteVirtual, "HojaCorteVirtual-" & cmbSucursal.Text & "-" & dtpFecha.Value.ToString("dd-MM-yyyy"), True, True)
        Catch ex As MySqlException
            ' Export errors are logged under the name `mostrarHojaCorteVirtual`, not `Excel`,
            ' which matters when searching the log.
            cnx.Log(ex.Message, Me.Name, "mostrarHojaCorteVirtual")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "mostrarHojaCorteVirtual")
        End Try
    End Sub
End Class
