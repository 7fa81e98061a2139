''' <summary>
''' Lets the user pick two branches and opens a process form with them. Both combos are filled from
''' the sucursal table when the form is shown, filtered by the global IDSucursal and Servidor.
''' Accept copies each choice into the process form's combos and shows it modally.
''' </summary>
Public Class FormElegirArea
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub FormElegirSucursal_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub FormElegirArea_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        LlenarCombo()
        MostrarComboSucursal()
    End Sub




    Private Sub LlenarCombo()
        ' If any area row has id_sucursalproveedor equal to the current branch, every active
        ' branch is listed; otherwise only active branches with venta=0, excluding the current
        ' one.
        If cnx.devolverRegistro(Me.Name, "select * from area where id_sucursalproveedor=" & IDSucursal & "") = True Then
            cnx.LlenarCombo("select * from sucursal where status=1   order by nombre;", ComboSucursal, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select * from sucursal where status=1 and venta=0  and id_sucursal <> " & IDSucursal & "  order by nombre;", ComboSucursal, "nombre", "id_sucursal")
        End If
    End Sub

    Private Sub MostrarComboSucursal()

        ' When Servidor is 1, ComboArea offers active branches with venta=0 and administrativo=0,
        ' plus the current branch; otherwise it offers only the current branch.
        If Servidor = 1 Then
            cnx.LlenarCombo("select * from sucursal where (status=1 and venta=0 and administrativo=0) or id_sucursal = " & IDSucursal & ";", ComboArea, "nombre", "id_sucursal")
        Else
            cnx.LlenarCombo("select * from sucursal where id_sucursal = " & IDSucursal & ";", ComboArea, "nombre", "id_sucursal")
        End If
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' The choices cross over: ComboSucursal's value fills the target's comboArea, and
        ' ComboArea's value fills its ComboSucursal, one row each.
        cnx.LlenarCombo("select * from sucursal where id_sucursal=" & ComboSucursal.SelectedValue & "", FormVentasProcesos.comboArea, "nombre", "id_sucursal")
        cnx.LlenarCombo("select * from sucursal where id_sucursal=" & ComboArea.SelectedValue & "", FormVentasProcesos.ComboSucursal, "nombre", "id_sucursal")
        FormVentasProcesos.ComboSucursal.Enabled = False
        ' ShowDialog blocks until the process form closes.
        FormVentasProcesos.ShowDialog()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

End Class
