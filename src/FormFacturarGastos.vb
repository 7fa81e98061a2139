''' <summary>
''' Lists active expense purchases not yet invoiced, with their creditor name, and passes one to
''' FormCompraGastos for invoicing. Load sets the logo and then fills the grid. The toolbar button
''' copies the selected row's id, branch and folio into that form, sets its flags and opens it
''' modally.
''' </summary>
Public Class FormFacturarGastos
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles

    Private Sub FormFacturarGastos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim DsRespuesta As New DataTable
        DsRespuesta = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        For Each aux In DsRespuesta.Rows
            ' Each row overwrites imglogo, so the last image returned wins; with no rows the
            ' earlier value stays.
            imglogo = funciones.Bytes_Imagen(aux(0))
        Next

        PictureBox2.Image = imglogo

        MostrarGasto()

    End Sub

    Public Sub MostrarGasto()
        Try


            ' The left join keeps expenses with no matching supplier, leaving acreedor empty;
            ' TSExcel_Click reads the first three columns by index, so their order matters.
            DataGridCompras.DataSource = cnx.DataTable("select c.id_compragasto,c.id_sucursal,c.folio,p.nombre as acreedor,c.fechaalta,c.subtotal,c.descuento,c.iva,c.observaciones,c.total  from compragasto c  left join proveedor p on (c.id_proveedor = p.id_proveedor)  where c.status=1 and c.facturado = 0 ;")

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "MostrarGasto")
        Catch ex As Exception
            ' Failures are only logged, so the grid keeps whatever it showed before.
            cnx.Log(ex.Message, Me.Name, "MostrarGasto")
        End Try
    End Sub
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSExcel.Click
        If DataGridCompras.CurrentRow Is Nothing Then Exit Sub
        FormCompraGastos.folio = True
        FormCompraGastos.txtIDGasto.Text = DataGridCompras.Item(0, DataGridCompras.CurrentRow.Index).Value
        FormCompraGastos.lblIDSuc.Text = DataGridCompras.Item(1, DataGridCompras.CurrentRow.Index).Value
        FormCompraGastos.txtID.Text = DataGridCompras.Item(2, DataGridCompras.CurrentRow.Index).Value
        FormCompraGastos.Facturar = True
        FormCompraGastos.ShowDialog()
    End Sub

    Private Sub FormFacturarGastos_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        perfil.PermisosVentana(Me)
    End Sub
End Class
