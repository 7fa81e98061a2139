''' <summary>
''' Alert window whose background blinks on each timer tick and which closes directly or, when
''' PreguntarUsuario is set, only after the authorization dialog leaves IDUsuarioAlertaRollos
''' nonzero for the permission key "ALERTAROLLOSPENDIENTES"; errors are logged through
''' ClassConexion.
''' </summary>
Public Class FormAlertaRollos
    Dim cnx As New ClassConexion
    Public banderaalerta As Boolean
    Public PreguntarUsuario As Boolean
    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' Passes the permission key to FormAutorizaciones, shows it modally, then reads the shared
    ''' IDUsuarioAlertaRollos that the dialog is expected to set; zero or any exception counts as
    ''' denied.
    ''' </summary>
    Private Function Autorizar(ByVal permiso As String)
        Try

            FormAutorizaciones.opcion = permiso
            FormAutorizaciones.ShowDialog()
            If IDUsuarioAlertaRollos = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Autorizar")
            Return False

        End Try

    End Function

    Private Sub TimerColorFondo_Tick(sender As System.Object, e As System.EventArgs) Handles TimerColorFondo.Tick
        Try
            Dim imagenAnterior As System.Drawing.Image = Me.BackgroundImage
            If (banderaalerta) Then
                Me.BackgroundImage = My.Resources.bgazul2
                banderaalerta = False
            Else
                Me.BackgroundImage = Nothing
                banderaalerta = True
            End If
            ' The replaced image is disposed after the swap, so alternating ticks do not keep
            ' piling up bitmaps.
            If imagenAnterior IsNot Nothing Then imagenAnterior.Dispose()

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TimerColorFondo_Tick")
        End Try

    End Sub

    Private Sub pbtn_cerrar_Click(sender As Object, e As EventArgs) Handles pbtn_cerrar.Click
        If PreguntarUsuario Then
            If Autorizar("ALERTAROLLOSPENDIENTES") Then
                Me.Close()

            End If
        Else
            Me.Close()
        End If

    End Sub
End Class
