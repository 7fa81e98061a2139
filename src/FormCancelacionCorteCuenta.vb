' A form for cancelling a treasury account's cut-off. On load it shows the active logo and resets
' the screen, and when shown it fills the account combo. Buscar lists the active cut-offs on the
' chosen account's latest cut-off date. The delete button opens a reason panel, and a non-blank
' reason leads to Cancelar, which marks the first listed cut-off as cancelled and then resets the
' form through limpiar.
Imports MySql.Data.MySqlClient

Public Class FormCancelacionCorteCuenta

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub FormCancelacionCorteCuenta_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim tablaLogo As New DataTable
        tablaLogo = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        Dim row
        ' If several images are active, the last row read wins; if none are, imglogo keeps
        ' whatever it held before.
        For Each row In tablaLogo.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo
        ' limpiar also refills the combo, and the Shown handler fills it again.
        limpiar()
    End Sub
    Private Sub llenarCombo()
        ' Only active accounts whose principal value is not 2 are offered.
        cnx.LlenarCombo("select * from tesoreriacuenta where status=1 and principal <>2;", ComboCuenta, "descripcion", "id_tesoreriacuenta")
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Buscar()
    End Sub
    Private Sub Buscar()
        Dim fecha As String = ""
        ' With no account chosen, SelectedValue would have nothing to put into the query, so the
        ' search stops here.
        If ComboCuenta.SelectedIndex = -1 Then
            funciones.Mensaje("Favor de seleccionar una cuenta", 1)
            Exit Sub
        End If
        Try
            Dim dataReader As MySqlDataReader
            DataGridCortes.Rows.Clear()
            TSEliminar.Visible = False
            ' Lists only active cut-offs (status 1, corte set to the cut id) on the account's most recent cut-off
            ' date. That date can hold more than one row.
            dataReader = cnx.consulta(" SELECT ID_TESORERIASALDO as folio,date(ts.fechaalta) as fecha,ifnull(banco,'EMPRESA DEMO') AS BANCO ,cuenta, importe, u.nombre " & _
                                      " FROM tesoreriasaldo ts  " & _
                                      " inner join tesoreriacuenta tc on (tc.id_tesoreriacuenta = ts.ID_TESORERIACUENTA) " & _
                                      " left join tesoreriabanco tb on (tb.id_tesoreriabanco = tc.id_tesoreriabanco) " & _
                                      " inner join usuario u on (u.id_usuario = ts.id_usuario and u.id_sucursal = ts.id_usuariosucursal) " & _
                                      " where ts.status=1 and ts.corte > 0 and ts.id_tesoreriacuenta = " & ComboCuenta.SelectedValue & " " & _
                                      " and date(ts.Fechaalta) = " & _
                                      " (select MAX(DATE(ts2.fechaalta)) from tesoreriasaldo ts2 " & _
                                      " WHERE " & _
                                      " ts2.status = 1 and ts2.corte > 0" & _
                                      " AND ts2.id_tesoreriacuenta = " & ComboCuenta.SelectedValue & ") " & _
                                      "  ; ")

            If dataReader.HasRows Then
                While dataReader.Read
                    ' The date value is turned into a string before it goes into the grid.
                    fecha = dataReader.GetValue(1)
                    ' Only five columns are added; the user name the query returns is not shown.
                    DataGridCortes.Rows.Add(dataReader.GetValue(0), fecha, dataReader.GetValue(2), dataReader.GetValue(3), dataReader.GetValue(4))
                End While
                ' Delete is offered only when at least one row is listed, so Cancelar can read
                ' Rows(0).
                TSEliminar.Visible = True
            End If
            dataReader.Close()
            cnx.Desconectar()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Buscar")
        End Try
    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
    Private Sub FormCancelacionCorteCuenta_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        llenarCombo()
        ComboCuenta.SelectedIndex = -1
    End Sub
    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        MostrarMotivo()
    End Sub
    Private Sub MostrarMotivo()
        PanelCancelar.Visible = True
        txtCancelacion.Focus()
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click


        ' Trim makes a reason made only of spaces count as empty.
        If Trim(txtCancelacion.Text) <> "" Then
            PanelCancelar.Visible = False
            Cancelar()
        Else
            funciones.Mensaje("Escriba el motivo de cancelacion de la compra", 1)
            txtCancelacion.Focus()
        End If

    End Sub
    Private Sub Cancelar()
        Try

            ' Setting status to 0 drops the row from Buscar, which keeps only status 1. Only the
            ' grid's first row is updated, even when the query listed several. The reason is
            ' escaped before it is joined into the SQL.
            cnx.manipuladorDatos((" update tesoreriasaldo set " & _
                                  " status = 0, " & _
                                  " actualizacion = now(), " & _
                                  " fechacancela = now(), " & _
                                  " id_usuariocancela = " & IDUsuario & ", " & _
                                  " id_usuariosucursalcancela= " & IDUsuarioSucursal & ", " & _
                                  " motivocancela = '" & MySqlHelper.EscapeString(txtCancelacion.Text) & "' " & _
                                  " where " & _
                                  " id_tesoreriasaldo = " & DataGridCortes.Rows(0).Cells(0).Value & " " & _
                                  " ; "), False)

            ' This runs only if the update did not throw; on an error the grid and the reason stay
            ' as they were.
            limpiar()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Cancelar")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Cancelar")
        End Try
    End Sub
    Private Sub limpiar()
        PanelCancelar.Visible = False
        txtCancelacion.Text = ""
        DataGridCortes.Rows.Clear()
        llenarCombo()
        ' Clearing the selection makes Buscar ask for an account again.
        ComboCuenta.SelectedIndex = -1
        TSEliminar.Visible = False
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Hiding the panel keeps the typed reason until limpiar clears it.
        PanelCancelar.Visible = False
    End Sub
End Class
