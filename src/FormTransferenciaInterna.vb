Imports MySql.Data.MySqlClient

''' <summary>
''' Form for moving articles from one branch (cmbArea) to another (cmbTransferencia). The user
''' builds a list whose stock is checked row by row, then saves it as one transfer that lowers stock
''' in articuloinventariotransferencia. The form can also load an earlier transfer read-only, to
''' reprint or cancel it.
''' </summary>
Public Class FormTransferenciaInterna
    ''' <summary>
    ''' Holds both plain and transactional database calls, so the transaction opened in
    ''' guardarTransferencia stays on this instance until TSGuardar_Click commits or rolls it back.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim inventario As New ClassInventario

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormInventarioTransferencia_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Both combos get a placeholder row with value 0 ahead of the active branches, and later
    ''' checks read 0 as "nothing chosen". The search helper is built here because
    ''' txtArticulo_TextChanged uses mClassArticulo as soon as the user types.
    ''' </summary>
    Private Sub FormInventarioTransferencia_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        cnx.LlenarCombo("SELECT 'SELECCIONA AREA' AS nombre, 0 AS id_sucursal UNION SELECT nombre, id_sucursal FROM sucursal WHERE status = 1", cmbArea, "nombre", "id_sucursal")
        cnx.LlenarCombo("SELECT 'SELECCIONA AREA' AS nombre, 0 AS id_sucursal UNION SELECT nombre, id_sucursal FROM sucursal WHERE status = 1", cmbTransferencia, "nombre", "id_sucursal")
        cmbArea.SelectedValue = 16

        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 74
        End With
    End Sub

    ''' <summary>
    ''' A source branch must be chosen first, because btnAgregar_Click checks stock against it. The
    ''' search shows the unfiltered article list and writes the picked row's values into
    ''' lblIdArticulo and txtArticulo.
    ''' </summary>
    Private Sub btnBusquedaArticulo_Click(sender As Object, e As EventArgs) Handles btnBusquedaArticulo.Click
        If cmbArea.SelectedValue = 0 Then
            ShowMessage.ShowMsg("PORFAVOR ESCOJA LA SUCURSAL QUE TRANSFIERE LOS ARTICULOS")
            Return
        End If

        Dim Controles() As Control = {lblIdArticulo, txtArticulo}
        Dim Indices() As Integer = {0, 1, 2}
        ClassBusquedas.Busqueda(DataTableArticulos(False), Controles, Indices, Me, False)
    End Sub

    ''' <summary>
    ''' Lists articles that have an active row in articuloinventariotransferencia. With Filtrar the
    ''' name must contain the typed text, so "taz" becomes LIKE '%taz%'. On a MySqlException the SQL
    ''' is logged and an empty table is returned, so callers never get Nothing.
    ''' </summary>
    Private Function DataTableArticulos(Optional Filtrar As Boolean = False) As DataTable
        Dim DT As New DataTable
        Dim where As String = ""
        Dim SQL As String = ""

        Try
            If Filtrar = True Then
                ' The typed text is escaped before it is spliced into the LIKE pattern, so quotes
                ' in a search do not end the string.
                where = " AND a.nombre LIKE '%" & MySqlHelper.EscapeString(txtArticulo.Text) & "%'"
            Else
                where = ""
            End If

            SQL = "SELECT a.id_articulo, a.nombre FROM articulo_no_inventario a INNER JOIN articuloinventariotransferencia i ON i.id_articulo = a.id_articulo WHERE i.status = 1" & where & ";"
            Return cnx.DataTable(SQL)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos " & SQL)
            Return DT
        End Try
    End Function

    ''' <summary>
    ''' Checks run in order: duplicate article, article chosen, quantity typed, then stock. A new
    ''' row is added only after every check passes.
    ''' </summary>
    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        If gridArticulo.Rows.Count < 0 Then
            ShowMessage.ShowMsg("PORFAVOR AGREGUE ARTICULOS PARA PODER CONTINUAR", ShowMsgImage.Info)
            Return
        End If

        ' Compares each grid id with the picked id, so the same article cannot be listed twice in
        ' one transfer.
        For Each row As DataGridViewRow In gridArticulo.Rows
            If row.Cells("id_articulo").Value = lblIdArticulo.Text Then
                ShowMessage.ShowMsg("EL ARTICULO YA SE ENCUENTRA EN LA LISTA")
                Return
            End If
        Next

        If lblIdArticulo.Text = "" Then
            ShowMessage.ShowMsg("PORFAVOR SELECCION UN ARTICULO")
            Return
        End If

        If txtCantidad.Text = "" Then
            ShowMessage.ShowMsg("PORFAVOR ESCRIBA LA CANTIDAD A AGREGAR")
            Return
        End If

        ' Reads current stock for the picked article in the source branch. An empty result means
        ' there is no active stock row, and the next check rejects the article.
        Dim cant As String = cnx.DevolverCAMPO(Me.Name, "SELECT existencia FROM articuloinventariotransferencia WHERE id_articulo = '" & lblIdArticulo.Text & "' AND id_sucursal = '" & cmbArea.SelectedValue & "' AND status = 1")

        ' With existencia 5, a quantity of 7 is rejected (7 > 5) and a quantity of 5 is accepted.
        ' The stock is read again when the transfer is saved.
        If cant = "" OrElse CDec(txtCantidad.Text) > CDec(cant) Then
            ShowMessage.ShowMsg("NO EXISTEN TANTOS ARTICULOS EN EL INVENTARIO")
            Return
        End If

        ' Cell order id, name, quantity must match the grid columns named id_articulo and
        ' cantidad, which guardarTransferenciaDetalle reads by name.
        gridArticulo.Rows.Add(lblIdArticulo.Text, txtArticulo.Text, txtCantidad.Text)
        funciones.AlternarColoresGrid(gridArticulo)
        gridArticulo.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        ' Clears the inputs so the next article starts empty. Clearing txtArticulo also fires
        ' TextChanged, which does nothing on empty text.
        txtCantidad.Text = ""
        txtArticulo.Text = ""
        lblIdArticulo.Text = ""
    End Sub

    ''' <summary>
    ''' Saving needs at least one row and a destination branch. The source branch was already
    ''' required when articles were searched.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        If gridArticulo.Rows.Count = 0 Then
            ShowMessage.ShowMsg("PORFAVOR, AGREGUE ARTICULOS ANTES DE GUARDAR")
            Return
        End If

        If cmbTransferencia.SelectedValue = 0 Then
            ShowMessage.ShowMsg("PORFAVOR ESCOJA LA SUCURSAL A LA QUE SE TRANSFIEREN LOS ARTICULOS")
            Return
        End If

        ' Returns 0 on failure. For an Integer, Nothing equals 0, so the test below catches that
        ' case.
        Dim IDTransferencia As Integer = guardarTransferencia()

        ' The header and its rows are saved in one transaction, begun by guardarTransferencia: a
        ' failing row leaves nothing saved.
        If IDTransferencia = Nothing OrElse Not guardarTransferenciaDetalle(IDTransferencia) Then
            ' Rolls back even when guardarTransferencia failed before inserting. The transaction
            ' was opened before the header INSERT ran, so it is closed on both paths.
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            ShowMessage.ShowMsg("HUBO UN ERROR AL MOMENTO DE GUARDAR LA INFORMACION")
            Exit Sub
        Else
            cnx.finalizarTransaccion()
            cnx.DesconectarTransaccion()
            ShowMessage.ShowMsg("LA INFORMACION HA SIDO GUARDAR")

            ' The new id and the source branch identify the transfer in the print queries, because
            ' the lookups filter on both columns.
            If imprimirTicket(IDTransferencia, cmbArea.SelectedValue, True) Then
                ShowMessage.ShowMsg("IMPRESION EXITOSA", ShowMsgImage.Info)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an INSERT ... SET for the header row with source, destination, the current user ids
    ''' and the server time. It opens the transaction that guardarTransferenciaDetalle and
    ''' TSGuardar_Click continue.
    ''' </summary>
    Private Function guardarTransferencia() As Integer
        Try
            Dim SQL As String = ""
            Dim SQLOb As String = ""

            ' observaciones is written only when text was typed, so an empty box leaves the column
            ' at its table default.
            If txtObservaciones.Text <> "" Then
                SQLOb = " ,observaciones = '" & MySqlHelper.EscapeString(txtObservaciones.Text) & "'"
            End If

            SQL = " INSERT INTO transferenciainterna SET id_sucursal = '" & cmbArea.SelectedValue & "'" &
                  " ,id_sucursaltransferenciainterna = '" & cmbTransferencia.SelectedValue & "'" &
                  " ,id_usuariotransferenciainterna = '" & IDUsuario & "'" &
                  " ,id_usuariosucursal_transferenciainterna = '" & IDUsuarioSucursal & "'" &
                  " ,fechaalta = NOW()" & SQLOb

            ' The transaction is opened here but never closed here: the caller must commit or roll
            ' back on every return.
            cnx.ConectarTransaccion()
            cnx.iniciarTransaccion()
            ' The returned string is used as the new header id. An empty string is turned into 0
            ' so the caller sees a failure.
            Dim getIDTransferencia As String = cnx.manipuladorDatosConTransaccion(SQL, True)

            If getIDTransferencia = "" Then
                Return 0
            Else
                Return getIDTransferencia
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "guardarTransferencia")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' For each grid row, reads current stock and writes a detail row with pidio (quantity moved),
    ''' tenia (stock before) and tiene (stock after). It then lowers the stock, all inside the
    ''' caller's transaction. Any exception returns False, which makes the caller roll back
    ''' everything.
    ''' </summary>
    Private Function guardarTransferenciaDetalle(IDtransferencia As String) As Boolean
        Try
            Dim SQL As String = ""
            Dim exi As String
            Dim getRows As Integer

            For Each row As DataGridViewRow In gridArticulo.Rows
                exi = cnx.DevolverCAMPO(Me.Name, " SELECT existencia FROM articuloinventariotransferencia WHERE id_articulo = '" & row.Cells("id_articulo").Value & "' AND id_sucursal = '" & cmbArea.SelectedValue & "'")
                ' With existencia 10 and cantidad 3, the row stores tenia 10 and tiene 7. The
                ' UPDATE below then sets existencia to 7.
                SQL = " INSERT INTO transferenciainternadetalle SET id_sucursal = '" & cmbArea.SelectedValue & "'" &
                      " ,id_transferenciainterna = '" & IDtransferencia & "'" &
                      " ,id_transferenciainternasucursal = '" & cmbArea.SelectedValue & "'" &
                      " ,id_articulo = '" & row.Cells("id_articulo").Value & "'" &
                      " ,pidio = '" & row.Cells("cantidad").Value & "'" &
                      " ,tenia = '" & exi & "'" &
                      " ,tiene = '" & CDec(exi) - CDec(row.Cells("cantidad").Value) & "'" &
                      " ,fechaalta = NOW()"

                getRows = cnx.manipuladorDatosConTransaccion(SQL, True)

                ' The stock row is joined to a derived table that reads its own existencia. MySQL
                ' does not allow a plain subquery on the table being updated, and the derived
                ' table gets around that rule.
                SQL = " UPDATE articuloinventariotransferencia INNER JOIN (SELECT existencia AS exi FROM articuloinventariotransferencia WHERE id_articulo = '" & row.Cells("id_articulo").Value & "' AND id_sucursal = '" & cmbArea.SelectedValue & "') AS e" &
                      " SET existencia = ( e.exi - '" & row.Cells("cantidad").Value & "'), actualizacion = NOW()" &
                      " WHERE id_articulo = '" & row.Cells("id_articulo").Value & "' AND id_sucursal = '" & cmbArea.SelectedValue & "'"

                cnx.manipuladorDatosConTransaccion(SQL, False)
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "guardarTransferenciaDetalle")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Enter in the quantity box adds the article, but only when both an article and a quantity are
    ''' present.
    ''' </summary>
    Private Sub txtCantidad_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCantidad.KeyDown
        If e.KeyCode = Keys.Enter And txtCantidad.Text <> "" And lblIdArticulo.Text <> "" Then
            btnAgregar.PerformClick()
        End If
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Reprints the transfer loaded by busquedaTransferencia, using the id and source branch it
    ''' placed in the labels.
    ''' </summary>
    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        If imprimirTicket(lblTransferencia.Text, lblIDSucursal.Text, True) Then
            ShowMessage.ShowMsg("IMPRESION EXITOSA", ShowMsgImage.Info)
        End If
    End Sub

    ''' <summary>
    ''' When True, the next text change skips the search once. It is reset to False after every
    ''' change.
    ''' </summary>
    Public BusquedaArt As Boolean = False
    Private WithEvents mClassArticulo As BusquedaGrid

    ''' <summary>
    ''' Forwards typing from the popup grid to txtArticulo so the user can keep refining the search
    ''' while the grid has focus. Each change refreshes the list through TextChanged. Backspace
    ''' trims one character, so "TAZA" becomes "TAZ". Return moves on to the quantity box.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticulo.Text = txtArticulo.Text & e.KeyChar
            Else
                If e.KeyChar = Convert.ToChar(Keys.Back) Then
                    If txtArticulo.Text.Length > 0 Then
                        txtArticulo.Text = Mid(txtArticulo.Text, 1, Len(txtArticulo.Text) - 1)
                    End If
                ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                    txtArticulo.Text = txtArticulo.Text & " "
                End If

                If e.KeyChar = Convert.ToChar(Keys.Return) Then
                    txtCantidad.Focus()
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Non-empty text refilters the articles by name and shows the popup list with focus on its
    ''' grid. Empty text leaves the list as it is.
    ''' </summary>
    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        Try
            If BusquedaArt = False Then
                With mClassArticulo
                    If txtArticulo.Text.Length > 0 Then
                        .LlenarGrid(DataTableArticulos(True))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .m_DataGridView.Focus()
                        .showList()
                    End If
                End With
            End If
            BusquedaArt = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtArticulo_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Builds two report instances, each with its own dataset, and passes the transfer's
    ''' observaciones as report parameter 0. One copy is printed on the chosen printer: rpt2 when
    ''' chkTermica is checked, otherwise rpt. Any exception is logged and returns False. The Finally
    ''' block closes and disposes both reports and the dataset on every path.
    ''' </summary>
    Private Function imprimirTicket(IDTransferencia As String, Optional sucursal As String = "", Optional reimpresion As Boolean = False) As Boolean
        Dim DS As DSTransferenciasInternas = Nothing
        Dim rpt As TicketTransferenciaInterna = Nothing
        Dim rpt2 As TicketTransferenciaInterna = Nothing
        Try
            Dim getView As String = ""
            DS = New DSTransferenciasInternas
            Dim NombreImpresora As String = ""
            Dim SiguienteNumero As String = ""
            rpt = New TicketTransferenciaInterna
            rpt2 = New TicketTransferenciaInterna
            Dim txtCosto As New CrystalDecisions.Shared.ParameterDiscreteValue

            rpt.SetDataSource(llenarTicket(IDTransferencia, sucursal))

            rpt2.SetDataSource(llenarTicket(IDTransferencia, sucursal))

            ' The header query needs both the id and the source branch, matching how transfers are
            ' keyed throughout the form.
            txtCosto.Value = cnx.DevolverCAMPO(Me.Name, "SELECT observaciones FROM transferenciainterna WHERE id_transferenciainterna = '" & IDTransferencia & "' AND id_sucursal = '" & sucursal & "'")
            rpt.SetParameterValue(0, txtCosto)
            rpt2.SetParameterValue(0, txtCosto)

            If chkTermica.Checked = True Then
                NombreImpresora = funciones.selecImpresora(Nothing)
                rpt2.PrintOptions.PrinterName = NombreImpresora
                rpt2.PrintToPrinter(1, False, 0, 0)
            Else
                NombreImpresora = funciones.selecImpresora(Nothing)
                rpt.PrintOptions.PrinterName = NombreImpresora
                rpt.PrintToPrinter(1, False, 0, 0)
            End If

            rpt.Refresh()
            rpt2.Refresh()

            Return True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "imprimirTicket")
            Return False
        Finally
            If rpt IsNot Nothing Then
                rpt.Close()
                rpt.Dispose()
            End If
            If rpt2 IsNot Nothing Then
                rpt2.Close()
                rpt2.Dispose()
            End If
            If DS IsNot Nothing Then DS.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Fills three tables of the typed dataset: "Transferencia" (branch names), "Articulos" (name
    ''' and quantity) and "Fecha". These table names must match the dataset the reports read. If a
    ''' query fails, the error is logged and the tables filled so far are returned.
    ''' </summary>
    Private Function llenarTicket(IDTransferencia As String, sucursal As String) As DataSet
        Dim SQL As String = ""
        Dim DS As New DSTransferenciasInternas

        Try
            Dim where As String = ""

            SQL = " SELECT s.nombre AS transfiere, s2.nombre AS a FROM transferenciainterna t INNER JOIN sucursal s ON s.id_sucursal = t.id_sucursal INNER JOIN sucursal s2 ON s2.id_sucursal = t.id_sucursaltransferenciainterna WHERE t.id_transferenciainterna = '" & IDTransferencia & "' AND t.id_sucursal = '" & sucursal & "'"
            Dim da As MySqlDataAdapter = cnx.DataAdapter(SQL)
            da.Fill(DS, "Transferencia")

            ' Detail rows are not filtered by status, so a cancelled transfer still prints its
            ' articles.
            SQL = " SELECT a.nombre AS articulo, td.pidio AS cantidad FROM transferenciainternadetalle td INNER JOIN articulo_no_inventario a ON a.id_articulo = td.id_articulo WHERE td.id_transferenciainterna = '" & IDTransferencia & "' AND td.id_transferenciainternasucursal = '" & sucursal & "'"
            Dim da2 As MySqlDataAdapter = cnx.DataAdapter(SQL)
            da2.Fill(DS, "Articulos")

            ' The date is the server's current day, not the transfer's fechaalta, so a reprint
            ' shows the day it was printed.
            SQL = " SELECT DATE(NOW()) AS fecha;"
            Dim da3 As MySqlDataAdapter = cnx.DataAdapter(SQL)
            da3.Fill(DS, "Fecha")

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenarTicket")
        End Try

        Return DS
    End Function

    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' Returns the form to entry mode. It re-enables what busquedaTransferencia disabled and hides
    ''' print and cancel. cmbArea and the two id labels are left unchanged.
    ''' </summary>
    Private Sub limpiar()
        cmbTransferencia.SelectedIndex = 0
        txtArticulo.Text = ""
        txtCantidad.Text = ""
        lblIdArticulo.Text = ""
        txtObservaciones.Text = ""
        gridArticulo.Rows.Clear()

        cmbTransferencia.Enabled = True
        btnBusquedaArticulo.Enabled = True
        TSGuardar.Enabled = True
        btnAgregar.Enabled = True
        TSImprimir.Visible = False
        TSEliminar.Visible = False
    End Sub
    ''' <summary>
    ''' Order matters: clear first, then let the search fill lblTransferencia and lblIDSucursal, and
    ''' only then load the articles that are filtered by those labels.
    ''' </summary>
    Private Sub btnBusquedaTransferencia_Click(sender As Object, e As EventArgs) Handles btnBusquedaTransferencia.Click
        limpiar()
        busquedaTransferencia()
        busquedaArticulosTransfencia()
    End Sub

    ''' <summary>
    ''' Indices 0 and 1 copy the picked transfer id and its source branch into the labels. The
    ''' header is then read for destination and notes. If no row is found, the method stops before
    ''' locking the form.
    ''' </summary>
    Private Sub busquedaTransferencia()
        Try
            Dim Indice() As Integer = {0, 1}

            Dim SQL As String = " SELECT id_transferenciainterna, t.id_sucursal , s.nombre AS 'TRANSFIERE' ,s2.nombre  AS 'SE TRANSFIERE A', DATE(t.fechaalta) FECHA, t.observaciones  FROM transferenciainterna  t INNER JOIN sucursal s ON s.id_sucursal = t.id_sucursal INNER JOIN sucursal s2 ON s2.id_sucursal = t.id_sucursaltransferenciainterna WHERE t.status = 1 ORDER BY t.id_transferenciainterna DESC"
            Dim Controles() As Control = {lblTransferencia, lblIDSucursal}
            ClassBusquedas.Busqueda(cnx.DataTable(SQL), Controles, Indice, Me, True)

            SQL = " SELECT id_sucursaltransferenciainterna, observaciones FROM transferenciainterna WHERE id_transferenciainterna = '" & lblTransferencia.Text & "' AND id_sucursal = '" & lblIDSucursal.Text & "'; "
            Dim DRC As MySqlDataReader = cnx.consulta(SQL)
            If Not DRC.Read() Then
                DRC.Close()
                cnx.Desconectar()
                Exit Sub
            End If

            cmbTransferencia.SelectedValue = DRC.GetValue(0)

            ' A NULL note is shown as "SIN OBSERVACIONES" instead of an empty box.
            If IsDBNull(DRC.GetValue(1)) = False Then
                txtObservaciones.Text = DRC.GetValue(1)
            Else
                txtObservaciones.Text = "SIN OBSERVACIONES"
            End If

            DRC.Close()
            cnx.Desconectar()

            ' A loaded transfer is read-only. Adding, searching and saving are disabled, and only
            ' print and cancel are offered.
            cmbTransferencia.Enabled = False
            btnBusquedaArticulo.Enabled = False
            TSGuardar.Enabled = False
            btnAgregar.Enabled = False
            TSImprimir.Visible = True
            TSEliminar.Visible = True

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "busquedaTransferencia")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the active detail rows of the loaded transfer into the same grid used for new entries.
    ''' Each row gets an empty fourth cell.
    ''' </summary>
    Private Sub busquedaArticulosTransfencia()
        Try
            Dim SQL As String = " SELECT a.id_articulo, a.nombre, td.pidio FROM transferenciainternadetalle td INNER JOIN articulo_no_inventario a ON a.id_articulo = td.id_articulo WHERE td.status = 1 AND id_transferenciainterna = '" & lblTransferencia.Text & "' AND id_transferenciainternasucursal = '" & lblIDSucursal.Text & "';"

            Dim DRC As MySqlDataReader = cnx.consulta(SQL)

            While DRC.Read()
                gridArticulo.Rows.Add(DRC.GetValue(0), DRC.GetValue(1), DRC.GetValue(2), Nothing)
            End While

            funciones.AlternarColoresGrid(gridArticulo)
            gridArticulo.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            DRC.Close()
            cnx.Desconectar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "busquedaArticulosTransferencia")
        End Try
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        eliminar()
    End Sub

    ''' <summary>
    ''' Cancelling changes only status to 0 on the header and its details. existencia in
    ''' articuloinventariotransferencia is not touched by this path.
    ''' </summary>
    Private Sub eliminar()
        If ShowMessage.ShowMsg("ELIMINAR TRANSFERENCIA", "¿DESEA ELIMINAR ESTA TRANSFERENCIA?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        eliminarTransferencia()
        eliminarTransferenciaDetalle()
        ShowMessage.ShowMsg("TRANSFERENCIA CANCELADA", ShowMsgImage.Info)
    End Sub

    Private Sub eliminarTransferencia()
        Try
            Dim SQL As String = " UPDATE transferenciainterna SET status = 0 WHERE id_transferenciainterna = '" & lblTransferencia.Text & "' AND id_sucursal = '" & lblIDSucursal.Text & "'"
            cnx.manipuladorDatos(SQL, False)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "eliminarTransferencia")
        End Try
    End Sub

    Private Sub eliminarTransferenciaDetalle()
        Try
            Dim SQL As String = " UPDATE transferenciainternadetalle SET status = 0 WHERE id_transferenciainterna = '" & lblTransferencia.Text & "' AND id_transferenciainternasucursal = '" & lblIDSucursal.Text & "'"
            cnx.manipuladorDatos(SQL, False)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "eliminarTransferenciaDetalle")
        End Try
    End Sub

    ''' <summary>
    ''' Delete removes the current row from the on-screen list after confirmation. No database row
    ''' is changed.
    ''' </summary>
    Private Sub gridArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles gridArticulo.KeyDown
        If e.KeyCode = Keys.Delete Then
            If gridArticulo.CurrentRow Is Nothing Then Exit Sub
            If ShowMessage.ShowMsg("ELIMINAR ARTICULO", "¿DESEA ELIMINAR ESTE ARTICULO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            gridArticulo.Rows.RemoveAt(gridArticulo.CurrentRow.Index)
        End If
    End Sub
End Class
