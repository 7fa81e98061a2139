' Edits the message printed on sales tickets and chooses which selling branches use it. The grid
' lists active selling branches with a check column. BuscarMensajeSucursal fills it from stored
' message-branch rows and sets column 4 on the rows that are stored, while user edits set column 3
' through the cell events. Saving either inserts the message and one branch row per grid row, or
' updates the message and then updates or inserts branch rows according to those two flags. The
' bBD field mutes the change handler while stored values are written, and limpiar resets the form
' after a save, a cancel or a new.
Imports MySql.Data.MySqlClient
Public Class FormAltaMensajeTicket
    ''' <summary>
    ''' Every query on the form goes through this one object, and each error handler calls
    ''' Desconectar on it before logging.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' True only while BuscarMensajeSucursal writes stored values into a row, so CellValueChanged
    ''' does not count those writes as user edits.
    ''' </summary>
    Dim bBD As Boolean = False

    ''' <summary>
    ''' A filled lblIDMensaje means a message is loaded, so the save updates it; otherwise it
    ''' inserts. The branch step runs only after the message step succeeds. Any exception that
    ''' reaches the Catch, including non-MySQL errors from altaMensajeSucursal, is logged without a
    ''' message box.
    ''' </summary>
    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        Dim IDMENSAJE As String = ""
        Try
            If Trim(txtMensaje.Text).Length <= 0 Then
                MsgBox("Escribe el mensaje de texto para el ticket, por favor", MsgBoxStyle.Information, "MENSAJE PARA TICKET DE VENTA")
                Exit Sub
            End If

            If Trim(lblIDMensaje.Text).Length > 0 Then
                If Not modificarMensaje() Then
                    MsgBox("Surgió un problema al intentar actualizar el mensaje. ", MsgBoxStyle.Critical, "Tienda Ejemplo")
                    Exit Sub
                End If
                If modificarMensajeSucursal() Then
                    MsgBox("Se actualizó la información correctamente.", MsgBoxStyle.Information, "Mensaje para ticket de Sucursales")
                Else
                    MsgBox("Surgió un problema al intentar actualizar las sucursales. ", MsgBoxStyle.Critical, "Tienda Ejemplo")
                End If
            Else
                ' An empty id means the insert failed, and then no branch rows are written and the
                ' form keeps the typed message.
                IDMENSAJE = altaMensaje()

                If Trim(IDMENSAJE).Length > 0 Then
                    If altaMensajeSucursal(Trim(IDMENSAJE)) Then
                        MsgBox("Se guardó la información correctamente.", MsgBoxStyle.Information, "Mensaje para ticket de Sucursales")
                    Else
                        MsgBox("Surgió un problema al intentar guardar las sucursales. ", MsgBoxStyle.Critical, "Tienda Ejemplo")
                    End If
                Else
                    MsgBox("Surgió un problema al intentar guardar el mensaje. ", MsgBoxStyle.Critical, "Tienda Ejemplo")
                    Exit Sub
                End If
            End If
            ' This runs after a successful edit or insert, so the form returns to a new, empty
            ' message.
            limpiar()
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click()")
        End Try
    End Sub
    ''' <summary>
    ''' Returns what manipuladorDatos gives back when its second argument is True, and the caller
    ''' uses that as the new message id. On an exception it logs and returns the empty string. The
    ''' message is tied to the session branch in ModuloVariablesGlobales.IDSucursal.
    ''' </summary>
    Private Function altaMensaje() As String
        Dim lastId As String = ""
        Try
            lastId = cnx.manipuladorDatos("insert into mensajeticket set mensaje='" & MySqlHelper.EscapeString(Trim(txtMensaje.Text)) & "', id_sucursal='" & ModuloVariablesGlobales.IDSucursal & "', fechaalta=now(), status=1;", True)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "altaMensaje()")
            Return lastId
        End Try
        Return lastId
    End Function
    ''' <summary>
    ''' Overwrites the text of the loaded message, reassigns it to the session branch and sets
    ''' status back to 1. It reports success whenever manipuladorDatos does not throw.
    ''' </summary>
    Private Function modificarMensaje() As Boolean
        Try
            cnx.manipuladorDatos("update mensajeticket set mensaje='" & MySqlHelper.EscapeString(Trim(txtMensaje.Text)) & "', id_sucursal='" & ModuloVariablesGlobales.IDSucursal & "', actualizacion=now(), status=1 where id_mensajeticket='" & Trim(lblIDMensaje.Text) & "';", False)
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "modificarMensaje()")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Syncs branch rows for an existing message using two grid flags. Column 4 is 1 when a stored
    ''' row exists, and column 3 is 1 when the check was changed.
    ''' </summary>
    Private Function modificarMensajeSucursal() As Boolean
        Dim bValor As Integer
        Try
            For Each rows As DataGridViewRow In DataGridSucursal.Rows
                Dim Cbx = TryCast(rows.Cells("APLICA"), DataGridViewCheckBoxCell)
                ' An empty check cell converts to False, so an untouched row is saved with status
                ' 0.
                If Convert.ToBoolean(Cbx.Value) = True Then
                    bValor = 1
                Else
                    bValor = 0
                End If

                ' Example: a stored branch whose check was toggled (3=1, 4=1) gets an update. A
                ' stored branch left alone (3=0, 4=1) gets no statement. A branch with no stored
                ' row (4=0) is inserted with its current check, whatever column 3 holds.
                If rows.Cells(3).Value = 1 And rows.Cells(4).Value = 1 Then
                    cnx.manipuladorDatos("update mensajeticketsucursal set status = " & bValor & ", " &
                                         "actualizacion = now() " &
                                         "where " &
                                         "id_mensajeticket = " & Trim(lblIDMensaje.Text) & " and " &
                                         "id_sucursal = " & rows.Cells(1).Value & " " & ";", False)
                ElseIf rows.Cells(4).Value = 0 Then
                    cnx.manipuladorDatos("insert into mensajeticketsucursal set id_sucursal = " & rows.Cells(1).Value & "  , id_mensajeticket=" &
                                         Trim(lblIDMensaje.Text) & ", " &
                                         "fechaalta=now(), status=" & bValor & " ;", False)
                End If
            Next
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "modificarMensajeSucursal()")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Soft-deletes by setting status 0 on the message, and its branch rows are not changed. The
    ''' search in btnBuscar_Click lists only status 1, so the message no longer appears there.
    ''' </summary>
    Private Function bajaMensaje() As Boolean
        Try
            cnx.manipuladorDatos("update mensajeticket set actualizacion=now(), status=0 where id_mensajeticket='" & Trim(lblIDMensaje.Text) & "';", False)
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "modificarMensajeSucursal()")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Inserts one branch row for every grid row, checked or not, with status 1 for checked rows
    ''' and 0 otherwise, all pointing at idMensaje. Only MySqlException is caught here; other
    ''' exceptions go up to the handler in TSGuardar_Click.
    ''' </summary>
    Private Function altaMensajeSucursal(ByVal idMensaje As String) As Boolean
        Dim bValor As Integer
        Try
            For Each rows As DataGridViewRow In DataGridSucursal.Rows
                Dim Cbx = TryCast(rows.Cells("APLICA"), DataGridViewCheckBoxCell)
                If Convert.ToBoolean(Cbx.Value) = True Then
                    bValor = 1
                Else
                    bValor = 0
                End If

                cnx.manipuladorDatos("insert into mensajeticketsucursal set id_sucursal = " & rows.Cells(1).Value & "  , id_mensajeticket=" &
                                         idMensaje & ", " &
                                         "fechaalta=now(), status=" & bValor & " ;", False)
            Next
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "altaMensajeSucursal()")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Fills the grid and clears the fields when the form first appears.
    ''' </summary>
    Private Sub FormAltaMensajeTicket_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            limpiar()
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "FormAltaMensajeTicket_Shown()")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing lblIDMensaje switches the next save to insert mode. The query adds two constant
    ''' columns, modificacion and bd, both 0, which later serve as the grid's changed and stored
    ''' flags.
    ''' </summary>
    Private Sub limpiar()
        Try
            lblIDMensaje.Text = ""
            txtIDMensaje.Text = ""
            txtMensaje.Text = ""
            DataGridSucursal.DataSource = cnx.DataTable("select id_sucursal,nombre, 0 as modificacion, 0 as bd from sucursal where venta=1 and status=1 ;")
            ' If the box was checked, this raises CheckTodas_CheckedChanged, which clears the
            ' checks on the freshly loaded rows.
            CheckTodas.Checked = False
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "limpiar()")
        End Try
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets every row's check to the box's state. Stored rows (column 4 = 1) also get column 3 set,
    ''' so the next save in update mode writes them. Unstored rows are inserted on that save anyway.
    ''' </summary>
    Private Sub CheckTodas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckTodas.CheckedChanged
        Dim Marca As Boolean = False
        If CheckTodas.Checked = True Then Marca = True

        For Each rows As DataGridViewRow In DataGridSucursal.Rows
            If rows.Cells(4).Value = 1 Then
                rows.Cells(0).Value = Marca
                rows.Cells(3).Value = 1
            Else
                rows.Cells(0).Value = Marca
            End If
        Next
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' The ids are cleared first, so a search that returns nothing leaves the form in insert mode.
    ''' Branches are loaded only when MuestraArticulo filled both the label and the text box.
    ''' </summary>
    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Try
            txtIDMensaje.Text = ""
            lblIDMensaje.Text = ""
            ClassBusquedas.MuestraArticulo(cnx.DataTable("select m.id_mensajeticket as NUM, MENSAJE from mensajeticket m where m.status=1;"), lblIDMensaje, txtIDMensaje, 0, 0, Me, 5, Nothing, 0)
            If txtIDMensaje.Text.Length > 0 And lblIDMensaje.Text.Length > 0 Then
                BuscarMensajeSucursal()
            End If
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the branch grid with zeroed flags, then walks the stored message-branch rows for the
    ''' loaded id. Each reader row sets the message text. For the grid row whose id matches as a
    ''' string, it sets the check from the stored status and sets column 4 to 1. If no rows come
    ''' back, the grid is reloaded once more and txtMensaje keeps whatever it held before.
    ''' </summary>
    Sub BuscarMensajeSucursal()
        Dim dr As MySqlDataReader
        Dim bRetorno As Boolean
        Try
            DataGridSucursal.DataSource = cnx.DataTable("select id_sucursal,nombre, 0 as modificacion, 0 as bd from sucursal where venta=1 and status=1 ;")
            dr = cnx.consulta("select ms.id_sucursal,ms.status,m.mensaje from mensajeticket m inner join mensajeticketsucursal ms on (m.id_mensajeticket=ms.id_mensajeticket) where m.id_mensajeticket='" & Trim(lblIDMensaje.Text) & "';")
            If dr.HasRows Then
                Do While dr.Read
                    txtMensaje.Text = dr.GetValue(2)


                    For Each rows As DataGridViewRow In DataGridSucursal.Rows
                        If Convert.ToString(rows.Cells(1).Value) = dr.GetValue(0) Then
                            ' Set around the writes so CellValueChanged does not mark column 3 for
                            ' stored values.
                            bBD = True
                            If dr.GetValue(1) = 1 Then
                                rows.Cells(0).Value = True
                                rows.Cells(4).Value = 1
                            Else
                                rows.Cells(0).Value = False
                                rows.Cells(4).Value = 1
                            End If
                            bBD = False
                        End If
                    Next

                Loop

                bRetorno = True
            Else
                bRetorno = False
            End If
            ' The reader is closed and the connection released before the possible second reload.
            dr.Close()
            cnx.Desconectar()
            If Not bRetorno Then DataGridSucursal.DataSource = cnx.DataTable("select id_sucursal,nombre, 0 as modificacion, 0 as bd from sucursal where venta=1 and status=1 ;")

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "BuscarMensajeSucursal()")
        End Try
    End Sub
    ''' <summary>
    ''' Marks column 3 after a check in the APLICA column changes, which is what
    ''' modificarMensajeSucursal needs to update a stored row. Header events (row -1) and writes
    ''' made while bBD is True are ignored.
    ''' </summary>
    Private Sub DataGridSucursal_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridSucursal.CellValueChanged
        If e.RowIndex = -1 Then Exit Sub
        If Not bBD Then
            If Me.DataGridSucursal.Columns(e.ColumnIndex).Name = "APLICA" Then
                'Capturamos el valor del checkbox
                Dim row = Me.DataGridSucursal.Rows(e.RowIndex)
                Dim chk As DataGridViewCheckBoxCell = TryCast(row.Cells("APLICA"), DataGridViewCheckBoxCell)
                DataGridSucursal(3, DataGridSucursal.CurrentRow.Index).Value = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Commits a check click at once, so CellValueChanged fires on the click instead of when the
    ''' cell loses focus.
    ''' </summary>
    Private Sub DataGridSucursal_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridSucursal.CurrentCellDirtyStateChanged
        If DataGridSucursal.IsCurrentCellDirty Then
            DataGridSucursal.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Acts only on a loaded message, and only when the confirmation returns Ok. On success the
    ''' form is reset to a new message.
    ''' </summary>
    Private Sub TSCancelar_Click(sender As Object, e As EventArgs) Handles TSCancelar.Click
        If Trim(lblIDMensaje.Text).Length > 0 Then
            If funciones.MensajeRespuesta("Se dará de baja el mensaje para ticket de sucursal, ¿Desea continuar?") = MsgBoxResult.Ok Then
                If bajaMensaje() Then
                    limpiar()
                Else
                    MsgBox("Surgió un problema al intentar dar de baja el mensaje. ", MsgBoxStyle.Critical, "Tienda Ejemplo")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape runs the same handler as the exit button.
    ''' </summary>
    Private Sub FormAltaMensajeTicket_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir_Click(sender, e)
        End If
    End Sub
End Class
