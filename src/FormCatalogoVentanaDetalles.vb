' Keeps catalogs, the windows filed under each catalog, the controls registered for each window,
' and which profiles may open a newly created window. When the form is shown it fills the catalog
' combos and list, which cascade into the window combo, and then loads the profile grid with every
' profile checked. New windows go under the catalog in ComboCatalogo and get one perfildetalle row
' per profile. New control rows typed into DataGridBotones are stored for the window selected in
' ComboVentana.
Imports MySql.Data.MySqlClient
Public Class FormCatalogoVentanaDetalles


    ''' <summary>
    ''' Shared helper for grid colouring, the OK/Cancel confirmation dialogs and byte-to-image
    ''' conversion.
    ''' </summary>
    Public Funciones As New ClassFunciones
    ''' <summary>
    ''' Single helper used by every query, insert, combo fill and error log in the form.
    ''' </summary>
    Dim cnx As New ClassConexion

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' The CHECK column starts at 1, so every profile is selected by default. Column order matters
    ''' because btnAltaVentana_Click reads Cells(0) as the status and Cells(1) as id_perfil.
    ''' </summary>
    Private Sub llenarPerfiles()
        Try
            ' The status filter sits inside the join condition, but with an inner join it still
            ' limits the rows to active profiles.
            gridPerfiles.DataSource = cnx.DataTable("select 1 AS 'CHECK',p.id_perfil,p.perfil,t.tipo as USUARIO,p.detalles from perfil p inner join tipousuario t on " & _
                                                    "(p.id_tipousuario = t.id_tipousuario) and p.status=1")

            Funciones.AlternarColoresGrid(gridPerfiles)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenarPerfiles()")
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes both catalog combos (the second cascades into the window combo) and the catalog
    ''' list, which is ordered by the administrativo flag and then newest first.
    ''' </summary>
    Private Sub MostrarCombo()

        llenarCatalogos()
        llenarCatalogos2()

        ' A catalog named VENTAS with administrativo=0 is listed as "PV - VENTAS"; with
        ' administrativo=1 it shows as "ADMIN - VENTAS".
        cnx.LlenarList("select id_catalogos,if(administrativo=1,concat('ADMIN - ',nombre),concat('PV - ',nombre)) as nombre from catalogos where status=1 order by administrativo,fechaalta desc;",
                       listCatalogos,
                       "nombre",
                       "id_catalogos")
    End Sub
    ''' <summary>
    ''' Filters ComboCatalogo, the target catalog for new windows; when neither radio button is
    ''' checked the filter stays empty and all active catalogs load.
    ''' </summary>
    Private Sub llenarCatalogos()
        Dim sqlAdministrativo As String = ""
        If rbAdministrativo.Checked Then
            sqlAdministrativo = " and administrativo=1 "
        ElseIf rbPuntoVenta.Checked Then
            sqlAdministrativo = " and administrativo=0 "
        End If
        cnx.LlenarCombo("select * from catalogos where status=1 " & sqlAdministrativo & ";", ComboCatalogo, "nombre", "id_catalogos")
    End Sub

    ''' <summary>
    ''' Same filtering for cmbCatalogos, the browse side; the windows are reloaded afterwards so
    ''' ComboVentana matches the new catalog selection.
    ''' </summary>
    Private Sub llenarCatalogos2()
        Dim sqlAdministrativo As String = ""
        If rbAdmin.Checked Then
            sqlAdministrativo = " and administrativo=1 "
        ElseIf rbVenta.Checked Then
            sqlAdministrativo = " and administrativo=0 "
        End If
        cnx.LlenarCombo("select * from catalogos where status=1 " & sqlAdministrativo & ";", cmbCatalogos, "nombre", "id_catalogos")
        llenarVentanas()
    End Sub
    ''' <summary>
    ''' Profiles load after the combos, and checking checkPerfiles afterwards lets its handler mark
    ''' the rows that now exist. If it is already checked no event fires, but rows already start at
    ''' 1.
    ''' </summary>
    Private Sub FormCatalogoVentanaDetalles_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        MostrarCombo()
        llenarPerfiles()
        checkPerfiles.Checked = True
    End Sub



    ''' <summary>
    ''' The duplicate-name check runs before the confirmation and before the empty-name check, so a
    ''' blank name is looked up too.
    ''' </summary>
    Private Sub btnAltaCatalogo_Click(sender As Object, e As EventArgs) Handles btnAltaCatalogo.Click
        Dim administrativo As Integer = 0

        Try


            ' The name is compared against all catalogs, active or not.
            If cnx.devolverRegistro(Me.Name, "select id_catalogos from catalogos where nombre = '" & MySqlHelper.EscapeString(Trim(txtCatalogo.Text)) & "' limit 1;") = True Then
                ShowMessage.ShowMsg("EL NOMBRE DEL CATALOGO YA EXISTE. " & vbCrLf & "INTENTE CON OTRO NOMBRE POR FAVOR", ShowMsgImage.Alert)
                txtCatalogo.Focus()
                Exit Sub
            End If

            If Funciones.MensajeRespuesta("¿Desea guardar el catalogo?") = MsgBoxResult.Ok Then

                If Trim(txtCatalogo.Text).Length > 0 Then

                    ' If neither radio button is checked, administrativo keeps its default of 0,
                    ' so the catalog is stored as point of sale.
                    If rbA.Checked = True Then
                        administrativo = 1
                    ElseIf rbP.Checked = True Then
                        administrativo = 0
                    End If
                    cnx.manipuladorDatos(" insert into catalogos set  nombre = '" & MySqlHelper.EscapeString(Trim(txtCatalogo.Text)) & "', " & _
                                         "  status = 1, " & _
                                         " administrativo='" & administrativo & "', " & _
                                         " fechaalta = now() ;", False)
                    txtCatalogo.Text = ""

                End If

                ' The combos refresh after any confirmed save, even when the name was empty and
                ' nothing was inserted.
                MostrarCombo()

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnAltaCatalogo_Click")
        End Try
    End Sub

    Private Sub ComboVentana_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboVentana.SelectionChangeCommitted
        MostrarCatalogo()
    End Sub

    ''' <summary>
    ''' Rows read from ventanadetalles get 1 in their fourth cell, which marks them as already
    ''' stored so btnAltaBotones_Click skips them. The label receives the window's nombre.
    ''' </summary>
    Private Sub MostrarCatalogo()
        Try
            DataGridBotones.Rows.Clear()
            lblCatalogo.Text = cnx.DevolverCAMPO(Me.Name, "select v.nombre from ventana v inner join catalogos c on (v.id_catalogo = c.id_catalogos) where id_ventana = " & ComboVentana.SelectedValue & ";  ")

            Dim rs As MySql.Data.MySqlClient.MySqlDataReader = cnx.consulta(" select nombre, nombreobjeto, tipoobjeto from ventanadetalles  where id_ventana = " & ComboVentana.SelectedValue & ";")


            If rs.HasRows Then
                While rs.Read
                    DataGridBotones.Rows.Add(rs.GetValue(0), rs.GetValue(1), rs.GetValue(2), 1)
                End While
            End If
            ' If an exception occurs before this point, the reader is not closed and Desconectar
            ' is not called; only the log runs.
            rs.Close()
            cnx.Desconectar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarCatalogo")
        End Try

    End Sub

    ''' <summary>
    ''' The form name must not already exist in ventana; the display name is not checked for
    ''' duplicates.
    ''' </summary>
    Private Sub btnAltaVentana_Click(sender As Object, e As EventArgs) Handles btnAltaVentana.Click
        Dim idventana As String = ""
        Try

            If cnx.devolverRegistro(Me.Name, "select id_ventana from ventana where FORMNAME='" & MySqlHelper.EscapeString(Trim(txtFormName.Text)) & "' limit 1;") = True Then
                ShowMessage.ShowMsg("EL NOMBRE DEL FORMULARIO YA EXISTE. " & vbCrLf & "INTENTE CON OTRO NOMBRE POR FAVOR", ShowMsgImage.Alert)
                txtFormName.Focus()
                Exit Sub
            End If


            If Funciones.MensajeRespuesta("¿Desea guardar la ventana?") = MsgBoxResult.Ok Then

                If Trim(txtVentana.Text).Length > 0 And Trim(txtFormName.Text).Length > 0 Then

                    ' Passing True makes manipuladorDatos return a value, and that value is used
                    ' as the new window's id for the profile rows below.
                    idventana = cnx.manipuladorDatos(" insert into ventana set  nombre = '" & MySqlHelper.EscapeString(Trim(txtVentana.Text)) & "',  " & _
                                         " formname = '" & MySqlHelper.EscapeString(Trim(txtFormName.Text)) & "',  " & _
                                         " id_catalogo = '" & ComboCatalogo.SelectedValue & "', " & _
                                         " fechaalta = now()," & _
                                         " status = 1," & _
                                         " principal = 0 " & _
                                         ";", True)

                    Me.txtVentana.Text = ""
                    Me.txtFormName.Text = ""

                    ' Every grid row is inserted, unchecked ones included; only the status
                    ' differs, taken from the CHECK cell.
                    For Each row As DataGridViewRow In gridPerfiles.Rows
                        cnx.manipuladorDatos("insert into perfildetalle set id_perfil='" &
                                             row.Cells(1).Value & "', " &
                                             "id_ventana='" & idventana & "'," &
                                             "fechaalta=now()," &
                                             "status='" & row.Cells(0).Value &
                                             "';", False)
                    Next
                    ShowMessage.ShowMsg("SE GUARDÓ CON ÉXITO.", ShowMsgImage.Info)
                End If
                ' This reload lists every window regardless of catalog, unlike llenarVentanas.
                ' Checking checkPerfiles resets the profiles for the next entry.
                cnx.LlenarCombo("select formname,id_ventana from ventana;", ComboVentana, "formname", "id_ventana")
                checkPerfiles.Checked = True
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnAltaVentana_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Only typed rows with a NOMBRE and an empty BD cell are inserted. Clearing the grid
    ''' afterwards means the window must be reselected to see the stored controls. There is no Try
    ''' here; AltaBotones logs its own failures per row.
    ''' </summary>
    Private Sub btnAltaBotones_Click(sender As Object, e As EventArgs) Handles btnAltaBotones.Click


        If Funciones.MensajeRespuesta("¿Desea los botones?") = MsgBoxResult.Ok Then

            For Each row As DataGridViewRow In DataGridBotones.Rows

                ' The grid's empty new-row line has no NOMBRE and is skipped here.
                If row.Cells.Item("NOMBRE").Value IsNot Nothing Then
                    If row.Cells.Item("BD").Value Is Nothing Then
                        AltaBotones(Trim(row.Cells.Item("NOMBRE").Value), Trim(row.Cells.Item("NOMBREOBJETO").Value), Trim(row.Cells.Item("TIPOOBJETO").Value))
                    End If
                End If
            Next
            Me.DataGridBotones.Rows.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Inserts into whichever window ComboVentana currently holds, so changing that selection
    ''' before saving redirects the controls. A failure is logged and the caller's loop moves on to
    ''' the next row.
    ''' </summary>
    Private Sub AltaBotones(ByVal Nombre As String, ByVal NombreObjeto As String, ByVal TipoObjeto As String)

        Try
            cnx.manipuladorDatos(" insert into ventanadetalles set  id_ventana = " & ComboVentana.SelectedValue & ", " & _
                        " nombre = '" & MySqlHelper.EscapeString(Nombre) & "', " & _
                        " fechaalta = now()," & _
                        " nombreobjeto = '" & MySqlHelper.EscapeString(NombreObjeto) & "', " & _
                        " tipoobjeto = '" & MySqlHelper.EscapeString(TipoObjeto) & "', " & _
                        " status=1" & _
                        " ;", False)

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AltaBotones()")
        End Try

    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub rbAdministrativo_CheckedChanged(sender As Object, e As EventArgs) Handles rbAdministrativo.CheckedChanged
        llenarCatalogos()
    End Sub

    Private Sub rbPuntoVenta_CheckedChanged(sender As Object, e As EventArgs) Handles rbPuntoVenta.CheckedChanged
        llenarCatalogos()
    End Sub

    Private Sub cmbCatalogos_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbCatalogos.SelectionChangeCommitted
        llenarVentanas()
    End Sub
    Private Sub llenarVentanas()
        Try
            cnx.LlenarCombo("select v.id_ventana,formname from ventana v where v.id_catalogo='" & cmbCatalogos.SelectedValue & "' " & _
                            "order by formname;", ComboVentana, "formname", "id_ventana")
            lblCatalogo.Text = ""
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "llenarVentanas")
        End Try

    End Sub

    Private Sub rbAdmin_CheckedChanged(sender As Object, e As EventArgs) Handles rbAdmin.CheckedChanged
        llenarCatalogos2()
    End Sub

    Private Sub rbVenta_CheckedChanged(sender As Object, e As EventArgs) Handles rbVenta.CheckedChanged
        llenarCatalogos2()
    End Sub

    ''' <summary>
    ''' Writes the same Boolean into the CHECK cell of every profile row, acting as a select-all or
    ''' clear-all switch.
    ''' </summary>
    Private Sub checkPerfiles_CheckedChanged(sender As Object, e As EventArgs) Handles checkPerfiles.CheckedChanged
        Dim check As Boolean = False
        If checkPerfiles.Checked = True Then
            check = True
        End If

        For Each row As DataGridViewRow In gridPerfiles.Rows
            row.Cells(0).Value = check
        Next
    End Sub

    Private Sub gridPerfiles_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles gridPerfiles.CurrentCellDirtyStateChanged
        ' terminar la edición de la celda al hacer clic en un valor del combobox, en lugar de tener que hacer clic en otra celda
        If gridPerfiles.IsCurrentCellDirty Then
            ' Committing right away puts the new checkbox value into the cell before any save
            ' reads it.
            gridPerfiles.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' A click anywhere in a data row toggles that row's CHECK cell between 1 and 0, whichever
    ''' column was clicked; header clicks (row index -1) are ignored.
    ''' </summary>
    Private Sub gridPerfiles_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridPerfiles.CellClick

        If e.RowIndex = -1 Then
            Exit Sub
        Else
            If gridPerfiles(0, gridPerfiles.CurrentRow.Index).Value = 1 Then
                gridPerfiles(0, gridPerfiles.CurrentRow.Index).Value = 0
            Else
                gridPerfiles(0, gridPerfiles.CurrentRow.Index).Value = 1
            End If

        End If

    End Sub

    Private Sub FormCatalogoVentanaDetalles_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtimg As New DataTable
        ' Every active image row is converted in turn, so the last row returned becomes the logo.
        ' With no rows, imglogo keeps whatever it already held.
        dtimg = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        For Each objLogo1 As Object In dtimg.Rows
            imglogo = Funciones.Bytes_Imagen(objLogo1(0))
        Next
        PictureBox1.BackgroundImage = imglogo
    End Sub
End Class
