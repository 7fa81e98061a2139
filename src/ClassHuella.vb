' Stores and checks users' fingerprint templates in the MySQL table usuario_huella. GuardarHuella
' looks for an active row for the user, branch and finger, then either inserts a new row or
' overwrites that row's template bytes, and logs the action. VerificarHuella loads each active,
' non-null template of a user into the Templates array and passes them to a VerificationForm.
' validarHuella turns the shared validoHuella code left afterwards into a message and a Boolean.
' Errors are written to the log through cnx instead of being thrown.
Imports DPFP
Imports DPFP.Capture
Imports WindowsApplication1.VerificationForm
Imports MySql.Data.MySqlClient

Imports DPFP.Processing
Public Class ClassHuella
    Dim cnx As ClassConexion = New ClassConexion
    Dim Template As DPFP.Template
    ''' <summary>
    ''' Starts with ten slots; when VerificarHuella finds templates, ReDim Preserve shrinks or grows
    ''' it to exactly the number read.
    ''' </summary>
    Private Templates(9) As DPFP.Template

    ''' <summary>
    ''' Raised by Update once per template loaded, so listeners can refresh the screen.
    ''' </summary>
    Public Event OnChange ' Evento

    Public Sub Update()
        RaiseEvent OnChange() ' Evento
    End Sub

    ''' <summary>
    ''' A Nothing template is ignored: no row is written and no message is shown.
    ''' </summary>
    Public Sub GuardarHuella(ByVal Template As DPFP.Template, ByVal idUser As String, ByVal idUserSuc As String, ByVal dedo As String)
        Dim MysqlCmd As MySqlCommand
        Try
            If Not Template Is Nothing Then
                ' Aqui saco la foto existente del usuario 
                If cnx.devolverRegistro("ClassHuella", "select id_usuario_huella from usuario_huella where id_usuario='" & MySqlHelper.EscapeString(idUser & "") & "' and id_usuariosucursal='" & MySqlHelper.EscapeString(idUserSuc & "") & "' and dedo='" & MySqlHelper.EscapeString(dedo & "") & "' and status=1 limit 1;") = False Then
                    cnx.Conectar()
                    ' Values are bound as parameters, with the template stored as its raw byte
                    ' array; appending "" turns a Nothing argument into an empty string.
                    MysqlCmd = New MySqlCommand("insert into usuario_huella SET id_sucursal=?SUC, id_usuario=?USR, id_usuariosucursal=?USRSUC, fechaalta=now(), status=1,  dedo=?DEDO, imagen=?FP ; ", cnx.conexion)
                    MysqlCmd.Parameters.AddWithValue("?SUC", CStr(IDSucursal))
                    MysqlCmd.Parameters.AddWithValue("?USR", idUser & "")
                    MysqlCmd.Parameters.AddWithValue("?USRSUC", idUserSuc & "")
                    MysqlCmd.Parameters.AddWithValue("?DEDO", dedo & "")
                    MysqlCmd.Parameters.Add(New MySqlParameter("?FP", Template.Bytes))
                    MysqlCmd.ExecuteNonQuery()
                    cnx.Desconectar()
                    cnx.Bitacora(idUser, "USUARIO_HUELLA", "INSERT DEDO: " & dedo)

                Else
                    cnx.Conectar()
                    ' The update records which branch made the change and when, but leaves
                    ' fechaalta and status as they were.
                    MysqlCmd = New MySqlCommand("update usuario_huella SET id_sucursalactualiza=?SUC, actualizacion=now(), imagen=?FP where id_usuario=?USR and id_usuariosucursal=?USRSUC and status=1 and dedo=?DEDO; ", cnx.conexion)
                    MysqlCmd.Parameters.AddWithValue("?SUC", CStr(IDSucursal))
                    MysqlCmd.Parameters.AddWithValue("?USR", idUser & "")
                    MysqlCmd.Parameters.AddWithValue("?USRSUC", idUserSuc & "")
                    MysqlCmd.Parameters.AddWithValue("?DEDO", dedo & "")
                    MysqlCmd.Parameters.Add(New MySqlParameter("?FP", Template.Bytes))
                    MysqlCmd.ExecuteNonQuery()
                    cnx.Desconectar()
                    cnx.Bitacora(idUser, "USUARIO_HUELLA", "UPDATE DEDO: " & dedo)


                End If

                ' Shown after either branch; an exception before this point skips the message and
                ' only reaches the log.
                ShowMessage.ShowMsg("SE HA GUARDADO CON ÉXITO LA HUELLA", ShowMsgImage.Info)


            End If
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassHuella", "GuardarHuella()")
        End Try
    End Sub

    Public Sub VerificarHuella(ByVal user As String, ByVal userSuc As String)
        Dim c As Integer = 0
        Dim rows As Boolean = False
        Dim myReader As MySqlDataReader

        Try
            Dim frm As New VerificationForm

            Templates(c) = Nothing
            myReader = cnx.consulta("SELECT imagen FROM usuario_huella where id_usuario='" & MySqlHelper.EscapeString(user & "") & "'  and status=1; ")
            If myReader.HasRows Then
                Do While myReader.Read
                    ' NULL images are skipped without advancing c, so the array stays dense; for
                    ' example, rows with an image, a NULL and an image fill slots 0 and 1.
                    If Not myReader.GetValue(0) Is System.DBNull.Value Then
                        ' arreglo dinamico 
                        ReDim Preserve Templates(c)
                        Dim TempMem As New DPFP.Template
                        ' Rebuilds a template from the bytes that GuardarHuella stored from
                        ' Template.Bytes.
                        TempMem.DeSerialize(myReader.GetValue(0))
                        Templates(c) = TempMem
                        Update() ' actualiza pantalla 
                        rows = True
                        c += 1
                    End If
                Loop
            Else
                rows = False
            End If
            ' The reader is closed before Desconectar, so the connection is not released while a
            ' reader is still open on it.
            myReader.Close()
            cnx.Desconectar()

            If rows = True Then

                ' The outcome reaches validarHuella only through the shared validoHuella value,
                ' because Verify's result is not returned here.
                frm.Verify(Templates)


            Else
                ' -1 means the user has no usable stored template.
                validoHuella = -1 : Template = Nothing
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, "ClassHuella", "VerificarHuella()")
            ' Any failure sets 0, which validarHuella reports by asking the user for the
            ' fingerprint.
            validoHuella = 0
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only for codes other than -1, 0 and 2, such as 1 after a match; each False case
    ''' first shows its own message.
    ''' </summary>
    Public Function validarHuella(ByVal idUser As String, ByVal idUserSuc As String) As Boolean
        Try
            VerificarHuella(idUser, idUserSuc)
            Select Case validoHuella
                Case -1
                    ShowMessage.ShowMsg("NO SE HA REGISTRADO LA HUELLA DEL USUARIO.", ShowMsgImage.Info)
                    Return False
                Case 0
                    ShowMessage.ShowMsg("ES NECESARIO INGRESAR SU HUELLA, POR FAVOR.", ShowMsgImage.Security)
                    Return False
                Case 2
                    ShowMessage.ShowMsg("LA HUELLA NO CORRESPONDE AL USUARIO." & vbNewLine & "INTENTE DE NUEVO POR FAVOR.", ShowMsgImage.Alert)
                    Return False
                Case Else
                    Return True
            End Select
        Catch ex As Exception
            cnx.Log(ex.Message, "ClassHuella", "validarHuella()")
            Return False
        End Try
    End Function

End Class
