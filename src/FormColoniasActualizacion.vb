' The form reassigns every client from one colonia record to another, where a colonia is keyed by
' its id plus a branch id. The user picks the current and the new colonia in one of two ways:
' typing into a textbox, which fills a drop-down search grid through BusquedaGrid, or pressing F1
' or the button, which opens a lookup through ClassBusquedas.MuestraColonia. The chosen ids are
' kept in hidden labels, and any text change blanks those labels again. Picking the current
' colonia loads its clients into gridClientes and their count into lbTotal. TSActualizar then
' repoints the clients and the sales relations to the new colonia and deactivates the old one.
Imports MySql.Data.MySqlClient

Public Class FormColoniasActualizacion
    ''' <summary>
    ''' Shared by every query in the form; each catch block calls Desconectar on it before logging
    ''' through it.
    ''' </summary>
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones

    ''' <summary>
    ''' Escape closes the form by reusing the exit handler.
    ''' </summary>
    Private Sub FormColoniasActualizacion_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir_Click(sender, e)
        End If
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets both selections, the client grid and the total, then returns focus to the first box.
    ''' Blanking the textboxes raises their TextChanged handlers, which with empty text only clear
    ''' the id labels again.
    ''' </summary>
    Private Sub limpiar()
        txtColoniaActual.Text = ""
        lbIDColoniaActual.Text = ""
        lblIDColoniaActualSuc.Text = ""
        txtColoniaNueva.Text = ""
        lbIDColoniaNueva.Text = ""
        lblIDColoniaNuevaSuc.Text = ""
        gridClientes.DataSource = Nothing
        lbTotal.Text = "0"
        txtColoniaActual.Focus()
    End Sub
    Private Sub TSActualizar_Click(sender As Object, e As EventArgs) Handles TSActualizar.Click
        Try
            ' The ids are escaped because they are concatenated straight into the SQL below.
            Dim idColNueva As String = MySqlHelper.EscapeString(lbIDColoniaNueva.Text)
            Dim idColSucNueva As String = MySqlHelper.EscapeString(lblIDColoniaNuevaSuc.Text)
            Dim idColActual As String = MySqlHelper.EscapeString(lbIDColoniaActual.Text)
            Dim idColSucActual As String = MySqlHelper.EscapeString(lblIDColoniaActualSuc.Text)
            ' Runs only when the grid lists clients, so a colonia whose clients are not listed
            ' cannot be merged from here.
            If gridClientes.RowCount > 0 Then
                ' All four ids must be non-blank. They are blank whenever the textbox was edited
                ' after a pick, and the user is then shown the error message below.
                If Trim(idColNueva).Length > 0 And Trim(idColSucNueva).Length > 0 And Trim(idColActual).Length > 0 And Trim(idColSucActual).Length > 0 Then
                    ' Nothing is written unless the confirmation returns Ok.
                    If funciones.MensajeRespuesta("Se actualizarán los registros de la colonia: " & Trim(txtColoniaActual.Text) & vbCrLf & "Por la colonia: " & Trim(txtColoniaNueva.Text) & ", " & vbCrLf & "¿Desea continuar?") = MsgBoxResult.Ok Then
                        ' The three statements run one after another, in this order. The catch
                        ' below only logs and does not undo any statement that already ran.
                        ' Clients are moved and stamped with IDSucursal and the current time.
                        cnx.manipuladorDatos("update cliente set id_colonia='" & idColNueva & "', id_coloniasucursal='" & idColSucNueva & "', id_sucursalactualiza='" & IDSucursal & "', actualizacion=now() where id_colonia='" & idColActual & "' and id_coloniasucursal='" & idColSucActual & "';", False)
                        ' The colonia table keys its branch as id_sucursal rather than
                        ' id_coloniasucursal. Setting status=0 removes the old colonia from both
                        ' pickers, because they filter on status=1.
                        cnx.manipuladorDatos("update colonia set id_sucursalactualiza='" & IDSucursal & "', actualizacion=now(), status=0 where id_colonia='" & idColActual & "' and id_sucursal='" & idColSucActual & "';", False)
                        ' Sales-to-colonia relations follow the clients to the new ids.
                        cnx.manipuladorDatos("update relacionventacolonia set id_colonia='" & idColNueva & "', id_coloniasucursal='" & idColSucNueva & "' where id_colonia='" & idColActual & "' and id_coloniasucursal='" & idColSucActual & "';", False)
                        ShowMessage.ShowMsg("Se actualizó con éxito la información", ShowMsgImage.Info)
                        limpiar()
                    End If
                Else
                    ShowMessage.ShowMsg("Surgió un error al tratar de actualizar los registros, " & vbCrLf & "favor de comunicarse a Soporte", ShowMsgImage.Critical)
                    limpiar()
                End If
            Else
                ShowMessage.ShowMsg("No hay registros que actualizar.", ShowMsgImage.Alert)
            End If
        Catch x As Exception
            cnx.Desconectar()
            cnx.Log(x.Message, Me.Name, "TSActualizar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the current selection and the client grid first, so a cancelled lookup leaves no
    ''' stale clients. The lookup lists active colonias, newest first. The arguments 0, 2 and 1 line
    ''' up with the query's id_colonia, nombre and id_sucursal columns, in the same order as the
    ''' label, textbox and label passed before them.
    ''' </summary>
    Private Sub btnColoniaActual_Click(sender As Object, e As EventArgs) Handles btnColoniaActual.Click
        Try
            txtColoniaActual.Text = ""
            lbIDColoniaActual.Text = ""
            lblIDColoniaActualSuc.Text = ""
            gridClientes.DataSource = Nothing
            lbTotal.Text = "0"
            ClassBusquedas.MuestraColonia(cnx.DataTable("select c.id_colonia,c.id_sucursal,c.nombre,cp from colonia c inner join cp on (c.id_cp=cp.id_cp and c.id_cpsucursal=cp.ID_SUCURSALALTA) where c.status = 1 order by c.fechaalta desc"), lbIDColoniaActual, txtColoniaActual, lblIDColoniaActualSuc, 0, 2, 1, Me, 5, False)
            ' Clients load only when the lookup left both id labels filled.
            If Trim(lbIDColoniaActual.Text).Length > 0 And Trim(lblIDColoniaActualSuc.Text).Length > 0 Then
                BuscarClientesxColonia(Trim(lbIDColoniaActual.Text), Trim(lblIDColoniaActualSuc.Text))
            End If
        Catch x As Exception
            cnx.Desconectar()
            cnx.Log(x.Message, Me.Name, "btnColoniaActual_Click")
        End Try
    End Sub

    ''' <summary>
    ''' The client grid is left untouched here, because it always shows clients of the current
    ''' colonia, not the new one.
    ''' </summary>
    Private Sub btnColoniaNueva_Click(sender As Object, e As EventArgs) Handles btnColoniaNueva.Click
        Try
            txtColoniaNueva.Text = ""
            lbIDColoniaNueva.Text = ""
            lblIDColoniaNuevaSuc.Text = ""
            ClassBusquedas.MuestraColonia(cnx.DataTable("select c.id_colonia,c.id_sucursal,c.nombre,cp from colonia c inner join cp on (c.id_cp=cp.id_cp and c.id_cpsucursal=cp.ID_SUCURSALALTA) where c.status = 1 order by c.fechaalta desc"), lbIDColoniaNueva, txtColoniaNueva, lblIDColoniaNuevaSuc, 0, 2, 1, Me, 5, False)
        Catch x As Exception
            cnx.Desconectar()
            cnx.Log(x.Message, Me.Name, "btnColoniaNueva_Click")
        End Try
    End Sub
    ''' <summary>
    ''' Public, so it can be driven from outside the form. The inner join with telefono drops any
    ''' client without a matching telephone row. Such clients appear neither in the grid nor in the
    ''' count, yet the update in TSActualizar still moves them, since it filters only on the colonia
    ''' ids.
    ''' </summary>
    Public Sub BuscarClientesxColonia(ByVal idCol As String, ByVal idColSuc As String)
        Try
            If Trim(idCol).Length > 0 And Trim(idColSuc).Length > 0 Then
                gridClientes.DataSource = cnx.DataTable("select concat(c.nombre,' ',ifnull(c.apellido,'')) as CLIENTE,c.CALLE,c.NUMERO,c.INTERIOR, co.nombre as COLONIA, c.DETALLES,t.TELEFONO,if(c.status=1,'ACTIVO','INACTIVO') as 'STATUS' from cliente c  inner join colonia co on (co.id_colonia=c.id_colonia and co.id_sucursal=c.id_coloniasucursal) inner join telefono t on (t.id_telefono=c.id_telefono and t.id_sucursal=c.ID_TELEFONOSUCURSAL) where c.id_colonia='" & MySqlHelper.EscapeString(idCol) & "' and c.id_coloniasucursal='" & MySqlHelper.EscapeString(idColSuc) & "';")
                ' Runs the same joins and filter as the grid query, so lbTotal matches the number
                ' of grid rows.
                lbTotal.Text = cnx.DevolverCAMPO(Me.Name, "select count(*) from cliente c  inner join colonia co on (co.id_colonia=c.id_colonia and co.id_sucursal=c.id_coloniasucursal) inner join telefono t on (t.id_telefono=c.id_telefono and t.id_sucursal=c.ID_TELEFONOSUCURSAL) where c.id_colonia='" & MySqlHelper.EscapeString(idCol) & "' and c.id_coloniasucursal='" & MySqlHelper.EscapeString(idColSuc) & "';")
                If Me.gridClientes.RowCount > 0 Then
                    For Each fila As DataGridViewRow In gridClientes.Rows
                        ' The query aliases the column 'STATUS'; DataGridView column-name lookup
                        ' ignores case, so "status" finds it.
                        If fila.Cells("status").Value.ToString = "INACTIVO" Then
                            For Each celda As DataGridViewCell In Me.gridClientes.Rows(fila.Index).Cells
                                ' Each cell's colour is flipped rather than set. Freshly bound
                                ' rows are not green, so an INACTIVO row turns green on a new
                                ' load.
                                If celda.Style.BackColor = Color.Green Then
                                    celda.Style.BackColor = Color.White
                                Else
                                    celda.Style.BackColor = Color.Green
                                End If
                            Next
                        End If
                    Next
                End If
            End If
        Catch x As Exception
            cnx.Desconectar()
            cnx.Log(x.Message, Me.Name, "BuscarClientesxColonia")
        End Try
    End Sub
    ''' <summary>
    ''' One search helper per textbox, each created in the Shown handler. Until then they are
    ''' Nothing, so a non-empty text change before Shown would fail inside the TextChanged try
    ''' block.
    ''' </summary>
    Private WithEvents mClassBuscaColonia As BusquedaGrid
    Private WithEvents mClassBuscaColoniaNueva As BusquedaGrid
    ''' <summary>
    ''' When True, the next TextChanged skips the search, and the handler then resets the flag to
    ''' False.
    ''' </summary>
    Public busquedaGrid As Boolean

    ''' <summary>
    ''' Each helper is attached to its textbox and its own drop-down grid, 200 pixels tall. Column
    ''' 2, COLONIA in the search query, is the default.
    ''' </summary>
    Private Sub FormColoniasActualizacion_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        mClassBuscaColonia = New BusquedaGrid
        mClassBuscaColoniaNueva = New BusquedaGrid
        With mClassBuscaColonia
            .Iniciar(Me.txtColoniaActual, Me.gridColonia)
            .AltoLista = 200
            .ColumnaDefault = 2
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 53
        End With
        With mClassBuscaColoniaNueva
            .Iniciar(Me.txtColoniaNueva, Me.gridColoniaNueva)
            .AltoLista = 200
            .ColumnaDefault = 2
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 54
        End With

        ' Clearing happens after both helpers exist.
        Call limpiar()
    End Sub
    ''' <summary>
    ''' F1 opens the lookup. Enter moves on to the new colonia box.
    ''' </summary>
    Private Sub txtColoniaActual_KeyDown(sender As Object, e As KeyEventArgs) Handles txtColoniaActual.KeyDown
        If e.KeyCode = Keys.F1 Then
            btnColoniaActual_Click(sender, e)
        ElseIf e.KeyCode = Keys.Enter Then
            txtColoniaNueva.Focus()
        End If
    End Sub
    Private Sub txtColoniaNueva_KeyDown(sender As Object, e As KeyEventArgs) Handles txtColoniaNueva.KeyDown
        ' Enter in the second box goes straight to the update, which still asks for confirmation.
        If e.KeyCode = Keys.F1 Then
            btnColoniaNueva_Click(sender, e)
        ElseIf e.KeyCode = Keys.Enter Then
            TSActualizar_Click(sender, e)
        End If
    End Sub
    Private Sub TSLimpiar_Click(sender As Object, e As EventArgs) Handles TSLimpiar.Click
        Call limpiar()
    End Sub
    ''' <summary>
    ''' Keys typed while the drop-down grid has focus are forwarded to the textbox, and each change
    ''' there re-runs the search. Other keys are ignored.
    ''' </summary>
    Private Sub gridColonia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles gridColonia.KeyPress
        Try
            If (Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar)) Then
                txtColoniaActual.Text = txtColoniaActual.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtColoniaActual.Text.Length > 0 Then
                    ' Removes the last character; for example, "SAN" becomes Mid("SAN", 1, 2) =
                    ' "SA".
                    txtColoniaActual.Text = Mid(txtColoniaActual.Text, 1, Len(txtColoniaActual.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtColoniaActual.Text = txtColoniaActual.Text & " "
            End If

        Catch x As Exception
            cnx.Desconectar()
            cnx.Log(x.Message, Me.Name, "gridColonia_KeyPress")
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the current-colonia handler for the new colonia box.
    ''' </summary>
    Private Sub gridColoniaNueva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles gridColoniaNueva.KeyPress
        Try
            If (Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar)) Then
                txtColoniaNueva.Text = txtColoniaNueva.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtColoniaNueva.Text.Length > 0 Then
                    txtColoniaNueva.Text = Mid(txtColoniaNueva.Text, 1, Len(txtColoniaNueva.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtColoniaNueva.Text = txtColoniaNueva.Text & " "
            End If

        Catch x As Exception
            cnx.Desconectar()
            cnx.Log(x.Message, Me.Name, "gridColoniaNueva_KeyPress")
        End Try
    End Sub
    Private Sub txtColoniaActual_TextChanged(sender As Object, e As EventArgs) Handles txtColoniaActual.TextChanged
        Try
            ' Any edit invalidates the previous pick, so the ids must come from a fresh selection.
            lbIDColoniaActual.Text = ""
            lblIDColoniaActualSuc.Text = ""
            If Not (busquedaGrid) Then
                With mClassBuscaColonia
                    If txtColoniaActual.Text.Length > 0 Then
                        ' Matches active colonias whose name contains the trimmed, escaped text
                        ' anywhere; for example, "centro" matches "CENTRO NORTE".
                        .LlenarGrid(cnx.DataTable(" SELECT ID_COLONIA as NUM,c.id_sucursal/*C.ID_CPSUCURSAL*/,UPPER(NOMBRE) AS COLONIA, CI.CIUDAD, CP FROM colonia C " _
                                                   & " INNER JOIN CP ON (CP.ID_CP = C.ID_CP AND CP.ID_SUCURSALALTA = C.ID_CPSUCURSAL) " _
                                                   & " INNER JOIN ciudad ci on (ci.id_ciudad = cp.id_ciudad) " _
                                                   & " WHERE C.STATUS=1 and NOMBRE LIKE '%" & MySqlHelper.EscapeString(Trim(txtColoniaActual.Text)) & "%' ; "))

                        ' NUM and the branch id are hidden, leaving the name, city and postal code
                        ' visible.
                        .m_DataGridView.Columns(0).Visible = False
                        .m_DataGridView.Columns(1).Visible = False
                        .showList()
                    Else
                        lbIDColoniaActual.Text = ""
                        lblIDColoniaActualSuc.Text = ""
                    End If
                End With
            End If
            ' The flag is reset even when the search was skipped, so it suppresses only one
            ' change.
            busquedaGrid = False
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "txtColoniaActual_TextChanged")
        Catch x As Exception
            cnx.Desconectar()
            cnx.Log(x.Message, Me.Name, "txtColoniaActual_TextChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the current-colonia box, but against its own helper and labels.
    ''' </summary>
    Private Sub txtColoniaNueva_TextChanged(sender As Object, e As EventArgs) Handles txtColoniaNueva.TextChanged
        Try
            lbIDColoniaNueva.Text = ""
            lblIDColoniaNuevaSuc.Text = ""
            If Not (busquedaGrid) Then
                With mClassBuscaColoniaNueva
                    If txtColoniaNueva.Text.Length > 0 Then
                        .LlenarGrid(cnx.DataTable(" SELECT ID_COLONIA as NUM,c.id_sucursal/*C.ID_CPSUCURSAL*/,UPPER(NOMBRE) AS COLONIA, CI.CIUDAD, CP FROM colonia C " _
                                                   & " INNER JOIN CP ON (CP.ID_CP = C.ID_CP AND CP.ID_SUCURSALALTA = C.ID_CPSUCURSAL) " _
                                                   & " INNER JOIN ciudad ci on (ci.id_ciudad = cp.id_ciudad) " _
                                                   & " WHERE C.STATUS=1 and NOMBRE LIKE '%" & MySqlHelper.EscapeString(Trim(txtColoniaNueva.Text)) & "%' ; "))

                        .m_DataGridView.Columns(0).Visible = False
                        .m_DataGridView.Columns(1).Visible = False
                        .showList()
                    Else
                        lbIDColoniaNueva.Text = ""
                        lblIDColoniaNuevaSuc.Text = ""
                    End If
                End With
            End If
            busquedaGrid = False
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "txtColoniaNueva_TextChanged")
        Catch x As Exception
            cnx.Desconectar()
            cnx.Log(x.Message, Me.Name, "txtColoniaNueva_TextChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Loads the logo from every active row of imagen. The loop keeps the last row's image, and
    ''' with no rows imglogo keeps whatever it held before.
    ''' </summary>
    Private Sub FormColoniasActualizacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim consultaGet As New DataTable
        consultaGet = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        'Get de la imagen
        For Each row As Object In consultaGet.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox1.BackgroundImage = imglogo
    End Sub
End Class
