' Maintains lot records for each product family. The form either loads an existing lot through the
' search dialog for editing, or starts a new one whose number is proposed as the family's highest
' active lot number plus one. The group boxes gpb2 (lot ID entry) and gpb1 (lot fields) take turns
' being enabled to switch between choosing a lot and editing it. The Bool flag ties BucarLote to
' the combo's change handler so that loading a record does not trigger renumbering.
Imports MySql.Data.MySqlClient
Public Class FormLotes
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    ''' <summary>
    ''' Bool is True only while BucarLote assigns the loaded family to comboFamilia, so that
    ''' comboFamilia_SelectedIndexChanged skips proposing a new lot number.
    ''' </summary>
    Dim Bool As Boolean = False

    Private Sub FormLotes_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The family combo shows only active families, with id_familia as the value used in every
        ' insert, update and numbering query.
        cnx.LlenarCombo("SELECT id_familia,familia FROM familia WHERE status = 1 order by familia", comboFamilia, "familia", "id_familia")

    End Sub
    Private Sub btnBuscarLote_Click(sender As Object, e As EventArgs) Handles btnBuscarLote.Click
        txtIDLote.Text = ""

        ' The dialog lists active lots with their family names, and BucarLote then loads whichever
        ' ID has been placed in txtIDLote.
        ClassBusquedas.MuestraInventario(cnx.DataTable("select id_lote as Identificador,l.id_familia,f.familia as Familia, num_lote as Lote, fechacaduca as 'Caduca el' from Lote l inner join familia f on l.id_familia = f.id_familia where l.status=1;"), txtIDLote, txtLote, 0, 1, Me, 5)
        BucarLote()
        gpb2.Enabled = False
        gpb1.Enabled = True
        ' Edit mode hides Insert and shows Save, so saving updates the loaded lot instead of
        ' creating a new one.
        TSInsertar.Visible = False
        TSGuardar.Visible = True
    End Sub

    Public Sub BucarLote()
        Dim drMySQL As MySqlDataReader

        Try
            ' The handler reads by position, so the column order matters: index 1 is id_familia, 3
            ' is num_lote and 4 is fechacaduca.
            drMySQL = cnx.consulta("select id_lote as Identificador,l.id_familia,f.familia as Familia, num_lote as Lote, fechacaduca as 'Caduca el' from Lote l inner join familia f on l.id_familia = f.id_familia where l.id_lote = '" & MySqlHelper.EscapeString(txtIDLote.Text) & "';")

            If drMySQL.HasRows Then

                drMySQL.Read()
                txtIDLote.Enabled = False

                ' Setting SelectedValue fires the change handler, which clears txtLote. The lot
                ' number is therefore assigned after the family, with Bool raised so the handler
                ' exits early.
                If Not drMySQL.GetValue(1) Is DBNull.Value Then
                    Bool = True
                    comboFamilia.SelectedValue = drMySQL.GetValue(1)
                End If

                If Not drMySQL.GetValue(3) Is DBNull.Value Then
                    txtLote.Text = drMySQL.GetValue(3)
                End If

                If Not drMySQL.GetValue(4) Is DBNull.Value Then
                    dtpFechaCaduca.Text = drMySQL.GetValue(4)
                End If

            End If
            ' Bool is cleared whether or not a row was found, so later family changes renumber
            ' again.
            Bool = False
            drMySQL.Close()
            cnx.Desconectar()

        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "BuscarLote")
            MsgBox("No se pudo mostrar correctamente la familia", MsgBoxStyle.OkOnly, "Puro Pollo")
        End Try

        txtLote.Focus()
    End Sub
    
    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        gpb2.Enabled = False
        gpb1.Enabled = True

        If txtLote.Text = "" Then
            ShowMessage.ShowMsg("Es necesario capturar el número de lote. Favor de Verificar")
            txtLote.Focus()
            Exit Sub
        End If
        ' A new lot cannot expire before today.
        If dtpFechaCaduca.Value.Date < Date.Today Then
            ShowMessage.ShowMsg("La fecha de caducidad no puede ser menor a la fecha actual. Favor de Verificar")
            dtpFechaCaduca.Focus()
            Exit Sub
        End If

        Dim Contador As Integer
        Try
            ' fechaalta and actualizacion come from the server's now(), and the picker date is
            ' formatted by ConvertirFechaaMysql.
            Contador = cnx.manipuladorDatos(" insert into lote set  num_lote = '" & MySqlHelper.EscapeString(txtLote.Text) & "', " & " id_familia= '" & comboFamilia.SelectedValue & "', " & " fechaalta = now(), " & " fechacaduca = '" & funciones.ConvertirFechaaMysql(dtpFechaCaduca.Value.Date) & "'," & " actualizacion=now(), " & " status = 1" & " ;", True)
            Call ShowMessage.ShowMsg("Información Guardada Correctamente.")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSInsertar_Click")
            ShowMessage.ShowMsg("No se pudo guardar la información. Favor de Verificar")
            Exit Sub
        End Try

        ' The form returns to ID entry only after a successful insert. A failure exits earlier,
        ' leaving the fields editable for correction.
        gpb2.Enabled = True
        gpb1.Enabled = False
        txtIDLote.Focus()
    End Sub

    Private Sub TSLimpiar_Click(sender As Object, e As EventArgs) Handles TSLimpiar.Click

        txtLote.Text = ""
        gpb1.Enabled = False
        gpb2.Enabled = True
        txtIDLote.Text = ""
        txtIDLote.Enabled = True
        txtIDLote.Focus()
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Dim Ultimo As Integer
        Dim sSql = ""
        txtIDLote.Text = "<NUEVO>"
        gpb2.Enabled = False
        gpb1.Enabled = True

        Try
            ' The proposed number is the highest active num_lote for the selected family plus one.
            ' For example, if the highest is 7, txtLote shows 8.
            sSql = "select num_lote from lote where id_familia = " & comboFamilia.SelectedValue & " and status = 1 order by num_lote desc limit 1"
            Ultimo = cnx.DevolverCAMPO(Me.Name, sSql)
            txtLote.Text = Ultimo + 1

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnNuevo_Click")
        End Try
        cnx.Desconectar()
    End Sub

    Private Sub comboFamilia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboFamilia.SelectedIndexChanged
        txtLote.Text = ""
        ' txtLote is cleared before the check, so even a suppressed change leaves it empty for
        ' BucarLote to fill.
        If (Bool = True) Then Exit Sub
        Dim Ultimo As Integer
        Dim sSql = ""


        Try
            sSql = "select num_lote from lote where id_familia = " & comboFamilia.SelectedValue & " and status = 1 order by num_lote desc limit 1"
            Ultimo = cnx.DevolverCAMPO(Me.Name, sSql)
            txtLote.Text = Ultimo + 1

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "comboFamilia_SelectedIndexChanged")
        End Try
        cnx.Desconectar()

    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click

        Me.Close()
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        If txtLote.Text = "" Then
            ShowMessage.ShowMsg("Es necesario capturar el número de lote. Favor de Verificar")
            txtLote.Focus()
            Exit Sub
        End If
        ' When editing, the expiry is checked against the lot's stored fechaalta rather than
        ' today. A lot registered on day 10 can therefore keep an expiry on day 12 even after day
        ' 12 has passed.
        If Not (CDate((dtpFechaCaduca.Value.Date)) >= CDate(cnx.DevolverCAMPO(Me.Name, "select fechaalta from lote where id_lote = '" & MySqlHelper.EscapeString(txtIDLote.Text) & "'")).Date) Then
            ShowMessage.ShowMsg("La fecha de caducidad no puede ser menor a la fecha actual. Favor de Verificar")
            dtpFechaCaduca.Focus()
            Exit Sub
        End If
        Dim Contador As Integer
        Try

            Contador = cnx.manipuladorDatos(" update lote set  num_lote = '" & MySqlHelper.EscapeString(txtLote.Text) & "', " & " id_familia= '" & comboFamilia.SelectedValue & "', " & " fechacaduca = '" & funciones.ConvertirFechaaMysql(dtpFechaCaduca.Value.Date) & "'," & " actualizacion=now(), " & " status = 1" & " where id_lote = '" & MySqlHelper.EscapeString(txtIDLote.Text) & "';", True)
            Call ShowMessage.ShowMsg("Se ha actualizado el registro", ShowMsgImage.Info)
            ' Reuses the clear handler to reset the fields and go back to ID entry.
            Call TSLimpiar_Click(sender, e)
            txtIDLote.Enabled = True
            txtIDLote.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
            ShowMessage.ShowMsg("No se pudo actualizar el registro. Favor de Verificar")
        End Try
    End Sub

End Class
