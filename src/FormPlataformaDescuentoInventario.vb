' A Windows form that lets the user pick either an active sale article or an active promotion and
' shows its inventory discount rows in DataGridView1. The radio buttons choose the mode. Typing in
' txtArticulo runs a name search through the BusquedaGrid popup, while the search button opens a
' full listing through ClassBusquedas. mostrarDatos loads the grid through ClassInventario for the
' id held in lbIdArticulo. Switching modes or emptying the text box resets the grid.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Public Class FormPlataformaDescuentoInventario
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private inventario As New ClassInventario

    ''' <summary>
    ''' When True, the next TextChanged skips the search, and the handler then sets the flag back to
    ''' False. Code can set it before writing txtArticulo.Text so the popup does not open for that
    ''' single change.
    ''' </summary>
    Public BusquedaArt As Boolean = False


    ''' <summary>
    ''' If rbVenta was not already checked, its CheckedChanged handler also calls limpiarDatos, so
    ''' the clearing runs twice.
    ''' </summary>
    Private Sub limpiar()
        rbVenta.Checked = True
        limpiarDatos()
    End Sub

    Private Sub limpiarDatos()
        txtArticulo.Clear()
        lbIdArticulo.Text = ""
        ' Asks inventario to rebuild its articuloInventario table, then rebinds the grid to that
        ' table so the grid shows the reset state.
        inventario.CrearArticuloDescuentoInventario(False)
        DataGridView1.DataSource = inventario.articuloInventario
    End Sub

    Private Sub FormPlataformaDescuentoInventario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape goes through the exit button's click, so closing always uses
                ' TSSalir_Click.
                TSSalir.PerformClick()
        End Select
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        limpiar()
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        ' Both modes open a listing and pass lbIdArticulo and txtArticulo with columns 0 and 1, so
        ' the id comes from the first column and the name from the second.
        If rbVenta.Checked = True Then
            ClassBusquedas.MuestraMovimientoInventario(cnx.DataTable("select a.id_articulo,a.nombre,a.clave, " _
                                                             & " ta.tipo, ti.tipo, if(a.compuesto=0,'NO','SI') as compuesto, if(a.status=0,'INACTIVO','ACTIVO') as status, " _
                                                             & " a.puntos, a.identificador, " _
                                                             & " tm.tipo, u.unidad " _
                                                             & " from articulo a " _
                                                             & " inner join tipoarticulo ta on (ta.id_tipoarticulo = a.id_tipoarticulo) " _
                                                             & " inner join tipoinventario ti on (ti.id_tipoinventario = a.id_tipoinventario) " _
                                                             & " left join tipomedidaarticulo tm on (tm.id_tipomedidaarticulo = a.id_tipomedidaarticulo) " _
                                                             & " inner join unidad u on (u.id_unidad = a.id_unidad)" _
                                                             & " where a.status=1 and a.venta=1" _
                                                             & " order by a.id_articulo desc;"), lbIdArticulo, txtArticulo, 0, 1, Me, 5)

            ' Loads the grid only when the listing left a non-blank id; otherwise the grid keeps
            ' its current contents.
            If Trim(lbIdArticulo.Text).Length > 0 Then
                inventario.ArticulosDescuentoInventario(Trim(lbIdArticulo.Text), 1, DataGridView1, False)
            End If
        ElseIf rbPromos.Checked = True Then
            ClassBusquedas.MuestraMovimientoInventario(cnx.DataTable("select p.id_promocion,p.nombre,p.fechainicio,p.fechafin, if(p.status=0,'INACTIVO','ACTIVO') as status" _
                                                             & " from promocion p where p.status=1" _
                                                             & " order by p.id_promocion desc;"), lbIdArticulo, txtArticulo, 0, 1, Me, 5)

            If Trim(lbIdArticulo.Text).Length > 0 Then
                inventario.InventarioPromocion(Trim(lbIdArticulo.Text), 1, DataGridView1)
            End If
        End If

        ' mostrarDatos loads the same id again, then applies alternating row colours and focus.
        mostrarDatos()
    End Sub

    Private Sub FormPlataformaDescuentoInventario_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        limpiar()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Close()
    End Sub

    ''' <summary>
    ''' One shared handler covers both radio buttons and the text box, so they all get the same key
    ''' handling from funciones.TAB.
    ''' </summary>
    Private Sub _KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rbVenta.KeyPress, rbPromos.KeyPress, txtArticulo.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Choosing one radio button unchecks the other, so both CheckedChanged handlers fire and the
    ''' grid is cleared on every mode switch.
    ''' </summary>
    Private Sub rbPromos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPromos.CheckedChanged
        limpiarDatos()
    End Sub

    Private Sub rbVenta_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbVenta.CheckedChanged
        limpiarDatos()
    End Sub

    ''' <summary>
    ''' The double-click works only when an id is selected and TSCompuestos is enabled. Any error is
    ''' logged with the handler's name instead of being raised.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim id As String = ""
        Try
            id = lbIdArticulo.Text
            If Trim(id).Length > 0 Then
                If TSCompuestos.Enabled = True Then
                    TSCompuestos.PerformClick()
                End If
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridView1_CellDoubleClick")
        End Try
    End Sub

    Private WithEvents mClassArticulo As BusquedaGrid
    Private Sub txtArticulo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArticulo.TextChanged
        If BusquedaArt = False Then
            With Me.mClassArticulo
                If txtArticulo.Text.Length > 0 Then
                    ' Doubles backslashes and single quotes so the text can sit inside the MySQL
                    ' string literal. For example, O'Brien becomes O''Brien and a\b becomes a\\b.
                    Dim textoBusqueda As String = Trim(txtArticulo.Text).Replace("\", "\\").Replace("'", "''")
                    If rbVenta.Checked = True Then
                        ' Matches the typed text anywhere in the article name, limited to active
                        ' sale articles and ordered with the newest id first.
                        .LlenarGrid(cnx.DataTable("select a.id_articulo,a.nombre,a.clave, " _
                                                             & " if(a.compuesto=0,'NO','SI') as compuesto, " _
                                                             & " if(a.status=0,'INACTIVO','ACTIVO') as status, " _
                                                             & " a.puntos, a.identificador " _
                                                             & " from articulo a " _
                                                             & " where a.status=1 and a.venta=1 " _
                                                             & " and a.nombre like '%" & textoBusqueda & "%' order by a.id_articulo desc;"))
                    ElseIf rbPromos.Checked = True Then
                        ' Uses the same substring match on promotion names, limited to active
                        ' promotions.
                        .LlenarGrid(cnx.DataTable("select p.id_promocion,p.nombre,p.fechainicio,p.fechafin, if(p.status=0,'INACTIVO','ACTIVO') as status" _
                                                             & " from promocion p where p.status=1 " _
                                                             & " and p.nombre like '%" & textoBusqueda & "%' " _
                                                             & " order by p.id_promocion desc;"))
                    End If
                    .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                    .m_DataGridView.Focus()
                    .showList()
                Else
                    ' Emptying the text box drops the selected id and resets the grid.
                    lbIdArticulo.Text = ""
                    limpiarDatos()
                End If
            End With
        End If
        ' Runs on every text change, so a True flag suppresses exactly one search.
        BusquedaArt = False
    End Sub

    Sub mostrarDatos()
        Try
            If rbVenta.Checked = True Then
                ' Each mode loads the grid only for a non-blank id. Colouring and focus below
                ' still run when no id is set.
                If Trim(lbIdArticulo.Text).Length > 0 Then
                    inventario.ArticulosDescuentoInventario(Trim(lbIdArticulo.Text), 1, DataGridView1, False)
                End If
            ElseIf rbPromos.Checked = True Then
                If Trim(lbIdArticulo.Text).Length > 0 Then
                    inventario.InventarioPromocion(Trim(lbIdArticulo.Text), 1, DataGridView1)
                End If
            End If
            funciones.AlternarColoresGrid(DataGridView1)

            DataGridView1.Focus()
        Catch ex As Exception
            ' Errors are logged with the form and method name and are not rethrown, so the form
            ' stays open.
            cnx.Log(ex.Message, Me.Name, "mostrarDatos")
        End Try
    End Sub

    Private Sub FormPlataformaDescuentoInventario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Dt As New DataTable
        ' Every row with status 1 overwrites the global logo, so the last row returned wins. With
        ' no rows, the picture box shows whatever imglogo already held.
        Dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each row In Dt.Rows
            ModuloVariablesGlobales.imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = ModuloVariablesGlobales.imglogo

        ' The popup must be created here before any text change, because txtArticulo_TextChanged
        ' calls it through With. Column 1 is the name column in both search queries.
        mClassArticulo = New BusquedaGrid
        With Me.mClassArticulo
            .Iniciar(Me.txtArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 60
        End With
    End Sub

    Private Sub DataGridBusquedaCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            ' Keys pressed while the popup grid has focus are copied to txtArticulo, so each
            ' keystroke re-fires TextChanged and reruns the query. For example, "tor" followed by
            ' Backspace becomes "to".
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticulo.Text = txtArticulo.Text + e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtArticulo.Text.Length > 0 Then
                    ' Mid with length Len minus 1 keeps every character except the last. The
                    ' length check above keeps this from running on an empty box.
                    txtArticulo.Text = Mid(txtArticulo.Text, 1, Len(txtArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtArticulo.Text = txtArticulo.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try
    End Sub

    Private Sub TSCompuestos_Click(sender As Object, e As EventArgs) Handles TSCompuestos.Click
        ' Opens the composites form modally through its default instance, so this form waits until
        ' it closes.
        FormAltaCompuestos.ShowDialog()
    End Sub
End Class
