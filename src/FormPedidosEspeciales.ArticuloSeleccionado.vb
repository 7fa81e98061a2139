' Looks up an article's sale price by the id in lblIdArticulo, and marks the grid's current
' product row with modificado 3, hides it and calls calcularTotal.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing

Partial Public Class FormPedidosEspeciales
    Inherits System.Windows.Forms.Form

    Public Function obtenerPrecioArticulo()
        Try
            Dim datos As MySqlDataReader
            Dim sql As String = ""
            sql = "SELECT precioventa FROM articulo where id_articulo = '" & MySqlHelper.EscapeString(lblIdArticulo.Text) & "'"
            datos = cnx.consulta(sql)
            datos.Read()
            Dim precio As String = datos.GetValue(0)
            datos.Close()
            Return precio
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "obtenerPrecioArticulo")
            ' Any failure is logged with the form and method name, and False is returned instead
            ' of a price.
            Return False
        End Try
    End Function

    Private Sub borrarArticulo()
        Try
            gridProducto.Item("modificado", gridProducto.CurrentRow.Index).Value = 3
            ' The row is hidden rather than removed, so it keeps its flag.
            gridProducto.Rows(gridProducto.CurrentRow.Index).Visible = False
            calcularTotal()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "borrarArticulo")
        End Try
    End Sub

End Class
