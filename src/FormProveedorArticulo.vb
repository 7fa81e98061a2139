Imports MySql.Data.MySqlClient

''' <summary>
''' Keeps the links between providers and articles. The user picks a provider in txtPrincipal, which
''' loads its active articles into DataGridProveedorArticulo. New articles, with their purchase
''' units, pieces and range, are added to that grid. Rows are marked for removal there, and all
''' changes are written to articuloproveedor and compraunidad only when the save runs. Grid column
''' positions and names are shared by AgregarGrid, MostrarConsultaGrid, Agregar and eliminarGrid, so
''' they must stay in the same order.
''' </summary>
Public Class FormProveedorArticulo
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim compra As New ClassCompra
    ''' <summary>
    ''' Set by the caller before the form is shown. A non-empty NombreProveedor makes the Shown
    ''' handler preload this provider and article pair and lock both selections.
    ''' </summary>
    Public IDproveedor, IDArticulo As Integer
    Public NombreProveedor, NombreArticulo As String
    ''' <summary>
    ''' While busqueda is True, the next TextChanged on either search box skips its query. Each
    ''' TextChanged sets it back to False, so one flag set before a programmatic text assignment
    ''' suppresses exactly one search. BusquedaPedido keeps the provider radio from clearing the
    ''' form, and makes FormClosing pass UltimoID to FormPedidos.
    ''' </summary>
    Public busqueda, BusquedaPedido As Boolean

    ''' <summary>
    ''' Holds the return value of the most recent compraunidad insert in Agregar. It stays 0 when no
    ''' insert has run.
    ''' </summary>
    Dim UltimoID As Integer

#Region "Declaraciones para busqueda"

    ''' <summary>
    ''' mClassArticulo drives the dropdown under txtPrincipal, which lists providers or articles
    ''' depending on the radio buttons. mClassProveedor drives the one under txtSecundario, which
    ''' lists articles.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    Private WithEvents mClassProveedor As BusquedaGrid


#End Region

