''' <summary>
''' Lists unpaid, active payables of branch-flagged suppliers in a grid and stamps one typed invoice
''' number onto every ticked row. MostrarFacturas joins cuentaporpagar to proveedor, optionally
''' narrowed to the supplier in ComboProveedor when CheckProveedor is ticked, and refills the grid;
''' it runs when the form is shown, on search, and at the end of GuardarFactura. GuardarFactura
''' sends one update per checked row, keyed by that row's ids. The form-level cnx object serves
''' every query and is disconnected after each grid load.
''' </summary>
Public Class FormAsignarFactura

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

#Region " Metodo "
    Private Sub FormAsignarFactura_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Errors are logged, not raised, so a failed query leaves the grid cleared; the reader and
    ''' connection are closed in Finally either way.
    ''' </summary>
    Private Sub MostrarFacturas()
        Dim sucursal As String = ""
        Dim factura As String = ""
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader = Nothing

        ' The filter is added only when the box is ticked and a supplier is selected; otherwise
        ' sucursal stays empty and every qualifying supplier is listed.
        If CheckProveedor.Checked AndAlso ComboProveedor.SelectedValue IsNot Nothing Then
            sucursal = " and c.id_proveedor = " & ComboProveedor.SelectedValue & " "
        End If

        Try
            DataGridFactura.Rows.Clear()
            ' Column 5 receives the invoice value in Rows.Add below, so typing there is capped at
            ' 45 characters.
            CType(DataGridFactura.Columns(5), DataGridViewTextBoxColumn).MaxInputLength = 45

            dr = cnx.consulta(" SELECT  c.fechaalta, c.id_proveedor,  Nombre, total, c.factura, id_cuentaporpagar " & _
                              " From  cuentaporpagar c " & _
                              " INNER Join  proveedor p ON (c.id_proveedor = p.ID_PROVEEDOR) " & _
                              " WHERE  p.PROVEEDORSUCURSAL = 1 And pagado = 0  AND c.status = 1 " & sucursal & " ; ")
            If dr.HasRows Then

                Do While dr.Read()
                    ' A null invoice becomes an empty string so the cell shows blank.
                    If Not dr.GetValue(4) Is DBNull.Value Then
                        factura = dr.GetValue(4)
                    Else
                        factura = ""

                    End If
                    ' The leading 0 leaves the selection checkbox unticked; the value order must
                    ' match the grid columns, since GuardarFactura reads the ids back by column
                    ' name.
                    Me.DataGridFactura.Rows.Add(0, dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), factura, dr.GetValue(5))

                Loop
            End If
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarFacturas")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarFacturas")
        Finally
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then
                dr.Close()
            End If
            cnx.Desconectar()
        End Try
    End Sub

#End Region

    Private Sub FormAsignarFactura_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        MostrarFacturas()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        MostrarFacturas()
    End Sub

    Private Sub CheckProveedor_CheckedChanged(sender As Object, e As EventArgs) Handles CheckProveedor.CheckedChanged
        If CheckProveedor.Checked Then
            ' Each item displays nombre and carries id_proveedor as SelectedValue, which the
            ' filter in MostrarFacturas uses.
            cnx.LlenarCombo("select * from proveedor where status=1 and proveedorsucursal=1;", ComboProveedor, "nombre", "id_proveedor")
        Else
            ComboProveedor.DataSource = Nothing
        End If
    End Sub

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        GuardarFactura()
    End Sub

    Private Sub GuardarFactura()
        Try
            If txtFactura.Text.Trim = "" Then
                ShowMessage.ShowMsg("Es necesario especificar la factura")
                txtFactura.Focus()
                Exit Sub
            End If

            ' Only an Ok answer saves, but the grid is reloaded either way, clearing all ticks.
            If funciones.MensajeRespuesta("¿Desea guardar las facturas de las compras?") = MsgBoxResult.Ok Then
                For Each row As Object In DataGridFactura.Rows
                    Dim cell As DataGridViewCheckBoxCell = TryCast(row.Cells("Seleccionar"), DataGridViewCheckBoxCell)
                    ' A checkbox whose value is Nothing converts to False, so untouched rows are
                    ' skipped.
                    If Convert.ToBoolean(cell.Value) Then
                        If Trim(txtFactura.Text).Length > 0 Then
                            ' Matching both id_cuentaporpagar and id_proveedor limits each update
                            ' to the one payable shown in that row; the invoice text is escaped
                            ' before being embedded.
                            cnx.manipuladorDatos(" update cuentaporpagar set  " & _
                                    "factura = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtFactura.Text.Trim) & "', " & _
                                    " actualizacion = now()" & _
                                    " WHERE" & _
                                    " id_cuentaporpagar = " & row.cells("id_cuentaporpagar").value & " " & _
                                    " and id_proveedor = " & row.cells("ID_PROVEEDOR").value & " " & _
                                    ";", False)
                        End If
                    End If
                Next
            End If
            ' Reloading shows the saved invoice numbers and resets every selection.
            MostrarFacturas()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "GuardarFactura")
        End Try
    End Sub

    Private Sub DataGridFactura_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridFactura.EditingControlShowing
        'Referencia el control de la columna actual y,
        'si es un TextBox, escribe el texto en mayúsculas
        If TypeOf e.Control Is TextBox Then
            CType(e.Control, TextBox).CharacterCasing = CharacterCasing.Upper
        End If

    End Sub
End Class
