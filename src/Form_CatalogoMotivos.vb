' Maintains the catalogue of incident reasons in sucesos_motivos, each tied to an active incident
' type picked in ComboSuceso. Panel1 is used to choose a record, by search or by starting a new
' one, and GroupBox1 to edit it. txtID carries the state between handlers: "<NUEVO>" makes saving
' insert, a numeric key makes it update that row, and empty means nothing to save. Deleting sets
' status to 0, so the row drops out of the search list. Each successful save or delete resets the
' form to search mode.
Imports MySql.Data.MySqlClient

Public Class Form_CatalogoMotivos
#Region "Declaraciones"
    Dim cnx As New ClassConexion    'Referencia a nuestra clase
    Dim funciones As New ClassFunciones
#End Region
    ''' <summary>
    ''' Holds the form's values before they go into SQL. Fecha is the current time already formatted
    ''' by ConvertirFechaaMysql, and Status is 1 when saving and 0 when deleting.
    ''' </summary>
    Private Structure Motivos
        Dim ID As Integer
        Dim IDTipoSuceso As String
        Dim Motivo As String
        Dim Fecha As String
        Dim Status As Integer
    End Structure
    Private Sub Form_CatalogoMotivos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The combo shows descripcion, and its SelectedValue is the id_tiposuceso that saving
            ' writes.
            cnx.LlenarCombo("Select id_tiposuceso,descripcion From tipo_suceso Where status = 1", ComboSuceso, "descripcion", "id_tiposuceso")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Form_CatalogoMotivos_Load")
            ShowMessage.ShowMsg("Se ha generado un problema al cargar la información", ShowMsgImage.Alert)
        End Try
    End Sub
    ''' <summary>
    ''' Clearing the key makes a later save fall into the nothing-to-save branch. Delete stays
    ''' hidden until a search loads a record again.
    ''' </summary>
    Private Sub TSlimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSlimpiar.Click
        TSEliminar.Visible = False
        txtMotivo.Text = ""
        txtID.Text = ""
        GroupBox1.Enabled = False
        Panel1.Enabled = True
        txtID.Focus()
    End Sub
    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Try
            ' Only motivos with status 1 are offered. The block below runs only if txtID holds
            ' text after this call.
            ClassBusquedas.MuestraProveedor(cnx.DataTable("select id_motivo as Clave, descripcion as 'Tipo Suceso', motivo from sucesos_motivos sm inner join tipo_suceso ts on sm.id_tiposuceso = ts.id_tiposuceso where sm.status = 1;"), Label3, txtID, 0, 0, Me, 5)
            If txtID.Text.Length > 0 Then
                ' CInt throws on a non-numeric key, and the Catch only logs it. Columns are read
                ' by position: 0 is the key, 2 the type shown in the combo and 3 the motivo text,
                ' where NULL becomes empty.
                Dim tabla As DataTable = cnx.DataTable("Select * From sucesos_motivos Where id_motivo = " & CInt(txtID.Text))
                If tabla.Rows.Count > 0 Then
                    For Each rw As DataRow In tabla.Rows
                        txtID.Text = rw(0)
                        ComboSuceso.SelectedValue = rw(2)
                        txtMotivo.Text = IIf(rw(3) Is DBNull.Value, "", rw(3))
                        Panel1.Enabled = False
                        GroupBox1.Enabled = True
                        txtMotivo.Focus()
                        TSEliminar.Visible = True
                    Next
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        End Try
    End Sub
    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        ' TSInsertar checks for this marker to choose INSERT over UPDATE.
        txtID.Text = "<NUEVO>"
        Panel1.Enabled = False
        GroupBox1.Enabled = True
        txtMotivo.Focus()
    End Sub
    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        Try
            Dim aux As New Motivos
            ' The marker or an empty box gives 0. Other text is converted to Integer, so a
            ' non-numeric value raises an error that the Catch handles.
            aux.ID = IIf(txtID.Text = "<NUEVO>" Or txtID.Text = "", 0, txtID.Text)
            aux.IDTipoSuceso = ComboSuceso.SelectedValue
            aux.Motivo = IIf(txtMotivo.Text = "", "", txtMotivo.Text)
            aux.Fecha = funciones.ConvertirFechaaMysql(Date.Now)
            aux.Status = 1
            If txtID.Text = "<NUEVO>" Then
                If aux.Motivo = "" Then
                    ShowMessage.ShowMsg("Es necesario capturar el MOTIVO", ShowMsgImage.Alert)
                    txtMotivo.Focus()
                    Exit Sub
                Else
                    ' New rows get id_sucursal from IDSucursal, status 1 and fechaalta set to now.
                    ' The motivo is escaped with MySqlHelper.EscapeString before it is quoted.
                    cnx.manipuladorDatos("Insert Into sucesos_motivos(id_sucursal, id_tiposuceso, motivo, status, fechaalta) Values(" & IDSucursal & ",'" & aux.IDTipoSuceso & "','" & MySqlHelper.EscapeString(aux.Motivo) & "', '" & aux.Status & "', '" & aux.Fecha & "')", False)
                    ShowMessage.ShowMsg("Información guardada con éxito", ShowMsgImage.Info)
                    TSlimpiar_Click(sender, e)
                End If
            ElseIf txtID.Text <> "" Then
                If aux.Motivo = "" Then
                    ShowMessage.ShowMsg("Es necesario capturar el MOTIVO", ShowMsgImage.Alert)
                    txtMotivo.Focus()
                    Exit Sub
                Else
                    ' Every column is rewritten, so fechaalta becomes the time of the edit and
                    ' status returns to 1.
                    cnx.manipuladorDatos("Update sucesos_motivos set id_sucursal = " & IDSucursal & ", id_tiposuceso = '" & aux.IDTipoSuceso & "', motivo = '" & MySqlHelper.EscapeString(aux.Motivo) & "', status = '" & aux.Status & "', fechaalta = '" & aux.Fecha & "' Where id_motivo = " & aux.ID, False)
                    ShowMessage.ShowMsg("Información guardada con éxito", ShowMsgImage.Info)
                    TSlimpiar_Click(sender, e)
                End If
            Else
                ' This is reached only when txtID is empty, for example after TSlimpiar.
                ShowMessage.ShowMsg("No hay información para guardar", ShowMsgImage.Alert)
                Exit Sub
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSInsertar_Click")
            ShowMessage.ShowMsg("Se ha generado un error en el proceso", ShowMsgImage.Alert)
        End Try
    End Sub
    Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
        Try
            Dim aux As New Motivos
            aux.ID = txtID.Text
            aux.IDTipoSuceso = ComboSuceso.SelectedValue
            aux.Motivo = txtMotivo.Text
            aux.Fecha = funciones.ConvertirFechaaMysql(Date.Now)
            aux.Status = 0
            ' The row stays in the table with status 0, and its other columns are rewritten from
            ' the form.
            cnx.manipuladorDatos("Update sucesos_motivos set id_sucursal = " & IDSucursal & ", id_tiposuceso = '" & aux.IDTipoSuceso & "', motivo = '" & MySqlHelper.EscapeString(aux.Motivo) & "', fechaalta = '" & aux.Fecha & "', status = " & aux.Status & " Where id_motivo = " & aux.ID, False)
            ShowMessage.ShowMsg("Información guardada con éxito", ShowMsgImage.Info)
            TSlimpiar_Click(sender, e)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSEliminar_Click")
            ShowMessage.ShowMsg("Se ha generado un error en el proceso", ShowMsgImage.Alert)
        End Try
    End Sub
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Dispose()
        Me.Close()
    End Sub
End Class
