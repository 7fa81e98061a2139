' Maintains the list of articles tracked in branch inventory (the articuloinventariosucursal table
' joined to article names). The grid is refilled from the database when the form is shown, and
' again after each insert or update by calling the Shown handler directly. The user picks an
' article through the search dialog, which fills lbIDArticulo and txtArticulo, and btnAgregar then
' inserts a row whose report flag comes from CheckReporte. Clicking a report or status cell only
' toggles its value in the grid; the row is written to the database when its "boton" column is
' clicked. Exceptions close the connection and are logged rather than shown to the user.
Imports MySql.Data.MySqlClient
Public Class FormArticuloInventarioSucursal
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim articulo As New ClassArticulo
    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        limpiar()
    End Sub
    ''' <summary>
    ''' Resets the selection inputs; an empty lbIDArticulo is what keeps btnAgregar from inserting.
    ''' </summary>
    Public Sub limpiar()
        Me.txtArticulo.Text = ""
        Me.CheckReporte.Checked = False
        Me.lbIDArticulo.Text = ""
    End Sub
    Private Sub FormArticuloInventarioSucursal_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            limpiar()
            ' Rows are cleared first because this handler is re-run after each insert and update,
            ' and the grid would otherwise repeat every row. The query's column order (two ids,
            ' name, reporte, status) must match the grid's column positions, since cells 3 and 4
            ' are read by index in the cell-click handler.
            Me.gridArticulos.Rows.Clear()
            Dim DR As MySqlDataReader = cnx.consulta("select ai.id_articuloinventariosucursal,ai.id_articulo, a.nombre,ai.reporte, ai.status from articuloinventariosucursal ai inner join articulo a on (a.id_articulo=ai.id_articulo); ")
            If DR.HasRows Then
                While DR.Read
                    Me.gridArticulos.Rows.Add(DR.GetValue(0), DR.GetValue(1), DR.GetValue(2), DR.GetValue(3), DR.GetValue(4))
                End While
            End If
            DR.Close()
            cnx.Desconectar()
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "FormArticuloInventarioSucursal_Shown")
        End Try
    End Sub

    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Dim reporte As Integer
        Try
            ' The checkbox becomes 1 or 0, the values stored in REPORTE.
            If CheckReporte.Checked Then
                reporte = 1
            Else
                reporte = 0
            End If

            ' Inserts only when an article id has been chosen through the search. New rows always
            ' start with status 1 and the server's current time.
            If Trim(lbIDArticulo.Text).Length > 0 Then
                cnx.manipuladorDatos("INSERT INTO ARTICULOINVENTARIOSUCURSAL SET ID_ARTICULO='" & MySqlHelper.EscapeString(Trim(lbIDArticulo.Text)) & _
                                                 "', REPORTE='" & reporte & "', status=1, fechaalta=now(); ", False)
                FormArticuloInventarioSucursal_Shown(sender, e)
            End If

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "btnAgregar_Click")
        End Try
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Try
            lbIDArticulo.Text = ""
            txtArticulo.Text = ""
            ' The previous selection is cleared before the search dialog, which receives both
            ' controls, fills them again. The unfiltered list of active articles is passed.
            ClassBusquedas.MuestraArticulo(DataTableArticulos(False), lbIDArticulo, txtArticulo, 0, 1, Me, 5, Nothing, 0)
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        End Try
    End Sub
    Private Function DataTableArticulos(Optional ByVal Filtrar As Boolean = False) As DataTable
        Dim DT As New DataTable
        Try
            Dim filtro As String
            ' With Filtrar set, the text in txtArticulo may appear anywhere in nombre, so "tor"
            ' matches "tornillo". Otherwise every article with status 1 is returned, ordered by
            ' id.
            If Filtrar Then
                filtro = " and nombre like '%" & MySqlHelper.EscapeString(txtArticulo.Text) & "%'"
            Else
                filtro = ""
            End If

            Return cnx.DataTable(" select a.id_articulo, a.nombre,a.clave   from articulo a " & _
                                 " where a.status=1 " & _
                                 "  " & filtro & " order by a.id_articulo;")
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos")
            ' On a MySQL error an empty table is returned, so the caller still gets a DataTable.
            ' Other exception types propagate to the caller.
            Return DT
        End Try
    End Function

    Private Sub gridArticulos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridArticulos.CellClick

        Try
            ' Header clicks report RowIndex -1 and are ignored.
            If e.RowIndex = -1 Then Return

            If gridArticulos.Columns(e.ColumnIndex).Name = "boton" Then
                ' Saves the grid's current values of columns 3 and 4 for the clicked row. The
                ' reload that follows discards unsaved toggles on every other row.
                cnx.manipuladorDatos("UPDATE ARTICULOINVENTARIOSUCURSAL SET REPORTE='" & MySqlHelper.EscapeString(Convert.ToString(gridArticulos.Item(3, gridArticulos.CurrentRow.Index).Value)) & "', " & _
                                     "STATUS='" & MySqlHelper.EscapeString(Convert.ToString(gridArticulos.Item(4, gridArticulos.CurrentRow.Index).Value)) & "' " & _
                                     "WHERE ID_ARTICULOINVENTARIOSUCURSAL='" & MySqlHelper.EscapeString(Convert.ToString(gridArticulos.Rows(e.RowIndex).Cells("ID_ARTICULOINVENTARIOSUCURSAL").Value)) & "' ;", False)
                FormArticuloInventarioSucursal_Shown(sender, e)


            Else
                If e.ColumnIndex = 3 Then
                    Dim row As DataGridViewRow = DirectCast(gridArticulos.Rows(e.RowIndex), DataGridViewRow)
                    Dim reporte As DataGridViewCheckBoxCell = TryCast(row.Cells(e.ColumnIndex), DataGridViewCheckBoxCell)
                    ' Toggles between 1 and 0. Any value other than 1, such as 0 or an empty cell,
                    ' becomes 1.
                    If gridArticulos.Item(3, gridArticulos.CurrentRow.Index).Value = 1 Then
                        gridArticulos.Item(3, gridArticulos.CurrentRow.Index).Value = 0
                    Else
                        gridArticulos.Item(3, gridArticulos.CurrentRow.Index).Value = 1
                    End If
                End If
                If e.ColumnIndex = 4 Then
                    Dim row As DataGridViewRow = DirectCast(gridArticulos.Rows(e.RowIndex), DataGridViewRow)
                    Dim status As DataGridViewCheckBoxCell = TryCast(row.Cells(e.ColumnIndex), DataGridViewCheckBoxCell)
                    If gridArticulos.Item(4, gridArticulos.CurrentRow.Index).Value = 1 Then
                        gridArticulos.Item(4, gridArticulos.CurrentRow.Index).Value = 0
                    Else
                        gridArticulos.Item(4, gridArticulos.CurrentRow.Index).Value = 1
                    End If
                End If
            End If


        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "gridArticulos_CellClick")
        End Try

    End Sub

    Private Sub FormArticuloInventarioSucursal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DTlogo As New DataTable
        ' Every active image row is read. With several rows the last one assigned wins, and with
        ' none imglogo keeps whatever value it already had.
        DTlogo = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each rowLogo As Object In DTlogo.Rows
            imglogo = funciones.Bytes_Imagen(rowLogo(0))
        Next

        PictureBox1.Image = imglogo
    End Sub

End Class
