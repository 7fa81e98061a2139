''' <summary>
''' Lookup of sales (MuestraVentaInterna). The layout and the write-back are FormConsultaGeneral's;
''' MuestraPrimera False hides the first column, which then only carries an id.
''' </summary>
Public Class FormConsultaVentas
    Inherits FormConsultaGeneral
    Private muestra As Boolean

    Public Overloads Sub Configura(dt As DataTable, tb As Label, ltemp As TextBox, p As Point, iCol As Integer, iTexto As Integer, MuestraPrimera As Boolean)
        Text = "Consulta Ventas"
        Configura(dt, New Control() {tb, ltemp}, p, New Integer() {iCol, iTexto})
        muestra = MuestraPrimera
    End Sub

    ''' <summary>
    ''' Applied on Load: columns set hidden before the window is shown come back when the grid binds.
    ''' </summary>
    Private Sub FormConsultaVentas_Load(sender As Object, e As EventArgs) Handles Me.Load
        gridBusqueda.Columns(0).Visible = muestra
    End Sub
End Class
