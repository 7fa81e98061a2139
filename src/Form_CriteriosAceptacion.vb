''' <summary>
''' Maintains acceptance-criteria rows in criterios_aceptacion. Nuevo or a search puts the form into
''' edit mode, the save button inserts or updates, and the delete button marks the loaded row
''' inactive. txtID doubles as the mode flag: "&lt;NUEVO&gt;" selects an insert, a number selects an
''' update, and empty means nothing is loaded. Panel1 and GroupBox1 are toggled so that only the
''' search area or the edit area is enabled at a time. Every successful save or delete returns to
''' search mode by calling the clear handler.
''' </summary>
Public Class Form_CriteriosAceptacion
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Holds the values read from the controls before they are concatenated into SQL; Fecha holds
    ''' the already formatted text returned by ConvertirFechaaMysql.
    ''' </summary>
    Private Structure Criterios
        Dim ID As Integer
        Dim Color As String
        Dim Descripcion As String
        Dim Fecha As String
        Dim Status As Integer
    End Structure

    ' Escapa el texto para usarlo dentro de una cadena SQL
    Private Function EscaparTexto(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        ' Backslashes are doubled and single quotes doubled, so O'Ne\il becomes O''Ne\\il; the two
        ' replacements cannot create each other's character, so their order does not change the
        ' result.
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Resets to search mode by hiding delete, disabling the edit group and enabling Panel1; the
    ''' save and delete handlers call it after success.
    ''' </summary>
    Private Sub TSlimpiar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSlimpiar.Click
        TSEliminar.Visible = False

        ' Limpiamos el formulario
        txtColor.Text = ""

        txtDescripcion.Text = ""
        txtID.Text = ""
        GroupBox1.Enabled = False
        Panel1.Enabled = True

        ' Enfocamos al primer control
        txtID.Focus()
    End Sub

    Private Sub Form_CriteriosAceptacion_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            ' Builds three fixed report types with ids 1 to 3 in a literal query, without reading
            ' any table.
            Dim sql As String = "Select 1 as id,'INMEDIATO' as Tipo UNION SELECT 2,'DIARIO' UNION SELECT 3,'SEMANAL';"
            Dim Id As Integer = IIf(cnx.DevolverCAMPO(Name, "Select id_criterioaceptacion From criterios_aceptacion Order By id_criterioaceptacion Desc Limit 1") = "", 0, cnx.DevolverCAMPO(Name, "Select id_criterioaceptacion From criterios_aceptacion Order By id_criterioaceptacion Desc Limit 1"))
            If Id = Nothing Then
                Id = 0
            End If

            ' The combo shows Tipo and keeps id as its value, but the save handlers store
            ' ComboTipoInforme.Text, so the name is what reaches the database.
            cnx.LlenarCombo(sql, ComboTipoInforme, "Tipo", "id")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Form_CriteriosAceptacion_Load")
            ShowMessage.ShowMsg("Se ha generado un error. Avisar al Dpto. de Sistemas", ShowMsgImage.Alert)
        End Try

    End Sub

    Private Sub btnNuevo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNuevo.Click
        ' "<NUEVO>" is the sentinel that TSInsertar_Click checks to choose INSERT over UPDATE.
        txtID.Text = "<NUEVO>"
        Panel1.Enabled = False
        GroupBox1.Enabled = True
        txtColor.Focus()
    End Sub

    Private Sub TSInsertar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSInsertar.Click
        Try
            Dim criterio As New Criterios
            ' A new or blank ID becomes 0; any other text is converted to Integer implicitly, so
            ' non-numeric text throws and ends in the Catch below.
            criterio.ID = IIf(txtID.Text = "<NUEVO>" Or txtID.Text = "", 0, txtID.Text)
            criterio.Color = txtColor.Text
            criterio.Descripcion = IIf(txtDescripcion.Text = "", "", txtDescripcion.Text)
            criterio.Fecha = funciones.ConvertirFechaaMysql(Date.Now)
            criterio.Status = 1
            ' Verificamos si es una inserción
            If txtID.Text = "<NUEVO>" Then
                ' Color is required in both the insert and the update branches, and a failed check
                ' returns without clearing the form.
                If criterio.Color = "" Then
                    ShowMessage.ShowMsg("Es necesario capturar el COLOR ID", ShowMsgImage.Alert)
                    txtColor.Focus()
                    Return
                End If

                ' Insertamos el criterio

                cnx.manipuladorDatos("Insert Into criterios_aceptacion(id_sucursal, color, detalles, tipo_informe, fechaalta, status) Values(" & IDSucursal & ",'" & EscaparTexto(criterio.Color) & "','" & EscaparTexto(criterio.Descripcion) & "', '" & EscaparTexto(ComboTipoInforme.Text) & "', '" & criterio.Fecha & "', " & criterio.Status & ")", False)
                ShowMessage.ShowMsg("Información guardada con éxito", ShowMsgImage.Info)

                ' Comprobamos si es distinto al <NUEVO> por que ya tiene contenido
            ElseIf txtID.Text <> "" Then
                If criterio.Color = "" Then
                    ShowMessage.ShowMsg("Es necesario capturar el COLOR ID", ShowMsgImage.Alert)
                    txtColor.Focus()
                    Return
                End If
                ' The update rewrites every column, including fechaalta and status = 1, so saving
                ' a row this way also reactivates it.
                cnx.manipuladorDatos("Update criterios_aceptacion set id_sucursal = " & IDSucursal & ", color = '" & EscaparTexto(criterio.Color) & "', detalles = '" & EscaparTexto(criterio.Descripcion) & "', tipo_informe = '" & EscaparTexto(ComboTipoInforme.Text) & "', fechaalta = '" & criterio.Fecha & "', status = " & criterio.Status & " Where id_criterioaceptacion = " & criterio.ID, False)
                ShowMessage.ShowMsg("Información guardada con éxito", ShowMsgImage.Info)
            Else
                ' Only reached when txtID is empty, and it exits without clearing the form.
                ShowMessage.ShowMsg("No hay información para guardar", ShowMsgImage.Alert)
                Exit Sub
            End If

            ' Limpiar el formulario
            TSlimpiar_Click(sender, e)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSInsertar_Click")
            ShowMessage.ShowMsg("Se ha generado un error en el proceso", ShowMsgImage.Alert)
        End Try
    End Sub

    ''' <summary>
    ''' A logical delete that rewrites the row with status 0 and leaves tipo_informe untouched; the
    ''' button is shown only after a search loads a record.
    ''' </summary>
    Private Sub TSEliminar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSEliminar.Click
        Try
            Dim criterio As New Criterios
            criterio.ID = txtID.Text
            criterio.Color = txtColor.Text

            criterio.Descripcion = txtDescripcion.Text

            criterio.Fecha = funciones.ConvertirFechaaMysql(Date.Now)
            criterio.Status = 0

            ' Damos de baja el criterio
            cnx.manipuladorDatos("Update criterios_aceptacion set id_sucursal = " & IDSucursal & ", color = '" & EscaparTexto(criterio.Color) & "', detalles = '" & EscaparTexto(criterio.Descripcion) & "', fechaalta = '" & criterio.Fecha & "', status = " & criterio.Status & " Where id_criterioaceptacion = " & criterio.ID, False)

            ShowMessage.ShowMsg("Información guardada con éxito", ShowMsgImage.Info)

            ' Limpiar el formulario
            TSlimpiar_Click(sender, e)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSEliminar_Click")
            ShowMessage.ShowMsg("Se ha generado un error en el proceso", ShowMsgImage.Alert)
        End Try

    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Try
            ' Buscamos el criterio
            ClassBusquedas.MuestraProveedor(cnx.DataTable("select id_criterioaceptacion as Clave, Nombre, Color, detalles from criterios_aceptacion ca inner Join sucursal s ON ca.id_sucursal = s.id_sucursal where ca.status = 1;"), Label4, txtID, 0, 0, Me, 5)

            ' Mostramos los resultados de la búsqueda
            If txtID.Text.Length > 0 Then
                ' CInt throws on non-numeric text such as "<NUEVO>"; the error is only logged,
                ' with no message shown.
                Dim Proveedores As DataTable = cnx.DataTable("Select * From Criterios_aceptacion Where id_criterioaceptacion = " & CInt(txtID.Text))
                If Proveedores.Rows.Count > 0 Then
                    For Each Proveedor As DataRow In Proveedores.Rows
                        ' Columns are read by position (0, 2, 3, 4), so changing the table's
                        ' column order changes which values fill the fields.
                        txtID.Text = Proveedor.Item(0)
                        txtColor.Text = Proveedor.Item(2)
                        txtDescripcion.Text = IIf(Proveedor.Item(3) Is DBNull.Value, "", Proveedor.Item(3))
                        ' Sets the combo by its text, matching the type name that the save
                        ' handlers store.
                        ComboTipoInforme.Text = Proveedor.Item(4)
                        Panel1.Enabled = False
                        GroupBox1.Enabled = True
                        txtColor.Focus()
                        TSEliminar.Visible = True
                    Next
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscarProveedor_Click")
        End Try

    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        ' Closes without saving, so any unsaved edits are discarded.
        Me.Close()
    End Sub
End Class
