' Windows form for creating, editing and switching on or off expense records in a MySQL gasto
' table, each linked to an expense type picked from a combo filled from gastotipo. On Shown it
' applies window permissions, loads active types and shows an ID from cnx.ultimo_id. The search
' button copies a chosen row's ID and name into the text boxes, then MostrarGasto loads its
' status, type and reminder and switches the toolbar to edit mode. After every insert, update or
' status change, limpiar and MostrarID return the form to insert mode.
Imports MySql.Data.MySqlClient
Public Class FormAltaGastos
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    Dim BoolProveedor As Boolean

    Private Sub FormAltaServicios_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load


    End Sub

    Private Sub FormAltaServicios_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        perfil.PermisosVentana(Me)
        ' Only types with status=1 are listed; the combo shows gastotipo and holds id_gastotipo as
        ' SelectedValue, which the insert and update statements put into their SQL.
        cnx.LlenarCombo("select * from gastotipo where status=1;", ComboTipoGasto, "gastotipo", "id_gastotipo")
        MostrarID()
    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub AltaGasto()

        Try
            ' The checkbox is stored as the integer 1 or 0 in the recordatorio column.
            Dim recordatorio As Integer
            If CheckRecordatorio.Checked = True Then
                recordatorio = 1
            Else
                recordatorio = 0
            End If
            ' Trim makes a name of only spaces count as empty, so the check fails before any
            ' confirmation dialog appears.
            If Trim(txtGasto.Text).Length = 0 Then
                funciones.Mensaje("Favor de escribir el nombre del gasto", 1)
                txtGasto.Focus()
                Exit Sub
            End If
            If ComboTipoGasto.SelectedIndex < 0 Then
                funciones.Mensaje("Favor de seleccionar el tipo de gasto.", 1)
                Exit Sub
            End If
            ' Only an OK answer writes to the database; any other result leaves the form as it
            ' was.
            If funciones.MensajeRespuesta("¿Desea dar de alta el GASTO?") = Windows.Forms.DialogResult.OK Then
                If txtGasto.Text.Length > 0 Then
                    ' The name is escaped with MySqlHelper.EscapeString before it is concatenated;
                    ' status is set to 1, so the new row appears in the search, which lists only
                    ' status=1 rows.
                    cnx.manipuladorDatos(" insert into gasto set gasto = '" & MySqlHelper.EscapeString(txtGasto.Text) & "', " & _
                                         " status = 1, " & _
                                         " fechaalta = now(), " & _
                                         " recordatorio = " & recordatorio & " , " & _
                                         " id_gastotipo = " & ComboTipoGasto.SelectedValue & " " & _
                                         " ; ", False)
                    ' limpiar clears the controls and restores insert mode; MostrarID then shows a
                    ' fresh ID from ultimo_id.
                    limpiar()
                    MostrarID()
                End If
            End If
        Catch msg_error As MySqlException
            cnx.Log(msg_error.Message, Me.Name, "AltaGasto")
            Exit Sub
        Catch msg_error As Exception
            cnx.Log(msg_error.Message, Me.Name, "AltaGasto")
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Does the same checks as AltaGasto, but shows messages through ShowMessage, and it updates
    ''' the row whose id is in txtID.
    ''' </summary>
    Private Sub ModificaGasto()
        Try

            If Trim(txtGasto.Text).Length = 0 Then
                ShowMessage.ShowMsg("Favor de escribir el nombre del gasto", ShowMsgImage.Alert)
                txtGasto.Focus()
                Exit Sub
            End If
            If ComboTipoGasto.SelectedIndex < 0 Then
                ShowMessage.ShowMsg("Favor de seleccionar el tipo de gasto.", ShowMsgImage.Alert)
                Exit Sub
            End If
            Dim recordatorio As Integer
            If CheckRecordatorio.Checked = True Then
                recordatorio = 1
            Else
                recordatorio = 0
            End If

            If funciones.MensajeRespuesta("¿Desea Modificar el GASTO?") = Windows.Forms.DialogResult.OK Then
                If txtGasto.Text.Length > 0 Then
                    ' Sets actualizacion rather than fechaalta, so the original creation time is
                    ' kept; the id comes from txtID as it was filled by a search.
                    cnx.manipuladorDatos(" update gasto set " & _
                                         " gasto = '" & MySqlHelper.EscapeString(txtGasto.Text) & "', " & _
                                         " id_gastotipo = " & ComboTipoGasto.SelectedValue & ",  " & _
                                         " actualizacion = now(), " & _
                                         " recordatorio = " & recordatorio & " " & _
                                         " where id_gasto = " & txtID.Text & " " & _
                                         " ; ", False)
                    limpiar()
                    ActivarAlta()
                    MostrarID()
                End If
            End If
        Catch msg_error As MySqlException
            cnx.Log(msg_error.Message, Me.Name, "ModificaGasto")
            Exit Sub
        Catch msg_error As Exception
            cnx.Log(msg_error.Message, Me.Name, "ModificaGasto")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' A soft delete: status 0 keeps the row but hides it from the search grid. The caller,
    ''' Desactiva, resets the form afterwards.
    ''' </summary>
    Private Sub BajaGASTO()
        Try
            If funciones.MensajeRespuesta("¿Desea dar de baja el GASTO?") = Windows.Forms.DialogResult.OK Then
                cnx.manipuladorDatos("update gasto set status = 0,  actualizacion = now() where id_gasto = " & txtID.Text & " ;", False)
            End If
        Catch msg_error As MySqlException
            cnx.Log(msg_error.Message, Me.Name, "BajaGASTO")
            Exit Sub
        Catch msg_error As Exception
            cnx.Log(msg_error.Message, Me.Name, "BajaGASTO")
            Exit Sub
        End Try
    End Sub

    Private Sub ActivaGasto()
        Try
            If funciones.MensajeRespuesta("¿Desea activar el GASTO?") = Windows.Forms.DialogResult.OK Then
                cnx.manipuladorDatos("update gasto set status = 1 ,  actualizacion = now() where id_gasto = " & txtID.Text & " ;", False)
            End If
        Catch msg_error As MySqlException
            cnx.Log(msg_error.Message, Me.Name, "ActivaGasto")
            Exit Sub
        Catch msg_error As Exception
            cnx.Log(msg_error.Message, Me.Name, "ActivaGasto")
            Exit Sub
        End Try
    End Sub

    Private Sub Desactiva()
        ' Reads the stored status and flips it, so one toolbar button both deactivates and
        ' reactivates. For example, a status of 0 leads to ActivaGasto and a status of 1 leads to
        ' BajaGASTO. Any other value does nothing, and neither does the form reset.
        Dim status As String = cnx.DevolverCAMPO(Me.Name, "select STATUS from GASTO where ID_GASTO = " & txtID.Text & ";")
        If status = 0 Then
            ActivaGasto()
            limpiar()
            MostrarID()
        ElseIf status = 1 Then
            BajaGASTO()
            limpiar()
            MostrarID()
        End If
    End Sub

    Private Sub Iniciar()
        ActivarAlta()
    End Sub

    Private Sub ActivarAlta()
        ' Insert mode shows only the Insert button, so Save and Deactivate can't act on an ID that
        ' was never loaded.
        TSInsertar.Visible = True
        TSGuardar.Visible = False
        TSEliminar.Visible = False
    End Sub

    Private Sub ActivarModificacion()
        TSInsertar.Visible = False
        TSGuardar.Visible = True
        TSEliminar.Visible = True

        ' Locks the ID box once a record is loaded, so Save and Deactivate act on the same row
        ' that MostrarGasto read.
        If txtID.Text.Length > 0 Then
            txtID.Enabled = False
        End If
    End Sub

    Private Sub MostrarID()

        ' The ID box is disabled so it can't be typed into; in insert mode the value is only for
        ' display, because the insert statement sets no id.
        txtID.Text = cnx.ultimo_id("gasto", "lannenexadministrativo")
        txtID.Enabled = False
        txtGasto.Focus()

    End Sub

    Private Sub TSInsertar_Click(sender As System.Object, e As System.EventArgs) Handles TSInsertar.Click
        AltaGasto()
    End Sub

    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        limpiar()
        MostrarID()
        ActivarAlta()
    End Sub

    Private Sub limpiar()
        ' After the generic clear, the toggle button is set back to its Desactivar caption, using
        ' image 0 from FormAltaSucursales' ImageList, the same image MostrarGasto uses for active
        ' records.
        funciones.RecorrerControles(Me, False)
        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
        TSEliminar.Text = "Desactivar"
        ActivarAlta()
    End Sub

    Private Sub TSGuardar_Click(sender As System.Object, e As System.EventArgs) Handles TSGuardar.Click
        ModificaGasto()
    End Sub

    Private Sub TSEliminar_Click(sender As System.Object, e As System.EventArgs) Handles TSEliminar.Click
        Desactiva()
    End Sub

    Private Sub txtID_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        ' Lets only digits be typed into the ID box, because its text is put into SQL without
        ' quotes.
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtDiaPago_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub btnBuscarGasto_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscarGasto.Click
        ' Column 0 goes into txtID and column 1 into txtGasto; if the search is closed with either
        ' box left empty, the details are not loaded.
        ClassBusquedas.MuestraInventario(cnx.DataTable(" select g.id_gasto, g.gasto , gastotipo as tipo  from gasto g  inner join gastotipo gt on (g.id_gastotipo = gt.id_gastotipo) where g.status=1;"), txtID, txtGasto, 0, 1, Me, 5)
        If Trim(txtID.Text.Length) > 0 And Trim(txtGasto.Text.Length) > 0 Then
            MostrarGasto()
        End If
    End Sub
    Private Sub MostrarGasto()

        Dim status As Integer
        Dim tipo As Integer
        Dim recordatorio As Integer
        status = 0
        Dim READER As MySqlDataReader
        ' When a column is null, its variable keeps its default of 0: status stays inactive, no
        ' type is selected and the reminder is off.
        READER = cnx.consulta("select status,id_gastotipo,recordatorio from gasto where id_gasto = " & Trim(txtID.Text) & "; ")
        If READER.HasRows Then
            READER.Read()
            ' Edit mode is turned on only when a row exists; with no row the toolbar stays as it
            ' was.
            ActivarModificacion()

            If Not READER.GetValue(0) Is System.DBNull.Value Then
                status = READER.GetValue(0)
            Else
            End If
            If Not READER.GetValue(1) Is System.DBNull.Value Then
                tipo = READER.GetValue(1)
            Else
            End If
            If Not READER.GetValue(2) Is System.DBNull.Value Then
                recordatorio = READER.GetValue(2)
            Else
            End If
        End If
        ' The reader is closed and the connection released before the controls are set, so the
        ' next cnx call starts from a free connection.
        READER.Close()
        cnx.Desconectar()
        ' Status 1 offers Desactivar with image 0; any other value, including a missing row,
        ' offers Activar with image 1.
        If status = 1 Then
            TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
            TSEliminar.Text = "Desactivar"
        Else
            TSEliminar.Image = FormAltaSucursales.ImageList.Images(1)
            TSEliminar.Text = "Activar"
        End If
        ' The combo is set by id_gastotipo value; a type that is not in the active list, or 0,
        ' leaves no matching item.
        ComboTipoGasto.SelectedValue = tipo
        If recordatorio = 1 Then
            CheckRecordatorio.Checked = True
        Else
            CheckRecordatorio.Checked = False
        End If
    End Sub

    Private WithEvents mClassProveedor As BusquedaGrid
    Dim TablaParaBuscar As DataTable = Nothing

End Class
