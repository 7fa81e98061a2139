''' <summary>
''' Lookup used by MuestraEntradaInventario (inventory movements, purchases, users, complaints):
''' tb, ltemp and lExt get the cells iCol, iTexto and iEx.
''' </summary>
Public Class FormConsultaEntradaInventario
    Inherits FormConsultaGeneral

    Public Overloads Sub Configura(dt As DataTable, tb As TextBox, ltemp As Label, lExt As TextBox, p As Point, iCol As Integer, iTexto As Integer, iEx As Integer)
        Text = "Consulta"
        Configura(dt, New Control() {tb, ltemp, lExt}, p, New Integer() {iCol, iTexto, iEx})
    End Sub
End Class
