' Shows a grid of each branch's sync status and refreshes it on a timer. On load, a logo image
' read from the database goes into a picture box. Once the form is shown, the timer starts, and
' each tick rebuilds the grid from the branch and sync tables. Cell formatting colours the NIVEL
' column by the level the query computes.
Imports MySql.Data.MySqlClient
Public Class FormAdministracionSync
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones


    Private Sub FormAdministracionSync_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Carga la imagen de la base de datos al picturebox
        Dim datos As DataTable
        datos = New DataTable
        datos = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' If several images have status 1, the last one read is shown; with none, imglogo keeps
        ' whatever it held before.
        For Each row In datos.Rows
            imglogo = funciones.Bytes_Imagen(row(0))


        Next

        PictureBox2.Image = imglogo
    End Sub

    Private Sub FormAdministracionSync_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        TimerPanel.Start()
    End Sub
    Private Sub LlenarSucursales()
        ' The timer is paused during the rebuild so that a tick cannot start another refresh
        ' before this one finishes.
        TimerPanel.Stop()
        DataGridAdministracion.Rows.Clear()
        Dim dtrResultado As MySqlDataReader
        ' The level is 0 with no update date, 1 under 5 minutes, 2 under 10, else 3; for example,
        ' 7 minutes gives level 2 and 'INACTIVO'. The inner join leaves out branches that have no
        ' sync row.
        dtrResultado = cnx.consulta(" select S.ID_SUCURSAL,S.NOMBRE,IFNULL(sy.fechaactualiza,'SIN FECHA'), " & _
                                    " IF(SY.FECHAACTUALIZA IS  NULL, 0 , if(TIMESTAMPDIFF(minute,sy.fechaactualiza,NOW())<5, 1 " & _
                                    " , if(TIMESTAMPDIFF(minute,sy.fechaactualiza,NOW())<10,2,3) ) ) AS nivel, IF(sy.fechaactualiza IS not null," & _
                                    "if(TIMESTAMPDIFF(minute,sy.fechaactualiza,NOW())<5,'ACTIVO', " & _
                                    " IF(TIMESTAMPDIFF(minute,sy.fechaactualiza,NOW())<10,'INACTIVO','DETENIDO')),'SIN REGISTRO') AS estatus" & _
                                    " from sucursal s " & _
                                    " inner join sync sy on (s.id_sucursal = sy.ID_SUCURSAL) ")

        If dtrResultado.HasRows Then


            While dtrResultado.Read
                DataGridAdministracion.Rows.Add( _
               dtrResultado.GetValue(0), _
               dtrResultado.GetValue(1), _
               dtrResultado.GetValue(2), _
                dtrResultado.GetValue(3), _
               dtrResultado.GetValue(4) _
            )
            End While
        End If

        ' The reader and connection are released before the timer restarts, so the next tick
        ' begins a fresh query.
        dtrResultado.Close()
        cnx.Desconectar()
        TimerPanel.Start()

    End Sub
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        TimerPanel.Stop()
        Me.Close()
    End Sub

    Private Sub DataGridAdministracion_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridAdministracion.CellFormatting
        Dim sColumnName As String

        'get the column name to test for
        sColumnName = DataGridAdministracion.Columns(e.ColumnIndex).Name

        Select Case sColumnName
            Case "NIVEL"
                ' Levels 3, 2 and 1 turn red, yellow and green; level 0 keeps the default colour.
                If e.Value = "3" Then
                    e.CellStyle.BackColor = Color.Red
                ElseIf e.Value = "2" Then
                    e.CellStyle.BackColor = Color.Yellow
                ElseIf e.Value = "1" Then
                    e.CellStyle.BackColor = Color.Green
                Else

                End If

        End Select
    End Sub

    Private Sub TimerPanel_Tick(sender As Object, e As EventArgs) Handles TimerPanel.Tick
        LlenarSucursales()
    End Sub
End Class
