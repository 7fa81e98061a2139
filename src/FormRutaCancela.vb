' Lists the routes created today that are still open (status 1) and whose detail rows all have
' status 0 or 1. The user ticks rows and cancels them, which sets each ticked route to status 0
' unless it has a qualifying linked internal sale. The Shown event fills the grid. Checkbox edits
' are committed at once so ValidarRuta and TerminarRuta read the current ticks. Closing the form
' always refreshes FormRuta's list. Escape exits and F9 triggers cancellation.
Imports MySql.Data.MySqlClient


Public Class FormRutaCancela

    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones

    ''' <summary>
    ''' Loading on Shown rather than Load fills the grid after the form is already displayed.
    ''' </summary>
    Private Sub FormRutaCancela_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        MostrarRutaDia()

    End Sub

    Private Sub MostrarRutaDia()

        ' Clearing first keeps a reload from duplicating rows.
        DataGridRuta.Rows.Clear()

        Try

            Dim cmd As MySqlDataReader
            ' The two counts must match, so a route with 3 details where one has status 2 gives 2
            ' against 3 and is left out. A route with no details gives 0 against 0 and is listed.
            ' The user join matches both id and branch.
            cmd = cnx.consulta(" select r.id_ruta, concat(nombre,' ',apellido) as repartidor, " & _
                               " (select group_concat(nombre) from sucursal s " & _
                               " inner join rutadetalle rd on (rd.id_sucursal = s.id_sucursal) where ID_RUTA=r.ID_RUTA and rd.id_rutasucursal=r.id_rutasucursal) as sucursales,  r.id_rutasucursal  " & _
                               " from ruta r inner join usuario u on (r.id_usuarioacepta = u.id_usuario and r.id_usuarioaceptasucursal = u.id_sucursal) " & _
                               " where  r.status=1 and  date(r.fechaalta)=date(now()) and " & _
                               " (SELECT count(*) FROM rutadetalle where id_ruta=r.id_ruta and id_rutasucursal=r.id_rutasucursal and (status=1 or status=0)) =" & _
                               " (SELECT count(*) FROM rutadetalle where id_ruta=r.id_ruta and id_rutasucursal=r.id_rutasucursal ) ; ")

            If cmd.HasRows Then

                While cmd.Read()

                    ' The leading 0 leaves the ACEPTAR checkbox unticked. The values follow the
                    ' query's column order, and TerminarRuta later reads the id_ruta and
                    ' id_rutasucursal cells by name, so the grid's column order must match.
                    DataGridRuta.Rows.Add(0, cmd.GetValue(0), cmd.GetValue(1), cmd.GetValue(2), cmd.GetValue(3))

                End While

            End If

            cmd.Close()
            cnx.Desconectar()

        Catch ex As MySqlException

            cnx.Log(ex.Message, Me.Name, "MostrarRutaDia()")

        Catch ex As Exception

            cnx.Log(ex.Message, Me.Name, "MostrarRutaDia()")

        End Try

    End Sub

    Private Sub TerminarRuta()

        ' Stays True unless some ticked route is blocked, so the form closes only when every
        ' ticked route was cancelled.
        Dim cerrar As Boolean = True

        Try

            If DataGridRuta.RowCount > 0 Then

                Dim validacion As Boolean = ValidarRuta()
                'valido que tenga al menos una ruta
                If validacion = True Then

                    If funciones.MensajeRespuesta("¿Desea dar por CANCELADAS las ruta?") = MsgBoxResult.Ok Then

                        ' Each ticked row is handled on its own, so routes processed before a
                        ' blocked one are already updated when the warning appears.
                        For Each row As DataGridViewRow In DataGridRuta.Rows
                            Dim chk As DataGridViewCheckBoxCell = TryCast(row.Cells("ACEPTAR"), DataGridViewCheckBoxCell)

                            ' Convert.ToBoolean turns an unset (Nothing) checkbox value into
                            ' False, so untouched rows are skipped.
                            If Convert.ToBoolean(chk.Value) Then

                                Dim idRuta As Long = Convert.ToInt64(row.Cells("id_ruta").Value)
                                Dim idRutaSucursal As Long = Convert.ToInt64(row.Cells("id_rutasucursal").Value)

                                'valido que no tenga folios aceptados en sucursal
                                validacion = cnx.devolverRegistro(Me.Name, "select r.id_ruta from ruta r" &
                                        " inner join rutadetalle rd on rd.id_ruta = r.id_ruta and rd.id_rutasucursal=r.id_rutasucursal" &
                                        " inner join rutadetalleventa rdv on rdv.id_rutadetalle=rd.id_rutadetalle and rdv.ID_RUTADETALLESUCURSAL=rd.id_rutadetallesucursal" &
                                        " inner join ventainterna v on v.id_ventainterna=rdv.id_ventainterna and v.id_sucursal=rdv.ID_VENTAINTERNASUCURSAL" &
                                        " where r.id_ruta='" & idRuta.ToString(Globalization.CultureInfo.InvariantCulture) & "' " &
                                        "and r.id_rutasucursal='" & idRutaSucursal.ToString(Globalization.CultureInfo.InvariantCulture) & "' " &
                                        "and v.status=1 and v.traspaso=0 and v.surtido=1 limit 1;")

                                ' Only a False result from the sale check leads to the update; a
                                ' True result shows the warning instead.
                                If validacion = False Then
                                    ' Marks the route cancelled (status 0), stamps actualizacion
                                    ' and fechallegada with the server time, and records
                                    ' IDSucursal as the updating branch, matching the row by both
                                    ' key parts.
                                    Dim str = " update ruta set  actualizacion = now(), " &
                                                " status=0, " &
                                                " id_sucursalactualiza = " & IDSucursal & ", " &
                                                " fechallegada = now() " &
                                                " where id_ruta = " & idRuta.ToString(Globalization.CultureInfo.InvariantCulture) &
                                                " " &
                                                " and " &
                                                " id_rutasucursal = " & idRutaSucursal.ToString(Globalization.CultureInfo.InvariantCulture) &
                                                " " &
                                                " ;"

                                    cnx.manipuladorDatos(str, False)

                                Else
                                    ' The loop continues after this message, so the remaining
                                    ' ticked rows are still processed.
                                    ShowMessage.ShowMsg("La ruta " & row.Cells("id_ruta").Value & " no se puede cancelar " & vbCrLf & "porque ya tiene folios aceptados en sucursal.", ShowMsgImage.Alert)
                                    cerrar = False
                                End If
                            End If

                        Next

                        If cerrar Then
                            Close()
                        End If

                    End If

                Else

                    ShowMessage.ShowMsg("Seleccione al menos 1 ruta.", ShowMsgImage.Alert)

                End If

            Else

                ShowMessage.ShowMsg("No hay rutas pendientes.", ShowMsgImage.Info)

            End If

        Catch ex As Exception

            cnx.Log(ex.Message, Me.Name, "TerminarRuta()")

        End Try

    End Sub

    Private Sub TSCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSCancelar.Click

        TerminarRuta()

    End Sub

    ''' <summary>
    ''' Returns True at the first ticked row and False when none is ticked. It also returns False
    ''' when anything throws, for example a row without an ACEPTAR checkbox cell.
    ''' </summary>
    Private Function ValidarRuta() As Boolean

        Dim resp As Boolean

        Try

            For Each row As DataGridViewRow In DataGridRuta.Rows
                Dim chk As DataGridViewCheckBoxCell = TryCast(row.Cells("ACEPTAR"), DataGridViewCheckBoxCell)

                If Convert.ToBoolean(chk.Value) Then

                    resp = True
                    Return resp

                End If

            Next

            resp = False

        Catch ex As Exception

            resp = False

        End Try

        Return resp

    End Function

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click

        Close()

    End Sub

    ''' <summary>
    ''' A checkbox change otherwise stays a pending edit, so a toolbar click would read the old
    ''' value. Committing here updates Value as soon as the box is clicked.
    ''' </summary>
    Private Sub DataGridRuta_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridRuta.CurrentCellDirtyStateChanged

        If DataGridRuta.IsCurrentCellDirty Then
            DataGridRuta.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

    End Sub

    ''' <summary>
    ''' Runs on every close, including Escape and the close after a successful cancellation, so
    ''' FormRuta always reloads its route list.
    ''' </summary>
    Private Sub FormRutaCancela_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        FormRuta.MostrarRutaDia()

    End Sub

    Private Sub FormRutaCancela_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.Escape

                TSSalir.PerformClick()

            Case Keys.F9

                ' F9 acts only when the cancel button is both visible and enabled, so the shortcut
                ' follows the button's state.
                If TSCancelar.Visible And TSCancelar.Enabled Then
                    TSCancelar.PerformClick()
                End If

        End Select

    End Sub

End Class
