' Windows form for setting per-branch measurement settings for three services (water as servicio
' 1, gas as 2, electricity as 3): a morning and an afternoon consumption, a tolerance for each,
' and a cost. On show it fills a branch combo and a checked branch list, then clears the inputs.
' Search reads the stored rows of the combo's branch into the fifteen text boxes. Save writes
' those same fifteen values to every checked branch, inserting rows for a branch with none and
' updating the rest. The form-level cnx and funciones objects are shared by every method for data
' access, logging and keystroke filtering.
Imports BarcodeLib
Imports System.Drawing.Printing

Public Class FormConfiguracionMediciones

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Blanks the consumption and cost boxes and sets every tolerance box to "0". Checked is set to
    ''' True and then False so CheckedChanged fires at least once more and leaves every branch in
    ''' the list unchecked, whatever the box's state was before.
    ''' </summary>
    Private Sub Limpiar()
        Try
            txtConsumoMañanaAgua.Text = ""
            txtHolguraMañanaAgua.Text = 0
            txtConsumoTardeAgua.Text = ""
            txtHolguraTardeAgua.Text = 0
            txtCostoAgua.Text = ""
            txtConsumoMañanaGas.Text = ""
            txtHolguraMañanaGas.Text = 0
            txtConsumoTardeGas.Text = ""
            txtHolguraTardeGas.Text = 0
            txtCostoGas.Text = ""
            txtConsumoMañanaLuz.Text = ""
            txtHolguraMañanaLuz.Text = 0
            txtConsumoTardeLuz.Text = ""
            txtHolguraTardeLuz.Text = 0
            txtCostoLuz.Text = ""
            CheckTodo.Checked = True
            CheckTodo.Checked = False
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Limpiar")
        End Try
    End Sub
    ''' <summary>
    ''' True as soon as the checked list has at least one checked item; the loop stops at the first
    ''' one. An empty list, or one with nothing checked, keeps the initial False.
    ''' </summary>
    Private Function ValidarSucursales() As Boolean
        ValidarSucursales = False
        Try
            For Each value In CheckedListSucursal.CheckedIndices
                ValidarSucursales = True
                Exit For
            Next

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "ValidarSucursales")
        End Try
    End Function
    ''' <summary>
    ''' Writes three new rows for the branch, one per service, taking each group of five boxes in
    ''' turn. The text is converted implicitly to Decimal, so a blank box throws before its insert.
    ''' The catch then logs it, leaving earlier services already written and the later ones skipped
    ''' for this branch.
    ''' </summary>
    Private Sub InsertarInfo(id_sucursal As Int16)
        Dim consumo, holgura, costo, precio, holgura2 As Decimal
        Try
            ' The afternoon consumption goes through the variable precio and is stored in column
            ' consumo2.
            consumo = txtConsumoMañanaAgua.Text
            holgura = txtHolguraMañanaAgua.Text
            precio = txtConsumoTardeAgua.Text
            holgura2 = txtHolguraTardeAgua.Text
            costo = txtCostoAgua.Text

            cnx.manipuladorDatos(" insert into configuracionmediciones set id_sucursal = " & id_sucursal & _
                                 ",  servicio = " & 1 & _
                                 ",  consumo1 = " & consumo &
                                 ",  holgura1 = " & holgura &
                                 ",  consumo2 = " & precio &
                                 ",  holgura2 = " & holgura2 &
                                 ",  costo = " & costo &
                                 ",  fechaalta = now();", False)

            consumo = txtConsumoMañanaGas.Text
            holgura = txtHolguraMañanaGas.Text
            precio = txtConsumoTardeGas.Text
            holgura2 = txtHolguraTardeGas.Text
            costo = txtCostoGas.Text

            cnx.manipuladorDatos(" insert into configuracionmediciones set id_sucursal = " & id_sucursal & _
                                 ",  servicio = " & 2 & _
                                 ",  consumo1 = " & consumo &
                                 ",  holgura1 = " & holgura &
                                 ",  consumo2 = " & precio &
                                 ",  holgura2 = " & holgura2 &
                                 ",  costo = " & costo &
                                 ",  fechaalta = now();", False)

            consumo = txtConsumoMañanaLuz.Text
            holgura = txtHolguraMañanaLuz.Text
            precio = txtConsumoTardeLuz.Text
            holgura2 = txtHolguraTardeLuz.Text
            costo = txtCostoLuz.Text

            cnx.manipuladorDatos(" insert into configuracionmediciones set id_sucursal = " & id_sucursal & _
                                 ",  servicio = " & 3 & _
                                 ",  consumo1 = " & consumo &
                                 ",  holgura1 = " & holgura &
                                 ",  consumo2 = " & precio &
                                 ",  holgura2 = " & holgura2 &
                                 ",  costo = " & costo &
                                 ",  fechaalta = now();", False)

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "InsertarInfo")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "InsertarInfo")
        End Try

    End Sub
    ''' <summary>
    ''' Same three service groups as InsertarInfo, but each is an update keyed on branch and
    ''' servicio. A return of 0 from manipuladorDatos sends the same five values to
    ''' InsertarServicio, so a branch lacking one service gets that row created while the others are
    ''' updated.
    ''' </summary>
    Private Sub ActualizarInfo(id_sucursal As Int16)
        Dim consumo, holgura, costo, precio, holgura2 As Decimal
        Try
            ' As in InsertarInfo, a blank box fails the Decimal conversion and stops the remaining
            ' services for this branch.
            consumo = txtConsumoMañanaAgua.Text
            holgura = txtHolguraMañanaAgua.Text
            precio = txtConsumoTardeAgua.Text
            holgura2 = txtHolguraTardeAgua.Text
            costo = txtCostoAgua.Text

            If cnx.manipuladorDatos(" update configuracionmediciones set consumo1 = " & consumo &
                                 ",  holgura1 = " & holgura &
                                 ",  consumo2 = " & precio &
                                 ",  holgura2 = " & holgura2 &
                                 ",  costo = " & costo &
                                 ",  fechamodificacion = now() where id_sucursal = " & id_sucursal & " and servicio = " & 1 & ";", False) = 0 Then InsertarServicio(id_sucursal, 1, consumo, holgura, precio, holgura2, costo)

            consumo = txtConsumoMañanaGas.Text
            holgura = txtHolguraMañanaGas.Text
            precio = txtConsumoTardeGas.Text
            holgura2 = txtHolguraTardeGas.Text
            costo = txtCostoGas.Text

            If cnx.manipuladorDatos(" update configuracionmediciones set consumo1 = " & consumo &
                                 ",  holgura1 = " & holgura &
                                 ",  consumo2 = " & precio &
                                 ",  holgura2 = " & holgura2 &
                                 ",  costo = " & costo &
                                 ",  fechamodificacion = now() where id_sucursal = " & id_sucursal & " and servicio = " & 2 & ";", False) = 0 Then InsertarServicio(id_sucursal, 2, consumo, holgura, precio, holgura2, costo)

            consumo = txtConsumoMañanaLuz.Text
            holgura = txtHolguraMañanaLuz.Text
            precio = txtConsumoTardeLuz.Text
            holgura2 = txtHolguraTardeLuz.Text
            costo = txtCostoLuz.Text

            If cnx.manipuladorDatos(" update configuracionmediciones set consumo1 = " & consumo &
                                 ",  holgura1 = " & holgura &
                                 ",  consumo2 = " & precio &
                                 ",  holgura2 = " & holgura2 &
                                 ",  costo = " & costo &
                                 ",  fechamodificacion = now() where id_sucursal = " & id_sucursal & " and servicio = " & 3 & ";", False) = 0 Then InsertarServicio(id_sucursal, 3, consumo, holgura, precio, holgura2, costo)

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "InsertarInfo")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "InsertarInfo")
        End Try

    End Sub
    ''' <summary>
    ''' Parameterized insert used only as the fallback from ActualizarInfo; ?p0 through ?p6 bind to
    ''' the arguments in the order given. It has no handler of its own, so a failure is caught and
    ''' logged by the caller's Try.
    ''' </summary>
    Private Sub InsertarServicio(id_sucursal As Int16, servicio As Integer, consumo As Decimal, holgura As Decimal, consumo2 As Decimal, holgura2 As Decimal, costo As Decimal)
        cnx.manipuladorParametros("insert into configuracionmediciones set id_sucursal = ?p0, servicio = ?p1, consumo1 = ?p2, holgura1 = ?p3, consumo2 = ?p4, holgura2 = ?p5, costo = ?p6, fechaalta = now();",
                                  id_sucursal, servicio, consumo, holgura, consumo2, holgura2, costo)
    End Sub
    ''' <summary>
    ''' Loads the combo's branch into the text boxes. Columns are read by position: 1 is servicio,
    ''' and 2 to 6 fill consumption, tolerance, afternoon consumption, afternoon tolerance and cost.
    ''' </summary>
    Private Sub ObtenerMedidasSucursal()
        Dim dt As DataTable
        Try
            dt = Nothing
            dt = New DataTable
            ' A value of 0 or less is treated as no branch chosen.
            If cmbSucursal.SelectedValue > 0 Then
                dt = cnx.DataTable("SELECT id_configuracionmediciones,
servicio,
consumo1,
holgura1,
consumo2,
holgura2,
costo
FROM configuracionmediciones
WHERE id_sucursal = " & cmbSucursal.SelectedValue & ";")

                ' Each row fills the group matching its servicio; any other servicio value is
                ' skipped. A service with no row leaves its boxes as they were: for a branch
                ' holding rows only for servicio 1 and 3, the gas boxes keep the previous text.
                If dt.Rows.Count > 0 Then
                    For i = 0 To dt.Rows.Count - 1
                        Dim dr As DataRow = dt.Rows(i)
                        If dr.Item(1) = 1 Then
                            txtConsumoMañanaAgua.Text = dr.Item(2)
                            txtHolguraMañanaAgua.Text = dr.Item(3)
                            txtConsumoTardeAgua.Text = dr.Item(4)
                            txtHolguraTardeAgua.Text = dr.Item(5)
                            txtCostoAgua.Text = dr.Item(6)
                        End If
                        If dr.Item(1) = 2 Then
                            txtConsumoMañanaGas.Text = dr.Item(2)
                            txtHolguraMañanaGas.Text = dr.Item(3)
                            txtConsumoTardeGas.Text = dr.Item(4)
                            txtHolguraTardeGas.Text = dr.Item(5)
                            txtCostoGas.Text = dr.Item(6)
                        End If
                        If dr.Item(1) = 3 Then
                            txtConsumoMañanaLuz.Text = dr.Item(2)
                            txtHolguraMañanaLuz.Text = dr.Item(3)
                            txtConsumoTardeLuz.Text = dr.Item(4)
                            txtHolguraTardeLuz.Text = dr.Item(5)
                            txtCostoLuz.Text = dr.Item(6)
                        End If
                    Next i
                Else
                    MsgBox("NO EXISTE INFORMACIÓN PARA LA SUCURSAL SELECCIONADA.", MsgBoxStyle.Exclamation, "MI EMPRESA")
                    Limpiar()
                End If
            Else
                MsgBox("ES NECESARIO SELECCIONAR UNA SUCURSAL.", MsgBoxStyle.Exclamation, "MI EMPRESA")
                Limpiar()
            End If

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "ObtenerMedidasSucursal")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "ObtenerMedidasSucursal")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the search combo with active branches (status 1 and venta 1) ordered by id, displaying
    ''' nombre and holding id_sucursal as the value. The connection is closed right after.
    ''' </summary>
    Private Sub ObtieneSucursal()
        Try
            cnx.LlenarCombo("SELECT id_sucursal,nombre FROM sucursal WHERE status = 1 AND venta = 1 ORDER BY id_sucursal;", cmbSucursal, "nombre", "id_sucursal")
            cnx.Desconectar()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "ObtieneSucursal")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "ObtieneSucursal")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the checked list used by Save with branches having venta 1 and a zone. The filter
    ''' differs from the combo's, so a branch can appear in one list and not the other.
    ''' </summary>
    Private Sub LlenarList()
        Try
            cnx.LlenarList("select id_sucursal,nombre from sucursal where venta = 1 and id_zona is not null;",
                           CheckedListSucursal, "nombre", "id_sucursal")
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "LlenarList")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "LlenarList")
        End Try
    End Sub
    Private Sub Imprimir()
        Try

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Imprimir")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Imprimir")
        End Try
    End Sub
    ''' <summary>
    ''' Saves the current boxes to every checked branch. The same fifteen values go to each of them.
    ''' </summary>
    Private Sub Guardar()
        Try
            Dim id_sucursal As Int16

            For Each value In CheckedListSucursal.CheckedIndices
                ' The selection is moved onto each checked index so SelectedValue yields that
                ' item's id_sucursal through the list's value member. As a side effect the last
                ' checked item stays selected.
                CheckedListSucursal.SelectedIndex = value
                id_sucursal = CheckedListSucursal.SelectedValue
                ' Any stored row for the branch, whatever its servicio, sends it to
                ' ActualizarInfo, which inserts a row for any service still missing for that
                ' branch.
                If cnx.DevolverCAMPO(Name, "SELECT id_configuracionmediciones FROM configuracionmediciones WHERE id_sucursal = " & id_sucursal & " limit 1;") = "" Then
                    InsertarInfo(id_sucursal)
                Else
                    ActualizarInfo(id_sucursal)
                End If
            Next
            ' The success message and clearing run after the loop even if a branch's insert or
            ' update failed, because those failures are caught and logged inside InsertarInfo and
            ' ActualizarInfo.
            ShowMessage.ShowMsg("SE GUARDO CON ÉXITO LA INFORMACIÓN.", ShowMsgImage.Info)
            Limpiar()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Guardar")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Guardar")
        End Try
    End Sub
    ''' <summary>
    ''' Shared filter for the consumption and cost boxes. It applies funciones.TAB, then SoloUnPunto
    ''' with the box's current text, then SoloNumeros, all to the same key event.
    ''' </summary>
    Private Sub keypress(cajaTexto As TextBox, e As KeyPressEventArgs)
        funciones.TAB(e)
        funciones.SoloUnPunto(cajaTexto.Text, e)
        funciones.SoloNumeros(e)
    End Sub

    ''' <summary>
    ''' The combo and the list are filled before Limpiar, which clears the inputs and runs the
    ''' check-all toggle over the loaded list.
    ''' </summary>
    Private Sub FormConfiguracionMediciones_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ObtieneSucursal()
        LlenarList()
        Limpiar()
    End Sub

    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        ObtenerMedidasSucursal()
    End Sub

    ''' <summary>
    ''' Checks run in order: the control walk, at least one checked branch, then a Yes/No
    ''' confirmation. Guardar runs only if all three pass.
    ''' </summary>
    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        funciones.RecorrerControles(Me, True)
        ' A true flag after RecorrerControles cancels the save. It is reset here so the next click
        ' starts from False.
        If ModuloVariablesGlobales.validar Then
            ModuloVariablesGlobales.validar = False
            Exit Sub
        End If
        If Not ValidarSucursales() Then
            MsgBox("ES NECESARIO SELECCIONAR AL MENOS UNA SUCURSAL DE LA LISTA.", MsgBoxStyle.Exclamation, "MI EMPRESA")
            Exit Sub
        End If
        If ShowMessage.ShowMsg("¿DESEA GUARDAR LAS MEDICIONES?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = DialogResult.Yes Then
            Guardar()
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Close()
    End Sub

    Private Sub txt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCostoAgua.KeyPress,
        txtCostoGas.KeyPress, txtCostoLuz.KeyPress, txtConsumoTardeAgua.KeyPress, txtConsumoTardeGas.KeyPress,
        txtConsumoTardeLuz.KeyPress, txtConsumoMañanaAgua.KeyPress, txtConsumoMañanaGas.KeyPress,
        txtConsumoMañanaLuz.KeyPress
        keypress(sender, e)
    End Sub

    ''' <summary>
    ''' Tolerance boxes get only the TAB handling, not the dot and digit filters of the other boxes.
    ''' </summary>
    Private Sub txtNum_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHolguraMañanaLuz.KeyPress,
        txtHolguraMañanaGas.KeyPress, txtHolguraMañanaAgua.KeyPress, txtHolguraTardeLuz.KeyPress,
        txtHolguraTardeGas.KeyPress, txtHolguraTardeAgua.KeyPress
        funciones.TAB(e)
    End Sub

    ''' <summary>
    ''' Checks or unchecks every item in the branch list to match the box. Limpiar relies on this
    ''' handler to clear the list.
    ''' </summary>
    Private Sub CheckTodo_CheckedChanged(sender As Object, e As EventArgs) Handles CheckTodo.CheckedChanged
        If CheckTodo.Checked Then
            For x = 0 To CheckedListSucursal.Items.Count - 1
                CheckedListSucursal.SetItemChecked(x, True)
            Next
        Else
            For x = 0 To CheckedListSucursal.Items.Count - 1
                CheckedListSucursal.SetItemChecked(x, False)
            Next
        End If

    End Sub
End Class
