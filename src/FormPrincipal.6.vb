Imports System.Data.SqlClient
Imports WindowsApplication1.ClassTienda
Imports WindowsApplication1.ClassSincronizacion
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar.Metro.ColorTables
Imports System.Threading
Imports WindowsApplication1.My
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar.Controls


Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form


    Public Class User32
        Declare Auto Function GetActiveWindow Lib "user32" Alias "GetActiveWindow" () As Integer
        Declare Auto Function SetActiveWindow Lib "user32" Alias "SetActiveWindow" (ByVal hwnd As Integer) As Integer
    End Class


#Region "Reportes"

    Private Sub ReporteChecadorDeEncargadosOperativosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReporteChecadorDeEncargadosOperativosToolStripMenuItem.Click

        FormReporteChecadorEncargadosOP.Show()

    End Sub

#End Region

#Region "Menu Producto Acciones"


    Private Sub ConversiónPorCompuestoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConversiónPorCompuestoToolStripMenuItem.Click

        ' The conversion form opens only when fnInventarioCapturado returns True. On False nothing
        ' further happens in this handler.
        If inventario.fnInventarioCapturado(Name, IDSucursal, NombreSucursal) = False Then

            Return

        End If

        FormConversionPorCompuesto.Show()


    End Sub


    Private Sub ReporteDeAjustesDeInventarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReporteDeAjustesDeInventarioToolStripMenuItem.Click

        ' Only users whose IDUsuario is 5 or 2472 may open this report. Everyone else gets the
        ' permissions message.
        If IDUsuario = 5 Or IDUsuario = 2472 Then

            FormReporteAjustesInventario.Show()
        Else
            ShowMessage.ShowMsg("NO CUENTA CON LOS PERMISOS PARA ESTA VENTANA.", ShowMsgImage.Info)

        End If

    End Sub


#End Region

    Private Sub CancelarVentaSucursalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelarVentaSucursalToolStripMenuItem.Click
        ' Only users 3139 and 935 may cancel a sale.
        If IDUsuario = 3139 Or IDUsuario = 935 Then

            ' This form opens modally, unlike the others, so the main window is blocked until it
            ' closes.
            FormCancelarFolioVenta.ShowDialog()

        Else

            ShowMessage.ShowMsg("NO CUENTA CON LOS PERMISOS PARA ESTA VENTANA.", ShowMsgImage.Info)

        End If

    End Sub


    Private Sub ReporteDeSucursalesConcentradoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReporteDeSucursalesConcentradoToolStripMenuItem.Click
        ' Users 5, 2472 and 4 may open the consolidated branch report.
        If IDUsuario = 5 Or IDUsuario = 2472 Or IDUsuario = 4 Then

            FormReporteInventarioSucursalesConcentrado.Show()

        Else

            ShowMessage.ShowMsg("NO CUENTA CON LOS PERMISOS PARA ESTA VENTANA.", ShowMsgImage.Info)

        End If
    End Sub

    Private Sub ModificarPrecioPactadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tFormCompraPrecioProveedor.Click

        FormCompraPrecioProveedor.Show()

    End Sub

    Private Sub ImpresiónDeCódigosDeBarrasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresiónDeCódigosDeBarrasToolStripMenuItem.Click

        FormReporteCodigosBarra.Show()

    End Sub

#Region "Cronómetro"


    Private Sub TSCronometro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSCronometro.Click
        Try
            pnlCronometro.Visible = True
            pnlCronometro.Size = New Size(475, 324)
            pnlCronometro.Location = New Point(12, 152)

            ' Each time the panel opens, the alarm target is reset to 3 minutes, 0 seconds and 0
            ' ticks.
            nudMinutos.Value = 3
            nudSegundos.Value = 0
            nudMilisegundos.Value = 0


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "pcbPlay_Click()")
        End Try
    End Sub

    Private Sub pcbPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pcbPlay.Click
        Try
            TimerCronometro.Start()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "pcbPlay_Click()")
        End Try
    End Sub
    ''' <summary>
    ''' Pause keeps the labels, so Play resumes from the same count.
    ''' </summary>
    Private Sub pcbPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pcbPause.Click
        Try
            TimerCronometro.Stop()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "pcbPause_Click()")
        End Try
    End Sub

    ''' <summary>
    ''' Stop resets the labels to "00" so the next Play starts from zero.
    ''' </summary>
    Private Sub pcbStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pcbStop.Click
        Try
            TimerCronometro.Stop()
            lblMilisegundos.Text = "00"
            lblSegundos.Text = "00"
            lblMinutos.Text = "00"
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "pcbStop_Click()")
        End Try
    End Sub

    ''' <summary>
    ''' Each tick adds one to the "milisegundos" label, which rolls over at 60, so 60 ticks make one
    ''' second. The carries cascade in the same tick: 00:59:59 plus one tick gives 01:00:00. The
    ''' labels are parsed with CDbl every tick, so they must always hold numeric text.
    ''' </summary>
    Private Sub TimerCronometro_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCronometro.Tick
        Try
            lblMilisegundos.Text = (CDbl(lblMilisegundos.Text) + 1).ToString.PadLeft(2, "0")
            If CDbl(lblMilisegundos.Text) = 60 Then
                lblMilisegundos.Text = "00"
                lblSegundos.Text = (CDbl(lblSegundos.Text) + 1).ToString.PadLeft(2, "0")
            End If
            If CDbl(lblSegundos.Text) = 60 Then
                lblSegundos.Text = "00"
                lblMinutos.Text = (CDbl(lblMinutos.Text) + 1).ToString.PadLeft(2, "0")
            End If
            ' Minutes wrap to 00 after 60.
            If CDbl(lblMinutos.Text) = 60 Then
                lblMinutos.Text = "00"
                If CDbl(lblSegundos.Text) = 59 Then
                    If CDbl(lblMilisegundos.Text) = 59 Then
                        TimerCronometro.Stop()
                    End If
                End If
            End If

            ' The alarm fires only on the tick where all three labels equal the up-down values
            ' exactly, so it sounds once per pass. With the defaults set when the panel opens,
            ' that is at 03:00:00. Background play returns at once, so the timer keeps counting.
            If CDbl(nudMilisegundos.Value) = CDbl(lblMilisegundos.Text) And CDbl(nudSegundos.Value) = CDbl(lblSegundos.Text) And CDbl(nudMinutos.Value) = CDbl(lblMinutos.Text) Then
                My.Computer.Audio.Play(My.Resources.ring, AudioPlayMode.Background)
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TimerCronometro_Tick()")
        End Try
    End Sub

    Private Sub pcbCerrarCronometro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pcbCerrarCronometro.Click
        Try

            TimerCronometro.Stop()
            lblMilisegundos.Text = "00"
            lblSegundos.Text = "00"
            lblMinutos.Text = "00"
            pnlCronometro.Visible = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "pcbCerrarCronometro_Click()")
        End Try
    End Sub


#End Region


    Private Sub AnalisisDeProyectosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalisisDeProyectosToolStripMenuItem.Click
        AnalisisProyectos.Show()
    End Sub

    Private Sub AgendarReunionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FormReuniones.Show()
    End Sub

End Class
