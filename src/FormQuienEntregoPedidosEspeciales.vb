''' <summary>
''' Builds a report of special-order quantities grouped by destination branch, with one column per
''' delivery user. Each user's column sums only that user's records. The Shown handler fills the
''' user and branch combos, each with a placeholder first entry. Buscar reads those combos and the
''' date pickers into SQL filters. It then loads the branch list and the user list, and assembles a
''' pivot query with one SUM(CASE ...) column for each user. The result is bound to gridInforme.
''' </summary>
Public Class FormQuienEntregoPedidosEspeciales
    Dim funciones As New ClassFunciones
    Dim cnx As New ClassConexion
    Private Sub btnBuscar_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscar.Click
        Buscar()
    End Sub
    Private Sub Buscar()
        Dim TablaSucursales As DataTable
        Dim dt As New DataTable
        Dim sql, sql2, Columnas, sqlAgrg, condSuc, condRep As String
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader

        sqlAgrg = ""
        Columnas = ""
        condSuc = ""
        condRep = ""
        sql2 = ""
        sql = " SELECT CONCAT(c.nombre,' ',c.apellido) FROM historialenviorollos h INNER JOIN usuario u ON u.usuario = h.id_usuario AND u.id_sucursal = h.id_usuariosucursal WHERE status = 1 AND DATE(h.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "'"

        ' A SelectedValue of 0 is the placeholder row added in the Shown query, so it adds no
        ' branch filter.
        If Me.cmbSucursal.SelectedValue > 0 Then
            condSuc = " AND s.id_sucursal = '" & Me.cmbSucursal.SelectedValue & "'"

        End If

        ' Index 0 is the placeholder, so the user filter applies only to a real selection.
        If Me.cmbRepartidor.SelectedIndex > 0 Then

            ' Finds the user's id and branch by full name and uses only the first match. With no
            ' match, condRep stays empty and every user gets a column.
            sql = " SELECT id_usuario, id_sucursal FROM usuario WHERE CONCAT(nombre,' ',apellido) = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(cmbRepartidor.Text) & "'"
            dr = Nothing
            Try
                dr = cnx.consulta(sql)
                If dr.HasRows Then
                    dr.Read()
                    condRep = " AND u.id_usuario = '" & dr.GetValue(0) & "' AND u.id_sucursal = '" & dr.GetValue(1) & "'"

                End If
            Finally
                ' The reader is closed and the connection released before the DataTable calls that
                ' follow reuse cnx.
                If dr IsNot Nothing Then dr.Close()
                cnx.Desconectar()
            End Try
        End If


        ' Each branch in this list becomes one WHEN clause inside every user's column.
        TablaSucursales = cnx.DataTable(" SELECT id_sucursal,nombre FROM sucursal s WHERE S.venta = 1 AND s.status = 1 " & condSuc & ";")

        Dim tbSucur As New System.Data.DataTable

        tbSucur.Columns.Add("SUCURSAL")

        ' Lists one row per user and branch pair with active records. This list decides the
        ' report's columns and is not limited by date.
        sql = "SELECT h.id_usuario,h.id_usuariosucursal,CONCAT(u.nombre,' ',u.apellido) AS NOMBRE" &
                " FROM historialenviorollos h" &
                " INNER JOIN usuario u ON u.id_usuario = h.id_usuario  AND u.id_sucursal = h.id_usuariosucursal" &
                " WHERE h.status = 1 AND u.status = 1" & condRep &
                " GROUP BY u.id_usuario, u.id_sucursal ORDER BY nombre"
        dt = cnx.DataTable(sql)

        ' For example, with branches 3 and 5, user (7,1) gets SUM(CASE WHEN id_sucursalenviar =
        ' '3' AND h.id_usuario = '7' AND h.id_usuariosucursal = '1' THEN h.cantidad WHEN ... '5'
        ' ... ELSE 0 END) AS 'name'.
        For Each r In dt.Rows

            For Each f As DataRow In TablaSucursales.Rows
                sqlAgrg &= " WHEN id_sucursalenviar = '" & f(0) & "' AND h.id_usuario = '" & r(0) & "' AND h.id_usuariosucursal = '" & r(1) & "' THEN h.cantidad"
            Next

            Columnas = " ,SUM(CASE " & sqlAgrg & " ELSE 0 END) AS '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(r(2))) & "'"
            sql2 &= Columnas
            ' The clauses are cleared so that the next user's CASE holds only that user's own
            ' clauses.
            sqlAgrg = ""
        Next

        ' condSuc sits between the JOIN and WHERE, so it extends the ON condition. The query
        ' returns one row per destination branch within the dates.
        sql = "SELECT nombre AS SUCURSAL " & sql2 & " FROM historialenviorollos h INNER JOIN sucursal s ON s.id_sucursal = h.id_sucursalenviar " & condSuc & " WHERE h.status = 1 AND DATE(h.fechaalta) BETWEEN '" & funciones.ConvertirFechaaMysql(dtInicio.Value) & "' AND '" & funciones.ConvertirFechaaMysql(dtFinal.Value) & "' GROUP BY s.id_sucursal;"

        gridInforme.DataSource = cnx.DataTable(sql)

        With Me.gridInforme
            ' Keeps the branch-name column visible while the user columns scroll sideways.
            .Columns(0).Frozen = True
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        End With

        funciones.AlternarColoresGrid(gridInforme)

    End Sub
    Private Sub FormQuienEntregoPedidosEspeciales_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        Dim sql As String

        ' The literal row gives the combo its placeholder entry. The grouping yields each user and
        ' branch pair once.
        sql = " SELECT 'SELECCIONE REPARTIDOR' AS REPARTIDOR UNION SELECT CONCAT(u.nombre,' ',u.apellido) AS REPARTIDOR FROM historialenviorollos h INNER JOIN usuario u ON u.id_usuario = h.id_usuario AND u.id_sucursal = h.id_usuariosucursal GROUP BY u.id_usuario, u.id_sucursal;"
        cnx.LlenarCombo(sql, cmbRepartidor, "REPARTIDOR", "")

        sql = " SELECT 0 AS id_sucursal, 'SELECCIONE SUCURSAL' AS nombre UNION  SELECT id_sucursal,nombre FROM sucursal WHERE venta = 1 AND status = 1; "
        cnx.LlenarCombo(sql, cmbSucursal, "nombre", "id_sucursal")

    End Sub

    Private Sub FormQuienEntregoPedidosEspeciales_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub FormQuienEntregoPedidosEspeciales_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
