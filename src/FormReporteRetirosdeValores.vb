''' <summary>
''' Lists the active cash-collection records (status 1) in a grid, optionally filtered by the
''' collection day and by branch, and lets only the treasury received amount and treasury
''' observation columns be edited. Generating fills the grid through mostrarValores, and any cell
''' change reveals the save button. Saving first passes through Autorizar, which opens
''' FormAutorizaciones and, when the audit setting enables it, a fingerprint check. modificarValores
''' then writes both treasury columns of every grid row and reloads. The editing text box is
''' captured when a cell enters edit mode so its key presses can limit column 7 to digits.
''' </summary>
Public Class FormReporteRetirosdeValores
    'Objetos para conexion a BD
    Dim cnx As New ClassConexion() 'Objeto para la conexion a la BD y manipular datos.
    Dim funciones As New ClassFunciones 'Modulo de funciones
    Dim huella As New ClassHuella 'modulo de huella
    'Objeto DataTable
    Dim retirosValores As New DataTable
    ''' <summary>
    ''' Reassigned each time a cell enters edit mode, which moves the WithEvents KeyPress hookup to
    ''' that cell's editor; it is Nothing when the editor is not a text box.
    ''' </summary>
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Shared by the query and update builders; each one overwrites it before use.
    ''' </summary>
    Dim sql As String = ""

    ''' <summary>
    ''' Each filter fragment starts with "and", so it can be appended after the status clause or
    ''' left empty. The grid columns come out in SELECT order, and the index-based setup below and
    ''' in modificarValores relies on that order.
    ''' </summary>
    Private Sub mostrarValores()
        Dim condicionfecha As String = ""
        Dim condicionsucursal As String = ""
        Try
            ' Hidden because the reload discards any unsaved edits.
            TSGuardar.Visible = False
            If (cbFecha.Checked = True) Then
                ' DATE() drops the time of day, so every collection on the chosen day matches.
                condicionfecha = "and DATE(fecharecoleccion)='" & funciones.ConvertirFechaaMysql(dtpFecha.Value) & "' "
            End If
            ' Value 0 is the "all branches" row added in the Shown handler, so it adds no filter.
            If (cmbSucursal.SelectedValue > 0) Then
                condicionsucursal = "and v.ID_SUCURSAL='" & cmbSucursal.SelectedValue & "' "
            End If
            sql = "SELECT 
v.id_valoresretiros AS IDVALORES, 
v.id_sucursalalta AS IDSUCURSAL, 
s.nombre AS SUCURSAL, 
CONCAT(u.nombre, ' ', IFNULL(u.apellido, '')) AS 'NOMBRE VALORES', 
v.totalentregado AS 'ENTREGADOS EN SUC', 
v.totalrecibido AS 'RECIBIDO POR VALORES', 
v.observacion AS OBSERVACION, 
v.retirosrecibidos AS 'RECIBIDO POR TESORERIA', 
v.observaciontesoreria AS 'OBSERVACION TESORERIA', 
v.fecharecoleccion AS 'FECHA RECOLECCION', 
v.fechaalta AS 'FECHA DE ALTA' 
FROM valoresretiros v 
INNER JOIN sucursal s ON (s.id_sucursal = v.id_sucursal) 
INNER JOIN usuario u ON (u.id_usuario = v.id_usuario AND u.id_sucursal = v.id_usuariosucursal)
WHERE v.status = 1 " & condicionfecha & " " & condicionsucursal
            retirosValores = cnx.DataTable(sql)
            dgvRetirosValores.DataSource = retirosValores
            With dgvRetirosValores
                .RowHeadersVisible = False
                ' Columns 0 and 1 are the record id and originating branch, kept only as the
                ' update key.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

                .DefaultCellStyle.WrapMode = DataGridViewTriState.True

                .RowsDefaultCellStyle.BackColor = Color.LightBlue
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow


                ' Columns 7 and 8 are left editable: treasury received amount and treasury
                ' observation.
                .Columns(2).ReadOnly = True
                .Columns(3).ReadOnly = True
                .Columns(4).ReadOnly = True
                .Columns(5).ReadOnly = True
                .Columns(6).ReadOnly = True
                .Columns(9).ReadOnly = True
                .Columns(10).ReadOnly = True

            End With
            ' These limits apply only to typed input in the cell editors.
            DirectCast(Me.dgvRetirosValores.Columns(7), DataGridViewTextBoxColumn).MaxInputLength = 9
            DirectCast(Me.dgvRetirosValores.Columns(8), DataGridViewTextBoxColumn).MaxInputLength = 500

        Catch ex As Exception
            ' Failures are only logged, and the grid keeps whatever it showed before.
            cnx.Log(ex.Message, Me.Name, "mostrarValores")
        End Try
    End Sub

    Private Sub modificarValores()
        Try
            ' Commits the cell still being edited so its value is included in the rows read below.
            dgvRetirosValores.EndEdit()


            ' An empty grid writes nothing and shows no message.
            If dgvRetirosValores.Rows.Count > 0 Then
                ' Every row is written, whether or not it was changed.
                For Each row In dgvRetirosValores.Rows

                    ' An empty treasury cell is written as NULL on its own, and the other keeps
                    ' its value; both are NULL only when both are empty.
                    If Not (row.Cells(7).Value Is DBNull.Value And row.Cells(8).Value Is DBNull.Value) Then
                        ' The WHERE uses both the id and the originating branch, because the
                        ' record key is that pair.
                        sql = "UPDATE valoresretiros SET RETIROSRECIBIDOS = " & If(row.Cells(7).Value Is DBNull.Value, "NULL", "'" & TextoSql(row.Cells(7).Value) & "'") & ", OBSERVACIONTESORERIA = " & If(row.Cells(8).Value Is DBNull.Value, "NULL", "'" & TextoSql(row.Cells(8).Value) & "'") & " WHERE (ID_VALORESRETIROS = '" & TextoSql(row.Cells(0).Value) & "') and (ID_SUCURSALALTA = '" & TextoSql(row.Cells(1).Value) & "');"
                        cnx.manipuladorDatos(sql, False)
                    Else
                        sql = "UPDATE valoresretiros SET RETIROSRECIBIDOS = NULL, OBSERVACIONTESORERIA = NULL WHERE (ID_VALORESRETIROS = '" & TextoSql(row.Cells(0).Value) & "') and (ID_SUCURSALALTA = '" & TextoSql(row.Cells(1).Value) & "');"
                        cnx.manipuladorDatos(sql, False)
                    End If
                Next

                ' An exception partway through leaves earlier rows saved and skips the rest; the
                ' error is logged and shown to the user.
                ShowMessage.ShowMsg("Modificado correctamente.", ShowMsgImage.Info)
                ' The reload shows the stored values and hides the save button again.
                mostrarValores()
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "modificarValores")
            ShowMessage.ShowMsg(ex.Message, ShowMsgImage.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Backslashes are doubled first, then single quotes, so the text fits inside a single-quoted
    ''' MySQL literal. For example, O'Neil becomes O''Neil and a\b becomes a\\b.
    ''' </summary>
    Private Function TextoSql(ByVal valor As Object) As String
        Return CStr(valor).Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns False when the dialog leaves IDUsuarioTesoreria at 0, when a required fingerprint
    ''' check fails, or on any exception. The fingerprint check runs only when the
    ''' LECTOR_HUELLA_PLANTA setting row with valor=1 is found.
    ''' </summary>
    Private Function Autorizar(ByVal permiso As String)
        Try
            FormAutorizaciones.opcion = permiso
            FormAutorizaciones.ShowDialog()
            If (IDUsuarioTesoreria = 0) Then
                Return False
            Else
                If (cnx.devolverRegistro(Me.Name, "select valor from configuracionesauditoria where configuracion='LECTOR_HUELLA_PLANTA' and valor=1;")) Then
                    If (huella.validarHuella(IDUsuarioTesoreria, IDSucursal) = False) Then
                        Return False
                    End If
                End If
                Return True
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "FormReporteRetirosdeValores", "Autorizar")
            Return False
        End Try
    End Function

    Private Sub FormReporteRetirosdeValores_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The union adds a 0 / "MOSTRAR TODAS LAS SUCURSALES" entry, which mostrarValores treats
        ' as no branch filter.
        cnx.LlenarCombo("select 0 as id_sucursal,'MOSTRAR TODAS LAS SUCURSALES' as nombre union select id_sucursal,nombre from sucursal where status=1 and venta=1;", cmbSucursal, "nombre", "id_sucursal")
        cmbSucursal.SelectedValue = 0
        cbFecha.Checked = False
        dtpFecha.Enabled = False
        dtpFecha.Value = DateTime.Now
        TSGuardar.Visible = False
        ' The grid stays empty until Generar is clicked.
        dgvRetirosValores.DataSource = Nothing


    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click
        mostrarValores()
    End Sub
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click

        ' Nothing is saved unless authorization succeeds.
        If (Autorizar("VALORESTESORERIA")) Then
            modificarValores()
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub checkFecha_CheckedChanged(sender As Object, e As EventArgs) Handles cbFecha.CheckedChanged
        If (cbFecha.Checked = True) Then
            dtpFecha.Enabled = True

        Else
            dtpFecha.Enabled = False

        End If
    End Sub

    Private Sub dgvRetirosValores_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvRetirosValores.CellValueChanged
        ' mostrarValores hides the button again on every reload.
        TSGuardar.Visible = True
    End Sub
    Private Sub cellTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cellTextBox.KeyPress


        ' Only column 7 is filtered, so keys typed into the observation column pass untouched.
        Dim col As Integer = dgvRetirosValores.CurrentCell.ColumnIndex

        Dim t As TextBox = TryCast(sender, TextBox)

        Try
            If (col = 7) Then

                If t Is Nothing Then
                    e.Handled = True
                    Return
                End If

                ' Control characters such as Backspace are allowed, so the value can still be
                ' edited.
                Dim bDigit As Boolean = Char.IsDigit(e.KeyChar)
                Dim bControl As Boolean = Char.IsControl(e.KeyChar)
                Dim bOkay As Boolean
                If bDigit OrElse bControl Then
                    bOkay = True
                Else
                    ' Do not let the character through.
                    e.Handled = True
                    Return
                End If

                ' For example, if "150" is fully selected and 2 is typed, the cell becomes "2".
                If bOkay And (t.SelectionLength = t.TextLength) Then
                    ' The entire text is selected, so allow anything.
                    t.Text = String.Empty
                End If

            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "cellTextBox_KeyPress")
        End Try

    End Sub

    Private Sub dgvRetirosValores_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvRetirosValores.EditingControlShowing
        ' TryCast gives Nothing for non-text editors, which detaches the KeyPress handler from the
        ' previous editor.
        cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)
    End Sub
End Class