#Region "Carga del formulario"
    ''' <summary>
    ''' Empty names and False flags are the defaults for a stand-alone opening: Shown then preloads
    ''' nothing, and every keystroke searches.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        NombreProveedor = ""
        NombreArticulo = ""
        busqueda = False
        BusquedaPedido = False
    End Sub
    Private Sub FormProveedorArticulo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each active image row overwrites imglogo, so with several rows the last one wins. With
        ' no rows, imglogo keeps whatever it held before.
        For Each dr As Object In dt.Rows
            imglogo = funciones.Bytes_Imagen(dr(0))
        Next
        PictureBox2.Image = imglogo

        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtPrincipal, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 25

        End With
        mClassProveedor = New BusquedaGrid
        With mClassProveedor
            ' ColumnaExt 2 lines up with the third column (unidad) returned by the article queries
            ' typed into txtSecundario.
            .Iniciar(txtSecundario, DataGridBusquedaProveedor)
            .AltoLista = 300
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 26
            .ColumnaExt = 2
        End With


    End Sub

    Private Sub btnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscar.Click
        BusquedaPrincipal()
    End Sub
    Private Sub BusquedaPrincipal()
        ' Always lists providers, whatever radio button is selected. The chosen id goes to lblID
        ' and the name to txtPrincipal, taken from columns 0 and 1 of the query.
        ClassBusquedas.MuestraProveedor(cnx.DataTable(" select id_proveedor, nombre from proveedor where status = 1;"), lblID, txtPrincipal, 0, 1, Me, 5)
        ' The article search box stays disabled until a provider is chosen, because the article
        ' queries exclude articles already linked to the provider in lblID.
        txtSecundario.Enabled = True
        ' Reloads the grid with the provider's saved links. It depends on lblID having just been
        ' filled.
        MostrarConsultaGrid()
    End Sub

    ''' <summary>
    ''' Opens the article picker for the current provider and then loads that article's units and
    ''' range.
    ''' </summary>
    Private Sub BusquedaPrincipalSecundaria()

        Dim wenvio As String = ""
        Try
            ' With a provider id of 7, the filter becomes "and a.id_articulo not in (select
            ' id_articulo from articuloproveedor where id_proveedor='7' and status=1)". Articles
            ' that are already active for that provider are hidden. Without a provider, all active
            ' articles are listed.
            If Trim(lblID.Text).Length > 0 Then
                wenvio = " and a.id_articulo not in (select id_articulo from articuloproveedor where id_proveedor='" & Trim(lblID.Text) & "' and status=1);"
            End If


            ClassBusquedas.MuestraArticulo(cnx.DataTable("select id_articulo, nombre, unidad from articulo a inner join unidad u on (u.id_unidad = a.id_unidad) where a.status = 1 " & wenvio & "; "), lblIDSecundario, txtSecundario, 0, 1, Me, 5, txtUnidadRango, 2)
            ' Runs after the picker so that lblIDSecundario already holds the chosen article.
            BuscarUnidadesRangos()

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "BusquedaPrincipalSecundaria")
        End Try
    End Sub

    Private Sub btnBuscarProvArt_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscarProvArt.Click
        BusquedaPrincipalSecundaria()
    End Sub

#End Region

    Private Sub FormProveedorArticulo_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        ' Selecting the provider radio fires its CheckedChanged handler, which clears the form
        ' unless BusquedaPedido is set.
        RadioProveedor.Checked = True
        txtPrincipal.Focus()

        ' Preloading happens only when the caller supplied a provider name.
        If NombreProveedor.Length > 0 Then
            ' The id is written before the text so that any handler reacting to the text already
            ' sees the matching id.
            lblID.Text = IDproveedor
            ' Set so that assigning txtPrincipal.Text does not start a search. TextChanged then
            ' resets the flag.
            busqueda = True
            txtPrincipal.Text = NombreProveedor

            lblIDSecundario.Text = IDArticulo
            ' Set again because the txtPrincipal TextChanged handler has just reset it to False.
            busqueda = True
            txtSecundario.Text = NombreArticulo
            ' Loads the units, pieces and range stored for this pair so that only the quantity
            ' needs to be entered.
            BuscarUnidadesRangos()
            txtCantidad.Focus()

            ' The provider, the article and the way to clear the form are disabled, so in this
            ' mode the user can only fill in quantities for the given pair.
            txtPrincipal.Enabled = False
            btnBuscar.Enabled = False
            txtSecundario.Enabled = False
            btnBuscarProvArt.Enabled = False
            RadioArticulo.Enabled = False
            btnNuevo.Enabled = False

        End If
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        limpiar()
    End Sub

    ''' <summary>
    ''' Returns the form to its starting state: no provider, txtSecundario disabled, article section
    ''' empty. Unsaved grid rows are discarded.
    ''' </summary>
    Sub limpiar()
        txtPrincipal.Text = ""
        lblID.Text = ""
        txtSecundario.Enabled = False
        limpiarSecundario()
        DataGridProveedorArticulo.Rows.Clear()
        txtPrincipal.Focus()
        ' Unbinds the provider types combo, which BuscarUnidadesRangos fills for one provider
        ' only.
        ComboTipoArticuloProveedor.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Resets only the article section, so the chosen provider and the grid survive between added
    ''' rows.
    ''' </summary>
    Private Sub limpiarSecundario()
        funciones.RecorrerControles(GroupArticulo, False)
        lblIDSecundario.Text = ""
        ' Disables the quantity, pieces and range boxes until BuscarUnidadesRangos enables them
        ' for a new article.
        Desbloquear(False)
        txtSecundario.Focus()
        comboUnidad.DataSource = Nothing
        ComboUnidadPieza.DataSource = Nothing
        ' Empties compra's unit tables so the next article starts without the previous article's
        ' units.
        compra.UnidadPiezasTable.Rows.Clear()
        compra.UnidadTable.Rows.Clear()
    End Sub

#Region "Autocomplete"
    Private Sub txtPrincipal_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPrincipal.TextChanged
        Dim wenvio As String
        Try
            ' A programmatic text change with busqueda set skips the query.
            If Not busqueda Then
                With mClassArticulo
                    If txtPrincipal.Text.Length > 0 Then
                        If RadioArticulo.Checked Then
                            ' Typing "tor" produces "... and nombre like '%tor%'". The text is
                            ' passed through MySqlHelper.EscapeString so that quotes in a name do
                            ' not end the literal.
                            wenvio = "select id_articulo, nombre from articulo where status = 1 " & _
                                   "/*and id_articulo > 1*/  and nombre like '%" & MySqlHelper.EscapeString(txtPrincipal.Text) & "%';"
                        Else
                            wenvio = "select id_proveedor, nombre from proveedor where status = 1 " & _
                                    " /*and id_proveedor > 1*/" & _
                                    " and nombre like '%" & MySqlHelper.EscapeString(txtPrincipal.Text) & "%';"
                        End If
                        .LlenarGrid(cnx.DataTable(wenvio))
                        .showList()
                    Else
                        ' Erasing the box clears the whole form, grid included.
                        limpiar()
                    End If
                End With
            End If
            ' Reached on every call that does not throw, so the suppression lasts for one change
            ' only.
            busqueda = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtPrincipal_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtPrincipal_TextChanged")
        End Try
    End Sub
    Private Sub txtSecundario_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSecundario.TextChanged
        Dim wenvio As String
        Dim wenvioart As String = ""

        Try
            ' The same exclusion as in BusquedaPrincipalSecundaria: articles already active for
            ' the current provider are not offered.
            If Trim(lblID.Text).Length > 0 Then
                wenvioart = " and a.id_articulo not in (select id_articulo from articuloproveedor where id_proveedor='" & Trim(lblID.Text) & "' and status=1);"
            End If

            If Not busqueda Then

                With mClassProveedor
                    If txtSecundario.Text.Length > 0 Then
                        wenvio = "select id_articulo, nombre,unidad from articulo a inner join unidad u on (a.id_unidad=u.id_unidad) where a.status = 1 " & _
                                " and nombre like '%" & MySqlHelper.EscapeString(txtSecundario.Text) & "%' " & wenvioart & ";"
                        .LlenarGrid(cnx.DataTable(wenvio))
                        .showList()
                    Else
                        ' Erasing the article text resets only the article section.
                        limpiarSecundario()
                    End If

                End With

            End If
            busqueda = False
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtSecundario_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtSecundario_TextChanged")
        End Try
    End Sub

    Private Sub RadioProveedor_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioProveedor.CheckedChanged
        If RadioProveedor.Checked Then
            lblExtra.Text = "Articulo"

            ' When opened from the orders flow, switching to the provider radio keeps the
            ' preloaded values instead of clearing them.
            If Not BusquedaPedido Then
                limpiar()
            End If

        End If
    End Sub
    Private Sub RadioArticulo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioArticulo.CheckedChanged
        If RadioArticulo.Checked Then
            lblExtra.Text = "Proveedor"
            ' Switching to the article radio always clears, since txtPrincipal then searches
            ' articles rather than providers.
            limpiar()
        End If
    End Sub

    Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
        Try
            ' Hands keystrokes typed in the dropdown grid to funciones.MostrarGridenTxT together
            ' with txtPrincipal.
            funciones.MostrarGridenTxT(txtPrincipal, e)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
        End Try

    End Sub

    Private Sub DataGridBusquedaProveedor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaProveedor.KeyPress
        funciones.MostrarGridenTxT(txtSecundario, e)
    End Sub

    Private Sub btnAgregar_Click(sender As System.Object, e As System.EventArgs) Handles btnAgregar.Click
        AgregarGrid()
    End Sub

    ''' <summary>
    ''' A range is the only required value. An empty quantity or pieces box counts as 1 in Total,
    ''' but the grid still stores the box's raw text.
    ''' </summary>
    Private Sub AgregarGrid()
        If txtRango.Text.Length > 0 Then

            Dim Cantidad, Piezas, Rango, Total As Decimal

            If txtCantidad.Text.Length > 0 Then
                ' The implicit text-to-Decimal conversion follows the current culture's number
                ' format.
                Cantidad = txtCantidad.Text
            Else
                Cantidad = 1
            End If
            If txtPiezas.Text.Length > 0 Then
                Piezas = txtPiezas.Text
            Else
                Piezas = 1
            End If
            If txtRango.Text.Length > 0 Then
                Rango = txtRango.Text
            Else
                Rango = 1
            End If


            ' For example, quantity 2, pieces 12 and range 3 give 72. With only a range of 5, the
            ' total is 1 × 1 × 5 = 5.
            Total = Cantidad * Piezas * Rango

            'buscar si ya tiene chechprincipal
            If cnx.devolverRegistro(Me.Name, "select * from articuloproveedor where id_articulo=" & lblIDSecundario.Text & " and status = 1 and principal = 1;") And CheckPrincipal.Checked Then
                funciones.Mensaje("Este articulo ya tiene una presentación principal, desea modificarla por esta presentación.", 1)
            Else
                ' Duplicates are detected by article id only. The grid shows a single provider, so
                ' this blocks the same pair twice.
                If Not funciones.BuscarTextoGrid(lblIDSecundario.Text, "ID_ARTICULO", DataGridProveedorArticulo) Then
                    ' Values are in column order: provider id, article id, name, BD=0 (not yet in
                    ' the database), ELIMINADO=0, then quantity, units, pieces, range, total and
                    ' provider type. MostrarConsultaGrid fills the same positions, and Agregar
                    ' reads them by column name.
                    DataGridProveedorArticulo.Rows.Add(lblID.Text, lblIDSecundario.Text, txtSecundario.Text, 0, 0, txtCantidad.Text, comboUnidad.Text, comboUnidad.SelectedValue, txtPiezas.Text, ComboUnidadPieza.SelectedValue, ComboUnidadPieza.Text, txtRango.Text, Total, ComboTipoArticuloProveedor.SelectedValue, ComboTipoArticuloProveedor.Text)
                    limpiarSecundario()
                Else
                    funciones.Mensaje("El articulo ya existe en la lista.", 1)
                End If
            End If

        Else
            funciones.Mensaje("Favor de poner un rango.", 1)
            txtRango.Focus()
        End If

    End Sub
#End Region

#Region "Agregar Grid"

    Private Sub Agregar()
        ' Each w variable holds an optional "COLUMN = value, " fragment. Because each one ends
        ' with a comma, any subset can be placed before the fixed "actualizacion"/"fechaalta" and
        ' status assignments.
        Dim wid_unidad, wpiezas, wid_unidadpiezas, wrango, wproveedorartenvio As String
        wid_unidad = ""
        wpiezas = ""
        wid_unidadpiezas = ""
        wrango = ""
        wproveedorartenvio = ""
        Try
            If DataGridProveedorArticulo.RowCount > 0 Then
                ' Nothing is written unless the user confirms. Rows are then processed one at a
                ' time.
                If funciones.MensajeRespuesta("¿Desea guardar los cambios?") = vbOK Then

                    For Each row As DataGridViewRow In DataGridProveedorArticulo.Rows
                        ' The ID_PROVEEDORARTICULO cell holds a provider-type id, from the combo
                        ' or from the query. It is written to ID_PROVEEDORTIPOARTICULO only when
                        ' present, so an empty cell leaves the stored type unchanged on update.
                        If Not row.Cells("ID_PROVEEDORARTICULO").Value Is Nothing And Not row.Cells("ID_PROVEEDORARTICULO").Value Is "" Then
                            wproveedorartenvio = " ID_PROVEEDORTIPOARTICULO = " & row.Cells("ID_PROVEEDORARTICULO").Value & ",  "
                        Else
                            wproveedorartenvio = ""
                        End If
                        ' BD=0 marks rows added in this session. Saved rows that are not marked
                        ' for removal fall through both branches and are not written.
                        If row.Cells("BD").Value = 0 Then
                            ' Cleared for each row so that one row's unit values never leak into
                            ' the next row's statement.
                            wid_unidad = ""
                            wpiezas = ""
                            wid_unidadpiezas = ""
                            wrango = ""
                            If Not row.Cells("ID_UNIDAD").Value Is Nothing And Not row.Cells("ID_UNIDAD").Value Is "" Then
                                wid_unidad = " ID_UNIDAD = " & row.Cells("ID_UNIDAD").Value & ", "
                            End If
                            If Not row.Cells("PIEZAS").Value Is Nothing And Not row.Cells("PIEZAS").Value Is "" Then
                                wpiezas = " PIEZAS = " & row.Cells("PIEZAS").Value & ", "
                            End If
                            If Not row.Cells("ID_UNIDADPIEZAS").Value Is Nothing And Not row.Cells("ID_UNIDADPIEZAS").Value Is "" Then
                                wid_unidadpiezas = " ID_UNIDADPIEZAS = " & row.Cells("ID_UNIDADPIEZAS").Value & ", "
                            End If
                            If Not row.Cells("RANGO").Value Is Nothing And Not row.Cells("RANGO").Value Is "" Then
                                wrango = " RANGO = " & row.Cells("RANGO").Value & ",  "
                            End If

                            ' The lookup ignores status, so a pair that was once removed (status
                            ' 0) is updated and reactivated instead of being inserted a second
                            ' time.
                            If cnx.devolverRegistro(Me.Name, "select id_articulo from articuloproveedor where id_articulo='" & Trim(row.Cells("id_articulo").Value) & "' and id_proveedor='" & Trim(row.Cells("id_proveedor").Value) & "';") Then
                                cnx.manipuladorDatos(" update articuloproveedor set " & _
                                                         wproveedorartenvio & _
                                                         " actualizacion = now(), " & _
                                                         " status = 1 " & _
                                                         " where id_articulo = " & row.Cells("id_articulo").Value & _
                                                         " and id_proveedor = " & row.Cells("id_proveedor").Value & ";", False)
                                ' The matching compraunidad row is located by provider and article
                                ' only. The insert further down also sets id_sucursal.
                                cnx.manipuladorDatos(" update compraunidad set " & _
                                                         wid_unidad & _
                                                         wpiezas & _
                                                         wid_unidadpiezas & _
                                                         wrango & _
                                                         " actualizacion = now(), " & _
                                                         " status = 1 " & _
                                                         " where id_proveedor = " & row.Cells("id_proveedor").Value & _
                                                         " and id_articulo = " & row.Cells("id_articulo").Value & ";", False)
                            Else

                                ' A new link gets fechaalta instead of actualizacion and starts
                                ' active.
                                cnx.manipuladorDatos(" insert into articuloproveedor set " & _
                                                            " id_articulo = " & row.Cells("id_articulo").Value & ", " & _
                                                            " id_proveedor = " & row.Cells("id_proveedor").Value & " ," & _
                                                            wproveedorartenvio & _
                                                            " fechaalta = now(), " & _
                                                            " status = 1 " & ";", True)

                                ' The return value of this call is kept in UltimoID for the orders
                                ' form on close.
                                UltimoID = cnx.manipuladorDatos(" insert into compraunidad set " & _
                                                            " id_sucursal = " & IDSucursal & ", " & _
                                                            " id_articulo = " & row.Cells("id_articulo").Value & ", " & _
                                                                wid_unidad & _
                                                                wpiezas & _
                                                                wid_unidadpiezas & _
                                                                wrango & _
                                                            " fechaalta = now(), " & _
                                                            " status = 1, " & _
                                                            " id_proveedor = " & row.Cells("id_proveedor").Value & " " & _
                                                        ";", True)
                            End If

                        ElseIf row.Cells("BD").Value = 1 And row.Cells("ELIMINADO").Value = 1 Then
                            'Este es el caso de cuando en la edicion  es eliminado a diferencia del anterior que es cuando se elimina en el mismo momento
                            cnx.manipuladorDatos(" update articuloproveedor set " & _
                                                     " actualizacion = now(), " & _
                                                     " status = 0 " & _
                                                     " where " & _
                                                     " id_articulo = " & row.Cells("id_articulo").Value & _
                                                     " and " & _
                                                     " id_proveedor = " & row.Cells("id_proveedor").Value & " " & _
                                                     ";", False)
                            ' The compraunidad row for the same pair is deactivated as well,
                            ' keeping both tables in step.
                            cnx.manipuladorDatos(" update compraunidad set " & _
                                                         " actualizacion = now()," & _
                                                         " status = 0 " & _
                                                         " where" & _
                                                         " id_proveedor = " & row.Cells("id_proveedor").Value & " " & _
                                                         " and id_articulo = " & row.Cells("id_articulo").Value & " " & _
                                                ";", False)


                        End If

                    Next

                    ' Clears the grid after saving. The saved rows reappear only when a provider
                    ' is chosen again.
                    Limpiar()

                End If
            Else
                ' An empty grid has nothing to save.
                ShowMessage.ShowMsg("Debe agregar al menos 1 articulo.", ShowMsgImage.Alert)
                txtExtra.Focus()
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Agregar")
            ' Rows processed before the failure are not undone in this method, hence the
            ' partial-save warning.
            ShowMessage.ShowMsg("Ocurrió un error al guardar. Algunos cambios pueden no haberse guardado.", ShowMsgImage.Alert)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Agregar")
        End Try
    End Sub

    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        agregar()

    End Sub

#End Region


    ''' <summary>
    ''' Rebuilds the grid from the active links of the provider in lblID. The left join to
    ''' compraunidad keeps articles that have no unit row, and "if(cu.status is null,1,
    ''' cu.status)=1" treats a missing compraunidad row as active. The total is piezas, with null
    ''' counted as 1, times rango, rounded to 4 places: pieces 12 and range 2.5 give 30.0000, no
    ''' pieces and range 5 give 5, and a null range gives null.
    ''' </summary>
    Sub MostrarConsultaGrid()
        DataGridProveedorArticulo.Rows.Clear()
        Dim tipo_presentacion As String
        Dim dr As MySqlDataReader = cnx.consulta(" select ap.id_articulo, ap.id_proveedor, a.nombre as articulo, " & _
                                                " u.unidad as unidadbase,u.id_unidad, " & _
                                                " cu.piezas, up.id_unidad,up.unidad as unidadpiezas, " & _
                                                " cu.rango, round(if(piezas is null,1,piezas) * rango, 4) as total, pta.id_proveedortipoarticulo ,tap.tipo " & _
                                                " from articuloproveedor ap  " & _
                                                " inner join articulo a on (a.id_articulo = ap.id_articulo)  " & _
                                                " left join compraunidad cu on (cu.id_proveedor = ap.id_proveedor and cu.id_articulo = ap.id_articulo) " & _
                                                " left join unidad u on (u.id_unidad = cu.id_unidad)  " & _
                                                " left join unidad up on (up.id_unidad = cu.id_unidadpiezas) " & _
                                                " left join proveedortipoarticulo pta on (pta.id_proveedortipoarticulo = ap.id_proveedortipoarticulo) " & _
                                                " left join tipoarticuloproveedor tap on (tap.id_tipoarticuloproveedor = pta.id_tipoarticuloproveedor) " & _
                                                " where ap.id_proveedor = " & lblID.Text & " and ap.status=1 and if(cu.status is null,1, cu.status)=1;")

        If dr.HasRows Then
            While dr.Read()

                ' The grid's quantity column gets "1" when a base unit exists and stays blank
                ' otherwise.
                If dr.GetValue(3) IsNot DBNull.Value Then
                    tipo_presentacion = 1
                Else
                    tipo_presentacion = ""
                End If

                ' The provider id (column 1) comes before the article id (column 0), matching the
                ' grid layout used by AgregarGrid. BD=1 and ELIMINADO=0 mark rows that already
                ' exist in the database.
                DataGridProveedorArticulo.Rows.Add(dr.GetValue(1), dr.GetValue(0), dr.GetValue(2), 1, 0, tipo_presentacion, dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7), dr.GetValue(8), dr.GetValue(9), dr.GetValue(10), dr.GetValue(11))

            End While
        End If
        ' Closes the reader before cnx.Desconectar is called.
        dr.Close()
        cnx.Desconectar()
    End Sub

    Private Sub txtPrincipal_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrincipal.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub txtSecundario_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSecundario.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub DataGridProveedorArticulo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridProveedorArticulo.KeyDown
        If e.KeyCode = Keys.Delete Then eliminarGrid()
    End Sub
    ''' <summary>
    ''' Column 3 is BD and column 4 is ELIMINADO. Saved rows are only marked and shown in red, and
    ''' Agregar deactivates them on save. Unsaved rows are removed from the grid at once, since they
    ''' have nothing in the database.
    ''' </summary>
    Private Sub eliminarGrid()
        If DataGridProveedorArticulo.CurrentRow Is Nothing Then Exit Sub
        If DataGridProveedorArticulo(3, DataGridProveedorArticulo.CurrentRow.Index).Value = 1 Then
            If funciones.MensajeRespuesta("¿Desea MARCAR esta relación Articulo - Proveedor para eliminar?") = MsgBoxResult.Ok Then
                DataGridProveedorArticulo(4, DataGridProveedorArticulo.CurrentRow.Index).Value = 1
                DataGridProveedorArticulo.CurrentRow.DefaultCellStyle.BackColor = Color.Red
            End If
        Else
            If funciones.MensajeRespuesta("¿Desea eliminar esta relación Articulo - Proveedor?") = MsgBoxResult.Ok Then
                DataGridProveedorArticulo.Rows.RemoveAt(DataGridProveedorArticulo.CurrentRow.Index)
            End If
        End If
    End Sub

#Region "Validaciones de Textos"
    ''' <summary>
    ''' The same keystroke filters are used on the pieces and range boxes. They feed the Decimal
    ''' conversions in AgregarGrid.
    ''' </summary>
    Private Sub txtCantidad_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCantidad.Text, e)
    End Sub

    Private Sub txtPiezas_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiezas.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtPiezas.Text, e)
    End Sub

    Private Sub txtRango_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtRango.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtRango.Text, e)
    End Sub
#End Region

#Region "Unidades  y rangos"

    ''' <summary>
    ''' Prepares the unit section for the article in lblIDSecundario and the provider in lblID. It
    ''' enables the quantity boxes, rebuilds and fills the unit combos, selects any stored
    ''' compraunidad values, then loads the provider's active article types into
    ''' ComboTipoArticuloProveedor.
    ''' </summary>
    Sub BuscarUnidadesRangos()
        Try

            Desbloquear(True)
            With compra
                .CrearDataTableUnidad()
                .CrearDataTableUnidadPiezas()
                .iID_ARTICULO = lblIDSecundario.Text
                .LlenarCombosUnidades(comboUnidad, .UnidadTable, ComboUnidadPieza, .UnidadPiezasTable, lblID.Text)
                .COMPRAUNIDAD(lblID.Text)
                comboUnidad.SelectedValue = .iID_UNIDAD
                ComboUnidadPieza.SelectedValue = .iID_UNIDADPIEZAS
                ' A stored value of 0 is shown as an empty box. An empty range must then be typed
                ' before AgregarGrid accepts the row, while empty pieces count as 1 in Total.
                If .dPIEZAS = 0 Then
                    txtPiezas.Text = ""
                Else
                    txtPiezas.Text = .dPIEZAS
                End If
                If .dRANGO = 0 Then
                    txtRango.Text = ""
                Else
                    txtRango.Text = .dRANGO
                End If

            End With
            cnx.LlenarCombo(" select pa.id_proveedortipoarticulo,tap.tipo  " & _
                            " from proveedortipoarticulo pa " & _
                            " inner join tipoarticuloproveedor tap on ( tap.id_tipoarticuloproveedor = pa.id_tipoarticuloproveedor) " & _
                            " where pa.id_proveedor = " & lblID.Text & " and pa.status=1 " & _
                            " ", ComboTipoArticuloProveedor, "tipo", "id_proveedortipoarticulo")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "BuscarUnidadesRangos")
        End Try

    End Sub
    Private Sub btnBuscarUnidad_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscarUnidad.Click
        Try
            ' Only active container units are offered. ModificarTitulos then refreshes the
            ' captions for the newly chosen unit.
            ClassBusquedas.MuestraUnidad(cnx.DataTable("select id_unidad as num, unidad, if(status=0,'inactivo','activo')  as status from unidad where status = 1 and contenedor = 1;"), txtExtra, comboUnidad, 0, 1, Me, 5, False, True, True)
            compra.ModificarTitulos(comboUnidad, ComboUnidadPieza, lblRango, lblPiezas, txtUnidadRango)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "btnBuscarUnidad_Click")
        End Try
    End Sub

    Private Sub btnBuscarUnidadPiezas_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscarUnidadPiezas.Click
        ' Same as the unit picker but fills ComboUnidadPieza. It differs only in the last flag
        ' passed to MuestraUnidad.
        ClassBusquedas.MuestraUnidad(cnx.DataTable("select * from unidad where status = 1 and contenedor = 1;"), txtExtra, ComboUnidadPieza, 0, 1, Me, 5, False, True, False)
        compra.ModificarTitulos(comboUnidad, ComboUnidadPieza, lblRango, lblPiezas, txtUnidadRango)
    End Sub

    Public Sub BuscarUnidad(ByVal IDArticulo As Integer)
        ' The left join still returns a row when the article has no unit.
        txtUnidadRango.Text = cnx.DevolverCAMPO(Me.Name, " select unidad from articulo a " & _
                                                        "  left join unidad u on (a.id_unidad = u.id_unidad) " & _
                                                        "  where id_articulo= " & IDArticulo & "  ; ")

    End Sub

    ''' <summary>
    ''' Binds the unit combo to compra.UnidadTable after adding the given unit. The DisplayMember
    ''' and ValueMember names must match the columns created by CrearDataTableUnidad, and
    ''' BuscaTextoCombo then selects the new entry by its text.
    ''' </summary>
    Public Sub AgregarUnidad(ByVal ID_UNIDAD As Integer, ByVal Unidad As String)
        Try
            compra.CrearDataTableUnidad()
            compra.UnidadTable.Rows.Add(ID_UNIDAD, Unidad)
            comboUnidad.DataSource = compra.UnidadTable
            comboUnidad.DisplayMember = "UNIDAD"
            comboUnidad.ValueMember = "ID_UNIDAD"
            funciones.BuscaTextoCombo(comboUnidad, Unidad)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AgregarUnidad")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarUnidad")
        End Try
    End Sub
    ''' <summary>
    ''' Does the same as AgregarUnidad for the pieces unit combo and compra.UnidadPiezasTable.
    ''' </summary>
    Public Sub AgregarUnidadPiezas(ByVal ID_UNIDAD As Integer, ByVal Unidad As String)
        Try
            compra.CrearDataTableUnidadPiezas()
            compra.UnidadPiezasTable.Rows.Add(ID_UNIDAD, Unidad)
            ComboUnidadPieza.DataSource = compra.UnidadPiezasTable
            ComboUnidadPieza.DisplayMember = "UNIDAD"
            ComboUnidadPieza.ValueMember = "ID_UNIDAD"
            funciones.BuscaTextoCombo(ComboUnidadPieza, Unidad)
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AgregarUnidadPiezas")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarUnidadPiezas")
        End Try
    End Sub
    ''' <summary>
    ''' The quantity, pieces and range boxes are editable only once an article's units have been
    ''' loaded.
    ''' </summary>
    Private Sub Desbloquear(ByVal DesBloquear As Boolean)
        txtCantidad.Enabled = DesBloquear
        txtPiezas.Enabled = DesBloquear
        txtRango.Enabled = DesBloquear
    End Sub

    Private Sub txtCantidad_Leave(sender As Object, e As System.EventArgs) Handles txtCantidad.Leave
        ' Leaving the quantity empty also drops the selected unit, so a unit is never kept without
        ' a quantity.
        If txtCantidad.Text.Length = 0 Then
            comboUnidad.SelectedIndex = -1
        End If
    End Sub
    Private Sub txtPiezas_Leave(sender As Object, e As System.EventArgs) Handles txtPiezas.Leave
        ' Does the same for pieces and their unit.
        If txtPiezas.Text.Length = 0 Then
            ComboUnidadPieza.SelectedIndex = -1
        End If

    End Sub

    Private Sub comboUnidad_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles comboUnidad.KeyPress
        ' With a unit already selected, the key just moves focus. With no unit but a quantity
        ' typed, it opens the unit picker so that the quantity gets a unit.
        If comboUnidad.SelectedIndex > -1 Then
            funciones.TAB(e)
        Else
            If txtCantidad.Text.Length > 0 Then
                btnBuscarUnidad_Click(sender, e)
            Else
                funciones.TAB(e)
            End If

        End If
    End Sub

    Private Sub ComboUnidadPieza_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboUnidadPieza.KeyPress
        ' Does the same for the pieces unit combo, depending on whether pieces were typed.
        If ComboUnidadPieza.SelectedIndex > -1 Then
            funciones.TAB(e)
        Else
            If txtPiezas.Text.Length > 0 Then
                btnBuscarUnidadPiezas_Click(sender, e)
            Else
                funciones.TAB(e)
            End If

        End If
    End Sub

    Private Sub comboUnidad_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboUnidad.SelectedIndexChanged
        ' Each unit change, and entering the range box, refreshes lblRango, lblPiezas and
        ' txtUnidadRango through ModificarTitulos, so the captions follow the current combo
        ' selection.
        compra.ModificarTitulos(comboUnidad, ComboUnidadPieza, lblRango, lblPiezas, txtUnidadRango)
    End Sub

    Private Sub ComboUnidadPieza_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboUnidadPieza.SelectedIndexChanged
        compra.ModificarTitulos(comboUnidad, ComboUnidadPieza, lblRango, lblPiezas, txtUnidadRango)
    End Sub

    Private Sub txtRango_Enter(sender As Object, e As System.EventArgs) Handles txtRango.Enter
        compra.ModificarTitulos(comboUnidad, ComboUnidadPieza, lblRango, lblPiezas, txtUnidadRango)
    End Sub

#End Region


    Private Sub ComboTipoArticuloProveedor_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboTipoArticuloProveedor.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub FormProveedorArticulo_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing


        ' Unsaved grid rows are discarded on close.
        limpiar()
        ' UltimoID is handed to FormPedidos whenever BusquedaPedido is set. It is still 0 if no
        ' compraunidad insert ran.
        If BusquedaPedido Then
            If UltimoID.ToString.Length > 0 Then
                FormPedidos.idPedido = UltimoID

            End If
        End If


    End Sub

    Private Sub FormProveedorArticulo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape closes the form through the same handler as the exit button.
                TSSalir.PerformClick()
            Case Keys.F1
                ' F1 saves only when the save button is visible and enabled, so shortcut and
                ' button stay consistent.
                If TSInsertar.Visible And TSInsertar.Enabled Then
                    TSInsertar.PerformClick()
                End If

        End Select
    End Sub
End Class
