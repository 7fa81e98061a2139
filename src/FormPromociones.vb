' Creates, displays and cancels sales promotions stored in MySQL. Each promotion is a header row
' in promocion with child rows in promociondetalle, promocionsucursal, promocionaplica and
' promociondias, all linked by id_promocion and soft-deleted through status. The Shown event
' applies profile permissions and calls Iniciar, which fills the branch list, builds the in-memory
' ArticuloTable behind the article grid, resets the form with Limpiar and sets up the incremental
' article search. Agregar collects articles into ArticuloTable. Alta then validates the form,
' inserts the header, takes its new id and inserts every child row with it. Choosing an existing
' promotion runs MostrarPromocion, and Cancelar sets status 0 on it; because the checkbox handlers
' enable, clear or refill dependent controls, setting a checkbox from code also runs those side
' effects.
Imports MySql.Data.MySqlClient
Imports WindowsApplication1.ClassBusquedas
Public Class FormPromociones
  Dim cnx As New ClassConexion
  Dim funciones As New ClassFunciones
  Dim perfil As New ClassPerfiles
  ''' <summary>
  ''' Shared grid source. Its columns are added once by CrearDataTableVenta, Agregar adds rows and
  ''' Limpiar clears them. MostrarPromocion binds the grid to a query result instead, so the grid
  ''' shows this table again only when Limpiar or Agregar rebinds it.
  ''' </summary>
  Dim ArticuloTable As New DataTable("Articulo")
  ''' <summary>
  ''' Created and configured in Iniciar. txtArticulo_TextChanged feeds it each new set of search
  ''' results.
  ''' </summary>
  Private WithEvents mClassArticulo As BusquedaGrid

  ''' <summary>
  ''' Receives the value of each validarchecklistbox call in Alta, for branches, then articles, then
  ''' days. A value of zero stops the save.
  ''' </summary>
  Dim sucursales As Integer

  ''' <summary>
  ''' Intentionally empty: all setup runs in FormPromociones_Shown, after the form is first
  ''' displayed.
  ''' </summary>
  Private Sub FormPromociones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

  End Sub

#Region "Mis funciones"
  ''' <summary>
  ''' Runs once from Shown. CrearDataTableVenta must come before Limpiar, because Limpiar binds
  ''' ArticuloTable to the grid and clears its rows through that binding.
  ''' </summary>
  Private Sub Iniciar()
    ' Active branches with venta=1, shown by nombre. Alta reads id_sucursal back through
    ' SelectedValue.
    cnx.LlenarList("select * from sucursal where status = 1 and venta=1;", CheckedListSucursal, "nombre", "id_sucursal")
    CrearDataTableVenta()
    Limpiar()

    mClassArticulo = New BusquedaGrid
    With mClassArticulo
      ' ColumnaDefault 1 is the nombre column of the search query used in txtArticulo_TextChanged
      ' (num, nombre, precioventa).
      .Iniciar(Me.txtArticulo, Me.DataGridBusquedaCodigo)
      .AltoLista = 400
      .ColumnaDefault = 1
      .ShowToolTip = False
      .ShowDialog = True
      .Forma = 24
    End With
    TSInsertar.Visible = True
    TSEliminar.Visible = False
    txtNombre.Focus()
  End Sub
  ''' <summary>
  ''' Puts the form back into new-promotion state. Init, btnNuevo, a successful Alta and Cancelar
  ''' all call it.
  ''' </summary>
  Private Sub Limpiar()
    ' Display only. Alta does not use this value; it takes the real id from GetLastInsertId after
    ' the insert.
    txtID.Text = cnx.ultimo_id("promocion", "lannenexadministrativo")
    txtID.Enabled = False

    funciones.RecorrerControles(Me, False) 'limpiar controles de una forma
    CheckAplica.Checked = False
    CheckTodas.Checked = False
    chkAplicaHora.Checked = False
    chkAplicaDias.Checked = False
    chkTodosDias.Checked = False

    ' The date comes from the database server, so the default start and end follow the server
    ' clock, not the workstation clock.
    Dim fechahoy As String = cnx.DevolverCAMPO(Me.Name, "select now();")

    ' A string is assigned to a DateTime property through VB's implicit conversion. Start and end
    ' get the same value, so the ordering handlers make no changes.
    DateTimeInicio.Value = fechahoy
    DateTimeFin.Value = fechahoy
    ' Setting the radios fires their handlers. The price box is enabled, and the discount box is
    ' zeroed and disabled again.
    RadioPrecio.Checked = True
    RadioDescuento.Checked = False
    txtDescuento.Text = 0
    txtDescuento.Enabled = False
    CheckCompraMinima.Checked = False
    txtCompraMinima.Text = 0
    txtCompraMinima.Enabled = False
    chkEspecial.Checked = False
    txtCantidadEspecial.Enabled = False
    txtCantidadEspecial.Text = 0


    ' Unchecks every branch. The article list is dropped so that CheckAplica's handler can reload
    ' it later.
    funciones.limpiarchecklistbox(CheckedListSucursal)
    CheckedListArticulo.DataSource = Nothing
    DataGridPromociones.DataSource = ArticuloTable

    ' At this point the grid's DataSource is ArticuloTable itself, so clearing TableTemporal
    ' empties the shared table.
    Dim TableTemporal As DataTable
    TableTemporal = DataGridPromociones.DataSource
    TableTemporal.Rows.Clear()
    PicturePromocion.Image = Nothing
    TSInsertar.Visible = True
    TSEliminar.Visible = False
    txtNombre.Focus()
  End Sub
  Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' The Contains check makes repeat calls harmless. Column order matters: Agregar adds rows by
  ''' position as (detail id, article id, name, quantity).
  ''' </summary>
  Private Sub CrearDataTableVenta()
    Try 

      With ArticuloTable
        If Not .Columns.Contains("ID_ARTICULO") Then
          .Columns.Add("ID_PROMOCIONDETALLE", Type.GetType("System.Int32"))
          .Columns.Add("ID_ARTICULO", Type.GetType("System.Int32"))
          .Columns.Add("NOMBRE", Type.GetType("System.String"))
          .Columns.Add("CANTIDAD", Type.GetType("System.Decimal"))
        End If

      End With
    Catch ex As Exception
      cnx.Log(ex.Message, Me.Name, "CrearDataTableCompra()")
    End Try

  End Sub

  ''' <summary>
  ''' A new table is built on every call, so the list always starts with nothing checked. Each day's
  ''' number is the value Alta stores in promociondias.id_dia. Domingo is 1 even though it is listed
  ''' last; for example, checking MARTES stores 3.
  ''' </summary>
  Private Sub LlenarListaDias()
    Try
      Dim dt = New DataTable()
      With dt
        If Not .Columns.Contains("NUMERODIA") Then
          .Columns.Add("NUMERODIA", Type.GetType("System.Int32"))
          .Columns.Add("DIA", Type.GetType("System.String"))
        End If
        .Rows.Add(2, "LUNES")
        .Rows.Add(3, "MARTES")
        .Rows.Add(4, "MIERCOLES")
        .Rows.Add(5, "JUEVES")
        .Rows.Add(6, "VIERNES")
        .Rows.Add(7, "SABADO")
        .Rows.Add(1, "DOMINGO")
      End With


      ' DataSource is bound first, then ValueMember and DisplayMember choose which of the two
      ' columns is used for the value and which is displayed.
      CheckedListDias.DataSource = dt
      CheckedListDias.ValueMember = "NUMERODIA"
      CheckedListDias.DisplayMember = "DIA"
    Catch ex As Exception
      cnx.Log(ex.Message, Me.Name, "LlenarListaDias()")
    End Try
  End Sub

  ''' <summary>
  ''' Checking loads the full catalogue of active sale articles. Unchecking drops the list, so any
  ''' articles already checked are lost.
  ''' </summary>
  Private Sub CheckAplica_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAplica.CheckedChanged
    If CheckAplica.Checked Then
      cnx.LlenarList("select * from articulo where status = 1 and venta=1;", CheckedListArticulo, "nombre", "id_articulo")
    Else
      CheckedListArticulo.DataSource = Nothing
    End If

  End Sub

  ''' <summary>
  ''' Unchecking clears every branch, including branches that were checked by hand.
  ''' </summary>
  Private Sub CheckTodas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckTodas.CheckedChanged
    If CheckTodas.Checked Then
      For i As Integer = 0 To CheckedListSucursal.Items.Count - 1
        CheckedListSucursal.SetItemChecked(i, True)
      Next
    Else
      For i As Integer = 0 To CheckedListSucursal.Items.Count - 1
        CheckedListSucursal.SetItemChecked(i, False)
      Next
    End If
  End Sub

  Private Sub chkEspecial_CheckedChanged(sender As Object, e As EventArgs) Handles chkEspecial.CheckedChanged
    ' Unchecking CheckAplica here also runs its handler, which drops the article list. Discount
    ' and minimum-purchase controls are disabled while the promotion is special.
    If chkEspecial.Checked Then 'si es promocion especial
      txtCantidadEspecial.Enabled = True
      txtCantidadEspecial.Text = 0
      CheckAplica.Checked = False
      CheckAplica.Enabled = False
      CheckedListArticulo.Enabled = False
      CheckedListArticulo.DataSource = Nothing
      RadioDescuento.Enabled = False
      CheckCompraMinima.Enabled = False
    Else
      ' Leaving special mode enables the controls again but does not restore CheckAplica or reload
      ' the article list.
      txtCantidadEspecial.Enabled = False
      txtCantidadEspecial.Text = 0
      CheckAplica.Enabled = True
      CheckedListArticulo.Enabled = True
      RadioDescuento.Enabled = True
      CheckCompraMinima.Enabled = True
    End If
  End Sub
#End Region

#Region "KeyPress"
  ''' <summary>
  ''' Keystroke filter shared by txtPrecio and txtCompraMinima. Each helper receives the event args
  ''' and may change the key before it reaches the box.
  ''' </summary>
  Private Sub txtCantidad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
    funciones.TAB(e)
    funciones.SoloUnPunto(txtCantidad.Text, e)
    funciones.SoloNumeros(e)
  End Sub

  Private Sub txtPrecio_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio.KeyPress
    funciones.TAB(e)
    funciones.SoloUnPunto(txtPrecio.Text, e)
    funciones.SoloNumeros(e)
  End Sub

  Private Sub txtCompras_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCompraMinima.KeyPress
    funciones.TAB(e)
    funciones.SoloUnPunto(txtCompraMinima.Text, e)
    funciones.SoloNumeros(e)
  End Sub

  ''' <summary>
  ''' Uses SinPunto where the price and amount fields use SoloUnPunto. Alta later requires a value
  ''' from 1 to 5.
  ''' </summary>
  Private Sub txtCantidadEspecial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidadEspecial.KeyPress
    funciones.TAB(e)
    funciones.SinPunto(e)
    funciones.SoloNumeros(e)
  End Sub

  Private Sub txtNombre_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
    funciones.TAB(e)
  End Sub
  ''' <summary>
  ''' MuestraArticulo writes the chosen id into lblIDArticulo and the name into txtArticulo. Focus
  ''' moves to the quantity box only when an id was filled.
  ''' </summary>
  Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click

    ClassBusquedas.MuestraArticulo(cnx.DataTable("select id_articulo as num, nombre, precioventa from articulo where venta=1 and status = 1;"), _
                        lblIDArticulo, txtArticulo, 0, 1, Me, 5, Nothing, 0)
    If (lblIDArticulo.Text.Length > 0) Then
      txtCantidad.Focus()
    End If

  End Sub

  Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
    Agregar()
  End Sub 'llama al metodo agregar
  ''' <summary>
  ''' If the article's id is already in the grid's ID_ARTICULO column, nothing is added and no
  ''' message is shown.
  ''' </summary>
  Private Sub Agregar()
    If Not funciones.BuscarTextoGrid(lblIDArticulo.Text, "ID_ARTICULO", DataGridPromociones) Then
      If lblIDArticulo.Text <> "" And txtArticulo.Text <> "" And txtCantidad.Text <> "" Then
        'id_articulo, nombre, cantidad
        ' lblIDArticulo.text, txtArticulo.text, txtCantidad.text
        ArticuloTable.Rows.Add(0, lblIDArticulo.Text, txtArticulo.Text, txtCantidad.Text)
        DataGridPromociones.DataSource = ArticuloTable
        LimpiarArticulo()
      Else
        funciones.Mensaje("Es necesario capturar una artículo válido.", 2)
      End If
    End If
  End Sub
  Private Sub txtArticulo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArticulo.KeyPress
    funciones.TAB(e)
  End Sub

  Private Sub FormPromociones_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    ' Permissions are applied before Iniciar builds the lists and sets button visibility.
    perfil.PermisosVentana(Me)
    Iniciar()
  End Sub
#End Region
  ''' <summary>
  ''' Every keystroke runs a new query. Non-empty text lists active sale articles whose name
  ''' contains the text; empty text clears the article inputs.
  ''' </summary>
  Private Sub txtArticulo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArticulo.TextChanged
    With mClassArticulo
      If txtArticulo.Text.Length > 0 Then
        ' Backslashes and single quotes are doubled so they stay inside the MySQL string literal.
        ' For example, tubo 1/2' is searched as tubo 1/2''.
        .LlenarGrid(cnx.DataTable(" select id_articulo as num, nombre, precioventa from articulo " & _
                    " where status = 1 " & _
                    " and venta=1 and nombre like '%" & txtArticulo.Text.Replace("\", "\\").Replace("'", "''") & "%';"))
        .showList()
      Else
        LimpiarArticulo()
      End If

    End With
  End Sub
  ''' <summary>
  ''' Clears the article inputs inside GroupArticulos and the hidden id, then returns focus for the
  ''' next search.
  ''' </summary>
  Private Sub LimpiarArticulo()
    funciones.RecorrerControles(GroupArticulos, False)
    lblIDArticulo.Text = ""
    txtArticulo.Focus()

  End Sub

  Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
    Limpiar()
  End Sub

  Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
    Alta()
  End Sub
  ''' <summary>
  ''' Validation runs in this order: required fields, the special quantity, at least one grid row,
  ''' at least one branch, then articles and days if their options are on. Any failure exits before
  ''' the confirmation prompt.
  ''' </summary>
  Private Sub Alta()

    Dim estadotarjeta As Short = 0
    funciones.RecorrerControles(GroupPromo, True) 'mantiene la validación de los controles
    If validar Then 'si hay campos vacios
      ' The flag is reset here so the next attempt starts unflagged.
      validar = False
      Exit Sub
    End If

    If chkEspecial.Checked Then
      ' The text is compared as a number, so the allowed range is 1 to 5. For example, 0 and 6 are
      ' rejected and 3 passes, which sets ligadoarticulo to 1.
      If txtCantidadEspecial.Text <= 0 Then
        funciones.Mensaje("Es necesario capturar una cantidad válida para la promocion especial.", 2)
        Exit Sub
      End If
      If txtCantidadEspecial.Text > 5 Then
        funciones.Mensaje("La cantidad de la promoción especial no puede ser mayor a 5.", 2)
        Exit Sub
      End If
      estadotarjeta = 1
    End If

    If DataGridPromociones.RowCount = 0 Then
      funciones.Mensaje("Debe agregar al menos un articulo de promocion", 2)
      Exit Sub
    End If

    'VALIDACIÓN DE COMBOS, TEXTBOX Y LISTAS(SUCURSAL,DIAS)
    sucursales = funciones.validarchecklistbox(CheckedListSucursal, "Favor de elegir al menos una sucursal")
    If sucursales = 0 Then Exit Sub

    If CheckAplica.Checked = True Then
      sucursales = funciones.validarchecklistbox(CheckedListArticulo, "Favor de elegir al menos un articulo o quite la selección de 'Aplica en la compra de'")
      If sucursales = 0 Then Exit Sub
    End If

    If chkAplicaDias.Checked = True Then
      sucursales = funciones.validarchecklistbox(CheckedListDias, "Favor de elegir al menos un día o quite la selección de 'Aplica Dias de la Semana'")
      If sucursales = 0 Then Exit Sub
    End If
    'Obtengo el formato para insertar en Mysql
    Dim fechainicio As String = funciones.ConvertirFechaaMysql(DateTimeInicio.Text)
    Dim fechafin As String = funciones.ConvertirFechaaMysql(DateTimeFin.Text)
    Dim horainicio As String = funciones.ConvertirFechaHoraaMysql(dtpHoraInicio.Value)
    Dim horafin As String = funciones.ConvertirFechaHoraaMysql(dtpHoraFin.Value)

    Dim estado As Integer
    ' CheckTarjeta is written to the solotarjeta column as 0 or 1.
    If CheckTarjeta.Checked Then
      estado = 1
    Else
      estado = 0
    End If

    Dim ultimoid As Integer = 0
    Try
      If funciones.MensajeRespuesta("¿Desea guardar la promoción?") = MsgBoxResult.Ok Then
        Dim img() As Byte

        img = funciones.Imagen_Bytes(PicturePromocion.Image)
        ' The Booleans become the text True or False, which MySQL reads as its TRUE and FALSE
        ' literals. Typed fields and the image are sent as parameters.
        Dim cmd As MySqlCommand = cnx.creadorSentencia("insert into promocion set  nombre = ?nombre, " & _
                                                       " fechainicio = '" + fechainicio + "',  " & _
                                                       " fechafin = '" + fechafin + "', " & _
                                                       " precio = ?precio, " & _
                                                       " descuento = ?descuento, " & _
                                                       " compraminima = ?compraminima, " & _
                                                       " fechaalta = now(), status =1, solotarjeta = " + estado.ToString + " , id_usuario = " + ModuloVariablesGlobales.IDUsuario.ToString + ",  " & _
                                                       " especial = " + chkEspecial.Checked.ToString + ",  " & _
                                                       " cantidadespecial = ?cantidadespecial,  " & _
                                                       " aplicahora = " + chkAplicaHora.Checked.ToString + ",  " & _
                                                       " horainicio = '" + horainicio + "',  " & _
                                                       " horafin = '" + horafin + "',  " & _
                                                       " ligadoarticulo = " + estadotarjeta.ToString + ",  " & _
                                                       " imagen = ?imagen ;")
        cmd.Parameters.AddWithValue("?nombre", txtNombre.Text)
        cmd.Parameters.AddWithValue("?precio", txtPrecio.Text)
        cmd.Parameters.AddWithValue("?descuento", txtDescuento.Text)
        cmd.Parameters.AddWithValue("?compraminima", txtCompraMinima.Text)
        cmd.Parameters.AddWithValue("?cantidadespecial", txtCantidadEspecial.Text)
        cmd.Parameters.AddWithValue("?imagen", img)
        ' This insert opens its own connection. GetLastInsertId is read before Desconectar, while
        ' the connection that ran the insert is still open, and the child inserts below rely on
        ' that id.
        cnx.Conectar()

        cmd.ExecuteNonQuery()
        ultimoid = cnx.GetLastInsertId
        cnx.Desconectar()

        'GUARDAR DETALLE DE PROMOCION
        For Each row As DataGridViewRow In DataGridPromociones.Rows
          ' One detail row is inserted per grid row; the grid's ID_PROMOCIONDETALLE value is not
          ' used. Invariant culture makes the decimal separator a point, so 1,5 on a comma-locale
          ' machine is written as 1.5.
          cnx.manipuladorDatos("insert into promociondetalle set  id_promocion = " + ultimoid.ToString + ", " & _
                               " id_articulo = " & Convert.ToInt64(row.Cells("id_articulo").Value).ToString(Globalization.CultureInfo.InvariantCulture) & ", " & _
                               " cantidad = " & Convert.ToDecimal(row.Cells("cantidad").Value).ToString(Globalization.CultureInfo.InvariantCulture) & ", " & _
                               " fechaalta = now()," & _
                               " status=1;", False)
        Next
        'GUARDAR SUCURSAL 
        Dim I As Integer
        ' CheckedIndices gives positions, not values. Each checked item is selected in turn so
        ' SelectedValue returns its id, which also changes the list's visible selection.
        For Each item In CheckedListSucursal.CheckedIndices
          CheckedListSucursal.SelectedIndex = item
          I = CheckedListSucursal.SelectedValue
          cnx.manipuladorDatos(" insert into promocionsucursal set id_promocion = " + ultimoid.ToString + ", " & _
                                      " id_sucursal = " + I.ToString + ", " & _
                                      " status = 1, fechaalta = now();", False)
        Next
        'GUARDAR ARTICULO/S
        If CheckAplica.Checked Then
          For Each item In CheckedListArticulo.CheckedIndices
            CheckedListArticulo.SelectedIndex = item
            I = CheckedListArticulo.SelectedValue
            cnx.manipuladorDatos(" insert into promocionaplica set id_promocion = " + ultimoid.ToString + ", " & _
                                      " id_articulo = " + I.ToString + ", " & _
                                      " status = 1, fechaalta = now();", False)
          Next
        End If
        'GUARDAR LISTA DE DIAS
        If chkAplicaDias.Checked Then
          For Each item In CheckedListDias.CheckedIndices
            CheckedListDias.SelectedIndex = item
            I = CheckedListDias.SelectedValue
            cnx.manipuladorDatos(" insert into promociondias set id_promocion = " + ultimoid.ToString + ", " & _
                                      " id_dia = " + I.ToString + ", " & _
                                      " status = 1, fechaalta = now();", False)
          Next
        End If

        ' Runs only after every insert has been sent, leaving the form ready for a new promotion.
        Limpiar()
      End If
    Catch ex As Exception
      cnx.Log(ex.Message, Me.Name, "Alta")
      ' A header row was inserted before the failure, so its status is set to 0 and it is not left
      ' active.
      If ultimoid > 0 Then
        cnx.manipuladorParametros("update promocion set status = 0, actualizacion = now() where id_promocion = ?p0;", ultimoid)
      End If
      funciones.Mensaje("No fue posible guardar la promoción.", 2)
    End Try
  End Sub
  ''' <summary>
  ''' Passes typing from the results grid to txtArticulo, which re-runs the search. Letters, digits
  ''' and spaces are appended and Backspace removes the last character; for example, TOR then
  ''' Backspace gives TO. All other keys are ignored.
  ''' </summary>
  Private Sub DataGridBusquedaCodigo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaCodigo.KeyPress
    Try
      If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
        txtArticulo.Text = txtArticulo.Text & e.KeyChar
      ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
        If txtArticulo.Text.Length > 0 Then
          txtArticulo.Text = Mid(txtArticulo.Text, 1, Len(txtArticulo.Text) - 1)
        End If
      ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
        txtArticulo.Text = txtArticulo.Text & " "
      End If
    Catch ex As Exception
      cnx.Log(ex.Message, Me.Name, "DataGridBusquedaCodigo_KeyPress")
    End Try
  End Sub

  ''' <summary>
  ''' The price and discount radios form a pair. Whichever one is turned off has its field zeroed
  ''' and disabled, so only the chosen mode can carry a value into Alta.
  ''' </summary>
  Private Sub RadioPrecio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioPrecio.CheckedChanged
    If RadioPrecio.Checked = False Then
      txtPrecio.Text = 0.0
      txtPrecio.Enabled = False
    Else
      txtPrecio.Enabled = True
    End If
  End Sub

  Private Sub RadioDescuento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioDescuento.CheckedChanged
    If RadioDescuento.Checked = False Then
      txtDescuento.Text = 0
      txtDescuento.Enabled = False
    Else
      txtDescuento.Enabled = True
    End If

  End Sub

  ''' <summary>
  ''' Unchecking resets the minimum purchase to 0, and that 0 is what Alta saves.
  ''' </summary>
  Private Sub CheckCompraMinima_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckCompraMinima.CheckedChanged
    If CheckCompraMinima.Checked = False Then
      txtCompraMinima.Text = 0.0
      txtCompraMinima.Enabled = False
    Else
      txtCompraMinima.Enabled = True
    End If

  End Sub

  ''' <summary>
  ''' Keeps the end date no earlier than the start date. The handler for the other picker then finds
  ''' the two equal and does nothing more.
  ''' </summary>
  Private Sub DateTimeInicio_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimeInicio.ValueChanged
    If DateTimeFin.Value < DateTimeInicio.Value Then
      DateTimeFin.Value = DateTimeInicio.Value
    End If
  End Sub

  Private Sub DateTimeFin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimeFin.ValueChanged
    If DateTimeFin.Value < DateTimeInicio.Value Then
      DateTimeInicio.Value = DateTimeFin.Value
    End If
  End Sub

  ''' <summary>
  ''' Only active promotions are offered, newest first. The promotion is loaded only if the search
  ''' filled both the id and the name.
  ''' </summary>
  Private Sub btnBuscarPromo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarPromo.Click
    ClassBusquedas.MuestraPromociones(cnx.DataTable("select id_promocion as num, nombre,fechainicio,fechafin from promocion where status=1 order by id_promocion desc;"), txtID, txtNombre, 0, 1, Me, 5)
    If txtNombre.Text.Length > 0 And txtID.Text.Length > 0 Then
      MostrarPromocion()
    End If
  End Sub
  ''' <summary>
  ''' Header columns are read by position in the select list: 1 fechainicio through 11 horafin. A
  ''' NULL column leaves that control unchanged. Column 0 is never read, because the search has
  ''' already filled txtNombre.
  ''' </summary>
  Private Sub MostrarPromocion()
    Dim dr As MySqlDataReader
    Dim imageData() As Byte 'variable para guardar la imagen
    Dim x As Integer
    Dim y As Integer
    ' Passing the id through Int64 means only numeric text is built into the queries below.
    Dim idPromocion As String = Convert.ToInt64(txtID.Text).ToString(Globalization.CultureInfo.InvariantCulture)
    dr = cnx.consulta("select nombre, fechainicio, fechafin, precio, descuento, compraminima,imagen, especial, cantidadespecial, aplicahora, horainicio, horafin from promocion where id_promocion = " & idPromocion & "; ")

    If dr.HasRows Then
      dr.Read()
      If dr.GetValue(1) IsNot DBNull.Value Then
        DateTimeInicio.Value = dr.GetValue(1)
      End If
      If dr.GetValue(2) IsNot DBNull.Value Then
        DateTimeFin.Value = dr.GetValue(2)
      End If
      If dr.GetValue(3) IsNot DBNull.Value Then
        txtPrecio.Text = dr.GetValue(3)
      End If
      If dr.GetValue(4) IsNot DBNull.Value Then
        txtDescuento.Text = dr.GetValue(4)
      End If
      If dr.GetValue(5) IsNot DBNull.Value Then
        txtCompraMinima.Text = dr.GetValue(5)
      End If
      If dr.GetValue(6) IsNot DBNull.Value Then
        imageData = dr.GetValue(6) 'guardar la imagen BLOB en un array de Bytes
        PicturePromocion.Image = funciones.Bytes_Imagen(imageData)
      End If
      If dr.GetValue(7) IsNot DBNull.Value Then
        ' Setting chkEspecial runs its handler, which resets txtCantidadEspecial to 0. The stored
        ' quantity is therefore assigned after this line.
        chkEspecial.Checked = dr.GetValue(7)
      End If
      If dr.GetValue(8) IsNot DBNull.Value Then
        txtCantidadEspecial.Text = dr.GetValue(8)
      End If
      If dr.GetValue(9) IsNot DBNull.Value Then
        ' The stored hours are assigned after this flag, so the reset that the handler applies on
        ' uncheck does not overwrite them.
        chkAplicaHora.Checked = dr.GetValue(9)
      End If
      If dr.GetValue(10) IsNot DBNull.Value Then
        dtpHoraInicio.Value = dr.GetValue(10)
      End If
      If dr.GetValue(11) IsNot DBNull.Value Then
        dtpHoraFin.Value = dr.GetValue(11)
      End If
    End If

    ' A loaded promotion can only be cancelled: the insert button is hidden and the cancel button
    ' is shown.
    TSInsertar.Visible = False
    TSEliminar.Visible = True


    dr.Close()
    cnx.Desconectar()

    ' The grid is rebound to this query result, and ArticuloTable stays bound to nothing until
    ' Limpiar or Agregar binds it again.
    DataGridPromociones.DataSource = cnx.DataTable(" select id_promociondetalle, p.id_articulo, nombre, cantidad from promociondetalle p " & _
      " inner join articulo a on (a.id_articulo = p.id_articulo) where id_promocion = " & idPromocion & " ")


    funciones.limpiarchecklistbox(CheckedListSucursal)
    dr = cnx.consulta("select id_promocion,id_sucursal,status from promocionsucursal where id_promocion='" & idPromocion & "' and status = 1;")

    ' For each active branch row, every list item is selected in turn to compare its value with
    ' ID_SUCURSAL. For example, 3 rows and 10 branches take 30 selections.
    While dr.Read() = True
      For y = 1 To CheckedListSucursal.Items.Count
        CheckedListSucursal.SelectedIndex = y - 1
        If CheckedListSucursal.SelectedValue = dr.GetString("ID_SUCURSAL") Then
          CheckedListSucursal.SetItemChecked(y - 1, True)
        End If
      Next
    End While
    dr.Close()


    cnx.Desconectar()

    ' The list holds only the articles linked to this promotion, not the full catalogue that
    ' CheckAplica loads.
    cnx.LlenarList(" select p.id_promocion, p.id_articulo,a.nombre from promocionaplica p  " & _
                   " inner join articulo a on (a.id_articulo = p.id_articulo) " & _
                   " where id_promocion = " & idPromocion & " ;", CheckedListArticulo, "nombre", "id_articulo")

    chkAplicaDias.Checked = False
    dr = cnx.consulta("select id_promocion,id_dia,status from promociondias where id_promocion='" & idPromocion & "';")
    ' Checking chkAplicaDias first is what fills the day list through its handler; the loop below
    ' needs those items. The box is unchecked before the query, so the list is always refilled
    ' without earlier checks.
    If dr.HasRows Then
      chkAplicaDias.Checked = True
      While dr.Read() = True
        For x = 1 To CheckedListDias.Items.Count
          CheckedListDias.SelectedIndex = x - 1
          If CheckedListDias.SelectedValue = dr.GetString("ID_DIA") Then
            ' The check state comes from the row's STATUS text converted to Boolean: "1" checks
            ' the day and "0" leaves it unchecked.
            CheckedListDias.SetItemChecked(x - 1, dr.GetString("STATUS"))
          End If
        Next
      End While
      dr.Close()
      cnx.Desconectar()
    Else
      dr.Close()
      cnx.Desconectar()
    End If
  End Sub

  Private Sub TSEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSEliminar.Click
    Cancelar()
  End Sub

  ''' <summary>
  ''' Soft-deletes the promotion shown in txtID by setting status 0 and an update time on the
  ''' header, detail, branch and article rows. The form is then reset. Errors are logged only and no
  ''' message is shown.
  ''' </summary>
  Private Sub Cancelar()
    Try
      If funciones.MensajeRespuesta("¿Desea cancelar esta promoción?") = MsgBoxResult.Ok Then
        Dim idPromocion As String = Convert.ToInt64(txtID.Text).ToString(Globalization.CultureInfo.InvariantCulture)
        cnx.manipuladorDatos(" update promocion set " & _
                             " status = 0 , " & _
                             " actualizacion = now()" & _
                             " where id_promocion = " & idPromocion & "  ;", False)
        cnx.manipuladorDatos("update promociondetalle set  status = 0, actualizacion = now() where id_promocion = " & idPromocion & "; ", False)
        cnx.manipuladorDatos("update promocionsucursal set " & _
                             " status = 0," & _
                             " actualizacion = now()" & _
                             " where id_promocion=" & idPromocion & " ;", False)
        cnx.manipuladorDatos("update promocionaplica set " & _
                             " status = 0," & _
                             " actualizacion = now()" & _
                             " where id_promocion = " & idPromocion & " ;", False)

        Limpiar()
      End If
    Catch ex As MySqlException
      cnx.Log(ex.Message, Me.Name, "Cancelar")
    Catch ex As Exception
      cnx.Log(ex.Message, Me.Name, "Cancelar")
    End Try
  End Sub

  Private Sub btnImagen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImagen.Click
    funciones.abrir_imagen(PicturePromocion)
  End Sub

  ''' <summary>
  ''' Clicking the picture does the same as the image button.
  ''' </summary>
  Private Sub PicturePromocion_Click(sender As Object, e As EventArgs) Handles PicturePromocion.Click
    btnImagen.PerformClick()
  End Sub

  ''' <summary>
  ''' Turning the option off disables both hour pickers and sets them to the current time. The start
  ''' is set first, so the end is never earlier.
  ''' </summary>
  Private Sub chkAplicaHora_CheckedChanged(sender As Object, e As EventArgs) Handles chkAplicaHora.CheckedChanged
    Try
      If chkAplicaHora.Checked = True Then
        dtpHoraInicio.Enabled = True
        dtpHoraFin.Enabled = True
      Else
        dtpHoraInicio.Enabled = False
        dtpHoraFin.Enabled = False
        dtpHoraInicio.Value = DateTime.Now
        dtpHoraFin.Value = DateTime.Now
      End If
    Catch ex As Exception
      cnx.Log(ex.Message, Me.Name, "chkAplicaHora_CheckedChanged")
    End Try
  End Sub

  ''' <summary>
  ''' Keeps the end hour no earlier than the start hour, the same way the date pickers do.
  ''' </summary>
  Private Sub dtpHoraInicio_ValueChanged(sender As Object, e As EventArgs) Handles dtpHoraInicio.ValueChanged
    If dtpHoraFin.Value < dtpHoraInicio.Value Then
      dtpHoraFin.Value = dtpHoraInicio.Value
    End If
  End Sub

  ''' <summary>
  ''' Also runs on key preview, so the rule is checked while the user types in the end-hour picker.
  ''' </summary>
  Private Sub dtpHoraFin_PreviewKeyDown(sender As Object, e As EventArgs) Handles dtpHoraFin.PreviewKeyDown, dtpHoraFin.ValueChanged
    If dtpHoraFin.Value < dtpHoraInicio.Value Then
      dtpHoraInicio.Value = dtpHoraFin.Value
    End If
  End Sub
  Private Sub chkAplicaDias_CheckedChanged(sender As Object, e As EventArgs) Handles chkAplicaDias.CheckedChanged
    If chkAplicaDias.Checked Then
      chkTodosDias.Enabled = True
      CheckedListDias.Enabled = True
      LlenarListaDias()
    Else
      chkTodosDias.Enabled = False
      CheckedListDias.Enabled = False
      CheckedListDias.DataSource = Nothing
      chkTodosDias.Checked = False
    End If
  End Sub

  Private Sub chkTodosDias_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodosDias.CheckedChanged
    ' Unchecking clears every day, including days that were checked by hand.
    If chkTodosDias.Checked Then
      For i As Integer = 0 To CheckedListDias.Items.Count - 1
        CheckedListDias.SetItemChecked(i, True)
      Next
    Else
      For i As Integer = 0 To CheckedListDias.Items.Count - 1
        CheckedListDias.SetItemChecked(i, False)
      Next
    End If
  End Sub

  Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click

  End Sub
End Class
