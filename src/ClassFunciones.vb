' Shared helpers for the forms. They clear and check text boxes, filter key presses, search,
' filter and color DataGridViews, copy grid data into DataTables, export grids to Excel through
' Office interop, format dates for MySQL, convert images to and from bytes, make a mysqldump
' backup and wrap a label printer object. Excel export has two paths. GridAExcel creates, fills,
' saves and releases a whole workbook in one call. For several sheets, crearAppExcel,
' crearLibrosExcel and crearLibroExcel hand out the COM objects, GridAExcelPestaña adds one sheet
' per grid, and GuardarLibroExcel saves the workbook and releases the objects through NAR. The
' grid searches clear the selection and then select the first matching row. The printer methods
' all go through the one Printer field, which IniciarImpresora replaces with a new instance.
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Drawing.Printing

Public Class ClassFunciones
    ''' <summary>
    ''' Label printer object used by every method in the IMPRESORA region. It is created with the
    ''' class and replaced whenever IniciarImpresora runs.
    ''' </summary>
    Dim Printer As New GodexPrinter
    ''' <summary>
    ''' Runs parallel to CodePage_Name and CodePage_DispName: entry k of each of the three arrays
    ''' describes the same encoding, and entry 0 pairs with "System Default". All three hold 141
    ''' entries. Adding, removing or moving an entry in one array needs the same change at the same
    ''' position in the other two, or every later position stops matching.
    ''' </summary>
    Private CodePage_Code() As Integer = _
            {0, _
             864, _
             708, _
             720, _
             28596, _
             10004, _
             1256, _
             775, _
             28594, _
             1257, _
             852, _
             28592, _
             10029, _
             1250, _
             51936, _
             54936, _
             936, _
             20936, _
             52936, _
             50227, _
             10008, _
             950, _
             20000, _
             20002, _
             10002, _
             10082, _
             866, _
             28595, _
             20866, _
             21866, _
             10007, _
             1251, _
             28603, _
             29001, _
             863, _
             20106, _
             737, _
             28597, _
             10006, _
             1253, _
             869, _
             862, _
             38598, _
             28598, _
             10005, _
             1255, _
             20420, _
             20880, _
             21025, _
             20277, _
             1142, _
             20278, _
             1143, _
             20297, _
             1147, _
             20273, _
             1141, _
             875, _
             20423, _
             20424, _
             20871, _
             1149, _
             500, _
             1148, _
             20280, _
             1144, _
             20290, _
             20833, _
             870, _
             20284, _
             1145, _
             20838, _
             1026, _
             20905, _
             20285, _
             1146, _
             37, _
             1140, _
             1047, _
             20924, _
             20003, _
             861, _
             10079, _
             57006, _
             57003, _
             57002, _
             57010, _
             57008, _
             57009, _
             57007, _
             57011, _
             57004, _
             57005, _
             20269, _
             51932, _
             20932, _
             50220, _
             50222, _
             50221, _
             10001, _
             932, _
             949, _
             51949, _
             50225, _
             1361, _
             10003, _
             20949, _
             28593, _
             28605, _
             865, _
             20108, _
             855, _
             858, _
             437, _
             860, _
             10010, _
             20107, _
             20261, _
             20001, _
             20004, _
             10021, _
             874, _
             857, _
             28599, _
             10081, _
             1254, _
             10017, _
             1200, _
             1201, _
             12001, _
             12000, _
             65000, _
             65001, _
             20127, _
             1258, _
             20005, _
             850, _
             20105, _
             28591, _
             10000, _
             1252}

    ''' <summary>
    ''' Encoding names in the same order as CodePage_Code. "iso-2022-jp" appears twice, and "EUC-JP"
    ''' and "euc-jp" differ only in case, so a search of this array by name cannot tell those
    ''' entries apart.
    ''' </summary>
    Private CodePage_Name() As String = _
            {"System Default", _
             "IBM864", _
             "ASMO-708", _
             "DOS-720", _
             "iso-8859-6", _
             "x-mac-arabic", _
             "windows-1256", _
             "ibm775", _
             "iso-8859-4", _
             "windows-1257", _
             "ibm852", _
             "iso-8859-2", _
             "x-mac-ce", _
             "windows-1250", _
             "EUC-CN", _
             "GB18030", _
             "gb2312", _
             "x-cp20936", _
             "hz-gb-2312", _
             "x-cp50227", _
             "x-mac-chinesesimp", _
             "big5", _
             "x-Chinese-CNS", _
             "x-Chinese-Eten", _
             "x-mac-chinesetrad", _
             "x-mac-croatian", _
             "cp866", _
             "iso-8859-5", _
             "koi8-r", _
             "koi8-u", _
             "x-mac-cyrillic", _
             "windows-1251", _
             "iso-8859-13", _
             "x-Europa", _
             "IBM863", _
             "x-IA5-German", _
             "ibm737", _
             "iso-8859-7", _
             "x-mac-greek", _
             "windows-1253", _
             "ibm869", _
             "DOS-862", _
             "iso-8859-8-i", _
             "iso-8859-8", _
             "x-mac-hebrew", _
             "windows-1255", _
             "IBM420", _
             "IBM880", _
             "cp1025", _
             "IBM277", _
             "IBM01142", _
             "IBM278", _
             "IBM01143", _
             "IBM297", _
             "IBM01147", _
             "IBM273", _
             "IBM01141", _
             "cp875", _
             "IBM423", _
             "IBM424", _
             "IBM871", _
             "IBM01149", _
             "IBM500", _
             "IBM01148", _
             "IBM280", _
             "IBM01144", _
             "IBM290", _
             "x-EBCDIC-KoreanExtended", _
             "IBM870", _
             "IBM284", _
             "IBM01145", _
             "IBM-Thai", _
             "IBM1026", _
             "IBM905", _
             "IBM285", _
             "IBM01146", _
             "IBM037", _
             "IBM01140", _
             "IBM01047", _
             "IBM00924", _
             "x-cp20003", _
             "ibm861", _
             "x-mac-icelandic", _
             "x-iscii-as", _
             "x-iscii-be", _
             "x-iscii-de", _
             "x-iscii-gu", _
             "x-iscii-ka", _
             "x-iscii-ma", _
             "x-iscii-or", _
             "x-iscii-pa", _
             "x-iscii-ta", _
             "x-iscii-te", _
             "x-cp20269", _
             "euc-jp", _
             "EUC-JP", _
             "iso-2022-jp", _
             "iso-2022-jp", _
             "csISO2022JP", _
             "x-mac-japanese", _
             "shift_jis", _
             "ks_c_5601-1987", _
             "euc-kr", _
             "iso-2022-kr", _
             "Johab", _
             "x-mac-korean", _
             "x-cp20949", _
             "iso-8859-3", _
             "iso-8859-15", _
             "IBM865", _
             "x-IA5-Norwegian", _
             "IBM855", _
             "IBM00858", _
             "IBM437", _
             "IBM860", _
             "x-mac-romanian", _
             "x-IA5-Swedish", _
             "x-cp20261", _
             "x-cp20001", _
             "x-cp20004", _
             "x-mac-thai", _
             "windows-874", _
             "ibm857", _
             "iso-8859-9", _
             "x-mac-turkish", _
             "windows-1254", _
             "x-mac-ukrainian", _
             "utf-16", _
             "unicodeFFFE", _
             "utf-32BE", _
             "utf-32", _
             "utf-7", _
             "utf-8", _
             "us-ascii", _
             "windows-1258", _
             "x-cp20005", _
             "ibm850", _
             "x-IA5", _
             "iso-8859-1", _
             "macintosh", _
             "Windows-1252"}

    ''' <summary>
    ''' Display labels for the same positions. "IBM Latin-1" appears twice, so these labels cannot
    ''' serve as unique keys either.
    ''' </summary>
    Private CodePage_DispName() As String = _
            {"System Default", _
             "Arabic (864)", _
             "Arabic (ASMO 708)", _
             "Arabic (DOS)", _
             "Arabic (ISO)", _
             "Arabic (Mac)", _
             "Arabic (Windows)", _
             "Baltic (DOS)", _
             "Baltic (ISO)", _
             "Baltic (Windows)", _
             "Central European (DOS)", _
             "Central European (ISO)", _
             "Central European (Mac)", _
             "Central European (Windows)", _
             "Chinese Simplified (EUC)", _
             "Chinese Simplified (GB18030)", _
             "Chinese Simplified (GB2312)", _
             "Chinese Simplified (GB2312-80)", _
             "Chinese Simplified (HZ)", _
             "Chinese Simplified (ISO-2022)", _
             "Chinese Simplified (Mac)", _
             "Chinese Traditional (Big5)", _
             "Chinese Traditional (CNS)", _
             "Chinese Traditional (Eten)", _
             "Chinese Traditional (Mac)", _
             "Croatian (Mac)", _
             "Cyrillic (DOS)", _
             "Cyrillic (ISO)", _
             "Cyrillic (KOI8-R)", _
             "Cyrillic (KOI8-U)", _
             "Cyrillic (Mac)", _
             "Cyrillic (Windows)", _
             "Estonian (ISO)", _
             "Europa", _
             "French Canadian (DOS)", _
             "German (IA5)", _
             "Greek (DOS)", _
             "Greek (ISO)", _
             "Greek (Mac)", _
             "Greek (Windows)", _
             "Greek, Modern (DOS)", _
             "Hebrew (DOS)", _
             "Hebrew (ISO-Logical)", _
             "Hebrew (ISO-Visual)", _
             "Hebrew (Mac)", _
             "Hebrew (Windows)", _
             "IBM EBCDIC (Arabic)", _
             "IBM EBCDIC (Cyrillic Russian)", _
             "IBM EBCDIC (Cyrillic Serbian-Bulgarian)", _
             "IBM EBCDIC (Denmark-Norway)", _
             "IBM EBCDIC (Denmark-Norway-Euro)", _
             "IBM EBCDIC (Finland-Sweden)", _
             "IBM EBCDIC (Finland-Sweden-Euro)", _
             "IBM EBCDIC (France)", _
             "IBM EBCDIC (France-Euro)", _
             "IBM EBCDIC (Germany)", _
             "IBM EBCDIC (Germany-Euro)", _
             "IBM EBCDIC (Greek Modern)", _
             "IBM EBCDIC (Greek)", _
             "IBM EBCDIC (Hebrew)", _
             "IBM EBCDIC (Icelandic)", _
             "IBM EBCDIC (Icelandic-Euro)", _
             "IBM EBCDIC (International)", _
             "IBM EBCDIC (International-Euro)", _
             "IBM EBCDIC (Italy)", _
             "IBM EBCDIC (Italy-Euro)", _
             "IBM EBCDIC (Japanese katakana)", _
             "IBM EBCDIC (Korean Extended)", _
             "IBM EBCDIC (Multilingual Latin-2)", _
             "IBM EBCDIC (Spain)", _
             "IBM EBCDIC (Spain-Euro)", _
             "IBM EBCDIC (Thai)", _
             "IBM EBCDIC (Turkish Latin-5)", _
             "IBM EBCDIC (Turkish)", _
             "IBM EBCDIC (UK)", _
             "IBM EBCDIC (UK-Euro)", _
             "IBM EBCDIC (US-Canada)", _
             "IBM EBCDIC (US-Canada-Euro)", _
             "IBM Latin-1", _
             "IBM Latin-1", _
             "IBM5550 Taiwan", _
             "Icelandic (DOS)", _
             "Icelandic (Mac)", _
             "ISCII Assamese", _
             "ISCII Bengali", _
             "ISCII Devanagari", _
             "ISCII Gujarati", _
             "ISCII Kannada", _
             "ISCII Malayalam", _
             "ISCII Oriya", _
             "ISCII Punjabi", _
             "ISCII Tamil", _
             "ISCII Telugu", _
             "ISO-6937", _
             "Japanese (EUC)", _
             "Japanese (JIS 0208-1990 and 0212-1990)", _
             "Japanese (JIS)", _
             "Japanese (JIS-Allow 1 byte Kana - SO/SI)", _
             "Japanese (JIS-Allow 1 byte Kana)", _
             "Japanese (Mac)", _
             "Japanese (Shift-JIS)", _
             "Korean", _
             "Korean (EUC)", _
             "Korean (ISO)", _
             "Korean (Johab)", _
             "Korean (Mac)", _
             "Korean Wansung", _
             "Latin 3 (ISO)", _
             "Latin 9 (ISO)", _
             "Nordic (DOS)", _
             "Norwegian (IA5)", _
             "OEM Cyrillic", _
             "OEM Multilingual Latin I", _
             "OEM United States", _
             "Portuguese (DOS)", _
             "Romanian (Mac)", _
             "Swedish (IA5)", _
             "T.61", _
             "TCA Taiwan", _
             "TeleText Taiwan", _
             "Thai (Mac)", _
             "Thai (Windows)", _
             "Turkish (DOS)", _
             "Turkish (ISO)", _
             "Turkish (Mac)", _
             "Turkish (Windows)", _
             "Ukrainian (Mac)", _
             "Unicode", _
             "Unicode (Big endian)", _
             "Unicode (UTF-32 Big endian)", _
             "Unicode (UTF-32)", _
             "Unicode (UTF-7)", _
             "Unicode (UTF-8)", _
             "US-ASCII", _
             "Vietnamese (Windows)", _
             "Wang Taiwan", _
             "Western European (DOS)", _
             "Western European (IA5)", _
             "Western European (ISO)", _
             "Western European (Mac)", _
             "Western European (Windows)"}
    ''' <summary>
    ''' Visits only the form's direct children. Text boxes inside a GroupBox, Panel or TabPage keep
    ''' their text. RecorrerControles with ValidarText False is the variant that reaches nested
    ''' containers.
    ''' </summary>
    Public Sub Limpiar_Cajas(ByVal f As Form)
        For Each CualquierControl As Control In f.Controls
            If TypeOf CualquierControl Is TextBox Then
                CualquierControl.Text = ""
            End If
        Next
    End Sub

    ' Abre el splash y espera a que se cierre
    Public Sub invocarSplashEspera()
        ' Runs on bgwEspera's worker thread, where FormPrincipal would be a second main window
        ' built for that thread (default instances are per thread); the worker's flag is
        ' FormPrincipal's own finProceso, which DoWork clears when it ends.
        ' DoEvents lets the splash paint before the caller's blocking work begins.
        SplashScreen1.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Disposes every control of the container and the font each one was given. A font a control
    ''' only inherits from the container is left alone.
    ''' </summary>
    Public Sub LiberarControles(ByVal contenedor As Control)
        ' Walks from the last index down because disposing a control removes it from
        ' contenedor.Controls. A forward loop would skip every other child as the indices shift.
        For i As Integer = contenedor.Controls.Count - 1 To 0 Step -1
            Dim ctl As Control = contenedor.Controls(i)
            Dim fuente As Font = ctl.Font
            ctl.Dispose()
            If fuente IsNot contenedor.Font Then fuente.Dispose()
        Next
    End Sub

    ' Quita el splash inmediatamente
    Public Sub quitarSplashEspera()
        ' Set to True before the worker and the splash are disposed; bgwEspera's DoWork sets it
        ' back to False when it ends.
        FormPrincipal.finProceso = True
        FormPrincipal.bgwEspera.Dispose()
        ' Disposing the form also closes it and releases its window handle.
        SplashScreen1.Dispose()
        SplashScreen1.Close()

    End Sub
    ''' <summary>
    ''' Looks only at the form's direct children. It shows the message once, for the first empty
    ''' text box in Controls order, skipping the box named txtBuscar. The caller receives no value
    ''' back.
    ''' </summary>
    Public Sub VerificarTextbox(ByVal f As Form)
        For Each CualquierControl As Control In f.Controls
            If TypeOf CualquierControl Is TextBox Then
                If CualquierControl.Text = "" And CualquierControl.Name <> "txtBuscar" Then
                    MsgBox("Favor de escribir todos los datos...", 0, "LanneNex")
                    Exit Sub
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Colors are set only when the grid already has rows, so on an empty grid the styles stay as
    ''' they were. Call it after loading data. GridRojo calls it before marking rows.
    ''' </summary>
    Public Sub AlternarColoresGrid(ByVal DataGrid As DataGridView)
        With DataGrid
            If .RowCount > 0 Then
                .RowsDefaultCellStyle.BackColor = Color.LightBlue
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGoldenrodYellow
            End If
        End With
    End Sub
    ''' <summary>
    ''' Returns 1 if any direct text box of the group box is empty (txtID excepted), else 0. Unlike
    ''' VerificarTextbox it keeps going after the first empty box and shows one message per empty
    ''' box.
    ''' </summary>
    Public Function ValidarEntradas(ByVal GroupBox As GroupBox) As Integer
        Dim Mensaje As String = ""
        Dim resetValidacion As Integer = 0
        For Each ctrl As Control In GroupBox.Controls
            If TypeOf ctrl Is TextBox And ctrl.Text = "" And ctrl.Name <> "txtID" Then
                ' Tag holds the label shown to the user. A Tag of Nothing concatenates as an empty
                ' string, giving ''.
                Mensaje = "Este campo es requerido: '" & ctrl.Tag & "'"
                MsgBox(Mensaje)
                resetValidacion = 1
            End If
        Next
        Return resetValidacion
    End Function
    ''' <summary>
    ''' Returns True when the address fails the pattern, after showing a message, and False when it
    ''' passes.
    ''' </summary>
    Public Function VerificarCorreo(Correo As String) As Boolean
        Dim r As New Regex("[0-9a-zA-Z]([-.\w]*[0-9a-zA-Z_+])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9}$", RegexOptions.IgnoreCase)
        Dim m As Match = r.Match(Correo)
        ' When nothing matches, Match returns an unsuccessful Match with no captures, so a count
        ' of 0 is the failure test.
        If m.Captures.Count = 0 Then
            MessageBox.Show("El correo electronico no es correcto.")
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Call from a KeyPress handler. Enter (char 13) is marked handled so the control does not
    ''' process it, and a Tab keystroke is sent instead, which moves focus to the next control in
    ''' tab order.
    ''' </summary>
    Public Sub TAB(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then e.Handled = True : SendKeys.Send("{TAB}")
    End Sub
    Public Sub SoloNumeros(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' InStr returns 0 when the key is not in the allowed string: digits, the dot, Backspace
        ' and Enter. The Binary compare needs an exact character match. Any other key is replaced
        ' with Chr(0), which the text box does not insert. Several dots can still get through
        ' unless SoloUnPunto runs as well.
        If InStr(1, "0123456789." & ControlChars.Back & ControlChars.Cr, e.KeyChar, CompareMethod.Binary) = 0 Then e.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' Texto is the box's text before the key lands. If it already holds a '.', another '.' (char
    ''' 46) is blanked.
    ''' </summary>
    Public Sub SoloUnPunto(ByVal Texto As String, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Texto.Contains(".") And e.KeyChar = Convert.ToChar(46) Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    ''' <summary>
    ''' Blanks every '.' keystroke. Combined with SoloNumeros, only digits, Backspace and Enter
    ''' remain.
    ''' </summary>
    Public Sub SinPunto(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Convert.ToChar(46) Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    ''' <summary>
    ''' Starts a new Excel instance and writes the grid into a new sheet, with headers in row 1 and
    ''' data from row 2. It saves to path, then either shows Excel or quits it, releasing the COM
    ''' objects through NAR in both branches. It also drives the progress bar and percentage label.
    ''' If any step throws, it shows an error and returns False.
    ''' </summary>
    Public Function GridAExcel(ElGrid As DataGridView, Progrees As ProgressBar, path As String, LabelPorcentaje As Label, Optional mostrarColumna As Boolean = True, Optional migrarColores As Boolean = False) As Boolean
        Dim exApp As New Microsoft.Office.Interop.Excel.Application

        Try
            With exApp

                Dim exLibro As Microsoft.Office.Interop.Excel.Workbook
                Dim exHoja As Microsoft.Office.Interop.Excel.Worksheet
                exLibro = exApp.Workbooks.Add
                ' Worksheets.Add inserts a new sheet before the active one, so the saved workbook
                ' holds this sheet plus whatever sheets Workbooks.Add created. The data goes only
                ' into the new one.
                exHoja = exLibro.Worksheets.Add()

                Dim counPointer As Double
                Dim Porcentaje As Double

                LabelPorcentaje.Visible = True
                Dim TCol As Integer
                Dim i As Integer
                Dim j As Integer
                TCol = ElGrid.ColumnCount
                Dim TRow As Integer
                TRow = ElGrid.RowCount
                counPointer = 0
                ' This is the percentage each row adds to the label. With 40 rows it is 2.5, so
                ' after the last row the label reads 100 %. With 0 rows the Double division gives
                ' Infinity rather than throwing, the row loop does not run, and the label keeps
                ' its old text.
                Porcentaje = 100 / ElGrid.RowCount

                ' Maximum equals the row count, so the += 1 per row below ends exactly at Maximum.
                ' A Value above Maximum would throw.
                Progrees.Maximum = ElGrid.RowCount
                Progrees.Value = 0
                If mostrarColumna = True Then

                    For i = 1 To TCol
                        ' Excel cells are 1-based and Columns is 0-based, hence i - 1. A hidden
                        ' column gets no header but keeps its position, and the data loop skips it
                        ' the same way, so the sheet has an empty column where it was.
                        If ElGrid.Columns(i - 1).Visible Then
                            exHoja.Cells(1, i) = ElGrid.Columns(i - 1).Name.ToString
                        End If
                    Next
                End If
                For J = 0 To TRow - 1
                    For I = 0 To TCol - 1
                        If ElGrid.Columns(I).Visible Then
                            ' A Nothing value is assigned as is, so the cell stays empty. Any
                            ' other value is written as its ToString text, after formatoCeldas has
                            ' chosen a number format from that text.
                            If ElGrid.Rows(J).Cells(I).Value Is Nothing Then
                                exHoja.Cells(J + 2, I + 1) = ElGrid.Rows(J).Cells(I).Value
                            Else
                                formatoCeldas(ElGrid.Rows(J).Cells(I).Value.ToString, J + 2, I + 1, exHoja)
                                exHoja.Cells(J + 2, I + 1) = ElGrid.Rows(J).Cells(I).Value.ToString
                            End If

                            If migrarColores = True Then
                                ' Color.Empty has ARGB 0, so a cell whose own Style has no
                                ' BackColor is skipped. Colors that come only from row,
                                ' alternating or grid default styles are not copied.
                                If ElGrid.Rows(J).Cells(I).Style.BackColor.ToArgb <> 0 Then
                                    ' Excel expects an OLE color, which ColorTranslator.ToOle
                                    ' produces from the .NET Color.
                                    exHoja.Cells(J + 2, I + 1).interior.color = ColorTranslator.ToOle(ElGrid.Rows(J).Cells(I).Style.BackColor)
                                End If
                            End If

                        End If
                    Next
                    Progrees.Value += 1
                    counPointer += Porcentaje
                    LabelPorcentaje.Text = CStr(Math.Round(counPointer, 2)) & " %"
                Next
                exHoja.Rows.Item(1).Font.Bold = 1
                exHoja.Rows.Item(1).HorizontalAlignment = 3
                exHoja.Columns.AutoFit()
                ' The file is saved before the question is asked, so it exists whichever answer is
                ' chosen.
                exLibro.SaveAs(path)
                ' On Yes, Excel is made visible and only the .NET references are released, so the
                ' open workbook stays with the user. On No, the workbook reference is released,
                ' Excel is quit, and then the application reference is released.
                If ShowMessage.ShowMsg("LA EXPORTACIÓN A EXCEL SE HA CONCRETADO CORRECTAMENTE", "¿DESEA VISUALIZAR EL ARCHIVO GENERADO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    .Application.Visible = True
                    NAR(exLibro)
                    NAR(exApp)
                Else
                    NAR(exLibro)
                    exApp.Quit()
                    NAR(exApp)
                End If
                Progrees.Visible = False
                LabelPorcentaje.Visible = False
            End With
        Catch ex As Exception
            ShowMessage.ShowMsg("ERROR AL EXPORTAR A EXCEL", ShowMsgImage.Critical)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Chooses a number format from the cell's text. A '$' gives currency with negatives in red; a
    ''' '%' gives a percentage. Text with both ends up as a percentage because that format is
    ''' applied second. Returns False only if the COM call throws.
    ''' </summary>
    Public Function formatoCeldas(ByVal cadena As String, ByVal fila As Integer, ByVal columna As Integer, ByVal exHoja As Microsoft.Office.Interop.Excel.Worksheet) As Boolean
        Try
            If cadena.Contains("$") Then
                exHoja.Cells.Item(fila, columna).NumberFormat = "$#,##0.00;[Red]$-#,##0.00"
            End If
            If cadena.Contains("%") Then
                exHoja.Cells.Item(fila, columna).NumberFormat = "#,##0.00%;[Red]-#,##0.00%"
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Walks a Form, GroupBox, Panel, TabControl or TabPage, and every container of those kinds
    ''' nested inside. With ValidarText True it stops at the first text box that is empty after
    ''' Trim: it shows the box's Tag, focuses the box and sets validar to True. With ValidarText
    ''' False it clears every text box. In both modes, text boxes whose AccessibleName is "1" are
    ''' left alone.
    ''' </summary>
    Public Sub RecorrerControles(Contenedor As Object, ValidarText As Boolean)
        If TypeOf (Contenedor) Is Form Then
            For Each Control As Object In DirectCast(Contenedor, Form).Controls
                ' Once validar is True, this loop ends at its next pass. This method never sets it
                ' back to False, so a caller has to clear it before starting a new check.
                If validar = True Then
                    Exit For
                End If
                If TypeOf (Control) Is TextBox Then
                    If ValidarText = True Then
                        If Trim(Control.Text) = "" And Control.AccessibleName <> "1" Then
                            MsgBox("Este campo es requerido: '" & Control.Tag & "'")
                            DirectCast(Control, TextBox).Focus()
                            validar = True
                            ' Exit Sub leaves only the current call. When this call was reached by
                            ' recursion, the caller's loop carries on, and in the Form branch the
                            ' validar test then ends it.
                            Exit Sub
                        End If
                    Else
                        If Control.AccessibleName <> "1" Then
                            DirectCast(Control, TextBox).Text = ""
                        End If
                    End If
                ElseIf TypeOf (Control) Is GroupBox Then
                    ' Nested containers recurse with the same mode. That way, text boxes in a
                    ' group box on a tab page inside a panel are still reached.
                    RecorrerControles(Control, ValidarText)
                ElseIf TypeOf (Control) Is Panel Then
                    RecorrerControles(Control, ValidarText)
                ElseIf TypeOf (Control) Is TabControl Then
                    RecorrerControles(Control, ValidarText)
                End If
            Next
        ElseIf TypeOf (Contenedor) Is GroupBox Then
            For Each Control As Object In DirectCast(Contenedor, GroupBox).Controls
                If TypeOf (Control) Is TextBox Then
                    If ValidarText = True Then
                        If Trim(Control.Text) = "" And Control.AccessibleName <> "1" Then
                            MsgBox("Este campo es requerido: '" & Control.Tag & "'")
                            DirectCast(Control, TextBox).Focus()
                            validar = True
                            Exit Sub
                        End If
                    Else
                        Dim ejemplo As String = DirectCast(Control, TextBox).Name
                        If Control.AccessibleName <> "1" Then
                            DirectCast(Control, TextBox).Text = ""
                        End If
                    End If
                ElseIf TypeOf (Control) Is GroupBox Then
                    RecorrerControles(Control, ValidarText)
                ElseIf TypeOf (Control) Is Panel Then
                    RecorrerControles(Control, ValidarText)
                ElseIf TypeOf (Control) Is TabControl Then
                    RecorrerControles(Control, ValidarText)
                End If
            Next
        ElseIf TypeOf (Contenedor) Is Panel Then
            For Each Control As Object In DirectCast(Contenedor, Panel).Controls
                If TypeOf (Control) Is TextBox Then
                    If ValidarText = True Then
                        If Trim(Control.Text) = "" And Control.AccessibleName <> "1" Then
                            MsgBox("Este campo es requerido: '" & Control.Tag & "'")
                            DirectCast(Control, TextBox).Focus()
                            validar = True
                            Exit Sub
                        End If
                    Else
                        If Control.AccessibleName <> "1" Then
                            DirectCast(Control, TextBox).Text = ""
                        End If
                    End If
                ElseIf TypeOf (Control) Is GroupBox Then
                    RecorrerControles(Control, ValidarText)
                ElseIf TypeOf (Control) Is Panel Then
                    RecorrerControles(Control, ValidarText)
                ElseIf TypeOf (Control) Is TabControl Then
                    RecorrerControles(Control, ValidarText)
                End If
            Next
        ElseIf TypeOf (Contenedor) Is TabControl Then
            ' A TabControl's pages are reached through TabPages, not Controls. Each page then goes
            ' through the TabPage branch below.
            For Each Control As Object In DirectCast(Contenedor, TabControl).TabPages
                If TypeOf (Control) Is TabPage Then
                    RecorrerControles(Control, ValidarText)
                End If
            Next
        ElseIf TypeOf (Contenedor) Is TabPage Then
            For Each Control As Object In DirectCast(Contenedor, TabPage).Controls
                If TypeOf (Control) Is TextBox Then
                    If ValidarText = True Then
                        If Trim(Control.Text) = "" And Control.AccessibleName <> "1" Then
                            MsgBox("Este campo es requerido: '" & Control.Tag & "'")
                            DirectCast(Control, TextBox).Focus()
                            validar = True
                            Exit Sub
                        End If
                    Else
                        If Control.AccessibleName <> "1" Then
                            DirectCast(Control, TextBox).Text = ""
                        End If
                    End If
                ElseIf TypeOf (Control) Is GroupBox Then
                    RecorrerControles(Control, ValidarText)
                ElseIf TypeOf (Control) Is Panel Then
                    RecorrerControles(Control, ValidarText)
                ElseIf TypeOf (Control) Is TabControl Then
                    RecorrerControles(Control, ValidarText)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Unlike AlternarColoresGrid, it sets colors even on an empty grid. It uses DefaultCellStyle,
    ''' which row and alternating-row styles override.
    ''' </summary>
    Public Sub CambiarColorGrid(ByVal GRID As DataGridView)
        With GRID
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGreen
            .DefaultCellStyle.BackColor = Color.LightBlue
        End With
    End Sub
    ''' <summary>
    ''' Returns 1 when CheckedIndices holds at least one entry; the loop only sets the flag.
    ''' Otherwise it shows Mensaje and returns 0.
    ''' </summary>
    Public Function validarchecklistbox(ByVal Control As CheckedListBox, ByVal Mensaje As String) As Integer
        Dim validado As Integer = 0
        Try
            For Each var As Object In Control.CheckedIndices
                validado = 1
            Next
            If validado = 0 Then
                MsgBox(Mensaje)
            End If
            Return validado
        Catch ex As Exception
            MsgBox("Error en elegir Items de Lista")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns 1 for the first row whose cell in Columna converts to True, else 0. CInt of Nothing
    ''' gives 0, which reads as unchecked. A DBNull cell makes CInt throw, and this method catches
    ''' nothing.
    ''' </summary>
    Public Function validarDataGridCheck(ByVal DataGrid As DataGridView, ByVal Columna As Integer) As Integer
        For Each row As DataGridViewRow In DataGrid.Rows
            Dim var As Boolean
            var = CInt(row.Cells(Columna).Value)
            If var = True Then
                Return 1
            End If
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Unchecks each item by index. Setting SelectedIndex along the way moves the selection, so it
    ''' ends on the last item. An empty list runs zero passes and is left as it was.
    ''' </summary>
    Public Sub limpiarchecklistbox(ByVal Control As CheckedListBox)
        For I As Integer = 1 To Control.Items.Count
            Control.SelectedIndex = I - 1
            Control.SetItemChecked(I - 1, False)
        Next I
    End Sub
    ''' <summary>
    ''' Paints white-on-red every row whose cell in Columna equals "0", and returns True if at least
    ''' one row was painted. Rows painted by an earlier call keep their row style, since nothing
    ''' here resets it. An exception shows its message and returns False.
    ''' </summary>
    Public Function GridRojo(ByVal GRID As DataGridView, ByVal Columna As String) As Boolean
        Dim exist As Boolean
        Try
            AlternarColoresGrid(GRID)

            For q = 0 To GRID.RowCount
                For Each row As DataGridViewRow In GRID.Rows
                    If Not row.Cells(Columna).Value Is DBNull.Value And Not row.Cells(Columna).Value Is Nothing Then
                        ' The Object cell is compared with the string late-bound. A numeric 0 also
                        ' matches because the string is converted for a numeric comparison, and a
                        ' text cell is compared as text.
                        If row.Cells(Columna).Value = "0" Then
                            row.DefaultCellStyle.BackColor = Color.Red
                            row.DefaultCellStyle.ForeColor = Color.White
                            exist = True
                        Else

                        End If
                    End If
                Next
            Next

            Return exist
        Catch ex As Exception
            MsgBox(ex.Message, 0, "Puro Pollo")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Enables or disables the menu item named "T" &amp; Forma at any depth. For Forma "Clientes"
    ''' the name sought is "TClientes". Entrar = 1 enables it and any other value disables it. Every
    ''' top-level item must be a ToolStripMenuItem, or the For Each cast throws.
    ''' </summary>
    Public Sub cambiarPermisos(Menu As MenuStrip, Forma As String, Activa As Boolean, Entrar As Integer)
        For Each var As ToolStripMenuItem In Menu.Items
            If var.Name = "T" & Forma Then
                If Entrar = 1 Then
                    var.Enabled = True
                Else
                    var.Enabled = False
                End If
            End If
            If var.DropDownItems.Count > 0 Then
                ' Submenus are searched only below top-level items that have children, and the
                ' recursion below goes as deep as the menu does.
                CambiarOpcionesMenu(var.DropDownItems, "T" & Forma, Activa, Entrar)
            End If
        Next
    End Sub
    Private Sub CambiarOpcionesMenu(ByVal colOpcionesMenu As ToolStripItemCollection, ByVal nombre As String, Activa As Boolean, Entrar As Integer)
        For Each item As ToolStripItem In colOpcionesMenu
            ' GetType Is compares exact types. Separators, other item types and subclasses of
            ' ToolStripMenuItem are skipped, together with their children.
            If item.GetType Is GetType(ToolStripMenuItem) Then
                If item.Name = nombre Then
                    If Entrar = 1 Then
                        CType(item, ToolStripMenuItem).Enabled = True
                    Else
                        CType(item, ToolStripMenuItem).Enabled = False
                    End If
                End If
                If CType(item, ToolStripMenuItem).DropDownItems.Count > 0 Then
                    CambiarOpcionesMenu(CType(item, ToolStripMenuItem).DropDownItems, nombre, Activa, Entrar)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Selects the first visible row whose text equals TextoABuscar exactly and returns True. It
    ''' looks in any cell when Columna is empty, or in the named column otherwise. The current cell
    ''' is not moved. An empty search or an empty grid returns False without clearing the selection.
    ''' </summary>
    Public Function BuscarTextoGrid(ByVal TextoABuscar As String, ByVal Columna As String, ByRef grid As DataGridView) As Boolean
        Dim encontrado As Boolean = False

        If TextoABuscar = String.Empty Then
            Return False
        End If

        If grid.RowCount = 0 Then
            Return False
        End If

        grid.ClearSelection()
        If Columna = String.Empty Then
            For Each row As DataGridViewRow In grid.Rows
                If row.Visible = True Then
                    For Each celda As DataGridViewCell In row.Cells
                        ' A cell whose Value is Nothing throws a NullReferenceException at
                        ' ToString and ends the search.
                        If celda.Value.ToString = TextoABuscar Then
                            row.Selected = True
                            Return True
                        End If
                    Next
                End If

            Next
        Else
            For Each row As DataGridViewRow In grid.Rows
                ' The new-row placeholder is always last in Rows, so reaching it means every data
                ' row has been checked and False is returned.
                If row.IsNewRow Then Return False
                If row.Visible = True Then
                    If row.Cells(Columna).Value.ToString = TextoABuscar Then
                        row.Selected = True
                        Return True
                    End If
                End If
            Next
        End If


        Return encontrado
    End Function
    ''' <summary>
    ''' Asks for a file name, refuses paths longer than 218 characters, then exports through
    ''' GridAExcel, which reports its own errors. Here migrarColores defaults to True, while
    ''' GridAExcel's own default is False.
    ''' </summary>
    Public Sub GuardarExcel(progress As ProgressBar, grid As DataGridView, label As Label, Optional nombre As String = "", Optional mostrarColumna As Boolean = True, Optional migrarColores As Boolean = True)
        Dim GuardarArchivo As New SaveFileDialog

        GuardarArchivo.FileName = nombre
        GuardarArchivo.Filter = "Archivo Excel | *.xlsx"

        If GuardarArchivo.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If GuardarArchivo.FileName.Length > 218 Then
                ShowMessage.ShowMsg("LA RUTA DE ACCESO ES DEMASIADO LARGA, LIMITE MAXIMO DE CARACTERES :218")
                Exit Sub
            End If
            progress.Visible = True
            GridAExcel(grid, progress, GuardarArchivo.FileName, label, mostrarColumna, migrarColores)
        End If
        ' GC.Collect runs on every path, including Cancel. It reclaims the wrappers for sheets and
        ' cells that NAR did not release.
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Adds one sheet, named nombre when given, to a workbook built with crearAppExcel,
    ''' crearLibrosExcel and crearLibroExcel. It fills the sheet like GridAExcel, except that hidden
    ''' rows are skipped and cell colors are always copied. It neither saves nor releases anything;
    ''' GuardarLibroExcel does that once all sheets are added.
    ''' </summary>
    Public Function GridAExcelPestaña(ElGrid As DataGridView, Progrees As ProgressBar, LabelPorcentaje As Label, ByVal exApp As Excel.Application, ByRef exLibros As Excel.Workbooks, ByVal exlibro As Excel.Workbook, Optional ByVal nombre As String = "", Optional mostrarColumna As Boolean = True) As Boolean
        Dim exHoja As Excel.Worksheet
        Dim CountRows As Integer = 0
        Try
            With exApp


                exHoja = exlibro.Worksheets.Add()

                If nombre <> "" Then
                    exHoja.Name = nombre
                End If

                Dim counPointer As Double
                Dim Porcentaje As Double

                LabelPorcentaje.Visible = True
                Dim TCol As Integer
                Dim i As Integer
                Dim j As Integer
                TCol = ElGrid.ColumnCount
                Dim TRow As Integer
                TRow = ElGrid.RowCount
                counPointer = 0
                Porcentaje = 100 / ElGrid.RowCount

                Progrees.Maximum = ElGrid.RowCount
                Progrees.Value = 0
                If mostrarColumna = True Then

                    For i = 1 To TCol
                        If ElGrid.Columns(i - 1).Visible Then
                            exHoja.Cells(1, i) = ElGrid.Columns(i - 1).Name.ToString
                        End If
                    Next
                End If
                For J = 0 To TRow - 1
                    ' Hidden rows are skipped, but J + 2 still counts them, so each one leaves an
                    ' empty sheet row in its place. Progress moves only for visible rows: with 10
                    ' rows and 2 hidden, the label ends at 80 % and the bar at 8 of 10.
                    If ElGrid.Rows(J).Visible = True Then
                        For I = 0 To TCol - 1
                            ' With mostrarColumna False, hidden columns are written too, because
                            ' the visibility test sits only inside the True branch.
                            If mostrarColumna = True Then
                                If ElGrid.Columns(I).Visible Then
                                    If ElGrid.Rows(J).Cells(I).Value Is Nothing Then
                                        exHoja.Cells(J + 2, I + 1) = ElGrid.Rows(J).Cells(I).Value
                                    Else
                                        formatoCeldas(ElGrid.Rows(J).Cells(I).Value.ToString, J + 2, I + 1, exHoja)
                                        exHoja.Cells(J + 2, I + 1) = ElGrid.Rows(J).Cells(I).Value.ToString
                                    End If
                                    If ElGrid.Rows(J).Cells(I).Style.BackColor.ToArgb <> 0 Then
                                        exHoja.Cells(J + 2, I + 1).interior.color = ColorTranslator.ToOle(ElGrid.Rows(J).Cells(I).Style.BackColor)
                                    End If
                                End If
                            Else

                                If ElGrid.Rows(J).Cells(I).Value Is Nothing Then
                                    exHoja.Cells(J + 2, I + 1) = ElGrid.Rows(J).Cells(I).Value
                                Else
                                    formatoCeldas(ElGrid.Rows(J).Cells(I).Value.ToString, J + 2, I + 1, exHoja)
                                    exHoja.Cells(J + 2, I + 1) = ElGrid.Rows(J).Cells(I).Value.ToString
                                End If
                                If ElGrid.Rows(J).Cells(I).Style.BackColor.ToArgb <> 0 Then
                                    exHoja.Cells(J + 2, I + 1).interior.color = ColorTranslator.ToOle(ElGrid.Rows(J).Cells(I).Style.BackColor)
                                End If

                            End If

                        Next
                        Progrees.Value += 1
                        counPointer += Porcentaje
                        LabelPorcentaje.Text = CStr(Math.Round(counPointer, 2)) & " %"
                    End If
                    CountRows = J + 2
                Next

                exHoja.Rows.Item(1).Font.Bold = 1
                exHoja.Rows.Item(1).HorizontalAlignment = 3
                exHoja.Columns.AutoFit()

            End With
        Catch ex As Exception
            MsgBox("Error al exportar a Excel...GridAExcel()", MsgBoxStyle.OkOnly, "LanneNex")
            Return False
        End Try
        Return True

    End Function
    ''' <summary>
    ''' Saves a workbook built through the crear methods and GridAExcelPestaña. It then either shows
    ''' Excel or quits it, releasing workbook, Workbooks collection and application with NAR in that
    ''' order. On Cancel nothing is saved or released, and the caller still holds the Excel objects.
    ''' Errors show a message and return False.
    ''' </summary>
    Public Function GuardarLibroExcel(nombreExcel As String, ByVal exApp As Excel.Application, ByRef exLibros As Excel.Workbooks, ByVal exLibro As Excel.Workbook) As Boolean
        Dim GuardarArchivo As New SaveFileDialog
        Try

            GuardarArchivo.FileName = nombreExcel
            GuardarArchivo.Filter = "Archivo Excel | *.xlsx"
            If GuardarArchivo.ShowDialog() = Windows.Forms.DialogResult.OK Then
                exLibro.SaveAs(GuardarArchivo.FileName)
                If ShowMessage.ShowMsg("LA EXPORTACIÓN A EXCEL SE HA CONCRETADO CORRECTAMENTE", "¿DESEA VISUALIZAR EL ARCHIVO GENERADO?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    exApp.Application.Visible = True
                    NAR(exLibro)
                    NAR(exLibros)
                    NAR(exApp)
                Else
                    NAR(exLibro)
                    NAR(exLibros)
                    exApp.Quit()
                    NAR(exApp)
                End If
            End If
            GC.Collect()
            Return True
        Catch ex As Exception
            GC.Collect()
            MsgBox("Error al exportar a Excel...GridAExcel()", MsgBoxStyle.OkOnly, "LanneNex")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Each call starts a new Excel application. The return type is Object, so callers convert it
    ''' back to Excel.Application before passing it to the methods here.
    ''' </summary>
    Public Function crearAppExcel() As Object
        Dim exApp As New Microsoft.Office.Interop.Excel.Application
        Return exApp
    End Function
    ''' <summary>
    ''' Returns the application's Workbooks collection. GuardarLibroExcel later releases this same
    ''' object through NAR.
    ''' </summary>
    Public Function crearLibrosExcel(ByRef exApp As Excel.Application) As Object
        Dim exLibros As Excel.Workbooks
        exLibros = exApp.Workbooks
        Return exLibros
    End Function
    ''' <summary>
    ''' Workbooks.Add creates a new blank workbook in that application and returns it.
    ''' </summary>
    Public Function crearLibroExcel(ByRef exLibros As Excel.Workbooks) As Object
        Dim exLibro As Excel.Workbook
        exLibro = exLibros.Add
        Return exLibro
    End Function
    ''' <summary>
    ''' Calls ReleaseComObject until the wrapper's count reaches zero, so one call drops every .NET
    ''' reference held through this wrapper. Any later use of the object from .NET throws. Errors,
    ''' such as passing something that is not a COM object, are swallowed.
    ''' </summary>
    Public Sub NAR(o As Object)
        Try
            While (System.Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0)
            End While
        Catch
        Finally
            o = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' FindString matches the start of an item's text, ignoring case, and returns -1 when nothing
    ''' matches. Setting SelectedIndex to -1 clears the selection.
    ''' </summary>
    Public Sub BuscaTextoCombo(Combo As ComboBox, Criterio As String)
        Dim Index As Integer = Combo.FindString(Criterio)
        Combo.SelectedIndex = Index
    End Sub

    '''''' NOMBRE: MENSAJE()
    '''''' DEFINICIÓN: Imprime un mensaje al usuario
    '''''' PARAMETROS: MSG: Cadena con el mensaje a enviar al usuario; TipoMensaje: 1-Mensaje, 2-Mensaje de Advertencia, 3-Mensaje de Alerta
    '''''' LLAMADO POR: Todas
    Public Sub Mensaje(ByVal MSG As String, Optional ByVal TipoMensaje As Integer = 1)
        ' A TipoMensaje other than 1, 2 or 3 shows nothing, since there is no Case Else.
        Select Case TipoMensaje
            Case 1
                MsgBox(MSG, MsgBoxStyle.OkOnly, "Puro Pollo")

            Case 2
                MsgBox(MSG, MsgBoxStyle.Information, "Puro Pollo")

            Case 3
                MsgBox(MSG, MsgBoxStyle.Exclamation, "Puro Pollo")
        End Select
    End Sub
    Public Function MensajeRespuesta(ByVal MSG As String) As MsgBoxResult
        Dim resultado As MsgBoxResult
        ' Shows the exclamation icon with OK and Cancel, and Cancel is the default button, so
        ' pressing Enter answers Cancel.
        resultado = MsgBox(MSG, vbExclamation + vbOKCancel + vbDefaultButton2, "Puro Pollo")
        Return resultado
    End Function
    ''' <summary>
    ''' Parses with the current culture, so day and month order follow the machine's regional
    ''' settings. Text that does not parse throws FormatException. The result has the yyyy-MM-dd
    ''' shape that MySQL takes for DATE values.
    ''' </summary>
    Public Function ConvertirFechaaMysql(ByVal Fechatmp As String) As String
        Dim fe As Date
        Dim cadena As String
        fe = Convert.ToDateTime(Fechatmp)
        cadena = String.Format("{0:yyyy-MM-dd}", fe)
        Return cadena
    End Function
    ''' <summary>
    ''' Same parsing rules as ConvertirFechaaMysql. The result uses the 24-hour clock (HH), the
    ''' shape MySQL takes for DATETIME values.
    ''' </summary>
    Public Function ConvertirFechaHoraaMysql(ByVal Fechatmp As String) As String
        Dim fe As Date
        Dim cadena As String
        fe = Convert.ToDateTime(Fechatmp)
        cadena = String.Format("{0:yyyy-MM-dd HH:mm:ss}", fe)
        Return cadena
    End Function
    ''' <summary>
    ''' Keeps only the time of day, on the 24-hour clock. Text with only a time parses against the
    ''' current date, which is then dropped.
    ''' </summary>
    Public Function ConvertirHoraaMysql(ByVal Fechatmp As String) As String
        Dim fe As Date
        Dim cadena As String
        fe = Convert.ToDateTime(Fechatmp)
        cadena = String.Format("{0:HH:mm:ss}", fe)
        Return cadena
    End Function
    ''' <summary>
    ''' Re-encodes any image as JPEG.
    ''' </summary>
    Public Function Imagen_Bytes(ByVal Imagen As Image) As Byte()
        If Imagen IsNot Nothing Then
            Dim Mstream As New System.IO.MemoryStream
            ' JPEG is lossy and has no alpha channel, so a round trip through Bytes_Imagen loses
            ' transparency and does not give back identical pixels.
            Imagen.Save(Mstream, System.Drawing.Imaging.ImageFormat.Jpeg)
            Return Mstream.ToArray()
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Any decoding failure returns Nothing, the same as a Nothing input, so the caller cannot tell
    ''' a missing image from bad bytes. The stream is left open because Image.FromStream needs it
    ''' for the image's lifetime.
    ''' </summary>
    Public Function Bytes_Imagen(ByVal Imagen As Byte()) As Image
        Try
            If Imagen IsNot Nothing Then
                Dim Mstream As New System.IO.MemoryStream(Imagen)
                Return System.Drawing.Image.FromStream(Mstream)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Bitmap.FromFile keeps the file locked until the image is disposed. A cancelled dialog leaves
    ''' the picture unchanged. A file that is not an image throws out of this method.
    ''' </summary>
    Public Sub abrir_imagen(Picture As PictureBox)
        Dim archivo As OpenFileDialog = New OpenFileDialog()

        With archivo
            .InitialDirectory = "C:\"
            .Filter = "Archivos de imágen(*.jpg)|*.jpg|All Files (*.*)|*.*"
            .FilterIndex = 1
            .RestoreDirectory = True
        End With

        If archivo.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim nombreArchivo As String = archivo.FileName
            Picture.Image = System.Drawing.Bitmap.FromFile(nombreArchivo)
        End If
    End Sub
    ''' <summary>
    ''' Copies a key typed elsewhere into Text. Letters and digits are appended, Backspace removes
    ''' the last character, Space adds a blank, and other keys are ignored. Text is rebuilt each
    ''' time, so its caret position plays no part.
    ''' </summary>
    Public Sub MostrarGridenTxT(Text As TextBox, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            If Char.IsLetter(e.KeyChar) Or Char.IsNumber(e.KeyChar) Then
                Text.Text += e.KeyChar
            ElseIf e.KeyChar = Convert.ToChar(Keys.Back) Then
                If Text.Text.Length > 0 Then Text.Text = Mid(Text.Text, 1, Len(Text.Text) - 1)
            ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
                Text.Text = Text.Text + Chr(32)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Creates RESPALDOS under the program folder, then a subfolder named for the day (dd-MM-yy).
    ''' It starts mysqldump to write a file named for the day and time (dd-MM-yy-hh-mm-ss) with the
    ''' .sql extension. Process.Start returns as soon as the process is launched, so the question
    ''' below can appear before the dump has finished.
    ''' </summary>
    Public Sub CrearRespaldoBD()
        Dim Carpeta As String = DateTime.Now.ToString("dd-MM-yy")
        Dim Archivo As String = DateTime.Now.ToString("dd-MM-yy-hh-mm-ss")
        Dim respuesta As MsgBoxResult
        Dim Ruta As String = AppDomain.CurrentDomain.BaseDirectory & "\RESPALDOS"
        If Not System.IO.Directory.Exists(Ruta) Then System.IO.Directory.CreateDirectory(Ruta)
        Ruta = Ruta & "\" & Carpeta
        If Not System.IO.Directory.Exists(Ruta) Then System.IO.Directory.CreateDirectory(Ruta)
        ' mysqldump.exe is taken from the program folder. In the arguments, -R adds stored
        ' routines to the dump and -r names the output file, which is quoted because the path may
        ' contain spaces.
        Dim DirectorioMySQL As String = "" & AppDomain.CurrentDomain.BaseDirectory & "\mysqldump.exe"
        'crear el archivo de respaldo
        Process.Start(DirectorioMySQL, " --host=localhost --user=root --password=<DB_PASSWORD>  lannenexadministrativo -R -r """ & Ruta & "\" & Archivo & ".sql"" ")
        respuesta = MsgBox("Respaldo Realizado, ¿Desea enviarlo por correo?", MsgBoxStyle.OkCancel, "Puro Pollo")
        If respuesta = MsgBoxResult.Ok Then
        End If
    End Sub
    ''' <summary>
    ''' Builds a 52-slot table of letters, then appends numeroCaracteres characters picked from it
    ''' at random; 0 or less gives an empty string. The generator is seeded with the clock's
    ''' millisecond (0 to 999). Calls made when the clock shows the same millisecond value return
    ''' the same string.
    ''' </summary>
    Public Function GenerarCadena(numeroCaracteres As Integer) As String
        Dim cadena As String = String.Empty
        Dim caracteres As String()
        ReDim caracteres(51)
        Dim i As Integer
        Dim aleatorio As Integer = 65
        Do
            caracteres(i) = Chr(aleatorio)
            caracteres(i + 1) = caracteres(i).ToLower()
            i = i + 2
            aleatorio = aleatorio + 1
        Loop While aleatorio <= 90
        cadena = String.Empty
        Dim factor As New Random(DateTime.Now.Millisecond)
        Dim valor As Integer
        For i = 0 To numeroCaracteres - 1
            valor = factor.Next(0, 51)
            cadena = cadena + caracteres(valor)
        Next
        Return cadena
    End Function
    Public Function GenerarNumero(numeroCaracteres As Integer) As String
        Dim cadena As String = String.Empty
        ' The seed is the tick count masked to a non-negative Integer, so it changes every tick
        ' rather than every millisecond. A numeroCaracteres of 0 or less returns an empty string,
        ' and the result may begin with 0.
        Dim factor As New Random(CInt(DateTime.Now.Ticks And Integer.MaxValue))
        For i As Integer = 0 To numeroCaracteres - 1
            Dim valor As Integer = factor.Next(0, 9)
            cadena = cadena & valor
        Next
        Return cadena
    End Function

    ''' <summary>
    ''' Hides every row whose text in Columna does not contain TextoABuscar and shows the rest.
    ''' IndexOf(String) is case-sensitive. A blank or all-space search makes every row visible
    ''' again. An empty grid is left as it is.
    ''' </summary>
    Public Sub filtraTextoGrid(TextoABuscar As String, Columna As String, ByRef grid As DataGridView)
        Dim encontrado As Boolean = False
        Dim valor As String = String.Empty
        If grid.RowCount = 0 Then
            Exit Sub
        End If
        grid.ClearSelection()
        For Each row As DataGridViewRow In grid.Rows
            ' A cell whose Value is Nothing throws here. In an editable grid, the new-row
            ' placeholder's cells hold Nothing.
            valor = row.Cells(Columna).Value.ToString()
            If Trim(TextoABuscar) = "" Then
                row.Visible = True
            ElseIf valor.IndexOf(TextoABuscar) >= 0 Then
                row.Visible = True
            Else
                ' CurrentCell is cleared first because the grid cannot hide the row holding the
                ' current cell.
                grid.CurrentCell = Nothing
                row.Visible = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Blanks the double quote (34) and the single quote (39) when typed. Once Texto contains
    ''' either quote, every further key is blanked, Backspace included. Clipboard.Clear runs on
    ''' every key press, which empties the user's clipboard.
    ''' </summary>
    Public Sub SinComillas(Texto As String, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Clipboard.Clear()
        If e.KeyChar = Convert.ToChar(34) Or e.KeyChar = Convert.ToChar(39) Then
            e.KeyChar = Chr(0)
        End If
        ' Si Texto ya tiene el caracter, no dejar que se teclee.
        If Texto.Contains(Convert.ToChar(34)) Or Texto.Contains(Convert.ToChar(39)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Setting Handled keeps the character out of the control rather than replacing it. Letters,
    ''' digits and spaces pass; the listed punctuation and symbols are refused. The signature
    ''' matches a KeyPress handler, so it can be attached with AddHandler.
    ''' </summary>
    Sub nom_KeyPress(ByVal sender As Object, ByVal e As Windows.Forms.KeyPressEventArgs)
        'Esta funcion elimina 
        Dim invalidos As Char() = New Char() {">", "<", ".", ",", ";", ":", "^", "[", "`", "+", "*", "]", "ç", "}", "{", "´", "¨", "º", "\", "!", "|", "=", "?", "'", "?", "¡", ")", "%", "&", "$", "#", "/", "-", "_", "@", "(", "¿", ChrW(34)}
        Dim c = e.KeyChar
        If invalidos.Contains(c) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Hides rows whose value in Columna equals "0", compared late-bound as in GridRojo, and shows
    ''' rows with any other value. Rows holding Nothing or DBNull keep their visibility. An error,
    ''' such as hiding the current row of a bound grid, is swallowed and ends the pass where it
    ''' happened.
    ''' </summary>
    Public Sub OcultarFila(Columna As String, Data As DataGridView)
        Try
            For i = 0 To Data.RowCount
                For Each row As DataGridViewRow In Data.Rows
                    If Not row.Cells(Columna).Value Is DBNull.Value And Not row.Cells(Columna).Value Is Nothing Then
                        If row.Cells(Columna).Value = "0" Then
                            row.Visible = False
                        Else
                            row.Visible = True
                        End If
                    End If
                Next
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only digits are refused. Punctuation, symbols and control keys such as Backspace all pass.
    ''' </summary>
    Public Sub SoloLetras(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = False
        End If
    End Sub
    ''' <summary>
    ''' Same effect as the one-argument SinPunto, but compares the key as a string.
    ''' </summary>
    Public Sub SinPunto(ByVal Texto As String, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar.ToString = "." Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    ''' <summary>
    ''' Returns True for the first row, before the new-row placeholder, whose CANTIDAD text is not
    ''' empty, whose promo cell matches promo, and whose Columna text equals TextoABuscar. It
    ''' selects that row and makes its first cell current. An empty search, an empty grid or no
    ''' match returns False.
    ''' </summary>
    Public Function BuscarTextoGridVenta(ByVal TextoABuscar As String, ByVal Columna As String, ByVal Columna2 As String, id As Integer, ByRef grid As DataGridView, Optional promo As Boolean = False) As Boolean
        Dim encontrado As Boolean = False
        'Si el usuario no ingresa un texto a buscar entonces enviar false y salir
        If TextoABuscar = String.Empty Then Return False

        'Si NO tiene filas el DataGridView entonces enviar false y salir
        If grid.RowCount = 0 Then Return False


        'Limpiamos las selecciones
        grid.ClearSelection()



        'Recorremos las filas del DataGridView en .NET
        For Each row As DataGridViewRow In grid.Rows
            'y validamos que no sea la fila "Nueva" ya que viene por default
            'en DataGridView y la columna ID su valor es omitido
            If row.IsNewRow Then Return False

            'Si la fila actual contiene el valor a buscar entonces sale del ciclo
            If Not (row.Cells("CANTIDAD").Value.ToString() = "") And row.Cells("promo").Value = Convert.ToInt32(promo) Then
                ' The row has passed the filter above, where promo True is compared with a cell
                ' value of 1 and False with 0. A CANTIDAD or Columna value of Nothing throws at
                ' ToString.
                If row.Cells(Columna).Value.ToString() = TextoABuscar Then
                    row.Selected = True
                    ' grid(0, row.Index) makes the first column's cell current, which also scrolls
                    ' the row into view. If the first column is hidden, this assignment throws.
                    grid.CurrentCell = grid(0, row.Index)
                    Return True
                End If
            End If
        Next

        'Si valor del retorno es false entonces no fue encontrado
        'Si es true fue que si se encontro ;)
        Return encontrado
    End Function
    ''' <summary>
    ''' Same filters as BuscarTextoGridVenta, and the Columna2 text must also equal id. Because id
    ''' is a String here, that test is a plain text comparison.
    ''' </summary>
    Public Function BuscarPromocion(ByVal TextoABuscar As String, ByVal Columna As String, ByVal Columna2 As String, id As String, ByRef grid As DataGridView, Optional promo As Boolean = False) As Boolean
        Dim encontrado As Boolean = False
        'Si el usuario no ingresa un texto a buscar entonces enviar false y salir
        If TextoABuscar = String.Empty Then Return False

        'Si NO tiene filas el DataGridView entonces enviar false y salir
        If grid.RowCount = 0 Then Return False


        'Limpiamos las selecciones
        grid.ClearSelection()



        'Recorremos las filas del DataGridView en .NET
        For Each row As DataGridViewRow In grid.Rows
            'y validamos que no sea la fila "Nueva" ya que viene por default
            'en DataGridView y la columna ID su valor es omitido
            If row.IsNewRow Then Return False

            'Si la fila actual contiene el valor a buscar entonces sale del ciclo
            If Not (row.Cells("CANTIDAD").Value.ToString() = "") And row.Cells("promo").Value = Convert.ToInt32(promo) Then
                If row.Cells(Columna).Value.ToString() = TextoABuscar And row.Cells(Columna2).Value.ToString() = id Then
                    row.Selected = True
                    grid.CurrentCell = grid(0, row.Index)
                    Return True
                End If
            End If
        Next

        'Si valor del retorno es false entonces no fue encontrado
        'Si es true fue que si se encontro ;)
        Return encontrado
    End Function
    ''' <summary>
    ''' Matches on four cells at once: Columna against TextoABuscar, Columna2 against id, promo
    ''' against 0 or 1, and id_promocion as text. The Integer id is compared numerically with the
    ''' cell text, so "07" matches 7, and text that is not a number throws InvalidCastException. And
    ''' evaluates every condition, so Nothing in any of these cells throws even after an earlier
    ''' test has failed.
    ''' </summary>
    Public Function BuscarGridVentaCambio(ByVal TextoABuscar As String, ByVal Columna As String, ByVal Columna2 As String, id As Integer, id_promocion As String, ByRef grid As DataGridView, Optional promo As Boolean = False) As Boolean
        Dim encontrado As Boolean = False
        'Si el usuario no ingresa un texto a buscar entonces enviar false y salir
        If TextoABuscar = String.Empty Then Return False

        'Si NO tiene filas el DataGridView entonces enviar false y salir
        If grid.RowCount = 0 Then Return False


        'Limpiamos las selecciones
        grid.ClearSelection()
        'Recorremos las filas del DataGridView en .NET
        For Each row As DataGridViewRow In grid.Rows
            'Si la fila actual contiene el valor a buscar entonces sale del ciclo
            If row.Cells(Columna).Value.ToString() = TextoABuscar And row.Cells(Columna2).Value.ToString() = id And row.Cells("promo").Value = Convert.ToInt32(promo) And row.Cells("id_promocion").Value.ToString = id_promocion Then
                ' A match hidden by filtraTextoGrid or OcultarFila is made visible first, because
                ' a hidden row cannot hold the current cell.
                If Not row.Visible Then row.Visible = True
                row.Selected = True
                grid.CurrentCell = grid(0, row.Index)
                Return True
            End If
        Next

        'Si valor del retorno es false entonces no fue encontrado
        'Si es true fue que si se encontro ;)
        Return encontrado
    End Function
    ''' <summary>
    ''' Uses the same match as BuscarGridVentaCambio but returns the row index. The early Return
    ''' False converts to 0, so an empty search, an empty grid and no match all return 0, the same
    ''' value as a match on the first row.
    ''' </summary>
    Public Function regresarPosicionBusqueda(ByVal TextoABuscar As String, ByVal Columna As String, ByVal Columna2 As String, id As Integer, id_promocion As String, ByRef grid As DataGridView, Optional promo As Boolean = False) As Integer
        Dim encontrado As Boolean = False
        Dim indice As Integer = 0
        'Si el usuario no ingresa un texto a buscar entonces enviar false y salir
        If TextoABuscar = String.Empty Then Return False

        'Si NO tiene filas el DataGridView entonces enviar false y salir
        If grid.RowCount = 0 Then Return False


        'Limpiamos las selecciones
        grid.ClearSelection()
        'Recorremos las filas del DataGridView en .NET
        For Each row As DataGridViewRow In grid.Rows
            'Si la fila actual contiene el valor a buscar entonces sale del ciclo
            If row.Cells(Columna).Value.ToString() = TextoABuscar And row.Cells(Columna2).Value.ToString() = id And row.Cells("promo").Value = Convert.ToInt32(promo) And row.Cells("id_promocion").Value.ToString = id_promocion Then
                If Not row.Visible Then row.Visible = True
                row.Selected = True
                grid.CurrentCell = grid(0, row.Index)
                indice = row.Index
                Return indice
            End If
        Next

        Return indice
    End Function
    ''' <summary>
    ''' Returns -1 for an empty search, an empty grid or no match. Otherwise it returns the index of
    ''' the first row whose Columna text equals TextoABuscar, after showing and selecting that row
    ''' and making its second cell current. A grid with fewer than two columns throws at grid(1,
    ''' ...).
    ''' </summary>
    Public Function regresarPosicion(ByVal TextoABuscar As String, ByVal Columna As String, ByRef grid As DataGridView) As Integer
        Dim encontrado As Boolean = False
        Dim indice As Integer = -1
        'Si el usuario no ingresa un texto a buscar entonces enviar false y salir
        If TextoABuscar = String.Empty Then Return indice

        'Si NO tiene filas el DataGridView entonces enviar false y salir
        If grid.RowCount = 0 Then Return indice


        'Limpiamos las selecciones
        grid.ClearSelection()
        'Recorremos las filas del DataGridView en .NET
        For Each row As DataGridViewRow In grid.Rows
            'Si la fila actual contiene el valor a buscar entonces sale del ciclo
            If row.Cells(Columna).Value.ToString() = TextoABuscar Then
                If Not row.Visible Then row.Visible = True
                row.Selected = True
                grid.CurrentCell = grid(1, row.Index)
                indice = row.Index
                Return indice
            End If
        Next

        Return indice
    End Function
    ''' <summary>
    ''' Returns the index like regresarPosicion, but leaves the grid with no selection. It does not
    ''' move the current cell or change any row's visibility.
    ''' </summary>
    Public Function regresarPosicionSinSeleccion(ByVal TextoABuscar As String, ByVal Columna As String, ByRef grid As DataGridView) As Integer
        Dim encontrado As Boolean = False
        Dim indice As Integer = -1
        'Si el usuario no ingresa un texto a buscar entonces enviar false y salir
        If TextoABuscar = String.Empty Then Return indice

        'Si NO tiene filas el DataGridView entonces enviar false y salir
        If grid.RowCount = 0 Then Return indice


        'Limpiamos las selecciones
        grid.ClearSelection()
        'Recorremos las filas del DataGridView en .NET
        For Each row As DataGridViewRow In grid.Rows
            'Si la fila actual contiene el valor a buscar entonces sale del ciclo
            If row.Cells(Columna).Value.ToString() = TextoABuscar Then

                indice = row.Index
                Return indice


            End If
        Next

        grid.ClearSelection()
        Return indice
    End Function
    ''' <summary>
    ''' A Form is centred on the primary screen's working area, and any other control within its
    ''' parent's client area. Integer division drops the half pixel: a 300-pixel-high control in a
    ''' 501-pixel-high client area gets Top 100. A control with no Parent throws.
    ''' </summary>
    Public Sub Centrar(ByVal Objeto As Object)
        If TypeOf Objeto Is Form Then
            With CType(Objeto, Form)
                Dim screenve As Rectangle = Screen.PrimaryScreen.WorkingArea
                .Top = (screenve.Height - .Height) \ 2
                .Left = (screenve.Width - .Width) \ 2
            End With
        Else
            With CType(Objeto, Control)
                .Top = (.Parent.ClientSize.Height - CType(Objeto, Control).Height) \ 2
                .Left = (.Parent.ClientSize.Width - CType(Objeto, Control).Width) \ 2
            End With
        End If
    End Sub
    ''' <summary>
    ''' Replaces each LF and then each CR with caracterReemplazar, so CRLF becomes two replacements.
    ''' It then collapses runs of two or more spaces into one. With a space as replacement, "a" CR
    ''' LF "b" becomes "a  b" and then "a b". Blank, all-space or Nothing text returns an empty
    ''' string.
    ''' </summary>
    Public Function quitarSaltosLinea(ByVal texto As String, ByVal caracterReemplazar As String) As String
        Dim respuesta As String
        If Trim(texto).Length > 0 Then
            respuesta = Replace(Replace(texto, vbLf, caracterReemplazar), Chr(13), caracterReemplazar)
            'Quitar espacios en un string
            respuesta = System.Text.RegularExpressions.Regex.Replace(respuesta, " {2,}", " ")
        Else
            respuesta = ""
        End If

        Return respuesta
    End Function
    ''' <summary>
    ''' Sets BackColor on each cell of row Fila, which takes precedence over row and alternating
    ''' styles. An out-of-range Fila throws inside and returns False. An empty grid returns True
    ''' with nothing changed.
    ''' </summary>
    Public Function colorLinea(grid As DataGridView, Fila As Integer, color As Color) As Boolean
        Try
            If grid.RowCount > 0 Then
                For Each cell As DataGridViewCell In grid.Rows(Fila).Cells
                    cell.Style.BackColor = color
                Next
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Shows the print dialog. If a printer is chosen, it becomes the user's Windows default
    ''' printer through the WScript.Network COM object, for every program, and its name is returned.
    ''' Cancel or any error returns an empty string.
    ''' </summary>
    Public Function selecImpresora(combo As ComboBox) As String
        Try
            Dim objetoRed As Object
            objetoRed = CreateObject("WScript.Network")
            Dim dialogo As New PrintDialog()
            Dim ImpresoraNeu As New PrinterSettings()
            dialogo.PrinterSettings = ImpresoraNeu
            dialogo.AllowSomePages = True
            dialogo.AllowPrintToFile = False
            dialogo.UseEXDialog = True

            If dialogo.ShowDialog() = DialogResult.Cancel Then
                Return ""
            End If
            objetoRed.SetDefaultPrinter(dialogo.PrinterSettings.PrinterName)
            Return dialogo.PrinterSettings.PrinterName
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Empties Tabla's rows and adds a column for each grid DataPropertyName the table lacks. It
    ''' then copies every grid row, new-row placeholder included, by position: table column k
    ''' receives grid column k, which lines up only when Tabla's columns are in grid order. A value
    ''' that cannot convert to the String variable, such as DBNull, lands in the Catch, which
    ''' replaces Tabla with a new empty DataTable that the caller also sees.
    ''' </summary>
    Public Function ExportarDataGridViewADataTable(ByVal miDataGrid As DataGridView, ByRef Tabla As DataTable)
        Try

            Dim var As String
            Dim miRowGrid As DataGridViewRow
            Dim miColumnaGrid As DataGridViewColumn
            Dim miRowTabla As DataRow
            Dim Columnas As Integer = miDataGrid.ColumnCount
            Tabla.Rows.Clear()
            For Each miColumnaGrid In miDataGrid.Columns
                If Not Tabla.Columns.Contains(miColumnaGrid.DataPropertyName) Then
                    Tabla.Columns.Add(miColumnaGrid.DataPropertyName)
                End If
            Next

            For Each miRowGrid In miDataGrid.Rows
                miRowTabla = Tabla.NewRow()

                For indice = 0 To Columnas - 1
                    var = miRowGrid.Cells(indice).Value

                    miRowTabla(indice) = var

                Next
                Tabla.Rows.Add(miRowTabla)
            Next

            Return Tabla
        Catch ex As Exception
            Tabla = New DataTable
            Return Tabla
        End Try
    End Function
    ''' <summary>
    ''' Builds a new table with one String column per distinct grid column Name and copies every row
    ''' by column name. Nothing becomes DBNull. The new-row placeholder is copied too. A Nothing
    ''' grid returns Nothing.
    ''' </summary>
    Public Function gridAdatatable(ByVal dgv As DataGridView) As DataTable
        If dgv Is Nothing Then
            Return Nothing
        End If

        Dim dt As New DataTable()
        Dim col As DataColumn

        For Each column As DataGridViewColumn In dgv.Columns
            col = New DataColumn(column.Name, Type.GetType("System.String"))
            If Not dt.Columns.Contains(column.Name) Then
                dt.Columns.Add(col)
            End If
        Next
        Dim row As DataRow
        For Each rows As DataGridViewRow In dgv.Rows
            row = dt.NewRow()
            For Each column As DataGridViewColumn In dgv.Columns
                Dim cellvalue As Object = rows.Cells(column.Name).Value
                row(column.Name) = If(cellvalue Is Nothing, DBNull.Value, cellvalue)
            Next
            dt.Rows.Add(row)
        Next

        Return dt
    End Function
    ''' <summary>
    ''' Returns the grid's DataSource object itself, so changes to the result reach the grid's data.
    ''' An unbound grid gives Nothing, and a DataSource that is not a DataTable throws
    ''' InvalidCastException.
    ''' </summary>
    Public Function gridAdatatable2(ByVal dgt As DataGridView) As DataTable
        Dim Datat As New DataTable
        Datat = dgt.DataSource
        Return Datat
    End Function
    ''' <summary>
    ''' Returns the last DataGridView among the page's direct children. When the page has none, it
    ''' returns a new, empty grid that is not placed on any form. A Nothing page returns Nothing.
    ''' </summary>
    Public Function tabpageAgrid(ByVal pestana As TabPage) As DataGridView
        Dim grid As New DataGridView
        Dim indice As Integer = 0
        If Not pestana Is Nothing Then
            For Each var As Object In pestana.Controls
                If TypeOf var Is DataGridView Then
                    indice = pestana.Controls.IndexOf(var)
                    grid = pestana.Controls(indice)
                End If
            Next
        Else
            Return Nothing
        End If

        Return grid
    End Function
    ''' <summary>
    ''' Captures the primary screen at its full bounds and saves it to ruta, creating the folder if
    ''' needed. Bitmap.Save without a format uses PNG for a bitmap drawn in memory, whatever the
    ''' file extension. Any failure returns False.
    ''' </summary>
    Public Function imprimirPantalla(ruta As String) As Boolean
        Try
            Dim ss As Size = Screen.PrimaryScreen.Bounds.Size
            Dim bm As New Bitmap(ss.Width, ss.Height)
            Dim gr As Graphics = Graphics.FromImage(bm)

            gr.CopyFromScreen(0, 0, 0, 0, ss)

            Dim carpeta As String = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(ruta))
            If Not System.IO.Directory.Exists(carpeta) Then System.IO.Directory.CreateDirectory(carpeta)

            bm.Save(ruta)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Appends three lines to ruta\nombreArchivo.txt: fechaHora as it stands at the call, the text,
    ''' and a blank line. A new file first gets the line "Comienza Texto". The folder is created if
    ''' missing. Any IO error returns False.
    ''' </summary>
    Public Function guardarTxt(nombreArchivo As String, texto As String, ruta As String) As Boolean
        Dim archivo As Stream = Nothing
        Dim escribir As StreamWriter = Nothing
        Dim direccion As String = Nothing
        Dim direc As String = ""
        Try

            If Not System.IO.Directory.Exists(ruta) Then System.IO.Directory.CreateDirectory(ruta)

            direc = ruta & "\" & nombreArchivo & ".txt"
            If Not IO.File.Exists(direc) Then
                Using sw As StreamWriter = IO.File.CreateText(direc)
                    sw.WriteLine("Comienza Texto")
                End Using
            End If
            Using sw As StreamWriter = IO.File.AppendText(direc)
                sw.WriteLine(fechaHora)
                sw.WriteLine(texto)
                sw.WriteLine("")
            End Using
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Deletes every file directly in ruta, of any extension, whose creation date is more than five
    ''' days before fechaHora's date. With fechaHora on day 10, a file created on day 4 is deleted
    ''' and one from day 5 is kept. The first file that cannot be deleted ends the pass with False.
    ''' A missing folder returns True.
    ''' </summary>
    Public Function EliminarTxt(ruta As String) As Boolean
        Try
            Dim fechalimite As DateTime
            Dim fechacreacion As DateTime
            Dim archivo As System.IO.FileInfo
            Dim carpeta As System.IO.DirectoryInfo
            fechalimite = fechaHora.Date.AddDays(-5)
            If System.IO.Directory.Exists(ruta) Then
                carpeta = New System.IO.DirectoryInfo(ruta)
                For Each archivo In carpeta.GetFiles
                    fechacreacion = archivo.CreationTime
                    If fechacreacion.Date < fechalimite Then
                        archivo.Delete()
                    End If
                Next
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns the chosen color as an ARGB integer, or colorAnterior's ARGB on Cancel. The dialog
    ''' opens on its own default color, not on colorAnterior. An exception returns 0.
    ''' </summary>
    Public Function obtenerColor(colorAnterior As Color) As Integer
        Try
            Using oDialogo = New ColorDialog()

                Dim resultado As DialogResult = oDialogo.ShowDialog()

                If resultado = System.Windows.Forms.DialogResult.Cancel Then
                    Return colorAnterior.ToArgb()
                End If

                Dim colorElegido = oDialogo.Color
                Return colorElegido.ToArgb()
            End Using

        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Builds a DataView filter expression on column cb from sBuscar, then binds bs to a new
    ''' BindingSource over dt with that filter. String columns match by containment with LIKE. Int32
    ''' and Decimal columns are converted to text for the same match, but only when sBuscar is
    ''' numeric. DateTime columns keep rows up to the picker's date. Exceptions are swallowed, and
    ''' the result is "" except for the blank-column message.
    ''' </summary>
    Public Function filtraGrid(cb As String, dt As DataTable, sBuscar As String, ByVal FechasdateTimePicker As DateTimePicker, bs As DataGridView) As String
        Try

            If Trim(cb).Length = 0 Then
                Return "No se ha seleccionado la columna correcta."
            End If
            If dt.Rows.Count = 0 Then
                Return ""
            End If
            Dim bsAux As New BindingSource
            Dim expre As String
            bsAux.DataSource = dt
            expre = dt.Columns(cb).ColumnName
            ' DataType.ToString gives the full type name, such as "System.String", which is what
            ' the Case labels below match.
            Dim tipoCampo = dt.Columns(cb).DataType.ToString
            Dim fechaAux As Date
            Select Case tipoCampo
                Case "System.String"
                    expre &= " like '%" & sBuscar.Trim & "%'"
                Case "System.Boolean"
                    expre &= " "
                Case "System.Integer", "System.Int32", "System.Decimal"
                    If IsNumeric(sBuscar) Then  'El tipo es numerico
                        'Convertir el dato a String
                        expre = "Convert(" & expre & ",'System.String') "
                        expre &= " like '%" & sBuscar.Trim & "%'"
                    Else
                        expre = ""
                    End If
                Case "System.DateTime"
                    If DateTime.TryParse(FechasdateTimePicker.Value.ToShortDateString(), fechaAux) Then
                        expre &= " <= '"
                        expre &= FechasdateTimePicker.Value.ToShortDateString()
                        expre &= "'"
                    Else
                        expre = ""
                    End If

            End Select
            If expre <> "" Then
                ' The grid is rebound to the new BindingSource only when an expression was built.
                ' An empty expression, or a type with no Case, leaves the grid's binding as it
                ' was.
                bs.DataSource = bsAux
                bsAux.Filter = expre.ToString
            End If
        Catch ex As Exception

        End Try
        Return ""
    End Function

    ''' <summary>
    ''' With a form given, returns the first open form with the same Name, which may be that form
    ''' itself or another instance. Without one, returns the first open form whose Name is not
    ''' FormLogin, FormPrincipal or empty. Otherwise it returns Nothing.
    ''' </summary>
    Function CheckForm(Optional _form As System.Windows.Forms.Form = Nothing) As System.Windows.Forms.Form
        For Each Form As Form In Application.OpenForms
            If Not (_form Is Nothing) Then
                If (Form.Name = _form.Name) Then
                    Return Form
                End If
            Else
                If (Form.Name <> "FormLogin" And Form.Name <> "FormPrincipal" And Form.Name <> "") Then
                    Return Form
                End If
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Clears the rows of the grid's DataTable, which empties the grid through its binding and also
    ''' every other view bound to that table. A DataSource that is not a DataTable fails the cast
    ''' and returns False. An unbound grid returns True.
    ''' </summary>
    Public Function limpiarGrid(grid As DataGridView) As Boolean
        Try
            If Not grid.DataSource Is Nothing Then
                Dim dt As DataTable = CType(grid.DataSource, DataTable)
                dt.Rows.Clear()
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Truncates toward zero rather than rounding. With decimales 2, 3.14159 gives 3.14, 2.999
    ''' gives 2.99 and -2.999 gives -2.99. Whole numbers come back unchanged.
    ''' </summary>
    Function redondearDecimal(numero As Decimal, decimales As Integer) As Decimal
        Try
            If (numero Mod 1 = 0) Then
                Return Math.Truncate(numero)
            End If

            ' decimales now holds 10 to that power, computed as a Double and stored back in the
            ' Integer. With decimales 10 the power exceeds Integer's range, the conversion
            ' overflows and the Catch returns 0.
            decimales = Math.Pow(10, decimales)
            Dim num = Math.Truncate(numero * decimales) / decimales

            Return num
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Runs only when the query on configuracionesauditoria finds the HORA_CORREO_TCC time
    ''' (hour:minute) already reached today. It then sends the call-center timing report for each
    ''' active zone that has an address and no send dated today, and stamps fechaenvio so later
    ''' calls that day skip that zone. Returns False if anything throws.
    ''' </summary>
    Function correoCallcenter() As Boolean
        Dim objCorreo As New ClassCorreo
        Dim conexion As New ClassConexion
        Try
            Dim tempData As DataTable
            If conexion.devolverRegistro("ClassFunciones", "select valor from configuracionesauditoria where configuracion = 'HORA_CORREO_TCC' AND  TIME(NOW()) >= STR_TO_DATE(VALOR, '%H:%i') limit 1;") Then
                With objCorreo
                    tempData = conexion.DataTable("select id_zona, descripcion,correo, date_format(now(),'%Y-%m-%d') as fecha,date_format(now(),'%d/%m/%Y') as fecha2 from zona where status=1 and IFNULL(date(fechaenvio),1) <> date(now()) and correo is not null;")
                    For Each var As DataRow In tempData.Rows
                        ' Column positions follow the SELECT: var(0) is id_zona, var(1) the
                        ' description, var(2) the address, var(3) today as yyyy-mm-dd, passed as
                        ' both range ends, and var(4) today as dd/mm/yyyy for the subject.
                        If .Envia_Correo(.correoTiemposCallcenter("REPORTE TIEMPOS DE CALLCENTER " & var(1) & " FECHA: " & var(4), var(3), var(3), var(0)), var(2)) Then
                            ' Only a successful send updates fechaenvio, so a zone whose send
                            ' failed is tried again on the next call the same day.
                            conexion.manipuladorDatos("update zona set fechaenvio=now(),actualizacion=now() where id_zona='" & CInt(var(0)) & "';", False)
                        End If
                        ' Pauses two seconds after every zone, the last included. With five zones
                        ' the call blocks the caller's thread for about ten seconds.
                        Threading.Thread.Sleep(2000)
                    Next
                End With

            End If
            Return True
        Catch ex As Exception
            Return False
        Finally
            conexion.FlushMemory()
        End Try

    End Function
    ''' <summary>
    ''' True if any open form has the same trimmed Name as Myform, which includes another instance
    ''' of that form and Myform itself once shown. No return type is declared, so the Boolean comes
    ''' back as Object.
    ''' </summary>
    Public Function EstaAbierto(ByVal Myform As Form)
        Dim Ban As Boolean = False
        Ban = False
        For Each Forms As Form In My.Application.OpenForms
            If Trim(Forms.Name) = Trim(Myform.Name) Then
                Ban = True
            End If
        Next

        Return Ban
    End Function
#Region "IMPRESORA"
    ''' <summary>
    ''' Replaces Printer with a new instance. ConectarImpresora called after this opens that new
    ''' instance.
    ''' </summary>
    Public Sub IniciarImpresora()
        Printer = New GodexPrinter
        Dim ports = System.IO.Ports.SerialPort.GetPortNames()
        Dim drivers = GodexPrinter.GetDriverPrinter("GoDEX")

    End Sub
    Public Sub ConectarImpresora()
        ' Opens the printer over USB only.
        Printer.Open(PortType.USB)
    End Sub
    Public Sub DesconectarImpresora()
        Printer.Close()
    End Sub

    ''' <summary>
    ''' Passes the label settings to the printer unchanged and in a fixed order: paper mode with
    ''' label height and gap, then width, darkness, speed, page number and copies.
    ''' </summary>
    Public Sub ConfiguracionEtiqueta(ModoPapel As PaperMode, AltoEtiqueta As Short, NumeroGapFeed As Short, AnchoEtiqueta As Short, NumeroOscuridad As Short, NumeroVelocidad As Short, NumeroPagina As Short, NumeroCopias As Short)
        Printer.Config.LabelMode(ModoPapel, AltoEtiqueta, NumeroGapFeed)
        Printer.Config.LabelWidth(AnchoEtiqueta)
        Printer.Config.Dark(NumeroOscuridad)
        Printer.Config.Speed(NumeroVelocidad)
        Printer.Config.PageNo(NumeroPagina)
        Printer.Config.CopyNo(NumeroCopias)
    End Sub
    ''' <summary>
    ''' IniciarTrabajo and FinalizarTrabajo send the job start and job end commands. The Imprimir
    ''' calls made between them go inside that job.
    ''' </summary>
    Public Sub IniciarTrabajo()
        Printer.Command.JobStart()
    End Sub
    Public Sub FinalizarTrabajo()
        Printer.Command.JobEnd()
    End Sub
    ''' <summary>
    ''' The three ImprimirTexto overloads forward to PrintText with more detail each time: first
    ''' position, height, font and data, then width, weight and rotation, then italic, underline,
    ''' strikeout and inverse.
    ''' </summary>
    Public Sub ImprimirTexto(PosX As Integer, PosY As Integer, FontHeight As Integer, FontName As String, Data As String)
        Printer.Command.PrintText(PosX, PosY, FontHeight, FontName, Data)
    End Sub
    Public Sub ImprimirTexto(PosX As Integer, PosY As Integer, FontHeight As Integer, FontName As String, Data As String, TextWidth As Integer, Dark As FontWeight, Rotate As RotateMode)
        Printer.Command.PrintText(PosX, PosY, FontHeight, FontName, Data, TextWidth, Dark, Rotate)
    End Sub
    Public Sub ImprimirTexto(PosX As Integer, PosY As Integer, FontHeight As Integer, FontName As String, Data As String, TextWidth As Integer, Dark As FontWeight, Rotate As RotateMode, Italic As Italic_State, Underline As Underline_State, Strikeout As Strikeout_State, Inverse As Inverse_State)
        Printer.Command.PrintText(PosX, PosY, FontHeight, FontName, Data, TextWidth, Dark, Rotate, Italic, Underline, Strikeout, Inverse)
    End Sub
    ''' <summary>
    ''' Prints an image file at the given position with the given rotation. ImprimirImagenPorNombre
    ''' instead prints an image by the display name the printer knows it under.
    ''' </summary>
    Public Sub ImprimirImagen(PosX As Integer, PosY As Integer, FileName As String, mRotation As Integer)
        Printer.Command.PrintImage(PosX, PosY, FileName, mRotation)
    End Sub
    Public Sub ImprimirImagenPorNombre(DisplayName As String, PosX As Integer, PosY As Integer)
        Printer.Command.PrintImageByName(DisplayName, PosX, PosY)
    End Sub
#End Region
    ''' <summary>
    ''' Subtracts dias days from a date written year, month and day joined by sep, and returns it written the same way.
    ''' </summary>
    Public Function RestarFechas(ByVal fecha As String, ByVal dias As Integer, ByVal sep As String) As String
        Dim formato As String = "yyyy" & sep & "MM" & sep & "dd"
        ' ParseExact with the invariant culture requires four-digit year, two-digit month and
        ' two-digit day separated by sep. A month written without its leading zero throws
        ' FormatException. A negative dias adds days.
        Return Date.ParseExact(fecha, formato, Globalization.CultureInfo.InvariantCulture).AddDays(-dias).ToString(formato)
    End Function
    ''' <summary>
    ''' Shows in the panel, one after another every three seconds, the pictures of the folder Imagenes beside the program.
    ''' </summary>
    Public Sub desplegarSliderImagenes(ByVal panel As Control)
        ' The relative path "Imagenes" resolves against the current working directory. Every file
        ' found is used, whatever its extension, in the order GetFiles returns. With no folder or
        ' no files, the panel is left untouched.
        Dim archivos() As String = If(Directory.Exists("Imagenes"), Directory.GetFiles("Imagenes"), New String() {})
        If archivos.Length = 0 Then Exit Sub
        Dim imagen As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom, .ImageLocation = archivos(0)}
        ' Every three seconds the next file is shown, wrapping at the end: with 3 files the order
        ' is 0, 1, 2, 0. The lambda and the timer share indice and archivos.
        Dim reloj As New Windows.Forms.Timer With {.Interval = 3000, .Enabled = True}
        Dim indice As Integer = 0
        AddHandler reloj.Tick, Sub()
                                   indice = (indice + 1) Mod archivos.Length
                                   imagen.ImageLocation = archivos(indice)
                               End Sub
        ' Clearing the panel removes its controls without disposing them.
        panel.Controls.Clear()
        panel.Controls.Add(imagen)
    End Sub
    ''' <summary>
    ''' Shows the Code 128 barcode of codigo in a window of its own. An empty code shows nothing.
    ''' </summary>
    Public Sub MostrarCodigosBarras(ByVal codigo As String)
        If Trim(codigo) = "" Then Exit Sub
        Dim ventana As New Form With {.Text = codigo, .Size = New Size(440, 160), .BackgroundImageLayout = ImageLayout.Center}
        ' Encode draws the barcode into a 400 x 100 image, which the window's center layout places
        ' in its 440 x 160 area.
        ventana.BackgroundImage = New BarcodeLib.Barcode().Encode(BarcodeLib.TYPE.CODE128, codigo, 400, 100)
        ventana.Show()
    End Sub
    Public Delegate Sub MyDelegate()
End Class
