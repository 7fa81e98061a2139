' Maintains the tipo_suceso catalog in MySQL. The user either types a key and presses Enter to
' start a new record, or searches for an existing one, and then saves it or marks it inactive.
' lbl_ID carries the form's mode between handlers: empty means no record is in progress, "0" means
' a new record, and any other number is the id_tiposuceso being edited. Panel1 (key entry) and
' GroupBox1 (detail fields) are toggled so that only one of them is editable at a time. Every
' query goes through the shared ClassConexion instance, and each handler's failures are logged
' through its Log method.
Imports MySql.Data.MySqlClient

Public Class Form_CatalogoSucesos

    ''' <summary>
    ''' Shared helper used for every query, combo fill and error log on this form.
    ''' </summary>
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones

    Private Sub Form_CatalogoSucesos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only active acceptance criteria (status 1) are offered. The combo shows the color
            ' column, and its SelectedValue is the criterion id written to tipo_suceso.
            cnx.LlenarCombo("Select id_criterioaceptacion, color From criterios_aceptacion Where status = 1", ComboCriterio, "color", "id_criterioaceptacion")

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Form_CatalogoSucesos_Load")
            ShowMessage.ShowMsg("Se ha generado un error. Comunicar al Dpto. de Sistemas", ShowMsgImage.Alert)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to key-entry state. Clearing lbl_ID ends any new or edit mode, and hiding
    ''' TSEliminar means a deactivate can only start from a loaded record.
    ''' </summary>
    Private Sub TSlimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSlimpiar.Click
        TSEliminar.Visible = False
        txtSuceso.Text = ""
        txtID.Text = ""
        GroupBox1.Enabled = False
        Panel1.Enabled = True
        lbl_ID.Text = ""
        txtID.Focus()
    End Sub

    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        Try
            Dim criterio As New Criterios
            ' An empty label gives ID 0. Otherwise the label text is converted to Integer, so "17"
            ' becomes 17.
            criterio.ID = IIf(lbl_ID.Text = "", 0, lbl_ID.Text)
            criterio.Clave = txtID.Text
            criterio.Suceso = txtSuceso.Text
            criterio.Fecha = funciones.ConvertirFechaaMysql(Date.Now)
            criterio.Status = 1
            ' With no criterion selected, SelectedValue is Nothing, which converts to 0.
            criterio.IDCriterio = ComboCriterio.SelectedValue
            criterio.Sistema = ComboSistema.Text

            ' The system is checked before the mode, so it is required for both insert and update.
            If ComboSistema.Text = "" Then
                ShowMessage.ShowMsg("Es necesario capturar el tipo de sistema", ShowMsgImage.Alert)
                ComboSistema.Focus()
                Exit Sub
            End If

            ' "0" is set only by pressing Enter in txtID, so this is the new-record path. Any
            ' other label value, including empty, falls to the update branch.
            If lbl_ID.Text = "0" Then

                If criterio.Suceso = "" Then
                    ShowMessage.ShowMsg("Es necesario capturar el SUCESO", ShowMsgImage.Alert)
                    txtSuceso.Focus()
                    Exit Sub
                End If

                cnx.manipuladorDatos("Insert Into tipo_suceso(clave, id_criterioaceptacion, descripcion, fechaalta, status, sistema) Values('" & _
                                     MySqlHelper.EscapeString(criterio.Clave) & "','" & criterio.IDCriterio & "','" & MySqlHelper.EscapeString(criterio.Suceso) & "', '" & criterio.Fecha & "', " & _
                                     criterio.Status & ", '" & ComboSistema.Text & "')", False)

                ShowMessage.ShowMsg("Información guardada con éxito", ShowMsgImage.Info)
                ' After clearing, lbl_ID and txtID are empty, so a repeated click reaches the
                ' "nothing to save" message instead of inserting again.
                TSlimpiar_Click(sender, e)

            Else
                'MODIFICAR REGISTRO
                If txtID.Text <> "" Then
                    If criterio.Suceso = "" Then
                        ShowMessage.ShowMsg("Es necesario capturar el SUCESO", ShowMsgImage.Alert)
                        txtSuceso.Focus()
                        Exit Sub
                    End If

                    ' Saving an edit also overwrites fechaalta with the current time and sets
                    ' status back to 1.
                    cnx.manipuladorDatos("Update tipo_suceso set clave = '" & MySqlHelper.EscapeString(criterio.Clave) & "', id_criterioaceptacion = '" & criterio.IDCriterio & "', descripcion = '" & _
                                         MySqlHelper.EscapeString(criterio.Suceso) & "', fechaalta = '" & criterio.Fecha & "', status = " & criterio.Status & ", sistema = '" & ComboSistema.Text & _
                                         "' Where id_tiposuceso = " & criterio.ID, False)

                    ShowMessage.ShowMsg("Información guardada con éxito", ShowMsgImage.Info)
                    TSlimpiar_Click(sender, e)
                Else
                    ShowMessage.ShowMsg("No hay información para guardar", ShowMsgImage.Alert)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSInsertar_Click")
            ShowMessage.ShowMsg("Se ha generado un error en el proceso", ShowMsgImage.Alert)
        End Try
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Try
            ' lbl_ID and txtID are passed to the search. The code below treats an empty lbl_ID
            ' afterwards as no selection.
            ClassBusquedas.MuestraProveedor(cnx.DataTable("select id_tiposuceso as ID, clave, descripcion, color, ts.fechaalta as 'Fecha Alta' From tipo_suceso ts inner Join criterios_aceptacion ca ON ts.id_criterioaceptacion = ca.id_criterioaceptacion where ts.status = 1;"), lbl_ID, txtID, 0, 1, Me, 5)

            If lbl_ID.Text.Length > 0 Then
                Dim tablad As DataTable
                tablad = cnx.DataTable("Select * From tipo_suceso Where id_tiposuceso = " & lbl_ID.Text)
                If tablad.Rows.Count > 0 Then
                    For Each r As DataRow In tablad.Rows
                        ' Columns are read by position (0 id, 1 clave, 2 criterion, 3
                        ' description), so these indexes depend on the column order of
                        ' tipo_suceso. Only sistema is read by name.
                        lbl_ID.Text = r.Item(0)
                        txtID.Text = r.Item(1)
                        txtSuceso.Text = r.Item(3)
                        ComboCriterio.SelectedValue = r.Item(2)
                        ComboSistema.Text = r.Item("sistema").ToString
                        ' Loading a record switches to edit mode: key entry is locked, the details
                        ' become editable, and deactivate becomes available.
                        Panel1.Enabled = False
                        GroupBox1.Enabled = True
                        txtSuceso.Focus()
                        TSEliminar.Visible = True

                    Next
                Else
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarProveedor_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Deactivates rather than deletes. The row is rewritten with status 0, so it drops out of the
    ''' status-1 search list, while sistema is left unchanged.
    ''' </summary>
    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
        Try
            Dim criterio As New Criterios
            criterio.ID = lbl_ID.Text
            criterio.Clave = txtID.Text
            criterio.Suceso = txtSuceso.Text
            criterio.Fecha = funciones.ConvertirFechaaMysql(Date.Now)
            criterio.Status = 0
            criterio.IDCriterio = ComboCriterio.SelectedValue

            cnx.manipuladorDatos("Update tipo_suceso set clave = '" & MySqlHelper.EscapeString(criterio.Clave) & "', id_criterioaceptacion = '" & criterio.IDCriterio & "', descripcion = '" & _
                                  MySqlHelper.EscapeString(criterio.Suceso) & "', fechaalta = '" & criterio.Fecha & "', status = " & criterio.Status & _
                                 " Where id_tiposuceso = " & criterio.ID, False)

            ShowMessage.ShowMsg("Información guardada con éxito", ShowMsgImage.Info)
            TSlimpiar_Click(sender, e)

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSEliminar_Click")
            ShowMessage.ShowMsg("Se ha generado un error en el proceso", ShowMsgImage.Alert)
        End Try
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        ' 13 is the Enter key.
        If Asc(e.KeyChar) = 13 Then
            If txtID.Text = "" Then
                ShowMessage.ShowMsg("No se ha capturado la clave del suceso.", ShowMsgImage.Alert)
                txtID.Focus()
                Exit Sub
            Else
                ' Marks new-record mode, which TSInsertar checks before inserting.
                lbl_ID.Text = "0"
                Panel1.Enabled = False
                GroupBox1.Enabled = True
                txtSuceso.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Holds one save's values. Fecha is the string returned by ConvertirFechaaMysql, so it can be
    ''' concatenated into the SQL directly.
    ''' </summary>
    Private Structure Criterios
        Dim ID As Integer
        Dim Clave As String
        Dim Suceso As String
        Dim IDCriterio As Integer
        Dim Fecha As String
        Dim Status As Integer
        Dim Sistema As String
    End Structure

End Class
