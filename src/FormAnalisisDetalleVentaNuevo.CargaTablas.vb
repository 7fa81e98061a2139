' Prepares the analysis form: on load it shows the active logo image, styles the analysis grid and
' caps the end-date picker at the database server's current date. Two builders give the in-memory
' tables AnalisisTable and AnalisisTableTicket their string columns the first time they run, and
' on later runs they only empty the rows, so they can be called before each refill. A branch
' loader either detaches or fills the branch combo. Errors while building the tables are written
' through cnx.Log with the form name and method name and are not raised again.
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FormAnalisisDetalleVentaNuevo
    Inherits System.Windows.Forms.Form

    Private Sub FormAnalisisDetalleVentaNuevo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Rutas de la tabla de donde tomara la imagen jpg

        Dim dtimagen As New DataTable
        ' Every row with status 1 is fetched, and nothing here limits the result to one row.
        dtimagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        'Instruccion para obtener la fila de la imagen de la base
        For Each FilaImg As Object In dtimagen.Rows

            ' Each row overwrites imglogo, so with several active rows the last one returned is
            ' shown; with no rows imglogo keeps whatever it held before.
            imglogo = funciones.Bytes_Imagen(FilaImg(0))
        Next
        'Mandar a cargar la imagen en el picture box
        PictureBox2.Image = imglogo

        With DataGridAnalisisVenta
            ' Light blue and light goldenrod alternate from row to row, so adjacent rows are easy
            ' to tell apart.
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With

        ' The date comes from the database server, not the local clock, so even a workstation with
        ' a wrong clock cannot pick an end date later than the server's today.
        DateTimeFechaFin.MaxDate = cnx.DevolverCAMPO(Name, "SELECT DATE(NOW())")



    End Sub


    Private Sub CrearDataTableAnalisis()
        Try
            ' The first column serves as a marker that the schema already exists; adding the
            ' columns again would throw DuplicateNameException, so later calls only drop the old
            ' rows.
            If AnalisisTable.Columns.Contains("SUCURSALDETALLE") Then
                AnalisisTable.Rows.Clear()

            Else

                ' All 28 columns are typed as String, so amounts stored here are text and must be
                ' converted before any arithmetic.
                With AnalisisTable
                    '====================DAatTable=======================================
                    .Columns.Add("SUCURSALDETALLE", Type.GetType("System.String"))
                    .Columns.Add("ventaTotal", System.Type.GetType("System.String"))
                    .Columns.Add("Cortesia", System.Type.GetType("System.String"))
                    .Columns.Add("venta", System.Type.GetType("System.String"))
                    .Columns.Add("Mostrador", System.Type.GetType("System.String"))
                    .Columns.Add("MOSTRADORTARJETA", System.Type.GetType("System.String"))
                    .Columns.Add("Telefono", System.Type.GetType("System.String"))
                    .Columns.Add("TELEFONOTARJETA", System.Type.GetType("System.String"))
                    .Columns.Add("TelefonoAPP", System.Type.GetType("System.String"))
                    .Columns.Add("TELEFONOAPPTARJETA", System.Type.GetType("System.String"))
                    .Columns.Add("TELEFONOAPPCOMISION", System.Type.GetType("System.String"))
                    .Columns.Add("Consumos", System.Type.GetType("System.String"))
                    .Columns.Add("ConsumosTarjeta", System.Type.GetType("System.String"))
                    .Columns.Add("TodoPagados", System.Type.GetType("System.String"))
                    .Columns.Add("TODOPAGADOSSUC", System.Type.GetType("System.String"))
                    .Columns.Add("TodoPagadosTarjeta", System.Type.GetType("System.String"))
                    .Columns.Add("TODOPAGADOSTARJETASUC", System.Type.GetType("System.String"))
                    .Columns.Add("CORTE", System.Type.GetType("System.String"))
                    .Columns.Add("RAPPI EFECTIVO", System.Type.GetType("System.String"))
                    .Columns.Add("RAPPI EFECTIVO COMISION", System.Type.GetType("System.String"))
                    .Columns.Add("RAPPI TARJETA", System.Type.GetType("System.String"))
                    .Columns.Add("RAPPI TARJETA COMISION", System.Type.GetType("System.String"))
                    .Columns.Add("ANTICIPO EVENT.", System.Type.GetType("System.String"))
                    .Columns.Add("ANTICIPO EVENT. TC", System.Type.GetType("System.String"))
                    .Columns.Add("ANTICIPO EVENT. EFE-TC", System.Type.GetType("System.String"))
                    .Columns.Add("ANTICIPO ROLLO", System.Type.GetType("System.String"))
                    .Columns.Add("ANTICIPO ROLLO TC", System.Type.GetType("System.String"))
                    .Columns.Add("ANTICIPO ROLLO EFE-TC", System.Type.GetType("System.String"))

                End With

            End If


        Catch ex As Exception
            ' The exception is logged and swallowed, so the caller carries on with whatever
            ' columns were added before the failure.
            cnx.Log(ex.Message, Name, "CrearDataTableAnalisis()")
        End Try
    End Sub
    Private Sub CrearDataTableAnalisisTicket()

        Try

            ' FOLIO plays the same marker role here: once it exists, only the rows are cleared.
            If AnalisisTableTicket.Columns.Contains("FOLIO") Then
                AnalisisTableTicket.Rows.Clear()

            Else

                With AnalisisTableTicket

                    .Columns.Add("FOLIO", System.Type.GetType("System.String"))
                    .Columns.Add("MOSTRADOR", System.Type.GetType("System.String"))
                    .Columns.Add("MOSTRADORTARJETA", System.Type.GetType("System.String"))
                    .Columns.Add("TELEFONO", System.Type.GetType("System.String"))
                    .Columns.Add("TELEFONOTARJETA", System.Type.GetType("System.String"))
                    .Columns.Add("TELEFONOAPP", System.Type.GetType("System.String"))
                    .Columns.Add("TELEFONOAPPTARJETA", System.Type.GetType("System.String"))
                    .Columns.Add("TELEFONOAPPCOMISION", System.Type.GetType("System.String"))
                    .Columns.Add("CONSUMO", System.Type.GetType("System.String"))
                    .Columns.Add("CONSUMOTARJETA", System.Type.GetType("System.String"))
                    .Columns.Add("TODOPAGADO", System.Type.GetType("System.String"))
                    .Columns.Add("TODOPAGADOTARJETA", System.Type.GetType("System.String"))
                    .Columns.Add("CORTESIA", System.Type.GetType("System.String"))
                    .Columns.Add("ESTADO", Type.GetType("System.String"))


                End With

            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "CrearDataTableAnalisisTicket")

        End Try
    End Sub


    Private Sub CargarSucursal(Optional Cargar As Boolean = False)
        ' With the default False the combo is detached from its data source; only an explicit True
        ' loads branches from the database.
        If Cargar = False Then
            ComboSucursal.DataSource = Nothing
        Else
            ' Only branches flagged for sales (venta=1) and active (status=1) are listed; nombre
            ' and id_sucursal are passed as the display and value column names.
            cnx.LlenarCombo("select id_sucursal,nombre from sucursal where venta=1 and status=1;", ComboSucursal, "nombre", "id_sucursal")
        End If
    End Sub

End Class
