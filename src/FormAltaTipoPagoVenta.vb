' Windows form for maintaining rows of the tipopagoventa table: adding, renaming, deactivating and
' reactivating payment types, looking them up by ID and exporting the grid to Excel. When the form
' is shown, it pre-fills the next ID and puts the toolbar in insert mode. Entering an ID or using
' the search button calls BuscarTipoPagoVenta, which sets the insertar and activo flags and
' switches the toolbar to edit mode. Toolbar handlers ask for confirmation and then call Alta,
' Modificar, Baja or Activa. Each of these writes through cnx, records the change with Bitacora
' and returns False on a MySqlException; on success, finalizar resets the form.
Imports MySql.Data.MySqlClient
Public Class FormAltaTipoPagoVenta
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    ''' <summary>
    ''' insertar becomes True once an existing row has been loaded; activo mirrors that row's status
    ''' column and defaults to True for a new record.
    ''' </summary>
    Dim insertar, activo As Boolean
    Dim TablaParaBuscar As DataTable = Nothing
    Private Sub FormAltaTipoPagoVenta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Limpiar()
    End Sub
    ''' <summary>
    ''' Keeps the table for searching, fills comboCriterio from it through ClassBusquedas and binds
    ''' it to the grid.
    ''' </summary>
    Sub Configura(dt As DataTable, iCol As Integer, iText As Integer)
        TablaParaBuscar = dt

        ClassBusquedas.CargarCriteriosDeBusqueda(TablaParaBuscar, comboCriterio)
        DataGridTipoPagoVenta.DataSource = dt
    End Sub
    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        funciones.RecorrerControles(Me, True)
        Dim opcion As MsgBoxResult
        Dim resultado As Boolean
        ' The shared validar flag is checked right after RecorrerControles(Me, True); when it is
        ' set, it is cleared and nothing is saved.
        If ModuloVariablesGlobales.validar Then
            ModuloVariablesGlobales.validar = False
        Else
            ' Even when a row is loaded, Alta never sends txtID, so the insert always produces a
            ' row with a new ID.
            If (insertar) Then
                opcion = MsgBox("Este registro ya existe, ¿Desea crear una copia con un folio nuevo?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If opcion = MsgBoxResult.Ok Then
                    resultado = Alta()
                End If
            Else
                opcion = MsgBox("¿Desea guardar el registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                If opcion = MsgBoxResult.Ok Then
                    resultado = Alta()
                End If
            End If
            ' resultado stays False if the user cancels or the write fails, so the form keeps its
            ' contents.
            If resultado = True Then
                finalizar(sender, e)
            End If
        End If
    End Sub
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        funciones.RecorrerControles(Me, True)
        Dim opcion As MsgBoxResult
        Dim resultado As Boolean
        If ModuloVariablesGlobales.validar Then
            ModuloVariablesGlobales.validar = False
        Else
            ' With an empty ID nothing is written; if the ID is not found in the table, the user
            ' is offered an insert instead of an update.
            If (txtID.Text.Length > 0) Then
                Dim encontrado As Boolean = cnx.devolverRegistro(Name, "select * from tipopagoventa where id_tipopagoventa= " & IdConsulta() & " ;")
                If (encontrado) Then
                    opcion = MsgBox("¿Desea modificar este registro?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If opcion = MsgBoxResult.Ok Then
                        resultado = Modificar()
                    End If
                Else
                    opcion = MsgBox("El tipo de plazo que quiere actualizar no existe, ¿Desea Guardarla?", MsgBoxStyle.OkCancel, "Puro Pollo")
                    If opcion = MsgBoxResult.Ok Then
                        resultado = Alta()
                    End If
                End If
            End If
            If resultado = True Then
                finalizar(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Acts as a toggle based on activo: an active row is deactivated and an inactive row is
    ''' reactivated.
    ''' </summary>
    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click

        If (txtID.Text.Length > 0) Then
            Dim encontrado As Boolean = cnx.devolverRegistro(Name, "select * from tipopagoventa where id_tipopagoventa = " & IdConsulta() & " ;")
            If (encontrado) Then
                If activo Then
                    ' Any active sale (venta.status=1) that references this payment type blocks
                    ' deactivation.
                    Dim hay As Boolean = cnx.devolverRegistro(Name, "select * from venta where id_tipopagoventa = " & IdConsulta() & " and status=1")
                    If hay Then
                        MsgBox("El tipo de pago no puede ser dado de baja, ya que existen ventas que pertenecen a ella.", 0, "Puro Pollo")

                    Else
                        If funciones.MensajeRespuesta("¿Desea dar de baja este registro?") = MsgBoxResult.Ok Then

                            If Baja() Then
                                finalizar(sender, e)
                            End If
                        End If
                    End If

                Else
                    If funciones.MensajeRespuesta("¿Desea activar este registro?") = MsgBoxResult.Ok Then
                        If Activa() Then
                            finalizar(sender, e)
                        End If
                    End If
                End If
            Else
                MsgBox("El TIPO DE INVENTARIO que quiere dar de baja no existe.", 0, "Puro Pollo")
            End If
        End If

    End Sub
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        funciones.GuardarExcel(ProgressBarPagoVenta, DataGridTipoPagoVenta, lblPorcentaje, "", True, True)
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The insert call passes True, and its return value is used as the new row's ID for Bitacora.
    ''' The text is escaped with MySqlHelper.EscapeString, and only MySqlException is caught, so
    ''' other exceptions propagate to the caller.
    ''' </summary>
    Private Function Alta() As Boolean
        Try
            Dim ID As Integer = cnx.manipuladorDatos(" insert into tipopagoventa set " & _
                                  " tipo = '" & MySqlHelper.EscapeString(txtPago.Text) & "', " & _
                                  " actualizacion = now(), " & _
                                  " status = 1, " & _
                                  "fechaalta = now() " & _
                                  " ; ", True)
            cnx.Bitacora(ID, "tipopagoventa", "INSERT")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Alta()")
            MsgBox("No se pudo dar de alta correctamente el TIPO DE PAGO DE COMPRA", 0, "Puro pollo")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Soft delete: only status and actualizacion change, so the row stays available for existing
    ''' sales that reference it.
    ''' </summary>
    Private Function Baja() As Boolean
        Try
            cnx.manipuladorDatos(" update tipopagoventa set " & _
                                  " actualizacion = now(), " & _
                                  " status = 0" & _
                                  " where id_tipopagoventa=" & IdConsulta() & "; ", False)
            cnx.Bitacora(txtID.Text, "tipopagoventa", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Baja()")

            MsgBox("No se pudo dar de baja correctamente el TIPO DE PAGO DE COMPRA", 0, "Puro pollo")
            Return False
        End Try
        Return True
    End Function

    Private Function Activa() As Boolean
        Try
            cnx.manipuladorDatos(" update tipopagoventa set " & _
                                  " actualizacion = now(), " & _
                                  " status = 1" & _
                                  " where id_tipopagoventa=" & IdConsulta() & "; ", False)
            cnx.Bitacora(txtID.Text, "TIPOPAGOVENTA", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Activa()")

            MsgBox("No se pudo activar correctamente el TIPO DE PAGO DE COMPRA", 0, "Puro pollo")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' The status is written back from activo, so an edit keeps the loaded state; for example, a
    ''' row loaded with status 0 gives activo False and is saved again with status = 0.
    ''' </summary>
    Private Function Modificar() As Boolean
        Try
            cnx.manipuladorDatos(" update tipopagoventa set " & _
          " tipo = '" & MySqlHelper.EscapeString(txtPago.Text) & "', " & _
                                  " actualizacion = now(), " & _
                                  " status = " & If(activo, 1, 0) & _
                                  " where id_tipopagoventa=" & IdConsulta() & "; ", False)
            cnx.Bitacora(txtID.Text, "tipopagoventa", "UPDATE")
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Modificar()")
            MsgBox("No se pudo actualizar correctamente el TIPO DE PAGO DE COMPRA", 0, "Puro pollo")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Reads the row by column position: column 1 fills txtPago, and column 3 is compared with 1 to
    ''' choose between the Desactivar and Activar button states. If no row matches, the form and
    ''' toolbar are left unchanged.
    ''' </summary>
    Private Sub BuscarTipoPagoVenta()
        Try
            Dim dr As MySqlDataReader = cnx.consulta("select * from tipopagoventa where id_tipopagoventa=" & IdConsulta() & "")
            If (dr.HasRows) Then
                dr.Read()
                insertar = True
                txtID.Enabled = False
                MostrarBotones(True)

                ' Null columns leave the current text or button state as it was.
                If (dr.GetValue(1) IsNot DBNull.Value) Then
                    txtPago.Text = dr.GetValue(1)
                End If
                If (dr.GetValue(3) IsNot DBNull.Value) Then

                    If (dr.GetValue(3) = 1) Then
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
                        TSEliminar.Text = "Desactivar"
                        activo = True
                    Else
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images(1)
                        TSEliminar.Text = "Activar"
                        activo = False
                    End If
                End If
            End If
            dr.Close()
            cnx.Desconectar()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "BuscarTipoPagoVenta()")
            MsgBox("No se cargo correctamente el tipo de pago de Venta", 0, "Puro pollo")
        End Try
    End Sub

    ''' <summary>
    ''' When nothing is loaded (txtID enabled), it fetches the next ID and sets up a fresh active
    ''' record; otherwise it clears the form. Both paths end in insert mode.
    ''' </summary>
    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        If (txtID.Enabled) Then
            txtID.Text = cnx.ultimo_id("tipopagoventa", "lannenexadministrativo")
            txtID.Enabled = False
            funciones.RecorrerControles(Me, False)

            insertar = False
            TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
            TSEliminar.Text = "Desactivar"
            activo = True
        Else
            Limpiar()
        End If
        MostrarBotones()
    End Sub
    ''' <summary>
    ''' The Load handler only calls Limpiar, so Limpiar runs twice here; the toolbar then returns to
    ''' insert mode with txtID enabled.
    ''' </summary>
    Private Sub finalizar(sender As Object, e As EventArgs)
        Limpiar()
        FormAltaTipoPagoVenta_Load(sender, e)
        MostrarBotones()
    End Sub
    Private Sub Limpiar()
        ' txtID and txtBuscar have AccessibleName set to 0 only while RecorrerControles runs and
        ' are restored to 1 afterwards, so whatever RecorrerControles does with that value applies
        ' only during this call.
        txtID.AccessibleName = 0
        txtBuscar.AccessibleName = 0
        funciones.RecorrerControles(Me, False)

        txtID.AccessibleName = 1
        txtBuscar.AccessibleName = 1
        ' Resets to the new-record state: image 0 with "Desactivar", activo True, insertar False.
        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
        TSEliminar.Text = "Desactivar"
        activo = True

        txtID.Enabled = True
        txtID.Focus()
        insertar = False

    End Sub
    Private Sub txtID_KeyUp(sender As Object, e As KeyEventArgs) Handles txtID.KeyUp
        ' Enter with a non-empty ID loads the record; F1 opens the search instead.
        If (e.KeyCode = Keys.Enter And txtID.Text.Length > 0) Then
            BuscarTipoPagoVenta()
        Else
            If e.KeyCode = Keys.F1 Then
                btnBuscarTipoPagoVenta_Click(sender, e)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Applies profile permissions first, then pre-fills and locks the next ID, shows insert mode
    ''' and preselects the "TIPO" search criterion.
    ''' </summary>
    Private Sub FormAltaTipoPagoVenta_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        perfil.PermisosVentana(Me)
        MostrarID()

        MostrarBotones()
        funciones.BuscaTextoCombo(comboCriterio, "TIPO")
    End Sub

    Private Sub txtID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtID.KeyPress
        ' SoloNumeros filters the keystrokes typed into the ID box.
        funciones.SoloNumeros(e)
    End Sub
    Private Sub MostrarID()
        txtID.Text = cnx.ultimo_id("tipopagoventa", "lannenexadministrativo")
        txtID.Enabled = False
        txtPago.Focus()
    End Sub
    ''' <summary>
    ''' Returns the ID text as it is placed into SQL: " 42 " is trimmed and parsed to "42", while
    ''' "abc" or an empty box gives "NULL". Because "= NULL" matches no row, non-numeric input finds
    ''' nothing and changes nothing.
    ''' </summary>
    Private Function IdConsulta() As String
        Dim id As Long
        If Long.TryParse(txtID.Text.Trim(), id) Then
            Return id.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function
    ''' <summary>
    ''' Called with no argument, it gives insert mode (only Insertar visible); with True, it shows
    ''' Eliminar and Guardar and hides Insertar.
    ''' </summary>
    Private Sub MostrarBotones(Optional Mostrar As Boolean = False)
        TSEliminar.Visible = Mostrar
        TSGuardar.Visible = Mostrar
        TSInsertar.Visible = Not Mostrar
    End Sub

    Private Sub btnBuscarTipoPagoVenta_Click(sender As Object, e As EventArgs) Handles btnBuscarTipoPagoVenta.Click
        ' Lists only active rows, aliased as num, tipo and fecha; if the lookup leaves text in
        ' txtID, the full record is then loaded.
        Dim dt = cnx.DataTable(" select id_tipopagoventa as num, tipo, fechaalta as fecha from tipopagoventa where status=1;")
        ClassBusquedas.MuestraInventario(dt, txtID, txtPago, 0, 1, Me, 5)

        If (txtID.Text.Length > 0) Then
            BuscarTipoPagoVenta()
        End If
    End Sub
End Class
