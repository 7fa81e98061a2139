''' <summary>
''' Lists active, non-composite articles with inventory in ID_SUCURSAL 16 alongside their
''' COSTOPACTOPROV price, and lets the user filter, edit and save those prices or export the grid.
''' sbTraerArticulos loads dtArticulos and binds it to the grid, so cell edits change the state of
''' its rows. sbGuardar asks for authorization, sends an UPDATE for each changed row, then calls
''' sbLimpiar to reload.
''' </summary>
Public Class FormCompraPrecioProveedor

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim perfil As New ClassPerfiles

    ''' <summary>
    ''' Shared by loading and saving. Each reload replaces it, so row states start again as
    ''' Unchanged.
    ''' </summary>
    Dim dtArticulos As New DataTable

    Private Sub sbLimpiar()
        Try
            textoBuscar.Text = ""
            textoBuscar.Focus()
            sbTraerArticulos()
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "sbLimpiar")
        End Try
    End Sub

    Private Sub sbTraerArticulos()
        Try
            dtArticulos.Clear()
            ' The first branch takes positive prices and the second takes zero prices, so negative
            ' prices never appear. UNION also merges identical rows, so an article with two
            ' matching inventory rows is listed once.
            dtArticulos = cnx.DataTable("SELECT ID,NOMBRE,PRECIO FROM (
SELECT a.ID_ARTICULO AS ID, a.NOMBRE, a.COSTOPACTOPROV AS PRECIO
FROM articulo a
INNER JOIN inventario i ON i.id_articulo = a.id_articulo
WHERE i.ID_SUCURSAL = 16 And i.status = 1 And a.status = 1 And a.COMPUESTO = 0 And a.COSTOPACTOPROV > 0
ORDER BY a.NOMBRE)T
UNION
SELECT ID,NOMBRE,PRECIO FROM (
SELECT a2.ID_ARTICULO AS ID, a2.NOMBRE, a2.COSTOPACTOPROV AS PRECIO
FROM articulo a2
INNER JOIN inventario i2 ON i2.id_articulo = a2.id_articulo
WHERE i2.ID_SUCURSAL = 16 And i2.status = 1 And a2.status = 1 And a2.COMPUESTO = 0 And a2.COSTOPACTOPROV = 0
ORDER BY a2.NOMBRE) T2;")
            gridPrecioProveedor.DataSource = dtArticulos

            funciones.AlternarColoresGrid(gridPrecioProveedor)

        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "sbTraerArticulos")
        End Try
    End Sub

    Private Sub sbGuardar()
        Try
            If Autorizar("PRECIOPACTPROV") Then
                ' An exception ends the loop. Rows already written stay written, the success message
                ' and reload are skipped, and an error message is shown. A cleared PRECIO cell fails at Convert.ToDecimal.
                For Each Rows As DataRow In dtArticulos.Rows
                    ' Rows not edited since the load are skipped, so only edited prices are
                    ' written.
                    If Rows.RowState <> DataRowState.Unchanged Then
                        Dim precio As Decimal = Convert.ToDecimal(Rows.Item("PRECIO"))
                        Dim idArticulo As Long = Convert.ToInt64(Rows.Item("ID"))
                        ' Formatting with InvariantCulture keeps a point as the decimal separator
                        ' in the SQL. For example, 12.5 is written as "12.5" even under a culture
                        ' that shows "12,5".
                        cnx.manipuladorDatos("UPDATE articulo SET COSTOPACTOPROV = " & precio.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE ID_ARTICULO = " & idArticulo.ToString(System.Globalization.CultureInfo.InvariantCulture) & ";", False)
                    End If
                Next

                ShowMessage.ShowMsg("Modificación Exitosa", ShowMsgImage.Info)
                ' Reloading resets every row to Unchanged, so a second save does not resend the
                ' same prices.
                sbLimpiar()
            End If
        Catch ex As Exception
            cnx.Log(ex.ToString, Me.Name, "sbGuardar")
            MsgBox("No se pudieron guardar todos los precios. Verifique los datos e intente de nuevo.", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the authorization dialog modally and then reads the global IDUsuarioTesoreria. A zero
    ''' value, or any exception, counts as refusal.
    ''' </summary>
    Private Function Autorizar(ByVal permiso As String)
        Try
            FormAutorizacionesSimples.opcion = permiso
            FormAutorizacionesSimples.ShowDialog()

            If (IDUsuarioTesoreria = 0) Then
                Return False
            End If


            Return True

        Catch ex As MySql.Data.MySqlClient.MySqlException
            cnx.Log(ex.Message, Me.Name, "Autorizar")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "Autorizar")
            Return False
        End Try
    End Function

    Private Sub FormCompraPrecioProveedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        perfil.PermisosVentana(Me)
        sbLimpiar()
    End Sub

    Private Sub textoBuscar_TextChanged(sender As Object, e As EventArgs) Handles textoBuscar.TextChanged
        ' Filters the grid rows by the "nombre" column as the user types.
        funciones.filtraTextoGrid(textoBuscar.Text, "nombre", gridPrecioProveedor)
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        sbGuardar()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSExcel_Click(sender As Object, e As EventArgs) Handles TSExcel.Click
        ' The label is made visible first because it is passed to GuardarExcel together with the
        ' progress bar.
        lblPorcentaje.Visible = True
        funciones.GuardarExcel(ProgressBarAreas, gridPrecioProveedor, lblPorcentaje, "", True, True)
    End Sub
End Class
