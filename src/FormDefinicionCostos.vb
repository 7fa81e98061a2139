''' <summary>
''' Windows form that shows cost records in a grid on request. The search button calls
''' sbObtenerCostos, which loads a DataTable through the shared connection object and binds it to
''' the grid. Each routine catches its exceptions and passes the message, the form name and its own
''' routine name to that object's Log.
''' </summary>
Public Class FormDefinicionCostos
    ''' <summary>
    ''' One instance serves every routine on the form for data access and error logging.
    ''' </summary>
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub sbLimpiar()
        Try
            ' Sets the date picker to the current date and time.
            dtpFecha.Value = Date.Now
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "sbLimpiar()")
        End Try
    End Sub
    Private Sub sbObtenerCostos()
        Try
            Dim Costos As DataTable
            Costos = cnx.DataTable("")
            ' Binding replaces the grid's previous contents, so each search shows only the newest
            ' result.
            grdCostos.DataSource = Costos
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "sbObtenerCostos()")
        End Try
    End Sub
    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        Try
            ' The body runs only when the user answers Yes.
            If ShowMessage.ShowMsg("Se guardara el nuevo histórico de Costos. ", "¿Desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then


            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSInsertar_Click()")
        End Try
    End Sub

    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        Try
            ' sbObtenerCostos logs its own errors, so this catch only sees failures raised outside
            ' it.
            sbObtenerCostos()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSBuscar_Click()")
        End Try
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        Try

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSExcel_Click()")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Try

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSSalir_Click()")
        End Try
    End Sub
End Class
