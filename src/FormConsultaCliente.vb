''' <summary>
''' Lookup of customers (MuestraCliente): the five text boxes get the cells iCol, iTexto, iTexto2,
''' iTexto3 and iTexto4.
''' </summary>
Public Class FormConsultaCliente
    Inherits FormConsultaGeneral

    Public Overloads Sub Configura(dt As DataTable, tb As TextBox, ltemp As TextBox, ltemp2 As TextBox, ltemp3 As TextBox, ltemp4 As TextBox, p As Point, iCol As Integer, iTexto As Integer, iTexto2 As Integer, iTexto3 As Integer, iTexto4 As Integer)
        Text = "Consulta Cliente"
        Configura(dt, New Control() {tb, ltemp, ltemp2, ltemp3, ltemp4}, p, New Integer() {iCol, iTexto, iTexto2, iTexto3, iTexto4})
    End Sub
End Class
