' Lets the user pick a base article, list the articles linked to it for conversion in a grid, add
' or remove links, and write the changes back. Choosing the base article through the search fills
' the grid from the article object's stored conversions. The second search offers candidate
' articles, and AgregarArticulo appends them as unsaved rows. Delete either drops an unsaved row
' or flags a saved one. GuardarArticulosConversion then walks the grid once, sending flagged rows
' to ModificaBajaArticuloConversion and unsaved rows to AgregarArticuloConversion, and finally
' clears the form.
Imports System.Data
Imports System.Data.OleDb
Public Class FormAltaArticulosConversion
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private articulo As New ClassArticulo
    Private perfil As New ClassPerfiles
    Private ConversionTable As New DataTable("Conversion")
    Private ConversionRow As DataRow = ConversionTable.NewRow()

    Private Sub FormAltaArticulosConversion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The table is prepared before Limpiar runs, so it has its columns before the grid is
        ' first filled.
        CrearDataTableInventario()
        Limpiar()
    End Sub
    Private Sub btnBusquedaArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaArticulo.Click
        ' After the search fills the ID and name boxes, MostrarArticulos reloads the grid for that
        ' ID.
        ClassBusquedas.MuestraInventario(articulo.MostrarListadoArticulosConversion(False), txtIDArticulo, txtNombreArticulo, 0, 1, Me, 5)
        MostrarArticulos()
        txtNombreArticuloConversion.Focus()
    End Sub
    Private Sub MostrarArticulos()
        With articulo
            ' The grid is emptied first so rows from a previous base article do not mix with the
            ' newly loaded ones.
            limpiargrid()
            .iID = txtIDArticulo.Text
            .MostrarArticulosConversion(ConversionTable, DataGridConversion)
        End With
    End Sub
    Private Sub btnBusquedaArticuloConversion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaArticuloConversion.Click
        ' Without a base article ID nothing happens, and the search is not shown.
        If txtIDArticulo.Text.Length > 0 Then
            ' iID is set before the listing call, so the candidate list is requested with the
            ' chosen base article's ID in place.
            articulo.iID = txtIDArticulo.Text
            ClassBusquedas.MuestraInventario(articulo.MostrarListadoArticulosConversion(True), txtIDArticuloConversion, txtNombreArticuloConversion, 0, 1, Me, 5)
        End If
    End Sub
    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    Private Sub CrearDataTableInventario()
        ' The column check makes repeated calls safe: the first call adds the four columns, and
        ' later calls only clear the rows.
        If ConversionTable.Columns.Contains("ID_ARTICULO") Then
            ConversionTable.Rows.Clear()
        Else
            With ConversionTable
                .Columns.Add("ID_ARTICULOCONVERSION", Type.GetType("System.String"))
                .Columns.Add("ID_ARTICULO", Type.GetType("System.String"))
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
                .Columns.Add("GUARDADO", Type.GetType("System.String"))
            End With
        End If
    End Sub
    Sub AgregarArticulo()
        If Trim(txtIDArticuloConversion.Text).Length > 0 Then
            ' An ID that already appears in the grid's ID_ARTICULO column is rejected, so each
            ' article is linked at most once.
            If Not funciones.BuscarTextoGrid(txtIDArticuloConversion.Text, "ID_ARTICULO", DataGridConversion) Then
                ' New rows get 0 in the fourth and fifth cells, so a save treats them as unsaved
                ' and not marked for removal.
                DataGridConversion.Rows.Add(0, txtIDArticuloConversion.Text, txtNombreArticuloConversion.Text, 0, 0)
                funciones.RecorrerControles(GroupArticuloConversion, False)
                txtNombreArticuloConversion.Focus()
            Else
                MsgBox("El articulo que quiere agregar ya esta en la lista", , "Puro Pollo")
            End If
        Else
            funciones.Mensaje("Favor de seleccionar", 1)
        End If
    End Sub
    Private Sub TSInsertar_Click(sender As System.Object, e As System.EventArgs) Handles TSInsertar.Click
        GuardarArticulosConversion()
    End Sub
    Private Sub GuardarArticulosConversion()
        ' Nothing is written unless the confirmation returns Ok.
        If funciones.MensajeRespuesta("¿Desea guardar los articulos?") = MsgBoxResult.Ok Then
            With articulo
                .iID_ARTICULO = txtIDArticulo.Text
                For Each Row As DataGridViewRow In DataGridConversion.Rows
                    .iID_ARTICULOCONVERTIR = Row.Cells("ID_ARTICULO").Value
                    ' The removal mark is checked first, so a flagged row is never inserted again,
                    ' even when its GUARDADO value is 0. Rows that are neither flagged nor unsaved
                    ' are skipped.
                    If Row.Cells("ELIMINAR").Value = 1 Then
                        .ModificaBajaArticuloConversion()
                    ElseIf Row.Cells("GUARDADO").Value = 0 Then
                        .AgregarArticuloConversion()
                    End If
                Next
            End With
            ' The form and grid are cleared after a save, so the user must search again to see the
            ' stored result.
            Limpiar()
        End If
    End Sub
    Private Sub Limpiar()
        funciones.RecorrerControles(Me, False)
        limpiargrid()
    End Sub
    Private Sub limpiargrid()
        DataGridConversion.Rows.Clear()
    End Sub
    Private Sub FormAltaArticulosConversion_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        perfil.PermisosVentana(Me)
        txtNombreArticulo.Focus()
    End Sub
    Private Sub btnAgregar_Click(sender As System.Object, e As System.EventArgs) Handles btnAgregar.Click
        AgregarArticulo()
    End Sub
    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        Limpiar()
    End Sub
    Private Sub txtNombreArticulo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNombreArticulo.KeyDown
        If e.KeyCode = Keys.F1 Then
            btnBusquedaArticulo_Click(sender, e)
        End If
    End Sub
    Private Sub txtNombreArticuloConversion_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNombreArticuloConversion.KeyDown
        If e.KeyCode = Keys.F1 Then
            btnBusquedaArticuloConversion_Click(sender, e)
        End If
    End Sub
    Private Sub txtNombreArticuloConversion_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombreArticuloConversion.KeyPress
        funciones.TAB(e)
    End Sub
    Private Sub DataGridConversion_CurrentCellDirtyStateChanged(sender As System.Object, e As System.EventArgs) Handles DataGridConversion.CurrentCellDirtyStateChanged
        If DataGridConversion.IsCurrentCellDirty Then
            ' Each edit is committed as soon as the cell becomes dirty, so a save reads the latest
            ' cell value even while focus is still in that cell.
            DataGridConversion.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub EliminarArticulo()
        Try
            ' A row whose fourth cell is 1 only gets its fifth cell set to 1 and is turned red, so
            ' the save can remove it. Any other row is simply removed from the grid.
            If DataGridConversion.Item(3, DataGridConversion.CurrentRow.Index).Value = 1 Then
                If funciones.MensajeRespuesta("¿Desea MARCAR este articulo para ELIMINAR de Conversion?") = MsgBoxResult.Ok Then
                    DataGridConversion.Item(4, DataGridConversion.CurrentRow.Index).Value = 1
                    DataGridConversion.CurrentRow.DefaultCellStyle.BackColor = Color.Red
                End If
            Else
                If funciones.MensajeRespuesta("¿Desea eliminar este articulo de la Conversion?") = MsgBoxResult.Ok Then
                    DataGridConversion.Rows.RemoveAt(DataGridConversion.CurrentRow.Index)
                End If
            End If
        Catch ex As Exception
            ' Any failure is logged instead of shown to the user, for example reading
            ' CurrentRow.Index on an empty grid.
            cnx.Log(ex.Message, Name, "Eliminar")
        End Try
    End Sub
    Private Sub DataGridConversion_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridConversion.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                EliminarArticulo()
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "DataGridCompra_KeyDown")
        End Try
    End Sub
End Class
