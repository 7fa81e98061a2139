' Lists the treasury balance movements recorded under one cash cut, optionally narrowed to a
' single account. The user chooses a cut through the search dialog, which receives txtIDCorte.
' Ticking CheckCuenta loads the accounts into ComboCuenta. Generar then runs Buscar, which
' rebuilds the grid from a MySQL query. The form-level cnx object serves the combo, the search
' list and the report query, and Buscar disconnects it after reading.
Imports MySql.Data.MySqlClient
Public Class FormReporteCorteCuenta
    Dim cnx As New ClassConexion()
    Dim funciones As New ClassFunciones

    Private Sub FormReporteCorteCuenta_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub FormReporteCorteCuenta_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Resetting on Shown empties the grid, unticks the account filter and clears the combo
        ' before the row colours are applied.
        limpiar()

        With DataGridCortes
            .RowsDefaultCellStyle.BackColor = Color.LightBlue
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        End With
    End Sub


    Private Sub limpiar()
        DataGridCortes.Rows.Clear()
        CheckCuenta.Checked = False
        ComboCuenta.DataSource = Nothing
    End Sub

    Private Sub CheckCuenta_CheckedChanged(sender As Object, e As EventArgs) Handles CheckCuenta.CheckedChanged
        If CheckCuenta.Checked = True Then
            ' Only accounts with status 1 and principal other than 2 are offered. The combo shows
            ' descripcion and exposes id_tesoreriacuenta as SelectedValue, which Buscar reads.
            cnx.LlenarCombo("select * from tesoreriacuenta where status=1 and principal <>2 ;", ComboCuenta, "descripcion", "id_tesoreriacuenta")
        Else
            ComboCuenta.DataSource = Nothing
        End If
    End Sub

    Private Sub Buscar()

        Dim rsDatos As MySqlDataReader
        Dim banco As String = ""
        Dim filtro As String = ""
        Dim Filtro2 As String = ""

        Dim bancop As String = ""
        Dim idCorte As Long


        Try


            If txtIDCorte.Text = "" Then
                Call ShowMessage.ShowMsg("Es necesario seleccionar un corte", ShowMsgImage.Alert)
                Exit Sub
            Else


            End If

            ' A non-numeric entry such as "12a" stops here. "15" becomes idCorte 15, which is
            ' concatenated into the query.
            If Not Long.TryParse(txtIDCorte.Text, idCorte) Then
                Call ShowMessage.ShowMsg("Es necesario seleccionar un corte", ShowMsgImage.Alert)
                Exit Sub
            End If

            DataGridCortes.Rows.Clear()


            If CheckCuenta.Checked Then

                ' With the box ticked but the combo empty, SelectedValue is Nothing and CLng turns
                ' it into 0, giving the filter ts.id_tesoreriacuenta = 0.
                filtro = " and ts.id_tesoreriacuenta = " & CLng(ComboCuenta.SelectedValue) & ""
            Else
                filtro = ""

            End If


            ' Rows need ts.status 1 and a corte above zero. Accounts with no bank row still appear
            ' through the left join under the fixed bank text. Users are matched on both id and
            ' branch.
            rsDatos = cnx.consulta(" SELECT ID_TESORERIACORTE as CORTE,date(ts.fechaalta) as fecha,ifnull(banco,'EMPRESA EJEMPLO') AS BANCO ,descripcion, importe, u.nombre  FROM	tesoreriacorte tcc  inner Join tesoreriasaldo ts On (tcc.id_tesoreriacorte = ts.corte)   inner join tesoreriacuenta tc on (tc.id_tesoreriacuenta = ts.ID_TESORERIACUENTA)  left join tesoreriabanco tb on (tb.id_tesoreriabanco = tc.id_tesoreriabanco)  inner join usuario u on (u.id_usuario = ts.id_usuario and u.id_sucursal = ts.id_usuariosucursal)  where ts.status=1 and ts.corte > 0 and tcc.id_tesoreriacorte = " & idCorte.ToString() & " " & filtro & "; ")


            If rsDatos.HasRows Then
                While rsDatos.Read


                    ' Column 1 is the date; it passes through banco into the FECHA column.
                    banco = CStr(rsDatos.GetValue(1))


                    DataGridCortes.Rows.Add(rsDatos.GetValue(0),    'CORTES
                                            banco,                  'FECHA 
                                            rsDatos.GetValue(2),    'BANCO 
                                            rsDatos.GetValue(3),    'cuenta
                                            rsDatos.GetValue(4),    'SALDO
                                            rsDatos.GetValue(5)     'USUARIO
                                            )


                End While

            End If
            ' An exception skips these two steps and goes straight to the log calls.
            rsDatos.Close()
            cnx.Desconectar()
        Catch ex As MySqlException
            cnx.Log(ex.Message, Name, "Buscar")

        Catch ex As Exception
            cnx.Log(ex.Message, Name, "Buscar") 'Agrego un registro al log
        End Try
    End Sub


    Private Sub DataGridCortes_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridCortes.CellDoubleClick

    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click

        Buscar()
    End Sub

    Private Sub btnBuscarCorte_Click(sender As Object, e As EventArgs) Handles btnBuscarCorte.Click


        ' The search list shows active cuts with their author and date.
        ClassBusquedas.MuestraProveedor(cnx.DataTable("select id_tesoreriacorte as CORTE, nombre as 'REALIZADO POR', tc.fechaalta As 'FECHACORTE' From tesoreriacorte tc Inner Join usuario u On (tc.id_usuario = u.id_usuario And tc.id_usuariosucursal = u.id_sucursal) Where tc.status = 1"), Label1, txtIDCorte, 0, 0, Me, 3)
        Label1.Text = "Corte"


    End Sub
End Class
