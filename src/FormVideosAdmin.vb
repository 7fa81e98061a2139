''' <summary>
''' Lists active video tutorials once the form is shown and, on a double-click, looks up the
''' selected entry's stored path and hands it to the embedded media player.
''' </summary>
Public Class FormVideosAdmin
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub FormPrueba_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Private Sub MostrarLista()
        ' Each item displays nombre and holds id_videotutoriales as its value, which the
        ' double-click handler reads back.
        cnx.LlenarList("select * from videotutoriales where status=1", ListVideos, "nombre", "id_videotutoriales")
    End Sub
    Private Sub ReproducirVideo(IDVideo As Integer)
        Dim RutaVideo As String = ""
        RutaVideo = cnx.DevolverCAMPO(Me.Name, "select ruta from videotutoriales where id_videotutoriales = " & IDVideo & "; ")
        AxWindowsMediaPlayer1.URL = RutaVideo
    End Sub
    Private Sub FormPrueba_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        MostrarLista()
    End Sub
    Private Sub ListVideos_DoubleClick(sender As Object, e As EventArgs) Handles ListVideos.DoubleClick
        ReproducirVideo(CInt(ListVideos.SelectedValue))
    End Sub
End Class
