' Keeps the article catalog in a MySQL database through a form: it inserts a new article, loads an
' existing one by ID, updates it, or switches it between active and inactive. Each toolbar action
' validates the controls, asks for confirmation, copies the form into the shared articulo object,
' calls the matching method on it and then records the change through cnx.Bitacora. After a
' successful change, Finalizar clears the form and runs the load handler again, which refreshes
' the combos and the shown ID. Between a search and the next action, the mode lives in the activo
' field and in which toolbar buttons are visible.
Imports MySql.Data.MySqlClient


Public Class FormAltaArticulos
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' One ClassArticulo instance serves every operation, so its properties keep their values from
    ''' one call to the next; for example, iID_ARTICULO is only assigned during an insert.
    ''' </summary>
    Dim articulo As New ClassArticulo
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' Public so the family and line dialogs opened from btnAlta_Click can hand back the ID they
    ''' created; btnAlta_Click reads these only after ShowDialog returns.
    ''' </summary>
    Public IDLinea As Integer
    Public IDFamilia As Integer
    ''' <summary>
    ''' True when the loaded article has status 1. It decides whether the delete button deactivates
    ''' (Baja) or reactivates (Activa), and it matches the button's text and image.
    ''' </summary>
    Dim activo As Boolean

    Public Sub FormAltaArticulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim table_imagen As New DataTable
        ' Every active image row is read, and each one overwrites imglogo, so the logo is the last
        ' row returned. With no rows, imglogo keeps whatever it held before.
        table_imagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each rowImagen In table_imagen.Rows
            imglogo = funciones.Bytes_Imagen(rowImagen(0))
        Next
        PictureBox2.Image = imglogo
        Try
            ' LlenarCombos already catches every exception itself, so this MySqlException handler
            ' only sees errors that LlenarCombos lets through.
            LlenarCombos()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "FormAltaArticulos_Load")
            MsgBox("Hubo un error al momento de cargar la forma, favor de contactarse con el departamento de Sistemas.", MsgBoxStyle.Critical, "Puro Pollo") : Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' The three toolbar handlers only wrap their operation and log anything it throws. The
    ''' operations show their own messages and refresh the form through Finalizar.
    ''' </summary>
    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        Try
            AltaArticulo(sender, e)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSInsertar_Click") : Exit Sub
        End Try
    End Sub
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Try
            ModificaArticulo(sender, e)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click") : Exit Sub
        End Try
    End Sub
    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Try
            BajaArticulo(sender, e)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSEliminar_Click") : Exit Sub
        End Try
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Insert path. It walks the controls for validation, checks that the ticket description and
    ''' quantity come as a pair, confirms with the user, inserts the article and, if asked, the
    ''' branch inventory rows, then resets the form.
    ''' </summary>
    Private Sub AltaArticulo(sender As Object, e As EventArgs)
        Dim idArticulo As Integer
        Try
            ' The validar flag is read right after this walk. When it is set, it is reset before
            ' leaving, so the next click starts clear.
            funciones.RecorrerControles(Me, True)
            If validar = True Then validar = False : Exit Sub
            ' Ticket description and quantity must be filled together or left empty together.
            ' Quantity "" with description "Combo" stops here; both empty passes.
            If txtCantidad.Text = "" And txtTicket.Text <> "" Then
                ShowMessage.ShowMsg("Es necesario capturar la cantidad", ShowMsgImage.Critical)
                txtCantidad.Focus()
                Exit Sub
            ElseIf txtCantidad.Text <> "" And txtTicket.Text = "" Then
                ShowMessage.ShowMsg("Es necesario capturar la descripción", ShowMsgImage.Critical)
                txtTicket.Focus()
                Exit Sub
            End If

            ' idArticulo stays 0 when the user cancels or Alta fails, and then neither the
            ' inventory step nor Finalizar runs.
            If funciones.MensajeRespuesta("¿Desea guardar este registro?") = MsgBoxResult.Ok Then
                idArticulo = Alta()
                ' Inventory rows are only created for a real new ID, so a failed insert never gets
                ' branch inventory entries.
                If checkInventarioSucursal.Checked = True And idArticulo > 0 Then
                    altaInventario(idArticulo)
                End If
            End If
            If idArticulo > 0 Then Finalizar(sender, e)
        Catch ex As MySqlException

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AltaArticulo")
            MsgBox("Hubo un error al dar de alta el articulo, favor de contactar al departamento de Sistemas.", , "Puro Pollo")
        End Try
    End Sub

    ''' <summary>
    ''' Creates one articuloinventariosucursal row per branch with status 1 and venta 1. Each row
    ''' pairs the current IDSucursal with the new article and uses that branch as
    ''' id_sucursalinventario. With three such branches, three rows are inserted in the loop.
    ''' </summary>
    Private Function altaInventario(idArticulo As Integer) As Boolean
        Dim tablavalidacion As New DataTable
        Try
            If idArticulo <> 0 Then
                tablavalidacion.Rows.Clear()
                tablavalidacion = cnx.DataTable("select id_sucursal from sucursal where status=1 and venta=1;")
                For Each row In tablavalidacion.Rows
                    ' Each insert runs on its own. If row two of three throws, row one stays
                    ' written and the function returns False.
                    cnx.manipuladorDatos("insert into articuloinventariosucursal set id_sucursal='" & IDSucursal & "', " &
                     "id_articulo='" & idArticulo & "', fechaalta=now(), reporte=0, status=1, " &
                     "id_sucursalinventario='" & row(0) & "';", False)
                Next
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "altaInventario")
            altaInventario = False
            Exit Function
        End Try
        altaInventario = True
    End Function

    ''' <summary>
    ''' Copies the form into articulo, inserts it, and returns the new ID, or 0 on any exception.
    ''' The checkboxes become 0/1 integers because the class properties take those values.
    ''' </summary>
    Private Function Alta() As Integer
        Dim compuesto As Integer = 0
        Dim produccion As Integer = 0
        Dim venta As Integer = 0
        Dim comisariato As Integer = 0
        Dim sucursal As Integer = 0
        Dim NuevoID As Integer
        Try
            produccion = 0
            venta = 0
            If CheckCompuesto.Checked Then compuesto = 1
            ' The commissary and branch production flags only count when production is checked. If
            ' production is unchecked, both stay 0 even if their boxes are checked.
            If CheckProduccion.Checked Then
                produccion = 1
                If CheckProdComisariato.Checked Then comisariato = 1
                If CheckProdSucursal.Checked Then sucursal = 1
            End If


            If CheckVenta.Checked Then venta = 1
            With articulo
                .sClave = txtClave.Text
                .sNombre = txtNombre.Text
                .iCompuesto = compuesto
                .sIdentificador = txtIdentificador.Text
                .iProduccion = produccion
                .iVenta = venta
                .sPuntos = txtPuntos.Text
                .iTipoMedidaArticulo = comboMedida.SelectedValue
                .iID_UNIDAD = ComboUnidad.SelectedValue
                .dPRECIOVENTA = txtPrecioVenta.Text
                .Imag = funciones.Imagen_Bytes(PictureArticulo.Image)
                ' ComboFamilia holds families when CheckVenta is checked and lines otherwise, so
                ' the value stored here is an id_familia or an id_linea depending on that box.
                .iID_FAMILIA = ComboFamilia.SelectedValue
                .iID_TIPOARTICULO = ComboTipoArticulo.SelectedValue
                .ID_GRUPOARTICULO = comboGrupos.SelectedValue
                .iID_TIPOINVENTARIO = ComboTipoInventario.SelectedValue
                .iMerma = ComboIVA.SelectedValue
                .iProdComisariato = comisariato
                .iProdSucursal = sucursal
                .DescripcionTicket = txtTicket.Text
                .CantidadTicket = txtCantidad.Text
                ' IIf returns Object; the 1 or 0 it yields is converted when assigned to
                ' MostrarPantalla.
                .MostrarPantalla = IIf(chkMostrarPantalla.Checked, 1, 0)
                NuevoID = .Alta
                ' Per-branch sale data is only saved for sellable articles with a positive new ID.
                ' iID_ARTICULO has to be set first so GuardarArticuloVentaporSucursal targets the
                ' row just inserted.
                If .iVenta = 1 Then
                    If NuevoID > 0 Then
                        .iID_ARTICULO = NuevoID
                        .GuardarArticuloVentaporSucursal()
                    End If
                End If

            End With
            ' The audit call runs with whatever NuevoID holds after the With block.
            cnx.Bitacora(NuevoID, "ARTICULO", "INSERT")
            Alta = NuevoID
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Alta()")
            MsgBox("No se dio de alta correctamente el Artículo", , "Puro Pollo ")
            Alta = 0
        End Try
    End Function
    '----------------------------------------------------------------
    Private Function BajaArticulo(Sender As Object, e As EventArgs) As Boolean
        Dim Eliminar As Boolean
        Dim existo As Boolean
        Dim TablaValidacionCompuestos As New DataTable
        Dim contador As Integer = 1
        Dim alertartexto As String = ""
        Try
            existo = cnx.devolverRegistro(Me.Name, "select * from articulo where id_articulo='" & CLng(Trim(txtID.Text)) & "';")
            If existo = True Then
                'analiza si el articulo es un ingredoente de una formula para no eliminar
                If cnx.devolverRegistro(Me.Name, "select id_compuestodetalle from compuestodetalle where id_articulo='" & CLng(Trim(txtID.Text)) & "' and status=1 limit 1;") = True Then
                    TablaValidacionCompuestos.Rows.Clear()
                    TablaValidacionCompuestos = cnx.DataTable("select a.nombre from compuestodetalle c inner join articulo a on (a.id_articulo=c.id_articulocompuesto) where c.id_articulo='" & CLng(Trim(txtID.Text)) & "' and c.status=1;")
                    For Each row As DataRow In TablaValidacionCompuestos.Rows
                        ' contador starts at 1, so names 1 through 10 are listed. The 11th row
                        ' appends " entre otros..." and stops. Twelve formulas give ten names plus
                        ' the suffix; exactly ten give no suffix.
                        If contador <= 10 Then
                            alertartexto = alertartexto & " * " & row(0) & vbNewLine
                        Else
                            alertartexto = alertartexto & " entre otros..."
                            Exit For
                        End If
                        contador = contador + 1
                    Next
                    ShowMessage.ShowMsg("EL ARTÍCULO QUE DESEA DAR DE BAJA " & vbNewLine & _
                                    "ES COMPUESTO DE OTRO ARTÍCULO, " & vbNewLine & _
                                    "ACTUALICE LAS SIG. FÓRMULAS: " & vbNewLine & alertartexto, ShowMsgImage.Alert)
                    Return False
                End If
                ' activo comes from the last BuscarArticulo or reset, so the same button
                ' deactivates an active article and reactivates an inactive one.
                If activo = True Then
                    If funciones.MensajeRespuesta("¿Esta seguro de eliminar este registro?") = MsgBoxResult.Ok Then
                        Eliminar = Baja()
                    End If
                Else
                    If funciones.MensajeRespuesta("¿Esta seguro de activar este registro?") = MsgBoxResult.Ok Then
                        Eliminar = Activa()
                    End If
                End If

            Else
                MsgBox("El articulo que quiere Eliminar no existe")
            End If
            ' Eliminar is only True after a confirmed, successful Baja or Activa; otherwise the
            ' loaded article stays on screen.
            If Eliminar = True Then Finalizar(Sender, e)
            '--------------------------------------------------------------
            BajaArticulo = True
        Catch ex As MySqlException
            MsgBox("No se Dio de baja correctamente el articulo. 'ARTICULOS'", MsgBoxStyle.Critical, "Puro Pollo")
            cnx.Log(ex.Message, Me.Name, "BajaArticulo")
            Return False
        End Try
    End Function
    '---------------- BAJA --------------------------------
    Private Function Baja() As Boolean
        Try
            With articulo
                .iID = txtID.Text
            End With

            articulo.Baja()
            cnx.Bitacora(txtID.Text, "articulo", "UPDATE")

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Baja()")
            MsgBox("No se dio de baja correctamente el Proveedor", , "Puro Pollo ")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Mirror of Baja: articulo.Activa for the ID in txtID, followed by the same UPDATE audit
    ''' entry.
    ''' </summary>
    Private Function Activa() As Boolean
        Try
            With articulo
                .iID = txtID.Text
            End With

            articulo.Activa()
            cnx.Bitacora(txtID.Text, "articulo", "UPDATE")

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Activa()")
            MsgBox("No se activó correctamente el Proveedor", , "Puro Pollo ")
            Return False
        End Try
        Return True
    End Function
    '----------------------- MODIFICA ARTICULO --------------------------
    Private Function ModificaArticulo(ByVal sender As System.Object, ByVal e As System.EventArgs) As Boolean
        Dim Modificado As Boolean
        Try
            funciones.RecorrerControles(Me, True)
            If validar = True Then validar = False : Return False
            Dim Existencia As Boolean
            If txtID.Text <> "" Then
                ' VB's And does not short-circuit, so the query always runs. The result is True
                ' only when the box is now unchecked and the stored article is composite with an
                ' inventory row whose existencia is above 0. Unchecked with existencia 5 blocks
                ' the update; checked never blocks.
                Existencia = Not CheckCompuesto.Checked And cnx.devolverRegistro(Me.Name, "select existencia,i.id_articulo,compuesto  from articulo a " &
                                                                                 " inner join inventario i " &
                                                                                 " on (a.id_articulo = i.id_articulo) " &
                                                                                 " where compuesto= 1 and existencia > 0 and i.id_articulo= " & CLng(Trim(txtID.Text)) & " ;")

                If (Existencia = True) Then
                    MsgBox("El articulo no puede dejar de ser compuesto", , "Puro Pollo")
                Else
                    Dim BtnActualizar As MsgBoxResult = MsgBox("¿Esta seguro de Actualizar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If (BtnActualizar = MsgBoxResult.Ok) Then
                        Modificado = Modificar()
                    End If
                End If

            End If
            ' Finalizar only runs after a confirmed, successful Modificar, so a cancelled dialog
            ' keeps the edited values on screen.
            If Modificado = True Then Finalizar(sender, e)


            '--------------------------------------------------------------
            ModificaArticulo = True
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "ModificaArticulo()")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the form into articulo for the ID in txtID and calls Modifica, then logs an UPDATE.
    ''' The production flags follow the same rules as in Alta, plus a check that at least one
    ''' production type is chosen.
    ''' </summary>
    Private Function Modificar() As Boolean
        Dim compuesto As Integer = 0
        Dim produccion As Integer = 0
        Dim comisariato As Integer = 0
        Dim sucursal As Integer = 0
        Dim venta As Integer = 0
        Try
            If CheckCompuesto.Checked Then compuesto = 1
            If CheckProduccion.Checked Then
                produccion = 1
                If CheckProdComisariato.Checked Then comisariato = 1
                If CheckProdSucursal.Checked Then sucursal = 1

                ' Checking production auto-checks the commissary option (see
                ' CheckProduccion_CheckedChanged), so this only fires when the user cleared both
                ' sub-options by hand.
                If CheckProdSucursal.Checked = False And CheckProdComisariato.Checked = False Then
                    funciones.Mensaje("Favor de elegir que tipo de producción tendra el articulo", 1)
                    Return False
                End If

            End If
            If CheckVenta.Checked Then venta = 1
            With articulo
                .iID = txtID.Text
                .sClave = txtClave.Text
                .sNombre = txtNombre.Text
                .iCompuesto = compuesto
                .sIdentificador = txtIdentificador.Text
                .iProduccion = produccion
                .iVenta = venta
                .sPuntos = txtPuntos.Text
                .iTipoMedidaArticulo = comboMedida.SelectedValue
                .iID_UNIDAD = ComboUnidad.SelectedValue
                .iMerma = ComboIVA.SelectedValue
                .iID_FAMILIA = ComboFamilia.SelectedValue
                .iID_TIPOARTICULO = ComboTipoArticulo.SelectedValue
                .iID_TIPOINVENTARIO = ComboTipoInventario.SelectedValue
                .iTipoMedidaArticulo = comboMedida.SelectedValue
                .ID_GRUPOARTICULO = comboGrupos.SelectedValue
                .Imag = funciones.Imagen_Bytes(PictureArticulo.Image)
                .dPRECIOVENTA = txtPrecioVenta.Text
                .iProdComisariato = comisariato
                .iProdSucursal = sucursal
                .DescripcionTicket = txtTicket.Text
                .CantidadTicket = txtCantidad.Text
                .MostrarPantalla = IIf(chkMostrarPantalla.Checked, 1, 0)
                .Modifica()

            End With
            cnx.Bitacora(txtID.Text, "articulo", "UPDATE")

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Modificar()")
            MsgBox("No se Modifico correctamente el Articulo", , "Puro Pollo ")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Loads the article whose ID is in txtID into the controls and switches the toolbar to edit
    ''' mode (save and delete visible, insert hidden). When DevolverDatosArticulo returns False, the
    ''' form is left unchanged.
    ''' </summary>
    Private Sub BuscarArticulo()
        Try
            With articulo
                .iID = txtID.Text
                If .DevolverDatosArticulo() Then
                    TSEliminar.Visible = True
                    TSGuardar.Visible = True
                    TSInsertar.Visible = False
                    txtClave.Text = .sClave
                    txtNombre.Text = .sNombre
                    txtIdentificador.Text = .sIdentificador
                    txtTicket.Text = .DescripcionTicket
                    txtCantidad.Text = .CantidadTicket
                    If .iCompuesto = 1 Then
                        CheckCompuesto.Checked = True
                    Else
                        CheckCompuesto.Checked = False
                    End If


                    ' Changing CheckVenta fires CheckVenta_CheckedChanged, which refills
                    ' ComboFamilia and comboMedida and zeroes txtPrecioVenta. That is why the
                    ' family, measure and price values are assigned after this point.
                    If .iVenta = 1 Then
                        CheckVenta.Checked = True
                    Else
                        CheckVenta.Checked = False
                    End If

                    ComboIVA.SelectedValue = .iMerma

                    ComboFamilia.SelectedValue = .iID_FAMILIA
                    ComboTipoArticulo.SelectedValue = .iID_TIPOARTICULO
                    ComboTipoInventario.SelectedValue = .iID_TIPOINVENTARIO
                    comboGrupos.SelectedValue = .ID_GRUPOARTICULO
                    ' Image 0 with "Desactivar" goes with an active article and image 1 with
                    ' "Activar" with an inactive one. limpiar and btnNuevo_Click restore the image
                    ' 0 state.
                    If .iStatus = 1 Then
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
                        TSEliminar.Text = "Desactivar"
                        activo = True
                    Else
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images(1)
                        TSEliminar.Text = "Activar"
                        activo = False
                    End If

                    'CARGA COMBO TIPOMEDIDA
                    txtPuntos.Text = .sPuntos
                    ' The measure combo is only filled when the article has a measure type above
                    ' 0; otherwise its source is removed so no stale selection stays.
                    If .iTipoMedidaArticulo > 0 Then
                        cnx.LlenarCombo("select * from TIPOMEDIDAARTICULO where STATUS=1;", comboMedida, "TIPO", "ID_TIPOMEDIDAARTICULO")
                        comboMedida.SelectedValue = .iTipoMedidaArticulo

                    Else
                        comboMedida.DataSource = Nothing
                    End If
                    ComboUnidad.SelectedValue = .iID_UNIDAD
                    ' The image column can come back as DBNull, which Bytes_Imagen is not given;
                    ' in that case the picture is cleared.
                    If (.Imag Is DBNull.Value) = False Then
                        PictureArticulo.Image = funciones.Bytes_Imagen(.Imag)
                    Else
                        PictureArticulo.Image = Nothing
                    End If

                    txtID.Enabled = False
                    txtPrecioVenta.Text = .dPRECIOVENTA
                    ' Setting CheckProduccion to True fires its handler, which checks the
                    ' commissary box. The stored commissary and branch flags are applied
                    ' afterwards, so the saved values win.
                    If .iProduccion = 1 Then
                        CheckProduccion.Checked = True
                        If .iProdComisariato = 1 Then
                            CheckProdComisariato.Checked = True
                        Else
                            CheckProdComisariato.Checked = False
                        End If
                        If .iProdSucursal = 1 Then
                            CheckProdSucursal.Checked = True
                        Else
                            CheckProdSucursal.Checked = False
                        End If
                        If .iProdComisariato = 0 And .iProdSucursal = 0 Then
                            CheckProdComisariato.Checked = False
                            CheckProdSucursal.Checked = False
                        End If
                    Else
                        CheckProduccion.Checked = False
                    End If

                    ' This box is only ever set to True here. It returns to False through limpiar.
                    If cnx.devolverRegistro(Me.Name, "select id_articulo from articuloinventariosucursal where id_articulo='" & CLng(.iID) & "' limit 1;") Then
                        checkInventarioSucursal.Checked = True
                    End If
                End If
            End With

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "BuscarArticulo()")
            MsgBox("No cargaron correctamente los datos del Articulo.",, "Puro Pollo")
        End Try
    End Sub
    ''' <summary>
    ''' Common ending for insert, update and delete. It clears the form and runs the load handler
    ''' again, which reloads the logo and refills the combos.
    ''' </summary>
    Private Sub Finalizar(sender As Object, e As EventArgs)
        Try
            limpiar()
            FormAltaArticulos_Load(sender, e)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Finalizar") : Exit Sub
        End Try

    End Sub
    ' LIMPIAR ----------------------------------------
    Private Sub limpiar()
        Try
            ' txtID and txtIdentificador carry AccessibleName 0 during the RecorrerControles(Me,
            ' False) walk and 1 afterwards, so the walk sees them marked differently from the rest
            ' of the time.
            txtID.AccessibleName = 0
            txtIdentificador.AccessibleName = 0
            funciones.RecorrerControles(Me, False)
            txtID.AccessibleName = 1
            txtIdentificador.AccessibleName = 1
            txtClave.Clear()
            txtTicket.Text = ""
            txtCantidad.Text = ""

            ' MostrarID puts the value from cnx.ultimo_id into the locked txtID, so after a reset
            ' the form is ready for a new insert.
            MostrarID()
            TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
            TSEliminar.Text = "Desactivar"
            activo = True
            CheckCompuesto.Checked = False
            CheckVenta.Checked = False
            txtPuntos.Text = 0
            CheckPuntos.Checked = False
            CheckProduccion.Checked = False
            txtPrecioVenta.Text = 0.0
            txtPrecioVenta.Enabled = False
            PictureArticulo.Image = Nothing
            TSEliminar.Visible = False
            TSGuardar.Visible = False
            TSInsertar.Visible = True
            CheckPuntos.Enabled = False

            btnImagen.Enabled = False
            checkInventarioSucursal.Checked = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiar()") : Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' If txtID is locked (an article is loaded or an ID was already shown), the full Finalizar
    ''' reset runs. Otherwise the ID is locked and filled and the controls are walked, here with
    ''' AccessibleName 1 on both marked boxes, unlike limpiar. Either way the toolbar returns to
    ''' insert mode.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Try
            If txtID.Enabled = False Then
                Finalizar(sender, e)
            Else
                txtID.Enabled = False
                MostrarID()
                txtID.AccessibleName = 1
                txtIdentificador.AccessibleName = 1
                funciones.RecorrerControles(Me, False)
                txtID.AccessibleName = 1
                txtIdentificador.AccessibleName = 1
            End If
            TSEliminar.Visible = False
            TSGuardar.Visible = False
            TSInsertar.Visible = True
            CheckPuntos.Checked = False
            CheckProduccion.Checked = False
            txtPuntos.Text = 0
            PictureArticulo.Image = Nothing
            TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
            TSEliminar.Text = "Desactivar"
            activo = True
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click()") : Exit Sub
        End Try


    End Sub
    Private Sub txtID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtID.KeyPress
        funciones.SoloNumeros(e)
    End Sub
    Private Sub comboEntrada_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub
    Private Sub comboSalida_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub
    Private Sub txtIVA_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub
    Private Sub txtRangoSalida_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.SoloNumeros(e)
    End Sub
    Private Sub txtRangoEntrada_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to txtPrecioCompra.KeyPress.
    ''' </summary>
    Private Sub txtPrecioCompraProveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrecioCompra.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub
    Private Sub txtPrecioCompra_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtClave_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtClave.KeyPress
        funciones.nom_KeyPress(sender, e)
        funciones.TAB(e)
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        funciones.nom_KeyPress(sender, e)
        funciones.TAB(e)
    End Sub
    Private Sub txtIdentificador_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIdentificador.KeyPress
        funciones.TAB(e)
    End Sub
    Private Sub ComboProveedor_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub ComboFamilia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboFamilia.KeyPress
        funciones.TAB(e)
    End Sub
    Private Sub ComboTipoArticulo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboTipoArticulo.KeyPress
        funciones.TAB(e)
    End Sub
    Private Sub ComboTipoInventario_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboTipoInventario.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub ComboArea_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub
    Private Sub ComboUnidadEntrada_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub
    Private Sub ComboUnidadSalida_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub ComboSucursal_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub CheckSucursales_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.TAB(e)
    End Sub

    Private Sub txtUnidadEntrada_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtUnidadSalida_KeyPress(sender As Object, e As KeyPressEventArgs)
        funciones.SoloNumeros(e)
    End Sub
    ''' <summary>
    ''' Enter searches only when txtID has text. F1 opens the same search grid as btnBuscar. Errors
    ''' are logged under the label "ClassArticulo", not the form name.
    ''' </summary>
    Private Sub txtID_KeyUp(sender As Object, e As KeyEventArgs) Handles txtID.KeyUp
        Try
            If e.KeyCode = Keys.Enter And txtID.Text.Length > 0 Then
                BuscarArticulo()
            ElseIf e.KeyCode = Keys.F1 Then
                btnBuscar_Click(sender, e)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "txtID_KeyUp")
        End Try
    End Sub
    Private Sub txtBuscar_KeyUp(sender As Object, e As KeyEventArgs)
        Try
        Catch ex As MySqlException
            cnx.Log(ex.Message, "ClassArticulo", "txtBuscar_KeyUp")
        End Try
    End Sub

    Private Sub txtPuntos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPuntos.KeyPress
        Try
            funciones.SoloNumeros(e)
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassArticulo", "txtPuntos_KeyPress")
        End Try

    End Sub
    ''' <summary>
    ''' ComboFamilia's source and its label depend on CheckVenta: families for sellable articles,
    ''' lines otherwise. CheckVenta_CheckedChanged and btnAlta_Click use the same switch.
    ''' </summary>
    Private Sub LlenarCombos()
        Try
            ' Only units with contenedor=0 are offered.
            cnx.LlenarCombo("select * from unidad where contenedor=0 and status=1", ComboUnidad, "unidad", "id_unidad")
            cnx.LlenarCombo("select * from tipoarticulo where status=1;", ComboTipoArticulo, "tipo", "id_tipoarticulo")
            cnx.LlenarCombo("select * from tipoinventario where status=1;", ComboTipoInventario, "tipo", "id_tipoinventario")
            cnx.LlenarCombo("select * from iva where status=1;", ComboIVA, "iva", "id_iva")
            cnx.LlenarCombo("select * from grupoarticulo where Activo = 1", comboGrupos, "NOMBRE", "ID_GRUPOARTICULO")
            If CheckVenta.Checked Then
                cnx.LlenarCombo("select * from familia where status=1;", ComboFamilia, "familia", "id_familia")
                lblFamilia.Text = "Familia:"
            Else
                cnx.LlenarCombo("select * from linea where status=1;", ComboFamilia, "linea", "id_linea")
                lblFamilia.Text = "Linea:"
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormAltaArticulos_Load()")
            MsgBox("No se pudo llenar correctamente el combo. 'BusquedaUSER'", MsgBoxStyle.Critical, "Puro Pollo") : Exit Sub
        End Try

    End Sub


    Private Sub comboFiltrarTipoInventario_SelectedIndexChanged(sender As Object, e As EventArgs)
        Try
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassArticulo", "comboFiltrarTipoInventario_SelectedIndexChanged")
        End Try

    End Sub

    Private Sub comboFiltrarTipoArticulo_SelectedIndexChanged(sender As Object, e As EventArgs)
        Try
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassArticulo", "comboFiltrarTipoArticulo_SelectedIndexChanged")
        End Try

    End Sub

    Private Sub comboFiltrarFamilia_SelectedIndexChanged(sender As Object, e As EventArgs)
        Try
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassArticulo", "comboFiltrarFamilia_SelectedIndexChanged")
        End Try
    End Sub
    Private Sub ComboFiltrarMedida_SelectedIndexChanged(sender As Object, e As EventArgs)
        Try
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassArticulo", "ComboFiltrarMedida_SelectedIndexChanged")
        End Try

    End Sub

    ''' <summary>
    ''' Points are reset to 0 both when enabling and when disabling, so toggling the box always
    ''' discards the previous amount.
    ''' </summary>
    Private Sub CheckPuntos_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPuntos.CheckedChanged
        If CheckPuntos.Checked = True Then
            txtPuntos.Enabled = True
            txtPuntos.Focus()
            txtPuntos.Text = 0
        Else
            txtPuntos.Enabled = False
            txtPuntos.Text = 0
        End If
    End Sub
    Private Sub btnAltaCompuesto_Click(sender As Object, e As EventArgs)
        FormAltaCompuestos.ShowDialog()
    End Sub

    ''' <summary>
    ''' limpiar already calls MostrarID, so the ID is fetched twice when the form is first shown.
    ''' </summary>
    Private Sub FormAltaArticulos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            limpiar()
            MostrarID()
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassArticulo", "FormAltaArticulos_Shown")
        End Try

    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' Lists active and inactive articles, newest ID first, with the status shown as
        ' ACTIVO/INACTIVO. The left join keeps articles without a measure type; the inner joins
        ' leave out articles whose article type, inventory type or unit has no match.
        ClassBusquedas.MuestraInventario(cnx.DataTable("select a.id_articulo,a.nombre,a.clave, " &
                                        " ta.tipo, ti.tipo, " &
                                        "if(a.compuesto=0,'NO','SI') as compuesto, " &
                                        "if(a.status=0,'INACTIVO','ACTIVO') as status, " &
                                        " a.puntos, a.identificador, " &
                                        " tm.tipo, u.unidad " &
                                        " from articulo a " &
                                        " inner join tipoarticulo ta on (ta.id_tipoarticulo = a.id_tipoarticulo) " &
                                        " inner join tipoinventario ti on (ti.id_tipoinventario = a.id_tipoinventario) " &
                                        " left join tipomedidaarticulo tm on (tm.id_tipomedidaarticulo = a.id_tipomedidaarticulo) " &
                                        " inner join unidad u on (u.id_unidad = a.id_unidad) " &
                                        "/*where a.status=1*/ order by a.id_articulo desc;"), txtID, txtNombre, 0, 1, Me, 5)
        ' The grid is passed txtID and txtNombre; BuscarArticulo then loads whatever ID ends up in
        ' txtID.
        BuscarArticulo()
    End Sub
    Private Sub MostrarID()
        ' Locking txtID after filling it stops manual edits; btnNuevo_Click and BuscarArticulo
        ' rely on its Enabled state to tell modes apart.
        txtID.Text = cnx.ultimo_id("articulo", "lannenexadministrativo")
        txtID.Enabled = False

        txtNombre.Focus()
    End Sub
    Private Sub btnImagen_Click(sender As Object, e As EventArgs) Handles btnImagen.Click
        funciones.abrir_imagen(PictureArticulo)
    End Sub

    ''' <summary>
    ''' Sellable articles get a price field, families, points, measure types and an image button.
    ''' Non-sellable ones switch to lines, and price, points, measure and image are reset and
    ''' disabled.
    ''' </summary>
    Private Sub CheckVenta_CheckedChanged(sender As Object, e As EventArgs) Handles CheckVenta.CheckedChanged
        If CheckVenta.Checked = True Then
            txtPrecioVenta.Text = 0.0
            txtPrecioVenta.Enabled = True
            cnx.LlenarCombo("select * from familia where status=1;", ComboFamilia, "familia", "id_familia")
            lblFamilia.Text = "Familia:"
            CheckPuntos.Enabled = True
            cnx.LlenarCombo("select * from tipomedidaarticulo where status=1;", comboMedida, "tipo", "id_tipomedidaarticulo")
            btnImagen.Enabled = True
        Else
            txtPrecioVenta.Text = 0.0
            txtPrecioVenta.Enabled = False
            cnx.LlenarCombo("select * from linea where status=1;", ComboFamilia, "linea", "id_linea")
            lblFamilia.Text = "Linea:"
            CheckPuntos.Checked = False
            CheckPuntos.Enabled = False
            txtPuntos.Enabled = False
            comboMedida.DataSource = Nothing
            btnImagen.Enabled = False
        End If
    End Sub

    Private Sub txtPrecioVenta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrecioVenta.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        ' Digits come through SoloNumeros and the decimal point through SoloUnPunto, which takes
        ' the current text so a second point can be judged against it.
        funciones.SoloUnPunto(txtPrecioVenta.Text, e)
    End Sub

    ''' <summary>
    ''' Opens the family or line dialog with its Articulo flag set. A positive IDFamilia or IDLinea
    ''' afterwards triggers a combo refill so the new entry is listed, and then selects it.
    ''' </summary>
    Private Sub btnAlta_Click(sender As Object, e As EventArgs) Handles btnAlta.Click
        If CheckVenta.Checked Then
            FormAltaFamilia.Articulo = True
            FormAltaFamilia.ShowDialog()
            If IDFamilia > 0 Then
                cnx.LlenarCombo("select * from familia where status=1;", ComboFamilia, "familia", "id_familia")
                ComboFamilia.SelectedValue = IDFamilia
            End If
        Else
            FormAltaLineas.Articulo = True
            FormAltaLineas.ShowDialog()
            If IDLinea > 0 Then
                cnx.LlenarCombo("select * from linea where status=1;", ComboFamilia, "linea", "id_linea")
                ComboFamilia.SelectedValue = IDLinea
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turning production on defaults to commissary production, which Modificar requires at
    ''' minimum. Turning it off clears both sub-options so Alta and Modificar store 0 for them.
    ''' </summary>
    Private Sub CheckProduccion_CheckedChanged(sender As Object, e As EventArgs) Handles CheckProduccion.CheckedChanged
        If CheckProduccion.Checked Then
            CheckProdComisariato.Checked = True
        Else
            CheckProdComisariato.Checked = False
            CheckProdSucursal.Checked = False
        End If
    End Sub

    Private Sub TSCompuestos_Click(sender As Object, e As EventArgs) Handles TSCompuestos.Click
        FormAltaCompuestos.ShowDialog()
    End Sub
End Class
