Imports MySql.Data.MySqlClient
''' <summary>
''' Catalogue of the banks (tesoreriabanco) that FormCuentasCatalogo offers for its accounts. A
''' double click on the list loads a bank to change it or take it out.
''' </summary>
Public Class FormBancos
    Dim cnx As New ClassConexion
    Dim idBanco As Integer

    Private Sub FormBancos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Limpiar()
    End Sub

    Private Sub Limpiar()
        idBanco = 0
        txtBanco.Text = ""
        DataGridBancos.DataSource = cnx.DataTable("select id_tesoreriabanco as ID, banco as BANCO from tesoreriabanco where status = 1 order by banco;")
        MostrarBotones(True)
        txtBanco.Focus()
    End Sub

    ''' <summary>
    ''' True is insert mode (only Alta shown); False is edit mode for the loaded bank.
    ''' </summary>
    Private Sub MostrarBotones(Mostrar As Boolean)
        TSInsertar.Visible = Mostrar
        TSGuardar.Visible = Not Mostrar
        TSEliminar.Visible = Not Mostrar
    End Sub

    Private Sub DataGridBancos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridBancos.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        idBanco = DataGridBancos.Rows(e.RowIndex).Cells("ID").Value
        txtBanco.Text = DataGridBancos.Rows(e.RowIndex).Cells("BANCO").Value
        MostrarBotones(False)
    End Sub

    ''' <summary>
    ''' Asks first, then runs the statement with the bank name as ?p0 and the loaded id as ?p1.
    ''' </summary>
    Private Sub Guardar(sql As String, pregunta As String)
        If Trim(txtBanco.Text) = "" Then
            ShowMessage.ShowMsg("Favor de escribir el banco.", ShowMsgImage.Alert)
            txtBanco.Focus()
        ElseIf ShowMessage.ShowMsg(pregunta, "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            Try
                cnx.manipuladorParametros(sql, Trim(txtBanco.Text), idBanco)
                Limpiar()
            Catch ex As MySqlException
                cnx.Log(ex.Message, Me.Name, "Guardar")
            End Try
        End If
    End Sub

    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        Guardar("insert into tesoreriabanco set banco = ?p0, status = 1;", "¿Desea guardar el banco?")
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Guardar("update tesoreriabanco set banco = ?p0 where id_tesoreriabanco = ?p1;", "¿Desea modificar el banco?")
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        ' A bank that an active account still uses stays in the catalogue.
        If cnx.DevolverCampoParametros("select count(*) from tesoreriacuenta where id_tesoreriabanco = ?p0 and status = 1;", idBanco) <> "0" Then
            ShowMessage.ShowMsg("No se puede dar de baja el banco porque tiene cuentas activas.", ShowMsgImage.Critical)
        Else
            Guardar("update tesoreriabanco set status = 0 where id_tesoreriabanco = ?p1;", "¿Desea dar de baja el banco?")
        End If
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
