Imports MySql.Data.MySqlClient
''' <summary>
''' Article categories (categoriaarticulo) and the articles in each (categoriasarticulosdetalle).
''' An article is found with BusquedaGrid (Forma 71 sets lblIdArticulo and BusquedaArt) and added
''' to the chosen category; Supr takes the selected one out.
''' </summary>
Public Class FormAltaCategorias
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Public because it is set from outside the form; while True, the next txtArticulo change is
    ''' not searched.
    ''' </summary>
    Public BusquedaArt As Boolean
    Private WithEvents mClassArticulo As BusquedaGrid

    Private Sub FormAltaCategorias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            ' In the search query's columns (id_articulo, nombre, clave), index 1 is the name.
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 71
        End With
    End Sub

    Private Sub FormAltaCategorias_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LlenarCategorias()
    End Sub

    ''' <summary>
    ''' Refills the combo, then lists the articles of whatever category it now has selected.
    ''' </summary>
    Private Sub LlenarCategorias()
        cnx.LlenarCombo("select id_categoriaarticulo, categoria from categoriaarticulo where status = 1 order by categoria;", ComboCategoria, "categoria", "id_categoriaarticulo")
        MostrarArticulos()
    End Sub

    Private Sub MostrarArticulos()
        ' Appending "" lets Val take an empty selection without failing on Nothing; only active
        ' detail rows are listed, so removed articles (status 0) drop out.
        DataGridArticulos.DataSource = cnx.DataTableParametros("select d.id_articulo as ID, a.nombre as ARTICULO from categoriasarticulosdetalle d inner join articulo a on (a.id_articulo = d.id_articulo) " &
                                                               "where d.id_categoriaarticulo = ?p0 and d.status = 1 order by a.nombre;", Val(ComboCategoria.SelectedValue & ""))
    End Sub

    Private Sub ComboCategoria_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboCategoria.SelectionChangeCommitted
        MostrarArticulos()
    End Sub

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        Try
            If Trim(txtCategoria.Text) = "" Then
                ShowMessage.ShowMsg("Favor de escribir la categoría.", ShowMsgImage.Alert)
            ElseIf cnx.DevolverCampoParametros("select count(*) from categoriaarticulo where categoria = ?p0 and status = 1;", Trim(txtCategoria.Text)) <> "0" Then
                ShowMessage.ShowMsg("La categoría ya existe.", ShowMsgImage.Alert)
            ElseIf ShowMessage.ShowMsg("¿Desea guardar la categoría?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' The value returned by manipuladorParametros is taken as the new category's id.
                Dim idCategoria As Long = cnx.manipuladorParametros("insert into categoriaarticulo set categoria = ?p0, status = 1;", Trim(txtCategoria.Text))
                txtCategoria.Text = ""
                ' The combo is refilled before the new id is selected, so the new category is
                ' among its items.
                LlenarCategorias()
                ComboCategoria.SelectedValue = CInt(idCategoria)
                MostrarArticulos()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "TSInsertar_Click")
        End Try
    End Sub

    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        ' Same skip-once pattern as the flag above: the text written after a selection is not
        ' searched again.
        If BusquedaArt Then
            BusquedaArt = False
        ElseIf txtArticulo.Text.Length > 0 Then
            ' Searches all active articles by name substring, sorted by name.
            mClassArticulo.LlenarGrid(cnx.DataTableParametros("select id_articulo, nombre, clave from articulo where status = 1 and nombre like ?p0 order by nombre;", "%" & txtArticulo.Text & "%"))
            mClassArticulo.showList()
        Else
            ' An empty box also drops the chosen article.
            lblIdArticulo.Text = ""
        End If
    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        Try
            If lblIdArticulo.Text = "" Or ComboCategoria.SelectedIndex < 0 Then
                ShowMessage.ShowMsg("Favor de seleccionar la categoría y el artículo.", ShowMsgImage.Alert)
            ElseIf cnx.DevolverCampoParametros("select count(*) from categoriasarticulosdetalle where id_articulo = ?p0 and id_categoriaarticulo = ?p1 and status = 1;", lblIdArticulo.Text, ComboCategoria.SelectedValue) <> "0" Then
                ShowMessage.ShowMsg("El articulo ya se encuentra en la categoría", ShowMsgImage.Alert)
            Else
                cnx.manipuladorParametros("insert into categoriasarticulosdetalle set id_articulo = ?p0, id_categoriaarticulo = ?p1, status = 1;", lblIdArticulo.Text, ComboCategoria.SelectedValue)
                ' Clearing the box goes through txtArticulo_TextChanged; with BusquedaArt False,
                ' that also empties lblIdArticulo.
                txtArticulo.Text = ""
                MostrarArticulos()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnAgregar_Click")
        End Try
    End Sub

    Private Sub DataGridArticulos_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridArticulos.KeyDown
        ' AndAlso stops before the confirmation dialog when no row is selected.
        If e.KeyCode = Keys.Delete AndAlso DataGridArticulos.CurrentRow IsNot Nothing AndAlso
           ShowMessage.ShowMsg("¿Desea quitar el artículo de la categoría?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            ' A soft removal: status 0 on every row for that article in the current category.
            cnx.manipuladorParametros("update categoriasarticulosdetalle set status = 0 where id_articulo = ?p0 and id_categoriaarticulo = ?p1;", DataGridArticulos.CurrentRow.Cells("ID").Value, ComboCategoria.SelectedValue)
            MostrarArticulos()
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
