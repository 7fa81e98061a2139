Imports MySql.Data.MySqlClient
''' <summary>
''' Catalogue of the areas (area) that group the lines, each supplied by a plant (sucursal that
''' does not sell), like FormAltaLineas and FormAltaFamilia. A double click loads an area.
''' </summary>
Public Class FormAltaAreas
    Dim cnx As New ClassConexion
    Dim idArea As Integer

    Private Sub FormAltaAreas_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        cnx.LlenarCombo("select id_sucursal, nombre from sucursal where status = 1 and venta = 0 order by nombre;", ComboSucursal, "nombre", "id_sucursal")
        Limpiar()
    End Sub

    Private Sub Limpiar()
        idArea = 0
        txtArea.Text = ""
        DataGridAreas.DataSource = cnx.DataTable("select ar.id_area as ID, ar.area as AREA, ifnull(s.nombre, '') as SURTE, ar.id_sucursalproveedor from area ar " &
                                                 "left join sucursal s on (s.id_sucursal = ar.id_sucursalproveedor) where ar.status = 1 order by ar.area;")
        DataGridAreas.Columns("id_sucursalproveedor").Visible = False
        MostrarBotones(True)
        txtArea.Focus()
    End Sub

    Private Sub MostrarBotones(Mostrar As Boolean)
        TSInsertar.Visible = Mostrar
        TSGuardar.Visible = Not Mostrar
        TSEliminar.Visible = Not Mostrar
    End Sub

    Private Sub DataGridAreas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridAreas.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        With DataGridAreas.Rows(e.RowIndex)
            idArea = .Cells("ID").Value
            txtArea.Text = .Cells("AREA").Value
            If Not IsDBNull(.Cells("id_sucursalproveedor").Value) Then ComboSucursal.SelectedValue = .Cells("id_sucursalproveedor").Value
        End With
        MostrarBotones(False)
    End Sub

    ''' <summary>
    ''' Asks first, then runs the statement with the area as ?p0, the supplying plant as ?p1 and the
    ''' loaded id as ?p2.
    ''' </summary>
    Private Sub Guardar(sql As String, pregunta As String)
        If Trim(txtArea.Text) = "" Or ComboSucursal.SelectedIndex < 0 Then
            ShowMessage.ShowMsg("Favor de escribir el área y la sucursal que la surte.", ShowMsgImage.Alert)
        ElseIf ShowMessage.ShowMsg(pregunta, "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            Try
                cnx.manipuladorParametros(sql, Trim(txtArea.Text), ComboSucursal.SelectedValue, idArea)
                Limpiar()
            Catch ex As MySqlException
                cnx.Log(ex.Message, Me.Name, "Guardar")
            End Try
        End If
    End Sub

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        Guardar("insert into area set area = ?p0, id_sucursalproveedor = ?p1, status = 1;", "¿Desea guardar el área?")
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Guardar("update area set area = ?p0, id_sucursalproveedor = ?p1 where id_area = ?p2;", "¿Desea modificar el área?")
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        ' As FormAltaLineas keeps a line with active families, an area with active lines stays.
        If cnx.DevolverCampoParametros("select count(*) from linea where id_area = ?p0 and status = 1;", idArea) <> "0" Then
            ShowMessage.ShowMsg("El área no puede ser dada de baja, existen Lineas que pertenecen a esta Área.", ShowMsgImage.Critical)
        Else
            Guardar("update area set status = 0 where id_area = ?p2;", "¿Desea dar de baja el área?")
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
