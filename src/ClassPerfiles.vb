''' <summary>
''' Manages user profiles and their per-window permissions in MySQL through `cnx`, and applies those
''' permissions to the running UI. For editing, `CrearVentanaPerfilBaseTable` must run before
''' `MostrarPerfilTable`. `MostrarPerfilTable` fills a grid with a catalog's windows, each followed
''' by its detail rows, and `Seleccionar` keeps a window's tick in step with its details. Saving
''' uses the public fields `sPerfil`, `sDetalles`, `iID_TIPOUSUARIO` and `iIDPerfil`, which must be
''' set before `AltaPerfilBase` or `ModificacionPerfilBase`; `AltaPermisos` and `ModificarPermisos`
''' write one `perfildetalle` row per call. At runtime `ValidaPermisos` enables menu items by form
''' name, and `PermisosVentana` enables, disables or hides named controls on an opening form. Each
''' reader is closed and `cnx.Desconectar` called before the next query.
''' </summary>
Public Class ClassPerfiles
    Dim cnx As ClassConexion = New ClassConexion()
    Dim funciones As ClassFunciones = New ClassFunciones()
    ''' <summary>
    ''' Staging table for the permission grid; it has no columns until `CrearVentanaPerfilBaseTable`
    ''' runs, and `MostrarPerfilTable` adds seven values per row, which fails on a table without its
    ''' columns.
    ''' </summary>
    Public VentanaPerfilBase As DataTable = New DataTable("VentanaPerfil")
    Public iIDPerfil, iIDVentana, iIDVentanaDetalle, iID_TIPOUSUARIO As Integer
    Public sPerfil, sDetalles As String
    Public Sub CrearVentanaPerfilBaseTable()
        Try
            ' Returning when `ID_VENTANA` already exists lets the method be called more than once;
            ' adding the same column names a second time would throw.
            If VentanaPerfilBase.Columns.Contains("ID_VENTANA") Then
                Exit Sub
            End If
            With VentanaPerfilBase
                ' `MostrarPerfilTable` copies these seven columns to the grid by position, so
                ' `Seleccionar`'s cell indexes follow this order: 0 tick, 1 window id, 2 detail id
                ' (empty for a window row), 5 `BD` flag, 6 modification flag.
                .Columns.Add("seleccion", Type.GetType("System.Int32"))
                .Columns.Add("ID_VENTANA", Type.GetType("System.String"))
                .Columns.Add("ID_VENTANADETALLES", Type.GetType("System.String"))
                .Columns.Add("VENTANA", Type.GetType("System.String"))
                .Columns.Add("NOMBRE", Type.GetType("System.String"))
                .Columns.Add("BD", Type.GetType("System.String"))
                .Columns.Add("MODIFICACION", Type.GetType("System.String"))
            End With
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassPerfiles", "CrearArticuloVentaPrecioTable")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassPerfiles", "CrearArticuloVentaPrecioTable")
        End Try
    End Sub

    ''' <summary>
    ''' Meant for cell clicks on a grid filled by `MostrarPerfilTable`; only clicks in the column
    ''' named `NombreColumna` (compared case-insensitively) act, and header clicks (row -1) are
    ''' ignored.
    ''' </summary>
    Public Sub Seleccionar(ByVal Datagrid As DataGridView, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs, ByVal NombreColumna As String)
        Dim Valor As DataGridViewCheckBoxCell
        Dim myRow As DataGridViewRow
        Try

            If e.RowIndex = -1 Then Exit Sub
            If Datagrid.Columns(e.ColumnIndex).Name.ToUpper = NombreColumna.ToUpper Then
                myRow = Datagrid.Rows(e.RowIndex)
                ' `DatagridCellDirty` should already have committed the edit, so the checkbox
                ' value read here is the state after the click.
                Valor = TryCast(myRow.Cells(NombreColumna), DataGridViewCheckBoxCell)
                If CBool(Valor.Value) = True Then
                    ' Columns 1 and 2 are read from `CurrentRow`, not `e.RowIndex`, so this relies
                    ' on the clicked row having become current.
                    If Datagrid(2, Datagrid.CurrentRow.Index).Value IsNot DBNull.Value Then
                        ' Ticking any row ticks and shades its window row. For example, ticking
                        ' detail 7/21 finds the row with window id 7 and an empty detail id and
                        ' ticks it. A non-numeric id in column 1 throws in `CDbl` and is only
                        ' logged.
                        Dim pp As Integer = CInt(Datagrid(1, Datagrid.CurrentRow.Index).Value)
                        For a As Integer = (Datagrid.Rows.Count - 1) To 0 Step -1
                            If CDbl(Datagrid.Rows(a).Cells(1).Value.ToString) = pp And CStr(Datagrid.Rows(a).Cells(2).Value.ToString) = "" Then
                                Datagrid.Rows(a).DefaultCellStyle.BackColor = Color.LightBlue
                                Datagrid.Rows(a).Cells(0).Value = True
                            End If
                        Next
                    End If
                Else
                    ' Unticking a window row (empty detail id) unticks every detail row of the
                    ' same window id. Those with `BD` = 1 also get column 6 set to 1, so their
                    ' change is recorded as a modification.
                    Datagrid.CurrentRow.DefaultCellStyle.BackColor = Color.White
                    If Datagrid(2, Datagrid.CurrentRow.Index).Value Is "" Then
                        Dim pp As Integer = CInt(Datagrid(1, Datagrid.CurrentRow.Index).Value)
                        For a As Integer = (Datagrid.Rows.Count - 1) To 0 Step -1
                            If CDbl(Datagrid.Rows(a).Cells(1).Value.ToString) = pp And Datagrid.Rows(a).Cells(2).Value.ToString <> "" Then
                                If CDbl(Datagrid.Rows(a).Cells(5).Value.ToString) = 1 Then Datagrid.Rows(a).Cells(6).Value = 1
                                Datagrid.Rows(a).Cells(0).Value = False
                            End If
                        Next
                    End If
                End If
                ' A clicked row whose `BD` flag is 1 is marked modified in column 6, whichever way
                ' it was toggled.
                If Datagrid(5, Datagrid.CurrentRow.Index).Value = 1 Then
                    Datagrid(6, Datagrid.CurrentRow.Index).Value = 1
                End If
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassPerfiles", "Seleccionar()")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassPerfiles", "Seleccionar()")
        End Try
    End Sub

    ''' <summary>
    ''' Commits a pending checkbox edit at once, so the cell value changes on the click itself
    ''' rather than when the cell loses focus.
    ''' </summary>
    Public Sub DatagridCellDirty(ByVal Datagrid As DataGridView)
        If Datagrid.IsCurrentCellDirty Then
            Datagrid.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the staging table from the catalog's active windows, then appends each window and
    ''' its details to the grid. The grid is appended to, not cleared.
    ''' </summary>
    Public Sub MostrarPerfilTable(ByVal DataGrid As DataGridView, ByVal IDCATALOGO As Integer)
        Dim myDataReader As MySql.Data.MySqlClient.MySqlDataReader
        VentanaPerfilBase.Rows.Clear()
        myDataReader = cnx.consulta(" select 0 as seleccion,id_ventana,nombre from ventana v " &
                                    "  where id_catalogo=" & IDCATALOGO & " and status=1;")
        If myDataReader.HasRows Then
            Do While myDataReader.Read = True
                ' Window rows go in as (tick 0, window id, empty detail id, window name, empty,
                ' `BD` 0, modification 0); the empty detail id is what `Seleccionar` uses to tell
                ' a window row from a detail row.
                VentanaPerfilBase.Rows.Add(myDataReader.GetValue(0), myDataReader.GetValue(1), "", myDataReader.GetValue(2), "", 0, 0)
            Loop
        End If : myDataReader.Close() : cnx.Desconectar()
        Dim i As Integer = 0
        For Each row As DataRow In VentanaPerfilBase.Rows
            DataGrid.Rows.Add(row(0), row(1), row(2), row(3), row(4), row(5), row(6))
            ' Making the new row current is how its style is reached through `CurrentRow`. `i`
            ' counts rows added here, so it matches grid indexes only when the grid started empty.
            ' Example: window A with two details gives row 0 blue, rows 1 and 2 yellow, and window
            ' B at row 3.
            DataGrid.CurrentCell = DataGrid.Item(0, i)
            DataGrid.CurrentRow.DefaultCellStyle.BackColor = Color.LightBlue
            i = i + 1
            ' One query per window. Its detail rows follow it directly in the grid, prefixed "-- "
            ' and shaded differently. They are read whole before they are added: a grid handler that
            ' logs an error closes this connection.
            For Each det As DataRow In cnx.DataTable("select 0 as seleccion,vd.id_ventana,vd.id_ventanadetalles,v.nombre as ventana,vd.nombre from ventanadetalles vd " &
                                           "  inner join ventana v on (v.id_ventana = vd.id_ventana) " &
                                           "where id_catalogo=" & IDCATALOGO & " and vd.id_ventana=" & row(1) & ";").Rows
                DataGrid.Rows.Add(det(0), det(1), det(2), "-- " & det(4), "", 0, 0)
                DataGrid.CurrentCell = DataGrid.Item(0, i)
                DataGrid.CurrentRow.DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                i = i + 1
            Next
        Next
    End Sub
    ''' <summary>
    ''' Inserts a new profile from `sPerfil` and `sDetalles` (`Nothing` becomes empty, and quotes
    ''' are escaped by `EscapeString`) and `iID_TIPOUSUARIO`, with status 1. It returns what
    ''' `manipuladorDatos` gives for the `True` flag, or 0 after logging an exception.
    ''' </summary>
    Public Function AltaPerfilBase() As Integer
        Try
            Return cnx.manipuladorDatos("insert into perfil set  perfil = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(sPerfil, "")) & "' , detalles  = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(sDetalles, "")) & "',  id_tipousuario = " & iID_TIPOUSUARIO & ",  fechaalta=now(), status = 1;", True)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassPerfiles", "AltaPerfilBase")
            Return 0
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassPerfiles", "AltaPerfilBase")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Inserts one permission row. An empty `IDVentanaDetalle` leaves the column out, giving a
    ''' window-level row; the window-level queries below select rows with `id_ventanadetalle` null.
    ''' Example: (3, 7, 1, "21") builds `id_perfil = 3 , id_ventana = 7 , id_ventanadetalle=21,
    ''' status = 1`. Passing `Nothing` fails on `.Length` and is only logged.
    ''' </summary>
    Public Sub AltaPermisos(ByVal IDPerfil As Integer, ByVal IDVentana As Integer, ByVal Status As Integer, Optional ByVal IDVentanaDetalle As String = "")
        Dim strvd As String = ""
        Try
            If IDVentanaDetalle.Length > 0 Then strvd = " id_ventanadetalle=" & IDVentanaDetalle & ", "
            cnx.manipuladorDatos("insert into perfildetalle set  id_perfil = " & IDPerfil & " ,  id_ventana = " & IDVentana & " ," & strvd & " status = " & Status & " ;", False)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassPerfiles", "AltaPermisos")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassPerfiles", "AltaPermisos")
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the profile `iIDPerfil` with the current field values and forces status back to
    ''' 1; all four fields must be set first.
    ''' </summary>
    Public Sub ModificacionPerfilBase()
        Try
            cnx.manipuladorDatos("update perfil set  perfil = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(sPerfil, "")) & "' , actualizacion=now(), detalles  = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(sDetalles, "")) & "',  id_tipousuario =" & iID_TIPOUSUARIO & ",  " &
                                  "status = 1 where id_perfil = " & iIDPerfil & "; ;", False)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassPerfiles", "AltaPerfilBase")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassPerfiles", "AltaPerfilBase")
        End Try
    End Sub
    ''' <summary>
    ''' Updates the status of an existing permission row only; when no row matches, nothing is
    ''' inserted, and `AltaPermisos` is what creates rows.
    ''' </summary>
    Public Sub ModificarPermisos(ByVal IDPerfil As Integer, ByVal IDVentana As Integer, ByVal Status As Integer, Optional ByVal IDVentanaDetalle As String = "")
        Dim strVD As String = ""
        Try
            ' The detail filter decides which row is hit. "21" updates only the row for detail 21;
            ' an empty string adds `id_ventanadetalle is null`, so only the window-level row
            ' changes and its detail rows keep their status.
            If IDVentanaDetalle.Length > 0 Then strVD = "  and id_ventanadetalle=" & IDVentanaDetalle & " " Else strVD = " and id_ventanadetalle is null "
            cnx.manipuladorDatos("update perfildetalle set  status = " & Status & " ,  actualizacion = now() where  id_perfil = " & IDPerfil & " and  id_ventana = " & IDVentana & " " & strVD & ";", False)
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, "ClassPerfiles", "AltaPermisos")
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassPerfiles", "AltaPermisos")
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the profile of the user at the current branch; an empty result leaves the menu
    ''' untouched.
    ''' </summary>
    Public Sub ValidaPermisos(ByVal MenuStrip As MenuStrip)
        Dim Formulario As String
        Dim Estatus As Integer
        Dim IDPerfil As String
        IDPerfil = cnx.DevolverCAMPO("classperfil", "select p.id_perfil from usuario u inner  join perfil p on  (p.id_perfil = u.id_perfil) where u.id_usuario=" & IDUsuario & " and u.id_SUCURSAL = " & IDUsuarioSucursal & ";")
        If IDPerfil.Length > 0 Then
            Dim myDataReader As MySql.Data.MySqlClient.MySqlDataReader
            ' First pass: window-level rows of the profile in administrative catalogs apply their
            ' stored status to menu items named "t" plus the form name.
            myDataReader = cnx.consulta(" select /*v.nombre*/ v.formname,pd.status from perfildetalle pd " &
                                         " inner join ventana v on (v.id_ventana = pd.id_ventana) " &
                                         " inner join catalogos cat on (cat.id_catalogos=v.id_catalogo ) " &
                                         " where id_perfil=" & IDPerfil & " and id_ventanadetalle is null and cat.administrativo=1")
            If myDataReader.HasRows Then
                Do While myDataReader.Read = True
                    Formulario = myDataReader.GetValue(0)
                    Estatus = myDataReader.GetValue(1)
                    cambiarPermisos(MenuStrip, Formulario, True, Estatus)
                Loop
            End If : myDataReader.Close() : cnx.Desconectar()
            ' Second pass: active windows with no window-level row for this profile get status 0,
            ' so their menu items are disabled. This pass is not limited to administrative
            ' catalogs.
            myDataReader = cnx.consulta(" select v.formname,0 as status from  ventana v " &
                                        " where v.id_ventana not in " &
                                        " (select  pd.id_ventana from perfildetalle pd  inner join ventana v on (v.id_ventana = pd.id_ventana) " &
                                        "  /*inner join catalogos cat on (cat.id_catalogos=v.id_catalogo )*/ " &
                                        " where id_perfil=" & IDPerfil & " and id_ventanadetalle is null /*and cat.administrativo=1*/) and status=1;")
            If myDataReader.HasRows Then
                Do While myDataReader.Read = True
                    Formulario = myDataReader.GetValue(0)
                    Estatus = myDataReader.GetValue(1)
                    cambiarPermisos(MenuStrip, Formulario, True, Estatus)
                Loop
            End If : myDataReader.Close() : cnx.Desconectar()
        End If
    End Sub
    ''' <summary>
    ''' Enables items named "t" &amp; `Forma` when `Entrar` is 1 and disables them for any other
    ''' value. Every matching item at any depth is changed, not just the first.
    ''' </summary>
    Public Sub cambiarPermisos(ByVal Menu As MenuStrip, ByVal Forma As String, ByVal Activa As Boolean, ByVal Entrar As Integer)
        For Each mnuOption As ToolStripMenuItem In Menu.Items
            If mnuOption.Name = "t" & Forma Then
                If Entrar = 1 Then mnuOption.Enabled = True Else mnuOption.Enabled = False
            End If
            If mnuOption.DropDownItems.Count > 0 Then CambiarOpcionesMenu(mnuOption.DropDownItems, "t" & Forma, Activa, Entrar)
        Next mnuOption
    End Sub
    ''' <summary>
    ''' The exact-type test skips separators and other non-menu items, and recursion follows each
    ''' submenu to any depth.
    ''' </summary>
    Private Sub CambiarOpcionesMenu(ByVal colOpcionesMenu As ToolStripItemCollection, ByVal nombre As String, ByVal Activa As Boolean, ByVal Entrar As Integer)
        For Each mnuOption As ToolStripItem In colOpcionesMenu
            If mnuOption.GetType Is GetType(ToolStripMenuItem) Then
                If mnuOption.Name = nombre Then
                    If Entrar = 1 Then CType(mnuOption, ToolStripMenuItem).Enabled = True Else CType(mnuOption, ToolStripMenuItem).Enabled = False
                End If
                If CType(mnuOption, ToolStripMenuItem).DropDownItems.Count > 0 Then CambiarOpcionesMenu(CType(mnuOption, ToolStripMenuItem).DropDownItems, nombre, Activa, Entrar)
            End If
        Next mnuOption
    End Sub
    ''' <summary>
    ''' Disables each top-level entry of the main menu whose own name contains "tForm", or that has
    ''' a direct drop-down item whose name does.
    ''' </summary>
    Public Sub BloquearMenu()
        For Each mnuOption As ToolStripMenuItem In FormPrincipal.MenuPrincipal.Items
            If InStr(mnuOption.Name, "tForm") > 0 Then mnuOption.Enabled = False
            For Each mnuOption2 As ToolStripItem In mnuOption.DropDownItems
                If InStr(mnuOption2.Name, "tForm") > 0 Then mnuOption.Enabled = False
            Next
        Next
    End Sub
    ''' <summary>
    ''' Runs when a form opens. A form whose name is not a window of an administrative catalog is
    ''' left unrestricted.
    ''' </summary>
    Public Sub PermisosVentana(ByVal Contenedor As Form)
        Dim IDVentana As String
        Dim myDataReader As MySql.Data.MySqlClient.MySqlDataReader
        ' Both values default to 0, so a user with no window-level row for this window falls into
        ' the 0/0 branch below and the form is closed.
        Dim Status As String = 0
        Dim StatusPrincipal As String = 0
        IDVentana = cnx.DevolverCAMPO("classperfiles", "select v.id_ventana  from ventana v inner join catalogos cat on (cat.id_catalogos = v.id_catalogo) where formname='" & Contenedor.Name & "' and cat.administrativo=1;")
        If IDVentana.Length > 0 Then
            myDataReader = cnx.consulta(" select pd.status,principal from perfildetalle pd  " &
                                        " inner join ventana v on (pd.id_ventana=v.id_ventana) " &
                                        " inner join perfil p on (p.id_perfil = pd.id_perfil) " &
                                        " inner join usuario u on (u.id_perfil = p.id_perfil) " &
                                        " where u.id_usuario=" & IDUsuario & " and u.id_sucursal=" & IDUsuarioSucursal & "  and v.id_ventana=" & IDVentana & " and id_ventanadetalle is null ;")
            If myDataReader.HasRows Then
                myDataReader.Read()
                Status = myDataReader.GetValue(0)
                StatusPrincipal = myDataReader.GetValue(1)
            End If
            myDataReader.Close()
            cnx.Desconectar()
            ' Cases: `principal` 1 applies detail permissions whatever the status; `principal` 0
            ' with status 1 applies them too; 0/0 shows the message and closes the form. Other
            ' values change nothing. The string values are converted implicitly for these
            ' comparisons.
            If StatusPrincipal = 0 And Status = 1 Then
                ConsultaPermisosVentana(Contenedor, IDVentana, Status, StatusPrincipal)
            ElseIf StatusPrincipal = 1 Then
                ConsultaPermisosVentana(Contenedor, IDVentana, Status, StatusPrincipal)
            ElseIf StatusPrincipal = 0 And Status = 0 Then
                funciones.Mensaje("No tiene permiso para acceder a esta ventana", 1)
                Contenedor.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies detail permissions in two passes; both use only `Contenedor` and `IDVentana`.
    ''' </summary>
    Private Sub ConsultaPermisosVentana(ByVal Contenedor As Form, ByVal IDVentana As String, ByVal Status As String, ByVal Principal As String)
        Dim myDataReader As MySql.Data.MySqlClient.MySqlDataReader
        ' First pass: each detail row the user's profile holds for this window sets its named
        ' control to the stored status. Rows without an object name are skipped.
        myDataReader = cnx.consulta("select v.nombreobjeto,pd.status from perfildetalle pd  " &
                                    " inner join ventanadetalles v on (pd.id_ventanadetalle = v.id_ventanadetalles)  " &
                                    " inner join perfil p on (p.id_perfil = pd.id_perfil) " &
                                    " inner join usuario u on (u.id_perfil = p.id_perfil) " &
                                    " where u.id_usuario = " & IDUsuario & " " &
                                    " and u.id_sucursal = " & IDUsuarioSucursal & " " &
                                    " and v.id_ventana=" & IDVentana & ";")
        If myDataReader.HasRows Then
            Do While myDataReader.Read = True
                If CObj(myDataReader.GetValue(0)) IsNot DBNull.Value Then
                    RecorrerForm(Contenedor, CStr(myDataReader.GetValue(0)), CInt(myDataReader.GetValue(1)))
                End If
            Loop
            myDataReader.Close()
            cnx.Desconectar()
        Else
            myDataReader.Close()
            cnx.Desconectar()
        End If
        ' Second pass: details of this window with no permission row at all are set to status 0.
        ' The left join is not limited to the user's profile, so a detail that has a row for any
        ' profile is left out here.
        myDataReader = cnx.consulta("select v.nombreobjeto from ventanadetalles v  " &
                                    " left join perfildetalle pd on (v.id_ventanadetalles = pd.id_ventanadetalle) " &
                                    " where v.id_ventana=" & IDVentana & " and id_perfildetalle is null")
        If myDataReader.HasRows Then
            Do While myDataReader.Read = True
                If CObj(myDataReader.GetValue(0)) IsNot DBNull.Value Then
                    RecorrerForm(Contenedor, CStr(myDataReader.GetValue(0)), 0)
                End If
            Loop
            myDataReader.Close()
            cnx.Desconectar()
        Else
            myDataReader.Close()
            cnx.Desconectar()
        End If
    End Sub
    ''' <summary>
    ''' Walks `Contenedor` recursively by type: `Form`, `GroupBox`, `Panel` (which also catches
    ''' derived panels such as `TabPage`), the pages of a `TabControl`, and `ToolStrip` items.
    ''' Controls inside other container types are not reached. Members are called late-bound on
    ''' `Object`.
    ''' </summary>
    Private Sub RecorrerForm(ByVal Contenedor As Object, ByVal Nombre As String, ByVal Status As Integer)
        If TypeOf Contenedor Is System.Windows.Forms.Form Then
            For Each Control As Object In CType(Contenedor, System.Windows.Forms.Form).Controls
                ' A matching button or checkbox gets `Enabled` from the integer status: 0 disables
                ' it and 1 enables it. `RadioButton` is matched only directly on the form.
                If TypeOf Control Is ToolStripButton Or TypeOf Control Is Button Or TypeOf Control Is CheckBox Or TypeOf Control Is RadioButton Then
                    If Control.name = Nombre Then
                        Control.enabled() = Status
                    End If
                Else
                    If TypeOf Control Is GroupBox Then
                        RecorrerForm(Control, Nombre, Status)
                    Else
                        If TypeOf Control Is Panel Then
                            ' A panel named `Nombre` is hidden only when the status is 0; with
                            ' status 1 it is searched like any other panel. Nothing here sets
                            ' `Visible` back to `True`.
                            If Control.name = Nombre And Status = 0 Then
                                Control.visible() = False
                            Else
                                RecorrerForm(Control, Nombre, Status)
                            End If
                        Else
                            If TypeOf Control Is TabControl Then
                                RecorrerForm(Control, Nombre, Status)
                            Else
                                If TypeOf Control Is ToolStrip Then
                                    RecorrerForm(Control, Nombre, Status)
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Else
            If TypeOf Contenedor Is System.Windows.Forms.GroupBox Then
                For Each Control As Object In CType(Contenedor, System.Windows.Forms.GroupBox).Controls
                    If TypeOf Control Is ToolStripButton Or TypeOf Control Is Button Or TypeOf Control Is CheckBox Then
                        If Control.name = Nombre Then
                            Control.enabled() = Status
                        End If
                    Else
                        If TypeOf Control Is GroupBox Then
                            RecorrerForm(Control, Nombre, Status)
                        Else
                            If TypeOf Control Is Panel Then
                                If Control.name = Nombre And Status = 0 Then
                                    Control.visible() = False
                                Else
                                    RecorrerForm(Control, Nombre, Status)
                                End If
                            Else
                                If TypeOf Control Is TabControl Then
                                    RecorrerForm(Control, Nombre, Status)
                                Else
                                    If TypeOf Control Is ToolStrip Then
                                        RecorrerForm(Control, Nombre, Status)
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            Else
                If TypeOf Contenedor Is System.Windows.Forms.Panel Then
                    For Each Control As Object In CType(Contenedor, System.Windows.Forms.Panel).Controls
                        If TypeOf Control Is ToolStripButton Or TypeOf Control Is Button Or TypeOf Control Is CheckBox Then
                            If Control.name = Nombre Then
                                Control.enabled() = Status
                            End If
                        Else
                            If TypeOf Control Is GroupBox Then
                                RecorrerForm(Control, Nombre, Status)
                            Else
                                If TypeOf Control Is Panel Then
                                    If Control.name = Nombre And Status = 0 Then
                                        Control.visible() = False
                                    Else
                                        RecorrerForm(Control, Nombre, Status)
                                    End If
                                Else
                                    If TypeOf Control Is TabControl Then
                                        RecorrerForm(Control, Nombre, Status)
                                    Else
                                        If TypeOf Control Is ToolStrip Then
                                            RecorrerForm(Control, Nombre, Status)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Next
                Else
                    If TypeOf Contenedor Is System.Windows.Forms.TabControl Then
                        ' A `TabControl`'s controls are its pages, so each page is walked for the
                        ' name.
                        For Each Control As Object In CType(Contenedor, System.Windows.Forms.TabControl).TabPages
                            If TypeOf Control Is TabPage Then
                                RecorrerForm(Control, Nombre, Status)
                            End If
                        Next
                    Else
                        If TypeOf Contenedor Is System.Windows.Forms.ToolStrip Then
                            ' On a `ToolStrip` only `ToolStripButton` items can match by name;
                            ' other item types are neither matched nor searched.
                            For Each Control As Object In CType(Contenedor, System.Windows.Forms.ToolStrip).Items
                                If TypeOf Control Is ToolStripButton Or TypeOf Control Is Button Or TypeOf Control Is CheckBox Then
                                    If Control.name = Nombre Then
                                        Control.enabled() = Status
                                    End If
                                Else
                                    If TypeOf Control Is GroupBox Then
                                        RecorrerForm(Control, Nombre, Status)
                                    Else
                                        If TypeOf Control Is Panel Then
                                            If Control.name = Nombre And Status = 0 Then
                                                Control.visible() = False
                                            Else
                                                RecorrerForm(Control, Nombre, Status)
                                            End If
                                        Else
                                            If TypeOf Control Is TabControl Then
                                                RecorrerForm(Control, Nombre, Status)
                                            Else
                                                If TypeOf Control Is ToolStrip Then
                                                    RecorrerForm(Control, Nombre, Status)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        Else
                            If TypeOf Contenedor Is System.Windows.Forms.TabPage Then
                                For Each Control As Object In CType(Contenedor, System.Windows.Forms.TabPage).Controls
                                    If TypeOf Control Is ToolStripButton Or TypeOf Control Is Button Or TypeOf Control Is CheckBox Then
                                        If Control.name = Nombre Then
                                            Control.enabled() = Status
                                        End If
                                    Else
                                        If TypeOf Control Is GroupBox Then
                                            RecorrerForm(Control, Nombre, Status)
                                        Else
                                            If TypeOf Control Is Panel Then
                                                If Control.name = Nombre And Status = 0 Then
                                                    Control.visible() = False
                                                Else
                                                    RecorrerForm(Control, Nombre, Status)
                                                End If
                                            Else
                                                If TypeOf Control Is TabControl Then
                                                    RecorrerForm(Control, Nombre, Status)
                                                Else
                                                    If TypeOf Control Is ToolStrip Then
                                                        RecorrerForm(Control, Nombre, Status)
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
End Class
