' Sets the annual report form up when it loads. It reads the active logo from the imagen table
' into imglogo and shows it, gives the five result grids alternating row colors, then calls
' limpiar. limpiar resets the filters and grids to their starting state, and showing the period
' date pickers depends on RadioColonia.
Partial Public Class FormReporteAnual
    Inherits System.Windows.Forms.Form


    Private Sub FormReporteAnual_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim datalogo As New DataTable
        datalogo = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each matching row overwrites imglogo, so with several active images the last row
        ' returned wins; with none, imglogo keeps whatever value it already held.
        For Each fila In datalogo.Rows
            imglogo = funciones.Bytes_Imagen(fila(0))
        Next fila

        PictureBox2.Image = imglogo
        With DataColonia
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With


        With DataMes
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow

        End With

        With DataTicketPromedio
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With

        With DataVentaDesplazamiento
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With

        With dtgSucursalAnual
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With

        limpiar()
    End Sub
    Private Sub limpiar()
        ' Index 0 needs ComboAnio to already hold items; -1 leaves no month selected, consistent
        ' with CheckMes being unchecked and ComboMes disabled below.
        ComboAnio.SelectedIndex = 0
        ComboMes.SelectedIndex = -1
        CheckTelefono.Enabled = False
        CheckMostrador.Enabled = False
        CheckMostrador.Checked = False
        CheckTelefono.Checked = False
        ckbTodas.Checked = False
        ckbSucursal2.Checked = False
        ' DataMes and dtgSucursalAnual, which the reports bind, are cleared by unbinding their
        ' DataSource, while the other grids use Rows.Clear, which throws if a grid is data-bound, so
        ' those grids must only ever receive rows added directly.
        DataMes.DataSource = Nothing

        DataColonia.Rows.Clear()
        DataTicketPromedio.Rows.Clear()
        DataVentaDesplazamiento.Rows.Clear()
        dtgSucursalAnual.DataSource = Nothing

        CheckMes.Checked = False
        ComboMes.Enabled = False

        ' checkPeriodo is unchecked in both branches; only its visibility and the date pickers'
        ' visibility follow the colonia option.
        If RadioColonia.Checked Then
            checkPeriodo.Visible = True
            checkPeriodo.Checked = False
            date1.Visible = True
            date2.Visible = True
        Else

            checkPeriodo.Visible = False
            checkPeriodo.Checked = False
            date1.Visible = False
            date2.Visible = False
        End If

    End Sub
End Class
