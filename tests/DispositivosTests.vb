''' <summary>
''' Devices and small outside libraries: the fingerprint reader, the Excel export, the barcode image and
''' the label programs.
''' </summary>
Public Class DispositivosTests

    ''' <summary>
    ''' Writes 1000 pseudo-random bytes seeded by semilla to a file named after the seed. The same
    ''' seed always gives the same bytes and the same path, so two calls with seed 1 are equal
    ''' samples, and seeds 1 and 2 give different ones.
    ''' </summary>
    Private Shared Function Muestra(semilla As Integer) As String
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "huella" & semilla & ".bin")
        Dim datos(999) As Byte
        Call New Random(semilla).NextBytes(datos)
        IO.File.WriteAllBytes(archivo, datos)
        Return archivo
    End Function

    ''' <summary>
    ''' Checks user "5" and branch "1" against the stored fingerprint. It returns the Boolean result
    ''' as text at index 0, followed by the texts Responder collected; any form that opens is closed
    ''' at once so the call can finish.
    ''' </summary>
    Private Shared Function Verificar() As List(Of String)
        Dim valido As Boolean
        Dim textos = Responder(Sub() valido = New ClassHuella().validarHuella("5", "1"), ventana:=Sub(f) f.Close())
        textos.Insert(0, valido.ToString())
        Return textos
    End Function

    <Fact>
    Public Sub Huella_SeRegistraYSoloLaMismaMuestraPasa()
        Try
            ' Old rows for user 5 are cleared first, so the count of exactly 1 checked below can
            ' only come from the save done in this run.
            Valor("delete from usuario_huella where id_usuario = 5")
            ' DPFP_SAMPLE holds the path of the sample file that this test points the fingerprint
            ' reading at. Seed 1 is the sample registered here; later steps switch it to seed 2 or
            ' clear it.
            Environment.SetEnvironmentVariable("DPFP_SAMPLE", Muestra(1))
            Dim textos = Responder(Sub()
                                       Dim f = Ventanas.FormRegistrosHuella
                                       f.lbIDUsuarioSucursal.Text = "1"
                                       f.txtId.Text = "5"
                                       ' With Busqueda set to True and the id and branch already
                                       ' filled in, the form is used for the given user rather
                                       ' than for a name search.
                                       f.Busqueda = True
                                       f.txtUsuario.Text = "ADMIN"
                                       f.ShowDialog()
                                   End Sub, ventana:=Sub(f)
                                                         ' The save is clicked while the modal form is open;
                                                         ' closing it afterwards lets ShowDialog return, so
                                                         ' Responder can hand back the texts.
                                                         CType(f, FormRegistrosHuella).btnGuardar.PerformClick()
                                                         f.Close()
                                                     End Sub)
            Assert.Equal({"SE HA GUARDADO CON ÉXITO LA HUELLA"}, textos)
            Assert.Equal("1", CStr(Valor("select count(*) from usuario_huella where id_usuario = 5 and id_usuariosucursal = 1 and dedo = 1 and status = 1")))
            ' A list holding only "True" means the match succeeded and no message text was
            ' collected.
            Assert.Equal({"True"}, Verificar())
            Environment.SetEnvironmentVariable("DPFP_SAMPLE", Muestra(2))
            Dim otra = Verificar()
            Assert.Equal("False", otra(0))
            Assert.Contains("NO CORRESPONDE", otra(1))
            ' With no sample path at all, the second entry is the prompt asking for the
            ' fingerprint.
            Environment.SetEnvironmentVariable("DPFP_SAMPLE", Nothing)
            Assert.Contains("INGRESAR SU HUELLA", Verificar()(1))
        Finally
            ' Runs even when an assertion fails, so later tests never see this test's sample or
            ' its usuario_huella rows.
            Environment.SetEnvironmentVariable("DPFP_SAMPLE", Nothing)
            Valor("delete from usuario_huella where id_usuario = 5")
        End Try
    End Sub

    <Fact>
    Public Sub Huella_ElUsuarioSeBuscaPorNombre()
        Dim elegido As String() = Nothing
        Responder(Sub()
                      Dim f = Ventanas.FormRegistrosHuella
                      f.Busqueda = False
                      f.txtUsuario.Text = ""
                      f.ShowDialog()
                  End Sub, ventana:=Sub(v)
                                        Dim f As FormRegistrosHuella = v
                                        ' Typing a part of the name filters the users grid down to
                                        ' the single matching row before it is chosen.
                                        f.txtUsuario.Text = "ADMINISTRA"
                                        Assert.Equal(1, f.dgvUsuarios.Rows.Count)
                                        ' OnKeyDown is protected, so reflection is used to invoke
                                        ' it on the grid, as if Enter were pressed on the selected
                                        ' row.
                                        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.dgvUsuarios, {New KeyEventArgs(Keys.Enter)})
                                        elegido = {f.txtUsuario.Text, f.txtId.Text, f.lbIDUsuarioSucursal.Text, f.lbNombre.Text}
                                        f.Close()
                                    End Sub)
        ' The chosen row fills all four fields. The name field ends up as "admin" even though
        ' "ADMINISTRA" was typed, so it is rewritten from the row rather than kept.
        Assert.Equal({"admin", "5", "1", "NOMBRE: ADMINISTRADOR "}, elegido)
    End Sub

    <Fact>
    Public Sub Etiquetas_LosProgramasImprimenCadaCodigoConSuProducto()
        ' A fresh spool folder for each run keeps output files from earlier runs out of the
        ' comparison.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "libs-spool-" & Guid.NewGuid().ToString("N"))
        Dim aqui = IO.Path.GetDirectoryName(GetType(DispositivosTests).Assembly.Location)
        ' impreso writes the label lines beside the test assembly, runs the named program with its
        ' spool folder and printer name, and waits for it to exit. It then reads the file named
        ' after that printer and strips CR, so the expected texts use LF only. For example, the
        ' padded pair "0509244|ALAS||" yields just one label line.
        Dim impreso = Function(programa As String, lineas As String)
                          IO.File.WriteAllText(IO.Path.Combine(aqui, "etiquetas.txt"), lineas)
                          Dim inicio As New ProcessStartInfo(IO.Path.Combine(aqui, programa)) With {.UseShellExecute = False}
                          inicio.EnvironmentVariables("PRINT_SPOOL") = carpeta
                          inicio.EnvironmentVariables("PRINTER") = "ETIQUETAS " & programa
                          Process.Start(inicio).WaitForExit()
                          Return IO.File.ReadAllText(IO.Path.Combine(carpeta, "ETIQUETAS " & programa & ".txt")).Replace(vbCr, "")
                      End Function
        ' As FormReimpresionCodigos writes it: two labels a line, the last line padded.
        Assert.Equal("ETIQUETA 0509241 POLLO" & vbLf & "ETIQUETA 0509243 PIERNA" & vbLf & "ETIQUETA 0509244 ALAS" & vbLf,
                     impreso("ImpresionEtiquetas.exe", "0509241|POLLO|0509243|PIERNA" & vbCrLf & "0509244|ALAS||" & vbCrLf))
        ' As the label menu writes it: the branch id alone.
        Assert.Equal("ETIQUETA 7" & vbLf, impreso("Etiquetas.exe", "7" & vbCrLf))
    End Sub

    <Fact>
    Public Sub Excel_ElArchivoTieneLosValoresDelGrid()
        ' The old file is removed first, so a file left from a previous run cannot satisfy the
        ' checks; File.Delete does nothing when the file is absent.
        Dim ruta = IO.Path.Combine(IO.Path.GetTempPath(), "libs-excel.xlsx")
        IO.File.Delete(ruta)
        Dim textos = Responder(Sub()
                                   Dim grid As New DataGridView With {.AllowUserToAddRows = False}
                                   grid.Columns.Add("ARTICULO", "Artículo")
                                   grid.Columns.Add("PRECIO", "Precio")
                                   grid.Columns.Add("CODIGO", "Código")
                                   grid.Rows.Add("POLLO", "$10.50", "0509241")
                                   ' The empty code cell is expected to come out as an empty
                                   ' string in the sheet. The yellow back color on the first cell
                                   ' must be carried over to cell (3,1).
                                   grid.Rows.Add("ALAS", "3", Nothing)
                                   grid.Rows(1).Cells(0).Style.BackColor = Drawing.Color.Yellow
                                   Call New ClassFunciones().GridAExcel(grid, New ProgressBar, ruta, New Label, True, True)
                               End Sub, DialogResult.No)
        Assert.Contains("LA EXPORTACIÓN A EXCEL SE HA CONCRETADO CORRECTAMENTE", textos(0))
        Using libro As New ClosedXML.Excel.XLWorkbook(ruta)
            Dim hoja = libro.Worksheet(1)
            Assert.Equal({"ARTICULO", "PRECIO", "CODIGO", "POLLO", "$10.50", "0509241", "ALAS", "3", ""},
                         {hoja.Cell(1, 1).GetString(), hoja.Cell(1, 2).GetString(), hoja.Cell(1, 3).GetString(), hoja.Cell(2, 1).GetString(), hoja.Cell(2, 2).GetString(), hoja.Cell(2, 3).GetString(), hoja.Cell(3, 1).GetString(), hoja.Cell(3, 2).GetString(), hoja.Cell(3, 3).GetString()})
            ' "3" is written as a number, while "$10.50" keeps its text and gets the currency
            ' format checked next.
            Assert.Equal(3.0, hoja.Cell(3, 2).GetDouble())
            Assert.True(hoja.Cell(1, 1).Style.Font.Bold)
            Assert.Equal("$#,##0.00;[Red]$-#,##0.00", hoja.Cell(2, 2).Style.NumberFormat.Format)
            Assert.Equal(Drawing.Color.Yellow.ToArgb(), hoja.Cell(3, 1).Style.Fill.BackgroundColor.Color.ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub Excel_UnaPestanaPorGrid()
        Dim ruta = IO.Path.Combine(IO.Path.GetTempPath(), "libs-pestanas.xlsx")
        Responder(Sub()
                      Dim f As New ClassFunciones
                      ' The Interop application, workbook collection and workbook come from
                      ' ClassFunciones helpers. Each GridAExcelPestaña call must return True and
                      ' add one named sheet to the same workbook.
                      Dim libros As Microsoft.Office.Interop.Excel.Workbooks = f.crearLibrosExcel(f.crearAppExcel())
                      Dim libro As Microsoft.Office.Interop.Excel.Workbook = f.crearLibroExcel(libros)
                      For Each nombre In {"Totales", "Detalle"}
                          Dim grid As New DataGridView With {.AllowUserToAddRows = False}
                          grid.Columns.Add("SUCURSAL", "Sucursal")
                          grid.Rows.Add(nombre)
                          grid.Rows(0).Cells(0).Style.BackColor = Drawing.Color.Yellow
                          Assert.True(f.GridAExcelPestaña(grid, New ProgressBar, New Label, Nothing, libros, libro, nombre))
                      Next
                      libro.SaveAs(ruta)
                  End Sub)
        Using libro As New ClosedXML.Excel.XLWorkbook(ruta)
            ' Each new sheet goes before the active one, as in Excel.
            Assert.Equal({"Detalle", "Totales", "Hoja1"}, libro.Worksheets.Select(Function(h) h.Name).ToArray())
            ' Row 1 holds the header, so the single grid row lands in row 2 of its sheet.
            Assert.Equal("Totales", libro.Worksheet("Totales").Cell(2, 1).GetString())
            Assert.Equal(Drawing.Color.Yellow.ToArgb(), libro.Worksheet("Totales").Cell(2, 1).Style.Fill.BackgroundColor.Color.ToArgb())
        End Using
    End Sub

    ''' <summary>
    ''' Builds a one-column, one-row table so that a combo bound to it has a selected value without
    ''' reading the database.
    ''' </summary>
    Private Shared Function Tabla(columna As String, valor As String) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add(columna)
        dt.Rows.Add(valor)
        Return dt
    End Function

    <Fact>
    Public Sub Etiquetas_FormEtiquetasMuestraElCodigoEnCode128()
        Dim lote As String = "", imagen As Drawing.Image = Nothing, limpia = False
        ' A label range for article 945 is inserted for the generation step and removed in the
        ' Finally block, whether or not the form steps succeed.
        Valor("insert into rangoetiqueta (id_articulo, tipoetiqueta, cantidad, status) values (945, '1', 6, 1)")
        Try
            Responder(Sub()
                          Dim f = Ventanas.FormEtiquetas
                          ' Show is used instead of ShowDialog, so the lines below run while the
                          ' form is open.
                          f.Show()
                          f.comboFamilia.DataSource = Tabla("id_familia", "3")
                          f.comboFamilia.ValueMember = "id_familia"
                          f.comboProducto.DataSource = Tabla("id_articulo", "945")
                          f.comboProducto.ValueMember = "id_articulo"
                          f.TSGenerar.PerformClick()
                          lote = f.lblLote.Text
                          imagen = f.PanelIndividual.BackgroundImage
                          ' Another product chosen: the code generated for the first is not printed.
                          Evento(f.comboProducto, "OnSelectionChangeCommitted", EventArgs.Empty)
                          limpia = f.PanelIndividual.BackgroundImage Is Nothing
                          f.Close()
                      End Sub)
        Finally
            Valor("delete from rangoetiqueta where id_articulo = 945")
        End Try
        ' These checks run after the Finally block, on the values captured inside the form code.
        Assert.Equal(New Drawing.Size(400, 100), imagen.Size)
        Dim leido = New ZXing.BarcodeReader().Decode(CType(imagen, Drawing.Bitmap))
        Assert.Equal(ZXing.BarcodeFormat.CODE_128, leido.BarcodeFormat)
        ' Only the start of the decoded text is checked: the lot shown on the form followed by
        ' 03945.
        Assert.StartsWith(lote & "03945", leido.Text)
        Assert.True(limpia)
    End Sub

    <Fact>
    Public Sub Impresora_PredeterminadaDeSelecImpresora()
        ' The previous PRINTER value is put back before the assertion, so the variable is restored
        ' even when the check fails.
        Dim antes = Environment.GetEnvironmentVariable("PRINTER")
        Dim red As Object = CreateObject("WScript.Network")
        red.SetDefaultPrinter("ETIQUETADORA")
        Dim despues = Environment.GetEnvironmentVariable("PRINTER")
        Environment.SetEnvironmentVariable("PRINTER", antes)
        Assert.Equal("ETIQUETADORA", despues)
    End Sub
End Class
