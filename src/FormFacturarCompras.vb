' Lists purchases that are active (status 1) and not yet invoiced (facturado 0), with supplier and
' branch names, so one can be picked for invoicing. Load shows the logo stored in the imagen table
' and then fills the grid through MostrarCompra. The Excel toolbar button passes the selected
' row's id, folio and branch to FormCompraProveedores and opens it modally. Profile permissions
' are applied once the form is shown.
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Public Class FormFacturarCompras
    Dim cnx As New ClassConexion 'llamamos a las clases
    Dim funciones As New ClassFunciones
    Private perfil As New ClassPerfiles
    Dim compra As ClassCompra

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub FormCompraAutorizar_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim Datalogo As New DataTable
        Datalogo = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' If several images have status 1, the last decoded row wins; with no rows imglogo keeps
        ' whatever it held before.
        For Each Fila As Object In Datalogo.Rows
            imglogo = funciones.Bytes_Imagen(Fila(0))
        Next

        PictureBox2.Image = imglogo

        MostrarCompra()

    End Sub
    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        If DataGridCompras.CurrentRow Is Nothing Then
            Exit Sub
        End If

        FormCompraProveedores.folio = True

        ' Indexes follow the SELECT order in MostrarCompra: 0 id_compra, 1 folio, 9 id_sucursal.
        ' Reordering that query breaks these lookups.
        FormCompraProveedores.FOLIOCOMPRA = DataGridCompras.Item(1, DataGridCompras.CurrentRow.Index).Value
        FormCompraProveedores.lblIDCompra.Text = DataGridCompras.Item(0, DataGridCompras.CurrentRow.Index).Value
        FormCompraProveedores.IDSuc = DataGridCompras.Item(9, DataGridCompras.CurrentRow.Index).Value

        FormCompraProveedores.ShowDialog()
    End Sub
    Sub MostrarCompra()
        Try
            ' Servidor = 1 shows pending purchases from every branch; otherwise only those of the
            ' current IDSucursal.
            If Servidor = 1 Then
                DataGridCompras.DataSource = cnx.DataTable(" select c.id_compra,c.folio,p.nombre,c.fechaalta,c.subtotal,c.descuento,c.iva,c.observaciones,c.total,c.id_sucursal, s.nombre as sucursalcompra  from compra c inner join proveedor p on (p.id_proveedor = c.id_proveedor) inner join sucursal s on (s.id_sucursal = c.id_sucursal) where c.status=1 and c.facturado = 0 ;")
            Else
                DataGridCompras.DataSource = cnx.DataTable(" select c.id_compra,c.folio,p.nombre,c.fechaalta,c.subtotal,c.descuento,c.iva,c.observaciones,c.total,c.id_sucursal, s.nombre as sucursalcompra  from compra c inner join proveedor p on (p.id_proveedor = c.id_proveedor) inner join sucursal s on (s.id_sucursal = c.id_sucursal) where c.status=1 and c.facturado = 0 and c.id_sucursal=" & IDSucursal & ";")
            End If

        Catch ex As MySqlException
            ' Only MySqlException is caught; the grid then keeps its previous data source.
            cnx.Log(ex.Message, Me.Name, "MostrarCompra")
        End Try
    End Sub

    Private Sub FormFacturarCompras_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        perfil.PermisosVentana(Me)
    End Sub
End Class
