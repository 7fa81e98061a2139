' Records an increase to automatic orders for one sales branch and one supplier branch over a date
' range. On show, the form proposes the next id_festivo, fills the branch, supplier and
' increase-type combos, loads matching articles into the grid and shows one increase column.
' Values are typed per article, or one value is applied to every row through btnAgregar; changing
' a combo reloads or zeroes the grid. Saving calls Validar to reject a repeated start date, writes
' one header and one detail per value above zero in a transaction, then zeroes the grid through
' Limpiar.
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar.Controls

Public Class FormAumentoPedidos
    ''' <summary>
    ''' Shared by every query on the form; GuardarDetalle uses its transaction connection, which
    ''' TSGuardar_Click opens.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Reassigned in dgvArticulos_EditingControlShowing each time a cell edit starts, so the
    ''' Handles clause on cellTextBox_KeyPress follows whichever text cell is being edited.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl

    ''' <summary>
    ''' Appends rows to dgvArticulos without clearing it, so callers clear the grid first. It keeps
    ''' active inventory of the branch in comboZona whose area is supplied by the branch in
    ''' ComboTipoArticulo, with both produccionsucursal and compraproveedorsuc at zero.
    ''' </summary>
    Private Sub MostrarArticulos()
        Dim strSQL As String = ""
        Dim id_Area As Integer
        Dim dt As New DataTable
        Try
            id_Area = ComboTipoArticulo.SelectedValue
            dt = cnx.DataTable(" select I.ID_ARTICULO as id_articulo,NOMBRE as articulo " &
                                   " from inventario I " &
                                   " inner join articulo a on (a.ID_ARTICULO = i.ID_ARTICULO) " &
                                   " inner join linea l on (l.ID_LINEA = a.ID_linea)  " &
                                   " inner join area are on (are.id_area = l.id_area)  " &
                                   " inner join unidad u on (a.ID_UNIDAD = u.ID_UNIDAD)  " &
                                   " left join articulorangosucursal ars on (ars.id_articulo=i.id_articulo and ars.status=1 and ars.id_sucursal=i.id_sucursal) " &
                                   " left join unidad urs on (urs.ID_UNIDAD = ars.id_unidad) " &
                               " left join articulorango ar on (ar.ID_ARTICULO = i.ID_ARTICULO)  " &
                                   " left join unidad ur on (ur.ID_UNIDAD = AR.id_unidad)  " &
                                   " where i.ID_SUCURSAL=  " & comboZona.SelectedValue &
                                   " and a.produccionsucursal=0 and i.status=1 " &
                                   " and are.id_sucursalproveedor=" & id_Area & " " &
                                   " AND A.COMPRAPROVEEDORSUC = 0 " &
                                   " order by a.clave; ")

            If dt.Rows.Count > 0 Then
                For Each Row As DataRow In dt.Rows
                    ' Each row gets the id, the name and a zero for both increase columns, which
                    ' the rest of the form reaches by index 2 and 3.
                    Me.dgvArticulos.Rows.Add(Row(0), Row(1), 0, 0)
                Next
            End If
            ' The name column is locked, so only the increase columns remain editable.
            dgvArticulos.Columns(1).ReadOnly = True
            funciones.AlternarColoresGrid(dgvArticulos)
            cnx.Desconectar()
        Catch ex As MySqlException
            ' Only MySQL errors are caught here; they are logged under this method's tag instead
            ' of being shown.
            cnx.Log(ex.Message, Me.Name, "MostrarArticulosPedido")
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: the combos must be filled before MostrarArticulos reads their
    ''' SelectedValue, and llenarCombo must run before Combo_Combo reads the increase type.
    ''' </summary>
    Private Sub FormAumentoPedidos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Proposes the highest saved id_festivo plus one. For example, 41 gives 42, and an empty
        ' table gives 1. The saved detail uses the id returned by the insert, not this text.
        txtIdFestivo.Text = cnx.DevolverCAMPO(Me.Name, "Select id_festivo From aumentopedido order by id_festivo desc limit 1")
        If txtIdFestivo.Text = "" Then
            txtIdFestivo.Text = 1
        Else
            txtIdFestivo.Text += 1
        End If

        ' The union adds a placeholder with id 0 ahead of the active sales branches.
        cnx.LlenarCombo("SELECT 0 AS id_sucursal,'SELECCIONE UNA SUCURSAL' AS nombre UNION SELECT id_sucursal,nombre FROM sucursal where status = 1 and venta = 1", comboZona, "nombre", "id_sucursal")
        ' Lists only branches that supply some area; GROUP BY keeps one entry per branch.
        cnx.LlenarCombo("select s.NOMBRE AS NOMBRE, S.ID_SUCURSAL AS ID_SUCURSAL from area a inner join sucursal s on (a.id_sucursalproveedor = s.ID_SUCURSAL) GROUP BY S.ID_SUCURSAL;", ComboTipoArticulo, "NOMBRE", "ID_SUCURSAL")
        llenarCombo()
        MostrarArticulos()
        Combo_Combo()
        dtpFecha_Inicio.Value = Date.Now
        dtpFecha_Fin.Value = Date.Now
    End Sub

    ''' <summary>
    ''' Builds an in-memory source for cmb_TipoAumento: id 1 is PORCENTAJE and id 2 is CANTIDAD.
    ''' GuardarDetalle saves the selected id as tipoaumento.
    ''' </summary>
    Sub llenarCombo()
        Dim dt As New DataTable
        Dim Row As DataRow
        Row = dt.NewRow
        dt.Columns.Add("id", Type.GetType("System.Int32"))
        dt.Columns.Add("Descripcion", Type.GetType("System.String"))
        dt.Columns.Add("id_1", Type.GetType("System.Int32"))
        dt.Columns.Add("Descripcion_1", Type.GetType("System.String"))
        Row("id") = 1
        Row("Descripcion") = "PORCENTAJE"
        dt.Rows.Add(Row)
        Row = dt.NewRow
        Row("id") = 2
        Row("Descripcion") = "CANTIDAD"
        dt.Rows.Add(Row)

        cmb_TipoAumento.ValueMember = "id"
        cmb_TipoAumento.DisplayMember = "Descripcion"
        ' Binding the DataSource selects the first row, so percentage (1) is the starting type
        ' that Combo_Combo sees on show.
        cmb_TipoAumento.DataSource = dt
    End Sub

    Private Sub comboZona_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles comboZona.SelectionChangeCommitted
        ' Clearing is required because MostrarArticulos appends rows.
        dgvArticulos.Rows.Clear()
        MostrarArticulos()
    End Sub

    Private Sub ComboTipoArticulo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboTipoArticulo.SelectionChangeCommitted
        dgvArticulos.Rows.Clear()
        MostrarArticulos()

        For i = 0 To dgvArticulos.RowCount - 1
            dgvArticulos.Rows(i).Cells("aumento_porcentaje").Value = 0
            dgvArticulos.Rows(i).Cells("aumento_cantidad").Value = 0
        Next
    End Sub

    ''' <summary>
    ''' Zeroes both columns so that a value typed under one type is not saved with the other type's
    ''' id.
    ''' </summary>
    Private Sub cmb_TipoAumento_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmb_TipoAumento.SelectionChangeCommitted
        Combo_Combo()
        For i = 0 To dgvArticulos.RowCount - 1
            dgvArticulos.Rows(i).Cells("aumento_porcentaje").Value = 0
            dgvArticulos.Rows(i).Cells("aumento_cantidad").Value = 0
        Next
    End Sub

    ''' <summary>
    ''' With type 1, the percentage column is shown and the quantity column is hidden; any other
    ''' value does the reverse. btnAgregar_Click and TSGuardar_Click decide which column to use by
    ''' checking this visibility.
    ''' </summary>
    Public Sub Combo_Combo()
        If cmb_TipoAumento.SelectedValue = 1 Then
            dgvArticulos.Columns("aumento_porcentaje").Visible = True
            If dgvArticulos.Columns("aumento_cantidad") Is Nothing Then
            Else
                dgvArticulos.Columns("aumento_cantidad").Visible = False
            End If

        Else
            dgvArticulos.Columns("aumento_cantidad").Visible = True
            If dgvArticulos.Columns("aumento_porcentaje") Is Nothing Then
                dgvArticulos.Columns("aumento_cantidad").Visible = True
            Else
                dgvArticulos.Columns("aumento_porcentaje").Visible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Captures the editing textbox so that its keystrokes can be filtered. The cell is also drawn
    ''' in bold 10-point type on beige while it is being edited.
    ''' </summary>
    Private Sub dgvArticulos_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvArticulos.EditingControlShowing


        Me.cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)

        Dim cs As DataGridViewCellStyle = e.CellStyle

        With cs
            .Font = New Font(cs.Font.FontFamily, 10, FontStyle.Bold)
            .BackColor = Color.Beige
        End With
    End Sub

    ''' <summary>
    ''' Applies only to columns 2 and 3. Digits and control keys pass, a single period is allowed,
    ''' and any other key is dropped. For example, "." in an empty cell becomes "0.", "12" followed
    ''' by "." becomes "12.", and "12.5" followed by "." is rejected.
    ''' </summary>
    Private Sub cellTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cellTextBox.KeyPress
        Dim indiceColumna As Integer = dgvArticulos.CurrentCell.ColumnIndex
        Dim txt As TextBox = TryCast(sender, TextBox)


        Try
            If indiceColumna = 2 Or indiceColumna = 3 Then
                If txt Is Nothing Then
                    e.Handled = True
                    Exit Sub
                End If

                Dim separadorDecimal As String = Nothing
                Dim conPuntoDecimal As Boolean
                Dim quieroEscribirloAqui As Boolean

                If e.KeyChar = "."c Then


                    separadorDecimal = "."
                    ' SendKeys types "0" and "." again, and both come back through this handler as
                    ' accepted keys. The original period is marked handled so it is not entered
                    ' twice.
                    If txt.TextLength = 0 Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" + separadorDecimal + "}")
                        e.Handled = True
                        Exit Sub
                    End If
                    conPuntoDecimal = True
                    quieroEscribirloAqui = True

                Else

                    Dim esDigito, esControl As Boolean
                    esDigito = Char.IsDigit(e.KeyChar)
                    esControl = Char.IsControl(e.KeyChar)

                    If esDigito OrElse esControl Then
                        quieroEscribirloAqui = True
                    Else
                        e.Handled = True
                        Exit Sub
                    End If

                End If

                ' When the whole text is selected, clearing it first lets the checks below treat
                ' the cell as empty. A period typed over a selection therefore becomes "0."
                ' instead of being rejected by the period already there.
                If quieroEscribirloAqui And txt.SelectionLength = txt.TextLength Then
                    txt.Text = String.Empty

                End If

                If conPuntoDecimal Then
                    If txt.Text.Length <= 0 And separadorDecimal = "." Then
                        SendKeys.Send("{0}")
                        SendKeys.Send("{" + separadorDecimal + "}")
                        e.Handled = True
                        Exit Sub
                    Else

                        ' A second period is rejected, so the value keeps at most one decimal
                        ' point.
                        If txt.Text.IndexOf(separadorDecimal) >= 0 Then
                            e.Handled = True
                            Exit Sub
                        End If

                    End If
                End If

            End If

        Catch ex As System.Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try

    End Sub

    ''' <summary>
    ''' In general mode, the grid is locked and the single value in txtCantidad, applied by
    ''' btnAgregar, is the only input. Both increase columns are reset to zero.
    ''' </summary>
    Private Sub rdb_General_CheckedChanged(sender As Object, e As EventArgs) Handles rdb_General.CheckedChanged
        If rdb_General.Checked = True Then
            dgvArticulos.ReadOnly = True
        Else
            dgvArticulos.ReadOnly = False
        End If
        txtCantidad.Enabled = True
        btnAgregar.Enabled = True
        For i = 0 To dgvArticulos.Rows.Count - 1
            dgvArticulos.Rows(i).Cells(2).Value = 0
            dgvArticulos.Rows(i).Cells(3).Value = 0
        Next
        txtCantidad.Focus()
    End Sub

    ''' <summary>
    ''' Read-only follows rdb_General, as in the handler above. Here, txtCantidad and btnAgregar are
    ''' disabled so that values are typed per row.
    ''' </summary>
    Private Sub rdb_Articulo_CheckedChanged(sender As Object, e As EventArgs) Handles rdb_Articulo.CheckedChanged
        If rdb_General.Checked = True Then
            dgvArticulos.ReadOnly = True
        Else
            dgvArticulos.ReadOnly = False
        End If
        txtCantidad.Enabled = False
        btnAgregar.Enabled = False
        For i = 0 To dgvArticulos.Rows.Count - 1
            dgvArticulos.Rows(i).Cells(2).Value = 0
            dgvArticulos.Rows(i).Cells(3).Value = 0
        Next
    End Sub

    ''' <summary>
    ''' SoloNumeros sees the key first. Enter with text present then runs the same action as
    ''' clicking btnAgregar.
    ''' </summary>
    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        Dim ev As EventArgs = New EventArgs
        funciones.SoloNumeros(e)
        If Asc(e.KeyChar) = Keys.Enter Then
            If txtCantidad.Text <> "" Then
                btnAgregar_Click(sender, ev)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the text into every row of whichever increase column is visible. The percentage
    ''' column (index 2) is checked first.
    ''' </summary>
    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        If txtCantidad.Text <> "" Then
            If dgvArticulos.Columns(2).Visible = True Then
                For i = 0 To dgvArticulos.Rows.Count - 1
                    dgvArticulos.Rows(i).Cells(2).Value = txtCantidad.Text
                Next
            ElseIf dgvArticulos.Columns(3).Visible = True Then
                For i = 0 To dgvArticulos.Rows.Count - 1
                    dgvArticulos.Rows(i).Cells(3).Value = txtCantidad.Text
                Next
            End If

        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validar is checked first, using the start date formatted as yyyy-MM-dd. A False result,
    ''' whether from a duplicate or an error, ends the save silently here, because Validar shows its
    ''' own message for a duplicate.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim idrecp As Integer
        If Validar(dtpFecha_Inicio.Value.Date.ToString("yyyy-MM-dd")) = False Then

        Else
            If dgvArticulos.Rows.Count = 0 Then
                Exit Sub
            End If

            ' The comparison uses the full DateTime values, so two picks on the same day compare
            ' by their time of day.
            If dtpFecha_Fin.Value < dtpFecha_Inicio.Value Then
                ShowMessage.ShowMsg("La fecha final no puede ser menor a la inicial. Favor de verificar", ShowMsgImage.Critical)
                Exit Sub
            End If

            If MessageBox.Show("Una vez realizado el movimiento no se podrán realizar modificaciones y este afectara los Pedidos Automáticos." & _
                               "¿Desea Continuar?", "", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Try
                    ' The header and its details are saved in one transaction, so a failing detail
                    ' leaves nothing saved. The value returned here becomes id_festivo for each
                    ' detail row.
                    cnx.ConectarTransaccion()
                    cnx.iniciarTransaccion()
                    idrecp = cnx.manipuladorDatosConTransaccion("INSERT INTO aumentopedido " & _
                                                  "(id_sucursal,id_usuario,fecha_inicio,fecha_fin,id_area,fechaalta,status) " & _
                                                  "VALUES (" & comboZona.SelectedValue & "," & IDUsuario & _
                                                  ",'" & funciones.ConvertirFechaaMysql(dtpFecha_Inicio.Value.Date) & "', " & _
                                                  "'" & funciones.ConvertirFechaaMysql(dtpFecha_Fin.Value.Date) & "' ," & _
                                                  ComboTipoArticulo.SelectedValue & "," & _
                                                  "now()" & _
                                                  ",1" & _
                                                  ");", True)

                    ' Only the visible column is saved, and only values above zero. For example,
                    ' rows holding 5, 0 and 2.5 produce two detail rows.
                    If dgvArticulos.Columns("aumento_porcentaje").Visible = True Then
                        For i = 0 To dgvArticulos.RowCount - 1
                            If dgvArticulos.Rows(i).Cells("aumento_porcentaje").Value > 0 Then
                                GuardarDetalle(idrecp, dgvArticulos.Rows(i).Cells("id_articulo").Value, _
                                    dgvArticulos.Rows(i).Cells("aumento_porcentaje").Value)
                            End If

                        Next
                    Else
                        For i = 0 To dgvArticulos.RowCount - 1
                            If dgvArticulos.Rows(i).Cells("aumento_cantidad").Value > 0 Then
                                GuardarDetalle(idrecp, dgvArticulos.Rows(i).Cells("id_articulo").Value, _
                                    dgvArticulos.Rows(i).Cells("aumento_cantidad").Value)
                            End If

                        Next
                    End If

                    ' Commits the transaction and closes its connection. Limpiar then zeroes the
                    ' values but keeps the loaded articles.
                    cnx.finalizarTransaccion()
                    cnx.DesconectarTransaccion()

                    ShowMessage.ShowMsg("Información Guardada Correctamente", ShowMsgImage.Info)
                    Limpiar()
                Catch ex As Exception
                    ' Any failure in the header, a detail or the commit rolls everything back. The
                    ' grid values are kept, so the save can be repeated.
                    cnx.deshacerTransaccion()
                    cnx.DesconectarTransaccion()
                    MsgBox(ex.Message)
                End Try
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs on cnx.conexionTransaccion, so each insert joins the transaction that TSGuardar_Click
    ''' began. It must only be called between iniciarTransaccion and finalizarTransaccion. The
    ''' branch and increase type are read from the combos at call time.
    ''' </summary>
    Private Sub GuardarDetalle(ByVal idrecp As Integer, ByVal idArticulo As Object, ByVal aumento As Object)
        Dim cmd As New MySqlCommand("INSERT INTO aumentopedido_detalle (id_festivo,id_sucursal,id_articulo,tipoaumento,aumento,status)" & _
                                    " VALUES (@festivo,@sucursal,@articulo,@tipo,@aumento,1);", cnx.conexionTransaccion)
        cmd.Parameters.AddWithValue("@festivo", idrecp)
        cmd.Parameters.AddWithValue("@sucursal", comboZona.SelectedValue)
        cmd.Parameters.AddWithValue("@articulo", idArticulo)
        cmd.Parameters.AddWithValue("@tipo", cmb_TipoAumento.SelectedValue)
        cmd.Parameters.AddWithValue("@aumento", aumento)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Returns True only when no active header has the same start date, supplier area and branch.
    ''' Because devolver starts False, a query error also returns False after being logged. This
    ''' check uses the plain connection and closes it, independent of the save transaction.
    ''' </summary>
    Function Validar(ByVal Fecha As String)
        Dim devolver As Boolean = False
        Dim dr As MySqlDataReader
        Try
            cnx.Conectar()
            Dim cmd As New MySqlCommand("SELECT fecha_inicio FROM aumentopedido WHERE status = 1 AND fecha_inicio = @fecha and id_area = @area and id_sucursal = @sucursal", cnx.conexion)
            cmd.Parameters.AddWithValue("@fecha", Fecha)
            cmd.Parameters.AddWithValue("@area", ComboTipoArticulo.SelectedValue)
            cmd.Parameters.AddWithValue("@sucursal", comboZona.SelectedValue)
            dr = cmd.ExecuteReader
            If dr.HasRows Then
                ShowMessage.ShowMsg("Ya existe un folio con esta fecha. Favor de Verificar")
                devolver = False
                dr.Close()
            Else
                devolver = True
                dr.Close()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Validar()")
        End Try
        cnx.Desconectar()
        Return devolver
    End Function

    ''' <summary>
    ''' Resets both increase columns to zero and empties txtCantidad. The loaded rows, the mode and
    ''' the increase type stay as they are.
    ''' </summary>
    Private Sub Limpiar()
        For i = 0 To dgvArticulos.Rows.Count - 1
            dgvArticulos.Rows(i).Cells(2).Value = 0
            dgvArticulos.Rows(i).Cells(3).Value = 0
        Next
        txtCantidad.Text = ""
    End Sub

    Private Sub btn_clean_Click(sender As Object, e As EventArgs) Handles btn_clean.Click
        Limpiar()
    End Sub
End Class
