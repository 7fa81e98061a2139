' Lists the purchases of the current branch (IDSucursal) from the compra and proveedor tables and
' shows the line items of one purchase on demand. On load the newest logo and the grid colours are
' set, and Shown resets every filter through Limpiar. The user ticks any mix of the date, invoice
' and supplier boxes, and MostrarCompra joins the enabled ones into one WHERE clause.
' Double-clicking a row reads the hidden id columns 7 and 8 to load its details panel. Both
' queries share the cnx connection, and each closes its reader and then calls Desconectar.
Imports MySql.Data.MySqlClient

Public Class FormMisComprasProveedor
#Region "Private"

    ''' <summary>
    ''' Shared by every query on the form; each reader must be closed before Desconectar so the next
    ''' query can reuse the connection.
    ''' </summary>
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones

    Private Sub FormMisComprasProveedor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'SE LLENA EL VARIABLE CON LA LISTA DE IMAGENES DEL LOGO EN LA BD
        Dim lst As New DataTable
        lst = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        'SE OBTIENE EL ULTIMO LOGO QUE ES EL MAS ACTUAL Y SE ASIGNA A UNA VARIABLE GLOBAL
        For Each c In lst.Rows
            imglogo = funciones.Bytes_Imagen(c(0))
        Next

        'SE MUESTRA EL LOGO EN EL PICTUREBOX
        PictureBox2.Image = imglogo

        'SE DA ESTILO AL GRID
        With DataGridCompra
            ' Row colours alternate between the two styles so adjacent purchases are easier to
            ' tell apart.
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With

    End Sub

    Private Sub FormMisComprasProveedor_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Runs after the form is visible, so every filter starts unchecked and the grid starts
        ' empty each time the form opens.
        Limpiar()

    End Sub

    ''' <summary>
    ''' Builds the WHERE clause from the ticked filters, runs the joined purchase query and fills
    ''' DataGridCompra.
    ''' </summary>
    Private Sub MostrarCompra()

        Dim FechaIni As String = ""
        Dim FechaFin As String = ""
        Dim sql As String = ""
        Dim resp As MySqlDataReader
        Dim Concat As String = ""

        Try

            ' Both dates are converted even when CheckFecha is off; they are only used if the date
            ' filter is ticked.
            FechaIni = funciones.ConvertirFechaaMysql(DateInicio.Text)
            FechaFin = funciones.ConvertirFechaaMysql(DateFin.Text)
            DataGridCompra.Rows.Clear()

            If CheckFecha.Checked = True Then
                ' date() drops the time part, so a purchase made late on the end day still matches
                ' the inclusive range.
                sql = "  date(c.fechaalta) between '" & FechaIni & "' and '" & FechaFin & "'  "
            End If

            If CheckFolio.Checked = True Then
                ' Concat stays " and " once set, so date plus folio yields "date(...) between 'a'
                ' and 'b' and c.factura like '%x%'".
                If sql.Length > 0 Then
                    Concat = " and "
                End If
                sql = sql & Concat & "  c.factura like '%" & MySqlHelper.EscapeString(txtFolio.Text) & "%'  "
            End If


            If CheckProveedor.Checked = True Then

                If sql.Length > 0 Then
                    Concat = " and "
                End If

                ' SelectedValue is ID_PROVEEDOR, the value member set by LlenarCombo when the box
                ' was ticked.
                sql = sql & Concat & "  p.id_proveedor = " & ComboProveedor.SelectedValue & "  "
            End If

            ' With no filter ticked, the clause falls back to purchases dated today, so the WHERE
            ' is never empty.
            If CheckProveedor.Checked = False And CheckFolio.Checked = False And CheckFecha.Checked = False Then

                sql = "  date(c.fechaalta) = date(now())  "

            End If

           
            ' The nested if maps status 1, 2 and 3 to text and any other value to CANCELADA. The
            ' column order must match the grid, because the double-click handler reads id_compra
            ' at index 7 and id_proveedor at index 8.
            resp = cnx.consulta(" select c.fechaalta, " & _
                                                "p.NOMBRE ,c.FACTURA, c.SUBTOTAL,c.descuento,c.iva,c.total,c.id_compra,c.id_proveedor, if(c.status = 1 , 'ACTIVA',if(c.status =2,'REVISADA (INV)',if(c.status=3,'PENDIENTE','CANCELADA')) )  " & _
                                                " from compra c " & _
                                                " inner join proveedor p on (c.ID_PROVEEDOR = p.ID_PROVEEDOR) " & _
                                                " where " & sql & " /*and p.proveedorsucursal = 0*/ and c.id_sucursal = " & IDSucursal & _
                                                " order by c.id_compra; ")

            If resp.HasRows Then

                While resp.Read

                    DataGridCompra.Rows.Add(resp.GetValue(0), resp.GetValue(1), resp.GetValue(2), resp.GetValue(3), resp.GetValue(4), resp.GetValue(5), resp.GetValue(6), resp.GetValue(7), resp.GetValue(8), resp.GetValue(9))

                End While
            End If
            ' The reader is closed before Desconectar, and only on success; the Catch path does
            ' neither.
            resp.Close()
            cnx.Desconectar()

        Catch ex As Exception
            ' On any error, the message is logged, the grid is emptied and the user is told the
            ' search did not complete.
            cnx.Log(ex.Message, Me.Name, "MostrarCompra")
            DataGridCompra.Rows.Clear()
            MessageBox.Show("No se pudo realizar la búsqueda de compras.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click

        ' Hides details from a previous row so they are not shown beside new results.
        PanelDetalles.Visible = False
        MostrarCompra()

    End Sub

    ''' <summary>
    ''' Resets the filters and clears both grids. Unchecking a box fires its CheckedChanged handler
    ''' only when the value actually changes, which then disables its input too.
    ''' </summary>
    Private Sub Limpiar()

        DataGridCompra.Rows.Clear()
        DataDetalles.Rows.Clear()
        lblDetalles.Text = ""
        lblDetalles2.Text = ""
        PanelDetalles.Visible = False
        txtFolio.Text = ""
        txtFolio.Enabled = False
        ComboProveedor.DataSource = Nothing
        CheckFolio.Checked = False
        txtFolio.Text = ""
        txtFolio.Enabled = False
        CheckProveedor.Checked = False
        DateInicio.Enabled = False
        DateFin.Enabled = False
        CheckFecha.Checked = False


    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click

        Me.Close()

    End Sub

    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click

        ' Exports the visible purchase grid, reporting progress through ProgressBarAreas and
        ' lblPorcentaje.
        funciones.GuardarExcel(ProgressBarAreas, DataGridCompra, lblPorcentaje, "", True, True)

    End Sub

    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        
        PanelDetalles.Visible = False

    End Sub

    Private Sub DataGridCompra_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridCompra.CellDoubleClick

        Dim IDCompra As Integer
        Dim IDProveedor As Integer
        Dim resp As MySqlDataReader

        ' A double-click on an empty grid leaves no current row, so nothing is loaded.
        If DataGridCompra.CurrentRow Is Nothing Then Exit Sub

        ' Hidden columns 7 and 8 carry the purchase and supplier ids written by MostrarCompra.
        IDCompra = DataGridCompra.Item(7, DataGridCompra.CurrentRow.Index).Value
        IDProveedor = DataGridCompra.Item(8, DataGridCompra.CurrentRow.Index).Value
        DataDetalles.Rows.Clear()
        lblDetalles.Text = ""
        lblDetalles2.Text = ""

        Try

            ' The join also matches id_sucursal, so detail rows from another branch with the same
            ' id_compra are excluded.
            resp = cnx.consulta("select nombre,cd.cantidadtotal,cd.iva,cd.importe " & _
                                " from compradetalle cd " & _
                                " inner join compra c on (c.id_compra = cd.id_compra and cd.id_sucursal = c.id_sucursal) " & _
                                " inner join articulo a on (cd.id_articulo=a.id_articulo) " & _
                                " where cd.id_compra=" & IDCompra & _
                                "  and id_proveedor=" & IDProveedor & _
                                " and cd.id_sucursal = " & IDSucursal & " ; ")

            If resp.HasRows Then

                While resp.Read

                    DataDetalles.Rows.Add(resp.GetValue(0), resp.GetValue(1), resp.GetValue(2), resp.GetValue(3))

                End While
            End If
            resp.Close()
            cnx.Desconectar()

            ' The labels and panel are only updated after the detail query succeeds.
            lblDetalles.Text = "Compra con factura: " & DataGridCompra.Item(2, DataGridCompra.CurrentRow.Index).Value
            lblDetalles2.Text = "Proveedor: " & DataGridCompra.Item(1, DataGridCompra.CurrentRow.Index).Value
            PanelDetalles.Visible = True

        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Errors are only logged, with no message to the user; the details grid stays empty
            ' from the clear above.
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_CellDoubleClick")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_CellDoubleClick")
        End Try

    End Sub

    Private Sub DateInicio_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateInicio.CloseUp

    End Sub

    Private Sub DateFin_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateFin.CloseUp

    End Sub

    Private Sub CheckFolio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckFolio.CheckedChanged

        ' Unchecking also clears the typed folio and the grid, so stale results are not left under
        ' a removed filter.
        If CheckFolio.Checked Then
            txtFolio.Enabled = True
        Else
            txtFolio.Enabled = False
            txtFolio.Clear()
            DataGridCompra.Rows.Clear()

        End If

    End Sub

    Private Sub CheckProveedor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckProveedor.CheckedChanged

        If CheckProveedor.Checked Then
            ' Only active suppliers with proveedorsucursal = 0 are offered, sorted by name.
            cnx.LlenarCombo("select ID_PROVEEDOR,NOMBRE from proveedor where status=1 and proveedorsucursal=0 order by nombre", ComboProveedor, "NOMBRE", "ID_PROVEEDOR")
        Else
            ComboProveedor.DataSource = Nothing
            DataGridCompra.Rows.Clear()
        End If

    End Sub

    Private Sub CheckFecha_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckFecha.CheckedChanged

        ' The date pickers can only be edited while the date filter is ticked.
        If CheckFecha.Checked Then
            DateInicio.Enabled = True
            DateFin.Enabled = True
        Else
            DateInicio.Enabled = False
            DateFin.Enabled = False
            DataGridCompra.Rows.Clear()
        End If

    End Sub

    Private Sub FormMisComprasProveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            ' The first Escape closes an open details panel, and a second Escape closes the form
            ' through TSSalir.
            Case Keys.Escape

                If PanelDetalles.Visible Then
                    PanelDetalles.Visible = False
                Else
                    TSSalir.PerformClick()
                End If

        End Select

    End Sub

#End Region

End Class
