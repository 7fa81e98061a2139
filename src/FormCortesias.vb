Imports MySql.Data.MySqlClient
''' <summary>
''' Form for creating, looking up, editing and cancelling courtesy records ("cortesia"). Each record
''' gets one "cortesiasucursal" row per branch listed in DataGridSucursal. Two modes are driven by
''' the radio buttons: a single courtesy (GroupUnaCortesia) or a batch of identical ones
''' (GroupGrupoCortesia). In the branch grid, column 0 is the checkbox, column 1 is id_sucursal,
''' column 3 is the modificacion flag and column 4 is the bd flag. These indices come from the query
''' in LlenarGridSucursal and from how the cells are read below.
''' </summary>
Public Class FormCortesias
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' Both search helpers are created in FormCortesias_Load. mClassArticulo feeds the
    ''' single-courtesy article box and mClassProveedor feeds the batch article box, despite its
    ''' name.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    Private WithEvents mClassProveedor As BusquedaGrid
    ''' <summary>
    ''' When False, the next txtArticulo TextChanged skips the article search. MostrarCortesia sets
    ''' it while it writes the stored article name, and the handler resets it to True afterwards.
    ''' </summary>
    Dim BuscarCortesia As Boolean = True
    ''' <summary>
    ''' True only while MostrarCortesia writes stored checkbox values into DataGridSucursal.
    ''' DataGridSucursal_CellValueChanged then leaves the modificacion flag untouched, so loading
    ''' does not count as a user edit.
    ''' </summary>
    Dim bBD As Boolean = False

    Private Sub FormCortesias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' TXTARTICULO is the same control as txtArticulo, because Visual Basic identifiers are
        ' case-insensitive. txtArticulo_TextChanged later drives this instance.
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(TXTARTICULO, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 28
        End With

        mClassProveedor = New BusquedaGrid
        With mClassProveedor
            .Iniciar(txtArticuloGrupo, DataGridDetalles)
            .AltoLista = 250
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 29
        End With

    End Sub

    Private Sub FormCortesias_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Setting the radio raises CheckedChanged only if it was not already checked. The explicit
        ' LlenarGridSucursal below covers the case where no event fires.
        RadioUnaCortesia.Checked = True
        LlenarGridSucursal()
    End Sub

    ''' <summary>
    ''' Rebinding the grid resets every row's modificacion and bd flags to 0. Until MostrarCortesia
    ''' marks rows as stored, Modificar treats each row as a branch that still needs inserting.
    ''' </summary>
    Private Sub LlenarGridSucursal()
        'MUESTRO EL GRID DE SUCURSALES
        DataGridSucursal.DataSource = cnx.DataTable("select id_sucursal,nombre, 0 as modificacion, 0 as bd from sucursal where status=1 and venta=1;")
        ' Only active users whose type is administrative or supervisor are offered. The combo's
        ' value is the usuario login, which GuardarCortesia and MostrarCortesia use to find and
        ' select the authorising user.
        cnx.LlenarCombo("select usuario,concat(nombre, ' ',apellido) as nombre from usuario u inner join tipousuario tu on (u.id_tipousuario=tu.id_tipousuario)   where (administrativo = 1 or supervisor=1) and u.status=1 order by nombre", comboUsuario, "nombre", "usuario")

    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Both radios route here, so Cortesia can run more than once on a switch. It decides only from
    ''' RadioUnaCortesia.Checked, so each run reaches the same mode.
    ''' </summary>
    Private Sub RadioUnaCortesia_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioUnaCortesia.CheckedChanged
        Cortesia()
    End Sub

    Private Sub RadioGrupoCortesia_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGrupoCortesia.CheckedChanged
        Cortesia()
    End Sub

    ''' <summary>
    ''' Single mode is prepared by LimpiarGrupoCortesia and batch mode by LimpiarUnaCortesia. Each
    ''' clears both boxes and then enables only its own group.
    ''' </summary>
    Private Sub Cortesia()
        If RadioUnaCortesia.Checked = True Then
            LimpiarGrupoCortesia()
        Else
            LimpiarUnaCortesia()
        End If
    End Sub


    ''' <summary>
    ''' Readies batch mode: it clears both group boxes, shows the next folio from cnx.ultimo_id in
    ''' txtFolioGrupo, enables only GroupGrupoCortesia and leaves only the insert button visible.
    ''' txtCantidadCortesias_Leave uses txtFolioGrupo as the first folio of the batch.
    ''' </summary>
    Private Sub LimpiarUnaCortesia()
        funciones.RecorrerControles(GroupUnaCortesia, False)
        lblIDArticulo.Text = ""

        funciones.RecorrerControles(GroupGrupoCortesia, False)
        lblIDProductoGrupo.Text = ""
        txtFolioGrupo.Text = cnx.ultimo_id("cortesia", "lannenexadministrativo")

        GroupUnaCortesia.Enabled = False
        GroupGrupoCortesia.Enabled = True

        TSInsertar.Visible = True
        TSGuardar.Visible = False
        TSEliminar.Visible = False

        lblFolio.Text = ""

        ' Activar re-enables txtNombre and the article controls, which MostrarCortesia may have
        ' disabled for a stored or redeemed courtesy.
        Activar()

        LlenarGridSucursal()
        ' These run after the RecorrerControles calls, so a still-checked no-product box
        ' re-disables the article box and puts the quantity back to 1.
        CheckSinProductoActivar()  'Activa Caja de texto
        CheckSinProductoGrupoActivar() 'Activa caja de texto
        txtCantidadCortesias.Focus()

    End Sub

    ''' <summary>
    ''' Readies single mode. It is also the reset used after Eliminar and Modificar and by btnNuevo,
    ''' so it returns the form to a fresh single insert with the next folio in txtFolio and lblFolio
    ''' emptied.
    ''' </summary>
    Private Sub LimpiarGrupoCortesia()
        funciones.RecorrerControles(GroupGrupoCortesia, False)
        lblIDProductoGrupo.Text = ""

        funciones.RecorrerControles(GroupUnaCortesia, False)
        lblIDArticulo.Text = ""

        GroupGrupoCortesia.Enabled = False
        GroupUnaCortesia.Enabled = True

        txtFolio.Text = cnx.ultimo_id("cortesia", "lannenexadministrativo")
        lblFolio.Text = ""

        Activar()

        TSInsertar.Visible = True
        TSGuardar.Visible = False
        TSEliminar.Visible = False

        LlenarGridSucursal()
        CheckSinProductoActivar()  'Activa Caja de texto
        CheckSinProductoGrupoActivar() 'Activa caja de texto
        txtNombre.Focus()

    End Sub

    ''' <summary>
    ''' The same three key filters are applied to each of the three quantity boxes.
    ''' </summary>
    Private Sub txtCantidadCortesias_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidadCortesias.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCantidadCortesias.Text, e)
    End Sub

    Private Sub txtCantidadGrupo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidadGrupo.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCantidadGrupo.Text, e)
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCantidad.Text, e)
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Try
            ' Opens the search over all sellable, active articles. The arguments 0 and 2 name the
            ' result columns handed to lblIDArticulo and txtArticulo; id_articulo is column 0 and
            ' clave is column 2 of ConsultaArticulo.
            Call ClassBusquedas.MuestraProveedor(ConsultaArticulo(), lblIDArticulo, txtArticulo, 0, 2, Me, 5)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
            Exit Sub
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Makes text usable inside a single-quoted MySQL literal by doubling backslashes and single
    ''' quotes. For example, O'Neil\A becomes O''Neil\\A. Nothing yields an empty string.
    ''' </summary>
    Private Function EscaparTexto(texto As String) As String
        If texto Is Nothing Then
            Return ""
        End If
        Return texto.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' With the default empty argument, no name filter is added and every article with venta=1 and
    ''' status=1 is returned. Only MySqlException is caught here, returning Nothing. Other
    ''' exceptions reach the caller's own handler.
    ''' </summary>
    Private Function ConsultaArticulo(Optional Articulo As String = "") As DataTable
        Dim where As String = ""
        Try
            If Articulo.Length > 0 Then
                where = " and nombre like '%" & EscaparTexto(Articulo) & "%'"
            End If
            Return cnx.DataTable("select id_articulo,nombre,clave from articulo where venta=1 and status =1 " & where & " ;")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ConsultaArticulo")
            Return Nothing
        End Try
    End Function

    Private Sub btnBuscarGrupo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarGrupo.Click
        Try
            Call ClassBusquedas.MuestraProveedor(ConsultaArticulo(), lblIDProductoGrupo, txtArticuloGrupo, 0, 2, Me, 5)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBuscarGrupo_Click")
            Exit Sub
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarGrupo_Click")
            Exit Sub
        End Try
    End Sub

    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        Call GuardarCortesia()
    End Sub

    ''' <summary>
    ''' Saves a new courtesy, or a batch of them, after two confirmations and a check that at least
    ''' one branch is ticked. The authorising user is resolved from the combo, the record is
    ''' inserted through AgregarCortesia, the slip is printed, and Cortesia resets the current mode.
    ''' </summary>
    Private Sub GuardarCortesia()
        Dim consulta As MySqlDataReader
        Dim ID_USUARIO As String = ""
        Dim ID_SUCURSAL As String = ""

        ' MensajeRespuesta's result must equal MsgBoxResult.Ok at both prompts, or nothing is
        ' saved.
        If funciones.MensajeRespuesta("¿Está seguro que " & comboUsuario.Text & " es responsable de la cortesía?") = MsgBoxResult.Ok Then
            If funciones.MensajeRespuesta("¿Desea guardar la cortesia?") = MsgBoxResult.Ok Then


                Dim ultimo_id, Total As Integer
                Dim ID_ARTICULO As String
                ID_ARTICULO = ""
                Dim bConfirmarSucursal As Boolean = ConfirmarSucursal()


                If bConfirmarSucursal = False Then
                    funciones.Mensaje("Favor de seleccionar al menos 1 sucursal de canje.", 1)
                Else
                    If RadioUnaCortesia.Checked = True Then
                        ' With no product, ID_ARTICULO stays empty, so AgregarCortesia omits
                        ' id_articulo from the insert. The AccessibleName value is set just before
                        ' the RecorrerControles pass below.
                        If CheckSinProducto.Checked = False Then
                            ID_ARTICULO = lblIDArticulo.Text
                            txtArticulo.AccessibleName = CStr(0)
                        Else
                            ID_ARTICULO = ""
                            txtArticulo.AccessibleName = CStr(1)
                        End If
                        funciones.RecorrerControles(GroupUnaCortesia, True)
                        ' RecorrerControles with True may raise ModuloVariablesGlobales.validar.
                        ' The flag is cleared here so the next attempt starts clean, and the save
                        ' stops without inserting.
                        If ModuloVariablesGlobales.validar = True Then
                            ModuloVariablesGlobales.validar = False
                            Exit Sub
                        End If

                        ' Looks up the selected login among active users. If no row matches,
                        ' ID_USUARIO and ID_SUCURSAL stay empty strings when passed to
                        ' AgregarCortesia's Integer parameters.
                        consulta = cnx.consulta("select ID_USUARIO,ID_SUCURSAL FROM usuario where USUARIO  ='" & EscaparTexto(CStr(comboUsuario.SelectedValue)) & "' and status=1;")
                        If consulta.HasRows Then
                            consulta.Read()
                            ID_USUARIO = consulta.GetValue(0)
                            ID_SUCURSAL = consulta.GetValue(1)
                        End If

                        ' The reader is closed and cnx released before AgregarCortesia issues its
                        ' own statements through the same helper.
                        consulta.Close()
                        cnx.Desconectar()

                        ultimo_id = AgregarCortesia(txtNombre.Text, txtCantidad.Text, ID_USUARIO, ID_SUCURSAL, ID_ARTICULO)
                        ' AgregarCortesia returns 0 on failure, so a failed insert prints nothing.
                        ' The form is reset either way.
                        If ultimo_id > 0 Then Imprimir(ultimo_id, 0, 0)
                        Cortesia()

                    Else
                        If CheckSinProductoGrupo.Checked = False Then
                            ID_ARTICULO = lblIDProductoGrupo.Text
                            txtArticuloGrupo.AccessibleName = CStr(0)
                        Else
                            ID_ARTICULO = ""
                            txtArticuloGrupo.AccessibleName = CStr(1)
                        End If

                        funciones.RecorrerControles(GroupGrupoCortesia, True)
                        If ModuloVariablesGlobales.validar = True Then
                            ModuloVariablesGlobales.validar = False
                            Exit Sub
                        End If
                        ' Total is the number of identical courtesies to create. With 0, the loop
                        ' below never runs, ultimo_id keeps its default of 0, and nothing is
                        ' printed.
                        Total = CInt(txtCantidadCortesias.Text)

                        consulta = cnx.consulta("select ID_USUARIO,ID_SUCURSAL FROM usuario where USUARIO  ='" & EscaparTexto(CStr(comboUsuario.SelectedValue)) & "' and status=1;")
                        If consulta.HasRows Then
                            consulta.Read()
                            ID_USUARIO = consulta.GetValue(0)
                            ID_SUCURSAL = consulta.GetValue(1)
                        End If

                        consulta.Close()
                        cnx.Desconectar()

                        ' Each pass inserts a full courtesy with its own branch rows. Only the id
                        ' from the last pass is kept, and it alone decides whether the batch is
                        ' printed.
                        For i = 0 To Total - 1
                            ultimo_id = AgregarCortesia(txtNombreGrupo.Text, txtCantidadGrupo.Text, ID_USUARIO, ID_SUCURSAL, ID_ARTICULO)
                        Next
                        If ultimo_id > 0 Then Imprimir(0, ultimo_id, Total)  ' se pone el parametro ultimo_id - total, para que imprima SALTANDO los registros
                        Cortesia()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True at the first row whose checkbox cell is True. An empty grid, or one with no
    ''' ticked rows, gives False and blocks saving and modifying.
    ''' </summary>
    Private Function ConfirmarSucursal() As Boolean  'Revisa que tenga almenos un check en el grid sucursal
        For Each row As DataGridViewRow In DataGridSucursal.Rows
            If row.Cells(0).Value = True Then ' con que solo tenga 1, entonces ya guardo las cortesias
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Fills DataSetContrarecibo with courtesy rows and shows them in CrystalReportCortesia through
    ''' FormReporte as a modal dialog. ID picks a single courtesy. UltimoID with Total picks a batch
    ''' ending at UltimoID. If both are 0, no filter is applied.
    ''' </summary>
    Private Sub Imprimir(Optional ID As Integer = 0, Optional UltimoID As Integer = 0, Optional Total As Integer = 0)

        Dim where As String = ""
        Try
            If ID > 0 Then
                where = " where id_cortesia = " & ID & " "
            ElseIf UltimoID > 0 Then
                ' MySQL evaluates the subtraction. For a batch of 3 whose last id is 57, the
                ' filter is id_cortesia > 57 - 3, which selects ids 55, 56 and 57 if the batch
                ' received consecutive ids.
                where = " where id_cortesia > " & UltimoID & " - " & Total & " "
            End If
            Dim ds As New DataSetContrarecibo

            ' codigobarras wraps the branch id and folio in asterisks: branch 2 and courtesy 57
            ' give *257*, and num gives 2-57. The inner join on usuario drops rows whose
            ' authorising user and branch pair has no match. The left join keeps no-product
            ' courtesies with a null article.
            cnx.DataAdapter("select id_cortesia, empresa, codigo, trim(concat('*',c.id_sucursal,c.id_cortesia,'*')) as codigobarras,  concat(u.nombre, ' ', u.apellido) as AUTORIZA ,  concat(c.id_sucursal,'-',c.id_cortesia) as num, a.nombre as articulo, cantidad/*, s.nombre as sucursal*/   from cortesia c  /*inner join sucursal s on (s.id_sucursal = c.id_sucursalcanje)*/ " &
                " inner join usuario u on (u.id_usuario = c.ID_USUARIOAUTORIZA and u.id_sucursal = c.ID_USUARIOAUTORIZASUCURSAL)  left join articulo a on (a.id_articulo = c.id_articulo) " & where & " ;").Fill(ds, "CORTESIA")
            Dim rpt As New CrystalReportCortesia
            rpt.SetDataSource(ds)
            FormReporte.CrystalReportViewer1.ReportSource = rpt
            FormReporte.ShowDialog()

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Imprimir")
            Exit Sub
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Imprimir")
            Exit Sub
        End Try
    End Sub
    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            funciones.MostrarGridenTxT(txtArticulo, e)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub
    Private Sub DataGridDetalles_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridDetalles.KeyPress
        Try
            funciones.MostrarGridenTxT(txtArticuloGrupo, e)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridDetalles_KeyPress")
        End Try
    End Sub

    ''' <summary>
    ''' Typing fills the article list from ConsultaArticulo filtered by the typed name and shows it.
    ''' Blank or all-space text clears both the box and lblIDArticulo, so a stale id is not saved.
    ''' </summary>
    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        Try
            With mClassArticulo
                If BuscarCortesia = True Then
                    If Trim(txtArticulo.Text).Length > 0 Then
                        .LlenarGrid(ConsultaArticulo(txtArticulo.Text))
                        .showList()
                    Else
                        txtArticulo.Text = ""
                        lblIDArticulo.Text = ""
                    End If
                End If
                ' The flag is reset after every change, so a single False from MostrarCortesia
                ' suppresses exactly one search.
                BuscarCortesia = True
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtArticulo_TextChanged")
            Exit Sub
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtArticulo_TextChanged")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Works like txtArticulo_TextChanged for the batch box but has no BuscarCortesia guard, since
    ''' nothing fills this box from stored data.
    ''' </summary>
    Private Sub txtArticuloGrupo_TextChanged(sender As Object, e As EventArgs) Handles txtArticuloGrupo.TextChanged

        Try
            With mClassProveedor
                If Trim(txtArticuloGrupo.Text).Length > 0 Then
                    .LlenarGrid(ConsultaArticulo(txtArticuloGrupo.Text))
                    .showList()
                Else
                    txtArticuloGrupo.Text = ""
                    lblIDProductoGrupo.Text = ""
                End If
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtArticuloGrupo_TextChanged")
            Exit Sub
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtArticuloGrupo_TextChanged")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one courtesy and returns its new id, or 0 after logging any exception. The insert
    ''' uses the branch flagged servidor=1 as id_sucursal. It then replaces codigo with that id and
    ''' records ModuloVariablesGlobales.IDSucursal as ID_SUCURSALACTUALIZA. Finally it writes one
    ''' cortesiasucursal row for every grid row, with status 1 if ticked and 0 otherwise.
    ''' </summary>
    Private Function AgregarCortesia(ByVal EMPRESA As String, ByVal CANTIDAD As Integer, ByVal ID_USUARIOAUTORIZA As Integer, ByVal ID_USUARIOAUTORIZASUCURSAL As Integer, Optional ID_ARTICULO As String = "") As Integer

        Dim ultimo_id As Integer
        Dim str As String = ""
        Dim ID_SUCURSAL As String
        Dim status As Integer
        Try
            If ID_ARTICULO.Length > 0 Then
                str = " id_articulo = " & ID_ARTICULO & " ,"
            End If

            ID_SUCURSAL = cnx.DevolverCAMPO(Me.Name, "select id_sucursal from sucursal where status=1 and servidor=1;")

            ' manipuladorDatos is called with True here and its result is used as the new
            ' id_cortesia in the update that follows. codigo starts as unix_timestamp() and is
            ' then overwritten.
            ultimo_id = cnx.manipuladorDatos(" insert into cortesia set " & str & " id_sucursal = " & ID_SUCURSAL & ",  empresa = '" & EscaparTexto(EMPRESA) & "',  cantidad = " & CANTIDAD &
                            ",  codigo = unix_timestamp(),  fechaalta = now(),  status = 1, id_usuarioautoriza = " & ID_USUARIOAUTORIZA & ",  id_usuarioautorizasucursal = " & ID_USUARIOAUTORIZASUCURSAL & "  ;", True)
            'aqui le agrego el codigo
            cnx.manipuladorDatos(" update cortesia set codigo=" & ultimo_id & ",  ID_SUCURSALACTUALIZA = " & ModuloVariablesGlobales.IDSucursal & "  where id_cortesia=" & ultimo_id & "  and id_sucursal=" & ID_SUCURSAL & ";", False)
            For Each row As DataGridViewRow In DataGridSucursal.Rows
                Dim chkcell As DataGridViewCheckBoxCell = TryCast(row.Cells("APLICA"), DataGridViewCheckBoxCell)
                ' Convert.ToBoolean turns a Nothing cell value into False, so a never-touched
                ' checkbox counts as unticked.
                Dim marcado As Boolean = Convert.ToBoolean(chkcell.Value)
                If marcado = True Then
                    status = 1
                Else
                    status = 0
                End If
                'para insertar todas las sucursales, y desmarcar algunas
                cnx.manipuladorDatos(" insert into cortesiasucursal set " & " id_sucursalalta = " & ID_SUCURSAL &
                       ", " & " id_cortesia = " & ultimo_id &
                       ", " & " id_cortesiasuc = " & ID_SUCURSAL &
                       ",  " & " id_sucursal = " & row.Cells(1).Value &
                       ", " & " status = " & status &
                       ", " & " fechaalta = now() " & " ;", False)
            Next
            Return ultimo_id
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AgregarCortesia")
            Return 0
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarCortesia")
            Return 0
        End Try

    End Function
    Private Sub btnBuscarFolio_Click(sender As Object, e As EventArgs) Handles btnBuscarFolio.Click
        Try
            ' The search shows active courtesies only. MostrarCortesia then reads txtFolio as
            ' id_cortesia and lblFolio as the courtesy's id_sucursal, so the search must leave
            ' them filled with those two columns.
            Call ClassBusquedas.MuestraProveedor(cnx.DataTable(" select id_cortesia as folio, c.id_sucursal, empresa,/*s.nombre as sucursal,*/cantidad,a.nombre from cortesia c " &
                                                               "/*inner join sucursal s on (s.id_sucursal = c.id_sucursalcanje)*/ " &
                                                               " left join articulo a on (a.id_articulo = c.id_articulo) " &
                                                               " where c.status=1"), lblFolio, txtFolio, 1, 0, Me, 5)

            MostrarCortesia()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBuscarFolio_Click")
            Exit Sub
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarFolio_Click")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Loads the courtesy chosen in txtFolio and lblFolio into the single-courtesy controls and
    ''' switches the toolbar to modify and delete. It rebuilds the branch grid from cortesiasucursal
    ''' and reselects the authorising user. If no row is found, it only re-enables the controls and
    ''' leaves the toolbar as it was.
    ''' </summary>
    Private Sub MostrarCortesia()
        Dim Empresa As String
        Dim ID_USUARIOAUTORIZA, ID_USUARIOAUTORIZASUCURSAL As String
        Dim consulta As MySqlDataReader = cnx.consulta(" select c.id_sucursalcanje,c.empresa, c.id_articulo,a.nombre, cantidad, canjeado, id_usuarioautoriza,id_usuarioautorizasucursal " &
                                                       " from cortesia c " &
                                                       " left join articulo a on (c.id_articulo =a.id_articulo) " &
                                                       " where id_cortesia=" & txtFolio.Text & " and c.id_sucursal=" & lblFolio.Text & ";")
        If consulta.HasRows = True Then 'si esta en la bd
            consulta.Read()
            TSInsertar.Visible = False
            TSGuardar.Visible = True
            TSEliminar.Visible = True
            txtNombre.Text = consulta.GetValue(1)
            lblIDArticulo.Text = consulta.GetValue(2).ToString()
            BuscarCortesia = False
            txtArticulo.Text = consulta.GetValue(3).ToString()
            BuscarCortesia = True
            txtCantidad.Text = consulta.GetValue(4)
            ' canjeado = 1 locks every field. Otherwise only the name stays editable, which
            ' matches Modificar changing only empresa.
            If consulta.GetValue(5) = 1 Then 'si ya lo canjeo
                Call Activar(False, False)
            Else
                Call Activar(False, True)
            End If
        Else
            Activar()
            consulta.Close()
            cnx.Desconectar()
            Exit Sub
        End If

        ' Columns 6 and 7 are read before the reader is closed below. A null leaves the value
        ' empty, and the combo is then not changed.
        If consulta.GetValue(6) IsNot DBNull.Value Then
            ID_USUARIOAUTORIZA = consulta.GetValue(6)
        Else
            ID_USUARIOAUTORIZA = ""
        End If

        If consulta.GetValue(7) IsNot DBNull.Value Then
            ID_USUARIOAUTORIZASUCURSAL = consulta.GetValue(7)
        Else
            ID_USUARIOAUTORIZASUCURSAL = ""
        End If

        'CONSULTAMOS LAS SUCURSALES PARA DESPLEGAR EL GRID DE SUCURSALES
        consulta.Close()
        cnx.Desconectar()
        ' Rebinding resets every row's flags to 0. The loop below sets bd to 1 only for branches
        ' already stored for this courtesy. Stored rows for branches missing from this list have
        ' no grid row and are left alone by Modificar.
        DataGridSucursal.DataSource = cnx.DataTable("select id_sucursal,nombre, 0 as modificacion, 0 as bd from sucursal where status=1 and venta=1;")
        consulta = cnx.consulta("select id_cortesia,id_sucursal,status from cortesiasucursal where id_cortesia= " & txtFolio.Text & " ")
        If consulta.HasRows = True Then
            While consulta.Read()
                'Acitvo el Checkbox del grid
                For Each row As DataGridViewRow In DataGridSucursal.Rows  'RECORRE TODO EL GRID
                    ' Each stored branch row scans the whole grid. The match is made on column 1,
                    ' which holds id_sucursal.
                    If CStr(row.Cells(1).Value) = consulta.GetValue(1) Then  ' si es la sucursal del grid
                        bBD = True  ' por si al estar recorriendo el grid al hacer checked marque la columna de bd
                        If consulta.GetValue(2) = 1 Then  ' si checked
                            row.Cells(0).Value = True
                            row.Cells(4).Value = 1
                        Else
                            row.Cells(0).Value = False
                            row.Cells(4).Value = 1
                        End If
                        bBD = False
                    End If
                Next
            End While
        End If


        consulta.Close()
        cnx.Desconectar()

        If ID_USUARIOAUTORIZA.Length > 0 And ID_USUARIOAUTORIZASUCURSAL.Length > 0 Then
            Empresa = cnx.DevolverCAMPO(Me.Name, "select USUARIO from usuario where id_usuario = " & ID_USUARIOAUTORIZA & " and id_sucursal=" & ID_USUARIOAUTORIZASUCURSAL & "")
            comboUsuario.SelectedValue = Empresa
        End If

    End Sub

    ''' <summary>
    ''' The name box follows ActivarNombre. The search button, quantity and article box follow
    ''' activar. With both defaults left at True, everything is enabled.
    ''' </summary>
    Private Sub Activar(Optional activar As Boolean = True, Optional ActivarNombre As Boolean = True)
        txtNombre.Enabled = ActivarNombre
        btnBuscar.Enabled = activar
        txtCantidad.Enabled = activar
        txtArticulo.Enabled = activar
        btnBuscar.Enabled = activar
    End Sub
    ''' <summary>
    ''' Soft-deletes the courtesy and all of its branch rows by setting status to 0, matched on
    ''' id_cortesia alone. It then resets to single mode. Only MySqlException is caught here.
    ''' </summary>
    Private Sub Eliminar()
        Try
            If funciones.MensajeRespuesta("¿Desea eliminar esta cortesia?") = MsgBoxResult.Ok Then

                cnx.manipuladorDatos("update cortesia set status = 0, actualizacion = now() where id_cortesia = " & txtFolio.Text & "; ", False)
                cnx.manipuladorDatos("update cortesiasucursal set status=0, actualizacion=now()  where id_cortesia = " & txtFolio.Text & " ;", False)
                LimpiarGrupoCortesia()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Eliminar()")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Saves an edited name and the branch selection. Rows with bd=1 and modificacion=1 update
    ''' their stored cortesiasucursal status, and rows with bd=0 are inserted with the checkbox
    ''' status. For example, a stored branch the user unticks is updated to status 0, a branch with
    ''' no stored row is inserted, and an untouched stored branch is skipped.
    ''' </summary>
    Private Sub Modificar()
        Dim status As Integer
        Try
            If funciones.MensajeRespuesta("¿Desea modificar esta cortesia?") = MsgBoxResult.Ok Then
                If ConfirmarSucursal() = True Then
                    cnx.manipuladorDatos("update cortesia set empresa = '" & EscaparTexto(txtNombre.Text) & "', actualizacion = now() where id_cortesia = " & txtFolio.Text & ";  ", False)
                    For Each row As DataGridViewRow In DataGridSucursal.Rows
                        Dim chkcell As DataGridViewCheckBoxCell = TryCast(row.Cells("APLICA"), DataGridViewCheckBoxCell)
                        Dim marcado As Boolean = Convert.ToBoolean(chkcell.Value)
                        If marcado = True Then
                            status = 1
                        Else
                            status = 0
                        End If
                        ' Column 3 is set by DataGridSucursal_CellValueChanged on user edits.
                        ' Column 4 is set by MostrarCortesia for branches that already have a
                        ' stored row.
                        If row.Cells(3).Value = 1 And row.Cells(4).Value = 1 Then
                            cnx.manipuladorDatos(" update cortesiasucursal set " &
                                                 " status = " & status & ", " &
                                                 " id_sucursalactualiza = " & ModuloVariablesGlobales.IDSucursal &
                                                 ", " & " actualizacion = now() " &
                                                 " where " & " id_cortesia = " & txtFolio.Text &
                                                 " and " & " id_sucursal = " & row.Cells(1).Value & " " & " ;", False)

                        ElseIf row.Cells(4).Value = 0 Then
                            cnx.manipuladorDatos(" insert into cortesiasucursal set " & " id_cortesia = " & txtFolio.Text &
                                                 ", " & " id_sucursal = " & row.Cells(1).Value &
                                                 ", " & " status = " & status &
                                                 ", " & " fechaalta = now() " & " ;", False)
                        End If
                    Next
                    Call LimpiarGrupoCortesia()
                Else
                    ShowMessage.ShowMsg("Favor de seleccionar al menos 1 sucursal de canje.", ShowMsgImage.Alert)
                End If
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Modificar()")
            Exit Sub
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Modificar()")
            Exit Sub
        End Try
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Call Modificar()
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Call Eliminar()
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        LimpiarGrupoCortesia()
    End Sub

    ''' <summary>
    ''' Switches the form to batch mode with a fresh folio.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevoGrupo.Click
        LimpiarUnaCortesia()
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        funciones.TAB(e)
        funciones.nom_KeyPress(sender, e)
    End Sub
    Private Sub txtArticulo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArticulo.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub ComboSucursal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        funciones.TAB(e)
        funciones.nom_KeyPress(sender, e)
    End Sub
    Private Sub ComboSucursalGrupo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        funciones.TAB(e)

    End Sub

    Private Sub txtNombreGrupo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombreGrupo.KeyPress
        funciones.TAB(e)
        funciones.nom_KeyPress(sender, e)
    End Sub

    Private Sub txtArticuloGrupo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArticuloGrupo.KeyPress
        funciones.TAB(e)
        funciones.nom_KeyPress(sender, e)
    End Sub

    ''' <summary>
    ''' Writes the same value into every row's checkbox. Each write can raise
    ''' DataGridSucursal_CellValueChanged, which marks that row's modificacion flag because bBD is
    ''' False at this point.
    ''' </summary>
    Private Sub CheckTodas_CheckedChanged(sender As Object, e As EventArgs) Handles CheckTodas.CheckedChanged
        Dim marcado As Boolean = False
        If CheckTodas.Checked = True Then
            marcado = True
        End If
        For Each row As DataGridViewRow In DataGridSucursal.Rows
            row.Cells(0).Value = marcado
        Next
    End Sub

    ''' <summary>
    ''' Ignores the header row, where RowIndex is -1. A change to the APLICA column marks column 3
    ''' (modificacion) so Modificar updates that branch. Changes made while bBD is True are not
    ''' marked.
    ''' </summary>
    Private Sub DataGridSucursal_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridSucursal.CellValueChanged

        If e.RowIndex = -1 Then
            Return
        End If
        If bBD = False Then
            If DataGridSucursal.Columns(e.ColumnIndex).Name = "APLICA" Then
                Dim row As DataGridViewRow
                row = DataGridSucursal.Rows(e.RowIndex)
                Dim chkcell As DataGridViewCheckBoxCell = TryCast(row.Cells("APLICA"), DataGridViewCheckBoxCell)
                row.Cells(3).Value = 1
            End If
        End If

    End Sub
    ''' <summary>
    ''' Commits a checkbox click at once, so CellValueChanged fires immediately rather than only
    ''' when the cell loses focus.
    ''' </summary>
    Private Sub DataGridSucursal_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridSucursal.CurrentCellDirtyStateChanged
        If DataGridSucursal.IsCurrentCellDirty Then
            DataGridSucursal.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

    End Sub

    Private Sub CheckSinProducto_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSinProducto.CheckedChanged
        CheckSinProductoActivar()
    End Sub
    Private Sub CheckSinProductoGrupo_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSinProductoGrupo.CheckedChanged
        CheckSinProductoGrupoActivar()

    End Sub
    ''' <summary>
    ''' For a batch without a product, it empties and disables the article box, clears its id and
    ''' fixes the quantity at 1. Unchecking re-enables the article box and empties the quantity for
    ''' the user to fill in.
    ''' </summary>
    Private Sub CheckSinProductoGrupoActivar()
        If CheckSinProductoGrupo.Checked = True Then
            txtArticuloGrupo.Text = ""
            txtArticuloGrupo.Enabled = False
            lblIDProductoGrupo.Text = ""
            txtCantidadGrupo.Text = CStr(1)
        Else
            txtArticuloGrupo.Enabled = True
            txtCantidadGrupo.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same rule as CheckSinProductoGrupoActivar, applied to the single-courtesy controls.
    ''' </summary>
    Private Sub CheckSinProductoActivar()
        If CheckSinProducto.Checked = True Then
            txtArticulo.Text = ""
            txtArticulo.Enabled = False
            lblIDArticulo.Text = ""
            txtCantidad.Text = CStr(1)
        Else
            txtArticulo.Enabled = True
            txtCantidad.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Shows the last folio of the batch as the first folio plus the count minus one. For example,
    ''' folio 120 with 5 courtesies gives 124. A blank count clears txtFin.
    ''' </summary>
    Private Sub txtCantidadCortesias_Leave(sender As Object, e As EventArgs) Handles txtCantidadCortesias.Leave
        If Trim(txtCantidadCortesias.Text).Length > 0 Then
            txtFin.Text = CInt(txtFolioGrupo.Text) + (CInt(txtCantidadCortesias.Text) - 1)
        Else
            txtFin.Text = ""
        End If
    End Sub
End Class
