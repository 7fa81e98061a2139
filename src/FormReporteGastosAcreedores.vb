Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.CommandType
Public Class FormReporteGastosAcreedores

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles

    Private WithEvents mClassProveedor As BusquedaGrid

    Private Sub FormReporteCompras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Tabla As New DataTable
        Tabla = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Every row with status 1 overwrites imglogo, so the image from the last returned row is
        ' the one shown.
        For Each registro In Tabla.Rows
            imglogo = funciones.Bytes_Imagen(registro(0))
        Next

        PictureBox2.Image = imglogo

        ' The drop-down is bound to txtProveedor and the search grid here, so the TextChanged and
        ' KeyDown handlers below can call LlenarGrid, showList and closeList on it.
        mClassProveedor = New BusquedaGrid
        With mClassProveedor
            .Iniciar(txtProveedor, DataGridBusquedaProveedor)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 11
        End With

    End Sub


    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnBuscarProveedor_Click(sender As Object, e As EventArgs) Handles btnBuscarProveedor.Click
        ClassBusquedas.MuestraProveedor(cnx.DataTable("select id_proveedor as num, " + _
                                                      " nombre, homoclave, rfc, email from proveedor where status = 1 " + _
                                                      " and insumo = 1 ;"), lblIDProveedor, txtProveedor, 0, 1, Me, 5)
        ' The report runs only if the picker left a supplier id in the label, so a cancelled pick
        ' leaves the grid untouched.
        If lblIDProveedor.Text.Length > 0 Then
            MostrarReporte()
        End If

    End Sub

    Private Sub txtProveedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProveedor.KeyDown
        Try
            With mClassProveedor
                If e.KeyCode = Keys.Escape Then
                    .closeList()
                ElseIf e.KeyCode = Keys.Enter Then
                    .closeList()
                ElseIf e.KeyCode = Keys.F1 Then
                    .closeList()
                    ' F1 first closes the inline drop-down, so it is not left open over the picker
                    ' dialog.
                    btnBuscarProveedor_Click(sender, e)
                End If
            End With
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_KeyDown")
        End Try
    End Sub

    Private Sub txtProveedor_TextChanged(sender As Object, e As EventArgs) Handles txtProveedor.TextChanged
        Try
            With mClassProveedor
                If txtProveedor.Text.Length > 0 Then
                    ' Backslashes and single quotes are doubled, so the typed text stays inside
                    ' the quoted LIKE pattern, for example O'Brien becomes O''Brien.
                    Dim nombre As String = txtProveedor.Text.Replace("\", "\\").Replace("'", "''")
                    .LlenarGrid(cnx.DataTable(" select id_proveedor as clave,nombre,rfc,homoclave,email from proveedor " + _
                                            " where status=1 and  nombre like '%" + nombre + "%' and insumo=1 " + _
                                            " order by id_proveedor;"))
                    .showList()
                Else
                    ' Clearing the text also drops the chosen id, so the next report covers all
                    ' suppliers again.
                    lblIDProveedor.Text = ""
                End If
            End With
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub


    Private Sub FormReporteCompras_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Window permissions are applied here; F1 on the form honours them by checking TSBuscar's
        ' visibility and enabled state.
        perfil.PermisosVentana(Me)
        txtProveedor.Focus()
    End Sub

    Public Sub MostrarReporte()
        Dim Fecha1 As String = funciones.ConvertirFechaaMysql(DateIngresoInicio.Text)
        Dim Fecha2 As String = funciones.ConvertirFechaaMysql(DateIngresoFin.Text)
        ' The grid is emptied before the query, so rows from an earlier run never mix with new
        ' ones.
        Limpiar()
        Dim filtroProveedor As String = ""
        If lblIDProveedor.Text.Length > 0 Then filtroProveedor = " and p.id_proveedor = '" + lblIDProveedor.Text + "' "

        Dim dr As MySqlDataReader = cnx.consulta("select p.id_proveedor, p.nombre as proveedor, " + _
                     "  @costo := 0 as costo, " + _
                     "   @gasto := ifnull((select sum(cgd.importe + cgd.iva) " + _
                     "   from compragastodetalle cgd " + _
                     "  inner join compragasto cg on (cg.id_compragasto = cgd.id_compragasto and cg.ID_SUCURSAL=cgd.id_compragastosucursal) " + _
                     " where cg.id_proveedor = p.id_proveedor and cg.status=1 and cgd.status=1 " + _
                     " and cg.fechaalta >= date('" + Fecha1 + "') and cg.fechaalta < date_add(date('" + Fecha2 + "'), interval 1 day)  ),0)  as gasto, " + _
                      "  ifnull(truncate(@costo + @gasto,4),0) as total " + _
                     " from  proveedor p  where p.STATUS=1 " + filtroProveedor + " group by p.id_proveedor;")

        If (dr.HasRows) Then
            While dr.Read
                ' Column 4 is the total, so suppliers with no expenses in the range (total 0) are
                ' left out of the grid.
                If (dr.GetValue(4) > 0) Then
                    DataGridCompras.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4))
                End If
            End While
        End If
        dr.Close()
        ' The reader is closed before the connection is released, and row colours are alternated
        ' only after all rows are added.
        cnx.Desconectar()
        funciones.AlternarColoresGrid(DataGridCompras)
    End Sub

    Private Sub DataGridBusquedaProveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridBusquedaProveedor.KeyPress
        Try
            ' Letters and digits typed while the search grid has focus are appended to
            ' txtProveedor, which fires TextChanged and refreshes the list.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Or e.KeyChar = Convert.ToChar(Keys.Insert) Then
                txtProveedor.Text = txtProveedor.Text + e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If (txtProveedor.Text.Length > 0) Then
                    ' Backspace removes the last character by keeping the first Len minus 1
                    ' characters, and it is guarded so that an empty box is left alone.
                    txtProveedor.Text = Mid(txtProveedor.Text, 1, Len(txtProveedor.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtProveedor.Text = txtProveedor.Text + " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaFolio_KeyPress")
        End Try
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' The export reads the rows currently in DataGridCompras, so it reflects the last report
        ' run.
        funciones.GuardarExcel(ProgressBarAreas, DataGridCompras, lblPorcentaje, "", True, True)
    End Sub
    Private Sub Limpiar()
        DataGridCompras.Rows.Clear()
    End Sub

    Private Sub FormReporteCompras_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.TSSalir_Click(sender, e)
        ElseIf e.KeyCode = Keys.F1 Then
            If TSBuscar.Visible = True And TSBuscar.Enabled = True Then
                Me.TSBuscar.PerformClick()
            End If
        End If
    End Sub

    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        MostrarReporte()
    End Sub

End Class
