''' <summary>
''' Lookup of neighbourhoods (MuestraColonia): tb, ltemp and tmpText get the cells iCol, iTexto and
''' iExtra. MuestraPrimera False hides the first column (the id).
''' </summary>
Public Class FormConsultaColonias
    Inherits FormConsultaGeneral
    Private muestra As Boolean

    Public Overloads Sub Configura(dt As DataTable, tb As Label, ltemp As TextBox, tmpText As Label, p As Point, iCol As Integer, iTexto As Integer, iExtra As Integer, MuestraPrimera As Boolean)
        Text = "Consulta Colonias"
        ' The name box goes first: its TextChanged in the callers clears the id labels filled after it.
        Configura(dt, New Control() {ltemp, tb, tmpText}, p, New Integer() {iTexto, iCol, iExtra})
        muestra = MuestraPrimera
    End Sub

    ''' <summary>
    ''' Applied on Load: columns set hidden before the window is shown come back when the grid binds.
    ''' </summary>
    Private Sub FormConsultaColonias_Load(sender As Object, e As EventArgs) Handles Me.Load
        gridBusqueda.Columns(0).Visible = muestra
    End Sub
End Class
