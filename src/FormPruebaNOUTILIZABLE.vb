' Loads a JPEG from disk into a picture box, stores it as a byte blob in a MySQL table, and reads
' a stored blob back by id into the same picture box. Save turns the shown image into JPEG bytes
' through Imagen_Bytes and inserts them, while search queries by the id typed in the text box and
' decodes each returned blob through Bytes_Imagen. Both database handlers put a new connection in
' the shared cnn field and close it in their Finally block. PrintRows and AddARow work only on a
' DataSet passed to them and touch no database.
Imports MySql.Data.MySqlClient
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Imaging
Public Class FormPruebaNOUTILIZABLE
    Private mMenu As New MainMenu()
    Public cnn As MySqlConnection
    Dim StrConexion As String = "server=localhost;uid=usuario;password=pwd;database=BD"
    Private Sub FormPrueba_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub mnuHola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    End Sub


    ''' <summary>
    ''' Writes every cell value to the console, one per line, walking tables, then rows, then
    ''' columns; an empty DataSet prints nothing.
    ''' </summary>
    Private Sub PrintRows(ByVal dataSet As DataSet)
        Dim table As DataTable
        For Each table In dataSet.Tables
            Dim row As DataRow
            For Each row In table.Rows
                Dim column As DataColumn
                For Each column In table.Columns
                    Console.WriteLine(row(column))
                Next
            Next

        Next

    End Sub
    ''' <summary>
    ''' Needs a table named Suppliers with CompanyID and CompanyName columns; if the table is absent
    ''' the lookup returns Nothing and NewRow throws.
    ''' </summary>
    Private Sub AddARow(ByVal dataSet As DataSet)
        Dim mytable As DataTable = dataSet.Tables("Suppliers")
        Dim myrow As DataRow

        myrow = mytable.NewRow()
        myrow("CompanyID") = "NewCompanyID"
        myrow("CompanyName") = "NewCompanyName"
        mytable.Rows.Add(myrow)
    End Sub

    Private Sub BtnAbrir_Click(sender As Object, e As EventArgs) Handles btnAbrir.Click
        abrir_imagen()
    End Sub

    Private Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        Try
            Dim consulta As String = "insert into tbl_imagenes(imagen)values(?imagen)"
            cnn = New MySqlConnection(StrConexion)
            Dim cmd As New MySqlCommand(consulta, cnn)
            Dim img() As Byte
            ' Imagen_Bytes returns Nothing when no picture is shown, and that Nothing becomes the
            ' parameter value.
            img = Imagen_Bytes(PictureBox1.Image)
            cmd.Parameters.AddWithValue("?imagen", img)
            cnn.Open()
            If cnn.State = ConnectionState.Open Then
                cmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Runs after success or failure alike, so the connection is released even when an
            ' error message was shown.
            If cnn IsNot Nothing Then cnn.Close()
        End Try
    End Sub

    Private Sub BtnBuscarBD_Click(sender As Object, e As EventArgs) Handles BtnBuscarBD.Click

    End Sub
    Private Sub abrir_imagen()
        Dim archivo As String
        Dim dialogo1 As New OpenFileDialog()
        With dialogo1
            .InitialDirectory = "C:\"
            ' FilterIndex 1 picks the first pair, so the dialog starts listing only .jpg files;
            ' the second pair shows every file.
            .Filter = "Archivos de imágen(*.jpg)|*.jpg|All Files (*.*)|*.*"
            .FilterIndex = 1
            .RestoreDirectory = True
        End With
        If dialogo1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            archivo = dialogo1.FileName
            PictureBox1.Image = Image.FromFile(archivo)
        End If
    End Sub
    Private Function Bytes_Imagen(ByVal Imagen As Byte()) As Image
        Try
            If Imagen IsNot Nothing Then
                ' The stream stays open because Image.FromStream needs its source stream for the
                ' lifetime of the image.
                Dim ms As New System.IO.MemoryStream(Imagen)
                Dim fotito As Image = Image.FromStream(ms)

                Return fotito
            Else
                Return Nothing
            End If
        Catch ex As Exception

            ' Bytes that cannot be decoded give Nothing, which clears the picture box instead of
            ' raising an error.
            Return Nothing

        End Try
    End Function
    Private Function Imagen_Bytes(ByVal Imagen As Image) As Byte()
        If Imagen IsNot Nothing Then
            Dim ms As New System.IO.MemoryStream()
            ' Whatever format was loaded is re-encoded as JPEG, so stored bytes are JPEG.
            Imagen.Save(ms, Drawing.Imaging.ImageFormat.Jpeg)
            Return ms.ToArray()
        Else
            Return Nothing
        End If
    End Function


    Private Sub BtnBuscarBD_Click_1(sender As Object, e As EventArgs) Handles BtnBuscarBD.Click

        Dim leer As MySqlDataReader = Nothing
        Try
            Dim consulta As String = "select * from tbl_imagenes where id=?id"
            cnn = New MySqlConnection(StrConexion)
            cnn.Open()
            If cnn.State = ConnectionState.Open Then
                Dim cmd As New MySqlCommand(consulta, cnn)
                ' The id text is bound as a parameter rather than joined into the SQL string.
                cmd.Parameters.AddWithValue("?id", txtID.Text)
                leer = cmd.ExecuteReader
                Dim img() As Byte
                ' With several matching rows each replaces the last, so the final row stays
                ' displayed; with no match the picture box keeps its image.
                While leer.Read = True
                    ' Item returns Object; a DBNull value fails the conversion to Byte() and lands
                    ' in the Catch.
                    img = leer.Item("imagen")
                    PictureBox1.Image = Bytes_Imagen(img)
                End While
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If leer IsNot Nothing Then leer.Close()
            If cnn IsNot Nothing Then cnn.Close()
        End Try

    End Sub
End Class
