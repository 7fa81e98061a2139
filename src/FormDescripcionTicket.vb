' Lets the user choose an active, sellable article, see its active quantity-and-description lines,
' add new lines and save them, or mark saved lines inactive. Typing in txtArticulo, or in the
' search grid that forwards keystrokes to it, refills the search grid from DataTableArticulos
' filtered by name, while btnBuscar shows the unfiltered list and then loads the chosen article's
' lines through BuscarDescripcion using lbl_IDArticulo. In dgvDetalles, a row with an empty first
' cell is a new, unsaved line, and TSGuardar inserts only those rows. BusquedaArt is a one-shot
' flag that skips the next search refresh.
Imports WindowsApplication1.ClassConexion
Imports System.Globalization

Public Class FormDescripcionTicket
    ''' <summary>
    ''' Created and bound to txtArticulo and DataGridBusquedaArticulo in the Load handler;
    ''' txtArticulo_TextChanged uses it, so it must be set before the text changes.
    ''' </summary>
    Private WithEvents mClassArticulo As BusquedaGrid
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' When True, the next TextChanged skips the search, and that handler then resets it to False.
    ''' </summary>
    Public BusquedaArt As Boolean = False

    ''' <summary>
    ''' Copies letters, digits, Backspace and Space typed in the grid into txtArticulo, whose
    ''' TextChanged reruns the search, so the user can keep refining the search while the grid has
    ''' focus.
    ''' </summary>
    Private Sub DataGridBusquedaArticulo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridBusquedaArticulo.KeyPress
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                Me.txtArticulo.Text = Me.txtArticulo.Text & e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If Me.txtArticulo.Text.Length > 0 Then
                    ' Removes the last character, so "tor" becomes "to"; the length check above
                    ' keeps empty text from being cut to a negative length.
                    Me.txtArticulo.Text = Mid(Me.txtArticulo.Text, 1, Len(Me.txtArticulo.Text) - 1)
                End If
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                Me.txtArticulo.Text = Me.txtArticulo.Text & " "
            End If
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridBusquedaArticulo_KeyPress")
        End Try
    End Sub

    Private Sub FormDescripcionTicket_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mClassArticulo = New BusquedaGrid

        With mClassArticulo
            .Iniciar(Me.txtArticulo, DataGridBusquedaArticulo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 80
        End With
    End Sub

    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        Try
            ' Empty text runs no query and only clears the chosen article id, so an article is
            ' deselected once its search text is erased.
            If Not BusquedaArt Then
                With mClassArticulo
                    If Me.txtArticulo.Text.Length > 0 Then
                        .LlenarGrid(DataTableArticulos(True))
                        .m_DataGridView.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        .m_DataGridView.Focus()
                        .showList()
                    Else
                        lbl_IDArticulo.Text = ""
                    End If
                End With
            End If

            ' Reset on every change, so a single True value suppresses only one refresh.
            BusquedaArt = False
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    Private Function DataTableArticulos(Optional ByVal Filtrar As Boolean = False) As DataTable
        Dim DTabla As New DataTable
        Dim consulta As String = ""

        Try
            Dim sFiltrar As String
            If Filtrar Then
                ' Doubles backslashes and single quotes so the text stays inside the LIKE literal;
                ' O'Neil becomes '%O''Neil%'.
                sFiltrar = " and a.nombre like '%" & Me.txtArticulo.Text.Replace("\", "\\").Replace("'", "''") & "%'"
            Else
                sFiltrar = ""
            End If
            ' Only articles with status 1 and venta 1 are listed, newest id first; the id is
            ' column 0 and the name column 1.
            consulta = "select a.id_articulo,a.nombre,a.clave, " & _
                            " ta.tipo, ti.tipo, if(a.compuesto=0,'NO','SI') as compuesto, if(a.status=0,'INACTIVO','ACTIVO') as status, " & _
                           " a.puntos, a.identificador,  tm.tipo, u.unidad " & _
             " from articulo a " & _
             " inner join tipoarticulo ta on (ta.id_tipoarticulo = a.id_tipoarticulo) " & _
             " inner join tipoinventario ti on (ti.id_tipoinventario = a.id_tipoinventario) " & _
             " left join tipomedidaarticulo tm on (tm.id_tipomedidaarticulo = a.id_tipomedidaarticulo) " & _
             " inner join unidad u on (u.id_unidad = a.id_unidad) where a.status=1 and a.venta = 1 " & sFiltrar & " order by a.id_articulo desc;"
            DTabla = cnx.DataTable(consulta)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos.. CONSULTA: " & consulta)
            ' On failure, the empty table is returned, so callers get no rows rather than an
            ' exception.
            Return DTabla
        End Try
        Return DTabla
    End Function

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Try
            ' After the unfiltered list closes, BuscarDescripcion loads the lines for whichever id
            ' was placed in lbl_IDArticulo.
            Call ClassBusquedas.MuestraArticulo(DataTableArticulos(), lbl_IDArticulo, txtArticulo, 0, 1, Me, 5, Nothing, 0)
            BuscarDescripcion()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnBuscar_Click")
        End Try
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.SoloNumeros(e)
    End Sub


    Private Sub TSSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Dispose()
    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        Try
            Dim cantidad As Decimal
            ' Empty text and "0" are rejected; otherwise the text must parse with a period as the
            ' decimal mark and no sign or group separators, so "1.5" passes but "1,5" and "-2" do
            ' not.
            If txtCantidad.Text = "" Or Me.txtCantidad.Text = "0" OrElse Not Decimal.TryParse(txtCantidad.Text, NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, cantidad) Then
                ShowMessage.ShowMsg("Es necesario capturar la cantidad. Favor de verificar", ShowMsgImage.Alert)
                txtCantidad.Focus()
                Exit Sub
            End If
            If txtDescripcion.Text = "" Then
                ShowMessage.ShowMsg("Es necesario capturar la Descripción. Favor de verificar", ShowMsgImage.Alert)
                txtDescripcion.Focus()
                Exit Sub
            End If

            ' The blank first cell marks the row as unsaved, and TSGuardar inserts only such rows.
            dgvDetalles.Rows.Add("", txtCantidad.Text, txtDescripcion.Text)

            Limpiar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "btnAgregar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the grid contents with the article's status 1 lines and keeps each line's id in the
    ''' first cell; unsaved rows are discarded. Nothing is loaded when no article is chosen.
    ''' </summary>
    Sub BuscarDescripcion()
        Try
            If lbl_IDArticulo.Text <> "" Then
                dgvDetalles.Rows.Clear()
                Dim objDatos As DataTable
                objDatos = cnx.DataTable("Select id_descripciondetalle,cantidad, descripcion from descripciondetalle where id_articulo = " & lbl_IDArticulo.Text & " and status = 1")
                If objDatos.Rows.Count > 0 Then
                    For Each row As DataRow In objDatos.Rows
                        dgvDetalles.Rows.Add(row(0), row(1), row(2))
                    Next
                End If
            End If
            txtCantidad.Focus()
            dgvDetalles.ClearSelection()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "BuscarDescripcion")
        End Try
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Try
            If lbl_IDArticulo.Text = "" Then
                ShowMessage.ShowMsg("Es necesario seleccionar el articulo.", ShowMsgImage.Alert)
                txtArticulo.Focus()
                Exit Sub
            End If

            If Me.dgvDetalles.Rows.Count <= 0 Then
                ShowMessage.ShowMsg("No se ha ingresado ninguna descripcion. Favor de verificar", ShowMsgImage.Alert)
                txtDescripcion.Focus()
                Exit Sub
            End If

            If Me.dgvDetalles.Rows.Count > 0 Then
                For i As Integer = 0 To dgvDetalles.Rows.Count - 1
                    ' Rows loaded from the table have an id and are skipped, so saving never
                    ' inserts them twice.
                    If CStr(dgvDetalles.Rows(i).Cells(0).Value) = "" Then
                        ' The quantity is parsed again and written with invariant formatting, so
                        ' the SQL literal always uses a period, such as 2.5.
                        cnx.manipuladorDatos("Insert Into descripciondetalle(id_articulo, cantidad,descripcion,fechaalta,status) VALUES (" & lbl_IDArticulo.Text & ", " & _
                                             Decimal.Parse(CStr(Me.dgvDetalles.Rows(i).Cells(1).Value), NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture) & ", '" & Replace(Replace(CStr(Me.dgvDetalles.Rows(i).Cells(2).Value), "\", "\\"), "'", "''") & "', now(),1)", False)
                    End If
                Next
            End If

            ShowMessage.ShowMsg("Información Guardada Correctamente.", ShowMsgImage.Info)

            Limpiar()
            ' Saved rows are not given their new ids, so the grid is cleared and the lines appear
            ' again only after BuscarDescripcion reloads them.
            dgvDetalles.Rows.Clear()


        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the entry fields; the rows in the grid stay.
    ''' </summary>
    Private Sub Limpiar()
        txtCantidad.Text = ""
        txtDescripcion.Text = ""
        dgvDetalles.ClearSelection()
        txtCantidad.Focus()
    End Sub

    ''' <summary>
    ''' Delete sets the line's status to 0 instead of removing it, so BuscarDescripcion, which reads
    ''' only status 1, no longer shows it.
    ''' </summary>
    Private Sub dgvDetalles_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvDetalles.KeyDown
        If dgvDetalles.CurrentRow Is Nothing Then Exit Sub
        Dim id As String = dgvDetalles.CurrentRow.Cells(0).Value
        If e.KeyCode = Keys.Delete Then
            Dim result As DialogResult = ShowMessage.ShowMsg("Se eliminara la descripción del Articulo.¿Desea continuar?", "", ShowMsgButtons.YesNo)
            If result = Windows.Forms.DialogResult.Yes Then
                cnx.consulta("Update descripciondetalle set status = 0 where id_descripciondetalle = " & id & " and id_articulo = " & lbl_IDArticulo.Text)
                dgvDetalles.Rows.RemoveAt(dgvDetalles.CurrentRow.Index)
                cnx.Desconectar()
                txtCantidad.Focus()
                dgvDetalles.ClearSelection()
            End If
        End If
    End Sub


End Class
