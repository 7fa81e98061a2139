' Shows internal sales with surtido = 0 and status = 1 in a grid, and opens the selected one in
' FormComprasInterna. Load sets the logo and fills the grid through MostrarVentas; Shown then
' applies PermisosVentana and alternating row colours to the form. The toolbar button, or a
' double-click while that button is enabled, copies the current row's values into the dialog's
' fields before showing it modally. Escape is routed through the exit button.
Imports MySql.Data.MySqlClient
Public Class FormConfirmarCompra
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    Private Sub FormConfirmarCompra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'cargar logo
        Dim imgs As New DataTable
        imgs = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each row overwrites imglogo, so the last returned image is shown; with no rows imglogo
        ' keeps whatever value it already had.
        For Each row In imgs.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        Me.PictureBox2.Image = imglogo

        MostrarVentas()
    End Sub
    Public Sub MostrarVentas()
        Try
            ' Server 1 with profile 5 lists rows from every branch where s.venta = 0 and traspaso
            ' = 0; any other user sees only rows whose id_sucursalventa equals IDSucursal.
            If Servidor = 1 And IDPerfil = 5 Then
                DataGridCompra.DataSource = cnx.DataTable(" select vi.id_ventainterna,vi.id_sucursal,s.nombre,s2.nombre as COMPRA,vi.pagototal,vi.fechaalta,  vi.detalle,vi.id_sucursalventa  from ventainterna vi  inner join sucursal s on (s.id_sucursal = vi.id_sucursal)  inner join sucursal s2 on (s2.id_sucursal = vi.id_sucursalventa)  where vi.surtido = 0 and s.venta=0 and vi.traspaso=0 and vi.status=1; ")
            Else
                DataGridCompra.DataSource = cnx.DataTable(" select vi.id_ventainterna,vi.id_sucursal,s.nombre,s2.nombre as COMPRA,vi.pagototal,vi.fechaalta,vi.detalle,vi.id_sucursalventa  from ventainterna vi  inner join sucursal s on (s.id_sucursal = vi.id_sucursal)  inner join sucursal s2 on (s2.id_sucursal = vi.id_sucursalventa)  where vi.surtido = 0 and vi.id_sucursalventa=" & IDSucursal & " and vi.status=1; ")
            End If
            With DataGridCompra
                ' Index 7 is id_sucursalventa in both SELECTs; it is hidden but MostrarCompra
                ' still reads it, so column order must stay aligned with these queries.
                .Columns(7).Visible = False
            End With
        Catch myerror As MySqlException
            cnx.Log(myerror.Message, Name, "MostrarVentas")
        End Try
    End Sub
    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        MostrarCompra()
    End Sub
    Private Sub MostrarCompra()
        Try
            ' Guards against an empty grid before CurrentRow is read.
            If DataGridCompra.RowCount > 0 Then
                FormComprasInterna.txtIDVenta.Text = DataGridCompra(0, DataGridCompra.CurrentRow.Index).Value
                FormComprasInterna.ID_SUCURSAL = DataGridCompra("ID_SUCURSAL", DataGridCompra.CurrentRow.Index).Value
                ' Indexes follow the SELECT order: 0 id_ventainterna, 5 fechaalta, 6 detalle.
                FormComprasInterna.txtFecha.Text = DataGridCompra(5, DataGridCompra.CurrentRow.Index).Value
                FormComprasInterna.txtDetalles.Text = DataGridCompra(6, DataGridCompra.CurrentRow.Index).Value
                FormComprasInterna.ID_SUCURSALCOMPRA = DataGridCompra(7, DataGridCompra.CurrentRow.Index).Value
                ' ShowDialog blocks until the dialog closes; this grid is not reloaded afterwards.
                FormComprasInterna.ShowDialog()
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "MostrarCompra")
        End Try
    End Sub
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Close()
    End Sub
    Private Sub DataGridCompra_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridCompra.CellDoubleClick
        ' Tying double-click to TSExcel.Enabled means the grid opens a sale only when the toolbar
        ' button itself is enabled.
        If TSExcel.Enabled = True Then
            MostrarCompra()
        End If
    End Sub
    Private Sub FormConfirmarCompra_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        perfil.PermisosVentana(Me)
        funciones.AlternarColoresGrid(DataGridCompra)
    End Sub
    Private Sub FormConfirmarCompra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir.PerformClick()
        End If
    End Sub
End Class
