' Drives a supplier maintenance form: on load it shows the active logo and fills the city, bank,
' postal code and neighborhood combo boxes, then resets the form for a new entry. The insert, save
' and delete/activate toolbar handlers each run the shared control validation and check the
' database for active duplicates. They then ask for confirmation and call Alta, Modificar, Baja or
' Activar. Each handler calls Finalizar with its own sender and event arguments only when that
' call reports success. State shared across the handlers includes the cnx helper, the global
' validar flag and the activo and insertar fields.
Imports MySql.Data.MySqlClient

Partial Public Class FormAltaProveedores
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

    Private Sub FormAltaProveedores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Para el LOGOTIPO DEL PROVEEDOR------------------------------------------------------------------------------------
        Dim dtimg As New DataTable
        ' The query can return several active rows; the loop keeps only the last image, and with
        ' no rows imglogo keeps whatever value it already had.
        dtimg = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In dtimg.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo
        ' An exception at any step skips every later step, so a failing city query also leaves the
        ' fields uncleared and the insert mode unset; the error is only logged.
        Try

            ' Order matters: LlenarComboCP reads comboCiudad.SelectedValue and LlenarComboColonia
            ' reads ComboCP.SelectedValue, so cities must load before postal codes and postal
            ' codes before neighborhoods.
            cnx.LlenarCombo("select * from ciudad where status = 1;", comboCiudad, "ciudad", "id_ciudad")
            ' The UNION adds a placeholder row with id 0, so the bank list opens on a prompt entry
            ' instead of a real bank.
            cnx.LlenarCombo("select 0 as id_tesoreriabanco, '----SELECCIONAR BANCO----' AS BANCO UNION select id_tesoreriabanco,banco from tesoreriabanco where status = 1", cmb_bancos, "Banco", "id_tesoreriabanco")
            LlenarComboCP()
            LlenarComboColonia()
            CrearDataTableTelefono()
            limpiar()
            ActivarAlta()

        Catch ex As MySqlException

            cnx.Log(ex.Message, Me.Name, "FormAltaProveedores_Load")

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormAltaProveedores_Load")
        End Try


    End Sub

    Private Sub LlenarComboColonia()
        Try

            ' With no postal code selected, for example a city that has none, the neighborhood
            ' list is emptied instead of queried.
            If ComboCP.SelectedValue = Nothing Then
                ComboColonias.SelectedValue = -1
                ComboColonias.DataSource = Nothing

            Else
                ' The joins tie each neighborhood to its postal code and city, but only nombre and
                ' id_colonia feed the combo's display and value.
                cnx.LlenarCombo("select *  from colonia c " & _
                  "  inner join cp on (c.id_cp = cp.id_cp) " & _
                  " inner join ciudad ci on (cp.id_ciudad=ci.id_ciudad) " & _
                  "where c.id_cp=" & ComboCP.SelectedValue & " ;", ComboColonias, "nombre", "id_colonia")
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "LlenarComboColonia")
        End Try
    End Sub

    Private Sub LlenarComboCP()
        Try

            ' Postal codes are filtered by the selected city id, which is concatenated straight
            ' into the SQL text.
            cnx.LlenarCombo("select * from cp where id_ciudad=" & comboCiudad.SelectedValue & ";", ComboCP, "cp", "id_cp")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "LlenarComboCP")
        End Try
    End Sub

    Private Sub LlenarComboBanco()
        Try

            cnx.LlenarCombo("select * from proveedor P inner join tesoreriabanco tb ON P.ID_TESORERIABANCO = tb.ID_TESORERIABANCO where tb.STATUS = 1 AND P.id_tesoreriabanco = " & cmb_bancos.SelectedValue & ";", cmb_bancos, "banco", "id_tesoreriabanco")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "LlenarComboBanco")
        End Try
    End Sub

#End Region

#Region "Búsqueda"

    '#/////////////Búsqueda \\\\\\\\\\\\\\\\\\\\#
    Public Sub Configura(ByVal dt As DataTable, ByVal iCol As Integer, ByVal iText As Integer)

        Try
            ' TablaParaBuscar keeps the table for later searches, the criteria combo is built from
            ' its columns, and the grid is bound to the same table object.
            TablaParaBuscar = dt
            ClassBusquedas.CargarCriteriosDeBusqueda(TablaParaBuscar, ComboCriterio)
            DataGridProveedores.DataSource = dt
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Configura()")
        End Try

    End Sub

#End Region


