''' <summary>
''' Lookup of users (MuestraUsuario): tb, ltemp and tmpText get the cells iCol, iTexto and iExtra.
''' ocultaCampos hides the two id columns.
''' </summary>
Public Class FormConsultaUsuarios
    Inherits FormConsultaGeneral

    Public Overloads Sub Configura(dt As DataTable, tb As TextBox, ltemp As TextBox, tmpText As Label, p As Point, iCol As Integer, iTexto As Integer, iExtra As Integer, ocultaCampos As Boolean)
        Text = "Consulta Usuarios"
        Configura(dt, New Control() {tb, ltemp, tmpText}, p, New Integer() {iCol, iTexto, iExtra}, ocultaCampos)
    End Sub
End Class
