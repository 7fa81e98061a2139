''' <summary>
''' Windows form that handles its own Load and Shown events and Button1 clicks; each handler's body
''' contains no statements.
''' </summary>
Public Class FormEnviarDatos

    Private Sub FormEnviarDatos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub FormEnviarDatos_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub
End Class
