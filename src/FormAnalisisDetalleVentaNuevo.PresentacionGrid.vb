' Marks branches missing the day's cut in the sales analysis grid, and prepares both grids when
' the form opens. On Shown, the two tables are built, bound and emptied, the cut label is cleared
' and an audit entry is recorded. PintarGrid paints rows red and lists their branches in lblCorte.
' Its errors are logged, not raised.
Partial Public Class FormAnalisisDetalleVentaNuevo
    Inherits System.Windows.Forms.Form

    Private Sub PintarGrid()
        Try

            Dim sinCorteSucursal As String = ""
            Dim row As DataGridViewRow

            For Each row In DataGridAnalisisVenta.Rows
                ' Rows whose CORTE is DBNull are skipped, so they are neither painted nor listed.
                If (Not row.Cells("CORTE").Value Is DBNull.Value) Then
                    Dim corte As Boolean = (row.Cells("CORTE").Value = "0")

                    If corte Then
                        row.DefaultCellStyle.BackColor = Color.Red
                        ' Each name gets a " - " prefix, so branches A and B give " - A - B".
                        sinCorteSucursal = sinCorteSucursal & " - " & row.Cells("SUCURSALDETALLE").Value
                    End If


                End If
            Next

            ' With no branch found, the label keeps its earlier text, which Shown cleared.
            If sinCorteSucursal.Length > 0 Then
                lblCorte.Text = "Sin corte del dia " & Me.funciones.ConvertirFechaaMysql(DateTimeFechaFin.Text) & ": " & sinCorteSucursal
                lblCorte.ForeColor = Color.Red
            End If

        Catch ex As Exception
            Me.cnx.Log(ex.Message, Me.Name, "PintarGrid")
        End Try
    End Sub

    Private Sub FormAnalisisDetalleVentaNuevo_Shown(sender As Object, e As EventArgs) Handles Me.Shown


        CrearDataTableAnalisisTicket()
        CrearDataTableAnalisis()

        DataGridAnalisisVenta.DataSource = AnalisisTable

        Dim dt As DataTable = DataGridAnalisisVenta.DataSource
        ' Clearing after binding keeps the columns while the grid starts with no rows.
        dt.Rows.Clear()

        DataGridporTicket.DataSource = AnalisisTableTicket

        Dim dtTicket As DataTable = DataGridporTicket.DataSource
        dtTicket.Rows.Clear()

        lblCorte.Text = ""
        Me.cnx.auditoriaSystem(Me.Name, "ADMINISTRATIVO", "ENTRAR A VENTANA ANALISIS DETALLE DE VENTA NUEVO")

    End Sub


End Class
