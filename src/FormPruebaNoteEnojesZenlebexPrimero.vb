' Lists the active articles of a chosen line in a grid. When the form is shown, the combo is
' filled from active linea rows. Searching clears the grid, reads each matching article's id and
' name, then closes the reader and disconnects.
Imports MySql.Data.MySqlClient
Public Class FormPruebaNoteEnojesZenlebexPrimero
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones


    Private Sub FormPruebaNoteEnojesZenlebexPrimero_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub LlenarCombo()
        cnx.LlenarCombo("select * from linea where status=1;", comboLinea, "linea", "id_linea")
    End Sub

    Private Sub FormPruebaNoteEnojesZenlebexPrimero_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LlenarCombo()
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Buscar()
    End Sub

    Private Sub Buscar()
        DataGridPrueba.Rows.Clear()
        Dim lector As MySqlDataReader
        ' If no line is selected, SelectedValue is Nothing and CInt turns it into 0, so the query
        ' filters on id_linea = 0.
        lector = cnx.consulta("select id_articulo,nombre from articulo where status=1 and id_linea = " & CInt(comboLinea.SelectedValue) & "; ")
        If lector.HasRows Then
            While lector.Read
                DataGridPrueba.Rows.Add(lector.GetValue(0), lector.GetValue(1))
            End While
        End If
        ' The reader is closed before Desconectar is called.
        lector.Close()
        cnx.Desconectar()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

End Class