#Region "Insertar"

    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        Try
            Dim registro As Integer
            Dim resultado As Boolean
            ' The shared validar flag is read after RecorrerControles runs; when set, it is
            ' cleared before leaving so the next click is not stopped at once.
            funciones.RecorrerControles(Me, True)
            If ModuloVariablesGlobales.validar = True Then
                ModuloVariablesGlobales.validar = False
                Exit Sub
            End If
            ' A neighborhood is required; an empty neighborhood list left by a city without postal
            ' codes also stops the insert here.
            If ComboColonias.SelectedValue = Nothing Then
                ShowMessage.ShowMsg("Favor de elegir una ciudad", ShowMsgImage.Alert)
                Exit Sub
            End If
            ' The article-type checklist is required only when the supply radio option is
            ' selected.
            If RadioInsumo.Checked = True Then
                If funciones.validarchecklistbox(CheckedTipoArticuloProveedor, "Favor de elegir al menos un tipo de Articulo") = False Then
                    Exit Sub
                End If
            End If
            If Trim(txtNombre.Text).Length = 0 Then
                ShowMessage.ShowMsg("ESCRIBA EL NOMBRE DEL PROVEEDOR, POR FAVOR.", ShowMsgImage.Alert)
                txtNombre.Focus()
                Exit Sub
            End If

            If Trim(txtRazon.Text).Length = 0 Then
                ShowMessage.ShowMsg("ESCRIBA LA RAZON SOCIAL DEL PROVEEDOR, POR FAVOR.", ShowMsgImage.Alert)
                txtRazon.Focus()
                Exit Sub
            End If
            ' Duplicates are searched only among active suppliers (status=1) using the trimmed,
            ' escaped text, so an inactive supplier with the same name does not block the insert.
            If cnx.devolverRegistro(Me.Name, "select nombre from proveedor where nombre = '" & MySqlHelper.EscapeString(Trim(txtNombre.Text)) & "' and status=1 limit 1;") Then
                txtNombre.Focus()
                ShowMessage.ShowMsg("YA EXISTE UN PROVEEDOR CON ESE NOMBRE.", ShowMsgImage.Alert)
                Exit Sub
            End If
            If cnx.devolverRegistro(Me.Name, "select razonsocial from proveedor where razonsocial = '" & MySqlHelper.EscapeString(Trim(txtRazon.Text)) & "' and status=1 limit 1;") Then
                txtRazon.Focus()
                ShowMessage.ShowMsg("YA EXISTE UN PROVEEDOR CON LA RAZON SOCIAL " & vbNewLine & "QUE INTENTA INGRESAR.", ShowMsgImage.Alert)
                Exit Sub
            End If
            If insertar Then
            Else
                If funciones.MensajeRespuesta("¿Desea guardar este registro?") = MsgBoxResult.Ok Then
                    resultado = Alta()
                    If resultado Then
                        ' The last insert id is read right after Alta so the new supplier's id
                        ' goes to the audit log and to the phone rows saved by AltaTelefono.
                        registro = cnx.GetLastInsertId
                        cnx.Bitacora(registro, "PROVEEDOR", "INSERT")
                        AltaTelefono(registro)
                    End If
                End If
            End If
            ' resultado stays False when the user cancels or Alta fails, so Finalizar runs only
            ' after a successful save.
            If resultado Then
                Finalizar(sender, e)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "TSInsertar_Click")

        End Try


    End Sub

#End Region

