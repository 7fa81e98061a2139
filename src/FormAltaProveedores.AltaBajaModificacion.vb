' Maintains supplier records from the form: it loads one supplier by the typed ID into the
' controls, inserts a new one, switches its status between 0 and 1, updates it, inserts its phone
' rows from the phone grid, and exports the supplier grid. A supplier's article types live as rows
' in proveedortipoarticulo; these rows are switched on or off through their status column and are
' never deleted. BuscarProveedor sets the form-level flags activo, insertar and insertartelefono
' that other handlers read. Failures are written to cnx.Log and reported as a False return, not
' rethrown.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports DevComponents.DotNetBar.Controls

Partial Public Class FormAltaProveedores
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Exports whatever DataGridProveedores currently shows, using ProgressBarProveedores and
    ''' lblPorcentaje as progress feedback; any exception is logged under this handler's name.
    ''' </summary>
    Private Sub TSExcel_Click(sender As Object, e As System.EventArgs) Handles TSExcel.Click
        Try

            funciones.GuardarExcel(ProgressBarProveedores, DataGridProveedores, lblPorcentaje, "", True, True)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSExcel_Click")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the supplier whose ID is in txtID and copies its columns into the controls, its
    ''' article types into the checked list, and its phones and postal data into their controls.
    ''' Nothing is loaded if the ID does not exist.
    ''' </summary>
    Private Sub BuscarProveedor()
        ' These locals start as False, so if no row is found both radio buttons end up unchecked
        ' at the end of the method.
        Dim insumo As Boolean
        Dim servicio As Boolean
        Try
            ' Sets the form's controls through RecorrerControles first, then txtID is disabled
            ' explicitly.
            funciones.RecorrerControles(Me, False)
            txtID.Enabled = False
            ' The GetValue ordinals below follow this select list, so adding or reordering a
            ' column shifts every index. ifnull turns a missing bank into 0, which is why index 17
            ' is read without a DBNull check.
            Dim reader As MySqlDataReader = cnx.consulta("select id_proveedor, nombre, rfc, calle, numeroext, numeroint, colonia, cp, id_ciudad,  email, status,homoclave,factura,insumo,telefono,proveedorsucursal,razonsocial,ifnull(id_tesoreriabanco,0) from proveedor where id_proveedor = '" & MySqlHelper.EscapeString(txtID.Text) & "' ;")
            If reader.HasRows Then
                reader.Read()

                ' Columns 0 to 9 keep the control's previous text when they are NULL. The later
                ' columns reset their control instead.
                If Not reader.GetValue(0) Is DBNull.Value Then
                    txtID.Text = reader.GetValue(0)
                End If
                If Not reader.GetValue(1) Is DBNull.Value Then
                    txtNombre.Text = reader.GetValue(1)
                End If
                If Not reader.GetValue(2) Is DBNull.Value Then
                    txtRFC.Text = reader.GetValue(2)
                End If
                If Not reader.GetValue(3) Is DBNull.Value Then
                    txtCalle.Text = reader.GetValue(3)
                End If

                If Not reader.GetValue(4) Is DBNull.Value Then
                    txtNumEx.Text = reader.GetValue(4)
                End If
                If Not reader.GetValue(5) Is DBNull.Value Then
                    txtNumInt.Text = reader.GetValue(5)
                End If

                If Not reader.GetValue(6) Is DBNull.Value Then
                    txtColonia.Text = reader.GetValue(6)
                End If
                If Not reader.GetValue(7) Is DBNull.Value Then
                    txtCP.Text = reader.GetValue(7)
                End If
                If Not reader.GetValue(8) Is DBNull.Value Then
                    comboCiudad.SelectedValue = reader.GetValue(8)
                End If
                If Not reader.GetValue(9) Is DBNull.Value Then
                    txtMail.Text = reader.GetValue(9)
                End If
                ' Status 1 means active: the toggle button shows image 0 and "Desactivar" and
                ' activo becomes True. Any other non-null value shows image 1 and "Activar". A
                ' NULL status leaves the button and activo unchanged.
                If Not reader.GetValue(10) Is DBNull.Value Then
                    If reader.GetValue(10) = 1 Then
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images(0)
                        TSEliminar.Text = "Desactivar"
                        activo = True
                    Else
                        TSEliminar.Image = FormAltaSucursales.ImageList.Images(1)
                        TSEliminar.Text = "Activar"
                        activo = False
                    End If
                End If
                If Not reader.GetValue(11) Is DBNull.Value Then
                    txtHomoclave.Text = reader.GetValue(11)
                Else
                    txtHomoclave.Text = ""
                End If

                If Not reader.GetValue(12) Is DBNull.Value Then
                    If reader.GetValue(12) = 1 Then
                        CheckFactura.Checked = True
                    Else
                        CheckFactura.Checked = False
                    End If
                Else
                    CheckFactura.Checked = False
                End If
                ' insumo = 1 selects Insumo. Any other value, or NULL, selects Servicio, so a row
                ' read from the table always selects exactly one of the two.
                If Not reader.GetValue(13) Is DBNull.Value Then
                    If reader.GetValue(13) = 1 Then
                        servicio = False
                        insumo = True
                    Else
                        servicio = True
                        insumo = False
                    End If
                Else

                    servicio = True
                    insumo = False
                End If


                If Not reader.GetValue(14) Is DBNull.Value Then
                    txtTelefono.Text = reader.GetValue(14)
                Else
                    txtTelefono.Text = ""
                End If

                If Not reader.GetValue(15) Is DBNull.Value Then
                    If reader.GetValue(15) = 1 Then
                        CheckSucursal.Checked = True
                    Else
                        CheckSucursal.Checked = False

                    End If
                Else
                    CheckSucursal.Checked = False
                End If

                If Not reader.GetValue(16) Is DBNull.Value Then
                    txtRazon.Text = reader.GetValue(16)
                Else
                    txtRazon.Text = ""
                End If
                ' 0 here means no bank, the same value Alta and Modificar test for.
                cmb_bancos.SelectedValue = reader.GetValue(17)

                ' Both flags are set only when a row was found, just before ActivarModificacion
                ' runs.
                insertar = True
                insertartelefono = True
                ActivarModificacion()
            End If
            ' The first reader is closed and cnx.Desconectar is called before the second consulta
            ' is issued.
            reader.Close()
            cnx.Desconectar()

            RadioInsumo.Checked = insumo
            RadioServicio.Checked = servicio

            ' Every item is unchecked first, so types from a previously loaded supplier do not
            ' stay checked.
            For i As Integer = 1 To CheckedTipoArticuloProveedor.Items.Count
                CheckedTipoArticuloProveedor.SetItemChecked(i - 1, False)

            Next

            ' Only links with status 1 check an item. Links deactivated by Modificar stay
            ' unchecked.
            reader = cnx.consulta("select * from proveedortipoarticulo where id_proveedor='" & MySqlHelper.EscapeString(txtID.Text) & "' and status=1;")
            While (reader.Read())
                For i As Integer = 1 To CheckedTipoArticuloProveedor.Items.Count
                    ' The value of an item is read by selecting it, so each link row scans the
                    ' whole list, and the list is left with its last item selected.
                    CheckedTipoArticuloProveedor.SelectedIndex = i - 1
                    ' SelectedValue is compared with the column read as a string, relying on
                    ' Visual Basic's loose comparison between the two types.
                    If CheckedTipoArticuloProveedor.SelectedValue = reader.GetString("ID_TIPOARTICULOPROVEEDOR") Then
                        CheckedTipoArticuloProveedor.SetItemChecked(i - 1, True)
                    End If
                Next

            End While

            reader.Close()
            cnx.Desconectar()
            ' The phones and the postal-code and colonia combos are refreshed only after both
            ' readers are closed.
            MostrarTelefono()
            LlenarComboCP()
            LlenarComboColonia()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "BuscarProveedor")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the supplier from the controls, then one proveedortipoarticulo row for each checked
    ''' type. Returns True when every insert succeeded.
    ''' </summary>
    Private Function Alta() As Boolean
        Dim insumo As Integer
        Dim factura As Integer
        Dim sucursal As Integer = 0
        Dim id As Integer
        Dim banco As String
        Try
            If CheckFactura.Checked Then
                factura = 1
            Else
                factura = 0
            End If
            ' If neither radio button is checked, insumo keeps its default of 0, the same as
            ' Servicio.
            If RadioInsumo.Checked Then
                insumo = 1
            ElseIf RadioServicio.Checked Then
                insumo = 0
            End If


            If CheckSucursal.Checked Then
                sucursal = 1
            End If

            ' A bank value of 0 adds no bank clause, so the column is left out of the insert.
            ' Otherwise the clause is appended after fechaalta. For example, a value of 3 ends the
            ' statement with ", id_tesoreriabanco = '3'".
            If cmb_bancos.SelectedValue = 0 Then
                banco = ""
            Else
                banco = ", id_tesoreriabanco = '" & cmb_bancos.SelectedValue & "'"
            End If


            ' The value returned by this call with True is used below as the new supplier's id for
            ' the link rows.
            id = cnx.manipuladorDatos("insert into proveedor set  nombre = '" & MySqlHelper.EscapeString(Trim(txtNombre.Text)) & "', " & _
                          " razonsocial  = '" & MySqlHelper.EscapeString(Trim(txtRazon.Text)) & "'," & _
                          " email = '" & MySqlHelper.EscapeString(Trim(txtMail.Text)) & "', " & _
                          " rfc = '" & MySqlHelper.EscapeString(Trim(txtRFC.Text)) & "', " & _
                          " calle = '" & MySqlHelper.EscapeString(Trim(txtCalle.Text)) & "',  " & _
                          " numeroext = '" & MySqlHelper.EscapeString(Trim(txtNumEx.Text)) & "',  " & _
                          " numeroint = '" & MySqlHelper.EscapeString(Trim(txtNumInt.Text)) & "', " & _
                           " colonia = '" & ComboColonias.SelectedValue & "',  " & _
                          " cp = '" & ComboCP.SelectedValue & "', " & _
                         " id_ciudad = '" & comboCiudad.SelectedValue & "', " & _
                       " homoclave = '" & MySqlHelper.EscapeString(Trim(txtHomoclave.Text)) & "', " & _
                       " telefono = '" & MySqlHelper.EscapeString(Trim(txtTelefono.Text)) & "', " & _
                        " actualizacion = now(), " & _
                       " factura = " & factura & ", " & _
                       " insumo = " & insumo & ", " & _
                        " proveedorsucursal = " & sucursal & " ," & _
                        "fechaalta = now() " & banco & "; ", True)

            Dim m As Object
            ' Each checked index is selected to read its SelectedValue, the type id stored in the
            ' link row with status 1.
            For Each m In CheckedTipoArticuloProveedor.CheckedIndices
                CheckedTipoArticuloProveedor.SelectedIndex = m
                Dim IDTIPOARTICULO As Int32 = CheckedTipoArticuloProveedor.SelectedValue
                cnx.manipuladorDatos(" insert into proveedortipoarticulo set  id_proveedor = " & id & " , id_tipoarticuloproveedor = " & IDTIPOARTICULO & " , fechaalta = now(), status=1 ;", False)
            Next

        Catch ex As MySqlException
            MsgBox("No se dio de alta correctamente el Proveedor", , "Control Comercial ")
            cnx.Log(ex.Message, Me.Name, "Alta")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Alta")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Inserts one proveedortelefono row per grid row for supplier ID, with grid cells 0 to 3
    ''' holding phone, extension, detail and fax.
    ''' </summary>
    Private Function AltaTelefono(ByVal ID As Integer) As Boolean
        Dim command As New MySqlCommand
        Dim m As Integer
        Dim TelefonoRow As DataGridViewRow
        Try

            ' One parameterized command is built once and reused for every row, clearing its
            ' parameters each time. The placeholder name ?extencion must match the AddWithValue
            ' name below.
            command = cnx.creadorSentencia("insert into proveedortelefono(telefono,  detalle, extension, fax, id_proveedor, actualizacion) values (?telefono, ?detalle,?extencion,?fax,?id,now() )")
            For Each TelefonoRow In DataGridTelefono.Rows
                ' Rows whose phone cell is Nothing are skipped, so the grid's blank rows insert
                ' nothing.
                If Not CStr(TelefonoRow.Cells(0).Value) Is Nothing Then
                    command.Parameters.Clear()
                    If Not CStr(TelefonoRow.Cells(0).Value) Is Nothing Then
                        command.Parameters.AddWithValue("?telefono", CStr(TelefonoRow.Cells(0).Value))
                    Else
                        command.Parameters.AddWithValue("?telefono", "")
                    End If
                    If CStr(TelefonoRow.Cells(1).Value) <> "" Then
                        command.Parameters.AddWithValue("?extencion", CStr(TelefonoRow.Cells(1).Value))
                    Else
                        command.Parameters.AddWithValue("?extencion", "")
                    End If

                    If CStr(TelefonoRow.Cells(2).Value) <> "" Then
                        command.Parameters.AddWithValue("?detalle", CStr(TelefonoRow.Cells(2).Value))
                    Else
                        command.Parameters.AddWithValue("?detalle", "")
                    End If
                    If CStr(TelefonoRow.Cells(3).Value) <> "" Then
                        command.Parameters.AddWithValue("?fax", CStr(TelefonoRow.Cells(3).Value))
                    Else
                        ' An empty fax is stored as the number 0, while an empty extension or
                        ' detail is stored as an empty string.
                        command.Parameters.AddWithValue("?fax", 0)
                    End If
                    command.Parameters.AddWithValue("?id", ID)
                    command.ExecuteNonQuery()

                    ' Each inserted phone id is recorded in Bitacora as an INSERT on
                    ' PROVEEDORTELEFONO.
                    m = cnx.GetLastInsertId()
                    cnx.Bitacora(m, "PROVEEDORTELEFONO", "INSERT")
                End If
            Next

        Catch ex As MySqlException
            MsgBox("No se dio de alta correctamente el telefono del Proveedor", , "Control Comercial ")
            cnx.Log(ex.Message, Me.Name, "AltaTelefono")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Sets the supplier's status to 0 and stamps actualizacion. The row itself stays in the table.
    ''' </summary>
    Private Function Baja() As Boolean
        Try


            cnx.manipuladorDatos("update proveedor set " & _
                           " status =0, " & _
                              " actualizacion =now()  where id_proveedor ='" & MySqlHelper.EscapeString(Trim(txtID.Text)) & "'  ; ", False)
            ' The audit entry uses the untrimmed txtID text, while the update used the trimmed
            ' text.
            cnx.Bitacora(Me.txtID.Text, "PROVEEDOR", "UPDATE")
        Catch ex As MySqlException
            ShowMessage.ShowMsg("NO SE DIO DE BAJA CORRECTAMENTE EL PROVEEDOR", ShowMsgImage.Critical)
            Return False
        End Try


        Return True
    End Function
    ''' <summary>
    ''' Sets status back to 1, the counterpart of Baja. Errors are logged, and database errors also
    ''' show a message.
    ''' </summary>
    Private Function Activar() As Boolean
        Try
            cnx.manipuladorDatos("update proveedor set " & _
                           " status =1, " & _
                           " actualizacion =now()  where id_proveedor ='" & MySqlHelper.EscapeString(Me.txtID.Text) & "'  ; ", False)
            cnx.Bitacora(Me.txtID.Text, "PROVEEDOR", "UPDATE")
        Catch ex As MySqlException
            funciones.Mensaje("No se activo correctamente el Proveedor", 1)
            cnx.Log(ex.Message, Me.Name, "Activar")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Activar")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Updates the supplier from the controls, then syncs every item of the type list with
    ''' proveedortipoarticulo, and records one UPDATE in Bitacora at the end.
    ''' </summary>
    Private Function Modificar() As Boolean
        Dim factura As Integer
        Dim insumo As Integer
        Dim sucursal As Integer = 0
        Dim banco As String
        Try
            If CheckFactura.Checked Then
                factura = 1
            Else
                factura = 0
            End If
            If RadioInsumo.Checked Then
                insumo = 1
            ElseIf RadioServicio.Checked Then
                insumo = 0
            End If
            If CheckSucursal.Checked Then
                sucursal = 1
            End If

            ' Unlike Alta, a bank value of 0 writes NULL explicitly, so choosing no bank clears a
            ' bank that was saved before.
            If cmb_bancos.SelectedValue = 0 Then
                banco = ", id_tesoreriabanco = null"
            Else
                banco = ", id_tesoreriabanco = " & cmb_bancos.SelectedValue
            End If

            cnx.manipuladorDatos("update proveedor set " & _
                 " nombre ='" & MySqlHelper.EscapeString(Trim(txtNombre.Text)) & "', " & _
                " razonsocial = '" & MySqlHelper.EscapeString(Trim(txtRazon.Text)) & "'," & _
                         " rfc ='" & MySqlHelper.EscapeString(Trim(txtRFC.Text)) & "', " & _
                         " email ='" & MySqlHelper.EscapeString(Trim(txtMail.Text)) & "', " & _
                         " calle ='" & MySqlHelper.EscapeString(Trim(txtCalle.Text)) & "',  " & _
                          " numeroext ='" & MySqlHelper.EscapeString(Trim(txtNumEx.Text)) & "',  " & _
                          " numeroint ='" & MySqlHelper.EscapeString(Trim(txtNumInt.Text)) & "', " & _
                           " colonia ='" & ComboColonias.SelectedValue & "',  " & _
                          " cp ='" & ComboCP.SelectedValue & "', " & _
                        " homoclave ='" & MySqlHelper.EscapeString(Trim(txtHomoclave.Text)) & "', " & _
                       " telefono = '" & MySqlHelper.EscapeString(Trim(txtTelefono.Text)) & "', " & _
                          " factura = " & factura & ", " & _
                         " insumo = " & insumo & ", " & _
                         " proveedorsucursal = " & sucursal & " ," & _
                          " id_ciudad ='" & comboCiudad.SelectedValue & "' " & banco & " where id_proveedor ='" & MySqlHelper.EscapeString(Trim(txtID.Text)) & "'" & " ; ", False)

            Dim IDTIPOARTICULO As Int32

            ' Every item is visited, not only the checked ones. A checked item reactivates its
            ' existing link with status 1 or inserts a new one. An unchecked item deactivates an
            ' existing link with status 0. For example, a type unchecked earlier and checked now
            ' gets its old row back at status 1 instead of a duplicate row.
            For index As Integer = 0 To CheckedTipoArticuloProveedor.Items.Count - 1
                ' The item is selected only to read its value, so the list's selection changes as
                ' the loop runs.
                CheckedTipoArticuloProveedor.SelectedIndex = index
                IDTIPOARTICULO = CheckedTipoArticuloProveedor.SelectedValue

                If CheckedTipoArticuloProveedor.GetItemCheckState(index) = CheckState.Checked Then
                    If cnx.devolverRegistro(Me.Name, " select * from proveedortipoarticulo where  id_tipoarticuloproveedor = " & IDTIPOARTICULO & " and id_proveedor = '" & MySqlHelper.EscapeString(txtID.Text) & "'; ") Then
                        cnx.manipuladorDatos(" update proveedortipoarticulo set  actualizacion = now(), status=1 where  id_proveedor = '" & MySqlHelper.EscapeString(Trim(txtID.Text)) & "' and id_tipoarticuloproveedor = " & IDTIPOARTICULO & "  ;", False)
                    Else
                        cnx.manipuladorDatos(" insert into proveedortipoarticulo set  id_proveedor = '" & MySqlHelper.EscapeString(txtID.Text) & "' , id_tipoarticuloproveedor = " & IDTIPOARTICULO & " , fechaalta = now(), status=1 ;", False)

                    End If

                Else
                    ' An unchecked type with no link row needs no action, because no row means it
                    ' is not linked.
                    If cnx.devolverRegistro(Me.Name, " select * from proveedortipoarticulo where  id_tipoarticuloproveedor = " & IDTIPOARTICULO & " and id_proveedor = '" & MySqlHelper.EscapeString(txtID.Text) & "'; ") Then
                        cnx.manipuladorDatos(" update proveedortipoarticulo set  actualizacion = now(), status=0 where  id_proveedor = '" & MySqlHelper.EscapeString(txtID.Text) & "' and id_tipoarticuloproveedor = " & IDTIPOARTICULO & "  ;", False)
                    End If
                End If


            Next
            ' Bitacora is written only after the supplier update and every link update have
            ' succeeded.
            cnx.Bitacora(Me.txtID.Text, "PROVEEDOR", "UPDATE")

        Catch ex As MySqlException
            funciones.Mensaje("No se Modifico correctamente el Proveedor", 1)
            cnx.Log(ex.Message, Me.Name, "Modificar")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Modificar")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Defines the columns of the phone table on first use. The check for TELEFONO makes later
    ''' calls return at once, so the columns are not added twice.
    ''' </summary>
    Private Sub CrearDataTableTelefono()
        Try


            If TelTable.Columns.Contains("TELEFONO") Then
                Exit Sub
            End If


            TelTable.Columns.Add("TELEFONO", Type.GetType("System.String"))
            TelTable.Columns.Add("EXTENSION", Type.GetType("System.String"))
            TelTable.Columns.Add("DETALLE", Type.GetType("System.String"))
            TelTable.Columns.Add("FAX", Type.GetType("System.String"))
            ' All five columns are typed as strings, including the id column of the phone row.
            TelTable.Columns.Add("ID_PROVEEDORTELEFONO", Type.GetType("System.String"))
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CrearDataTableTelefono")
        End Try

    End Sub

End Class
