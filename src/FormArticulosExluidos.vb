' Edits the comma-separated list of excluded article ids kept in the configuracionesauditoria row
' whose configuracion matches ARTICULOS EXCLUIDOS. On load the list is split into the Articulos
' array, and the matching articles fill dgvArticulos. A BusquedaGrid bound to txtArticulo searches
' active articles by name, and btnAgregar appends the id shown in lbl_IDArticulo. The Delete key
' toggles a row's eliminar mark, and saving writes back every id in Articulos except the marked
' ones, then reloads through CargarInfo. Saving reads Articulos rather than the grid, so that
' array must stay in step with every row added.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Public Class FormArticulosExluidos

    Dim cnx As New ClassConexion
    Private WithEvents mClassArticulo As BusquedaGrid
    Private WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' When True, the next txtArticulo change skips the search, and the handler then resets the
    ''' flag to False.
    ''' </summary>
    Public BusquedaArt As Boolean
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Holds the ids that will be saved; TSGuardar_Click builds the stored value from this array,
    ''' not from the grid.
    ''' </summary>
    Dim Articulos() As String

#Region "Articulos"
    Private Sub FormArticulosExluidos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim Tabla As System.Data.DataTable
            Dim Query2 As String

            Dim Articulo As String

            Articulo = cnx.DevolverCAMPO(Me.Name, "Select valor from configuracionesauditoria where configuracion like '%ARTICULOS EXCLUIDOS%'")

            ' The split runs before the empty check, so an empty setting yields one empty element;
            ' on save that element becomes "," and TrimEnd turns it back into an empty value.
            Articulos = Articulo.Split(",")

            If Articulo <> "" Then
                'Se Carga la Información de los Articulos
                Query2 = "Select id_articulo, clave, nombre, costo From articulo where id_articulo in(" & Articulo & ")"
                ' Ids in the setting that match no article add no row, yet they stay in Articulos
                ' and are written back unchanged on save.
                Tabla = cnx.DataTable(Query2)
                If Tabla.Rows.Count > 0 Then
                    For Each fila As DataRow In Tabla.Rows
                        ' The trailing 0 is the unmarked value that the Delete handler and the
                        ' save routine test in the eliminar cell.
                        dgvArticulos.Rows.Add(fila(0), fila(1), fila(2), fila(3), 0)
                    Next
                End If

            End If

            'BUSQUEDA DE ARTICULOS
            mClassArticulo = New BusquedaGrid
            With mClassArticulo
                .Iniciar(txtArticulo, DataGridBusquedaArticulo)
                .AltoLista = 400
                .ColumnaDefault = 1
                .ShowToolTip = False
                .ShowDialog = True
                .Forma = 82
            End With

            funciones.AlternarColoresGrid(dgvArticulos)
            dgvArticulos.ClearSelection()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormArticulosExluidos_Load")
        End Try
    End Sub

    Private Sub txtArticulo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArticulo.TextChanged
        Try

            ' Every text change, including those forwarded by the result grid's KeyPress handler,
            ' reruns the name search and reopens the list.
            If BusquedaArt = False Then
                With mClassArticulo
                    If txtArticulo.Text.Length > 0 Then
                        .LlenarGrid(Me.DataTableArticulos(True))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .m_DataGridView.Focus()
                        .showList()
                    Else
                        lbl_IDArticulo.Text = ""
                    End If
                End With
            End If
            BusquedaArt = False

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtArticulo_TextChanged")
        End Try
    End Sub

    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Try
            Dim Tabla As System.Data.DataTable
            Dim Query As String
            Dim cont As Integer = 0

            Dim Existe As Boolean = False
            If lbl_IDArticulo.Text <> "" Then
                For Each r As DataGridViewRow In dgvArticulos.Rows
                    ' Both sides pass through integer text, so a label holding "007" matches an
                    ' existing row with id 7 and the duplicate is not added.
                    If Convert.ToString(r.Cells(0).Value) = CLng(lbl_IDArticulo.Text).ToString() Then Existe = True
                Next
            End If
            If lbl_IDArticulo.Text <> "" AndAlso Not Existe Then

                'Se Carga la Información de los Articulos
                Query = "Select id_articulo, clave, nombre, costo From articulo where id_articulo = " & CLng(lbl_IDArticulo.Text)
                Tabla = cnx.DataTable(Query)
                If Tabla.Rows.Count > 0 Then
                    For Each fila As DataRow In Tabla.Rows
                        dgvArticulos.Rows.Add(fila(0), fila(1), fila(2), fila(3), 0)
                    Next


                    ' Rebuilds Articulos from every grid row, marked ones included, so the new id
                    ' reaches the save; marked rows are dropped later in TSGuardar_Click.
                    Articulos = New String(dgvArticulos.Rows.Count - 1) {}
                    For i = 0 To dgvArticulos.Rows.Count - 1
                        Articulos(i) = dgvArticulos.Rows.Item(cont).Cells(0).Value
                        cont = cont + 1
                    Next

                End If

            End If
            dgvArticulos.ClearSelection()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnAgregar_Click")
        End Try
    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        Dim Respuesta As String = ""
        Try
            ' Sized to the full row count, so slots past the marked rows stay Nothing; this is why
            ' the comparison loop below checks for Nothing.
            Dim NewArt(dgvArticulos.Rows.Count - 1) As String
            Dim cont As Integer = 0
            Dim Query As String
            For i = 0 To dgvArticulos.Rows.Count - 1

                If dgvArticulos.Rows.Item(i).Cells("eliminar").Value = 1 Then
                    NewArt(cont) = dgvArticulos.Rows.Item(i).Cells(0).Value
                    cont = cont + 1
                End If
            Next
            'Comparando Arts
            For i = 0 To Articulos.Length - 1
                For j = 0 To NewArt.Length - 1
                    ' Example: Articulos {"5","9","12"} with only row 9 marked gives NewArt
                    ' {"9",Nothing,Nothing}, so Articulos becomes {"5",Nothing,"12"} and Respuesta
                    ' becomes "5,12,".
                    If Not NewArt(j) Is Nothing Then
                        If Articulos(i) = NewArt(j) Then
                            Articulos(i) = Nothing
                        End If
                    End If
                Next
            Next

            If Articulos.Length > 0 Then
                For i = 0 To Articulos.Length - 1
                    If Not Articulos(i) Is Nothing Then
                        Respuesta = Respuesta + Articulos(i) + ","
                    End If
                Next
            End If
            ' Removes the comma left after the last id, so "5,12," is stored as "5,12".
            Respuesta = Respuesta.TrimEnd(",")

            ' Uses the same LIKE filter as the load, so the row that was read is the one updated.
            Query = "Update configuracionesauditoria set valor = '" & Respuesta.Replace("\", "\\").Replace("'", "''") & "' Where configuracion like '%ARTICULOS EXCLUIDOS%'"
            cnx.manipuladorDatos(Query, False)

            ShowMessage.ShowMsg("Información guardada correctamente.", ShowMsgImage.Info)

            lbl_IDArticulo.Text = ""
            txtArticulo.Text = ""
            txtArticulo.Focus()
            CargarInfo()
        Catch ex As Exception
            ShowMessage.ShowMsg("Ocurrio un error al guardar la información.", ShowMsgImage.Critical)
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub

    Private Sub DataGridBusquedaArticulo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaArticulo.KeyPress
        Try
            ' Letters, digits, backspace and space typed while focus is in the result grid are
            ' copied into txtArticulo, which fires its TextChanged search again.
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                txtArticulo.Text = txtArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If txtArticulo.Text.Length > 0 Then
                    txtArticulo.Text = Mid(txtArticulo.Text, 1, Len(txtArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                txtArticulo.Text = txtArticulo.Text & " "
            End If

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaArticulo_KeyPress")
        End Try
    End Sub

    Private Function DataTableArticulos(Optional ByVal Filtrar As Boolean = False) As System.Data.DataTable
        Dim Condicion As String
        Dim Tabla As New DataTable
        Dim Consulta As String = ""
        Try

            If Filtrar Then
                ' Backslashes are doubled and single quotes doubled before the text goes inside
                ' the LIKE pattern, and only active articles (status=1) are searched.
                Condicion = " and a.nombre like '%" & txtArticulo.Text.Replace("\", "\\").Replace("'", "''") & "%'"
            Else
                Condicion = ""
            End If

            Consulta = "SELECT id_articulo, a.nombre,a.clave FROM articulo a WHERE a.status=1 " & Condicion & " ORDER BY a.id_articulo DESC"
            Tabla = cnx.DataTable(Consulta)

        Catch ex As Exception
            ' The query text is logged, and an empty DataTable is returned, so the search list
            ' shows no rows instead of failing.
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos.. CONSULTA: " & Consulta)
        End Try
        Return Tabla
    End Function

    Private Sub dgvArticulos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvArticulos.KeyDown
        If e.KeyCode = Keys.Delete AndAlso dgvArticulos.CurrentRow IsNot Nothing Then
            ' Pressing Delete again on a marked row clears the mark and restores the default
            ' background; nothing is removed until the save.
            If dgvArticulos.Rows.Item(dgvArticulos.CurrentRow.Index).Cells("eliminar").Value = 0 Then
                dgvArticulos.CurrentRow.DefaultCellStyle.BackColor = Color.Red
                dgvArticulos.Rows.Item(dgvArticulos.CurrentRow.Index).Cells("eliminar").Value = 1
            Else
                dgvArticulos.CurrentRow.DefaultCellStyle.BackColor = Control.DefaultBackColor
                dgvArticulos.Rows.Item(dgvArticulos.CurrentRow.Index).Cells("eliminar").Value = 0
            End If
        End If
    End Sub

    Private Sub CargarInfo()
        Dim Articulo As String
        Dim Tabla As System.Data.DataTable
        Dim Query2 As String
        ' Clearing first keeps a reload after saving from duplicating rows; Articulos is also
        ' reset from the stored value, dropping ids just removed.
        dgvArticulos.Rows.Clear()
        Articulo = cnx.DevolverCAMPO(Me.Name, "Select valor from configuracionesauditoria where configuracion like '%ARTICULOS EXCLUIDOS%'")

        Articulos = Articulo.Split(",")
        If Articulo <> "" Then
            'Se Carga la Información de los Articulos
            Query2 = "Select id_articulo, clave, nombre, costo From articulo where id_articulo in(" & Articulo & ")"
            Tabla = cnx.DataTable(Query2)
            If Tabla.Rows.Count > 0 Then
                For Each fila As DataRow In Tabla.Rows
                    dgvArticulos.Rows.Add(fila(0), fila(1), fila(2), fila(3), 0)
                Next
            End If

        End If
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        ' Disposing the form closes it without saving, so pending additions and marks are lost.
        Me.Dispose()
    End Sub
#End Region
End Class
