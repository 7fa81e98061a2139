' Handles the customer-service sales form's grid clicks, text-field key filters, branch and
' platform combos, and the writing of courtesy records to the MySQL database. Grid clicks read
' fixed column positions of DataGridVenta. They set the shared fields id_padre,
' id_producto_cambio, promocion, cantidadPromo and IDPromo, then pick between article, promotion
' or family buttons. The branch combo is filled either with every sales branch or only those
' mapped to the colony in lbIDColonia and lbIDColSuc. Changing the platform checks the selected
' branch against it and may clear the current sale. Errors are caught in each handler and sent to
' cnx.Log instead of being raised.
Imports DevComponents.DotNetBar
Imports MySql.Data.MySqlClient

Partial Public Class FormVentaAtencionClientes
    Inherits System.Windows.Forms.Form


    Private Sub TimerMoverPanel_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMoverPanel.Tick
        ' Adds the cursor's movement since curloc to panloc, so the panel keeps its offset to the
        ' pointer; e.g. panloc (100,50), curloc (120,60) and cursor (150,90) put the panel at
        ' (130,80).
        panelNotas.Location = panloc - curloc + Cursor.Position
        setPositions()
    End Sub

    ''' <summary>
    ''' Column 0 holds a quantity only on promotion header rows; rows with it empty are articles
    ''' whose column 1 is remaining stock. Columns 2, 7, 8, 11 and 12 hold the article id, parent
    ''' id, swap id, promotion flag and promotion id. The values chosen here drive which buttons the
    ''' next click offers.
    ''' </summary>
    Private Sub DataGridVenta_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridVenta.CellClick

        Dim productoCambio As Boolean = False
        Dim existencia As Decimal = 0
        Dim contador As Decimal = 0
        Dim id As Integer = 0
        Dim esPromo As Integer = 0
        Try

            ' A click on the header row (index -1) jumps straight to the end label without
            ' changing any state.
            If e.RowIndex = -1 Then GoTo salir
            'OBTIENE EL ID PADRE DE LA PROMOCION PARA PODER SELECCIONAR OR PASAR EL DESCUENTO CON EL CLICK SIGUIENTE
            id_producto_cambio = 0
            ' Both ids are reset first so values from an earlier click never carry into this one.
            id_padre = 0
            If DataGridVenta.Rows(e.RowIndex).Cells(0).Value.ToString = "" Then
                If DataGridVenta.Rows(e.RowIndex).Cells(1).Value.ToString <> "" Then
                    existencia = CDec(DataGridVenta.Rows(e.RowIndex).Cells(1).Value)
                    If existencia > 0 Then
                        id = CInt(DataGridVenta.Rows(e.RowIndex).Cells(2).Value)
                        id_padre = CInt(DataGridVenta.Rows(e.RowIndex).Cells(7).Value)
                        IDPromo = DataGridVenta.Rows(e.RowIndex).Cells(12).Value.ToString
                        ' When column 8 is filled the row is a swap: buttons are built for the
                        ' column 8 article, while id_producto_cambio keeps the column 2 article
                        ' being replaced. Otherwise both ids are the same article.
                        If DataGridVenta.Rows(e.RowIndex).Cells(8).Value.ToString <> "" Then
                            id = CInt(DataGridVenta.Rows(e.RowIndex).Cells(8).Value)
                            id_producto_cambio = CInt(DataGridVenta.Rows(e.RowIndex).Cells(2).Value)
                            productoCambio = True
                        Else
                            id_producto_cambio = id
                        End If
                        ' A value of 1 in column 11 marks the row as belonging to a promotion.
                        If DataGridVenta.Rows(e.RowIndex).Cells(11).Value = 1 Then
                            promocion = True
                        Else
                            promocion = False
                        End If
                        'CREAMOS BOTONES DE LOS ARTICULOS
                        CrearBotonesArticulos(id, id_padre, promocion, productoCambio)
                    Else
                        ' Stock of zero or less is treated as an article that has already been
                        ' swapped.
                        ShowMessage.ShowMsg("El artículo ya ha sido cambiado", ShowMsgImage.Alert)
                    End If
                Else
                    ' A row with neither quantity nor stock falls back to the top-level family
                    ' buttons.
                    MostrarBotonesFamilia(0)
                End If
            Else
                cantidadPromo = CDec(DataGridVenta.Rows(e.RowIndex).Cells(0).Value)
                id = CInt(DataGridVenta.Rows(e.RowIndex).Cells(2).Value)
                esPromo = CInt(DataGridVenta.Rows(e.RowIndex).Cells(11).Value)

                ' Promotion rows return here with id_padre and id_producto_cambio already reset to
                ' 0.
                If esPromo = 1 Then Exit Sub

                ' Sums the quantities of promotion rows whose parent (column 7) is this row's
                ' article. For example, a header with quantity 3 and two children of 1 gives 2, so
                ' promotion buttons are still offered. A third child makes it 3, which switches
                ' back to family buttons.
                For i As Integer = 0 To DataGridVenta.RowCount - 1 Step 1
                    If id = DataGridVenta.Rows(i).Cells(7).Value And DataGridVenta.Rows(i).Cells(11).Value = 1 Then
                        contador = contador + DataGridVenta.Rows(i).Cells(0).Value
                    End If
                Next

                If cantidadPromo > contador Then
                    CrearBotonesPromocion(CInt(DataGridVenta.Rows(e.RowIndex).Cells(2).Value))
                Else
                    MostrarBotonesFamilia(0)
                    id_producto_cambio = 0
                    id_padre = 0
                    GoTo salir
                End If
                ' id_padre is set only when building the promotion buttons actually put controls
                ' in PanelArticulos.
                If PanelArticulos.Controls.Count > 0 Then
                    id_padre = CInt(DataGridVenta.Rows(e.RowIndex).Cells(7).Value)
                End If

            End If
