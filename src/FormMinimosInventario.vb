''' <summary>
''' Lists the articles at the current branch whose stock is below the reorder level, with the
''' quantity to order, and shows an article's suppliers in a popup list when its PROVEEDOR cell is
''' clicked. On load, Iniciar sets up the BusquedaGrid search list, has Inventario build its
''' supplier-price and sale-price tables, and only then fills the grid. Exceptions are written
''' through cnx.Log instead of being shown.
''' </summary>
Public Class FormMinimosInventario

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles
    Dim Inventario As New ClassInventario
    Private WithEvents mClassProveedor As BusquedaGrid

    Private Sub FormPedidos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Iniciar()
    End Sub
    ''' <summary>
    ''' pedido is reorden minus existencia, so reorden 50 and existencia 20 gives 30. Rows with
    ''' existencia at or above reorden are left out, and the largest shortfall comes first.
    ''' </summary>
    Private Sub MostrarArticulos()
        DataGridPedidos.DataSource = cnx.DataTable("select i.id_articulo,nombre,existencia,minimo ,reorden - existencia as pedido from inventario i " & _
            " inner join articulo a on (a.id_articulo = i.id_articulo) " & _
            " where existencia < reorden and i.id_sucursal = " & IDSucursal & " " & _
            " order by pedido desc;")
    End Sub
    Private Sub Iniciar()
        ' Created here before any cell click, because MostrarProveedores calls it without a null
        ' check.
        mClassProveedor = New BusquedaGrid
        With mClassProveedor
            .Iniciar(txtDetalleArticulo, DataGridDetalles)
            .AltoLista = 250
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 22
        End With

        Inventario.CrearProveedorPrecioTable()
        Inventario.CrearArticuloVentaPrecioTable()
        MostrarArticulos()

    End Sub
    Private Sub MostrarProveedores(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            ' A click on the row header gives a column index of -1, so Columns throws and the
            ' error is only logged.
            If DataGridPedidos.Columns(e.ColumnIndex).Name = "PROVEEDOR" Then
                Dim selectedRow2 As DataGridViewRow
                Dim idArticulo As Integer
                selectedRow2 = DataGridPedidos.Rows(e.RowIndex)
                ' A DBNull in ID_ARTICULO makes CInt throw, which is logged rather than shown.
                idArticulo = CInt(selectedRow2.Cells("ID_ARTICULO").Value)
                With mClassProveedor
                    .LlenarGrid(Inventario.llenarGridProveedor(idArticulo))
                    .showList()
                End With
            End If

        Catch ex2 As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex2.Message, Me.Name, "MostrarProveedores")

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarProveedores")
        End Try
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Close()
    End Sub

    Private Sub DataGridPedidos_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridPedidos.CellClick
        MostrarProveedores(sender, e)
    End Sub

    Private Sub DataGridPedidos_CurrentCellDirtyStateChanged(sender As System.Object, e As System.EventArgs) Handles DataGridPedidos.CurrentCellDirtyStateChanged
        Try
            ' Commits the edit at once, so the new value reaches the cell without waiting for
            ' focus to leave it.
            If DataGridPedidos.IsCurrentCellDirty Then
                DataGridPedidos.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If

        Catch ex2 As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex2.Message, Me.Name, "DataGridPedidos_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridPedidos_CurrentCellDirtyStateChanged")
        End Try

    End Sub


End Class
