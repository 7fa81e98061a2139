''' <summary>
''' Records a manual inventory adjustment, an increase or a decrease, for one article at a branch.
''' On load the form shows the active logo and binds a search-grid helper to the code box. On show
''' it fetches the adjustment id, fills the branch list and defaults to increase. Typing in the code
''' box or the grid reruns an article search scoped to the selected branch. Saving first asks for a
''' reason through FormMotivoSucesos, then writes the movement header, the article detail and an
''' event record, and resets the form.
''' </summary>
Public Class FormAjustesInventario
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim inventario As New ClassInventario

    Private WithEvents mClassArticulo As BusquedaGrid
    Private Sub FormAjustesInventario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim DataTable As New DataTable
        ' Each row is decoded in turn, so the logo ends as the last row's image; with no rows,
        ' imglogo keeps whatever it already held.
        DataTable = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In DataTable.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo

        ' The helper is bound to txtCodigo and DataGridBusquedaCodigo; txtCodigo_TextChanged later
        ' feeds it rows and asks it to show the list.
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtCodigo, DataGridBusquedaCodigo)
            .AltoLista = 400 'Alto de la lista resultante
            .ColumnaDefault = 2
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 31
        End With
    End Sub
    Private Sub FormAjustesInventario_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' This runs after Load, so the search helper already exists. The branch combo is filled
        ' before any search because the search query reads ComboArea.SelectedValue.
        IDAjuste()
        llenarCombo()
        RadioAumentar.Checked = True
    End Sub
    Private Sub IDAjuste()
        txtID.Text = cnx.ultimo_id("inventariomovimiento", "lannenexadministrativo")
    End Sub
    Private Sub llenarCombo()
        ' When Servidor = 1 the list holds every active branch with venta=0 and administrativo=0
        ' plus the current branch, and it stays editable; otherwise only the current branch is
        ' listed and the combo is locked.
        If Servidor = 1 Then 'sta servidor    
            cnx.LlenarCombo("select * from sucursal where (status=1 and venta=0 and administrativo=0) or id_sucursal = " & IDSucursal & " ; ", ComboArea, "nombre", "id_sucursal")
            ComboArea.Enabled = True
        Else
            cnx.LlenarCombo("select * from sucursal where  id_sucursal = " & IDSucursal & " ; ", ComboArea, "nombre", "id_sucursal")
            ComboArea.Enabled = False
        End If
    End Sub
    Private Sub txtCodigo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo.TextChanged
        Try
            With mClassArticulo
                ' Backslashes and single quotes in the typed text are doubled before going into
                ' the LIKE pattern, so O'Neil is searched as O''Neil. Only articles with active
                ' inventory at the selected branch whose name contains the text are returned.
                If Me.txtCodigo.Text.Length > 0 Then
                    'Si hay texto, ejecuto la consulta que alimenta el grid
                    .LlenarGrid(cnx.DataTable(" select a.id_articulo,a.clave,a.nombre from inventario i inner join articulo a on (i.id_articulo = a.id_articulo) " & _
                                                 " where i.status=1 and nombre like '%" & Replace(Replace(Me.txtCodigo.Text, "\", "\\"), "'", "''") & "%' and i.id_sucursal=" & ComboArea.SelectedValue & ""))
                    'Muestro la lista
                    .showList()
                Else
                    ' An empty box also clears lblIDArticulo, which GuardarAjuste reads as the
                    ' article id.
                    lblIDArticulo.Text = ""
                End If
            End With
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Keys typed while the grid has focus are passed on to txtCodigo. Letters and digits are
    ''' appended, Backspace drops the last character and Space adds a blank, so a, b, Backspace
    ''' leaves "a". Each change fires txtCodigo_TextChanged and refreshes the results.
    ''' </summary>
    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            'Tomo cada letra que el usuario escriba en la DataGrid
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtCodigo.Text = Me.txtCodigo.Text & e.KeyChar
            ElseIf (e.KeyChar = System.Convert.ToChar(Keys.Back)) Then
                'Verifico si no estoy borrando
                If txtCodigo.Text.Length > 0 Then
                    txtCodigo.Text = Mid(txtCodigo.Text, 1, Len(txtCodigo.Text) - 1)
                End If
            ElseIf (e.KeyChar = System.Convert.ToChar(Keys.Space)) Then
                txtCodigo.Text = txtCodigo.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Close()
    End Sub
    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.SoloUnPunto(txtCantidad.Text, e)
        funciones.SoloNumeros(e)
    End Sub
    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        MostrarMotivo(False)
    End Sub
    ''' <summary>
    ''' Loads the event types for this form's name and the reason list into the dialog, shows it
    ''' modally, then reads the shared Sucesos flag it leaves behind. When that flag is True and
    ''' _Cancelar is False, the adjustment is saved.
    ''' </summary>
    Private Sub MostrarMotivo(ByVal _Cancelar As Boolean)
        Try
            FormMotivoSucesos.llenadoCombos("Select id_tiposuceso as ID, descripcion From tipo_suceso Where clave = '" & Me.Name & "'", _
                                                "Select id_motivo as ID, motivo as descripcion From sucesos_motivos ")
            If _Cancelar Then
                FormMotivoSucesos.Titulo = "Motivo de la cancelación ajuste"
            Else
                FormMotivoSucesos.Titulo = "Motivo del ajuste"
            End If
            FormMotivoSucesos.ShowDialog()
            If Sucesos Then
                If _Cancelar Then

                Else
                    GuardarAjuste()
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarMotivo")
            ShowMessage.ShowMsg("Error al cargar la información", ShowMsgImage.Alert)
        End Try
    End Sub
    Private Sub GuardarAjuste()
        Dim IDPrecioArticulo As Integer = 0
        Dim Precio As Decimal = 0
        Dim AjusteTipo As Integer
        Dim IDTipoMovimiento As Integer
        Dim CriterioAceptacion As Integer
        Try
            ' validar is shared state read just after the control sweep. When it is True the save
            ' is dropped and the flag is reset, so the next attempt starts clean.
            funciones.RecorrerControles(Me, True)
            If validar = True Then
                validar = False
            Else
                If funciones.MensajeRespuesta("¿Desea guardar el ajuste de inventario?") = MsgBoxResult.Ok Then
                    If RadioAumentar.Checked Then
                        ' The movement type is looked up with tipooperacion 1 for an increase and
                        ' 2 for a decrease; AjusteTipo keeps which radio was chosen.
                        IDTipoMovimiento = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where ajuste = 1 and tipooperacion=1;")
                        AjusteTipo = 1
                    Else
                        IDTipoMovimiento = cnx.DevolverCAMPO(Me.Name, "select id_tipomovimientoinventario from tipomovimientoinventario where ajuste = 1 and tipooperacion=2;")
                        AjusteTipo = 2
                    End If

                    With inventario
                        .iID_TIPOMOVIMIENTOINVENTARIO = IDTipoMovimiento
                        .iID_SUCURSAL = ComboArea.SelectedValue
                        .sDETALLES = "ID_MOTIVO = " & IDSucesosMotivo & " BUSCAR EN EL REPORTE DE SUCESOS"
                        ' The movement header is created first from the type, branch and reason
                        ' text set above. The article fields below go on the same object and are
                        ' written by AltaDetallesMovimientoInventario at the end.
                        .AltaMovimientoInventario("", "", 0, "", 1, 0)
                        ' The label text and txtCantidad are converted implicitly. Empty or
                        ' non-numeric text raises an InvalidCastException, which the
                        ' MySqlException catch here does not take, so it reaches the catch in
                        ' MostrarMotivo.
                        .iID_ARTICULO = lblIDArticulo.Text
                        .dCANTIDAD = txtCantidad.Text
                        .dCANTIDADTOTAL = txtCantidad.Text
                        .iPRODUCCION = 0
                        .iCONVERSION = 0

                        ' Only increases carry a price. The newest purchase-price row by fechaalta
                        ' for this article and branch is used; a null column, or no row at all,
                        ' gives 0.
                        If AjusteTipo = 1 Then
                            Dim Dr = cnx.consulta(" select id_compraprecioarticulo,preciounitario from compraprecioarticulo where id_articulo = " & lblIDArticulo.Text & " and " & _
                                 " id_sucursal = " & ComboArea.SelectedValue & " order by fechaalta desc limit 1;")
                            If Dr.HasRows Then
                                Dr.Read()
                                If Dr.GetValue(0) Is DBNull.Value Then
                                    IDPrecioArticulo = 0
                                Else
                                    IDPrecioArticulo = Dr.GetValue(0)
                                End If
                                .iID_COMPRAPRECIOARTICULO = IDPrecioArticulo
                                If Dr.GetValue(1) Is DBNull.Value Then
                                    Precio = 0
                                Else
                                    Precio = Dr.GetValue(1)
                                End If
                                .dPRECIOUNITARIO = Precio
                            Else
                                .iID_COMPRAPRECIOARTICULO = 0
                                .dPRECIOUNITARIO = 0
                            End If
                            Dr.Close()
                            cnx.Desconectar()
                        End If

                        ' The increment and its event record run only when the looked-up type id
                        ' equals 14.
                        If IDTipoMovimiento = 14 Then
                            CriterioAceptacion = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion From tipo_suceso where id_tiposuceso = " & SucesosID)
                            inventario.ActualizaAumentaInventario()
                            cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "AJUSTE DE INVENTARIO", CriterioAceptacion, IDSucesosMotivo, "AUMENTO DE INVENTARIO A: " & ComboArea.Text, IDUsuario, IDUsuarioSucursal)
                        End If

                        ' The criterion comes from the event type the dialog left in SucesosID.
                        CriterioAceptacion = cnx.DevolverCAMPO(Me.Name, "Select id_criterioaceptacion From tipo_suceso where id_tiposuceso = " & SucesosID)
                        ' The decrement runs only for id 17. An id that is neither 14 nor 17
                        ' changes no stock but still gets the detail row below.
                        If IDTipoMovimiento = 17 Then
                            inventario.ActualizaDisminuyeInventario()
                            cnx.GuardarSuceso(IDSucursal, "ADMINISTRATIVO", Me.Name, "AJUSTE DE INVENTARIO", CriterioAceptacion, IDSucesosMotivo, "DISMINUCIÓN DE INVENTARIO A: " & ComboArea.Text, IDUsuario, IDUsuarioSucursal)
                        End If

                        .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
                    End With

                    ' Clears the controls, restores the increase default and fetches the
                    ' adjustment id again.
                    Limpiar()

                End If
            End If

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "GuardarAjuste()")
            ShowMessage.ShowMsg("Error al guardar el ajuste de inventario", ShowMsgImage.Alert)
        End Try
    End Sub
    Private Sub Limpiar()
        funciones.RecorrerControles(Me, False)
        RadioAumentar.Checked = True
        IDAjuste()
    End Sub
End Class
