''' <summary>
''' Lookup of compensations (MuestraCompensacion): each of the five controls gets the cell of the
''' index passed with it. ocultaCampos hides the two id columns.
''' </summary>
Public Class FormConsultaCompensaciones
    Inherits FormConsultaGeneral

    Public Overloads Sub Configura(dt As DataTable, idcompensacion As TextBox, idsucursal As TextBox, idsucursalcompensacion As TextBox, fechainicio As TextBox, fechafinal As Label, p As Point, compensacion As Integer, sucursal As Integer, sucursalcompensa As Integer, fechai As Integer, fechaf As Integer, ocultaCampos As Boolean)
        Text = "Consulta Compensaciones"
        Configura(dt, New Control() {idcompensacion, idsucursal, idsucursalcompensacion, fechainicio, fechafinal}, p, New Integer() {compensacion, sucursal, sucursalcompensa, fechai, fechaf}, ocultaCampos)
    End Sub
End Class
