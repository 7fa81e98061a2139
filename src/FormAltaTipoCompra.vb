' Windows Forms screen for maintaining the tipocompra table: a user creates, edits, deactivates or
' reactivates purchase types and searches a grid of them. A record loaded by id (typed,
' double-clicked in the grid or picked through btnBuscar) goes through BuscarTipoCompra, which
' sets the shared insertar and activo flags that the toolbar handlers then read to choose between
' insert, update, deactivate or activate. Each write goes through cnx.manipuladorDatos followed by
' cnx.Bitacora, and a successful write calls finalizar to reset the form. Configura must be called
' before searching, because it supplies the table that the criteria search filters.
Imports WindowsApplication1.ClassBusquedas
Imports WindowsApplication1.ClassConexion
Imports WindowsApplication1.ClassFunciones
Imports WindowsApplication1.ClassPerfiles

Public Class FormAltaTipoCompra

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' True once BuscarTipoCompra has loaded an existing row; TSInsertar then asks whether to save
    ''' a copy under a new id instead of a plain save.
    ''' </summary>
    Dim insertar As Boolean
    ''' <summary>
    ''' Mirrors the loaded row's status column (1 gives True); chooses between deactivating and
    ''' activating, and is written back as status by Modificar.
    ''' </summary>
    Dim activo As Boolean
    ''' <summary>
    ''' Stays Nothing until Configura supplies the table that btnBuscarCriterio_Click filters.
    ''' </summary>
    Private TablaParaBuscar As DataTable = Nothing

    Private Sub FormAltaTipoCompra_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        limpiar()
    End Sub

    ''' <summary>
    ''' Loads the search criteria from dt into comboCriterio and binds the same table to the grid,
    ''' so searches and the grid share one source; iCol and iText are not used here.
    ''' </summary>
    Public Sub Configura(dt As DataTable, iCol As Integer, iText As Integer)
        TablaParaBuscar = dt
        ClassBusquedas.CargarCriteriosDeBusqueda(TablaParaBuscar, comboCriterio)
        DataGridTipoCompra.DataSource = dt
    End Sub


    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        Dim operacionCorrecta As Boolean
        ' RecorrerControles runs with True before the validar check; a True validar aborts the
        ' insert and is reset so the next click starts fresh.
        funciones.RecorrerControles(Me, True)
        If validar = True Then
            validar = False
        Else
            Dim resultado As MsgBoxResult
            ' A loaded record still becomes a new row, because Alta's insert sets no id and the
            ' database assigns a fresh one.
            If insertar = True Then
                resultado = MsgBox("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If resultado = MsgBoxResult.Ok Then
                    operacionCorrecta = Alta()
                End If
            Else
                resultado = MsgBox("¿Desea guardar el registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If resultado = MsgBoxResult.Ok Then
                    operacionCorrecta = Alta()
                End If
            End If
            ' operacionCorrecta stays False on Cancel or on a failed Alta, so the form keeps its
            ' contents for another try.
            If operacionCorrecta = True Then
                finalizar(sender, e)
            End If
        End If
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim operacionCorrecta As Boolean
        funciones.RecorrerControles(Me, True)
        If validar = True Then
            validar = False
        Else
            Dim idTipo As Integer
            ' An empty or non-numeric id skips the update silently; the existence query guards
            ' against editing an id that no longer has a row.
            If txtID.Text.Length > 0 AndAlso Integer.TryParse(txtID.Text, idTipo) Then
                Dim existe As Boolean = cnx.devolverRegistro(Me.Name, "select * from tipocompra where id_tipocompra= " & idTipo & " ;")
                If existe = True Then
                    Dim resultado As MsgBoxResult = MsgBox("¿Desea modificar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If resultado = MsgBoxResult.Ok Then
                        operacionCorrecta = Modificar()
                    End If
                Else
                    Dim resultado As MsgBoxResult = MsgBox("La UNIDAD que quiere actualizar no existe.", MsgBoxStyle.OkCancel, "Puro Pollo")
                End If
            End If
            If operacionCorrecta = True Then
                finalizar(sender, e)
            End If
        End If
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Dim operacionCorrecta As Boolean
        Dim idTipo As Integer
        ' One button both deactivates and reactivates, chosen by activo as set by the last
        ' BuscarTipoCompra.
        If txtID.Text.Length > 0 AndAlso Integer.TryParse(txtID.Text, idTipo) Then
            Dim existe As Boolean = cnx.devolverRegistro(Me.Name, "select * from tipocompra where id_tipocompra = " & idTipo & " ;")
            If existe = True Then
                If activo = True Then
                    Dim enUso As Boolean
                    ' Deactivation is refused while any compra row with status=1 still references
                    ' this type; reactivation has no such check.
                    enUso = cnx.devolverRegistro(Me.Name, "select * from compra where id_tipocompra = '" & idTipo & "' and status=1")
                    If enUso = True Then
                        MsgBox("El TIPO DE COMPRA no puede ser dado de baja, ya que existen compras que pertenecen a el.", MsgBoxStyle.OkOnly, "Puro Pollo")
                    Else
                        Dim resultado As MsgBoxResult = MsgBox("¿Desea dar de baja este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                        If resultado = MsgBoxResult.Ok Then
                            operacionCorrecta = Baja()
                        End If
                    End If
                Else
                    Dim resultado As MsgBoxResult = MsgBox("¿Desea activar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If resultado = MsgBoxResult.Ok Then
                        operacionCorrecta = Activa()
                    End If
                End If
            Else
                MsgBox("El TIPO DE INVENTARIO que quiere dar de baja no existe.", MsgBoxStyle.OkOnly, "Puro Pollo")
            End If
        End If
        If operacionCorrecta = True Then
            finalizar(sender, e)
        End If
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        funciones.GuardarExcel(ProgressBarTipoCompra, DataGridTipoCompra, lblPorcentaje, "", True, True)
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes for use inside a quoted SQL literal, e.g. O'Bri\en
    ''' becomes O''Bri\\en.
    ''' </summary>
    Private Function EscaparSql(ByVal texto As String) As String
        Return texto.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Function Alta() As Boolean
        Dim Id As Integer
        Try
            ' Passing True makes manipuladorDatos return an id, which becomes the record number
            ' handed to Bitacora.
            Id = cnx.manipuladorDatos(" insert into tipocompra set " & _
                                      " tipo = '" & EscaparSql(txtCompra.Text) & "', " & _
                                      " actualizacion = now(), " & _
                                      " status = 1, " & _
                                      " fechaalta = now(); ", True)
            ' Bitacora runs only after the insert returns; a MySqlException from either call is
            ' logged and reported, and False is returned.
            cnx.Bitacora(Id, "TIPOCOMPRA", "INSERT")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Alta()")
            MsgBox("No se pudo dar de alta correctamente el Tipo de Compra", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Soft delete: sets status to 0 and refreshes actualizacion instead of removing the row, so
    ''' the id stays valid for later reactivation.
    ''' </summary>
    Private Function Baja() As Boolean
        Try
            cnx.manipuladorDatos(" update tipocompra set " & _
                                " status = 0, " & _
                                "actualizacion = now() " & _
                                " where id_tipocompra=" & CInt(txtID.Text) & "; ", False)
            ' CInt(txtID.Text) is safe here only because every caller has already passed the
            ' TryParse check on txtID.
            cnx.Bitacora(CInt(txtID.Text), "TIPOCOMPRA", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Baja()")
            MsgBox("No se pudo dar de baja correctamente el tipo de Compra", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The reverse of Baja: status goes back to 1 with a new actualizacion stamp, logged as an
    ''' UPDATE.
    ''' </summary>
    Private Function Activa() As Boolean
        Try
            cnx.manipuladorDatos(" update tipocompra set " & _
                                " status = 1, " & _
                                "actualizacion = now() " & _
                                " where id_tipocompra=" & CInt(txtID.Text) & "; ", False)
            cnx.Bitacora(CInt(txtID.Text), "TIPOCOMPRA", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Activa()")
            MsgBox("No se activar correctamente el tipo de Compra", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    Private Function Modificar() As Boolean
        Try
            cnx.manipuladorDatos(" update tipocompra set " & _
                                " tipo = '" & EscaparSql(txtCompra.Text) & "', " & _
                                " actualizacion = now(), " & _
                                " status = " & If(activo, 1, 0) & _
                                " where id_tipocompra=" & CInt(txtID.Text) & "; ", False)
            cnx.Bitacora(CInt(txtID.Text), "TIPOCOMPRA", "UPDATE")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Modificar()")
            MsgBox("No se pudo actualizar correctamente el Tipo de compra", MsgBoxStyle.OkOnly, "Puro pollo")
            Return False
        End Try
        Return True
    End Function
    Private Sub BuscarTipoCompra()
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader
        Dim idTipo As Integer
        ' Non-numeric input returns before any query, leaving the form state untouched.
        If Not Integer.TryParse(txtID.Text, idTipo) Then
            Return
        End If
        dr = cnx.consulta("select * from tipocompra where id_tipocompra=" & idTipo & "")
        ' With no matching row the flags and buttons stay as they were; only the reader and
        ' connection are closed.
        If dr.HasRows Then
            dr.Read()
            insertar = True
            txtID.Enabled = False
            MostrarBotones(True)
            ' Column 1 holds tipo and column 3 holds status, read by position from select *, so a
            ' change in table column order would break this mapping.
            If (dr.GetValue(1) IsNot System.DBNull.Value) Then
                txtCompra.Text = CStr(dr.GetValue(1))
            End If
            If dr.GetValue(3) IsNot System.DBNull.Value Then
                ' Status 1 shows image 0 with the label Desactivar; any other non-null value shows
                ' image 1 with Activar.
                If dr.GetValue(3) = 1 Then
                    TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
                    TSEliminar.Text = "Desactivar"
                    activo = True
                Else
                    TSEliminar.Image = FormAltaSucursales.ImageList.Images(1)
                    TSEliminar.Text = "Activar"
                    activo = False
                End If
            End If
        End If
        dr.Close()
        cnx.Desconectar()
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        ' An enabled txtID means no record is loaded, so the next id is fetched and a new active
        ' record started; otherwise the click resets the form.
        If txtID.Enabled = True Then
            MostrarID()
            funciones.RecorrerControles(Me, False)
            insertar = False
            TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
            TSEliminar.Text = "Desactivar"
            activo = True
        Else
            finalizar(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Calls limpiar and then the Load handler, which calls limpiar again; the insert or edit
    ''' buttons shown are left as they are.
    ''' </summary>
    Private Sub finalizar(sender As Object, e As EventArgs)
        limpiar()
        FormAltaTipoCompra_Load(sender, e)
    End Sub

    Private Sub limpiar()
        ' txtID and txtBuscar carry AccessibleName 0 during RecorrerControles(Me, False) and 1
        ' afterwards, so that call sees these two boxes marked differently from the other
        ' controls.
        txtID.AccessibleName = 0
        txtBuscar.AccessibleName = 0
        funciones.RecorrerControles(Me, False)
        txtID.AccessibleName = 1
        txtBuscar.AccessibleName = 1
        txtID.Enabled = True
        txtID.Focus()
        insertar = False
    End Sub

    Private Sub txtID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Enter with a non-empty id loads that record; SoloNumeros on KeyPress limits what can be
    ''' typed.
    ''' </summary>
    Private Sub txtID_KeyUp(sender As Object, e As KeyEventArgs) Handles txtID.KeyUp
        If txtID.Text.Length > 0 Then
            If e.KeyCode = Keys.Enter Then
                BuscarTipoCompra()
            End If
        End If
    End Sub

    Private Sub DataGridTipoCompra_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridTipoCompra.CellDoubleClick
        ' Column 0 of the grid is taken as the id and fed through the same lookup as typed input.
        If DataGridTipoCompra.CurrentRow IsNot Nothing AndAlso DataGridTipoCompra.Item(0, DataGridTipoCompra.CurrentRow.Index).Value.ToString <> "" Then
            txtID.Text = DataGridTipoCompra.Item(0, DataGridTipoCompra.CurrentRow.Index).Value.ToString
            BuscarTipoCompra()
        End If
    End Sub

    Private Sub comboCriterio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboCriterio.SelectedIndexChanged
    End Sub
    Private Sub txtBuscar_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuscar.KeyUp
    End Sub

    Private Sub btnBuscarCriterio_Click(sender As Object, e As EventArgs) Handles btnBuscarCriterio.Click
        ' Buscar filters TablaParaBuscar by the chosen criterion into the grid; a non-empty return
        ' is an error message to show.
        Dim msg As String = ClassBusquedas.Buscar(comboCriterio, cbBool, TablaParaBuscar, txtBuscar.Text, dtpFecha, DataGridTipoCompra, "")

        If msg <> "" Then
            MessageBox.Show(msg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1)
        End If
    End Sub
    ''' <summary>
    ''' Typing and committing a criterion both rerun the search at once through the button's click
    ''' handler.
    ''' </summary>
    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        btnBuscarCriterio.PerformClick()
    End Sub
    Private Sub comboCriterio_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles comboCriterio.SelectionChangeCommitted
        btnBuscarCriterio.PerformClick()
    End Sub

    ''' <summary>
    ''' Startup order: apply window permissions, fill the next id for a new record, show only the
    ''' insert button, then preselect the TIPO criterion.
    ''' </summary>
    Private Sub FormAltaTipoCompra_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
        MostrarID()
        MostrarBotones()
        funciones.BuscaTextoCombo(comboCriterio, "TIPO")
    End Sub
    Private Sub MostrarID()
        ' The next id is shown but locked, so a new record cannot be given a different number.
        txtID.Text = cnx.ultimo_id("tipocompra", "lannenexadministrativo")
        txtID.Enabled = False
        txtCompra.Focus()
    End Sub
    ''' <summary>
    ''' The default False gives insert mode (only TSInsertar visible); True gives edit mode with
    ''' save and activate/deactivate.
    ''' </summary>
    Private Sub MostrarBotones(Optional ByVal Mostrar As Boolean = False)
        TSInsertar.Visible = Not (Mostrar)
        TSGuardar.Visible = Mostrar
        TSEliminar.Visible = Mostrar
    End Sub
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' Only active rows are offered; txtID and txtCompra are handed over with column positions
        ' 0 and 1, and a non-empty id afterwards is looked up in full.
        ClassBusquedas.MuestraInventario(cnx.DataTable("select id_tipocompra as num,tipo ,fechaalta as fecha from tipocompra where status=1;"), txtID, txtCompra, 0, 1, Me, 5)
        If txtID.Text.Length > 0 Then
            BuscarTipoCompra()
        End If
    End Sub

End Class