salir:
        Catch ex As Exception
            cnx.Desconectar()
            ' Errors are logged under the name DataGridVenta_DobleClick, not under this handler's
            ' name.
            cnx.Log(ex.Message, Me.Name, "DataGridVenta_DobleClick")
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the grid to ventas.VentaTable and clears that table's rows, so the grid and the
    ''' underlying table are emptied together. The displayed total is then reset and the family
    ''' buttons are shown again.
    ''' </summary>
    Private Sub btnLimpiaLista_Click(sender As Object, e As EventArgs) Handles btnLimpiaLista.Click
        Try
            'llama al Data grid view de la forma ventas 
            DataGridVenta.DataSource = ventas.VentaTable
            'Actualiza la información del datagrid
            Dim dt As DataTable = DataGridVenta.DataSource
            'Borra los articulos
            dt.Rows.Clear()
            txtTotalVenta.Text = "0.00"
            MostrarBotonesFamilia(0)
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "btnLimpiaLista_Click")
        End Try

    End Sub

    Private Sub txtObservacion_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtObservacion.KeyPress
        funciones.SinComillas(txtObservacion.Text, e)
    End Sub

    Private Sub txtDetalles_KeyPress_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDetalles.KeyPress
        Try
            funciones.SinComillas(txtDetalles.Text, e)
            ' Typing marks the record for update only when a customer was found and its id label
            ' is not blank.
            If encontrado = True And Not Trim(lbIDCliente.Text) = "" Then actualizar = True
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "txtDetalles_KeyPress_1")
        End Try

    End Sub

    Private Sub txtComentarios_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtComentarios.KeyPress
        Try
            funciones.SinComillas(txtComentarios.Text, e)
            If encontrado = True And Not Trim(lbIDCliente.Text) = "" Then actualizar = True
            ' Enter (character 13) moves focus on to the branch combo.
            If Asc(e.KeyChar) = 13 Then cmbSucursales.Focus()
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "txtComentarios_KeyPress")
        End Try

    End Sub

    ''' <summary>
    ''' Returns a new table with the same columns, holding copies of the rows that match the filter,
    ''' in sort order. The source table is left unchanged. An empty filter keeps all rows.
    ''' </summary>
    Function SelectDataTable(dt As DataTable, filter As String, sort As String) As DataTable
        Dim ReturnTable As DataTable = dt.Clone

        For Each Row As DataRow In dt.Select(filter, sort)
            ReturnTable.ImportRow(Row)
        Next

        Return ReturnTable
    End Function

    Private Sub txtDetalles_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDetalles.KeyDown
        ' Clearing the clipboard on every key press in these fields means a paste shortcut finds
        ' nothing to paste, because the Ctrl key press clears it first.
        Clipboard.Clear()
    End Sub

    Private Sub txtComentarios_KeyDown(sender As Object, e As KeyEventArgs) Handles txtComentarios.KeyDown
        Clipboard.Clear()
    End Sub

    Private Sub txtColonia_KeyDown(sender As Object, e As KeyEventArgs) Handles txtColonia.KeyDown
        Clipboard.Clear()
    End Sub

    Private Sub txtCalle_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCalle.KeyDown
        Clipboard.Clear()
    End Sub

    Private Sub txtTelefono_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTelefono.KeyDown
        Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' Lists only branches flagged for sales and active. Setting SelectedValue to 0 starts the
    ''' combo with no branch chosen.
    ''' </summary>
    Private Sub llenarSucursales()
        cnx.LlenarCombo("select id_sucursal,nombre from sucursal where venta=1 and status=1;", cmbSucursales, "nombre", "id_sucursal")
        cmbSucursales.SelectedValue = 0
    End Sub

    Private Sub llenarSucursalQueCorresponde()
        ' Restricts the combo to branches mapped to the current colony and colony-branch ids. The
        ' GROUP BY lists each branch once even when it has several mappings.
        cnx.LlenarCombo("select s.id_sucursal,s.nombre from coloniaporsucursal c inner join sucursal s on (s.id_sucursal=c.id_sucursal) where c.id_colonia='" + MySqlHelper.EscapeString(lbIDColonia.Text) + "' and c.id_coloniasucursal='" + MySqlHelper.EscapeString(lbIDColSuc.Text) + "' and c.status=1 group by c.id_sucursal;", cmbSucursales, "nombre", "id_sucursal")
        cmbSucursales.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Checked shows every sales branch. Unchecked shows the colony's mapped branches, or every
    ''' branch when no mapping row exists. When either colony label is blank, the combo is left as
    ''' it was.
    ''' </summary>
    Private Sub checkSucursales_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkSucursales.CheckedChanged
        Try
            If checkSucursales.Checked = True Then
                llenarSucursales()
            Else
                If Trim(lbIDColonia.Text).Length > 0 And Trim(lbIDColSuc.Text).Length > 0 Then
                    If Not cnx.devolverRegistro(Me.Name, "select s.id_sucursal,s.nombre from coloniaporsucursal c inner join sucursal s on (s.id_sucursal=c.id_sucursal) where c.id_colonia='" + MySqlHelper.EscapeString(lbIDColonia.Text) + "' and c.id_coloniasucursal='" + MySqlHelper.EscapeString(lbIDColSuc.Text) + "' and c.status=1;") Then
                        llenarSucursales()
                    Else
                        cnx.LlenarCombo("select s.id_sucursal,s.nombre from coloniaporsucursal c inner join sucursal s on (s.id_sucursal=c.id_sucursal) where c.id_colonia='" + MySqlHelper.EscapeString(lbIDColonia.Text) + "' and c.id_coloniasucursal='" + MySqlHelper.EscapeString(lbIDColSuc.Text) + "' and c.status=1 group by c.id_sucursal;", cmbSucursales, "nombre", "id_sucursal")
                        cmbSucursales.SelectedValue = 0
                    End If
                End If
            End If
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "checkSucursales_CheckedChanged")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "checkSucursales_CheckedChanged")
        End Try
    End Sub

    Private Sub btnCerrarCaja_Click(sender As Object, e As EventArgs) Handles btnCerrarCaja.Click
        'checa si hay productos en la venta
        If DataGridVenta.RowCount > 0 Then
            ' Application.Restart ends the session. The wording warns that items already in the
            ' grid will be lost.
            If funciones.MensajeRespuesta("TIENE UNA VENTA EN PROCESO. " + vbNewLine + "SE BORRARÁ LA INFORMACIÓN" + vbNewLine + "¿DESEA CONTINUAR?") = MsgBoxResult.Ok Then Application.Restart()
        Else
            If funciones.MensajeRespuesta("¿ESTÁ SEGURO QUE DESEA CERRAR SESIÓN?") = MsgBoxResult.Ok Then Application.Restart()
        End If
    End Sub

    Private Sub btnDirectorio_Click(sender As Object, e As EventArgs)
        ' Opens the branch directory without blocking this form.
        FormDirectorioSucursales.Show()
    End Sub

    Private Sub txtTelefono_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTelefono.Leave
        ' Searches only for numbers of at least 6 characters, and only while no customer is loaded
        ' and no new record is being entered, so leaving the field again does not repeat the
        ' lookup.
        If Trim(txtTelefono.Text).Length >= 6 And encontrado = False And registroNuevo = False Then
            BusquedaCliente()
        End If
    End Sub

    Private Sub btnQuejas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuejas.Click
        ' The quotes form opens modally only when ventas.tienePermisoForm grants access to it.
        If ventas.tienePermisoForm("FormAltaQuejas") Then
            FormAltaQuejas.ShowDialog()
        Else
            ShowMessage.ShowMsg("NO TIENE PERMISO DE ACCESO A ALTA DE QUEJAS.", ShowMsgImage.Security)
        End If
    End Sub

    Private Sub checkHora_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkHora.CheckedChanged
        ' The time panel is editable only while the box is checked, and focus goes to the time
        ' field.
        If checkHora.Checked = True Then
            panelHora.Enabled = True
            txtHora.Focus()
        Else
            panelHora.Enabled = False
        End If

    End Sub

    Private Sub cmbMedios_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbMedios.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub btnColonias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColonias.Click
        If Trim(txtColonia.Text).Length > 0 Then
            ' The trimmed colony name is handed to FormColoniasPDF before it is shown; an empty
            ' name shows an alert and returns focus to the field.
            FormColoniasPDF.strColonia = Trim(txtColonia.Text)
            FormColoniasPDF.Show()
        Else
            ShowMessage.ShowMsg("Introduce el nombre de la colonia.", ShowMsgImage.Alert)
            txtColonia.Focus()
        End If
    End Sub


    Private Sub BTN1_Click(sender As Object, e As EventArgs) Handles BTN1.Click
        Try

            Dim ids As String = ""
            ' Joins the id_articulo of every grid row into a comma list, e.g. rows 5, 7, 9 give
            ' "5,7,9" after the trailing comma is trimmed.
            For i As Integer = 0 To DataGridVenta.Rows.Count - 1 Step 1
                ids += DataGridVenta.Rows(i).Cells("id_articulo").Value & ","
            Next
            ids = ids.TrimEnd(",")

            ' The branch filter is added only when a branch is selected and the "all branches" box
            ' is checked; otherwise the report covers every branch.
            If cmbSucursales.SelectedValue > 0 And checkSucursales.Checked Then
                FormProducciones.sucursal = " AND id_sucursal = " & cmbSucursales.SelectedValue
            Else
                FormProducciones.sucursal = ""
            End If
            FormProducciones.reporte = True
            FormProducciones.articulos = "AND i.id_articulo IN(" & ids & ")"
            FormProducciones.TSExcel.Visible = False
            FormProducciones.ShowDialog()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "BTN1_Click")
        End Try


    End Sub

    Private Sub btnApartado_Click(sender As Object, e As EventArgs) Handles btnApartado.Click
        ' Opens special orders in call-center mode with print, finish-sale and delete hidden and
        ' charging disabled.
        FormPedidosEspeciales.TSImprimir.Enabled = False
        FormPedidosEspeciales.TSImprimir.Visible = False
        FormPedidosEspeciales.TSTerminarVenta.Enabled = False
        FormPedidosEspeciales.TSTerminarVenta.Visible = False
        FormPedidosEspeciales.TSEliminar.Enabled = False
        FormPedidosEspeciales.TSEliminar.Visible = False
        FormPedidosEspeciales.btnCobrar.Enabled = False
        FormPedidosEspeciales.callCenter = True
        FormPedidosEspeciales.Show()
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        'cambiamos la lista dependiendo de la sucursal seleccionada
        panelNotas.Visible = False
        ' Applies the price list of the branch chosen in comboSucursal, then rebuilds the family
        ' buttons so they use it.
        ListaPrecios = comboSucursal.SelectedValue
        CrearBotonesFamilia()
    End Sub

    ''' <summary>
    ''' Creates a courtesy and returns its new id, or 0 on any database or other error. The value
    ''' returned by the insert call is used as the id. The code column is first filled with a
    ''' timestamp, then overwritten with that id, and a matching cortesiasucursal row is added.
    ''' </summary>
    Private Function AgregarCortesia(EMPRESA As String, CANTIDAD As Integer, ID_USUARIOAUTORIZA As Integer, ID_USUARIOAUTORIZASUCURSAL As Integer, Optional ID_ARTICULO As String = "", Optional id_venta As Integer = 0) As Integer
        Dim descripcionArticulo As String = ""

        Dim SQL As String = ""
        Dim id_sucursal As String = ""
        Dim estatus As Integer = 0
        Dim ID_CORTESIA As Integer = 0
        Try
            ' The article clause is added only when an article id is given, and ends in a comma so
            ' it joins the rest of the SET list.
            If ID_ARTICULO.Length > 0 Then
                descripcionArticulo = " id_articulo = " & ID_ARTICULO & " ,"

            End If

            ' The owning branch is the active one flagged as server.
            id_sucursal = cnx.DevolverCAMPO(Me.Name, "select id_sucursal from sucursal where status=1 and servidor=1;")

            SQL = " insert into cortesia set " & descripcionArticulo & " id_sucursal = " & id_sucursal & ",  empresa = '" & MySqlHelper.EscapeString(If(EMPRESA, "")) & "',  cantidad = " & CANTIDAD & ",  codigo = unix_timestamp(),  fechaalta = now(),  status = 1, id_usuarioautoriza = " & ID_USUARIOAUTORIZA & ",  id_usuarioautorizasucursal = " & ID_USUARIOAUTORIZASUCURSAL & ",  id_venta = " & id_venta & "  ;"
            ID_CORTESIA = cnx.manipuladorDatos(SQL, True)

            SQL = " update cortesia set codigo=" & ID_CORTESIA & ",  ID_SUCURSALACTUALIZA = " & ModuloVariablesGlobales.IDSucursal & "  where id_cortesia=" & ID_CORTESIA & "  and id_sucursal=" & id_sucursal & ";"
            cnx.manipuladorDatos(SQL, False)

            estatus = 1
            ' The branch row is written with a fixed id_sucursal of 30 and status 1.
            SQL = " insert into cortesiasucursal set  id_sucursalalta = " & id_sucursal & ",  id_cortesia = " & ID_CORTESIA & ",  id_cortesiasuc = " & id_sucursal & ",   id_sucursal = 30,  status = " & estatus & ",  fechaalta = now()  ;" 'corte manual

            cnx.manipuladorDatos(SQL, False)


            AgregarCortesia = ID_CORTESIA

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "AgregarCortesia")
            AgregarCortesia = 0
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "AgregarCortesia")
            AgregarCortesia = 0
        End Try

    End Function

    ''' <summary>
    ''' When checked, removes every grid row whose ID_ARTICULO is 1311 and recalculates the total
    ''' after each removal. The loop walks backwards so removals do not shift rows not yet visited.
    ''' The index check skips positions the grid no longer has if a removal dropped more than one
    ''' row.
    ''' </summary>
    Private Sub checkPasoporel_CheckedChanged(sender As Object, e As EventArgs) Handles checkPasoporel.CheckedChanged
        Try
            If checkPasoporel.Checked Then
                If DataGridVenta.RowCount > 0 Then
                    For index = DataGridVenta.RowCount - 1 To 0 Step -1
                        If index < DataGridVenta.RowCount AndAlso DataGridVenta.Rows(index).Cells("ID_ARTICULO").Value = 1311 Then
                            EliminaProductoLista(CInt(DataGridVenta.Rows(index).Cells("ID_ARTICULO").Value), CInt(DataGridVenta.Rows(index).Cells("promo").Value), DataGridVenta.Rows(index).Cells("id_promocion").Value, DataGridVenta.Rows(index).Cells("id_depende").Value)
                            CalcularTotalVenta()
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "checkPasoporel_CheckedChanged")
        End Try
    End Sub

    Private Sub cmbPlataformas_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbPlataformas.SelectedValueChanged
        Dim banderaValida As Boolean
        Try
            banderaValida = True
            ' abortaValueChanged lets the form suppress this handler.
            If abortaValueChanged Then Exit Sub
            banderaValida = fnValidaSucursalPlataforma()
            If DataGridVenta.RowCount > 0 Then
                ' With items in the sale, platform ids above 2 call Limpiar(True) and the others
                ' Limpiar(False).
                If cmbPlataformas.SelectedValue > 2 Then
                    Limpiar(True)
                Else
                    Limpiar(False)
                End If
            End If

        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "cmbPlataformas_SelectedValueChanged")
        End Try


    End Sub

    ''' <summary>
    ''' Returns False when the selected branch fails either platform rule, and True when no branch
    ''' is selected or both rules pass. If an exception occurs, the result is never assigned and the
    ''' function returns the Boolean default, False.
    ''' </summary>
    Private Function fnValidaSucursalPlataforma() As Boolean

        Dim banderavalida As Boolean = True
        Dim ResSUCURSALES As String = ""
        Dim ResPLATAFORMA As String = ""
        Dim ResPLAT As String = ""
        Try
            If cmbSucursales.SelectedValue > 0 Then
                ' The setting holds a comma list of branch ids allowed for this platform name;
                ' e.g. "3,5" with branch 4 selected finds no row and rejects the branch. An empty
                ' setting skips this check.
                ResSUCURSALES = cnx.DevolverCAMPO(Me.Name, "Select Valor From ConfiguracionesAuditoria where configuracion like 'SUCURSALES APLICA PLATAFORMA " & MySqlHelper.EscapeString(cmbPlataformas.Text) & "';")
                If ResSUCURSALES <> "" Then
                    If Not cnx.devolverRegistro(Me.Name, "SELECT ID_SUCURSAL FROM sucursal WHERE ID_SUCURSAL IN (" & ResSUCURSALES & ") AND ID_SUCURSAL = " & cmbSucursales.SelectedValue & ";") Then
                        ShowMessage.ShowMsg("LA SUCURSAL " & cmbSucursales.Text & " NO APLICA PARA LA PLATAFORMA " & cmbPlataformas.Text & ", VERIFIQUE POR FAVOR...")
                        banderavalida = False
                    End If
                End If

                ' The branch's own list of delivery platforms; when it is empty, any platform is
                ' accepted.
                ResPLATAFORMA = cnx.DevolverCAMPO(Me.Name, "SELECT IFNULL(PLATAFORMAREPARTO,'') PLATAFORMAREPARTO FROM SUCURSAL WHERE ID_SUCURSAL = " & cmbSucursales.SelectedValue & ";")
                If ResPLATAFORMA <> "" Then
                    If Not cnx.devolverRegistro(Me.Name, "SELECT ID_PLATAFORMA FROM PLATAFORMA WHERE ID_PLATAFORMA IN (" & ResPLATAFORMA & ") AND ID_PLATAFORMA = " & cmbPlataformas.SelectedValue & ";") Then
                        ' On rejection, the allowed platforms are named in the message through
                        ' GROUP_CONCAT.
                        ResPLAT = cnx.DevolverCAMPO(Me.Name, "SELECT GROUP_CONCAT(NOMBRE) NOMBRE FROM PLATAFORMA WHERE ID_PLATAFORMA IN (" & ResPLATAFORMA & ");")
                        ShowMessage.ShowMsg("LA SUCURSAL " & cmbSucursales.Text & " SOLO APLICA PARA PEDIDOS DE LAS PLATAFORMAS " & ResPLAT & ", VERIFIQUE POR FAVOR...")
                        banderavalida = False
                    End If
                End If
            End If

            fnValidaSucursalPlataforma = banderavalida

        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "fnValidaSucursalPlataforma")
        End Try
    End Function


End Class
