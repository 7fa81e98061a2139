''' <summary>
''' Lists the internal sales that one branch made on one day, and shows the item lines of a sale the
''' user picks. On load, the branch combo gets every active branch that is neither a sales nor an
''' administrative branch when Servidor is 1, and otherwise only the current branch. Buscar fills
''' the sales grid and records the branch it searched in idSucursalBuscada. Double-clicking a row
''' then looks up details with that recorded branch rather than the combo's current value, so
''' changing the combo afterwards cannot pair a folio with the wrong branch. limpiar clears both
''' grids and hides the detail panel; it runs on load, before each search and when a date is picked.
''' </summary>
Public Class FormVentasDiarias
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Written only by Buscar and read by the double-click handler; it stays 0 until the first
    ''' search.
    ''' </summary>
    Dim idSucursalBuscada As Integer

    Private Sub FormVentasDiarias_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If Servidor = 1 Then
            cnx.LlenarCombo("select * from sucursal where venta = 0 and administrativo= 0 and status=1;", ComboArea, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select * from sucursal where id_sucursal=" & IDSucursal & ";", ComboArea, "nombre", "id_sucursal")
        End If

        ' The default day comes from the database server's clock rather than the local machine, so
        ' it matches the day stored in FECHAALTA.
        DateTimeFecha.Value = cnx.DevolverCAMPO(Name, "select date(now());")
        limpiar()
        With DataGridVentas
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With
    End Sub

    Private Sub limpiar()
        DataGridVentas.Rows.Clear()
        DataDetalles.Rows.Clear()
        lblDetalles.Text = ""
        lblDetalles2.Text = ""
        PanelDetalles.Visible = False
    End Sub
    Private Sub btnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscar.Click

        Buscar()


    End Sub

    Private Sub Buscar()
        Dim fechap As String = ""
        Try

            ' This conversion runs before limpiar, so if it throws, the catch logs the error and
            ' the grid keeps its previous rows.
            fechap = funciones.ConvertirFechaaMysql(DateTimeFecha.Text)

            limpiar()
            idSucursalBuscada = CInt(ComboArea.SelectedValue)

            Dim rs As MySql.Data.MySqlClient.MySqlDataReader
            ' The status column gives 'SURTIDA' for SURTIDO 1, 'NO ACEPTADA' for 0 and 'CARGADO
            ' MANUAL' for any other value, but only when status is 1. Any other status gives
            ' 'CANCELADA'. The left join yields '' when no buyer matches. Column order matters:
            ' index 1 is the folio and index 2 the branch name, which the double-click handler
            ' reads.
            rs = cnx.consulta(" select VI.FECHAALTA AS 'FECHA VENTA',vi.id_ventainterna, s.NOMBRE as 'VENTA PARA:', " &
                              " u.nombre as 'Usuario vendio', " &
                              " if(VI.status=1,IF(VI.SURTIDO =1,'SURTIDA',if(VI.SURTIDO=0, 'NO ACEPTADA','CARGADO MANUAL')),'CANCELADA'), " &
                              " ifnull(concat(u2.nombre, ' ',u2.apellido),'') 'Usuario Compro' " &
                              "   from ventainterna vi inner join sucursal s on (s.id_sucursal = vi.ID_SUCURSALVENTA) " &
                              "  inner join usuario u on (vi.ID_USUARIOVENTA = u.id_usuario and u.id_sucursal = vi.ID_USUARIOVENTASUCURSAL) " &
                              "  left join usuario u2 on (vi.ID_USUARIOcompra = u2.id_usuario and u2.id_sucursal = vi.ID_USUARIOCOMPRASUCURSAL) " &
                              " where vi.id_sucursal =  " & CInt(ComboArea.SelectedValue) & " AND DATE(VI.FECHAALTA)='" & fechap & "'; ")
            If rs.HasRows Then
                While rs.Read()
                    ' Values are added by position, so the grid's six columns must follow the
                    ' query's column order.
                    DataGridVentas.Rows.Add(rs.GetValue(0), rs.GetValue(1), rs.GetValue(2), rs.GetValue(3), rs.GetValue(4), rs.GetValue(5))
                End While
            End If
            rs.Close()
            cnx.Desconectar()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Name, "Buscar")
        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Buscar")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub DateTimeFecha_CloseUp(sender As Object, e As System.EventArgs) Handles DateTimeFecha.CloseUp
        ' Closing the date picker empties the results, so the grid never shows sales for a day
        ' other than the one selected.
        limpiar()
    End Sub

    Private Sub DataGridVentas_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridVentas.CellDoubleClick

        Try

            ' Column 1 holds the folio. It is paired with the branch used in the last search because
            ' the detail join matches sales on both folio and branch.
            Dim numFolio As Integer = DataGridVentas(1, DataGridVentas.CurrentRow.Index).Value
            Dim idArea As Integer = idSucursalBuscada

            ' Only the detail area is reset here; the sales grid stays as the last search left it.
            DataDetalles.Rows.Clear()
            lblDetalles.Text = ""
            lblDetalles2.Text = ""

            ' Returns the article name, the quantity under the alias rango, and cantidadtotal,
            ' matching the three detail grid columns.
            Dim rs As MySql.Data.MySqlClient.MySqlDataReader = cnx.consulta("SELECT nombre,cantidad as rango,cantidadtotal FROM ventainterna vi " &
                                                                            " inner join ventainternadetalle vid on (vid.ID_VENTAINTERNA=vi.ID_VENTAINTERNA and vid.id_sucursal = vi.id_sucursal) " &
                                                                            " inner join articulo a on (a.id_articulo = vid.id_articulo) " &
                                                                            " where vi.id_ventainterna =" & numFolio & " and vi.id_sucursal =" & idArea & ";  ")

            If rs.HasRows Then
                While rs.Read
                    DataDetalles.Rows.Add(rs.GetValue(0), rs.GetValue(1), rs.GetValue(2))
                End While
            End If
            rs.Close()
            cnx.Desconectar()
            ' The labels reread the folio and branch name from the current row rather than from
            ' the query.
            lblDetalles.Text = "Venta con folio: " & DataGridVentas(1, DataGridVentas.CurrentRow.Index).Value
            lblDetalles2.Text = "A Sucursal: " & DataGridVentas(2, DataGridVentas.CurrentRow.Index).Value
            PanelDetalles.Visible = True

            funciones.GridRojo(DataDetalles, "total")

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_CellDoubleClick")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridCompra_CellDoubleClick")
        End Try
    End Sub

    Private Sub btnCerrar_Click(sender As System.Object, e As System.EventArgs) Handles btnCerrar.Click
        PanelDetalles.Visible = False
    End Sub

    Private Sub FormVentasDiarias_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim op As Keys = e.KeyCode
        Select Case op
            Case Keys.Escape
                ' Escape goes through TSSalir so that it closes the form the same way the toolbar
                ' item does.
                TSSalir.PerformClick()
        End Select
    End Sub
End Class
