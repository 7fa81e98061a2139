''' <summary>
''' Enrols a user's fingerprint. The user comes from FormAltaUsuarios or is searched here by user name or name
''' (BusquedaGrid, Forma 57, which calls BuscarUsuario); the print placed on the reader becomes the template of the
''' chosen finger (dedo 1 to 10, in the order of cmbDedo), which Guardar saves through ClassHuella.GuardarHuella.
''' </summary>
Public Class FormRegistrosHuella
    Dim cnx As New ClassConexion
    Private huella As New ClassHuella
    Private WithEvents mClassBuscaUsuario As BusquedaGrid
    Private Template As DPFP.Template
    ''' <summary>
    ''' While True, the next change of txtUsuario does not search: its text comes from the chosen user. Every
    ''' TextChanged resets it to False.
    ''' </summary>
    Public Busqueda As Boolean

    ''' <summary>Each time the window opens, the print of an earlier session is dropped before the reader starts.</summary>
    Protected Overrides Sub Init()
        Template = Nothing
        MyBase.Init()
    End Sub

    Protected Overrides Sub Process(ByVal Sample As DPFP.Sample)
        MyBase.Process(Sample)
        Dim features As DPFP.FeatureSet = ExtractFeatures(Sample, DPFP.Processing.DataPurpose.Enrollment)
        If features Is Nothing Then Return
        Dim enroller As New DPFP.Processing.Enrollment()
        enroller.AddFeatures(features)
        Template = enroller.Template
    End Sub

    Private Sub FormRegistrosHuella_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mClassBuscaUsuario Is Nothing Then
            mClassBuscaUsuario = New BusquedaGrid
            With mClassBuscaUsuario
                .Iniciar(Me.txtUsuario, Me.dgvUsuarios)
                .AltoLista = 200
                .ColumnaDefault = 2
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 57
            End With
            cmbDedo.SelectedIndex = 0
        End If
    End Sub

    Private Sub txtUsuario_TextChanged(sender As Object, e As EventArgs) Handles txtUsuario.TextChanged
        Try
            If Not Busqueda Then
                ' Typing drops the user chosen before.
                txtId.Text = ""
                lbIDUsuarioSucursal.Text = ""
                lbNombre.Text = ""
                If txtUsuario.Text.Length > 0 And mClassBuscaUsuario IsNot Nothing Then
                    Dim usuarios As New DataTable
                    Dim adaptador As MySql.Data.MySqlClient.MySqlDataAdapter = cnx.DataAdapter("select id_usuario, id_sucursal, usuario as USUARIO, concat(nombre, ' ', apellido) as NOMBRE from usuario where status = 1 and (usuario like ?texto or concat(nombre, ' ', apellido) like ?texto) order by usuario;")
                    adaptador.SelectCommand.Parameters.AddWithValue("?texto", "%" & Trim(txtUsuario.Text) & "%")
                    adaptador.Fill(usuarios)
                    With mClassBuscaUsuario
                        .LlenarGrid(usuarios)
                        ' The first two columns are the user's ids.
                        .m_DataGridView.Columns(0).Visible = False
                        .m_DataGridView.Columns(1).Visible = False
                        .showList()
                    End With
                End If
            End If
            Busqueda = False
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "txtUsuario_TextChanged")
        End Try
    End Sub

    ''' <summary>Shows the name of the user whose ids are in txtId and lbIDUsuarioSucursal.</summary>
    Public Sub BuscarUsuario()
        Try
            Dim usuario As New DataTable
            Dim adaptador As MySql.Data.MySqlClient.MySqlDataAdapter = cnx.DataAdapter("select concat(nombre, ' ', apellido) from usuario where id_usuario = ?id and id_sucursal = ?suc;")
            adaptador.SelectCommand.Parameters.AddWithValue("?id", Trim(txtId.Text))
            adaptador.SelectCommand.Parameters.AddWithValue("?suc", Trim(lbIDUsuarioSucursal.Text))
            adaptador.Fill(usuario)
            If usuario.Rows.Count > 0 Then lbNombre.Text = "NOMBRE: " & usuario.Rows(0)(0).ToString()
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "BuscarUsuario")
        End Try
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        If Trim(txtId.Text).Length = 0 Then
            ShowMessage.ShowMsg("SELECCIONE EL USUARIO.", ShowMsgImage.Alert)
        ElseIf Template Is Nothing Then
            ShowMessage.ShowMsg("COLOQUE EL DEDO SOBRE EL LECTOR.", ShowMsgImage.Alert)
        Else
            huella.GuardarHuella(Template, Trim(txtId.Text), Trim(lbIDUsuarioSucursal.Text), CStr(cmbDedo.SelectedIndex + 1))
        End If
    End Sub
End Class
