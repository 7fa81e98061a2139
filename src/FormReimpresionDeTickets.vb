' Lets a user look up the sales, cash withdrawals, or purchases and expenses recorded on one day,
' optionally narrowed to one branch and one folio, and reprint the ticket of the selected row. The
' checked radio button decides which query mostrarTickets builds. Every query puts the folio in
' column 0, the branch id in column 1 and the branch name in column 2, and the reprint and detail
' handlers read these back by position or name. A reprint needs a reason and is written to the
' audit log. Double-clicking a sale opens a panel with its lines, and keyboard shortcuts call the
' same handlers as the toolbar buttons.
Imports MySql.Data.MySqlClient

Public Class FormReimpresionDeTickets

    ''' <summary>
    ''' Database helper used here for queries, combo filling, error logging and auditing.
    ''' </summary>
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    ''' <summary>
    ''' Supplies the reprint routines that are chosen by the ticket type of the selected row.
    ''' </summary>
    Private ventas As New ClassVentaAC
    ''' <summary>
    ''' Gets this form once it is shown, to apply the current profile's permissions.
    ''' </summary>
    Private perfil As New ClassPerfiles

    ''' <summary>
    ''' The detail panel is hidden before the form closes, whether or not it was open.
    ''' </summary>
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        If panelDetallesVenta.Visible = True Then
            panelDetallesVenta.Visible = False
        End If
        Me.Close()
    End Sub

    Private Sub FormReimpresionDeTickets_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'IMAGEN DE LOGO
        Dim DT As New DataTable
        ' Only images with status 1 are read; if several rows match, the loop leaves the image of
        ' the last one in imglogo.
        DT = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each A As Object In DT.Rows
            imglogo = funciones.Bytes_Imagen(A(0))
        Next

        PictureBox1.BackgroundImage = imglogo

        ' The union adds an entry with id 0 ahead of the real branches; elsewhere an id of 0 means
        ' no branch filter.
        cnx.LlenarCombo("select 'TODAS LAS SUCURSALES' as nombre, 0 as id_sucursal union select nombre, id_sucursal from sucursal where venta=1 and status=1;", cmbSucursal, "nombre", "id_sucursal")
    End Sub

    Private Sub FormReimpresionDeTickets_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        perfil.PermisosVentana(Me)

        panelDetallesVenta.Visible = False

        ' Selects the id 0 entry so a first search covers all branches.
        cmbSucursal.SelectedValue = 0

        ' Profile 5 may pick today as the latest date, while any other profile is limited to
        ' yesterday or earlier; the picker starts on that latest allowed date.
        If IDPerfil = 5 Then
            dateFecha.MaxDate = fechaHora.Date
            dateFecha.Value = dateFecha.MaxDate
        Else
            dateFecha.MaxDate = Now.AddDays(-1)
            dateFecha.Value = dateFecha.MaxDate
        End If

        rbVenta.Checked = True

    End Sub

    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        mostrarTickets()
    End Sub

    ''' <summary>
    ''' Builds one query for the checked ticket type from the selected day, branch and optional
    ''' folio, binds the result to the grid, styles it and marks cancelled rows; any exception is
    ''' logged instead of shown.
    ''' </summary>
    Private Sub mostrarTickets()
        Dim SQL As String = ""
        Dim condicion As String = ""
        Dim condicionSucursal As String = ""
        Dim condicionFolio As String = ""

        Try
            If panelDetallesVenta.Visible = True Then
                panelDetallesVenta.Visible = False
            End If

            ' Clearing first means a failing query, or no checked type, leaves an empty grid
            ' instead of the previous results.
            DataGridView1.DataSource = Nothing


            If rbVenta.Checked = True Then

                If Trim(txtFolio.Text).Length > 0 Then
                    ' The folio is trimmed and escaped before it is placed inside quotes; a blank
                    ' folio adds no condition.
                    condicionFolio = " and v.id_venta='" & MySqlHelper.EscapeString(Trim(txtFolio.Text)) & "' "
                End If


                ' date() drops the time part, so any record from the chosen day matches.
                condicion = " date(v.fechaalta)='" & funciones.ConvertirFechaaMysql(dateFecha.Value) & "' "

                ' The id 0 entry means all branches, so no branch condition is added.
                If cmbSucursal.SelectedValue > 0 Then
                    condicionSucursal = " and v.id_sucursal='" & cmbSucursal.SelectedValue & "' "
                End If

                SQL = "select v.id_venta as FOLIO,v.id_sucursal,s.nombre as SUCURSAL,v.fechaalta as FECHA,t.tipo as TIPO,v.PAGOTOTAL,v.alias_cliente as CLIENTE, if(v.status=1,'ACTIVO','CANCELADO') as ESTADO,concat(u.nombre,' ',ifnull(u.apellido,'')) as USUARIO from venta v " &
                " inner join tipoventa t on (t.id_tipoventa=v.id_tipoventa)" &
                " inner join usuario u on (u.id_usuario=v.id_usuario and u.id_sucursal=v.id_usuariosucursal)" &
                " inner join sucursal s on (s.id_sucursal=v.id_sucursal)" &
                " where " & condicion & condicionSucursal & condicionFolio & " order by id_venta asc;"

            ElseIf rbRetiro.Checked Then

                condicion = " date(c.fechaalta)='" & funciones.ConvertirFechaaMysql(dateFecha.Value) & "' "

                If cmbSucursal.SelectedValue > 0 Then
                    condicionSucursal = " and c.id_sucursal='" & cmbSucursal.SelectedValue & "' "
                End If

                If Trim(txtFolio.Text).Length > 0 Then
                    condicionFolio = " and c.id_movimientocaja='" & MySqlHelper.EscapeString(Trim(txtFolio.Text)) & "' "
                End If

                ' Only movement types 1 and 5 are listed, ordered by id_tipoventa, which also
                ' picks the CAJA or REPARTIDOR label.
                SQL = "select c.ID_MOVIMIENTOCAJA as FOLIO,c.ID_SUCURSAL,s.nombre as SUCURSAL,concat(t.descripcion,' ',if(c.id_tipoventa=1,'CAJA','REPARTIDOR')) as MOVIMIENTO, c.CANTIDAD,c.FECHAALTA as FECHA,concat(u.nombre,' ',ifnull(u.apellido,'')) as USUARIO,concat(u2.nombre,ifnull(u2.apellido,'')) as AUTORIZA,if(c.status=1,'ACTIVO','CANCELADO') as ESTADO" &
                " from cajamovimiento c " &
                "inner join tipomovimientocaja t on (t.id_tipomovimientocaja=c.id_tipomovimientocaja) " &
                "inner join usuario u on (u.id_usuario=c.id_usuario and u.id_sucursal=c.id_usuariosucursal) " &
                "inner join usuario u2 on (u2.id_usuario=c.id_autoriza and u2.id_sucursal=c.id_autorizasucursal) " &
                "inner join sucursal s on (s.id_sucursal=c.id_sucursal)" &
                " where " & condicion & condicionSucursal & condicionFolio & " and c.id_tipomovimientocaja in (1,5) ORDER BY c.id_tipoventa asc; ;"

            ElseIf rbCompras.Checked Then

                condicion = " date(c.fechaalta)='" & funciones.ConvertirFechaaMysql(dateFecha.Value) & "' "

                If cmbSucursal.SelectedValue > 0 Then
                    condicionSucursal = " and c.id_sucursal='" & cmbSucursal.SelectedValue & "' "
                End If

                If Trim(txtFolio.Text).Length > 0 Then
                    condicionFolio = " and c.id_compra='" & MySqlHelper.EscapeString(Trim(txtFolio.Text)) & "' "
                End If

                ' Purchases are grouped per id_compra into one DETALLES text of quantity and
                ' article pairs, with the quantity truncated to whole units, so 3.75 becomes 3.
                ' The second query adds expenses; its columns take the first query's names, so the
                ' literal GASTO fills PROVEEDOR O GASTO and TIPO tells purchases from expenses.
                ' For expenses the folio is matched against id_movimientocaja instead of
                ' id_compra.
                SQL = "select c.ID_COMPRA as FOLIO,c.ID_SUCURSAL,s.nombre as SUCURSAL, c.FOLIO, " &
                         "group_concat(truncate(cd.CANTIDADTOTAL,0),' - ',a.nombre) as DETALLES," &
                         "c.subtotal as IMPORTE, p.nombre as 'PROVEEDOR O GASTO', c.FECHAALTA as FECHA, 'COMPRA' as TIPO " &
                         "from compra c inner join compradetalle cd on (cd.id_compra=c.id_compra and cd.ID_COMPRASUCURSAL=c.id_sucursal) " &
                         "inner join articulo a on (a.id_articulo=cd.id_articulo) " &
                         "inner join proveedor p on (p.id_proveedor = c.id_proveedor) " &
                         "inner join sucursal s on (s.id_sucursal=c.id_sucursal) " &
                         "where " & condicion & condicionSucursal & condicionFolio & "and c.status=1 " &
                         "group by c.id_compra " &
                         "union " &
                         "select id_movimientocaja AS FOLIO,id_movimientocajasucursal AS ID_SUCURSAL,s.nombre as SUCURSAL, id_gasto as FOLIO," &
                         "observacion AS DETALLES, gasto AS IMPORTE,'GASTO' as detalle,c.fechaalta as FECHA, 'GASTO' as TIPO " &
                         "from gastosucursal c inner join sucursal s on (s.id_sucursal=c.id_sucursal) " &
                         "where " & condicion & condicionSucursal & If(condicionFolio.Length > 0, " and c.id_movimientocaja='" & MySqlHelper.EscapeString(Trim(txtFolio.Text)) & "' ", "") & "and c.status=1; "

            End If

            ' SQL stays empty when no radio button is checked, and then no query runs.
            If Trim(SQL).Length > 0 Then
                DataGridView1.DataSource = cnx.DataTable(SQL)
            End If

            DataGridView1.Focus()

            With Me.DataGridView1

                If .RowCount > 0 Then

                    .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

                    .DefaultCellStyle.WrapMode = DataGridViewTriState.True


                    .Columns(0).Visible = True
                    ' Column 1 is the branch id; it is hidden but is still read by the reprint and
                    ' detail code.
                    .Columns(1).Visible = False

                    .RowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If

            End With

            ' A row's own style takes precedence over the grid's alternating colors, so cancelled
            ' rows stay red.
            pintarGrid()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "mostrarTickets")
        End Try
    End Sub

    ''' <summary>
    ''' Only sale and withdrawal results have an ESTADO column, so purchase results are skipped to
    ''' avoid looking up a column that is not there.
    ''' </summary>
    Private Sub pintarGrid()

        If rbVenta.Checked = True Or rbRetiro.Checked = True Then

            If DataGridView1.RowCount > 0 Then
                For Each row As DataGridViewRow In DataGridView1.Rows
                    ' Rows whose state is null keep the alternating colors.
                    If row.Cells("ESTADO").Value IsNot DBNull.Value Then
                        If Trim(row.Cells("ESTADO").Value.ToString) = "CANCELADO" Then
                            row.DefaultCellStyle.BackColor = Color.Red
                            row.DefaultCellStyle.ForeColor = Color.White
                        End If
                    End If
                Next
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reprints the ticket of the current grid row with the routine that fits its type, after
    ''' asking for a reason, and records the attempt in the audit log.
    ''' </summary>
    Private Sub TSReimprimir_Click(sender As Object, e As EventArgs) Handles TSReimprimir.Click
        Dim folio As String
        Dim idSucursal As String
        Dim sucursalNombre As String = ""
        Dim LINEA As String = ""
        Dim resultado As String = ""

        Try
            If panelDetallesVenta.Visible = True Then
                panelDetallesVenta.Visible = False
            End If

            ' The button stays disabled while the reprint runs; every exit path turns it back on,
            ' and the F9 shortcut checks Enabled first.
            TSReimprimir.Enabled = False

            If DataGridView1.RowCount > 0 Then


                If Trim(txtMotivo.Text) = "" Then
                    txtMotivo.Focus()
                    ShowMsg("DEBE ESPECIFICAR EL MOTIVO DE LA REIMPRESIÓN, POR FAVOR", ShowMsgImage.Alert)
                    TSReimprimir.Enabled = True
                    Exit Sub
                End If

                ' Folio, branch id and branch name are read by position from the current row,
                ' which all three result layouts share.
                folio = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(0).Value
                idSucursal = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(1).Value
                sucursalNombre = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(2).Value

                If Trim(folio).Length > 0 Then

                    If rbVenta.Checked = True Then
                        LINEA = "VENTA"
                        resultado = ventas.reimprimirTicketVenta(folio, idSucursal)
                    ElseIf rbRetiro.Checked = True Then
                        LINEA = "RETIRO"
                        resultado = ventas.reimprimirRetiro(folio, idSucursal)
                    ElseIf rbCompras.Checked = True Then


                        ' In purchase results cell 8 is TIPO; an expense row is reprinted as a
                        ' withdrawal, using its movement folio and branch.
                        LINEA = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(8).Value

                        If LINEA = "COMPRA" Then
                            resultado = ventas.reimprimirCompra(folio, idSucursal)
                        End If

                        If LINEA = "GASTO" Then
                            resultado = ventas.reimprimirRetiro(folio, idSucursal)
                        End If

                    End If

                End If

                ' The audit entry is written whenever the grid had rows and a reason was given,
                ' even when no routine ran or it returned nothing.
                cnx.auditoriaSystem(Me.Name, "ADMINISTRATIVO", "REIMPRIME TICKET: " & LINEA & " CON FOLIO: " & folio & " DE LA SUC: " & sucursalNombre & " MOTIVO: " & Trim(txtMotivo.Text))

                txtMotivo.Text = ""

                ' Success is reported only when the routine returned non-empty text.
                If Trim(resultado).Length > 0 Then
                    ShowMsg("REIMPRESIÓN CON ÉXITO.", ShowMsgImage.Info)
                End If

            End If

            TSReimprimir.Enabled = True

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSReimprimir_Click")
            TSReimprimir.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' F1 searches and F9 reprints, each only while its button is enabled and visible.
    ''' </summary>
    Private Sub FormReimpresionDeTickets_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            If TSBuscar.Enabled And TSBuscar.Visible Then
                TSBuscar_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.F9 Then
            If TSReimprimir.Enabled And TSReimprimir.Visible Then
                TSReimprimir_Click(sender, e)
            End If
        ElseIf (e.KeyCode = Keys.Escape) Then
            ' Escape closes an open detail panel first, and a second press closes the form.
            If panelDetallesVenta.Visible = True Then
                panelDetallesVenta.Visible = False
            Else
                TSSalir_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        Try
            ' A double-click on the column header arrives with row index -1 and is ignored.
            If e.RowIndex = -1 Then Exit Sub

            ' Only sale results open the detail panel; other ticket types do nothing on
            ' double-click.
            If rbVenta.Checked = True Then

                lbFolio.Text = DataGridView1.Rows(e.RowIndex).Cells("FOLIO").Value
                lbCliente.Text = DataGridView1.Rows(e.RowIndex).Cells("CLIENTE").Value
                lbSucursal.Text = DataGridView1.Rows(e.RowIndex).Cells("SUCURSAL").Value
                lbTotal.Text = DataGridView1.Rows(e.RowIndex).Cells("PAGOTOTAL").Value

                ' Lines are filtered by both folio and branch id from the clicked row. A promotion
                ' line shows the promotion name instead of the article name. TOTAL is quantity
                ' times the cost rounded to two decimals, for example 3 × 12.50 = 37.50.
                DataGridView2.DataSource = cnx.DataTable("SELECT vd.cantidad, case  when vd.id_promocion is null then a.nombre else (select nombre from promocion where id_promocion=vd.id_promocion and status=1)  end as articulo, format(vd.costo,2) as precio, vd.cantidad * round(vd.costo,2) as TOTAL " &
                "FROM ventadetalle vd  inner join articulo a on (vd.id_articulo = a.ID_ARTICULO)  where vd.ID_VENTA ='" & DataGridView1.Rows(e.RowIndex).Cells("FOLIO").Value & "' " &
                "and vd.id_sucursal='" & DataGridView1.Rows(e.RowIndex).Cells("ID_SUCURSAL").Value & "';")


                ' The panel is centered and then shown over the results grid.
                funciones.AlternarColoresGrid(DataGridView2)
                funciones.Centrar(panelDetallesVenta)
                panelDetallesVenta.Visible = True

            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridView1_CellDoubleClick")
        End Try
    End Sub

    ''' <summary>
    ''' Clicking this image closes the detail panel, just as Escape does.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        panelDetallesVenta.Visible = False
    End Sub

End Class
