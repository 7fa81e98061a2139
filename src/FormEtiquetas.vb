' Builds and prints Code 128 barcode labels for articles marked for labelling at branch 17. When
' shown, the form makes sure today's lot exists, loads the families and their products, and shows
' the newest lot. Generating joins lot, family, product, the article's range quantity and a daily
' counter into the Value field and draws it on the individual or master panel. Printing sends that
' image to a Crystal report and records each code in codigosdebarras. It then regenerates after
' every copy, so the daily counter read back from that table moves forward for each label.
Imports BarcodeLib

Public Class FormEtiquetas

    Dim cnx As ClassConexion = New ClassConexion
    ''' <summary>
    ''' Backs the label type combo; the IDs 1 and 2 are sent as tipoetiqueta to rangoetiqueta and
    ''' codigosdebarras, and 1 picks the individual panel and report.
    ''' </summary>
    Dim DT As DataTable = New DataTable()
    Dim funciones As ClassFunciones = New ClassFunciones
    ''' <summary>
    ''' Last generated code, written by TSGenerar_Click and read by printing and InsertaCodigos;
    ''' clearing the panels does not reset it.
    ''' </summary>
    Dim Value As String = ""

    Private Enum TipoEtiqueta
        Individual = 1
        Master = 2
    End Enum

    Public Sub New()

        InitializeComponent()

        DT.Columns.Add("ID")
        DT.Columns.Add("Value")

        DT.Rows.Add(1, "INDIVIDUAL")
        DT.Rows.Add(2, "MASTER")
        comboTipoEtiqueta.DataSource = DT


        ' Columns added by name only hold strings, so SelectedValue is "1" or "2" and the
        ' comparisons with 1 elsewhere rely on VB conversion.
        comboTipoEtiqueta.ValueMember = "ID"
        comboTipoEtiqueta.DisplayMember = "Value"

    End Sub

    Private Sub FormEtiquetas_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Dim stringcombo As String = "select f.id_familia, f.familia from articulo a " & _
                                    "inner Join filtroarticulos fa ON a.id_articulo = fa.id_articulo " & _
                                    "inner Join familia f ON a.id_familia = f.ID_FAMILIA " & _
                                    "where a.status = 1 And fa.status = 1 and f.status = 1 " & _
                                    "and fa.etiqueta = 1 and fa.id_sucursal = 17 group by f.id_familia"

        Dim stringcombo2 As String
        Dim idFamilia As String
        Dim familia As String

        ' Runs before the lot labels are read, so a lot inserted for today is the one shown.
        RevisarLote()
        cnx.Desconectar()

        cnx.LlenarCombo(stringcombo, comboFamilia, "familia", "id_familia")

        ' With no family selected, products are loaded for family 1.
        If comboFamilia.SelectedValue = Nothing Then

            familia = "1"

            stringcombo2 = "select a.id_articulo, a.nombre from filtroarticulos fa " & _
                                          "inner Join articulo a ON fa.id_articulo = a.id_articulo " & _
                                          "inner Join familia f ON a.id_familia = f.id_familia " & _
                                          "where etiqueta = 1 And id_sucursal = 17 and f.id_familia = " & familia

        Else
            idFamilia = comboFamilia.SelectedValue
            stringcombo2 = "select a.id_articulo, a.nombre from filtroarticulos fa " & _
                                          "inner Join articulo a ON fa.id_articulo = a.id_articulo " & _
                                          "inner Join familia f ON a.id_familia = f.id_familia " & _
                                          "where etiqueta = 1 And id_sucursal = 17 and f.id_familia = " & idFamilia

        End If

        cnx.LlenarCombo(stringcombo2, comboProducto, "nombre", "id_articulo")


        ' Both labels take the row with the highest id_lote; lblLote starts every code and
        ' lblIDLote is the key written by InsertaCodigos.
        lblLote.Text = cnx.DevolverCAMPO(Me.Name, "SELECT num_lote FROM lotes order by id_lote desc limit 1")
        lblIDLote.Text = cnx.DevolverCAMPO(Me.Name, "SELECT id_lote FROM lotes order by id_lote desc limit 1")

        Refresh()


    End Sub

    Private Sub comboFamilia_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles comboFamilia.SelectionChangeCommitted

        Dim stringcombo As String = ("select a.id_articulo, a.nombre from filtroarticulos fa " & _
                                      "inner Join articulo a ON fa.id_articulo = a.id_articulo " & _
                                      "inner Join familia f ON a.id_familia = f.id_familia " & _
                                      "where etiqueta = 1 And id_sucursal = 17 and f.id_familia = " & comboFamilia.SelectedValue)

        cnx.LlenarCombo(stringcombo, comboProducto, "nombre", "id_articulo")
        ' Clearing the images forces a new Generate, so a printed label cannot carry the previous
        ' product's code.
        btnLimpiar_Click(sender, e)

    End Sub

    Private Sub comboProducto_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles comboProducto.SelectionChangeCommitted

        btnLimpiar_Click(sender, e)

    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click

        Me.Dispose()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Needs a counter and an active rangoetiqueta row for the article and type, otherwise it
    ''' alerts, clears the panels and stops.
    ''' </summary>
    Private Sub TSGenerar_Click(sender As Object, e As EventArgs) Handles TSGenerar.Click

        Dim variableContador

        variableContador = ContadorEtiqueta()

        If variableContador = "" Then
            ShowMessage.ShowMsg("No se pudo obtener el contador de la etiqueta.", ShowMsgImage.Alert)
            btnLimpiar_Click(sender, e)
            Exit Sub
        End If

        'Uniqname te trae el número a acumular en código
        Dim Uniqname As String = cnx.DevolverCAMPO(Me.Name, "select cantidad from rangoetiqueta where id_articulo = " & comboProducto.SelectedValue _
          & " and tipoetiqueta = " & comboTipoEtiqueta.SelectedValue & " and status = 1")

        Dim familiaDigit As String
        Dim productoDigit As String

        If Uniqname = "" Then

            ShowMessage.ShowMsg("No se le ha asignado el valor de rango de la etiqueta. " & vbNewLine _
                                & " Favor de registrarlo en el apartado ""Alta Articulo Etiqueta""", ShowMsgImage.Alert)

            btnLimpiar_Click(sender, e)
            Exit Sub

        End If


        ' Pads the range quantity to two digits, for example "6" becomes "06".
        If Uniqname.ToString().Length < 2 Then

            Uniqname = "0" & Uniqname

        End If

        'if para completar cadena de la familia
        If comboFamilia.SelectedValue.ToString().Length < 2 Then

            familiaDigit = "0" & comboFamilia.SelectedValue

        Else

            familiaDigit = comboFamilia.SelectedValue

        End If


        'if para completar cadena del producto
        If (comboProducto.SelectedValue.ToString().Length < 3) And (comboProducto.SelectedValue.ToString().Length >= 2) Then

            productoDigit = "0" & comboProducto.SelectedValue

        ElseIf comboProducto.SelectedValue.ToString().Length < 2 Then

            productoDigit = "00" & comboProducto.SelectedValue

        Else

            productoDigit = comboProducto.SelectedValue

        End If


        ' With a 7-character lot, family 4, product 25, quantity 6 and counter "012" the code is
        ' lot & "04" & "025" & "06" & "012", 17 characters, which puts the product at index 9 and
        ' the counter at index 14.
        Value = lblLote.Text & familiaDigit & productoDigit & Uniqname & variableContador
        Dim b As Barcode = New Barcode()
        b.IncludeLabel = True

        ' Type 1 draws on the individual panel, any other type on the master panel.
        If comboTipoEtiqueta.SelectedValue = 1 Then
            PanelIndividual.BackgroundImage = b.Encode(BarcodeLib.TYPE.CODE128, Value, 400, 100)
            PanelIndividual.Visible = True
        Else
            PanelMaster.BackgroundImage = b.Encode(BarcodeLib.TYPE.CODE128, Value, 400, 100)
            PanelMaster.Visible = True
        End If

    End Sub

    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        Dim cant As String
        Dim CRCodigoCaja As New CrystalReportCodigoCaja
        Dim CRCodigoIndividual As New CrystalReportCodigoIndividual
        Dim impresora As String
        Try

            ' Printing needs an image from Generate; btnLimpiar and selection changes remove it.
            If PanelMaster.BackgroundImage Is Nothing And PanelIndividual.BackgroundImage Is Nothing Then

                ShowMessage.ShowMsg("No se ha generado la Etiqueta", ShowMsgImage.Alert)
                Exit Sub

            End If

            If comboTipoEtiqueta.SelectedValue = 1 Then

                cant = InputBox("Ingrese la cantidad de impresiones que desea", "Impresión")

                If cant = "" Or cant = Nothing Then
                    Exit Sub
                ElseIf IsNumeric(cant) = False Then
                    ShowMessage.ShowMsg("Se ha ingresado un valor incorrecto. Favor de Verificar", ShowMsgImage.Alert)
                    Exit Sub
                End If

                ' A blank or cancelled InputBox returns "", which exits above; non-numeric input
                ' is rejected before the conversion.
                cant = Convert.ToInt32(cant)
                impresora = funciones.selecImpresora(Nothing)

                For i As Integer = 1 To cant

                    ' Each pass saves the current panel image to code.png in the startup folder,
                    ' and the report reads it through picturepath.
                    PanelIndividual.Visible = True
                    PanelIndividual.BackgroundImage.Save(Application.StartupPath & "\code.png")
                    CRCodigoIndividual.SetParameterValue("picturepath", Application.StartupPath & "\code.png")
                    CRCodigoIndividual.PrintOptions.PrinterName = impresora

                    FormReporte.CrystalReportViewer1.ReportSource = CRCodigoIndividual

                    ' The code is recorded before printing and regenerating, so the next
                    ' ContadorEtiqueta call finds it and returns the next counter.
                    InsertaCodigos(Value, comboTipoEtiqueta.SelectedValue)
                    CRCodigoIndividual.PrintToPrinter(1, False, 0, 0)
                    ' Regenerates the image and Value for the following copy.
                    TSGenerar_Click(sender, e)

                Next

            Else

                cant = InputBox("Ingrese la cantidad de impresiones que desea", "Impresión")

                If cant = "" Or cant = Nothing Then
                    Exit Sub
                ElseIf IsNumeric(cant) = False Then
                    ShowMessage.ShowMsg("Se ha ingresado un valor incorrecto. Favor de Verificar", ShowMsgImage.Alert)
                    Exit Sub
                End If

                cant = Convert.ToInt32(cant)
                impresora = funciones.selecImpresora(Nothing)

                For i As Integer = 1 To cant

                    PanelMaster.Visible = True
                    PanelMaster.BackgroundImage.Save(Application.StartupPath & "\code.png")
                    ' The master report also shows family, product and lot text taken from the
                    ' form.
                    CRCodigoCaja.SetParameterValue("familia", comboFamilia.Text)
                    CRCodigoCaja.SetParameterValue("producto", comboProducto.Text)
                    CRCodigoCaja.SetParameterValue("Lote", lblLote.Text)
                    CRCodigoCaja.SetParameterValue("picturepath", Application.StartupPath & "\code.png")

                    CRCodigoCaja.PrintOptions.PrinterName = impresora

                    FormReporte.CrystalReportViewer1.ReportSource = CRCodigoCaja

                    InsertaCodigos(Value, comboTipoEtiqueta.SelectedValue)
                    CRCodigoCaja.PrintToPrinter(1, False, 0, 0)
                    TSGenerar_Click(sender, e)

                Next

            End If

            ShowMessage.ShowMsg("Impresión Exitosa", ShowMsgImage.Info)
            ' Clearing after success means a further print needs a new Generate.
            btnLimpiar_Click(sender, e)

        Catch ex As Exception
            ' Errors from InsertaCodigos reach here and stop the remaining copies.
            MsgBox(ex.Message)
        Finally
            ' Both reports are closed and disposed in every case, including the one that was not
            ' printed.
            CRCodigoCaja.Close()
            CRCodigoCaja.Dispose()
            CRCodigoIndividual.Close()
            CRCodigoIndividual.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Compares the newest stored lot with the lot number for the current moment and inserts a new
    ''' lot when they differ.
    ''' </summary>
    Sub RevisarLote()
        Dim lote1 As String
        Dim lote2 As String

        Try
            lote1 = cnx.DevolverCAMPO(Me.Name, "select num_lote from lotes order by id_lote desc limit 1")
            ' Builds the lot as two-digit week, two-digit day, two-digit year and a trailing 1,
            ' seven characters in all.
            lote2 = cnx.DevolverCAMPO(Me.Name, "select concat(if(length(week(now())) = 1,concat(0,week(now())),week(now())),if(length(day(now())) = 1,concat(0,day(now())),day(now())),date_format(now(),'%y'),1) as num_lote")
            If lote1 <> lote2 Then
                cnx.consulta("insert into lotes (num_lote,fechaalta,fechacaduca,actualizacion,status) values ('" & lote2 & "',now(),now(),now(),1)")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub comboTipoEtiqueta_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles comboTipoEtiqueta.SelectionChangeCommitted

        PanelMaster.BackgroundImage = Nothing
        PanelMaster.Visible = False
        PanelIndividual.BackgroundImage = Nothing
        PanelIndividual.Visible = False

    End Sub

    ''' <summary>
    ''' Returns the next three-digit counter for today's codes, "001" when none exist today, or ""
    ''' if the lookup fails.
    ''' </summary>
    Private Function ContadorEtiqueta()

        Dim codigoAntiguo As String
        Dim ProximoCodigo As String = ""


        Try

            codigoAntiguo = cnx.DevolverCAMPO(Me.Name, "SELECT codigo FROM codigosdebarras WHERE date(fechaalta) = date(now()) ORDER BY id_codigobarras DESC LIMIT 1;")

            If codigoAntiguo = "" Then
                ProximoCodigo = "001"
            Else
                ' Takes the three characters at index 14, which is where TSGenerar_Click puts the
                ' counter in a 17-character code.
                ProximoCodigo = codigoAntiguo.Substring(14, 3)
                ' VB converts the text to a number and back: "012" + 1 gives 13, stored as "13",
                ' then padded to "013".
                ProximoCodigo = ProximoCodigo + 1

                If ProximoCodigo.Length < 2 Then
                    ProximoCodigo = "00" & ProximoCodigo
                ElseIf ProximoCodigo.Length < 3 Then
                    ProximoCodigo = "0" & ProximoCodigo
                End If
            End If

        Catch ex As Exception
            ' On failure an empty counter is returned, and TSGenerar_Click builds no code.
            cnx.Log(ex.Message, Me.Name, "ContadorEtiqueta")
        End Try


        Return ProximoCodigo


    End Function


    ''' <summary>
    ''' Records a printed code in codigosdebarras under the current lot, and on the first code for
    ''' that article and lot also creates a zero-stock existencialote row.
    ''' </summary>
    Private Sub InsertaCodigos(Code As String, tipoEtiqueta As Integer)

        Dim codigo As String
        ' Index 9 holds the three product digits after the seven-character lot and two family
        ' digits, for example "025" becomes 25.
        Dim idarticulo As Integer = Code.Substring(9, 3)

        Try

            ' A code already stored is left alone, so a repeated call adds nothing.
            If cnx.devolverRegistro(Me.Name, "select codigo from codigosdebarras where codigo = '" & Value & "'") Then
                Exit Sub
            End If


            codigo = Code

            cnx.manipuladorDatos("insert into codigosdebarras(id_lote,id_articulo,codigo,tabla,fechaalta,tipoetiqueta,status) " & _
                         "VALUES (" & lblIDLote.Text & "," & idarticulo & ",'" & codigo & "','CODIGOSDEBARRAS',now()," & tipoEtiqueta & ",1)", False)


            ' The stock row is created only once per article and lot; a failure there is logged
            ' without stopping the print.
            If Not (cnx.devolverRegistro("ClassPEPS", "select * from existencialote where id_articulo = " & idarticulo & " and id_lote = " & lblIDLote.Text)) Then

                Try
                    cnx.manipuladorDatos("insert into existencialote(id_sucursal,id_lote,id_articulo,existencia,fechaalta,status) " & _
                                         "VALUES (" & IDSucursal & "," & lblIDLote.Text & "," & idarticulo & ",0.00,now(),1)", False)

                Catch ex As Exception
                    cnx.Log(ex.Message, Me.Name, "InsertaCodigos")
                End Try


            End If

        Catch ex As Exception

            ' The caller shows the message and stops printing.
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Removes both barcode images but leaves panel visibility unchanged; the print check looks
    ''' only at the images.
    ''' </summary>
    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click

        PanelIndividual.BackgroundImage = Nothing
        PanelMaster.BackgroundImage = Nothing

    End Sub

End Class
