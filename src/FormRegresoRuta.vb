' Shows a delivery driver the routes they accepted that are still open, and lets them close those
' routes. Shown and the refresh button call Buscar, which fills DataGridRuta with one row per
' route and then colours each row through pintarGrid. The colour depends on whether any sale on
' the route is still unfilled, which the NS column records. TerminarRuta reads the same grid: it
' refuses while any NS cell holds text, and otherwise, after confirmation, marks every listed
' route as status 2. The checkbox handlers only recolour rows, using the same green and orange
' rule as pintarGrid.
Imports MySql.Data.MySqlClient

Public Class FormRegresoRuta
    Dim cnx As New ClassConexion()
    Dim funciones As New ClassFunciones()
    ''' <summary>
    ''' IDUSer and IDUSerSuc must be set by the caller before the form is shown, because the Shown
    ''' handler runs the query filtered by them.
    ''' </summary>
    Public IDUSer As Integer
    Public IDUSerSuc As Integer
    Public NombreUser As String

    Private Sub FormRegresoRuta_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub FormRegresoRuta_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The query runs once the form first appears, and the refresh button runs it again.
        Buscar()
    End Sub

    Private Sub Buscar()
        Try
            ' Clearing the grid first keeps a refresh from appending duplicate rows.
            DataGridRuta.Rows.Clear()
            ' Only routes with status 1 that this user and branch accepted are kept. Every join is
            ' an inner join, so a route with no active (status 1) sale does not appear. Grouping
            ' by id_ruta gives one row per route. For each unfilled sale (surtido = 0), NS adds
            ' the selling branch name, ' FOLIO:' and the sale id; filled sales add an empty
            ' string, and the commas are then replaced with spaces. Example: three filled sales
            ' give ",,", which becomes two spaces; the Trim below reduces that to "", so the route
            ' counts as clear.
            Dim dtReader As MySqlDataReader = cnx.consulta(" select r.id_ruta, concat(u.nombre,' ',u.apellido) as repartidor, " & _
                                                            "(select group_concat(nombre) from sucursal s  " & _
                                                            "inner join rutadetalle rd on (rd.id_sucursal = s.id_sucursal) where ID_RUTA=r.ID_RUTA and rd.id_rutasucursal=r.id_rutasucursal) as sucursales, " & _
                                                            "r.id_usuarioacepta, " & _
                                                            "r.id_usuarioaceptasucursal, " & _
                                                            "r.id_rutasucursal, " & _
                                                            "rd2.ID_RUTADETALLE, " & _
                                                            "rdv.ID_RUTADETALLEVENTA, " & _
                                                            "v.ID_VENTAINTERNA ," & _
                                                            "v.surtido, " & _
                                                            "replace(group_concat(if(v.surtido=0,concat(s.nombre,' FOLIO:',v.id_ventainterna),'')),',',' ') as NS " & _
                                                            "from ruta r  " & _
                                                            "inner join usuario u on (r.id_usuarioacepta = u.id_usuario and r.id_usuarioaceptasucursal = u.id_sucursal) " & _
                                                            "inner join rutadetalle rd2 on (rd2.ID_RUTA = r.ID_RUTA and rd2.id_rutasucursal=r.id_rutasucursal) " & _
                                                            "inner join sucursal s2 on (s2.id_sucursal = rd2.id_sucursal) " & _
                                                            "inner join rutadetalleventa rdv on (rdv.ID_RUTADETALLE = rd2.ID_RUTADETALLE and rdv.id_rutadetallesucursal=rd2.id_rutadetallesucursal) " & _
                                                            "inner join ventainterna v on (v.id_ventainterna = rdv.ID_VENTAINTERNA and v.id_sucursal=rdv.id_ventainternasucursal) " & _
                                                            "inner join sucursal s on (s.id_sucursal = v.id_sucursalventa) " & _
                                                            "where r.status=1 and r.id_usuarioacepta = '" & Me.IDUSer & "' and r.id_usuarioaceptasucursal = '" & Me.IDUSerSuc & "' and v.status = 1 " & _
                                                            "group by r.id_ruta ;")
            If dtReader.HasRows Then
                While dtReader.Read()
                    ' The leading 0 fills the grid's first column, and the eleven query values
                    ' follow in SELECT order. The grid's column order must therefore match the
                    ' SELECT list.
                    DataGridRuta.Rows.Add(0, _
                                          dtReader.GetValue(0), _
                                          dtReader.GetValue(1), _
                                          dtReader.GetValue(2), _
                                          dtReader.GetValue(3), _
                                          dtReader.GetValue(4), _
                                          dtReader.GetValue(5), _
                                          dtReader.GetValue(6), _
                                          dtReader.GetValue(7), _
                                          dtReader.GetValue(8), _
                                          dtReader.GetValue(9), _
                                          Trim(dtReader.GetValue(10)))
                End While
            End If
            dtReader.Close()
            cnx.Desconectar()
            ' Colouring runs only after the reader has been fully read, and only when no exception
            ' was raised.
            pintarGrid()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarRutaDia()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarRutaDia()")
        End Try
    End Sub

    Private Sub pintarGrid()
        Dim row As DataGridViewRow
        For Each row In DataGridRuta.Rows
            ' An empty NS means every sale on the route is filled, so the row is green; any text
            ' lists pending folios, so the row is orange. This test relies on Buscar having
            ' trimmed NS.
            If row.Cells("NS").Value = "" Then
                row.DefaultCellStyle.BackColor = Color.LightGreen
            Else
                row.DefaultCellStyle.BackColor = Color.DarkOrange
            End If
        Next
    End Sub

    Private Sub TSTerminar_Click(sender As Object, e As EventArgs) Handles TSTerminar.Click
        TerminarRuta()
    End Sub

    Private Sub TerminarRuta()
        ' With no rows, the user is only told that there are no pending routes.
        If Me.DataGridRuta.RowCount > 0 Then

            Dim row As DataGridViewRow

            ' A single route with pending folios blocks closing all of them, and nothing is
            ' written to the database in that case.
            For Each row In Me.DataGridRuta.Rows
                If Trim(row.Cells("NS").Value) <> "" Then
                    ShowMessage.ShowMsg("Tienes folios pendientes por cargar. Verificalo con la sucursal correspondiente.", ShowMsgImage.Critical)
                    Exit Sub
                End If
            Next


            If ShowMessage.ShowMsg("¿Desea dar por finalizada su ruta?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                ' Every listed route is updated, whether or not its ACEPTAR box is ticked. Each
                ' UPDATE is keyed by route, route branch, accepting user and that user's branch,
                ' all read from the row's cells. It sets status 2 and stamps the arrival and
                ' update times with the database server's clock.
                For Each row In DataGridRuta.Rows
                    cnx.manipuladorDatos(" update ruta set " & _
                                            " actualizacion = now(), " & _
                                            " status=2, " & _
                                            " id_sucursalactualiza = 16 , " & _
                                            " fechallegada = now() " & _
                                            " where id_ruta = " & row.Cells("id_ruta").Value & " " & _
                                            " and " & _
                                            " id_rutasucursal = " & row.Cells("id_rutasucursal").Value & " " & _
                                            " and " & _
                                            " id_usuarioacepta = " & row.Cells("id_usuario").Value & " " & _
                                            " and " & _
                                            " id_usuarioaceptasucursal = " & row.Cells("id_usuariosucursal").Value & " " & _
                                            " ;", False)
                Next
                ShowMessage.ShowMsg("Se han finalizado las rutas.", ShowMsgImage.Info)
                ' The form closes right after the updates, so the grid is not reloaded.
                Me.Close()
            End If
        Else
            ShowMessage.ShowMsg("No hay rutas pendientes.", ShowMsgImage.Info)
        End If
    End Sub

    Private Sub CancelarRuta()

    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub DataGridRuta_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridRuta.CurrentCellDirtyStateChanged
        ' Committing at once makes a checkbox click take effect immediately rather than only when
        ' the cell loses focus.
        If DataGridRuta.IsCurrentCellDirty Then
            ' This fires the cell value changed handler below
            DataGridRuta.CommitEdit(DataGridViewDataErrorContexts.Commit)

        End If
    End Sub

    Private Sub DataGridRuta_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridRuta.CellValueChanged
        ' Header cells report row index -1 and are ignored.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        If DataGridRuta.Columns(e.ColumnIndex).Name = "ACEPTAR" Then
            Dim row As DataGridViewRow = DataGridRuta.Rows(e.RowIndex)
            Dim Cell1 As DataGridViewCheckBoxCell = TryCast(row.Cells("ACEPTAR"), DataGridViewCheckBoxCell)
            If CBool(Cell1.Value) = True Then
                ' A ticked box turns the row light blue.
                DataGridRuta.CurrentRow.DefaultCellStyle.BackColor = Color.LightBlue
            Else
                ' Unticking restores the same green or orange colour that pintarGrid would give
                ' the row.
                If row.Cells("NS").Value = "" Then
                    row.DefaultCellStyle.BackColor = Color.LightGreen
                Else
                    row.DefaultCellStyle.BackColor = Color.DarkOrange
                End If
            End If
        End If
    End Sub

    Private Sub TSCancelar_Click(sender As Object, e As EventArgs) Handles TSCancelar.Click
    End Sub

    Private Sub TSRefrescar_Click(sender As Object, e As EventArgs) Handles TSRefrescar.Click
        ' Reloading from the database also clears every ticked box, because Buscar fills the first
        ' column with 0 again.
        Call Buscar()
    End Sub
End Class
