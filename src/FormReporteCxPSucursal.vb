' Lists accounts payable for branch suppliers within a date range, optionally narrowed to one
' supplier, shows them in a grid coloured by status, and can export that grid to Excel. Load puts
' the logo in place, and Shown sets both dates to fechaHora and fills the supplier combo. The
' generate button, or F1 or Enter in the combo while it is enabled and visible, calls
' mostrarCuentas. mostrarCuentas fills the grid from the query and then calls PintarGrid, which
' needs a "status" column among the grid's columns.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Public Class FormReporteCxPSucursal

    'Creamos 2 objetos, uno para la clase conexión y otro para la clase funciones
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones


    'Evento al hacer clic en el botón Salir de la barra de herramientas
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close() 'Cerramos la ventana actual
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    'Procedimiento que nos mostrara las cuentas por pagar de los proveedores de sucursal
    Public Sub mostrarCuentas()

        Dim consulta As String = ""

        Try
            DataCXP.Rows.Clear()

            If ComboProveedor.SelectedValue = 0 Then
                consulta = " "
            Else
                consulta = " and cp.id_proveedor='" & ComboProveedor.SelectedValue & "' "
            End If

            ' Only suppliers flagged as both branch suppliers and insumo are listed. The inner
            ' join drops accounts whose authorizing user, matched by id and branch, is absent,
            ' while the left join keeps accounts with no updating user. Only the date part of
            ' fechaalta is compared, inclusive at both ends, so date1 = date2 = today returns just
            ' today's accounts.
            Dim rs As MySqlDataReader = cnx.consulta("select id_cuentaporpagar,p.nombre, total, date_format(cp.fechaalta,'%d/%m/%Y') as fechaalta, concat(u.nombre,' ',ifnull(U.APELLIDO,'')) as USUARIO, concat(u2.nombre,' ',ifnull(u2.APELLIDO,'')) as USUARIOAUTORIZA,FECHACANCELA,CASE CP.STATUS WHEN 1 THEN 'AUTORIZADA' WHEN 3 THEN 'PENDIENTE DE REVISIÓN' WHEN 0 THEN 'CANCELADA' END AS ESTADO,cp.STATUS, cp.detalle from cuentaporpagar cp inner join proveedor p on (p.id_proveedor = cp.id_proveedor) inner join usuario u on (u.id_usuario=cp.id_usuarioautoriza and u.id_sucursal=cp.id_usuarioautorizasucursal) LEFT join usuario u2 on (u2.id_usuario=cp.id_usuarioactualiza and u2.id_sucursal=cp.id_usuarioactualizasucursal) where p.proveedorsucursal=1 and p.insumo=1 " & consulta & " and date(cp.fechaalta) between '" + funciones.ConvertirFechaaMysql(date1.Value) + "' and '" + funciones.ConvertirFechaaMysql(date2.Value) + "'; ")

            If rs.HasRows Then
                While rs.Read

                    ' The ten reader values are added by position, so the grid's columns must
                    ' follow the select list; index 8 is the raw status number that PintarGrid
                    ' reads.
                    DataCXP.Rows.Add(rs.GetValue(0), rs.GetValue(1), rs.GetValue(2), rs.GetValue(3), rs.GetValue(4), rs.GetValue(5), rs.GetValue(6), rs.GetValue(7), rs.GetValue(8), rs.GetValue(9))

                End While
            End If
            ' The reader is closed before disconnecting, and colouring runs only once every row
            ' exists; an exception anywhere skips these steps and is only logged.
            rs.Close()
            cnx.Desconectar()
            PintarGrid()
            DataCXP.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "mostrarCuentas()")
        End Try

    End Sub

    Private Sub PintarGrid()

        For Each row As DataGridViewRow In DataCXP.Rows
            ' Rows whose status is blank keep their default colours; 0 turns red, 1 green and 3
            ' yellow, the same codes the query's CASE names cancelled, authorized and pending.
            If row.Cells("status").Value.ToString <> "" Then
                Select Case row.Cells("status").Value
                    Case 0
                        row.DefaultCellStyle.BackColor = Color.Red
                        row.DefaultCellStyle.ForeColor = Color.White
                    Case 1
                        row.DefaultCellStyle.BackColor = Color.LightGreen
                        row.DefaultCellStyle.ForeColor = Color.Black
                    Case 3
                        row.DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                        row.DefaultCellStyle.ForeColor = Color.Black
                    Case Else
                        row.DefaultCellStyle.BackColor = Color.White
                        row.DefaultCellStyle.ForeColor = Color.Black
                End Select
            End If
        Next

    End Sub

    'Evento al mostrar la forma
    Private Sub FormReporteCxPSucursal_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        date1.Value = fechaHora 'ponemos en el control DateTimePicker la fecha actual
        date2.Value = fechaHora 'ponemos en el control DateTimePicker la fecha actual
        DataCXP.Rows.Clear()


        ' The union places a 0 entry that stands for all suppliers; only active branch insumo
        ' suppliers follow it.
        cnx.LlenarCombo("select 0 as id_proveedor,'MOSTRAR TODOS' as nombre union select id_proveedor,nombre from proveedor where insumo=1 and proveedorsucursal=1 and status=1;", ComboProveedor, "nombre", "id_proveedor")
        ComboProveedor.SelectedValue = 0
        date1.Focus()

    End Sub

    Private Sub date1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles date1.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub date2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles date2.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub ComboProveedor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboProveedor.KeyDown
        ' Enter only triggers generation while the generate button is both enabled and visible,
        ' the same guard F1 uses.
        If e.KeyCode = Keys.Enter And TSGenerar.Enabled = True And TSGenerar.Visible = True Then
            TSGenerar.PerformClick()
        End If
    End Sub

    Private Sub FormReporteCxPSucursal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape 'Presiona la tecla ESC y cerramos la ventana actual
                TSSalir.PerformClick()
            Case Keys.F1 'Si presiona F1 simulamos el click en el botón de generar siempre y cuando esté habilitado el botón
                If TSGenerar.Visible = True And TSGenerar.Enabled = True Then
                    TSGenerar.PerformClick()
                End If
        End Select
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As System.EventArgs) Handles TSGenerar.Click
        mostrarCuentas()
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As System.EventArgs) Handles TSExcel.Click
        ' Exports the grid's current rows, reporting progress through the bar and percentage
        ' label.
        funciones.GuardarExcel(progressbarcxp, DataCXP, lblporcentaje, "", True, True)
    End Sub

    Private Sub FormReporteCxPSucursal_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim dt As New DataTable()
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each active image overwrites imglogo, so the last row returned becomes the logo; with no
        ' rows imglogo keeps whatever value it already held.
        For Each ROW In dt.Rows
            imglogo = funciones.Bytes_Imagen(ROW(0))
        Next
        PictureBox2.Image = imglogo
    End Sub
End Class
