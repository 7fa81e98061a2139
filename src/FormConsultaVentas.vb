''' <summary>
''' Lookup of sales (MuestraVentaInterna). The layout and the write-back are FormConsultaGeneral's;
''' MuestraPrimera False hides the first column, which then only carries an id.
''' </summary>
Public Class FormConsultaVentas
    Inherits FormConsultaGeneral

    Public Overloads Sub Configura(dt As DataTable, tb As Label, ltemp As TextBox, p As Point, iCol As Integer, iTexto As Integer, MuestraPrimera As Boolean)
        Text = "Consulta Ventas"
        Configura(dt, New Control() {tb, ltemp}, p, New Integer() {iCol, iTexto})
        gridBusqueda.Columns(0).Visible = MuestraPrimera
    End Sub
End Class