#Region "Actualizar"

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        funciones.RecorrerControles(Me, True)
        ' Same validation flag as in the insert handler, cleared here before leaving.
        If validar = True Then
            validar = False
            Exit Sub
        End If
        Dim resultado As Boolean
        Dim existe As Boolean
        Dim resultado2 As Boolean

        Try
            If ComboColonias.SelectedValue = Nothing Then
                ShowMessage.ShowMsg("FAVOR DE ELEGIR UNA CIUDAD", ShowMsgImage.Alert)
                ComboColonias.Focus()
                Exit Sub
            End If
            If RadioInsumo.Checked = True Then
                If funciones.validarchecklistbox(CheckedTipoArticuloProveedor, "Favor de elegir al menos un tipo de Articulo") = False Then
                    Exit Sub
                End If
            End If
            If Trim(txtNombre.Text).Length = 0 Then
                ShowMessage.ShowMsg("ESCRIBA EL NOMBRE DEL PROVEEDOR, POR FAVOR.", ShowMsgImage.Alert)
                txtNombre.Focus()
                Exit Sub
            End If

            If Trim(txtRazon.Text).Length = 0 Then
                ShowMessage.ShowMsg("ESCRIBA LA RAZON SOCIAL DEL PROVEEDOR, POR FAVOR.", ShowMsgImage.Alert)
                txtRazon.Focus()
                Exit Sub
            End If

            ' The update check excludes the supplier's own id, so keeping the current name passes:
            ' editing supplier 7 named X is blocked only if another active supplier is also named
            ' X.
            If cnx.devolverRegistro(Me.Name, "select nombre from proveedor where nombre = '" & MySqlHelper.EscapeString(Trim(txtNombre.Text)) & "' and status=1 AND id_proveedor <> '" & MySqlHelper.EscapeString(Trim(txtID.Text)) & "' limit 1;") Then
                txtNombre.Focus()
                ShowMessage.ShowMsg("YA EXISTE UN PROVEEDOR CON ESE NOMBRE.", ShowMsgImage.Alert)
                Exit Sub
            End If

            If cnx.devolverRegistro(Me.Name, "select razonsocial from proveedor where razonsocial = '" & MySqlHelper.EscapeString(Trim(txtRazon.Text)) & "' and status=1 and id_proveedor <> '" & MySqlHelper.EscapeString(Trim(txtID.Text)) & "' limit 1;") Then
                txtRazon.Focus()
                ShowMessage.ShowMsg("YA EXISTE UN PROVEEDOR CON LA RAZON SOCIAL " & vbNewLine & "QUE INTENTA INGRESAR.", ShowMsgImage.Alert)
                Exit Sub
            End If

            ' With an empty id nothing is saved and no message is shown; resultado2 stays False
            ' and the form is not finalized.
            If txtID.Text <> "" Then
                existe = cnx.devolverRegistro(Me.Name, "select * from proveedor where id_proveedor='" & MySqlHelper.EscapeString(txtID.Text) & "'")
                If existe Then
                    If funciones.MensajeRespuesta("¿ESTA SEGURO DE ACTUALIZAR ESTE REGISTRO?") = MsgBoxResult.Ok Then
                        resultado2 = Modificar()
                    End If
                Else
                    ShowMessage.ShowMsg("EL PROVEEDOR QUE DESEA ACTUALIZAR NO EXISTE", ShowMsgImage.Critical)
                End If
            End If
            If resultado2 Then
                Finalizar(sender, e)
            End If
        Catch ex As MySqlException

            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")

        End Try


    End Sub

#End Region

#Region "Eliminar"

    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
        Dim resultado As Boolean
        Dim resultado2 As Boolean
        Try
            ' The supplier must exist before it can be either deactivated or reactivated.
            resultado = cnx.devolverRegistro(Me.Name, "select * from proveedor where id_proveedor='" & MySqlHelper.EscapeString(txtID.Text) & "' ")
            If resultado Then
                ' activo chooses the action: an active supplier is deactivated through Baja, an
                ' inactive one is reactivated through Activar.
                If activo Then

                    ' Any active purchase for this supplier blocks deactivation; reactivation
                    ' skips this check.
                    If cnx.devolverRegistro(Me.Name, "select * from compra where id_proveedor = '" & MySqlHelper.EscapeString(Me.txtID.Text) & "' and status = 1;") Then
                        MsgBox("El Proveedor no puede ser dado de baja, ya que tiene compras registradas.", MsgBoxStyle.OkOnly, "Puro Pollo")
                        Exit Sub
                    End If

                    If funciones.MensajeRespuesta("¿Esta seguro de eliminar este registro?") = MsgBoxResult.Ok Then
                        resultado2 = Baja()
                    End If

                Else
                    If funciones.MensajeRespuesta("¿Esta seguro de activar este registro?") = MsgBoxResult.Ok Then
                        resultado2 = Activar()
                    End If

                End If
            Else
                MsgBox("El usuario que quiere Eliminar no existe", MsgBoxStyle.OkOnly, "Puro Pollo")
            End If

        Catch ex As MySqlException
            MsgBox("No se modifico correctamente el Usuario. 'PROVEEDOR, PROVEEDOR'", MsgBoxStyle.Critical, "Puro Pollo")
        End Try
        ' This check sits after the Try block, so Finalizar runs only when Baja or Activar
        ' returned True, and not when the user cancelled.
        If resultado2 Then
            Finalizar(sender, e)
        End If
    End Sub

#End Region

End Class
