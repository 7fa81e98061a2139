''' <summary>
''' Lookup of units (MuestraUnidad). tb gets the unit name; the chosen unit (cells iCol, iTexto) is
''' added to the calling form's unit combo through its AgregarUnidad (main combo) or
''' AgregarUnidadPiezas (pieces combo). UsarComboSecundario says which flag names the main combo:
''' ComboSecundario when set, ComboPrincipal otherwise.
''' </summary>
Public Class FormConsultaUnidades
    Inherits FormConsultaGeneral
    Private combo As ComboBox, iId, iNombre As Integer, principal As Boolean

    Public Overloads Sub Configura(dt As DataTable, tb As TextBox, ltemp As ComboBox, p As Point, iCol As Integer, iTexto As Integer, ComboPrincipal As Boolean, UsarComboSecundariotemp As Boolean, ComboSecundarioTemp As Boolean)
        Text = "Consulta Unidades"
        combo = ltemp : iId = iCol : iNombre = iTexto
        principal = If(UsarComboSecundariotemp, ComboSecundarioTemp, ComboPrincipal)
        Configura(dt, New Control() {tb}, p, New Integer() {iTexto})
    End Sub

    Private Sub FormConsultaUnidades_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If combo Is Nothing OrElse gridBusqueda.SelectedRows.Count = 0 Then Exit Sub
        Dim fila As DataGridViewRow = gridBusqueda.SelectedRows(0)
        Dim forma As Object = combo.FindForm()
        If principal Then
            forma.AgregarUnidad(fila.Cells(iId).Value, fila.Cells(iNombre).Value)
        Else
            forma.AgregarUnidadPiezas(fila.Cells(iId).Value, fila.Cells(iNombre).Value)
        End If
    End Sub
End Class
