''' <summary>
''' Filters grids and list boxes bound to a DataTable by building DataColumn expression strings,
''' opens lookup dialogs placed under a calling control, and finds rows through a BindingSource. A
''' search screen fills a combo with the table's non-byte-array column captions, calls Cambio when
''' the choice changes so the right input control is visible, then calls Buscar. Both map the combo
''' position back to a column through ColumnaDelCriterio, so dt's columns must not change between
''' those calls. The filtering methods wrap dt in a new BindingSource on each call and rebind the
''' target to it.
''' </summary>
Public Class ClassBusquedas
    Dim cnx As ClassConexion
    ''' <summary>
    ''' Styles each grid column from the type of the table column whose name equals the column's
    ''' current header, then replaces the header with that column's Caption. Every header must still
    ''' be a column name of dt when this runs. Decimal columns get right alignment and width 100,
    ''' Int32 and Int16 get right alignment and width 70, String gets width 150, and other types
    ''' keep their style.
    ''' </summary>
    Friend Shared Sub Encabezados(ByVal dgv As DataGridView, ByVal dt As DataTable)
        Dim iColumn As Integer = dgv.ColumnCount - 1
        Dim sTipo As String
        For i As Integer = 0 To iColumn
            sTipo = dt.Columns(dgv.Columns(i).HeaderText).DataType.ToString()
            If sTipo.Equals("System.Decimal") Then
                dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgv.Columns(i).Width = 100
            ElseIf sTipo.Equals("System.Int32") Or sTipo.Equals("System.Int16") Then
                dgv.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgv.Columns(i).Width = 70
            ElseIf sTipo.Equals("System.String") Then
                dgv.Columns(i).Width = 150
            End If
            ' This is the last step because the type lookup above needs the header to still be the
            ' column name.
            dgv.Columns(i).HeaderText = dt.Columns(dgv.Columns(i).HeaderText).Caption
        Next i
    End Sub
    ''' <summary>
    ''' The combo's SelectedIndex is used as a position among dt's columns other than byte-array
    ''' ones, so the combo items must be in that order. Apart from the unselected case, this always
    ''' returns an empty string, and any exception is swallowed.
    ''' </summary>
    Public Shared Function Buscar(cb As ComboBox, cbBoleanos As ComboBox, dt As DataTable, sBuscar As String, FechasdateTimePicker As DateTimePicker, bs As DataGridView, Optional Condicion As String = "") As String
        Try
            ' The message goes back to the caller to show, and no binding or filter is touched.
            If cb.SelectedIndex = -1 Then
                Return "Seleccione un criterio de búsqueda"
            End If
            Dim filtro As String
            ' A new BindingSource on every call, so the grid is rebound to a fresh view of dt
            ' rather than to the one it had before.
            Dim _bs As BindingSource = New BindingSource
            _bs.DataSource = dt
            Dim columna As DataColumn = ColumnaDelCriterio(dt, cb)
            ' Brackets let column names with spaces or reserved words work in the expression. For
            ' example, column Nombre with search text " O'Brien " ends up as "[Nombre]  like
            ' '%O''Brien%'".
            filtro = "[" & columna.ColumnName & "] "
            Dim sTipo As String = columna.DataType.ToString()
            Select Case sTipo
                Case "System.String"
                    ' This is a substring match. Single quotes are doubled so they stay inside the
                    ' string literal.
                    filtro += " like '%" & sBuscar.Trim().Replace("'", "''") & "%'"
                Case "System.Boolean"
                    filtro += " = '"
                    ' The first item of the boolean combo means True and any other index means
                    ' False. The search text is not read for this type.
                    filtro += IIf(cbBoleanos.SelectedIndex = 0, Boolean.TrueString, Boolean.FalseString)
                    filtro += "'"

                Case "System.Integer", "System.Int16", "System.Int32", "System.Int64", "System.Decimal", "System.Double"
                    If IsNumeric(sBuscar) Then
                        ' Numeric values are compared as text so partial numbers match: searching
                        ' 12 keeps rows whose value's text contains 12, such as 12 and 112. Text
                        ' that IsNumeric rejects gives an empty filter instead.
                        filtro = "Convert(" & filtro & ",'System.String') "
                        filtro += " like '%" & sBuscar.Trim() & "%'"
                    Else
                        ' An empty filter leaves the grid bound as it was, with its previous
                        ' filter still applied.
                        filtro = ""
                    End If
                Case "System.DateTime"
                    Dim fechaAux As DateTime
                    ' The text must parse as a date under the current culture. The trimmed text
                    ' itself, not fechaAux, goes into the equality comparison.
                    If DateTime.TryParse(sBuscar.Trim(), fechaAux) Then
                        filtro += " = '"
                        filtro += sBuscar.Trim()
                        filtro += "'"
                    Else
                        filtro = ""
                    End If
            End Select
            ' The grid is rebound only when a filter was built, so a rejected numeric or date
            ' search changes nothing on screen.
            If filtro <> "" Then
                bs.DataSource = _bs
                _bs.Filter = filtro.ToString()
            End If
        Catch ex As Exception

        End Try

        Return ""
    End Function

    ''' <summary>
    ''' Applies a substring filter on nombrecolumna to the grid, or to Ls when one is given. The
    ''' name is inserted without brackets, so it must be a valid bare column name. Condicion is
    ''' appended as is after the like clause, so it must begin with an operator: "AND ACTIVO = True"
    ''' gives "CLAVE like '%ab%' AND ACTIVO = True". Exceptions are swallowed and "" is always
    ''' returned.
    ''' </summary>
    Public Shared Function BuscarDataGrid(nombrecolumna As String, dt As DataTable, sBuscar As String, bs As DataGridView, Optional Ls As ListBox = Nothing, Optional Condicion As String = "") As String
        Try
            Dim filtro As String
            Dim _bs As BindingSource = New BindingSource
            _bs.DataSource = dt
            filtro = nombrecolumna
            If Condicion <> "" Then
                filtro = filtro & " like '%" & sBuscar.Trim().Replace("'", "''") & "%' " & Condicion
            Else
                filtro = filtro & " like '%" & sBuscar.Trim().Replace("'", "''") & "%' "
            End If
            ' Only one target is rebound, and the other keeps its current data source.
            If Ls Is Nothing Then
                bs.DataSource = _bs
            Else
                Ls.DataSource = _bs
            End If
            ' The filter is set after binding, so the bound target shows only the matching rows.
            _bs.Filter = filtro
        Catch ex As Exception

        End Try

        Return ""
    End Function

    ''' <summary>
    ''' Searches the ARTICULO column, which dt must have. If it is missing, dt.Columns returns
    ''' Nothing, and the exception that follows is caught and ignored.
    ''' </summary>
    Public Shared Function BuscarEnGridConDatatable(dt As DataTable, sBuscar As String, bs As DataGridView) As String
        Try
            Dim filtro As String
            Dim _bs As BindingSource = New BindingSource
            _bs.DataSource = dt
            filtro = dt.Columns("ARTICULO").ColumnName
            Dim sTipo As String = dt.Columns("ARTICULO").DataType.ToString()
            ' Only a String column gets the like clause. The column name is not bracketed here.
            Select Case sTipo
                Case "System.String"
                    filtro += " like '%" & sBuscar.Trim().Replace("'", "''") & "%'"
            End Select
            If filtro <> "" Then
                bs.DataSource = _bs
                _bs.Filter = filtro.ToString()
            End If
        Catch ex As Exception

        End Try

        Return ""
    End Function

    ''' <summary>
    ''' Works like BuscarEnGridConDatatable but on the column named by columna. A blank or
    ''' whitespace-only name returns before the grid is touched.
    ''' </summary>
    Public Shared Function filtrarGridConDatatable(dt As DataTable, sBuscar As String, bs As DataGridView, columna As String) As String
        Try
            If Trim(columna).Length = 0 Then
                Return ""
            End If
            Dim filtro As String
            Dim _bs As BindingSource = New BindingSource
            _bs.DataSource = dt
            filtro = dt.Columns(columna).ColumnName
            Dim sTipo As String = dt.Columns(columna).DataType.ToString()
            Select Case sTipo
                Case "System.String"
                    filtro += " like '%" & sBuscar.Trim().Replace("'", "''") & "%'"
            End Select
            If filtro <> "" Then
                bs.DataSource = _bs
                _bs.Filter = filtro.ToString()
            End If
        Catch ex As Exception

        End Try

        Return ""
    End Function

    ''' <summary>
    ''' Makes exactly one of the three inputs visible for the chosen criterion: the boolean combo
    ''' for Boolean columns, the date picker for DateTime, and the text box for every other type. A
    ''' combo item must be selected, because at index -1 ElementAt throws.
    ''' </summary>
    Public Shared Sub Cambio(cb As ComboBox, cbBoleanos As ComboBox, dt As DataTable, tb As TextBox, FechasdateTimePicker As DateTimePicker)
        Dim tipo As Type
        tipo = ColumnaDelCriterio(dt, cb).DataType
        If tipo.Equals((New Boolean).GetType) Then
            cbBoleanos.Visible = True
            tb.Visible = False
            FechasdateTimePicker.Visible = False
        ElseIf tipo.Equals((New Date).GetType) Then
            FechasdateTimePicker.Visible = True
            cbBoleanos.Visible = False
            tb.Visible = False
        Else
            tb.Visible = True
            FechasdateTimePicker.Visible = False
            cbBoleanos.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens FormConsultaSucursal as a modal dialog owned by forma and placed under tb. The table,
    ''' target controls and column indexes are handed to Configura, so which values are written back
    ''' is decided there.
    ''' </summary>
    Public Shared Sub Muestra(dt As DataTable, tb As TextBox, ltemp As TextBox, iCol As Integer, iTexto As Integer, forma As Form, iSel As Integer)
        ' Only tb's direct parent offset is added, so an outer container's offset is not counted.
        ' Example: tb.Left 10, parent at (20, 30), form at (100, 200), tb.Top 5 gives (130, 285),
        ' that is, 50 pixels below.
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmCd As FormConsultaSucursal = New FormConsultaSucursal
        frmCd.Configura(dt, tb, ltemp, p, iCol, iTexto)
        ' ShowDialog blocks until the dialog closes, so the caller can read the filled controls as
        ' soon as this returns.
        frmCd.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' Anchors the dialog to a Label instead of a text box and uses FormConsultaArticulos.
    ''' </summary>
    Public Shared Sub MuestraProveedor(dt As DataTable, tb As Label, ltemp As TextBox, iCol As Integer, iTexto As Integer, forma As Form, iSel As Integer)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmCd As FormConsultaArticulos = New FormConsultaArticulos
        frmCd.Configura(dt, tb, ltemp, p, iCol, iTexto)
        frmCd.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' Uses the same dialog type and arguments as Muestra.
    ''' </summary>
    Public Shared Sub MuestraInventario(dt As DataTable, tb As TextBox, ltemp As TextBox, iCol As Integer, iTexto As Integer, forma As Form, iSel As Integer)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frminventario As FormConsultaSucursal = New FormConsultaSucursal
        frminventario.Configura(dt, tb, ltemp, p, iCol, iTexto)
        frminventario.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' MuestraPrimera is passed through to FormConsultaVentas.Configura, defaulting to True.
    ''' </summary>
    Public Shared Sub MuestraVentaInterna(dt As DataTable, tb As Label, ltemp As TextBox, iCol As Integer, iTexto As Integer, forma As Form, iSel As Integer, Optional MuestraPrimera As Boolean = True)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmventa As FormConsultaVentas = New FormConsultaVentas
        frmventa.Configura(dt, tb, ltemp, p, iCol, iTexto, MuestraPrimera)
        frmventa.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' The target ltemp is a ComboBox here. The three Boolean flags go to
    ''' FormConsultaUnidades.Configura unchanged.
    ''' </summary>
    Public Shared Sub MuestraUnidad(dt As DataTable, tb As TextBox, ltemp As ComboBox, iCol As Integer, iTexto As Integer, forma As Form, iSel As Integer, ComboPrincipal As Boolean, Optional UsarComboSecundariotemp As Boolean = False, Optional ComboSecundarioTemp As Boolean = False)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmunidad As FormConsultaUnidades = New FormConsultaUnidades
        frmunidad.Configura(dt, tb, ltemp, p, iCol, iTexto, ComboPrincipal, UsarComboSecundariotemp, ComboSecundarioTemp)
        frmunidad.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' Uses the same dialog type and argument shape as MuestraProveedor.
    ''' </summary>
    Public Shared Sub MuestraCompra(dt As DataTable, tb As Label, ltemp As TextBox, iCol As Integer, iTexto As Integer, forma As Form, iSel As Integer)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmCompra As FormConsultaArticulos = New FormConsultaArticulos
        frmCompra.Configura(dt, tb, ltemp, p, iCol, iTexto)
        frmCompra.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' Same dialog and arguments as Muestra.
    ''' </summary>
    Public Shared Sub MuestraSucursal(dt As DataTable, tb As TextBox, ltemp As TextBox, iCol As Integer, iTexto As Integer, forma As Form, iSel As Integer)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmsucursal As FormConsultaSucursal = New FormConsultaSucursal
        frmsucursal.Configura(dt, tb, ltemp, p, iCol, iTexto)
        frmsucursal.ShowDialog(forma)
    End Sub
    ''' <summary>
    ''' Anchored to a Label and shown through FormConsultaArticulos, like MuestraProveedor.
    ''' </summary>
    Public Shared Sub MuestraMovimientoInventario(dt As DataTable, tb As Label, ltemp As TextBox, iCol As Integer, iTexto As Integer, forma As Form, iSel As Integer)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmConsultaMovimientos As FormConsultaArticulos = New FormConsultaArticulos
        frmConsultaMovimientos.Configura(dt, tb, ltemp, p, iCol, iTexto)
        frmConsultaMovimientos.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' The position comes from controles(0), so the array needs at least one element. The whole
    ''' array and columnaBuscar go to FormConsultaGeneral.Configura together.
    ''' </summary>
    Public Shared Sub Busqueda(dt As DataTable, controles() As Control, columnaBuscar() As Integer, forma As Form, Optional ocultaCampos As Boolean = False)
        Dim p As Point = New Point(controles(0).Left + controles(0).Parent.Location.X + forma.Location.X, controles(0).Location.Y + controles(0).Parent.Location.Y + forma.Location.Y + 50)
        Dim frmCgeneral As FormConsultaGeneral = New FormConsultaGeneral
        frmCgeneral.Configura(dt, controles, p, columnaBuscar, ocultaCampos)
        frmCgeneral.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' tTemp and iTemp are forwarded to FormConsultaArticulos.Configura and are Nothing and 0 when
    ''' omitted.
    ''' </summary>
    Public Shared Sub MuestraArticulo(dt As DataTable, tb As Label, ltemp As TextBox, iCol As Integer, iTexto As Integer, forma As Form, iSel As Integer, Optional tTemp As TextBox = Nothing, Optional iTemp As Integer = 0)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmarticulo As FormConsultaArticulos = New FormConsultaArticulos
        frmarticulo.Configura(dt, tb, ltemp, p, iCol, iTexto, tTemp, iTemp)
        frmarticulo.ShowDialog(forma)

    End Sub

    ''' <summary>
    ''' tmpText and iExtra are passed alongside tb, ltemp and their indexes, with ocultaCampos last.
    ''' </summary>
    Public Shared Sub MuestraUsuario(dt As DataTable, tb As TextBox, ltemp As TextBox, tmpText As Label, iCol As Integer, iTexto As Integer, iExtra As Integer, forma As Form, iSel As Integer, Optional ocultaCampos As Boolean = False)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmusuario As FormConsultaUsuarios = New FormConsultaUsuarios
        frmusuario.Configura(dt, tb, ltemp, tmpText, p, iCol, iTexto, iExtra, ocultaCampos)
        frmusuario.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' The dialog is placed under idcompensacion. The Integer arguments follow the controls in
    ''' Configura's argument list.
    ''' </summary>
    Public Shared Sub MuestraCompensacion(dt As DataTable, idcompensacion As TextBox, idsucursal As TextBox, idsucursalcompensacion As TextBox, fechainicio As TextBox, fechafinal As Label, compensacion As Integer, sucursal As Integer, sucursalcompensa As Integer, fechai As Integer, fechaf As Integer, forma As Form, iSel As Integer, Optional ocultaCampos As Boolean = False)
        Dim p As Point = New Point(idcompensacion.Left + idcompensacion.Parent.Location.X + forma.Location.X, idcompensacion.Location.Y + idcompensacion.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmcompenasciones As FormConsultaCompensaciones = New FormConsultaCompensaciones
        frmcompenasciones.Configura(dt, idcompensacion, idsucursal, idsucursalcompensacion, fechainicio, fechafinal, p, compensacion, sucursal, sucursalcompensa, fechai, fechaf, ocultaCampos)
        frmcompenasciones.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' Same positioning and argument shape as Busqueda, but shown through
    ''' FormConsultaPedidosEspeciales.
    ''' </summary>
    Public Shared Sub ConsultaPedidosEspeciales(dt As DataTable, controles() As Control, columnaBuscar() As Integer, forma As Form, iSel As Integer, Optional ocultaCampos As Boolean = False)
        Dim p As Point = New Point(controles(0).Left + controles(0).Parent.Location.X + forma.Location.X, controles(0).Location.Y + controles(0).Parent.Location.Y + forma.Location.Y + 50)
        Dim frmpedidosespeciales As FormConsultaPedidosEspeciales = New FormConsultaPedidosEspeciales
        frmpedidosespeciales.Configura(dt, controles, p, columnaBuscar, ocultaCampos)
        frmpedidosespeciales.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' tmpText and iExtra go along with MuestraPrimera to FormConsultaColonias.Configura.
    ''' </summary>
    Public Shared Sub MuestraColonia(dt As DataTable, tb As Label, ltemp As TextBox, tmpText As Label, iCol As Integer, iTexto As Integer, iExtra As Integer, forma As Form, iSel As Integer, Optional MuestraPrimera As Boolean = True)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmcolonia As FormConsultaColonias = New FormConsultaColonias
        frmcolonia.Configura(dt, tb, ltemp, tmpText, p, iCol, iTexto, iExtra, MuestraPrimera)
        frmcolonia.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' Four extra text boxes each pair with one iTexto index in the Configura call.
    ''' </summary>
    Public Shared Sub MuestraCliente(dt As DataTable, tb As TextBox, ltemp As TextBox, ltemp2 As TextBox, ltemp3 As TextBox, ltemp4 As TextBox, iCol As Integer, iTexto As Integer, iTexto2 As Integer, iTexto3 As Integer, iTexto4 As Integer, forma As Form, iSel As Integer)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmCliente As FormConsultaCliente = New FormConsultaCliente
        frmCliente.Configura(dt, tb, ltemp, ltemp2, ltemp3, ltemp4, p, iCol, iTexto, iTexto2, iTexto3, iTexto4)
        frmCliente.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' Same dialog and arguments as Muestra.
    ''' </summary>
    Public Shared Sub MuestraPromociones(dt As DataTable, tb As TextBox, ltemp As TextBox, iCol As Integer, iTexto As Integer, forma As Form, iSel As Integer)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmcostos As FormConsultaSucursal = New FormConsultaSucursal
        frmcostos.Configura(dt, tb, ltemp, p, iCol, iTexto)
        frmcostos.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' tmpText and iExtra are passed to FormConsultaPerfiles.Configura alongside the usual pair.
    ''' </summary>
    Public Shared Sub MuestraPerfiles(dt As DataTable, tb As TextBox, ltemp As TextBox, tmpText As TextBox, iCol As Integer, iTexto As Integer, iExtra As Integer, forma As Form, iSel As Integer)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmcostos As FormConsultaPerfiles = New FormConsultaPerfiles
        frmcostos.Configura(dt, tb, ltemp, tmpText, p, iCol, iTexto, iExtra)
        frmcostos.ShowDialog(forma)
    End Sub
    ''' <summary>
    ''' Same form and arguments as MuestraPerfiles.
    ''' </summary>
    Public Shared Sub MuestraProduccion(dt As DataTable, tb As TextBox, ltemp As TextBox, tmpText As TextBox, iCol As Integer, iTexto As Integer, iExtra As Integer, forma As Form, iSel As Integer)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmcostos As FormConsultaPerfiles = New FormConsultaPerfiles
        frmcostos.Configura(dt, tb, ltemp, tmpText, p, iCol, iTexto, iExtra)
        frmcostos.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' ltemp is a Label and lExt a TextBox, passed in that order to
    ''' FormConsultaEntradaInventario.Configura.
    ''' </summary>
    Public Shared Sub MuestraEntradaInventario(dt As DataTable, tb As TextBox, ltemp As Label, lExt As TextBox, iCol As Integer, iTexto As Integer, iEx As Integer, forma As Form, iSel As Integer)
        Dim p As Point = New Point(tb.Left + tb.Parent.Location.X + forma.Location.X, tb.Location.Y + tb.Parent.Location.Y + forma.Location.Y + 50)
        Dim frmcostos As FormConsultaEntradaInventario = New FormConsultaEntradaInventario
        frmcostos.Configura(dt, tb, ltemp, lExt, p, iCol, iTexto, iEx)
        frmcostos.ShowDialog(forma)
    End Sub

    ''' <summary>
    ''' Items are appended without clearing, so calling this twice lists every caption twice.
    ''' Byte-array columns are skipped; Buscar and Cambio skip them too when they turn the combo
    ''' index into a column.
    ''' </summary>
    Public Shared Sub CargarCriteriosDeBusqueda(dt As DataTable, cb As ComboBox)
        ' The array's contents are never read; it only supplies the Byte() type that columns are
        ' compared against.
        Dim cbtemp() As Byte = {1, 0}
        For Each dc As DataColumn In dt.Columns
            Dim tipo As Type
            tipo = dc.DataType
            If Not tipo.Equals(cbtemp.GetType) Then
                ' The Caption is listed rather than the ColumnName, and Buscar maps back by
                ' position, not by this text.
                cb.Items.Add(dc.Caption)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The combo lists every column but the byte-array ones (CargarCriteriosDeBusqueda), so its
    ''' SelectedIndex counts only those columns.
    ''' </summary>
    Private Shared Function ColumnaDelCriterio(dt As DataTable, cb As ComboBox) As DataColumn
        ' Example: with columns Id (Int32), Foto (Byte()) and Nombre (String), combo index 1 gives
        ' Nombre. An index past the remaining columns makes ElementAt throw.
        Return dt.Columns.Cast(Of DataColumn).Where(Function(dc) Not dc.DataType.Equals(GetType(Byte()))).ElementAt(cb.SelectedIndex)
    End Function

    ''' <summary>
    ''' Looks up the row whose sBuscar property equals tb's text, flags tb through the ErrorProvider
    ''' on a miss, and moves the BindingSource onto the match on a hit.
    ''' </summary>
    Public Shared Function Encuentra(tb As TextBox, bs As BindingSource, sError As String, ep As ErrorProvider, sBuscar As String) As DataRow
        Dim pos As Integer
        ' Find returns the list index of the first match or -1, and it needs a searchable list
        ' such as a DataView.
        pos = bs.Find(sBuscar, tb.Text)
        If pos = -1 Then
            ep.SetError(tb, sError)
            Return Nothing
        Else
            ' Moving Position makes every control bound to bs show the found row.
            bs.Position = pos
            ' DirectCast requires bs to list DataRowView items, which holds when it is bound to a
            ' DataTable or DataView.
            Dim row As DataRow = DirectCast(bs.Current(), DataRowView).Row
            ' Clear removes the errors set on every control by this ErrorProvider, not just on tb.
            ep.Clear()
            Return row
        End If
    End Function
End Class
