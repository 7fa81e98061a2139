Imports System.IO
''' <summary>
''' The image (logo) that the windows read from imagen (status = 1): shows it, loads another from a
''' file and saves it as the one in use.
''' </summary>
Public Class Prueba
    Dim cnx As New ClassConexion

    Private Sub Prueba_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As DataTable = cnx.DataTable("SELECT img FROM imagen WHERE status = 1 ORDER BY id_imagen DESC LIMIT 1;")
        If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)(0)) Then PictureBox1.Image = Image.FromStream(New MemoryStream(CType(dt.Rows(0)(0), Byte())))
    End Sub

    Private Sub btnCargar_Click(sender As Object, e As EventArgs) Handles btnCargar.Click
        Using abrir As New OpenFileDialog With {.Filter = "Imágenes|*.png;*.jpg;*.jpeg;*.bmp;*.gif"}
            If abrir.ShowDialog() = DialogResult.OK Then PictureBox1.Image = Image.FromFile(abrir.FileName)
        End Using
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        If PictureBox1.Image Is Nothing Then Exit Sub
        Dim ms As New MemoryStream
        PictureBox1.Image.Save(ms, Imaging.ImageFormat.Png)
        cnx.manipuladorParametros("UPDATE imagen SET status = 0 WHERE status = 1;")
        cnx.manipuladorParametros("INSERT INTO imagen (img, status) VALUES (?p0, 1);", ms.ToArray())
        ShowMsg("Se guardó la imagen.", ShowMsgImage.Info)
    End Sub
End Class
